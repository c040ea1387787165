Imports BMSUtils

''' <summary>
''' Campaign records: each kind read from the bytes its writer gives and written again must give
''' the same bytes, for every file version whose layout differs; the archive's LZSS coding must
''' give back what it was given.
''' </summary>
Public Class CampaignRecordTests
    ''' <summary>
    ''' W builds record bytes and R parses them. Each test writes a record with W, reads it back
    ''' with R or the record's own constructor, writes the result again and compares the two byte
    ''' arrays.
    ''' </summary>
    Private ReadOnly W As New CreateByteArray()
    Private ReadOnly R As New ReadByteArray()

    ''' <summary>
    ''' Gives the unit part fields that are not zero, and two waypoints: one with a target and a
    ''' departure time, one with the designated targets.
    ''' </summary>
    Private Shared Sub FillUnit(ByVal u As Unit, ByVal type As UShort)
        u.entityType = type
        u.id = Id(9001, 2)
        u.x = 120 : u.y = -7 : u.z = 1.5F : u.owner = 3 : u.campId = 77 : u.spotted = 5
        u.roster = &H12345678 : u.unit_flags = -2 : u.dest_x = 11 : u.current_wp = 1 : u.name_id = 42
        u.target_id = Id(8, 9)
        ' Each waypoint starts from 31 zero bytes read at offset 0 with version 109. The fields
        ' set after it are the only values the writer has to carry: a target and times on the
        ' first waypoint, and the designated target slot 2 on the second.
        Dim wp1 As New Waypoint(New Byte(30) {}, 0, 109)
        wp1.haves = 3 : wp1.GridX = 10 : wp1.Arrive = 1000 : wp1.Depart = 2000 : wp1.Flags = 2048
        wp1.TargetID = Id(4, 0) : wp1.TargetBuilding = 6
        Dim wp2 As New Waypoint(New Byte(30) {}, 0, 109)
        wp2.haves = 4 : wp2.Action = 8 : wp2.DesignatedTargetID(2) = Id(5, 1) : wp2.DesignatedTargetBuilding(2) = 9
        u.waypoints = New Waypoint() {wp1, wp2}
    End Sub

    ''' <summary>
    ''' readLength is the length the parsed record says it consumed. If it differs from the written
    ''' length, the next record in a chain would be read from the wrong offset even when the
    ''' rewritten bytes match.
    ''' </summary>
    Private Shared Sub SameBytes(ByVal first As Byte(), ByVal again As Byte(), ByVal readLength As Integer)
        Assert.Equal(first.Length, readLength)
        Assert.Equal(first, again)
    End Sub

    <Fact>
    Public Sub ObjectiveAndDeltaRecordsRoundTripAndChain()
        ' These are the objective versions the test covers. For each one, an objective with link
        ' data, status bytes and radar data is written, chained and rewritten.
        For Each v In {19, 69, 73, 109}
            Dim o As New Objective(New Byte(199) {}, 0, v, 0)
            o.entityType = 117 : o.id = Id(12, 0) : o.x = 300 : o.obj_flags = &H80000001UI : o.nameId = 5
            o.fStatus = New Byte() {1, 2, 3}
            o.link_data = New Objective.LinkData() {New Objective.LinkData With {.costs = New Byte() {1, 2, 3, 4, 5, 6, 7}, .id = Id(13, 0)}}
            o.hasRadarData = 1 : o.detect_ratio(7) = 0.25F
            Dim n As Integer = 0
            ' n starts at 0 and must be 1 after writing the single objective. The writer updates
            ' it through the argument, so it must be reset before each call.
            Dim one = W.Objectives(o, v, n)
            ' Two copies are joined so that the reader has to find the second record's start from
            ' the first one's length. That is why back(1).Offset must equal one.Length.
            Dim two = one.Concat(one).ToArray()
            Dim back = R.Objectives(two, v)
            Assert.Equal(2, back.Length)
            Assert.Equal(1, n)
            ' Rewriting back(1), the copy read at a nonzero offset, shows that reading from inside
            ' a buffer gives the same fields as reading from its start.
            SameBytes(one, W.Objectives(back(1), v, n), back(0).Length)
            Assert.Equal(one.Length, back(1).Offset)
        Next

        ' Deltas at version 107 are chained the same way, and the second copy is again the one
        ' rewritten.
        Dim d As New ObjectiveDeltas With {.id = Id(12, 0), .owner = 2, .losses = 9, .fStatus = New Byte() {0, 3, 1, 1}}
        Dim db = W.ObjDeltas(d, 107)
        Dim dBack = R.ObjDeltas(db.Concat(db).ToArray(), 107)
        Assert.Equal(2, dBack.Length)
        SameBytes(db, W.ObjDeltas(dBack(1), 107), dBack(1).Length)
    End Sub

    <Fact>
    Public Sub SquadronRoundTripsInEachLayout()
        ' The name field exists from version 103 and texSet from 104. Below those versions, the
        ' reader gives "" and -1, not the values set here.
        For Each v In {70, 73, 100, 103, 104}
            Dim s As New Squadron(New Byte(2000) {}, 0, v, False)
            FillUnit(s, 140)
            s.fuel = 5000 : s.stores(3) = 12 : s.schedule(15) = -1 : s.airbase_id = Id(30, 0)
            ' pilots(47) and rating(15) are set so that the last entries of these arrays have to
            ' survive the round trip, not only the first.
            s.pilots(47).pilot_id = 511 : s.pilots(47).missions_flown = 20 : s.rating(15) = 7
            s.an_kills = 4 : s.squadron_patch = 2 : s.junk = 1 : s.squadronName = "Black Cats"
            s.squadronRetaskAt = 99 : s.texSet = 3
            Dim b = W.Squadron(s, v, False)
            Dim back As New Squadron(b, 0, v, False)
            SameBytes(b, W.Squadron(back, v, False), back.Length)
            Assert.Equal(511S, back.pilots(47).pilot_id)
            Assert.Equal(If(v >= 103, "Black Cats", ""), back.squadronName)
            Assert.Equal(If(v >= 104, 3S, -1S), back.texSet)
        Next
        ' Is104 reads and writes the version 104 layout whatever the version.
        Dim s104 As New Squadron(New Byte(2000) {}, 0, 73, False)
        FillUnit(s104, 140)
        Dim b104 = W.Squadron(s104, 73, True)
        ' Writing at version 73 with the flag set gives exactly the bytes of an unflagged version
        ' 104 write.
        Assert.Equal(W.Squadron(s104, 104, False), b104)
        ' Reading the flagged bytes back needs the same flag. The rewrite must then reproduce b104
        ' byte for byte.
        SameBytes(b104, W.Squadron(New Squadron(b104, 0, 73, True), 73, True), b104.Length)
    End Sub

    <Fact>
    Public Sub FlightAndPackageRoundTripInEachLayout()
        ' Designated target creators are kept from version 104 and Tacan data from 108. The
        ' asserts below check both sides of each boundary.
        For Each v In {73, 100, 104, 108}
            Dim f As New Flight(New Byte(400) {}, 0, v)
            FillUnit(f, 150)
            Dim ld As New F4Structs.LoadoutStruct
            ' ReDim gives 16 entries, indices 0 to 15. WeaponID(15) = 65535 checks the top of the
            ' unsigned range at the last slot.
            ReDim ld.WeaponID(15)
            ReDim ld.WeaponCount(15)
            ld.WeaponID(15) = 65535 : ld.WeaponCount(0) = 4
            ' Two copies of the same loadout. back.loadouts must come out as 2, so the count is
            ' written from the array's length.
            f.loadout = New F4Structs.LoadoutStruct() {ld, ld}
            f.package = Id(77, 1) : f.callsign_num = 3 : f.fuel_initial(3) = 9000 : f.laserCode(0) = 1688
            f.TacanChannel(1) = 59 : f.TacanBand(1) = 88
            Dim b = W.Flight(f, v)
            Dim back As New Flight(b, 0, v)
            SameBytes(b, W.Flight(back, v), back.Length)
            Assert.Equal(2, back.loadouts)
            ' The designated target set in FillUnit's second waypoint keeps creator_ 1 only from
            ' version 104. Older layouts read it back with creator_ 0.
            Assert.Equal(If(v >= 104, 1UI, 0UI), back.waypoints(1).DesignatedTargetID(2).creator_)
            Assert.Equal(If(v >= 108, CByte(59), CByte(0)), back.TacanChannel(1))
        Next

        Dim p As New Package(New Byte(400) {}, 0, 73)
        FillUnit(p, 160)
        p.element = New F4Structs.VU_ID() {Id(1, 0), Id(2, 0)}
        ' tpy and min_to are negative so that signed fields are checked. min_to must come back as
        ' CSByte -3.
        p.awacs = Id(3, 0) : p.tpy = -4 : p.tot = 123456 : p.mis_request.min_to = -3 : p.mis_request.slots(3) = 1
        Dim pb = W.Package(p, 73)
        Dim pBack As New Package(pb, 0, 73)
        SameBytes(pb, W.Package(pBack, 73), pBack.Length)
        ' elements is not set by hand. The reader counts 2 from the element array that was
        ' written.
        Assert.Equal(CByte(2), pBack.elements)
        Assert.Equal(CSByte(-3), pBack.mis_request.min_to)
    End Sub

    <Fact>
    Public Sub GroundAndNavalUnitsRoundTrip()
        ' Each ground and naval kind is checked at versions 70 and 73.
        For Each v In {70, 73}
            Dim bri As New Brigade(New Byte(1300) {}, 0, v)
            FillUnit(bri, 170)
            bri.division = 12 : bri.aobj = Id(4, 0) : bri.element = New F4Structs.VU_ID() {Id(20, 0), Id(21, 0), Id(22, 0)}
            Dim bb = W.Brigade(bri, v)
            Dim briBack As New Brigade(bb, 0, v)
            SameBytes(bb, W.Brigade(briBack, v), briBack.Length)
            Assert.Equal(CByte(3), briBack.elements)

            Dim bat As New Battalion(New Byte(1300) {}, 0, v)
            FillUnit(bat, 171)
            ' A three-byte path must come back at its own length for the rewritten bytes to match.
            bat.parent_id = Id(20, 0) : bat.orders = 2 : bat.morale = 80 : bat.path = New Byte() {1, 2, 7}
            Dim tb = W.Battalion(bat, v)
            Dim batBack As New Battalion(tb, 0, v)
            SameBytes(tb, W.Battalion(batBack, v), batBack.Length)

            Dim tf As New TaskForce(New Byte(400) {}, 0, v)
            FillUnit(tf, 180)
            tf.supply = 50 : tf.last_combat = 7
            Dim fb = W.TaskForce(tf, v)
            Dim tfBack As New TaskForce(fb, 0, v)
            SameBytes(fb, W.TaskForce(tfBack, v), tfBack.Length)
        Next
        ' Before version 71 current_wp takes one byte, before 70 there is no z.
        Dim b70 = W.TaskForce(New TaskForce(New Byte(400) {}, 0, 73), 70)
        ' The constructor version is 73 in both calls, so only the write version changes the
        ' length. The 70 record comes out exactly one byte shorter.
        Assert.Equal(W.TaskForce(New TaskForce(New Byte(400) {}, 0, 73), 73).Length - 1, b70.Length)
    End Sub

    <Fact>
    Public Sub TeamFileRoundTripsWithItsTaskingManagers()
        ' mission_priority is sized by Team.MissionTypes(v), so its length follows the version
        ' being tested.
        For Each v In {101, 102}
            Dim t As New Team()
            t.name = "Blue" : t.teamMotto = "Motto" : t.teamFlag = 4 : t.stance(7) = -1 : t.firstColonel = 300
            t.mission_priority = Enumerable.Repeat(CByte(9), Team.MissionTypes(v)).ToArray()
            t.bonusObjs(19) = Id(3, 3) : t.offensiveAirAction.actionType = 2 : t.airDefenseExperience = 70
            Dim atm As New AirTaskingManager With {.owner = 1, .sampleCycles = 3}
            atm.requests = New MissionRequest() {New MissionRequest With {.mission = 5, .tot = 77}}
            ' Only blue's air tasking manager is given. The ground and naval arrays are Nothing,
            ' and the second team is left at its defaults.
            Dim b = W.Team(New Team() {t, New Team()}, v, New AirTaskingManager() {atm}, Nothing, Nothing)
            Dim atms As AirTaskingManager() = Nothing, gtms As GroundTaskingManager() = Nothing, ntms As NavalTaskingManager() = Nothing
            Dim back = R.Team(b, v, atms, gtms, ntms)
            Assert.Equal(2, back.Length)
            Assert.Equal("Blue", back(0).name)
            Assert.Equal(CByte(5), atms(0).requests(0).mission)
            ' The reader fills atms, gtms and ntms through its arguments. Writing those arrays
            ' again must give the original bytes, even though the write started from Nothing for
            ' the ground and naval managers.
            Assert.Equal(b, W.Team(back, v, atms, gtms, ntms))
        Next
    End Sub

    <Fact>
    Public Sub CampaignFilesRoundTrip()
        Dim c As New F4Structs.CampaignClassDataType
        c.CurrentTime = 3600000 : c.TE_number_aircraft = New Integer() {1, 2, 3, 4, 5, 6, 7, 8}
        c.TheaterSizeX = 1024 : c.TheaterName = "Korea" : c.SaveFile = "te_new" : c.PlayerSquadronID = Id(5, 0)
        ' The 13 bytes are treated as opaque event data, with one entry counted. The round trip
        ' needs them unchanged.
        c.RecentEvents = New Byte() {1, 0, 2, 0, 3, 0, 0, 0, 1, 2, 0, 65, 66}
        c.NumRecentEventEntries = 1
        c.CampMap = New Byte() {1, 2, 3} : c.LastIndexNum = 40 : c.Tempo = 2 : c.CreationRand = -5
        c.SquadInfo = New F4Structs.SquadUIInfo() {New F4Structs.SquadUIInfo With {.x = 1.5F, .airbaseName = "Osan", .descriptionIndex = 9}}
        Dim info As New F4Structs.TeamBasicInfo With {.teamFlag = 1, .teamColor = 2, .teamName = "USA", .teamMotto = "m"}
        Dim cb = W.Cmp(New F4Structs.CampaignClassDataType() {c}, New F4Structs.TeamBasicInfo() {info}, 73)
        Dim teams As F4Structs.TeamBasicInfo() = Nothing
        Dim cBack = R.Cmp(cb, 73, teams)
        ' Only one TeamBasicInfo goes in, but R.Cmp returns 8 teams. Rewriting with those 8 must
        ' still give cb.
        Assert.Equal(cb, W.Cmp(New F4Structs.CampaignClassDataType() {cBack}, teams, 73))
        Assert.Equal(8, teams.Length)
        ' CampMapSize is derived on reading from the three CampMap bytes.
        Assert.Equal(CUShort(3), cBack.CampMapSize)

        Dim ev = W.EventFile(New CampEvent() {New CampEvent With {.id = 3, .status = 1}})
        Assert.Equal(ev, W.EventFile(R.EventFile(ev)))

        Dim pl = W.PilotsFile(New PilotInfo() {New PilotInfo With {.Usage = 2, .Voice = 1, .Photo = 9}},
                              New CallsignInfo() {New CallsignInfo With {.Usage = 1}, New CallsignInfo()})
        Dim calls As CallsignInfo() = Nothing
        Dim plBack = R.PilotsFile(pl, calls)
        Assert.Equal(pl, W.PilotsFile(plBack, calls))
        Assert.Equal(2, calls.Length)

        Dim pol = W.PoliticalFile(New F4Structs.PrimaryObjective() {New F4Structs.PrimaryObjective With {.id = Id(7, 0), .priority = New Short() {1, -1, 100}}}, 3)
        ' For one objective and the count 3 passed in, the file must be exactly 13 bytes. The
        ' priorities -1 and 100 must also survive the rewrite.
        Assert.Equal(2 + 8 + 3, pol.Length)
        Assert.Equal(pol, W.PoliticalFile(R.PoliticalFile(pol, 3), 3))

        Dim pst = W.Persistance(New F4Structs.PersistantObject() {New F4Structs.PersistantObject With {.x = 2.5F, .visType = 4, .flags = 1}}, 73)
        ' At version 73, one persistent object gives 4 + 24 bytes.
        Assert.Equal(4 + 24, pst.Length)
        Assert.Equal(pst, W.Persistance(R.Persistance(pst, 73), 73))

        Assert.Equal(103, R.Version(W.Version(103)))
    End Sub

    <Fact>
    Public Sub LzssGivesBackWhatItCompressed()
        ' The fixed seed 7 makes the random half of the data the same on every run.
        Dim rnd As New Random(7)
        Dim mixed(20000) As Byte
        For i As Integer = 0 To mixed.Length - 1
            ' In every 500 bytes, the first 250 repeat i Mod 7 and can be compressed, while the
            ' last 250 are random.
            mixed(i) = If(i Mod 500 < 250, CByte(i Mod 7), CByte(rnd.Next(256)))
        Next
        ' The inputs are an empty buffer, a single byte, a repeating text that ends on a byte
        ' outside the pattern, and the 20001 mixed bytes.
        For Each plain In {New Byte() {}, New Byte() {5}, System.Text.Encoding.ASCII.GetBytes("abcabcabcabcabcabcabcabcx"), mixed}
            Dim packed = Lzss.Codec.Compress(plain)
            Assert.Equal(plain, Lzss.Codec.Decompress(packed, plain.Length))
            ' Decompress must stop at the right place both when the output length is given and
            ' when it has to find the end itself.
            Assert.Equal(plain, Lzss.Codec.Decompress(packed))
        Next
        ' Since half of the mixed data is periodic, compression should get it below 75% of its
        ' size.
        Assert.True(Lzss.Codec.Compress(mixed).Length < mixed.Length * 0.75)
    End Sub

    <Fact>
    Public Sub LzssDecompressesAHandMadeBuffer()
        ' Flag 0000 0111: three literals, then a 6-byte match at window position 4078 (where the
        ' first literal went).
        Dim packed As Byte() = {&H7, &H41, &H42, &H43, &HEE, &HF3}
        ' 4078 is 0xEE joined with the high nibble F of 0xF3, giving 0xFEE. The length 6 is the
        ' low nibble 3 plus 3. The match reads from the position it is writing behind, so ABC
        ' repeats.
        Assert.Equal("ABCABCABC", System.Text.Encoding.ASCII.GetString(Lzss.Codec.Decompress(packed)))
        ' A match before anything is written copies the spaces the window starts with.
        Assert.Equal("   ", System.Text.Encoding.ASCII.GetString(Lzss.Codec.Decompress(New Byte() {0, 0, 0}, 3)))
    End Sub
End Class
