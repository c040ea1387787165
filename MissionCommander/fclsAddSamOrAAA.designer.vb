Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAddSamOrAAA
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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.cboType1 = New System.Windows.Forms.ComboBox()
        Me.cboObjectives = New System.Windows.Forms.ComboBox()
        Me.lblType1 = New System.Windows.Forms.Label()
        Me.lblObjectives = New System.Windows.Forms.Label()
        Me.cboType2 = New System.Windows.Forms.ComboBox()
        Me.lblType2 = New System.Windows.Forms.Label()
        Me.btnPlace = New System.Windows.Forms.Button()
        Me.lblFRandomeName = New System.Windows.Forms.Label()
        Me.numNameStart1 = New System.Windows.Forms.NumericUpDown()
        Me.numNameStart2 = New System.Windows.Forms.NumericUpDown()
        Me.numNameEnd2 = New System.Windows.Forms.NumericUpDown()
        Me.numNameEnd1 = New System.Windows.Forms.NumericUpDown()
        Me.chbUseSubType = New System.Windows.Forms.CheckBox()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameStart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameStart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameEnd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameEnd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(774, 263)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cboCountry
        '
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(142, 29)
        Me.cboCountry.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(240, 33)
        Me.cboCountry.TabIndex = 4
        '
        'picFlag
        '
        Me.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlag.Location = New System.Drawing.Point(21, 22)
        Me.picFlag.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(68, 43)
        Me.picFlag.TabIndex = 128
        Me.picFlag.TabStop = False
        '
        'cboType1
        '
        Me.cboType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType1.FormattingEnabled = True
        Me.cboType1.Location = New System.Drawing.Point(142, 150)
        Me.cboType1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboType1.Name = "cboType1"
        Me.cboType1.Size = New System.Drawing.Size(450, 33)
        Me.cboType1.TabIndex = 129
        '
        'cboObjectives
        '
        Me.cboObjectives.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboObjectives.FormattingEnabled = True
        Me.cboObjectives.Location = New System.Drawing.Point(142, 68)
        Me.cboObjectives.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboObjectives.Name = "cboObjectives"
        Me.cboObjectives.Size = New System.Drawing.Size(240, 33)
        Me.cboObjectives.TabIndex = 130
        '
        'lblType1
        '
        Me.lblType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType1.Location = New System.Drawing.Point(16, 154)
        Me.lblType1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType1.Name = "lblType1"
        Me.lblType1.Size = New System.Drawing.Size(366, 25)
        Me.lblType1.TabIndex = 131
        Me.lblType1.Text = "AAA Type 1"
        '
        'lblObjectives
        '
        Me.lblObjectives.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectives.Location = New System.Drawing.Point(16, 71)
        Me.lblObjectives.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjectives.Name = "lblObjectives"
        Me.lblObjectives.Size = New System.Drawing.Size(118, 25)
        Me.lblObjectives.TabIndex = 132
        Me.lblObjectives.Text = "Objectives"
        '
        'cboType2
        '
        Me.cboType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType2.FormattingEnabled = True
        Me.cboType2.Location = New System.Drawing.Point(142, 189)
        Me.cboType2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboType2.Name = "cboType2"
        Me.cboType2.Size = New System.Drawing.Size(450, 33)
        Me.cboType2.TabIndex = 133
        '
        'lblType2
        '
        Me.lblType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType2.Location = New System.Drawing.Point(16, 193)
        Me.lblType2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblType2.Name = "lblType2"
        Me.lblType2.Size = New System.Drawing.Size(126, 25)
        Me.lblType2.TabIndex = 134
        Me.lblType2.Text = "AAA Type 2"
        '
        'btnPlace
        '
        Me.btnPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlace.Location = New System.Drawing.Point(142, 238)
        Me.btnPlace.Name = "btnPlace"
        Me.btnPlace.Size = New System.Drawing.Size(272, 32)
        Me.btnPlace.TabIndex = 137
        Me.btnPlace.Text = "Place Battalion on all"
        Me.btnPlace.UseVisualStyleBackColor = True
        '
        'lblFRandomeName
        '
        Me.lblFRandomeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFRandomeName.Location = New System.Drawing.Point(599, 119)
        Me.lblFRandomeName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFRandomeName.Name = "lblFRandomeName"
        Me.lblFRandomeName.Size = New System.Drawing.Size(247, 25)
        Me.lblFRandomeName.TabIndex = 138
        Me.lblFRandomeName.Text = "Random Name between"
        '
        'numNameStart1
        '
        Me.numNameStart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numNameStart1.Location = New System.Drawing.Point(616, 152)
        Me.numNameStart1.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.numNameStart1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numNameStart1.Name = "numNameStart1"
        Me.numNameStart1.Size = New System.Drawing.Size(67, 29)
        Me.numNameStart1.TabIndex = 139
        Me.numNameStart1.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'numNameStart2
        '
        Me.numNameStart2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numNameStart2.Location = New System.Drawing.Point(616, 191)
        Me.numNameStart2.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.numNameStart2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numNameStart2.Name = "numNameStart2"
        Me.numNameStart2.Size = New System.Drawing.Size(67, 29)
        Me.numNameStart2.TabIndex = 140
        Me.numNameStart2.Value = New Decimal(New Integer() {3000, 0, 0, 0})
        '
        'numNameEnd2
        '
        Me.numNameEnd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numNameEnd2.Location = New System.Drawing.Point(754, 191)
        Me.numNameEnd2.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.numNameEnd2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numNameEnd2.Name = "numNameEnd2"
        Me.numNameEnd2.Size = New System.Drawing.Size(67, 29)
        Me.numNameEnd2.TabIndex = 142
        Me.numNameEnd2.Value = New Decimal(New Integer() {4000, 0, 0, 0})
        '
        'numNameEnd1
        '
        Me.numNameEnd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numNameEnd1.Location = New System.Drawing.Point(754, 152)
        Me.numNameEnd1.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.numNameEnd1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numNameEnd1.Name = "numNameEnd1"
        Me.numNameEnd1.Size = New System.Drawing.Size(67, 29)
        Me.numNameEnd1.TabIndex = 141
        Me.numNameEnd1.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'chbUseSubType
        '
        Me.chbUseSubType.AutoSize = True
        Me.chbUseSubType.Location = New System.Drawing.Point(142, 119)
        Me.chbUseSubType.Name = "chbUseSubType"
        Me.chbUseSubType.Size = New System.Drawing.Size(165, 17)
        Me.chbUseSubType.TabIndex = 143
        Me.chbUseSubType.Text = "Use SAM Objective SubType"
        Me.chbUseSubType.UseVisualStyleBackColor = True
        '
        'fclsAddSamOrAAA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 298)
        Me.Controls.Add(Me.chbUseSubType)
        Me.Controls.Add(Me.numNameEnd2)
        Me.Controls.Add(Me.numNameEnd1)
        Me.Controls.Add(Me.numNameStart2)
        Me.Controls.Add(Me.numNameStart1)
        Me.Controls.Add(Me.lblFRandomeName)
        Me.Controls.Add(Me.btnPlace)
        Me.Controls.Add(Me.cboType2)
        Me.Controls.Add(Me.lblType2)
        Me.Controls.Add(Me.cboType1)
        Me.Controls.Add(Me.cboObjectives)
        Me.Controls.Add(Me.lblType1)
        Me.Controls.Add(Me.lblObjectives)
        Me.Controls.Add(Me.picFlag)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "fclsAddSamOrAAA"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = " Add AAA"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameStart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameStart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameEnd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameEnd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents cboType1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboObjectives As System.Windows.Forms.ComboBox
    Friend WithEvents lblType1 As System.Windows.Forms.Label
    Friend WithEvents lblObjectives As System.Windows.Forms.Label
    Friend WithEvents cboType2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblType2 As System.Windows.Forms.Label
    Friend WithEvents btnPlace As System.Windows.Forms.Button
    Friend WithEvents lblFRandomeName As System.Windows.Forms.Label
    Friend WithEvents numNameStart1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numNameStart2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numNameEnd2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numNameEnd1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbUseSubType As System.Windows.Forms.CheckBox
End Class
End Namespace
