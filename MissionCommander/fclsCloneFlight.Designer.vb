Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsCloneFlight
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
        Me.btnNewPackage = New System.Windows.Forms.Button()
        Me.numCallSign = New System.Windows.Forms.NumericUpDown()
        Me.cboCallsign = New System.Windows.Forms.ComboBox()
        Me.lblCalls = New System.Windows.Forms.Label()
        Me.lblCallNr = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnMoveToPackage = New System.Windows.Forms.Button()
        Me.cboPackage = New System.Windows.Forms.ComboBox()
        CType(Me.numCallSign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNewPackage
        '
        Me.btnNewPackage.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNewPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewPackage.Location = New System.Drawing.Point(39, 138)
        Me.btnNewPackage.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNewPackage.Name = "btnNewPackage"
        Me.btnNewPackage.Size = New System.Drawing.Size(277, 36)
        Me.btnNewPackage.TabIndex = 0
        Me.btnNewPackage.Text = "Create a new package"
        Me.btnNewPackage.UseVisualStyleBackColor = True
        '
        'numCallSign
        '
        Me.numCallSign.Location = New System.Drawing.Point(192, 66)
        Me.numCallSign.Margin = New System.Windows.Forms.Padding(4)
        Me.numCallSign.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.numCallSign.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCallSign.Name = "numCallSign"
        Me.numCallSign.Size = New System.Drawing.Size(51, 26)
        Me.numCallSign.TabIndex = 72
        Me.numCallSign.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboCallsign
        '
        Me.cboCallsign.FormattingEnabled = True
        Me.cboCallsign.Location = New System.Drawing.Point(192, 30)
        Me.cboCallsign.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCallsign.Name = "cboCallsign"
        Me.cboCallsign.Size = New System.Drawing.Size(124, 28)
        Me.cboCallsign.TabIndex = 71
        '
        'lblCalls
        '
        Me.lblCalls.AutoSize = True
        Me.lblCalls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalls.Location = New System.Drawing.Point(116, 36)
        Me.lblCalls.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalls.Name = "lblCalls"
        Me.lblCalls.Size = New System.Drawing.Size(68, 16)
        Me.lblCalls.TabIndex = 75
        Me.lblCalls.Text = "Callsign:"
        '
        'lblCallNr
        '
        Me.lblCallNr.AutoSize = True
        Me.lblCallNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallNr.Location = New System.Drawing.Point(96, 71)
        Me.lblCallNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCallNr.Name = "lblCallNr"
        Me.lblCallNr.Size = New System.Drawing.Size(88, 16)
        Me.lblCallNr.TabIndex = 74
        Me.lblCallNr.Text = "Callsign Nr:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(201, 205)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(115, 36)
        Me.btnCancel.TabIndex = 76
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnMoveToPackage
        '
        Me.btnMoveToPackage.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnMoveToPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoveToPackage.Location = New System.Drawing.Point(39, 95)
        Me.btnMoveToPackage.Name = "btnMoveToPackage"
        Me.btnMoveToPackage.Size = New System.Drawing.Size(147, 36)
        Me.btnMoveToPackage.TabIndex = 85
        Me.btnMoveToPackage.Text = "Move to PKG"
        Me.btnMoveToPackage.UseVisualStyleBackColor = True
        '
        'cboPackage
        '
        Me.cboPackage.FormattingEnabled = True
        Me.cboPackage.Location = New System.Drawing.Point(192, 99)
        Me.cboPackage.Name = "cboPackage"
        Me.cboPackage.Size = New System.Drawing.Size(124, 28)
        Me.cboPackage.TabIndex = 86
        '
        'fclsCloneFlight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(338, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnMoveToPackage)
        Me.Controls.Add(Me.cboPackage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.numCallSign)
        Me.Controls.Add(Me.cboCallsign)
        Me.Controls.Add(Me.lblCalls)
        Me.Controls.Add(Me.lblCallNr)
        Me.Controls.Add(Me.btnNewPackage)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsCloneFlight"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clone Flight"
        Me.TopMost = True
        CType(Me.numCallSign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnNewPackage As System.Windows.Forms.Button
    Friend WithEvents numCallSign As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboCallsign As System.Windows.Forms.ComboBox
    Friend WithEvents lblCalls As System.Windows.Forms.Label
    Friend WithEvents lblCallNr As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnMoveToPackage As System.Windows.Forms.Button
    Friend WithEvents cboPackage As System.Windows.Forms.ComboBox
End Class
End Namespace
