Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelArea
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.grpObjectives = New System.Windows.Forms.GroupBox()
        Me.grpObjData = New System.Windows.Forms.GroupBox()
        Me.numPriority = New System.Windows.Forms.NumericUpDown()
        Me.btnPriority = New System.Windows.Forms.Button()
        Me.btnLastRepair = New System.Windows.Forms.Button()
        Me.txtLastRepair = New System.Windows.Forms.TextBox()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.lblLastRepair = New System.Windows.Forms.Label()
        Me.btnLosses = New System.Windows.Forms.Button()
        Me.btnSupply = New System.Windows.Forms.Button()
        Me.btnSetFuel = New System.Windows.Forms.Button()
        Me.txtLosses = New System.Windows.Forms.TextBox()
        Me.lblLosses = New System.Windows.Forms.Label()
        Me.txtSupply = New System.Windows.Forms.TextBox()
        Me.lblSupply = New System.Windows.Forms.Label()
        Me.txtFuel = New System.Windows.Forms.TextBox()
        Me.lblFuel = New System.Windows.Forms.Label()
        Me.btnSetOwner = New System.Windows.Forms.Button()
        Me.lblFirstOwner = New System.Windows.Forms.Label()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.cboFirstOwner = New System.Windows.Forms.ComboBox()
        Me.cboCurrentOwner = New System.Windows.Forms.ComboBox()
        Me.btnDeleteObjs = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grpObjectives.SuspendLayout()
        Me.grpObjData.SuspendLayout()
        CType(Me.numPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(22, 785)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(138, 42)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(568, 785)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(6)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(138, 42)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Close"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'grpObjectives
        '
        Me.grpObjectives.Controls.Add(Me.grpObjData)
        Me.grpObjectives.Controls.Add(Me.btnDeleteObjs)
        Me.grpObjectives.Location = New System.Drawing.Point(22, 186)
        Me.grpObjectives.Margin = New System.Windows.Forms.Padding(6)
        Me.grpObjectives.Name = "grpObjectives"
        Me.grpObjectives.Padding = New System.Windows.Forms.Padding(6)
        Me.grpObjectives.Size = New System.Drawing.Size(684, 587)
        Me.grpObjectives.TabIndex = 6
        Me.grpObjectives.TabStop = False
        Me.grpObjectives.Text = "Objectives"
        '
        'grpObjData
        '
        Me.grpObjData.Controls.Add(Me.numPriority)
        Me.grpObjData.Controls.Add(Me.btnPriority)
        Me.grpObjData.Controls.Add(Me.btnLastRepair)
        Me.grpObjData.Controls.Add(Me.txtLastRepair)
        Me.grpObjData.Controls.Add(Me.lblPriority)
        Me.grpObjData.Controls.Add(Me.lblLastRepair)
        Me.grpObjData.Controls.Add(Me.btnLosses)
        Me.grpObjData.Controls.Add(Me.btnSupply)
        Me.grpObjData.Controls.Add(Me.btnSetFuel)
        Me.grpObjData.Controls.Add(Me.txtLosses)
        Me.grpObjData.Controls.Add(Me.lblLosses)
        Me.grpObjData.Controls.Add(Me.txtSupply)
        Me.grpObjData.Controls.Add(Me.lblSupply)
        Me.grpObjData.Controls.Add(Me.txtFuel)
        Me.grpObjData.Controls.Add(Me.lblFuel)
        Me.grpObjData.Controls.Add(Me.btnSetOwner)
        Me.grpObjData.Controls.Add(Me.lblFirstOwner)
        Me.grpObjData.Controls.Add(Me.lblOwner)
        Me.grpObjData.Controls.Add(Me.cboFirstOwner)
        Me.grpObjData.Controls.Add(Me.cboCurrentOwner)
        Me.grpObjData.Location = New System.Drawing.Point(11, 105)
        Me.grpObjData.Margin = New System.Windows.Forms.Padding(6)
        Me.grpObjData.Name = "grpObjData"
        Me.grpObjData.Padding = New System.Windows.Forms.Padding(6)
        Me.grpObjData.Size = New System.Drawing.Size(629, 462)
        Me.grpObjData.TabIndex = 9
        Me.grpObjData.TabStop = False
        Me.grpObjData.Text = "Data"
        '
        'numPriority
        '
        Me.numPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPriority.Location = New System.Drawing.Point(152, 151)
        Me.numPriority.Margin = New System.Windows.Forms.Padding(6)
        Me.numPriority.Name = "numPriority"
        Me.numPriority.Size = New System.Drawing.Size(112, 39)
        Me.numPriority.TabIndex = 43
        '
        'btnPriority
        '
        Me.btnPriority.Location = New System.Drawing.Point(403, 153)
        Me.btnPriority.Margin = New System.Windows.Forms.Padding(6)
        Me.btnPriority.Name = "btnPriority"
        Me.btnPriority.Size = New System.Drawing.Size(138, 42)
        Me.btnPriority.TabIndex = 42
        Me.btnPriority.Text = "Set Priority"
        Me.btnPriority.UseVisualStyleBackColor = True
        '
        'btnLastRepair
        '
        Me.btnLastRepair.Location = New System.Drawing.Point(403, 395)
        Me.btnLastRepair.Margin = New System.Windows.Forms.Padding(6)
        Me.btnLastRepair.Name = "btnLastRepair"
        Me.btnLastRepair.Size = New System.Drawing.Size(138, 42)
        Me.btnLastRepair.TabIndex = 39
        Me.btnLastRepair.Text = "Set Repair"
        Me.btnLastRepair.UseVisualStyleBackColor = True
        '
        'txtLastRepair
        '
        Me.txtLastRepair.Location = New System.Drawing.Point(152, 399)
        Me.txtLastRepair.Margin = New System.Windows.Forms.Padding(6)
        Me.txtLastRepair.Name = "txtLastRepair"
        Me.txtLastRepair.Size = New System.Drawing.Size(109, 29)
        Me.txtLastRepair.TabIndex = 37
        Me.txtLastRepair.Text = "0"
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(17, 161)
        Me.lblPriority.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(134, 26)
        Me.lblPriority.TabIndex = 41
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLastRepair
        '
        Me.lblLastRepair.Location = New System.Drawing.Point(6, 402)
        Me.lblLastRepair.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLastRepair.Name = "lblLastRepair"
        Me.lblLastRepair.Size = New System.Drawing.Size(134, 26)
        Me.lblLastRepair.TabIndex = 38
        Me.lblLastRepair.Text = "Last Repair"
        Me.lblLastRepair.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnLosses
        '
        Me.btnLosses.Location = New System.Drawing.Point(403, 342)
        Me.btnLosses.Margin = New System.Windows.Forms.Padding(6)
        Me.btnLosses.Name = "btnLosses"
        Me.btnLosses.Size = New System.Drawing.Size(138, 42)
        Me.btnLosses.TabIndex = 36
        Me.btnLosses.Text = "Set Losses"
        Me.btnLosses.UseVisualStyleBackColor = True
        '
        'btnSupply
        '
        Me.btnSupply.Location = New System.Drawing.Point(403, 288)
        Me.btnSupply.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSupply.Name = "btnSupply"
        Me.btnSupply.Size = New System.Drawing.Size(138, 42)
        Me.btnSupply.TabIndex = 35
        Me.btnSupply.Text = "Set Supply"
        Me.btnSupply.UseVisualStyleBackColor = True
        '
        'btnSetFuel
        '
        Me.btnSetFuel.Location = New System.Drawing.Point(403, 234)
        Me.btnSetFuel.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSetFuel.Name = "btnSetFuel"
        Me.btnSetFuel.Size = New System.Drawing.Size(138, 42)
        Me.btnSetFuel.TabIndex = 34
        Me.btnSetFuel.Text = "Set Fuel"
        Me.btnSetFuel.UseVisualStyleBackColor = True
        '
        'txtLosses
        '
        Me.txtLosses.Location = New System.Drawing.Point(152, 345)
        Me.txtLosses.Margin = New System.Windows.Forms.Padding(6)
        Me.txtLosses.Name = "txtLosses"
        Me.txtLosses.Size = New System.Drawing.Size(109, 29)
        Me.txtLosses.TabIndex = 32
        Me.txtLosses.Text = "0"
        '
        'lblLosses
        '
        Me.lblLosses.Location = New System.Drawing.Point(59, 348)
        Me.lblLosses.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLosses.Name = "lblLosses"
        Me.lblLosses.Size = New System.Drawing.Size(81, 26)
        Me.lblLosses.TabIndex = 33
        Me.lblLosses.Text = "Losses"
        Me.lblLosses.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSupply
        '
        Me.txtSupply.Location = New System.Drawing.Point(152, 292)
        Me.txtSupply.Margin = New System.Windows.Forms.Padding(6)
        Me.txtSupply.Name = "txtSupply"
        Me.txtSupply.Size = New System.Drawing.Size(109, 29)
        Me.txtSupply.TabIndex = 30
        Me.txtSupply.Text = "100"
        '
        'lblSupply
        '
        Me.lblSupply.Location = New System.Drawing.Point(59, 292)
        Me.lblSupply.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblSupply.Name = "lblSupply"
        Me.lblSupply.Size = New System.Drawing.Size(81, 26)
        Me.lblSupply.TabIndex = 31
        Me.lblSupply.Text = "Supply"
        Me.lblSupply.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFuel
        '
        Me.txtFuel.Location = New System.Drawing.Point(152, 238)
        Me.txtFuel.Margin = New System.Windows.Forms.Padding(6)
        Me.txtFuel.Name = "txtFuel"
        Me.txtFuel.Size = New System.Drawing.Size(109, 29)
        Me.txtFuel.TabIndex = 28
        Me.txtFuel.Text = "100"
        '
        'lblFuel
        '
        Me.lblFuel.Location = New System.Drawing.Point(59, 243)
        Me.lblFuel.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblFuel.Name = "lblFuel"
        Me.lblFuel.Size = New System.Drawing.Size(81, 26)
        Me.lblFuel.TabIndex = 29
        Me.lblFuel.Text = "Fuel"
        Me.lblFuel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSetOwner
        '
        Me.btnSetOwner.Location = New System.Drawing.Point(403, 57)
        Me.btnSetOwner.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSetOwner.Name = "btnSetOwner"
        Me.btnSetOwner.Size = New System.Drawing.Size(138, 42)
        Me.btnSetOwner.TabIndex = 11
        Me.btnSetOwner.Text = "Set Owner"
        Me.btnSetOwner.UseVisualStyleBackColor = True
        '
        'lblFirstOwner
        '
        Me.lblFirstOwner.AutoSize = True
        Me.lblFirstOwner.Location = New System.Drawing.Point(35, 90)
        Me.lblFirstOwner.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblFirstOwner.Name = "lblFirstOwner"
        Me.lblFirstOwner.Size = New System.Drawing.Size(112, 25)
        Me.lblFirstOwner.TabIndex = 10
        Me.lblFirstOwner.Text = "First Owner"
        '
        'lblOwner
        '
        Me.lblOwner.AutoSize = True
        Me.lblOwner.Location = New System.Drawing.Point(8, 38)
        Me.lblOwner.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(140, 25)
        Me.lblOwner.TabIndex = 9
        Me.lblOwner.Text = "Current Owner"
        '
        'cboFirstOwner
        '
        Me.cboFirstOwner.FormattingEnabled = True
        Me.cboFirstOwner.Location = New System.Drawing.Point(156, 85)
        Me.cboFirstOwner.Margin = New System.Windows.Forms.Padding(6)
        Me.cboFirstOwner.Name = "cboFirstOwner"
        Me.cboFirstOwner.Size = New System.Drawing.Size(219, 32)
        Me.cboFirstOwner.TabIndex = 8
        '
        'cboCurrentOwner
        '
        Me.cboCurrentOwner.FormattingEnabled = True
        Me.cboCurrentOwner.Location = New System.Drawing.Point(156, 35)
        Me.cboCurrentOwner.Margin = New System.Windows.Forms.Padding(6)
        Me.cboCurrentOwner.Name = "cboCurrentOwner"
        Me.cboCurrentOwner.Size = New System.Drawing.Size(219, 32)
        Me.cboCurrentOwner.TabIndex = 7
        '
        'btnDeleteObjs
        '
        Me.btnDeleteObjs.Location = New System.Drawing.Point(167, 41)
        Me.btnDeleteObjs.Margin = New System.Windows.Forms.Padding(6)
        Me.btnDeleteObjs.Name = "btnDeleteObjs"
        Me.btnDeleteObjs.Size = New System.Drawing.Size(189, 42)
        Me.btnDeleteObjs.TabIndex = 0
        Me.btnDeleteObjs.Text = "Delete Selected"
        Me.btnDeleteObjs.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(44, 35)
        Me.lblInfo.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(662, 120)
        Me.lblInfo.TabIndex = 7
        Me.lblInfo.Text = """Changes will only be applied to Objectives selected and shown on the map. Other O" & _
    "bjectives will remain as they are."
        '
        'fclsSelArea
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 853)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.grpObjectives)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelArea"
        Me.Text = "Change Selected Area"
        Me.TopMost = True
        Me.grpObjectives.ResumeLayout(False)
        Me.grpObjData.ResumeLayout(False)
        Me.grpObjData.PerformLayout()
        CType(Me.numPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents grpObjectives As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteObjs As System.Windows.Forms.Button
    Friend WithEvents cboCurrentOwner As System.Windows.Forms.ComboBox
    Friend WithEvents cboFirstOwner As System.Windows.Forms.ComboBox
    Friend WithEvents grpObjData As System.Windows.Forms.GroupBox
    Friend WithEvents lblFirstOwner As System.Windows.Forms.Label
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents btnSetOwner As System.Windows.Forms.Button
    Friend WithEvents btnLosses As System.Windows.Forms.Button
    Friend WithEvents btnSupply As System.Windows.Forms.Button
    Friend WithEvents btnSetFuel As System.Windows.Forms.Button
    Friend WithEvents txtLosses As System.Windows.Forms.TextBox
    Friend WithEvents lblLosses As System.Windows.Forms.Label
    Friend WithEvents txtSupply As System.Windows.Forms.TextBox
    Friend WithEvents lblSupply As System.Windows.Forms.Label
    Friend WithEvents txtFuel As System.Windows.Forms.TextBox
    Friend WithEvents lblFuel As System.Windows.Forms.Label
    Friend WithEvents btnLastRepair As System.Windows.Forms.Button
    Friend WithEvents txtLastRepair As System.Windows.Forms.TextBox
    Friend WithEvents lblLastRepair As System.Windows.Forms.Label
    Friend WithEvents btnPriority As System.Windows.Forms.Button
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents numPriority As System.Windows.Forms.NumericUpDown
End Class
End Namespace
