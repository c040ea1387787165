Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAddSquadron
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboAirbase = New System.Windows.Forms.ComboBox()
        Me.cboAircraft = New System.Windows.Forms.ComboBox()
        Me.lblAircraft = New System.Windows.Forms.Label()
        Me.lblAirbase = New System.Windows.Forms.Label()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.mxtName = New System.Windows.Forms.MaskedTextBox()
        Me.lblNameInfo = New System.Windows.Forms.Label()
        Me.numPatch = New System.Windows.Forms.NumericUpDown()
        Me.picPatch = New System.Windows.Forms.PictureBox()
        Me.lblSquadPatch = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.grpArmy = New System.Windows.Forms.GroupBox()
        Me.chbArmyBase = New System.Windows.Forms.CheckBox()
        Me.grpAirports = New System.Windows.Forms.GroupBox()
        Me.chbHighwayStrips = New System.Windows.Forms.CheckBox()
        Me.chbAirports = New System.Windows.Forms.CheckBox()
        Me.chbNames = New System.Windows.Forms.CheckBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.numYearSelected = New System.Windows.Forms.NumericUpDown()
        Me.chbYearFilter = New System.Windows.Forms.CheckBox()
        Me.cboOffMapAb = New System.Windows.Forms.ComboBox()
        Me.lblOffMapAb = New System.Windows.Forms.Label()
        Me.chbAllTeams = New System.Windows.Forms.CheckBox()
        Me.lblPatchName = New System.Windows.Forms.Label()
        Me.lblThrSizeY = New System.Windows.Forms.Label()
        Me.lblThrSizeX = New System.Windows.Forms.Label()
        Me.lblOffMapInfo = New System.Windows.Forms.Label()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.lblAbY = New System.Windows.Forms.Label()
        Me.lblAbX = New System.Windows.Forms.Label()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.grpNaval = New System.Windows.Forms.GroupBox()
        Me.chbOtherShips = New System.Windows.Forms.CheckBox()
        Me.chbCarrier = New System.Windows.Forms.CheckBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblPosY = New System.Windows.Forms.Label()
        Me.lblPosX = New System.Windows.Forms.Label()
        Me.lblMapInfo = New System.Windows.Forms.Label()
        Me.grpOffmapCalculations = New System.Windows.Forms.GroupBox()
        Me.lblDistKm = New System.Windows.Forms.Label()
        Me.lblDist = New System.Windows.Forms.Label()
        Me.lblBrg = New System.Windows.Forms.Label()
        Me.grpBaseCoordinate = New System.Windows.Forms.GroupBox()
        Me.lblBaseLat = New System.Windows.Forms.Label()
        Me.lblBaseLong = New System.Windows.Forms.Label()
        Me.lblDistance = New System.Windows.Forms.Label()
        Me.lblBearing = New System.Windows.Forms.Label()
        Me.mxtLong = New System.Windows.Forms.MaskedTextBox()
        Me.mxtLat = New System.Windows.Forms.MaskedTextBox()
        Me.lblOffmapYVal = New System.Windows.Forms.Label()
        Me.lblOffmapXVal = New System.Windows.Forms.Label()
        Me.lblOffmapY = New System.Windows.Forms.Label()
        Me.lblOffmapX = New System.Windows.Forms.Label()
        Me.btnCalculateXY = New System.Windows.Forms.Button()
        Me.cboEW = New System.Windows.Forms.ComboBox()
        Me.cboNS = New System.Windows.Forms.ComboBox()
        Me.grpHeliPts = New System.Windows.Forms.GroupBox()
        Me.lblHeliWarning = New System.Windows.Forms.Label()
        Me.lblHeliPtVal = New System.Windows.Forms.Label()
        Me.lblHeliPt = New System.Windows.Forms.Label()
        Me.cntAddSqMap = New cntImageControl()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpArmy.SuspendLayout()
        Me.grpAirports.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNaval.SuspendLayout()
        Me.grpOffmapCalculations.SuspendLayout()
        Me.grpBaseCoordinate.SuspendLayout()
        Me.grpHeliPts.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(1060, 594)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 26)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "OK"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(9, 594)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboAirbase
        '
        Me.cboAirbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAirbase.FormattingEnabled = True
        Me.cboAirbase.Location = New System.Drawing.Point(90, 109)
        Me.cboAirbase.Name = "cboAirbase"
        Me.cboAirbase.Size = New System.Drawing.Size(302, 33)
        Me.cboAirbase.TabIndex = 2
        '
        'cboAircraft
        '
        Me.cboAircraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAircraft.FormattingEnabled = True
        Me.cboAircraft.Location = New System.Drawing.Point(90, 74)
        Me.cboAircraft.Name = "cboAircraft"
        Me.cboAircraft.Size = New System.Drawing.Size(302, 33)
        Me.cboAircraft.TabIndex = 1
        '
        'lblAircraft
        '
        Me.lblAircraft.AutoSize = True
        Me.lblAircraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAircraft.Location = New System.Drawing.Point(7, 76)
        Me.lblAircraft.Name = "lblAircraft"
        Me.lblAircraft.Size = New System.Drawing.Size(80, 25)
        Me.lblAircraft.TabIndex = 124
        Me.lblAircraft.Text = "Aircraft"
        '
        'lblAirbase
        '
        Me.lblAirbase.AutoSize = True
        Me.lblAirbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirbase.Location = New System.Drawing.Point(7, 112)
        Me.lblAirbase.Name = "lblAirbase"
        Me.lblAirbase.Size = New System.Drawing.Size(85, 25)
        Me.lblAirbase.TabIndex = 125
        Me.lblAirbase.Text = "Airbase"
        '
        'picFlag
        '
        Me.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(11, 212)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(57, 33)
        Me.picFlag.TabIndex = 127
        Me.picFlag.TabStop = False
        '
        'cboCountry
        '
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(90, 212)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(156, 33)
        Me.cboCountry.TabIndex = 3
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(7, 260)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 25)
        Me.lblName.TabIndex = 129
        Me.lblName.Text = "Name"
        '
        'mxtName
        '
        Me.mxtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtName.Location = New System.Drawing.Point(90, 255)
        Me.mxtName.Mask = "0000"
        Me.mxtName.Name = "mxtName"
        Me.mxtName.Size = New System.Drawing.Size(56, 31)
        Me.mxtName.TabIndex = 4
        '
        'lblNameInfo
        '
        Me.lblNameInfo.AutoSize = True
        Me.lblNameInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameInfo.Location = New System.Drawing.Point(148, 260)
        Me.lblNameInfo.Name = "lblNameInfo"
        Me.lblNameInfo.Size = New System.Drawing.Size(30, 25)
        Me.lblNameInfo.TabIndex = 131
        Me.lblNameInfo.Text = "th"
        '
        'numPatch
        '
        Me.numPatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPatch.Location = New System.Drawing.Point(144, 391)
        Me.numPatch.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numPatch.Name = "numPatch"
        Me.numPatch.Size = New System.Drawing.Size(75, 26)
        Me.numPatch.TabIndex = 134
        '
        'picPatch
        '
        Me.picPatch.BackColor = System.Drawing.Color.Transparent
        Me.picPatch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPatch.Location = New System.Drawing.Point(11, 290)
        Me.picPatch.Name = "picPatch"
        Me.picPatch.Size = New System.Drawing.Size(96, 89)
        Me.picPatch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPatch.TabIndex = 133
        Me.picPatch.TabStop = False
        '
        'lblSquadPatch
        '
        Me.lblSquadPatch.AutoSize = True
        Me.lblSquadPatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquadPatch.Location = New System.Drawing.Point(8, 389)
        Me.lblSquadPatch.Name = "lblSquadPatch"
        Me.lblSquadPatch.Size = New System.Drawing.Size(141, 25)
        Me.lblSquadPatch.TabIndex = 132
        Me.lblSquadPatch.Text = "Squad Patch:"
        '
        'lblCoordinates
        '
        Me.lblCoordinates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordinates.Location = New System.Drawing.Point(372, 484)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(140, 15)
        Me.lblCoordinates.TabIndex = 140
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblFeet
        '
        Me.lblFeet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeet.Location = New System.Drawing.Point(174, 484)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(149, 15)
        Me.lblFeet.TabIndex = 139
        Me.lblFeet.Text = "lblFeet"
        '
        'grpArmy
        '
        Me.grpArmy.Controls.Add(Me.chbArmyBase)
        Me.grpArmy.ForeColor = System.Drawing.Color.Black
        Me.grpArmy.Location = New System.Drawing.Point(262, 355)
        Me.grpArmy.Name = "grpArmy"
        Me.grpArmy.Size = New System.Drawing.Size(130, 52)
        Me.grpArmy.TabIndex = 491
        Me.grpArmy.TabStop = False
        Me.grpArmy.Text = "Army"
        '
        'chbArmyBase
        '
        Me.chbArmyBase.Checked = True
        Me.chbArmyBase.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbArmyBase.Location = New System.Drawing.Point(15, 23)
        Me.chbArmyBase.Name = "chbArmyBase"
        Me.chbArmyBase.Size = New System.Drawing.Size(96, 16)
        Me.chbArmyBase.TabIndex = 83
        Me.chbArmyBase.Text = "Army Base"
        Me.chbArmyBase.UseVisualStyleBackColor = True
        '
        'grpAirports
        '
        Me.grpAirports.Controls.Add(Me.chbHighwayStrips)
        Me.grpAirports.Controls.Add(Me.chbAirports)
        Me.grpAirports.ForeColor = System.Drawing.Color.Black
        Me.grpAirports.Location = New System.Drawing.Point(262, 276)
        Me.grpAirports.Name = "grpAirports"
        Me.grpAirports.Size = New System.Drawing.Size(130, 74)
        Me.grpAirports.TabIndex = 490
        Me.grpAirports.TabStop = False
        Me.grpAirports.Text = "Airports"
        '
        'chbHighwayStrips
        '
        Me.chbHighwayStrips.Checked = True
        Me.chbHighwayStrips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHighwayStrips.Location = New System.Drawing.Point(15, 45)
        Me.chbHighwayStrips.Name = "chbHighwayStrips"
        Me.chbHighwayStrips.Size = New System.Drawing.Size(96, 16)
        Me.chbHighwayStrips.TabIndex = 82
        Me.chbHighwayStrips.Text = "Highway Strips"
        Me.chbHighwayStrips.UseVisualStyleBackColor = True
        '
        'chbAirports
        '
        Me.chbAirports.Checked = True
        Me.chbAirports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirports.Location = New System.Drawing.Point(15, 23)
        Me.chbAirports.Name = "chbAirports"
        Me.chbAirports.Size = New System.Drawing.Size(96, 16)
        Me.chbAirports.TabIndex = 81
        Me.chbAirports.Text = "Airbase"
        Me.chbAirports.UseVisualStyleBackColor = True
        '
        'chbNames
        '
        Me.chbNames.Checked = True
        Me.chbNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbNames.Location = New System.Drawing.Point(277, 253)
        Me.chbNames.Name = "chbNames"
        Me.chbNames.Size = New System.Drawing.Size(115, 16)
        Me.chbNames.TabIndex = 489
        Me.chbNames.Text = "Show Names"
        Me.chbNames.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Khaki
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(55, 46)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(29, 16)
        Me.lblInfo.TabIndex = 492
        Me.lblInfo.Text = "Info"
        Me.lblInfo.Visible = False
        '
        'Timer1
        '
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.numYearSelected)
        Me.grpOptions.Controls.Add(Me.chbYearFilter)
        Me.grpOptions.Controls.Add(Me.cboOffMapAb)
        Me.grpOptions.Controls.Add(Me.lblOffMapAb)
        Me.grpOptions.Controls.Add(Me.chbAllTeams)
        Me.grpOptions.Controls.Add(Me.lblPatchName)
        Me.grpOptions.Controls.Add(Me.lblThrSizeY)
        Me.grpOptions.Controls.Add(Me.lblThrSizeX)
        Me.grpOptions.Controls.Add(Me.lblOffMapInfo)
        Me.grpOptions.Controls.Add(Me.numY)
        Me.grpOptions.Controls.Add(Me.numX)
        Me.grpOptions.Controls.Add(Me.lblAbY)
        Me.grpOptions.Controls.Add(Me.lblAbX)
        Me.grpOptions.Controls.Add(Me.btnViewModel)
        Me.grpOptions.Controls.Add(Me.grpNaval)
        Me.grpOptions.Controls.Add(Me.cboAircraft)
        Me.grpOptions.Controls.Add(Me.cboAirbase)
        Me.grpOptions.Controls.Add(Me.grpArmy)
        Me.grpOptions.Controls.Add(Me.lblAircraft)
        Me.grpOptions.Controls.Add(Me.grpAirports)
        Me.grpOptions.Controls.Add(Me.lblAirbase)
        Me.grpOptions.Controls.Add(Me.chbNames)
        Me.grpOptions.Controls.Add(Me.picFlag)
        Me.grpOptions.Controls.Add(Me.cboCountry)
        Me.grpOptions.Controls.Add(Me.lblName)
        Me.grpOptions.Controls.Add(Me.mxtName)
        Me.grpOptions.Controls.Add(Me.lblNameInfo)
        Me.grpOptions.Controls.Add(Me.picPatch)
        Me.grpOptions.Controls.Add(Me.numPatch)
        Me.grpOptions.Controls.Add(Me.lblSquadPatch)
        Me.grpOptions.ForeColor = System.Drawing.Color.Black
        Me.grpOptions.Location = New System.Drawing.Point(518, 11)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(400, 577)
        Me.grpOptions.TabIndex = 493
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'numYearSelected
        '
        Me.numYearSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numYearSelected.Location = New System.Drawing.Point(90, 38)
        Me.numYearSelected.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearSelected.Minimum = New Decimal(New Integer() {1945, 0, 0, 0})
        Me.numYearSelected.Name = "numYearSelected"
        Me.numYearSelected.Size = New System.Drawing.Size(75, 29)
        Me.numYearSelected.TabIndex = 527
        Me.numYearSelected.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'chbYearFilter
        '
        Me.chbYearFilter.AutoSize = True
        Me.chbYearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbYearFilter.Location = New System.Drawing.Point(11, 38)
        Me.chbYearFilter.Name = "chbYearFilter"
        Me.chbYearFilter.Size = New System.Drawing.Size(72, 28)
        Me.chbYearFilter.TabIndex = 526
        Me.chbYearFilter.Text = "Year"
        Me.chbYearFilter.UseVisualStyleBackColor = True
        '
        'cboOffMapAb
        '
        Me.cboOffMapAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOffMapAb.FormattingEnabled = True
        Me.cboOffMapAb.Location = New System.Drawing.Point(90, 145)
        Me.cboOffMapAb.Name = "cboOffMapAb"
        Me.cboOffMapAb.Size = New System.Drawing.Size(302, 33)
        Me.cboOffMapAb.TabIndex = 524
        '
        'lblOffMapAb
        '
        Me.lblOffMapAb.AutoSize = True
        Me.lblOffMapAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffMapAb.Location = New System.Drawing.Point(7, 148)
        Me.lblOffMapAb.Name = "lblOffMapAb"
        Me.lblOffMapAb.Size = New System.Drawing.Size(82, 25)
        Me.lblOffMapAb.TabIndex = 525
        Me.lblOffMapAb.Text = "OffMap"
        '
        'chbAllTeams
        '
        Me.chbAllTeams.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllTeams.Location = New System.Drawing.Point(90, 16)
        Me.chbAllTeams.Name = "chbAllTeams"
        Me.chbAllTeams.Size = New System.Drawing.Size(129, 16)
        Me.chbAllTeams.TabIndex = 523
        Me.chbAllTeams.Text = "Show All Teams airbases"
        Me.chbAllTeams.UseVisualStyleBackColor = True
        '
        'lblPatchName
        '
        Me.lblPatchName.AutoSize = True
        Me.lblPatchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatchName.Location = New System.Drawing.Point(87, 420)
        Me.lblPatchName.Name = "lblPatchName"
        Me.lblPatchName.Size = New System.Drawing.Size(105, 16)
        Me.lblPatchName.TabIndex = 522
        Me.lblPatchName.Text = "lblPatchName"
        '
        'lblThrSizeY
        '
        Me.lblThrSizeY.Location = New System.Drawing.Point(141, 481)
        Me.lblThrSizeY.Name = "lblThrSizeY"
        Me.lblThrSizeY.Size = New System.Drawing.Size(91, 13)
        Me.lblThrSizeY.TabIndex = 521
        Me.lblThrSizeY.Text = "Thr size Y: 1024"
        '
        'lblThrSizeX
        '
        Me.lblThrSizeX.Location = New System.Drawing.Point(25, 481)
        Me.lblThrSizeX.Name = "lblThrSizeX"
        Me.lblThrSizeX.Size = New System.Drawing.Size(94, 13)
        Me.lblThrSizeX.TabIndex = 520
        Me.lblThrSizeX.Text = "Thr size X: 1024"
        '
        'lblOffMapInfo
        '
        Me.lblOffMapInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOffMapInfo.Location = New System.Drawing.Point(13, 505)
        Me.lblOffMapInfo.Name = "lblOffMapInfo"
        Me.lblOffMapInfo.Size = New System.Drawing.Size(249, 57)
        Me.lblOffMapInfo.TabIndex = 519
        Me.lblOffMapInfo.Text = "One of these values must be outside of the map. This could be a negative value li" & _
    "ke ""-20"" or higher than the campaign size. 1030 in case of a 1024 size theater."
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(164, 460)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(59, 20)
        Me.numY.TabIndex = 518
        Me.numY.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(48, 460)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(59, 20)
        Me.numX.TabIndex = 517
        Me.numX.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAbY
        '
        Me.lblAbY.AutoSize = True
        Me.lblAbY.Location = New System.Drawing.Point(140, 462)
        Me.lblAbY.Name = "lblAbY"
        Me.lblAbY.Size = New System.Drawing.Size(17, 13)
        Me.lblAbY.TabIndex = 516
        Me.lblAbY.Text = "Y:"
        '
        'lblAbX
        '
        Me.lblAbX.AutoSize = True
        Me.lblAbX.Location = New System.Drawing.Point(25, 426)
        Me.lblAbX.Name = "lblAbX"
        Me.lblAbX.Size = New System.Drawing.Size(17, 13)
        Me.lblAbX.TabIndex = 515
        Me.lblAbX.Text = "X:"
        '
        'btnViewModel
        '
        Me.btnViewModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewModel.Location = New System.Drawing.Point(276, 216)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(116, 23)
        Me.btnViewModel.TabIndex = 505
        Me.btnViewModel.Text = "View 3D Model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'grpNaval
        '
        Me.grpNaval.Controls.Add(Me.chbOtherShips)
        Me.grpNaval.Controls.Add(Me.chbCarrier)
        Me.grpNaval.ForeColor = System.Drawing.Color.Black
        Me.grpNaval.Location = New System.Drawing.Point(262, 413)
        Me.grpNaval.Name = "grpNaval"
        Me.grpNaval.Size = New System.Drawing.Size(130, 82)
        Me.grpNaval.TabIndex = 492
        Me.grpNaval.TabStop = False
        Me.grpNaval.Text = "Naval"
        '
        'chbOtherShips
        '
        Me.chbOtherShips.Checked = True
        Me.chbOtherShips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbOtherShips.Location = New System.Drawing.Point(15, 45)
        Me.chbOtherShips.Name = "chbOtherShips"
        Me.chbOtherShips.Size = New System.Drawing.Size(109, 18)
        Me.chbOtherShips.TabIndex = 84
        Me.chbOtherShips.Text = "Other Ships"
        Me.chbOtherShips.UseVisualStyleBackColor = True
        '
        'chbCarrier
        '
        Me.chbCarrier.Checked = True
        Me.chbCarrier.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbCarrier.Location = New System.Drawing.Point(15, 23)
        Me.chbCarrier.Name = "chbCarrier"
        Me.chbCarrier.Size = New System.Drawing.Size(109, 16)
        Me.chbCarrier.TabIndex = 83
        Me.chbCarrier.Text = "Carrier"
        Me.chbCarrier.UseVisualStyleBackColor = True
        '
        'lblY
        '
        Me.lblY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblY.Location = New System.Drawing.Point(70, 484)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(16, 15)
        Me.lblY.TabIndex = 521
        Me.lblY.Text = "Y"
        '
        'lblX
        '
        Me.lblX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblX.Location = New System.Drawing.Point(12, 484)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(16, 15)
        Me.lblX.TabIndex = 520
        Me.lblX.Text = "X"
        '
        'lblPosY
        '
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(86, 484)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(36, 15)
        Me.lblPosY.TabIndex = 519
        Me.lblPosY.Text = "lblPosY"
        '
        'lblPosX
        '
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(28, 484)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(36, 15)
        Me.lblPosX.TabIndex = 518
        Me.lblPosX.Text = "lblPosX"
        '
        'lblMapInfo
        '
        Me.lblMapInfo.AutoSize = True
        Me.lblMapInfo.Location = New System.Drawing.Point(9, 504)
        Me.lblMapInfo.Name = "lblMapInfo"
        Me.lblMapInfo.Size = New System.Drawing.Size(148, 13)
        Me.lblMapInfo.TabIndex = 522
        Me.lblMapInfo.Text = "Click an airbase icon to select"
        '
        'grpOffmapCalculations
        '
        Me.grpOffmapCalculations.Controls.Add(Me.lblDistKm)
        Me.grpOffmapCalculations.Controls.Add(Me.lblDist)
        Me.grpOffmapCalculations.Controls.Add(Me.lblBrg)
        Me.grpOffmapCalculations.Controls.Add(Me.grpBaseCoordinate)
        Me.grpOffmapCalculations.Controls.Add(Me.lblDistance)
        Me.grpOffmapCalculations.Controls.Add(Me.lblBearing)
        Me.grpOffmapCalculations.Controls.Add(Me.mxtLong)
        Me.grpOffmapCalculations.Controls.Add(Me.mxtLat)
        Me.grpOffmapCalculations.Controls.Add(Me.lblOffmapYVal)
        Me.grpOffmapCalculations.Controls.Add(Me.lblOffmapXVal)
        Me.grpOffmapCalculations.Controls.Add(Me.lblOffmapY)
        Me.grpOffmapCalculations.Controls.Add(Me.lblOffmapX)
        Me.grpOffmapCalculations.Controls.Add(Me.btnCalculateXY)
        Me.grpOffmapCalculations.Controls.Add(Me.cboEW)
        Me.grpOffmapCalculations.Controls.Add(Me.cboNS)
        Me.grpOffmapCalculations.Location = New System.Drawing.Point(924, 12)
        Me.grpOffmapCalculations.Name = "grpOffmapCalculations"
        Me.grpOffmapCalculations.Size = New System.Drawing.Size(211, 356)
        Me.grpOffmapCalculations.TabIndex = 523
        Me.grpOffmapCalculations.TabStop = False
        Me.grpOffmapCalculations.Text = "Offmap Calculations"
        '
        'lblDistKm
        '
        Me.lblDistKm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistKm.Location = New System.Drawing.Point(82, 331)
        Me.lblDistKm.Name = "lblDistKm"
        Me.lblDistKm.Size = New System.Drawing.Size(112, 20)
        Me.lblDistKm.TabIndex = 18
        Me.lblDistKm.Text = "0"
        '
        'lblDist
        '
        Me.lblDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist.Location = New System.Drawing.Point(39, 311)
        Me.lblDist.Name = "lblDist"
        Me.lblDist.Size = New System.Drawing.Size(37, 24)
        Me.lblDist.TabIndex = 17
        Me.lblDist.Text = "Dist"
        '
        'lblBrg
        '
        Me.lblBrg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrg.Location = New System.Drawing.Point(39, 282)
        Me.lblBrg.Name = "lblBrg"
        Me.lblBrg.Size = New System.Drawing.Size(37, 24)
        Me.lblBrg.TabIndex = 16
        Me.lblBrg.Text = "Brg"
        '
        'grpBaseCoordinate
        '
        Me.grpBaseCoordinate.Controls.Add(Me.lblBaseLat)
        Me.grpBaseCoordinate.Controls.Add(Me.lblBaseLong)
        Me.grpBaseCoordinate.Location = New System.Drawing.Point(30, 24)
        Me.grpBaseCoordinate.Name = "grpBaseCoordinate"
        Me.grpBaseCoordinate.Size = New System.Drawing.Size(164, 93)
        Me.grpBaseCoordinate.TabIndex = 15
        Me.grpBaseCoordinate.TabStop = False
        Me.grpBaseCoordinate.Text = "Base coordinates"
        '
        'lblBaseLat
        '
        Me.lblBaseLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseLat.Location = New System.Drawing.Point(19, 23)
        Me.lblBaseLat.Name = "lblBaseLat"
        Me.lblBaseLat.Size = New System.Drawing.Size(101, 23)
        Me.lblBaseLat.TabIndex = 11
        Me.lblBaseLat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBaseLong
        '
        Me.lblBaseLong.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseLong.Location = New System.Drawing.Point(19, 56)
        Me.lblBaseLong.Name = "lblBaseLong"
        Me.lblBaseLong.Size = New System.Drawing.Size(101, 23)
        Me.lblBaseLong.TabIndex = 12
        Me.lblBaseLong.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDistance
        '
        Me.lblDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistance.Location = New System.Drawing.Point(82, 311)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.Size = New System.Drawing.Size(112, 20)
        Me.lblDistance.TabIndex = 14
        Me.lblDistance.Text = "0"
        '
        'lblBearing
        '
        Me.lblBearing.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBearing.Location = New System.Drawing.Point(82, 282)
        Me.lblBearing.Name = "lblBearing"
        Me.lblBearing.Size = New System.Drawing.Size(47, 24)
        Me.lblBearing.TabIndex = 13
        Me.lblBearing.Text = "0"
        '
        'mxtLong
        '
        Me.mxtLong.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.mxtLong.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtLong.Location = New System.Drawing.Point(86, 155)
        Me.mxtLong.Mask = "000,00.000"
        Me.mxtLong.Name = "mxtLong"
        Me.mxtLong.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtLong.Size = New System.Drawing.Size(97, 26)
        Me.mxtLong.TabIndex = 10
        Me.mxtLong.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mxtLong.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtLat
        '
        Me.mxtLat.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.mxtLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtLat.Location = New System.Drawing.Point(86, 123)
        Me.mxtLat.Mask = "00,00.000"
        Me.mxtLat.Name = "mxtLat"
        Me.mxtLat.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtLat.Size = New System.Drawing.Size(97, 26)
        Me.mxtLat.TabIndex = 9
        Me.mxtLat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mxtLat.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblOffmapYVal
        '
        Me.lblOffmapYVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffmapYVal.Location = New System.Drawing.Point(69, 253)
        Me.lblOffmapYVal.Name = "lblOffmapYVal"
        Me.lblOffmapYVal.Size = New System.Drawing.Size(81, 23)
        Me.lblOffmapYVal.TabIndex = 8
        '
        'lblOffmapXVal
        '
        Me.lblOffmapXVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffmapXVal.Location = New System.Drawing.Point(69, 228)
        Me.lblOffmapXVal.Name = "lblOffmapXVal"
        Me.lblOffmapXVal.Size = New System.Drawing.Size(81, 23)
        Me.lblOffmapXVal.TabIndex = 7
        '
        'lblOffmapY
        '
        Me.lblOffmapY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffmapY.Location = New System.Drawing.Point(40, 253)
        Me.lblOffmapY.Name = "lblOffmapY"
        Me.lblOffmapY.Size = New System.Drawing.Size(23, 23)
        Me.lblOffmapY.TabIndex = 6
        Me.lblOffmapY.Text = "Y"
        '
        'lblOffmapX
        '
        Me.lblOffmapX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffmapX.Location = New System.Drawing.Point(40, 228)
        Me.lblOffmapX.Name = "lblOffmapX"
        Me.lblOffmapX.Size = New System.Drawing.Size(23, 23)
        Me.lblOffmapX.TabIndex = 5
        Me.lblOffmapX.Text = "X"
        '
        'btnCalculateXY
        '
        Me.btnCalculateXY.Location = New System.Drawing.Point(86, 187)
        Me.btnCalculateXY.Name = "btnCalculateXY"
        Me.btnCalculateXY.Size = New System.Drawing.Size(97, 23)
        Me.btnCalculateXY.TabIndex = 4
        Me.btnCalculateXY.Text = "Calculate X/Y"
        Me.btnCalculateXY.UseVisualStyleBackColor = True
        '
        'cboEW
        '
        Me.cboEW.AutoCompleteCustomSource.AddRange(New String() {"N", "S"})
        Me.cboEW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEW.FormattingEnabled = True
        Me.cboEW.Items.AddRange(New Object() {"E", "W"})
        Me.cboEW.Location = New System.Drawing.Point(30, 155)
        Me.cboEW.Name = "cboEW"
        Me.cboEW.Size = New System.Drawing.Size(50, 28)
        Me.cboEW.TabIndex = 3
        Me.cboEW.Visible = False
        '
        'cboNS
        '
        Me.cboNS.AutoCompleteCustomSource.AddRange(New String() {"N", "S"})
        Me.cboNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNS.FormattingEnabled = True
        Me.cboNS.Items.AddRange(New Object() {"N", "S"})
        Me.cboNS.Location = New System.Drawing.Point(30, 123)
        Me.cboNS.Name = "cboNS"
        Me.cboNS.Size = New System.Drawing.Size(50, 28)
        Me.cboNS.TabIndex = 2
        Me.cboNS.Visible = False
        '
        'grpHeliPts
        '
        Me.grpHeliPts.Controls.Add(Me.lblHeliWarning)
        Me.grpHeliPts.Controls.Add(Me.lblHeliPtVal)
        Me.grpHeliPts.Controls.Add(Me.lblHeliPt)
        Me.grpHeliPts.Location = New System.Drawing.Point(924, 381)
        Me.grpHeliPts.Name = "grpHeliPts"
        Me.grpHeliPts.Size = New System.Drawing.Size(211, 69)
        Me.grpHeliPts.TabIndex = 524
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
        'cntAddSqMap
        '
        Me.cntAddSqMap.Image = Nothing
        Me.cntAddSqMap.initialimage = Nothing
        Me.cntAddSqMap.Location = New System.Drawing.Point(12, 17)
        Me.cntAddSqMap.Name = "cntAddSqMap"
        Me.cntAddSqMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntAddSqMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntAddSqMap.PanMode = True
        Me.cntAddSqMap.ScrollbarsVisible = False
        Me.cntAddSqMap.Size = New System.Drawing.Size(500, 464)
        Me.cntAddSqMap.StretchImageToFit = False
        Me.cntAddSqMap.TabIndex = 137
        Me.cntAddSqMap.ZoomFactor = 0.29296875R
        Me.cntAddSqMap.ZoomLimit = 0.29296875R
        Me.cntAddSqMap.ZoomOnMouseWheel = True
        '
        'fclsAddSquadron
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1155, 632)
        Me.Controls.Add(Me.grpHeliPts)
        Me.Controls.Add(Me.grpOffmapCalculations)
        Me.Controls.Add(Me.lblMapInfo)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblPosY)
        Me.Controls.Add(Me.lblPosX)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.cntAddSqMap)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAddSquadron"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Squadron"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpArmy.ResumeLayout(False)
        Me.grpAirports.ResumeLayout(False)
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNaval.ResumeLayout(False)
        Me.grpOffmapCalculations.ResumeLayout(False)
        Me.grpOffmapCalculations.PerformLayout()
        Me.grpBaseCoordinate.ResumeLayout(False)
        Me.grpHeliPts.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboAirbase As System.Windows.Forms.ComboBox
    Friend WithEvents cboAircraft As System.Windows.Forms.ComboBox
    Friend WithEvents lblAircraft As System.Windows.Forms.Label
    Friend WithEvents lblAirbase As System.Windows.Forms.Label
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents mxtName As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblNameInfo As System.Windows.Forms.Label
    Friend WithEvents numPatch As System.Windows.Forms.NumericUpDown
    Friend WithEvents picPatch As System.Windows.Forms.PictureBox
    Friend WithEvents lblSquadPatch As System.Windows.Forms.Label
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label
    Friend WithEvents cntAddSqMap As cntImageControl
    Friend WithEvents grpArmy As System.Windows.Forms.GroupBox
    Friend WithEvents chbArmyBase As System.Windows.Forms.CheckBox
    Friend WithEvents grpAirports As System.Windows.Forms.GroupBox
    Friend WithEvents chbHighwayStrips As System.Windows.Forms.CheckBox
    Friend WithEvents chbAirports As System.Windows.Forms.CheckBox
    Friend WithEvents chbNames As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents grpNaval As System.Windows.Forms.GroupBox
    Friend WithEvents chbCarrier As System.Windows.Forms.CheckBox
    Friend WithEvents btnViewModel As System.Windows.Forms.Button
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblPosY As System.Windows.Forms.Label
    Friend WithEvents lblPosX As System.Windows.Forms.Label
    Friend WithEvents lblThrSizeY As System.Windows.Forms.Label
    Friend WithEvents lblThrSizeX As System.Windows.Forms.Label
    Friend WithEvents lblOffMapInfo As System.Windows.Forms.Label
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAbY As System.Windows.Forms.Label
    Friend WithEvents lblAbX As System.Windows.Forms.Label
    Friend WithEvents lblPatchName As System.Windows.Forms.Label
    Friend WithEvents chbOtherShips As System.Windows.Forms.CheckBox
    Friend WithEvents lblMapInfo As System.Windows.Forms.Label
    Friend WithEvents chbAllTeams As System.Windows.Forms.CheckBox
    Friend WithEvents grpOffmapCalculations As System.Windows.Forms.GroupBox
    Friend WithEvents lblOffmapYVal As System.Windows.Forms.Label
    Friend WithEvents lblOffmapXVal As System.Windows.Forms.Label
    Friend WithEvents lblOffmapY As System.Windows.Forms.Label
    Friend WithEvents lblOffmapX As System.Windows.Forms.Label
    Friend WithEvents btnCalculateXY As System.Windows.Forms.Button
    Friend WithEvents cboEW As System.Windows.Forms.ComboBox
    Friend WithEvents cboNS As System.Windows.Forms.ComboBox
    Friend WithEvents mxtLong As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxtLat As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblBaseLong As System.Windows.Forms.Label
    Friend WithEvents lblBaseLat As System.Windows.Forms.Label
    Friend WithEvents lblBearing As System.Windows.Forms.Label
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents lblBrg As System.Windows.Forms.Label
    Friend WithEvents grpBaseCoordinate As System.Windows.Forms.GroupBox
    Friend WithEvents lblDist As System.Windows.Forms.Label
    Friend WithEvents lblDistKm As System.Windows.Forms.Label
    Friend WithEvents cboOffMapAb As System.Windows.Forms.ComboBox
    Friend WithEvents lblOffMapAb As System.Windows.Forms.Label
    Friend WithEvents grpHeliPts As System.Windows.Forms.GroupBox
    Friend WithEvents lblHeliPtVal As System.Windows.Forms.Label
    Friend WithEvents lblHeliPt As System.Windows.Forms.Label
    Friend WithEvents lblHeliWarning As System.Windows.Forms.Label
    Friend WithEvents numYearSelected As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbYearFilter As System.Windows.Forms.CheckBox
End Class
End Namespace
