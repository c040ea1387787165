Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsLinkList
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
        Me.components = New System.ComponentModel.Container()
        Me.dgvList = New System.Windows.Forms.DataGridView()
        Me.clmNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFoceDeny = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmObjId1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmObj2Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSaveList = New System.Windows.Forms.Button()
        Me.grpAdd = New System.Windows.Forms.GroupBox()
        Me.btnDelSet = New System.Windows.Forms.Button()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.btnApplyEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblObj12 = New System.Windows.Forms.Label()
        Me.lblObj1 = New System.Windows.Forms.Label()
        Me.cboObj2ID = New System.Windows.Forms.ComboBox()
        Me.cboObj1ID = New System.Windows.Forms.ComboBox()
        Me.cmsSelect = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblFileFD = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnCreateFPL = New System.Windows.Forms.Button()
        Me.btnRemoveAllForceSets = New System.Windows.Forms.Button()
        Me.ttpInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTotalForce = New System.Windows.Forms.Label()
        Me.lblTotalDeny = New System.Windows.Forms.Label()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAdd.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmNr, Me.clmFoceDeny, Me.clmObjId1, Me.clmName1, Me.clmObj2Id, Me.clmName2})
        Me.dgvList.Location = New System.Drawing.Point(12, 44)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(658, 519)
        Me.dgvList.TabIndex = 0
        '
        'clmNr
        '
        Me.clmNr.HeaderText = "Nr"
        Me.clmNr.Name = "clmNr"
        Me.clmNr.ReadOnly = True
        Me.clmNr.Width = 40
        '
        'clmFoceDeny
        '
        Me.clmFoceDeny.HeaderText = "Force/Deny"
        Me.clmFoceDeny.Name = "clmFoceDeny"
        Me.clmFoceDeny.ReadOnly = True
        Me.clmFoceDeny.Width = 80
        '
        'clmObjId1
        '
        Me.clmObjId1.HeaderText = "ID 1"
        Me.clmObjId1.Name = "clmObjId1"
        Me.clmObjId1.ReadOnly = True
        Me.clmObjId1.Width = 60
        '
        'clmName1
        '
        Me.clmName1.HeaderText = "Obj 1 Name"
        Me.clmName1.Name = "clmName1"
        Me.clmName1.ReadOnly = True
        Me.clmName1.Width = 200
        '
        'clmObj2Id
        '
        Me.clmObj2Id.HeaderText = "ID 2"
        Me.clmObj2Id.Name = "clmObj2Id"
        Me.clmObj2Id.ReadOnly = True
        Me.clmObj2Id.Width = 60
        '
        'clmName2
        '
        Me.clmName2.HeaderText = "Obj 2 Name"
        Me.clmName2.Name = "clmName2"
        Me.clmName2.ReadOnly = True
        Me.clmName2.Width = 200
        '
        'btnSaveList
        '
        Me.btnSaveList.Location = New System.Drawing.Point(676, 540)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveList.TabIndex = 1
        Me.btnSaveList.Text = "Save"
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'grpAdd
        '
        Me.grpAdd.Controls.Add(Me.btnDelSet)
        Me.grpAdd.Controls.Add(Me.lblType)
        Me.grpAdd.Controls.Add(Me.cboType)
        Me.grpAdd.Controls.Add(Me.btnApplyEdit)
        Me.grpAdd.Controls.Add(Me.btnAdd)
        Me.grpAdd.Controls.Add(Me.lblObj12)
        Me.grpAdd.Controls.Add(Me.lblObj1)
        Me.grpAdd.Controls.Add(Me.cboObj2ID)
        Me.grpAdd.Controls.Add(Me.cboObj1ID)
        Me.grpAdd.Location = New System.Drawing.Point(676, 102)
        Me.grpAdd.Name = "grpAdd"
        Me.grpAdd.Size = New System.Drawing.Size(320, 255)
        Me.grpAdd.TabIndex = 2
        Me.grpAdd.TabStop = False
        Me.grpAdd.Text = "Add"
        '
        'btnDelSet
        '
        Me.btnDelSet.Location = New System.Drawing.Point(222, 226)
        Me.btnDelSet.Name = "btnDelSet"
        Me.btnDelSet.Size = New System.Drawing.Size(75, 23)
        Me.btnDelSet.TabIndex = 9
        Me.btnDelSet.Text = "Delete set"
        Me.btnDelSet.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(19, 158)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(118, 16)
        Me.lblType.TabIndex = 8
        Me.lblType.Text = "Type"
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(22, 180)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(92, 21)
        Me.cboType.TabIndex = 7
        '
        'btnApplyEdit
        '
        Me.btnApplyEdit.Location = New System.Drawing.Point(22, 226)
        Me.btnApplyEdit.Name = "btnApplyEdit"
        Me.btnApplyEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnApplyEdit.TabIndex = 6
        Me.btnApplyEdit.Text = "Apply Edit"
        Me.btnApplyEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(124, 226)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add new set"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblObj12
        '
        Me.lblObj12.Location = New System.Drawing.Point(19, 97)
        Me.lblObj12.Name = "lblObj12"
        Me.lblObj12.Size = New System.Drawing.Size(118, 16)
        Me.lblObj12.TabIndex = 3
        Me.lblObj12.Text = "Objective 2 ID"
        '
        'lblObj1
        '
        Me.lblObj1.Location = New System.Drawing.Point(19, 32)
        Me.lblObj1.Name = "lblObj1"
        Me.lblObj1.Size = New System.Drawing.Size(118, 16)
        Me.lblObj1.TabIndex = 2
        Me.lblObj1.Text = "Objective 1 ID"
        '
        'cboObj2ID
        '
        Me.cboObj2ID.FormattingEnabled = True
        Me.cboObj2ID.Location = New System.Drawing.Point(22, 116)
        Me.cboObj2ID.Name = "cboObj2ID"
        Me.cboObj2ID.Size = New System.Drawing.Size(275, 21)
        Me.cboObj2ID.TabIndex = 1
        '
        'cboObj1ID
        '
        Me.cboObj1ID.FormattingEnabled = True
        Me.cboObj1ID.Location = New System.Drawing.Point(22, 53)
        Me.cboObj1ID.Name = "cboObj1ID"
        Me.cboObj1ID.Size = New System.Drawing.Size(275, 21)
        Me.cboObj1ID.TabIndex = 0
        '
        'cmsSelect
        '
        Me.cmsSelect.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsSelect.Name = "cmsSelect"
        Me.cmsSelect.Size = New System.Drawing.Size(61, 4)
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(924, 538)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblFileFD
        '
        Me.lblFileFD.Location = New System.Drawing.Point(93, 14)
        Me.lblFileFD.Name = "lblFileFD"
        Me.lblFileFD.Size = New System.Drawing.Size(903, 16)
        Me.lblFileFD.TabIndex = 4
        Me.lblFileFD.Text = "lblFileFD"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(12, 9)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 5
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnCreateFPL
        '
        Me.btnCreateFPL.Location = New System.Drawing.Point(738, 382)
        Me.btnCreateFPL.Name = "btnCreateFPL"
        Me.btnCreateFPL.Size = New System.Drawing.Size(235, 31)
        Me.btnCreateFPL.TabIndex = 9
        Me.btnCreateFPL.Text = "Create Force/Deny List from current  Links"
        Me.btnCreateFPL.UseVisualStyleBackColor = True
        '
        'btnRemoveAllForceSets
        '
        Me.btnRemoveAllForceSets.Location = New System.Drawing.Point(738, 419)
        Me.btnRemoveAllForceSets.Name = "btnRemoveAllForceSets"
        Me.btnRemoveAllForceSets.Size = New System.Drawing.Size(235, 31)
        Me.btnRemoveAllForceSets.TabIndex = 10
        Me.btnRemoveAllForceSets.Text = "Remove All Force Sets"
        Me.btnRemoveAllForceSets.UseVisualStyleBackColor = True
        '
        'ttpInfo
        '
        Me.ttpInfo.AutomaticDelay = 200
        Me.ttpInfo.IsBalloon = True
        Me.ttpInfo.ShowAlways = True
        '
        'lblTotalForce
        '
        Me.lblTotalForce.AutoSize = True
        Me.lblTotalForce.Location = New System.Drawing.Point(676, 44)
        Me.lblTotalForce.Name = "lblTotalForce"
        Me.lblTotalForce.Size = New System.Drawing.Size(92, 13)
        Me.lblTotalForce.TabIndex = 11
        Me.lblTotalForce.Text = "Total Force Links:"
        '
        'lblTotalDeny
        '
        Me.lblTotalDeny.AutoSize = True
        Me.lblTotalDeny.Location = New System.Drawing.Point(676, 63)
        Me.lblTotalDeny.Name = "lblTotalDeny"
        Me.lblTotalDeny.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalDeny.TabIndex = 12
        Me.lblTotalDeny.Text = "Total Deny Links:"
        '
        'fclsLinkList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1011, 593)
        Me.Controls.Add(Me.lblTotalDeny)
        Me.Controls.Add(Me.lblTotalForce)
        Me.Controls.Add(Me.btnRemoveAllForceSets)
        Me.Controls.Add(Me.btnCreateFPL)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblFileFD)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpAdd)
        Me.Controls.Add(Me.btnSaveList)
        Me.Controls.Add(Me.dgvList)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsLinkList"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Deny Link between 2 Objectives"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAdd.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvList As System.Windows.Forms.DataGridView
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents grpAdd As System.Windows.Forms.GroupBox
    Friend WithEvents lblObj12 As System.Windows.Forms.Label
    Friend WithEvents lblObj1 As System.Windows.Forms.Label
    Friend WithEvents cboObj2ID As System.Windows.Forms.ComboBox
    Friend WithEvents cboObj1ID As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cmsSelect As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnApplyEdit As System.Windows.Forms.Button
    Friend WithEvents clmNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFoceDeny As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmObjId1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmObj2Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblFileFD As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnCreateFPL As System.Windows.Forms.Button
    Friend WithEvents btnDelSet As System.Windows.Forms.Button
    Friend WithEvents btnRemoveAllForceSets As System.Windows.Forms.Button
    Friend WithEvents ttpInfo As System.Windows.Forms.ToolTip
    Friend WithEvents lblTotalForce As System.Windows.Forms.Label
    Friend WithEvents lblTotalDeny As System.Windows.Forms.Label
End Class
End Namespace
