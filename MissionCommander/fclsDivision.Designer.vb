Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsDivision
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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblDivisionName = New System.Windows.Forms.Label()
        Me.dgvElements = New System.Windows.Forms.DataGridView()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblVehicles = New System.Windows.Forms.Label()
        Me.lblVehValue = New System.Windows.Forms.Label()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Element = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SubElements = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvElements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(659, 565)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Ok"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblDivisionName
        '
        Me.lblDivisionName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivisionName.Location = New System.Drawing.Point(12, 9)
        Me.lblDivisionName.Name = "lblDivisionName"
        Me.lblDivisionName.Size = New System.Drawing.Size(575, 23)
        Me.lblDivisionName.TabIndex = 1
        Me.lblDivisionName.Text = "lblDivisionName"
        '
        'dgvElements
        '
        Me.dgvElements.AllowUserToAddRows = False
        Me.dgvElements.AllowUserToDeleteRows = False
        Me.dgvElements.AllowUserToResizeColumns = False
        Me.dgvElements.AllowUserToResizeRows = False
        Me.dgvElements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvElements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.Column1, Me.Element, Me.Column2, Me.SubElements})
        Me.dgvElements.Location = New System.Drawing.Point(12, 51)
        Me.dgvElements.MultiSelect = False
        Me.dgvElements.Name = "dgvElements"
        Me.dgvElements.ReadOnly = True
        Me.dgvElements.RowHeadersVisible = False
        Me.dgvElements.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvElements.Size = New System.Drawing.Size(522, 508)
        Me.dgvElements.TabIndex = 2
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(546, 51)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(96, 23)
        Me.lblX.TabIndex = 3
        Me.lblX.Text = "lblX"
        '
        'lblY
        '
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(546, 74)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(96, 23)
        Me.lblY.TabIndex = 4
        Me.lblY.Text = "lblY"
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Orange
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(16, 568)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(410, 23)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "Battalion has different Division than the Brigade Division "
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVehicles
        '
        Me.lblVehicles.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehicles.Location = New System.Drawing.Point(546, 116)
        Me.lblVehicles.Name = "lblVehicles"
        Me.lblVehicles.Size = New System.Drawing.Size(113, 23)
        Me.lblVehicles.TabIndex = 6
        Me.lblVehicles.Text = "Total Vehicles:"
        '
        'lblVehValue
        '
        Me.lblVehValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehValue.Location = New System.Drawing.Point(655, 116)
        Me.lblVehValue.Name = "lblVehValue"
        Me.lblVehValue.Size = New System.Drawing.Size(95, 23)
        Me.lblVehValue.TabIndex = 7
        Me.lblVehValue.Text = "lblVehValue"
        '
        'Nr
        '
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.ReadOnly = True
        Me.Nr.Width = 40
        '
        'Column1
        '
        Me.Column1.HeaderText = "Icon"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 30
        '
        'Element
        '
        Me.Element.FillWeight = 200.0!
        Me.Element.HeaderText = "Element (Parent flag set)"
        Me.Element.Name = "Element"
        Me.Element.ReadOnly = True
        Me.Element.Width = 170
        '
        'Column2
        '
        Me.Column2.HeaderText = "Icon"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 30
        '
        'SubElements
        '
        Me.SubElements.HeaderText = "Sub Elements"
        Me.SubElements.Name = "SubElements"
        Me.SubElements.ReadOnly = True
        Me.SubElements.Width = 190
        '
        'fclsDivision
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 600)
        Me.Controls.Add(Me.lblVehValue)
        Me.Controls.Add(Me.lblVehicles)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.dgvElements)
        Me.Controls.Add(Me.lblDivisionName)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsDivision"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Division"
        CType(Me.dgvElements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblDivisionName As System.Windows.Forms.Label
    Friend WithEvents dgvElements As System.Windows.Forms.DataGridView
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblVehicles As System.Windows.Forms.Label
    Friend WithEvents lblVehValue As System.Windows.Forms.Label
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Element As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents SubElements As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
