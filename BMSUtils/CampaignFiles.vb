''' <summary>
''' An event of the .evt file: its number and status (2 bytes each).
''' </summary>
Public Structure CampEvent
    Public id As Short
    Public status As Short
End Structure

''' <summary>
''' A pilot of the .plt file: Usage (2), Voice (1), Photo (1). Name is the pilot's name from the
''' string tables, filled in by the program; it is not stored in the file.
''' </summary>
Public Structure PilotInfo
    Public Name As String
    Public Usage As Short
    Public Voice As Byte
    Public Photo As Byte
End Structure

''' <summary>
''' A callsign of the .plt file: Usage (1). Name is the callsign's text from the string tables,
''' filled in by the program; it is not stored in the file.
''' </summary>
Public Structure CallsignInfo
    Public Name As String
    Public Usage As Byte
End Structure

Partial Public Class CreateByteArray
    Public Const NUM_TEAMS As Integer = 8
    Public Const CAMP_NAME_SIZE As Integer = 40
    Public Const AIRBASE_NAME_SIZE As Integer = 40

    ''' <summary>
    ''' The campaign settings file (.cmp) from the first entry of campaign and the team basic info
    ''' of the 8 teams (missing teams are written empty), in the order described at
    ''' F4Structs.CampaignClassDataType. The recent and priority event lists are written as kept.
    ''' </summary>
    Public Function Cmp(ByVal campaign As F4Structs.CampaignClassDataType(), ByVal teamInfo As F4Structs.TeamBasicInfo(), ByVal version As Integer) As Byte()
        Dim c As F4Structs.CampaignClassDataType = campaign(0)
        Dim w As New CampRecordWriter()
        w.WriteUInt32(c.CurrentTime)
        w.WriteUInt32(c.StartTime)
        w.WriteUInt32(c.TimeLimit)
        w.WriteInt32(c.TE_VictoryPoints)
        w.WriteInt32(c.TE_Type)
        w.WriteInt32(c.TE_number_teams)
        WriteInts(w, c.TE_number_aircraft, NUM_TEAMS)
        WriteInts(w, c.TE_number_f16s, NUM_TEAMS)
        w.WriteInt32(c.TE_team)
        WriteInts(w, c.TE_team_pts, NUM_TEAMS)
        w.WriteInt32(c.TE_flags)
        For t As Integer = 0 To NUM_TEAMS - 1
            Dim info As New F4Structs.TeamBasicInfo
            If teamInfo IsNot Nothing AndAlso t < teamInfo.Length Then info = teamInfo(t)
            w.WriteByte(info.teamFlag)
            w.WriteByte(info.teamColor)
            w.WriteBytes(TextToBytes(info.teamName, Global.BMSUtils.Team.MAX_TEAM_NAME_SIZE))
            w.WriteBytes(TextToBytes(info.teamMotto, Global.BMSUtils.Team.MAX_MOTTO_SIZE))
        Next
        w.WriteUInt32(c.lastMajorEvent)
        w.WriteUInt32(c.lastResupply)
        w.WriteUInt32(c.lastRepair)
        w.WriteUInt32(c.lastReinforcement)
        w.WriteInt16(c.TimeStamp)
        w.WriteInt16(c.Group)
        w.WriteInt16(c.GroundRatio)
        w.WriteInt16(c.AirRatio)
        w.WriteInt16(c.AirDefenseRatio)
        w.WriteInt16(c.NavalRatio)
        w.WriteInt16(c.Brief)
        w.WriteInt16(c.TheaterSizeX)
        w.WriteInt16(c.TheaterSizeY)
        w.WriteByte(c.CurrentDay)
        w.WriteByte(c.ActiveTeams)
        w.WriteByte(c.DayZero)
        w.WriteByte(c.EndgameResult)
        w.WriteByte(c.Situation)
        w.WriteByte(c.EnemyAirExp)
        w.WriteByte(c.EnemyADExp)
        w.WriteByte(c.BullseyeName)
        w.WriteInt16(c.BullseyeX)
        w.WriteInt16(c.BullseyeY)
        w.WriteBytes(TextToBytes(c.TheaterName, CAMP_NAME_SIZE))
        w.WriteBytes(TextToBytes(c.Scenario, CAMP_NAME_SIZE))
        w.WriteBytes(TextToBytes(c.SaveFile, CAMP_NAME_SIZE))
        w.WriteBytes(TextToBytes(c.UIName, CAMP_NAME_SIZE))
        w.WriteVuId(c.PlayerSquadronID)
        w.WriteInt16(c.NumRecentEventEntries)
        w.WriteBytes(If(c.RecentEvents, New Byte() {}))
        w.WriteInt16(c.NumPriorityEventEntries)
        w.WriteBytes(If(c.PriorityEvents, New Byte() {}))
        Dim map As Byte() = If(c.CampMap, New Byte() {})
        w.WriteUInt16(CUShort(map.Length))
        w.WriteBytes(map)
        w.WriteInt16(c.LastIndexNum)
        Dim squads As F4Structs.SquadUIInfo() = If(c.SquadInfo, New F4Structs.SquadUIInfo() {})
        w.WriteInt16(CShort(squads.Length))
        For Each s As F4Structs.SquadUIInfo In squads
            w.WriteSingle(s.x)
            w.WriteSingle(s.y)
            w.WriteVuId(s.id)
            w.WriteInt16(s.dataIndex)
            w.WriteInt16(s.nameId)
            w.WriteInt16(s.airbaseIcon)
            w.WriteBytes(TextToBytes(s.airbaseName, AIRBASE_NAME_SIZE))
            w.WriteByte(s.specialty)
            w.WriteByte(s.currentStrength)
            w.WriteByte(s.country)
            w.WriteInt16(s.descriptionIndex)
        Next
        w.WriteByte(c.Tempo)
        w.WriteInt32(c.CreatorIP)
        w.WriteInt32(c.CreationTime)
        w.WriteInt32(c.CreationRand)
        Return w.ToArray()
    End Function

    Private Shared Sub WriteInts(ByVal w As CampRecordWriter, ByVal values As Integer(), ByVal count As Integer)
        For i As Integer = 0 To count - 1
            w.WriteInt32(If(values IsNot Nothing AndAlso i < values.Length, values(i), 0))
        Next
    End Sub

    ''' <summary>
    ''' The events file (.evt): the count (2), then each event.
    ''' </summary>
    Public Function EventFile(ByVal events As CampEvent()) As Byte()
        Dim w As New CampRecordWriter()
        Dim list As CampEvent() = If(events, New CampEvent() {})
        w.WriteInt16(CShort(list.Length))
        For Each e As CampEvent In list
            w.WriteInt16(e.id)
            w.WriteInt16(e.status)
        Next
        Return w.ToArray()
    End Function

    ''' <summary>
    ''' The pilots file (.plt): the pilot count (2) and the pilots, then the callsign count (2) and
    ''' the callsigns.
    ''' </summary>
    Public Function PilotsFile(ByVal pilots As PilotInfo(), ByVal callsigns As CallsignInfo()) As Byte()
        Dim w As New CampRecordWriter()
        Dim pl As PilotInfo() = If(pilots, New PilotInfo() {})
        w.WriteInt16(CShort(pl.Length))
        For Each p As PilotInfo In pl
            w.WriteInt16(p.Usage)
            w.WriteByte(p.Voice)
            w.WriteByte(p.Photo)
        Next
        Dim cs As CallsignInfo() = If(callsigns, New CallsignInfo() {})
        w.WriteInt16(CShort(cs.Length))
        For Each c As CallsignInfo In cs
            w.WriteByte(c.Usage)
        Next
        Return w.ToArray()
    End Function

    ''' <summary>
    ''' The political file (.pol): the count (2), then each primary objective's id (8) and one
    ''' signed priority byte (-1 unset) for each of the numTeams teams.
    ''' </summary>
    Public Function PoliticalFile(ByVal objectives As F4Structs.PrimaryObjective(), ByVal numTeams As Byte) As Byte()
        Dim w As New CampRecordWriter()
        Dim list As F4Structs.PrimaryObjective() = If(objectives, New F4Structs.PrimaryObjective() {})
        w.WriteInt16(CShort(list.Length))
        For Each p As F4Structs.PrimaryObjective In list
            w.WriteVuId(p.id)
            For t As Integer = 0 To numTeams - 1
                w.WriteByte(If(p.priority IsNot Nothing AndAlso t < p.priority.Length, CByte(p.priority(t) And &HFF), CByte(0)))
            Next
        Next
        Return w.ToArray()
    End Function

    ''' <summary>
    ''' The persistent objects file (.pst): the count (4), then 24 bytes for each object.
    ''' </summary>
    Public Function Persistance(ByVal objects As F4Structs.PersistantObject(), ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        Dim list As F4Structs.PersistantObject() = If(objects, New F4Structs.PersistantObject() {})
        w.WriteInt32(list.Length)
        For Each p As F4Structs.PersistantObject In list
            w.WriteSingle(p.x)
            w.WriteSingle(p.y)
            w.WriteVuId(p.campObject)
            w.WriteInt16(p.visType)
            w.WriteInt16(p.campIdx)
            w.WriteByte(p.flags)
            w.WriteFixed(Nothing, 3)
        Next
        Return w.ToArray()
    End Function

    ''' <summary>
    ''' The version file (.ver): the version number as text.
    ''' </summary>
    Public Function Version(ByVal fileVersion As Integer) As Byte()
        Return System.Text.Encoding.ASCII.GetBytes(fileVersion.ToString(System.Globalization.CultureInfo.InvariantCulture))
    End Function
End Class

''' <summary>
''' The readers of the campaign files <see cref="CreateByteArray"/> writes, member for member.
''' </summary>
Partial Public Class ReadByteArray
    ''' <summary>
    ''' The campaign settings of a .cmp file, and the basic info of its 8 teams into teamInfo.
    ''' </summary>
    Public Function Cmp(ByVal data As Byte(), ByVal version As Integer, ByRef teamInfo As F4Structs.TeamBasicInfo()) As F4Structs.CampaignClassDataType
        Dim r As New CampRecordReader(data, 0)
        Dim c As New F4Structs.CampaignClassDataType
        c.CurrentTime = r.ReadUInt32()
        c.StartTime = r.ReadUInt32()
        c.TimeLimit = r.ReadUInt32()
        c.TE_VictoryPoints = r.ReadInt32()
        c.TE_Type = r.ReadInt32()
        c.TE_number_teams = r.ReadInt32()
        c.TE_number_aircraft = ReadInts(r, CreateByteArray.NUM_TEAMS)
        c.TE_number_f16s = ReadInts(r, CreateByteArray.NUM_TEAMS)
        c.TE_team = r.ReadInt32()
        c.TE_team_pts = ReadInts(r, CreateByteArray.NUM_TEAMS)
        c.TE_flags = r.ReadInt32()
        teamInfo = New F4Structs.TeamBasicInfo(CreateByteArray.NUM_TEAMS - 1) {}
        For t As Integer = 0 To CreateByteArray.NUM_TEAMS - 1
            teamInfo(t).teamFlag = r.ReadByte()
            teamInfo(t).teamColor = r.ReadByte()
            teamInfo(t).teamName = BytesToText(r.ReadBytes(Global.BMSUtils.Team.MAX_TEAM_NAME_SIZE))
            teamInfo(t).teamMotto = BytesToText(r.ReadBytes(Global.BMSUtils.Team.MAX_MOTTO_SIZE))
        Next
        c.lastMajorEvent = r.ReadUInt32()
        c.lastResupply = r.ReadUInt32()
        c.lastRepair = r.ReadUInt32()
        c.lastReinforcement = r.ReadUInt32()
        c.TimeStamp = r.ReadInt16()
        c.Group = r.ReadInt16()
        c.GroundRatio = r.ReadInt16()
        c.AirRatio = r.ReadInt16()
        c.AirDefenseRatio = r.ReadInt16()
        c.NavalRatio = r.ReadInt16()
        c.Brief = r.ReadInt16()
        c.TheaterSizeX = r.ReadInt16()
        c.TheaterSizeY = r.ReadInt16()
        c.CurrentDay = r.ReadByte()
        c.ActiveTeams = r.ReadByte()
        c.DayZero = r.ReadByte()
        c.EndgameResult = r.ReadByte()
        c.Situation = r.ReadByte()
        c.EnemyAirExp = r.ReadByte()
        c.EnemyADExp = r.ReadByte()
        c.BullseyeName = r.ReadByte()
        c.BullseyeX = r.ReadInt16()
        c.BullseyeY = r.ReadInt16()
        c.TheaterName = BytesToText(r.ReadBytes(CreateByteArray.CAMP_NAME_SIZE))
        c.Scenario = BytesToText(r.ReadBytes(CreateByteArray.CAMP_NAME_SIZE))
        c.SaveFile = BytesToText(r.ReadBytes(CreateByteArray.CAMP_NAME_SIZE))
        c.UIName = BytesToText(r.ReadBytes(CreateByteArray.CAMP_NAME_SIZE))
        c.PlayerSquadronID = r.ReadVuId()
        c.NumRecentEventEntries = r.ReadInt16()
        c.RecentEvents = ReadEvents(r, c.NumRecentEventEntries)
        c.NumPriorityEventEntries = r.ReadInt16()
        c.PriorityEvents = ReadEvents(r, c.NumPriorityEventEntries)
        c.CampMapSize = r.ReadUInt16()
        c.CampMap = r.ReadBytes(c.CampMapSize)
        c.LastIndexNum = r.ReadInt16()
        Dim n As Integer = r.ReadInt16()
        c.SquadInfo = New F4Structs.SquadUIInfo(Math.Max(n, 0) - 1) {}
        For i As Integer = 0 To n - 1
            c.SquadInfo(i).x = r.ReadSingle()
            c.SquadInfo(i).y = r.ReadSingle()
            c.SquadInfo(i).id = r.ReadVuId()
            c.SquadInfo(i).dataIndex = r.ReadInt16()
            c.SquadInfo(i).nameId = r.ReadInt16()
            c.SquadInfo(i).airbaseIcon = r.ReadInt16()
            c.SquadInfo(i).airbaseName = BytesToText(r.ReadBytes(CreateByteArray.AIRBASE_NAME_SIZE))
            c.SquadInfo(i).specialty = r.ReadByte()
            c.SquadInfo(i).currentStrength = r.ReadByte()
            c.SquadInfo(i).country = r.ReadByte()
            c.SquadInfo(i).descriptionIndex = r.ReadInt16()
        Next
        c.Tempo = r.ReadByte()
        c.CreatorIP = r.ReadInt32()
        c.CreationTime = r.ReadInt32()
        c.CreationRand = r.ReadInt32()
        Return c
    End Function

    Private Shared Function ReadInts(ByVal r As CampRecordReader, ByVal count As Integer) As Integer()
        Dim v(count - 1) As Integer
        For i As Integer = 0 To count - 1
            v(i) = r.ReadInt32()
        Next
        Return v
    End Function

    ''' <summary>
    ''' The raw bytes of count event list entries: x (2), y (2), time (4), team (1), then the
    ''' event text as its length (2) and its bytes.
    ''' </summary>
    Private Shared Function ReadEvents(ByVal r As CampRecordReader, ByVal count As Integer) As Byte()
        Dim start As Integer = r.Pos
        For i As Integer = 0 To count - 1
            r.Pos += 9
            Dim textLen As Integer = r.ReadInt16()
            r.Pos += textLen
        Next
        Dim length As Integer = r.Pos - start
        r.Pos = start
        Return r.ReadBytes(length)
    End Function

    ''' <summary>
    ''' The events of an .evt file.
    ''' </summary>
    Public Function EventFile(ByVal data As Byte()) As CampEvent()
        Dim r As New CampRecordReader(data, 0)
        Dim n As Integer = r.ReadInt16()
        Dim events(Math.Max(n, 0) - 1) As CampEvent
        For i As Integer = 0 To n - 1
            events(i).id = r.ReadInt16()
            events(i).status = r.ReadInt16()
        Next
        Return events
    End Function

    ''' <summary>
    ''' The pilots of a .plt file, and its callsigns into callsigns. Their names are not in the
    ''' file: they start empty until the program fills them in.
    ''' </summary>
    Public Function PilotsFile(ByVal data As Byte(), ByRef callsigns As CallsignInfo()) As PilotInfo()
        Dim r As New CampRecordReader(data, 0)
        Dim n As Integer = r.ReadInt16()
        Dim pilots(Math.Max(n, 0) - 1) As PilotInfo
        For i As Integer = 0 To n - 1
            pilots(i).Name = ""
            pilots(i).Usage = r.ReadInt16()
            pilots(i).Voice = r.ReadByte()
            pilots(i).Photo = r.ReadByte()
        Next
        n = r.ReadInt16()
        callsigns = New CallsignInfo(Math.Max(n, 0) - 1) {}
        For i As Integer = 0 To n - 1
            callsigns(i).Name = ""
            callsigns(i).Usage = r.ReadByte()
        Next
        Return pilots
    End Function

    ''' <summary>
    ''' The primary objectives of a .pol file with numTeams priorities each.
    ''' </summary>
    Public Function PoliticalFile(ByVal data As Byte(), ByVal numTeams As Byte) As F4Structs.PrimaryObjective()
        Dim r As New CampRecordReader(data, 0)
        Dim n As Integer = r.ReadInt16()
        Dim list(Math.Max(n, 0) - 1) As F4Structs.PrimaryObjective
        For i As Integer = 0 To n - 1
            list(i).id = r.ReadVuId()
            ReDim list(i).priority(numTeams - 1)
            For t As Integer = 0 To numTeams - 1
                list(i).priority(t) = r.ReadSByte()
            Next
        Next
        Return list
    End Function

    ''' <summary>
    ''' The persistent objects of a .pst file.
    ''' </summary>
    Public Function Persistance(ByVal data As Byte(), ByVal version As Integer) As F4Structs.PersistantObject()
        Dim r As New CampRecordReader(data, 0)
        Dim n As Integer = r.ReadInt32()
        Dim list(Math.Max(n, 0) - 1) As F4Structs.PersistantObject
        For i As Integer = 0 To n - 1
            list(i).x = r.ReadSingle()
            list(i).y = r.ReadSingle()
            list(i).campObject = r.ReadVuId()
            list(i).visType = r.ReadInt16()
            list(i).campIdx = r.ReadInt16()
            list(i).flags = r.ReadByte()
            r.Pos += 3
        Next
        Return list
    End Function

    ''' <summary>
    ''' The version number of a .ver file: its leading digits.
    ''' </summary>
    Public Function Version(ByVal data As Byte()) As Integer
        Dim v As Integer = 0
        For Each b As Byte In data
            If b < 48 OrElse b > 57 Then Exit For
            v = v * 10 + (b - 48)
        Next
        Return v
    End Function
End Class
