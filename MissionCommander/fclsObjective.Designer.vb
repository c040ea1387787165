Namespace MissionCommander
Partial Class fclsObjective
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.grpBasic = New System.Windows.Forms.GroupBox()
        Me.lblVar = New System.Windows.Forms.Label()
        Me.lblMagVar = New System.Windows.Forms.Label()
        Me.lblElv = New System.Windows.Forms.Label()
        Me.lblElevation = New System.Windows.Forms.Label()
        Me.lblObjX = New System.Windows.Forms.Label()
        Me.lblObjY = New System.Windows.Forms.Label()
        Me.btnImportCampObjData = New System.Windows.Forms.Button()
        Me.lblObjHdg = New System.Windows.Forms.Label()
        Me.btnUpdateObjData = New System.Windows.Forms.Button()
        Me.lblHdg = New System.Windows.Forms.Label()
        Me.numHeading = New System.Windows.Forms.NumericUpDown()
        Me.btnViewTiles = New System.Windows.Forms.Button()
        Me.grpInfoOnly = New System.Windows.Forms.GroupBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.numIcon = New System.Windows.Forms.NumericUpDown()
        Me.lblPriorityVal = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.trbPriority = New System.Windows.Forms.TrackBar()
        Me.numZ = New System.Windows.Forms.NumericUpDown()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.lblCoordsE = New System.Windows.Forms.Label()
        Me.lblCoordsN = New System.Windows.Forms.Label()
        Me.lblFeetY = New System.Windows.Forms.Label()
        Me.lblFeetX = New System.Windows.Forms.Label()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.cboFirstOwner = New System.Windows.Forms.ComboBox()
        Me.lblFirstOwner = New System.Windows.Forms.Label()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtCampId = New System.Windows.Forms.TextBox()
        Me.lblCampId = New System.Windows.Forms.Label()
        Me.txtOcdId = New System.Windows.Forms.TextBox()
        Me.lblOcdId = New System.Windows.Forms.Label()
        Me.cboSubType = New System.Windows.Forms.ComboBox()
        Me.lblSubType = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.grpFlags = New System.Windows.Forms.GroupBox()
        Me.lblObjBasFlagInfo = New System.Windows.Forms.Label()
        Me.lblObjFlagsInt = New System.Windows.Forms.Label()
        Me.chbEmpty2 = New System.Windows.Forms.CheckBox()
        Me.chbEngineersAssigned = New System.Windows.Forms.CheckBox()
        Me.chbB2 = New System.Windows.Forms.CheckBox()
        Me.chbB1 = New System.Windows.Forms.CheckBox()
        Me.chbJammed = New System.Windows.Forms.CheckBox()
        Me.chbB3 = New System.Windows.Forms.CheckBox()
        Me.lblObjFlagsVal = New System.Windows.Forms.Label()
        Me.lblObjFlags = New System.Windows.Forms.Label()
        Me.chbGci = New System.Windows.Forms.CheckBox()
        Me.chbNTCR = New System.Windows.Forms.CheckBox()
        Me.chbSam = New System.Windows.Forms.CheckBox()
        Me.chb3rdLine = New System.Windows.Forms.CheckBox()
        Me.chb2ndLine = New System.Windows.Forms.CheckBox()
        Me.chbFrontline = New System.Windows.Forms.CheckBox()
        Me.chbMountain = New System.Windows.Forms.CheckBox()
        Me.chbCommando = New System.Windows.Forms.CheckBox()
        Me.chbBorder = New System.Windows.Forms.CheckBox()
        Me.chbNeedsRepair = New System.Windows.Forms.CheckBox()
        Me.chbManual = New System.Windows.Forms.CheckBox()
        Me.chbBeach = New System.Windows.Forms.CheckBox()
        Me.chbRadar = New System.Windows.Forms.CheckBox()
        Me.chbFlat = New System.Windows.Forms.CheckBox()
        Me.chbAbandoned = New System.Windows.Forms.CheckBox()
        Me.chbArtillery = New System.Windows.Forms.CheckBox()
        Me.chbAmbush = New System.Windows.Forms.CheckBox()
        Me.lblBaseFlagsVal = New System.Windows.Forms.Label()
        Me.lblBaseFlags = New System.Windows.Forms.Label()
        Me.grpBaseFlags = New System.Windows.Forms.GroupBox()
        Me.txtBaseFlagsInt = New System.Windows.Forms.TextBox()
        Me.chbInterest = New System.Windows.Forms.CheckBox()
        Me.chbHasTcn = New System.Windows.Forms.CheckBox()
        Me.chbAggregate = New System.Windows.Forms.CheckBox()
        Me.chbReservedOnly = New System.Windows.Forms.CheckBox()
        Me.chbInSimList = New System.Windows.Forms.CheckBox()
        Me.chbHasDelta = New System.Windows.Forms.CheckBox()
        Me.chbInPackage = New System.Windows.Forms.CheckBox()
        Me.chbAwake = New System.Windows.Forms.CheckBox()
        Me.chbChecked = New System.Windows.Forms.CheckBox()
        Me.chbBaseEmitting = New System.Windows.Forms.CheckBox()
        Me.chbBaseJammed = New System.Windows.Forms.CheckBox()
        Me.lblBaseFlagsInfo = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnViewObj = New System.Windows.Forms.Button()
        Me.grpName = New System.Windows.Forms.GroupBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblNameId = New System.Windows.Forms.Label()
        Me.cboParentId = New System.Windows.Forms.ComboBox()
        Me.lblTNameVal = New System.Windows.Forms.Label()
        Me.lblParentIdInfo = New System.Windows.Forms.Label()
        Me.lblParentId = New System.Windows.Forms.Label()
        Me.lblTName = New System.Windows.Forms.Label()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.grpTypeInfo = New System.Windows.Forms.GroupBox()
        Me.lblOcdNr = New System.Windows.Forms.Label()
        Me.lblTile = New System.Windows.Forms.Label()
        Me.lblTileVal = New System.Windows.Forms.Label()
        Me.picTileB1 = New System.Windows.Forms.PictureBox()
        Me.grpRadar = New System.Windows.Forms.GroupBox()
        Me.btnRadFull = New System.Windows.Forms.Button()
        Me.btnCalRad = New System.Windows.Forms.Button()
        Me.chbHasRadarData = New System.Windows.Forms.CheckBox()
        Me.grpRadarMetrics = New System.Windows.Forms.GroupBox()
        Me.lblRadInfo8 = New System.Windows.Forms.Label()
        Me.lblRadInfo7 = New System.Windows.Forms.Label()
        Me.lblRad0 = New System.Windows.Forms.Label()
        Me.lblRadInfo6 = New System.Windows.Forms.Label()
        Me.lblRadInfo5 = New System.Windows.Forms.Label()
        Me.lblRadInfo4 = New System.Windows.Forms.Label()
        Me.lblRadInfo3 = New System.Windows.Forms.Label()
        Me.lblRadInfo2 = New System.Windows.Forms.Label()
        Me.lblRadInfo1 = New System.Windows.Forms.Label()
        Me.txtRadar0 = New System.Windows.Forms.TextBox()
        Me.lblRad1 = New System.Windows.Forms.Label()
        Me.lblRad2 = New System.Windows.Forms.Label()
        Me.lblRad7 = New System.Windows.Forms.Label()
        Me.txtRadar1 = New System.Windows.Forms.TextBox()
        Me.txtRadar5 = New System.Windows.Forms.TextBox()
        Me.lblRad3 = New System.Windows.Forms.Label()
        Me.lblRad6 = New System.Windows.Forms.Label()
        Me.txtRadar2 = New System.Windows.Forms.TextBox()
        Me.txtRadar4 = New System.Windows.Forms.TextBox()
        Me.lblRad4 = New System.Windows.Forms.Label()
        Me.lblRad5 = New System.Windows.Forms.Label()
        Me.txtRadar3 = New System.Windows.Forms.TextBox()
        Me.txtRadar7 = New System.Windows.Forms.TextBox()
        Me.txtRadar6 = New System.Windows.Forms.TextBox()
        Me.grpSupply = New System.Windows.Forms.GroupBox()
        Me.txtLosses = New System.Windows.Forms.TextBox()
        Me.lblLosses = New System.Windows.Forms.Label()
        Me.txtLastRepair = New System.Windows.Forms.TextBox()
        Me.txtSupply = New System.Windows.Forms.TextBox()
        Me.lblLastRepair = New System.Windows.Forms.Label()
        Me.lblSupply = New System.Windows.Forms.Label()
        Me.txtFuel = New System.Windows.Forms.TextBox()
        Me.lblFuel = New System.Windows.Forms.Label()
        Me.grpSpot = New System.Windows.Forms.GroupBox()
        Me.txtSpotted = New System.Windows.Forms.TextBox()
        Me.lblSpotted = New System.Windows.Forms.Label()
        Me.txtSpotTime = New System.Windows.Forms.TextBox()
        Me.lblSpotTime = New System.Windows.Forms.Label()
        Me.grpLinks = New System.Windows.Forms.GroupBox()
        Me.lblMaxLinks = New System.Windows.Forms.Label()
        Me.btnDelAllLinks = New System.Windows.Forms.Button()
        Me.btnAddLink = New System.Windows.Forms.Button()
        Me.dgvObjLinks = New System.Windows.Forms.DataGridView()
        Me.objLinkNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkNode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkStatic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkFoot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkWheeled = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkTracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkLowAir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkAir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkNaval = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkRail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.objLinkEmpty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cmsLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.ttpObjectives = New System.Windows.Forms.ToolTip(Me.components)
        Me.rdbObjDelta = New System.Windows.Forms.RadioButton()
        Me.grpDeltas = New System.Windows.Forms.GroupBox()
        Me.rdbObjDeltaHasDiffOwner = New System.Windows.Forms.RadioButton()
        Me.rdbObjDeltaHasDamage = New System.Windows.Forms.RadioButton()
        Me.txtFeatures = New System.Windows.Forms.TextBox()
        Me.grpFeatures = New System.Windows.Forms.GroupBox()
        Me.btnViewSnapshot = New System.Windows.Forms.Button()
        Me.grpSnapshot = New System.Windows.Forms.GroupBox()
        Me.picSnapshot = New System.Windows.Forms.PictureBox()
        Me.picRadarMetrics = New System.Windows.Forms.PictureBox()
        Me.btnStationIls = New System.Windows.Forms.Button()
        Me.grpTiles = New System.Windows.Forms.GroupBox()
        Me.btnRefreshTiles = New System.Windows.Forms.Button()
        Me.picTileC3 = New System.Windows.Forms.PictureBox()
        Me.picTileA3 = New System.Windows.Forms.PictureBox()
        Me.picTileB3 = New System.Windows.Forms.PictureBox()
        Me.picTileC2 = New System.Windows.Forms.PictureBox()
        Me.picTileA2 = New System.Windows.Forms.PictureBox()
        Me.picTileB2 = New System.Windows.Forms.PictureBox()
        Me.picTileC1 = New System.Windows.Forms.PictureBox()
        Me.picTileA1 = New System.Windows.Forms.PictureBox()
        Me.btnBmsEditor = New System.Windows.Forms.Button()
        Me.grpNewTerrain = New System.Windows.Forms.GroupBox()
        Me.btnTerrainElevation = New System.Windows.Forms.Button()
        Me.lblClickToSet = New System.Windows.Forms.Label()
        Me.lblShiftListXY = New System.Windows.Forms.Label()
        Me.btnAddToShiftList = New System.Windows.Forms.Button()
        Me.grpTilesNewTerrain = New System.Windows.Forms.GroupBox()
        Me.rbn11km = New System.Windows.Forms.RadioButton()
        Me.rbn13km = New System.Windows.Forms.RadioButton()
        Me.rbn9km = New System.Windows.Forms.RadioButton()
        Me.chbShowGrid = New System.Windows.Forms.CheckBox()
        Me.rbn5km = New System.Windows.Forms.RadioButton()
        Me.txtObjTest = New System.Windows.Forms.TextBox()
        Me.rbn7km = New System.Windows.Forms.RadioButton()
        Me.rbn3km = New System.Windows.Forms.RadioButton()
        Me.lblTileNew = New System.Windows.Forms.Label()
        Me.picNewTile = New System.Windows.Forms.PictureBox()
        Me.lblEditorVersion = New System.Windows.Forms.Label()
        Me.btnCreateChart = New System.Windows.Forms.Button()
        Me.grpHeliPts = New System.Windows.Forms.GroupBox()
        Me.lblHeliWarning = New System.Windows.Forms.Label()
        Me.lblHeliPtVal = New System.Windows.Forms.Label()
        Me.lblHeliPt = New System.Windows.Forms.Label()
        Me.grpObjShift = New System.Windows.Forms.GroupBox()
        Me.grpBasic.SuspendLayout()
        CType(Me.numHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfoOnly.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFlags.SuspendLayout()
        Me.grpBaseFlags.SuspendLayout()
        Me.grpName.SuspendLayout()
        Me.grpTypeInfo.SuspendLayout()
        CType(Me.picTileB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRadar.SuspendLayout()
        Me.grpRadarMetrics.SuspendLayout()
        Me.grpSupply.SuspendLayout()
        Me.grpSpot.SuspendLayout()
        Me.grpLinks.SuspendLayout()
        CType(Me.dgvObjLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsLink.SuspendLayout()
        Me.grpDeltas.SuspendLayout()
        Me.grpFeatures.SuspendLayout()
        Me.grpSnapshot.SuspendLayout()
        CType(Me.picSnapshot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRadarMetrics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTiles.SuspendLayout()
        CType(Me.picTileC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNewTerrain.SuspendLayout()
        Me.grpTilesNewTerrain.SuspendLayout()
        CType(Me.picNewTile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHeliPts.SuspendLayout()
        Me.grpObjShift.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(61, 18)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(61, 20)
        Me.txtID.TabIndex = 0
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(35, 21)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(20, 14)
        Me.lblID.TabIndex = 1
        Me.lblID.Text = "ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpBasic
        '
        Me.grpBasic.Controls.Add(Me.lblVar)
        Me.grpBasic.Controls.Add(Me.lblMagVar)
        Me.grpBasic.Controls.Add(Me.lblElv)
        Me.grpBasic.Controls.Add(Me.lblElevation)
        Me.grpBasic.Controls.Add(Me.lblObjX)
        Me.grpBasic.Controls.Add(Me.lblObjY)
        Me.grpBasic.Controls.Add(Me.btnImportCampObjData)
        Me.grpBasic.Controls.Add(Me.lblObjHdg)
        Me.grpBasic.Controls.Add(Me.btnUpdateObjData)
        Me.grpBasic.Controls.Add(Me.lblHdg)
        Me.grpBasic.Controls.Add(Me.numHeading)
        Me.grpBasic.Controls.Add(Me.btnViewTiles)
        Me.grpBasic.Controls.Add(Me.grpInfoOnly)
        Me.grpBasic.Controls.Add(Me.lblPriorityVal)
        Me.grpBasic.Controls.Add(Me.lblPriority)
        Me.grpBasic.Controls.Add(Me.trbPriority)
        Me.grpBasic.Controls.Add(Me.numZ)
        Me.grpBasic.Controls.Add(Me.numY)
        Me.grpBasic.Controls.Add(Me.numX)
        Me.grpBasic.Controls.Add(Me.lblCoordsE)
        Me.grpBasic.Controls.Add(Me.lblCoordsN)
        Me.grpBasic.Controls.Add(Me.lblFeetY)
        Me.grpBasic.Controls.Add(Me.lblFeetX)
        Me.grpBasic.Controls.Add(Me.cboOwner)
        Me.grpBasic.Controls.Add(Me.lblOwner)
        Me.grpBasic.Controls.Add(Me.cboFirstOwner)
        Me.grpBasic.Controls.Add(Me.lblFirstOwner)
        Me.grpBasic.Controls.Add(Me.lblZ)
        Me.grpBasic.Controls.Add(Me.lblY)
        Me.grpBasic.Controls.Add(Me.lblX)
        Me.grpBasic.Controls.Add(Me.txtCampId)
        Me.grpBasic.Controls.Add(Me.lblCampId)
        Me.grpBasic.Controls.Add(Me.txtID)
        Me.grpBasic.Controls.Add(Me.lblID)
        Me.grpBasic.ForeColor = System.Drawing.Color.Black
        Me.grpBasic.Location = New System.Drawing.Point(12, 11)
        Me.grpBasic.Name = "grpBasic"
        Me.grpBasic.Size = New System.Drawing.Size(438, 236)
        Me.grpBasic.TabIndex = 2
        Me.grpBasic.TabStop = False
        Me.grpBasic.Text = "Basic"
        '
        'lblVar
        '
        Me.lblVar.Location = New System.Drawing.Point(182, 148)
        Me.lblVar.Name = "lblVar"
        Me.lblVar.Size = New System.Drawing.Size(56, 14)
        Me.lblVar.TabIndex = 52
        Me.lblVar.Text = "VAR"
        Me.lblVar.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMagVar
        '
        Me.lblMagVar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMagVar.Location = New System.Drawing.Point(244, 145)
        Me.lblMagVar.Name = "lblMagVar"
        Me.lblMagVar.Size = New System.Drawing.Size(89, 19)
        Me.lblMagVar.TabIndex = 51
        Me.lblMagVar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblElv
        '
        Me.lblElv.Location = New System.Drawing.Point(182, 127)
        Me.lblElv.Name = "lblElv"
        Me.lblElv.Size = New System.Drawing.Size(56, 14)
        Me.lblElv.TabIndex = 50
        Me.lblElv.Text = "Elv"
        Me.lblElv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblElevation
        '
        Me.lblElevation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblElevation.Location = New System.Drawing.Point(244, 124)
        Me.lblElevation.Name = "lblElevation"
        Me.lblElevation.Size = New System.Drawing.Size(89, 19)
        Me.lblElevation.TabIndex = 49
        Me.lblElevation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblObjX
        '
        Me.lblObjX.Location = New System.Drawing.Point(131, 74)
        Me.lblObjX.Name = "lblObjX"
        Me.lblObjX.Size = New System.Drawing.Size(56, 14)
        Me.lblObjX.TabIndex = 45
        Me.lblObjX.Text = "X"
        '
        'lblObjY
        '
        Me.lblObjY.Location = New System.Drawing.Point(131, 107)
        Me.lblObjY.Name = "lblObjY"
        Me.lblObjY.Size = New System.Drawing.Size(56, 14)
        Me.lblObjY.TabIndex = 46
        Me.lblObjY.Text = "Y"
        '
        'btnImportCampObjData
        '
        Me.btnImportCampObjData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportCampObjData.Location = New System.Drawing.Point(263, 201)
        Me.btnImportCampObjData.Name = "btnImportCampObjData"
        Me.btnImportCampObjData.Size = New System.Drawing.Size(159, 27)
        Me.btnImportCampObjData.TabIndex = 48
        Me.btnImportCampObjData.Text = "Import CampObjData"
        Me.btnImportCampObjData.UseVisualStyleBackColor = True
        '
        'lblObjHdg
        '
        Me.lblObjHdg.Location = New System.Drawing.Point(131, 138)
        Me.lblObjHdg.Name = "lblObjHdg"
        Me.lblObjHdg.Size = New System.Drawing.Size(56, 14)
        Me.lblObjHdg.TabIndex = 47
        Me.lblObjHdg.Text = "Rot"
        '
        'btnUpdateObjData
        '
        Me.btnUpdateObjData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateObjData.Location = New System.Drawing.Point(36, 201)
        Me.btnUpdateObjData.Name = "btnUpdateObjData"
        Me.btnUpdateObjData.Size = New System.Drawing.Size(161, 27)
        Me.btnUpdateObjData.TabIndex = 44
        Me.btnUpdateObjData.Text = "Create CampObjData"
        Me.btnUpdateObjData.UseVisualStyleBackColor = True
        '
        'lblHdg
        '
        Me.lblHdg.Location = New System.Drawing.Point(3, 138)
        Me.lblHdg.Name = "lblHdg"
        Me.lblHdg.Size = New System.Drawing.Size(32, 14)
        Me.lblHdg.TabIndex = 43
        Me.lblHdg.Text = "ROT"
        Me.lblHdg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numHeading
        '
        Me.numHeading.DecimalPlaces = 1
        Me.numHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHeading.Location = New System.Drawing.Point(36, 132)
        Me.numHeading.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numHeading.Name = "numHeading"
        Me.numHeading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numHeading.Size = New System.Drawing.Size(90, 26)
        Me.numHeading.TabIndex = 26
        '
        'btnViewTiles
        '
        Me.btnViewTiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewTiles.Location = New System.Drawing.Point(338, 125)
        Me.btnViewTiles.Name = "btnViewTiles"
        Me.btnViewTiles.Size = New System.Drawing.Size(95, 27)
        Me.btnViewTiles.TabIndex = 41
        Me.btnViewTiles.Text = "View Tiles"
        Me.btnViewTiles.UseVisualStyleBackColor = True
        '
        'grpInfoOnly
        '
        Me.grpInfoOnly.Controls.Add(Me.picIcon)
        Me.grpInfoOnly.Controls.Add(Me.numIcon)
        Me.grpInfoOnly.Location = New System.Drawing.Point(337, 19)
        Me.grpInfoOnly.Name = "grpInfoOnly"
        Me.grpInfoOnly.Size = New System.Drawing.Size(95, 104)
        Me.grpInfoOnly.TabIndex = 31
        Me.grpInfoOnly.TabStop = False
        Me.grpInfoOnly.Text = "Info Only"
        '
        'picIcon
        '
        Me.picIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picIcon.Location = New System.Drawing.Point(23, 17)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(46, 46)
        Me.picIcon.TabIndex = 30
        Me.picIcon.TabStop = False
        '
        'numIcon
        '
        Me.numIcon.Location = New System.Drawing.Point(18, 74)
        Me.numIcon.Maximum = New Decimal(New Integer() {10500, 0, 0, 0})
        Me.numIcon.Name = "numIcon"
        Me.numIcon.Size = New System.Drawing.Size(56, 20)
        Me.numIcon.TabIndex = 29
        '
        'lblPriorityVal
        '
        Me.lblPriorityVal.Location = New System.Drawing.Point(396, 173)
        Me.lblPriorityVal.Name = "lblPriorityVal"
        Me.lblPriorityVal.Size = New System.Drawing.Size(26, 12)
        Me.lblPriorityVal.TabIndex = 28
        Me.lblPriorityVal.Text = "100"
        Me.lblPriorityVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(135, 173)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(44, 14)
        Me.lblPriority.TabIndex = 25
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbPriority
        '
        Me.trbPriority.AutoSize = False
        Me.trbPriority.Location = New System.Drawing.Point(174, 168)
        Me.trbPriority.Maximum = 100
        Me.trbPriority.Name = "trbPriority"
        Me.trbPriority.Size = New System.Drawing.Size(224, 30)
        Me.trbPriority.TabIndex = 28
        Me.trbPriority.TickFrequency = 10
        Me.trbPriority.Value = 100
        '
        'numZ
        '
        Me.numZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numZ.Location = New System.Drawing.Point(36, 164)
        Me.numZ.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numZ.Minimum = New Decimal(New Integer() {1024, 0, 0, -2147483648})
        Me.numZ.Name = "numZ"
        Me.numZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numZ.Size = New System.Drawing.Size(90, 26)
        Me.numZ.TabIndex = 27
        '
        'numY
        '
        Me.numY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numY.Location = New System.Drawing.Point(36, 100)
        Me.numY.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numY.Name = "numY"
        Me.numY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numY.Size = New System.Drawing.Size(90, 26)
        Me.numY.TabIndex = 25
        '
        'numX
        '
        Me.numX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numX.Location = New System.Drawing.Point(36, 68)
        Me.numX.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numX.Name = "numX"
        Me.numX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numX.Size = New System.Drawing.Size(90, 26)
        Me.numX.TabIndex = 24
        '
        'lblCoordsE
        '
        Me.lblCoordsE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordsE.Location = New System.Drawing.Point(244, 103)
        Me.lblCoordsE.Name = "lblCoordsE"
        Me.lblCoordsE.Size = New System.Drawing.Size(89, 19)
        Me.lblCoordsE.TabIndex = 23
        Me.lblCoordsE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCoordsN
        '
        Me.lblCoordsN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordsN.Location = New System.Drawing.Point(244, 79)
        Me.lblCoordsN.Name = "lblCoordsN"
        Me.lblCoordsN.Size = New System.Drawing.Size(89, 19)
        Me.lblCoordsN.TabIndex = 22
        Me.lblCoordsN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFeetY
        '
        Me.lblFeetY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeetY.Location = New System.Drawing.Point(152, 103)
        Me.lblFeetY.Name = "lblFeetY"
        Me.lblFeetY.Size = New System.Drawing.Size(89, 19)
        Me.lblFeetY.TabIndex = 21
        Me.lblFeetY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFeetX
        '
        Me.lblFeetX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeetX.Location = New System.Drawing.Point(152, 79)
        Me.lblFeetX.Name = "lblFeetX"
        Me.lblFeetX.Size = New System.Drawing.Size(89, 19)
        Me.lblFeetX.TabIndex = 20
        Me.lblFeetX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboOwner
        '
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(244, 40)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(89, 21)
        Me.cboOwner.TabIndex = 13
        '
        'lblOwner
        '
        Me.lblOwner.Location = New System.Drawing.Point(244, 20)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(89, 14)
        Me.lblOwner.TabIndex = 12
        Me.lblOwner.Text = "Current Owner"
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboFirstOwner
        '
        Me.cboFirstOwner.FormattingEnabled = True
        Me.cboFirstOwner.Location = New System.Drawing.Point(135, 40)
        Me.cboFirstOwner.Name = "cboFirstOwner"
        Me.cboFirstOwner.Size = New System.Drawing.Size(89, 21)
        Me.cboFirstOwner.TabIndex = 11
        '
        'lblFirstOwner
        '
        Me.lblFirstOwner.Location = New System.Drawing.Point(135, 20)
        Me.lblFirstOwner.Name = "lblFirstOwner"
        Me.lblFirstOwner.Size = New System.Drawing.Size(89, 14)
        Me.lblFirstOwner.TabIndex = 10
        Me.lblFirstOwner.Text = "First Owner"
        Me.lblFirstOwner.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblZ
        '
        Me.lblZ.Location = New System.Drawing.Point(13, 171)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(20, 14)
        Me.lblZ.TabIndex = 9
        Me.lblZ.Text = "Z"
        Me.lblZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblY
        '
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(12, 102)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(20, 20)
        Me.lblY.TabIndex = 7
        Me.lblY.Text = "Y"
        Me.lblY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(12, 70)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(20, 20)
        Me.lblX.TabIndex = 5
        Me.lblX.Text = "X"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCampId
        '
        Me.txtCampId.Location = New System.Drawing.Point(61, 42)
        Me.txtCampId.Name = "txtCampId"
        Me.txtCampId.Size = New System.Drawing.Size(61, 20)
        Me.txtCampId.TabIndex = 2
        '
        'lblCampId
        '
        Me.lblCampId.Location = New System.Drawing.Point(7, 46)
        Me.lblCampId.Name = "lblCampId"
        Me.lblCampId.Size = New System.Drawing.Size(48, 14)
        Me.lblCampId.TabIndex = 3
        Me.lblCampId.Text = "Camp ID"
        Me.lblCampId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOcdId
        '
        Me.txtOcdId.Location = New System.Drawing.Point(61, 19)
        Me.txtOcdId.Name = "txtOcdId"
        Me.txtOcdId.Size = New System.Drawing.Size(61, 20)
        Me.txtOcdId.TabIndex = 14
        '
        'lblOcdId
        '
        Me.lblOcdId.Location = New System.Drawing.Point(12, 22)
        Me.lblOcdId.Name = "lblOcdId"
        Me.lblOcdId.Size = New System.Drawing.Size(48, 14)
        Me.lblOcdId.TabIndex = 15
        Me.lblOcdId.Text = "OCD CT"
        Me.lblOcdId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSubType
        '
        Me.cboSubType.FormattingEnabled = True
        Me.cboSubType.Location = New System.Drawing.Point(61, 69)
        Me.cboSubType.Name = "cboSubType"
        Me.cboSubType.Size = New System.Drawing.Size(164, 21)
        Me.cboSubType.TabIndex = 13
        '
        'lblSubType
        '
        Me.lblSubType.Location = New System.Drawing.Point(2, 71)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(58, 14)
        Me.lblSubType.TabIndex = 12
        Me.lblSubType.Text = "Sub Type"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(61, 43)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(164, 21)
        Me.cboType.TabIndex = 11
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(28, 46)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(32, 14)
        Me.lblType.TabIndex = 10
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpFlags
        '
        Me.grpFlags.Controls.Add(Me.lblObjBasFlagInfo)
        Me.grpFlags.Controls.Add(Me.lblObjFlagsInt)
        Me.grpFlags.Controls.Add(Me.chbEmpty2)
        Me.grpFlags.Controls.Add(Me.chbEngineersAssigned)
        Me.grpFlags.Controls.Add(Me.chbB2)
        Me.grpFlags.Controls.Add(Me.chbB1)
        Me.grpFlags.Controls.Add(Me.chbJammed)
        Me.grpFlags.Controls.Add(Me.chbB3)
        Me.grpFlags.Controls.Add(Me.lblObjFlagsVal)
        Me.grpFlags.Controls.Add(Me.lblObjFlags)
        Me.grpFlags.Controls.Add(Me.chbGci)
        Me.grpFlags.Controls.Add(Me.chbNTCR)
        Me.grpFlags.Controls.Add(Me.chbSam)
        Me.grpFlags.Controls.Add(Me.chb3rdLine)
        Me.grpFlags.Controls.Add(Me.chb2ndLine)
        Me.grpFlags.Controls.Add(Me.chbFrontline)
        Me.grpFlags.Controls.Add(Me.chbMountain)
        Me.grpFlags.Controls.Add(Me.chbCommando)
        Me.grpFlags.Controls.Add(Me.chbBorder)
        Me.grpFlags.Controls.Add(Me.chbNeedsRepair)
        Me.grpFlags.Controls.Add(Me.chbManual)
        Me.grpFlags.Controls.Add(Me.chbBeach)
        Me.grpFlags.Controls.Add(Me.chbRadar)
        Me.grpFlags.Controls.Add(Me.chbFlat)
        Me.grpFlags.Controls.Add(Me.chbAbandoned)
        Me.grpFlags.Controls.Add(Me.chbArtillery)
        Me.grpFlags.Controls.Add(Me.chbAmbush)
        Me.grpFlags.ForeColor = System.Drawing.Color.Black
        Me.grpFlags.Location = New System.Drawing.Point(774, 11)
        Me.grpFlags.Name = "grpFlags"
        Me.grpFlags.Size = New System.Drawing.Size(333, 223)
        Me.grpFlags.TabIndex = 3
        Me.grpFlags.TabStop = False
        Me.grpFlags.Text = "Flags"
        '
        'lblObjBasFlagInfo
        '
        Me.lblObjBasFlagInfo.AutoSize = True
        Me.lblObjBasFlagInfo.Location = New System.Drawing.Point(117, 203)
        Me.lblObjBasFlagInfo.Name = "lblObjBasFlagInfo"
        Me.lblObjBasFlagInfo.Size = New System.Drawing.Size(210, 13)
        Me.lblObjBasFlagInfo.TabIndex = 28
        Me.lblObjBasFlagInfo.Text = "(*) No code found actually doing something"
        '
        'lblObjFlagsInt
        '
        Me.lblObjFlagsInt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblObjFlagsInt.Location = New System.Drawing.Point(155, 20)
        Me.lblObjFlagsInt.Name = "lblObjFlagsInt"
        Me.lblObjFlagsInt.Size = New System.Drawing.Size(55, 18)
        Me.lblObjFlagsInt.TabIndex = 27
        '
        'chbEmpty2
        '
        Me.chbEmpty2.Location = New System.Drawing.Point(209, 178)
        Me.chbEmpty2.Name = "chbEmpty2"
        Me.chbEmpty2.Size = New System.Drawing.Size(67, 18)
        Me.chbEmpty2.TabIndex = 26
        Me.chbEmpty2.Text = "Empty 2"
        Me.chbEmpty2.UseVisualStyleBackColor = True
        '
        'chbEngineersAssigned
        '
        Me.chbEngineersAssigned.Location = New System.Drawing.Point(18, 178)
        Me.chbEngineersAssigned.Name = "chbEngineersAssigned"
        Me.chbEngineersAssigned.Size = New System.Drawing.Size(129, 18)
        Me.chbEngineersAssigned.TabIndex = 25
        Me.chbEngineersAssigned.Text = "Engineers Assigned"
        Me.chbEngineersAssigned.UseVisualStyleBackColor = True
        '
        'chbB2
        '
        Me.chbB2.Location = New System.Drawing.Point(18, 199)
        Me.chbB2.Name = "chbB2"
        Me.chbB2.Size = New System.Drawing.Size(41, 18)
        Me.chbB2.TabIndex = 24
        Me.chbB2.Text = "B2"
        Me.chbB2.UseVisualStyleBackColor = True
        '
        'chbB1
        '
        Me.chbB1.Location = New System.Drawing.Point(162, 178)
        Me.chbB1.Name = "chbB1"
        Me.chbB1.Size = New System.Drawing.Size(41, 18)
        Me.chbB1.TabIndex = 23
        Me.chbB1.Text = "B1"
        Me.chbB1.UseVisualStyleBackColor = True
        '
        'chbJammed
        '
        Me.chbJammed.Location = New System.Drawing.Point(116, 157)
        Me.chbJammed.Name = "chbJammed"
        Me.chbJammed.Size = New System.Drawing.Size(92, 18)
        Me.chbJammed.TabIndex = 22
        Me.chbJammed.Text = "Jammed"
        Me.chbJammed.UseVisualStyleBackColor = True
        '
        'chbB3
        '
        Me.chbB3.Location = New System.Drawing.Point(65, 199)
        Me.chbB3.Name = "chbB3"
        Me.chbB3.Size = New System.Drawing.Size(44, 18)
        Me.chbB3.TabIndex = 21
        Me.chbB3.Text = "B3"
        Me.chbB3.UseVisualStyleBackColor = True
        '
        'lblObjFlagsVal
        '
        Me.lblObjFlagsVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblObjFlagsVal.Location = New System.Drawing.Point(85, 20)
        Me.lblObjFlagsVal.Name = "lblObjFlagsVal"
        Me.lblObjFlagsVal.Size = New System.Drawing.Size(64, 18)
        Me.lblObjFlagsVal.TabIndex = 19
        '
        'lblObjFlags
        '
        Me.lblObjFlags.Location = New System.Drawing.Point(19, 22)
        Me.lblObjFlags.Name = "lblObjFlags"
        Me.lblObjFlags.Size = New System.Drawing.Size(64, 14)
        Me.lblObjFlags.TabIndex = 17
        Me.lblObjFlags.Text = "Obj Flags"
        Me.lblObjFlags.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chbGci
        '
        Me.chbGci.Location = New System.Drawing.Point(116, 71)
        Me.chbGci.Name = "chbGci"
        Me.chbGci.Size = New System.Drawing.Size(92, 18)
        Me.chbGci.TabIndex = 16
        Me.chbGci.Text = "GCI"
        Me.chbGci.UseVisualStyleBackColor = True
        '
        'chbNTCR
        '
        Me.chbNTCR.Location = New System.Drawing.Point(116, 92)
        Me.chbNTCR.Name = "chbNTCR"
        Me.chbNTCR.Size = New System.Drawing.Size(92, 18)
        Me.chbNTCR.TabIndex = 15
        Me.chbNTCR.Text = "NTCR"
        Me.chbNTCR.UseVisualStyleBackColor = True
        '
        'chbSam
        '
        Me.chbSam.Location = New System.Drawing.Point(18, 136)
        Me.chbSam.Name = "chbSam"
        Me.chbSam.Size = New System.Drawing.Size(92, 18)
        Me.chbSam.TabIndex = 14
        Me.chbSam.Text = "SAM"
        Me.chbSam.UseVisualStyleBackColor = True
        '
        'chb3rdLine
        '
        Me.chb3rdLine.Location = New System.Drawing.Point(18, 114)
        Me.chb3rdLine.Name = "chb3rdLine"
        Me.chb3rdLine.Size = New System.Drawing.Size(92, 18)
        Me.chb3rdLine.TabIndex = 13
        Me.chb3rdLine.Text = "3rd Line"
        Me.chb3rdLine.UseVisualStyleBackColor = True
        '
        'chb2ndLine
        '
        Me.chb2ndLine.Location = New System.Drawing.Point(18, 92)
        Me.chb2ndLine.Name = "chb2ndLine"
        Me.chb2ndLine.Size = New System.Drawing.Size(92, 18)
        Me.chb2ndLine.TabIndex = 12
        Me.chb2ndLine.Text = "2nd Line"
        Me.chb2ndLine.UseVisualStyleBackColor = True
        '
        'chbFrontline
        '
        Me.chbFrontline.Location = New System.Drawing.Point(18, 71)
        Me.chbFrontline.Name = "chbFrontline"
        Me.chbFrontline.Size = New System.Drawing.Size(92, 18)
        Me.chbFrontline.TabIndex = 11
        Me.chbFrontline.Text = "Frontline"
        Me.chbFrontline.UseVisualStyleBackColor = True
        '
        'chbMountain
        '
        Me.chbMountain.Location = New System.Drawing.Point(209, 114)
        Me.chbMountain.Name = "chbMountain"
        Me.chbMountain.Size = New System.Drawing.Size(92, 18)
        Me.chbMountain.TabIndex = 10
        Me.chbMountain.Text = "Mountain (*)"
        Me.chbMountain.UseVisualStyleBackColor = True
        '
        'chbCommando
        '
        Me.chbCommando.Location = New System.Drawing.Point(209, 92)
        Me.chbCommando.Name = "chbCommando"
        Me.chbCommando.Size = New System.Drawing.Size(92, 18)
        Me.chbCommando.TabIndex = 9
        Me.chbCommando.Text = "Commando (*)"
        Me.chbCommando.UseVisualStyleBackColor = True
        '
        'chbBorder
        '
        Me.chbBorder.Location = New System.Drawing.Point(209, 71)
        Me.chbBorder.Name = "chbBorder"
        Me.chbBorder.Size = New System.Drawing.Size(92, 18)
        Me.chbBorder.TabIndex = 8
        Me.chbBorder.Text = "Border (*)"
        Me.chbBorder.UseVisualStyleBackColor = True
        '
        'chbNeedsRepair
        '
        Me.chbNeedsRepair.Location = New System.Drawing.Point(116, 136)
        Me.chbNeedsRepair.Name = "chbNeedsRepair"
        Me.chbNeedsRepair.Size = New System.Drawing.Size(92, 18)
        Me.chbNeedsRepair.TabIndex = 7
        Me.chbNeedsRepair.Text = "Needs Repair"
        Me.chbNeedsRepair.UseVisualStyleBackColor = True
        '
        'chbManual
        '
        Me.chbManual.Location = New System.Drawing.Point(18, 50)
        Me.chbManual.Name = "chbManual"
        Me.chbManual.Size = New System.Drawing.Size(92, 18)
        Me.chbManual.TabIndex = 6
        Me.chbManual.Text = "Manual"
        Me.chbManual.UseVisualStyleBackColor = True
        '
        'chbBeach
        '
        Me.chbBeach.Location = New System.Drawing.Point(209, 136)
        Me.chbBeach.Name = "chbBeach"
        Me.chbBeach.Size = New System.Drawing.Size(92, 18)
        Me.chbBeach.TabIndex = 5
        Me.chbBeach.Text = "Beach (*)"
        Me.chbBeach.UseVisualStyleBackColor = True
        '
        'chbRadar
        '
        Me.chbRadar.Location = New System.Drawing.Point(116, 50)
        Me.chbRadar.Name = "chbRadar"
        Me.chbRadar.Size = New System.Drawing.Size(92, 18)
        Me.chbRadar.TabIndex = 4
        Me.chbRadar.Text = "Radar"
        Me.chbRadar.UseVisualStyleBackColor = True
        '
        'chbFlat
        '
        Me.chbFlat.Location = New System.Drawing.Point(209, 157)
        Me.chbFlat.Name = "chbFlat"
        Me.chbFlat.Size = New System.Drawing.Size(92, 18)
        Me.chbFlat.TabIndex = 3
        Me.chbFlat.Text = "Flat (*)"
        Me.chbFlat.UseVisualStyleBackColor = True
        '
        'chbAbandoned
        '
        Me.chbAbandoned.Location = New System.Drawing.Point(116, 114)
        Me.chbAbandoned.Name = "chbAbandoned"
        Me.chbAbandoned.Size = New System.Drawing.Size(92, 18)
        Me.chbAbandoned.TabIndex = 2
        Me.chbAbandoned.Text = "Abandoned"
        Me.chbAbandoned.UseVisualStyleBackColor = True
        '
        'chbArtillery
        '
        Me.chbArtillery.Location = New System.Drawing.Point(18, 157)
        Me.chbArtillery.Name = "chbArtillery"
        Me.chbArtillery.Size = New System.Drawing.Size(92, 18)
        Me.chbArtillery.TabIndex = 1
        Me.chbArtillery.Text = "Artillery"
        Me.chbArtillery.UseVisualStyleBackColor = True
        '
        'chbAmbush
        '
        Me.chbAmbush.Location = New System.Drawing.Point(209, 50)
        Me.chbAmbush.Name = "chbAmbush"
        Me.chbAmbush.Size = New System.Drawing.Size(92, 18)
        Me.chbAmbush.TabIndex = 0
        Me.chbAmbush.Text = "Ambush (*)"
        Me.chbAmbush.UseVisualStyleBackColor = True
        '
        'lblBaseFlagsVal
        '
        Me.lblBaseFlagsVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseFlagsVal.Location = New System.Drawing.Point(83, 21)
        Me.lblBaseFlagsVal.Name = "lblBaseFlagsVal"
        Me.lblBaseFlagsVal.Size = New System.Drawing.Size(64, 15)
        Me.lblBaseFlagsVal.TabIndex = 20
        '
        'lblBaseFlags
        '
        Me.lblBaseFlags.Location = New System.Drawing.Point(13, 22)
        Me.lblBaseFlags.Name = "lblBaseFlags"
        Me.lblBaseFlags.Size = New System.Drawing.Size(64, 14)
        Me.lblBaseFlags.TabIndex = 18
        Me.lblBaseFlags.Text = "Base Flags"
        Me.lblBaseFlags.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpBaseFlags
        '
        Me.grpBaseFlags.Controls.Add(Me.txtBaseFlagsInt)
        Me.grpBaseFlags.Controls.Add(Me.chbInterest)
        Me.grpBaseFlags.Controls.Add(Me.chbHasTcn)
        Me.grpBaseFlags.Controls.Add(Me.chbAggregate)
        Me.grpBaseFlags.Controls.Add(Me.chbReservedOnly)
        Me.grpBaseFlags.Controls.Add(Me.chbInSimList)
        Me.grpBaseFlags.Controls.Add(Me.chbHasDelta)
        Me.grpBaseFlags.Controls.Add(Me.chbInPackage)
        Me.grpBaseFlags.Controls.Add(Me.chbAwake)
        Me.grpBaseFlags.Controls.Add(Me.lblBaseFlagsVal)
        Me.grpBaseFlags.Controls.Add(Me.chbChecked)
        Me.grpBaseFlags.Controls.Add(Me.lblBaseFlags)
        Me.grpBaseFlags.Controls.Add(Me.chbBaseEmitting)
        Me.grpBaseFlags.Controls.Add(Me.chbBaseJammed)
        Me.grpBaseFlags.ForeColor = System.Drawing.Color.Black
        Me.grpBaseFlags.Location = New System.Drawing.Point(774, 240)
        Me.grpBaseFlags.Name = "grpBaseFlags"
        Me.grpBaseFlags.Size = New System.Drawing.Size(333, 91)
        Me.grpBaseFlags.TabIndex = 27
        Me.grpBaseFlags.TabStop = False
        Me.grpBaseFlags.Text = "Base Flags"
        '
        'txtBaseFlagsInt
        '
        Me.txtBaseFlagsInt.Location = New System.Drawing.Point(155, 19)
        Me.txtBaseFlagsInt.Name = "txtBaseFlagsInt"
        Me.txtBaseFlagsInt.Size = New System.Drawing.Size(55, 20)
        Me.txtBaseFlagsInt.TabIndex = 31
        '
        'chbInterest
        '
        Me.chbInterest.Location = New System.Drawing.Point(116, 69)
        Me.chbInterest.Name = "chbInterest"
        Me.chbInterest.Size = New System.Drawing.Size(81, 18)
        Me.chbInterest.TabIndex = 36
        Me.chbInterest.Text = "Interest"
        Me.chbInterest.UseVisualStyleBackColor = True
        Me.chbInterest.Visible = False
        '
        'chbHasTcn
        '
        Me.chbHasTcn.Location = New System.Drawing.Point(116, 140)
        Me.chbHasTcn.Name = "chbHasTcn"
        Me.chbHasTcn.Size = New System.Drawing.Size(81, 18)
        Me.chbHasTcn.TabIndex = 33
        Me.chbHasTcn.Text = "Has TACAN"
        Me.chbHasTcn.UseVisualStyleBackColor = True
        Me.chbHasTcn.Visible = False
        '
        'chbAggregate
        '
        Me.chbAggregate.Location = New System.Drawing.Point(116, 119)
        Me.chbAggregate.Name = "chbAggregate"
        Me.chbAggregate.Size = New System.Drawing.Size(81, 18)
        Me.chbAggregate.TabIndex = 32
        Me.chbAggregate.Text = "Aggregate"
        Me.chbAggregate.UseVisualStyleBackColor = True
        Me.chbAggregate.Visible = False
        '
        'chbReservedOnly
        '
        Me.chbReservedOnly.Location = New System.Drawing.Point(116, 97)
        Me.chbReservedOnly.Name = "chbReservedOnly"
        Me.chbReservedOnly.Size = New System.Drawing.Size(81, 18)
        Me.chbReservedOnly.TabIndex = 31
        Me.chbReservedOnly.Text = "Reserved Only"
        Me.chbReservedOnly.UseVisualStyleBackColor = True
        Me.chbReservedOnly.Visible = False
        '
        'chbInSimList
        '
        Me.chbInSimList.Location = New System.Drawing.Point(18, 162)
        Me.chbInSimList.Name = "chbInSimList"
        Me.chbInSimList.Size = New System.Drawing.Size(81, 18)
        Me.chbInSimList.TabIndex = 29
        Me.chbInSimList.Text = "In Sim List"
        Me.chbInSimList.UseVisualStyleBackColor = True
        Me.chbInSimList.Visible = False
        '
        'chbHasDelta
        '
        Me.chbHasDelta.Location = New System.Drawing.Point(18, 140)
        Me.chbHasDelta.Name = "chbHasDelta"
        Me.chbHasDelta.Size = New System.Drawing.Size(81, 18)
        Me.chbHasDelta.TabIndex = 28
        Me.chbHasDelta.Text = "Has Delta"
        Me.chbHasDelta.UseVisualStyleBackColor = True
        Me.chbHasDelta.Visible = False
        '
        'chbInPackage
        '
        Me.chbInPackage.Location = New System.Drawing.Point(18, 119)
        Me.chbInPackage.Name = "chbInPackage"
        Me.chbInPackage.Size = New System.Drawing.Size(81, 18)
        Me.chbInPackage.TabIndex = 27
        Me.chbInPackage.Text = "In Package"
        Me.chbInPackage.UseVisualStyleBackColor = True
        Me.chbInPackage.Visible = False
        '
        'chbAwake
        '
        Me.chbAwake.Location = New System.Drawing.Point(18, 97)
        Me.chbAwake.Name = "chbAwake"
        Me.chbAwake.Size = New System.Drawing.Size(81, 18)
        Me.chbAwake.TabIndex = 26
        Me.chbAwake.Text = "Awake"
        Me.chbAwake.UseVisualStyleBackColor = True
        Me.chbAwake.Visible = False
        '
        'chbChecked
        '
        Me.chbChecked.Location = New System.Drawing.Point(18, 69)
        Me.chbChecked.Name = "chbChecked"
        Me.chbChecked.Size = New System.Drawing.Size(81, 18)
        Me.chbChecked.TabIndex = 25
        Me.chbChecked.Text = "Checked"
        Me.chbChecked.UseVisualStyleBackColor = True
        Me.chbChecked.Visible = False
        '
        'chbBaseEmitting
        '
        Me.chbBaseEmitting.Location = New System.Drawing.Point(18, 47)
        Me.chbBaseEmitting.Name = "chbBaseEmitting"
        Me.chbBaseEmitting.Size = New System.Drawing.Size(81, 18)
        Me.chbBaseEmitting.TabIndex = 24
        Me.chbBaseEmitting.Text = "Emitting"
        Me.chbBaseEmitting.UseVisualStyleBackColor = True
        '
        'chbBaseJammed
        '
        Me.chbBaseJammed.Location = New System.Drawing.Point(116, 47)
        Me.chbBaseJammed.Name = "chbBaseJammed"
        Me.chbBaseJammed.Size = New System.Drawing.Size(81, 18)
        Me.chbBaseJammed.TabIndex = 23
        Me.chbBaseJammed.Text = "Jammed"
        Me.chbBaseJammed.UseVisualStyleBackColor = True
        '
        'lblBaseFlagsInfo
        '
        Me.lblBaseFlagsInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseFlagsInfo.Location = New System.Drawing.Point(774, 338)
        Me.lblBaseFlagsInfo.Name = "lblBaseFlagsInfo"
        Me.lblBaseFlagsInfo.Size = New System.Drawing.Size(253, 19)
        Me.lblBaseFlagsInfo.TabIndex = 37
        Me.lblBaseFlagsInfo.Text = "Only touch these if you know what you are doing!"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(939, 775)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnViewObj
        '
        Me.btnViewObj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewObj.Location = New System.Drawing.Point(256, 378)
        Me.btnViewObj.Name = "btnViewObj"
        Me.btnViewObj.Size = New System.Drawing.Size(194, 28)
        Me.btnViewObj.TabIndex = 5
        Me.btnViewObj.Text = "View Features"
        Me.btnViewObj.UseVisualStyleBackColor = True
        '
        'grpName
        '
        Me.grpName.Controls.Add(Me.txtName)
        Me.grpName.Controls.Add(Me.lblNameId)
        Me.grpName.Controls.Add(Me.cboParentId)
        Me.grpName.Controls.Add(Me.lblTNameVal)
        Me.grpName.Controls.Add(Me.lblParentIdInfo)
        Me.grpName.Controls.Add(Me.lblParentId)
        Me.grpName.Controls.Add(Me.lblTName)
        Me.grpName.Controls.Add(Me.cboName)
        Me.grpName.ForeColor = System.Drawing.Color.Black
        Me.grpName.Location = New System.Drawing.Point(467, 11)
        Me.grpName.Name = "grpName"
        Me.grpName.Size = New System.Drawing.Size(301, 102)
        Me.grpName.TabIndex = 6
        Me.grpName.TabStop = False
        Me.grpName.Text = "Names"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(69, 17)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(223, 20)
        Me.txtName.TabIndex = 22
        '
        'lblNameId
        '
        Me.lblNameId.Location = New System.Drawing.Point(4, 20)
        Me.lblNameId.Name = "lblNameId"
        Me.lblNameId.Size = New System.Drawing.Size(64, 14)
        Me.lblNameId.TabIndex = 21
        Me.lblNameId.Text = "NameId"
        Me.lblNameId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboParentId
        '
        Me.cboParentId.FormattingEnabled = True
        Me.cboParentId.Location = New System.Drawing.Point(69, 73)
        Me.cboParentId.Name = "cboParentId"
        Me.cboParentId.Size = New System.Drawing.Size(70, 21)
        Me.cboParentId.TabIndex = 20
        '
        'lblTNameVal
        '
        Me.lblTNameVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTNameVal.Location = New System.Drawing.Point(69, 43)
        Me.lblTNameVal.Name = "lblTNameVal"
        Me.lblTNameVal.Size = New System.Drawing.Size(223, 19)
        Me.lblTNameVal.TabIndex = 19
        Me.lblTNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParentIdInfo
        '
        Me.lblParentIdInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParentIdInfo.Location = New System.Drawing.Point(143, 74)
        Me.lblParentIdInfo.Name = "lblParentIdInfo"
        Me.lblParentIdInfo.Size = New System.Drawing.Size(149, 19)
        Me.lblParentIdInfo.TabIndex = 18
        Me.lblParentIdInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParentId
        '
        Me.lblParentId.Location = New System.Drawing.Point(12, 77)
        Me.lblParentId.Name = "lblParentId"
        Me.lblParentId.Size = New System.Drawing.Size(57, 14)
        Me.lblParentId.TabIndex = 17
        Me.lblParentId.Text = "Parent ID"
        Me.lblParentId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTName
        '
        Me.lblTName.Location = New System.Drawing.Point(20, 45)
        Me.lblTName.Name = "lblTName"
        Me.lblTName.Size = New System.Drawing.Size(49, 14)
        Me.lblTName.TabIndex = 2
        Me.lblTName.Text = "TName"
        Me.lblTName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboName
        '
        Me.cboName.FormattingEnabled = True
        Me.cboName.Location = New System.Drawing.Point(69, 17)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(223, 21)
        Me.cboName.TabIndex = 1
        '
        'grpTypeInfo
        '
        Me.grpTypeInfo.Controls.Add(Me.lblOcdNr)
        Me.grpTypeInfo.Controls.Add(Me.txtOcdId)
        Me.grpTypeInfo.Controls.Add(Me.lblType)
        Me.grpTypeInfo.Controls.Add(Me.cboType)
        Me.grpTypeInfo.Controls.Add(Me.lblSubType)
        Me.grpTypeInfo.Controls.Add(Me.lblOcdId)
        Me.grpTypeInfo.Controls.Add(Me.cboSubType)
        Me.grpTypeInfo.ForeColor = System.Drawing.Color.Black
        Me.grpTypeInfo.Location = New System.Drawing.Point(12, 251)
        Me.grpTypeInfo.Name = "grpTypeInfo"
        Me.grpTypeInfo.Size = New System.Drawing.Size(236, 123)
        Me.grpTypeInfo.TabIndex = 7
        Me.grpTypeInfo.TabStop = False
        Me.grpTypeInfo.Text = "Type Info"
        '
        'lblOcdNr
        '
        Me.lblOcdNr.Location = New System.Drawing.Point(128, 22)
        Me.lblOcdNr.Name = "lblOcdNr"
        Me.lblOcdNr.Size = New System.Drawing.Size(97, 14)
        Me.lblOcdNr.TabIndex = 16
        Me.lblOcdNr.Text = "..."
        '
        'lblTile
        '
        Me.lblTile.Location = New System.Drawing.Point(448, 56)
        Me.lblTile.Name = "lblTile"
        Me.lblTile.Size = New System.Drawing.Size(38, 16)
        Me.lblTile.TabIndex = 31
        Me.lblTile.Text = "Tile:"
        Me.lblTile.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTileVal
        '
        Me.lblTileVal.Location = New System.Drawing.Point(489, 56)
        Me.lblTileVal.Name = "lblTileVal"
        Me.lblTileVal.Size = New System.Drawing.Size(142, 16)
        Me.lblTileVal.TabIndex = 30
        Me.lblTileVal.Text = "Move mouse over a tile"
        '
        'picTileB1
        '
        Me.picTileB1.BackColor = System.Drawing.Color.White
        Me.picTileB1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileB1.Location = New System.Drawing.Point(35, 139)
        Me.picTileB1.Name = "picTileB1"
        Me.picTileB1.Size = New System.Drawing.Size(128, 128)
        Me.picTileB1.TabIndex = 39
        Me.picTileB1.TabStop = False
        '
        'grpRadar
        '
        Me.grpRadar.Controls.Add(Me.btnRadFull)
        Me.grpRadar.Controls.Add(Me.btnCalRad)
        Me.grpRadar.Controls.Add(Me.chbHasRadarData)
        Me.grpRadar.Controls.Add(Me.grpRadarMetrics)
        Me.grpRadar.ForeColor = System.Drawing.Color.Black
        Me.grpRadar.Location = New System.Drawing.Point(467, 119)
        Me.grpRadar.Name = "grpRadar"
        Me.grpRadar.Size = New System.Drawing.Size(301, 213)
        Me.grpRadar.TabIndex = 8
        Me.grpRadar.TabStop = False
        Me.grpRadar.Text = "Radar"
        '
        'btnRadFull
        '
        Me.btnRadFull.Location = New System.Drawing.Point(243, 11)
        Me.btnRadFull.Name = "btnRadFull"
        Me.btnRadFull.Size = New System.Drawing.Size(52, 21)
        Me.btnRadFull.TabIndex = 30
        Me.btnRadFull.Text = "100%"
        Me.btnRadFull.UseVisualStyleBackColor = True
        '
        'btnCalRad
        '
        Me.btnCalRad.Location = New System.Drawing.Point(137, 11)
        Me.btnCalRad.Name = "btnCalRad"
        Me.btnCalRad.Size = New System.Drawing.Size(75, 21)
        Me.btnCalRad.TabIndex = 29
        Me.btnCalRad.Text = "CalRad"
        Me.btnCalRad.UseVisualStyleBackColor = True
        '
        'chbHasRadarData
        '
        Me.chbHasRadarData.Location = New System.Drawing.Point(24, 15)
        Me.chbHasRadarData.Name = "chbHasRadarData"
        Me.chbHasRadarData.Size = New System.Drawing.Size(107, 16)
        Me.chbHasRadarData.TabIndex = 28
        Me.chbHasRadarData.Text = "has Radar Data"
        Me.chbHasRadarData.UseVisualStyleBackColor = True
        '
        'grpRadarMetrics
        '
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo8)
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo7)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad0)
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo6)
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo5)
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo4)
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo3)
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo2)
        Me.grpRadarMetrics.Controls.Add(Me.lblRadInfo1)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar0)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad1)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad2)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad7)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar1)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar5)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad3)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad6)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar2)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar4)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad4)
        Me.grpRadarMetrics.Controls.Add(Me.lblRad5)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar3)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar7)
        Me.grpRadarMetrics.Controls.Add(Me.txtRadar6)
        Me.grpRadarMetrics.ForeColor = System.Drawing.Color.Black
        Me.grpRadarMetrics.Location = New System.Drawing.Point(6, 32)
        Me.grpRadarMetrics.Name = "grpRadarMetrics"
        Me.grpRadarMetrics.Size = New System.Drawing.Size(289, 176)
        Me.grpRadarMetrics.TabIndex = 20
        Me.grpRadarMetrics.TabStop = False
        Me.grpRadarMetrics.Text = "Radar Metrics"
        '
        'lblRadInfo8
        '
        Me.lblRadInfo8.Location = New System.Drawing.Point(39, 135)
        Me.lblRadInfo8.Name = "lblRadInfo8"
        Me.lblRadInfo8.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo8.TabIndex = 27
        Me.lblRadInfo8.Text = "180-225deg"
        '
        'lblRadInfo7
        '
        Me.lblRadInfo7.Location = New System.Drawing.Point(39, 96)
        Me.lblRadInfo7.Name = "lblRadInfo7"
        Me.lblRadInfo7.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo7.TabIndex = 26
        Me.lblRadInfo7.Text = "225-270deg"
        '
        'lblRad0
        '
        Me.lblRad0.Location = New System.Drawing.Point(152, 154)
        Me.lblRad0.Name = "lblRad0"
        Me.lblRad0.Size = New System.Drawing.Size(20, 12)
        Me.lblRad0.TabIndex = 19
        Me.lblRad0.Text = "0"
        Me.lblRad0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRadInfo6
        '
        Me.lblRadInfo6.Location = New System.Drawing.Point(39, 57)
        Me.lblRadInfo6.Name = "lblRadInfo6"
        Me.lblRadInfo6.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo6.TabIndex = 25
        Me.lblRadInfo6.Text = "335-270deg"
        '
        'lblRadInfo5
        '
        Me.lblRadInfo5.Location = New System.Drawing.Point(39, 16)
        Me.lblRadInfo5.Name = "lblRadInfo5"
        Me.lblRadInfo5.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo5.TabIndex = 24
        Me.lblRadInfo5.Text = "360-335deg"
        '
        'lblRadInfo4
        '
        Me.lblRadInfo4.Location = New System.Drawing.Point(182, 16)
        Me.lblRadInfo4.Name = "lblRadInfo4"
        Me.lblRadInfo4.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo4.TabIndex = 23
        Me.lblRadInfo4.Text = "000-045deg"
        '
        'lblRadInfo3
        '
        Me.lblRadInfo3.Location = New System.Drawing.Point(182, 57)
        Me.lblRadInfo3.Name = "lblRadInfo3"
        Me.lblRadInfo3.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo3.TabIndex = 22
        Me.lblRadInfo3.Text = "045-090deg"
        '
        'lblRadInfo2
        '
        Me.lblRadInfo2.Location = New System.Drawing.Point(183, 96)
        Me.lblRadInfo2.Name = "lblRadInfo2"
        Me.lblRadInfo2.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo2.TabIndex = 21
        Me.lblRadInfo2.Text = "090-135deg"
        '
        'lblRadInfo1
        '
        Me.lblRadInfo1.Location = New System.Drawing.Point(183, 135)
        Me.lblRadInfo1.Name = "lblRadInfo1"
        Me.lblRadInfo1.Size = New System.Drawing.Size(66, 15)
        Me.lblRadInfo1.TabIndex = 20
        Me.lblRadInfo1.Text = "135-180deg"
        '
        'txtRadar0
        '
        Me.txtRadar0.Location = New System.Drawing.Point(178, 151)
        Me.txtRadar0.Name = "txtRadar0"
        Me.txtRadar0.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar0.TabIndex = 4
        '
        'lblRad1
        '
        Me.lblRad1.Location = New System.Drawing.Point(152, 115)
        Me.lblRad1.Name = "lblRad1"
        Me.lblRad1.Size = New System.Drawing.Size(20, 12)
        Me.lblRad1.TabIndex = 5
        Me.lblRad1.Text = "1"
        Me.lblRad1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRad2
        '
        Me.lblRad2.Location = New System.Drawing.Point(152, 76)
        Me.lblRad2.Name = "lblRad2"
        Me.lblRad2.Size = New System.Drawing.Size(20, 12)
        Me.lblRad2.TabIndex = 7
        Me.lblRad2.Text = "2"
        Me.lblRad2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRad7
        '
        Me.lblRad7.Location = New System.Drawing.Point(12, 154)
        Me.lblRad7.Name = "lblRad7"
        Me.lblRad7.Size = New System.Drawing.Size(20, 12)
        Me.lblRad7.TabIndex = 17
        Me.lblRad7.Text = "7"
        Me.lblRad7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRadar1
        '
        Me.txtRadar1.Location = New System.Drawing.Point(178, 112)
        Me.txtRadar1.Name = "txtRadar1"
        Me.txtRadar1.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar1.TabIndex = 6
        '
        'txtRadar5
        '
        Me.txtRadar5.Location = New System.Drawing.Point(33, 73)
        Me.txtRadar5.Name = "txtRadar5"
        Me.txtRadar5.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar5.TabIndex = 14
        '
        'lblRad3
        '
        Me.lblRad3.Location = New System.Drawing.Point(152, 34)
        Me.lblRad3.Name = "lblRad3"
        Me.lblRad3.Size = New System.Drawing.Size(20, 12)
        Me.lblRad3.TabIndex = 9
        Me.lblRad3.Text = "3"
        Me.lblRad3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRad6
        '
        Me.lblRad6.Location = New System.Drawing.Point(12, 115)
        Me.lblRad6.Name = "lblRad6"
        Me.lblRad6.Size = New System.Drawing.Size(20, 12)
        Me.lblRad6.TabIndex = 15
        Me.lblRad6.Text = "6"
        Me.lblRad6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRadar2
        '
        Me.txtRadar2.Location = New System.Drawing.Point(177, 73)
        Me.txtRadar2.Name = "txtRadar2"
        Me.txtRadar2.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar2.TabIndex = 8
        '
        'txtRadar4
        '
        Me.txtRadar4.Location = New System.Drawing.Point(33, 32)
        Me.txtRadar4.Name = "txtRadar4"
        Me.txtRadar4.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar4.TabIndex = 12
        '
        'lblRad4
        '
        Me.lblRad4.Location = New System.Drawing.Point(12, 34)
        Me.lblRad4.Name = "lblRad4"
        Me.lblRad4.Size = New System.Drawing.Size(20, 12)
        Me.lblRad4.TabIndex = 11
        Me.lblRad4.Text = "4"
        Me.lblRad4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRad5
        '
        Me.lblRad5.Location = New System.Drawing.Point(12, 76)
        Me.lblRad5.Name = "lblRad5"
        Me.lblRad5.Size = New System.Drawing.Size(20, 12)
        Me.lblRad5.TabIndex = 13
        Me.lblRad5.Text = "5"
        Me.lblRad5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRadar3
        '
        Me.txtRadar3.Location = New System.Drawing.Point(177, 32)
        Me.txtRadar3.Name = "txtRadar3"
        Me.txtRadar3.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar3.TabIndex = 10
        '
        'txtRadar7
        '
        Me.txtRadar7.Location = New System.Drawing.Point(33, 151)
        Me.txtRadar7.Name = "txtRadar7"
        Me.txtRadar7.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar7.TabIndex = 18
        '
        'txtRadar6
        '
        Me.txtRadar6.Location = New System.Drawing.Point(33, 112)
        Me.txtRadar6.Name = "txtRadar6"
        Me.txtRadar6.Size = New System.Drawing.Size(100, 20)
        Me.txtRadar6.TabIndex = 16
        '
        'grpSupply
        '
        Me.grpSupply.Controls.Add(Me.txtLosses)
        Me.grpSupply.Controls.Add(Me.lblLosses)
        Me.grpSupply.Controls.Add(Me.txtLastRepair)
        Me.grpSupply.Controls.Add(Me.txtSupply)
        Me.grpSupply.Controls.Add(Me.lblLastRepair)
        Me.grpSupply.Controls.Add(Me.lblSupply)
        Me.grpSupply.Controls.Add(Me.txtFuel)
        Me.grpSupply.Controls.Add(Me.lblFuel)
        Me.grpSupply.ForeColor = System.Drawing.Color.Black
        Me.grpSupply.Location = New System.Drawing.Point(256, 251)
        Me.grpSupply.Name = "grpSupply"
        Me.grpSupply.Size = New System.Drawing.Size(194, 123)
        Me.grpSupply.TabIndex = 9
        Me.grpSupply.TabStop = False
        Me.grpSupply.Text = "Supply"
        '
        'txtLosses
        '
        Me.txtLosses.Location = New System.Drawing.Point(93, 70)
        Me.txtLosses.Name = "txtLosses"
        Me.txtLosses.Size = New System.Drawing.Size(61, 20)
        Me.txtLosses.TabIndex = 26
        '
        'lblLosses
        '
        Me.lblLosses.Location = New System.Drawing.Point(48, 72)
        Me.lblLosses.Name = "lblLosses"
        Me.lblLosses.Size = New System.Drawing.Size(44, 14)
        Me.lblLosses.TabIndex = 27
        Me.lblLosses.Text = "Losses"
        Me.lblLosses.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLastRepair
        '
        Me.txtLastRepair.Location = New System.Drawing.Point(93, 93)
        Me.txtLastRepair.Name = "txtLastRepair"
        Me.txtLastRepair.Size = New System.Drawing.Size(61, 20)
        Me.txtLastRepair.TabIndex = 28
        '
        'txtSupply
        '
        Me.txtSupply.Location = New System.Drawing.Point(93, 45)
        Me.txtSupply.Name = "txtSupply"
        Me.txtSupply.Size = New System.Drawing.Size(61, 20)
        Me.txtSupply.TabIndex = 22
        '
        'lblLastRepair
        '
        Me.lblLastRepair.Location = New System.Drawing.Point(23, 96)
        Me.lblLastRepair.Name = "lblLastRepair"
        Me.lblLastRepair.Size = New System.Drawing.Size(69, 14)
        Me.lblLastRepair.TabIndex = 29
        Me.lblLastRepair.Text = "Last Repair"
        Me.lblLastRepair.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSupply
        '
        Me.lblSupply.Location = New System.Drawing.Point(48, 48)
        Me.lblSupply.Name = "lblSupply"
        Me.lblSupply.Size = New System.Drawing.Size(44, 14)
        Me.lblSupply.TabIndex = 23
        Me.lblSupply.Text = "Supply"
        Me.lblSupply.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFuel
        '
        Me.txtFuel.Location = New System.Drawing.Point(93, 21)
        Me.txtFuel.Name = "txtFuel"
        Me.txtFuel.Size = New System.Drawing.Size(61, 20)
        Me.txtFuel.TabIndex = 20
        '
        'lblFuel
        '
        Me.lblFuel.Location = New System.Drawing.Point(48, 24)
        Me.lblFuel.Name = "lblFuel"
        Me.lblFuel.Size = New System.Drawing.Size(44, 14)
        Me.lblFuel.TabIndex = 21
        Me.lblFuel.Text = "Fuel"
        Me.lblFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpSpot
        '
        Me.grpSpot.Controls.Add(Me.txtSpotted)
        Me.grpSpot.Controls.Add(Me.lblSpotted)
        Me.grpSpot.Controls.Add(Me.txtSpotTime)
        Me.grpSpot.Controls.Add(Me.lblSpotTime)
        Me.grpSpot.ForeColor = System.Drawing.Color.Black
        Me.grpSpot.Location = New System.Drawing.Point(12, 380)
        Me.grpSpot.Name = "grpSpot"
        Me.grpSpot.Size = New System.Drawing.Size(236, 72)
        Me.grpSpot.TabIndex = 10
        Me.grpSpot.TabStop = False
        Me.grpSpot.Text = "Spot"
        '
        'txtSpotted
        '
        Me.txtSpotted.Location = New System.Drawing.Point(74, 42)
        Me.txtSpotted.Name = "txtSpotted"
        Me.txtSpotted.Size = New System.Drawing.Size(113, 20)
        Me.txtSpotted.TabIndex = 26
        '
        'lblSpotted
        '
        Me.lblSpotted.Location = New System.Drawing.Point(18, 45)
        Me.lblSpotted.Name = "lblSpotted"
        Me.lblSpotted.Size = New System.Drawing.Size(55, 14)
        Me.lblSpotted.TabIndex = 27
        Me.lblSpotted.Text = "Spotted"
        Me.lblSpotted.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSpotTime
        '
        Me.txtSpotTime.Location = New System.Drawing.Point(74, 18)
        Me.txtSpotTime.Name = "txtSpotTime"
        Me.txtSpotTime.Size = New System.Drawing.Size(113, 20)
        Me.txtSpotTime.TabIndex = 24
        '
        'lblSpotTime
        '
        Me.lblSpotTime.Location = New System.Drawing.Point(18, 20)
        Me.lblSpotTime.Name = "lblSpotTime"
        Me.lblSpotTime.Size = New System.Drawing.Size(55, 14)
        Me.lblSpotTime.TabIndex = 25
        Me.lblSpotTime.Text = "Spot Time"
        Me.lblSpotTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpLinks
        '
        Me.grpLinks.Controls.Add(Me.lblMaxLinks)
        Me.grpLinks.Controls.Add(Me.btnDelAllLinks)
        Me.grpLinks.Controls.Add(Me.btnAddLink)
        Me.grpLinks.Controls.Add(Me.dgvObjLinks)
        Me.grpLinks.ForeColor = System.Drawing.Color.Black
        Me.grpLinks.Location = New System.Drawing.Point(12, 516)
        Me.grpLinks.Name = "grpLinks"
        Me.grpLinks.Size = New System.Drawing.Size(871, 267)
        Me.grpLinks.TabIndex = 11
        Me.grpLinks.TabStop = False
        Me.grpLinks.Text = "Links"
        '
        'lblMaxLinks
        '
        Me.lblMaxLinks.AutoSize = True
        Me.lblMaxLinks.Location = New System.Drawing.Point(115, 25)
        Me.lblMaxLinks.Name = "lblMaxLinks"
        Me.lblMaxLinks.Size = New System.Drawing.Size(64, 13)
        Me.lblMaxLinks.TabIndex = 3
        Me.lblMaxLinks.Text = "Max 8 Links"
        '
        'btnDelAllLinks
        '
        Me.btnDelAllLinks.Location = New System.Drawing.Point(199, 21)
        Me.btnDelAllLinks.Name = "btnDelAllLinks"
        Me.btnDelAllLinks.Size = New System.Drawing.Size(94, 21)
        Me.btnDelAllLinks.TabIndex = 2
        Me.btnDelAllLinks.Text = "Delete All Links"
        Me.btnDelAllLinks.UseVisualStyleBackColor = True
        '
        'btnAddLink
        '
        Me.btnAddLink.Location = New System.Drawing.Point(15, 21)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(94, 21)
        Me.btnAddLink.TabIndex = 1
        Me.btnAddLink.Text = "Add New Link"
        Me.btnAddLink.UseVisualStyleBackColor = True
        '
        'dgvObjLinks
        '
        Me.dgvObjLinks.AllowUserToAddRows = False
        Me.dgvObjLinks.AllowUserToDeleteRows = False
        Me.dgvObjLinks.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvObjLinks.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvObjLinks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvObjLinks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.objLinkNr, Me.objLinkName, Me.objLinkNode, Me.clmDist, Me.objLinkStatic, Me.objLinkFoot, Me.objLinkWheeled, Me.objLinkTracked, Me.objLinkLowAir, Me.objLinkAir, Me.objLinkNaval, Me.objLinkRail, Me.objLinkEmpty})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvObjLinks.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvObjLinks.Location = New System.Drawing.Point(9, 48)
        Me.dgvObjLinks.Name = "dgvObjLinks"
        Me.dgvObjLinks.ReadOnly = True
        Me.dgvObjLinks.RowHeadersVisible = False
        Me.dgvObjLinks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvObjLinks.Size = New System.Drawing.Size(852, 210)
        Me.dgvObjLinks.TabIndex = 0
        '
        'objLinkNr
        '
        Me.objLinkNr.HeaderText = "Nr"
        Me.objLinkNr.Name = "objLinkNr"
        Me.objLinkNr.ReadOnly = True
        Me.objLinkNr.Width = 30
        '
        'objLinkName
        '
        Me.objLinkName.HeaderText = "Name"
        Me.objLinkName.Name = "objLinkName"
        Me.objLinkName.ReadOnly = True
        Me.objLinkName.Width = 200
        '
        'objLinkNode
        '
        Me.objLinkNode.HeaderText = "Node"
        Me.objLinkNode.Name = "objLinkNode"
        Me.objLinkNode.ReadOnly = True
        Me.objLinkNode.Width = 60
        '
        'clmDist
        '
        Me.clmDist.HeaderText = "Trk/Dist"
        Me.clmDist.Name = "clmDist"
        Me.clmDist.ReadOnly = True
        Me.clmDist.Width = 90
        '
        'objLinkStatic
        '
        Me.objLinkStatic.HeaderText = "Static"
        Me.objLinkStatic.Name = "objLinkStatic"
        Me.objLinkStatic.ReadOnly = True
        Me.objLinkStatic.Width = 70
        '
        'objLinkFoot
        '
        Me.objLinkFoot.HeaderText = "Foot"
        Me.objLinkFoot.Name = "objLinkFoot"
        Me.objLinkFoot.ReadOnly = True
        Me.objLinkFoot.Width = 70
        '
        'objLinkWheeled
        '
        Me.objLinkWheeled.HeaderText = "Wheeled"
        Me.objLinkWheeled.Name = "objLinkWheeled"
        Me.objLinkWheeled.ReadOnly = True
        Me.objLinkWheeled.Width = 70
        '
        'objLinkTracked
        '
        Me.objLinkTracked.HeaderText = "Tracked"
        Me.objLinkTracked.Name = "objLinkTracked"
        Me.objLinkTracked.ReadOnly = True
        Me.objLinkTracked.Width = 70
        '
        'objLinkLowAir
        '
        Me.objLinkLowAir.HeaderText = "Low Air"
        Me.objLinkLowAir.Name = "objLinkLowAir"
        Me.objLinkLowAir.ReadOnly = True
        Me.objLinkLowAir.Width = 70
        '
        'objLinkAir
        '
        Me.objLinkAir.HeaderText = "Air"
        Me.objLinkAir.Name = "objLinkAir"
        Me.objLinkAir.ReadOnly = True
        Me.objLinkAir.Width = 70
        '
        'objLinkNaval
        '
        Me.objLinkNaval.HeaderText = "Naval"
        Me.objLinkNaval.Name = "objLinkNaval"
        Me.objLinkNaval.ReadOnly = True
        Me.objLinkNaval.Width = 70
        '
        'objLinkRail
        '
        Me.objLinkRail.HeaderText = "Rail"
        Me.objLinkRail.Name = "objLinkRail"
        Me.objLinkRail.ReadOnly = True
        Me.objLinkRail.Width = 70
        '
        'objLinkEmpty
        '
        Me.objLinkEmpty.HeaderText = ""
        Me.objLinkEmpty.Name = "objLinkEmpty"
        Me.objLinkEmpty.ReadOnly = True
        Me.objLinkEmpty.Width = 8
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(1055, 775)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 12
        Me.btnApply.Text = "&Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cmsLink
        '
        Me.cmsLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditLinks, Me.DeleteLinks})
        Me.cmsLink.Name = "cmsUnits"
        Me.cmsLink.Size = New System.Drawing.Size(108, 48)
        '
        'EditLinks
        '
        Me.EditLinks.Name = "EditLinks"
        Me.EditLinks.Size = New System.Drawing.Size(107, 22)
        Me.EditLinks.Text = "Edit"
        '
        'DeleteLinks
        '
        Me.DeleteLinks.Name = "DeleteLinks"
        Me.DeleteLinks.Size = New System.Drawing.Size(107, 22)
        Me.DeleteLinks.Text = "Delete"
        '
        'lblInfo
        '
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Location = New System.Drawing.Point(905, 681)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(214, 30)
        Me.lblInfo.TabIndex = 30
        Me.lblInfo.Text = "Apply button only availible when you have loaded a saveX.cam or te_new.tac"
        '
        'ttpObjectives
        '
        Me.ttpObjectives.IsBalloon = True
        '
        'rdbObjDelta
        '
        Me.rdbObjDelta.AutoCheck = False
        Me.rdbObjDelta.AutoSize = True
        Me.rdbObjDelta.Location = New System.Drawing.Point(17, 18)
        Me.rdbObjDelta.Name = "rdbObjDelta"
        Me.rdbObjDelta.Size = New System.Drawing.Size(130, 17)
        Me.rdbObjDelta.TabIndex = 31
        Me.rdbObjDelta.TabStop = True
        Me.rdbObjDelta.Text = "Objective has a Delta "
        Me.rdbObjDelta.UseVisualStyleBackColor = True
        '
        'grpDeltas
        '
        Me.grpDeltas.Controls.Add(Me.rdbObjDeltaHasDiffOwner)
        Me.grpDeltas.Controls.Add(Me.rdbObjDeltaHasDamage)
        Me.grpDeltas.Controls.Add(Me.rdbObjDelta)
        Me.grpDeltas.ForeColor = System.Drawing.Color.Black
        Me.grpDeltas.Location = New System.Drawing.Point(467, 337)
        Me.grpDeltas.Name = "grpDeltas"
        Me.grpDeltas.Size = New System.Drawing.Size(301, 79)
        Me.grpDeltas.TabIndex = 32
        Me.grpDeltas.TabStop = False
        Me.grpDeltas.Text = "Objective Delta (info only)"
        '
        'rdbObjDeltaHasDiffOwner
        '
        Me.rdbObjDeltaHasDiffOwner.AutoCheck = False
        Me.rdbObjDeltaHasDiffOwner.Location = New System.Drawing.Point(17, 53)
        Me.rdbObjDeltaHasDiffOwner.Name = "rdbObjDeltaHasDiffOwner"
        Me.rdbObjDeltaHasDiffOwner.Size = New System.Drawing.Size(278, 16)
        Me.rdbObjDeltaHasDiffOwner.TabIndex = 35
        Me.rdbObjDeltaHasDiffOwner.TabStop = True
        Me.rdbObjDeltaHasDiffOwner.Text = "Objective has a different owner:"
        Me.rdbObjDeltaHasDiffOwner.UseVisualStyleBackColor = True
        '
        'rdbObjDeltaHasDamage
        '
        Me.rdbObjDeltaHasDamage.AutoCheck = False
        Me.rdbObjDeltaHasDamage.AutoSize = True
        Me.rdbObjDeltaHasDamage.Location = New System.Drawing.Point(17, 35)
        Me.rdbObjDeltaHasDamage.Name = "rdbObjDeltaHasDamage"
        Me.rdbObjDeltaHasDamage.Size = New System.Drawing.Size(131, 17)
        Me.rdbObjDeltaHasDamage.TabIndex = 34
        Me.rdbObjDeltaHasDamage.TabStop = True
        Me.rdbObjDeltaHasDamage.Text = "Objective has damage"
        Me.rdbObjDeltaHasDamage.UseVisualStyleBackColor = True
        '
        'txtFeatures
        '
        Me.txtFeatures.Enabled = False
        Me.txtFeatures.Location = New System.Drawing.Point(10, 19)
        Me.txtFeatures.Name = "txtFeatures"
        Me.txtFeatures.Size = New System.Drawing.Size(422, 20)
        Me.txtFeatures.TabIndex = 33
        '
        'grpFeatures
        '
        Me.grpFeatures.Controls.Add(Me.txtFeatures)
        Me.grpFeatures.ForeColor = System.Drawing.Color.Black
        Me.grpFeatures.Location = New System.Drawing.Point(12, 465)
        Me.grpFeatures.Name = "grpFeatures"
        Me.grpFeatures.Size = New System.Drawing.Size(438, 45)
        Me.grpFeatures.TabIndex = 34
        Me.grpFeatures.TabStop = False
        Me.grpFeatures.Text = "Features"
        '
        'btnViewSnapshot
        '
        Me.btnViewSnapshot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSnapshot.Location = New System.Drawing.Point(256, 437)
        Me.btnViewSnapshot.Name = "btnViewSnapshot"
        Me.btnViewSnapshot.Size = New System.Drawing.Size(194, 28)
        Me.btnViewSnapshot.TabIndex = 35
        Me.btnViewSnapshot.Text = "View SnapShot"
        Me.btnViewSnapshot.UseVisualStyleBackColor = True
        Me.btnViewSnapshot.Visible = False
        '
        'grpSnapshot
        '
        Me.grpSnapshot.Controls.Add(Me.picSnapshot)
        Me.grpSnapshot.ForeColor = System.Drawing.Color.Black
        Me.grpSnapshot.Location = New System.Drawing.Point(461, 5)
        Me.grpSnapshot.Name = "grpSnapshot"
        Me.grpSnapshot.Size = New System.Drawing.Size(651, 417)
        Me.grpSnapshot.TabIndex = 22
        Me.grpSnapshot.TabStop = False
        Me.grpSnapshot.Text = "Snapshot"
        Me.grpSnapshot.Visible = False
        '
        'picSnapshot
        '
        Me.picSnapshot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSnapshot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSnapshot.Location = New System.Drawing.Point(13, 16)
        Me.picSnapshot.Name = "picSnapshot"
        Me.picSnapshot.Size = New System.Drawing.Size(623, 393)
        Me.picSnapshot.TabIndex = 0
        Me.picSnapshot.TabStop = False
        '
        'picRadarMetrics
        '
        Me.picRadarMetrics.BackColor = System.Drawing.Color.White
        Me.picRadarMetrics.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRadarMetrics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRadarMetrics.Location = New System.Drawing.Point(912, 492)
        Me.picRadarMetrics.Name = "picRadarMetrics"
        Me.picRadarMetrics.Size = New System.Drawing.Size(200, 186)
        Me.picRadarMetrics.TabIndex = 28
        Me.picRadarMetrics.TabStop = False
        '
        'btnStationIls
        '
        Me.btnStationIls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStationIls.Location = New System.Drawing.Point(484, 431)
        Me.btnStationIls.Name = "btnStationIls"
        Me.btnStationIls.Size = New System.Drawing.Size(122, 28)
        Me.btnStationIls.TabIndex = 38
        Me.btnStationIls.Text = "Station + ILS"
        Me.btnStationIls.UseVisualStyleBackColor = True
        '
        'grpTiles
        '
        Me.grpTiles.Controls.Add(Me.btnRefreshTiles)
        Me.grpTiles.Controls.Add(Me.picTileC3)
        Me.grpTiles.Controls.Add(Me.lblTile)
        Me.grpTiles.Controls.Add(Me.picTileA3)
        Me.grpTiles.Controls.Add(Me.lblTileVal)
        Me.grpTiles.Controls.Add(Me.picTileB3)
        Me.grpTiles.Controls.Add(Me.picTileC2)
        Me.grpTiles.Controls.Add(Me.picTileA2)
        Me.grpTiles.Controls.Add(Me.picTileB2)
        Me.grpTiles.Controls.Add(Me.picTileC1)
        Me.grpTiles.Controls.Add(Me.picTileA1)
        Me.grpTiles.Controls.Add(Me.picTileB1)
        Me.grpTiles.Location = New System.Drawing.Point(456, 5)
        Me.grpTiles.Name = "grpTiles"
        Me.grpTiles.Size = New System.Drawing.Size(651, 415)
        Me.grpTiles.TabIndex = 40
        Me.grpTiles.TabStop = False
        Me.grpTiles.Text = "Tiles"
        Me.grpTiles.Visible = False
        '
        'btnRefreshTiles
        '
        Me.btnRefreshTiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshTiles.Location = New System.Drawing.Point(509, 361)
        Me.btnRefreshTiles.Name = "btnRefreshTiles"
        Me.btnRefreshTiles.Size = New System.Drawing.Size(91, 23)
        Me.btnRefreshTiles.TabIndex = 48
        Me.btnRefreshTiles.Text = "Refresh"
        Me.btnRefreshTiles.UseVisualStyleBackColor = True
        '
        'picTileC3
        '
        Me.picTileC3.BackColor = System.Drawing.Color.White
        Me.picTileC3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileC3.Location = New System.Drawing.Point(289, 266)
        Me.picTileC3.Name = "picTileC3"
        Me.picTileC3.Size = New System.Drawing.Size(128, 128)
        Me.picTileC3.TabIndex = 47
        Me.picTileC3.TabStop = False
        '
        'picTileA3
        '
        Me.picTileA3.BackColor = System.Drawing.Color.White
        Me.picTileA3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileA3.Location = New System.Drawing.Point(289, 12)
        Me.picTileA3.Name = "picTileA3"
        Me.picTileA3.Size = New System.Drawing.Size(128, 128)
        Me.picTileA3.TabIndex = 46
        Me.picTileA3.TabStop = False
        '
        'picTileB3
        '
        Me.picTileB3.BackColor = System.Drawing.Color.White
        Me.picTileB3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileB3.Location = New System.Drawing.Point(289, 139)
        Me.picTileB3.Name = "picTileB3"
        Me.picTileB3.Size = New System.Drawing.Size(128, 128)
        Me.picTileB3.TabIndex = 45
        Me.picTileB3.TabStop = False
        '
        'picTileC2
        '
        Me.picTileC2.BackColor = System.Drawing.Color.White
        Me.picTileC2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileC2.Location = New System.Drawing.Point(162, 266)
        Me.picTileC2.Name = "picTileC2"
        Me.picTileC2.Size = New System.Drawing.Size(128, 128)
        Me.picTileC2.TabIndex = 44
        Me.picTileC2.TabStop = False
        '
        'picTileA2
        '
        Me.picTileA2.BackColor = System.Drawing.Color.White
        Me.picTileA2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileA2.Location = New System.Drawing.Point(162, 12)
        Me.picTileA2.Name = "picTileA2"
        Me.picTileA2.Size = New System.Drawing.Size(128, 128)
        Me.picTileA2.TabIndex = 43
        Me.picTileA2.TabStop = False
        '
        'picTileB2
        '
        Me.picTileB2.BackColor = System.Drawing.Color.White
        Me.picTileB2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTileB2.Location = New System.Drawing.Point(162, 139)
        Me.picTileB2.Name = "picTileB2"
        Me.picTileB2.Size = New System.Drawing.Size(128, 128)
        Me.picTileB2.TabIndex = 42
        Me.picTileB2.TabStop = False
        '
        'picTileC1
        '
        Me.picTileC1.BackColor = System.Drawing.Color.White
        Me.picTileC1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileC1.Location = New System.Drawing.Point(35, 266)
        Me.picTileC1.Name = "picTileC1"
        Me.picTileC1.Size = New System.Drawing.Size(128, 128)
        Me.picTileC1.TabIndex = 41
        Me.picTileC1.TabStop = False
        '
        'picTileA1
        '
        Me.picTileA1.BackColor = System.Drawing.Color.White
        Me.picTileA1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTileA1.Location = New System.Drawing.Point(35, 12)
        Me.picTileA1.Name = "picTileA1"
        Me.picTileA1.Size = New System.Drawing.Size(128, 128)
        Me.picTileA1.TabIndex = 40
        Me.picTileA1.TabStop = False
        '
        'btnBmsEditor
        '
        Me.btnBmsEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBmsEditor.Location = New System.Drawing.Point(256, 407)
        Me.btnBmsEditor.Name = "btnBmsEditor"
        Me.btnBmsEditor.Size = New System.Drawing.Size(194, 28)
        Me.btnBmsEditor.TabIndex = 41
        Me.btnBmsEditor.Text = "Open in BMS Editor"
        Me.btnBmsEditor.UseVisualStyleBackColor = True
        '
        'grpNewTerrain
        '
        Me.grpNewTerrain.Controls.Add(Me.btnTerrainElevation)
        Me.grpNewTerrain.Location = New System.Drawing.Point(912, 431)
        Me.grpNewTerrain.Name = "grpNewTerrain"
        Me.grpNewTerrain.Size = New System.Drawing.Size(200, 56)
        Me.grpNewTerrain.TabIndex = 42
        Me.grpNewTerrain.TabStop = False
        Me.grpNewTerrain.Text = "New Terrain"
        '
        'btnTerrainElevation
        '
        Me.btnTerrainElevation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTerrainElevation.Location = New System.Drawing.Point(19, 18)
        Me.btnTerrainElevation.Name = "btnTerrainElevation"
        Me.btnTerrainElevation.Size = New System.Drawing.Size(168, 28)
        Me.btnTerrainElevation.TabIndex = 52
        Me.btnTerrainElevation.Text = "Terrain Management"
        Me.btnTerrainElevation.UseVisualStyleBackColor = True
        '
        'lblClickToSet
        '
        Me.lblClickToSet.AutoSize = True
        Me.lblClickToSet.Location = New System.Drawing.Point(172, 14)
        Me.lblClickToSet.Name = "lblClickToSet"
        Me.lblClickToSet.Size = New System.Drawing.Size(59, 13)
        Me.lblClickToSet.TabIndex = 51
        Me.lblClickToSet.Text = "Click to set"
        '
        'lblShiftListXY
        '
        Me.lblShiftListXY.Location = New System.Drawing.Point(162, 30)
        Me.lblShiftListXY.Name = "lblShiftListXY"
        Me.lblShiftListXY.Size = New System.Drawing.Size(94, 16)
        Me.lblShiftListXY.TabIndex = 50
        Me.lblShiftListXY.Text = "ShiftListXY"
        '
        'btnAddToShiftList
        '
        Me.btnAddToShiftList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddToShiftList.Location = New System.Drawing.Point(10, 19)
        Me.btnAddToShiftList.Name = "btnAddToShiftList"
        Me.btnAddToShiftList.Size = New System.Drawing.Size(146, 28)
        Me.btnAddToShiftList.TabIndex = 49
        Me.btnAddToShiftList.Text = "Add To ShiftList"
        Me.btnAddToShiftList.UseVisualStyleBackColor = True
        '
        'grpTilesNewTerrain
        '
        Me.grpTilesNewTerrain.Controls.Add(Me.rbn11km)
        Me.grpTilesNewTerrain.Controls.Add(Me.rbn13km)
        Me.grpTilesNewTerrain.Controls.Add(Me.rbn9km)
        Me.grpTilesNewTerrain.Controls.Add(Me.chbShowGrid)
        Me.grpTilesNewTerrain.Controls.Add(Me.rbn5km)
        Me.grpTilesNewTerrain.Controls.Add(Me.txtObjTest)
        Me.grpTilesNewTerrain.Controls.Add(Me.rbn7km)
        Me.grpTilesNewTerrain.Controls.Add(Me.rbn3km)
        Me.grpTilesNewTerrain.Controls.Add(Me.lblTileNew)
        Me.grpTilesNewTerrain.Controls.Add(Me.picNewTile)
        Me.grpTilesNewTerrain.Location = New System.Drawing.Point(456, 5)
        Me.grpTilesNewTerrain.Name = "grpTilesNewTerrain"
        Me.grpTilesNewTerrain.Size = New System.Drawing.Size(651, 415)
        Me.grpTilesNewTerrain.TabIndex = 43
        Me.grpTilesNewTerrain.TabStop = False
        Me.grpTilesNewTerrain.Text = "Tiles New Terrain"
        Me.grpTilesNewTerrain.Visible = False
        '
        'rbn11km
        '
        Me.rbn11km.AutoSize = True
        Me.rbn11km.Location = New System.Drawing.Point(423, 133)
        Me.rbn11km.Name = "rbn11km"
        Me.rbn11km.Size = New System.Drawing.Size(55, 17)
        Me.rbn11km.TabIndex = 41
        Me.rbn11km.TabStop = True
        Me.rbn11km.Text = "11 Km"
        Me.rbn11km.UseVisualStyleBackColor = True
        '
        'rbn13km
        '
        Me.rbn13km.AutoSize = True
        Me.rbn13km.Location = New System.Drawing.Point(423, 156)
        Me.rbn13km.Name = "rbn13km"
        Me.rbn13km.Size = New System.Drawing.Size(55, 17)
        Me.rbn13km.TabIndex = 40
        Me.rbn13km.TabStop = True
        Me.rbn13km.Text = "13 Km"
        Me.rbn13km.UseVisualStyleBackColor = True
        '
        'rbn9km
        '
        Me.rbn9km.AutoSize = True
        Me.rbn9km.Location = New System.Drawing.Point(423, 110)
        Me.rbn9km.Name = "rbn9km"
        Me.rbn9km.Size = New System.Drawing.Size(49, 17)
        Me.rbn9km.TabIndex = 39
        Me.rbn9km.TabStop = True
        Me.rbn9km.Text = "9 Km"
        Me.rbn9km.UseVisualStyleBackColor = True
        '
        'chbShowGrid
        '
        Me.chbShowGrid.AutoSize = True
        Me.chbShowGrid.Checked = True
        Me.chbShowGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbShowGrid.Location = New System.Drawing.Point(423, 179)
        Me.chbShowGrid.Name = "chbShowGrid"
        Me.chbShowGrid.Size = New System.Drawing.Size(75, 17)
        Me.chbShowGrid.TabIndex = 38
        Me.chbShowGrid.Text = "Show Grid"
        Me.chbShowGrid.UseVisualStyleBackColor = True
        '
        'rbn5km
        '
        Me.rbn5km.AutoSize = True
        Me.rbn5km.Location = New System.Drawing.Point(423, 65)
        Me.rbn5km.Name = "rbn5km"
        Me.rbn5km.Size = New System.Drawing.Size(49, 17)
        Me.rbn5km.TabIndex = 37
        Me.rbn5km.TabStop = True
        Me.rbn5km.Text = "5 Km"
        Me.rbn5km.UseVisualStyleBackColor = True
        '
        'txtObjTest
        '
        Me.txtObjTest.Location = New System.Drawing.Point(420, 111)
        Me.txtObjTest.Multiline = True
        Me.txtObjTest.Name = "txtObjTest"
        Me.txtObjTest.Size = New System.Drawing.Size(221, 287)
        Me.txtObjTest.TabIndex = 36
        Me.txtObjTest.Visible = False
        '
        'rbn7km
        '
        Me.rbn7km.AutoSize = True
        Me.rbn7km.Location = New System.Drawing.Point(423, 87)
        Me.rbn7km.Name = "rbn7km"
        Me.rbn7km.Size = New System.Drawing.Size(49, 17)
        Me.rbn7km.TabIndex = 35
        Me.rbn7km.TabStop = True
        Me.rbn7km.Text = "7 Km"
        Me.rbn7km.UseVisualStyleBackColor = True
        '
        'rbn3km
        '
        Me.rbn3km.AutoSize = True
        Me.rbn3km.Location = New System.Drawing.Point(423, 42)
        Me.rbn3km.Name = "rbn3km"
        Me.rbn3km.Size = New System.Drawing.Size(49, 17)
        Me.rbn3km.TabIndex = 34
        Me.rbn3km.TabStop = True
        Me.rbn3km.Text = "3 Km"
        Me.rbn3km.UseVisualStyleBackColor = True
        '
        'lblTileNew
        '
        Me.lblTileNew.Location = New System.Drawing.Point(417, 23)
        Me.lblTileNew.Name = "lblTileNew"
        Me.lblTileNew.Size = New System.Drawing.Size(66, 16)
        Me.lblTileNew.TabIndex = 33
        Me.lblTileNew.Text = "Tile:"
        '
        'picNewTile
        '
        Me.picNewTile.BackColor = System.Drawing.Color.White
        Me.picNewTile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNewTile.Location = New System.Drawing.Point(18, 23)
        Me.picNewTile.Name = "picNewTile"
        Me.picNewTile.Size = New System.Drawing.Size(375, 375)
        Me.picNewTile.TabIndex = 0
        Me.picNewTile.TabStop = False
        '
        'lblEditorVersion
        '
        Me.lblEditorVersion.Location = New System.Drawing.Point(12, 786)
        Me.lblEditorVersion.Name = "lblEditorVersion"
        Me.lblEditorVersion.Size = New System.Drawing.Size(432, 14)
        Me.lblEditorVersion.TabIndex = 44
        Me.lblEditorVersion.Text = "Editor Version:"
        '
        'btnCreateChart
        '
        Me.btnCreateChart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateChart.Location = New System.Drawing.Point(484, 465)
        Me.btnCreateChart.Name = "btnCreateChart"
        Me.btnCreateChart.Size = New System.Drawing.Size(122, 28)
        Me.btnCreateChart.TabIndex = 45
        Me.btnCreateChart.Text = "Create Chart"
        Me.btnCreateChart.UseVisualStyleBackColor = True
        '
        'grpHeliPts
        '
        Me.grpHeliPts.Controls.Add(Me.lblHeliWarning)
        Me.grpHeliPts.Controls.Add(Me.lblHeliPtVal)
        Me.grpHeliPts.Controls.Add(Me.lblHeliPt)
        Me.grpHeliPts.Location = New System.Drawing.Point(774, 360)
        Me.grpHeliPts.Name = "grpHeliPts"
        Me.grpHeliPts.Size = New System.Drawing.Size(211, 69)
        Me.grpHeliPts.TabIndex = 525
        Me.grpHeliPts.TabStop = False
        Me.grpHeliPts.Text = "Heilcopter"
        '
        'lblHeliWarning
        '
        Me.lblHeliWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeliWarning.Location = New System.Drawing.Point(12, 40)
        Me.lblHeliWarning.Name = "lblHeliWarning"
        Me.lblHeliWarning.Size = New System.Drawing.Size(184, 20)
        Me.lblHeliWarning.TabIndex = 160
        Me.lblHeliWarning.Text = "Minimum Spots"
        Me.lblHeliWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHeliPtVal
        '
        Me.lblHeliPtVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeliPtVal.Location = New System.Drawing.Point(132, 19)
        Me.lblHeliPtVal.Name = "lblHeliPtVal"
        Me.lblHeliPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblHeliPtVal.TabIndex = 159
        Me.lblHeliPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHeliPt
        '
        Me.lblHeliPt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeliPt.Location = New System.Drawing.Point(6, 19)
        Me.lblHeliPt.Name = "lblHeliPt"
        Me.lblHeliPt.Size = New System.Drawing.Size(123, 20)
        Me.lblHeliPt.TabIndex = 158
        Me.lblHeliPt.Text = "Parking spots:"
        Me.lblHeliPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpObjShift
        '
        Me.grpObjShift.Controls.Add(Me.btnAddToShiftList)
        Me.grpObjShift.Controls.Add(Me.lblClickToSet)
        Me.grpObjShift.Controls.Add(Me.lblShiftListXY)
        Me.grpObjShift.Location = New System.Drawing.Point(618, 431)
        Me.grpObjShift.Name = "grpObjShift"
        Me.grpObjShift.Size = New System.Drawing.Size(265, 56)
        Me.grpObjShift.TabIndex = 526
        Me.grpObjShift.TabStop = False
        Me.grpObjShift.Text = "Objective Shift"
        '
        'fclsObjective
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1138, 802)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpObjShift)
        Me.Controls.Add(Me.grpFlags)
        Me.Controls.Add(Me.grpHeliPts)
        Me.Controls.Add(Me.btnCreateChart)
        Me.Controls.Add(Me.lblEditorVersion)
        Me.Controls.Add(Me.grpNewTerrain)
        Me.Controls.Add(Me.btnBmsEditor)
        Me.Controls.Add(Me.btnStationIls)
        Me.Controls.Add(Me.grpFeatures)
        Me.Controls.Add(Me.picRadarMetrics)
        Me.Controls.Add(Me.btnViewSnapshot)
        Me.Controls.Add(Me.grpLinks)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.grpSupply)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.grpSpot)
        Me.Controls.Add(Me.grpTypeInfo)
        Me.Controls.Add(Me.grpBasic)
        Me.Controls.Add(Me.btnViewObj)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpDeltas)
        Me.Controls.Add(Me.lblBaseFlagsInfo)
        Me.Controls.Add(Me.grpBaseFlags)
        Me.Controls.Add(Me.grpRadar)
        Me.Controls.Add(Me.grpName)
        Me.Controls.Add(Me.grpSnapshot)
        Me.Controls.Add(Me.grpTiles)
        Me.Controls.Add(Me.grpTilesNewTerrain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "fclsObjective"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Objective"
        Me.grpBasic.ResumeLayout(False)
        Me.grpBasic.PerformLayout()
        CType(Me.numHeading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfoOnly.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFlags.ResumeLayout(False)
        Me.grpFlags.PerformLayout()
        Me.grpBaseFlags.ResumeLayout(False)
        Me.grpBaseFlags.PerformLayout()
        Me.grpName.ResumeLayout(False)
        Me.grpName.PerformLayout()
        Me.grpTypeInfo.ResumeLayout(False)
        Me.grpTypeInfo.PerformLayout()
        CType(Me.picTileB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRadar.ResumeLayout(False)
        Me.grpRadarMetrics.ResumeLayout(False)
        Me.grpRadarMetrics.PerformLayout()
        Me.grpSupply.ResumeLayout(False)
        Me.grpSupply.PerformLayout()
        Me.grpSpot.ResumeLayout(False)
        Me.grpSpot.PerformLayout()
        Me.grpLinks.ResumeLayout(False)
        Me.grpLinks.PerformLayout()
        CType(Me.dgvObjLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsLink.ResumeLayout(False)
        Me.grpDeltas.ResumeLayout(False)
        Me.grpDeltas.PerformLayout()
        Me.grpFeatures.ResumeLayout(False)
        Me.grpFeatures.PerformLayout()
        Me.grpSnapshot.ResumeLayout(False)
        CType(Me.picSnapshot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRadarMetrics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTiles.ResumeLayout(False)
        CType(Me.picTileC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNewTerrain.ResumeLayout(False)
        Me.grpTilesNewTerrain.ResumeLayout(False)
        Me.grpTilesNewTerrain.PerformLayout()
        CType(Me.picNewTile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHeliPts.ResumeLayout(False)
        Me.grpObjShift.ResumeLayout(False)
        Me.grpObjShift.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
