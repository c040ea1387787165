' Holds the placement and commit logic of the add-brigade form, working mostly on shared state in
' fclsMain. SetLocation runs once each time fclsMain.SetBatLoc is raised. It takes either the
' objective matching the hover ID or the clicked map coordinates into m_X and m_Y, then redraws.
' SetMapLocation turns m_X and m_Y into fclsMain.MapZoom and fclsMain.MapPoint, placing the main
' map view around that spot. ApplyBrigade creates the brigade, then up to five battalions from the
' battalion boxes, and links each battalion and the brigade to one another.
#Region "   Imports"
Imports BMSUtils
#End Region ' Imports


Namespace MissionCommander
Partial Public Class fclsAddBrigade
    Inherits System.Windows.Forms.Form

#Region "   Controls"
#End Region ' Controls


#Region "   Locale Properties"
    ' *******************************************************************************************
    ' *** Locale Properties (Private Instances)
    ' *******************************************************************************************

#End Region ' Locale Properties


#Region "   Private Properties"
    ' *******************************************************************************************
    ' *** Private Properties
    ' *******************************************************************************************

#End Region ' Private Properties


#Region "   Private Methods"
    ' *******************************************************************************************
    ' *** Private Methods
    ' *******************************************************************************************
    Private Sub SetLocation()
        ' The flag is a one-shot request: clearing it straight away means later calls do nothing
        ' until fclsMain raises it again.
        If Not fclsMain.SetBatLoc Then Return
        fclsMain.SetBatLoc = False

        'int objective ID...
        If lblInfo.Visible Then
            ' Each combo item's text is reduced to its ID with GetIDFromObj, and only numeric IDs
            ' are compared against HoverID.num_.
            Dim strID As String
            Dim SelIndex As Integer = -1
            ' The first matching item wins, so duplicate IDs in the list select the earliest one.
            For i As Integer = 0 To cboObjectives.Items.Count - 1
                strID = CStr(cboObjectives.Items(i))
                strID = CStr(GetIDFromObj(strID))
                If IsNumeric(strID) Then
                    Dim tmp_Num As Integer = CInt(strID)
                    If HoverID.num_ = CDbl(strID) Then
                        SelIndex = i
                        Exit For
                    End If
                End If
            Next
            ' SelIndex stays -1 when no item matches, and the fallback entry is selected instead.
            If SelIndex <> -1 Then
                cboObjectives.SelectedIndex = SelIndex
            Else
                cboObjectives.SelectedItem = "No Objective (0)"
            End If
        Else
            ' A plain map click is not tied to any objective, so the selection is reset to the
            ' zero-ID entry.
            cboObjectives.SelectedItem = "No Objective (0)"

            ' The map control's coordinates go through the labels and are parsed back, so the
            ' labels and m_X/m_Y always hold the same values.
            lblLocX.Text = CStr(cntAddBrigadeMap.IntX)
            lblLocY.Text = CStr(cntAddBrigadeMap.IntY)

            m_X = CInt(lblLocX.Text)
            m_Y = CInt(lblLocY.Text)
        End If

        ' Redraws with the new selection and coordinates.
        Draw()
    End Sub ' SetLocation

    Private Sub SetMapLocation()
        Dim MapW As Integer
        With fclsMain
            ' A map width of 0 is treated as 4096 so that MapScale never comes out as zero.
            If .picMapW = 0 Then
                MapW = 4096
            Else
                MapW = .picMapW
            End If

            Dim TLnum As New PointF
            Dim BRnum As New PointF
            Dim TLReturn As New Point
            Dim BRReturn As New Point
            Dim Distance As Double

            ' Converts theatre units to map pixels, e.g. MapW 4096 and TheaterSizeX 1024 give a
            ' scale of 4.
            Dim MapScale As Double = CDbl(MapW) / CDbl(.CampaignTable(0).TheaterSizeX)
            TLnum.X = CSng(m_X)
            TLnum.Y = CSng(m_Y)

            ' The Y axis is flipped: with scale 4 and m_Y 100, BRnum.Y = 4096 - 400 = 3696, while
            ' m_X 100 gives BRnum.X = 400.
            BRnum.Y = CSng(MapW - TLnum.Y * MapScale)
            BRnum.X = CSng(TLnum.X * MapScale)
            ' Builds a box 35 units to each side of the unscaled point, so both Dist_X and Dist_Y
            ' below always come out as 70.
            TLReturn.X = CInt(TLnum.X - 35)
            TLReturn.Y = CInt(TLnum.Y + 35)

            BRReturn.X = CInt(TLnum.X + 35)
            BRReturn.Y = CInt(TLnum.Y - 35)

            Dim Dist_X As Integer = Math.Abs(TLReturn.X - BRReturn.X)
            Dim Dist_Y As Integer = Math.Abs(TLReturn.Y - BRReturn.Y)

            ' With equal distances this test is false, so the height branch runs. If, say,
            ' GameWorldH is 700 and TheaterSizeY is at least 70, Distance = 700 / 70 - 0.8 = 9.2.
            If Dist_X > Dist_Y Then
                If Dist_X > .CampaignTable(0).TheaterSizeX Then
                    Distance = CDbl(.GameWorldW) / CDbl(Dist_X)
                Else
                    Distance = CDbl(.GameWorldW) / CDbl(Dist_X) - 0.8F
                End If
            Else
                If Dist_Y > .CampaignTable(0).TheaterSizeY Then
                    Distance = CDbl(.GameWorldH) / CDbl(Dist_Y)
                Else
                    Distance = CDbl(.GameWorldH) / CDbl(Dist_Y) - 0.8F
                End If
            End If

            ' Zoom is kept between 1 and 6, and values just above 4 up to 6 are pulled down by
            ' one: 5.5 becomes 4.5, and 9.2 becomes 6.
            If Distance < 1.0 Then Distance = 1.0
            If Distance > 4.0 And Distance <= 6.0 Then Distance -= 1.0

            If Distance > 6.0 Then Distance = 6.0


            .MapZoom = Distance

            ' The view extent is the 70-unit box times the zoom, e.g. 420 at zoom 6.
            Dim Width As Double = CDbl(Dist_X) * .MapZoom
            Dim Heigth As Double = CDbl(Dist_Y) * .MapZoom

            ' no need to check out of map bound, because they correct automatically by ZOOM
            Dim result As New Point
            ' Subtracting half the extent puts the scaled point mid-view, e.g. BRnum.X 400 at zoom
            ' 6 gives 400 - 210 = 190.
            result.X = CInt(BRnum.X - Width * 0.5)
            result.Y = CInt(BRnum.Y - Heigth * 0.5)

            ' Only negative coordinates are clamped here; per the existing note, the far edges are
            ' left to the zoom handling.
            If result.X < 0 Then result.X = 0
            If result.Y < 0 Then result.Y = 0

            ' MapZoom has to be assigned before this point, since Width and Height above are read
            ' from it.
            .MapPoint = result
        End With
    End Sub ' SetMapLocation

    ''' <summary>
    ''' Commits the form: the brigade comes first, because its id becomes each battalion's
    ''' parent_id.
    ''' </summary>
    Private Sub ApplyBrigade()

        Dim NewBatNr As Integer
        Dim NewNameId As Integer

        Dim NewType As UShort
        Dim NewBats() As Integer = {}

        ' CreateBrigade returns -1 on failure, and in that case no battalions are created.
        m_NewBriNr = CInt(fclsMain.CreateBrigade(CUShort(m_Type), m_Country, m_NameId, m_Objective, m_X, m_Y))

        ' Orders is resolved once from the text and shared by the brigade and every battalion.
        ' CByte throws if the value is outside 0 to 255.
        Dim Orders As Integer = L.OrdersInteger(cboOrders.Text)

        If m_NewBriNr <> -1 Then
            fclsMain.BrigadeTable(m_NewBriNr).orders = CByte(Orders)
            fclsMain.BrigadeTable(m_NewBriNr).division = CShort(m_Division)

            Dim ParentID As F4Structs.VU_ID = fclsMain.BrigadeTable(m_NewBriNr).id

            ' Index 0 (blank) or no selection in a battalion box means that slot has no battalion. The same steps repeat
            ' for slots 2 to 5.
            If cboBat1.SelectedIndex > 0 Then
                NewType = getBatType(CStr(cboBat1.SelectedItem))

                NewNameId = CInt(numBatName1.Value)

                NewBatNr = CInt(fclsMain.CreateBattalion(NewType, m_Country, CShort(NewNameId), m_Objective, m_X, m_Y, True))

                ' A negative index from CreateBattalion skips that slot, so failed battalions are
                ' left out of the brigade's element list.
                If NewBatNr >= 0 Then
                    fclsMain.BattalionTable(NewBatNr).parent_id = ParentID

                    ' NewBats grows one entry per successful battalion, holding at most five table
                    ' indexes.
                    Array.Resize(NewBats, NewBats.Length + 1)
                    NewBats(NewBats.Length - 1) = NewBatNr

                    fclsMain.BattalionTable(NewBatNr).orders = CByte(Orders)
                    fclsMain.BattalionTable(NewBatNr).division = CShort(m_Division)
                End If
            End If
            If cboBat2.SelectedIndex > 0 Then
                NewType = getBatType(CStr(cboBat2.SelectedItem))

                NewNameId = CInt(numBatName2.Value)

                NewBatNr = CInt(fclsMain.CreateBattalion(NewType, m_Country, CShort(NewNameId), m_Objective, m_X, m_Y, True))

                If NewBatNr >= 0 Then
                    fclsMain.BattalionTable(NewBatNr).parent_id = ParentID

                    Array.Resize(NewBats, NewBats.Length + 1)
                    NewBats(NewBats.Length - 1) = NewBatNr

                    fclsMain.BattalionTable(NewBatNr).orders = CByte(Orders)
                    fclsMain.BattalionTable(NewBatNr).division = CShort(m_Division)
                End If
            End If
            If cboBat3.SelectedIndex > 0 Then
                NewType = getBatType(CStr(cboBat3.SelectedItem))

                NewNameId = CInt(numBatName3.Value)

                NewBatNr = CInt(fclsMain.CreateBattalion(NewType, m_Country, CShort(NewNameId), m_Objective, m_X, m_Y, True))

                If NewBatNr >= 0 Then
                    fclsMain.BattalionTable(NewBatNr).parent_id = ParentID

                    Array.Resize(NewBats, NewBats.Length + 1)
                    NewBats(NewBats.Length - 1) = NewBatNr

                    fclsMain.BattalionTable(NewBatNr).orders = CByte(Orders)
                    fclsMain.BattalionTable(NewBatNr).division = CShort(m_Division)
                End If
            End If
            If cboBat4.SelectedIndex > 0 Then
                NewType = getBatType(CStr(cboBat4.SelectedItem))

                NewNameId = CInt(numBatName4.Value)

                NewBatNr = CInt(fclsMain.CreateBattalion(NewType, m_Country, CShort(NewNameId), m_Objective, m_X, m_Y, True))

                If NewBatNr >= 0 Then
                    fclsMain.BattalionTable(NewBatNr).parent_id = ParentID

                    Array.Resize(NewBats, NewBats.Length + 1)
                    NewBats(NewBats.Length - 1) = NewBatNr

                    fclsMain.BattalionTable(NewBatNr).orders = CByte(Orders)
                    fclsMain.BattalionTable(NewBatNr).division = CShort(m_Division)
                End If
            End If
            If cboBat5.SelectedIndex > 0 Then
                NewType = getBatType(CStr(cboBat5.SelectedItem))

                NewNameId = CInt(numBatName5.Value)

                NewBatNr = CInt(fclsMain.CreateBattalion(NewType, m_Country, CShort(NewNameId), m_Objective, m_X, m_Y, True))

                If NewBatNr >= 0 Then
                    fclsMain.BattalionTable(NewBatNr).parent_id = ParentID

                    Array.Resize(NewBats, NewBats.Length + 1)
                    NewBats(NewBats.Length - 1) = NewBatNr

                    fclsMain.BattalionTable(NewBatNr).orders = CByte(Orders)
                    fclsMain.BattalionTable(NewBatNr).division = CShort(m_Division)
                End If
            End If

            ' The element count and the element array are both sized from NewBats, so they stay in
            ' step; with no battalions, both become empty.
            fclsMain.BrigadeTable(m_NewBriNr).elements = CByte(NewBats.Length)
            Array.Resize(fclsMain.BrigadeTable(m_NewBriNr).element, NewBats.Length)

            ' The brigade stores each battalion's id, not its table index, mirroring the parent_id
            ' set on the battalion.
            For i As Integer = 0 To NewBats.Length - 1
                fclsMain.BrigadeTable(m_NewBriNr).element(i) = fclsMain.BattalionTable(NewBats(i)).id
            Next
        End If
    End Sub ' ApplyBrigade

    ''' <summary>
    ''' Returns True for names that should be kept out of a list, matching case-insensitively
    ''' because of LCase.
    ''' </summary>
    Private Function DoNotAdd(VehName As String) As Boolean
        VehName = LCase(VehName)
        ' Empty input returns here, before Mid$ reads the last character.
        If VehName = "" Then Return True
        ' Any name ending in an asterisk is excluded, e.g. "tank*".
        If Mid$(VehName, VehName.Length, 1) = "*" Then Return True
        If VehName = "_empty slot" Then Return True
        If VehName = "_empty" Then Return True
        ' Any name containing "_empty" is excluded, which also covers the two exact matches above.
        If InStr(VehName, "_empty") > 0 Then Return True
        Return False
    End Function ' DoNotAdd
#End Region ' Private Methods


#Region "   Eventhandlers Main Form"
    ''' <summary>
    ''' Hovering over any of the listed option controls moves focus to OK and restores the arrow
    ''' cursor.
    ''' </summary>
    Private Sub grpOptions_MouseHover(sender As Object, e As EventArgs) Handles btnOk.MouseHover, btnCancel.MouseHover, _
        cboObjectives.MouseHover, cboType.MouseHover, lblType.MouseHover, lblObjective.MouseHover, picFlag.MouseHover, _
        cboCountry.MouseHover, lblName.MouseHover, lblNameInfo.MouseHover, grpOptions.MouseHover, lblCoordinates.MouseHover, _
        lblFeet.MouseHover, lblLocY.MouseHover, lblLocX.MouseHover, lblLocationX.MouseHover, grpAirports.MouseHover, _
        chbNames.MouseHover, grpNaval.MouseHover, chbPort.MouseHover, grpInfrastructure.MouseHover, chbBridge.MouseHover, _
        grpCommand.MouseHover, chbRadioTower.MouseHover, chbCCC.MouseHover, grpLogistic.MouseHover, chbDepot.MouseHover, _
        grpCity.MouseHover, chbVillage.MouseHover, chbTown.MouseHover, chbCity.MouseHover, grpPower.MouseHover, _
        chbNuclearPlant.MouseHover, chbPowerPlant.MouseHover, grpAirDefence.MouseHover, chbAirDefence.MouseHover, _
        chbRadar.MouseHover, grpArmy.MouseHover, chbFortification.MouseHover, chbHarts.MouseHover, chbArmyBase.MouseHover, _
        grpFactory.MouseHover, chbRefinery.MouseHover, chbFactory.MouseHover, chbChemical.MouseHover, chbMaritimePatrol.MouseHover
        btnOk.Focus()
        Cursor = Cursors.Arrow
    End Sub ' grpOptions_MouseHover

    ''' <summary>
    ''' The battalion group and its five combo boxes get the same focus and cursor reset as the
    ''' option controls.
    ''' </summary>
    Private Sub grpBattalions_MouseHover(sender As Object, e As EventArgs) Handles grpBattalions.MouseHover, _
        cboBat5.MouseHover, cboBat4.MouseHover, cboBat3.MouseHover, cboBat2.MouseHover, cboBat1.MouseHover
        btnOk.Focus()
        Cursor = Cursors.Arrow
    End Sub ' grpBattalions_MouseHover
#End Region ' Eventhandlers Main Form


End Class ' fclsAddBrigade
End Namespace
