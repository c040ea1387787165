Namespace MissionCommander
Partial Class fclsAddBattalion
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboObjectives = New System.Windows.Forms.ComboBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblObjective = New System.Windows.Forms.Label()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblNameInfo = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.numYearSelected = New System.Windows.Forms.NumericUpDown()
        Me.chbYearFilter = New System.Windows.Forms.CheckBox()
        Me.lblInService = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.numNameRandome = New System.Windows.Forms.NumericUpDown()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.lblSamCapable = New System.Windows.Forms.Label()
        Me.grpAaa = New System.Windows.Forms.GroupBox()
        Me.lblAaaSupVehVal = New System.Windows.Forms.Label()
        Me.lblAaaRadVehVal = New System.Windows.Forms.Label()
        Me.lblAaaVehVal = New System.Windows.Forms.Label()
        Me.lblAaaVeh = New System.Windows.Forms.Label()
        Me.lblAaaRadVeh = New System.Windows.Forms.Label()
        Me.lblAaaSupVeh = New System.Windows.Forms.Label()
        Me.lblAaaSupPtVal = New System.Windows.Forms.Label()
        Me.lblAaaRadPtVal = New System.Windows.Forms.Label()
        Me.lblAaaPtVal = New System.Windows.Forms.Label()
        Me.lblAaaPt = New System.Windows.Forms.Label()
        Me.lblAaaRadPt = New System.Windows.Forms.Label()
        Me.lblAaaSupPt = New System.Windows.Forms.Label()
        Me.grpSam = New System.Windows.Forms.GroupBox()
        Me.lblSamSupVehVal = New System.Windows.Forms.Label()
        Me.lblSamRadVehVal = New System.Windows.Forms.Label()
        Me.lblSamVehVal = New System.Windows.Forms.Label()
        Me.lblSamVeh = New System.Windows.Forms.Label()
        Me.lblSamRadVeh = New System.Windows.Forms.Label()
        Me.lblSamSupVeh = New System.Windows.Forms.Label()
        Me.lblSamSupPtVal = New System.Windows.Forms.Label()
        Me.lblSamRadPtVal = New System.Windows.Forms.Label()
        Me.lblSamPtVal = New System.Windows.Forms.Label()
        Me.lblSamPt = New System.Windows.Forms.Label()
        Me.lblSamRadPt = New System.Windows.Forms.Label()
        Me.lblSamSupPt = New System.Windows.Forms.Label()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.cboOrders = New System.Windows.Forms.ComboBox()
        Me.numName = New System.Windows.Forms.NumericUpDown()
        Me.lblDivInfo = New System.Windows.Forms.Label()
        Me.numDivision = New System.Windows.Forms.NumericUpDown()
        Me.lblDiv = New System.Windows.Forms.Label()
        Me.lblBatType = New System.Windows.Forms.Label()
        Me.lblLocY = New System.Windows.Forms.Label()
        Me.lblLocationY = New System.Windows.Forms.Label()
        Me.lblLocX = New System.Windows.Forms.Label()
        Me.lblLocationX = New System.Windows.Forms.Label()
        Me.lblPosY = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.lblPosX = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grpAirports = New System.Windows.Forms.GroupBox()
        Me.chbHighwayStrips = New System.Windows.Forms.CheckBox()
        Me.chbAirports = New System.Windows.Forms.CheckBox()
        Me.chbNames = New System.Windows.Forms.CheckBox()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.grpNaval = New System.Windows.Forms.GroupBox()
        Me.chbMaritimePatrol = New System.Windows.Forms.CheckBox()
        Me.chbPort = New System.Windows.Forms.CheckBox()
        Me.grpInfrastructure = New System.Windows.Forms.GroupBox()
        Me.chbBridge = New System.Windows.Forms.CheckBox()
        Me.grpCommand = New System.Windows.Forms.GroupBox()
        Me.chbRadioTower = New System.Windows.Forms.CheckBox()
        Me.chbCCC = New System.Windows.Forms.CheckBox()
        Me.grpLogistic = New System.Windows.Forms.GroupBox()
        Me.chbDepot = New System.Windows.Forms.CheckBox()
        Me.grpCity = New System.Windows.Forms.GroupBox()
        Me.chbVillage = New System.Windows.Forms.CheckBox()
        Me.chbTown = New System.Windows.Forms.CheckBox()
        Me.chbCity = New System.Windows.Forms.CheckBox()
        Me.grpPower = New System.Windows.Forms.GroupBox()
        Me.chbNuclearPlant = New System.Windows.Forms.CheckBox()
        Me.chbPowerPlant = New System.Windows.Forms.CheckBox()
        Me.grpAirDefence = New System.Windows.Forms.GroupBox()
        Me.chbAirDefence = New System.Windows.Forms.CheckBox()
        Me.chbRadar = New System.Windows.Forms.CheckBox()
        Me.grpArmy = New System.Windows.Forms.GroupBox()
        Me.chbFortification = New System.Windows.Forms.CheckBox()
        Me.chbHarts = New System.Windows.Forms.CheckBox()
        Me.chbArmyBase = New System.Windows.Forms.CheckBox()
        Me.grpFactory = New System.Windows.Forms.GroupBox()
        Me.chbRefinery = New System.Windows.Forms.CheckBox()
        Me.chbFactory = New System.Windows.Forms.CheckBox()
        Me.chbChemical = New System.Windows.Forms.CheckBox()
        Me.dgvRoster = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chbAllObjectives = New System.Windows.Forms.CheckBox()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.cntAddBatMap = New MissionCommander.cntImageControl()
        Me.ttpVehicle = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblYellowExplained = New System.Windows.Forms.Label()
        Me.lblColorYellow = New System.Windows.Forms.Label()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptions.SuspendLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameRandome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAaa.SuspendLayout()
        Me.grpSam.SuspendLayout()
        CType(Me.numName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAirports.SuspendLayout()
        Me.grpNaval.SuspendLayout()
        Me.grpInfrastructure.SuspendLayout()
        Me.grpCommand.SuspendLayout()
        Me.grpLogistic.SuspendLayout()
        Me.grpCity.SuspendLayout()
        Me.grpPower.SuspendLayout()
        Me.grpAirDefence.SuspendLayout()
        Me.grpArmy.SuspendLayout()
        Me.grpFactory.SuspendLayout()
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(1375, 914)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(91, 31)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "OK"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1233, 914)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(91, 31)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboObjectives
        '
        Me.cboObjectives.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboObjectives.FormattingEnabled = True
        Me.cboObjectives.Location = New System.Drawing.Point(140, 143)
        Me.cboObjectives.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboObjectives.Name = "cboObjectives"
        Me.cboObjectives.Size = New System.Drawing.Size(512, 33)
        Me.cboObjectives.TabIndex = 2
        '
        'cboType
        '
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(140, 104)
        Me.cboType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(512, 33)
        Me.cboType.TabIndex = 1
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(14, 108)
        Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(60, 25)
        Me.lblType.TabIndex = 124
        Me.lblType.Text = "Type"
        '
        'lblObjective
        '
        Me.lblObjective.AutoSize = True
        Me.lblObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjective.Location = New System.Drawing.Point(14, 146)
        Me.lblObjective.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjective.Name = "lblObjective"
        Me.lblObjective.Size = New System.Drawing.Size(102, 25)
        Me.lblObjective.TabIndex = 125
        Me.lblObjective.Text = "Objective"
        '
        'picFlag
        '
        Me.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(20, 276)
        Me.picFlag.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(68, 43)
        Me.picFlag.TabIndex = 127
        Me.picFlag.TabStop = False
        '
        'cboCountry
        '
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(140, 280)
        Me.cboCountry.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(186, 33)
        Me.cboCountry.TabIndex = 3
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(15, 331)
        Me.lblName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 25)
        Me.lblName.TabIndex = 129
        Me.lblName.Text = "Name"
        '
        'lblNameInfo
        '
        Me.lblNameInfo.AutoSize = True
        Me.lblNameInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameInfo.Location = New System.Drawing.Point(208, 331)
        Me.lblNameInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNameInfo.Name = "lblNameInfo"
        Me.lblNameInfo.Size = New System.Drawing.Size(30, 25)
        Me.lblNameInfo.TabIndex = 131
        Me.lblNameInfo.Text = "th"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.numYearSelected)
        Me.grpOptions.Controls.Add(Me.chbYearFilter)
        Me.grpOptions.Controls.Add(Me.lblInService)
        Me.grpOptions.Controls.Add(Me.lblDescription)
        Me.grpOptions.Controls.Add(Me.numNameRandome)
        Me.grpOptions.Controls.Add(Me.cboFilter)
        Me.grpOptions.Controls.Add(Me.lblFilter)
        Me.grpOptions.Controls.Add(Me.lblSamCapable)
        Me.grpOptions.Controls.Add(Me.grpAaa)
        Me.grpOptions.Controls.Add(Me.grpSam)
        Me.grpOptions.Controls.Add(Me.lblOrders)
        Me.grpOptions.Controls.Add(Me.cboOrders)
        Me.grpOptions.Controls.Add(Me.numName)
        Me.grpOptions.Controls.Add(Me.lblDivInfo)
        Me.grpOptions.Controls.Add(Me.numDivision)
        Me.grpOptions.Controls.Add(Me.lblDiv)
        Me.grpOptions.Controls.Add(Me.lblBatType)
        Me.grpOptions.Controls.Add(Me.lblLocY)
        Me.grpOptions.Controls.Add(Me.lblLocationY)
        Me.grpOptions.Controls.Add(Me.lblLocX)
        Me.grpOptions.Controls.Add(Me.lblLocationX)
        Me.grpOptions.Controls.Add(Me.cboType)
        Me.grpOptions.Controls.Add(Me.cboObjectives)
        Me.grpOptions.Controls.Add(Me.lblType)
        Me.grpOptions.Controls.Add(Me.lblObjective)
        Me.grpOptions.Controls.Add(Me.picFlag)
        Me.grpOptions.Controls.Add(Me.cboCountry)
        Me.grpOptions.Controls.Add(Me.lblName)
        Me.grpOptions.Controls.Add(Me.lblNameInfo)
        Me.grpOptions.ForeColor = System.Drawing.Color.Black
        Me.grpOptions.Location = New System.Drawing.Point(788, 15)
        Me.grpOptions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpOptions.Size = New System.Drawing.Size(679, 485)
        Me.grpOptions.TabIndex = 493
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'numYearSelected
        '
        Me.numYearSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numYearSelected.Location = New System.Drawing.Point(140, 30)
        Me.numYearSelected.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearSelected.Minimum = New Decimal(New Integer() {1945, 0, 0, 0})
        Me.numYearSelected.Name = "numYearSelected"
        Me.numYearSelected.Size = New System.Drawing.Size(75, 29)
        Me.numYearSelected.TabIndex = 168
        Me.numYearSelected.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'chbYearFilter
        '
        Me.chbYearFilter.AutoSize = True
        Me.chbYearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbYearFilter.Location = New System.Drawing.Point(20, 31)
        Me.chbYearFilter.Name = "chbYearFilter"
        Me.chbYearFilter.Size = New System.Drawing.Size(72, 28)
        Me.chbYearFilter.TabIndex = 167
        Me.chbYearFilter.Text = "Year"
        Me.chbYearFilter.UseVisualStyleBackColor = True
        '
        'lblInService
        '
        Me.lblInService.Location = New System.Drawing.Point(137, 199)
        Me.lblInService.Name = "lblInService"
        Me.lblInService.Size = New System.Drawing.Size(515, 20)
        Me.lblInService.TabIndex = 166
        Me.lblInService.Text = "lblInService"
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(137, 179)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(515, 20)
        Me.lblDescription.TabIndex = 165
        Me.lblDescription.Text = "lblDescription"
        '
        'numNameRandome
        '
        Me.numNameRandome.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numNameRandome.Location = New System.Drawing.Point(246, 364)
        Me.numNameRandome.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numNameRandome.Name = "numNameRandome"
        Me.numNameRandome.Size = New System.Drawing.Size(66, 29)
        Me.numNameRandome.TabIndex = 163
        Me.numNameRandome.Value = New Decimal(New Integer() {1234, 0, 0, 0})
        '
        'cboFilter
        '
        Me.cboFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Location = New System.Drawing.Point(140, 65)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(512, 33)
        Me.cboFilter.TabIndex = 163
        '
        'lblFilter
        '
        Me.lblFilter.AutoSize = True
        Me.lblFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.Location = New System.Drawing.Point(14, 69)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(60, 25)
        Me.lblFilter.TabIndex = 164
        Me.lblFilter.Text = "Filter"
        '
        'lblSamCapable
        '
        Me.lblSamCapable.Location = New System.Drawing.Point(377, 239)
        Me.lblSamCapable.Name = "lblSamCapable"
        Me.lblSamCapable.Size = New System.Drawing.Size(275, 20)
        Me.lblSamCapable.TabIndex = 162
        Me.lblSamCapable.Text = "Obj is SAM capable:"
        '
        'grpAaa
        '
        Me.grpAaa.Controls.Add(Me.lblAaaSupVehVal)
        Me.grpAaa.Controls.Add(Me.lblAaaRadVehVal)
        Me.grpAaa.Controls.Add(Me.lblAaaVehVal)
        Me.grpAaa.Controls.Add(Me.lblAaaVeh)
        Me.grpAaa.Controls.Add(Me.lblAaaRadVeh)
        Me.grpAaa.Controls.Add(Me.lblAaaSupVeh)
        Me.grpAaa.Controls.Add(Me.lblAaaSupPtVal)
        Me.grpAaa.Controls.Add(Me.lblAaaRadPtVal)
        Me.grpAaa.Controls.Add(Me.lblAaaPtVal)
        Me.grpAaa.Controls.Add(Me.lblAaaPt)
        Me.grpAaa.Controls.Add(Me.lblAaaRadPt)
        Me.grpAaa.Controls.Add(Me.lblAaaSupPt)
        Me.grpAaa.Location = New System.Drawing.Point(399, 355)
        Me.grpAaa.Name = "grpAaa"
        Me.grpAaa.Size = New System.Drawing.Size(279, 85)
        Me.grpAaa.TabIndex = 161
        Me.grpAaa.TabStop = False
        Me.grpAaa.Text = "AAA"
        '
        'lblAaaSupVehVal
        '
        Me.lblAaaSupVehVal.Location = New System.Drawing.Point(243, 58)
        Me.lblAaaSupVehVal.Name = "lblAaaSupVehVal"
        Me.lblAaaSupVehVal.Size = New System.Drawing.Size(26, 20)
        Me.lblAaaSupVehVal.TabIndex = 171
        Me.lblAaaSupVehVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaRadVehVal
        '
        Me.lblAaaRadVehVal.Location = New System.Drawing.Point(243, 40)
        Me.lblAaaRadVehVal.Name = "lblAaaRadVehVal"
        Me.lblAaaRadVehVal.Size = New System.Drawing.Size(26, 20)
        Me.lblAaaRadVehVal.TabIndex = 170
        Me.lblAaaRadVehVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaVehVal
        '
        Me.lblAaaVehVal.Location = New System.Drawing.Point(243, 20)
        Me.lblAaaVehVal.Name = "lblAaaVehVal"
        Me.lblAaaVehVal.Size = New System.Drawing.Size(26, 20)
        Me.lblAaaVehVal.TabIndex = 169
        Me.lblAaaVehVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaVeh
        '
        Me.lblAaaVeh.Location = New System.Drawing.Point(142, 20)
        Me.lblAaaVeh.Name = "lblAaaVeh"
        Me.lblAaaVeh.Size = New System.Drawing.Size(100, 20)
        Me.lblAaaVeh.TabIndex = 167
        Me.lblAaaVeh.Text = "AAA Veh:"
        Me.lblAaaVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaRadVeh
        '
        Me.lblAaaRadVeh.Location = New System.Drawing.Point(142, 40)
        Me.lblAaaRadVeh.Name = "lblAaaRadVeh"
        Me.lblAaaRadVeh.Size = New System.Drawing.Size(100, 20)
        Me.lblAaaRadVeh.TabIndex = 166
        Me.lblAaaRadVeh.Text = "Radar Veh:"
        Me.lblAaaRadVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaSupVeh
        '
        Me.lblAaaSupVeh.Location = New System.Drawing.Point(142, 60)
        Me.lblAaaSupVeh.Name = "lblAaaSupVeh"
        Me.lblAaaSupVeh.Size = New System.Drawing.Size(100, 20)
        Me.lblAaaSupVeh.TabIndex = 168
        Me.lblAaaSupVeh.Text = "Support Veh:"
        Me.lblAaaSupVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaSupPtVal
        '
        Me.lblAaaSupPtVal.Location = New System.Drawing.Point(107, 57)
        Me.lblAaaSupPtVal.Name = "lblAaaSupPtVal"
        Me.lblAaaSupPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblAaaSupPtVal.TabIndex = 162
        Me.lblAaaSupPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaRadPtVal
        '
        Me.lblAaaRadPtVal.Location = New System.Drawing.Point(107, 38)
        Me.lblAaaRadPtVal.Name = "lblAaaRadPtVal"
        Me.lblAaaRadPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblAaaRadPtVal.TabIndex = 161
        Me.lblAaaRadPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaPtVal
        '
        Me.lblAaaPtVal.Location = New System.Drawing.Point(107, 19)
        Me.lblAaaPtVal.Name = "lblAaaPtVal"
        Me.lblAaaPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblAaaPtVal.TabIndex = 160
        Me.lblAaaPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaPt
        '
        Me.lblAaaPt.Location = New System.Drawing.Point(6, 18)
        Me.lblAaaPt.Name = "lblAaaPt"
        Me.lblAaaPt.Size = New System.Drawing.Size(100, 20)
        Me.lblAaaPt.TabIndex = 158
        Me.lblAaaPt.Text = "AAA spots:"
        Me.lblAaaPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaRadPt
        '
        Me.lblAaaRadPt.Location = New System.Drawing.Point(6, 38)
        Me.lblAaaRadPt.Name = "lblAaaRadPt"
        Me.lblAaaRadPt.Size = New System.Drawing.Size(100, 20)
        Me.lblAaaRadPt.TabIndex = 157
        Me.lblAaaRadPt.Text = "Radar spots:"
        Me.lblAaaRadPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAaaSupPt
        '
        Me.lblAaaSupPt.Location = New System.Drawing.Point(6, 58)
        Me.lblAaaSupPt.Name = "lblAaaSupPt"
        Me.lblAaaSupPt.Size = New System.Drawing.Size(100, 20)
        Me.lblAaaSupPt.TabIndex = 159
        Me.lblAaaSupPt.Text = "Support spots:"
        Me.lblAaaSupPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpSam
        '
        Me.grpSam.Controls.Add(Me.lblSamSupVehVal)
        Me.grpSam.Controls.Add(Me.lblSamRadVehVal)
        Me.grpSam.Controls.Add(Me.lblSamVehVal)
        Me.grpSam.Controls.Add(Me.lblSamVeh)
        Me.grpSam.Controls.Add(Me.lblSamRadVeh)
        Me.grpSam.Controls.Add(Me.lblSamSupVeh)
        Me.grpSam.Controls.Add(Me.lblSamSupPtVal)
        Me.grpSam.Controls.Add(Me.lblSamRadPtVal)
        Me.grpSam.Controls.Add(Me.lblSamPtVal)
        Me.grpSam.Controls.Add(Me.lblSamPt)
        Me.grpSam.Controls.Add(Me.lblSamRadPt)
        Me.grpSam.Controls.Add(Me.lblSamSupPt)
        Me.grpSam.Location = New System.Drawing.Point(399, 262)
        Me.grpSam.Name = "grpSam"
        Me.grpSam.Size = New System.Drawing.Size(279, 87)
        Me.grpSam.TabIndex = 160
        Me.grpSam.TabStop = False
        Me.grpSam.Text = "SAM"
        '
        'lblSamSupVehVal
        '
        Me.lblSamSupVehVal.Location = New System.Drawing.Point(243, 57)
        Me.lblSamSupVehVal.Name = "lblSamSupVehVal"
        Me.lblSamSupVehVal.Size = New System.Drawing.Size(26, 20)
        Me.lblSamSupVehVal.TabIndex = 165
        Me.lblSamSupVehVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamRadVehVal
        '
        Me.lblSamRadVehVal.Location = New System.Drawing.Point(243, 39)
        Me.lblSamRadVehVal.Name = "lblSamRadVehVal"
        Me.lblSamRadVehVal.Size = New System.Drawing.Size(26, 20)
        Me.lblSamRadVehVal.TabIndex = 164
        Me.lblSamRadVehVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamVehVal
        '
        Me.lblSamVehVal.Location = New System.Drawing.Point(243, 19)
        Me.lblSamVehVal.Name = "lblSamVehVal"
        Me.lblSamVehVal.Size = New System.Drawing.Size(26, 20)
        Me.lblSamVehVal.TabIndex = 163
        Me.lblSamVehVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamVeh
        '
        Me.lblSamVeh.Location = New System.Drawing.Point(142, 19)
        Me.lblSamVeh.Name = "lblSamVeh"
        Me.lblSamVeh.Size = New System.Drawing.Size(100, 20)
        Me.lblSamVeh.TabIndex = 161
        Me.lblSamVeh.Text = "SAM Veh:"
        Me.lblSamVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamRadVeh
        '
        Me.lblSamRadVeh.Location = New System.Drawing.Point(142, 39)
        Me.lblSamRadVeh.Name = "lblSamRadVeh"
        Me.lblSamRadVeh.Size = New System.Drawing.Size(100, 20)
        Me.lblSamRadVeh.TabIndex = 160
        Me.lblSamRadVeh.Text = "Radar Veh:"
        Me.lblSamRadVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamSupVeh
        '
        Me.lblSamSupVeh.Location = New System.Drawing.Point(142, 59)
        Me.lblSamSupVeh.Name = "lblSamSupVeh"
        Me.lblSamSupVeh.Size = New System.Drawing.Size(100, 20)
        Me.lblSamSupVeh.TabIndex = 162
        Me.lblSamSupVeh.Text = "Support Veh:"
        Me.lblSamSupVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamSupPtVal
        '
        Me.lblSamSupPtVal.Location = New System.Drawing.Point(107, 57)
        Me.lblSamSupPtVal.Name = "lblSamSupPtVal"
        Me.lblSamSupPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblSamSupPtVal.TabIndex = 159
        Me.lblSamSupPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamRadPtVal
        '
        Me.lblSamRadPtVal.Location = New System.Drawing.Point(107, 39)
        Me.lblSamRadPtVal.Name = "lblSamRadPtVal"
        Me.lblSamRadPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblSamRadPtVal.TabIndex = 158
        Me.lblSamRadPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamPtVal
        '
        Me.lblSamPtVal.Location = New System.Drawing.Point(107, 19)
        Me.lblSamPtVal.Name = "lblSamPtVal"
        Me.lblSamPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblSamPtVal.TabIndex = 157
        Me.lblSamPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamPt
        '
        Me.lblSamPt.Location = New System.Drawing.Point(6, 19)
        Me.lblSamPt.Name = "lblSamPt"
        Me.lblSamPt.Size = New System.Drawing.Size(100, 20)
        Me.lblSamPt.TabIndex = 155
        Me.lblSamPt.Text = "SAM spots:"
        Me.lblSamPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamRadPt
        '
        Me.lblSamRadPt.Location = New System.Drawing.Point(6, 39)
        Me.lblSamRadPt.Name = "lblSamRadPt"
        Me.lblSamRadPt.Size = New System.Drawing.Size(100, 20)
        Me.lblSamRadPt.TabIndex = 154
        Me.lblSamRadPt.Text = "Radar spots:"
        Me.lblSamRadPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSamSupPt
        '
        Me.lblSamSupPt.Location = New System.Drawing.Point(6, 59)
        Me.lblSamSupPt.Name = "lblSamSupPt"
        Me.lblSamSupPt.Size = New System.Drawing.Size(100, 20)
        Me.lblSamSupPt.TabIndex = 156
        Me.lblSamSupPt.Text = "Support spots:"
        Me.lblSamSupPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOrders
        '
        Me.lblOrders.AutoSize = True
        Me.lblOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrders.Location = New System.Drawing.Point(15, 403)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Size = New System.Drawing.Size(77, 25)
        Me.lblOrders.TabIndex = 152
        Me.lblOrders.Text = "Orders"
        '
        'cboOrders
        '
        Me.cboOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOrders.FormattingEnabled = True
        Me.cboOrders.Location = New System.Drawing.Point(140, 400)
        Me.cboOrders.Name = "cboOrders"
        Me.cboOrders.Size = New System.Drawing.Size(156, 33)
        Me.cboOrders.TabIndex = 7
        '
        'numName
        '
        Me.numName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numName.Location = New System.Drawing.Point(140, 331)
        Me.numName.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numName.Name = "numName"
        Me.numName.Size = New System.Drawing.Size(66, 29)
        Me.numName.TabIndex = 5
        Me.numName.Value = New Decimal(New Integer() {1234, 0, 0, 0})
        '
        'lblDivInfo
        '
        Me.lblDivInfo.AutoSize = True
        Me.lblDivInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivInfo.Location = New System.Drawing.Point(209, 366)
        Me.lblDivInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDivInfo.Name = "lblDivInfo"
        Me.lblDivInfo.Size = New System.Drawing.Size(30, 25)
        Me.lblDivInfo.TabIndex = 149
        Me.lblDivInfo.Text = "th"
        '
        'numDivision
        '
        Me.numDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDivision.Location = New System.Drawing.Point(140, 365)
        Me.numDivision.Name = "numDivision"
        Me.numDivision.Size = New System.Drawing.Size(66, 29)
        Me.numDivision.TabIndex = 6
        '
        'lblDiv
        '
        Me.lblDiv.AutoSize = True
        Me.lblDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiv.Location = New System.Drawing.Point(15, 370)
        Me.lblDiv.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDiv.Name = "lblDiv"
        Me.lblDiv.Size = New System.Drawing.Size(88, 25)
        Me.lblDiv.TabIndex = 147
        Me.lblDiv.Text = "Division"
        '
        'lblBatType
        '
        Me.lblBatType.AutoSize = True
        Me.lblBatType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatType.Location = New System.Drawing.Point(234, 331)
        Me.lblBatType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBatType.Name = "lblBatType"
        Me.lblBatType.Size = New System.Drawing.Size(92, 25)
        Me.lblBatType.TabIndex = 145
        Me.lblBatType.Text = "BatType"
        '
        'lblLocY
        '
        Me.lblLocY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocY.Location = New System.Drawing.Point(289, 240)
        Me.lblLocY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLocY.Name = "lblLocY"
        Me.lblLocY.Size = New System.Drawing.Size(74, 30)
        Me.lblLocY.TabIndex = 144
        Me.lblLocY.Text = "0"
        '
        'lblLocationY
        '
        Me.lblLocationY.AutoSize = True
        Me.lblLocationY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationY.Location = New System.Drawing.Point(253, 241)
        Me.lblLocationY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLocationY.Name = "lblLocationY"
        Me.lblLocationY.Size = New System.Drawing.Size(27, 25)
        Me.lblLocationY.TabIndex = 143
        Me.lblLocationY.Text = "Y"
        '
        'lblLocX
        '
        Me.lblLocX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocX.Location = New System.Drawing.Point(164, 240)
        Me.lblLocX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLocX.Name = "lblLocX"
        Me.lblLocX.Size = New System.Drawing.Size(74, 30)
        Me.lblLocX.TabIndex = 142
        Me.lblLocX.Text = "0"
        '
        'lblLocationX
        '
        Me.lblLocationX.AutoSize = True
        Me.lblLocationX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationX.Location = New System.Drawing.Point(14, 240)
        Me.lblLocationX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLocationX.Name = "lblLocationX"
        Me.lblLocationX.Size = New System.Drawing.Size(114, 25)
        Me.lblLocationX.TabIndex = 141
        Me.lblLocationX.Text = "Location X"
        '
        'lblPosY
        '
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(102, 781)
        Me.lblPosY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(43, 20)
        Me.lblPosY.TabIndex = 498
        Me.lblPosY.Text = "lblPosY"
        '
        'lblCoordinates
        '
        Me.lblCoordinates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordinates.Location = New System.Drawing.Point(428, 781)
        Me.lblCoordinates.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(185, 20)
        Me.lblCoordinates.TabIndex = 497
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblFeet
        '
        Me.lblFeet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeet.Location = New System.Drawing.Point(208, 781)
        Me.lblFeet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(178, 20)
        Me.lblFeet.TabIndex = 496
        Me.lblFeet.Text = "lblFeet"
        '
        'lblPosX
        '
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(33, 781)
        Me.lblPosX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(43, 20)
        Me.lblPosX.TabIndex = 495
        Me.lblPosX.Text = "lblPosX"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Khaki
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(53, 53)
        Me.lblInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(29, 16)
        Me.lblInfo.TabIndex = 499
        Me.lblInfo.Text = "Info"
        Me.lblInfo.Visible = False
        '
        'grpAirports
        '
        Me.grpAirports.Controls.Add(Me.chbHighwayStrips)
        Me.grpAirports.Controls.Add(Me.chbAirports)
        Me.grpAirports.ForeColor = System.Drawing.Color.Black
        Me.grpAirports.Location = New System.Drawing.Point(787, 537)
        Me.grpAirports.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpAirports.Name = "grpAirports"
        Me.grpAirports.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpAirports.Size = New System.Drawing.Size(132, 80)
        Me.grpAirports.TabIndex = 501
        Me.grpAirports.TabStop = False
        Me.grpAirports.Text = "Airports"
        '
        'chbHighwayStrips
        '
        Me.chbHighwayStrips.Checked = True
        Me.chbHighwayStrips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHighwayStrips.Location = New System.Drawing.Point(10, 51)
        Me.chbHighwayStrips.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbHighwayStrips.Name = "chbHighwayStrips"
        Me.chbHighwayStrips.Size = New System.Drawing.Size(120, 22)
        Me.chbHighwayStrips.TabIndex = 82
        Me.chbHighwayStrips.Text = "Highway Strip"
        Me.chbHighwayStrips.UseVisualStyleBackColor = True
        '
        'chbAirports
        '
        Me.chbAirports.Checked = True
        Me.chbAirports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirports.Location = New System.Drawing.Point(10, 24)
        Me.chbAirports.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbAirports.Name = "chbAirports"
        Me.chbAirports.Size = New System.Drawing.Size(105, 22)
        Me.chbAirports.TabIndex = 81
        Me.chbAirports.Text = "Airbase"
        Me.chbAirports.UseVisualStyleBackColor = True
        '
        'chbNames
        '
        Me.chbNames.AutoSize = True
        Me.chbNames.Checked = True
        Me.chbNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbNames.Location = New System.Drawing.Point(978, 513)
        Me.chbNames.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbNames.Name = "chbNames"
        Me.chbNames.Size = New System.Drawing.Size(99, 17)
        Me.chbNames.TabIndex = 500
        Me.chbNames.Text = "Show Names"
        Me.chbNames.UseVisualStyleBackColor = True
        '
        'btnViewModel
        '
        Me.btnViewModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewModel.Location = New System.Drawing.Point(1061, 827)
        Me.btnViewModel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(140, 26)
        Me.btnViewModel.TabIndex = 504
        Me.btnViewModel.Text = "View 3D Model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'grpNaval
        '
        Me.grpNaval.Controls.Add(Me.chbMaritimePatrol)
        Me.grpNaval.Controls.Add(Me.chbPort)
        Me.grpNaval.ForeColor = System.Drawing.Color.Black
        Me.grpNaval.Location = New System.Drawing.Point(927, 741)
        Me.grpNaval.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpNaval.Name = "grpNaval"
        Me.grpNaval.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpNaval.Size = New System.Drawing.Size(126, 80)
        Me.grpNaval.TabIndex = 512
        Me.grpNaval.TabStop = False
        Me.grpNaval.Text = "Naval"
        '
        'chbMaritimePatrol
        '
        Me.chbMaritimePatrol.Location = New System.Drawing.Point(10, 51)
        Me.chbMaritimePatrol.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbMaritimePatrol.Name = "chbMaritimePatrol"
        Me.chbMaritimePatrol.Size = New System.Drawing.Size(99, 22)
        Me.chbMaritimePatrol.TabIndex = 487
        Me.chbMaritimePatrol.Text = "Maritime Patrol"
        Me.chbMaritimePatrol.UseVisualStyleBackColor = True
        '
        'chbPort
        '
        Me.chbPort.Location = New System.Drawing.Point(10, 24)
        Me.chbPort.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbPort.Name = "chbPort"
        Me.chbPort.Size = New System.Drawing.Size(99, 22)
        Me.chbPort.TabIndex = 485
        Me.chbPort.Text = "Port"
        Me.chbPort.UseVisualStyleBackColor = True
        '
        'grpInfrastructure
        '
        Me.grpInfrastructure.Controls.Add(Me.chbBridge)
        Me.grpInfrastructure.ForeColor = System.Drawing.Color.Black
        Me.grpInfrastructure.Location = New System.Drawing.Point(787, 825)
        Me.grpInfrastructure.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpInfrastructure.Name = "grpInfrastructure"
        Me.grpInfrastructure.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpInfrastructure.Size = New System.Drawing.Size(134, 80)
        Me.grpInfrastructure.TabIndex = 511
        Me.grpInfrastructure.TabStop = False
        Me.grpInfrastructure.Text = "Infrastructure"
        '
        'chbBridge
        '
        Me.chbBridge.Location = New System.Drawing.Point(10, 24)
        Me.chbBridge.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbBridge.Name = "chbBridge"
        Me.chbBridge.Size = New System.Drawing.Size(113, 22)
        Me.chbBridge.TabIndex = 482
        Me.chbBridge.Text = "Bridge"
        Me.chbBridge.UseVisualStyleBackColor = True
        '
        'grpCommand
        '
        Me.grpCommand.Controls.Add(Me.chbRadioTower)
        Me.grpCommand.Controls.Add(Me.chbCCC)
        Me.grpCommand.ForeColor = System.Drawing.Color.Black
        Me.grpCommand.Location = New System.Drawing.Point(787, 739)
        Me.grpCommand.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpCommand.Name = "grpCommand"
        Me.grpCommand.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpCommand.Size = New System.Drawing.Size(134, 80)
        Me.grpCommand.TabIndex = 509
        Me.grpCommand.TabStop = False
        Me.grpCommand.Text = "CCC"
        '
        'chbRadioTower
        '
        Me.chbRadioTower.Location = New System.Drawing.Point(10, 51)
        Me.chbRadioTower.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbRadioTower.Name = "chbRadioTower"
        Me.chbRadioTower.Size = New System.Drawing.Size(107, 22)
        Me.chbRadioTower.TabIndex = 486
        Me.chbRadioTower.Text = "Radio Tower"
        Me.chbRadioTower.UseVisualStyleBackColor = True
        '
        'chbCCC
        '
        Me.chbCCC.Location = New System.Drawing.Point(10, 26)
        Me.chbCCC.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbCCC.Name = "chbCCC"
        Me.chbCCC.Size = New System.Drawing.Size(107, 22)
        Me.chbCCC.TabIndex = 484
        Me.chbCCC.Text = "CCC"
        Me.chbCCC.UseVisualStyleBackColor = True
        '
        'grpLogistic
        '
        Me.grpLogistic.Controls.Add(Me.chbDepot)
        Me.grpLogistic.ForeColor = System.Drawing.Color.Black
        Me.grpLogistic.Location = New System.Drawing.Point(1061, 741)
        Me.grpLogistic.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpLogistic.Name = "grpLogistic"
        Me.grpLogistic.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpLogistic.Size = New System.Drawing.Size(140, 80)
        Me.grpLogistic.TabIndex = 507
        Me.grpLogistic.TabStop = False
        Me.grpLogistic.Text = "Logistic"
        '
        'chbDepot
        '
        Me.chbDepot.Location = New System.Drawing.Point(10, 24)
        Me.chbDepot.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbDepot.Name = "chbDepot"
        Me.chbDepot.Size = New System.Drawing.Size(115, 22)
        Me.chbDepot.TabIndex = 86
        Me.chbDepot.Text = "Depot"
        Me.chbDepot.UseVisualStyleBackColor = True
        '
        'grpCity
        '
        Me.grpCity.Controls.Add(Me.chbVillage)
        Me.grpCity.Controls.Add(Me.chbTown)
        Me.grpCity.Controls.Add(Me.chbCity)
        Me.grpCity.ForeColor = System.Drawing.Color.Black
        Me.grpCity.Location = New System.Drawing.Point(1061, 623)
        Me.grpCity.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpCity.Name = "grpCity"
        Me.grpCity.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpCity.Size = New System.Drawing.Size(140, 110)
        Me.grpCity.TabIndex = 513
        Me.grpCity.TabStop = False
        Me.grpCity.Text = "City"
        '
        'chbVillage
        '
        Me.chbVillage.Location = New System.Drawing.Point(10, 80)
        Me.chbVillage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbVillage.Name = "chbVillage"
        Me.chbVillage.Size = New System.Drawing.Size(115, 22)
        Me.chbVillage.TabIndex = 485
        Me.chbVillage.Text = "Village"
        Me.chbVillage.UseVisualStyleBackColor = True
        '
        'chbTown
        '
        Me.chbTown.Location = New System.Drawing.Point(10, 51)
        Me.chbTown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbTown.Name = "chbTown"
        Me.chbTown.Size = New System.Drawing.Size(115, 22)
        Me.chbTown.TabIndex = 484
        Me.chbTown.Text = "Town"
        Me.chbTown.UseVisualStyleBackColor = True
        '
        'chbCity
        '
        Me.chbCity.Location = New System.Drawing.Point(10, 24)
        Me.chbCity.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbCity.Name = "chbCity"
        Me.chbCity.Size = New System.Drawing.Size(115, 22)
        Me.chbCity.TabIndex = 483
        Me.chbCity.Text = "City"
        Me.chbCity.UseVisualStyleBackColor = True
        '
        'grpPower
        '
        Me.grpPower.Controls.Add(Me.chbNuclearPlant)
        Me.grpPower.Controls.Add(Me.chbPowerPlant)
        Me.grpPower.ForeColor = System.Drawing.Color.Black
        Me.grpPower.Location = New System.Drawing.Point(1061, 537)
        Me.grpPower.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpPower.Name = "grpPower"
        Me.grpPower.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpPower.Size = New System.Drawing.Size(140, 80)
        Me.grpPower.TabIndex = 505
        Me.grpPower.TabStop = False
        Me.grpPower.Text = "Power Plants"
        '
        'chbNuclearPlant
        '
        Me.chbNuclearPlant.Location = New System.Drawing.Point(10, 51)
        Me.chbNuclearPlant.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbNuclearPlant.Name = "chbNuclearPlant"
        Me.chbNuclearPlant.Size = New System.Drawing.Size(115, 22)
        Me.chbNuclearPlant.TabIndex = 482
        Me.chbNuclearPlant.Text = "Nuclear Plant"
        Me.chbNuclearPlant.UseVisualStyleBackColor = True
        '
        'chbPowerPlant
        '
        Me.chbPowerPlant.Location = New System.Drawing.Point(10, 24)
        Me.chbPowerPlant.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbPowerPlant.Name = "chbPowerPlant"
        Me.chbPowerPlant.Size = New System.Drawing.Size(115, 22)
        Me.chbPowerPlant.TabIndex = 481
        Me.chbPowerPlant.Text = "Power Plant"
        Me.chbPowerPlant.UseVisualStyleBackColor = True
        '
        'grpAirDefence
        '
        Me.grpAirDefence.Controls.Add(Me.chbAirDefence)
        Me.grpAirDefence.Controls.Add(Me.chbRadar)
        Me.grpAirDefence.ForeColor = System.Drawing.Color.Black
        Me.grpAirDefence.Location = New System.Drawing.Point(927, 537)
        Me.grpAirDefence.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpAirDefence.Name = "grpAirDefence"
        Me.grpAirDefence.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpAirDefence.Size = New System.Drawing.Size(126, 80)
        Me.grpAirDefence.TabIndex = 510
        Me.grpAirDefence.TabStop = False
        Me.grpAirDefence.Text = "Air Defence"
        '
        'chbAirDefence
        '
        Me.chbAirDefence.Location = New System.Drawing.Point(10, 25)
        Me.chbAirDefence.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbAirDefence.Name = "chbAirDefence"
        Me.chbAirDefence.Size = New System.Drawing.Size(102, 22)
        Me.chbAirDefence.TabIndex = 82
        Me.chbAirDefence.Text = "Air Defence"
        Me.chbAirDefence.UseVisualStyleBackColor = True
        '
        'chbRadar
        '
        Me.chbRadar.Location = New System.Drawing.Point(10, 53)
        Me.chbRadar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbRadar.Name = "chbRadar"
        Me.chbRadar.Size = New System.Drawing.Size(99, 22)
        Me.chbRadar.TabIndex = 485
        Me.chbRadar.Text = "Radar"
        Me.chbRadar.UseVisualStyleBackColor = True
        '
        'grpArmy
        '
        Me.grpArmy.Controls.Add(Me.chbFortification)
        Me.grpArmy.Controls.Add(Me.chbHarts)
        Me.grpArmy.Controls.Add(Me.chbArmyBase)
        Me.grpArmy.ForeColor = System.Drawing.Color.Black
        Me.grpArmy.Location = New System.Drawing.Point(787, 623)
        Me.grpArmy.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpArmy.Name = "grpArmy"
        Me.grpArmy.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpArmy.Size = New System.Drawing.Size(134, 110)
        Me.grpArmy.TabIndex = 506
        Me.grpArmy.TabStop = False
        Me.grpArmy.Text = "Army"
        '
        'chbFortification
        '
        Me.chbFortification.Location = New System.Drawing.Point(10, 80)
        Me.chbFortification.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbFortification.Name = "chbFortification"
        Me.chbFortification.Size = New System.Drawing.Size(107, 22)
        Me.chbFortification.TabIndex = 85
        Me.chbFortification.Text = "Fortification"
        Me.chbFortification.UseVisualStyleBackColor = True
        '
        'chbHarts
        '
        Me.chbHarts.Location = New System.Drawing.Point(10, 51)
        Me.chbHarts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbHarts.Name = "chbHarts"
        Me.chbHarts.Size = New System.Drawing.Size(107, 22)
        Me.chbHarts.TabIndex = 84
        Me.chbHarts.Text = "HART"
        Me.chbHarts.UseVisualStyleBackColor = True
        '
        'chbArmyBase
        '
        Me.chbArmyBase.Location = New System.Drawing.Point(10, 24)
        Me.chbArmyBase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbArmyBase.Name = "chbArmyBase"
        Me.chbArmyBase.Size = New System.Drawing.Size(107, 22)
        Me.chbArmyBase.TabIndex = 83
        Me.chbArmyBase.Text = "Army Base"
        Me.chbArmyBase.UseVisualStyleBackColor = True
        '
        'grpFactory
        '
        Me.grpFactory.Controls.Add(Me.chbRefinery)
        Me.grpFactory.Controls.Add(Me.chbFactory)
        Me.grpFactory.Controls.Add(Me.chbChemical)
        Me.grpFactory.ForeColor = System.Drawing.Color.Black
        Me.grpFactory.Location = New System.Drawing.Point(927, 623)
        Me.grpFactory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpFactory.Name = "grpFactory"
        Me.grpFactory.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grpFactory.Size = New System.Drawing.Size(126, 110)
        Me.grpFactory.TabIndex = 508
        Me.grpFactory.TabStop = False
        Me.grpFactory.Text = "Factory"
        '
        'chbRefinery
        '
        Me.chbRefinery.Location = New System.Drawing.Point(10, 80)
        Me.chbRefinery.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbRefinery.Name = "chbRefinery"
        Me.chbRefinery.Size = New System.Drawing.Size(99, 22)
        Me.chbRefinery.TabIndex = 86
        Me.chbRefinery.Text = "Refinery"
        Me.chbRefinery.UseVisualStyleBackColor = True
        '
        'chbFactory
        '
        Me.chbFactory.Location = New System.Drawing.Point(10, 50)
        Me.chbFactory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbFactory.Name = "chbFactory"
        Me.chbFactory.Size = New System.Drawing.Size(99, 22)
        Me.chbFactory.TabIndex = 85
        Me.chbFactory.Text = "Factory"
        Me.chbFactory.UseVisualStyleBackColor = True
        '
        'chbChemical
        '
        Me.chbChemical.Location = New System.Drawing.Point(10, 24)
        Me.chbChemical.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbChemical.Name = "chbChemical"
        Me.chbChemical.Size = New System.Drawing.Size(99, 22)
        Me.chbChemical.TabIndex = 84
        Me.chbChemical.Text = "Chemical"
        Me.chbChemical.UseVisualStyleBackColor = True
        '
        'dgvRoster
        '
        Me.dgvRoster.AllowUserToAddRows = False
        Me.dgvRoster.AllowUserToDeleteRows = False
        Me.dgvRoster.AllowUserToResizeColumns = False
        Me.dgvRoster.AllowUserToResizeRows = False
        Me.dgvRoster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRoster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.dgvRoster.Location = New System.Drawing.Point(1213, 513)
        Me.dgvRoster.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgvRoster.Name = "dgvRoster"
        Me.dgvRoster.RowHeadersVisible = False
        Me.dgvRoster.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRoster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRoster.ShowCellToolTips = False
        Me.dgvRoster.Size = New System.Drawing.Size(258, 389)
        Me.dgvRoster.TabIndex = 514
        '
        'Column1
        '
        Me.Column1.HeaderText = "Nr"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 30
        '
        'Column2
        '
        Me.Column2.HeaderText = "Type"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 160
        '
        'Column3
        '
        Me.Column3.HeaderText = "Max"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 40
        '
        'Column4
        '
        Me.Column4.HeaderText = "T"
        Me.Column4.Name = "Column4"
        '
        'chbAllObjectives
        '
        Me.chbAllObjectives.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllObjectives.Location = New System.Drawing.Point(804, 506)
        Me.chbAllObjectives.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chbAllObjectives.Name = "chbAllObjectives"
        Me.chbAllObjectives.Size = New System.Drawing.Size(165, 28)
        Me.chbAllObjectives.TabIndex = 515
        Me.chbAllObjectives.Text = "All Objectives"
        Me.chbAllObjectives.UseVisualStyleBackColor = True
        '
        'lblX
        '
        Me.lblX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblX.Location = New System.Drawing.Point(13, 781)
        Me.lblX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(19, 20)
        Me.lblX.TabIndex = 516
        Me.lblX.Text = "X"
        '
        'lblY
        '
        Me.lblY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblY.Location = New System.Drawing.Point(83, 781)
        Me.lblY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(19, 20)
        Me.lblY.TabIndex = 517
        Me.lblY.Text = "Y"
        '
        'cntAddBatMap
        '
        Me.cntAddBatMap.Image = Nothing
        Me.cntAddBatMap.initialimage = Nothing
        Me.cntAddBatMap.Location = New System.Drawing.Point(13, 15)
        Me.cntAddBatMap.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cntAddBatMap.Name = "cntAddBatMap"
        Me.cntAddBatMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntAddBatMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntAddBatMap.PanMode = True
        Me.cntAddBatMap.ScrollbarsVisible = False
        Me.cntAddBatMap.Size = New System.Drawing.Size(760, 760)
        Me.cntAddBatMap.StretchImageToFit = False
        Me.cntAddBatMap.TabIndex = 494
        Me.cntAddBatMap.ZoomFactor = 0.29296875R
        Me.cntAddBatMap.ZoomLimit = 0.29296875R
        Me.cntAddBatMap.ZoomOnMouseWheel = True
        '
        'ttpVehicle
        '
        Me.ttpVehicle.AutoPopDelay = 3600000
        Me.ttpVehicle.InitialDelay = 500
        Me.ttpVehicle.ReshowDelay = 100
        '
        'lblYellowExplained
        '
        Me.lblYellowExplained.BackColor = System.Drawing.Color.Transparent
        Me.lblYellowExplained.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYellowExplained.Location = New System.Drawing.Point(1070, 885)
        Me.lblYellowExplained.Name = "lblYellowExplained"
        Me.lblYellowExplained.Size = New System.Drawing.Size(127, 16)
        Me.lblYellowExplained.TabIndex = 519
        Me.lblYellowExplained.Text = "Vehicle out of time frame"
        '
        'lblColorYellow
        '
        Me.lblColorYellow.BackColor = System.Drawing.Color.Yellow
        Me.lblColorYellow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorYellow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColorYellow.Location = New System.Drawing.Point(1110, 869)
        Me.lblColorYellow.Name = "lblColorYellow"
        Me.lblColorYellow.Size = New System.Drawing.Size(39, 16)
        Me.lblColorYellow.TabIndex = 518
        Me.lblColorYellow.Text = "Color"
        Me.lblColorYellow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fclsAddBattalion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1480, 957)
        Me.Controls.Add(Me.lblYellowExplained)
        Me.Controls.Add(Me.lblColorYellow)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.chbAllObjectives)
        Me.Controls.Add(Me.dgvRoster)
        Me.Controls.Add(Me.grpNaval)
        Me.Controls.Add(Me.grpInfrastructure)
        Me.Controls.Add(Me.grpCommand)
        Me.Controls.Add(Me.grpLogistic)
        Me.Controls.Add(Me.grpCity)
        Me.Controls.Add(Me.grpPower)
        Me.Controls.Add(Me.grpAirDefence)
        Me.Controls.Add(Me.grpArmy)
        Me.Controls.Add(Me.grpFactory)
        Me.Controls.Add(Me.btnViewModel)
        Me.Controls.Add(Me.grpAirports)
        Me.Controls.Add(Me.chbNames)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblPosY)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.lblPosX)
        Me.Controls.Add(Me.cntAddBatMap)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAddBattalion"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Battalion"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameRandome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAaa.ResumeLayout(False)
        Me.grpSam.ResumeLayout(False)
        CType(Me.numName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAirports.ResumeLayout(False)
        Me.grpNaval.ResumeLayout(False)
        Me.grpInfrastructure.ResumeLayout(False)
        Me.grpCommand.ResumeLayout(False)
        Me.grpLogistic.ResumeLayout(False)
        Me.grpCity.ResumeLayout(False)
        Me.grpPower.ResumeLayout(False)
        Me.grpAirDefence.ResumeLayout(False)
        Me.grpArmy.ResumeLayout(False)
        Me.grpFactory.ResumeLayout(False)
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
