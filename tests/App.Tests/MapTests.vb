Imports System.Drawing
Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' The Map tab: map positions, the filter rule, click selection, terrain reads, the DDS reader and
''' the occupation map cells.
''' </summary>
Public Class MapTests

    ''' <summary>
    ''' An objective record at km (X, Y), its other fields empty.
    ''' </summary>
    Private Shared Function ObjAt(ByVal X As Integer, ByVal Y As Integer) As Objective
        Dim o As Objective = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(Objective)), Objective)
        o.x = X
        o.y = Y
        Return o
    End Function

    Private Shared Function NewMain() As fclsMain
        Dim f As New fclsMain
        f.CampaignTable(0).TheaterSizeX = 1024
        f.CampaignTable(0).TheaterSizeY = 1024
        Return f
    End Function

    <Fact>
    Public Sub MapPos_ScalesKmToPixelsAtTwoMapSizes()
        Using f As fclsMain = NewMain()
            f.picMapW = 4096
            Assert.Equal(New Point(400, 3696), f.MapPos(100, 100))
            f.picMapW = 2048
            Assert.Equal(New Point(200, 1848), f.MapPos(100, 100))
            ' Feet go through km: 100 km east, 100 km north.
            Dim K As Single = CampLib.FEET_PER_KM
            Assert.Equal(f.MapPos(100, 100), f.FeetToMapPos(100 * K, 100 * K))
        End Using
    End Sub

    <Fact>
    Public Sub MouseOnMap_AndMapPos_MeetAtTwoZoomLevels()
        Dim f As fclsMain = DefaultMain
        f.MainMapFocused = False
        f.picMapW = 2048
        f.CampaignTable(0).TheaterSizeX = 1024
        Using c As New cntImageControl
            For Each Zoom As Double In New Double() {1, 2}
                f.MapZoom = Zoom
                c.DrawingBoard1_MouseMove(c, New MouseEventArgs(MouseButtons.None, 0, 100, 50, 0))
                ' The mouse lies on map pixel (100, 50) / zoom / ZoomLimit; its km cell maps back
                ' to within one cell (2 px) of it.
                Dim p As Point = f.MapPos(c.IntX, c.IntY)
                Assert.InRange(p.X, 100 / Zoom / f.ZoomLimit - 2, 100 / Zoom / f.ZoomLimit + 2)
                Assert.InRange(p.Y, 50 / Zoom / f.ZoomLimit - 2, 50 / Zoom / f.ZoomLimit + 2)
            Next
        End Using
        f.MapZoom = 1
    End Sub

    <Fact>
    Public Sub ObjectiveFilter_HidesAndShowsItsKind()
        Using f As fclsMain = NewMain()
            Dim chbAirports As CheckBox = Ctl(Of CheckBox)(f, "chbAirports")
            Ctl(Of CheckBox)(f, "chbAllObjectives").Checked = False
            chbAirports.Checked = False
            Assert.False(f.ObjectiveShown(1, 0))
            chbAirports.Checked = True
            Assert.True(f.ObjectiveShown(1, 0))
            ' A bridge of subtype 185 is a maritime patrol point and follows its own box.
            Ctl(Of CheckBox)(f, "chbBridge").Checked = True
            Ctl(Of CheckBox)(f, "chbMaritimePatrol").Checked = False
            Assert.False(f.ObjectiveShown(6, 185))
            Assert.True(f.ObjectiveShown(6, 1))
        End Using
    End Sub

    Private Shared ReadOnly ObjectiveBoxes() As String = {"chbAirports", "chbHighwayStrips", "chbArmyBase", "chbBeach", _
        "chbBorder", "chbBridge", "chbMaritimePatrol", "chbChemical", "chbCity", "chbCCC", "chbDepot", "chbFactory", _
        "chbFortification", "chbHilltop", "chbIntersection", "chbVorTac", "chbNuclearPlant", "chbPort", "chbPowerPlant", _
        "chbRadar", "chbRadioTower", "chbRefinery", "chbTown", "chbVillage", "chbHarts", "chbAirDefence"}

    ''' <summary>
    ''' The stand-in install's te_new.tac open: the map shows its airbases while only Airbase is
    ''' checked, none once it is cleared, and a click on an airbase selects it.
    ''' </summary>
    ''' <summary>
    ''' Writes the stand-in install into a new folder (its name returned) and opens its
    ''' te_new.tac on f, as the program does with that install.
    ''' </summary>
    Private Shared Function OpenStandIn(ByVal f As fclsMain) As String
        Dim Root As String = Path.Combine(Path.GetTempPath(), "map_" & Guid.NewGuid().ToString("N"))
        FakeInstall.Program.WriteInstall(Root)
        Dim Dir As String = FakeInstall.Program.ProgramPathOf(Root)
        f.terraindir = Dir & "\Data\terrdata\korea\"
        CloseMessages(Sub() TestHelpers.OpenStandIn(Dir, f))
        Return Root
    End Function

    ''' <summary>
    ''' Index of the objective of the stand-in mission with this name.
    ''' </summary>
    Private Shared Function ObjNamed(ByVal f As fclsMain, ByVal strName As String) As Integer
        For i As Integer = 0 To f.ObjectiveTable.Length - 1
            If f.GetObjName(f.ObjectiveTable(i).id) = strName Then Return i
        Next
        Return -1
    End Function

    <Fact>
    Public Sub StandInMission_MapDrawsFiltersAndSelectsObjectives()
        Dim Root As String
        Using f As New fclsMain
            Root = OpenStandIn(f)
            Assert.True(f.blnMissionLoaded)
            Assert.NotNull(f.MapDrawn)

            Dim Airbases As New List(Of Integer)
            For i As Integer = 0 To f.ObjectiveTable.Length - 1
                If f.classTableEntries(f.ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET).vuClassData.classInfo_(2) = 1 Then Airbases.Add(i)
            Next
            Assert.NotEmpty(Airbases)

            Ctl(Of CheckBox)(f, "chbAllObjectives").Checked = False
            For Each strName As String In ObjectiveBoxes
                Ctl(Of CheckBox)(f, strName).Checked = (strName = "chbAirports")
            Next
            f.Draw()
            Assert.Equal(Airbases.Count, f.TotalMapObjCount)
            Ctl(Of CheckBox)(f, "chbAirports").Checked = False
            f.Draw()
            Assert.Equal(0, f.TotalMapObjCount)

            f.MapClick = New Point(f.ObjectiveTable(Airbases(0)).x, f.ObjectiveTable(Airbases(0)).y)
            f.ClickItemOnMap()
            Assert.Equal(f.MapClick, New Point(f.ObjectiveTable(f.selObjective).x, f.ObjectiveTable(f.selObjective).y))

            ' Of all objectives, Front Line keeps the bridge alone (obj_flags bit 1), and so does a
            ' priority of 60 (the bridge 80, the others 50).
            Ctl(Of CheckBox)(f, "chbAllObjectives").Checked = True
            Ctl(Of CheckBox)(f, "chbFrontLine").Checked = True
            f.Draw()
            Assert.Equal(1, f.TotalMapObjCount)
            Ctl(Of CheckBox)(f, "chbFrontLine").Checked = False
            Ctl(Of TrackBar)(f, "trbPriority").Value = 60
            f.Draw()
            Assert.Equal(1, f.TotalMapObjCount)

            ' Squadrons by role: Fighter shows the Counter Air MiG-29s, not the Ground Attack F-16s.
            Ctl(Of CheckBox)(f, "chbSquadrons").Checked = True
            Ctl(Of CheckBox)(f, "chbFighter").Checked = True
            Ctl(Of CheckBox)(f, "chbAttack").Checked = False
            Assert.True(f.UnitShown(5))
            Assert.False(f.UnitShown(4))
        End Using
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>
    ''' Owner Mode with Red named: a click gives the clicked objective the owner Red (on the map and
    ''' in the Objectives grid); with Use Filter only the objectives the filters show, so a city
    ''' hidden while only airbases are shown keeps its owner until Use Filter is cleared.
    ''' </summary>
    <Fact>
    Public Sub OwnerMode_ClickSetsTheOwner_WithUseFilterOnlyOfShownObjectives()
        Dim Root As String
        Using f As New fclsMain
            Root = OpenStandIn(f)
            Dim Alpha As Integer = ObjNamed(f, "Alpha Airbase"), City As Integer = ObjNamed(f, "Riverside")
            Dim Red As Integer = f.GetTeamNrByName("Red")
            Assert.NotEqual(Red, f.GetObjCurrentOwner(f.ObjectiveTable(Alpha).id))
            Assert.NotEqual(Red, f.GetObjCurrentOwner(f.ObjectiveTable(City).id))

            ' The button's handler (PerformClick needs a shown window).
            Dim OwnerMode = Sub() Run(f, "btnSetOwnerMode_Click", Nothing, EventArgs.Empty)
            Ctl(Of ComboBox)(f, "cboSetOwner").Text = "Red"
            OwnerMode()
            Ctl(Of CheckBox)(f, "chbAllObjectives").Checked = False
            For Each strName As String In ObjectiveBoxes
                Ctl(Of CheckBox)(f, strName).Checked = (strName = "chbAirports")
            Next
            Ctl(Of CheckBox)(f, "chbUseFilter").Checked = True
            Dim Click = Sub(i As Integer)
                            f.MapClick = New Point(f.ObjectiveTable(i).x, f.ObjectiveTable(i).y)
                            f.ClickItemOnMap()
                        End Sub
            Click(City)
            Assert.NotEqual(Red, f.GetObjCurrentOwner(f.ObjectiveTable(City).id))
            Click(Alpha)
            Assert.Equal(Red, f.GetObjCurrentOwner(f.ObjectiveTable(Alpha).id))
            Assert.Equal("Red", CStr(Ctl(Of DataGridView)(f, "dgvObjectives").Rows(Alpha).Cells(10).Value))

            Ctl(Of CheckBox)(f, "chbUseFilter").Checked = False
            Click(City)
            Assert.Equal(Red, f.GetObjCurrentOwner(f.ObjectiveTable(City).id))

            ' A second click on the button leaves the mode: clicks only select again.
            OwnerMode()
            Ctl(Of ComboBox)(f, "cboSetOwner").Text = "Blue"
            Click(City)
            Assert.Equal(Red, f.GetObjCurrentOwner(f.ObjectiveTable(City).id))
        End Using
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>
    ''' Link Mode on the main window the link dialog reads: Ctrl on two objectives adds the link
    ''' through fclsObjLinks (Apply, both ways), Alt on the two deletes it from both, Shift deletes
    ''' every link of the objective, its own and those to it.
    ''' </summary>
    <Fact>
    Public Sub LinkMode_CtrlAddsALink_AltDeletesIt_ShiftDeletesAllOfTheObjective()
        Dim f As fclsMain = DefaultMain
        Dim Root As String = OpenStandIn(f)
        Try
            Dim Alpha As Integer = ObjNamed(f, "Alpha Airbase"), Bridge As Integer = ObjNamed(f, "Long Bridge"), City As Integer = ObjNamed(f, "Riverside")
            Dim Links = Function(i As Integer) f.ObjectiveTable(i).link_data.Select(Function(l) l.id.num_).ToList()
            Dim IdOf = Function(i As Integer) f.ObjectiveTable(i).id.num_
            Assert.DoesNotContain(IdOf(Bridge), Links(Alpha))

            AnswerDialogs(Of fclsObjLinks)(Sub(dlg) Ctl(Of Button)(dlg, "btnApply").PerformClick(),
                                           Sub()
                                               f.LinkClick(Alpha, Keys.Control)
                                               f.LinkClick(Bridge, Keys.Control)
                                           End Sub)
            Assert.Contains(IdOf(Bridge), Links(Alpha))
            Assert.Contains(IdOf(Alpha), Links(Bridge))
            Assert.Equal(Links(Alpha).Count, CInt(f.ObjectiveTable(Alpha).links))

            f.LinkClick(Alpha, Keys.Alt)
            f.LinkClick(Bridge, Keys.Alt)
            Assert.DoesNotContain(IdOf(Bridge), Links(Alpha))
            Assert.DoesNotContain(IdOf(Alpha), Links(Bridge))
            Assert.NotEmpty(Links(Alpha))

            f.LinkClick(City, Keys.Shift)
            Assert.Empty(Links(City))
            Assert.DoesNotContain(IdOf(City), Links(Alpha))
            Assert.DoesNotContain(IdOf(City), Links(Bridge))
        Finally
            DefaultMain = Nothing
            Directory.Delete(Root, True)
        End Try
    End Sub

    ''' <summary>
    ''' Highest Elv names the km cell of the highest post: the stand-in's 700 ft lie in column 143 of
    ''' the north row, km (143, 1023).
    ''' </summary>
    <Fact>
    Public Sub HighestElv_NamesTheCellOfTheHighestPost()
        Dim Root As String
        Using f As New fclsMain
            Root = OpenStandIn(f)
            Dim h As IntPtr = f.Handle
            Dim e As New System.ComponentModel.DoWorkEventArgs(Nothing)
            CloseMessages(Sub() Run(f, "bgwGetHighElv_DoWork", Nothing, e))
            Assert.Equal(New Point(143, 1023), e.Result)
        End Using
        Directory.Delete(Root, True)
    End Sub

    <Fact>
    Public Sub ComboCt_ReadsTheClassIndexOfTheItem()
        Using f As fclsMain = NewMain()
            Dim cbo As New ComboBox
            cbo.Items.AddRange(New Object() {"- ALL -", "T-72 Armor Bn (CT:412)"})
            cbo.SelectedIndex = 0
            Assert.Equal(-1, f.ComboCt(cbo))
            cbo.SelectedIndex = 1
            Assert.Equal(412, f.ComboCt(cbo))
        End Using
    End Sub

    <Fact>
    Public Sub ObjectivesAt_FindsTheNearestObjectiveUnderTheClick()
        Using f As fclsMain = NewMain()
            f.ObjectiveTable = New Objective() {ObjAt(100, 100), ObjAt(103, 101), ObjAt(300, 300)}
            Dim Found As List(Of Integer) = f.ObjectivesAt(New Point(102, 101), 3)
            Assert.Equal(New List(Of Integer) From {1, 0}, Found)
            Assert.Empty(f.ObjectivesAt(New Point(200, 200), 3))
        End Using
    End Sub

    <Fact>
    Public Sub HeightMap_ReadsTheHeightAndCoverAtAPlace()
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "MapTests_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dir, "NewTerrain", "Heightmaps"))
        ' 4 x 4 posts, row 0 at the north edge: height = 100 * row + col, row 3 all sea.
        Using w As New BinaryWriter(File.Create(Path.Combine(Dir, "NewTerrain", "Heightmaps", "Heightmap.raw")))
            For r As Integer = 0 To 3
                For c As Integer = 0 To 3
                    w.Write(CShort(If(r = 3, 0, 100 * r + c + 1)))
                Next
            Next
        End Using
        Using f As fclsMain = NewMain()
            f.terraindir = Dir & Path.DirectorySeparatorChar
            f.CampW = 4000 : f.CampH = 4000
            ' 3500 ft north lies in row 0, 2500 ft east in column 2.
            Assert.Equal(3.0F, f.ReadNewTerrainElvLoc(3500, 2500))
            Assert.Equal(f.ReadNewTerrainElvLoc(1500, 500), f.GetTerrainHeight(1500, 500))
            Assert.Equal(0.0F, f.ReadNewTerrainElvLoc(-10, 500))
            ' Over 8 km the rows are 2 km high: km cell (0, 0) lies in the sea row, (0, 7) on land.
            f.CampW = 8 * CampLib.FEET_PER_KM : f.CampH = f.CampW
            Assert.Equal(0, f.GetCover(0, 0))
            Assert.Equal(1, f.GetCover(0, 7))
        End Using
        Directory.Delete(Dir, True)
    End Sub

    <Fact>
    Public Sub CreateHeightMap_ColoursThePictureByTheChosenBands()
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "MapTests_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dir, "NewTerrain", "Heightmaps"))
        ' 2 x 2 posts: sea and 50 ft in the north row, 5000 and 20000 ft in the south row.
        Using w As New BinaryWriter(File.Create(Path.Combine(Dir, "NewTerrain", "Heightmaps", "Heightmap.raw")))
            For Each h As Short In New Short() {0, 50, 5000, 20000}
                w.Write(h)
            Next
        End Using
        Using f As fclsMain = NewMain()
            f.terraindir = Dir & Path.DirectorySeparatorChar
            Dim E = f.DefaultElevationData()
            E.Color1 = Color.FromArgb(255, 1, 2, 3)
            Dim bmp As Bitmap = f.CreateHeightMap(E, 0, 4, 0)
            Assert.Equal(E.ColorWater.ToArgb, bmp.GetPixel(0, 0).ToArgb)
            Assert.Equal(E.Color1.ToArgb, bmp.GetPixel(3, 1).ToArgb)
            Assert.Equal(E.Color11.ToArgb, bmp.GetPixel(0, 3).ToArgb)
            Assert.Equal(E.Color16.ToArgb, bmp.GetPixel(2, 2).ToArgb)
            ' In four tiles, tile 3 is the north-east quarter and tile 2 the south-east one.
            Assert.Equal(E.Color1.ToArgb, f.CreateHeightMap(E, 0, 4, 0, 4, 3).GetPixel(0, 0).ToArgb)
            Assert.Equal(E.Color16.ToArgb, f.CreateHeightMap(E, 0, 4, 0, 4, 2).GetPixel(1, 1).ToArgb)
        End Using
        Directory.Delete(Dir, True)
    End Sub

    <Fact>
    Public Sub HeightColor_PicksSeaAndBands()
        Using f As fclsMain = NewMain()
            Dim E = f.DefaultElevationData()
            Assert.Equal(E.ColorWater, f.HeightColor(0, E, 0))
            Assert.Equal(E.Color1, f.HeightColor(50, E, 0))
            Assert.Equal(E.Color2, f.HeightColor(101, E, 0))
            Assert.Equal(E.Color16, f.HeightColor(20000, E, 0))
        End Using
    End Sub

    <Fact>
    Public Sub ReadDDS_DecodesADxt1Block()
        Dim fName As String = Path.GetTempFileName()
        Dim b(128 + 8 - 1) As Byte
        System.Text.Encoding.ASCII.GetBytes("DDS ").CopyTo(b, 0)
        BitConverter.GetBytes(124).CopyTo(b, 4)
        BitConverter.GetBytes(4).CopyTo(b, 12)       ' height
        BitConverter.GetBytes(4).CopyTo(b, 16)       ' width
        BitConverter.GetBytes(4).CopyTo(b, 80)       ' four-cc format
        System.Text.Encoding.ASCII.GetBytes("DXT1").CopyTo(b, 84)
        ' colour 0 pure red, colour 1 pure blue; first row uses 0, 1, 0, 1, the rest colour 0.
        BitConverter.GetBytes(CUShort(&HF800)).CopyTo(b, 128)
        BitConverter.GetBytes(CUShort(&H1F)).CopyTo(b, 130)
        b(132) = &H44
        File.WriteAllBytes(fName, b)
        Using f As fclsMain = NewMain()
            Dim bmp As Bitmap = f.ReadDDS(fName)
            Assert.Equal(4, bmp.Width)
            Assert.Equal(Color.FromArgb(255, 255, 0, 0), bmp.GetPixel(0, 0))
            Assert.Equal(Color.FromArgb(255, 0, 0, 255), bmp.GetPixel(1, 0))
            Assert.Equal(Color.FromArgb(255, 255, 0, 0), bmp.GetPixel(3, 3))
        End Using
        File.Delete(fName)
    End Sub

    <Fact>
    Public Sub SetCampMapCell_WritesTheNibbleOfTheCell()
        Using f As fclsMain = NewMain()
            f.CampaignTable(0).CampMap = New Byte(3) {}
            f.SetCampMapCell(7, 5)
            f.SetCampMapCell(6, 2)
            Assert.Equal(CByte(&H52), f.CampaignTable(0).CampMap(3))
            f.SetCampMapCell(7, 1)
            Assert.Equal(CByte(&H12), f.CampaignTable(0).CampMap(3))
        End Using
    End Sub

End Class
