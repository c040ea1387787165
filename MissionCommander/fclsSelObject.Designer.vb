Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelObject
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblSubType = New System.Windows.Forms.Label()
        Me.lblPrevName = New System.Windows.Forms.Label()
        Me.cboSubType = New System.Windows.Forms.ComboBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.lblNewCt = New System.Windows.Forms.Label()
        Me.lblPrevCt = New System.Windows.Forms.Label()
        Me.chbAlways = New System.Windows.Forms.CheckBox()
        Me.lblPrevType = New System.Windows.Forms.Label()
        Me.lblCarrierInfo1 = New System.Windows.Forms.Label()
        Me.lblCarrierInfo0 = New System.Windows.Forms.Label()
        Me.lblCarrierInfo2 = New System.Windows.Forms.Label()
        Me.lblCarrierInfo3 = New System.Windows.Forms.Label()
        Me.chbAlwaysAsk = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 245)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(403, 245)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(50, 113)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(32, 14)
        Me.lblType.TabIndex = 10
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(83, 110)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(215, 21)
        Me.cboType.TabIndex = 11
        '
        'lblSubType
        '
        Me.lblSubType.Location = New System.Drawing.Point(24, 138)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(58, 14)
        Me.lblSubType.TabIndex = 12
        Me.lblSubType.Text = "Sub Type"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPrevName
        '
        Me.lblPrevName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevName.Location = New System.Drawing.Point(83, 68)
        Me.lblPrevName.Name = "lblPrevName"
        Me.lblPrevName.Size = New System.Drawing.Size(395, 18)
        Me.lblPrevName.TabIndex = 15
        Me.lblPrevName.Text = "Name"
        '
        'cboSubType
        '
        Me.cboSubType.FormattingEnabled = True
        Me.cboSubType.Location = New System.Drawing.Point(83, 136)
        Me.cboSubType.Name = "cboSubType"
        Me.cboSubType.Size = New System.Drawing.Size(215, 21)
        Me.cboSubType.TabIndex = 13
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(26, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(258, 22)
        Me.lblInfo.TabIndex = 16
        Me.lblInfo.Text = "Objective is not a Land Object"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInfo2
        '
        Me.lblInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo2.Location = New System.Drawing.Point(26, 36)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(258, 22)
        Me.lblInfo2.TabIndex = 17
        Me.lblInfo2.Text = "Select the Type of Object"
        Me.lblInfo2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBy
        '
        Me.lblBy.Location = New System.Drawing.Point(22, 213)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(24, 14)
        Me.lblBy.TabIndex = 69
        Me.lblBy.Text = "by:"
        Me.lblBy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNewCt
        '
        Me.lblNewCt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewCt.Location = New System.Drawing.Point(50, 212)
        Me.lblNewCt.Name = "lblNewCt"
        Me.lblNewCt.Size = New System.Drawing.Size(428, 18)
        Me.lblNewCt.TabIndex = 68
        Me.lblNewCt.Text = "lblNewCT"
        '
        'lblPrevCt
        '
        Me.lblPrevCt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevCt.Location = New System.Drawing.Point(50, 192)
        Me.lblPrevCt.Name = "lblPrevCt"
        Me.lblPrevCt.Size = New System.Drawing.Size(428, 18)
        Me.lblPrevCt.TabIndex = 67
        Me.lblPrevCt.Text = "lblPrevCT"
        '
        'chbAlways
        '
        Me.chbAlways.AutoSize = True
        Me.chbAlways.Location = New System.Drawing.Point(83, 172)
        Me.chbAlways.Name = "chbAlways"
        Me.chbAlways.Size = New System.Drawing.Size(100, 17)
        Me.chbAlways.TabIndex = 66
        Me.chbAlways.Text = "Always replace:"
        Me.chbAlways.UseVisualStyleBackColor = True
        '
        'lblPrevType
        '
        Me.lblPrevType.Location = New System.Drawing.Point(83, 88)
        Me.lblPrevType.Name = "lblPrevType"
        Me.lblPrevType.Size = New System.Drawing.Size(215, 14)
        Me.lblPrevType.TabIndex = 70
        Me.lblPrevType.Text = "Type"
        '
        'lblCarrierInfo1
        '
        Me.lblCarrierInfo1.Location = New System.Drawing.Point(313, 109)
        Me.lblCarrierInfo1.Name = "lblCarrierInfo1"
        Me.lblCarrierInfo1.Size = New System.Drawing.Size(176, 16)
        Me.lblCarrierInfo1.TabIndex = 71
        Me.lblCarrierInfo1.Text = "- Pick the Carrier with the same CT."
        Me.lblCarrierInfo1.Visible = False
        '
        'lblCarrierInfo0
        '
        Me.lblCarrierInfo0.Location = New System.Drawing.Point(313, 92)
        Me.lblCarrierInfo0.Name = "lblCarrierInfo0"
        Me.lblCarrierInfo0.Size = New System.Drawing.Size(176, 16)
        Me.lblCarrierInfo0.TabIndex = 72
        Me.lblCarrierInfo0.Text = "If you can't find the same Carrier."
        Me.lblCarrierInfo0.Visible = False
        '
        'lblCarrierInfo2
        '
        Me.lblCarrierInfo2.Location = New System.Drawing.Point(313, 125)
        Me.lblCarrierInfo2.Name = "lblCarrierInfo2"
        Me.lblCarrierInfo2.Size = New System.Drawing.Size(176, 16)
        Me.lblCarrierInfo2.TabIndex = 73
        Me.lblCarrierInfo2.Text = "- Pick the Carrier Vinson."
        Me.lblCarrierInfo2.Visible = False
        '
        'lblCarrierInfo3
        '
        Me.lblCarrierInfo3.Location = New System.Drawing.Point(313, 141)
        Me.lblCarrierInfo3.Name = "lblCarrierInfo3"
        Me.lblCarrierInfo3.Size = New System.Drawing.Size(176, 16)
        Me.lblCarrierInfo3.TabIndex = 74
        Me.lblCarrierInfo3.Text = "Be careful with the Kuznetsov!"
        Me.lblCarrierInfo3.Visible = False
        '
        'chbAlwaysAsk
        '
        Me.chbAlwaysAsk.AutoSize = True
        Me.chbAlwaysAsk.Checked = True
        Me.chbAlwaysAsk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAlwaysAsk.Location = New System.Drawing.Point(265, 172)
        Me.chbAlwaysAsk.Name = "chbAlwaysAsk"
        Me.chbAlwaysAsk.Size = New System.Drawing.Size(79, 17)
        Me.chbAlwaysAsk.TabIndex = 75
        Me.chbAlwaysAsk.Text = "Always ask"
        Me.chbAlwaysAsk.UseVisualStyleBackColor = True
        '
        'fclsSelObject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 278)
        Me.Controls.Add(Me.chbAlwaysAsk)
        Me.Controls.Add(Me.lblCarrierInfo3)
        Me.Controls.Add(Me.lblCarrierInfo2)
        Me.Controls.Add(Me.lblCarrierInfo0)
        Me.Controls.Add(Me.lblCarrierInfo1)
        Me.Controls.Add(Me.lblPrevType)
        Me.Controls.Add(Me.lblBy)
        Me.Controls.Add(Me.lblNewCt)
        Me.Controls.Add(Me.lblPrevCt)
        Me.Controls.Add(Me.chbAlways)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblSubType)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblPrevName)
        Me.Controls.Add(Me.cboSubType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelObject"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Select Object"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubType As System.Windows.Forms.Label
    Friend WithEvents lblPrevName As System.Windows.Forms.Label
    Friend WithEvents cboSubType As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents lblNewCt As System.Windows.Forms.Label
    Friend WithEvents lblPrevCt As System.Windows.Forms.Label
    Friend WithEvents chbAlways As System.Windows.Forms.CheckBox
    Friend WithEvents lblPrevType As System.Windows.Forms.Label
    Friend WithEvents lblCarrierInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblCarrierInfo0 As System.Windows.Forms.Label
    Friend WithEvents lblCarrierInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblCarrierInfo3 As System.Windows.Forms.Label
    Friend WithEvents chbAlwaysAsk As System.Windows.Forms.CheckBox
End Class
End Namespace
