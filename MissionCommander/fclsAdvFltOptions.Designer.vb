Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAdvFltOptions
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
        Me.chbTargeted = New System.Windows.Forms.CheckBox()
        Me.chbInactive = New System.Windows.Forms.CheckBox()
        Me.chbSupported = New System.Windows.Forms.CheckBox()
        Me.chbRetreating = New System.Windows.Forms.CheckBox()
        Me.chbFragmented = New System.Windows.Forms.CheckBox()
        Me.chbLosses = New System.Windows.Forms.CheckBox()
        Me.chbBroken = New System.Windows.Forms.CheckBox()
        Me.chbCargo = New System.Windows.Forms.CheckBox()
        Me.chbRefused = New System.Windows.Forms.CheckBox()
        Me.chbCommando = New System.Windows.Forms.CheckBox()
        Me.chbHumanCont = New System.Windows.Forms.CheckBox()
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
        Me.grpBaseObj = New System.Windows.Forms.GroupBox()
        Me.grpBaseFlags = New System.Windows.Forms.GroupBox()
        Me.txtBaseFlagVal = New System.Windows.Forms.TextBox()
        Me.lblBaseFlagHex = New System.Windows.Forms.Label()
        Me.chbBaseEmitting = New System.Windows.Forms.CheckBox()
        Me.chbBaseJammed = New System.Windows.Forms.CheckBox()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.txtFlightId = New System.Windows.Forms.TextBox()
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
        Me.lblFlightID = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.grpFlight = New System.Windows.Forms.GroupBox()
        Me.lblSquadron = New System.Windows.Forms.Label()
        Me.lblPackage = New System.Windows.Forms.Label()
        Me.txtSquadron = New System.Windows.Forms.TextBox()
        Me.txtPackage = New System.Windows.Forms.TextBox()
        Me.txtMissionCtx = New System.Windows.Forms.TextBox()
        Me.lblMissCtx = New System.Windows.Forms.Label()
        Me.txtRequester = New System.Windows.Forms.TextBox()
        Me.lblRequester = New System.Windows.Forms.Label()
        Me.txtLastPlayer = New System.Windows.Forms.TextBox()
        Me.lblLastPlayer = New System.Windows.Forms.Label()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.txtMissionTime = New System.Windows.Forms.TextBox()
        Me.lblMissionTime = New System.Windows.Forms.Label()
        Me.txtTOT = New System.Windows.Forms.TextBox()
        Me.lblTOT = New System.Windows.Forms.Label()
        Me.txtEvalFlag = New System.Windows.Forms.TextBox()
        Me.lblEvalFlag = New System.Windows.Forms.Label()
        Me.txtMissId = New System.Windows.Forms.TextBox()
        Me.lblMissId = New System.Windows.Forms.Label()
        Me.txtPrio = New System.Windows.Forms.TextBox()
        Me.lblPrio = New System.Windows.Forms.Label()
        Me.txtLastMove = New System.Windows.Forms.TextBox()
        Me.lblLastMove = New System.Windows.Forms.Label()
        Me.txtOldMission = New System.Windows.Forms.TextBox()
        Me.lblOldMission = New System.Windows.Forms.Label()
        Me.txtMission = New System.Windows.Forms.TextBox()
        Me.lblMission = New System.Windows.Forms.Label()
        Me.txtLastCombat = New System.Windows.Forms.TextBox()
        Me.txtNrLoadouts = New System.Windows.Forms.TextBox()
        Me.lblNrLoadouts = New System.Windows.Forms.Label()
        Me.lblLastCombat = New System.Windows.Forms.Label()
        Me.grpUnitProperty = New System.Windows.Forms.GroupBox()
        Me.txtMoved = New System.Windows.Forms.TextBox()
        Me.lblMoved = New System.Windows.Forms.Label()
        Me.txtLosses = New System.Windows.Forms.TextBox()
        Me.lblTactic_Val = New System.Windows.Forms.Label()
        Me.lblTactic = New System.Windows.Forms.Label()
        Me.lblLosses = New System.Windows.Forms.Label()
        Me.numTactic = New System.Windows.Forms.NumericUpDown()
        Me.txtRoster = New System.Windows.Forms.TextBox()
        Me.lblRoster = New System.Windows.Forms.Label()
        Me.txtTargetId = New System.Windows.Forms.TextBox()
        Me.txtReinf = New System.Windows.Forms.TextBox()
        Me.lblReinf = New System.Windows.Forms.Label()
        Me.lblTargetId = New System.Windows.Forms.Label()
        Me.txtLastTime = New System.Windows.Forms.TextBox()
        Me.lblLastTime = New System.Windows.Forms.Label()
        Me.txtDestX = New System.Windows.Forms.TextBox()
        Me.txtDestY = New System.Windows.Forms.TextBox()
        Me.lblDestY = New System.Windows.Forms.Label()
        Me.lblDestX = New System.Windows.Forms.Label()
        Me.txtCargoId = New System.Windows.Forms.TextBox()
        Me.lblCargoId = New System.Windows.Forms.Label()
        Me.txtWpts = New System.Windows.Forms.TextBox()
        Me.lblWpts = New System.Windows.Forms.Label()
        Me.txtUnitName = New System.Windows.Forms.TextBox()
        Me.lblUnitName = New System.Windows.Forms.Label()
        Me.grpUnitFlags.SuspendLayout()
        Me.grpBaseObj.SuspendLayout()
        Me.grpBaseFlags.SuspendLayout()
        Me.grpFlight.SuspendLayout()
        Me.grpUnitProperty.SuspendLayout()
        CType(Me.numTactic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.grpUnitFlags.Controls.Add(Me.chbTargeted)
        Me.grpUnitFlags.Controls.Add(Me.chbInactive)
        Me.grpUnitFlags.Controls.Add(Me.chbSupported)
        Me.grpUnitFlags.Controls.Add(Me.chbRetreating)
        Me.grpUnitFlags.Controls.Add(Me.chbFragmented)
        Me.grpUnitFlags.Controls.Add(Me.chbLosses)
        Me.grpUnitFlags.Controls.Add(Me.chbBroken)
        Me.grpUnitFlags.Controls.Add(Me.chbCargo)
        Me.grpUnitFlags.Controls.Add(Me.chbRefused)
        Me.grpUnitFlags.Controls.Add(Me.chbCommando)
        Me.grpUnitFlags.Controls.Add(Me.chbHumanCont)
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
        Me.grpUnitFlags.Location = New System.Drawing.Point(427, 11)
        Me.grpUnitFlags.Name = "grpUnitFlags"
        Me.grpUnitFlags.Size = New System.Drawing.Size(431, 195)
        Me.grpUnitFlags.TabIndex = 20
        Me.grpUnitFlags.TabStop = False
        Me.grpUnitFlags.Text = "Unit Flags"
        '
        'chbIaKill
        '
        Me.chbIaKill.AutoSize = True
        Me.chbIaKill.Location = New System.Drawing.Point(331, 124)
        Me.chbIaKill.Name = "chbIaKill"
        Me.chbIaKill.Size = New System.Drawing.Size(59, 20)
        Me.chbIaKill.TabIndex = 30
        Me.chbIaKill.Text = "IA Kill"
        Me.chbIaKill.UseVisualStyleBackColor = True
        '
        'chbFired
        '
        Me.chbFired.AutoSize = True
        Me.chbFired.Location = New System.Drawing.Point(331, 82)
        Me.chbFired.Name = "chbFired"
        Me.chbFired.Size = New System.Drawing.Size(58, 20)
        Me.chbFired.TabIndex = 29
        Me.chbFired.Text = "Fired"
        Me.chbFired.UseVisualStyleBackColor = True
        '
        'txtUnitFlags
        '
        Me.txtUnitFlags.Enabled = False
        Me.txtUnitFlags.Location = New System.Drawing.Point(331, 165)
        Me.txtUnitFlags.Name = "txtUnitFlags"
        Me.txtUnitFlags.Size = New System.Drawing.Size(86, 22)
        Me.txtUnitFlags.TabIndex = 61
        '
        'chbHasPilots
        '
        Me.chbHasPilots.AutoSize = True
        Me.chbHasPilots.Location = New System.Drawing.Point(331, 39)
        Me.chbHasPilots.Name = "chbHasPilots"
        Me.chbHasPilots.Size = New System.Drawing.Size(88, 20)
        Me.chbHasPilots.TabIndex = 28
        Me.chbHasPilots.Text = "Has Pilots"
        Me.chbHasPilots.UseVisualStyleBackColor = True
        '
        'chbNoAbort
        '
        Me.chbNoAbort.AutoSize = True
        Me.chbNoAbort.Location = New System.Drawing.Point(331, 146)
        Me.chbNoAbort.Name = "chbNoAbort"
        Me.chbNoAbort.Size = New System.Drawing.Size(80, 20)
        Me.chbNoAbort.TabIndex = 27
        Me.chbNoAbort.Text = "No Abort"
        Me.chbNoAbort.UseVisualStyleBackColor = True
        '
        'chbLocked
        '
        Me.chbLocked.AutoSize = True
        Me.chbLocked.Location = New System.Drawing.Point(331, 103)
        Me.chbLocked.Name = "chbLocked"
        Me.chbLocked.Size = New System.Drawing.Size(72, 20)
        Me.chbLocked.TabIndex = 26
        Me.chbLocked.Text = "Locked"
        Me.chbLocked.UseVisualStyleBackColor = True
        '
        'chbDiverted
        '
        Me.chbDiverted.AutoSize = True
        Me.chbDiverted.Location = New System.Drawing.Point(331, 60)
        Me.chbDiverted.Name = "chbDiverted"
        Me.chbDiverted.Size = New System.Drawing.Size(78, 20)
        Me.chbDiverted.TabIndex = 25
        Me.chbDiverted.Text = "Diverted"
        Me.chbDiverted.UseVisualStyleBackColor = True
        '
        'chbFinal
        '
        Me.chbFinal.AutoSize = True
        Me.chbFinal.Location = New System.Drawing.Point(331, 18)
        Me.chbFinal.Name = "chbFinal"
        Me.chbFinal.Size = New System.Drawing.Size(56, 20)
        Me.chbFinal.TabIndex = 24
        Me.chbFinal.Text = "Final"
        Me.chbFinal.UseVisualStyleBackColor = True
        '
        'chbTempDest
        '
        Me.chbTempDest.AutoSize = True
        Me.chbTempDest.Location = New System.Drawing.Point(225, 167)
        Me.chbTempDest.Name = "chbTempDest"
        Me.chbTempDest.Size = New System.Drawing.Size(94, 20)
        Me.chbTempDest.TabIndex = 23
        Me.chbTempDest.Text = "Temp Dest"
        Me.chbTempDest.UseVisualStyleBackColor = True
        '
        'chbDetached
        '
        Me.chbDetached.AutoSize = True
        Me.chbDetached.Location = New System.Drawing.Point(225, 124)
        Me.chbDetached.Name = "chbDetached"
        Me.chbDetached.Size = New System.Drawing.Size(86, 20)
        Me.chbDetached.TabIndex = 22
        Me.chbDetached.Text = "Detached"
        Me.chbDetached.UseVisualStyleBackColor = True
        '
        'chbTargeted
        '
        Me.chbTargeted.AutoSize = True
        Me.chbTargeted.Location = New System.Drawing.Point(225, 82)
        Me.chbTargeted.Name = "chbTargeted"
        Me.chbTargeted.Size = New System.Drawing.Size(83, 20)
        Me.chbTargeted.TabIndex = 21
        Me.chbTargeted.Text = "Targeted"
        Me.chbTargeted.UseVisualStyleBackColor = True
        '
        'chbInactive
        '
        Me.chbInactive.AutoSize = True
        Me.chbInactive.Location = New System.Drawing.Point(225, 39)
        Me.chbInactive.Name = "chbInactive"
        Me.chbInactive.Size = New System.Drawing.Size(73, 20)
        Me.chbInactive.TabIndex = 20
        Me.chbInactive.Text = "Inactive"
        Me.chbInactive.UseVisualStyleBackColor = True
        '
        'chbSupported
        '
        Me.chbSupported.AutoSize = True
        Me.chbSupported.Location = New System.Drawing.Point(225, 146)
        Me.chbSupported.Name = "chbSupported"
        Me.chbSupported.Size = New System.Drawing.Size(90, 20)
        Me.chbSupported.TabIndex = 19
        Me.chbSupported.Text = "Supported"
        Me.chbSupported.UseVisualStyleBackColor = True
        '
        'chbRetreating
        '
        Me.chbRetreating.AutoSize = True
        Me.chbRetreating.Location = New System.Drawing.Point(225, 103)
        Me.chbRetreating.Name = "chbRetreating"
        Me.chbRetreating.Size = New System.Drawing.Size(89, 20)
        Me.chbRetreating.TabIndex = 18
        Me.chbRetreating.Text = "Retreating"
        Me.chbRetreating.UseVisualStyleBackColor = True
        '
        'chbFragmented
        '
        Me.chbFragmented.AutoSize = True
        Me.chbFragmented.Location = New System.Drawing.Point(225, 60)
        Me.chbFragmented.Name = "chbFragmented"
        Me.chbFragmented.Size = New System.Drawing.Size(100, 20)
        Me.chbFragmented.TabIndex = 17
        Me.chbFragmented.Text = "Fragmented"
        Me.chbFragmented.UseVisualStyleBackColor = True
        '
        'chbLosses
        '
        Me.chbLosses.AutoSize = True
        Me.chbLosses.Location = New System.Drawing.Point(225, 18)
        Me.chbLosses.Name = "chbLosses"
        Me.chbLosses.Size = New System.Drawing.Size(71, 20)
        Me.chbLosses.TabIndex = 16
        Me.chbLosses.Text = "Losses"
        Me.chbLosses.UseVisualStyleBackColor = True
        '
        'chbBroken
        '
        Me.chbBroken.AutoSize = True
        Me.chbBroken.Location = New System.Drawing.Point(123, 167)
        Me.chbBroken.Name = "chbBroken"
        Me.chbBroken.Size = New System.Drawing.Size(70, 20)
        Me.chbBroken.TabIndex = 15
        Me.chbBroken.Text = "Broken"
        Me.chbBroken.UseVisualStyleBackColor = True
        '
        'chbCargo
        '
        Me.chbCargo.AutoSize = True
        Me.chbCargo.Location = New System.Drawing.Point(123, 124)
        Me.chbCargo.Name = "chbCargo"
        Me.chbCargo.Size = New System.Drawing.Size(64, 20)
        Me.chbCargo.TabIndex = 14
        Me.chbCargo.Text = "Cargo"
        Me.chbCargo.UseVisualStyleBackColor = True
        '
        'chbRefused
        '
        Me.chbRefused.AutoSize = True
        Me.chbRefused.Location = New System.Drawing.Point(123, 82)
        Me.chbRefused.Name = "chbRefused"
        Me.chbRefused.Size = New System.Drawing.Size(78, 20)
        Me.chbRefused.TabIndex = 13
        Me.chbRefused.Text = "Refused"
        Me.chbRefused.UseVisualStyleBackColor = True
        '
        'chbCommando
        '
        Me.chbCommando.AutoSize = True
        Me.chbCommando.Location = New System.Drawing.Point(123, 39)
        Me.chbCommando.Name = "chbCommando"
        Me.chbCommando.Size = New System.Drawing.Size(97, 20)
        Me.chbCommando.TabIndex = 12
        Me.chbCommando.Text = "Commando"
        Me.chbCommando.UseVisualStyleBackColor = True
        '
        'chbHumanCont
        '
        Me.chbHumanCont.AutoSize = True
        Me.chbHumanCont.Location = New System.Drawing.Point(18, 167)
        Me.chbHumanCont.Name = "chbHumanCont"
        Me.chbHumanCont.Size = New System.Drawing.Size(100, 20)
        Me.chbHumanCont.TabIndex = 11
        Me.chbHumanCont.Text = "Human Cont"
        Me.chbHumanCont.UseVisualStyleBackColor = True
        '
        'chbEngaged
        '
        Me.chbEngaged.AutoSize = True
        Me.chbEngaged.Location = New System.Drawing.Point(18, 146)
        Me.chbEngaged.Name = "chbEngaged"
        Me.chbEngaged.Size = New System.Drawing.Size(83, 20)
        Me.chbEngaged.TabIndex = 10
        Me.chbEngaged.Text = "Engaged"
        Me.chbEngaged.UseVisualStyleBackColor = True
        '
        'chbOrdered
        '
        Me.chbOrdered.AutoSize = True
        Me.chbOrdered.Location = New System.Drawing.Point(18, 82)
        Me.chbOrdered.Name = "chbOrdered"
        Me.chbOrdered.Size = New System.Drawing.Size(77, 20)
        Me.chbOrdered.TabIndex = 9
        Me.chbOrdered.Text = "Ordered"
        Me.chbOrdered.UseVisualStyleBackColor = True
        '
        'chbB3
        '
        Me.chbB3.AutoSize = True
        Me.chbB3.Location = New System.Drawing.Point(18, 39)
        Me.chbB3.Name = "chbB3"
        Me.chbB3.Size = New System.Drawing.Size(43, 20)
        Me.chbB3.TabIndex = 8
        Me.chbB3.Text = "B3"
        Me.chbB3.UseVisualStyleBackColor = True
        '
        'chbCombat
        '
        Me.chbCombat.AutoSize = True
        Me.chbCombat.Location = New System.Drawing.Point(123, 146)
        Me.chbCombat.Name = "chbCombat"
        Me.chbCombat.Size = New System.Drawing.Size(74, 20)
        Me.chbCombat.TabIndex = 7
        Me.chbCombat.Text = "Combat"
        Me.chbCombat.UseVisualStyleBackColor = True
        '
        'chbHasEcm
        '
        Me.chbHasEcm.AutoSize = True
        Me.chbHasEcm.Location = New System.Drawing.Point(123, 103)
        Me.chbHasEcm.Name = "chbHasEcm"
        Me.chbHasEcm.Size = New System.Drawing.Size(84, 20)
        Me.chbHasEcm.TabIndex = 6
        Me.chbHasEcm.Text = "Has ECM"
        Me.chbHasEcm.UseVisualStyleBackColor = True
        '
        'chbMoving
        '
        Me.chbMoving.AutoSize = True
        Me.chbMoving.Location = New System.Drawing.Point(123, 60)
        Me.chbMoving.Name = "chbMoving"
        Me.chbMoving.Size = New System.Drawing.Size(71, 20)
        Me.chbMoving.TabIndex = 5
        Me.chbMoving.Text = "Moving"
        Me.chbMoving.UseVisualStyleBackColor = True
        '
        'chbScripted
        '
        Me.chbScripted.AutoSize = True
        Me.chbScripted.Location = New System.Drawing.Point(123, 18)
        Me.chbScripted.Name = "chbScripted"
        Me.chbScripted.Size = New System.Drawing.Size(77, 20)
        Me.chbScripted.TabIndex = 4
        Me.chbScripted.Text = "Scripted"
        Me.chbScripted.UseVisualStyleBackColor = True
        '
        'chbNoPlan
        '
        Me.chbNoPlan.AutoSize = True
        Me.chbNoPlan.Location = New System.Drawing.Point(18, 103)
        Me.chbNoPlan.Name = "chbNoPlan"
        Me.chbNoPlan.Size = New System.Drawing.Size(75, 20)
        Me.chbNoPlan.TabIndex = 3
        Me.chbNoPlan.Text = "No Plan"
        Me.chbNoPlan.UseVisualStyleBackColor = True
        '
        'chbParent
        '
        Me.chbParent.AutoSize = True
        Me.chbParent.Location = New System.Drawing.Point(18, 124)
        Me.chbParent.Name = "chbParent"
        Me.chbParent.Size = New System.Drawing.Size(66, 20)
        Me.chbParent.TabIndex = 2
        Me.chbParent.Text = "Parent"
        Me.chbParent.UseVisualStyleBackColor = True
        '
        'chbAssigned
        '
        Me.chbAssigned.AutoSize = True
        Me.chbAssigned.Location = New System.Drawing.Point(18, 60)
        Me.chbAssigned.Name = "chbAssigned"
        Me.chbAssigned.Size = New System.Drawing.Size(84, 20)
        Me.chbAssigned.TabIndex = 1
        Me.chbAssigned.Text = "Assigned"
        Me.chbAssigned.UseVisualStyleBackColor = True
        '
        'chbDead
        '
        Me.chbDead.AutoSize = True
        Me.chbDead.Location = New System.Drawing.Point(18, 18)
        Me.chbDead.Name = "chbDead"
        Me.chbDead.Size = New System.Drawing.Size(61, 20)
        Me.chbDead.TabIndex = 0
        Me.chbDead.Text = "Dead"
        Me.chbDead.UseVisualStyleBackColor = True
        '
        'grpBaseObj
        '
        Me.grpBaseObj.Controls.Add(Me.grpBaseFlags)
        Me.grpBaseObj.Controls.Add(Me.cboOwner)
        Me.grpBaseObj.Controls.Add(Me.txtFlightId)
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
        Me.grpBaseObj.Controls.Add(Me.lblFlightID)
        Me.grpBaseObj.ForeColor = System.Drawing.Color.Black
        Me.grpBaseObj.Location = New System.Drawing.Point(427, 212)
        Me.grpBaseObj.Name = "grpBaseObj"
        Me.grpBaseObj.Size = New System.Drawing.Size(431, 131)
        Me.grpBaseObj.TabIndex = 35
        Me.grpBaseObj.TabStop = False
        Me.grpBaseObj.Text = "Base Object"
        '
        'grpBaseFlags
        '
        Me.grpBaseFlags.Controls.Add(Me.txtBaseFlagVal)
        Me.grpBaseFlags.Controls.Add(Me.lblBaseFlagHex)
        Me.grpBaseFlags.Controls.Add(Me.chbBaseEmitting)
        Me.grpBaseFlags.Controls.Add(Me.chbBaseJammed)
        Me.grpBaseFlags.ForeColor = System.Drawing.Color.Black
        Me.grpBaseFlags.Location = New System.Drawing.Point(311, 15)
        Me.grpBaseFlags.Name = "grpBaseFlags"
        Me.grpBaseFlags.Size = New System.Drawing.Size(106, 110)
        Me.grpBaseFlags.TabIndex = 42
        Me.grpBaseFlags.TabStop = False
        Me.grpBaseFlags.Text = "Base Flags"
        '
        'txtBaseFlagVal
        '
        Me.txtBaseFlagVal.Location = New System.Drawing.Point(12, 58)
        Me.txtBaseFlagVal.Name = "txtBaseFlagVal"
        Me.txtBaseFlagVal.Size = New System.Drawing.Size(71, 20)
        Me.txtBaseFlagVal.TabIndex = 30
        '
        'lblBaseFlagHex
        '
        Me.lblBaseFlagHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseFlagHex.Location = New System.Drawing.Point(12, 82)
        Me.lblBaseFlagHex.Name = "lblBaseFlagHex"
        Me.lblBaseFlagHex.Size = New System.Drawing.Size(71, 15)
        Me.lblBaseFlagHex.TabIndex = 28
        '
        'chbBaseEmitting
        '
        Me.chbBaseEmitting.Location = New System.Drawing.Point(15, 18)
        Me.chbBaseEmitting.Name = "chbBaseEmitting"
        Me.chbBaseEmitting.Size = New System.Drawing.Size(81, 20)
        Me.chbBaseEmitting.TabIndex = 26
        Me.chbBaseEmitting.Text = "Emitting"
        Me.chbBaseEmitting.UseVisualStyleBackColor = True
        '
        'chbBaseJammed
        '
        Me.chbBaseJammed.Location = New System.Drawing.Point(15, 39)
        Me.chbBaseJammed.Name = "chbBaseJammed"
        Me.chbBaseJammed.Size = New System.Drawing.Size(81, 16)
        Me.chbBaseJammed.TabIndex = 25
        Me.chbBaseJammed.Text = "Jammed"
        Me.chbBaseJammed.UseVisualStyleBackColor = True
        '
        'cboOwner
        '
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(55, 42)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(97, 21)
        Me.cboOwner.TabIndex = 41
        '
        'txtFlightId
        '
        Me.txtFlightId.Location = New System.Drawing.Point(55, 67)
        Me.txtFlightId.Name = "txtFlightId"
        Me.txtFlightId.Size = New System.Drawing.Size(97, 20)
        Me.txtFlightId.TabIndex = 34
        '
        'txtCampId
        '
        Me.txtCampId.Location = New System.Drawing.Point(205, 67)
        Me.txtCampId.Name = "txtCampId"
        Me.txtCampId.Size = New System.Drawing.Size(100, 20)
        Me.txtCampId.TabIndex = 33
        '
        'lblOwner
        '
        Me.lblOwner.Location = New System.Drawing.Point(12, 45)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(44, 13)
        Me.lblOwner.TabIndex = 40
        Me.lblOwner.Text = "Owner:"
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCampId
        '
        Me.lblCampId.Location = New System.Drawing.Point(155, 70)
        Me.lblCampId.Name = "lblCampId"
        Me.lblCampId.Size = New System.Drawing.Size(49, 13)
        Me.lblCampId.TabIndex = 32
        Me.lblCampId.Text = "Camp ID:"
        Me.lblCampId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSubType
        '
        Me.txtSubType.Enabled = False
        Me.txtSubType.Location = New System.Drawing.Point(205, 91)
        Me.txtSubType.Name = "txtSubType"
        Me.txtSubType.Size = New System.Drawing.Size(100, 20)
        Me.txtSubType.TabIndex = 39
        '
        'lblSubType
        '
        Me.lblSubType.Location = New System.Drawing.Point(148, 94)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(56, 13)
        Me.lblSubType.TabIndex = 38
        Me.lblSubType.Text = "Sub Type:"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDomain
        '
        Me.txtDomain.Enabled = False
        Me.txtDomain.Location = New System.Drawing.Point(204, 42)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(101, 20)
        Me.txtDomain.TabIndex = 37
        '
        'lblDomain
        '
        Me.lblDomain.Location = New System.Drawing.Point(158, 45)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(45, 13)
        Me.lblDomain.TabIndex = 36
        Me.lblDomain.Text = "Domain:"
        Me.lblDomain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtType
        '
        Me.txtType.Enabled = False
        Me.txtType.Location = New System.Drawing.Point(55, 91)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(97, 20)
        Me.txtType.TabIndex = 35
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(20, 94)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(34, 13)
        Me.lblType.TabIndex = 34
        Me.lblType.Text = "Type:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtClass
        '
        Me.txtClass.Enabled = False
        Me.txtClass.Location = New System.Drawing.Point(204, 18)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(101, 20)
        Me.txtClass.TabIndex = 33
        '
        'lblClass
        '
        Me.lblClass.Location = New System.Drawing.Point(166, 20)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(37, 13)
        Me.lblClass.TabIndex = 32
        Me.lblClass.Text = "Class:"
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtClassId
        '
        Me.txtClassId.Enabled = False
        Me.txtClassId.Location = New System.Drawing.Point(55, 18)
        Me.txtClassId.Name = "txtClassId"
        Me.txtClassId.Size = New System.Drawing.Size(97, 20)
        Me.txtClassId.TabIndex = 31
        '
        'lblClassId
        '
        Me.lblClassId.Location = New System.Drawing.Point(4, 20)
        Me.lblClassId.Name = "lblClassId"
        Me.lblClassId.Size = New System.Drawing.Size(49, 13)
        Me.lblClassId.TabIndex = 30
        Me.lblClassId.Text = "Class ID:"
        Me.lblClassId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFlightID
        '
        Me.lblFlightID.Location = New System.Drawing.Point(17, 70)
        Me.lblFlightID.Name = "lblFlightID"
        Me.lblFlightID.Size = New System.Drawing.Size(34, 13)
        Me.lblFlightID.TabIndex = 5
        Me.lblFlightID.Text = "F4 ID:"
        Me.lblFlightID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(702, 349)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(783, 349)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 38
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'grpFlight
        '
        Me.grpFlight.Controls.Add(Me.lblSquadron)
        Me.grpFlight.Controls.Add(Me.lblPackage)
        Me.grpFlight.Controls.Add(Me.txtSquadron)
        Me.grpFlight.Controls.Add(Me.txtPackage)
        Me.grpFlight.Controls.Add(Me.txtMissionCtx)
        Me.grpFlight.Controls.Add(Me.lblMissCtx)
        Me.grpFlight.Controls.Add(Me.txtRequester)
        Me.grpFlight.Controls.Add(Me.lblRequester)
        Me.grpFlight.Controls.Add(Me.txtLastPlayer)
        Me.grpFlight.Controls.Add(Me.lblLastPlayer)
        Me.grpFlight.Controls.Add(Me.txtTarget)
        Me.grpFlight.Controls.Add(Me.lblTarget)
        Me.grpFlight.Controls.Add(Me.txtMissionTime)
        Me.grpFlight.Controls.Add(Me.lblMissionTime)
        Me.grpFlight.Controls.Add(Me.txtTOT)
        Me.grpFlight.Controls.Add(Me.lblTOT)
        Me.grpFlight.Controls.Add(Me.txtEvalFlag)
        Me.grpFlight.Controls.Add(Me.lblEvalFlag)
        Me.grpFlight.Controls.Add(Me.txtMissId)
        Me.grpFlight.Controls.Add(Me.lblMissId)
        Me.grpFlight.Controls.Add(Me.txtPrio)
        Me.grpFlight.Controls.Add(Me.lblPrio)
        Me.grpFlight.Controls.Add(Me.txtLastMove)
        Me.grpFlight.Controls.Add(Me.lblLastMove)
        Me.grpFlight.Controls.Add(Me.txtOldMission)
        Me.grpFlight.Controls.Add(Me.lblOldMission)
        Me.grpFlight.Controls.Add(Me.txtMission)
        Me.grpFlight.Controls.Add(Me.lblMission)
        Me.grpFlight.Controls.Add(Me.txtLastCombat)
        Me.grpFlight.Controls.Add(Me.txtNrLoadouts)
        Me.grpFlight.Controls.Add(Me.lblNrLoadouts)
        Me.grpFlight.Controls.Add(Me.lblLastCombat)
        Me.grpFlight.ForeColor = System.Drawing.Color.Black
        Me.grpFlight.Location = New System.Drawing.Point(12, 163)
        Me.grpFlight.Name = "grpFlight"
        Me.grpFlight.Size = New System.Drawing.Size(409, 179)
        Me.grpFlight.TabIndex = 54
        Me.grpFlight.TabStop = False
        Me.grpFlight.Text = "Flight Page"
        '
        'lblSquadron
        '
        Me.lblSquadron.AutoSize = True
        Me.lblSquadron.Location = New System.Drawing.Point(291, 93)
        Me.lblSquadron.Name = "lblSquadron"
        Me.lblSquadron.Size = New System.Drawing.Size(56, 13)
        Me.lblSquadron.TabIndex = 82
        Me.lblSquadron.Text = "Squadron:"
        '
        'lblPackage
        '
        Me.lblPackage.AutoSize = True
        Me.lblPackage.Location = New System.Drawing.Point(24, 141)
        Me.lblPackage.Name = "lblPackage"
        Me.lblPackage.Size = New System.Drawing.Size(53, 13)
        Me.lblPackage.TabIndex = 81
        Me.lblPackage.Text = "Package:"
        '
        'txtSquadron
        '
        Me.txtSquadron.Enabled = False
        Me.txtSquadron.Location = New System.Drawing.Point(353, 90)
        Me.txtSquadron.Name = "txtSquadron"
        Me.txtSquadron.Size = New System.Drawing.Size(47, 20)
        Me.txtSquadron.TabIndex = 80
        '
        'txtPackage
        '
        Me.txtPackage.Enabled = False
        Me.txtPackage.Location = New System.Drawing.Point(77, 138)
        Me.txtPackage.Name = "txtPackage"
        Me.txtPackage.Size = New System.Drawing.Size(47, 20)
        Me.txtPackage.TabIndex = 78
        '
        'txtMissionCtx
        '
        Me.txtMissionCtx.Enabled = False
        Me.txtMissionCtx.Location = New System.Drawing.Point(77, 114)
        Me.txtMissionCtx.Name = "txtMissionCtx"
        Me.txtMissionCtx.Size = New System.Drawing.Size(47, 20)
        Me.txtMissionCtx.TabIndex = 76
        '
        'lblMissCtx
        '
        Me.lblMissCtx.AutoSize = True
        Me.lblMissCtx.Location = New System.Drawing.Point(24, 117)
        Me.lblMissCtx.Name = "lblMissCtx"
        Me.lblMissCtx.Size = New System.Drawing.Size(49, 13)
        Me.lblMissCtx.TabIndex = 75
        Me.lblMissCtx.Text = "Miss Ctx:"
        '
        'txtRequester
        '
        Me.txtRequester.Enabled = False
        Me.txtRequester.Location = New System.Drawing.Point(353, 66)
        Me.txtRequester.Name = "txtRequester"
        Me.txtRequester.Size = New System.Drawing.Size(47, 20)
        Me.txtRequester.TabIndex = 74
        '
        'lblRequester
        '
        Me.lblRequester.AutoSize = True
        Me.lblRequester.Location = New System.Drawing.Point(291, 69)
        Me.lblRequester.Name = "lblRequester"
        Me.lblRequester.Size = New System.Drawing.Size(59, 13)
        Me.lblRequester.TabIndex = 73
        Me.lblRequester.Text = "Requester:"
        '
        'txtLastPlayer
        '
        Me.txtLastPlayer.Enabled = False
        Me.txtLastPlayer.Location = New System.Drawing.Point(353, 42)
        Me.txtLastPlayer.Name = "txtLastPlayer"
        Me.txtLastPlayer.Size = New System.Drawing.Size(47, 20)
        Me.txtLastPlayer.TabIndex = 72
        '
        'lblLastPlayer
        '
        Me.lblLastPlayer.AutoSize = True
        Me.lblLastPlayer.Location = New System.Drawing.Point(290, 45)
        Me.lblLastPlayer.Name = "lblLastPlayer"
        Me.lblLastPlayer.Size = New System.Drawing.Size(59, 13)
        Me.lblLastPlayer.TabIndex = 71
        Me.lblLastPlayer.Text = "LastPlayer:"
        '
        'txtTarget
        '
        Me.txtTarget.Enabled = False
        Me.txtTarget.Location = New System.Drawing.Point(215, 66)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(47, 20)
        Me.txtTarget.TabIndex = 68
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(172, 69)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(41, 13)
        Me.lblTarget.TabIndex = 67
        Me.lblTarget.Text = "Target:"
        '
        'txtMissionTime
        '
        Me.txtMissionTime.Enabled = False
        Me.txtMissionTime.Location = New System.Drawing.Point(77, 42)
        Me.txtMissionTime.Name = "txtMissionTime"
        Me.txtMissionTime.Size = New System.Drawing.Size(68, 20)
        Me.txtMissionTime.TabIndex = 66
        '
        'lblMissionTime
        '
        Me.lblMissionTime.AutoSize = True
        Me.lblMissionTime.Location = New System.Drawing.Point(4, 45)
        Me.lblMissionTime.Name = "lblMissionTime"
        Me.lblMissionTime.Size = New System.Drawing.Size(71, 13)
        Me.lblMissionTime.TabIndex = 65
        Me.lblMissionTime.Text = "Mission Time:"
        '
        'txtTOT
        '
        Me.txtTOT.Enabled = False
        Me.txtTOT.Location = New System.Drawing.Point(215, 42)
        Me.txtTOT.Name = "txtTOT"
        Me.txtTOT.Size = New System.Drawing.Size(68, 20)
        Me.txtTOT.TabIndex = 64
        '
        'lblTOT
        '
        Me.lblTOT.AutoSize = True
        Me.lblTOT.Location = New System.Drawing.Point(180, 45)
        Me.lblTOT.Name = "lblTOT"
        Me.lblTOT.Size = New System.Drawing.Size(32, 13)
        Me.lblTOT.TabIndex = 63
        Me.lblTOT.Text = "TOT:"
        '
        'txtEvalFlag
        '
        Me.txtEvalFlag.Enabled = False
        Me.txtEvalFlag.Location = New System.Drawing.Point(215, 138)
        Me.txtEvalFlag.Name = "txtEvalFlag"
        Me.txtEvalFlag.Size = New System.Drawing.Size(47, 20)
        Me.txtEvalFlag.TabIndex = 62
        '
        'lblEvalFlag
        '
        Me.lblEvalFlag.AutoSize = True
        Me.lblEvalFlag.Location = New System.Drawing.Point(161, 141)
        Me.lblEvalFlag.Name = "lblEvalFlag"
        Me.lblEvalFlag.Size = New System.Drawing.Size(51, 13)
        Me.lblEvalFlag.TabIndex = 61
        Me.lblEvalFlag.Text = "EvalFlag:"
        '
        'txtMissId
        '
        Me.txtMissId.Enabled = False
        Me.txtMissId.Location = New System.Drawing.Point(77, 90)
        Me.txtMissId.Name = "txtMissId"
        Me.txtMissId.Size = New System.Drawing.Size(47, 20)
        Me.txtMissId.TabIndex = 60
        '
        'lblMissId
        '
        Me.lblMissId.AutoSize = True
        Me.lblMissId.Location = New System.Drawing.Point(32, 93)
        Me.lblMissId.Name = "lblMissId"
        Me.lblMissId.Size = New System.Drawing.Size(43, 13)
        Me.lblMissId.TabIndex = 59
        Me.lblMissId.Text = "Miss Id:"
        '
        'txtPrio
        '
        Me.txtPrio.Enabled = False
        Me.txtPrio.Location = New System.Drawing.Point(215, 114)
        Me.txtPrio.Name = "txtPrio"
        Me.txtPrio.Size = New System.Drawing.Size(47, 20)
        Me.txtPrio.TabIndex = 58
        '
        'lblPrio
        '
        Me.lblPrio.AutoSize = True
        Me.lblPrio.Location = New System.Drawing.Point(184, 117)
        Me.lblPrio.Name = "lblPrio"
        Me.lblPrio.Size = New System.Drawing.Size(28, 13)
        Me.lblPrio.TabIndex = 57
        Me.lblPrio.Text = "Prio:"
        '
        'txtLastMove
        '
        Me.txtLastMove.Enabled = False
        Me.txtLastMove.Location = New System.Drawing.Point(215, 18)
        Me.txtLastMove.Name = "txtLastMove"
        Me.txtLastMove.Size = New System.Drawing.Size(68, 20)
        Me.txtLastMove.TabIndex = 54
        '
        'lblLastMove
        '
        Me.lblLastMove.AutoSize = True
        Me.lblLastMove.Location = New System.Drawing.Point(152, 20)
        Me.lblLastMove.Name = "lblLastMove"
        Me.lblLastMove.Size = New System.Drawing.Size(60, 13)
        Me.lblLastMove.TabIndex = 53
        Me.lblLastMove.Text = "Last Move:"
        '
        'txtOldMission
        '
        Me.txtOldMission.Enabled = False
        Me.txtOldMission.Location = New System.Drawing.Point(215, 90)
        Me.txtOldMission.Name = "txtOldMission"
        Me.txtOldMission.Size = New System.Drawing.Size(47, 20)
        Me.txtOldMission.TabIndex = 52
        '
        'lblOldMission
        '
        Me.lblOldMission.AutoSize = True
        Me.lblOldMission.Location = New System.Drawing.Point(148, 94)
        Me.lblOldMission.Name = "lblOldMission"
        Me.lblOldMission.Size = New System.Drawing.Size(64, 13)
        Me.lblOldMission.TabIndex = 51
        Me.lblOldMission.Text = "Old Mission:"
        '
        'txtMission
        '
        Me.txtMission.Enabled = False
        Me.txtMission.Location = New System.Drawing.Point(77, 66)
        Me.txtMission.Name = "txtMission"
        Me.txtMission.Size = New System.Drawing.Size(47, 20)
        Me.txtMission.TabIndex = 50
        '
        'lblMission
        '
        Me.lblMission.AutoSize = True
        Me.lblMission.Location = New System.Drawing.Point(29, 69)
        Me.lblMission.Name = "lblMission"
        Me.lblMission.Size = New System.Drawing.Size(45, 13)
        Me.lblMission.TabIndex = 49
        Me.lblMission.Text = "Mission:"
        '
        'txtLastCombat
        '
        Me.txtLastCombat.Enabled = False
        Me.txtLastCombat.Location = New System.Drawing.Point(77, 18)
        Me.txtLastCombat.Name = "txtLastCombat"
        Me.txtLastCombat.Size = New System.Drawing.Size(68, 20)
        Me.txtLastCombat.TabIndex = 48
        '
        'txtNrLoadouts
        '
        Me.txtNrLoadouts.Enabled = False
        Me.txtNrLoadouts.Location = New System.Drawing.Point(353, 18)
        Me.txtNrLoadouts.Name = "txtNrLoadouts"
        Me.txtNrLoadouts.Size = New System.Drawing.Size(47, 20)
        Me.txtNrLoadouts.TabIndex = 47
        '
        'lblNrLoadouts
        '
        Me.lblNrLoadouts.AutoSize = True
        Me.lblNrLoadouts.Location = New System.Drawing.Point(303, 20)
        Me.lblNrLoadouts.Name = "lblNrLoadouts"
        Me.lblNrLoadouts.Size = New System.Drawing.Size(48, 13)
        Me.lblNrLoadouts.TabIndex = 46
        Me.lblNrLoadouts.Text = "Nr Load:"
        '
        'lblLastCombat
        '
        Me.lblLastCombat.AutoSize = True
        Me.lblLastCombat.Location = New System.Drawing.Point(5, 20)
        Me.lblLastCombat.Name = "lblLastCombat"
        Me.lblLastCombat.Size = New System.Drawing.Size(69, 13)
        Me.lblLastCombat.TabIndex = 8
        Me.lblLastCombat.Text = "Last Combat:"
        '
        'grpUnitProperty
        '
        Me.grpUnitProperty.Controls.Add(Me.txtMoved)
        Me.grpUnitProperty.Controls.Add(Me.lblMoved)
        Me.grpUnitProperty.Controls.Add(Me.txtLosses)
        Me.grpUnitProperty.Controls.Add(Me.lblTactic_Val)
        Me.grpUnitProperty.Controls.Add(Me.lblTactic)
        Me.grpUnitProperty.Controls.Add(Me.lblLosses)
        Me.grpUnitProperty.Controls.Add(Me.numTactic)
        Me.grpUnitProperty.Controls.Add(Me.txtRoster)
        Me.grpUnitProperty.Controls.Add(Me.lblRoster)
        Me.grpUnitProperty.Controls.Add(Me.txtTargetId)
        Me.grpUnitProperty.Controls.Add(Me.txtReinf)
        Me.grpUnitProperty.Controls.Add(Me.lblReinf)
        Me.grpUnitProperty.Controls.Add(Me.lblTargetId)
        Me.grpUnitProperty.Controls.Add(Me.txtLastTime)
        Me.grpUnitProperty.Controls.Add(Me.lblLastTime)
        Me.grpUnitProperty.Controls.Add(Me.txtDestX)
        Me.grpUnitProperty.Controls.Add(Me.txtDestY)
        Me.grpUnitProperty.Controls.Add(Me.lblDestY)
        Me.grpUnitProperty.Controls.Add(Me.lblDestX)
        Me.grpUnitProperty.Controls.Add(Me.txtCargoId)
        Me.grpUnitProperty.Controls.Add(Me.lblCargoId)
        Me.grpUnitProperty.Controls.Add(Me.txtWpts)
        Me.grpUnitProperty.Controls.Add(Me.lblWpts)
        Me.grpUnitProperty.Controls.Add(Me.txtUnitName)
        Me.grpUnitProperty.Controls.Add(Me.lblUnitName)
        Me.grpUnitProperty.ForeColor = System.Drawing.Color.Black
        Me.grpUnitProperty.Location = New System.Drawing.Point(12, 11)
        Me.grpUnitProperty.Name = "grpUnitProperty"
        Me.grpUnitProperty.Size = New System.Drawing.Size(409, 147)
        Me.grpUnitProperty.TabIndex = 55
        Me.grpUnitProperty.TabStop = False
        Me.grpUnitProperty.Text = "Unit Property"
        '
        'txtMoved
        '
        Me.txtMoved.Enabled = False
        Me.txtMoved.Location = New System.Drawing.Point(307, 67)
        Me.txtMoved.Name = "txtMoved"
        Me.txtMoved.Size = New System.Drawing.Size(47, 20)
        Me.txtMoved.TabIndex = 60
        '
        'lblMoved
        '
        Me.lblMoved.AutoSize = True
        Me.lblMoved.Location = New System.Drawing.Point(263, 70)
        Me.lblMoved.Name = "lblMoved"
        Me.lblMoved.Size = New System.Drawing.Size(43, 13)
        Me.lblMoved.TabIndex = 59
        Me.lblMoved.Text = "Moved:"
        '
        'txtLosses
        '
        Me.txtLosses.Location = New System.Drawing.Point(62, 91)
        Me.txtLosses.Name = "txtLosses"
        Me.txtLosses.Size = New System.Drawing.Size(47, 20)
        Me.txtLosses.TabIndex = 57
        '
        'lblTactic_Val
        '
        Me.lblTactic_Val.AutoSize = True
        Me.lblTactic_Val.Location = New System.Drawing.Point(254, 122)
        Me.lblTactic_Val.Name = "lblTactic_Val"
        Me.lblTactic_Val.Size = New System.Drawing.Size(58, 13)
        Me.lblTactic_Val.TabIndex = 26
        Me.lblTactic_Val.Text = "Tactic_Val"
        '
        'lblTactic
        '
        Me.lblTactic.AutoSize = True
        Me.lblTactic.Location = New System.Drawing.Point(170, 122)
        Me.lblTactic.Name = "lblTactic"
        Me.lblTactic.Size = New System.Drawing.Size(37, 13)
        Me.lblTactic.TabIndex = 25
        Me.lblTactic.Text = "Tactic"
        '
        'lblLosses
        '
        Me.lblLosses.AutoSize = True
        Me.lblLosses.Location = New System.Drawing.Point(17, 94)
        Me.lblLosses.Name = "lblLosses"
        Me.lblLosses.Size = New System.Drawing.Size(43, 13)
        Me.lblLosses.TabIndex = 56
        Me.lblLosses.Text = "Losses:"
        '
        'numTactic
        '
        Me.numTactic.Location = New System.Drawing.Point(213, 119)
        Me.numTactic.Maximum = New Decimal(New Integer() {34, 0, 0, 0})
        Me.numTactic.Name = "numTactic"
        Me.numTactic.Size = New System.Drawing.Size(39, 20)
        Me.numTactic.TabIndex = 24
        Me.numTactic.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtRoster
        '
        Me.txtRoster.Enabled = False
        Me.txtRoster.Location = New System.Drawing.Point(47, 119)
        Me.txtRoster.Name = "txtRoster"
        Me.txtRoster.Size = New System.Drawing.Size(118, 20)
        Me.txtRoster.TabIndex = 17
        '
        'lblRoster
        '
        Me.lblRoster.AutoSize = True
        Me.lblRoster.Location = New System.Drawing.Point(5, 122)
        Me.lblRoster.Name = "lblRoster"
        Me.lblRoster.Size = New System.Drawing.Size(41, 13)
        Me.lblRoster.TabIndex = 16
        Me.lblRoster.Text = "Roster:"
        '
        'txtTargetId
        '
        Me.txtTargetId.Location = New System.Drawing.Point(307, 18)
        Me.txtTargetId.Name = "txtTargetId"
        Me.txtTargetId.Size = New System.Drawing.Size(47, 20)
        Me.txtTargetId.TabIndex = 55
        '
        'txtReinf
        '
        Me.txtReinf.Enabled = False
        Me.txtReinf.Location = New System.Drawing.Point(307, 43)
        Me.txtReinf.Name = "txtReinf"
        Me.txtReinf.Size = New System.Drawing.Size(47, 20)
        Me.txtReinf.TabIndex = 54
        '
        'lblReinf
        '
        Me.lblReinf.AutoSize = True
        Me.lblReinf.Location = New System.Drawing.Point(271, 46)
        Me.lblReinf.Name = "lblReinf"
        Me.lblReinf.Size = New System.Drawing.Size(35, 13)
        Me.lblReinf.TabIndex = 53
        Me.lblReinf.Text = "Reinf:"
        '
        'lblTargetId
        '
        Me.lblTargetId.AutoSize = True
        Me.lblTargetId.Location = New System.Drawing.Point(266, 21)
        Me.lblTargetId.Name = "lblTargetId"
        Me.lblTargetId.Size = New System.Drawing.Size(40, 13)
        Me.lblTargetId.TabIndex = 52
        Me.lblTargetId.Text = "Tgt ID:"
        '
        'txtLastTime
        '
        Me.txtLastTime.Enabled = False
        Me.txtLastTime.Location = New System.Drawing.Point(62, 67)
        Me.txtLastTime.Name = "txtLastTime"
        Me.txtLastTime.Size = New System.Drawing.Size(68, 20)
        Me.txtLastTime.TabIndex = 51
        '
        'lblLastTime
        '
        Me.lblLastTime.AutoSize = True
        Me.lblLastTime.Location = New System.Drawing.Point(4, 70)
        Me.lblLastTime.Name = "lblLastTime"
        Me.lblLastTime.Size = New System.Drawing.Size(56, 13)
        Me.lblLastTime.TabIndex = 50
        Me.lblLastTime.Text = "Last Time:"
        '
        'txtDestX
        '
        Me.txtDestX.Location = New System.Drawing.Point(198, 42)
        Me.txtDestX.Name = "txtDestX"
        Me.txtDestX.Size = New System.Drawing.Size(47, 20)
        Me.txtDestX.TabIndex = 49
        '
        'txtDestY
        '
        Me.txtDestY.Location = New System.Drawing.Point(198, 66)
        Me.txtDestY.Name = "txtDestY"
        Me.txtDestY.Size = New System.Drawing.Size(47, 20)
        Me.txtDestY.TabIndex = 48
        '
        'lblDestY
        '
        Me.lblDestY.AutoSize = True
        Me.lblDestY.Location = New System.Drawing.Point(155, 69)
        Me.lblDestY.Name = "lblDestY"
        Me.lblDestY.Size = New System.Drawing.Size(42, 13)
        Me.lblDestY.TabIndex = 47
        Me.lblDestY.Text = "Dest Y:"
        '
        'lblDestX
        '
        Me.lblDestX.AutoSize = True
        Me.lblDestX.Location = New System.Drawing.Point(155, 45)
        Me.lblDestX.Name = "lblDestX"
        Me.lblDestX.Size = New System.Drawing.Size(42, 13)
        Me.lblDestX.TabIndex = 46
        Me.lblDestX.Text = "Dest X:"
        '
        'txtCargoId
        '
        Me.txtCargoId.Location = New System.Drawing.Point(62, 43)
        Me.txtCargoId.Name = "txtCargoId"
        Me.txtCargoId.Size = New System.Drawing.Size(47, 20)
        Me.txtCargoId.TabIndex = 41
        '
        'lblCargoId
        '
        Me.lblCargoId.AutoSize = True
        Me.lblCargoId.Location = New System.Drawing.Point(8, 45)
        Me.lblCargoId.Name = "lblCargoId"
        Me.lblCargoId.Size = New System.Drawing.Size(52, 13)
        Me.lblCargoId.TabIndex = 40
        Me.lblCargoId.Text = "Cargo ID:"
        '
        'txtWpts
        '
        Me.txtWpts.Enabled = False
        Me.txtWpts.Location = New System.Drawing.Point(198, 18)
        Me.txtWpts.Name = "txtWpts"
        Me.txtWpts.Size = New System.Drawing.Size(47, 20)
        Me.txtWpts.TabIndex = 39
        '
        'lblWpts
        '
        Me.lblWpts.AutoSize = True
        Me.lblWpts.Location = New System.Drawing.Point(162, 20)
        Me.lblWpts.Name = "lblWpts"
        Me.lblWpts.Size = New System.Drawing.Size(35, 13)
        Me.lblWpts.TabIndex = 38
        Me.lblWpts.Text = "Wpts:"
        '
        'txtUnitName
        '
        Me.txtUnitName.Enabled = False
        Me.txtUnitName.Location = New System.Drawing.Point(62, 19)
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.Size = New System.Drawing.Size(47, 20)
        Me.txtUnitName.TabIndex = 37
        '
        'lblUnitName
        '
        Me.lblUnitName.AutoSize = True
        Me.lblUnitName.Location = New System.Drawing.Point(22, 20)
        Me.lblUnitName.Name = "lblUnitName"
        Me.lblUnitName.Size = New System.Drawing.Size(38, 13)
        Me.lblUnitName.TabIndex = 36
        Me.lblUnitName.Text = "Name:"
        '
        'fclsAdvFltOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 380)
        Me.Controls.Add(Me.grpUnitProperty)
        Me.Controls.Add(Me.grpFlight)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpBaseObj)
        Me.Controls.Add(Me.grpUnitFlags)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAdvFltOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Flight Options"
        Me.grpUnitFlags.ResumeLayout(False)
        Me.grpUnitFlags.PerformLayout()
        Me.grpBaseObj.ResumeLayout(False)
        Me.grpBaseObj.PerformLayout()
        Me.grpBaseFlags.ResumeLayout(False)
        Me.grpBaseFlags.PerformLayout()
        Me.grpFlight.ResumeLayout(False)
        Me.grpFlight.PerformLayout()
        Me.grpUnitProperty.ResumeLayout(False)
        Me.grpUnitProperty.PerformLayout()
        CType(Me.numTactic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpUnitFlags As System.Windows.Forms.GroupBox
    Friend WithEvents chbIaKill As System.Windows.Forms.CheckBox
    Friend WithEvents chbFired As System.Windows.Forms.CheckBox
    Friend WithEvents txtUnitFlags As System.Windows.Forms.TextBox
    Friend WithEvents chbHasPilots As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoAbort As System.Windows.Forms.CheckBox
    Friend WithEvents chbLocked As System.Windows.Forms.CheckBox
    Friend WithEvents chbDiverted As System.Windows.Forms.CheckBox
    Friend WithEvents chbFinal As System.Windows.Forms.CheckBox
    Friend WithEvents chbTempDest As System.Windows.Forms.CheckBox
    Friend WithEvents chbDetached As System.Windows.Forms.CheckBox
    Friend WithEvents chbTargeted As System.Windows.Forms.CheckBox
    Friend WithEvents chbInactive As System.Windows.Forms.CheckBox
    Friend WithEvents chbSupported As System.Windows.Forms.CheckBox
    Friend WithEvents chbRetreating As System.Windows.Forms.CheckBox
    Friend WithEvents chbFragmented As System.Windows.Forms.CheckBox
    Friend WithEvents chbLosses As System.Windows.Forms.CheckBox
    Friend WithEvents chbBroken As System.Windows.Forms.CheckBox
    Friend WithEvents chbCargo As System.Windows.Forms.CheckBox
    Friend WithEvents chbRefused As System.Windows.Forms.CheckBox
    Friend WithEvents chbCommando As System.Windows.Forms.CheckBox
    Friend WithEvents chbHumanCont As System.Windows.Forms.CheckBox
    Friend WithEvents chbEngaged As System.Windows.Forms.CheckBox
    Friend WithEvents chbOrdered As System.Windows.Forms.CheckBox
    Friend WithEvents chbB3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbCombat As System.Windows.Forms.CheckBox
    Friend WithEvents chbHasEcm As System.Windows.Forms.CheckBox
    Friend WithEvents chbMoving As System.Windows.Forms.CheckBox
    Friend WithEvents chbScripted As System.Windows.Forms.CheckBox
    Friend WithEvents chbNoPlan As System.Windows.Forms.CheckBox
    Friend WithEvents chbParent As System.Windows.Forms.CheckBox
    Friend WithEvents chbAssigned As System.Windows.Forms.CheckBox
    Friend WithEvents chbDead As System.Windows.Forms.CheckBox
    Friend WithEvents grpBaseObj As System.Windows.Forms.GroupBox
    Friend WithEvents grpBaseFlags As System.Windows.Forms.GroupBox
    Friend WithEvents txtBaseFlagVal As System.Windows.Forms.TextBox
    Friend WithEvents lblBaseFlagHex As System.Windows.Forms.Label
    Friend WithEvents chbBaseEmitting As System.Windows.Forms.CheckBox
    Friend WithEvents chbBaseJammed As System.Windows.Forms.CheckBox
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents txtFlightId As System.Windows.Forms.TextBox
    Friend WithEvents txtCampId As System.Windows.Forms.TextBox
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents lblCampId As System.Windows.Forms.Label
    Friend WithEvents txtSubType As System.Windows.Forms.TextBox
    Friend WithEvents lblSubType As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents lblDomain As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents txtClassId As System.Windows.Forms.TextBox
    Friend WithEvents lblClassId As System.Windows.Forms.Label
    Friend WithEvents lblFlightID As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents grpFlight As System.Windows.Forms.GroupBox
    Friend WithEvents txtSquadron As System.Windows.Forms.TextBox
    Friend WithEvents txtPackage As System.Windows.Forms.TextBox
    Friend WithEvents txtMissionCtx As System.Windows.Forms.TextBox
    Friend WithEvents lblMissCtx As System.Windows.Forms.Label
    Friend WithEvents txtRequester As System.Windows.Forms.TextBox
    Friend WithEvents lblRequester As System.Windows.Forms.Label
    Friend WithEvents txtLastPlayer As System.Windows.Forms.TextBox
    Friend WithEvents lblLastPlayer As System.Windows.Forms.Label
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents txtMissionTime As System.Windows.Forms.TextBox
    Friend WithEvents lblMissionTime As System.Windows.Forms.Label
    Friend WithEvents txtTOT As System.Windows.Forms.TextBox
    Friend WithEvents lblTOT As System.Windows.Forms.Label
    Friend WithEvents txtEvalFlag As System.Windows.Forms.TextBox
    Friend WithEvents lblEvalFlag As System.Windows.Forms.Label
    Friend WithEvents txtMissId As System.Windows.Forms.TextBox
    Friend WithEvents lblMissId As System.Windows.Forms.Label
    Friend WithEvents txtPrio As System.Windows.Forms.TextBox
    Friend WithEvents lblPrio As System.Windows.Forms.Label
    Friend WithEvents txtLastMove As System.Windows.Forms.TextBox
    Friend WithEvents lblLastMove As System.Windows.Forms.Label
    Friend WithEvents txtOldMission As System.Windows.Forms.TextBox
    Friend WithEvents lblOldMission As System.Windows.Forms.Label
    Friend WithEvents txtMission As System.Windows.Forms.TextBox
    Friend WithEvents lblMission As System.Windows.Forms.Label
    Friend WithEvents txtLastCombat As System.Windows.Forms.TextBox
    Friend WithEvents txtNrLoadouts As System.Windows.Forms.TextBox
    Friend WithEvents lblNrLoadouts As System.Windows.Forms.Label
    Friend WithEvents lblLastCombat As System.Windows.Forms.Label
    Friend WithEvents grpUnitProperty As System.Windows.Forms.GroupBox
    Friend WithEvents txtMoved As System.Windows.Forms.TextBox
    Friend WithEvents lblMoved As System.Windows.Forms.Label
    Friend WithEvents txtLosses As System.Windows.Forms.TextBox
    Friend WithEvents lblTactic_Val As System.Windows.Forms.Label
    Friend WithEvents lblTactic As System.Windows.Forms.Label
    Friend WithEvents lblLosses As System.Windows.Forms.Label
    Friend WithEvents numTactic As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRoster As System.Windows.Forms.TextBox
    Friend WithEvents lblRoster As System.Windows.Forms.Label
    Friend WithEvents txtTargetId As System.Windows.Forms.TextBox
    Friend WithEvents txtReinf As System.Windows.Forms.TextBox
    Friend WithEvents lblReinf As System.Windows.Forms.Label
    Friend WithEvents lblTargetId As System.Windows.Forms.Label
    Friend WithEvents txtLastTime As System.Windows.Forms.TextBox
    Friend WithEvents lblLastTime As System.Windows.Forms.Label
    Friend WithEvents txtDestX As System.Windows.Forms.TextBox
    Friend WithEvents txtDestY As System.Windows.Forms.TextBox
    Friend WithEvents lblDestY As System.Windows.Forms.Label
    Friend WithEvents lblDestX As System.Windows.Forms.Label
    Friend WithEvents txtCargoId As System.Windows.Forms.TextBox
    Friend WithEvents lblCargoId As System.Windows.Forms.Label
    Friend WithEvents txtWpts As System.Windows.Forms.TextBox
    Friend WithEvents lblWpts As System.Windows.Forms.Label
    Friend WithEvents txtUnitName As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitName As System.Windows.Forms.Label
    Friend WithEvents lblPackage As System.Windows.Forms.Label
    Friend WithEvents lblSquadron As System.Windows.Forms.Label
End Class
End Namespace
