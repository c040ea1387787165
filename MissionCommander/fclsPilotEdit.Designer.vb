Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsPilotEdit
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
        Me.lblOrigName = New System.Windows.Forms.Label()
        Me.picPilot = New System.Windows.Forms.PictureBox()
        Me.lblPilot = New System.Windows.Forms.Label()
        Me.lblVoice = New System.Windows.Forms.Label()
        Me.numPhoto = New System.Windows.Forms.NumericUpDown()
        Me.lblPhoto = New System.Windows.Forms.Label()
        Me.numVoice = New System.Windows.Forms.NumericUpDown()
        Me.numUsage = New System.Windows.Forms.NumericUpDown()
        Me.lblUsage = New System.Windows.Forms.Label()
        Me.btnChangeName = New System.Windows.Forms.Button()
        Me.btnChangeNameCancel = New System.Windows.Forms.Button()
        Me.btnChangeNameApply = New System.Windows.Forms.Button()
        Me.txtChangeName = New System.Windows.Forms.TextBox()
        CType(Me.picPilot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(12, 284)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 21)
        Me.btnCancel.TabIndex = 116
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(222, 284)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 21)
        Me.btnApply.TabIndex = 115
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblOrigName
        '
        Me.lblOrigName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigName.Location = New System.Drawing.Point(75, 19)
        Me.lblOrigName.Name = "lblOrigName"
        Me.lblOrigName.Size = New System.Drawing.Size(53, 20)
        Me.lblOrigName.TabIndex = 117
        Me.lblOrigName.Text = "Pilot:"
        Me.lblOrigName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picPilot
        '
        Me.picPilot.BackColor = System.Drawing.Color.Transparent
        Me.picPilot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPilot.Location = New System.Drawing.Point(138, 116)
        Me.picPilot.Name = "picPilot"
        Me.picPilot.Size = New System.Drawing.Size(96, 89)
        Me.picPilot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPilot.TabIndex = 120
        Me.picPilot.TabStop = False
        '
        'lblPilot
        '
        Me.lblPilot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilot.Location = New System.Drawing.Point(134, 19)
        Me.lblPilot.Name = "lblPilot"
        Me.lblPilot.Size = New System.Drawing.Size(193, 20)
        Me.lblPilot.TabIndex = 121
        Me.lblPilot.Text = "Pilot:"
        '
        'lblVoice
        '
        Me.lblVoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoice.Location = New System.Drawing.Point(75, 213)
        Me.lblVoice.Name = "lblVoice"
        Me.lblVoice.Size = New System.Drawing.Size(53, 20)
        Me.lblVoice.TabIndex = 122
        Me.lblVoice.Text = "Voice:"
        Me.lblVoice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numPhoto
        '
        Me.numPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPhoto.Location = New System.Drawing.Point(138, 84)
        Me.numPhoto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numPhoto.Name = "numPhoto"
        Me.numPhoto.Size = New System.Drawing.Size(48, 26)
        Me.numPhoto.TabIndex = 124
        '
        'lblPhoto
        '
        Me.lblPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoto.Location = New System.Drawing.Point(67, 86)
        Me.lblPhoto.Name = "lblPhoto"
        Me.lblPhoto.Size = New System.Drawing.Size(61, 20)
        Me.lblPhoto.TabIndex = 125
        Me.lblPhoto.Text = "Photo:"
        Me.lblPhoto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numVoice
        '
        Me.numVoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numVoice.Location = New System.Drawing.Point(138, 211)
        Me.numVoice.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numVoice.Name = "numVoice"
        Me.numVoice.Size = New System.Drawing.Size(48, 26)
        Me.numVoice.TabIndex = 126
        '
        'numUsage
        '
        Me.numUsage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUsage.Location = New System.Drawing.Point(138, 243)
        Me.numUsage.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numUsage.Name = "numUsage"
        Me.numUsage.Size = New System.Drawing.Size(48, 26)
        Me.numUsage.TabIndex = 128
        '
        'lblUsage
        '
        Me.lblUsage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsage.Location = New System.Drawing.Point(62, 245)
        Me.lblUsage.Name = "lblUsage"
        Me.lblUsage.Size = New System.Drawing.Size(66, 20)
        Me.lblUsage.TabIndex = 127
        Me.lblUsage.Text = "Usage:"
        Me.lblUsage.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnChangeName
        '
        Me.btnChangeName.Location = New System.Drawing.Point(138, 42)
        Me.btnChangeName.Name = "btnChangeName"
        Me.btnChangeName.Size = New System.Drawing.Size(130, 23)
        Me.btnChangeName.TabIndex = 129
        Me.btnChangeName.Text = "Change Name"
        Me.btnChangeName.UseVisualStyleBackColor = True
        '
        'btnChangeNameCancel
        '
        Me.btnChangeNameCancel.Location = New System.Drawing.Point(138, 42)
        Me.btnChangeNameCancel.Name = "btnChangeNameCancel"
        Me.btnChangeNameCancel.Size = New System.Drawing.Size(65, 23)
        Me.btnChangeNameCancel.TabIndex = 130
        Me.btnChangeNameCancel.Text = "Cancel"
        Me.btnChangeNameCancel.UseVisualStyleBackColor = True
        '
        'btnChangeNameApply
        '
        Me.btnChangeNameApply.Location = New System.Drawing.Point(222, 42)
        Me.btnChangeNameApply.Name = "btnChangeNameApply"
        Me.btnChangeNameApply.Size = New System.Drawing.Size(65, 23)
        Me.btnChangeNameApply.TabIndex = 131
        Me.btnChangeNameApply.Text = "Apply"
        Me.btnChangeNameApply.UseVisualStyleBackColor = True
        '
        'txtChangeName
        '
        Me.txtChangeName.Location = New System.Drawing.Point(138, 19)
        Me.txtChangeName.Name = "txtChangeName"
        Me.txtChangeName.Size = New System.Drawing.Size(189, 20)
        Me.txtChangeName.TabIndex = 132
        '
        'fclsPilotEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 317)
        Me.Controls.Add(Me.txtChangeName)
        Me.Controls.Add(Me.btnChangeNameApply)
        Me.Controls.Add(Me.btnChangeNameCancel)
        Me.Controls.Add(Me.btnChangeName)
        Me.Controls.Add(Me.numUsage)
        Me.Controls.Add(Me.lblUsage)
        Me.Controls.Add(Me.numVoice)
        Me.Controls.Add(Me.lblPhoto)
        Me.Controls.Add(Me.numPhoto)
        Me.Controls.Add(Me.lblVoice)
        Me.Controls.Add(Me.lblPilot)
        Me.Controls.Add(Me.picPilot)
        Me.Controls.Add(Me.lblOrigName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsPilotEdit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pilot Edit"
        CType(Me.picPilot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUsage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblOrigName As System.Windows.Forms.Label
    Friend WithEvents picPilot As System.Windows.Forms.PictureBox
    Friend WithEvents lblPilot As System.Windows.Forms.Label
    Friend WithEvents lblVoice As System.Windows.Forms.Label
    Friend WithEvents numPhoto As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPhoto As System.Windows.Forms.Label
    Friend WithEvents numVoice As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUsage As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUsage As System.Windows.Forms.Label
    Friend WithEvents btnChangeName As System.Windows.Forms.Button
    Friend WithEvents btnChangeNameCancel As System.Windows.Forms.Button
    Friend WithEvents btnChangeNameApply As System.Windows.Forms.Button
    Friend WithEvents txtChangeName As System.Windows.Forms.TextBox
End Class
End Namespace
