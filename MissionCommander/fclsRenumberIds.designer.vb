Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsRenumberIds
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
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblCampId = New System.Windows.Forms.Label()
        Me.numCampId = New System.Windows.Forms.NumericUpDown()
        Me.lblReserveRange = New System.Windows.Forms.Label()
        Me.numReserveRangeFrom = New System.Windows.Forms.NumericUpDown()
        Me.numReserveRangeTo = New System.Windows.Forms.NumericUpDown()
        Me.lblRangeTo = New System.Windows.Forms.Label()
        CType(Me.numCampId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numReserveRangeFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numReserveRangeTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnYes
        '
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.Location = New System.Drawing.Point(298, 311)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(75, 23)
        Me.btnYes.TabIndex = 0
        Me.btnYes.Text = "YES"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.Location = New System.Drawing.Point(202, 311)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(75, 23)
        Me.btnNo.TabIndex = 1
        Me.btnNo.Text = "NO"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(20, 311)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "CANCEL"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblWarning
        '
        Me.lblWarning.Location = New System.Drawing.Point(12, 9)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(378, 145)
        Me.lblWarning.TabIndex = 3
        Me.lblWarning.Text = "Warning"
        '
        'lblCampId
        '
        Me.lblCampId.Location = New System.Drawing.Point(13, 175)
        Me.lblCampId.Name = "lblCampId"
        Me.lblCampId.Size = New System.Drawing.Size(141, 17)
        Me.lblCampId.TabIndex = 4
        Me.lblCampId.Text = "All CampID, starting from nr"
        '
        'numCampId
        '
        Me.numCampId.Location = New System.Drawing.Point(160, 172)
        Me.numCampId.Name = "numCampId"
        Me.numCampId.Size = New System.Drawing.Size(68, 20)
        Me.numCampId.TabIndex = 5
        '
        'lblReserveRange
        '
        Me.lblReserveRange.Location = New System.Drawing.Point(22, 219)
        Me.lblReserveRange.Name = "lblReserveRange"
        Me.lblReserveRange.Size = New System.Drawing.Size(132, 17)
        Me.lblReserveRange.TabIndex = 6
        Me.lblReserveRange.Text = "Reserved Range  FROM"
        Me.lblReserveRange.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numReserveRangeFrom
        '
        Me.numReserveRangeFrom.Location = New System.Drawing.Point(160, 216)
        Me.numReserveRangeFrom.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numReserveRangeFrom.Name = "numReserveRangeFrom"
        Me.numReserveRangeFrom.Size = New System.Drawing.Size(68, 20)
        Me.numReserveRangeFrom.TabIndex = 7
        '
        'numReserveRangeTo
        '
        Me.numReserveRangeTo.Location = New System.Drawing.Point(276, 216)
        Me.numReserveRangeTo.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numReserveRangeTo.Name = "numReserveRangeTo"
        Me.numReserveRangeTo.Size = New System.Drawing.Size(68, 20)
        Me.numReserveRangeTo.TabIndex = 8
        '
        'lblRangeTo
        '
        Me.lblRangeTo.Location = New System.Drawing.Point(237, 218)
        Me.lblRangeTo.Name = "lblRangeTo"
        Me.lblRangeTo.Size = New System.Drawing.Size(33, 17)
        Me.lblRangeTo.TabIndex = 9
        Me.lblRangeTo.Text = "TO"
        Me.lblRangeTo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fclsRenumberIds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 346)
        Me.Controls.Add(Me.lblRangeTo)
        Me.Controls.Add(Me.numReserveRangeTo)
        Me.Controls.Add(Me.numReserveRangeFrom)
        Me.Controls.Add(Me.lblReserveRange)
        Me.Controls.Add(Me.numCampId)
        Me.Controls.Add(Me.lblCampId)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsRenumberIds"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Renumber IDs"
        CType(Me.numCampId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numReserveRangeFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numReserveRangeTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents lblCampId As System.Windows.Forms.Label
    Friend WithEvents numCampId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblReserveRange As System.Windows.Forms.Label
    Friend WithEvents numReserveRangeFrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents numReserveRangeTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRangeTo As System.Windows.Forms.Label
End Class
End Namespace
