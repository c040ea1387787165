''' <summary>
''' One objective record of the .obj file, after <see cref="CampaignBase"/>: last_repair (4),
''' obj_flags (4), supply (1), fuel (1), losses (1), numStatuses (1), fStatus (numStatuses),
''' priority (1), nameId (2), parent (8), first_owner (1), links (1), links x link (7 move costs,
''' id 8), and from version 20 a radar flag (1) followed, when set, by 8 detection ratios (4 each).
''' simPostion, simHeaing and CampName are not part of the record: they come from the campaign's
''' objective data (CampObjData.XML) and are filled in by the program.
''' </summary>
Public Class Objective
    Inherits CampaignBase

    Public Const MOVEMENT_TYPES As Integer = 7
    Public Const NUM_RADAR_ARCS As Integer = 8

    ''' <summary>
    ''' A link to a neighbour objective: the cost of each movement type and the neighbour's id.
    ''' </summary>
    Public Structure LinkData
        Public costs As Byte()
        Public id As F4Structs.VU_ID
    End Structure

    ''' <summary>
    ''' A position in feet.
    ''' </summary>
    Public Structure SimPosition
        Public x As Single
        Public y As Single
        Public z As Single
    End Structure

    Public last_repair As UInteger
    Public obj_flags As UInteger
    Public supply As Byte
    Public fuel As Byte
    Public losses As Byte
    Public numStatuses As Byte
    Public fStatus As Byte() = New Byte() {}
    Public priority As Byte
    Public nameId As Short
    Public parent As F4Structs.VU_ID
    Public first_owner As Byte
    Public links As Byte
    Public link_data As LinkData() = New LinkData() {}
    Public hasRadarData As Byte
    Public detect_ratio As Single() = New Single(NUM_RADAR_ARCS - 1) {}

    Public simPostion As SimPosition
    Public simHeaing As Single
    Public CampName As Char()

    ''' <summary>
    ''' The record's place in the objective file, as given to the constructor.
    ''' </summary>
    Public Index As Integer

    ''' <summary>
    ''' Reads the objective record at offset (its leading type included) for file version version.
    ''' </summary>
    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer, Optional ByVal index As Integer = 0)
        Me.Index = index
        Dim r As New CampRecordReader(bytes, offset)
        ReadBase(r, version)
        last_repair = r.ReadUInt32()
        obj_flags = r.ReadUInt32()
        supply = r.ReadByte()
        fuel = r.ReadByte()
        losses = r.ReadByte()
        numStatuses = r.ReadByte()
        fStatus = r.ReadBytes(numStatuses)
        priority = r.ReadByte()
        nameId = r.ReadInt16()
        parent = r.ReadVuId()
        first_owner = r.ReadByte()
        links = r.ReadByte()
        link_data = New LinkData(links - 1) {}
        For i As Integer = 0 To links - 1
            link_data(i).costs = r.ReadBytes(MOVEMENT_TYPES)
            link_data(i).id = r.ReadVuId()
        Next
        If version >= 20 Then
            hasRadarData = r.ReadByte()
            If hasRadarData <> 0 Then
                For i As Integer = 0 To NUM_RADAR_ARCS - 1
                    detect_ratio(i) = r.ReadSingle()
                Next
            End If
        End If
        EndRead(r)
    End Sub

    Friend Function ToBytes(ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        WriteBase(w, version)
        w.WriteUInt32(last_repair)
        w.WriteUInt32(obj_flags)
        w.WriteByte(supply)
        w.WriteByte(fuel)
        w.WriteByte(losses)
        w.WriteCountedBytes(fStatus)
        w.WriteByte(priority)
        w.WriteInt16(nameId)
        w.WriteVuId(parent)
        w.WriteByte(first_owner)
        Dim ld As LinkData() = If(link_data, New LinkData() {})
        w.WriteByte(CByte(ld.Length))
        For Each l As LinkData In ld
            w.WriteFixed(l.costs, MOVEMENT_TYPES)
            w.WriteVuId(l.id)
        Next
        If version >= 20 Then
            w.WriteByte(hasRadarData)
            If hasRadarData <> 0 Then
                For i As Integer = 0 To NUM_RADAR_ARCS - 1
                    w.WriteSingle(detect_ratio(i))
                Next
            End If
        End If
        Return w.ToArray()
    End Function
End Class

''' <summary>
''' One record of the .obd file (the objective changes of a running campaign): id (8),
''' last_repair (4), owner (1), supply (1), fuel (1), losses (1), numStatuses (1), fStatus
''' (numStatuses). Before version 107 fStatus packs two bits per feature; from 107 it holds one
''' byte per feature. The layout is the same. A structure, so a table grown with ReDim holds
''' usable entries.
''' </summary>
Public Structure ObjectiveDeltas
    Public id As F4Structs.VU_ID
    Public last_repair As UInteger
    Public owner As Byte
    Public supply As Byte
    Public fuel As Byte
    Public losses As Byte
    Public fStatus As Byte()

    Private m_Length As Integer

    ''' <summary>
    ''' Bytes the record took in the array it was read from.
    ''' </summary>
    Public ReadOnly Property Length() As Integer
        Get
            Return m_Length
        End Get
    End Property

    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Dim r As New CampRecordReader(bytes, offset)
        id = r.ReadVuId()
        last_repair = r.ReadUInt32()
        owner = r.ReadByte()
        supply = r.ReadByte()
        fuel = r.ReadByte()
        losses = r.ReadByte()
        fStatus = r.ReadBytes(r.ReadByte())
        m_Length = r.Pos - offset
    End Sub

    Friend Function ToBytes(ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        w.WriteVuId(id)
        w.WriteUInt32(last_repair)
        w.WriteByte(owner)
        w.WriteByte(supply)
        w.WriteByte(fuel)
        w.WriteByte(losses)
        w.WriteCountedBytes(fStatus)
        Return w.ToArray()
    End Function
End Structure

Partial Public Class CreateByteArray
    ''' <summary>
    ''' The bytes of one .obj record. id counts the records written: it is raised by one for each.
    ''' </summary>
    Public Function Objectives(ByVal obj As Objective, ByVal version As Integer, ByRef id As Integer) As Byte()
        id += 1
        Return obj.ToBytes(version)
    End Function

    ''' <summary>
    ''' The bytes of one .obd record.
    ''' </summary>
    Public Function ObjDeltas(ByVal delta As ObjectiveDeltas, ByVal version As Integer) As Byte()
        Return delta.ToBytes(version)
    End Function
End Class

Partial Public Class ReadByteArray
    ''' <summary>
    ''' Every objective of an uncompressed .obj data block, read one after the other.
    ''' </summary>
    Public Function Objectives(ByVal data As Byte(), ByVal version As Integer) As Objective()
        Dim list As New List(Of Objective)
        Dim pos As Integer = 0
        While pos < data.Length
            Dim o As New Objective(data, pos, version, list.Count)
            list.Add(o)
            pos = o.NextOffset
        End While
        Return list.ToArray()
    End Function

    ''' <summary>
    ''' Every record of an uncompressed .obd data block.
    ''' </summary>
    Public Function ObjDeltas(ByVal data As Byte(), ByVal version As Integer) As ObjectiveDeltas()
        Dim list As New List(Of ObjectiveDeltas)
        Dim pos As Integer = 0
        While pos < data.Length
            Dim d As New ObjectiveDeltas(data, pos, version)
            list.Add(d)
            pos += d.Length
        End While
        Return list.ToArray()
    End Function
End Class
