''' <summary>
''' The ground unit part shared by brigades and battalions, after <see cref="Unit"/>: orders (1),
''' division (2), aobj (8, the assigned objective).
''' </summary>
Public Class GroundUnit
    Inherits Unit

    Public orders As Byte
    Public division As Short
    Public aobj As F4Structs.VU_ID

    Protected Sub New()
    End Sub

    Friend Sub ReadGround(ByVal r As CampRecordReader, ByVal version As Integer)
        ReadUnit(r, version)
        orders = r.ReadByte()
        division = r.ReadInt16()
        aobj = r.ReadVuId()
    End Sub

    Friend Sub WriteGround(ByVal w As CampRecordWriter, ByVal version As Integer)
        WriteUnit(w, version)
        w.WriteByte(orders)
        w.WriteInt16(division)
        w.WriteVuId(aobj)
    End Sub
End Class

''' <summary>
''' A brigade record of the .uni file, after <see cref="GroundUnit"/>: elements (1), then the id
''' (8) of each battalion.
''' </summary>
Public Class Brigade
    Inherits GroundUnit

    Public elements As Byte
    Public element As F4Structs.VU_ID() = New F4Structs.VU_ID() {}

    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Dim r As New CampRecordReader(bytes, offset)
        ReadGround(r, version)
        elements = r.ReadByte()
        element = New F4Structs.VU_ID(elements - 1) {}
        For i As Integer = 0 To elements - 1
            element(i) = r.ReadVuId()
        Next
        EndRead(r)
    End Sub

    Friend Function ToBytes(ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        WriteGround(w, version)
        Dim els As F4Structs.VU_ID() = If(element, New F4Structs.VU_ID() {})
        w.WriteByte(CByte(els.Length))
        For Each e As F4Structs.VU_ID In els
            w.WriteVuId(e)
        Next
        Return w.ToArray()
    End Function
End Class

''' <summary>
''' A battalion record of the .uni file, after <see cref="GroundUnit"/>: last_move (4),
''' last_combat (4), parent_id (8, its brigade), last_obj (8), supply, fatigue, morale, heading,
''' final_heading, position (1 each), then its path: a step count (1) and one direction byte per
''' step.
''' </summary>
Public Class Battalion
    Inherits GroundUnit

    Public last_move As UInteger
    Public last_combat As UInteger
    Public parent_id As F4Structs.VU_ID
    Public last_obj As F4Structs.VU_ID
    Public supply As Byte
    Public fatigue As Byte
    Public morale As Byte
    Public heading As Byte
    Public final_heading As Byte
    Public position As Byte
    Public path As Byte() = New Byte() {}

    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Dim r As New CampRecordReader(bytes, offset)
        ReadGround(r, version)
        last_move = r.ReadUInt32()
        last_combat = r.ReadUInt32()
        parent_id = r.ReadVuId()
        last_obj = r.ReadVuId()
        supply = r.ReadByte()
        fatigue = r.ReadByte()
        morale = r.ReadByte()
        heading = r.ReadByte()
        final_heading = r.ReadByte()
        position = r.ReadByte()
        path = r.ReadBytes(r.ReadByte())
        EndRead(r)
    End Sub

    Friend Function ToBytes(ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        WriteGround(w, version)
        w.WriteUInt32(last_move)
        w.WriteUInt32(last_combat)
        w.WriteVuId(parent_id)
        w.WriteVuId(last_obj)
        w.WriteByte(supply)
        w.WriteByte(fatigue)
        w.WriteByte(morale)
        w.WriteByte(heading)
        w.WriteByte(final_heading)
        w.WriteByte(position)
        w.WriteCountedBytes(path)
        Return w.ToArray()
    End Function
End Class

''' <summary>
''' A naval task force record of the .uni file, after <see cref="Unit"/>: orders (1), supply (1),
''' last_move (4), last_combat (4).
''' </summary>
Public Class TaskForce
    Inherits Unit

    Public orders As Byte
    Public supply As Byte
    Public last_move As UInteger
    Public last_combat As UInteger

    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer, ByVal version As Integer)
        Dim r As New CampRecordReader(bytes, offset)
        ReadUnit(r, version)
        orders = r.ReadByte()
        supply = r.ReadByte()
        last_move = r.ReadUInt32()
        last_combat = r.ReadUInt32()
        EndRead(r)
    End Sub

    Friend Function ToBytes(ByVal version As Integer) As Byte()
        Dim w As New CampRecordWriter()
        WriteUnit(w, version)
        w.WriteByte(orders)
        w.WriteByte(supply)
        w.WriteUInt32(last_move)
        w.WriteUInt32(last_combat)
        Return w.ToArray()
    End Function
End Class

Partial Public Class CreateByteArray
    ''' <summary>
    ''' The bytes of one battalion record of the .uni file.
    ''' </summary>
    Public Function Battalion(ByVal unit As Unit, ByVal version As Integer) As Byte()
        Return DirectCast(unit, Global.BMSUtils.Battalion).ToBytes(version)
    End Function

    ''' <summary>
    ''' The bytes of one brigade record of the .uni file.
    ''' </summary>
    Public Function Brigade(ByVal unit As Unit, ByVal version As Integer) As Byte()
        Return DirectCast(unit, Global.BMSUtils.Brigade).ToBytes(version)
    End Function

    ''' <summary>
    ''' The bytes of one task force record of the .uni file.
    ''' </summary>
    Public Function TaskForce(ByVal unit As Unit, ByVal version As Integer) As Byte()
        Return DirectCast(unit, Global.BMSUtils.TaskForce).ToBytes(version)
    End Function
End Class
