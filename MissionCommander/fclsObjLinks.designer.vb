Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsObjLinks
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
        Me.grpCosts = New System.Windows.Forms.GroupBox()
        Me.lblRailVal = New System.Windows.Forms.Label()
        Me.trbRail = New System.Windows.Forms.TrackBar()
        Me.lblRail = New System.Windows.Forms.Label()
        Me.lblLowAirVal = New System.Windows.Forms.Label()
        Me.trbLowAir = New System.Windows.Forms.TrackBar()
        Me.lblLowAir = New System.Windows.Forms.Label()
        Me.lblAirVal = New System.Windows.Forms.Label()
        Me.trbAir = New System.Windows.Forms.TrackBar()
        Me.lblAir = New System.Windows.Forms.Label()
        Me.lblNavalVal = New System.Windows.Forms.Label()
        Me.trbNaval = New System.Windows.Forms.TrackBar()
        Me.lblNaval = New System.Windows.Forms.Label()
        Me.lblTrackedVal = New System.Windows.Forms.Label()
        Me.trbTracked = New System.Windows.Forms.TrackBar()
        Me.lblTracked = New System.Windows.Forms.Label()
        Me.lblWheeledVal = New System.Windows.Forms.Label()
        Me.trbWheeled = New System.Windows.Forms.TrackBar()
        Me.lblWheeled = New System.Windows.Forms.Label()
        Me.lblFootVal = New System.Windows.Forms.Label()
        Me.trbFoot = New System.Windows.Forms.TrackBar()
        Me.lblFoot = New System.Windows.Forms.Label()
        Me.lblStaticVal = New System.Windows.Forms.Label()
        Me.trbStatic = New System.Windows.Forms.TrackBar()
        Me.lblStatic = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblLinkName = New System.Windows.Forms.Label()
        Me.lblObj = New System.Windows.Forms.Label()
        Me.cboObjId = New System.Windows.Forms.ComboBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnAutoLink = New System.Windows.Forms.Button()
        Me.lblAutoLink = New System.Windows.Forms.Label()
        Me.chbLinkBothDirection = New System.Windows.Forms.CheckBox()
        Me.grpCosts.SuspendLayout()
        CType(Me.trbRail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbLowAir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbAir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbNaval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbTracked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbWheeled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbFoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(769, 425)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpCosts
        '
        Me.grpCosts.Controls.Add(Me.lblRailVal)
        Me.grpCosts.Controls.Add(Me.trbRail)
        Me.grpCosts.Controls.Add(Me.lblRail)
        Me.grpCosts.Controls.Add(Me.lblLowAirVal)
        Me.grpCosts.Controls.Add(Me.trbLowAir)
        Me.grpCosts.Controls.Add(Me.lblLowAir)
        Me.grpCosts.Controls.Add(Me.lblAirVal)
        Me.grpCosts.Controls.Add(Me.trbAir)
        Me.grpCosts.Controls.Add(Me.lblAir)
        Me.grpCosts.Controls.Add(Me.lblNavalVal)
        Me.grpCosts.Controls.Add(Me.trbNaval)
        Me.grpCosts.Controls.Add(Me.lblNaval)
        Me.grpCosts.Controls.Add(Me.lblTrackedVal)
        Me.grpCosts.Controls.Add(Me.trbTracked)
        Me.grpCosts.Controls.Add(Me.lblTracked)
        Me.grpCosts.Controls.Add(Me.lblWheeledVal)
        Me.grpCosts.Controls.Add(Me.trbWheeled)
        Me.grpCosts.Controls.Add(Me.lblWheeled)
        Me.grpCosts.Controls.Add(Me.lblFootVal)
        Me.grpCosts.Controls.Add(Me.trbFoot)
        Me.grpCosts.Controls.Add(Me.lblFoot)
        Me.grpCosts.Controls.Add(Me.lblStaticVal)
        Me.grpCosts.Controls.Add(Me.trbStatic)
        Me.grpCosts.Controls.Add(Me.lblStatic)
        Me.grpCosts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCosts.ForeColor = System.Drawing.Color.Black
        Me.grpCosts.Location = New System.Drawing.Point(12, 63)
        Me.grpCosts.Name = "grpCosts"
        Me.grpCosts.Size = New System.Drawing.Size(913, 357)
        Me.grpCosts.TabIndex = 3
        Me.grpCosts.TabStop = False
        Me.grpCosts.Text = "Movement Costs"
        '
        'lblRailVal
        '
        Me.lblRailVal.Location = New System.Drawing.Point(877, 311)
        Me.lblRailVal.Name = "lblRailVal"
        Me.lblRailVal.Size = New System.Drawing.Size(30, 14)
        Me.lblRailVal.TabIndex = 27
        Me.lblRailVal.Text = "255"
        '
        'trbRail
        '
        Me.trbRail.AutoSize = False
        Me.trbRail.Location = New System.Drawing.Point(66, 306)
        Me.trbRail.Maximum = 255
        Me.trbRail.Name = "trbRail"
        Me.trbRail.Size = New System.Drawing.Size(805, 35)
        Me.trbRail.TabIndex = 26
        Me.trbRail.TickFrequency = 5
        Me.trbRail.Value = 255
        '
        'lblRail
        '
        Me.lblRail.Location = New System.Drawing.Point(6, 311)
        Me.lblRail.Name = "lblRail"
        Me.lblRail.Size = New System.Drawing.Size(54, 14)
        Me.lblRail.TabIndex = 25
        Me.lblRail.Text = "Rail"
        Me.lblRail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLowAirVal
        '
        Me.lblLowAirVal.Location = New System.Drawing.Point(877, 270)
        Me.lblLowAirVal.Name = "lblLowAirVal"
        Me.lblLowAirVal.Size = New System.Drawing.Size(30, 14)
        Me.lblLowAirVal.TabIndex = 24
        Me.lblLowAirVal.Text = "255"
        '
        'trbLowAir
        '
        Me.trbLowAir.AutoSize = False
        Me.trbLowAir.Location = New System.Drawing.Point(66, 265)
        Me.trbLowAir.Maximum = 255
        Me.trbLowAir.Name = "trbLowAir"
        Me.trbLowAir.Size = New System.Drawing.Size(805, 35)
        Me.trbLowAir.TabIndex = 23
        Me.trbLowAir.TickFrequency = 5
        Me.trbLowAir.Value = 255
        '
        'lblLowAir
        '
        Me.lblLowAir.Location = New System.Drawing.Point(6, 270)
        Me.lblLowAir.Name = "lblLowAir"
        Me.lblLowAir.Size = New System.Drawing.Size(54, 14)
        Me.lblLowAir.TabIndex = 22
        Me.lblLowAir.Text = "Low Air"
        Me.lblLowAir.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAirVal
        '
        Me.lblAirVal.Location = New System.Drawing.Point(877, 229)
        Me.lblAirVal.Name = "lblAirVal"
        Me.lblAirVal.Size = New System.Drawing.Size(30, 14)
        Me.lblAirVal.TabIndex = 21
        Me.lblAirVal.Text = "255"
        '
        'trbAir
        '
        Me.trbAir.AutoSize = False
        Me.trbAir.Location = New System.Drawing.Point(66, 224)
        Me.trbAir.Maximum = 255
        Me.trbAir.Name = "trbAir"
        Me.trbAir.Size = New System.Drawing.Size(805, 35)
        Me.trbAir.TabIndex = 20
        Me.trbAir.TickFrequency = 5
        Me.trbAir.Value = 255
        '
        'lblAir
        '
        Me.lblAir.Location = New System.Drawing.Point(6, 229)
        Me.lblAir.Name = "lblAir"
        Me.lblAir.Size = New System.Drawing.Size(54, 14)
        Me.lblAir.TabIndex = 19
        Me.lblAir.Text = "Air"
        Me.lblAir.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNavalVal
        '
        Me.lblNavalVal.Location = New System.Drawing.Point(877, 188)
        Me.lblNavalVal.Name = "lblNavalVal"
        Me.lblNavalVal.Size = New System.Drawing.Size(30, 14)
        Me.lblNavalVal.TabIndex = 18
        Me.lblNavalVal.Text = "255"
        '
        'trbNaval
        '
        Me.trbNaval.AutoSize = False
        Me.trbNaval.Location = New System.Drawing.Point(66, 183)
        Me.trbNaval.Maximum = 255
        Me.trbNaval.Name = "trbNaval"
        Me.trbNaval.Size = New System.Drawing.Size(805, 35)
        Me.trbNaval.TabIndex = 17
        Me.trbNaval.TickFrequency = 5
        Me.trbNaval.Value = 255
        '
        'lblNaval
        '
        Me.lblNaval.Location = New System.Drawing.Point(6, 188)
        Me.lblNaval.Name = "lblNaval"
        Me.lblNaval.Size = New System.Drawing.Size(54, 14)
        Me.lblNaval.TabIndex = 16
        Me.lblNaval.Text = "Naval"
        Me.lblNaval.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTrackedVal
        '
        Me.lblTrackedVal.Location = New System.Drawing.Point(877, 147)
        Me.lblTrackedVal.Name = "lblTrackedVal"
        Me.lblTrackedVal.Size = New System.Drawing.Size(30, 14)
        Me.lblTrackedVal.TabIndex = 15
        Me.lblTrackedVal.Text = "255"
        '
        'trbTracked
        '
        Me.trbTracked.AutoSize = False
        Me.trbTracked.Location = New System.Drawing.Point(66, 142)
        Me.trbTracked.Maximum = 255
        Me.trbTracked.Name = "trbTracked"
        Me.trbTracked.Size = New System.Drawing.Size(805, 35)
        Me.trbTracked.TabIndex = 14
        Me.trbTracked.TickFrequency = 5
        Me.trbTracked.Value = 255
        '
        'lblTracked
        '
        Me.lblTracked.Location = New System.Drawing.Point(6, 147)
        Me.lblTracked.Name = "lblTracked"
        Me.lblTracked.Size = New System.Drawing.Size(54, 14)
        Me.lblTracked.TabIndex = 13
        Me.lblTracked.Text = "Tracked"
        Me.lblTracked.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWheeledVal
        '
        Me.lblWheeledVal.Location = New System.Drawing.Point(877, 106)
        Me.lblWheeledVal.Name = "lblWheeledVal"
        Me.lblWheeledVal.Size = New System.Drawing.Size(30, 14)
        Me.lblWheeledVal.TabIndex = 12
        Me.lblWheeledVal.Text = "255"
        '
        'trbWheeled
        '
        Me.trbWheeled.AutoSize = False
        Me.trbWheeled.Location = New System.Drawing.Point(66, 101)
        Me.trbWheeled.Maximum = 255
        Me.trbWheeled.Name = "trbWheeled"
        Me.trbWheeled.Size = New System.Drawing.Size(805, 35)
        Me.trbWheeled.TabIndex = 11
        Me.trbWheeled.TickFrequency = 5
        Me.trbWheeled.Value = 255
        '
        'lblWheeled
        '
        Me.lblWheeled.Location = New System.Drawing.Point(6, 106)
        Me.lblWheeled.Name = "lblWheeled"
        Me.lblWheeled.Size = New System.Drawing.Size(54, 14)
        Me.lblWheeled.TabIndex = 10
        Me.lblWheeled.Text = "Wheeled"
        Me.lblWheeled.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFootVal
        '
        Me.lblFootVal.Location = New System.Drawing.Point(877, 65)
        Me.lblFootVal.Name = "lblFootVal"
        Me.lblFootVal.Size = New System.Drawing.Size(30, 14)
        Me.lblFootVal.TabIndex = 9
        Me.lblFootVal.Text = "255"
        '
        'trbFoot
        '
        Me.trbFoot.AutoSize = False
        Me.trbFoot.Location = New System.Drawing.Point(66, 60)
        Me.trbFoot.Maximum = 255
        Me.trbFoot.Name = "trbFoot"
        Me.trbFoot.Size = New System.Drawing.Size(805, 35)
        Me.trbFoot.TabIndex = 8
        Me.trbFoot.TickFrequency = 5
        Me.trbFoot.Value = 255
        '
        'lblFoot
        '
        Me.lblFoot.Location = New System.Drawing.Point(16, 65)
        Me.lblFoot.Name = "lblFoot"
        Me.lblFoot.Size = New System.Drawing.Size(44, 14)
        Me.lblFoot.TabIndex = 7
        Me.lblFoot.Text = "Foot"
        Me.lblFoot.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStaticVal
        '
        Me.lblStaticVal.Location = New System.Drawing.Point(877, 23)
        Me.lblStaticVal.Name = "lblStaticVal"
        Me.lblStaticVal.Size = New System.Drawing.Size(30, 14)
        Me.lblStaticVal.TabIndex = 6
        Me.lblStaticVal.Text = "255"
        '
        'trbStatic
        '
        Me.trbStatic.AutoSize = False
        Me.trbStatic.Location = New System.Drawing.Point(66, 19)
        Me.trbStatic.Maximum = 255
        Me.trbStatic.Name = "trbStatic"
        Me.trbStatic.Size = New System.Drawing.Size(805, 35)
        Me.trbStatic.TabIndex = 5
        Me.trbStatic.TickFrequency = 5
        Me.trbStatic.Value = 255
        '
        'lblStatic
        '
        Me.lblStatic.Location = New System.Drawing.Point(16, 23)
        Me.lblStatic.Name = "lblStatic"
        Me.lblStatic.Size = New System.Drawing.Size(44, 14)
        Me.lblStatic.TabIndex = 4
        Me.lblStatic.Text = "Static"
        Me.lblStatic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(850, 425)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblLinkName
        '
        Me.lblLinkName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLinkName.Location = New System.Drawing.Point(166, 25)
        Me.lblLinkName.Name = "lblLinkName"
        Me.lblLinkName.Size = New System.Drawing.Size(330, 15)
        Me.lblLinkName.TabIndex = 5
        Me.lblLinkName.Text = "Name"
        '
        'lblObj
        '
        Me.lblObj.Location = New System.Drawing.Point(18, 26)
        Me.lblObj.Name = "lblObj"
        Me.lblObj.Size = New System.Drawing.Size(66, 14)
        Me.lblObj.TabIndex = 7
        Me.lblObj.Text = "Objective ID"
        '
        'cboObjId
        '
        Me.cboObjId.FormattingEnabled = True
        Me.cboObjId.Location = New System.Drawing.Point(90, 22)
        Me.cboObjId.Name = "cboObjId"
        Me.cboObjId.Size = New System.Drawing.Size(70, 21)
        Me.cboObjId.TabIndex = 21
        '
        'lblInfo
        '
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfo.Location = New System.Drawing.Point(544, 23)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(300, 28)
        Me.lblInfo.TabIndex = 22
        Me.lblInfo.Text = "Links can also be seen on the MAP, check the ""Show Links"" checkbox and move your " &
    "cursor over an objective."
        '
        'btnAutoLink
        '
        Me.btnAutoLink.Location = New System.Drawing.Point(78, 428)
        Me.btnAutoLink.Name = "btnAutoLink"
        Me.btnAutoLink.Size = New System.Drawing.Size(97, 21)
        Me.btnAutoLink.TabIndex = 23
        Me.btnAutoLink.Text = "Auto link values"
        Me.btnAutoLink.UseVisualStyleBackColor = True
        '
        'lblAutoLink
        '
        Me.lblAutoLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAutoLink.Location = New System.Drawing.Point(181, 425)
        Me.lblAutoLink.Name = "lblAutoLink"
        Me.lblAutoLink.Size = New System.Drawing.Size(300, 28)
        Me.lblAutoLink.TabIndex = 24
        Me.lblAutoLink.Text = "Sets values based on the distance between the objectives. This will be a starting" &
    " point to work from."
        '
        'chbLinkBothDirection
        '
        Me.chbLinkBothDirection.AutoSize = True
        Me.chbLinkBothDirection.Location = New System.Drawing.Point(500, 431)
        Me.chbLinkBothDirection.Name = "chbLinkBothDirection"
        Me.chbLinkBothDirection.Size = New System.Drawing.Size(158, 17)
        Me.chbLinkBothDirection.TabIndex = 25
        Me.chbLinkBothDirection.Text = "Create Link in both direction"
        Me.chbLinkBothDirection.UseVisualStyleBackColor = True
        '
        'fclsObjLinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(943, 459)
        Me.ControlBox = False
        Me.Controls.Add(Me.chbLinkBothDirection)
        Me.Controls.Add(Me.lblAutoLink)
        Me.Controls.Add(Me.btnAutoLink)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.cboObjId)
        Me.Controls.Add(Me.lblObj)
        Me.Controls.Add(Me.lblLinkName)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.grpCosts)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "fclsObjLinks"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Obj Links"
        Me.grpCosts.ResumeLayout(False)
        CType(Me.trbRail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbLowAir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbAir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbNaval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbTracked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbWheeled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbFoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbStatic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpCosts As System.Windows.Forms.GroupBox
    Friend WithEvents lblFootVal As System.Windows.Forms.Label
    Friend WithEvents trbFoot As System.Windows.Forms.TrackBar
    Friend WithEvents lblFoot As System.Windows.Forms.Label
    Friend WithEvents lblStaticVal As System.Windows.Forms.Label
    Friend WithEvents trbStatic As System.Windows.Forms.TrackBar
    Friend WithEvents lblStatic As System.Windows.Forms.Label
    Friend WithEvents lblWheeledVal As System.Windows.Forms.Label
    Friend WithEvents trbWheeled As System.Windows.Forms.TrackBar
    Friend WithEvents lblWheeled As System.Windows.Forms.Label
    Friend WithEvents lblTrackedVal As System.Windows.Forms.Label
    Friend WithEvents trbTracked As System.Windows.Forms.TrackBar
    Friend WithEvents lblTracked As System.Windows.Forms.Label
    Friend WithEvents lblNavalVal As System.Windows.Forms.Label
    Friend WithEvents trbNaval As System.Windows.Forms.TrackBar
    Friend WithEvents lblNaval As System.Windows.Forms.Label
    Friend WithEvents lblAirVal As System.Windows.Forms.Label
    Friend WithEvents trbAir As System.Windows.Forms.TrackBar
    Friend WithEvents lblAir As System.Windows.Forms.Label
    Friend WithEvents lblLowAirVal As System.Windows.Forms.Label
    Friend WithEvents trbLowAir As System.Windows.Forms.TrackBar
    Friend WithEvents lblLowAir As System.Windows.Forms.Label
    Friend WithEvents lblRailVal As System.Windows.Forms.Label
    Friend WithEvents trbRail As System.Windows.Forms.TrackBar
    Friend WithEvents lblRail As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblLinkName As System.Windows.Forms.Label
    Friend WithEvents lblObj As System.Windows.Forms.Label
    Friend WithEvents cboObjId As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnAutoLink As System.Windows.Forms.Button
    Friend WithEvents lblAutoLink As System.Windows.Forms.Label
    Friend WithEvents chbLinkBothDirection As System.Windows.Forms.CheckBox
End Class
End Namespace
