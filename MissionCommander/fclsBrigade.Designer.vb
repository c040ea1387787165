Namespace MissionCommander
Partial Class fclsBrigade
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.grpBaseObj = New System.Windows.Forms.GroupBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.grpBaseFlags = New System.Windows.Forms.GroupBox()
        Me.txtBaseFlagVal = New System.Windows.Forms.TextBox()
        Me.chbBaseNothing = New System.Windows.Forms.CheckBox()
        Me.lblBaseFlagHex = New System.Windows.Forms.Label()
        Me.chbBaseEmitting = New System.Windows.Forms.CheckBox()
        Me.chbBaseJammed = New System.Windows.Forms.CheckBox()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.txtBrigadeId = New System.Windows.Forms.TextBox()
        Me.txtCampId = New System.Windows.Forms.TextBox()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.lblCampId = New System.Windows.Forms.Label()
        Me.txtSubType = New System.Windows.Forms.TextBox()
        Me.lblSubType = New System.Windows.Forms.Label()
        Me.txtDomain = New System.Windows.Forms.TextBox()
        Me.lblDomain = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtClass = New System.Windows.Forms.TextBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.txtClassId = New System.Windows.Forms.TextBox()
        Me.lblClassId = New System.Windows.Forms.Label()
        Me.lblBattalionID = New System.Windows.Forms.Label()
        Me.grpElements = New System.Windows.Forms.GroupBox()
        Me.lblTotalVehVal = New System.Windows.Forms.Label()
        Me.lblTotalVeh = New System.Windows.Forms.Label()
        Me.dgvBrigadeElements = New System.Windows.Forms.DataGridView()
        Me.BrigadeElementNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrigadeElementName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrigadeElementVehicles = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrigadeElementId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemoveBatt = New System.Windows.Forms.Button()
        Me.btnAddBatt = New System.Windows.Forms.Button()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.lblDivision = New System.Windows.Forms.Label()
        Me.btnDeleteBrigade = New System.Windows.Forms.Button()
        Me.grpUnitProperty = New System.Windows.Forms.GroupBox()
        Me.numDivision = New System.Windows.Forms.NumericUpDown()
        Me.txtRoster = New System.Windows.Forms.TextBox()
        Me.lblRoster = New System.Windows.Forms.Label()
        Me.txtNameId = New System.Windows.Forms.TextBox()
        Me.lblNameId = New System.Windows.Forms.Label()
        Me.txtLosses = New System.Windows.Forms.TextBox()
        Me.lblDiv = New System.Windows.Forms.Label()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.txtParent = New System.Windows.Forms.TextBox()
        Me.txtMoved = New System.Windows.Forms.TextBox()
        Me.lblParent = New System.Windows.Forms.Label()
        Me.lblMoved = New System.Windows.Forms.Label()
        Me.lblTactic_Val = New System.Windows.Forms.Label()
        Me.lblTactic = New System.Windows.Forms.Label()
        Me.lblLosses = New System.Windows.Forms.Label()
        Me.numTactic = New System.Windows.Forms.NumericUpDown()
        Me.txtTargetId = New System.Windows.Forms.TextBox()
        Me.txtReinf = New System.Windows.Forms.TextBox()
        Me.lblReinf = New System.Windows.Forms.Label()
        Me.lblTargetId = New System.Windows.Forms.Label()
        Me.txtLastTime = New System.Windows.Forms.TextBox()
        Me.lblLastTime = New System.Windows.Forms.Label()
        Me.txtDestX = New System.Windows.Forms.TextBox()
        Me.txtDestY = New System.Windows.Forms.TextBox()
        Me.lblDestX = New System.Windows.Forms.Label()
        Me.txtCurrWpt = New System.Windows.Forms.TextBox()
        Me.txtCargoId = New System.Windows.Forms.TextBox()
        Me.lblCargoId = New System.Windows.Forms.Label()
        Me.txtWpts = New System.Windows.Forms.TextBox()
        Me.lblWpts = New System.Windows.Forms.Label()
        Me.lblCurrWpt = New System.Windows.Forms.Label()
        Me.lblDestY = New System.Windows.Forms.Label()
        Me.grpUnitFlags = New System.Windows.Forms.GroupBox()
        Me.chbIaKill = New System.Windows.Forms.CheckBox()
        Me.chbFired = New System.Windows.Forms.CheckBox()
        Me.txtUnitFlags = New System.Windows.Forms.TextBox()
        Me.chbHasPilots = New System.Windows.Forms.CheckBox()
        Me.chbNoAbort = New System.Windows.Forms.CheckBox()
        Me.chbLocked = New System.Windows.Forms.CheckBox()
        Me.chbDiverted = New System.Windows.Forms.CheckBox()
        Me.chbFinal = New System.Windows.Forms.CheckBox()
        Me.chbTempDest = New System.Windows.Forms.CheckBox()
        Me.chbDetached = New System.Windows.Forms.CheckBox()
        Me.chbTargetted = New System.Windows.Forms.CheckBox()
        Me.chbInactive = New System.Windows.Forms.CheckBox()
        Me.chbSupported = New System.Windows.Forms.CheckBox()
        Me.chbRetreating = New System.Windows.Forms.CheckBox()
        Me.chbFragmented = New System.Windows.Forms.CheckBox()
        Me.chbLosses = New System.Windows.Forms.CheckBox()
        Me.chbBroken = New System.Windows.Forms.CheckBox()
        Me.chbCargo = New System.Windows.Forms.CheckBox()
        Me.chbRefused = New System.Windows.Forms.CheckBox()
        Me.chbCommando = New System.Windows.Forms.CheckBox()
        Me.chbB1 = New System.Windows.Forms.CheckBox()
        Me.chbEngaged = New System.Windows.Forms.CheckBox()
        Me.chbOrdered = New System.Windows.Forms.CheckBox()
        Me.chbB3 = New System.Windows.Forms.CheckBox()
        Me.chbCombat = New System.Windows.Forms.CheckBox()
        Me.chbHasEcm = New System.Windows.Forms.CheckBox()
        Me.chbMoving = New System.Windows.Forms.CheckBox()
        Me.chbScripted = New System.Windows.Forms.CheckBox()
        Me.chbNoPlan = New System.Windows.Forms.CheckBox()
        Me.chbParent = New System.Windows.Forms.CheckBox()
        Me.chbAssigned = New System.Windows.Forms.CheckBox()
        Me.chbDead = New System.Windows.Forms.CheckBox()
        Me.lblAobj_Val = New System.Windows.Forms.Label()
        Me.lblAobj = New System.Windows.Forms.Label()
        Me.txtAobj = New System.Windows.Forms.TextBox()
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.lblAObjLocation = New System.Windows.Forms.Label()
        Me.cboOrders = New System.Windows.Forms.ComboBox()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.cboAobj = New System.Windows.Forms.ComboBox()
        Me.btnBatSameAobj = New System.Windows.Forms.Button()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblDivisionVal = New System.Windows.Forms.Label()
        Me.btnBatAtBriLoc = New System.Windows.Forms.Button()
        Me.btnDelBrigadeComplete = New System.Windows.Forms.Button()
        Me.btnViewDivision = New System.Windows.Forms.Button()
        Me.btnBatSameDiv = New System.Windows.Forms.Button()
        Me.grpSupport = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTotalSupportVeh = New System.Windows.Forms.Label()
        Me.dgvSupport = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblDescription = New System.Windows.Forms.Label()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBaseObj.SuspendLayout()
        Me.grpBaseFlags.SuspendLayout()
        Me.grpElements.SuspendLayout()
        CType(Me.dgvBrigadeElements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUnitProperty.SuspendLayout()
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTactic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUnitFlags.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        Me.grpSupport.SuspendLayout()
        CType(Me.dgvSupport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picFlag
        '
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(11, 112)
        Me.picFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(57, 36)
        Me.picFlag.TabIndex = 122
        Me.picFlag.TabStop = False
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(80, 120)
        Me.lblCountry.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(141, 20)
        Me.lblCountry.TabIndex = 121
        Me.lblCountry.Text = "lblCountry"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(7, 6)
        Me.lblName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(79, 25)
        Me.lblName.TabIndex = 119
        Me.lblName.Text = "Name:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(945, 786)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 24)
        Me.btnCancel.TabIndex = 124
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(1028, 786)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(2)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(63, 24)
        Me.btnApply.TabIndex = 123
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'grpBaseObj
        '
        Me.grpBaseObj.Controls.Add(Me.cboType)
        Me.grpBaseObj.Controls.Add(Me.grpBaseFlags)
        Me.grpBaseObj.Controls.Add(Me.cboOwner)
        Me.grpBaseObj.Controls.Add(Me.txtBrigadeId)
        Me.grpBaseObj.Controls.Add(Me.txtCampId)
        Me.grpBaseObj.Controls.Add(Me.lblOwner)
        Me.grpBaseObj.Controls.Add(Me.lblCampId)
        Me.grpBaseObj.Controls.Add(Me.txtSubType)
        Me.grpBaseObj.Controls.Add(Me.lblSubType)
        Me.grpBaseObj.Controls.Add(Me.txtDomain)
        Me.grpBaseObj.Controls.Add(Me.lblDomain)
        Me.grpBaseObj.Controls.Add(Me.txtType)
        Me.grpBaseObj.Controls.Add(Me.lblType)
        Me.grpBaseObj.Controls.Add(Me.txtClass)
        Me.grpBaseObj.Controls.Add(Me.lblClass)
        Me.grpBaseObj.Controls.Add(Me.txtClassId)
        Me.grpBaseObj.Controls.Add(Me.lblClassId)
        Me.grpBaseObj.Controls.Add(Me.lblBattalionID)
        Me.grpBaseObj.ForeColor = System.Drawing.Color.Black
        Me.grpBaseObj.Location = New System.Drawing.Point(296, 14)
        Me.grpBaseObj.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBaseObj.Name = "grpBaseObj"
        Me.grpBaseObj.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBaseObj.Size = New System.Drawing.Size(360, 167)
        Me.grpBaseObj.TabIndex = 125
        Me.grpBaseObj.TabStop = False
        Me.grpBaseObj.Text = "Base Object"
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(63, 89)
        Me.cboType.Margin = New System.Windows.Forms.Padding(2)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(95, 21)
        Me.cboType.TabIndex = 44
        '
        'grpBaseFlags
        '
        Me.grpBaseFlags.Controls.Add(Me.txtBaseFlagVal)
        Me.grpBaseFlags.Controls.Add(Me.chbBaseNothing)
        Me.grpBaseFlags.Controls.Add(Me.lblBaseFlagHex)
        Me.grpBaseFlags.Controls.Add(Me.chbBaseEmitting)
        Me.grpBaseFlags.Controls.Add(Me.chbBaseJammed)
        Me.grpBaseFlags.ForeColor = System.Drawing.Color.Black
        Me.grpBaseFlags.Location = New System.Drawing.Point(274, 17)
        Me.grpBaseFlags.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBaseFlags.Name = "grpBaseFlags"
        Me.grpBaseFlags.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBaseFlags.Size = New System.Drawing.Size(82, 132)
        Me.grpBaseFlags.TabIndex = 43
        Me.grpBaseFlags.TabStop = False
        Me.grpBaseFlags.Text = "Base Flags"
        '
        'txtBaseFlagVal
        '
        Me.txtBaseFlagVal.Location = New System.Drawing.Point(9, 77)
        Me.txtBaseFlagVal.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBaseFlagVal.Name = "txtBaseFlagVal"
        Me.txtBaseFlagVal.Size = New System.Drawing.Size(44, 20)
        Me.txtBaseFlagVal.TabIndex = 31
        '
        'chbBaseNothing
        '
        Me.chbBaseNothing.Location = New System.Drawing.Point(9, 37)
        Me.chbBaseNothing.Margin = New System.Windows.Forms.Padding(2)
        Me.chbBaseNothing.Name = "chbBaseNothing"
        Me.chbBaseNothing.Size = New System.Drawing.Size(67, 18)
        Me.chbBaseNothing.TabIndex = 29
        Me.chbBaseNothing.Text = "Nothing"
        Me.chbBaseNothing.UseVisualStyleBackColor = True
        '
        'lblBaseFlagHex
        '
        Me.lblBaseFlagHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseFlagHex.Location = New System.Drawing.Point(10, 104)
        Me.lblBaseFlagHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaseFlagHex.Name = "lblBaseFlagHex"
        Me.lblBaseFlagHex.Size = New System.Drawing.Size(43, 18)
        Me.lblBaseFlagHex.TabIndex = 28
        '
        'chbBaseEmitting
        '
        Me.chbBaseEmitting.Location = New System.Drawing.Point(9, 17)
        Me.chbBaseEmitting.Margin = New System.Windows.Forms.Padding(2)
        Me.chbBaseEmitting.Name = "chbBaseEmitting"
        Me.chbBaseEmitting.Size = New System.Drawing.Size(67, 18)
        Me.chbBaseEmitting.TabIndex = 26
        Me.chbBaseEmitting.Text = "Emitting"
        Me.chbBaseEmitting.UseVisualStyleBackColor = True
        '
        'chbBaseJammed
        '
        Me.chbBaseJammed.Location = New System.Drawing.Point(9, 57)
        Me.chbBaseJammed.Margin = New System.Windows.Forms.Padding(2)
        Me.chbBaseJammed.Name = "chbBaseJammed"
        Me.chbBaseJammed.Size = New System.Drawing.Size(67, 18)
        Me.chbBaseJammed.TabIndex = 25
        Me.chbBaseJammed.Text = "Jammed"
        Me.chbBaseJammed.UseVisualStyleBackColor = True
        '
        'cboOwner
        '
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(63, 41)
        Me.cboOwner.Margin = New System.Windows.Forms.Padding(2)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(95, 21)
        Me.cboOwner.TabIndex = 41
        '
        'txtBrigadeId
        '
        Me.txtBrigadeId.Location = New System.Drawing.Point(63, 66)
        Me.txtBrigadeId.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBrigadeId.Name = "txtBrigadeId"
        Me.txtBrigadeId.Size = New System.Drawing.Size(30, 20)
        Me.txtBrigadeId.TabIndex = 34
        '
        'txtCampId
        '
        Me.txtCampId.Location = New System.Drawing.Point(218, 65)
        Me.txtCampId.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCampId.Name = "txtCampId"
        Me.txtCampId.Size = New System.Drawing.Size(38, 20)
        Me.txtCampId.TabIndex = 33
        '
        'lblOwner
        '
        Me.lblOwner.Location = New System.Drawing.Point(7, 46)
        Me.lblOwner.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(52, 16)
        Me.lblOwner.TabIndex = 40
        Me.lblOwner.Text = "Owner:"
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCampId
        '
        Me.lblCampId.Location = New System.Drawing.Point(162, 66)
        Me.lblCampId.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCampId.Name = "lblCampId"
        Me.lblCampId.Size = New System.Drawing.Size(52, 16)
        Me.lblCampId.TabIndex = 32
        Me.lblCampId.Text = "Camp ID:"
        Me.lblCampId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSubType
        '
        Me.txtSubType.Enabled = False
        Me.txtSubType.Location = New System.Drawing.Point(218, 89)
        Me.txtSubType.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSubType.Name = "txtSubType"
        Me.txtSubType.Size = New System.Drawing.Size(44, 20)
        Me.txtSubType.TabIndex = 39
        '
        'lblSubType
        '
        Me.lblSubType.Location = New System.Drawing.Point(158, 92)
        Me.lblSubType.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(56, 16)
        Me.lblSubType.TabIndex = 38
        Me.lblSubType.Text = "Sub Type:"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDomain
        '
        Me.txtDomain.Enabled = False
        Me.txtDomain.Location = New System.Drawing.Point(218, 41)
        Me.txtDomain.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(38, 20)
        Me.txtDomain.TabIndex = 37
        '
        'lblDomain
        '
        Me.lblDomain.Location = New System.Drawing.Point(162, 44)
        Me.lblDomain.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(52, 16)
        Me.lblDomain.TabIndex = 36
        Me.lblDomain.Text = "Domain:"
        Me.lblDomain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtType
        '
        Me.txtType.Enabled = False
        Me.txtType.Location = New System.Drawing.Point(63, 119)
        Me.txtType.Margin = New System.Windows.Forms.Padding(2)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(95, 20)
        Me.txtType.TabIndex = 35
        Me.txtType.Visible = False
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(7, 93)
        Me.lblType.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(52, 16)
        Me.lblType.TabIndex = 34
        Me.lblType.Text = "Type:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtClass
        '
        Me.txtClass.Enabled = False
        Me.txtClass.Location = New System.Drawing.Point(218, 17)
        Me.txtClass.Margin = New System.Windows.Forms.Padding(2)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(38, 20)
        Me.txtClass.TabIndex = 33
        '
        'lblClass
        '
        Me.lblClass.Location = New System.Drawing.Point(162, 20)
        Me.lblClass.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(52, 16)
        Me.lblClass.TabIndex = 32
        Me.lblClass.Text = "Class:"
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtClassId
        '
        Me.txtClassId.Enabled = False
        Me.txtClassId.Location = New System.Drawing.Point(63, 17)
        Me.txtClassId.Margin = New System.Windows.Forms.Padding(2)
        Me.txtClassId.Name = "txtClassId"
        Me.txtClassId.Size = New System.Drawing.Size(30, 20)
        Me.txtClassId.TabIndex = 31
        '
        'lblClassId
        '
        Me.lblClassId.Location = New System.Drawing.Point(7, 20)
        Me.lblClassId.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblClassId.Name = "lblClassId"
        Me.lblClassId.Size = New System.Drawing.Size(54, 16)
        Me.lblClassId.TabIndex = 30
        Me.lblClassId.Text = "Class ID:"
        Me.lblClassId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBattalionID
        '
        Me.lblBattalionID.Location = New System.Drawing.Point(7, 69)
        Me.lblBattalionID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBattalionID.Name = "lblBattalionID"
        Me.lblBattalionID.Size = New System.Drawing.Size(52, 16)
        Me.lblBattalionID.TabIndex = 5
        Me.lblBattalionID.Text = "F4 ID:"
        Me.lblBattalionID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpElements
        '
        Me.grpElements.Controls.Add(Me.lblTotalVehVal)
        Me.grpElements.Controls.Add(Me.lblTotalVeh)
        Me.grpElements.Controls.Add(Me.dgvBrigadeElements)
        Me.grpElements.ForeColor = System.Drawing.Color.Black
        Me.grpElements.Location = New System.Drawing.Point(12, 424)
        Me.grpElements.Margin = New System.Windows.Forms.Padding(2)
        Me.grpElements.Name = "grpElements"
        Me.grpElements.Padding = New System.Windows.Forms.Padding(2)
        Me.grpElements.Size = New System.Drawing.Size(930, 191)
        Me.grpElements.TabIndex = 126
        Me.grpElements.TabStop = False
        Me.grpElements.Text = "Elements"
        '
        'lblTotalVehVal
        '
        Me.lblTotalVehVal.Location = New System.Drawing.Point(88, 15)
        Me.lblTotalVehVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalVehVal.Name = "lblTotalVehVal"
        Me.lblTotalVehVal.Size = New System.Drawing.Size(47, 18)
        Me.lblTotalVehVal.TabIndex = 2
        '
        'lblTotalVeh
        '
        Me.lblTotalVeh.Location = New System.Drawing.Point(9, 15)
        Me.lblTotalVeh.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalVeh.Name = "lblTotalVeh"
        Me.lblTotalVeh.Size = New System.Drawing.Size(200, 18)
        Me.lblTotalVeh.TabIndex = 1
        Me.lblTotalVeh.Text = "Total Vehicles:"
        '
        'dgvBrigadeElements
        '
        Me.dgvBrigadeElements.AllowUserToAddRows = False
        Me.dgvBrigadeElements.AllowUserToDeleteRows = False
        Me.dgvBrigadeElements.AllowUserToResizeColumns = False
        Me.dgvBrigadeElements.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBrigadeElements.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvBrigadeElements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBrigadeElements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BrigadeElementNr, Me.BrigadeElementName, Me.clmCt, Me.BrigadeElementVehicles, Me.BrigadeElementId, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvBrigadeElements.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvBrigadeElements.Location = New System.Drawing.Point(9, 39)
        Me.dgvBrigadeElements.Margin = New System.Windows.Forms.Padding(2)
        Me.dgvBrigadeElements.Name = "dgvBrigadeElements"
        Me.dgvBrigadeElements.RowHeadersVisible = False
        Me.dgvBrigadeElements.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBrigadeElements.Size = New System.Drawing.Size(909, 138)
        Me.dgvBrigadeElements.TabIndex = 0
        '
        'BrigadeElementNr
        '
        Me.BrigadeElementNr.HeaderText = "Nr"
        Me.BrigadeElementNr.Name = "BrigadeElementNr"
        Me.BrigadeElementNr.Width = 30
        '
        'BrigadeElementName
        '
        Me.BrigadeElementName.HeaderText = "Name"
        Me.BrigadeElementName.Name = "BrigadeElementName"
        Me.BrigadeElementName.Width = 200
        '
        'clmCt
        '
        Me.clmCt.HeaderText = "CT"
        Me.clmCt.Name = "clmCt"
        Me.clmCt.Width = 60
        '
        'BrigadeElementVehicles
        '
        Me.BrigadeElementVehicles.HeaderText = "Vehicles"
        Me.BrigadeElementVehicles.Name = "BrigadeElementVehicles"
        Me.BrigadeElementVehicles.Width = 60
        '
        'BrigadeElementId
        '
        Me.BrigadeElementId.HeaderText = "Id"
        Me.BrigadeElementId.Name = "BrigadeElementId"
        Me.BrigadeElementId.Width = 60
        '
        'Column1
        '
        Me.Column1.HeaderText = "Division"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "Country"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "X"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "Y"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Assigned Obj"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 196
        '
        'btnRemoveBatt
        '
        Me.btnRemoveBatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveBatt.Location = New System.Drawing.Point(265, 396)
        Me.btnRemoveBatt.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemoveBatt.Name = "btnRemoveBatt"
        Me.btnRemoveBatt.Size = New System.Drawing.Size(119, 24)
        Me.btnRemoveBatt.TabIndex = 129
        Me.btnRemoveBatt.Text = "Remove Battalion"
        Me.btnRemoveBatt.UseVisualStyleBackColor = True
        '
        'btnAddBatt
        '
        Me.btnAddBatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddBatt.Location = New System.Drawing.Point(142, 396)
        Me.btnAddBatt.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddBatt.Name = "btnAddBatt"
        Me.btnAddBatt.Size = New System.Drawing.Size(119, 24)
        Me.btnAddBatt.TabIndex = 130
        Me.btnAddBatt.Text = "Add Battalion"
        Me.btnAddBatt.UseVisualStyleBackColor = True
        '
        'btnMove
        '
        Me.btnMove.Location = New System.Drawing.Point(142, 278)
        Me.btnMove.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(137, 24)
        Me.btnMove.TabIndex = 131
        Me.btnMove.Text = "Place Brigade at Obj"
        Me.btnMove.UseVisualStyleBackColor = True
        '
        'lblDivision
        '
        Me.lblDivision.AutoSize = True
        Me.lblDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivision.Location = New System.Drawing.Point(8, 54)
        Me.lblDivision.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(76, 20)
        Me.lblDivision.TabIndex = 132
        Me.lblDivision.Text = "Division:"
        '
        'btnDeleteBrigade
        '
        Me.btnDeleteBrigade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteBrigade.Location = New System.Drawing.Point(142, 215)
        Me.btnDeleteBrigade.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteBrigade.Name = "btnDeleteBrigade"
        Me.btnDeleteBrigade.Size = New System.Drawing.Size(137, 24)
        Me.btnDeleteBrigade.TabIndex = 133
        Me.btnDeleteBrigade.Text = "Delete Brigade"
        Me.btnDeleteBrigade.UseVisualStyleBackColor = True
        '
        'grpUnitProperty
        '
        Me.grpUnitProperty.Controls.Add(Me.numDivision)
        Me.grpUnitProperty.Controls.Add(Me.txtRoster)
        Me.grpUnitProperty.Controls.Add(Me.lblRoster)
        Me.grpUnitProperty.Controls.Add(Me.txtNameId)
        Me.grpUnitProperty.Controls.Add(Me.lblNameId)
        Me.grpUnitProperty.Controls.Add(Me.txtLosses)
        Me.grpUnitProperty.Controls.Add(Me.lblDiv)
        Me.grpUnitProperty.Controls.Add(Me.lblHeading)
        Me.grpUnitProperty.Controls.Add(Me.txtParent)
        Me.grpUnitProperty.Controls.Add(Me.txtMoved)
        Me.grpUnitProperty.Controls.Add(Me.lblParent)
        Me.grpUnitProperty.Controls.Add(Me.lblMoved)
        Me.grpUnitProperty.Controls.Add(Me.lblTactic_Val)
        Me.grpUnitProperty.Controls.Add(Me.lblTactic)
        Me.grpUnitProperty.Controls.Add(Me.lblLosses)
        Me.grpUnitProperty.Controls.Add(Me.numTactic)
        Me.grpUnitProperty.Controls.Add(Me.txtTargetId)
        Me.grpUnitProperty.Controls.Add(Me.txtReinf)
        Me.grpUnitProperty.Controls.Add(Me.lblReinf)
        Me.grpUnitProperty.Controls.Add(Me.lblTargetId)
        Me.grpUnitProperty.Controls.Add(Me.txtLastTime)
        Me.grpUnitProperty.Controls.Add(Me.lblLastTime)
        Me.grpUnitProperty.Controls.Add(Me.txtDestX)
        Me.grpUnitProperty.Controls.Add(Me.txtDestY)
        Me.grpUnitProperty.Controls.Add(Me.lblDestX)
        Me.grpUnitProperty.Controls.Add(Me.txtCurrWpt)
        Me.grpUnitProperty.Controls.Add(Me.txtCargoId)
        Me.grpUnitProperty.Controls.Add(Me.lblCargoId)
        Me.grpUnitProperty.Controls.Add(Me.txtWpts)
        Me.grpUnitProperty.Controls.Add(Me.lblWpts)
        Me.grpUnitProperty.Controls.Add(Me.lblCurrWpt)
        Me.grpUnitProperty.Controls.Add(Me.lblDestY)
        Me.grpUnitProperty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUnitProperty.ForeColor = System.Drawing.Color.Black
        Me.grpUnitProperty.Location = New System.Drawing.Point(660, 11)
        Me.grpUnitProperty.Margin = New System.Windows.Forms.Padding(2)
        Me.grpUnitProperty.Name = "grpUnitProperty"
        Me.grpUnitProperty.Padding = New System.Windows.Forms.Padding(2)
        Me.grpUnitProperty.Size = New System.Drawing.Size(431, 170)
        Me.grpUnitProperty.TabIndex = 134
        Me.grpUnitProperty.TabStop = False
        Me.grpUnitProperty.Text = "Unit Property"
        '
        'numDivision
        '
        Me.numDivision.Location = New System.Drawing.Point(69, 118)
        Me.numDivision.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numDivision.Name = "numDivision"
        Me.numDivision.Size = New System.Drawing.Size(58, 20)
        Me.numDivision.TabIndex = 68
        '
        'txtRoster
        '
        Me.txtRoster.Location = New System.Drawing.Point(69, 44)
        Me.txtRoster.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRoster.Name = "txtRoster"
        Me.txtRoster.Size = New System.Drawing.Size(58, 20)
        Me.txtRoster.TabIndex = 65
        '
        'lblRoster
        '
        Me.lblRoster.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoster.Location = New System.Drawing.Point(13, 47)
        Me.lblRoster.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRoster.Name = "lblRoster"
        Me.lblRoster.Size = New System.Drawing.Size(52, 16)
        Me.lblRoster.TabIndex = 64
        Me.lblRoster.Text = "Roster:"
        Me.lblRoster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNameId
        '
        Me.txtNameId.Location = New System.Drawing.Point(69, 20)
        Me.txtNameId.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNameId.Name = "txtNameId"
        Me.txtNameId.Size = New System.Drawing.Size(30, 20)
        Me.txtNameId.TabIndex = 67
        '
        'lblNameId
        '
        Me.lblNameId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameId.Location = New System.Drawing.Point(13, 22)
        Me.lblNameId.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblNameId.Name = "lblNameId"
        Me.lblNameId.Size = New System.Drawing.Size(52, 16)
        Me.lblNameId.TabIndex = 66
        Me.lblNameId.Text = "Name:"
        Me.lblNameId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLosses
        '
        Me.txtLosses.Enabled = False
        Me.txtLosses.Location = New System.Drawing.Point(69, 92)
        Me.txtLosses.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLosses.Name = "txtLosses"
        Me.txtLosses.Size = New System.Drawing.Size(30, 20)
        Me.txtLosses.TabIndex = 57
        '
        'lblDiv
        '
        Me.lblDiv.Location = New System.Drawing.Point(13, 118)
        Me.lblDiv.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDiv.Name = "lblDiv"
        Me.lblDiv.Size = New System.Drawing.Size(52, 16)
        Me.lblDiv.TabIndex = 62
        Me.lblDiv.Text = "Division:"
        Me.lblDiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHeading
        '
        Me.lblHeading.Location = New System.Drawing.Point(323, 144)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(52, 16)
        Me.lblHeading.TabIndex = 49
        Me.lblHeading.Text = "Heading:"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblHeading.Visible = False
        '
        'txtParent
        '
        Me.txtParent.Enabled = False
        Me.txtParent.Location = New System.Drawing.Point(384, 94)
        Me.txtParent.Margin = New System.Windows.Forms.Padding(2)
        Me.txtParent.Name = "txtParent"
        Me.txtParent.Size = New System.Drawing.Size(30, 20)
        Me.txtParent.TabIndex = 60
        Me.txtParent.Visible = False
        '
        'txtMoved
        '
        Me.txtMoved.Location = New System.Drawing.Point(384, 70)
        Me.txtMoved.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMoved.Name = "txtMoved"
        Me.txtMoved.Size = New System.Drawing.Size(30, 20)
        Me.txtMoved.TabIndex = 60
        '
        'lblParent
        '
        Me.lblParent.Location = New System.Drawing.Point(329, 97)
        Me.lblParent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblParent.Name = "lblParent"
        Me.lblParent.Size = New System.Drawing.Size(52, 16)
        Me.lblParent.TabIndex = 59
        Me.lblParent.Text = "Parent:"
        Me.lblParent.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblParent.Visible = False
        '
        'lblMoved
        '
        Me.lblMoved.Location = New System.Drawing.Point(328, 73)
        Me.lblMoved.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMoved.Name = "lblMoved"
        Me.lblMoved.Size = New System.Drawing.Size(52, 16)
        Me.lblMoved.TabIndex = 59
        Me.lblMoved.Text = "Moved:"
        Me.lblMoved.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTactic_Val
        '
        Me.lblTactic_Val.AutoSize = True
        Me.lblTactic_Val.Location = New System.Drawing.Point(105, 147)
        Me.lblTactic_Val.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTactic_Val.Name = "lblTactic_Val"
        Me.lblTactic_Val.Size = New System.Drawing.Size(58, 13)
        Me.lblTactic_Val.TabIndex = 26
        Me.lblTactic_Val.Text = "Tactic_Val"
        '
        'lblTactic
        '
        Me.lblTactic.Location = New System.Drawing.Point(13, 145)
        Me.lblTactic.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTactic.Name = "lblTactic"
        Me.lblTactic.Size = New System.Drawing.Size(52, 16)
        Me.lblTactic.TabIndex = 25
        Me.lblTactic.Text = "Tactic:"
        Me.lblTactic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLosses
        '
        Me.lblLosses.Location = New System.Drawing.Point(13, 95)
        Me.lblLosses.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLosses.Name = "lblLosses"
        Me.lblLosses.Size = New System.Drawing.Size(52, 16)
        Me.lblLosses.TabIndex = 56
        Me.lblLosses.Text = "Losses:"
        Me.lblLosses.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numTactic
        '
        Me.numTactic.Enabled = False
        Me.numTactic.Location = New System.Drawing.Point(69, 143)
        Me.numTactic.Margin = New System.Windows.Forms.Padding(2)
        Me.numTactic.Maximum = New Decimal(New Integer() {34, 0, 0, 0})
        Me.numTactic.Name = "numTactic"
        Me.numTactic.Size = New System.Drawing.Size(28, 20)
        Me.numTactic.TabIndex = 24
        Me.numTactic.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtTargetId
        '
        Me.txtTargetId.Enabled = False
        Me.txtTargetId.Location = New System.Drawing.Point(240, 92)
        Me.txtTargetId.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTargetId.Name = "txtTargetId"
        Me.txtTargetId.Size = New System.Drawing.Size(30, 20)
        Me.txtTargetId.TabIndex = 55
        '
        'txtReinf
        '
        Me.txtReinf.Location = New System.Drawing.Point(384, 44)
        Me.txtReinf.Margin = New System.Windows.Forms.Padding(2)
        Me.txtReinf.Name = "txtReinf"
        Me.txtReinf.Size = New System.Drawing.Size(30, 20)
        Me.txtReinf.TabIndex = 54
        '
        'lblReinf
        '
        Me.lblReinf.Location = New System.Drawing.Point(328, 46)
        Me.lblReinf.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReinf.Name = "lblReinf"
        Me.lblReinf.Size = New System.Drawing.Size(52, 16)
        Me.lblReinf.TabIndex = 53
        Me.lblReinf.Text = "Reinf:"
        Me.lblReinf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTargetId
        '
        Me.lblTargetId.Location = New System.Drawing.Point(184, 93)
        Me.lblTargetId.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTargetId.Name = "lblTargetId"
        Me.lblTargetId.Size = New System.Drawing.Size(52, 16)
        Me.lblTargetId.TabIndex = 52
        Me.lblTargetId.Text = "Tgt ID:"
        Me.lblTargetId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastTime
        '
        Me.txtLastTime.Enabled = False
        Me.txtLastTime.Location = New System.Drawing.Point(240, 116)
        Me.txtLastTime.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLastTime.Name = "txtLastTime"
        Me.txtLastTime.Size = New System.Drawing.Size(42, 20)
        Me.txtLastTime.TabIndex = 51
        '
        'lblLastTime
        '
        Me.lblLastTime.Location = New System.Drawing.Point(180, 117)
        Me.lblLastTime.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLastTime.Name = "lblLastTime"
        Me.lblLastTime.Size = New System.Drawing.Size(56, 16)
        Me.lblLastTime.TabIndex = 50
        Me.lblLastTime.Text = "Last Time:"
        Me.lblLastTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDestX
        '
        Me.txtDestX.Location = New System.Drawing.Point(240, 44)
        Me.txtDestX.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDestX.Name = "txtDestX"
        Me.txtDestX.Size = New System.Drawing.Size(30, 20)
        Me.txtDestX.TabIndex = 49
        '
        'txtDestY
        '
        Me.txtDestY.Location = New System.Drawing.Point(240, 68)
        Me.txtDestY.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDestY.Name = "txtDestY"
        Me.txtDestY.Size = New System.Drawing.Size(30, 20)
        Me.txtDestY.TabIndex = 48
        '
        'lblDestX
        '
        Me.lblDestX.Location = New System.Drawing.Point(184, 45)
        Me.lblDestX.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDestX.Name = "lblDestX"
        Me.lblDestX.Size = New System.Drawing.Size(52, 16)
        Me.lblDestX.TabIndex = 46
        Me.lblDestX.Text = "Dest X:"
        Me.lblDestX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrWpt
        '
        Me.txtCurrWpt.Enabled = False
        Me.txtCurrWpt.Location = New System.Drawing.Point(384, 20)
        Me.txtCurrWpt.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCurrWpt.Name = "txtCurrWpt"
        Me.txtCurrWpt.Size = New System.Drawing.Size(30, 20)
        Me.txtCurrWpt.TabIndex = 42
        '
        'txtCargoId
        '
        Me.txtCargoId.Enabled = False
        Me.txtCargoId.Location = New System.Drawing.Point(69, 68)
        Me.txtCargoId.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCargoId.Name = "txtCargoId"
        Me.txtCargoId.Size = New System.Drawing.Size(30, 20)
        Me.txtCargoId.TabIndex = 41
        '
        'lblCargoId
        '
        Me.lblCargoId.Location = New System.Drawing.Point(13, 71)
        Me.lblCargoId.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCargoId.Name = "lblCargoId"
        Me.lblCargoId.Size = New System.Drawing.Size(52, 16)
        Me.lblCargoId.TabIndex = 40
        Me.lblCargoId.Text = "Cargo ID:"
        Me.lblCargoId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWpts
        '
        Me.txtWpts.Enabled = False
        Me.txtWpts.Location = New System.Drawing.Point(240, 20)
        Me.txtWpts.Margin = New System.Windows.Forms.Padding(2)
        Me.txtWpts.Name = "txtWpts"
        Me.txtWpts.Size = New System.Drawing.Size(30, 20)
        Me.txtWpts.TabIndex = 39
        '
        'lblWpts
        '
        Me.lblWpts.Location = New System.Drawing.Point(184, 21)
        Me.lblWpts.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWpts.Name = "lblWpts"
        Me.lblWpts.Size = New System.Drawing.Size(52, 16)
        Me.lblWpts.TabIndex = 38
        Me.lblWpts.Text = "Wpts:"
        Me.lblWpts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrWpt
        '
        Me.lblCurrWpt.Location = New System.Drawing.Point(328, 23)
        Me.lblCurrWpt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCurrWpt.Name = "lblCurrWpt"
        Me.lblCurrWpt.Size = New System.Drawing.Size(52, 16)
        Me.lblCurrWpt.TabIndex = 2
        Me.lblCurrWpt.Text = "CurrWpt:"
        Me.lblCurrWpt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDestY
        '
        Me.lblDestY.Location = New System.Drawing.Point(184, 71)
        Me.lblDestY.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDestY.Name = "lblDestY"
        Me.lblDestY.Size = New System.Drawing.Size(52, 16)
        Me.lblDestY.TabIndex = 47
        Me.lblDestY.Text = "Dest Y:"
        Me.lblDestY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpUnitFlags
        '
        Me.grpUnitFlags.Controls.Add(Me.chbIaKill)
        Me.grpUnitFlags.Controls.Add(Me.chbFired)
        Me.grpUnitFlags.Controls.Add(Me.txtUnitFlags)
        Me.grpUnitFlags.Controls.Add(Me.chbHasPilots)
        Me.grpUnitFlags.Controls.Add(Me.chbNoAbort)
        Me.grpUnitFlags.Controls.Add(Me.chbLocked)
        Me.grpUnitFlags.Controls.Add(Me.chbDiverted)
        Me.grpUnitFlags.Controls.Add(Me.chbFinal)
        Me.grpUnitFlags.Controls.Add(Me.chbTempDest)
        Me.grpUnitFlags.Controls.Add(Me.chbDetached)
        Me.grpUnitFlags.Controls.Add(Me.chbTargetted)
        Me.grpUnitFlags.Controls.Add(Me.chbInactive)
        Me.grpUnitFlags.Controls.Add(Me.chbSupported)
        Me.grpUnitFlags.Controls.Add(Me.chbRetreating)
        Me.grpUnitFlags.Controls.Add(Me.chbFragmented)
        Me.grpUnitFlags.Controls.Add(Me.chbLosses)
        Me.grpUnitFlags.Controls.Add(Me.chbBroken)
        Me.grpUnitFlags.Controls.Add(Me.chbCargo)
        Me.grpUnitFlags.Controls.Add(Me.chbRefused)
        Me.grpUnitFlags.Controls.Add(Me.chbCommando)
        Me.grpUnitFlags.Controls.Add(Me.chbB1)
        Me.grpUnitFlags.Controls.Add(Me.chbEngaged)
        Me.grpUnitFlags.Controls.Add(Me.chbOrdered)
        Me.grpUnitFlags.Controls.Add(Me.chbB3)
        Me.grpUnitFlags.Controls.Add(Me.chbCombat)
        Me.grpUnitFlags.Controls.Add(Me.chbHasEcm)
        Me.grpUnitFlags.Controls.Add(Me.chbMoving)
        Me.grpUnitFlags.Controls.Add(Me.chbScripted)
        Me.grpUnitFlags.Controls.Add(Me.chbNoPlan)
        Me.grpUnitFlags.Controls.Add(Me.chbParent)
        Me.grpUnitFlags.Controls.Add(Me.chbAssigned)
        Me.grpUnitFlags.Controls.Add(Me.chbDead)
        Me.grpUnitFlags.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUnitFlags.ForeColor = System.Drawing.Color.Black
        Me.grpUnitFlags.Location = New System.Drawing.Point(660, 194)
        Me.grpUnitFlags.Margin = New System.Windows.Forms.Padding(2)
        Me.grpUnitFlags.Name = "grpUnitFlags"
        Me.grpUnitFlags.Padding = New System.Windows.Forms.Padding(2)
        Me.grpUnitFlags.Size = New System.Drawing.Size(431, 226)
        Me.grpUnitFlags.TabIndex = 135
        Me.grpUnitFlags.TabStop = False
        Me.grpUnitFlags.Text = "Unit Flags"
        '
        'chbIaKill
        '
        Me.chbIaKill.AutoSize = True
        Me.chbIaKill.Location = New System.Drawing.Point(317, 143)
        Me.chbIaKill.Margin = New System.Windows.Forms.Padding(2)
        Me.chbIaKill.Name = "chbIaKill"
        Me.chbIaKill.Size = New System.Drawing.Size(59, 20)
        Me.chbIaKill.TabIndex = 30
        Me.chbIaKill.Text = "IA Kill"
        Me.chbIaKill.UseVisualStyleBackColor = True
        '
        'chbFired
        '
        Me.chbFired.AutoSize = True
        Me.chbFired.Location = New System.Drawing.Point(317, 95)
        Me.chbFired.Margin = New System.Windows.Forms.Padding(2)
        Me.chbFired.Name = "chbFired"
        Me.chbFired.Size = New System.Drawing.Size(58, 20)
        Me.chbFired.TabIndex = 29
        Me.chbFired.Text = "Fired"
        Me.chbFired.UseVisualStyleBackColor = True
        '
        'txtUnitFlags
        '
        Me.txtUnitFlags.Enabled = False
        Me.txtUnitFlags.Location = New System.Drawing.Point(317, 189)
        Me.txtUnitFlags.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUnitFlags.Name = "txtUnitFlags"
        Me.txtUnitFlags.Size = New System.Drawing.Size(53, 22)
        Me.txtUnitFlags.TabIndex = 61
        '
        'chbHasPilots
        '
        Me.chbHasPilots.AutoSize = True
        Me.chbHasPilots.Location = New System.Drawing.Point(317, 47)
        Me.chbHasPilots.Margin = New System.Windows.Forms.Padding(2)
        Me.chbHasPilots.Name = "chbHasPilots"
        Me.chbHasPilots.Size = New System.Drawing.Size(88, 20)
        Me.chbHasPilots.TabIndex = 28
        Me.chbHasPilots.Text = "Has Pilots"
        Me.chbHasPilots.UseVisualStyleBackColor = True
        '
        'chbNoAbort
        '
        Me.chbNoAbort.AutoSize = True
        Me.chbNoAbort.Location = New System.Drawing.Point(317, 166)
        Me.chbNoAbort.Margin = New System.Windows.Forms.Padding(2)
        Me.chbNoAbort.Name = "chbNoAbort"
        Me.chbNoAbort.Size = New System.Drawing.Size(80, 20)
        Me.chbNoAbort.TabIndex = 27
        Me.chbNoAbort.Text = "No Abort"
        Me.chbNoAbort.UseVisualStyleBackColor = True
        '
        'chbLocked
        '
        Me.chbLocked.AutoSize = True
        Me.chbLocked.Location = New System.Drawing.Point(317, 119)
        Me.chbLocked.Margin = New System.Windows.Forms.Padding(2)
        Me.chbLocked.Name = "chbLocked"
        Me.chbLocked.Size = New System.Drawing.Size(72, 20)
        Me.chbLocked.TabIndex = 26
        Me.chbLocked.Text = "Locked"
        Me.chbLocked.UseVisualStyleBackColor = True
        '
        'chbDiverted
        '
        Me.chbDiverted.AutoSize = True
        Me.chbDiverted.Location = New System.Drawing.Point(317, 71)
        Me.chbDiverted.Margin = New System.Windows.Forms.Padding(2)
        Me.chbDiverted.Name = "chbDiverted"
        Me.chbDiverted.Size = New System.Drawing.Size(78, 20)
        Me.chbDiverted.TabIndex = 25
        Me.chbDiverted.Text = "Diverted"
        Me.chbDiverted.UseVisualStyleBackColor = True
        '
        'chbFinal
        '
        Me.chbFinal.AutoSize = True
        Me.chbFinal.Location = New System.Drawing.Point(317, 25)
        Me.chbFinal.Margin = New System.Windows.Forms.Padding(2)
        Me.chbFinal.Name = "chbFinal"
        Me.chbFinal.Size = New System.Drawing.Size(56, 20)
        Me.chbFinal.TabIndex = 24
        Me.chbFinal.Text = "Final"
        Me.chbFinal.UseVisualStyleBackColor = True
        '
        'chbTempDest
        '
        Me.chbTempDest.AutoSize = True
        Me.chbTempDest.Location = New System.Drawing.Point(211, 191)
        Me.chbTempDest.Margin = New System.Windows.Forms.Padding(2)
        Me.chbTempDest.Name = "chbTempDest"
        Me.chbTempDest.Size = New System.Drawing.Size(94, 20)
        Me.chbTempDest.TabIndex = 23
        Me.chbTempDest.Text = "Temp Dest"
        Me.chbTempDest.UseVisualStyleBackColor = True
        '
        'chbDetached
        '
        Me.chbDetached.AutoSize = True
        Me.chbDetached.Location = New System.Drawing.Point(211, 143)
        Me.chbDetached.Margin = New System.Windows.Forms.Padding(2)
        Me.chbDetached.Name = "chbDetached"
        Me.chbDetached.Size = New System.Drawing.Size(86, 20)
        Me.chbDetached.TabIndex = 22
        Me.chbDetached.Text = "Detached"
        Me.chbDetached.UseVisualStyleBackColor = True
        '
        'chbTargetted
        '
        Me.chbTargetted.AutoSize = True
        Me.chbTargetted.Location = New System.Drawing.Point(211, 95)
        Me.chbTargetted.Margin = New System.Windows.Forms.Padding(2)
        Me.chbTargetted.Name = "chbTargetted"
        Me.chbTargetted.Size = New System.Drawing.Size(86, 20)
        Me.chbTargetted.TabIndex = 21
        Me.chbTargetted.Text = "Targetted"
        Me.chbTargetted.UseVisualStyleBackColor = True
        '
        'chbInactive
        '
        Me.chbInactive.AutoSize = True
        Me.chbInactive.Location = New System.Drawing.Point(211, 49)
        Me.chbInactive.Margin = New System.Windows.Forms.Padding(2)
        Me.chbInactive.Name = "chbInactive"
        Me.chbInactive.Size = New System.Drawing.Size(73, 20)
        Me.chbInactive.TabIndex = 20
        Me.chbInactive.Text = "Inactive"
        Me.chbInactive.UseVisualStyleBackColor = True
        '
        'chbSupported
        '
        Me.chbSupported.AutoSize = True
        Me.chbSupported.Location = New System.Drawing.Point(211, 166)
        Me.chbSupported.Margin = New System.Windows.Forms.Padding(2)
        Me.chbSupported.Name = "chbSupported"
        Me.chbSupported.Size = New System.Drawing.Size(90, 20)
        Me.chbSupported.TabIndex = 19
        Me.chbSupported.Text = "Supported"
        Me.chbSupported.UseVisualStyleBackColor = True
        '
        'chbRetreating
        '
        Me.chbRetreating.AutoSize = True
        Me.chbRetreating.Location = New System.Drawing.Point(211, 119)
        Me.chbRetreating.Margin = New System.Windows.Forms.Padding(2)
        Me.chbRetreating.Name = "chbRetreating"
        Me.chbRetreating.Size = New System.Drawing.Size(89, 20)
        Me.chbRetreating.TabIndex = 18
        Me.chbRetreating.Text = "Retreating"
        Me.chbRetreating.UseVisualStyleBackColor = True
        '
        'chbFragmented
        '
        Me.chbFragmented.AutoSize = True
        Me.chbFragmented.Location = New System.Drawing.Point(211, 71)
        Me.chbFragmented.Margin = New System.Windows.Forms.Padding(2)
        Me.chbFragmented.Name = "chbFragmented"
        Me.chbFragmented.Size = New System.Drawing.Size(100, 20)
        Me.chbFragmented.TabIndex = 17
        Me.chbFragmented.Text = "Fragmented"
        Me.chbFragmented.UseVisualStyleBackColor = True
        '
        'chbLosses
        '
        Me.chbLosses.AutoSize = True
        Me.chbLosses.Location = New System.Drawing.Point(211, 26)
        Me.chbLosses.Margin = New System.Windows.Forms.Padding(2)
        Me.chbLosses.Name = "chbLosses"
        Me.chbLosses.Size = New System.Drawing.Size(71, 20)
        Me.chbLosses.TabIndex = 16
        Me.chbLosses.Text = "Losses"
        Me.chbLosses.UseVisualStyleBackColor = True
        '
        'chbBroken
        '
        Me.chbBroken.AutoSize = True
        Me.chbBroken.Location = New System.Drawing.Point(109, 191)
        Me.chbBroken.Margin = New System.Windows.Forms.Padding(2)
        Me.chbBroken.Name = "chbBroken"
        Me.chbBroken.Size = New System.Drawing.Size(70, 20)
        Me.chbBroken.TabIndex = 15
        Me.chbBroken.Text = "Broken"
        Me.chbBroken.UseVisualStyleBackColor = True
        '
        'chbCargo
        '
        Me.chbCargo.AutoSize = True
        Me.chbCargo.Location = New System.Drawing.Point(110, 143)
        Me.chbCargo.Margin = New System.Windows.Forms.Padding(2)
        Me.chbCargo.Name = "chbCargo"
        Me.chbCargo.Size = New System.Drawing.Size(64, 20)
        Me.chbCargo.TabIndex = 14
        Me.chbCargo.Text = "Cargo"
        Me.chbCargo.UseVisualStyleBackColor = True
        '
        'chbRefused
        '
        Me.chbRefused.AutoSize = True
        Me.chbRefused.Location = New System.Drawing.Point(110, 95)
        Me.chbRefused.Margin = New System.Windows.Forms.Padding(2)
        Me.chbRefused.Name = "chbRefused"
        Me.chbRefused.Size = New System.Drawing.Size(78, 20)
        Me.chbRefused.TabIndex = 13
        Me.chbRefused.Text = "Refused"
        Me.chbRefused.UseVisualStyleBackColor = True
        '
        'chbCommando
        '
        Me.chbCommando.AutoSize = True
        Me.chbCommando.Location = New System.Drawing.Point(110, 49)
        Me.chbCommando.Margin = New System.Windows.Forms.Padding(2)
        Me.chbCommando.Name = "chbCommando"
        Me.chbCommando.Size = New System.Drawing.Size(97, 20)
        Me.chbCommando.TabIndex = 12
        Me.chbCommando.Text = "Commando"
        Me.chbCommando.UseVisualStyleBackColor = True
        '
        'chbB1
        '
        Me.chbB1.AutoSize = True
        Me.chbB1.Location = New System.Drawing.Point(12, 191)
        Me.chbB1.Margin = New System.Windows.Forms.Padding(2)
        Me.chbB1.Name = "chbB1"
        Me.chbB1.Size = New System.Drawing.Size(43, 20)
        Me.chbB1.TabIndex = 11
        Me.chbB1.Text = "B1"
        Me.chbB1.UseVisualStyleBackColor = True
        '
        'chbEngaged
        '
        Me.chbEngaged.AutoSize = True
        Me.chbEngaged.Location = New System.Drawing.Point(12, 167)
        Me.chbEngaged.Margin = New System.Windows.Forms.Padding(2)
        Me.chbEngaged.Name = "chbEngaged"
        Me.chbEngaged.Size = New System.Drawing.Size(83, 20)
        Me.chbEngaged.TabIndex = 10
        Me.chbEngaged.Text = "Engaged"
        Me.chbEngaged.UseVisualStyleBackColor = True
        '
        'chbOrdered
        '
        Me.chbOrdered.AutoSize = True
        Me.chbOrdered.Location = New System.Drawing.Point(12, 95)
        Me.chbOrdered.Margin = New System.Windows.Forms.Padding(2)
        Me.chbOrdered.Name = "chbOrdered"
        Me.chbOrdered.Size = New System.Drawing.Size(77, 20)
        Me.chbOrdered.TabIndex = 9
        Me.chbOrdered.Text = "Ordered"
        Me.chbOrdered.UseVisualStyleBackColor = True
        '
        'chbB3
        '
        Me.chbB3.AutoSize = True
        Me.chbB3.Location = New System.Drawing.Point(12, 47)
        Me.chbB3.Margin = New System.Windows.Forms.Padding(2)
        Me.chbB3.Name = "chbB3"
        Me.chbB3.Size = New System.Drawing.Size(43, 20)
        Me.chbB3.TabIndex = 8
        Me.chbB3.Text = "B3"
        Me.chbB3.UseVisualStyleBackColor = True
        '
        'chbCombat
        '
        Me.chbCombat.AutoSize = True
        Me.chbCombat.Location = New System.Drawing.Point(110, 167)
        Me.chbCombat.Margin = New System.Windows.Forms.Padding(2)
        Me.chbCombat.Name = "chbCombat"
        Me.chbCombat.Size = New System.Drawing.Size(74, 20)
        Me.chbCombat.TabIndex = 7
        Me.chbCombat.Text = "Combat"
        Me.chbCombat.UseVisualStyleBackColor = True
        '
        'chbHasEcm
        '
        Me.chbHasEcm.AutoSize = True
        Me.chbHasEcm.Location = New System.Drawing.Point(110, 119)
        Me.chbHasEcm.Margin = New System.Windows.Forms.Padding(2)
        Me.chbHasEcm.Name = "chbHasEcm"
        Me.chbHasEcm.Size = New System.Drawing.Size(84, 20)
        Me.chbHasEcm.TabIndex = 6
        Me.chbHasEcm.Text = "Has ECM"
        Me.chbHasEcm.UseVisualStyleBackColor = True
        '
        'chbMoving
        '
        Me.chbMoving.AutoSize = True
        Me.chbMoving.Location = New System.Drawing.Point(110, 71)
        Me.chbMoving.Margin = New System.Windows.Forms.Padding(2)
        Me.chbMoving.Name = "chbMoving"
        Me.chbMoving.Size = New System.Drawing.Size(71, 20)
        Me.chbMoving.TabIndex = 5
        Me.chbMoving.Text = "Moving"
        Me.chbMoving.UseVisualStyleBackColor = True
        '
        'chbScripted
        '
        Me.chbScripted.AutoSize = True
        Me.chbScripted.Location = New System.Drawing.Point(110, 26)
        Me.chbScripted.Margin = New System.Windows.Forms.Padding(2)
        Me.chbScripted.Name = "chbScripted"
        Me.chbScripted.Size = New System.Drawing.Size(77, 20)
        Me.chbScripted.TabIndex = 4
        Me.chbScripted.Text = "Scripted"
        Me.chbScripted.UseVisualStyleBackColor = True
        '
        'chbNoPlan
        '
        Me.chbNoPlan.AutoSize = True
        Me.chbNoPlan.Location = New System.Drawing.Point(12, 119)
        Me.chbNoPlan.Margin = New System.Windows.Forms.Padding(2)
        Me.chbNoPlan.Name = "chbNoPlan"
        Me.chbNoPlan.Size = New System.Drawing.Size(75, 20)
        Me.chbNoPlan.TabIndex = 3
        Me.chbNoPlan.Text = "No Plan"
        Me.chbNoPlan.UseVisualStyleBackColor = True
        '
        'chbParent
        '
        Me.chbParent.AutoSize = True
        Me.chbParent.Location = New System.Drawing.Point(12, 143)
        Me.chbParent.Margin = New System.Windows.Forms.Padding(2)
        Me.chbParent.Name = "chbParent"
        Me.chbParent.Size = New System.Drawing.Size(66, 20)
        Me.chbParent.TabIndex = 2
        Me.chbParent.Text = "Parent"
        Me.chbParent.UseVisualStyleBackColor = True
        '
        'chbAssigned
        '
        Me.chbAssigned.AutoSize = True
        Me.chbAssigned.Location = New System.Drawing.Point(12, 71)
        Me.chbAssigned.Margin = New System.Windows.Forms.Padding(2)
        Me.chbAssigned.Name = "chbAssigned"
        Me.chbAssigned.Size = New System.Drawing.Size(84, 20)
        Me.chbAssigned.TabIndex = 1
        Me.chbAssigned.Text = "Assigned"
        Me.chbAssigned.UseVisualStyleBackColor = True
        '
        'chbDead
        '
        Me.chbDead.AutoSize = True
        Me.chbDead.Location = New System.Drawing.Point(12, 25)
        Me.chbDead.Margin = New System.Windows.Forms.Padding(2)
        Me.chbDead.Name = "chbDead"
        Me.chbDead.Size = New System.Drawing.Size(61, 20)
        Me.chbDead.TabIndex = 0
        Me.chbDead.Text = "Dead"
        Me.chbDead.UseVisualStyleBackColor = True
        '
        'lblAobj_Val
        '
        Me.lblAobj_Val.AutoSize = True
        Me.lblAobj_Val.Location = New System.Drawing.Point(167, 28)
        Me.lblAobj_Val.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAobj_Val.Name = "lblAobj_Val"
        Me.lblAobj_Val.Size = New System.Drawing.Size(31, 13)
        Me.lblAobj_Val.TabIndex = 40
        Me.lblAobj_Val.Text = "Aobj:"
        '
        'lblAobj
        '
        Me.lblAobj.AutoSize = True
        Me.lblAobj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAobj.Location = New System.Drawing.Point(85, 25)
        Me.lblAobj.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAobj.Name = "lblAobj"
        Me.lblAobj.Size = New System.Drawing.Size(44, 16)
        Me.lblAobj.TabIndex = 38
        Me.lblAobj.Text = "Aobj:"
        '
        'txtAobj
        '
        Me.txtAobj.Enabled = False
        Me.txtAobj.Location = New System.Drawing.Point(133, 24)
        Me.txtAobj.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAobj.Name = "txtAobj"
        Me.txtAobj.Size = New System.Drawing.Size(30, 20)
        Me.txtAobj.TabIndex = 39
        '
        'grpInfo
        '
        Me.grpInfo.BackColor = System.Drawing.SystemColors.Control
        Me.grpInfo.Controls.Add(Me.lblAObjLocation)
        Me.grpInfo.Controls.Add(Me.cboOrders)
        Me.grpInfo.Controls.Add(Me.lblOrders)
        Me.grpInfo.Controls.Add(Me.cboAobj)
        Me.grpInfo.Controls.Add(Me.btnBatSameAobj)
        Me.grpInfo.Controls.Add(Me.txtX)
        Me.grpInfo.Controls.Add(Me.lblX)
        Me.grpInfo.Controls.Add(Me.lblY)
        Me.grpInfo.Controls.Add(Me.txtY)
        Me.grpInfo.Controls.Add(Me.lblAobj_Val)
        Me.grpInfo.Controls.Add(Me.txtAobj)
        Me.grpInfo.Controls.Add(Me.lblAobj)
        Me.grpInfo.ForeColor = System.Drawing.Color.Black
        Me.grpInfo.Location = New System.Drawing.Point(296, 194)
        Me.grpInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Padding = New System.Windows.Forms.Padding(2)
        Me.grpInfo.Size = New System.Drawing.Size(360, 186)
        Me.grpInfo.TabIndex = 136
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Info"
        '
        'lblAObjLocation
        '
        Me.lblAObjLocation.Location = New System.Drawing.Point(39, 98)
        Me.lblAObjLocation.Name = "lblAObjLocation"
        Me.lblAObjLocation.Size = New System.Drawing.Size(286, 16)
        Me.lblAObjLocation.TabIndex = 143
        Me.lblAObjLocation.Text = "Assigned Obj:"
        '
        'cboOrders
        '
        Me.cboOrders.FormattingEnabled = True
        Me.cboOrders.Location = New System.Drawing.Point(71, 156)
        Me.cboOrders.Margin = New System.Windows.Forms.Padding(2)
        Me.cboOrders.Name = "cboOrders"
        Me.cboOrders.Size = New System.Drawing.Size(166, 21)
        Me.cboOrders.TabIndex = 142
        '
        'lblOrders
        '
        Me.lblOrders.AutoSize = True
        Me.lblOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrders.Location = New System.Drawing.Point(8, 157)
        Me.lblOrders.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Size = New System.Drawing.Size(59, 16)
        Me.lblOrders.TabIndex = 141
        Me.lblOrders.Text = "Orders:"
        '
        'cboAobj
        '
        Me.cboAobj.FormattingEnabled = True
        Me.cboAobj.Location = New System.Drawing.Point(42, 72)
        Me.cboAobj.Margin = New System.Windows.Forms.Padding(2)
        Me.cboAobj.Name = "cboAobj"
        Me.cboAobj.Size = New System.Drawing.Size(283, 21)
        Me.cboAobj.TabIndex = 140
        '
        'btnBatSameAobj
        '
        Me.btnBatSameAobj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatSameAobj.Location = New System.Drawing.Point(71, 125)
        Me.btnBatSameAobj.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBatSameAobj.Name = "btnBatSameAobj"
        Me.btnBatSameAobj.Size = New System.Drawing.Size(166, 24)
        Me.btnBatSameAobj.TabIndex = 139
        Me.btnBatSameAobj.Text = "Assign batts to same Aobj"
        Me.btnBatSameAobj.UseVisualStyleBackColor = True
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(42, 24)
        Me.txtX.Margin = New System.Windows.Forms.Padding(2)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(30, 20)
        Me.txtX.TabIndex = 53
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Location = New System.Drawing.Point(22, 27)
        Me.lblX.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(17, 13)
        Me.lblX.TabIndex = 50
        Me.lblX.Text = "X:"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Location = New System.Drawing.Point(21, 51)
        Me.lblY.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(17, 13)
        Me.lblY.TabIndex = 51
        Me.lblY.Text = "Y:"
        Me.lblY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(42, 48)
        Me.txtY.Margin = New System.Windows.Forms.Padding(2)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(30, 20)
        Me.txtY.TabIndex = 52
        '
        'lblDivisionVal
        '
        Me.lblDivisionVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDivisionVal.Location = New System.Drawing.Point(84, 54)
        Me.lblDivisionVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDivisionVal.Name = "lblDivisionVal"
        Me.lblDivisionVal.Size = New System.Drawing.Size(208, 20)
        Me.lblDivisionVal.TabIndex = 137
        Me.lblDivisionVal.Text = "DivisionVal"
        '
        'btnBatAtBriLoc
        '
        Me.btnBatAtBriLoc.Location = New System.Drawing.Point(388, 396)
        Me.btnBatAtBriLoc.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBatAtBriLoc.Name = "btnBatAtBriLoc"
        Me.btnBatAtBriLoc.Size = New System.Drawing.Size(119, 24)
        Me.btnBatAtBriLoc.TabIndex = 138
        Me.btnBatAtBriLoc.Text = "Batt > Bri Location"
        Me.btnBatAtBriLoc.UseVisualStyleBackColor = True
        '
        'btnDelBrigadeComplete
        '
        Me.btnDelBrigadeComplete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelBrigadeComplete.Location = New System.Drawing.Point(142, 243)
        Me.btnDelBrigadeComplete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDelBrigadeComplete.Name = "btnDelBrigadeComplete"
        Me.btnDelBrigadeComplete.Size = New System.Drawing.Size(137, 24)
        Me.btnDelBrigadeComplete.TabIndex = 139
        Me.btnDelBrigadeComplete.Text = "Del Brigade (incl Bat)"
        Me.btnDelBrigadeComplete.UseVisualStyleBackColor = True
        '
        'btnViewDivision
        '
        Me.btnViewDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewDivision.Location = New System.Drawing.Point(84, 80)
        Me.btnViewDivision.Margin = New System.Windows.Forms.Padding(2)
        Me.btnViewDivision.Name = "btnViewDivision"
        Me.btnViewDivision.Size = New System.Drawing.Size(137, 24)
        Me.btnViewDivision.TabIndex = 140
        Me.btnViewDivision.Text = "View Division"
        Me.btnViewDivision.UseVisualStyleBackColor = True
        '
        'btnBatSameDiv
        '
        Me.btnBatSameDiv.Location = New System.Drawing.Point(511, 396)
        Me.btnBatSameDiv.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBatSameDiv.Name = "btnBatSameDiv"
        Me.btnBatSameDiv.Size = New System.Drawing.Size(119, 24)
        Me.btnBatSameDiv.TabIndex = 141
        Me.btnBatSameDiv.Text = "Batt > Bri Division"
        Me.btnBatSameDiv.UseVisualStyleBackColor = True
        '
        'grpSupport
        '
        Me.grpSupport.Controls.Add(Me.Label1)
        Me.grpSupport.Controls.Add(Me.lblTotalSupportVeh)
        Me.grpSupport.Controls.Add(Me.dgvSupport)
        Me.grpSupport.ForeColor = System.Drawing.Color.Black
        Me.grpSupport.Location = New System.Drawing.Point(11, 619)
        Me.grpSupport.Margin = New System.Windows.Forms.Padding(2)
        Me.grpSupport.Name = "grpSupport"
        Me.grpSupport.Padding = New System.Windows.Forms.Padding(2)
        Me.grpSupport.Size = New System.Drawing.Size(930, 191)
        Me.grpSupport.TabIndex = 142
        Me.grpSupport.TabStop = False
        Me.grpSupport.Text = "Support Elements"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(88, 15)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 18)
        Me.Label1.TabIndex = 2
        '
        'lblTotalSupportVeh
        '
        Me.lblTotalSupportVeh.Location = New System.Drawing.Point(9, 15)
        Me.lblTotalSupportVeh.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalSupportVeh.Name = "lblTotalSupportVeh"
        Me.lblTotalSupportVeh.Size = New System.Drawing.Size(200, 18)
        Me.lblTotalSupportVeh.TabIndex = 1
        Me.lblTotalSupportVeh.Text = "Total Vehicles:"
        '
        'dgvSupport
        '
        Me.dgvSupport.AllowUserToAddRows = False
        Me.dgvSupport.AllowUserToDeleteRows = False
        Me.dgvSupport.AllowUserToResizeColumns = False
        Me.dgvSupport.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSupport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSupport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSupport.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.Column6})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSupport.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSupport.Location = New System.Drawing.Point(9, 39)
        Me.dgvSupport.Margin = New System.Windows.Forms.Padding(2)
        Me.dgvSupport.Name = "dgvSupport"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSupport.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSupport.RowHeadersVisible = False
        Me.dgvSupport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSupport.Size = New System.Drawing.Size(909, 138)
        Me.dgvSupport.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "CT"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Vehicles"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Division"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Country"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 120
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "X"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Y"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "Assigned Obj"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 196
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(9, 34)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(70, 13)
        Me.lblDescription.TabIndex = 143
        Me.lblDescription.Text = "lblDescription"
        '
        'fclsBrigade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1110, 838)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.grpSupport)
        Me.Controls.Add(Me.btnBatSameDiv)
        Me.Controls.Add(Me.btnViewDivision)
        Me.Controls.Add(Me.btnDelBrigadeComplete)
        Me.Controls.Add(Me.btnBatAtBriLoc)
        Me.Controls.Add(Me.lblDivisionVal)
        Me.Controls.Add(Me.grpInfo)
        Me.Controls.Add(Me.grpUnitFlags)
        Me.Controls.Add(Me.grpUnitProperty)
        Me.Controls.Add(Me.btnDeleteBrigade)
        Me.Controls.Add(Me.lblDivision)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.btnAddBatt)
        Me.Controls.Add(Me.btnRemoveBatt)
        Me.Controls.Add(Me.grpElements)
        Me.Controls.Add(Me.grpBaseObj)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblName)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "fclsBrigade"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Brigade"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBaseObj.ResumeLayout(False)
        Me.grpBaseObj.PerformLayout()
        Me.grpBaseFlags.ResumeLayout(False)
        Me.grpBaseFlags.PerformLayout()
        Me.grpElements.ResumeLayout(False)
        CType(Me.dgvBrigadeElements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUnitProperty.ResumeLayout(False)
        Me.grpUnitProperty.PerformLayout()
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTactic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUnitFlags.ResumeLayout(False)
        Me.grpUnitFlags.PerformLayout()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.grpSupport.ResumeLayout(False)
        CType(Me.dgvSupport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
