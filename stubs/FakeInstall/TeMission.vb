' Part of the stand-in for the game's install (see Program.vb): the theater's small training
' mission te_new.tac in the campaign folder. Its records are built as the program builds new ones
' (a record read from zero bytes, then its fields set) and written through the library's own
' writers (BMSUtils.CreateByteArray, Lzss), in the archive layout the program's SaveTE writes:
' an Int32 offset of the index, the embedded files, then the index (an Int32 count and per file a
' 1-byte name length, the name, a UInt32 offset and a UInt32 size). Its objects and units use the
' class table entries Program.WriteDatabase writes.
' Usage of its variant with units in error (WriteTeNew): FakeInstall.exe <folder> <registry key> badunits

Imports S = BMSUtils.F4Structs

Public Module TeMission

    ''' <summary>The file version the mission is written in.</summary>
    Public Const FILE_VERSION As Integer = 109
    Public Const FILE_NAME As String = "te_new.tac"

    ''' <summary>Class table entries of Program.WriteDatabase; a record's type is entry + 100.</summary>
    Private Const CT_SQUADRON_F16 As Integer = 4
    Private Const CT_SQUADRON_MIG29 As Integer = 5
    Private Const CT_BATTALION As Integer = 6
    Private Const CT_TASKFORCE As Integer = 7
    Private Const CT_BRIGADE As Integer = 18
    Private Const CT_AIRBASE As Integer = 11
    Private Const CT_CITY As Integer = 12
    Private Const CT_BRIDGE As Integer = 13
    Private Const CT_RADAR As Integer = 14
    Private Const CT_FLIGHT_F16 As Integer = 22
    Private Const CT_PACKAGE As Integer = 23

    Private Function Id(ByVal num As UInteger) As S.VU_ID
        Dim v As New S.VU_ID
        v.num_ = num
        v.creator_ = 0
        Return v
    End Function

    Private Function NewObjective(ByVal num As UInteger, ByVal ct As Integer, ByVal x As Short, ByVal y As Short, ByVal owner As Byte, ByVal nameId As Short, ByVal features As Byte) As BMSUtils.Objective
        Dim o As New BMSUtils.Objective(New Byte(1300) {}, 0, FILE_VERSION)
        o.id = Id(num)
        o.entityType = CUShort(ct + ENTITY_TYPE_OFFSET)
        o.x = x : o.y = y
        o.owner = owner : o.first_owner = owner
        o.campId = CShort(num)
        o.nameId = nameId
        o.supply = 100 : o.fuel = 100 : o.priority = 50
        o.numStatuses = features
        o.fStatus = New Byte(features - 1) {}
        Return o
    End Function

    Private Sub Link(ByVal a As BMSUtils.Objective, ByVal b As BMSUtils.Objective)
        For Each p In {New BMSUtils.Objective() {a, b}, New BMSUtils.Objective() {b, a}}
            Dim l As New BMSUtils.Objective.LinkData
            l.costs = New Byte() {10, 10, 10, 10, 10, 10, 10}
            l.id = p(1).id
            ReDim Preserve p(0).link_data(p(0).link_data.Length)
            p(0).link_data(p(0).link_data.Length - 1) = l
            p(0).links = CByte(p(0).link_data.Length)
        Next
    End Sub

    Private Sub SetUnit(ByVal u As BMSUtils.Unit, ByVal num As UInteger, ByVal ct As Integer, ByVal x As Short, ByVal y As Short, ByVal owner As Byte, ByVal nameId As Short)
        u.id = Id(num)
        u.entityType = CUShort(ct + ENTITY_TYPE_OFFSET)
        u.x = x : u.y = y
        u.owner = owner
        u.name_id = nameId
        u.roster = &HFFFF
        u.campId = CShort(num)
    End Sub

    Private Function NewSquadron(ByVal num As UInteger, ByVal ct As Integer, ByVal airbase As BMSUtils.Objective, ByVal nameId As Short, ByVal firstPilot As Short) As BMSUtils.Squadron
        Dim sq As New BMSUtils.Squadron(New Byte(2000) {}, 0, FILE_VERSION, False)
        SetUnit(sq, num, ct, airbase.x, airbase.y, airbase.owner, nameId)
        sq.airbase_id = airbase.id
        sq.fuel = 50000
        For i As Integer = 0 To 2
            sq.stores(i) = 40
        Next
        For i As Integer = 0 To sq.pilots.Length - 1
            sq.pilots(i).pilot_id = CShort(firstPilot + (i Mod 4))
            sq.pilots(i).pilot_skill_and_rating = 33
        Next
        sq.squadronName = nameId & "th Squadron"
        Return sq
    End Function

    ''' <summary>A waypoint at x, y, altitude alt (feet), with its action, arrival and departure (ms).</summary>
    Private Function NewWaypoint(ByVal x As Short, ByVal y As Short, ByVal alt As Integer, ByVal action As Byte, ByVal arrive As UInteger, ByVal depart As UInteger) As BMSUtils.Waypoint
        Dim wp As New BMSUtils.Waypoint(New Byte(100) {}, 0, FILE_VERSION)
        wp.haves = BMSUtils.Waypoint.WP_HAVE_DEPTIME
        wp.GridX = x : wp.GridY = y : wp.GridZ = CShort(alt \ 10)
        wp.Action = action : wp.RouteAction = action
        wp.Arrive = arrive : wp.Depart = depart
        wp.Speed = 450
        Return wp
    End Function

    Private Function NewTeam(ByVal nr As Integer, ByVal name As String, ByVal flag As Byte, ByVal color As Byte) As BMSUtils.Team
        Dim t As New BMSUtils.Team
        t.id = Id(CUInt(nr + 1))
        t.who = CByte(nr)
        t.cteam = CByte(nr)
        t.member(nr) = 1
        t.name = name
        t.teamMotto = name & " stands"
        t.teamFlag = flag
        t.teamColor = color
        Return t
    End Function

    ''' <summary>
    ''' Writes te_new.tac into campaignDir: two teams of eight in use, five objectives (two airbases,
    ''' a city, a bridge, a radar), two squadrons, an armor battalion and a frigate task force,
    ''' one package holding a two-ship F-16C strike flight of the first squadron on the bridge (with
    ''' Sidewinders and bombs), eight pilots, four callsigns, one primary objective and one event.
    ''' Each unit has its own CampId (its id number) and both squadrons are in the squadron list.
    ''' blnBadUnits (the variant "badunits", Program.Main) leaves the MiG-29 squadron out of the
    ''' squadron list and adds a Red brigade (8011) of the armor battalion, which does not name it
    ''' as its parent.
    ''' </summary>
    Public Sub WriteTeNew(ByVal campaignDir As String, Optional ByVal blnBadUnits As Boolean = False)
        Dim v As Integer = FILE_VERSION
        Dim w As New BMSUtils.CreateByteArray

        ' Teams: 0 is neutral, 1 and 2 are the two sides.
        Dim names As String() = {"Neutral", "Blue", "Red", "Green", "Yellow", "Orange", "Purple", "Gray"}
        Dim teams(7) As BMSUtils.Team
        Dim teamInfo(7) As S.TeamBasicInfo
        For i As Integer = 0 To 7
            teams(i) = NewTeam(i, names(i), CByte(i), CByte(i))
            teamInfo(i).teamName = names(i)
            teamInfo(i).teamMotto = teams(i).teamMotto
            teamInfo(i).teamFlag = CByte(i)
            teamInfo(i).teamColor = CByte(i)
        Next
        teams(1).stance(2) = 4 : teams(2).stance(1) = 4

        ' Objectives, ids from 4 on.
        Dim alpha = NewObjective(4, CT_AIRBASE, 300, 400, 1, 1, 2)
        Dim bravo = NewObjective(5, CT_AIRBASE, 700, 650, 2, 2, 2)
        Dim city = NewObjective(6, CT_CITY, 350, 450, 1, 3, 0)
        Dim bridge = NewObjective(7, CT_BRIDGE, 500, 520, 2, 4, 0)
        Dim radar = NewObjective(8, CT_RADAR, 680, 600, 2, 5, 0)
        Link(alpha, city) : Link(city, bridge) : Link(bridge, radar) : Link(radar, bravo)
        ' The bridge lies on the front line (obj_flags bit 1) at priority 80, the radar on the
        ' second line (bit 2).
        bridge.obj_flags = 1 : bridge.priority = 80 : radar.obj_flags = 2
        Dim objectives As BMSUtils.Objective() = {alpha, bravo, city, bridge, radar}

        ' Units, ids from 8005 on.
        Dim sq1 = NewSquadron(8005, CT_SQUADRON_F16, alpha, 35, 0)
        Dim sq2 = NewSquadron(8006, CT_SQUADRON_MIG29, bravo, 57, 4)
        Dim bat As New BMSUtils.Battalion(New Byte(1300) {}, 0, v)
        SetUnit(bat, 8007, CT_BATTALION, 520, 540, 2, 12)
        Dim tf As New BMSUtils.TaskForce(New Byte(1300) {}, 0, v)
        SetUnit(tf, 8008, CT_TASKFORCE, 200, 300, 1, 3)
        tf.supply = 80

        ' The package (8009) and its flight (8010): takeoff 08:10, steerpoint 08:25, strike on the
        ' bridge 08:40, landing 09:10 (waypoint actions 1 takeoff, 17 strike, 7 land; mission 15 strike).
        Const T0 As UInteger = 28800000UI, MIN As UInteger = CampLib.CampaignMinutes
        Dim pkg As New BMSUtils.Package(New Byte(1300) {}, 0, v)
        SetUnit(pkg, 8009, CT_PACKAGE, alpha.x, alpha.y, 1, 1)
        Dim fl As New BMSUtils.Flight(New Byte(1300) {}, 0, v)
        SetUnit(fl, 8010, CT_FLIGHT_F16, alpha.x, alpha.y, 1, 0)
        fl.waypoints = {NewWaypoint(alpha.x, alpha.y, 0, 1, T0 + 10 * MIN, T0 + 10 * MIN),
                        NewWaypoint(420, 470, 20000, 0, T0 + 25 * MIN, T0 + 25 * MIN),
                        NewWaypoint(bridge.x, bridge.y, 15000, 17, T0 + 40 * MIN, T0 + 40 * MIN),
                        NewWaypoint(alpha.x, alpha.y, 0, 7, T0 + 70 * MIN, T0 + 70 * MIN)}
        fl.waypoints(2).haves = CByte(fl.waypoints(2).haves Or BMSUtils.Waypoint.WP_HAVE_TARGET)
        fl.waypoints(2).TargetID = bridge.id
        fl.numWaypoints = 4 : fl.current_wp = 1
        fl.mission = 15 : fl.priority = 50
        fl.mission_target = bridge.id : fl.time_on_target = T0 + 40 * MIN : fl.mission_over_time = T0 + 70 * MIN
        fl.package = pkg.id : fl.squadron = sq1.id
        ' One loadout for the whole flight: two AIM-9M on hardpoint 1, two Mk-82 on hardpoint 2.
        Dim ld As New S.LoadoutStruct With {.WeaponID = New UShort(15) {}, .WeaponCount = New Byte(15) {}}
        ld.WeaponID(1) = 1 : ld.WeaponCount(1) = 2 : ld.WeaponID(2) = 2 : ld.WeaponCount(2) = 2
        fl.loadouts = 1 : fl.loadout = {ld}
        fl.slots = New Byte() {0, 1, 255, 255}
        fl.pilots = New Byte() {0, 1, 255, 255}
        fl.plane_stats = New Byte() {1, 1, 0, 0}
        fl.player_slots = New Byte() {255, 255, 255, 255}
        fl.last_player_slot = 255
        fl.callsign_id = 0 : fl.callsign_num = 1
        pkg.elements = 1 : pkg.element = {fl.id}
        pkg.takeoff = T0 + 10 * MIN : pkg.tot = T0 + 40 * MIN : pkg.land_time = T0 + 70 * MIN
        pkg.tpx = bridge.x : pkg.tpy = bridge.y

        Dim campaign(0) As S.CampaignClassDataType
        With campaign(0)
            .CurrentTime = 28800000 : .StartTime = 28800000 : .TimeLimit = CampLib.CampaignDay
            .TE_Type = 1 : .TE_number_teams = 2 : .TE_team = 1
            .GroundRatio = 1 : .AirRatio = 1 : .AirDefenseRatio = 1 : .NavalRatio = 1
            .TheaterSizeX = 1024 : .TheaterSizeY = 1024
            .CampMapSize = 14506 : .CampMap = New Byte(14505) {}   ' as Set CampMap Size makes it
            .ActiveTeams = 3
            .BullseyeX = 500 : .BullseyeY = 500
            .TheaterName = Program.THEATER_NAME
            .Scenario = "Training"
            .SaveFile = "te_new"
            .UIName = "Training mission"
            .PlayerSquadronID = sq1.id
            .SquadInfo = {Units.SquadInfo(sq1, 0, alpha, "Alpha Airbase", 4), Units.SquadInfo(sq2, 1, bravo, "Bravo Airbase", 1)}
            If blnBadUnits Then ReDim Preserve .SquadInfo(0)
        End With

        Dim pilots(7) As PilotInfo
        For i As Integer = 0 To 7
            pilots(i).Usage = 12 : pilots(i).Voice = CByte(i Mod 3) : pilots(i).Photo = CByte(i)
        Next
        Dim callsigns(3) As CallsignInfo
        callsigns(0).Usage = 1
        Dim pol(0) As S.PrimaryObjective
        pol(0).id = bridge.id
        pol(0).priority = New Short() {-1, 80, 60, -1, -1, -1, -1, -1}
        Dim events As CampEvent() = {New CampEvent With {.id = 1, .status = 0}}

        ' The embedded files, in index order. .cmp: packed size, unpacked size, packed data.
        Dim files As New List(Of KeyValuePair(Of String, Byte()))
        Dim cmp As Byte() = w.Cmp(campaign, teamInfo, v)
        files.Add(New KeyValuePair(Of String, Byte())(".cmp", Packed(cmp, Nothing, False)))

        ' .obj: count (2), unpacked size, packed size, packed data.
        Dim objData As New List(Of Byte)
        Dim objNr As Integer = 0
        For Each o In objectives
            objData.AddRange(w.Objectives(o, v, objNr))
        Next
        files.Add(New KeyValuePair(Of String, Byte())(".obj", Packed(objData.ToArray(), CShort(objectives.Length), True)))

        ' .obd without deltas: the 10-byte header whose first Int32 reads 6.
        files.Add(New KeyValuePair(Of String, Byte())(".obd", New Byte() {6, 0, 0, 0, 0, 0, 0, 0, 0, 0}))

        ' .uni: packed size, count (2), unpacked size, packed data.
        Dim uniData As New List(Of Byte)
        uniData.AddRange(w.Squadron(sq1, v, False))
        uniData.AddRange(w.Squadron(sq2, v, False))
        uniData.AddRange(w.Battalion(bat, v))
        uniData.AddRange(w.TaskForce(tf, v))
        uniData.AddRange(w.Package(pkg, v))
        uniData.AddRange(w.Flight(fl, v))
        If blnBadUnits Then
            Dim bri As New BMSUtils.Brigade(New Byte(1300) {}, 0, v)
            SetUnit(bri, 8011, CT_BRIGADE, bat.x, bat.y, 2, 1)
            bri.elements = 1 : bri.element = {bat.id}
            uniData.AddRange(w.Brigade(bri, v))
        End If
        files.Add(New KeyValuePair(Of String, Byte())(".uni", Packed(uniData.ToArray(), If(blnBadUnits, 7S, 6S), False)))

        files.Add(New KeyValuePair(Of String, Byte())(".tea", w.Team(teams, v, Nothing, Nothing, Nothing)))
        files.Add(New KeyValuePair(Of String, Byte())(".evt", w.EventFile(events)))
        files.Add(New KeyValuePair(Of String, Byte())(".pol", w.PoliticalFile(pol, CByte(teams.Length))))
        files.Add(New KeyValuePair(Of String, Byte())(".plt", w.PilotsFile(pilots, callsigns)))
        files.Add(New KeyValuePair(Of String, Byte())(".pst", w.Persistance(New S.PersistantObject() {}, v)))
        files.Add(New KeyValuePair(Of String, Byte())(".ver", w.Version(v)))

        Dim archive As New List(Of Byte)(New Byte(3) {})
        Dim index As New List(Of Byte)(BitConverter.GetBytes(files.Count))
        For Each f In files
            Dim name As Byte() = System.Text.Encoding.Default.GetBytes("te_new" & f.Key)
            index.Add(CByte(name.Length))
            index.AddRange(name)
            index.AddRange(BitConverter.GetBytes(archive.Count))
            index.AddRange(BitConverter.GetBytes(f.Value.Length))
            archive.AddRange(f.Value)
        Next
        Dim indexPos As Byte() = BitConverter.GetBytes(archive.Count)
        For i As Integer = 0 To 3
            archive(i) = indexPos(i)
        Next
        archive.AddRange(index)
        File.WriteAllBytes(Path.Combine(campaignDir, FILE_NAME), archive.ToArray())

        WriteStrings(campaignDir, "objects", {"", "Alpha Airbase", "Bravo Airbase", "Riverside", "Long Bridge", "Hill Radar"})
    End Sub

    ''' <summary>
    ''' A string file pair as the program's SaveObjStrings writes it: name.wch holds the texts one
    ''' after the other, name.idx the count (UInt16), then the start of each text and the end of
    ''' the last (UInt16 each). Objective nameId n is text n.
    ''' </summary>
    Private Sub WriteStrings(ByVal campaignDir As String, ByVal name As String, ByVal texts As String())
        Dim idx As New List(Of Byte)(BitConverter.GetBytes(CUShort(texts.Length)))
        Dim wch As New List(Of Byte)
        For Each t As String In texts
            idx.AddRange(BitConverter.GetBytes(CUShort(wch.Count)))
            wch.AddRange(System.Text.Encoding.Default.GetBytes(t))
        Next
        idx.AddRange(BitConverter.GetBytes(CUShort(wch.Count)))
        File.WriteAllBytes(Path.Combine(campaignDir, name & ".idx"), idx.ToArray())
        File.WriteAllBytes(Path.Combine(campaignDir, name & ".wch"), wch.ToArray())
    End Sub

    ''' <summary>
    ''' The Lzss-packed form of data behind its header: for .obj the count (2), unpacked size (4)
    ''' and packed size (4); for .uni the packed size (4), count (2) and unpacked size (4); with no
    ''' count (.cmp) the packed size (4) and unpacked size (4).
    ''' </summary>
    Private Function Packed(ByVal data As Byte(), ByVal count As Short?, ByVal countFirst As Boolean) As Byte()
        Dim pack As Byte() = Lzss.Codec.Compress(data)
        Dim head As New List(Of Byte)
        If Not count.HasValue Then
            head.AddRange(BitConverter.GetBytes(pack.Length))
            head.AddRange(BitConverter.GetBytes(data.Length))
        ElseIf countFirst Then
            head.AddRange(BitConverter.GetBytes(count.Value))
            head.AddRange(BitConverter.GetBytes(data.Length))
            head.AddRange(BitConverter.GetBytes(pack.Length))
        Else
            head.AddRange(BitConverter.GetBytes(pack.Length))
            head.AddRange(BitConverter.GetBytes(count.Value))
            head.AddRange(BitConverter.GetBytes(data.Length))
        End If
        head.AddRange(pack)
        Return head.ToArray()
    End Function

End Module
