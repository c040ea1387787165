' Sets up and drives a terrain-elevation form that edits flattening areas stored in .aef files and
' applies them to a heightmap. The caller fills the public properties before showing the form, and
' the Load handler reads them to choose a texture-ID source, size the tile grid, set up brush and
' view options, and either load an area file or centre on an objective. The menu handlers open,
' save, import, export and clear the shared FlatData array, then refresh the view through
' FillFlatList, DrawAreas and SetFlatButtons. Closing writes any edits whose Save flag is set and
' stores the grid and layer choices back on fclsMain.
#Region "Imports"
Imports System.IO

Imports MissionCommander.P
#End Region ' Imports

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

#Region "Properties"
    ''' <summary>
    ''' Read together with Build in the Load handler. Both must pass their thresholds before the
    ''' newer texture-ID handling is chosen.
    ''' </summary>
    Public Property MinorPart() As Integer
        Get
            Return Me.m_MinorPart
        End Get
        Set(ByVal value As Integer)
            Me.m_MinorPart = value
        End Set
    End Property
    Public Property Build() As Integer
        Get
            Return Me.m_Build
        End Get
        Set(ByVal value As Integer)
            Me.m_Build = value
        End Set
    End Property

    ''' <summary>
    ''' Used as a plain string prefix before "NewTerrain\..." with no separator added, so it must
    ''' already end with a backslash.
    ''' </summary>
    Public Property terrainDir() As String
        Get
            Return Me.m_terrainDir
        End Get
        Set(ByVal value As String)
            Me.m_terrainDir = value
        End Set
    End Property

    ''' <summary>
    ''' Indexed by an objective's entityType minus ENTITY_TYPE_OFFSET when the airbase list is
    ''' built, so the entries must follow that order.
    ''' </summary>
    Public Property ClassTableEntries() As BMSUtils.F4Structs.Falcon4EntityClassType()
        Get
            Return Me.m_ClassTableEntries
        End Get
        Set(ByVal value As BMSUtils.F4Structs.Falcon4EntityClassType())
            Me.m_ClassTableEntries = value
        End Set
    End Property
    Public Property ObjectDataEntries() As BMSUtils.F4Structs.ObjClassDataType()
        Get
            Return Me.m_ObjectDataEntries
        End Get
        Set(ByVal value As BMSUtils.F4Structs.ObjClassDataType())
            Me.m_ObjectDataEntries = value
        End Set
    End Property
    Public Property FeatureEntryDataTable() As BMSUtils.F4Structs.FeatureEntry()
        Get
            Return Me.m_FeatureEntryDataTable
        End Get
        Set(ByVal value As BMSUtils.F4Structs.FeatureEntry())
            Me.m_FeatureEntryDataTable = value
        End Set
    End Property
    ''' <summary>
    ''' Read only through m_ObjNr, and each access is guarded by a range check against its length.
    ''' </summary>
    Public Property ObjectiveTable() As BMSUtils.Objective()
        Get
            Return Me.m_ObjectiveTable
        End Get
        Set(ByVal value As BMSUtils.Objective())
            Me.m_ObjectiveTable = value
        End Set
    End Property
    Public Property HDRTable() As BMSUtils.F4Structs.HDR
        Get
            Return Me.m_HDRTable
        End Get
        Set(ByVal value As BMSUtils.F4Structs.HDR)
            Me.m_HDRTable = value
        End Set
    End Property
    ''' <summary>
    ''' Used as the upper bound of both dimensions of TileData. A value of 64 therefore gives a 65
    ''' by 65 array.
    ''' </summary>
    Public Property TheaterSize() As Integer
        Get
            Return Me.m_TheaterSize
        End Get
        Set(ByVal value As Integer)
            Me.m_TheaterSize = value
        End Set
    End Property
    Public Property CampH() As Integer
        Get
            Return Me.m_CampH
        End Get
        Set(ByVal value As Integer)
            Me.m_CampH = value
        End Set
    End Property
    ''' <summary>
    ''' Index of the objective whose position, heading and campId seed the view. A value outside the
    ''' table's range simply skips those steps.
    ''' </summary>
    Public Property ObjNr() As Integer
        Get
            Return Me.m_ObjNr
        End Get
        Set(ByVal value As Integer)
            Me.m_ObjNr = value
        End Set
    End Property
    ''' <summary>
    ''' Overwritten by the selected objective's heading when no start position was supplied.
    ''' </summary>
    Public Property Hdg() As Single
        Get
            Return Me.m_Hdg
        End Get
        Set(ByVal value As Single)
            Me.m_Hdg = value
        End Set
    End Property

    ''' <summary>
    ''' Loaded at start-up if the file exists, and replaced by successful Open and Save As. Its
    ''' folder is also the default for import and export.
    ''' </summary>
    Public Property TerrainFlatFile() As String
        Get
            Return Me.m_TerrainFlatFile
        End Get
        Set(ByVal value As String)
            Me.m_TerrainFlatFile = value
        End Set
    End Property
    ''' <summary>
    ''' Its row count is read at load when ElevationRows is not known. The processing menus ask for
    ''' a replacement path when the file is missing.
    ''' </summary>
    Public Property HeightmapFile() As String
        Get
            Return Me.m_HeightmapFile
        End Get
        Set(ByVal value As String)
            Me.m_HeightmapFile = value
        End Set
    End Property
    ''' <summary>
    ''' Only its folder matters here: watermap.raw and coastline.raw are expected beside it.
    ''' </summary>
    Public Property WaterHeightmapFile() As String
        Get
            Return Me.m_WaterHeightmapFile
        End Get
        Set(ByVal value As String)
            Me.m_WaterHeightmapFile = value
        End Set
    End Property
    Public Property ForestmapFile() As String
        Get
            Return Me.m_ForestmapFile
        End Get
        Set(ByVal value As String)
            Me.m_ForestmapFile = value
        End Set
    End Property

#End Region 'Properties


#Region "Form Events"
    ' ***************************************************************************************************************
    '
    '       Form Events
    '
    ' ***************************************************************************************************************

    Private Sub fclsTerrainElevation_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' blnLoading stays True while controls are given their start values and is cleared at the
        ' end of setup.
        blnLoading = True
        Me.btnHiResConvert.Visible = False

        ' A theater 2048 wide gets no coastline or water editing modes.
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
            rbnCoastlineMode.Enabled = False
            rbnWaterMode.Enabled = False
            rbnWaterRawMode.Enabled = False
        End If

        ' ReDim takes upper bounds, so each dimension holds TheaterSize + 1 cells. TileDataLoaded
        ' marks the array as empty until filled.
        ReDim TileData(TheaterSize, TheaterSize)
        TileDataLoaded = False

        ' Both parts must hold for each branch. For example, minor part 37 with build 24500 takes
        ' the Hires TexID.raw branch, while minor part 36 with build 30000 falls to GroundTypes,
        ' because And needs both tests.
        If m_MinorPart >= 37 And m_Build >= 24823 Then
            ' RunWorkerAsync throws if the worker is already running, so the start is skipped
            ' while it is busy.
            If bgwLoadTexIdBin.IsBusy <> True Then
                bgwLoadTexIdBin.WorkerSupportsCancellation = True
                bgwLoadTexIdBin.WorkerReportsProgress = True
                bgwLoadTexIdBin.RunWorkerAsync()
            End If
        ElseIf m_MinorPart >= 37 And m_Build >= 24465 Then
            TexIdFile = m_terrainDir & "NewTerrain\Photoreal\Hires\TexID.raw"
        Else
            TexIdFile = m_terrainDir & "NewTerrain\GroundTypes\TexID.raw"
        End If
        SetToolTip()

        ' -1 means no flattening area is selected yet. Later code turns on elevation-average
        ' colouring when it is still -1.
        SelFlat = -1
        ' -999 is the same value both processing menus put back after writing the heightmap.
        ElvAverage = -999

        ' Every pending-save flag starts False. The FormClosing handler writes a layer only when
        ' its flag has been raised during editing.
        SaveElevation = False
        SaveForest = False
        SaveWaterMap = False
        SaveCoastline = False
        SaveGlobalAlphaRed = False

        ' The view flags and the check-mark text on the menu items must agree, since each toggle
        ' handler flips the flag according to its current value.
        blnSat = True
        blnHiRes = True
        blnFeatures = True
        blnSmallFeatures = True
        blnLightFeatures = False
        blnAllFeatures = False
        blnGrid = True
        blnFineGrid = True
        Me.mnuShowSat.Text = "✔ Show &Sat background"
        Me.mnuShowFeatures.Text = "✔ Show &Features"
        Me.mnuShowSmallFeatures.Text = "✔ Show &Small Features"
        Me.mnuShowLightFeatures.Text = "  Show &Light Features"
        Me.mnuShowAllFeatures.Text = "  Show &All Features"
        Me.mnuShowGrid.Text = "✔ Show &Grid"
        Me.mnuShowFineGrid.Text = "✔ Show &Fine Grid"

        Dim stepX As UInteger
        ' An ElevationRows of -1 or 0 means the row count is unknown, so it is read from the
        ' heightmap file itself.
        If (ElevationRows = -1) Or (ElevationRows = 0) Then
            stepX = CUInt(GetIntMapRows(m_HeightmapFile))
        Else
            stepX = CUInt(ElevationRows)
        End If

        Me.rbnBrush1.Checked = True
        ' The grid saved on fclsMain is reused. Anything below 3 falls back to 5, and rbn5 is
        ' checked first as the default.
        Grid = fclsMain.TerrGrid : If Grid < 3 Then Grid = 5
        Me.rbn5.Checked = True
        ' More than 32000 rows marks high-resolution elevation. In that mode the grid is capped at
        ' 5, so a saved grid of 9 becomes 5.
        If stepX > 32000 Then
            blnHighResElv = True
            If Grid > 5 Then Grid = 5 : Me.rbn5.Checked = True
        Else
            blnHighResElv = False
        End If
        ' Only odd sizes from 3 to 13 select a button. An even size or one above 13 leaves rbn5
        ' checked while Grid keeps its own value.
        If Grid = 3 Then
            Me.rbn3.Checked = True
        ElseIf Grid = 5 Then
            Me.rbn5.Checked = True
        ElseIf Grid = 7 Then
            Me.rbn7.Checked = True
        ElseIf Grid = 9 Then
            Me.rbn9.Checked = True
        ElseIf Grid = 11 Then
            Me.rbn11.Checked = True
        ElseIf Grid = 13 Then
            Me.rbn13.Checked = True
        End If
        SetBrush(True)

        ' These layer choices come from fclsMain and are written back in FormClosing, so they
        ' carry over between openings of the form.
        If fclsMain.TerrShowForest Then Me.chbShowForest.Checked = True Else Me.chbShowForest.Checked = False
        If fclsMain.TerrShowWater Then Me.chbShowWater.Checked = True Else Me.chbShowWater.Checked = False

        Me.rbnRiver.Checked = True
        Me.rbn10Feet.Checked = True

        Me.grpTree.Enabled = False
        Me.grpWater.Enabled = False
        Me.grpRawWater.Enabled = False

        blnCtlPushed = False
        blnNine = False : blnSeven = False : blnFive = False : blnFour = False : blnThree = False : blnTwo = False

        ' The watermap and coastline paths are derived only when the water heightmap exists.
        ' Otherwise the variables keep whatever they already held.
        If File.Exists(m_WaterHeightmapFile) Then WatermapFile = Path.GetDirectoryName(m_WaterHeightmapFile) & "\watermap.raw"
        If File.Exists(m_WaterHeightmapFile) Then CoastFile = Path.GetDirectoryName(m_WaterHeightmapFile) & "\coastline.raw"
        ' A GlobalAlphaRedFile that is already set is kept, and only an unset one gets the default
        ' GroundTypes path.
        If GlobalAlphaRedFile Is Nothing Then
            GlobalAlphaRedFile = m_terrainDir & "NewTerrain\GroundTypes\GlobalAlpha_Red.raw"
        End If

        ' Uses the same version test as the texture-ID choice above. With the worker-loaded data
        ' the tile number box is hidden and the checkbox is relabelled.
        If m_MinorPart >= 37 And m_Build >= 24823 Then
            Me.numHiResTile.Visible = False
            Me.lblTexIdBinActive.Visible = True
            Me.chbSetHiresTile.Text = "Show Act"
        Else
            Me.numHiResTile.Visible = True
            Me.lblTexIdBinActive.Visible = False
            Me.chbSetHiresTile.Text = "Set Tile"
        End If
        Me.numGlobalAlphaRed.Enabled = True
        Me.numHiResTile.Enabled = False
        Me.chbSetHiresTile.Checked = False

        Me.chbShowHiResTiles.Checked = True

        Me.chbElvColors.Checked = False
        Me.chbHideFlatArea.Checked = True

        blnLoading = False
        If File.Exists(m_TerrainFlatFile) Then

            ' The version check below relies on FileVer describing the file just read. Older
            ' versions go through ConvertArea before use.
            FlatData = OpenFlatFile(m_TerrainFlatFile)
            If FileVer < 3 AndAlso FlatData IsNot Nothing Then
                FlatData = ConvertArea(FlatData)
            End If
            FillFlatList()
            UpdateDgvFlatlist = False
            ' The area is selected only when m_ObjNr is a valid index into m_ObjectiveTable.
            If m_ObjNr >= 0 And m_ObjNr < m_ObjectiveTable.Length Then
                SetSelectedArea(m_ObjectiveTable(m_ObjNr).campId)
            End If
            SetObjective()

            ' When SetObjective has not chosen an area, colouring switches to the elevation
            ' average and SelFlat is forced to the first entry.
            If SelFlat = -1 Then
                Me.chbElvAverage.Checked = True
                SelFlat = 0
            End If

            ' Any exception from drawing is discarded, so loading still goes on to size the form
            ' and restore the cursor.
            Try
                Me.Cursor = Cursors.WaitCursor
                DrawRecon()
                DrawAreas(True, False, False, False)
            Catch ex As Exception
            End Try

            SetFlatButtons()
        Else
            SetFlatButtons()

            ' A start position of 0,0 means none was given. It is then taken from the objective's
            ' position converted to km, minus half a unit.
            If (m_X = 0 And m_Y = 0) AndAlso (m_ObjNr >= 0 And m_ObjNr < m_ObjectiveTable.Length) Then
                m_X = m_ObjectiveTable(m_ObjNr).simPostion.x / FEET_PER_KM - 0.5
                m_Y = m_ObjectiveTable(m_ObjNr).simPostion.y / FEET_PER_KM - 0.5
                m_Hdg = m_ObjectiveTable(m_ObjNr).simHeaing
            End If
            ' blnLoading is raised again so the numX and numY values are set while the flag is
            ' True. Math.Round turns a position of 9.8 into 10.
            blnLoading = True
            ' This is the remainder against the floored origin, e.g. 10.3 - Floor(9.8) = 1.3. It
            ' is computed only when m_ObjNr is a valid index into m_ObjectiveTable.
            If m_ObjNr >= 0 And m_ObjNr < m_ObjectiveTable.Length Then
                OrigRemainX = m_ObjectiveTable(m_ObjNr).simPostion.x / FEET_PER_KM - Math.Floor(m_X)
                OrigRemainY = m_ObjectiveTable(m_ObjNr).simPostion.y / FEET_PER_KM - Math.Floor(m_Y)
            End If
            Me.numX.Value = CType(Math.Round(m_X), Decimal)
            Me.numY.Value = CType(Math.Round(m_Y), Decimal)
            blnLoading = False

            If SelFlat = -1 Then Me.chbElvAverage.Checked = True

            Try
                Me.Cursor = Cursors.WaitCursor
                DrawRecon()
                DrawAreas(True, False, False, False)
            Catch ex As Exception
            End Try
        End If
        ' The fixed window size is applied after drawing, and the window is placed 30 pixels right
        ' of and below the main form.
        Me.Width = 1440
        Me.Height = 920

        Me.Location = New Point(fclsMain.Location.X + 30, fclsMain.Location.Y + 30)
        ' The cursor is reset here, after both branches, because both set a wait cursor before
        ' drawing.
        GC.Collect()
        Me.Cursor = Cursors.Arrow


    End Sub

    Private Sub fclsTerrainElevation_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each edit layer is written only when its Save flag was raised during editing. This
        ' matches the tooltip promise that changes are applied on close.
        If SaveForest Then ProcessTreesCells()
        If SaveElevation Then ProcessElevationCells()
        If SaveWaterMap Then ProcessWaterMapCells()
        If SaveCoastline Then ProcessCoastCells()
        If SaveGlobalAlphaRed Then ProcessGlobalAlphaRed()
        fclsMain.TerrGrid = Grid
        ' Converting CheckState treats both Checked and Indeterminate as True and only Unchecked
        ' as False.
        fclsMain.TerrShowForest = CType(Me.chbShowForest.CheckState, Boolean)
        fclsMain.TerrShowWater = CType(Me.chbShowWater.CheckState, Boolean)
        ' The result is always OK, whether or not anything was saved.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub SetToolTip()
        ' These texts state that direct elevation edits are written when the location changes or
        ' the form closes, which is where the Process routines run.
        Me.ttpExplain.SetToolTip(Me.chbDirectElevation, "This will directly change the Heightmap.raw." & vbCrLf & _
                                                    "Changes are applied when you change location or close the screen.")
        Me.ttpExplain.SetToolTip(Me.chbOriginal, "This will directly change the Heightmap_Orig.raw." & vbCrLf & _
                                                 "Changes are applied when you change location or close the screen.")
        Me.ttpExplain.SetToolTip(Me.chbElvAverage, "On will show Elevation color based on ElvAverage" & vbCrLf & _
                                               "Off will use the Set Flat elevation as basis.")
        Me.ttpExplain.SetToolTip(Me.chbRaiseTerrainOnly, "Elevation lower than set value is raise to this value" & vbCrLf & _
                                                   "Elevation higher than set value remains the same.")
        Me.ttpExplain.SetToolTip(Me.btnMoveUp, "Move selected item(s) Up in the list")
        Me.ttpExplain.SetToolTip(Me.btnMoveDown, "Move selected item(s) Down in the list")
    End Sub

#End Region ' Form Events

#Region "MenuItems"
    ' ***************************************************************************************************************
    '
    '                       MenuItems
    '
    ' ***************************************************************************************************************
    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpen.Click
        Dim OpenFileLogDialog1 As New OpenFileDialog
        Dim InitialPath As String = ""

        ' Browsing starts at the current area file if it exists. Otherwise it starts at a file
        ' named after the first campaign's theater under NewTerrain\Heightmaps.
        If File.Exists(m_TerrainFlatFile) Then
            InitialPath = m_TerrainFlatFile
        Else
            InitialPath = m_terrainDir & "NewTerrain\Heightmaps\" & fclsMain.CampaignTable(0).TheaterName & ".aef"
        End If
        OpenFileLogDialog1.Title = "Area Elevation Flattening"
        OpenFileLogDialog1.InitialDirectory = Path.GetDirectoryName(InitialPath)
        OpenFileLogDialog1.FileName = Path.GetFileName(InitialPath)

        OpenFileLogDialog1.Filter = "(*.aef)|*.aef"
        If OpenFileLogDialog1.ShowDialog() = DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor

            ' Uses the same version conversion as the Load handler. m_TerrainFlatFile changes only
            ' after the user confirms, so a cancelled dialog keeps the old file.
            FlatData = OpenFlatFile(OpenFileLogDialog1.FileName)
            If FileVer < 3 AndAlso FlatData IsNot Nothing Then
                FlatData = ConvertArea(FlatData)
            End If

            m_TerrainFlatFile = OpenFileLogDialog1.FileName
            Me.FillFlatList()
            DrawAreas(True, False, False, False)
            SetFlatButtons()

        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSave.Click
        Dim SaveFlatDialog1 As New SaveFileDialog

        ' Writes straight to the current area file without asking. An empty or unset area list
        ' writes nothing.
        If FlatData Is Nothing OrElse FlatData.Length = 0 Then Exit Sub
        SaveFlatFile(m_TerrainFlatFile, FlatData)

    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveAs.Click
        Dim SaveFlatDialog1 As New SaveFileDialog
        Dim InitialPath As String

        ' Nothing is offered when there are no areas. After a save, the title shows the new path
        ' and FileVer as an integer.
        If FlatData Is Nothing OrElse FlatData.Length = 0 Then Exit Sub
        InitialPath = m_TerrainFlatFile
        SaveFlatDialog1.Title = "Area Elevation Flattening"
        SaveFlatDialog1.InitialDirectory = Path.GetDirectoryName(InitialPath)
        SaveFlatDialog1.FileName = Path.GetFileName(InitialPath)

        SaveFlatDialog1.Filter = "(*.aef)|*.aef"
        If SaveFlatDialog1.ShowDialog() = DialogResult.OK Then
            SaveFlatFile(SaveFlatDialog1.FileName, FlatData)
            m_TerrainFlatFile = SaveFlatDialog1.FileName
            Me.Text = "Terrain Flattening " & m_TerrainFlatFile & " (Ver: " & CInt(FileVer) & ")"
        End If
    End Sub

    Private Sub mnuProcessSelected_Click(sender As System.Object, e As System.EventArgs) Handles mnuProcessSelected.Click
        Dim OpenFlatHm As New OpenFileDialog
        ' Asks for confirmation before checking the heightmap, the reverse of mnuProcess. Only the
        ' area at SelFlat is applied, and nothing is applied when no area is selected.
        If MessageBox.Show("This will process the flat areas onto the Heightmap" & vbCrLf & _
                            "Is the Heightmap a new file or has it already been procussed for this area?" & vbCrLf & _
                            "This matters if you are using soft areas!" & vbCrLf & vbCrLf & _
                            "Do you want to conintue?", "Caution", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        ElseIf Not (File.Exists(m_HeightmapFile)) Then
            OpenFlatHm.Title = "Heightmap.raw Destination file"
            OpenFlatHm.InitialDirectory = Path.GetDirectoryName(m_HeightmapFile)
            OpenFlatHm.FileName = Path.GetFileName(m_HeightmapFile)

            OpenFlatHm.Filter = "(*.raw)|*.raw"
            If OpenFlatHm.ShowDialog() <> DialogResult.OK Then Exit Sub
            m_HeightmapFile = OpenFlatHm.FileName
        End If
        Me.Cursor = Cursors.WaitCursor
        If SelFlat <> -1 Then
            ProcessSelected(FlatData, m_HeightmapFile, SelFlat)
            ElvAverage = -999
            DrawAreas(True, False, False, False)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuProcess_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuProcess.Click
        Dim OpenFlatHm As New OpenFileDialog
        ' A missing heightmap must be located before anything is written. Cancelling that dialog
        ' or the confirmation leaves the heightmap unchanged.
        If Not (File.Exists(m_HeightmapFile)) Then
            OpenFlatHm.Title = "Heightmap.raw Destination file"
            OpenFlatHm.InitialDirectory = Path.GetDirectoryName(m_HeightmapFile)
            OpenFlatHm.FileName = Path.GetFileName(m_HeightmapFile)

            OpenFlatHm.Filter = "(*.raw)|*.raw"
            If OpenFlatHm.ShowDialog() <> DialogResult.OK Then Exit Sub
            m_HeightmapFile = OpenFlatHm.FileName
        End If
        If MessageBox.Show("This will process the flat areas onto the Heightmap" & vbCrLf & _
                            "Is the Heightmap a new file or has it already been procussed?" & vbCrLf & _
                            "This matters if you are using soft areas!" & vbCrLf & vbCrLf & _
                            "Do you want to conintue?", "Caution", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Applies every area in FlatData. ElvAverage is then set back to its unset value, and the
        ' areas are redrawn against the new heights.
        ProcessFlattening(FlatData, m_HeightmapFile)
        ElvAverage = -999
        DrawAreas(True, False, False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExport.Click
        Dim ExportFlatDialog1 As New SaveFileDialog
        Dim InitialPath As String
        Dim ExportFlat() As BMSUtils.BMSUtils.Terrain.Structs.FlatteningData.Flattening = {}

        Dim SelectedArea As Integer
        Dim idx As Integer

        ' Column 0 of each selected grid row holds that area's index in FlatData. Rows are read in
        ' grid order, and the export grows by one entry per selected row.
        If FlatData Is Nothing OrElse FlatData.Length = 0 Then Exit Sub
        InitialPath = Path.GetDirectoryName(m_TerrainFlatFile)
        InitialPath &= "\ExportArea.aef"
        ExportFlatDialog1.Title = "Export Areas"
        ExportFlatDialog1.InitialDirectory = Path.GetDirectoryName(InitialPath)
        ExportFlatDialog1.FileName = Path.GetFileName(InitialPath)

        ExportFlatDialog1.Filter = "(*.aef)|*.aef"
        If ExportFlatDialog1.ShowDialog() = DialogResult.OK Then
            For idx = 0 To Me.dgvFlattening.Rows.Count - 1
                If Me.dgvFlattening.Rows(idx).Selected Then
                    ReDim Preserve ExportFlat(ExportFlat.Length)
                    SelectedArea = CInt(Me.dgvFlattening.Item(0, idx).Value)
                    ExportFlat(ExportFlat.Length - 1) = FlatData(SelectedArea)
                End If
            Next
            ' When no rows are selected, an empty area file is written.
            SaveFlatFile(ExportFlatDialog1.FileName, ExportFlat)
        End If
    End Sub

    Private Sub mnuImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImport.Click
        Dim ImportFlatDialog1 As New OpenFileDialog
        Dim ImportFlat As BMSUtils.BMSUtils.Terrain.Structs.FlatteningData.Flattening()
        Dim InitialPath As String
        Dim idx As Integer

        Dim idxFlat As Integer

        InitialPath = Path.GetDirectoryName(m_TerrainFlatFile)
        InitialPath &= "\ExportArea.aef"
        ImportFlatDialog1.Title = "Import Areas"
        ImportFlatDialog1.InitialDirectory = Path.GetDirectoryName(InitialPath)
        ImportFlatDialog1.FileName = Path.GetFileName(InitialPath)

        ImportFlatDialog1.Filter = "(*.aef)|*.aef"
        If ImportFlatDialog1.ShowDialog() = DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor
            ' A failed read is treated as an empty import, so the merge loop simply does not run.
            ImportFlat = OpenFlatFile(ImportFlatDialog1.FileName)
            If FileVer < 3 AndAlso ImportFlat IsNot Nothing Then
                ImportFlat = ConvertArea(ImportFlat)
            End If
            If ImportFlat Is Nothing Then Array.Resize(ImportFlat, 0)

            ' Areas are matched by name, and imported areas with no locations are skipped. An
            ' unknown name is appended, and an existing area with no locations is replaced
            ' silently. Otherwise the user is asked, and only Yes overwrites, so No and Cancel
            ' both keep the existing area while the loop goes on.
            For idx = 0 To ImportFlat.Length - 1
                idxFlat = GetFlatByName(ImportFlat(idx).Name)
                If ImportFlat(idx).Locations.Length <> 0 Then
                    If idxFlat = -1 Then
                        ReDim Preserve FlatData(FlatData.Length)
                        FlatData(FlatData.Length - 1) = ImportFlat(idx)
                    ElseIf FlatData(idxFlat).Locations.Length = 0 Then
                        FlatData(idxFlat) = ImportFlat(idx)
                    ElseIf MessageBox.Show(FlatData(idxFlat).Name & " already contains " & FlatData(idxFlat).Locations.Length & " locations" & vbCrLf & _
                                           "The import area has " & ImportFlat(idx).Locations.Length & " locations" & vbCrLf & vbCrLf & _
                                           " Do you want to overwrite this area?", "Question", _
                                            MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then
                        FlatData(idxFlat) = ImportFlat(idx)
                    End If
                End If
            Next
            ' The list, drawing and buttons are refreshed once, after all imported areas are
            ' merged.
            Me.FillFlatList()
            DrawAreas(True, False, False, False)
            SetFlatButtons()
            Me.Cursor = Cursors.Arrow

        End If
    End Sub

    Private Sub mnuClearAllArea_Click(sender As System.Object, e As System.EventArgs) Handles mnuClearAllArea.Click
        ' Leaves a zero-length array rather than Nothing, so the Save and Export checks see a
        ' length of 0 and return.
        Array.Resize(FlatData, 0)
        FillFlatList()
    End Sub

#End Region ' MenuItems

#Region "Menu_ShowItems"
    ' ********************************************************************************************************************************************
    '
    '                       MenuPart
    '
    ' ********************************************************************************************************************************************

    Private Sub mnuUpdateL2Blend_Click(sender As System.Object, e As System.EventArgs) Handles mnuUpdateL2Blend.Click
        ' The blend is processed only when RecreateL2Blend reports success.
        If RecreateL2Blend() Then
            ProcessL2Blend()
        End If
    End Sub

    Private Sub mnuClose_Click(sender As System.Object, e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each Show handler flips its flag, updates the check mark to match, and redraws the
    ''' background through DrawRecon.
    ''' </summary>
    Private Sub mnuShowSat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowSat.Click
        Me.Cursor = Cursors.WaitCursor
        If blnSat Then
            Me.mnuShowSat.Text = "  Show &Sat background"
            blnSat = False
        Else
            Me.mnuShowSat.Text = "✔ Show &Sat background"
            blnSat = True
        End If
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuShowFeatures_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowFeatures.Click

        Me.Cursor = Cursors.WaitCursor
        If blnFeatures Then
            Me.mnuShowFeatures.Text = "  Show &Features"
            blnFeatures = False
        Else
            Me.mnuShowFeatures.Text = "✔ Show &Features"
            blnFeatures = True
        End If
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuShowSmallFeatures_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowSmallFeatures.Click

        Me.Cursor = Cursors.WaitCursor
        If blnSmallFeatures Then
            Me.mnuShowSmallFeatures.Text = "  Show &Small Features"
            blnSmallFeatures = False
        Else
            Me.mnuShowSmallFeatures.Text = "✔ Show &Small Features"
            blnSmallFeatures = True
        End If
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuShowLightFeatures_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowLightFeatures.Click
        Me.Cursor = Cursors.WaitCursor
        If blnLightFeatures Then
            Me.mnuShowLightFeatures.Text = "  Show &Light Features"
            blnLightFeatures = False
        Else
            Me.mnuShowLightFeatures.Text = "✔ Show &Light Features"
            blnLightFeatures = True
        End If
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuShowAllFeatures_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowAllFeatures.Click

        Me.Cursor = Cursors.WaitCursor
        ' Show All Features drives the small and light feature flags to its own new state. Turning
        ' it off therefore also hides those two layers.
        If blnAllFeatures Then
            Me.mnuShowAllFeatures.Text = "  Show &All Features"
            blnAllFeatures = False
            Me.mnuShowSmallFeatures.Text = "  Show &Small Features"
            blnSmallFeatures = False
            Me.mnuShowLightFeatures.Text = "  Show &Light Features"
            blnLightFeatures = False

        Else
            Me.mnuShowAllFeatures.Text = "✔ Show &All Features"
            blnAllFeatures = True
            Me.mnuShowSmallFeatures.Text = "✔ Show &Small Features"
            blnSmallFeatures = True
            Me.mnuShowLightFeatures.Text = "✔ Show &Light Features"
            blnLightFeatures = True
        End If
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuShowGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowGrid.Click
        Me.Cursor = Cursors.WaitCursor
        If blnGrid Then
            Me.mnuShowGrid.Text = "  Show &Grid"
            blnGrid = False
        Else
            Me.mnuShowGrid.Text = "✔ Show &Grid"
            blnGrid = True
        End If
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub mnuShowFineGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowFineGrid.Click
        Me.Cursor = Cursors.WaitCursor
        If blnFineGrid Then
            Me.mnuShowFineGrid.Text = "  Show &Fine Grid"
            blnFineGrid = False
        Else
            Me.mnuShowFineGrid.Text = "✔ Show &Fine Grid"
            blnFineGrid = True
        End If
        DrawRecon()
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region ' Menu_ShowItems

#Region "AreaList"
    ' ***************************************************************************************************************
    '
    '       Create the Area List
    '
    ' ***************************************************************************************************************

    Private Sub btnGoSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoSelected.Click
        ' SetObjective runs before drawing so the redraw uses the newly chosen location.
        SetObjective()
        Me.Cursor = Cursors.WaitCursor
        DrawRecon()
        DrawAreas(True, False, False, False)
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAirbaseList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAirbaseList.Click
        Dim idx As Integer
        Dim AddIdx As Integer
        Dim Name As String

        ' Objectives that already have an area with the same campId are skipped. Running this
        ' again therefore adds only the missing ones.
        For idx = 0 To Me.m_ObjectiveTable.Length - 1
            If GetFlatByCampId(m_ObjectiveTable(idx).campId) = -1 Then
                ' The offset turns entityType into a class-table index. The test AddIdx > 0 leaves
                ' out index 0 as well as anything past the end of the table.
                AddIdx = m_ObjectiveTable(idx).entityType - ENTITY_TYPE_OFFSET
                If AddIdx > 0 And AddIdx < Me.m_ClassTableEntries.Length Then
                    ' Only objectives whose class has classInfo_(VU_TYPE) of 1, 2, 3 or 31 are listed.
                    If Me.m_ClassTableEntries(AddIdx).vuClassData.classInfo_(VU_TYPE) = 1 Or _
                       Me.m_ClassTableEntries(AddIdx).vuClassData.classInfo_(VU_TYPE) = 2 Or _
                       Me.m_ClassTableEntries(AddIdx).vuClassData.classInfo_(VU_TYPE) = 3 Or _
                       Me.m_ClassTableEntries(AddIdx).vuClassData.classInfo_(VU_TYPE) = 31 Then
                        Name = fclsMain.GetAirbaseName(m_ObjectiveTable(idx).id)
                        ' Strips the type words from the name, so "North Airstrip" becomes "North"
                        ' after trimming.
                        Name = Name.Replace("Airbase", "")
                        Name = Name.Replace("Airstrip", "")
                        Name = Name.Replace("Highway Strip", "")
                        Name = Trim(Name)
                        AddArea(m_ObjectiveTable(idx).campId, Name, False)
                    End If
                End If
            End If
        Next

        ' The list and buttons are refreshed once, after all areas have been added.
        FillFlatList()
        SetFlatButtons()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        ' Adds a blank area with campId 0 and an empty name.
        AddArea(0, "", True)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim Area() As BMSUtils.BMSUtils.Terrain.Structs.FlatteningData.Flattening = {}
        Dim Idx As Integer

        ' Each selected row contributes its campId from column 1 and its name from column 2.
        ' DeleteArea receives these pairs and runs only when at least one row is selected.
        If Me.dgvFlattening.Rows.Count < 1 Then Exit Sub
        For Idx = 0 To Me.dgvFlattening.SelectedRows.Count - 1
            ReDim Preserve Area(Area.Length)
            Area(Area.Length - 1).CampID = CShort(Me.dgvFlattening.SelectedRows(Idx).Cells(1).Value)
            Area(Area.Length - 1).Name = Me.dgvFlattening.SelectedRows(Idx).Cells(2).Value
        Next
        If Area.Length > 0 Then DeleteArea(Area)
    End Sub

#End Region ' AreaList
End Class
End Namespace
