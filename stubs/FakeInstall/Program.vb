' Stand-in for the game's install (the game itself cannot be had here). Writes a minimal install
' tree into the folder given on the command line: the launcher and game executables (empty
' files), theater.lst with one .tdf, the class table Falcon4.ct and the data files beside it (a
' few aircraft, a ground unit, a ship, weapons, an airbase and a few other objectives, written
' through BMSUtils.F4Database), the model header KoreaObj.hdr, the unit icon bundles of the art
' folder, the training mission te_new.tac and the station, TE unit and TE planes lists of the
' campaign folder (TeMission.vb, WriteLists), the UI map picture and the camo and skin files
' (CampaignTabs.vb), the new terrain files and texture sets of the
' theater's terrain folder (Terrain.vb), and the install's registry key (Mono keeps the registry
' in a file).
' Usage: FakeInstall.exe <folder> [registry key, default 4.32: the version the program takes for an
' install whose executable names none, as these empty files do]

Imports System.Text
Imports Microsoft.Win32
Imports S = BMSUtils.F4Structs

Public Module Program

    Public Const THEATER_NAME As String = "Korea KTO"

    Function Main(ByVal args() As String) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("Usage: FakeInstall <folder> [registry key]")
            Return 1
        End If
        Dim strKey As String = If(args.Length > 1, args(1), "4.32")
        Dim root As String = Path.GetFullPath(args(0))
        WriteInstall(root)
        If args.Length > 2 AndAlso args(2) = "renumbered" Then RenumberInstall(root)
        WriteRegistry(root, strKey)
        If args.Length > 2 AndAlso args(2) = "islands" Then WriteSecondTheater(root, strKey)
        If args.Length > 2 AndAlso args(2) = "badunits" Then TeMission.WriteTeNew(Path.Combine(root, "data", "Campaign", "Save"), True)
        Console.WriteLine("Install written to " & root & " (registry key " & strKey & ")")
        Return 0
    End Function

    ''' <summary>The path as the program holds it: backslashes, no drive letter.</summary>
    Public Function ProgramPathOf(ByVal root As String) As String
        Return root.Replace("/", "\")
    End Function

    Public Sub WriteInstall(ByVal root As String)
        Dim data As String = Path.Combine(root, "data")
        Dim tdfDir As String = Path.Combine(data, "terrdata", "theaterdefinition")
        Dim objDir As String = Path.Combine(data, "terrdata", "objects")
        For Each d As String In {Path.Combine(root, "Bin", "x64"), tdfDir, objDir, Path.Combine(data, "terrdata", "korea"),
                                 Path.Combine(data, "Campaign", "Save"), Path.Combine(data, "art", "resource")}
            Directory.CreateDirectory(d)
        Next
        File.WriteAllBytes(Path.Combine(root, "Launcher.exe"), New Byte() {})
        File.WriteAllBytes(Path.Combine(root, "Bin", "x64", "Falcon BMS.exe"), New Byte() {})

        File.WriteAllText(Path.Combine(tdfDir, "theater.lst"), "Terrdata\theaterdefinition\korea.tdf" & vbCrLf)
        File.WriteAllText(Path.Combine(tdfDir, "korea.tdf"),
                          "name " & THEATER_NAME & vbCrLf &
                          "campaigndir Campaign\Save" & vbCrLf &
                          "objectdir terrdata\objects" & vbCrLf &
                          "terraindir terrdata\korea" & vbCrLf &
                          "artdir art" & vbCrLf)
        WriteDatabase(objDir)
        Flights.WriteFlights(objDir)
        WriteIcons(Path.Combine(data, "art", "resource"))
        TeMission.WriteTeNew(Path.Combine(data, "Campaign", "Save"))
        WriteLists(Path.Combine(data, "Campaign", "Save"))
        CampaignTabs.WriteCampaignTabs(Path.Combine(data, "art", "resource"), Path.Combine(data, "Campaign", "Save"))
        StandInStrings.WriteStrings(Path.Combine(data, "Campaign", "Save"))
        Lists.WriteRadioAndTactics(Path.Combine(data, "Campaign", "Save"))
        Terrain.WriteTerrain(Path.Combine(data, "terrdata", "korea"))
        ' The program names these folders in other cases too ("Data\Terrdata\..." for theater.lst),
        ' which a Windows file system does not tell apart; on Linux links stand for them.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            symlink("data", Path.Combine(root, "Data"))
            symlink("terrdata", Path.Combine(data, "Terrdata"))
        End If
    End Sub

    <Runtime.InteropServices.DllImport("libc", SetLastError:=True)>
    Private Function symlink(ByVal target As String, ByVal linkPath As String) As Integer
    End Function

    Private Function Chars(ByVal s As String) As Char()
        Return s.ToCharArray()
    End Function

    Private Function Ct(ByVal domain As Byte, ByVal cls As Byte, ByVal type As Byte, ByVal stype As Byte, ByVal dataIndex As Integer, ByVal visType As Short) As S.Falcon4EntityClassType
        Dim e As New S.Falcon4EntityClassType
        e.vuClassData.classInfo_ = New Byte() {domain, cls, type, stype, 1, 0, 0, 0}
        e.visType = New Short() {visType, visType, visType, visType, -1, -1, -1}
        ' A weapon's entry names its sim weapon record (Falcon4.swd), here of the same index as its weapon record.
        e.vehicleDataIndex = If(cls = 8, CShort(dataIndex), -1S)
        e.dataType = dataIndex
        Return e
    End Function

    Private Function Unit(ByVal index As Short, ByVal name As String, ByVal vehicleCt As Short, ByVal count As Integer, ByVal flags As Byte, Optional ByVal role As Byte = 0, Optional ByVal icon As Short = 0) As S.UnitClassDataType
        Dim u As New S.UnitClassDataType
        u.Index = index : u.IconIndex = icon
        u.Role = role
        u.Name = Chars(name)
        u.NumElements = New Integer(15) {} : u.NumElements(0) = count * 256   ' the count is the high byte
        u.VehicleType = New Short(15) {} : u.VehicleType(0) = vehicleCt
        u.ElementFlags = New Byte(15) {} : u.ElementFlags(0) = flags
        u.SpecialIndex = 0
        Return u
    End Function

    Private Function Vehicle(ByVal index As Short, ByVal name As String, ByVal nctr As String, ByVal weapons() As Short) As S.VehicleClassDataType
        Dim v As New S.VehicleClassDataType
        v.Index = index : v.Name = Chars(name) : v.NCTR = Chars(nctr)
        v.HitPoints = 100 : v.MaxWt = 42000 : v.EmptyWt = 19000 : v.FuelWt = 7000 : v.HighAlt = 500
        v.Weapon = New Short(15) {} : v.Weapons = New Byte(15) {}
        For i As Integer = 0 To weapons.Length - 1
            v.Weapon(i) = weapons(i) : v.Weapons(i) = 2
        Next
        Return v
    End Function

    Private Function Weapon(ByVal index As Short, ByVal name As String, ByVal simIndex As Short, ByVal weight As Short) As S.WeaponClassDataType
        Dim w As New S.WeaponClassDataType
        w.Index = index : w.Name = Chars(name) : w.SimweapIndex = simIndex : w.Weight = weight : w.Strength = 50 : w.Range = 20
        Return w
    End Function

    Private Function Objective(ByVal index As Short, ByVal name As String, ByVal firstFeature As Short, ByVal features As Byte) As S.ObjClassDataType
        Dim o As New S.ObjClassDataType
        o.Index = index : o.Name = Chars(name) : o.FirstFeature = firstFeature : o.Features = features : o.PtDataIndex = -1
        Return o
    End Function

    ''' <summary>
    ''' Class table and data files. Class table entries: 0 none (a vehicle type 0 marks an empty
    ''' roster slot), 1-3 vehicles (MiG-29, T-72, FFG-7), 4-7 units (two squadrons, of the air roles
    ''' Ground Attack (F-16C) and Counter Air (MiG-29), an armor battalion, a frigate task force),
    ''' 8-10 weapons, 11-14 objectives (airbase, city, bridge, radar), 15-16 features (runway,
    ''' hangar), 17 the F-16C vehicle, 18-19 two brigades of armor battalions, 20-21 a SAM and an
    ''' AAA battalion (element flags 2 launcher, 4 gun), 22 an F-16C flight and
    ''' 23 a package. Unit icons: the MiG-29 squadron type 10065, the F-16C flight type 10066 (the
    ''' MiG-29 flight type Flights.vb adds copies it).
    ''' </summary>
    Public Sub WriteDatabase(ByVal objDir As String)
        Dim cts As New List(Of S.Falcon4EntityClassType) From {
            Ct(0, 0, 0, 0, 0, -1), Ct(2, 7, 1, 1, 1, 1), Ct(3, 7, 3, 1, 2, 2), Ct(4, 7, 1, 5, 3, 3),
            Ct(2, 6, 3, 1, 0, -1), Ct(2, 6, 3, 1, 1, -1), Ct(3, 6, 1, 3, 2, -1), Ct(4, 6, 1, 1, 3, -1),
            Ct(2, 8, 1, 1, 0, -1), Ct(2, 8, 1, 1, 1, -1), Ct(2, 8, 2, 1, 2, -1),
            Ct(3, 4, 1, 1, 0, -1), Ct(3, 4, 8, 1, 1, -1), Ct(3, 4, 6, 1, 2, -1), Ct(3, 4, 21, 1, 3, -1),
            Ct(3, 2, 1, 1, 0, 0), Ct(3, 2, 2, 1, 1, 1), Ct(2, 7, 1, 1, 0, 0),
            Ct(3, 6, 2, 1, 4, -1), Ct(3, 6, 2, 2, 5, -1), Ct(3, 6, 1, 1, 6, -1), Ct(3, 6, 1, 1, 7, -1),
            Ct(2, 6, 1, 1, 8, -1), Ct(2, 6, 2, 1, 9, -1)}
        cts(5).vuClassData.classInfo_(VU_SPTYPE) = 2 ' the MiG-29 squadron type's own Specific (ValidAc.act tells the two apart)
        F4Database.WriteClassTable(Path.Combine(objDir, "Falcon4.ct"), cts.ToArray())

        F4Database.WriteUnitData(Path.Combine(objDir, "Falcon4.ucd"), {
            Unit(4, "F-16C", 17, 3, 0, 4), Unit(5, "MiG-29", 1, 3, 0, 1, 10065),
            Unit(6, "Armor", 2, 3, 0), Unit(7, "Frigate", 3, 1, 1),
            Unit(18, "Armor Brigade", 6, 3, 0), Unit(19, "Mech Brigade", 6, 2, 0),
            Unit(20, "SAM", 2, 3, 2), Unit(21, "AAA", 2, 3, 4),
            Unit(22, "F-16C", 17, 4, 0, 4, 10066), Unit(23, "Package", 0, 0, 0)})
        Dim f16 As S.VehicleClassDataType = Vehicle(17, "F-16C", "F16", {0, 1, 1})
        f16.Weapons(1) = 255 : f16.Weapons(2) = 255
        F4Database.WriteVehicleData(Path.Combine(objDir, "Falcon4.vcd"), {
            f16, Vehicle(1, "MiG-29", "MG29", {1}),
            Vehicle(2, "T-72", "T72", {}), Vehicle(3, "FFG-7", "FFG7", {})})
        F4Database.WriteWeaponData(Path.Combine(objDir, "Falcon4.wcd"), {
            Weapon(8, "AIM-120C", 0, 335), Weapon(9, "AIM-9M", 1, 190), Weapon(10, "Mk-82", 2, 500)})
        Dim swd As New List(Of S.SimWeaponDataType)
        For Each m As String In {"AIM120", "AIM9", "MK82"}
            swd.Add(New S.SimWeaponDataType With {.mnemonic = Chars(m), .weaponClass = 1})
        Next
        F4Database.WriteSimWeaponData(Path.Combine(objDir, "Falcon4.swd"), swd.ToArray())
        Dim wl As New S.WeaponListDataType With {.Name = Chars("Airbase stores"), .WeaponID = New Short(63) {}, .Quantity = New Byte(63) {}}
        For i As Integer = 0 To 2 : wl.WeaponID(i) = CShort(i) : wl.Quantity(i) = 40 : Next
        For i As Integer = 3 To 63 : wl.WeaponID(i) = -1 : Next
        ' List 1: the F-16C's wing stations (hardpoints 1 and 2) take two AIM-9M or three Mk-82.
        Dim wing As New S.WeaponListDataType With {.Name = Chars("F-16 wing stations"), .WeaponID = New Short(63) {}, .Quantity = New Byte(63) {}}
        wing.WeaponID(0) = 1 : wing.Quantity(0) = 2 : wing.WeaponID(1) = 2 : wing.Quantity(1) = 3
        For i As Integer = 2 To 63 : wing.WeaponID(i) = -1 : Next
        F4Database.WriteWeaponListData(Path.Combine(objDir, "Falcon4.wld"), {wl, wing})

        Dim airbase As S.ObjClassDataType = Objective(11, "Airbase", 0, 2)
        airbase.PtDataIndex = 0
        F4Database.WriteObjectData(Path.Combine(objDir, "Falcon4.ocd"), {
            airbase, Objective(12, "City", 2, 0), Objective(13, "Bridge", 2, 0), Objective(14, "Radar Station", 2, 0)})
        F4Database.WriteFeatureData(Path.Combine(objDir, "Falcon4.fcd"), {
            New S.FeatureClassDataType With {.Index = 15, .Name = Chars("Runway"), .HitPoints = 500},
            New S.FeatureClassDataType With {.Index = 16, .Name = Chars("Hangar"), .HitPoints = 200}})
        Dim fed(1) As S.FeatureEntry
        fed(0).Index = 15 : fed(0).Value = 100 : fed(0).Flags = 2
        fed(1).Index = 16 : fed(1).Value = 50 : fed(1).Offset.x = 800 : fed(1).Offset.y = -300 : fed(1).Facing = 90
        F4Database.WriteFeatureEntries(Path.Combine(objDir, "Falcon4.fed"), fed)
        ' Squadrons (SpecialIndex 0) keep 40 of each of the three weapons.
        Dim ssd(999) As Byte
        For i As Integer = 0 To 2 : ssd(i) = 40 : Next
        F4Database.WriteSquadronStores(Path.Combine(objDir, "Falcon4.ssd"), {ssd})
        WritePoints(objDir)

        ' One model per vehicle, each with one LOD in KoreaObj.lod.
        ' Two textures, of which only KoreaObj\0.dds is there.
        Dim hdr As New S.HDR With {.Version = 1, .nTextures = 2}
        Directory.CreateDirectory(Path.Combine(objDir, "KoreaObj"))
        File.WriteAllBytes(Path.Combine(objDir, "KoreaObj", "0.dds"), New Byte() {})
        ReDim hdr.Lods(3) : ReDim hdr.Parents(3)
        For i As Integer = 0 To 3
            hdr.Lods(i).fileoffset = i * 1000 : hdr.Lods(i).filesize = 1000
            hdr.Parents(i).maxX = 20 : hdr.Parents(i).minX = -20 : hdr.Parents(i).maxY = 15 : hdr.Parents(i).minY = -15
            hdr.Parents(i).nTextureSets = 2
            hdr.Parents(i).Lods = {New S.HdrLodRef With {.Nr = i, .MaxRange = 10000}}
        Next
        F4Database.WriteHDR(Path.Combine(objDir, "KoreaObj.hdr"), hdr)
        File.WriteAllBytes(Path.Combine(objDir, "KoreaObj.lod"), New Byte(3999) {})
    End Sub

    ''' <summary>
    ''' The airbase's point data (its PtDataIndex is 0): one runway, Prio 0, as two runway headers
    ''' (type 1, heading 45 and 225, each with a touch-down and a take-off point) and a corner
    ''' header (type 8, four corners), the last with nextHeader 0.
    ''' </summary>
    Private Sub WritePoints(ByVal objDir As String)
        Dim hdr(2) As S.PtHeaderDataType
        For i As Integer = 0 To 2
            hdr(i).features = New Byte(4) {}
            hdr(i).type = CByte(If(i = 2, 8, 1))
            hdr(i).count = CByte(If(i = 2, 4, 2))
            hdr(i).first = CShort(2 * i)
            hdr(i).data = CShort(If(i = 1, 225, 45))
            hdr(i).nextHeader = CShort(If(i = 2, 0, i + 1))
        Next
        Dim pts(7) As S.PtDataTypeExtended
        For i As Integer = 0 To 7
            Dim x As Single = If(i < 4, If(i Mod 4 < 2, -3000, 3000), If(i < 6, -4000, 4000))
            pts(i).xOffset = x : pts(i).yOffset = If(i >= 4 And i Mod 2 = 1, 150, -150) + x
            pts(i).type = If(i < 4, 1 + i Mod 2, 8)
        Next
        F4Database.WritePtHeaders(Path.Combine(objDir, "Falcon4.phd"), hdr)
        F4Database.WritePtData(Path.Combine(objDir, "Falcon4.pd"), Array.ConvertAll(pts, Function(p) New S.PtDataType With {.xOffset = p.xOffset, .yOffset = p.yOffset, .type = CByte(p.type)}))
        F4Database.WritePtDataExtended(Path.Combine(objDir, "Falcon4.pdx"), pts)
    End Sub

    ''' <summary>
    ''' The campaign folder's lists: the station file Station+Ils.dat (the two airbases of
    ''' te_new.tac, CampId 4 and 5), the TE ground and naval unit lists, the TE planes list and a
    ''' mission data file (a default team and team 1), in the layouts the program reads.
    ''' </summary>
    Public Sub WriteLists(ByVal campaignDir As String)
        File.WriteAllLines(Path.Combine(campaignDir, "Station+Ils.dat"), {
            "# Stations of the stand-in theater",
            "4" & vbTab & "22" & vbTab & "X" & vbTab & "0" & vbTab & "150" & vbTab & "0" & vbTab & "292300" & vbTab & "126200" & vbTab & "275800" & vbTab &
            "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "10990" & vbTab & "10990" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "# Alpha Airbase" & vbTab & "# ",
            "5" & vbTab & "44" & vbTab & "Y" & vbTab & "0" & vbTab & "150" & vbTab & "0" & vbTab & "308400" & vbTab & "127400" & vbTab & "0" & vbTab &
            "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "11030" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "# Bravo Airbase" & vbTab & "# "})
        File.WriteAllLines(Path.Combine(campaignDir, "teunits.lst"), {"// Side SubType Specific", "3" & vbTab & "5" & vbTab & "1", "4" & vbTab & "1" & vbTab & "1"})
        File.WriteAllLines(Path.Combine(campaignDir, "tenavalunits.lst"), {"// Side SubType Specific", "5" & vbTab & "1" & vbTab & "1"})
        File.WriteAllLines(Path.Combine(campaignDir, "TePlanes.lst"), {"// Type SubType Specific UnitSubType ID TextId UnitIcon // Name",
            "1" & vbTab & "1" & vbTab & "1" & vbTab & "1" & vbTab & "1" & vbTab & "1" & vbTab & "10065" & vbTab & "// MiG-29"})
        File.WriteAllText(Path.Combine(campaignDir, "MissionData.xml"),
            "<MissionData><Team Num=""-1""><AMIS_BARCAP><LoiterTime>30</LoiterTime><MisStrength>2</MisStrength></AMIS_BARCAP></Team>" &
            "<Team Num=""1""><AMIS_BARCAP><LoiterTime>10</LoiterTime><MisStrength>4</MisStrength></AMIS_BARCAP></Team></MissionData>")
    End Sub

    ''' <summary>
    ''' The unit icon bundles (.idx index and .rsc data, the layout BMSUtils.Resources reads): each
    ''' colour set holds two 16 x 16 images of 16-bit 5-5-5 colour, a filled square and a frame;
    ''' patches.idx holds two such squadron patches.
    ''' </summary>
    Public Sub WriteIcons(ByVal resDir As String)
        Dim colours As New Dictionary(Of String, UShort) From {
            {"blu", &H1F}, {"brn", &H4A85}, {"grn", &H3E0}, {"gry", &H4210}, {"orn", &H7E00}, {"red", &H7C00},
            {"wht", &H7FFF}, {"ylw", &H7FE0}}
        For Each kv In colours
            For Each strSet As String In {"dark", "lite"}
                WriteBundle(Path.Combine(resDir, kv.Key & strSet), kv.Value)
            Next
        Next
        WriteBundle(Path.Combine(resDir, "patches"), &H7E00, {"PATCH_TIGERS", "PATCH_EAGLES"})
    End Sub

    Private Sub WriteBundle(ByVal strBase As String, ByVal colour As UShort, Optional ByVal ids() As String = Nothing)
        Const W As Integer = 16
        If ids Is Nothing Then ids = {"ICON_SQUARE", "ICON_FRAME"}
        Dim rsc As New MemoryStream
        Dim rw As New BinaryWriter(rsc)
        Dim idx As New MemoryStream
        Dim iw As New BinaryWriter(idx)
        For n As Integer = 0 To ids.Length - 1
            Dim offset As Integer = CInt(rsc.Length)
            For y As Integer = 0 To W - 1
                For x As Integer = 0 To W - 1
                    Dim edge As Boolean = x = 0 Or y = 0 Or x = W - 1 Or y = W - 1
                    rw.Write(If(n = 0 Or edge, colour, CUShort(&H7C1F)))
                Next
            Next
            iw.Write(100)
            Dim id(31) As Byte
            Encoding.ASCII.GetBytes(ids(n)).CopyTo(id, 0)
            iw.Write(id)
            iw.Write(2) : iw.Write(CShort(W \ 2)) : iw.Write(CShort(W \ 2)) : iw.Write(CShort(W)) : iw.Write(CShort(W))
            iw.Write(offset) : iw.Write(0) : iw.Write(0)
        Next
        Using bw As New BinaryWriter(File.Create(strBase & ".idx"))
            bw.Write(CInt(idx.Length)) : bw.Write(1) : bw.Write(idx.ToArray())
        End Using
        Using bw As New BinaryWriter(File.Create(strBase & ".rsc"))
            bw.Write(CInt(rsc.Length)) : bw.Write(rsc.ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' HKEY_LOCAL_MACHINE\SOFTWARE\Benchmark Sims\Falcon BMS &lt;key&gt;: baseDir (the folder as the
    ''' program holds it) and curTheater.
    ''' </summary>
    Public Sub WriteRegistry(ByVal root As String, ByVal strKey As String)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Benchmark Sims\Falcon BMS " & strKey)
            key.SetValue("baseDir", ProgramPathOf(root))
            key.SetValue("curTheater", THEATER_NAME)
        End Using
    End Sub

End Module
