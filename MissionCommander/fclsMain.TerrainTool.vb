Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Height bands and colours of a height map or low level chart: sixteen heights (feet) with
    ''' their colours, the colours of forest, roads, rivers, water and urban areas (sixteen shades by
    ''' height), the height above which no forest is drawn and the water limit.
    ''' </summary>
    Public Structure ElevationData
        Public Height1, Height2, Height3, Height4, Height5, Height6, Height7, Height8 As Integer
        Public Height9, Height10, Height11, Height12, Height13, Height14, Height15, Height16 As Integer
        Public Color1, Color2, Color3, Color4, Color5, Color6, Color7, Color8 As Color
        Public Color9, Color10, Color11, Color12, Color13, Color14, Color15, Color16 As Color
        Public ColorForest, ColorHighway, ColorRoad, ColorRiverLarge, ColorRiverSmall, ColorWater, ColorUrban As Color
        Public ColorUrbanShade1, ColorUrbanShade2, ColorUrbanShade3, ColorUrbanShade4 As Color
        Public ColorUrbanShade5, ColorUrbanShade6, ColorUrbanShade7, ColorUrbanShade8 As Color
        Public ColorUrbanShade9, ColorUrbanShade10, ColorUrbanShade11, ColorUrbanShade12 As Color
        Public ColorUrbanShade13, ColorUrbanShade14, ColorUrbanShade15, ColorUrbanShade16 As Color
        Public NoForestHeight As Integer
        Public WaterLim As Single
    End Structure

    ''' <summary>
    ''' One texture set of the old terrain, its tiles (tName: the tile's image file name) and their
    ''' terrain type.
    ''' </summary>
    Public Structure TextureSetData
        Public Tiles() As TextureTileData
        Public TerrainType As Byte
    End Structure

    Public Structure TextureTileData
        Public tName As String
    End Structure

#Region "Terrain tool settings (Setup.ini section Terrain)"
    Public TerrainFlatFile As String = ""
    Public ShiftListFile As String = ""
    Public TerrGrid As Integer = 5
    Public TerrShowForest As Boolean
    Public TerrShowWater As Boolean
#End Region

    ''' <summary>
    ''' The old terrain's texture sets, its tile set name (texture_&lt;tileSet&gt; folder, empty for
    ''' the plain texture folder) and whether they are loaded.
    ''' </summary>
    Public textureSet(-1) As TextureSetData
    Public tileSet As String = ""
    Public terrainLoaded As Boolean

    ''' <summary>
    ''' Reads the theater's texture list terraindir\texture\texture.bin into textureSet and sets
    ''' terrainLoaded; without the file there are no sets. Layout (little-endian): Int32 number of
    ''' sets, then per set Int32 number of tiles, a terrain type byte and an Int32 colour, then per
    ''' tile its 20-byte NUL-padded file name, Int32 numbers of areas and of paths, and the areas
    ''' (20 bytes: type, size, x, y, radius) and paths (24 bytes: type, size, x1, y1, x2, y2).
    ''' </summary>
    Public Sub LoadTextureSets()
        Dim fName As String = terraindir & "texture\texture.bin"
        terrainLoaded = IO.File.Exists(fName)
        textureSet = New TextureSetData() {}
        If Not terrainLoaded Then Exit Sub
        Using br As New IO.BinaryReader(IO.File.OpenRead(fName))
            ReDim textureSet(br.ReadInt32() - 1)
            For s As Integer = 0 To textureSet.Length - 1
                ReDim textureSet(s).Tiles(br.ReadInt32() - 1)
                textureSet(s).TerrainType = br.ReadByte()
                br.ReadInt32()
                For t As Integer = 0 To textureSet(s).Tiles.Length - 1
                    textureSet(s).Tiles(t).tName = System.Text.Encoding.ASCII.GetString(br.ReadBytes(20)).Split(Chr(0))(0)
                    Dim intAreas As Integer = br.ReadInt32()
                    br.ReadBytes(intAreas * 20 + br.ReadInt32() * 24)
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Side in feet of the squares the MSA building index keeps the highest feature of.
    ''' </summary>
    Private Const MSA_CELL_FEET As Single = 1000.0F
    Private m_MsaBuildings As Dictionary(Of Long, Single)
    Private m_MsaObjectives() As Objective
    Private m_MsaFeatures() As F4Structs.FeatureEntry

    ''' <summary>
    ''' Height in feet of the highest building (objective feature) standing in the 1000 ft square
    ''' of the point X (east), Y (north) in feet, -1 when there is none. Chart makers add it to the
    ''' terrain height for the MSA. The squares are indexed once per loaded objective and feature
    ''' table. A feature stands at its objective's km cell centre plus its offset.
    ''' </summary>
    Public Function CheckMsaBuilding(ByVal X As Single, ByVal Y As Single) As Single
        If m_MsaBuildings Is Nothing OrElse m_MsaObjectives IsNot ObjectiveTable OrElse m_MsaFeatures IsNot FeatureEntryDataTable Then
            m_MsaBuildings = New Dictionary(Of Long, Single)
            m_MsaObjectives = ObjectiveTable
            m_MsaFeatures = FeatureEntryDataTable
            If FeatureEntryDataTable IsNot Nothing Then
                For Each obj As Objective In ObjectiveTable
                    Dim objData As F4Structs.ObjClassDataType = ObjectDataEntries(classTableEntries(obj.entityType - ENTITY_TYPE_OFFSET).dataType)
                    For i As Integer = objData.FirstFeature To objData.FirstFeature + objData.Features - 1
                        If i < 0 Or i >= FeatureEntryDataTable.Length Then Continue For
                        Dim fe As F4Structs.FeatureEntry = FeatureEntryDataTable(i)
                        Dim sngHeight As Single = FeatureDataEntries(classTableEntries(fe.Index).dataType).Height
                        Dim lngKey As Long = MsaKey((obj.x + 0.5F) * CampLib.KM_TO_FT + fe.Offset.x, (obj.y + 0.5F) * CampLib.KM_TO_FT + fe.Offset.y)
                        Dim sngHigh As Single
                        If Not m_MsaBuildings.TryGetValue(lngKey, sngHigh) OrElse sngHeight > sngHigh Then m_MsaBuildings(lngKey) = sngHeight
                    Next
                Next
            End If
        End If
        Dim sngFound As Single
        If m_MsaBuildings.TryGetValue(MsaKey(X, Y), sngFound) Then Return sngFound
        Return -1
    End Function

    Private Shared Function MsaKey(ByVal X As Single, ByVal Y As Single) As Long
        Return CLng(Math.Floor(X / MSA_CELL_FEET)) * 100000L + CLng(Math.Floor(Y / MSA_CELL_FEET))
    End Function

    ''' <summary>
    ''' The chart picked in fclsCreateChartSelection: pSizeW x pSizeH pixels over AreaW x AreaH feet
    ''' around km cell CenterX, CenterY (moved by the location shifts in nm), north up, heights in
    ''' the map colours, the airbase marked with its 25 nm MSA circle and its name, and the highest
    ''' elevation found (HighElev, over 100000 when a building) marked at HighElvLoc.
    ''' </summary>
    Public Function CreateChart(ByVal frmChart As fclsCreateChartSelection) As Bitmap
        Dim bmp As New Bitmap(frmChart.pSizeW, frmChart.pSizeH)
        Dim sngFactor As Single = CSng(Math.Max(frmChart.AreaW / frmChart.pSizeW, frmChart.AreaH / frmChart.pSizeH))
        Dim sngCentreX As Single = (frmChart.CenterX + 0.5F) * clsPhyconst.KM_TO_FT
        Dim sngCentreY As Single = (frmChart.CenterY + 0.5F) * clsPhyconst.KM_TO_FT
        Dim sngWest As Single = sngCentreX - frmChart.AreaW / 2.0F - frmChart.LocShiftHorz * clsPhyconst.NM_TO_FT
        Dim sngNorth As Single = sngCentreY - frmChart.AreaH / 2.0F + frmChart.LocShiftVert * clsPhyconst.NM_TO_FT + frmChart.pSizeH * sngFactor
        Dim E As ElevationData = DefaultElevationData()
        For py As Integer = 0 To frmChart.pSizeH - 1
            For px As Integer = 0 To frmChart.pSizeW - 1
                bmp.SetPixel(px, py, HeightColor(ReadNewTerrainElvLoc(sngNorth - py * sngFactor, sngWest + px * sngFactor), E, 0))
            Next
        Next
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim ptBase As New PointF((sngCentreX - sngWest) / sngFactor, (sngNorth - sngCentreY) / sngFactor)
            Dim sngMsa As Single = 25 * clsPhyconst.NM_TO_FT / sngFactor
            g.DrawEllipse(New Pen(Color.Magenta, 3), ptBase.X - 12, ptBase.Y - 12, 24, 24)
            g.DrawEllipse(New Pen(Color.FromArgb(160, Color.Magenta), 2), ptBase.X - sngMsa, ptBase.Y - sngMsa, 2 * sngMsa, 2 * sngMsa)
            Dim strHigh As String = CStr(Math.Round(frmChart.HighElev Mod 100000)) & "'" & If(frmChart.HighElev > 100000, " /\", "")
            Using f As New Font(FontFamily.GenericSansSerif, 20, FontStyle.Bold, GraphicsUnit.Pixel)
                g.DrawString(frmChart.Airbase, f, Brushes.Black, 10, 10)
                If frmChart.HighElev > 0 Then
                    g.FillRectangle(Brushes.Red, frmChart.HighElvLoc.X - 4, frmChart.HighElvLoc.Y - 4, 8, 8)
                    g.DrawString(strHigh, f, Brushes.Red, frmChart.HighElvLoc.X + 6, frmChart.HighElvLoc.Y - 10)
                End If
            End Using
        End Using
        Return bmp
    End Function

End Class
End Namespace
