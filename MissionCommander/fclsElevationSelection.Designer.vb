Namespace MissionCommander
Partial Class fclsElevationSelection
    Inherits System.Windows.Forms.Form

    ' '' NOTE: The following procedure is required by the Windows Form Designer
    ' '' It can be modified using the Windows Form Designer.  
    ' '' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblWater = New System.Windows.Forms.Label()
        Me.numHeight1 = New System.Windows.Forms.NumericUpDown()
        Me.numHeight2 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor1 = New System.Windows.Forms.Label()
        Me.lblColor2 = New System.Windows.Forms.Label()
        Me.lblColor3 = New System.Windows.Forms.Label()
        Me.numHeight3 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor4 = New System.Windows.Forms.Label()
        Me.numHeight4 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor5 = New System.Windows.Forms.Label()
        Me.numHeight5 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor6 = New System.Windows.Forms.Label()
        Me.numHeight6 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor7 = New System.Windows.Forms.Label()
        Me.numHeight7 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor8 = New System.Windows.Forms.Label()
        Me.numHeight8 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor16 = New System.Windows.Forms.Label()
        Me.lblColor15 = New System.Windows.Forms.Label()
        Me.numHeight15 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor14 = New System.Windows.Forms.Label()
        Me.numHeight14 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor13 = New System.Windows.Forms.Label()
        Me.numHeight13 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor12 = New System.Windows.Forms.Label()
        Me.numHeight12 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor11 = New System.Windows.Forms.Label()
        Me.numHeight11 = New System.Windows.Forms.NumericUpDown()
        Me.lblColor10 = New System.Windows.Forms.Label()
        Me.lblColor9 = New System.Windows.Forms.Label()
        Me.numHeight10 = New System.Windows.Forms.NumericUpDown()
        Me.numHeight9 = New System.Windows.Forms.NumericUpDown()
        Me.btnDefaults = New System.Windows.Forms.Button()
        Me.btnC1 = New System.Windows.Forms.Button()
        Me.btnC2 = New System.Windows.Forms.Button()
        Me.btnC3 = New System.Windows.Forms.Button()
        Me.btnC4 = New System.Windows.Forms.Button()
        Me.btnC5 = New System.Windows.Forms.Button()
        Me.btnC6 = New System.Windows.Forms.Button()
        Me.btnC7 = New System.Windows.Forms.Button()
        Me.btnC8 = New System.Windows.Forms.Button()
        Me.btnC16 = New System.Windows.Forms.Button()
        Me.btnC15 = New System.Windows.Forms.Button()
        Me.btnC14 = New System.Windows.Forms.Button()
        Me.btnC13 = New System.Windows.Forms.Button()
        Me.btnC12 = New System.Windows.Forms.Button()
        Me.btnC11 = New System.Windows.Forms.Button()
        Me.btnC10 = New System.Windows.Forms.Button()
        Me.btnC9 = New System.Windows.Forms.Button()
        Me.lblzero = New System.Windows.Forms.Label()
        Me.btnCsealevel = New System.Windows.Forms.Button()
        Me.chbRiver = New System.Windows.Forms.CheckBox()
        Me.btnAllWhite = New System.Windows.Forms.Button()
        Me.chbUrban = New System.Windows.Forms.CheckBox()
        Me.chbForest = New System.Windows.Forms.CheckBox()
        Me.btnSaveBackup = New System.Windows.Forms.Button()
        Me.btnLoadBackup = New System.Windows.Forms.Button()
        Me.chbLines = New System.Windows.Forms.CheckBox()
        Me.cboResolution = New System.Windows.Forms.ComboBox()
        Me.lblRes = New System.Windows.Forms.Label()
        Me.chbTransparent = New System.Windows.Forms.CheckBox()
        Me.chbLinesOnly = New System.Windows.Forms.CheckBox()
        Me.lblRgb = New System.Windows.Forms.Label()
        Me.btnCriverLarge = New System.Windows.Forms.Button()
        Me.lblRiverLarge = New System.Windows.Forms.Label()
        Me.btnSkyvector = New System.Windows.Forms.Button()
        Me.chbRoads = New System.Windows.Forms.CheckBox()
        Me.lblClipboard = New System.Windows.Forms.Label()
        Me.lblClipboadInfo = New System.Windows.Forms.Label()
        Me.btnCroad = New System.Windows.Forms.Button()
        Me.lblRoad = New System.Windows.Forms.Label()
        Me.btnCurban = New System.Windows.Forms.Button()
        Me.lblUrban = New System.Windows.Forms.Label()
        Me.chbElv = New System.Windows.Forms.CheckBox()
        Me.chbGrid = New System.Windows.Forms.CheckBox()
        Me.chbGridFine = New System.Windows.Forms.CheckBox()
        Me.chbGridNr = New System.Windows.Forms.CheckBox()
        Me.numWaterLim = New System.Windows.Forms.NumericUpDown()
        Me.lblWaterLim = New System.Windows.Forms.Label()
        Me.btnCriverSmall = New System.Windows.Forms.Button()
        Me.lblRiverSmall = New System.Windows.Forms.Label()
        Me.chbHighway = New System.Windows.Forms.CheckBox()
        Me.chbOverwrite = New System.Windows.Forms.CheckBox()
        Me.btnCHighway = New System.Windows.Forms.Button()
        Me.lblHighway = New System.Windows.Forms.Label()
        Me.lblPathWidth = New System.Windows.Forms.Label()
        Me.numRoadWidth = New System.Windows.Forms.NumericUpDown()
        Me.numRiverWidth = New System.Windows.Forms.NumericUpDown()
        Me.lblRiverInfo = New System.Windows.Forms.Label()
        Me.btnRoadInfo = New System.Windows.Forms.Button()
        Me.btnRiverInfo = New System.Windows.Forms.Button()
        Me.btnCforest = New System.Windows.Forms.Button()
        Me.lblForest = New System.Windows.Forms.Label()
        Me.numNoForestHeight = New System.Windows.Forms.NumericUpDown()
        Me.lblNoForestHeight = New System.Windows.Forms.Label()
        Me.lblRoadInfo = New System.Windows.Forms.Label()
        Me.chbMagVar = New System.Windows.Forms.CheckBox()
        Me.chbUseExisting = New System.Windows.Forms.CheckBox()
        Me.chbEvenNmbrsOnly = New System.Windows.Forms.CheckBox()
        CType(Me.numHeight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWaterLim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRoadWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRiverWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNoForestHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(945, 835)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(120, 38)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(714, 835)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 38)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblWater
        '
        Me.lblWater.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWater.Location = New System.Drawing.Point(47, 703)
        Me.lblWater.Name = "lblWater"
        Me.lblWater.Size = New System.Drawing.Size(127, 34)
        Me.lblWater.TabIndex = 2
        Me.lblWater.Text = "Sea level"
        Me.lblWater.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight1
        '
        Me.numHeight1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight1.Location = New System.Drawing.Point(43, 598)
        Me.numHeight1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight1.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight1.Name = "numHeight1"
        Me.numHeight1.Size = New System.Drawing.Size(60, 22)
        Me.numHeight1.TabIndex = 3
        Me.numHeight1.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'numHeight2
        '
        Me.numHeight2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight2.Location = New System.Drawing.Point(43, 519)
        Me.numHeight2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight2.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight2.Name = "numHeight2"
        Me.numHeight2.Size = New System.Drawing.Size(60, 22)
        Me.numHeight2.TabIndex = 4
        Me.numHeight2.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor1
        '
        Me.lblColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor1.Location = New System.Drawing.Point(47, 625)
        Me.lblColor1.Name = "lblColor1"
        Me.lblColor1.Size = New System.Drawing.Size(127, 34)
        Me.lblColor1.TabIndex = 5
        Me.lblColor1.Text = "Color 1"
        Me.lblColor1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor2
        '
        Me.lblColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor2.Location = New System.Drawing.Point(47, 547)
        Me.lblColor2.Name = "lblColor2"
        Me.lblColor2.Size = New System.Drawing.Size(127, 34)
        Me.lblColor2.TabIndex = 6
        Me.lblColor2.Text = "Color 2"
        Me.lblColor2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor3
        '
        Me.lblColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor3.Location = New System.Drawing.Point(47, 474)
        Me.lblColor3.Name = "lblColor3"
        Me.lblColor3.Size = New System.Drawing.Size(127, 34)
        Me.lblColor3.TabIndex = 8
        Me.lblColor3.Text = "Color 3"
        Me.lblColor3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight3
        '
        Me.numHeight3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight3.Location = New System.Drawing.Point(43, 446)
        Me.numHeight3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight3.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight3.Name = "numHeight3"
        Me.numHeight3.Size = New System.Drawing.Size(60, 22)
        Me.numHeight3.TabIndex = 7
        Me.numHeight3.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor4
        '
        Me.lblColor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor4.Location = New System.Drawing.Point(47, 400)
        Me.lblColor4.Name = "lblColor4"
        Me.lblColor4.Size = New System.Drawing.Size(127, 34)
        Me.lblColor4.TabIndex = 10
        Me.lblColor4.Text = "Color 4"
        Me.lblColor4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight4
        '
        Me.numHeight4.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight4.Location = New System.Drawing.Point(43, 373)
        Me.numHeight4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight4.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight4.Name = "numHeight4"
        Me.numHeight4.Size = New System.Drawing.Size(60, 22)
        Me.numHeight4.TabIndex = 9
        Me.numHeight4.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor5
        '
        Me.lblColor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor5.Location = New System.Drawing.Point(47, 323)
        Me.lblColor5.Name = "lblColor5"
        Me.lblColor5.Size = New System.Drawing.Size(127, 34)
        Me.lblColor5.TabIndex = 12
        Me.lblColor5.Text = "Color 5"
        Me.lblColor5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight5
        '
        Me.numHeight5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight5.Location = New System.Drawing.Point(43, 295)
        Me.numHeight5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight5.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight5.Name = "numHeight5"
        Me.numHeight5.Size = New System.Drawing.Size(60, 22)
        Me.numHeight5.TabIndex = 11
        Me.numHeight5.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor6
        '
        Me.lblColor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor6.Location = New System.Drawing.Point(47, 244)
        Me.lblColor6.Name = "lblColor6"
        Me.lblColor6.Size = New System.Drawing.Size(127, 34)
        Me.lblColor6.TabIndex = 14
        Me.lblColor6.Text = "Color 6"
        Me.lblColor6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight6
        '
        Me.numHeight6.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight6.Location = New System.Drawing.Point(43, 216)
        Me.numHeight6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight6.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight6.Name = "numHeight6"
        Me.numHeight6.Size = New System.Drawing.Size(60, 22)
        Me.numHeight6.TabIndex = 13
        Me.numHeight6.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor7
        '
        Me.lblColor7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor7.Location = New System.Drawing.Point(47, 166)
        Me.lblColor7.Name = "lblColor7"
        Me.lblColor7.Size = New System.Drawing.Size(127, 34)
        Me.lblColor7.TabIndex = 16
        Me.lblColor7.Text = "Color 7"
        Me.lblColor7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight7
        '
        Me.numHeight7.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight7.Location = New System.Drawing.Point(43, 138)
        Me.numHeight7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight7.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight7.Name = "numHeight7"
        Me.numHeight7.Size = New System.Drawing.Size(60, 22)
        Me.numHeight7.TabIndex = 15
        Me.numHeight7.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor8
        '
        Me.lblColor8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor8.Location = New System.Drawing.Point(47, 87)
        Me.lblColor8.Name = "lblColor8"
        Me.lblColor8.Size = New System.Drawing.Size(127, 34)
        Me.lblColor8.TabIndex = 18
        Me.lblColor8.Text = "Color 8"
        Me.lblColor8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight8
        '
        Me.numHeight8.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight8.Location = New System.Drawing.Point(43, 59)
        Me.numHeight8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight8.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight8.Name = "numHeight8"
        Me.numHeight8.Size = New System.Drawing.Size(60, 22)
        Me.numHeight8.TabIndex = 17
        Me.numHeight8.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor16
        '
        Me.lblColor16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor16.Location = New System.Drawing.Point(218, 87)
        Me.lblColor16.Name = "lblColor16"
        Me.lblColor16.Size = New System.Drawing.Size(127, 34)
        Me.lblColor16.TabIndex = 34
        Me.lblColor16.Text = "Color 16"
        Me.lblColor16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor15
        '
        Me.lblColor15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor15.Location = New System.Drawing.Point(218, 166)
        Me.lblColor15.Name = "lblColor15"
        Me.lblColor15.Size = New System.Drawing.Size(127, 34)
        Me.lblColor15.TabIndex = 32
        Me.lblColor15.Text = "Color 15"
        Me.lblColor15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight15
        '
        Me.numHeight15.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight15.Location = New System.Drawing.Point(214, 138)
        Me.numHeight15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight15.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight15.Name = "numHeight15"
        Me.numHeight15.Size = New System.Drawing.Size(60, 22)
        Me.numHeight15.TabIndex = 31
        Me.numHeight15.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor14
        '
        Me.lblColor14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor14.Location = New System.Drawing.Point(218, 244)
        Me.lblColor14.Name = "lblColor14"
        Me.lblColor14.Size = New System.Drawing.Size(127, 34)
        Me.lblColor14.TabIndex = 30
        Me.lblColor14.Text = "Color 14"
        Me.lblColor14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight14
        '
        Me.numHeight14.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight14.Location = New System.Drawing.Point(214, 216)
        Me.numHeight14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight14.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight14.Name = "numHeight14"
        Me.numHeight14.Size = New System.Drawing.Size(60, 22)
        Me.numHeight14.TabIndex = 29
        Me.numHeight14.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor13
        '
        Me.lblColor13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor13.Location = New System.Drawing.Point(218, 323)
        Me.lblColor13.Name = "lblColor13"
        Me.lblColor13.Size = New System.Drawing.Size(127, 34)
        Me.lblColor13.TabIndex = 28
        Me.lblColor13.Text = "Color 13"
        Me.lblColor13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight13
        '
        Me.numHeight13.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight13.Location = New System.Drawing.Point(214, 295)
        Me.numHeight13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight13.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight13.Name = "numHeight13"
        Me.numHeight13.Size = New System.Drawing.Size(60, 22)
        Me.numHeight13.TabIndex = 27
        Me.numHeight13.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor12
        '
        Me.lblColor12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor12.Location = New System.Drawing.Point(218, 400)
        Me.lblColor12.Name = "lblColor12"
        Me.lblColor12.Size = New System.Drawing.Size(127, 34)
        Me.lblColor12.TabIndex = 26
        Me.lblColor12.Text = "Color 12"
        Me.lblColor12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight12
        '
        Me.numHeight12.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight12.Location = New System.Drawing.Point(214, 373)
        Me.numHeight12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight12.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight12.Name = "numHeight12"
        Me.numHeight12.Size = New System.Drawing.Size(60, 22)
        Me.numHeight12.TabIndex = 25
        Me.numHeight12.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor11
        '
        Me.lblColor11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor11.Location = New System.Drawing.Point(218, 474)
        Me.lblColor11.Name = "lblColor11"
        Me.lblColor11.Size = New System.Drawing.Size(127, 34)
        Me.lblColor11.TabIndex = 24
        Me.lblColor11.Text = "Color 11"
        Me.lblColor11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight11
        '
        Me.numHeight11.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight11.Location = New System.Drawing.Point(214, 446)
        Me.numHeight11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight11.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight11.Name = "numHeight11"
        Me.numHeight11.Size = New System.Drawing.Size(60, 22)
        Me.numHeight11.TabIndex = 23
        Me.numHeight11.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor10
        '
        Me.lblColor10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor10.Location = New System.Drawing.Point(218, 547)
        Me.lblColor10.Name = "lblColor10"
        Me.lblColor10.Size = New System.Drawing.Size(127, 34)
        Me.lblColor10.TabIndex = 22
        Me.lblColor10.Text = "Color 10"
        Me.lblColor10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor9
        '
        Me.lblColor9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor9.Location = New System.Drawing.Point(218, 625)
        Me.lblColor9.Name = "lblColor9"
        Me.lblColor9.Size = New System.Drawing.Size(127, 34)
        Me.lblColor9.TabIndex = 21
        Me.lblColor9.Text = "Color 9"
        Me.lblColor9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight10
        '
        Me.numHeight10.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight10.Location = New System.Drawing.Point(214, 519)
        Me.numHeight10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight10.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight10.Name = "numHeight10"
        Me.numHeight10.Size = New System.Drawing.Size(60, 22)
        Me.numHeight10.TabIndex = 20
        Me.numHeight10.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'numHeight9
        '
        Me.numHeight9.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight9.Location = New System.Drawing.Point(214, 598)
        Me.numHeight9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numHeight9.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numHeight9.Name = "numHeight9"
        Me.numHeight9.Size = New System.Drawing.Size(60, 22)
        Me.numHeight9.TabIndex = 19
        Me.numHeight9.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'btnDefaults
        '
        Me.btnDefaults.Location = New System.Drawing.Point(713, 427)
        Me.btnDefaults.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDefaults.Name = "btnDefaults"
        Me.btnDefaults.Size = New System.Drawing.Size(145, 36)
        Me.btnDefaults.TabIndex = 35
        Me.btnDefaults.Text = "Defaults"
        Me.btnDefaults.UseVisualStyleBackColor = True
        '
        'btnC1
        '
        Me.btnC1.Location = New System.Drawing.Point(12, 624)
        Me.btnC1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC1.Name = "btnC1"
        Me.btnC1.Size = New System.Drawing.Size(34, 34)
        Me.btnC1.TabIndex = 36
        Me.btnC1.Text = "C"
        Me.btnC1.UseVisualStyleBackColor = True
        '
        'btnC2
        '
        Me.btnC2.Location = New System.Drawing.Point(12, 546)
        Me.btnC2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC2.Name = "btnC2"
        Me.btnC2.Size = New System.Drawing.Size(34, 34)
        Me.btnC2.TabIndex = 37
        Me.btnC2.Text = "C"
        Me.btnC2.UseVisualStyleBackColor = True
        '
        'btnC3
        '
        Me.btnC3.Location = New System.Drawing.Point(12, 473)
        Me.btnC3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC3.Name = "btnC3"
        Me.btnC3.Size = New System.Drawing.Size(34, 34)
        Me.btnC3.TabIndex = 38
        Me.btnC3.Text = "C"
        Me.btnC3.UseVisualStyleBackColor = True
        '
        'btnC4
        '
        Me.btnC4.Location = New System.Drawing.Point(12, 399)
        Me.btnC4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC4.Name = "btnC4"
        Me.btnC4.Size = New System.Drawing.Size(34, 34)
        Me.btnC4.TabIndex = 39
        Me.btnC4.Text = "C"
        Me.btnC4.UseVisualStyleBackColor = True
        '
        'btnC5
        '
        Me.btnC5.Location = New System.Drawing.Point(12, 321)
        Me.btnC5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC5.Name = "btnC5"
        Me.btnC5.Size = New System.Drawing.Size(34, 34)
        Me.btnC5.TabIndex = 40
        Me.btnC5.Text = "C"
        Me.btnC5.UseVisualStyleBackColor = True
        '
        'btnC6
        '
        Me.btnC6.Location = New System.Drawing.Point(12, 243)
        Me.btnC6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC6.Name = "btnC6"
        Me.btnC6.Size = New System.Drawing.Size(34, 34)
        Me.btnC6.TabIndex = 41
        Me.btnC6.Text = "C"
        Me.btnC6.UseVisualStyleBackColor = True
        '
        'btnC7
        '
        Me.btnC7.Location = New System.Drawing.Point(12, 165)
        Me.btnC7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC7.Name = "btnC7"
        Me.btnC7.Size = New System.Drawing.Size(34, 34)
        Me.btnC7.TabIndex = 42
        Me.btnC7.Text = "C"
        Me.btnC7.UseVisualStyleBackColor = True
        '
        'btnC8
        '
        Me.btnC8.Location = New System.Drawing.Point(12, 86)
        Me.btnC8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC8.Name = "btnC8"
        Me.btnC8.Size = New System.Drawing.Size(34, 34)
        Me.btnC8.TabIndex = 43
        Me.btnC8.Text = "C"
        Me.btnC8.UseVisualStyleBackColor = True
        '
        'btnC16
        '
        Me.btnC16.Location = New System.Drawing.Point(183, 86)
        Me.btnC16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC16.Name = "btnC16"
        Me.btnC16.Size = New System.Drawing.Size(34, 34)
        Me.btnC16.TabIndex = 44
        Me.btnC16.Text = "C"
        Me.btnC16.UseVisualStyleBackColor = True
        '
        'btnC15
        '
        Me.btnC15.Location = New System.Drawing.Point(183, 165)
        Me.btnC15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC15.Name = "btnC15"
        Me.btnC15.Size = New System.Drawing.Size(34, 34)
        Me.btnC15.TabIndex = 45
        Me.btnC15.Text = "C"
        Me.btnC15.UseVisualStyleBackColor = True
        '
        'btnC14
        '
        Me.btnC14.Location = New System.Drawing.Point(183, 243)
        Me.btnC14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC14.Name = "btnC14"
        Me.btnC14.Size = New System.Drawing.Size(34, 34)
        Me.btnC14.TabIndex = 46
        Me.btnC14.Text = "C"
        Me.btnC14.UseVisualStyleBackColor = True
        '
        'btnC13
        '
        Me.btnC13.Location = New System.Drawing.Point(183, 322)
        Me.btnC13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC13.Name = "btnC13"
        Me.btnC13.Size = New System.Drawing.Size(34, 34)
        Me.btnC13.TabIndex = 47
        Me.btnC13.Text = "C"
        Me.btnC13.UseVisualStyleBackColor = True
        '
        'btnC12
        '
        Me.btnC12.Location = New System.Drawing.Point(183, 399)
        Me.btnC12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC12.Name = "btnC12"
        Me.btnC12.Size = New System.Drawing.Size(34, 34)
        Me.btnC12.TabIndex = 48
        Me.btnC12.Text = "C"
        Me.btnC12.UseVisualStyleBackColor = True
        '
        'btnC11
        '
        Me.btnC11.Location = New System.Drawing.Point(183, 473)
        Me.btnC11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC11.Name = "btnC11"
        Me.btnC11.Size = New System.Drawing.Size(34, 34)
        Me.btnC11.TabIndex = 49
        Me.btnC11.Text = "C"
        Me.btnC11.UseVisualStyleBackColor = True
        '
        'btnC10
        '
        Me.btnC10.Location = New System.Drawing.Point(183, 546)
        Me.btnC10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC10.Name = "btnC10"
        Me.btnC10.Size = New System.Drawing.Size(34, 34)
        Me.btnC10.TabIndex = 50
        Me.btnC10.Text = "C"
        Me.btnC10.UseVisualStyleBackColor = True
        '
        'btnC9
        '
        Me.btnC9.Location = New System.Drawing.Point(183, 624)
        Me.btnC9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnC9.Name = "btnC9"
        Me.btnC9.Size = New System.Drawing.Size(34, 34)
        Me.btnC9.TabIndex = 51
        Me.btnC9.Text = "C"
        Me.btnC9.UseVisualStyleBackColor = True
        '
        'lblzero
        '
        Me.lblzero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblzero.Location = New System.Drawing.Point(47, 666)
        Me.lblzero.Name = "lblzero"
        Me.lblzero.Size = New System.Drawing.Size(56, 34)
        Me.lblzero.TabIndex = 52
        Me.lblzero.Text = "0'"
        Me.lblzero.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCsealevel
        '
        Me.btnCsealevel.Location = New System.Drawing.Point(12, 701)
        Me.btnCsealevel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCsealevel.Name = "btnCsealevel"
        Me.btnCsealevel.Size = New System.Drawing.Size(34, 34)
        Me.btnCsealevel.TabIndex = 53
        Me.btnCsealevel.Text = "C"
        Me.btnCsealevel.UseVisualStyleBackColor = True
        '
        'chbRiver
        '
        Me.chbRiver.AutoSize = True
        Me.chbRiver.Location = New System.Drawing.Point(713, 157)
        Me.chbRiver.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbRiver.Name = "chbRiver"
        Me.chbRiver.Size = New System.Drawing.Size(89, 21)
        Me.chbRiver.TabIndex = 79
        Me.chbRiver.Text = "Add River"
        Me.chbRiver.UseVisualStyleBackColor = True
        '
        'btnAllWhite
        '
        Me.btnAllWhite.Location = New System.Drawing.Point(713, 508)
        Me.btnAllWhite.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAllWhite.Name = "btnAllWhite"
        Me.btnAllWhite.Size = New System.Drawing.Size(145, 36)
        Me.btnAllWhite.TabIndex = 80
        Me.btnAllWhite.Text = "All White"
        Me.btnAllWhite.UseVisualStyleBackColor = True
        '
        'chbUrban
        '
        Me.chbUrban.AutoSize = True
        Me.chbUrban.Location = New System.Drawing.Point(713, 266)
        Me.chbUrban.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbUrban.Name = "chbUrban"
        Me.chbUrban.Size = New System.Drawing.Size(95, 21)
        Me.chbUrban.TabIndex = 81
        Me.chbUrban.Text = "Add Urban"
        Me.chbUrban.UseVisualStyleBackColor = True
        '
        'chbForest
        '
        Me.chbForest.AutoSize = True
        Me.chbForest.Location = New System.Drawing.Point(713, 183)
        Me.chbForest.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbForest.Name = "chbForest"
        Me.chbForest.Size = New System.Drawing.Size(96, 21)
        Me.chbForest.TabIndex = 82
        Me.chbForest.Text = "Add Forest"
        Me.chbForest.UseVisualStyleBackColor = True
        '
        'btnSaveBackup
        '
        Me.btnSaveBackup.Location = New System.Drawing.Point(714, 657)
        Me.btnSaveBackup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSaveBackup.Name = "btnSaveBackup"
        Me.btnSaveBackup.Size = New System.Drawing.Size(144, 36)
        Me.btnSaveBackup.TabIndex = 84
        Me.btnSaveBackup.Text = "Save Backup"
        Me.btnSaveBackup.UseVisualStyleBackColor = True
        '
        'btnLoadBackup
        '
        Me.btnLoadBackup.Location = New System.Drawing.Point(714, 617)
        Me.btnLoadBackup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnLoadBackup.Name = "btnLoadBackup"
        Me.btnLoadBackup.Size = New System.Drawing.Size(144, 36)
        Me.btnLoadBackup.TabIndex = 83
        Me.btnLoadBackup.Text = "Load Backup"
        Me.btnLoadBackup.UseVisualStyleBackColor = True
        '
        'chbLines
        '
        Me.chbLines.AutoSize = True
        Me.chbLines.Location = New System.Drawing.Point(713, 89)
        Me.chbLines.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbLines.Name = "chbLines"
        Me.chbLines.Size = New System.Drawing.Size(112, 21)
        Me.chbLines.TabIndex = 85
        Me.chbLines.Text = "Add Iso Lines"
        Me.chbLines.UseVisualStyleBackColor = True
        '
        'cboResolution
        '
        Me.cboResolution.FormattingEnabled = True
        Me.cboResolution.Items.AddRange(New Object() {"4096 x 4096", "8192 x 8192", "16384 x 16384"})
        Me.cboResolution.Location = New System.Drawing.Point(441, 14)
        Me.cboResolution.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboResolution.Name = "cboResolution"
        Me.cboResolution.Size = New System.Drawing.Size(138, 24)
        Me.cboResolution.TabIndex = 86
        '
        'lblRes
        '
        Me.lblRes.AutoSize = True
        Me.lblRes.Location = New System.Drawing.Point(308, 17)
        Me.lblRes.Name = "lblRes"
        Me.lblRes.Size = New System.Drawing.Size(75, 17)
        Me.lblRes.TabIndex = 87
        Me.lblRes.Text = "Resolution"
        '
        'chbTransparent
        '
        Me.chbTransparent.Location = New System.Drawing.Point(713, 551)
        Me.chbTransparent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbTransparent.Name = "chbTransparent"
        Me.chbTransparent.Size = New System.Drawing.Size(149, 34)
        Me.chbTransparent.TabIndex = 88
        Me.chbTransparent.Text = "White Transparent"
        Me.chbTransparent.UseVisualStyleBackColor = True
        '
        'chbLinesOnly
        '
        Me.chbLinesOnly.AutoSize = True
        Me.chbLinesOnly.Location = New System.Drawing.Point(713, 120)
        Me.chbLinesOnly.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbLinesOnly.Name = "chbLinesOnly"
        Me.chbLinesOnly.Size = New System.Drawing.Size(113, 21)
        Me.chbLinesOnly.TabIndex = 89
        Me.chbLinesOnly.Text = "Iso Lines only"
        Me.chbLinesOnly.UseVisualStyleBackColor = True
        '
        'lblRgb
        '
        Me.lblRgb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRgb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRgb.Location = New System.Drawing.Point(43, 786)
        Me.lblRgb.Name = "lblRgb"
        Me.lblRgb.Size = New System.Drawing.Size(155, 26)
        Me.lblRgb.TabIndex = 90
        Me.lblRgb.Text = "255, 255, 255"
        Me.lblRgb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnCriverLarge
        '
        Me.btnCriverLarge.Location = New System.Drawing.Point(406, 321)
        Me.btnCriverLarge.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCriverLarge.Name = "btnCriverLarge"
        Me.btnCriverLarge.Size = New System.Drawing.Size(34, 34)
        Me.btnCriverLarge.TabIndex = 92
        Me.btnCriverLarge.Text = "C"
        Me.btnCriverLarge.UseVisualStyleBackColor = True
        '
        'lblRiverLarge
        '
        Me.lblRiverLarge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRiverLarge.Location = New System.Drawing.Point(442, 322)
        Me.lblRiverLarge.Name = "lblRiverLarge"
        Me.lblRiverLarge.Size = New System.Drawing.Size(127, 34)
        Me.lblRiverLarge.TabIndex = 91
        Me.lblRiverLarge.Text = "Rivers Large"
        Me.lblRiverLarge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSkyvector
        '
        Me.btnSkyvector.Location = New System.Drawing.Point(713, 468)
        Me.btnSkyvector.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSkyvector.Name = "btnSkyvector"
        Me.btnSkyvector.Size = New System.Drawing.Size(145, 36)
        Me.btnSkyvector.TabIndex = 93
        Me.btnSkyvector.Text = "Skyvector"
        Me.btnSkyvector.UseVisualStyleBackColor = True
        '
        'chbRoads
        '
        Me.chbRoads.AutoSize = True
        Me.chbRoads.Location = New System.Drawing.Point(714, 210)
        Me.chbRoads.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbRoads.Name = "chbRoads"
        Me.chbRoads.Size = New System.Drawing.Size(187, 21)
        Me.chbRoads.TabIndex = 94
        Me.chbRoads.Text = "Add Roads (Width <= 30)"
        Me.chbRoads.UseVisualStyleBackColor = True
        '
        'lblClipboard
        '
        Me.lblClipboard.Location = New System.Drawing.Point(44, 764)
        Me.lblClipboard.Name = "lblClipboard"
        Me.lblClipboard.Size = New System.Drawing.Size(75, 18)
        Me.lblClipboard.TabIndex = 95
        Me.lblClipboard.Text = "Clipboard"
        '
        'lblClipboadInfo
        '
        Me.lblClipboadInfo.Location = New System.Drawing.Point(39, 820)
        Me.lblClipboadInfo.Name = "lblClipboadInfo"
        Me.lblClipboadInfo.Size = New System.Drawing.Size(344, 18)
        Me.lblClipboadInfo.TabIndex = 96
        Me.lblClipboadInfo.Text = "On color label... Left mouse copy   Right mouse past"
        '
        'btnCroad
        '
        Me.btnCroad.Location = New System.Drawing.Point(406, 243)
        Me.btnCroad.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCroad.Name = "btnCroad"
        Me.btnCroad.Size = New System.Drawing.Size(34, 34)
        Me.btnCroad.TabIndex = 98
        Me.btnCroad.Text = "C"
        Me.btnCroad.UseVisualStyleBackColor = True
        '
        'lblRoad
        '
        Me.lblRoad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRoad.Location = New System.Drawing.Point(442, 244)
        Me.lblRoad.Name = "lblRoad"
        Me.lblRoad.Size = New System.Drawing.Size(127, 34)
        Me.lblRoad.TabIndex = 97
        Me.lblRoad.Text = "Road"
        Me.lblRoad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCurban
        '
        Me.btnCurban.Location = New System.Drawing.Point(406, 86)
        Me.btnCurban.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCurban.Name = "btnCurban"
        Me.btnCurban.Size = New System.Drawing.Size(34, 34)
        Me.btnCurban.TabIndex = 100
        Me.btnCurban.Text = "C"
        Me.btnCurban.UseVisualStyleBackColor = True
        '
        'lblUrban
        '
        Me.lblUrban.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUrban.Location = New System.Drawing.Point(442, 87)
        Me.lblUrban.Name = "lblUrban"
        Me.lblUrban.Size = New System.Drawing.Size(127, 34)
        Me.lblUrban.TabIndex = 99
        Me.lblUrban.Text = "City"
        Me.lblUrban.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chbElv
        '
        Me.chbElv.AutoSize = True
        Me.chbElv.Location = New System.Drawing.Point(713, 52)
        Me.chbElv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbElv.Name = "chbElv"
        Me.chbElv.Size = New System.Drawing.Size(75, 21)
        Me.chbElv.TabIndex = 101
        Me.chbElv.Text = "Add Elv"
        Me.chbElv.UseVisualStyleBackColor = True
        '
        'chbGrid
        '
        Me.chbGrid.AutoSize = True
        Me.chbGrid.Location = New System.Drawing.Point(713, 303)
        Me.chbGrid.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbGrid.Name = "chbGrid"
        Me.chbGrid.Size = New System.Drawing.Size(83, 21)
        Me.chbGrid.TabIndex = 102
        Me.chbGrid.Text = "Add Grid"
        Me.chbGrid.UseVisualStyleBackColor = True
        '
        'chbGridFine
        '
        Me.chbGridFine.AutoSize = True
        Me.chbGridFine.Location = New System.Drawing.Point(714, 330)
        Me.chbGridFine.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbGridFine.Name = "chbGridFine"
        Me.chbGridFine.Size = New System.Drawing.Size(114, 21)
        Me.chbGridFine.TabIndex = 103
        Me.chbGridFine.Text = "Add Fine Grid"
        Me.chbGridFine.UseVisualStyleBackColor = True
        '
        'chbGridNr
        '
        Me.chbGridNr.AutoSize = True
        Me.chbGridNr.Location = New System.Drawing.Point(714, 356)
        Me.chbGridNr.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbGridNr.Name = "chbGridNr"
        Me.chbGridNr.Size = New System.Drawing.Size(102, 21)
        Me.chbGridNr.TabIndex = 104
        Me.chbGridNr.Text = "Add Grid Nr"
        Me.chbGridNr.UseVisualStyleBackColor = True
        '
        'numWaterLim
        '
        Me.numWaterLim.DecimalPlaces = 1
        Me.numWaterLim.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numWaterLim.Location = New System.Drawing.Point(729, 739)
        Me.numWaterLim.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.numWaterLim.Maximum = New Decimal(New Integer() {9000, 0, 0, 0})
        Me.numWaterLim.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.numWaterLim.Name = "numWaterLim"
        Me.numWaterLim.Size = New System.Drawing.Size(84, 22)
        Me.numWaterLim.TabIndex = 105
        Me.numWaterLim.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblWaterLim
        '
        Me.lblWaterLim.AutoSize = True
        Me.lblWaterLim.Location = New System.Drawing.Point(724, 708)
        Me.lblWaterLim.Name = "lblWaterLim"
        Me.lblWaterLim.Size = New System.Drawing.Size(110, 17)
        Me.lblWaterLim.TabIndex = 106
        Me.lblWaterLim.Text = "Water line (feet)"
        '
        'btnCriverSmall
        '
        Me.btnCriverSmall.Location = New System.Drawing.Point(406, 399)
        Me.btnCriverSmall.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCriverSmall.Name = "btnCriverSmall"
        Me.btnCriverSmall.Size = New System.Drawing.Size(34, 34)
        Me.btnCriverSmall.TabIndex = 108
        Me.btnCriverSmall.Text = "C"
        Me.btnCriverSmall.UseVisualStyleBackColor = True
        '
        'lblRiverSmall
        '
        Me.lblRiverSmall.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRiverSmall.Location = New System.Drawing.Point(442, 400)
        Me.lblRiverSmall.Name = "lblRiverSmall"
        Me.lblRiverSmall.Size = New System.Drawing.Size(127, 34)
        Me.lblRiverSmall.TabIndex = 107
        Me.lblRiverSmall.Text = "Rivers Small"
        Me.lblRiverSmall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chbHighway
        '
        Me.chbHighway.AutoSize = True
        Me.chbHighway.Location = New System.Drawing.Point(713, 239)
        Me.chbHighway.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbHighway.Name = "chbHighway"
        Me.chbHighway.Size = New System.Drawing.Size(191, 21)
        Me.chbHighway.TabIndex = 109
        Me.chbHighway.Text = "Add Highway (Width > 30)"
        Me.chbHighway.UseVisualStyleBackColor = True
        '
        'chbOverwrite
        '
        Me.chbOverwrite.Location = New System.Drawing.Point(713, 579)
        Me.chbOverwrite.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbOverwrite.Name = "chbOverwrite"
        Me.chbOverwrite.Size = New System.Drawing.Size(162, 34)
        Me.chbOverwrite.TabIndex = 110
        Me.chbOverwrite.Text = "Overwrite found tiles"
        Me.chbOverwrite.UseVisualStyleBackColor = True
        '
        'btnCHighway
        '
        Me.btnCHighway.Location = New System.Drawing.Point(406, 165)
        Me.btnCHighway.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCHighway.Name = "btnCHighway"
        Me.btnCHighway.Size = New System.Drawing.Size(34, 34)
        Me.btnCHighway.TabIndex = 112
        Me.btnCHighway.Text = "C"
        Me.btnCHighway.UseVisualStyleBackColor = True
        '
        'lblHighway
        '
        Me.lblHighway.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHighway.Location = New System.Drawing.Point(442, 166)
        Me.lblHighway.Name = "lblHighway"
        Me.lblHighway.Size = New System.Drawing.Size(127, 34)
        Me.lblHighway.TabIndex = 111
        Me.lblHighway.Text = "Highway"
        Me.lblHighway.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPathWidth
        '
        Me.lblPathWidth.Location = New System.Drawing.Point(426, 212)
        Me.lblPathWidth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPathWidth.Name = "lblPathWidth"
        Me.lblPathWidth.Size = New System.Drawing.Size(80, 18)
        Me.lblPathWidth.TabIndex = 115
        Me.lblPathWidth.Text = "Path width"
        '
        'numRoadWidth
        '
        Me.numRoadWidth.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numRoadWidth.Location = New System.Drawing.Point(512, 210)
        Me.numRoadWidth.Margin = New System.Windows.Forms.Padding(4)
        Me.numRoadWidth.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numRoadWidth.Name = "numRoadWidth"
        Me.numRoadWidth.Size = New System.Drawing.Size(44, 22)
        Me.numRoadWidth.TabIndex = 116
        Me.numRoadWidth.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'numRiverWidth
        '
        Me.numRiverWidth.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numRiverWidth.Location = New System.Drawing.Point(512, 366)
        Me.numRiverWidth.Margin = New System.Windows.Forms.Padding(4)
        Me.numRiverWidth.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numRiverWidth.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numRiverWidth.Name = "numRiverWidth"
        Me.numRiverWidth.Size = New System.Drawing.Size(44, 22)
        Me.numRiverWidth.TabIndex = 118
        Me.numRiverWidth.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'lblRiverInfo
        '
        Me.lblRiverInfo.Location = New System.Drawing.Point(426, 368)
        Me.lblRiverInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRiverInfo.Name = "lblRiverInfo"
        Me.lblRiverInfo.Size = New System.Drawing.Size(80, 18)
        Me.lblRiverInfo.TabIndex = 117
        Me.lblRiverInfo.Text = "Path width"
        '
        'btnRoadInfo
        '
        Me.btnRoadInfo.Location = New System.Drawing.Point(563, 203)
        Me.btnRoadInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnRoadInfo.Name = "btnRoadInfo"
        Me.btnRoadInfo.Size = New System.Drawing.Size(34, 34)
        Me.btnRoadInfo.TabIndex = 119
        Me.btnRoadInfo.Text = "?"
        Me.btnRoadInfo.UseVisualStyleBackColor = True
        '
        'btnRiverInfo
        '
        Me.btnRiverInfo.Location = New System.Drawing.Point(563, 359)
        Me.btnRiverInfo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnRiverInfo.Name = "btnRiverInfo"
        Me.btnRiverInfo.Size = New System.Drawing.Size(34, 34)
        Me.btnRiverInfo.TabIndex = 120
        Me.btnRiverInfo.Text = "?"
        Me.btnRiverInfo.UseVisualStyleBackColor = True
        '
        'btnCforest
        '
        Me.btnCforest.Location = New System.Drawing.Point(406, 473)
        Me.btnCforest.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCforest.Name = "btnCforest"
        Me.btnCforest.Size = New System.Drawing.Size(34, 34)
        Me.btnCforest.TabIndex = 122
        Me.btnCforest.Text = "C"
        Me.btnCforest.UseVisualStyleBackColor = True
        '
        'lblForest
        '
        Me.lblForest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblForest.Location = New System.Drawing.Point(442, 474)
        Me.lblForest.Name = "lblForest"
        Me.lblForest.Size = New System.Drawing.Size(127, 34)
        Me.lblForest.TabIndex = 121
        Me.lblForest.Text = "Forest"
        Me.lblForest.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numNoForestHeight
        '
        Me.numNoForestHeight.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numNoForestHeight.Location = New System.Drawing.Point(441, 538)
        Me.numNoForestHeight.Margin = New System.Windows.Forms.Padding(4)
        Me.numNoForestHeight.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.numNoForestHeight.Name = "numNoForestHeight"
        Me.numNoForestHeight.Size = New System.Drawing.Size(60, 22)
        Me.numNoForestHeight.TabIndex = 124
        Me.numNoForestHeight.Value = New Decimal(New Integer() {30000, 0, 0, 0})
        '
        'lblNoForestHeight
        '
        Me.lblNoForestHeight.Location = New System.Drawing.Point(438, 516)
        Me.lblNoForestHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNoForestHeight.Name = "lblNoForestHeight"
        Me.lblNoForestHeight.Size = New System.Drawing.Size(157, 18)
        Me.lblNoForestHeight.TabIndex = 123
        Me.lblNoForestHeight.Text = "No Forest above height"
        '
        'lblRoadInfo
        '
        Me.lblRoadInfo.Location = New System.Drawing.Point(405, 669)
        Me.lblRoadInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRoadInfo.Name = "lblRoadInfo"
        Me.lblRoadInfo.Size = New System.Drawing.Size(190, 38)
        Me.lblRoadInfo.TabIndex = 125
        Me.lblRoadInfo.Text = "Roads with a width smaller than 10 are not drawn"
        '
        'chbMagVar
        '
        Me.chbMagVar.AutoSize = True
        Me.chbMagVar.Location = New System.Drawing.Point(714, 392)
        Me.chbMagVar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbMagVar.Name = "chbMagVar"
        Me.chbMagVar.Size = New System.Drawing.Size(173, 21)
        Me.chbMagVar.TabIndex = 126
        Me.chbMagVar.Text = "Add Magnetic Variation"
        Me.chbMagVar.UseVisualStyleBackColor = True
        '
        'chbUseExisting
        '
        Me.chbUseExisting.AutoSize = True
        Me.chbUseExisting.Location = New System.Drawing.Point(840, 52)
        Me.chbUseExisting.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbUseExisting.Name = "chbUseExisting"
        Me.chbUseExisting.Size = New System.Drawing.Size(126, 21)
        Me.chbUseExisting.TabIndex = 127
        Me.chbUseExisting.Text = "Use Existing tile"
        Me.chbUseExisting.UseVisualStyleBackColor = True
        '
        'chbEvenNmbrsOnly
        '
        Me.chbEvenNmbrsOnly.AutoSize = True
        Me.chbEvenNmbrsOnly.Location = New System.Drawing.Point(822, 356)
        Me.chbEvenNmbrsOnly.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chbEvenNmbrsOnly.Name = "chbEvenNmbrsOnly"
        Me.chbEvenNmbrsOnly.Size = New System.Drawing.Size(106, 21)
        Me.chbEvenNmbrsOnly.TabIndex = 128
        Me.chbEvenNmbrsOnly.Text = "Even nr only"
        Me.chbEvenNmbrsOnly.UseVisualStyleBackColor = True
        '
        'fclsElevationSelection
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1098, 893)
        Me.Controls.Add(Me.chbEvenNmbrsOnly)
        Me.Controls.Add(Me.chbUseExisting)
        Me.Controls.Add(Me.chbMagVar)
        Me.Controls.Add(Me.lblRoadInfo)
        Me.Controls.Add(Me.numNoForestHeight)
        Me.Controls.Add(Me.lblNoForestHeight)
        Me.Controls.Add(Me.btnCforest)
        Me.Controls.Add(Me.lblForest)
        Me.Controls.Add(Me.btnRiverInfo)
        Me.Controls.Add(Me.btnRoadInfo)
        Me.Controls.Add(Me.numRiverWidth)
        Me.Controls.Add(Me.lblRiverInfo)
        Me.Controls.Add(Me.numRoadWidth)
        Me.Controls.Add(Me.lblPathWidth)
        Me.Controls.Add(Me.btnCHighway)
        Me.Controls.Add(Me.lblHighway)
        Me.Controls.Add(Me.chbOverwrite)
        Me.Controls.Add(Me.chbHighway)
        Me.Controls.Add(Me.btnCriverSmall)
        Me.Controls.Add(Me.lblRiverSmall)
        Me.Controls.Add(Me.lblWaterLim)
        Me.Controls.Add(Me.numWaterLim)
        Me.Controls.Add(Me.chbGridNr)
        Me.Controls.Add(Me.chbGridFine)
        Me.Controls.Add(Me.chbGrid)
        Me.Controls.Add(Me.chbElv)
        Me.Controls.Add(Me.btnCurban)
        Me.Controls.Add(Me.lblUrban)
        Me.Controls.Add(Me.btnCroad)
        Me.Controls.Add(Me.lblRoad)
        Me.Controls.Add(Me.lblClipboadInfo)
        Me.Controls.Add(Me.lblClipboard)
        Me.Controls.Add(Me.chbRoads)
        Me.Controls.Add(Me.btnSkyvector)
        Me.Controls.Add(Me.btnCriverLarge)
        Me.Controls.Add(Me.lblRiverLarge)
        Me.Controls.Add(Me.lblRgb)
        Me.Controls.Add(Me.chbLinesOnly)
        Me.Controls.Add(Me.chbTransparent)
        Me.Controls.Add(Me.lblRes)
        Me.Controls.Add(Me.chbLines)
        Me.Controls.Add(Me.btnSaveBackup)
        Me.Controls.Add(Me.btnLoadBackup)
        Me.Controls.Add(Me.chbForest)
        Me.Controls.Add(Me.chbUrban)
        Me.Controls.Add(Me.btnAllWhite)
        Me.Controls.Add(Me.chbRiver)
        Me.Controls.Add(Me.btnCsealevel)
        Me.Controls.Add(Me.lblzero)
        Me.Controls.Add(Me.btnC9)
        Me.Controls.Add(Me.btnC10)
        Me.Controls.Add(Me.btnC11)
        Me.Controls.Add(Me.btnC12)
        Me.Controls.Add(Me.btnC13)
        Me.Controls.Add(Me.btnC14)
        Me.Controls.Add(Me.btnC15)
        Me.Controls.Add(Me.btnC16)
        Me.Controls.Add(Me.btnC8)
        Me.Controls.Add(Me.btnC7)
        Me.Controls.Add(Me.btnC6)
        Me.Controls.Add(Me.btnC5)
        Me.Controls.Add(Me.btnC4)
        Me.Controls.Add(Me.btnC3)
        Me.Controls.Add(Me.btnC2)
        Me.Controls.Add(Me.btnC1)
        Me.Controls.Add(Me.btnDefaults)
        Me.Controls.Add(Me.lblColor16)
        Me.Controls.Add(Me.lblColor15)
        Me.Controls.Add(Me.numHeight15)
        Me.Controls.Add(Me.lblColor14)
        Me.Controls.Add(Me.numHeight14)
        Me.Controls.Add(Me.lblColor13)
        Me.Controls.Add(Me.numHeight13)
        Me.Controls.Add(Me.lblColor12)
        Me.Controls.Add(Me.numHeight12)
        Me.Controls.Add(Me.lblColor11)
        Me.Controls.Add(Me.numHeight11)
        Me.Controls.Add(Me.lblColor10)
        Me.Controls.Add(Me.lblColor9)
        Me.Controls.Add(Me.numHeight10)
        Me.Controls.Add(Me.numHeight9)
        Me.Controls.Add(Me.lblColor8)
        Me.Controls.Add(Me.numHeight8)
        Me.Controls.Add(Me.lblColor7)
        Me.Controls.Add(Me.numHeight7)
        Me.Controls.Add(Me.lblColor6)
        Me.Controls.Add(Me.numHeight6)
        Me.Controls.Add(Me.lblColor5)
        Me.Controls.Add(Me.numHeight5)
        Me.Controls.Add(Me.lblColor4)
        Me.Controls.Add(Me.numHeight4)
        Me.Controls.Add(Me.lblColor3)
        Me.Controls.Add(Me.numHeight3)
        Me.Controls.Add(Me.lblColor2)
        Me.Controls.Add(Me.lblColor1)
        Me.Controls.Add(Me.numHeight2)
        Me.Controls.Add(Me.numHeight1)
        Me.Controls.Add(Me.lblWater)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.cboResolution)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "fclsElevationSelection"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elevation Selection"
        CType(Me.numHeight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWaterLim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRoadWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRiverWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNoForestHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
End Namespace
