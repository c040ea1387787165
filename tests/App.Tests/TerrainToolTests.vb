Imports System.Drawing
Imports System.Windows.Forms
Imports BMSUtils
Imports MissionCommander
Imports Flat = BMSUtils.BMSUtils.Terrain.Structs.FlatteningData.Flattening

''' <summary>
''' Terrain flattening tool: processing areas onto a height map, the area list's save and open,
''' listing the airbases, painting area cells with the mouse, the airbase chart, the MSA
''' building look-up of the charts and the texture sets of the theater. The tool runs on a 32 km theater with a height map of 16 samples per km, every sample
''' 300 ft.
''' </summary>
Public Class TerrainToolTests

    ''' <summary>
    ''' The theater is 32 km on each side, which every test here shares unless it sets its own size.
    ''' </summary>
    Private Const KM As Integer = 32
    ''' <summary>
    ''' There are 16 height samples per km, so the map has 512 rows of 512 samples, 262144 values in
    ''' all.
    ''' </summary>
    Private Const ROWS As Integer = KM * 16

    ''' <summary>
    ''' Writes a flat height map of ROWS × ROWS samples, all 300 ft, into a new temporary file and
    ''' returns its path; the caller deletes it.
    ''' </summary>
    Private Shared Function NewHeightmap() As String
        ' The GUID in "N" format gives each test its own file name, so tests never share a map.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "L_" & Guid.NewGuid().ToString("N") & ".raw")
        Using bw As New BinaryWriter(File.Create(strFile))
            For i As Integer = 0 To ROWS * ROWS - 1
                ' CShort makes BinaryWriter write 2 bytes per sample; an Integer would write 4 and
                ' shift every offset HeightAt reads.
                bw.Write(CShort(300))
            Next
        End Using
        Return strFile
    End Function

    ''' <summary>An area list of these areas beside the height map strMap, saved by the tool (its file name).</summary>
    Private Shared Function NewAreaList(ByVal strMap As String, ByVal aAreas() As Flat) As String
        ' The area list takes the map's base name with the .aef extension, in the same folder,
        ' which is where OpenTool's terrainDir points.
        Dim strFlat As String = Path.ChangeExtension(strMap, ".aef")
        ' The tool form is only needed for SaveFlatFile; Using disposes it once the list is
        ' written, without it ever being shown.
        Using saver As New fclsTerrainElevation
            saver.SaveFlatFile(strFlat, aAreas)
        End Using
        Return strFlat
    End Function

    ''' <summary>
    ''' Reads one 16-bit sample, opening the file again for each read so it sees what
    ''' ProcessFlattening wrote.
    ''' </summary>
    Private Shared Function HeightAt(ByVal strFile As String, ByVal intRow As Integer, ByVal intCol As Integer) As Short
        Using br As New BinaryReader(File.OpenRead(strFile))
            ' Samples are row-major, 2 bytes each: row 20, column 12 is at (20 × 512 + 12) × 2 =
            ' 20504.
            br.BaseStream.Position = (intRow * ROWS + intCol) * 2
            Return br.ReadInt16()
        End Using
    End Function

    ''' <summary>
    ''' Builds one area, named "Area n" as a char array, whose cell count numLoc always matches the
    ''' Locations array.
    ''' </summary>
    Private Shared Function Area(ByVal intCampId As Short, ByVal intElevation As Integer, ByVal aLoc() As Point, ByVal aSoft1() As Point) As Flat
        Dim a As New Flat
        a.CampID = intCampId : a.Name = ("Area " & intCampId).ToCharArray() : a.Elevation = intElevation
        a.Locations = aLoc : a.numLoc = aLoc.Length
        a.LocSoft1 = aSoft1
        ' A ring passed as Nothing leaves numSoft1 unset, like an area newly added in the tool,
        ' which the first ProcessFlattening test relies on.
        If aSoft1 IsNot Nothing Then a.numSoft1 = aSoft1.Length
        Return a
    End Function

    ''' <summary>
    ''' The program's main form as the tool reaches it (fclsMain.X), set to the 32 km theater.
    ''' </summary>
    Private Shared Function TheaterMain() As fclsMain
        ' DefaultMain is the project's shared default instance, so these sizes stay on it for
        ' later readers until it is set to Nothing.
        Dim f As fclsMain = DefaultMain
        f.CampaignTable(0).TheaterSizeX = KM
        f.CampaignTable(0).TheaterSizeY = KM
        ' The theater height in feet is derived from the same km size: 32 × FEET_PER_KM.
        f.CampH = KM * CampLib.FEET_PER_KM
        Return f
    End Function

    ''' <summary>
    ''' The sat background of km cell X/Y with the grid intGrid, on a theater intKm wide whose only
    ''' cached tile is intTile, all red.
    ''' </summary>
    Private Shared Function SatBackground(ByVal intKm As Integer, ByVal intTile As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal intGrid As Integer) As Bitmap
        ' This temporary folder holds the program path and the terrain folder, and is removed once
        ' the bitmap has been built.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "L_" & Guid.NewGuid().ToString("N"))
        Dim bmp As Bitmap = Nothing
        ' OnDefaultMain drops the default form in a Finally, so the theater settings made here do
        ' not carry over into other tests.
        OnDefaultMain(Sub(unused)
                          Dim f As fclsMain = TheaterMain()
                          ' These overwrite the 32 km values TheaterMain just set, so the tile
                          ' arithmetic runs on a theater intKm wide.
                          f.CampaignTable(0).TheaterSizeX = intKm
                          f.CampaignTable(0).TheaterSizeY = intKm
                          f.CampH = intKm * CampLib.FEET_PER_KM
                          f.CampaignTable(0).TheaterName = "T"
                          f.ProgramPath = Path.Combine(strDir, "p")
                          ' terraindir keeps a trailing separator because the program appends
                          ' names directly to it.
                          f.terraindir = strDir & Path.DirectorySeparatorChar
                          Directory.CreateDirectory(Path.Combine(f.ProgramPath, "TexturesNew", "T"))
                          ' The tile is a 2048-pixel square cleared to red, so any red pixel in
                          ' the result must come from this tile.
                          Using bmpTile As New Bitmap(2048, 2048)
                              Using g As Graphics = Graphics.FromImage(bmpTile)
                                  g.Clear(Color.Red)
                              End Using
                              ' The tile's path as the program joins it, with and without backslash mapping.
                              bmpTile.Save(Path.Combine(f.ProgramPath, "TexturesNew", "T", intTile & ".jpg"), Imaging.ImageFormat.Jpeg)
                              bmpTile.Save(f.ProgramPath & "\TexturesNew\T\" & intTile & ".jpg", Imaging.ImageFormat.Jpeg)
                          End Using
                          ' bmp is captured from the lambda; LoadNewTile must finish reading the
                          ' tile before the folder is deleted below.
                          bmp = New clsLoadNewTile().LoadNewTile(X, Y, intGrid)
                      End Sub)
        Directory.Delete(strDir, True)
        Return bmp
    End Function

    Private Shared Function NewObjective(ByVal intCampId As Short, ByVal intCt As Integer, ByVal intKm As Integer) As Objective
        ' The objective is built from a zeroed buffer; only the fields the tool reads are then set
        ' by hand.
        Dim obj As New Objective(New Byte(1300) {}, 0, 109, 0)
        ' entityType is ENTITY_TYPE_OFFSET plus a class table index, so intCt picks entry 1
        ' (airbase) or 2 (city); x and y are the km cell.
        obj.campId = intCampId : obj.entityType = CUShort(ENTITY_TYPE_OFFSET + intCt) : obj.x = CShort(intKm) : obj.y = CShort(intKm)
        ' The sim position is the centre of the km cell in feet: km 16 gives 16.5 × FEET_PER_KM.
        obj.simPostion.x = (intKm + 0.5F) * CampLib.FEET_PER_KM
        obj.simPostion.y = (intKm + 0.5F) * CampLib.FEET_PER_KM
        Return obj
    End Function

    ''' <summary>
    ''' The tool opened at an airbase (campId 7, class 1) in the middle of the theater, on the given
    ''' area list and height map, with the sat background off. Class 2 is a city. More objectives
    ''' may follow the airbase.
    ''' </summary>
    Private Shared Function OpenTool(ByVal strFlatFile As String, ByVal strHeightmap As String, ByVal ParamArray aMore() As Objective) As fclsTerrainElevation
        ' Objective number 0 is the airbase, because OpenTool always puts it first in the table.
        Return OpenTool(strFlatFile, strHeightmap, 0, aMore)
    End Function

    ''' <summary>The tool as above, started on the objective intObjNr.</summary>
    Private Shared Function OpenTool(ByVal strFlatFile As String, ByVal strHeightmap As String, ByVal intObjNr As Integer, ByVal ParamArray aMore() As Objective) As fclsTerrainElevation
        ' Entry 0 is left empty, since the objectives refer only to entries 1 and 2.
        Dim ct(2) As F4Structs.Falcon4EntityClassType
        ct(1).vuClassData.classInfo_ = New Byte() {3, 4, 1, 1, 1, 0, 0, 0}
        ct(2).vuClassData.classInfo_ = New Byte() {3, 4, 8, 1, 1, 0, 0, 0}
        Dim main As fclsMain = TheaterMain()
        ' The airbase at km 16/16 comes first, then aMore in the order given, so the extra
        ' objectives are numbers 1, 2 and so on.
        main.ObjectiveTable = {NewObjective(7, 1, KM \ 2)}.Concat(aMore).ToArray()
        main.classTableEntries = ct

        ' Every property is set before Show, which raises the form's Load event the first time it
        ' is shown.
        Dim frm As New fclsTerrainElevation
        frm.TheaterSize = KM
        frm.CampH = CInt(KM * CampLib.FEET_PER_KM)
        ' The folder of the height map, with a trailing separator; NewAreaList puts the area list
        ' there too.
        frm.terrainDir = Path.GetDirectoryName(strHeightmap) & Path.DirectorySeparatorChar
        frm.ClassTableEntries = main.classTableEntries
        ' One default object data entry and an empty feature table give the tool no features to
        ' look up.
        frm.ObjectDataEntries = New F4Structs.ObjClassDataType() {New F4Structs.ObjClassDataType}
        frm.FeatureEntryDataTable = New F4Structs.FeatureEntry() {}
        frm.ObjectiveTable = main.ObjectiveTable
        frm.ObjNr = intObjNr
        frm.TerrainFlatFile = strFlatFile
        frm.HeightmapFile = strHeightmap
        frm.Show()
        ' Each top-level item must be a ToolStripMenuItem or this loop's cast throws; only one
        ' level of drop-downs is searched for mnuShowSat.
        For Each mnu As ToolStripMenuItem In frm.MainMenuStrip.Items
            For Each item As ToolStripItem In mnu.DropDownItems
                ' Clicking mnuShowSat is what turns the sat background off, so the tests never
                ' load texture tiles.
                If item.Name = "mnuShowSat" Then item.PerformClick()
            Next
        Next
        Return frm
    End Function

    <Fact>
    Public Sub ProcessFlattening_SetsAreaCellsToItsElevationAndSoftensTheRing()
        Dim strMap As String = NewHeightmap()
        Dim frm As New fclsTerrainElevation
        ' The second area was added in the tool and has no soft rings yet (Nothing).
        Dim aFlat() As Flat = {Area(7, 500, {New Point(10, 21), New Point(11, 21)}, {New Point(12, 21)}),
                               Area(8, 100, {New Point(30, 41)}, Nothing)}
        ' Run calls the private ProcessFlattening through reflection and returns an Object, hence
        ' the CBool.
        Assert.True(CBool(Run(frm, "ProcessFlattening", aFlat, strMap)))
        ' A cell (X, Y) of the list is row Y - 1, column X of the height map.
        Assert.Equal(500S, HeightAt(strMap, 20, 10))
        Assert.Equal(500S, HeightAt(strMap, 20, 11))
        ' The ring cell ends at 450, between ground (300) and the area (500): 150 ft up, three
        ' quarters of the 200 ft step.
        Assert.Equal(450S, HeightAt(strMap, 20, 12))
        ' The second area, whose ring is Nothing, is still flattened to its own elevation.
        Assert.Equal(100S, HeightAt(strMap, 40, 30))
        ' The cell just past the ring keeps the map's 300 ft.
        Assert.Equal(300S, HeightAt(strMap, 20, 13))
        frm.Dispose()
        File.Delete(strMap)
    End Sub

    <Fact>
    Public Sub ProcessFlattening_RingPointPastTheLastRowLeavesTheMapAlone()
        Dim strMap As String = NewHeightmap()
        Dim frm As New fclsTerrainElevation
        Dim a As Flat = Area(7, 500, {New Point(10, 21)}, Nothing)
        ' Y = ROWS + 1 = 513 maps to row 512, one past the last row (511), so its offset would
        ' fall beyond the end of the file.
        a.LocSoft3 = {New Point(10, ROWS + 1)} : a.numSoft3 = 1
        ' The out-of-range ring point does not make the run fail.
        Assert.True(CBool(Run(frm, "ProcessFlattening", New Flat() {a}, strMap)))
        Assert.Equal(500S, HeightAt(strMap, 20, 10))
        ' Row 0, column 0 stays at 300, so the bad point was not written elsewhere in the map.
        Assert.Equal(300S, HeightAt(strMap, 0, 0))
        frm.Dispose()
        File.Delete(strMap)
    End Sub

    <Fact>
    Public Sub SavedAreaList_OpensWithItsAreasListed()
        Dim strMap As String = NewHeightmap()
        ' The second area has empty arrays rather than Nothing, and still gets its own row.
        Dim strFlat As String = NewAreaList(strMap, {Area(7, 420, {New Point(5, 6), New Point(6, 6)}, {New Point(7, 6)}), Area(9, 80, {}, {})})

        Dim frm As fclsTerrainElevation = OpenTool(strFlat, strMap)
        Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvFlattening")
        Assert.Equal(2, dgv.Rows.Count)
        ' The grid columns checked are 1 = CampID, 2 = name, 3 = elevation, 4 = cell count and 6 =
        ' Soft 1 count.
        Assert.Equal(7, CInt(dgv.Item(1, 0).Value))
        Assert.Equal("Area 7", CStr(dgv.Item(2, 0).Value))
        Assert.Equal(420, CInt(dgv.Item(3, 0).Value))
        Assert.Equal(2, CInt(dgv.Item(4, 0).Value))
        Assert.Equal(1, CInt(dgv.Item(6, 0).Value))
        ' The open area is the one of the airbase the tool was started on.
        Assert.Equal("420", Ctl(Of TextBox)(frm, "txtElevation").Text)
        ' Close on a shown, modeless form also disposes it.
        frm.Close()
        File.Delete(strFlat) : File.Delete(strMap)
    End Sub

    <Fact>
    Public Sub OpenedForANewObjective_ListsTheAreas()
        Dim strMap As String = NewHeightmap()
        Dim strFlat As String = NewAreaList(strMap, {Area(7, 420, {}, {})})
        ' The objective window's new objective has no number yet (-1).
        Dim frm As fclsTerrainElevation = OpenTool(strFlat, strMap, -1)
        Assert.Equal(1, Ctl(Of DataGridView)(frm, "dgvFlattening").Rows.Count)
        frm.Close()
        File.Delete(strFlat) : File.Delete(strMap)
    End Sub

    <Fact>
    Public Sub PaintOnTerrain_LeftClickAddsAreaCellAndRightClickRemovesIt()
        Dim strMap As String = NewHeightmap()
        Dim strFlat As String = NewAreaList(strMap, {Area(7, 420, {}, {})})
        Dim frm As fclsTerrainElevation = OpenTool(strFlat, strMap)
        Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvFlattening")
        Dim pic As PictureBox = Ctl(Of PictureBox)(frm, "picTerrainElevation")
        ' The click point is (intMid, intMid), taken as half the box's width for both axes; each
        ' click in the loop uses the same cell.
        Dim intMid As Integer = pic.Width \ 2

        ' Left, left, right: the counts after each click must be 1, 1 and then 0.
        For Each btn As MouseButtons In {MouseButtons.Left, MouseButtons.Left, MouseButtons.Right}
            Dim e As New MouseEventArgs(btn, 1, intMid, intMid, 0)
            ' Both handlers are invoked with the same arguments, as a real click raises MouseClick
            ' and then MouseUp.
            Run(frm, "picTerrainElevation_MouseClick", pic, e)
            Run(frm, "picTerrainElevation_MouseUp", pic, e)
            ' A second click on the same cell does not add it twice.
            Assert.Equal(If(btn = MouseButtons.Left, 1, 0), CInt(dgv.Item(4, 0).Value))
        Next
        ' With Soft 1 chosen the cell goes to the area's first soft ring.
        Ctl(Of RadioButton)(frm, "rbnSoft1").Checked = True
        Run(frm, "picTerrainElevation_MouseClick", pic, New MouseEventArgs(MouseButtons.Left, 1, intMid, intMid, 0))
        Run(frm, "picTerrainElevation_MouseUp", pic, New MouseEventArgs(MouseButtons.Left, 1, intMid, intMid, 0))
        ' The cell is counted in the Soft 1 column only; the area's own cell count stays at the 0
        ' the right-click left.
        Assert.Equal(1, CInt(dgv.Item(6, 0).Value))
        Assert.Equal(0, CInt(dgv.Item(4, 0).Value))
        frm.Close()
        File.Delete(strFlat) : File.Delete(strMap)
    End Sub

    <Fact>
    Public Sub AirbaseList_AddsAnAreaForEachAirbaseWithoutOne()
        Dim strMap As String = NewHeightmap()
        Dim strFlat As String = NewAreaList(strMap, {Area(7, 420, {}, {})})
        ' Objective 8 is a city (class 2) at km 5 and objective 9 an airbase (class 1) at km 20,
        ' after airbase 7.
        Dim frm As fclsTerrainElevation = OpenTool(strFlat, strMap, NewObjective(8, 2, 5), NewObjective(9, 1, 20))
        Ctl(Of Button)(frm, "btnAirbaseList").PerformClick()
        Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvFlattening")
        ' The airbase with an area keeps its one row; the city gets none.
        Assert.Equal(2, dgv.Rows.Count)
        ' The new area for airbase 9 is appended as the second row.
        Assert.Equal(9, CInt(dgv.Item(1, 1).Value))
        frm.Close()
        File.Delete(strFlat) : File.Delete(strMap)
    End Sub

    <Fact>
    Public Sub SatBackground_JoinsTheTileAboveACentreInTheSecondTileRow()
        ' 16 tiles of 2 km a row: km cell 5/28 lies in tile 19, below tile 3.
        Using bmp As Bitmap = SatBackground(KM, 3, 5, 28, 5)
            ' The check allows for JPEG artefacts: strong red and little green means the pixel
            ' came from the red tile.
            Dim c As Color = bmp.GetPixel(2048, 512)
            Assert.True(c.R > 200 And c.G < 60)
        End Using
    End Sub

    <Fact>
    Public Sub SatBackground_JoinsTheTileRightOfTheSixteenthColumnOfA2048KmTheater()
        ' 32 tiles of 64 km a row: km cell 1020/2000 lies in tile 16, left of tile 17.
        Using bmp As Bitmap = SatBackground(2048, 17, 1020, 2000, 13)
            ' A pixel on the right part of the picture must be red, so the neighbouring tile has
            ' been joined there.
            Dim c As Color = bmp.GetPixel(3500, 2048)
            Assert.True(c.R > 200 And c.G < 60)
        End Using
    End Sub

    <Fact>
    Public Sub HiResTiles_OlderBuildDrawsEachCellsOwnTile()
        Dim strMap As String = NewHeightmap()
        Dim strFlat As String = NewAreaList(strMap, {Area(7, 420, {}, {})})
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "L_" & Guid.NewGuid().ToString("N"))
        OnDefaultMain(Sub(unused)
                          ' An older build's TexID.raw (16-bit ids, 34 rows): tiles 1 (red) and 2 (blue) as a chequerboard.
                          Dim strTexId As String = Path.Combine(strDir, "TexID.raw")
                          Directory.CreateDirectory(strDir)
                          Using bw As New BinaryWriter(File.Create(strTexId))
                              ' The chequerboard is 34 × 34 ids: 1 + (r + c) Mod 2 is 1 where r +
                              ' c is even and 2 where it is odd, so cell (0,0) is tile 1 and (0,1)
                              ' is tile 2.
                              For r As Integer = 0 To 33
                                  For c As Integer = 0 To 33
                                      bw.Write(CShort(1 + (r + c) Mod 2))
                                  Next
                              Next
                          End Using
                          ' The tool is opened inside OnDefaultMain, so it shares the default form
                          ' that is set below and dropped at the end.
                          Dim frm As fclsTerrainElevation = OpenTool(strFlat, strMap)
                          Dim f As fclsMain = DefaultMain
                          f.CampaignTable(0).TheaterName = "T"
                          f.ProgramPath = Path.Combine(strDir, "p")
                          f.terraindir = strDir & Path.DirectorySeparatorChar
                          Directory.CreateDirectory(Path.Combine(f.ProgramPath, "TexturesNew", "T", "HiRes"))
                          For Each kv In {New KeyValuePair(Of Integer, Color)(1, Color.Red), New KeyValuePair(Of Integer, Color)(2, Color.Blue)}
                              Using bmpTile As New Bitmap(2048, 2048)
                                  Using g As Graphics = Graphics.FromImage(bmpTile)
                                      g.Clear(kv.Value)
                                  End Using
                                  bmpTile.Save(Path.Combine(f.ProgramPath, "TexturesNew", "T", "HiRes", kv.Key & ".jpg"), Imaging.ImageFormat.Jpeg)
                                  bmpTile.Save(f.ProgramPath & "\TexturesNew\T\HiRes\" & kv.Key & ".jpg", Imaging.ImageFormat.Jpeg)
                              End Using
                          Next
                          ' TexIdFile is a private field, set through reflection so DrawHiresTiles
                          ' reads the chequerboard file.
                          GetType(fclsTerrainElevation).GetField("TexIdFile", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, strTexId)
                          ' The 400-pixel bitmap is split into Grid cells, so 400 \ Grid is one
                          ' cell's width; Grid 10 would give 40 pixels, sampled at the centres 20
                          ' and 60.
                          Dim intCell As Integer = 400 \ Fld(Of Integer)(frm, "Grid")
                          Using bmp As Bitmap = CType(Run(frm, "DrawHiresTiles", New Bitmap(400, 400)), Bitmap)
                              ' Neighbouring cells, across and down, show different tiles.
                              Dim c00 As Color = bmp.GetPixel(intCell \ 2, intCell \ 2)
                              Dim c10 As Color = bmp.GetPixel(intCell * 3 \ 2, intCell \ 2)
                              Dim c01 As Color = bmp.GetPixel(intCell \ 2, intCell * 3 \ 2)
                              ' Xor requires each sample to be clearly red or clearly blue, not a
                              ' blend of both.
                              Assert.True(c00.R > 200 Xor c00.B > 200)
                              Assert.True(c10.R > 200 Xor c10.B > 200)
                              ' Differing redness across and down proves each cell drew its own
                              ' tile rather than one tile for the whole area.
                              Assert.NotEqual(c00.R > 200, c10.R > 200)
                              Assert.NotEqual(c00.R > 200, c01.R > 200)
                          End Using
                          frm.Close()
                      End Sub)
        Directory.Delete(strDir, True)
        File.Delete(strFlat) : File.Delete(strMap)
    End Sub

    <Fact>
    Public Sub CreateChart_DrawsTheChosenAreaWithWestOnTheLeft()
        ' A 1024 km theater, one height per km: sea (0 ft) west of km 512, hills (3000 ft) east.
        Dim f As New fclsMain()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "L_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(strDir, "NewTerrain", "Heightmaps"))
        f.terraindir = strDir & Path.DirectorySeparatorChar
        ' 1024 × 1024 samples of 2 bytes start at zero, that is sea level.
        Dim abytMap(1024 * 1024 * 2 - 1) As Byte
        For r As Integer = 0 To 1023
            For c As Integer = 512 To 1023
                ' BitConverter gives the bytes in machine order, which is little-endian on the
                ' platforms .NET Framework runs on, matching the 16-bit reads of the height map.
                BitConverter.GetBytes(CShort(3000)).CopyTo(abytMap, (r * 1024 + c) * 2)
            Next
        Next
        ' The height map's path as the program joins it, with and without backslash mapping.
        File.WriteAllBytes(f.terraindir & "NewTerrain\Heightmaps\Heightmap.raw", abytMap)
        File.WriteAllBytes(Path.Combine(strDir, "NewTerrain", "Heightmaps", "Heightmap.raw"), abytMap)

        Dim frm As New fclsCreateChartSelection
        ' The centre km 511 lies just west of the sea/hills boundary at 512, so the chart spans
        ' both.
        frm.CenterX = 511 : frm.CenterY = 300 : frm.Airbase = "Alpha"
        frm.pSizeW = 64 : frm.pSizeH = 48
        ' 20 × 15 nm has the same 4:3 ratio as the 64 × 48 pixel chart.
        frm.AreaW = CInt(20 * clsPhyconst.NM_TO_FT) : frm.AreaH = CInt(15 * clsPhyconst.NM_TO_FT)
        Using bmp As Bitmap = f.CreateChart(frm)
            Assert.Equal(New Size(64, 48), bmp.Size)
            Dim intWater As Integer = f.DefaultElevationData().ColorWater.ToArgb()
            ' A pixel near the left edge must be water and one near the right edge must not, which
            ' fails if the chart is mirrored.
            Assert.Equal(intWater, bmp.GetPixel(4, 40).ToArgb())
            Assert.NotEqual(intWater, bmp.GetPixel(60, 40).ToArgb())
        End Using
        frm.Dispose()
        Directory.Delete(strDir, True)
    End Sub

    <Fact>
    Public Sub LowLevelChart_RaisingTheBaseKeepsTheDefaultBandGaps()
        Dim frm As New fclsCreateLowL
        ' TgtElv is set before Show, so the band heights start from 2345 ft.
        frm.TgtElv = 2345
        frm.Show()
        Dim numBase As NumericUpDown = Ctl(Of NumericUpDown)(frm, "numBase")
        ' Raising the base by 10 must move the bands along with it.
        numBase.Value += 10
        ' After the raise the two bands checked are still 600 ft apart (3310 and 3910).
        Assert.Equal(3310D, Ctl(Of NumericUpDown)(frm, "numHeight11").Value)
        Assert.Equal(3910D, Ctl(Of NumericUpDown)(frm, "numHeight13").Value)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SetTheater_LoadsTheTextureSetsOfTheTheatersTerrain()
        Dim strRoot As String = Path.Combine(Path.GetTempPath(), "L_" & Guid.NewGuid().ToString("N"))
        ' WriteInstall builds an install tree under strRoot; ProgramPathOf gives the program
        ' folder inside it.
        FakeInstall.Program.WriteInstall(strRoot)
        Using f As New fclsMain()
            f.strFalconDir = FakeInstall.Program.ProgramPathOf(strRoot)
            f.FalconVer = fclsMain.FalconType.BMS
            f.CurTheater = FakeInstall.Program.THEATER_NAME
            f.SetTheater(False)
            Assert.True(f.terrainLoaded)
            ' The theater's terrain has two texture sets, and tile 3 of the second is H00103.PCX.
            Assert.Equal(2, f.textureSet.Length)
            Assert.Equal("H00103.PCX", f.textureSet(1).Tiles(3).tName)
        End Using
        Directory.Delete(strRoot, True)
    End Sub

    <Fact>
    Public Sub CheckMsaBuilding_GivesHighestFeatureOfTheSquare()
        Dim f As New fclsMain()
        ' The same zeroed objective as NewObjective; entityType, x and y are set by hand.
        Dim obj As New Objective(New Byte(1300) {}, 0, 109, 0)
        obj.entityType = 100 : obj.x = 10 : obj.y = 20
        f.ObjectiveTable = New Objective() {obj}
        ' Class 0: the objective (data 0); classes 1 and 2: features of heights 40 and 120 ft.
        Dim ct(2) As F4Structs.Falcon4EntityClassType
        ct(1).dataType = 0 : ct(2).dataType = 1
        f.classTableEntries = ct
        Dim od As New F4Structs.ObjClassDataType
        ' FirstFeature 0 and Features 3 cover all three feature entries below.
        od.FirstFeature = 0 : od.Features = 3
        f.ObjectDataEntries = New F4Structs.ObjClassDataType() {od}
        Dim fc(1) As F4Structs.FeatureClassDataType
        fc(0).Height = 40 : fc(1).Height = 120
        f.FeatureDataEntries = fc
        Dim fe(2) As F4Structs.FeatureEntry
        ' Index picks the class table entry whose dataType points into the feature data: entry 1
        ' gives 40 ft and entry 2 gives 120 ft.
        fe(0).Index = 1 : fe(1).Index = 2 : fe(2).Index = 1
        fe(0).Offset.x = 100 : fe(1).Offset.x = 200 : fe(2).Offset.x = 5000
        f.FeatureEntryDataTable = fe
        ' The centre of km cell 10/20 in feet, the point the feature offsets are measured from.
        Dim sngX As Single = (10 + 0.5F) * CampLib.FEET_PER_KM
        Dim sngY As Single = (20 + 0.5F) * CampLib.FEET_PER_KM
        ' 150 ft east of centre lies between the features at 100 and 200; the taller one (120 ft)
        ' is returned.
        Assert.Equal(120.0F, f.CheckMsaBuilding(sngX + 150, sngY))
        ' At 5000 ft east only the third feature (class 1, 40 ft) is found.
        Assert.Equal(40.0F, f.CheckMsaBuilding(sngX + 5000, sngY))
        ' At 3000 ft east there is no feature, and -1 is returned.
        Assert.Equal(-1.0F, f.CheckMsaBuilding(sngX + 3000, sngY))
        ' A new feature table is indexed again.
        f.FeatureEntryDataTable = New F4Structs.FeatureEntry() {}
        ' With the empty table the earlier 120 ft hit is gone, so the look-up does not reuse data
        ' built from the old table.
        Assert.Equal(-1.0F, f.CheckMsaBuilding(sngX + 150, sngY))
    End Sub

End Class
