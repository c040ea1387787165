''' <summary>
''' The part every campaign entity record (.obj objectives, .uni units) starts with. In the files
''' each record is preceded by its 2-byte entity type; the offset given to a constructor points at
''' that type, and <see cref="Length"/> counts it.
''' Layout: type (2), id (8), entityType (2), x (2), y (2), z (4, from version 70), spotTime (4),
''' spotted (2), baseFlags (2), owner (1), campId (2).
''' </summary>
Public Class CampaignBase
    Public id As F4Structs.VU_ID
    Public entityType As UShort
    Public x As Short
    Public y As Short
    Public z As Single
    Public spotTime As UInteger
    Public spotted As Short
    Public baseFlags As Short
    Public owner As Byte
    Public campId As Short

    Private m_Offset As Integer
    Private m_Length As Integer

    ''' <summary>
    ''' Offset of the record in the array it was read from.
    ''' </summary>
    Public ReadOnly Property Offset() As Integer
        Get
            Return m_Offset
        End Get
    End Property

    ''' <summary>
    ''' Bytes the record took in the array it was read from, its leading type included.
    ''' </summary>
    Public ReadOnly Property Length() As Integer
        Get
            Return m_Length
        End Get
    End Property

    ''' <summary>
    ''' Offset of the record that follows this one.
    ''' </summary>
    Public ReadOnly Property NextOffset() As Integer
        Get
            Return m_Offset + m_Length
        End Get
    End Property

    Protected Sub New()
    End Sub

    Friend Sub ReadBase(ByVal r As CampRecordReader, ByVal version As Integer)
        m_Offset = r.Pos
        r.ReadInt16() ' the leading type repeats entityType
        id = r.ReadVuId()
        entityType = r.ReadUInt16()
        x = r.ReadInt16()
        y = r.ReadInt16()
        If version >= 70 Then z = r.ReadSingle()
        spotTime = r.ReadUInt32()
        spotted = r.ReadInt16()
        baseFlags = r.ReadInt16()
        owner = r.ReadByte()
        campId = r.ReadInt16()
    End Sub

    Friend Sub WriteBase(ByVal w As CampRecordWriter, ByVal version As Integer)
        w.WriteUInt16(entityType)
        w.WriteVuId(id)
        w.WriteUInt16(entityType)
        w.WriteInt16(x)
        w.WriteInt16(y)
        If version >= 70 Then w.WriteSingle(z)
        w.WriteUInt32(spotTime)
        w.WriteInt16(spotted)
        w.WriteInt16(baseFlags)
        w.WriteByte(owner)
        w.WriteInt16(campId)
    End Sub

    ''' <summary>
    ''' Records where the reader stopped, once the whole record is read.
    ''' </summary>
    Friend Sub EndRead(ByVal r As CampRecordReader)
        m_Length = r.Pos - m_Offset
    End Sub
End Class

''' <summary>
''' The unit part of a .uni record, after <see cref="CampaignBase"/>: lastCheck (4), roster (4),
''' unit_flags (4), dest_x (2), dest_y (2), target_id (8), cargo_id (8), moved (1), losses (1),
''' tactic (1), current_wp (2; 1 before version 71), name_id (2), reinforcement (2), then the
''' waypoint count (2) and the waypoints.
''' </summary>
Public Class Unit
    Inherits CampaignBase

    Public last_check As UInteger
    Public roster As Integer
    Public unit_flags As Integer
    Public dest_x As Short
    Public dest_y As Short
    Public target_id As F4Structs.VU_ID
    Public cargo_id As F4Structs.VU_ID
    Public moved As Byte
    Public losses As Byte
    Public tactic As Byte
    Public current_wp As UShort
    Public name_id As Short
    Public reinforcement As Short
    ''' <summary>
    ''' The count read from the file; the writers write waypoints.Length.
    ''' </summary>
    Public numWaypoints As Short
    Public waypoints As Waypoint() = New Waypoint() {}

    Protected Sub New()
    End Sub

    Friend Sub ReadUnit(ByVal r As CampRecordReader, ByVal version As Integer)
        ReadBase(r, version)
        last_check = r.ReadUInt32()
        roster = r.ReadInt32()
        unit_flags = r.ReadInt32()
        dest_x = r.ReadInt16()
        dest_y = r.ReadInt16()
        target_id = r.ReadVuId()
        cargo_id = r.ReadVuId()
        moved = r.ReadByte()
        losses = r.ReadByte()
        tactic = r.ReadByte()
        If version >= 71 Then
            current_wp = r.ReadUInt16()
        Else
            current_wp = r.ReadByte()
        End If
        name_id = r.ReadInt16()
        reinforcement = r.ReadInt16()
        numWaypoints = r.ReadInt16()
        Dim n As Integer = CUShort(CInt(numWaypoints) And &HFFFF)
        waypoints = New Waypoint(n - 1) {}
        For i As Integer = 0 To n - 1
            waypoints(i) = New Waypoint(r, version)
        Next
    End Sub

    Friend Sub WriteUnit(ByVal w As CampRecordWriter, ByVal version As Integer)
        WriteBase(w, version)
        w.WriteUInt32(last_check)
        w.WriteInt32(roster)
        w.WriteInt32(unit_flags)
        w.WriteInt16(dest_x)
        w.WriteInt16(dest_y)
        w.WriteVuId(target_id)
        w.WriteVuId(cargo_id)
        w.WriteByte(moved)
        w.WriteByte(losses)
        w.WriteByte(tactic)
        If version >= 71 Then
            w.WriteUInt16(current_wp)
        Else
            w.WriteByte(CByte(current_wp And &HFF))
        End If
        w.WriteInt16(name_id)
        w.WriteInt16(reinforcement)
        Dim wps As Waypoint() = If(waypoints, New Waypoint() {})
        w.WriteUInt16(CUShort(wps.Length))
        For Each wp As Waypoint In wps
            wp.Write(w, version)
        Next
    End Sub
End Class

''' <summary>
''' One waypoint of a unit record. haves bit 1: a departure time follows; bit 2: a target follows;
''' bit 4 (from version 104): the four designated targets follow.
''' Layout: haves (1), GridX (2), GridY (2), GridZ (2), Arrive (4), Action (1), RouteAction (1),
''' Formation (1), Flags (4) = 18 bytes; [TargetID (8), TargetBuilding (1)]; [Depart (4)];
''' [4 x DesignatedTargetID (8), 4 x DesignatedTargetBuilding (1)].
''' Speed is not stored: the editors work it out from distance and times.
''' </summary>
Public Class Waypoint
    Public Const WP_HAVE_DEPTIME As Integer = 1
    Public Const WP_HAVE_TARGET As Integer = 2
    Public Const WP_HAVE_DESIGNATED As Integer = 4

    Public haves As Byte
    Public GridX As Short
    Public GridY As Short
    Public GridZ As Short
    Public Arrive As UInteger
    Public Action As Byte
    Public RouteAction As Byte
    Public Formation As Byte
    Public Flags As Integer
    Public TargetID As F4Structs.VU_ID
    Public TargetBuilding As Byte = 255
    Public Depart As UInteger
    Public Speed As Single
    Public DesignatedTargetID As F4Structs.VU_ID() = New F4Structs.VU_ID(3) {}
    Public DesignatedTargetBuilding As Byte() = New Byte() {255, 255, 255, 255}

    Private m_Length As Integer

    ''' <summary>
    ''' Bytes the waypoint took in the array it was read from.
    ''' </summary>
    Public ReadOnly Property Length() As Integer
        Get
            Return m_Length
        End Get
    End Property

    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Me.New(New CampRecordReader(bytes, offset), version)
    End Sub

    Friend Sub New(ByVal r As CampRecordReader, ByVal version As Integer)
        Dim start As Integer = r.Pos
        haves = r.ReadByte()
        GridX = r.ReadInt16()
        GridY = r.ReadInt16()
        GridZ = r.ReadInt16()
        Arrive = r.ReadUInt32()
        Action = r.ReadByte()
        RouteAction = r.ReadByte()
        Formation = r.ReadByte()
        Flags = r.ReadInt32()
        If (haves And WP_HAVE_TARGET) <> 0 Then
            TargetID = r.ReadVuId()
            TargetBuilding = r.ReadByte()
        End If
        If (haves And WP_HAVE_DEPTIME) <> 0 Then
            Depart = r.ReadUInt32()
        Else
            Depart = Arrive
        End If
        If version >= 104 AndAlso (haves And WP_HAVE_DESIGNATED) <> 0 Then
            For i As Integer = 0 To 3
                DesignatedTargetID(i) = r.ReadVuId()
            Next
            For i As Integer = 0 To 3
                DesignatedTargetBuilding(i) = r.ReadByte()
            Next
        End If
        m_Length = r.Pos - start
    End Sub

    Friend Sub Write(ByVal w As CampRecordWriter, ByVal version As Integer)
        w.WriteByte(haves)
        w.WriteInt16(GridX)
        w.WriteInt16(GridY)
        w.WriteInt16(GridZ)
        w.WriteUInt32(Arrive)
        w.WriteByte(Action)
        w.WriteByte(RouteAction)
        w.WriteByte(Formation)
        w.WriteInt32(Flags)
        If (haves And WP_HAVE_TARGET) <> 0 Then
            w.WriteVuId(TargetID)
            w.WriteByte(TargetBuilding)
        End If
        If (haves And WP_HAVE_DEPTIME) <> 0 Then
            w.WriteUInt32(Depart)
        End If
        If version >= 104 AndAlso (haves And WP_HAVE_DESIGNATED) <> 0 Then
            For i As Integer = 0 To 3
                w.WriteVuId(DesignatedTargetID(i))
            Next
            For i As Integer = 0 To 3
                w.WriteByte(DesignatedTargetBuilding(i))
            Next
        End If
    End Sub
End Class
