' Form for putting together a brigade: a brigade type, up to five battalion types, a country, an
' objective, a name number and a map location, with options to save the battalion choice to a file
' and load it back. A caller sets the public properties before showing the form; the Load handler
' reads them to preselect the country, objective and location. After that, the combo boxes drive
' each other: a country change refills the objectives, an objective change moves the map, and a
' battalion pick fills its date and description labels. A 5 ms timer keeps the position labels and
' map location current. OK fixes the final objective and then calls ApplyBrigade.
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsAddBrigade

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Objective, ByMap, Country, X and Y are read only once, in the Load handler, so they must be
    ''' set before the form is shown. Country is also rewritten whenever the country combo changes.
    ''' </summary>
    Public Property Objective() As vu_id
        Get

            Return m_Objective

        End Get
        Set(ByVal value As vu_id)

            m_Objective = value

        End Set
    End Property

    Public Property Type() As Integer
        Get

            Return m_Type

        End Get
        Set(ByVal value As Integer)

            m_Type = value

        End Set
    End Property

    Public Property Country() As Integer
        Get

            Return m_Country

        End Get
        Set(ByVal value As Integer)

            m_Country = value

        End Set
    End Property

    Public Property ByMap() As Integer
        Get

            Return m_ByMap

        End Get
        Set(ByVal value As Integer)

            m_ByMap = value

        End Set
    End Property

    Public Property NameId() As Integer
        Get

            Return m_NameId

        End Get
        Set(ByVal value As Integer)

            m_NameId = value

        End Set
    End Property

    Public Property X() As Integer
        Get

            Return m_X

        End Get
        Set(ByVal value As Integer)

            m_X = value

        End Set
    End Property

    Public Property Y() As Integer
        Get

            Return m_Y

        End Get
        Set(ByVal value As Integer)

            m_Y = value

        End Set
    End Property

    Public Property NewBriNr() As Integer
        Get

            Return m_NewBriNr

        End Get
        Set(ByVal value As Integer)

            m_NewBriNr = value

        End Set
    End Property

    Public Property Division() As Integer
        Get

            Return m_Division

        End Get
        Set(ByVal value As Integer)

            m_Division = value

        End Set
    End Property

    ''' <summary>
    ''' YearOn and YearSelected seed the year filter controls on Load, and their change handlers
    ''' write them back. The caller can read them after the form closes to reuse the filter next
    ''' time.
    ''' </summary>
    Public Property YearOn() As Boolean
        Get

            Return m_YearOn

        End Get
        Set(ByVal value As Boolean)

            m_YearOn = value

        End Set
    End Property

    Public Property YearSelected() As Integer
        Get

            Return m_YearSelected

        End Get
        Set(ByVal value As Integer)

            m_YearSelected = value

        End Set
    End Property

    Private Sub fclsAddBrigade_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        ' Load follows a fixed order: copy the map settings, set up the year filter, fill the
        ' lists, preselect the country and objective, set the name, draw, and start the timer.
        ' Lists must be filled before any SelectedIndex is set on them.
        Me.Cursor = Cursors.WaitCursor

        ' Resets fclsMain's map selection flags so a mode left over from elsewhere does not carry
        ' into this form's map.
        fclsMain.SetBatLoc = False
        fclsMain.SelMapMode = 0

        'Init campaign ruleset section
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        ' objC gets its own copy of the campaign origin, size, terrain flag and projection data
        ' from fclsMain before anything is drawn.
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        ' The year filter controls are shown only when fclsMain reports both MinorPart and Build
        ' at or above these thresholds. Otherwise they are hidden and the filter is forced off.
        If fclsMain.MinorPart >= 38 And fclsMain.Build >= 43800125 Then

            chbYearFilter.Checked = m_YearOn

            ' A remembered year outside the control's Minimum..Maximum range falls back to 2015
            ' rather than letting the assignment fail. Setting Value raises
            ' numYearSelected_ValueChanged, which already fills the battalion lists once here.
            If m_YearSelected < numYearSelected.Minimum Then
                numYearSelected.Value = 2015
            ElseIf m_YearSelected > numYearSelected.Maximum Then
                numYearSelected.Value = 2015
            Else
                numYearSelected.Value = m_YearSelected
            End If
        Else
            chbYearFilter.Checked = False
            chbYearFilter.Visible = False
            numYearSelected.Visible = False
        End If

        ' Labels are cleared before the lists are filled, so old battalion dates and descriptions
        ' do not show.
        ClearLabels()

        FillCountry()
        FillType()
        FillOrders()
        FillBattalions()

        ' ByMap nonzero means the caller supplied a map position and maybe an objective. Zero
        ' means the form opens on country 1 with the map reset to origin and zoom 1.
        If m_ByMap <> 0 Then
            ' GetObjNr returning -1 means m_Objective does not resolve to an objective, so the
            ' caller's country is kept. Otherwise the country is taken from the objective's
            ' current owner.
            If fclsMain.GetObjNr(m_Objective) = -1 Then

                OwnerNr = m_Country
                ' Setting SelectedIndex raises cboCountry_SelectedIndexChanged when the index
                ' changes, which also refills the objectives. The explicit FillObjective after it
                ' covers the case where the index was already this value.
                cboCountry.SelectedIndex = m_Country
                FillObjective()
                cboObjectives.SelectedItem = "No Objective (0)"

            Else

                m_Country = fclsMain.GetObjCurrentOwner(m_Objective)

                OwnerNr = m_Country
                cboCountry.SelectedIndex = m_Country

                FillObjective()

                Dim strName As String
                Dim intIndex As Integer = -1

                ' Finds the objective entry whose text, reduced by GetIDFromObj, is numeric and
                ' equal to m_Objective.num_. If no entry matches, the "No Objective (0)" item is
                ' picked instead.
                For i = 0 To cboObjectives.Items.Count - 1

                    strName = cboObjectives.Items(i)

                    strName = GetIDFromObj(strName)

                    If IsNumeric(strName) = True Then

                        Dim intObjNr As Integer = CInt(strName)

                        If m_Objective.num_ = CDbl(strName) Then

                            intIndex = i

                            Exit For

                        End If
                    End If
                Next

                If intIndex <> -1 Then
                    cboObjectives.SelectedIndex = intIndex
                Else
                    cboObjectives.SelectedItem = "No Objective (0)"
                End If
            End If

            lblLocX.Text = CStr(m_X)
            lblLocY.Text = CStr(m_Y)
        Else

            m_Country = 1
            cboCountry.SelectedIndex = m_Country
            FillObjective()
            cboObjectives.SelectedItem = "No Objective (0)"

            fclsMain.MapPoint = New Point(0, 0)
            fclsMain.MapZoom = 1

        End If

        cntAddBrigadeMap.DrawingBoard1.Origin = fclsMain.MapPoint
        ' SelectedIndex 10 is a position in the alphabetically sorted orders list, not the order
        ' number 10 passed to OrdersString.
        cboType.SelectedIndex = 0
        cboOrders.SelectedIndex = 10

        ' A name of 0, or one above numName's maximum, becomes 1234. Setting numName.Value raises
        ' numName_ValueChanged, which numbers the five battalions.
        If m_NameId = 0 Then
            numName.Value = 1234
        Else
            If m_NameId > numName.Maximum Then m_NameId = 1234
            numName.Value = m_NameId
        End If

        Draw()

        ' Each tick runs SetPosLabels, MouseContact and SetLocation in that order. The handlers
        ' are attached here, not in the designer, so they start only after the lists and map are
        ' ready.
        Timer1.Interval = 5
        AddHandler Timer1.Tick, AddressOf SetPosLabels
        AddHandler Timer1.Tick, AddressOf MouseContact
        AddHandler Timer1.Tick, AddressOf SetLocation
        Timer1.Start()

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Repeats each date and description label's text as its tooltip, so long text cut off in the
    ''' label can still be read. All five pairs are refreshed whichever battalion changed.
    ''' </summary>
    Private Sub SetToolTips()

        ttpInfo.SetToolTip(lblDate1, lblDate1.Text)
        ttpInfo.SetToolTip(lblDescription1, lblDescription1.Text)

        ttpInfo.SetToolTip(lblDate2, lblDate2.Text)
        ttpInfo.SetToolTip(lblDescription2, lblDescription2.Text)

        ttpInfo.SetToolTip(lblDate3, lblDate3.Text)
        ttpInfo.SetToolTip(lblDescription3, lblDescription3.Text)

        ttpInfo.SetToolTip(lblDate4, lblDate4.Text)
        ttpInfo.SetToolTip(lblDescription4, lblDescription4.Text)

        ttpInfo.SetToolTip(lblDate5, lblDate5.Text)
        ttpInfo.SetToolTip(lblDescription5, lblDescription5.Text)

    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnOk.Click

        ' SetObjective(True) must come before ApplyBrigade so the brigade is built with the final
        ' objective. Changes in the combo only call SetObjective(False).
        SetObjective(True) ' Set final m_Objective

        ApplyBrigade()


    End Sub

    Private Sub btnStoreBri_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnStoreBri.Click

        Dim objDialog As New SaveFileDialog
        Dim strFName As String
        Dim strSaveDir As String

        Dim strDir As String

        ' Battalion slot 1 names the save file. If it is blank or nothing is selected, the string
        ' compares equal to "" and the click does nothing.
        Dim strBat As String = cboBat1.SelectedItem

        If strBat <> "" Then

            Dim intIndex As Integer
            ' The text before the first "(" is the battalion's vehicle type and name. For example,
            ' "Tank M1 (CT:57)" becomes "Tank M1", then "Tank_M1" once spaces are swapped for
            ' underscores.
            intIndex = strBat.IndexOf("(")

            strBat = Mid(strBat, 1, intIndex)
            strBat = Trim(strBat)
            strBat = strBat.Replace(" ", "_")

            ' The dialog opens in the folder of the last saved or loaded brigade file if that file
            ' still exists. Otherwise it opens in the program's Brigade folder.
            If IO.File.Exists(fclsMain.LastBrigadeSaveFile) Then
                strSaveDir = IO.Path.GetDirectoryName(fclsMain.LastBrigadeSaveFile)
            Else
                strSaveDir = fclsMain.ProgramPath & "\Brigade\"
            End If

            If Mid(strSaveDir, strSaveDir.Length, 1) <> "\" Then
                strSaveDir = strSaveDir & "\"
            End If

            ' The suggested name joins the first theater's name, the brigade type and the
            ' battalion text, for example "<Theater>_<Type>_Tank_M1.dat". The user may still
            ' change it in the dialog.
            strFName = strSaveDir & fclsMain.CampaignTable(0).TheaterName & "_" & cboType.SelectedItem & "_" & strBat & ".dat"

            fclsMain.CheckForDir(strSaveDir)

            objDialog.FileName = strFName
            objDialog.InitialDirectory = strSaveDir

            ' The brigade is written, and the file remembered, only when the user confirms the
            ' dialog.
            If objDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                strFName = objDialog.FileName

                StoreBrigade(strFName)

                fclsMain.LastBrigadeSaveFile = strFName

            End If
        End If

    End Sub

    Private Sub btnLoadBri_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnLoadBri.Click

        Dim objDialog As New OpenFileDialog
        Dim strFName As String
        Dim strDir As String

        If IO.File.Exists(fclsMain.LastBrigadeSaveFile) Then
            strFName = fclsMain.LastBrigadeSaveFile
        Else
            strFName = fclsMain.ProgramPath & "\Brigade\"
        End If

        ' GetDirectoryName on a path ending in "\" returns that folder itself, so the fallback
        ' opens inside Brigade.
        strDir = IO.Path.GetDirectoryName(strFName)

        objDialog.InitialDirectory = strDir

        If objDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            strFName = objDialog.FileName

            ' The loaded file's path is remembered as the last brigade file, so the next save or
            ' load dialog opens in its folder.
            LoadBrigade(strFName)

            fclsMain.LastBrigadeSaveFile = strFName

        End If

    End Sub

    Private Sub chbAllObjectives_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chbAllObjectives.Click

        ' Setting Checked in code raises CheckedChanged, not the Click handler below, so the map
        ' is drawn once at the end rather than once for each of the 21 boxes. blnHoldDraw is
        ' raised for the whole bulk change.
        blnHoldDraw = True

        If chbAllObjectives.Checked = True Then
            chbAirDefence.Checked = True
            chbAirports.Checked = True
            chbArmyBase.Checked = True
            chbBridge.Checked = True
            chbCCC.Checked = True
            chbChemical.Checked = True
            chbCity.Checked = True
            chbDepot.Checked = True
            chbFactory.Checked = True
            chbFortification.Checked = True
            chbHarts.Checked = True
            chbHighwayStrips.Checked = True
            chbMaritimePatrol.Checked = True
            chbNuclearPlant.Checked = True
            chbPort.Checked = True
            chbPowerPlant.Checked = True
            chbRadar.Checked = True
            chbRadioTower.Checked = True
            chbRefinery.Checked = True
            chbTown.Checked = True
            chbVillage.Checked = True
        Else
            chbAirDefence.Checked = False
            chbAirports.Checked = False
            chbArmyBase.Checked = False
            chbBridge.Checked = False
            chbCCC.Checked = False
            chbChemical.Checked = False
            chbCity.Checked = False
            chbDepot.Checked = False
            chbFactory.Checked = False
            chbFortification.Checked = False
            chbHarts.Checked = False
            chbHighwayStrips.Checked = False
            chbMaritimePatrol.Checked = False
            chbNuclearPlant.Checked = False
            chbPort.Checked = False
            chbPowerPlant.Checked = False
            chbRadar.Checked = False
            chbRadioTower.Checked = False
            chbRefinery.Checked = False
            chbTown.Checked = False
            chbVillage.Checked = False
        End If

        blnHoldDraw = False

        Draw()

    End Sub

    Private Sub chbNames_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chbHighwayStrips.Click, chbAirports.Click, chbNames.Click, chbPort.Click, chbBridge.Click, chbRadioTower.Click, _
        chbCCC.Click, chbDepot.Click, chbVillage.Click, chbTown.Click, chbCity.Click, chbNuclearPlant.Click, chbPowerPlant.Click, _
        chbAirDefence.Click, chbRadar.Click, chbFortification.Click, chbHarts.Click, chbArmyBase.Click, chbRefinery.Click, _
        chbFactory.Click, chbChemical.Click, chbMaritimePatrol.Click

        ' One handler serves chbNames and every objective filter box. CheckAllObjectives runs
        ' before the redraw, so the master box matches the individual boxes.
        CheckAllObjectives()

        Draw()

    End Sub

#Region "ComboBox Part"

    Private Sub chbYearFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles chbYearFilter.Click

        ' CheckState 0 is Unchecked. Checked and Indeterminate both turn the filter on.
        If chbYearFilter.CheckState = 0 Then
            m_YearOn = False
        Else
            m_YearOn = True
        End If

        ' Refilling clears every battalion combo, so the battalions picked so far are lost when
        ' the filter is toggled.
        FillBattalions()

    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboType.SelectedIndexChanged

        SetType()

    End Sub

    Private Sub cboObjectives_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboObjectives.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        ' The objective is stored before the map location is set from it, and only then is the map
        ' redrawn.
        SetObjective(False)
        SetMapLocation()

        Draw()

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboCountry.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        ' The country is taken as the combo position, which matches the order FillCountry adds
        ' teams from fclsMain.TeamTable.
        m_Country = cboCountry.SelectedIndex
        OwnerNr = m_Country

        ' The objective list, flag and name all depend on the new owner, so each is refreshed for
        ' every country change.
        FillObjective()

        SetFlagPicture()

        SetName()

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub cboBat1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboBat1.SelectedIndexChanged

        ' Ct is the class table number parsed from the "(CT:n)" suffix. For a blank entry or an
        ' unmatched number it is "0".
        Dim Ct As String = getBatType(cboBat1.SelectedItem)

        CheckForEngineer(Ct)

        If CheckForNoMove(Ct) = True Then
            ' This only warns: the battalion stays selected.
            Windows.Forms.MessageBox.Show("As this battalion has Move Speed = 0 and/or Move Type = None, " & vbCrLf & "it should NOT be added to a Brigade!" & vbCrLf & "CT: " & Ct, "Caution")
        End If

        Dim strDate As String
        strDate = fclsMain.GetUnitInServiceDate(Ct)
        lblDate1.Text = strDate

        Dim strDescription As String
        strDescription = fclsMain.GetUnitDescription(Ct)
        lblDescription1.Text = strDescription

        SetToolTips()

    End Sub

    Private Sub cboBat2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboBat2.SelectedIndexChanged

        Dim Ct As String = getBatType(cboBat2.SelectedItem)
        CheckForEngineer(Ct)

        If CheckForNoMove(Ct) = True Then
            Windows.Forms.MessageBox.Show("As this battalion has Move Speed = 0 and/or Move Type = None, " & vbCrLf & "it should NOT be added to a Brigade!" & vbCrLf & "CT: " & Ct, "Caution")
        End If

        Dim strDate As String
        strDate = fclsMain.GetUnitInServiceDate(Ct)
        lblDate2.Text = strDate

        Dim strDescription As String
        strDescription = fclsMain.GetUnitDescription(Ct)
        lblDescription2.Text = strDescription

        SetToolTips()

    End Sub

    Private Sub cboBat3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboBat3.SelectedIndexChanged

        Dim Ct As String = getBatType(cboBat3.SelectedItem)
        CheckForEngineer(Ct)

        If CheckForNoMove(Ct) = True Then
            Windows.Forms.MessageBox.Show("As this battalion has Move Speed = 0 and/or Move Type = None, " & vbCrLf & "it should NOT be added to a Brigade!" & vbCrLf & "CT: " & Ct, "Caution")
        End If

        Dim strDate As String
        strDate = fclsMain.GetUnitInServiceDate(Ct)
        lblDate3.Text = strDate

        Dim strDescription As String
        strDescription = fclsMain.GetUnitDescription(Ct)
        lblDescription3.Text = strDescription

        SetToolTips()

    End Sub

    Private Sub cboBat4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboBat4.SelectedIndexChanged

        Dim Ct As String = getBatType(cboBat4.SelectedItem)
        CheckForEngineer(Ct)

        If CheckForNoMove(Ct) = True Then
            Windows.Forms.MessageBox.Show("As this battalion has Move Speed = 0 and/or Move Type = None, " & vbCrLf & "it should NOT be added to a Brigade!" & vbCrLf & "CT: " & Ct, "Caution")
        End If

        Dim strDate As String
        strDate = fclsMain.GetUnitInServiceDate(Ct)
        lblDate4.Text = strDate

        Dim strDescription As String
        strDescription = fclsMain.GetUnitDescription(Ct)
        lblDescription4.Text = strDescription

        SetToolTips()

    End Sub

    Private Sub cboBat5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboBat5.SelectedIndexChanged

        Dim Ct As String = getBatType(cboBat5.SelectedItem)
        CheckForEngineer(Ct)

        If CheckForNoMove(Ct) = True Then
            Windows.Forms.MessageBox.Show("As this battalion has Move Speed = 0 and/or Move Type = None, " & vbCrLf & "it should NOT be added to a Brigade!" & vbCrLf & "CT: " & Ct, "Caution")
        End If

        Dim strDate As String
        strDate = fclsMain.GetUnitInServiceDate(Ct)
        lblDate5.Text = strDate

        Dim strDescription As String
        strDescription = fclsMain.GetUnitDescription(Ct)
        lblDescription5.Text = strDescription

        SetToolTips()

    End Sub

#End Region

    Private Sub numName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles numName.ValueChanged

        ' lblNameInfo shows the number with the suffix L.GetNumExt gives it.
        lblNameInfo.Text = L.GetNumExt(numName.Value)

        m_NameId = numName.Value

        ' Below 900, battalion numbers are the brigade number times ten plus the slot, so 123
        ' gives 1231..1235. From 900 up, the slot is simply added, so 1234 gives 1235..1239.
        If m_NameId < 900 Then
            numBatName1.Value = m_NameId * 10 + 1
            numBatName2.Value = m_NameId * 10 + 2
            numBatName3.Value = m_NameId * 10 + 3
            numBatName4.Value = m_NameId * 10 + 4
            numBatName5.Value = m_NameId * 10 + 5
        Else
            numBatName1.Value = m_NameId + 1
            numBatName2.Value = m_NameId + 2
            numBatName3.Value = m_NameId + 3
            numBatName4.Value = m_NameId + 4
            numBatName5.Value = m_NameId + 5
        End If

    End Sub

    Private Sub numDivision_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles numDivision.ValueChanged

        lblDivInfo.Text = L.GetNumExt(numDivision.Value)
        m_Division = numDivision.Value

    End Sub

    Private Sub numYearSelected_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles numYearSelected.ValueChanged

        ' Changing the year refills the battalions even when the filter is off, which also clears
        ' the current battalion choices.
        m_YearSelected = CInt(numYearSelected.Value)

        FillBattalions()

    End Sub


    ''' <summary>
    ''' Lists the brigade types: unit entries whose class has VU_DOMAIN 3, VU_CLASS 6 and VU_TYPE 2.
    ''' Each UnitDataEntries Index is used as a row in classTableEntries.
    ''' </summary>
    Private Sub FillType()

        cboType.Items.Clear()

        Dim strDesig As String = ""

        Dim intCT As Integer
        Dim classInfo1 As Integer
        Dim classInfo2 As Integer
        Dim classInfo3 As Integer

        For i = 0 To fclsMain.UnitDataEntries.Length - 1

            intCT = fclsMain.UnitDataEntries(i).Index

            classInfo1 = fclsMain.classTableEntries(intCT).vuClassData.classInfo_(VU_DOMAIN)
            classInfo2 = fclsMain.classTableEntries(intCT).vuClassData.classInfo_(VU_CLASS)
            classInfo3 = fclsMain.classTableEntries(intCT).vuClassData.classInfo_(VU_TYPE)

            If classInfo1 = 3 AndAlso classInfo2 = 6 AndAlso classInfo3 = 2 Then

                strDesig = L.FixName(fclsMain.UnitDataEntries(i).Name)
                cboType.Items.Add(strDesig)

            End If

        Next

        ' Sorting reorders the items already added. Index 1 needs at least two matching types.
        ' SetType is called directly because the index change may not raise the event if the index
        ' is unchanged.
        cboType.Sorted = True
        cboType.SelectedIndex = 1

        SetType()

    End Sub

    Private Sub FillCountry()

        cboCountry.Items.Clear()

        ' Teams are added in TeamTable order, so a combo position is the same as a team index
        ' elsewhere in the form.
        For i = 0 To fclsMain.TeamTable.Length - 1

            cboCountry.Items.Add(L.FixName(fclsMain.TeamTable(i).name))

        Next

    End Sub

    Private Sub FillOrders()

        cboOrders.Items.Clear()

        ' Orders 0 through 12 are added and then sorted by text. After that, a combo position no
        ' longer equals the order number.
        For i = 0 To 12

            cboOrders.Items.Add(L.OrdersString(i))

        Next

        cboOrders.Sorted = True

    End Sub

    ''' <summary>
    ''' Rebuilds all five battalion combos with the same list, and mirrors it in arrBatt. Each combo
    ''' starts with a blank entry, which sorts first and means an empty slot.
    ''' </summary>
    Private Sub FillBattalions()

        Dim intCT As Integer
        Dim strType As String
        Dim StrName As String
        Dim strOut As String
        Dim blnAdd As Boolean


        cboBat1.Items.Clear()
        cboBat2.Items.Clear()
        cboBat3.Items.Clear()
        cboBat4.Items.Clear()
        cboBat5.Items.Clear()

        cboBat1.Items.Add("")
        cboBat2.Items.Add("")
        cboBat3.Items.Add("")
        cboBat4.Items.Add("")
        cboBat5.Items.Add("")

        Array.Resize(arrBatt, 0)

        ' Candidates are class table rows with VU_DOMAIN 3, VU_CLASS 6 and VU_TYPE 1 for which
        ' UnitIsAD is False. Their dataType must also index into UnitDataEntries.
        For i = 0 To fclsMain.classTableEntries.Length - 1

            If fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN) = 3 Then
                If fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_CLASS) = 6 Then
                    If fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_TYPE) = 1 Then
                        If UnitIsAD(i) = False Then
                            intCT = fclsMain.classTableEntries(i).dataType
                            If intCT < fclsMain.UnitDataEntries.Length Then

                                ' With the year filter on, InTimeSlot must also accept the unit.
                                ' Both branches then apply the same DoNotAdd exclusion.
                                If chbYearFilter.Checked = True Then
                                    If InTimeSlot(intCT) = True Then
                                        strType = fclsMain.GetVehName(intCT)
                                        StrName = L.FixName(fclsMain.UnitDataEntries(intCT).Name)

                                        blnAdd = DoNotAdd(strType)

                                        If blnAdd = False Then

                                            ' The "(CT:n)" suffix holds the class table row i, not
                                            ' the unit data index. getCt reads this number back
                                            ' from the text, so the format must stay in step with
                                            ' it.
                                            strOut = strType & " " & StrName & " (CT:" & CStr(i) & ")"

                                            cboBat1.Items.Add(strOut)
                                            cboBat2.Items.Add(strOut)
                                            cboBat3.Items.Add(strOut)
                                            cboBat4.Items.Add(strOut)
                                            cboBat5.Items.Add(strOut)

                                            Array.Resize(arrBatt, arrBatt.Length + 1)

                                            arrBatt(arrBatt.Length - 1) = strOut

                                        End If
                                    End If
                                Else
                                    strType = fclsMain.GetVehName(intCT)
                                    StrName = L.FixName(fclsMain.UnitDataEntries(intCT).Name)

                                    blnAdd = DoNotAdd(strType)

                                    If blnAdd = False Then

                                        strOut = strType & " " & StrName & " (CT:" & CStr(i) & ")"
                                        cboBat1.Items.Add(strOut)
                                        cboBat2.Items.Add(strOut)
                                        cboBat3.Items.Add(strOut)
                                        cboBat4.Items.Add(strOut)
                                        cboBat5.Items.Add(strOut)

                                        Array.Resize(arrBatt, arrBatt.Length + 1)

                                        arrBatt(arrBatt.Length - 1) = strOut

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next

        cboBat1.Sorted = True
        cboBat2.Sorted = True
        cboBat3.Sorted = True
        cboBat4.Sorted = True
        cboBat5.Sorted = True

    End Sub

    ''' <summary>
    ''' Returns the parsed class table number only if some UnitDataEntries entry has that Index.
    ''' Otherwise the function's default value, 0, comes back, including for a blank item.
    ''' </summary>
    Private Function getBatType(ByVal strType As String) As UInt16

        Dim intCt As Integer

        intCt = getCt(strType)
        If intCt <> -1 Then
            For i = 0 To fclsMain.UnitDataEntries.Length - 1
                If intCt = fclsMain.UnitDataEntries(i).Index Then
                    getBatType = fclsMain.UnitDataEntries(i).Index
                End If
            Next
        End If

    End Function
    Private Function getCt(ByVal Type As String) As Integer

        Dim intCT As Integer = -1

        If Type Is Nothing Then
            getCt = intCT
            Exit Function
        End If

        Dim intIndex As Integer
        ' The last "(" is used, so a "(" inside the unit name does not throw the parse off. An
        ' index of 0 or -1 yields -1.
        intIndex = Type.LastIndexOf("(")

        If intIndex > 0 And intIndex < Type.Length Then
            Dim strCT As String
            ' LastIndexOf is zero-based and Mid is one-based, so intIndex + 5 lands on the first
            ' digit after "(CT:". The next Mid drops the closing ")". For example, "Tank M1
            ' (CT:57)" gives "57)" and then 57.
            strCT = Mid(Type, intIndex + 5, Type.Length)
            strCT = Mid(strCT, 1, strCT.Length - 1)
            If IsNumeric(strCT) = True Then
                intCT = strCT
            End If
        End If

        getCt = intCT

    End Function

    Private Sub CheckForBriDir(ByVal BriPath As String)

        ' CreateDirectory also creates any missing parent folders.
        If IO.Directory.Exists(BriPath) = False Then
            IO.Directory.CreateDirectory(BriPath)
        End If

    End Sub

    Private Sub StoreBrigade(ByVal fName As String)

        ' Writes the brigade type and the display text of each of the five battalion slots,
        ' "(CT:n)" suffix included, under the sections Brigade and Battalion1 to Battalion5, each
        ' with the key "Type".
        Dim objTxtFile As New clsIni

        objTxtFile.INIWrite(fName, "Brigade", "Type", cboType.SelectedItem)

        objTxtFile.INIWrite(fName, "Battalion1", "Type", cboBat1.SelectedItem)
        objTxtFile.INIWrite(fName, "Battalion2", "Type", cboBat2.SelectedItem)
        objTxtFile.INIWrite(fName, "Battalion3", "Type", cboBat3.SelectedItem)
        objTxtFile.INIWrite(fName, "Battalion4", "Type", cboBat4.SelectedItem)
        objTxtFile.INIWrite(fName, "Battalion5", "Type", cboBat5.SelectedItem)

        Windows.Forms.MessageBox.Show("Brigade stored.", "Message", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

    End Sub

End Class
End Namespace
