Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelectObj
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.dgvObjectives = New System.Windows.Forms.DataGridView()
        Me.lblPrevX = New System.Windows.Forms.Label()
        Me.lblPrevXVal = New System.Windows.Forms.Label()
        Me.lblPrevYVal = New System.Windows.Forms.Label()
        Me.lblPrevY = New System.Windows.Forms.Label()
        Me.lblInfoType = New System.Windows.Forms.Label()
        Me.chbAlways = New System.Windows.Forms.CheckBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblWhat = New System.Windows.Forms.Label()
        Me.Objective = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvObjectives, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(528, 656)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'lblInfo1
        '
        Me.lblInfo1.Location = New System.Drawing.Point(12, 8)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(231, 14)
        Me.lblInfo1.TabIndex = 2
        Me.lblInfo1.Text = "Could not find:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(11, 656)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblInfo2
        '
        Me.lblInfo2.Location = New System.Drawing.Point(12, 170)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(246, 14)
        Me.lblInfo2.TabIndex = 4
        Me.lblInfo2.Text = "Please select the objective that needs to replace it."
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(12, 70)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(490, 24)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "lblInfo"
        '
        'dgvObjectives
        '
        Me.dgvObjectives.AllowUserToAddRows = False
        Me.dgvObjectives.AllowUserToDeleteRows = False
        Me.dgvObjectives.AllowUserToOrderColumns = True
        Me.dgvObjectives.AllowUserToResizeColumns = False
        Me.dgvObjectives.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvObjectives.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvObjectives.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvObjectives.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Objective, Me.Nr, Me.Type, Me.ID, Me.X, Me.Y})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvObjectives.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvObjectives.Location = New System.Drawing.Point(12, 187)
        Me.dgvObjectives.MultiSelect = False
        Me.dgvObjectives.Name = "dgvObjectives"
        Me.dgvObjectives.RowHeadersVisible = False
        Me.dgvObjectives.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvObjectives.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvObjectives.Size = New System.Drawing.Size(591, 451)
        Me.dgvObjectives.TabIndex = 6
        '
        'lblPrevX
        '
        Me.lblPrevX.Location = New System.Drawing.Point(13, 119)
        Me.lblPrevX.Name = "lblPrevX"
        Me.lblPrevX.Size = New System.Drawing.Size(18, 14)
        Me.lblPrevX.TabIndex = 7
        Me.lblPrevX.Text = "X:"
        '
        'lblPrevXVal
        '
        Me.lblPrevXVal.Location = New System.Drawing.Point(27, 119)
        Me.lblPrevXVal.Name = "lblPrevXVal"
        Me.lblPrevXVal.Size = New System.Drawing.Size(32, 14)
        Me.lblPrevXVal.TabIndex = 8
        Me.lblPrevXVal.Text = "1024"
        '
        'lblPrevYVal
        '
        Me.lblPrevYVal.Location = New System.Drawing.Point(82, 119)
        Me.lblPrevYVal.Name = "lblPrevYVal"
        Me.lblPrevYVal.Size = New System.Drawing.Size(32, 14)
        Me.lblPrevYVal.TabIndex = 10
        Me.lblPrevYVal.Text = "1024"
        '
        'lblPrevY
        '
        Me.lblPrevY.Location = New System.Drawing.Point(68, 119)
        Me.lblPrevY.Name = "lblPrevY"
        Me.lblPrevY.Size = New System.Drawing.Size(18, 14)
        Me.lblPrevY.TabIndex = 9
        Me.lblPrevY.Text = "Y:"
        '
        'lblInfoType
        '
        Me.lblInfoType.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoType.Location = New System.Drawing.Point(12, 94)
        Me.lblInfoType.Name = "lblInfoType"
        Me.lblInfoType.Size = New System.Drawing.Size(490, 24)
        Me.lblInfoType.TabIndex = 11
        Me.lblInfoType.Text = "lblInfoType"
        '
        'chbAlways
        '
        Me.chbAlways.AutoSize = True
        Me.chbAlways.Location = New System.Drawing.Point(137, 656)
        Me.chbAlways.Name = "chbAlways"
        Me.chbAlways.Size = New System.Drawing.Size(220, 17)
        Me.chbAlways.TabIndex = 12
        Me.chbAlways.Text = "Always use this objective for replacement"
        Me.chbAlways.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(10, 149)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(32, 14)
        Me.lblType.TabIndex = 13
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(43, 146)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(215, 21)
        Me.cboType.TabIndex = 14
        '
        'lblWhat
        '
        Me.lblWhat.Location = New System.Drawing.Point(13, 22)
        Me.lblWhat.Name = "lblWhat"
        Me.lblWhat.Size = New System.Drawing.Size(484, 48)
        Me.lblWhat.TabIndex = 15
        Me.lblWhat.Text = "What?"
        '
        'Objective
        '
        Me.Objective.HeaderText = "Objective"
        Me.Objective.Name = "Objective"
        Me.Objective.Width = 150
        '
        'Nr
        '
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.Width = 50
        '
        'Type
        '
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.Width = 220
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Width = 50
        '
        'X
        '
        Me.X.HeaderText = "X"
        Me.X.Name = "X"
        Me.X.Width = 50
        '
        'Y
        '
        Me.Y.HeaderText = "Y"
        Me.Y.Name = "Y"
        Me.Y.Width = 50
        '
        'fclsSelectObj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 689)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblWhat)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.chbAlways)
        Me.Controls.Add(Me.lblInfoType)
        Me.Controls.Add(Me.lblPrevYVal)
        Me.Controls.Add(Me.lblPrevY)
        Me.Controls.Add(Me.lblPrevXVal)
        Me.Controls.Add(Me.lblPrevX)
        Me.Controls.Add(Me.dgvObjectives)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelectObj"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Objective"
        Me.TopMost = True
        CType(Me.dgvObjectives, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents dgvObjectives As System.Windows.Forms.DataGridView
    Friend WithEvents lblPrevX As System.Windows.Forms.Label
    Friend WithEvents lblPrevXVal As System.Windows.Forms.Label
    Friend WithEvents lblPrevYVal As System.Windows.Forms.Label
    Friend WithEvents lblPrevY As System.Windows.Forms.Label
    Friend WithEvents lblInfoType As System.Windows.Forms.Label
    Friend WithEvents chbAlways As System.Windows.Forms.CheckBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblWhat As System.Windows.Forms.Label
    Friend WithEvents Objective As DataGridViewTextBoxColumn
    Friend WithEvents Nr As DataGridViewTextBoxColumn
    Friend WithEvents Type As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents X As DataGridViewTextBoxColumn
    Friend WithEvents Y As DataGridViewTextBoxColumn
End Class
End Namespace
