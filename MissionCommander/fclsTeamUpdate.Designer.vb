Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsTeamUpdate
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
        Me.lblTeam7 = New System.Windows.Forms.Label()
        Me.lblTeam6 = New System.Windows.Forms.Label()
        Me.lblTeam5 = New System.Windows.Forms.Label()
        Me.lblTeam4 = New System.Windows.Forms.Label()
        Me.lblTeam3 = New System.Windows.Forms.Label()
        Me.lblTeam2 = New System.Windows.Forms.Label()
        Me.lblTeam1 = New System.Windows.Forms.Label()
        Me.lblTeam0 = New System.Windows.Forms.Label()
        Me.lblOldTeam7 = New System.Windows.Forms.Label()
        Me.lblOldTeam6 = New System.Windows.Forms.Label()
        Me.lblOldTeam5 = New System.Windows.Forms.Label()
        Me.lblOldTeam4 = New System.Windows.Forms.Label()
        Me.lblOldTeam3 = New System.Windows.Forms.Label()
        Me.lblOldTeam2 = New System.Windows.Forms.Label()
        Me.lblOldTeam0 = New System.Windows.Forms.Label()
        Me.lblOldTeam1 = New System.Windows.Forms.Label()
        Me.grpTeams = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSelTeam7 = New System.Windows.Forms.Label()
        Me.lblSelTeam6 = New System.Windows.Forms.Label()
        Me.lblArrow0 = New System.Windows.Forms.Label()
        Me.lblSelTeam5 = New System.Windows.Forms.Label()
        Me.lblSelTeam4 = New System.Windows.Forms.Label()
        Me.lblSelTeam3 = New System.Windows.Forms.Label()
        Me.lblSelTeam2 = New System.Windows.Forms.Label()
        Me.lblSelTeam0 = New System.Windows.Forms.Label()
        Me.lblSelTeam1 = New System.Windows.Forms.Label()
        Me.cboNewTeam7 = New System.Windows.Forms.ComboBox()
        Me.cboNewTeam6 = New System.Windows.Forms.ComboBox()
        Me.cboNewTeam5 = New System.Windows.Forms.ComboBox()
        Me.cboNewTeam4 = New System.Windows.Forms.ComboBox()
        Me.cboNewTeam3 = New System.Windows.Forms.ComboBox()
        Me.cboNewTeam2 = New System.Windows.Forms.ComboBox()
        Me.cboNewTeam1 = New System.Windows.Forms.ComboBox()
        Me.cboNewTeam0 = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.grpTeams.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTeam7
        '
        Me.lblTeam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam7.Location = New System.Drawing.Point(41, 249)
        Me.lblTeam7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam7.Name = "lblTeam7"
        Me.lblTeam7.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam7.TabIndex = 22
        Me.lblTeam7.Text = "Temp"
        '
        'lblTeam6
        '
        Me.lblTeam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam6.Location = New System.Drawing.Point(41, 217)
        Me.lblTeam6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam6.Name = "lblTeam6"
        Me.lblTeam6.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam6.TabIndex = 21
        Me.lblTeam6.Text = "Temp"
        '
        'lblTeam5
        '
        Me.lblTeam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam5.Location = New System.Drawing.Point(41, 185)
        Me.lblTeam5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam5.Name = "lblTeam5"
        Me.lblTeam5.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam5.TabIndex = 20
        Me.lblTeam5.Text = "Temp"
        '
        'lblTeam4
        '
        Me.lblTeam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam4.Location = New System.Drawing.Point(41, 153)
        Me.lblTeam4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam4.Name = "lblTeam4"
        Me.lblTeam4.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam4.TabIndex = 19
        Me.lblTeam4.Text = "Temp"
        '
        'lblTeam3
        '
        Me.lblTeam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam3.Location = New System.Drawing.Point(41, 121)
        Me.lblTeam3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam3.Name = "lblTeam3"
        Me.lblTeam3.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam3.TabIndex = 18
        Me.lblTeam3.Text = "Temp"
        '
        'lblTeam2
        '
        Me.lblTeam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam2.Location = New System.Drawing.Point(41, 89)
        Me.lblTeam2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam2.Name = "lblTeam2"
        Me.lblTeam2.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam2.TabIndex = 17
        Me.lblTeam2.Text = "Temp"
        '
        'lblTeam1
        '
        Me.lblTeam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam1.Location = New System.Drawing.Point(41, 57)
        Me.lblTeam1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam1.Name = "lblTeam1"
        Me.lblTeam1.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam1.TabIndex = 16
        Me.lblTeam1.Text = "Temp"
        '
        'lblTeam0
        '
        Me.lblTeam0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam0.Location = New System.Drawing.Point(41, 25)
        Me.lblTeam0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTeam0.Name = "lblTeam0"
        Me.lblTeam0.Size = New System.Drawing.Size(120, 20)
        Me.lblTeam0.TabIndex = 15
        Me.lblTeam0.Text = "Temp"
        '
        'lblOldTeam7
        '
        Me.lblOldTeam7.AutoSize = True
        Me.lblOldTeam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam7.Location = New System.Drawing.Point(17, 249)
        Me.lblOldTeam7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam7.Name = "lblOldTeam7"
        Me.lblOldTeam7.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam7.TabIndex = 14
        Me.lblOldTeam7.Text = "7:"
        '
        'lblOldTeam6
        '
        Me.lblOldTeam6.AutoSize = True
        Me.lblOldTeam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam6.Location = New System.Drawing.Point(17, 217)
        Me.lblOldTeam6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam6.Name = "lblOldTeam6"
        Me.lblOldTeam6.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam6.TabIndex = 12
        Me.lblOldTeam6.Text = "6:"
        '
        'lblOldTeam5
        '
        Me.lblOldTeam5.AutoSize = True
        Me.lblOldTeam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam5.Location = New System.Drawing.Point(17, 185)
        Me.lblOldTeam5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam5.Name = "lblOldTeam5"
        Me.lblOldTeam5.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam5.TabIndex = 10
        Me.lblOldTeam5.Text = "5:"
        '
        'lblOldTeam4
        '
        Me.lblOldTeam4.AutoSize = True
        Me.lblOldTeam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam4.Location = New System.Drawing.Point(17, 153)
        Me.lblOldTeam4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam4.Name = "lblOldTeam4"
        Me.lblOldTeam4.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam4.TabIndex = 8
        Me.lblOldTeam4.Text = "4:"
        '
        'lblOldTeam3
        '
        Me.lblOldTeam3.AutoSize = True
        Me.lblOldTeam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam3.Location = New System.Drawing.Point(17, 121)
        Me.lblOldTeam3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam3.Name = "lblOldTeam3"
        Me.lblOldTeam3.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam3.TabIndex = 6
        Me.lblOldTeam3.Text = "3:"
        '
        'lblOldTeam2
        '
        Me.lblOldTeam2.AutoSize = True
        Me.lblOldTeam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam2.Location = New System.Drawing.Point(17, 89)
        Me.lblOldTeam2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam2.Name = "lblOldTeam2"
        Me.lblOldTeam2.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam2.TabIndex = 4
        Me.lblOldTeam2.Text = "2:"
        '
        'lblOldTeam0
        '
        Me.lblOldTeam0.AutoSize = True
        Me.lblOldTeam0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam0.Location = New System.Drawing.Point(17, 25)
        Me.lblOldTeam0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam0.Name = "lblOldTeam0"
        Me.lblOldTeam0.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam0.TabIndex = 3
        Me.lblOldTeam0.Text = "0:"
        '
        'lblOldTeam1
        '
        Me.lblOldTeam1.AutoSize = True
        Me.lblOldTeam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldTeam1.Location = New System.Drawing.Point(17, 57)
        Me.lblOldTeam1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOldTeam1.Name = "lblOldTeam1"
        Me.lblOldTeam1.Size = New System.Drawing.Size(22, 20)
        Me.lblOldTeam1.TabIndex = 1
        Me.lblOldTeam1.Text = "1:"
        '
        'grpTeams
        '
        Me.grpTeams.Controls.Add(Me.Label7)
        Me.grpTeams.Controls.Add(Me.Label6)
        Me.grpTeams.Controls.Add(Me.Label5)
        Me.grpTeams.Controls.Add(Me.Label4)
        Me.grpTeams.Controls.Add(Me.Label3)
        Me.grpTeams.Controls.Add(Me.Label2)
        Me.grpTeams.Controls.Add(Me.Label1)
        Me.grpTeams.Controls.Add(Me.lblSelTeam7)
        Me.grpTeams.Controls.Add(Me.lblSelTeam6)
        Me.grpTeams.Controls.Add(Me.lblArrow0)
        Me.grpTeams.Controls.Add(Me.lblSelTeam5)
        Me.grpTeams.Controls.Add(Me.lblSelTeam4)
        Me.grpTeams.Controls.Add(Me.lblSelTeam3)
        Me.grpTeams.Controls.Add(Me.lblSelTeam2)
        Me.grpTeams.Controls.Add(Me.lblSelTeam0)
        Me.grpTeams.Controls.Add(Me.lblSelTeam1)
        Me.grpTeams.Controls.Add(Me.cboNewTeam7)
        Me.grpTeams.Controls.Add(Me.cboNewTeam6)
        Me.grpTeams.Controls.Add(Me.cboNewTeam5)
        Me.grpTeams.Controls.Add(Me.cboNewTeam4)
        Me.grpTeams.Controls.Add(Me.cboNewTeam3)
        Me.grpTeams.Controls.Add(Me.cboNewTeam2)
        Me.grpTeams.Controls.Add(Me.cboNewTeam1)
        Me.grpTeams.Controls.Add(Me.cboNewTeam0)
        Me.grpTeams.Controls.Add(Me.lblTeam7)
        Me.grpTeams.Controls.Add(Me.lblTeam6)
        Me.grpTeams.Controls.Add(Me.lblTeam5)
        Me.grpTeams.Controls.Add(Me.lblTeam4)
        Me.grpTeams.Controls.Add(Me.lblTeam3)
        Me.grpTeams.Controls.Add(Me.lblTeam2)
        Me.grpTeams.Controls.Add(Me.lblTeam1)
        Me.grpTeams.Controls.Add(Me.lblTeam0)
        Me.grpTeams.Controls.Add(Me.lblOldTeam7)
        Me.grpTeams.Controls.Add(Me.lblOldTeam6)
        Me.grpTeams.Controls.Add(Me.lblOldTeam5)
        Me.grpTeams.Controls.Add(Me.lblOldTeam4)
        Me.grpTeams.Controls.Add(Me.lblOldTeam3)
        Me.grpTeams.Controls.Add(Me.lblOldTeam2)
        Me.grpTeams.Controls.Add(Me.lblOldTeam0)
        Me.grpTeams.Controls.Add(Me.lblOldTeam1)
        Me.grpTeams.Location = New System.Drawing.Point(14, 20)
        Me.grpTeams.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTeams.Name = "grpTeams"
        Me.grpTeams.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTeams.Size = New System.Drawing.Size(452, 284)
        Me.grpTeams.TabIndex = 16
        Me.grpTeams.TabStop = False
        Me.grpTeams.Text = "Old Team number becomes new Teams number"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(191, 245)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 26)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "-->"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(191, 213)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 26)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "-->"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(191, 181)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 26)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "-->"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(191, 149)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 26)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "-->"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(191, 117)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 26)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "-->"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(191, 85)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 26)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "-->"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(191, 53)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 26)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "-->"
        '
        'lblSelTeam7
        '
        Me.lblSelTeam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam7.Location = New System.Drawing.Point(241, 249)
        Me.lblSelTeam7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam7.Name = "lblSelTeam7"
        Me.lblSelTeam7.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam7.TabIndex = 23
        Me.lblSelTeam7.Text = "Team 7"
        '
        'lblSelTeam6
        '
        Me.lblSelTeam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam6.Location = New System.Drawing.Point(241, 217)
        Me.lblSelTeam6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam6.Name = "lblSelTeam6"
        Me.lblSelTeam6.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam6.TabIndex = 22
        Me.lblSelTeam6.Text = "Team 6"
        '
        'lblArrow0
        '
        Me.lblArrow0.AutoSize = True
        Me.lblArrow0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.85714!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrow0.Location = New System.Drawing.Point(191, 21)
        Me.lblArrow0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblArrow0.Name = "lblArrow0"
        Me.lblArrow0.Size = New System.Drawing.Size(42, 26)
        Me.lblArrow0.TabIndex = 17
        Me.lblArrow0.Text = "-->"
        '
        'lblSelTeam5
        '
        Me.lblSelTeam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam5.Location = New System.Drawing.Point(241, 185)
        Me.lblSelTeam5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam5.Name = "lblSelTeam5"
        Me.lblSelTeam5.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam5.TabIndex = 21
        Me.lblSelTeam5.Text = "Team 5"
        '
        'lblSelTeam4
        '
        Me.lblSelTeam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam4.Location = New System.Drawing.Point(241, 153)
        Me.lblSelTeam4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam4.Name = "lblSelTeam4"
        Me.lblSelTeam4.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam4.TabIndex = 20
        Me.lblSelTeam4.Text = "Team 4"
        '
        'lblSelTeam3
        '
        Me.lblSelTeam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam3.Location = New System.Drawing.Point(241, 121)
        Me.lblSelTeam3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam3.Name = "lblSelTeam3"
        Me.lblSelTeam3.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam3.TabIndex = 19
        Me.lblSelTeam3.Text = "Team 3"
        '
        'lblSelTeam2
        '
        Me.lblSelTeam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam2.Location = New System.Drawing.Point(241, 89)
        Me.lblSelTeam2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam2.Name = "lblSelTeam2"
        Me.lblSelTeam2.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam2.TabIndex = 18
        Me.lblSelTeam2.Text = "Team 2"
        '
        'lblSelTeam0
        '
        Me.lblSelTeam0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam0.Location = New System.Drawing.Point(241, 25)
        Me.lblSelTeam0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam0.Name = "lblSelTeam0"
        Me.lblSelTeam0.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam0.TabIndex = 17
        Me.lblSelTeam0.Text = "Team 0"
        '
        'lblSelTeam1
        '
        Me.lblSelTeam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelTeam1.Location = New System.Drawing.Point(241, 57)
        Me.lblSelTeam1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSelTeam1.Name = "lblSelTeam1"
        Me.lblSelTeam1.Size = New System.Drawing.Size(62, 20)
        Me.lblSelTeam1.TabIndex = 16
        Me.lblSelTeam1.Text = "Team 1"
        '
        'cboNewTeam7
        '
        Me.cboNewTeam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam7.FormattingEnabled = True
        Me.cboNewTeam7.Location = New System.Drawing.Point(307, 246)
        Me.cboNewTeam7.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam7.Name = "cboNewTeam7"
        Me.cboNewTeam7.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam7.TabIndex = 15
        '
        'cboNewTeam6
        '
        Me.cboNewTeam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam6.FormattingEnabled = True
        Me.cboNewTeam6.Location = New System.Drawing.Point(307, 214)
        Me.cboNewTeam6.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam6.Name = "cboNewTeam6"
        Me.cboNewTeam6.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam6.TabIndex = 13
        '
        'cboNewTeam5
        '
        Me.cboNewTeam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam5.FormattingEnabled = True
        Me.cboNewTeam5.Location = New System.Drawing.Point(307, 182)
        Me.cboNewTeam5.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam5.Name = "cboNewTeam5"
        Me.cboNewTeam5.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam5.TabIndex = 11
        '
        'cboNewTeam4
        '
        Me.cboNewTeam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam4.FormattingEnabled = True
        Me.cboNewTeam4.Location = New System.Drawing.Point(307, 150)
        Me.cboNewTeam4.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam4.Name = "cboNewTeam4"
        Me.cboNewTeam4.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam4.TabIndex = 9
        '
        'cboNewTeam3
        '
        Me.cboNewTeam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam3.FormattingEnabled = True
        Me.cboNewTeam3.Location = New System.Drawing.Point(307, 118)
        Me.cboNewTeam3.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam3.Name = "cboNewTeam3"
        Me.cboNewTeam3.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam3.TabIndex = 7
        '
        'cboNewTeam2
        '
        Me.cboNewTeam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam2.FormattingEnabled = True
        Me.cboNewTeam2.Location = New System.Drawing.Point(307, 86)
        Me.cboNewTeam2.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam2.Name = "cboNewTeam2"
        Me.cboNewTeam2.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam2.TabIndex = 5
        '
        'cboNewTeam1
        '
        Me.cboNewTeam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam1.FormattingEnabled = True
        Me.cboNewTeam1.Location = New System.Drawing.Point(307, 54)
        Me.cboNewTeam1.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam1.Name = "cboNewTeam1"
        Me.cboNewTeam1.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam1.TabIndex = 2
        '
        'cboNewTeam0
        '
        Me.cboNewTeam0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewTeam0.FormattingEnabled = True
        Me.cboNewTeam0.Location = New System.Drawing.Point(307, 22)
        Me.cboNewTeam0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNewTeam0.Name = "cboNewTeam0"
        Me.cboNewTeam0.Size = New System.Drawing.Size(131, 28)
        Me.cboNewTeam0.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(14, 319)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 22)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(403, 319)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(2)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(63, 22)
        Me.btnApply.TabIndex = 19
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'fclsTeamUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 356)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpTeams)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "fclsTeamUpdate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Team Update"
        Me.grpTeams.ResumeLayout(False)
        Me.grpTeams.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblOldTeam7 As System.Windows.Forms.Label
    Friend WithEvents lblOldTeam6 As System.Windows.Forms.Label
    Friend WithEvents lblOldTeam5 As System.Windows.Forms.Label
    Friend WithEvents lblOldTeam4 As System.Windows.Forms.Label
    Friend WithEvents lblOldTeam3 As System.Windows.Forms.Label
    Friend WithEvents lblOldTeam2 As System.Windows.Forms.Label
    Friend WithEvents lblOldTeam0 As System.Windows.Forms.Label
    Friend WithEvents lblOldTeam1 As System.Windows.Forms.Label
    Friend WithEvents grpTeams As System.Windows.Forms.GroupBox
    Friend WithEvents cboNewTeam7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNewTeam6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNewTeam5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNewTeam4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNewTeam3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNewTeam2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNewTeam1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNewTeam0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblArrow0 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblTeam7 As System.Windows.Forms.Label
    Friend WithEvents lblTeam6 As System.Windows.Forms.Label
    Friend WithEvents lblTeam5 As System.Windows.Forms.Label
    Friend WithEvents lblTeam4 As System.Windows.Forms.Label
    Friend WithEvents lblTeam3 As System.Windows.Forms.Label
    Friend WithEvents lblTeam2 As System.Windows.Forms.Label
    Friend WithEvents lblTeam1 As System.Windows.Forms.Label
    Friend WithEvents lblTeam0 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam7 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam6 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam5 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam4 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam3 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam2 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam0 As System.Windows.Forms.Label
    Friend WithEvents lblSelTeam1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
