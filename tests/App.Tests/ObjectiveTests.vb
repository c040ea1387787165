Imports System.Windows.Forms
Imports BMSUtils
Imports MissionCommander

''' <summary>
''' Objectives: delta records (create, find, damage, clean, export/import), feature status in both
''' fStatus layouts, link cost and the bounds of a map area edit.
''' </summary>
Public Class ObjectiveTests

    Private Shared Function NewObjective(ByVal num As UInteger, ByVal x As Short, ByVal y As Short, ByVal owner As Byte) As Objective
        Dim Obj As New Objective(New Byte(1300) {}, 0, 109, 0)
        Obj.id.num_ = num
        Obj.x = x
        Obj.y = y
        Obj.owner = owner
        Obj.fStatus = New Byte(3) {}
        Obj.entityType = 100
        Return Obj
    End Function

    ''' <summary>
    ''' A main form holding three objectives of team 1 at (10,10), (20,20) and (30,30), file
    ''' version 109, not a scenario, with a class table of an airbase and a city (entry 0 and 1)
    ''' and no other database: two airbases and a city, the last, which the map's filter hides at
    ''' its start (it shows airbases only).
    ''' </summary>
    Private Shared Function NewMain() As fclsMain
        Dim f As New fclsMain()
        f.intFileVer = 109
        f.IsScenario = False
        f.ObjectiveTable = New Objective() {NewObjective(1, 10, 10, 1), NewObjective(2, 20, 20, 1), NewObjective(3, 30, 30, 1)}
        f.ObjectiveTable(2).entityType = 101
        f.ObjectiveDeltaTable = New ObjectiveDeltas() {}
        Dim Airbase As New F4Structs.Falcon4EntityClassType
        Airbase.vuClassData.classInfo_ = New Byte() {3, 4, 1, 1, 1, 0, 0, 0}
        Dim City As New F4Structs.Falcon4EntityClassType
        City.vuClassData.classInfo_ = New Byte() {3, 4, 8, 1, 1, 0, 0, 0}
        f.classTableEntries = New F4Structs.Falcon4EntityClassType() {Airbase, City}
        f.VehicleDataEntries = New F4Structs.VehicleClassDataType() {}
        Return f
    End Function

    <Fact>
    Public Sub CreateObjDelta_DamagedObjective_IsFoundWithItsDamage()
        Dim f As fclsMain = NewMain()
        Dim id As F4Structs.VU_ID = f.ObjectiveTable(1).id
        Assert.Equal(-1, f.CheckForObjDelta(id))

        Dim p As Integer = f.CreateObjDelta(id)
        f.ObjectiveDeltaTable(p).fStatus(2) = fclsMain.FEATURE_DESTROYED

        Assert.Equal(p, f.CheckForObjDelta(id))
        Assert.Equal(p, f.CreateObjDelta(id))
        Assert.Single(f.ObjectiveDeltaTable)
        Assert.True(f.ObjHasDamage(id))
        Assert.False(f.ObjHasDamage(f.ObjectiveTable(0).id))
    End Sub

    <Fact>
    Public Sub CleanObjDeltas_KeepsOnlyOwnerChangesAndDamage()
        Dim f As fclsMain = NewMain()
        f.CreateObjDelta(f.ObjectiveTable(0).id)
        Dim pOwner As Integer = f.CreateObjDelta(f.ObjectiveTable(1).id)
        f.ObjectiveDeltaTable(pOwner).owner = 2
        Dim pDamage As Integer = f.CreateObjDelta(f.ObjectiveTable(2).id)
        f.ObjectiveDeltaTable(pDamage).fStatus(0) = fclsMain.FEATURE_DAMAGED

        f.CleanObjDeltas()

        Assert.Equal(2, f.ObjectiveDeltaTable.Length)
        Assert.Equal(-1, f.CheckForObjDelta(f.ObjectiveTable(0).id))
        Assert.NotEqual(-1, f.CheckForObjDelta(f.ObjectiveTable(1).id))
        Assert.NotEqual(-1, f.CheckForObjDelta(f.ObjectiveTable(2).id))
    End Sub

    <Fact>
    Public Sub CleanObjDeltas_DropsDeltaOfDeletedObjective()
        Dim f As fclsMain = NewMain()
        Dim p As Integer = f.CreateObjDelta(f.ObjectiveTable(2).id)
        f.ObjectiveDeltaTable(p).owner = 2
        f.DeleteObjective(2)
        f.CleanObjDeltas()
        Assert.Empty(f.ObjectiveDeltaTable)
    End Sub

    <Fact>
    Public Sub GetFeatureStatus_ReadsBothLayouts()
        Dim f As fclsMain = NewMain()
        Dim p As Integer = f.CreateObjDelta(f.ObjectiveTable(0).id)
        ' Feature 5 in the packed layout is byte 1, bits 2 and 3.
        f.ObjectiveDeltaTable(p).fStatus = New Byte() {0, &HC, 0, 0}
        f.intFileVer = 100
        Assert.Equal(fclsMain.FEATURE_DESTROYED, f.GetFeatureStatus(p, 5))
        Assert.Equal(fclsMain.FEATURE_NO_DAMAGE, f.GetFeatureStatus(p, 4))
        Assert.Equal(fclsMain.FEATURE_NO_DAMAGE, f.GetFeatureStatus(p, 99))
        f.intFileVer = 107
        Assert.Equal(&HC, f.GetFeatureStatus(p, 1))
        Assert.Equal(fclsMain.FEATURE_NO_DAMAGE, f.GetFeatureStatus(p, 5))
    End Sub

    <Fact>
    Public Sub ExportThenImportObjDeltas_GivesTheSameList()
        Dim f As fclsMain = NewMain()
        Dim p As Integer = f.CreateObjDelta(f.ObjectiveTable(1).id)
        f.ObjectiveDeltaTable(p).owner = 2
        f.ObjectiveDeltaTable(p).fStatus(3) = 2
        Dim strFile As String = Path.GetTempFileName()
        Try
            f.ExportObjDeltas(strFile)
            f.ObjectiveDeltaTable = New ObjectiveDeltas() {}
            Assert.Equal(1, f.ImportObjDeltas(strFile))
        Finally
            File.Delete(strFile)
        End Try
        Assert.Single(f.ObjectiveDeltaTable)
        Assert.Equal(2UI, f.ObjectiveDeltaTable(0).id.num_)
        Assert.Equal(CByte(2), f.ObjectiveDeltaTable(0).owner)
        Assert.Equal(New Byte() {0, 0, 0, 2}, f.ObjectiveDeltaTable(0).fStatus)
    End Sub

    <Fact>
    Public Sub GetCost_GrowsWithDistanceWithinTheSliderRange()
        Dim f As New fclsMain()
        Assert.Equal(255, f.GetCost(10, 0))
        Assert.True(f.GetCost(30, 2) < f.GetCost(60, 2))
        Assert.True(f.GetCost(30, 1) > f.GetCost(30, 2))
        Assert.Equal(1, f.GetCost(0, 5))
        Assert.Equal(254, f.GetCost(5000, 1))
    End Sub

    <Fact>
    Public Sub SetOwnerSelArea_ChangesOnlyObjectivesInsideTheBox()
        Dim f As fclsMain = NewMain()
        ' The box edges count as inside: (10,10) and (20,20) are in, (30,30) is out.
        f.SetOwnerSelArea(10, 10, 20, 20, 2, -1)
        Assert.Equal(2, f.GetObjCurrentOwner(f.ObjectiveTable(0).id))
        Assert.Equal(2, f.GetObjCurrentOwner(f.ObjectiveTable(1).id))
        Assert.Equal(1, f.GetObjCurrentOwner(f.ObjectiveTable(2).id))
        ' Outside a scenario the objective keeps its owner and the delta carries the new one.
        Assert.Equal(CByte(1), f.ObjectiveTable(0).owner)
        Assert.Equal(2, f.ObjectiveDeltaTable.Length)
    End Sub

    <Fact>
    Public Sub SetOwnerSelArea_BackToOwnOwner_RemovesTheDelta()
        Dim f As fclsMain = NewMain()
        f.SetOwnerSelArea(0, 0, 15, 15, 2, -1)
        f.SetOwnerSelArea(0, 0, 15, 15, 1, -1)
        Assert.Empty(f.ObjectiveDeltaTable)
    End Sub

    ''' <summary>
    ''' An area edit takes the objectives the map's filter shows: with airbases only, the city in
    ''' the box keeps its priority; once cities are shown it takes the next one.
    ''' </summary>
    <Fact>
    Public Sub SetPrioSelArea_TakesOnlyObjectivesTheMapShows()
        Dim f As fclsMain = NewMain()
        f.SetPrioSelArea(0, 0, 100, 100, 90)
        Assert.Equal(CByte(90), f.ObjectiveTable(0).priority)
        Assert.Equal(CByte(90), f.ObjectiveTable(1).priority)
        Assert.Equal(CByte(0), f.ObjectiveTable(2).priority)

        Ctl(Of CheckBox)(f, "chbCity").Checked = True
        f.SetPrioSelArea(0, 0, 100, 100, 70)
        Assert.Equal(CByte(70), f.ObjectiveTable(2).priority)
    End Sub

    ''' <summary>
    ''' Fuel 300 typed in the area dialog is more than the byte holds: the objective and its delta
    ''' take 255, and a negative supply takes 0, instead of an overflow that closed the program.
    ''' </summary>
    <Fact>
    Public Sub SetFuelSelArea_BeyondAByte_StoresWhatTheFieldHolds()
        Dim f As fclsMain = NewMain()
        Dim p As Integer = f.CreateObjDelta(f.ObjectiveTable(0).id)
        f.SetFuelSelArea(0, 0, 15, 15, 300)
        f.SetSupplySelArea(0, 0, 15, 15, -5)
        Assert.Equal(CByte(255), f.ObjectiveTable(0).fuel)
        Assert.Equal(CByte(255), f.ObjectiveDeltaTable(p).fuel)
        Assert.Equal(CByte(0), f.ObjectiveTable(0).supply)
    End Sub

    ''' <summary>
    ''' Repair All sets damaged and destroyed features to repaired in both fStatus layouts and
    ''' leaves the others.
    ''' </summary>
    <Fact>
    Public Sub RepairAllObjectives_RepairsDamageInBothLayouts()
        Dim f As fclsMain = NewMain()
        Dim p As Integer = f.CreateObjDelta(f.ObjectiveTable(0).id)
        f.ObjectiveDeltaTable(p).fStatus = New Byte() {0, 2, 3, 1}
        Assert.Equal(2, f.RepairAllObjectives())
        Assert.Equal(New Byte() {0, 1, 1, 1}, f.ObjectiveDeltaTable(p).fStatus)
        ' Packed: features 0 to 3 no damage, destroyed, damaged, repaired.
        f.intFileVer = 100
        f.ObjectiveDeltaTable(p).fStatus = New Byte() {&H6C}
        Assert.Equal(2, f.RepairAllObjectives())
        Assert.Equal(fclsMain.FEATURE_NO_DAMAGE, f.GetFeatureStatus(p, 0))
        Assert.Equal(fclsMain.FEATURE_REPAIRED, f.GetFeatureStatus(p, 1))
        Assert.Equal(fclsMain.FEATURE_REPAIRED, f.GetFeatureStatus(p, 2))
        Assert.Equal(fclsMain.FEATURE_REPAIRED, f.GetFeatureStatus(p, 3))
    End Sub

    <Fact>
    Public Sub DeleteObjective_RemovesLinksToIt()
        Dim f As fclsMain = NewMain()
        Dim Link As New Objective.LinkData
        Link.id = f.ObjectiveTable(2).id
        Link.costs = New Byte(6) {}
        f.ObjectiveTable(0).link_data = New Objective.LinkData() {Link}
        f.ObjectiveTable(0).links = 1
        f.DeleteObjective(2)
        Assert.Equal(2, f.ObjectiveTable.Length)
        Assert.Empty(f.ObjectiveTable(0).link_data)
        Assert.Equal(CByte(0), f.ObjectiveTable(0).links)
    End Sub

    ''' <summary>
    ''' CampObjData.XML as Create CampObjData writes it gives the objective of its CampId its sim
    ''' position and heading; an objective without an entry gets the centre of its km cell.
    ''' </summary>
    <Fact>
    Public Sub ReadCampObjDataXml_TakesTheCampIdsEntryElseTheCellCentre()
        Dim f As fclsMain = NewMain()
        f.ObjectiveTable(0).campId = 7
        f.campaigndir = Path.Combine(Path.GetTempPath(), "cod_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(f.campaigndir)
        Try
            Dim Entry As New F4Structs.CampObjData With {.CampId = 7, .Heading = 45.5F, .PositionX = 1000.25F, .PositionY = 2000.5F}
            f.ObjData = New F4Structs.CampObjData() {Entry}
            f.SaveCampObjDataXml()
            f.ObjData = New F4Structs.CampObjData() {}
            f.ReadCampObjDataXml()
        Finally
            File.Delete(f.campaigndir & "\CampObjData.XML")
            Directory.Delete(f.campaigndir, True)
        End Try
        Assert.Single(f.ObjData)
        Assert.Equal(1000.25F, f.ObjectiveTable(0).simPostion.x)
        Assert.Equal(2000.5F, f.ObjectiveTable(0).simPostion.y)
        Assert.Equal(45.5F, f.ObjectiveTable(0).simHeaing)
        Assert.Equal(CSng(20.5 * CampLib.FEET_PER_KM), f.ObjectiveTable(1).simPostion.x)
    End Sub

    ''' <summary>
    ''' Saves the open mission of main as strFile, message boxes closed, and opens it again in a
    ''' new main form.
    ''' </summary>
    Private Shared Function SaveAndReopen(ByVal main As fclsMain, ByVal strFile As String) As fclsMain
        main.SaveFile = strFile
        CloseMessages(Sub() main.SaveTE())
        Return OpenStandIn(main.strFalconDir, strFile:=strFile)
    End Function

    ''' <summary>
    ''' Top, Down, Bottom and Up on the Objectives tab move the objective of the selected row, and
    ''' the mission saved and opened again lists the objectives in that order. The stand-in's
    ''' te_new.tac has objectives 4 to 8: alpha, bravo, city, bridge, radar; the city linked both
    ''' ways with alpha and the bridge.
    ''' </summary>
    <Fact>
    Public Sub ObjectiveMoves_KeepTheirOrderAfterSaveAndReopen()
        WithInstall(Sub(strDir)
                        Using main As fclsMain = OpenStandIn(strDir)
                            Dim dgv As DataGridView = Ctl(Of DataGridView)(main, "dgvObjectives")
                            dgv.CurrentCell = dgv(0, 2)
                            For Each strButton As String In {"btnObjTop", "btnObjDown", "btnObjBottom", "btnObjUp"}
                                Run(main, "btnObjMove_Click", Ctl(Of Button)(main, strButton), EventArgs.Empty)
                            Next
                            Using Reopened As fclsMain = SaveAndReopen(main, main.campaigndir & "moved.tac")
                                Assert.Equal(New UInteger() {4, 5, 7, 6, 8}, Reopened.ObjectiveTable.Select(Function(o) o.id.num_).ToArray())
                            End Using
                        End Using
                    End Sub)
    End Sub

    ''' <summary>
    ''' Delete All Links in the objective editor of the city, then Apply: after Save and reopen
    ''' neither the city nor alpha and the bridge, linked to it both ways, keep a link between them.
    ''' </summary>
    <Fact>
    Public Sub DeleteAllLinks_RemovesThemFromBothObjectivesAfterSaveAndReopen()
        WithInstall(Sub(strDir) OnStandInMain(strDir, Sub(main)
                                                          Assert.Equal(6UI, main.ObjectiveTable(2).id.num_)
                                                          Assert.Equal(2, main.ObjectiveTable(2).link_data.Length)
                                                          Using frm As New fclsObjective
                                                              frm.Nr = 2
                                                              frm.ID = main.ObjectiveTable(2).id
                                                              frm.Show()
                                                              Ctl(Of Button)(frm, "btnDelAllLinks").PerformClick()
                                                              Ctl(Of Button)(frm, "btnApply").PerformClick()
                                                          End Using
                                                          Using Reopened As fclsMain = SaveAndReopen(main, main.campaigndir & "unlinked.tac")
                                                              For Each Obj As Objective In Reopened.ObjectiveTable
                                                                  Dim Links As Objective.LinkData() = If(Obj.link_data, New Objective.LinkData() {})
                                                                  If Obj.id.num_ = 6 Then Assert.Empty(Links)
                                                                  Assert.DoesNotContain(Links, Function(l) l.id.num_ = 6UI)
                                                              Next
                                                          End Using
                                                      End Sub))
    End Sub

    ''' <summary>
    ''' The feature view of the stand-in's second airbase, shown without the tiles (which need the
    ''' game's DDS converter) and with the hangar's row selected.
    ''' </summary>
    Private Shared Function ShowFeatureView(ByVal main As fclsMain) As fclsFed
        Dim Obj As Objective = main.ObjectiveTable(1)
        Dim frm As New fclsFed
        frm.SelObjective = 1
        frm.SelObj = main.classTableEntries(Obj.entityType - ENTITY_TYPE_OFFSET).dataType
        frm.ObjectiveX = Obj.x
        frm.ObjectiveY = Obj.y
        Ctl(Of CheckBox)(frm, "chbTiles").Checked = False
        frm.Show()
        Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvFed")
        dgv.Rows(0).Selected = False
        dgv.Rows(1).Selected = True
        Return frm
    End Function

    ''' <summary>
    ''' The feature view of the stand-in te_new.tac's second airbase, opened on the program's main
    ''' form as the objective editor opens it: Set Destroyed on the hangar and on the runway before it
    ''' and Apply (which redraws the features through the FedInfo table and the model boxes) leave a
    ''' delta with the damage.
    ''' </summary>
    <Fact>
    Public Sub FeatureView_DestroyHangarThenApply_LeavesDamagedDelta()
        WithInstall(Sub(strDir) OnStandInMain(strDir, Sub(main)
                                                          Dim Obj As Objective = main.ObjectiveTable(1)

                                                          Using frm As fclsFed = ShowFeatureView(main)
                                                              Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvFed")
                                                              Dim cms As ContextMenuStrip = Ctl(Of ContextMenuStrip)(frm, "cmsFed")
                                                              Dim Item As ToolStripItem = cms.Items.Cast(Of ToolStripItem)().First(Function(it) it.Text = "Set Destroyed")
                                                              Run(frm, "cmsFed_ItemClicked", cms, New ToolStripItemClickedEventArgs(Item))
                                                              ' The runway, the first feature, passes its damage on: only to the hangar after it.
                                                              dgv.Rows(1).Selected = False
                                                              dgv.Rows(0).Selected = True
                                                              Run(frm, "cmsFed_ItemClicked", cms, New ToolStripItemClickedEventArgs(Item))
                                                              Ctl(Of Button)(frm, "btnApply").PerformClick()
                                                          End Using

                                                          Assert.NotEqual(-1, main.CheckForObjDelta(Obj.id))
                                                          Assert.True(main.ObjHasDamage(Obj.id))
                                                      End Sub))
    End Sub

    ''' <summary>
    ''' The feature view of the stand-in's second airbase with the hangar's visual type -1: the map
    ''' is still drawn, and View 3D Model on the hangar opens nothing instead of throwing.
    ''' </summary>
    <Fact>
    Public Sub FeatureView_VisualTypeNone_DrawsMapAndViewModelOpensNothing()
        WithInstall(Sub(strDir) OnStandInMain(strDir, Sub(main)
                                                          Dim Obj As Objective = main.ObjectiveTable(1)
                                                          Dim SelObj As Integer = main.classTableEntries(Obj.entityType - ENTITY_TYPE_OFFSET).dataType
                                                          main.classTableEntries(main.FeatureEntryDataTable(main.ObjectDataEntries(SelObj).FirstFeature + 1).Index).visType(0) = -1
                                                          Using frm As fclsFed = ShowFeatureView(main)
                                                              Assert.NotNull(Ctl(Of cntImageControl)(frm, "cntFedMap").BackgroundImage)
                                                              Ctl(Of Button)(frm, "btnViewModel").PerformClick()
                                                          End Using
                                                      End Sub))
    End Sub

    ''' <summary>
    ''' New Center on the hangar, 800 ft east and 300 ft south of the stand-in airbase's runway:
    ''' the runway is drawn 800 ft west and 300 ft north of the map's middle, and the hangar is the
    ''' feature under the cursor there.
    ''' </summary>
    <Fact>
    Public Sub FeatureView_NewCenterOnHangar_DrawsAndHoversItInTheMiddle()
        WithInstall(Sub(strDir) OnStandInMain(strDir, Sub(main)
                                                          Using frm As fclsFed = ShowFeatureView(main)
                                                              Ctl(Of Button)(frm, "btnNewCenter").PerformClick()
                                                              Dim Map As cntImageControl = Ctl(Of cntImageControl)(frm, "cntFedMap")
                                                              Dim FeetPerPixel As Double = 5 * CampLib.FEET_PER_KM / 4096
                                                              Dim Runway As Drawing.Color = CType(Map.BackgroundImage, Drawing.Bitmap).GetPixel(CInt(2048 - 800 / FeetPerPixel), CInt(2048 - 300 / FeetPerPixel))
                                                              Assert.NotEqual(0, CInt(Runway.A))
                                                              Map.MouseX = CInt(2048 * Map.ZoomFactor)
                                                              Map.MouseY = CInt(2048 * Map.ZoomFactor)
                                                              frm.SetPosLabels()
                                                              Assert.Equal(main.ObjectDataEntries(frm.SelObj).FirstFeature + 1, Fld(Of Integer)(frm, "CurContact"))
                                                          End Using
                                                      End Sub))
    End Sub

End Class
