Namespace MissionCommander
Partial Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates and places the form's controls: the terrain picture on the left, the flattening list,
    ''' the selected area and the paint mode panels in the middle, view, brush and show options on
    ''' the right. The paint mode panels share one place; SetDrawMode shows the one in use.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblWaterElv = New System.Windows.Forms.Label()
        Me.lblWaterLocY = New System.Windows.Forms.Label()
        Me.lblWaterLocX = New System.Windows.Forms.Label()
        Me.chbShowWater = New System.Windows.Forms.CheckBox()
        Me.chbShowForest = New System.Windows.Forms.CheckBox()
        Me.mnuProcessSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbnTerrainMode = New System.Windows.Forms.RadioButton()
        Me.rbnWaterMode = New System.Windows.Forms.RadioButton()
        Me.rbnTreeMode = New System.Windows.Forms.RadioButton()
        Me.lblTreeVal = New System.Windows.Forms.Label()
        Me.lblTreeLocY = New System.Windows.Forms.Label()
        Me.lblTreeLocX = New System.Windows.Forms.Label()
        Me.rbn13 = New System.Windows.Forms.RadioButton()
        Me.rbn11 = New System.Windows.Forms.RadioButton()
        Me.grpBrush = New System.Windows.Forms.GroupBox()
        Me.rbnBrush5 = New System.Windows.Forms.RadioButton()
        Me.rbnBrush3 = New System.Windows.Forms.RadioButton()
        Me.rbnBrush1 = New System.Windows.Forms.RadioButton()
        Me.lblLocInfo1 = New System.Windows.Forms.Label()
        Me.lblLocInfo3 = New System.Windows.Forms.Label()
        Me.lblLocInfo2 = New System.Windows.Forms.Label()
        Me.lblTreeDrawValue = New System.Windows.Forms.Label()
        Me.numTreeDrawValue = New System.Windows.Forms.NumericUpDown()
        Me.grpTree = New System.Windows.Forms.GroupBox()
        Me.chbTreeDontSaveBelow = New System.Windows.Forms.CheckBox()
        Me.grpWater = New System.Windows.Forms.GroupBox()
        Me.numWaterDrawValue = New System.Windows.Forms.NumericUpDown()
        Me.lblWaterDrawValue = New System.Windows.Forms.Label()
        Me.rbnBrush4 = New System.Windows.Forms.RadioButton()
        Me.rbnBrush2 = New System.Windows.Forms.RadioButton()
        Me.grpElevation = New System.Windows.Forms.GroupBox()
        Me.chbOriginal = New System.Windows.Forms.CheckBox()
        Me.chbDirectElevation = New System.Windows.Forms.CheckBox()
        Me.numElevation = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.ttpExplain = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.chbElvAverage = New System.Windows.Forms.CheckBox()
        Me.btnGoSelected = New System.Windows.Forms.Button()
        Me.chbRaiseTerrainOnly = New System.Windows.Forms.CheckBox()
        Me.lblLocInfo4 = New System.Windows.Forms.Label()
        Me.lblWaterMapVal = New System.Windows.Forms.Label()
        Me.lblWaterMapLocY = New System.Windows.Forms.Label()
        Me.lblWaterMapLocX = New System.Windows.Forms.Label()
        Me.chbShowRawWater = New System.Windows.Forms.CheckBox()
        Me.rbnWaterRawMode = New System.Windows.Forms.RadioButton()
        Me.grpRawWater = New System.Windows.Forms.GroupBox()
        Me.rbnRiver = New System.Windows.Forms.RadioButton()
        Me.rbnSea = New System.Windows.Forms.RadioButton()
        Me.rbnNoWater = New System.Windows.Forms.RadioButton()
        Me.rbnCoast = New System.Windows.Forms.RadioButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowSat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowFeatures = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowAllFeatures = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowSmallFeatures = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowLightFeatures = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbnCoastlineMode = New System.Windows.Forms.RadioButton()
        Me.chbShowCoastline = New System.Windows.Forms.CheckBox()
        Me.numWaterHeigthAll = New System.Windows.Forms.NumericUpDown()
        Me.btnWaterHeightAll = New System.Windows.Forms.Button()
        Me.chbShowGlobalAlphaRed = New System.Windows.Forms.CheckBox()
        Me.rbnGlobalAlphaRedMode = New System.Windows.Forms.RadioButton()
        Me.grpGlobalAlphaRed = New System.Windows.Forms.GroupBox()
        Me.numGlobalAlphaRed = New System.Windows.Forms.NumericUpDown()
        Me.lblGlobalAlphaRed = New System.Windows.Forms.Label()
        Me.mnuUpdateL2Blend = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblBlendTile = New System.Windows.Forms.Label()
        Me.rbnBrush9 = New System.Windows.Forms.RadioButton()
        Me.rbnBrush7 = New System.Windows.Forms.RadioButton()
        Me.lblReplaceFrom = New System.Windows.Forms.Label()
        Me.cboReplaceFrom = New System.Windows.Forms.ComboBox()
        Me.chbWaterReplace = New System.Windows.Forms.CheckBox()
        Me.lblReplaceTo = New System.Windows.Forms.Label()
        Me.cboReplaceTo = New System.Windows.Forms.ComboBox()
        Me.grpReplaceWater = New System.Windows.Forms.GroupBox()
        Me.numHiResTile = New System.Windows.Forms.NumericUpDown()
        Me.chbSetHiresTile = New System.Windows.Forms.CheckBox()
        Me.lblTile = New System.Windows.Forms.Label()
        Me.lblBlendValue = New System.Windows.Forms.Label()
        Me.mnuShowFineGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.chbShowHiResTiles = New System.Windows.Forms.CheckBox()
        Me.lblKmBaseX = New System.Windows.Forms.Label()
        Me.lblKmBaseY = New System.Windows.Forms.Label()
        Me.btnAddSoft = New System.Windows.Forms.Button()
        Me.btnRemoveSoft = New System.Windows.Forms.Button()
        Me.btnGlobalAlphaRemoveEdge = New System.Windows.Forms.Button()
        Me.btnGlobalAlphaAddEdge = New System.Windows.Forms.Button()
        Me.lblTexIdBinActive = New System.Windows.Forms.Label()
        Me.bgwLoadTexIdBin = New System.ComponentModel.BackgroundWorker()
        Me.btnHiResConvert = New System.Windows.Forms.Button()
        Me.chbTreeDark = New System.Windows.Forms.CheckBox()
        Me.lblCampIdName = New System.Windows.Forms.Label()
        Me.FlatNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlatCampID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlatName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlatElv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlatNumLoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnColorInfo = New System.Windows.Forms.Button()
        Me.grpFlatteningData = New System.Windows.Forms.GroupBox()
        Me.dgvFlattening = New System.Windows.Forms.DataGridView()
        Me.picTerrainElevation = New System.Windows.Forms.PictureBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.txtElevation = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblElevation = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblCampId = New System.Windows.Forms.Label()
        Me.lblMouseY = New System.Windows.Forms.Label()
        Me.lblMouseX = New System.Windows.Forms.Label()
        Me.lblLocY = New System.Windows.Forms.Label()
        Me.lblLocX = New System.Windows.Forms.Label()
        Me.rbn3 = New System.Windows.Forms.RadioButton()
        Me.rbn7 = New System.Windows.Forms.RadioButton()
        Me.rbn5 = New System.Windows.Forms.RadioButton()
        Me.grpSelectedArea = New System.Windows.Forms.GroupBox()
        Me.grpView = New System.Windows.Forms.GroupBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnAirbaseList = New System.Windows.Forms.Button()
        Me.lblLocElv = New System.Windows.Forms.Label()
        Me.btnDelSelLoc = New System.Windows.Forms.Button()
        Me.chbElvColors = New System.Windows.Forms.CheckBox()
        Me.grpColors = New System.Windows.Forms.GroupBox()
        Me.rbn50Feet = New System.Windows.Forms.RadioButton()
        Me.rbn10Feet = New System.Windows.Forms.RadioButton()
        Me.rbn20Feet = New System.Windows.Forms.RadioButton()
        Me.rbn9 = New System.Windows.Forms.RadioButton()
        Me.rbn100Feet = New System.Windows.Forms.RadioButton()
        Me.chbHideFlatArea = New System.Windows.Forms.CheckBox()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.grpSoftEdge = New System.Windows.Forms.GroupBox()
        Me.rbnSoft3 = New System.Windows.Forms.RadioButton()
        Me.rbnSoft2 = New System.Windows.Forms.RadioButton()
        Me.rbnNormal = New System.Windows.Forms.RadioButton()
        Me.rbnSoft1 = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuProcess = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClearAllArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.numCampId = New System.Windows.Forms.NumericUpDown()
        Me.lblOrigX = New System.Windows.Forms.Label()
        Me.lblOrigY = New System.Windows.Forms.Label()
        Me.btnDeleteTileCache = New System.Windows.Forms.Button()
        Me.grpBrush.SuspendLayout()
        Me.grpTree.SuspendLayout()
        Me.grpWater.SuspendLayout()
        Me.grpElevation.SuspendLayout()
        Me.grpRawWater.SuspendLayout()
        Me.grpGlobalAlphaRed.SuspendLayout()
        Me.grpReplaceWater.SuspendLayout()
        Me.grpFlatteningData.SuspendLayout()
        Me.grpSelectedArea.SuspendLayout()
        Me.grpView.SuspendLayout()
        Me.grpColors.SuspendLayout()
        Me.grpSoftEdge.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dgvFlattening, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTerrainElevation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCampId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numElevation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTreeDrawValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWaterDrawValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWaterHeigthAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGlobalAlphaRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHiResTile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1424, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'OpenFileToolStripMenuItem
        '
        Me.OpenFileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.ToolStripSeparator1, Me.mnuImport, Me.mnuExport, Me.ToolStripSeparator3, Me.mnuProcess, Me.mnuProcessSelected, Me.ToolStripSeparator4, Me.mnuClearAllArea, Me.ToolStripSeparator7, Me.mnuUpdateL2Blend, Me.ToolStripSeparator2, Me.mnuClose})
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.Text = "&File"
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "&Open..."
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Text = "&Save"
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Text = "Save &As..."
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Text = "&Import Areas..."
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Text = "&Export Areas..."
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.mnuProcess.Name = "mnuProcess"
        Me.mnuProcess.Text = "&Process All Areas"
        Me.mnuProcessSelected.Name = "mnuProcessSelected"
        Me.mnuProcessSelected.Text = "Process Se&lected Area"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.mnuClearAllArea.Name = "mnuClearAllArea"
        Me.mnuClearAllArea.Text = "&Clear All Areas"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.mnuUpdateL2Blend.Name = "mnuUpdateL2Blend"
        Me.mnuUpdateL2Blend.Text = "Update L2 &Blend"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Text = "&Close"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowSat, Me.mnuShowFeatures, Me.mnuShowSmallFeatures, Me.mnuShowLightFeatures, Me.ToolStripSeparator6, Me.mnuShowAllFeatures, Me.ToolStripSeparator5, Me.mnuShowGrid, Me.mnuShowFineGrid})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "&View"
        Me.mnuShowSat.Name = "mnuShowSat"
        Me.mnuShowSat.Text = "Show &Sat background"
        Me.mnuShowFeatures.Name = "mnuShowFeatures"
        Me.mnuShowFeatures.Text = "Show &Features"
        Me.mnuShowSmallFeatures.Name = "mnuShowSmallFeatures"
        Me.mnuShowSmallFeatures.Text = "Show &Small Features"
        Me.mnuShowLightFeatures.Name = "mnuShowLightFeatures"
        Me.mnuShowLightFeatures.Text = "Show &Light Features"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.mnuShowAllFeatures.Name = "mnuShowAllFeatures"
        Me.mnuShowAllFeatures.Text = "Show &All Features"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.mnuShowGrid.Name = "mnuShowGrid"
        Me.mnuShowGrid.Text = "Show &Grid"
        Me.mnuShowFineGrid.Name = "mnuShowFineGrid"
        Me.mnuShowFineGrid.Text = "Show &Fine Grid"
        '
        'picTerrainElevation
        '
        Me.picTerrainElevation.Location = New System.Drawing.Point(4, 28)
        Me.picTerrainElevation.Name = "picTerrainElevation"
        Me.picTerrainElevation.Size = New System.Drawing.Size(850, 850)
        Me.picTerrainElevation.TabIndex = 1
        Me.picTerrainElevation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTerrainElevation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picTerrainElevation.TabStop = False
        '
        'grpFlatteningData
        '
        Me.grpFlatteningData.Controls.Add(Me.dgvFlattening)
        Me.grpFlatteningData.Controls.Add(Me.btnAdd)
        Me.grpFlatteningData.Controls.Add(Me.btnDelete)
        Me.grpFlatteningData.Controls.Add(Me.btnMoveUp)
        Me.grpFlatteningData.Controls.Add(Me.btnMoveDown)
        Me.grpFlatteningData.Controls.Add(Me.btnColorInfo)
        Me.grpFlatteningData.Controls.Add(Me.btnAirbaseList)
        Me.grpFlatteningData.Controls.Add(Me.btnGoSelected)
        Me.grpFlatteningData.Location = New System.Drawing.Point(860, 28)
        Me.grpFlatteningData.Name = "grpFlatteningData"
        Me.grpFlatteningData.Size = New System.Drawing.Size(300, 360)
        Me.grpFlatteningData.TabIndex = 2
        Me.grpFlatteningData.Text = "Flattening Areas"
        '
        'dgvFlattening
        '
        Me.dgvFlattening.Location = New System.Drawing.Point(6, 18)
        Me.dgvFlattening.Name = "dgvFlattening"
        Me.dgvFlattening.Size = New System.Drawing.Size(288, 270)
        Me.dgvFlattening.TabIndex = 3
        Me.dgvFlattening.AllowUserToAddRows = False
        Me.dgvFlattening.AllowUserToDeleteRows = False
        Me.dgvFlattening.ReadOnly = True
        Me.dgvFlattening.RowHeadersVisible = False
        Me.dgvFlattening.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFlattening.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFlattening.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FlatNum, Me.FlatCampID, Me.FlatName, Me.FlatElv, Me.FlatNumLoc, Me.Column4, Me.Column1, Me.Column2, Me.Column3})
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(6, 294)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(70, 24)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(80, 294)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 24)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(154, 294)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(44, 24)
        Me.btnMoveUp.TabIndex = 6
        Me.btnMoveUp.Text = "Up"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(202, 294)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(44, 24)
        Me.btnMoveDown.TabIndex = 7
        Me.btnMoveDown.Text = "Down"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnColorInfo
        '
        Me.btnColorInfo.Location = New System.Drawing.Point(250, 294)
        Me.btnColorInfo.Name = "btnColorInfo"
        Me.btnColorInfo.Size = New System.Drawing.Size(44, 24)
        Me.btnColorInfo.TabIndex = 8
        Me.btnColorInfo.Text = "?"
        Me.btnColorInfo.UseVisualStyleBackColor = True
        '
        'btnAirbaseList
        '
        Me.btnAirbaseList.Location = New System.Drawing.Point(6, 324)
        Me.btnAirbaseList.Name = "btnAirbaseList"
        Me.btnAirbaseList.Size = New System.Drawing.Size(140, 26)
        Me.btnAirbaseList.TabIndex = 9
        Me.btnAirbaseList.Text = "Add all Airbases"
        Me.btnAirbaseList.UseVisualStyleBackColor = True
        '
        'btnGoSelected
        '
        Me.btnGoSelected.Location = New System.Drawing.Point(154, 324)
        Me.btnGoSelected.Name = "btnGoSelected"
        Me.btnGoSelected.Size = New System.Drawing.Size(140, 26)
        Me.btnGoSelected.TabIndex = 10
        Me.btnGoSelected.Text = "Go to Selected"
        Me.btnGoSelected.UseVisualStyleBackColor = True
        '
        'grpSelectedArea
        '
        Me.grpSelectedArea.Controls.Add(Me.lblCampId)
        Me.grpSelectedArea.Controls.Add(Me.numCampId)
        Me.grpSelectedArea.Controls.Add(Me.lblCampIdName)
        Me.grpSelectedArea.Controls.Add(Me.lblName)
        Me.grpSelectedArea.Controls.Add(Me.txtName)
        Me.grpSelectedArea.Controls.Add(Me.lblElevation)
        Me.grpSelectedArea.Controls.Add(Me.txtElevation)
        Me.grpSelectedArea.Controls.Add(Me.chbRaiseTerrainOnly)
        Me.grpSelectedArea.Controls.Add(Me.grpSoftEdge)
        Me.grpSelectedArea.Controls.Add(Me.btnDelSelLoc)
        Me.grpSelectedArea.Controls.Add(Me.btnAddSoft)
        Me.grpSelectedArea.Controls.Add(Me.btnRemoveSoft)
        Me.grpSelectedArea.Location = New System.Drawing.Point(860, 392)
        Me.grpSelectedArea.Name = "grpSelectedArea"
        Me.grpSelectedArea.Size = New System.Drawing.Size(300, 215)
        Me.grpSelectedArea.TabIndex = 11
        Me.grpSelectedArea.Text = "Selected Area"
        '
        'lblCampId
        '
        Me.lblCampId.Location = New System.Drawing.Point(8, 22)
        Me.lblCampId.Name = "lblCampId"
        Me.lblCampId.Size = New System.Drawing.Size(60, 18)
        Me.lblCampId.TabIndex = 12
        Me.lblCampId.Text = "CampId:"
        '
        'numCampId
        '
        Me.numCampId.Location = New System.Drawing.Point(70, 20)
        Me.numCampId.Name = "numCampId"
        Me.numCampId.Size = New System.Drawing.Size(70, 20)
        Me.numCampId.TabIndex = 13
        Me.numCampId.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numCampId.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        '
        'lblCampIdName
        '
        Me.lblCampIdName.Location = New System.Drawing.Point(146, 22)
        Me.lblCampIdName.Name = "lblCampIdName"
        Me.lblCampIdName.Size = New System.Drawing.Size(148, 18)
        Me.lblCampIdName.TabIndex = 14
        Me.lblCampIdName.Text = ""
        Me.lblCampIdName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCampIdName.ForeColor = System.Drawing.Color.Blue
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 50)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(60, 18)
        Me.lblName.TabIndex = 15
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(70, 47)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(224, 20)
        Me.txtName.TabIndex = 16
        '
        'lblElevation
        '
        Me.lblElevation.Location = New System.Drawing.Point(8, 78)
        Me.lblElevation.Name = "lblElevation"
        Me.lblElevation.Size = New System.Drawing.Size(60, 18)
        Me.lblElevation.TabIndex = 17
        Me.lblElevation.Text = "Elevation:"
        '
        'txtElevation
        '
        Me.txtElevation.Location = New System.Drawing.Point(70, 75)
        Me.txtElevation.Name = "txtElevation"
        Me.txtElevation.Size = New System.Drawing.Size(70, 20)
        Me.txtElevation.TabIndex = 18
        '
        'chbRaiseTerrainOnly
        '
        Me.chbRaiseTerrainOnly.Location = New System.Drawing.Point(146, 76)
        Me.chbRaiseTerrainOnly.Name = "chbRaiseTerrainOnly"
        Me.chbRaiseTerrainOnly.Size = New System.Drawing.Size(148, 20)
        Me.chbRaiseTerrainOnly.TabIndex = 19
        Me.chbRaiseTerrainOnly.Text = "Raise terrain only"
        Me.chbRaiseTerrainOnly.UseVisualStyleBackColor = True
        '
        'grpSoftEdge
        '
        Me.grpSoftEdge.Controls.Add(Me.rbnNormal)
        Me.grpSoftEdge.Controls.Add(Me.rbnSoft1)
        Me.grpSoftEdge.Controls.Add(Me.rbnSoft2)
        Me.grpSoftEdge.Controls.Add(Me.rbnSoft3)
        Me.grpSoftEdge.Location = New System.Drawing.Point(8, 102)
        Me.grpSoftEdge.Name = "grpSoftEdge"
        Me.grpSoftEdge.Size = New System.Drawing.Size(286, 44)
        Me.grpSoftEdge.TabIndex = 20
        Me.grpSoftEdge.Text = "Locations"
        '
        'rbnNormal
        '
        Me.rbnNormal.Location = New System.Drawing.Point(8, 18)
        Me.rbnNormal.Name = "rbnNormal"
        Me.rbnNormal.Size = New System.Drawing.Size(66, 20)
        Me.rbnNormal.TabIndex = 21
        Me.rbnNormal.Text = "Normal"
        Me.rbnNormal.UseVisualStyleBackColor = True
        Me.rbnNormal.Checked = True
        '
        'rbnSoft1
        '
        Me.rbnSoft1.Location = New System.Drawing.Point(76, 18)
        Me.rbnSoft1.Name = "rbnSoft1"
        Me.rbnSoft1.Size = New System.Drawing.Size(66, 20)
        Me.rbnSoft1.TabIndex = 22
        Me.rbnSoft1.Text = "Soft 1"
        Me.rbnSoft1.UseVisualStyleBackColor = True
        '
        'rbnSoft2
        '
        Me.rbnSoft2.Location = New System.Drawing.Point(144, 18)
        Me.rbnSoft2.Name = "rbnSoft2"
        Me.rbnSoft2.Size = New System.Drawing.Size(66, 20)
        Me.rbnSoft2.TabIndex = 23
        Me.rbnSoft2.Text = "Soft 2"
        Me.rbnSoft2.UseVisualStyleBackColor = True
        '
        'rbnSoft3
        '
        Me.rbnSoft3.Location = New System.Drawing.Point(212, 18)
        Me.rbnSoft3.Name = "rbnSoft3"
        Me.rbnSoft3.Size = New System.Drawing.Size(66, 20)
        Me.rbnSoft3.TabIndex = 24
        Me.rbnSoft3.Text = "Soft 3"
        Me.rbnSoft3.UseVisualStyleBackColor = True
        '
        'btnDelSelLoc
        '
        Me.btnDelSelLoc.Location = New System.Drawing.Point(8, 152)
        Me.btnDelSelLoc.Name = "btnDelSelLoc"
        Me.btnDelSelLoc.Size = New System.Drawing.Size(138, 26)
        Me.btnDelSelLoc.TabIndex = 25
        Me.btnDelSelLoc.Text = "Clear Locations"
        Me.btnDelSelLoc.UseVisualStyleBackColor = True
        '
        'btnAddSoft
        '
        Me.btnAddSoft.Location = New System.Drawing.Point(8, 182)
        Me.btnAddSoft.Name = "btnAddSoft"
        Me.btnAddSoft.Size = New System.Drawing.Size(138, 26)
        Me.btnAddSoft.TabIndex = 26
        Me.btnAddSoft.Text = "Add Soft Edges"
        Me.btnAddSoft.UseVisualStyleBackColor = True
        '
        'btnRemoveSoft
        '
        Me.btnRemoveSoft.Location = New System.Drawing.Point(152, 182)
        Me.btnRemoveSoft.Name = "btnRemoveSoft"
        Me.btnRemoveSoft.Size = New System.Drawing.Size(142, 26)
        Me.btnRemoveSoft.TabIndex = 27
        Me.btnRemoveSoft.Text = "Remove Soft Edges"
        Me.btnRemoveSoft.UseVisualStyleBackColor = True
        '
        'rbnTerrainMode
        '
        Me.rbnTerrainMode.Location = New System.Drawing.Point(866, 612)
        Me.rbnTerrainMode.Name = "rbnTerrainMode"
        Me.rbnTerrainMode.Size = New System.Drawing.Size(98, 20)
        Me.rbnTerrainMode.TabIndex = 28
        Me.rbnTerrainMode.Text = "Terrain"
        Me.rbnTerrainMode.UseVisualStyleBackColor = True
        Me.rbnTerrainMode.Checked = True
        '
        'rbnTreeMode
        '
        Me.rbnTreeMode.Location = New System.Drawing.Point(966, 612)
        Me.rbnTreeMode.Name = "rbnTreeMode"
        Me.rbnTreeMode.Size = New System.Drawing.Size(98, 20)
        Me.rbnTreeMode.TabIndex = 29
        Me.rbnTreeMode.Text = "Trees"
        Me.rbnTreeMode.UseVisualStyleBackColor = True
        '
        'rbnWaterMode
        '
        Me.rbnWaterMode.Location = New System.Drawing.Point(1066, 612)
        Me.rbnWaterMode.Name = "rbnWaterMode"
        Me.rbnWaterMode.Size = New System.Drawing.Size(98, 20)
        Me.rbnWaterMode.TabIndex = 30
        Me.rbnWaterMode.Text = "Water Height"
        Me.rbnWaterMode.UseVisualStyleBackColor = True
        '
        'rbnWaterRawMode
        '
        Me.rbnWaterRawMode.Location = New System.Drawing.Point(866, 634)
        Me.rbnWaterRawMode.Name = "rbnWaterRawMode"
        Me.rbnWaterRawMode.Size = New System.Drawing.Size(98, 20)
        Me.rbnWaterRawMode.TabIndex = 31
        Me.rbnWaterRawMode.Text = "Water Map"
        Me.rbnWaterRawMode.UseVisualStyleBackColor = True
        '
        'rbnCoastlineMode
        '
        Me.rbnCoastlineMode.Location = New System.Drawing.Point(966, 634)
        Me.rbnCoastlineMode.Name = "rbnCoastlineMode"
        Me.rbnCoastlineMode.Size = New System.Drawing.Size(98, 20)
        Me.rbnCoastlineMode.TabIndex = 32
        Me.rbnCoastlineMode.Text = "Coastline"
        Me.rbnCoastlineMode.UseVisualStyleBackColor = True
        '
        'rbnGlobalAlphaRedMode
        '
        Me.rbnGlobalAlphaRedMode.Location = New System.Drawing.Point(1066, 634)
        Me.rbnGlobalAlphaRedMode.Name = "rbnGlobalAlphaRedMode"
        Me.rbnGlobalAlphaRedMode.Size = New System.Drawing.Size(98, 20)
        Me.rbnGlobalAlphaRedMode.TabIndex = 33
        Me.rbnGlobalAlphaRedMode.Text = "Global Alpha"
        Me.rbnGlobalAlphaRedMode.UseVisualStyleBackColor = True
        '
        'grpElevation
        '
        Me.grpElevation.Controls.Add(Me.Label1)
        Me.grpElevation.Controls.Add(Me.numElevation)
        Me.grpElevation.Controls.Add(Me.chbDirectElevation)
        Me.grpElevation.Controls.Add(Me.chbOriginal)
        Me.grpElevation.Controls.Add(Me.lblLocX)
        Me.grpElevation.Controls.Add(Me.lblLocY)
        Me.grpElevation.Controls.Add(Me.lblLocElv)
        Me.grpElevation.Location = New System.Drawing.Point(860, 660)
        Me.grpElevation.Name = "grpElevation"
        Me.grpElevation.Size = New System.Drawing.Size(300, 200)
        Me.grpElevation.TabIndex = 34
        Me.grpElevation.Text = "Elevation"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Set Elevation:"
        '
        'numElevation
        '
        Me.numElevation.Location = New System.Drawing.Point(100, 22)
        Me.numElevation.Name = "numElevation"
        Me.numElevation.Size = New System.Drawing.Size(80, 20)
        Me.numElevation.TabIndex = 36
        Me.numElevation.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.numElevation.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        '
        'chbDirectElevation
        '
        Me.chbDirectElevation.Location = New System.Drawing.Point(8, 50)
        Me.chbDirectElevation.Name = "chbDirectElevation"
        Me.chbDirectElevation.Size = New System.Drawing.Size(280, 20)
        Me.chbDirectElevation.TabIndex = 37
        Me.chbDirectElevation.Text = "Direct Elevation"
        Me.chbDirectElevation.UseVisualStyleBackColor = True
        '
        'chbOriginal
        '
        Me.chbOriginal.Location = New System.Drawing.Point(8, 74)
        Me.chbOriginal.Name = "chbOriginal"
        Me.chbOriginal.Size = New System.Drawing.Size(280, 20)
        Me.chbOriginal.TabIndex = 38
        Me.chbOriginal.Text = "Also Heightmap_Orig"
        Me.chbOriginal.UseVisualStyleBackColor = True
        '
        'lblLocX
        '
        Me.lblLocX.Location = New System.Drawing.Point(8, 104)
        Me.lblLocX.Name = "lblLocX"
        Me.lblLocX.Size = New System.Drawing.Size(90, 18)
        Me.lblLocX.TabIndex = 39
        Me.lblLocX.Text = "X:"
        '
        'lblLocY
        '
        Me.lblLocY.Location = New System.Drawing.Point(100, 104)
        Me.lblLocY.Name = "lblLocY"
        Me.lblLocY.Size = New System.Drawing.Size(90, 18)
        Me.lblLocY.TabIndex = 40
        Me.lblLocY.Text = "Y:"
        '
        'lblLocElv
        '
        Me.lblLocElv.Location = New System.Drawing.Point(190, 104)
        Me.lblLocElv.Name = "lblLocElv"
        Me.lblLocElv.Size = New System.Drawing.Size(100, 18)
        Me.lblLocElv.TabIndex = 41
        Me.lblLocElv.Text = ""
        '
        'grpTree
        '
        Me.grpTree.Controls.Add(Me.lblTreeDrawValue)
        Me.grpTree.Controls.Add(Me.numTreeDrawValue)
        Me.grpTree.Controls.Add(Me.chbTreeDontSaveBelow)
        Me.grpTree.Controls.Add(Me.chbTreeDark)
        Me.grpTree.Controls.Add(Me.lblTreeVal)
        Me.grpTree.Controls.Add(Me.lblTreeLocX)
        Me.grpTree.Controls.Add(Me.lblTreeLocY)
        Me.grpTree.Location = New System.Drawing.Point(860, 660)
        Me.grpTree.Name = "grpTree"
        Me.grpTree.Size = New System.Drawing.Size(300, 200)
        Me.grpTree.TabIndex = 42
        Me.grpTree.Text = "Trees"
        Me.grpTree.Visible = False
        '
        'lblTreeDrawValue
        '
        Me.lblTreeDrawValue.Location = New System.Drawing.Point(8, 24)
        Me.lblTreeDrawValue.Name = "lblTreeDrawValue"
        Me.lblTreeDrawValue.Size = New System.Drawing.Size(90, 18)
        Me.lblTreeDrawValue.TabIndex = 43
        Me.lblTreeDrawValue.Text = "Tree value:"
        '
        'numTreeDrawValue
        '
        Me.numTreeDrawValue.Location = New System.Drawing.Point(100, 22)
        Me.numTreeDrawValue.Name = "numTreeDrawValue"
        Me.numTreeDrawValue.Size = New System.Drawing.Size(70, 20)
        Me.numTreeDrawValue.TabIndex = 44
        Me.numTreeDrawValue.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTreeDrawValue.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'chbTreeDontSaveBelow
        '
        Me.chbTreeDontSaveBelow.Location = New System.Drawing.Point(8, 50)
        Me.chbTreeDontSaveBelow.Name = "chbTreeDontSaveBelow"
        Me.chbTreeDontSaveBelow.Size = New System.Drawing.Size(280, 20)
        Me.chbTreeDontSaveBelow.TabIndex = 45
        Me.chbTreeDontSaveBelow.Text = "Don't save values of 100 or below"
        Me.chbTreeDontSaveBelow.UseVisualStyleBackColor = True
        '
        'chbTreeDark
        '
        Me.chbTreeDark.Location = New System.Drawing.Point(8, 74)
        Me.chbTreeDark.Name = "chbTreeDark"
        Me.chbTreeDark.Size = New System.Drawing.Size(280, 20)
        Me.chbTreeDark.TabIndex = 46
        Me.chbTreeDark.Text = "Dark trees"
        Me.chbTreeDark.UseVisualStyleBackColor = True
        '
        'lblTreeVal
        '
        Me.lblTreeVal.Location = New System.Drawing.Point(8, 104)
        Me.lblTreeVal.Name = "lblTreeVal"
        Me.lblTreeVal.Size = New System.Drawing.Size(90, 18)
        Me.lblTreeVal.TabIndex = 47
        Me.lblTreeVal.Text = "Val:"
        '
        'lblTreeLocX
        '
        Me.lblTreeLocX.Location = New System.Drawing.Point(100, 104)
        Me.lblTreeLocX.Name = "lblTreeLocX"
        Me.lblTreeLocX.Size = New System.Drawing.Size(90, 18)
        Me.lblTreeLocX.TabIndex = 48
        Me.lblTreeLocX.Text = "X:"
        '
        'lblTreeLocY
        '
        Me.lblTreeLocY.Location = New System.Drawing.Point(190, 104)
        Me.lblTreeLocY.Name = "lblTreeLocY"
        Me.lblTreeLocY.Size = New System.Drawing.Size(100, 18)
        Me.lblTreeLocY.TabIndex = 49
        Me.lblTreeLocY.Text = "Y:"
        '
        'grpWater
        '
        Me.grpWater.Controls.Add(Me.lblWaterDrawValue)
        Me.grpWater.Controls.Add(Me.numWaterDrawValue)
        Me.grpWater.Controls.Add(Me.numWaterHeigthAll)
        Me.grpWater.Controls.Add(Me.btnWaterHeightAll)
        Me.grpWater.Controls.Add(Me.lblWaterElv)
        Me.grpWater.Controls.Add(Me.lblWaterLocX)
        Me.grpWater.Controls.Add(Me.lblWaterLocY)
        Me.grpWater.Location = New System.Drawing.Point(860, 660)
        Me.grpWater.Name = "grpWater"
        Me.grpWater.Size = New System.Drawing.Size(300, 200)
        Me.grpWater.TabIndex = 50
        Me.grpWater.Text = "Water Height"
        Me.grpWater.Visible = False
        '
        'lblWaterDrawValue
        '
        Me.lblWaterDrawValue.Location = New System.Drawing.Point(8, 24)
        Me.lblWaterDrawValue.Name = "lblWaterDrawValue"
        Me.lblWaterDrawValue.Size = New System.Drawing.Size(90, 18)
        Me.lblWaterDrawValue.TabIndex = 51
        Me.lblWaterDrawValue.Text = "Water height:"
        '
        'numWaterDrawValue
        '
        Me.numWaterDrawValue.Location = New System.Drawing.Point(100, 22)
        Me.numWaterDrawValue.Name = "numWaterDrawValue"
        Me.numWaterDrawValue.Size = New System.Drawing.Size(70, 20)
        Me.numWaterDrawValue.TabIndex = 52
        Me.numWaterDrawValue.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.numWaterDrawValue.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        '
        'numWaterHeigthAll
        '
        Me.numWaterHeigthAll.Location = New System.Drawing.Point(8, 52)
        Me.numWaterHeigthAll.Name = "numWaterHeigthAll"
        Me.numWaterHeigthAll.Size = New System.Drawing.Size(70, 20)
        Me.numWaterHeigthAll.TabIndex = 53
        Me.numWaterHeigthAll.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.numWaterHeigthAll.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'btnWaterHeightAll
        '
        Me.btnWaterHeightAll.Location = New System.Drawing.Point(84, 50)
        Me.btnWaterHeightAll.Name = "btnWaterHeightAll"
        Me.btnWaterHeightAll.Size = New System.Drawing.Size(150, 24)
        Me.btnWaterHeightAll.TabIndex = 54
        Me.btnWaterHeightAll.Text = "Move all water"
        Me.btnWaterHeightAll.UseVisualStyleBackColor = True
        '
        'lblWaterElv
        '
        Me.lblWaterElv.Location = New System.Drawing.Point(8, 104)
        Me.lblWaterElv.Name = "lblWaterElv"
        Me.lblWaterElv.Size = New System.Drawing.Size(90, 18)
        Me.lblWaterElv.TabIndex = 55
        Me.lblWaterElv.Text = "Water:"
        '
        'lblWaterLocX
        '
        Me.lblWaterLocX.Location = New System.Drawing.Point(100, 104)
        Me.lblWaterLocX.Name = "lblWaterLocX"
        Me.lblWaterLocX.Size = New System.Drawing.Size(90, 18)
        Me.lblWaterLocX.TabIndex = 56
        Me.lblWaterLocX.Text = "X:"
        '
        'lblWaterLocY
        '
        Me.lblWaterLocY.Location = New System.Drawing.Point(190, 104)
        Me.lblWaterLocY.Name = "lblWaterLocY"
        Me.lblWaterLocY.Size = New System.Drawing.Size(100, 18)
        Me.lblWaterLocY.TabIndex = 57
        Me.lblWaterLocY.Text = "Y:"
        '
        'grpRawWater
        '
        Me.grpRawWater.Controls.Add(Me.rbnRiver)
        Me.grpRawWater.Controls.Add(Me.rbnSea)
        Me.grpRawWater.Controls.Add(Me.rbnNoWater)
        Me.grpRawWater.Controls.Add(Me.rbnCoast)
        Me.grpRawWater.Controls.Add(Me.grpReplaceWater)
        Me.grpRawWater.Controls.Add(Me.lblWaterMapVal)
        Me.grpRawWater.Controls.Add(Me.lblWaterMapLocX)
        Me.grpRawWater.Controls.Add(Me.lblWaterMapLocY)
        Me.grpRawWater.Location = New System.Drawing.Point(860, 660)
        Me.grpRawWater.Name = "grpRawWater"
        Me.grpRawWater.Size = New System.Drawing.Size(300, 200)
        Me.grpRawWater.TabIndex = 58
        Me.grpRawWater.Text = "Water Map"
        Me.grpRawWater.Visible = False
        '
        'rbnRiver
        '
        Me.rbnRiver.Location = New System.Drawing.Point(8, 20)
        Me.rbnRiver.Name = "rbnRiver"
        Me.rbnRiver.Size = New System.Drawing.Size(66, 20)
        Me.rbnRiver.TabIndex = 59
        Me.rbnRiver.Text = "Inland"
        Me.rbnRiver.UseVisualStyleBackColor = True
        '
        'rbnSea
        '
        Me.rbnSea.Location = New System.Drawing.Point(76, 20)
        Me.rbnSea.Name = "rbnSea"
        Me.rbnSea.Size = New System.Drawing.Size(56, 20)
        Me.rbnSea.TabIndex = 60
        Me.rbnSea.Text = "Sea"
        Me.rbnSea.UseVisualStyleBackColor = True
        '
        'rbnNoWater
        '
        Me.rbnNoWater.Location = New System.Drawing.Point(134, 20)
        Me.rbnNoWater.Name = "rbnNoWater"
        Me.rbnNoWater.Size = New System.Drawing.Size(80, 20)
        Me.rbnNoWater.TabIndex = 61
        Me.rbnNoWater.Text = "No Water"
        Me.rbnNoWater.UseVisualStyleBackColor = True
        '
        'rbnCoast
        '
        Me.rbnCoast.Location = New System.Drawing.Point(216, 20)
        Me.rbnCoast.Name = "rbnCoast"
        Me.rbnCoast.Size = New System.Drawing.Size(70, 20)
        Me.rbnCoast.TabIndex = 62
        Me.rbnCoast.Text = "Coast"
        Me.rbnCoast.UseVisualStyleBackColor = True
        '
        'grpReplaceWater
        '
        Me.grpReplaceWater.Controls.Add(Me.chbWaterReplace)
        Me.grpReplaceWater.Controls.Add(Me.lblReplaceFrom)
        Me.grpReplaceWater.Controls.Add(Me.cboReplaceFrom)
        Me.grpReplaceWater.Controls.Add(Me.lblReplaceTo)
        Me.grpReplaceWater.Controls.Add(Me.cboReplaceTo)
        Me.grpReplaceWater.Location = New System.Drawing.Point(6, 44)
        Me.grpReplaceWater.Name = "grpReplaceWater"
        Me.grpReplaceWater.Size = New System.Drawing.Size(288, 76)
        Me.grpReplaceWater.TabIndex = 63
        Me.grpReplaceWater.Text = "Replace"
        '
        'chbWaterReplace
        '
        Me.chbWaterReplace.Location = New System.Drawing.Point(8, 18)
        Me.chbWaterReplace.Name = "chbWaterReplace"
        Me.chbWaterReplace.Size = New System.Drawing.Size(200, 20)
        Me.chbWaterReplace.TabIndex = 64
        Me.chbWaterReplace.Text = "Replace water type"
        Me.chbWaterReplace.UseVisualStyleBackColor = True
        '
        'lblReplaceFrom
        '
        Me.lblReplaceFrom.Location = New System.Drawing.Point(8, 46)
        Me.lblReplaceFrom.Name = "lblReplaceFrom"
        Me.lblReplaceFrom.Size = New System.Drawing.Size(40, 18)
        Me.lblReplaceFrom.TabIndex = 65
        Me.lblReplaceFrom.Text = "From"
        '
        'cboReplaceFrom
        '
        Me.cboReplaceFrom.Location = New System.Drawing.Point(48, 43)
        Me.cboReplaceFrom.Name = "cboReplaceFrom"
        Me.cboReplaceFrom.Size = New System.Drawing.Size(92, 21)
        Me.cboReplaceFrom.TabIndex = 66
        Me.cboReplaceFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReplaceFrom.Items.AddRange(New Object() {"No Water", "Inland", "Sea", "Coast"})
        '
        'lblReplaceTo
        '
        Me.lblReplaceTo.Location = New System.Drawing.Point(148, 46)
        Me.lblReplaceTo.Name = "lblReplaceTo"
        Me.lblReplaceTo.Size = New System.Drawing.Size(26, 18)
        Me.lblReplaceTo.TabIndex = 67
        Me.lblReplaceTo.Text = "To"
        '
        'cboReplaceTo
        '
        Me.cboReplaceTo.Location = New System.Drawing.Point(176, 43)
        Me.cboReplaceTo.Name = "cboReplaceTo"
        Me.cboReplaceTo.Size = New System.Drawing.Size(100, 21)
        Me.cboReplaceTo.TabIndex = 68
        Me.cboReplaceTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReplaceTo.Items.AddRange(New Object() {"No Water", "Inland", "Sea", "Coast"})
        '
        'lblWaterMapVal
        '
        Me.lblWaterMapVal.Location = New System.Drawing.Point(8, 130)
        Me.lblWaterMapVal.Name = "lblWaterMapVal"
        Me.lblWaterMapVal.Size = New System.Drawing.Size(120, 18)
        Me.lblWaterMapVal.TabIndex = 69
        Me.lblWaterMapVal.Text = "Val:"
        '
        'lblWaterMapLocX
        '
        Me.lblWaterMapLocX.Location = New System.Drawing.Point(130, 130)
        Me.lblWaterMapLocX.Name = "lblWaterMapLocX"
        Me.lblWaterMapLocX.Size = New System.Drawing.Size(80, 18)
        Me.lblWaterMapLocX.TabIndex = 70
        Me.lblWaterMapLocX.Text = "X:"
        '
        'lblWaterMapLocY
        '
        Me.lblWaterMapLocY.Location = New System.Drawing.Point(210, 130)
        Me.lblWaterMapLocY.Name = "lblWaterMapLocY"
        Me.lblWaterMapLocY.Size = New System.Drawing.Size(80, 18)
        Me.lblWaterMapLocY.TabIndex = 71
        Me.lblWaterMapLocY.Text = "Y:"
        '
        'grpGlobalAlphaRed
        '
        Me.grpGlobalAlphaRed.Controls.Add(Me.lblGlobalAlphaRed)
        Me.grpGlobalAlphaRed.Controls.Add(Me.numGlobalAlphaRed)
        Me.grpGlobalAlphaRed.Controls.Add(Me.lblBlendValue)
        Me.grpGlobalAlphaRed.Controls.Add(Me.btnGlobalAlphaAddEdge)
        Me.grpGlobalAlphaRed.Controls.Add(Me.btnGlobalAlphaRemoveEdge)
        Me.grpGlobalAlphaRed.Controls.Add(Me.chbSetHiresTile)
        Me.grpGlobalAlphaRed.Controls.Add(Me.numHiResTile)
        Me.grpGlobalAlphaRed.Controls.Add(Me.lblTexIdBinActive)
        Me.grpGlobalAlphaRed.Controls.Add(Me.lblTile)
        Me.grpGlobalAlphaRed.Controls.Add(Me.lblBlendTile)
        Me.grpGlobalAlphaRed.Controls.Add(Me.btnHiResConvert)
        Me.grpGlobalAlphaRed.Location = New System.Drawing.Point(860, 660)
        Me.grpGlobalAlphaRed.Name = "grpGlobalAlphaRed"
        Me.grpGlobalAlphaRed.Size = New System.Drawing.Size(300, 200)
        Me.grpGlobalAlphaRed.TabIndex = 72
        Me.grpGlobalAlphaRed.Text = "Global Alpha Red"
        Me.grpGlobalAlphaRed.Visible = False
        '
        'lblGlobalAlphaRed
        '
        Me.lblGlobalAlphaRed.Location = New System.Drawing.Point(8, 24)
        Me.lblGlobalAlphaRed.Name = "lblGlobalAlphaRed"
        Me.lblGlobalAlphaRed.Size = New System.Drawing.Size(50, 18)
        Me.lblGlobalAlphaRed.TabIndex = 73
        Me.lblGlobalAlphaRed.Text = "Value:"
        '
        'numGlobalAlphaRed
        '
        Me.numGlobalAlphaRed.Location = New System.Drawing.Point(60, 22)
        Me.numGlobalAlphaRed.Name = "numGlobalAlphaRed"
        Me.numGlobalAlphaRed.Size = New System.Drawing.Size(60, 20)
        Me.numGlobalAlphaRed.TabIndex = 74
        Me.numGlobalAlphaRed.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numGlobalAlphaRed.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'lblBlendValue
        '
        Me.lblBlendValue.Location = New System.Drawing.Point(130, 24)
        Me.lblBlendValue.Name = "lblBlendValue"
        Me.lblBlendValue.Size = New System.Drawing.Size(160, 18)
        Me.lblBlendValue.TabIndex = 75
        Me.lblBlendValue.Text = "Value:"
        '
        'btnGlobalAlphaAddEdge
        '
        Me.btnGlobalAlphaAddEdge.Location = New System.Drawing.Point(8, 50)
        Me.btnGlobalAlphaAddEdge.Name = "btnGlobalAlphaAddEdge"
        Me.btnGlobalAlphaAddEdge.Size = New System.Drawing.Size(136, 24)
        Me.btnGlobalAlphaAddEdge.TabIndex = 76
        Me.btnGlobalAlphaAddEdge.Text = "Add Edge"
        Me.btnGlobalAlphaAddEdge.UseVisualStyleBackColor = True
        '
        'btnGlobalAlphaRemoveEdge
        '
        Me.btnGlobalAlphaRemoveEdge.Location = New System.Drawing.Point(150, 50)
        Me.btnGlobalAlphaRemoveEdge.Name = "btnGlobalAlphaRemoveEdge"
        Me.btnGlobalAlphaRemoveEdge.Size = New System.Drawing.Size(140, 24)
        Me.btnGlobalAlphaRemoveEdge.TabIndex = 77
        Me.btnGlobalAlphaRemoveEdge.Text = "Remove Edge"
        Me.btnGlobalAlphaRemoveEdge.UseVisualStyleBackColor = True
        '
        'chbSetHiresTile
        '
        Me.chbSetHiresTile.Location = New System.Drawing.Point(8, 82)
        Me.chbSetHiresTile.Name = "chbSetHiresTile"
        Me.chbSetHiresTile.Size = New System.Drawing.Size(90, 20)
        Me.chbSetHiresTile.TabIndex = 78
        Me.chbSetHiresTile.Text = "Set Tile"
        Me.chbSetHiresTile.UseVisualStyleBackColor = True
        '
        'numHiResTile
        '
        Me.numHiResTile.Location = New System.Drawing.Point(100, 80)
        Me.numHiResTile.Name = "numHiResTile"
        Me.numHiResTile.Size = New System.Drawing.Size(80, 20)
        Me.numHiResTile.TabIndex = 79
        Me.numHiResTile.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHiResTile.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        '
        'lblTexIdBinActive
        '
        Me.lblTexIdBinActive.Location = New System.Drawing.Point(190, 82)
        Me.lblTexIdBinActive.Name = "lblTexIdBinActive"
        Me.lblTexIdBinActive.Size = New System.Drawing.Size(90, 18)
        Me.lblTexIdBinActive.TabIndex = 80
        Me.lblTexIdBinActive.Text = ""
        '
        'lblTile
        '
        Me.lblTile.Location = New System.Drawing.Point(8, 110)
        Me.lblTile.Name = "lblTile"
        Me.lblTile.Size = New System.Drawing.Size(130, 18)
        Me.lblTile.TabIndex = 81
        Me.lblTile.Text = "Tile:"
        '
        'lblBlendTile
        '
        Me.lblBlendTile.Location = New System.Drawing.Point(140, 110)
        Me.lblBlendTile.Name = "lblBlendTile"
        Me.lblBlendTile.Size = New System.Drawing.Size(150, 18)
        Me.lblBlendTile.TabIndex = 82
        Me.lblBlendTile.Text = ""
        '
        'btnHiResConvert
        '
        Me.btnHiResConvert.Location = New System.Drawing.Point(8, 134)
        Me.btnHiResConvert.Name = "btnHiResConvert"
        Me.btnHiResConvert.Size = New System.Drawing.Size(136, 24)
        Me.btnHiResConvert.TabIndex = 83
        Me.btnHiResConvert.Text = "HiRes Convert"
        Me.btnHiResConvert.UseVisualStyleBackColor = True
        '
        'grpView
        '
        Me.grpView.Controls.Add(Me.lblX)
        Me.grpView.Controls.Add(Me.numX)
        Me.grpView.Controls.Add(Me.lblY)
        Me.grpView.Controls.Add(Me.numY)
        Me.grpView.Controls.Add(Me.btnBack)
        Me.grpView.Controls.Add(Me.lblKmBaseX)
        Me.grpView.Controls.Add(Me.lblKmBaseY)
        Me.grpView.Controls.Add(Me.lblOrigX)
        Me.grpView.Controls.Add(Me.lblOrigY)
        Me.grpView.Controls.Add(Me.rbn3)
        Me.grpView.Controls.Add(Me.rbn5)
        Me.grpView.Controls.Add(Me.rbn7)
        Me.grpView.Controls.Add(Me.rbn9)
        Me.grpView.Controls.Add(Me.rbn11)
        Me.grpView.Controls.Add(Me.rbn13)
        Me.grpView.Controls.Add(Me.lblMouseX)
        Me.grpView.Controls.Add(Me.lblMouseY)
        Me.grpView.Location = New System.Drawing.Point(1166, 28)
        Me.grpView.Name = "grpView"
        Me.grpView.Size = New System.Drawing.Size(250, 250)
        Me.grpView.TabIndex = 84
        Me.grpView.Text = "View"
        '
        'lblX
        '
        Me.lblX.Location = New System.Drawing.Point(8, 24)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(20, 18)
        Me.lblX.TabIndex = 85
        Me.lblX.Text = "X:"
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(30, 22)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(70, 20)
        Me.numX.TabIndex = 86
        Me.numX.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numX.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        '
        'lblY
        '
        Me.lblY.Location = New System.Drawing.Point(110, 24)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(20, 18)
        Me.lblY.TabIndex = 87
        Me.lblY.Text = "Y:"
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(132, 22)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(70, 20)
        Me.numY.TabIndex = 88
        Me.numY.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numY.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(8, 50)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(100, 24)
        Me.btnBack.TabIndex = 89
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'lblKmBaseX
        '
        Me.lblKmBaseX.Location = New System.Drawing.Point(116, 52)
        Me.lblKmBaseX.Name = "lblKmBaseX"
        Me.lblKmBaseX.Size = New System.Drawing.Size(128, 18)
        Me.lblKmBaseX.TabIndex = 90
        Me.lblKmBaseX.Text = "KM X:"
        '
        'lblKmBaseY
        '
        Me.lblKmBaseY.Location = New System.Drawing.Point(116, 70)
        Me.lblKmBaseY.Name = "lblKmBaseY"
        Me.lblKmBaseY.Size = New System.Drawing.Size(128, 18)
        Me.lblKmBaseY.TabIndex = 91
        Me.lblKmBaseY.Text = "KM Y:"
        '
        'lblOrigX
        '
        Me.lblOrigX.Location = New System.Drawing.Point(8, 92)
        Me.lblOrigX.Name = "lblOrigX"
        Me.lblOrigX.Size = New System.Drawing.Size(104, 18)
        Me.lblOrigX.TabIndex = 92
        Me.lblOrigX.Text = "Orig X:"
        '
        'lblOrigY
        '
        Me.lblOrigY.Location = New System.Drawing.Point(116, 92)
        Me.lblOrigY.Name = "lblOrigY"
        Me.lblOrigY.Size = New System.Drawing.Size(128, 18)
        Me.lblOrigY.TabIndex = 93
        Me.lblOrigY.Text = "Orig Y:"
        '
        'rbn3
        '
        Me.rbn3.Location = New System.Drawing.Point(8, 116)
        Me.rbn3.Name = "rbn3"
        Me.rbn3.Size = New System.Drawing.Size(58, 20)
        Me.rbn3.TabIndex = 94
        Me.rbn3.Text = "3 km"
        Me.rbn3.UseVisualStyleBackColor = True
        '
        'rbn5
        '
        Me.rbn5.Location = New System.Drawing.Point(68, 116)
        Me.rbn5.Name = "rbn5"
        Me.rbn5.Size = New System.Drawing.Size(58, 20)
        Me.rbn5.TabIndex = 95
        Me.rbn5.Text = "5 km"
        Me.rbn5.UseVisualStyleBackColor = True
        '
        'rbn7
        '
        Me.rbn7.Location = New System.Drawing.Point(128, 116)
        Me.rbn7.Name = "rbn7"
        Me.rbn7.Size = New System.Drawing.Size(58, 20)
        Me.rbn7.TabIndex = 96
        Me.rbn7.Text = "7 km"
        Me.rbn7.UseVisualStyleBackColor = True
        '
        'rbn9
        '
        Me.rbn9.Location = New System.Drawing.Point(188, 116)
        Me.rbn9.Name = "rbn9"
        Me.rbn9.Size = New System.Drawing.Size(58, 20)
        Me.rbn9.TabIndex = 97
        Me.rbn9.Text = "9 km"
        Me.rbn9.UseVisualStyleBackColor = True
        '
        'rbn11
        '
        Me.rbn11.Location = New System.Drawing.Point(8, 138)
        Me.rbn11.Name = "rbn11"
        Me.rbn11.Size = New System.Drawing.Size(58, 20)
        Me.rbn11.TabIndex = 98
        Me.rbn11.Text = "11 km"
        Me.rbn11.UseVisualStyleBackColor = True
        '
        'rbn13
        '
        Me.rbn13.Location = New System.Drawing.Point(68, 138)
        Me.rbn13.Name = "rbn13"
        Me.rbn13.Size = New System.Drawing.Size(58, 20)
        Me.rbn13.TabIndex = 99
        Me.rbn13.Text = "13 km"
        Me.rbn13.UseVisualStyleBackColor = True
        '
        'lblMouseX
        '
        Me.lblMouseX.Location = New System.Drawing.Point(8, 170)
        Me.lblMouseX.Name = "lblMouseX"
        Me.lblMouseX.Size = New System.Drawing.Size(236, 18)
        Me.lblMouseX.TabIndex = 100
        Me.lblMouseX.Text = "X:"
        '
        'lblMouseY
        '
        Me.lblMouseY.Location = New System.Drawing.Point(8, 190)
        Me.lblMouseY.Name = "lblMouseY"
        Me.lblMouseY.Size = New System.Drawing.Size(236, 18)
        Me.lblMouseY.TabIndex = 101
        Me.lblMouseY.Text = "Y:"
        '
        'grpBrush
        '
        Me.grpBrush.Controls.Add(Me.rbnBrush1)
        Me.grpBrush.Controls.Add(Me.rbnBrush2)
        Me.grpBrush.Controls.Add(Me.rbnBrush3)
        Me.grpBrush.Controls.Add(Me.rbnBrush4)
        Me.grpBrush.Controls.Add(Me.rbnBrush5)
        Me.grpBrush.Controls.Add(Me.rbnBrush7)
        Me.grpBrush.Controls.Add(Me.rbnBrush9)
        Me.grpBrush.Location = New System.Drawing.Point(1166, 282)
        Me.grpBrush.Name = "grpBrush"
        Me.grpBrush.Size = New System.Drawing.Size(250, 70)
        Me.grpBrush.TabIndex = 102
        Me.grpBrush.Text = "Brush"
        '
        'rbnBrush1
        '
        Me.rbnBrush1.Location = New System.Drawing.Point(8, 20)
        Me.rbnBrush1.Name = "rbnBrush1"
        Me.rbnBrush1.Size = New System.Drawing.Size(46, 20)
        Me.rbnBrush1.TabIndex = 103
        Me.rbnBrush1.Text = "1"
        Me.rbnBrush1.UseVisualStyleBackColor = True
        '
        'rbnBrush2
        '
        Me.rbnBrush2.Location = New System.Drawing.Point(56, 20)
        Me.rbnBrush2.Name = "rbnBrush2"
        Me.rbnBrush2.Size = New System.Drawing.Size(46, 20)
        Me.rbnBrush2.TabIndex = 104
        Me.rbnBrush2.Text = "2"
        Me.rbnBrush2.UseVisualStyleBackColor = True
        '
        'rbnBrush3
        '
        Me.rbnBrush3.Location = New System.Drawing.Point(104, 20)
        Me.rbnBrush3.Name = "rbnBrush3"
        Me.rbnBrush3.Size = New System.Drawing.Size(46, 20)
        Me.rbnBrush3.TabIndex = 105
        Me.rbnBrush3.Text = "3"
        Me.rbnBrush3.UseVisualStyleBackColor = True
        '
        'rbnBrush4
        '
        Me.rbnBrush4.Location = New System.Drawing.Point(152, 20)
        Me.rbnBrush4.Name = "rbnBrush4"
        Me.rbnBrush4.Size = New System.Drawing.Size(46, 20)
        Me.rbnBrush4.TabIndex = 106
        Me.rbnBrush4.Text = "4"
        Me.rbnBrush4.UseVisualStyleBackColor = True
        '
        'rbnBrush5
        '
        Me.rbnBrush5.Location = New System.Drawing.Point(200, 20)
        Me.rbnBrush5.Name = "rbnBrush5"
        Me.rbnBrush5.Size = New System.Drawing.Size(46, 20)
        Me.rbnBrush5.TabIndex = 107
        Me.rbnBrush5.Text = "5"
        Me.rbnBrush5.UseVisualStyleBackColor = True
        '
        'rbnBrush7
        '
        Me.rbnBrush7.Location = New System.Drawing.Point(8, 44)
        Me.rbnBrush7.Name = "rbnBrush7"
        Me.rbnBrush7.Size = New System.Drawing.Size(46, 20)
        Me.rbnBrush7.TabIndex = 108
        Me.rbnBrush7.Text = "7"
        Me.rbnBrush7.UseVisualStyleBackColor = True
        '
        'rbnBrush9
        '
        Me.rbnBrush9.Location = New System.Drawing.Point(56, 44)
        Me.rbnBrush9.Name = "rbnBrush9"
        Me.rbnBrush9.Size = New System.Drawing.Size(46, 20)
        Me.rbnBrush9.TabIndex = 109
        Me.rbnBrush9.Text = "9"
        Me.rbnBrush9.UseVisualStyleBackColor = True
        '
        'chbShowForest
        '
        Me.chbShowForest.Location = New System.Drawing.Point(1170, 358)
        Me.chbShowForest.Name = "chbShowForest"
        Me.chbShowForest.Size = New System.Drawing.Size(240, 20)
        Me.chbShowForest.TabIndex = 110
        Me.chbShowForest.Text = "Show Forest"
        Me.chbShowForest.UseVisualStyleBackColor = True
        '
        'chbShowWater
        '
        Me.chbShowWater.Location = New System.Drawing.Point(1170, 380)
        Me.chbShowWater.Name = "chbShowWater"
        Me.chbShowWater.Size = New System.Drawing.Size(240, 20)
        Me.chbShowWater.TabIndex = 111
        Me.chbShowWater.Text = "Show Water"
        Me.chbShowWater.UseVisualStyleBackColor = True
        '
        'chbShowRawWater
        '
        Me.chbShowRawWater.Location = New System.Drawing.Point(1170, 402)
        Me.chbShowRawWater.Name = "chbShowRawWater"
        Me.chbShowRawWater.Size = New System.Drawing.Size(240, 20)
        Me.chbShowRawWater.TabIndex = 112
        Me.chbShowRawWater.Text = "Show Water Map"
        Me.chbShowRawWater.UseVisualStyleBackColor = True
        '
        'chbShowCoastline
        '
        Me.chbShowCoastline.Location = New System.Drawing.Point(1170, 424)
        Me.chbShowCoastline.Name = "chbShowCoastline"
        Me.chbShowCoastline.Size = New System.Drawing.Size(240, 20)
        Me.chbShowCoastline.TabIndex = 113
        Me.chbShowCoastline.Text = "Show Coastline"
        Me.chbShowCoastline.UseVisualStyleBackColor = True
        '
        'chbShowGlobalAlphaRed
        '
        Me.chbShowGlobalAlphaRed.Location = New System.Drawing.Point(1170, 446)
        Me.chbShowGlobalAlphaRed.Name = "chbShowGlobalAlphaRed"
        Me.chbShowGlobalAlphaRed.Size = New System.Drawing.Size(240, 20)
        Me.chbShowGlobalAlphaRed.TabIndex = 114
        Me.chbShowGlobalAlphaRed.Text = "Show Global Alpha Red"
        Me.chbShowGlobalAlphaRed.UseVisualStyleBackColor = True
        '
        'chbShowHiResTiles
        '
        Me.chbShowHiResTiles.Location = New System.Drawing.Point(1170, 468)
        Me.chbShowHiResTiles.Name = "chbShowHiResTiles"
        Me.chbShowHiResTiles.Size = New System.Drawing.Size(240, 20)
        Me.chbShowHiResTiles.TabIndex = 115
        Me.chbShowHiResTiles.Text = "Show HiRes Tiles"
        Me.chbShowHiResTiles.UseVisualStyleBackColor = True
        '
        'chbHideFlatArea
        '
        Me.chbHideFlatArea.Location = New System.Drawing.Point(1170, 490)
        Me.chbHideFlatArea.Name = "chbHideFlatArea"
        Me.chbHideFlatArea.Size = New System.Drawing.Size(240, 20)
        Me.chbHideFlatArea.TabIndex = 116
        Me.chbHideFlatArea.Text = "Hide Flat Areas"
        Me.chbHideFlatArea.UseVisualStyleBackColor = True
        '
        'chbElvAverage
        '
        Me.chbElvAverage.Location = New System.Drawing.Point(1170, 512)
        Me.chbElvAverage.Name = "chbElvAverage"
        Me.chbElvAverage.Size = New System.Drawing.Size(240, 20)
        Me.chbElvAverage.TabIndex = 117
        Me.chbElvAverage.Text = "Colors from Average Elevation"
        Me.chbElvAverage.UseVisualStyleBackColor = True
        '
        'chbElvColors
        '
        Me.chbElvColors.Location = New System.Drawing.Point(1170, 534)
        Me.chbElvColors.Name = "chbElvColors"
        Me.chbElvColors.Size = New System.Drawing.Size(240, 20)
        Me.chbElvColors.TabIndex = 118
        Me.chbElvColors.Text = "Elevation Colors"
        Me.chbElvColors.UseVisualStyleBackColor = True
        '
        'grpColors
        '
        Me.grpColors.Controls.Add(Me.rbn10Feet)
        Me.grpColors.Controls.Add(Me.rbn20Feet)
        Me.grpColors.Controls.Add(Me.rbn50Feet)
        Me.grpColors.Controls.Add(Me.rbn100Feet)
        Me.grpColors.Location = New System.Drawing.Point(1166, 560)
        Me.grpColors.Name = "grpColors"
        Me.grpColors.Size = New System.Drawing.Size(250, 48)
        Me.grpColors.TabIndex = 119
        Me.grpColors.Text = "Color Steps"
        '
        'rbn10Feet
        '
        Me.rbn10Feet.Location = New System.Drawing.Point(8, 20)
        Me.rbn10Feet.Name = "rbn10Feet"
        Me.rbn10Feet.Size = New System.Drawing.Size(56, 20)
        Me.rbn10Feet.TabIndex = 120
        Me.rbn10Feet.Text = "10'"
        Me.rbn10Feet.UseVisualStyleBackColor = True
        '
        'rbn20Feet
        '
        Me.rbn20Feet.Location = New System.Drawing.Point(66, 20)
        Me.rbn20Feet.Name = "rbn20Feet"
        Me.rbn20Feet.Size = New System.Drawing.Size(56, 20)
        Me.rbn20Feet.TabIndex = 121
        Me.rbn20Feet.Text = "20'"
        Me.rbn20Feet.UseVisualStyleBackColor = True
        '
        'rbn50Feet
        '
        Me.rbn50Feet.Location = New System.Drawing.Point(124, 20)
        Me.rbn50Feet.Name = "rbn50Feet"
        Me.rbn50Feet.Size = New System.Drawing.Size(56, 20)
        Me.rbn50Feet.TabIndex = 122
        Me.rbn50Feet.Text = "50'"
        Me.rbn50Feet.UseVisualStyleBackColor = True
        '
        'rbn100Feet
        '
        Me.rbn100Feet.Location = New System.Drawing.Point(182, 20)
        Me.rbn100Feet.Name = "rbn100Feet"
        Me.rbn100Feet.Size = New System.Drawing.Size(56, 20)
        Me.rbn100Feet.TabIndex = 123
        Me.rbn100Feet.Text = "100'"
        Me.rbn100Feet.UseVisualStyleBackColor = True
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(1166, 614)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(120, 26)
        Me.btnInfo.TabIndex = 124
        Me.btnInfo.Text = "Info"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnDeleteTileCache
        '
        Me.btnDeleteTileCache.Location = New System.Drawing.Point(1292, 614)
        Me.btnDeleteTileCache.Name = "btnDeleteTileCache"
        Me.btnDeleteTileCache.Size = New System.Drawing.Size(124, 26)
        Me.btnDeleteTileCache.TabIndex = 125
        Me.btnDeleteTileCache.Text = "Delete Tile Cache"
        Me.btnDeleteTileCache.UseVisualStyleBackColor = True
        '
        'lblLocInfo1
        '
        Me.lblLocInfo1.Location = New System.Drawing.Point(1166, 650)
        Me.lblLocInfo1.Name = "lblLocInfo1"
        Me.lblLocInfo1.Size = New System.Drawing.Size(250, 18)
        Me.lblLocInfo1.TabIndex = 126
        Me.lblLocInfo1.Text = "Left click: add cells"
        '
        'lblLocInfo2
        '
        Me.lblLocInfo2.Location = New System.Drawing.Point(1166, 670)
        Me.lblLocInfo2.Name = "lblLocInfo2"
        Me.lblLocInfo2.Size = New System.Drawing.Size(250, 18)
        Me.lblLocInfo2.TabIndex = 127
        Me.lblLocInfo2.Text = "Right click: remove cells"
        '
        'lblLocInfo3
        '
        Me.lblLocInfo3.Location = New System.Drawing.Point(1166, 690)
        Me.lblLocInfo3.Name = "lblLocInfo3"
        Me.lblLocInfo3.Size = New System.Drawing.Size(250, 18)
        Me.lblLocInfo3.TabIndex = 128
        Me.lblLocInfo3.Text = "Keys 1-9: brush size"
        '
        'lblLocInfo4
        '
        Me.lblLocInfo4.Location = New System.Drawing.Point(1166, 710)
        Me.lblLocInfo4.Name = "lblLocInfo4"
        Me.lblLocInfo4.Size = New System.Drawing.Size(250, 18)
        Me.lblLocInfo4.TabIndex = 129
        Me.lblLocInfo4.Text = "A/D/W/S: move the map"
        '
        'FlatNum
        '
        Me.FlatNum.HeaderText = "Nr"
        Me.FlatNum.Name = "FlatNum"
        Me.FlatNum.ReadOnly = True
        Me.FlatNum.Width = 30
        '
        'FlatCampID
        '
        Me.FlatCampID.HeaderText = "CampId"
        Me.FlatCampID.Name = "FlatCampID"
        Me.FlatCampID.ReadOnly = True
        Me.FlatCampID.Width = 50
        '
        'FlatName
        '
        Me.FlatName.HeaderText = "Name"
        Me.FlatName.Name = "FlatName"
        Me.FlatName.ReadOnly = True
        Me.FlatName.Width = 110
        '
        'FlatElv
        '
        Me.FlatElv.HeaderText = "Elv"
        Me.FlatElv.Name = "FlatElv"
        Me.FlatElv.ReadOnly = True
        Me.FlatElv.Width = 45
        '
        'FlatNumLoc
        '
        Me.FlatNumLoc.HeaderText = "Loc"
        Me.FlatNumLoc.Name = "FlatNumLoc"
        Me.FlatNumLoc.ReadOnly = True
        Me.FlatNumLoc.Width = 40
        '
        'Column4
        '
        Me.Column4.HeaderText = "X/Y"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 70
        '
        'Column1
        '
        Me.Column1.HeaderText = "S1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 35
        '
        'Column2
        '
        Me.Column2.HeaderText = "S2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 35
        '
        'Column3
        '
        Me.Column3.HeaderText = "S3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 35
        '
        'fclsTerrainElevation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1424, 881)
        Me.Controls.Add(Me.picTerrainElevation)
        Me.Controls.Add(Me.grpFlatteningData)
        Me.Controls.Add(Me.grpSelectedArea)
        Me.Controls.Add(Me.rbnTerrainMode)
        Me.Controls.Add(Me.rbnTreeMode)
        Me.Controls.Add(Me.rbnWaterMode)
        Me.Controls.Add(Me.rbnWaterRawMode)
        Me.Controls.Add(Me.rbnCoastlineMode)
        Me.Controls.Add(Me.rbnGlobalAlphaRedMode)
        Me.Controls.Add(Me.grpElevation)
        Me.Controls.Add(Me.grpTree)
        Me.Controls.Add(Me.grpWater)
        Me.Controls.Add(Me.grpRawWater)
        Me.Controls.Add(Me.grpGlobalAlphaRed)
        Me.Controls.Add(Me.grpView)
        Me.Controls.Add(Me.grpBrush)
        Me.Controls.Add(Me.chbShowForest)
        Me.Controls.Add(Me.chbShowWater)
        Me.Controls.Add(Me.chbShowRawWater)
        Me.Controls.Add(Me.chbShowCoastline)
        Me.Controls.Add(Me.chbShowGlobalAlphaRed)
        Me.Controls.Add(Me.chbShowHiResTiles)
        Me.Controls.Add(Me.chbHideFlatArea)
        Me.Controls.Add(Me.chbElvAverage)
        Me.Controls.Add(Me.chbElvColors)
        Me.Controls.Add(Me.grpColors)
        Me.Controls.Add(Me.btnInfo)
        Me.Controls.Add(Me.btnDeleteTileCache)
        Me.Controls.Add(Me.lblLocInfo1)
        Me.Controls.Add(Me.lblLocInfo2)
        Me.Controls.Add(Me.lblLocInfo3)
        Me.Controls.Add(Me.lblLocInfo4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "fclsTerrainElevation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Terrain Flattening"
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCampId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numElevation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTreeDrawValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWaterDrawValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWaterHeigthAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGlobalAlphaRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHiResTile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTerrainElevation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFlattening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.grpSoftEdge.ResumeLayout(False)
        Me.grpSoftEdge.PerformLayout()
        Me.grpColors.ResumeLayout(False)
        Me.grpColors.PerformLayout()
        Me.grpView.ResumeLayout(False)
        Me.grpView.PerformLayout()
        Me.grpSelectedArea.ResumeLayout(False)
        Me.grpSelectedArea.PerformLayout()
        Me.grpFlatteningData.ResumeLayout(False)
        Me.grpFlatteningData.PerformLayout()
        Me.grpReplaceWater.ResumeLayout(False)
        Me.grpReplaceWater.PerformLayout()
        Me.grpGlobalAlphaRed.ResumeLayout(False)
        Me.grpGlobalAlphaRed.PerformLayout()
        Me.grpRawWater.ResumeLayout(False)
        Me.grpRawWater.PerformLayout()
        Me.grpElevation.ResumeLayout(False)
        Me.grpElevation.PerformLayout()
        Me.grpWater.ResumeLayout(False)
        Me.grpWater.PerformLayout()
        Me.grpTree.ResumeLayout(False)
        Me.grpTree.PerformLayout()
        Me.grpBrush.ResumeLayout(False)
        Me.grpBrush.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
