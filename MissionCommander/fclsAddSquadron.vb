' Runs a squadron-creation dialog where the user picks a country, an aircraft type (optionally
' limited to a service year), a home base, a name number and a patch. Apply leaves the result in
' Airbase, X and Y, alongside Type, Country, SquadNameId and SquadPatch, and sets DialogResult to
' OK. Base and off-map entries carry their ID in trailing parentheses, as in "Name (id)", and
' several methods cut that number back out. ID 0 marks an off-map base, whose position comes from
' OffMapAbList or the X/Y boxes. Choosing a base runs SetOffMap, SetAirbase and SetMapLocation in
' that order, and they share m_Airbase, objNr, m_X and m_Y. Draw then rebuilds the map image from
' the objective and task force tables, filtered by alliance with the chosen country.
Imports System.Drawing
Imports BMSUtils.F4Structs
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsAddSquadron

    Dim P As New clsPhyconst
    Dim L As New CampLib
    ''' <summary>
    ''' Used by btnCalculateXY_Click and SetPosLabels to convert between latitude/longitude text and
    ''' theater feet.
    ''' </summary>
    Dim objC As New clsCoordinates
    ''' <summary>
    ''' While True, SetAircraft leaves its loop on a match without drawing, and SetMapLocation skips
    ''' Draw, so the map is not rebuilt for each step while the form is being set up.
    ''' </summary>
    Dim blnLoading As Boolean

    Public Property classTableEntries As Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(value As Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property
    Private m_classTableEntries() As Falcon4EntityClassType

    Public Property UnitDataEntries As UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(value As UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property
    Private m_UnitDataEntries() As UnitClassDataType

    Public Property VehicleDataEntries As VehicleClassDataType()
        Get
            Return m_VehicleDataEntries
        End Get
        Set(value As VehicleClassDataType())
            m_VehicleDataEntries = value
        End Set
    End Property
    Private m_VehicleDataEntries() As VehicleClassDataType

    Public Property ObjectiveTable As Objective()
        Get
            Return m_ObjectiveTable
        End Get
        Set(value As Objective())
            m_ObjectiveTable = value
        End Set
    End Property
    Private m_ObjectiveTable() As Objective
    Public Property TaskForceTable As TaskForce()
        Get
            Return m_TaskForceTable
        End Get
        Set(value As TaskForce())
            m_TaskForceTable = value
        End Set
    End Property
    Private m_TaskForceTable() As TaskForce

    Public Property Airbase As VU_ID
        Get
            Return m_Airbase
        End Get
        Set(value As VU_ID)
            m_Airbase = value
        End Set
    End Property
    ''' <summary>
    ''' num_ holds the ID parsed from the chosen combo entry, and creator_ is set to 0 wherever num_
    ''' is assigned here. num_ 0 means off-map, and the position then lives in m_X/m_Y.
    ''' </summary>
    Private m_Airbase As VU_ID
    Public Property TfNr As Integer
        Get
            Return m_TfNr
        End Get
        Set(value As Integer)
            m_TfNr = value
        End Set
    End Property
    Private m_TfNr As Integer

    Public Property X As Integer
        Get
            Return m_X
        End Get
        Set(value As Integer)
            m_X = value
        End Set
    End Property
    ''' <summary>
    ''' Theater position of the chosen base. SetAirbase fills it from OffMapAbList, the objective
    ''' table or the task force table. btnApply_Click overwrites it from numX/numY when the base is
    ''' off-map, and SetMapLocation centres the view on it.
    ''' </summary>
    Private m_X As Integer

    Public Property Y As Integer
        Get
            Return m_Y
        End Get
        Set(value As Integer)
            m_Y = value
        End Set
    End Property
    Private m_Y As Integer

    ''' <summary>
    ''' Last map cursor position, taken from the map control by SetPosLabels, which treats it as
    ''' kilometres when converting to feet.
    ''' </summary>
    Private m_Pos As PointF

    Public Property OffMapAbList As OffMapAb()
        Get
            Return m_OffMapAbList
        End Get
        Set(value As OffMapAb())
            m_OffMapAbList = value
        End Set
    End Property
    Private m_OffMapAbList() As OffMapAb

    Public Property YearOn As Boolean
        Get
            Return m_YearOn
        End Get
        Set(value As Boolean)
            m_YearOn = value
        End Set
    End Property
    Private m_YearOn As Boolean

    Public Property YearSelected As Integer
        Get
            Return m_YearSelected
        End Get
        Set(value As Integer)
            m_YearSelected = value
        End Set
    End Property
    Private m_YearSelected As Integer

    ''' <summary>
    ''' Index into UnitDataEntries of the chosen squadron unit, set by SetAircraft when that unit's
    ''' first vehicle name equals the selected aircraft.
    ''' </summary>
    Public Type As UInt16
    ''' <summary>
    ''' Set from cboCountry.SelectedIndex. FillCountry fills that list in TeamTable order, so the
    ''' value is also a team index, and OwnerNr gets the same value.
    ''' </summary>
    Public Country As Integer
    Public ByMap As Boolean
    ''' <summary>
    ''' Number typed in mxtName, or 1234 when the text is not numeric.
    ''' </summary>
    Public SquadNameId As Short
    ''' <summary>
    ''' Patch resource index taken from numPatch in SetPatch.
    ''' </summary>
    Public SquadPatch As Short

    ''' <summary>
    ''' Objective index resolved by SetAirbase, first through GetObjNr and then through
    ''' GetCarrierObjNr. CheckHeli reads it, so it must belong to m_Airbase when CheckHeli runs.
    ''' </summary>
    Private objNr As Integer
    Private OwnerNr As Integer
    ''' <summary>
    ''' VU_TYPE of the chosen aircraft's first vehicle class. A value of 5 enables the army-base and
    ''' other-ship options and the extra task force drawing in Draw. FillHeliList also compares
    ''' entries against it.
    ''' </summary>
    Private Category As Integer
    ''' <summary>
    ''' SetAircraft rewrites this for every squadron it checks. After a match it holds the selected
    ''' aircraft's name, which btnViewModel_Click looks up.
    ''' </summary>
    Private VehName As String

    Private HoverID As VU_ID

    Private Sub btnViewModel_Click(sender As Object, e As EventArgs) Handles btnViewModel.Click
        Dim k, classNr, dataType, visType As Integer
        Dim LodName As String

        ' The loop has no early exit, so k ends at the last index whose name equals VehName. If no
        ' name matches, k stays -1 and the button does nothing.
        k = -1
        For i = 0 To UnitDataEntries.Length - 1
            If VehName = fclsMain.GetVehName(i) Then
                k = i
            End If
        Next
        If k <> -1 Then
            ' Follows the chain from the unit's first vehicle class, to its data type, to the
            ' vehicle record's class entry, whose first visType picks the model. The first LOD
            ' number of that parent entry gives the LOD name.
            classNr = UnitDataEntries(k).VehicleType(0)
            dataType = classTableEntries(classNr).dataType
            visType = classTableEntries(fclsMain.VehicleDataEntries(dataType).Index).visType(0)
            LodName = CStr(fclsMain.HDRTable.Parents(visType).Lods(0).Nr)
            ' MinorPart 35 or higher together with Build 20413 or higher opens the model through
            ' clsModelInBms by visual type. Any other combination opens the LOD file by number
            ' through clsOglLod.
            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20413 Then
                Dim m As New clsModelInBms With {
                    .FalconDir = fclsMain.strFalconDir,
                    .Theater = fclsMain.Theater
                }
                m.ViewModel(visType, 0)
            Else
                Dim lod As New clsOglLod With {
                    .Build = fclsMain.Build,
                    .ProgramPath = fclsMain.ProgramPath,
                    .FalconDir = fclsMain.strFalconDir,
                    .objectdir = fclsMain.objectdir
                }
                lod.ViewModel(LodName)
            End If
        End If

    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim Objective As String
        Dim ID As String

        ' Text is read rather than SelectedItem, so the "(id)" parsing below also runs on whatever
        ' the box shows.
        Objective = cboAirbase.Text
        If Objective Is Nothing Then
            ID = CStr(UInt32.MaxValue)
        Else
            Dim startpos As Integer = Objective.LastIndexOf("(")
            ' startpos must be at least 1, so a name must come before the "(". Text without "("
            ' counts as no selection.
            If startpos >= 1 And startpos < Objective.Length Then
                ' Cuts the ID out of the text. For "Kunsan (123)", startpos is 7, Mid from
                ' position 9 gives "123)", and dropping the last character leaves "123".
                ID = Mid(Objective, startpos + 2, Objective.Length)
                ID = Mid(ID, 1, ID.Length - 1)
            Else
                ID = CStr(UInt32.MaxValue)
            End If

        End If
        ' Text whose parenthesised part is not numeric, such as "Base (x)", skips the whole block,
        ' so the dialog stays open without a message.
        If IsNumeric(ID) Then
            m_Airbase.num_ = CType(ID, UInt32)
            m_Airbase.creator_ = 0
            ' ID 0 takes the off-map position from the X/Y boxes. UInt32.MaxValue means no base
            ' was picked. Any other ID keeps the m_X/m_Y that SetAirbase stored.
            If m_Airbase.num_ = 0 Then
                m_X = CInt(numX.Value)
                m_Y = CInt(numY.Value)
            ElseIf m_Airbase.num_ = UInt32.MaxValue Then
                MessageBox.Show("Select an Airbase before you continue.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Setting Checked to its current value raises no change event, so clearing and then
            ' setting the main form's checkbox makes its handlers run even if it was already
            ' checked.
            fclsMain.chbAllAir.Checked = False
            fclsMain.chbAllAir.Checked = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnCalculateXY_Click(sender As Object, e As EventArgs) Handles btnCalculateXY.Click
        Dim Dist As Double

        Dim NStext As String = mxtLat.Text
        Dim EWtext As String = mxtLong.Text
        ' Index 1 of cboNS/cboEW is taken as south or west and turns the value negative. For
        ' example, 37.5 with index 1 becomes "-37.5", which is then joined with the longitude as
        ' "lat/long".
        If cboNS.SelectedIndex = 1 Then
            NStext = "-" & NStext ' negative DEC
        End If
        If cboEW.SelectedIndex = 1 Then
            EWtext = "-" & EWtext ' negative DEC
        End If
        Dim CoordDEC As String = NStext & "/" & EWtext
        Dim CoordXY As String
        ' objC gives feet north and east of the Falcon origin. Dividing by P.FEET_PER_KM turns
        ' them into the kilometre values shown.
        CoordXY = objC.CoordsToFeet(CoordDEC, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
        Dim NorthFt As Double = CDbl(objC.GetNorthFeet(CoordXY))
        Dim EastFt As Double = CDbl(objC.GetEastFeet(CoordXY))

        Dim OffmapXY As PointF
        OffmapXY.X = CSng(EastFt / P.FEET_PER_KM)
        OffmapXY.Y = CSng(NorthFt / P.FEET_PER_KM)
        lblOffmapXVal.Text = Format(OffmapXY.X, "#0.0")
        lblOffmapYVal.Text = Format(OffmapXY.Y, "#0.0")
        ' Bearing and distance are measured from a point at 0.01, 0.01 km, beside the theater
        ' origin. The distance is shown as whole km, and P.KM_TO_NM converts it for the nm label.
        Dim BaseXY As PointF
        BaseXY.X = 0.01F
        BaseXY.Y = 0.01F
        lblBearing.Text = Format(objC.Track(OffmapXY, BaseXY), "#0")
        Dist = CType(objC.Distance(BaseXY, OffmapXY), Double)
        lblDistKm.Text = Format(Dist, "#0") + " km"
        lblDistance.Text = Format(Dist * P.KM_TO_NM, "#0") + " nm"
    End Sub

    Private Sub cboAircraft_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAircraft.SelectedIndexChanged
        ' SetAircraft runs first, so Category and the army-base and other-ship checkboxes are
        ' already updated when FillAirbase refills the base list.
        SetAircraft()
        FillAirbase()
    End Sub

    Private Sub cboAirbase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAirbase.SelectedIndexChanged
        ' The order matters. SetOffMap sets control visibility and the numX/numY ranges before
        ' SetAirbase writes positions into them, and SetMapLocation needs the m_X/m_Y that
        ' SetAirbase leaves.
        Cursor = Cursors.WaitCursor
        SetOffMap()
        SetAirbase()
        SetMapLocation()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub cboOffMapAb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOffMapAb.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        SetOffMapAb()
        SetMapLocation()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub cboCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCountry.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        ' OwnerNr must be set before SetFlagPicture, which indexes TeamTable with it.
        Country = cboCountry.SelectedIndex
        OwnerNr = Country

        SetFlagPicture()
        FillAirbase()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub cntImageControl_KeyDown(sender As Object, e As KeyEventArgs) Handles cntAddSqMap.KeyDown
        ' Every key pressed on the map control is discarded.
        e.SuppressKeyPress = True
    End Sub

    Private Sub cboAirbase_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAirbase.KeyDown
    End Sub

    Private Sub cboCountry_KeyDown(sender As Object, e As KeyEventArgs) Handles cboCountry.KeyDown
    End Sub

    Private Sub chbAllTeams_Click(sender As Object, e As EventArgs) Handles chbAllTeams.Click
        FillAirbase()
        Draw()
    End Sub


    Private Sub chbYearFilter_Click(sender As Object, e As EventArgs) Handles chbYearFilter.Click
        ' A CheckState converts to Boolean as False only for Unchecked, so Checked and
        ' Indeterminate both turn YearOn on. The list is rebuilt only once classTableEntries has
        ' been assigned.
        YearOn = chbYearFilter.CheckState
        If classTableEntries IsNot Nothing Then FillTypeList()
    End Sub
    Private Sub chbAirports_Click(sender As Object, e As EventArgs) Handles chbNames.Click, chbHighwayStrips.Click, chbArmyBase.Click, chbCarrier.Click, chbAirports.Click, chbOtherShips.Click
        FillAirbase()
        Draw()
    End Sub
    Private Sub numPatch_ValueChanged(sender As Object, e As EventArgs) Handles numPatch.ValueChanged
        SetPatch()
    End Sub
    Private Sub numX_ValueChanged(sender As Object, e As EventArgs) Handles numX.ValueChanged
        ' Apply is enabled only while CheckOffMap returns True. For a real base CheckOffMap
        ' returns False, so a change here disables Apply until SetOffMap sets it again.
        If CheckOffMap() = True Then
            btnApply.Enabled = True
        Else
            btnApply.Enabled = False
        End If
    End Sub
    Private Sub numY_ValueChanged(sender As Object, e As EventArgs) Handles numY.ValueChanged
        If CheckOffMap() = True Then
            btnApply.Enabled = True
        Else
            btnApply.Enabled = False
        End If
    End Sub
    Private Sub numYearSelected_ValueChanged(sender As Object, e As EventArgs) Handles numYearSelected.ValueChanged
        YearSelected = CInt(numYearSelected.Value)
        If classTableEntries IsNot Nothing Then FillTypeList()
    End Sub
    Private Sub mxtName_TextChanged(sender As Object, e As EventArgs) Handles mxtName.TextChanged
        ' Under Mono, Text still holds the prompt characters ("1___") while TextChanged runs.
        Dim strName As String = mxtName.Text.Replace(mxtName.PromptChar, "")
        ' Numeric text sets SquadNameId and fills the suffix label. Anything else, empty text
        ' included, clears the label and falls back to 1234.
        If IsNumeric(strName) Then
            lblNameInfo.Text = L.GetNumExt(CInt(strName))
            SquadNameId = CShort(strName)
        Else
            lblNameInfo.Text = ""
            SquadNameId = 1234
        End If
    End Sub

    ''' <summary>
    ''' Lists each unit-data entry reached from a class entry with domain 2, class 6 and type 3 that
    ''' also passes fclsMain.ValidAcCheck. With the year filter on, the entry must also pass
    ''' InTimeSlot. Names rejected by DoNotAdd are skipped.
    ''' </summary>
    Private Sub FillTypeList()
        Dim name As String = ""
        Dim i, DataNr As Integer

        cboAircraft.Items.Clear()

        For i = 0 To classTableEntries.Length - 1
            If classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN) = 2 Then
                If classTableEntries(i).vuClassData.classInfo_(VU_CLASS) = 6 Then
                    If classTableEntries(i).vuClassData.classInfo_(VU_TYPE) = 3 Then
                        DataNr = classTableEntries(i).dataType
                        If DataNr <= UnitDataEntries.Length Then
                            If fclsMain.ValidAcCheck(DataNr) Then
                                ' Both branches add the same name and differ only in the
                                ' InTimeSlot test.
                                If chbYearFilter.Checked Then
                                    If InTimeSlot(DataNr) Then
                                        name = fclsMain.GetVehName(DataNr)
                                        If DoNotAdd(name) = False Then
                                            cboAircraft.Items.Add(fclsMain.GetVehName(DataNr))
                                        End If
                                    End If
                                Else
                                    name = fclsMain.GetVehName(DataNr)
                                    If DoNotAdd(name) = False Then
                                        cboAircraft.Items.Add(fclsMain.GetVehName(DataNr))
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' Setting Sorted after filling also sorts the items already in the list, so the combo
        ' shows names alphabetically.
        cboAircraft.Sorted = True
    End Sub
    ''' <summary>
    ''' Uses the same filter as FillTypeList, and also requires the VU_TYPE of the unit's first
    ''' vehicle class to equal Category.
    ''' </summary>
    Private Sub FillHeliList()
        Dim name As String = ""
        Dim i, DataNr, classNr As Integer

        cboAircraft.Items.Clear()

        For i = 0 To classTableEntries.Length - 1
            If classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN) = 2 Then
                If classTableEntries(i).vuClassData.classInfo_(VU_CLASS) = 6 Then
                    If classTableEntries(i).vuClassData.classInfo_(VU_TYPE) = 3 Then
                        DataNr = classTableEntries(i).dataType
                        If DataNr <= UnitDataEntries.Length Then
                            If fclsMain.ValidAcCheck(DataNr) Then
                                If chbYearFilter.Checked Then
                                    If InTimeSlot(DataNr) Then
                                        name = fclsMain.GetVehName(DataNr)
                                        If DoNotAdd(name) = False Then
                                            classNr = UnitDataEntries(DataNr).VehicleType(0)
                                            If Category = classTableEntries(classNr).vuClassData.classInfo_(VU_TYPE) Then
                                                cboAircraft.Items.Add(fclsMain.GetVehName(DataNr))
                                            End If
                                        End If
                                    End If
                                Else
                                    name = fclsMain.GetVehName(DataNr)
                                    If DoNotAdd(name) = False Then
                                        classNr = UnitDataEntries(DataNr).VehicleType(0)
                                        If Category = classTableEntries(classNr).vuClassData.classInfo_(VU_TYPE) Then
                                            cboAircraft.Items.Add(fclsMain.GetVehName(DataNr))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        cboAircraft.Sorted = True
    End Sub


    Private Sub FillCountry()
        cboCountry.Items.Clear()
        For i = 0 To fclsMain.TeamTable.Length - 1
            cboCountry.Items.Add(L.FixName(fclsMain.TeamTable(i).name))
        Next
        ' With more than two teams, index 1 is preselected, which raises SelectedIndexChanged and
        ' loads the flag and base list. Otherwise nothing is selected.
        If cboCountry.Items.Count > 2 Then
            cboCountry.SelectedIndex = 1
        End If
    End Sub
    Private Sub FillOffMapAb()
        cboOffMapAb.Items.Clear()
        ' Builds above 13261 get a leading " Off Map (0)" entry. Every entry ends in "(0)", so
        ' parsing yields ID 0 and the name before "(" picks the OffMapAbList record.
        If fclsMain.Build > 13261 Then
            cboOffMapAb.Items.Add(" Off Map (0)")
        End If
        For i = 0 To OffMapAbList.Length - 1
            ' With chbAllTeams checked, every off-map base is listed. Otherwise only those whose
            ' side is allied with Country appear.
            If chbAllTeams.Checked = True Then
                cboOffMapAb.Items.Add(OffMapAbList(i).Name & " (0)")
            Else
                If fclsMain.IsAllied(Country, OffMapAbList(i).Side) Then
                    cboOffMapAb.Items.Add(OffMapAbList(i).Name & " (0)")
                End If
            End If
        Next

    End Sub

    Private Sub SetOffMap()
        Dim Name, Objective, ID As String
        ' Parses the selected entry the same way as btnApply_Click. With nothing selected, ID
        ' becomes "0", so the off-map layout is shown.
        Objective = cboAirbase.SelectedItem
        If Objective Is Nothing Then
            ID = 0
        Else
            Dim startpos As Integer = Objective.LastIndexOf("(")
            ID = Mid(Objective, startpos + 2, Objective.Length)
            ID = Mid(ID, 1, ID.Length - 1)
            Name = Mid(Objective, 1, startpos)
            Name = Trim(Name)
        End If
        If IsNumeric(ID) Then
            Dim HoverSearchID As VU_ID
            HoverSearchID.num_ = CType(ID, UInt32)
            HoverSearchID.creator_ = 0

            If HoverSearchID.num_ = 0 Then
                lblOffMapAb.Visible = True
                cboOffMapAb.Visible = True
                ' Selecting index 0 picks the first off-map entry. If that changes the index,
                ' cboOffMapAb_SelectedIndexChanged runs and loads its position.
                cboOffMapAb.SelectedIndex = 0
                lblAbX.Visible = True
                lblAbY.Visible = True
                numX.Visible = True
                numY.Visible = True
                ' NumericUpDown rejects a Value outside Minimum..Maximum. The ±32000 range lets
                ' SetAirbase and SetOffMapAb put off-map positions that lie outside the theater
                ' into numX/numY.
                numX.Minimum = -32000
                numX.Maximum = 32000
                numY.Minimum = -32000
                numY.Maximum = 32000

                lblOffMapInfo.Visible = True
                lblThrSizeX.Visible = True
                lblThrSizeY.Visible = True
                lblThrSizeX.Text = "Thr size X: " & fclsMain.CampaignTable(0).TheaterSizeX
                lblThrSizeY.Text = "Thr size Y: " & fclsMain.CampaignTable(0).TheaterSizeY
                ' The airport, highway, army-base and carrier filters are disabled while an
                ' off-map base is chosen.
                chbAirports.Enabled = False
                chbHighwayStrips.Enabled = False
                chbArmyBase.Enabled = False
                chbCarrier.Enabled = False


                If CheckOffMap() = True Then
                    btnApply.Enabled = True
                Else
                    btnApply.Enabled = False
                End If
            Else
                lblOffMapAb.Visible = False
                cboOffMapAb.Visible = False
                lblAbX.Visible = False
                lblAbY.Visible = False
                numX.Visible = False
                numY.Visible = False
                ' Narrowing the range to the theater clamps the current values, which can raise
                ' numX/numY ValueChanged and change btnApply.Enabled.
                numX.Minimum = 0
                numX.Maximum = fclsMain.CampaignTable(0).TheaterSizeX
                numY.Minimum = 0
                numY.Maximum = fclsMain.CampaignTable(0).TheaterSizeY

                lblOffMapInfo.Visible = False
                lblThrSizeX.Visible = False
                lblThrSizeY.Visible = False
                chbAirports.Enabled = True
                chbHighwayStrips.Enabled = True
                chbArmyBase.Enabled = True
                chbCarrier.Enabled = True
                ' This runs after the range changes. For a real base CheckOffMap returns False
                ' because the ID is not 0, so Apply ends up enabled.
                If CheckOffMap() = True Then
                    btnApply.Enabled = False
                Else
                    btnApply.Enabled = True
                End If
            End If
        End If
    End Sub
    Private Sub SetFlagPicture()
        ' Maps teamFlag values 0 to 16 onto the matching FlagImage. Any other value leaves the
        ' previous image in place.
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
        picFlag.Refresh()
    End Sub

    Private Sub SetPatch()
        ' The highest patch number is the resource count minus one. If numPatch still holds a
        ' larger number, writing the clamped value back raises ValueChanged, which calls SetPatch
        ' again to load that patch.
        numPatch.Maximum = fclsMain.PatchresourceBundleReader.NumResources - 1

        Dim name As String
        Dim Nr As Integer = CInt(numPatch.Value)
        If Nr > fclsMain.PatchresourceBundleReader.NumResources - 1 Then
            Nr = fclsMain.PatchresourceBundleReader.NumResources - 1
            numPatch.Value = Nr
        Else
            name = fclsMain.PatchList(Nr).pName

            picPatch.Image = fclsMain.GetSquadronPatch(CUShort(numPatch.Value))
            SquadPatch = CShort(numPatch.Value)

            lblPatchName.Text = name
        End If
    End Sub

    Private Sub SetAircraft()
        Dim i, VehicleListNr, UnitClass, UnitType, UnitDomain, classNr, DataNr As Integer
        ' Goes through every unit-data entry whose class L.TypeToString reports as "Squadron". It
        ' resolves that entry's first vehicle class and vehicle record, and compares the record's
        ' fixed name with the selected aircraft. Each out-of-range index found on the way shows
        ' its own message box and the scan carries on.
        If cboAircraft.SelectedItem <> "" Then
            For i = 0 To UnitDataEntries.Length - 1
                VehicleListNr = UnitDataEntries(i).Index
                If VehicleListNr >= 0 And VehicleListNr < classTableEntries.Length Then
                    UnitDomain = classTableEntries(VehicleListNr).vuClassData.classInfo_(VU_DOMAIN)
                    UnitClass = classTableEntries(VehicleListNr).vuClassData.classInfo_(VU_CLASS)
                    UnitType = classTableEntries(VehicleListNr).vuClassData.classInfo_(VU_TYPE)
                    If L.TypeToString(CType(UnitDomain, Byte), CType(UnitClass, Byte), CType(UnitType, Byte)) = "Squadron" Then
                        classNr = UnitDataEntries(i).VehicleType(0)
                        If classNr >= 0 And classNr < classTableEntries.Length Then
                            DataNr = classTableEntries(classNr).dataType
                            If DataNr >= 0 And DataNr < VehicleDataEntries.Length Then
                                VehName = L.FixName(CStr(VehicleDataEntries(DataNr).Name))
                                If cboAircraft.SelectedItem = VehName Then
                                    ' On a match, the unit index becomes Type and the vehicle
                                    ' class's VU_TYPE becomes Category. Category 5 enables and
                                    ' checks the army-base and other-ship filters, and any other
                                    ' value disables and clears them.
                                    Type = CUShort(i)
                                    Category = classTableEntries(classNr).vuClassData.classInfo_(VU_TYPE)
                                    If Category = 5 Then
                                        chbArmyBase.Enabled = True
                                        chbArmyBase.Checked = True
                                        chbOtherShips.Enabled = True
                                        chbOtherShips.Checked = True
                                    Else
                                        chbArmyBase.Enabled = False
                                        chbArmyBase.Checked = False
                                        chbOtherShips.Enabled = False
                                        chbOtherShips.Checked = False
                                    End If
                                    ' CheckHeli uses the current m_Airbase and objNr, which
                                    ' describe the previously chosen base, so the heli warning is
                                    ' refreshed for the new aircraft.
                                    CheckHeli(m_Airbase)

                                    If blnLoading = True Then
                                        Exit For
                                    End If
                                    Draw()
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show("Unit: " & CStr(i) & " has Veh CT: " & CStr(classNr) & " Veh Nr: " & CStr(DataNr) & " which is wrong")
                            End If
                        Else
                            MessageBox.Show("Unit: " & CStr(i) & " has Veh CT: " & CStr(classNr) & " which is wrong")
                        End If

                    End If
                Else
                    MessageBox.Show("Unit: " & CStr(i) & " has CT: " & CStr(VehicleListNr) & " which is wrong")
                End If
            Next
        End If
    End Sub
    Private Sub SetAirbase()
        Dim Heli, foundTfNr As Integer
        Dim ID As String
        Dim Objective As String
        Dim Name As String = ""
        Dim tmpST As Integer
        Dim vehClassNr As Integer

        ' Uses the same "(id)" parsing as SetOffMap. ID 0 looks up the off-map base by name and
        ' copies its X/Y into m_X/m_Y and the boxes. If no name matches, both stay unchanged.
        Objective = cboAirbase.SelectedItem
        If Objective Is Nothing Then
            ID = 0
        Else
            Dim startpos As Integer = Objective.LastIndexOf("(")
            ID = Mid(Objective, startpos + 2, Objective.Length)
            ID = Mid(ID, 1, ID.Length - 1)
            Name = Mid(Objective, 1, startpos)
            Name = Trim(Name)
        End If
        If IsNumeric(ID) Then
            m_Airbase.num_ = CType(ID, UInt32)
            m_Airbase.creator_ = 0
            If m_Airbase.num_ = 0 Then
                lblHeliPtVal.Text = ""
                lblHeliWarning.BackColor = BackColor
                lblHeliWarning.Text = "Off Map"

                For i = 0 To OffMapAbList.Length - 1
                    If Name = OffMapAbList(i).Name Then
                        m_X = OffMapAbList(i).X
                        m_Y = OffMapAbList(i).Y
                        numX.Value = m_X
                        numY.Value = m_Y
                        Exit Sub
                    End If
                Next
                Exit Sub
            Else
                ' Looks the ID up among objectives, then among carrier objectives. If both return
                ' -1, m_X/m_Y keep their previous values.
                objNr = fclsMain.GetObjNr(m_Airbase)
                If objNr = -1 Then
                    objNr = fclsMain.GetCarrierObjNr(m_Airbase)
                End If
                foundTfNr = -1
                If objNr <> -1 Then
                    ' Finds the first unit whose first vehicle record has HighAlt plus
                    ' ENTITY_TYPE_OFFSET equal to this objective's entity type. This is the same
                    ' link Draw uses to tie a carrier objective to its task force.
                    For i = 0 To UnitDataEntries.Length - 1
                        vehClassNr = UnitDataEntries(i).VehicleType(0)
                        If vehClassNr >= 0 And vehClassNr < classTableEntries.Length Then
                            tmpST = classTableEntries(vehClassNr).dataType
                            If tmpST >= 0 And tmpST < VehicleDataEntries.Length Then
                                Heli = VehicleDataEntries(tmpST).HighAlt
                                If ObjectiveTable(objNr).entityType = Heli + ENTITY_TYPE_OFFSET Then
                                    foundTfNr = i
                                    Exit For
                                End If
                            End If
                        End If
                    Next

                    ' With no linked unit, the base's position comes from the task force with this
                    ' ID if there is one, and otherwise from the objective itself.
                    If foundTfNr = -1 Then
                        foundTfNr = fclsMain.GetTaskForceNr(m_Airbase)
                        If foundTfNr = -1 Then
                            m_X = ObjectiveTable(objNr).x
                            m_Y = ObjectiveTable(objNr).y
                        Else
                            m_X = TaskForceTable(foundTfNr).x
                            m_Y = TaskForceTable(foundTfNr).y
                        End If

                    Else
                        ' With a linked unit, the position comes from the first task force whose
                        ' class data type equals that unit's index.
                        For i = 0 To TaskForceTable.Length - 1
                            If foundTfNr = classTableEntries(TaskForceTable(i).entityType - ENTITY_TYPE_OFFSET).dataType Then
                                m_X = TaskForceTable(i).x
                                m_Y = TaskForceTable(i).y
                                Exit For
                            End If
                        Next
                    End If
                End If
                CheckHeli(m_Airbase)
            End If
        End If
    End Sub

    Private Sub SetOffMapAb()
        Dim Objective, ID As String
        Dim Name As String = ""
        ' The off-map entries all end in "(0)", so the name before "(" selects the OffMapAbList
        ' record, and its X/Y go into m_X/m_Y and the boxes.
        Objective = cboOffMapAb.SelectedItem
        If Objective Is Nothing Then
            ID = 0
        Else
            Dim startpos As Integer = Objective.LastIndexOf("(")
            ID = Mid(Objective, startpos + 2, Objective.Length)
            ID = Mid(ID, 1, ID.Length - 1)
            Name = Mid(Objective, 1, startpos)
            Name = Trim(Name)
        End If
        If IsNumeric(ID) Then
            Dim HoverSearchID As VU_ID
            HoverSearchID.num_ = CType(ID, UInt32)
            HoverSearchID.creator_ = 0
            If HoverSearchID.num_ = 0 Then
                For i = 0 To OffMapAbList.Length - 1
                    If Name = OffMapAbList(i).Name Then
                        m_X = OffMapAbList(i).X
                        m_Y = OffMapAbList(i).Y
                        numX.Value = m_X
                        numY.Value = m_Y
                        Exit Sub
                    End If
                Next
            Else
                lblHeliPtVal.Text = ""
                lblHeliWarning.BackColor = BackColor
                lblHeliWarning.Text = "OffMap"
            End If
        End If
    End Sub
    Private Sub SetName()
        ' Writing mxtName raises its TextChanged handler, which then updates SquadNameId.
        mxtName.Text = fclsMain.FreeSquadronName(OwnerNr)
    End Sub

    ''' <summary>
    ''' Returns True only when the chosen entry's ID is 0 (no selection counts as 0), both boxes are
    ''' non-zero, and at least one value lies outside 1..theater size. With a 1024 theater, X=1030
    ''' and Y=500 give True, X=500 and Y=500 give False, and X=0 gives False.
    ''' </summary>
    Private Function CheckOffMap() As Boolean
        CheckOffMap = False
        Dim objNr As Integer = -1

        Dim ID As String
        Dim Name As String
        Dim Objective As String = cboAirbase.SelectedItem
        If Objective Is Nothing Then
            ID = 0
        Else
            Dim startpos As Integer = Objective.LastIndexOf("(")
            ID = Mid(Objective, startpos + 2, Objective.Length)
            ID = Mid(ID, 1, ID.Length - 1)
            Name = Trim(Mid(Objective, 1, startpos))
        End If
        If IsNumeric(ID) Then
            objNr = CInt(ID)
        End If
        If objNr = 0 Then
            If numX.Value <> 0 And numY.Value <> 0 Then
                If numX.Value > fclsMain.CampaignTable(0).TheaterSizeX Then
                    CheckOffMap = True
                End If
                If numX.Value <= 0 Then
                    CheckOffMap = True
                End If
                If numY.Value > fclsMain.CampaignTable(0).TheaterSizeY Then
                    CheckOffMap = True
                End If
                If numY.Value <= 0 Then
                    CheckOffMap = True
                End If
            End If
        Else
            CheckOffMap = False
        End If
    End Function

    Private Function InTimeSlot(UnitNr As Integer) As Boolean
        InTimeSlot = False
        ' The start year must be at or before the selected year and the end year at or after it.
        ' An end year of 0 counts as 9999. For example, a start of 1975 with end 0 passes for
        ' 1990, while a start of 1995 fails.
        If UnitNr >= 0 And UnitNr <= UnitDataEntries.Length Then
            Dim iEnd As UInt16 = UnitDataEntries(UnitNr).InServiceStart
            Dim iStart As Integer = UnitDataEntries(UnitNr).InServiceEnd
            If iStart = 0 Then iStart = 9999
            If iEnd <= numYearSelected.Value AndAlso iStart >= numYearSelected.Value Then
                InTimeSlot = True
            End If
        End If
    End Function

    Private Sub CheckHeli(AirbaseID As VU_ID)
        Dim FoundTFNr, UnitType, HeliNr As Integer
        FoundTFNr = fclsMain.GetTaskForceNr(AirbaseID)
        ' Task-force bases and off-map bases (num_ 0) get no warning.
        If FoundTFNr >= 0 Or AirbaseID.num_ = 0 Then
            lblHeliWarning.BackColor = BackColor
            lblHeliWarning.Text = ""
        Else
            ' The point count comes from the objective class at objNr. Zero or fewer points gives
            ' a red "No Heli Spots", 1 to 3 gives an orange "Below MIN Heli Spots", and 4 or more
            ' clears the warning.
            UnitType = fclsMain.ObjectiveTable(objNr).entityType - ENTITY_TYPE_OFFSET
            HeliNr = fclsMain.GetObjPtCount(UnitType, 14, 16)
            lblHeliPtVal.Text = CStr(HeliNr)
            If HeliNr <= 0 Then
                lblHeliWarning.BackColor = Color.Red
                lblHeliWarning.Text = "No Heli Spots"
            ElseIf HeliNr <= 3 Then
                lblHeliWarning.BackColor = Color.Orange
                lblHeliWarning.Text = "Below MIN Heli Spots"
            Else
                lblHeliWarning.BackColor = BackColor
                lblHeliWarning.Text = ""
            End If
        End If
    End Sub
    Private Function UnitIsCarrier(uNr As Integer) As Boolean
        Dim unitTypeNr As Integer
        UnitIsCarrier = False
        ' A task force counts as a carrier when its class has VU_STYPE 2.
        unitTypeNr = TaskForceTable(uNr).entityType - ENTITY_TYPE_OFFSET
        If unitTypeNr <> -1 Then
            If classTableEntries(unitTypeNr).vuClassData.classInfo_(VU_STYPE) = 2 Then
                UnitIsCarrier = True
            End If
        End If

    End Function

    Private Function GetIDFromObj(Objective As String) As String
        ' Uses the same "(id)" parsing as the other methods, so "Kunsan (123)" gives "123".
        ' Without "(", startpos is -1, and the whole text minus its last character is returned.
        Dim startpos As Integer = Objective.LastIndexOf("(")
        Objective = Mid(Objective, startpos + 2, Objective.Length)
        GetIDFromObj = Mid(Objective, 1, Objective.Length - 1)

    End Function
    Private Sub Draw()
        If fclsMain.Map Is Nothing Then Exit Sub
        Dim bmpNew As Bitmap = Nothing
        Try
            ' Draws on a clone of fclsMain.Map. With no map, or if cloning fails, the method
            ' returns without changing the control.
            bmpNew = CType(fclsMain.Map.Clone, Bitmap)                    'get map image
        Catch ex As Exception
        End Try
        If bmpNew Is Nothing Then Exit Sub
        Dim gNew As Graphics = Graphics.FromImage(bmpNew)
        ' FeetPerPixel divides the campaign height (CampH) by the map height in pixels. When CampH
        ' is 0, the fixed 3358699.5 is used instead.
        If fclsMain.CampH = 0 Then
            fclsMain.FeetPerPixel = 3358699.5R / fclsMain.picMapH
        Else
            fclsMain.FeetPerPixel = (fclsMain.CampH / fclsMain.picMapH)
        End If
        Dim FontSize As Integer = 10
        Dim drawFont As New Font("Microsoft Sans Serif", FontSize, FontStyle.Regular)
        Dim FontColor, TextBackColor, NoOwnerColor, NeutColor, SelNeutColor, AlliedColor, SelAlliedColor, EnemyColor, SelEnemyColor As Color
        Dim Ally1Color, Ally2Color, Ally3Color, Ally4Color, Ally5Color, Ally6Color, Ally7Color As Color
        Dim NavalGroupBackColor, vehBackColor, ObjNeutColor, ObjAlliedColor, ObjSelAlliedColor, ObjEnemyColor, ObjSelEnemyColor As Color

        FontColor = Color.White
        Dim drawBrush As New SolidBrush(FontColor)
        Dim drawPen As New Pen(FontColor, 2.0F)
        TextBackColor = Color.Black
        NoOwnerColor = Color.Blue
        NeutColor = Color.White
        SelNeutColor = Color.Yellow
        AlliedColor = Color.Brown
        SelAlliedColor = Color.Orange
        EnemyColor = Color.Red
        SelEnemyColor = Color.Green

        Ally1Color = Color.Lime
        Ally2Color = Color.Lime
        Ally3Color = Color.Lime
        Ally4Color = Color.Lime
        Ally5Color = Color.Lime
        Ally6Color = Color.Lime
        Ally7Color = Color.Lime

        NavalGroupBackColor = Color.LightBlue
        vehBackColor = Color.Gray
        ObjNeutColor = Color.LightCyan
        ObjAlliedColor = Color.Brown
        ObjSelAlliedColor = Color.DarkGreen
        ObjEnemyColor = Color.DarkTurquoise
        ObjSelEnemyColor = Color.DarkSlateGray

        Dim brushTextBackColor As New SolidBrush(TextBackColor)
        Dim brushNoOwnerColor As New SolidBrush(NoOwnerColor)
        Dim textBrushNeutColor As New SolidBrush(NeutColor)
        Dim textBrushSelNeutColor As New SolidBrush(SelNeutColor)
        Dim textBrushAlliedColor As New SolidBrush(AlliedColor)
        Dim textBrushSelAlliedColor As New SolidBrush(SelAlliedColor)
        Dim textBrushEnemyColor As New SolidBrush(EnemyColor)
        Dim textBrushSelEnemyColor As New SolidBrush(SelEnemyColor)
        Dim textBrushAlly1Color As New SolidBrush(Ally1Color)
        Dim brushNavalGroupBackColor As New SolidBrush(NavalGroupBackColor)
        Dim brushObjNeutColor As New SolidBrush(ObjNeutColor)
        Dim brushObjAlliedColor As New SolidBrush(ObjAlliedColor)
        Dim brushObjSelAlliedColor As New SolidBrush(ObjSelAlliedColor)
        Dim brushObjEnemyColor As New SolidBrush(ObjEnemyColor)
        Dim brushObjSelEnemyColor As New SolidBrush(ObjSelEnemyColor)

        fclsMain.TotalMapObjCount = 0
        Dim classNr, OwnerNr, DataNr, IconIndex, tmpST As Integer
        'campaign objectives
        For i = 0 To ObjectiveTable.Length - 1

            classNr = ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
            Dim DomainNr As Byte = classTableEntries(classNr).vuClassData.classInfo_(VU_DOMAIN)
            Dim TypeNr As Integer = classTableEntries(classNr).vuClassData.classInfo_(VU_CLASS)
            Dim objClass As Integer = classTableEntries(classNr).vuClassData.classInfo_(VU_TYPE)
            Dim ObjectiveType As Integer = classTableEntries(classNr).vuClassData.classInfo_(VU_STYPE)
            Dim ObjectiveStype As Integer = classTableEntries(classNr).vuClassData.classInfo_(VU_SPTYPE)
            OwnerNr = fclsMain.GetObjCurrentOwner(ObjectiveTable(i).id)
            ' Only objectives of domain 3 and class 4 are drawn, split by VU_TYPE: 1 for airbases,
            ' 2 for highway strips and 3 for army bases. Each type has its own checkbox and needs
            ' an owner allied with Country.
            If DomainNr = 3 Then
                If TypeNr = 4 Then
                    If chbAirports.Checked Then
                        If objClass = 1 Then 'Airbase
                            ' A carrier objective is drawn only when chbCarrier is checked and an
                            ' allied task force is linked to it through its first vehicle's
                            ' HighAlt. Otherwise Continue For skips the objective entirely.
                            If fclsMain.IsCarrierObjective(i) = True Then
                                Dim flag As Boolean = False
                                Dim carrierNr As Integer = -1
                                'carrier group
                                If chbCarrier.Checked = True Then
                                    Dim s1 As String = fclsMain.GetCarrierName(classNr)
                                    Dim vehC, h As Integer
                                    Dim CarrierNrVEH As Integer = -1
                                    Dim DataNrInUnitTable As Integer = -1
                                    'go to each carrier
                                    For ii = 0 To TaskForceTable.Length - 1
                                        DataNrInUnitTable = TaskForceTable(ii).entityType - ENTITY_TYPE_OFFSET
                                        CarrierNrVEH = classTableEntries(DataNrInUnitTable).dataType
                                        vehC = UnitDataEntries(CarrierNrVEH).VehicleType(0)
                                        If vehC >= 0 And vehC < classTableEntries.Length Then
                                            tmpST = classTableEntries(vehC).dataType
                                            If tmpST >= 0 And tmpST < VehicleDataEntries.Length Then
                                                h = VehicleDataEntries(tmpST).HighAlt
                                                If ObjectiveTable(i).entityType = h + ENTITY_TYPE_OFFSET Then
                                                    If fclsMain.IsAllied(Country, TaskForceTable(ii).owner) Then
                                                        flag = True
                                                        carrierNr = ii
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                                If flag = False OrElse carrierNr = -1 Then Continue For
                                ' found a group owned by the same country (prob)
                                OwnerNr = fclsMain.GetTeamNr(TaskForceTable(carrierNr).owner)
                                DataNr = TaskForceTable(carrierNr).entityType - ENTITY_TYPE_OFFSET
                                ' Task force class indices at or below 0, or beyond the table,
                                ' fall back to icon 0.
                                If DataNr > 0 And DataNr < classTableEntries.Length Then
                                    tmpST = classTableEntries(DataNr).dataType
                                    IconIndex = UnitDataEntries(tmpST).IconIndex
                                Else
                                    IconIndex = 0
                                End If
                                If fclsMain.IsAllied(Country, OwnerNr) Then
                                    Dim IX1, IY1, UnitNr As Integer
                                    IX1 = TaskForceTable(carrierNr).x
                                    IY1 = TaskForceTable(carrierNr).y
                                    UnitNr = fclsMain.GetUnitNrinUnitTable(TaskForceTable(carrierNr).id)
                                    bmpNew = fclsMain.DrawSeaUnitsLoc(bmpNew, IconIndex, OwnerNr, IX1, IY1, CType(True, String), False)
                                End If
                            End If
                            If fclsMain.IsAllied(Country, OwnerNr) = True Then
                                bmpNew = fclsMain.DrawObjective(bmpNew, i, chbNames.CheckState)
                            End If
                        End If
                    End If
                    If chbHighwayStrips.Checked = True Then
                        If objClass = 2 Then 'Highway
                            If fclsMain.IsAllied(Country, OwnerNr) = True Then
                                bmpNew = fclsMain.DrawObjective(bmpNew, i, chbNames.CheckState)
                            End If
                        End If
                    End If
                    If chbArmyBase.Checked = True Then
                        If objClass = 3 Then
                            If fclsMain.IsAllied(Country, OwnerNr) = True Then
                                bmpNew = fclsMain.DrawObjective(bmpNew, i, chbNames.CheckState)
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' units
        Dim VehArmyNr As Integer
        ' On builds 15517 and later, when Category is 5 and chbOtherShips is checked, every task
        ' force that is not a carrier is drawn as a sea icon, whatever its owner.
        If fclsMain.Build >= 15517 Then
            If Category = 5 Then 'Army base
                If chbOtherShips.CheckState = CheckState.Checked Then
                    For i = 0 To TaskForceTable.Length - 1
                        Dim IX1, IY1, UnitType As Integer
                        Dim FullName As String
                        IX1 = TaskForceTable(i).x
                        IY1 = TaskForceTable(i).y
                        UnitType = TaskForceTable(i).entityType - ENTITY_TYPE_OFFSET
                        If UnitType >= 0 Then
                            VehArmyNr = classTableEntries(UnitType).dataType
                            FullName = CStr(TaskForceTable(i).name_id) & L.GetNumExt(CInt(TaskForceTable(i).name_id)) & " " & L.FixName(CStr(UnitDataEntries(VehArmyNr).Name))
                        Else
                            FullName = CStr(TaskForceTable(i).name_id) & L.GetNumExt(CInt(TaskForceTable(i).name_id))
                        End If
                        OwnerNr = fclsMain.GetTeamNr(TaskForceTable(i).owner)
                        If UnitIsCarrier(i) = False Then
                            Dim objType As Integer = TaskForceTable(i).entityType - ENTITY_TYPE_OFFSET
                            If objType <> -1 Then
                                Dim decktypeup As Integer = classTableEntries(objType).vuClassData.classInfo_(VU_STYPE) ' groundobjectiveentities classInfo_(VU_STYPE)
                            End If
                            Dim Nr As Integer = objType
                            If Nr > 0 And Nr < classTableEntries.Length Then
                                tmpST = classTableEntries(Nr).dataType
                                IconIndex = UnitDataEntries(tmpST).IconIndex
                            Else
                                IconIndex = 0
                            End If
                            bmpNew = fclsMain.DrawSeaUnitsLoc(bmpNew, IconIndex, OwnerNr, IX1, IY1, CType(True, String), False)
                        End If
                    Next
                End If
            End If
        End If

        ' Zoom is kept at 1 or above before it is handed to the map control together with the zoom
        ' limit and the scroll origin.
        If fclsMain.MapZoom < 1 Then
            fclsMain.MapZoom = 1
        End If
        cntAddSqMap.BackgroundImage = bmpNew
        cntAddSqMap.ZoomLimit = fclsMain.ZoomLimit
        cntAddSqMap.ZoomFactor = fclsMain.MapZoom
        cntAddSqMap.DrawingBoard1.Origin = fclsMain.MapPoint
        Debug.Print("ZF:" & fclsMain.MapZoom & "   Map: " & cntAddSqMap.PreferredSize.ToString)
        drawFont.Dispose()
        drawBrush.Dispose()
        drawPen.Dispose()
        brushTextBackColor.Dispose()
        brushNoOwnerColor.Dispose()
        textBrushNeutColor.Dispose()
        textBrushSelNeutColor.Dispose()
        textBrushAlliedColor.Dispose()
        textBrushSelAlliedColor.Dispose()
        textBrushEnemyColor.Dispose()
        textBrushSelEnemyColor.Dispose()
        textBrushAlly1Color.Dispose()
        brushNavalGroupBackColor.Dispose()
        brushObjNeutColor.Dispose()
        brushObjAlliedColor.Dispose()
        brushObjSelAlliedColor.Dispose()
        brushObjEnemyColor.Dispose()
        brushObjSelEnemyColor.Dispose()
        bmpNew.Dispose()
        gNew.Dispose()
        GC.Collect()

    End Sub

    Private Sub SetPosLabels()
        Dim tmpPX, tmpPY, ConvX, ConvY As Integer
        If IsNumeric(lblPosX.Text) Then tmpPX = CInt(lblPosX.Text)
        If IsNumeric(lblPosY.Text) Then tmpPY = CInt(lblPosY.Text)

        ' IntX/IntY are read as kilometres. Adding 0.5 before scaling by P.KM_TO_FT takes the
        ' centre of the cell, so X = 100 gives 100.5 times P.KM_TO_FT feet.
        m_Pos.X = cntAddSqMap.IntX
        m_Pos.Y = cntAddSqMap.IntY
        lblPosX.Text = CStr(m_Pos.X)
        lblPosY.Text = CStr(m_Pos.Y)

        ConvX = CInt((m_Pos.X + 0.5F) * P.KM_TO_FT)
        ConvY = CInt((m_Pos.Y + 0.5F) * P.KM_TO_FT)

        lblFeet.Text = "X: " & CStr(ConvX) & " / Y: " & CStr(ConvY)

        Dim coordDMS As String = ""
        ' The feet values are turned into degree text and shown with N and E prefixes.
        coordDMS = objC.FeetToCoordsBoth(ConvY, ConvX)

        lblCoordinates.Text = "N" + objC.GetNorthDeg(coordDMS) + " / E" + objC.GetEastDeg(coordDMS)

        ' Comparing with the numbers the labels held before detects movement. The map then takes
        ' focus with a cross cursor if it did not already have it.
        If tmpPX <> cntAddSqMap.IntX Or tmpPY <> cntAddSqMap.IntY Then
            If cntAddSqMap.Focused = False Then
                Cursor = Cursors.Cross
                cntAddSqMap.Focus()
            End If
        End If

    End Sub
    Private Sub All_MouseHover(sender As Object, e As EventArgs) _
    Handles btnApply.MouseHover, btnCancel.MouseHover, cboAirbase.MouseHover, cboAircraft.MouseHover,
            lblAircraft.MouseHover, lblAirbase.MouseHover, picFlag.MouseHover, cboCountry.MouseHover,
            lblName.MouseHover, mxtName.MouseHover, lblNameInfo.MouseHover, picPatch.MouseHover,
            lblSquadPatch.MouseHover, lblCoordinates.MouseHover, lblFeet.MouseHover, grpArmy.MouseHover,
            chbArmyBase.MouseHover, grpAirports.MouseHover, chbHighwayStrips.MouseHover, chbAirports.MouseHover,
            chbNames.MouseHover, grpOptions.MouseHover, grpNaval.MouseHover, chbCarrier.MouseHover

        ' Hovering any of these controls moves focus to Apply and restores the arrow cursor, which
        ' takes focus away from the map after SetPosLabels gave it.
        btnApply.Focus()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub Num_MouseHover(sender As Object, e As EventArgs) _
    Handles numY.MouseHover, numPatch.MouseHover, numX.MouseHover

        Cursor = Cursors.Arrow
    End Sub

    Private Sub SetMapLocation()
        Dim RC, PX As PointF
        Dim PosInfo, PosInfo2 As Point
        Dim vsX, vsY As Integer
        Dim Zoom, NewPX As Double

        ' Zoom is image pixels per theater unit. A width of 4096 (also the fallback when picMapW
        ' is 0) with a 1024 theater gives 4.
        Dim imageSize As Integer = fclsMain.picMapW
        If imageSize = 0 Then imageSize = 4096
        Zoom = imageSize / CDbl(fclsMain.CampaignTable(0).TheaterSizeX)

        ' Off-map points are pulled back to the image edge, so the view still lands near the base.
        ' A negative coordinate becomes 10, and one above the theater size (e.g. 1030 with a 1024
        ' theater) becomes the theater size.
        If CheckOffMap() = True Then
            If m_X < 0 Then
                PX.X = 10.0F
            ElseIf m_X > fclsMain.CampaignTable(0).TheaterSizeX Then
                PX.X = fclsMain.CampaignTable(0).TheaterSizeX
            Else
                PX.X = m_X
            End If
            If m_Y < 0 Then
                PX.Y = 10.0F
            ElseIf m_Y > fclsMain.CampaignTable(0).TheaterSizeY Then
                PX.Y = fclsMain.CampaignTable(0).TheaterSizeY
            Else
                PX.Y = m_Y
            End If
        Else
            PX.X = m_X
            PX.Y = m_Y
        End If

        ' The pixel position flips Y, because theater Y grows upward and image Y grows downward.
        ' With zoom 4, base (500, 300) lands at pixel (2000, 4096 − 1200 = 2896).
        RC.Y = CSng(imageSize - (PX.Y * Zoom))
        RC.X = CSng(PX.X * Zoom)
        ' The view box is 35 units on each side of the base, so vsX and vsY both come to about 70.
        ' When they are equal, the height branch below is taken.
        PosInfo.X = CInt(PX.X - 35.0F)
        PosInfo.Y = CInt(PX.Y + 35.0F)

        PosInfo2.X = CInt(PX.X + 35.0F)
        PosInfo2.Y = CInt(PX.Y - 35.0F)

        vsX = Math.Abs(PosInfo.X - PosInfo2.X)
        vsY = Math.Abs(PosInfo.Y - PosInfo2.Y)

        If vsX > vsY Then
            If vsX > fclsMain.CampaignTable(0).TheaterSizeX Then
                NewPX = fclsMain.GameWorldW / vsX
            Else
                NewPX = fclsMain.GameWorldW / vsX - 0.8F
            End If
        Else
            If vsY > fclsMain.CampaignTable(0).TheaterSizeY Then
                NewPX = fclsMain.GameWorldH / vsY
            Else
                NewPX = fclsMain.GameWorldH / vsY - 0.8F
            End If
        End If

        ' Example for the height branch: with GameWorldH 350, 350/70 − 0.8 = 4.2. That lies in (4,
        ' 6] and becomes 3.2. Results below 1 become 1, and results above 6 become 6.
        If NewPX < 1 Then
            NewPX = 1
        ElseIf NewPX > 4 And NewPX <= 6 Then
            NewPX = NewPX - 1
        ElseIf NewPX > 6 Then
            NewPX = 6
        End If
        fclsMain.MapZoom = NewPX
        ' An off-map base always gets zoom 1, so the whole map is in view.
        If CheckOffMap() = True Then
            NewPX = 1
            fclsMain.MapZoom = NewPX
        End If
        Dim NewX As Double = vsX * fclsMain.MapZoom
        Dim NewY As Double = vsY * fclsMain.MapZoom

        Dim NewLoc As Point
        ' The scroll origin centres the box on the base and is clamped at 0. With zoom 3.2, the
        ' box is 224 px, so pixel X 2000 gives an origin X of 1888.
        NewLoc.X = CInt(RC.X - (NewX * 0.5))
        NewLoc.Y = CInt(RC.Y - (NewY * 0.5))
        If NewLoc.X < 0 Then NewLoc.X = 0
        If NewLoc.Y < 0 Then NewLoc.Y = 0
        fclsMain.MapPoint = NewLoc
        If blnLoading = False Then Draw()
    End Sub

    Private Function DoNotAdd(VehName As String) As Boolean
        ' The comparison ignores case. Empty names, names ending in "*", and any name containing
        ' "_empty" (which covers both exact matches above) are kept out of the aircraft lists. For
        ' example, both "F-16C*" and "_Empty Slot 3" are excluded.
        VehName = LCase(VehName)
        If VehName = "" Then
            DoNotAdd = True
        ElseIf Mid(VehName, VehName.Length, 1) = "*" Then
            DoNotAdd = True
        ElseIf VehName = "_empty slot" Then
            DoNotAdd = True
        ElseIf VehName = "_empty" Then
            DoNotAdd = True
        ElseIf InStr(VehName, "_empty", CompareMethod.Binary) > 0 Then
            DoNotAdd = True
        Else
            DoNotAdd = False
        End If

    End Function

End Class
End Namespace
