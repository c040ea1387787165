''' <summary>
''' One team record of the .tea file: id (8), entityType (2), who (1), cteam (1), flags (2),
''' member (8 x 1), stance (8 x 2), firstColonel, firstCommander, firstWingman, lastWingman
''' (2 each), playerRating (4), lastPlayerMission (4), currentStats and startStats
''' (<see cref="TeamStatus"/>, 16 each), reinforcement (2), bonusObjs (20 x 8), bonusTime (20 x 4),
''' objtype_priority (36), unittype_priority (20), mission_priority (41 before version 102, 50
''' from 102), max_vehicle (4), teamFlag (1), teamColor (1), equipment (1), name (20),
''' teamMotto (200), groundAction (<see cref="TeamGndAction"/>, 19), defensiveAirAction and
''' offensiveAirAction (<see cref="TeamAirAction"/>, 25 each), airExperience,
''' airDefenseExperience, groundExperience, navalExperience (1 each).
''' </summary>
Public Class Team
    ''' <summary>
    ''' Widths of the fixed arrays in the record. The constructor and Write both loop and size by
    ''' these values, so changing one changes the layout in both directions at once. NUM_COUNS sizes
    ''' both member and stance.
    ''' </summary>
    Public Const NUM_COUNS As Integer = 8
    Public Const MAX_BONUSES As Integer = 20
    Public Const MAX_TGTTYPE As Integer = 36
    Public Const MAX_UNITTYPE As Integer = 20
    Public Const MAX_TEAM_NAME_SIZE As Integer = 20
    Public Const MAX_MOTTO_SIZE As Integer = 200

    ''' <summary>
    ''' Mission types a team holds a priority for in a file of the given version.
    ''' </summary>
    Public Shared Function MissionTypes(ByVal version As Integer) As Integer
        ' The constructor and Write both take the mission_priority width from here. For example,
        ' version 101 gives 41 bytes and version 102 gives 50. Because of this, a record's length
        ' depends on the version argument given to each side.
        Return If(version < 102, 41, 50)
    End Function

    Public id As F4Structs.VU_ID
    Public entityType As UShort
    Public who As Byte
    Public cteam As Byte
    Public flags As Short
    ''' <summary>
    ''' The constructor replaces member with the array from ReadBytes. By contrast, stance below is
    ''' filled in place, so its initializer decides its length.
    ''' </summary>
    Public member As Byte() = New Byte(NUM_COUNS - 1) {}
    Public stance As Short() = New Short(NUM_COUNS - 1) {}
    Public firstColonel As Short
    Public firstCommander As Short
    Public firstWingman As Short
    Public lastWingman As Short
    Public playerRating As Single
    Public lastPlayerMission As UInteger
    Public currentStats As New TeamStatus()
    Public startStats As New TeamStatus()
    Public reinforcement As Short
    ''' <summary>
    ''' bonusObjs and bonusTime are parallel arrays indexed by the same bonus slot. They are stored
    ''' as two separate runs: all 20 ids, then all 20 times. Write indexes both from 0 to
    ''' MAX_BONUSES - 1 without a check, so each must hold at least 20 entries.
    ''' </summary>
    Public bonusObjs As F4Structs.VU_ID() = New F4Structs.VU_ID(MAX_BONUSES - 1) {}
    Public bonusTime As UInteger() = New UInteger(MAX_BONUSES - 1) {}
    Public objtype_priority As Byte() = New Byte(MAX_TGTTYPE - 1) {}
    Public unittype_priority As Byte() = New Byte(MAX_UNITTYPE - 1) {}
    ''' <summary>
    ''' The default array has room for 50 entries, the count used from version 102 on. A read record
    ''' instead holds MissionTypes(version) bytes, so an older file leaves 41.
    ''' </summary>
    Public mission_priority As Byte() = New Byte(49) {}
    Public max_vehicle As Byte() = New Byte(3) {}
    Public teamFlag As Byte
    Public teamColor As Byte
    Public equipment As Byte
    ''' <summary>
    ''' Name and motto are kept as raw bytes. A record that was read therefore writes back the bytes
    ''' it came with, unless the name or teamMotto property is set.
    ''' </summary>
    Private m_Name As Byte() = New Byte(MAX_TEAM_NAME_SIZE - 1) {}
    Private m_Motto As Byte() = New Byte(MAX_MOTTO_SIZE - 1) {}
    Public groundAction As New TeamGndAction()
    Public defensiveAirAction As New TeamAirAction()
    Public offensiveAirAction As New TeamAirAction()
    Public airExperience As Byte
    Public airDefenseExperience As Byte
    Public groundExperience As Byte
    Public navalExperience As Byte

    ''' <summary>
    ''' Only the byte-array constructor sets this field. A team built with New() reports a Length of
    ''' 0.
    ''' </summary>
    Private m_Length As Integer

    ''' <summary>
    ''' The team name as text; the file keeps MAX_TEAM_NAME_SIZE bytes.
    ''' </summary>
    Public Property name() As String
        Get
            Return BytesToText(m_Name)
        End Get
        Set(ByVal value As String)
            m_Name = TextToBytes(value, MAX_TEAM_NAME_SIZE)
        End Set
    End Property

    ''' <summary>
    ''' The team motto as text; the file keeps MAX_MOTTO_SIZE bytes.
    ''' </summary>
    Public Property teamMotto() As String
        Get
            Return BytesToText(m_Motto)
        End Get
        Set(ByVal value As String)
            m_Motto = TextToBytes(value, MAX_MOTTO_SIZE)
        End Set
    End Property

    ''' <summary>
    ''' Bytes the record took in the array it was read from.
    ''' </summary>
    Public ReadOnly Property Length() As Integer
        Get
            ' ReadByteArray.Team uses this to move its own reader past the team record, because
            ' the record is parsed by a separate reader over the same array. By the sizes in the
            ' class summary, this comes to 734 bytes from version 102 and 725 bytes before it.
            Return m_Length
        End Get
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Reads every field in file order, starting at offset. The order of reads must match Write
    ''' field for field, or a read-then-write round trip shifts every later field. The version only
    ''' changes the mission_priority width, which is the 9-byte difference between the two lengths.
    ''' </summary>
    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Dim r As New CampRecordReader(bytes, offset)
        id = r.ReadVuId()
        entityType = r.ReadUInt16()
        who = r.ReadByte()
        cteam = r.ReadByte()
        flags = r.ReadInt16()
        member = r.ReadBytes(NUM_COUNS)
        ' stance is filled in the array created by its field initializer, so after reading it has
        ' exactly NUM_COUNS entries.
        For i As Integer = 0 To NUM_COUNS - 1
            stance(i) = r.ReadInt16()
        Next
        firstColonel = r.ReadInt16()
        firstCommander = r.ReadInt16()
        firstWingman = r.ReadInt16()
        lastWingman = r.ReadInt16()
        playerRating = r.ReadSingle()
        lastPlayerMission = r.ReadUInt32()
        ' The nested records read from the same reader and move it forward. This is why
        ' currentStats must be read before startStats, and the actions in ground, defensive,
        ' offensive order.
        currentStats = New TeamStatus(r)
        startStats = New TeamStatus(r)
        reinforcement = r.ReadInt16()
        For i As Integer = 0 To MAX_BONUSES - 1
            bonusObjs(i) = r.ReadVuId()
        Next
        For i As Integer = 0 To MAX_BONUSES - 1
            bonusTime(i) = r.ReadUInt32()
        Next
        objtype_priority = r.ReadBytes(MAX_TGTTYPE)
        unittype_priority = r.ReadBytes(MAX_UNITTYPE)
        mission_priority = r.ReadBytes(MissionTypes(version))
        max_vehicle = r.ReadBytes(4)
        teamFlag = r.ReadByte()
        teamColor = r.ReadByte()
        equipment = r.ReadByte()
        m_Name = r.ReadBytes(MAX_TEAM_NAME_SIZE)
        m_Motto = r.ReadBytes(MAX_MOTTO_SIZE)
        groundAction = New TeamGndAction(r)
        defensiveAirAction = New TeamAirAction(r)
        offensiveAirAction = New TeamAirAction(r)
        airExperience = r.ReadByte()
        airDefenseExperience = r.ReadByte()
        groundExperience = r.ReadByte()
        navalExperience = r.ReadByte()
        ' Position minus starting offset gives the bytes this record took. ReadByteArray.Team
        ' passes r.Pos as the offset, so both readers count positions in the same array.
        m_Length = r.Pos - offset
    End Sub

    ''' <summary>
    ''' Writes the fields in the same order as the constructor reads them. The version should be the
    ''' one the output file is written under, since it sets the mission_priority width.
    ''' </summary>
    Friend Sub Write(ByVal w As CampRecordWriter, ByVal version As Integer)
        w.WriteVuId(id)
        w.WriteUInt16(entityType)
        w.WriteByte(who)
        w.WriteByte(cteam)
        w.WriteInt16(flags)
        w.WriteFixed(member, NUM_COUNS)
        For i As Integer = 0 To NUM_COUNS - 1
            ' A stance array that is Nothing or too short writes 0 for each missing entry. That
            ' way exactly NUM_COUNS Int16 values always go out and the rest of the record stays
            ' aligned.
            w.WriteInt16(If(stance IsNot Nothing AndAlso i < stance.Length, stance(i), 0S))
        Next
        w.WriteInt16(firstColonel)
        w.WriteInt16(firstCommander)
        w.WriteInt16(firstWingman)
        w.WriteInt16(lastWingman)
        w.WriteSingle(playerRating)
        w.WriteUInt32(lastPlayerMission)
        ' The nested stats and action objects are called without a Nothing check, so these fields
        ' must not be set to Nothing before writing.
        currentStats.Write(w)
        startStats.Write(w)
        w.WriteInt16(reinforcement)
        For i As Integer = 0 To MAX_BONUSES - 1
            w.WriteVuId(bonusObjs(i))
        Next
        For i As Integer = 0 To MAX_BONUSES - 1
            w.WriteUInt32(bonusTime(i))
        Next
        w.WriteFixed(objtype_priority, MAX_TGTTYPE)
        w.WriteFixed(unittype_priority, MAX_UNITTYPE)
        w.WriteFixed(mission_priority, MissionTypes(version))
        w.WriteFixed(max_vehicle, 4)
        w.WriteByte(teamFlag)
        w.WriteByte(teamColor)
        w.WriteByte(equipment)
        w.WriteFixed(m_Name, MAX_TEAM_NAME_SIZE)
        w.WriteFixed(m_Motto, MAX_MOTTO_SIZE)
        groundAction.Write(w)
        defensiveAirAction.Write(w)
        offensiveAirAction.Write(w)
        w.WriteByte(airExperience)
        w.WriteByte(airDefenseExperience)
        w.WriteByte(groundExperience)
        w.WriteByte(navalExperience)
    End Sub
End Class

''' <summary>
''' A team's strength counts: airDefenseVehs, aircraft, groundVehs, ships, supply, fuel, airbases
''' (2 each), supplyLevel, fuelLevel (1 each): 16 bytes.
''' </summary>
Public Class TeamStatus
    ''' <summary>
    ''' Seven UInt16 counts followed by two bytes make the 16 bytes that the constructor and Write
    ''' both handle.
    ''' </summary>
    Public airDefenseVehs As UShort
    Public aircraft As UShort
    Public groundVehs As UShort
    Public ships As UShort
    Public supply As UShort
    Public fuel As UShort
    Public airbases As UShort
    Public supplyLevel As Byte
    Public fuelLevel As Byte

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Reads from the caller's shared reader and moves it forward 16 bytes. The Team constructor
    ''' calls it twice in a row.
    ''' </summary>
    Friend Sub New(ByVal r As CampRecordReader)
        airDefenseVehs = r.ReadUInt16()
        aircraft = r.ReadUInt16()
        groundVehs = r.ReadUInt16()
        ships = r.ReadUInt16()
        supply = r.ReadUInt16()
        fuel = r.ReadUInt16()
        airbases = r.ReadUInt16()
        supplyLevel = r.ReadByte()
        fuelLevel = r.ReadByte()
    End Sub

    Friend Sub Write(ByVal w As CampRecordWriter)
        w.WriteUInt16(airDefenseVehs)
        w.WriteUInt16(aircraft)
        w.WriteUInt16(groundVehs)
        w.WriteUInt16(ships)
        w.WriteUInt16(supply)
        w.WriteUInt16(fuel)
        w.WriteUInt16(airbases)
        w.WriteByte(supplyLevel)
        w.WriteByte(fuelLevel)
    End Sub
End Class

''' <summary>
''' A team's ground action: actionTime (4), actionTimeout (4), actionObjective (8), actionType,
''' actionTempo, actionPoints (1 each): 19 bytes.
''' </summary>
Public Class TeamGndAction
    ''' <summary>
    ''' The fields are read and written in declaration order, 19 bytes in all.
    ''' </summary>
    Public actionTime As UInteger
    Public actionTimeout As UInteger
    Public actionObjective As F4Structs.VU_ID
    Public actionType As Byte
    Public actionTempo As Byte
    Public actionPoints As Byte

    Public Sub New()
    End Sub

    Friend Sub New(ByVal r As CampRecordReader)
        actionTime = r.ReadUInt32()
        actionTimeout = r.ReadUInt32()
        actionObjective = r.ReadVuId()
        actionType = r.ReadByte()
        actionTempo = r.ReadByte()
        actionPoints = r.ReadByte()
    End Sub

    Friend Sub Write(ByVal w As CampRecordWriter)
        w.WriteUInt32(actionTime)
        w.WriteUInt32(actionTimeout)
        w.WriteVuId(actionObjective)
        w.WriteByte(actionType)
        w.WriteByte(actionTempo)
        w.WriteByte(actionPoints)
    End Sub
End Class

''' <summary>
''' A team's air action: actionStartTime (4), actionStopTime (4), actionObjective (8),
''' lastActionObjective (8), actionType (1): 25 bytes.
''' </summary>
Public Class TeamAirAction
    ''' <summary>
    ''' Each team has two of these, the defensive one written first and then the offensive one, 25
    ''' bytes each.
    ''' </summary>
    Public actionStartTime As UInteger
    Public actionStopTime As UInteger
    Public actionObjective As F4Structs.VU_ID
    Public lastActionObjective As F4Structs.VU_ID
    Public actionType As Byte

    Public Sub New()
    End Sub

    Friend Sub New(ByVal r As CampRecordReader)
        actionStartTime = r.ReadUInt32()
        actionStopTime = r.ReadUInt32()
        actionObjective = r.ReadVuId()
        lastActionObjective = r.ReadVuId()
        actionType = r.ReadByte()
    End Sub

    Friend Sub Write(ByVal w As CampRecordWriter)
        w.WriteUInt32(actionStartTime)
        w.WriteUInt32(actionStopTime)
        w.WriteVuId(actionObjective)
        w.WriteVuId(lastActionObjective)
        w.WriteByte(actionType)
    End Sub
End Class

''' <summary>
''' The part every tasking manager record of the .tea file starts with: id (8), entityType (2),
''' managerFlags (2), owner (1), flags (2).
''' </summary>
Public Class TaskingManager
    ''' <summary>
    ''' The common 15-byte header that every tasking manager record starts with.
    ''' </summary>
    Public id As F4Structs.VU_ID
    Public entityType As UShort
    Public managerFlags As Short
    Public owner As Byte
    Public flags As Short

    Public Sub New()
    End Sub

    ''' <summary>
    ''' This is a plain method rather than a constructor. Each subclass's reader constructor calls
    ''' it first, so the header is consumed before any fields of its own.
    ''' </summary>
    Friend Sub ReadManager(ByVal r As CampRecordReader)
        id = r.ReadVuId()
        entityType = r.ReadUInt16()
        managerFlags = r.ReadInt16()
        owner = r.ReadByte()
        flags = r.ReadInt16()
    End Sub

    ''' <summary>
    ''' Overridable so AirTaskingManager can append its fields after the header. The ground and
    ''' naval managers write the header only.
    ''' </summary>
    Friend Overridable Sub Write(ByVal w As CampRecordWriter, ByVal version As Integer)
        w.WriteVuId(id)
        w.WriteUInt16(entityType)
        w.WriteInt16(managerFlags)
        w.WriteByte(owner)
        w.WriteInt16(flags)
    End Sub
End Class

''' <summary>
''' A team's air tasking manager, after <see cref="TaskingManager"/>: averageCAStrength (2),
''' averageCAMissions (2), sampleCycles (1), the request count (2) and the mission requests
''' (<see cref="MissionRequest"/>).
''' </summary>
Public Class AirTaskingManager
    Inherits TaskingManager

    Public averageCAStrength As Short
    Public averageCAMissions As Short
    Public sampleCycles As Byte
    ''' <summary>
    ''' Starts as an empty array, so a manager created with New() writes a request count of 0.
    ''' </summary>
    Public requests As MissionRequest() = New MissionRequest() {}

    Public Sub New()
    End Sub

    Friend Sub New(ByVal r As CampRecordReader)
        ReadManager(r)
        averageCAStrength = r.ReadInt16()
        averageCAMissions = r.ReadInt16()
        sampleCycles = r.ReadByte()
        Dim n As Integer = r.ReadUInt16()
        requests = New MissionRequest(n - 1) {}
        For i As Integer = 0 To n - 1
            requests(i) = New MissionRequest(r)
        Next
    End Sub

    Friend Overrides Sub Write(ByVal w As CampRecordWriter, ByVal version As Integer)
        MyBase.Write(w, version)
        w.WriteInt16(averageCAStrength)
        w.WriteInt16(averageCAMissions)
        w.WriteByte(sampleCycles)
        ' A requests field of Nothing is written as an empty list, giving a count of 0.
        Dim reqs As MissionRequest() = If(requests, New MissionRequest() {})
        ' The count field is two bytes unsigned, so it can hold at most 65535 requests.
        w.WriteUInt16(CUShort(reqs.Length))
        For Each q As MissionRequest In reqs
            q.Write(w)
        Next
    End Sub
End Class

''' <summary>
''' A team's ground tasking manager: the <see cref="TaskingManager"/> part only.
''' </summary>
Public Class GroundTaskingManager
    Inherits TaskingManager

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Consumes only the 15-byte header from the shared reader.
    ''' </summary>
    Friend Sub New(ByVal r As CampRecordReader)
        ReadManager(r)
    End Sub
End Class

''' <summary>
''' A team's naval tasking manager: the <see cref="TaskingManager"/> part only.
''' </summary>
Public Class NavalTaskingManager
    Inherits TaskingManager

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Like the ground manager, this consumes only the header.
    ''' </summary>
    Friend Sub New(ByVal r As CampRecordReader)
        ReadManager(r)
    End Sub
End Class

Partial Public Class CreateByteArray
    ''' <summary>
    ''' The .tea file: the team count (2), then for each team its record followed by its air,
    ''' ground and naval tasking managers (a team without one gets an empty manager).
    ''' </summary>
    Public Function Team(ByVal teams As Global.BMSUtils.Team(), ByVal version As Integer, ByVal airTaskingManagers As AirTaskingManager(),
                         ByVal groundTaskingManagers As GroundTaskingManager(), ByVal navalTaskingManagers As NavalTaskingManager()) As Byte()
        ' For each team, the output order is the record, then the air, ground and naval managers.
        ' ReadByteArray.Team reads them in the same order.
        Dim w As New CampRecordWriter()
        ' The team count goes out as a signed Int16, matching the ReadInt16 that reads it back.
        w.WriteInt16(CShort(teams.Length))
        For i As Integer = 0 To teams.Length - 1
            teams(i).Write(w, version)
            ' ManagerAt fills a gap with a new default manager so every team keeps its three
            ' records. An empty air manager comes to 22 bytes (15 header, 7 of its own with a zero
            ' count); an empty ground or naval manager comes to 15.
            ManagerAt(airTaskingManagers, i, New AirTaskingManager()).Write(w, version)
            ManagerAt(groundTaskingManagers, i, New GroundTaskingManager()).Write(w, version)
            ManagerAt(navalTaskingManagers, i, New NavalTaskingManager()).Write(w, version)
        Next
        Return w.ToArray()
    End Function

    ''' <summary>
    ''' Returns the fallback when the list is Nothing, too short, or holds Nothing at index i. For
    ''' example, with 3 teams and 2 air managers, team 2 gets the fallback. Write is overridable, so
    ''' an AirTaskingManager passed as the base type still writes its own fields.
    ''' </summary>
    Private Shared Function ManagerAt(ByVal list As TaskingManager(), ByVal i As Integer, ByVal empty As TaskingManager) As TaskingManager
        If list Is Nothing OrElse i >= list.Length OrElse list(i) Is Nothing Then Return empty
        Return list(i)
    End Function
End Class

Partial Public Class ReadByteArray
    ''' <summary>
    ''' Reads the .tea file written by <see cref="CreateByteArray.Team"/>: the teams, and each
    ''' team's tasking managers into the three lists.
    ''' </summary>
    Public Function Team(ByVal data As Byte(), ByVal version As Integer, ByRef airTaskingManagers As AirTaskingManager(),
                         ByRef groundTaskingManagers As GroundTaskingManager(), ByRef navalTaskingManagers As NavalTaskingManager()) As Global.BMSUtils.Team()
        Dim r As New CampRecordReader(data, 0)
        ' A count of 0 leaves the loop unrun and sets all four arrays to zero length.
        Dim n As Integer = r.ReadInt16()
        Dim teams(n - 1) As Global.BMSUtils.Team
        airTaskingManagers = New AirTaskingManager(n - 1) {}
        groundTaskingManagers = New GroundTaskingManager(n - 1) {}
        navalTaskingManagers = New NavalTaskingManager(n - 1) {}
        For i As Integer = 0 To n - 1
            ' The Team constructor parses with its own reader starting at r.Pos. The next line
            ' moves this reader past the record by its Length, so the managers start right after
            ' it; without that step they would read the team's bytes.
            teams(i) = New Global.BMSUtils.Team(data, r.Pos, version)
            r.Pos += teams(i).Length
            ' The managers take no version, and their Write methods shown here do not use the
            ' version either.
            airTaskingManagers(i) = New AirTaskingManager(r)
            groundTaskingManagers(i) = New GroundTaskingManager(r)
            navalTaskingManagers(i) = New NavalTaskingManager(r)
        Next
        Return teams
    End Function
End Class
