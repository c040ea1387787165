Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeBattalion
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
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.chbYearFilter = New System.Windows.Forms.CheckBox()
        Me.numYearSelected = New System.Windows.Forms.NumericUpDown()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(12, 12)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(400, 21)
        Me.cboType.TabIndex = 0
        '
        'chbYearFilter
        '
        Me.chbYearFilter.AutoSize = True
        Me.chbYearFilter.Location = New System.Drawing.Point(12, 43)
        Me.chbYearFilter.Name = "chbYearFilter"
        Me.chbYearFilter.Size = New System.Drawing.Size(93, 17)
        Me.chbYearFilter.TabIndex = 1
        Me.chbYearFilter.Text = "In service in"
        Me.chbYearFilter.UseVisualStyleBackColor = True
        '
        'numYearSelected
        '
        Me.numYearSelected.Location = New System.Drawing.Point(111, 42)
        Me.numYearSelected.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearSelected.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.numYearSelected.Name = "numYearSelected"
        Me.numYearSelected.Size = New System.Drawing.Size(60, 20)
        Me.numYearSelected.TabIndex = 2
        Me.numYearSelected.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(337, 72)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(256, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'fclsChangeBattalion
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 107)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.numYearSelected)
        Me.Controls.Add(Me.chbYearFilter)
        Me.Controls.Add(Me.cboType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsChangeBattalion"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change unit type"
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents chbYearFilter As System.Windows.Forms.CheckBox
    Friend WithEvents numYearSelected As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
