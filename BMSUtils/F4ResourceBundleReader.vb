Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Text

Namespace BMSUtils.Resources

    ''' <summary>
    ''' Kind of a resource in the game's art bundles. The image kind is named in several ways by
    ''' the callers (bitmap, PCX, common image); all are the same number.
    ''' </summary>
    Public Enum F4ResourceType As Integer
        ImageResource = 100
        SoundResource = 101
        FlatResource = 102
        RESOURCE_TYPE_BITMAP = ImageResource
        RT_PCX = ImageResource
        RT_COMMONIMAGE = ImageResource
    End Enum

    ''' <summary>
    ''' An icon of a colour set: the bitmap and its resource ID.
    ''' </summary>
    Public Structure IconIDs
        Public Icon As Bitmap
        Public Name As String
    End Structure

    ''' <summary>
    ''' Reads the game's art resource bundles: an index file (.idx) and its data file (.rsc) of the
    ''' same name beside it.
    ''' Layout (little-endian): the .idx starts with Int32 size (bytes of records that follow) and
    ''' Int32 version, then records, each starting with Int32 type and a 32-byte NUL-padded ID:
    '''  image (100): flags Int32, centre x, y Int16, width, height Int16, image offset Int32,
    '''               palette size Int32 (colours), palette offset Int32 (60 bytes in all);
    '''  sound (101): flags Int32, channels Int16, sound type Int16, offset Int32, header size Int32 (52);
    '''  flat (102):  offset Int32, size Int32 (44).
    ''' The .rsc starts with Int32 size, then the data; offsets count from the start of the data.
    ''' Image pixels are 8-bit indexes into a palette of 16-bit colours (flag 1) or 16-bit colours
    ''' (flag 2); colours are 5-5-5 bits red, green, blue.
    ''' </summary>
    Public Class F4ResourceBundleReader
        Private Const RSC_8_BIT As Integer = &H1
        Private Const RSC_16_BIT As Integer = &H2
        Private Const ID_LENGTH As Integer = 32

        ''' <summary>
        ''' One index record.
        ''' </summary>
        Private Structure ResourceEntry
            Public Type As F4ResourceType
            Public ID As String
            Public Flags As Integer
            Public Width As Integer
            Public Height As Integer
            Public Offset As Integer
            Public PaletteSize As Integer
            Public PaletteOffset As Integer
            Public Size As Integer
        End Structure

        Private m_Entries As New List(Of ResourceEntry)
        Private m_Data As Byte() = New Byte() {}

        ''' <summary>
        ''' Number of resources in the index loaded last.
        ''' </summary>
        Public ReadOnly Property NumResources() As Integer
            Get
                Return m_Entries.Count
            End Get
        End Property

        ''' <summary>
        ''' Reads the index and its .rsc data file.
        ''' </summary>
        Public Sub Load(ByVal strIdxFile As String)
            m_Entries = ReadIndex(strIdxFile)
            Dim strRscFile As String = Path.ChangeExtension(strIdxFile, ".rsc")
            Using br As New BinaryReader(File.OpenRead(strRscFile))
                Dim intSize As Integer = br.ReadInt32()
                m_Data = br.ReadBytes(intSize)
            End Using
        End Sub

        ''' <summary>
        ''' Width of the image resource with this ID in the index, 0 when there is none. Reads only
        ''' the index.
        ''' </summary>
        Public Function LoadPictureWidth(ByVal strIdxFile As String, ByVal strID As String) As Integer
            For Each entry As ResourceEntry In ReadIndex(strIdxFile)
                If entry.Type = F4ResourceType.ImageResource AndAlso String.Equals(entry.ID, strID, StringComparison.OrdinalIgnoreCase) Then
                    Return entry.Width
                End If
            Next
            Return 0
        End Function

        Public Function GetResourceType(ByVal intIndex As Integer) As F4ResourceType
            Return m_Entries(intIndex).Type
        End Function

        Public Function GetResourceID(ByVal intIndex As Integer) As String
            Return m_Entries(intIndex).ID
        End Function

        ''' <summary>
        ''' The image resource at this index as a 32-bit bitmap.
        ''' </summary>
        Public Function GetImageResource(ByVal intIndex As Integer) As Bitmap
            Dim entry As ResourceEntry = m_Entries(intIndex)
            Dim intPixels As Integer = entry.Width * entry.Height
            Dim aintArgb(intPixels - 1) As Integer
            If (entry.Flags And RSC_8_BIT) <> 0 Then
                Dim aintPalette(entry.PaletteSize - 1) As Integer
                For p As Integer = 0 To entry.PaletteSize - 1
                    aintPalette(p) = Rgb555ToArgb(BitConverter.ToUInt16(m_Data, entry.PaletteOffset + 2 * p))
                Next
                For i As Integer = 0 To intPixels - 1
                    aintArgb(i) = aintPalette(m_Data(entry.Offset + i))
                Next
            Else
                For i As Integer = 0 To intPixels - 1
                    aintArgb(i) = Rgb555ToArgb(BitConverter.ToUInt16(m_Data, entry.Offset + 2 * i))
                Next
            End If

            Dim bmp As New Bitmap(entry.Width, entry.Height, PixelFormat.Format32bppArgb)
            Dim bmpData As BitmapData = bmp.LockBits(New Rectangle(0, 0, entry.Width, entry.Height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            Try
                For y As Integer = 0 To entry.Height - 1
                    Marshal.Copy(aintArgb, y * entry.Width, IntPtr.Add(bmpData.Scan0, y * bmpData.Stride), entry.Width)
                Next
            Finally
                bmp.UnlockBits(bmpData)
            End Try
            Return bmp
        End Function

        Private Shared Function Rgb555ToArgb(ByVal intColor As UShort) As Integer
            Dim r As Integer = ((intColor >> 10) And &H1F) << 3
            Dim g As Integer = ((intColor >> 5) And &H1F) << 3
            Dim b As Integer = (intColor And &H1F) << 3
            Return Color.FromArgb(255, r, g, b).ToArgb()
        End Function

        Private Shared Function ReadIndex(ByVal strIdxFile As String) As List(Of ResourceEntry)
            Dim lstEntries As New List(Of ResourceEntry)
            Using br As New BinaryReader(File.OpenRead(strIdxFile))
                Dim intSize As Integer = br.ReadInt32()
                br.ReadInt32() ' version
                Dim lngEnd As Long = Math.Min(8L + intSize, br.BaseStream.Length)
                Do While br.BaseStream.Position + 4 + ID_LENGTH <= lngEnd
                    Dim entry As New ResourceEntry
                    entry.Type = CType(br.ReadInt32(), F4ResourceType)
                    entry.ID = ReadID(br)
                    Select Case entry.Type
                        Case F4ResourceType.ImageResource
                            entry.Flags = br.ReadInt32()
                            br.ReadInt16() ' centre x
                            br.ReadInt16() ' centre y
                            entry.Width = br.ReadInt16()
                            entry.Height = br.ReadInt16()
                            entry.Offset = br.ReadInt32()
                            entry.PaletteSize = br.ReadInt32()
                            entry.PaletteOffset = br.ReadInt32()
                        Case F4ResourceType.SoundResource
                            entry.Flags = br.ReadInt32()
                            br.ReadInt16() ' channels
                            br.ReadInt16() ' sound type
                            entry.Offset = br.ReadInt32()
                            entry.Size = br.ReadInt32() ' header size
                        Case F4ResourceType.FlatResource
                            entry.Offset = br.ReadInt32()
                            entry.Size = br.ReadInt32()
                        Case Else
                            Throw New InvalidDataException("Unknown resource type " & CInt(entry.Type) & " in " & strIdxFile)
                    End Select
                    lstEntries.Add(entry)
                Loop
            End Using
            Return lstEntries
        End Function

        Private Shared Function ReadID(ByVal br As BinaryReader) As String
            Dim abytID As Byte() = br.ReadBytes(ID_LENGTH)
            Dim intLen As Integer = Array.IndexOf(abytID, CByte(0))
            If intLen < 0 Then intLen = ID_LENGTH
            Return Encoding.ASCII.GetString(abytID, 0, intLen)
        End Function
    End Class

End Namespace
