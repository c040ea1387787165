Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsFed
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvFed = New System.Windows.Forms.DataGridView()
        Me.chbShowAll = New System.Windows.Forms.CheckBox()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblBaseCoordinates = New System.Windows.Forms.Label()
        Me.lblNumFeatures = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cmsFedOld = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsFed = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.chbNr = New System.Windows.Forms.CheckBox()
        Me.btnReloadFedInfo = New System.Windows.Forms.Button()
        Me.lblOrig = New System.Windows.Forms.Label()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblOrg = New System.Windows.Forms.Label()
        Me.lblM = New System.Windows.Forms.Label()
        Me.lblP = New System.Windows.Forms.Label()
        Me.lblF = New System.Windows.Forms.Label()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.lblZoom = New System.Windows.Forms.Label()
        Me.chbIgnore = New System.Windows.Forms.CheckBox()
        Me.lblI = New System.Windows.Forms.Label()
        Me.lblIgnore = New System.Windows.Forms.Label()
        Me.chbFill = New System.Windows.Forms.CheckBox()
        Me.lblCurCoordinates = New System.Windows.Forms.Label()
        Me.lblCurCoord = New System.Windows.Forms.Label()
        Me.lsbSelect = New System.Windows.Forms.ListBox()
        Me.lblFaclonXY = New System.Windows.Forms.Label()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.lblOff = New System.Windows.Forms.Label()
        Me.chbDrawEverything = New System.Windows.Forms.CheckBox()
        Me.chbCenter = New System.Windows.Forms.CheckBox()
        Me.lblBaseEast = New System.Windows.Forms.Label()
        Me.lblBaseNorth = New System.Windows.Forms.Label()
        Me.lblBase = New System.Windows.Forms.Label()
        Me.lblSelOffsetY = New System.Windows.Forms.Label()
        Me.lblSelOffsetX = New System.Windows.Forms.Label()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.btnNewCenter = New System.Windows.Forms.Button()
        Me.btnResetCenter = New System.Windows.Forms.Button()
        Me.btnHdr = New System.Windows.Forms.Button()
        Me.chbTiles = New System.Windows.Forms.CheckBox()
        Me.btnReloadTiles = New System.Windows.Forms.Button()
        Me.chbNoTaxiway = New System.Windows.Forms.CheckBox()
        Me.chbNoLights = New System.Windows.Forms.CheckBox()
        Me.chbDrawGrid = New System.Windows.Forms.CheckBox()
        Me.cboSize = New System.Windows.Forms.ComboBox()
        Me.lblMapXY = New System.Windows.Forms.Label()
        Me.lblMap_XY = New System.Windows.Forms.Label()
        Me.btnSavePic = New System.Windows.Forms.Button()
        Me.chbNoTrees = New System.Windows.Forms.CheckBox()
        Me.chbNoFence = New System.Windows.Forms.CheckBox()
        Me.lblMouse = New System.Windows.Forms.Label()
        Me.chbNoVasi = New System.Windows.Forms.CheckBox()
        Me.numHeading = New System.Windows.Forms.NumericUpDown()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblHdg = New System.Windows.Forms.Label()
        Me.btnX_Down = New System.Windows.Forms.Button()
        Me.btnX_Up = New System.Windows.Forms.Button()
        Me.btnY_Down = New System.Windows.Forms.Button()
        Me.btnY_Up = New System.Windows.Forms.Button()
        Me.cntFedMap = New MissionCommander.cntImageControl()
        Me.btnH_Down = New System.Windows.Forms.Button()
        Me.btnH_Up = New System.Windows.Forms.Button()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.List = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DistFromCnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvFed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFedOld.SuspendLayout()
        Me.cmsFed.SuspendLayout()
        CType(Me.numHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvFed
        '
        Me.dgvFed.AllowUserToAddRows = False
        Me.dgvFed.AllowUserToDeleteRows = False
        Me.dgvFed.AllowUserToResizeColumns = False
        Me.dgvFed.AllowUserToResizeRows = False
        Me.dgvFed.BackgroundColor = System.Drawing.Color.White
        Me.dgvFed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFed.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvFed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFed.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.List, Me.Column2, Me.Column3, Me.Column4, Me.Column9, Me.Value, Me.Column10, Me.Column17, Me.Column7, Me.Column5, Me.Column6, Me.DistFromCnt})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFed.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvFed.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvFed.Location = New System.Drawing.Point(641, 60)
        Me.dgvFed.MultiSelect = False
        Me.dgvFed.Name = "dgvFed"
        Me.dgvFed.RowHeadersVisible = False
        Me.dgvFed.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFed.Size = New System.Drawing.Size(755, 353)
        Me.dgvFed.TabIndex = 0
        '
        'chbShowAll
        '
        Me.chbShowAll.AutoSize = True
        Me.chbShowAll.Location = New System.Drawing.Point(641, 11)
        Me.chbShowAll.Name = "chbShowAll"
        Me.chbShowAll.Size = New System.Drawing.Size(66, 17)
        Me.chbShowAll.TabIndex = 1
        Me.chbShowAll.Text = "Show all"
        Me.chbShowAll.UseVisualStyleBackColor = True
        '
        'lblCoordinates
        '
        Me.lblCoordinates.AutoSize = True
        Me.lblCoordinates.Location = New System.Drawing.Point(638, 30)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(66, 13)
        Me.lblCoordinates.TabIndex = 2
        Me.lblCoordinates.Text = "Coordinates:"
        '
        'lblBaseCoordinates
        '
        Me.lblBaseCoordinates.AutoSize = True
        Me.lblBaseCoordinates.Location = New System.Drawing.Point(703, 30)
        Me.lblBaseCoordinates.Name = "lblBaseCoordinates"
        Me.lblBaseCoordinates.Size = New System.Drawing.Size(63, 13)
        Me.lblBaseCoordinates.TabIndex = 3
        Me.lblBaseCoordinates.Text = "Coordinates"
        '
        'lblNumFeatures
        '
        Me.lblNumFeatures.AutoSize = True
        Me.lblNumFeatures.Location = New System.Drawing.Point(715, 12)
        Me.lblNumFeatures.Name = "lblNumFeatures"
        Me.lblNumFeatures.Size = New System.Drawing.Size(80, 13)
        Me.lblNumFeatures.TabIndex = 4
        Me.lblNumFeatures.Text = "lblNumFeatures"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(12, 774)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 21)
        Me.btnCancel.TabIndex = 116
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(1291, 774)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 21)
        Me.btnApply.TabIndex = 115
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cmsFedOld
        '
        Me.cmsFedOld.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.cmsFedOld.Name = "cmsFed"
        Me.cmsFedOld.Size = New System.Drawing.Size(140, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.ToolStripMenuItem1.Text = "Set as Target"
        '
        'cmsFed
        '
        Me.cmsFed.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10})
        Me.cmsFed.Name = "cmsFed"
        Me.cmsFed.Size = New System.Drawing.Size(157, 114)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem6.Text = "Set as Target"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem7.Text = "Set No Damage"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem8.Text = "Set Destroyed"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem9.Text = "Set Damaged"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem10.Text = "Set Repaired"
        '
        'chbNr
        '
        Me.chbNr.AutoSize = True
        Me.chbNr.Location = New System.Drawing.Point(13, 649)
        Me.chbNr.Name = "chbNr"
        Me.chbNr.Size = New System.Drawing.Size(84, 17)
        Me.chbNr.TabIndex = 119
        Me.chbNr.Text = "Show Name"
        Me.chbNr.UseVisualStyleBackColor = True
        '
        'btnReloadFedInfo
        '
        Me.btnReloadFedInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReloadFedInfo.Location = New System.Drawing.Point(508, 624)
        Me.btnReloadFedInfo.Name = "btnReloadFedInfo"
        Me.btnReloadFedInfo.Size = New System.Drawing.Size(105, 21)
        Me.btnReloadFedInfo.TabIndex = 120
        Me.btnReloadFedInfo.Text = "Reload FedInfo"
        Me.btnReloadFedInfo.UseVisualStyleBackColor = True
        '
        'lblOrig
        '
        Me.lblOrig.AutoSize = True
        Me.lblOrig.Location = New System.Drawing.Point(962, 483)
        Me.lblOrig.Name = "lblOrig"
        Me.lblOrig.Size = New System.Drawing.Size(36, 13)
        Me.lblOrig.TabIndex = 121
        Me.lblOrig.Text = "lblOrig"
        '
        'lblPos
        '
        Me.lblPos.AutoSize = True
        Me.lblPos.Location = New System.Drawing.Point(962, 518)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(35, 13)
        Me.lblPos.TabIndex = 123
        Me.lblPos.Text = "lblPos"
        '
        'lblFeet
        '
        Me.lblFeet.AutoSize = True
        Me.lblFeet.Location = New System.Drawing.Point(981, 441)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(38, 13)
        Me.lblFeet.TabIndex = 124
        Me.lblFeet.Text = "lblFeet"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(42, 32)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(35, 13)
        Me.lblInfo.TabIndex = 125
        Me.lblInfo.Text = "lblInfo"
        '
        'lblOrg
        '
        Me.lblOrg.AutoSize = True
        Me.lblOrg.Location = New System.Drawing.Point(926, 483)
        Me.lblOrg.Name = "lblOrg"
        Me.lblOrg.Size = New System.Drawing.Size(29, 13)
        Me.lblOrg.TabIndex = 126
        Me.lblOrg.Text = "Orig:"
        '
        'lblM
        '
        Me.lblM.AutoSize = True
        Me.lblM.Location = New System.Drawing.Point(914, 500)
        Me.lblM.Name = "lblM"
        Me.lblM.Size = New System.Drawing.Size(42, 13)
        Me.lblM.TabIndex = 127
        Me.lblM.Text = "Mouse:"
        '
        'lblP
        '
        Me.lblP.AutoSize = True
        Me.lblP.Location = New System.Drawing.Point(928, 518)
        Me.lblP.Name = "lblP"
        Me.lblP.Size = New System.Drawing.Size(28, 13)
        Me.lblP.TabIndex = 128
        Me.lblP.Text = "Pos:"
        '
        'lblF
        '
        Me.lblF.AutoSize = True
        Me.lblF.Location = New System.Drawing.Point(954, 441)
        Me.lblF.Name = "lblF"
        Me.lblF.Size = New System.Drawing.Size(31, 13)
        Me.lblF.TabIndex = 129
        Me.lblF.Text = "Feet:"
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Location = New System.Drawing.Point(919, 468)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(37, 13)
        Me.lblZ.TabIndex = 131
        Me.lblZ.Text = "Zoom:"
        '
        'lblZoom
        '
        Me.lblZoom.AutoSize = True
        Me.lblZoom.Location = New System.Drawing.Point(962, 468)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(44, 13)
        Me.lblZoom.TabIndex = 130
        Me.lblZoom.Text = "lblZoom"
        '
        'chbIgnore
        '
        Me.chbIgnore.AutoSize = True
        Me.chbIgnore.Checked = True
        Me.chbIgnore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbIgnore.Location = New System.Drawing.Point(141, 691)
        Me.chbIgnore.Name = "chbIgnore"
        Me.chbIgnore.Size = New System.Drawing.Size(89, 17)
        Me.chbIgnore.TabIndex = 132
        Me.chbIgnore.Text = "Cursor Ignore"
        Me.chbIgnore.UseVisualStyleBackColor = True
        Me.chbIgnore.Visible = False
        '
        'lblI
        '
        Me.lblI.AutoSize = True
        Me.lblI.Location = New System.Drawing.Point(712, 600)
        Me.lblI.Name = "lblI"
        Me.lblI.Size = New System.Drawing.Size(40, 13)
        Me.lblI.TabIndex = 134
        Me.lblI.Text = "Ignore:"
        Me.lblI.Visible = False
        '
        'lblIgnore
        '
        Me.lblIgnore.AutoSize = True
        Me.lblIgnore.Location = New System.Drawing.Point(749, 600)
        Me.lblIgnore.Name = "lblIgnore"
        Me.lblIgnore.Size = New System.Drawing.Size(47, 13)
        Me.lblIgnore.TabIndex = 133
        Me.lblIgnore.Text = "lblIgnore"
        Me.lblIgnore.Visible = False
        '
        'chbFill
        '
        Me.chbFill.AutoSize = True
        Me.chbFill.Checked = True
        Me.chbFill.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbFill.Location = New System.Drawing.Point(13, 627)
        Me.chbFill.Name = "chbFill"
        Me.chbFill.Size = New System.Drawing.Size(77, 17)
        Me.chbFill.TabIndex = 135
        Me.chbFill.Text = "Fill Objects"
        Me.chbFill.UseVisualStyleBackColor = True
        '
        'lblCurCoordinates
        '
        Me.lblCurCoordinates.AutoSize = True
        Me.lblCurCoordinates.Location = New System.Drawing.Point(220, 628)
        Me.lblCurCoordinates.Name = "lblCurCoordinates"
        Me.lblCurCoordinates.Size = New System.Drawing.Size(99, 13)
        Me.lblCurCoordinates.TabIndex = 137
        Me.lblCurCoordinates.Text = "Cursor Coordinates:"
        '
        'lblCurCoord
        '
        Me.lblCurCoord.AutoSize = True
        Me.lblCurCoord.Location = New System.Drawing.Point(320, 628)
        Me.lblCurCoord.Name = "lblCurCoord"
        Me.lblCurCoord.Size = New System.Drawing.Size(61, 13)
        Me.lblCurCoord.TabIndex = 136
        Me.lblCurCoord.Text = "lblCurCoord"
        '
        'lsbSelect
        '
        Me.lsbSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lsbSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsbSelect.ForeColor = System.Drawing.Color.White
        Me.lsbSelect.ItemHeight = 20
        Me.lsbSelect.Items.AddRange(New Object() {"View 3D Model", "Set as target", "Set No Damage", "Set Destroyed", "Set Damaged", "Set Repaired", "Select object"})
        Me.lsbSelect.Location = New System.Drawing.Point(129, 32)
        Me.lsbSelect.Name = "lsbSelect"
        Me.lsbSelect.Size = New System.Drawing.Size(144, 124)
        Me.lsbSelect.TabIndex = 172
        Me.lsbSelect.Visible = False
        '
        'lblFaclonXY
        '
        Me.lblFaclonXY.AutoSize = True
        Me.lblFaclonXY.Location = New System.Drawing.Point(638, 45)
        Me.lblFaclonXY.Name = "lblFaclonXY"
        Me.lblFaclonXY.Size = New System.Drawing.Size(59, 13)
        Me.lblFaclonXY.TabIndex = 173
        Me.lblFaclonXY.Text = "Falcon XY:"
        '
        'lblOffset
        '
        Me.lblOffset.AutoSize = True
        Me.lblOffset.Location = New System.Drawing.Point(318, 649)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(45, 13)
        Me.lblOffset.TabIndex = 174
        Me.lblOffset.Text = "lblOffset"
        '
        'lblOff
        '
        Me.lblOff.AutoSize = True
        Me.lblOff.Location = New System.Drawing.Point(281, 649)
        Me.lblOff.Name = "lblOff"
        Me.lblOff.Size = New System.Drawing.Size(38, 13)
        Me.lblOff.TabIndex = 175
        Me.lblOff.Text = "Offset:"
        '
        'chbDrawEverything
        '
        Me.chbDrawEverything.AutoSize = True
        Me.chbDrawEverything.Checked = True
        Me.chbDrawEverything.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbDrawEverything.Location = New System.Drawing.Point(662, 661)
        Me.chbDrawEverything.Name = "chbDrawEverything"
        Me.chbDrawEverything.Size = New System.Drawing.Size(104, 17)
        Me.chbDrawEverything.TabIndex = 176
        Me.chbDrawEverything.Text = "Draw Everything"
        Me.chbDrawEverything.UseVisualStyleBackColor = True
        '
        'chbCenter
        '
        Me.chbCenter.AutoSize = True
        Me.chbCenter.Location = New System.Drawing.Point(141, 671)
        Me.chbCenter.Name = "chbCenter"
        Me.chbCenter.Size = New System.Drawing.Size(144, 17)
        Me.chbCenter.TabIndex = 177
        Me.chbCenter.Text = "Show center of objective"
        Me.chbCenter.UseVisualStyleBackColor = True
        '
        'lblBaseEast
        '
        Me.lblBaseEast.AutoSize = True
        Me.lblBaseEast.Location = New System.Drawing.Point(638, 574)
        Me.lblBaseEast.Name = "lblBaseEast"
        Me.lblBaseEast.Size = New System.Drawing.Size(28, 13)
        Me.lblBaseEast.TabIndex = 180
        Me.lblBaseEast.Text = "East"
        '
        'lblBaseNorth
        '
        Me.lblBaseNorth.AutoSize = True
        Me.lblBaseNorth.Location = New System.Drawing.Point(638, 559)
        Me.lblBaseNorth.Name = "lblBaseNorth"
        Me.lblBaseNorth.Size = New System.Drawing.Size(33, 13)
        Me.lblBaseNorth.TabIndex = 179
        Me.lblBaseNorth.Text = "North"
        '
        'lblBase
        '
        Me.lblBase.AutoSize = True
        Me.lblBase.Location = New System.Drawing.Point(638, 543)
        Me.lblBase.Name = "lblBase"
        Me.lblBase.Size = New System.Drawing.Size(90, 13)
        Me.lblBase.TabIndex = 178
        Me.lblBase.Text = "Base Coordinates"
        '
        'lblSelOffsetY
        '
        Me.lblSelOffsetY.AutoSize = True
        Me.lblSelOffsetY.Location = New System.Drawing.Point(881, 558)
        Me.lblSelOffsetY.Name = "lblSelOffsetY"
        Me.lblSelOffsetY.Size = New System.Drawing.Size(28, 13)
        Me.lblSelOffsetY.TabIndex = 182
        Me.lblSelOffsetY.Text = "East"
        Me.lblSelOffsetY.Visible = False
        '
        'lblSelOffsetX
        '
        Me.lblSelOffsetX.AutoSize = True
        Me.lblSelOffsetX.Location = New System.Drawing.Point(881, 543)
        Me.lblSelOffsetX.Name = "lblSelOffsetX"
        Me.lblSelOffsetX.Size = New System.Drawing.Size(33, 13)
        Me.lblSelOffsetX.TabIndex = 181
        Me.lblSelOffsetX.Text = "North"
        Me.lblSelOffsetX.Visible = False
        '
        'btnViewModel
        '
        Me.btnViewModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewModel.Location = New System.Drawing.Point(1128, 420)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(123, 21)
        Me.btnViewModel.TabIndex = 183
        Me.btnViewModel.Text = "View 3D Model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'btnNewCenter
        '
        Me.btnNewCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewCenter.Location = New System.Drawing.Point(648, 420)
        Me.btnNewCenter.Name = "btnNewCenter"
        Me.btnNewCenter.Size = New System.Drawing.Size(123, 21)
        Me.btnNewCenter.TabIndex = 184
        Me.btnNewCenter.Text = "Set feature as center"
        Me.btnNewCenter.UseVisualStyleBackColor = True
        '
        'btnResetCenter
        '
        Me.btnResetCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetCenter.Location = New System.Drawing.Point(648, 447)
        Me.btnResetCenter.Name = "btnResetCenter"
        Me.btnResetCenter.Size = New System.Drawing.Size(123, 21)
        Me.btnResetCenter.TabIndex = 185
        Me.btnResetCenter.Text = "Reset Center"
        Me.btnResetCenter.UseVisualStyleBackColor = True
        '
        'btnHdr
        '
        Me.btnHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHdr.Location = New System.Drawing.Point(648, 474)
        Me.btnHdr.Name = "btnHdr"
        Me.btnHdr.Size = New System.Drawing.Size(123, 21)
        Me.btnHdr.TabIndex = 186
        Me.btnHdr.Text = "HDR"
        Me.btnHdr.UseVisualStyleBackColor = True
        Me.btnHdr.Visible = False
        '
        'chbTiles
        '
        Me.chbTiles.AutoSize = True
        Me.chbTiles.Checked = True
        Me.chbTiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbTiles.Location = New System.Drawing.Point(302, 671)
        Me.chbTiles.Name = "chbTiles"
        Me.chbTiles.Size = New System.Drawing.Size(78, 17)
        Me.chbTiles.TabIndex = 187
        Me.chbTiles.Text = "Show Tiles"
        Me.chbTiles.UseVisualStyleBackColor = True
        '
        'btnReloadTiles
        '
        Me.btnReloadTiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReloadTiles.Location = New System.Drawing.Point(302, 694)
        Me.btnReloadTiles.Name = "btnReloadTiles"
        Me.btnReloadTiles.Size = New System.Drawing.Size(105, 21)
        Me.btnReloadTiles.TabIndex = 188
        Me.btnReloadTiles.Text = "Reload Tiles"
        Me.btnReloadTiles.UseVisualStyleBackColor = True
        '
        'chbNoTaxiway
        '
        Me.chbNoTaxiway.AutoSize = True
        Me.chbNoTaxiway.Checked = True
        Me.chbNoTaxiway.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNoTaxiway.Location = New System.Drawing.Point(675, 684)
        Me.chbNoTaxiway.Name = "chbNoTaxiway"
        Me.chbNoTaxiway.Size = New System.Drawing.Size(121, 17)
        Me.chbNoTaxiway.TabIndex = 189
        Me.chbNoTaxiway.Text = "Don't Draw Taxiway"
        Me.chbNoTaxiway.UseVisualStyleBackColor = True
        '
        'chbNoLights
        '
        Me.chbNoLights.AutoSize = True
        Me.chbNoLights.Checked = True
        Me.chbNoLights.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNoLights.Location = New System.Drawing.Point(675, 707)
        Me.chbNoLights.Name = "chbNoLights"
        Me.chbNoLights.Size = New System.Drawing.Size(110, 17)
        Me.chbNoLights.TabIndex = 190
        Me.chbNoLights.Text = "Don't Draw Lights"
        Me.chbNoLights.UseVisualStyleBackColor = True
        '
        'chbDrawGrid
        '
        Me.chbDrawGrid.AutoSize = True
        Me.chbDrawGrid.Checked = True
        Me.chbDrawGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbDrawGrid.Location = New System.Drawing.Point(662, 630)
        Me.chbDrawGrid.Name = "chbDrawGrid"
        Me.chbDrawGrid.Size = New System.Drawing.Size(73, 17)
        Me.chbDrawGrid.TabIndex = 191
        Me.chbDrawGrid.Text = "Draw Grid"
        Me.chbDrawGrid.UseVisualStyleBackColor = True
        '
        'cboSize
        '
        Me.cboSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSize.FormattingEnabled = True
        Me.cboSize.Items.AddRange(New Object() {"3X3", "5X5", "7X7", "9X9"})
        Me.cboSize.Location = New System.Drawing.Point(471, 684)
        Me.cboSize.MaxDropDownItems = 2
        Me.cboSize.Name = "cboSize"
        Me.cboSize.Size = New System.Drawing.Size(121, 28)
        Me.cboSize.TabIndex = 192
        '
        'lblMapXY
        '
        Me.lblMapXY.AutoSize = True
        Me.lblMapXY.Location = New System.Drawing.Point(542, 653)
        Me.lblMapXY.Name = "lblMapXY"
        Me.lblMapXY.Size = New System.Drawing.Size(52, 13)
        Me.lblMapXY.TabIndex = 193
        Me.lblMapXY.Text = "lblMapXY"
        '
        'lblMap_XY
        '
        Me.lblMap_XY.AutoSize = True
        Me.lblMap_XY.Location = New System.Drawing.Point(483, 653)
        Me.lblMap_XY.Name = "lblMap_XY"
        Me.lblMap_XY.Size = New System.Drawing.Size(53, 13)
        Me.lblMap_XY.TabIndex = 194
        Me.lblMap_XY.Text = "Map X/Y:"
        '
        'btnSavePic
        '
        Me.btnSavePic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePic.Location = New System.Drawing.Point(302, 731)
        Me.btnSavePic.Name = "btnSavePic"
        Me.btnSavePic.Size = New System.Drawing.Size(105, 21)
        Me.btnSavePic.TabIndex = 195
        Me.btnSavePic.Text = "Save PIC"
        Me.btnSavePic.UseVisualStyleBackColor = True
        '
        'chbNoTrees
        '
        Me.chbNoTrees.AutoSize = True
        Me.chbNoTrees.Checked = True
        Me.chbNoTrees.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNoTrees.Location = New System.Drawing.Point(675, 753)
        Me.chbNoTrees.Name = "chbNoTrees"
        Me.chbNoTrees.Size = New System.Drawing.Size(109, 17)
        Me.chbNoTrees.TabIndex = 196
        Me.chbNoTrees.Text = "Don't Draw Trees"
        Me.chbNoTrees.UseVisualStyleBackColor = True
        '
        'chbNoFence
        '
        Me.chbNoFence.AutoSize = True
        Me.chbNoFence.Checked = True
        Me.chbNoFence.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNoFence.Location = New System.Drawing.Point(675, 776)
        Me.chbNoFence.Name = "chbNoFence"
        Me.chbNoFence.Size = New System.Drawing.Size(112, 17)
        Me.chbNoFence.TabIndex = 197
        Me.chbNoFence.Text = "Don't Draw Fence"
        Me.chbNoFence.UseVisualStyleBackColor = True
        '
        'lblMouse
        '
        Me.lblMouse.AutoSize = True
        Me.lblMouse.Location = New System.Drawing.Point(962, 500)
        Me.lblMouse.Name = "lblMouse"
        Me.lblMouse.Size = New System.Drawing.Size(49, 13)
        Me.lblMouse.TabIndex = 198
        Me.lblMouse.Text = "lblMouse"
        '
        'chbNoVasi
        '
        Me.chbNoVasi.AutoSize = True
        Me.chbNoVasi.Checked = True
        Me.chbNoVasi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNoVasi.Location = New System.Drawing.Point(675, 730)
        Me.chbNoVasi.Name = "chbNoVasi"
        Me.chbNoVasi.Size = New System.Drawing.Size(135, 17)
        Me.chbNoVasi.TabIndex = 199
        Me.chbNoVasi.Text = "Don't Draw VASI/PAPI"
        Me.chbNoVasi.UseVisualStyleBackColor = True
        '
        'numHeading
        '
        Me.numHeading.DecimalPlaces = 1
        Me.numHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHeading.Location = New System.Drawing.Point(905, 733)
        Me.numHeading.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numHeading.Name = "numHeading"
        Me.numHeading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numHeading.Size = New System.Drawing.Size(114, 31)
        Me.numHeading.TabIndex = 202
        '
        'numY
        '
        Me.numY.DecimalPlaces = 3
        Me.numY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numY.Location = New System.Drawing.Point(905, 681)
        Me.numY.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numY.Name = "numY"
        Me.numY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numY.Size = New System.Drawing.Size(111, 31)
        Me.numY.TabIndex = 201
        '
        'numX
        '
        Me.numX.DecimalPlaces = 3
        Me.numX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numX.Location = New System.Drawing.Point(905, 628)
        Me.numX.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numX.Name = "numX"
        Me.numX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numX.Size = New System.Drawing.Size(111, 31)
        Me.numX.TabIndex = 200
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(879, 634)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(20, 20)
        Me.lblX.TabIndex = 203
        Me.lblX.Text = "X"
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(879, 688)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(20, 20)
        Me.lblY.TabIndex = 204
        Me.lblY.Text = "Y"
        '
        'lblHdg
        '
        Me.lblHdg.AutoSize = True
        Me.lblHdg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg.Location = New System.Drawing.Point(853, 739)
        Me.lblHdg.Name = "lblHdg"
        Me.lblHdg.Size = New System.Drawing.Size(46, 20)
        Me.lblHdg.TabIndex = 205
        Me.lblHdg.Text = "HDG"
        '
        'btnX_Down
        '
        Me.btnX_Down.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnX_Down.Location = New System.Drawing.Point(1022, 628)
        Me.btnX_Down.Name = "btnX_Down"
        Me.btnX_Down.Size = New System.Drawing.Size(22, 26)
        Me.btnX_Down.TabIndex = 207
        Me.btnX_Down.Text = "◄"
        Me.btnX_Down.UseVisualStyleBackColor = True
        '
        'btnX_Up
        '
        Me.btnX_Up.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnX_Up.Location = New System.Drawing.Point(1043, 628)
        Me.btnX_Up.Name = "btnX_Up"
        Me.btnX_Up.Size = New System.Drawing.Size(22, 26)
        Me.btnX_Up.TabIndex = 206
        Me.btnX_Up.Text = "►"
        Me.btnX_Up.UseVisualStyleBackColor = True
        '
        'btnY_Down
        '
        Me.btnY_Down.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnY_Down.Location = New System.Drawing.Point(1025, 694)
        Me.btnY_Down.Name = "btnY_Down"
        Me.btnY_Down.Size = New System.Drawing.Size(20, 20)
        Me.btnY_Down.TabIndex = 209
        Me.btnY_Down.Text = "▼"
        Me.btnY_Down.UseVisualStyleBackColor = True
        '
        'btnY_Up
        '
        Me.btnY_Up.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnY_Up.Location = New System.Drawing.Point(1025, 675)
        Me.btnY_Up.Name = "btnY_Up"
        Me.btnY_Up.Size = New System.Drawing.Size(20, 20)
        Me.btnY_Up.TabIndex = 208
        Me.btnY_Up.Text = "▲"
        Me.btnY_Up.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnY_Up.UseVisualStyleBackColor = True
        '
        'cntFedMap
        '
        Me.cntFedMap.BackColor = System.Drawing.Color.White
        Me.cntFedMap.Image = Nothing
        Me.cntFedMap.initialimage = Nothing
        Me.cntFedMap.Location = New System.Drawing.Point(12, 11)
        Me.cntFedMap.Name = "cntFedMap"
        Me.cntFedMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntFedMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntFedMap.PanMode = True
        Me.cntFedMap.ScrollbarsVisible = False
        Me.cntFedMap.Size = New System.Drawing.Size(600, 600)
        Me.cntFedMap.StretchImageToFit = False
        Me.cntFedMap.TabIndex = 118
        Me.cntFedMap.ZoomFactor = 0.29296875R
        Me.cntFedMap.ZoomLimit = 0.29296875R
        Me.cntFedMap.ZoomOnMouseWheel = True
        '
        'btnH_Down
        '
        Me.btnH_Down.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnH_Down.Location = New System.Drawing.Point(1025, 735)
        Me.btnH_Down.Name = "btnH_Down"
        Me.btnH_Down.Size = New System.Drawing.Size(22, 26)
        Me.btnH_Down.TabIndex = 213
        Me.btnH_Down.Text = "◄"
        Me.btnH_Down.UseVisualStyleBackColor = True
        '
        'btnH_Up
        '
        Me.btnH_Up.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnH_Up.Location = New System.Drawing.Point(1046, 735)
        Me.btnH_Up.Name = "btnH_Up"
        Me.btnH_Up.Size = New System.Drawing.Size(22, 26)
        Me.btnH_Up.TabIndex = 212
        Me.btnH_Up.Text = "►"
        Me.btnH_Up.UseVisualStyleBackColor = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Number"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'List
        '
        Me.List.HeaderText = "List"
        Me.List.Name = "List"
        Me.List.Width = 40
        '
        'Column2
        '
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 160
        '
        'Column3
        '
        Me.Column3.HeaderText = "North"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 66
        '
        'Column4
        '
        Me.Column4.HeaderText = "East"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 66
        '
        'Column9
        '
        Me.Column9.HeaderText = "Hdg"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 40
        '
        'Value
        '
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Value.DefaultCellStyle = DataGridViewCellStyle1
        Me.Value.HeaderText = "Value"
        Me.Value.Name = "Value"
        Me.Value.Width = 40
        '
        'Column10
        '
        Me.Column10.HeaderText = "Value"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 60
        '
        'Column17
        '
        Me.Column17.HeaderText = "Status"
        Me.Column17.Name = "Column17"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Hitpoints"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 50
        '
        'Column5
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column5.HeaderText = "OffsetX"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 70
        '
        'Column6
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column6.HeaderText = "OffsetY"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 70
        '
        'DistFromCnt
        '
        Me.DistFromCnt.HeaderText = "DistFromCnt"
        Me.DistFromCnt.Name = "DistFromCnt"
        Me.DistFromCnt.Width = 80
        '
        'fclsFed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1430, 807)
        Me.Controls.Add(Me.btnH_Down)
        Me.Controls.Add(Me.btnH_Up)
        Me.Controls.Add(Me.btnY_Down)
        Me.Controls.Add(Me.btnY_Up)
        Me.Controls.Add(Me.btnX_Down)
        Me.Controls.Add(Me.btnX_Up)
        Me.Controls.Add(Me.lblHdg)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.numHeading)
        Me.Controls.Add(Me.numY)
        Me.Controls.Add(Me.numX)
        Me.Controls.Add(Me.chbNoVasi)
        Me.Controls.Add(Me.lblMouse)
        Me.Controls.Add(Me.chbNoFence)
        Me.Controls.Add(Me.chbNoTrees)
        Me.Controls.Add(Me.btnSavePic)
        Me.Controls.Add(Me.lblMapXY)
        Me.Controls.Add(Me.lblMap_XY)
        Me.Controls.Add(Me.cboSize)
        Me.Controls.Add(Me.chbDrawGrid)
        Me.Controls.Add(Me.chbNoLights)
        Me.Controls.Add(Me.chbNoTaxiway)
        Me.Controls.Add(Me.btnReloadTiles)
        Me.Controls.Add(Me.chbTiles)
        Me.Controls.Add(Me.btnHdr)
        Me.Controls.Add(Me.btnResetCenter)
        Me.Controls.Add(Me.btnNewCenter)
        Me.Controls.Add(Me.btnViewModel)
        Me.Controls.Add(Me.lblSelOffsetY)
        Me.Controls.Add(Me.lblSelOffsetX)
        Me.Controls.Add(Me.lblBaseEast)
        Me.Controls.Add(Me.lblBaseNorth)
        Me.Controls.Add(Me.lblBase)
        Me.Controls.Add(Me.chbDrawEverything)
        Me.Controls.Add(Me.lsbSelect)
        Me.Controls.Add(Me.chbFill)
        Me.Controls.Add(Me.lblFaclonXY)
        Me.Controls.Add(Me.chbCenter)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblOffset)
        Me.Controls.Add(Me.lblOff)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.lblI)
        Me.Controls.Add(Me.btnReloadFedInfo)
        Me.Controls.Add(Me.chbIgnore)
        Me.Controls.Add(Me.lblZ)
        Me.Controls.Add(Me.lblCurCoord)
        Me.Controls.Add(Me.lblCurCoordinates)
        Me.Controls.Add(Me.chbNr)
        Me.Controls.Add(Me.lblIgnore)
        Me.Controls.Add(Me.cntFedMap)
        Me.Controls.Add(Me.dgvFed)
        Me.Controls.Add(Me.lblZoom)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblP)
        Me.Controls.Add(Me.lblM)
        Me.Controls.Add(Me.lblOrg)
        Me.Controls.Add(Me.lblPos)
        Me.Controls.Add(Me.lblF)
        Me.Controls.Add(Me.chbShowAll)
        Me.Controls.Add(Me.lblOrig)
        Me.Controls.Add(Me.lblBaseCoordinates)
        Me.Controls.Add(Me.lblNumFeatures)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsFed"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Info"
        CType(Me.dgvFed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFedOld.ResumeLayout(False)
        Me.cmsFed.ResumeLayout(False)
        CType(Me.numHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvFed As System.Windows.Forms.DataGridView
    Friend WithEvents chbShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblBaseCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblNumFeatures As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cmsFedOld As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFed As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cntFedMap As MissionCommander.cntImageControl
    Friend WithEvents chbNr As System.Windows.Forms.CheckBox
    Friend WithEvents btnReloadFedInfo As System.Windows.Forms.Button
    Friend WithEvents lblOrig As System.Windows.Forms.Label
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblOrg As System.Windows.Forms.Label
    Friend WithEvents lblM As System.Windows.Forms.Label
    Friend WithEvents lblP As System.Windows.Forms.Label
    Friend WithEvents lblF As System.Windows.Forms.Label
    Friend WithEvents lblZ As System.Windows.Forms.Label
    Friend WithEvents lblZoom As System.Windows.Forms.Label
    Friend WithEvents chbIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents lblI As System.Windows.Forms.Label
    Friend WithEvents lblIgnore As System.Windows.Forms.Label
    Friend WithEvents chbFill As System.Windows.Forms.CheckBox
    Friend WithEvents lblCurCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblCurCoord As System.Windows.Forms.Label
    Friend WithEvents lsbSelect As System.Windows.Forms.ListBox
    Friend WithEvents lblFaclonXY As System.Windows.Forms.Label
    Friend WithEvents lblOffset As System.Windows.Forms.Label
    Friend WithEvents lblOff As System.Windows.Forms.Label
    Friend WithEvents chbDrawEverything As System.Windows.Forms.CheckBox
    Friend WithEvents chbCenter As System.Windows.Forms.CheckBox
    Friend WithEvents lblBaseEast As System.Windows.Forms.Label
    Friend WithEvents lblBaseNorth As System.Windows.Forms.Label
    Friend WithEvents lblBase As System.Windows.Forms.Label
    Friend WithEvents lblSelOffsetY As System.Windows.Forms.Label
    Friend WithEvents lblSelOffsetX As System.Windows.Forms.Label
    Friend WithEvents btnViewModel As System.Windows.Forms.Button
    Friend WithEvents btnNewCenter As System.Windows.Forms.Button
    Friend WithEvents btnResetCenter As System.Windows.Forms.Button
    Friend WithEvents btnHdr As System.Windows.Forms.Button
    Friend WithEvents chbTiles As System.Windows.Forms.CheckBox
    Friend WithEvents btnReloadTiles As System.Windows.Forms.Button
    Friend WithEvents chbNoTaxiway As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoLights As System.Windows.Forms.CheckBox
    Friend WithEvents chbDrawGrid As System.Windows.Forms.CheckBox
    Friend WithEvents cboSize As System.Windows.Forms.ComboBox
    Friend WithEvents lblMapXY As System.Windows.Forms.Label
    Friend WithEvents lblMap_XY As System.Windows.Forms.Label
    Friend WithEvents btnSavePic As System.Windows.Forms.Button
    Friend WithEvents chbNoTrees As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoFence As System.Windows.Forms.CheckBox
    Friend WithEvents lblMouse As System.Windows.Forms.Label
    Friend WithEvents chbNoVasi As System.Windows.Forms.CheckBox
    Friend WithEvents numHeading As System.Windows.Forms.NumericUpDown
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblHdg As System.Windows.Forms.Label
    Friend WithEvents btnX_Down As System.Windows.Forms.Button
    Friend WithEvents btnX_Up As System.Windows.Forms.Button
    Friend WithEvents btnY_Down As System.Windows.Forms.Button
    Friend WithEvents btnY_Up As System.Windows.Forms.Button
    Friend WithEvents btnH_Down As System.Windows.Forms.Button
    Friend WithEvents btnH_Up As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents List As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DistFromCnt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
