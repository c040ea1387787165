Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsMoveQuestion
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
        Me.btnClosestObj = New System.Windows.Forms.Button()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.btnAssignedObj = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnClosestObj
        '
        Me.btnClosestObj.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnClosestObj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClosestObj.Location = New System.Drawing.Point(52, 49)
        Me.btnClosestObj.Name = "btnClosestObj"
        Me.btnClosestObj.Size = New System.Drawing.Size(213, 30)
        Me.btnClosestObj.TabIndex = 0
        Me.btnClosestObj.Text = "Closest Objective"
        Me.btnClosestObj.UseVisualStyleBackColor = True
        '
        'lblQuestion
        '
        Me.lblQuestion.AutoSize = True
        Me.lblQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.Location = New System.Drawing.Point(24, 17)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(284, 20)
        Me.lblQuestion.TabIndex = 1
        Me.lblQuestion.Text = "Move Battalions and Brigades to..."
        '
        'btnAssignedObj
        '
        Me.btnAssignedObj.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnAssignedObj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssignedObj.Location = New System.Drawing.Point(52, 95)
        Me.btnAssignedObj.Name = "btnAssignedObj"
        Me.btnAssignedObj.Size = New System.Drawing.Size(213, 30)
        Me.btnAssignedObj.TabIndex = 2
        Me.btnAssignedObj.Text = "Assigned Objective"
        Me.btnAssignedObj.UseVisualStyleBackColor = True
        '
        'fclsMoveQuestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 148)
        Me.Controls.Add(Me.btnAssignedObj)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.btnClosestObj)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsMoveQuestion"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Question"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClosestObj As System.Windows.Forms.Button
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents btnAssignedObj As System.Windows.Forms.Button
End Class
End Namespace
