Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsProgress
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
        Me.pgrPercent = New System.Windows.Forms.ProgressBar()
        Me.lblProcent = New System.Windows.Forms.Label()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'pgrPercent
        '
        Me.pgrPercent.Location = New System.Drawing.Point(23, 28)
        Me.pgrPercent.Name = "pgrPercent"
        Me.pgrPercent.Size = New System.Drawing.Size(620, 23)
        Me.pgrPercent.TabIndex = 0
        '
        'lblProcent
        '
        Me.lblProcent.Location = New System.Drawing.Point(649, 34)
        Me.lblProcent.Name = "lblProcent"
        Me.lblProcent.Size = New System.Drawing.Size(39, 12)
        Me.lblProcent.TabIndex = 1
        Me.lblProcent.Text = "0%"
        Me.lblProcent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProcess
        '
        Me.lblProcess.Location = New System.Drawing.Point(20, 8)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(623, 14)
        Me.lblProcess.TabIndex = 2
        Me.lblProcess.Text = "lblProcess"
        '
        'fclsProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 61)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.lblProcent)
        Me.Controls.Add(Me.pgrPercent)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsProgress"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Progress"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pgrPercent As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProcent As System.Windows.Forms.Label
    Friend WithEvents lblProcess As System.Windows.Forms.Label
End Class
End Namespace
