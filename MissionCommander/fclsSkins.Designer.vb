Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSkins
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
        Me.picText1 = New System.Windows.Forms.PictureBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblText1 = New System.Windows.Forms.Label()
        Me.lblText2 = New System.Windows.Forms.Label()
        Me.lblText3 = New System.Windows.Forms.Label()
        Me.lblText4 = New System.Windows.Forms.Label()
        Me.lblText5 = New System.Windows.Forms.Label()
        Me.lblText6 = New System.Windows.Forms.Label()
        Me.lblText7 = New System.Windows.Forms.Label()
        Me.lblText8 = New System.Windows.Forms.Label()
        Me.lblText9 = New System.Windows.Forms.Label()
        Me.lblText10 = New System.Windows.Forms.Label()
        Me.lblText11 = New System.Windows.Forms.Label()
        Me.lblText12 = New System.Windows.Forms.Label()
        Me.lblText13 = New System.Windows.Forms.Label()
        Me.lblText14 = New System.Windows.Forms.Label()
        Me.lblText15 = New System.Windows.Forms.Label()
        Me.lblText16 = New System.Windows.Forms.Label()
        Me.lblText17 = New System.Windows.Forms.Label()
        Me.lblText18 = New System.Windows.Forms.Label()
        Me.lblText19 = New System.Windows.Forms.Label()
        Me.lblText20 = New System.Windows.Forms.Label()
        Me.lblTexPerSet = New System.Windows.Forms.Label()
        Me.numSelSet = New System.Windows.Forms.NumericUpDown()
        Me.picText2 = New System.Windows.Forms.PictureBox()
        Me.picText3 = New System.Windows.Forms.PictureBox()
        Me.picText4 = New System.Windows.Forms.PictureBox()
        Me.picText5 = New System.Windows.Forms.PictureBox()
        Me.picText10 = New System.Windows.Forms.PictureBox()
        Me.picText9 = New System.Windows.Forms.PictureBox()
        Me.picText8 = New System.Windows.Forms.PictureBox()
        Me.picText7 = New System.Windows.Forms.PictureBox()
        Me.picText6 = New System.Windows.Forms.PictureBox()
        Me.picText15 = New System.Windows.Forms.PictureBox()
        Me.picText14 = New System.Windows.Forms.PictureBox()
        Me.picText13 = New System.Windows.Forms.PictureBox()
        Me.picText12 = New System.Windows.Forms.PictureBox()
        Me.picText11 = New System.Windows.Forms.PictureBox()
        Me.picText120 = New System.Windows.Forms.PictureBox()
        Me.picText19 = New System.Windows.Forms.PictureBox()
        Me.picText18 = New System.Windows.Forms.PictureBox()
        Me.picText17 = New System.Windows.Forms.PictureBox()
        Me.picText16 = New System.Windows.Forms.PictureBox()
        Me.lblTotalText = New System.Windows.Forms.Label()
        Me.lblTotText = New System.Windows.Forms.Label()
        Me.lblSkinSet = New System.Windows.Forms.Label()
        Me.lblTexPerSkin = New System.Windows.Forms.Label()
        CType(Me.picText1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSelSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText120, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picText1
        '
        Me.picText1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText1.Location = New System.Drawing.Point(12, 64)
        Me.picText1.Name = "picText1"
        Me.picText1.Size = New System.Drawing.Size(100, 100)
        Me.picText1.TabIndex = 0
        Me.picText1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(542, 524)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblText1
        '
        Me.lblText1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText1.Location = New System.Drawing.Point(12, 47)
        Me.lblText1.Name = "lblText1"
        Me.lblText1.Size = New System.Drawing.Size(100, 16)
        Me.lblText1.TabIndex = 2
        Me.lblText1.Text = "lblText1"
        '
        'lblText2
        '
        Me.lblText2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText2.Location = New System.Drawing.Point(118, 47)
        Me.lblText2.Name = "lblText2"
        Me.lblText2.Size = New System.Drawing.Size(100, 16)
        Me.lblText2.TabIndex = 3
        Me.lblText2.Text = "lblText2"
        '
        'lblText3
        '
        Me.lblText3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText3.Location = New System.Drawing.Point(224, 47)
        Me.lblText3.Name = "lblText3"
        Me.lblText3.Size = New System.Drawing.Size(100, 16)
        Me.lblText3.TabIndex = 4
        Me.lblText3.Text = "lblText3"
        '
        'lblText4
        '
        Me.lblText4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText4.Location = New System.Drawing.Point(330, 47)
        Me.lblText4.Name = "lblText4"
        Me.lblText4.Size = New System.Drawing.Size(100, 16)
        Me.lblText4.TabIndex = 5
        Me.lblText4.Text = "lblText4"
        '
        'lblText5
        '
        Me.lblText5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText5.Location = New System.Drawing.Point(436, 47)
        Me.lblText5.Name = "lblText5"
        Me.lblText5.Size = New System.Drawing.Size(100, 16)
        Me.lblText5.TabIndex = 6
        Me.lblText5.Text = "lblText5"
        '
        'lblText6
        '
        Me.lblText6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText6.Location = New System.Drawing.Point(12, 173)
        Me.lblText6.Name = "lblText6"
        Me.lblText6.Size = New System.Drawing.Size(100, 16)
        Me.lblText6.TabIndex = 7
        Me.lblText6.Text = "lblText6"
        '
        'lblText7
        '
        Me.lblText7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText7.Location = New System.Drawing.Point(118, 173)
        Me.lblText7.Name = "lblText7"
        Me.lblText7.Size = New System.Drawing.Size(100, 16)
        Me.lblText7.TabIndex = 8
        Me.lblText7.Text = "lblText7"
        '
        'lblText8
        '
        Me.lblText8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText8.Location = New System.Drawing.Point(224, 173)
        Me.lblText8.Name = "lblText8"
        Me.lblText8.Size = New System.Drawing.Size(100, 16)
        Me.lblText8.TabIndex = 9
        Me.lblText8.Text = "lblText8"
        '
        'lblText9
        '
        Me.lblText9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText9.Location = New System.Drawing.Point(330, 173)
        Me.lblText9.Name = "lblText9"
        Me.lblText9.Size = New System.Drawing.Size(100, 16)
        Me.lblText9.TabIndex = 10
        Me.lblText9.Text = "lblText9"
        '
        'lblText10
        '
        Me.lblText10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText10.Location = New System.Drawing.Point(436, 173)
        Me.lblText10.Name = "lblText10"
        Me.lblText10.Size = New System.Drawing.Size(100, 16)
        Me.lblText10.TabIndex = 11
        Me.lblText10.Text = "lblText10"
        '
        'lblText11
        '
        Me.lblText11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText11.Location = New System.Drawing.Point(12, 303)
        Me.lblText11.Name = "lblText11"
        Me.lblText11.Size = New System.Drawing.Size(100, 16)
        Me.lblText11.TabIndex = 12
        Me.lblText11.Text = "lblText11"
        '
        'lblText12
        '
        Me.lblText12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText12.Location = New System.Drawing.Point(118, 303)
        Me.lblText12.Name = "lblText12"
        Me.lblText12.Size = New System.Drawing.Size(100, 16)
        Me.lblText12.TabIndex = 13
        Me.lblText12.Text = "lblText12"
        '
        'lblText13
        '
        Me.lblText13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText13.Location = New System.Drawing.Point(224, 303)
        Me.lblText13.Name = "lblText13"
        Me.lblText13.Size = New System.Drawing.Size(100, 16)
        Me.lblText13.TabIndex = 14
        Me.lblText13.Text = "lblText13"
        '
        'lblText14
        '
        Me.lblText14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText14.Location = New System.Drawing.Point(330, 303)
        Me.lblText14.Name = "lblText14"
        Me.lblText14.Size = New System.Drawing.Size(100, 16)
        Me.lblText14.TabIndex = 15
        Me.lblText14.Text = "lblText14"
        '
        'lblText15
        '
        Me.lblText15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText15.Location = New System.Drawing.Point(436, 303)
        Me.lblText15.Name = "lblText15"
        Me.lblText15.Size = New System.Drawing.Size(100, 16)
        Me.lblText15.TabIndex = 16
        Me.lblText15.Text = "lblText15"
        '
        'lblText16
        '
        Me.lblText16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText16.Location = New System.Drawing.Point(12, 430)
        Me.lblText16.Name = "lblText16"
        Me.lblText16.Size = New System.Drawing.Size(100, 16)
        Me.lblText16.TabIndex = 17
        Me.lblText16.Text = "lblText16"
        '
        'lblText17
        '
        Me.lblText17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText17.Location = New System.Drawing.Point(118, 430)
        Me.lblText17.Name = "lblText17"
        Me.lblText17.Size = New System.Drawing.Size(100, 16)
        Me.lblText17.TabIndex = 18
        Me.lblText17.Text = "lblText17"
        '
        'lblText18
        '
        Me.lblText18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText18.Location = New System.Drawing.Point(224, 430)
        Me.lblText18.Name = "lblText18"
        Me.lblText18.Size = New System.Drawing.Size(100, 16)
        Me.lblText18.TabIndex = 19
        Me.lblText18.Text = "lblText18"
        '
        'lblText19
        '
        Me.lblText19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText19.Location = New System.Drawing.Point(330, 430)
        Me.lblText19.Name = "lblText19"
        Me.lblText19.Size = New System.Drawing.Size(100, 16)
        Me.lblText19.TabIndex = 20
        Me.lblText19.Text = "lblText19"
        '
        'lblText20
        '
        Me.lblText20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText20.Location = New System.Drawing.Point(436, 430)
        Me.lblText20.Name = "lblText20"
        Me.lblText20.Size = New System.Drawing.Size(100, 16)
        Me.lblText20.TabIndex = 21
        Me.lblText20.Text = "lblText20"
        '
        'lblTexPerSet
        '
        Me.lblTexPerSet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTexPerSet.Location = New System.Drawing.Point(482, 19)
        Me.lblTexPerSet.Name = "lblTexPerSet"
        Me.lblTexPerSet.Size = New System.Drawing.Size(54, 16)
        Me.lblTexPerSet.TabIndex = 22
        Me.lblTexPerSet.Text = "lblTexPerSet"
        '
        'numSelSet
        '
        Me.numSelSet.Location = New System.Drawing.Point(270, 16)
        Me.numSelSet.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSelSet.Name = "numSelSet"
        Me.numSelSet.Size = New System.Drawing.Size(38, 20)
        Me.numSelSet.TabIndex = 23
        Me.numSelSet.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'picText2
        '
        Me.picText2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText2.Location = New System.Drawing.Point(118, 64)
        Me.picText2.Name = "picText2"
        Me.picText2.Size = New System.Drawing.Size(100, 100)
        Me.picText2.TabIndex = 24
        Me.picText2.TabStop = False
        '
        'picText3
        '
        Me.picText3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText3.Location = New System.Drawing.Point(224, 64)
        Me.picText3.Name = "picText3"
        Me.picText3.Size = New System.Drawing.Size(100, 100)
        Me.picText3.TabIndex = 25
        Me.picText3.TabStop = False
        '
        'picText4
        '
        Me.picText4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText4.Location = New System.Drawing.Point(330, 64)
        Me.picText4.Name = "picText4"
        Me.picText4.Size = New System.Drawing.Size(100, 100)
        Me.picText4.TabIndex = 26
        Me.picText4.TabStop = False
        '
        'picText5
        '
        Me.picText5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText5.Location = New System.Drawing.Point(436, 64)
        Me.picText5.Name = "picText5"
        Me.picText5.Size = New System.Drawing.Size(100, 100)
        Me.picText5.TabIndex = 27
        Me.picText5.TabStop = False
        '
        'picText10
        '
        Me.picText10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText10.Location = New System.Drawing.Point(436, 192)
        Me.picText10.Name = "picText10"
        Me.picText10.Size = New System.Drawing.Size(100, 100)
        Me.picText10.TabIndex = 32
        Me.picText10.TabStop = False
        '
        'picText9
        '
        Me.picText9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText9.Location = New System.Drawing.Point(330, 192)
        Me.picText9.Name = "picText9"
        Me.picText9.Size = New System.Drawing.Size(100, 100)
        Me.picText9.TabIndex = 31
        Me.picText9.TabStop = False
        '
        'picText8
        '
        Me.picText8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText8.Location = New System.Drawing.Point(224, 192)
        Me.picText8.Name = "picText8"
        Me.picText8.Size = New System.Drawing.Size(100, 100)
        Me.picText8.TabIndex = 30
        Me.picText8.TabStop = False
        '
        'picText7
        '
        Me.picText7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText7.Location = New System.Drawing.Point(118, 192)
        Me.picText7.Name = "picText7"
        Me.picText7.Size = New System.Drawing.Size(100, 100)
        Me.picText7.TabIndex = 29
        Me.picText7.TabStop = False
        '
        'picText6
        '
        Me.picText6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText6.Location = New System.Drawing.Point(12, 192)
        Me.picText6.Name = "picText6"
        Me.picText6.Size = New System.Drawing.Size(100, 100)
        Me.picText6.TabIndex = 28
        Me.picText6.TabStop = False
        '
        'picText15
        '
        Me.picText15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText15.Location = New System.Drawing.Point(436, 322)
        Me.picText15.Name = "picText15"
        Me.picText15.Size = New System.Drawing.Size(100, 100)
        Me.picText15.TabIndex = 37
        Me.picText15.TabStop = False
        '
        'picText14
        '
        Me.picText14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText14.Location = New System.Drawing.Point(330, 322)
        Me.picText14.Name = "picText14"
        Me.picText14.Size = New System.Drawing.Size(100, 100)
        Me.picText14.TabIndex = 36
        Me.picText14.TabStop = False
        '
        'picText13
        '
        Me.picText13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText13.Location = New System.Drawing.Point(224, 322)
        Me.picText13.Name = "picText13"
        Me.picText13.Size = New System.Drawing.Size(100, 100)
        Me.picText13.TabIndex = 35
        Me.picText13.TabStop = False
        '
        'picText12
        '
        Me.picText12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText12.Location = New System.Drawing.Point(118, 322)
        Me.picText12.Name = "picText12"
        Me.picText12.Size = New System.Drawing.Size(100, 100)
        Me.picText12.TabIndex = 34
        Me.picText12.TabStop = False
        '
        'picText11
        '
        Me.picText11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText11.Location = New System.Drawing.Point(12, 322)
        Me.picText11.Name = "picText11"
        Me.picText11.Size = New System.Drawing.Size(100, 100)
        Me.picText11.TabIndex = 33
        Me.picText11.TabStop = False
        '
        'picText120
        '
        Me.picText120.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText120.Location = New System.Drawing.Point(436, 449)
        Me.picText120.Name = "picText120"
        Me.picText120.Size = New System.Drawing.Size(100, 100)
        Me.picText120.TabIndex = 42
        Me.picText120.TabStop = False
        '
        'picText19
        '
        Me.picText19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText19.Location = New System.Drawing.Point(330, 449)
        Me.picText19.Name = "picText19"
        Me.picText19.Size = New System.Drawing.Size(100, 100)
        Me.picText19.TabIndex = 41
        Me.picText19.TabStop = False
        '
        'picText18
        '
        Me.picText18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText18.Location = New System.Drawing.Point(224, 449)
        Me.picText18.Name = "picText18"
        Me.picText18.Size = New System.Drawing.Size(100, 100)
        Me.picText18.TabIndex = 40
        Me.picText18.TabStop = False
        '
        'picText17
        '
        Me.picText17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText17.Location = New System.Drawing.Point(118, 449)
        Me.picText17.Name = "picText17"
        Me.picText17.Size = New System.Drawing.Size(100, 100)
        Me.picText17.TabIndex = 39
        Me.picText17.TabStop = False
        '
        'picText16
        '
        Me.picText16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picText16.Location = New System.Drawing.Point(12, 449)
        Me.picText16.Name = "picText16"
        Me.picText16.Size = New System.Drawing.Size(100, 100)
        Me.picText16.TabIndex = 38
        Me.picText16.TabStop = False
        '
        'lblTotalText
        '
        Me.lblTotalText.AutoSize = True
        Me.lblTotalText.Location = New System.Drawing.Point(12, 18)
        Me.lblTotalText.Name = "lblTotalText"
        Me.lblTotalText.Size = New System.Drawing.Size(76, 14)
        Me.lblTotalText.TabIndex = 43
        Me.lblTotalText.Text = "Total Textures"
        '
        'lblTotText
        '
        Me.lblTotText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotText.Location = New System.Drawing.Point(94, 17)
        Me.lblTotText.Name = "lblTotText"
        Me.lblTotText.Size = New System.Drawing.Size(54, 16)
        Me.lblTotText.TabIndex = 44
        Me.lblTotText.Text = "lblTotText"
        '
        'lblSkinSet
        '
        Me.lblSkinSet.AutoSize = True
        Me.lblSkinSet.Location = New System.Drawing.Point(221, 18)
        Me.lblSkinSet.Name = "lblSkinSet"
        Me.lblSkinSet.Size = New System.Drawing.Size(43, 14)
        Me.lblSkinSet.TabIndex = 45
        Me.lblSkinSet.Text = "SkinSet"
        '
        'lblTexPerSkin
        '
        Me.lblTexPerSkin.AutoSize = True
        Me.lblTexPerSkin.Location = New System.Drawing.Point(428, 20)
        Me.lblTexPerSkin.Name = "lblTexPerSkin"
        Me.lblTexPerSkin.Size = New System.Drawing.Size(48, 14)
        Me.lblTexPerSkin.TabIndex = 46
        Me.lblTexPerSkin.Text = "Tex/Skin"
        '
        'fclsSkins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 556)
        Me.Controls.Add(Me.lblTexPerSkin)
        Me.Controls.Add(Me.lblSkinSet)
        Me.Controls.Add(Me.lblTotText)
        Me.Controls.Add(Me.lblTotalText)
        Me.Controls.Add(Me.picText120)
        Me.Controls.Add(Me.picText19)
        Me.Controls.Add(Me.picText18)
        Me.Controls.Add(Me.picText17)
        Me.Controls.Add(Me.picText16)
        Me.Controls.Add(Me.picText15)
        Me.Controls.Add(Me.picText14)
        Me.Controls.Add(Me.picText13)
        Me.Controls.Add(Me.picText12)
        Me.Controls.Add(Me.picText11)
        Me.Controls.Add(Me.picText10)
        Me.Controls.Add(Me.picText9)
        Me.Controls.Add(Me.picText8)
        Me.Controls.Add(Me.picText7)
        Me.Controls.Add(Me.picText6)
        Me.Controls.Add(Me.picText5)
        Me.Controls.Add(Me.picText4)
        Me.Controls.Add(Me.picText3)
        Me.Controls.Add(Me.picText2)
        Me.Controls.Add(Me.numSelSet)
        Me.Controls.Add(Me.lblTexPerSet)
        Me.Controls.Add(Me.lblText20)
        Me.Controls.Add(Me.lblText19)
        Me.Controls.Add(Me.lblText18)
        Me.Controls.Add(Me.lblText17)
        Me.Controls.Add(Me.lblText16)
        Me.Controls.Add(Me.lblText15)
        Me.Controls.Add(Me.lblText14)
        Me.Controls.Add(Me.lblText13)
        Me.Controls.Add(Me.lblText12)
        Me.Controls.Add(Me.lblText11)
        Me.Controls.Add(Me.lblText10)
        Me.Controls.Add(Me.lblText9)
        Me.Controls.Add(Me.lblText8)
        Me.Controls.Add(Me.lblText7)
        Me.Controls.Add(Me.lblText6)
        Me.Controls.Add(Me.lblText5)
        Me.Controls.Add(Me.lblText4)
        Me.Controls.Add(Me.lblText3)
        Me.Controls.Add(Me.lblText2)
        Me.Controls.Add(Me.lblText1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.picText1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSkins"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Skins"
        CType(Me.picText1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSelSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText120, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picText1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblText1 As System.Windows.Forms.Label
    Friend WithEvents lblText2 As System.Windows.Forms.Label
    Friend WithEvents lblText3 As System.Windows.Forms.Label
    Friend WithEvents lblText4 As System.Windows.Forms.Label
    Friend WithEvents lblText5 As System.Windows.Forms.Label
    Friend WithEvents lblText6 As System.Windows.Forms.Label
    Friend WithEvents lblText7 As System.Windows.Forms.Label
    Friend WithEvents lblText8 As System.Windows.Forms.Label
    Friend WithEvents lblText9 As System.Windows.Forms.Label
    Friend WithEvents lblText10 As System.Windows.Forms.Label
    Friend WithEvents lblText11 As System.Windows.Forms.Label
    Friend WithEvents lblText12 As System.Windows.Forms.Label
    Friend WithEvents lblText13 As System.Windows.Forms.Label
    Friend WithEvents lblText14 As System.Windows.Forms.Label
    Friend WithEvents lblText15 As System.Windows.Forms.Label
    Friend WithEvents lblText16 As System.Windows.Forms.Label
    Friend WithEvents lblText17 As System.Windows.Forms.Label
    Friend WithEvents lblText18 As System.Windows.Forms.Label
    Friend WithEvents lblText19 As System.Windows.Forms.Label
    Friend WithEvents lblText20 As System.Windows.Forms.Label
    Friend WithEvents lblTexPerSet As System.Windows.Forms.Label
    Friend WithEvents numSelSet As System.Windows.Forms.NumericUpDown
    Friend WithEvents picText2 As System.Windows.Forms.PictureBox
    Friend WithEvents picText3 As System.Windows.Forms.PictureBox
    Friend WithEvents picText4 As System.Windows.Forms.PictureBox
    Friend WithEvents picText5 As System.Windows.Forms.PictureBox
    Friend WithEvents picText10 As System.Windows.Forms.PictureBox
    Friend WithEvents picText9 As System.Windows.Forms.PictureBox
    Friend WithEvents picText8 As System.Windows.Forms.PictureBox
    Friend WithEvents picText7 As System.Windows.Forms.PictureBox
    Friend WithEvents picText6 As System.Windows.Forms.PictureBox
    Friend WithEvents picText15 As System.Windows.Forms.PictureBox
    Friend WithEvents picText14 As System.Windows.Forms.PictureBox
    Friend WithEvents picText13 As System.Windows.Forms.PictureBox
    Friend WithEvents picText12 As System.Windows.Forms.PictureBox
    Friend WithEvents picText11 As System.Windows.Forms.PictureBox
    Friend WithEvents picText120 As System.Windows.Forms.PictureBox
    Friend WithEvents picText19 As System.Windows.Forms.PictureBox
    Friend WithEvents picText18 As System.Windows.Forms.PictureBox
    Friend WithEvents picText17 As System.Windows.Forms.PictureBox
    Friend WithEvents picText16 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTotalText As System.Windows.Forms.Label
    Friend WithEvents lblTotText As System.Windows.Forms.Label
    Friend WithEvents lblSkinSet As System.Windows.Forms.Label
    Friend WithEvents lblTexPerSkin As System.Windows.Forms.Label
End Class
End Namespace
