Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAddCamo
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
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblSquadron = New System.Windows.Forms.Label()
        Me.lblSkinSet = New System.Windows.Forms.Label()
        Me.numSkinSet = New System.Windows.Forms.NumericUpDown()
        Me.txtSquadron = New System.Windows.Forms.TextBox()
        Me.lblAircraft = New System.Windows.Forms.Label()
        Me.cboAircraft = New System.Windows.Forms.ComboBox()
        Me.lblAcValues = New System.Windows.Forms.Label()
        CType(Me.numSkinSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(262, 200)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 21)
        Me.btnOk.TabIndex = 20
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(23, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboCountry
        '
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(124, 21)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(213, 28)
        Me.cboCountry.TabIndex = 10
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(19, 24)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(99, 22)
        Me.lblCountry.TabIndex = 3
        Me.lblCountry.Text = "Country"
        '
        'lblSquadron
        '
        Me.lblSquadron.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSquadron.Location = New System.Drawing.Point(19, 58)
        Me.lblSquadron.Name = "lblSquadron"
        Me.lblSquadron.Size = New System.Drawing.Size(99, 22)
        Me.lblSquadron.TabIndex = 4
        Me.lblSquadron.Text = "Squadron"
        '
        'lblSkinSet
        '
        Me.lblSkinSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkinSet.Location = New System.Drawing.Point(19, 93)
        Me.lblSkinSet.Name = "lblSkinSet"
        Me.lblSkinSet.Size = New System.Drawing.Size(99, 22)
        Me.lblSkinSet.TabIndex = 5
        Me.lblSkinSet.Text = "Skin Set"
        '
        'numSkinSet
        '
        Me.numSkinSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSkinSet.Location = New System.Drawing.Point(124, 91)
        Me.numSkinSet.Name = "numSkinSet"
        Me.numSkinSet.Size = New System.Drawing.Size(45, 26)
        Me.numSkinSet.TabIndex = 12
        '
        'txtSquadron
        '
        Me.txtSquadron.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSquadron.Location = New System.Drawing.Point(124, 56)
        Me.txtSquadron.Name = "txtSquadron"
        Me.txtSquadron.Size = New System.Drawing.Size(100, 26)
        Me.txtSquadron.TabIndex = 11
        '
        'lblAircraft
        '
        Me.lblAircraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAircraft.Location = New System.Drawing.Point(19, 126)
        Me.lblAircraft.Name = "lblAircraft"
        Me.lblAircraft.Size = New System.Drawing.Size(99, 22)
        Me.lblAircraft.TabIndex = 9
        Me.lblAircraft.Text = "Aircraft"
        '
        'cboAircraft
        '
        Me.cboAircraft.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAircraft.FormattingEnabled = True
        Me.cboAircraft.Location = New System.Drawing.Point(124, 123)
        Me.cboAircraft.Name = "cboAircraft"
        Me.cboAircraft.Size = New System.Drawing.Size(213, 28)
        Me.cboAircraft.TabIndex = 13
        '
        'lblAcValues
        '
        Me.lblAcValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcValues.Location = New System.Drawing.Point(23, 154)
        Me.lblAcValues.Name = "lblAcValues"
        Me.lblAcValues.Size = New System.Drawing.Size(314, 22)
        Me.lblAcValues.TabIndex = 100
        Me.lblAcValues.Text = "Type, subType: ,Special:"
        '
        'fclsAddCamo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 233)
        Me.Controls.Add(Me.lblAcValues)
        Me.Controls.Add(Me.lblAircraft)
        Me.Controls.Add(Me.cboAircraft)
        Me.Controls.Add(Me.txtSquadron)
        Me.Controls.Add(Me.numSkinSet)
        Me.Controls.Add(Me.lblSkinSet)
        Me.Controls.Add(Me.lblSquadron)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAddCamo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Camo"
        Me.TopMost = True
        CType(Me.numSkinSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblSquadron As System.Windows.Forms.Label
    Friend WithEvents lblSkinSet As System.Windows.Forms.Label
    Friend WithEvents numSkinSet As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSquadron As System.Windows.Forms.TextBox
    Friend WithEvents lblAircraft As System.Windows.Forms.Label
    Friend WithEvents cboAircraft As System.Windows.Forms.ComboBox
    Friend WithEvents lblAcValues As System.Windows.Forms.Label
End Class
End Namespace
