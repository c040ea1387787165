''' <summary>
''' A squadron record of the .uni file, after <see cref="Unit"/>: fuel (4), specialty (1), stores
''' (one count per weapon type: 600 before version 100, 1000 from 100), 48 pilots (10 each),
''' schedule (16 x 4), airbase_id (8), hot_spot (8), rating (16), aa/ag/as/an kills (2 each),
''' missions_flown (2), mission_score (2), total_losses (1), pilot_losses (1), squadron_patch (1);
''' from version 100 junk (1); from 103 campSpecificRating (16), squadronName (20),
''' squadronRetaskAt (4); from 104 texSet (2).
''' </summary>
Public Class Squadron
    Inherits Unit

    ''' <summary>
    ''' Each squadron record holds 48 pilot entries of 10 bytes each, 480 bytes in all. The
    ''' constructor and ToBytes both loop over this count, and it also sets the size of the pilots
    ''' array.
    ''' </summary>
    Public Const PILOTS_PER_SQUADRON As Integer = 48
    ''' <summary>
    ''' Sets the size of schedule: 16 Int32 slots, 64 bytes of the record.
    ''' </summary>
    Public Const VEHICLES_PER_UNIT As Integer = 16
    ''' <summary>
    ''' Gives the length of both rating and campSpecificRating, 16 bytes each.
    ''' </summary>
    Public Const NUM_AIR_ROLES As Integer = 16
    Public Const SQUADRON_NAME_SIZE As Integer = 20

    ''' <summary>
    ''' One pilot of the squadron: pilot_id (2), pilot_skill_and_rating (1), pilot_status (1),
    ''' aa_kills, ag_kills, as_kills, an_kills (1 each), missions_flown (2).
    ''' </summary>
    Public Structure Pilot
        Public pilot_id As Short
        Public pilot_skill_and_rating As Byte
        Public pilot_status As Byte
        Public aa_kills As Byte
        Public ag_kills As Byte
        Public as_kills As Byte
        Public an_kills As Byte
        Public missions_flown As Short
    End Structure

    Public fuel As Integer
    Public specialty As Byte
    ''' <summary>
    ''' Stays empty until the constructor fills it with MaxWeaponTypes(version) bytes. ToBytes asks
    ''' WriteFixed for that same count for the version it writes.
    ''' </summary>
    Public stores As Byte() = New Byte() {}
    ''' <summary>
    ''' Holds 48 default entries from the start so the constructor can fill them by index. Because
    ''' Pilot is a structure, an assignment such as pilots(i).pilot_id changes the array element in
    ''' place.
    ''' </summary>
    Public pilots As Pilot() = New Pilot(PILOTS_PER_SQUADRON - 1) {}
    Public schedule As Integer() = New Integer(VEHICLES_PER_UNIT - 1) {}
    Public airbase_id As F4Structs.VU_ID
    Public hot_spot As F4Structs.VU_ID
    Public rating As Byte() = New Byte(NUM_AIR_ROLES - 1) {}
    Public aa_kills As Short
    Public ag_kills As Short
    Public as_kills As Short
    Public an_kills As Short
    Public missions_flown As Short
    Public mission_score As Short
    Public total_losses As Byte
    Public pilot_losses As Byte
    Public squadron_patch As Byte
    Public junk As Byte
    ''' <summary>
    ''' Nothing for files before version 103, which have no such ratings.
    ''' </summary>
    Public campSpecificRating As Byte()
    ''' <summary>
    ''' Starts as 20 zero bytes. Records before version 103 never read a name, so this default is
    ''' what ToBytes writes if such a squadron is saved at 103 or later.
    ''' </summary>
    Private m_SquadronName As Byte() = New Byte(SQUADRON_NAME_SIZE - 1) {}
    Public squadronRetaskAt As UInteger
    ''' <summary>
    ''' The -1 stays for records read below version 104, which carry no texSet. ToBytes writes the
    ''' field only at 104 and later.
    ''' </summary>
    Public texSet As Short = -1

    ''' <summary>
    ''' The name as text; the stored field keeps SQUADRON_NAME_SIZE bytes.
    ''' </summary>
    Public Property squadronName() As String
        Get
            ' The text is built from the stored bytes on every read of the property, so
            ' m_SquadronName is the only copy of the name.
            Return BytesToText(m_SquadronName)
        End Get
        Set(ByVal value As String)
            ' Replaces the whole array with TextToBytes(value, SQUADRON_NAME_SIZE). ToBytes writes
            ' the name only for versions 103 and later, so a name set on an older-version record
            ' is not saved at that version.
            m_SquadronName = TextToBytes(value, SQUADRON_NAME_SIZE)
        End Set
    End Property

    ''' <summary>
    ''' Weapon types a squadron keeps stores of, in a file of the given version.
    ''' </summary>
    Public Shared Function MaxWeaponTypes(ByVal version As Integer) As Integer
        ' Version 99 gives 600 stores bytes and version 100 gives 1000. The constructor and
        ' ToBytes both call this, which keeps the read and written layouts alike for one version.
        Return If(version >= 100, 1000, 600)
    End Function

    ''' <summary>
    ''' Reads the squadron record at offset for file version version; Is104 reads it in the layout
    ''' of version 104 whatever version says.
    ''' </summary>
    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer, Optional ByVal Is104 As Boolean = False)
        ' Forcing 104 changes every version test below. For example, a version 100 record read
        ' with Is104 also takes the 40-byte block and texSet. ToBytes must get the same flag, or
        ' the written record differs in size from the one read.
        If Is104 Then version = 104
        ' Each Read call moves on through the bytes from offset, so the sequence of reads below is
        ' the record layout. Swapping two of them shifts every later field.
        Dim r As New CampRecordReader(bytes, offset)
        ' The Unit part comes first in the record, so it has to be read before any squadron field.
        ReadUnit(r, version)
        ' Size after the Unit part: 596 fixed bytes plus stores. Version 99 gives 1196. Version
        ' 100 adds 400 more stores bytes and junk, for 1597. Version 103 adds 40, for 1637, and
        ' version 104 adds texSet, for 1639.
        fuel = r.ReadInt32()
        specialty = r.ReadByte()
        stores = r.ReadBytes(MaxWeaponTypes(version))
        For i As Integer = 0 To PILOTS_PER_SQUADRON - 1
            pilots(i).pilot_id = r.ReadInt16()
            pilots(i).pilot_skill_and_rating = r.ReadByte()
            pilots(i).pilot_status = r.ReadByte()
            pilots(i).aa_kills = r.ReadByte()
            pilots(i).ag_kills = r.ReadByte()
            pilots(i).as_kills = r.ReadByte()
            pilots(i).an_kills = r.ReadByte()
            pilots(i).missions_flown = r.ReadInt16()
        Next
        For i As Integer = 0 To VEHICLES_PER_UNIT - 1
            schedule(i) = r.ReadInt32()
        Next
        airbase_id = r.ReadVuId()
        hot_spot = r.ReadVuId()
        ' ReadBytes gives a new 16-byte array, which replaces the preallocated one.
        rating = r.ReadBytes(NUM_AIR_ROLES)
        aa_kills = r.ReadInt16()
        ag_kills = r.ReadInt16()
        as_kills = r.ReadInt16()
        an_kills = r.ReadInt16()
        missions_flown = r.ReadInt16()
        mission_score = r.ReadInt16()
        total_losses = r.ReadByte()
        pilot_losses = r.ReadByte()
        squadron_patch = r.ReadByte()
        ' junk exists only from version 100, so earlier records leave it at 0.
        If version >= 100 Then junk = r.ReadByte()
        ' These 40 bytes exist from version 103. Below that, campSpecificRating stays Nothing,
        ' which ToBytes checks for.
        If version >= 103 Then
            campSpecificRating = r.ReadBytes(NUM_AIR_ROLES)
            m_SquadronName = r.ReadBytes(SQUADRON_NAME_SIZE)
            squadronRetaskAt = r.ReadUInt32()
        End If
        If version >= 104 Then texSet = r.ReadInt16()
        EndRead(r)
    End Sub

    ''' <summary>
    ''' Rebuilds the record in exactly the constructor's field order. A field added to one must be
    ''' added to the other at the same point and under the same version test, or the read and
    ''' written layouts differ.
    ''' </summary>
    Friend Function ToBytes(ByVal version As Integer, ByVal Is104 As Boolean) As Byte()
        ' Same override as the constructor. CreateByteArray.Squadron passes the flag through
        ' unchanged.
        If Is104 Then version = 104
        Dim w As New CampRecordWriter()
        WriteUnit(w, version)
        w.WriteInt32(fuel)
        w.WriteByte(specialty)
        ' The count follows the version being written. Saving a record read at version 99 as
        ' version 100 therefore asks WriteFixed for 1000 bytes from the 600 that were read.
        w.WriteFixed(stores, MaxWeaponTypes(version))
        For i As Integer = 0 To PILOTS_PER_SQUADRON - 1
            ' pilots is a public field and can be set to Nothing or to a shorter array. Missing
            ' entries are written as a zero Pilot, so the record still holds 48 pilots, 480 bytes.
            Dim p As Pilot = If(pilots IsNot Nothing AndAlso i < pilots.Length, pilots(i), New Pilot())
            w.WriteInt16(p.pilot_id)
            w.WriteByte(p.pilot_skill_and_rating)
            w.WriteByte(p.pilot_status)
            w.WriteByte(p.aa_kills)
            w.WriteByte(p.ag_kills)
            w.WriteByte(p.as_kills)
            w.WriteByte(p.an_kills)
            w.WriteInt16(p.missions_flown)
        Next
        For i As Integer = 0 To VEHICLES_PER_UNIT - 1
            ' A missing or short schedule likewise writes 0 for each absent slot, keeping 16 Int32
            ' values.
            w.WriteInt32(If(schedule IsNot Nothing AndAlso i < schedule.Length, schedule(i), 0))
        Next
        w.WriteVuId(airbase_id)
        w.WriteVuId(hot_spot)
        w.WriteFixed(rating, NUM_AIR_ROLES)
        w.WriteInt16(aa_kills)
        w.WriteInt16(ag_kills)
        w.WriteInt16(as_kills)
        w.WriteInt16(an_kills)
        w.WriteInt16(missions_flown)
        w.WriteInt16(mission_score)
        w.WriteByte(total_losses)
        w.WriteByte(pilot_losses)
        w.WriteByte(squadron_patch)
        If version >= 100 Then w.WriteByte(junk)
        If version >= 103 Then
            ' A squadron from an older file has no ratings yet: 255 stands for "no limit".
            If campSpecificRating Is Nothing Then
                ' A record read from a file before version 103 never set campSpecificRating, so
                ' saving it at 103 or later builds these 16 bytes here.
                Dim none(NUM_AIR_ROLES - 1) As Byte
                For i As Integer = 0 To none.Length - 1
                    none(i) = 255
                Next
                w.WriteBytes(none)
            Else
                w.WriteFixed(campSpecificRating, NUM_AIR_ROLES)
            End If
            w.WriteFixed(m_SquadronName, SQUADRON_NAME_SIZE)
            w.WriteUInt32(squadronRetaskAt)
        End If
        If version >= 104 Then w.WriteInt16(texSet)
        Return w.ToArray()
    End Function
End Class

''' <summary>
''' A flight record of the .uni file, after <see cref="Unit"/>: fuel_burnt (4), last_move (4),
''' last_combat (4), time_on_target (4), mission_over_time (4), mission_target (8), loadouts (1),
''' loadouts x loadout (16 weapon ids x 2, 16 counts x 1), mission, old_mission, last_direction,
''' priority, mission_id, eval_flags, mission_context (1 each), package (8), squadron (8),
''' requester (8), slots, pilots, plane_stats, player_slots (4 x 1 each), last_player_slot (1),
''' callsign_id (1), callsign_num (1); from version 100 fuel_initial (4 x 4) and laserCode (4 x 4);
''' from 108 TacanChannel (4 x 1) and TacanBand (4 x 1).
''' </summary>
Public Class Flight
    Inherits Unit

    ''' <summary>
    ''' Ties the per-loadout hardpoint count to CampLib.HARDPOINT_MAX, 16. Each loadout is then 16
    ''' two-byte weapon ids plus 16 one-byte counts, 48 bytes.
    ''' </summary>
    Public Const HARDPOINT_MAX As Integer = CampLib.HARDPOINT_MAX
    Public Const PILOTS_PER_FLIGHT As Integer = 4

    Public fuel_burnt As Integer
    Public last_move As UInteger
    Public last_combat As UInteger
    Public time_on_target As UInteger
    Public mission_over_time As UInteger
    Public mission_target As F4Structs.VU_ID
    ''' <summary>
    ''' Holds the count byte as read. ToBytes writes loadout.Length instead, so changing the loadout
    ''' array alone changes the count saved.
    ''' </summary>
    Public loadouts As Integer
    Public loadout As F4Structs.LoadoutStruct() = New F4Structs.LoadoutStruct() {}
    Public mission As Byte
    Public old_mission As Byte
    Public last_direction As Byte
    Public priority As Byte
    Public mission_id As Byte
    Public eval_flags As Byte
    Public mission_context As Byte
    Public package As F4Structs.VU_ID
    Public squadron As F4Structs.VU_ID
    Public requester As F4Structs.VU_ID
    Public slots As Byte() = New Byte(PILOTS_PER_FLIGHT - 1) {}
    Public pilots As Byte() = New Byte(PILOTS_PER_FLIGHT - 1) {}
    Public plane_stats As Byte() = New Byte(PILOTS_PER_FLIGHT - 1) {}
    Public player_slots As Byte() = New Byte(PILOTS_PER_FLIGHT - 1) {}
    Public last_player_slot As Byte
    Public callsign_id As Byte
    Public callsign_num As Byte
    ''' <summary>
    ''' These four-entry arrays keep their zeros for records read below version 100, as do
    ''' TacanChannel and TacanBand below 108. ToBytes writes them only under the same version tests.
    ''' </summary>
    Public fuel_initial As Integer() = New Integer(PILOTS_PER_FLIGHT - 1) {}
    Public laserCode As Integer() = New Integer(PILOTS_PER_FLIGHT - 1) {}
    Public TacanChannel As Byte() = New Byte(PILOTS_PER_FLIGHT - 1) {}
    Public TacanBand As Byte() = New Byte(PILOTS_PER_FLIGHT - 1) {}

    ''' <summary>
    ''' There is no Is104 override here; the version alone chooses the optional tails. Size after
    ''' the Unit part: 79 bytes plus 48 per loadout, 32 more from version 100 and 8 more from 108.
    ''' Two loadouts in a version 108 file take 79 + 96 + 32 + 8 = 215 bytes.
    ''' </summary>
    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Dim r As New CampRecordReader(bytes, offset)
        ReadUnit(r, version)
        fuel_burnt = r.ReadInt32()
        last_move = r.ReadUInt32()
        last_combat = r.ReadUInt32()
        time_on_target = r.ReadUInt32()
        mission_over_time = r.ReadUInt32()
        mission_target = r.ReadVuId()
        loadouts = r.ReadByte()
        ' A count of 0 gives New LoadoutStruct(-1) {}, an empty array, and the loop below does not
        ' run.
        loadout = New F4Structs.LoadoutStruct(loadouts - 1) {}
        For i As Integer = 0 To loadouts - 1
            ' Each element's two arrays are sized to HARDPOINT_MAX here, before the reads fill
            ' them by index.
            ReDim loadout(i).WeaponID(HARDPOINT_MAX - 1)
            ReDim loadout(i).WeaponCount(HARDPOINT_MAX - 1)
            ' All 16 weapon ids come first, then all 16 counts, not interleaved. ToBytes writes
            ' them in the same two runs.
            For h As Integer = 0 To HARDPOINT_MAX - 1
                loadout(i).WeaponID(h) = r.ReadUInt16()
            Next
            For h As Integer = 0 To HARDPOINT_MAX - 1
                loadout(i).WeaponCount(h) = r.ReadByte()
            Next
        Next
        mission = r.ReadByte()
        old_mission = r.ReadByte()
        last_direction = r.ReadByte()
        priority = r.ReadByte()
        mission_id = r.ReadByte()
        eval_flags = r.ReadByte()
        mission_context = r.ReadByte()
        package = r.ReadVuId()
        squadron = r.ReadVuId()
        requester = r.ReadVuId()
        slots = r.ReadBytes(PILOTS_PER_FLIGHT)
        pilots = r.ReadBytes(PILOTS_PER_FLIGHT)
        plane_stats = r.ReadBytes(PILOTS_PER_FLIGHT)
        player_slots = r.ReadBytes(PILOTS_PER_FLIGHT)
        last_player_slot = r.ReadByte()
        callsign_id = r.ReadByte()
        callsign_num = r.ReadByte()
        If version >= 100 Then
            For i As Integer = 0 To PILOTS_PER_FLIGHT - 1
                fuel_initial(i) = r.ReadInt32()
            Next
            For i As Integer = 0 To PILOTS_PER_FLIGHT - 1
                laserCode(i) = r.ReadInt32()
            Next
        End If
        If version >= 108 Then
            TacanChannel = r.ReadBytes(PILOTS_PER_FLIGHT)
            TacanBand = r.ReadBytes(PILOTS_PER_FLIGHT)
        End If
        EndRead(r)
    End Sub

    Friend Function ToBytes(ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        WriteUnit(w, version)
        w.WriteInt32(fuel_burnt)
        w.WriteUInt32(last_move)
        w.WriteUInt32(last_combat)
        w.WriteUInt32(time_on_target)
        w.WriteUInt32(mission_over_time)
        w.WriteVuId(mission_target)
        ' A loadout of Nothing is written as a count of 0 with no loadout data after it.
        Dim lds As F4Structs.LoadoutStruct() = If(loadout, New F4Structs.LoadoutStruct() {})
        w.WriteByte(CByte(lds.Length))
        For Each ld As F4Structs.LoadoutStruct In lds
            For h As Integer = 0 To HARDPOINT_MAX - 1
                ' A WeaponID array that is Nothing or shorter than 16 gives 0 for the missing
                ' hardpoints. Masking with &HFFFF keeps the value within the UInt16 range, so
                ' 65537 would be written as 1.
                Dim wid As Integer = If(ld.WeaponID IsNot Nothing AndAlso h < ld.WeaponID.Length, CInt(ld.WeaponID(h)), 0)
                w.WriteUInt16(CUShort(wid And &HFFFF))
            Next
            For h As Integer = 0 To HARDPOINT_MAX - 1
                ' Counts are handled the same way but masked to one byte, so 300 would be written
                ' as 44.
                Dim cnt As Integer = If(ld.WeaponCount IsNot Nothing AndAlso h < ld.WeaponCount.Length, CInt(ld.WeaponCount(h)), 0)
                w.WriteByte(CByte(cnt And &HFF))
            Next
        Next
        w.WriteByte(mission)
        w.WriteByte(old_mission)
        w.WriteByte(last_direction)
        w.WriteByte(priority)
        w.WriteByte(mission_id)
        w.WriteByte(eval_flags)
        w.WriteByte(mission_context)
        w.WriteVuId(package)
        w.WriteVuId(squadron)
        w.WriteVuId(requester)
        w.WriteFixed(slots, PILOTS_PER_FLIGHT)
        w.WriteFixed(pilots, PILOTS_PER_FLIGHT)
        w.WriteFixed(plane_stats, PILOTS_PER_FLIGHT)
        w.WriteFixed(player_slots, PILOTS_PER_FLIGHT)
        w.WriteByte(last_player_slot)
        w.WriteByte(callsign_id)
        w.WriteByte(callsign_num)
        If version >= 100 Then
            For i As Integer = 0 To PILOTS_PER_FLIGHT - 1
                w.WriteInt32(fuel_initial(i))
            Next
            For i As Integer = 0 To PILOTS_PER_FLIGHT - 1
                w.WriteInt32(laserCode(i))
            Next
        End If
        If version >= 108 Then
            w.WriteFixed(TacanChannel, PILOTS_PER_FLIGHT)
            w.WriteFixed(TacanBand, PILOTS_PER_FLIGHT)
        End If
        Return w.ToArray()
    End Function
End Class

''' <summary>
''' A package record of the .uni file, after <see cref="Unit"/>: elements (1), elements x flight
''' id (8), interceptor, awacs, jstar, ecm, tanker (8 each), wait_cycles (1), requests (2),
''' responses (2), package_flags (4), caps (2), iax, iay, eax, eay, bpx, bpy, tpx, tpy (2 each),
''' takeoff, tp_time, tot, land_time (4 each), then the package's mission request
''' (<see cref="MissionRequest"/>).
''' </summary>
Public Class Package
    Inherits Unit

    ''' <summary>
    ''' Holds the count byte as read. ToBytes takes the count from element.Length instead.
    ''' </summary>
    Public elements As Byte
    Public element As F4Structs.VU_ID() = New F4Structs.VU_ID() {}
    Public interceptor As F4Structs.VU_ID
    Public awacs As F4Structs.VU_ID
    Public jstar As F4Structs.VU_ID
    Public ecm As F4Structs.VU_ID
    Public tanker As F4Structs.VU_ID
    Public wait_cycles As Byte
    Public requests As Short
    Public responses As Short
    Public package_flags As Integer
    Public caps As Short
    Public iax As Short
    Public iay As Short
    Public eax As Short
    Public eay As Short
    Public bpx As Short
    Public bpy As Short
    Public tpx As Short
    Public tpy As Short
    Public takeoff As UInteger
    Public tp_time As UInteger
    Public tot As UInteger
    Public land_time As UInteger
    Public mis_request As New MissionRequest()

    ''' <summary>
    ''' Only ReadUnit sees the version; the package fields have no version tests. Size after the
    ''' Unit part: 1 + 8 per element + 40 for the five ids + 43 for the counters, positions and
    ''' times + 71 for the request. With 3 elements that is 179 bytes.
    ''' </summary>
    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Dim r As New CampRecordReader(bytes, offset)
        ReadUnit(r, version)
        elements = r.ReadByte()
        ' Zero elements give an empty array, and the loop reads nothing.
        element = New F4Structs.VU_ID(elements - 1) {}
        For i As Integer = 0 To elements - 1
            element(i) = r.ReadVuId()
        Next
        interceptor = r.ReadVuId()
        awacs = r.ReadVuId()
        jstar = r.ReadVuId()
        ecm = r.ReadVuId()
        tanker = r.ReadVuId()
        wait_cycles = r.ReadByte()
        requests = r.ReadInt16()
        responses = r.ReadInt16()
        package_flags = r.ReadInt32()
        caps = r.ReadInt16()
        iax = r.ReadInt16()
        iay = r.ReadInt16()
        eax = r.ReadInt16()
        eay = r.ReadInt16()
        bpx = r.ReadInt16()
        bpy = r.ReadInt16()
        tpx = r.ReadInt16()
        tpy = r.ReadInt16()
        takeoff = r.ReadUInt32()
        tp_time = r.ReadUInt32()
        tot = r.ReadUInt32()
        land_time = r.ReadUInt32()
        ' The Friend constructor reads from this same reader, so the request continues right after
        ' land_time and consumes its 71 bytes before EndRead.
        mis_request = New MissionRequest(r)
        EndRead(r)
    End Sub

    Friend Function ToBytes(ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        WriteUnit(w, version)
        ' Nothing counts as no elements. The count byte written is element.Length, not the
        ' elements field.
        Dim els As F4Structs.VU_ID() = If(element, New F4Structs.VU_ID() {})
        w.WriteByte(CByte(els.Length))
        For Each e As F4Structs.VU_ID In els
            w.WriteVuId(e)
        Next
        w.WriteVuId(interceptor)
        w.WriteVuId(awacs)
        w.WriteVuId(jstar)
        w.WriteVuId(ecm)
        w.WriteVuId(tanker)
        w.WriteByte(wait_cycles)
        w.WriteInt16(requests)
        w.WriteInt16(responses)
        w.WriteInt32(package_flags)
        w.WriteInt16(caps)
        w.WriteInt16(iax)
        w.WriteInt16(iay)
        w.WriteInt16(eax)
        w.WriteInt16(eay)
        w.WriteInt16(bpx)
        w.WriteInt16(bpy)
        w.WriteInt16(tpx)
        w.WriteInt16(tpy)
        w.WriteUInt32(takeoff)
        w.WriteUInt32(tp_time)
        w.WriteUInt32(tot)
        w.WriteUInt32(land_time)
        ' If mis_request was set to Nothing, a new default request is written, so the record still
        ' ends with the full 71 bytes.
        Dim mr As MissionRequest = If(mis_request, New MissionRequest())
        mr.Write(w)
        Return w.ToArray()
    End Function
End Class

''' <summary>
''' A mission request (held by a package, and listed by a team's air tasking manager): requesterID,
''' targetID, secondaryID, pakID (8 each), who, vs (1 each), tot (4), tx, ty (2 each), flags (4),
''' caps, target_num, speed, match_strength, priority (2 each), tot_type, action_type, mission,
''' aircraft, context, roe_check, delayed, start_block, final_block (1 each), slots (4 x 1),
''' min_to, max_to (1 each, signed): 71 bytes.
''' </summary>
Public Class MissionRequest
    ''' <summary>
    ''' The sum of the field sizes read below: 32 for the four ids, then 2, 4, 4, 4, 10, 9, 4 and 2.
    ''' </summary>
    Public Const SIZE As Integer = 71

    Public requesterID As F4Structs.VU_ID
    Public targetID As F4Structs.VU_ID
    Public secondaryID As F4Structs.VU_ID
    Public pakID As F4Structs.VU_ID
    Public who As Byte
    Public vs As Byte
    Public tot As UInteger
    Public tx As Short
    Public ty As Short
    Public flags As UInteger
    Public caps As Short
    Public target_num As Short
    Public speed As Short
    Public match_strength As Short
    Public priority As Short
    Public tot_type As Byte
    Public action_type As Byte
    Public mission As Byte
    Public aircraft As Byte
    Public context As Byte
    Public roe_check As Byte
    Public delayed As Byte
    Public start_block As Byte
    Public final_block As Byte
    Public slots As Byte() = New Byte(3) {}
    Public min_to As SByte
    Public max_to As SByte

    ''' <summary>
    ''' Leaves every field at its default and slots at four zero bytes. Package uses it as the
    ''' field's initial value and when mis_request is Nothing at write time.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer)
        ' Starts a fresh reader at offset, for a request read on its own rather than inside a
        ' package record.
        Me.New(New CampRecordReader(bytes, offset))
    End Sub

    ''' <summary>
    ''' Takes a reader that is already positioned, so Package can read its request in the same pass.
    ''' These reads advance that shared reader by 71 bytes.
    ''' </summary>
    Friend Sub New(ByVal r As CampRecordReader)
        requesterID = r.ReadVuId()
        targetID = r.ReadVuId()
        secondaryID = r.ReadVuId()
        pakID = r.ReadVuId()
        who = r.ReadByte()
        vs = r.ReadByte()
        tot = r.ReadUInt32()
        tx = r.ReadInt16()
        ty = r.ReadInt16()
        flags = r.ReadUInt32()
        caps = r.ReadInt16()
        target_num = r.ReadInt16()
        speed = r.ReadInt16()
        match_strength = r.ReadInt16()
        priority = r.ReadInt16()
        tot_type = r.ReadByte()
        action_type = r.ReadByte()
        mission = r.ReadByte()
        aircraft = r.ReadByte()
        context = r.ReadByte()
        roe_check = r.ReadByte()
        delayed = r.ReadByte()
        start_block = r.ReadByte()
        final_block = r.ReadByte()
        slots = r.ReadBytes(4)
        ' min_to and max_to are read as signed bytes, so their range is -128 to 127.
        min_to = r.ReadSByte()
        max_to = r.ReadSByte()
    End Sub

    ''' <summary>
    ''' Writes the fields in the constructor's order. A field added to one must be added to the
    ''' other at the same point.
    ''' </summary>
    Friend Sub Write(ByVal w As CampRecordWriter)
        w.WriteVuId(requesterID)
        w.WriteVuId(targetID)
        w.WriteVuId(secondaryID)
        w.WriteVuId(pakID)
        w.WriteByte(who)
        w.WriteByte(vs)
        w.WriteUInt32(tot)
        w.WriteInt16(tx)
        w.WriteInt16(ty)
        w.WriteUInt32(flags)
        w.WriteInt16(caps)
        w.WriteInt16(target_num)
        w.WriteInt16(speed)
        w.WriteInt16(match_strength)
        w.WriteInt16(priority)
        w.WriteByte(tot_type)
        w.WriteByte(action_type)
        w.WriteByte(mission)
        w.WriteByte(aircraft)
        w.WriteByte(context)
        w.WriteByte(roe_check)
        w.WriteByte(delayed)
        w.WriteByte(start_block)
        w.WriteByte(final_block)
        ' slots is handed to WriteFixed with 4, the count the reader takes, even if the array was
        ' replaced by one of another length.
        w.WriteFixed(slots, 4)
        w.WriteSByte(min_to)
        w.WriteSByte(max_to)
    End Sub
End Class

Partial Public Class CreateByteArray
    ''' <summary>
    ''' The bytes of one squadron record of the .uni file (Is104: in the version 104 layout).
    ''' </summary>
    Public Function Squadron(ByVal unit As Unit, ByVal version As Integer, ByVal Is104 As Boolean) As Byte()
        ' DirectCast throws InvalidCastException when unit is not a Squadron, so the caller must
        ' choose the function that matches the record's type.
        Return DirectCast(unit, Global.BMSUtils.Squadron).ToBytes(version, Is104)
    End Function

    ''' <summary>
    ''' The bytes of one flight record of the .uni file.
    ''' </summary>
    Public Function Flight(ByVal unit As Unit, ByVal version As Integer) As Byte()
        ' Needs unit to be a Flight; the version is passed through to choose the optional tails.
        Return DirectCast(unit, Global.BMSUtils.Flight).ToBytes(version)
    End Function

    ''' <summary>
    ''' The bytes of one package record of the .uni file.
    ''' </summary>
    Public Function Package(ByVal unit As Unit, ByVal version As Integer) As Byte()
        ' Needs unit to be a Package; the version reaches only the Unit part.
        Return DirectCast(unit, Global.BMSUtils.Package).ToBytes(version)
    End Function
End Class
