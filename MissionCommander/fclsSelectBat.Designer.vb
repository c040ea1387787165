Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelectBat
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cboBat = New System.Windows.Forms.ComboBox()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.dgvPrevRoster = New System.Windows.Forms.DataGridView()
        Me.Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Roster = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Active = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvNewRoster = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblPrevArrow = New System.Windows.Forms.Label()
        Me.lblPrevBat = New System.Windows.Forms.Label()
        Me.lblNewBat = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.lblNewVeh = New System.Windows.Forms.Label()
        Me.lblPrevVeh = New System.Windows.Forms.Label()
        Me.chbAlways = New System.Windows.Forms.CheckBox()
        CType(Me.dgvPrevRoster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvNewRoster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(573, 417)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 21)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cboBat
        '
        Me.cboBat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBat.FormattingEnabled = True
        Me.cboBat.Location = New System.Drawing.Point(329, 189)
        Me.cboBat.Name = "cboBat"
        Me.cboBat.Size = New System.Drawing.Size(309, 28)
        Me.cboBat.TabIndex = 1
        '
        'lblInfo1
        '
        Me.lblInfo1.Location = New System.Drawing.Point(339, 13)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(231, 13)
        Me.lblInfo1.TabIndex = 2
        Me.lblInfo1.Text = "Could not find:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(339, 417)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(339, 33)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(309, 24)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = "lblInfo"
        '
        'lblInfo2
        '
        Me.lblInfo2.Location = New System.Drawing.Point(329, 168)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(250, 13)
        Me.lblInfo2.TabIndex = 5
        Me.lblInfo2.Text = "Please select the battalion that needs to replace it."
        '
        'dgvPrevRoster
        '
        Me.dgvPrevRoster.AllowUserToAddRows = False
        Me.dgvPrevRoster.AllowUserToDeleteRows = False
        Me.dgvPrevRoster.AllowUserToResizeColumns = False
        Me.dgvPrevRoster.AllowUserToResizeRows = False
        Me.dgvPrevRoster.BackgroundColor = System.Drawing.Color.White
        Me.dgvPrevRoster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPrevRoster.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvPrevRoster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPrevRoster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nr, Me.Rank, Me.Type, Me.Roster, Me.Active, Me.Column1})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPrevRoster.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvPrevRoster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvPrevRoster.Location = New System.Drawing.Point(12, 41)
        Me.dgvPrevRoster.MultiSelect = False
        Me.dgvPrevRoster.Name = "dgvPrevRoster"
        Me.dgvPrevRoster.RowHeadersVisible = False
        Me.dgvPrevRoster.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvPrevRoster.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvPrevRoster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvPrevRoster.Size = New System.Drawing.Size(304, 376)
        Me.dgvPrevRoster.TabIndex = 13
        '
        'Nr
        '
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Nr.DefaultCellStyle = DataGridViewCellStyle19
        Me.Nr.HeaderText = "Nr"
        Me.Nr.Name = "Nr"
        Me.Nr.Width = 40
        '
        'Rank
        '
        Me.Rank.HeaderText = "Rank"
        Me.Rank.Name = "Rank"
        '
        'Type
        '
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Type.DefaultCellStyle = DataGridViewCellStyle20
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        '
        'Roster
        '
        Me.Roster.FillWeight = 70.0!
        Me.Roster.HeaderText = "Act"
        Me.Roster.Name = "Roster"
        Me.Roster.Width = 30
        '
        'Active
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Active.DefaultCellStyle = DataGridViewCellStyle21
        Me.Active.FillWeight = 30.0!
        Me.Active.HeaderText = "Max"
        Me.Active.Name = "Active"
        Me.Active.Width = 30
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 16
        '
        'dgvNewRoster
        '
        Me.dgvNewRoster.AllowUserToAddRows = False
        Me.dgvNewRoster.AllowUserToDeleteRows = False
        Me.dgvNewRoster.AllowUserToResizeColumns = False
        Me.dgvNewRoster.AllowUserToResizeRows = False
        Me.dgvNewRoster.BackgroundColor = System.Drawing.Color.White
        Me.dgvNewRoster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNewRoster.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvNewRoster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNewRoster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvNewRoster.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvNewRoster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvNewRoster.Location = New System.Drawing.Point(664, 41)
        Me.dgvNewRoster.MultiSelect = False
        Me.dgvNewRoster.Name = "dgvNewRoster"
        Me.dgvNewRoster.RowHeadersVisible = False
        Me.dgvNewRoster.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvNewRoster.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvNewRoster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvNewRoster.Size = New System.Drawing.Size(304, 376)
        Me.dgvNewRoster.TabIndex = 14
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Rank"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn3.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Act"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 30
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn5.FillWeight = 30.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Max"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 16
        '
        'lblPrevArrow
        '
        Me.lblPrevArrow.AutoSize = True
        Me.lblPrevArrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevArrow.Location = New System.Drawing.Point(448, 233)
        Me.lblPrevArrow.Name = "lblPrevArrow"
        Me.lblPrevArrow.Size = New System.Drawing.Size(77, 37)
        Me.lblPrevArrow.TabIndex = 48
        Me.lblPrevArrow.Text = ">>>"
        '
        'lblPrevBat
        '
        Me.lblPrevBat.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevBat.Location = New System.Drawing.Point(12, 13)
        Me.lblPrevBat.Name = "lblPrevBat"
        Me.lblPrevBat.Size = New System.Drawing.Size(303, 24)
        Me.lblPrevBat.TabIndex = 49
        Me.lblPrevBat.Text = "lblPrevBat"
        '
        'lblNewBat
        '
        Me.lblNewBat.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewBat.Location = New System.Drawing.Point(573, 13)
        Me.lblNewBat.Name = "lblNewBat"
        Me.lblNewBat.Size = New System.Drawing.Size(411, 24)
        Me.lblNewBat.TabIndex = 50
        Me.lblNewBat.Text = "lblNewBat"
        Me.lblNewBat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(339, 84)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(89, 20)
        Me.lblCountry.TabIndex = 52
        Me.lblCountry.Text = "lblCountry"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(339, 60)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(60, 20)
        Me.lblName.TabIndex = 51
        Me.lblName.Text = "Name:"
        '
        'lblCoordinates
        '
        Me.lblCoordinates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoordinates.Location = New System.Drawing.Point(419, 116)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(219, 15)
        Me.lblCoordinates.TabIndex = 57
        Me.lblCoordinates.Text = "lblCoordinates"
        '
        'txtX
        '
        Me.txtX.Enabled = False
        Me.txtX.Location = New System.Drawing.Point(366, 113)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(47, 20)
        Me.txtX.TabIndex = 56
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(339, 116)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(21, 16)
        Me.lblX.TabIndex = 53
        Me.lblX.Text = "X:"
        '
        'txtY
        '
        Me.txtY.Enabled = False
        Me.txtY.Location = New System.Drawing.Point(366, 137)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(47, 20)
        Me.txtY.TabIndex = 55
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(340, 140)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(22, 16)
        Me.lblY.TabIndex = 54
        Me.lblY.Text = "Y:"
        '
        'lblBy
        '
        Me.lblBy.Location = New System.Drawing.Point(404, 334)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(24, 14)
        Me.lblBy.TabIndex = 61
        Me.lblBy.Text = "by:"
        Me.lblBy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNewVeh
        '
        Me.lblNewVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVeh.Location = New System.Drawing.Point(428, 334)
        Me.lblNewVeh.Name = "lblNewVeh"
        Me.lblNewVeh.Size = New System.Drawing.Size(210, 18)
        Me.lblNewVeh.TabIndex = 60
        Me.lblNewVeh.Text = "lblNewVeh"
        '
        'lblPrevVeh
        '
        Me.lblPrevVeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevVeh.Location = New System.Drawing.Point(428, 314)
        Me.lblPrevVeh.Name = "lblPrevVeh"
        Me.lblPrevVeh.Size = New System.Drawing.Size(210, 18)
        Me.lblPrevVeh.TabIndex = 59
        Me.lblPrevVeh.Text = "lblPrevVeh"
        '
        'chbAlways
        '
        Me.chbAlways.AutoSize = True
        Me.chbAlways.Location = New System.Drawing.Point(331, 314)
        Me.chbAlways.Name = "chbAlways"
        Me.chbAlways.Size = New System.Drawing.Size(100, 17)
        Me.chbAlways.TabIndex = 58
        Me.chbAlways.Text = "Always replace:"
        Me.chbAlways.UseVisualStyleBackColor = True
        '
        'fclsSelectBat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 443)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblBy)
        Me.Controls.Add(Me.lblNewVeh)
        Me.Controls.Add(Me.lblPrevVeh)
        Me.Controls.Add(Me.chbAlways)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.txtX)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.txtY)
        Me.Controls.Add(Me.lblY)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblNewBat)
        Me.Controls.Add(Me.lblPrevBat)
        Me.Controls.Add(Me.lblPrevArrow)
        Me.Controls.Add(Me.dgvNewRoster)
        Me.Controls.Add(Me.dgvPrevRoster)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.cboBat)
        Me.Controls.Add(Me.btnApply)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelectBat"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Battalion"
        Me.TopMost = True
        CType(Me.dgvPrevRoster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvNewRoster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cboBat As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents dgvPrevRoster As System.Windows.Forms.DataGridView
    Friend WithEvents Nr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Roster As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Active As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvNewRoster As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblPrevArrow As System.Windows.Forms.Label
    Friend WithEvents lblPrevBat As System.Windows.Forms.Label
    Friend WithEvents lblNewBat As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents lblNewVeh As System.Windows.Forms.Label
    Friend WithEvents lblPrevVeh As System.Windows.Forms.Label
    Friend WithEvents chbAlways As System.Windows.Forms.CheckBox
End Class
End Namespace
