Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsTerrainInfo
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
        Me.lblMain1 = New System.Windows.Forms.Label()
        Me.lblMain2 = New System.Windows.Forms.Label()
        Me.lblQuick1 = New System.Windows.Forms.Label()
        Me.lblQuick2 = New System.Windows.Forms.Label()
        Me.lblQuick3 = New System.Windows.Forms.Label()
        Me.lblBrush = New System.Windows.Forms.Label()
        Me.lblMoveLeft = New System.Windows.Forms.Label()
        Me.lblMoveRight = New System.Windows.Forms.Label()
        Me.lblMoveUp = New System.Windows.Forms.Label()
        Me.lblMoveDown = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblMain1
        '
        Me.lblMain1.AutoSize = True
        Me.lblMain1.Location = New System.Drawing.Point(12, 9)
        Me.lblMain1.Name = "lblMain1"
        Me.lblMain1.Size = New System.Drawing.Size(158, 13)
        Me.lblMain1.TabIndex = 0
        Me.lblMain1.Text = "Use LEFT mouse button to add."
        '
        'lblMain2
        '
        Me.lblMain2.AutoSize = True
        Me.lblMain2.Location = New System.Drawing.Point(12, 25)
        Me.lblMain2.Name = "lblMain2"
        Me.lblMain2.Size = New System.Drawing.Size(177, 13)
        Me.lblMain2.TabIndex = 3
        Me.lblMain2.Text = "Use RIGHT mouse button to delete."
        '
        'lblQuick1
        '
        Me.lblQuick1.AutoSize = True
        Me.lblQuick1.Location = New System.Drawing.Point(12, 52)
        Me.lblQuick1.Name = "lblQuick1"
        Me.lblQuick1.Size = New System.Drawing.Size(345, 13)
        Me.lblQuick1.TabIndex = 4
        Me.lblQuick1.Text = "Holding down CTL and mouse button adds/deletes whole grid KMxKM. "
        '
        'lblQuick2
        '
        Me.lblQuick2.AutoSize = True
        Me.lblQuick2.Location = New System.Drawing.Point(12, 69)
        Me.lblQuick2.Name = "lblQuick2"
        Me.lblQuick2.Size = New System.Drawing.Size(233, 13)
        Me.lblQuick2.TabIndex = 5
        Me.lblQuick2.Text = "Holding down SHIFT is for quick brush size 3x3."
        '
        'lblQuick3
        '
        Me.lblQuick3.AutoSize = True
        Me.lblQuick3.Location = New System.Drawing.Point(12, 85)
        Me.lblQuick3.Name = "lblQuick3"
        Me.lblQuick3.Size = New System.Drawing.Size(222, 13)
        Me.lblQuick3.TabIndex = 6
        Me.lblQuick3.Text = "Holding down ALT is for quick brush size 5x5."
        '
        'lblBrush
        '
        Me.lblBrush.AutoSize = True
        Me.lblBrush.Location = New System.Drawing.Point(12, 117)
        Me.lblBrush.Name = "lblBrush"
        Me.lblBrush.Size = New System.Drawing.Size(159, 13)
        Me.lblBrush.TabIndex = 7
        Me.lblBrush.Text = "Keys 1 through 5 sets brush size"
        '
        'lblMoveLeft
        '
        Me.lblMoveLeft.AutoSize = True
        Me.lblMoveLeft.Location = New System.Drawing.Point(12, 149)
        Me.lblMoveLeft.Name = "lblMoveLeft"
        Me.lblMoveLeft.Size = New System.Drawing.Size(181, 13)
        Me.lblMoveLeft.TabIndex = 8
        Me.lblMoveLeft.Text = "SHIFT A will move location 1 km Left"
        '
        'lblMoveRight
        '
        Me.lblMoveRight.AutoSize = True
        Me.lblMoveRight.Location = New System.Drawing.Point(12, 165)
        Me.lblMoveRight.Name = "lblMoveRight"
        Me.lblMoveRight.Size = New System.Drawing.Size(189, 13)
        Me.lblMoveRight.TabIndex = 9
        Me.lblMoveRight.Text = "SHIFT D will move location 1 km Right"
        '
        'lblMoveUp
        '
        Me.lblMoveUp.AutoSize = True
        Me.lblMoveUp.Location = New System.Drawing.Point(12, 181)
        Me.lblMoveUp.Name = "lblMoveUp"
        Me.lblMoveUp.Size = New System.Drawing.Size(181, 13)
        Me.lblMoveUp.TabIndex = 10
        Me.lblMoveUp.Text = "SHIFT W will move location 1 km Up"
        '
        'lblMoveDown
        '
        Me.lblMoveDown.AutoSize = True
        Me.lblMoveDown.Location = New System.Drawing.Point(12, 197)
        Me.lblMoveDown.Name = "lblMoveDown"
        Me.lblMoveDown.Size = New System.Drawing.Size(191, 13)
        Me.lblMoveDown.TabIndex = 11
        Me.lblMoveDown.Text = "SHIFT S will move location 1 km Down"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(300, 291)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 273)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "ALT S will move location large step Down"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 257)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "ALT W will move location large step Up"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 241)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "ALT D will move location large step Right"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "ALT A will move location large step Left"
        '
        'fclsTerrainInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 326)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblMoveDown)
        Me.Controls.Add(Me.lblMoveUp)
        Me.Controls.Add(Me.lblMoveRight)
        Me.Controls.Add(Me.lblMoveLeft)
        Me.Controls.Add(Me.lblBrush)
        Me.Controls.Add(Me.lblQuick3)
        Me.Controls.Add(Me.lblQuick2)
        Me.Controls.Add(Me.lblQuick1)
        Me.Controls.Add(Me.lblMain2)
        Me.Controls.Add(Me.lblMain1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsTerrainInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Terrain Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMain1 As System.Windows.Forms.Label
    Friend WithEvents lblMain2 As System.Windows.Forms.Label
    Friend WithEvents lblQuick1 As System.Windows.Forms.Label
    Friend WithEvents lblQuick2 As System.Windows.Forms.Label
    Friend WithEvents lblQuick3 As System.Windows.Forms.Label
    Friend WithEvents lblBrush As System.Windows.Forms.Label
    Friend WithEvents lblMoveLeft As System.Windows.Forms.Label
    Friend WithEvents lblMoveRight As System.Windows.Forms.Label
    Friend WithEvents lblMoveUp As System.Windows.Forms.Label
    Friend WithEvents lblMoveDown As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
End Namespace
