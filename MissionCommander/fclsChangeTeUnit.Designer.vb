Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeTeUnit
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
        Me.components = New System.ComponentModel.Container()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblSubType = New System.Windows.Forms.Label()
        Me.lblSpecific = New System.Windows.Forms.Label()
        Me.numSpecific = New System.Windows.Forms.NumericUpDown()
        Me.numSubType = New System.Windows.Forms.NumericUpDown()
        Me.lblSubTypeVal = New System.Windows.Forms.Label()
        Me.lblFoundInDbVal = New System.Windows.Forms.Label()
        Me.lblSide = New System.Windows.Forms.Label()
        Me.cboSide = New System.Windows.Forms.ComboBox()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.cboUnits = New System.Windows.Forms.ComboBox()
        Me.dgvElements = New System.Windows.Forms.DataGridView()
        Me.clmNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.ttpVehicle = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.numSpecific, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSubType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvElements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(580, 412)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 412)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblSubType
        '
        Me.lblSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubType.Location = New System.Drawing.Point(10, 143)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(123, 23)
        Me.lblSubType.TabIndex = 6
        Me.lblSubType.Text = "SubType"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSpecific
        '
        Me.lblSpecific.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecific.Location = New System.Drawing.Point(10, 184)
        Me.lblSpecific.Name = "lblSpecific"
        Me.lblSpecific.Size = New System.Drawing.Size(123, 23)
        Me.lblSpecific.TabIndex = 8
        Me.lblSpecific.Text = "Specific"
        Me.lblSpecific.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numSpecific
        '
        Me.numSpecific.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSpecific.Location = New System.Drawing.Point(143, 182)
        Me.numSpecific.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numSpecific.Name = "numSpecific"
        Me.numSpecific.Size = New System.Drawing.Size(53, 26)
        Me.numSpecific.TabIndex = 22
        '
        'numSubType
        '
        Me.numSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSubType.Location = New System.Drawing.Point(143, 141)
        Me.numSubType.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numSubType.Name = "numSubType"
        Me.numSubType.Size = New System.Drawing.Size(53, 26)
        Me.numSubType.TabIndex = 23
        Me.numSubType.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'lblSubTypeVal
        '
        Me.lblSubTypeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTypeVal.Location = New System.Drawing.Point(202, 143)
        Me.lblSubTypeVal.Name = "lblSubTypeVal"
        Me.lblSubTypeVal.Size = New System.Drawing.Size(172, 23)
        Me.lblSubTypeVal.TabIndex = 24
        Me.lblSubTypeVal.Text = "SubTypeVal"
        '
        'lblFoundInDbVal
        '
        Me.lblFoundInDbVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFoundInDbVal.Location = New System.Drawing.Point(41, 211)
        Me.lblFoundInDbVal.Name = "lblFoundInDbVal"
        Me.lblFoundInDbVal.Size = New System.Drawing.Size(318, 23)
        Me.lblFoundInDbVal.TabIndex = 28
        Me.lblFoundInDbVal.Text = "FoundInDbVal"
        Me.lblFoundInDbVal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSide
        '
        Me.lblSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSide.Location = New System.Drawing.Point(10, 15)
        Me.lblSide.Name = "lblSide"
        Me.lblSide.Size = New System.Drawing.Size(123, 23)
        Me.lblSide.TabIndex = 29
        Me.lblSide.Text = "Equipment Side"
        Me.lblSide.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSide
        '
        Me.cboSide.AutoCompleteCustomSource.AddRange(New String() {"Unknown", "China", "DPRK", "ROK", "Soviet", "USA"})
        Me.cboSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSide.FormattingEnabled = True
        Me.cboSide.Location = New System.Drawing.Point(143, 12)
        Me.cboSide.Name = "cboSide"
        Me.cboSide.Size = New System.Drawing.Size(145, 28)
        Me.cboSide.TabIndex = 30
        '
        'lblUnit
        '
        Me.lblUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.Location = New System.Drawing.Point(139, 234)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(136, 23)
        Me.lblUnit.TabIndex = 31
        Me.lblUnit.Text = "Unit:"
        '
        'cboUnits
        '
        Me.cboUnits.AutoCompleteCustomSource.AddRange(New String() {"Unknown", "China", "DPRK", "ROK", "Soviet", "USA"})
        Me.cboUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnits.FormattingEnabled = True
        Me.cboUnits.Location = New System.Drawing.Point(14, 60)
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.Size = New System.Drawing.Size(345, 28)
        Me.cboUnits.TabIndex = 32
        '
        'dgvElements
        '
        Me.dgvElements.AllowUserToAddRows = False
        Me.dgvElements.AllowUserToDeleteRows = False
        Me.dgvElements.AllowUserToResizeColumns = False
        Me.dgvElements.AllowUserToResizeRows = False
        Me.dgvElements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvElements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmNr, Me.clmName, Me.clmAmount})
        Me.dgvElements.Location = New System.Drawing.Point(380, 12)
        Me.dgvElements.Name = "dgvElements"
        Me.dgvElements.RowHeadersVisible = False
        Me.dgvElements.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvElements.ShowCellToolTips = False
        Me.dgvElements.Size = New System.Drawing.Size(275, 375)
        Me.dgvElements.TabIndex = 33
        '
        'clmNr
        '
        Me.clmNr.HeaderText = "Nr"
        Me.clmNr.Name = "clmNr"
        Me.clmNr.Width = 40
        '
        'clmName
        '
        Me.clmName.HeaderText = "Name"
        Me.clmName.Name = "clmName"
        Me.clmName.Width = 180
        '
        'clmAmount
        '
        Me.clmAmount.HeaderText = "Amount"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.Width = 50
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(10, 257)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(349, 23)
        Me.lblDescription.TabIndex = 34
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ttpVehicle
        '
        Me.ttpVehicle.AutoPopDelay = 3600000
        Me.ttpVehicle.InitialDelay = 500
        Me.ttpVehicle.ReshowDelay = 100
        '
        'fclsChangeTeUnit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 453)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.dgvElements)
        Me.Controls.Add(Me.cboUnits)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.cboSide)
        Me.Controls.Add(Me.lblSide)
        Me.Controls.Add(Me.lblFoundInDbVal)
        Me.Controls.Add(Me.lblSubTypeVal)
        Me.Controls.Add(Me.numSubType)
        Me.Controls.Add(Me.numSpecific)
        Me.Controls.Add(Me.lblSpecific)
        Me.Controls.Add(Me.lblSubType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsChangeTeUnit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change TeUnit"
        CType(Me.numSpecific, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSubType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvElements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblSubType As System.Windows.Forms.Label
    Friend WithEvents lblSpecific As System.Windows.Forms.Label
    Friend WithEvents numSpecific As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSubType As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSubTypeVal As System.Windows.Forms.Label
    Friend WithEvents lblFoundInDbVal As System.Windows.Forms.Label
    Friend WithEvents lblSide As System.Windows.Forms.Label
    Friend WithEvents cboSide As System.Windows.Forms.ComboBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents cboUnits As System.Windows.Forms.ComboBox
    Friend WithEvents dgvElements As System.Windows.Forms.DataGridView
    Friend WithEvents clmNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents ttpVehicle As System.Windows.Forms.ToolTip
End Class
End Namespace
