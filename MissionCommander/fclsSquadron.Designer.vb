Namespace MissionCommander
Partial Class fclsSquadron
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsSquadron))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.txtSpotTime = New System.Windows.Forms.TextBox()
        Me.lblSpotTime = New System.Windows.Forms.Label()
        Me.txtSpotted = New System.Windows.Forms.TextBox()
        Me.lblSpotted = New System.Windows.Forms.Label()
        Me.txtZ = New System.Windows.Forms.TextBox()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtRoster = New System.Windows.Forms.TextBox()
        Me.lblRoster = New System.Windows.Forms.Label()
        Me.txtUnitName = New System.Windows.Forms.TextBox()
        Me.lblUnitName = New System.Windows.Forms.Label()
        Me.grpStatistics = New System.Windows.Forms.GroupBox()
        Me.grpRetaskTime = New System.Windows.Forms.GroupBox()
        Me.btnRetaskTimeSet = New System.Windows.Forms.Button()
        Me.lblRetaskTime = New System.Windows.Forms.Label()
        Me.lblRetaskTimeVal = New System.Windows.Forms.Label()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.lblHour = New System.Windows.Forms.Label()
        Me.lblSec = New System.Windows.Forms.Label()
        Me.numTime = New System.Windows.Forms.NumericUpDown()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.lblShift = New System.Windows.Forms.Label()
        Me.lblNewTime = New System.Windows.Forms.Label()
        Me.txtPilotLost = New System.Windows.Forms.TextBox()
        Me.lblPilotLost = New System.Windows.Forms.Label()
        Me.txtTotalLosses = New System.Windows.Forms.TextBox()
        Me.lblTotalLosses = New System.Windows.Forms.Label()
        Me.txtMissionScore = New System.Windows.Forms.TextBox()
        Me.txtFuel = New System.Windows.Forms.TextBox()
        Me.lblFuel = New System.Windows.Forms.Label()
        Me.lblMissionScore = New System.Windows.Forms.Label()
        Me.txtASKills = New System.Windows.Forms.TextBox()
        Me.lblASKills = New System.Windows.Forms.Label()
        Me.txtAGKills = New System.Windows.Forms.TextBox()
        Me.lblAGKills = New System.Windows.Forms.Label()
        Me.txtMissionFlown = New System.Windows.Forms.TextBox()
        Me.lblMissionFlown = New System.Windows.Forms.Label()
        Me.txtANKills = New System.Windows.Forms.TextBox()
        Me.txtAAKills = New System.Windows.Forms.TextBox()
        Me.lblAAKills = New System.Windows.Forms.Label()
        Me.lblANKills = New System.Windows.Forms.Label()
        Me.numPatch = New System.Windows.Forms.NumericUpDown()
        Me.btnMoveSquad = New System.Windows.Forms.Button()
        Me.cboSpeciality = New System.Windows.Forms.ComboBox()
        Me.lblSquadPatch = New System.Windows.Forms.Label()
        Me.lblAirbase = New System.Windows.Forms.Label()
        Me.lblSpecial = New System.Windows.Forms.Label()
        Me.dgvPilots = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PilotName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Skills = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AAKills = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AGKills = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ASKills = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ANKills = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MissionsFlown = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvStores = New System.Windows.Forms.DataGridView()
        Me.StoreNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Store = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvSchedule = New System.Windows.Forms.DataGridView()
        Me.AircraftNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblAcTotal = New System.Windows.Forms.Label()
        Me.lblTotalPilots = New System.Windows.Forms.Label()
        Me.picPatch = New System.Windows.Forms.PictureBox()
        Me.lblPatchName = New System.Windows.Forms.Label()
        Me.picPilot = New System.Windows.Forms.PictureBox()
        Me.lblMaxRoster = New System.Windows.Forms.Label()
        Me.dgvRoster = New System.Windows.Forms.DataGridView()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Roster = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Active = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpChange = New System.Windows.Forms.GroupBox()
        Me.btnMaxRoster = New System.Windows.Forms.Button()
        Me.txtSquadronName = New System.Windows.Forms.TextBox()
        Me.lblShipAssignment = New System.Windows.Forms.Label()
        Me.cboVehicle = New System.Windows.Forms.ComboBox()
        Me.btnChangeAircraft = New System.Windows.Forms.Button()
        Me.lblControl = New System.Windows.Forms.Label()
        Me.chbHQ = New System.Windows.Forms.CheckBox()
        Me.numTexSet = New System.Windows.Forms.NumericUpDown()
        Me.lblAircraft = New System.Windows.Forms.Label()
        Me.grpInformation = New System.Windows.Forms.GroupBox()
        Me.btnAdvOptions = New System.Windows.Forms.Button()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.lblRoster1 = New System.Windows.Forms.Label()
        Me.lblStores = New System.Windows.Forms.Label()
        Me.lblSchedule = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chbStoresAll = New System.Windows.Forms.CheckBox()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.btnResupply = New System.Windows.Forms.Button()
        Me.btnClearSchedule = New System.Windows.Forms.Button()
        Me.btnClearUsedPilots = New System.Windows.Forms.Button()
        Me.btnClearKilledPilots = New System.Windows.Forms.Button()
        Me.btnViewWpnModel = New System.Windows.Forms.Button()
        Me.lblSkinSet = New System.Windows.Forms.Label()
        Me.grpSkinSet = New System.Windows.Forms.GroupBox()
        Me.btnViewSkin = New System.Windows.Forms.Button()
        Me.btnHdr = New System.Windows.Forms.Button()
        Me.lblSkinInfo = New System.Windows.Forms.Label()
        Me.btnHowTo = New System.Windows.Forms.Button()
        Me.lblSkinTotal = New System.Windows.Forms.Label()
        Me.picStoresError = New System.Windows.Forms.PictureBox()
        Me.btnGetNewPilots = New System.Windows.Forms.Button()
        Me.dgvCampSpecificRating = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCampSpecificRole = New System.Windows.Forms.Label()
        Me.lblHeliWarning = New System.Windows.Forms.Label()
        Me.lblInService = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.ttpStores = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpStatistics.SuspendLayout()
        Me.grpRetaskTime.SuspendLayout()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPilots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvStores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPilot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChange.SuspendLayout()
        CType(Me.numTexSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInformation.SuspendLayout()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSkinSet.SuspendLayout()
        CType(Me.picStoresError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCampSpecificRating, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(615, 25)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "lblName"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(133, 768)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(105, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete Squadron"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'cboOwner
        '
        Me.cboOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(79, 123)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(162, 28)
        Me.cboOwner.TabIndex = 41
        '
        'txtSpotTime
        '
        Me.txtSpotTime.Enabled = False
        Me.txtSpotTime.Location = New System.Drawing.Point(94, 120)
        Me.txtSpotTime.Name = "txtSpotTime"
        Me.txtSpotTime.Size = New System.Drawing.Size(80, 22)
        Me.txtSpotTime.TabIndex = 51
        '
        'lblSpotTime
        '
        Me.lblSpotTime.AutoSize = True
        Me.lblSpotTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpotTime.Location = New System.Drawing.Point(11, 123)
        Me.lblSpotTime.Name = "lblSpotTime"
        Me.lblSpotTime.Size = New System.Drawing.Size(83, 16)
        Me.lblSpotTime.TabIndex = 50
        Me.lblSpotTime.Text = "Spot Time:"
        '
        'txtSpotted
        '
        Me.txtSpotted.Enabled = False
        Me.txtSpotted.Location = New System.Drawing.Point(94, 95)
        Me.txtSpotted.Name = "txtSpotted"
        Me.txtSpotted.Size = New System.Drawing.Size(47, 22)
        Me.txtSpotted.TabIndex = 49
        '
        'lblSpotted
        '
        Me.lblSpotted.AutoSize = True
        Me.lblSpotted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpotted.Location = New System.Drawing.Point(28, 98)
        Me.lblSpotted.Name = "lblSpotted"
        Me.lblSpotted.Size = New System.Drawing.Size(66, 16)
        Me.lblSpotted.TabIndex = 48
        Me.lblSpotted.Text = "Spotted:"
        '
        'txtZ
        '
        Me.txtZ.Enabled = False
        Me.txtZ.Location = New System.Drawing.Point(94, 71)
        Me.txtZ.Name = "txtZ"
        Me.txtZ.Size = New System.Drawing.Size(47, 22)
        Me.txtZ.TabIndex = 47
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ.Location = New System.Drawing.Point(73, 74)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(21, 16)
        Me.lblZ.TabIndex = 46
        Me.lblZ.Text = "Z:"
        '
        'txtX
        '
        Me.txtX.Enabled = False
        Me.txtX.Location = New System.Drawing.Point(94, 21)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(47, 22)
        Me.txtX.TabIndex = 45
        '
        'txtY
        '
        Me.txtY.Enabled = False
        Me.txtY.Location = New System.Drawing.Point(94, 46)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(47, 22)
        Me.txtY.TabIndex = 44
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(72, 49)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(22, 16)
        Me.lblY.TabIndex = 43
        Me.lblY.Text = "Y:"
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(71, 25)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(21, 16)
        Me.lblX.TabIndex = 42
        Me.lblX.Text = "X:"
        '
        'txtRoster
        '
        Me.txtRoster.Location = New System.Drawing.Point(90, 81)
        Me.txtRoster.Name = "txtRoster"
        Me.txtRoster.Size = New System.Drawing.Size(136, 22)
        Me.txtRoster.TabIndex = 17
        '
        'lblRoster
        '
        Me.lblRoster.AutoSize = True
        Me.lblRoster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoster.Location = New System.Drawing.Point(32, 83)
        Me.lblRoster.Name = "lblRoster"
        Me.lblRoster.Size = New System.Drawing.Size(58, 16)
        Me.lblRoster.TabIndex = 16
        Me.lblRoster.Text = "Roster:"
        '
        'txtUnitName
        '
        Me.txtUnitName.Location = New System.Drawing.Point(90, 22)
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.Size = New System.Drawing.Size(42, 22)
        Me.txtUnitName.TabIndex = 37
        '
        'lblUnitName
        '
        Me.lblUnitName.AutoSize = True
        Me.lblUnitName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitName.Location = New System.Drawing.Point(37, 24)
        Me.lblUnitName.Name = "lblUnitName"
        Me.lblUnitName.Size = New System.Drawing.Size(53, 16)
        Me.lblUnitName.TabIndex = 36
        Me.lblUnitName.Text = "Name:"
        '
        'grpStatistics
        '
        Me.grpStatistics.Controls.Add(Me.grpRetaskTime)
        Me.grpStatistics.Controls.Add(Me.txtPilotLost)
        Me.grpStatistics.Controls.Add(Me.lblPilotLost)
        Me.grpStatistics.Controls.Add(Me.txtTotalLosses)
        Me.grpStatistics.Controls.Add(Me.lblTotalLosses)
        Me.grpStatistics.Controls.Add(Me.txtMissionScore)
        Me.grpStatistics.Controls.Add(Me.txtFuel)
        Me.grpStatistics.Controls.Add(Me.lblFuel)
        Me.grpStatistics.Controls.Add(Me.lblMissionScore)
        Me.grpStatistics.Controls.Add(Me.txtASKills)
        Me.grpStatistics.Controls.Add(Me.lblASKills)
        Me.grpStatistics.Controls.Add(Me.txtAGKills)
        Me.grpStatistics.Controls.Add(Me.lblAGKills)
        Me.grpStatistics.Controls.Add(Me.txtMissionFlown)
        Me.grpStatistics.Controls.Add(Me.lblMissionFlown)
        Me.grpStatistics.Controls.Add(Me.txtANKills)
        Me.grpStatistics.Controls.Add(Me.txtAAKills)
        Me.grpStatistics.Controls.Add(Me.lblAAKills)
        Me.grpStatistics.Controls.Add(Me.lblANKills)
        Me.grpStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStatistics.ForeColor = System.Drawing.Color.Black
        Me.grpStatistics.Location = New System.Drawing.Point(762, 100)
        Me.grpStatistics.Name = "grpStatistics"
        Me.grpStatistics.Size = New System.Drawing.Size(306, 230)
        Me.grpStatistics.TabIndex = 54
        Me.grpStatistics.TabStop = False
        Me.grpStatistics.Text = "Squadron Statistcs"
        '
        'grpRetaskTime
        '
        Me.grpRetaskTime.Controls.Add(Me.btnRetaskTimeSet)
        Me.grpRetaskTime.Controls.Add(Me.lblRetaskTime)
        Me.grpRetaskTime.Controls.Add(Me.lblRetaskTimeVal)
        Me.grpRetaskTime.Controls.Add(Me.lblDay)
        Me.grpRetaskTime.Controls.Add(Me.lblHour)
        Me.grpRetaskTime.Controls.Add(Me.lblSec)
        Me.grpRetaskTime.Controls.Add(Me.numTime)
        Me.grpRetaskTime.Controls.Add(Me.lblMin)
        Me.grpRetaskTime.Controls.Add(Me.lblShift)
        Me.grpRetaskTime.Controls.Add(Me.lblNewTime)
        Me.grpRetaskTime.Location = New System.Drawing.Point(4, 150)
        Me.grpRetaskTime.Margin = New System.Windows.Forms.Padding(2)
        Me.grpRetaskTime.Name = "grpRetaskTime"
        Me.grpRetaskTime.Padding = New System.Windows.Forms.Padding(2)
        Me.grpRetaskTime.Size = New System.Drawing.Size(291, 72)
        Me.grpRetaskTime.TabIndex = 119
        Me.grpRetaskTime.TabStop = False
        Me.grpRetaskTime.Text = "Re-Task Time"
        '
        'btnRetaskTimeSet
        '
        Me.btnRetaskTimeSet.Location = New System.Drawing.Point(210, 43)
        Me.btnRetaskTimeSet.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRetaskTimeSet.Name = "btnRetaskTimeSet"
        Me.btnRetaskTimeSet.Size = New System.Drawing.Size(43, 21)
        Me.btnRetaskTimeSet.TabIndex = 119
        Me.btnRetaskTimeSet.Text = "Set"
        Me.btnRetaskTimeSet.UseVisualStyleBackColor = True
        '
        'lblRetaskTime
        '
        Me.lblRetaskTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetaskTime.Location = New System.Drawing.Point(6, 27)
        Me.lblRetaskTime.Name = "lblRetaskTime"
        Me.lblRetaskTime.Size = New System.Drawing.Size(71, 38)
        Me.lblRetaskTime.TabIndex = 86
        Me.lblRetaskTime.Text = "Retask Time at"
        Me.lblRetaskTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRetaskTimeVal
        '
        Me.lblRetaskTimeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetaskTimeVal.Location = New System.Drawing.Point(86, 24)
        Me.lblRetaskTimeVal.Name = "lblRetaskTimeVal"
        Me.lblRetaskTimeVal.Size = New System.Drawing.Size(89, 16)
        Me.lblRetaskTimeVal.TabIndex = 88
        Me.lblRetaskTimeVal.Text = "0"
        '
        'lblDay
        '
        Me.lblDay.BackColor = System.Drawing.Color.Transparent
        Me.lblDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay.Location = New System.Drawing.Point(80, 45)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(22, 16)
        Me.lblDay.TabIndex = 117
        Me.lblDay.Text = "0"
        Me.lblDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHour
        '
        Me.lblHour.BackColor = System.Drawing.Color.Transparent
        Me.lblHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHour.ForeColor = System.Drawing.Color.Black
        Me.lblHour.Location = New System.Drawing.Point(106, 45)
        Me.lblHour.Name = "lblHour"
        Me.lblHour.Size = New System.Drawing.Size(24, 16)
        Me.lblHour.TabIndex = 116
        Me.lblHour.Text = "00"
        '
        'lblSec
        '
        Me.lblSec.BackColor = System.Drawing.Color.Transparent
        Me.lblSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec.Location = New System.Drawing.Point(162, 45)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(24, 16)
        Me.lblSec.TabIndex = 114
        Me.lblSec.Text = "00"
        '
        'numTime
        '
        Me.numTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTime.Location = New System.Drawing.Point(187, 43)
        Me.numTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numTime.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.numTime.Name = "numTime"
        Me.numTime.Size = New System.Drawing.Size(18, 22)
        Me.numTime.TabIndex = 112
        '
        'lblMin
        '
        Me.lblMin.BackColor = System.Drawing.Color.Transparent
        Me.lblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.Location = New System.Drawing.Point(134, 45)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(24, 16)
        Me.lblMin.TabIndex = 115
        Me.lblMin.Text = "00"
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShift.Location = New System.Drawing.Point(98, 45)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(68, 16)
        Me.lblShift.TabIndex = 113
        Me.lblShift.Text = ",      :      :"
        '
        'lblNewTime
        '
        Me.lblNewTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewTime.Location = New System.Drawing.Point(17, 50)
        Me.lblNewTime.Name = "lblNewTime"
        Me.lblNewTime.Size = New System.Drawing.Size(75, 16)
        Me.lblNewTime.TabIndex = 118
        Me.lblNewTime.Text = "0"
        Me.lblNewTime.Visible = False
        '
        'txtPilotLost
        '
        Me.txtPilotLost.Enabled = False
        Me.txtPilotLost.Location = New System.Drawing.Point(251, 71)
        Me.txtPilotLost.Name = "txtPilotLost"
        Me.txtPilotLost.Size = New System.Drawing.Size(47, 22)
        Me.txtPilotLost.TabIndex = 85
        '
        'lblPilotLost
        '
        Me.lblPilotLost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilotLost.Location = New System.Drawing.Point(154, 73)
        Me.lblPilotLost.Name = "lblPilotLost"
        Me.lblPilotLost.Size = New System.Drawing.Size(96, 16)
        Me.lblPilotLost.TabIndex = 84
        Me.lblPilotLost.Text = "Pilot Lost:"
        Me.lblPilotLost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotalLosses
        '
        Me.txtTotalLosses.Enabled = False
        Me.txtTotalLosses.Location = New System.Drawing.Point(251, 95)
        Me.txtTotalLosses.Name = "txtTotalLosses"
        Me.txtTotalLosses.Size = New System.Drawing.Size(47, 22)
        Me.txtTotalLosses.TabIndex = 76
        '
        'lblTotalLosses
        '
        Me.lblTotalLosses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalLosses.Location = New System.Drawing.Point(143, 97)
        Me.lblTotalLosses.Name = "lblTotalLosses"
        Me.lblTotalLosses.Size = New System.Drawing.Size(107, 16)
        Me.lblTotalLosses.TabIndex = 75
        Me.lblTotalLosses.Text = "Total Losses:"
        Me.lblTotalLosses.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMissionScore
        '
        Me.txtMissionScore.Enabled = False
        Me.txtMissionScore.Location = New System.Drawing.Point(251, 46)
        Me.txtMissionScore.Name = "txtMissionScore"
        Me.txtMissionScore.Size = New System.Drawing.Size(47, 22)
        Me.txtMissionScore.TabIndex = 66
        '
        'txtFuel
        '
        Me.txtFuel.Enabled = False
        Me.txtFuel.Location = New System.Drawing.Point(82, 120)
        Me.txtFuel.Name = "txtFuel"
        Me.txtFuel.Size = New System.Drawing.Size(90, 22)
        Me.txtFuel.TabIndex = 68
        '
        'lblFuel
        '
        Me.lblFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuel.Location = New System.Drawing.Point(37, 123)
        Me.lblFuel.Name = "lblFuel"
        Me.lblFuel.Size = New System.Drawing.Size(44, 16)
        Me.lblFuel.TabIndex = 67
        Me.lblFuel.Text = "Fuel:"
        Me.lblFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMissionScore
        '
        Me.lblMissionScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissionScore.Location = New System.Drawing.Point(140, 47)
        Me.lblMissionScore.Name = "lblMissionScore"
        Me.lblMissionScore.Size = New System.Drawing.Size(110, 16)
        Me.lblMissionScore.TabIndex = 65
        Me.lblMissionScore.Text = "Mission Score:"
        Me.lblMissionScore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtASKills
        '
        Me.txtASKills.Enabled = False
        Me.txtASKills.Location = New System.Drawing.Point(82, 95)
        Me.txtASKills.Name = "txtASKills"
        Me.txtASKills.Size = New System.Drawing.Size(47, 22)
        Me.txtASKills.TabIndex = 64
        '
        'lblASKills
        '
        Me.lblASKills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblASKills.Location = New System.Drawing.Point(7, 97)
        Me.lblASKills.Name = "lblASKills"
        Me.lblASKills.Size = New System.Drawing.Size(74, 16)
        Me.lblASKills.TabIndex = 63
        Me.lblASKills.Text = "A-S Kills:"
        Me.lblASKills.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAGKills
        '
        Me.txtAGKills.Enabled = False
        Me.txtAGKills.Location = New System.Drawing.Point(82, 71)
        Me.txtAGKills.Name = "txtAGKills"
        Me.txtAGKills.Size = New System.Drawing.Size(47, 22)
        Me.txtAGKills.TabIndex = 54
        '
        'lblAGKills
        '
        Me.lblAGKills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAGKills.Location = New System.Drawing.Point(7, 72)
        Me.lblAGKills.Name = "lblAGKills"
        Me.lblAGKills.Size = New System.Drawing.Size(74, 16)
        Me.lblAGKills.TabIndex = 53
        Me.lblAGKills.Text = "A-G Kills:"
        Me.lblAGKills.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMissionFlown
        '
        Me.txtMissionFlown.Enabled = False
        Me.txtMissionFlown.Location = New System.Drawing.Point(251, 21)
        Me.txtMissionFlown.Name = "txtMissionFlown"
        Me.txtMissionFlown.Size = New System.Drawing.Size(47, 22)
        Me.txtMissionFlown.TabIndex = 50
        '
        'lblMissionFlown
        '
        Me.lblMissionFlown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissionFlown.Location = New System.Drawing.Point(140, 23)
        Me.lblMissionFlown.Name = "lblMissionFlown"
        Me.lblMissionFlown.Size = New System.Drawing.Size(110, 16)
        Me.lblMissionFlown.TabIndex = 49
        Me.lblMissionFlown.Text = "Mission Flown:"
        Me.lblMissionFlown.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtANKills
        '
        Me.txtANKills.Enabled = False
        Me.txtANKills.Location = New System.Drawing.Point(82, 46)
        Me.txtANKills.Name = "txtANKills"
        Me.txtANKills.Size = New System.Drawing.Size(47, 22)
        Me.txtANKills.TabIndex = 48
        '
        'txtAAKills
        '
        Me.txtAAKills.Enabled = False
        Me.txtAAKills.Location = New System.Drawing.Point(82, 21)
        Me.txtAAKills.Name = "txtAAKills"
        Me.txtAAKills.Size = New System.Drawing.Size(47, 22)
        Me.txtAAKills.TabIndex = 45
        '
        'lblAAKills
        '
        Me.lblAAKills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAKills.Location = New System.Drawing.Point(7, 23)
        Me.lblAAKills.Name = "lblAAKills"
        Me.lblAAKills.Size = New System.Drawing.Size(74, 16)
        Me.lblAAKills.TabIndex = 44
        Me.lblAAKills.Text = "A-A Kills:"
        Me.lblAAKills.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblANKills
        '
        Me.lblANKills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblANKills.Location = New System.Drawing.Point(7, 47)
        Me.lblANKills.Name = "lblANKills"
        Me.lblANKills.Size = New System.Drawing.Size(74, 16)
        Me.lblANKills.TabIndex = 8
        Me.lblANKills.Text = "A-N Kills:"
        Me.lblANKills.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numPatch
        '
        Me.numPatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPatch.Location = New System.Drawing.Point(119, 260)
        Me.numPatch.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numPatch.Name = "numPatch"
        Me.numPatch.Size = New System.Drawing.Size(60, 26)
        Me.numPatch.TabIndex = 63
        '
        'btnMoveSquad
        '
        Me.btnMoveSquad.Location = New System.Drawing.Point(194, 138)
        Me.btnMoveSquad.Name = "btnMoveSquad"
        Me.btnMoveSquad.Size = New System.Drawing.Size(127, 25)
        Me.btnMoveSquad.TabIndex = 87
        Me.btnMoveSquad.Text = "Move To Airbase"
        Me.btnMoveSquad.UseVisualStyleBackColor = True
        '
        'cboSpeciality
        '
        Me.cboSpeciality.FormattingEnabled = True
        Me.cboSpeciality.Location = New System.Drawing.Point(90, 49)
        Me.cboSpeciality.Name = "cboSpeciality"
        Me.cboSpeciality.Size = New System.Drawing.Size(136, 24)
        Me.cboSpeciality.TabIndex = 83
        '
        'lblSquadPatch
        '
        Me.lblSquadPatch.AutoSize = True
        Me.lblSquadPatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquadPatch.Location = New System.Drawing.Point(13, 266)
        Me.lblSquadPatch.Name = "lblSquadPatch"
        Me.lblSquadPatch.Size = New System.Drawing.Size(100, 16)
        Me.lblSquadPatch.TabIndex = 61
        Me.lblSquadPatch.Text = "Squad Patch:"
        '
        'lblAirbase
        '
        Me.lblAirbase.AutoSize = True
        Me.lblAirbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirbase.Location = New System.Drawing.Point(12, 96)
        Me.lblAirbase.Name = "lblAirbase"
        Me.lblAirbase.Size = New System.Drawing.Size(75, 20)
        Me.lblAirbase.TabIndex = 57
        Me.lblAirbase.Text = "Airbase:"
        '
        'lblSpecial
        '
        Me.lblSpecial.AutoSize = True
        Me.lblSpecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecial.Location = New System.Drawing.Point(9, 53)
        Me.lblSpecial.Name = "lblSpecial"
        Me.lblSpecial.Size = New System.Drawing.Size(81, 16)
        Me.lblSpecial.TabIndex = 55
        Me.lblSpecial.Text = "Speciality:"
        '
        'dgvPilots
        '
        Me.dgvPilots.AllowUserToAddRows = False
        Me.dgvPilots.AllowUserToDeleteRows = False
        Me.dgvPilots.AllowUserToResizeColumns = False
        Me.dgvPilots.AllowUserToResizeRows = False
        Me.dgvPilots.BackgroundColor = System.Drawing.Color.White
        Me.dgvPilots.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPilots.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPilots.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.PilotName, Me.Id, Me.Skills, Me.Status, Me.AAKills, Me.AGKills, Me.ASKills, Me.ANKills, Me.MissionsFlown})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPilots.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvPilots.Location = New System.Drawing.Point(133, 362)
        Me.dgvPilots.MultiSelect = False
        Me.dgvPilots.Name = "dgvPilots"
        Me.dgvPilots.ReadOnly = True
        Me.dgvPilots.RowHeadersVisible = False
        Me.dgvPilots.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPilots.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPilots.Size = New System.Drawing.Size(493, 385)
        Me.dgvPilots.TabIndex = 55
        '
        'Column3
        '
        Me.Column3.HeaderText = "Nr"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 30
        '
        'PilotName
        '
        Me.PilotName.HeaderText = "Name"
        Me.PilotName.Name = "PilotName"
        Me.PilotName.ReadOnly = True
        '
        'Id
        '
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Width = 30
        '
        'Skills
        '
        Me.Skills.HeaderText = "Skills"
        Me.Skills.Name = "Skills"
        Me.Skills.ReadOnly = True
        Me.Skills.Width = 40
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Width = 80
        '
        'AAKills
        '
        Me.AAKills.FillWeight = 40.0!
        Me.AAKills.HeaderText = "AA Kills"
        Me.AAKills.Name = "AAKills"
        Me.AAKills.ReadOnly = True
        Me.AAKills.Width = 36
        '
        'AGKills
        '
        Me.AGKills.HeaderText = "AG Kills"
        Me.AGKills.Name = "AGKills"
        Me.AGKills.ReadOnly = True
        Me.AGKills.Width = 36
        '
        'ASKills
        '
        Me.ASKills.HeaderText = "AS Kills"
        Me.ASKills.Name = "ASKills"
        Me.ASKills.ReadOnly = True
        Me.ASKills.Width = 36
        '
        'ANKills
        '
        Me.ANKills.HeaderText = "AN Kills"
        Me.ANKills.Name = "ANKills"
        Me.ANKills.ReadOnly = True
        Me.ANKills.Width = 36
        '
        'MissionsFlown
        '
        Me.MissionsFlown.HeaderText = "Missions Flown"
        Me.MissionsFlown.Name = "MissionsFlown"
        Me.MissionsFlown.ReadOnly = True
        Me.MissionsFlown.Width = 50
        '
        'dgvStores
        '
        Me.dgvStores.AllowUserToAddRows = False
        Me.dgvStores.AllowUserToDeleteRows = False
        Me.dgvStores.AllowUserToResizeColumns = False
        Me.dgvStores.AllowUserToResizeRows = False
        Me.dgvStores.BackgroundColor = System.Drawing.Color.White
        Me.dgvStores.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvStores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StoreNr, Me.Store, Me.Count, Me.Max})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStores.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvStores.Location = New System.Drawing.Point(842, 362)
        Me.dgvStores.MultiSelect = False
        Me.dgvStores.Name = "dgvStores"
        Me.dgvStores.RowHeadersVisible = False
        Me.dgvStores.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvStores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvStores.ShowCellToolTips = False
        Me.dgvStores.Size = New System.Drawing.Size(230, 385)
        Me.dgvStores.TabIndex = 56
        '
        'StoreNr
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StoreNr.DefaultCellStyle = DataGridViewCellStyle5
        Me.StoreNr.HeaderText = "Nr"
        Me.StoreNr.Name = "StoreNr"
        Me.StoreNr.ReadOnly = True
        Me.StoreNr.Width = 30
        '
        'Store
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Store.DefaultCellStyle = DataGridViewCellStyle6
        Me.Store.HeaderText = "Store"
        Me.Store.Name = "Store"
        Me.Store.ReadOnly = True
        '
        'Count
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        Me.Count.DefaultCellStyle = DataGridViewCellStyle7
        Me.Count.HeaderText = "Count"
        Me.Count.Name = "Count"
        Me.Count.Width = 40
        '
        'Max
        '
        Me.Max.HeaderText = "Max"
        Me.Max.Name = "Max"
        Me.Max.Width = 40
        '
        'dgvSchedule
        '
        Me.dgvSchedule.AllowUserToAddRows = False
        Me.dgvSchedule.AllowUserToDeleteRows = False
        Me.dgvSchedule.AllowUserToResizeColumns = False
        Me.dgvSchedule.AllowUserToResizeRows = False
        Me.dgvSchedule.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgvSchedule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSchedule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSchedule.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AircraftNr, Me.Amount, Me.Usage})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSchedule.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSchedule.Location = New System.Drawing.Point(1079, 362)
        Me.dgvSchedule.MultiSelect = False
        Me.dgvSchedule.Name = "dgvSchedule"
        Me.dgvSchedule.ReadOnly = True
        Me.dgvSchedule.RowHeadersVisible = False
        Me.dgvSchedule.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSchedule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSchedule.Size = New System.Drawing.Size(181, 385)
        Me.dgvSchedule.TabIndex = 57
        '
        'AircraftNr
        '
        Me.AircraftNr.HeaderText = "Aircraft Nr"
        Me.AircraftNr.Name = "AircraftNr"
        Me.AircraftNr.ReadOnly = True
        Me.AircraftNr.Width = 78
        '
        'Amount
        '
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 50
        '
        'Usage
        '
        Me.Usage.HeaderText = "Usage"
        Me.Usage.Name = "Usage"
        Me.Usage.ReadOnly = True
        Me.Usage.Width = 50
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(1425, 769)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 23)
        Me.btnApply.TabIndex = 58
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblAcTotal
        '
        Me.lblAcTotal.AutoSize = True
        Me.lblAcTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcTotal.Location = New System.Drawing.Point(713, 343)
        Me.lblAcTotal.Name = "lblAcTotal"
        Me.lblAcTotal.Size = New System.Drawing.Size(72, 16)
        Me.lblAcTotal.TabIndex = 59
        Me.lblAcTotal.Text = "Total AC:"
        '
        'lblTotalPilots
        '
        Me.lblTotalPilots.AutoSize = True
        Me.lblTotalPilots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPilots.Location = New System.Drawing.Point(136, 343)
        Me.lblTotalPilots.Name = "lblTotalPilots"
        Me.lblTotalPilots.Size = New System.Drawing.Size(138, 16)
        Me.lblTotalPilots.TabIndex = 60
        Me.lblTotalPilots.Text = "Pilots in Squadron:"
        '
        'picPatch
        '
        Me.picPatch.BackColor = System.Drawing.Color.Transparent
        Me.picPatch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPatch.Location = New System.Drawing.Point(16, 157)
        Me.picPatch.Name = "picPatch"
        Me.picPatch.Size = New System.Drawing.Size(96, 99)
        Me.picPatch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPatch.TabIndex = 62
        Me.picPatch.TabStop = False
        '
        'lblPatchName
        '
        Me.lblPatchName.AutoSize = True
        Me.lblPatchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatchName.Location = New System.Drawing.Point(13, 288)
        Me.lblPatchName.Name = "lblPatchName"
        Me.lblPatchName.Size = New System.Drawing.Size(105, 16)
        Me.lblPatchName.TabIndex = 63
        Me.lblPatchName.Text = "lblPatchName"
        '
        'picPilot
        '
        Me.picPilot.BackColor = System.Drawing.Color.Transparent
        Me.picPilot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPilot.Location = New System.Drawing.Point(16, 362)
        Me.picPilot.Name = "picPilot"
        Me.picPilot.Size = New System.Drawing.Size(96, 99)
        Me.picPilot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPilot.TabIndex = 64
        Me.picPilot.TabStop = False
        '
        'lblMaxRoster
        '
        Me.lblMaxRoster.Location = New System.Drawing.Point(57, 109)
        Me.lblMaxRoster.Name = "lblMaxRoster"
        Me.lblMaxRoster.Size = New System.Drawing.Size(139, 15)
        Me.lblMaxRoster.TabIndex = 68
        Me.lblMaxRoster.Text = "Max:"
        '
        'dgvRoster
        '
        Me.dgvRoster.AllowUserToAddRows = False
        Me.dgvRoster.AllowUserToDeleteRows = False
        Me.dgvRoster.AllowUserToResizeColumns = False
        Me.dgvRoster.AllowUserToResizeRows = False
        Me.dgvRoster.BackgroundColor = System.Drawing.Color.White
        Me.dgvRoster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvRoster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRoster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.Column1, Me.Roster, Me.Active})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRoster.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvRoster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRoster.Location = New System.Drawing.Point(632, 362)
        Me.dgvRoster.MultiSelect = False
        Me.dgvRoster.Name = "dgvRoster"
        Me.dgvRoster.RowHeadersVisible = False
        Me.dgvRoster.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvRoster.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvRoster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRoster.Size = New System.Drawing.Size(203, 385)
        Me.dgvRoster.TabIndex = 65
        '
        'Nr
        '
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Nr.DefaultCellStyle = DataGridViewCellStyle20
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.Width = 40
        '
        'Column1
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column1.HeaderText = "Type"
        Me.Column1.Name = "Column1"
        '
        'Roster
        '
        Me.Roster.FillWeight = 70.0!
        Me.Roster.HeaderText = "Act"
        Me.Roster.Name = "Roster"
        Me.Roster.Width = 30
        '
        'Active
        '
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Active.DefaultCellStyle = DataGridViewCellStyle22
        Me.Active.FillWeight = 30.0!
        Me.Active.HeaderText = "Max"
        Me.Active.Name = "Active"
        Me.Active.Width = 30
        '
        'grpChange
        '
        Me.grpChange.Controls.Add(Me.btnMaxRoster)
        Me.grpChange.Controls.Add(Me.txtSquadronName)
        Me.grpChange.Controls.Add(Me.lblShipAssignment)
        Me.grpChange.Controls.Add(Me.cboVehicle)
        Me.grpChange.Controls.Add(Me.btnChangeAircraft)
        Me.grpChange.Controls.Add(Me.lblControl)
        Me.grpChange.Controls.Add(Me.chbHQ)
        Me.grpChange.Controls.Add(Me.btnMoveSquad)
        Me.grpChange.Controls.Add(Me.lblMaxRoster)
        Me.grpChange.Controls.Add(Me.txtUnitName)
        Me.grpChange.Controls.Add(Me.cboSpeciality)
        Me.grpChange.Controls.Add(Me.lblUnitName)
        Me.grpChange.Controls.Add(Me.lblSpecial)
        Me.grpChange.Controls.Add(Me.txtRoster)
        Me.grpChange.Controls.Add(Me.lblRoster)
        Me.grpChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChange.ForeColor = System.Drawing.Color.Black
        Me.grpChange.Location = New System.Drawing.Point(291, 100)
        Me.grpChange.Name = "grpChange"
        Me.grpChange.Size = New System.Drawing.Size(336, 230)
        Me.grpChange.TabIndex = 69
        Me.grpChange.TabStop = False
        Me.grpChange.Text = "Change"
        '
        'btnMaxRoster
        '
        Me.btnMaxRoster.Location = New System.Drawing.Point(90, 106)
        Me.btnMaxRoster.Name = "btnMaxRoster"
        Me.btnMaxRoster.Size = New System.Drawing.Size(136, 23)
        Me.btnMaxRoster.TabIndex = 127
        Me.btnMaxRoster.Text = "btnMaxRoster"
        Me.btnMaxRoster.UseVisualStyleBackColor = True
        '
        'txtSquadronName
        '
        Me.txtSquadronName.Location = New System.Drawing.Point(139, 22)
        Me.txtSquadronName.Name = "txtSquadronName"
        Me.txtSquadronName.Size = New System.Drawing.Size(182, 22)
        Me.txtSquadronName.TabIndex = 126
        '
        'lblShipAssignment
        '
        Me.lblShipAssignment.AutoSize = True
        Me.lblShipAssignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipAssignment.Location = New System.Drawing.Point(9, 199)
        Me.lblShipAssignment.Name = "lblShipAssignment"
        Me.lblShipAssignment.Size = New System.Drawing.Size(127, 16)
        Me.lblShipAssignment.TabIndex = 125
        Me.lblShipAssignment.Text = "Assigned to ship:"
        '
        'cboVehicle
        '
        Me.cboVehicle.FormattingEnabled = True
        Me.cboVehicle.Location = New System.Drawing.Point(139, 195)
        Me.cboVehicle.Name = "cboVehicle"
        Me.cboVehicle.Size = New System.Drawing.Size(182, 24)
        Me.cboVehicle.TabIndex = 124
        '
        'btnChangeAircraft
        '
        Me.btnChangeAircraft.Location = New System.Drawing.Point(21, 138)
        Me.btnChangeAircraft.Name = "btnChangeAircraft"
        Me.btnChangeAircraft.Size = New System.Drawing.Size(160, 25)
        Me.btnChangeAircraft.TabIndex = 123
        Me.btnChangeAircraft.Text = "Change Aircraft Type"
        Me.btnChangeAircraft.UseVisualStyleBackColor = True
        '
        'lblControl
        '
        Me.lblControl.AutoSize = True
        Me.lblControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblControl.Location = New System.Drawing.Point(75, 170)
        Me.lblControl.Name = "lblControl"
        Me.lblControl.Size = New System.Drawing.Size(61, 16)
        Me.lblControl.TabIndex = 121
        Me.lblControl.Text = "Control:"
        '
        'chbHQ
        '
        Me.chbHQ.AutoSize = True
        Me.chbHQ.Location = New System.Drawing.Point(139, 169)
        Me.chbHQ.Name = "chbHQ"
        Me.chbHQ.Size = New System.Drawing.Size(88, 20)
        Me.chbHQ.TabIndex = 120
        Me.chbHQ.Text = "Set by HQ"
        Me.chbHQ.UseVisualStyleBackColor = True
        '
        'numTexSet
        '
        Me.numTexSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTexSet.Location = New System.Drawing.Point(35, 53)
        Me.numTexSet.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numTexSet.Name = "numTexSet"
        Me.numTexSet.Size = New System.Drawing.Size(60, 26)
        Me.numTexSet.TabIndex = 127
        '
        'lblAircraft
        '
        Me.lblAircraft.AutoSize = True
        Me.lblAircraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAircraft.Location = New System.Drawing.Point(12, 38)
        Me.lblAircraft.Name = "lblAircraft"
        Me.lblAircraft.Size = New System.Drawing.Size(86, 20)
        Me.lblAircraft.TabIndex = 70
        Me.lblAircraft.Text = "lblAircraft"
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.btnAdvOptions)
        Me.grpInformation.Controls.Add(Me.txtSpotTime)
        Me.grpInformation.Controls.Add(Me.lblSpotTime)
        Me.grpInformation.Controls.Add(Me.txtX)
        Me.grpInformation.Controls.Add(Me.lblX)
        Me.grpInformation.Controls.Add(Me.txtSpotted)
        Me.grpInformation.Controls.Add(Me.lblY)
        Me.grpInformation.Controls.Add(Me.lblSpotted)
        Me.grpInformation.Controls.Add(Me.txtY)
        Me.grpInformation.Controls.Add(Me.txtZ)
        Me.grpInformation.Controls.Add(Me.lblZ)
        Me.grpInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInformation.ForeColor = System.Drawing.Color.Black
        Me.grpInformation.Location = New System.Drawing.Point(1074, 100)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(186, 230)
        Me.grpInformation.TabIndex = 72
        Me.grpInformation.TabStop = False
        Me.grpInformation.Text = "Information"
        '
        'btnAdvOptions
        '
        Me.btnAdvOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvOptions.Location = New System.Drawing.Point(51, 162)
        Me.btnAdvOptions.Name = "btnAdvOptions"
        Me.btnAdvOptions.Size = New System.Drawing.Size(123, 23)
        Me.btnAdvOptions.TabIndex = 65
        Me.btnAdvOptions.Text = "Advanced Options"
        Me.btnAdvOptions.UseVisualStyleBackColor = True
        '
        'btnViewModel
        '
        Me.btnViewModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewModel.Location = New System.Drawing.Point(17, 115)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(92, 23)
        Me.btnViewModel.TabIndex = 125
        Me.btnViewModel.Text = "View 3D Model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'lblRoster1
        '
        Me.lblRoster1.AutoSize = True
        Me.lblRoster1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoster1.Location = New System.Drawing.Point(635, 343)
        Me.lblRoster1.Name = "lblRoster1"
        Me.lblRoster1.Size = New System.Drawing.Size(54, 16)
        Me.lblRoster1.TabIndex = 73
        Me.lblRoster1.Text = "Roster"
        '
        'lblStores
        '
        Me.lblStores.AutoSize = True
        Me.lblStores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStores.Location = New System.Drawing.Point(845, 343)
        Me.lblStores.Name = "lblStores"
        Me.lblStores.Size = New System.Drawing.Size(53, 16)
        Me.lblStores.TabIndex = 74
        Me.lblStores.Text = "Stores"
        '
        'lblSchedule
        '
        Me.lblSchedule.AutoSize = True
        Me.lblSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSchedule.Location = New System.Drawing.Point(1082, 343)
        Me.lblSchedule.Name = "lblSchedule"
        Me.lblSchedule.Size = New System.Drawing.Size(73, 16)
        Me.lblSchedule.TabIndex = 75
        Me.lblSchedule.Text = "Schedule"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1314, 769)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 23)
        Me.btnCancel.TabIndex = 115
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chbStoresAll
        '
        Me.chbStoresAll.AutoSize = True
        Me.chbStoresAll.Location = New System.Drawing.Point(1005, 340)
        Me.chbStoresAll.Name = "chbStoresAll"
        Me.chbStoresAll.Size = New System.Drawing.Size(67, 17)
        Me.chbStoresAll.TabIndex = 116
        Me.chbStoresAll.Text = "Show All"
        Me.chbStoresAll.UseVisualStyleBackColor = True
        '
        'picFlag
        '
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(16, 118)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(57, 36)
        Me.picFlag.TabIndex = 117
        Me.picFlag.TabStop = False
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(75, 126)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(178, 19)
        Me.lblCountry.TabIndex = 118
        Me.lblCountry.Text = "lblCountry"
        '
        'btnResupply
        '
        Me.btnResupply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResupply.Location = New System.Drawing.Point(934, 336)
        Me.btnResupply.Name = "btnResupply"
        Me.btnResupply.Size = New System.Drawing.Size(66, 23)
        Me.btnResupply.TabIndex = 120
        Me.btnResupply.Text = "Resupply"
        Me.btnResupply.UseVisualStyleBackColor = True
        '
        'btnClearSchedule
        '
        Me.btnClearSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSchedule.Location = New System.Drawing.Point(1194, 336)
        Me.btnClearSchedule.Name = "btnClearSchedule"
        Me.btnClearSchedule.Size = New System.Drawing.Size(66, 23)
        Me.btnClearSchedule.TabIndex = 121
        Me.btnClearSchedule.Text = "Clear"
        Me.btnClearSchedule.UseVisualStyleBackColor = True
        '
        'btnClearUsedPilots
        '
        Me.btnClearUsedPilots.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearUsedPilots.Location = New System.Drawing.Point(330, 336)
        Me.btnClearUsedPilots.Name = "btnClearUsedPilots"
        Me.btnClearUsedPilots.Size = New System.Drawing.Size(104, 23)
        Me.btnClearUsedPilots.TabIndex = 122
        Me.btnClearUsedPilots.Text = "Clear Used Pilots"
        Me.btnClearUsedPilots.UseVisualStyleBackColor = True
        '
        'btnClearKilledPilots
        '
        Me.btnClearKilledPilots.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearKilledPilots.Location = New System.Drawing.Point(449, 336)
        Me.btnClearKilledPilots.Name = "btnClearKilledPilots"
        Me.btnClearKilledPilots.Size = New System.Drawing.Size(117, 23)
        Me.btnClearKilledPilots.TabIndex = 123
        Me.btnClearKilledPilots.Text = "Resurrect killed Pilots"
        Me.btnClearKilledPilots.UseVisualStyleBackColor = True
        '
        'btnViewWpnModel
        '
        Me.btnViewWpnModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewWpnModel.Location = New System.Drawing.Point(919, 769)
        Me.btnViewWpnModel.Name = "btnViewWpnModel"
        Me.btnViewWpnModel.Size = New System.Drawing.Size(105, 23)
        Me.btnViewWpnModel.TabIndex = 126
        Me.btnViewWpnModel.Text = "View WPN 3D Model"
        Me.btnViewWpnModel.UseVisualStyleBackColor = True
        '
        'lblSkinSet
        '
        Me.lblSkinSet.Location = New System.Drawing.Point(11, 36)
        Me.lblSkinSet.Name = "lblSkinSet"
        Me.lblSkinSet.Size = New System.Drawing.Size(98, 15)
        Me.lblSkinSet.TabIndex = 124
        Me.lblSkinSet.Text = "Skinset Used:"
        '
        'grpSkinSet
        '
        Me.grpSkinSet.Controls.Add(Me.numTexSet)
        Me.grpSkinSet.Controls.Add(Me.btnViewSkin)
        Me.grpSkinSet.Controls.Add(Me.btnHdr)
        Me.grpSkinSet.Controls.Add(Me.lblSkinInfo)
        Me.grpSkinSet.Controls.Add(Me.btnHowTo)
        Me.grpSkinSet.Controls.Add(Me.btnViewModel)
        Me.grpSkinSet.Controls.Add(Me.lblSkinTotal)
        Me.grpSkinSet.Controls.Add(Me.lblSkinSet)
        Me.grpSkinSet.ForeColor = System.Drawing.Color.Black
        Me.grpSkinSet.Location = New System.Drawing.Point(633, 100)
        Me.grpSkinSet.Name = "grpSkinSet"
        Me.grpSkinSet.Size = New System.Drawing.Size(123, 230)
        Me.grpSkinSet.TabIndex = 126
        Me.grpSkinSet.TabStop = False
        Me.grpSkinSet.Text = "Default Skin"
        '
        'btnViewSkin
        '
        Me.btnViewSkin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSkin.Location = New System.Drawing.Point(17, 87)
        Me.btnViewSkin.Name = "btnViewSkin"
        Me.btnViewSkin.Size = New System.Drawing.Size(92, 23)
        Me.btnViewSkin.TabIndex = 133
        Me.btnViewSkin.Text = "View Skin"
        Me.btnViewSkin.UseVisualStyleBackColor = True
        '
        'btnHdr
        '
        Me.btnHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHdr.Location = New System.Drawing.Point(47, 196)
        Me.btnHdr.Name = "btnHdr"
        Me.btnHdr.Size = New System.Drawing.Size(62, 25)
        Me.btnHdr.TabIndex = 132
        Me.btnHdr.Text = "HDR"
        Me.btnHdr.UseVisualStyleBackColor = True
        Me.btnHdr.Visible = False
        '
        'lblSkinInfo
        '
        Me.lblSkinInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkinInfo.Location = New System.Drawing.Point(14, 147)
        Me.lblSkinInfo.Name = "lblSkinInfo"
        Me.lblSkinInfo.Size = New System.Drawing.Size(106, 46)
        Me.lblSkinInfo.TabIndex = 131
        Me.lblSkinInfo.Text = "*   from mission.skn   **  from camo.cfg    *** from hardcode"
        '
        'btnHowTo
        '
        Me.btnHowTo.Location = New System.Drawing.Point(17, 196)
        Me.btnHowTo.Name = "btnHowTo"
        Me.btnHowTo.Size = New System.Drawing.Size(24, 25)
        Me.btnHowTo.TabIndex = 130
        Me.btnHowTo.Text = "?"
        Me.btnHowTo.UseVisualStyleBackColor = True
        '
        'lblSkinTotal
        '
        Me.lblSkinTotal.Location = New System.Drawing.Point(14, 17)
        Me.lblSkinTotal.Name = "lblSkinTotal"
        Me.lblSkinTotal.Size = New System.Drawing.Size(95, 15)
        Me.lblSkinTotal.TabIndex = 127
        Me.lblSkinTotal.Text = "Texture Sets:"
        '
        'picStoresError
        '
        Me.picStoresError.Image = CType(resources.GetObject("picStoresError.Image"), System.Drawing.Image)
        Me.picStoresError.Location = New System.Drawing.Point(904, 333)
        Me.picStoresError.Name = "picStoresError"
        Me.picStoresError.Size = New System.Drawing.Size(26, 29)
        Me.picStoresError.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStoresError.TabIndex = 131
        Me.picStoresError.TabStop = False
        '
        'btnGetNewPilots
        '
        Me.btnGetNewPilots.Location = New System.Drawing.Point(17, 492)
        Me.btnGetNewPilots.Name = "btnGetNewPilots"
        Me.btnGetNewPilots.Size = New System.Drawing.Size(95, 23)
        Me.btnGetNewPilots.TabIndex = 132
        Me.btnGetNewPilots.Text = "New Pilots"
        Me.btnGetNewPilots.UseVisualStyleBackColor = True
        '
        'dgvCampSpecificRating
        '
        Me.dgvCampSpecificRating.AllowUserToAddRows = False
        Me.dgvCampSpecificRating.AllowUserToDeleteRows = False
        Me.dgvCampSpecificRating.AllowUserToResizeColumns = False
        Me.dgvCampSpecificRating.AllowUserToResizeRows = False
        Me.dgvCampSpecificRating.BackgroundColor = System.Drawing.Color.White
        Me.dgvCampSpecificRating.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCampSpecificRating.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCampSpecificRating.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column2, Me.Column4})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCampSpecificRating.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCampSpecificRating.Location = New System.Drawing.Point(1266, 362)
        Me.dgvCampSpecificRating.MultiSelect = False
        Me.dgvCampSpecificRating.Name = "dgvCampSpecificRating"
        Me.dgvCampSpecificRating.RowHeadersVisible = False
        Me.dgvCampSpecificRating.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCampSpecificRating.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCampSpecificRating.Size = New System.Drawing.Size(264, 385)
        Me.dgvCampSpecificRating.TabIndex = 133
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Rating"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "DB"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'Column4
        '
        Me.Column4.HeaderText = "Total"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 50
        '
        'lblCampSpecificRole
        '
        Me.lblCampSpecificRole.AutoSize = True
        Me.lblCampSpecificRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCampSpecificRole.Location = New System.Drawing.Point(1266, 342)
        Me.lblCampSpecificRole.Name = "lblCampSpecificRole"
        Me.lblCampSpecificRole.Size = New System.Drawing.Size(276, 16)
        Me.lblCampSpecificRole.TabIndex = 134
        Me.lblCampSpecificRole.Text = "Camp Specific Role (0-100, 255 ignore)"
        '
        'lblHeliWarning
        '
        Me.lblHeliWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeliWarning.Location = New System.Drawing.Point(12, 310)
        Me.lblHeliWarning.Name = "lblHeliWarning"
        Me.lblHeliWarning.Size = New System.Drawing.Size(184, 20)
        Me.lblHeliWarning.TabIndex = 161
        Me.lblHeliWarning.Text = "Minimum Spots"
        Me.lblHeliWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInService
        '
        Me.lblInService.Location = New System.Drawing.Point(18, 80)
        Me.lblInService.Name = "lblInService"
        Me.lblInService.Size = New System.Drawing.Size(76, 13)
        Me.lblInService.TabIndex = 163
        Me.lblInService.Text = "9999 - Present "
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(17, 61)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(70, 13)
        Me.lblDescription.TabIndex = 162
        Me.lblDescription.Text = "lblDescription"
        '
        'ttpStores
        '
        Me.ttpStores.AutoPopDelay = 3600000
        Me.ttpStores.InitialDelay = 500
        Me.ttpStores.ReshowDelay = 100
        '
        'fclsSquadron
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1552, 799)
        Me.Controls.Add(Me.btnViewWpnModel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblInService)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblHeliWarning)
        Me.Controls.Add(Me.lblCampSpecificRole)
        Me.Controls.Add(Me.dgvCampSpecificRating)
        Me.Controls.Add(Me.btnGetNewPilots)
        Me.Controls.Add(Me.picStoresError)
        Me.Controls.Add(Me.grpSkinSet)
        Me.Controls.Add(Me.cboOwner)
        Me.Controls.Add(Me.btnClearKilledPilots)
        Me.Controls.Add(Me.btnClearUsedPilots)
        Me.Controls.Add(Me.btnClearSchedule)
        Me.Controls.Add(Me.btnResupply)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me.chbStoresAll)
        Me.Controls.Add(Me.lblSchedule)
        Me.Controls.Add(Me.lblStores)
        Me.Controls.Add(Me.lblRoster1)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.lblAircraft)
        Me.Controls.Add(Me.numPatch)
        Me.Controls.Add(Me.picPilot)
        Me.Controls.Add(Me.lblPatchName)
        Me.Controls.Add(Me.picPatch)
        Me.Controls.Add(Me.lblTotalPilots)
        Me.Controls.Add(Me.lblAcTotal)
        Me.Controls.Add(Me.lblSquadPatch)
        Me.Controls.Add(Me.lblAirbase)
        Me.Controls.Add(Me.grpStatistics)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.dgvRoster)
        Me.Controls.Add(Me.dgvPilots)
        Me.Controls.Add(Me.dgvStores)
        Me.Controls.Add(Me.dgvSchedule)
        Me.Controls.Add(Me.grpChange)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSquadron"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Squadron"
        Me.grpStatistics.ResumeLayout(False)
        Me.grpStatistics.PerformLayout()
        Me.grpRetaskTime.ResumeLayout(False)
        Me.grpRetaskTime.PerformLayout()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPilots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvStores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPilot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChange.ResumeLayout(False)
        Me.grpChange.PerformLayout()
        CType(Me.numTexSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInformation.ResumeLayout(False)
        Me.grpInformation.PerformLayout()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSkinSet.ResumeLayout(False)
        CType(Me.picStoresError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCampSpecificRating, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
