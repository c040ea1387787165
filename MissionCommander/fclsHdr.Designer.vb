Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsHdr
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblParent = New System.Windows.Forms.Label()
        Me.dgvLods = New System.Windows.Forms.DataGridView()
        Me.clmLodNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFileOffset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFileSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvLods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblParent
        '
        Me.lblParent.Location = New System.Drawing.Point(12, 9)
        Me.lblParent.Name = "lblParent"
        Me.lblParent.Size = New System.Drawing.Size(360, 40)
        Me.lblParent.TabIndex = 0
        '
        'dgvLods
        '
        Me.dgvLods.AllowUserToAddRows = False
        Me.dgvLods.AllowUserToDeleteRows = False
        Me.dgvLods.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvLods.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmLodNr, Me.clmFileOffset, Me.clmFileSize})
        Me.dgvLods.Location = New System.Drawing.Point(12, 52)
        Me.dgvLods.Name = "dgvLods"
        Me.dgvLods.ReadOnly = True
        Me.dgvLods.RowHeadersVisible = False
        Me.dgvLods.Size = New System.Drawing.Size(360, 197)
        Me.dgvLods.TabIndex = 1
        '
        'clmLodNr
        '
        Me.clmLodNr.HeaderText = "LOD"
        Me.clmLodNr.Name = "clmLodNr"
        Me.clmLodNr.ReadOnly = True
        '
        'clmFileOffset
        '
        Me.clmFileOffset.HeaderText = "File offset"
        Me.clmFileOffset.Name = "clmFileOffset"
        Me.clmFileOffset.ReadOnly = True
        '
        'clmFileSize
        '
        Me.clmFileSize.HeaderText = "File size"
        Me.clmFileSize.Name = "clmFileSize"
        Me.clmFileSize.ReadOnly = True
        '
        'fclsHdr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 261)
        Me.Controls.Add(Me.dgvLods)
        Me.Controls.Add(Me.lblParent)
        Me.Name = "fclsHdr"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HDR"
        CType(Me.dgvLods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblParent As System.Windows.Forms.Label
    Friend WithEvents dgvLods As System.Windows.Forms.DataGridView
    Friend WithEvents clmLodNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFileOffset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFileSize As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
