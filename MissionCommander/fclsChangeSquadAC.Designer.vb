Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeSquadAC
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
        Me.cboAircraft = New System.Windows.Forms.ComboBox()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.numYearSelected = New System.Windows.Forms.NumericUpDown()
        Me.chbYearFilter = New System.Windows.Forms.CheckBox()
        Me.lblInService = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.chbAllTypes = New System.Windows.Forms.CheckBox()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(279, 132)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboAircraft
        '
        Me.cboAircraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAircraft.FormattingEnabled = True
        Me.cboAircraft.Location = New System.Drawing.Point(12, 46)
        Me.cboAircraft.Name = "cboAircraft"
        Me.cboAircraft.Size = New System.Drawing.Size(342, 28)
        Me.cboAircraft.TabIndex = 2
        '
        'btnViewModel
        '
        Me.btnViewModel.Location = New System.Drawing.Point(125, 127)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(123, 26)
        Me.btnViewModel.TabIndex = 4
        Me.btnViewModel.Text = "View 3D model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'numYearSelected
        '
        Me.numYearSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numYearSelected.Location = New System.Drawing.Point(124, 11)
        Me.numYearSelected.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearSelected.Minimum = New Decimal(New Integer() {1945, 0, 0, 0})
        Me.numYearSelected.Name = "numYearSelected"
        Me.numYearSelected.Size = New System.Drawing.Size(75, 29)
        Me.numYearSelected.TabIndex = 172
        Me.numYearSelected.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'chbYearFilter
        '
        Me.chbYearFilter.AutoSize = True
        Me.chbYearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbYearFilter.Location = New System.Drawing.Point(15, 12)
        Me.chbYearFilter.Name = "chbYearFilter"
        Me.chbYearFilter.Size = New System.Drawing.Size(72, 28)
        Me.chbYearFilter.TabIndex = 171
        Me.chbYearFilter.Text = "Year"
        Me.chbYearFilter.UseVisualStyleBackColor = True
        '
        'lblInService
        '
        Me.lblInService.Location = New System.Drawing.Point(12, 77)
        Me.lblInService.Name = "lblInService"
        Me.lblInService.Size = New System.Drawing.Size(342, 14)
        Me.lblInService.TabIndex = 174
        Me.lblInService.Text = "lblInService"
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 91)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(342, 33)
        Me.lblDescription.TabIndex = 173
        Me.lblDescription.Text = "lblDescription"
        '
        'chbAllTypes
        '
        Me.chbAllTypes.AutoSize = True
        Me.chbAllTypes.Location = New System.Drawing.Point(279, 20)
        Me.chbAllTypes.Name = "chbAllTypes"
        Me.chbAllTypes.Size = New System.Drawing.Size(69, 17)
        Me.chbAllTypes.TabIndex = 175
        Me.chbAllTypes.Text = "All Types"
        Me.chbAllTypes.UseVisualStyleBackColor = True
        '
        'fclsChangeSquadAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(362, 165)
        Me.ControlBox = False
        Me.Controls.Add(Me.chbAllTypes)
        Me.Controls.Add(Me.lblInService)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.numYearSelected)
        Me.Controls.Add(Me.chbYearFilter)
        Me.Controls.Add(Me.btnViewModel)
        Me.Controls.Add(Me.cboAircraft)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsChangeSquadAC"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Aircraft"
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboAircraft As System.Windows.Forms.ComboBox
    Friend WithEvents btnViewModel As System.Windows.Forms.Button
    Friend WithEvents numYearSelected As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbYearFilter As System.Windows.Forms.CheckBox
    Friend WithEvents lblInService As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents chbAllTypes As System.Windows.Forms.CheckBox
End Class
End Namespace
