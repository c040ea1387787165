Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsSelectTheater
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
        Me.lblLine1 = New System.Windows.Forms.Label()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.lblLine3 = New System.Windows.Forms.Label()
        Me.lblFilePointer = New System.Windows.Forms.Label()
        Me.lblBmsSelected = New System.Windows.Forms.Label()
        Me.btnFilePointer = New System.Windows.Forms.Button()
        Me.btnBmsSelected = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.txtManual = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLine1
        '
        Me.lblLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine1.Location = New System.Drawing.Point(82, 30)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(225, 24)
        Me.lblLine1.TabIndex = 0
        Me.lblLine1.Text = "Mission file belongs to theater: "
        Me.lblLine1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLine2
        '
        Me.lblLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine2.Location = New System.Drawing.Point(48, 66)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(259, 24)
        Me.lblLine2.TabIndex = 1
        Me.lblLine2.Text = "Your Falcon install is set to theater: "
        Me.lblLine2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLine3
        '
        Me.lblLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine3.Location = New System.Drawing.Point(48, 100)
        Me.lblLine3.Name = "lblLine3"
        Me.lblLine3.Size = New System.Drawing.Size(286, 24)
        Me.lblLine3.TabIndex = 2
        Me.lblLine3.Text = "Choose which theater you want to load"
        '
        'lblFilePointer
        '
        Me.lblFilePointer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilePointer.Location = New System.Drawing.Point(313, 30)
        Me.lblFilePointer.Name = "lblFilePointer"
        Me.lblFilePointer.Size = New System.Drawing.Size(246, 24)
        Me.lblFilePointer.TabIndex = 3
        Me.lblFilePointer.Text = "lblFilePointer"
        '
        'lblBmsSelected
        '
        Me.lblBmsSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBmsSelected.Location = New System.Drawing.Point(313, 66)
        Me.lblBmsSelected.Name = "lblBmsSelected"
        Me.lblBmsSelected.Size = New System.Drawing.Size(246, 24)
        Me.lblBmsSelected.TabIndex = 4
        Me.lblBmsSelected.Text = "lblBmsSelected"
        '
        'btnFilePointer
        '
        Me.btnFilePointer.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnFilePointer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilePointer.Location = New System.Drawing.Point(169, 142)
        Me.btnFilePointer.Name = "btnFilePointer"
        Me.btnFilePointer.Size = New System.Drawing.Size(248, 32)
        Me.btnFilePointer.TabIndex = 5
        Me.btnFilePointer.Text = "btnFilePointer"
        Me.btnFilePointer.UseVisualStyleBackColor = True
        '
        'btnBmsSelected
        '
        Me.btnBmsSelected.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnBmsSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBmsSelected.Location = New System.Drawing.Point(169, 189)
        Me.btnBmsSelected.Name = "btnBmsSelected"
        Me.btnBmsSelected.Size = New System.Drawing.Size(248, 32)
        Me.btnBmsSelected.TabIndex = 6
        Me.btnBmsSelected.Text = "btnBmsSelected"
        Me.btnBmsSelected.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManual.Location = New System.Drawing.Point(169, 257)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(75, 28)
        Me.btnManual.TabIndex = 7
        Me.btnManual.Text = "Manual"
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'txtManual
        '
        Me.txtManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManual.Location = New System.Drawing.Point(250, 259)
        Me.txtManual.Name = "txtManual"
        Me.txtManual.Size = New System.Drawing.Size(167, 26)
        Me.txtManual.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(12, 294)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'fclsSelectTheater
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 334)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtManual)
        Me.Controls.Add(Me.btnManual)
        Me.Controls.Add(Me.btnBmsSelected)
        Me.Controls.Add(Me.btnFilePointer)
        Me.Controls.Add(Me.lblBmsSelected)
        Me.Controls.Add(Me.lblFilePointer)
        Me.Controls.Add(Me.lblLine3)
        Me.Controls.Add(Me.lblLine2)
        Me.Controls.Add(Me.lblLine1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsSelectTheater"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Theater"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents lblLine3 As System.Windows.Forms.Label
    Friend WithEvents lblFilePointer As System.Windows.Forms.Label
    Friend WithEvents lblBmsSelected As System.Windows.Forms.Label
    Friend WithEvents btnFilePointer As System.Windows.Forms.Button
    Friend WithEvents btnBmsSelected As System.Windows.Forms.Button
    Friend WithEvents btnManual As System.Windows.Forms.Button
    Friend WithEvents txtManual As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
