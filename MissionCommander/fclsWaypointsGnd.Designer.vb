Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsWaypointsGnd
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
        Me.chbTarget = New System.Windows.Forms.CheckBox()
        Me.chbAssemble = New System.Windows.Forms.CheckBox()
        Me.chbBreakPoint = New System.Windows.Forms.CheckBox()
        Me.chbIP = New System.Windows.Forms.CheckBox()
        Me.chbTurnPoint = New System.Windows.Forms.CheckBox()
        Me.chbDivert = New System.Windows.Forms.CheckBox()
        Me.chbLand = New System.Windows.Forms.CheckBox()
        Me.chbTakeoff = New System.Windows.Forms.CheckBox()
        Me.chbRepeat = New System.Windows.Forms.CheckBox()
        Me.chbCP = New System.Windows.Forms.CheckBox()
        Me.chbCriticalMask = New System.Windows.Forms.CheckBox()
        Me.chbReqHelp = New System.Windows.Forms.CheckBox()
        Me.chbRefuelInfo = New System.Windows.Forms.CheckBox()
        Me.chbSpeedLocked = New System.Windows.Forms.CheckBox()
        Me.chbTimeLocked = New System.Windows.Forms.CheckBox()
        Me.chbInPackage = New System.Windows.Forms.CheckBox()
        Me.chbRepeatCont = New System.Windows.Forms.CheckBox()
        Me.chbHoldCurrent = New System.Windows.Forms.CheckBox()
        Me.chbAlternate = New System.Windows.Forms.CheckBox()
        Me.grpFlags = New System.Windows.Forms.GroupBox()
        Me.lblWaypoint = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.lblArrive = New System.Windows.Forms.Label()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.lblRouteAction = New System.Windows.Forms.Label()
        Me.lblFormation = New System.Windows.Forms.Label()
        Me.lblDepart = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.lblBuilding = New System.Windows.Forms.Label()
        Me.dgvTarget = New System.Windows.Forms.DataGridView()
        Me.BuildingNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuildingID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuildingName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTargetEntity = New System.Windows.Forms.Label()
        Me.lblTargetObj = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cboFormation = New System.Windows.Forms.ComboBox()
        Me.grpFlags.SuspendLayout()
        CType(Me.dgvTarget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chbTarget
        '
        Me.chbTarget.AutoSize = True
        Me.chbTarget.Location = New System.Drawing.Point(23, 19)
        Me.chbTarget.Name = "chbTarget"
        Me.chbTarget.Size = New System.Drawing.Size(57, 17)
        Me.chbTarget.TabIndex = 0
        Me.chbTarget.Text = "Target"
        Me.chbTarget.UseVisualStyleBackColor = True
        '
        'chbAssemble
        '
        Me.chbAssemble.AutoSize = True
        Me.chbAssemble.Location = New System.Drawing.Point(23, 42)
        Me.chbAssemble.Name = "chbAssemble"
        Me.chbAssemble.Size = New System.Drawing.Size(71, 17)
        Me.chbAssemble.TabIndex = 1
        Me.chbAssemble.Text = "Assemble"
        Me.chbAssemble.UseVisualStyleBackColor = True
        '
        'chbBreakPoint
        '
        Me.chbBreakPoint.AutoSize = True
        Me.chbBreakPoint.Location = New System.Drawing.Point(23, 65)
        Me.chbBreakPoint.Name = "chbBreakPoint"
        Me.chbBreakPoint.Size = New System.Drawing.Size(81, 17)
        Me.chbBreakPoint.TabIndex = 2
        Me.chbBreakPoint.Text = "Break Point"
        Me.chbBreakPoint.UseVisualStyleBackColor = True
        '
        'chbIP
        '
        Me.chbIP.AutoSize = True
        Me.chbIP.Location = New System.Drawing.Point(23, 88)
        Me.chbIP.Name = "chbIP"
        Me.chbIP.Size = New System.Drawing.Size(36, 17)
        Me.chbIP.TabIndex = 3
        Me.chbIP.Text = "IP"
        Me.chbIP.UseVisualStyleBackColor = True
        '
        'chbTurnPoint
        '
        Me.chbTurnPoint.AutoSize = True
        Me.chbTurnPoint.Location = New System.Drawing.Point(23, 111)
        Me.chbTurnPoint.Name = "chbTurnPoint"
        Me.chbTurnPoint.Size = New System.Drawing.Size(75, 17)
        Me.chbTurnPoint.TabIndex = 4
        Me.chbTurnPoint.Text = "Turn Point"
        Me.chbTurnPoint.UseVisualStyleBackColor = True
        '
        'chbDivert
        '
        Me.chbDivert.AutoSize = True
        Me.chbDivert.Location = New System.Drawing.Point(23, 226)
        Me.chbDivert.Name = "chbDivert"
        Me.chbDivert.Size = New System.Drawing.Size(54, 17)
        Me.chbDivert.TabIndex = 9
        Me.chbDivert.Text = "Divert"
        Me.chbDivert.UseVisualStyleBackColor = True
        '
        'chbLand
        '
        Me.chbLand.AutoSize = True
        Me.chbLand.Location = New System.Drawing.Point(23, 203)
        Me.chbLand.Name = "chbLand"
        Me.chbLand.Size = New System.Drawing.Size(50, 17)
        Me.chbLand.TabIndex = 8
        Me.chbLand.Text = "Land"
        Me.chbLand.UseVisualStyleBackColor = True
        '
        'chbTakeoff
        '
        Me.chbTakeoff.AutoSize = True
        Me.chbTakeoff.Location = New System.Drawing.Point(23, 180)
        Me.chbTakeoff.Name = "chbTakeoff"
        Me.chbTakeoff.Size = New System.Drawing.Size(63, 17)
        Me.chbTakeoff.TabIndex = 7
        Me.chbTakeoff.Text = "Takeoff"
        Me.chbTakeoff.UseVisualStyleBackColor = True
        '
        'chbRepeat
        '
        Me.chbRepeat.AutoSize = True
        Me.chbRepeat.Location = New System.Drawing.Point(23, 157)
        Me.chbRepeat.Name = "chbRepeat"
        Me.chbRepeat.Size = New System.Drawing.Size(61, 17)
        Me.chbRepeat.TabIndex = 6
        Me.chbRepeat.Text = "Repeat"
        Me.chbRepeat.UseVisualStyleBackColor = True
        '
        'chbCP
        '
        Me.chbCP.AutoSize = True
        Me.chbCP.Location = New System.Drawing.Point(23, 134)
        Me.chbCP.Name = "chbCP"
        Me.chbCP.Size = New System.Drawing.Size(40, 17)
        Me.chbCP.TabIndex = 5
        Me.chbCP.Text = "CP"
        Me.chbCP.UseVisualStyleBackColor = True
        '
        'chbCriticalMask
        '
        Me.chbCriticalMask.AutoSize = True
        Me.chbCriticalMask.Location = New System.Drawing.Point(134, 203)
        Me.chbCriticalMask.Name = "chbCriticalMask"
        Me.chbCriticalMask.Size = New System.Drawing.Size(86, 17)
        Me.chbCriticalMask.TabIndex = 18
        Me.chbCriticalMask.Text = "Critical Mask"
        Me.chbCriticalMask.UseVisualStyleBackColor = True
        '
        'chbReqHelp
        '
        Me.chbReqHelp.AutoSize = True
        Me.chbReqHelp.Location = New System.Drawing.Point(134, 180)
        Me.chbReqHelp.Name = "chbReqHelp"
        Me.chbReqHelp.Size = New System.Drawing.Size(71, 17)
        Me.chbReqHelp.TabIndex = 17
        Me.chbReqHelp.Text = "Req Help"
        Me.chbReqHelp.UseVisualStyleBackColor = True
        '
        'chbRefuelInfo
        '
        Me.chbRefuelInfo.AutoSize = True
        Me.chbRefuelInfo.Location = New System.Drawing.Point(134, 157)
        Me.chbRefuelInfo.Name = "chbRefuelInfo"
        Me.chbRefuelInfo.Size = New System.Drawing.Size(78, 17)
        Me.chbRefuelInfo.TabIndex = 16
        Me.chbRefuelInfo.Text = "Refuel Info"
        Me.chbRefuelInfo.UseVisualStyleBackColor = True
        '
        'chbSpeedLocked
        '
        Me.chbSpeedLocked.AutoSize = True
        Me.chbSpeedLocked.Location = New System.Drawing.Point(134, 134)
        Me.chbSpeedLocked.Name = "chbSpeedLocked"
        Me.chbSpeedLocked.Size = New System.Drawing.Size(96, 17)
        Me.chbSpeedLocked.TabIndex = 15
        Me.chbSpeedLocked.Text = "Speed Locked"
        Me.chbSpeedLocked.UseVisualStyleBackColor = True
        '
        'chbTimeLocked
        '
        Me.chbTimeLocked.AutoSize = True
        Me.chbTimeLocked.Location = New System.Drawing.Point(134, 111)
        Me.chbTimeLocked.Name = "chbTimeLocked"
        Me.chbTimeLocked.Size = New System.Drawing.Size(88, 17)
        Me.chbTimeLocked.TabIndex = 14
        Me.chbTimeLocked.Text = "Time Locked"
        Me.chbTimeLocked.UseVisualStyleBackColor = True
        '
        'chbInPackage
        '
        Me.chbInPackage.AutoSize = True
        Me.chbInPackage.Location = New System.Drawing.Point(134, 88)
        Me.chbInPackage.Name = "chbInPackage"
        Me.chbInPackage.Size = New System.Drawing.Size(81, 17)
        Me.chbInPackage.TabIndex = 13
        Me.chbInPackage.Text = "In Package"
        Me.chbInPackage.UseVisualStyleBackColor = True
        '
        'chbRepeatCont
        '
        Me.chbRepeatCont.AutoSize = True
        Me.chbRepeatCont.Location = New System.Drawing.Point(134, 65)
        Me.chbRepeatCont.Name = "chbRepeatCont"
        Me.chbRepeatCont.Size = New System.Drawing.Size(86, 17)
        Me.chbRepeatCont.TabIndex = 12
        Me.chbRepeatCont.Text = "Repeat Cont"
        Me.chbRepeatCont.UseVisualStyleBackColor = True
        '
        'chbHoldCurrent
        '
        Me.chbHoldCurrent.AutoSize = True
        Me.chbHoldCurrent.Location = New System.Drawing.Point(134, 42)
        Me.chbHoldCurrent.Name = "chbHoldCurrent"
        Me.chbHoldCurrent.Size = New System.Drawing.Size(85, 17)
        Me.chbHoldCurrent.TabIndex = 11
        Me.chbHoldCurrent.Text = "Hold Current"
        Me.chbHoldCurrent.UseVisualStyleBackColor = True
        '
        'chbAlternate
        '
        Me.chbAlternate.AutoSize = True
        Me.chbAlternate.Location = New System.Drawing.Point(134, 19)
        Me.chbAlternate.Name = "chbAlternate"
        Me.chbAlternate.Size = New System.Drawing.Size(68, 17)
        Me.chbAlternate.TabIndex = 10
        Me.chbAlternate.Text = "Alternate"
        Me.chbAlternate.UseVisualStyleBackColor = True
        '
        'grpFlags
        '
        Me.grpFlags.Controls.Add(Me.chbTarget)
        Me.grpFlags.Controls.Add(Me.chbCriticalMask)
        Me.grpFlags.Controls.Add(Me.chbAssemble)
        Me.grpFlags.Controls.Add(Me.chbReqHelp)
        Me.grpFlags.Controls.Add(Me.chbBreakPoint)
        Me.grpFlags.Controls.Add(Me.chbRefuelInfo)
        Me.grpFlags.Controls.Add(Me.chbIP)
        Me.grpFlags.Controls.Add(Me.chbSpeedLocked)
        Me.grpFlags.Controls.Add(Me.chbTurnPoint)
        Me.grpFlags.Controls.Add(Me.chbTimeLocked)
        Me.grpFlags.Controls.Add(Me.chbCP)
        Me.grpFlags.Controls.Add(Me.chbInPackage)
        Me.grpFlags.Controls.Add(Me.chbRepeat)
        Me.grpFlags.Controls.Add(Me.chbRepeatCont)
        Me.grpFlags.Controls.Add(Me.chbTakeoff)
        Me.grpFlags.Controls.Add(Me.chbHoldCurrent)
        Me.grpFlags.Controls.Add(Me.chbLand)
        Me.grpFlags.Controls.Add(Me.chbAlternate)
        Me.grpFlags.Controls.Add(Me.chbDivert)
        Me.grpFlags.ForeColor = System.Drawing.Color.Black
        Me.grpFlags.Location = New System.Drawing.Point(460, 58)
        Me.grpFlags.Name = "grpFlags"
        Me.grpFlags.Size = New System.Drawing.Size(239, 250)
        Me.grpFlags.TabIndex = 19
        Me.grpFlags.TabStop = False
        Me.grpFlags.Text = "Flags"
        Me.grpFlags.Visible = False
        '
        'lblWaypoint
        '
        Me.lblWaypoint.AutoSize = True
        Me.lblWaypoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWaypoint.Location = New System.Drawing.Point(12, 18)
        Me.lblWaypoint.Name = "lblWaypoint"
        Me.lblWaypoint.Size = New System.Drawing.Size(88, 20)
        Me.lblWaypoint.TabIndex = 20
        Me.lblWaypoint.Text = "Waypoint:"
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Location = New System.Drawing.Point(13, 58)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(17, 13)
        Me.lblX.TabIndex = 21
        Me.lblX.Text = "X:"
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Location = New System.Drawing.Point(13, 81)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(17, 13)
        Me.lblY.TabIndex = 22
        Me.lblY.Text = "Y:"
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Location = New System.Drawing.Point(13, 104)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(17, 13)
        Me.lblZ.TabIndex = 23
        Me.lblZ.Text = "Z:"
        '
        'lblArrive
        '
        Me.lblArrive.AutoSize = True
        Me.lblArrive.Location = New System.Drawing.Point(13, 127)
        Me.lblArrive.Name = "lblArrive"
        Me.lblArrive.Size = New System.Drawing.Size(37, 13)
        Me.lblArrive.TabIndex = 24
        Me.lblArrive.Text = "Arrive:"
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(13, 173)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(40, 13)
        Me.lblAction.TabIndex = 25
        Me.lblAction.Text = "Action:"
        '
        'lblRouteAction
        '
        Me.lblRouteAction.AutoSize = True
        Me.lblRouteAction.Location = New System.Drawing.Point(13, 196)
        Me.lblRouteAction.Name = "lblRouteAction"
        Me.lblRouteAction.Size = New System.Drawing.Size(72, 13)
        Me.lblRouteAction.TabIndex = 26
        Me.lblRouteAction.Text = "Route Action:"
        '
        'lblFormation
        '
        Me.lblFormation.AutoSize = True
        Me.lblFormation.Location = New System.Drawing.Point(13, 219)
        Me.lblFormation.Name = "lblFormation"
        Me.lblFormation.Size = New System.Drawing.Size(56, 13)
        Me.lblFormation.TabIndex = 27
        Me.lblFormation.Text = "Formation:"
        '
        'lblDepart
        '
        Me.lblDepart.AutoSize = True
        Me.lblDepart.Location = New System.Drawing.Point(13, 150)
        Me.lblDepart.Name = "lblDepart"
        Me.lblDepart.Size = New System.Drawing.Size(42, 13)
        Me.lblDepart.TabIndex = 28
        Me.lblDepart.Text = "Depart:"
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(13, 239)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(41, 13)
        Me.lblTarget.TabIndex = 29
        Me.lblTarget.Text = "Target:"
        Me.lblTarget.Visible = False
        '
        'lblBuilding
        '
        Me.lblBuilding.AutoSize = True
        Me.lblBuilding.Location = New System.Drawing.Point(13, 307)
        Me.lblBuilding.Name = "lblBuilding"
        Me.lblBuilding.Size = New System.Drawing.Size(47, 13)
        Me.lblBuilding.TabIndex = 30
        Me.lblBuilding.Text = "Building:"
        Me.lblBuilding.Visible = False
        '
        'dgvTarget
        '
        Me.dgvTarget.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTarget.ColumnHeadersVisible = False
        Me.dgvTarget.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BuildingNr, Me.BuildingID, Me.BuildingName})
        Me.dgvTarget.Location = New System.Drawing.Point(212, 228)
        Me.dgvTarget.Name = "dgvTarget"
        Me.dgvTarget.RowHeadersVisible = False
        Me.dgvTarget.Size = New System.Drawing.Size(242, 80)
        Me.dgvTarget.TabIndex = 31
        Me.dgvTarget.Visible = False
        '
        'BuildingNr
        '
        Me.BuildingNr.HeaderText = "BuildingNr"
        Me.BuildingNr.Name = "BuildingNr"
        Me.BuildingNr.Width = 20
        '
        'BuildingID
        '
        Me.BuildingID.HeaderText = "BuildingID"
        Me.BuildingID.Name = "BuildingID"
        '
        'BuildingName
        '
        Me.BuildingName.HeaderText = "BuildingName"
        Me.BuildingName.Name = "BuildingName"
        '
        'lblTargetEntity
        '
        Me.lblTargetEntity.AutoSize = True
        Me.lblTargetEntity.Location = New System.Drawing.Point(13, 263)
        Me.lblTargetEntity.Name = "lblTargetEntity"
        Me.lblTargetEntity.Size = New System.Drawing.Size(49, 13)
        Me.lblTargetEntity.TabIndex = 32
        Me.lblTargetEntity.Text = "T_Entity:"
        Me.lblTargetEntity.Visible = False
        '
        'lblTargetObj
        '
        Me.lblTargetObj.AutoSize = True
        Me.lblTargetObj.Location = New System.Drawing.Point(13, 284)
        Me.lblTargetObj.Name = "lblTargetObj"
        Me.lblTargetObj.Size = New System.Drawing.Size(57, 13)
        Me.lblTargetObj.TabIndex = 33
        Me.lblTargetObj.Text = "TargetObj:"
        Me.lblTargetObj.Visible = False
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(624, 320)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 34
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cboFormation
        '
        Me.cboFormation.FormattingEnabled = True
        Me.cboFormation.Location = New System.Drawing.Point(66, 216)
        Me.cboFormation.Name = "cboFormation"
        Me.cboFormation.Size = New System.Drawing.Size(121, 21)
        Me.cboFormation.TabIndex = 35
        '
        'fclsWaypointsGnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 355)
        Me.Controls.Add(Me.cboFormation)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblTargetObj)
        Me.Controls.Add(Me.lblTargetEntity)
        Me.Controls.Add(Me.dgvTarget)
        Me.Controls.Add(Me.lblBuilding)
        Me.Controls.Add(Me.lblTarget)
        Me.Controls.Add(Me.lblDepart)
        Me.Controls.Add(Me.lblFormation)
        Me.Controls.Add(Me.lblRouteAction)
        Me.Controls.Add(Me.lblAction)
        Me.Controls.Add(Me.lblArrive)
        Me.Controls.Add(Me.lblZ)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblWaypoint)
        Me.Controls.Add(Me.grpFlags)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsWaypointsGnd"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Waypoints"
        Me.TopMost = True
        Me.grpFlags.ResumeLayout(False)
        Me.grpFlags.PerformLayout()
        CType(Me.dgvTarget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chbTarget As System.Windows.Forms.CheckBox
    Friend WithEvents chbAssemble As System.Windows.Forms.CheckBox
    Friend WithEvents chbBreakPoint As System.Windows.Forms.CheckBox
    Friend WithEvents chbIP As System.Windows.Forms.CheckBox
    Friend WithEvents chbTurnPoint As System.Windows.Forms.CheckBox
    Friend WithEvents chbDivert As System.Windows.Forms.CheckBox
    Friend WithEvents chbLand As System.Windows.Forms.CheckBox
    Friend WithEvents chbTakeoff As System.Windows.Forms.CheckBox
    Friend WithEvents chbRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents chbCP As System.Windows.Forms.CheckBox
    Friend WithEvents chbCriticalMask As System.Windows.Forms.CheckBox
    Friend WithEvents chbReqHelp As System.Windows.Forms.CheckBox
    Friend WithEvents chbRefuelInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chbSpeedLocked As System.Windows.Forms.CheckBox
    Friend WithEvents chbTimeLocked As System.Windows.Forms.CheckBox
    Friend WithEvents chbInPackage As System.Windows.Forms.CheckBox
    Friend WithEvents chbRepeatCont As System.Windows.Forms.CheckBox
    Friend WithEvents chbHoldCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents chbAlternate As System.Windows.Forms.CheckBox
    Friend WithEvents grpFlags As System.Windows.Forms.GroupBox
    Friend WithEvents lblWaypoint As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblZ As System.Windows.Forms.Label
    Friend WithEvents lblArrive As System.Windows.Forms.Label
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents lblRouteAction As System.Windows.Forms.Label
    Friend WithEvents lblFormation As System.Windows.Forms.Label
    Friend WithEvents lblDepart As System.Windows.Forms.Label
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents lblBuilding As System.Windows.Forms.Label
    Friend WithEvents dgvTarget As System.Windows.Forms.DataGridView
    Friend WithEvents BuildingNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuildingID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuildingName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTargetEntity As System.Windows.Forms.Label
    Friend WithEvents lblTargetObj As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cboFormation As System.Windows.Forms.ComboBox
End Class
End Namespace
