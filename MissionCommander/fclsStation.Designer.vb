Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsStation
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
        Me.components = New System.ComponentModel.Container()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblCampId = New System.Windows.Forms.Label()
        Me.lblChannel = New System.Windows.Forms.Label()
        Me.lblBand = New System.Windows.Forms.Label()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblUHF = New System.Windows.Forms.Label()
        Me.lblVHF = New System.Windows.Forms.Label()
        Me.lblIls_1 = New System.Windows.Forms.Label()
        Me.lblIls_2 = New System.Windows.Forms.Label()
        Me.lblIls_3 = New System.Windows.Forms.Label()
        Me.lblIls_4 = New System.Windows.Forms.Label()
        Me.numCampId = New System.Windows.Forms.NumericUpDown()
        Me.numChannel = New System.Windows.Forms.NumericUpDown()
        Me.cboBand = New System.Windows.Forms.ComboBox()
        Me.numRange = New System.Windows.Forms.NumericUpDown()
        Me.numType = New System.Windows.Forms.NumericUpDown()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpIls = New System.Windows.Forms.GroupBox()
        Me.lblParallelRwy = New System.Windows.Forms.Label()
        Me.lblLda4 = New System.Windows.Forms.Label()
        Me.lblToda4 = New System.Windows.Forms.Label()
        Me.lblLda3 = New System.Windows.Forms.Label()
        Me.lblToda3 = New System.Windows.Forms.Label()
        Me.lblLda2 = New System.Windows.Forms.Label()
        Me.lblToda2 = New System.Windows.Forms.Label()
        Me.lblPavement2 = New System.Windows.Forms.Label()
        Me.lblLda1 = New System.Windows.Forms.Label()
        Me.lblToda1 = New System.Windows.Forms.Label()
        Me.lblPavement1 = New System.Windows.Forms.Label()
        Me.mxtIls4 = New System.Windows.Forms.MaskedTextBox()
        Me.mxtIls3 = New System.Windows.Forms.MaskedTextBox()
        Me.mxtIls2 = New System.Windows.Forms.MaskedTextBox()
        Me.mxtIls1 = New System.Windows.Forms.MaskedTextBox()
        Me.lblIls4_Info = New System.Windows.Forms.Label()
        Me.lblIls3_Info = New System.Windows.Forms.Label()
        Me.lblIls2_Info = New System.Windows.Forms.Label()
        Me.lblIls1_Info = New System.Windows.Forms.Label()
        Me.lblRwyHdg4 = New System.Windows.Forms.Label()
        Me.lblRwyHdg3 = New System.Windows.Forms.Label()
        Me.lblRwyHdg2 = New System.Windows.Forms.Label()
        Me.lblRwyHdg1 = New System.Windows.Forms.Label()
        Me.lblRwy4 = New System.Windows.Forms.Label()
        Me.lblRwy3 = New System.Windows.Forms.Label()
        Me.lblRwy2 = New System.Windows.Forms.Label()
        Me.lblRwy1 = New System.Windows.Forms.Label()
        Me.lblPavement3 = New System.Windows.Forms.Label()
        Me.lblPavement4 = New System.Windows.Forms.Label()
        Me.grpTower = New System.Windows.Forms.GroupBox()
        Me.lblMagVar = New System.Windows.Forms.Label()
        Me.lblAtisRange = New System.Windows.Forms.Label()
        Me.mxtAtisVhf = New System.Windows.Forms.MaskedTextBox()
        Me.lblAtisInfo = New System.Windows.Forms.Label()
        Me.lblAtis = New System.Windows.Forms.Label()
        Me.lblVhfrange = New System.Windows.Forms.Label()
        Me.lblUhfrange = New System.Windows.Forms.Label()
        Me.mxtUHF = New System.Windows.Forms.MaskedTextBox()
        Me.mxtVHF = New System.Windows.Forms.MaskedTextBox()
        Me.lblVhfInfo = New System.Windows.Forms.Label()
        Me.lblUhfInfo = New System.Windows.Forms.Label()
        Me.grpTacan = New System.Windows.Forms.GroupBox()
        Me.lblPointerName = New System.Windows.Forms.Label()
        Me.numCallsign = New System.Windows.Forms.NumericUpDown()
        Me.lblCallsign = New System.Windows.Forms.Label()
        Me.lblObjective = New System.Windows.Forms.Label()
        Me.grpComments = New System.Windows.Forms.GroupBox()
        Me.txtComment2 = New System.Windows.Forms.TextBox()
        Me.txtComment1 = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.grpOther = New System.Windows.Forms.GroupBox()
        Me.mxtLso = New System.Windows.Forms.MaskedTextBox()
        Me.mxtOps = New System.Windows.Forms.MaskedTextBox()
        Me.lblOpsInfo = New System.Windows.Forms.Label()
        Me.lblLsoInfo = New System.Windows.Forms.Label()
        Me.lblLso = New System.Windows.Forms.Label()
        Me.lblOps = New System.Windows.Forms.Label()
        Me.mxtGnd = New System.Windows.Forms.MaskedTextBox()
        Me.mxtApp = New System.Windows.Forms.MaskedTextBox()
        Me.lblAppInfo = New System.Windows.Forms.Label()
        Me.lblGndInfo = New System.Windows.Forms.Label()
        Me.lblGnd = New System.Windows.Forms.Label()
        Me.lblApp = New System.Windows.Forms.Label()
        Me.grpFrags = New System.Windows.Forms.GroupBox()
        Me.lblAtisFrag = New System.Windows.Forms.Label()
        Me.mxtAtisFrag = New System.Windows.Forms.MaskedTextBox()
        Me.lblApproachFrag = New System.Windows.Forms.Label()
        Me.mxtApproachFrag = New System.Windows.Forms.MaskedTextBox()
        Me.lblGroundFrag = New System.Windows.Forms.Label()
        Me.mxtGroundFrag = New System.Windows.Forms.MaskedTextBox()
        Me.lblTwrFrag = New System.Windows.Forms.Label()
        Me.mxtTowerFrag = New System.Windows.Forms.MaskedTextBox()
        Me.ttpExplain = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.numCampId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIls.SuspendLayout()
        Me.grpTower.SuspendLayout()
        Me.grpTacan.SuspendLayout()
        CType(Me.numCallsign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpComments.SuspendLayout()
        Me.grpOther.SuspendLayout()
        Me.grpFrags.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Location = New System.Drawing.Point(1025, 602)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 62
        Me.btnSave.Text = "Apply"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblCampId
        '
        Me.lblCampId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCampId.Location = New System.Drawing.Point(21, 22)
        Me.lblCampId.Name = "lblCampId"
        Me.lblCampId.Size = New System.Drawing.Size(80, 24)
        Me.lblCampId.TabIndex = 1000
        Me.lblCampId.Text = "CampID"
        Me.lblCampId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblChannel
        '
        Me.lblChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel.Location = New System.Drawing.Point(21, 97)
        Me.lblChannel.Name = "lblChannel"
        Me.lblChannel.Size = New System.Drawing.Size(80, 24)
        Me.lblChannel.TabIndex = 1000
        Me.lblChannel.Text = "Channel"
        Me.lblChannel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBand
        '
        Me.lblBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBand.Location = New System.Drawing.Point(21, 130)
        Me.lblBand.Name = "lblBand"
        Me.lblBand.Size = New System.Drawing.Size(80, 24)
        Me.lblBand.TabIndex = 1000
        Me.lblBand.Text = "Band"
        Me.lblBand.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRange
        '
        Me.lblRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.Location = New System.Drawing.Point(21, 163)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(80, 24)
        Me.lblRange.TabIndex = 1000
        Me.lblRange.Text = "Range"
        Me.lblRange.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(21, 195)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(80, 24)
        Me.lblType.TabIndex = 1000
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF
        '
        Me.lblUHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUHF.Location = New System.Drawing.Point(9, 27)
        Me.lblUHF.Name = "lblUHF"
        Me.lblUHF.Size = New System.Drawing.Size(48, 24)
        Me.lblUHF.TabIndex = 1000
        Me.lblUHF.Text = "UHF"
        Me.lblUHF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF
        '
        Me.lblVHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVHF.Location = New System.Drawing.Point(9, 120)
        Me.lblVHF.Name = "lblVHF"
        Me.lblVHF.Size = New System.Drawing.Size(48, 24)
        Me.lblVHF.TabIndex = 1000
        Me.lblVHF.Text = "VHF"
        Me.lblVHF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIls_1
        '
        Me.lblIls_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls_1.Location = New System.Drawing.Point(7, 27)
        Me.lblIls_1.Name = "lblIls_1"
        Me.lblIls_1.Size = New System.Drawing.Size(96, 24)
        Me.lblIls_1.TabIndex = 1000
        Me.lblIls_1.Text = "1. ILS RWY"
        Me.lblIls_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIls_2
        '
        Me.lblIls_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls_2.Location = New System.Drawing.Point(7, 129)
        Me.lblIls_2.Name = "lblIls_2"
        Me.lblIls_2.Size = New System.Drawing.Size(96, 24)
        Me.lblIls_2.TabIndex = 1000
        Me.lblIls_2.Text = "2. ILS RWY"
        Me.lblIls_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIls_3
        '
        Me.lblIls_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls_3.Location = New System.Drawing.Point(7, 263)
        Me.lblIls_3.Name = "lblIls_3"
        Me.lblIls_3.Size = New System.Drawing.Size(96, 24)
        Me.lblIls_3.TabIndex = 1000
        Me.lblIls_3.Text = "3. ILS RWY"
        Me.lblIls_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIls_4
        '
        Me.lblIls_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls_4.Location = New System.Drawing.Point(7, 367)
        Me.lblIls_4.Name = "lblIls_4"
        Me.lblIls_4.Size = New System.Drawing.Size(96, 24)
        Me.lblIls_4.TabIndex = 1000
        Me.lblIls_4.Text = "4. ILS RWY"
        Me.lblIls_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numCampId
        '
        Me.numCampId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCampId.Location = New System.Drawing.Point(118, 20)
        Me.numCampId.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numCampId.Name = "numCampId"
        Me.numCampId.Size = New System.Drawing.Size(68, 26)
        Me.numCampId.TabIndex = 10
        '
        'numChannel
        '
        Me.numChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numChannel.Location = New System.Drawing.Point(118, 95)
        Me.numChannel.Maximum = New Decimal(New Integer() {126, 0, 0, 0})
        Me.numChannel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numChannel.Name = "numChannel"
        Me.numChannel.Size = New System.Drawing.Size(68, 26)
        Me.numChannel.TabIndex = 11
        Me.numChannel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboBand
        '
        Me.cboBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBand.FormattingEnabled = True
        Me.cboBand.Items.AddRange(New Object() {"X", "Y"})
        Me.cboBand.Location = New System.Drawing.Point(118, 127)
        Me.cboBand.Name = "cboBand"
        Me.cboBand.Size = New System.Drawing.Size(68, 28)
        Me.cboBand.TabIndex = 12
        '
        'numRange
        '
        Me.numRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRange.Location = New System.Drawing.Point(118, 161)
        Me.numRange.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numRange.Name = "numRange"
        Me.numRange.Size = New System.Drawing.Size(68, 26)
        Me.numRange.TabIndex = 13
        '
        'numType
        '
        Me.numType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numType.Location = New System.Drawing.Point(118, 193)
        Me.numType.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numType.Name = "numType"
        Me.numType.Size = New System.Drawing.Size(68, 26)
        Me.numType.TabIndex = 14
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(13, 602)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 60
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpIls
        '
        Me.grpIls.Controls.Add(Me.lblParallelRwy)
        Me.grpIls.Controls.Add(Me.lblLda4)
        Me.grpIls.Controls.Add(Me.lblToda4)
        Me.grpIls.Controls.Add(Me.lblLda3)
        Me.grpIls.Controls.Add(Me.lblToda3)
        Me.grpIls.Controls.Add(Me.lblLda2)
        Me.grpIls.Controls.Add(Me.lblToda2)
        Me.grpIls.Controls.Add(Me.lblPavement2)
        Me.grpIls.Controls.Add(Me.lblLda1)
        Me.grpIls.Controls.Add(Me.lblToda1)
        Me.grpIls.Controls.Add(Me.lblPavement1)
        Me.grpIls.Controls.Add(Me.mxtIls4)
        Me.grpIls.Controls.Add(Me.mxtIls3)
        Me.grpIls.Controls.Add(Me.mxtIls2)
        Me.grpIls.Controls.Add(Me.mxtIls1)
        Me.grpIls.Controls.Add(Me.lblIls4_Info)
        Me.grpIls.Controls.Add(Me.lblIls3_Info)
        Me.grpIls.Controls.Add(Me.lblIls2_Info)
        Me.grpIls.Controls.Add(Me.lblIls1_Info)
        Me.grpIls.Controls.Add(Me.lblRwyHdg4)
        Me.grpIls.Controls.Add(Me.lblRwyHdg3)
        Me.grpIls.Controls.Add(Me.lblRwyHdg2)
        Me.grpIls.Controls.Add(Me.lblRwyHdg1)
        Me.grpIls.Controls.Add(Me.lblRwy4)
        Me.grpIls.Controls.Add(Me.lblRwy3)
        Me.grpIls.Controls.Add(Me.lblRwy2)
        Me.grpIls.Controls.Add(Me.lblRwy1)
        Me.grpIls.Controls.Add(Me.lblIls_1)
        Me.grpIls.Controls.Add(Me.lblIls_2)
        Me.grpIls.Controls.Add(Me.lblIls_3)
        Me.grpIls.Controls.Add(Me.lblIls_4)
        Me.grpIls.Controls.Add(Me.lblPavement3)
        Me.grpIls.Controls.Add(Me.lblPavement4)
        Me.grpIls.Location = New System.Drawing.Point(442, 12)
        Me.grpIls.Name = "grpIls"
        Me.grpIls.Size = New System.Drawing.Size(354, 474)
        Me.grpIls.TabIndex = 1000
        Me.grpIls.TabStop = False
        Me.grpIls.Text = "ILS"
        '
        'lblParallelRwy
        '
        Me.lblParallelRwy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParallelRwy.Location = New System.Drawing.Point(11, 227)
        Me.lblParallelRwy.Name = "lblParallelRwy"
        Me.lblParallelRwy.Size = New System.Drawing.Size(328, 23)
        Me.lblParallelRwy.TabIndex = 1013
        Me.lblParallelRwy.Text = "Separate Rwy Ops"
        '
        'lblLda4
        '
        Me.lblLda4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLda4.Location = New System.Drawing.Point(18, 441)
        Me.lblLda4.Name = "lblLda4"
        Me.lblLda4.Size = New System.Drawing.Size(181, 16)
        Me.lblLda4.TabIndex = 1012
        Me.lblLda4.Text = "LDA:"
        '
        'lblToda4
        '
        Me.lblToda4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToda4.Location = New System.Drawing.Point(18, 425)
        Me.lblToda4.Name = "lblToda4"
        Me.lblToda4.Size = New System.Drawing.Size(181, 16)
        Me.lblToda4.TabIndex = 1011
        Me.lblToda4.Text = "TODA:"
        '
        'lblLda3
        '
        Me.lblLda3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLda3.Location = New System.Drawing.Point(18, 340)
        Me.lblLda3.Name = "lblLda3"
        Me.lblLda3.Size = New System.Drawing.Size(181, 16)
        Me.lblLda3.TabIndex = 1009
        Me.lblLda3.Text = "LDA:"
        '
        'lblToda3
        '
        Me.lblToda3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToda3.Location = New System.Drawing.Point(18, 324)
        Me.lblToda3.Name = "lblToda3"
        Me.lblToda3.Size = New System.Drawing.Size(181, 16)
        Me.lblToda3.TabIndex = 1008
        Me.lblToda3.Text = "TODA:"
        '
        'lblLda2
        '
        Me.lblLda2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLda2.Location = New System.Drawing.Point(18, 205)
        Me.lblLda2.Name = "lblLda2"
        Me.lblLda2.Size = New System.Drawing.Size(181, 16)
        Me.lblLda2.TabIndex = 1006
        Me.lblLda2.Text = "LDA:"
        '
        'lblToda2
        '
        Me.lblToda2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToda2.Location = New System.Drawing.Point(18, 188)
        Me.lblToda2.Name = "lblToda2"
        Me.lblToda2.Size = New System.Drawing.Size(181, 16)
        Me.lblToda2.TabIndex = 1005
        Me.lblToda2.Text = "TODA:"
        '
        'lblPavement2
        '
        Me.lblPavement2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPavement2.Location = New System.Drawing.Point(18, 169)
        Me.lblPavement2.Name = "lblPavement2"
        Me.lblPavement2.Size = New System.Drawing.Size(181, 18)
        Me.lblPavement2.TabIndex = 1004
        Me.lblPavement2.Text = "Length:"
        '
        'lblLda1
        '
        Me.lblLda1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLda1.Location = New System.Drawing.Point(18, 105)
        Me.lblLda1.Name = "lblLda1"
        Me.lblLda1.Size = New System.Drawing.Size(181, 16)
        Me.lblLda1.TabIndex = 1003
        Me.lblLda1.Text = "LDA:"
        '
        'lblToda1
        '
        Me.lblToda1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToda1.Location = New System.Drawing.Point(18, 88)
        Me.lblToda1.Name = "lblToda1"
        Me.lblToda1.Size = New System.Drawing.Size(181, 16)
        Me.lblToda1.TabIndex = 1002
        Me.lblToda1.Text = "TODA:"
        '
        'lblPavement1
        '
        Me.lblPavement1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPavement1.Location = New System.Drawing.Point(18, 69)
        Me.lblPavement1.Name = "lblPavement1"
        Me.lblPavement1.Size = New System.Drawing.Size(181, 18)
        Me.lblPavement1.TabIndex = 1001
        Me.lblPavement1.Text = "Length:"
        '
        'mxtIls4
        '
        Me.mxtIls4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtIls4.Location = New System.Drawing.Point(239, 363)
        Me.mxtIls4.Mask = "000.00"
        Me.mxtIls4.Name = "mxtIls4"
        Me.mxtIls4.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtIls4.Size = New System.Drawing.Size(78, 31)
        Me.mxtIls4.TabIndex = 33
        Me.mxtIls4.Text = "1 8"
        Me.mxtIls4.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtIls3
        '
        Me.mxtIls3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtIls3.Location = New System.Drawing.Point(239, 258)
        Me.mxtIls3.Mask = "000.00"
        Me.mxtIls3.Name = "mxtIls3"
        Me.mxtIls3.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtIls3.Size = New System.Drawing.Size(78, 31)
        Me.mxtIls3.TabIndex = 32
        Me.mxtIls3.Text = "1 8"
        Me.mxtIls3.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtIls2
        '
        Me.mxtIls2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtIls2.Location = New System.Drawing.Point(239, 127)
        Me.mxtIls2.Mask = "000.00"
        Me.mxtIls2.Name = "mxtIls2"
        Me.mxtIls2.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtIls2.Size = New System.Drawing.Size(78, 31)
        Me.mxtIls2.TabIndex = 31
        Me.mxtIls2.Text = "1 8"
        Me.mxtIls2.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtIls1
        '
        Me.mxtIls1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtIls1.Location = New System.Drawing.Point(239, 20)
        Me.mxtIls1.Mask = "000.00"
        Me.mxtIls1.Name = "mxtIls1"
        Me.mxtIls1.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtIls1.Size = New System.Drawing.Size(78, 31)
        Me.mxtIls1.TabIndex = 30
        Me.mxtIls1.Text = "1 8"
        Me.mxtIls1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblIls4_Info
        '
        Me.lblIls4_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls4_Info.Location = New System.Drawing.Point(205, 417)
        Me.lblIls4_Info.Name = "lblIls4_Info"
        Me.lblIls4_Info.Size = New System.Drawing.Size(134, 24)
        Me.lblIls4_Info.TabIndex = 1000
        Me.lblIls4_Info.Text = "Invalid frequency"
        '
        'lblIls3_Info
        '
        Me.lblIls3_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls3_Info.Location = New System.Drawing.Point(205, 313)
        Me.lblIls3_Info.Name = "lblIls3_Info"
        Me.lblIls3_Info.Size = New System.Drawing.Size(134, 24)
        Me.lblIls3_Info.TabIndex = 1000
        Me.lblIls3_Info.Text = "Invalid frequency"
        '
        'lblIls2_Info
        '
        Me.lblIls2_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls2_Info.Location = New System.Drawing.Point(205, 182)
        Me.lblIls2_Info.Name = "lblIls2_Info"
        Me.lblIls2_Info.Size = New System.Drawing.Size(134, 24)
        Me.lblIls2_Info.TabIndex = 1000
        Me.lblIls2_Info.Text = "Invalid frequency"
        '
        'lblIls1_Info
        '
        Me.lblIls1_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIls1_Info.Location = New System.Drawing.Point(205, 75)
        Me.lblIls1_Info.Name = "lblIls1_Info"
        Me.lblIls1_Info.Size = New System.Drawing.Size(134, 24)
        Me.lblIls1_Info.TabIndex = 1000
        Me.lblIls1_Info.Text = "Invalid frequency"
        '
        'lblRwyHdg4
        '
        Me.lblRwyHdg4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwyHdg4.Location = New System.Drawing.Point(18, 391)
        Me.lblRwyHdg4.Name = "lblRwyHdg4"
        Me.lblRwyHdg4.Size = New System.Drawing.Size(216, 16)
        Me.lblRwyHdg4.TabIndex = 1000
        Me.lblRwyHdg4.Text = "Heading 360"
        '
        'lblRwyHdg3
        '
        Me.lblRwyHdg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwyHdg3.Location = New System.Drawing.Point(17, 287)
        Me.lblRwyHdg3.Name = "lblRwyHdg3"
        Me.lblRwyHdg3.Size = New System.Drawing.Size(216, 16)
        Me.lblRwyHdg3.TabIndex = 1000
        Me.lblRwyHdg3.Text = "Heading 360"
        '
        'lblRwyHdg2
        '
        Me.lblRwyHdg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwyHdg2.Location = New System.Drawing.Point(17, 153)
        Me.lblRwyHdg2.Name = "lblRwyHdg2"
        Me.lblRwyHdg2.Size = New System.Drawing.Size(216, 16)
        Me.lblRwyHdg2.TabIndex = 1000
        Me.lblRwyHdg2.Text = "Heading 360"
        '
        'lblRwyHdg1
        '
        Me.lblRwyHdg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwyHdg1.Location = New System.Drawing.Point(17, 49)
        Me.lblRwyHdg1.Name = "lblRwyHdg1"
        Me.lblRwyHdg1.Size = New System.Drawing.Size(216, 16)
        Me.lblRwyHdg1.TabIndex = 1000
        Me.lblRwyHdg1.Text = "Heading 360 "
        '
        'lblRwy4
        '
        Me.lblRwy4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwy4.Location = New System.Drawing.Point(105, 367)
        Me.lblRwy4.Name = "lblRwy4"
        Me.lblRwy4.Size = New System.Drawing.Size(40, 24)
        Me.lblRwy4.TabIndex = 1000
        Me.lblRwy4.Text = "360"
        '
        'lblRwy3
        '
        Me.lblRwy3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwy3.Location = New System.Drawing.Point(105, 263)
        Me.lblRwy3.Name = "lblRwy3"
        Me.lblRwy3.Size = New System.Drawing.Size(40, 24)
        Me.lblRwy3.TabIndex = 1000
        Me.lblRwy3.Text = "360"
        '
        'lblRwy2
        '
        Me.lblRwy2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwy2.Location = New System.Drawing.Point(105, 129)
        Me.lblRwy2.Name = "lblRwy2"
        Me.lblRwy2.Size = New System.Drawing.Size(40, 24)
        Me.lblRwy2.TabIndex = 1000
        Me.lblRwy2.Text = "360"
        '
        'lblRwy1
        '
        Me.lblRwy1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwy1.Location = New System.Drawing.Point(105, 27)
        Me.lblRwy1.Name = "lblRwy1"
        Me.lblRwy1.Size = New System.Drawing.Size(40, 24)
        Me.lblRwy1.TabIndex = 1000
        Me.lblRwy1.Text = "360"
        '
        'lblPavement3
        '
        Me.lblPavement3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPavement3.Location = New System.Drawing.Point(18, 304)
        Me.lblPavement3.Name = "lblPavement3"
        Me.lblPavement3.Size = New System.Drawing.Size(181, 18)
        Me.lblPavement3.TabIndex = 1007
        Me.lblPavement3.Text = "Length:"
        '
        'lblPavement4
        '
        Me.lblPavement4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPavement4.Location = New System.Drawing.Point(18, 406)
        Me.lblPavement4.Name = "lblPavement4"
        Me.lblPavement4.Size = New System.Drawing.Size(181, 18)
        Me.lblPavement4.TabIndex = 1010
        Me.lblPavement4.Text = "Length:"
        '
        'grpTower
        '
        Me.grpTower.Controls.Add(Me.lblMagVar)
        Me.grpTower.Controls.Add(Me.lblAtisRange)
        Me.grpTower.Controls.Add(Me.mxtAtisVhf)
        Me.grpTower.Controls.Add(Me.lblAtisInfo)
        Me.grpTower.Controls.Add(Me.lblAtis)
        Me.grpTower.Controls.Add(Me.lblVhfrange)
        Me.grpTower.Controls.Add(Me.lblUhfrange)
        Me.grpTower.Controls.Add(Me.mxtUHF)
        Me.grpTower.Controls.Add(Me.mxtVHF)
        Me.grpTower.Controls.Add(Me.lblVhfInfo)
        Me.grpTower.Controls.Add(Me.lblUhfInfo)
        Me.grpTower.Controls.Add(Me.lblUHF)
        Me.grpTower.Controls.Add(Me.lblVHF)
        Me.grpTower.Location = New System.Drawing.Point(239, 12)
        Me.grpTower.Name = "grpTower"
        Me.grpTower.Size = New System.Drawing.Size(196, 474)
        Me.grpTower.TabIndex = 1000
        Me.grpTower.TabStop = False
        Me.grpTower.Text = "Tower"
        '
        'lblMagVar
        '
        Me.lblMagVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMagVar.Location = New System.Drawing.Point(17, 315)
        Me.lblMagVar.Name = "lblMagVar"
        Me.lblMagVar.Size = New System.Drawing.Size(169, 22)
        Me.lblMagVar.TabIndex = 1007
        Me.lblMagVar.Text = "VAR"
        '
        'lblAtisRange
        '
        Me.lblAtisRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtisRange.Location = New System.Drawing.Point(13, 261)
        Me.lblAtisRange.Name = "lblAtisRange"
        Me.lblAtisRange.Size = New System.Drawing.Size(173, 25)
        Me.lblAtisRange.TabIndex = 1006
        Me.lblAtisRange.Text = "118.00-144.00 step 25"
        '
        'mxtAtisVhf
        '
        Me.mxtAtisVhf.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtAtisVhf.Location = New System.Drawing.Point(58, 204)
        Me.mxtAtisVhf.Mask = "000.000"
        Me.mxtAtisVhf.Name = "mxtAtisVhf"
        Me.mxtAtisVhf.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtAtisVhf.Size = New System.Drawing.Size(90, 31)
        Me.mxtAtisVhf.TabIndex = 1003
        Me.mxtAtisVhf.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblAtisInfo
        '
        Me.lblAtisInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtisInfo.Location = New System.Drawing.Point(13, 238)
        Me.lblAtisInfo.Name = "lblAtisInfo"
        Me.lblAtisInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblAtisInfo.TabIndex = 1004
        Me.lblAtisInfo.Text = "Vhf Info"
        '
        'lblAtis
        '
        Me.lblAtis.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtis.Location = New System.Drawing.Point(9, 211)
        Me.lblAtis.Name = "lblAtis"
        Me.lblAtis.Size = New System.Drawing.Size(48, 24)
        Me.lblAtis.TabIndex = 1005
        Me.lblAtis.Text = "ATIS"
        Me.lblAtis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVhfrange
        '
        Me.lblVhfrange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVhfrange.Location = New System.Drawing.Point(13, 170)
        Me.lblVhfrange.Name = "lblVhfrange"
        Me.lblVhfrange.Size = New System.Drawing.Size(173, 25)
        Me.lblVhfrange.TabIndex = 1002
        Me.lblVhfrange.Text = "118.00-144.00 step 25"
        '
        'lblUhfrange
        '
        Me.lblUhfrange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUhfrange.Location = New System.Drawing.Point(13, 80)
        Me.lblUhfrange.Name = "lblUhfrange"
        Me.lblUhfrange.Size = New System.Drawing.Size(173, 26)
        Me.lblUhfrange.TabIndex = 1001
        Me.lblUhfrange.Text = "225.00-399.95 step 25"
        '
        'mxtUHF
        '
        Me.mxtUHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtUHF.Location = New System.Drawing.Point(58, 23)
        Me.mxtUHF.Mask = "000.000"
        Me.mxtUHF.Name = "mxtUHF"
        Me.mxtUHF.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtUHF.Size = New System.Drawing.Size(90, 31)
        Me.mxtUHF.TabIndex = 20
        Me.mxtUHF.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtVHF
        '
        Me.mxtVHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtVHF.Location = New System.Drawing.Point(58, 113)
        Me.mxtVHF.Mask = "000.000"
        Me.mxtVHF.Name = "mxtVHF"
        Me.mxtVHF.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtVHF.Size = New System.Drawing.Size(90, 31)
        Me.mxtVHF.TabIndex = 21
        Me.mxtVHF.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblVhfInfo
        '
        Me.lblVhfInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVhfInfo.Location = New System.Drawing.Point(13, 147)
        Me.lblVhfInfo.Name = "lblVhfInfo"
        Me.lblVhfInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblVhfInfo.TabIndex = 1000
        Me.lblVhfInfo.Text = "Vhf Info"
        '
        'lblUhfInfo
        '
        Me.lblUhfInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUhfInfo.Location = New System.Drawing.Point(13, 57)
        Me.lblUhfInfo.Name = "lblUhfInfo"
        Me.lblUhfInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblUhfInfo.TabIndex = 1000
        Me.lblUhfInfo.Text = "Uhf Info"
        '
        'grpTacan
        '
        Me.grpTacan.Controls.Add(Me.lblPointerName)
        Me.grpTacan.Controls.Add(Me.numCallsign)
        Me.grpTacan.Controls.Add(Me.lblCallsign)
        Me.grpTacan.Controls.Add(Me.lblObjective)
        Me.grpTacan.Controls.Add(Me.numCampId)
        Me.grpTacan.Controls.Add(Me.lblCampId)
        Me.grpTacan.Controls.Add(Me.lblChannel)
        Me.grpTacan.Controls.Add(Me.lblBand)
        Me.grpTacan.Controls.Add(Me.numType)
        Me.grpTacan.Controls.Add(Me.lblRange)
        Me.grpTacan.Controls.Add(Me.numRange)
        Me.grpTacan.Controls.Add(Me.lblType)
        Me.grpTacan.Controls.Add(Me.cboBand)
        Me.grpTacan.Controls.Add(Me.numChannel)
        Me.grpTacan.Location = New System.Drawing.Point(17, 12)
        Me.grpTacan.Name = "grpTacan"
        Me.grpTacan.Size = New System.Drawing.Size(214, 474)
        Me.grpTacan.TabIndex = 1000
        Me.grpTacan.TabStop = False
        Me.grpTacan.Text = "Tacan"
        '
        'lblPointerName
        '
        Me.lblPointerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointerName.Location = New System.Drawing.Point(25, 269)
        Me.lblPointerName.Name = "lblPointerName"
        Me.lblPointerName.Size = New System.Drawing.Size(161, 24)
        Me.lblPointerName.TabIndex = 1000
        Me.lblPointerName.Text = "(Pointer to Name)"
        '
        'numCallsign
        '
        Me.numCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCallsign.Location = New System.Drawing.Point(118, 243)
        Me.numCallsign.Maximum = New Decimal(New Integer() {500000, 0, 0, 0})
        Me.numCallsign.Name = "numCallsign"
        Me.numCallsign.Size = New System.Drawing.Size(68, 26)
        Me.numCallsign.TabIndex = 15
        '
        'lblCallsign
        '
        Me.lblCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallsign.Location = New System.Drawing.Point(25, 245)
        Me.lblCallsign.Name = "lblCallsign"
        Me.lblCallsign.Size = New System.Drawing.Size(76, 24)
        Me.lblCallsign.TabIndex = 1000
        Me.lblCallsign.Text = "Callsign"
        Me.lblCallsign.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblObjective
        '
        Me.lblObjective.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjective.Location = New System.Drawing.Point(6, 49)
        Me.lblObjective.Name = "lblObjective"
        Me.lblObjective.Size = New System.Drawing.Size(202, 24)
        Me.lblObjective.TabIndex = 1000
        Me.lblObjective.Text = "CampID"
        Me.lblObjective.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grpComments
        '
        Me.grpComments.Controls.Add(Me.txtComment2)
        Me.grpComments.Controls.Add(Me.txtComment1)
        Me.grpComments.Location = New System.Drawing.Point(17, 492)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Size = New System.Drawing.Size(1083, 94)
        Me.grpComments.TabIndex = 1000
        Me.grpComments.TabStop = False
        Me.grpComments.Text = "Comments"
        '
        'txtComment2
        '
        Me.txtComment2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment2.Location = New System.Drawing.Point(6, 51)
        Me.txtComment2.Name = "txtComment2"
        Me.txtComment2.Size = New System.Drawing.Size(1070, 26)
        Me.txtComment2.TabIndex = 51
        '
        'txtComment1
        '
        Me.txtComment1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment1.Location = New System.Drawing.Point(6, 19)
        Me.txtComment1.Name = "txtComment1"
        Me.txtComment1.Size = New System.Drawing.Size(1070, 26)
        Me.txtComment1.TabIndex = 50
        '
        'btnAdd
        '
        Me.btnAdd.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAdd.Location = New System.Drawing.Point(928, 602)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 61
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'grpOther
        '
        Me.grpOther.Controls.Add(Me.mxtLso)
        Me.grpOther.Controls.Add(Me.mxtOps)
        Me.grpOther.Controls.Add(Me.lblOpsInfo)
        Me.grpOther.Controls.Add(Me.lblLsoInfo)
        Me.grpOther.Controls.Add(Me.lblLso)
        Me.grpOther.Controls.Add(Me.lblOps)
        Me.grpOther.Controls.Add(Me.mxtGnd)
        Me.grpOther.Controls.Add(Me.mxtApp)
        Me.grpOther.Controls.Add(Me.lblAppInfo)
        Me.grpOther.Controls.Add(Me.lblGndInfo)
        Me.grpOther.Controls.Add(Me.lblGnd)
        Me.grpOther.Controls.Add(Me.lblApp)
        Me.grpOther.Location = New System.Drawing.Point(802, 12)
        Me.grpOther.Name = "grpOther"
        Me.grpOther.Size = New System.Drawing.Size(172, 474)
        Me.grpOther.TabIndex = 1000
        Me.grpOther.TabStop = False
        Me.grpOther.Text = "Other"
        '
        'mxtLso
        '
        Me.mxtLso.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtLso.Location = New System.Drawing.Point(58, 156)
        Me.mxtLso.Mask = "000.000"
        Me.mxtLso.Name = "mxtLso"
        Me.mxtLso.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtLso.Size = New System.Drawing.Size(90, 31)
        Me.mxtLso.TabIndex = 42
        Me.mxtLso.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtOps
        '
        Me.mxtOps.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtOps.Location = New System.Drawing.Point(58, 223)
        Me.mxtOps.Mask = "000.000"
        Me.mxtOps.Name = "mxtOps"
        Me.mxtOps.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtOps.Size = New System.Drawing.Size(90, 31)
        Me.mxtOps.TabIndex = 43
        Me.mxtOps.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblOpsInfo
        '
        Me.lblOpsInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpsInfo.Location = New System.Drawing.Point(13, 257)
        Me.lblOpsInfo.Name = "lblOpsInfo"
        Me.lblOpsInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblOpsInfo.TabIndex = 1000
        Me.lblOpsInfo.Text = "OPS Info"
        '
        'lblLsoInfo
        '
        Me.lblLsoInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLsoInfo.Location = New System.Drawing.Point(13, 190)
        Me.lblLsoInfo.Name = "lblLsoInfo"
        Me.lblLsoInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblLsoInfo.TabIndex = 1000
        Me.lblLsoInfo.Text = "LSO Info"
        '
        'lblLso
        '
        Me.lblLso.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLso.Location = New System.Drawing.Point(9, 160)
        Me.lblLso.Name = "lblLso"
        Me.lblLso.Size = New System.Drawing.Size(48, 24)
        Me.lblLso.TabIndex = 1000
        Me.lblLso.Text = "LSO"
        Me.lblLso.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOps
        '
        Me.lblOps.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOps.Location = New System.Drawing.Point(9, 230)
        Me.lblOps.Name = "lblOps"
        Me.lblOps.Size = New System.Drawing.Size(48, 24)
        Me.lblOps.TabIndex = 1000
        Me.lblOps.Text = "OPS"
        Me.lblOps.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mxtGnd
        '
        Me.mxtGnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtGnd.Location = New System.Drawing.Point(58, 23)
        Me.mxtGnd.Mask = "000.000"
        Me.mxtGnd.Name = "mxtGnd"
        Me.mxtGnd.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtGnd.Size = New System.Drawing.Size(90, 31)
        Me.mxtGnd.TabIndex = 40
        Me.mxtGnd.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtApp
        '
        Me.mxtApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtApp.Location = New System.Drawing.Point(58, 90)
        Me.mxtApp.Mask = "000.000"
        Me.mxtApp.Name = "mxtApp"
        Me.mxtApp.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtApp.Size = New System.Drawing.Size(90, 31)
        Me.mxtApp.TabIndex = 41
        Me.mxtApp.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblAppInfo
        '
        Me.lblAppInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppInfo.Location = New System.Drawing.Point(13, 124)
        Me.lblAppInfo.Name = "lblAppInfo"
        Me.lblAppInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblAppInfo.TabIndex = 1000
        Me.lblAppInfo.Text = "App Info"
        '
        'lblGndInfo
        '
        Me.lblGndInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGndInfo.Location = New System.Drawing.Point(13, 57)
        Me.lblGndInfo.Name = "lblGndInfo"
        Me.lblGndInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblGndInfo.TabIndex = 1000
        Me.lblGndInfo.Text = "GND Info"
        '
        'lblGnd
        '
        Me.lblGnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGnd.Location = New System.Drawing.Point(9, 27)
        Me.lblGnd.Name = "lblGnd"
        Me.lblGnd.Size = New System.Drawing.Size(48, 24)
        Me.lblGnd.TabIndex = 1000
        Me.lblGnd.Text = "GND"
        Me.lblGnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblApp
        '
        Me.lblApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApp.Location = New System.Drawing.Point(9, 97)
        Me.lblApp.Name = "lblApp"
        Me.lblApp.Size = New System.Drawing.Size(48, 24)
        Me.lblApp.TabIndex = 1000
        Me.lblApp.Text = "APP"
        Me.lblApp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpFrags
        '
        Me.grpFrags.Controls.Add(Me.lblAtisFrag)
        Me.grpFrags.Controls.Add(Me.mxtAtisFrag)
        Me.grpFrags.Controls.Add(Me.lblApproachFrag)
        Me.grpFrags.Controls.Add(Me.mxtApproachFrag)
        Me.grpFrags.Controls.Add(Me.lblGroundFrag)
        Me.grpFrags.Controls.Add(Me.mxtGroundFrag)
        Me.grpFrags.Controls.Add(Me.lblTwrFrag)
        Me.grpFrags.Controls.Add(Me.mxtTowerFrag)
        Me.grpFrags.Location = New System.Drawing.Point(980, 12)
        Me.grpFrags.Name = "grpFrags"
        Me.grpFrags.Size = New System.Drawing.Size(118, 474)
        Me.grpFrags.TabIndex = 1001
        Me.grpFrags.TabStop = False
        Me.grpFrags.Text = "Sound Frags"
        '
        'lblAtisFrag
        '
        Me.lblAtisFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtisFrag.Location = New System.Drawing.Point(15, 293)
        Me.lblAtisFrag.Name = "lblAtisFrag"
        Me.lblAtisFrag.Size = New System.Drawing.Size(90, 24)
        Me.lblAtisFrag.TabIndex = 1007
        Me.lblAtisFrag.Text = "ATIS"
        Me.lblAtisFrag.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mxtAtisFrag
        '
        Me.mxtAtisFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtAtisFrag.Location = New System.Drawing.Point(15, 320)
        Me.mxtAtisFrag.Mask = "000000"
        Me.mxtAtisFrag.Name = "mxtAtisFrag"
        Me.mxtAtisFrag.Size = New System.Drawing.Size(90, 31)
        Me.mxtAtisFrag.TabIndex = 1006
        '
        'lblApproachFrag
        '
        Me.lblApproachFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApproachFrag.Location = New System.Drawing.Point(15, 196)
        Me.lblApproachFrag.Name = "lblApproachFrag"
        Me.lblApproachFrag.Size = New System.Drawing.Size(90, 24)
        Me.lblApproachFrag.TabIndex = 1005
        Me.lblApproachFrag.Text = "Approach"
        Me.lblApproachFrag.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mxtApproachFrag
        '
        Me.mxtApproachFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtApproachFrag.Location = New System.Drawing.Point(15, 223)
        Me.mxtApproachFrag.Mask = "000000"
        Me.mxtApproachFrag.Name = "mxtApproachFrag"
        Me.mxtApproachFrag.Size = New System.Drawing.Size(90, 31)
        Me.mxtApproachFrag.TabIndex = 1004
        '
        'lblGroundFrag
        '
        Me.lblGroundFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroundFrag.Location = New System.Drawing.Point(15, 113)
        Me.lblGroundFrag.Name = "lblGroundFrag"
        Me.lblGroundFrag.Size = New System.Drawing.Size(90, 24)
        Me.lblGroundFrag.TabIndex = 1003
        Me.lblGroundFrag.Text = "Ground"
        Me.lblGroundFrag.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mxtGroundFrag
        '
        Me.mxtGroundFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtGroundFrag.Location = New System.Drawing.Point(15, 139)
        Me.mxtGroundFrag.Mask = "000000"
        Me.mxtGroundFrag.Name = "mxtGroundFrag"
        Me.mxtGroundFrag.Size = New System.Drawing.Size(90, 31)
        Me.mxtGroundFrag.TabIndex = 1002
        '
        'lblTwrFrag
        '
        Me.lblTwrFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTwrFrag.Location = New System.Drawing.Point(15, 23)
        Me.lblTwrFrag.Name = "lblTwrFrag"
        Me.lblTwrFrag.Size = New System.Drawing.Size(90, 24)
        Me.lblTwrFrag.TabIndex = 1001
        Me.lblTwrFrag.Text = "Tower"
        Me.lblTwrFrag.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mxtTowerFrag
        '
        Me.mxtTowerFrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtTowerFrag.Location = New System.Drawing.Point(15, 50)
        Me.mxtTowerFrag.Mask = "000000"
        Me.mxtTowerFrag.Name = "mxtTowerFrag"
        Me.mxtTowerFrag.Size = New System.Drawing.Size(90, 31)
        Me.mxtTowerFrag.TabIndex = 21
        '
        'fclsStation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1135, 639)
        Me.Controls.Add(Me.grpFrags)
        Me.Controls.Add(Me.grpOther)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grpComments)
        Me.Controls.Add(Me.grpTower)
        Me.Controls.Add(Me.grpIls)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpTacan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsStation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Station"
        CType(Me.numCampId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIls.ResumeLayout(False)
        Me.grpIls.PerformLayout()
        Me.grpTower.ResumeLayout(False)
        Me.grpTower.PerformLayout()
        Me.grpTacan.ResumeLayout(False)
        CType(Me.numCallsign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpComments.ResumeLayout(False)
        Me.grpComments.PerformLayout()
        Me.grpOther.ResumeLayout(False)
        Me.grpOther.PerformLayout()
        Me.grpFrags.ResumeLayout(False)
        Me.grpFrags.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblCampId As System.Windows.Forms.Label
    Friend WithEvents lblChannel As System.Windows.Forms.Label
    Friend WithEvents lblBand As System.Windows.Forms.Label
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblUHF As System.Windows.Forms.Label
    Friend WithEvents lblVHF As System.Windows.Forms.Label
    Friend WithEvents lblIls_1 As System.Windows.Forms.Label
    Friend WithEvents lblIls_2 As System.Windows.Forms.Label
    Friend WithEvents lblIls_3 As System.Windows.Forms.Label
    Friend WithEvents lblIls_4 As System.Windows.Forms.Label
    Friend WithEvents numCampId As NumericUpDown
    Friend WithEvents numChannel As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboBand As System.Windows.Forms.ComboBox
    Friend WithEvents numRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents numType As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnCancel As Button
    Friend WithEvents grpIls As System.Windows.Forms.GroupBox
    Friend WithEvents grpTower As System.Windows.Forms.GroupBox
    Friend WithEvents grpTacan As System.Windows.Forms.GroupBox
    Friend WithEvents grpComments As GroupBox
    Friend WithEvents txtComment2 As TextBox
    Friend WithEvents txtComment1 As TextBox
    Friend WithEvents lblObjective As Label
    Friend WithEvents lblRwy4 As Label
    Friend WithEvents lblRwy3 As Label
    Friend WithEvents lblRwy2 As Label
    Friend WithEvents lblRwy1 As Label
    Friend WithEvents lblRwyHdg4 As Label
    Friend WithEvents lblRwyHdg3 As Label
    Friend WithEvents lblRwyHdg2 As Label
    Friend WithEvents lblRwyHdg1 As Label
    Friend WithEvents btnAdd As Button
    Friend WithEvents lblVhfInfo As Label
    Friend WithEvents lblUhfInfo As Label
    Friend WithEvents lblIls4_Info As Label
    Friend WithEvents lblIls3_Info As Label
    Friend WithEvents lblIls2_Info As Label
    Friend WithEvents lblIls1_Info As Label
    Friend WithEvents mxtVHF As MaskedTextBox
    Friend WithEvents mxtIls4 As MaskedTextBox
    Friend WithEvents mxtIls3 As MaskedTextBox
    Friend WithEvents mxtIls2 As MaskedTextBox
    Friend WithEvents mxtIls1 As MaskedTextBox
    Friend WithEvents numCallsign As NumericUpDown
    Friend WithEvents lblCallsign As Label
    Friend WithEvents lblPointerName As Label
    Friend WithEvents grpOther As GroupBox
    Friend WithEvents mxtLso As MaskedTextBox
    Friend WithEvents mxtOps As MaskedTextBox
    Friend WithEvents lblOpsInfo As Label
    Friend WithEvents lblLsoInfo As Label
    Friend WithEvents lblLso As Label
    Friend WithEvents lblOps As Label
    Friend WithEvents mxtGnd As MaskedTextBox
    Friend WithEvents mxtApp As MaskedTextBox
    Friend WithEvents lblAppInfo As Label
    Friend WithEvents lblGndInfo As Label
    Friend WithEvents lblGnd As Label
    Friend WithEvents lblApp As Label
    Friend WithEvents lblVhfrange As Label
    Friend WithEvents lblUhfrange As Label
    Friend WithEvents lblAtisRange As Label
    Friend WithEvents mxtAtisVhf As MaskedTextBox
    Friend WithEvents lblAtisInfo As Label
    Friend WithEvents lblAtis As Label
    Friend WithEvents mxtUHF As MaskedTextBox
    Friend WithEvents grpFrags As GroupBox
    Friend WithEvents lblApproachFrag As Label
    Friend WithEvents mxtApproachFrag As MaskedTextBox
    Friend WithEvents lblGroundFrag As Label
    Friend WithEvents mxtGroundFrag As MaskedTextBox
    Friend WithEvents lblTwrFrag As Label
    Friend WithEvents mxtTowerFrag As MaskedTextBox
    Friend WithEvents lblPavement1 As Label
    Friend WithEvents lblLda1 As Label
    Friend WithEvents lblToda1 As Label
    Friend WithEvents lblLda4 As Label
    Friend WithEvents lblToda4 As Label
    Friend WithEvents lblPavement4 As Label
    Friend WithEvents lblLda3 As Label
    Friend WithEvents lblToda3 As Label
    Friend WithEvents lblPavement3 As Label
    Friend WithEvents lblLda2 As Label
    Friend WithEvents lblToda2 As Label
    Friend WithEvents lblPavement2 As Label
    Friend WithEvents lblAtisFrag As Label
    Friend WithEvents mxtAtisFrag As MaskedTextBox
    Friend WithEvents lblParallelRwy As Label
    Friend WithEvents ttpExplain As ToolTip
    Friend WithEvents lblMagVar As Label
End Class
End Namespace
