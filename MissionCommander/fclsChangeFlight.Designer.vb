Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeFlight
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
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboAircraft = New System.Windows.Forms.ComboBox()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.numYearSelected = New System.Windows.Forms.NumericUpDown()
        Me.chbYearFilter = New System.Windows.Forms.CheckBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblInService = New System.Windows.Forms.Label()
        Me.chbAllTypes = New System.Windows.Forms.CheckBox()
        Me.lblAcType = New System.Windows.Forms.Label()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(279, 162)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 162)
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
        Me.cboAircraft.Location = New System.Drawing.Point(12, 72)
        Me.cboAircraft.Name = "cboAircraft"
        Me.cboAircraft.Size = New System.Drawing.Size(342, 28)
        Me.cboAircraft.TabIndex = 2
        '
        'btnViewModel
        '
        Me.btnViewModel.Location = New System.Drawing.Point(121, 158)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(122, 28)
        Me.btnViewModel.TabIndex = 3
        Me.btnViewModel.Text = "View 3D model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'numYearSelected
        '
        Me.numYearSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numYearSelected.Location = New System.Drawing.Point(90, 11)
        Me.numYearSelected.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearSelected.Minimum = New Decimal(New Integer() {1945, 0, 0, 0})
        Me.numYearSelected.Name = "numYearSelected"
        Me.numYearSelected.Size = New System.Drawing.Size(75, 29)
        Me.numYearSelected.TabIndex = 170
        Me.numYearSelected.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'chbYearFilter
        '
        Me.chbYearFilter.AutoSize = True
        Me.chbYearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbYearFilter.Location = New System.Drawing.Point(12, 12)
        Me.chbYearFilter.Name = "chbYearFilter"
        Me.chbYearFilter.Size = New System.Drawing.Size(72, 28)
        Me.chbYearFilter.TabIndex = 169
        Me.chbYearFilter.Text = "Year"
        Me.chbYearFilter.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 120)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(342, 30)
        Me.lblDescription.TabIndex = 171
        Me.lblDescription.Text = "lblDescription"
        '
        'lblInService
        '
        Me.lblInService.Location = New System.Drawing.Point(12, 103)
        Me.lblInService.Name = "lblInService"
        Me.lblInService.Size = New System.Drawing.Size(342, 14)
        Me.lblInService.TabIndex = 172
        Me.lblInService.Text = "lblInService"
        '
        'chbAllTypes
        '
        Me.chbAllTypes.AutoSize = True
        Me.chbAllTypes.Location = New System.Drawing.Point(12, 46)
        Me.chbAllTypes.Name = "chbAllTypes"
        Me.chbAllTypes.Size = New System.Drawing.Size(98, 17)
        Me.chbAllTypes.TabIndex = 173
        Me.chbAllTypes.Text = "Show all Types"
        Me.chbAllTypes.UseVisualStyleBackColor = True
        '
        'lblAcType
        '
        Me.lblAcType.Location = New System.Drawing.Point(118, 47)
        Me.lblAcType.Name = "lblAcType"
        Me.lblAcType.Size = New System.Drawing.Size(110, 16)
        Me.lblAcType.TabIndex = 174
        Me.lblAcType.Text = "lblAcType"
        '
        'fclsChangeFlight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 195)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAcType)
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
        Me.Name = "fclsChangeFlight"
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
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblInService As System.Windows.Forms.Label
    Friend WithEvents chbAllTypes As System.Windows.Forms.CheckBox
    Friend WithEvents lblAcType As System.Windows.Forms.Label
End Class
End Namespace
