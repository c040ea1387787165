Imports System.Text

Namespace BMSUtils.Terrain.Structs

    ''' <summary>
    ''' Records of a terrain flattening file.
    ''' </summary>
    Public Class FlatteningData
        ''' <summary>
        ''' One flattened area around an objective: the cells flattened to Elevation (Locations)
        ''' and three rings of softened cells around them (LocSoft1 to LocSoft3), in terrain grid
        ''' cells. The num fields hold the lengths of the arrays.
        ''' </summary>
        Public Structure Flattening
            Public Name As Char()
            Public CampID As Short
            Public Elevation As Integer
            Public numLoc As Integer
            Public Locations As Point()
            Public numSoft1 As Integer
            Public LocSoft1 As Point()
            Public numSoft2 As Integer
            Public LocSoft2 As Point()
            Public numSoft3 As Integer
            Public LocSoft3 As Point()
        End Structure
    End Class

End Namespace

Namespace BMSUtils.Terrain

    ''' <summary>
    ''' Reads and writes terrain flattening files (.flt / exported .aef areas).
    ''' Layout (little-endian): Int16 version, Int32 number of areas, then per area: Int16 CampID,
    ''' 32-byte NUL-padded name, Int32 elevation, then four point lists (Locations, LocSoft1,
    ''' LocSoft2, LocSoft3), each an Int32 count followed by count pairs of Int32 X, Y.
    ''' Versions below 3 hold cells of half the resolution; the caller converts them.
    ''' </summary>
    Public Class TerrainFlattening
        Private Const NAME_LENGTH As Integer = 32

        ''' <summary>
        ''' Reads all areas of a file and gives back the file's version in intVersion.
        ''' </summary>
        Public Function ReadElevationFlat(ByVal strFileName As String, ByRef intVersion As Short) As Structs.FlatteningData.Flattening()
            Using br As New BinaryReader(File.OpenRead(strFileName))
                intVersion = br.ReadInt16()
                Dim intCount As Integer = br.ReadInt32()
                Dim aFlat(intCount - 1) As Structs.FlatteningData.Flattening
                For i As Integer = 0 To intCount - 1
                    aFlat(i).CampID = br.ReadInt16()
                    Dim abytName As Byte() = br.ReadBytes(NAME_LENGTH)
                    Dim intLen As Integer = Array.IndexOf(abytName, CByte(0))
                    If intLen < 0 Then intLen = NAME_LENGTH
                    aFlat(i).Name = Encoding.ASCII.GetString(abytName, 0, intLen).ToCharArray()
                    aFlat(i).Elevation = br.ReadInt32()
                    aFlat(i).Locations = ReadPoints(br)
                    aFlat(i).numLoc = aFlat(i).Locations.Length
                    aFlat(i).LocSoft1 = ReadPoints(br)
                    aFlat(i).numSoft1 = aFlat(i).LocSoft1.Length
                    aFlat(i).LocSoft2 = ReadPoints(br)
                    aFlat(i).numSoft2 = aFlat(i).LocSoft2.Length
                    aFlat(i).LocSoft3 = ReadPoints(br)
                    aFlat(i).numSoft3 = aFlat(i).LocSoft3.Length
                Next
                Return aFlat
            End Using
        End Function

        ''' <summary>
        ''' Writes all areas under the given version; a missing point list is written empty.
        ''' </summary>
        Public Sub WriteElevationFlat(ByVal strFileName As String, ByVal aFlat As Structs.FlatteningData.Flattening(), ByVal intVersion As Short)
            Using bw As New BinaryWriter(File.Create(strFileName))
                bw.Write(intVersion)
                bw.Write(aFlat.Length)
                For Each flat As Structs.FlatteningData.Flattening In aFlat
                    bw.Write(flat.CampID)
                    Dim abytName(NAME_LENGTH - 1) As Byte
                    If flat.Name IsNot Nothing Then
                        Dim abytText As Byte() = Encoding.ASCII.GetBytes(flat.Name)
                        Array.Copy(abytText, abytName, Math.Min(abytText.Length, NAME_LENGTH - 1))
                    End If
                    bw.Write(abytName)
                    bw.Write(flat.Elevation)
                    WritePoints(bw, flat.Locations)
                    WritePoints(bw, flat.LocSoft1)
                    WritePoints(bw, flat.LocSoft2)
                    WritePoints(bw, flat.LocSoft3)
                Next
            End Using
        End Sub

        Private Shared Function ReadPoints(ByVal br As BinaryReader) As Point()
            Dim intCount As Integer = br.ReadInt32()
            Dim aPoints(intCount - 1) As Point
            For i As Integer = 0 To intCount - 1
                aPoints(i).X = br.ReadInt32()
                aPoints(i).Y = br.ReadInt32()
            Next
            Return aPoints
        End Function

        Private Shared Sub WritePoints(ByVal bw As BinaryWriter, ByVal aPoints As Point())
            If aPoints Is Nothing Then
                bw.Write(0)
                Exit Sub
            End If
            bw.Write(aPoints.Length)
            For Each pt As Point In aPoints
                bw.Write(pt.X)
                bw.Write(pt.Y)
            Next
        End Sub
    End Class

End Namespace
