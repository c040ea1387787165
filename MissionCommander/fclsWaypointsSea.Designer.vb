Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsWaypointsSea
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
        Me.chbReqHelp = New System.Windows.Forms.CheckBox()
        Me.chbRefuelInfo = New System.Windows.Forms.CheckBox()
        Me.chbSpeedLocked = New System.Windows.Forms.CheckBox()
        Me.chbTimeLocked = New System.Windows.Forms.CheckBox()
        Me.chbInPackage = New System.Windows.Forms.CheckBox()
        Me.chbRepeatCont = New System.Windows.Forms.CheckBox()
        Me.chbHoldCurrent = New System.Windows.Forms.CheckBox()
        Me.chbAlternate = New System.Windows.Forms.CheckBox()
        Me.grpFlags = New System.Windows.Forms.GroupBox()
        Me.chbTiming = New System.Windows.Forms.CheckBox()
        Me.grpHaves = New System.Windows.Forms.GroupBox()
        Me.lblHaveTargetVal = New System.Windows.Forms.Label()
        Me.lblHaveDepTimeVal = New System.Windows.Forms.Label()
        Me.lblHaveTarget = New System.Windows.Forms.Label()
        Me.lblHaveDepTime = New System.Windows.Forms.Label()
        Me.chbFuelTiming = New System.Windows.Forms.CheckBox()
        Me.grpCritical = New System.Windows.Forms.GroupBox()
        Me.lblFlagHex = New System.Windows.Forms.Label()
        Me.lblFlagDec = New System.Windows.Forms.Label()
        Me.lblFlag = New System.Windows.Forms.Label()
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
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTargetEntity = New System.Windows.Forms.Label()
        Me.lblTargetObj = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cboAction = New System.Windows.Forms.ComboBox()
        Me.cboRouteAction = New System.Windows.Forms.ComboBox()
        Me.cboFormation = New System.Windows.Forms.ComboBox()
        Me.grpLocation = New System.Windows.Forms.GroupBox()
        Me.numZ = New System.Windows.Forms.NumericUpDown()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.grpTime = New System.Windows.Forms.GroupBox()
        Me.lblPatrolSec = New System.Windows.Forms.Label()
        Me.lblDepartSec = New System.Windows.Forms.Label()
        Me.lblArriveSec = New System.Windows.Forms.Label()
        Me.numDepart = New System.Windows.Forms.NumericUpDown()
        Me.numArrive = New System.Windows.Forms.NumericUpDown()
        Me.lblDepartMilSec = New System.Windows.Forms.Label()
        Me.lblArriveMilSec = New System.Windows.Forms.Label()
        Me.lblPatrolVal = New System.Windows.Forms.Label()
        Me.btnTimeLock = New System.Windows.Forms.Button()
        Me.lblPatrolDay = New System.Windows.Forms.Label()
        Me.lblPatrolHour = New System.Windows.Forms.Label()
        Me.lblPatrolMin = New System.Windows.Forms.Label()
        Me.lblPatrolSymbol = New System.Windows.Forms.Label()
        Me.lblPatrol = New System.Windows.Forms.Label()
        Me.lblDepartval = New System.Windows.Forms.Label()
        Me.lblArriveVal = New System.Windows.Forms.Label()
        Me.lblDepartDay = New System.Windows.Forms.Label()
        Me.lblDepartHour = New System.Windows.Forms.Label()
        Me.lblDepartMin = New System.Windows.Forms.Label()
        Me.lblDepartSymbol = New System.Windows.Forms.Label()
        Me.lblArriveDay = New System.Windows.Forms.Label()
        Me.lblArriveHour = New System.Windows.Forms.Label()
        Me.lblArriveMin = New System.Windows.Forms.Label()
        Me.lblArriveSymbol = New System.Windows.Forms.Label()
        Me.numPatrol = New System.Windows.Forms.NumericUpDown()
        Me.lblPatrolMilSec = New System.Windows.Forms.Label()
        Me.grpTarget = New System.Windows.Forms.GroupBox()
        Me.lblTargetVal = New System.Windows.Forms.Label()
        Me.lblBuildingVal = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ttpWpt = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpAction = New System.Windows.Forms.GroupBox()
        Me.numFormationSpacing = New System.Windows.Forms.NumericUpDown()
        Me.lblFormationSpacing = New System.Windows.Forms.Label()
        Me.numWpt = New System.Windows.Forms.NumericUpDown()
        Me.cmsTarget = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.grpSpeed = New System.Windows.Forms.GroupBox()
        Me.numSpeed = New System.Windows.Forms.NumericUpDown()
        Me.lblDistVal = New System.Windows.Forms.Label()
        Me.lblDist = New System.Windows.Forms.Label()
        Me.lblCasVal = New System.Windows.Forms.Label()
        Me.lblTasVal = New System.Windows.Forms.Label()
        Me.lblCas = New System.Windows.Forms.Label()
        Me.lblTas = New System.Windows.Forms.Label()
        Me.btnSpeedLock = New System.Windows.Forms.Button()
        Me.lblNewTime = New System.Windows.Forms.Label()
        Me.lblNewTimeClock = New System.Windows.Forms.Label()
        Me.grpFlags.SuspendLayout()
        Me.grpHaves.SuspendLayout()
        Me.grpCritical.SuspendLayout()
        CType(Me.dgvTarget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLocation.SuspendLayout()
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTime.SuspendLayout()
        CType(Me.numDepart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numArrive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPatrol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTarget.SuspendLayout()
        Me.grpAction.SuspendLayout()
        CType(Me.numFormationSpacing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsTarget.SuspendLayout()
        Me.grpSpeed.SuspendLayout()
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chbTarget
        '
        Me.chbTarget.Location = New System.Drawing.Point(16, 20)
        Me.chbTarget.Name = "chbTarget"
        Me.chbTarget.Size = New System.Drawing.Size(85, 17)
        Me.chbTarget.TabIndex = 0
        Me.chbTarget.Text = "Target"
        Me.chbTarget.UseVisualStyleBackColor = True
        '
        'chbAssemble
        '
        Me.chbAssemble.Location = New System.Drawing.Point(16, 42)
        Me.chbAssemble.Name = "chbAssemble"
        Me.chbAssemble.Size = New System.Drawing.Size(80, 17)
        Me.chbAssemble.TabIndex = 1
        Me.chbAssemble.Text = "Assemble"
        Me.chbAssemble.UseVisualStyleBackColor = True
        '
        'chbBreakPoint
        '
        Me.chbBreakPoint.Location = New System.Drawing.Point(16, 64)
        Me.chbBreakPoint.Name = "chbBreakPoint"
        Me.chbBreakPoint.Size = New System.Drawing.Size(80, 17)
        Me.chbBreakPoint.TabIndex = 2
        Me.chbBreakPoint.Text = "Break Point"
        Me.chbBreakPoint.UseVisualStyleBackColor = True
        '
        'chbIP
        '
        Me.chbIP.Location = New System.Drawing.Point(16, 86)
        Me.chbIP.Name = "chbIP"
        Me.chbIP.Size = New System.Drawing.Size(80, 17)
        Me.chbIP.TabIndex = 3
        Me.chbIP.Text = "IP"
        Me.chbIP.UseVisualStyleBackColor = True
        '
        'chbTurnPoint
        '
        Me.chbTurnPoint.Location = New System.Drawing.Point(16, 109)
        Me.chbTurnPoint.Name = "chbTurnPoint"
        Me.chbTurnPoint.Size = New System.Drawing.Size(80, 17)
        Me.chbTurnPoint.TabIndex = 4
        Me.chbTurnPoint.Text = "Turn Point"
        Me.chbTurnPoint.UseVisualStyleBackColor = True
        '
        'chbDivert
        '
        Me.chbDivert.Location = New System.Drawing.Point(123, 86)
        Me.chbDivert.Name = "chbDivert"
        Me.chbDivert.Size = New System.Drawing.Size(70, 17)
        Me.chbDivert.TabIndex = 9
        Me.chbDivert.Text = "Divert"
        Me.chbDivert.UseVisualStyleBackColor = True
        '
        'chbLand
        '
        Me.chbLand.Location = New System.Drawing.Point(123, 64)
        Me.chbLand.Name = "chbLand"
        Me.chbLand.Size = New System.Drawing.Size(70, 17)
        Me.chbLand.TabIndex = 8
        Me.chbLand.Text = "Land"
        Me.chbLand.UseVisualStyleBackColor = True
        '
        'chbTakeoff
        '
        Me.chbTakeoff.Location = New System.Drawing.Point(123, 41)
        Me.chbTakeoff.Name = "chbTakeoff"
        Me.chbTakeoff.Size = New System.Drawing.Size(78, 17)
        Me.chbTakeoff.TabIndex = 7
        Me.chbTakeoff.Text = "Takeoff"
        Me.chbTakeoff.UseVisualStyleBackColor = True
        '
        'chbRepeat
        '
        Me.chbRepeat.Location = New System.Drawing.Point(123, 18)
        Me.chbRepeat.Name = "chbRepeat"
        Me.chbRepeat.Size = New System.Drawing.Size(78, 17)
        Me.chbRepeat.TabIndex = 6
        Me.chbRepeat.Text = "Repeat"
        Me.chbRepeat.UseVisualStyleBackColor = True
        '
        'chbCP
        '
        Me.chbCP.Location = New System.Drawing.Point(16, 129)
        Me.chbCP.Name = "chbCP"
        Me.chbCP.Size = New System.Drawing.Size(80, 17)
        Me.chbCP.TabIndex = 5
        Me.chbCP.Text = "Cont Point"
        Me.chbCP.UseVisualStyleBackColor = True
        '
        'chbReqHelp
        '
        Me.chbReqHelp.Location = New System.Drawing.Point(137, 235)
        Me.chbReqHelp.Name = "chbReqHelp"
        Me.chbReqHelp.Size = New System.Drawing.Size(86, 17)
        Me.chbReqHelp.TabIndex = 17
        Me.chbReqHelp.Text = "Req Help"
        Me.chbReqHelp.UseVisualStyleBackColor = True
        '
        'chbRefuelInfo
        '
        Me.chbRefuelInfo.Location = New System.Drawing.Point(137, 213)
        Me.chbRefuelInfo.Name = "chbRefuelInfo"
        Me.chbRefuelInfo.Size = New System.Drawing.Size(78, 17)
        Me.chbRefuelInfo.TabIndex = 16
        Me.chbRefuelInfo.Text = "Refuel Info"
        Me.chbRefuelInfo.UseVisualStyleBackColor = True
        '
        'chbSpeedLocked
        '
        Me.chbSpeedLocked.Location = New System.Drawing.Point(137, 190)
        Me.chbSpeedLocked.Name = "chbSpeedLocked"
        Me.chbSpeedLocked.Size = New System.Drawing.Size(95, 17)
        Me.chbSpeedLocked.TabIndex = 15
        Me.chbSpeedLocked.Text = "Speed Locked"
        Me.chbSpeedLocked.UseVisualStyleBackColor = True
        '
        'chbTimeLocked
        '
        Me.chbTimeLocked.Location = New System.Drawing.Point(30, 257)
        Me.chbTimeLocked.Name = "chbTimeLocked"
        Me.chbTimeLocked.Size = New System.Drawing.Size(101, 17)
        Me.chbTimeLocked.TabIndex = 14
        Me.chbTimeLocked.Text = "Time Locked"
        Me.chbTimeLocked.UseVisualStyleBackColor = True
        '
        'chbInPackage
        '
        Me.chbInPackage.Location = New System.Drawing.Point(30, 235)
        Me.chbInPackage.Name = "chbInPackage"
        Me.chbInPackage.Size = New System.Drawing.Size(101, 17)
        Me.chbInPackage.TabIndex = 13
        Me.chbInPackage.Text = "In Package"
        Me.chbInPackage.UseVisualStyleBackColor = True
        '
        'chbRepeatCont
        '
        Me.chbRepeatCont.Location = New System.Drawing.Point(30, 213)
        Me.chbRepeatCont.Name = "chbRepeatCont"
        Me.chbRepeatCont.Size = New System.Drawing.Size(101, 17)
        Me.chbRepeatCont.TabIndex = 12
        Me.chbRepeatCont.Text = "Repeat Cont"
        Me.chbRepeatCont.UseVisualStyleBackColor = True
        '
        'chbHoldCurrent
        '
        Me.chbHoldCurrent.Location = New System.Drawing.Point(30, 190)
        Me.chbHoldCurrent.Name = "chbHoldCurrent"
        Me.chbHoldCurrent.Size = New System.Drawing.Size(86, 17)
        Me.chbHoldCurrent.TabIndex = 11
        Me.chbHoldCurrent.Text = "Hold Current"
        Me.chbHoldCurrent.UseVisualStyleBackColor = True
        '
        'chbAlternate
        '
        Me.chbAlternate.Location = New System.Drawing.Point(123, 109)
        Me.chbAlternate.Name = "chbAlternate"
        Me.chbAlternate.Size = New System.Drawing.Size(70, 17)
        Me.chbAlternate.TabIndex = 10
        Me.chbAlternate.Text = "Alternate"
        Me.chbAlternate.UseVisualStyleBackColor = True
        '
        'grpFlags
        '
        Me.grpFlags.Controls.Add(Me.chbTiming)
        Me.grpFlags.Controls.Add(Me.grpHaves)
        Me.grpFlags.Controls.Add(Me.chbFuelTiming)
        Me.grpFlags.Controls.Add(Me.chbHoldCurrent)
        Me.grpFlags.Controls.Add(Me.chbSpeedLocked)
        Me.grpFlags.Controls.Add(Me.chbRefuelInfo)
        Me.grpFlags.Controls.Add(Me.chbRepeatCont)
        Me.grpFlags.Controls.Add(Me.chbReqHelp)
        Me.grpFlags.Controls.Add(Me.grpCritical)
        Me.grpFlags.Controls.Add(Me.chbInPackage)
        Me.grpFlags.Controls.Add(Me.lblFlagHex)
        Me.grpFlags.Controls.Add(Me.chbTimeLocked)
        Me.grpFlags.Controls.Add(Me.lblFlagDec)
        Me.grpFlags.Controls.Add(Me.lblFlag)
        Me.grpFlags.ForeColor = System.Drawing.Color.Black
        Me.grpFlags.Location = New System.Drawing.Point(305, 51)
        Me.grpFlags.Name = "grpFlags"
        Me.grpFlags.Size = New System.Drawing.Size(239, 351)
        Me.grpFlags.TabIndex = 19
        Me.grpFlags.TabStop = False
        Me.grpFlags.Text = "Flags"
        '
        'chbTiming
        '
        Me.chbTiming.Location = New System.Drawing.Point(137, 279)
        Me.chbTiming.Name = "chbTiming"
        Me.chbTiming.Size = New System.Drawing.Size(86, 17)
        Me.chbTiming.TabIndex = 47
        Me.chbTiming.Text = "Timing"
        Me.chbTiming.UseVisualStyleBackColor = True
        '
        'grpHaves
        '
        Me.grpHaves.Controls.Add(Me.lblHaveTargetVal)
        Me.grpHaves.Controls.Add(Me.lblHaveDepTimeVal)
        Me.grpHaves.Controls.Add(Me.lblHaveTarget)
        Me.grpHaves.Controls.Add(Me.lblHaveDepTime)
        Me.grpHaves.ForeColor = System.Drawing.Color.Black
        Me.grpHaves.Location = New System.Drawing.Point(14, 294)
        Me.grpHaves.Name = "grpHaves"
        Me.grpHaves.Size = New System.Drawing.Size(219, 51)
        Me.grpHaves.TabIndex = 46
        Me.grpHaves.TabStop = False
        Me.grpHaves.Text = "Haves"
        '
        'lblHaveTargetVal
        '
        Me.lblHaveTargetVal.Location = New System.Drawing.Point(120, 32)
        Me.lblHaveTargetVal.Name = "lblHaveTargetVal"
        Me.lblHaveTargetVal.Size = New System.Drawing.Size(33, 12)
        Me.lblHaveTargetVal.TabIndex = 3
        Me.lblHaveTargetVal.Text = "NO"
        '
        'lblHaveDepTimeVal
        '
        Me.lblHaveDepTimeVal.Location = New System.Drawing.Point(120, 15)
        Me.lblHaveDepTimeVal.Name = "lblHaveDepTimeVal"
        Me.lblHaveDepTimeVal.Size = New System.Drawing.Size(33, 12)
        Me.lblHaveDepTimeVal.TabIndex = 2
        Me.lblHaveDepTimeVal.Text = "NO"
        '
        'lblHaveTarget
        '
        Me.lblHaveTarget.Location = New System.Drawing.Point(15, 32)
        Me.lblHaveTarget.Name = "lblHaveTarget"
        Me.lblHaveTarget.Size = New System.Drawing.Size(102, 14)
        Me.lblHaveTarget.TabIndex = 1
        Me.lblHaveTarget.Text = "Has Target"
        '
        'lblHaveDepTime
        '
        Me.lblHaveDepTime.Location = New System.Drawing.Point(15, 15)
        Me.lblHaveDepTime.Name = "lblHaveDepTime"
        Me.lblHaveDepTime.Size = New System.Drawing.Size(102, 14)
        Me.lblHaveDepTime.TabIndex = 0
        Me.lblHaveDepTime.Text = "Has departure time"
        '
        'chbFuelTiming
        '
        Me.chbFuelTiming.Location = New System.Drawing.Point(137, 257)
        Me.chbFuelTiming.Name = "chbFuelTiming"
        Me.chbFuelTiming.Size = New System.Drawing.Size(86, 17)
        Me.chbFuelTiming.TabIndex = 28
        Me.chbFuelTiming.Text = "Fuel Timing"
        Me.chbFuelTiming.UseVisualStyleBackColor = True
        '
        'grpCritical
        '
        Me.grpCritical.Controls.Add(Me.chbTarget)
        Me.grpCritical.Controls.Add(Me.chbDivert)
        Me.grpCritical.Controls.Add(Me.chbLand)
        Me.grpCritical.Controls.Add(Me.chbTakeoff)
        Me.grpCritical.Controls.Add(Me.chbRepeat)
        Me.grpCritical.Controls.Add(Me.chbCP)
        Me.grpCritical.Controls.Add(Me.chbAssemble)
        Me.grpCritical.Controls.Add(Me.chbTurnPoint)
        Me.grpCritical.Controls.Add(Me.chbIP)
        Me.grpCritical.Controls.Add(Me.chbBreakPoint)
        Me.grpCritical.Controls.Add(Me.chbAlternate)
        Me.grpCritical.ForeColor = System.Drawing.Color.Black
        Me.grpCritical.Location = New System.Drawing.Point(14, 36)
        Me.grpCritical.Name = "grpCritical"
        Me.grpCritical.Size = New System.Drawing.Size(219, 149)
        Me.grpCritical.TabIndex = 45
        Me.grpCritical.TabStop = False
        Me.grpCritical.Text = "Critical, do not skip waypoint"
        '
        'lblFlagHex
        '
        Me.lblFlagHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlagHex.Location = New System.Drawing.Point(143, 17)
        Me.lblFlagHex.Name = "lblFlagHex"
        Me.lblFlagHex.Size = New System.Drawing.Size(63, 15)
        Me.lblFlagHex.TabIndex = 27
        '
        'lblFlagDec
        '
        Me.lblFlagDec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFlagDec.Location = New System.Drawing.Point(68, 17)
        Me.lblFlagDec.Name = "lblFlagDec"
        Me.lblFlagDec.Size = New System.Drawing.Size(63, 15)
        Me.lblFlagDec.TabIndex = 26
        '
        'lblFlag
        '
        Me.lblFlag.AutoSize = True
        Me.lblFlag.Location = New System.Drawing.Point(29, 17)
        Me.lblFlag.Name = "lblFlag"
        Me.lblFlag.Size = New System.Drawing.Size(30, 13)
        Me.lblFlag.TabIndex = 25
        Me.lblFlag.Text = "Flag:"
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
        Me.lblX.Location = New System.Drawing.Point(9, 40)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(67, 13)
        Me.lblX.TabIndex = 21
        Me.lblX.Text = "X:"
        '
        'lblY
        '
        Me.lblY.Location = New System.Drawing.Point(107, 41)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(67, 13)
        Me.lblY.TabIndex = 22
        Me.lblY.Text = "Y:"
        '
        'lblZ
        '
        Me.lblZ.Location = New System.Drawing.Point(9, 64)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(67, 13)
        Me.lblZ.TabIndex = 23
        Me.lblZ.Text = "Z:"
        '
        'lblArrive
        '
        Me.lblArrive.Location = New System.Drawing.Point(9, 55)
        Me.lblArrive.Name = "lblArrive"
        Me.lblArrive.Size = New System.Drawing.Size(42, 13)
        Me.lblArrive.TabIndex = 24
        Me.lblArrive.Text = "Arrive:"
        Me.lblArrive.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(78, 20)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(40, 13)
        Me.lblAction.TabIndex = 25
        Me.lblAction.Text = "Action:"
        '
        'lblRouteAction
        '
        Me.lblRouteAction.AutoSize = True
        Me.lblRouteAction.Location = New System.Drawing.Point(47, 44)
        Me.lblRouteAction.Name = "lblRouteAction"
        Me.lblRouteAction.Size = New System.Drawing.Size(72, 13)
        Me.lblRouteAction.TabIndex = 26
        Me.lblRouteAction.Text = "Route Action:"
        '
        'lblFormation
        '
        Me.lblFormation.AutoSize = True
        Me.lblFormation.Location = New System.Drawing.Point(62, 67)
        Me.lblFormation.Name = "lblFormation"
        Me.lblFormation.Size = New System.Drawing.Size(56, 13)
        Me.lblFormation.TabIndex = 27
        Me.lblFormation.Text = "Formation:"
        '
        'lblDepart
        '
        Me.lblDepart.Location = New System.Drawing.Point(9, 109)
        Me.lblDepart.Name = "lblDepart"
        Me.lblDepart.Size = New System.Drawing.Size(42, 13)
        Me.lblDepart.TabIndex = 28
        Me.lblDepart.Text = "Depart:"
        Me.lblDepart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(15, 19)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(41, 13)
        Me.lblTarget.TabIndex = 29
        Me.lblTarget.Text = "Target:"
        '
        'lblBuilding
        '
        Me.lblBuilding.AutoSize = True
        Me.lblBuilding.Location = New System.Drawing.Point(15, 34)
        Me.lblBuilding.Name = "lblBuilding"
        Me.lblBuilding.Size = New System.Drawing.Size(47, 13)
        Me.lblBuilding.TabIndex = 30
        Me.lblBuilding.Text = "Building:"
        '
        'dgvTarget
        '
        Me.dgvTarget.AllowUserToAddRows = False
        Me.dgvTarget.AllowUserToDeleteRows = False
        Me.dgvTarget.AllowUserToResizeColumns = False
        Me.dgvTarget.AllowUserToResizeRows = False
        Me.dgvTarget.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTarget.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BuildingNr, Me.BuildingID, Me.BuildingName, Me.Column1})
        Me.dgvTarget.Location = New System.Drawing.Point(18, 58)
        Me.dgvTarget.Name = "dgvTarget"
        Me.dgvTarget.RowHeadersVisible = False
        Me.dgvTarget.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTarget.Size = New System.Drawing.Size(350, 385)
        Me.dgvTarget.TabIndex = 31
        '
        'BuildingNr
        '
        Me.BuildingNr.HeaderText = "Nr"
        Me.BuildingNr.Name = "BuildingNr"
        Me.BuildingNr.ReadOnly = True
        Me.BuildingNr.Width = 30
        '
        'BuildingID
        '
        Me.BuildingID.HeaderText = "ID"
        Me.BuildingID.Name = "BuildingID"
        Me.BuildingID.ReadOnly = True
        Me.BuildingID.Width = 60
        '
        'BuildingName
        '
        Me.BuildingName.HeaderText = "Name"
        Me.BuildingName.Name = "BuildingName"
        Me.BuildingName.ReadOnly = True
        Me.BuildingName.Width = 140
        '
        'Column1
        '
        Me.Column1.HeaderText = "Status"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'lblTargetEntity
        '
        Me.lblTargetEntity.AutoSize = True
        Me.lblTargetEntity.Location = New System.Drawing.Point(479, 9)
        Me.lblTargetEntity.Name = "lblTargetEntity"
        Me.lblTargetEntity.Size = New System.Drawing.Size(49, 13)
        Me.lblTargetEntity.TabIndex = 32
        Me.lblTargetEntity.Text = "T_Entity:"
        Me.lblTargetEntity.Visible = False
        '
        'lblTargetObj
        '
        Me.lblTargetObj.AutoSize = True
        Me.lblTargetObj.Location = New System.Drawing.Point(479, 30)
        Me.lblTargetObj.Name = "lblTargetObj"
        Me.lblTargetObj.Size = New System.Drawing.Size(57, 13)
        Me.lblTargetObj.TabIndex = 33
        Me.lblTargetObj.Text = "TargetObj:"
        Me.lblTargetObj.Visible = False
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(513, 528)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 34
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cboAction
        '
        Me.cboAction.FormattingEnabled = True
        Me.cboAction.Location = New System.Drawing.Point(125, 18)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.Size = New System.Drawing.Size(121, 21)
        Me.cboAction.TabIndex = 35
        '
        'cboRouteAction
        '
        Me.cboRouteAction.FormattingEnabled = True
        Me.cboRouteAction.Location = New System.Drawing.Point(125, 41)
        Me.cboRouteAction.Name = "cboRouteAction"
        Me.cboRouteAction.Size = New System.Drawing.Size(121, 21)
        Me.cboRouteAction.TabIndex = 36
        '
        'cboFormation
        '
        Me.cboFormation.FormattingEnabled = True
        Me.cboFormation.Location = New System.Drawing.Point(125, 63)
        Me.cboFormation.Name = "cboFormation"
        Me.cboFormation.Size = New System.Drawing.Size(121, 21)
        Me.cboFormation.TabIndex = 37
        '
        'grpLocation
        '
        Me.grpLocation.Controls.Add(Me.numZ)
        Me.grpLocation.Controls.Add(Me.numY)
        Me.grpLocation.Controls.Add(Me.numX)
        Me.grpLocation.Controls.Add(Me.lblCoordinates)
        Me.grpLocation.Controls.Add(Me.lblX)
        Me.grpLocation.Controls.Add(Me.lblY)
        Me.grpLocation.Controls.Add(Me.lblZ)
        Me.grpLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLocation.ForeColor = System.Drawing.Color.Black
        Me.grpLocation.Location = New System.Drawing.Point(16, 51)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(283, 95)
        Me.grpLocation.TabIndex = 38
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Location"
        '
        'numZ
        '
        Me.numZ.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numZ.Location = New System.Drawing.Point(27, 61)
        Me.numZ.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.numZ.Name = "numZ"
        Me.numZ.Size = New System.Drawing.Size(65, 20)
        Me.numZ.TabIndex = 27
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(125, 38)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(65, 20)
        Me.numY.TabIndex = 26
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(27, 37)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(65, 20)
        Me.numX.TabIndex = 25
        '
        'lblCoordinates
        '
        Me.lblCoordinates.Location = New System.Drawing.Point(24, 16)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(170, 13)
        Me.lblCoordinates.TabIndex = 24
        Me.lblCoordinates.Text = "N: E:"
        '
        'grpTime
        '
        Me.grpTime.Controls.Add(Me.lblPatrolSec)
        Me.grpTime.Controls.Add(Me.lblDepartSec)
        Me.grpTime.Controls.Add(Me.lblArriveSec)
        Me.grpTime.Controls.Add(Me.numDepart)
        Me.grpTime.Controls.Add(Me.numArrive)
        Me.grpTime.Controls.Add(Me.lblDepartMilSec)
        Me.grpTime.Controls.Add(Me.lblArriveMilSec)
        Me.grpTime.Controls.Add(Me.lblPatrolVal)
        Me.grpTime.Controls.Add(Me.btnTimeLock)
        Me.grpTime.Controls.Add(Me.lblPatrolDay)
        Me.grpTime.Controls.Add(Me.lblPatrolHour)
        Me.grpTime.Controls.Add(Me.lblPatrolMin)
        Me.grpTime.Controls.Add(Me.lblPatrolSymbol)
        Me.grpTime.Controls.Add(Me.lblPatrol)
        Me.grpTime.Controls.Add(Me.lblDepartval)
        Me.grpTime.Controls.Add(Me.lblArriveVal)
        Me.grpTime.Controls.Add(Me.lblDepartDay)
        Me.grpTime.Controls.Add(Me.lblDepartHour)
        Me.grpTime.Controls.Add(Me.lblDepartMin)
        Me.grpTime.Controls.Add(Me.lblDepartSymbol)
        Me.grpTime.Controls.Add(Me.lblArriveDay)
        Me.grpTime.Controls.Add(Me.lblArriveHour)
        Me.grpTime.Controls.Add(Me.lblArriveMin)
        Me.grpTime.Controls.Add(Me.lblArriveSymbol)
        Me.grpTime.Controls.Add(Me.lblArrive)
        Me.grpTime.Controls.Add(Me.lblDepart)
        Me.grpTime.Controls.Add(Me.numPatrol)
        Me.grpTime.Controls.Add(Me.lblPatrolMilSec)
        Me.grpTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTime.ForeColor = System.Drawing.Color.Black
        Me.grpTime.Location = New System.Drawing.Point(16, 151)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(283, 143)
        Me.grpTime.TabIndex = 39
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Time"
        '
        'lblPatrolSec
        '
        Me.lblPatrolSec.BackColor = System.Drawing.Color.Transparent
        Me.lblPatrolSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatrolSec.Location = New System.Drawing.Point(130, 80)
        Me.lblPatrolSec.Name = "lblPatrolSec"
        Me.lblPatrolSec.Size = New System.Drawing.Size(24, 16)
        Me.lblPatrolSec.TabIndex = 135
        Me.lblPatrolSec.Text = "00"
        '
        'lblDepartSec
        '
        Me.lblDepartSec.BackColor = System.Drawing.Color.Transparent
        Me.lblDepartSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartSec.Location = New System.Drawing.Point(130, 108)
        Me.lblDepartSec.Name = "lblDepartSec"
        Me.lblDepartSec.Size = New System.Drawing.Size(24, 16)
        Me.lblDepartSec.TabIndex = 126
        Me.lblDepartSec.Text = "00"
        '
        'lblArriveSec
        '
        Me.lblArriveSec.BackColor = System.Drawing.Color.Transparent
        Me.lblArriveSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArriveSec.Location = New System.Drawing.Point(130, 54)
        Me.lblArriveSec.Margin = New System.Windows.Forms.Padding(0)
        Me.lblArriveSec.Name = "lblArriveSec"
        Me.lblArriveSec.Size = New System.Drawing.Size(24, 16)
        Me.lblArriveSec.TabIndex = 120
        Me.lblArriveSec.Text = "00"
        '
        'numDepart
        '
        Me.numDepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDepart.Location = New System.Drawing.Point(190, 105)
        Me.numDepart.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numDepart.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numDepart.Name = "numDepart"
        Me.numDepart.Size = New System.Drawing.Size(18, 22)
        Me.numDepart.TabIndex = 124
        Me.numDepart.Visible = False
        '
        'numArrive
        '
        Me.numArrive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numArrive.Location = New System.Drawing.Point(190, 51)
        Me.numArrive.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numArrive.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numArrive.Name = "numArrive"
        Me.numArrive.Size = New System.Drawing.Size(18, 22)
        Me.numArrive.TabIndex = 118
        '
        'lblDepartMilSec
        '
        Me.lblDepartMilSec.BackColor = System.Drawing.Color.Transparent
        Me.lblDepartMilSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartMilSec.Location = New System.Drawing.Point(160, 108)
        Me.lblDepartMilSec.Name = "lblDepartMilSec"
        Me.lblDepartMilSec.Size = New System.Drawing.Size(34, 16)
        Me.lblDepartMilSec.TabIndex = 141
        Me.lblDepartMilSec.Text = "000"
        '
        'lblArriveMilSec
        '
        Me.lblArriveMilSec.BackColor = System.Drawing.Color.Transparent
        Me.lblArriveMilSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArriveMilSec.Location = New System.Drawing.Point(160, 54)
        Me.lblArriveMilSec.Name = "lblArriveMilSec"
        Me.lblArriveMilSec.Size = New System.Drawing.Size(34, 16)
        Me.lblArriveMilSec.TabIndex = 140
        Me.lblArriveMilSec.Text = "000"
        '
        'lblPatrolVal
        '
        Me.lblPatrolVal.Location = New System.Drawing.Point(214, 81)
        Me.lblPatrolVal.Name = "lblPatrolVal"
        Me.lblPatrolVal.Size = New System.Drawing.Size(63, 13)
        Me.lblPatrolVal.TabIndex = 139
        Me.lblPatrolVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnTimeLock
        '
        Me.btnTimeLock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTimeLock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimeLock.Location = New System.Drawing.Point(6, 18)
        Me.btnTimeLock.Name = "btnTimeLock"
        Me.btnTimeLock.Size = New System.Drawing.Size(30, 28)
        Me.btnTimeLock.TabIndex = 99
        Me.btnTimeLock.UseVisualStyleBackColor = True
        '
        'lblPatrolDay
        '
        Me.lblPatrolDay.BackColor = System.Drawing.Color.Transparent
        Me.lblPatrolDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatrolDay.Location = New System.Drawing.Point(45, 80)
        Me.lblPatrolDay.Name = "lblPatrolDay"
        Me.lblPatrolDay.Size = New System.Drawing.Size(22, 16)
        Me.lblPatrolDay.TabIndex = 138
        Me.lblPatrolDay.Text = "0"
        Me.lblPatrolDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPatrolDay.Visible = False
        '
        'lblPatrolHour
        '
        Me.lblPatrolHour.BackColor = System.Drawing.Color.Transparent
        Me.lblPatrolHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatrolHour.Location = New System.Drawing.Point(73, 80)
        Me.lblPatrolHour.Name = "lblPatrolHour"
        Me.lblPatrolHour.Size = New System.Drawing.Size(24, 16)
        Me.lblPatrolHour.TabIndex = 137
        Me.lblPatrolHour.Text = "00"
        '
        'lblPatrolMin
        '
        Me.lblPatrolMin.BackColor = System.Drawing.Color.Transparent
        Me.lblPatrolMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatrolMin.Location = New System.Drawing.Point(102, 80)
        Me.lblPatrolMin.Name = "lblPatrolMin"
        Me.lblPatrolMin.Size = New System.Drawing.Size(24, 16)
        Me.lblPatrolMin.TabIndex = 136
        Me.lblPatrolMin.Text = "00"
        '
        'lblPatrolSymbol
        '
        Me.lblPatrolSymbol.AutoSize = True
        Me.lblPatrolSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatrolSymbol.Location = New System.Drawing.Point(63, 79)
        Me.lblPatrolSymbol.Name = "lblPatrolSymbol"
        Me.lblPatrolSymbol.Size = New System.Drawing.Size(100, 16)
        Me.lblPatrolSymbol.TabIndex = 134
        Me.lblPatrolSymbol.Text = ",       :      :      :"
        '
        'lblPatrol
        '
        Me.lblPatrol.Location = New System.Drawing.Point(9, 81)
        Me.lblPatrol.Name = "lblPatrol"
        Me.lblPatrol.Size = New System.Drawing.Size(42, 13)
        Me.lblPatrol.TabIndex = 132
        Me.lblPatrol.Text = "Patrol:"
        Me.lblPatrol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDepartval
        '
        Me.lblDepartval.Location = New System.Drawing.Point(214, 109)
        Me.lblDepartval.Name = "lblDepartval"
        Me.lblDepartval.Size = New System.Drawing.Size(63, 13)
        Me.lblDepartval.TabIndex = 131
        Me.lblDepartval.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblArriveVal
        '
        Me.lblArriveVal.Location = New System.Drawing.Point(214, 55)
        Me.lblArriveVal.Name = "lblArriveVal"
        Me.lblArriveVal.Size = New System.Drawing.Size(63, 13)
        Me.lblArriveVal.TabIndex = 130
        Me.lblArriveVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDepartDay
        '
        Me.lblDepartDay.BackColor = System.Drawing.Color.Transparent
        Me.lblDepartDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartDay.Location = New System.Drawing.Point(45, 108)
        Me.lblDepartDay.Name = "lblDepartDay"
        Me.lblDepartDay.Size = New System.Drawing.Size(22, 16)
        Me.lblDepartDay.TabIndex = 129
        Me.lblDepartDay.Text = "0"
        Me.lblDepartDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDepartHour
        '
        Me.lblDepartHour.BackColor = System.Drawing.Color.Transparent
        Me.lblDepartHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartHour.Location = New System.Drawing.Point(73, 108)
        Me.lblDepartHour.Name = "lblDepartHour"
        Me.lblDepartHour.Size = New System.Drawing.Size(24, 16)
        Me.lblDepartHour.TabIndex = 128
        Me.lblDepartHour.Text = "00"
        '
        'lblDepartMin
        '
        Me.lblDepartMin.BackColor = System.Drawing.Color.Transparent
        Me.lblDepartMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartMin.Location = New System.Drawing.Point(102, 108)
        Me.lblDepartMin.Name = "lblDepartMin"
        Me.lblDepartMin.Size = New System.Drawing.Size(24, 16)
        Me.lblDepartMin.TabIndex = 127
        Me.lblDepartMin.Text = "00"
        '
        'lblDepartSymbol
        '
        Me.lblDepartSymbol.AutoSize = True
        Me.lblDepartSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepartSymbol.Location = New System.Drawing.Point(63, 107)
        Me.lblDepartSymbol.Name = "lblDepartSymbol"
        Me.lblDepartSymbol.Size = New System.Drawing.Size(100, 16)
        Me.lblDepartSymbol.TabIndex = 125
        Me.lblDepartSymbol.Text = ",       :      :      :"
        '
        'lblArriveDay
        '
        Me.lblArriveDay.BackColor = System.Drawing.Color.Transparent
        Me.lblArriveDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArriveDay.Location = New System.Drawing.Point(45, 54)
        Me.lblArriveDay.Name = "lblArriveDay"
        Me.lblArriveDay.Size = New System.Drawing.Size(22, 16)
        Me.lblArriveDay.TabIndex = 123
        Me.lblArriveDay.Text = "0"
        Me.lblArriveDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblArriveHour
        '
        Me.lblArriveHour.BackColor = System.Drawing.Color.Transparent
        Me.lblArriveHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArriveHour.Location = New System.Drawing.Point(73, 54)
        Me.lblArriveHour.Name = "lblArriveHour"
        Me.lblArriveHour.Size = New System.Drawing.Size(24, 16)
        Me.lblArriveHour.TabIndex = 122
        Me.lblArriveHour.Text = "00"
        '
        'lblArriveMin
        '
        Me.lblArriveMin.BackColor = System.Drawing.Color.Transparent
        Me.lblArriveMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArriveMin.Location = New System.Drawing.Point(102, 54)
        Me.lblArriveMin.Name = "lblArriveMin"
        Me.lblArriveMin.Size = New System.Drawing.Size(24, 16)
        Me.lblArriveMin.TabIndex = 121
        Me.lblArriveMin.Text = "00"
        '
        'lblArriveSymbol
        '
        Me.lblArriveSymbol.AutoSize = True
        Me.lblArriveSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArriveSymbol.Location = New System.Drawing.Point(63, 54)
        Me.lblArriveSymbol.Name = "lblArriveSymbol"
        Me.lblArriveSymbol.Size = New System.Drawing.Size(100, 16)
        Me.lblArriveSymbol.TabIndex = 119
        Me.lblArriveSymbol.Text = ",       :      :      :"
        '
        'numPatrol
        '
        Me.numPatrol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPatrol.Location = New System.Drawing.Point(190, 78)
        Me.numPatrol.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numPatrol.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numPatrol.Name = "numPatrol"
        Me.numPatrol.Size = New System.Drawing.Size(18, 22)
        Me.numPatrol.TabIndex = 133
        '
        'lblPatrolMilSec
        '
        Me.lblPatrolMilSec.BackColor = System.Drawing.Color.Transparent
        Me.lblPatrolMilSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatrolMilSec.Location = New System.Drawing.Point(160, 80)
        Me.lblPatrolMilSec.Name = "lblPatrolMilSec"
        Me.lblPatrolMilSec.Size = New System.Drawing.Size(34, 16)
        Me.lblPatrolMilSec.TabIndex = 142
        Me.lblPatrolMilSec.Text = "000"
        '
        'grpTarget
        '
        Me.grpTarget.Controls.Add(Me.lblTargetVal)
        Me.grpTarget.Controls.Add(Me.lblBuildingVal)
        Me.grpTarget.Controls.Add(Me.dgvTarget)
        Me.grpTarget.Controls.Add(Me.lblTarget)
        Me.grpTarget.Controls.Add(Me.lblBuilding)
        Me.grpTarget.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTarget.ForeColor = System.Drawing.Color.Black
        Me.grpTarget.Location = New System.Drawing.Point(550, 51)
        Me.grpTarget.Name = "grpTarget"
        Me.grpTarget.Size = New System.Drawing.Size(384, 455)
        Me.grpTarget.TabIndex = 40
        Me.grpTarget.TabStop = False
        Me.grpTarget.Text = "Target"
        Me.grpTarget.Visible = False
        '
        'lblTargetVal
        '
        Me.lblTargetVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTargetVal.Location = New System.Drawing.Point(61, 18)
        Me.lblTargetVal.Name = "lblTargetVal"
        Me.lblTargetVal.Size = New System.Drawing.Size(307, 15)
        Me.lblTargetVal.TabIndex = 33
        Me.lblTargetVal.Text = "lblTargetVal"
        '
        'lblBuildingVal
        '
        Me.lblBuildingVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBuildingVal.Location = New System.Drawing.Point(61, 34)
        Me.lblBuildingVal.Name = "lblBuildingVal"
        Me.lblBuildingVal.Size = New System.Drawing.Size(64, 15)
        Me.lblBuildingVal.TabIndex = 32
        Me.lblBuildingVal.Text = "No Building"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(16, 528)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 41
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpAction
        '
        Me.grpAction.Controls.Add(Me.numFormationSpacing)
        Me.grpAction.Controls.Add(Me.lblFormationSpacing)
        Me.grpAction.Controls.Add(Me.cboAction)
        Me.grpAction.Controls.Add(Me.lblAction)
        Me.grpAction.Controls.Add(Me.lblRouteAction)
        Me.grpAction.Controls.Add(Me.lblFormation)
        Me.grpAction.Controls.Add(Me.cboRouteAction)
        Me.grpAction.Controls.Add(Me.cboFormation)
        Me.grpAction.ForeColor = System.Drawing.Color.Black
        Me.grpAction.Location = New System.Drawing.Point(16, 408)
        Me.grpAction.Name = "grpAction"
        Me.grpAction.Size = New System.Drawing.Size(283, 115)
        Me.grpAction.TabIndex = 42
        Me.grpAction.TabStop = False
        Me.grpAction.Text = "Action"
        '
        'numFormationSpacing
        '
        Me.numFormationSpacing.Location = New System.Drawing.Point(125, 89)
        Me.numFormationSpacing.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numFormationSpacing.Minimum = New Decimal(New Integer() {4, 0, 0, -2147483648})
        Me.numFormationSpacing.Name = "numFormationSpacing"
        Me.numFormationSpacing.Size = New System.Drawing.Size(39, 20)
        Me.numFormationSpacing.TabIndex = 39
        Me.numFormationSpacing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFormationSpacing
        '
        Me.lblFormationSpacing.AutoSize = True
        Me.lblFormationSpacing.Location = New System.Drawing.Point(23, 91)
        Me.lblFormationSpacing.Name = "lblFormationSpacing"
        Me.lblFormationSpacing.Size = New System.Drawing.Size(98, 13)
        Me.lblFormationSpacing.TabIndex = 38
        Me.lblFormationSpacing.Text = "Formation Spacing:"
        '
        'numWpt
        '
        Me.numWpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numWpt.Location = New System.Drawing.Point(100, 17)
        Me.numWpt.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numWpt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numWpt.Name = "numWpt"
        Me.numWpt.Size = New System.Drawing.Size(40, 26)
        Me.numWpt.TabIndex = 43
        Me.numWpt.Value = New Decimal(New Integer() {24, 0, 0, 0})
        '
        'cmsTarget
        '
        Me.cmsTarget.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6})
        Me.cmsTarget.Name = "cmsFed"
        Me.cmsTarget.Size = New System.Drawing.Size(141, 26)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem6.Text = "Set as Target"
        '
        'grpSpeed
        '
        Me.grpSpeed.Controls.Add(Me.numSpeed)
        Me.grpSpeed.Controls.Add(Me.lblDistVal)
        Me.grpSpeed.Controls.Add(Me.lblDist)
        Me.grpSpeed.Controls.Add(Me.lblCasVal)
        Me.grpSpeed.Controls.Add(Me.lblTasVal)
        Me.grpSpeed.Controls.Add(Me.lblCas)
        Me.grpSpeed.Controls.Add(Me.lblTas)
        Me.grpSpeed.Controls.Add(Me.btnSpeedLock)
        Me.grpSpeed.ForeColor = System.Drawing.Color.Black
        Me.grpSpeed.Location = New System.Drawing.Point(16, 301)
        Me.grpSpeed.Name = "grpSpeed"
        Me.grpSpeed.Size = New System.Drawing.Size(283, 101)
        Me.grpSpeed.TabIndex = 44
        Me.grpSpeed.TabStop = False
        Me.grpSpeed.Text = "Speed"
        '
        'numSpeed
        '
        Me.numSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSpeed.Location = New System.Drawing.Point(146, 49)
        Me.numSpeed.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numSpeed.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSpeed.Name = "numSpeed"
        Me.numSpeed.Size = New System.Drawing.Size(18, 22)
        Me.numSpeed.TabIndex = 140
        Me.numSpeed.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblDistVal
        '
        Me.lblDistVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDistVal.Location = New System.Drawing.Point(95, 25)
        Me.lblDistVal.Name = "lblDistVal"
        Me.lblDistVal.Size = New System.Drawing.Size(48, 15)
        Me.lblDistVal.TabIndex = 105
        '
        'lblDist
        '
        Me.lblDist.Location = New System.Drawing.Point(50, 26)
        Me.lblDist.Name = "lblDist"
        Me.lblDist.Size = New System.Drawing.Size(39, 12)
        Me.lblDist.TabIndex = 104
        Me.lblDist.Text = "Dist:"
        Me.lblDist.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCasVal
        '
        Me.lblCasVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCasVal.Location = New System.Drawing.Point(95, 75)
        Me.lblCasVal.Name = "lblCasVal"
        Me.lblCasVal.Size = New System.Drawing.Size(48, 15)
        Me.lblCasVal.TabIndex = 103
        '
        'lblTasVal
        '
        Me.lblTasVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTasVal.Location = New System.Drawing.Point(95, 52)
        Me.lblTasVal.Name = "lblTasVal"
        Me.lblTasVal.Size = New System.Drawing.Size(48, 15)
        Me.lblTasVal.TabIndex = 102
        '
        'lblCas
        '
        Me.lblCas.Location = New System.Drawing.Point(50, 76)
        Me.lblCas.Name = "lblCas"
        Me.lblCas.Size = New System.Drawing.Size(39, 12)
        Me.lblCas.TabIndex = 101
        Me.lblCas.Text = "CAS:"
        Me.lblCas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTas
        '
        Me.lblTas.Location = New System.Drawing.Point(20, 53)
        Me.lblTas.Name = "lblTas"
        Me.lblTas.Size = New System.Drawing.Size(69, 12)
        Me.lblTas.TabIndex = 45
        Me.lblTas.Text = "GS / TAS:"
        Me.lblTas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSpeedLock
        '
        Me.btnSpeedLock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSpeedLock.Location = New System.Drawing.Point(6, 18)
        Me.btnSpeedLock.Name = "btnSpeedLock"
        Me.btnSpeedLock.Size = New System.Drawing.Size(30, 28)
        Me.btnSpeedLock.TabIndex = 100
        Me.btnSpeedLock.UseVisualStyleBackColor = True
        '
        'lblNewTime
        '
        Me.lblNewTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewTime.Location = New System.Drawing.Point(337, 476)
        Me.lblNewTime.Name = "lblNewTime"
        Me.lblNewTime.Size = New System.Drawing.Size(191, 15)
        Me.lblNewTime.TabIndex = 103
        '
        'lblNewTimeClock
        '
        Me.lblNewTimeClock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewTimeClock.Location = New System.Drawing.Point(337, 491)
        Me.lblNewTimeClock.Name = "lblNewTimeClock"
        Me.lblNewTimeClock.Size = New System.Drawing.Size(191, 15)
        Me.lblNewTimeClock.TabIndex = 104
        '
        'fclsWaypointsSea
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 563)
        Me.Controls.Add(Me.grpSpeed)
        Me.Controls.Add(Me.numWpt)
        Me.Controls.Add(Me.lblNewTimeClock)
        Me.Controls.Add(Me.lblTargetEntity)
        Me.Controls.Add(Me.lblNewTime)
        Me.Controls.Add(Me.lblTargetObj)
        Me.Controls.Add(Me.grpTime)
        Me.Controls.Add(Me.grpAction)
        Me.Controls.Add(Me.grpTarget)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpLocation)
        Me.Controls.Add(Me.lblWaypoint)
        Me.Controls.Add(Me.grpFlags)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsWaypointsSea"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Waypoints"
        Me.TopMost = True
        Me.grpFlags.ResumeLayout(False)
        Me.grpFlags.PerformLayout()
        Me.grpHaves.ResumeLayout(False)
        Me.grpCritical.ResumeLayout(False)
        CType(Me.dgvTarget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLocation.ResumeLayout(False)
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTime.ResumeLayout(False)
        Me.grpTime.PerformLayout()
        CType(Me.numDepart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numArrive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPatrol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTarget.ResumeLayout(False)
        Me.grpTarget.PerformLayout()
        Me.grpAction.ResumeLayout(False)
        Me.grpAction.PerformLayout()
        CType(Me.numFormationSpacing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsTarget.ResumeLayout(False)
        Me.grpSpeed.ResumeLayout(False)
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblTargetEntity As System.Windows.Forms.Label
    Friend WithEvents lblTargetObj As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents cboRouteAction As System.Windows.Forms.ComboBox
    Friend WithEvents cboFormation As System.Windows.Forms.ComboBox
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents numZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents grpTime As System.Windows.Forms.GroupBox
    Friend WithEvents grpTarget As System.Windows.Forms.GroupBox
    Friend WithEvents lblFlagHex As System.Windows.Forms.Label
    Friend WithEvents lblFlagDec As System.Windows.Forms.Label
    Friend WithEvents lblFlag As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chbFuelTiming As System.Windows.Forms.CheckBox
    Friend WithEvents ttpWpt As System.Windows.Forms.ToolTip
    Friend WithEvents grpAction As System.Windows.Forms.GroupBox
    Friend WithEvents lblDepartDay As System.Windows.Forms.Label
    Friend WithEvents lblDepartHour As System.Windows.Forms.Label
    Friend WithEvents numDepart As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDepartMin As System.Windows.Forms.Label
    Friend WithEvents lblDepartSec As System.Windows.Forms.Label
    Friend WithEvents lblDepartSymbol As System.Windows.Forms.Label
    Friend WithEvents lblArriveDay As System.Windows.Forms.Label
    Friend WithEvents lblArriveHour As System.Windows.Forms.Label
    Friend WithEvents numArrive As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblArriveMin As System.Windows.Forms.Label
    Friend WithEvents lblArriveSec As System.Windows.Forms.Label
    Friend WithEvents lblArriveSymbol As System.Windows.Forms.Label
    Friend WithEvents lblDepartval As System.Windows.Forms.Label
    Friend WithEvents lblArriveVal As System.Windows.Forms.Label
    Friend WithEvents lblPatrolVal As System.Windows.Forms.Label
    Friend WithEvents lblPatrolDay As System.Windows.Forms.Label
    Friend WithEvents lblPatrolHour As System.Windows.Forms.Label
    Friend WithEvents numPatrol As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPatrolMin As System.Windows.Forms.Label
    Friend WithEvents lblPatrolSec As System.Windows.Forms.Label
    Friend WithEvents lblPatrolSymbol As System.Windows.Forms.Label
    Friend WithEvents lblPatrol As System.Windows.Forms.Label
    Friend WithEvents numWpt As System.Windows.Forms.NumericUpDown
    Friend WithEvents BuildingNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuildingID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuildingName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmsTarget As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTargetVal As System.Windows.Forms.Label
    Friend WithEvents lblBuildingVal As System.Windows.Forms.Label
    Friend WithEvents grpSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents grpCritical As System.Windows.Forms.GroupBox
    Friend WithEvents btnSpeedLock As System.Windows.Forms.Button
    Friend WithEvents btnTimeLock As System.Windows.Forms.Button
    Friend WithEvents lblCasVal As System.Windows.Forms.Label
    Friend WithEvents lblCas As System.Windows.Forms.Label
    Friend WithEvents lblDistVal As System.Windows.Forms.Label
    Friend WithEvents lblDist As System.Windows.Forms.Label
    Friend WithEvents lblTasVal As System.Windows.Forms.Label
    Friend WithEvents lblTas As System.Windows.Forms.Label
    Friend WithEvents numSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNewTime As System.Windows.Forms.Label
    Friend WithEvents lblDepartMilSec As System.Windows.Forms.Label
    Friend WithEvents lblArriveMilSec As System.Windows.Forms.Label
    Friend WithEvents lblNewTimeClock As System.Windows.Forms.Label
    Friend WithEvents grpHaves As System.Windows.Forms.GroupBox
    Friend WithEvents lblHaveTarget As System.Windows.Forms.Label
    Friend WithEvents lblHaveDepTime As System.Windows.Forms.Label
    Friend WithEvents lblHaveTargetVal As System.Windows.Forms.Label
    Friend WithEvents lblHaveDepTimeVal As System.Windows.Forms.Label
    Friend WithEvents numFormationSpacing As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFormationSpacing As System.Windows.Forms.Label
    Friend WithEvents chbTiming As System.Windows.Forms.CheckBox
    Friend WithEvents lblPatrolMilSec As System.Windows.Forms.Label
End Class
End Namespace
