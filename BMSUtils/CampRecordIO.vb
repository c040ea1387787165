''' <summary>
''' Reads the little-endian fields of one campaign record from a byte array, moving Pos on as it
''' goes. The record classes read through it in the same order their writers use
''' <see cref="CampRecordWriter"/>, so a record read and written again gives the same bytes.
''' </summary>
Friend Class CampRecordReader
    Private ReadOnly m_Bytes As Byte()
    Private m_Pos As Integer

    Public Sub New(ByVal bytes As Byte(), ByVal offset As Integer)
        m_Bytes = bytes
        m_Pos = offset
    End Sub

    ''' <summary>
    ''' Position of the next byte to read.
    ''' </summary>
    Public Property Pos() As Integer
        Get
            Return m_Pos
        End Get
        Set(ByVal value As Integer)
            m_Pos = value
        End Set
    End Property

    Public Function ReadByte() As Byte
        Dim b As Byte = m_Bytes(m_Pos)
        m_Pos += 1
        Return b
    End Function

    Public Function ReadSByte() As SByte
        Dim b As Byte = ReadByte()
        Return CSByte(If(b > 127, CInt(b) - 256, CInt(b)))
    End Function

    Public Function ReadInt16() As Short
        Dim v As Short = BitConverter.ToInt16(m_Bytes, m_Pos)
        m_Pos += 2
        Return v
    End Function

    Public Function ReadUInt16() As UShort
        Dim v As UShort = BitConverter.ToUInt16(m_Bytes, m_Pos)
        m_Pos += 2
        Return v
    End Function

    Public Function ReadInt32() As Integer
        Dim v As Integer = BitConverter.ToInt32(m_Bytes, m_Pos)
        m_Pos += 4
        Return v
    End Function

    Public Function ReadUInt32() As UInteger
        Dim v As UInteger = BitConverter.ToUInt32(m_Bytes, m_Pos)
        m_Pos += 4
        Return v
    End Function

    Public Function ReadSingle() As Single
        Dim v As Single = BitConverter.ToSingle(m_Bytes, m_Pos)
        m_Pos += 4
        Return v
    End Function

    Public Function ReadBytes(ByVal count As Integer) As Byte()
        Dim b(count - 1) As Byte
        Array.Copy(m_Bytes, m_Pos, b, 0, count)
        m_Pos += count
        Return b
    End Function

    ''' <summary>
    ''' An entity id: num_ then creator_, four bytes each.
    ''' </summary>
    Public Function ReadVuId() As F4Structs.VU_ID
        Dim id As New F4Structs.VU_ID
        id.num_ = ReadUInt32()
        id.creator_ = ReadUInt32()
        Return id
    End Function

    ''' <summary>
    ''' True while at least count bytes are left after Pos.
    ''' </summary>
    Public Function Has(ByVal count As Integer) As Boolean
        Return m_Pos + count <= m_Bytes.Length
    End Function
End Class

''' <summary>
''' Writes the little-endian fields of campaign records in the order the readers take them.
''' </summary>
Friend Class CampRecordWriter
    Private ReadOnly m_Stream As New MemoryStream()

    Public Sub WriteByte(ByVal v As Byte)
        m_Stream.WriteByte(v)
    End Sub

    Public Sub WriteSByte(ByVal v As SByte)
        m_Stream.WriteByte(CByte(CInt(v) And &HFF))
    End Sub

    Public Sub WriteInt16(ByVal v As Short)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteUInt16(ByVal v As UShort)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteInt32(ByVal v As Integer)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteUInt32(ByVal v As UInteger)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteSingle(ByVal v As Single)
        WriteBytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub WriteBytes(ByVal b As Byte())
        m_Stream.Write(b, 0, b.Length)
    End Sub

    ''' <summary>
    ''' Writes the count of bytes in b (one byte), then b (Nothing counts as none).
    ''' </summary>
    Public Sub WriteCountedBytes(ByVal b As Byte())
        Dim bytes As Byte() = If(b, New Byte() {})
        WriteByte(CByte(bytes.Length))
        WriteBytes(bytes)
    End Sub

    ''' <summary>
    ''' Writes exactly count bytes: b padded with zeros or cut to fit (Nothing gives zeros).
    ''' </summary>
    Public Sub WriteFixed(ByVal b As Byte(), ByVal count As Integer)
        Dim buf(count - 1) As Byte
        If b IsNot Nothing Then Array.Copy(b, buf, Math.Min(b.Length, count))
        WriteBytes(buf)
    End Sub

    ''' <summary>
    ''' Writes the low 32 bits of each part, whether the structure holds them signed or unsigned.
    ''' </summary>
    Public Sub WriteVuId(ByVal id As F4Structs.VU_ID)
        WriteUInt32(CUInt(CLng(id.num_) And &HFFFFFFFFL))
        WriteUInt32(CUInt(CLng(id.creator_) And &HFFFFFFFFL))
    End Sub

    Public Function ToArray() As Byte()
        Return m_Stream.ToArray()
    End Function
End Class

''' <summary>
''' Fixed-size text fields of the campaign files: the bytes are kept as read, so text after the
''' terminating zero survives a read and write; the text is the part before the first zero.
''' </summary>
Friend Module CampText
    Public Function BytesToText(ByVal b As Byte()) As String
        If b Is Nothing Then Return ""
        Dim n As Integer = Array.IndexOf(b, CByte(0))
        If n < 0 Then n = b.Length
        Return System.Text.Encoding.Default.GetString(b, 0, n)
    End Function

    ''' <summary>
    ''' The text in a field of size bytes, zero padded; text that does not fit is cut.
    ''' </summary>
    Public Function TextToBytes(ByVal s As String, ByVal size As Integer) As Byte()
        Dim buf(size - 1) As Byte
        If s Is Nothing Then Return buf
        Dim t As Byte() = System.Text.Encoding.Default.GetBytes(s)
        Array.Copy(t, buf, Math.Min(t.Length, size))
        Return buf
    End Function
End Module
