Namespace MissionCommander
Partial Class fclsFlight
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsFlight))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblName = New System.Windows.Forms.Label()
        Me.dgvSTPTs = New System.Windows.Forms.DataGridView()
        Me.STPT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Z = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Heading = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Distance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Arrive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RouteAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Formation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spacing = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Speed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SpeedCas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TargetID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Depart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblFlight = New System.Windows.Forms.Label()
        Me.dgvLoadout = New System.Windows.Forms.DataGridView()
        Me.AC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Htp9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hpt15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblSquadron = New System.Windows.Forms.Label()
        Me.lblAirbase = New System.Windows.Forms.Label()
        Me.lblCallsign = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.cboCallsign = New System.Windows.Forms.ComboBox()
        Me.numCallSign = New System.Windows.Forms.NumericUpDown()
        Me.btnLoadout = New System.Windows.Forms.Button()
        Me.lblCsign = New System.Windows.Forms.Label()
        Me.txtSpotTime = New System.Windows.Forms.TextBox()
        Me.txtSpotted = New System.Windows.Forms.TextBox()
        Me.lblSpotted = New System.Windows.Forms.Label()
        Me.txtZ = New System.Windows.Forms.TextBox()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtCurrWpt = New System.Windows.Forms.TextBox()
        Me.lblCurrWpt = New System.Windows.Forms.Label()
        Me.txtLastDir = New System.Windows.Forms.TextBox()
        Me.lblLastDir = New System.Windows.Forms.Label()
        Me.btnSquadron = New System.Windows.Forms.Button()
        Me.btnPackage = New System.Windows.Forms.Button()
        Me.lblCalls = New System.Windows.Forms.Label()
        Me.lblFuelUsed = New System.Windows.Forms.Label()
        Me.numAc = New System.Windows.Forms.NumericUpDown()
        Me.btnMoveToPackage = New System.Windows.Forms.Button()
        Me.lblPackage = New System.Windows.Forms.Label()
        Me.btnChangeAircraft = New System.Windows.Forms.Button()
        Me.grpChanges = New System.Windows.Forms.GroupBox()
        Me.grpFlightComms = New System.Windows.Forms.GroupBox()
        Me.lblVHF = New System.Windows.Forms.Label()
        Me.lblUHF = New System.Windows.Forms.Label()
        Me.btnAdvancedFuel = New System.Windows.Forms.Button()
        Me.cboMission = New System.Windows.Forms.ComboBox()
        Me.Mission = New System.Windows.Forms.Label()
        Me.lblMissionVal = New System.Windows.Forms.Label()
        Me.btnEmptyExtTanks = New System.Windows.Forms.Button()
        Me.numFuelUsed = New System.Windows.Forms.NumericUpDown()
        Me.lblTotalFuelVal = New System.Windows.Forms.Label()
        Me.lblTotalFuel = New System.Windows.Forms.Label()
        Me.lblFullFuelVal = New System.Windows.Forms.Label()
        Me.lblFullFuel = New System.Windows.Forms.Label()
        Me.lblExtFuelVal = New System.Windows.Forms.Label()
        Me.lblExtFuel = New System.Windows.Forms.Label()
        Me.lblIntFuelVal = New System.Windows.Forms.Label()
        Me.lblIntFuel = New System.Windows.Forms.Label()
        Me.grpFuel = New System.Windows.Forms.GroupBox()
        Me.chbCftLoaded_4 = New System.Windows.Forms.CheckBox()
        Me.chbCftLoaded_3 = New System.Windows.Forms.CheckBox()
        Me.chbCftLoaded_2 = New System.Windows.Forms.CheckBox()
        Me.chbCftLoaded_1 = New System.Windows.Forms.CheckBox()
        Me.lblCftLoaded = New System.Windows.Forms.Label()
        Me.lblAC4 = New System.Windows.Forms.Label()
        Me.lblAC3 = New System.Windows.Forms.Label()
        Me.lblAC2 = New System.Windows.Forms.Label()
        Me.lblAC1 = New System.Windows.Forms.Label()
        Me.btnEmptyExtTank4 = New System.Windows.Forms.Button()
        Me.btnEmptyExtTank3 = New System.Windows.Forms.Button()
        Me.btnEmptyExtTank2 = New System.Windows.Forms.Button()
        Me.btnEmptyExtTanks1 = New System.Windows.Forms.Button()
        Me.lblFuelInit4 = New System.Windows.Forms.Label()
        Me.lblFuelInit3 = New System.Windows.Forms.Label()
        Me.lblFuelInit2 = New System.Windows.Forms.Label()
        Me.lblFuelInit1 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblExternal = New System.Windows.Forms.Label()
        Me.lblInternal = New System.Windows.Forms.Label()
        Me.trbFuel4 = New System.Windows.Forms.TrackBar()
        Me.lblTotalFuel4 = New System.Windows.Forms.Label()
        Me.lblTotalFuel3 = New System.Windows.Forms.Label()
        Me.lblTotalFuel2 = New System.Windows.Forms.Label()
        Me.lblTotalFuel1 = New System.Windows.Forms.Label()
        Me.lblTotalPosFuel4 = New System.Windows.Forms.Label()
        Me.lblTotalPosFuel3 = New System.Windows.Forms.Label()
        Me.lblTotalPosFuel2 = New System.Windows.Forms.Label()
        Me.lblTotalPosFuel1 = New System.Windows.Forms.Label()
        Me.lblExtPosFuel4 = New System.Windows.Forms.Label()
        Me.lblExtPosFuel3 = New System.Windows.Forms.Label()
        Me.lblExtPosFuel2 = New System.Windows.Forms.Label()
        Me.lblExtPosFuel1 = New System.Windows.Forms.Label()
        Me.lblIntPosFuel4 = New System.Windows.Forms.Label()
        Me.lblIntPosFuel3 = New System.Windows.Forms.Label()
        Me.lblIntPosFuel2 = New System.Windows.Forms.Label()
        Me.lblIntPosFuel1 = New System.Windows.Forms.Label()
        Me.lblExtFuel4 = New System.Windows.Forms.Label()
        Me.lblExtFuel3 = New System.Windows.Forms.Label()
        Me.lblExtFuel2 = New System.Windows.Forms.Label()
        Me.lblExtFuel1 = New System.Windows.Forms.Label()
        Me.lblIntFuel4 = New System.Windows.Forms.Label()
        Me.lblIntFuel3 = New System.Windows.Forms.Label()
        Me.lblIntFuel2 = New System.Windows.Forms.Label()
        Me.lblIntFuel1 = New System.Windows.Forms.Label()
        Me.trbFuel3 = New System.Windows.Forms.TrackBar()
        Me.trbFuel1 = New System.Windows.Forms.TrackBar()
        Me.trbFuel2 = New System.Windows.Forms.TrackBar()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblTypeName = New System.Windows.Forms.Label()
        Me.lblPilot1 = New System.Windows.Forms.Label()
        Me.lblPilot2 = New System.Windows.Forms.Label()
        Me.lblPilot3 = New System.Windows.Forms.Label()
        Me.lblPilot4 = New System.Windows.Forms.Label()
        Me.btnLockTimes = New System.Windows.Forms.Button()
        Me.btnLockSpeeds = New System.Windows.Forms.Button()
        Me.btnUnlockTimes = New System.Windows.Forms.Button()
        Me.btnUnlockSpeeds = New System.Windows.Forms.Button()
        Me.lblTimes = New System.Windows.Forms.Label()
        Me.numTime = New System.Windows.Forms.NumericUpDown()
        Me.lblShift = New System.Windows.Forms.Label()
        Me.lblSec = New System.Windows.Forms.Label()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.lblHour = New System.Windows.Forms.Label()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.btnShiftGo = New System.Windows.Forms.Button()
        Me.grpShiftTime = New System.Windows.Forms.GroupBox()
        Me.btnShiftReset = New System.Windows.Forms.Button()
        Me.lblShiftExplanation = New System.Windows.Forms.Label()
        Me.lblAddDeduct = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpFlightLocation = New System.Windows.Forms.GroupBox()
        Me.dgvSpotted = New System.Windows.Forms.DataGridView()
        Me.clmTeam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotVal = New System.Windows.Forms.Label()
        Me.lblTot = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.cboFormations = New System.Windows.Forms.ComboBox()
        Me.lblSpeeds = New System.Windows.Forms.Label()
        Me.lblAllFormations = New System.Windows.Forms.Label()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.grpPilots = New System.Windows.Forms.GroupBox()
        Me.btnViewSkin4 = New System.Windows.Forms.Button()
        Me.btnViewSkin3 = New System.Windows.Forms.Button()
        Me.btnViewSkin2 = New System.Windows.Forms.Button()
        Me.lblSkin = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.numTexture4 = New System.Windows.Forms.NumericUpDown()
        Me.numTexture3 = New System.Windows.Forms.NumericUpDown()
        Me.btnViewSkin1 = New System.Windows.Forms.Button()
        Me.numTexture2 = New System.Windows.Forms.NumericUpDown()
        Me.numTexture1 = New System.Windows.Forms.NumericUpDown()
        Me.lblPilotNr4 = New System.Windows.Forms.Label()
        Me.lblPilotNr3 = New System.Windows.Forms.Label()
        Me.lblPilotNr2 = New System.Windows.Forms.Label()
        Me.lblPilotNr1 = New System.Windows.Forms.Label()
        Me.btnPlaneStatus4 = New System.Windows.Forms.Button()
        Me.btnPlaneStatus3 = New System.Windows.Forms.Button()
        Me.btnPlaneStatus2 = New System.Windows.Forms.Button()
        Me.btnPlaneStatus1 = New System.Windows.Forms.Button()
        Me.lblPlaneStatus4 = New System.Windows.Forms.Label()
        Me.lblPlaneStatus3 = New System.Windows.Forms.Label()
        Me.lblPlaneStatus2 = New System.Windows.Forms.Label()
        Me.lblPlaneStatus1 = New System.Windows.Forms.Label()
        Me.cboPilot4 = New System.Windows.Forms.ComboBox()
        Me.cboPilot3 = New System.Windows.Forms.ComboBox()
        Me.cboPilot2 = New System.Windows.Forms.ComboBox()
        Me.cboPilot1 = New System.Windows.Forms.ComboBox()
        Me.btnAdvOptions = New System.Windows.Forms.Button()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.lblPackageNr = New System.Windows.Forms.Label()
        Me.lblSquadNr = New System.Windows.Forms.Label()
        Me.lblFormationInfo = New System.Windows.Forms.Label()
        Me.lblAllSpaces = New System.Windows.Forms.Label()
        Me.cboSpaces = New System.Windows.Forms.ComboBox()
        Me.lblInfoVersion = New System.Windows.Forms.Label()
        Me.btnAssignToOtherSq = New System.Windows.Forms.Button()
        Me.btnChangeLoadout = New System.Windows.Forms.Button()
        Me.grpLoadout = New System.Windows.Forms.GroupBox()
        Me.btnFixGun = New System.Windows.Forms.Button()
        Me.grpLaserCodes = New System.Windows.Forms.GroupBox()
        Me.lblLaserCodeInfo = New System.Windows.Forms.Label()
        Me.txtLaserCode_4 = New System.Windows.Forms.TextBox()
        Me.txtLaserCode_3 = New System.Windows.Forms.TextBox()
        Me.txtLaserCode_2 = New System.Windows.Forms.TextBox()
        Me.txtLaserCode_1 = New System.Windows.Forms.TextBox()
        Me.lblLaserCode_4 = New System.Windows.Forms.Label()
        Me.lblLaserCode_3 = New System.Windows.Forms.Label()
        Me.lblLaserCode_2 = New System.Windows.Forms.Label()
        Me.lblLaserCode_1 = New System.Windows.Forms.Label()
        Me.grpFlightplan = New System.Windows.Forms.GroupBox()
        Me.btnShowFlightplan = New System.Windows.Forms.Button()
        Me.grpTacan = New System.Windows.Forms.GroupBox()
        Me.txtTcnBand_4 = New System.Windows.Forms.TextBox()
        Me.txtTcnBand_3 = New System.Windows.Forms.TextBox()
        Me.txtTcnBand_2 = New System.Windows.Forms.TextBox()
        Me.txtTcnBand_1 = New System.Windows.Forms.TextBox()
        Me.txtTcnChl_4 = New System.Windows.Forms.TextBox()
        Me.txtTcnChl_3 = New System.Windows.Forms.TextBox()
        Me.txtTcnChl_2 = New System.Windows.Forms.TextBox()
        Me.txtTcnChl_1 = New System.Windows.Forms.TextBox()
        Me.lblTcn_4 = New System.Windows.Forms.Label()
        Me.lblTcn_3 = New System.Windows.Forms.Label()
        Me.lblTcn_2 = New System.Windows.Forms.Label()
        Me.lblTcn_1 = New System.Windows.Forms.Label()
        CType(Me.dgvSTPTs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvLoadout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCallSign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChanges.SuspendLayout()
        Me.grpFlightComms.SuspendLayout()
        CType(Me.numFuelUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFuel.SuspendLayout()
        CType(Me.trbFuel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbFuel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbFuel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbFuel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpShiftTime.SuspendLayout()
        Me.grpFlightLocation.SuspendLayout()
        CType(Me.dgvSpotted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPilots.SuspendLayout()
        CType(Me.numTexture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTexture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTexture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTexture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLoadout.SuspendLayout()
        Me.grpLaserCodes.SuspendLayout()
        Me.grpFlightplan.SuspendLayout()
        Me.grpTacan.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(79, 25)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'dgvSTPTs
        '
        Me.dgvSTPTs.AllowUserToAddRows = False
        Me.dgvSTPTs.AllowUserToDeleteRows = False
        Me.dgvSTPTs.AllowUserToResizeColumns = False
        Me.dgvSTPTs.AllowUserToResizeRows = False
        Me.dgvSTPTs.BackgroundColor = System.Drawing.Color.White
        Me.dgvSTPTs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSTPTs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSTPTs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STPT, Me.X, Me.Y, Me.Z, Me.Heading, Me.Distance, Me.Arrive, Me.Column1, Me.Action, Me.RouteAction, Me.Formation, Me.Spacing, Me.Speed, Me.SpeedCas, Me.Column2, Me.TargetID, Me.Depart})
        Me.dgvSTPTs.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvSTPTs.Location = New System.Drawing.Point(12, 68)
        Me.dgvSTPTs.MultiSelect = False
        Me.dgvSTPTs.Name = "dgvSTPTs"
        Me.dgvSTPTs.RowHeadersVisible = False
        Me.dgvSTPTs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSTPTs.Size = New System.Drawing.Size(1056, 642)
        Me.dgvSTPTs.TabIndex = 3
        '
        'STPT
        '
        Me.STPT.FillWeight = 20.0!
        Me.STPT.HeaderText = "STPT"
        Me.STPT.Name = "STPT"
        Me.STPT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.STPT.Width = 40
        '
        'X
        '
        Me.X.HeaderText = "North"
        Me.X.Name = "X"
        Me.X.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.X.Width = 66
        '
        'Y
        '
        Me.Y.HeaderText = "East"
        Me.Y.Name = "Y"
        Me.Y.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Y.Width = 66
        '
        'Z
        '
        Me.Z.HeaderText = "Alt"
        Me.Z.Name = "Z"
        Me.Z.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Z.Width = 46
        '
        'Heading
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Heading.DefaultCellStyle = DataGridViewCellStyle1
        Me.Heading.HeaderText = "Hdg"
        Me.Heading.Name = "Heading"
        Me.Heading.Width = 36
        '
        'Distance
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Distance.DefaultCellStyle = DataGridViewCellStyle2
        Me.Distance.HeaderText = "Dist"
        Me.Distance.Name = "Distance"
        Me.Distance.Width = 46
        '
        'Arrive
        '
        Me.Arrive.HeaderText = "Arrive Time"
        Me.Arrive.Name = "Arrive"
        Me.Arrive.Width = 66
        '
        'Column1
        '
        Me.Column1.HeaderText = "Time Lock"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Action
        '
        Me.Action.HeaderText = "Action"
        Me.Action.Name = "Action"
        Me.Action.Width = 60
        '
        'RouteAction
        '
        Me.RouteAction.HeaderText = "Route Action"
        Me.RouteAction.Name = "RouteAction"
        Me.RouteAction.Width = 70
        '
        'Formation
        '
        Me.Formation.HeaderText = "Formation"
        Me.Formation.Name = "Formation"
        Me.Formation.Width = 90
        '
        'Spacing
        '
        Me.Spacing.HeaderText = "Spacing"
        Me.Spacing.Name = "Spacing"
        Me.Spacing.Width = 80
        '
        'Speed
        '
        Me.Speed.HeaderText = "Speed TAS"
        Me.Speed.Name = "Speed"
        Me.Speed.Width = 46
        '
        'SpeedCas
        '
        Me.SpeedCas.HeaderText = "Speed CAS"
        Me.SpeedCas.Name = "SpeedCas"
        Me.SpeedCas.Width = 46
        '
        'Column2
        '
        Me.Column2.HeaderText = "Speed Lock"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'TargetID
        '
        Me.TargetID.FillWeight = 260.0!
        Me.TargetID.HeaderText = "Target"
        Me.TargetID.Name = "TargetID"
        Me.TargetID.Width = 140
        '
        'Depart
        '
        Me.Depart.HeaderText = "Depart Time"
        Me.Depart.Name = "Depart"
        Me.Depart.Width = 66
        '
        'lblFlight
        '
        Me.lblFlight.AutoSize = True
        Me.lblFlight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlight.Location = New System.Drawing.Point(8, 24)
        Me.lblFlight.Name = "lblFlight"
        Me.lblFlight.Size = New System.Drawing.Size(98, 16)
        Me.lblFlight.TabIndex = 6
        Me.lblFlight.Text = "Nr of Aircraft:"
        '
        'dgvLoadout
        '
        Me.dgvLoadout.AllowUserToAddRows = False
        Me.dgvLoadout.AllowUserToDeleteRows = False
        Me.dgvLoadout.AllowUserToResizeColumns = False
        Me.dgvLoadout.AllowUserToResizeRows = False
        Me.dgvLoadout.BackgroundColor = System.Drawing.Color.White
        Me.dgvLoadout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvLoadout.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLoadout.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AC, Me.Hpt0, Me.Hpt1, Me.Htp2, Me.Htp3, Me.Htp4, Me.Htp5, Me.Htp6, Me.Htp7, Me.Htp8, Me.Htp9, Me.Hpt10, Me.Hpt11, Me.Hpt12, Me.Hpt13, Me.Hpt14, Me.Hpt15})
        Me.dgvLoadout.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvLoadout.Location = New System.Drawing.Point(127, 817)
        Me.dgvLoadout.MultiSelect = False
        Me.dgvLoadout.Name = "dgvLoadout"
        Me.dgvLoadout.RowHeadersVisible = False
        Me.dgvLoadout.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvLoadout.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.dgvLoadout.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvLoadout.Size = New System.Drawing.Size(1479, 130)
        Me.dgvLoadout.TabIndex = 12
        '
        'AC
        '
        Me.AC.HeaderText = "AC"
        Me.AC.Name = "AC"
        Me.AC.Width = 26
        '
        'Hpt0
        '
        Me.Hpt0.HeaderText = "Hpt0"
        Me.Hpt0.Name = "Hpt0"
        '
        'Hpt1
        '
        Me.Hpt1.HeaderText = "Hpt1"
        Me.Hpt1.Name = "Hpt1"
        '
        'Htp2
        '
        Me.Htp2.HeaderText = "Htp2"
        Me.Htp2.Name = "Htp2"
        '
        'Htp3
        '
        Me.Htp3.HeaderText = "Htp3"
        Me.Htp3.Name = "Htp3"
        '
        'Htp4
        '
        Me.Htp4.HeaderText = "Htp4"
        Me.Htp4.Name = "Htp4"
        '
        'Htp5
        '
        Me.Htp5.HeaderText = "Htp5"
        Me.Htp5.Name = "Htp5"
        '
        'Htp6
        '
        Me.Htp6.HeaderText = "Htp6"
        Me.Htp6.Name = "Htp6"
        '
        'Htp7
        '
        Me.Htp7.HeaderText = "Htp7"
        Me.Htp7.Name = "Htp7"
        '
        'Htp8
        '
        Me.Htp8.HeaderText = "Htp8"
        Me.Htp8.Name = "Htp8"
        '
        'Htp9
        '
        Me.Htp9.HeaderText = "Htp9"
        Me.Htp9.Name = "Htp9"
        '
        'Hpt10
        '
        Me.Hpt10.HeaderText = "Hpt10"
        Me.Hpt10.Name = "Hpt10"
        '
        'Hpt11
        '
        Me.Hpt11.HeaderText = "Hpt11"
        Me.Hpt11.Name = "Hpt11"
        '
        'Hpt12
        '
        Me.Hpt12.HeaderText = "Hpt12"
        Me.Hpt12.Name = "Hpt12"
        '
        'Hpt13
        '
        Me.Hpt13.HeaderText = "Hpt13"
        Me.Hpt13.Name = "Hpt13"
        '
        'Hpt14
        '
        Me.Hpt14.HeaderText = "Hpt14"
        Me.Hpt14.Name = "Hpt14"
        '
        'Hpt15
        '
        Me.Hpt15.HeaderText = "Hpt15"
        Me.Hpt15.Name = "Hpt15"
        '
        'lblSquadron
        '
        Me.lblSquadron.AutoSize = True
        Me.lblSquadron.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquadron.Location = New System.Drawing.Point(12, 89)
        Me.lblSquadron.Name = "lblSquadron"
        Me.lblSquadron.Size = New System.Drawing.Size(92, 20)
        Me.lblSquadron.TabIndex = 13
        Me.lblSquadron.Text = "Squadron:"
        '
        'lblAirbase
        '
        Me.lblAirbase.AutoSize = True
        Me.lblAirbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirbase.Location = New System.Drawing.Point(12, 192)
        Me.lblAirbase.Name = "lblAirbase"
        Me.lblAirbase.Size = New System.Drawing.Size(105, 20)
        Me.lblAirbase.TabIndex = 14
        Me.lblAirbase.Text = "Home base:"
        '
        'lblCallsign
        '
        Me.lblCallsign.AutoSize = True
        Me.lblCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallsign.Location = New System.Drawing.Point(12, 65)
        Me.lblCallsign.Name = "lblCallsign"
        Me.lblCallsign.Size = New System.Drawing.Size(77, 20)
        Me.lblCallsign.TabIndex = 15
        Me.lblCallsign.Text = "Callsign:"
        '
        'btnApply
        '
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(1372, 13)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 23)
        Me.btnApply.TabIndex = 16
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(731, 13)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(121, 38)
        Me.btnDelete.TabIndex = 18
        Me.btnDelete.Text = "Delete Flight"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'cboCallsign
        '
        Me.cboCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCallsign.FormattingEnabled = True
        Me.cboCallsign.Location = New System.Drawing.Point(15, 74)
        Me.cboCallsign.Name = "cboCallsign"
        Me.cboCallsign.Size = New System.Drawing.Size(120, 28)
        Me.cboCallsign.TabIndex = 61
        '
        'numCallSign
        '
        Me.numCallSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCallSign.Location = New System.Drawing.Point(142, 76)
        Me.numCallSign.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.numCallSign.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCallSign.Name = "numCallSign"
        Me.numCallSign.Size = New System.Drawing.Size(34, 26)
        Me.numCallSign.TabIndex = 62
        Me.numCallSign.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnLoadout
        '
        Me.btnLoadout.Location = New System.Drawing.Point(16, 52)
        Me.btnLoadout.Name = "btnLoadout"
        Me.btnLoadout.Size = New System.Drawing.Size(70, 28)
        Me.btnLoadout.TabIndex = 21
        Me.btnLoadout.Text = "Clear"
        Me.btnLoadout.UseVisualStyleBackColor = True
        '
        'lblCsign
        '
        Me.lblCsign.AutoSize = True
        Me.lblCsign.Location = New System.Drawing.Point(20, 105)
        Me.lblCsign.Name = "lblCsign"
        Me.lblCsign.Size = New System.Drawing.Size(19, 13)
        Me.lblCsign.TabIndex = 22
        Me.lblCsign.Text = "(0)"
        '
        'txtSpotTime
        '
        Me.txtSpotTime.Enabled = False
        Me.txtSpotTime.Location = New System.Drawing.Point(121, 87)
        Me.txtSpotTime.Name = "txtSpotTime"
        Me.txtSpotTime.Size = New System.Drawing.Size(68, 20)
        Me.txtSpotTime.TabIndex = 51
        '
        'txtSpotted
        '
        Me.txtSpotted.Enabled = False
        Me.txtSpotted.Location = New System.Drawing.Point(58, 87)
        Me.txtSpotted.Name = "txtSpotted"
        Me.txtSpotted.Size = New System.Drawing.Size(47, 20)
        Me.txtSpotted.TabIndex = 49
        '
        'lblSpotted
        '
        Me.lblSpotted.AutoSize = True
        Me.lblSpotted.Location = New System.Drawing.Point(9, 88)
        Me.lblSpotted.Name = "lblSpotted"
        Me.lblSpotted.Size = New System.Drawing.Size(47, 13)
        Me.lblSpotted.TabIndex = 48
        Me.lblSpotted.Text = "Spotted:"
        '
        'txtZ
        '
        Me.txtZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZ.Location = New System.Drawing.Point(142, 64)
        Me.txtZ.Name = "txtZ"
        Me.txtZ.Size = New System.Drawing.Size(47, 20)
        Me.txtZ.TabIndex = 47
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ.Location = New System.Drawing.Point(117, 66)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(22, 13)
        Me.lblZ.TabIndex = 46
        Me.lblZ.Text = "Alt:"
        '
        'txtX
        '
        Me.txtX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtX.Location = New System.Drawing.Point(58, 42)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(47, 20)
        Me.txtX.TabIndex = 45
        '
        'txtY
        '
        Me.txtY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtY.Location = New System.Drawing.Point(142, 42)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(47, 20)
        Me.txtY.TabIndex = 46
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(123, 43)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(17, 13)
        Me.lblY.TabIndex = 43
        Me.lblY.Text = "Y:"
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(37, 43)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(17, 13)
        Me.lblX.TabIndex = 42
        Me.lblX.Text = "X:"
        '
        'txtCurrWpt
        '
        Me.txtCurrWpt.Enabled = False
        Me.txtCurrWpt.Location = New System.Drawing.Point(122, 25)
        Me.txtCurrWpt.Name = "txtCurrWpt"
        Me.txtCurrWpt.Size = New System.Drawing.Size(47, 20)
        Me.txtCurrWpt.TabIndex = 42
        '
        'lblCurrWpt
        '
        Me.lblCurrWpt.AutoSize = True
        Me.lblCurrWpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrWpt.ForeColor = System.Drawing.Color.Black
        Me.lblCurrWpt.Location = New System.Drawing.Point(18, 27)
        Me.lblCurrWpt.Name = "lblCurrWpt"
        Me.lblCurrWpt.Size = New System.Drawing.Size(105, 16)
        Me.lblCurrWpt.TabIndex = 2
        Me.lblCurrWpt.Text = "Current STPT:"
        '
        'txtLastDir
        '
        Me.txtLastDir.Enabled = False
        Me.txtLastDir.Location = New System.Drawing.Point(58, 64)
        Me.txtLastDir.Name = "txtLastDir"
        Me.txtLastDir.Size = New System.Drawing.Size(47, 20)
        Me.txtLastDir.TabIndex = 56
        '
        'lblLastDir
        '
        Me.lblLastDir.AutoSize = True
        Me.lblLastDir.Location = New System.Drawing.Point(5, 65)
        Me.lblLastDir.Name = "lblLastDir"
        Me.lblLastDir.Size = New System.Drawing.Size(51, 13)
        Me.lblLastDir.TabIndex = 55
        Me.lblLastDir.Text = "Last hdg:"
        '
        'btnSquadron
        '
        Me.btnSquadron.Location = New System.Drawing.Point(12, 109)
        Me.btnSquadron.Name = "btnSquadron"
        Me.btnSquadron.Size = New System.Drawing.Size(115, 26)
        Me.btnSquadron.TabIndex = 82
        Me.btnSquadron.Text = "Squadron"
        Me.btnSquadron.UseVisualStyleBackColor = True
        '
        'btnPackage
        '
        Me.btnPackage.Location = New System.Drawing.Point(12, 160)
        Me.btnPackage.Name = "btnPackage"
        Me.btnPackage.Size = New System.Drawing.Size(115, 26)
        Me.btnPackage.TabIndex = 81
        Me.btnPackage.Text = "Package"
        Me.btnPackage.UseVisualStyleBackColor = True
        '
        'lblCalls
        '
        Me.lblCalls.AutoSize = True
        Me.lblCalls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalls.Location = New System.Drawing.Point(12, 54)
        Me.lblCalls.Name = "lblCalls"
        Me.lblCalls.Size = New System.Drawing.Size(68, 16)
        Me.lblCalls.TabIndex = 70
        Me.lblCalls.Text = "Callsign:"
        '
        'lblFuelUsed
        '
        Me.lblFuelUsed.AutoSize = True
        Me.lblFuelUsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelUsed.Location = New System.Drawing.Point(208, 93)
        Me.lblFuelUsed.Name = "lblFuelUsed"
        Me.lblFuelUsed.Size = New System.Drawing.Size(83, 16)
        Me.lblFuelUsed.TabIndex = 44
        Me.lblFuelUsed.Text = "Fuel Used:"
        '
        'numAc
        '
        Me.numAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numAc.Location = New System.Drawing.Point(108, 19)
        Me.numAc.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numAc.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAc.Name = "numAc"
        Me.numAc.Size = New System.Drawing.Size(42, 26)
        Me.numAc.TabIndex = 60
        Me.numAc.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnMoveToPackage
        '
        Me.btnMoveToPackage.Location = New System.Drawing.Point(132, 160)
        Me.btnMoveToPackage.Name = "btnMoveToPackage"
        Me.btnMoveToPackage.Size = New System.Drawing.Size(167, 26)
        Me.btnMoveToPackage.TabIndex = 83
        Me.btnMoveToPackage.Text = "Move flight to other package"
        Me.btnMoveToPackage.UseVisualStyleBackColor = True
        '
        'lblPackage
        '
        Me.lblPackage.AutoSize = True
        Me.lblPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackage.Location = New System.Drawing.Point(12, 140)
        Me.lblPackage.Name = "lblPackage"
        Me.lblPackage.Size = New System.Drawing.Size(83, 20)
        Me.lblPackage.TabIndex = 85
        Me.lblPackage.Text = "Package:"
        '
        'btnChangeAircraft
        '
        Me.btnChangeAircraft.Location = New System.Drawing.Point(274, 41)
        Me.btnChangeAircraft.Name = "btnChangeAircraft"
        Me.btnChangeAircraft.Size = New System.Drawing.Size(115, 23)
        Me.btnChangeAircraft.TabIndex = 88
        Me.btnChangeAircraft.Text = "Change Aircraft"
        Me.btnChangeAircraft.UseVisualStyleBackColor = True
        '
        'grpChanges
        '
        Me.grpChanges.Controls.Add(Me.grpFlightComms)
        Me.grpChanges.Controls.Add(Me.btnAdvancedFuel)
        Me.grpChanges.Controls.Add(Me.cboMission)
        Me.grpChanges.Controls.Add(Me.Mission)
        Me.grpChanges.Controls.Add(Me.lblMissionVal)
        Me.grpChanges.Controls.Add(Me.btnEmptyExtTanks)
        Me.grpChanges.Controls.Add(Me.numFuelUsed)
        Me.grpChanges.Controls.Add(Me.lblTotalFuelVal)
        Me.grpChanges.Controls.Add(Me.lblTotalFuel)
        Me.grpChanges.Controls.Add(Me.lblFullFuelVal)
        Me.grpChanges.Controls.Add(Me.lblFullFuel)
        Me.grpChanges.Controls.Add(Me.lblExtFuelVal)
        Me.grpChanges.Controls.Add(Me.lblExtFuel)
        Me.grpChanges.Controls.Add(Me.lblIntFuelVal)
        Me.grpChanges.Controls.Add(Me.lblIntFuel)
        Me.grpChanges.Controls.Add(Me.lblFlight)
        Me.grpChanges.Controls.Add(Me.numAc)
        Me.grpChanges.Controls.Add(Me.lblFuelUsed)
        Me.grpChanges.Controls.Add(Me.numCallSign)
        Me.grpChanges.Controls.Add(Me.cboCallsign)
        Me.grpChanges.Controls.Add(Me.lblCalls)
        Me.grpChanges.Controls.Add(Me.lblCsign)
        Me.grpChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChanges.ForeColor = System.Drawing.Color.Black
        Me.grpChanges.Location = New System.Drawing.Point(12, 575)
        Me.grpChanges.Name = "grpChanges"
        Me.grpChanges.Size = New System.Drawing.Size(377, 229)
        Me.grpChanges.TabIndex = 89
        Me.grpChanges.TabStop = False
        Me.grpChanges.Text = "Change"
        '
        'grpFlightComms
        '
        Me.grpFlightComms.Controls.Add(Me.lblVHF)
        Me.grpFlightComms.Controls.Add(Me.lblUHF)
        Me.grpFlightComms.Location = New System.Drawing.Point(16, 132)
        Me.grpFlightComms.Name = "grpFlightComms"
        Me.grpFlightComms.Size = New System.Drawing.Size(119, 80)
        Me.grpFlightComms.TabIndex = 148
        Me.grpFlightComms.TabStop = False
        Me.grpFlightComms.Text = "Comms"
        '
        'lblVHF
        '
        Me.lblVHF.AutoSize = True
        Me.lblVHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVHF.Location = New System.Drawing.Point(6, 23)
        Me.lblVHF.Name = "lblVHF"
        Me.lblVHF.Size = New System.Drawing.Size(42, 16)
        Me.lblVHF.TabIndex = 102
        Me.lblVHF.Text = "VHF:"
        '
        'lblUHF
        '
        Me.lblUHF.AutoSize = True
        Me.lblUHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUHF.Location = New System.Drawing.Point(5, 49)
        Me.lblUHF.Name = "lblUHF"
        Me.lblUHF.Size = New System.Drawing.Size(43, 16)
        Me.lblUHF.TabIndex = 103
        Me.lblUHF.Text = "UHF:"
        '
        'btnAdvancedFuel
        '
        Me.btnAdvancedFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvancedFuel.Location = New System.Drawing.Point(260, 165)
        Me.btnAdvancedFuel.Name = "btnAdvancedFuel"
        Me.btnAdvancedFuel.Size = New System.Drawing.Size(100, 45)
        Me.btnAdvancedFuel.TabIndex = 66
        Me.btnAdvancedFuel.Text = "Advanced Fuel"
        Me.btnAdvancedFuel.UseVisualStyleBackColor = True
        '
        'cboMission
        '
        Me.cboMission.FormattingEnabled = True
        Me.cboMission.Location = New System.Drawing.Point(252, 17)
        Me.cboMission.Name = "cboMission"
        Me.cboMission.Size = New System.Drawing.Size(98, 21)
        Me.cboMission.TabIndex = 63
        '
        'Mission
        '
        Me.Mission.AutoSize = True
        Me.Mission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mission.Location = New System.Drawing.Point(188, 19)
        Me.Mission.Name = "Mission"
        Me.Mission.Size = New System.Drawing.Size(65, 16)
        Me.Mission.TabIndex = 101
        Me.Mission.Text = "Mission:"
        '
        'lblMissionVal
        '
        Me.lblMissionVal.AutoSize = True
        Me.lblMissionVal.Location = New System.Drawing.Point(351, 21)
        Me.lblMissionVal.Name = "lblMissionVal"
        Me.lblMissionVal.Size = New System.Drawing.Size(19, 13)
        Me.lblMissionVal.TabIndex = 100
        Me.lblMissionVal.Text = "(0)"
        '
        'btnEmptyExtTanks
        '
        Me.btnEmptyExtTanks.Location = New System.Drawing.Point(260, 136)
        Me.btnEmptyExtTanks.Name = "btnEmptyExtTanks"
        Me.btnEmptyExtTanks.Size = New System.Drawing.Size(100, 23)
        Me.btnEmptyExtTanks.TabIndex = 65
        Me.btnEmptyExtTanks.Text = "Empty Ext Tanks"
        Me.btnEmptyExtTanks.UseVisualStyleBackColor = True
        '
        'numFuelUsed
        '
        Me.numFuelUsed.Location = New System.Drawing.Point(290, 94)
        Me.numFuelUsed.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numFuelUsed.Name = "numFuelUsed"
        Me.numFuelUsed.Size = New System.Drawing.Size(73, 20)
        Me.numFuelUsed.TabIndex = 64
        Me.numFuelUsed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalFuelVal
        '
        Me.lblTotalFuelVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuelVal.Location = New System.Drawing.Point(289, 113)
        Me.lblTotalFuelVal.Name = "lblTotalFuelVal"
        Me.lblTotalFuelVal.Size = New System.Drawing.Size(60, 16)
        Me.lblTotalFuelVal.TabIndex = 96
        Me.lblTotalFuelVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalFuel
        '
        Me.lblTotalFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuel.Location = New System.Drawing.Point(207, 113)
        Me.lblTotalFuel.Name = "lblTotalFuel"
        Me.lblTotalFuel.Size = New System.Drawing.Size(78, 16)
        Me.lblTotalFuel.TabIndex = 95
        Me.lblTotalFuel.Text = "Total Fuel:"
        Me.lblTotalFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFullFuelVal
        '
        Me.lblFullFuelVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullFuelVal.Location = New System.Drawing.Point(289, 73)
        Me.lblFullFuelVal.Name = "lblFullFuelVal"
        Me.lblFullFuelVal.Size = New System.Drawing.Size(60, 16)
        Me.lblFullFuelVal.TabIndex = 94
        Me.lblFullFuelVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFullFuel
        '
        Me.lblFullFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullFuel.Location = New System.Drawing.Point(207, 73)
        Me.lblFullFuel.Name = "lblFullFuel"
        Me.lblFullFuel.Size = New System.Drawing.Size(78, 16)
        Me.lblFullFuel.TabIndex = 93
        Me.lblFullFuel.Text = "Full Load:"
        Me.lblFullFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtFuelVal
        '
        Me.lblExtFuelVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtFuelVal.Location = New System.Drawing.Point(289, 57)
        Me.lblExtFuelVal.Name = "lblExtFuelVal"
        Me.lblExtFuelVal.Size = New System.Drawing.Size(60, 16)
        Me.lblExtFuelVal.TabIndex = 92
        Me.lblExtFuelVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtFuel
        '
        Me.lblExtFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtFuel.Location = New System.Drawing.Point(215, 57)
        Me.lblExtFuel.Name = "lblExtFuel"
        Me.lblExtFuel.Size = New System.Drawing.Size(70, 16)
        Me.lblExtFuel.TabIndex = 91
        Me.lblExtFuel.Text = "Ext Fuel:"
        Me.lblExtFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntFuelVal
        '
        Me.lblIntFuelVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntFuelVal.Location = New System.Drawing.Point(289, 41)
        Me.lblIntFuelVal.Name = "lblIntFuelVal"
        Me.lblIntFuelVal.Size = New System.Drawing.Size(60, 16)
        Me.lblIntFuelVal.TabIndex = 90
        Me.lblIntFuelVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntFuel
        '
        Me.lblIntFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntFuel.Location = New System.Drawing.Point(215, 41)
        Me.lblIntFuel.Name = "lblIntFuel"
        Me.lblIntFuel.Size = New System.Drawing.Size(70, 16)
        Me.lblIntFuel.TabIndex = 89
        Me.lblIntFuel.Text = "Int Fuel:"
        Me.lblIntFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpFuel
        '
        Me.grpFuel.Controls.Add(Me.chbCftLoaded_4)
        Me.grpFuel.Controls.Add(Me.chbCftLoaded_3)
        Me.grpFuel.Controls.Add(Me.chbCftLoaded_2)
        Me.grpFuel.Controls.Add(Me.chbCftLoaded_1)
        Me.grpFuel.Controls.Add(Me.lblCftLoaded)
        Me.grpFuel.Controls.Add(Me.lblAC4)
        Me.grpFuel.Controls.Add(Me.lblAC3)
        Me.grpFuel.Controls.Add(Me.lblAC2)
        Me.grpFuel.Controls.Add(Me.lblAC1)
        Me.grpFuel.Controls.Add(Me.btnEmptyExtTank4)
        Me.grpFuel.Controls.Add(Me.btnEmptyExtTank3)
        Me.grpFuel.Controls.Add(Me.btnEmptyExtTank2)
        Me.grpFuel.Controls.Add(Me.btnEmptyExtTanks1)
        Me.grpFuel.Controls.Add(Me.lblFuelInit4)
        Me.grpFuel.Controls.Add(Me.lblFuelInit3)
        Me.grpFuel.Controls.Add(Me.lblFuelInit2)
        Me.grpFuel.Controls.Add(Me.lblFuelInit1)
        Me.grpFuel.Controls.Add(Me.lblTotal)
        Me.grpFuel.Controls.Add(Me.lblExternal)
        Me.grpFuel.Controls.Add(Me.lblInternal)
        Me.grpFuel.Controls.Add(Me.trbFuel4)
        Me.grpFuel.Controls.Add(Me.lblTotalFuel4)
        Me.grpFuel.Controls.Add(Me.lblTotalFuel3)
        Me.grpFuel.Controls.Add(Me.lblTotalFuel2)
        Me.grpFuel.Controls.Add(Me.lblTotalFuel1)
        Me.grpFuel.Controls.Add(Me.lblTotalPosFuel4)
        Me.grpFuel.Controls.Add(Me.lblTotalPosFuel3)
        Me.grpFuel.Controls.Add(Me.lblTotalPosFuel2)
        Me.grpFuel.Controls.Add(Me.lblTotalPosFuel1)
        Me.grpFuel.Controls.Add(Me.lblExtPosFuel4)
        Me.grpFuel.Controls.Add(Me.lblExtPosFuel3)
        Me.grpFuel.Controls.Add(Me.lblExtPosFuel2)
        Me.grpFuel.Controls.Add(Me.lblExtPosFuel1)
        Me.grpFuel.Controls.Add(Me.lblIntPosFuel4)
        Me.grpFuel.Controls.Add(Me.lblIntPosFuel3)
        Me.grpFuel.Controls.Add(Me.lblIntPosFuel2)
        Me.grpFuel.Controls.Add(Me.lblIntPosFuel1)
        Me.grpFuel.Controls.Add(Me.lblExtFuel4)
        Me.grpFuel.Controls.Add(Me.lblExtFuel3)
        Me.grpFuel.Controls.Add(Me.lblExtFuel2)
        Me.grpFuel.Controls.Add(Me.lblExtFuel1)
        Me.grpFuel.Controls.Add(Me.lblIntFuel4)
        Me.grpFuel.Controls.Add(Me.lblIntFuel3)
        Me.grpFuel.Controls.Add(Me.lblIntFuel2)
        Me.grpFuel.Controls.Add(Me.lblIntFuel1)
        Me.grpFuel.Controls.Add(Me.trbFuel3)
        Me.grpFuel.Controls.Add(Me.trbFuel1)
        Me.grpFuel.Controls.Add(Me.trbFuel2)
        Me.grpFuel.Location = New System.Drawing.Point(395, 432)
        Me.grpFuel.Name = "grpFuel"
        Me.grpFuel.Size = New System.Drawing.Size(399, 372)
        Me.grpFuel.TabIndex = 109
        Me.grpFuel.TabStop = False
        Me.grpFuel.Text = "Advanced Fuel"
        '
        'chbCftLoaded_4
        '
        Me.chbCftLoaded_4.AutoSize = True
        Me.chbCftLoaded_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbCftLoaded_4.Location = New System.Drawing.Point(93, 295)
        Me.chbCftLoaded_4.Name = "chbCftLoaded_4"
        Me.chbCftLoaded_4.Size = New System.Drawing.Size(15, 14)
        Me.chbCftLoaded_4.TabIndex = 159
        Me.chbCftLoaded_4.UseVisualStyleBackColor = True
        '
        'chbCftLoaded_3
        '
        Me.chbCftLoaded_3.AutoSize = True
        Me.chbCftLoaded_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbCftLoaded_3.Location = New System.Drawing.Point(93, 213)
        Me.chbCftLoaded_3.Name = "chbCftLoaded_3"
        Me.chbCftLoaded_3.Size = New System.Drawing.Size(15, 14)
        Me.chbCftLoaded_3.TabIndex = 158
        Me.chbCftLoaded_3.UseVisualStyleBackColor = True
        '
        'chbCftLoaded_2
        '
        Me.chbCftLoaded_2.AutoSize = True
        Me.chbCftLoaded_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbCftLoaded_2.Location = New System.Drawing.Point(93, 131)
        Me.chbCftLoaded_2.Name = "chbCftLoaded_2"
        Me.chbCftLoaded_2.Size = New System.Drawing.Size(15, 14)
        Me.chbCftLoaded_2.TabIndex = 157
        Me.chbCftLoaded_2.UseVisualStyleBackColor = True
        '
        'chbCftLoaded_1
        '
        Me.chbCftLoaded_1.AutoSize = True
        Me.chbCftLoaded_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbCftLoaded_1.Location = New System.Drawing.Point(93, 48)
        Me.chbCftLoaded_1.Name = "chbCftLoaded_1"
        Me.chbCftLoaded_1.Size = New System.Drawing.Size(15, 14)
        Me.chbCftLoaded_1.TabIndex = 156
        Me.chbCftLoaded_1.UseVisualStyleBackColor = True
        '
        'lblCftLoaded
        '
        Me.lblCftLoaded.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCftLoaded.Location = New System.Drawing.Point(80, 19)
        Me.lblCftLoaded.Name = "lblCftLoaded"
        Me.lblCftLoaded.Size = New System.Drawing.Size(38, 16)
        Me.lblCftLoaded.TabIndex = 155
        Me.lblCftLoaded.Text = "CFT"
        '
        'lblAC4
        '
        Me.lblAC4.AutoSize = True
        Me.lblAC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC4.Location = New System.Drawing.Point(6, 287)
        Me.lblAC4.Name = "lblAC4"
        Me.lblAC4.Size = New System.Drawing.Size(63, 25)
        Me.lblAC4.TabIndex = 154
        Me.lblAC4.Text = "AC 4"
        Me.lblAC4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAC3
        '
        Me.lblAC3.AutoSize = True
        Me.lblAC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC3.Location = New System.Drawing.Point(6, 205)
        Me.lblAC3.Name = "lblAC3"
        Me.lblAC3.Size = New System.Drawing.Size(63, 25)
        Me.lblAC3.TabIndex = 153
        Me.lblAC3.Text = "AC 3"
        Me.lblAC3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAC2
        '
        Me.lblAC2.AutoSize = True
        Me.lblAC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC2.Location = New System.Drawing.Point(6, 123)
        Me.lblAC2.Name = "lblAC2"
        Me.lblAC2.Size = New System.Drawing.Size(63, 25)
        Me.lblAC2.TabIndex = 152
        Me.lblAC2.Text = "AC 2"
        Me.lblAC2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAC1
        '
        Me.lblAC1.AutoSize = True
        Me.lblAC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC1.Location = New System.Drawing.Point(6, 43)
        Me.lblAC1.Name = "lblAC1"
        Me.lblAC1.Size = New System.Drawing.Size(63, 25)
        Me.lblAC1.TabIndex = 151
        Me.lblAC1.Text = "AC 1"
        Me.lblAC1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnEmptyExtTank4
        '
        Me.btnEmptyExtTank4.Location = New System.Drawing.Point(335, 286)
        Me.btnEmptyExtTank4.Name = "btnEmptyExtTank4"
        Me.btnEmptyExtTank4.Size = New System.Drawing.Size(58, 52)
        Me.btnEmptyExtTank4.TabIndex = 150
        Me.btnEmptyExtTank4.Text = "Empty EXT Tanks"
        Me.btnEmptyExtTank4.UseVisualStyleBackColor = True
        '
        'btnEmptyExtTank3
        '
        Me.btnEmptyExtTank3.Location = New System.Drawing.Point(335, 204)
        Me.btnEmptyExtTank3.Name = "btnEmptyExtTank3"
        Me.btnEmptyExtTank3.Size = New System.Drawing.Size(58, 52)
        Me.btnEmptyExtTank3.TabIndex = 149
        Me.btnEmptyExtTank3.Text = "Empty EXT Tanks"
        Me.btnEmptyExtTank3.UseVisualStyleBackColor = True
        '
        'btnEmptyExtTank2
        '
        Me.btnEmptyExtTank2.Location = New System.Drawing.Point(335, 122)
        Me.btnEmptyExtTank2.Name = "btnEmptyExtTank2"
        Me.btnEmptyExtTank2.Size = New System.Drawing.Size(58, 52)
        Me.btnEmptyExtTank2.TabIndex = 148
        Me.btnEmptyExtTank2.Text = "Empty EXT Tanks"
        Me.btnEmptyExtTank2.UseVisualStyleBackColor = True
        '
        'btnEmptyExtTanks1
        '
        Me.btnEmptyExtTanks1.Location = New System.Drawing.Point(335, 39)
        Me.btnEmptyExtTanks1.Name = "btnEmptyExtTanks1"
        Me.btnEmptyExtTanks1.Size = New System.Drawing.Size(58, 52)
        Me.btnEmptyExtTanks1.TabIndex = 147
        Me.btnEmptyExtTanks1.Text = "Empty EXT Tanks"
        Me.btnEmptyExtTanks1.UseVisualStyleBackColor = True
        '
        'lblFuelInit4
        '
        Me.lblFuelInit4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelInit4.ForeColor = System.Drawing.Color.Silver
        Me.lblFuelInit4.Location = New System.Drawing.Point(259, 341)
        Me.lblFuelInit4.Name = "lblFuelInit4"
        Me.lblFuelInit4.Size = New System.Drawing.Size(70, 16)
        Me.lblFuelInit4.TabIndex = 139
        Me.lblFuelInit4.Text = "0000"
        Me.lblFuelInit4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFuelInit4.Visible = False
        '
        'lblFuelInit3
        '
        Me.lblFuelInit3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelInit3.ForeColor = System.Drawing.Color.Silver
        Me.lblFuelInit3.Location = New System.Drawing.Point(259, 258)
        Me.lblFuelInit3.Name = "lblFuelInit3"
        Me.lblFuelInit3.Size = New System.Drawing.Size(70, 16)
        Me.lblFuelInit3.TabIndex = 138
        Me.lblFuelInit3.Text = "0000"
        Me.lblFuelInit3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFuelInit3.Visible = False
        '
        'lblFuelInit2
        '
        Me.lblFuelInit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelInit2.ForeColor = System.Drawing.Color.Silver
        Me.lblFuelInit2.Location = New System.Drawing.Point(259, 170)
        Me.lblFuelInit2.Name = "lblFuelInit2"
        Me.lblFuelInit2.Size = New System.Drawing.Size(70, 16)
        Me.lblFuelInit2.TabIndex = 137
        Me.lblFuelInit2.Text = "0000"
        Me.lblFuelInit2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFuelInit2.Visible = False
        '
        'lblFuelInit1
        '
        Me.lblFuelInit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelInit1.ForeColor = System.Drawing.Color.Silver
        Me.lblFuelInit1.Location = New System.Drawing.Point(259, 93)
        Me.lblFuelInit1.Name = "lblFuelInit1"
        Me.lblFuelInit1.Size = New System.Drawing.Size(70, 16)
        Me.lblFuelInit1.TabIndex = 136
        Me.lblFuelInit1.Text = "0000"
        Me.lblFuelInit1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFuelInit1.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(285, 19)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(46, 16)
        Me.lblTotal.TabIndex = 146
        Me.lblTotal.Text = "Total"
        '
        'lblExternal
        '
        Me.lblExternal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExternal.Location = New System.Drawing.Point(197, 19)
        Me.lblExternal.Name = "lblExternal"
        Me.lblExternal.Size = New System.Drawing.Size(66, 16)
        Me.lblExternal.TabIndex = 145
        Me.lblExternal.Text = "External"
        '
        'lblInternal
        '
        Me.lblInternal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInternal.Location = New System.Drawing.Point(124, 19)
        Me.lblInternal.Name = "lblInternal"
        Me.lblInternal.Size = New System.Drawing.Size(62, 16)
        Me.lblInternal.TabIndex = 144
        Me.lblInternal.Text = "Internal"
        '
        'trbFuel4
        '
        Me.trbFuel4.Location = New System.Drawing.Point(135, 322)
        Me.trbFuel4.Name = "trbFuel4"
        Me.trbFuel4.Size = New System.Drawing.Size(193, 45)
        Me.trbFuel4.TabIndex = 70
        Me.trbFuel4.TickFrequency = 0
        Me.trbFuel4.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'lblTotalFuel4
        '
        Me.lblTotalFuel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuel4.Location = New System.Drawing.Point(258, 304)
        Me.lblTotalFuel4.Name = "lblTotalFuel4"
        Me.lblTotalFuel4.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalFuel4.TabIndex = 135
        Me.lblTotalFuel4.Text = "0000"
        Me.lblTotalFuel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalFuel3
        '
        Me.lblTotalFuel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuel3.Location = New System.Drawing.Point(258, 218)
        Me.lblTotalFuel3.Name = "lblTotalFuel3"
        Me.lblTotalFuel3.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalFuel3.TabIndex = 134
        Me.lblTotalFuel3.Text = "0000"
        Me.lblTotalFuel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalFuel2
        '
        Me.lblTotalFuel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuel2.Location = New System.Drawing.Point(258, 137)
        Me.lblTotalFuel2.Name = "lblTotalFuel2"
        Me.lblTotalFuel2.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalFuel2.TabIndex = 133
        Me.lblTotalFuel2.Text = "0000"
        Me.lblTotalFuel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalFuel1
        '
        Me.lblTotalFuel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFuel1.Location = New System.Drawing.Point(258, 57)
        Me.lblTotalFuel1.Name = "lblTotalFuel1"
        Me.lblTotalFuel1.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalFuel1.TabIndex = 132
        Me.lblTotalFuel1.Text = "0000"
        Me.lblTotalFuel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalPosFuel4
        '
        Me.lblTotalPosFuel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPosFuel4.ForeColor = System.Drawing.Color.Silver
        Me.lblTotalPosFuel4.Location = New System.Drawing.Point(258, 286)
        Me.lblTotalPosFuel4.Name = "lblTotalPosFuel4"
        Me.lblTotalPosFuel4.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalPosFuel4.TabIndex = 131
        Me.lblTotalPosFuel4.Text = "0000"
        Me.lblTotalPosFuel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalPosFuel3
        '
        Me.lblTotalPosFuel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPosFuel3.ForeColor = System.Drawing.Color.Silver
        Me.lblTotalPosFuel3.Location = New System.Drawing.Point(259, 202)
        Me.lblTotalPosFuel3.Name = "lblTotalPosFuel3"
        Me.lblTotalPosFuel3.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalPosFuel3.TabIndex = 130
        Me.lblTotalPosFuel3.Text = "0000"
        Me.lblTotalPosFuel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalPosFuel2
        '
        Me.lblTotalPosFuel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPosFuel2.ForeColor = System.Drawing.Color.Silver
        Me.lblTotalPosFuel2.Location = New System.Drawing.Point(259, 121)
        Me.lblTotalPosFuel2.Name = "lblTotalPosFuel2"
        Me.lblTotalPosFuel2.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalPosFuel2.TabIndex = 129
        Me.lblTotalPosFuel2.Text = "0000"
        Me.lblTotalPosFuel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalPosFuel1
        '
        Me.lblTotalPosFuel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPosFuel1.ForeColor = System.Drawing.Color.Silver
        Me.lblTotalPosFuel1.Location = New System.Drawing.Point(259, 39)
        Me.lblTotalPosFuel1.Name = "lblTotalPosFuel1"
        Me.lblTotalPosFuel1.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalPosFuel1.TabIndex = 128
        Me.lblTotalPosFuel1.Text = "0000"
        Me.lblTotalPosFuel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtPosFuel4
        '
        Me.lblExtPosFuel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtPosFuel4.ForeColor = System.Drawing.Color.Silver
        Me.lblExtPosFuel4.Location = New System.Drawing.Point(181, 286)
        Me.lblExtPosFuel4.Name = "lblExtPosFuel4"
        Me.lblExtPosFuel4.Size = New System.Drawing.Size(70, 16)
        Me.lblExtPosFuel4.TabIndex = 127
        Me.lblExtPosFuel4.Text = "0000"
        Me.lblExtPosFuel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtPosFuel3
        '
        Me.lblExtPosFuel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtPosFuel3.ForeColor = System.Drawing.Color.Silver
        Me.lblExtPosFuel3.Location = New System.Drawing.Point(183, 202)
        Me.lblExtPosFuel3.Name = "lblExtPosFuel3"
        Me.lblExtPosFuel3.Size = New System.Drawing.Size(70, 16)
        Me.lblExtPosFuel3.TabIndex = 126
        Me.lblExtPosFuel3.Text = "0000"
        Me.lblExtPosFuel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtPosFuel2
        '
        Me.lblExtPosFuel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtPosFuel2.ForeColor = System.Drawing.Color.Silver
        Me.lblExtPosFuel2.Location = New System.Drawing.Point(183, 121)
        Me.lblExtPosFuel2.Name = "lblExtPosFuel2"
        Me.lblExtPosFuel2.Size = New System.Drawing.Size(70, 16)
        Me.lblExtPosFuel2.TabIndex = 125
        Me.lblExtPosFuel2.Text = "0000"
        Me.lblExtPosFuel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtPosFuel1
        '
        Me.lblExtPosFuel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtPosFuel1.ForeColor = System.Drawing.Color.Silver
        Me.lblExtPosFuel1.Location = New System.Drawing.Point(183, 39)
        Me.lblExtPosFuel1.Name = "lblExtPosFuel1"
        Me.lblExtPosFuel1.Size = New System.Drawing.Size(70, 16)
        Me.lblExtPosFuel1.TabIndex = 124
        Me.lblExtPosFuel1.Text = "0000"
        Me.lblExtPosFuel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntPosFuel4
        '
        Me.lblIntPosFuel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntPosFuel4.ForeColor = System.Drawing.Color.Silver
        Me.lblIntPosFuel4.Location = New System.Drawing.Point(106, 286)
        Me.lblIntPosFuel4.Name = "lblIntPosFuel4"
        Me.lblIntPosFuel4.Size = New System.Drawing.Size(70, 16)
        Me.lblIntPosFuel4.TabIndex = 123
        Me.lblIntPosFuel4.Text = "0000"
        Me.lblIntPosFuel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntPosFuel3
        '
        Me.lblIntPosFuel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntPosFuel3.ForeColor = System.Drawing.Color.Silver
        Me.lblIntPosFuel3.Location = New System.Drawing.Point(107, 202)
        Me.lblIntPosFuel3.Name = "lblIntPosFuel3"
        Me.lblIntPosFuel3.Size = New System.Drawing.Size(70, 16)
        Me.lblIntPosFuel3.TabIndex = 122
        Me.lblIntPosFuel3.Text = "0000"
        Me.lblIntPosFuel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntPosFuel2
        '
        Me.lblIntPosFuel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntPosFuel2.ForeColor = System.Drawing.Color.Silver
        Me.lblIntPosFuel2.Location = New System.Drawing.Point(107, 121)
        Me.lblIntPosFuel2.Name = "lblIntPosFuel2"
        Me.lblIntPosFuel2.Size = New System.Drawing.Size(70, 16)
        Me.lblIntPosFuel2.TabIndex = 121
        Me.lblIntPosFuel2.Text = "0000"
        Me.lblIntPosFuel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntPosFuel1
        '
        Me.lblIntPosFuel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntPosFuel1.ForeColor = System.Drawing.Color.Silver
        Me.lblIntPosFuel1.Location = New System.Drawing.Point(107, 39)
        Me.lblIntPosFuel1.Name = "lblIntPosFuel1"
        Me.lblIntPosFuel1.Size = New System.Drawing.Size(70, 16)
        Me.lblIntPosFuel1.TabIndex = 120
        Me.lblIntPosFuel1.Text = "0000"
        Me.lblIntPosFuel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtFuel4
        '
        Me.lblExtFuel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtFuel4.Location = New System.Drawing.Point(182, 304)
        Me.lblExtFuel4.Name = "lblExtFuel4"
        Me.lblExtFuel4.Size = New System.Drawing.Size(70, 16)
        Me.lblExtFuel4.TabIndex = 115
        Me.lblExtFuel4.Text = "0000"
        Me.lblExtFuel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtFuel3
        '
        Me.lblExtFuel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtFuel3.Location = New System.Drawing.Point(182, 218)
        Me.lblExtFuel3.Name = "lblExtFuel3"
        Me.lblExtFuel3.Size = New System.Drawing.Size(70, 16)
        Me.lblExtFuel3.TabIndex = 114
        Me.lblExtFuel3.Text = "0000"
        Me.lblExtFuel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtFuel2
        '
        Me.lblExtFuel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtFuel2.Location = New System.Drawing.Point(182, 137)
        Me.lblExtFuel2.Name = "lblExtFuel2"
        Me.lblExtFuel2.Size = New System.Drawing.Size(70, 16)
        Me.lblExtFuel2.TabIndex = 113
        Me.lblExtFuel2.Text = "0000"
        Me.lblExtFuel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExtFuel1
        '
        Me.lblExtFuel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtFuel1.Location = New System.Drawing.Point(182, 57)
        Me.lblExtFuel1.Name = "lblExtFuel1"
        Me.lblExtFuel1.Size = New System.Drawing.Size(70, 16)
        Me.lblExtFuel1.TabIndex = 112
        Me.lblExtFuel1.Text = "0000"
        Me.lblExtFuel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntFuel4
        '
        Me.lblIntFuel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntFuel4.Location = New System.Drawing.Point(106, 304)
        Me.lblIntFuel4.Name = "lblIntFuel4"
        Me.lblIntFuel4.Size = New System.Drawing.Size(70, 16)
        Me.lblIntFuel4.TabIndex = 111
        Me.lblIntFuel4.Text = "0000"
        Me.lblIntFuel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntFuel3
        '
        Me.lblIntFuel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntFuel3.Location = New System.Drawing.Point(106, 218)
        Me.lblIntFuel3.Name = "lblIntFuel3"
        Me.lblIntFuel3.Size = New System.Drawing.Size(70, 16)
        Me.lblIntFuel3.TabIndex = 110
        Me.lblIntFuel3.Text = "0000"
        Me.lblIntFuel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntFuel2
        '
        Me.lblIntFuel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntFuel2.Location = New System.Drawing.Point(106, 137)
        Me.lblIntFuel2.Name = "lblIntFuel2"
        Me.lblIntFuel2.Size = New System.Drawing.Size(70, 16)
        Me.lblIntFuel2.TabIndex = 109
        Me.lblIntFuel2.Text = "0000"
        Me.lblIntFuel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIntFuel1
        '
        Me.lblIntFuel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntFuel1.Location = New System.Drawing.Point(106, 57)
        Me.lblIntFuel1.Name = "lblIntFuel1"
        Me.lblIntFuel1.Size = New System.Drawing.Size(70, 16)
        Me.lblIntFuel1.TabIndex = 108
        Me.lblIntFuel1.Text = "0000"
        Me.lblIntFuel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbFuel3
        '
        Me.trbFuel3.Location = New System.Drawing.Point(135, 240)
        Me.trbFuel3.Name = "trbFuel3"
        Me.trbFuel3.Size = New System.Drawing.Size(198, 45)
        Me.trbFuel3.TabIndex = 69
        Me.trbFuel3.TickFrequency = 0
        Me.trbFuel3.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'trbFuel1
        '
        Me.trbFuel1.Location = New System.Drawing.Point(134, 77)
        Me.trbFuel1.Name = "trbFuel1"
        Me.trbFuel1.Size = New System.Drawing.Size(198, 45)
        Me.trbFuel1.TabIndex = 67
        Me.trbFuel1.TickFrequency = 0
        Me.trbFuel1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'trbFuel2
        '
        Me.trbFuel2.Location = New System.Drawing.Point(135, 158)
        Me.trbFuel2.Name = "trbFuel2"
        Me.trbFuel2.Size = New System.Drawing.Size(193, 45)
        Me.trbFuel2.TabIndex = 68
        Me.trbFuel2.TickFrequency = 0
        Me.trbFuel2.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(76, 223)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(76, 20)
        Me.lblCountry.TabIndex = 90
        Me.lblCountry.Text = "Country:"
        '
        'lblTypeName
        '
        Me.lblTypeName.AutoSize = True
        Me.lblTypeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeName.Location = New System.Drawing.Point(12, 41)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(52, 20)
        Me.lblTypeName.TabIndex = 91
        Me.lblTypeName.Text = "Type:"
        '
        'lblPilot1
        '
        Me.lblPilot1.AutoSize = True
        Me.lblPilot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilot1.Location = New System.Drawing.Point(8, 32)
        Me.lblPilot1.Name = "lblPilot1"
        Me.lblPilot1.Size = New System.Drawing.Size(20, 16)
        Me.lblPilot1.TabIndex = 92
        Me.lblPilot1.Text = "1:"
        '
        'lblPilot2
        '
        Me.lblPilot2.AutoSize = True
        Me.lblPilot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilot2.Location = New System.Drawing.Point(8, 58)
        Me.lblPilot2.Name = "lblPilot2"
        Me.lblPilot2.Size = New System.Drawing.Size(20, 16)
        Me.lblPilot2.TabIndex = 93
        Me.lblPilot2.Text = "2:"
        '
        'lblPilot3
        '
        Me.lblPilot3.AutoSize = True
        Me.lblPilot3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilot3.Location = New System.Drawing.Point(8, 84)
        Me.lblPilot3.Name = "lblPilot3"
        Me.lblPilot3.Size = New System.Drawing.Size(20, 16)
        Me.lblPilot3.TabIndex = 94
        Me.lblPilot3.Text = "3:"
        '
        'lblPilot4
        '
        Me.lblPilot4.AutoSize = True
        Me.lblPilot4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilot4.Location = New System.Drawing.Point(8, 110)
        Me.lblPilot4.Name = "lblPilot4"
        Me.lblPilot4.Size = New System.Drawing.Size(20, 16)
        Me.lblPilot4.TabIndex = 95
        Me.lblPilot4.Text = "4:"
        '
        'btnLockTimes
        '
        Me.btnLockTimes.BackgroundImage = CType(resources.GetObject("btnLockTimes.BackgroundImage"), System.Drawing.Image)
        Me.btnLockTimes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLockTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLockTimes.Location = New System.Drawing.Point(341, 32)
        Me.btnLockTimes.Name = "btnLockTimes"
        Me.btnLockTimes.Size = New System.Drawing.Size(30, 30)
        Me.btnLockTimes.TabIndex = 96
        Me.btnLockTimes.UseVisualStyleBackColor = True
        '
        'btnLockSpeeds
        '
        Me.btnLockSpeeds.BackgroundImage = CType(resources.GetObject("btnLockSpeeds.BackgroundImage"), System.Drawing.Image)
        Me.btnLockSpeeds.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLockSpeeds.Location = New System.Drawing.Point(746, 33)
        Me.btnLockSpeeds.Name = "btnLockSpeeds"
        Me.btnLockSpeeds.Size = New System.Drawing.Size(30, 30)
        Me.btnLockSpeeds.TabIndex = 97
        Me.btnLockSpeeds.UseVisualStyleBackColor = True
        '
        'btnUnlockTimes
        '
        Me.btnUnlockTimes.BackgroundImage = CType(resources.GetObject("btnUnlockTimes.BackgroundImage"), System.Drawing.Image)
        Me.btnUnlockTimes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUnlockTimes.Location = New System.Drawing.Point(371, 32)
        Me.btnUnlockTimes.Name = "btnUnlockTimes"
        Me.btnUnlockTimes.Size = New System.Drawing.Size(30, 30)
        Me.btnUnlockTimes.TabIndex = 98
        Me.btnUnlockTimes.UseVisualStyleBackColor = True
        '
        'btnUnlockSpeeds
        '
        Me.btnUnlockSpeeds.BackgroundImage = CType(resources.GetObject("btnUnlockSpeeds.BackgroundImage"), System.Drawing.Image)
        Me.btnUnlockSpeeds.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUnlockSpeeds.Location = New System.Drawing.Point(776, 33)
        Me.btnUnlockSpeeds.Name = "btnUnlockSpeeds"
        Me.btnUnlockSpeeds.Size = New System.Drawing.Size(30, 30)
        Me.btnUnlockSpeeds.TabIndex = 99
        Me.btnUnlockSpeeds.UseVisualStyleBackColor = True
        '
        'lblTimes
        '
        Me.lblTimes.AutoSize = True
        Me.lblTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimes.Location = New System.Drawing.Point(339, 14)
        Me.lblTimes.Name = "lblTimes"
        Me.lblTimes.Size = New System.Drawing.Size(73, 16)
        Me.lblTimes.TabIndex = 100
        Me.lblTimes.Text = "All Times"
        '
        'numTime
        '
        Me.numTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTime.Location = New System.Drawing.Point(135, 26)
        Me.numTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numTime.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.numTime.Name = "numTime"
        Me.numTime.Size = New System.Drawing.Size(18, 22)
        Me.numTime.TabIndex = 104
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShift.Location = New System.Drawing.Point(48, 28)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(68, 16)
        Me.lblShift.TabIndex = 106
        Me.lblShift.Text = ",      :      :"
        '
        'lblSec
        '
        Me.lblSec.BackColor = System.Drawing.Color.Transparent
        Me.lblSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec.Location = New System.Drawing.Point(112, 29)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(24, 16)
        Me.lblSec.TabIndex = 108
        Me.lblSec.Text = "00"
        '
        'lblMin
        '
        Me.lblMin.BackColor = System.Drawing.Color.Transparent
        Me.lblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.Location = New System.Drawing.Point(84, 29)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(24, 16)
        Me.lblMin.TabIndex = 109
        Me.lblMin.Text = "00"
        '
        'lblHour
        '
        Me.lblHour.BackColor = System.Drawing.Color.Transparent
        Me.lblHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHour.ForeColor = System.Drawing.Color.Black
        Me.lblHour.Location = New System.Drawing.Point(56, 29)
        Me.lblHour.Name = "lblHour"
        Me.lblHour.Size = New System.Drawing.Size(24, 16)
        Me.lblHour.TabIndex = 110
        Me.lblHour.Text = "00"
        '
        'lblDay
        '
        Me.lblDay.BackColor = System.Drawing.Color.Transparent
        Me.lblDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay.Location = New System.Drawing.Point(30, 29)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(22, 16)
        Me.lblDay.TabIndex = 111
        Me.lblDay.Text = "0"
        Me.lblDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnShiftGo
        '
        Me.btnShiftGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShiftGo.Location = New System.Drawing.Point(159, 25)
        Me.btnShiftGo.Name = "btnShiftGo"
        Me.btnShiftGo.Size = New System.Drawing.Size(46, 24)
        Me.btnShiftGo.TabIndex = 112
        Me.btnShiftGo.Text = "Go"
        Me.btnShiftGo.UseVisualStyleBackColor = True
        '
        'grpShiftTime
        '
        Me.grpShiftTime.Controls.Add(Me.btnShiftReset)
        Me.grpShiftTime.Controls.Add(Me.lblShiftExplanation)
        Me.grpShiftTime.Controls.Add(Me.lblAddDeduct)
        Me.grpShiftTime.Controls.Add(Me.btnShiftGo)
        Me.grpShiftTime.Controls.Add(Me.lblDay)
        Me.grpShiftTime.Controls.Add(Me.lblHour)
        Me.grpShiftTime.Controls.Add(Me.numTime)
        Me.grpShiftTime.Controls.Add(Me.lblMin)
        Me.grpShiftTime.Controls.Add(Me.lblSec)
        Me.grpShiftTime.Controls.Add(Me.lblShift)
        Me.grpShiftTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShiftTime.ForeColor = System.Drawing.Color.Black
        Me.grpShiftTime.Location = New System.Drawing.Point(401, 7)
        Me.grpShiftTime.Name = "grpShiftTime"
        Me.grpShiftTime.Size = New System.Drawing.Size(269, 77)
        Me.grpShiftTime.TabIndex = 113
        Me.grpShiftTime.TabStop = False
        Me.grpShiftTime.Text = "Shift Times"
        '
        'btnShiftReset
        '
        Me.btnShiftReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShiftReset.Location = New System.Drawing.Point(211, 25)
        Me.btnShiftReset.Name = "btnShiftReset"
        Me.btnShiftReset.Size = New System.Drawing.Size(46, 24)
        Me.btnShiftReset.TabIndex = 117
        Me.btnShiftReset.Text = "Reset"
        Me.btnShiftReset.UseVisualStyleBackColor = True
        '
        'lblShiftExplanation
        '
        Me.lblShiftExplanation.AutoSize = True
        Me.lblShiftExplanation.Location = New System.Drawing.Point(10, 53)
        Me.lblShiftExplanation.Name = "lblShiftExplanation"
        Me.lblShiftExplanation.Size = New System.Drawing.Size(206, 13)
        Me.lblShiftExplanation.TabIndex = 116
        Me.lblShiftExplanation.Text = "This will shift the flight by the time selected"
        '
        'lblAddDeduct
        '
        Me.lblAddDeduct.BackColor = System.Drawing.Color.Transparent
        Me.lblAddDeduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddDeduct.Location = New System.Drawing.Point(13, 24)
        Me.lblAddDeduct.Name = "lblAddDeduct"
        Me.lblAddDeduct.Size = New System.Drawing.Size(22, 22)
        Me.lblAddDeduct.TabIndex = 115
        Me.lblAddDeduct.Text = "+"
        Me.lblAddDeduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1372, 50)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 23)
        Me.btnCancel.TabIndex = 114
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpFlightLocation
        '
        Me.grpFlightLocation.Controls.Add(Me.dgvSpotted)
        Me.grpFlightLocation.Controls.Add(Me.lblTotVal)
        Me.grpFlightLocation.Controls.Add(Me.lblTot)
        Me.grpFlightLocation.Controls.Add(Me.txtSpotTime)
        Me.grpFlightLocation.Controls.Add(Me.lblX)
        Me.grpFlightLocation.Controls.Add(Me.txtSpotted)
        Me.grpFlightLocation.Controls.Add(Me.lblY)
        Me.grpFlightLocation.Controls.Add(Me.txtX)
        Me.grpFlightLocation.Controls.Add(Me.lblSpotted)
        Me.grpFlightLocation.Controls.Add(Me.lblZ)
        Me.grpFlightLocation.Controls.Add(Me.txtZ)
        Me.grpFlightLocation.Controls.Add(Me.txtY)
        Me.grpFlightLocation.Controls.Add(Me.txtLastDir)
        Me.grpFlightLocation.Controls.Add(Me.lblLastDir)
        Me.grpFlightLocation.Controls.Add(Me.lblCoordinates)
        Me.grpFlightLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFlightLocation.ForeColor = System.Drawing.Color.Black
        Me.grpFlightLocation.Location = New System.Drawing.Point(12, 432)
        Me.grpFlightLocation.Name = "grpFlightLocation"
        Me.grpFlightLocation.Size = New System.Drawing.Size(377, 137)
        Me.grpFlightLocation.TabIndex = 115
        Me.grpFlightLocation.TabStop = False
        Me.grpFlightLocation.Text = "Information"
        '
        'dgvSpotted
        '
        Me.dgvSpotted.AllowUserToAddRows = False
        Me.dgvSpotted.AllowUserToDeleteRows = False
        Me.dgvSpotted.AllowUserToResizeColumns = False
        Me.dgvSpotted.AllowUserToResizeRows = False
        Me.dgvSpotted.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpotted.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmTeam, Me.clm0, Me.clm1, Me.clm2, Me.clm3, Me.clm4, Me.clm5, Me.clm6, Me.clm7})
        Me.dgvSpotted.Location = New System.Drawing.Point(200, 39)
        Me.dgvSpotted.Name = "dgvSpotted"
        Me.dgvSpotted.RowHeadersVisible = False
        Me.dgvSpotted.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSpotted.Size = New System.Drawing.Size(165, 68)
        Me.dgvSpotted.TabIndex = 132
        '
        'clmTeam
        '
        Me.clmTeam.HeaderText = "Team"
        Me.clmTeam.Name = "clmTeam"
        Me.clmTeam.Width = 40
        '
        'clm0
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm0.DefaultCellStyle = DataGridViewCellStyle3
        Me.clm0.HeaderText = "0"
        Me.clm0.Name = "clm0"
        Me.clm0.Width = 15
        '
        'clm1
        '
        Me.clm1.HeaderText = "1"
        Me.clm1.Name = "clm1"
        Me.clm1.Width = 15
        '
        'clm2
        '
        Me.clm2.HeaderText = "2"
        Me.clm2.Name = "clm2"
        Me.clm2.Width = 15
        '
        'clm3
        '
        Me.clm3.HeaderText = "3"
        Me.clm3.Name = "clm3"
        Me.clm3.Width = 15
        '
        'clm4
        '
        Me.clm4.HeaderText = "4"
        Me.clm4.Name = "clm4"
        Me.clm4.Width = 15
        '
        'clm5
        '
        Me.clm5.HeaderText = "5"
        Me.clm5.Name = "clm5"
        Me.clm5.Width = 15
        '
        'clm6
        '
        Me.clm6.HeaderText = "6"
        Me.clm6.Name = "clm6"
        Me.clm6.Width = 15
        '
        'clm7
        '
        Me.clm7.HeaderText = "7"
        Me.clm7.Name = "clm7"
        Me.clm7.Width = 15
        '
        'lblTotVal
        '
        Me.lblTotVal.Location = New System.Drawing.Point(61, 109)
        Me.lblTotVal.Name = "lblTotVal"
        Me.lblTotVal.Size = New System.Drawing.Size(128, 14)
        Me.lblTotVal.TabIndex = 59
        Me.lblTotVal.Text = "lblTotVal"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.Location = New System.Drawing.Point(25, 109)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(32, 13)
        Me.lblTot.TabIndex = 58
        Me.lblTot.Text = "TOT:"
        '
        'lblCoordinates
        '
        Me.lblCoordinates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoordinates.Location = New System.Drawing.Point(6, 20)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(197, 16)
        Me.lblCoordinates.TabIndex = 57
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'cboFormations
        '
        Me.cboFormations.FormattingEnabled = True
        Me.cboFormations.Location = New System.Drawing.Point(564, 38)
        Me.cboFormations.Name = "cboFormations"
        Me.cboFormations.Size = New System.Drawing.Size(83, 21)
        Me.cboFormations.TabIndex = 116
        '
        'lblSpeeds
        '
        Me.lblSpeeds.AutoSize = True
        Me.lblSpeeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeeds.Location = New System.Drawing.Point(738, 14)
        Me.lblSpeeds.Name = "lblSpeeds"
        Me.lblSpeeds.Size = New System.Drawing.Size(84, 16)
        Me.lblSpeeds.TabIndex = 101
        Me.lblSpeeds.Text = "All Speeds"
        '
        'lblAllFormations
        '
        Me.lblAllFormations.AutoSize = True
        Me.lblAllFormations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllFormations.Location = New System.Drawing.Point(548, 16)
        Me.lblAllFormations.Name = "lblAllFormations"
        Me.lblAllFormations.Size = New System.Drawing.Size(107, 16)
        Me.lblAllFormations.TabIndex = 117
        Me.lblAllFormations.Text = "All Formations"
        '
        'picFlag
        '
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(16, 214)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(57, 35)
        Me.picFlag.TabIndex = 118
        Me.picFlag.TabStop = False
        '
        'grpPilots
        '
        Me.grpPilots.Controls.Add(Me.btnViewSkin4)
        Me.grpPilots.Controls.Add(Me.btnViewSkin3)
        Me.grpPilots.Controls.Add(Me.btnViewSkin2)
        Me.grpPilots.Controls.Add(Me.lblSkin)
        Me.grpPilots.Controls.Add(Me.lblStatus)
        Me.grpPilots.Controls.Add(Me.numTexture4)
        Me.grpPilots.Controls.Add(Me.numTexture3)
        Me.grpPilots.Controls.Add(Me.btnViewSkin1)
        Me.grpPilots.Controls.Add(Me.numTexture2)
        Me.grpPilots.Controls.Add(Me.numTexture1)
        Me.grpPilots.Controls.Add(Me.lblPilotNr4)
        Me.grpPilots.Controls.Add(Me.lblPilotNr3)
        Me.grpPilots.Controls.Add(Me.lblPilotNr2)
        Me.grpPilots.Controls.Add(Me.lblPilotNr1)
        Me.grpPilots.Controls.Add(Me.btnPlaneStatus4)
        Me.grpPilots.Controls.Add(Me.btnPlaneStatus3)
        Me.grpPilots.Controls.Add(Me.btnPlaneStatus2)
        Me.grpPilots.Controls.Add(Me.btnPlaneStatus1)
        Me.grpPilots.Controls.Add(Me.lblPlaneStatus4)
        Me.grpPilots.Controls.Add(Me.lblPlaneStatus3)
        Me.grpPilots.Controls.Add(Me.lblPlaneStatus2)
        Me.grpPilots.Controls.Add(Me.lblPlaneStatus1)
        Me.grpPilots.Controls.Add(Me.cboPilot4)
        Me.grpPilots.Controls.Add(Me.cboPilot3)
        Me.grpPilots.Controls.Add(Me.cboPilot2)
        Me.grpPilots.Controls.Add(Me.cboPilot1)
        Me.grpPilots.Controls.Add(Me.lblPilot1)
        Me.grpPilots.Controls.Add(Me.lblPilot2)
        Me.grpPilots.Controls.Add(Me.lblPilot3)
        Me.grpPilots.Controls.Add(Me.lblPilot4)
        Me.grpPilots.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPilots.ForeColor = System.Drawing.Color.Black
        Me.grpPilots.Location = New System.Drawing.Point(12, 289)
        Me.grpPilots.Name = "grpPilots"
        Me.grpPilots.Size = New System.Drawing.Size(448, 137)
        Me.grpPilots.TabIndex = 119
        Me.grpPilots.TabStop = False
        Me.grpPilots.Text = "Pilots"
        '
        'btnViewSkin4
        '
        Me.btnViewSkin4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSkin4.Location = New System.Drawing.Point(218, 108)
        Me.btnViewSkin4.Name = "btnViewSkin4"
        Me.btnViewSkin4.Size = New System.Drawing.Size(45, 20)
        Me.btnViewSkin4.TabIndex = 148
        Me.btnViewSkin4.Text = "View"
        Me.btnViewSkin4.UseVisualStyleBackColor = True
        '
        'btnViewSkin3
        '
        Me.btnViewSkin3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSkin3.Location = New System.Drawing.Point(218, 82)
        Me.btnViewSkin3.Name = "btnViewSkin3"
        Me.btnViewSkin3.Size = New System.Drawing.Size(45, 20)
        Me.btnViewSkin3.TabIndex = 147
        Me.btnViewSkin3.Text = "View"
        Me.btnViewSkin3.UseVisualStyleBackColor = True
        '
        'btnViewSkin2
        '
        Me.btnViewSkin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSkin2.Location = New System.Drawing.Point(218, 56)
        Me.btnViewSkin2.Name = "btnViewSkin2"
        Me.btnViewSkin2.Size = New System.Drawing.Size(45, 20)
        Me.btnViewSkin2.TabIndex = 146
        Me.btnViewSkin2.Text = "View"
        Me.btnViewSkin2.UseVisualStyleBackColor = True
        '
        'lblSkin
        '
        Me.lblSkin.AutoSize = True
        Me.lblSkin.Location = New System.Drawing.Point(182, 13)
        Me.lblSkin.Name = "lblSkin"
        Me.lblSkin.Size = New System.Drawing.Size(28, 13)
        Me.lblSkin.TabIndex = 144
        Me.lblSkin.Text = "Skin"
        Me.lblSkin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(286, 13)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(100, 16)
        Me.lblStatus.TabIndex = 143
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'numTexture4
        '
        Me.numTexture4.Location = New System.Drawing.Point(180, 108)
        Me.numTexture4.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numTexture4.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numTexture4.Name = "numTexture4"
        Me.numTexture4.Size = New System.Drawing.Size(32, 20)
        Me.numTexture4.TabIndex = 25
        '
        'numTexture3
        '
        Me.numTexture3.Location = New System.Drawing.Point(180, 82)
        Me.numTexture3.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numTexture3.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numTexture3.Name = "numTexture3"
        Me.numTexture3.Size = New System.Drawing.Size(32, 20)
        Me.numTexture3.TabIndex = 21
        '
        'btnViewSkin1
        '
        Me.btnViewSkin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSkin1.Location = New System.Drawing.Point(218, 30)
        Me.btnViewSkin1.Name = "btnViewSkin1"
        Me.btnViewSkin1.Size = New System.Drawing.Size(45, 20)
        Me.btnViewSkin1.TabIndex = 145
        Me.btnViewSkin1.Text = "View"
        Me.btnViewSkin1.UseVisualStyleBackColor = True
        '
        'numTexture2
        '
        Me.numTexture2.Location = New System.Drawing.Point(180, 56)
        Me.numTexture2.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numTexture2.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numTexture2.Name = "numTexture2"
        Me.numTexture2.Size = New System.Drawing.Size(32, 20)
        Me.numTexture2.TabIndex = 16
        '
        'numTexture1
        '
        Me.numTexture1.Location = New System.Drawing.Point(180, 30)
        Me.numTexture1.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numTexture1.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numTexture1.Name = "numTexture1"
        Me.numTexture1.Size = New System.Drawing.Size(32, 20)
        Me.numTexture1.TabIndex = 11
        '
        'lblPilotNr4
        '
        Me.lblPilotNr4.Enabled = False
        Me.lblPilotNr4.Location = New System.Drawing.Point(150, 110)
        Me.lblPilotNr4.Name = "lblPilotNr4"
        Me.lblPilotNr4.Size = New System.Drawing.Size(32, 16)
        Me.lblPilotNr4.TabIndex = 138
        Me.lblPilotNr4.Text = "0"
        '
        'lblPilotNr3
        '
        Me.lblPilotNr3.Enabled = False
        Me.lblPilotNr3.Location = New System.Drawing.Point(150, 84)
        Me.lblPilotNr3.Name = "lblPilotNr3"
        Me.lblPilotNr3.Size = New System.Drawing.Size(32, 16)
        Me.lblPilotNr3.TabIndex = 137
        Me.lblPilotNr3.Text = "0"
        '
        'lblPilotNr2
        '
        Me.lblPilotNr2.Enabled = False
        Me.lblPilotNr2.Location = New System.Drawing.Point(150, 59)
        Me.lblPilotNr2.Name = "lblPilotNr2"
        Me.lblPilotNr2.Size = New System.Drawing.Size(32, 16)
        Me.lblPilotNr2.TabIndex = 136
        Me.lblPilotNr2.Text = "0"
        '
        'lblPilotNr1
        '
        Me.lblPilotNr1.Enabled = False
        Me.lblPilotNr1.Location = New System.Drawing.Point(150, 33)
        Me.lblPilotNr1.Name = "lblPilotNr1"
        Me.lblPilotNr1.Size = New System.Drawing.Size(32, 16)
        Me.lblPilotNr1.TabIndex = 135
        Me.lblPilotNr1.Text = "0"
        '
        'btnPlaneStatus4
        '
        Me.btnPlaneStatus4.Location = New System.Drawing.Point(392, 106)
        Me.btnPlaneStatus4.Name = "btnPlaneStatus4"
        Me.btnPlaneStatus4.Size = New System.Drawing.Size(45, 20)
        Me.btnPlaneStatus4.TabIndex = 134
        Me.btnPlaneStatus4.Text = "Reset"
        Me.btnPlaneStatus4.UseVisualStyleBackColor = True
        '
        'btnPlaneStatus3
        '
        Me.btnPlaneStatus3.Location = New System.Drawing.Point(392, 80)
        Me.btnPlaneStatus3.Name = "btnPlaneStatus3"
        Me.btnPlaneStatus3.Size = New System.Drawing.Size(45, 20)
        Me.btnPlaneStatus3.TabIndex = 133
        Me.btnPlaneStatus3.Text = "Reset"
        Me.btnPlaneStatus3.UseVisualStyleBackColor = True
        '
        'btnPlaneStatus2
        '
        Me.btnPlaneStatus2.Location = New System.Drawing.Point(392, 54)
        Me.btnPlaneStatus2.Name = "btnPlaneStatus2"
        Me.btnPlaneStatus2.Size = New System.Drawing.Size(45, 20)
        Me.btnPlaneStatus2.TabIndex = 132
        Me.btnPlaneStatus2.Text = "Reset"
        Me.btnPlaneStatus2.UseVisualStyleBackColor = True
        '
        'btnPlaneStatus1
        '
        Me.btnPlaneStatus1.Location = New System.Drawing.Point(392, 28)
        Me.btnPlaneStatus1.Name = "btnPlaneStatus1"
        Me.btnPlaneStatus1.Size = New System.Drawing.Size(45, 20)
        Me.btnPlaneStatus1.TabIndex = 131
        Me.btnPlaneStatus1.Text = "Reset"
        Me.btnPlaneStatus1.UseVisualStyleBackColor = True
        '
        'lblPlaneStatus4
        '
        Me.lblPlaneStatus4.Location = New System.Drawing.Point(286, 110)
        Me.lblPlaneStatus4.Name = "lblPlaneStatus4"
        Me.lblPlaneStatus4.Size = New System.Drawing.Size(100, 16)
        Me.lblPlaneStatus4.TabIndex = 103
        Me.lblPlaneStatus4.Text = "Status:"
        '
        'lblPlaneStatus3
        '
        Me.lblPlaneStatus3.Location = New System.Drawing.Point(286, 84)
        Me.lblPlaneStatus3.Name = "lblPlaneStatus3"
        Me.lblPlaneStatus3.Size = New System.Drawing.Size(100, 16)
        Me.lblPlaneStatus3.TabIndex = 102
        Me.lblPlaneStatus3.Text = "Status:"
        '
        'lblPlaneStatus2
        '
        Me.lblPlaneStatus2.Location = New System.Drawing.Point(286, 58)
        Me.lblPlaneStatus2.Name = "lblPlaneStatus2"
        Me.lblPlaneStatus2.Size = New System.Drawing.Size(100, 16)
        Me.lblPlaneStatus2.TabIndex = 101
        Me.lblPlaneStatus2.Text = "Status:"
        '
        'lblPlaneStatus1
        '
        Me.lblPlaneStatus1.Location = New System.Drawing.Point(286, 32)
        Me.lblPlaneStatus1.Name = "lblPlaneStatus1"
        Me.lblPlaneStatus1.Size = New System.Drawing.Size(100, 16)
        Me.lblPlaneStatus1.TabIndex = 100
        Me.lblPlaneStatus1.Text = "Status:"
        '
        'cboPilot4
        '
        Me.cboPilot4.FormattingEnabled = True
        Me.cboPilot4.Location = New System.Drawing.Point(27, 107)
        Me.cboPilot4.Name = "cboPilot4"
        Me.cboPilot4.Size = New System.Drawing.Size(121, 21)
        Me.cboPilot4.TabIndex = 24
        '
        'cboPilot3
        '
        Me.cboPilot3.FormattingEnabled = True
        Me.cboPilot3.ItemHeight = 13
        Me.cboPilot3.Location = New System.Drawing.Point(27, 81)
        Me.cboPilot3.Name = "cboPilot3"
        Me.cboPilot3.Size = New System.Drawing.Size(121, 21)
        Me.cboPilot3.TabIndex = 20
        '
        'cboPilot2
        '
        Me.cboPilot2.FormattingEnabled = True
        Me.cboPilot2.ItemHeight = 13
        Me.cboPilot2.Location = New System.Drawing.Point(27, 55)
        Me.cboPilot2.Name = "cboPilot2"
        Me.cboPilot2.Size = New System.Drawing.Size(121, 21)
        Me.cboPilot2.TabIndex = 15
        '
        'cboPilot1
        '
        Me.cboPilot1.FormattingEnabled = True
        Me.cboPilot1.Location = New System.Drawing.Point(27, 29)
        Me.cboPilot1.Name = "cboPilot1"
        Me.cboPilot1.Size = New System.Drawing.Size(121, 21)
        Me.cboPilot1.TabIndex = 10
        '
        'btnAdvOptions
        '
        Me.btnAdvOptions.Location = New System.Drawing.Point(12, 257)
        Me.btnAdvOptions.Name = "btnAdvOptions"
        Me.btnAdvOptions.Size = New System.Drawing.Size(115, 26)
        Me.btnAdvOptions.TabIndex = 121
        Me.btnAdvOptions.Text = "Advanced Options"
        Me.btnAdvOptions.UseVisualStyleBackColor = True
        '
        'btnViewModel
        '
        Me.btnViewModel.Location = New System.Drawing.Point(274, 8)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(115, 26)
        Me.btnViewModel.TabIndex = 122
        Me.btnViewModel.Text = "View 3D Model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'lblPackageNr
        '
        Me.lblPackageNr.AutoSize = True
        Me.lblPackageNr.Location = New System.Drawing.Point(318, 91)
        Me.lblPackageNr.Name = "lblPackageNr"
        Me.lblPackageNr.Size = New System.Drawing.Size(71, 13)
        Me.lblPackageNr.TabIndex = 123
        Me.lblPackageNr.Text = "lblPackageNr"
        Me.lblPackageNr.Visible = False
        '
        'lblSquadNr
        '
        Me.lblSquadNr.AutoSize = True
        Me.lblSquadNr.Location = New System.Drawing.Point(324, 68)
        Me.lblSquadNr.Name = "lblSquadNr"
        Me.lblSquadNr.Size = New System.Drawing.Size(59, 13)
        Me.lblSquadNr.TabIndex = 124
        Me.lblSquadNr.Text = "lblSquadNr"
        Me.lblSquadNr.Visible = False
        '
        'lblFormationInfo
        '
        Me.lblFormationInfo.AutoSize = True
        Me.lblFormationInfo.Location = New System.Drawing.Point(940, 9)
        Me.lblFormationInfo.Name = "lblFormationInfo"
        Me.lblFormationInfo.Size = New System.Drawing.Size(192, 13)
        Me.lblFormationInfo.TabIndex = 125
        Me.lblFormationInfo.Text = "* Check version in lower part of the tool"
        '
        'lblAllSpaces
        '
        Me.lblAllSpaces.AutoSize = True
        Me.lblAllSpaces.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllSpaces.Location = New System.Drawing.Point(654, 16)
        Me.lblAllSpaces.Name = "lblAllSpaces"
        Me.lblAllSpaces.Size = New System.Drawing.Size(83, 16)
        Me.lblAllSpaces.TabIndex = 127
        Me.lblAllSpaces.Text = "All Spaces"
        '
        'cboSpaces
        '
        Me.cboSpaces.FormattingEnabled = True
        Me.cboSpaces.Items.AddRange(New Object() {"", "+4", "+3", "+2", "+1", "0", "-1", "-2", "-3", "-4"})
        Me.cboSpaces.Location = New System.Drawing.Point(653, 38)
        Me.cboSpaces.Name = "cboSpaces"
        Me.cboSpaces.Size = New System.Drawing.Size(76, 21)
        Me.cboSpaces.TabIndex = 126
        '
        'lblInfoVersion
        '
        Me.lblInfoVersion.AutoSize = True
        Me.lblInfoVersion.Location = New System.Drawing.Point(940, 31)
        Me.lblInfoVersion.Name = "lblInfoVersion"
        Me.lblInfoVersion.Size = New System.Drawing.Size(192, 13)
        Me.lblInfoVersion.TabIndex = 128
        Me.lblInfoVersion.Text = "* Check version in lower part of the tool"
        '
        'btnAssignToOtherSq
        '
        Me.btnAssignToOtherSq.Location = New System.Drawing.Point(132, 109)
        Me.btnAssignToOtherSq.Name = "btnAssignToOtherSq"
        Me.btnAssignToOtherSq.Size = New System.Drawing.Size(167, 26)
        Me.btnAssignToOtherSq.TabIndex = 129
        Me.btnAssignToOtherSq.Text = "Assign to other Squadron"
        Me.btnAssignToOtherSq.UseVisualStyleBackColor = True
        '
        'btnChangeLoadout
        '
        Me.btnChangeLoadout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLoadout.Location = New System.Drawing.Point(16, 19)
        Me.btnChangeLoadout.Name = "btnChangeLoadout"
        Me.btnChangeLoadout.Size = New System.Drawing.Size(70, 28)
        Me.btnChangeLoadout.TabIndex = 130
        Me.btnChangeLoadout.Text = "Change"
        Me.btnChangeLoadout.UseVisualStyleBackColor = True
        '
        'grpLoadout
        '
        Me.grpLoadout.Controls.Add(Me.btnFixGun)
        Me.grpLoadout.Controls.Add(Me.btnChangeLoadout)
        Me.grpLoadout.Controls.Add(Me.btnLoadout)
        Me.grpLoadout.Location = New System.Drawing.Point(12, 817)
        Me.grpLoadout.Name = "grpLoadout"
        Me.grpLoadout.Size = New System.Drawing.Size(105, 130)
        Me.grpLoadout.TabIndex = 133
        Me.grpLoadout.TabStop = False
        Me.grpLoadout.Text = "Loadout"
        '
        'btnFixGun
        '
        Me.btnFixGun.Location = New System.Drawing.Point(16, 93)
        Me.btnFixGun.Name = "btnFixGun"
        Me.btnFixGun.Size = New System.Drawing.Size(70, 28)
        Me.btnFixGun.TabIndex = 131
        Me.btnFixGun.Text = "Fix Gun"
        Me.btnFixGun.UseVisualStyleBackColor = True
        '
        'grpLaserCodes
        '
        Me.grpLaserCodes.Controls.Add(Me.lblLaserCodeInfo)
        Me.grpLaserCodes.Controls.Add(Me.txtLaserCode_4)
        Me.grpLaserCodes.Controls.Add(Me.txtLaserCode_3)
        Me.grpLaserCodes.Controls.Add(Me.txtLaserCode_2)
        Me.grpLaserCodes.Controls.Add(Me.txtLaserCode_1)
        Me.grpLaserCodes.Controls.Add(Me.lblLaserCode_4)
        Me.grpLaserCodes.Controls.Add(Me.lblLaserCode_3)
        Me.grpLaserCodes.Controls.Add(Me.lblLaserCode_2)
        Me.grpLaserCodes.Controls.Add(Me.lblLaserCode_1)
        Me.grpLaserCodes.Location = New System.Drawing.Point(470, 289)
        Me.grpLaserCodes.Name = "grpLaserCodes"
        Me.grpLaserCodes.Size = New System.Drawing.Size(139, 137)
        Me.grpLaserCodes.TabIndex = 134
        Me.grpLaserCodes.TabStop = False
        Me.grpLaserCodes.Text = "Laser Codes"
        '
        'lblLaserCodeInfo
        '
        Me.lblLaserCodeInfo.Location = New System.Drawing.Point(34, 12)
        Me.lblLaserCodeInfo.Name = "lblLaserCodeInfo"
        Me.lblLaserCodeInfo.Size = New System.Drawing.Size(70, 16)
        Me.lblLaserCodeInfo.TabIndex = 61
        Me.lblLaserCodeInfo.Text = "1511 to 1788"
        Me.lblLaserCodeInfo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLaserCode_4
        '
        Me.txtLaserCode_4.Location = New System.Drawing.Point(88, 108)
        Me.txtLaserCode_4.Name = "txtLaserCode_4"
        Me.txtLaserCode_4.Size = New System.Drawing.Size(37, 20)
        Me.txtLaserCode_4.TabIndex = 26
        Me.txtLaserCode_4.Text = "0000"
        '
        'txtLaserCode_3
        '
        Me.txtLaserCode_3.Location = New System.Drawing.Point(88, 82)
        Me.txtLaserCode_3.Name = "txtLaserCode_3"
        Me.txtLaserCode_3.Size = New System.Drawing.Size(37, 20)
        Me.txtLaserCode_3.TabIndex = 22
        Me.txtLaserCode_3.Text = "0000"
        '
        'txtLaserCode_2
        '
        Me.txtLaserCode_2.Location = New System.Drawing.Point(88, 56)
        Me.txtLaserCode_2.Name = "txtLaserCode_2"
        Me.txtLaserCode_2.Size = New System.Drawing.Size(37, 20)
        Me.txtLaserCode_2.TabIndex = 17
        Me.txtLaserCode_2.Text = "0000"
        '
        'txtLaserCode_1
        '
        Me.txtLaserCode_1.Location = New System.Drawing.Point(88, 31)
        Me.txtLaserCode_1.Name = "txtLaserCode_1"
        Me.txtLaserCode_1.Size = New System.Drawing.Size(37, 20)
        Me.txtLaserCode_1.TabIndex = 12
        Me.txtLaserCode_1.Text = "0000"
        '
        'lblLaserCode_4
        '
        Me.lblLaserCode_4.Location = New System.Drawing.Point(12, 110)
        Me.lblLaserCode_4.Name = "lblLaserCode_4"
        Me.lblLaserCode_4.Size = New System.Drawing.Size(70, 16)
        Me.lblLaserCode_4.TabIndex = 3
        Me.lblLaserCode_4.Text = "Seat 4 code"
        Me.lblLaserCode_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLaserCode_3
        '
        Me.lblLaserCode_3.Location = New System.Drawing.Point(13, 85)
        Me.lblLaserCode_3.Name = "lblLaserCode_3"
        Me.lblLaserCode_3.Size = New System.Drawing.Size(70, 16)
        Me.lblLaserCode_3.TabIndex = 2
        Me.lblLaserCode_3.Text = "Seat 3 code"
        Me.lblLaserCode_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLaserCode_2
        '
        Me.lblLaserCode_2.Location = New System.Drawing.Point(13, 59)
        Me.lblLaserCode_2.Name = "lblLaserCode_2"
        Me.lblLaserCode_2.Size = New System.Drawing.Size(70, 16)
        Me.lblLaserCode_2.TabIndex = 1
        Me.lblLaserCode_2.Text = "Seat 2 code"
        Me.lblLaserCode_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLaserCode_1
        '
        Me.lblLaserCode_1.Location = New System.Drawing.Point(13, 34)
        Me.lblLaserCode_1.Name = "lblLaserCode_1"
        Me.lblLaserCode_1.Size = New System.Drawing.Size(70, 16)
        Me.lblLaserCode_1.TabIndex = 0
        Me.lblLaserCode_1.Text = "Seat 1 code"
        Me.lblLaserCode_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpFlightplan
        '
        Me.grpFlightplan.Controls.Add(Me.txtCurrWpt)
        Me.grpFlightplan.Controls.Add(Me.lblCurrWpt)
        Me.grpFlightplan.Controls.Add(Me.dgvSTPTs)
        Me.grpFlightplan.Controls.Add(Me.btnUnlockTimes)
        Me.grpFlightplan.Controls.Add(Me.btnLockTimes)
        Me.grpFlightplan.Controls.Add(Me.lblTimes)
        Me.grpFlightplan.Controls.Add(Me.lblAllSpaces)
        Me.grpFlightplan.Controls.Add(Me.cboFormations)
        Me.grpFlightplan.Controls.Add(Me.cboSpaces)
        Me.grpFlightplan.Controls.Add(Me.btnLockSpeeds)
        Me.grpFlightplan.Controls.Add(Me.btnUnlockSpeeds)
        Me.grpFlightplan.Controls.Add(Me.lblSpeeds)
        Me.grpFlightplan.Controls.Add(Me.lblAllFormations)
        Me.grpFlightplan.Location = New System.Drawing.Point(800, 91)
        Me.grpFlightplan.Name = "grpFlightplan"
        Me.grpFlightplan.Size = New System.Drawing.Size(1077, 720)
        Me.grpFlightplan.TabIndex = 146
        Me.grpFlightplan.TabStop = False
        Me.grpFlightplan.Text = "Flightplan"
        '
        'btnShowFlightplan
        '
        Me.btnShowFlightplan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowFlightplan.Location = New System.Drawing.Point(1200, 59)
        Me.btnShowFlightplan.Name = "btnShowFlightplan"
        Me.btnShowFlightplan.Size = New System.Drawing.Size(121, 26)
        Me.btnShowFlightplan.TabIndex = 147
        Me.btnShowFlightplan.Text = "<= Flight Plan "
        Me.btnShowFlightplan.UseVisualStyleBackColor = True
        '
        'grpTacan
        '
        Me.grpTacan.Controls.Add(Me.txtTcnBand_4)
        Me.grpTacan.Controls.Add(Me.txtTcnBand_3)
        Me.grpTacan.Controls.Add(Me.txtTcnBand_2)
        Me.grpTacan.Controls.Add(Me.txtTcnBand_1)
        Me.grpTacan.Controls.Add(Me.txtTcnChl_4)
        Me.grpTacan.Controls.Add(Me.txtTcnChl_3)
        Me.grpTacan.Controls.Add(Me.txtTcnChl_2)
        Me.grpTacan.Controls.Add(Me.txtTcnChl_1)
        Me.grpTacan.Controls.Add(Me.lblTcn_4)
        Me.grpTacan.Controls.Add(Me.lblTcn_3)
        Me.grpTacan.Controls.Add(Me.lblTcn_2)
        Me.grpTacan.Controls.Add(Me.lblTcn_1)
        Me.grpTacan.Location = New System.Drawing.Point(615, 289)
        Me.grpTacan.Name = "grpTacan"
        Me.grpTacan.Size = New System.Drawing.Size(143, 137)
        Me.grpTacan.TabIndex = 135
        Me.grpTacan.TabStop = False
        Me.grpTacan.Text = "A-A Tacan"
        '
        'txtTcnBand_4
        '
        Me.txtTcnBand_4.Enabled = False
        Me.txtTcnBand_4.Location = New System.Drawing.Point(115, 108)
        Me.txtTcnBand_4.Name = "txtTcnBand_4"
        Me.txtTcnBand_4.Size = New System.Drawing.Size(18, 20)
        Me.txtTcnBand_4.TabIndex = 28
        Me.txtTcnBand_4.Text = "Y"
        '
        'txtTcnBand_3
        '
        Me.txtTcnBand_3.Enabled = False
        Me.txtTcnBand_3.Location = New System.Drawing.Point(115, 83)
        Me.txtTcnBand_3.Name = "txtTcnBand_3"
        Me.txtTcnBand_3.Size = New System.Drawing.Size(18, 20)
        Me.txtTcnBand_3.TabIndex = 23
        Me.txtTcnBand_3.Text = "Y"
        '
        'txtTcnBand_2
        '
        Me.txtTcnBand_2.Enabled = False
        Me.txtTcnBand_2.Location = New System.Drawing.Point(115, 56)
        Me.txtTcnBand_2.Name = "txtTcnBand_2"
        Me.txtTcnBand_2.Size = New System.Drawing.Size(18, 20)
        Me.txtTcnBand_2.TabIndex = 19
        Me.txtTcnBand_2.Text = "Y"
        '
        'txtTcnBand_1
        '
        Me.txtTcnBand_1.Enabled = False
        Me.txtTcnBand_1.Location = New System.Drawing.Point(115, 30)
        Me.txtTcnBand_1.Name = "txtTcnBand_1"
        Me.txtTcnBand_1.Size = New System.Drawing.Size(18, 20)
        Me.txtTcnBand_1.TabIndex = 14
        Me.txtTcnBand_1.Text = "Y"
        '
        'txtTcnChl_4
        '
        Me.txtTcnChl_4.Enabled = False
        Me.txtTcnChl_4.Location = New System.Drawing.Point(81, 108)
        Me.txtTcnChl_4.Name = "txtTcnChl_4"
        Me.txtTcnChl_4.Size = New System.Drawing.Size(28, 20)
        Me.txtTcnChl_4.TabIndex = 27
        Me.txtTcnChl_4.Text = "000"
        '
        'txtTcnChl_3
        '
        Me.txtTcnChl_3.Enabled = False
        Me.txtTcnChl_3.Location = New System.Drawing.Point(81, 83)
        Me.txtTcnChl_3.Name = "txtTcnChl_3"
        Me.txtTcnChl_3.Size = New System.Drawing.Size(28, 20)
        Me.txtTcnChl_3.TabIndex = 22
        Me.txtTcnChl_3.Text = "000"
        '
        'txtTcnChl_2
        '
        Me.txtTcnChl_2.Enabled = False
        Me.txtTcnChl_2.Location = New System.Drawing.Point(81, 56)
        Me.txtTcnChl_2.Name = "txtTcnChl_2"
        Me.txtTcnChl_2.Size = New System.Drawing.Size(28, 20)
        Me.txtTcnChl_2.TabIndex = 18
        Me.txtTcnChl_2.Text = "000"
        '
        'txtTcnChl_1
        '
        Me.txtTcnChl_1.Enabled = False
        Me.txtTcnChl_1.Location = New System.Drawing.Point(81, 30)
        Me.txtTcnChl_1.Name = "txtTcnChl_1"
        Me.txtTcnChl_1.Size = New System.Drawing.Size(28, 20)
        Me.txtTcnChl_1.TabIndex = 13
        Me.txtTcnChl_1.Text = "000"
        '
        'lblTcn_4
        '
        Me.lblTcn_4.Location = New System.Drawing.Point(5, 110)
        Me.lblTcn_4.Name = "lblTcn_4"
        Me.lblTcn_4.Size = New System.Drawing.Size(70, 16)
        Me.lblTcn_4.TabIndex = 3
        Me.lblTcn_4.Text = "Seat 4 TCN"
        Me.lblTcn_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTcn_3
        '
        Me.lblTcn_3.Location = New System.Drawing.Point(6, 86)
        Me.lblTcn_3.Name = "lblTcn_3"
        Me.lblTcn_3.Size = New System.Drawing.Size(70, 16)
        Me.lblTcn_3.TabIndex = 2
        Me.lblTcn_3.Text = "Seat 3 TCN"
        Me.lblTcn_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTcn_2
        '
        Me.lblTcn_2.Location = New System.Drawing.Point(6, 59)
        Me.lblTcn_2.Name = "lblTcn_2"
        Me.lblTcn_2.Size = New System.Drawing.Size(70, 16)
        Me.lblTcn_2.TabIndex = 1
        Me.lblTcn_2.Text = "Seat 2 TCN"
        Me.lblTcn_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTcn_1
        '
        Me.lblTcn_1.Location = New System.Drawing.Point(6, 33)
        Me.lblTcn_1.Name = "lblTcn_1"
        Me.lblTcn_1.Size = New System.Drawing.Size(70, 16)
        Me.lblTcn_1.TabIndex = 0
        Me.lblTcn_1.Text = "Seat 1 TCN"
        Me.lblTcn_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fclsFlight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1567, 961)
        Me.Controls.Add(Me.grpTacan)
        Me.Controls.Add(Me.btnShowFlightplan)
        Me.Controls.Add(Me.grpFuel)
        Me.Controls.Add(Me.grpFlightplan)
        Me.Controls.Add(Me.grpLaserCodes)
        Me.Controls.Add(Me.grpLoadout)
        Me.Controls.Add(Me.btnAssignToOtherSq)
        Me.Controls.Add(Me.lblInfoVersion)
        Me.Controls.Add(Me.lblFormationInfo)
        Me.Controls.Add(Me.lblSquadNr)
        Me.Controls.Add(Me.lblPackageNr)
        Me.Controls.Add(Me.btnViewModel)
        Me.Controls.Add(Me.btnAdvOptions)
        Me.Controls.Add(Me.grpPilots)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me.btnChangeAircraft)
        Me.Controls.Add(Me.btnMoveToPackage)
        Me.Controls.Add(Me.grpFlightLocation)
        Me.Controls.Add(Me.dgvLoadout)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpShiftTime)
        Me.Controls.Add(Me.lblTypeName)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.btnSquadron)
        Me.Controls.Add(Me.grpChanges)
        Me.Controls.Add(Me.btnPackage)
        Me.Controls.Add(Me.lblPackage)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblCallsign)
        Me.Controls.Add(Me.lblAirbase)
        Me.Controls.Add(Me.lblSquadron)
        Me.Controls.Add(Me.lblName)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsFlight"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Flight"
        CType(Me.dgvSTPTs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvLoadout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCallSign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChanges.ResumeLayout(False)
        Me.grpChanges.PerformLayout()
        Me.grpFlightComms.ResumeLayout(False)
        Me.grpFlightComms.PerformLayout()
        CType(Me.numFuelUsed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFuel.ResumeLayout(False)
        Me.grpFuel.PerformLayout()
        CType(Me.trbFuel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbFuel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbFuel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbFuel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpShiftTime.ResumeLayout(False)
        Me.grpShiftTime.PerformLayout()
        Me.grpFlightLocation.ResumeLayout(False)
        Me.grpFlightLocation.PerformLayout()
        CType(Me.dgvSpotted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPilots.ResumeLayout(False)
        Me.grpPilots.PerformLayout()
        CType(Me.numTexture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTexture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTexture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTexture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLoadout.ResumeLayout(False)
        Me.grpLaserCodes.ResumeLayout(False)
        Me.grpLaserCodes.PerformLayout()
        Me.grpFlightplan.ResumeLayout(False)
        Me.grpFlightplan.PerformLayout()
        Me.grpTacan.ResumeLayout(False)
        Me.grpTacan.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
