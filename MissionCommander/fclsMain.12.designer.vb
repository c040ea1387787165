Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Dim DataGridViewCellStyle221 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle222 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle223 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle224 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle225 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle226 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle227 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle228 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle229 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle230 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle231 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle232 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle233 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle234 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle235 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle236 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle237 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle238 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle239 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle240 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle241 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle242 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle243 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle244 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabTeUnis.Controls.Add(Me.lblTeGroundUnitDescription)
        Me.tabTeUnis.Controls.Add(Me.btnMoveTeUnitsDown)
        Me.tabTeUnis.Controls.Add(Me.btnMoveTeUnitsUp)
        Me.tabTeUnis.Controls.Add(Me.dgvTeUnitsElem)
        Me.tabTeUnis.Controls.Add(Me.dgvTeUnits)
        Me.tabTeUnis.Controls.Add(Me.btnDeleteTeUnit)
        Me.tabTeUnis.Controls.Add(Me.btnAddTeUnits)
        Me.tabTeUnis.Controls.Add(Me.lblTeUnitsInfo)
        Me.tabTeUnis.Controls.Add(Me.btnReloadTeUnits)
        Me.tabTeUnis.Controls.Add(Me.lblTeUnitsFile)
        Me.tabTeUnis.Controls.Add(Me.btnSaveTeUnits)
        Me.tabTeUnis.Location = New System.Drawing.Point(4, 22)
        Me.tabTeUnis.Name = "tabTeUnis"
        Me.tabTeUnis.Size = New System.Drawing.Size(1387, 761)
        Me.tabTeUnis.TabIndex = 2
        Me.tabTeUnis.Text = "TE Ground Units.lst"
        Me.tabTeUnis.UseVisualStyleBackColor = True
        '
        'lblTeGroundUnitDescription
        '
        Me.lblTeGroundUnitDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeGroundUnitDescription.Location = New System.Drawing.Point(1088, 436)
        Me.lblTeGroundUnitDescription.Name = "lblTeGroundUnitDescription"
        Me.lblTeGroundUnitDescription.Size = New System.Drawing.Size(279, 74)
        Me.lblTeGroundUnitDescription.TabIndex = 76
        Me.lblTeGroundUnitDescription.Text = "Description"
        '
        'btnMoveTeUnitsDown
        '
        Me.btnMoveTeUnitsDown.Location = New System.Drawing.Point(38, 393)
        Me.btnMoveTeUnitsDown.Name = "btnMoveTeUnitsDown"
        Me.btnMoveTeUnitsDown.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveTeUnitsDown.TabIndex = 75
        Me.btnMoveTeUnitsDown.Text = "Move Down"
        Me.btnMoveTeUnitsDown.UseVisualStyleBackColor = True
        '
        'btnMoveTeUnitsUp
        '
        Me.btnMoveTeUnitsUp.Location = New System.Drawing.Point(38, 364)
        Me.btnMoveTeUnitsUp.Name = "btnMoveTeUnitsUp"
        Me.btnMoveTeUnitsUp.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveTeUnitsUp.TabIndex = 74
        Me.btnMoveTeUnitsUp.Text = "Move Up"
        Me.btnMoveTeUnitsUp.UseVisualStyleBackColor = True
        '
        'dgvTeUnitsElem
        '
        Me.dgvTeUnitsElem.AllowUserToAddRows = False
        Me.dgvTeUnitsElem.AllowUserToDeleteRows = False
        Me.dgvTeUnitsElem.AllowUserToResizeColumns = False
        Me.dgvTeUnitsElem.AllowUserToResizeRows = False
        DataGridViewCellStyle221.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle221.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle221.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle221.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle221.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle221.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle221.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeUnitsElem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle221
        Me.dgvTeUnitsElem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTeUnitsElem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmNr, Me.clmName, Me.clmAmount})
        DataGridViewCellStyle222.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle222.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle222.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle222.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle222.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle222.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle222.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTeUnitsElem.DefaultCellStyle = DataGridViewCellStyle222
        Me.dgvTeUnitsElem.Location = New System.Drawing.Point(1092, 58)
        Me.dgvTeUnitsElem.Name = "dgvTeUnitsElem"
        DataGridViewCellStyle223.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle223.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle223.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle223.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle223.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle223.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle223.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeUnitsElem.RowHeadersDefaultCellStyle = DataGridViewCellStyle223
        Me.dgvTeUnitsElem.RowHeadersVisible = False
        Me.dgvTeUnitsElem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTeUnitsElem.ShowCellToolTips = False
        Me.dgvTeUnitsElem.Size = New System.Drawing.Size(275, 375)
        Me.dgvTeUnitsElem.TabIndex = 73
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
        'dgvTeUnits
        '
        Me.dgvTeUnits.AllowUserToAddRows = False
        Me.dgvTeUnits.AllowUserToDeleteRows = False
        Me.dgvTeUnits.AllowUserToResizeColumns = False
        Me.dgvTeUnits.AllowUserToResizeRows = False
        DataGridViewCellStyle224.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle224.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle224.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle224.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle224.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle224.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle224.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeUnits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle224
        Me.dgvTeUnits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTeUnits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn171, Me.DataGridViewTextBoxColumn177, Me.DataGridViewTextBoxColumn178, Me.DataGridViewTextBoxColumn179, Me.DataGridViewTextBoxColumn180, Me.DataGridViewTextBoxColumn181, Me.Column112, Me.Column111})
        DataGridViewCellStyle225.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle225.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle225.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle225.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle225.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle225.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle225.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTeUnits.DefaultCellStyle = DataGridViewCellStyle225
        Me.dgvTeUnits.Location = New System.Drawing.Point(167, 58)
        Me.dgvTeUnits.Name = "dgvTeUnits"
        DataGridViewCellStyle226.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle226.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle226.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle226.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle226.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle226.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle226.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeUnits.RowHeadersDefaultCellStyle = DataGridViewCellStyle226
        Me.dgvTeUnits.RowHeadersVisible = False
        Me.dgvTeUnits.RowTemplate.Height = 32
        Me.dgvTeUnits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTeUnits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTeUnits.Size = New System.Drawing.Size(907, 429)
        Me.dgvTeUnits.TabIndex = 72
        '
        'DataGridViewTextBoxColumn171
        '
        Me.DataGridViewTextBoxColumn171.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn171.Name = "DataGridViewTextBoxColumn171"
        Me.DataGridViewTextBoxColumn171.Width = 40
        '
        'DataGridViewTextBoxColumn177
        '
        Me.DataGridViewTextBoxColumn177.HeaderText = "Side"
        Me.DataGridViewTextBoxColumn177.Name = "DataGridViewTextBoxColumn177"
        Me.DataGridViewTextBoxColumn177.Width = 120
        '
        'DataGridViewTextBoxColumn178
        '
        Me.DataGridViewTextBoxColumn178.HeaderText = "SubType"
        Me.DataGridViewTextBoxColumn178.Name = "DataGridViewTextBoxColumn178"
        Me.DataGridViewTextBoxColumn178.Width = 60
        '
        'DataGridViewTextBoxColumn179
        '
        Me.DataGridViewTextBoxColumn179.HeaderText = "Specific"
        Me.DataGridViewTextBoxColumn179.Name = "DataGridViewTextBoxColumn179"
        Me.DataGridViewTextBoxColumn179.Width = 60
        '
        'DataGridViewTextBoxColumn180
        '
        Me.DataGridViewTextBoxColumn180.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn180.Name = "DataGridViewTextBoxColumn180"
        Me.DataGridViewTextBoxColumn180.Width = 60
        '
        'DataGridViewTextBoxColumn181
        '
        Me.DataGridViewTextBoxColumn181.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn181.Name = "DataGridViewTextBoxColumn181"
        Me.DataGridViewTextBoxColumn181.Width = 160
        '
        'Column112
        '
        Me.Column112.HeaderText = "In Service"
        Me.Column112.Name = "Column112"
        Me.Column112.Width = 80
        '
        'Column111
        '
        Me.Column111.HeaderText = "Description"
        Me.Column111.Name = "Column111"
        Me.Column111.Width = 310
        '
        'btnDeleteTeUnit
        '
        Me.btnDeleteTeUnit.Location = New System.Drawing.Point(38, 302)
        Me.btnDeleteTeUnit.Name = "btnDeleteTeUnit"
        Me.btnDeleteTeUnit.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteTeUnit.TabIndex = 60
        Me.btnDeleteTeUnit.Text = "Delete"
        Me.btnDeleteTeUnit.UseVisualStyleBackColor = True
        '
        'btnAddTeUnits
        '
        Me.btnAddTeUnits.Location = New System.Drawing.Point(38, 240)
        Me.btnAddTeUnits.Name = "btnAddTeUnits"
        Me.btnAddTeUnits.Size = New System.Drawing.Size(75, 23)
        Me.btnAddTeUnits.TabIndex = 57
        Me.btnAddTeUnits.Text = "Add New"
        Me.btnAddTeUnits.UseVisualStyleBackColor = True
        '
        'lblTeUnitsInfo
        '
        Me.lblTeUnitsInfo.AutoSize = True
        Me.lblTeUnitsInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeUnitsInfo.ForeColor = System.Drawing.Color.Black
        Me.lblTeUnitsInfo.Location = New System.Drawing.Point(171, 10)
        Me.lblTeUnitsInfo.Name = "lblTeUnitsInfo"
        Me.lblTeUnitsInfo.Size = New System.Drawing.Size(346, 20)
        Me.lblTeUnitsInfo.TabIndex = 55
        Me.lblTeUnitsInfo.Text = "Load a misson so you can fully enjoy all features"
        Me.lblTeUnitsInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnReloadTeUnits
        '
        Me.btnReloadTeUnits.Location = New System.Drawing.Point(18, 36)
        Me.btnReloadTeUnits.Name = "btnReloadTeUnits"
        Me.btnReloadTeUnits.Size = New System.Drawing.Size(133, 21)
        Me.btnReloadTeUnits.TabIndex = 54
        Me.btnReloadTeUnits.Text = "Reload"
        Me.btnReloadTeUnits.UseVisualStyleBackColor = True
        '
        'lblTeUnitsFile
        '
        Me.lblTeUnitsFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTeUnitsFile.ForeColor = System.Drawing.Color.Black
        Me.lblTeUnitsFile.Location = New System.Drawing.Point(167, 37)
        Me.lblTeUnitsFile.Name = "lblTeUnitsFile"
        Me.lblTeUnitsFile.Size = New System.Drawing.Size(1066, 18)
        Me.lblTeUnitsFile.TabIndex = 53
        Me.lblTeUnitsFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveTeUnits
        '
        Me.btnSaveTeUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTeUnits.Location = New System.Drawing.Point(18, 82)
        Me.btnSaveTeUnits.Name = "btnSaveTeUnits"
        Me.btnSaveTeUnits.Size = New System.Drawing.Size(133, 48)
        Me.btnSaveTeUnits.TabIndex = 52
        Me.btnSaveTeUnits.Text = "Save TeUnits.lst"
        Me.btnSaveTeUnits.UseVisualStyleBackColor = True
        '
        'tabTeNavalUnits
        '
        Me.tabTeNavalUnits.Controls.Add(Me.lblTeNavalUnitDescription)
        Me.tabTeNavalUnits.Controls.Add(Me.btnMoveTeNavalUnitsDown)
        Me.tabTeNavalUnits.Controls.Add(Me.btnMoveTeNavalUnitsUp)
        Me.tabTeNavalUnits.Controls.Add(Me.dgvTeNavalUnitsElem)
        Me.tabTeNavalUnits.Controls.Add(Me.dgvTeNavalUnits)
        Me.tabTeNavalUnits.Controls.Add(Me.btnDeleteTeNavalUnit)
        Me.tabTeNavalUnits.Controls.Add(Me.btnAddTeNavalUnits)
        Me.tabTeNavalUnits.Controls.Add(Me.lblTeNavalUnitsInfo)
        Me.tabTeNavalUnits.Controls.Add(Me.btnReloadTeNavalUnits)
        Me.tabTeNavalUnits.Controls.Add(Me.lblTeNavalUnitsFile)
        Me.tabTeNavalUnits.Controls.Add(Me.btnSaveTeNavalUnits)
        Me.tabTeNavalUnits.Location = New System.Drawing.Point(4, 22)
        Me.tabTeNavalUnits.Name = "tabTeNavalUnits"
        Me.tabTeNavalUnits.Size = New System.Drawing.Size(1387, 761)
        Me.tabTeNavalUnits.TabIndex = 3
        Me.tabTeNavalUnits.Text = "TE Naval Units.lst"
        Me.tabTeNavalUnits.UseVisualStyleBackColor = True
        '
        'lblTeNavalUnitDescription
        '
        Me.lblTeNavalUnitDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeNavalUnitDescription.Location = New System.Drawing.Point(167, 493)
        Me.lblTeNavalUnitDescription.Name = "lblTeNavalUnitDescription"
        Me.lblTeNavalUnitDescription.Size = New System.Drawing.Size(1200, 23)
        Me.lblTeNavalUnitDescription.TabIndex = 78
        Me.lblTeNavalUnitDescription.Text = "Description"
        '
        'btnMoveTeNavalUnitsDown
        '
        Me.btnMoveTeNavalUnitsDown.Location = New System.Drawing.Point(38, 393)
        Me.btnMoveTeNavalUnitsDown.Name = "btnMoveTeNavalUnitsDown"
        Me.btnMoveTeNavalUnitsDown.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveTeNavalUnitsDown.TabIndex = 77
        Me.btnMoveTeNavalUnitsDown.Text = "Move Down"
        Me.btnMoveTeNavalUnitsDown.UseVisualStyleBackColor = True
        '
        'btnMoveTeNavalUnitsUp
        '
        Me.btnMoveTeNavalUnitsUp.Location = New System.Drawing.Point(38, 364)
        Me.btnMoveTeNavalUnitsUp.Name = "btnMoveTeNavalUnitsUp"
        Me.btnMoveTeNavalUnitsUp.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveTeNavalUnitsUp.TabIndex = 76
        Me.btnMoveTeNavalUnitsUp.Text = "Move Up"
        Me.btnMoveTeNavalUnitsUp.UseVisualStyleBackColor = True
        '
        'dgvTeNavalUnitsElem
        '
        Me.dgvTeNavalUnitsElem.AllowUserToAddRows = False
        Me.dgvTeNavalUnitsElem.AllowUserToDeleteRows = False
        Me.dgvTeNavalUnitsElem.AllowUserToResizeColumns = False
        Me.dgvTeNavalUnitsElem.AllowUserToResizeRows = False
        DataGridViewCellStyle227.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle227.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle227.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle227.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle227.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle227.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle227.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeNavalUnitsElem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle227
        Me.dgvTeNavalUnitsElem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTeNavalUnitsElem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn54, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn82})
        DataGridViewCellStyle228.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle228.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle228.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle228.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle228.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle228.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle228.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTeNavalUnitsElem.DefaultCellStyle = DataGridViewCellStyle228
        Me.dgvTeNavalUnitsElem.Location = New System.Drawing.Point(1029, 58)
        Me.dgvTeNavalUnitsElem.Name = "dgvTeNavalUnitsElem"
        DataGridViewCellStyle229.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle229.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle229.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle229.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle229.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle229.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle229.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeNavalUnitsElem.RowHeadersDefaultCellStyle = DataGridViewCellStyle229
        Me.dgvTeNavalUnitsElem.RowHeadersVisible = False
        Me.dgvTeNavalUnitsElem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTeNavalUnitsElem.Size = New System.Drawing.Size(344, 382)
        Me.dgvTeNavalUnitsElem.TabIndex = 74
        '
        'DataGridViewTextBoxColumn54
        '
        DataGridViewCellStyle230.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn54.DefaultCellStyle = DataGridViewCellStyle230
        Me.DataGridViewTextBoxColumn54.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.Width = 40
        '
        'DataGridViewTextBoxColumn56
        '
        DataGridViewCellStyle231.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn56.DefaultCellStyle = DataGridViewCellStyle231
        Me.DataGridViewTextBoxColumn56.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.Width = 220
        '
        'DataGridViewTextBoxColumn82
        '
        DataGridViewCellStyle232.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn82.DefaultCellStyle = DataGridViewCellStyle232
        Me.DataGridViewTextBoxColumn82.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        Me.DataGridViewTextBoxColumn82.Width = 80
        '
        'dgvTeNavalUnits
        '
        Me.dgvTeNavalUnits.AllowUserToAddRows = False
        Me.dgvTeNavalUnits.AllowUserToDeleteRows = False
        Me.dgvTeNavalUnits.AllowUserToResizeColumns = False
        Me.dgvTeNavalUnits.AllowUserToResizeRows = False
        DataGridViewCellStyle233.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle233.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle233.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle233.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle233.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle233.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle233.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeNavalUnits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle233
        Me.dgvTeNavalUnits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTeNavalUnits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn172, Me.DataGridViewTextBoxColumn173, Me.DataGridViewTextBoxColumn174, Me.DataGridViewTextBoxColumn175, Me.DataGridViewTextBoxColumn176, Me.Column105, Me.DataGridViewTextBoxColumn157})
        DataGridViewCellStyle234.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle234.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle234.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle234.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle234.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle234.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle234.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTeNavalUnits.DefaultCellStyle = DataGridViewCellStyle234
        Me.dgvTeNavalUnits.Location = New System.Drawing.Point(167, 58)
        Me.dgvTeNavalUnits.Name = "dgvTeNavalUnits"
        DataGridViewCellStyle235.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle235.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle235.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle235.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle235.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle235.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle235.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTeNavalUnits.RowHeadersDefaultCellStyle = DataGridViewCellStyle235
        Me.dgvTeNavalUnits.RowHeadersVisible = False
        Me.dgvTeNavalUnits.RowTemplate.Height = 32
        Me.dgvTeNavalUnits.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTeNavalUnits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTeNavalUnits.Size = New System.Drawing.Size(844, 430)
        Me.dgvTeNavalUnits.TabIndex = 71
        '
        'DataGridViewTextBoxColumn172
        '
        Me.DataGridViewTextBoxColumn172.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn172.Name = "DataGridViewTextBoxColumn172"
        Me.DataGridViewTextBoxColumn172.Width = 40
        '
        'DataGridViewTextBoxColumn173
        '
        Me.DataGridViewTextBoxColumn173.HeaderText = "Side"
        Me.DataGridViewTextBoxColumn173.Name = "DataGridViewTextBoxColumn173"
        Me.DataGridViewTextBoxColumn173.Width = 80
        '
        'DataGridViewTextBoxColumn174
        '
        Me.DataGridViewTextBoxColumn174.HeaderText = "SubType"
        Me.DataGridViewTextBoxColumn174.Name = "DataGridViewTextBoxColumn174"
        Me.DataGridViewTextBoxColumn174.Width = 60
        '
        'DataGridViewTextBoxColumn175
        '
        Me.DataGridViewTextBoxColumn175.HeaderText = "Specific"
        Me.DataGridViewTextBoxColumn175.Name = "DataGridViewTextBoxColumn175"
        Me.DataGridViewTextBoxColumn175.Width = 60
        '
        'DataGridViewTextBoxColumn176
        '
        Me.DataGridViewTextBoxColumn176.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn176.Name = "DataGridViewTextBoxColumn176"
        Me.DataGridViewTextBoxColumn176.Width = 60
        '
        'Column105
        '
        Me.Column105.HeaderText = "Name"
        Me.Column105.Name = "Column105"
        Me.Column105.Width = 160
        '
        'DataGridViewTextBoxColumn157
        '
        Me.DataGridViewTextBoxColumn157.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn157.Name = "DataGridViewTextBoxColumn157"
        Me.DataGridViewTextBoxColumn157.Width = 380
        '
        'btnDeleteTeNavalUnit
        '
        Me.btnDeleteTeNavalUnit.Location = New System.Drawing.Point(38, 302)
        Me.btnDeleteTeNavalUnit.Name = "btnDeleteTeNavalUnit"
        Me.btnDeleteTeNavalUnit.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteTeNavalUnit.TabIndex = 69
        Me.btnDeleteTeNavalUnit.Text = "Delete"
        Me.btnDeleteTeNavalUnit.UseVisualStyleBackColor = True
        '
        'btnAddTeNavalUnits
        '
        Me.btnAddTeNavalUnits.Location = New System.Drawing.Point(38, 240)
        Me.btnAddTeNavalUnits.Name = "btnAddTeNavalUnits"
        Me.btnAddTeNavalUnits.Size = New System.Drawing.Size(75, 23)
        Me.btnAddTeNavalUnits.TabIndex = 66
        Me.btnAddTeNavalUnits.Text = "Add New"
        Me.btnAddTeNavalUnits.UseVisualStyleBackColor = True
        '
        'lblTeNavalUnitsInfo
        '
        Me.lblTeNavalUnitsInfo.AutoSize = True
        Me.lblTeNavalUnitsInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeNavalUnitsInfo.ForeColor = System.Drawing.Color.Black
        Me.lblTeNavalUnitsInfo.Location = New System.Drawing.Point(171, 10)
        Me.lblTeNavalUnitsInfo.Name = "lblTeNavalUnitsInfo"
        Me.lblTeNavalUnitsInfo.Size = New System.Drawing.Size(346, 20)
        Me.lblTeNavalUnitsInfo.TabIndex = 65
        Me.lblTeNavalUnitsInfo.Text = "Load a misson so you can fully enjoy all features"
        Me.lblTeNavalUnitsInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnReloadTeNavalUnits
        '
        Me.btnReloadTeNavalUnits.Location = New System.Drawing.Point(18, 36)
        Me.btnReloadTeNavalUnits.Name = "btnReloadTeNavalUnits"
        Me.btnReloadTeNavalUnits.Size = New System.Drawing.Size(133, 21)
        Me.btnReloadTeNavalUnits.TabIndex = 64
        Me.btnReloadTeNavalUnits.Text = "Reload"
        Me.btnReloadTeNavalUnits.UseVisualStyleBackColor = True
        '
        'lblTeNavalUnitsFile
        '
        Me.lblTeNavalUnitsFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTeNavalUnitsFile.ForeColor = System.Drawing.Color.Black
        Me.lblTeNavalUnitsFile.Location = New System.Drawing.Point(167, 37)
        Me.lblTeNavalUnitsFile.Name = "lblTeNavalUnitsFile"
        Me.lblTeNavalUnitsFile.Size = New System.Drawing.Size(1066, 18)
        Me.lblTeNavalUnitsFile.TabIndex = 63
        Me.lblTeNavalUnitsFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveTeNavalUnits
        '
        Me.btnSaveTeNavalUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTeNavalUnits.Location = New System.Drawing.Point(18, 82)
        Me.btnSaveTeNavalUnits.Name = "btnSaveTeNavalUnits"
        Me.btnSaveTeNavalUnits.Size = New System.Drawing.Size(133, 48)
        Me.btnSaveTeNavalUnits.TabIndex = 62
        Me.btnSaveTeNavalUnits.Text = "Save Te NavalUnits.lst"
        Me.btnSaveTeNavalUnits.UseVisualStyleBackColor = True
        '
        'tabStationIls
        '
        Me.tabStationIls.Controls.Add(Me.btnShowDoubleReport)
        Me.tabStationIls.Controls.Add(Me.btnCheckDistIls)
        Me.tabStationIls.Controls.Add(Me.btnCheckDistVhf)
        Me.tabStationIls.Controls.Add(Me.grpFreqError)
        Me.tabStationIls.Controls.Add(Me.btnFillEmptyApp)
        Me.tabStationIls.Controls.Add(Me.btnFillEmptyGnd)
        Me.tabStationIls.Controls.Add(Me.btnSaveTextStations)
        Me.tabStationIls.Controls.Add(Me.btnCheckDistUhf)
        Me.tabStationIls.Controls.Add(Me.btnSaveStations)
        Me.tabStationIls.Controls.Add(Me.btnDeleteStation)
        Me.tabStationIls.Controls.Add(Me.btnMoveStationDown)
        Me.tabStationIls.Controls.Add(Me.btnMoveStationUp)
        Me.tabStationIls.Controls.Add(Me.btnAddStation)
        Me.tabStationIls.Controls.Add(Me.txtStationComments)
        Me.tabStationIls.Controls.Add(Me.dgvStationsNew)
        Me.tabStationIls.Controls.Add(Me.dgvStations)
        Me.tabStationIls.Location = New System.Drawing.Point(4, 22)
        Me.tabStationIls.Name = "tabStationIls"
        Me.tabStationIls.Size = New System.Drawing.Size(1461, 810)
        Me.tabStationIls.TabIndex = 17
        Me.tabStationIls.Text = "Station ILS"
        Me.tabStationIls.UseVisualStyleBackColor = True
        '
        'btnShowDoubleReport
        '
        Me.btnShowDoubleReport.Location = New System.Drawing.Point(21, 366)
        Me.btnShowDoubleReport.Name = "btnShowDoubleReport"
        Me.btnShowDoubleReport.Size = New System.Drawing.Size(98, 23)
        Me.btnShowDoubleReport.TabIndex = 22
        Me.btnShowDoubleReport.Text = "Show Dbl Report"
        Me.btnShowDoubleReport.UseVisualStyleBackColor = True
        '
        'btnCheckDistIls
        '
        Me.btnCheckDistIls.Location = New System.Drawing.Point(21, 463)
        Me.btnCheckDistIls.Name = "btnCheckDistIls"
        Me.btnCheckDistIls.Size = New System.Drawing.Size(98, 23)
        Me.btnCheckDistIls.TabIndex = 21
        Me.btnCheckDistIls.Text = "Chck Dist ILS"
        Me.btnCheckDistIls.UseVisualStyleBackColor = True
        '
        'btnCheckDistVhf
        '
        Me.btnCheckDistVhf.Location = New System.Drawing.Point(21, 434)
        Me.btnCheckDistVhf.Name = "btnCheckDistVhf"
        Me.btnCheckDistVhf.Size = New System.Drawing.Size(98, 23)
        Me.btnCheckDistVhf.TabIndex = 20
        Me.btnCheckDistVhf.Text = "Chck Dist VHF"
        Me.btnCheckDistVhf.UseVisualStyleBackColor = True
        '
        'grpFreqError
        '
        Me.grpFreqError.Controls.Add(Me.lblTwrGndApp)
        Me.grpFreqError.Controls.Add(Me.lblFoundInStationIls)
        Me.grpFreqError.Controls.Add(Me.lblAtisTower)
        Me.grpFreqError.Controls.Add(Me.lblFltRadio)
        Me.grpFreqError.Controls.Add(Me.lblReserved)
        Me.grpFreqError.Controls.Add(Me.lblOutOfRange)
        Me.grpFreqError.Location = New System.Drawing.Point(11, 530)
        Me.grpFreqError.Name = "grpFreqError"
        Me.grpFreqError.Size = New System.Drawing.Size(114, 141)
        Me.grpFreqError.TabIndex = 19
        Me.grpFreqError.TabStop = False
        Me.grpFreqError.Text = "Frequency colors"
        '
        'lblTwrGndApp
        '
        Me.lblTwrGndApp.BackColor = System.Drawing.Color.Transparent
        Me.lblTwrGndApp.Location = New System.Drawing.Point(6, 56)
        Me.lblTwrGndApp.Name = "lblTwrGndApp"
        Me.lblTwrGndApp.Size = New System.Drawing.Size(102, 16)
        Me.lblTwrGndApp.TabIndex = 23
        Me.lblTwrGndApp.Text = "TWR, GND, APP"
        '
        'lblFoundInStationIls
        '
        Me.lblFoundInStationIls.BackColor = System.Drawing.Color.Transparent
        Me.lblFoundInStationIls.Location = New System.Drawing.Point(5, 76)
        Me.lblFoundInStationIls.Name = "lblFoundInStationIls"
        Me.lblFoundInStationIls.Size = New System.Drawing.Size(102, 16)
        Me.lblFoundInStationIls.TabIndex = 22
        Me.lblFoundInStationIls.Text = "Found in StationIls"
        '
        'lblAtisTower
        '
        Me.lblAtisTower.BackColor = System.Drawing.Color.Transparent
        Me.lblAtisTower.Location = New System.Drawing.Point(5, 116)
        Me.lblAtisTower.Name = "lblAtisTower"
        Me.lblAtisTower.Size = New System.Drawing.Size(102, 16)
        Me.lblAtisTower.TabIndex = 21
        Me.lblAtisTower.Text = "Tower and ATIS"
        '
        'lblFltRadio
        '
        Me.lblFltRadio.BackColor = System.Drawing.Color.Transparent
        Me.lblFltRadio.Location = New System.Drawing.Point(5, 96)
        Me.lblFltRadio.Name = "lblFltRadio"
        Me.lblFltRadio.Size = New System.Drawing.Size(102, 16)
        Me.lblFltRadio.TabIndex = 20
        Me.lblFltRadio.Text = "Found in Flt Radio"
        '
        'lblReserved
        '
        Me.lblReserved.BackColor = System.Drawing.Color.Transparent
        Me.lblReserved.Location = New System.Drawing.Point(6, 35)
        Me.lblReserved.Name = "lblReserved"
        Me.lblReserved.Size = New System.Drawing.Size(102, 16)
        Me.lblReserved.TabIndex = 19
        Me.lblReserved.Text = "Reserved (121.5)"
        '
        'lblOutOfRange
        '
        Me.lblOutOfRange.BackColor = System.Drawing.Color.Transparent
        Me.lblOutOfRange.Location = New System.Drawing.Point(6, 16)
        Me.lblOutOfRange.Name = "lblOutOfRange"
        Me.lblOutOfRange.Size = New System.Drawing.Size(102, 16)
        Me.lblOutOfRange.TabIndex = 18
        Me.lblOutOfRange.Text = "Out of Range"
        '
        'btnFillEmptyApp
        '
        Me.btnFillEmptyApp.Location = New System.Drawing.Point(27, 314)
        Me.btnFillEmptyApp.Name = "btnFillEmptyApp"
        Me.btnFillEmptyApp.Size = New System.Drawing.Size(75, 35)
        Me.btnFillEmptyApp.TabIndex = 17
        Me.btnFillEmptyApp.Text = "Fill Empty APP"
        Me.btnFillEmptyApp.UseVisualStyleBackColor = True
        '
        'btnFillEmptyGnd
        '
        Me.btnFillEmptyGnd.Location = New System.Drawing.Point(27, 273)
        Me.btnFillEmptyGnd.Name = "btnFillEmptyGnd"
        Me.btnFillEmptyGnd.Size = New System.Drawing.Size(75, 35)
        Me.btnFillEmptyGnd.TabIndex = 16
        Me.btnFillEmptyGnd.Text = "Fill Empty GND"
        Me.btnFillEmptyGnd.UseVisualStyleBackColor = True
        '
        'btnSaveTextStations
        '
        Me.btnSaveTextStations.Location = New System.Drawing.Point(21, 501)
        Me.btnSaveTextStations.Name = "btnSaveTextStations"
        Me.btnSaveTextStations.Size = New System.Drawing.Size(98, 23)
        Me.btnSaveTextStations.TabIndex = 15
        Me.btnSaveTextStations.Text = "Save TXT"
        Me.btnSaveTextStations.UseVisualStyleBackColor = True
        '
        'btnCheckDistUhf
        '
        Me.btnCheckDistUhf.Location = New System.Drawing.Point(21, 405)
        Me.btnCheckDistUhf.Name = "btnCheckDistUhf"
        Me.btnCheckDistUhf.Size = New System.Drawing.Size(98, 23)
        Me.btnCheckDistUhf.TabIndex = 14
        Me.btnCheckDistUhf.Text = "Chck Dist UHF"
        Me.btnCheckDistUhf.UseVisualStyleBackColor = True
        '
        'btnSaveStations
        '
        Me.btnSaveStations.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveStations.Location = New System.Drawing.Point(15, 193)
        Me.btnSaveStations.Name = "btnSaveStations"
        Me.btnSaveStations.Size = New System.Drawing.Size(98, 74)
        Me.btnSaveStations.TabIndex = 12
        Me.btnSaveStations.Text = "Save Station ILS"
        Me.btnSaveStations.UseVisualStyleBackColor = True
        '
        'btnDeleteStation
        '
        Me.btnDeleteStation.Location = New System.Drawing.Point(27, 84)
        Me.btnDeleteStation.Name = "btnDeleteStation"
        Me.btnDeleteStation.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteStation.TabIndex = 5
        Me.btnDeleteStation.Text = "Delete"
        Me.btnDeleteStation.UseVisualStyleBackColor = True
        '
        'btnMoveStationDown
        '
        Me.btnMoveStationDown.Location = New System.Drawing.Point(27, 164)
        Me.btnMoveStationDown.Name = "btnMoveStationDown"
        Me.btnMoveStationDown.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveStationDown.TabIndex = 4
        Me.btnMoveStationDown.Text = "Move Down"
        Me.btnMoveStationDown.UseVisualStyleBackColor = True
        '
        'btnMoveStationUp
        '
        Me.btnMoveStationUp.Location = New System.Drawing.Point(27, 135)
        Me.btnMoveStationUp.Name = "btnMoveStationUp"
        Me.btnMoveStationUp.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveStationUp.TabIndex = 3
        Me.btnMoveStationUp.Text = "Move Up"
        Me.btnMoveStationUp.UseVisualStyleBackColor = True
        '
        'btnAddStation
        '
        Me.btnAddStation.Location = New System.Drawing.Point(27, 37)
        Me.btnAddStation.Name = "btnAddStation"
        Me.btnAddStation.Size = New System.Drawing.Size(75, 23)
        Me.btnAddStation.TabIndex = 2
        Me.btnAddStation.Text = "Add"
        Me.btnAddStation.UseVisualStyleBackColor = True
        '
        'txtStationComments
        '
        Me.txtStationComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStationComments.Location = New System.Drawing.Point(1073, 13)
        Me.txtStationComments.Multiline = True
        Me.txtStationComments.Name = "txtStationComments"
        Me.txtStationComments.Size = New System.Drawing.Size(370, 535)
        Me.txtStationComments.TabIndex = 0
        '
        'dgvStationsNew
        '
        Me.dgvStationsNew.AllowUserToAddRows = False
        Me.dgvStationsNew.AllowUserToDeleteRows = False
        Me.dgvStationsNew.AllowUserToResizeRows = False
        DataGridViewCellStyle236.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle236.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle236.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle236.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle236.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle236.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle236.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStationsNew.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle236
        Me.dgvStationsNew.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStationsNew.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.clmGndUHF, Me.clmAppUHF, Me.clmLsoUHF, Me.clmOpsUHF, Me.Column106, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46})
        DataGridViewCellStyle237.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle237.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle237.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle237.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle237.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle237.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle237.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStationsNew.DefaultCellStyle = DataGridViewCellStyle237
        Me.dgvStationsNew.Location = New System.Drawing.Point(130, 13)
        Me.dgvStationsNew.Name = "dgvStationsNew"
        Me.dgvStationsNew.ReadOnly = True
        DataGridViewCellStyle238.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle238.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle238.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle238.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle238.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle238.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle238.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStationsNew.RowHeadersDefaultCellStyle = DataGridViewCellStyle238
        Me.dgvStationsNew.RowHeadersVisible = False
        Me.dgvStationsNew.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStationsNew.Size = New System.Drawing.Size(936, 535)
        Me.dgvStationsNew.TabIndex = 13
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.Frozen = True
        Me.DataGridViewTextBoxColumn31.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Width = 30
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.Frozen = True
        Me.DataGridViewTextBoxColumn32.HeaderText = "Objective"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Width = 140
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "CampID"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Width = 50
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Channel"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Width = 50
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Band"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Width = 40
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Callsign"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Width = 50
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Range"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Width = 50
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Width = 40
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "UHF"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Width = 60
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "VHF"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Width = 60
        '
        'Column107
        '
        Me.Column107.HeaderText = "Twr Frag"
        Me.Column107.Name = "Column107"
        Me.Column107.ReadOnly = True
        Me.Column107.Width = 80
        '
        'clmGndUHF
        '
        Me.clmGndUHF.HeaderText = "GND"
        Me.clmGndUHF.Name = "clmGndUHF"
        Me.clmGndUHF.ReadOnly = True
        Me.clmGndUHF.Width = 60
        '
        'Column108
        '
        Me.Column108.HeaderText = "Gnd Frag"
        Me.Column108.Name = "Column108"
        Me.Column108.ReadOnly = True
        Me.Column108.Width = 80
        '
        'clmAppUHF
        '
        Me.clmAppUHF.HeaderText = "APP"
        Me.clmAppUHF.Name = "clmAppUHF"
        Me.clmAppUHF.ReadOnly = True
        Me.clmAppUHF.Width = 60
        '
        'Column109
        '
        Me.Column109.HeaderText = "App Frag"
        Me.Column109.Name = "Column109"
        Me.Column109.ReadOnly = True
        Me.Column109.Width = 80
        '
        'clmLsoUHF
        '
        Me.clmLsoUHF.HeaderText = "LSO"
        Me.clmLsoUHF.Name = "clmLsoUHF"
        Me.clmLsoUHF.ReadOnly = True
        Me.clmLsoUHF.Width = 60
        '
        'clmOpsUHF
        '
        Me.clmOpsUHF.HeaderText = "OPS"
        Me.clmOpsUHF.Name = "clmOpsUHF"
        Me.clmOpsUHF.ReadOnly = True
        Me.clmOpsUHF.Width = 60
        '
        'Column106
        '
        Me.Column106.HeaderText = "ATIS"
        Me.Column106.Name = "Column106"
        Me.Column106.ReadOnly = True
        Me.Column106.Width = 60
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "ILS 1"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "ILS 2"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "ILS 3"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "ILS 4"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Comment Line 1"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.Width = 200
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "Comment Line 2"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.Width = 200
        '
        'dgvStations
        '
        Me.dgvStations.AllowUserToAddRows = False
        Me.dgvStations.AllowUserToDeleteRows = False
        Me.dgvStations.AllowUserToResizeRows = False
        DataGridViewCellStyle239.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle239.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle239.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle239.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle239.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle239.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle239.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStations.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle239
        Me.dgvStations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column82, Me.Column81, Me.Column67, Me.Column68, Me.Column69, Me.Column70, Me.Column71, Me.Column72, Me.Column73, Me.Column74, Me.Column75, Me.Column76, Me.Column77, Me.Column78, Me.Column79, Me.Column80})
        DataGridViewCellStyle240.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle240.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle240.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle240.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle240.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle240.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle240.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStations.DefaultCellStyle = DataGridViewCellStyle240
        Me.dgvStations.Location = New System.Drawing.Point(131, 13)
        Me.dgvStations.Name = "dgvStations"
        Me.dgvStations.ReadOnly = True
        DataGridViewCellStyle241.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle241.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle241.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle241.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle241.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle241.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle241.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStations.RowHeadersDefaultCellStyle = DataGridViewCellStyle241
        Me.dgvStations.RowHeadersVisible = False
        Me.dgvStations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStations.Size = New System.Drawing.Size(903, 535)
        Me.dgvStations.TabIndex = 1
        '
        'Column82
        '
        Me.Column82.HeaderText = "Nr"
        Me.Column82.Name = "Column82"
        Me.Column82.ReadOnly = True
        Me.Column82.Width = 30
        '
        'Column81
        '
        Me.Column81.HeaderText = "Objective"
        Me.Column81.Name = "Column81"
        Me.Column81.ReadOnly = True
        Me.Column81.Width = 140
        '
        'Column67
        '
        Me.Column67.HeaderText = "CampID"
        Me.Column67.Name = "Column67"
        Me.Column67.ReadOnly = True
        Me.Column67.Width = 50
        '
        'Column68
        '
        Me.Column68.HeaderText = "Channel"
        Me.Column68.Name = "Column68"
        Me.Column68.ReadOnly = True
        Me.Column68.Width = 50
        '
        'Column69
        '
        Me.Column69.HeaderText = "Band"
        Me.Column69.Name = "Column69"
        Me.Column69.ReadOnly = True
        Me.Column69.Width = 40
        '
        'Column70
        '
        Me.Column70.HeaderText = "Callsign"
        Me.Column70.Name = "Column70"
        Me.Column70.ReadOnly = True
        Me.Column70.Width = 50
        '
        'Column71
        '
        Me.Column71.HeaderText = "Range"
        Me.Column71.Name = "Column71"
        Me.Column71.ReadOnly = True
        Me.Column71.Width = 50
        '
        'Column72
        '
        Me.Column72.HeaderText = "Type"
        Me.Column72.Name = "Column72"
        Me.Column72.ReadOnly = True
        Me.Column72.Width = 40
        '
        'Column73
        '
        Me.Column73.HeaderText = "UHF"
        Me.Column73.Name = "Column73"
        Me.Column73.ReadOnly = True
        Me.Column73.Width = 60
        '
        'Column74
        '
        Me.Column74.HeaderText = "VHF"
        Me.Column74.Name = "Column74"
        Me.Column74.ReadOnly = True
        Me.Column74.Width = 60
        '
        'Column75
        '
        Me.Column75.HeaderText = "ILS 1"
        Me.Column75.Name = "Column75"
        Me.Column75.ReadOnly = True
        '
        'Column76
        '
        Me.Column76.HeaderText = "ILS 2"
        Me.Column76.Name = "Column76"
        Me.Column76.ReadOnly = True
        '
        'Column77
        '
        Me.Column77.HeaderText = "ILS 3"
        Me.Column77.Name = "Column77"
        Me.Column77.ReadOnly = True
        '
        'Column78
        '
        Me.Column78.HeaderText = "ILS 4"
        Me.Column78.Name = "Column78"
        Me.Column78.ReadOnly = True
        '
        'Column79
        '
        Me.Column79.HeaderText = "Comment Line 1"
        Me.Column79.Name = "Column79"
        Me.Column79.ReadOnly = True
        Me.Column79.Width = 200
        '
        'Column80
        '
        Me.Column80.HeaderText = "Comment Line 2"
        Me.Column80.Name = "Column80"
        Me.Column80.ReadOnly = True
        Me.Column80.Width = 200
        '
        'tabFltComm
        '
        Me.tabFltComm.Controls.Add(Me.dgvFltComm)
        Me.tabFltComm.Controls.Add(Me.grpFreqColors)
        Me.tabFltComm.Controls.Add(Me.btnFltCommSaveTxt)
        Me.tabFltComm.Controls.Add(Me.txtFltRadioComments)
        Me.tabFltComm.Controls.Add(Me.btnFltCommSave)
        Me.tabFltComm.Controls.Add(Me.btnFltCommDelete)
        Me.tabFltComm.Controls.Add(Me.btnFltComMoveDown)
        Me.tabFltComm.Controls.Add(Me.btnFltComMoveUp)
        Me.tabFltComm.Controls.Add(Me.btnFltCommAdd)
        Me.tabFltComm.Location = New System.Drawing.Point(4, 22)
        Me.tabFltComm.Name = "tabFltComm"
        Me.tabFltComm.Size = New System.Drawing.Size(1461, 810)
        Me.tabFltComm.TabIndex = 18
        Me.tabFltComm.Text = "FLT Radio"
        Me.tabFltComm.UseVisualStyleBackColor = True
        '
        'dgvFltComm
        '
        Me.dgvFltComm.AllowUserToAddRows = False
        Me.dgvFltComm.AllowUserToDeleteRows = False
        Me.dgvFltComm.AllowUserToResizeRows = False
        DataGridViewCellStyle242.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle242.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle242.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle242.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle242.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle242.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle242.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFltComm.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle242
        Me.dgvFltComm.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFltComm.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50})
        DataGridViewCellStyle243.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle243.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle243.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle243.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle243.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle243.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle243.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFltComm.DefaultCellStyle = DataGridViewCellStyle243
        Me.dgvFltComm.Location = New System.Drawing.Point(131, 13)
        Me.dgvFltComm.Name = "dgvFltComm"
        Me.dgvFltComm.ReadOnly = True
        DataGridViewCellStyle244.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle244.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle244.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle244.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle244.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle244.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle244.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFltComm.RowHeadersDefaultCellStyle = DataGridViewCellStyle244
        Me.dgvFltComm.RowHeadersVisible = False
        Me.dgvFltComm.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFltComm.Size = New System.Drawing.Size(431, 646)
        Me.dgvFltComm.TabIndex = 14
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.Width = 50
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "Station"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.Width = 140
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "UHF"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.Width = 110
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "VHF"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Width = 110
        '
        'grpFreqColors
        '
        Me.grpFreqColors.Controls.Add(Me.lblFltRadStation)
        Me.grpFreqColors.Controls.Add(Me.lblFltRadReserved)
        Me.grpFreqColors.Controls.Add(Me.lblFltRadOutOfRange)
        Me.grpFreqColors.Location = New System.Drawing.Point(3, 445)
        Me.grpFreqColors.Name = "grpFreqColors"
        Me.grpFreqColors.Size = New System.Drawing.Size(114, 78)
        Me.grpFreqColors.TabIndex = 22
        Me.grpFreqColors.TabStop = False
        Me.grpFreqColors.Text = "Frequency colors"
        '
        'lblFltRadStation
        '
        Me.lblFltRadStation.BackColor = System.Drawing.Color.Transparent
        Me.lblFltRadStation.Location = New System.Drawing.Point(6, 55)
        Me.lblFltRadStation.Name = "lblFltRadStation"
        Me.lblFltRadStation.Size = New System.Drawing.Size(102, 16)
        Me.lblFltRadStation.TabIndex = 20
        Me.lblFltRadStation.Text = "Found in StationILS"
        '
        'lblFltRadReserved
        '
        Me.lblFltRadReserved.BackColor = System.Drawing.Color.Transparent
        Me.lblFltRadReserved.Location = New System.Drawing.Point(6, 35)
        Me.lblFltRadReserved.Name = "lblFltRadReserved"
        Me.lblFltRadReserved.Size = New System.Drawing.Size(102, 16)
        Me.lblFltRadReserved.TabIndex = 19
        Me.lblFltRadReserved.Text = "Reserved (121.5)"
        '
        'lblFltRadOutOfRange
        '
        Me.lblFltRadOutOfRange.BackColor = System.Drawing.Color.Transparent
        Me.lblFltRadOutOfRange.Location = New System.Drawing.Point(6, 16)
        Me.lblFltRadOutOfRange.Name = "lblFltRadOutOfRange"
        Me.lblFltRadOutOfRange.Size = New System.Drawing.Size(102, 16)
        Me.lblFltRadOutOfRange.TabIndex = 18
        Me.lblFltRadOutOfRange.Text = "Out of Range"
        '
        'btnFltCommSaveTxt
        '
        Me.btnFltCommSaveTxt.Location = New System.Drawing.Point(10, 416)
        Me.btnFltCommSaveTxt.Name = "btnFltCommSaveTxt"
        Me.btnFltCommSaveTxt.Size = New System.Drawing.Size(98, 23)
        Me.btnFltCommSaveTxt.TabIndex = 21
        Me.btnFltCommSaveTxt.Text = "Save TXT"
        Me.btnFltCommSaveTxt.UseVisualStyleBackColor = True
        '
        'txtFltRadioComments
        '
        Me.txtFltRadioComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFltRadioComments.Location = New System.Drawing.Point(581, 13)
        Me.txtFltRadioComments.Multiline = True
        Me.txtFltRadioComments.Name = "txtFltRadioComments"
        Me.txtFltRadioComments.Size = New System.Drawing.Size(854, 646)
        Me.txtFltRadioComments.TabIndex = 20
        '
        'btnFltCommSave
        '
        Me.btnFltCommSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFltCommSave.Location = New System.Drawing.Point(10, 308)
        Me.btnFltCommSave.Name = "btnFltCommSave"
        Me.btnFltCommSave.Size = New System.Drawing.Size(98, 74)
        Me.btnFltCommSave.TabIndex = 19
        Me.btnFltCommSave.Text = "Save Radio Map"
        Me.btnFltCommSave.UseVisualStyleBackColor = True
        '
        'btnFltCommDelete
        '
        Me.btnFltCommDelete.Location = New System.Drawing.Point(16, 75)
        Me.btnFltCommDelete.Name = "btnFltCommDelete"
        Me.btnFltCommDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnFltCommDelete.TabIndex = 18
        Me.btnFltCommDelete.Text = "Delete"
        Me.btnFltCommDelete.UseVisualStyleBackColor = True
        '
        'btnFltComMoveDown
        '
        Me.btnFltComMoveDown.Location = New System.Drawing.Point(16, 244)
        Me.btnFltComMoveDown.Name = "btnFltComMoveDown"
        Me.btnFltComMoveDown.Size = New System.Drawing.Size(75, 23)
    End Sub

End Class
End Namespace
