Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsLoadout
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
        Me.components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvLoadOut = New System.Windows.Forms.DataGridView()
        Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.tltPylon = New System.Windows.Forms.ToolTip(Me.components)
        Me.tltRack = New System.Windows.Forms.ToolTip(Me.components)
        Me.tltWpnID = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblEmptyWeight = New System.Windows.Forms.Label()
        Me.lblEmptyW = New System.Windows.Forms.Label()
        Me.lblLoadW = New System.Windows.Forms.Label()
        Me.lblLoad = New System.Windows.Forms.Label()
        Me.lblFuelW = New System.Windows.Forms.Label()
        Me.lblFuel = New System.Windows.Forms.Label()
        Me.lblGrossW = New System.Windows.Forms.Label()
        Me.lblGross = New System.Windows.Forms.Label()
        Me.lblDragVal = New System.Windows.Forms.Label()
        Me.lblDrag = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblMaxW = New System.Windows.Forms.Label()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblAC = New System.Windows.Forms.Label()
        Me.lblFLL = New System.Windows.Forms.Label()
        Me.lblECM = New System.Windows.Forms.Label()
        Me.lblAG = New System.Windows.Forms.Label()
        Me.lblAA = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblLead = New System.Windows.Forms.Label()
        Me.lblWing = New System.Windows.Forms.Label()
        Me.lblElmLead = New System.Windows.Forms.Label()
        Me.lblElmWing = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grpWeights = New System.Windows.Forms.GroupBox()
        Me.grpLoad = New System.Windows.Forms.GroupBox()
        CType(Me.dgvLoadOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWeights.SuspendLayout()
        Me.grpLoad.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvLoadOut
        '
        Me.dgvLoadOut.AllowUserToAddRows = False
        Me.dgvLoadOut.AllowUserToDeleteRows = False
        Me.dgvLoadOut.AllowUserToResizeColumns = False
        Me.dgvLoadOut.AllowUserToResizeRows = False
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvLoadOut.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvLoadOut.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvLoadOut.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvLoadOut.BackgroundColor = System.Drawing.Color.White
        Me.dgvLoadOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvLoadOut.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLoadOut.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvLoadOut.ColumnHeadersHeight = 32
        Me.dgvLoadOut.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvLoadOut.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmName, Me.QTY, Me.clm15, Me.clm14, Me.clm13, Me.clm12, Me.clm11, Me.clm10, Me.clm9, Me.clm8, Me.clm7, Me.clm6, Me.clm5, Me.clm4, Me.clm3, Me.clm2, Me.clm1, Me.Column10, Me.Column11})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLoadOut.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvLoadOut.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvLoadOut.GridColor = System.Drawing.Color.Black
        Me.dgvLoadOut.Location = New System.Drawing.Point(17, 188)
        Me.dgvLoadOut.MultiSelect = False
        Me.dgvLoadOut.Name = "dgvLoadOut"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLoadOut.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvLoadOut.RowHeadersWidth = 4
        Me.dgvLoadOut.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvLoadOut.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvLoadOut.RowTemplate.Height = 32
        Me.dgvLoadOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvLoadOut.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvLoadOut.Size = New System.Drawing.Size(1441, 637)
        Me.dgvLoadOut.TabIndex = 33
        '
        'clmName
        '
        Me.clmName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.clmName.DefaultCellStyle = DataGridViewCellStyle16
        Me.clmName.HeaderText = "Name"
        Me.clmName.MaxInputLength = 20
        Me.clmName.Name = "clmName"
        Me.clmName.Width = 300
        '
        'QTY
        '
        Me.QTY.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.QTY.DefaultCellStyle = DataGridViewCellStyle17
        Me.QTY.HeaderText = "QTY"
        Me.QTY.Name = "QTY"
        Me.QTY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QTY.Width = 60
        '
        'clm15
        '
        Me.clm15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm15.DefaultCellStyle = DataGridViewCellStyle18
        Me.clm15.HeaderText = "15"
        Me.clm15.MaxInputLength = 1
        Me.clm15.Name = "clm15"
        Me.clm15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm15.Width = 70
        '
        'clm14
        '
        Me.clm14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm14.DefaultCellStyle = DataGridViewCellStyle19
        Me.clm14.HeaderText = "14"
        Me.clm14.MaxInputLength = 1
        Me.clm14.Name = "clm14"
        Me.clm14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm14.Width = 70
        '
        'clm13
        '
        Me.clm13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm13.DefaultCellStyle = DataGridViewCellStyle20
        Me.clm13.HeaderText = "13"
        Me.clm13.MaxInputLength = 1
        Me.clm13.Name = "clm13"
        Me.clm13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm13.Width = 70
        '
        'clm12
        '
        Me.clm12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm12.DefaultCellStyle = DataGridViewCellStyle21
        Me.clm12.HeaderText = "12"
        Me.clm12.MaxInputLength = 1
        Me.clm12.Name = "clm12"
        Me.clm12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm12.Width = 70
        '
        'clm11
        '
        Me.clm11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm11.DefaultCellStyle = DataGridViewCellStyle22
        Me.clm11.HeaderText = "11"
        Me.clm11.MaxInputLength = 1
        Me.clm11.Name = "clm11"
        Me.clm11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm11.Width = 70
        '
        'clm10
        '
        Me.clm10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm10.DefaultCellStyle = DataGridViewCellStyle23
        Me.clm10.HeaderText = "10"
        Me.clm10.MaxInputLength = 1
        Me.clm10.Name = "clm10"
        Me.clm10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm10.Width = 70
        '
        'clm9
        '
        Me.clm9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm9.DefaultCellStyle = DataGridViewCellStyle24
        Me.clm9.HeaderText = "9"
        Me.clm9.MaxInputLength = 1
        Me.clm9.Name = "clm9"
        Me.clm9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm9.Width = 70
        '
        'clm8
        '
        Me.clm8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm8.DefaultCellStyle = DataGridViewCellStyle25
        Me.clm8.HeaderText = "8"
        Me.clm8.MaxInputLength = 1
        Me.clm8.Name = "clm8"
        Me.clm8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm8.Width = 70
        '
        'clm7
        '
        Me.clm7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.clm7.DefaultCellStyle = DataGridViewCellStyle1
        Me.clm7.HeaderText = "7"
        Me.clm7.MaxInputLength = 1
        Me.clm7.Name = "clm7"
        Me.clm7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clm7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clm7.Width = 70
        '
        'clm6
        '
        Me.clm6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm6.DefaultCellStyle = DataGridViewCellStyle2
        Me.clm6.HeaderText = "6"
        Me.clm6.Name = "clm6"
        Me.clm6.Width = 70
        '
        'clm5
        '
        Me.clm5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm5.DefaultCellStyle = DataGridViewCellStyle3
        Me.clm5.HeaderText = "5"
        Me.clm5.Name = "clm5"
        Me.clm5.Width = 70
        '
        'clm4
        '
        Me.clm4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm4.DefaultCellStyle = DataGridViewCellStyle4
        Me.clm4.HeaderText = "4"
        Me.clm4.Name = "clm4"
        Me.clm4.Width = 70
        '
        'clm3
        '
        Me.clm3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm3.DefaultCellStyle = DataGridViewCellStyle5
        Me.clm3.HeaderText = "3"
        Me.clm3.Name = "clm3"
        Me.clm3.Width = 70
        '
        'clm2
        '
        Me.clm2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm2.DefaultCellStyle = DataGridViewCellStyle6
        Me.clm2.HeaderText = "2"
        Me.clm2.Name = "clm2"
        Me.clm2.Width = 70
        '
        'clm1
        '
        Me.clm1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clm1.DefaultCellStyle = DataGridViewCellStyle7
        Me.clm1.HeaderText = "1"
        Me.clm1.Name = "clm1"
        Me.clm1.Width = 70
        '
        'Column10
        '
        Me.Column10.HeaderText = "WpnID"
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Visible = False
        Me.Column10.Width = 83
        '
        'Column11
        '
        Me.Column11.HeaderText = "StoresListID"
        Me.Column11.Name = "Column11"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Visible = False
        Me.Column11.Width = 139
        '
        'cboType
        '
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"Loadout", "A-A", "A-G", "Other", "All"})
        Me.cboType.Location = New System.Drawing.Point(17, 158)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(203, 28)
        Me.cboType.TabIndex = 34
        '
        'lblEmptyWeight
        '
        Me.lblEmptyWeight.AutoSize = True
        Me.lblEmptyWeight.Location = New System.Drawing.Point(15, 27)
        Me.lblEmptyWeight.Name = "lblEmptyWeight"
        Me.lblEmptyWeight.Size = New System.Drawing.Size(39, 13)
        Me.lblEmptyWeight.TabIndex = 83
        Me.lblEmptyWeight.Text = "Empty:"
        '
        'lblEmptyW
        '
        Me.lblEmptyW.Location = New System.Drawing.Point(60, 27)
        Me.lblEmptyW.Name = "lblEmptyW"
        Me.lblEmptyW.Size = New System.Drawing.Size(50, 14)
        Me.lblEmptyW.TabIndex = 84
        Me.lblEmptyW.Text = "35000"
        Me.lblEmptyW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLoadW
        '
        Me.lblLoadW.Location = New System.Drawing.Point(60, 45)
        Me.lblLoadW.Name = "lblLoadW"
        Me.lblLoadW.Size = New System.Drawing.Size(50, 14)
        Me.lblLoadW.TabIndex = 86
        Me.lblLoadW.Text = "5000"
        Me.lblLoadW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Location = New System.Drawing.Point(15, 45)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(34, 13)
        Me.lblLoad.TabIndex = 85
        Me.lblLoad.Text = "Load:"
        '
        'lblFuelW
        '
        Me.lblFuelW.Location = New System.Drawing.Point(60, 62)
        Me.lblFuelW.Name = "lblFuelW"
        Me.lblFuelW.Size = New System.Drawing.Size(50, 14)
        Me.lblFuelW.TabIndex = 88
        Me.lblFuelW.Text = "7000"
        Me.lblFuelW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuel
        '
        Me.lblFuel.AutoSize = True
        Me.lblFuel.Location = New System.Drawing.Point(15, 62)
        Me.lblFuel.Name = "lblFuel"
        Me.lblFuel.Size = New System.Drawing.Size(30, 13)
        Me.lblFuel.TabIndex = 87
        Me.lblFuel.Text = "Fuel:"
        '
        'lblGrossW
        '
        Me.lblGrossW.Location = New System.Drawing.Point(60, 79)
        Me.lblGrossW.Name = "lblGrossW"
        Me.lblGrossW.Size = New System.Drawing.Size(50, 14)
        Me.lblGrossW.TabIndex = 90
        Me.lblGrossW.Text = "40000"
        Me.lblGrossW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGross
        '
        Me.lblGross.AutoSize = True
        Me.lblGross.Location = New System.Drawing.Point(15, 79)
        Me.lblGross.Name = "lblGross"
        Me.lblGross.Size = New System.Drawing.Size(37, 13)
        Me.lblGross.TabIndex = 89
        Me.lblGross.Text = "Gross:"
        '
        'lblDragVal
        '
        Me.lblDragVal.Location = New System.Drawing.Point(60, 116)
        Me.lblDragVal.Name = "lblDragVal"
        Me.lblDragVal.Size = New System.Drawing.Size(50, 14)
        Me.lblDragVal.TabIndex = 93
        Me.lblDragVal.Text = "100"
        Me.lblDragVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDrag
        '
        Me.lblDrag.AutoSize = True
        Me.lblDrag.Location = New System.Drawing.Point(15, 116)
        Me.lblDrag.Name = "lblDrag"
        Me.lblDrag.Size = New System.Drawing.Size(33, 13)
        Me.lblDrag.TabIndex = 92
        Me.lblDrag.Text = "Drag:"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(237, 158)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(117, 23)
        Me.btnClear.TabIndex = 94
        Me.btnClear.Text = "Clear Loadout"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblMaxW
        '
        Me.lblMaxW.Location = New System.Drawing.Point(60, 97)
        Me.lblMaxW.Name = "lblMaxW"
        Me.lblMaxW.Size = New System.Drawing.Size(50, 14)
        Me.lblMaxW.TabIndex = 96
        Me.lblMaxW.Text = "40000"
        Me.lblMaxW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Location = New System.Drawing.Point(15, 97)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(30, 13)
        Me.lblMax.TabIndex = 95
        Me.lblMax.Text = "Max:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(709, 158)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 98
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblAC
        '
        Me.lblAC.AutoSize = True
        Me.lblAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC.Location = New System.Drawing.Point(12, 19)
        Me.lblAC.Name = "lblAC"
        Me.lblAC.Size = New System.Drawing.Size(88, 25)
        Me.lblAC.TabIndex = 99
        Me.lblAC.Text = "Aircraft"
        '
        'lblFLL
        '
        Me.lblFLL.Location = New System.Drawing.Point(7, 92)
        Me.lblFLL.Name = "lblFLL"
        Me.lblFLL.Size = New System.Drawing.Size(228, 13)
        Me.lblFLL.TabIndex = 106
        Me.lblFLL.Text = "Fuel:"
        '
        'lblECM
        '
        Me.lblECM.Location = New System.Drawing.Point(7, 67)
        Me.lblECM.Name = "lblECM"
        Me.lblECM.Size = New System.Drawing.Size(228, 13)
        Me.lblECM.TabIndex = 105
        Me.lblECM.Text = "ECM:"
        '
        'lblAG
        '
        Me.lblAG.Location = New System.Drawing.Point(7, 41)
        Me.lblAG.Name = "lblAG"
        Me.lblAG.Size = New System.Drawing.Size(228, 13)
        Me.lblAG.TabIndex = 104
        Me.lblAG.Text = "AG:"
        '
        'lblAA
        '
        Me.lblAA.Location = New System.Drawing.Point(7, 19)
        Me.lblAA.Name = "lblAA"
        Me.lblAA.Size = New System.Drawing.Size(228, 13)
        Me.lblAA.TabIndex = 103
        Me.lblAA.Text = "AA:"
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(812, 153)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 28)
        Me.btnApply.TabIndex = 136
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblLead
        '
        Me.lblLead.BackColor = System.Drawing.Color.Gainsboro
        Me.lblLead.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLead.Location = New System.Drawing.Point(86, 69)
        Me.lblLead.Name = "lblLead"
        Me.lblLead.Size = New System.Drawing.Size(200, 46)
        Me.lblLead.TabIndex = 137
        Me.lblLead.Text = "1. LEAD"
        Me.lblLead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWing
        '
        Me.lblWing.BackColor = System.Drawing.Color.Gainsboro
        Me.lblWing.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWing.Location = New System.Drawing.Point(296, 69)
        Me.lblWing.Name = "lblWing"
        Me.lblWing.Size = New System.Drawing.Size(200, 46)
        Me.lblWing.TabIndex = 138
        Me.lblWing.Text = "2. WING"
        Me.lblWing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblElmLead
        '
        Me.lblElmLead.BackColor = System.Drawing.Color.Gainsboro
        Me.lblElmLead.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElmLead.Location = New System.Drawing.Point(502, 69)
        Me.lblElmLead.Name = "lblElmLead"
        Me.lblElmLead.Size = New System.Drawing.Size(200, 46)
        Me.lblElmLead.TabIndex = 139
        Me.lblElmLead.Text = "3. ELM LEAD"
        Me.lblElmLead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblElmWing
        '
        Me.lblElmWing.BackColor = System.Drawing.Color.Gainsboro
        Me.lblElmWing.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElmWing.Location = New System.Drawing.Point(708, 69)
        Me.lblElmWing.Name = "lblElmWing"
        Me.lblElmWing.Size = New System.Drawing.Size(200, 46)
        Me.lblElmWing.TabIndex = 140
        Me.lblElmWing.Text = "4. WING"
        Me.lblElmWing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(371, 126)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(307, 32)
        Me.lblInfo.TabIndex = 141
        Me.lblInfo.Text = "In case you have multiple pilots selected, the loadout of most important pilot is " & _
    "shown"
        '
        'grpWeights
        '
        Me.grpWeights.Controls.Add(Me.lblEmptyWeight)
        Me.grpWeights.Controls.Add(Me.lblEmptyW)
        Me.grpWeights.Controls.Add(Me.lblLoad)
        Me.grpWeights.Controls.Add(Me.lblLoadW)
        Me.grpWeights.Controls.Add(Me.lblFuel)
        Me.grpWeights.Controls.Add(Me.lblFuelW)
        Me.grpWeights.Controls.Add(Me.lblGross)
        Me.grpWeights.Controls.Add(Me.lblGrossW)
        Me.grpWeights.Controls.Add(Me.lblDrag)
        Me.grpWeights.Controls.Add(Me.lblDragVal)
        Me.grpWeights.Controls.Add(Me.lblMax)
        Me.grpWeights.Controls.Add(Me.lblMaxW)
        Me.grpWeights.Location = New System.Drawing.Point(1156, 19)
        Me.grpWeights.Name = "grpWeights"
        Me.grpWeights.Size = New System.Drawing.Size(154, 149)
        Me.grpWeights.TabIndex = 142
        Me.grpWeights.TabStop = False
        Me.grpWeights.Text = "Weights"
        Me.grpWeights.Visible = False
        '
        'grpLoad
        '
        Me.grpLoad.Controls.Add(Me.lblAA)
        Me.grpLoad.Controls.Add(Me.lblAG)
        Me.grpLoad.Controls.Add(Me.lblECM)
        Me.grpLoad.Controls.Add(Me.lblFLL)
        Me.grpLoad.Location = New System.Drawing.Point(946, 19)
        Me.grpLoad.Name = "grpLoad"
        Me.grpLoad.Size = New System.Drawing.Size(191, 118)
        Me.grpLoad.TabIndex = 143
        Me.grpLoad.TabStop = False
        Me.grpLoad.Text = "Load"
        Me.grpLoad.Visible = False
        '
        'fclsLoadout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1470, 837)
        Me.Controls.Add(Me.grpLoad)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblElmWing)
        Me.Controls.Add(Me.lblElmLead)
        Me.Controls.Add(Me.lblWing)
        Me.Controls.Add(Me.lblLead)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.dgvLoadOut)
        Me.Controls.Add(Me.lblAC)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.grpWeights)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsLoadout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Loadout"
        CType(Me.dgvLoadOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWeights.ResumeLayout(False)
        Me.grpWeights.PerformLayout()
        Me.grpLoad.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvLoadOut As System.Windows.Forms.DataGridView
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents tltPylon As System.Windows.Forms.ToolTip
    Friend WithEvents tltRack As System.Windows.Forms.ToolTip
    Friend WithEvents tltWpnID As System.Windows.Forms.ToolTip
    Friend WithEvents lblEmptyWeight As System.Windows.Forms.Label
    Friend WithEvents lblEmptyW As System.Windows.Forms.Label
    Friend WithEvents lblLoadW As System.Windows.Forms.Label
    Friend WithEvents lblLoad As System.Windows.Forms.Label
    Friend WithEvents lblFuelW As System.Windows.Forms.Label
    Friend WithEvents lblFuel As System.Windows.Forms.Label
    Friend WithEvents lblGrossW As System.Windows.Forms.Label
    Friend WithEvents lblGross As System.Windows.Forms.Label
    Friend WithEvents lblDragVal As System.Windows.Forms.Label
    Friend WithEvents lblDrag As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblMaxW As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblAC As System.Windows.Forms.Label
    Friend WithEvents lblFLL As System.Windows.Forms.Label
    Friend WithEvents lblECM As System.Windows.Forms.Label
    Friend WithEvents lblAG As System.Windows.Forms.Label
    Friend WithEvents lblAA As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblLead As System.Windows.Forms.Label
    Friend WithEvents lblWing As System.Windows.Forms.Label
    Friend WithEvents lblElmLead As System.Windows.Forms.Label
    Friend WithEvents lblElmWing As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grpWeights As System.Windows.Forms.GroupBox
    Friend WithEvents grpLoad As System.Windows.Forms.GroupBox
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clm1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
