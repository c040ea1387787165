Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsPolitical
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
		Me.txtName = New System.Windows.Forms.TextBox()
		Me.lblName = New System.Windows.Forms.Label()
		Me.grpPriority = New System.Windows.Forms.GroupBox()
		Me.lblTeamVal7 = New System.Windows.Forms.Label()
		Me.trbTeam7 = New System.Windows.Forms.TrackBar()
		Me.lblTeamVal6 = New System.Windows.Forms.Label()
		Me.trbTeam6 = New System.Windows.Forms.TrackBar()
		Me.lblTeamVal5 = New System.Windows.Forms.Label()
		Me.trbTeam5 = New System.Windows.Forms.TrackBar()
		Me.lblTeamVal4 = New System.Windows.Forms.Label()
		Me.trbTeam4 = New System.Windows.Forms.TrackBar()
		Me.lblTeamVal3 = New System.Windows.Forms.Label()
		Me.trbTeam3 = New System.Windows.Forms.TrackBar()
		Me.lblTeamVal2 = New System.Windows.Forms.Label()
		Me.trbTeam2 = New System.Windows.Forms.TrackBar()
		Me.lblTeamVal1 = New System.Windows.Forms.Label()
		Me.trbTeam1 = New System.Windows.Forms.TrackBar()
		Me.lblTeamVal0 = New System.Windows.Forms.Label()
		Me.trbTeam0 = New System.Windows.Forms.TrackBar()
		Me.lblTeam8 = New System.Windows.Forms.Label()
		Me.lblTeam7 = New System.Windows.Forms.Label()
		Me.lblTeam6 = New System.Windows.Forms.Label()
		Me.lblTeam5 = New System.Windows.Forms.Label()
		Me.lblTeam4 = New System.Windows.Forms.Label()
		Me.lblTeam3 = New System.Windows.Forms.Label()
		Me.lblTeam2 = New System.Windows.Forms.Label()
		Me.lblTeam1 = New System.Windows.Forms.Label()
		Me.btnObjData = New System.Windows.Forms.Button()
		Me.btnApply = New System.Windows.Forms.Button()
		Me.grpPriority.SuspendLayout()
		CType(Me.trbTeam7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trbTeam6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trbTeam5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trbTeam4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trbTeam3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trbTeam2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trbTeam1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.trbTeam0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Location = New System.Drawing.Point(14, 472)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 21)
		Me.btnCancel.TabIndex = 0
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'txtName
		'
		Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName.Location = New System.Drawing.Point(96, 23)
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(188, 26)
		Me.txtName.TabIndex = 1
		'
		'lblName
		'
		Me.lblName.AutoSize = True
		Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.Location = New System.Drawing.Point(28, 26)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(51, 20)
		Me.lblName.TabIndex = 2
		Me.lblName.Text = "Name"
		'
		'grpPriority
		'
		Me.grpPriority.Controls.Add(Me.lblTeamVal7)
		Me.grpPriority.Controls.Add(Me.trbTeam7)
		Me.grpPriority.Controls.Add(Me.lblTeamVal6)
		Me.grpPriority.Controls.Add(Me.trbTeam6)
		Me.grpPriority.Controls.Add(Me.lblTeamVal5)
		Me.grpPriority.Controls.Add(Me.trbTeam5)
		Me.grpPriority.Controls.Add(Me.lblTeamVal4)
		Me.grpPriority.Controls.Add(Me.trbTeam4)
		Me.grpPriority.Controls.Add(Me.lblTeamVal3)
		Me.grpPriority.Controls.Add(Me.trbTeam3)
		Me.grpPriority.Controls.Add(Me.lblTeamVal2)
		Me.grpPriority.Controls.Add(Me.trbTeam2)
		Me.grpPriority.Controls.Add(Me.lblTeamVal1)
		Me.grpPriority.Controls.Add(Me.trbTeam1)
		Me.grpPriority.Controls.Add(Me.lblTeamVal0)
		Me.grpPriority.Controls.Add(Me.trbTeam0)
		Me.grpPriority.Controls.Add(Me.lblTeam8)
		Me.grpPriority.Controls.Add(Me.lblTeam7)
		Me.grpPriority.Controls.Add(Me.lblTeam6)
		Me.grpPriority.Controls.Add(Me.lblTeam5)
		Me.grpPriority.Controls.Add(Me.lblTeam4)
		Me.grpPriority.Controls.Add(Me.lblTeam3)
		Me.grpPriority.Controls.Add(Me.lblTeam2)
		Me.grpPriority.Controls.Add(Me.lblTeam1)
		Me.grpPriority.ForeColor = System.Drawing.Color.Black
		Me.grpPriority.Location = New System.Drawing.Point(12, 57)
		Me.grpPriority.Name = "grpPriority"
		Me.grpPriority.Size = New System.Drawing.Size(523, 398)
		Me.grpPriority.TabIndex = 3
		Me.grpPriority.TabStop = False
		Me.grpPriority.Text = "Priority"
		'
		'lblTeamVal7
		'
		Me.lblTeamVal7.Location = New System.Drawing.Point(473, 347)
		Me.lblTeamVal7.Name = "lblTeamVal7"
		Me.lblTeamVal7.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal7.TabIndex = 31
		Me.lblTeamVal7.Text = "100%"
		Me.lblTeamVal7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam7
		'
		Me.trbTeam7.Location = New System.Drawing.Point(121, 347)
		Me.trbTeam7.Maximum = 100
		Me.trbTeam7.Minimum = -1
		Me.trbTeam7.Name = "trbTeam7"
		Me.trbTeam7.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam7.TabIndex = 30
		Me.trbTeam7.TickFrequency = 10
		'
		'lblTeamVal6
		'
		Me.lblTeamVal6.Location = New System.Drawing.Point(473, 302)
		Me.lblTeamVal6.Name = "lblTeamVal6"
		Me.lblTeamVal6.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal6.TabIndex = 29
		Me.lblTeamVal6.Text = "100%"
		Me.lblTeamVal6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam6
		'
		Me.trbTeam6.Location = New System.Drawing.Point(121, 302)
		Me.trbTeam6.Maximum = 100
		Me.trbTeam6.Minimum = -1
		Me.trbTeam6.Name = "trbTeam6"
		Me.trbTeam6.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam6.TabIndex = 28
		Me.trbTeam6.TickFrequency = 10
		'
		'lblTeamVal5
		'
		Me.lblTeamVal5.Location = New System.Drawing.Point(473, 257)
		Me.lblTeamVal5.Name = "lblTeamVal5"
		Me.lblTeamVal5.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal5.TabIndex = 27
		Me.lblTeamVal5.Text = "100%"
		Me.lblTeamVal5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam5
		'
		Me.trbTeam5.Location = New System.Drawing.Point(121, 257)
		Me.trbTeam5.Maximum = 100
		Me.trbTeam5.Minimum = -1
		Me.trbTeam5.Name = "trbTeam5"
		Me.trbTeam5.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam5.TabIndex = 26
		Me.trbTeam5.TickFrequency = 10
		'
		'lblTeamVal4
		'
		Me.lblTeamVal4.Location = New System.Drawing.Point(473, 211)
		Me.lblTeamVal4.Name = "lblTeamVal4"
		Me.lblTeamVal4.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal4.TabIndex = 25
		Me.lblTeamVal4.Text = "100%"
		Me.lblTeamVal4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam4
		'
		Me.trbTeam4.Location = New System.Drawing.Point(121, 212)
		Me.trbTeam4.Maximum = 100
		Me.trbTeam4.Minimum = -1
		Me.trbTeam4.Name = "trbTeam4"
		Me.trbTeam4.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam4.TabIndex = 24
		Me.trbTeam4.TickFrequency = 10
		'
		'lblTeamVal3
		'
		Me.lblTeamVal3.Location = New System.Drawing.Point(473, 167)
		Me.lblTeamVal3.Name = "lblTeamVal3"
		Me.lblTeamVal3.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal3.TabIndex = 23
		Me.lblTeamVal3.Text = "100%"
		Me.lblTeamVal3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam3
		'
		Me.trbTeam3.Location = New System.Drawing.Point(121, 167)
		Me.trbTeam3.Maximum = 100
		Me.trbTeam3.Minimum = -1
		Me.trbTeam3.Name = "trbTeam3"
		Me.trbTeam3.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam3.TabIndex = 22
		Me.trbTeam3.TickFrequency = 10
		'
		'lblTeamVal2
		'
		Me.lblTeamVal2.Location = New System.Drawing.Point(473, 122)
		Me.lblTeamVal2.Name = "lblTeamVal2"
		Me.lblTeamVal2.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal2.TabIndex = 21
		Me.lblTeamVal2.Text = "100%"
		Me.lblTeamVal2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam2
		'
		Me.trbTeam2.Location = New System.Drawing.Point(121, 122)
		Me.trbTeam2.Maximum = 100
		Me.trbTeam2.Minimum = -1
		Me.trbTeam2.Name = "trbTeam2"
		Me.trbTeam2.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam2.TabIndex = 20
		Me.trbTeam2.TickFrequency = 10
		'
		'lblTeamVal1
		'
		Me.lblTeamVal1.Location = New System.Drawing.Point(473, 77)
		Me.lblTeamVal1.Name = "lblTeamVal1"
		Me.lblTeamVal1.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal1.TabIndex = 19
		Me.lblTeamVal1.Text = "100%"
		Me.lblTeamVal1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam1
		'
		Me.trbTeam1.Location = New System.Drawing.Point(121, 77)
		Me.trbTeam1.Maximum = 100
		Me.trbTeam1.Minimum = -1
		Me.trbTeam1.Name = "trbTeam1"
		Me.trbTeam1.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam1.TabIndex = 18
		Me.trbTeam1.TickFrequency = 10
		'
		'lblTeamVal0
		'
		Me.lblTeamVal0.Location = New System.Drawing.Point(473, 37)
		Me.lblTeamVal0.Name = "lblTeamVal0"
		Me.lblTeamVal0.Size = New System.Drawing.Size(39, 14)
		Me.lblTeamVal0.TabIndex = 17
		Me.lblTeamVal0.Text = "100%"
		Me.lblTeamVal0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'trbTeam0
		'
		Me.trbTeam0.Location = New System.Drawing.Point(121, 32)
		Me.trbTeam0.Maximum = 100
		Me.trbTeam0.Minimum = -1
		Me.trbTeam0.Name = "trbTeam0"
		Me.trbTeam0.Size = New System.Drawing.Size(344, 45)
		Me.trbTeam0.TabIndex = 16
		Me.trbTeam0.TickFrequency = 10
		'
		'lblTeam8
		'
		Me.lblTeam8.Enabled = False
		Me.lblTeam8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam8.Location = New System.Drawing.Point(16, 347)
		Me.lblTeam8.Name = "lblTeam8"
		Me.lblTeam8.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam8.TabIndex = 7
		Me.lblTeam8.Text = "Team 7"
		'
		'lblTeam7
		'
		Me.lblTeam7.Enabled = False
		Me.lblTeam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam7.Location = New System.Drawing.Point(16, 302)
		Me.lblTeam7.Name = "lblTeam7"
		Me.lblTeam7.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam7.TabIndex = 6
		Me.lblTeam7.Text = "Team 6"
		'
		'lblTeam6
		'
		Me.lblTeam6.Enabled = False
		Me.lblTeam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam6.Location = New System.Drawing.Point(16, 257)
		Me.lblTeam6.Name = "lblTeam6"
		Me.lblTeam6.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam6.TabIndex = 5
		Me.lblTeam6.Text = "Team 5"
		'
		'lblTeam5
		'
		Me.lblTeam5.Enabled = False
		Me.lblTeam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam5.Location = New System.Drawing.Point(16, 212)
		Me.lblTeam5.Name = "lblTeam5"
		Me.lblTeam5.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam5.TabIndex = 4
		Me.lblTeam5.Text = "Team 4"
		'
		'lblTeam4
		'
		Me.lblTeam4.Enabled = False
		Me.lblTeam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam4.Location = New System.Drawing.Point(16, 167)
		Me.lblTeam4.Name = "lblTeam4"
		Me.lblTeam4.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam4.TabIndex = 3
		Me.lblTeam4.Text = "Team 3"
		'
		'lblTeam3
		'
		Me.lblTeam3.Enabled = False
		Me.lblTeam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam3.Location = New System.Drawing.Point(16, 122)
		Me.lblTeam3.Name = "lblTeam3"
		Me.lblTeam3.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam3.TabIndex = 2
		Me.lblTeam3.Text = "Team 2"
		'
		'lblTeam2
		'
		Me.lblTeam2.Enabled = False
		Me.lblTeam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam2.Location = New System.Drawing.Point(16, 77)
		Me.lblTeam2.Name = "lblTeam2"
		Me.lblTeam2.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam2.TabIndex = 1
		Me.lblTeam2.Text = "Team 1"
		'
		'lblTeam1
		'
		Me.lblTeam1.Enabled = False
		Me.lblTeam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTeam1.Location = New System.Drawing.Point(16, 32)
		Me.lblTeam1.Name = "lblTeam1"
		Me.lblTeam1.Size = New System.Drawing.Size(100, 19)
		Me.lblTeam1.TabIndex = 0
		Me.lblTeam1.Text = "Team 0"
		'
		'btnObjData
		'
		Me.btnObjData.Location = New System.Drawing.Point(290, 26)
		Me.btnObjData.Name = "btnObjData"
		Me.btnObjData.Size = New System.Drawing.Size(100, 21)
		Me.btnObjData.TabIndex = 4
		Me.btnObjData.Text = "Show Object"
		Me.btnObjData.UseVisualStyleBackColor = True
		'
		'btnApply
		'
		Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnApply.Location = New System.Drawing.Point(460, 472)
		Me.btnApply.Name = "btnApply"
		Me.btnApply.Size = New System.Drawing.Size(75, 21)
		Me.btnApply.TabIndex = 5
		Me.btnApply.Text = "Apply"
		Me.btnApply.UseVisualStyleBackColor = True
		'
		'fclsPolitical
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(541, 495)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnApply)
		Me.Controls.Add(Me.btnObjData)
		Me.Controls.Add(Me.grpPriority)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.btnCancel)
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "fclsPolitical"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Political"
		Me.grpPriority.ResumeLayout(False)
		Me.grpPriority.PerformLayout()
		CType(Me.trbTeam7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trbTeam6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trbTeam5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trbTeam4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trbTeam3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trbTeam2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trbTeam1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.trbTeam0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents grpPriority As System.Windows.Forms.GroupBox
	Friend WithEvents lblTeam8 As System.Windows.Forms.Label
	Friend WithEvents lblTeam7 As System.Windows.Forms.Label
	Friend WithEvents lblTeam6 As System.Windows.Forms.Label
	Friend WithEvents lblTeam5 As System.Windows.Forms.Label
	Friend WithEvents lblTeam4 As System.Windows.Forms.Label
	Friend WithEvents lblTeam3 As System.Windows.Forms.Label
	Friend WithEvents lblTeam2 As System.Windows.Forms.Label
	Friend WithEvents lblTeam1 As System.Windows.Forms.Label
	Friend WithEvents btnObjData As System.Windows.Forms.Button
	Friend WithEvents btnApply As System.Windows.Forms.Button
	Friend WithEvents lblTeamVal7 As System.Windows.Forms.Label
	Friend WithEvents trbTeam7 As System.Windows.Forms.TrackBar
	Friend WithEvents lblTeamVal6 As System.Windows.Forms.Label
	Friend WithEvents trbTeam6 As System.Windows.Forms.TrackBar
	Friend WithEvents lblTeamVal5 As System.Windows.Forms.Label
	Friend WithEvents trbTeam5 As System.Windows.Forms.TrackBar
	Friend WithEvents lblTeamVal4 As System.Windows.Forms.Label
	Friend WithEvents trbTeam4 As System.Windows.Forms.TrackBar
	Friend WithEvents lblTeamVal3 As System.Windows.Forms.Label
	Friend WithEvents trbTeam3 As System.Windows.Forms.TrackBar
	Friend WithEvents lblTeamVal2 As System.Windows.Forms.Label
	Friend WithEvents trbTeam2 As System.Windows.Forms.TrackBar
	Friend WithEvents lblTeamVal1 As System.Windows.Forms.Label
	Friend WithEvents trbTeam1 As System.Windows.Forms.TrackBar
	Friend WithEvents lblTeamVal0 As System.Windows.Forms.Label
	Friend WithEvents trbTeam0 As System.Windows.Forms.TrackBar
End Class
End Namespace
