Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsMoveSquad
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
        Me.components = New System.ComponentModel.Container()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboAirbase = New System.Windows.Forms.ComboBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblPosY = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.lblPosX = New System.Windows.Forms.Label()
        Me.grpNaval = New System.Windows.Forms.GroupBox()
        Me.chbCarrier = New System.Windows.Forms.CheckBox()
        Me.grpArmy = New System.Windows.Forms.GroupBox()
        Me.chbArmyBase = New System.Windows.Forms.CheckBox()
        Me.grpAirports = New System.Windows.Forms.GroupBox()
        Me.chbHighwayStrips = New System.Windows.Forms.CheckBox()
        Me.chbAirports = New System.Windows.Forms.CheckBox()
        Me.chbNames = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.cboOffMapAb = New System.Windows.Forms.ComboBox()
        Me.chbAllTeams = New System.Windows.Forms.CheckBox()
        Me.lblThrSizeY = New System.Windows.Forms.Label()
        Me.lblThrSizeX = New System.Windows.Forms.Label()
        Me.lblOffMapInfo = New System.Windows.Forms.Label()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.lblAbY = New System.Windows.Forms.Label()
        Me.lblAbX = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.cntMoveSqMap = New MissionCommander.cntImageControl()
        Me.grpHeliPts = New System.Windows.Forms.GroupBox()
        Me.lblHeliWarning = New System.Windows.Forms.Label()
        Me.lblHeliPtVal = New System.Windows.Forms.Label()
        Me.lblHeliPt = New System.Windows.Forms.Label()
        Me.grpNaval.SuspendLayout()
        Me.grpArmy.SuspendLayout()
        Me.grpAirports.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHeliPts.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(829, 510)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 510)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboAirbase
        '
        Me.cboAirbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAirbase.FormattingEnabled = True
        Me.cboAirbase.Location = New System.Drawing.Point(20, 42)
        Me.cboAirbase.Name = "cboAirbase"
        Me.cboAirbase.Size = New System.Drawing.Size(364, 28)
        Me.cboAirbase.TabIndex = 2
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Khaki
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(46, 37)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(29, 16)
        Me.lblInfo.TabIndex = 498
        Me.lblInfo.Text = "Info"
        Me.lblInfo.Visible = False
        '
        'lblPosY
        '
        Me.lblPosY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosY.Location = New System.Drawing.Point(107, 484)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(60, 15)
        Me.lblPosY.TabIndex = 497
        Me.lblPosY.Text = "lblPosY"
        '
        'lblCoordinates
        '
        Me.lblCoordinates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoordinates.Location = New System.Drawing.Point(365, 484)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(140, 15)
        Me.lblCoordinates.TabIndex = 496
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'lblFeet
        '
        Me.lblFeet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFeet.Location = New System.Drawing.Point(184, 484)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(149, 15)
        Me.lblFeet.TabIndex = 495
        Me.lblFeet.Text = "lblFeet"
        '
        'lblPosX
        '
        Me.lblPosX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosX.Location = New System.Drawing.Point(24, 484)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(60, 15)
        Me.lblPosX.TabIndex = 494
        Me.lblPosX.Text = "lblPosX"
        '
        'grpNaval
        '
        Me.grpNaval.Controls.Add(Me.chbCarrier)
        Me.grpNaval.ForeColor = System.Drawing.Color.Black
        Me.grpNaval.Location = New System.Drawing.Point(20, 280)
        Me.grpNaval.Name = "grpNaval"
        Me.grpNaval.Size = New System.Drawing.Size(130, 52)
        Me.grpNaval.TabIndex = 501
        Me.grpNaval.TabStop = False
        Me.grpNaval.Text = "Naval"
        '
        'chbCarrier
        '
        Me.chbCarrier.Checked = True
        Me.chbCarrier.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbCarrier.Location = New System.Drawing.Point(15, 23)
        Me.chbCarrier.Name = "chbCarrier"
        Me.chbCarrier.Size = New System.Drawing.Size(109, 18)
        Me.chbCarrier.TabIndex = 83
        Me.chbCarrier.Text = "Carrier"
        Me.chbCarrier.UseVisualStyleBackColor = True
        '
        'grpArmy
        '
        Me.grpArmy.Controls.Add(Me.chbArmyBase)
        Me.grpArmy.ForeColor = System.Drawing.Color.Black
        Me.grpArmy.Location = New System.Drawing.Point(20, 223)
        Me.grpArmy.Name = "grpArmy"
        Me.grpArmy.Size = New System.Drawing.Size(130, 52)
        Me.grpArmy.TabIndex = 500
        Me.grpArmy.TabStop = False
        Me.grpArmy.Text = "Army"
        '
        'chbArmyBase
        '
        Me.chbArmyBase.Location = New System.Drawing.Point(15, 23)
        Me.chbArmyBase.Name = "chbArmyBase"
        Me.chbArmyBase.Size = New System.Drawing.Size(109, 18)
        Me.chbArmyBase.TabIndex = 83
        Me.chbArmyBase.Text = "Army Base"
        Me.chbArmyBase.UseVisualStyleBackColor = True
        '
        'grpAirports
        '
        Me.grpAirports.Controls.Add(Me.chbHighwayStrips)
        Me.grpAirports.Controls.Add(Me.chbAirports)
        Me.grpAirports.ForeColor = System.Drawing.Color.Black
        Me.grpAirports.Location = New System.Drawing.Point(20, 143)
        Me.grpAirports.Name = "grpAirports"
        Me.grpAirports.Size = New System.Drawing.Size(130, 74)
        Me.grpAirports.TabIndex = 499
        Me.grpAirports.TabStop = False
        Me.grpAirports.Text = "Airports"
        '
        'chbHighwayStrips
        '
        Me.chbHighwayStrips.Checked = True
        Me.chbHighwayStrips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHighwayStrips.Location = New System.Drawing.Point(15, 45)
        Me.chbHighwayStrips.Name = "chbHighwayStrips"
        Me.chbHighwayStrips.Size = New System.Drawing.Size(109, 18)
        Me.chbHighwayStrips.TabIndex = 82
        Me.chbHighwayStrips.Text = "Highway Strips"
        Me.chbHighwayStrips.UseVisualStyleBackColor = True
        '
        'chbAirports
        '
        Me.chbAirports.Checked = True
        Me.chbAirports.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAirports.Location = New System.Drawing.Point(15, 23)
        Me.chbAirports.Name = "chbAirports"
        Me.chbAirports.Size = New System.Drawing.Size(109, 18)
        Me.chbAirports.TabIndex = 81
        Me.chbAirports.Text = "Airbase"
        Me.chbAirports.UseVisualStyleBackColor = True
        '
        'chbNames
        '
        Me.chbNames.Checked = True
        Me.chbNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbNames.Location = New System.Drawing.Point(35, 121)
        Me.chbNames.Name = "chbNames"
        Me.chbNames.Size = New System.Drawing.Size(115, 16)
        Me.chbNames.TabIndex = 502
        Me.chbNames.Text = "Show Names"
        Me.chbNames.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.grpHeliPts)
        Me.grpOptions.Controls.Add(Me.cboOffMapAb)
        Me.grpOptions.Controls.Add(Me.chbAllTeams)
        Me.grpOptions.Controls.Add(Me.lblThrSizeY)
        Me.grpOptions.Controls.Add(Me.lblThrSizeX)
        Me.grpOptions.Controls.Add(Me.lblOffMapInfo)
        Me.grpOptions.Controls.Add(Me.numY)
        Me.grpOptions.Controls.Add(Me.numX)
        Me.grpOptions.Controls.Add(Me.lblAbY)
        Me.grpOptions.Controls.Add(Me.lblAbX)
        Me.grpOptions.Controls.Add(Me.chbNames)
        Me.grpOptions.Controls.Add(Me.grpAirports)
        Me.grpOptions.Controls.Add(Me.grpNaval)
        Me.grpOptions.Controls.Add(Me.grpArmy)
        Me.grpOptions.Controls.Add(Me.cboAirbase)
        Me.grpOptions.ForeColor = System.Drawing.Color.Black
        Me.grpOptions.Location = New System.Drawing.Point(514, 11)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(390, 465)
        Me.grpOptions.TabIndex = 503
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'cboOffMapAb
        '
        Me.cboOffMapAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOffMapAb.FormattingEnabled = True
        Me.cboOffMapAb.Location = New System.Drawing.Point(20, 76)
        Me.cboOffMapAb.Name = "cboOffMapAb"
        Me.cboOffMapAb.Size = New System.Drawing.Size(364, 28)
        Me.cboOffMapAb.TabIndex = 516
        '
        'chbAllTeams
        '
        Me.chbAllTeams.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllTeams.Location = New System.Drawing.Point(35, 19)
        Me.chbAllTeams.Name = "chbAllTeams"
        Me.chbAllTeams.Size = New System.Drawing.Size(129, 16)
        Me.chbAllTeams.TabIndex = 515
        Me.chbAllTeams.Text = "Show All Teams airbases"
        Me.chbAllTeams.UseVisualStyleBackColor = True
        '
        'lblThrSizeY
        '
        Me.lblThrSizeY.Location = New System.Drawing.Point(148, 367)
        Me.lblThrSizeY.Name = "lblThrSizeY"
        Me.lblThrSizeY.Size = New System.Drawing.Size(91, 13)
        Me.lblThrSizeY.TabIndex = 514
        Me.lblThrSizeY.Text = "Thr size Y: 1024"
        '
        'lblThrSizeX
        '
        Me.lblThrSizeX.Location = New System.Drawing.Point(32, 367)
        Me.lblThrSizeX.Name = "lblThrSizeX"
        Me.lblThrSizeX.Size = New System.Drawing.Size(94, 13)
        Me.lblThrSizeX.TabIndex = 513
        Me.lblThrSizeX.Text = "Thr size X: 1024"
        '
        'lblOffMapInfo
        '
        Me.lblOffMapInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOffMapInfo.Location = New System.Drawing.Point(20, 391)
        Me.lblOffMapInfo.Name = "lblOffMapInfo"
        Me.lblOffMapInfo.Size = New System.Drawing.Size(249, 57)
        Me.lblOffMapInfo.TabIndex = 512
        Me.lblOffMapInfo.Text = "One of these values must be outside of the map. This could be a negative value lik" & _
    "e ""-20"" or higher than the campaign size. 1030 in case of a 1024 size theater."
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(171, 345)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(59, 20)
        Me.numY.TabIndex = 511
        Me.numY.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(55, 345)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(59, 20)
        Me.numX.TabIndex = 510
        Me.numX.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAbY
        '
        Me.lblAbY.AutoSize = True
        Me.lblAbY.Location = New System.Drawing.Point(147, 347)
        Me.lblAbY.Name = "lblAbY"
        Me.lblAbY.Size = New System.Drawing.Size(17, 13)
        Me.lblAbY.TabIndex = 509
        Me.lblAbY.Text = "Y:"
        '
        'lblAbX
        '
        Me.lblAbX.AutoSize = True
        Me.lblAbX.Location = New System.Drawing.Point(32, 347)
        Me.lblAbX.Name = "lblAbX"
        Me.lblAbX.Size = New System.Drawing.Size(17, 13)
        Me.lblAbX.TabIndex = 507
        Me.lblAbX.Text = "X:"
        '
        'lblX
        '
        Me.lblX.Location = New System.Drawing.Point(7, 484)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(17, 15)
        Me.lblX.TabIndex = 504
        Me.lblX.Text = "X"
        '
        'lblY
        '
        Me.lblY.Location = New System.Drawing.Point(90, 484)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(17, 15)
        Me.lblY.TabIndex = 505
        Me.lblY.Text = "Y"
        '
        'cntMoveSqMap
        '
        Me.cntMoveSqMap.Image = Nothing
        Me.cntMoveSqMap.initialimage = Nothing
        Me.cntMoveSqMap.Location = New System.Drawing.Point(7, 12)
        Me.cntMoveSqMap.Name = "cntMoveSqMap"
        Me.cntMoveSqMap.Origin = New System.Drawing.Point(0, 0)
        Me.cntMoveSqMap.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntMoveSqMap.PanMode = True
        Me.cntMoveSqMap.ScrollbarsVisible = False
        Me.cntMoveSqMap.Size = New System.Drawing.Size(500, 464)
        Me.cntMoveSqMap.StretchImageToFit = False
        Me.cntMoveSqMap.TabIndex = 493
        Me.cntMoveSqMap.ZoomFactor = 0.29296875R
        Me.cntMoveSqMap.ZoomLimit = 0.29296875R
        Me.cntMoveSqMap.ZoomOnMouseWheel = True
        '
        'grpHeliPts
        '
        Me.grpHeliPts.Controls.Add(Me.lblHeliWarning)
        Me.grpHeliPts.Controls.Add(Me.lblHeliPtVal)
        Me.grpHeliPts.Controls.Add(Me.lblHeliPt)
        Me.grpHeliPts.Location = New System.Drawing.Point(171, 148)
        Me.grpHeliPts.Name = "grpHeliPts"
        Me.grpHeliPts.Size = New System.Drawing.Size(211, 69)
        Me.grpHeliPts.TabIndex = 525
        Me.grpHeliPts.TabStop = False
        Me.grpHeliPts.Text = "Heilcopter"
        '
        'lblHeliWarning
        '
        Me.lblHeliWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeliWarning.Location = New System.Drawing.Point(12, 40)
        Me.lblHeliWarning.Name = "lblHeliWarning"
        Me.lblHeliWarning.Size = New System.Drawing.Size(184, 20)
        Me.lblHeliWarning.TabIndex = 160
        Me.lblHeliWarning.Text = "Minimum Spots"
        Me.lblHeliWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHeliPtVal
        '
        Me.lblHeliPtVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeliPtVal.Location = New System.Drawing.Point(132, 19)
        Me.lblHeliPtVal.Name = "lblHeliPtVal"
        Me.lblHeliPtVal.Size = New System.Drawing.Size(26, 20)
        Me.lblHeliPtVal.TabIndex = 159
        Me.lblHeliPtVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHeliPt
        '
        Me.lblHeliPt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeliPt.Location = New System.Drawing.Point(6, 19)
        Me.lblHeliPt.Name = "lblHeliPt"
        Me.lblHeliPt.Size = New System.Drawing.Size(123, 20)
        Me.lblHeliPt.TabIndex = 158
        Me.lblHeliPt.Text = "Parking spots:"
        Me.lblHeliPt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fclsMoveSquad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblPosY)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.lblPosX)
        Me.Controls.Add(Me.cntMoveSqMap)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsMoveSquad"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Move to Airbase"
        Me.grpNaval.ResumeLayout(False)
        Me.grpArmy.ResumeLayout(False)
        Me.grpAirports.ResumeLayout(False)
        Me.grpOptions.ResumeLayout(False)
        Me.grpOptions.PerformLayout()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHeliPts.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboAirbase As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblPosY As System.Windows.Forms.Label
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label
    Friend WithEvents lblPosX As System.Windows.Forms.Label
    Friend WithEvents cntMoveSqMap As cntImageControl
    Friend WithEvents grpNaval As System.Windows.Forms.GroupBox
    Friend WithEvents chbCarrier As System.Windows.Forms.CheckBox
    Friend WithEvents grpArmy As System.Windows.Forms.GroupBox
    Friend WithEvents chbArmyBase As System.Windows.Forms.CheckBox
    Friend WithEvents grpAirports As System.Windows.Forms.GroupBox
    Friend WithEvents chbHighwayStrips As System.Windows.Forms.CheckBox
    Friend WithEvents chbAirports As System.Windows.Forms.CheckBox
    Friend WithEvents chbNames As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblAbY As System.Windows.Forms.Label
    Friend WithEvents lblAbX As System.Windows.Forms.Label
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOffMapInfo As System.Windows.Forms.Label
    Friend WithEvents lblThrSizeY As System.Windows.Forms.Label
    Friend WithEvents lblThrSizeX As System.Windows.Forms.Label
    Friend WithEvents chbAllTeams As System.Windows.Forms.CheckBox
    Friend WithEvents cboOffMapAb As System.Windows.Forms.ComboBox
    Friend WithEvents grpHeliPts As System.Windows.Forms.GroupBox
    Friend WithEvents lblHeliWarning As System.Windows.Forms.Label
    Friend WithEvents lblHeliPtVal As System.Windows.Forms.Label
    Friend WithEvents lblHeliPt As System.Windows.Forms.Label
End Class
End Namespace
