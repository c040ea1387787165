Imports System.IO
Imports System.ComponentModel

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Database tables"

    Public WeaponDataEntries() As BMSUtils.F4Structs.WeaponClassDataType
    Public WeaponListDataTable() As BMSUtils.F4Structs.WeaponListDataType
    Public SimWeaponDataEntries() As BMSUtils.F4Structs.SimWeaponDataType
    Public FeatureDataEntries() As BMSUtils.F4Structs.FeatureClassDataType
    Public FeatureEntryDataTable() As BMSUtils.F4Structs.FeatureEntry
    Public PtHeaderDataEntries() As BMSUtils.F4Structs.PtHeaderDataType
    Public PtDataEntries() As BMSUtils.F4Structs.PtDataType
    Public PtDataEntriesExtended() As BMSUtils.F4Structs.PtDataTypeExtended
    ''' <summary>Model header of the theater (KoreaObj.hdr in objectdir, else in DefObjDir).</summary>
    Public HDRTable As BMSUtils.F4Structs.HDR

    ''' <summary>Files the last LoadTheaterData could not read, with the reason.</summary>
    Private m_LoadErrors As New List(Of String)

#End Region

#Region "Load"

    ''' <summary>
    ''' Loads the theater's database from objectdir: the class table Falcon4.ct and the data files
    ''' beside it, each read by its own worker, then the model header and the unit icons. Files
    ''' that cannot be read leave their table empty and are listed in one message.
    ''' </summary>
    Public Sub LoadTheaterData()
        m_LoadErrors.Clear()
        blnLoaded = False
        lblDatabase.Text = objectdir
        Dim workers() As BackgroundWorker = {bgwLoadCT, bgwLoadUCD, bgwLoadVCD, bgwLoadWCD, bgwLoadWLD, bgwLoadSWD,
                                             bgwLoadOCD, bgwLoadFCD, bgwLoadFED, bgwLoadPHD, bgwLoadPDX, bgwLoadSSD}
        For Each w As BackgroundWorker In workers
            If Not w.IsBusy Then w.RunWorkerAsync(objectdir)
        Next
        Do While workers.Any(Function(w) w.IsBusy)
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop

        Dim strHdr As String = objectdir & "KoreaObj.hdr"
        If Not File.Exists(strHdr) Then strHdr = DefObjDir & "KoreaObj.hdr"
        Try
            HDRTable = BMSUtils.F4Database.ReadHDR(strHdr)
        Catch ex As Exception
            HDRTable = New BMSUtils.F4Structs.HDR
            m_LoadErrors.Add(strHdr & ": " & ex.Message)
        End Try

        ' The icon loaders append to their arrays, so a reload starts them empty.
        IconsBrown = Nothing : IconsGray = Nothing : IconsGreen = Nothing : IconsOrange = Nothing : IconsRed = Nothing
        IconsWhite = Nothing : IconsYellow = Nothing : IconsLiteBlue = Nothing : IconsLiteBrown = Nothing : IconsLiteGray = Nothing
        IconsLiteGreen = Nothing : IconsLiteOrange = Nothing : IconsLiteRed = Nothing : IconsLiteWhite = Nothing : IconsLiteYellow = Nothing
        blnLoaded = True
        LoadIconBrown() : LoadIconGray() : LoadIconGreen() : LoadIconOrange() : LoadIconRed() : LoadIconWhite() : LoadIconYellow()
        LoadIconLiteBlue() : LoadIconLiteBrown() : LoadIconLiteGray() : LoadIconLiteGreen() : LoadIconLiteOrange()
        LoadIconLiteRed() : LoadIconLiteWhite() : LoadIconLiteYellow()
        LoadPatches()

        If m_LoadErrors.Count > 0 Then
            MessageBox.Show("The database could not be read completely:" & vbNewLine & String.Join(vbNewLine, m_LoadErrors),
                            "Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Reads one data file of the folder given to the worker; a failure empties the table (the
    ''' completed handler reports it).
    ''' </summary>
    Private Shared Function LoadTable(Of T)(ByVal e As DoWorkEventArgs, ByVal strFile As String, ByVal reader As Func(Of String, T())) As T()
        Dim strPath As String = CStr(e.Argument) & strFile
        Try
            Return reader(strPath)
        Catch ex As Exception
            e.Result = If(e.Result Is Nothing, "", e.Result & vbNewLine) & strPath & ": " & ex.Message
            Return New T() {}
        End Try
    End Function

    Private Sub bgwLoadCT_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadCT.DoWork
        classTableEntries = LoadTable(e, "Falcon4.ct", AddressOf BMSUtils.F4Database.ReadClassTable)
    End Sub

    Private Sub bgwLoadUCD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadUCD.DoWork
        UnitDataEntries = LoadTable(e, "Falcon4.ucd", AddressOf BMSUtils.F4Database.ReadUnitData)
    End Sub

    Private Sub bgwLoadVCD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadVCD.DoWork
        VehicleDataEntries = LoadTable(e, "Falcon4.vcd", AddressOf BMSUtils.F4Database.ReadVehicleData)
    End Sub

    Private Sub bgwLoadWCD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadWCD.DoWork
        WeaponDataEntries = LoadTable(e, "Falcon4.wcd", AddressOf BMSUtils.F4Database.ReadWeaponData)
    End Sub

    Private Sub bgwLoadWLD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadWLD.DoWork
        WeaponListDataTable = LoadTable(e, "Falcon4.wld", AddressOf BMSUtils.F4Database.ReadWeaponListData)
    End Sub

    Private Sub bgwLoadSWD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadSWD.DoWork
        SimWeaponDataEntries = LoadTable(e, "Falcon4.swd", AddressOf BMSUtils.F4Database.ReadSimWeaponData)
    End Sub

    Private Sub bgwLoadOCD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadOCD.DoWork
        ObjectDataEntries = LoadTable(e, "Falcon4.ocd", AddressOf BMSUtils.F4Database.ReadObjectData)
    End Sub

    Private Sub bgwLoadFCD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadFCD.DoWork
        FeatureDataEntries = LoadTable(e, "Falcon4.fcd", AddressOf BMSUtils.F4Database.ReadFeatureData)
    End Sub

    Private Sub bgwLoadFED_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadFED.DoWork
        FeatureEntryDataTable = LoadTable(e, "Falcon4.fed", AddressOf BMSUtils.F4Database.ReadFeatureEntries)
    End Sub

    Private Sub bgwLoadPHD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadPHD.DoWork
        PtHeaderDataEntries = LoadTable(e, "Falcon4.phd", AddressOf BMSUtils.F4Database.ReadPtHeaders)
    End Sub

    Private Sub bgwLoadPDX_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadPDX.DoWork
        ' The point data: the plain points (.pd) and the extended ones (.pdx).
        PtDataEntries = LoadTable(e, "Falcon4.pd", AddressOf BMSUtils.F4Database.ReadPtData)
        PtDataEntriesExtended = LoadTable(e, "Falcon4.pdx", AddressOf BMSUtils.F4Database.ReadPtDataExtended)
    End Sub

    Private Sub bgwLoadSSD_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwLoadSSD.DoWork
        SquadronStoresDataTable = LoadTable(e, "Falcon4.ssd", AddressOf BMSUtils.F4Database.ReadSquadronStores).
            Select(Function(abyt) New SquadronStoresData With {.Stores = abyt}).ToArray()
    End Sub

    Private Sub bgwLoad_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwLoadCT.RunWorkerCompleted,
        bgwLoadUCD.RunWorkerCompleted, bgwLoadVCD.RunWorkerCompleted, bgwLoadWCD.RunWorkerCompleted, bgwLoadWLD.RunWorkerCompleted,
        bgwLoadSWD.RunWorkerCompleted, bgwLoadOCD.RunWorkerCompleted, bgwLoadFCD.RunWorkerCompleted, bgwLoadFED.RunWorkerCompleted,
        bgwLoadPHD.RunWorkerCompleted, bgwLoadPDX.RunWorkerCompleted, bgwLoadSSD.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            m_LoadErrors.Add(e.Error.Message)
        ElseIf e.Result IsNot Nothing Then
            m_LoadErrors.Add(CStr(e.Result))
        End If
    End Sub

#End Region

#Region "Getters"

    ''' <summary>Name of the vehicle in roster slot intSlot of unit data entry UnitNr.</summary>
    Private Function UnitVehicleName(ByVal UnitNr As Integer, ByVal intSlot As Integer) As String
        Dim ct As Integer = UnitDataEntries(UnitNr).VehicleType(intSlot)
        Return L.FixName(New String(VehicleDataEntries(classTableEntries(ct).dataType).Name))
    End Function

    ''' <summary>Name of the first vehicle of unit data entry UnitNr.</summary>
    Public Function GetVehName(ByVal UnitNr As Integer) As String
        Return UnitVehicleName(UnitNr, 0)
    End Function

    ''' <summary>Name of the first vehicle of unit data entry UnitNr (a flight's aircraft).</summary>
    Public Function GetUnitVehName(ByVal UnitNr As Integer) As String
        Return UnitVehicleName(UnitNr, 0)
    End Function

    ''' <summary>
    ''' Number of vehicles of one kind in the first intMaxRoster roster slots of an air defence
    ''' unit: 0 SAM radars, 1 SAM launchers, 2 SAM support, 3 AAA radars, 4 AAA guns, 5 AAA
    ''' support. A radar slot counts as radar first; support is a slot that is neither radar nor
    ''' launcher (SAM) or gun (AAA).
    ''' </summary>
    Public Function GetUnitVehicleType(ByVal UnitNr As Integer, ByVal intType As Integer, ByVal intMaxRoster As Integer) As Integer
        Dim intCount As Integer = 0
        With UnitDataEntries(UnitNr)
            For slot As Integer = 0 To Math.Min(intMaxRoster, .NumElements.Length) - 1
                Dim VTE As Integer = .VehicleType(slot)
                Dim intFlags As Integer = .ElementFlags(slot)
                Dim intKind As Integer
                If VehIsRad(VTE, intFlags) Then
                    intKind = 0
                ElseIf If(intType >= 3, VehIsAAA(VTE, intFlags), VehIsLauncher(VTE, intFlags)) Then
                    intKind = 1
                Else
                    intKind = 2
                End If
                ' The count is the high byte of NumElements, as the roster reads it.
                If intKind = intType Mod 3 Then intCount += CInt(.NumElements(slot) / 256)
            Next
        End With
        Return intCount
    End Function

    ''' <summary>An id out of range comes back as its number in text.</summary>
    Public Function GetWpnName(ByVal Id As Integer) As String
        If Id >= 0 And Id < WeaponDataEntries.Length Then
            Return L.FixName(New String(WeaponDataEntries(Id).Name))
        End If
        Return CStr(Id)
    End Function

    ''' <summary>Index of the first weapon with this name; -1 when none has it.</summary>
    Public Function GetWpnIdByName(ByVal wName As String) As Integer
        For i As Integer = 0 To WeaponDataEntries.Length - 1
            If wName = L.FixName(New String(WeaponDataEntries(i).Name)) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Index of the first vehicle with this name; no match returns 0.</summary>
    Public Function GetVCDIDfromName(ByVal vName As String) As Integer
        For i As Integer = 0 To VehicleDataEntries.Length - 1
            If vName = L.FixName(New String(VehicleDataEntries(i).Name)) Then Return i
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Index in UnitTable of the unit with this id (matched by num_, as the other look-ups by id);
    ''' -1 when the mission has none.
    ''' </summary>
    Public Function GetUnitNrinUnitTable(ByVal id As BMSUtils.F4Structs.VU_ID) As Integer
        Return IndexOfId(UnitTable, id)
    End Function

    ''' <summary>Description of the unit of class table entry ct.</summary>
    Public Function GetUnitDescription(ByVal ct As Integer) As String
        Return UnitDataEntries(classTableEntries(ct).dataType).Description
    End Function

    ''' <summary>Description of the vehicle of class table entry ct (its vehicle record's NCTR name).</summary>
    Public Function GetVehDescription(ByVal ct As Integer) As String
        Return L.FixName(New String(VehicleDataEntries(classTableEntries(ct).dataType).NCTR))
    End Function

    ''' <summary>Description of the weapon of class table entry ct (its sim weapon mnemonic).</summary>
    Public Function GetWpnDescription(ByVal ct As Integer) As String
        Dim w As BMSUtils.F4Structs.WeaponClassDataType = WeaponDataEntries(classTableEntries(ct).dataType)
        If w.SimweapIndex < 0 Or w.SimweapIndex >= SimWeaponDataEntries.Length Then Return ""
        Return L.FixName(New String(SimWeaponDataEntries(w.SimweapIndex).mnemonic))
    End Function

    ''' <summary>"start - end" years; an end of 0 means still in service and shows as "".</summary>
    Private Shared Function ServiceYears(ByVal intStart As Integer, ByVal intEnd As Integer) As String
        If intStart = 0 And intEnd = 0 Then Return ""
        Return intStart & " - " & If(intEnd = 0, "", CStr(intEnd))
    End Function

    Public Function GetUnitInServiceDate(ByVal ct As Integer) As String
        With UnitDataEntries(classTableEntries(ct).dataType)
            Return ServiceYears(.InServiceStart, .InServiceEnd)
        End With
    End Function

    Public Function GetVehInServiceDate(ByVal ct As Integer) As String
        With VehicleDataEntries(classTableEntries(ct).dataType)
            Return ServiceYears(.InServiceStart, .InServiceEnd)
        End With
    End Function

    ''' <summary>Weapons keep no service years in the database; "" tells the caller so.</summary>
    Public Function GetWpnInServiceDate(ByVal ct As Integer) As String
        Return ""
    End Function

    ''' <summary>
    ''' The unit element flags of a roster slot: bit 0 radar, bit 1 launcher, bit 2 AAA gun.
    ''' VTE is the slot's vehicle class table entry.
    ''' </summary>
    Public Function VehIsRad(ByVal VTE As Integer, ByVal ElementFlags As Integer) As Boolean
        Return (ElementFlags And 1) <> 0
    End Function

    Public Function VehIsLauncher(ByVal VTE As Integer, ByVal ElementFlags As Integer) As Boolean
        Return (ElementFlags And 2) <> 0
    End Function

    Public Function VehIsAAA(ByVal VTE As Integer, ByVal ElementFlags As Integer) As Boolean
        Return (ElementFlags And 4) <> 0
    End Function

    ''' <summary>Model (HDR parent) of the vehicle in slot intVeh of unit UnitNr; -1 when none.</summary>
    Public Function GetParent(ByVal UnitNr As Integer, ByVal intVeh As Integer) As Integer
        Dim ct As Integer = UnitDataEntries(UnitNr).VehicleType(intVeh)
        If ct < 0 Or ct >= classTableEntries.Length Then Return -1
        Dim intParent As Integer = classTableEntries(ct).visType(0)
        If HDRTable.Parents Is Nothing OrElse intParent < 0 OrElse intParent >= HDRTable.Parents.Length Then Return -1
        Return intParent
    End Function

    Public Function GetNumTextSets(ByVal UnitNr As Integer, ByVal intVeh As Integer) As Integer
        Dim intParent As Integer = GetParent(UnitNr, intVeh)
        If intParent = -1 Then Return 0
        Return HDRTable.Parents(intParent).nTextureSets
    End Function

    ''' <summary>
    ''' Model data of the vehicle in slot intVeh of unit UnitNr: its name, HDR parent, first LOD and
    ''' where that LOD lies in KoreaObj.lod, and its number of texture sets. Without a model the
    ''' offset and size are -1 and the result is False.
    ''' </summary>
    Public Function GetModelData(ByVal UnitNr As Integer, ByVal intVeh As Integer, ByRef strModelName As String, ByRef intParent As Integer,
                                 ByRef intLod As Integer, ByRef lngOffset As Long, ByRef intSize As Integer, ByRef intTexSets As Integer) As Boolean
        lngOffset = -1 : intSize = -1
        intParent = GetParent(UnitNr, intVeh)
        If intParent = -1 Then Return False
        Dim p As BMSUtils.F4Structs.HdrParent = HDRTable.Parents(intParent)
        If p.Lods Is Nothing OrElse p.Lods.Length = 0 Then Return False
        strModelName = Replace(UnitVehicleName(UnitNr, intVeh), " ", "_")
        intLod = p.Lods(0).Nr
        intTexSets = p.nTextureSets
        If intLod < 0 Or intLod >= HDRTable.Lods.Length Then Return False
        lngOffset = HDRTable.Lods(intLod).fileoffset
        intSize = HDRTable.Lods(intLod).filesize
        Return True
    End Function

#End Region

End Class
End Namespace
