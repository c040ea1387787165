Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsObjStringIdx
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
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblNr = New System.Windows.Forms.Label()
        Me.lblIdx = New System.Windows.Forms.Label()
        Me.numIdx = New System.Windows.Forms.NumericUpDown()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblPrevIdx = New System.Windows.Forms.Label()
        Me.lblPrevNr = New System.Windows.Forms.Label()
        Me.lblNextIdx = New System.Windows.Forms.Label()
        Me.lblNextNr = New System.Windows.Forms.Label()
        Me.lblPrevText = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblNextText = New System.Windows.Forms.Label()
        Me.chbShift = New System.Windows.Forms.CheckBox()
        CType(Me.numIdx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblWarning
        '
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(12, 9)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(426, 17)
        Me.lblWarning.TabIndex = 0
        Me.lblWarning.Text = "Only us this to manually correct the IDX. And ONLY if you understand how this wor" & _
    "ks!"
        '
        'lblNr
        '
        Me.lblNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNr.Location = New System.Drawing.Point(12, 69)
        Me.lblNr.Name = "lblNr"
        Me.lblNr.Size = New System.Drawing.Size(92, 20)
        Me.lblNr.TabIndex = 2
        Me.lblNr.Text = "Nr"
        '
        'lblIdx
        '
        Me.lblIdx.AutoSize = True
        Me.lblIdx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdx.Location = New System.Drawing.Point(106, 69)
        Me.lblIdx.Name = "lblIdx"
        Me.lblIdx.Size = New System.Drawing.Size(37, 20)
        Me.lblIdx.TabIndex = 3
        Me.lblIdx.Text = "IDX"
        '
        'numIdx
        '
        Me.numIdx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIdx.Location = New System.Drawing.Point(148, 67)
        Me.numIdx.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numIdx.Name = "numIdx"
        Me.numIdx.Size = New System.Drawing.Size(120, 26)
        Me.numIdx.TabIndex = 4
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Location = New System.Drawing.Point(461, 178)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(6, 178)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblPrevIdx
        '
        Me.lblPrevIdx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevIdx.Location = New System.Drawing.Point(106, 31)
        Me.lblPrevIdx.Name = "lblPrevIdx"
        Me.lblPrevIdx.Size = New System.Drawing.Size(162, 20)
        Me.lblPrevIdx.TabIndex = 8
        Me.lblPrevIdx.Text = "Prev IDX:"
        '
        'lblPrevNr
        '
        Me.lblPrevNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevNr.Location = New System.Drawing.Point(12, 31)
        Me.lblPrevNr.Name = "lblPrevNr"
        Me.lblPrevNr.Size = New System.Drawing.Size(92, 20)
        Me.lblPrevNr.TabIndex = 7
        Me.lblPrevNr.Text = "Nr"
        '
        'lblNextIdx
        '
        Me.lblNextIdx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextIdx.Location = New System.Drawing.Point(106, 107)
        Me.lblNextIdx.Name = "lblNextIdx"
        Me.lblNextIdx.Size = New System.Drawing.Size(162, 20)
        Me.lblNextIdx.TabIndex = 10
        Me.lblNextIdx.Text = "Next IDX"
        '
        'lblNextNr
        '
        Me.lblNextNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextNr.Location = New System.Drawing.Point(12, 107)
        Me.lblNextNr.Name = "lblNextNr"
        Me.lblNextNr.Size = New System.Drawing.Size(92, 20)
        Me.lblNextNr.TabIndex = 9
        Me.lblNextNr.Text = "Nr"
        '
        'lblPrevText
        '
        Me.lblPrevText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevText.Location = New System.Drawing.Point(292, 31)
        Me.lblPrevText.Name = "lblPrevText"
        Me.lblPrevText.Size = New System.Drawing.Size(244, 20)
        Me.lblPrevText.TabIndex = 11
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(292, 69)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(244, 20)
        Me.lblText.TabIndex = 12
        '
        'lblNextText
        '
        Me.lblNextText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextText.Location = New System.Drawing.Point(292, 107)
        Me.lblNextText.Name = "lblNextText"
        Me.lblNextText.Size = New System.Drawing.Size(244, 20)
        Me.lblNextText.TabIndex = 13
        '
        'chbShift
        '
        Me.chbShift.AutoSize = True
        Me.chbShift.Location = New System.Drawing.Point(15, 141)
        Me.chbShift.Name = "chbShift"
        Me.chbShift.Size = New System.Drawing.Size(197, 17)
        Me.chbShift.TabIndex = 14
        Me.chbShift.Text = "Shift following with the same amount"
        Me.chbShift.UseVisualStyleBackColor = True
        '
        'fclsObjStringIdx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 213)
        Me.Controls.Add(Me.chbShift)
        Me.Controls.Add(Me.lblNextText)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblPrevText)
        Me.Controls.Add(Me.lblNextIdx)
        Me.Controls.Add(Me.lblNextNr)
        Me.Controls.Add(Me.lblPrevIdx)
        Me.Controls.Add(Me.lblPrevNr)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.numIdx)
        Me.Controls.Add(Me.lblIdx)
        Me.Controls.Add(Me.lblNr)
        Me.Controls.Add(Me.lblWarning)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsObjStringIdx"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manual Obj String Idx"
        CType(Me.numIdx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents lblNr As System.Windows.Forms.Label
    Friend WithEvents lblIdx As System.Windows.Forms.Label
    Friend WithEvents numIdx As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPrevIdx As System.Windows.Forms.Label
    Friend WithEvents lblPrevNr As System.Windows.Forms.Label
    Friend WithEvents lblNextIdx As System.Windows.Forms.Label
    Friend WithEvents lblNextNr As System.Windows.Forms.Label
    Friend WithEvents lblPrevText As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lblNextText As System.Windows.Forms.Label
    Friend WithEvents chbShift As System.Windows.Forms.CheckBox
End Class
End Namespace
