Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAddTeam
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
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.numFlag = New System.Windows.Forms.NumericUpDown()
        Me.lblFlag = New System.Windows.Forms.Label()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.numColor = New System.Windows.Forms.NumericUpDown()
        Me.lblTeamColor = New System.Windows.Forms.Label()
        Me.lblPilotSkill = New System.Windows.Forms.Label()
        Me.lblAdaSkill = New System.Windows.Forms.Label()
        Me.cboPilotSkill = New System.Windows.Forms.ComboBox()
        Me.cboAdaSkill = New System.Windows.Forms.ComboBox()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(289, 310)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 30)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(12, 310)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 30)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(45, 19)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(69, 22)
        Me.lblName.TabIndex = 129
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(120, 16)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(237, 31)
        Me.txtName.TabIndex = 130
        '
        'picFlag
        '
        Me.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(120, 70)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(106, 58)
        Me.picFlag.TabIndex = 127
        Me.picFlag.TabStop = False
        '
        'numFlag
        '
        Me.numFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFlag.Location = New System.Drawing.Point(232, 84)
        Me.numFlag.Name = "numFlag"
        Me.numFlag.Size = New System.Drawing.Size(18, 31)
        Me.numFlag.TabIndex = 131
        '
        'lblFlag
        '
        Me.lblFlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlag.Location = New System.Drawing.Point(50, 85)
        Me.lblFlag.Name = "lblFlag"
        Me.lblFlag.Size = New System.Drawing.Size(64, 30)
        Me.lblFlag.TabIndex = 132
        Me.lblFlag.Text = "Flag"
        Me.lblFlag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblColor
        '
        Me.lblColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor.Location = New System.Drawing.Point(50, 145)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(64, 22)
        Me.lblColor.TabIndex = 133
        Me.lblColor.Text = "Color"
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numColor
        '
        Me.numColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numColor.Location = New System.Drawing.Point(232, 142)
        Me.numColor.Name = "numColor"
        Me.numColor.Size = New System.Drawing.Size(18, 31)
        Me.numColor.TabIndex = 134
        '
        'lblTeamColor
        '
        Me.lblTeamColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTeamColor.Location = New System.Drawing.Point(120, 143)
        Me.lblTeamColor.Name = "lblTeamColor"
        Me.lblTeamColor.Size = New System.Drawing.Size(104, 28)
        Me.lblTeamColor.TabIndex = 135
        '
        'lblPilotSkill
        '
        Me.lblPilotSkill.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilotSkill.Location = New System.Drawing.Point(17, 200)
        Me.lblPilotSkill.Name = "lblPilotSkill"
        Me.lblPilotSkill.Size = New System.Drawing.Size(97, 22)
        Me.lblPilotSkill.TabIndex = 136
        Me.lblPilotSkill.Text = "Pilot Skill"
        Me.lblPilotSkill.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAdaSkill
        '
        Me.lblAdaSkill.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdaSkill.Location = New System.Drawing.Point(17, 249)
        Me.lblAdaSkill.Name = "lblAdaSkill"
        Me.lblAdaSkill.Size = New System.Drawing.Size(97, 22)
        Me.lblAdaSkill.TabIndex = 137
        Me.lblAdaSkill.Text = "ADA Skill"
        Me.lblAdaSkill.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboPilotSkill
        '
        Me.cboPilotSkill.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPilotSkill.FormattingEnabled = True
        Me.cboPilotSkill.Location = New System.Drawing.Point(120, 195)
        Me.cboPilotSkill.Name = "cboPilotSkill"
        Me.cboPilotSkill.Size = New System.Drawing.Size(128, 33)
        Me.cboPilotSkill.TabIndex = 138
        '
        'cboAdaSkill
        '
        Me.cboAdaSkill.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAdaSkill.FormattingEnabled = True
        Me.cboAdaSkill.Location = New System.Drawing.Point(120, 246)
        Me.cboAdaSkill.Name = "cboAdaSkill"
        Me.cboAdaSkill.Size = New System.Drawing.Size(128, 33)
        Me.cboAdaSkill.TabIndex = 139
        '
        'fclsAddTeam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 344)
        Me.Controls.Add(Me.cboAdaSkill)
        Me.Controls.Add(Me.cboPilotSkill)
        Me.Controls.Add(Me.lblAdaSkill)
        Me.Controls.Add(Me.lblPilotSkill)
        Me.Controls.Add(Me.lblTeamColor)
        Me.Controls.Add(Me.numColor)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.lblFlag)
        Me.Controls.Add(Me.numFlag)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAddTeam"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Team"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents numFlag As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFlag As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents numColor As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTeamColor As System.Windows.Forms.Label
    Friend WithEvents lblPilotSkill As System.Windows.Forms.Label
    Friend WithEvents lblAdaSkill As System.Windows.Forms.Label
    Friend WithEvents cboPilotSkill As System.Windows.Forms.ComboBox
    Friend WithEvents cboAdaSkill As System.Windows.Forms.ComboBox
End Class
End Namespace
