Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsTaskForce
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblName = New System.Windows.Forms.Label()
        Me.dgvRoster = New System.Windows.Forms.DataGridView()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Roster = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Active = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtRoster = New System.Windows.Forms.TextBox()
        Me.lblRoster = New System.Windows.Forms.Label()
        Me.txtUnitName = New System.Windows.Forms.TextBox()
        Me.lblUnitName = New System.Windows.Forms.Label()
        Me.txtSpotTime = New System.Windows.Forms.TextBox()
        Me.lblSpotTime = New System.Windows.Forms.Label()
        Me.txtSpotted = New System.Windows.Forms.TextBox()
        Me.lblSpotted = New System.Windows.Forms.Label()
        Me.txtZ = New System.Windows.Forms.TextBox()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.cboOrders = New System.Windows.Forms.ComboBox()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.txtSupply = New System.Windows.Forms.TextBox()
        Me.lblSupply = New System.Windows.Forms.Label()
        Me.dgvWpt = New System.Windows.Forms.DataGridView()
        Me.WptNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RouteAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Speed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Arrive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Depart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Formation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblMaxRoster = New System.Windows.Forms.Label()
        Me.grpChange = New System.Windows.Forms.GroupBox()
        Me.btnMaxRoster = New System.Windows.Forms.Button()
        Me.lblTypeName = New System.Windows.Forms.Label()
        Me.grpInformation = New System.Windows.Forms.GroupBox()
        Me.btnSpot = New System.Windows.Forms.Button()
        Me.btnUnSpot = New System.Windows.Forms.Button()
        Me.btnAdvOptions = New System.Windows.Forms.Button()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblRoster1 = New System.Windows.Forms.Label()
        Me.lblShipTotal = New System.Windows.Forms.Label()
        Me.numSTPT = New System.Windows.Forms.NumericUpDown()
        Me.lblNumSTPT = New System.Windows.Forms.Label()
        Me.lblCurWpt = New System.Windows.Forms.Label()
        Me.numCurWpt = New System.Windows.Forms.NumericUpDown()
        Me.lblMouse = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblMouseC = New System.Windows.Forms.Label()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.btnChangeTFtype = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPosY = New System.Windows.Forms.Label()
        Me.lblPosX = New System.Windows.Forms.Label()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.btnViewSkin = New System.Windows.Forms.Button()
        Me.lblMouseInfo = New System.Windows.Forms.Label()
        Me.cntTFmap = New MissionCommander.cntImageControl()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblInService = New System.Windows.Forms.Label()
        Me.ttpVehicle = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvWpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChange.SuspendLayout()
        Me.grpInformation.SuspendLayout()
        CType(Me.numSTPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCurWpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(79, 25)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name:"
        '
        'dgvRoster
        '
        Me.dgvRoster.AllowUserToAddRows = False
        Me.dgvRoster.AllowUserToDeleteRows = False
        Me.dgvRoster.AllowUserToResizeColumns = False
        Me.dgvRoster.AllowUserToResizeRows = False
        Me.dgvRoster.BackgroundColor = System.Drawing.Color.White
        Me.dgvRoster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvRoster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRoster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.Type, Me.Roster, Me.Active})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRoster.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvRoster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvRoster.Location = New System.Drawing.Point(11, 241)
        Me.dgvRoster.MultiSelect = False
        Me.dgvRoster.Name = "dgvRoster"
        Me.dgvRoster.RowHeadersVisible = False
        Me.dgvRoster.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvRoster.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvRoster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRoster.ShowCellToolTips = False
        Me.dgvRoster.Size = New System.Drawing.Size(208, 375)
        Me.dgvRoster.TabIndex = 13
        '
        'Nr
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Nr.DefaultCellStyle = DataGridViewCellStyle6
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.Width = 40
        '
        'Type
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Type.DefaultCellStyle = DataGridViewCellStyle7
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        '
        'Roster
        '
        Me.Roster.FillWeight = 70.0!
        Me.Roster.HeaderText = "Act"
        Me.Roster.Name = "Roster"
        Me.Roster.Width = 30
        '
        'Active
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Active.DefaultCellStyle = DataGridViewCellStyle8
        Me.Active.FillWeight = 30.0!
        Me.Active.HeaderText = "Max"
        Me.Active.Name = "Active"
        Me.Active.Width = 30
        '
        'txtRoster
        '
        Me.txtRoster.Location = New System.Drawing.Point(73, 66)
        Me.txtRoster.Name = "txtRoster"
        Me.txtRoster.Size = New System.Drawing.Size(79, 22)
        Me.txtRoster.TabIndex = 17
        '
        'lblRoster
        '
        Me.lblRoster.AutoSize = True
        Me.lblRoster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoster.Location = New System.Drawing.Point(16, 69)
        Me.lblRoster.Name = "lblRoster"
        Me.lblRoster.Size = New System.Drawing.Size(58, 16)
        Me.lblRoster.TabIndex = 16
        Me.lblRoster.Text = "Roster:"
        '
        'txtUnitName
        '
        Me.txtUnitName.Location = New System.Drawing.Point(73, 33)
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.Size = New System.Drawing.Size(47, 22)
        Me.txtUnitName.TabIndex = 37
        '
        'lblUnitName
        '
        Me.lblUnitName.AutoSize = True
        Me.lblUnitName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitName.Location = New System.Drawing.Point(19, 36)
        Me.lblUnitName.Name = "lblUnitName"
        Me.lblUnitName.Size = New System.Drawing.Size(53, 16)
        Me.lblUnitName.TabIndex = 36
        Me.lblUnitName.Text = "Name:"
        '
        'txtSpotTime
        '
        Me.txtSpotTime.Enabled = False
        Me.txtSpotTime.Location = New System.Drawing.Point(95, 135)
        Me.txtSpotTime.Name = "txtSpotTime"
        Me.txtSpotTime.Size = New System.Drawing.Size(72, 22)
        Me.txtSpotTime.TabIndex = 51
        '
        'lblSpotTime
        '
        Me.lblSpotTime.AutoSize = True
        Me.lblSpotTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpotTime.Location = New System.Drawing.Point(13, 138)
        Me.lblSpotTime.Name = "lblSpotTime"
        Me.lblSpotTime.Size = New System.Drawing.Size(83, 16)
        Me.lblSpotTime.TabIndex = 50
        Me.lblSpotTime.Text = "Spot Time:"
        '
        'txtSpotted
        '
        Me.txtSpotted.Enabled = False
        Me.txtSpotted.Location = New System.Drawing.Point(95, 107)
        Me.txtSpotted.Name = "txtSpotted"
        Me.txtSpotted.Size = New System.Drawing.Size(47, 22)
        Me.txtSpotted.TabIndex = 49
        '
        'lblSpotted
        '
        Me.lblSpotted.AutoSize = True
        Me.lblSpotted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpotted.Location = New System.Drawing.Point(29, 110)
        Me.lblSpotted.Name = "lblSpotted"
        Me.lblSpotted.Size = New System.Drawing.Size(66, 16)
        Me.lblSpotted.TabIndex = 48
        Me.lblSpotted.Text = "Spotted:"
        '
        'txtZ
        '
        Me.txtZ.Enabled = False
        Me.txtZ.Location = New System.Drawing.Point(95, 79)
        Me.txtZ.Name = "txtZ"
        Me.txtZ.Size = New System.Drawing.Size(47, 22)
        Me.txtZ.TabIndex = 47
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZ.Location = New System.Drawing.Point(71, 82)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(21, 16)
        Me.lblZ.TabIndex = 46
        Me.lblZ.Text = "Z:"
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(95, 23)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(47, 22)
        Me.txtX.TabIndex = 45
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(95, 51)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(47, 22)
        Me.txtY.TabIndex = 44
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(70, 54)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(22, 16)
        Me.lblY.TabIndex = 43
        Me.lblY.Text = "Y:"
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(69, 26)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(21, 16)
        Me.lblX.TabIndex = 42
        Me.lblX.Text = "X:"
        '
        'cboOrders
        '
        Me.cboOrders.Enabled = False
        Me.cboOrders.FormattingEnabled = True
        Me.cboOrders.Location = New System.Drawing.Point(222, 79)
        Me.cboOrders.Name = "cboOrders"
        Me.cboOrders.Size = New System.Drawing.Size(129, 24)
        Me.cboOrders.TabIndex = 42
        '
        'lblOrders
        '
        Me.lblOrders.AutoSize = True
        Me.lblOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrders.Location = New System.Drawing.Point(166, 83)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Size = New System.Drawing.Size(59, 16)
        Me.lblOrders.TabIndex = 41
        Me.lblOrders.Text = "Orders:"
        '
        'txtSupply
        '
        Me.txtSupply.Location = New System.Drawing.Point(73, 94)
        Me.txtSupply.Name = "txtSupply"
        Me.txtSupply.Size = New System.Drawing.Size(47, 22)
        Me.txtSupply.TabIndex = 58
        '
        'lblSupply
        '
        Me.lblSupply.AutoSize = True
        Me.lblSupply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupply.Location = New System.Drawing.Point(12, 97)
        Me.lblSupply.Name = "lblSupply"
        Me.lblSupply.Size = New System.Drawing.Size(60, 16)
        Me.lblSupply.TabIndex = 57
        Me.lblSupply.Text = "Supply:"
        '
        'dgvWpt
        '
        Me.dgvWpt.AllowUserToAddRows = False
        Me.dgvWpt.AllowUserToDeleteRows = False
        Me.dgvWpt.AllowUserToResizeColumns = False
        Me.dgvWpt.AllowUserToResizeRows = False
        Me.dgvWpt.BackgroundColor = System.Drawing.Color.White
        Me.dgvWpt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvWpt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvWpt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WptNr, Me.Action, Me.RouteAction, Me.X, Me.Y, Me.Speed, Me.Arrive, Me.Depart, Me.Formation})
        Me.dgvWpt.Location = New System.Drawing.Point(758, 269)
        Me.dgvWpt.MultiSelect = False
        Me.dgvWpt.Name = "dgvWpt"
        Me.dgvWpt.ReadOnly = True
        Me.dgvWpt.RowHeadersVisible = False
        Me.dgvWpt.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvWpt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvWpt.Size = New System.Drawing.Size(628, 375)
        Me.dgvWpt.TabIndex = 43
        '
        'WptNr
        '
        Me.WptNr.FillWeight = 30.0!
        Me.WptNr.HeaderText = "WptNR"
        Me.WptNr.Name = "WptNr"
        Me.WptNr.ReadOnly = True
        Me.WptNr.Width = 30
        '
        'Action
        '
        Me.Action.HeaderText = "Action"
        Me.Action.Name = "Action"
        Me.Action.ReadOnly = True
        '
        'RouteAction
        '
        Me.RouteAction.HeaderText = "RouteAction"
        Me.RouteAction.Name = "RouteAction"
        Me.RouteAction.ReadOnly = True
        '
        'X
        '
        Me.X.FillWeight = 40.0!
        Me.X.HeaderText = "North"
        Me.X.Name = "X"
        Me.X.ReadOnly = True
        Me.X.Width = 66
        '
        'Y
        '
        Me.Y.FillWeight = 40.0!
        Me.Y.HeaderText = "East"
        Me.Y.Name = "Y"
        Me.Y.ReadOnly = True
        Me.Y.Width = 66
        '
        'Speed
        '
        Me.Speed.FillWeight = 50.0!
        Me.Speed.HeaderText = "Speed"
        Me.Speed.Name = "Speed"
        Me.Speed.ReadOnly = True
        Me.Speed.Width = 50
        '
        'Arrive
        '
        Me.Arrive.FillWeight = 70.0!
        Me.Arrive.HeaderText = "Arrive"
        Me.Arrive.Name = "Arrive"
        Me.Arrive.ReadOnly = True
        Me.Arrive.Width = 70
        '
        'Depart
        '
        Me.Depart.FillWeight = 70.0!
        Me.Depart.HeaderText = "Depart"
        Me.Depart.Name = "Depart"
        Me.Depart.ReadOnly = True
        Me.Depart.Width = 70
        '
        'Formation
        '
        Me.Formation.FillWeight = 80.0!
        Me.Formation.HeaderText = "Formation"
        Me.Formation.Name = "Formation"
        Me.Formation.ReadOnly = True
        Me.Formation.Width = 80
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(54, 701)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(105, 23)
        Me.btnDelete.TabIndex = 46
        Me.btnDelete.Text = "Delete Taskforce"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(1281, 701)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 23)
        Me.btnApply.TabIndex = 45
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblMaxRoster
        '
        Me.lblMaxRoster.AutoSize = True
        Me.lblMaxRoster.Location = New System.Drawing.Point(154, 69)
        Me.lblMaxRoster.Name = "lblMaxRoster"
        Me.lblMaxRoster.Size = New System.Drawing.Size(36, 16)
        Me.lblMaxRoster.TabIndex = 47
        Me.lblMaxRoster.Text = "Max:"
        '
        'grpChange
        '
        Me.grpChange.Controls.Add(Me.btnMaxRoster)
        Me.grpChange.Controls.Add(Me.txtRoster)
        Me.grpChange.Controls.Add(Me.lblMaxRoster)
        Me.grpChange.Controls.Add(Me.txtSupply)
        Me.grpChange.Controls.Add(Me.lblSupply)
        Me.grpChange.Controls.Add(Me.lblRoster)
        Me.grpChange.Controls.Add(Me.txtUnitName)
        Me.grpChange.Controls.Add(Me.lblUnitName)
        Me.grpChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChange.ForeColor = System.Drawing.Color.Black
        Me.grpChange.Location = New System.Drawing.Point(356, 77)
        Me.grpChange.Name = "grpChange"
        Me.grpChange.Size = New System.Drawing.Size(380, 139)
        Me.grpChange.TabIndex = 48
        Me.grpChange.TabStop = False
        Me.grpChange.Text = "Change"
        '
        'btnMaxRoster
        '
        Me.btnMaxRoster.Location = New System.Drawing.Point(185, 66)
        Me.btnMaxRoster.Name = "btnMaxRoster"
        Me.btnMaxRoster.Size = New System.Drawing.Size(90, 24)
        Me.btnMaxRoster.TabIndex = 69
        Me.btnMaxRoster.Text = "btnMaxRoster"
        Me.btnMaxRoster.UseVisualStyleBackColor = True
        '
        'lblTypeName
        '
        Me.lblTypeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeName.Location = New System.Drawing.Point(12, 38)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(313, 21)
        Me.lblTypeName.TabIndex = 49
        Me.lblTypeName.Text = "lblTypeName"
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.btnSpot)
        Me.grpInformation.Controls.Add(Me.btnUnSpot)
        Me.grpInformation.Controls.Add(Me.btnAdvOptions)
        Me.grpInformation.Controls.Add(Me.cboOrders)
        Me.grpInformation.Controls.Add(Me.lblOrders)
        Me.grpInformation.Controls.Add(Me.lblCoordinates)
        Me.grpInformation.Controls.Add(Me.txtSpotTime)
        Me.grpInformation.Controls.Add(Me.txtY)
        Me.grpInformation.Controls.Add(Me.lblSpotTime)
        Me.grpInformation.Controls.Add(Me.lblX)
        Me.grpInformation.Controls.Add(Me.txtSpotted)
        Me.grpInformation.Controls.Add(Me.lblY)
        Me.grpInformation.Controls.Add(Me.lblSpotted)
        Me.grpInformation.Controls.Add(Me.txtX)
        Me.grpInformation.Controls.Add(Me.txtZ)
        Me.grpInformation.Controls.Add(Me.lblZ)
        Me.grpInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInformation.ForeColor = System.Drawing.Color.Black
        Me.grpInformation.Location = New System.Drawing.Point(764, 47)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(496, 169)
        Me.grpInformation.TabIndex = 51
        Me.grpInformation.TabStop = False
        Me.grpInformation.Text = "Information"
        '
        'btnSpot
        '
        Me.btnSpot.Location = New System.Drawing.Point(222, 109)
        Me.btnSpot.Name = "btnSpot"
        Me.btnSpot.Size = New System.Drawing.Size(75, 24)
        Me.btnSpot.TabIndex = 68
        Me.btnSpot.Text = "Spot"
        Me.btnSpot.UseVisualStyleBackColor = True
        '
        'btnUnSpot
        '
        Me.btnUnSpot.Location = New System.Drawing.Point(222, 135)
        Me.btnUnSpot.Name = "btnUnSpot"
        Me.btnUnSpot.Size = New System.Drawing.Size(75, 24)
        Me.btnUnSpot.TabIndex = 67
        Me.btnUnSpot.Text = "UnSpot"
        Me.btnUnSpot.UseVisualStyleBackColor = True
        '
        'btnAdvOptions
        '
        Me.btnAdvOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvOptions.Location = New System.Drawing.Point(367, 131)
        Me.btnAdvOptions.Name = "btnAdvOptions"
        Me.btnAdvOptions.Size = New System.Drawing.Size(114, 23)
        Me.btnAdvOptions.TabIndex = 66
        Me.btnAdvOptions.Text = "Advanced Options"
        Me.btnAdvOptions.UseVisualStyleBackColor = True
        '
        'lblCoordinates
        '
        Me.lblCoordinates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoordinates.Location = New System.Drawing.Point(169, 26)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(267, 16)
        Me.lblCoordinates.TabIndex = 52
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblRoster1
        '
        Me.lblRoster1.AutoSize = True
        Me.lblRoster1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoster1.Location = New System.Drawing.Point(14, 223)
        Me.lblRoster1.Name = "lblRoster1"
        Me.lblRoster1.Size = New System.Drawing.Size(54, 16)
        Me.lblRoster1.TabIndex = 75
        Me.lblRoster1.Text = "Roster"
        '
        'lblShipTotal
        '
        Me.lblShipTotal.AutoSize = True
        Me.lblShipTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipTotal.Location = New System.Drawing.Point(76, 223)
        Me.lblShipTotal.Name = "lblShipTotal"
        Me.lblShipTotal.Size = New System.Drawing.Size(91, 16)
        Me.lblShipTotal.TabIndex = 74
        Me.lblShipTotal.Text = "Total Ships:"
        '
        'numSTPT
        '
        Me.numSTPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSTPT.Location = New System.Drawing.Point(854, 243)
        Me.numSTPT.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numSTPT.Name = "numSTPT"
        Me.numSTPT.Size = New System.Drawing.Size(47, 22)
        Me.numSTPT.TabIndex = 76
        '
        'lblNumSTPT
        '
        Me.lblNumSTPT.AutoSize = True
        Me.lblNumSTPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumSTPT.Location = New System.Drawing.Point(800, 246)
        Me.lblNumSTPT.Name = "lblNumSTPT"
        Me.lblNumSTPT.Size = New System.Drawing.Size(54, 16)
        Me.lblNumSTPT.TabIndex = 52
        Me.lblNumSTPT.Text = "WPTs:"
        '
        'lblCurWpt
        '
        Me.lblCurWpt.AutoSize = True
        Me.lblCurWpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurWpt.Location = New System.Drawing.Point(973, 246)
        Me.lblCurWpt.Name = "lblCurWpt"
        Me.lblCurWpt.Size = New System.Drawing.Size(99, 16)
        Me.lblCurWpt.TabIndex = 77
        Me.lblCurWpt.Text = "Current WPT:"
        '
        'numCurWpt
        '
        Me.numCurWpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCurWpt.Location = New System.Drawing.Point(1072, 243)
        Me.numCurWpt.Name = "numCurWpt"
        Me.numCurWpt.Size = New System.Drawing.Size(47, 22)
        Me.numCurWpt.TabIndex = 78
        '
        'lblMouse
        '
        Me.lblMouse.AutoSize = True
        Me.lblMouse.Location = New System.Drawing.Point(756, 667)
        Me.lblMouse.Name = "lblMouse"
        Me.lblMouse.Size = New System.Drawing.Size(93, 13)
        Me.lblMouse.TabIndex = 80
        Me.lblMouse.Text = "Cursor on the map"
        '
        'Timer1
        '
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(253, 243)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(35, 13)
        Me.lblInfo.TabIndex = 81
        Me.lblInfo.Text = "lblInfo"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(1170, 701)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 23)
        Me.btnCancel.TabIndex = 82
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblMouseC
        '
        Me.lblMouseC.AutoSize = True
        Me.lblMouseC.Location = New System.Drawing.Point(755, 705)
        Me.lblMouseC.Name = "lblMouseC"
        Me.lblMouseC.Size = New System.Drawing.Size(56, 13)
        Me.lblMouseC.TabIndex = 83
        Me.lblMouseC.Text = "lblMouseC"
        '
        'picFlag
        '
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(16, 148)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(57, 35)
        Me.picFlag.TabIndex = 118
        Me.picFlag.TabStop = False
        '
        'btnViewModel
        '
        Me.btnViewModel.Location = New System.Drawing.Point(11, 622)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(105, 23)
        Me.btnViewModel.TabIndex = 120
        Me.btnViewModel.Text = "View 3D Model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'cboCountry
        '
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(79, 152)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(140, 28)
        Me.cboCountry.TabIndex = 121
        '
        'btnChangeTFtype
        '
        Me.btnChangeTFtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeTFtype.Location = New System.Drawing.Point(12, 101)
        Me.btnChangeTFtype.Name = "btnChangeTFtype"
        Me.btnChangeTFtype.Size = New System.Drawing.Size(147, 26)
        Me.btnChangeTFtype.TabIndex = 69
        Me.btnChangeTFtype.Text = "Change Taskforce Type"
        Me.btnChangeTFtype.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(816, 682)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 521
        Me.Label1.Text = "Y"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(758, 682)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 520
        Me.Label2.Text = "X"
        '
        'lblPosY
        '
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(832, 682)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(36, 16)
        Me.lblPosY.TabIndex = 519
        Me.lblPosY.Text = "lblPosY"
        '
        'lblPosX
        '
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(774, 682)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(36, 16)
        Me.lblPosX.TabIndex = 518
        Me.lblPosX.Text = "lblPosX"
        '
        'cboOwner
        '
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(79, 184)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(74, 21)
        Me.cboOwner.TabIndex = 522
        Me.cboOwner.Visible = False
        '
        'btnViewSkin
        '
        Me.btnViewSkin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSkin.Location = New System.Drawing.Point(122, 622)
        Me.btnViewSkin.Name = "btnViewSkin"
        Me.btnViewSkin.Size = New System.Drawing.Size(92, 23)
        Me.btnViewSkin.TabIndex = 523
        Me.btnViewSkin.Text = "View Skin"
        Me.btnViewSkin.UseVisualStyleBackColor = True
        '
        'lblMouseInfo
        '
        Me.lblMouseInfo.ForeColor = System.Drawing.Color.Red
        Me.lblMouseInfo.Location = New System.Drawing.Point(973, 656)
        Me.lblMouseInfo.Name = "lblMouseInfo"
        Me.lblMouseInfo.Size = New System.Drawing.Size(249, 31)
        Me.lblMouseInfo.TabIndex = 524
        Me.lblMouseInfo.Text = "Select wpt in list or by left mouse click on the map. Right mouse click on map to" &
    " place wpt"
        '
        'cntTFmap
        '
        Me.cntTFmap.Image = Nothing
        Me.cntTFmap.initialimage = Nothing
        Me.cntTFmap.Location = New System.Drawing.Point(236, 223)
        Me.cntTFmap.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cntTFmap.Name = "cntTFmap"
        Me.cntTFmap.Origin = New System.Drawing.Point(0, 0)
        Me.cntTFmap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntTFmap.PanMode = True
        Me.cntTFmap.ScrollbarsVisible = False
        Me.cntTFmap.Size = New System.Drawing.Size(500, 500)
        Me.cntTFmap.StretchImageToFit = False
        Me.cntTFmap.TabIndex = 79
        Me.cntTFmap.ZoomFactor = 0.29296875R
        Me.cntTFmap.ZoomLimit = 0.29296875R
        Me.cntTFmap.ZoomOnMouseWheel = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(15, 63)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(70, 13)
        Me.lblDescription.TabIndex = 525
        Me.lblDescription.Text = "lblDescription"
        '
        'lblInService
        '
        Me.lblInService.AutoSize = True
        Me.lblInService.Location = New System.Drawing.Point(14, 81)
        Me.lblInService.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblInService.Name = "lblInService"
        Me.lblInService.Size = New System.Drawing.Size(62, 13)
        Me.lblInService.TabIndex = 526
        Me.lblInService.Text = "lblInService"
        '
        'ttpVehicle
        '
        Me.ttpVehicle.AutoPopDelay = 3600000
        Me.ttpVehicle.InitialDelay = 500
        Me.ttpVehicle.ReshowDelay = 100
        '
        'fclsTaskForce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1398, 732)
        Me.Controls.Add(Me.lblInService)
        Me.Controls.Add(Me.lblMouseInfo)
        Me.Controls.Add(Me.btnViewSkin)
        Me.Controls.Add(Me.cboOwner)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPosY)
        Me.Controls.Add(Me.lblPosX)
        Me.Controls.Add(Me.btnChangeTFtype)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.btnViewModel)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me.lblMouseC)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblMouse)
        Me.Controls.Add(Me.lblCurWpt)
        Me.Controls.Add(Me.numCurWpt)
        Me.Controls.Add(Me.lblNumSTPT)
        Me.Controls.Add(Me.numSTPT)
        Me.Controls.Add(Me.lblRoster1)
        Me.Controls.Add(Me.lblShipTotal)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.lblTypeName)
        Me.Controls.Add(Me.grpChange)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.dgvRoster)
        Me.Controls.Add(Me.cntTFmap)
        Me.Controls.Add(Me.dgvWpt)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsTaskForce"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TaskForce"
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvWpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChange.ResumeLayout(False)
        Me.grpChange.PerformLayout()
        Me.grpInformation.ResumeLayout(False)
        Me.grpInformation.PerformLayout()
        CType(Me.numSTPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCurWpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents dgvRoster As System.Windows.Forms.DataGridView
    Friend WithEvents txtRoster As TextBox
    Friend WithEvents lblRoster As Label
    Friend WithEvents txtUnitName As TextBox
    Friend WithEvents lblUnitName As Label
    Friend WithEvents txtSpotTime As TextBox
    Friend WithEvents lblSpotTime As Label
    Friend WithEvents txtSpotted As TextBox
    Friend WithEvents lblSpotted As Label
    Friend WithEvents txtZ As TextBox
    Friend WithEvents lblZ As Label
    Friend WithEvents txtX As TextBox
    Friend WithEvents txtY As TextBox
    Friend WithEvents lblY As Label
    Friend WithEvents lblX As Label
    Friend WithEvents cboOrders As ComboBox
    Friend WithEvents lblOrders As Label
    Friend WithEvents txtSupply As TextBox
    Friend WithEvents lblSupply As Label
    Friend WithEvents dgvWpt As DataGridView
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnApply As Button
    Friend WithEvents lblMaxRoster As Label
    Friend WithEvents grpChange As GroupBox
    Friend WithEvents lblTypeName As Label
    Friend WithEvents grpInformation As GroupBox
    Friend WithEvents lblRoster1 As Label
    Friend WithEvents lblShipTotal As Label
    Friend WithEvents numSTPT As NumericUpDown
    Friend WithEvents lblNumSTPT As Label
    Friend WithEvents lblCurWpt As Label
    Friend WithEvents numCurWpt As NumericUpDown
    Friend WithEvents cntTFmap As cntImageControl
    Friend WithEvents lblMouse As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblInfo As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblMouseC As System.Windows.Forms.Label
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Roster As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Active As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents picFlag As PictureBox
    Friend WithEvents btnAdvOptions As Button
    Friend WithEvents btnViewModel As Button
    Friend WithEvents cboCountry As ComboBox
    Friend WithEvents btnSpot As Button
    Friend WithEvents btnUnSpot As Button
    Friend WithEvents btnChangeTFtype As Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPosY As System.Windows.Forms.Label
    Friend WithEvents lblPosX As System.Windows.Forms.Label
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents btnViewSkin As System.Windows.Forms.Button
    Friend WithEvents WptNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RouteAction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Speed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Arrive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Depart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Formation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblMouseInfo As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblInService As System.Windows.Forms.Label
    Friend WithEvents btnMaxRoster As Button
    Friend WithEvents ttpVehicle As ToolTip
End Class
End Namespace
