Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsMain))
        Me.lblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.Location = New System.Drawing.Point(89, 33)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(24, 16)
        Me.lblMin.TabIndex = 109
        Me.lblMin.Text = "00"
        '
        'lblSec
        '
        Me.lblSec.BackColor = System.Drawing.Color.Transparent
        Me.lblSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec.Location = New System.Drawing.Point(116, 33)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(24, 16)
        Me.lblSec.TabIndex = 108
        Me.lblSec.Text = "00"
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShift.Location = New System.Drawing.Point(54, 32)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(68, 16)
        Me.lblShift.TabIndex = 106
        Me.lblShift.Text = ",      :      :"
        '
        'lblEndTimeDay
        '
        Me.lblEndTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblEndTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeDay.Location = New System.Drawing.Point(81, 95)
        Me.lblEndTimeDay.Name = "lblEndTimeDay"
        Me.lblEndTimeDay.Size = New System.Drawing.Size(32, 16)
        Me.lblEndTimeDay.TabIndex = 129
        Me.lblEndTimeDay.Text = "0"
        Me.lblEndTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEndTimeHour
        '
        Me.lblEndTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblEndTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeHour.Location = New System.Drawing.Point(117, 94)
        Me.lblEndTimeHour.Name = "lblEndTimeHour"
        Me.lblEndTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblEndTimeHour.TabIndex = 128
        Me.lblEndTimeHour.Text = "00"
        '
        'numEndTime
        '
        Me.numEndTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numEndTime.Location = New System.Drawing.Point(200, 92)
        Me.numEndTime.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numEndTime.Name = "numEndTime"
        Me.numEndTime.Size = New System.Drawing.Size(18, 22)
        Me.numEndTime.TabIndex = 124
        '
        'lblEndTimeMin
        '
        Me.lblEndTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblEndTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeMin.Location = New System.Drawing.Point(145, 94)
        Me.lblEndTimeMin.Name = "lblEndTimeMin"
        Me.lblEndTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblEndTimeMin.TabIndex = 127
        Me.lblEndTimeMin.Text = "00"
        '
        'lblEndTimeSec
        '
        Me.lblEndTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblEndTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeSec.Location = New System.Drawing.Point(175, 95)
        Me.lblEndTimeSec.Name = "lblEndTimeSec"
        Me.lblEndTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblEndTimeSec.TabIndex = 126
        Me.lblEndTimeSec.Text = "00"
        '
        'lblEndTimeSymbol
        '
        Me.lblEndTimeSymbol.AutoSize = True
        Me.lblEndTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeSymbol.Location = New System.Drawing.Point(109, 94)
        Me.lblEndTimeSymbol.Name = "lblEndTimeSymbol"
        Me.lblEndTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblEndTimeSymbol.TabIndex = 125
        Me.lblEndTimeSymbol.Text = ",      :      :"
        '
        'lblStartTimeDay
        '
        Me.lblStartTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblStartTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTimeDay.Location = New System.Drawing.Point(81, 63)
        Me.lblStartTimeDay.Name = "lblStartTimeDay"
        Me.lblStartTimeDay.Size = New System.Drawing.Size(32, 16)
        Me.lblStartTimeDay.TabIndex = 123
        Me.lblStartTimeDay.Text = "0"
        Me.lblStartTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStartTimeHour
        '
        Me.lblStartTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblStartTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTimeHour.Location = New System.Drawing.Point(117, 62)
        Me.lblStartTimeHour.Name = "lblStartTimeHour"
        Me.lblStartTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblStartTimeHour.TabIndex = 122
        Me.lblStartTimeHour.Text = "00"
        '
        'numStartTime
        '
        Me.numStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numStartTime.Location = New System.Drawing.Point(200, 60)
        Me.numStartTime.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numStartTime.Name = "numStartTime"
        Me.numStartTime.Size = New System.Drawing.Size(18, 22)
        Me.numStartTime.TabIndex = 118
        '
        'lblStartTimeMin
        '
        Me.lblStartTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblStartTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTimeMin.Location = New System.Drawing.Point(145, 62)
        Me.lblStartTimeMin.Name = "lblStartTimeMin"
        Me.lblStartTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblStartTimeMin.TabIndex = 121
        Me.lblStartTimeMin.Text = "00"
        '
        'lblStartTimeSec
        '
        Me.lblStartTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblStartTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTimeSec.Location = New System.Drawing.Point(175, 63)
        Me.lblStartTimeSec.Name = "lblStartTimeSec"
        Me.lblStartTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblStartTimeSec.TabIndex = 120
        Me.lblStartTimeSec.Text = "00"
        '
        'lblStartTimeSymbol
        '
        Me.lblStartTimeSymbol.AutoSize = True
        Me.lblStartTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTimeSymbol.Location = New System.Drawing.Point(109, 62)
        Me.lblStartTimeSymbol.Name = "lblStartTimeSymbol"
        Me.lblStartTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblStartTimeSymbol.TabIndex = 119
        Me.lblStartTimeSymbol.Text = ",      :      :"
        '
        'lblCurrTimeDay
        '
        Me.lblCurrTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrTimeDay.Location = New System.Drawing.Point(81, 31)
        Me.lblCurrTimeDay.Name = "lblCurrTimeDay"
        Me.lblCurrTimeDay.Size = New System.Drawing.Size(32, 16)
        Me.lblCurrTimeDay.TabIndex = 117
        Me.lblCurrTimeDay.Text = "0"
        Me.lblCurrTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCurrTimeHour
        '
        Me.lblCurrTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrTimeHour.Location = New System.Drawing.Point(117, 31)
        Me.lblCurrTimeHour.Name = "lblCurrTimeHour"
        Me.lblCurrTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblCurrTimeHour.TabIndex = 116
        Me.lblCurrTimeHour.Text = "00"
        '
        'numCurrTime
        '
        Me.numCurrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCurrTime.Location = New System.Drawing.Point(200, 28)
        Me.numCurrTime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numCurrTime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numCurrTime.Name = "numCurrTime"
        Me.numCurrTime.Size = New System.Drawing.Size(18, 22)
        Me.numCurrTime.TabIndex = 112
        '
        'lblCurrTimeMin
        '
        Me.lblCurrTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrTimeMin.Location = New System.Drawing.Point(145, 31)
        Me.lblCurrTimeMin.Name = "lblCurrTimeMin"
        Me.lblCurrTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblCurrTimeMin.TabIndex = 115
        Me.lblCurrTimeMin.Text = "00"
        '
        'lblCurrTimeSec
        '
        Me.lblCurrTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrTimeSec.Location = New System.Drawing.Point(175, 31)
        Me.lblCurrTimeSec.Name = "lblCurrTimeSec"
        Me.lblCurrTimeSec.Size = New System.Drawing.Size(26, 16)
        Me.lblCurrTimeSec.TabIndex = 114
        Me.lblCurrTimeSec.Text = "00"
        '
        'lblCurrTimeSymbol
        '
        Me.lblCurrTimeSymbol.AutoSize = True
        Me.lblCurrTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrTimeSymbol.Location = New System.Drawing.Point(109, 30)
        Me.lblCurrTimeSymbol.Name = "lblCurrTimeSymbol"
        Me.lblCurrTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblCurrTimeSymbol.TabIndex = 113
        Me.lblCurrTimeSymbol.Text = ",      :      :"
        '
        'grpTimeOfLast
        '
        Me.grpTimeOfLast.Controls.Add(Me.lblReinforceTimeDay)
        Me.grpTimeOfLast.Controls.Add(Me.lblReinforceTimeHour)
        Me.grpTimeOfLast.Controls.Add(Me.lblReinforceTimeMin)
        Me.grpTimeOfLast.Controls.Add(Me.lblReinforceTimeSec)
        Me.grpTimeOfLast.Controls.Add(Me.lblReinforceTimeSymbol)
        Me.grpTimeOfLast.Controls.Add(Me.lblResupplyTimeDay)
        Me.grpTimeOfLast.Controls.Add(Me.lblResupplyTimeHour)
        Me.grpTimeOfLast.Controls.Add(Me.lblResupplyTimeMin)
        Me.grpTimeOfLast.Controls.Add(Me.lblResupplyTimeSec)
        Me.grpTimeOfLast.Controls.Add(Me.lblResupplyTimeSymbol)
        Me.grpTimeOfLast.Controls.Add(Me.lblEventTimeDay)
        Me.grpTimeOfLast.Controls.Add(Me.lblEventTimeHour)
        Me.grpTimeOfLast.Controls.Add(Me.lblEventTimeMin)
        Me.grpTimeOfLast.Controls.Add(Me.lblEventTimeSec)
        Me.grpTimeOfLast.Controls.Add(Me.lblEventTimeSymbol)
        Me.grpTimeOfLast.Controls.Add(Me.lblRepairTimeDay)
        Me.grpTimeOfLast.Controls.Add(Me.lblRepairTimeHour)
        Me.grpTimeOfLast.Controls.Add(Me.lblRepairTimeMin)
        Me.grpTimeOfLast.Controls.Add(Me.lblRepairTimeSec)
        Me.grpTimeOfLast.Controls.Add(Me.lblRepairTimeSymbol)
        Me.grpTimeOfLast.Controls.Add(Me.lblReinforce)
        Me.grpTimeOfLast.Controls.Add(Me.lblResupply)
        Me.grpTimeOfLast.Controls.Add(Me.lblRepair)
        Me.grpTimeOfLast.Controls.Add(Me.lblEvent)
        Me.grpTimeOfLast.ForeColor = System.Drawing.Color.Black
        Me.grpTimeOfLast.Location = New System.Drawing.Point(16, 192)
        Me.grpTimeOfLast.Name = "grpTimeOfLast"
        Me.grpTimeOfLast.Size = New System.Drawing.Size(364, 87)
        Me.grpTimeOfLast.TabIndex = 10
        Me.grpTimeOfLast.TabStop = False
        Me.grpTimeOfLast.Text = "Time of last"
        '
        'lblReinforceTimeDay
        '
        Me.lblReinforceTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblReinforceTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforceTimeDay.Location = New System.Drawing.Point(242, 52)
        Me.lblReinforceTimeDay.Name = "lblReinforceTimeDay"
        Me.lblReinforceTimeDay.Size = New System.Drawing.Size(32, 16)
        Me.lblReinforceTimeDay.TabIndex = 149
        Me.lblReinforceTimeDay.Text = "0"
        Me.lblReinforceTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReinforceTimeHour
        '
        Me.lblReinforceTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblReinforceTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforceTimeHour.Location = New System.Drawing.Point(278, 52)
        Me.lblReinforceTimeHour.Name = "lblReinforceTimeHour"
        Me.lblReinforceTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblReinforceTimeHour.TabIndex = 148
        Me.lblReinforceTimeHour.Text = "00"
        '
        'lblReinforceTimeMin
        '
        Me.lblReinforceTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblReinforceTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforceTimeMin.Location = New System.Drawing.Point(305, 52)
        Me.lblReinforceTimeMin.Name = "lblReinforceTimeMin"
        Me.lblReinforceTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblReinforceTimeMin.TabIndex = 147
        Me.lblReinforceTimeMin.Text = "00"
        '
        'lblReinforceTimeSec
        '
        Me.lblReinforceTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblReinforceTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforceTimeSec.Location = New System.Drawing.Point(333, 52)
        Me.lblReinforceTimeSec.Name = "lblReinforceTimeSec"
        Me.lblReinforceTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblReinforceTimeSec.TabIndex = 146
        Me.lblReinforceTimeSec.Text = "00"
        '
        'lblReinforceTimeSymbol
        '
        Me.lblReinforceTimeSymbol.AutoSize = True
        Me.lblReinforceTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforceTimeSymbol.Location = New System.Drawing.Point(270, 51)
        Me.lblReinforceTimeSymbol.Name = "lblReinforceTimeSymbol"
        Me.lblReinforceTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblReinforceTimeSymbol.TabIndex = 145
        Me.lblReinforceTimeSymbol.Text = ",      :      :"
        '
        'lblResupplyTimeDay
        '
        Me.lblResupplyTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblResupplyTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResupplyTimeDay.Location = New System.Drawing.Point(242, 26)
        Me.lblResupplyTimeDay.Name = "lblResupplyTimeDay"
        Me.lblResupplyTimeDay.Size = New System.Drawing.Size(32, 16)
        Me.lblResupplyTimeDay.TabIndex = 144
        Me.lblResupplyTimeDay.Text = "0"
        Me.lblResupplyTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblResupplyTimeHour
        '
        Me.lblResupplyTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblResupplyTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResupplyTimeHour.Location = New System.Drawing.Point(278, 26)
        Me.lblResupplyTimeHour.Name = "lblResupplyTimeHour"
        Me.lblResupplyTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblResupplyTimeHour.TabIndex = 143
        Me.lblResupplyTimeHour.Text = "00"
        '
        'lblResupplyTimeMin
        '
        Me.lblResupplyTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblResupplyTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResupplyTimeMin.Location = New System.Drawing.Point(305, 26)
        Me.lblResupplyTimeMin.Name = "lblResupplyTimeMin"
        Me.lblResupplyTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblResupplyTimeMin.TabIndex = 142
        Me.lblResupplyTimeMin.Text = "00"
        '
        'lblResupplyTimeSec
        '
        Me.lblResupplyTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblResupplyTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResupplyTimeSec.Location = New System.Drawing.Point(333, 26)
        Me.lblResupplyTimeSec.Name = "lblResupplyTimeSec"
        Me.lblResupplyTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblResupplyTimeSec.TabIndex = 141
        Me.lblResupplyTimeSec.Text = "00"
        '
        'lblResupplyTimeSymbol
        '
        Me.lblResupplyTimeSymbol.AutoSize = True
        Me.lblResupplyTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResupplyTimeSymbol.Location = New System.Drawing.Point(270, 25)
        Me.lblResupplyTimeSymbol.Name = "lblResupplyTimeSymbol"
        Me.lblResupplyTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblResupplyTimeSymbol.TabIndex = 140
        Me.lblResupplyTimeSymbol.Text = ",      :      :"
        '
        'lblEventTimeDay
        '
        Me.lblEventTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblEventTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTimeDay.Location = New System.Drawing.Point(57, 26)
        Me.lblEventTimeDay.Name = "lblEventTimeDay"
        Me.lblEventTimeDay.Size = New System.Drawing.Size(32, 16)
        Me.lblEventTimeDay.TabIndex = 139
        Me.lblEventTimeDay.Text = "0"
        Me.lblEventTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEventTimeHour
        '
        Me.lblEventTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblEventTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTimeHour.Location = New System.Drawing.Point(91, 26)
        Me.lblEventTimeHour.Name = "lblEventTimeHour"
        Me.lblEventTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblEventTimeHour.TabIndex = 138
        Me.lblEventTimeHour.Text = "00"
        '
        'lblEventTimeMin
        '
        Me.lblEventTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblEventTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTimeMin.Location = New System.Drawing.Point(119, 26)
        Me.lblEventTimeMin.Name = "lblEventTimeMin"
        Me.lblEventTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblEventTimeMin.TabIndex = 137
        Me.lblEventTimeMin.Text = "00"
        '
        'lblEventTimeSec
        '
        Me.lblEventTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblEventTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTimeSec.Location = New System.Drawing.Point(149, 26)
        Me.lblEventTimeSec.Name = "lblEventTimeSec"
        Me.lblEventTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblEventTimeSec.TabIndex = 136
        Me.lblEventTimeSec.Text = "00"
        '
        'lblEventTimeSymbol
        '
        Me.lblEventTimeSymbol.AutoSize = True
        Me.lblEventTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTimeSymbol.Location = New System.Drawing.Point(85, 25)
        Me.lblEventTimeSymbol.Name = "lblEventTimeSymbol"
        Me.lblEventTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblEventTimeSymbol.TabIndex = 135
        Me.lblEventTimeSymbol.Text = ",      :      :"
        '
        'lblRepairTimeDay
        '
        Me.lblRepairTimeDay.BackColor = System.Drawing.Color.Transparent
        Me.lblRepairTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepairTimeDay.Location = New System.Drawing.Point(57, 52)
        Me.lblRepairTimeDay.Name = "lblRepairTimeDay"
        Me.lblRepairTimeDay.Size = New System.Drawing.Size(32, 16)
        Me.lblRepairTimeDay.TabIndex = 134
        Me.lblRepairTimeDay.Text = "0"
        Me.lblRepairTimeDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRepairTimeHour
        '
        Me.lblRepairTimeHour.BackColor = System.Drawing.Color.Transparent
        Me.lblRepairTimeHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepairTimeHour.Location = New System.Drawing.Point(91, 52)
        Me.lblRepairTimeHour.Name = "lblRepairTimeHour"
        Me.lblRepairTimeHour.Size = New System.Drawing.Size(24, 16)
        Me.lblRepairTimeHour.TabIndex = 133
        Me.lblRepairTimeHour.Text = "00"
        '
        'lblRepairTimeMin
        '
        Me.lblRepairTimeMin.BackColor = System.Drawing.Color.Transparent
        Me.lblRepairTimeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepairTimeMin.Location = New System.Drawing.Point(119, 52)
        Me.lblRepairTimeMin.Name = "lblRepairTimeMin"
        Me.lblRepairTimeMin.Size = New System.Drawing.Size(24, 16)
        Me.lblRepairTimeMin.TabIndex = 132
        Me.lblRepairTimeMin.Text = "00"
        '
        'lblRepairTimeSec
        '
        Me.lblRepairTimeSec.BackColor = System.Drawing.Color.Transparent
        Me.lblRepairTimeSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepairTimeSec.Location = New System.Drawing.Point(149, 52)
        Me.lblRepairTimeSec.Name = "lblRepairTimeSec"
        Me.lblRepairTimeSec.Size = New System.Drawing.Size(24, 16)
        Me.lblRepairTimeSec.TabIndex = 131
        Me.lblRepairTimeSec.Text = "00"
        '
        'lblRepairTimeSymbol
        '
        Me.lblRepairTimeSymbol.AutoSize = True
        Me.lblRepairTimeSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepairTimeSymbol.Location = New System.Drawing.Point(85, 51)
        Me.lblRepairTimeSymbol.Name = "lblRepairTimeSymbol"
        Me.lblRepairTimeSymbol.Size = New System.Drawing.Size(68, 16)
        Me.lblRepairTimeSymbol.TabIndex = 130
        Me.lblRepairTimeSymbol.Text = ",      :      :"
        '
        'lblReinforce
        '
        Me.lblReinforce.AutoSize = True
        Me.lblReinforce.Location = New System.Drawing.Point(194, 54)
        Me.lblReinforce.Name = "lblReinforce"
        Me.lblReinforce.Size = New System.Drawing.Size(53, 13)
        Me.lblReinforce.TabIndex = 14
        Me.lblReinforce.Text = "Reinforce"
        '
        'lblResupply
        '
        Me.lblResupply.AutoSize = True
        Me.lblResupply.Location = New System.Drawing.Point(194, 28)
        Me.lblResupply.Name = "lblResupply"
        Me.lblResupply.Size = New System.Drawing.Size(51, 13)
        Me.lblResupply.TabIndex = 12
        Me.lblResupply.Text = "Resupply"
        '
        'lblRepair
        '
        Me.lblRepair.AutoSize = True
        Me.lblRepair.Location = New System.Drawing.Point(15, 54)
        Me.lblRepair.Name = "lblRepair"
        Me.lblRepair.Size = New System.Drawing.Size(38, 13)
        Me.lblRepair.TabIndex = 10
        Me.lblRepair.Text = "Repair"
        '
        'lblEvent
        '
        Me.lblEvent.AutoSize = True
        Me.lblEvent.Location = New System.Drawing.Point(15, 28)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(35, 13)
        Me.lblEvent.TabIndex = 8
        Me.lblEvent.Text = "Event"
        '
        'txtDayZero
        '
        Me.txtDayZero.Enabled = False
        Me.txtDayZero.Location = New System.Drawing.Point(265, 141)
        Me.txtDayZero.Name = "txtDayZero"
        Me.txtDayZero.Size = New System.Drawing.Size(26, 20)
        Me.txtDayZero.TabIndex = 9
        '
        'lblDayZero
        '
        Me.lblDayZero.AutoSize = True
        Me.lblDayZero.Location = New System.Drawing.Point(210, 144)
        Me.lblDayZero.Name = "lblDayZero"
        Me.lblDayZero.Size = New System.Drawing.Size(51, 13)
        Me.lblDayZero.TabIndex = 8
        Me.lblDayZero.Text = "Day Zero"
        '
        'txtCurDay
        '
        Me.txtCurDay.Enabled = False
        Me.txtCurDay.Location = New System.Drawing.Point(86, 138)
        Me.txtCurDay.Name = "txtCurDay"
        Me.txtCurDay.Size = New System.Drawing.Size(28, 20)
        Me.txtCurDay.TabIndex = 7
        '
        'lblCurDay
        '
        Me.lblCurDay.AutoSize = True
        Me.lblCurDay.Location = New System.Drawing.Point(22, 141)
        Me.lblCurDay.Name = "lblCurDay"
        Me.lblCurDay.Size = New System.Drawing.Size(63, 13)
        Me.lblCurDay.TabIndex = 6
        Me.lblCurDay.Text = "Current Day"
        '
        'lblEndTime
        '
        Me.lblEndTime.AutoSize = True
        Me.lblEndTime.Location = New System.Drawing.Point(33, 96)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(52, 13)
        Me.lblEndTime.TabIndex = 4
        Me.lblEndTime.Text = "End Time"
        '
        'lblStartTime
        '
        Me.lblStartTime.AutoSize = True
        Me.lblStartTime.Location = New System.Drawing.Point(30, 64)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(55, 13)
        Me.lblStartTime.TabIndex = 2
        Me.lblStartTime.Text = "Start Time"
        '
        'lblCurTime
        '
        Me.lblCurTime.AutoSize = True
        Me.lblCurTime.Location = New System.Drawing.Point(18, 32)
        Me.lblCurTime.Name = "lblCurTime"
        Me.lblCurTime.Size = New System.Drawing.Size(67, 13)
        Me.lblCurTime.TabIndex = 0
        Me.lblCurTime.Text = "Current Time"
        '
        'picEndTime
        '
        Me.picEndTime.Image = CType(resources.GetObject("picEndTime.Image"), System.Drawing.Image)
        Me.picEndTime.Location = New System.Drawing.Point(225, 88)
        Me.picEndTime.Name = "picEndTime"
        Me.picEndTime.Size = New System.Drawing.Size(30, 30)
        Me.picEndTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEndTime.TabIndex = 132
        Me.picEndTime.TabStop = False
        '
        'picStartTime
        '
        Me.picStartTime.Image = CType(resources.GetObject("picStartTime.Image"), System.Drawing.Image)
        Me.picStartTime.Location = New System.Drawing.Point(225, 56)
        Me.picStartTime.Name = "picStartTime"
        Me.picStartTime.Size = New System.Drawing.Size(30, 30)
        Me.picStartTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStartTime.TabIndex = 131
        Me.picStartTime.TabStop = False
        '
        'picCurrentTime
        '
        Me.picCurrentTime.Image = CType(resources.GetObject("picCurrentTime.Image"), System.Drawing.Image)
        Me.picCurrentTime.Location = New System.Drawing.Point(225, 24)
        Me.picCurrentTime.Name = "picCurrentTime"
        Me.picCurrentTime.Size = New System.Drawing.Size(30, 30)
        Me.picCurrentTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCurrentTime.TabIndex = 130
        Me.picCurrentTime.TabStop = False
        '
        'Teams
        '
        Me.Teams.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Teams.Controls.Add(Me.grpTeam)
        Me.Teams.Controls.Add(Me.txtActiveTeam)
        Me.Teams.Controls.Add(Me.txtNrTeTeams)
        Me.Teams.Controls.Add(Me.lblActiveTeam)
        Me.Teams.Controls.Add(Me.lblNrTeTeams)
        Me.Teams.Location = New System.Drawing.Point(4, 22)
        Me.Teams.Name = "Teams"
        Me.Teams.Size = New System.Drawing.Size(1413, 501)
        Me.Teams.TabIndex = 2
        Me.Teams.Text = "Teams"
        '
        'grpTeam
        '
        Me.grpTeam.Controls.Add(Me.lblMotto)
        Me.grpTeam.Controls.Add(Me.txtMotto)
        Me.grpTeam.Controls.Add(Me.txtColour)
        Me.grpTeam.Controls.Add(Me.lblColour)
        Me.grpTeam.Controls.Add(Me.txtFlag)
        Me.grpTeam.Controls.Add(Me.lblFlag)
        Me.grpTeam.Controls.Add(Me.cboTeam)
        Me.grpTeam.Controls.Add(Me.lblTeam)
        Me.grpTeam.Controls.Add(Me.txtPoints)
        Me.grpTeam.Controls.Add(Me.lblPoints)
        Me.grpTeam.Controls.Add(Me.txtNrF16)
        Me.grpTeam.Controls.Add(Me.lblNrF16)
        Me.grpTeam.Controls.Add(Me.txtNrAc)
        Me.grpTeam.Controls.Add(Me.lblNrAC)
        Me.grpTeam.ForeColor = System.Drawing.Color.Black
        Me.grpTeam.Location = New System.Drawing.Point(23, 48)
        Me.grpTeam.Name = "grpTeam"
        Me.grpTeam.Size = New System.Drawing.Size(442, 192)
        Me.grpTeam.TabIndex = 12
        Me.grpTeam.TabStop = False
        Me.grpTeam.Text = "Teams"
        '
        'lblMotto
        '
        Me.lblMotto.AutoSize = True
        Me.lblMotto.Location = New System.Drawing.Point(16, 43)
        Me.lblMotto.Name = "lblMotto"
        Me.lblMotto.Size = New System.Drawing.Size(34, 13)
        Me.lblMotto.TabIndex = 24
        Me.lblMotto.Text = "Motto"
        '
        'txtMotto
        '
        Me.txtMotto.Location = New System.Drawing.Point(53, 40)
        Me.txtMotto.Multiline = True
        Me.txtMotto.Name = "txtMotto"
        Me.txtMotto.Size = New System.Drawing.Size(345, 120)
        Me.txtMotto.TabIndex = 23
        '
        'txtColour
        '
        Me.txtColour.Enabled = False
        Me.txtColour.Location = New System.Drawing.Point(339, 16)
        Me.txtColour.Name = "txtColour"
        Me.txtColour.Size = New System.Drawing.Size(59, 20)
        Me.txtColour.TabIndex = 22
        '
        'lblColour
        '
        Me.lblColour.AutoSize = True
        Me.lblColour.Location = New System.Drawing.Point(296, 19)
        Me.lblColour.Name = "lblColour"
        Me.lblColour.Size = New System.Drawing.Size(37, 13)
        Me.lblColour.TabIndex = 21
        Me.lblColour.Text = "Colour"
        '
        'txtFlag
        '
        Me.txtFlag.Enabled = False
        Me.txtFlag.Location = New System.Drawing.Point(229, 16)
        Me.txtFlag.Name = "txtFlag"
        Me.txtFlag.Size = New System.Drawing.Size(59, 20)
        Me.txtFlag.TabIndex = 20
        '
        'lblFlag
        '
        Me.lblFlag.AutoSize = True
        Me.lblFlag.Location = New System.Drawing.Point(196, 19)
        Me.lblFlag.Name = "lblFlag"
        Me.lblFlag.Size = New System.Drawing.Size(27, 13)
        Me.lblFlag.TabIndex = 19
        Me.lblFlag.Text = "Flag"
        '
        'cboTeam
        '
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(53, 15)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(130, 21)
        Me.cboTeam.TabIndex = 18
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(13, 18)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(34, 13)
        Me.lblTeam.TabIndex = 17
        Me.lblTeam.Text = "Team"
        '
        'txtPoints
        '
        Me.txtPoints.Enabled = False
        Me.txtPoints.Location = New System.Drawing.Point(339, 166)
        Me.txtPoints.Name = "txtPoints"
        Me.txtPoints.Size = New System.Drawing.Size(59, 20)
        Me.txtPoints.TabIndex = 16
        '
        'lblPoints
        '
        Me.lblPoints.AutoSize = True
        Me.lblPoints.Location = New System.Drawing.Point(294, 169)
        Me.lblPoints.Name = "lblPoints"
        Me.lblPoints.Size = New System.Drawing.Size(36, 13)
        Me.lblPoints.TabIndex = 15
        Me.lblPoints.Text = "Points"
        '
        'txtNrF16
        '
        Me.txtNrF16.Enabled = False
        Me.txtNrF16.Location = New System.Drawing.Point(196, 166)
        Me.txtNrF16.Name = "txtNrF16"
        Me.txtNrF16.Size = New System.Drawing.Size(59, 20)
        Me.txtNrF16.TabIndex = 14
        '
        'lblNrF16
        '
        Me.lblNrF16.AutoSize = True
        Me.lblNrF16.Location = New System.Drawing.Point(151, 169)
        Me.lblNrF16.Name = "lblNrF16"
        Me.lblNrF16.Size = New System.Drawing.Size(39, 13)
        Me.lblNrF16.TabIndex = 13
        Me.lblNrF16.Text = "Nr F16"
        '
        'txtNrAc
        '
        Me.txtNrAc.Enabled = False
        Me.txtNrAc.Location = New System.Drawing.Point(73, 166)
        Me.txtNrAc.Name = "txtNrAc"
        Me.txtNrAc.Size = New System.Drawing.Size(59, 20)
        Me.txtNrAc.TabIndex = 12
        '
        'lblNrAC
        '
        Me.lblNrAC.AutoSize = True
        Me.lblNrAC.Location = New System.Drawing.Point(13, 169)
        Me.lblNrAC.Name = "lblNrAC"
        Me.lblNrAC.Size = New System.Drawing.Size(54, 13)
        Me.lblNrAC.TabIndex = 11
        Me.lblNrAC.Text = "Nr Aircraft"
        '
        'txtActiveTeam
        '
        Me.txtActiveTeam.Enabled = False
        Me.txtActiveTeam.Location = New System.Drawing.Point(277, 22)
        Me.txtActiveTeam.Name = "txtActiveTeam"
        Me.txtActiveTeam.Size = New System.Drawing.Size(59, 20)
        Me.txtActiveTeam.TabIndex = 11
        '
        'txtNrTeTeams
        '
        Me.txtNrTeTeams.Enabled = False
        Me.txtNrTeTeams.Location = New System.Drawing.Point(96, 22)
        Me.txtNrTeTeams.Name = "txtNrTeTeams"
        Me.txtNrTeTeams.Size = New System.Drawing.Size(59, 20)
        Me.txtNrTeTeams.TabIndex = 10
        '
        'lblActiveTeam
        '
        Me.lblActiveTeam.AutoSize = True
        Me.lblActiveTeam.Location = New System.Drawing.Point(199, 25)
        Me.lblActiveTeam.Name = "lblActiveTeam"
        Me.lblActiveTeam.Size = New System.Drawing.Size(67, 13)
        Me.lblActiveTeam.TabIndex = 9
        Me.lblActiveTeam.Text = "Active Team"
        '
        'lblNrTeTeams
        '
        Me.lblNrTeTeams.AutoSize = True
        Me.lblNrTeTeams.Location = New System.Drawing.Point(20, 25)
        Me.lblNrTeTeams.Name = "lblNrTeTeams"
        Me.lblNrTeTeams.Size = New System.Drawing.Size(70, 13)
        Me.lblNrTeTeams.TabIndex = 8
        Me.lblNrTeTeams.Text = "Nr TE Teams"
        '
        'CampTE
        '
        Me.CampTE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CampTE.Controls.Add(Me.grpExtra)
        Me.CampTE.Controls.Add(Me.cboTeType)
        Me.CampTE.Controls.Add(Me.grpEnemyExp)
        Me.CampTE.Controls.Add(Me.grpRatios)
        Me.CampTE.Controls.Add(Me.txtSituation)
        Me.CampTE.Controls.Add(Me.lblSituation)
        Me.CampTE.Controls.Add(Me.txtVictoryPoints)
        Me.CampTE.Controls.Add(Me.lblVictoryPoints)
        Me.CampTE.Controls.Add(Me.txtTeFlags)
        Me.CampTE.Controls.Add(Me.lblTeFlags)
        Me.CampTE.Controls.Add(Me.lblTeType)
        Me.CampTE.Location = New System.Drawing.Point(4, 22)
        Me.CampTE.Name = "CampTE"
        Me.CampTE.Size = New System.Drawing.Size(1413, 501)
        Me.CampTE.TabIndex = 3
        Me.CampTE.Text = "Campaign/TE"
        '
        'grpExtra
        '
        Me.grpExtra.Controls.Add(Me.txtGroup)
        Me.grpExtra.Controls.Add(Me.lblGroup)
        Me.grpExtra.Controls.Add(Me.txtTimeStamp)
        Me.grpExtra.Controls.Add(Me.lblEndGame)
        Me.grpExtra.Controls.Add(Me.lblTimeStamp)
        Me.grpExtra.Controls.Add(Me.txtEndGame)
        Me.grpExtra.Controls.Add(Me.txtBrief)
        Me.grpExtra.Controls.Add(Me.lblBrief)
        Me.grpExtra.Location = New System.Drawing.Point(25, 163)
        Me.grpExtra.Name = "grpExtra"
        Me.grpExtra.Size = New System.Drawing.Size(276, 76)
        Me.grpExtra.TabIndex = 26
        Me.grpExtra.TabStop = False
        Me.grpExtra.Text = "Extra"
        '
        'txtGroup
        '
        Me.txtGroup.Location = New System.Drawing.Point(70, 19)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(44, 20)
        Me.txtGroup.TabIndex = 18
        '
        'lblGroup
        '
        Me.lblGroup.AutoSize = True
        Me.lblGroup.Location = New System.Drawing.Point(11, 22)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(36, 13)
        Me.lblGroup.TabIndex = 17
        Me.lblGroup.Text = "Group"
        '
        'txtTimeStamp
        '
        Me.txtTimeStamp.Location = New System.Drawing.Point(209, 45)
        Me.txtTimeStamp.Name = "txtTimeStamp"
        Me.txtTimeStamp.Size = New System.Drawing.Size(44, 20)
        Me.txtTimeStamp.TabIndex = 24
        '
        'lblEndGame
        '
        Me.lblEndGame.AutoSize = True
        Me.lblEndGame.Location = New System.Drawing.Point(11, 48)
        Me.lblEndGame.Name = "lblEndGame"
        Me.lblEndGame.Size = New System.Drawing.Size(57, 13)
        Me.lblEndGame.TabIndex = 19
        Me.lblEndGame.Text = "End Game"
        '
        'lblTimeStamp
        '
        Me.lblTimeStamp.AutoSize = True
        Me.lblTimeStamp.Location = New System.Drawing.Point(140, 48)
        Me.lblTimeStamp.Name = "lblTimeStamp"
        Me.lblTimeStamp.Size = New System.Drawing.Size(63, 13)
        Me.lblTimeStamp.TabIndex = 23
        Me.lblTimeStamp.Text = "Time Stamp"
        '
        'txtEndGame
        '
        Me.txtEndGame.Location = New System.Drawing.Point(70, 45)
        Me.txtEndGame.Name = "txtEndGame"
        Me.txtEndGame.Size = New System.Drawing.Size(44, 20)
        Me.txtEndGame.TabIndex = 20
        '
        'txtBrief
        '
        Me.txtBrief.Location = New System.Drawing.Point(209, 19)
        Me.txtBrief.Name = "txtBrief"
        Me.txtBrief.Size = New System.Drawing.Size(44, 20)
        Me.txtBrief.TabIndex = 22
        '
        'lblBrief
        '
        Me.lblBrief.AutoSize = True
        Me.lblBrief.Location = New System.Drawing.Point(140, 22)
        Me.lblBrief.Name = "lblBrief"
        Me.lblBrief.Size = New System.Drawing.Size(28, 13)
        Me.lblBrief.TabIndex = 21
        Me.lblBrief.Text = "Brief"
        '
        'cboTeType
        '
        Me.cboTeType.FormattingEnabled = True
        Me.cboTeType.Items.AddRange(New Object() {"Engagement", "Sortie"})
        Me.cboTeType.Location = New System.Drawing.Point(76, 27)
        Me.cboTeType.Name = "cboTeType"
        Me.cboTeType.Size = New System.Drawing.Size(106, 21)
        Me.cboTeType.TabIndex = 25
        '
        'grpEnemyExp
        '
        Me.grpEnemyExp.Controls.Add(Me.txtExpAd)
        Me.grpEnemyExp.Controls.Add(Me.lblExpAD)
        Me.grpEnemyExp.Controls.Add(Me.txtExpAir)
        Me.grpEnemyExp.Controls.Add(Me.lblExpAir)
        Me.grpEnemyExp.ForeColor = System.Drawing.Color.Black
        Me.grpEnemyExp.Location = New System.Drawing.Point(335, 72)
        Me.grpEnemyExp.Name = "grpEnemyExp"
        Me.grpEnemyExp.Size = New System.Drawing.Size(276, 76)
        Me.grpEnemyExp.TabIndex = 16
        Me.grpEnemyExp.TabStop = False
        Me.grpEnemyExp.Text = "Enemy Experience"
        '
        'txtExpAd
        '
        Me.txtExpAd.Location = New System.Drawing.Point(209, 19)
        Me.txtExpAd.Name = "txtExpAd"
        Me.txtExpAd.Size = New System.Drawing.Size(44, 20)
        Me.txtExpAd.TabIndex = 13
        '
        'lblExpAD
        '
        Me.lblExpAD.AutoSize = True
        Me.lblExpAD.Location = New System.Drawing.Point(140, 22)
        Me.lblExpAD.Name = "lblExpAD"
        Me.lblExpAD.Size = New System.Drawing.Size(63, 13)
        Me.lblExpAD.TabIndex = 12
        Me.lblExpAD.Text = "Air Defence"
        '
        'txtExpAir
        '
        Me.txtExpAir.Location = New System.Drawing.Point(70, 19)
        Me.txtExpAir.Name = "txtExpAir"
        Me.txtExpAir.Size = New System.Drawing.Size(44, 20)
        Me.txtExpAir.TabIndex = 9
        '
        'lblExpAir
        '
        Me.lblExpAir.AutoSize = True
        Me.lblExpAir.Location = New System.Drawing.Point(15, 22)
        Me.lblExpAir.Name = "lblExpAir"
        Me.lblExpAir.Size = New System.Drawing.Size(19, 13)
        Me.lblExpAir.TabIndex = 8
        Me.lblExpAir.Text = "Air"
        '
        'grpRatios
        '
        Me.grpRatios.Controls.Add(Me.txtRatioNaval)
        Me.grpRatios.Controls.Add(Me.lblRatioNaval)
        Me.grpRatios.Controls.Add(Me.txtRatioAD)
        Me.grpRatios.Controls.Add(Me.lblRatioAD)
        Me.grpRatios.Controls.Add(Me.txtRatioGround)
        Me.grpRatios.Controls.Add(Me.lblRatioGround)
        Me.grpRatios.Controls.Add(Me.txtRatioAir)
        Me.grpRatios.Controls.Add(Me.lblRatioAir)
        Me.grpRatios.ForeColor = System.Drawing.Color.Black
        Me.grpRatios.Location = New System.Drawing.Point(25, 72)
        Me.grpRatios.Name = "grpRatios"
        Me.grpRatios.Size = New System.Drawing.Size(276, 76)
        Me.grpRatios.TabIndex = 12
        Me.grpRatios.TabStop = False
        Me.grpRatios.Text = "Ratios"
        '
        'txtRatioNaval
        '
        Me.txtRatioNaval.Location = New System.Drawing.Point(209, 45)
        Me.txtRatioNaval.Name = "txtRatioNaval"
        Me.txtRatioNaval.Size = New System.Drawing.Size(44, 20)
        Me.txtRatioNaval.TabIndex = 15
        '
        'lblRatioNaval
        '
        Me.lblRatioNaval.AutoSize = True
        Me.lblRatioNaval.Location = New System.Drawing.Point(140, 48)
        Me.lblRatioNaval.Name = "lblRatioNaval"
        Me.lblRatioNaval.Size = New System.Drawing.Size(35, 13)
        Me.lblRatioNaval.TabIndex = 14
        Me.lblRatioNaval.Text = "Naval"
        '
        'txtRatioAD
        '
        Me.txtRatioAD.Location = New System.Drawing.Point(209, 19)
        Me.txtRatioAD.Name = "txtRatioAD"
        Me.txtRatioAD.Size = New System.Drawing.Size(44, 20)
        Me.txtRatioAD.TabIndex = 13
        '
        'lblRatioAD
        '
        Me.lblRatioAD.AutoSize = True
        Me.lblRatioAD.Location = New System.Drawing.Point(140, 22)
        Me.lblRatioAD.Name = "lblRatioAD"
        Me.lblRatioAD.Size = New System.Drawing.Size(63, 13)
        Me.lblRatioAD.TabIndex = 12
        Me.lblRatioAD.Text = "Air Defence"
        '
        'txtRatioGround
        '
        Me.txtRatioGround.Location = New System.Drawing.Point(70, 45)
        Me.txtRatioGround.Name = "txtRatioGround"
        Me.txtRatioGround.Size = New System.Drawing.Size(44, 20)
        Me.txtRatioGround.TabIndex = 11
        '
        'lblRatioGround
        '
        Me.lblRatioGround.AutoSize = True
        Me.lblRatioGround.Location = New System.Drawing.Point(15, 48)
        Me.lblRatioGround.Name = "lblRatioGround"
        Me.lblRatioGround.Size = New System.Drawing.Size(42, 13)
        Me.lblRatioGround.TabIndex = 10
        Me.lblRatioGround.Text = "Ground"
        '
        'txtRatioAir
        '
        Me.txtRatioAir.Location = New System.Drawing.Point(70, 19)
        Me.txtRatioAir.Name = "txtRatioAir"
        Me.txtRatioAir.Size = New System.Drawing.Size(44, 20)
        Me.txtRatioAir.TabIndex = 9
        '
        'lblRatioAir
        '
        Me.lblRatioAir.AutoSize = True
        Me.lblRatioAir.Location = New System.Drawing.Point(15, 22)
        Me.lblRatioAir.Name = "lblRatioAir"
        Me.lblRatioAir.Size = New System.Drawing.Size(19, 13)
        Me.lblRatioAir.TabIndex = 8
        Me.lblRatioAir.Text = "Air"
        '
        'txtSituation
        '
        Me.txtSituation.Location = New System.Drawing.Point(544, 29)
        Me.txtSituation.Name = "txtSituation"
        Me.txtSituation.Size = New System.Drawing.Size(59, 20)
        Me.txtSituation.TabIndex = 11
        '
        'lblSituation
        '
        Me.lblSituation.AutoSize = True
        Me.lblSituation.Location = New System.Drawing.Point(490, 32)
        Me.lblSituation.Name = "lblSituation"
        Me.lblSituation.Size = New System.Drawing.Size(48, 13)
        Me.lblSituation.TabIndex = 10
        Me.lblSituation.Text = "Situation"
        '
        'txtVictoryPoints
        '
        Me.txtVictoryPoints.Location = New System.Drawing.Point(404, 29)
        Me.txtVictoryPoints.Name = "txtVictoryPoints"
        Me.txtVictoryPoints.Size = New System.Drawing.Size(59, 20)
        Me.txtVictoryPoints.TabIndex = 9
        '
        'lblVictoryPoints
        '
        Me.lblVictoryPoints.AutoSize = True
        Me.lblVictoryPoints.Location = New System.Drawing.Point(327, 32)
        Me.lblVictoryPoints.Name = "lblVictoryPoints"
        Me.lblVictoryPoints.Size = New System.Drawing.Size(71, 13)
        Me.lblVictoryPoints.TabIndex = 8
        Me.lblVictoryPoints.Text = "Victory Points"
        '
        'txtTeFlags
        '
        Me.txtTeFlags.Location = New System.Drawing.Point(249, 29)
        Me.txtTeFlags.Name = "txtTeFlags"
        Me.txtTeFlags.Size = New System.Drawing.Size(59, 20)
        Me.txtTeFlags.TabIndex = 7
        '
        'lblTeFlags
        '
        Me.lblTeFlags.AutoSize = True
        Me.lblTeFlags.Location = New System.Drawing.Point(194, 32)
        Me.lblTeFlags.Name = "lblTeFlags"
        Me.lblTeFlags.Size = New System.Drawing.Size(49, 13)
        Me.lblTeFlags.TabIndex = 5
        Me.lblTeFlags.Text = "TE Flags"
        '
        'lblTeType
        '
        Me.lblTeType.AutoSize = True
        Me.lblTeType.Location = New System.Drawing.Point(22, 30)
        Me.lblTeType.Name = "lblTeType"
        Me.lblTeType.Size = New System.Drawing.Size(48, 13)
        Me.lblTeType.TabIndex = 4
        Me.lblTeType.Text = "TE Type"
        '
        'Locations
        '
        Me.Locations.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Locations.Controls.Add(Me.grpBullseye)
        Me.Locations.Controls.Add(Me.grpTheater)
        Me.Locations.Location = New System.Drawing.Point(4, 22)
        Me.Locations.Name = "Locations"
        Me.Locations.Size = New System.Drawing.Size(1413, 501)
        Me.Locations.TabIndex = 4
        Me.Locations.Text = "Location"
        '
        'grpBullseye
        '
        Me.grpBullseye.Controls.Add(Me.txtBullName)
        Me.grpBullseye.Controls.Add(Me.lblBullName)
        Me.grpBullseye.Controls.Add(Me.txtBullY)
        Me.grpBullseye.Controls.Add(Me.txtBullX)
        Me.grpBullseye.Controls.Add(Me.lblBullX)
        Me.grpBullseye.Controls.Add(Me.lblBullY)
        Me.grpBullseye.ForeColor = System.Drawing.Color.Black
        Me.grpBullseye.Location = New System.Drawing.Point(262, 16)
        Me.grpBullseye.Name = "grpBullseye"
        Me.grpBullseye.Size = New System.Drawing.Size(224, 108)
        Me.grpBullseye.TabIndex = 1
        Me.grpBullseye.TabStop = False
        Me.grpBullseye.Text = "Bullseye"
        '
        'txtBullName
        '
        Me.txtBullName.Location = New System.Drawing.Point(136, 70)
        Me.txtBullName.Name = "txtBullName"
        Me.txtBullName.Size = New System.Drawing.Size(59, 20)
        Me.txtBullName.TabIndex = 9
        '
        'lblBullName
        '
        Me.lblBullName.AutoSize = True
        Me.lblBullName.Location = New System.Drawing.Point(95, 73)
        Me.lblBullName.Name = "lblBullName"
        Me.lblBullName.Size = New System.Drawing.Size(38, 13)
        Me.lblBullName.TabIndex = 8
        Me.lblBullName.Text = "Name:"
        '
        'txtBullY
        '
        Me.txtBullY.Location = New System.Drawing.Point(136, 33)
        Me.txtBullY.Name = "txtBullY"
        Me.txtBullY.Size = New System.Drawing.Size(59, 20)
        Me.txtBullY.TabIndex = 7
        '
        'txtBullX
        '
        Me.txtBullX.Location = New System.Drawing.Point(37, 33)
        Me.txtBullX.Name = "txtBullX"
        Me.txtBullX.Size = New System.Drawing.Size(59, 20)
        Me.txtBullX.TabIndex = 6
        '
        'lblBullX
        '
        Me.lblBullX.AutoSize = True
        Me.lblBullX.Location = New System.Drawing.Point(17, 36)
        Me.lblBullX.Name = "lblBullX"
        Me.lblBullX.Size = New System.Drawing.Size(17, 13)
        Me.lblBullX.TabIndex = 4
        Me.lblBullX.Text = "X:"
        '
        'lblBullY
        '
        Me.lblBullY.AutoSize = True
        Me.lblBullY.Location = New System.Drawing.Point(113, 36)
        Me.lblBullY.Name = "lblBullY"
        Me.lblBullY.Size = New System.Drawing.Size(17, 13)
        Me.lblBullY.TabIndex = 5
        Me.lblBullY.Text = "Y:"
        '
        'grpTheater
        '
        Me.grpTheater.Controls.Add(Me.txtThrY)
        Me.grpTheater.Controls.Add(Me.txtThrX)
        Me.grpTheater.Controls.Add(Me.lblThrY)
        Me.grpTheater.Controls.Add(Me.lblThrX)
        Me.grpTheater.ForeColor = System.Drawing.Color.Black
        Me.grpTheater.Location = New System.Drawing.Point(13, 16)
        Me.grpTheater.Name = "grpTheater"
        Me.grpTheater.Size = New System.Drawing.Size(228, 78)
        Me.grpTheater.TabIndex = 0
        Me.grpTheater.TabStop = False
        Me.grpTheater.Text = "Theater size"
        '
        'txtThrY
        '
        Me.txtThrY.Location = New System.Drawing.Point(134, 33)
        Me.txtThrY.Name = "txtThrY"
        Me.txtThrY.Size = New System.Drawing.Size(59, 20)
        Me.txtThrY.TabIndex = 3
        '
        'txtThrX
        '
        Me.txtThrX.Location = New System.Drawing.Point(34, 33)
        Me.txtThrX.Name = "txtThrX"
        Me.txtThrX.Size = New System.Drawing.Size(59, 20)
        Me.txtThrX.TabIndex = 2
        '
        'lblThrY
        '
        Me.lblThrY.AutoSize = True
        Me.lblThrY.Location = New System.Drawing.Point(111, 36)
        Me.lblThrY.Name = "lblThrY"
        Me.lblThrY.Size = New System.Drawing.Size(17, 13)
        Me.lblThrY.TabIndex = 1
        Me.lblThrY.Text = "Y:"
        '
        'lblThrX
        '
        Me.lblThrX.AutoSize = True
        Me.lblThrX.Location = New System.Drawing.Point(14, 36)
        Me.lblThrX.Name = "lblThrX"
        Me.lblThrX.Size = New System.Drawing.Size(17, 13)
        Me.lblThrX.TabIndex = 0
        Me.lblThrX.Text = "X:"
        '
        'Misc
        '
        Me.Misc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Misc.Controls.Add(Me.lblUiMapName)
        Me.Misc.Controls.Add(Me.numLastInd)
        Me.Misc.Controls.Add(Me.cboPlayerSquad)
        Me.Misc.Controls.Add(Me.lblLastInd)
        Me.Misc.Controls.Add(Me.txtUnk)
        Me.Misc.Controls.Add(Me.lblUnk)
        Me.Misc.Controls.Add(Me.txtUiName)
        Me.Misc.Controls.Add(Me.lblUiName)
        Me.Misc.Controls.Add(Me.txtRand)
        Me.Misc.Controls.Add(Me.lblRand)
        Me.Misc.Controls.Add(Me.txtCTime)
        Me.Misc.Controls.Add(Me.lblCTime)
        Me.Misc.Controls.Add(Me.txtIP)
        Me.Misc.Controls.Add(Me.lblIP)
        Me.Misc.Controls.Add(Me.txtTempo)
        Me.Misc.Controls.Add(Me.lblTempo)
        Me.Misc.Controls.Add(Me.lblPlayerSquad)
        Me.Misc.Location = New System.Drawing.Point(4, 22)
        Me.Misc.Name = "Misc"
        Me.Misc.Size = New System.Drawing.Size(1413, 501)
        Me.Misc.TabIndex = 5
        Me.Misc.Text = "Misc"
        '
        'lblUiMapName
        '
        Me.lblUiMapName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUiMapName.Location = New System.Drawing.Point(146, 296)
        Me.lblUiMapName.Name = "lblUiMapName"
        Me.lblUiMapName.Size = New System.Drawing.Size(1149, 22)
        Me.lblUiMapName.TabIndex = 25
        Me.lblUiMapName.Text = "UiMapName"
        '
        'numLastInd
        '
        Me.numLastInd.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLastInd.Location = New System.Drawing.Point(98, 290)
        Me.numLastInd.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numLastInd.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numLastInd.Name = "numLastInd"
        Me.numLastInd.Size = New System.Drawing.Size(42, 31)
        Me.numLastInd.TabIndex = 24
        '
        'cboPlayerSquad
        '
        Me.cboPlayerSquad.FormattingEnabled = True
        Me.cboPlayerSquad.Location = New System.Drawing.Point(98, 24)
        Me.cboPlayerSquad.Name = "cboPlayerSquad"
        Me.cboPlayerSquad.Size = New System.Drawing.Size(477, 21)
        Me.cboPlayerSquad.TabIndex = 23
        '
        'lblLastInd
        '
        Me.lblLastInd.AutoSize = True
        Me.lblLastInd.Location = New System.Drawing.Point(19, 299)
        Me.lblLastInd.Name = "lblLastInd"
        Me.lblLastInd.Size = New System.Drawing.Size(68, 13)
        Me.lblLastInd.TabIndex = 21
        Me.lblLastInd.Text = "Last Index nr"
        '
        'txtUnk
        '
        Me.txtUnk.Enabled = False
        Me.txtUnk.Location = New System.Drawing.Point(98, 252)
        Me.txtUnk.Name = "txtUnk"
        Me.txtUnk.Size = New System.Drawing.Size(98, 20)
        Me.txtUnk.TabIndex = 20
        '
        'lblUnk
        '
        Me.lblUnk.AutoSize = True
        Me.lblUnk.Location = New System.Drawing.Point(19, 254)
        Me.lblUnk.Name = "lblUnk"
        Me.lblUnk.Size = New System.Drawing.Size(30, 13)
        Me.lblUnk.TabIndex = 19
        Me.lblUnk.Text = "UNK"
        '
        'txtUiName
        '
        Me.txtUiName.Enabled = False
        Me.txtUiName.Location = New System.Drawing.Point(98, 214)
        Me.txtUiName.Name = "txtUiName"
        Me.txtUiName.Size = New System.Drawing.Size(98, 20)
        Me.txtUiName.TabIndex = 18
        '
        'lblUiName
        '
        Me.lblUiName.AutoSize = True
        Me.lblUiName.Location = New System.Drawing.Point(20, 216)
        Me.lblUiName.Name = "lblUiName"
        Me.lblUiName.Size = New System.Drawing.Size(49, 13)
        Me.lblUiName.TabIndex = 17
        Me.lblUiName.Text = "UI Name"
        '
        'txtRand
        '
        Me.txtRand.Enabled = False
        Me.txtRand.Location = New System.Drawing.Point(98, 177)
        Me.txtRand.Name = "txtRand"
        Me.txtRand.Size = New System.Drawing.Size(98, 20)
        Me.txtRand.TabIndex = 16
        '
        'lblRand
        '
        Me.lblRand.AutoSize = True
        Me.lblRand.Location = New System.Drawing.Point(20, 180)
        Me.lblRand.Name = "lblRand"
        Me.lblRand.Size = New System.Drawing.Size(75, 13)
        Me.lblRand.TabIndex = 15
        Me.lblRand.Text = "Creation Rand"
        '
        'txtCTime
        '
        Me.txtCTime.Enabled = False
        Me.txtCTime.Location = New System.Drawing.Point(98, 139)
        Me.txtCTime.Name = "txtCTime"
        Me.txtCTime.Size = New System.Drawing.Size(98, 20)
        Me.txtCTime.TabIndex = 14
        '
        'lblCTime
        '
        Me.lblCTime.AutoSize = True
        Me.lblCTime.Location = New System.Drawing.Point(21, 142)
        Me.lblCTime.Name = "lblCTime"
        Me.lblCTime.Size = New System.Drawing.Size(72, 13)
        Me.lblCTime.TabIndex = 13
        Me.lblCTime.Text = "Creation Time"
        '
        'txtIP
        '
        Me.txtIP.Enabled = False
        Me.txtIP.Location = New System.Drawing.Point(98, 100)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(98, 20)
        Me.txtIP.TabIndex = 12
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.Location = New System.Drawing.Point(20, 103)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(54, 13)
        Me.lblIP.TabIndex = 11
        Me.lblIP.Text = "Creator IP"
        '
        'txtTempo
        '
        Me.txtTempo.Enabled = False
        Me.txtTempo.Location = New System.Drawing.Point(98, 62)
        Me.txtTempo.Name = "txtTempo"
        Me.txtTempo.Size = New System.Drawing.Size(98, 20)
        Me.txtTempo.TabIndex = 10
        '
        'lblTempo
        '
        Me.lblTempo.AutoSize = True
        Me.lblTempo.Location = New System.Drawing.Point(20, 65)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(40, 13)
        Me.lblTempo.TabIndex = 9
        Me.lblTempo.Text = "Tempo"
        '
        'lblPlayerSquad
        '
        Me.lblPlayerSquad.AutoSize = True
        Me.lblPlayerSquad.Location = New System.Drawing.Point(21, 27)
        Me.lblPlayerSquad.Name = "lblPlayerSquad"
        Me.lblPlayerSquad.Size = New System.Drawing.Size(70, 13)
        Me.lblPlayerSquad.TabIndex = 7
        Me.lblPlayerSquad.Text = "Player Squad"
        '
        'CampMap
        '
        Me.CampMap.Controls.Add(Me.txtShouldBe)
        Me.CampMap.Controls.Add(Me.lblAprox)
        Me.CampMap.Controls.Add(Me.lblBrush)
        Me.CampMap.Controls.Add(Me.cboBrush)
        Me.CampMap.Controls.Add(Me.lblTransparent)
        Me.CampMap.Controls.Add(Me.trbCampMapAlpha)
        Me.CampMap.Controls.Add(Me.btnPicSize)
        Me.CampMap.Controls.Add(Me.lblReturnCampMap)
        Me.CampMap.Controls.Add(Me.numEnterCampMap)
        Me.CampMap.Controls.Add(Me.lblShouldBe)
        Me.CampMap.Controls.Add(Me.btnSetCampMapSize)
        Me.CampMap.Controls.Add(Me.grpWarning)
        Me.CampMap.Controls.Add(Me.chbCampMapWater)
        Me.CampMap.Controls.Add(Me.lblCampTColor)
        Me.CampMap.Controls.Add(Me.lblCampGameY)
        Me.CampMap.Controls.Add(Me.lblCampGameX)
        Me.CampMap.Controls.Add(Me.lblCampMouseY)
        Me.CampMap.Controls.Add(Me.lblCampMouseX)
        Me.CampMap.Controls.Add(Me.lblCampMapY)
        Me.CampMap.Controls.Add(Me.lblCampMapX)
        Me.CampMap.Controls.Add(Me.cboPaintTeam)
        Me.CampMap.Controls.Add(Me.btnBuildOccMap)
        Me.CampMap.Controls.Add(Me.cboShowCM)
        Me.CampMap.Controls.Add(Me.txtCampMapValues)
        Me.CampMap.Controls.Add(Me.txtCampMap)
        Me.CampMap.Controls.Add(Me.lblCampMap)
        Me.CampMap.Controls.Add(Me.picCampMap)
        Me.CampMap.Location = New System.Drawing.Point(4, 22)
        Me.CampMap.Name = "CampMap"
        Me.CampMap.Size = New System.Drawing.Size(1413, 501)
        Me.CampMap.TabIndex = 6
        Me.CampMap.Text = "Occupation Map"
        Me.CampMap.UseVisualStyleBackColor = True
        '
        'txtShouldBe
        '
        Me.txtShouldBe.Location = New System.Drawing.Point(257, 16)
        Me.txtShouldBe.Name = "txtShouldBe"
        Me.txtShouldBe.Size = New System.Drawing.Size(66, 20)
        Me.txtShouldBe.TabIndex = 152
        '
        'lblAprox
        '
        Me.lblAprox.Location = New System.Drawing.Point(12, 46)
        Me.lblAprox.Name = "lblAprox"
        Me.lblAprox.Size = New System.Drawing.Size(160, 14)
        Me.lblAprox.TabIndex = 151
        Me.lblAprox.Text = "Aprox"
        '
        'lblBrush
        '
        Me.lblBrush.AutoSize = True
        Me.lblBrush.Location = New System.Drawing.Point(12, 186)
        Me.lblBrush.Name = "lblBrush"
        Me.lblBrush.Size = New System.Drawing.Size(55, 13)
        Me.lblBrush.TabIndex = 150
        Me.lblBrush.Text = "Brush size"
        '
        'cboBrush
        '
        Me.cboBrush.FormattingEnabled = True
        Me.cboBrush.Items.AddRange(New Object() {"Small", "Medium", "Large"})
        Me.cboBrush.Location = New System.Drawing.Point(77, 183)
        Me.cboBrush.Name = "cboBrush"
        Me.cboBrush.Size = New System.Drawing.Size(78, 21)
        Me.cboBrush.TabIndex = 149
        Me.cboBrush.Text = "Medium"
        '
        'lblTransparent
        '
        Me.lblTransparent.Location = New System.Drawing.Point(179, 47)
        Me.lblTransparent.Name = "lblTransparent"
        Me.lblTransparent.Size = New System.Drawing.Size(72, 12)
        Me.lblTransparent.TabIndex = 148
        Me.lblTransparent.Text = "Transparent"
        '
        'trbCampMapAlpha
        '
        Me.trbCampMapAlpha.AutoSize = False
        Me.trbCampMapAlpha.BackColor = System.Drawing.Color.White
        Me.trbCampMapAlpha.Location = New System.Drawing.Point(245, 46)
        Me.trbCampMapAlpha.Maximum = 255
        Me.trbCampMapAlpha.Minimum = 55
        Me.trbCampMapAlpha.Name = "trbCampMapAlpha"
        Me.trbCampMapAlpha.Size = New System.Drawing.Size(360, 19)
        Me.trbCampMapAlpha.TabIndex = 8
        Me.trbCampMapAlpha.TickFrequency = 10
        '
    End Sub

End Class
End Namespace
