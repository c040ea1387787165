Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeBrigade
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
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboBrigades = New System.Windows.Forms.ComboBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblPosY = New System.Windows.Forms.Label()
        Me.lblPosX = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cntChangeBrigadeMap = New MissionCommander.cntImageControl()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(832, 473)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(527, 473)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboBrigades
        '
        Me.cboBrigades.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBrigades.FormattingEnabled = True
        Me.cboBrigades.Location = New System.Drawing.Point(527, 46)
        Me.cboBrigades.Name = "cboBrigades"
        Me.cboBrigades.Size = New System.Drawing.Size(380, 28)
        Me.cboBrigades.TabIndex = 2
        '
        'cboType
        '
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(527, 12)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(380, 28)
        Me.cboType.TabIndex = 4
        '
        'lblY
        '
        Me.lblY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblY.Location = New System.Drawing.Point(70, 479)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(16, 15)
        Me.lblY.TabIndex = 528
        Me.lblY.Text = "Y"
        '
        'lblX
        '
        Me.lblX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblX.Location = New System.Drawing.Point(12, 479)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(16, 15)
        Me.lblX.TabIndex = 527
        Me.lblX.Text = "X"
        '
        'lblPosY
        '
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(86, 479)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(36, 15)
        Me.lblPosY.TabIndex = 526
        Me.lblPosY.Text = "lblPosY"
        '
        'lblPosX
        '
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(28, 479)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(36, 15)
        Me.lblPosX.TabIndex = 525
        Me.lblPosX.Text = "lblPosX"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Khaki
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(244, 54)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(29, 16)
        Me.lblInfo.TabIndex = 524
        Me.lblInfo.Text = "Info"
        Me.lblInfo.Visible = False
        '
        'lblCoordinates
        '
        Me.lblCoordinates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordinates.Location = New System.Drawing.Point(372, 479)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(140, 15)
        Me.lblCoordinates.TabIndex = 523
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblFeet
        '
        Me.lblFeet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeet.Location = New System.Drawing.Point(174, 479)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(149, 15)
        Me.lblFeet.TabIndex = 522
        Me.lblFeet.Text = "lblFeet"
        '
        'cntChangeBrigadeMap
        '
        Me.cntChangeBrigadeMap.Image = Nothing
        Me.cntChangeBrigadeMap.initialimage = Nothing
        Me.cntChangeBrigadeMap.Location = New System.Drawing.Point(12, 12)
        Me.cntChangeBrigadeMap.Name = "cntChangeBrigadeMap"
        Me.cntChangeBrigadeMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntChangeBrigadeMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntChangeBrigadeMap.PanMode = True
        Me.cntChangeBrigadeMap.ScrollbarsVisible = False
        Me.cntChangeBrigadeMap.Size = New System.Drawing.Size(500, 464)
        Me.cntChangeBrigadeMap.StretchImageToFit = False
        Me.cntChangeBrigadeMap.TabIndex = 138
        Me.cntChangeBrigadeMap.ZoomFactor = 0.29296875R
        Me.cntChangeBrigadeMap.ZoomLimit = 0.29296875R
        Me.cntChangeBrigadeMap.ZoomOnMouseWheel = True
        '
        'fclsChangeBrigade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(927, 509)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.lblPosY)
        Me.Controls.Add(Me.lblPosX)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.cntChangeBrigadeMap)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.cboBrigades)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsChangeBrigade"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Link Battalion to Brigade"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboBrigades As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cntChangeBrigadeMap As MissionCommander.cntImageControl
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblPosY As System.Windows.Forms.Label
    Friend WithEvents lblPosX As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
End Namespace
