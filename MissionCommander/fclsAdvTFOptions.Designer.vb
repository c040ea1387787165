Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAdvTFOptions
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
        Me.grpUnitProperty = New System.Windows.Forms.GroupBox()
        Me.txtMoved = New System.Windows.Forms.TextBox()
        Me.lblMoved = New System.Windows.Forms.Label()
        Me.txtLosses = New System.Windows.Forms.TextBox()
        Me.lblTactic_Val = New System.Windows.Forms.Label()
        Me.lblTactic = New System.Windows.Forms.Label()
        Me.lblLosses = New System.Windows.Forms.Label()
        Me.numTactic = New System.Windows.Forms.NumericUpDown()
        Me.txtTargetId = New System.Windows.Forms.TextBox()
        Me.txtReinf = New System.Windows.Forms.TextBox()
        Me.lblReinf = New System.Windows.Forms.Label()
        Me.lblTargetId = New System.Windows.Forms.Label()
        Me.txtDestX = New System.Windows.Forms.TextBox()
        Me.txtDestY = New System.Windows.Forms.TextBox()
        Me.lblDestY = New System.Windows.Forms.Label()
        Me.lblDestX = New System.Windows.Forms.Label()
        Me.txtCurrWpt = New System.Windows.Forms.TextBox()
        Me.txtWpts = New System.Windows.Forms.TextBox()
        Me.lblWpts = New System.Windows.Forms.Label()
        Me.lblCurrWpt = New System.Windows.Forms.Label()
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
        Me.txtBattalionId = New System.Windows.Forms.TextBox()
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.txtCargoId = New System.Windows.Forms.TextBox()
        Me.lblCargoId = New System.Windows.Forms.Label()
        Me.txtLastTime = New System.Windows.Forms.TextBox()
        Me.lblLastTime = New System.Windows.Forms.Label()
        Me.grpUnitProperty.SuspendLayout()
        CType(Me.numTactic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUnitFlags.SuspendLayout()
        Me.grpBaseObj.SuspendLayout()
        Me.grpBaseFlags.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpUnitProperty
        '
        Me.grpUnitProperty.Controls.Add(Me.txtLastTime)
        Me.grpUnitProperty.Controls.Add(Me.lblLastTime)
        Me.grpUnitProperty.Controls.Add(Me.txtCargoId)
        Me.grpUnitProperty.Controls.Add(Me.lblCargoId)
        Me.grpUnitProperty.Controls.Add(Me.txtMoved)
        Me.grpUnitProperty.Controls.Add(Me.lblMoved)
        Me.grpUnitProperty.Controls.Add(Me.txtLosses)
        Me.grpUnitProperty.Controls.Add(Me.lblTactic_Val)
        Me.grpUnitProperty.Controls.Add(Me.lblTactic)
        Me.grpUnitProperty.Controls.Add(Me.lblLosses)
        Me.grpUnitProperty.Controls.Add(Me.numTactic)
        Me.grpUnitProperty.Controls.Add(Me.txtTargetId)
        Me.grpUnitProperty.Controls.Add(Me.txtReinf)
        Me.grpUnitProperty.Controls.Add(Me.lblReinf)
        Me.grpUnitProperty.Controls.Add(Me.lblTargetId)
        Me.grpUnitProperty.Controls.Add(Me.txtDestX)
        Me.grpUnitProperty.Controls.Add(Me.txtDestY)
        Me.grpUnitProperty.Controls.Add(Me.lblDestY)
        Me.grpUnitProperty.Controls.Add(Me.lblDestX)
        Me.grpUnitProperty.Controls.Add(Me.txtCurrWpt)
        Me.grpUnitProperty.Controls.Add(Me.txtWpts)
        Me.grpUnitProperty.Controls.Add(Me.lblWpts)
        Me.grpUnitProperty.Controls.Add(Me.lblCurrWpt)
        Me.grpUnitProperty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUnitProperty.ForeColor = System.Drawing.Color.Black
        Me.grpUnitProperty.Location = New System.Drawing.Point(12, 12)
        Me.grpUnitProperty.Name = "grpUnitProperty"
        Me.grpUnitProperty.Size = New System.Drawing.Size(380, 210)
        Me.grpUnitProperty.TabIndex = 36
        Me.grpUnitProperty.TabStop = False
        Me.grpUnitProperty.Text = "Unit Property"
        '
        'txtMoved
        '
        Me.txtMoved.Location = New System.Drawing.Point(309, 71)
        Me.txtMoved.Name = "txtMoved"
        Me.txtMoved.Size = New System.Drawing.Size(47, 20)
        Me.txtMoved.TabIndex = 60
        '
        'lblMoved
        '
        Me.lblMoved.AutoSize = True
        Me.lblMoved.Location = New System.Drawing.Point(268, 74)
        Me.lblMoved.Name = "lblMoved"
        Me.lblMoved.Size = New System.Drawing.Size(42, 14)
        Me.lblMoved.TabIndex = 59
        Me.lblMoved.Text = "Moved:"
        Me.lblMoved.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLosses
        '
        Me.txtLosses.Location = New System.Drawing.Point(59, 45)
        Me.txtLosses.Name = "txtLosses"
        Me.txtLosses.Size = New System.Drawing.Size(47, 20)
        Me.txtLosses.TabIndex = 57
        '
        'lblTactic_Val
        '
        Me.lblTactic_Val.AutoSize = True
        Me.lblTactic_Val.Location = New System.Drawing.Point(56, 120)
        Me.lblTactic_Val.Name = "lblTactic_Val"
        Me.lblTactic_Val.Size = New System.Drawing.Size(58, 14)
        Me.lblTactic_Val.TabIndex = 26
        Me.lblTactic_Val.Text = "Tactic_Val"
        '
        'lblTactic
        '
        Me.lblTactic.AutoSize = True
        Me.lblTactic.Location = New System.Drawing.Point(17, 99)
        Me.lblTactic.Name = "lblTactic"
        Me.lblTactic.Size = New System.Drawing.Size(39, 14)
        Me.lblTactic.TabIndex = 25
        Me.lblTactic.Text = "Tactic:"
        Me.lblTactic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLosses
        '
        Me.lblLosses.AutoSize = True
        Me.lblLosses.Location = New System.Drawing.Point(15, 48)
        Me.lblLosses.Name = "lblLosses"
        Me.lblLosses.Size = New System.Drawing.Size(46, 14)
        Me.lblLosses.TabIndex = 56
        Me.lblLosses.Text = "Losses:"
        Me.lblLosses.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numTactic
        '
        Me.numTactic.Enabled = False
        Me.numTactic.Location = New System.Drawing.Point(59, 97)
        Me.numTactic.Maximum = New Decimal(New Integer() {34, 0, 0, 0})
        Me.numTactic.Name = "numTactic"
        Me.numTactic.Size = New System.Drawing.Size(47, 20)
        Me.numTactic.TabIndex = 24
        Me.numTactic.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtTargetId
        '
        Me.txtTargetId.Location = New System.Drawing.Point(59, 71)
        Me.txtTargetId.Name = "txtTargetId"
        Me.txtTargetId.Size = New System.Drawing.Size(47, 20)
        Me.txtTargetId.TabIndex = 55
        '
        'txtReinf
        '
        Me.txtReinf.Location = New System.Drawing.Point(309, 45)
        Me.txtReinf.Name = "txtReinf"
        Me.txtReinf.Size = New System.Drawing.Size(47, 20)
        Me.txtReinf.TabIndex = 54
        '
        'lblReinf
        '
        Me.lblReinf.AutoSize = True
        Me.lblReinf.Location = New System.Drawing.Point(275, 48)
        Me.lblReinf.Name = "lblReinf"
        Me.lblReinf.Size = New System.Drawing.Size(35, 14)
        Me.lblReinf.TabIndex = 53
        Me.lblReinf.Text = "Reinf:"
        Me.lblReinf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTargetId
        '
        Me.lblTargetId.AutoSize = True
        Me.lblTargetId.Location = New System.Drawing.Point(23, 74)
        Me.lblTargetId.Name = "lblTargetId"
        Me.lblTargetId.Size = New System.Drawing.Size(37, 14)
        Me.lblTargetId.TabIndex = 52
        Me.lblTargetId.Text = "Tgt ID:"
        Me.lblTargetId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDestX
        '
        Me.txtDestX.Location = New System.Drawing.Point(198, 45)
        Me.txtDestX.Name = "txtDestX"
        Me.txtDestX.Size = New System.Drawing.Size(47, 20)
        Me.txtDestX.TabIndex = 49
        '
        'txtDestY
        '
        Me.txtDestY.Location = New System.Drawing.Point(198, 71)
        Me.txtDestY.Name = "txtDestY"
        Me.txtDestY.Size = New System.Drawing.Size(47, 20)
        Me.txtDestY.TabIndex = 48
        '
        'lblDestY
        '
        Me.lblDestY.AutoSize = True
        Me.lblDestY.Location = New System.Drawing.Point(156, 74)
        Me.lblDestY.Name = "lblDestY"
        Me.lblDestY.Size = New System.Drawing.Size(43, 14)
        Me.lblDestY.TabIndex = 47
        Me.lblDestY.Text = "Dest Y:"
        Me.lblDestY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDestX
        '
        Me.lblDestX.AutoSize = True
        Me.lblDestX.Location = New System.Drawing.Point(157, 48)
        Me.lblDestX.Name = "lblDestX"
        Me.lblDestX.Size = New System.Drawing.Size(42, 14)
        Me.lblDestX.TabIndex = 46
        Me.lblDestX.Text = "Dest X:"
        Me.lblDestX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCurrWpt
        '
        Me.txtCurrWpt.Enabled = False
        Me.txtCurrWpt.Location = New System.Drawing.Point(309, 19)
        Me.txtCurrWpt.Name = "txtCurrWpt"
        Me.txtCurrWpt.Size = New System.Drawing.Size(47, 20)
        Me.txtCurrWpt.TabIndex = 42
        '
        'txtWpts
        '
        Me.txtWpts.Enabled = False
        Me.txtWpts.Location = New System.Drawing.Point(198, 19)
        Me.txtWpts.Name = "txtWpts"
        Me.txtWpts.Size = New System.Drawing.Size(47, 20)
        Me.txtWpts.TabIndex = 39
        '
        'lblWpts
        '
        Me.lblWpts.AutoSize = True
        Me.lblWpts.Location = New System.Drawing.Point(164, 22)
        Me.lblWpts.Name = "lblWpts"
        Me.lblWpts.Size = New System.Drawing.Size(35, 14)
        Me.lblWpts.TabIndex = 38
        Me.lblWpts.Text = "Wpts:"
        Me.lblWpts.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCurrWpt
        '
        Me.lblCurrWpt.AutoSize = True
        Me.lblCurrWpt.Location = New System.Drawing.Point(260, 22)
        Me.lblCurrWpt.Name = "lblCurrWpt"
        Me.lblCurrWpt.Size = New System.Drawing.Size(50, 14)
        Me.lblCurrWpt.TabIndex = 2
        Me.lblCurrWpt.Text = "CurrWpt:"
        Me.lblCurrWpt.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.grpUnitFlags.Location = New System.Drawing.Point(398, 12)
        Me.grpUnitFlags.Name = "grpUnitFlags"
        Me.grpUnitFlags.Size = New System.Drawing.Size(395, 210)
        Me.grpUnitFlags.TabIndex = 20
        Me.grpUnitFlags.TabStop = False
        Me.grpUnitFlags.Text = "Unit Flags"
        '
        'chbIaKill
        '
        Me.chbIaKill.AutoSize = True
        Me.chbIaKill.Location = New System.Drawing.Point(301, 134)
        Me.chbIaKill.Name = "chbIaKill"
        Me.chbIaKill.Size = New System.Drawing.Size(61, 20)
        Me.chbIaKill.TabIndex = 30
        Me.chbIaKill.Text = "IA Kill"
        Me.chbIaKill.UseVisualStyleBackColor = True
        '
        'chbFired
        '
        Me.chbFired.AutoSize = True
        Me.chbFired.Location = New System.Drawing.Point(301, 88)
        Me.chbFired.Name = "chbFired"
        Me.chbFired.Size = New System.Drawing.Size(56, 20)
        Me.chbFired.TabIndex = 29
        Me.chbFired.Text = "Fired"
        Me.chbFired.UseVisualStyleBackColor = True
        '
        'txtUnitFlags
        '
        Me.txtUnitFlags.Enabled = False
        Me.txtUnitFlags.Location = New System.Drawing.Point(301, 178)
        Me.txtUnitFlags.Name = "txtUnitFlags"
        Me.txtUnitFlags.Size = New System.Drawing.Size(86, 22)
        Me.txtUnitFlags.TabIndex = 61
        '
        'chbHasPilots
        '
        Me.chbHasPilots.AutoSize = True
        Me.chbHasPilots.Location = New System.Drawing.Point(301, 42)
        Me.chbHasPilots.Name = "chbHasPilots"
        Me.chbHasPilots.Size = New System.Drawing.Size(87, 20)
        Me.chbHasPilots.TabIndex = 28
        Me.chbHasPilots.Text = "Has Pilots"
        Me.chbHasPilots.UseVisualStyleBackColor = True
        '
        'chbNoAbort
        '
        Me.chbNoAbort.AutoSize = True
        Me.chbNoAbort.Location = New System.Drawing.Point(301, 157)
        Me.chbNoAbort.Name = "chbNoAbort"
        Me.chbNoAbort.Size = New System.Drawing.Size(78, 20)
        Me.chbNoAbort.TabIndex = 27
        Me.chbNoAbort.Text = "No Abort"
        Me.chbNoAbort.UseVisualStyleBackColor = True
        '
        'chbLocked
        '
        Me.chbLocked.AutoSize = True
        Me.chbLocked.Location = New System.Drawing.Point(301, 111)
        Me.chbLocked.Name = "chbLocked"
        Me.chbLocked.Size = New System.Drawing.Size(69, 20)
        Me.chbLocked.TabIndex = 26
        Me.chbLocked.Text = "Locked"
        Me.chbLocked.UseVisualStyleBackColor = True
        '
        'chbDiverted
        '
        Me.chbDiverted.AutoSize = True
        Me.chbDiverted.Location = New System.Drawing.Point(301, 65)
        Me.chbDiverted.Name = "chbDiverted"
        Me.chbDiverted.Size = New System.Drawing.Size(73, 20)
        Me.chbDiverted.TabIndex = 25
        Me.chbDiverted.Text = "Diverted"
        Me.chbDiverted.UseVisualStyleBackColor = True
        '
        'chbFinal
        '
        Me.chbFinal.AutoSize = True
        Me.chbFinal.Location = New System.Drawing.Point(301, 19)
        Me.chbFinal.Name = "chbFinal"
        Me.chbFinal.Size = New System.Drawing.Size(55, 20)
        Me.chbFinal.TabIndex = 24
        Me.chbFinal.Text = "Final"
        Me.chbFinal.UseVisualStyleBackColor = True
        '
        'chbTempDest
        '
        Me.chbTempDest.AutoSize = True
        Me.chbTempDest.Location = New System.Drawing.Point(205, 180)
        Me.chbTempDest.Name = "chbTempDest"
        Me.chbTempDest.Size = New System.Drawing.Size(90, 20)
        Me.chbTempDest.TabIndex = 23
        Me.chbTempDest.Text = "Temp Dest"
        Me.chbTempDest.UseVisualStyleBackColor = True
        '
        'chbDetached
        '
        Me.chbDetached.AutoSize = True
        Me.chbDetached.Location = New System.Drawing.Point(205, 134)
        Me.chbDetached.Name = "chbDetached"
        Me.chbDetached.Size = New System.Drawing.Size(82, 20)
        Me.chbDetached.TabIndex = 22
        Me.chbDetached.Text = "Detached"
        Me.chbDetached.UseVisualStyleBackColor = True
        '
        'chbTargetted
        '
        Me.chbTargetted.AutoSize = True
        Me.chbTargetted.Location = New System.Drawing.Point(205, 88)
        Me.chbTargetted.Name = "chbTargetted"
        Me.chbTargetted.Size = New System.Drawing.Size(81, 20)
        Me.chbTargetted.TabIndex = 21
        Me.chbTargetted.Text = "Targetted"
        Me.chbTargetted.UseVisualStyleBackColor = True
        '
        'chbInactive
        '
        Me.chbInactive.AutoSize = True
        Me.chbInactive.Location = New System.Drawing.Point(205, 42)
        Me.chbInactive.Name = "chbInactive"
        Me.chbInactive.Size = New System.Drawing.Size(70, 20)
        Me.chbInactive.TabIndex = 20
        Me.chbInactive.Text = "Inactive"
        Me.chbInactive.UseVisualStyleBackColor = True
        '
        'chbSupported
        '
        Me.chbSupported.AutoSize = True
        Me.chbSupported.Location = New System.Drawing.Point(205, 157)
        Me.chbSupported.Name = "chbSupported"
        Me.chbSupported.Size = New System.Drawing.Size(86, 20)
        Me.chbSupported.TabIndex = 19
        Me.chbSupported.Text = "Supported"
        Me.chbSupported.UseVisualStyleBackColor = True
        '
        'chbRetreating
        '
        Me.chbRetreating.AutoSize = True
        Me.chbRetreating.Location = New System.Drawing.Point(205, 111)
        Me.chbRetreating.Name = "chbRetreating"
        Me.chbRetreating.Size = New System.Drawing.Size(86, 20)
        Me.chbRetreating.TabIndex = 18
        Me.chbRetreating.Text = "Retreating"
        Me.chbRetreating.UseVisualStyleBackColor = True
        '
        'chbFragmented
        '
        Me.chbFragmented.AutoSize = True
        Me.chbFragmented.Location = New System.Drawing.Point(205, 65)
        Me.chbFragmented.Name = "chbFragmented"
        Me.chbFragmented.Size = New System.Drawing.Size(96, 20)
        Me.chbFragmented.TabIndex = 17
        Me.chbFragmented.Text = "Fragmented"
        Me.chbFragmented.UseVisualStyleBackColor = True
        '
        'chbLosses
        '
        Me.chbLosses.AutoSize = True
        Me.chbLosses.Location = New System.Drawing.Point(205, 19)
        Me.chbLosses.Name = "chbLosses"
        Me.chbLosses.Size = New System.Drawing.Size(69, 20)
        Me.chbLosses.TabIndex = 16
        Me.chbLosses.Text = "Losses"
        Me.chbLosses.UseVisualStyleBackColor = True
        '
        'chbBroken
        '
        Me.chbBroken.AutoSize = True
        Me.chbBroken.Location = New System.Drawing.Point(113, 180)
        Me.chbBroken.Name = "chbBroken"
        Me.chbBroken.Size = New System.Drawing.Size(68, 20)
        Me.chbBroken.TabIndex = 15
        Me.chbBroken.Text = "Broken"
        Me.chbBroken.UseVisualStyleBackColor = True
        '
        'chbCargo
        '
        Me.chbCargo.AutoSize = True
        Me.chbCargo.Location = New System.Drawing.Point(113, 134)
        Me.chbCargo.Name = "chbCargo"
        Me.chbCargo.Size = New System.Drawing.Size(61, 20)
        Me.chbCargo.TabIndex = 14
        Me.chbCargo.Text = "Cargo"
        Me.chbCargo.UseVisualStyleBackColor = True
        '
        'chbRefused
        '
        Me.chbRefused.AutoSize = True
        Me.chbRefused.Location = New System.Drawing.Point(113, 88)
        Me.chbRefused.Name = "chbRefused"
        Me.chbRefused.Size = New System.Drawing.Size(74, 20)
        Me.chbRefused.TabIndex = 13
        Me.chbRefused.Text = "Refused"
        Me.chbRefused.UseVisualStyleBackColor = True
        '
        'chbCommando
        '
        Me.chbCommando.AutoSize = True
        Me.chbCommando.Location = New System.Drawing.Point(113, 42)
        Me.chbCommando.Name = "chbCommando"
        Me.chbCommando.Size = New System.Drawing.Size(93, 20)
        Me.chbCommando.TabIndex = 12
        Me.chbCommando.Text = "Commando"
        Me.chbCommando.UseVisualStyleBackColor = True
        '
        'chbHumanCont
        '
        Me.chbHumanCont.AutoSize = True
        Me.chbHumanCont.Location = New System.Drawing.Point(18, 180)
        Me.chbHumanCont.Name = "chbHumanCont"
        Me.chbHumanCont.Size = New System.Drawing.Size(99, 20)
        Me.chbHumanCont.TabIndex = 11
        Me.chbHumanCont.Text = "Human Cont"
        Me.chbHumanCont.UseVisualStyleBackColor = True
        '
        'chbEngaged
        '
        Me.chbEngaged.AutoSize = True
        Me.chbEngaged.Location = New System.Drawing.Point(18, 157)
        Me.chbEngaged.Name = "chbEngaged"
        Me.chbEngaged.Size = New System.Drawing.Size(78, 20)
        Me.chbEngaged.TabIndex = 10
        Me.chbEngaged.Text = "Engaged"
        Me.chbEngaged.UseVisualStyleBackColor = True
        '
        'chbOrdered
        '
        Me.chbOrdered.AutoSize = True
        Me.chbOrdered.Location = New System.Drawing.Point(18, 88)
        Me.chbOrdered.Name = "chbOrdered"
        Me.chbOrdered.Size = New System.Drawing.Size(73, 20)
        Me.chbOrdered.TabIndex = 9
        Me.chbOrdered.Text = "Ordered"
        Me.chbOrdered.UseVisualStyleBackColor = True
        '
        'chbB3
        '
        Me.chbB3.AutoSize = True
        Me.chbB3.Location = New System.Drawing.Point(18, 42)
        Me.chbB3.Name = "chbB3"
        Me.chbB3.Size = New System.Drawing.Size(43, 20)
        Me.chbB3.TabIndex = 8
        Me.chbB3.Text = "B3"
        Me.chbB3.UseVisualStyleBackColor = True
        '
        'chbCombat
        '
        Me.chbCombat.AutoSize = True
        Me.chbCombat.Location = New System.Drawing.Point(113, 157)
        Me.chbCombat.Name = "chbCombat"
        Me.chbCombat.Size = New System.Drawing.Size(72, 20)
        Me.chbCombat.TabIndex = 7
        Me.chbCombat.Text = "Combat"
        Me.chbCombat.UseVisualStyleBackColor = True
        '
        'chbHasEcm
        '
        Me.chbHasEcm.AutoSize = True
        Me.chbHasEcm.Location = New System.Drawing.Point(113, 111)
        Me.chbHasEcm.Name = "chbHasEcm"
        Me.chbHasEcm.Size = New System.Drawing.Size(83, 20)
        Me.chbHasEcm.TabIndex = 6
        Me.chbHasEcm.Text = "Has ECM"
        Me.chbHasEcm.UseVisualStyleBackColor = True
        '
        'chbMoving
        '
        Me.chbMoving.AutoSize = True
        Me.chbMoving.Location = New System.Drawing.Point(113, 65)
        Me.chbMoving.Name = "chbMoving"
        Me.chbMoving.Size = New System.Drawing.Size(67, 20)
        Me.chbMoving.TabIndex = 5
        Me.chbMoving.Text = "Moving"
        Me.chbMoving.UseVisualStyleBackColor = True
        '
        'chbScripted
        '
        Me.chbScripted.AutoSize = True
        Me.chbScripted.Location = New System.Drawing.Point(113, 19)
        Me.chbScripted.Name = "chbScripted"
        Me.chbScripted.Size = New System.Drawing.Size(75, 20)
        Me.chbScripted.TabIndex = 4
        Me.chbScripted.Text = "Scripted"
        Me.chbScripted.UseVisualStyleBackColor = True
        '
        'chbNoPlan
        '
        Me.chbNoPlan.AutoSize = True
        Me.chbNoPlan.Location = New System.Drawing.Point(18, 111)
        Me.chbNoPlan.Name = "chbNoPlan"
        Me.chbNoPlan.Size = New System.Drawing.Size(73, 20)
        Me.chbNoPlan.TabIndex = 3
        Me.chbNoPlan.Text = "No Plan"
        Me.chbNoPlan.UseVisualStyleBackColor = True
        '
        'chbParent
        '
        Me.chbParent.AutoSize = True
        Me.chbParent.Location = New System.Drawing.Point(18, 134)
        Me.chbParent.Name = "chbParent"
        Me.chbParent.Size = New System.Drawing.Size(65, 20)
        Me.chbParent.TabIndex = 2
        Me.chbParent.Text = "Parent"
        Me.chbParent.UseVisualStyleBackColor = True
        '
        'chbAssigned
        '
        Me.chbAssigned.AutoSize = True
        Me.chbAssigned.Location = New System.Drawing.Point(18, 65)
        Me.chbAssigned.Name = "chbAssigned"
        Me.chbAssigned.Size = New System.Drawing.Size(81, 20)
        Me.chbAssigned.TabIndex = 1
        Me.chbAssigned.Text = "Assigned"
        Me.chbAssigned.UseVisualStyleBackColor = True
        '
        'chbDead
        '
        Me.chbDead.AutoSize = True
        Me.chbDead.Location = New System.Drawing.Point(18, 19)
        Me.chbDead.Name = "chbDead"
        Me.chbDead.Size = New System.Drawing.Size(57, 20)
        Me.chbDead.TabIndex = 0
        Me.chbDead.Text = "Dead"
        Me.chbDead.UseVisualStyleBackColor = True
        '
        'grpBaseObj
        '
        Me.grpBaseObj.Controls.Add(Me.grpBaseFlags)
        Me.grpBaseObj.Controls.Add(Me.cboOwner)
        Me.grpBaseObj.Controls.Add(Me.txtBattalionId)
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
        Me.grpBaseObj.Location = New System.Drawing.Point(12, 228)
        Me.grpBaseObj.Name = "grpBaseObj"
        Me.grpBaseObj.Size = New System.Drawing.Size(380, 144)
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
        Me.grpBaseFlags.Location = New System.Drawing.Point(266, 13)
        Me.grpBaseFlags.Name = "grpBaseFlags"
        Me.grpBaseFlags.Size = New System.Drawing.Size(106, 118)
        Me.grpBaseFlags.TabIndex = 42
        Me.grpBaseFlags.TabStop = False
        Me.grpBaseFlags.Text = "Base Flags"
        '
        'txtBaseFlagVal
        '
        Me.txtBaseFlagVal.Location = New System.Drawing.Point(12, 63)
        Me.txtBaseFlagVal.Name = "txtBaseFlagVal"
        Me.txtBaseFlagVal.Size = New System.Drawing.Size(71, 20)
        Me.txtBaseFlagVal.TabIndex = 30
        '
        'lblBaseFlagHex
        '
        Me.lblBaseFlagHex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBaseFlagHex.Location = New System.Drawing.Point(12, 88)
        Me.lblBaseFlagHex.Name = "lblBaseFlagHex"
        Me.lblBaseFlagHex.Size = New System.Drawing.Size(71, 16)
        Me.lblBaseFlagHex.TabIndex = 28
        '
        'chbBaseEmitting
        '
        Me.chbBaseEmitting.Location = New System.Drawing.Point(15, 19)
        Me.chbBaseEmitting.Name = "chbBaseEmitting"
        Me.chbBaseEmitting.Size = New System.Drawing.Size(81, 17)
        Me.chbBaseEmitting.TabIndex = 26
        Me.chbBaseEmitting.Text = "Emitting"
        Me.chbBaseEmitting.UseVisualStyleBackColor = True
        '
        'chbBaseJammed
        '
        Me.chbBaseJammed.Location = New System.Drawing.Point(15, 42)
        Me.chbBaseJammed.Name = "chbBaseJammed"
        Me.chbBaseJammed.Size = New System.Drawing.Size(81, 17)
        Me.chbBaseJammed.TabIndex = 25
        Me.chbBaseJammed.Text = "Jammed"
        Me.chbBaseJammed.UseVisualStyleBackColor = True
        '
        'cboOwner
        '
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(55, 45)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(74, 22)
        Me.cboOwner.TabIndex = 41
        '
        'txtBattalionId
        '
        Me.txtBattalionId.Location = New System.Drawing.Point(55, 72)
        Me.txtBattalionId.Name = "txtBattalionId"
        Me.txtBattalionId.Size = New System.Drawing.Size(47, 20)
        Me.txtBattalionId.TabIndex = 34
        '
        'txtCampId
        '
        Me.txtCampId.Location = New System.Drawing.Point(191, 72)
        Me.txtCampId.Name = "txtCampId"
        Me.txtCampId.Size = New System.Drawing.Size(47, 20)
        Me.txtCampId.TabIndex = 33
        '
        'lblOwner
        '
        Me.lblOwner.Location = New System.Drawing.Point(12, 48)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(44, 14)
        Me.lblOwner.TabIndex = 40
        Me.lblOwner.Text = "Owner:"
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCampId
        '
        Me.lblCampId.Location = New System.Drawing.Point(141, 75)
        Me.lblCampId.Name = "lblCampId"
        Me.lblCampId.Size = New System.Drawing.Size(49, 14)
        Me.lblCampId.TabIndex = 32
        Me.lblCampId.Text = "Camp ID:"
        Me.lblCampId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSubType
        '
        Me.txtSubType.Enabled = False
        Me.txtSubType.Location = New System.Drawing.Point(191, 98)
        Me.txtSubType.Name = "txtSubType"
        Me.txtSubType.Size = New System.Drawing.Size(70, 20)
        Me.txtSubType.TabIndex = 39
        '
        'lblSubType
        '
        Me.lblSubType.Location = New System.Drawing.Point(134, 101)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(56, 14)
        Me.lblSubType.TabIndex = 38
        Me.lblSubType.Text = "Sub Type:"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDomain
        '
        Me.txtDomain.Enabled = False
        Me.txtDomain.Location = New System.Drawing.Point(190, 45)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(60, 20)
        Me.txtDomain.TabIndex = 37
        '
        'lblDomain
        '
        Me.lblDomain.Location = New System.Drawing.Point(144, 48)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(45, 14)
        Me.lblDomain.TabIndex = 36
        Me.lblDomain.Text = "Domain:"
        Me.lblDomain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtType
        '
        Me.txtType.Enabled = False
        Me.txtType.Location = New System.Drawing.Point(55, 98)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(70, 20)
        Me.txtType.TabIndex = 35
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(20, 101)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(34, 14)
        Me.lblType.TabIndex = 34
        Me.lblType.Text = "Type:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtClass
        '
        Me.txtClass.Enabled = False
        Me.txtClass.Location = New System.Drawing.Point(190, 19)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(60, 20)
        Me.txtClass.TabIndex = 33
        '
        'lblClass
        '
        Me.lblClass.Location = New System.Drawing.Point(152, 22)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(37, 14)
        Me.lblClass.TabIndex = 32
        Me.lblClass.Text = "Class:"
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtClassId
        '
        Me.txtClassId.Enabled = False
        Me.txtClassId.Location = New System.Drawing.Point(55, 19)
        Me.txtClassId.Name = "txtClassId"
        Me.txtClassId.Size = New System.Drawing.Size(47, 20)
        Me.txtClassId.TabIndex = 31
        '
        'lblClassId
        '
        Me.lblClassId.Location = New System.Drawing.Point(4, 22)
        Me.lblClassId.Name = "lblClassId"
        Me.lblClassId.Size = New System.Drawing.Size(49, 14)
        Me.lblClassId.TabIndex = 30
        Me.lblClassId.Text = "Class ID:"
        Me.lblClassId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBattalionID
        '
        Me.lblBattalionID.Location = New System.Drawing.Point(17, 75)
        Me.lblBattalionID.Name = "lblBattalionID"
        Me.lblBattalionID.Size = New System.Drawing.Size(34, 14)
        Me.lblBattalionID.TabIndex = 5
        Me.lblBattalionID.Text = "F4 ID:"
        Me.lblBattalionID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(637, 349)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(718, 349)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 38
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'txtCargoId
        '
        Me.txtCargoId.Location = New System.Drawing.Point(59, 19)
        Me.txtCargoId.Name = "txtCargoId"
        Me.txtCargoId.Size = New System.Drawing.Size(47, 20)
        Me.txtCargoId.TabIndex = 62
        '
        'lblCargoId
        '
        Me.lblCargoId.AutoSize = True
        Me.lblCargoId.Location = New System.Drawing.Point(10, 22)
        Me.lblCargoId.Name = "lblCargoId"
        Me.lblCargoId.Size = New System.Drawing.Size(51, 14)
        Me.lblCargoId.TabIndex = 61
        Me.lblCargoId.Text = "Cargo ID:"
        Me.lblCargoId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLastTime
        '
        Me.txtLastTime.Enabled = False
        Me.txtLastTime.Location = New System.Drawing.Point(198, 97)
        Me.txtLastTime.Name = "txtLastTime"
        Me.txtLastTime.Size = New System.Drawing.Size(68, 20)
        Me.txtLastTime.TabIndex = 64
        '
        'lblLastTime
        '
        Me.lblLastTime.AutoSize = True
        Me.lblLastTime.Location = New System.Drawing.Point(123, 100)
        Me.lblLastTime.Name = "lblLastTime"
        Me.lblLastTime.Size = New System.Drawing.Size(76, 14)
        Me.lblLastTime.TabIndex = 63
        Me.lblLastTime.Text = "Last Checked:"
        Me.lblLastTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fclsAdvTFOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(812, 389)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpBaseObj)
        Me.Controls.Add(Me.grpUnitFlags)
        Me.Controls.Add(Me.grpUnitProperty)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAdvTFOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Battalion Options"
        Me.grpUnitProperty.ResumeLayout(False)
        Me.grpUnitProperty.PerformLayout()
        CType(Me.numTactic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUnitFlags.ResumeLayout(False)
        Me.grpUnitFlags.PerformLayout()
        Me.grpBaseObj.ResumeLayout(False)
        Me.grpBaseObj.PerformLayout()
        Me.grpBaseFlags.ResumeLayout(False)
        Me.grpBaseFlags.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpUnitProperty As System.Windows.Forms.GroupBox
    Friend WithEvents txtMoved As System.Windows.Forms.TextBox
    Friend WithEvents lblMoved As System.Windows.Forms.Label
    Friend WithEvents txtLosses As System.Windows.Forms.TextBox
    Friend WithEvents lblTactic_Val As System.Windows.Forms.Label
    Friend WithEvents lblTactic As System.Windows.Forms.Label
    Friend WithEvents lblLosses As System.Windows.Forms.Label
    Friend WithEvents numTactic As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTargetId As System.Windows.Forms.TextBox
    Friend WithEvents txtReinf As System.Windows.Forms.TextBox
    Friend WithEvents lblReinf As System.Windows.Forms.Label
    Friend WithEvents lblTargetId As System.Windows.Forms.Label
    Friend WithEvents txtDestX As System.Windows.Forms.TextBox
    Friend WithEvents txtDestY As System.Windows.Forms.TextBox
    Friend WithEvents lblDestY As System.Windows.Forms.Label
    Friend WithEvents lblDestX As System.Windows.Forms.Label
    Friend WithEvents txtCurrWpt As System.Windows.Forms.TextBox
    Friend WithEvents txtWpts As System.Windows.Forms.TextBox
    Friend WithEvents lblWpts As System.Windows.Forms.Label
    Friend WithEvents lblCurrWpt As System.Windows.Forms.Label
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
    Friend WithEvents chbTargetted As System.Windows.Forms.CheckBox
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
    Friend WithEvents txtBattalionId As System.Windows.Forms.TextBox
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
    Friend WithEvents lblBattalionID As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents txtCargoId As System.Windows.Forms.TextBox
    Friend WithEvents lblCargoId As System.Windows.Forms.Label
    Friend WithEvents txtLastTime As System.Windows.Forms.TextBox
    Friend WithEvents lblLastTime As System.Windows.Forms.Label
End Class
End Namespace
