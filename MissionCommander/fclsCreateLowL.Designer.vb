Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsCreateLowL
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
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
        Me.btnC112 = New System.Windows.Forms.Button()
        Me.btnC11 = New System.Windows.Forms.Button()
        Me.btnC10 = New System.Windows.Forms.Button()
        Me.btnC9 = New System.Windows.Forms.Button()
        Me.btnCsl = New System.Windows.Forms.Button()
        Me.chbRiver = New System.Windows.Forms.CheckBox()
        Me.btnAllWhite = New System.Windows.Forms.Button()
        Me.btnSaveBackup = New System.Windows.Forms.Button()
        Me.btnLoadBackup = New System.Windows.Forms.Button()
        Me.chbLines = New System.Windows.Forms.CheckBox()
        Me.numBase = New System.Windows.Forms.NumericUpDown()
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
        CType(Me.numBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(400, 532)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 25)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(319, 532)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblWater
        '
        Me.lblWater.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWater.Location = New System.Drawing.Point(51, 527)
        Me.lblWater.Name = "lblWater"
        Me.lblWater.Size = New System.Drawing.Size(120, 30)
        Me.lblWater.TabIndex = 2
        Me.lblWater.Text = "Sea level"
        Me.lblWater.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight1
        '
        Me.numHeight1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight1.Location = New System.Drawing.Point(51, 424)
        Me.numHeight1.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight1.Name = "numHeight1"
        Me.numHeight1.Size = New System.Drawing.Size(54, 20)
        Me.numHeight1.TabIndex = 3
        Me.numHeight1.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'numHeight2
        '
        Me.numHeight2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight2.Location = New System.Drawing.Point(51, 368)
        Me.numHeight2.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight2.Name = "numHeight2"
        Me.numHeight2.Size = New System.Drawing.Size(54, 20)
        Me.numHeight2.TabIndex = 4
        Me.numHeight2.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor1
        '
        Me.lblColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor1.Location = New System.Drawing.Point(51, 447)
        Me.lblColor1.Name = "lblColor1"
        Me.lblColor1.Size = New System.Drawing.Size(120, 30)
        Me.lblColor1.TabIndex = 5
        Me.lblColor1.Text = "Color 1"
        Me.lblColor1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor2
        '
        Me.lblColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor2.Location = New System.Drawing.Point(51, 391)
        Me.lblColor2.Name = "lblColor2"
        Me.lblColor2.Size = New System.Drawing.Size(120, 30)
        Me.lblColor2.TabIndex = 6
        Me.lblColor2.Text = "Color 2"
        Me.lblColor2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor3
        '
        Me.lblColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor3.Location = New System.Drawing.Point(51, 335)
        Me.lblColor3.Name = "lblColor3"
        Me.lblColor3.Size = New System.Drawing.Size(120, 30)
        Me.lblColor3.TabIndex = 8
        Me.lblColor3.Text = "Color 3"
        Me.lblColor3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight3
        '
        Me.numHeight3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight3.Location = New System.Drawing.Point(51, 312)
        Me.numHeight3.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight3.Name = "numHeight3"
        Me.numHeight3.Size = New System.Drawing.Size(54, 20)
        Me.numHeight3.TabIndex = 7
        Me.numHeight3.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor4
        '
        Me.lblColor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor4.Location = New System.Drawing.Point(51, 279)
        Me.lblColor4.Name = "lblColor4"
        Me.lblColor4.Size = New System.Drawing.Size(120, 30)
        Me.lblColor4.TabIndex = 10
        Me.lblColor4.Text = "Color 4"
        Me.lblColor4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight4
        '
        Me.numHeight4.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight4.Location = New System.Drawing.Point(51, 256)
        Me.numHeight4.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight4.Name = "numHeight4"
        Me.numHeight4.Size = New System.Drawing.Size(54, 20)
        Me.numHeight4.TabIndex = 9
        Me.numHeight4.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor5
        '
        Me.lblColor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor5.Location = New System.Drawing.Point(51, 223)
        Me.lblColor5.Name = "lblColor5"
        Me.lblColor5.Size = New System.Drawing.Size(120, 30)
        Me.lblColor5.TabIndex = 12
        Me.lblColor5.Text = "Color 5"
        Me.lblColor5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight5
        '
        Me.numHeight5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight5.Location = New System.Drawing.Point(51, 200)
        Me.numHeight5.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight5.Name = "numHeight5"
        Me.numHeight5.Size = New System.Drawing.Size(54, 20)
        Me.numHeight5.TabIndex = 11
        Me.numHeight5.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor6
        '
        Me.lblColor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor6.Location = New System.Drawing.Point(51, 167)
        Me.lblColor6.Name = "lblColor6"
        Me.lblColor6.Size = New System.Drawing.Size(120, 30)
        Me.lblColor6.TabIndex = 14
        Me.lblColor6.Text = "Color 6"
        Me.lblColor6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight6
        '
        Me.numHeight6.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight6.Location = New System.Drawing.Point(51, 144)
        Me.numHeight6.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight6.Name = "numHeight6"
        Me.numHeight6.Size = New System.Drawing.Size(54, 20)
        Me.numHeight6.TabIndex = 13
        Me.numHeight6.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor7
        '
        Me.lblColor7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor7.Location = New System.Drawing.Point(51, 111)
        Me.lblColor7.Name = "lblColor7"
        Me.lblColor7.Size = New System.Drawing.Size(120, 30)
        Me.lblColor7.TabIndex = 16
        Me.lblColor7.Text = "Color 7"
        Me.lblColor7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight7
        '
        Me.numHeight7.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight7.Location = New System.Drawing.Point(51, 88)
        Me.numHeight7.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight7.Name = "numHeight7"
        Me.numHeight7.Size = New System.Drawing.Size(54, 20)
        Me.numHeight7.TabIndex = 15
        Me.numHeight7.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor8
        '
        Me.lblColor8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor8.Location = New System.Drawing.Point(51, 55)
        Me.lblColor8.Name = "lblColor8"
        Me.lblColor8.Size = New System.Drawing.Size(120, 30)
        Me.lblColor8.TabIndex = 18
        Me.lblColor8.Text = "Color 8"
        Me.lblColor8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight8
        '
        Me.numHeight8.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight8.Location = New System.Drawing.Point(51, 32)
        Me.numHeight8.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight8.Name = "numHeight8"
        Me.numHeight8.Size = New System.Drawing.Size(54, 20)
        Me.numHeight8.TabIndex = 17
        Me.numHeight8.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor16
        '
        Me.lblColor16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor16.Location = New System.Drawing.Point(231, 55)
        Me.lblColor16.Name = "lblColor16"
        Me.lblColor16.Size = New System.Drawing.Size(120, 30)
        Me.lblColor16.TabIndex = 34
        Me.lblColor16.Text = "Color 16"
        Me.lblColor16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor15
        '
        Me.lblColor15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor15.Location = New System.Drawing.Point(231, 111)
        Me.lblColor15.Name = "lblColor15"
        Me.lblColor15.Size = New System.Drawing.Size(120, 30)
        Me.lblColor15.TabIndex = 32
        Me.lblColor15.Text = "Color 15"
        Me.lblColor15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight15
        '
        Me.numHeight15.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight15.Location = New System.Drawing.Point(231, 88)
        Me.numHeight15.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight15.Name = "numHeight15"
        Me.numHeight15.Size = New System.Drawing.Size(54, 20)
        Me.numHeight15.TabIndex = 31
        Me.numHeight15.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor14
        '
        Me.lblColor14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor14.Location = New System.Drawing.Point(231, 167)
        Me.lblColor14.Name = "lblColor14"
        Me.lblColor14.Size = New System.Drawing.Size(120, 30)
        Me.lblColor14.TabIndex = 30
        Me.lblColor14.Text = "Color 14"
        Me.lblColor14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight14
        '
        Me.numHeight14.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight14.Location = New System.Drawing.Point(231, 144)
        Me.numHeight14.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight14.Name = "numHeight14"
        Me.numHeight14.Size = New System.Drawing.Size(54, 20)
        Me.numHeight14.TabIndex = 29
        Me.numHeight14.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor13
        '
        Me.lblColor13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor13.Location = New System.Drawing.Point(231, 223)
        Me.lblColor13.Name = "lblColor13"
        Me.lblColor13.Size = New System.Drawing.Size(120, 30)
        Me.lblColor13.TabIndex = 28
        Me.lblColor13.Text = "Color 13"
        Me.lblColor13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight13
        '
        Me.numHeight13.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight13.Location = New System.Drawing.Point(231, 200)
        Me.numHeight13.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight13.Name = "numHeight13"
        Me.numHeight13.Size = New System.Drawing.Size(54, 20)
        Me.numHeight13.TabIndex = 27
        Me.numHeight13.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor12
        '
        Me.lblColor12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor12.Location = New System.Drawing.Point(231, 279)
        Me.lblColor12.Name = "lblColor12"
        Me.lblColor12.Size = New System.Drawing.Size(120, 30)
        Me.lblColor12.TabIndex = 26
        Me.lblColor12.Text = "Color 12"
        Me.lblColor12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight12
        '
        Me.numHeight12.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight12.Location = New System.Drawing.Point(231, 256)
        Me.numHeight12.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight12.Name = "numHeight12"
        Me.numHeight12.Size = New System.Drawing.Size(54, 20)
        Me.numHeight12.TabIndex = 25
        Me.numHeight12.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor11
        '
        Me.lblColor11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor11.Location = New System.Drawing.Point(231, 335)
        Me.lblColor11.Name = "lblColor11"
        Me.lblColor11.Size = New System.Drawing.Size(120, 30)
        Me.lblColor11.TabIndex = 24
        Me.lblColor11.Text = "Color 11"
        Me.lblColor11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight11
        '
        Me.numHeight11.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight11.Location = New System.Drawing.Point(231, 312)
        Me.numHeight11.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight11.Name = "numHeight11"
        Me.numHeight11.Size = New System.Drawing.Size(54, 20)
        Me.numHeight11.TabIndex = 23
        Me.numHeight11.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lblColor10
        '
        Me.lblColor10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor10.Location = New System.Drawing.Point(231, 391)
        Me.lblColor10.Name = "lblColor10"
        Me.lblColor10.Size = New System.Drawing.Size(120, 30)
        Me.lblColor10.TabIndex = 22
        Me.lblColor10.Text = "Color 10"
        Me.lblColor10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColor9
        '
        Me.lblColor9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor9.Location = New System.Drawing.Point(231, 447)
        Me.lblColor9.Name = "lblColor9"
        Me.lblColor9.Size = New System.Drawing.Size(120, 30)
        Me.lblColor9.TabIndex = 21
        Me.lblColor9.Text = "Color 9"
        Me.lblColor9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numHeight10
        '
        Me.numHeight10.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight10.Location = New System.Drawing.Point(231, 368)
        Me.numHeight10.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight10.Name = "numHeight10"
        Me.numHeight10.Size = New System.Drawing.Size(54, 20)
        Me.numHeight10.TabIndex = 20
        Me.numHeight10.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'numHeight9
        '
        Me.numHeight9.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeight9.Location = New System.Drawing.Point(231, 424)
        Me.numHeight9.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numHeight9.Name = "numHeight9"
        Me.numHeight9.Size = New System.Drawing.Size(54, 20)
        Me.numHeight9.TabIndex = 19
        Me.numHeight9.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'btnDefaults
        '
        Me.btnDefaults.Location = New System.Drawing.Point(391, 125)
        Me.btnDefaults.Name = "btnDefaults"
        Me.btnDefaults.Size = New System.Drawing.Size(89, 25)
        Me.btnDefaults.TabIndex = 35
        Me.btnDefaults.Text = "Defaults"
        Me.btnDefaults.UseVisualStyleBackColor = True
        '
        'btnC1
        '
        Me.btnC1.Location = New System.Drawing.Point(21, 450)
        Me.btnC1.Name = "btnC1"
        Me.btnC1.Size = New System.Drawing.Size(24, 24)
        Me.btnC1.TabIndex = 36
        Me.btnC1.Text = "C"
        Me.btnC1.UseVisualStyleBackColor = True
        '
        'btnC2
        '
        Me.btnC2.Location = New System.Drawing.Point(21, 394)
        Me.btnC2.Name = "btnC2"
        Me.btnC2.Size = New System.Drawing.Size(24, 24)
        Me.btnC2.TabIndex = 37
        Me.btnC2.Text = "C"
        Me.btnC2.UseVisualStyleBackColor = True
        '
        'btnC3
        '
        Me.btnC3.Location = New System.Drawing.Point(21, 338)
        Me.btnC3.Name = "btnC3"
        Me.btnC3.Size = New System.Drawing.Size(24, 24)
        Me.btnC3.TabIndex = 38
        Me.btnC3.Text = "C"
        Me.btnC3.UseVisualStyleBackColor = True
        '
        'btnC4
        '
        Me.btnC4.Location = New System.Drawing.Point(21, 282)
        Me.btnC4.Name = "btnC4"
        Me.btnC4.Size = New System.Drawing.Size(24, 24)
        Me.btnC4.TabIndex = 39
        Me.btnC4.Text = "C"
        Me.btnC4.UseVisualStyleBackColor = True
        '
        'btnC5
        '
        Me.btnC5.Location = New System.Drawing.Point(21, 226)
        Me.btnC5.Name = "btnC5"
        Me.btnC5.Size = New System.Drawing.Size(24, 24)
        Me.btnC5.TabIndex = 40
        Me.btnC5.Text = "C"
        Me.btnC5.UseVisualStyleBackColor = True
        '
        'btnC6
        '
        Me.btnC6.Location = New System.Drawing.Point(21, 170)
        Me.btnC6.Name = "btnC6"
        Me.btnC6.Size = New System.Drawing.Size(24, 24)
        Me.btnC6.TabIndex = 41
        Me.btnC6.Text = "C"
        Me.btnC6.UseVisualStyleBackColor = True
        '
        'btnC7
        '
        Me.btnC7.Location = New System.Drawing.Point(21, 114)
        Me.btnC7.Name = "btnC7"
        Me.btnC7.Size = New System.Drawing.Size(24, 24)
        Me.btnC7.TabIndex = 42
        Me.btnC7.Text = "C"
        Me.btnC7.UseVisualStyleBackColor = True
        '
        'btnC8
        '
        Me.btnC8.Location = New System.Drawing.Point(21, 58)
        Me.btnC8.Name = "btnC8"
        Me.btnC8.Size = New System.Drawing.Size(24, 24)
        Me.btnC8.TabIndex = 43
        Me.btnC8.Text = "C"
        Me.btnC8.UseVisualStyleBackColor = True
        '
        'btnC16
        '
        Me.btnC16.Location = New System.Drawing.Point(201, 58)
        Me.btnC16.Name = "btnC16"
        Me.btnC16.Size = New System.Drawing.Size(24, 24)
        Me.btnC16.TabIndex = 44
        Me.btnC16.Text = "C"
        Me.btnC16.UseVisualStyleBackColor = True
        '
        'btnC15
        '
        Me.btnC15.Location = New System.Drawing.Point(201, 114)
        Me.btnC15.Name = "btnC15"
        Me.btnC15.Size = New System.Drawing.Size(24, 24)
        Me.btnC15.TabIndex = 45
        Me.btnC15.Text = "C"
        Me.btnC15.UseVisualStyleBackColor = True
        '
        'btnC14
        '
        Me.btnC14.Location = New System.Drawing.Point(201, 170)
        Me.btnC14.Name = "btnC14"
        Me.btnC14.Size = New System.Drawing.Size(24, 24)
        Me.btnC14.TabIndex = 46
        Me.btnC14.Text = "C"
        Me.btnC14.UseVisualStyleBackColor = True
        '
        'btnC13
        '
        Me.btnC13.Location = New System.Drawing.Point(201, 226)
        Me.btnC13.Name = "btnC13"
        Me.btnC13.Size = New System.Drawing.Size(24, 24)
        Me.btnC13.TabIndex = 47
        Me.btnC13.Text = "C"
        Me.btnC13.UseVisualStyleBackColor = True
        '
        'btnC112
        '
        Me.btnC112.Location = New System.Drawing.Point(201, 282)
        Me.btnC112.Name = "btnC112"
        Me.btnC112.Size = New System.Drawing.Size(24, 24)
        Me.btnC112.TabIndex = 48
        Me.btnC112.Text = "C"
        Me.btnC112.UseVisualStyleBackColor = True
        '
        'btnC11
        '
        Me.btnC11.Location = New System.Drawing.Point(201, 338)
        Me.btnC11.Name = "btnC11"
        Me.btnC11.Size = New System.Drawing.Size(24, 24)
        Me.btnC11.TabIndex = 49
        Me.btnC11.Text = "C"
        Me.btnC11.UseVisualStyleBackColor = True
        '
        'btnC10
        '
        Me.btnC10.Location = New System.Drawing.Point(201, 394)
        Me.btnC10.Name = "btnC10"
        Me.btnC10.Size = New System.Drawing.Size(24, 24)
        Me.btnC10.TabIndex = 50
        Me.btnC10.Text = "C"
        Me.btnC10.UseVisualStyleBackColor = True
        '
        'btnC9
        '
        Me.btnC9.Location = New System.Drawing.Point(201, 450)
        Me.btnC9.Name = "btnC9"
        Me.btnC9.Size = New System.Drawing.Size(24, 24)
        Me.btnC9.TabIndex = 51
        Me.btnC9.Text = "C"
        Me.btnC9.UseVisualStyleBackColor = True
        '
        'btnCsl
        '
        Me.btnCsl.Location = New System.Drawing.Point(21, 530)
        Me.btnCsl.Name = "btnCsl"
        Me.btnCsl.Size = New System.Drawing.Size(24, 24)
        Me.btnCsl.TabIndex = 53
        Me.btnCsl.Text = "C"
        Me.btnCsl.UseVisualStyleBackColor = True
        '
        'chbRiver
        '
        Me.chbRiver.AutoSize = True
        Me.chbRiver.Location = New System.Drawing.Point(391, 32)
        Me.chbRiver.Name = "chbRiver"
        Me.chbRiver.Size = New System.Drawing.Size(106, 18)
        Me.chbRiver.TabIndex = 79
        Me.chbRiver.Text = "Add River/Urban"
        Me.chbRiver.UseVisualStyleBackColor = True
        '
        'btnAllWhite
        '
        Me.btnAllWhite.Location = New System.Drawing.Point(391, 156)
        Me.btnAllWhite.Name = "btnAllWhite"
        Me.btnAllWhite.Size = New System.Drawing.Size(89, 25)
        Me.btnAllWhite.TabIndex = 80
        Me.btnAllWhite.Text = "All White"
        Me.btnAllWhite.UseVisualStyleBackColor = True
        '
        'btnSaveBackup
        '
        Me.btnSaveBackup.Location = New System.Drawing.Point(391, 240)
        Me.btnSaveBackup.Name = "btnSaveBackup"
        Me.btnSaveBackup.Size = New System.Drawing.Size(89, 25)
        Me.btnSaveBackup.TabIndex = 84
        Me.btnSaveBackup.Text = "Save Backup"
        Me.btnSaveBackup.UseVisualStyleBackColor = True
        '
        'btnLoadBackup
        '
        Me.btnLoadBackup.Location = New System.Drawing.Point(391, 209)
        Me.btnLoadBackup.Name = "btnLoadBackup"
        Me.btnLoadBackup.Size = New System.Drawing.Size(89, 25)
        Me.btnLoadBackup.TabIndex = 83
        Me.btnLoadBackup.Text = "Load Backup"
        Me.btnLoadBackup.UseVisualStyleBackColor = True
        '
        'chbLines
        '
        Me.chbLines.AutoSize = True
        Me.chbLines.Location = New System.Drawing.Point(391, 54)
        Me.chbLines.Name = "chbLines"
        Me.chbLines.Size = New System.Drawing.Size(92, 18)
        Me.chbLines.TabIndex = 85
        Me.chbLines.Text = "Add Iso Lines"
        Me.chbLines.UseVisualStyleBackColor = True
        '
        'numBase
        '
        Me.numBase.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numBase.Location = New System.Drawing.Point(51, 480)
        Me.numBase.Maximum = New Decimal(New Integer() {16000, 0, 0, 0})
        Me.numBase.Name = "numBase"
        Me.numBase.Size = New System.Drawing.Size(54, 20)
        Me.numBase.TabIndex = 86
        Me.numBase.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'fclsCreateLowL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(501, 568)
        Me.Controls.Add(Me.numBase)
        Me.Controls.Add(Me.chbLines)
        Me.Controls.Add(Me.btnSaveBackup)
        Me.Controls.Add(Me.btnLoadBackup)
        Me.Controls.Add(Me.btnAllWhite)
        Me.Controls.Add(Me.chbRiver)
        Me.Controls.Add(Me.btnCsl)
        Me.Controls.Add(Me.btnC9)
        Me.Controls.Add(Me.btnC10)
        Me.Controls.Add(Me.btnC11)
        Me.Controls.Add(Me.btnC112)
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
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "fclsCreateLowL"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Low Level Chart Selection"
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
        CType(Me.numBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblWater As System.Windows.Forms.Label
    Friend WithEvents numHeight1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHeight2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor1 As System.Windows.Forms.Label
    Friend WithEvents lblColor2 As System.Windows.Forms.Label
    Friend WithEvents lblColor3 As System.Windows.Forms.Label
    Friend WithEvents numHeight3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor4 As System.Windows.Forms.Label
    Friend WithEvents numHeight4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor5 As System.Windows.Forms.Label
    Friend WithEvents numHeight5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor6 As System.Windows.Forms.Label
    Friend WithEvents numHeight6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor7 As System.Windows.Forms.Label
    Friend WithEvents numHeight7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor8 As System.Windows.Forms.Label
    Friend WithEvents numHeight8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor16 As System.Windows.Forms.Label
    Friend WithEvents lblColor15 As System.Windows.Forms.Label
    Friend WithEvents numHeight15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor14 As System.Windows.Forms.Label
    Friend WithEvents numHeight14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor13 As System.Windows.Forms.Label
    Friend WithEvents numHeight13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor12 As System.Windows.Forms.Label
    Friend WithEvents numHeight12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor11 As System.Windows.Forms.Label
    Friend WithEvents numHeight11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor10 As System.Windows.Forms.Label
    Friend WithEvents lblColor9 As System.Windows.Forms.Label
    Friend WithEvents numHeight10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHeight9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnDefaults As System.Windows.Forms.Button
    Friend WithEvents btnC1 As System.Windows.Forms.Button
    Friend WithEvents btnC2 As System.Windows.Forms.Button
    Friend WithEvents btnC3 As System.Windows.Forms.Button
    Friend WithEvents btnC4 As System.Windows.Forms.Button
    Friend WithEvents btnC5 As System.Windows.Forms.Button
    Friend WithEvents btnC6 As System.Windows.Forms.Button
    Friend WithEvents btnC7 As System.Windows.Forms.Button
    Friend WithEvents btnC8 As System.Windows.Forms.Button
    Friend WithEvents btnC16 As System.Windows.Forms.Button
    Friend WithEvents btnC15 As System.Windows.Forms.Button
    Friend WithEvents btnC14 As System.Windows.Forms.Button
    Friend WithEvents btnC13 As System.Windows.Forms.Button
    Friend WithEvents btnC112 As System.Windows.Forms.Button
    Friend WithEvents btnC11 As System.Windows.Forms.Button
    Friend WithEvents btnC10 As System.Windows.Forms.Button
    Friend WithEvents btnC9 As System.Windows.Forms.Button
    Friend WithEvents btnCsl As System.Windows.Forms.Button
    Friend WithEvents chbRiver As System.Windows.Forms.CheckBox
    Friend WithEvents btnAllWhite As System.Windows.Forms.Button
    Friend WithEvents btnSaveBackup As System.Windows.Forms.Button
    Friend WithEvents btnLoadBackup As System.Windows.Forms.Button
    Friend WithEvents chbLines As System.Windows.Forms.CheckBox
    Friend WithEvents numBase As System.Windows.Forms.NumericUpDown
End Class
End Namespace
