Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Terrain state"

    ''' <summary>
    ''' True once the new terrain's height map is found; the readers then take heights from it.
    ''' </summary>
    Public NewTerrainElvLoaded As Boolean = False
    ''' <summary>
    ''' Occupation map size in theater km, set by GetMapMaxXYSize.
    ''' </summary>
    Public Map_Max_X As Integer = 0
    Public Map_Max_Y As Integer = 0
    ''' <summary>
    ''' Rows of the square height file; 0 until it is first read.
    ''' </summary>
    Private HeightmapRows As Integer = 0
    Friend HeightRaw() As Byte = Nothing
    Private TexIdRowsMain As Integer = 0

    ''' <summary>
    ''' The new terrain's height map: a square grid of 16-bit heights in feet, row 0 at the north
    ''' edge.
    ''' </summary>
    Public Function HeightmapFileName() As String
        Return terraindir & "NewTerrain\Heightmaps\Heightmap.raw"
    End Function

    Private Function TexIdFileName() As String
        Return terraindir & "NewTerrain\GroundTypes\TexID.raw"
    End Function

#End Region

#Region "Heights"

    ''' <summary>
    ''' Height in feet at a place in world feet (north, east) read from the height map; 0 outside
    ''' it or without it. With 1024 rows over 3,358,699.5 ft, (1,000,000 N, 500,000 E) reads row
    ''' 719, column 152.
    ''' </summary>
    Public Function ReadNewTerrainElvLoc(ByVal FeetNorth As Single, ByVal FeetEast As Single) As Single
        Dim Raw() As Byte = HeightData()
        If Raw Is Nothing Then Return 0
        Dim Row As Integer = CInt(Math.Floor((CampH - FeetNorth) / CampH * HeightmapRows))
        Dim Col As Integer = CInt(Math.Floor(FeetEast / CampW * HeightmapRows))
        If Row < 0 Or Col < 0 Or Row >= HeightmapRows Or Col >= HeightmapRows Then Return 0
        Return BitConverter.ToInt16(Raw, (Row * HeightmapRows + Col) * 2)
    End Function

    ''' <summary>
    ''' The height file's bytes, read once (LoadMap reads it again); Nothing without the file.
    ''' </summary>
    Private Function HeightData() As Byte()
        If HeightRaw Is Nothing Then
            If Not File.Exists(HeightmapFileName()) Then Return Nothing
            HeightRaw = File.ReadAllBytes(HeightmapFileName())
            HeightmapRows = CInt(Math.Sqrt(HeightRaw.Length / 2))
        End If
        Return HeightRaw
    End Function

    ''' <summary>
    ''' Height in feet at a place in world feet (north, east): the height map's value, 0 where the
    ''' terrain has none.
    ''' </summary>
    Public Function GetTerrainHeight(ByVal FeetNorth As Single, ByVal FeetEast As Single) As Single
        Return ReadNewTerrainElvLoc(FeetNorth, FeetEast)
    End Function

    ''' <summary>
    ''' Occupation-map cover of theater km cell (X, Y): 1 on land, 0 on the sea (height 0 or less).
    ''' </summary>
    Public Function GetCover(ByVal X As Integer, ByVal Y As Integer) As Integer
        If ReadNewTerrainElvLoc((Y + 0.5F) * L.FEET_PER_KM, (X + 0.5F) * L.FEET_PER_KM) > 0 Then Return 1
        Return 0
    End Function

    ''' <summary>
    ''' Texture of the terrain tile at a place in world feet (north, east), from the ground-type
    ''' file: one id per tile, 16 tiles to a texture set. TileIndex is the id, TexSetNr its set,
    ''' TexImageNr the tile in the set and RemTexNr the row-major tile number.
    ''' </summary>
    Public Sub GetTileInfo(ByVal FeetNorth As Integer, ByVal FeetEast As Integer, ByRef TileIndex As Integer, ByRef TexSetNr As Integer, ByRef TexImageNr As Integer, ByRef RemTexNr As Integer)
        TileIndex = 0 : TexSetNr = 0 : TexImageNr = 0 : RemTexNr = 0
        Dim fName As String = TexIdFileName()
        If Not File.Exists(fName) Then Exit Sub
        Using r As New BinaryReader(File.Open(fName, FileMode.Open, FileAccess.Read, FileShare.Read))
            ' Newer builds keep 4 bytes per id, older ones 2.
            Dim Size As Integer = 2
            If MinorPart >= 37 And Build >= 24465 Then Size = 4
            If TexIdRowsMain = 0 Then TexIdRowsMain = CInt(Math.Sqrt(r.BaseStream.Length / Size))
            Dim Row As Integer = CInt(Math.Floor((CampH - FeetNorth) / CampH * TexIdRowsMain))
            Dim Col As Integer = CInt(Math.Floor(FeetEast / CampW * TexIdRowsMain))
            If Row < 0 Or Col < 0 Or Row >= TexIdRowsMain Or Col >= TexIdRowsMain Then Exit Sub
            RemTexNr = Row * TexIdRowsMain + Col
            r.BaseStream.Position = CLng(RemTexNr) * Size
            If Size = 4 Then TileIndex = r.ReadInt32 Else TileIndex = r.ReadInt16
        End Using
        TexSetNr = TileIndex \ 16
        TexImageNr = TileIndex Mod 16
    End Sub

#End Region

#Region "Magnetic variation and grid"

    ''' <summary>
    ''' Magnetic variation in degrees at a place in world feet (X east, Y north), interpolated in
    ''' the square MagVar grid that spans the theater, first index east.
    ''' </summary>
    Public Function GetMagVar(ByVal Coordinate As PointF) As Single
        Dim Cnt As Integer = CInt(Math.Sqrt(MagVar.Length))
        If Cnt < 2 Or CampW = 0 Or CampH = 0 Then Return MagVar(0, 0)
        Dim fx As Double = Math.Min(Math.Max(Coordinate.X / CampW * (Cnt - 1), 0), Cnt - 1)
        Dim fy As Double = Math.Min(Math.Max(Coordinate.Y / CampH * (Cnt - 1), 0), Cnt - 1)
        Dim x0 As Integer = Math.Min(CInt(Math.Floor(fx)), Cnt - 2)
        Dim y0 As Integer = Math.Min(CInt(Math.Floor(fy)), Cnt - 2)
        Dim dx As Double = fx - x0
        Dim dy As Double = fy - y0
        Return CSng(MagVar(x0, y0) * (1 - dx) * (1 - dy) + MagVar(x0 + 1, y0) * dx * (1 - dy) + _
            MagVar(x0, y0 + 1) * (1 - dx) * dy + MagVar(x0 + 1, y0 + 1) * dx * dy)
    End Function

    ''' <summary>
    ''' World feet of pixel (X, Y) of one tile, Y counted up from the tile's bottom row, at sSize
    ''' feet per pixel.
    ''' </summary>
    Private Sub GetTileShiftFeet(ByRef FeetNorth As Single, ByRef FeetEast As Single, ByVal Tiles As Integer, ByVal Tile As Integer, ByVal X As Single, ByVal Y As Single, ByVal sSize As Single)
        Dim Base As PointF = GetBasePointMap(Tiles, Tile)
        FeetEast = Base.X + X * sSize
        FeetNorth = Base.Y + Y * sSize
    End Sub

    ''' <summary>
    ''' Sets the theater's whole-degree borders from the origin and size, and fills GridNew with
    ''' the quarter-degree points in world feet that AddGrid draws.
    ''' </summary>
    Private Sub SetTheaterGrid()
        Dim Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        objC.FALCON_ORIGIN_LAT = FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = FALCON_ORIGIN_LONG
        objC.CampW = CampW
        objC.CampH = CampH
        objC.EnableNewTerrain = g_bEnableNewTerrain
        objC.TransverseMercatorMeta = TransverseMercatorMeta

        ' The far corner of the theater gives the north and east borders.
        Dim Corner() As String = objC.FeetToCoordsBoth(CampH, CampW).Split("/"c)
        TheaterSouth = CInt(Math.Floor(FALCON_ORIGIN_LAT))
        TheaterWest = CInt(Math.Floor(FALCON_ORIGIN_LONG))
        TheaterNorth = CInt(Math.Ceiling(Double.Parse(Corner(0), Inv)))
        TheaterEast = CInt(Math.Ceiling(Double.Parse(Corner(1), Inv)))

        Dim nA As Integer = Math.Abs(TheaterEast - TheaterWest) * 4
        Dim nB As Integer = Math.Abs(TheaterNorth - TheaterSouth) * 4
        ReDim GridNew(nA, nB)
        For a As Integer = 0 To nA
            For b As Integer = 0 To nB
                Dim Lat As Double = TheaterSouth + b / 4
                Dim Lon As Double = TheaterWest + a / 4
                Dim CoordXY As String = objC.CoordsToFeet(Lat.ToString(Inv) & "/" & Lon.ToString(Inv), FALCON_ORIGIN_LAT, FALCON_ORIGIN_LONG)
                GridNew(a, b).FeetX = CInt(objC.GetEastFeet(CoordXY))
                GridNew(a, b).FeetY = CInt(objC.GetNorthFeet(CoordXY))
                GridNew(a, b).NrX = TheaterWest + a \ 4
                GridNew(a, b).NrY = TheaterSouth + b \ 4
                GridNew(a, b).TypeX = a Mod 4
                GridNew(a, b).TypeY = b Mod 4
            Next
        Next
    End Sub

#End Region

#Region "Height map picture"

    ''' <summary>
    ''' Colour of a height by the bands of ElvData: sea level colour at or under WaterLim, band n
    ''' up to Height n, band 16 above Height 15.
    ''' </summary>
    Public Function HeightColor(ByVal Elv As Single, ByVal ElvData As ElevationData, ByVal WaterLim As Single) As Color
        If Elv <= WaterLim Then Return ElvData.ColorWater
        Dim H() As Integer = {ElvData.Height1, ElvData.Height2, ElvData.Height3, ElvData.Height4, ElvData.Height5, _
            ElvData.Height6, ElvData.Height7, ElvData.Height8, ElvData.Height9, ElvData.Height10, ElvData.Height11, _
            ElvData.Height12, ElvData.Height13, ElvData.Height14, ElvData.Height15}
        Dim C() As Color = {ElvData.Color1, ElvData.Color2, ElvData.Color3, ElvData.Color4, ElvData.Color5, _
            ElvData.Color6, ElvData.Color7, ElvData.Color8, ElvData.Color9, ElvData.Color10, ElvData.Color11, _
            ElvData.Color12, ElvData.Color13, ElvData.Color14, ElvData.Color15, ElvData.Color16}
        For i As Integer = 0 To H.Length - 1
            If Elv <= H(i) Then Return C(i)
        Next
        Return C(15)
    End Function

    ''' <summary>
    ''' Colour of every 16-bit height (index height + 32768) by the bands of ElvData.
    ''' </summary>
    Private Function HeightPalette(ByVal ElvData As ElevationData, ByVal WaterLim As Single) As Integer()
        Dim Pal(65535) As Integer
        For h As Integer = -32768 To 32767
            Pal(h + 32768) = HeightColor(h, ElvData, WaterLim).ToArgb
        Next
        Return Pal
    End Function

    ''' <summary>
    ''' Makes one tile of a Res x Res picture of the theater from the height map in the colours of
    ''' ElvData. Tiles (1, 4 or 16) split the picture as GetBasePointMap counts them, columns from
    ''' the west and each column from the south. Options 1024 adds the lat/long grid, 8192 the
    ''' magnetic variation. Nothing without a height map.
    ''' </summary>
    Public Function CreateHeightMap(ByVal ElvData As ElevationData, ByVal Options As Integer, ByVal Res As Integer, ByVal WaterLim As Single, _
                                    Optional ByVal Tiles As Integer = 1, Optional ByVal Tile As Integer = 0) As Bitmap
        Dim Raw() As Byte = HeightData()
        If Raw Is Nothing Then Return Nothing
        Dim Rows As Integer = HeightmapRows
        If Rows = 0 Then Return Nothing

        Dim Size As Integer = Res \ CInt(Math.Sqrt(Tiles))
        Dim Base As PointF = GetBasePointMap(Tiles, Tile)
        Dim Pal() As Integer = HeightPalette(ElvData, WaterLim)
        Dim bmp As New Bitmap(Size, Size, Imaging.PixelFormat.Format32bppArgb)
        Dim Data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, Size, Size), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim Pixels(Size * Size - 1) As Integer
        For y As Integer = 0 To Size - 1
            ' Pixel rows run down from the tile's north edge.
            Dim FeetNorth As Double = Base.Y + (Size - y - 0.5) * CampH / Res
            Dim Row As Integer = Math.Min(Math.Max(CInt(Math.Floor((CampH - FeetNorth) / CampH * Rows)), 0), Rows - 1)
            For x As Integer = 0 To Size - 1
                Dim FeetEast As Double = Base.X + (x + 0.5) * CampW / Res
                Dim Col As Integer = Math.Min(Math.Max(CInt(Math.Floor(FeetEast / CampW * Rows)), 0), Rows - 1)
                Pixels(y * Size + x) = Pal(BitConverter.ToInt16(Raw, (Row * Rows + Col) * 2) + 32768)
            Next
        Next
        Runtime.InteropServices.Marshal.Copy(Pixels, 0, Data.Scan0, Pixels.Length)
        bmp.UnlockBits(Data)

        If (Options And 1024) <> 0 Then bmp = AddGrid(bmp, Res, Options, Tile)
        If (Options And 8192) <> 0 And blnGotMagVar Then bmp = AddMagVar(bmp, Res, Options, Tiles, Tile, CSng(CampH / Res))
        Return bmp
    End Function

    ''' <summary>
    ''' Loads the map picture: the user's own map when one is set, else the picture Create Map
    ''' made for the theater, else a height-map picture in the default colours, else a plain sea.
    ''' picMapW and picMapH follow the picture.
    ''' </summary>
    Public Sub LoadMap()
        Dim bmp As Bitmap = Nothing
        Dim strMade As String = ProgramPath & "\TerrainMap\" & CampaignTable(0).TheaterName & ".png"

        If LastUsedOwnMap <> "" AndAlso File.Exists(LastUsedOwnMap) Then
            bmp = LoadPicture(LastUsedOwnMap)
        ElseIf File.Exists(strMade) Then
            bmp = LoadPicture(strMade)
        Else
            NewTerrainElvLoaded = File.Exists(HeightmapFileName())
            If NewTerrainElvLoaded Then bmp = CreateHeightMap(DefaultElevationData(), 0, 2048, 0)
        End If
        If bmp Is Nothing Then
            bmp = New Bitmap(2048, 2048)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.SteelBlue)
            End Using
        End If
        NewTerrainElvLoaded = File.Exists(HeightmapFileName())
        HeightRaw = Nothing
        TexIdRowsMain = 0
        picMapW = bmp.Width
        picMapH = bmp.Height
        MapTheater = CampaignTable(0).TheaterName
        Map = bmp
    End Sub

    ''' <summary>
    ''' Bands and colours the map uses when none were chosen: green lowlands to white peaks.
    ''' </summary>
    Public Function DefaultElevationData() As ElevationData
        Dim E As New ElevationData
        Dim H() As Integer = {100, 250, 500, 750, 1000, 1500, 2000, 2500, 3000, 4000, 5000, 6000, 7000, 8000, 10000}
        E.Height1 = H(0) : E.Height2 = H(1) : E.Height3 = H(2) : E.Height4 = H(3) : E.Height5 = H(4)
        E.Height6 = H(5) : E.Height7 = H(6) : E.Height8 = H(7) : E.Height9 = H(8) : E.Height10 = H(9)
        E.Height11 = H(10) : E.Height12 = H(11) : E.Height13 = H(12) : E.Height14 = H(13) : E.Height15 = H(14)
        E.ColorWater = Color.FromArgb(153, 204, 255)
        E.Color1 = Color.FromArgb(227, 255, 227) : E.Color2 = Color.FromArgb(191, 255, 191)
        E.Color3 = Color.FromArgb(151, 255, 151) : E.Color4 = Color.FromArgb(113, 255, 113)
        E.Color5 = Color.FromArgb(70, 255, 70) : E.Color6 = Color.FromArgb(6, 255, 6)
        E.Color7 = Color.FromArgb(0, 236, 0) : E.Color8 = Color.FromArgb(0, 217, 0)
        E.Color9 = Color.FromArgb(255, 245, 200) : E.Color10 = Color.FromArgb(255, 237, 151)
        E.Color11 = Color.FromArgb(233, 182, 143) : E.Color12 = Color.FromArgb(228, 164, 116)
        E.Color13 = Color.FromArgb(223, 143, 85) : E.Color14 = Color.FromArgb(128, 128, 128)
        E.Color15 = Color.FromArgb(192, 192, 192) : E.Color16 = Color.FromArgb(255, 255, 255)
        Return E
    End Function

#End Region

#Region "DDS textures"

    ''' <summary>
    ''' Converts the terrain texture fName & ".dds" to the JPEG cache ProgramPath\Textures\
    ''' theater\name.jpg that the feature view reads.
    ''' </summary>
    Public Sub GetDDSTexture(ByVal fName As String)
        Dim Target As String = ProgramPath & "\Textures\" & CampaignTable(0).TheaterName & "\" & Path.GetFileName(fName) & ".jpg"
        SaveDDSAsJpg(fName & ".dds", Target, 0)
    End Sub

    ''' <summary>
    ''' Converts a 4K satellite tile to ProgramPath\TexturesNew\theater\name.jpg at TexSize pixels.
    ''' </summary>
    Public Sub GetDDSTextureAndScale(ByVal fName As String, ByVal TexSize As Integer)
        Dim Target As String = ProgramPath & "\TexturesNew\" & CampaignTable(0).TheaterName & "\" & Path.GetFileNameWithoutExtension(fName) & ".jpg"
        SaveDDSAsJpg(fName, Target, TexSize)
    End Sub

    ''' <summary>
    ''' Converts a hi-res tile to ProgramPath\TexturesNew\theater\HiRes\name.jpg at TexSize pixels.
    ''' </summary>
    Public Sub GetDDSHiResTexture(ByVal fName As String, ByVal TexSize As Integer)
        Dim Target As String = ProgramPath & "\TexturesNew\" & CampaignTable(0).TheaterName & "\HiRes\" & Path.GetFileNameWithoutExtension(fName) & ".jpg"
        SaveDDSAsJpg(fName, Target, TexSize)
    End Sub

    ''' <summary>
    ''' Reads a DDS file and writes it as JPEG, scaled to Size x Size when Size is not 0.
    ''' </summary>
    Private Sub SaveDDSAsJpg(ByVal Source As String, ByVal Target As String, ByVal Size As Integer)
        If Not File.Exists(Source) Then Exit Sub
        Dim bmp As Bitmap = ReadDDS(Source)
        If bmp Is Nothing Then Exit Sub
        If Size > 0 AndAlso (bmp.Width <> Size Or bmp.Height <> Size) Then bmp = New Bitmap(bmp, Size, Size)
        Directory.CreateDirectory(Target.Substring(0, Target.LastIndexOf("\"c)))
        SavePicture(bmp, Target, Imaging.ImageFormat.Jpeg)
        bmp.Dispose()
    End Sub

    ''' <summary>
    ''' Decodes the top level of a DDS texture: DXT1, DXT3, DXT5 or uncompressed 24/32-bit RGB(A).
    ''' Nothing for other formats.
    ''' </summary>
    Public Function ReadDDS(ByVal fName As String) As Bitmap
        Dim b() As Byte = File.ReadAllBytes(fName)
        If b.Length < 128 OrElse System.Text.Encoding.ASCII.GetString(b, 0, 4) <> "DDS " Then Return Nothing
        Dim H As Integer = BitConverter.ToInt32(b, 12)
        Dim W As Integer = BitConverter.ToInt32(b, 16)
        Dim PfFlags As Integer = BitConverter.ToInt32(b, 80)
        Dim FourCC As String = System.Text.Encoding.ASCII.GetString(b, 84, 4)
        Dim Bits As Integer = BitConverter.ToInt32(b, 88)
        Dim Px(W * H - 1) As Integer
        Dim p As Integer = 128

        If (PfFlags And 4) <> 0 Then
            If FourCC <> "DXT1" And FourCC <> "DXT3" And FourCC <> "DXT5" Then Return Nothing
            Dim BlockSize As Integer = If(FourCC = "DXT1", 8, 16)
            For by As Integer = 0 To (H + 3) \ 4 - 1
                For bx As Integer = 0 To (W + 3) \ 4 - 1
                    DecodeBlock(b, p, FourCC, Px, bx * 4, by * 4, W, H)
                    p += BlockSize
                Next
            Next
        Else
            Dim ByteStep As Integer = Bits \ 8
            If ByteStep <> 3 And ByteStep <> 4 Then Return Nothing
            Dim RMask As UInteger = BitConverter.ToUInt32(b, 92)
            For i As Integer = 0 To W * H - 1
                Dim B0 As Integer = b(p), B1 As Integer = b(p + 1), B2 As Integer = b(p + 2)
                Dim A As Integer = 255
                If ByteStep = 4 And (PfFlags And 1) <> 0 Then A = b(p + 3)
                ' The red mask tells BGR (red in the third byte) from RGB order.
                If RMask = &HFF Then
                    Px(i) = (A << 24) Or (B0 << 16) Or (B1 << 8) Or B2
                Else
                    Px(i) = (A << 24) Or (B2 << 16) Or (B1 << 8) Or B0
                End If
                p += ByteStep
            Next
        End If

        Dim bmp As New Bitmap(W, H, Imaging.PixelFormat.Format32bppArgb)
        Dim Data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, W, H), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format32bppArgb)
        Runtime.InteropServices.Marshal.Copy(Px, 0, Data.Scan0, Px.Length)
        bmp.UnlockBits(Data)
        Return bmp
    End Function

    ''' <summary>
    ''' Decodes one 4x4 block at b(p) into Px at pixel (X0, Y0).
    ''' </summary>
    Private Sub DecodeBlock(ByVal b() As Byte, ByVal p As Integer, ByVal FourCC As String, ByVal Px() As Integer, ByVal X0 As Integer, ByVal Y0 As Integer, ByVal W As Integer, ByVal H As Integer)
        Dim Alpha(15) As Integer
        Dim c As Integer = p
        For i As Integer = 0 To 15 : Alpha(i) = 255 : Next
        If FourCC = "DXT3" Then
            For i As Integer = 0 To 15
                Alpha(i) = ((b(p + i \ 2) >> ((i Mod 2) * 4)) And 15) * 17
            Next
            c = p + 8
        ElseIf FourCC = "DXT5" Then
            Dim A(7) As Integer
            A(0) = b(p) : A(1) = b(p + 1)
            For i As Integer = 2 To 7
                If A(0) > A(1) Then
                    A(i) = ((8 - i) * A(0) + (i - 1) * A(1)) \ 7
                ElseIf i < 6 Then
                    A(i) = ((6 - i) * A(0) + (i - 1) * A(1)) \ 5
                Else
                    A(i) = If(i = 6, 0, 255)
                End If
            Next
            Dim Bits As ULong = 0
            For i As Integer = 0 To 5 : Bits = Bits Or (CULng(b(p + 2 + i)) << (8 * i)) : Next
            For i As Integer = 0 To 15 : Alpha(i) = A(CInt((Bits >> (3 * i)) And 7UL)) : Next
            c = p + 8
        End If

        Dim C0 As Integer = b(c) Or (CInt(b(c + 1)) << 8)
        Dim C1 As Integer = b(c + 2) Or (CInt(b(c + 3)) << 8)
        Dim Col(3) As Color
        Col(0) = Rgb565(C0)
        Col(1) = Rgb565(C1)
        If C0 > C1 Or FourCC <> "DXT1" Then
            Col(2) = Color.FromArgb((2 * Col(0).R + Col(1).R) \ 3, (2 * Col(0).G + Col(1).G) \ 3, (2 * Col(0).B + Col(1).B) \ 3)
            Col(3) = Color.FromArgb((Col(0).R + 2 * Col(1).R) \ 3, (Col(0).G + 2 * Col(1).G) \ 3, (Col(0).B + 2 * Col(1).B) \ 3)
        Else
            Col(2) = Color.FromArgb((CInt(Col(0).R) + Col(1).R) \ 2, (CInt(Col(0).G) + Col(1).G) \ 2, (CInt(Col(0).B) + Col(1).B) \ 2)
            Col(3) = Color.FromArgb(0, 0, 0, 0)
        End If
        For i As Integer = 0 To 15
            Dim Idx As Integer = (b(c + 4 + i \ 4) >> ((i Mod 4) * 2)) And 3
            Dim X As Integer = X0 + (i Mod 4), Y As Integer = Y0 + i \ 4
            If X < W And Y < H Then
                Dim A As Integer = Alpha(i)
                If FourCC = "DXT1" And Idx = 3 And C0 <= C1 Then A = 0
                Px(Y * W + X) = Color.FromArgb(A, Col(Idx)).ToArgb
            End If
        Next
    End Sub

    Private Function Rgb565(ByVal C As Integer) As Color
        Return Color.FromArgb(((C >> 11) And 31) * 255 \ 31, ((C >> 5) And 63) * 255 \ 63, (C And 31) * 255 \ 31)
    End Function

#End Region

End Class
End Namespace
