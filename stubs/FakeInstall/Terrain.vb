' Part of the stand-in for the game's install (see Program.vb): the theater's new terrain files in
' the terrain folder, as the terrain flattening tool, the map and the charts read them. The game's
' own maps hold 16 heights per km; this stand-in keeps one per km (1024 x 1024 for the 1024 km
' theater) so that the install stays small. The west edge is sea, the rest rolling hills.
'   NewTerrain\Heightmaps\Heightmap.raw       Int16 heights in feet, square, row 0 at the north edge
'   NewTerrain\Heightmaps\WaterHeightmap.raw  Int16 water levels, same grid
'   NewTerrain\Heightmaps\Forestmap.raw       one byte of forest per cell, same grid
'   NewTerrain\Heightmaps\watermap.raw        one byte per cell at twice the resolution: 0 no
'                                             water, 25 inland, 45 sea, 65 coast
'   NewTerrain\Heightmaps\coastline.raw       one byte per cell at twice the resolution, >0 coast
'   NewTerrain\GroundTypes\TexID.raw          Int16 tile id per cell (set * 16 + image)
'   NewTerrain\GroundTypes\GlobalAlpha_Red.raw one byte of tile blending per cell (255 none)
'   texture\texture.bin                       the texture sets: Int32 sets, per set Int32 tiles,
'                                             a type byte and an Int32 colour, per tile a 20-byte
'                                             name and Int32 counts of areas and paths (none here)

Public Module Terrain

    Public Const TERRAIN_ROWS As Integer = 1024
    ''' <summary>Columns west of this one are sea.</summary>
    Public Const SEA_COLUMNS As Integer = 100

    Public Sub WriteTerrain(ByVal terrainDir As String)
        Dim hm As String = Path.Combine(terrainDir, "NewTerrain", "Heightmaps")
        Dim gt As String = Path.Combine(terrainDir, "NewTerrain", "GroundTypes")
        Directory.CreateDirectory(hm)
        Directory.CreateDirectory(gt)
        WriteGrid(Path.Combine(hm, "Heightmap.raw"), TERRAIN_ROWS, 2, Function(r, c) Height(r, c))
        WriteGrid(Path.Combine(hm, "WaterHeightmap.raw"), TERRAIN_ROWS, 2, Function(r, c) 0)
        WriteGrid(Path.Combine(hm, "Forestmap.raw"), TERRAIN_ROWS, 1, Function(r, c) If(c > 400 And c < 450 And r > 300 And r < 350, 200, 0))
        WriteGrid(Path.Combine(hm, "watermap.raw"), TERRAIN_ROWS * 2, 1, Function(r, c) If(c < SEA_COLUMNS * 2, 45, 0))
        WriteGrid(Path.Combine(hm, "coastline.raw"), TERRAIN_ROWS * 2, 1, Function(r, c) If(c = SEA_COLUMNS * 2, 255, 0))
        WriteGrid(Path.Combine(gt, "TexID.raw"), TERRAIN_ROWS, 2, Function(r, c) If(c < SEA_COLUMNS, 0, 16 + (r + c) Mod 16))
        WriteGrid(Path.Combine(gt, "GlobalAlpha_Red.raw"), TERRAIN_ROWS, 1, Function(r, c) If(c >= 500 And c < 520, 150, 255))
        WriteTextureSets(Path.Combine(terrainDir, "texture"))
    End Sub

    ''' <summary>Two texture sets of 16 tiles, as TexID.raw numbers them: set 0 sea, set 1 land.</summary>
    Private Sub WriteTextureSets(ByVal textureDir As String)
        Directory.CreateDirectory(textureDir)
        Using bw As New BinaryWriter(File.Create(Path.Combine(textureDir, "texture.bin")))
            bw.Write(2)
            For s As Integer = 0 To 1
                bw.Write(16)
                bw.Write(CByte(If(s = 0, 1, 2)))
                bw.Write(If(s = 0, &HFF0000, &H8000))
                For t As Integer = 0 To 15
                    Dim name(19) As Byte
                    Text.Encoding.ASCII.GetBytes("H" & s.ToString("000") & t.ToString("00") & ".PCX").CopyTo(name, 0)
                    bw.Write(name)
                    bw.Write(0)
                    bw.Write(0)
                Next
            Next
        End Using
    End Sub

    ''' <summary>Height in feet of a cell: 0 in the sea, hills of 100 to 700 ft on land.</summary>
    Public Function Height(ByVal r As Integer, ByVal c As Integer) As Integer
        If c < SEA_COLUMNS Then Return 0
        Return CInt(400 + 300 * Math.Sin(c / 7.0) * Math.Cos(r / 9.0))
    End Function

    ''' <summary>A square grid of rows x rows cells of 1 or 2 bytes (little-endian), row by row.</summary>
    Private Sub WriteGrid(ByVal fName As String, ByVal rows As Integer, ByVal size As Integer, ByVal value As Func(Of Integer, Integer, Integer))
        Dim buf(rows * size - 1) As Byte
        Using fs As New FileStream(fName, FileMode.Create)
            For r As Integer = 0 To rows - 1
                For c As Integer = 0 To rows - 1
                    Dim v As Integer = value(r, c)
                    buf(c * size) = CByte(v And &HFF)
                    If size = 2 Then buf(c * size + 1) = CByte((v >> 8) And &HFF)
                Next
                fs.Write(buf, 0, buf.Length)
            Next
        End Using
    End Sub

End Module
