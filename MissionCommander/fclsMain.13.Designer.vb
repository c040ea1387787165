Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnFltComMoveDown.TabIndex = 17
        Me.btnFltComMoveDown.Text = "Move Down"
        Me.btnFltComMoveDown.UseVisualStyleBackColor = True
        '
        'btnFltComMoveUp
        '
        Me.btnFltComMoveUp.Location = New System.Drawing.Point(16, 215)
        Me.btnFltComMoveUp.Name = "btnFltComMoveUp"
        Me.btnFltComMoveUp.Size = New System.Drawing.Size(75, 23)
        Me.btnFltComMoveUp.TabIndex = 16
        Me.btnFltComMoveUp.Text = "Move Up"
        Me.btnFltComMoveUp.UseVisualStyleBackColor = True
        '
        'btnFltCommAdd
        '
        Me.btnFltCommAdd.Location = New System.Drawing.Point(16, 13)
        Me.btnFltCommAdd.Name = "btnFltCommAdd"
        Me.btnFltCommAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnFltCommAdd.TabIndex = 15
        Me.btnFltCommAdd.Text = "Add"
        Me.btnFltCommAdd.UseVisualStyleBackColor = True
        '
        'tabStats
        '
        Me.tabStats.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabStats.Controls.Add(Me.tabStatistics)
        Me.tabStats.Controls.Add(Me.btnStatGo)
        Me.tabStats.Controls.Add(Me.grpExtraHide)
        Me.tabStats.Location = New System.Drawing.Point(4, 22)
        Me.tabStats.Name = "tabStats"
        Me.tabStats.Size = New System.Drawing.Size(1461, 810)
        Me.tabStats.TabIndex = 13
        Me.tabStats.Text = "Stats"
        '
        'tabStatistics
        '
        Me.tabStatistics.Controls.Add(Me.tabAir)
        Me.tabStatistics.Controls.Add(Me.tabGround)
        Me.tabStatistics.Controls.Add(Me.tabSea)
        Me.tabStatistics.Location = New System.Drawing.Point(10, 41)
        Me.tabStatistics.Name = "tabStatistics"
        Me.tabStatistics.SelectedIndex = 0
        Me.tabStatistics.Size = New System.Drawing.Size(1179, 494)
        Me.tabStatistics.TabIndex = 12
        '
        'tabAir
        '
        Me.tabAir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabAir.Controls.Add(Me.btnStatAirViewModel)
        Me.tabAir.Controls.Add(Me.dgvStatAirVehType)
        Me.tabAir.Controls.Add(Me.dgvStatAir)
        Me.tabAir.Location = New System.Drawing.Point(4, 22)
        Me.tabAir.Name = "tabAir"
        Me.tabAir.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAir.Size = New System.Drawing.Size(1171, 468)
        Me.tabAir.TabIndex = 0
        Me.tabAir.Text = "AIR"
        '
        'btnStatAirViewModel
        '
        Me.btnStatAirViewModel.Location = New System.Drawing.Point(1004, 261)
        Me.btnStatAirViewModel.Name = "btnStatAirViewModel"
        Me.btnStatAirViewModel.Size = New System.Drawing.Size(75, 23)
        Me.btnStatAirViewModel.TabIndex = 15
        Me.btnStatAirViewModel.Text = "View Model"
        Me.btnStatAirViewModel.UseVisualStyleBackColor = True
        '
        'dgvStatAirVehType
        '
        Me.dgvStatAirVehType.AllowUserToAddRows = False
        Me.dgvStatAirVehType.AllowUserToDeleteRows = False
        Me.dgvStatAirVehType.AllowUserToResizeColumns = False
        Me.dgvStatAirVehType.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatAirVehType.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvStatAirVehType.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatAirVehType.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn135, Me.DataGridViewTextBoxColumn136, Me.DataGridViewTextBoxColumn137, Me.DataGridViewTextBoxColumn138, Me.DataGridViewTextBoxColumn139, Me.DataGridViewTextBoxColumn140, Me.DataGridViewTextBoxColumn141, Me.DataGridViewTextBoxColumn142, Me.DataGridViewTextBoxColumn143, Me.DataGridViewTextBoxColumn144})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStatAirVehType.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvStatAirVehType.Location = New System.Drawing.Point(6, 224)
        Me.dgvStatAirVehType.MultiSelect = False
        Me.dgvStatAirVehType.Name = "dgvStatAirVehType"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatAirVehType.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvStatAirVehType.RowHeadersVisible = False
        Me.dgvStatAirVehType.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvStatAirVehType.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStatAirVehType.Size = New System.Drawing.Size(992, 200)
        Me.dgvStatAirVehType.TabIndex = 14
        '
        'DataGridViewTextBoxColumn135
        '
        Me.DataGridViewTextBoxColumn135.HeaderText = "Vehicle Type"
        Me.DataGridViewTextBoxColumn135.Name = "DataGridViewTextBoxColumn135"
        Me.DataGridViewTextBoxColumn135.Width = 120
        '
        'DataGridViewTextBoxColumn136
        '
        Me.DataGridViewTextBoxColumn136.HeaderText = "CT"
        Me.DataGridViewTextBoxColumn136.Name = "DataGridViewTextBoxColumn136"
        Me.DataGridViewTextBoxColumn136.Width = 50
        '
        'DataGridViewTextBoxColumn137
        '
        Me.DataGridViewTextBoxColumn137.HeaderText = "Team 0"
        Me.DataGridViewTextBoxColumn137.Name = "DataGridViewTextBoxColumn137"
        '
        'DataGridViewTextBoxColumn138
        '
        Me.DataGridViewTextBoxColumn138.HeaderText = "Team 1"
        Me.DataGridViewTextBoxColumn138.Name = "DataGridViewTextBoxColumn138"
        '
        'DataGridViewTextBoxColumn139
        '
        Me.DataGridViewTextBoxColumn139.HeaderText = "Team 2"
        Me.DataGridViewTextBoxColumn139.Name = "DataGridViewTextBoxColumn139"
        '
        'DataGridViewTextBoxColumn140
        '
        Me.DataGridViewTextBoxColumn140.HeaderText = "Team 3"
        Me.DataGridViewTextBoxColumn140.Name = "DataGridViewTextBoxColumn140"
        '
        'DataGridViewTextBoxColumn141
        '
        Me.DataGridViewTextBoxColumn141.HeaderText = "Team 4"
        Me.DataGridViewTextBoxColumn141.Name = "DataGridViewTextBoxColumn141"
        '
        'DataGridViewTextBoxColumn142
        '
        Me.DataGridViewTextBoxColumn142.HeaderText = "Team 5"
        Me.DataGridViewTextBoxColumn142.Name = "DataGridViewTextBoxColumn142"
        '
        'DataGridViewTextBoxColumn143
        '
        Me.DataGridViewTextBoxColumn143.HeaderText = "Team 6"
        Me.DataGridViewTextBoxColumn143.Name = "DataGridViewTextBoxColumn143"
        '
        'DataGridViewTextBoxColumn144
        '
        Me.DataGridViewTextBoxColumn144.HeaderText = "Team 7"
        Me.DataGridViewTextBoxColumn144.Name = "DataGridViewTextBoxColumn144"
        '
        'dgvStatAir
        '
        Me.dgvStatAir.AllowUserToAddRows = False
        Me.dgvStatAir.AllowUserToDeleteRows = False
        Me.dgvStatAir.AllowUserToResizeColumns = False
        Me.dgvStatAir.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatAir.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvStatAir.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatAir.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn57, Me.Column101, Me.Column102, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.Column86, Me.Column87, Me.Column92, Me.Column94, Me.Column91, Me.Column93, Me.Column97, Me.Column98, Me.Column100, Me.Column89, Me.Column88, Me.Column90, Me.Column95, Me.Column96})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStatAir.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvStatAir.Location = New System.Drawing.Point(6, 6)
        Me.dgvStatAir.Name = "dgvStatAir"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatAir.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvStatAir.RowHeadersVisible = False
        Me.dgvStatAir.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvStatAir.Size = New System.Drawing.Size(1051, 212)
        Me.dgvStatAir.TabIndex = 11
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.HeaderText = "Team"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.Width = 120
        '
        'Column101
        '
        Me.Column101.HeaderText = "Squadrons"
        Me.Column101.Name = "Column101"
        Me.Column101.Width = 66
        '
        'Column102
        '
        Me.Column102.HeaderText = "Total Aircraft"
        Me.Column102.Name = "Column102"
        Me.Column102.Width = 50
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.HeaderText = "Fighter"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.Width = 50
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.HeaderText = "Fighter Bomber"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.Width = 50
        '
        'Column86
        '
        Me.Column86.HeaderText = "Bomber"
        Me.Column86.Name = "Column86"
        Me.Column86.Width = 50
        '
        'Column87
        '
        Me.Column87.HeaderText = "Attack"
        Me.Column87.Name = "Column87"
        Me.Column87.Width = 50
        '
        'Column92
        '
        Me.Column92.HeaderText = "ECM"
        Me.Column92.Name = "Column92"
        Me.Column92.Width = 50
        '
        'Column94
        '
        Me.Column94.HeaderText = "Recon"
        Me.Column94.Name = "Column94"
        Me.Column94.Width = 50
        '
        'Column91
        '
        Me.Column91.HeaderText = "AWACS"
        Me.Column91.Name = "Column91"
        Me.Column91.Width = 50
        '
        'Column93
        '
        Me.Column93.HeaderText = "JSTAR"
        Me.Column93.Name = "Column93"
        Me.Column93.Width = 50
        '
        'Column97
        '
        Me.Column97.HeaderText = "ELINT"
        Me.Column97.Name = "Column97"
        Me.Column97.Width = 50
        '
        'Column98
        '
        Me.Column98.HeaderText = "ABCCC"
        Me.Column98.Name = "Column98"
        Me.Column98.Width = 50
        '
        'Column100
        '
        Me.Column100.HeaderText = "Tanker"
        Me.Column100.Name = "Column100"
        Me.Column100.Width = 50
        '
        'Column89
        '
        Me.Column89.HeaderText = "ASW"
        Me.Column89.Name = "Column89"
        Me.Column89.Width = 50
        '
        'Column88
        '
        Me.Column88.HeaderText = "Transport"
        Me.Column88.Name = "Column88"
        Me.Column88.Width = 60
        '
        'Column90
        '
        Me.Column90.HeaderText = "Attack Heli"
        Me.Column90.Name = "Column90"
        Me.Column90.Width = 50
        '
        'Column95
        '
        Me.Column95.HeaderText = "Recon Heli"
        Me.Column95.Name = "Column95"
        Me.Column95.Width = 50
        '
        'Column96
        '
        Me.Column96.HeaderText = "Trans Heli"
        Me.Column96.Name = "Column96"
        Me.Column96.Width = 50
        '
        'tabGround
        '
        Me.tabGround.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabGround.Controls.Add(Me.dgvStatGndVehType)
        Me.tabGround.Controls.Add(Me.btnStatGndViewModel)
        Me.tabGround.Controls.Add(Me.dgvStatGnd)
        Me.tabGround.Location = New System.Drawing.Point(4, 22)
        Me.tabGround.Name = "tabGround"
        Me.tabGround.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGround.Size = New System.Drawing.Size(1171, 468)
        Me.tabGround.TabIndex = 1
        Me.tabGround.Text = "GROUND"
        '
        'dgvStatGndVehType
        '
        Me.dgvStatGndVehType.AllowUserToAddRows = False
        Me.dgvStatGndVehType.AllowUserToDeleteRows = False
        Me.dgvStatGndVehType.AllowUserToResizeColumns = False
        Me.dgvStatGndVehType.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatGndVehType.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvStatGndVehType.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatGndVehType.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn83, Me.DataGridViewTextBoxColumn105, Me.DataGridViewTextBoxColumn106, Me.DataGridViewTextBoxColumn107, Me.DataGridViewTextBoxColumn108, Me.DataGridViewTextBoxColumn130, Me.DataGridViewTextBoxColumn131, Me.DataGridViewTextBoxColumn132, Me.DataGridViewTextBoxColumn133, Me.DataGridViewTextBoxColumn134})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStatGndVehType.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvStatGndVehType.Location = New System.Drawing.Point(6, 212)
        Me.dgvStatGndVehType.MultiSelect = False
        Me.dgvStatGndVehType.Name = "dgvStatGndVehType"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatGndVehType.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvStatGndVehType.RowHeadersVisible = False
        Me.dgvStatGndVehType.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvStatGndVehType.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStatGndVehType.Size = New System.Drawing.Size(992, 200)
        Me.dgvStatGndVehType.TabIndex = 17
        '
        'DataGridViewTextBoxColumn83
        '
        Me.DataGridViewTextBoxColumn83.HeaderText = "Vehicle Type"
        Me.DataGridViewTextBoxColumn83.Name = "DataGridViewTextBoxColumn83"
        Me.DataGridViewTextBoxColumn83.Width = 120
        '
        'DataGridViewTextBoxColumn105
        '
        Me.DataGridViewTextBoxColumn105.HeaderText = "CT"
        Me.DataGridViewTextBoxColumn105.Name = "DataGridViewTextBoxColumn105"
        Me.DataGridViewTextBoxColumn105.Width = 50
        '
        'DataGridViewTextBoxColumn106
        '
        Me.DataGridViewTextBoxColumn106.HeaderText = "Team 0"
        Me.DataGridViewTextBoxColumn106.Name = "DataGridViewTextBoxColumn106"
        '
        'DataGridViewTextBoxColumn107
        '
        Me.DataGridViewTextBoxColumn107.HeaderText = "Team 1"
        Me.DataGridViewTextBoxColumn107.Name = "DataGridViewTextBoxColumn107"
        '
        'DataGridViewTextBoxColumn108
        '
        Me.DataGridViewTextBoxColumn108.HeaderText = "Team 2"
        Me.DataGridViewTextBoxColumn108.Name = "DataGridViewTextBoxColumn108"
        '
        'DataGridViewTextBoxColumn130
        '
        Me.DataGridViewTextBoxColumn130.HeaderText = "Team 3"
        Me.DataGridViewTextBoxColumn130.Name = "DataGridViewTextBoxColumn130"
        '
        'DataGridViewTextBoxColumn131
        '
        Me.DataGridViewTextBoxColumn131.HeaderText = "Team 4"
        Me.DataGridViewTextBoxColumn131.Name = "DataGridViewTextBoxColumn131"
        '
        'DataGridViewTextBoxColumn132
        '
        Me.DataGridViewTextBoxColumn132.HeaderText = "Team 5"
        Me.DataGridViewTextBoxColumn132.Name = "DataGridViewTextBoxColumn132"
        '
        'DataGridViewTextBoxColumn133
        '
        Me.DataGridViewTextBoxColumn133.HeaderText = "Team 6"
        Me.DataGridViewTextBoxColumn133.Name = "DataGridViewTextBoxColumn133"
        '
        'DataGridViewTextBoxColumn134
        '
        Me.DataGridViewTextBoxColumn134.HeaderText = "Team 7"
        Me.DataGridViewTextBoxColumn134.Name = "DataGridViewTextBoxColumn134"
        '
        'btnStatGndViewModel
        '
        Me.btnStatGndViewModel.Location = New System.Drawing.Point(1004, 261)
        Me.btnStatGndViewModel.Name = "btnStatGndViewModel"
        Me.btnStatGndViewModel.Size = New System.Drawing.Size(75, 23)
        Me.btnStatGndViewModel.TabIndex = 16
        Me.btnStatGndViewModel.Text = "View Model"
        Me.btnStatGndViewModel.UseVisualStyleBackColor = True
        '
        'dgvStatGnd
        '
        Me.dgvStatGnd.AllowUserToAddRows = False
        Me.dgvStatGnd.AllowUserToDeleteRows = False
        Me.dgvStatGnd.AllowUserToResizeColumns = False
        Me.dgvStatGnd.AllowUserToResizeRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatGnd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvStatGnd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatGnd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn52, Me.Column103, Me.Column104, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn64, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68, Me.Column99})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStatGnd.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvStatGnd.Location = New System.Drawing.Point(6, 6)
        Me.dgvStatGnd.Name = "dgvStatGnd"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatGnd.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvStatGnd.RowHeadersVisible = False
        Me.dgvStatGnd.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvStatGnd.Size = New System.Drawing.Size(845, 200)
        Me.dgvStatGnd.TabIndex = 12
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "Team"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.Width = 120
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.HeaderText = "Div"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.Width = 40
        '
        'Column103
        '
        Me.Column103.HeaderText = "Bri"
        Me.Column103.Name = "Column103"
        Me.Column103.Width = 40
        '
        'Column104
        '
        Me.Column104.HeaderText = "Bat"
        Me.Column104.Name = "Column104"
        Me.Column104.Width = 40
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.HeaderText = "Veh Total"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.Width = 80
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.HeaderText = "AAA"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.Width = 50
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.HeaderText = "AD"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.Width = 50
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.HeaderText = "Art"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.Width = 50
        '
        'DataGridViewTextBoxColumn63
        '
        Me.DataGridViewTextBoxColumn63.HeaderText = "Armor"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.Width = 50
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.HeaderText = "Engineer"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.Width = 60
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.HeaderText = "HQ"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.Width = 50
        '
        'DataGridViewTextBoxColumn66
        '
        Me.DataGridViewTextBoxColumn66.HeaderText = "IFV"
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        Me.DataGridViewTextBoxColumn66.Width = 50
        '
        'DataGridViewTextBoxColumn67
        '
        Me.DataGridViewTextBoxColumn67.HeaderText = "Mortar"
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        Me.DataGridViewTextBoxColumn67.Width = 50
        '
        'DataGridViewTextBoxColumn68
        '
        Me.DataGridViewTextBoxColumn68.HeaderText = "Transport"
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        Me.DataGridViewTextBoxColumn68.Width = 60
        '
        'Column99
        '
        Me.Column99.HeaderText = "Other"
        Me.Column99.Name = "Column99"
        Me.Column99.Width = 50
        '
        'tabSea
        '
        Me.tabSea.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabSea.Controls.Add(Me.dgvStatSeaVehType)
        Me.tabSea.Controls.Add(Me.btnStatSeaViewModel)
        Me.tabSea.Controls.Add(Me.dgvStatSea)
        Me.tabSea.Location = New System.Drawing.Point(4, 22)
        Me.tabSea.Name = "tabSea"
        Me.tabSea.Size = New System.Drawing.Size(1171, 468)
        Me.tabSea.TabIndex = 2
        Me.tabSea.Text = "SEA"
        '
        'dgvStatSeaVehType
        '
        Me.dgvStatSeaVehType.AllowUserToAddRows = False
        Me.dgvStatSeaVehType.AllowUserToDeleteRows = False
        Me.dgvStatSeaVehType.AllowUserToResizeColumns = False
        Me.dgvStatSeaVehType.AllowUserToResizeRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatSeaVehType.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvStatSeaVehType.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatSeaVehType.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn145, Me.DataGridViewTextBoxColumn146, Me.DataGridViewTextBoxColumn147, Me.DataGridViewTextBoxColumn148, Me.DataGridViewTextBoxColumn149, Me.DataGridViewTextBoxColumn150, Me.DataGridViewTextBoxColumn151, Me.DataGridViewTextBoxColumn152, Me.DataGridViewTextBoxColumn153, Me.DataGridViewTextBoxColumn154})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStatSeaVehType.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvStatSeaVehType.Location = New System.Drawing.Point(6, 212)
        Me.dgvStatSeaVehType.MultiSelect = False
        Me.dgvStatSeaVehType.Name = "dgvStatSeaVehType"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatSeaVehType.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvStatSeaVehType.RowHeadersVisible = False
        Me.dgvStatSeaVehType.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvStatSeaVehType.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStatSeaVehType.Size = New System.Drawing.Size(992, 200)
        Me.dgvStatSeaVehType.TabIndex = 17
        '
        'DataGridViewTextBoxColumn145
        '
        Me.DataGridViewTextBoxColumn145.HeaderText = "Vehicle Type"
        Me.DataGridViewTextBoxColumn145.Name = "DataGridViewTextBoxColumn145"
        Me.DataGridViewTextBoxColumn145.Width = 120
        '
        'DataGridViewTextBoxColumn146
        '
        Me.DataGridViewTextBoxColumn146.HeaderText = "CT"
        Me.DataGridViewTextBoxColumn146.Name = "DataGridViewTextBoxColumn146"
        Me.DataGridViewTextBoxColumn146.Width = 50
        '
        'DataGridViewTextBoxColumn147
        '
        Me.DataGridViewTextBoxColumn147.HeaderText = "Team 0"
        Me.DataGridViewTextBoxColumn147.Name = "DataGridViewTextBoxColumn147"
        '
        'DataGridViewTextBoxColumn148
        '
        Me.DataGridViewTextBoxColumn148.HeaderText = "Team 1"
        Me.DataGridViewTextBoxColumn148.Name = "DataGridViewTextBoxColumn148"
        '
        'DataGridViewTextBoxColumn149
        '
        Me.DataGridViewTextBoxColumn149.HeaderText = "Team 2"
        Me.DataGridViewTextBoxColumn149.Name = "DataGridViewTextBoxColumn149"
        '
        'DataGridViewTextBoxColumn150
        '
        Me.DataGridViewTextBoxColumn150.HeaderText = "Team 3"
        Me.DataGridViewTextBoxColumn150.Name = "DataGridViewTextBoxColumn150"
        '
        'DataGridViewTextBoxColumn151
        '
        Me.DataGridViewTextBoxColumn151.HeaderText = "Team 4"
        Me.DataGridViewTextBoxColumn151.Name = "DataGridViewTextBoxColumn151"
        '
        'DataGridViewTextBoxColumn152
        '
        Me.DataGridViewTextBoxColumn152.HeaderText = "Team 5"
        Me.DataGridViewTextBoxColumn152.Name = "DataGridViewTextBoxColumn152"
        '
        'DataGridViewTextBoxColumn153
        '
        Me.DataGridViewTextBoxColumn153.HeaderText = "Team 6"
        Me.DataGridViewTextBoxColumn153.Name = "DataGridViewTextBoxColumn153"
        '
        'DataGridViewTextBoxColumn154
        '
        Me.DataGridViewTextBoxColumn154.HeaderText = "Team 7"
        Me.DataGridViewTextBoxColumn154.Name = "DataGridViewTextBoxColumn154"
        '
        'btnStatSeaViewModel
        '
        Me.btnStatSeaViewModel.Location = New System.Drawing.Point(1004, 261)
        Me.btnStatSeaViewModel.Name = "btnStatSeaViewModel"
        Me.btnStatSeaViewModel.Size = New System.Drawing.Size(75, 23)
        Me.btnStatSeaViewModel.TabIndex = 16
        Me.btnStatSeaViewModel.Text = "View Model"
        Me.btnStatSeaViewModel.UseVisualStyleBackColor = True
        '
        'dgvStatSea
        '
        Me.dgvStatSea.AllowUserToAddRows = False
        Me.dgvStatSea.AllowUserToDeleteRows = False
        Me.dgvStatSea.AllowUserToResizeColumns = False
        Me.dgvStatSea.AllowUserToResizeRows = False
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatSea.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvStatSea.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatSea.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn73, Me.DataGridViewTextBoxColumn74, Me.DataGridViewTextBoxColumn75, Me.DataGridViewTextBoxColumn76, Me.DataGridViewTextBoxColumn78, Me.DataGridViewTextBoxColumn77, Me.DataGridViewTextBoxColumn71, Me.DataGridViewTextBoxColumn72, Me.DataGridViewTextBoxColumn79, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn80, Me.DataGridViewTextBoxColumn81})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStatSea.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvStatSea.Location = New System.Drawing.Point(6, 6)
        Me.dgvStatSea.Name = "dgvStatSea"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStatSea.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvStatSea.RowHeadersVisible = False
        Me.dgvStatSea.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvStatSea.Size = New System.Drawing.Size(852, 200)
        Me.dgvStatSea.TabIndex = 13
        '
        'DataGridViewTextBoxColumn69
        '
        Me.DataGridViewTextBoxColumn69.HeaderText = "Team"
        Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        Me.DataGridViewTextBoxColumn69.Width = 120
        '
        'DataGridViewTextBoxColumn70
        '
        Me.DataGridViewTextBoxColumn70.HeaderText = "TF"
        Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        Me.DataGridViewTextBoxColumn70.Width = 40
        '
        'DataGridViewTextBoxColumn73
        '
        Me.DataGridViewTextBoxColumn73.HeaderText = "Ships Total"
        Me.DataGridViewTextBoxColumn73.Name = "DataGridViewTextBoxColumn73"
        Me.DataGridViewTextBoxColumn73.Width = 88
        '
        'DataGridViewTextBoxColumn74
        '
        Me.DataGridViewTextBoxColumn74.HeaderText = "Battleship"
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.Width = 60
        '
        'DataGridViewTextBoxColumn75
        '
        Me.DataGridViewTextBoxColumn75.HeaderText = "Carrier"
        Me.DataGridViewTextBoxColumn75.Name = "DataGridViewTextBoxColumn75"
        Me.DataGridViewTextBoxColumn75.Width = 50
        '
        'DataGridViewTextBoxColumn76
        '
        Me.DataGridViewTextBoxColumn76.HeaderText = "Cruiser"
        Me.DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
        Me.DataGridViewTextBoxColumn76.Width = 50
        '
        'DataGridViewTextBoxColumn78
        '
        Me.DataGridViewTextBoxColumn78.HeaderText = "Destroyer"
        Me.DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
        Me.DataGridViewTextBoxColumn78.Width = 60
        '
        'DataGridViewTextBoxColumn77
        '
        Me.DataGridViewTextBoxColumn77.HeaderText = "Frigate"
        Me.DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
        Me.DataGridViewTextBoxColumn77.Width = 50
        '
        'DataGridViewTextBoxColumn71
        '
        Me.DataGridViewTextBoxColumn71.HeaderText = "MSL Boat"
        Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        Me.DataGridViewTextBoxColumn71.Width = 78
        '
        'DataGridViewTextBoxColumn72
        '
        Me.DataGridViewTextBoxColumn72.HeaderText = "Assault"
        Me.DataGridViewTextBoxColumn72.Name = "DataGridViewTextBoxColumn72"
        Me.DataGridViewTextBoxColumn72.Width = 50
        '
        'DataGridViewTextBoxColumn79
        '
        Me.DataGridViewTextBoxColumn79.HeaderText = "Patrol"
        Me.DataGridViewTextBoxColumn79.Name = "DataGridViewTextBoxColumn79"
        Me.DataGridViewTextBoxColumn79.Width = 50
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.HeaderText = "Tanker"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.Width = 50
        '
        'DataGridViewTextBoxColumn80
        '
        Me.DataGridViewTextBoxColumn80.HeaderText = "Cargo"
        Me.DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
        Me.DataGridViewTextBoxColumn80.Width = 50
        '
        'DataGridViewTextBoxColumn81
        '
        Me.DataGridViewTextBoxColumn81.HeaderText = "Other"
        Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        Me.DataGridViewTextBoxColumn81.Width = 50
        '
        'btnStatGo
        '
        Me.btnStatGo.Location = New System.Drawing.Point(492, 12)
        Me.btnStatGo.Name = "btnStatGo"
        Me.btnStatGo.Size = New System.Drawing.Size(75, 23)
        Me.btnStatGo.TabIndex = 7
        Me.btnStatGo.Text = "GO"
        Me.btnStatGo.UseVisualStyleBackColor = True
        '
        'grpExtraHide
        '
        Me.grpExtraHide.Controls.Add(Me.btnWpnCt)
        Me.grpExtraHide.Controls.Add(Me.txtCheckResults)
        Me.grpExtraHide.Controls.Add(Me.btnSaveReport)
        Me.grpExtraHide.Controls.Add(Me.btnVclCt)
        Me.grpExtraHide.Controls.Add(Me.btnCheckTextures)
        Me.grpExtraHide.Controls.Add(Me.btnUniCt)
        Me.grpExtraHide.Controls.Add(Me.btnObjCt)
        Me.grpExtraHide.Location = New System.Drawing.Point(984, 12)
        Me.grpExtraHide.Name = "grpExtraHide"
        Me.grpExtraHide.Size = New System.Drawing.Size(590, 407)
        Me.grpExtraHide.TabIndex = 12
        Me.grpExtraHide.TabStop = False
        Me.grpExtraHide.Text = "Hide Me"
        Me.grpExtraHide.Visible = False
        '
        'btnWpnCt
        '
        Me.btnWpnCt.Location = New System.Drawing.Point(16, 19)
        Me.btnWpnCt.Name = "btnWpnCt"
        Me.btnWpnCt.Size = New System.Drawing.Size(120, 21)
        Me.btnWpnCt.TabIndex = 0
        Me.btnWpnCt.Text = "Check Weapon vs CT"
        Me.btnWpnCt.UseVisualStyleBackColor = True
        '
        'txtCheckResults
        '
        Me.txtCheckResults.Location = New System.Drawing.Point(176, 19)
        Me.txtCheckResults.Multiline = True
        Me.txtCheckResults.Name = "txtCheckResults"
        Me.txtCheckResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCheckResults.Size = New System.Drawing.Size(459, 518)
        Me.txtCheckResults.TabIndex = 1
        '
        'btnSaveReport
        '
        Me.btnSaveReport.Location = New System.Drawing.Point(16, 268)
        Me.btnSaveReport.Name = "btnSaveReport"
        Me.btnSaveReport.Size = New System.Drawing.Size(120, 21)
        Me.btnSaveReport.TabIndex = 10
        Me.btnSaveReport.Text = "Save report"
        Me.btnSaveReport.UseVisualStyleBackColor = True
        '
        'btnVclCt
        '
        Me.btnVclCt.Location = New System.Drawing.Point(16, 46)
        Me.btnVclCt.Name = "btnVclCt"
        Me.btnVclCt.Size = New System.Drawing.Size(120, 21)
        Me.btnVclCt.TabIndex = 2
        Me.btnVclCt.Text = "Check Vehicle vs CT"
        Me.btnVclCt.UseVisualStyleBackColor = True
        '
        'btnCheckTextures
        '
        Me.btnCheckTextures.Location = New System.Drawing.Point(16, 231)
        Me.btnCheckTextures.Name = "btnCheckTextures"
        Me.btnCheckTextures.Size = New System.Drawing.Size(120, 21)
        Me.btnCheckTextures.TabIndex = 5
        Me.btnCheckTextures.Text = "Check Textures"
        Me.btnCheckTextures.UseVisualStyleBackColor = True
        '
        'btnUniCt
        '
        Me.btnUniCt.Location = New System.Drawing.Point(16, 73)
        Me.btnUniCt.Name = "btnUniCt"
        Me.btnUniCt.Size = New System.Drawing.Size(120, 21)
        Me.btnUniCt.TabIndex = 3
        Me.btnUniCt.Text = "Check Unit vs CT"
        Me.btnUniCt.UseVisualStyleBackColor = True
        '
        'btnObjCt
        '
        Me.btnObjCt.Location = New System.Drawing.Point(16, 100)
        Me.btnObjCt.Name = "btnObjCt"
        Me.btnObjCt.Size = New System.Drawing.Size(120, 21)
        Me.btnObjCt.TabIndex = 4
        Me.btnObjCt.Text = "Check Obj vs CT"
        Me.btnObjCt.UseVisualStyleBackColor = True
        '
        'tabTactics
        '
        Me.tabTactics.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabTactics.Controls.Add(Me.btnSaveTac)
        Me.tabTactics.Controls.Add(Me.grpTacNaval)
        Me.tabTactics.Controls.Add(Me.grpTacAG)
        Me.tabTactics.Controls.Add(Me.grpTacAA)
        Me.tabTactics.Controls.Add(Me.grpTacNoPlan)
        Me.tabTactics.Location = New System.Drawing.Point(4, 22)
        Me.tabTactics.Name = "tabTactics"
        Me.tabTactics.Size = New System.Drawing.Size(1461, 810)
        Me.tabTactics.TabIndex = 19
        Me.tabTactics.Text = "Tactics"
        '
        'btnSaveTac
        '
        Me.btnSaveTac.Location = New System.Drawing.Point(10, 14)
        Me.btnSaveTac.Name = "btnSaveTac"
        Me.btnSaveTac.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveTac.TabIndex = 1
        Me.btnSaveTac.Text = "Save"
        Me.btnSaveTac.UseVisualStyleBackColor = True
        '
        'grpTacNaval
        '
        Me.grpTacNaval.Controls.Add(Me.dgvTacNaval)
        Me.grpTacNaval.Location = New System.Drawing.Point(107, 499)
        Me.grpTacNaval.Name = "grpTacNaval"
        Me.grpTacNaval.Size = New System.Drawing.Size(1268, 180)
        Me.grpTacNaval.TabIndex = 4
        Me.grpTacNaval.TabStop = False
        Me.grpTacNaval.Text = "Naval"
        '
        'dgvTacNaval
        '
        Me.dgvTacNaval.AllowUserToAddRows = False
        Me.dgvTacNaval.AllowUserToDeleteRows = False
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacNaval.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvTacNaval.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTacNaval.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmTacNAVNr, Me.clmTacNAVID, Me.clmTacNAVName, Me.clmTacNAVTeam, Me.DataGridViewTextBoxColumn109, Me.DataGridViewTextBoxColumn110, Me.DataGridViewTextBoxColumn111, Me.DataGridViewTextBoxColumn112, Me.DataGridViewTextBoxColumn113, Me.DataGridViewTextBoxColumn114, Me.DataGridViewTextBoxColumn115, Me.DataGridViewTextBoxColumn116, Me.DataGridViewTextBoxColumn117, Me.DataGridViewTextBoxColumn118, Me.DataGridViewTextBoxColumn119, Me.DataGridViewTextBoxColumn120, Me.DataGridViewTextBoxColumn121, Me.DataGridViewTextBoxColumn122, Me.DataGridViewTextBoxColumn123, Me.DataGridViewTextBoxColumn124, Me.DataGridViewTextBoxColumn125, Me.DataGridViewTextBoxColumn126, Me.DataGridViewTextBoxColumn127, Me.DataGridViewTextBoxColumn128, Me.DataGridViewTextBoxColumn129})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTacNaval.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgvTacNaval.Location = New System.Drawing.Point(6, 19)
        Me.dgvTacNaval.Name = "dgvTacNaval"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacNaval.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvTacNaval.RowHeadersVisible = False
        Me.dgvTacNaval.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTacNaval.Size = New System.Drawing.Size(1242, 150)
        Me.dgvTacNaval.TabIndex = 1
        '
        'clmTacNAVNr
        '
        Me.clmTacNAVNr.HeaderText = "Nr"
        Me.clmTacNAVNr.Name = "clmTacNAVNr"
        Me.clmTacNAVNr.Width = 40
        '
        'clmTacNAVID
        '
        Me.clmTacNAVID.HeaderText = "ID"
        Me.clmTacNAVID.Name = "clmTacNAVID"
        Me.clmTacNAVID.Width = 40
        '
        'clmTacNAVName
        '
        Me.clmTacNAVName.HeaderText = "Name"
        Me.clmTacNAVName.Name = "clmTacNAVName"
        Me.clmTacNAVName.Width = 180
        '
        'clmTacNAVTeam
        '
        Me.clmTacNAVTeam.HeaderText = "Team"
        Me.clmTacNAVTeam.Name = "clmTacNAVTeam"
        '
        'DataGridViewTextBoxColumn109
        '
        Me.DataGridViewTextBoxColumn109.HeaderText = "Domain"
        Me.DataGridViewTextBoxColumn109.Name = "DataGridViewTextBoxColumn109"
        '
        'DataGridViewTextBoxColumn110
        '
        Me.DataGridViewTextBoxColumn110.HeaderText = "UnitType"
        Me.DataGridViewTextBoxColumn110.Name = "DataGridViewTextBoxColumn110"
        '
        'DataGridViewTextBoxColumn111
        '
        Me.DataGridViewTextBoxColumn111.HeaderText = "MinRngToDest"
        Me.DataGridViewTextBoxColumn111.Name = "DataGridViewTextBoxColumn111"
        '
        'DataGridViewTextBoxColumn112
        '
        Me.DataGridViewTextBoxColumn112.HeaderText = "MaxRngToDest"
        Me.DataGridViewTextBoxColumn112.Name = "DataGridViewTextBoxColumn112"
        '
        'DataGridViewTextBoxColumn113
        '
        Me.DataGridViewTextBoxColumn113.HeaderText = "DistToFront"
        Me.DataGridViewTextBoxColumn113.Name = "DataGridViewTextBoxColumn113"
        '
        'DataGridViewTextBoxColumn114
        '
        Me.DataGridViewTextBoxColumn114.HeaderText = "ActionList"
        Me.DataGridViewTextBoxColumn114.Name = "DataGridViewTextBoxColumn114"
        '
        'DataGridViewTextBoxColumn115
        '
        Me.DataGridViewTextBoxColumn115.HeaderText = "Broken"
        Me.DataGridViewTextBoxColumn115.Name = "DataGridViewTextBoxColumn115"
        '
        'DataGridViewTextBoxColumn116
        '
        Me.DataGridViewTextBoxColumn116.HeaderText = "Engaged"
        Me.DataGridViewTextBoxColumn116.Name = "DataGridViewTextBoxColumn116"
        '
        'DataGridViewTextBoxColumn117
        '
        Me.DataGridViewTextBoxColumn117.HeaderText = "Combat"
        Me.DataGridViewTextBoxColumn117.Name = "DataGridViewTextBoxColumn117"
        '
        'DataGridViewTextBoxColumn118
        '
        Me.DataGridViewTextBoxColumn118.HeaderText = "Losses"
        Me.DataGridViewTextBoxColumn118.Name = "DataGridViewTextBoxColumn118"
        '
        'DataGridViewTextBoxColumn119
        '
        Me.DataGridViewTextBoxColumn119.HeaderText = "Retreating"
        Me.DataGridViewTextBoxColumn119.Name = "DataGridViewTextBoxColumn119"
        '
        'DataGridViewTextBoxColumn120
        '
        Me.DataGridViewTextBoxColumn120.HeaderText = "Owned"
        Me.DataGridViewTextBoxColumn120.Name = "DataGridViewTextBoxColumn120"
        '
        'DataGridViewTextBoxColumn121
        '
        Me.DataGridViewTextBoxColumn121.HeaderText = "Airborne"
        Me.DataGridViewTextBoxColumn121.Name = "DataGridViewTextBoxColumn121"
        '
        'DataGridViewTextBoxColumn122
        '
        Me.DataGridViewTextBoxColumn122.HeaderText = "Marine"
        Me.DataGridViewTextBoxColumn122.Name = "DataGridViewTextBoxColumn122"
        '
        'DataGridViewTextBoxColumn123
        '
        Me.DataGridViewTextBoxColumn123.HeaderText = "MinOdds"
        Me.DataGridViewTextBoxColumn123.Name = "DataGridViewTextBoxColumn123"
        '
        'DataGridViewTextBoxColumn124
        '
        Me.DataGridViewTextBoxColumn124.HeaderText = "Role"
        Me.DataGridViewTextBoxColumn124.Name = "DataGridViewTextBoxColumn124"
        '
        'DataGridViewTextBoxColumn125
        '
        Me.DataGridViewTextBoxColumn125.HeaderText = "Fuel"
        Me.DataGridViewTextBoxColumn125.Name = "DataGridViewTextBoxColumn125"
        '
        'DataGridViewTextBoxColumn126
        '
        Me.DataGridViewTextBoxColumn126.HeaderText = "Weapons"
        Me.DataGridViewTextBoxColumn126.Name = "DataGridViewTextBoxColumn126"
        '
        'DataGridViewTextBoxColumn127
        '
        Me.DataGridViewTextBoxColumn127.HeaderText = "Priority"
        Me.DataGridViewTextBoxColumn127.Name = "DataGridViewTextBoxColumn127"
        '
        'DataGridViewTextBoxColumn128
        '
        Me.DataGridViewTextBoxColumn128.HeaderText = "Formation"
        Me.DataGridViewTextBoxColumn128.Name = "DataGridViewTextBoxColumn128"
        '
        'DataGridViewTextBoxColumn129
        '
        Me.DataGridViewTextBoxColumn129.HeaderText = "Special"
        Me.DataGridViewTextBoxColumn129.Name = "DataGridViewTextBoxColumn129"
        '
        'grpTacAG
        '
        Me.grpTacAG.Controls.Add(Me.dgvTacAG)
        Me.grpTacAG.Location = New System.Drawing.Point(107, 303)
        Me.grpTacAG.Name = "grpTacAG"
        Me.grpTacAG.Size = New System.Drawing.Size(1268, 190)
        Me.grpTacAG.TabIndex = 3
        Me.grpTacAG.TabStop = False
        Me.grpTacAG.Text = "A-G"
        '
        'dgvTacAG
        '
        Me.dgvTacAG.AllowUserToAddRows = False
        Me.dgvTacAG.AllowUserToDeleteRows = False
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacAG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvTacAG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTacAG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmTacAGNr, Me.clmTacAGID, Me.clmTacAGName, Me.clmTacAGTeam, Me.DataGridViewTextBoxColumn84, Me.DataGridViewTextBoxColumn85, Me.DataGridViewTextBoxColumn86, Me.DataGridViewTextBoxColumn87, Me.DataGridViewTextBoxColumn88, Me.DataGridViewTextBoxColumn89, Me.DataGridViewTextBoxColumn90, Me.DataGridViewTextBoxColumn91, Me.DataGridViewTextBoxColumn92, Me.DataGridViewTextBoxColumn93, Me.DataGridViewTextBoxColumn94, Me.DataGridViewTextBoxColumn95, Me.DataGridViewTextBoxColumn96, Me.DataGridViewTextBoxColumn97, Me.DataGridViewTextBoxColumn98, Me.DataGridViewTextBoxColumn99, Me.DataGridViewTextBoxColumn100, Me.DataGridViewTextBoxColumn101, Me.DataGridViewTextBoxColumn102, Me.DataGridViewTextBoxColumn103, Me.DataGridViewTextBoxColumn104})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTacAG.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvTacAG.Location = New System.Drawing.Point(6, 19)
        Me.dgvTacAG.Name = "dgvTacAG"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacAG.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvTacAG.RowHeadersVisible = False
        Me.dgvTacAG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTacAG.Size = New System.Drawing.Size(1242, 165)
        Me.dgvTacAG.TabIndex = 1
        '
        'clmTacAGNr
        '
        Me.clmTacAGNr.HeaderText = "Nr"
        Me.clmTacAGNr.Name = "clmTacAGNr"
        Me.clmTacAGNr.Width = 40
        '
        'clmTacAGID
        '
        Me.clmTacAGID.HeaderText = "ID"
        Me.clmTacAGID.Name = "clmTacAGID"
        Me.clmTacAGID.Width = 40
        '
        'clmTacAGName
        '
        Me.clmTacAGName.HeaderText = "Name"
        Me.clmTacAGName.Name = "clmTacAGName"
        Me.clmTacAGName.Width = 180
        '
        'clmTacAGTeam
        '
        Me.clmTacAGTeam.HeaderText = "Team"
        Me.clmTacAGTeam.Name = "clmTacAGTeam"
        '
        'DataGridViewTextBoxColumn84
        '
        Me.DataGridViewTextBoxColumn84.HeaderText = "Domain"
        Me.DataGridViewTextBoxColumn84.Name = "DataGridViewTextBoxColumn84"
        '
        'DataGridViewTextBoxColumn85
        '
        Me.DataGridViewTextBoxColumn85.HeaderText = "UnitType"
        Me.DataGridViewTextBoxColumn85.Name = "DataGridViewTextBoxColumn85"
        '
        'DataGridViewTextBoxColumn86
        '
        Me.DataGridViewTextBoxColumn86.HeaderText = "MinRngToDest"
        Me.DataGridViewTextBoxColumn86.Name = "DataGridViewTextBoxColumn86"
        '
        'DataGridViewTextBoxColumn87
        '
        Me.DataGridViewTextBoxColumn87.HeaderText = "MaxRngToDest"
        Me.DataGridViewTextBoxColumn87.Name = "DataGridViewTextBoxColumn87"
        '
        'DataGridViewTextBoxColumn88
        '
        Me.DataGridViewTextBoxColumn88.HeaderText = "DistToFront"
        Me.DataGridViewTextBoxColumn88.Name = "DataGridViewTextBoxColumn88"
        '
        'DataGridViewTextBoxColumn89
        '
        Me.DataGridViewTextBoxColumn89.HeaderText = "ActionList"
        Me.DataGridViewTextBoxColumn89.Name = "DataGridViewTextBoxColumn89"
        '
        'DataGridViewTextBoxColumn90
        '
        Me.DataGridViewTextBoxColumn90.HeaderText = "Broken"
        Me.DataGridViewTextBoxColumn90.Name = "DataGridViewTextBoxColumn90"
        '
        'DataGridViewTextBoxColumn91
        '
        Me.DataGridViewTextBoxColumn91.HeaderText = "Engaged"
        Me.DataGridViewTextBoxColumn91.Name = "DataGridViewTextBoxColumn91"
        '
        'DataGridViewTextBoxColumn92
        '
        Me.DataGridViewTextBoxColumn92.HeaderText = "Combat"
        Me.DataGridViewTextBoxColumn92.Name = "DataGridViewTextBoxColumn92"
        '
        'DataGridViewTextBoxColumn93
        '
        Me.DataGridViewTextBoxColumn93.HeaderText = "Losses"
        Me.DataGridViewTextBoxColumn93.Name = "DataGridViewTextBoxColumn93"
        '
        'DataGridViewTextBoxColumn94
        '
        Me.DataGridViewTextBoxColumn94.HeaderText = "Retreating"
        Me.DataGridViewTextBoxColumn94.Name = "DataGridViewTextBoxColumn94"
        '
        'DataGridViewTextBoxColumn95
        '
        Me.DataGridViewTextBoxColumn95.HeaderText = "Owned"
        Me.DataGridViewTextBoxColumn95.Name = "DataGridViewTextBoxColumn95"
        '
        'DataGridViewTextBoxColumn96
        '
        Me.DataGridViewTextBoxColumn96.HeaderText = "Airborne"
        Me.DataGridViewTextBoxColumn96.Name = "DataGridViewTextBoxColumn96"
        '
        'DataGridViewTextBoxColumn97
        '
        Me.DataGridViewTextBoxColumn97.HeaderText = "Marine"
        Me.DataGridViewTextBoxColumn97.Name = "DataGridViewTextBoxColumn97"
        '
        'DataGridViewTextBoxColumn98
        '
        Me.DataGridViewTextBoxColumn98.HeaderText = "MinOdds"
        Me.DataGridViewTextBoxColumn98.Name = "DataGridViewTextBoxColumn98"
        '
        'DataGridViewTextBoxColumn99
        '
        Me.DataGridViewTextBoxColumn99.HeaderText = "Role"
        Me.DataGridViewTextBoxColumn99.Name = "DataGridViewTextBoxColumn99"
        '
        'DataGridViewTextBoxColumn100
        '
        Me.DataGridViewTextBoxColumn100.HeaderText = "Fuel"
        Me.DataGridViewTextBoxColumn100.Name = "DataGridViewTextBoxColumn100"
        '
        'DataGridViewTextBoxColumn101
        '
        Me.DataGridViewTextBoxColumn101.HeaderText = "Weapons"
        Me.DataGridViewTextBoxColumn101.Name = "DataGridViewTextBoxColumn101"
        '
        'DataGridViewTextBoxColumn102
        '
        Me.DataGridViewTextBoxColumn102.HeaderText = "Priority"
        Me.DataGridViewTextBoxColumn102.Name = "DataGridViewTextBoxColumn102"
        '
        'DataGridViewTextBoxColumn103
        '
        Me.DataGridViewTextBoxColumn103.HeaderText = "Formation"
        Me.DataGridViewTextBoxColumn103.Name = "DataGridViewTextBoxColumn103"
        '
        'DataGridViewTextBoxColumn104
        '
        Me.DataGridViewTextBoxColumn104.HeaderText = "Special"
        Me.DataGridViewTextBoxColumn104.Name = "DataGridViewTextBoxColumn104"
        '
        'grpTacAA
        '
        Me.grpTacAA.Controls.Add(Me.dgvTacAA)
        Me.grpTacAA.Location = New System.Drawing.Point(107, 107)
        Me.grpTacAA.Name = "grpTacAA"
        Me.grpTacAA.Size = New System.Drawing.Size(1268, 190)
        Me.grpTacAA.TabIndex = 2
        Me.grpTacAA.TabStop = False
        Me.grpTacAA.Text = "A-A"
        '
        'dgvTacAA
        '
        Me.dgvTacAA.AllowUserToAddRows = False
        Me.dgvTacAA.AllowUserToDeleteRows = False
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacAA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvTacAA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTacAA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmTacAANr, Me.clmTacAAID, Me.clmTacAAName, Me.clmTacAATeam, Me.clmTacAADomain, Me.clmTacAAUnitType, Me.clmTacAAMinRngToDest, Me.clmTacAAMaxRngToDest, Me.clmTacAADistToFront, Me.clmTacAAActionList, Me.clmTacAABroken, Me.clmTacAAEngaged, Me.clmTacAACombat, Me.clmTacAALosses, Me.clmTacAARetreating, Me.clmTacAAOwned, Me.clmTacAAAirborne, Me.clmTacAAMarine, Me.clmTacAAMinOdds, Me.clmTacAARole, Me.clmTacAAFuel, Me.clmTacAAWeapons, Me.clmTacAAPriority, Me.clmTacAAFormation, Me.clmTacAASpecial})
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTacAA.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgvTacAA.Location = New System.Drawing.Point(6, 19)
        Me.dgvTacAA.Name = "dgvTacAA"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTacAA.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dgvTacAA.RowHeadersVisible = False
        Me.dgvTacAA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTacAA.Size = New System.Drawing.Size(1242, 165)
        Me.dgvTacAA.TabIndex = 0
        '
        'clmTacAANr
        '
        Me.clmTacAANr.HeaderText = "Nr"
        Me.clmTacAANr.Name = "clmTacAANr"
        Me.clmTacAANr.Width = 40
        '
        'clmTacAAID
        '
        Me.clmTacAAID.HeaderText = "ID"
    End Sub

End Class
End Namespace
