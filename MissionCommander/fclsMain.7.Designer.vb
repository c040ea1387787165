Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTeamOffAirActionStart.Location = New System.Drawing.Point(21, 47)
        Me.lblTeamOffAirActionStart.Name = "lblTeamOffAirActionStart"
        Me.lblTeamOffAirActionStart.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamOffAirActionStart.TabIndex = 36
        Me.lblTeamOffAirActionStart.Text = "Start"
        Me.lblTeamOffAirActionStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTeamOffAirActionLast
        '
        Me.lblTeamOffAirActionLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamOffAirActionLast.Location = New System.Drawing.Point(288, WM_COPYDATA)
        Me.lblTeamOffAirActionLast.Name = "lblTeamOffAirActionLast"
        Me.lblTeamOffAirActionLast.Size = New System.Drawing.Size(77, 13)
        Me.lblTeamOffAirActionLast.TabIndex = 32
        Me.lblTeamOffAirActionLast.Text = "Last Objective"
        Me.lblTeamOffAirActionLast.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamOffAirActionLast
        '
        Me.txtTeamOffAirActionLast.Enabled = False
        Me.txtTeamOffAirActionLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamOffAirActionLast.Location = New System.Drawing.Point(369, 71)
        Me.txtTeamOffAirActionLast.Name = "txtTeamOffAirActionLast"
        Me.txtTeamOffAirActionLast.Size = New System.Drawing.Size(136, 20)
        Me.txtTeamOffAirActionLast.TabIndex = 31
        '
        'lblTeamOffAirActionType
        '
        Me.lblTeamOffAirActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamOffAirActionType.Location = New System.Drawing.Point(21, 22)
        Me.lblTeamOffAirActionType.Name = "lblTeamOffAirActionType"
        Me.lblTeamOffAirActionType.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamOffAirActionType.TabIndex = 30
        Me.lblTeamOffAirActionType.Text = "Type"
        Me.lblTeamOffAirActionType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamOffAirActionType
        '
        Me.txtTeamOffAirActionType.Enabled = False
        Me.txtTeamOffAirActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamOffAirActionType.Location = New System.Drawing.Point(198, 19)
        Me.txtTeamOffAirActionType.Name = "txtTeamOffAirActionType"
        Me.txtTeamOffAirActionType.Size = New System.Drawing.Size(26, 20)
        Me.txtTeamOffAirActionType.TabIndex = 29
        '
        'grpDefensiveAirAction
        '
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefEndTimeDay)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefEndTimeHour)
        Me.grpDefensiveAirAction.Controls.Add(Me.numDefEndTime)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefEndTimeMin)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefEndTimeSec)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefEndTimeSymbol)
        Me.grpDefensiveAirAction.Controls.Add(Me.txtTeamDefAirActionStart)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefStartTimeDay)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefStartTimeHour)
        Me.grpDefensiveAirAction.Controls.Add(Me.numDefStartTime)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefStartTimeMin)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefStartTimeSec)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblDefStartTimeSymbol)
        Me.grpDefensiveAirAction.Controls.Add(Me.cboTeamDefAirActionType)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblTeamDefAirActionObjective)
        Me.grpDefensiveAirAction.Controls.Add(Me.txtTeamDefAirActionObjective)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblTeamDefAirActionEnd)
        Me.grpDefensiveAirAction.Controls.Add(Me.txtTeamDefAirActionEnd)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblTeamDefAirActionStart)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblTeamDefAirActionLast)
        Me.grpDefensiveAirAction.Controls.Add(Me.txtTeamDefAirActionLast)
        Me.grpDefensiveAirAction.Controls.Add(Me.lblTeamDefAirActionType)
        Me.grpDefensiveAirAction.Controls.Add(Me.txtTeamDefAirActionType)
        Me.grpDefensiveAirAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDefensiveAirAction.ForeColor = System.Drawing.Color.Black
        Me.grpDefensiveAirAction.Location = New System.Drawing.Point(11, 136)
        Me.grpDefensiveAirAction.Name = "grpDefensiveAirAction"
        Me.grpDefensiveAirAction.Size = New System.Drawing.Size(530, 102)
        Me.grpDefensiveAirAction.TabIndex = 41
        Me.grpDefensiveAirAction.TabStop = False
        Me.grpDefensiveAirAction.Text = "Defensive Air Action"
        '
        'lblDefEndTimeDay
        '
        Me.lblDefEndTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblDefEndTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefEndTimeDay.Location = New System.Drawing.Point(68, 72)
        Me.lblDefEndTimeDay.Name = "lblDefEndTimeDay"
        Me.lblDefEndTimeDay.Size = New System.Drawing.Size(22, 16)
        Me.lblDefEndTimeDay.TabIndex = 135
        Me.lblDefEndTimeDay.Text = "0"
        Me.lblDefEndTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDefEndTimeHour
        '
        Me.lblDefEndTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblDefEndTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefEndTimeHour.Location = New System.Drawing.Point(94, 72)
        Me.lblDefEndTimeHour.Name = "lblDefEndTimeHour"
        Me.lblDefEndTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblDefEndTimeHour.TabIndex = 134
        Me.lblDefEndTimeHour.Text = "00"
        '
        'numDefEndTime
        '
        Me.numDefEndTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDefEndTime.Location = New System.Drawing.Point(174, 70)
        Me.numDefEndTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numDefEndTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numDefEndTime.Name = "numDefEndTime"
        Me.numDefEndTime.Size = New System.Drawing.Size(18, 22)
        Me.numDefEndTime.TabIndex = 130
        '
        'lblDefEndTimeMin
        '
        Me.lblDefEndTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblDefEndTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefEndTimeMin.Location = New System.Drawing.Point(121, 72)
        Me.lblDefEndTimeMin.Name = "lblDefEndTimeMin"
        Me.lblDefEndTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblDefEndTimeMin.TabIndex = 133
        Me.lblDefEndTimeMin.Text = "00"
        '
        'lblDefEndTimeSec
        '
        Me.lblDefEndTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblDefEndTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefEndTimeSec.Location = New System.Drawing.Point(148, 72)
        Me.lblDefEndTimeSec.Name = "lblDefEndTimeSec"
        Me.lblDefEndTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblDefEndTimeSec.TabIndex = 132
        Me.lblDefEndTimeSec.Text = "00"
        '
        'lblDefEndTimeSymbol
        '
        Me.lblDefEndTimeSymbol.AutoSize = True
        Me.lblDefEndTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefEndTimeSymbol.Location = New System.Drawing.Point(86, 71)
        Me.lblDefEndTimeSymbol.Name = "lblDefEndTimeSymbol"
        Me.lblDefEndTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblDefEndTimeSymbol.TabIndex = 131
        Me.lblDefEndTimeSymbol.Text = ",      :      :"
        '
        'txtTeamDefAirActionStart
        '
        Me.txtTeamDefAirActionStart.Enabled = False
        Me.txtTeamDefAirActionStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamDefAirActionStart.Location = New System.Drawing.Point(198, 45)
        Me.txtTeamDefAirActionStart.Name = "txtTeamDefAirActionStart"
        Me.txtTeamDefAirActionStart.Size = New System.Drawing.Size(70, 20)
        Me.txtTeamDefAirActionStart.TabIndex = 125
        '
        'lblDefStartTimeDay
        '
        Me.lblDefStartTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblDefStartTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefStartTimeDay.Location = New System.Drawing.Point(68, 46)
        Me.lblDefStartTimeDay.Name = "lblDefStartTimeDay"
        Me.lblDefStartTimeDay.Size = New System.Drawing.Size(22, 16)
        Me.lblDefStartTimeDay.TabIndex = 129
        Me.lblDefStartTimeDay.Text = "0"
        Me.lblDefStartTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDefStartTimeHour
        '
        Me.lblDefStartTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblDefStartTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefStartTimeHour.Location = New System.Drawing.Point(94, 46)
        Me.lblDefStartTimeHour.Name = "lblDefStartTimeHour"
        Me.lblDefStartTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblDefStartTimeHour.TabIndex = 128
        Me.lblDefStartTimeHour.Text = "00"
        '
        'numDefStartTime
        '
        Me.numDefStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDefStartTime.Location = New System.Drawing.Point(174, 44)
        Me.numDefStartTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numDefStartTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numDefStartTime.Name = "numDefStartTime"
        Me.numDefStartTime.Size = New System.Drawing.Size(18, 22)
        Me.numDefStartTime.TabIndex = 124
        '
        'lblDefStartTimeMin
        '
        Me.lblDefStartTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblDefStartTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefStartTimeMin.Location = New System.Drawing.Point(121, 46)
        Me.lblDefStartTimeMin.Name = "lblDefStartTimeMin"
        Me.lblDefStartTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblDefStartTimeMin.TabIndex = 127
        Me.lblDefStartTimeMin.Text = "00"
        '
        'lblDefStartTimeSec
        '
        Me.lblDefStartTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblDefStartTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefStartTimeSec.Location = New System.Drawing.Point(148, 46)
        Me.lblDefStartTimeSec.Name = "lblDefStartTimeSec"
        Me.lblDefStartTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblDefStartTimeSec.TabIndex = 126
        Me.lblDefStartTimeSec.Text = "00"
        '
        'lblDefStartTimeSymbol
        '
        Me.lblDefStartTimeSymbol.AutoSize = True
        Me.lblDefStartTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefStartTimeSymbol.Location = New System.Drawing.Point(86, 45)
        Me.lblDefStartTimeSymbol.Name = "lblDefStartTimeSymbol"
        Me.lblDefStartTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblDefStartTimeSymbol.TabIndex = 125
        Me.lblDefStartTimeSymbol.Text = ",      :      :"
        '
        'cboTeamDefAirActionType
        '
        Me.cboTeamDefAirActionType.FormattingEnabled = True
        Me.cboTeamDefAirActionType.Items.AddRange(New Object() {"Nothing", "DCA ", "OCA", "INTERDICT", "ATTRITION", "CAS"})
        Me.cboTeamDefAirActionType.Location = New System.Drawing.Point(66, 18)
        Me.cboTeamDefAirActionType.Name = "cboTeamDefAirActionType"
        Me.cboTeamDefAirActionType.Size = New System.Drawing.Size(126, 21)
        Me.cboTeamDefAirActionType.TabIndex = 44
        '
        'lblTeamDefAirActionObjective
        '
        Me.lblTeamDefAirActionObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamDefAirActionObjective.Location = New System.Drawing.Point(312, 48)
        Me.lblTeamDefAirActionObjective.Name = "lblTeamDefAirActionObjective"
        Me.lblTeamDefAirActionObjective.Size = New System.Drawing.Size(53, 13)
        Me.lblTeamDefAirActionObjective.TabIndex = 40
        Me.lblTeamDefAirActionObjective.Text = "Objective"
        Me.lblTeamDefAirActionObjective.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamDefAirActionObjective
        '
        Me.txtTeamDefAirActionObjective.Enabled = False
        Me.txtTeamDefAirActionObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamDefAirActionObjective.Location = New System.Drawing.Point(369, 45)
        Me.txtTeamDefAirActionObjective.Name = "txtTeamDefAirActionObjective"
        Me.txtTeamDefAirActionObjective.Size = New System.Drawing.Size(136, 20)
        Me.txtTeamDefAirActionObjective.TabIndex = 39
        '
        'lblTeamDefAirActionEnd
        '
        Me.lblTeamDefAirActionEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamDefAirActionEnd.Location = New System.Drawing.Point(21, WM_COPYDATA)
        Me.lblTeamDefAirActionEnd.Name = "lblTeamDefAirActionEnd"
        Me.lblTeamDefAirActionEnd.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamDefAirActionEnd.TabIndex = 38
        Me.lblTeamDefAirActionEnd.Text = "End"
        Me.lblTeamDefAirActionEnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamDefAirActionEnd
        '
        Me.txtTeamDefAirActionEnd.Enabled = False
        Me.txtTeamDefAirActionEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamDefAirActionEnd.Location = New System.Drawing.Point(198, 71)
        Me.txtTeamDefAirActionEnd.Name = "txtTeamDefAirActionEnd"
        Me.txtTeamDefAirActionEnd.Size = New System.Drawing.Size(70, 20)
        Me.txtTeamDefAirActionEnd.TabIndex = 37
        '
        'lblTeamDefAirActionStart
        '
        Me.lblTeamDefAirActionStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamDefAirActionStart.Location = New System.Drawing.Point(21, 47)
        Me.lblTeamDefAirActionStart.Name = "lblTeamDefAirActionStart"
        Me.lblTeamDefAirActionStart.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamDefAirActionStart.TabIndex = 36
        Me.lblTeamDefAirActionStart.Text = "Start"
        Me.lblTeamDefAirActionStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTeamDefAirActionLast
        '
        Me.lblTeamDefAirActionLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamDefAirActionLast.Location = New System.Drawing.Point(273, WM_COPYDATA)
        Me.lblTeamDefAirActionLast.Name = "lblTeamDefAirActionLast"
        Me.lblTeamDefAirActionLast.Size = New System.Drawing.Size(92, 13)
        Me.lblTeamDefAirActionLast.TabIndex = 32
        Me.lblTeamDefAirActionLast.Text = "Last Objective"
        Me.lblTeamDefAirActionLast.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamDefAirActionLast
        '
        Me.txtTeamDefAirActionLast.Enabled = False
        Me.txtTeamDefAirActionLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamDefAirActionLast.Location = New System.Drawing.Point(369, 71)
        Me.txtTeamDefAirActionLast.Name = "txtTeamDefAirActionLast"
        Me.txtTeamDefAirActionLast.Size = New System.Drawing.Size(136, 20)
        Me.txtTeamDefAirActionLast.TabIndex = 31
        '
        'lblTeamDefAirActionType
        '
        Me.lblTeamDefAirActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamDefAirActionType.Location = New System.Drawing.Point(21, 22)
        Me.lblTeamDefAirActionType.Name = "lblTeamDefAirActionType"
        Me.lblTeamDefAirActionType.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamDefAirActionType.TabIndex = 30
        Me.lblTeamDefAirActionType.Text = "Type"
        Me.lblTeamDefAirActionType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamDefAirActionType
        '
        Me.txtTeamDefAirActionType.Enabled = False
        Me.txtTeamDefAirActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamDefAirActionType.Location = New System.Drawing.Point(198, 19)
        Me.txtTeamDefAirActionType.Name = "txtTeamDefAirActionType"
        Me.txtTeamDefAirActionType.Size = New System.Drawing.Size(26, 20)
        Me.txtTeamDefAirActionType.TabIndex = 29
        '
        'grpTeamGroundAction
        '
        Me.grpTeamGroundAction.Controls.Add(Me.numTeamGrnTempo)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndEndTimeDay)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndEndTimeHour)
        Me.grpTeamGroundAction.Controls.Add(Me.numGndEndTime)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndEndTimeMin)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndEndTimeSec)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndEndTimeSymbol)
        Me.grpTeamGroundAction.Controls.Add(Me.txtTeamGroundActionStart)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndStartTimeDay)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndStartTimeHour)
        Me.grpTeamGroundAction.Controls.Add(Me.numGndStartTime)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndStartTimeMin)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndStartTimeSec)
        Me.grpTeamGroundAction.Controls.Add(Me.lblGndStartTimeSymbol)
        Me.grpTeamGroundAction.Controls.Add(Me.txtTeamGroundActionType)
        Me.grpTeamGroundAction.Controls.Add(Me.cboTeamGroundActionType)
        Me.grpTeamGroundAction.Controls.Add(Me.lblTeamGroundActionObjective)
        Me.grpTeamGroundAction.Controls.Add(Me.txtTeamGroundActionObjective)
        Me.grpTeamGroundAction.Controls.Add(Me.lblTeamGroundActionEnd)
        Me.grpTeamGroundAction.Controls.Add(Me.txtTeamGroundActionEnd)
        Me.grpTeamGroundAction.Controls.Add(Me.lblTeamGroundActionStart)
        Me.grpTeamGroundAction.Controls.Add(Me.lblTeamGroundActionPoints)
        Me.grpTeamGroundAction.Controls.Add(Me.txtTeamGroundActionPoints)
        Me.grpTeamGroundAction.Controls.Add(Me.lblTeamGroundActionTempo)
        Me.grpTeamGroundAction.Controls.Add(Me.lblTeamGroundActionType)
        Me.grpTeamGroundAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTeamGroundAction.ForeColor = System.Drawing.Color.Black
        Me.grpTeamGroundAction.Location = New System.Drawing.Point(11, 11)
        Me.grpTeamGroundAction.Name = "grpTeamGroundAction"
        Me.grpTeamGroundAction.Size = New System.Drawing.Size(530, 102)
        Me.grpTeamGroundAction.TabIndex = 0
        Me.grpTeamGroundAction.TabStop = False
        Me.grpTeamGroundAction.Text = "Ground Action"
        '
        'numTeamGrnTempo
        '
        Me.numTeamGrnTempo.Location = New System.Drawing.Point(369, 20)
        Me.numTeamGrnTempo.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numTeamGrnTempo.Name = "numTeamGrnTempo"
        Me.numTeamGrnTempo.Size = New System.Drawing.Size(46, 20)
        Me.numTeamGrnTempo.TabIndex = 131
        '
        'lblGndEndTimeDay
        '
        Me.lblGndEndTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblGndEndTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndEndTimeDay.Location = New System.Drawing.Point(68, 71)
        Me.lblGndEndTimeDay.Name = "lblGndEndTimeDay"
        Me.lblGndEndTimeDay.Size = New System.Drawing.Size(22, 16)
        Me.lblGndEndTimeDay.TabIndex = 130
        Me.lblGndEndTimeDay.Text = "0"
        Me.lblGndEndTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGndEndTimeHour
        '
        Me.lblGndEndTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblGndEndTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndEndTimeHour.Location = New System.Drawing.Point(94, 71)
        Me.lblGndEndTimeHour.Name = "lblGndEndTimeHour"
        Me.lblGndEndTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblGndEndTimeHour.TabIndex = 129
        Me.lblGndEndTimeHour.Text = "00"
        '
        'numGndEndTime
        '
        Me.numGndEndTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numGndEndTime.Location = New System.Drawing.Point(174, 69)
        Me.numGndEndTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numGndEndTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numGndEndTime.Name = "numGndEndTime"
        Me.numGndEndTime.Size = New System.Drawing.Size(18, 22)
        Me.numGndEndTime.TabIndex = 125
        '
        'lblGndEndTimeMin
        '
        Me.lblGndEndTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblGndEndTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndEndTimeMin.Location = New System.Drawing.Point(121, 71)
        Me.lblGndEndTimeMin.Name = "lblGndEndTimeMin"
        Me.lblGndEndTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblGndEndTimeMin.TabIndex = 128
        Me.lblGndEndTimeMin.Text = "00"
        '
        'lblGndEndTimeSec
        '
        Me.lblGndEndTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblGndEndTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndEndTimeSec.Location = New System.Drawing.Point(148, 71)
        Me.lblGndEndTimeSec.Name = "lblGndEndTimeSec"
        Me.lblGndEndTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblGndEndTimeSec.TabIndex = 127
        Me.lblGndEndTimeSec.Text = "00"
        '
        'lblGndEndTimeSymbol
        '
        Me.lblGndEndTimeSymbol.AutoSize = True
        Me.lblGndEndTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndEndTimeSymbol.Location = New System.Drawing.Point(86, 71)
        Me.lblGndEndTimeSymbol.Name = "lblGndEndTimeSymbol"
        Me.lblGndEndTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblGndEndTimeSymbol.TabIndex = 126
        Me.lblGndEndTimeSymbol.Text = ",      :      :"
        '
        'txtTeamGroundActionStart
        '
        Me.txtTeamGroundActionStart.Enabled = False
        Me.txtTeamGroundActionStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamGroundActionStart.Location = New System.Drawing.Point(198, 44)
        Me.txtTeamGroundActionStart.Name = "txtTeamGroundActionStart"
        Me.txtTeamGroundActionStart.Size = New System.Drawing.Size(70, 20)
        Me.txtTeamGroundActionStart.TabIndex = 124
        '
        'lblGndStartTimeDay
        '
        Me.lblGndStartTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblGndStartTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndStartTimeDay.Location = New System.Drawing.Point(68, 45)
        Me.lblGndStartTimeDay.Name = "lblGndStartTimeDay"
        Me.lblGndStartTimeDay.Size = New System.Drawing.Size(22, 16)
        Me.lblGndStartTimeDay.TabIndex = 123
        Me.lblGndStartTimeDay.Text = "0"
        Me.lblGndStartTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGndStartTimeHour
        '
        Me.lblGndStartTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblGndStartTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndStartTimeHour.Location = New System.Drawing.Point(94, 45)
        Me.lblGndStartTimeHour.Name = "lblGndStartTimeHour"
        Me.lblGndStartTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblGndStartTimeHour.TabIndex = 122
        Me.lblGndStartTimeHour.Text = "00"
        '
        'numGndStartTime
        '
        Me.numGndStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numGndStartTime.Location = New System.Drawing.Point(174, 43)
        Me.numGndStartTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numGndStartTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numGndStartTime.Name = "numGndStartTime"
        Me.numGndStartTime.Size = New System.Drawing.Size(18, 22)
        Me.numGndStartTime.TabIndex = 118
        '
        'lblGndStartTimeMin
        '
        Me.lblGndStartTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblGndStartTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndStartTimeMin.Location = New System.Drawing.Point(121, 45)
        Me.lblGndStartTimeMin.Name = "lblGndStartTimeMin"
        Me.lblGndStartTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblGndStartTimeMin.TabIndex = 121
        Me.lblGndStartTimeMin.Text = "00"
        '
        'lblGndStartTimeSec
        '
        Me.lblGndStartTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblGndStartTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndStartTimeSec.Location = New System.Drawing.Point(148, 45)
        Me.lblGndStartTimeSec.Name = "lblGndStartTimeSec"
        Me.lblGndStartTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblGndStartTimeSec.TabIndex = 120
        Me.lblGndStartTimeSec.Text = "00"
        '
        'lblGndStartTimeSymbol
        '
        Me.lblGndStartTimeSymbol.AutoSize = True
        Me.lblGndStartTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndStartTimeSymbol.Location = New System.Drawing.Point(86, 45)
        Me.lblGndStartTimeSymbol.Name = "lblGndStartTimeSymbol"
        Me.lblGndStartTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblGndStartTimeSymbol.TabIndex = 119
        Me.lblGndStartTimeSymbol.Text = ",      :      :"
        '
        'txtTeamGroundActionType
        '
        Me.txtTeamGroundActionType.Enabled = False
        Me.txtTeamGroundActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamGroundActionType.Location = New System.Drawing.Point(198, 19)
        Me.txtTeamGroundActionType.Name = "txtTeamGroundActionType"
        Me.txtTeamGroundActionType.Size = New System.Drawing.Size(26, 20)
        Me.txtTeamGroundActionType.TabIndex = 44
        '
        'cboTeamGroundActionType
        '
        Me.cboTeamGroundActionType.FormattingEnabled = True
        Me.cboTeamGroundActionType.Items.AddRange(New Object() {"Defensive", "Consolidate", "Minor Offensive", "Offensive"})
        Me.cboTeamGroundActionType.Location = New System.Drawing.Point(66, 18)
        Me.cboTeamGroundActionType.Name = "cboTeamGroundActionType"
        Me.cboTeamGroundActionType.Size = New System.Drawing.Size(126, 21)
        Me.cboTeamGroundActionType.TabIndex = 43
        '
        'lblTeamGroundActionObjective
        '
        Me.lblTeamGroundActionObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamGroundActionObjective.Location = New System.Drawing.Point(312, 71)
        Me.lblTeamGroundActionObjective.Name = "lblTeamGroundActionObjective"
        Me.lblTeamGroundActionObjective.Size = New System.Drawing.Size(53, 13)
        Me.lblTeamGroundActionObjective.TabIndex = 40
        Me.lblTeamGroundActionObjective.Text = "Objective"
        Me.lblTeamGroundActionObjective.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamGroundActionObjective
        '
        Me.txtTeamGroundActionObjective.Enabled = False
        Me.txtTeamGroundActionObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamGroundActionObjective.Location = New System.Drawing.Point(369, 69)
        Me.txtTeamGroundActionObjective.Name = "txtTeamGroundActionObjective"
        Me.txtTeamGroundActionObjective.Size = New System.Drawing.Size(136, 20)
        Me.txtTeamGroundActionObjective.TabIndex = 39
        '
        'lblTeamGroundActionEnd
        '
        Me.lblTeamGroundActionEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamGroundActionEnd.Location = New System.Drawing.Point(10, 73)
        Me.lblTeamGroundActionEnd.Name = "lblTeamGroundActionEnd"
        Me.lblTeamGroundActionEnd.Size = New System.Drawing.Size(52, 13)
        Me.lblTeamGroundActionEnd.TabIndex = 38
        Me.lblTeamGroundActionEnd.Text = "Timeout"
        Me.lblTeamGroundActionEnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamGroundActionEnd
        '
        Me.txtTeamGroundActionEnd.Enabled = False
        Me.txtTeamGroundActionEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamGroundActionEnd.Location = New System.Drawing.Point(198, 70)
        Me.txtTeamGroundActionEnd.Name = "txtTeamGroundActionEnd"
        Me.txtTeamGroundActionEnd.Size = New System.Drawing.Size(70, 20)
        Me.txtTeamGroundActionEnd.TabIndex = 37
        '
        'lblTeamGroundActionStart
        '
        Me.lblTeamGroundActionStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamGroundActionStart.Location = New System.Drawing.Point(24, 46)
        Me.lblTeamGroundActionStart.Name = "lblTeamGroundActionStart"
        Me.lblTeamGroundActionStart.Size = New System.Drawing.Size(38, 13)
        Me.lblTeamGroundActionStart.TabIndex = 36
        Me.lblTeamGroundActionStart.Text = "Start"
        Me.lblTeamGroundActionStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTeamGroundActionPoints
        '
        Me.lblTeamGroundActionPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamGroundActionPoints.Location = New System.Drawing.Point(324, 47)
        Me.lblTeamGroundActionPoints.Name = "lblTeamGroundActionPoints"
        Me.lblTeamGroundActionPoints.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamGroundActionPoints.TabIndex = 34
        Me.lblTeamGroundActionPoints.Text = "Points"
        Me.lblTeamGroundActionPoints.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamGroundActionPoints
        '
        Me.txtTeamGroundActionPoints.Enabled = False
        Me.txtTeamGroundActionPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamGroundActionPoints.Location = New System.Drawing.Point(369, 45)
        Me.txtTeamGroundActionPoints.Name = "txtTeamGroundActionPoints"
        Me.txtTeamGroundActionPoints.Size = New System.Drawing.Size(46, 20)
        Me.txtTeamGroundActionPoints.TabIndex = 33
        '
        'lblTeamGroundActionTempo
        '
        Me.lblTeamGroundActionTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamGroundActionTempo.Location = New System.Drawing.Point(324, 22)
        Me.lblTeamGroundActionTempo.Name = "lblTeamGroundActionTempo"
        Me.lblTeamGroundActionTempo.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamGroundActionTempo.TabIndex = 32
        Me.lblTeamGroundActionTempo.Text = "Tempo"
        Me.lblTeamGroundActionTempo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTeamGroundActionType
        '
        Me.lblTeamGroundActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamGroundActionType.Location = New System.Drawing.Point(21, 22)
        Me.lblTeamGroundActionType.Name = "lblTeamGroundActionType"
        Me.lblTeamGroundActionType.Size = New System.Drawing.Size(41, 13)
        Me.lblTeamGroundActionType.TabIndex = 30
        Me.lblTeamGroundActionType.Text = "Type"
        Me.lblTeamGroundActionType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabATM
        '
        Me.tabATM.Controls.Add(Me.btnTeamDelAllAirSchedules)
        Me.tabATM.Controls.Add(Me.btnTeamDelAllAirTasks)
        Me.tabATM.Controls.Add(Me.btnTeamDelThisAirSchedules)
        Me.tabATM.Controls.Add(Me.btnTeamDelThisAirTasks)
        Me.tabATM.Controls.Add(Me.lblAtmOwnerId)
        Me.tabATM.Controls.Add(Me.txtAtmOwnerId)
        Me.tabATM.Controls.Add(Me.lblAtmSchedule)
        Me.tabATM.Controls.Add(Me.dgvAtmSchedule)
        Me.tabATM.Controls.Add(Me.lblAtmTask)
        Me.tabATM.Controls.Add(Me.dgvAtmTask)
        Me.tabATM.Controls.Add(Me.lblAtmSampleCycle)
        Me.tabATM.Controls.Add(Me.txtAtmSampleCycle)
        Me.tabATM.Controls.Add(Me.lblAtmCycle)
        Me.tabATM.Controls.Add(Me.txtAtmCycle)
        Me.tabATM.Controls.Add(Me.lblAtmaverageCAMissions)
        Me.tabATM.Controls.Add(Me.txtAtmAverageCAMissions)
        Me.tabATM.Controls.Add(Me.lblAtmaverageCAStrength)
        Me.tabATM.Controls.Add(Me.txtAtmAverageCAStrength)
        Me.tabATM.Controls.Add(Me.lblAtmOwner)
        Me.tabATM.Controls.Add(Me.txtAtmOwner)
        Me.tabATM.Controls.Add(Me.lblAtmAFlag)
        Me.tabATM.Controls.Add(Me.txtAtmAFlag)
        Me.tabATM.Controls.Add(Me.lblAtmMFlag)
        Me.tabATM.Controls.Add(Me.txtAtmMFlag)
        Me.tabATM.Controls.Add(Me.lblAtmEntity)
        Me.tabATM.Controls.Add(Me.txtAtmEntity)
        Me.tabATM.Controls.Add(Me.lblAtmId)
        Me.tabATM.Controls.Add(Me.txtAtmID)
        Me.tabATM.Location = New System.Drawing.Point(4, 22)
        Me.tabATM.Name = "tabATM"
        Me.tabATM.Size = New System.Drawing.Size(1024, 462)
        Me.tabATM.TabIndex = 6
        Me.tabATM.Text = "AirTaskManager"
        Me.tabATM.UseVisualStyleBackColor = True
        '
        'btnTeamDelAllAirSchedules
        '
        Me.btnTeamDelAllAirSchedules.Location = New System.Drawing.Point(524, 424)
        Me.btnTeamDelAllAirSchedules.Name = "btnTeamDelAllAirSchedules"
        Me.btnTeamDelAllAirSchedules.Size = New System.Drawing.Size(193, 23)
        Me.btnTeamDelAllAirSchedules.TabIndex = 63
        Me.btnTeamDelAllAirSchedules.Text = "Delete ALL Teams Air Schedules"
        Me.btnTeamDelAllAirSchedules.UseVisualStyleBackColor = True
        '
        'btnTeamDelAllAirTasks
        '
        Me.btnTeamDelAllAirTasks.Location = New System.Drawing.Point(6, 424)
        Me.btnTeamDelAllAirTasks.Name = "btnTeamDelAllAirTasks"
        Me.btnTeamDelAllAirTasks.Size = New System.Drawing.Size(162, 23)
        Me.btnTeamDelAllAirTasks.TabIndex = 62
        Me.btnTeamDelAllAirTasks.Text = "Delete ALL Teams AirTasks"
        Me.btnTeamDelAllAirTasks.UseVisualStyleBackColor = True
        '
        'btnTeamDelThisAirSchedules
        '
        Me.btnTeamDelThisAirSchedules.Location = New System.Drawing.Point(524, 380)
        Me.btnTeamDelThisAirSchedules.Name = "btnTeamDelThisAirSchedules"
        Me.btnTeamDelThisAirSchedules.Size = New System.Drawing.Size(193, 23)
        Me.btnTeamDelThisAirSchedules.TabIndex = 61
        Me.btnTeamDelThisAirSchedules.Text = "Delete THIS Team Air Schedules"
        Me.btnTeamDelThisAirSchedules.UseVisualStyleBackColor = True
        '
        'btnTeamDelThisAirTasks
        '
        Me.btnTeamDelThisAirTasks.Location = New System.Drawing.Point(6, 380)
        Me.btnTeamDelThisAirTasks.Name = "btnTeamDelThisAirTasks"
        Me.btnTeamDelThisAirTasks.Size = New System.Drawing.Size(162, 23)
        Me.btnTeamDelThisAirTasks.TabIndex = 12
        Me.btnTeamDelThisAirTasks.Text = "Delete THIS Team Air Tasks"
        Me.btnTeamDelThisAirTasks.UseVisualStyleBackColor = True
        '
        'lblAtmOwnerId
        '
        Me.lblAtmOwnerId.Location = New System.Drawing.Point(308, 42)
        Me.lblAtmOwnerId.Name = "lblAtmOwnerId"
        Me.lblAtmOwnerId.Size = New System.Drawing.Size(69, 13)
        Me.lblAtmOwnerId.TabIndex = 60
        Me.lblAtmOwnerId.Text = "Owner ID"
        Me.lblAtmOwnerId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmOwnerId
        '
        Me.txtAtmOwnerId.Enabled = False
        Me.txtAtmOwnerId.Location = New System.Drawing.Point(381, 39)
        Me.txtAtmOwnerId.Name = "txtAtmOwnerId"
        Me.txtAtmOwnerId.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmOwnerId.TabIndex = 59
        '
        'lblAtmSchedule
        '
        Me.lblAtmSchedule.Location = New System.Drawing.Point(525, 116)
        Me.lblAtmSchedule.Name = "lblAtmSchedule"
        Me.lblAtmSchedule.Size = New System.Drawing.Size(125, 18)
        Me.lblAtmSchedule.TabIndex = 48
        Me.lblAtmSchedule.Text = "Schedule"
        '
        'dgvAtmSchedule
        '
        Me.dgvAtmSchedule.AllowUserToAddRows = False
        Me.dgvAtmSchedule.AllowUserToDeleteRows = False
        Me.dgvAtmSchedule.AllowUserToResizeColumns = False
        Me.dgvAtmSchedule.AllowUserToResizeRows = False
        Me.dgvAtmSchedule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvAtmSchedule.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmAtmId, Me.clmSchedule1, Me.clmSchedule2, Me.clmSchedule3, Me.clmSchedule4, Me.clmSchedule5, Me.clmSchedule6})
        Me.dgvAtmSchedule.Location = New System.Drawing.Point(524, 136)
        Me.dgvAtmSchedule.Name = "dgvAtmSchedule"
        Me.dgvAtmSchedule.RowHeadersVisible = False
        Me.dgvAtmSchedule.Size = New System.Drawing.Size(493, 238)
        Me.dgvAtmSchedule.TabIndex = 47
        '
        'clmAtmId
        '
        Me.clmAtmId.HeaderText = "ID"
        Me.clmAtmId.Name = "clmAtmId"
        '
        'clmSchedule1
        '
        Me.clmSchedule1.HeaderText = "Schedule 1"
        Me.clmSchedule1.Name = "clmSchedule1"
        '
        'clmSchedule2
        '
        Me.clmSchedule2.HeaderText = "Schedule 2"
        Me.clmSchedule2.Name = "clmSchedule2"
        '
        'clmSchedule3
        '
        Me.clmSchedule3.HeaderText = "Schedule 3"
        Me.clmSchedule3.Name = "clmSchedule3"
        '
        'clmSchedule4
        '
        Me.clmSchedule4.HeaderText = "Schedule 4"
        Me.clmSchedule4.Name = "clmSchedule4"
        '
        'clmSchedule5
        '
        Me.clmSchedule5.HeaderText = "Schedule 5"
        Me.clmSchedule5.Name = "clmSchedule5"
        '
        'clmSchedule6
        '
        Me.clmSchedule6.HeaderText = "Schedule 6"
        Me.clmSchedule6.Name = "clmSchedule6"
        '
        'lblAtmTask
        '
        Me.lblAtmTask.Location = New System.Drawing.Point(11, 122)
        Me.lblAtmTask.Name = "lblAtmTask"
        Me.lblAtmTask.Size = New System.Drawing.Size(92, 13)
        Me.lblAtmTask.TabIndex = 46
        Me.lblAtmTask.Text = "Task"
        '
        'dgvAtmTask
        '
        Me.dgvAtmTask.AllowUserToAddRows = False
        Me.dgvAtmTask.AllowUserToDeleteRows = False
        Me.dgvAtmTask.AllowUserToResizeColumns = False
        Me.dgvAtmTask.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAtmTask.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAtmTask.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAtmTask.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmAtmReq, Me.clmAtmTarget, Me.clmAtmSecond, Me.clmAtmPak, Me.clmAtmWho, Me.clmAtmVs, Me.clmAtmTot, Me.clmAtmX, Me.clmAtmY})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAtmTask.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAtmTask.Location = New System.Drawing.Point(6, 136)
        Me.dgvAtmTask.Name = "dgvAtmTask"
        Me.dgvAtmTask.RowHeadersVisible = False
        Me.dgvAtmTask.Size = New System.Drawing.Size(512, 238)
        Me.dgvAtmTask.TabIndex = 45
        '
        'clmAtmReq
        '
        Me.clmAtmReq.HeaderText = "Request"
        Me.clmAtmReq.Name = "clmAtmReq"
        Me.clmAtmReq.Width = 52
        '
        'clmAtmTarget
        '
        Me.clmAtmTarget.HeaderText = "Target"
        Me.clmAtmTarget.Name = "clmAtmTarget"
        Me.clmAtmTarget.Width = 50
        '
        'clmAtmSecond
        '
        Me.clmAtmSecond.HeaderText = "Second"
        Me.clmAtmSecond.Name = "clmAtmSecond"
        Me.clmAtmSecond.Width = 50
        '
        'clmAtmPak
        '
        Me.clmAtmPak.HeaderText = "PAK"
        Me.clmAtmPak.Name = "clmAtmPak"
        Me.clmAtmPak.Width = 40
        '
        'clmAtmWho
        '
        Me.clmAtmWho.HeaderText = "Who"
        Me.clmAtmWho.Name = "clmAtmWho"
        '
        'clmAtmVs
        '
        Me.clmAtmVs.HeaderText = "Vs"
        Me.clmAtmVs.Name = "clmAtmVs"
        Me.clmAtmVs.Width = 60
        '
        'clmAtmTot
        '
        Me.clmAtmTot.HeaderText = "TOT"
        Me.clmAtmTot.Name = "clmAtmTot"
        Me.clmAtmTot.Width = 80
        '
        'clmAtmX
        '
        Me.clmAtmX.HeaderText = "X"
        Me.clmAtmX.Name = "clmAtmX"
        Me.clmAtmX.Width = 30
        '
        'clmAtmY
        '
        Me.clmAtmY.HeaderText = "Y"
        Me.clmAtmY.Name = "clmAtmY"
        Me.clmAtmY.Width = 30
        '
        'lblAtmSampleCycle
        '
        Me.lblAtmSampleCycle.Location = New System.Drawing.Point(162, 90)
        Me.lblAtmSampleCycle.Name = "lblAtmSampleCycle"
        Me.lblAtmSampleCycle.Size = New System.Drawing.Size(90, 13)
        Me.lblAtmSampleCycle.TabIndex = 44
        Me.lblAtmSampleCycle.Text = "Sample Cycle"
        Me.lblAtmSampleCycle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmSampleCycle
        '
        Me.txtAtmSampleCycle.Enabled = False
        Me.txtAtmSampleCycle.Location = New System.Drawing.Point(256, 87)
        Me.txtAtmSampleCycle.Name = "txtAtmSampleCycle"
        Me.txtAtmSampleCycle.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmSampleCycle.TabIndex = 43
        '
        'lblAtmCycle
        '
        Me.lblAtmCycle.Location = New System.Drawing.Point(3, 90)
        Me.lblAtmCycle.Name = "lblAtmCycle"
        Me.lblAtmCycle.Size = New System.Drawing.Size(92, 13)
        Me.lblAtmCycle.TabIndex = 42
        Me.lblAtmCycle.Text = "Cycle"
        Me.lblAtmCycle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmCycle
        '
        Me.txtAtmCycle.Enabled = False
        Me.txtAtmCycle.Location = New System.Drawing.Point(99, 87)
        Me.txtAtmCycle.Name = "txtAtmCycle"
        Me.txtAtmCycle.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmCycle.TabIndex = 41
        '
        'lblAtmaverageCAMissions
        '
        Me.lblAtmaverageCAMissions.Location = New System.Drawing.Point(162, 66)
        Me.lblAtmaverageCAMissions.Name = "lblAtmaverageCAMissions"
        Me.lblAtmaverageCAMissions.Size = New System.Drawing.Size(90, 13)
        Me.lblAtmaverageCAMissions.TabIndex = 40
        Me.lblAtmaverageCAMissions.Text = "Avr CA Missions"
        Me.lblAtmaverageCAMissions.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmAverageCAMissions
        '
        Me.txtAtmAverageCAMissions.Enabled = False
        Me.txtAtmAverageCAMissions.Location = New System.Drawing.Point(256, 63)
        Me.txtAtmAverageCAMissions.Name = "txtAtmAverageCAMissions"
        Me.txtAtmAverageCAMissions.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmAverageCAMissions.TabIndex = 39
        '
        'lblAtmaverageCAStrength
        '
        Me.lblAtmaverageCAStrength.Location = New System.Drawing.Point(3, 66)
        Me.lblAtmaverageCAStrength.Name = "lblAtmaverageCAStrength"
        Me.lblAtmaverageCAStrength.Size = New System.Drawing.Size(92, 13)
        Me.lblAtmaverageCAStrength.TabIndex = 38
        Me.lblAtmaverageCAStrength.Text = "Avr CA Strength"
        Me.lblAtmaverageCAStrength.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmAverageCAStrength
        '
        Me.txtAtmAverageCAStrength.Enabled = False
        Me.txtAtmAverageCAStrength.Location = New System.Drawing.Point(99, 63)
        Me.txtAtmAverageCAStrength.Name = "txtAtmAverageCAStrength"
        Me.txtAtmAverageCAStrength.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmAverageCAStrength.TabIndex = 37
        '
        'lblAtmOwner
        '
        Me.lblAtmOwner.Location = New System.Drawing.Point(335, 18)
        Me.lblAtmOwner.Name = "lblAtmOwner"
        Me.lblAtmOwner.Size = New System.Drawing.Size(42, 13)
        Me.lblAtmOwner.TabIndex = 36
        Me.lblAtmOwner.Text = "Team"
        Me.lblAtmOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmOwner
        '
        Me.txtAtmOwner.Enabled = False
        Me.txtAtmOwner.Location = New System.Drawing.Point(381, 15)
        Me.txtAtmOwner.Name = "txtAtmOwner"
        Me.txtAtmOwner.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmOwner.TabIndex = 35
        '
        'lblAtmAFlag
        '
        Me.lblAtmAFlag.Location = New System.Drawing.Point(210, 42)
        Me.lblAtmAFlag.Name = "lblAtmAFlag"
        Me.lblAtmAFlag.Size = New System.Drawing.Size(42, 13)
        Me.lblAtmAFlag.TabIndex = 34
        Me.lblAtmAFlag.Text = "Flags"
        Me.lblAtmAFlag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmAFlag
        '
        Me.txtAtmAFlag.Enabled = False
        Me.txtAtmAFlag.Location = New System.Drawing.Point(256, 39)
        Me.txtAtmAFlag.Name = "txtAtmAFlag"
        Me.txtAtmAFlag.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmAFlag.TabIndex = 33
        '
        'lblAtmMFlag
        '
        Me.lblAtmMFlag.Location = New System.Drawing.Point(11, 42)
        Me.lblAtmMFlag.Name = "lblAtmMFlag"
        Me.lblAtmMFlag.Size = New System.Drawing.Size(84, 13)
        Me.lblAtmMFlag.TabIndex = 32
        Me.lblAtmMFlag.Text = "Manager Flags"
        Me.lblAtmMFlag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmMFlag
        '
        Me.txtAtmMFlag.Enabled = False
        Me.txtAtmMFlag.Location = New System.Drawing.Point(99, 39)
        Me.txtAtmMFlag.Name = "txtAtmMFlag"
        Me.txtAtmMFlag.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmMFlag.TabIndex = 31
        '
        'lblAtmEntity
        '
        Me.lblAtmEntity.Location = New System.Drawing.Point(210, 18)
        Me.lblAtmEntity.Name = "lblAtmEntity"
        Me.lblAtmEntity.Size = New System.Drawing.Size(42, 13)
        Me.lblAtmEntity.TabIndex = 30
        Me.lblAtmEntity.Text = "Entity"
        Me.lblAtmEntity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmEntity
        '
        Me.txtAtmEntity.Enabled = False
        Me.txtAtmEntity.Location = New System.Drawing.Point(256, 15)
        Me.txtAtmEntity.Name = "txtAtmEntity"
        Me.txtAtmEntity.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmEntity.TabIndex = 29
        '
        'lblAtmId
        '
        Me.lblAtmId.Location = New System.Drawing.Point(77, 18)
        Me.lblAtmId.Name = "lblAtmId"
        Me.lblAtmId.Size = New System.Drawing.Size(18, 13)
        Me.lblAtmId.TabIndex = 28
        Me.lblAtmId.Text = "ID"
        Me.lblAtmId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAtmID
        '
        Me.txtAtmID.Location = New System.Drawing.Point(99, 15)
        Me.txtAtmID.Name = "txtAtmID"
        Me.txtAtmID.Size = New System.Drawing.Size(46, 20)
        Me.txtAtmID.TabIndex = 27
        '
        'tabGTM
        '
        Me.tabGTM.Controls.Add(Me.lblGtmOwnerId)
        Me.tabGTM.Controls.Add(Me.txtGtmOwnerId)
        Me.tabGTM.Controls.Add(Me.lblGtmOwner)
        Me.tabGTM.Controls.Add(Me.txtGtmOwner)
        Me.tabGTM.Controls.Add(Me.lblGtmAFlag)
        Me.tabGTM.Controls.Add(Me.txtGtmAFlag)
        Me.tabGTM.Controls.Add(Me.lblGtmMFlag)
        Me.tabGTM.Controls.Add(Me.txtGtmMFlag)
        Me.tabGTM.Controls.Add(Me.lblGtmEntity)
        Me.tabGTM.Controls.Add(Me.txtGtmEntity)
        Me.tabGTM.Controls.Add(Me.lblGtmId)
        Me.tabGTM.Controls.Add(Me.txtGtmID)
        Me.tabGTM.Location = New System.Drawing.Point(4, 22)
        Me.tabGTM.Name = "tabGTM"
        Me.tabGTM.Size = New System.Drawing.Size(1024, 462)
        Me.tabGTM.TabIndex = 7
        Me.tabGTM.Text = "GroundTaskManager"
        Me.tabGTM.UseVisualStyleBackColor = True
        '
        'lblGtmOwnerId
        '
        Me.lblGtmOwnerId.Location = New System.Drawing.Point(308, 42)
        Me.lblGtmOwnerId.Name = "lblGtmOwnerId"
        Me.lblGtmOwnerId.Size = New System.Drawing.Size(69, 13)
        Me.lblGtmOwnerId.TabIndex = 60
        Me.lblGtmOwnerId.Text = "Owner ID"
        Me.lblGtmOwnerId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGtmOwnerId
        '
        Me.txtGtmOwnerId.Enabled = False
        Me.txtGtmOwnerId.Location = New System.Drawing.Point(381, 39)
        Me.txtGtmOwnerId.Name = "txtGtmOwnerId"
        Me.txtGtmOwnerId.Size = New System.Drawing.Size(46, 20)
        Me.txtGtmOwnerId.TabIndex = 59
        '
        'lblGtmOwner
        '
        Me.lblGtmOwner.Location = New System.Drawing.Point(335, 18)
        Me.lblGtmOwner.Name = "lblGtmOwner"
        Me.lblGtmOwner.Size = New System.Drawing.Size(42, 13)
        Me.lblGtmOwner.TabIndex = 46
        Me.lblGtmOwner.Text = "Team"
        Me.lblGtmOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGtmOwner
        '
        Me.txtGtmOwner.Enabled = False
        Me.txtGtmOwner.Location = New System.Drawing.Point(381, 15)
        Me.txtGtmOwner.Name = "txtGtmOwner"
        Me.txtGtmOwner.Size = New System.Drawing.Size(46, 20)
        Me.txtGtmOwner.TabIndex = 45
        '
        'lblGtmAFlag
        '
        Me.lblGtmAFlag.Location = New System.Drawing.Point(210, 42)
        Me.lblGtmAFlag.Name = "lblGtmAFlag"
        Me.lblGtmAFlag.Size = New System.Drawing.Size(42, 13)
        Me.lblGtmAFlag.TabIndex = 44
        Me.lblGtmAFlag.Text = "Flags"
        Me.lblGtmAFlag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGtmAFlag
        '
        Me.txtGtmAFlag.Enabled = False
        Me.txtGtmAFlag.Location = New System.Drawing.Point(256, 39)
        Me.txtGtmAFlag.Name = "txtGtmAFlag"
        Me.txtGtmAFlag.Size = New System.Drawing.Size(46, 20)
        Me.txtGtmAFlag.TabIndex = 43
        '
        'lblGtmMFlag
        '
        Me.lblGtmMFlag.Location = New System.Drawing.Point(11, 42)
        Me.lblGtmMFlag.Name = "lblGtmMFlag"
        Me.lblGtmMFlag.Size = New System.Drawing.Size(84, 13)
        Me.lblGtmMFlag.TabIndex = 42
        Me.lblGtmMFlag.Text = "Manager Flags"
        Me.lblGtmMFlag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGtmMFlag
        '
        Me.txtGtmMFlag.Enabled = False
        Me.txtGtmMFlag.Location = New System.Drawing.Point(99, 39)
        Me.txtGtmMFlag.Name = "txtGtmMFlag"
        Me.txtGtmMFlag.Size = New System.Drawing.Size(46, 20)
        Me.txtGtmMFlag.TabIndex = 41
        '
        'lblGtmEntity
        '
        Me.lblGtmEntity.Location = New System.Drawing.Point(210, 18)
        Me.lblGtmEntity.Name = "lblGtmEntity"
        Me.lblGtmEntity.Size = New System.Drawing.Size(42, 13)
        Me.lblGtmEntity.TabIndex = 40
        Me.lblGtmEntity.Text = "Entity"
        Me.lblGtmEntity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGtmEntity
        '
        Me.txtGtmEntity.Enabled = False
        Me.txtGtmEntity.Location = New System.Drawing.Point(256, 15)
        Me.txtGtmEntity.Name = "txtGtmEntity"
        Me.txtGtmEntity.Size = New System.Drawing.Size(46, 20)
        Me.txtGtmEntity.TabIndex = 39
        '
        'lblGtmId
        '
        Me.lblGtmId.Location = New System.Drawing.Point(77, 18)
        Me.lblGtmId.Name = "lblGtmId"
        Me.lblGtmId.Size = New System.Drawing.Size(18, 13)
        Me.lblGtmId.TabIndex = 38
        Me.lblGtmId.Text = "ID"
        Me.lblGtmId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGtmID
        '
        Me.txtGtmID.Location = New System.Drawing.Point(99, 15)
        Me.txtGtmID.Name = "txtGtmID"
        Me.txtGtmID.Size = New System.Drawing.Size(46, 20)
        Me.txtGtmID.TabIndex = 37
        '
        'tabNTM
        '
        Me.tabNTM.Controls.Add(Me.lblNtmOwnerId)
        Me.tabNTM.Controls.Add(Me.txtNtmOwnerId)
        Me.tabNTM.Controls.Add(Me.lblNtmOwner)
        Me.tabNTM.Controls.Add(Me.txtNtmOwner)
        Me.tabNTM.Controls.Add(Me.lblNtmAFlag)
        Me.tabNTM.Controls.Add(Me.txtNtmAFlag)
        Me.tabNTM.Controls.Add(Me.lblNtmMFlag)
        Me.tabNTM.Controls.Add(Me.txtNtmMFlag)
        Me.tabNTM.Controls.Add(Me.lblNtmEntity)
        Me.tabNTM.Controls.Add(Me.txtNtmEntity)
        Me.tabNTM.Controls.Add(Me.lblNtmId)
        Me.tabNTM.Controls.Add(Me.txtNtmID)
        Me.tabNTM.Location = New System.Drawing.Point(4, 22)
        Me.tabNTM.Name = "tabNTM"
        Me.tabNTM.Size = New System.Drawing.Size(1024, 462)
        Me.tabNTM.TabIndex = 8
        Me.tabNTM.Text = "NavalTaskManager"
        Me.tabNTM.UseVisualStyleBackColor = True
        '
        'lblNtmOwnerId
        '
        Me.lblNtmOwnerId.Location = New System.Drawing.Point(308, 42)
        Me.lblNtmOwnerId.Name = "lblNtmOwnerId"
        Me.lblNtmOwnerId.Size = New System.Drawing.Size(69, 13)
        Me.lblNtmOwnerId.TabIndex = 58
        Me.lblNtmOwnerId.Text = "Owner ID"
        Me.lblNtmOwnerId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNtmOwnerId
        '
        Me.txtNtmOwnerId.Enabled = False
        Me.txtNtmOwnerId.Location = New System.Drawing.Point(381, 39)
        Me.txtNtmOwnerId.Name = "txtNtmOwnerId"
        Me.txtNtmOwnerId.Size = New System.Drawing.Size(46, 20)
        Me.txtNtmOwnerId.TabIndex = 57
        '
        'lblNtmOwner
        '
        Me.lblNtmOwner.Location = New System.Drawing.Point(335, 18)
        Me.lblNtmOwner.Name = "lblNtmOwner"
        Me.lblNtmOwner.Size = New System.Drawing.Size(42, 13)
        Me.lblNtmOwner.TabIndex = 56
        Me.lblNtmOwner.Text = "Team"
        Me.lblNtmOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNtmOwner
        '
        Me.txtNtmOwner.Enabled = False
        Me.txtNtmOwner.Location = New System.Drawing.Point(381, 15)
        Me.txtNtmOwner.Name = "txtNtmOwner"
        Me.txtNtmOwner.Size = New System.Drawing.Size(46, 20)
        Me.txtNtmOwner.TabIndex = 55
        '
        'lblNtmAFlag
        '
        Me.lblNtmAFlag.Location = New System.Drawing.Point(210, 42)
        Me.lblNtmAFlag.Name = "lblNtmAFlag"
        Me.lblNtmAFlag.Size = New System.Drawing.Size(42, 13)
        Me.lblNtmAFlag.TabIndex = 54
        Me.lblNtmAFlag.Text = "Flags"
        Me.lblNtmAFlag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNtmAFlag
        '
        Me.txtNtmAFlag.Enabled = False
        Me.txtNtmAFlag.Location = New System.Drawing.Point(256, 39)
        Me.txtNtmAFlag.Name = "txtNtmAFlag"
        Me.txtNtmAFlag.Size = New System.Drawing.Size(46, 20)
        Me.txtNtmAFlag.TabIndex = 53
        '
        'lblNtmMFlag
        '
        Me.lblNtmMFlag.Location = New System.Drawing.Point(11, 42)
        Me.lblNtmMFlag.Name = "lblNtmMFlag"
        Me.lblNtmMFlag.Size = New System.Drawing.Size(84, 13)
        Me.lblNtmMFlag.TabIndex = 52
        Me.lblNtmMFlag.Text = "Manager Flags"
        Me.lblNtmMFlag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNtmMFlag
        '
        Me.txtNtmMFlag.Enabled = False
        Me.txtNtmMFlag.Location = New System.Drawing.Point(99, 39)
        Me.txtNtmMFlag.Name = "txtNtmMFlag"
        Me.txtNtmMFlag.Size = New System.Drawing.Size(46, 20)
        Me.txtNtmMFlag.TabIndex = 51
        '
        'lblNtmEntity
        '
        Me.lblNtmEntity.Location = New System.Drawing.Point(210, 18)
        Me.lblNtmEntity.Name = "lblNtmEntity"
        Me.lblNtmEntity.Size = New System.Drawing.Size(42, 13)
        Me.lblNtmEntity.TabIndex = 50
        Me.lblNtmEntity.Text = "Entity"
        Me.lblNtmEntity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNtmEntity
        '
        Me.txtNtmEntity.Enabled = False
        Me.txtNtmEntity.Location = New System.Drawing.Point(256, 15)
        Me.txtNtmEntity.Name = "txtNtmEntity"
        Me.txtNtmEntity.Size = New System.Drawing.Size(46, 20)
        Me.txtNtmEntity.TabIndex = 49
        '
        'lblNtmId
        '
        Me.lblNtmId.Location = New System.Drawing.Point(77, 18)
        Me.lblNtmId.Name = "lblNtmId"
        Me.lblNtmId.Size = New System.Drawing.Size(18, 13)
        Me.lblNtmId.TabIndex = 48
        Me.lblNtmId.Text = "ID"
        Me.lblNtmId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNtmID
        '
        Me.txtNtmID.Location = New System.Drawing.Point(99, 15)
        Me.txtNtmID.Name = "txtNtmID"
        Me.txtNtmID.Size = New System.Drawing.Size(46, 20)
        Me.txtNtmID.TabIndex = 47
        '
        'lblFalconLoc
        '
        Me.lblFalconLoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFalconLoc.ForeColor = System.Drawing.Color.Black
        Me.lblFalconLoc.Location = New System.Drawing.Point(112, 49)
        Me.lblFalconLoc.Name = "lblFalconLoc"
        Me.lblFalconLoc.Size = New System.Drawing.Size(855, 18)
        Me.lblFalconLoc.TabIndex = 22
        Me.lblFalconLoc.Text = "lblFalconLoc"
        Me.lblFalconLoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveTE
        '
        Me.btnSaveTE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTE.ForeColor = System.Drawing.Color.Black
        Me.btnSaveTE.Location = New System.Drawing.Point(1414, 26)
        Me.btnSaveTE.Name = "btnSaveTE"
        Me.btnSaveTE.Size = New System.Drawing.Size(100, 28)
        Me.btnSaveTE.TabIndex = 26
        Me.btnSaveTE.Text = "Save"
        Me.btnSaveTE.UseVisualStyleBackColor = True
        '
        'btnFileInfo
        '
        Me.btnFileInfo.ForeColor = System.Drawing.Color.Black
        Me.btnFileInfo.Location = New System.Drawing.Point(923, 67)
    End Sub

End Class
End Namespace
