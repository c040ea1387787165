Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelection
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
        Me.tvwSelection = New System.Windows.Forms.TreeView()
        Me.txtPackage = New System.Windows.Forms.TextBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.lblPackage = New System.Windows.Forms.Label()
        Me.lblExplain = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tvwSelection
        '
        Me.tvwSelection.BackColor = System.Drawing.Color.Gray
        Me.tvwSelection.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwSelection.ForeColor = System.Drawing.Color.White
        Me.tvwSelection.LineColor = System.Drawing.Color.White
        Me.tvwSelection.Location = New System.Drawing.Point(0, 49)
        Me.tvwSelection.Name = "tvwSelection"
        Me.tvwSelection.Size = New System.Drawing.Size(505, 417)
        Me.tvwSelection.TabIndex = 0
        '
        'txtPackage
        '
        Me.txtPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackage.Location = New System.Drawing.Point(267, 19)
        Me.txtPackage.Name = "txtPackage"
        Me.txtPackage.Size = New System.Drawing.Size(100, 22)
        Me.txtPackage.TabIndex = 1
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(373, 17)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 26)
        Me.btnFind.TabIndex = 2
        Me.btnFind.Text = "Find"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'lblPackage
        '
        Me.lblPackage.AutoSize = True
        Me.lblPackage.BackColor = System.Drawing.Color.Transparent
        Me.lblPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackage.Location = New System.Drawing.Point(165, 16)
        Me.lblPackage.Name = "lblPackage"
        Me.lblPackage.Size = New System.Drawing.Size(102, 25)
        Me.lblPackage.TabIndex = 3
        Me.lblPackage.Text = "Package:"
        '
        'lblExplain
        '
        Me.lblExplain.Location = New System.Drawing.Point(42, 13)
        Me.lblExplain.Name = "lblExplain"
        Me.lblExplain.Size = New System.Drawing.Size(117, 30)
        Me.lblExplain.TabIndex = 4
        Me.lblExplain.Text = "First select the county, then click on find"
        '
        'fclsSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(504, 466)
        Me.Controls.Add(Me.lblExplain)
        Me.Controls.Add(Me.lblPackage)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.txtPackage)
        Me.Controls.Add(Me.tvwSelection)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelection"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvwSelection As System.Windows.Forms.TreeView
    Friend WithEvents txtPackage As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents lblPackage As System.Windows.Forms.Label
    Friend WithEvents lblExplain As System.Windows.Forms.Label
End Class
End Namespace
