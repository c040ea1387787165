Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsBattalion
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblNameId = New System.Windows.Forms.Label()
        Me.txtNameId = New System.Windows.Forms.TextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.btnChangeType = New System.Windows.Forms.Button()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.cboOrders = New System.Windows.Forms.ComboBox()
        Me.lblDivision = New System.Windows.Forms.Label()
        Me.numDivision = New System.Windows.Forms.NumericUpDown()
        Me.lblDivisionVal = New System.Windows.Forms.Label()
        Me.lblRoster = New System.Windows.Forms.Label()
        Me.txtRoster = New System.Windows.Forms.TextBox()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblAobj = New System.Windows.Forms.Label()
        Me.cboAobj = New System.Windows.Forms.ComboBox()
        Me.lblParent = New System.Windows.Forms.Label()
        Me.btnAdvOptions = New System.Windows.Forms.Button()
        Me.numWpt = New System.Windows.Forms.NumericUpDown()
        Me.btnWaypoint = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(400, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = ""
        '
        'lblNameId
        '
        Me.lblNameId.Location = New System.Drawing.Point(12, 40)
        Me.lblNameId.Name = "lblNameId"
        Me.lblNameId.Size = New System.Drawing.Size(80, 20)
        Me.lblNameId.TabIndex = 1
        Me.lblNameId.Text = "Name nr"
        '
        'txtNameId
        '
        Me.txtNameId.Location = New System.Drawing.Point(100, 37)
        Me.txtNameId.Name = "txtNameId"
        Me.txtNameId.Size = New System.Drawing.Size(80, 20)
        Me.txtNameId.TabIndex = 2
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(12, 66)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(300, 20)
        Me.lblType.TabIndex = 3
        Me.lblType.Text = "Type"
        '
        'btnChangeType
        '
        Me.btnChangeType.Location = New System.Drawing.Point(318, 62)
        Me.btnChangeType.Name = "btnChangeType"
        Me.btnChangeType.Size = New System.Drawing.Size(94, 23)
        Me.btnChangeType.TabIndex = 4
        Me.btnChangeType.Text = "Change type"
        Me.btnChangeType.UseVisualStyleBackColor = True
        '
        'lblOwner
        '
        Me.lblOwner.Location = New System.Drawing.Point(12, 96)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(80, 20)
        Me.lblOwner.TabIndex = 5
        Me.lblOwner.Text = "Country"
        '
        'cboOwner
        '
        Me.cboOwner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwner.Location = New System.Drawing.Point(100, 93)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(200, 21)
        Me.cboOwner.TabIndex = 6
        '
        'lblOrders
        '
        Me.lblOrders.Location = New System.Drawing.Point(12, 123)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Size = New System.Drawing.Size(80, 20)
        Me.lblOrders.TabIndex = 7
        Me.lblOrders.Text = "Orders"
        '
        'cboOrders
        '
        Me.cboOrders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrders.Location = New System.Drawing.Point(100, 120)
        Me.cboOrders.Name = "cboOrders"
        Me.cboOrders.Size = New System.Drawing.Size(200, 21)
        Me.cboOrders.TabIndex = 8
        '
        'lblDivision
        '
        Me.lblDivision.Location = New System.Drawing.Point(12, 150)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(80, 20)
        Me.lblDivision.TabIndex = 9
        Me.lblDivision.Text = "Division"
        '
        'numDivision
        '
        Me.numDivision.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numDivision.Location = New System.Drawing.Point(100, 148)
        Me.numDivision.Name = "numDivision"
        Me.numDivision.Size = New System.Drawing.Size(80, 20)
        Me.numDivision.TabIndex = 10
        '
        'lblDivisionVal
        '
        Me.lblDivisionVal.Location = New System.Drawing.Point(186, 150)
        Me.lblDivisionVal.Name = "lblDivisionVal"
        Me.lblDivisionVal.Size = New System.Drawing.Size(226, 20)
        Me.lblDivisionVal.TabIndex = 11
        Me.lblDivisionVal.Text = ""
        '
        'lblRoster
        '
        Me.lblRoster.Location = New System.Drawing.Point(12, 177)
        Me.lblRoster.Name = "lblRoster"
        Me.lblRoster.Size = New System.Drawing.Size(80, 20)
        Me.lblRoster.TabIndex = 12
        Me.lblRoster.Text = "Roster"
        '
        'txtRoster
        '
        Me.txtRoster.Location = New System.Drawing.Point(100, 174)
        Me.txtRoster.Name = "txtRoster"
        Me.txtRoster.Size = New System.Drawing.Size(120, 20)
        Me.txtRoster.TabIndex = 13
        '
        'lblX
        '
        Me.lblX.Location = New System.Drawing.Point(12, 204)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(80, 20)
        Me.lblX.TabIndex = 14
        Me.lblX.Text = "X / Y"
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(100, 201)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(60, 20)
        Me.txtX.TabIndex = 15
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(166, 201)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(60, 20)
        Me.txtY.TabIndex = 16
        '
        'lblAobj
        '
        Me.lblAobj.Location = New System.Drawing.Point(12, 231)
        Me.lblAobj.Name = "lblAobj"
        Me.lblAobj.Size = New System.Drawing.Size(80, 20)
        Me.lblAobj.TabIndex = 17
        Me.lblAobj.Text = "Assigned Obj"
        '
        'cboAobj
        '
        Me.cboAobj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAobj.Location = New System.Drawing.Point(100, 228)
        Me.cboAobj.Name = "cboAobj"
        Me.cboAobj.Size = New System.Drawing.Size(312, 21)
        Me.cboAobj.TabIndex = 18
        '
        'lblParent
        '
        Me.lblParent.Location = New System.Drawing.Point(12, 258)
        Me.lblParent.Name = "lblParent"
        Me.lblParent.Size = New System.Drawing.Size(254, 20)
        Me.lblParent.TabIndex = 19
        Me.lblParent.Text = ""
        '
        'btnAdvOptions
        '
        Me.btnAdvOptions.Location = New System.Drawing.Point(12, 290)
        Me.btnAdvOptions.Name = "btnAdvOptions"
        Me.btnAdvOptions.Size = New System.Drawing.Size(117, 23)
        Me.btnAdvOptions.TabIndex = 20
        Me.btnAdvOptions.Text = "Advanced Options"
        Me.btnAdvOptions.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(135, 290)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnDelete.TabIndex = 21
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(256, 290)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(337, 290)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 23
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'numWpt
        '
        Me.numWpt.Location = New System.Drawing.Point(272, 256)
        Me.numWpt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numWpt.Name = "numWpt"
        Me.numWpt.Size = New System.Drawing.Size(40, 20)
        Me.numWpt.TabIndex = 24
        Me.numWpt.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnWaypoint
        '
        Me.btnWaypoint.Location = New System.Drawing.Point(318, 254)
        Me.btnWaypoint.Name = "btnWaypoint"
        Me.btnWaypoint.Size = New System.Drawing.Size(94, 23)
        Me.btnWaypoint.TabIndex = 25
        Me.btnWaypoint.Text = "Waypoint"
        Me.btnWaypoint.UseVisualStyleBackColor = True
        '
        'fclsBattalion
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 325)
        Me.Controls.Add(Me.btnWaypoint)
        Me.Controls.Add(Me.numWpt)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdvOptions)
        Me.Controls.Add(Me.lblParent)
        Me.Controls.Add(Me.cboAobj)
        Me.Controls.Add(Me.lblAobj)
        Me.Controls.Add(Me.txtY)
        Me.Controls.Add(Me.txtX)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.txtRoster)
        Me.Controls.Add(Me.lblRoster)
        Me.Controls.Add(Me.lblDivisionVal)
        Me.Controls.Add(Me.numDivision)
        Me.Controls.Add(Me.lblDivision)
        Me.Controls.Add(Me.cboOrders)
        Me.Controls.Add(Me.lblOrders)
        Me.Controls.Add(Me.cboOwner)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.btnChangeType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.txtNameId)
        Me.Controls.Add(Me.lblNameId)
        Me.Controls.Add(Me.lblName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsBattalion"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Battalion"
        CType(Me.numDivision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblNameId As System.Windows.Forms.Label
    Friend WithEvents txtNameId As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents btnChangeType As System.Windows.Forms.Button
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrders As System.Windows.Forms.Label
    Friend WithEvents cboOrders As System.Windows.Forms.ComboBox
    Friend WithEvents lblDivision As System.Windows.Forms.Label
    Friend WithEvents numDivision As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDivisionVal As System.Windows.Forms.Label
    Friend WithEvents lblRoster As System.Windows.Forms.Label
    Friend WithEvents txtRoster As System.Windows.Forms.TextBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents lblAobj As System.Windows.Forms.Label
    Friend WithEvents cboAobj As System.Windows.Forms.ComboBox
    Friend WithEvents lblParent As System.Windows.Forms.Label
    Friend WithEvents btnAdvOptions As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents numWpt As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnWaypoint As System.Windows.Forms.Button
End Class
End Namespace
