Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsRadio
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
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblUHF = New System.Windows.Forms.Label()
        Me.lblVHF = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpTower = New System.Windows.Forms.GroupBox()
        Me.lblVhfrange1 = New System.Windows.Forms.Label()
        Me.lblVhfrange2 = New System.Windows.Forms.Label()
        Me.lblUhfBackupRange = New System.Windows.Forms.Label()
        Me.mxtUHFBackup = New System.Windows.Forms.MaskedTextBox()
        Me.lblUhfBackupInfo = New System.Windows.Forms.Label()
        Me.lblUHFBackup = New System.Windows.Forms.Label()
        Me.lblCallsign = New System.Windows.Forms.Label()
        Me.txtCallsign = New System.Windows.Forms.TextBox()
        Me.lblVhfrange = New System.Windows.Forms.Label()
        Me.lblUhfrange = New System.Windows.Forms.Label()
        Me.mxtUHF = New System.Windows.Forms.MaskedTextBox()
        Me.mxtVHF = New System.Windows.Forms.MaskedTextBox()
        Me.lblVhfInfo = New System.Windows.Forms.Label()
        Me.lblUhfInfo = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.grpTower.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Location = New System.Drawing.Point(762, 219)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 62
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblUHF
        '
        Me.lblUHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUHF.Location = New System.Drawing.Point(465, 42)
        Me.lblUHF.Name = "lblUHF"
        Me.lblUHF.Size = New System.Drawing.Size(48, 24)
        Me.lblUHF.TabIndex = 1000
        Me.lblUHF.Text = "UHF"
        Me.lblUHF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF
        '
        Me.lblVHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVHF.Location = New System.Drawing.Point(279, 45)
        Me.lblVHF.Name = "lblVHF"
        Me.lblVHF.Size = New System.Drawing.Size(48, 24)
        Me.lblVHF.TabIndex = 1000
        Me.lblVHF.Text = "VHF"
        Me.lblVHF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(12, 219)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 60
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpTower
        '
        Me.grpTower.Controls.Add(Me.lblVhfrange1)
        Me.grpTower.Controls.Add(Me.lblVhfrange2)
        Me.grpTower.Controls.Add(Me.lblUhfBackupRange)
        Me.grpTower.Controls.Add(Me.mxtUHFBackup)
        Me.grpTower.Controls.Add(Me.lblUhfBackupInfo)
        Me.grpTower.Controls.Add(Me.lblUHFBackup)
        Me.grpTower.Controls.Add(Me.lblCallsign)
        Me.grpTower.Controls.Add(Me.txtCallsign)
        Me.grpTower.Controls.Add(Me.lblVhfrange)
        Me.grpTower.Controls.Add(Me.lblUhfrange)
        Me.grpTower.Controls.Add(Me.mxtUHF)
        Me.grpTower.Controls.Add(Me.mxtVHF)
        Me.grpTower.Controls.Add(Me.lblVhfInfo)
        Me.grpTower.Controls.Add(Me.lblUhfInfo)
        Me.grpTower.Controls.Add(Me.lblUHF)
        Me.grpTower.Controls.Add(Me.lblVHF)
        Me.grpTower.Location = New System.Drawing.Point(12, 12)
        Me.grpTower.Name = "grpTower"
        Me.grpTower.Size = New System.Drawing.Size(825, 186)
        Me.grpTower.TabIndex = 1000
        Me.grpTower.TabStop = False
        Me.grpTower.Text = "Unit"
        '
        'lblVhfrange1
        '
        Me.lblVhfrange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVhfrange1.Location = New System.Drawing.Point(283, 126)
        Me.lblVhfrange1.Name = "lblVhfrange1"
        Me.lblVhfrange1.Size = New System.Drawing.Size(117, 24)
        Me.lblVhfrange1.TabIndex = 1010
        Me.lblVhfrange1.Text = "118.00-144.00"
        '
        'lblVhfrange2
        '
        Me.lblVhfrange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVhfrange2.Location = New System.Drawing.Point(283, 150)
        Me.lblVhfrange2.Name = "lblVhfrange2"
        Me.lblVhfrange2.Size = New System.Drawing.Size(117, 24)
        Me.lblVhfrange2.TabIndex = 1009
        Me.lblVhfrange2.Text = "step 25"
        '
        'lblUhfBackupRange
        '
        Me.lblUhfBackupRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUhfBackupRange.Location = New System.Drawing.Point(660, 102)
        Me.lblUhfBackupRange.Name = "lblUhfBackupRange"
        Me.lblUhfBackupRange.Size = New System.Drawing.Size(117, 48)
        Me.lblUhfBackupRange.TabIndex = 1008
        Me.lblUhfBackupRange.Text = "225.00-399.95 step 25"
        '
        'mxtUHFBackup
        '
        Me.mxtUHFBackup.Culture = New System.Globalization.CultureInfo("en-US")
        Me.mxtUHFBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtUHFBackup.Location = New System.Drawing.Point(705, 38)
        Me.mxtUHFBackup.Mask = "000.000"
        Me.mxtUHFBackup.Name = "mxtUHFBackup"
        Me.mxtUHFBackup.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtUHFBackup.Size = New System.Drawing.Size(90, 31)
        Me.mxtUHFBackup.TabIndex = 1005
        Me.mxtUHFBackup.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblUhfBackupInfo
        '
        Me.lblUhfBackupInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUhfBackupInfo.Location = New System.Drawing.Point(660, 79)
        Me.lblUhfBackupInfo.Name = "lblUhfBackupInfo"
        Me.lblUhfBackupInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblUhfBackupInfo.TabIndex = 1006
        Me.lblUhfBackupInfo.Text = "Uhf Info"
        '
        'lblUHFBackup
        '
        Me.lblUHFBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUHFBackup.Location = New System.Drawing.Point(641, 32)
        Me.lblUHFBackup.Name = "lblUHFBackup"
        Me.lblUHFBackup.Size = New System.Drawing.Size(63, 40)
        Me.lblUHFBackup.TabIndex = 1007
        Me.lblUHFBackup.Text = "UHF Backup"
        Me.lblUHFBackup.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCallsign
        '
        Me.lblCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallsign.Location = New System.Drawing.Point(6, 41)
        Me.lblCallsign.Name = "lblCallsign"
        Me.lblCallsign.Size = New System.Drawing.Size(236, 24)
        Me.lblCallsign.TabIndex = 1004
        Me.lblCallsign.Text = "Callsign"
        '
        'txtCallsign
        '
        Me.txtCallsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCallsign.Location = New System.Drawing.Point(6, 68)
        Me.txtCallsign.Name = "txtCallsign"
        Me.txtCallsign.Size = New System.Drawing.Size(236, 26)
        Me.txtCallsign.TabIndex = 1003
        '
        'lblVhfrange
        '
        Me.lblVhfrange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVhfrange.Location = New System.Drawing.Point(283, 102)
        Me.lblVhfrange.Name = "lblVhfrange"
        Me.lblVhfrange.Size = New System.Drawing.Size(117, 24)
        Me.lblVhfrange.TabIndex = 1002
        Me.lblVhfrange.Text = "30.00-61.00"
        '
        'lblUhfrange
        '
        Me.lblUhfrange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUhfrange.Location = New System.Drawing.Point(469, 102)
        Me.lblUhfrange.Name = "lblUhfrange"
        Me.lblUhfrange.Size = New System.Drawing.Size(117, 48)
        Me.lblUhfrange.TabIndex = 1001
        Me.lblUhfrange.Text = "225.00-399.95 step 25"
        '
        'mxtUHF
        '
        Me.mxtUHF.Culture = New System.Globalization.CultureInfo("en-US")
        Me.mxtUHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtUHF.Location = New System.Drawing.Point(514, 38)
        Me.mxtUHF.Mask = "000.000"
        Me.mxtUHF.Name = "mxtUHF"
        Me.mxtUHF.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtUHF.Size = New System.Drawing.Size(90, 31)
        Me.mxtUHF.TabIndex = 20
        Me.mxtUHF.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtVHF
        '
        Me.mxtVHF.Culture = New System.Globalization.CultureInfo("en-US")
        Me.mxtVHF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtVHF.Location = New System.Drawing.Point(328, 38)
        Me.mxtVHF.Mask = "000.000"
        Me.mxtVHF.Name = "mxtVHF"
        Me.mxtVHF.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtVHF.Size = New System.Drawing.Size(90, 31)
        Me.mxtVHF.TabIndex = 21
        Me.mxtVHF.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblVhfInfo
        '
        Me.lblVhfInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVhfInfo.Location = New System.Drawing.Point(283, 79)
        Me.lblVhfInfo.Name = "lblVhfInfo"
        Me.lblVhfInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblVhfInfo.TabIndex = 1000
        Me.lblVhfInfo.Text = "Vhf Info"
        '
        'lblUhfInfo
        '
        Me.lblUhfInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUhfInfo.Location = New System.Drawing.Point(469, 79)
        Me.lblUhfInfo.Name = "lblUhfInfo"
        Me.lblUhfInfo.Size = New System.Drawing.Size(153, 23)
        Me.lblUhfInfo.TabIndex = 1000
        Me.lblUhfInfo.Text = "Uhf Info"
        '
        'btnAdd
        '
        Me.btnAdd.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAdd.Location = New System.Drawing.Point(681, 219)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 61
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'fclsRadio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 261)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grpTower)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsRadio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Radio"
        Me.TopMost = True
        Me.grpTower.ResumeLayout(False)
        Me.grpTower.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblUHF As System.Windows.Forms.Label
    Friend WithEvents lblVHF As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpTower As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblVhfInfo As System.Windows.Forms.Label
    Friend WithEvents lblUhfInfo As System.Windows.Forms.Label
    Friend WithEvents mxtUHF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxtVHF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblVhfrange As System.Windows.Forms.Label
    Friend WithEvents lblUhfrange As System.Windows.Forms.Label
    Friend WithEvents lblCallsign As System.Windows.Forms.Label
    Friend WithEvents txtCallsign As System.Windows.Forms.TextBox
    Friend WithEvents lblUhfBackupRange As System.Windows.Forms.Label
    Friend WithEvents mxtUHFBackup As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblUhfBackupInfo As System.Windows.Forms.Label
    Friend WithEvents lblUHFBackup As System.Windows.Forms.Label
    Friend WithEvents lblVhfrange1 As System.Windows.Forms.Label
    Friend WithEvents lblVhfrange2 As System.Windows.Forms.Label
End Class
End Namespace
