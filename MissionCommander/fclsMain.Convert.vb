Imports System.IO
Imports System.ComponentModel
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Earlier version data"

    ''' <summary>
    ''' The earlier install's database (PrevLoadDatabase), read from prevObjectdir as
    ''' LoadTheaterData reads the current one from objectdir.
    ''' </summary>
    Public prevClassTableEntries() As F4Structs.Falcon4EntityClassType = {}
    Public prevUnitDataEntries() As F4Structs.UnitClassDataType = {}
    Public prevVehicleDataEntries() As F4Structs.VehicleClassDataType = {}
    Public prevWeaponDataEntries() As F4Structs.WeaponClassDataType = {}
    Public prevSimWeaponDataEntries() As F4Structs.SimWeaponDataType = {}
    Public prevObjectDataEntries() As F4Structs.ObjClassDataType = {}

    ''' <summary>
    ''' The earlier mission being converted. SaveTE starts the converted file as a copy of it.
    ''' </summary>
    Public prevFileName As String = ""

    ''' <summary>
    ''' Set once an earlier mission is loaded: SaveTE then writes into a copy of prevFileName.
    ''' </summary>
    Public ConversionMode As Boolean = False

    ''' <summary>
    ''' Set by the mapping dialogs' Cancel: the running translation stops and changes nothing.
    ''' </summary>
    Public StopConvert As Boolean = False

    ''' <summary>
    ''' fclsSelObject's "Always ask", kept from one objective to the next. Cleared, the dialog
    ''' takes its own proposal without showing.
    ''' </summary>
    Private blnObjAlwaysAsk As Boolean = True

    ''' <summary>
    ''' Which of the five translations (aircraft, weapons, battalions, taskforces, objectives) are
    ''' done for the loaded earlier mission.
    ''' </summary>
    Private blnConvDone(4) As Boolean

    ''' <summary>
    ''' A stored "Always replace" answer for an aircraft, battalion or taskforce: the earlier
    ''' database's name and the current database's name.
    ''' </summary>
    Public Structure ConvAc
        Public PrevName As String
        Public NewName As String
    End Structure

    ''' <summary>
    ''' A stored "Always replace" answer for a weapon; NewName "No Weapon" empties the hardpoint.
    ''' </summary>
    Public Structure ConvWpn
        Public PrevName As String
        Public NewName As String
    End Structure

    ''' <summary>
    ''' A stored "Always replace" answer for an objective type: class table entries of the earlier
    ''' and the current database.
    ''' </summary>
    Public Structure ConvObj
        Public PrevCt As Integer
        Public NewCt As Integer
    End Structure

#End Region

#Region "Buttons"

    Private Sub btnBrowsePrev_Click(sender As Object, e As EventArgs) Handles btnBrowsePrev.Click
        PrevSelFalconLoc()
    End Sub

    ''' <summary>
    ''' Loads a mission of the earlier install and runs the five translations; when all are done
    ''' the converted mission is shown and Save As opens in the current install's campaign folder.
    ''' </summary>
    Private Sub btnPrevLoadMission_Click(sender As Object, e As EventArgs) Handles btnPrevLoadMission.Click
        If prevClassTableEntries.Length = 0 Then
            MessageBox.Show("Select the earlier Falcon version first.", "Convert Mission", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim dlgOpen As New OpenFileDialog
        With dlgOpen
            .Title = "Open mission of the earlier version"
            .InitialDirectory = prevCampaigndir
            .Filter = "all|*.cam;*.tac;*.trn|(*.cam)|*.cam|(*.tac)|*.tac|(*.trn)|*.trn"
        End With
        If dlgOpen.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If Not PrevLoadMission(dlgOpen.FileName) Then Exit Sub
        If TransAc() AndAlso TransWpn() AndAlso TransBat() AndAlso TransTF() AndAlso TransObj() Then ConvertDone()
    End Sub

    Private Sub btnTransAc_Click(sender As Object, e As EventArgs) Handles btnTransAc.Click
        If prevMissionLoaded AndAlso TransAc() Then ConvertDone()
    End Sub

    Private Sub btnTransWpn_Click(sender As Object, e As EventArgs) Handles btnTransWpn.Click
        If prevMissionLoaded AndAlso TransWpn() Then ConvertDone()
    End Sub

    Private Sub btnTransBat_Click(sender As Object, e As EventArgs) Handles btnTransBat.Click
        If prevMissionLoaded AndAlso TransBat() Then ConvertDone()
    End Sub

    Private Sub btnTransTF_Click(sender As Object, e As EventArgs) Handles btnTransTF.Click
        If prevMissionLoaded AndAlso TransTF() Then ConvertDone()
    End Sub

    Private Sub btnTransObj_Click(sender As Object, e As EventArgs) Handles btnTransObj.Click
        If prevMissionLoaded AndAlso TransObj() Then ConvertDone()
    End Sub

    Private Sub btnResetAcConv_Click(sender As Object, e As EventArgs) Handles btnResetAcConv.Click
        ResetConv("Aircraft")
    End Sub

    Private Sub btnResetWpnConv_Click(sender As Object, e As EventArgs) Handles btnResetWpnConv.Click
        ResetConv("Weapons")
    End Sub

    Private Sub btnResetBatConv_Click(sender As Object, e As EventArgs) Handles btnResetBatConv.Click
        ResetConv("Battalions")
    End Sub

    Private Sub btnResetTfConv_Click(sender As Object, e As EventArgs) Handles btnResetTfConv.Click
        ResetConv("Taskforces")
    End Sub

    Private Sub btnResetObjConv_Click(sender As Object, e As EventArgs) Handles btnResetObjConv.Click
        ResetConv("Objectives")
    End Sub

    Private Sub btnResetAllConv_Click(sender As Object, e As EventArgs) Handles btnResetAllConv.Click
        For Each strList As String In {"Aircraft", "Weapons", "Battalions", "Taskforces", "Objectives"}
            ResetConv(strList)
        Next
    End Sub

#End Region

#Region "Earlier install"

    ''' <summary>
    ''' Fills the "current version" column of the Convert Mission tab.
    ''' </summary>
    Private Sub PrevSetNewLabels()
        lblNewFalconLoc.Text = strFalconDir
        lblNewCurTheater.Text = CurTheater
        lblNewDatabase.Text = objectdir
    End Sub

    ''' <summary>
    ''' Reads the earlier install's class table and the data files the translations use from
    ''' prevObjectdir. A file that cannot be read leaves its table empty and is reported.
    ''' </summary>
    Private Sub PrevLoadDatabase()
        Dim Errors As New List(Of String)
        prevClassTableEntries = PrevTable(Errors, "Falcon4.ct", AddressOf F4Database.ReadClassTable)
        prevUnitDataEntries = PrevTable(Errors, "Falcon4.ucd", AddressOf F4Database.ReadUnitData)
        prevVehicleDataEntries = PrevTable(Errors, "Falcon4.vcd", AddressOf F4Database.ReadVehicleData)
        prevWeaponDataEntries = PrevTable(Errors, "Falcon4.wcd", AddressOf F4Database.ReadWeaponData)
        prevSimWeaponDataEntries = PrevTable(Errors, "Falcon4.swd", AddressOf F4Database.ReadSimWeaponData)
        prevObjectDataEntries = PrevTable(Errors, "Falcon4.ocd", AddressOf F4Database.ReadObjectData)
        lblPrevDatabase.Text = prevObjectdir
        lblResetSavedTheater.Text = "Theater: " & prevTheater
        If Errors.Count > 0 Then
            MessageBox.Show("The earlier database could not be read completely:" & vbNewLine & String.Join(vbNewLine, Errors),
                            "Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' One table of the earlier database, read by LoadTheaterData's own table loader.
    ''' </summary>
    Private Function PrevTable(Of T)(ByVal Errors As List(Of String), ByVal strFile As String, ByVal reader As Func(Of String, T())) As T()
        Dim e As New DoWorkEventArgs(prevObjectdir)
        Dim Table As T() = LoadTable(e, strFile, reader)
        If e.Result IsNot Nothing Then Errors.Add(CStr(e.Result))
        Return Table
    End Function

    ''' <summary>
    ''' Exchanges the current database tables with the earlier install's, so that the current
    ''' readers and grids work on the earlier mission; a second call exchanges them back.
    ''' </summary>
    Private Sub SwapPrevDatabase()
        Swap(classTableEntries, prevClassTableEntries)
        Swap(UnitDataEntries, prevUnitDataEntries)
        Swap(VehicleDataEntries, prevVehicleDataEntries)
        Swap(WeaponDataEntries, prevWeaponDataEntries)
        Swap(SimWeaponDataEntries, prevSimWeaponDataEntries)
        Swap(ObjectDataEntries, prevObjectDataEntries)
    End Sub

    Private Shared Sub Swap(Of T)(ByRef a As T, ByRef b As T)
        Dim c As T = a
        a = b
        b = c
    End Sub

    ''' <summary>
    ''' Opens the earlier mission with OpenMission while the earlier database stands in for the
    ''' current one, and keeps a second, untranslated copy of its objectives and units in
    ''' prevObjectiveTable and prevUnitTable (the translations read the earlier types from them).
    ''' The converted file is to be saved in the current install's campaign folder; SaveTE takes
    ''' the sections it does not rewrite from the earlier file (OrigFileName).
    ''' </summary>
    Public Function PrevLoadMission(ByVal strFile As String) As Boolean
        SwapPrevDatabase()
        Try
            OpenMission(strFile)
            If OrigFileName <> strFile Then Return False
            Dim Mission As MissionArchive = ReadMissionArchive(File.ReadAllBytes(strFile))
            prevObjectiveTable = Mission.Objectives
            prevUnitTable = Mission.Units.ToArray()
            prevCampaignTable = Mission.Campaign
            prevTeamBasicInfoTable = Mission.TeamBasicInfo
            PrevTeamTable = Mission.Teams
        Finally
            SwapPrevDatabase()
        End Try

        prevFileName = strFile
        prevMissionPath = strFile
        prevMissionLoaded = True
        ConversionMode = True
        SaveFile = campaigndir & Path.GetFileName(strFile)
        lblPrevFileName.Text = strFile
        lblPrevFileVersion.Text = CStr(intFileVer)
        blnConvDone = New Boolean(4) {}
        dgvTranslate.Rows.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Once all five translations are done, shows the converted mission and asks where to save it.
    ''' </summary>
    Private Sub ConvertDone()
        If blnConvDone.Contains(False) Then Exit Sub
        ReadObjectives()
        FillUnits()
        FillTeams()
        FillPilots()
        SaveAs()
    End Sub

#End Region

#Region "Stored answers"

    ''' <summary>
    ''' File of a stored list: ProgramPath\Conv\(earlier theater)\(list).txt, one
    ''' "earlier(TAB)current" pair a line.
    ''' </summary>
    Private Function ConvFile(ByVal strList As String) As String
        Return ConvPath & prevTheater & "\" & strList & ".txt"
    End Function

    Private Function ReadConvPairs(ByVal strList As String) As String()()
        If Not File.Exists(ConvFile(strList)) Then Return New String()() {}
        Return File.ReadAllLines(ConvFile(strList)).Select(Function(s) s.Split(ControlChars.Tab)).Where(Function(p) p.Length = 2).ToArray()
    End Function

    Private Sub WriteConvPairs(ByVal strList As String, ByVal Lines As IEnumerable(Of String))
        Directory.CreateDirectory(Path.GetDirectoryName(ConvFile(strList)))
        File.WriteAllLines(ConvFile(strList), Lines)
    End Sub

    Private Function ReadConvAc(ByVal strList As String) As ConvAc()
        Return ReadConvPairs(strList).Select(Function(p) New ConvAc With {.PrevName = p(0), .NewName = p(1)}).ToArray()
    End Function

    Public Sub LoadConvAc()
        arrAcConv = ReadConvAc("Aircraft")
    End Sub

    Public Sub LoadConvBat()
        arrBatConv = ReadConvAc("Battalions")
    End Sub

    Public Sub LoadConvTF()
        arrTfConv = ReadConvAc("Taskforces")
    End Sub

    Public Sub LoadConvWpn()
        arrWpnConv = ReadConvPairs("Weapons").Select(Function(p) New ConvWpn With {.PrevName = p(0), .NewName = p(1)}).ToArray()
    End Sub

    Public Sub LoadConvObj()
        arrObjConv = ReadConvPairs("Objectives").Where(Function(p) IsNumeric(p(0)) And IsNumeric(p(1))) _
                     .Select(Function(p) New ConvObj With {.PrevCt = CInt(p(0)), .NewCt = CInt(p(1))}).ToArray()
    End Sub

    ''' <summary>
    ''' Adds an "Always" answer to a name list and writes the list.
    ''' </summary>
    Private Sub StoreConv(ByRef arr As ConvAc(), ByVal strList As String, ByVal strPrev As String, ByVal strNew As String)
        arr = arr.Concat({New ConvAc With {.PrevName = strPrev, .NewName = strNew}}).ToArray()
        WriteConvPairs(strList, arr.Select(Function(c) c.PrevName & ControlChars.Tab & c.NewName))
    End Sub

    ''' <summary>
    ''' The stored current name for an earlier name, "" when none is stored.
    ''' </summary>
    Private Shared Function FindConv(ByVal arr As ConvAc(), ByVal strPrev As String) As String
        For Each c As ConvAc In arr
            If c.PrevName = strPrev Then Return c.NewName
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Deletes a stored list and empties it in memory.
    ''' </summary>
    Private Sub ResetConv(ByVal strList As String)
        If File.Exists(ConvFile(strList)) Then File.Delete(ConvFile(strList))
        Select Case strList
            Case "Aircraft" : arrAcConv = {}
            Case "Weapons" : arrWpnConv = {}
            Case "Battalions" : arrBatConv = {}
            Case "Taskforces" : arrTfConv = {}
            Case "Objectives" : arrObjConv = {}
        End Select
    End Sub

#End Region

#Region "Translations"

    ''' <summary>
    ''' Shows what a translation mapped in the Translate grid, one row per pair.
    ''' </summary>
    Private Sub ShowTranslation(ByVal strWhat As String, ByVal Pairs As Dictionary(Of String, String))
        grpTranslate.Text = "Translate " & strWhat
        dgvTranslate.Rows.Clear()
        For Each kv In Pairs
            dgvTranslate.Rows.Add(kv.Key, kv.Value)
        Next
    End Sub

    ''' <summary>
    ''' Name of the first vehicle of the earlier database's unit class ct.
    ''' </summary>
    Private Function PrevUnitVehName(ByVal ct As Integer) As String
        Dim vct As Integer = prevUnitDataEntries(prevClassTableEntries(ct).dataType).VehicleType(0)
        Return CampLib.FixName(New String(prevVehicleDataEntries(prevClassTableEntries(vct).dataType).Name))
    End Function

    ''' <summary>
    ''' Name of the earlier database's unit class ct.
    ''' </summary>
    Private Function PrevUnitName(ByVal ct As Integer) As String
        Return CampLib.FixName(New String(prevUnitDataEntries(prevClassTableEntries(ct).dataType).Name))
    End Function

    ''' <summary>
    ''' Name of an earlier database weapon; an id out of range comes back as its number in text.
    ''' </summary>
    Public Function PrevGetWpnName(ByVal Id As Integer) As String
        If Id >= 0 And Id < prevWeaponDataEntries.Length Then Return CampLib.FixName(New String(prevWeaponDataEntries(Id).Name))
        Return CStr(Id)
    End Function

    ''' <summary>
    ''' Class table entry of the first current air unit of type intType (1 flight, 3 squadron)
    ''' flying the aircraft strVeh; -1 when there is none.
    ''' </summary>
    Private Function AirUnitCt(ByVal strVeh As String, ByVal intType As Integer) As Integer
        For Each u As F4Structs.UnitClassDataType In UnitDataEntries
            Dim c As F4Structs.VuEntityType = classTableEntries(u.Index).vuClassData
            If c.classInfo_(VU_DOMAIN) = 2 AndAlso c.classInfo_(VU_TYPE) = intType AndAlso
               CampLib.FixName(New String(VehicleDataEntries(classTableEntries(u.VehicleType(0)).dataType).Name)) = strVeh Then
                Return u.Index
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Class table entry of the first current unit named strName of domain intDomain (and of
    ''' type intType, 0 for any); -1 when there is none.
    ''' </summary>
    Private Function UnitCtByName(ByVal strName As String, ByVal intDomain As Integer, ByVal intType As Integer) As Integer
        For Each u As F4Structs.UnitClassDataType In UnitDataEntries
            Dim c As F4Structs.VuEntityType = classTableEntries(u.Index).vuClassData
            If c.classInfo_(VU_DOMAIN) = intDomain AndAlso c.classInfo_(VU_CLASS) = 6 AndAlso (intType = 0 Or c.classInfo_(VU_TYPE) = intType) AndAlso
               CampLib.FixName(New String(u.Name)) = strName Then
                Return u.Index
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Current vehicle data index of the first vehicle of unit class ct; -1 when out of range.
    ''' </summary>
    Private Function UnitVehNr(ByVal ct As Integer) As Integer
        If ct < 0 Or ct >= classTableEntries.Length Then Return -1
        Dim u As Integer = classTableEntries(ct).dataType
        If u < 0 Or u >= UnitDataEntries.Length Then Return -1
        Return classTableEntries(UnitDataEntries(u).VehicleType(0)).dataType
    End Function

    ''' <summary>
    ''' How many of weapon WpnId the weapon list idWpn (a hardpoint's list in WeaponListDataTable)
    ''' takes; 0 when the weapon is not in it.
    ''' </summary>
    Public Function WpnCountOnHpt(ByVal idWpn As Integer, ByVal WpnId As Integer) As Integer
        If idWpn < 0 Or idWpn >= WeaponListDataTable.Length Then Return 0
        With WeaponListDataTable(idWpn)
            For i As Integer = 0 To .WeaponID.Length - 1
                If .WeaponID(i) = WpnId Then Return .Quantity(i)
            Next
        End With
        Return 0
    End Function

    ''' <summary>
    ''' Whether hardpoint Hpt of vehicle AcNr takes weapon WpnId: a count of 255 means the
    ''' hardpoint holds a weapon list, else a single weapon.
    ''' </summary>
    Private Function WpnFitsHpt(ByVal AcNr As Integer, ByVal Hpt As Integer, ByVal WpnId As Integer) As Boolean
        With VehicleDataEntries(AcNr)
            If .Weapons(Hpt) = 255 Then Return WpnCountOnHpt(.Weapon(Hpt), WpnId) > 0
            Return .Weapon(Hpt) = WpnId
        End With
    End Function

    ''' <summary>
    ''' Gives every squadron and flight the current unit type for its aircraft: the stored answer
    ''' for the earlier aircraft name, else the aircraft of the same name, else the user's choice
    ''' in fclsSelectAc; a package (no aircraft) takes the current package of the same name.
    ''' Cancelling returns False and changes nothing.
    ''' </summary>
    Public Function TransAc() As Boolean
        StopConvert = False
        Dim NewType(UnitTable.Length - 1) As Integer
        Dim Pairs As New Dictionary(Of String, String)
        For i As Integer = 0 To UnitTable.Length - 1
            NewType(i) = -1
            Dim ct As Integer = prevUnitTable(i).entityType - ENTITY_TYPE_OFFSET
            Dim intType As Integer = prevClassTableEntries(ct).vuClassData.classInfo_(VU_TYPE)
            If prevClassTableEntries(ct).vuClassData.classInfo_(VU_DOMAIN) <> 2 Then Continue For
            If intType = 2 Then NewType(i) = UnitCtByName(PrevUnitName(ct), 2, 2) : Continue For
            Dim strPrev As String = PrevUnitVehName(ct)
            Dim strNew As String = FindConv(arrAcConv, strPrev)
            If strNew = "" Then strNew = strPrev
            NewType(i) = AirUnitCt(strNew, intType)
            If NewType(i) = -1 Then
                Dim dlg As New fclsSelectAc
                dlg.PrevName = strPrev
                dlg.Proposed = strNew
                dlg.SqInfo = prevUnitTable(i).name_id & CampLib.GetNumExt(prevUnitTable(i).name_id)
                If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Or StopConvert Then Return False
                strNew = dlg.NewName
                If dlg.Always Then StoreConv(arrAcConv, "Aircraft", strPrev, strNew)
                NewType(i) = AirUnitCt(strNew, intType)
                If NewType(i) = -1 Then
                    MessageBox.Show("The current database has no " & If(intType = 3, "squadron", "flight") & " flying " & strNew & ".",
                                    "Convert Mission", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            End If
            Pairs(strPrev) = strNew
        Next
        For i As Integer = 0 To UnitTable.Length - 1
            If NewType(i) <> -1 Then UnitTable(i).entityType = CUShort(NewType(i) + ENTITY_TYPE_OFFSET)
        Next
        ShowTranslation("Aircraft", Pairs)
        blnConvDone(0) = True
        Return True
    End Function

    ''' <summary>
    ''' The current weapon for earlier weapon PrevId on hardpoint Hpt of vehicle AcNr: the stored
    ''' answer, else the weapon of the same name when the hardpoint takes it, else the user's
    ''' choice in fclsSelectWpn. 0 is no weapon; -2 means the user cancelled.
    ''' </summary>
    Private Function TransWpnId(ByVal PrevId As Integer, ByVal intCount As Integer, ByVal AcNr As Integer, ByVal Hpt As Integer,
                                ByVal Fl As Flight, ByVal Pairs As Dictionary(Of String, String)) As Integer
        Dim strPrev As String = PrevGetWpnName(PrevId)
        Dim strNew As String = ""
        For Each c As ConvWpn In arrWpnConv
            If c.PrevName = strPrev Then strNew = c.NewName
        Next
        Dim NewId As Integer
        If strNew <> "" Then
            NewId = GetWpnIdByName(strNew)
        Else
            NewId = GetWpnIdByName(strPrev)
            Dim intReason As Integer = If(NewId = -1, 0, 1)
            If AcNr >= 0 AndAlso (NewId = -1 OrElse Not WpnFitsHpt(AcNr, Hpt, NewId)) Then
                Dim dlg As New fclsSelectWpn
                dlg.intReason = intReason
                dlg.WpnId = PrevId
                dlg.WpnCount = intCount
                dlg.AcNr = AcNr
                dlg.Hpt = Hpt
                dlg.AcName = CampLib.FixName(New String(VehicleDataEntries(AcNr).Name))
                dlg.AcMission = CStr(Fl.mission)
                dlg.PrevWpnName = strPrev
                dlg.Proposed = strPrev
                If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Or StopConvert Then Return -2
                NewId = dlg.WpnId
                If dlg.Always Then
                    arrWpnConv = arrWpnConv.Concat({New ConvWpn With {.PrevName = strPrev, .NewName = If(NewId < 0, "No Weapon", GetWpnName(NewId))}}).ToArray()
                    WriteConvPairs("Weapons", arrWpnConv.Select(Function(c) c.PrevName & ControlChars.Tab & c.NewName))
                End If
            End If
        End If
        Pairs(strPrev) = If(NewId <= 0, "No Weapon", GetWpnName(NewId))
        Return Math.Max(NewId, 0)
    End Function

    ''' <summary>
    ''' Translates the flights' loadouts (asking where a weapon is missing or does not fit the
    ''' translated aircraft's hardpoint) and the squadrons' stores (by the answer given for a
    ''' loadout, the stored answer or the name; stores of weapons the current database lacks are
    ''' dropped). Cancelling returns False and changes nothing.
    ''' </summary>
    Public Function TransWpn() As Boolean
        StopConvert = False
        Dim NewLoad As F4Structs.LoadoutStruct()() = New F4Structs.LoadoutStruct(UnitTable.Length - 1)() {}
        Dim NewStores As Byte()() = New Byte(UnitTable.Length - 1)() {}
        Dim Pairs As New Dictionary(Of String, String)
        For i As Integer = 0 To UnitTable.Length - 1
            If TypeOf prevUnitTable(i) Is Flight Then
                Dim Fl As Flight = CType(prevUnitTable(i), Flight)
                Dim AcNr As Integer = UnitVehNr(UnitTable(i).entityType - ENTITY_TYPE_OFFSET)
                NewLoad(i) = New F4Structs.LoadoutStruct(Fl.loadout.Length - 1) {}
                For l As Integer = 0 To Fl.loadout.Length - 1
                    NewLoad(i)(l).WeaponID = CType(Fl.loadout(l).WeaponID.Clone(), UShort())
                    NewLoad(i)(l).WeaponCount = CType(Fl.loadout(l).WeaponCount.Clone(), Byte())
                    For h As Integer = 0 To Fl.loadout(l).WeaponID.Length - 1
                        If Fl.loadout(l).WeaponID(h) = 0 Then Continue For
                        Dim NewId As Integer = TransWpnId(Fl.loadout(l).WeaponID(h), Fl.loadout(l).WeaponCount(h), AcNr, h, Fl, Pairs)
                        If NewId = -2 Then Return False
                        NewLoad(i)(l).WeaponID(h) = CUShort(NewId)
                        If NewId = 0 Then NewLoad(i)(l).WeaponCount(h) = 0
                    Next
                Next
            End If
        Next
        ' The squadrons after the flights: their stores take the answers given for the loadouts.
        For i As Integer = 0 To UnitTable.Length - 1
            If TypeOf prevUnitTable(i) Is Squadron Then
                Dim Stores As Byte() = CType(prevUnitTable(i), Squadron).stores
                NewStores(i) = New Byte(Stores.Length - 1) {}
                For w As Integer = 0 To Stores.Length - 1
                    If Stores(w) = 0 Then Continue For
                    Dim strPrev As String = PrevGetWpnName(w)
                    Dim strNew As String = If(Pairs.ContainsKey(strPrev), Pairs(strPrev), strPrev)
                    For Each c As ConvWpn In arrWpnConv
                        If c.PrevName = strPrev Then strNew = c.NewName
                    Next
                    Dim NewId As Integer = GetWpnIdByName(strNew)
                    If NewId >= 0 And NewId < NewStores(i).Length Then NewStores(i)(NewId) = CByte(Math.Min(255, NewStores(i)(NewId) + CInt(Stores(w))))
                Next
            End If
        Next
        For i As Integer = 0 To UnitTable.Length - 1
            If NewLoad(i) IsNot Nothing Then CType(UnitTable(i), Flight).loadout = NewLoad(i)
            If NewStores(i) IsNot Nothing Then CType(UnitTable(i), Squadron).stores = NewStores(i)
        Next
        ShowTranslation("Weapons", Pairs)
        blnConvDone(1) = True
        Return True
    End Function

    ''' <summary>
    ''' Gives every battalion the current unit type: the stored answer for the earlier unit name,
    ''' else the battalion of the same name, else the user's choice in fclsSelectBat. Cancelling
    ''' returns False and changes nothing.
    ''' </summary>
    Public Function TransBat() As Boolean
        StopConvert = False
        Dim NewType(UnitTable.Length - 1) As Integer
        Dim Pairs As New Dictionary(Of String, String)
        For i As Integer = 0 To UnitTable.Length - 1
            NewType(i) = -1
            If Not TypeOf prevUnitTable(i) Is Battalion Then Continue For
            Dim strPrev As String = PrevUnitName(prevUnitTable(i).entityType - ENTITY_TYPE_OFFSET)
            Dim strNew As String = FindConv(arrBatConv, strPrev)
            If strNew = "" Then strNew = strPrev
            NewType(i) = UnitCtByName(strNew, 3, 1)
            If NewType(i) = -1 Then
                Dim dlg As New fclsSelectBat
                dlg.PrevBatName = strPrev
                dlg.PrevName = strPrev
                dlg.PrevBatNr = Array.IndexOf(BattalionTable, UnitTable(i))
                dlg.Proposed = ""
                If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Or StopConvert Then Return False
                NewType(i) = UnitDataEntries(dlg.UnitNr).Index
                strNew = CampLib.FixName(New String(UnitDataEntries(dlg.UnitNr).Name))
                If dlg.Always Then StoreConv(arrBatConv, "Battalions", strPrev, strNew)
            End If
            Pairs(strPrev) = strNew
        Next
        For i As Integer = 0 To UnitTable.Length - 1
            If NewType(i) <> -1 Then UnitTable(i).entityType = CUShort(NewType(i) + ENTITY_TYPE_OFFSET)
        Next
        ShowTranslation("Battalions", Pairs)
        blnConvDone(2) = True
        Return True
    End Function

    ''' <summary>
    ''' Gives every taskforce the current naval unit type of the stored answer or of the same
    ''' name. There is no dialog for taskforces: one without a match is reported and stops the
    ''' translation, changing nothing; the list is read again, so an answer the user adds there counts.
    ''' </summary>
    Public Function TransTF() As Boolean
        LoadConvTF()
        Dim NewType(UnitTable.Length - 1) As Integer
        Dim Pairs As New Dictionary(Of String, String)
        For i As Integer = 0 To UnitTable.Length - 1
            NewType(i) = -1
            If Not TypeOf prevUnitTable(i) Is TaskForce Then Continue For
            Dim strPrev As String = PrevUnitName(prevUnitTable(i).entityType - ENTITY_TYPE_OFFSET)
            Dim strNew As String = FindConv(arrTfConv, strPrev)
            If strNew = "" Then strNew = strPrev
            NewType(i) = UnitCtByName(strNew, 4, 0)
            If NewType(i) = -1 Then
                MessageBox.Show("The current database has no taskforce " & strNew & "." & vbNewLine &
                                "Add it to " & ConvFile("Taskforces") & " as: " & strPrev & " (TAB) current name",
                                "Convert Mission", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            Pairs(strPrev) = strNew
        Next
        For i As Integer = 0 To UnitTable.Length - 1
            If NewType(i) <> -1 Then UnitTable(i).entityType = CUShort(NewType(i) + ENTITY_TYPE_OFFSET)
        Next
        ShowTranslation("Taskforces", Pairs)
        blnConvDone(3) = True
        Return True
    End Function

    ''' <summary>
    ''' Gives every objective the current class table entry for its type: the stored answer, else
    ''' the object of the same name and type, else the user's choice in fclsSelObject. Then a
    ''' squadron whose airbase is not an objective of the mission gets the one the user picks in
    ''' fclsSelectObj. Cancelling returns False and changes nothing.
    ''' </summary>
    Public Function TransObj() As Boolean
        StopConvert = False
        Dim NewType(ObjectiveTable.Length - 1) As Integer
        Dim Pairs As New Dictionary(Of String, String)
        For i As Integer = 0 To ObjectiveTable.Length - 1
            Dim ct As Integer = prevObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
            Dim strPrev As String = CampLib.FixName(New String(prevObjectDataEntries(prevClassTableEntries(ct).dataType).Name))
            NewType(i) = -1
            For Each c As ConvObj In arrObjConv
                If c.PrevCt = ct Then NewType(i) = c.NewCt
            Next
            If NewType(i) = -1 Then
                For Each o As F4Structs.ObjClassDataType In ObjectDataEntries
                    If CampLib.FixName(New String(o.Name)) = strPrev AndAlso
                       classTableEntries(o.Index).vuClassData.classInfo_(VU_TYPE) = prevClassTableEntries(ct).vuClassData.classInfo_(VU_TYPE) Then
                        NewType(i) = o.Index
                        Exit For
                    End If
                Next
            End If
            If NewType(i) = -1 Then
                Dim dlg As New fclsSelObject
                dlg.Ct = ct
                dlg.PrevName = strPrev
                dlg.Proposed = strPrev
                dlg.AlwaysAsk = blnObjAlwaysAsk
                If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Or StopConvert Then Return False
                blnObjAlwaysAsk = dlg.AlwaysAsk
                NewType(i) = dlg.Ct
                If dlg.Always Then
                    arrObjConv = arrObjConv.Concat({New ConvObj With {.PrevCt = ct, .NewCt = dlg.Ct}}).ToArray()
                    WriteConvPairs("Objectives", arrObjConv.Select(Function(c) c.PrevCt & ControlChars.Tab & c.NewCt))
                End If
            End If
            Pairs(strPrev & " (CT " & ct & ")") = CampLib.FixName(New String(ObjectDataEntries(classTableEntries(NewType(i)).dataType).Name)) & " (CT " & NewType(i) & ")"
        Next

        Dim NewBase As New Dictionary(Of Squadron, F4Structs.VU_ID)
        Dim Always As New Dictionary(Of UInteger, F4Structs.VU_ID)
        For Each Sq As Squadron In SquadronTable
            If GetObjNr(Sq.airbase_id) <> -1 Then Continue For
            If Always.ContainsKey(Sq.airbase_id.num_) Then
                NewBase(Sq) = Always(Sq.airbase_id.num_)
                Continue For
            End If
            Dim dlg As New fclsSelectObj
            dlg.What = "Airbase " & Sq.airbase_id.num_ & " of squadron " & Sq.name_id & CampLib.GetNumExt(Sq.name_id)
            dlg.PrevNr = -1
            dlg.PrevId = Sq.airbase_id
            dlg.PrevName = "Airbase " & Sq.airbase_id.num_
            dlg.PrevX = Sq.x
            dlg.PrevY = Sq.y
            dlg.NewType = NewType
            If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Or StopConvert Then Return False
            NewBase(Sq) = dlg.NewId
            If dlg.Always Then Always(Sq.airbase_id.num_) = dlg.NewId
        Next

        For i As Integer = 0 To ObjectiveTable.Length - 1
            ObjectiveTable(i).entityType = CUShort(NewType(i) + ENTITY_TYPE_OFFSET)
        Next
        For Each kv In NewBase
            kv.Key.airbase_id = kv.Value
        Next
        ShowTranslation("Objectives", Pairs)
        blnConvDone(4) = True
        Return True
    End Function

#End Region

End Class
End Namespace
