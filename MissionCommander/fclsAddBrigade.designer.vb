Namespace MissionCommander
Partial Class fclsAddBrigade
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnOk = New System.Windows.Forms.Button()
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
        Me.numDivision = New System.Windows.Forms.NumericUpDown()
        Me.lblDiv = New System.Windows.Forms.Label()
        Me.lblDivInfo = New System.Windows.Forms.Label()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.cboOrders = New System.Windows.Forms.ComboBox()
        Me.btnLoadBri = New System.Windows.Forms.Button()
        Me.btnStoreBri = New System.Windows.Forms.Button()
        Me.numName = New System.Windows.Forms.NumericUpDown()
        Me.lblLocY = New System.Windows.Forms.Label()
        Me.lblLocationY = New System.Windows.Forms.Label()
        Me.lblLocX = New System.Windows.Forms.Label()
        Me.lblLocationX = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grpAirports = New System.Windows.Forms.GroupBox()
        Me.chbHighwayStrips = New System.Windows.Forms.CheckBox()
        Me.chbAirports = New System.Windows.Forms.CheckBox()
        Me.chbNames = New System.Windows.Forms.CheckBox()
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
        Me.chbAllObjectives = New System.Windows.Forms.CheckBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblPosY = New System.Windows.Forms.Label()
        Me.lblPosX = New System.Windows.Forms.Label()
        Me.grpMapOptions = New System.Windows.Forms.GroupBox()
        Me.grpBattalions = New System.Windows.Forms.GroupBox()
        Me.numBatName5 = New System.Windows.Forms.NumericUpDown()
        Me.numBatName4 = New System.Windows.Forms.NumericUpDown()
        Me.numBatName3 = New System.Windows.Forms.NumericUpDown()
        Me.numBatName2 = New System.Windows.Forms.NumericUpDown()
        Me.numBatName1 = New System.Windows.Forms.NumericUpDown()
        Me.lblName5 = New System.Windows.Forms.Label()
        Me.cboBat5 = New System.Windows.Forms.ComboBox()
        Me.lblName4 = New System.Windows.Forms.Label()
        Me.cboBat4 = New System.Windows.Forms.ComboBox()
        Me.lblName3 = New System.Windows.Forms.Label()
        Me.cboBat3 = New System.Windows.Forms.ComboBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.cboBat2 = New System.Windows.Forms.ComboBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.cboBat1 = New System.Windows.Forms.ComboBox()
        Me.cntAddBrigadeMap = New MissionCommander.cntImageControl()
        Me.lblDate1 = New System.Windows.Forms.Label()
        Me.lblDescription1 = New System.Windows.Forms.Label()
        Me.lblDescription2 = New System.Windows.Forms.Label()
        Me.lblDate2 = New System.Windows.Forms.Label()
        Me.lblDescription3 = New System.Windows.Forms.Label()
        Me.lblDate3 = New System.Windows.Forms.Label()
        Me.lblDescription4 = New System.Windows.Forms.Label()
        Me.lblDate4 = New System.Windows.Forms.Label()
        Me.lblDescription5 = New System.Windows.Forms.Label()
        Me.lblDate5 = New System.Windows.Forms.Label()
        Me.ttpInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblBat1 = New System.Windows.Forms.Label()
        Me.lblBat2 = New System.Windows.Forms.Label()
        Me.lblBat3 = New System.Windows.Forms.Label()
        Me.lblBat4 = New System.Windows.Forms.Label()
        Me.lblBat5 = New System.Windows.Forms.Label()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptions.SuspendLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numName, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.grpMapOptions.SuspendLayout()
        Me.grpBattalions.SuspendLayout()
        CType(Me.numBatName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBatName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBatName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBatName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBatName1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(1258, 765)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 28)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(772, 765)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboObjectives
        '
        Me.cboObjectives.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboObjectives.FormattingEnabled = True
        Me.cboObjectives.Location = New System.Drawing.Point(111, 89)
        Me.cboObjectives.Name = "cboObjectives"
        Me.cboObjectives.Size = New System.Drawing.Size(441, 33)
        Me.cboObjectives.TabIndex = 2
        '
        'cboType
        '
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(111, 54)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(441, 33)
        Me.cboType.TabIndex = 1
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(7, 56)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(60, 25)
        Me.lblType.TabIndex = 124
        Me.lblType.Text = "Type"
        '
        'lblObjective
        '
        Me.lblObjective.AutoSize = True
        Me.lblObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjective.Location = New System.Drawing.Point(7, 92)
        Me.lblObjective.Name = "lblObjective"
        Me.lblObjective.Size = New System.Drawing.Size(102, 25)
        Me.lblObjective.TabIndex = 125
        Me.lblObjective.Text = "Objective"
        '
        'picFlag
        '
        Me.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.picFlag.Location = New System.Drawing.Point(12, 159)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(57, 33)
        Me.picFlag.TabIndex = 127
        Me.picFlag.TabStop = False
        '
        'cboCountry
        '
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(111, 159)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(156, 33)
        Me.cboCountry.TabIndex = 3
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(7, 203)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 25)
        Me.lblName.TabIndex = 129
        Me.lblName.Text = "Name"
        '
        'lblNameInfo
        '
        Me.lblNameInfo.AutoSize = True
        Me.lblNameInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameInfo.Location = New System.Drawing.Point(186, 203)
        Me.lblNameInfo.Name = "lblNameInfo"
        Me.lblNameInfo.Size = New System.Drawing.Size(30, 25)
        Me.lblNameInfo.TabIndex = 131
        Me.lblNameInfo.Text = "th"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.numYearSelected)
        Me.grpOptions.Controls.Add(Me.chbYearFilter)
        Me.grpOptions.Controls.Add(Me.numDivision)
        Me.grpOptions.Controls.Add(Me.lblDiv)
        Me.grpOptions.Controls.Add(Me.lblDivInfo)
        Me.grpOptions.Controls.Add(Me.lblOrders)
        Me.grpOptions.Controls.Add(Me.cboOrders)
        Me.grpOptions.Controls.Add(Me.btnLoadBri)
        Me.grpOptions.Controls.Add(Me.btnStoreBri)
        Me.grpOptions.Controls.Add(Me.numName)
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
        Me.grpOptions.Location = New System.Drawing.Point(772, 12)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(566, 318)
        Me.grpOptions.TabIndex = 493
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'numYearSelected
        '
        Me.numYearSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numYearSelected.Location = New System.Drawing.Point(111, 19)
        Me.numYearSelected.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearSelected.Minimum = New Decimal(New Integer() {1945, 0, 0, 0})
        Me.numYearSelected.Name = "numYearSelected"
        Me.numYearSelected.Size = New System.Drawing.Size(75, 29)
        Me.numYearSelected.TabIndex = 170
        Me.numYearSelected.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'chbYearFilter
        '
        Me.chbYearFilter.AutoSize = True
        Me.chbYearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbYearFilter.Location = New System.Drawing.Point(12, 20)
        Me.chbYearFilter.Name = "chbYearFilter"
        Me.chbYearFilter.Size = New System.Drawing.Size(72, 28)
        Me.chbYearFilter.TabIndex = 169
        Me.chbYearFilter.Text = "Year"
        Me.chbYearFilter.UseVisualStyleBackColor = True
        '
        'numDivision
        '
        Me.numDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDivision.Location = New System.Drawing.Point(111, 237)
        Me.numDivision.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numDivision.Name = "numDivision"
        Me.numDivision.Size = New System.Drawing.Size(73, 31)
        Me.numDivision.TabIndex = 152
        Me.numDivision.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDiv
        '
        Me.lblDiv.AutoSize = True
        Me.lblDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiv.Location = New System.Drawing.Point(7, 240)
        Me.lblDiv.Name = "lblDiv"
        Me.lblDiv.Size = New System.Drawing.Size(88, 25)
        Me.lblDiv.TabIndex = 150
        Me.lblDiv.Text = "Division"
        '
        'lblDivInfo
        '
        Me.lblDivInfo.AutoSize = True
        Me.lblDivInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivInfo.Location = New System.Drawing.Point(186, 240)
        Me.lblDivInfo.Name = "lblDivInfo"
        Me.lblDivInfo.Size = New System.Drawing.Size(30, 25)
        Me.lblDivInfo.TabIndex = 151
        Me.lblDivInfo.Text = "th"
        '
        'lblOrders
        '
        Me.lblOrders.AutoSize = True
        Me.lblOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrders.Location = New System.Drawing.Point(7, 277)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Size = New System.Drawing.Size(77, 25)
        Me.lblOrders.TabIndex = 149
        Me.lblOrders.Text = "Orders"
        '
        'cboOrders
        '
        Me.cboOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOrders.FormattingEnabled = True
        Me.cboOrders.Location = New System.Drawing.Point(111, 274)
        Me.cboOrders.Name = "cboOrders"
        Me.cboOrders.Size = New System.Drawing.Size(156, 33)
        Me.cboOrders.TabIndex = 148
        '
        'btnLoadBri
        '
        Me.btnLoadBri.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadBri.Location = New System.Drawing.Point(331, 205)
        Me.btnLoadBri.Name = "btnLoadBri"
        Me.btnLoadBri.Size = New System.Drawing.Size(140, 40)
        Me.btnLoadBri.TabIndex = 147
        Me.btnLoadBri.Text = "Load"
        Me.btnLoadBri.UseVisualStyleBackColor = True
        '
        'btnStoreBri
        '
        Me.btnStoreBri.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStoreBri.Location = New System.Drawing.Point(331, 159)
        Me.btnStoreBri.Name = "btnStoreBri"
        Me.btnStoreBri.Size = New System.Drawing.Size(140, 40)
        Me.btnStoreBri.TabIndex = 146
        Me.btnStoreBri.Text = "Store"
        Me.btnStoreBri.UseVisualStyleBackColor = True
        '
        'numName
        '
        Me.numName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numName.Location = New System.Drawing.Point(111, 200)
        Me.numName.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numName.Name = "numName"
        Me.numName.Size = New System.Drawing.Size(73, 31)
        Me.numName.TabIndex = 145
        Me.numName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLocY
        '
        Me.lblLocY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocY.Location = New System.Drawing.Point(236, 125)
        Me.lblLocY.Name = "lblLocY"
        Me.lblLocY.Size = New System.Drawing.Size(61, 24)
        Me.lblLocY.TabIndex = 144
        Me.lblLocY.Text = "0"
        '
        'lblLocationY
        '
        Me.lblLocationY.AutoSize = True
        Me.lblLocationY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationY.Location = New System.Drawing.Point(206, 124)
        Me.lblLocationY.Name = "lblLocationY"
        Me.lblLocationY.Size = New System.Drawing.Size(27, 25)
        Me.lblLocationY.TabIndex = 143
        Me.lblLocationY.Text = "Y"
        '
        'lblLocX
        '
        Me.lblLocX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocX.Location = New System.Drawing.Point(131, 125)
        Me.lblLocX.Name = "lblLocX"
        Me.lblLocX.Size = New System.Drawing.Size(61, 24)
        Me.lblLocX.TabIndex = 142
        Me.lblLocX.Text = "0"
        '
        'lblLocationX
        '
        Me.lblLocationX.AutoSize = True
        Me.lblLocationX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationX.Location = New System.Drawing.Point(7, 125)
        Me.lblLocationX.Name = "lblLocationX"
        Me.lblLocationX.Size = New System.Drawing.Size(114, 25)
        Me.lblLocationX.TabIndex = 141
        Me.lblLocationX.Text = "Location X"
        '
        'lblCoordinates
        '
        Me.lblCoordinates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordinates.Location = New System.Drawing.Point(412, 772)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(140, 15)
        Me.lblCoordinates.TabIndex = 497
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblFeet
        '
        Me.lblFeet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeet.Location = New System.Drawing.Point(214, 772)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(149, 15)
        Me.lblFeet.TabIndex = 496
        Me.lblFeet.Text = "lblFeet"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Khaki
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(44, 39)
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
        Me.grpAirports.Location = New System.Drawing.Point(10, 18)
        Me.grpAirports.Name = "grpAirports"
        Me.grpAirports.Size = New System.Drawing.Size(130, 60)
        Me.grpAirports.TabIndex = 501
        Me.grpAirports.TabStop = False
        Me.grpAirports.Text = "Airports"
        '
        'chbHighwayStrips
        '
        Me.chbHighwayStrips.Checked = True
        Me.chbHighwayStrips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHighwayStrips.Location = New System.Drawing.Point(15, 36)
        Me.chbHighwayStrips.Name = "chbHighwayStrips"
        Me.chbHighwayStrips.Size = New System.Drawing.Size(95, 18)
        Me.chbHighwayStrips.TabIndex = 82
        Me.chbHighwayStrips.Text = "Highway Strips"
        Me.chbHighwayStrips.UseVisualStyleBackColor = True
        '
        'chbAirports
        '
        Me.chbAirports.Checked = True
        Me.chbAirports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirports.Location = New System.Drawing.Point(15, 17)
        Me.chbAirports.Name = "chbAirports"
        Me.chbAirports.Size = New System.Drawing.Size(95, 18)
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
        Me.chbNames.Location = New System.Drawing.Point(301, 210)
        Me.chbNames.Name = "chbNames"
        Me.chbNames.Size = New System.Drawing.Size(99, 17)
        Me.chbNames.TabIndex = 500
        Me.chbNames.Text = "Show Names"
        Me.chbNames.UseVisualStyleBackColor = True
        '
        'grpNaval
        '
        Me.grpNaval.Controls.Add(Me.chbMaritimePatrol)
        Me.grpNaval.Controls.Add(Me.chbPort)
        Me.grpNaval.ForeColor = System.Drawing.Color.Black
        Me.grpNaval.Location = New System.Drawing.Point(150, 167)
        Me.grpNaval.Name = "grpNaval"
        Me.grpNaval.Size = New System.Drawing.Size(130, 60)
        Me.grpNaval.TabIndex = 512
        Me.grpNaval.TabStop = False
        Me.grpNaval.Text = "Naval"
        '
        'chbMaritimePatrol
        '
        Me.chbMaritimePatrol.Location = New System.Drawing.Point(15, 36)
        Me.chbMaritimePatrol.Name = "chbMaritimePatrol"
        Me.chbMaritimePatrol.Size = New System.Drawing.Size(95, 18)
        Me.chbMaritimePatrol.TabIndex = 487
        Me.chbMaritimePatrol.Text = "Maritime Patrol"
        Me.chbMaritimePatrol.UseVisualStyleBackColor = True
        '
        'chbPort
        '
        Me.chbPort.Location = New System.Drawing.Point(15, 17)
        Me.chbPort.Name = "chbPort"
        Me.chbPort.Size = New System.Drawing.Size(95, 18)
        Me.chbPort.TabIndex = 485
        Me.chbPort.Text = "Port"
        Me.chbPort.UseVisualStyleBackColor = True
        '
        'grpInfrastructure
        '
        Me.grpInfrastructure.Controls.Add(Me.chbBridge)
        Me.grpInfrastructure.ForeColor = System.Drawing.Color.Black
        Me.grpInfrastructure.Location = New System.Drawing.Point(422, 83)
        Me.grpInfrastructure.Name = "grpInfrastructure"
        Me.grpInfrastructure.Size = New System.Drawing.Size(130, 42)
        Me.grpInfrastructure.TabIndex = 511
        Me.grpInfrastructure.TabStop = False
        Me.grpInfrastructure.Text = "Infrastructure"
        '
        'chbBridge
        '
        Me.chbBridge.Location = New System.Drawing.Point(15, 18)
        Me.chbBridge.Name = "chbBridge"
        Me.chbBridge.Size = New System.Drawing.Size(95, 18)
        Me.chbBridge.TabIndex = 482
        Me.chbBridge.Text = "Bridge"
        Me.chbBridge.UseVisualStyleBackColor = True
        '
        'grpCommand
        '
        Me.grpCommand.Controls.Add(Me.chbRadioTower)
        Me.grpCommand.Controls.Add(Me.chbCCC)
        Me.grpCommand.ForeColor = System.Drawing.Color.Black
        Me.grpCommand.Location = New System.Drawing.Point(150, 17)
        Me.grpCommand.Name = "grpCommand"
        Me.grpCommand.Size = New System.Drawing.Size(130, 60)
        Me.grpCommand.TabIndex = 509
        Me.grpCommand.TabStop = False
        Me.grpCommand.Text = "Command and Control"
        '
        'chbRadioTower
        '
        Me.chbRadioTower.Location = New System.Drawing.Point(15, 36)
        Me.chbRadioTower.Name = "chbRadioTower"
        Me.chbRadioTower.Size = New System.Drawing.Size(95, 18)
        Me.chbRadioTower.TabIndex = 486
        Me.chbRadioTower.Text = "Radio Tower"
        Me.chbRadioTower.UseVisualStyleBackColor = True
        '
        'chbCCC
        '
        Me.chbCCC.Location = New System.Drawing.Point(15, 17)
        Me.chbCCC.Name = "chbCCC"
        Me.chbCCC.Size = New System.Drawing.Size(95, 18)
        Me.chbCCC.TabIndex = 484
        Me.chbCCC.Text = "CCC"
        Me.chbCCC.UseVisualStyleBackColor = True
        '
        'grpLogistic
        '
        Me.grpLogistic.Controls.Add(Me.chbDepot)
        Me.grpLogistic.ForeColor = System.Drawing.Color.Black
        Me.grpLogistic.Location = New System.Drawing.Point(422, 19)
        Me.grpLogistic.Name = "grpLogistic"
        Me.grpLogistic.Size = New System.Drawing.Size(130, 42)
        Me.grpLogistic.TabIndex = 507
        Me.grpLogistic.TabStop = False
        Me.grpLogistic.Text = "Logistic"
        '
        'chbDepot
        '
        Me.chbDepot.Location = New System.Drawing.Point(15, 18)
        Me.chbDepot.Name = "chbDepot"
        Me.chbDepot.Size = New System.Drawing.Size(95, 18)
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
        Me.grpCity.Location = New System.Drawing.Point(286, 83)
        Me.grpCity.Name = "grpCity"
        Me.grpCity.Size = New System.Drawing.Size(130, 78)
        Me.grpCity.TabIndex = 513
        Me.grpCity.TabStop = False
        Me.grpCity.Text = "City"
        '
        'chbVillage
        '
        Me.chbVillage.Location = New System.Drawing.Point(15, 56)
        Me.chbVillage.Name = "chbVillage"
        Me.chbVillage.Size = New System.Drawing.Size(95, 18)
        Me.chbVillage.TabIndex = 485
        Me.chbVillage.Text = "Village"
        Me.chbVillage.UseVisualStyleBackColor = True
        '
        'chbTown
        '
        Me.chbTown.Location = New System.Drawing.Point(15, 36)
        Me.chbTown.Name = "chbTown"
        Me.chbTown.Size = New System.Drawing.Size(95, 18)
        Me.chbTown.TabIndex = 484
        Me.chbTown.Text = "Town"
        Me.chbTown.UseVisualStyleBackColor = True
        '
        'chbCity
        '
        Me.chbCity.Location = New System.Drawing.Point(15, 17)
        Me.chbCity.Name = "chbCity"
        Me.chbCity.Size = New System.Drawing.Size(95, 18)
        Me.chbCity.TabIndex = 483
        Me.chbCity.Text = "City"
        Me.chbCity.UseVisualStyleBackColor = True
        '
        'grpPower
        '
        Me.grpPower.Controls.Add(Me.chbNuclearPlant)
        Me.grpPower.Controls.Add(Me.chbPowerPlant)
        Me.grpPower.ForeColor = System.Drawing.Color.Black
        Me.grpPower.Location = New System.Drawing.Point(286, 19)
        Me.grpPower.Name = "grpPower"
        Me.grpPower.Size = New System.Drawing.Size(130, 60)
        Me.grpPower.TabIndex = 505
        Me.grpPower.TabStop = False
        Me.grpPower.Text = "Power Plants"
        '
        'chbNuclearPlant
        '
        Me.chbNuclearPlant.Location = New System.Drawing.Point(15, 36)
        Me.chbNuclearPlant.Name = "chbNuclearPlant"
        Me.chbNuclearPlant.Size = New System.Drawing.Size(95, 18)
        Me.chbNuclearPlant.TabIndex = 482
        Me.chbNuclearPlant.Text = "Nuclear Plant"
        Me.chbNuclearPlant.UseVisualStyleBackColor = True
        '
        'chbPowerPlant
        '
        Me.chbPowerPlant.Location = New System.Drawing.Point(15, 17)
        Me.chbPowerPlant.Name = "chbPowerPlant"
        Me.chbPowerPlant.Size = New System.Drawing.Size(95, 18)
        Me.chbPowerPlant.TabIndex = 481
        Me.chbPowerPlant.Text = "Power Plant"
        Me.chbPowerPlant.UseVisualStyleBackColor = True
        '
        'grpAirDefence
        '
        Me.grpAirDefence.Controls.Add(Me.chbAirDefence)
        Me.grpAirDefence.Controls.Add(Me.chbRadar)
        Me.grpAirDefence.ForeColor = System.Drawing.Color.Black
        Me.grpAirDefence.Location = New System.Drawing.Point(12, 167)
        Me.grpAirDefence.Name = "grpAirDefence"
        Me.grpAirDefence.Size = New System.Drawing.Size(130, 60)
        Me.grpAirDefence.TabIndex = 510
        Me.grpAirDefence.TabStop = False
        Me.grpAirDefence.Text = "Air Defence"
        '
        'chbAirDefence
        '
        Me.chbAirDefence.Location = New System.Drawing.Point(15, 17)
        Me.chbAirDefence.Name = "chbAirDefence"
        Me.chbAirDefence.Size = New System.Drawing.Size(95, 18)
        Me.chbAirDefence.TabIndex = 82
        Me.chbAirDefence.Text = "Air Defence"
        Me.chbAirDefence.UseVisualStyleBackColor = True
        '
        'chbRadar
        '
        Me.chbRadar.Location = New System.Drawing.Point(15, 36)
        Me.chbRadar.Name = "chbRadar"
        Me.chbRadar.Size = New System.Drawing.Size(95, 18)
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
        Me.grpArmy.Location = New System.Drawing.Point(10, 83)
        Me.grpArmy.Name = "grpArmy"
        Me.grpArmy.Size = New System.Drawing.Size(130, 78)
        Me.grpArmy.TabIndex = 506
        Me.grpArmy.TabStop = False
        Me.grpArmy.Text = "Army"
        '
        'chbFortification
        '
        Me.chbFortification.Location = New System.Drawing.Point(15, 56)
        Me.chbFortification.Name = "chbFortification"
        Me.chbFortification.Size = New System.Drawing.Size(95, 18)
        Me.chbFortification.TabIndex = 85
        Me.chbFortification.Text = "Fortification"
        Me.chbFortification.UseVisualStyleBackColor = True
        '
        'chbHarts
        '
        Me.chbHarts.Location = New System.Drawing.Point(15, 36)
        Me.chbHarts.Name = "chbHarts"
        Me.chbHarts.Size = New System.Drawing.Size(95, 18)
        Me.chbHarts.TabIndex = 84
        Me.chbHarts.Text = "HART"
        Me.chbHarts.UseVisualStyleBackColor = True
        '
        'chbArmyBase
        '
        Me.chbArmyBase.Location = New System.Drawing.Point(15, 17)
        Me.chbArmyBase.Name = "chbArmyBase"
        Me.chbArmyBase.Size = New System.Drawing.Size(95, 18)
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
        Me.grpFactory.Location = New System.Drawing.Point(150, 83)
        Me.grpFactory.Name = "grpFactory"
        Me.grpFactory.Size = New System.Drawing.Size(130, 78)
        Me.grpFactory.TabIndex = 508
        Me.grpFactory.TabStop = False
        Me.grpFactory.Text = "Factory"
        '
        'chbRefinery
        '
        Me.chbRefinery.Location = New System.Drawing.Point(15, 56)
        Me.chbRefinery.Name = "chbRefinery"
        Me.chbRefinery.Size = New System.Drawing.Size(95, 18)
        Me.chbRefinery.TabIndex = 86
        Me.chbRefinery.Text = "Refinery"
        Me.chbRefinery.UseVisualStyleBackColor = True
        '
        'chbFactory
        '
        Me.chbFactory.Location = New System.Drawing.Point(15, 36)
        Me.chbFactory.Name = "chbFactory"
        Me.chbFactory.Size = New System.Drawing.Size(95, 18)
        Me.chbFactory.TabIndex = 85
        Me.chbFactory.Text = "Factory"
        Me.chbFactory.UseVisualStyleBackColor = True
        '
        'chbChemical
        '
        Me.chbChemical.Location = New System.Drawing.Point(15, 17)
        Me.chbChemical.Name = "chbChemical"
        Me.chbChemical.Size = New System.Drawing.Size(95, 18)
        Me.chbChemical.TabIndex = 84
        Me.chbChemical.Text = "Chemical"
        Me.chbChemical.UseVisualStyleBackColor = True
        '
        'chbAllObjectives
        '
        Me.chbAllObjectives.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllObjectives.Location = New System.Drawing.Point(301, 182)
        Me.chbAllObjectives.Name = "chbAllObjectives"
        Me.chbAllObjectives.Size = New System.Drawing.Size(138, 20)
        Me.chbAllObjectives.TabIndex = 515
        Me.chbAllObjectives.Text = "All Objectives"
        Me.chbAllObjectives.UseVisualStyleBackColor = True
        '
        'lblY
        '
        Me.lblY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblY.Location = New System.Drawing.Point(109, 772)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(16, 15)
        Me.lblY.TabIndex = 521
        Me.lblY.Text = "Y"
        '
        'lblX
        '
        Me.lblX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblX.Location = New System.Drawing.Point(52, 772)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(16, 15)
        Me.lblX.TabIndex = 520
        Me.lblX.Text = "X"
        '
        'lblPosY
        '
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(126, 772)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(36, 15)
        Me.lblPosY.TabIndex = 519
        Me.lblPosY.Text = "lblPosY"
        '
        'lblPosX
        '
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(68, 772)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(36, 15)
        Me.lblPosX.TabIndex = 518
        Me.lblPosX.Text = "lblPosX"
        '
        'grpMapOptions
        '
        Me.grpMapOptions.Controls.Add(Me.chbAllObjectives)
        Me.grpMapOptions.Controls.Add(Me.chbNames)
        Me.grpMapOptions.Controls.Add(Me.grpAirports)
        Me.grpMapOptions.Controls.Add(Me.grpFactory)
        Me.grpMapOptions.Controls.Add(Me.grpArmy)
        Me.grpMapOptions.Controls.Add(Me.grpAirDefence)
        Me.grpMapOptions.Controls.Add(Me.grpNaval)
        Me.grpMapOptions.Controls.Add(Me.grpPower)
        Me.grpMapOptions.Controls.Add(Me.grpInfrastructure)
        Me.grpMapOptions.Controls.Add(Me.grpCity)
        Me.grpMapOptions.Controls.Add(Me.grpCommand)
        Me.grpMapOptions.Controls.Add(Me.grpLogistic)
        Me.grpMapOptions.ForeColor = System.Drawing.Color.Black
        Me.grpMapOptions.Location = New System.Drawing.Point(772, 515)
        Me.grpMapOptions.Name = "grpMapOptions"
        Me.grpMapOptions.Size = New System.Drawing.Size(566, 239)
        Me.grpMapOptions.TabIndex = 522
        Me.grpMapOptions.TabStop = False
        Me.grpMapOptions.Text = "Map Options"
        '
        'grpBattalions
        '
        Me.grpBattalions.Controls.Add(Me.lblBat5)
        Me.grpBattalions.Controls.Add(Me.lblBat4)
        Me.grpBattalions.Controls.Add(Me.lblBat3)
        Me.grpBattalions.Controls.Add(Me.lblBat2)
        Me.grpBattalions.Controls.Add(Me.lblBat1)
        Me.grpBattalions.Controls.Add(Me.lblDescription5)
        Me.grpBattalions.Controls.Add(Me.lblDescription4)
        Me.grpBattalions.Controls.Add(Me.lblDescription3)
        Me.grpBattalions.Controls.Add(Me.lblDescription2)
        Me.grpBattalions.Controls.Add(Me.lblDescription1)
        Me.grpBattalions.Controls.Add(Me.numBatName5)
        Me.grpBattalions.Controls.Add(Me.numBatName4)
        Me.grpBattalions.Controls.Add(Me.numBatName3)
        Me.grpBattalions.Controls.Add(Me.numBatName2)
        Me.grpBattalions.Controls.Add(Me.numBatName1)
        Me.grpBattalions.Controls.Add(Me.cboBat5)
        Me.grpBattalions.Controls.Add(Me.cboBat4)
        Me.grpBattalions.Controls.Add(Me.cboBat3)
        Me.grpBattalions.Controls.Add(Me.cboBat2)
        Me.grpBattalions.Controls.Add(Me.cboBat1)
        Me.grpBattalions.Controls.Add(Me.lblName5)
        Me.grpBattalions.Controls.Add(Me.lblName4)
        Me.grpBattalions.Controls.Add(Me.lblName3)
        Me.grpBattalions.Controls.Add(Me.lblName2)
        Me.grpBattalions.Controls.Add(Me.lblName1)
        Me.grpBattalions.Controls.Add(Me.lblDate5)
        Me.grpBattalions.Controls.Add(Me.lblDate4)
        Me.grpBattalions.Controls.Add(Me.lblDate3)
        Me.grpBattalions.Controls.Add(Me.lblDate2)
        Me.grpBattalions.Controls.Add(Me.lblDate1)
        Me.grpBattalions.ForeColor = System.Drawing.Color.Black
        Me.grpBattalions.Location = New System.Drawing.Point(772, 336)
        Me.grpBattalions.Name = "grpBattalions"
        Me.grpBattalions.Size = New System.Drawing.Size(566, 173)
        Me.grpBattalions.TabIndex = 523
        Me.grpBattalions.TabStop = False
        Me.grpBattalions.Text = "Battalions"
        '
        'numBatName5
        '
        Me.numBatName5.Location = New System.Drawing.Point(332, 141)
        Me.numBatName5.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBatName5.Name = "numBatName5"
        Me.numBatName5.Size = New System.Drawing.Size(48, 20)
        Me.numBatName5.TabIndex = 29
        Me.numBatName5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numBatName4
        '
        Me.numBatName4.Location = New System.Drawing.Point(332, 111)
        Me.numBatName4.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBatName4.Name = "numBatName4"
        Me.numBatName4.Size = New System.Drawing.Size(48, 20)
        Me.numBatName4.TabIndex = 28
        Me.numBatName4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numBatName3
        '
        Me.numBatName3.Location = New System.Drawing.Point(332, 82)
        Me.numBatName3.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBatName3.Name = "numBatName3"
        Me.numBatName3.Size = New System.Drawing.Size(48, 20)
        Me.numBatName3.TabIndex = 27
        Me.numBatName3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numBatName2
        '
        Me.numBatName2.Location = New System.Drawing.Point(332, 52)
        Me.numBatName2.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBatName2.Name = "numBatName2"
        Me.numBatName2.Size = New System.Drawing.Size(48, 20)
        Me.numBatName2.TabIndex = 26
        Me.numBatName2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numBatName1
        '
        Me.numBatName1.Location = New System.Drawing.Point(332, 21)
        Me.numBatName1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBatName1.Name = "numBatName1"
        Me.numBatName1.Size = New System.Drawing.Size(48, 20)
        Me.numBatName1.TabIndex = 25
        Me.numBatName1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numBatName1.Value = New Decimal(New Integer() {9999, 0, 0, 0})
        '
        'lblName5
        '
        Me.lblName5.Location = New System.Drawing.Point(298, 143)
        Me.lblName5.Name = "lblName5"
        Me.lblName5.Size = New System.Drawing.Size(39, 12)
        Me.lblName5.TabIndex = 18
        Me.lblName5.Text = "Name"
        '
        'cboBat5
        '
        Me.cboBat5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBat5.FormattingEnabled = True
        Me.cboBat5.Location = New System.Drawing.Point(24, 136)
        Me.cboBat5.Name = "cboBat5"
        Me.cboBat5.Size = New System.Drawing.Size(267, 28)
        Me.cboBat5.TabIndex = 16
        '
        'lblName4
        '
        Me.lblName4.Location = New System.Drawing.Point(298, 114)
        Me.lblName4.Name = "lblName4"
        Me.lblName4.Size = New System.Drawing.Size(39, 12)
        Me.lblName4.TabIndex = 14
        Me.lblName4.Text = "Name"
        '
        'cboBat4
        '
        Me.cboBat4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBat4.FormattingEnabled = True
        Me.cboBat4.Location = New System.Drawing.Point(24, 107)
        Me.cboBat4.Name = "cboBat4"
        Me.cboBat4.Size = New System.Drawing.Size(267, 28)
        Me.cboBat4.TabIndex = 12
        '
        'lblName3
        '
        Me.lblName3.Location = New System.Drawing.Point(298, 84)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(39, 12)
        Me.lblName3.TabIndex = 10
        Me.lblName3.Text = "Name"
        '
        'cboBat3
        '
        Me.cboBat3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBat3.FormattingEnabled = True
        Me.cboBat3.Location = New System.Drawing.Point(24, 77)
        Me.cboBat3.Name = "cboBat3"
        Me.cboBat3.Size = New System.Drawing.Size(267, 28)
        Me.cboBat3.TabIndex = 8
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(298, 55)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(39, 12)
        Me.lblName2.TabIndex = 6
        Me.lblName2.Text = "Name"
        '
        'cboBat2
        '
        Me.cboBat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBat2.FormattingEnabled = True
        Me.cboBat2.Location = New System.Drawing.Point(24, 47)
        Me.cboBat2.Name = "cboBat2"
        Me.cboBat2.Size = New System.Drawing.Size(267, 28)
        Me.cboBat2.TabIndex = 4
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(298, 24)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(39, 12)
        Me.lblName1.TabIndex = 2
        Me.lblName1.Text = "Name"
        '
        'cboBat1
        '
        Me.cboBat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBat1.FormattingEnabled = True
        Me.cboBat1.Location = New System.Drawing.Point(24, 18)
        Me.cboBat1.Name = "cboBat1"
        Me.cboBat1.Size = New System.Drawing.Size(267, 28)
        Me.cboBat1.TabIndex = 0
        '
        'cntAddBrigadeMap
        '
        Me.cntAddBrigadeMap.Image = Nothing
        Me.cntAddBrigadeMap.initialimage = Nothing
        Me.cntAddBrigadeMap.Location = New System.Drawing.Point(12, 11)
        Me.cntAddBrigadeMap.Name = "cntAddBrigadeMap"
        Me.cntAddBrigadeMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntAddBrigadeMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntAddBrigadeMap.PanMode = True
        Me.cntAddBrigadeMap.ScrollbarsVisible = False
        Me.cntAddBrigadeMap.Size = New System.Drawing.Size(740, 740)
        Me.cntAddBrigadeMap.StretchImageToFit = False
        Me.cntAddBrigadeMap.TabIndex = 494
        Me.cntAddBrigadeMap.ZoomFactor = 0.29296875R
        Me.cntAddBrigadeMap.ZoomLimit = 0.29296875R
        Me.cntAddBrigadeMap.ZoomOnMouseWheel = True
        '
        'lblDate1
        '
        Me.lblDate1.Location = New System.Drawing.Point(384, 26)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(80, 12)
        Me.lblDate1.TabIndex = 30
        Me.lblDate1.Text = "Date"
        '
        'lblDescription1
        '
        Me.lblDescription1.Location = New System.Drawing.Point(457, 26)
        Me.lblDescription1.Name = "lblDescription1"
        Me.lblDescription1.Size = New System.Drawing.Size(103, 12)
        Me.lblDescription1.TabIndex = 31
        Me.lblDescription1.Text = "Info"
        '
        'lblDescription2
        '
        Me.lblDescription2.Location = New System.Drawing.Point(457, 55)
        Me.lblDescription2.Name = "lblDescription2"
        Me.lblDescription2.Size = New System.Drawing.Size(103, 12)
        Me.lblDescription2.TabIndex = 33
        Me.lblDescription2.Text = "Info"
        '
        'lblDate2
        '
        Me.lblDate2.Location = New System.Drawing.Point(384, 55)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(80, 12)
        Me.lblDate2.TabIndex = 32
        Me.lblDate2.Text = "Date"
        '
        'lblDescription3
        '
        Me.lblDescription3.Location = New System.Drawing.Point(457, 85)
        Me.lblDescription3.Name = "lblDescription3"
        Me.lblDescription3.Size = New System.Drawing.Size(103, 12)
        Me.lblDescription3.TabIndex = 35
        Me.lblDescription3.Text = "Info"
        '
        'lblDate3
        '
        Me.lblDate3.Location = New System.Drawing.Point(384, 85)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Size = New System.Drawing.Size(80, 12)
        Me.lblDate3.TabIndex = 34
        Me.lblDate3.Text = "Date"
        '
        'lblDescription4
        '
        Me.lblDescription4.Location = New System.Drawing.Point(457, 115)
        Me.lblDescription4.Name = "lblDescription4"
        Me.lblDescription4.Size = New System.Drawing.Size(103, 12)
        Me.lblDescription4.TabIndex = 37
        Me.lblDescription4.Text = "Info"
        '
        'lblDate4
        '
        Me.lblDate4.Location = New System.Drawing.Point(384, 115)
        Me.lblDate4.Name = "lblDate4"
        Me.lblDate4.Size = New System.Drawing.Size(80, 12)
        Me.lblDate4.TabIndex = 36
        Me.lblDate4.Text = "Date"
        '
        'lblDescription5
        '
        Me.lblDescription5.Location = New System.Drawing.Point(457, 144)
        Me.lblDescription5.Name = "lblDescription5"
        Me.lblDescription5.Size = New System.Drawing.Size(103, 12)
        Me.lblDescription5.TabIndex = 39
        Me.lblDescription5.Text = "Info"
        '
        'lblDate5
        '
        Me.lblDate5.Location = New System.Drawing.Point(384, 144)
        Me.lblDate5.Name = "lblDate5"
        Me.lblDate5.Size = New System.Drawing.Size(80, 12)
        Me.lblDate5.TabIndex = 38
        Me.lblDate5.Text = "Date"
        '
        'ttpInfo
        '
        Me.ttpInfo.ShowAlways = True
        '
        'lblBat1
        '
        Me.lblBat1.Location = New System.Drawing.Point(9, 26)
        Me.lblBat1.Name = "lblBat1"
        Me.lblBat1.Size = New System.Drawing.Size(12, 12)
        Me.lblBat1.TabIndex = 40
        Me.lblBat1.Text = "1"
        '
        'lblBat2
        '
        Me.lblBat2.Location = New System.Drawing.Point(9, 55)
        Me.lblBat2.Name = "lblBat2"
        Me.lblBat2.Size = New System.Drawing.Size(12, 12)
        Me.lblBat2.TabIndex = 41
        Me.lblBat2.Text = "2"
        '
        'lblBat3
        '
        Me.lblBat3.Location = New System.Drawing.Point(9, 85)
        Me.lblBat3.Name = "lblBat3"
        Me.lblBat3.Size = New System.Drawing.Size(12, 12)
        Me.lblBat3.TabIndex = 42
        Me.lblBat3.Text = "3"
        '
        'lblBat4
        '
        Me.lblBat4.Location = New System.Drawing.Point(9, 115)
        Me.lblBat4.Name = "lblBat4"
        Me.lblBat4.Size = New System.Drawing.Size(12, 12)
        Me.lblBat4.TabIndex = 43
        Me.lblBat4.Text = "4"
        '
        'lblBat5
        '
        Me.lblBat5.Location = New System.Drawing.Point(9, 143)
        Me.lblBat5.Name = "lblBat5"
        Me.lblBat5.Size = New System.Drawing.Size(12, 12)
        Me.lblBat5.TabIndex = 44
        Me.lblBat5.Text = "5"
        '
        'fclsAddBrigade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 799)
        Me.Controls.Add(Me.grpBattalions)
        Me.Controls.Add(Me.grpMapOptions)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblPosY)
        Me.Controls.Add(Me.lblPosX)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.cntAddBrigadeMap)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAddBrigade"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Brigade"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numName, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.grpMapOptions.ResumeLayout(False)
        Me.grpMapOptions.PerformLayout()
        Me.grpBattalions.ResumeLayout(False)
        CType(Me.numBatName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBatName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBatName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBatName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBatName1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
