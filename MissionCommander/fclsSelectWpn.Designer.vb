Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelectWpn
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
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cboWpn = New System.Windows.Forms.ComboBox()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblInfo3 = New System.Windows.Forms.Label()
        Me.lblAircraft = New System.Windows.Forms.Label()
        Me.lblWpn = New System.Windows.Forms.Label()
        Me.lblHpt = New System.Windows.Forms.Label()
        Me.lblInfo4 = New System.Windows.Forms.Label()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.lblNewVeh = New System.Windows.Forms.Label()
        Me.lblPrevVeh = New System.Windows.Forms.Label()
        Me.chbAlways = New System.Windows.Forms.CheckBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblWeight = New System.Windows.Forms.Label()
        Me.lblTypeVal = New System.Windows.Forms.Label()
        Me.lblWeightVal = New System.Windows.Forms.Label()
        Me.lblNewWeightVal = New System.Windows.Forms.Label()
        Me.lblNewTypeVal = New System.Windows.Forms.Label()
        Me.lblNewWeight = New System.Windows.Forms.Label()
        Me.lblNewType = New System.Windows.Forms.Label()
        Me.lblHptVal = New System.Windows.Forms.Label()
        Me.grpPrevWpn = New System.Windows.Forms.GroupBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblAmountVal = New System.Windows.Forms.Label()
        Me.lblWeapon = New System.Windows.Forms.Label()
        Me.grpNewWpn = New System.Windows.Forms.GroupBox()
        Me.lblNewMaxVal = New System.Windows.Forms.Label()
        Me.lblNewMax = New System.Windows.Forms.Label()
        Me.lblReason = New System.Windows.Forms.Label()
        Me.lblMissionVal = New System.Windows.Forms.Label()
        Me.lblMission = New System.Windows.Forms.Label()
        Me.grpPrevWpn.SuspendLayout()
        Me.grpNewWpn.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(273, 424)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cboWpn
        '
        Me.cboWpn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWpn.FormattingEnabled = True
        Me.cboWpn.Location = New System.Drawing.Point(8, 33)
        Me.cboWpn.Name = "cboWpn"
        Me.cboWpn.Size = New System.Drawing.Size(320, 28)
        Me.cboWpn.TabIndex = 1
        '
        'lblInfo1
        '
        Me.lblInfo1.Location = New System.Drawing.Point(20, 37)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(64, 15)
        Me.lblInfo1.TabIndex = 2
        Me.lblInfo1.Text = "For aircraft:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(15, 424)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblInfo3
        '
        Me.lblInfo3.Location = New System.Drawing.Point(85, 227)
        Me.lblInfo3.Name = "lblInfo3"
        Me.lblInfo3.Size = New System.Drawing.Size(235, 15)
        Me.lblInfo3.TabIndex = 5
        Me.lblInfo3.Text = "lblInfo3"
        '
        'lblAircraft
        '
        Me.lblAircraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAircraft.Location = New System.Drawing.Point(83, 35)
        Me.lblAircraft.Name = "lblAircraft"
        Me.lblAircraft.Size = New System.Drawing.Size(165, 20)
        Me.lblAircraft.TabIndex = 6
        Me.lblAircraft.Text = "lblAircraft"
        '
        'lblWpn
        '
        Me.lblWpn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWpn.ForeColor = System.Drawing.Color.Blue
        Me.lblWpn.Location = New System.Drawing.Point(70, 17)
        Me.lblWpn.Name = "lblWpn"
        Me.lblWpn.Size = New System.Drawing.Size(257, 28)
        Me.lblWpn.TabIndex = 8
        Me.lblWpn.Text = "lblWpn"
        '
        'lblHpt
        '
        Me.lblHpt.Location = New System.Drawing.Point(9, 63)
        Me.lblHpt.Name = "lblHpt"
        Me.lblHpt.Size = New System.Drawing.Size(71, 15)
        Me.lblHpt.TabIndex = 9
        Me.lblHpt.Text = "Hardpoint:"
        Me.lblHpt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInfo4
        '
        Me.lblInfo4.Location = New System.Drawing.Point(8, 15)
        Me.lblInfo4.Name = "lblInfo4"
        Me.lblInfo4.Size = New System.Drawing.Size(239, 15)
        Me.lblInfo4.TabIndex = 10
        Me.lblInfo4.Text = "Please select the weapon that you want to use."
        '
        'lblBy
        '
        Me.lblBy.Location = New System.Drawing.Point(90, 403)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(24, 14)
        Me.lblBy.TabIndex = 65
        Me.lblBy.Text = "by:"
        Me.lblBy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNewVeh
        '
        Me.lblNewVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVeh.Location = New System.Drawing.Point(114, 403)
        Me.lblNewVeh.Name = "lblNewVeh"
        Me.lblNewVeh.Size = New System.Drawing.Size(206, 18)
        Me.lblNewVeh.TabIndex = 64
        Me.lblNewVeh.Text = "lblNewVeh"
        '
        'lblPrevVeh
        '
        Me.lblPrevVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevVeh.Location = New System.Drawing.Point(114, 383)
        Me.lblPrevVeh.Name = "lblPrevVeh"
        Me.lblPrevVeh.Size = New System.Drawing.Size(206, 18)
        Me.lblPrevVeh.TabIndex = 63
        Me.lblPrevVeh.Text = "lblPrevVeh"
        '
        'chbAlways
        '
        Me.chbAlways.AutoSize = True
        Me.chbAlways.Location = New System.Drawing.Point(18, 383)
        Me.chbAlways.Name = "chbAlways"
        Me.chbAlways.Size = New System.Drawing.Size(100, 17)
        Me.chbAlways.TabIndex = 62
        Me.chbAlways.Text = "Always replace:"
        Me.chbAlways.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(24, 53)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(47, 15)
        Me.lblType.TabIndex = 66
        Me.lblType.Text = "Type:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWeight
        '
        Me.lblWeight.Location = New System.Drawing.Point(24, 72)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(47, 15)
        Me.lblWeight.TabIndex = 67
        Me.lblWeight.Text = "Weight:"
        Me.lblWeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTypeVal
        '
        Me.lblTypeVal.Location = New System.Drawing.Point(70, 53)
        Me.lblTypeVal.Name = "lblTypeVal"
        Me.lblTypeVal.Size = New System.Drawing.Size(230, 15)
        Me.lblTypeVal.TabIndex = 68
        Me.lblTypeVal.Text = "lblTypeVal"
        '
        'lblWeightVal
        '
        Me.lblWeightVal.Location = New System.Drawing.Point(70, 72)
        Me.lblWeightVal.Name = "lblWeightVal"
        Me.lblWeightVal.Size = New System.Drawing.Size(230, 15)
        Me.lblWeightVal.TabIndex = 69
        Me.lblWeightVal.Text = "lblWeightVal"
        '
        'lblNewWeightVal
        '
        Me.lblNewWeightVal.Location = New System.Drawing.Point(78, 83)
        Me.lblNewWeightVal.Name = "lblNewWeightVal"
        Me.lblNewWeightVal.Size = New System.Drawing.Size(212, 15)
        Me.lblNewWeightVal.TabIndex = 73
        Me.lblNewWeightVal.Text = "lblNewWeightVal"
        '
        'lblNewTypeVal
        '
        Me.lblNewTypeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewTypeVal.ForeColor = System.Drawing.Color.Black
        Me.lblNewTypeVal.Location = New System.Drawing.Point(78, 65)
        Me.lblNewTypeVal.Name = "lblNewTypeVal"
        Me.lblNewTypeVal.Size = New System.Drawing.Size(212, 15)
        Me.lblNewTypeVal.TabIndex = 72
        Me.lblNewTypeVal.Text = "lblNewTypeVal"
        '
        'lblNewWeight
        '
        Me.lblNewWeight.Location = New System.Drawing.Point(32, 83)
        Me.lblNewWeight.Name = "lblNewWeight"
        Me.lblNewWeight.Size = New System.Drawing.Size(47, 15)
        Me.lblNewWeight.TabIndex = 71
        Me.lblNewWeight.Text = "Weight:"
        Me.lblNewWeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNewType
        '
        Me.lblNewType.Location = New System.Drawing.Point(29, 64)
        Me.lblNewType.Name = "lblNewType"
        Me.lblNewType.Size = New System.Drawing.Size(47, 15)
        Me.lblNewType.TabIndex = 70
        Me.lblNewType.Text = "Type:"
        Me.lblNewType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHptVal
        '
        Me.lblHptVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHptVal.Location = New System.Drawing.Point(83, 60)
        Me.lblHptVal.Name = "lblHptVal"
        Me.lblHptVal.Size = New System.Drawing.Size(165, 20)
        Me.lblHptVal.TabIndex = 74
        Me.lblHptVal.Text = "lblHptVal"
        '
        'grpPrevWpn
        '
        Me.grpPrevWpn.Controls.Add(Me.lblAmount)
        Me.grpPrevWpn.Controls.Add(Me.lblAmountVal)
        Me.grpPrevWpn.Controls.Add(Me.lblWeapon)
        Me.grpPrevWpn.Controls.Add(Me.lblWpn)
        Me.grpPrevWpn.Controls.Add(Me.lblType)
        Me.grpPrevWpn.Controls.Add(Me.lblWeight)
        Me.grpPrevWpn.Controls.Add(Me.lblTypeVal)
        Me.grpPrevWpn.Controls.Add(Me.lblWeightVal)
        Me.grpPrevWpn.ForeColor = System.Drawing.Color.Black
        Me.grpPrevWpn.Location = New System.Drawing.Point(15, 90)
        Me.grpPrevWpn.Name = "grpPrevWpn"
        Me.grpPrevWpn.Size = New System.Drawing.Size(333, 130)
        Me.grpPrevWpn.TabIndex = 75
        Me.grpPrevWpn.TabStop = False
        Me.grpPrevWpn.Text = "Found weapon"
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(24, 91)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(47, 15)
        Me.lblAmount.TabIndex = 71
        Me.lblAmount.Text = "Amount:"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAmountVal
        '
        Me.lblAmountVal.Location = New System.Drawing.Point(70, 91)
        Me.lblAmountVal.Name = "lblAmountVal"
        Me.lblAmountVal.Size = New System.Drawing.Size(230, 15)
        Me.lblAmountVal.TabIndex = 72
        Me.lblAmountVal.Text = "lblAmountVal"
        '
        'lblWeapon
        '
        Me.lblWeapon.Location = New System.Drawing.Point(13, 25)
        Me.lblWeapon.Name = "lblWeapon"
        Me.lblWeapon.Size = New System.Drawing.Size(58, 15)
        Me.lblWeapon.TabIndex = 70
        Me.lblWeapon.Text = "Weapon:"
        Me.lblWeapon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpNewWpn
        '
        Me.grpNewWpn.Controls.Add(Me.lblNewMaxVal)
        Me.grpNewWpn.Controls.Add(Me.lblNewMax)
        Me.grpNewWpn.Controls.Add(Me.lblInfo4)
        Me.grpNewWpn.Controls.Add(Me.lblNewWeightVal)
        Me.grpNewWpn.Controls.Add(Me.cboWpn)
        Me.grpNewWpn.Controls.Add(Me.lblNewTypeVal)
        Me.grpNewWpn.Controls.Add(Me.lblNewType)
        Me.grpNewWpn.Controls.Add(Me.lblNewWeight)
        Me.grpNewWpn.ForeColor = System.Drawing.Color.Black
        Me.grpNewWpn.Location = New System.Drawing.Point(14, 245)
        Me.grpNewWpn.Name = "grpNewWpn"
        Me.grpNewWpn.Size = New System.Drawing.Size(334, 128)
        Me.grpNewWpn.TabIndex = 76
        Me.grpNewWpn.TabStop = False
        Me.grpNewWpn.Text = "Replace weapon"
        '
        'lblNewMaxVal
        '
        Me.lblNewMaxVal.Location = New System.Drawing.Point(78, 102)
        Me.lblNewMaxVal.Name = "lblNewMaxVal"
        Me.lblNewMaxVal.Size = New System.Drawing.Size(212, 15)
        Me.lblNewMaxVal.TabIndex = 75
        Me.lblNewMaxVal.Text = "lblMaxVal"
        '
        'lblNewMax
        '
        Me.lblNewMax.Location = New System.Drawing.Point(17, 102)
        Me.lblNewMax.Name = "lblNewMax"
        Me.lblNewMax.Size = New System.Drawing.Size(62, 15)
        Me.lblNewMax.TabIndex = 74
        Me.lblNewMax.Text = "Max Load:"
        Me.lblNewMax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(15, 227)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(71, 15)
        Me.lblReason.TabIndex = 77
        Me.lblReason.Text = "Reason:"
        Me.lblReason.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMissionVal
        '
        Me.lblMissionVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissionVal.Location = New System.Drawing.Point(83, 9)
        Me.lblMissionVal.Name = "lblMissionVal"
        Me.lblMissionVal.Size = New System.Drawing.Size(165, 20)
        Me.lblMissionVal.TabIndex = 79
        Me.lblMissionVal.Text = "lblMissionVal"
        '
        'lblMission
        '
        Me.lblMission.Location = New System.Drawing.Point(22, 11)
        Me.lblMission.Name = "lblMission"
        Me.lblMission.Size = New System.Drawing.Size(59, 15)
        Me.lblMission.TabIndex = 78
        Me.lblMission.Text = "Mission:"
        Me.lblMission.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fclsSelectWpn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMissionVal)
        Me.Controls.Add(Me.lblMission)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.lblHptVal)
        Me.Controls.Add(Me.lblBy)
        Me.Controls.Add(Me.lblNewVeh)
        Me.Controls.Add(Me.lblPrevVeh)
        Me.Controls.Add(Me.chbAlways)
        Me.Controls.Add(Me.lblHpt)
        Me.Controls.Add(Me.lblAircraft)
        Me.Controls.Add(Me.lblInfo3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.grpPrevWpn)
        Me.Controls.Add(Me.grpNewWpn)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelectWpn"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Weapon"
        Me.TopMost = True
        Me.grpPrevWpn.ResumeLayout(False)
        Me.grpNewWpn.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cboWpn As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInfo3 As System.Windows.Forms.Label
    Friend WithEvents lblAircraft As System.Windows.Forms.Label
    Friend WithEvents lblWpn As System.Windows.Forms.Label
    Friend WithEvents lblHpt As System.Windows.Forms.Label
    Friend WithEvents lblInfo4 As System.Windows.Forms.Label
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents lblNewVeh As System.Windows.Forms.Label
    Friend WithEvents lblPrevVeh As System.Windows.Forms.Label
    Friend WithEvents chbAlways As System.Windows.Forms.CheckBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents lblTypeVal As System.Windows.Forms.Label
    Friend WithEvents lblWeightVal As System.Windows.Forms.Label
    Friend WithEvents lblNewWeightVal As System.Windows.Forms.Label
    Friend WithEvents lblNewTypeVal As System.Windows.Forms.Label
    Friend WithEvents lblNewWeight As System.Windows.Forms.Label
    Friend WithEvents lblNewType As System.Windows.Forms.Label
    Friend WithEvents lblHptVal As System.Windows.Forms.Label
    Friend WithEvents grpPrevWpn As System.Windows.Forms.GroupBox
    Friend WithEvents grpNewWpn As System.Windows.Forms.GroupBox
    Friend WithEvents lblWeapon As System.Windows.Forms.Label
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblAmountVal As System.Windows.Forms.Label
    Friend WithEvents lblNewMaxVal As System.Windows.Forms.Label
    Friend WithEvents lblNewMax As System.Windows.Forms.Label
    Friend WithEvents lblMissionVal As System.Windows.Forms.Label
    Friend WithEvents lblMission As System.Windows.Forms.Label
End Class
End Namespace
