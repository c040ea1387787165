Imports System.IO
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsObjective

    ''' <summary>
    ''' The objective's links as edited; written to the objective on Apply.
    ''' </summary>
    Private ObjLinks As New List(Of Objective.LinkData)
    ''' <summary>
    ''' Class table entry of each cboSubType item, in item order.
    ''' </summary>
    Private SubTypeEntries As New List(Of Integer)
    ''' <summary>
    ''' Links made both ways: on Apply each linked objective gets the same link back to this one.
    ''' </summary>
    Private BackLinks As New List(Of Objective.LinkData)
    ''' <summary>
    ''' Filled in Load, one entry per objective flag box with its bit mask. The Click handler looks
    ''' the clicked box up here, so a box wired to chbObjFlag_Click without an entry would throw
    ''' KeyNotFoundException.
    ''' </summary>
    Private ObjFlagBits As New Dictionary(Of CheckBox, UInteger)
    ''' <summary>
    ''' Same pairing for the base flag boxes. The masks are Integer because they are tested against
    ''' m_BaseFlags, which holds the 16-bit base flags widened to Integer.
    ''' </summary>
    Private BaseFlagBits As New Dictionary(Of CheckBox, Integer)
    ''' <summary>
    ''' Working copy of obj_flags. ShowObjFlags sets it and btnApply_Click writes it back whole, so
    ''' bits that no check box shows survive the edit.
    ''' </summary>
    Private m_ObjFlags As UInteger
    ''' <summary>
    ''' Working copy of the base flags, kept within 0 to &amp;HFFFF by ShowBaseFlags so that Apply
    ''' can turn it back into the 16-bit field without overflow.
    ''' </summary>
    Private m_BaseFlags As Integer
    ''' <summary>
    ''' True while ShowBaseFlags rewrites txtBaseFlagsInt, so txtBaseFlagsInt_TextChanged ignores
    ''' that change instead of calling ShowBaseFlags again.
    ''' </summary>
    Private blnSettingFlags As Boolean
    ''' <summary>
    ''' Width in km of the DrawNewTile view. It stays 5 until one of the km radio buttons is
    ''' clicked.
    ''' </summary>
    Private TileKm As Integer = 5

    ''' <summary>
    ''' A new array is built on each access. Box i matches detect_ratio(i) and arc i in DrawRadar,
    ''' so the order here fixes the meaning of every radar box.
    ''' </summary>
    Private ReadOnly Property RadarBoxes() As TextBox()
        Get
            Return New TextBox() {txtRadar0, txtRadar1, txtRadar2, txtRadar3, txtRadar4, txtRadar5, txtRadar6, txtRadar7}
        End Get
    End Property

#Region "Load and Apply"

    ''' <summary>
    ''' Shows the objective Nr (looked up by ID when Nr is -1), or with AddObj a new objective at
    ''' SetX/SetY owned by objOwner.
    ''' </summary>
    Private Sub fclsObjective_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Handlers that test blnLoading ignore the change events raised while the lists and values
        ' below are filled.
        blnLoading = True
        ' Each objective flag box is paired with its bit in obj_flags. ShowObjFlags ticks a box
        ' when its bit is set, and chbObjFlag_Click uses the same mask to set or clear it.
        ObjFlagBits = New Dictionary(Of CheckBox, UInteger) From {
            {chbFrontline, fclsMain.OBJ_FRONTLINE}, {chb2ndLine, fclsMain.OBJ_SECONDLINE}, {chb3rdLine, fclsMain.OBJ_THIRDLINE},
            {chbB3, fclsMain.OBJ_B3}, {chbJammed, fclsMain.OBJ_JAMMED}, {chbBeach, fclsMain.OBJ_BEACH}, {chbB1, fclsMain.OBJ_B1},
            {chbB2, fclsMain.OBJ_B2}, {chbManual, fclsMain.OBJ_MANUAL_SET}, {chbMountain, fclsMain.OBJ_MOUNTAIN_SITE},
            {chbCommando, fclsMain.OBJ_COMMANDO_SITE}, {chbFlat, fclsMain.OBJ_FLAT_SITE}, {chbAmbush, fclsMain.OBJ_AMBUSH_SITE},
            {chbBorder, fclsMain.OBJ_BORDER_SITE}, {chbGci, fclsMain.OBJ_GCI}, {chbNTCR, fclsMain.OBJ_NCTR},
            {chbArtillery, fclsMain.OBJ_ARTILLERY_SITE}, {chbSam, fclsMain.OBJ_SAM_SITE}, {chbRadar, fclsMain.OBJ_RADAR_SITE},
            {chbAbandoned, fclsMain.OBJ_ABANDONED}, {chbNeedsRepair, fclsMain.OBJ_NEED_REPAIR}, {chbEmpty2, fclsMain.OBJ_EMPTY2},
            {chbEngineersAssigned, fclsMain.OBJ_ENGINEERS_ASSIGNED}}
        ' Same for baseFlags: ShowBaseFlags and chbBaseFlag_Click read these masks.
        BaseFlagBits = New Dictionary(Of CheckBox, Integer) From {
            {chbBaseEmitting, fclsMain.BASE_EMITTING}, {chbChecked, fclsMain.BASE_CHECKED}, {chbAwake, fclsMain.BASE_AWAKE},
            {chbInPackage, fclsMain.BASE_IN_PACKAGE}, {chbHasDelta, fclsMain.BASE_HAS_DELTA}, {chbInSimList, fclsMain.BASE_IN_SIM_LIST},
            {chbInterest, fclsMain.BASE_INTEREST}, {chbReservedOnly, fclsMain.BASE_RESERVED_ONLY}, {chbAggregate, fclsMain.BASE_AGGREGATE},
            {chbHasTcn, fclsMain.BASE_HAS_TACAN}, {chbBaseJammed, fclsMain.BASE_JAMMED}}

        ' Grows the X/Y spin boxes to the theater size and never shrinks them. FillValues clamps
        ' the position to Maximum, so without this an objective beyond the designer maximum would
        ' show, and on Apply be stored, at the old maximum.
        If fclsMain.CampaignTable(0).TheaterSizeX > numX.Maximum Then
            numX.Maximum = fclsMain.CampaignTable(0).TheaterSizeX
            numY.Maximum = fclsMain.CampaignTable(0).TheaterSizeY
        End If
        ' objC gets the map origin, size and terrain settings before FillValues calls
        ' ShowPosition, which uses objC to turn feet into coordinates.
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta
        ' The lists come before FillValues because it selects items by index: owner by team
        ' number, name by nameId, parent by table position.
        FillOwners()
        FillTypes()
        FillNames()

        ' Nr -1 marks an objective that is not in the table yet. Apply uses that to append it, and
        ' btnViewObj refuses to open it.
        If AddObj Then
            Nr = -1
            thisObjective.id.num_ = NextFreeId()
            thisObjective.campId = NextFreeCampId()
            thisObjective.x = CShort(SetX)
            thisObjective.y = CShort(SetY)
            thisObjective.owner = CByte(objOwner)
            thisObjective.first_owner = CByte(objOwner)
            ' A new objective takes the first class of the first type. If the database has no
            ' objective types, entityType is left as it is.
            If SubTypeEntries.Count = 0 AndAlso cboType.Items.Count > 0 Then FillSubTypes(CStr(cboType.Items(0)))
            If SubTypeEntries.Count > 0 Then thisObjective.entityType = CUShort(SubTypeEntries(0) + ENTITY_TYPE_OFFSET)
        Else
            ' Nr -1 on entry means "find by ID". If the lookup also gives -1, the form closes
            ' before any control is filled.
            If Nr = -1 Then Nr = fclsMain.GetObjNr(ID)
            If Nr = -1 Then
                MessageBox.Show("Objective " & ID.num_ & " not found.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Close()
                Exit Sub
            End If
            thisObjective = fclsMain.ObjectiveTable(Nr)
        End If
        ' Apply stays disabled until a mission is loaded, so the dialog can still be opened just
        ' to look.
        btnApply.Enabled = fclsMain.blnMissionLoaded
        FillValues()
        ' Cleared only after FillValues, so the selections it makes do not set off the type,
        ' subtype, name and radar handlers.
        blnLoading = False
    End Sub

    ''' <summary>
    ''' A number one above the highest objective id, the id of a new objective.
    ''' </summary>
    Private Function NextFreeId() As UInteger
        ' One above the highest id. For example, ids 3, 7 and 12 give 13, and an empty table gives
        ' 1. Gaps left by lower ids are not reused.
        Dim Max As UInteger = 0
        For Each Obj As Objective In fclsMain.ObjectiveTable
            If Obj.id.num_ > Max Then Max = Obj.id.num_
        Next
        Return Max + 1UI
    End Function

    ''' <summary>
    ''' Same rule for campId, starting from 0, so negative campIds are never counted. Max + 1 is
    ''' computed as Integer, so a highest campId of 32767 makes CShort throw OverflowException.
    ''' </summary>
    Private Function NextFreeCampId() As Short
        Dim Max As Short = 0
        For Each Obj As Objective In fclsMain.ObjectiveTable
            If Obj.campId > Max Then Max = Obj.campId
        Next
        Return CShort(Max + 1)
    End Function

    ''' <summary>
    ''' Item index equals team number in both lists. Apply stores SelectedIndex directly as the
    ''' owner byte, so the lists must not be sorted or filtered. A team without a name is listed by
    ''' its number.
    ''' </summary>
    Private Sub FillOwners()
        cboOwner.Items.Clear()
        cboFirstOwner.Items.Clear()
        For i As Integer = 0 To fclsMain.TeamTable.Length - 1
            Dim strName As String = fclsMain.GetTeamName(i)
            If strName = "" Then strName = CStr(i)
            cboOwner.Items.Add(strName)
            cboFirstOwner.Items.Add(strName)
        Next
    End Sub

    ''' <summary>
    ''' cboType lists the objective types of the database, cboSubType the objective classes of the
    ''' chosen type.
    ''' </summary>
    Private Sub FillTypes()
        ' Types are listed once each, in order of first appearance. Entries whose class index is
        ' out of range give "" from ClassTypeName and are left out.
        cboType.Items.Clear()
        For i As Integer = 0 To fclsMain.ObjectDataEntries.Length - 1
            Dim strType As String = ClassTypeName(fclsMain.ObjectDataEntries(i).Index)
            If strType <> "" AndAlso Not cboType.Items.Contains(strType) Then cboType.Items.Add(strType)
        Next
    End Sub

    ''' <summary>
    ''' Returns "" for a class index outside the class table, such as -1 from an entityType below
    ''' ENTITY_TYPE_OFFSET, so callers can compare the result without checking the index first.
    ''' </summary>
    Private Function ClassTypeName(ByVal Ct As Integer) As String
        If Ct < 0 Or Ct >= fclsMain.classTableEntries.Length Then Return ""
        Dim Info() As Byte = fclsMain.classTableEntries(Ct).vuClassData.classInfo_
        Return L.TypeToString(Info(VU_DOMAIN), Info(VU_CLASS), Info(VU_TYPE))
    End Function

    ''' <summary>
    ''' cboSubType items and SubTypeEntries are cleared and filled together, so item i and
    ''' SubTypeEntries(i) always name the same class. Apply and cboSubType_SelectedIndexChanged rely
    ''' on that. Items read "name (class index)".
    ''' </summary>
    Private Sub FillSubTypes(ByVal strType As String)
        cboSubType.Items.Clear()
        SubTypeEntries.Clear()
        For i As Integer = 0 To fclsMain.ObjectDataEntries.Length - 1
            Dim Ct As Integer = fclsMain.ObjectDataEntries(i).Index
            If ClassTypeName(Ct) <> strType Then Continue For
            cboSubType.Items.Add(L.FixName(New String(fclsMain.ObjectDataEntries(i).Name)) & " (" & Ct & ")")
            SubTypeEntries.Add(Ct)
        Next
    End Sub

    ''' <summary>
    ''' cboName lists the objective name strings; an item's index is the nameId. cboParentId lists
    ''' the objectives, item 0 meaning no parent.
    ''' </summary>
    Private Sub FillNames()
        ' Item i is string i, because FillValues selects by nameId and Apply stores SelectedIndex
        ' as nameId.
        cboName.Items.Clear()
        For i As Integer = 0 To fclsMain.ObjectsText.Length - 1
            cboName.Items.Add(L.FixName(fclsMain.ObjectsText(i)))
        Next
        ' Item k + 1 is ObjectiveTable(k). Apply and the parent handler subtract one, and item 0
        ' stands for no parent.
        cboParentId.Items.Clear()
        cboParentId.Items.Add("No Parent (0)")
        For Each Obj As Objective In fclsMain.ObjectiveTable
            cboParentId.Items.Add(fclsMain.GetObjName(Obj.id) & " (" & Obj.id.num_ & ")")
        Next
    End Sub

    ''' <summary>
    ''' Shows thisObjective in the controls.
    ''' </summary>
    Private Sub FillValues()
        ' Values are clamped before being shown because NumericUpDown.Value throws
        ' ArgumentOutOfRangeException outside Minimum and Maximum. With Maximum 1024, an x of 1200
        ' shows as 1024.
        Dim Obj As Objective = thisObjective
        txtID.Text = CStr(Obj.id.num_)
        txtCampId.Text = CStr(Obj.campId)
        numX.Value = Math.Max(numX.Minimum, Math.Min(numX.Maximum, Obj.x))
        numY.Value = Math.Max(numY.Minimum, Math.Min(numY.Maximum, Obj.y))
        numZ.Value = CDec(Math.Max(numZ.Minimum, Math.Min(numZ.Maximum, CDec(Obj.z))))
        ' Heading is forced into 0 to 360 for the same reason.
        numHeading.Value = CDec(Math.Max(0, Math.Min(360, Obj.simHeaing)))
        ShowPosition()

        ' A new objective shows its own owner field. An existing one shows GetObjCurrentOwner,
        ' which can differ from obj.owner. An owner beyond the team list leaves the box
        ' unselected.
        Dim intOwner As Integer = If(AddObj, Obj.owner, fclsMain.GetObjCurrentOwner(Obj.id))
        If intOwner >= 0 And intOwner < cboOwner.Items.Count Then cboOwner.SelectedIndex = intOwner
        If Obj.first_owner < cboFirstOwner.Items.Count Then cboFirstOwner.SelectedIndex = Obj.first_owner
        ' TrackBar.Value also throws above Maximum, so a priority above it shows as Maximum and is
        ' saved that way on Apply.
        trbPriority.Value = Math.Min(trbPriority.Maximum, CInt(Obj.priority))
        lblPriorityVal.Text = CStr(trbPriority.Value)
        txtSupply.Text = CStr(Obj.supply)
        txtFuel.Text = CStr(Obj.fuel)
        txtLosses.Text = CStr(Obj.losses)
        txtLastRepair.Text = CStr(Obj.last_repair)
        txtSpotted.Text = CStr(Obj.spotted)
        ' SpotTime is kept aside and written back unchanged by Apply. The text box only shows it
        ' and is never read back.
        SpotTime = Obj.spotTime
        txtSpotTime.Text = CStr(SpotTime)

        ' The Show helpers also set m_ObjFlags and m_BaseFlags, which Apply writes, so these calls
        ' are needed even if the flag boxes are hidden.
        ShowObjFlags(Obj.obj_flags)
        ShowBaseFlags(Obj.baseFlags)

        ' Type is selected first, then its classes are listed, then the class is found by index. A
        ' class missing from the list gives IndexOf -1, which leaves cboSubType without a
        ' selection. ShowClass sets ObjDataNr, which ShowFeatures uses below.
        Dim Ct As Integer = Obj.entityType - ENTITY_TYPE_OFFSET
        Dim strType As String = ClassTypeName(Ct)
        If cboType.Items.Contains(strType) Then
            cboType.SelectedItem = strType
            FillSubTypes(strType)
            cboSubType.SelectedIndex = SubTypeEntries.IndexOf(Ct)
        End If
        ShowClass(Ct)

        ' txtName is filled from GetObjName rather than from the selected string. Apply compares
        ' it with the stored string to decide whether the name was edited.
        If Obj.nameId >= 0 And Obj.nameId < cboName.Items.Count Then cboName.SelectedIndex = Obj.nameId
        txtName.Text = fclsMain.GetObjName(Obj.id)
        lblTNameVal.Text = fclsMain.GetObjTName(Obj.id)
        ' No parent or a parent id not in the table selects item 0. Otherwise the item is the
        ' parent's table position + 1.
        Dim intParent As Integer = fclsMain.GetObjNr(Obj.parent)
        cboParentId.SelectedIndex = If(Obj.parent.num_ = 0 Or intParent = -1, 0, intParent + 1)

        chbHasRadarData.Checked = Obj.hasRadarData <> 0
        grpRadarMetrics.Enabled = chbHasRadarData.Checked
        For i As Integer = 0 To RadarBoxes.Length - 1
            RadarBoxes(i).Text = CStr(Obj.detect_ratio(i))
        Next
        DrawRadar()

        ' A new list, so adding or deleting links here changes nothing in the objective until
        ' Apply assigns link_data.
        ObjLinks = New List(Of Objective.LinkData)(Obj.link_data)
        FillLinks()
        ShowDelta()
        ShowFeatures()
    End Sub

    ''' <summary>
    ''' Feet and coordinates of the position in numX/numY (x north, y east, in km).
    ''' </summary>
    Private Sub ShowPosition()
        ' X is the north cell and Y the east cell. FeetToCoordsBoth is given the east value first.
        Dim FeetX As Single = fclsMain.CellCentreFeet(numX.Value)
        Dim FeetY As Single = fclsMain.CellCentreFeet(numY.Value)
        lblFeetX.Text = Format(FeetX, "#0")
        lblFeetY.Text = Format(FeetY, "#0")
        Dim Result As String = objC.FeetToCoordsBoth(FeetY, FeetX)
        lblCoordsN.Text = "N" & objC.GetNorthDeg(Result)
        lblCoordsE.Text = "E" & objC.GetEastDeg(Result)
    End Sub

    ''' <summary>
    ''' Class table entry, objective data record and icon of class Ct.
    ''' </summary>
    Private Sub ShowClass(ByVal Ct As Integer)
        ' ObjDataNr becomes -1 when Ct is outside the class table. ShowFeatures and the feature
        ' view depend on it. The icon number is clamped like the other spin boxes.
        txtOcdId.Text = CStr(Ct)
        ObjDataNr = -1
        If Ct >= 0 And Ct < fclsMain.classTableEntries.Length Then ObjDataNr = fclsMain.classTableEntries(Ct).dataType
        lblOcdNr.Text = CStr(ObjDataNr)
        If ObjDataNr >= 0 And ObjDataNr < fclsMain.ObjectDataEntries.Length Then
            numIcon.Value = Math.Max(numIcon.Minimum, Math.Min(numIcon.Maximum, fclsMain.ObjectDataEntries(ObjDataNr).IconIndex))
        End If
    End Sub

    ''' <summary>
    ''' The delta boxes only show whether the objective has a delta record, another owner in it,
    ''' or damage; clicking them changes nothing.
    ''' </summary>
    Private Sub ShowDelta()
        ' p is the index of the objective's delta record, or -1. The ternary If evaluates only the
        ' chosen branch, so ObjectiveDeltaTable(p) is read only when the box is checked and p is
        ' therefore valid.
        Dim p As Integer = fclsMain.CheckForObjDelta(thisObjective.id)
        rdbObjDelta.Checked = p <> -1
        rdbObjDeltaHasDiffOwner.Checked = p <> -1 AndAlso fclsMain.ObjectiveDeltaTable(p).owner <> thisObjective.owner
        rdbObjDeltaHasDiffOwner.Text = "Objective has a different owner:" & If(rdbObjDeltaHasDiffOwner.Checked, " " & fclsMain.GetTeamName(fclsMain.ObjectiveDeltaTable(p).owner), "")
        rdbObjDeltaHasDamage.Checked = fclsMain.ObjHasDamage(thisObjective.id)
    End Sub

    ''' <summary>
    ''' The features of the objective's class one after the other in the one-line box: number, name
    ''' and damage state.
    ''' </summary>
    Private Sub ShowFeatures()
        ' Features are a run of FeatureEntryDataTable rows starting at FirstFeature, Features rows
        ' long. The loop stops early at the end of that table. A name comes from the feature's
        ' class dataType, or stays empty when that index is out of range.
        txtFeatures.Clear()
        If ObjDataNr < 0 Or ObjDataNr >= fclsMain.ObjectDataEntries.Length Then Exit Sub
        Dim First As Integer = fclsMain.ObjectDataEntries(ObjDataNr).FirstFeature
        Dim p As Integer = fclsMain.CheckForObjDelta(thisObjective.id)
        Dim sb As New System.Text.StringBuilder
        For f As Integer = 0 To fclsMain.ObjectDataEntries(ObjDataNr).Features - 1
            If First + f >= fclsMain.FeatureEntryDataTable.Length Then Exit For
            Dim Ct As Integer = fclsMain.FeatureEntryDataTable(First + f).Index
            Dim strName As String = ""
            If Ct >= 0 And Ct < fclsMain.classTableEntries.Length Then
                Dim Fd As Integer = fclsMain.classTableEntries(Ct).dataType
                If Fd >= 0 And Fd < fclsMain.FeatureDataEntries.Length Then strName = L.FixName(New String(fclsMain.FeatureDataEntries(Fd).Name))
            End If
            sb.Append(f & ": " & strName)
            ' Feature status is added only when a delta record exists. The final "; " is trimmed,
            ' giving text such as "0: name (status); 1: name (status)".
            If p <> -1 Then sb.Append(" (" & fclsMain.GetFeatureStatus(p, f) & ")")
            sb.Append("; ")
        Next
        txtFeatures.Text = sb.ToString().TrimEnd(";"c, " "c)
    End Sub

    ''' <summary>
    ''' Writes the controls into the objective (a new one is added to the table). The current owner
    ''' goes into a scenario's objective itself, otherwise into its delta record.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' Every write below goes into Obj. Only the AddObj branch places Obj into ObjectiveTable.
        Dim Obj As Objective = thisObjective
        ' A new or moved objective gets the centre of its km cell as its sim position.
        If AddObj Or Obj.x <> numX.Value Or Obj.y <> numY.Value Then
            Obj.simPostion.x = fclsMain.CellCentreFeet(numX.Value)
            Obj.simPostion.y = fclsMain.CellCentreFeet(numY.Value)
        End If
        Obj.x = CShort(numX.Value)
        Obj.y = CShort(numY.Value)
        Obj.z = CSng(numZ.Value)
        Obj.simHeaing = CSng(numHeading.Value)
        ' IsNumeric only checks that the text is a number. A value outside the field's range, such
        ' as 300 for a byte field, still throws OverflowException in the conversion.
        If IsNumeric(txtCampId.Text) Then Obj.campId = CShort(txtCampId.Text)
        If cboSubType.SelectedIndex >= 0 Then Obj.entityType = CUShort(SubTypeEntries(cboSubType.SelectedIndex) + ENTITY_TYPE_OFFSET)
        If cboFirstOwner.SelectedIndex >= 0 Then Obj.first_owner = CByte(cboFirstOwner.SelectedIndex)
        Obj.priority = CByte(trbPriority.Value)
        If IsNumeric(txtSupply.Text) Then Obj.supply = CByte(txtSupply.Text)
        If IsNumeric(txtFuel.Text) Then Obj.fuel = CByte(txtFuel.Text)
        If IsNumeric(txtLosses.Text) Then Obj.losses = CByte(txtLosses.Text)
        If IsNumeric(txtLastRepair.Text) Then Obj.last_repair = CUInt(txtLastRepair.Text)
        If IsNumeric(txtSpotted.Text) Then Obj.spotted = CShort(txtSpotted.Text)
        Obj.spotTime = SpotTime
        Obj.obj_flags = m_ObjFlags
        ' Reinterprets the low 16 bits instead of converting the value. For example, 0x8001
        ' (32769) becomes -32767, whereas CShort(32769) would throw. ShowBaseFlags keeps
        ' m_BaseFlags within 0 to &HFFFF, so nothing is lost.
        Obj.baseFlags = BitConverter.ToInt16(BitConverter.GetBytes(m_BaseFlags), 0)
        If cboName.SelectedIndex >= 0 Then
            ' nameId follows the list position. A rename is written only when the text differs
            ' from the stored string and nameId is above 0, so string 0 is never rewritten.
            ' NeedToSave records that the strings changed.
            Obj.nameId = CShort(cboName.SelectedIndex)
            ' A changed name is written into the objective strings, which are saved with them.
            If txtName.Text <> L.FixName(fclsMain.ObjectsText(Obj.nameId)) And Obj.nameId > 0 Then
                fclsMain.ObjectsText(Obj.nameId) = txtName.Text
                fclsMain.NeedToSave = True
            End If
        End If
        ' Item k maps back to ObjectiveTable(k - 1). Item 0 stores an empty VU_ID.
        If cboParentId.SelectedIndex > 0 Then
            Obj.parent = fclsMain.ObjectiveTable(cboParentId.SelectedIndex - 1).id
        Else
            Obj.parent = New F4Structs.VU_ID
        End If
        Obj.hasRadarData = CByte(If(chbHasRadarData.Checked, 1, 0))
        ' A radar box whose text is not a number keeps the old ratio.
        For i As Integer = 0 To RadarBoxes.Length - 1
            If IsNumeric(RadarBoxes(i).Text) Then Obj.detect_ratio(i) = CSng(RadarBoxes(i).Text)
        Next
        ' Dropped holds the links in the old link_data whose target id no longer appears in
        ' ObjLinks, matched by id.num_ alone. It has to be collected before link_data is replaced.
        Dim Dropped As New List(Of Objective.LinkData)
        If Obj.link_data IsNot Nothing Then Dropped.AddRange(Obj.link_data.Where(Function(l) Not ObjLinks.Exists(Function(k) k.id.num_ = l.id.num_)))
        Obj.link_data = ObjLinks.ToArray()
        Obj.links = CByte(ObjLinks.Count)

        ' AddObj is cleared after appending, so a second Apply edits the same table entry instead
        ' of adding it again. Nr is set before WriteBackLinks uses it to skip the objective
        ' itself.
        If AddObj Then
            If cboOwner.SelectedIndex >= 0 Then Obj.owner = CByte(cboOwner.SelectedIndex)
            ' A new objective gets a status slot for every feature of its class: one byte each from
            ' file version 107, four to a byte before.
            If ObjDataNr >= 0 And ObjDataNr < fclsMain.ObjectDataEntries.Length Then
                ' For example, 9 features give 9 status bytes from version 107 on, and (9 + 3) \ 4
                ' = 3 bytes before. A class without a valid ObjDataNr keeps fStatus unchanged.
                Dim n As Integer = fclsMain.ObjectDataEntries(ObjDataNr).Features
                Obj.fStatus = New Byte(If(fclsMain.intFileVer >= 107, n, (n + 3) \ 4) - 1) {}
                Obj.numStatuses = CByte(Obj.fStatus.Length)
            End If
            ' ReDim Preserve grows the table by one, and the new objective goes in the last slot.
            ReDim Preserve fclsMain.ObjectiveTable(fclsMain.ObjectiveTable.Length)
            Nr = fclsMain.ObjectiveTable.Length - 1
            fclsMain.ObjectiveTable(Nr) = Obj
            AddObj = False
        ElseIf cboOwner.SelectedIndex >= 0 Then
            fclsMain.SetObjOwner(Nr, cboOwner.SelectedIndex, -1)
            fclsMain.CleanObjDeltas()
        End If
        ' Back links are written first and then removed for the dropped links. Both steps look up
        ' the other objective by id and skip this one.
        WriteBackLinks()
        DropBackLinks(Dropped)
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' A link deleted here is deleted both ways: each objective it led to loses its link back to
    ''' this one.
    ''' </summary>
    Private Sub DropBackLinks(ByVal Dropped As List(Of Objective.LinkData))
        ' Targets not in the table, or this objective itself, are skipped. RemoveObjLinks is given
        ' this objective's id to remove from the other objective.
        For Each Link As Objective.LinkData In Dropped
            Dim intOther As Integer = fclsMain.GetObjNr(Link.id)
            If intOther = -1 Or intOther = Nr Then Continue For
            fclsMain.RemoveObjLinks(intOther, thisObjective.id.num_)
        Next
    End Sub

    ''' <summary>
    ''' Gives each objective linked both ways the link back to this one (replacing an earlier one),
    ''' as long as it has fewer than eight links.
    ''' </summary>
    Private Sub WriteBackLinks()
        ' The costs array is cloned so the two objectives do not share one array, and a later edit
        ' of one link cannot change the other.
        For Each Link As Objective.LinkData In BackLinks
            Dim intOther As Integer = fclsMain.GetObjNr(Link.id)
            If intOther = -1 Or intOther = Nr Then Continue For
            Dim Back As New Objective.LinkData
            Back.id = thisObjective.id
            Back.costs = CType(Link.costs.Clone(), Byte())
            fclsMain.SetObjLink(intOther, Back)
        Next
    End Sub

    ''' <summary>
    ''' Links, flags, names and positions only reach the tables in btnApply_Click, so Cancel needs
    ''' to write nothing back.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

#End Region

#Region "Type, name, position, priority"

    ''' <summary>
    ''' Selecting the first class sets off cboSubType_SelectedIndexChanged, which refreshes the
    ''' class fields and the feature list.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        If blnLoading Then Exit Sub
        FillSubTypes(CStr(cboType.SelectedItem))
        If cboSubType.Items.Count > 0 Then cboSubType.SelectedIndex = 0
    End Sub

    Private Sub cboSubType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubType.SelectedIndexChanged
        ' ShowClass must run before ShowFeatures because it sets the ObjDataNr that ShowFeatures
        ' reads.
        If blnLoading Or cboSubType.SelectedIndex < 0 Then Exit Sub
        ShowClass(SubTypeEntries(cboSubType.SelectedIndex))
        ShowFeatures()
    End Sub

    ''' <summary>
    ''' The list items are already passed through L.FixName, so picking the stored name leaves
    ''' txtName equal to it, and Apply sees no rename.
    ''' </summary>
    Private Sub cboName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboName.SelectedIndexChanged
        If blnLoading Or cboName.SelectedIndex < 0 Then Exit Sub
        txtName.Text = CStr(cboName.SelectedItem)
    End Sub

    ''' <summary>
    ''' This handler does not test blnLoading, so the label is also filled for the parent selected
    ''' during load.
    ''' </summary>
    Private Sub cboParentId_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboParentId.SelectedIndexChanged
        If cboParentId.SelectedIndex > 0 Then
            lblParentIdInfo.Text = "Named after " & fclsMain.GetObjName(fclsMain.ObjectiveTable(cboParentId.SelectedIndex - 1).id) & " when NameId is 0"
        Else
            lblParentIdInfo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The owner lists are picked from, not typed in.
    ''' </summary>
    Private Sub cboOwner_KeyDown(sender As Object, e As KeyEventArgs) Handles cboOwner.KeyDown, cboFirstOwner.KeyDown
        ' Blocking key presses keeps SelectedIndex a team number, which Apply stores as the owner.
        e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Z changes also land here, though ShowPosition reads only X and Y.
    ''' </summary>
    Private Sub numXY_ValueChanged(sender As Object, e As EventArgs) Handles numX.ValueChanged, numY.ValueChanged, numZ.ValueChanged
        If blnLoading Then Exit Sub
        ShowPosition()
    End Sub

    Private Sub trbPriority_ValueChanged(sender As Object, e As EventArgs) Handles trbPriority.ValueChanged
        lblPriorityVal.Text = CStr(trbPriority.Value)
    End Sub

    ''' <summary>
    ''' The icon number is shown for information; the icon of the objective class is drawn from
    ''' the database's icon images when they are loaded.
    ''' </summary>
    Private Sub numIcon_ValueChanged(sender As Object, e As EventArgs) Handles numIcon.ValueChanged
        ' Only the tooltip changes. numIcon is not written back by Apply.
        ttpObjectives.SetToolTip(numIcon, "Icon " & numIcon.Value)
    End Sub

#End Region

#Region "Flags"

    ''' <summary>
    ''' Setting Checked from code does not raise Click, so ticking the boxes here does not re-enter
    ''' chbObjFlag_Click.
    ''' </summary>
    Private Sub ShowObjFlags(ByVal Flags As UInteger)
        m_ObjFlags = Flags
        For Each kv As KeyValuePair(Of CheckBox, UInteger) In ObjFlagBits
            kv.Key.Checked = (Flags And kv.Value) <> 0
        Next
        ' The label shows the value in hex, and the second label in decimal.
        lblObjFlagsVal.Text = "0x" & Hex(Flags)
        lblObjFlagsInt.Text = CStr(Flags)
    End Sub

    ''' <summary>
    ''' A flag box sets or clears its bit; bits without a box are kept.
    ''' </summary>
    Private Sub chbObjFlag_Click(sender As Object, e As EventArgs) Handles chbFrontline.Click, chb2ndLine.Click, chb3rdLine.Click, chbB3.Click,
        chbJammed.Click, chbBeach.Click, chbB1.Click, chbB2.Click, chbManual.Click, chbMountain.Click, chbCommando.Click, chbFlat.Click,
        chbAmbush.Click, chbBorder.Click, chbGci.Click, chbNTCR.Click, chbArtillery.Click, chbSam.Click, chbRadar.Click, chbAbandoned.Click,
        chbNeedsRepair.Click, chbEmpty2.Click, chbEngineersAssigned.Click
        ' Checked already holds the new state when Click fires. For example, flags 0x5 with a box
        ' mask of 0x4 unchecked give 0x1, and every other bit is kept.
        Dim Box As CheckBox = CType(sender, CheckBox)
        If Box.Checked Then
            ShowObjFlags(m_ObjFlags Or ObjFlagBits(Box))
        Else
            ShowObjFlags(m_ObjFlags And Not ObjFlagBits(Box))
        End If
    End Sub

    Private Sub ShowBaseFlags(ByVal Flags As Integer)
        blnSettingFlags = True
        ' Masked to 16 bits. Typing 70000 (0x11170) keeps 0x1170, which is 4464, and -1 gives
        ' 65535. Writing the text raises TextChanged, which blnSettingFlags blocks.
        m_BaseFlags = Flags And &HFFFF
        For Each kv As KeyValuePair(Of CheckBox, Integer) In BaseFlagBits
            kv.Key.Checked = (m_BaseFlags And kv.Value) <> 0
        Next
        lblBaseFlagsVal.Text = "0x" & Hex(m_BaseFlags)
        txtBaseFlagsInt.Text = CStr(m_BaseFlags)
        blnSettingFlags = False
    End Sub

    Private Sub chbBaseFlag_Click(sender As Object, e As EventArgs) Handles chbBaseEmitting.Click, chbChecked.Click, chbAwake.Click,
        chbInPackage.Click, chbHasDelta.Click, chbInSimList.Click, chbInterest.Click, chbReservedOnly.Click, chbAggregate.Click,
        chbHasTcn.Click, chbBaseJammed.Click
        ' Same set-or-clear step as for the objective flags, using the base masks.
        Dim Box As CheckBox = CType(sender, CheckBox)
        If Box.Checked Then
            ShowBaseFlags(m_BaseFlags Or BaseFlagBits(Box))
        Else
            ShowBaseFlags(m_BaseFlags And Not BaseFlagBits(Box))
        End If
    End Sub

    ''' <summary>
    ''' A number typed into the base flags box sets the boxes.
    ''' </summary>
    Private Sub txtBaseFlagsInt_TextChanged(sender As Object, e As EventArgs) Handles txtBaseFlagsInt.TextChanged
        ' IsNumeric lets text such as "1.5" through, but TryParse then rejects it, so only whole
        ' numbers change the flags.
        If blnSettingFlags Or Not IsNumeric(txtBaseFlagsInt.Text) Then Exit Sub
        Dim Value As Integer
        If Integer.TryParse(txtBaseFlagsInt.Text, Value) Then
            ShowBaseFlags(Value)
            ' ShowBaseFlags may rewrite the text, for example masking 70000 to 4464, so the caret
            ' is moved to the end to let typing continue.
            txtBaseFlagsInt.SelectionStart = txtBaseFlagsInt.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' Clicking a delta button is undone at once by showing the stored delta state again.
    ''' </summary>
    Private Sub rdbObjDelta_Click(sender As Object, e As EventArgs) Handles rdbObjDelta.Click, rdbObjDeltaHasDamage.Click, rdbObjDeltaHasDiffOwner.Click
        ShowDelta()
    End Sub

#End Region

#Region "Radar"

    ''' <summary>
    ''' Draws the eight detection arcs; txtRadar(i) is the arc starting at bearing 135 - 45 i,
    ''' its radius the ratio (1 fills the circle).
    ''' </summary>
    Private Sub DrawRadar()
        ' Arcs use the largest circle that fits. R is ratio times (Size / 2 - 1), and arcs under
        ' one pixel are skipped. Ratios outside 0 to 1 and non-numbers are drawn as 1 or 0.
        Dim Size As Integer = Math.Min(picRadarMetrics.Width, picRadarMetrics.Height)
        If Size <= 2 Then Exit Sub
        Dim bmp As New Bitmap(picRadarMetrics.Width, picRadarMetrics.Height)
        Dim Cx As Single = picRadarMetrics.Width / 2.0F
        Dim Cy As Single = picRadarMetrics.Height / 2.0F
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.DrawEllipse(Pens.Gray, Cx - Size / 2.0F + 1, Cy - Size / 2.0F + 1, Size - 2, Size - 2)
            For i As Integer = 0 To 7
                Dim Ratio As Single = 0
                If IsNumeric(RadarBoxes(i).Text) Then Ratio = Math.Max(0, Math.Min(1, CSng(RadarBoxes(i).Text)))
                Dim R As Single = Ratio * (Size / 2.0F - 1)
                If R < 1 Then Continue For
                ' GDI+ measures angles clockwise from east, so bearing - 90 puts bearing 0 at the
                ' top. Box 0 starts at 135, box 3 at 0 and box 4 at 315, each sweeping 45 degrees
                ' clockwise.
                Dim Bearing As Integer = (135 - 45 * i + 360) Mod 360
                g.FillPie(Brushes.LightGreen, Cx - R, Cy - R, 2 * R, 2 * R, Bearing - 90, 45)
                g.DrawPie(Pens.DarkGreen, Cx - R, Cy - R, 2 * R, 2 * R, Bearing - 90, 45)
            Next
        End Using
        picRadarMetrics.Image = bmp
    End Sub

    Private Sub txtRadar_TextChanged(sender As Object, e As EventArgs) Handles txtRadar0.TextChanged, txtRadar1.TextChanged, txtRadar2.TextChanged,
        txtRadar3.TextChanged, txtRadar4.TextChanged, txtRadar5.TextChanged, txtRadar6.TextChanged, txtRadar7.TextChanged
        ' FillValues calls DrawRadar itself once all eight boxes are set, so the per-box redraws
        ' are skipped during load.
        If blnLoading Then Exit Sub
        DrawRadar()
    End Sub

    ''' <summary>
    ''' Ratio 1 in every arc, and the radar data flag is set so Apply stores hasRadarData 1.
    ''' </summary>
    Private Sub btnRadFull_Click(sender As Object, e As EventArgs) Handles btnRadFull.Click
        For Each Box As TextBox In RadarBoxes
            Box.Text = "1"
        Next
        chbHasRadarData.Checked = True
        DrawRadar()
    End Sub

    ''' <summary>
    ''' Calculates the arcs from the terrain: along the middle bearing of each arc the ground is
    ''' sampled every km up to 20 km, and the ratio is the share of samples not above the
    ''' objective's own ground.
    ''' </summary>
    Private Sub btnCalRad_Click(sender As Object, e As EventArgs) Handles btnCalRad.Click
        Dim FeetX As Single = fclsMain.CellCentreFeet(numX.Value)
        Dim FeetY As Single = fclsMain.CellCentreFeet(numY.Value)
        Dim Elv As Single = fclsMain.GetTerrainHeight(FeetX, FeetY)
        For i As Integer = 0 To 7
            ' +22.5 aims at the middle of arc i. Cos goes along X (north) and Sin along Y (east),
            ' as for a compass bearing, so box 3 samples at 22.5 degrees.
            Dim Bearing As Double = ((135 - 45 * i + 360) Mod 360 + 22.5) * Math.PI / 180
            Dim Clear As Integer = 0
            For km As Integer = 1 To 20
                Dim SampleX As Single = CSng(FeetX + Math.Cos(Bearing) * km * P.KM_TO_FT)
                Dim SampleY As Single = CSng(FeetY + Math.Sin(Bearing) * km * P.KM_TO_FT)
                If fclsMain.GetTerrainHeight(SampleX, SampleY) <= Elv Then Clear += 1
            Next
            ' For example, 15 clear samples out of 20 give "0.75". Setting the text redraws
            ' through txtRadar_TextChanged, and the final DrawRadar covers the case where no text
            ' changed.
            RadarBoxes(i).Text = Format(Clear / 20, "0.00")
        Next
        chbHasRadarData.Checked = True
        DrawRadar()
    End Sub

    ''' <summary>
    ''' The radar group is enabled only while the box is ticked. Apply reads the same box for
    ''' hasRadarData.
    ''' </summary>
    Private Sub chbHasRadarData_Click(sender As Object, e As EventArgs) Handles chbHasRadarData.Click
        grpRadarMetrics.Enabled = chbHasRadarData.Checked
    End Sub

#End Region

#Region "Links"

    ''' <summary>
    ''' One row per link: number, name, node id, heading/distance in km and the costs. The record
    ''' holds the costs of movement types 1 to 7, so the static column stays empty.
    ''' </summary>
    Private Sub FillLinks()
        ' Heading is Atan2(east, north), a compass bearing. For example, a target 3 km north and 4
        ' km east shows 053/5. Links to ids not in the table show no heading or distance.
        dgvObjLinks.Rows.Clear()
        For i As Integer = 0 To ObjLinks.Count - 1
            Dim Link As Objective.LinkData = ObjLinks(i)
            Dim intObj As Integer = fclsMain.GetObjNr(Link.id)
            Dim strDist As String = ""
            If intObj <> -1 Then
                Dim Dx As Double = fclsMain.ObjectiveTable(intObj).x - numX.Value
                Dim Dy As Double = fclsMain.ObjectiveTable(intObj).y - numY.Value
                strDist = Format((Math.Atan2(Dy, Dx) * 180 / Math.PI + 360) Mod 360, "000") & "/" & Format(Math.Sqrt(Dx ^ 2 + Dy ^ 2), "0")
            End If
            Dim Row As New List(Of Object) From {i, fclsMain.GetObjName(Link.id), Link.id.num_, strDist, ""}
            For Each Cost As Byte In Link.costs
                Row.Add(Cost)
            Next
            Row.Add("")
            dgvObjLinks.Rows.Add(Row.ToArray())
        Next
        ' Adding is disabled at eight links, the same limit EditLink enforces.
        btnAddLink.Enabled = ObjLinks.Count < 8
    End Sub

    ''' <summary>
    ''' Opens the link dialog for link Index (-1 adds one). The dialog's costs follow the record's
    ''' order (foot, wheeled, tracked, low air, air, naval, rail). A link made both ways is kept
    ''' for Apply, which writes it into the other objective too.
    ''' </summary>
    Private Sub EditLink(ByVal Index As Integer)
        Dim frm As New fclsObjLinks
        ' The second = compares, so NewLink is True only for Index -1. OrigObjX/OrigObjY are the
        ' current spin box values, which fclsObjLinks uses to leave this objective out of its id
        ' list.
        frm.NewLink = Index = -1
        frm.OrigObjX = CInt(numX.Value)
        frm.OrigObjY = CInt(numY.Value)
        If Index <> -1 Then
            Dim c() As Byte = ObjLinks(Index).costs
            frm.ID = ObjLinks(Index).id
            frm.Foot = c(0) : frm.Wheeled = c(1) : frm.Tracked = c(2) : frm.LowAir = c(3)
            frm.Air = c(4) : frm.Naval = c(5) : frm.Rail = c(6)
        End If
        If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Cancel, an empty id or a link to itself changes nothing.
        If frm.ID.num_ = 0 Or frm.ID.num_ = thisObjective.id.num_ Then Exit Sub

        Dim Link As New Objective.LinkData
        Link.id = frm.ID
        Link.costs = New Byte() {frm.Foot, frm.Wheeled, frm.Tracked, frm.LowAir, frm.Air, frm.Naval, frm.Rail}
        If Index = -1 Then
            ' Adding a link to an id that is already linked replaces that link instead of listing
            ' the id twice.
            For i As Integer = 0 To ObjLinks.Count - 1
                If ObjLinks(i).id.num_ = Link.id.num_ Then Index = i
            Next
        End If
        If Index = -1 Then
            ' A ninth link is dropped without a message.
            If ObjLinks.Count >= 8 Then Exit Sub
            ObjLinks.Add(Link)
        Else
            ObjLinks(Index) = Link
        End If

        If frm.LinkBoth Then
            ' BackLinks keeps at most one entry per target id, the latest edit.
            BackLinks.RemoveAll(Function(l) l.id.num_ = Link.id.num_)
            BackLinks.Add(Link)
        End If
        FillLinks()
    End Sub

    Private Sub btnAddLink_Click(sender As Object, e As EventArgs) Handles btnAddLink.Click
        EditLink(-1)
    End Sub

    Private Sub btnDelAllLinks_Click(sender As Object, e As EventArgs) Handles btnDelAllLinks.Click
        ' BackLinks is cleared too. On Apply every old link then counts as dropped and is removed
        ' from the other objectives as well.
        ObjLinks.Clear()
        BackLinks.Clear()
        FillLinks()
    End Sub

    Private Sub dgvObjLinks_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvObjLinks.MouseClick
        ' Any click on a cell selects its whole row. A right click opens the menu at the screen
        ' position of the mouse.
        Dim Info As DataGridView.HitTestInfo = dgvObjLinks.HitTest(e.X, e.Y)
        If Info.Type <> DataGridViewHitTestType.Cell Then Exit Sub
        dgvObjLinks.ClearSelection()
        dgvObjLinks.CurrentCell = dgvObjLinks(0, Info.RowIndex)
        dgvObjLinks.Rows(Info.RowIndex).Selected = True
        If e.Button = MouseButtons.Right Then cmsLink.Show(MousePosition)
    End Sub

    Private Sub dgvObjLinks_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvObjLinks.MouseDoubleClick
        If dgvObjLinks.CurrentRow Is Nothing Then Exit Sub
        EditLink(dgvObjLinks.CurrentRow.Index)
    End Sub

    Private Sub cmsLink_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsLink.ItemClicked
        cmsLink.Hide()
        If dgvObjLinks.CurrentRow Is Nothing Then Exit Sub
        Dim Index As Integer = dgvObjLinks.CurrentRow.Index
        If e.ClickedItem Is EditLinks Then
            EditLink(Index)
        ElseIf e.ClickedItem Is DeleteLinks Then
            ' The back link is removed first because it is found through ObjLinks(Index), which
            ' RemoveAt then deletes.
            BackLinks.RemoveAll(Function(l) l.id.num_ = ObjLinks(Index).id.num_)
            ObjLinks.RemoveAt(Index)
            FillLinks()
        End If
    End Sub

#End Region

#Region "Other dialogs and data"

    ''' <summary>
    ''' The feature view of the objective, where features can be damaged; the delta state is shown
    ''' again after it.
    ''' </summary>
    Private Sub btnViewObj_Click(sender As Object, e As EventArgs) Handles btnViewObj.Click
        ' The feature view needs a table index, so an objective not yet applied cannot open it.
        ' The delta state and features are shown again because the view may change them.
        If Nr = -1 Then Exit Sub
        Dim frmFed As New fclsFed
        frmFed.SelObjective = Nr
        frmFed.SelObj = ObjDataNr
        frmFed.ObjectiveX = thisObjective.x
        frmFed.ObjectiveY = thisObjective.y
        frmFed.ObjectiveHeading = thisObjective.simHeaing
        frmFed.ShowDialog()
        ShowDelta()
        ShowFeatures()
    End Sub

    Private Sub btnStationIls_Click(sender As Object, e As EventArgs) Handles btnStationIls.Click
        Dim frm As New fclsStation
        frm.Nr = -1
        frm.CampId = thisObjective.campId
        frm.StatlionsIls = fclsMain.StationIls
        frm.classTableEntries = fclsMain.classTableEntries
        frm.ObjectDataEntries = fclsMain.ObjectDataEntries
        frm.PtDataEntries = fclsMain.PtDataEntries
        frm.PtDataEntriesExtended = fclsMain.PtDataEntriesExtended
        frm.PtHeaderDataEntries = fclsMain.PtHeaderDataEntries
        frm.ObjectiveTable = fclsMain.ObjectiveTable
        ' The station list is replaced only when the dialog returns OK.
        If frm.ShowDialog() = DialogResult.OK Then fclsMain.StationIls = frm.StatlionsIls
    End Sub

    Private Sub btnCreateChart_Click(sender As Object, e As EventArgs) Handles btnCreateChart.Click
        Dim frm As New fclsCreateChartSelection
        frm.Airbase = txtName.Text
        frm.CenterX = CInt(numX.Value)
        frm.CenterY = CInt(numY.Value)
        If frm.ShowDialog() = DialogResult.OK Then
            ' The chart is saved as PNG under a file name built from txtName.
            Using bmp As Bitmap = fclsMain.CreateChart(frm)
                fclsMain.SavePicture(bmp, fclsMain.ChartFileName(txtName.Text), Imaging.ImageFormat.Png)
            End Using
        End If
    End Sub

    Private Sub btnTerrainElevation_Click(sender As Object, e As EventArgs) Handles btnTerrainElevation.Click
        Dim frm As New fclsTerrainElevation
        frm.MinorPart = fclsMain.MinorPart
        frm.Build = fclsMain.Build
        frm.terrainDir = fclsMain.terraindir
        frm.ClassTableEntries = fclsMain.classTableEntries
        frm.ObjectDataEntries = fclsMain.ObjectDataEntries
        frm.FeatureEntryDataTable = fclsMain.FeatureEntryDataTable
        frm.ObjectiveTable = fclsMain.ObjectiveTable
        frm.HDRTable = fclsMain.HDRTable
        frm.TheaterSize = fclsMain.CampaignTable(0).TheaterSizeX
        frm.ObjNr = Nr
        frm.Hdg = CSng(numHeading.Value)
        frm.CampH = CInt(fclsMain.CampH)
        ' Without a file named yet, the area list takes the tool's default name (as its Open does).
        frm.TerrainFlatFile = If(fclsMain.TerrainFlatFile <> "", fclsMain.TerrainFlatFile, fclsMain.terraindir & "NewTerrain\Heightmaps\" & fclsMain.CampaignTable(0).TheaterName & ".aef")
        frm.HeightmapFile = fclsMain.terraindir & "NewTerrain\Heightmaps\Heightmap.raw"
        frm.WaterHeightmapFile = fclsMain.terraindir & "NewTerrain\Heightmaps\WaterHeightmap.raw"
        frm.ForestmapFile = fclsMain.terraindir & "NewTerrain\Heightmaps\Forestmap.raw"
        frm.ShowDialog()
        fclsMain.TerrainFlatFile = frm.TerrainFlatFile
        ' The tool may have flattened areas into the height map: its heights are read again.
        fclsMain.HeightRaw = Nothing
    End Sub

    ''' <summary>
    ''' Create CampObjData writes the objective's entry of CampObjData.XML (position in feet, the
    ''' centre of the X/Y km cell; heading, name, class) and saves the file; Import takes heading and
    ''' position back from it.
    ''' </summary>
    Private Sub btnUpdateObjData_Click(sender As Object, e As EventArgs) Handles btnUpdateObjData.Click
        ' The entry is found by campId. When none exists, ObjData grows by one and the new last
        ' entry is filled.
        Dim i As Integer = FindObjData()
        If i = -1 Then
            ReDim Preserve fclsMain.ObjData(fclsMain.ObjData.Length)
            i = fclsMain.ObjData.Length - 1
        End If
        fclsMain.ObjData(i).CampId = thisObjective.campId
        fclsMain.ObjData(i).CampName = txtName.Text
        fclsMain.ObjData(i).OcdIndex = CShort(ObjDataNr)
        fclsMain.ObjData(i).Heading = CSng(numHeading.Value)
        fclsMain.ObjData(i).PositionX = fclsMain.CellCentreFeet(numX.Value)
        fclsMain.ObjData(i).PositionY = fclsMain.CellCentreFeet(numY.Value)
        fclsMain.ObjData(i).PositionZ = CSng(numZ.Value)
        fclsMain.SaveCampObjDataXml()
    End Sub

    ''' <summary>
    ''' Import fills the labels and thisObjective's sim position and heading. Apply keeps that sim
    ''' position as long as X and Y are not changed.
    ''' </summary>
    Private Sub btnImportCampObjData_Click(sender As Object, e As EventArgs) Handles btnImportCampObjData.Click
        Dim i As Integer = FindObjData()
        If i = -1 Then
            MessageBox.Show("No CampObjData for CampId " & thisObjective.campId, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        numHeading.Value = CDec(Math.Max(0, Math.Min(360, fclsMain.ObjData(i).Heading)))
        lblObjX.Text = Format(fclsMain.ObjData(i).PositionX, "0.000")
        lblObjY.Text = Format(fclsMain.ObjData(i).PositionY, "0.000")
        lblObjHdg.Text = Format(fclsMain.ObjData(i).Heading, "0.0")
        thisObjective.simPostion.x = fclsMain.ObjData(i).PositionX
        thisObjective.simPostion.y = fclsMain.ObjData(i).PositionY
        thisObjective.simHeaing = fclsMain.ObjData(i).Heading
    End Sub

    ''' <summary>
    ''' Returns the first entry with this campId, or -1 when there is none.
    ''' </summary>
    Private Function FindObjData() As Integer
        For i As Integer = 0 To fclsMain.ObjData.Length - 1
            If fclsMain.ObjData(i).CampId = thisObjective.campId Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Click to set: the shift list position is the one in numX/numY; Add To ShiftList appends
    ''' "CampId;X;Y;Heading" to the terrain shift list file.
    ''' </summary>
    Private Sub lblShiftListXY_Click(sender As Object, e As EventArgs) Handles lblShiftListXY.Click
        lblShiftListXY.Text = numX.Value & " / " & numY.Value
    End Sub

    Private Sub btnAddToShiftList_Click(sender As Object, e As EventArgs) Handles btnAddToShiftList.Click
        If fclsMain.ShiftListFile = "" Then Exit Sub
        ' campId, X, Y and heading are joined with ";" in the current culture's number format, one
        ' line per click. Nothing is written when no shift list file is set.
        File.AppendAllText(fclsMain.ShiftListFile, thisObjective.campId & ";" & numX.Value & ";" & numY.Value & ";" & numHeading.Value & vbCrLf)
        ShiftListNr += 1
    End Sub

    ''' <summary>
    ''' A snapshot of the drawn main map around the objective, at the size of the picture box.
    ''' </summary>
    Private Sub btnViewSnapshot_Click(sender As Object, e As EventArgs) Handles btnViewSnapshot.Click
        If fclsMain.MapDrawn Is Nothing Then Exit Sub
        ' A source rectangle of the picture box's size is centred on the objective's map pixel.
        ' The bitmap is cleared to black first, so any part not covered by the map image stays
        ' black.
        Dim Center As Point = fclsMain.MapPos(CSng(numX.Value), CSng(numY.Value))
        Dim bmp As New Bitmap(picSnapshot.Width, picSnapshot.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Black)
            g.DrawImage(fclsMain.MapDrawn, New Rectangle(0, 0, bmp.Width, bmp.Height),
                        New Rectangle(Center.X - bmp.Width \ 2, Center.Y - bmp.Height \ 2, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        End Using
        picSnapshot.Image = bmp
    End Sub

#End Region

#Region "Tiles"

    ''' <summary>
    ''' The nine tiles around the objective, A1 north-west to C3 south-east, 1 km apart; each
    ''' box keeps its tile's description in Tag.
    ''' </summary>
    Private Sub ShowTiles()
        Dim Boxes(,) As PictureBox = {{picTileA1, picTileA2, picTileA3}, {picTileB1, picTileB2, picTileB3}, {picTileC1, picTileC2, picTileC3}}
        For r As Integer = 0 To 2
            For c As Integer = 0 To 2
                ' Row r is r - 1 km south of the objective, so row 0 lies to the north, and column
                ' c is c - 1 km east. The + 0.5 samples the cell centre. With X 100 and Y 200, A1
                ' samples at 101.5 north and 199.5 east.
                Dim FeetX As Integer = CInt((numX.Value + 1 - r + 0.5D) * CDec(P.KM_TO_FT))
                Dim FeetY As Integer = CInt((numY.Value - 1 + c + 0.5D) * CDec(P.KM_TO_FT))
                Dim TileIndex, TexSetNr, TexImageNr, RemTexNr As Integer
                fclsMain.GetTileInfo(FeetX, FeetY, TileIndex, TexSetNr, TexImageNr, RemTexNr)
                Boxes(r, c).Tag = "Tile " & TileIndex & ", set " & TexSetNr & ", image " & TexImageNr
                Dim Elv As Single = fclsMain.GetTerrainHeight(FeetX, FeetY)
                Boxes(r, c).BackColor = ElevationColor(Elv)
            Next
        Next
    End Sub

    Private Sub btnViewTiles_Click(sender As Object, e As EventArgs) Handles btnViewTiles.Click, btnRefreshTiles.Click
        ShowTiles()
    End Sub

    Private Sub picTile_MouseHover(sender As Object, e As EventArgs) Handles picTileA1.MouseHover, picTileA2.MouseHover, picTileA3.MouseHover,
        picTileB1.MouseHover, picTileB2.MouseHover, picTileB3.MouseHover, picTileC1.MouseHover, picTileC2.MouseHover, picTileC3.MouseHover
        ' Shows the tile text that ShowTiles stored in Tag. It is empty before the tiles have been
        ' shown.
        lblTileVal.Text = CStr(CType(sender, PictureBox).Tag)
    End Sub

    Private Sub grpTiles_MouseHover(sender As Object, e As EventArgs) Handles grpTiles.MouseHover, Me.MouseHover
        lblTileVal.Text = "Move mouse over a tile"
    End Sub

    Private Function ElevationColor(ByVal Elv As Single) As Color
        ' Heights of 0 or less show as water. Otherwise v = height / 50, clamped to 0 to 200. For
        ' example, 2500 gives v 50 and RGB(85, 135, 60), and 10000 or more gives RGB(160, 60, 60).
        If Elv <= 0 Then Return Color.SteelBlue
        Dim v As Integer = CInt(Math.Max(0, Math.Min(200, Elv / 50)))
        Return Color.FromArgb(60 + v \ 2, 160 - v \ 2, 60)
    End Function

    ''' <summary>
    ''' The new terrain view: the ground of TileKm km around the objective, shaded by height, with
    ''' a km grid when Show Grid is ticked and the objective in the centre.
    ''' </summary>
    Private Sub DrawNewTile()
        ' The view is a 32 by 32 grid of height samples taken at the centre of each sample cell.
        ' Each cell is filled one pixel larger so fractional cell sizes leave no gaps.
        Dim Size As Integer = Math.Min(picNewTile.Width, picNewTile.Height)
        If Size < 8 Then Exit Sub
        Dim bmp As New Bitmap(Size, Size)
        Dim Steps As Integer = 32
        Dim Cell As Single = Size / CSng(Steps)
        Using g As Graphics = Graphics.FromImage(bmp)
            For r As Integer = 0 To Steps - 1
                For c As Integer = 0 To Steps - 1
                    ' Rows go from north to south around the centre of the objective's cell. With
                    ' TileKm 5, row 0 samples 2.5 - 5 / 64 km north of that centre.
                    Dim KmN As Double = numX.Value + 0.5 + TileKm / 2.0 - (r + 0.5) * TileKm / Steps
                    Dim KmE As Double = numY.Value + 0.5 - TileKm / 2.0 + (c + 0.5) * TileKm / Steps
                    Dim Elv As Single = fclsMain.GetTerrainHeight(CSng(KmN * P.KM_TO_FT), CSng(KmE * P.KM_TO_FT))
                    Using b As New SolidBrush(ElevationColor(Elv))
                        g.FillRectangle(b, c * Cell, r * Cell, Cell + 1, Cell + 1)
                    End Using
                Next
            Next
            If chbShowGrid.Checked Then
                ' TileKm + 1 lines each way, one every Size / TileKm pixels, so the outer lines
                ' fall on the edges.
                For k As Integer = 0 To TileKm
                    Dim Pos As Single = k * Size / CSng(TileKm)
                    g.DrawLine(Pens.Black, Pos, 0, Pos, Size)
                    g.DrawLine(Pens.Black, 0, Pos, Size, Pos)
                Next
            End If
            g.FillEllipse(Brushes.Red, Size / 2.0F - 3, Size / 2.0F - 3, 6, 6)
        End Using
        picNewTile.Image = bmp
        lblTileNew.Text = "Tile: " & TileKm & " km"
    End Sub

    Private Sub rbnKm_Click(sender As Object, e As EventArgs) Handles rbn3km.Click, rbn5km.Click, rbn7km.Click, rbn9km.Click, rbn11km.Click, rbn13km.Click
        ' Val reads the leading number of the button text, so text starting with 7 gives 7. A text
        ' without a leading number gives 0.
        TileKm = CInt(Val(CType(sender, RadioButton).Text))
        DrawNewTile()
    End Sub

    Private Sub chbShowGrid_Click(sender As Object, e As EventArgs) Handles chbShowGrid.Click
        DrawNewTile()
    End Sub

#End Region

End Class
End Namespace
