Imports System.Windows.Forms
Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsCreateChartSelection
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
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboSize = New System.Windows.Forms.ComboBox()
        Me.grpChartRes = New System.Windows.Forms.GroupBox()
        Me.lblRes = New System.Windows.Forms.Label()
        Me.rbnLarge = New System.Windows.Forms.RadioButton()
        Me.rbnSmall = New System.Windows.Forms.RadioButton()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblHigh = New System.Windows.Forms.Label()
        Me.lblAreaSize = New System.Windows.Forms.Label()
        Me.lblAreaInfo = New System.Windows.Forms.Label()
        Me.lblAirbase = New System.Windows.Forms.Label()
        Me.bgwHighElv = New System.ComponentModel.BackgroundWorker()
        Me.cboChartType = New System.Windows.Forms.ComboBox()
        Me.grpDrawLoc = New System.Windows.Forms.GroupBox()
        Me.lblMsaInfo = New System.Windows.Forms.Label()
        Me.lblRightLeft = New System.Windows.Forms.Label()
        Me.lblUpDown = New System.Windows.Forms.Label()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnLeft = New System.Windows.Forms.Button()
        Me.btnRight = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnCenter = New System.Windows.Forms.Button()
        Me.picLocation = New System.Windows.Forms.PictureBox()
        Me.lblMagVar = New System.Windows.Forms.Label()
        Me.grpChartRes.SuspendLayout()
        Me.grpDrawLoc.SuspendLayout()
        CType(Me.picLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(717, 497)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(35, 497)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboSize
        '
        Me.cboSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSize.FormattingEnabled = True
        Me.cboSize.Items.AddRange(New Object() {"5x5", "10x10", "15x15", "20x20", "25x25", "30x30", "35x35", "40x40", "45x45", "50x50", "60x60", "60x45", "45x60", "60x80", "80x60", "80x80", "100x75", "75x100", "100x100", "200x150", "150x200", "200x200", "250x250"})
        Me.cboSize.Location = New System.Drawing.Point(183, 62)
        Me.cboSize.Name = "cboSize"
        Me.cboSize.Size = New System.Drawing.Size(96, 32)
        Me.cboSize.TabIndex = 2
        '
        'grpChartRes
        '
        Me.grpChartRes.Controls.Add(Me.lblRes)
        Me.grpChartRes.Controls.Add(Me.rbnLarge)
        Me.grpChartRes.Controls.Add(Me.rbnSmall)
        Me.grpChartRes.ForeColor = System.Drawing.Color.Black
        Me.grpChartRes.Location = New System.Drawing.Point(170, 100)
        Me.grpChartRes.Name = "grpChartRes"
        Me.grpChartRes.Size = New System.Drawing.Size(120, 120)
        Me.grpChartRes.TabIndex = 75
        Me.grpChartRes.TabStop = False
        Me.grpChartRes.Text = "Chart Resolution"
        '
        'lblRes
        '
        Me.lblRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes.Location = New System.Drawing.Point(15, 85)
        Me.lblRes.Name = "lblRes"
        Me.lblRes.Size = New System.Drawing.Size(90, 17)
        Me.lblRes.TabIndex = 79
        Me.lblRes.Text = "4096x4096"
        '
        'rbnLarge
        '
        Me.rbnLarge.AutoSize = True
        Me.rbnLarge.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnLarge.Location = New System.Drawing.Point(16, 48)
        Me.rbnLarge.Name = "rbnLarge"
        Me.rbnLarge.Size = New System.Drawing.Size(93, 24)
        Me.rbnLarge.TabIndex = 2
        Me.rbnLarge.TabStop = True
        Me.rbnLarge.Text = "High Res"
        Me.rbnLarge.UseVisualStyleBackColor = True
        '
        'rbnSmall
        '
        Me.rbnSmall.AutoSize = True
        Me.rbnSmall.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnSmall.Location = New System.Drawing.Point(16, 18)
        Me.rbnSmall.Name = "rbnSmall"
        Me.rbnSmall.Size = New System.Drawing.Size(89, 24)
        Me.rbnSmall.TabIndex = 0
        Me.rbnSmall.TabStop = True
        Me.rbnSmall.Text = "Low Res"
        Me.rbnSmall.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(5, 243)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(443, 28)
        Me.lblInfo.TabIndex = 76
        Me.lblInfo.Text = "Looking for highest elevation around"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInfo.Visible = False
        '
        'lblHigh
        '
        Me.lblHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHigh.Location = New System.Drawing.Point(170, 304)
        Me.lblHigh.Name = "lblHigh"
        Me.lblHigh.Size = New System.Drawing.Size(120, 22)
        Me.lblHigh.TabIndex = 77
        Me.lblHigh.Text = "0'"
        Me.lblHigh.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblHigh.Visible = False
        '
        'lblAreaSize
        '
        Me.lblAreaSize.Location = New System.Drawing.Point(125, 70)
        Me.lblAreaSize.Name = "lblAreaSize"
        Me.lblAreaSize.Size = New System.Drawing.Size(63, 12)
        Me.lblAreaSize.TabIndex = 78
        Me.lblAreaSize.Text = "Area Size"
        '
        'lblAreaInfo
        '
        Me.lblAreaInfo.Location = New System.Drawing.Point(285, 70)
        Me.lblAreaInfo.Name = "lblAreaInfo"
        Me.lblAreaInfo.Size = New System.Drawing.Size(66, 12)
        Me.lblAreaInfo.TabIndex = 79
        Me.lblAreaInfo.Text = "W x H (nm)"
        '
        'lblAirbase
        '
        Me.lblAirbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirbase.Location = New System.Drawing.Point(5, 271)
        Me.lblAirbase.Name = "lblAirbase"
        Me.lblAirbase.Size = New System.Drawing.Size(443, 28)
        Me.lblAirbase.TabIndex = 80
        Me.lblAirbase.Text = "Around:"
        Me.lblAirbase.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAirbase.Visible = False
        '
        'bgwHighElv
        '
        '
        'cboChartType
        '
        Me.cboChartType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboChartType.FormattingEnabled = True
        Me.cboChartType.Items.AddRange(New Object() {"IAC (Instr Appr Chart)", "SID/STAR", "VAC (Visual Appr Chart)", "AGC (Apt Ground Chart)", "APC (Apt Parking Chart)"})
        Me.cboChartType.Location = New System.Drawing.Point(128, 12)
        Me.cboChartType.Name = "cboChartType"
        Me.cboChartType.Size = New System.Drawing.Size(223, 28)
        Me.cboChartType.TabIndex = 91
        '
        'grpDrawLoc
        '
        Me.grpDrawLoc.Controls.Add(Me.lblMsaInfo)
        Me.grpDrawLoc.Controls.Add(Me.lblRightLeft)
        Me.grpDrawLoc.Controls.Add(Me.lblUpDown)
        Me.grpDrawLoc.Controls.Add(Me.btnDown)
        Me.grpDrawLoc.Controls.Add(Me.btnLeft)
        Me.grpDrawLoc.Controls.Add(Me.btnRight)
        Me.grpDrawLoc.Controls.Add(Me.btnUp)
        Me.grpDrawLoc.Controls.Add(Me.btnCenter)
        Me.grpDrawLoc.Controls.Add(Me.picLocation)
        Me.grpDrawLoc.Location = New System.Drawing.Point(454, 12)
        Me.grpDrawLoc.Name = "grpDrawLoc"
        Me.grpDrawLoc.Size = New System.Drawing.Size(338, 457)
        Me.grpDrawLoc.TabIndex = 109
        Me.grpDrawLoc.TabStop = False
        Me.grpDrawLoc.Text = "Airport Location on the chart"
        '
        'lblMsaInfo
        '
        Me.lblMsaInfo.Location = New System.Drawing.Point(18, 437)
        Me.lblMsaInfo.Name = "lblMsaInfo"
        Me.lblMsaInfo.Size = New System.Drawing.Size(150, 12)
        Me.lblMsaInfo.TabIndex = 115
        Me.lblMsaInfo.Text = "The circle is the 25nm MSA"
        '
        'lblRightLeft
        '
        Me.lblRightLeft.AutoSize = True
        Me.lblRightLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightLeft.Location = New System.Drawing.Point(203, 387)
        Me.lblRightLeft.Name = "lblRightLeft"
        Me.lblRightLeft.Size = New System.Drawing.Size(85, 20)
        Me.lblRightLeft.TabIndex = 114
        Me.lblRightLeft.Text = "0 nm Left"
        '
        'lblUpDown
        '
        Me.lblUpDown.AutoSize = True
        Me.lblUpDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpDown.Location = New System.Drawing.Point(203, 354)
        Me.lblUpDown.Name = "lblUpDown"
        Me.lblUpDown.Size = New System.Drawing.Size(77, 20)
        Me.lblUpDown.TabIndex = 113
        Me.lblUpDown.Text = "0 nm UP"
        '
        'btnDown
        '
        Me.btnDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDown.Location = New System.Drawing.Point(79, 410)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(24, 24)
        Me.btnDown.TabIndex = 112
        Me.btnDown.Text = "˅"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnLeft
        '
        Me.btnLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeft.Location = New System.Drawing.Point(49, 380)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(24, 24)
        Me.btnLeft.TabIndex = 111
        Me.btnLeft.Text = "˂"
        Me.btnLeft.UseVisualStyleBackColor = True
        '
        'btnRight
        '
        Me.btnRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRight.Location = New System.Drawing.Point(109, 380)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(24, 24)
        Me.btnRight.TabIndex = 110
        Me.btnRight.Text = "˃"
        Me.btnRight.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUp.Location = New System.Drawing.Point(79, 350)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(24, 24)
        Me.btnUp.TabIndex = 109
        Me.btnUp.Text = "˄"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnCenter
        '
        Me.btnCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCenter.Location = New System.Drawing.Point(79, 380)
        Me.btnCenter.Name = "btnCenter"
        Me.btnCenter.Size = New System.Drawing.Size(24, 24)
        Me.btnCenter.TabIndex = 108
        Me.btnCenter.Text = "C"
        Me.btnCenter.UseVisualStyleBackColor = True
        '
        'picLocation
        '
        Me.picLocation.BackColor = System.Drawing.Color.White
        Me.picLocation.Location = New System.Drawing.Point(21, 16)
        Me.picLocation.Name = "picLocation"
        Me.picLocation.Size = New System.Drawing.Size(300, 300)
        Me.picLocation.TabIndex = 107
        Me.picLocation.TabStop = False
        '
        'lblMagVar
        '
        Me.lblMagVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMagVar.Location = New System.Drawing.Point(166, 392)
        Me.lblMagVar.Name = "lblMagVar"
        Me.lblMagVar.Size = New System.Drawing.Size(169, 22)
        Me.lblMagVar.TabIndex = 1008
        Me.lblMagVar.Text = "VAR"
        '
        'fclsCreateChartSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 535)
        Me.Controls.Add(Me.lblMagVar)
        Me.Controls.Add(Me.grpDrawLoc)
        Me.Controls.Add(Me.cboChartType)
        Me.Controls.Add(Me.lblAirbase)
        Me.Controls.Add(Me.cboSize)
        Me.Controls.Add(Me.lblAreaInfo)
        Me.Controls.Add(Me.lblAreaSize)
        Me.Controls.Add(Me.lblHigh)
        Me.Controls.Add(Me.grpChartRes)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblInfo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsCreateChartSelection"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chart Size"
        Me.grpChartRes.ResumeLayout(False)
        Me.grpChartRes.PerformLayout()
        Me.grpDrawLoc.ResumeLayout(False)
        Me.grpDrawLoc.PerformLayout()
        CType(Me.picLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboSize As System.Windows.Forms.ComboBox
    Friend WithEvents grpChartRes As System.Windows.Forms.GroupBox
    Friend WithEvents rbnLarge As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSmall As System.Windows.Forms.RadioButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblHigh As System.Windows.Forms.Label
    Friend WithEvents lblAreaSize As System.Windows.Forms.Label
    Friend WithEvents lblAreaInfo As System.Windows.Forms.Label
    Friend WithEvents lblRes As System.Windows.Forms.Label
    Friend WithEvents lblAirbase As System.Windows.Forms.Label
    Friend WithEvents bgwHighElv As System.ComponentModel.BackgroundWorker
    Friend WithEvents cboChartType As System.Windows.Forms.ComboBox
    Friend WithEvents grpDrawLoc As System.Windows.Forms.GroupBox
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnCenter As System.Windows.Forms.Button
    Friend WithEvents picLocation As System.Windows.Forms.PictureBox
    Friend WithEvents lblRightLeft As System.Windows.Forms.Label
    Friend WithEvents lblUpDown As System.Windows.Forms.Label
    Friend WithEvents lblMsaInfo As System.Windows.Forms.Label
    Friend WithEvents lblMagVar As System.Windows.Forms.Label
End Class
End Namespace
