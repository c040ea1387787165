Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsTactics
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.numID = New System.Windows.Forms.NumericUpDown()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.numDomain = New System.Windows.Forms.NumericUpDown()
        Me.numUnitType = New System.Windows.Forms.NumericUpDown()
        Me.lblId = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.lblDomain = New System.Windows.Forms.Label()
        Me.lblUnitType = New System.Windows.Forms.Label()
        Me.lblMinRangeToDest = New System.Windows.Forms.Label()
        Me.numMinRangeToDest = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxRangeToDest = New System.Windows.Forms.Label()
        Me.numMaxRangeToDest = New System.Windows.Forms.NumericUpDown()
        Me.lblDistToFront = New System.Windows.Forms.Label()
        Me.numDistToFront = New System.Windows.Forms.NumericUpDown()
        Me.lblBroken = New System.Windows.Forms.Label()
        Me.numBroken = New System.Windows.Forms.NumericUpDown()
        Me.lblEngaged = New System.Windows.Forms.Label()
        Me.numEngaged = New System.Windows.Forms.NumericUpDown()
        Me.lblCombat = New System.Windows.Forms.Label()
        Me.numCombat = New System.Windows.Forms.NumericUpDown()
        Me.lblLosses = New System.Windows.Forms.Label()
        Me.numLosses = New System.Windows.Forms.NumericUpDown()
        Me.lblRetreating = New System.Windows.Forms.Label()
        Me.numRetreating = New System.Windows.Forms.NumericUpDown()
        Me.lblRole = New System.Windows.Forms.Label()
        Me.numRole = New System.Windows.Forms.NumericUpDown()
        Me.lblMinOdds = New System.Windows.Forms.Label()
        Me.numMinOdds = New System.Windows.Forms.NumericUpDown()
        Me.lblMarine = New System.Windows.Forms.Label()
        Me.numMarine = New System.Windows.Forms.NumericUpDown()
        Me.lblAirborne = New System.Windows.Forms.Label()
        Me.numAirborne = New System.Windows.Forms.NumericUpDown()
        Me.lblOwned = New System.Windows.Forms.Label()
        Me.numOwned = New System.Windows.Forms.NumericUpDown()
        Me.lblSpecial = New System.Windows.Forms.Label()
        Me.numSpecial = New System.Windows.Forms.NumericUpDown()
        Me.lblFormation = New System.Windows.Forms.Label()
        Me.numFormation = New System.Windows.Forms.NumericUpDown()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.numPriority = New System.Windows.Forms.NumericUpDown()
        Me.lblWeapons = New System.Windows.Forms.Label()
        Me.numWeapons = New System.Windows.Forms.NumericUpDown()
        Me.lblFuel = New System.Windows.Forms.Label()
        Me.numFuel = New System.Windows.Forms.NumericUpDown()
        Me.dgvTacAction = New System.Windows.Forms.DataGridView()
        Me.clmTacActionNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTacAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.numID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDomain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUnitType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinRangeToDest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaxRangeToDest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDistToFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBroken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEngaged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCombat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLosses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRetreating, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinOdds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMarine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAirborne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOwned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpecial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFormation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWeapons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFuel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTacAction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 426)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(742, 426)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'numID
        '
        Me.numID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numID.Location = New System.Drawing.Point(120, 21)
        Me.numID.Name = "numID"
        Me.numID.Size = New System.Drawing.Size(57, 26)
        Me.numID.TabIndex = 2
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(120, 53)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(361, 26)
        Me.txtName.TabIndex = 3
        '
        'cboTeam
        '
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Items.AddRange(New Object() {"Team 0", "Team 1", "Team 2", "Team 3", "Team 4", "Team 5", "Team 6", "Team 7", "Any Team"})
        Me.cboTeam.Location = New System.Drawing.Point(120, 85)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(121, 21)
        Me.cboTeam.TabIndex = 4
        '
        'numDomain
        '
        Me.numDomain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDomain.Location = New System.Drawing.Point(388, 112)
        Me.numDomain.Name = "numDomain"
        Me.numDomain.Size = New System.Drawing.Size(57, 26)
        Me.numDomain.TabIndex = 5
        '
        'numUnitType
        '
        Me.numUnitType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUnitType.Location = New System.Drawing.Point(388, 144)
        Me.numUnitType.Name = "numUnitType"
        Me.numUnitType.Size = New System.Drawing.Size(57, 26)
        Me.numUnitType.TabIndex = 6
        '
        'lblId
        '
        Me.lblId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId.Location = New System.Drawing.Point(36, 22)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(78, 23)
        Me.lblId.TabIndex = 7
        Me.lblId.Text = "ID"
        Me.lblId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(36, 54)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(78, 23)
        Me.lblName.TabIndex = 8
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTeam
        '
        Me.lblTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(36, 85)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(78, 23)
        Me.lblTeam.TabIndex = 9
        Me.lblTeam.Text = "Team"
        Me.lblTeam.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDomain
        '
        Me.lblDomain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDomain.Location = New System.Drawing.Point(304, 114)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(78, 23)
        Me.lblDomain.TabIndex = 10
        Me.lblDomain.Text = "Domain"
        Me.lblDomain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUnitType
        '
        Me.lblUnitType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitType.Location = New System.Drawing.Point(304, 146)
        Me.lblUnitType.Name = "lblUnitType"
        Me.lblUnitType.Size = New System.Drawing.Size(78, 23)
        Me.lblUnitType.TabIndex = 11
        Me.lblUnitType.Text = "Unit Type"
        Me.lblUnitType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMinRangeToDest
        '
        Me.lblMinRangeToDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinRangeToDest.Location = New System.Drawing.Point(308, 178)
        Me.lblMinRangeToDest.Name = "lblMinRangeToDest"
        Me.lblMinRangeToDest.Size = New System.Drawing.Size(74, 23)
        Me.lblMinRangeToDest.TabIndex = 13
        Me.lblMinRangeToDest.Text = "Min Rng to Dest"
        Me.lblMinRangeToDest.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numMinRangeToDest
        '
        Me.numMinRangeToDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinRangeToDest.Location = New System.Drawing.Point(388, 176)
        Me.numMinRangeToDest.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMinRangeToDest.Name = "numMinRangeToDest"
        Me.numMinRangeToDest.Size = New System.Drawing.Size(57, 26)
        Me.numMinRangeToDest.TabIndex = 12
        '
        'lblMaxRangeToDest
        '
        Me.lblMaxRangeToDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxRangeToDest.Location = New System.Drawing.Point(533, 178)
        Me.lblMaxRangeToDest.Name = "lblMaxRangeToDest"
        Me.lblMaxRangeToDest.Size = New System.Drawing.Size(141, 23)
        Me.lblMaxRangeToDest.TabIndex = 15
        Me.lblMaxRangeToDest.Text = "Max Rng to Dest"
        '
        'numMaxRangeToDest
        '
        Me.numMaxRangeToDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMaxRangeToDest.Location = New System.Drawing.Point(470, 176)
        Me.numMaxRangeToDest.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMaxRangeToDest.Name = "numMaxRangeToDest"
        Me.numMaxRangeToDest.Size = New System.Drawing.Size(57, 26)
        Me.numMaxRangeToDest.TabIndex = 14
        '
        'lblDistToFront
        '
        Me.lblDistToFront.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistToFront.Location = New System.Drawing.Point(285, 210)
        Me.lblDistToFront.Name = "lblDistToFront"
        Me.lblDistToFront.Size = New System.Drawing.Size(97, 23)
        Me.lblDistToFront.TabIndex = 17
        Me.lblDistToFront.Text = "Dist to Front"
        Me.lblDistToFront.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numDistToFront
        '
        Me.numDistToFront.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDistToFront.Location = New System.Drawing.Point(388, 208)
        Me.numDistToFront.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numDistToFront.Name = "numDistToFront"
        Me.numDistToFront.Size = New System.Drawing.Size(57, 26)
        Me.numDistToFront.TabIndex = 16
        '
        'lblBroken
        '
        Me.lblBroken.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBroken.Location = New System.Drawing.Point(296, 242)
        Me.lblBroken.Name = "lblBroken"
        Me.lblBroken.Size = New System.Drawing.Size(86, 23)
        Me.lblBroken.TabIndex = 19
        Me.lblBroken.Text = "Broken"
        Me.lblBroken.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numBroken
        '
        Me.numBroken.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numBroken.Location = New System.Drawing.Point(388, 240)
        Me.numBroken.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBroken.Name = "numBroken"
        Me.numBroken.Size = New System.Drawing.Size(57, 26)
        Me.numBroken.TabIndex = 18
        '
        'lblEngaged
        '
        Me.lblEngaged.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEngaged.Location = New System.Drawing.Point(296, 274)
        Me.lblEngaged.Name = "lblEngaged"
        Me.lblEngaged.Size = New System.Drawing.Size(86, 23)
        Me.lblEngaged.TabIndex = 21
        Me.lblEngaged.Text = "Engaged"
        Me.lblEngaged.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numEngaged
        '
        Me.numEngaged.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numEngaged.Location = New System.Drawing.Point(388, 272)
        Me.numEngaged.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numEngaged.Name = "numEngaged"
        Me.numEngaged.Size = New System.Drawing.Size(57, 26)
        Me.numEngaged.TabIndex = 20
        '
        'lblCombat
        '
        Me.lblCombat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCombat.Location = New System.Drawing.Point(296, 306)
        Me.lblCombat.Name = "lblCombat"
        Me.lblCombat.Size = New System.Drawing.Size(86, 23)
        Me.lblCombat.TabIndex = 23
        Me.lblCombat.Text = "Combat"
        Me.lblCombat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numCombat
        '
        Me.numCombat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCombat.Location = New System.Drawing.Point(388, 304)
        Me.numCombat.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numCombat.Name = "numCombat"
        Me.numCombat.Size = New System.Drawing.Size(57, 26)
        Me.numCombat.TabIndex = 22
        '
        'lblLosses
        '
        Me.lblLosses.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLosses.Location = New System.Drawing.Point(296, 338)
        Me.lblLosses.Name = "lblLosses"
        Me.lblLosses.Size = New System.Drawing.Size(86, 23)
        Me.lblLosses.TabIndex = 25
        Me.lblLosses.Text = "Losses"
        Me.lblLosses.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numLosses
        '
        Me.numLosses.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLosses.Location = New System.Drawing.Point(388, 336)
        Me.numLosses.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numLosses.Name = "numLosses"
        Me.numLosses.Size = New System.Drawing.Size(57, 26)
        Me.numLosses.TabIndex = 24
        '
        'lblRetreating
        '
        Me.lblRetreating.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetreating.Location = New System.Drawing.Point(296, 370)
        Me.lblRetreating.Name = "lblRetreating"
        Me.lblRetreating.Size = New System.Drawing.Size(86, 23)
        Me.lblRetreating.TabIndex = 27
        Me.lblRetreating.Text = "Retreating"
        Me.lblRetreating.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numRetreating
        '
        Me.numRetreating.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRetreating.Location = New System.Drawing.Point(388, 368)
        Me.numRetreating.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numRetreating.Name = "numRetreating"
        Me.numRetreating.Size = New System.Drawing.Size(57, 26)
        Me.numRetreating.TabIndex = 26
        '
        'lblRole
        '
        Me.lblRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRole.Location = New System.Drawing.Point(471, 370)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Size = New System.Drawing.Size(86, 23)
        Me.lblRole.TabIndex = 37
        Me.lblRole.Text = "Role"
        Me.lblRole.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numRole
        '
        Me.numRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRole.Location = New System.Drawing.Point(563, 368)
        Me.numRole.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numRole.Name = "numRole"
        Me.numRole.Size = New System.Drawing.Size(57, 26)
        Me.numRole.TabIndex = 36
        '
        'lblMinOdds
        '
        Me.lblMinOdds.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinOdds.Location = New System.Drawing.Point(471, 338)
        Me.lblMinOdds.Name = "lblMinOdds"
        Me.lblMinOdds.Size = New System.Drawing.Size(86, 23)
        Me.lblMinOdds.TabIndex = 35
        Me.lblMinOdds.Text = "Min Odds"
        Me.lblMinOdds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numMinOdds
        '
        Me.numMinOdds.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinOdds.Location = New System.Drawing.Point(563, 336)
        Me.numMinOdds.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numMinOdds.Name = "numMinOdds"
        Me.numMinOdds.Size = New System.Drawing.Size(57, 26)
        Me.numMinOdds.TabIndex = 34
        '
        'lblMarine
        '
        Me.lblMarine.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarine.Location = New System.Drawing.Point(471, 306)
        Me.lblMarine.Name = "lblMarine"
        Me.lblMarine.Size = New System.Drawing.Size(86, 23)
        Me.lblMarine.TabIndex = 33
        Me.lblMarine.Text = "Marine"
        Me.lblMarine.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numMarine
        '
        Me.numMarine.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMarine.Location = New System.Drawing.Point(563, 304)
        Me.numMarine.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numMarine.Name = "numMarine"
        Me.numMarine.Size = New System.Drawing.Size(57, 26)
        Me.numMarine.TabIndex = 32
        '
        'lblAirborne
        '
        Me.lblAirborne.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirborne.Location = New System.Drawing.Point(471, 274)
        Me.lblAirborne.Name = "lblAirborne"
        Me.lblAirborne.Size = New System.Drawing.Size(86, 23)
        Me.lblAirborne.TabIndex = 31
        Me.lblAirborne.Text = "Airborne"
        Me.lblAirborne.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numAirborne
        '
        Me.numAirborne.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numAirborne.Location = New System.Drawing.Point(563, 272)
        Me.numAirborne.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numAirborne.Name = "numAirborne"
        Me.numAirborne.Size = New System.Drawing.Size(57, 26)
        Me.numAirborne.TabIndex = 30
        '
        'lblOwned
        '
        Me.lblOwned.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwned.Location = New System.Drawing.Point(471, 242)
        Me.lblOwned.Name = "lblOwned"
        Me.lblOwned.Size = New System.Drawing.Size(86, 23)
        Me.lblOwned.TabIndex = 29
        Me.lblOwned.Text = "Owned"
        Me.lblOwned.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numOwned
        '
        Me.numOwned.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numOwned.Location = New System.Drawing.Point(563, 240)
        Me.numOwned.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numOwned.Name = "numOwned"
        Me.numOwned.Size = New System.Drawing.Size(57, 26)
        Me.numOwned.TabIndex = 28
        '
        'lblSpecial
        '
        Me.lblSpecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecial.Location = New System.Drawing.Point(650, 371)
        Me.lblSpecial.Name = "lblSpecial"
        Me.lblSpecial.Size = New System.Drawing.Size(86, 23)
        Me.lblSpecial.TabIndex = 47
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numSpecial
        '
        Me.numSpecial.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSpecial.Location = New System.Drawing.Point(742, 369)
        Me.numSpecial.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numSpecial.Name = "numSpecial"
        Me.numSpecial.Size = New System.Drawing.Size(57, 26)
        Me.numSpecial.TabIndex = 46
        '
        'lblFormation
        '
        Me.lblFormation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormation.Location = New System.Drawing.Point(650, 339)
        Me.lblFormation.Name = "lblFormation"
        Me.lblFormation.Size = New System.Drawing.Size(86, 23)
        Me.lblFormation.TabIndex = 45
        Me.lblFormation.Text = "Formation"
        Me.lblFormation.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numFormation
        '
        Me.numFormation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFormation.Location = New System.Drawing.Point(742, 337)
        Me.numFormation.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numFormation.Name = "numFormation"
        Me.numFormation.Size = New System.Drawing.Size(57, 26)
        Me.numFormation.TabIndex = 44
        '
        'lblPriority
        '
        Me.lblPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(650, 307)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(86, 23)
        Me.lblPriority.TabIndex = 43
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numPriority
        '
        Me.numPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPriority.Location = New System.Drawing.Point(742, 305)
        Me.numPriority.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numPriority.Name = "numPriority"
        Me.numPriority.Size = New System.Drawing.Size(57, 26)
        Me.numPriority.TabIndex = 42
        '
        'lblWeapons
        '
        Me.lblWeapons.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeapons.Location = New System.Drawing.Point(650, 275)
        Me.lblWeapons.Name = "lblWeapons"
        Me.lblWeapons.Size = New System.Drawing.Size(86, 23)
        Me.lblWeapons.TabIndex = 41
        Me.lblWeapons.Text = "Weapons"
        Me.lblWeapons.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numWeapons
        '
        Me.numWeapons.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numWeapons.Location = New System.Drawing.Point(742, 273)
        Me.numWeapons.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numWeapons.Name = "numWeapons"
        Me.numWeapons.Size = New System.Drawing.Size(57, 26)
        Me.numWeapons.TabIndex = 40
        '
        'lblFuel
        '
        Me.lblFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuel.Location = New System.Drawing.Point(650, 243)
        Me.lblFuel.Name = "lblFuel"
        Me.lblFuel.Size = New System.Drawing.Size(86, 23)
        Me.lblFuel.TabIndex = 39
        Me.lblFuel.Text = "Fuel"
        Me.lblFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numFuel
        '
        Me.numFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numFuel.Location = New System.Drawing.Point(742, 241)
        Me.numFuel.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numFuel.Name = "numFuel"
        Me.numFuel.Size = New System.Drawing.Size(57, 26)
        Me.numFuel.TabIndex = 38
        '
        'dgvTacAction
        '
        Me.dgvTacAction.AllowUserToAddRows = False
        Me.dgvTacAction.AllowUserToDeleteRows = False
        Me.dgvTacAction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTacAction.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmTacActionNr, Me.clmTacAction})
        Me.dgvTacAction.Location = New System.Drawing.Point(92, 114)
        Me.dgvTacAction.Name = "dgvTacAction"
        Me.dgvTacAction.RowHeadersVisible = False
        Me.dgvTacAction.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTacAction.Size = New System.Drawing.Size(149, 293)
        Me.dgvTacAction.TabIndex = 48
        '
        'clmTacActionNr
        '
        Me.clmTacActionNr.HeaderText = "Nr"
        Me.clmTacActionNr.Name = "clmTacActionNr"
        Me.clmTacActionNr.Width = 30
        '
        'clmTacAction
        '
        Me.clmTacAction.HeaderText = "Action"
        Me.clmTacAction.Name = "clmTacAction"
        '
        'fclsTactics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(832, 465)
        Me.Controls.Add(Me.dgvTacAction)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me.numSpecial)
        Me.Controls.Add(Me.lblFormation)
        Me.Controls.Add(Me.numFormation)
        Me.Controls.Add(Me.lblPriority)
        Me.Controls.Add(Me.numPriority)
        Me.Controls.Add(Me.lblWeapons)
        Me.Controls.Add(Me.numWeapons)
        Me.Controls.Add(Me.lblFuel)
        Me.Controls.Add(Me.numFuel)
        Me.Controls.Add(Me.lblRole)
        Me.Controls.Add(Me.numRole)
        Me.Controls.Add(Me.lblMinOdds)
        Me.Controls.Add(Me.numMinOdds)
        Me.Controls.Add(Me.lblMarine)
        Me.Controls.Add(Me.numMarine)
        Me.Controls.Add(Me.lblAirborne)
        Me.Controls.Add(Me.numAirborne)
        Me.Controls.Add(Me.lblOwned)
        Me.Controls.Add(Me.numOwned)
        Me.Controls.Add(Me.lblRetreating)
        Me.Controls.Add(Me.numRetreating)
        Me.Controls.Add(Me.lblLosses)
        Me.Controls.Add(Me.numLosses)
        Me.Controls.Add(Me.lblCombat)
        Me.Controls.Add(Me.numCombat)
        Me.Controls.Add(Me.lblEngaged)
        Me.Controls.Add(Me.numEngaged)
        Me.Controls.Add(Me.lblBroken)
        Me.Controls.Add(Me.numBroken)
        Me.Controls.Add(Me.lblDistToFront)
        Me.Controls.Add(Me.numDistToFront)
        Me.Controls.Add(Me.lblMaxRangeToDest)
        Me.Controls.Add(Me.numMaxRangeToDest)
        Me.Controls.Add(Me.lblMinRangeToDest)
        Me.Controls.Add(Me.numMinRangeToDest)
        Me.Controls.Add(Me.lblUnitType)
        Me.Controls.Add(Me.lblDomain)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.numUnitType)
        Me.Controls.Add(Me.numDomain)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.numID)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsTactics"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Tactics"
        CType(Me.numID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDomain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUnitType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinRangeToDest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaxRangeToDest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDistToFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBroken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEngaged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCombat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLosses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRetreating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinOdds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMarine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAirborne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOwned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpecial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFormation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWeapons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFuel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTacAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents numID As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents numDomain As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUnitType As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblDomain As System.Windows.Forms.Label
    Friend WithEvents lblUnitType As System.Windows.Forms.Label
    Friend WithEvents lblMinRangeToDest As System.Windows.Forms.Label
    Friend WithEvents numMinRangeToDest As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxRangeToDest As System.Windows.Forms.Label
    Friend WithEvents numMaxRangeToDest As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDistToFront As System.Windows.Forms.Label
    Friend WithEvents numDistToFront As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBroken As System.Windows.Forms.Label
    Friend WithEvents numBroken As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEngaged As System.Windows.Forms.Label
    Friend WithEvents numEngaged As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCombat As System.Windows.Forms.Label
    Friend WithEvents numCombat As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLosses As System.Windows.Forms.Label
    Friend WithEvents numLosses As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRetreating As System.Windows.Forms.Label
    Friend WithEvents numRetreating As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRole As System.Windows.Forms.Label
    Friend WithEvents numRole As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMinOdds As System.Windows.Forms.Label
    Friend WithEvents numMinOdds As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMarine As System.Windows.Forms.Label
    Friend WithEvents numMarine As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAirborne As System.Windows.Forms.Label
    Friend WithEvents numAirborne As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOwned As System.Windows.Forms.Label
    Friend WithEvents numOwned As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSpecial As System.Windows.Forms.Label
    Friend WithEvents numSpecial As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFormation As System.Windows.Forms.Label
    Friend WithEvents numFormation As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents numPriority As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWeapons As System.Windows.Forms.Label
    Friend WithEvents numWeapons As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFuel As System.Windows.Forms.Label
    Friend WithEvents numFuel As System.Windows.Forms.NumericUpDown
    Friend WithEvents dgvTacAction As System.Windows.Forms.DataGridView
    Friend WithEvents clmTacActionNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTacAction As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
