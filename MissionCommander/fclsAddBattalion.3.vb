' Supports the add-battalion dialog. It reads the class or objective number from the trailing
' parentheses of a combo entry, picks the matching unit entry, and fills the name, roster, orders
' and description. It colours the SAM/AAA vehicle slots red when a fixed battery has fewer points
' than vehicles, turns map clicks and hovers into positions and objectives, and repaints the map
' with the filtered objectives and a marker at the chosen spot. The methods share form state:
' UnitNr and m_Type are set before SetName, m_X/m_Y are set before Draw, and SetMapLocation leaves
' fclsMain.MapZoom and MapPoint for Draw to apply.
Imports MissionCommander.clsMain
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAddBattalion
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' Fills the six vehicle-count labels of the selected unit and flags shortfalls against the
    ''' point fields (SamRadPt, SamPt and the rest). Counts are read only for air-defence units, and
    ''' only for the family UnitIsSamOrAaa reports (1 for SAM slots 0-2, 2 for AAA slots 3-5).
    ''' Counts that are not read stay 0.
    ''' </summary>
    Private Sub CheckPtPoints()

        Dim SamVeh As Integer = 0
        Dim SamRadVeh As Integer = 0
        Dim SamSupVeh As Integer = 0
        Dim AaaVeh As Integer = 0
        Dim AaaRadVeh As Integer = 0
        Dim AaaSupVeh As Integer = 0

        ' Clear the labels first so a non-AD unit, or the other family, shows blank instead of the
        ' previous unit's counts.
        lblSamRadVehVal.Text = ""
        lblSamVehVal.Text = ""
        lblSamSupVehVal.Text = ""
        lblAaaRadVehVal.Text = ""
        lblAaaVehVal.Text = ""
        lblAaaSupVehVal.Text = ""

        If m_UnitDataEntries(UnitNr).Role = ENUM_Role.AD Then
            If fclsMain.UnitIsSamOrAaa(m_UnitDataEntries(UnitNr).Index) Then
                If fclsMain.UnitIsSamOrAaa(m_UnitDataEntries(UnitNr).Index) = 1 Then
                    SamRadVeh = fclsMain.GetUnitVehicleType(UnitNr, 0, MaxRoster)
                    lblSamRadVehVal.Text = SamRadVeh
                    SamVeh = fclsMain.GetUnitVehicleType(UnitNr, 1, MaxRoster)
                    lblSamVehVal.Text = SamVeh
                    SamSupVeh = fclsMain.GetUnitVehicleType(UnitNr, 2, MaxRoster)
                    lblSamSupVehVal.Text = SamSupVeh
                ElseIf fclsMain.UnitIsSamOrAaa(m_UnitDataEntries(UnitNr).Index) = 2 Then
                    AaaRadVeh = fclsMain.GetUnitVehicleType(UnitNr, 3, MaxRoster)
                    lblAaaRadVehVal.Text = AaaRadVeh
                    AaaVeh = fclsMain.GetUnitVehicleType(UnitNr, 4, MaxRoster)
                    lblAaaVehVal.Text = AaaVeh
                    AaaSupVeh = fclsMain.GetUnitVehicleType(UnitNr, 5, MaxRoster)
                    lblAaaSupVehVal.Text = AaaSupVeh
                End If
            End If
        End If

        ' Reset every highlight before re-evaluating, so a pair that is no longer short loses its
        ' red.
        lblSamRadPtVal.BackColor = Color.Transparent
        lblSamRadVehVal.BackColor = Color.Transparent
        lblSamPtVal.BackColor = Color.Transparent
        lblSamVehVal.BackColor = Color.Transparent
        lblSamSupPtVal.BackColor = Color.Transparent
        lblSamSupVehVal.BackColor = Color.Transparent
        lblAaaRadPtVal.BackColor = Color.Transparent
        lblAaaRadVehVal.BackColor = Color.Transparent
        lblAaaPtVal.BackColor = Color.Transparent
        lblAaaVehVal.BackColor = Color.Transparent
        lblAaaSupPtVal.BackColor = Color.Transparent
        lblAaaSupVehVal.BackColor = Color.Transparent

        ' Shortfalls are marked only for batteries that fclsMain.SamBatIsFixed reports. Each pair
        ' turns red when its point value is below its vehicle count, for example 2 points against
        ' 3 vehicles.
        If fclsMain.SamBatIsFixed(UnitNr) Then
            If SamRadPt < SamRadVeh Then
                lblSamRadPtVal.BackColor = Color.Red
                lblSamRadVehVal.BackColor = Color.Red
            End If
            If SamPt < SamVeh Then
                lblSamPtVal.BackColor = Color.Red
                lblSamVehVal.BackColor = Color.Red
            End If
            If SamSupPt < SamSupVeh Then
                lblSamSupPtVal.BackColor = Color.Red
                lblSamSupVehVal.BackColor = Color.Red
            End If
            If AaaRadPt < AaaRadVeh Then
                lblAaaRadPtVal.BackColor = Color.Red
                lblAaaRadVehVal.BackColor = Color.Red
            End If
            If AaaPt < AaaVeh Then
                lblAaaPtVal.BackColor = Color.Red
                lblAaaVehVal.BackColor = Color.Red
            End If
            If AaaSupPt < AaaSupVeh Then
                lblAaaSupPtVal.BackColor = Color.Red
                lblAaaSupVehVal.BackColor = Color.Red
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the owning team's flag. The image is chosen by the teamFlag index, from 0 to 16. Any
    ''' other value leaves the previous background image in place.
    ''' </summary>
    Private Sub SetFlagPicture()

        Select Case fclsMain.TeamTable(OwnerNr).teamFlag
            Case 0
                picFlag.BackgroundImage = fclsMain.FlagImage0
            Case 1
                picFlag.BackgroundImage = fclsMain.FlagImage1
            Case 2
                picFlag.BackgroundImage = fclsMain.FlagImage2
            Case 3
                picFlag.BackgroundImage = fclsMain.FlagImage3
            Case 4
                picFlag.BackgroundImage = fclsMain.FlagImage4
            Case 5
                picFlag.BackgroundImage = fclsMain.FlagImage5
            Case 6
                picFlag.BackgroundImage = fclsMain.FlagImage6
            Case 7
                picFlag.BackgroundImage = fclsMain.FlagImage7
            Case 8
                picFlag.BackgroundImage = fclsMain.FlagImage8
            Case 9
                picFlag.BackgroundImage = fclsMain.FlagImage9
            Case 10
                picFlag.BackgroundImage = fclsMain.FlagImage10
            Case 11
                picFlag.BackgroundImage = fclsMain.FlagImage11
            Case 12
                picFlag.BackgroundImage = fclsMain.FlagImage12
            Case 13
                picFlag.BackgroundImage = fclsMain.FlagImage13
            Case 14
                picFlag.BackgroundImage = fclsMain.FlagImage14
            Case 15
                picFlag.BackgroundImage = fclsMain.FlagImage15
            Case 16
                picFlag.BackgroundImage = fclsMain.FlagImage16
        End Select

        ' Forces an immediate repaint so the new flag shows at once.
        picFlag.Refresh()

    End Sub

    ''' <summary>
    ''' Applies the type chosen in cboType. It reads the class number from the item text, finds the
    ''' unit entry whose Index matches, and records that entry as UnitNr and m_Type. SetName runs
    ''' after m_Type is set because the free battalion number depends on it. Then FillRoster runs.
    ''' Only the first matching entry is used.
    ''' </summary>
    Private Sub SetType()

        Dim Type As String = cboType.SelectedItem
        Dim ClassNumber As Integer = getCt(Type)
        If Not ClassNumber = -1 Then
            For i = 0 To m_UnitDataEntries.Length - 1
                If ClassNumber = m_UnitDataEntries(i).Index Then
                    lblBatType.Text = L.FixName(New String(m_UnitDataEntries(i).Name))
                    m_Type = CUShort(m_UnitDataEntries(i).Index)
                    UnitNr = i
                    SetName()
                    FillRoster()
                    Exit For
                End If
            Next
        End If

        ' The ClassNumber > 0 test also skips the -1 that getCt returns for unparsable text. Class
        ' info 3/6/1 selects the default orders: sub-type 1 gets AIRDEFENSE and any other sub-type
        ' gets RESERVE. The description and in-service labels are filled only in this case.
        If ClassNumber > 0 And ClassNumber < m_classTableEntries.Length Then
            If m_classTableEntries(ClassNumber).vuClassData.classInfo_(VU_DOMAIN) = 3 AndAlso m_classTableEntries(ClassNumber).vuClassData.classInfo_(VU_CLASS) = 6 AndAlso m_classTableEntries(ClassNumber).vuClassData.classInfo_(VU_TYPE) = 1 Then
                If m_classTableEntries(ClassNumber).vuClassData.classInfo_(VU_STYPE) = 1 Then
                    cboOrders.Text = "AIRDEFENSE"
                Else
                    cboOrders.Text = "RESERVE"
                End If
                lblDescription.Text = fclsMain.GetUnitDescription(ClassNumber)
                lblInService.Text = fclsMain.GetUnitInServiceDate(ClassNumber)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the class number from the text after the last "(". Mid is 1-based, so starting at iPos
    ''' + 5 skips the parenthesis and the three characters after it. The second Mid drops the final
    ''' character. For example, with "(" at index 10, reading starts at index 14. Returns -1 when
    ''' there is no "(", when it is the first character, or when the remainder is not numeric.
    ''' </summary>
    Private Function getCt(ByVal Type As String) As Integer

        Dim ClassNumber As Integer = -1
        Dim sClassNumber As String
        Dim iPos As Integer
        iPos = Type.LastIndexOf("(")
        If iPos > 0 And iPos < Type.Length Then
            sClassNumber = Mid(Type, iPos + 5, Type.Length)
            sClassNumber = Mid(sClassNumber, 1, sClassNumber.Length - 1)
            If IsNumeric(sClassNumber) Then ClassNumber = sClassNumber
        End If
        Return ClassNumber

    End Function

    ''' <summary>
    ''' Applies the objective chosen in cboObjectives. It reads the id between the last "(" and the
    ''' final character, so "No Objective (0)" gives 0. It then looks up the table row, copies that
    ''' row's grid position into m_X/m_Y and the location labels, and, unless otherCountry is set,
    ''' switches the country to the objective's current owner.
    ''' </summary>
    Private Sub SetObjective(ByVal otherCountry As Boolean)

        Dim sObj As String = cboObjectives.Text
        Dim sObjNumber As String
        Dim iPos As Integer
        iPos = sObj.LastIndexOf("(")
        sObjNumber = Mid(sObj, iPos + 2, sObj.Length)
        sObjNumber = Mid(sObjNumber, 1, sObjNumber.Length - 1)
        If IsNumeric(sObjNumber) Then
            m_Objective.num_ = sObjNumber
            ' Only the number is compared, with creator fixed at 0. If GetObjNr returns -1, the
            ' location and country are left unchanged.
            m_Objective.creator_ = 0
            objNr = fclsMain.GetObjNr(m_Objective)
            If objNr <> -1 Then

                'Get X and Y location
                'Without this If it crashes if loc is from BSP, because BSP is AP version only!
                If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                    ' In this branch the sim position is in feet. Dividing by L.FEET_PER_KM gives
                    ' kilometres, and subtracting 0.5 before CInt maps each position to the
                    ' kilometre cell it lies in.
                    m_X = CInt(m_ObjectiveTable(objNr).simPostion.x / L.FEET_PER_KM - 0.5)
                    m_Y = CInt(m_ObjectiveTable(objNr).simPostion.y / L.FEET_PER_KM - 0.5)
                Else
                    m_X = m_ObjectiveTable(objNr).x
                    m_Y = m_ObjectiveTable(objNr).y
                End If
                lblLocX.Text = m_X
                lblLocY.Text = m_Y

                'Set the same Owner
                If otherCountry = False Then
                    m_Country = fclsMain.GetObjCurrentOwner(m_Objective)
                    ' The owner value doubles as the combo index, so the country list must be
                    ' ordered by owner number.
                    cboCountry.SelectedIndex = m_Country
                End If
            End If
        End If

    End Sub

    Private Sub SetName()
        ' Asks the main form for an unused battalion number for the current owner and m_Type. It
        ' must run after m_Type is updated.
        numName.Value = fclsMain.FreeBattalionName(OwnerNr, m_Type)
    End Sub

    ''' <summary>
    ''' Tells whether the unit entry is in service in the year chosen in numYearSelected. An end
    ''' year of 0 means the unit is still in service and is treated as 9999. For example, start 1980
    ''' with end 0 is in slot for 2005, while start 1980 with end 1990 is not.
    ''' </summary>
    Private Function InTimeSlot(ByVal UnitNr As Integer) As Boolean

        Dim FROM_TS As UShort
        Dim TO_TS As Integer

        InTimeSlot = False

        If UnitNr >= 0 And UnitNr <= m_UnitDataEntries.Length Then

            FROM_TS = m_UnitDataEntries(UnitNr).InServiceStart
            TO_TS = m_UnitDataEntries(UnitNr).InServiceEnd
            If TO_TS = 0 Then TO_TS = 9999

            If FROM_TS <= numYearSelected.Value AndAlso TO_TS >= numYearSelected.Value Then
                InTimeSlot = True
            End If

        End If

    End Function

    ''' <summary>
    ''' Same parsing as SetObjective: the text after the last "(" without its final character. "No
    ''' Objective (0)" gives 0. Returns -1 when the result is not numeric. With no "(", iPos is -1
    ''' and the whole string minus its last character is tested.
    ''' </summary>
    Private Function GetIDFromObj(ByVal Obj As String) As Integer

        Dim sID As String
        Dim iPos As Integer
        iPos = Obj.LastIndexOf("(")
        Obj = Mid(Obj, iPos + 2, Obj.Length)
        sID = Mid(Obj, 1, Obj.Length - 1)
        If IsNumeric(sID) = True Then
            Return CInt(sID)
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Packs two flags into a value from 0 to 3, with Bit1 as the low bit and Bit2 as the high bit.
    ''' (True, False) gives 1 and (False, True) gives 2.
    ''' </summary>
    Private Function BitToInt(ByVal Bit1 As Boolean, ByVal Bit2 As Boolean)

        If Bit1 = False And Bit2 = False Then
            Return 0
        ElseIf Bit1 = True And Bit2 = False Then
            Return 1
        ElseIf Bit1 = False And Bit2 = True Then
            Return 2
        ElseIf Bit1 = True And Bit2 = True Then
            Return 3
        End If

    End Function

    ''' <summary>
    ''' Rebuilds the dialog's map. It copies the main map, draws the objectives allowed by the
    ''' filter checkboxes that belong to the selected country's allies, marks m_X/m_Y, and hands the
    ''' bitmap to cntAddBatMap with the main form's zoom and origin. It does nothing when no map is
    ''' loaded or while blnHoldDraw is set, so callers can set several fields and redraw once.
    ''' </summary>
    Private Sub Draw()

        If fclsMain.Map Is Nothing Then Exit Sub

        If blnHoldDraw = True Then Exit Sub

        'And now .. action!
        '------------------
        Dim bmpStart As Bitmap = Nothing
        ' Works on a clone so fclsMain.Map stays free of overlays. A failed clone is swallowed,
        ' and the null check below then ends the redraw.
        Try
            bmpStart = fclsMain.Map.Clone
        Catch ex As Exception

        End Try
        If bmpStart Is Nothing Then Exit Sub
        Dim g As Graphics = Graphics.FromImage(bmpStart)

        ' When the campaign height is unknown (0), a fixed world size in feet is used for the
        ' scale instead.
        If fclsMain.CampH = 0 Then
            fclsMain.FeetPerPixel = 3358699.5# / fclsMain.picMapH
        Else
            fclsMain.FeetPerPixel = fclsMain.CampH / fclsMain.picMapH
        End If

        Dim Text_Size As Integer = 10
        Dim drawFont As New Font("Microsoft Sans Serif", CSng(Text_Size), FontStyle.Regular)

        '-------------------------------------------COLORS AND BRUSHES LOADED ----------------------------------------------

        Dim White As Color = Color.White
        Dim WText As New SolidBrush(White)
        Dim WPen As New Pen(White, 2)

        Dim Black As Color = Color.Black
        Dim Blue As Color = Color.Blue
        Dim WhiteCaps As Color = Color.White
        Dim Yellow As Color = Color.Yellow
        Dim Brown As Color = Color.Brown
        Dim Orange As Color = Color.Orange
        Dim Red As Color = Color.Red
        Dim Green As Color = Color.Green
        Dim Lime As Color = Color.Lime
        Dim LightBlue As Color = Color.Lime
        Dim LightCyan As Color = Color.Lime
        Dim BrownChemical As Color = Color.Lime
        Dim DGreenDepot As Color = Color.Lime
        Dim DBlTurqDepot As Color = Color.Lime
        Dim DGrayPort As Color = Color.Lime
        Lime = Color.Lime
        LightBlue = Color.LightBlue
        Dim GrayCCC As Color = Color.Gray
        LightCyan = Color.LightCyan
        BrownChemical = Color.Brown
        DGreenDepot = Color.DarkGreen
        DBlTurqDepot = Color.DarkTurquoise
        DGrayPort = Color.DarkSlateGray
        Dim BText As New SolidBrush(Black)
        Dim BluText As New SolidBrush(Blue)
        Dim WCapsText As New SolidBrush(WhiteCaps)
        Dim YText As New SolidBrush(Yellow)
        Dim BrText As New SolidBrush(Brown)
        Dim OText As New SolidBrush(Orange)
        Dim RText As New SolidBrush(Red)
        Dim GText As New SolidBrush(Green)
        Dim BText2 As New SolidBrush(Lime)
        Dim LBlText As New SolidBrush(LightBlue)
        Dim LCText As New SolidBrush(LightCyan)
        Dim MBrText As New SolidBrush(BrownChemical)
        Dim DGText3 As New SolidBrush(DGreenDepot)
        Dim DTText As New SolidBrush(DBlTurqDepot)
        Dim DGrText2 As New SolidBrush(DGrayPort)

        '------------------------------------------------------------------------------------------------------------------

        Dim ownerCl As Integer
        Dim objectiveType As Integer
        Dim subObjectiveType As Integer
        Dim supportURCount As Integer
        Dim dBDT As Integer

        Dim owner As Integer
        Dim sname As String

        Dim X As Integer
        Dim Y As Integer
        Dim safe As Boolean

        fclsMain.TotalMapObjCount = 0

        For i = 0 To m_ObjectiveTable.Length - 1

            ' Each objective's entity type, minus ENTITY_TYPE_OFFSET, indexes the class table. The
            ' four class-info bytes then give the domain, class, type and sub-type used by the
            ' filters below.
            ownerCl = m_ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
            objectiveType = m_classTableEntries(ownerCl).vuClassData.classInfo_(VU_DOMAIN)
            subObjectiveType = m_classTableEntries(ownerCl).vuClassData.classInfo_(VU_CLASS)
            supportURCount = m_classTableEntries(ownerCl).vuClassData.classInfo_(VU_TYPE)
            dBDT = m_classTableEntries(ownerCl).vuClassData.classInfo_(VU_STYPE)
            owner = fclsMain.GetObjCurrentOwner(m_ObjectiveTable(i).ID)
            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                ' The map bitmap has 2 pixels per kilometre. Y is flipped because the bitmap's
                ' origin is top-left while grid Y grows northward. For example, grid (100, 50) on
                ' a 2048-pixel-high map lands at pixel (200, 1948).
                X = CInt(m_ObjectiveTable(i).simPostion.x / L.FEET_PER_KM - 0.5) * 2
                Y = bmpStart.Height - (CInt(m_ObjectiveTable(i).simPostion.y / L.FEET_PER_KM - 0.5) * 2)
            Else
                X = m_ObjectiveTable(i).x * 2
                Y = bmpStart.Height - (m_ObjectiveTable(i).y * 2)
            End If

            '-------------------------------------FOR THIS VERSION - ADD CITIES, TOWNS AND MAYBE VILLAGES-------------------------------------

            If objectiveType = ENUM_ObjClass.urbanPoint AndAlso subObjectiveType = 4 Then

                ' safe collects whether any ticked filter accepts this objective's type code. Type
                ' 6 is split by sub-type 185: that sub-type is maritime patrol and every other
                ' sub-type is a bridge.
                safe = False

                If chbAirports.Checked = True AndAlso supportURCount = 1 Then safe = True                                             'Airports
                If chbHighwayStrips.Checked = True AndAlso supportURCount = 2 Then safe = True                                        'Highway airstrips
                If chbAirDefence.Checked = True AndAlso supportURCount = 31 Then safe = True                                          'AAA / SAMs
                If chbArmyBase.Checked = True AndAlso supportURCount = 3 Then safe = True                                             'Army bases
                If chbHarts.Checked = True AndAlso supportURCount = 30 Then safe = True                                               'HARTS
                If chbFortification.Checked = True AndAlso supportURCount = 13 Then safe = True                                       'Fortification
                If chbPowerPlant.Checked = True AndAlso supportURCount = 20 Then safe = True                                          'Power plant
                If chbNuclearPlant.Checked = True AndAlso supportURCount = 17 Then safe = True                                        'Nuclear power plant
                If chbBridge.Checked = True AndAlso supportURCount = 6 AndAlso dBDT <> 185 Then safe = True                           'Bridges
                If chbMaritimePatrol.Checked = True AndAlso supportURCount = 6 AndAlso dBDT = 185 Then safe = True                    'Maritime patrol
                If chbCCC.Checked = True AndAlso supportURCount = 9 Then safe = True                                                  'CCC
                If chbRadar.Checked = True AndAlso supportURCount = 21 Then safe = True                                               'Radar
                If chbRadioTower.Checked = True AndAlso supportURCount = 22 Then safe = True                                          'Radio tower
                If chbFactory.Checked = True AndAlso supportURCount = 11 Then safe = True                                             'Factory
                If chbChemical.Checked = True AndAlso supportURCount = 7 Then safe = True                                             'Chemical
                If chbRefinery.Checked = True AndAlso supportURCount = 25 Then safe = True                                            'Refinery (oil plant)
                If chbDepot.Checked = True AndAlso supportURCount = 10 Then safe = True                                               'Supply/Fuel depot
                If chbPort.Checked = True AndAlso supportURCount = 19 Then safe = True                                                'Port helps
                If chbCity.Checked = True AndAlso supportURCount = 8 Then safe = True                                                 'Cities
                ' Towns and villages are drawn only when their owner is allied with the selected
                ' country, and their names are written only when chbNames is ticked.
                If chbTown.Checked = True AndAlso supportURCount = 28 Then                                                            'Towns
                    If fclsMain.IsAllied(CInt(m_Country), owner) = True Then
                        safe = True

                        If chbNames.Checked = True Then
                            sname = fclsMain.GetObjName(m_ObjectiveTable(i).ID)
                            g.DrawString(sname, drawFont, Brushes.White, X, Y)
                        End If
                    End If
                End If

                If chbVillage.Checked = True AndAlso supportURCount = 29 Then                                                         'Villages
                    If fclsMain.IsAllied(CInt(m_Country), owner) = True Then
                        safe = True
                        bmpStart = fclsMain.DrawObjective(bmpStart, i, (chbNames.CheckState))

                        If chbNames.Checked = True Then
                            sname = fclsMain.GetObjName(m_ObjectiveTable(i).ID)
                            g.DrawString(sname, drawFont, Brushes.White, X, Y)
                        End If
                    End If
                End If

                ' Whatever the filter result, an objective is drawn only if its owner is allied
                ' with the selected country (CInt(m_Country)).
                If safe = True Then
                    If fclsMain.IsAllied(CInt(m_Country), owner) = True Then
                        bmpStart = fclsMain.DrawObjective(bmpStart, i, (chbNames.CheckState))
                    End If
                End If
            End If
        Next i

        ' The location marker uses the same 2-pixels-per-km flipped mapping as the objectives. It
        ' is a black square with a smaller blue one inside, centred on the chosen cell.
        Dim xx As Integer = m_X * 2
        Dim yy As Integer = bmpStart.Height - (m_Y * 2)
        g.DrawRectangle(Pens.Black, xx - 2, yy - 2, 4, 4)       'Black background
        g.DrawRectangle(Pens.Blue, xx - 1, yy - 1, 2, 2)        'Blue dot
        ' A zoom below 1 is raised to 1 before it is passed to the map control.
        If fclsMain.MapZoom < 1 Then fclsMain.MapZoom = 1
        cntAddBatMap.BackgroundImage = bmpStart
        cntAddBatMap.ZoomLimit = fclsMain.ZoomLimit
        cntAddBatMap.ZoomFactor = fclsMain.MapZoom
        cntAddBatMap.DrawingBoard1.Origin = fclsMain.MapPoint

        'Dispose of the old maps to release memory
        '-----------------------------------------
        bmpStart.Dispose()
        g.Dispose()
        drawFont.Dispose() : WPen.Dispose() : WText.Dispose()
        BText.Dispose() : BluText.Dispose() : WCapsText.Dispose() : YText.Dispose() : BrText.Dispose()
        OText.Dispose() : RText.Dispose() : GText.Dispose() : BText2.Dispose() : LBlText.Dispose()
        LCText.Dispose() : MBrText.Dispose() : DGText3.Dispose() : DTText.Dispose() : DGrText2.Dispose()
        ' Each redraw clones a full map bitmap, so a collection is forced after the drawing
        ' objects are disposed.
        System.GC.Collect()

    End Sub

    ''' <summary>
    ''' Keeps the "all objectives" box consistent with the individual filters. It is ticked only
    ''' when all 21 filter boxes that Draw reads are ticked, and cleared otherwise.
    ''' </summary>
    Private Sub CheckAllObjectives()

        If chbAirDefence.Checked = True And chbAirports.Checked = True And chbArmyBase.Checked = True And _
           chbBridge.Checked = True And chbCCC.Checked = True And chbChemical.Checked = True And _
           chbCity.Checked = True And chbDepot.Checked = True And chbFactory.Checked = True And _
           chbFortification.Checked = True And chbHarts.Checked = True And chbHighwayStrips.Checked = True And _
           chbMaritimePatrol.Checked = True And chbNuclearPlant.Checked = True And chbPort.Checked = True And _
           chbPowerPlant.Checked = True And chbRadar.Checked = True And chbRadioTower.Checked = True And _
           chbRefinery.Checked = True And chbTown.Checked = True And chbVillage.Checked = True Then
            chbAllObjectives.Checked = True
        Else
            chbAllObjectives.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the map cell under the cursor in km, in feet and as north/east coordinates. It stores
    ''' the cell in m_Pos, and takes focus back for the map when the cell changes.
    ''' </summary>
    Private Sub SetPosLabels()

        Dim feetX As Integer
        Dim feetY As Integer
        Dim lastX As Integer
        Dim lastY As Integer

        ' The previous cell is read from the labels before they are overwritten. A non-numeric
        ' label counts as 0.
        If IsNumeric(lblPosX.Text) Then
            lastX = CInt(lblPosX.Text)
        End If

        If IsNumeric(lblPosY.Text) Then
            lastY = CInt(lblPosY.Text)
        End If

        m_Pos.X = cntAddBatMap.IntX
        m_Pos.Y = cntAddBatMap.IntY

        lblPosX.Text = m_Pos.X
        lblPosY.Text = m_Pos.Y

        ' Feet are measured to the centre of the kilometre cell. For example, cell X = 100 becomes
        ' 100.5 × P.KM_TO_FT.
        feetX = CInt((m_Pos.X + 0.5F) * P.KM_TO_FT)
        feetY = CInt((m_Pos.Y + 0.5F) * P.KM_TO_FT)
        lblFeet.Text = "X: " & feetX & " / Y: " & feetY

        Dim N_E As String = ""
        ' FeetToCoordsBoth takes Y (north) first and X (east) second. Its result string is then
        ' split into the north and east parts.
        N_E = objC.FeetToCoordsBoth(feetY, feetX)
        lblCoordinates.Text = "N" & objC.GetNorthDeg(N_E) & " / E" & objC.GetEastDeg(N_E)

        ' Only on a real move, the map takes focus and gets a cross cursor. The mouse-hover
        ' handler below does the opposite when the pointer is over the other controls.
        If lastX <> m_Pos.X Or lastY <> m_Pos.Y Then
            If cntAddBatMap.Focused = False Then
                Me.Cursor = System.Windows.Forms.Cursors.Cross
                cntAddBatMap.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles a location pick made on the map. It acts only once per request: the main form's
    ''' SetBatLoc flag is cleared right away. When the info label is visible, the hovered objective
    ''' is selected in the combo. Otherwise the clicked cell becomes the free location with no
    ''' objective. The map is then redrawn.
    ''' </summary>
    Private Sub SetLocation()

        If fclsMain.SetBatLoc Then

            fclsMain.SetBatLoc = False

            If lblInfo.Visible Then
                Dim Obj As String
                Dim ObjID As String
                Dim Indx As Integer = -1

                Dim X As Integer
                ' Looks through the combo entries for the one whose id matches HoverID.num_. If
                ' none matches, "No Objective (0)" is selected.
                For X = 0 To cboObjectives.Items.Count - 1
                    Obj = cboObjectives.Items(X)
                    ObjID = GetIDFromObj(Obj)
                    If IsNumeric(ObjID) Then
                        Dim oID As Integer = CInt(ObjID)
                        If HoverID.num_ = ObjID Then
                            Indx = X
                            Exit For
                        End If
                    End If
                Next X

                If Not Indx = -1 Then
                    cboObjectives.SelectedIndex = Indx
                Else
                    cboObjectives.SelectedItem = "No Objective (0)"
                End If

            Else

                cboObjectives.SelectedItem = "No Objective (0)"
                lblLocX.Text = cntAddBatMap.IntX
                lblLocY.Text = cntAddBatMap.IntY
                ' The labels are filled first and then read back into m_X/m_Y, so Draw marks the
                ' same cell the labels show.
                m_X = CInt(lblLocX.Text)
                m_Y = CInt(lblLocY.Text)

            End If

            Draw()

        End If

    End Sub

    ''' <summary>
    ''' Centres the map view on m_X/m_Y. It turns the grid position into a pixel position on a
    ''' picture of width picMapW (4096 when that is 0), then picks a zoom from the game-world size,
    ''' and stores the zoom and top-left origin in fclsMain for Draw.
    ''' </summary>
    Private Sub SetMapLocation()

        Dim iTheaterW As Integer

        If fclsMain.picMapW = 0 Then
            iTheaterW = 4096
        Else
            iTheaterW = fclsMain.picMapW
        End If

        ' Pixels per grid unit. Y is flipped against iTheaterW, so the same width is used as the
        ' height.
        Dim PixelValue As Double = iTheaterW / fclsMain.CampaignTable(0).TheaterSizeX

        Dim MType As PointF
        MType.X = m_X
        MType.Y = m_Y
        Dim Post As PointF
        Post.Y = iTheaterW - (MType.Y * PixelValue)
        Post.X = MType.X * PixelValue

        Dim pic1 As Point
        ' The view is a box 35 units either side of the point. Both w and h therefore come out as
        ' 70, so the height branch computes the ratio.
        pic1.X = CInt(MType.X - 35)
        pic1.Y = CInt(MType.Y + 35)
        Dim pic2 As Point
        pic2.X = CInt(MType.X + 35)
        pic2.Y = CInt(MType.Y - 35)

        Dim w As Integer = Math.Abs(pic1.X - pic2.X)
        Dim h As Integer = Math.Abs(pic1.Y - pic2.Y)
        Dim Ratio As Double
        If w > h Then
            If w > fclsMain.CampaignTable(0).TheaterSizeX Then
                Ratio = fclsMain.GameWorldW / w
            Else
                Ratio = (fclsMain.GameWorldW / w) - 0.8F
            End If
        Else
            If h > fclsMain.CampaignTable(0).TheaterSizeY Then
                Ratio = fclsMain.GameWorldH / h
            Else
                Ratio = (fclsMain.GameWorldH / h) - 0.8F
            End If
        End If

        ' The zoom is limited to the range 1 to 6, and values in (4, 6] are lowered by 1. For
        ' example, GameWorldH = 350 gives 350/70 − 0.8 = 4.2, which becomes 3.2.
        If Ratio < 1 Then Ratio = 1
        If Ratio > 4 And Ratio <= 6 Then Ratio = Ratio - 1
        If Ratio > 6 Then Ratio = 6

        fclsMain.MapZoom = Ratio

        Dim newW As Double = w * fclsMain.MapZoom
        Dim newH As Double = h * fclsMain.MapZoom

        Dim PictureBoxTopLeft As System.Drawing.Point

        ' The origin is placed half the scaled box up and left of the target pixel, and clamped at
        ' 0 so it stays on the image.
        PictureBoxTopLeft.X = CInt(Post.X - (newW * 0.5))
        PictureBoxTopLeft.Y = CInt(Post.Y - (newH * 0.5))

        If PictureBoxTopLeft.X < 0 Then PictureBoxTopLeft.X = 0
        If PictureBoxTopLeft.Y < 0 Then PictureBoxTopLeft.Y = 0

        fclsMain.MapPoint = PictureBoxTopLeft

    End Sub

    ''' <summary>
    ''' Tells whether a roster vehicle name is a placeholder to leave out. The check ignores case:
    ''' an empty name, a trailing "*", or any name containing "_empty" returns True.
    ''' </summary>
    Private Function DoNotAdd(ByVal VehName As String) As Boolean

        VehName = LCase(VehName)

        If VehName = "" Then
            Return True
        ElseIf Mid(VehName, VehName.Length, 1) = "*" Then
            Return True
        ElseIf VehName = "_empty slot" Then
            Return True
        ElseIf VehName = "_empty" Then
            Return True
        ElseIf InStr(VehName, "_empty") > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "EventHandlers"

    ''' <summary>
    ''' Whenever the pointer rests on any dialog control other than the map, focus moves to Apply
    ''' and the cursor becomes an arrow. This undoes the focus and cross cursor that SetPosLabels
    ''' gives the map.
    ''' </summary>
    Private Sub grpOptions_MouseHover(sender As Object, e As EventArgs) Handles btnApply.MouseHover, btnCancel.MouseHover, cboObjectives.MouseHover, _
        cboType.MouseHover, lblType.MouseHover, lblObjective.MouseHover, picFlag.MouseHover, cboCountry.MouseHover, lblName.MouseHover, _
        lblNameInfo.MouseHover, grpOptions.MouseHover, lblPosY.MouseHover, lblCoordinates.MouseHover, lblFeet.MouseHover, lblPosX.MouseHover, _
        lblLocY.MouseHover, lblLocX.MouseHover, lblLocationX.MouseHover, grpAirports.MouseHover, chbNames.MouseHover, btnViewModel.MouseHover, _
        grpNaval.MouseHover, chbPort.MouseHover, grpInfrastructure.MouseHover, chbBridge.MouseHover, grpCommand.MouseHover, chbRadioTower.MouseHover, _
        chbCCC.MouseHover, grpLogistic.MouseHover, chbDepot.MouseHover, grpCity.MouseHover, chbVillage.MouseHover, chbTown.MouseHover, _
        chbCity.MouseHover, grpPower.MouseHover, chbNuclearPlant.MouseHover, chbPowerPlant.MouseHover, grpAirDefence.MouseHover, _
        chbAirDefence.MouseHover, chbRadar.MouseHover, grpArmy.MouseHover, chbFortification.MouseHover, chbHarts.MouseHover, _
        chbArmyBase.MouseHover, grpFactory.MouseHover, chbRefinery.MouseHover, chbFactory.MouseHover, chbChemical.MouseHover, _
        chbMaritimePatrol.MouseHover, lblX.MouseHover, lblY.MouseHover
        btnApply.Focus()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

#End Region

End Class
End Namespace
