Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelectAc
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

    'Hinweis: Die folgende Prozedur wird vom Windows Form-Designer benötigt.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cboAc = New System.Windows.Forms.ComboBox()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.chbAlways = New System.Windows.Forms.CheckBox()
        Me.lblPrevVeh = New System.Windows.Forms.Label()
        Me.lblNewVeh = New System.Windows.Forms.Label()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.lblVeh = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(282, 183)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cboAc
        '
        Me.cboAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAc.FormattingEnabled = True
        Me.cboAc.Location = New System.Drawing.Point(12, 99)
        Me.cboAc.Name = "cboAc"
        Me.cboAc.Size = New System.Drawing.Size(345, 28)
        Me.cboAc.TabIndex = 1
        '
        'lblInfo1
        '
        Me.lblInfo1.Location = New System.Drawing.Point(12, 8)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(231, 14)
        Me.lblInfo1.TabIndex = 2
        Me.lblInfo1.Text = "Could not find:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 183)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblInfo2
        '
        Me.lblInfo2.Location = New System.Drawing.Point(12, 82)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(246, 14)
        Me.lblInfo2.TabIndex = 4
        Me.lblInfo2.Text = "Please select the aircraft that needs to replace it."
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(11, 46)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(345, 24)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "lblInfo"
        '
        'chbAlways
        '
        Me.chbAlways.AutoSize = True
        Me.chbAlways.Location = New System.Drawing.Point(15, 134)
        Me.chbAlways.Name = "chbAlways"
        Me.chbAlways.Size = New System.Drawing.Size(100, 17)
        Me.chbAlways.TabIndex = 6
        Me.chbAlways.Text = "Always replace:"
        Me.chbAlways.UseVisualStyleBackColor = True
        '
        'lblPrevVeh
        '
        Me.lblPrevVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevVeh.Location = New System.Drawing.Point(114, 134)
        Me.lblPrevVeh.Name = "lblPrevVeh"
        Me.lblPrevVeh.Size = New System.Drawing.Size(243, 18)
        Me.lblPrevVeh.TabIndex = 7
        Me.lblPrevVeh.Text = "lblPrevVeh"
        '
        'lblNewVeh
        '
        Me.lblNewVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVeh.Location = New System.Drawing.Point(114, 153)
        Me.lblNewVeh.Name = "lblNewVeh"
        Me.lblNewVeh.Size = New System.Drawing.Size(242, 18)
        Me.lblNewVeh.TabIndex = 8
        Me.lblNewVeh.Text = "lblNewVeh"
        '
        'lblBy
        '
        Me.lblBy.Location = New System.Drawing.Point(88, 154)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(24, 14)
        Me.lblBy.TabIndex = 9
        Me.lblBy.Text = "by:"
        Me.lblBy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVeh
        '
        Me.lblVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVeh.Location = New System.Drawing.Point(11, 22)
        Me.lblVeh.Name = "lblVeh"
        Me.lblVeh.Size = New System.Drawing.Size(345, 24)
        Me.lblVeh.TabIndex = 10
        Me.lblVeh.Text = "lblVeh"
        '
        'fclsSelectAc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 209)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVeh)
        Me.Controls.Add(Me.lblBy)
        Me.Controls.Add(Me.lblNewVeh)
        Me.Controls.Add(Me.lblPrevVeh)
        Me.Controls.Add(Me.chbAlways)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.cboAc)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelectAc"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Aircraft"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cboAc As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents chbAlways As System.Windows.Forms.CheckBox
    Friend WithEvents lblPrevVeh As System.Windows.Forms.Label
    Friend WithEvents lblNewVeh As System.Windows.Forms.Label
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents lblVeh As System.Windows.Forms.Label
End Class
End Namespace
