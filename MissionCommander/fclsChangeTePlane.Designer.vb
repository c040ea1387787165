Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeTePlane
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblTypeVal = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblSubType = New System.Windows.Forms.Label()
        Me.lblSpecific = New System.Windows.Forms.Label()
        Me.lblUnitSubTypeVal = New System.Windows.Forms.Label()
        Me.lblUnitSubType = New System.Windows.Forms.Label()
        Me.lblIcon = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.numId = New System.Windows.Forms.NumericUpDown()
        Me.numText = New System.Windows.Forms.NumericUpDown()
        Me.numIcon = New System.Windows.Forms.NumericUpDown()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.lblPlaneText = New System.Windows.Forms.Label()
        Me.numSpecific = New System.Windows.Forms.NumericUpDown()
        Me.numSubType = New System.Windows.Forms.NumericUpDown()
        Me.lblSubTypeVal = New System.Windows.Forms.Label()
        Me.numUnitSubType = New System.Windows.Forms.NumericUpDown()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblFoundInDbVal = New System.Windows.Forms.Label()
        Me.numType = New System.Windows.Forms.NumericUpDown()
        Me.lblDfTextName = New System.Windows.Forms.Label()
        Me.lblTextName = New System.Windows.Forms.Label()
        Me.lblProposedDfID = New System.Windows.Forms.Label()
        Me.lblProposedDfIDVal = New System.Windows.Forms.Label()
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.lblFltVeh = New System.Windows.Forms.Label()
        Me.lblFltUnit = New System.Windows.Forms.Label()
        Me.lblFlightUnit = New System.Windows.Forms.Label()
        Me.lblFltCt = New System.Windows.Forms.Label()
        Me.lblFlightCt = New System.Windows.Forms.Label()
        Me.lblSqVeh = New System.Windows.Forms.Label()
        Me.lblSqUnit = New System.Windows.Forms.Label()
        Me.lblSquadronUnit = New System.Windows.Forms.Label()
        Me.lblSqCt = New System.Windows.Forms.Label()
        Me.lblSquadronCt = New System.Windows.Forms.Label()
        Me.lblClickMe = New System.Windows.Forms.Label()
        CType(Me.numId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpecific, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSubType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUnitSubType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(7, 21)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(137, 23)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Comment / Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(577, 361)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(16, 361)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblTypeVal
        '
        Me.lblTypeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeVal.Location = New System.Drawing.Point(247, 58)
        Me.lblTypeVal.Name = "lblTypeVal"
        Me.lblTypeVal.Size = New System.Drawing.Size(220, 23)
        Me.lblTypeVal.TabIndex = 5
        Me.lblTypeVal.Text = "TypeVal"
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(17, 58)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(123, 23)
        Me.lblType.TabIndex = 4
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSubType
        '
        Me.lblSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubType.Location = New System.Drawing.Point(17, 98)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(123, 23)
        Me.lblSubType.TabIndex = 6
        Me.lblSubType.Text = "SubType"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSpecific
        '
        Me.lblSpecific.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecific.Location = New System.Drawing.Point(17, 139)
        Me.lblSpecific.Name = "lblSpecific"
        Me.lblSpecific.Size = New System.Drawing.Size(123, 23)
        Me.lblSpecific.TabIndex = 8
        Me.lblSpecific.Text = "Specific"
        Me.lblSpecific.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUnitSubTypeVal
        '
        Me.lblUnitSubTypeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitSubTypeVal.Location = New System.Drawing.Point(247, 178)
        Me.lblUnitSubTypeVal.Name = "lblUnitSubTypeVal"
        Me.lblUnitSubTypeVal.Size = New System.Drawing.Size(220, 23)
        Me.lblUnitSubTypeVal.TabIndex = 11
        Me.lblUnitSubTypeVal.Text = "UnitSubTypeVal"
        '
        'lblUnitSubType
        '
        Me.lblUnitSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitSubType.Location = New System.Drawing.Point(17, 178)
        Me.lblUnitSubType.Name = "lblUnitSubType"
        Me.lblUnitSubType.Size = New System.Drawing.Size(123, 23)
        Me.lblUnitSubType.TabIndex = 10
        Me.lblUnitSubType.Text = "Unit SubType"
        Me.lblUnitSubType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIcon
        '
        Me.lblIcon.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIcon.Location = New System.Drawing.Point(17, 323)
        Me.lblIcon.Name = "lblIcon"
        Me.lblIcon.Size = New System.Drawing.Size(123, 23)
        Me.lblIcon.TabIndex = 12
        Me.lblIcon.Text = "Icon"
        Me.lblIcon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(17, 274)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(123, 23)
        Me.lblText.TabIndex = 14
        Me.lblText.Text = "Text"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(17, 216)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(123, 23)
        Me.lblID.TabIndex = 16
        Me.lblID.Text = "DogFight ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numId
        '
        Me.numId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numId.Location = New System.Drawing.Point(150, 214)
        Me.numId.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numId.Name = "numId"
        Me.numId.Size = New System.Drawing.Size(86, 26)
        Me.numId.TabIndex = 17
        '
        'numText
        '
        Me.numText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numText.Location = New System.Drawing.Point(150, 272)
        Me.numText.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numText.Name = "numText"
        Me.numText.Size = New System.Drawing.Size(86, 26)
        Me.numText.TabIndex = 18
        '
        'numIcon
        '
        Me.numIcon.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIcon.Location = New System.Drawing.Point(150, 321)
        Me.numIcon.Maximum = New Decimal(New Integer() {10200, 0, 0, 0})
        Me.numIcon.Minimum = New Decimal(New Integer() {10065, 0, 0, 0})
        Me.numIcon.Name = "numIcon"
        Me.numIcon.Size = New System.Drawing.Size(86, 26)
        Me.numIcon.TabIndex = 19
        Me.numIcon.Value = New Decimal(New Integer() {10065, 0, 0, 0})
        '
        'picIcon
        '
        Me.picIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picIcon.Location = New System.Drawing.Point(251, 319)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(46, 30)
        Me.picIcon.TabIndex = 20
        Me.picIcon.TabStop = False
        '
        'lblPlaneText
        '
        Me.lblPlaneText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlaneText.Location = New System.Drawing.Point(247, 287)
        Me.lblPlaneText.Name = "lblPlaneText"
        Me.lblPlaneText.Size = New System.Drawing.Size(224, 23)
        Me.lblPlaneText.TabIndex = 21
        Me.lblPlaneText.Text = "lblPlaneText"
        '
        'numSpecific
        '
        Me.numSpecific.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSpecific.Location = New System.Drawing.Point(150, 137)
        Me.numSpecific.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numSpecific.Name = "numSpecific"
        Me.numSpecific.Size = New System.Drawing.Size(86, 26)
        Me.numSpecific.TabIndex = 22
        '
        'numSubType
        '
        Me.numSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSubType.Location = New System.Drawing.Point(150, 96)
        Me.numSubType.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numSubType.Name = "numSubType"
        Me.numSubType.Size = New System.Drawing.Size(86, 26)
        Me.numSubType.TabIndex = 23
        '
        'lblSubTypeVal
        '
        Me.lblSubTypeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTypeVal.Location = New System.Drawing.Point(247, 98)
        Me.lblSubTypeVal.Name = "lblSubTypeVal"
        Me.lblSubTypeVal.Size = New System.Drawing.Size(220, 23)
        Me.lblSubTypeVal.TabIndex = 24
        Me.lblSubTypeVal.Text = "SubTypeVal"
        '
        'numUnitSubType
        '
        Me.numUnitSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUnitSubType.Location = New System.Drawing.Point(150, 176)
        Me.numUnitSubType.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numUnitSubType.Name = "numUnitSubType"
        Me.numUnitSubType.Size = New System.Drawing.Size(86, 26)
        Me.numUnitSubType.TabIndex = 25
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(150, 18)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(502, 26)
        Me.txtName.TabIndex = 26
        '
        'lblFoundInDbVal
        '
        Me.lblFoundInDbVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFoundInDbVal.Location = New System.Drawing.Point(247, 139)
        Me.lblFoundInDbVal.Name = "lblFoundInDbVal"
        Me.lblFoundInDbVal.Size = New System.Drawing.Size(181, 23)
        Me.lblFoundInDbVal.TabIndex = 28
        Me.lblFoundInDbVal.Text = "FoundInDbVal"
        '
        'numType
        '
        Me.numType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numType.Location = New System.Drawing.Point(150, 56)
        Me.numType.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.numType.Name = "numType"
        Me.numType.Size = New System.Drawing.Size(86, 26)
        Me.numType.TabIndex = 29
        '
        'lblDfTextName
        '
        Me.lblDfTextName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDfTextName.Location = New System.Drawing.Point(247, 216)
        Me.lblDfTextName.Name = "lblDfTextName"
        Me.lblDfTextName.Size = New System.Drawing.Size(220, 23)
        Me.lblDfTextName.TabIndex = 30
        Me.lblDfTextName.Text = "lblDfTextName"
        '
        'lblTextName
        '
        Me.lblTextName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextName.Location = New System.Drawing.Point(248, 264)
        Me.lblTextName.Name = "lblTextName"
        Me.lblTextName.Size = New System.Drawing.Size(224, 23)
        Me.lblTextName.TabIndex = 31
        Me.lblTextName.Text = "lblTextName"
        '
        'lblProposedDfID
        '
        Me.lblProposedDfID.Location = New System.Drawing.Point(44, 242)
        Me.lblProposedDfID.Name = "lblProposedDfID"
        Me.lblProposedDfID.Size = New System.Drawing.Size(100, 12)
        Me.lblProposedDfID.TabIndex = 32
        Me.lblProposedDfID.Text = "Proposed DF ID"
        Me.lblProposedDfID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProposedDfIDVal
        '
        Me.lblProposedDfIDVal.Location = New System.Drawing.Point(150, 242)
        Me.lblProposedDfIDVal.Name = "lblProposedDfIDVal"
        Me.lblProposedDfIDVal.Size = New System.Drawing.Size(41, 12)
        Me.lblProposedDfIDVal.TabIndex = 33
        Me.lblProposedDfIDVal.Text = "99999"
        '
        'grpInfo
        '
        Me.grpInfo.Controls.Add(Me.lblFltVeh)
        Me.grpInfo.Controls.Add(Me.lblFltUnit)
        Me.grpInfo.Controls.Add(Me.lblFlightUnit)
        Me.grpInfo.Controls.Add(Me.lblFltCt)
        Me.grpInfo.Controls.Add(Me.lblFlightCt)
        Me.grpInfo.Controls.Add(Me.lblSqVeh)
        Me.grpInfo.Controls.Add(Me.lblSqUnit)
        Me.grpInfo.Controls.Add(Me.lblSquadronUnit)
        Me.grpInfo.Controls.Add(Me.lblSqCt)
        Me.grpInfo.Controls.Add(Me.lblSquadronCt)
        Me.grpInfo.Location = New System.Drawing.Point(473, 56)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(179, 183)
        Me.grpInfo.TabIndex = 34
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Info"
        '
        'lblFltVeh
        '
        Me.lblFltVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFltVeh.Location = New System.Drawing.Point(6, 154)
        Me.lblFltVeh.Name = "lblFltVeh"
        Me.lblFltVeh.Size = New System.Drawing.Size(167, 23)
        Me.lblFltVeh.TabIndex = 14
        Me.lblFltVeh.Text = "lblFltVeh"
        '
        'lblFltUnit
        '
        Me.lblFltUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFltUnit.Location = New System.Drawing.Point(83, 131)
        Me.lblFltUnit.Name = "lblFltUnit"
        Me.lblFltUnit.Size = New System.Drawing.Size(55, 23)
        Me.lblFltUnit.TabIndex = 13
        Me.lblFltUnit.Text = "99999"
        '
        'lblFlightUnit
        '
        Me.lblFlightUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlightUnit.Location = New System.Drawing.Point(6, 131)
        Me.lblFlightUnit.Name = "lblFlightUnit"
        Me.lblFlightUnit.Size = New System.Drawing.Size(71, 23)
        Me.lblFlightUnit.TabIndex = 12
        Me.lblFlightUnit.Text = "FLT Unit"
        '
        'lblFltCt
        '
        Me.lblFltCt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFltCt.Location = New System.Drawing.Point(83, 104)
        Me.lblFltCt.Name = "lblFltCt"
        Me.lblFltCt.Size = New System.Drawing.Size(55, 23)
        Me.lblFltCt.TabIndex = 11
        Me.lblFltCt.Text = "99999"
        '
        'lblFlightCt
        '
        Me.lblFlightCt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlightCt.Location = New System.Drawing.Point(6, 104)
        Me.lblFlightCt.Name = "lblFlightCt"
        Me.lblFlightCt.Size = New System.Drawing.Size(71, 23)
        Me.lblFlightCt.TabIndex = 10
        Me.lblFlightCt.Text = "FLT CT"
        '
        'lblSqVeh
        '
        Me.lblSqVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqVeh.Location = New System.Drawing.Point(6, 66)
        Me.lblSqVeh.Name = "lblSqVeh"
        Me.lblSqVeh.Size = New System.Drawing.Size(167, 23)
        Me.lblSqVeh.TabIndex = 9
        Me.lblSqVeh.Text = "lblSqVeh"
        '
        'lblSqUnit
        '
        Me.lblSqUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqUnit.Location = New System.Drawing.Point(83, 43)
        Me.lblSqUnit.Name = "lblSqUnit"
        Me.lblSqUnit.Size = New System.Drawing.Size(55, 23)
        Me.lblSqUnit.TabIndex = 8
        Me.lblSqUnit.Text = "99999"
        '
        'lblSquadronUnit
        '
        Me.lblSquadronUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquadronUnit.Location = New System.Drawing.Point(6, 43)
        Me.lblSquadronUnit.Name = "lblSquadronUnit"
        Me.lblSquadronUnit.Size = New System.Drawing.Size(71, 23)
        Me.lblSquadronUnit.TabIndex = 7
        Me.lblSquadronUnit.Text = "SQ Unit"
        '
        'lblSqCt
        '
        Me.lblSqCt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqCt.Location = New System.Drawing.Point(83, 16)
        Me.lblSqCt.Name = "lblSqCt"
        Me.lblSqCt.Size = New System.Drawing.Size(55, 23)
        Me.lblSqCt.TabIndex = 6
        Me.lblSqCt.Text = "99999"
        '
        'lblSquadronCt
        '
        Me.lblSquadronCt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquadronCt.Location = New System.Drawing.Point(6, 16)
        Me.lblSquadronCt.Name = "lblSquadronCt"
        Me.lblSquadronCt.Size = New System.Drawing.Size(71, 23)
        Me.lblSquadronCt.TabIndex = 5
        Me.lblSquadronCt.Text = "SQ CT"
        '
        'lblClickMe
        '
        Me.lblClickMe.Location = New System.Drawing.Point(192, 242)
        Me.lblClickMe.Name = "lblClickMe"
        Me.lblClickMe.Size = New System.Drawing.Size(99, 12)
        Me.lblClickMe.TabIndex = 35
        Me.lblClickMe.Text = "<- click nr to insert"
        Me.lblClickMe.Visible = False
        '
        'fclsChangeTePlane
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 396)
        Me.Controls.Add(Me.lblClickMe)
        Me.Controls.Add(Me.grpInfo)
        Me.Controls.Add(Me.lblProposedDfIDVal)
        Me.Controls.Add(Me.lblProposedDfID)
        Me.Controls.Add(Me.lblTextName)
        Me.Controls.Add(Me.lblDfTextName)
        Me.Controls.Add(Me.numType)
        Me.Controls.Add(Me.lblFoundInDbVal)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.numUnitSubType)
        Me.Controls.Add(Me.lblSubTypeVal)
        Me.Controls.Add(Me.numSubType)
        Me.Controls.Add(Me.numSpecific)
        Me.Controls.Add(Me.lblPlaneText)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.numIcon)
        Me.Controls.Add(Me.numText)
        Me.Controls.Add(Me.numId)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblIcon)
        Me.Controls.Add(Me.lblUnitSubTypeVal)
        Me.Controls.Add(Me.lblUnitSubType)
        Me.Controls.Add(Me.lblSpecific)
        Me.Controls.Add(Me.lblSubType)
        Me.Controls.Add(Me.lblTypeVal)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsChangeTePlane"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change TePlane"
        CType(Me.numId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpecific, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSubType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUnitSubType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblTypeVal As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblSubType As System.Windows.Forms.Label
    Friend WithEvents lblSpecific As System.Windows.Forms.Label
    Friend WithEvents lblUnitSubTypeVal As System.Windows.Forms.Label
    Friend WithEvents lblUnitSubType As System.Windows.Forms.Label
    Friend WithEvents lblIcon As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents numId As System.Windows.Forms.NumericUpDown
    Friend WithEvents numText As System.Windows.Forms.NumericUpDown
    Friend WithEvents numIcon As System.Windows.Forms.NumericUpDown
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblPlaneText As System.Windows.Forms.Label
    Friend WithEvents numSpecific As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSubType As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSubTypeVal As System.Windows.Forms.Label
    Friend WithEvents numUnitSubType As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblFoundInDbVal As System.Windows.Forms.Label
    Friend WithEvents numType As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDfTextName As System.Windows.Forms.Label
    Friend WithEvents lblTextName As System.Windows.Forms.Label
    Friend WithEvents lblProposedDfID As System.Windows.Forms.Label
    Friend WithEvents lblProposedDfIDVal As System.Windows.Forms.Label
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblFltVeh As System.Windows.Forms.Label
    Friend WithEvents lblFltUnit As System.Windows.Forms.Label
    Friend WithEvents lblFlightUnit As System.Windows.Forms.Label
    Friend WithEvents lblFltCt As System.Windows.Forms.Label
    Friend WithEvents lblFlightCt As System.Windows.Forms.Label
    Friend WithEvents lblSqVeh As System.Windows.Forms.Label
    Friend WithEvents lblSqUnit As System.Windows.Forms.Label
    Friend WithEvents lblSquadronUnit As System.Windows.Forms.Label
    Friend WithEvents lblSqCt As System.Windows.Forms.Label
    Friend WithEvents lblSquadronCt As System.Windows.Forms.Label
    Friend WithEvents lblClickMe As System.Windows.Forms.Label
End Class
End Namespace
