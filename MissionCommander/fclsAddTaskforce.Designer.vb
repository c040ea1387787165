Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAddTaskforce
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.mxtName = New System.Windows.Forms.MaskedTextBox()
        Me.lblNameInfo = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLocationX = New System.Windows.Forms.Label()
        Me.lblLocX = New System.Windows.Forms.Label()
        Me.lblLocY = New System.Windows.Forms.Label()
        Me.lblLocationY = New System.Windows.Forms.Label()
        Me.dgvRoster = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnViewModel = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblPosY = New System.Windows.Forms.Label()
        Me.lblPosX = New System.Windows.Forms.Label()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.lblYellowExplained = New System.Windows.Forms.Label()
        Me.lblColorYellow = New System.Windows.Forms.Label()
        Me.numYearSelected = New System.Windows.Forms.NumericUpDown()
        Me.chbYearFilter = New System.Windows.Forms.CheckBox()
        Me.lblInService = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.cntAddTaskForceMap = New MissionCommander.cntImageControl()
        Me.ttpVehicle = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptions.SuspendLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(1072, 562)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(991, 562)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboType
        '
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(83, 65)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(495, 33)
        Me.cboType.TabIndex = 1
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(17, 68)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(60, 25)
        Me.lblType.TabIndex = 124
        Me.lblType.Text = "Type"
        '
        'picFlag
        '
        Me.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(19, 143)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(57, 33)
        Me.picFlag.TabIndex = 127
        Me.picFlag.TabStop = False
        '
        'cboCountry
        '
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(89, 144)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(156, 33)
        Me.cboCountry.TabIndex = 3
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(15, 186)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 25)
        Me.lblName.TabIndex = 129
        Me.lblName.Text = "Name"
        '
        'mxtName
        '
        Me.mxtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtName.Location = New System.Drawing.Point(89, 183)
        Me.mxtName.Mask = "0000"
        Me.mxtName.Name = "mxtName"
        Me.mxtName.Size = New System.Drawing.Size(56, 31)
        Me.mxtName.TabIndex = 4
        '
        'lblNameInfo
        '
        Me.lblNameInfo.AutoSize = True
        Me.lblNameInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameInfo.Location = New System.Drawing.Point(147, 186)
        Me.lblNameInfo.Name = "lblNameInfo"
        Me.lblNameInfo.Size = New System.Drawing.Size(30, 25)
        Me.lblNameInfo.TabIndex = 131
        Me.lblNameInfo.Text = "th"
        '
        'lblCoordinates
        '
        Me.lblCoordinates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordinates.Location = New System.Drawing.Point(372, 562)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(140, 15)
        Me.lblCoordinates.TabIndex = 135
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblFeet
        '
        Me.lblFeet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeet.Location = New System.Drawing.Point(174, 562)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(149, 15)
        Me.lblFeet.TabIndex = 134
        Me.lblFeet.Text = "lblFeet"
        '
        'Timer1
        '
        '
        'lblLocationX
        '
        Me.lblLocationX.AutoSize = True
        Me.lblLocationX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationX.Location = New System.Drawing.Point(7, 234)
        Me.lblLocationX.Name = "lblLocationX"
        Me.lblLocationX.Size = New System.Drawing.Size(114, 25)
        Me.lblLocationX.TabIndex = 137
        Me.lblLocationX.Text = "Location X"
        '
        'lblLocX
        '
        Me.lblLocX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocX.Location = New System.Drawing.Point(119, 235)
        Me.lblLocX.Name = "lblLocX"
        Me.lblLocX.Size = New System.Drawing.Size(61, 24)
        Me.lblLocX.TabIndex = 138
        Me.lblLocX.Text = "0"
        '
        'lblLocY
        '
        Me.lblLocY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocY.Location = New System.Drawing.Point(210, 235)
        Me.lblLocY.Name = "lblLocY"
        Me.lblLocY.Size = New System.Drawing.Size(61, 24)
        Me.lblLocY.TabIndex = 140
        Me.lblLocY.Text = "0"
        '
        'lblLocationY
        '
        Me.lblLocationY.AutoSize = True
        Me.lblLocationY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocationY.Location = New System.Drawing.Point(186, 234)
        Me.lblLocationY.Name = "lblLocationY"
        Me.lblLocationY.Size = New System.Drawing.Size(27, 25)
        Me.lblLocationY.TabIndex = 139
        Me.lblLocationY.Text = "Y"
        '
        'dgvRoster
        '
        Me.dgvRoster.AllowUserToAddRows = False
        Me.dgvRoster.AllowUserToDeleteRows = False
        Me.dgvRoster.AllowUserToResizeColumns = False
        Me.dgvRoster.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRoster.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvRoster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRoster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRoster.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvRoster.Location = New System.Drawing.Point(408, 144)
        Me.dgvRoster.Name = "dgvRoster"
        Me.dgvRoster.ReadOnly = True
        Me.dgvRoster.RowHeadersVisible = False
        Me.dgvRoster.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRoster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRoster.ShowCellToolTips = False
        Me.dgvRoster.Size = New System.Drawing.Size(170, 386)
        Me.dgvRoster.TabIndex = 516
        '
        'Column1
        '
        Me.Column1.HeaderText = "Nr"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 30
        '
        'Column2
        '
        Me.Column2.HeaderText = "Type"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Max"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 30
        '
        'btnViewModel
        '
        Me.btnViewModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewModel.Location = New System.Drawing.Point(286, 331)
        Me.btnViewModel.Name = "btnViewModel"
        Me.btnViewModel.Size = New System.Drawing.Size(116, 23)
        Me.btnViewModel.TabIndex = 515
        Me.btnViewModel.Text = "View 3D Model"
        Me.btnViewModel.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(8, 267)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(263, 14)
        Me.lblInfo.TabIndex = 517
        Me.lblInfo.Text = "Right mouse click to set location"
        '
        'lblY
        '
        Me.lblY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblY.Location = New System.Drawing.Point(70, 562)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(16, 15)
        Me.lblY.TabIndex = 521
        Me.lblY.Text = "Y"
        '
        'lblX
        '
        Me.lblX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblX.Location = New System.Drawing.Point(12, 562)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(16, 15)
        Me.lblX.TabIndex = 520
        Me.lblX.Text = "X"
        '
        'lblPosY
        '
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(86, 562)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(36, 15)
        Me.lblPosY.TabIndex = 519
        Me.lblPosY.Text = "lblPosY"
        '
        'lblPosX
        '
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(28, 562)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(36, 15)
        Me.lblPosX.TabIndex = 518
        Me.lblPosX.Text = "lblPosX"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.lblYellowExplained)
        Me.grpOptions.Controls.Add(Me.lblColorYellow)
        Me.grpOptions.Controls.Add(Me.numYearSelected)
        Me.grpOptions.Controls.Add(Me.chbYearFilter)
        Me.grpOptions.Controls.Add(Me.lblInService)
        Me.grpOptions.Controls.Add(Me.lblDescription)
        Me.grpOptions.Controls.Add(Me.btnViewModel)
        Me.grpOptions.Controls.Add(Me.cboType)
        Me.grpOptions.Controls.Add(Me.lblType)
        Me.grpOptions.Controls.Add(Me.picFlag)
        Me.grpOptions.Controls.Add(Me.cboCountry)
        Me.grpOptions.Controls.Add(Me.lblInfo)
        Me.grpOptions.Controls.Add(Me.lblName)
        Me.grpOptions.Controls.Add(Me.dgvRoster)
        Me.grpOptions.Controls.Add(Me.mxtName)
        Me.grpOptions.Controls.Add(Me.lblLocY)
        Me.grpOptions.Controls.Add(Me.lblNameInfo)
        Me.grpOptions.Controls.Add(Me.lblLocationY)
        Me.grpOptions.Controls.Add(Me.lblLocationX)
        Me.grpOptions.Controls.Add(Me.lblLocX)
        Me.grpOptions.ForeColor = System.Drawing.Color.Black
        Me.grpOptions.Location = New System.Drawing.Point(558, 12)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(589, 540)
        Me.grpOptions.TabIndex = 522
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'lblYellowExplained
        '
        Me.lblYellowExplained.BackColor = System.Drawing.Color.Transparent
        Me.lblYellowExplained.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYellowExplained.Location = New System.Drawing.Point(275, 382)
        Me.lblYellowExplained.Name = "lblYellowExplained"
        Me.lblYellowExplained.Size = New System.Drawing.Size(127, 16)
        Me.lblYellowExplained.TabIndex = 523
        Me.lblYellowExplained.Text = "Vehicle out of time frame"
        '
        'lblColorYellow
        '
        Me.lblColorYellow.BackColor = System.Drawing.Color.Yellow
        Me.lblColorYellow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorYellow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColorYellow.Location = New System.Drawing.Point(315, 366)
        Me.lblColorYellow.Name = "lblColorYellow"
        Me.lblColorYellow.Size = New System.Drawing.Size(39, 16)
        Me.lblColorYellow.TabIndex = 522
        Me.lblColorYellow.Text = "Color"
        Me.lblColorYellow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'numYearSelected
        '
        Me.numYearSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numYearSelected.Location = New System.Drawing.Point(83, 30)
        Me.numYearSelected.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYearSelected.Minimum = New Decimal(New Integer() {1945, 0, 0, 0})
        Me.numYearSelected.Name = "numYearSelected"
        Me.numYearSelected.Size = New System.Drawing.Size(75, 29)
        Me.numYearSelected.TabIndex = 521
        Me.numYearSelected.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'chbYearFilter
        '
        Me.chbYearFilter.AutoSize = True
        Me.chbYearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbYearFilter.Location = New System.Drawing.Point(12, 30)
        Me.chbYearFilter.Name = "chbYearFilter"
        Me.chbYearFilter.Size = New System.Drawing.Size(72, 28)
        Me.chbYearFilter.TabIndex = 520
        Me.chbYearFilter.Text = "Year"
        Me.chbYearFilter.UseVisualStyleBackColor = True
        '
        'lblInService
        '
        Me.lblInService.AutoSize = True
        Me.lblInService.Location = New System.Drawing.Point(86, 122)
        Me.lblInService.Name = "lblInService"
        Me.lblInService.Size = New System.Drawing.Size(62, 13)
        Me.lblInService.TabIndex = 519
        Me.lblInService.Text = "lblInService"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(85, 104)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(70, 13)
        Me.lblDescription.TabIndex = 518
        Me.lblDescription.Text = "lblDescription"
        '
        'cntAddTaskForceMap
        '
        Me.cntAddTaskForceMap.Image = Nothing
        Me.cntAddTaskForceMap.initialimage = Nothing
        Me.cntAddTaskForceMap.Location = New System.Drawing.Point(12, 12)
        Me.cntAddTaskForceMap.Name = "cntAddTaskForceMap"
        Me.cntAddTaskForceMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntAddTaskForceMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntAddTaskForceMap.PanMode = True
        Me.cntAddTaskForceMap.ScrollbarsVisible = False
        Me.cntAddTaskForceMap.Size = New System.Drawing.Size(540, 540)
        Me.cntAddTaskForceMap.StretchImageToFit = False
        Me.cntAddTaskForceMap.TabIndex = 132
        Me.cntAddTaskForceMap.ZoomFactor = 0.29296875R
        Me.cntAddTaskForceMap.ZoomLimit = 0.29296875R
        Me.cntAddTaskForceMap.ZoomOnMouseWheel = True
        '
        'ttpVehicle
        '
        Me.ttpVehicle.AutoPopDelay = 3600000
        Me.ttpVehicle.InitialDelay = 500
        Me.ttpVehicle.ReshowDelay = 100
        '
        'fclsAddTaskforce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1165, 591)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblPosY)
        Me.Controls.Add(Me.lblPosX)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cntAddTaskForceMap)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAddTaskforce"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Taskforce"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRoster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        CType(Me.numYearSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents mxtName As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblNameInfo As System.Windows.Forms.Label
    Friend WithEvents cntAddTaskForceMap As MissionCommander.cntImageControl
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblLocationX As System.Windows.Forms.Label
    Friend WithEvents lblLocX As System.Windows.Forms.Label
    Friend WithEvents lblLocY As System.Windows.Forms.Label
    Friend WithEvents lblLocationY As System.Windows.Forms.Label
    Friend WithEvents dgvRoster As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnViewModel As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblPosY As System.Windows.Forms.Label
    Friend WithEvents lblPosX As System.Windows.Forms.Label
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblInService As System.Windows.Forms.Label
    Friend WithEvents numYearSelected As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbYearFilter As System.Windows.Forms.CheckBox
    Friend WithEvents lblYellowExplained As System.Windows.Forms.Label
    Friend WithEvents lblColorYellow As System.Windows.Forms.Label
    Friend WithEvents ttpVehicle As System.Windows.Forms.ToolTip
End Class
End Namespace
