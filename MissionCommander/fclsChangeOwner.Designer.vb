Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeOwner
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
        Me.lblFirstOwner = New System.Windows.Forms.Label()
        Me.lblCurrentOwner = New System.Windows.Forms.Label()
        Me.cboFirstOwner = New System.Windows.Forms.ComboBox()
        Me.cboCurrentOwner = New System.Windows.Forms.ComboBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chbFirstOwner = New System.Windows.Forms.CheckBox()
        Me.chbCurrentOwner = New System.Windows.Forms.CheckBox()
        Me.chbSame = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblFirstOwner
        '
        Me.lblFirstOwner.Location = New System.Drawing.Point(16, 14)
        Me.lblFirstOwner.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFirstOwner.Name = "lblFirstOwner"
        Me.lblFirstOwner.Size = New System.Drawing.Size(50, 13)
        Me.lblFirstOwner.TabIndex = 0
        Me.lblFirstOwner.Text = "First Owner"
        Me.lblFirstOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCurrentOwner
        '
        Me.lblCurrentOwner.Location = New System.Drawing.Point(16, 61)
        Me.lblCurrentOwner.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCurrentOwner.Name = "lblCurrentOwner"
        Me.lblCurrentOwner.Size = New System.Drawing.Size(50, 13)
        Me.lblCurrentOwner.TabIndex = 1
        Me.lblCurrentOwner.Text = "Current Owner"
        Me.lblCurrentOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboFirstOwner
        '
        Me.cboFirstOwner.FormattingEnabled = True
        Me.cboFirstOwner.Location = New System.Drawing.Point(68, 11)
        Me.cboFirstOwner.Margin = New System.Windows.Forms.Padding(2)
        Me.cboFirstOwner.Name = "cboFirstOwner"
        Me.cboFirstOwner.Size = New System.Drawing.Size(92, 21)
        Me.cboFirstOwner.TabIndex = 2
        '
        'cboCurrentOwner
        '
        Me.cboCurrentOwner.FormattingEnabled = True
        Me.cboCurrentOwner.Location = New System.Drawing.Point(68, 57)
        Me.cboCurrentOwner.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCurrentOwner.Name = "cboCurrentOwner"
        Me.cboCurrentOwner.Size = New System.Drawing.Size(92, 21)
        Me.cboCurrentOwner.TabIndex = 3
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(129, 89)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(2)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(55, 24)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(11, 89)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(55, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chbFirstOwner
        '
        Me.chbFirstOwner.AutoSize = True
        Me.chbFirstOwner.Location = New System.Drawing.Point(163, 14)
        Me.chbFirstOwner.Margin = New System.Windows.Forms.Padding(2)
        Me.chbFirstOwner.Name = "chbFirstOwner"
        Me.chbFirstOwner.Size = New System.Drawing.Size(15, 14)
        Me.chbFirstOwner.TabIndex = 6
        Me.chbFirstOwner.UseVisualStyleBackColor = True
        '
        'chbCurrentOwner
        '
        Me.chbCurrentOwner.AutoSize = True
        Me.chbCurrentOwner.Location = New System.Drawing.Point(163, 61)
        Me.chbCurrentOwner.Margin = New System.Windows.Forms.Padding(2)
        Me.chbCurrentOwner.Name = "chbCurrentOwner"
        Me.chbCurrentOwner.Size = New System.Drawing.Size(15, 14)
        Me.chbCurrentOwner.TabIndex = 7
        Me.chbCurrentOwner.UseVisualStyleBackColor = True
        '
        'chbSame
        '
        Me.chbSame.AutoSize = True
        Me.chbSame.Location = New System.Drawing.Point(68, 36)
        Me.chbSame.Margin = New System.Windows.Forms.Padding(2)
        Me.chbSame.Name = "chbSame"
        Me.chbSame.Size = New System.Drawing.Size(53, 17)
        Me.chbSame.TabIndex = 8
        Me.chbSame.Text = "Same"
        Me.chbSame.UseVisualStyleBackColor = True
        '
        'fclsChangeOwner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(195, 124)
        Me.Controls.Add(Me.chbSame)
        Me.Controls.Add(Me.chbCurrentOwner)
        Me.Controls.Add(Me.chbFirstOwner)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.cboCurrentOwner)
        Me.Controls.Add(Me.cboFirstOwner)
        Me.Controls.Add(Me.lblCurrentOwner)
        Me.Controls.Add(Me.lblFirstOwner)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsChangeOwner"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Owner"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFirstOwner As System.Windows.Forms.Label
    Friend WithEvents lblCurrentOwner As System.Windows.Forms.Label
    Friend WithEvents cboFirstOwner As System.Windows.Forms.ComboBox
    Friend WithEvents cboCurrentOwner As System.Windows.Forms.ComboBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chbFirstOwner As System.Windows.Forms.CheckBox
    Friend WithEvents chbCurrentOwner As System.Windows.Forms.CheckBox
    Friend WithEvents chbSame As System.Windows.Forms.CheckBox
End Class
End Namespace
