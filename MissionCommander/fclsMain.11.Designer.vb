Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsMain))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle136 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblPrevFileVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrevFileVersion.ForeColor = System.Drawing.Color.Black
        Me.lblPrevFileVersion.Location = New System.Drawing.Point(118, 485)
        Me.lblPrevFileVersion.Name = "lblPrevFileVersion"
        Me.lblPrevFileVersion.Size = New System.Drawing.Size(29, 20)
        Me.lblPrevFileVersion.TabIndex = 28
        Me.lblPrevFileVersion.Text = "lblPrevFileVer"
        Me.lblPrevFileVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnPrevLoadMission
        Me.btnPrevLoadMission.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevLoadMission.Location = New System.Drawing.Point(60, 428)
        Me.btnPrevLoadMission.Name = "btnPrevLoadMission"
        Me.btnPrevLoadMission.Size = New System.Drawing.Size(358, 32)
        Me.btnPrevLoadMission.TabIndex = 27
        Me.btnPrevLoadMission.Text = "Load mission from earlier version"
        Me.btnPrevLoadMission.UseVisualStyleBackColor = True
        'lblPrevFileName
        Me.lblPrevFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrevFileName.ForeColor = System.Drawing.Color.Black
        Me.lblPrevFileName.Location = New System.Drawing.Point(118, 464)
        Me.lblPrevFileName.Name = "lblPrevFileName"
        Me.lblPrevFileName.Size = New System.Drawing.Size(722, 20)
        Me.lblPrevFileName.TabIndex = 26
        Me.lblPrevFileName.Text = "lblPrevFileName"
        Me.lblPrevFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPrevDatabase
        Me.lblPrevDatabase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrevDatabase.ForeColor = System.Drawing.Color.Black
        Me.lblPrevDatabase.Location = New System.Drawing.Point(118, 369)
        Me.lblPrevDatabase.Name = "lblPrevDatabase"
        Me.lblPrevDatabase.Size = New System.Drawing.Size(300, 20)
        Me.lblPrevDatabase.TabIndex = 25
        Me.lblPrevDatabase.Text = "lblPrevDatabase"
        Me.lblPrevDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPrevCurTheater
        Me.lblPrevCurTheater.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrevCurTheater.ForeColor = System.Drawing.Color.Black
        Me.lblPrevCurTheater.Location = New System.Drawing.Point(118, 349)
        Me.lblPrevCurTheater.Name = "lblPrevCurTheater"
        Me.lblPrevCurTheater.Size = New System.Drawing.Size(300, 20)
        Me.lblPrevCurTheater.TabIndex = 24
        Me.lblPrevCurTheater.Text = "lblPrevCurTheater"
        Me.lblPrevCurTheater.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPrevFalconLoc
        Me.lblPrevFalconLoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrevFalconLoc.ForeColor = System.Drawing.Color.Black
        Me.lblPrevFalconLoc.Location = New System.Drawing.Point(118, 309)
        Me.lblPrevFalconLoc.Name = "lblPrevFalconLoc"
        Me.lblPrevFalconLoc.Size = New System.Drawing.Size(300, 20)
        Me.lblPrevFalconLoc.TabIndex = 23
        Me.lblPrevFalconLoc.Text = "lblPrevFalconLoc"
        Me.lblPrevFalconLoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnBrowsePrev
        Me.btnBrowsePrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowsePrev.Location = New System.Drawing.Point(60, 265)
        Me.btnBrowsePrev.Name = "btnBrowsePrev"
        Me.btnBrowsePrev.Size = New System.Drawing.Size(358, 32)
        Me.btnBrowsePrev.TabIndex = 0
        Me.btnBrowsePrev.Text = "Select earlier Falcon version"
        Me.btnBrowsePrev.UseVisualStyleBackColor = True
        'tabObjStrings
        Me.tabObjStrings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabObjStrings.Controls.Add(Me.btnFirstLetterCapital)
        Me.tabObjStrings.Controls.Add(Me.btnObjStringFind)
        Me.tabObjStrings.Controls.Add(Me.txtFindObjString)
        Me.tabObjStrings.Controls.Add(Me.btnBrowseObjStrings)
        Me.tabObjStrings.Controls.Add(Me.btnImport)
        Me.tabObjStrings.Controls.Add(Me.btnExport)
        Me.tabObjStrings.Controls.Add(Me.btnInsert)
        Me.tabObjStrings.Controls.Add(Me.grpInfoStrings)
        Me.tabObjStrings.Controls.Add(Me.grpTheaterBuilders)
        Me.tabObjStrings.Controls.Add(Me.lblObjStringLocation)
        Me.tabObjStrings.Controls.Add(Me.btnSaveObjString)
        Me.tabObjStrings.Controls.Add(Me.btnAddObjString)
        Me.tabObjStrings.Controls.Add(Me.btnEditObjString)
        Me.tabObjStrings.Controls.Add(Me.grpObjectives)
        Me.tabObjStrings.Location = New System.Drawing.Point(4, 22)
        Me.tabObjStrings.Name = "tabObjStrings"
        Me.tabObjStrings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabObjStrings.Size = New System.Drawing.Size(1461, 810)
        Me.tabObjStrings.TabIndex = 11
        Me.tabObjStrings.Text = "Obj Strings"
        'btnFirstLetterCapital
        Me.btnFirstLetterCapital.Location = New System.Drawing.Point(971, 483)
        Me.btnFirstLetterCapital.Name = "btnFirstLetterCapital"
        Me.btnFirstLetterCapital.Size = New System.Drawing.Size(155, 21)
        Me.btnFirstLetterCapital.TabIndex = 45
        Me.btnFirstLetterCapital.Text = "Set First Letter Capital"
        Me.btnFirstLetterCapital.UseVisualStyleBackColor = True
        'btnObjStringFind
        Me.btnObjStringFind.BackgroundImage = CType(resources.GetObject("btnObjStringFind.BackgroundImage"), System.Drawing.Image)
        Me.btnObjStringFind.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnObjStringFind.Location = New System.Drawing.Point(897, 147)
        Me.btnObjStringFind.Name = "btnObjStringFind"
        Me.btnObjStringFind.Size = New System.Drawing.Size(30, 30)
        Me.btnObjStringFind.TabIndex = 44
        Me.btnObjStringFind.UseVisualStyleBackColor = True
        'txtFindObjString
        Me.txtFindObjString.Location = New System.Drawing.Point(725, 153)
        Me.txtFindObjString.Name = "txtFindObjString"
        Me.txtFindObjString.Size = New System.Drawing.Size(166, 20)
        Me.txtFindObjString.TabIndex = 43
        'btnBrowseObjStrings
        Me.btnBrowseObjStrings.Location = New System.Drawing.Point(6, 18)
        Me.btnBrowseObjStrings.Name = "btnBrowseObjStrings"
        Me.btnBrowseObjStrings.Size = New System.Drawing.Size(75, 21)
        Me.btnBrowseObjStrings.TabIndex = 42
        Me.btnBrowseObjStrings.Text = "Browse"
        Me.btnBrowseObjStrings.UseVisualStyleBackColor = True
        'btnImport
        Me.btnImport.Location = New System.Drawing.Point(834, 483)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 21)
        Me.btnImport.TabIndex = 41
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        'btnExport
        Me.btnExport.Location = New System.Drawing.Point(731, 483)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 21)
        Me.btnExport.TabIndex = 40
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        'btnInsert
        Me.btnInsert.Location = New System.Drawing.Point(806, 57)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(75, 21)
        Me.btnInsert.TabIndex = 39
        Me.btnInsert.Text = "Insert"
        Me.btnInsert.UseVisualStyleBackColor = True
        'grpInfoStrings
        Me.grpInfoStrings.Controls.Add(Me.lblStringCountryInfo)
        Me.grpInfoStrings.Controls.Add(Me.lblStringColorInfo)
        Me.grpInfoStrings.ForeColor = System.Drawing.Color.Black
        Me.grpInfoStrings.Location = New System.Drawing.Point(725, 403)
        Me.grpInfoStrings.Name = "grpInfoStrings"
        Me.grpInfoStrings.Size = New System.Drawing.Size(400, 58)
        Me.grpInfoStrings.TabIndex = 38
        Me.grpInfoStrings.TabStop = False
        Me.grpInfoStrings.Text = "Info"
        'lblStringCountryInfo
        Me.lblStringCountryInfo.Location = New System.Drawing.Point(6, 38)
        Me.lblStringCountryInfo.Name = "lblStringCountryInfo"
        Me.lblStringCountryInfo.Size = New System.Drawing.Size(290, 14)
        Me.lblStringCountryInfo.TabIndex = 4
        Me.lblStringCountryInfo.Text = "Country is for information only. It is the objective Owner."
        'lblStringColorInfo
        Me.lblStringColorInfo.BackColor = System.Drawing.Color.Orange
        Me.lblStringColorInfo.Location = New System.Drawing.Point(6, 15)
        Me.lblStringColorInfo.Name = "lblStringColorInfo"
        Me.lblStringColorInfo.Size = New System.Drawing.Size(178, 14)
        Me.lblStringColorInfo.TabIndex = 3
        Me.lblStringColorInfo.Text = "String is not used by any Objective"
        'grpTheaterBuilders
        Me.grpTheaterBuilders.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grpTheaterBuilders.Controls.Add(Me.grpStringWarning)
        Me.grpTheaterBuilders.Controls.Add(Me.btnMoveTop)
        Me.grpTheaterBuilders.Controls.Add(Me.btnMoveUp)
        Me.grpTheaterBuilders.Controls.Add(Me.btnDeleteObjString)
        Me.grpTheaterBuilders.Controls.Add(Me.btnMoveBottom)
        Me.grpTheaterBuilders.Controls.Add(Me.btnMoveDown)
        Me.grpTheaterBuilders.ForeColor = System.Drawing.Color.Black
        Me.grpTheaterBuilders.Location = New System.Drawing.Point(725, 186)
        Me.grpTheaterBuilders.Name = "grpTheaterBuilders"
        Me.grpTheaterBuilders.Size = New System.Drawing.Size(400, 212)
        Me.grpTheaterBuilders.TabIndex = 37
        Me.grpTheaterBuilders.TabStop = False
        Me.grpTheaterBuilders.Text = "Theater Builders"
        'grpStringWarning
        Me.grpStringWarning.BackColor = System.Drawing.Color.Red
        Me.grpStringWarning.Controls.Add(Me.lblStringWarning2)
        Me.grpStringWarning.Controls.Add(Me.lblStringWarning)
        Me.grpStringWarning.ForeColor = System.Drawing.Color.Black
        Me.grpStringWarning.Location = New System.Drawing.Point(6, 18)
        Me.grpStringWarning.Name = "grpStringWarning"
        Me.grpStringWarning.Size = New System.Drawing.Size(384, 80)
        Me.grpStringWarning.TabIndex = 141
        Me.grpStringWarning.TabStop = False
        Me.grpStringWarning.Text = "Warning"
        'lblStringWarning2
        Me.lblStringWarning2.Location = New System.Drawing.Point(6, 50)
        Me.lblStringWarning2.Name = "lblStringWarning2"
        Me.lblStringWarning2.Size = New System.Drawing.Size(336, 27)
        Me.lblStringWarning2.TabIndex = 1
        Me.lblStringWarning2.Text = "Make sure you adjust the TE_NEW as well as the SaveX.cam files. You can use the i" &
    "mport/export function for this."
        'lblStringWarning
        Me.lblStringWarning.BackColor = System.Drawing.Color.Red
        Me.lblStringWarning.Location = New System.Drawing.Point(6, 15)
        Me.lblStringWarning.Name = "lblStringWarning"
        Me.lblStringWarning.Size = New System.Drawing.Size(372, 29)
        Me.lblStringWarning.TabIndex = 0
        Me.lblStringWarning.Text = "Only use this when you are a theater builder! Changing the order of the strings i" &
    "s also changing the Objectives NameID. (te_new or savex.cam)"
        'btnMoveTop
        Me.btnMoveTop.Location = New System.Drawing.Point(303, 103)
        Me.btnMoveTop.Name = "btnMoveTop"
        Me.btnMoveTop.Size = New System.Drawing.Size(87, 21)
        Me.btnMoveTop.TabIndex = 34
        Me.btnMoveTop.Text = "Move &Top"
        Me.btnMoveTop.UseVisualStyleBackColor = True
        'btnMoveUp
        Me.btnMoveUp.Location = New System.Drawing.Point(6, 103)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(75, 21)
        Me.btnMoveUp.TabIndex = 32
        Me.btnMoveUp.Text = "Move &Up"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        'btnDeleteObjString
        Me.btnDeleteObjString.Location = New System.Drawing.Point(6, 185)
        Me.btnDeleteObjString.Name = "btnDeleteObjString"
        Me.btnDeleteObjString.Size = New System.Drawing.Size(75, 21)
        Me.btnDeleteObjString.TabIndex = 5
        Me.btnDeleteObjString.Text = "Delete"
        Me.btnDeleteObjString.UseVisualStyleBackColor = True
        'btnMoveBottom
        Me.btnMoveBottom.Location = New System.Drawing.Point(303, 130)
        Me.btnMoveBottom.Name = "btnMoveBottom"
        Me.btnMoveBottom.Size = New System.Drawing.Size(87, 21)
        Me.btnMoveBottom.TabIndex = 35
        Me.btnMoveBottom.Text = "Move &Bottom"
        Me.btnMoveBottom.UseVisualStyleBackColor = True
        'btnMoveDown
        Me.btnMoveDown.Location = New System.Drawing.Point(6, 130)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(75, 21)
        Me.btnMoveDown.TabIndex = 33
        Me.btnMoveDown.Text = "Move &Down"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        'lblObjStringLocation
        Me.lblObjStringLocation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblObjStringLocation.ForeColor = System.Drawing.Color.Black
        Me.lblObjStringLocation.Location = New System.Drawing.Point(89, 19)
        Me.lblObjStringLocation.Name = "lblObjStringLocation"
        Me.lblObjStringLocation.Size = New System.Drawing.Size(1228, 18)
        Me.lblObjStringLocation.TabIndex = 31
        Me.lblObjStringLocation.Text = "lblObjStringLocation"
        Me.lblObjStringLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnSaveObjString
        Me.btnSaveObjString.Location = New System.Drawing.Point(725, 119)
        Me.btnSaveObjString.Name = "btnSaveObjString"
        Me.btnSaveObjString.Size = New System.Drawing.Size(75, 21)
        Me.btnSaveObjString.TabIndex = 6
        Me.btnSaveObjString.Text = "Save"
        Me.btnSaveObjString.UseVisualStyleBackColor = True
        'btnAddObjString
        Me.btnAddObjString.Location = New System.Drawing.Point(725, 57)
        Me.btnAddObjString.Name = "btnAddObjString"
        Me.btnAddObjString.Size = New System.Drawing.Size(75, 21)
        Me.btnAddObjString.TabIndex = 4
        Me.btnAddObjString.Text = "Add"
        Me.btnAddObjString.UseVisualStyleBackColor = True
        'btnEditObjString
        Me.btnEditObjString.Location = New System.Drawing.Point(725, 84)
        Me.btnEditObjString.Name = "btnEditObjString"
        Me.btnEditObjString.Size = New System.Drawing.Size(75, 21)
        Me.btnEditObjString.TabIndex = 3
        Me.btnEditObjString.Text = "Edit"
        Me.btnEditObjString.UseVisualStyleBackColor = True
        'tabTextStrings
        Me.tabTextStrings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabTextStrings.Controls.Add(Me.btnStringsImport)
        Me.tabTextStrings.Controls.Add(Me.btnStringsExport)
        Me.tabTextStrings.Controls.Add(Me.grpTextStringTheaterBuilders)
        Me.tabTextStrings.Controls.Add(Me.txtFindString)
        Me.tabTextStrings.Controls.Add(Me.lblStringLocation)
        Me.tabTextStrings.Controls.Add(Me.btnSaveTextStrings)
        Me.tabTextStrings.Controls.Add(Me.btnAddStrings)
        Me.tabTextStrings.Controls.Add(Me.btnEditTextStrings)
        Me.tabTextStrings.Controls.Add(Me.grpTextStrings)
        Me.tabTextStrings.Controls.Add(Me.btnFindString)
        Me.tabTextStrings.Location = New System.Drawing.Point(4, 22)
        Me.tabTextStrings.Name = "tabTextStrings"
        Me.tabTextStrings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTextStrings.Size = New System.Drawing.Size(1461, 810)
        Me.tabTextStrings.TabIndex = 15
        Me.tabTextStrings.Text = "Text Strings"
        'btnStringsImport
        Me.btnStringsImport.Location = New System.Drawing.Point(1335, 444)
        Me.btnStringsImport.Name = "btnStringsImport"
        Me.btnStringsImport.Size = New System.Drawing.Size(102, 21)
        Me.btnStringsImport.TabIndex = 143
        Me.btnStringsImport.Text = "Import from TXT"
        Me.btnStringsImport.UseVisualStyleBackColor = True
        'btnStringsExport
        Me.btnStringsExport.Location = New System.Drawing.Point(1184, 444)
        Me.btnStringsExport.Name = "btnStringsExport"
        Me.btnStringsExport.Size = New System.Drawing.Size(97, 21)
        Me.btnStringsExport.TabIndex = 142
        Me.btnStringsExport.Text = "Export to TXT"
        Me.btnStringsExport.UseVisualStyleBackColor = True
        'grpTextStringTheaterBuilders
        Me.grpTextStringTheaterBuilders.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grpTextStringTheaterBuilders.Controls.Add(Me.grpTextStringWarning)
        Me.grpTextStringTheaterBuilders.Controls.Add(Me.btnMoveTextTop)
        Me.grpTextStringTheaterBuilders.Controls.Add(Me.btnMoveTextUp)
        Me.grpTextStringTheaterBuilders.Controls.Add(Me.btnDeleteStrings)
        Me.grpTextStringTheaterBuilders.Controls.Add(Me.btnMoveTextBottom)
        Me.grpTextStringTheaterBuilders.Controls.Add(Me.btnMoveTextDown)
        Me.grpTextStringTheaterBuilders.ForeColor = System.Drawing.Color.Black
        Me.grpTextStringTheaterBuilders.Location = New System.Drawing.Point(1178, 204)
        Me.grpTextStringTheaterBuilders.Name = "grpTextStringTheaterBuilders"
        Me.grpTextStringTheaterBuilders.Size = New System.Drawing.Size(277, 214)
        Me.grpTextStringTheaterBuilders.TabIndex = 38
        Me.grpTextStringTheaterBuilders.TabStop = False
        Me.grpTextStringTheaterBuilders.Text = "Theater Builders"
        'grpTextStringWarning
        Me.grpTextStringWarning.BackColor = System.Drawing.Color.Red
        Me.grpTextStringWarning.Controls.Add(Me.Label6)
        Me.grpTextStringWarning.ForeColor = System.Drawing.Color.Black
        Me.grpTextStringWarning.Location = New System.Drawing.Point(6, 18)
        Me.grpTextStringWarning.Name = "grpTextStringWarning"
        Me.grpTextStringWarning.Size = New System.Drawing.Size(253, 68)
        Me.grpTextStringWarning.TabIndex = 141
        Me.grpTextStringWarning.TabStop = False
        Me.grpTextStringWarning.Text = "Warning"
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(6, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(235, 48)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Only use this when you are a theater builder! Changing the order of the strings w" &
    "ill mess up things if you don't know what you are doing."
        'btnMoveTextTop
        Me.btnMoveTextTop.Location = New System.Drawing.Point(172, 101)
        Me.btnMoveTextTop.Name = "btnMoveTextTop"
        Me.btnMoveTextTop.Size = New System.Drawing.Size(87, 21)
        Me.btnMoveTextTop.TabIndex = 34
        Me.btnMoveTextTop.Text = "Move &Top"
        Me.btnMoveTextTop.UseVisualStyleBackColor = True
        'btnMoveTextUp
        Me.btnMoveTextUp.Location = New System.Drawing.Point(6, 100)
        Me.btnMoveTextUp.Name = "btnMoveTextUp"
        Me.btnMoveTextUp.Size = New System.Drawing.Size(75, 21)
        Me.btnMoveTextUp.TabIndex = 32
        Me.btnMoveTextUp.Text = "Move &Up"
        Me.btnMoveTextUp.UseVisualStyleBackColor = True
        'btnDeleteStrings
        Me.btnDeleteStrings.Location = New System.Drawing.Point(6, 182)
        Me.btnDeleteStrings.Name = "btnDeleteStrings"
        Me.btnDeleteStrings.Size = New System.Drawing.Size(75, 21)
        Me.btnDeleteStrings.TabIndex = 5
        Me.btnDeleteStrings.Text = "Delete"
        Me.btnDeleteStrings.UseVisualStyleBackColor = True
        'btnMoveTextBottom
        Me.btnMoveTextBottom.Location = New System.Drawing.Point(172, 128)
        Me.btnMoveTextBottom.Name = "btnMoveTextBottom"
        Me.btnMoveTextBottom.Size = New System.Drawing.Size(87, 21)
        Me.btnMoveTextBottom.TabIndex = 35
        Me.btnMoveTextBottom.Text = "Move &Bottom"
        Me.btnMoveTextBottom.UseVisualStyleBackColor = True
        'btnMoveTextDown
        Me.btnMoveTextDown.Location = New System.Drawing.Point(6, 127)
        Me.btnMoveTextDown.Name = "btnMoveTextDown"
        Me.btnMoveTextDown.Size = New System.Drawing.Size(75, 21)
        Me.btnMoveTextDown.TabIndex = 33
        Me.btnMoveTextDown.Text = "Move &Down"
        Me.btnMoveTextDown.UseVisualStyleBackColor = True
        'txtFindString
        Me.txtFindString.Location = New System.Drawing.Point(1178, 174)
        Me.txtFindString.Name = "txtFindString"
        Me.txtFindString.Size = New System.Drawing.Size(166, 20)
        Me.txtFindString.TabIndex = 32
        'lblStringLocation
        Me.lblStringLocation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStringLocation.ForeColor = System.Drawing.Color.Black
        Me.lblStringLocation.Location = New System.Drawing.Point(6, 19)
        Me.lblStringLocation.Name = "lblStringLocation"
        Me.lblStringLocation.Size = New System.Drawing.Size(1228, 18)
        Me.lblStringLocation.TabIndex = 31
        Me.lblStringLocation.Text = "lblStringLocation"
        Me.lblStringLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnSaveTextStrings
        Me.btnSaveTextStrings.Location = New System.Drawing.Point(1178, 115)
        Me.btnSaveTextStrings.Name = "btnSaveTextStrings"
        Me.btnSaveTextStrings.Size = New System.Drawing.Size(125, 21)
        Me.btnSaveTextStrings.TabIndex = 6
        Me.btnSaveTextStrings.Text = "Save IDX and WCH"
        Me.btnSaveTextStrings.UseVisualStyleBackColor = True
        'btnAddStrings
        Me.btnAddStrings.Location = New System.Drawing.Point(1350, 66)
        Me.btnAddStrings.Name = "btnAddStrings"
        Me.btnAddStrings.Size = New System.Drawing.Size(75, 21)
        Me.btnAddStrings.TabIndex = 4
        Me.btnAddStrings.Text = "Add"
        Me.btnAddStrings.UseVisualStyleBackColor = True
        'btnEditTextStrings
        Me.btnEditTextStrings.Location = New System.Drawing.Point(1178, 66)
        Me.btnEditTextStrings.Name = "btnEditTextStrings"
        Me.btnEditTextStrings.Size = New System.Drawing.Size(75, 21)
        Me.btnEditTextStrings.TabIndex = 3
        Me.btnEditTextStrings.Text = "Edit"
        Me.btnEditTextStrings.UseVisualStyleBackColor = True
        'grpTextStrings
        Me.grpTextStrings.Controls.Add(Me.dgvText)
        Me.grpTextStrings.Controls.Add(Me.dgvTextIndex)
        Me.grpTextStrings.ForeColor = System.Drawing.Color.Black
        Me.grpTextStrings.Location = New System.Drawing.Point(6, 40)
        Me.grpTextStrings.Name = "grpTextStrings"
        Me.grpTextStrings.Size = New System.Drawing.Size(1166, 524)
        Me.grpTextStrings.TabIndex = 2
        Me.grpTextStrings.TabStop = False
        Me.grpTextStrings.Text = "Text Strings"
        'dgvText
        Me.dgvText.AllowUserToAddRows = False
        Me.dgvText.AllowUserToDeleteRows = False
        Me.dgvText.AllowUserToResizeColumns = False
        Me.dgvText.AllowUserToResizeRows = False
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvText.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvText.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvText.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.Column85})
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle79.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle79.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle79.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvText.DefaultCellStyle = DataGridViewCellStyle79
        Me.dgvText.Location = New System.Drawing.Point(150, 17)
        Me.dgvText.Name = "dgvText"
        Me.dgvText.ReadOnly = True
        Me.dgvText.RowHeadersVisible = False
        Me.dgvText.RowTemplate.Height = 26
        Me.dgvText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvText.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvText.Size = New System.Drawing.Size(1001, 500)
        Me.dgvText.TabIndex = 1
        'DataGridViewTextBoxColumn21
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn21.HeaderText = "Index"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 50
        'DataGridViewTextBoxColumn22
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle80
        Me.DataGridViewTextBoxColumn22.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Width = 500
        'Column85
        Me.Column85.HeaderText = "Info"
        Me.Column85.Name = "Column85"
        Me.Column85.ReadOnly = True
        Me.Column85.Width = 500
        'dgvTextIndex
        Me.dgvTextIndex.AllowUserToAddRows = False
        Me.dgvTextIndex.AllowUserToDeleteRows = False
        Me.dgvTextIndex.AllowUserToResizeColumns = False
        Me.dgvTextIndex.AllowUserToResizeRows = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTextIndex.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvTextIndex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTextIndex.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTextIndex.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgvTextIndex.Location = New System.Drawing.Point(10, 17)
        Me.dgvTextIndex.Name = "dgvTextIndex"
        Me.dgvTextIndex.ReadOnly = True
        Me.dgvTextIndex.RowHeadersVisible = False
        Me.dgvTextIndex.RowTemplate.Height = 26
        Me.dgvTextIndex.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTextIndex.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTextIndex.Size = New System.Drawing.Size(134, 500)
        Me.dgvTextIndex.TabIndex = 0
        'DataGridViewTextBoxColumn24
        Me.DataGridViewTextBoxColumn24.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Width = 50
        'DataGridViewTextBoxColumn25
        Me.DataGridViewTextBoxColumn25.HeaderText = "Obj Idx"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 110
        'btnFindString
        Me.btnFindString.BackgroundImage = CType(resources.GetObject("btnFindString.BackgroundImage"), System.Drawing.Image)
        Me.btnFindString.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFindString.Location = New System.Drawing.Point(1350, 168)
        Me.btnFindString.Name = "btnFindString"
        Me.btnFindString.Size = New System.Drawing.Size(30, 30)
        Me.btnFindString.TabIndex = 33
        Me.btnFindString.UseVisualStyleBackColor = True
        'tabPlanes
        Me.tabPlanes.Controls.Add(Me.tabPlanesFiles)
        Me.tabPlanes.Location = New System.Drawing.Point(4, 22)
        Me.tabPlanes.Name = "tabPlanes"
        Me.tabPlanes.Size = New System.Drawing.Size(1461, 810)
        Me.tabPlanes.TabIndex = 16
        Me.tabPlanes.Text = "Units / Planes"
        Me.tabPlanes.UseVisualStyleBackColor = True
        'tabPlanesFiles
        Me.tabPlanesFiles.Controls.Add(Me.tabTePlanes)
        Me.tabPlanesFiles.Controls.Add(Me.tabTeUnis)
        Me.tabPlanesFiles.Controls.Add(Me.tabTeNavalUnits)
        Me.tabPlanesFiles.Controls.Add(Me.tabValidAc)
        Me.tabPlanesFiles.Location = New System.Drawing.Point(10, 3)
        Me.tabPlanesFiles.Name = "tabPlanesFiles"
        Me.tabPlanesFiles.SelectedIndex = 0
        Me.tabPlanesFiles.Size = New System.Drawing.Size(1395, 787)
        Me.tabPlanesFiles.TabIndex = 4
        'tabValidAc
        Me.tabValidAc.Controls.Add(Me.lblInfo)
        Me.tabValidAc.Controls.Add(Me.btnReloadValidAc)
        Me.tabValidAc.Controls.Add(Me.lblValidAcFile)
        Me.tabValidAc.Controls.Add(Me.lblTotalAcVal)
        Me.tabValidAc.Controls.Add(Me.lblTotalAc)
        Me.tabValidAc.Controls.Add(Me.btnSaveValidAc)
        Me.tabValidAc.Controls.Add(Me.btnDeSelAll)
        Me.tabValidAc.Controls.Add(Me.btnSelAll)
        Me.tabValidAc.Controls.Add(Me.btnNewAcList)
        Me.tabValidAc.Controls.Add(Me.lblValidAc)
        Me.tabValidAc.Controls.Add(Me.lblSquadsInDb)
        Me.tabValidAc.Controls.Add(Me.dgvAvailSquads)
        Me.tabValidAc.Controls.Add(Me.dgvValidAc)
        Me.tabValidAc.Location = New System.Drawing.Point(4, 22)
        Me.tabValidAc.Name = "tabValidAc"
        Me.tabValidAc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabValidAc.Size = New System.Drawing.Size(1387, 761)
        Me.tabValidAc.TabIndex = 1
        Me.tabValidAc.Text = "ValidAc.act"
        Me.tabValidAc.UseVisualStyleBackColor = True
        'lblInfo
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(945, 30)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(95, 13)
        Me.lblInfo.TabIndex = 47
        Me.lblInfo.Text = "selectable in game"
        'btnReloadValidAc
        Me.btnReloadValidAc.Location = New System.Drawing.Point(17, 6)
        Me.btnReloadValidAc.Name = "btnReloadValidAc"
        Me.btnReloadValidAc.Size = New System.Drawing.Size(75, 21)
        Me.btnReloadValidAc.TabIndex = 46
        Me.btnReloadValidAc.Text = "Reload"
        Me.btnReloadValidAc.UseVisualStyleBackColor = True
        'lblValidAcFile
        Me.lblValidAcFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValidAcFile.ForeColor = System.Drawing.Color.Black
        Me.lblValidAcFile.Location = New System.Drawing.Point(98, 8)
        Me.lblValidAcFile.Name = "lblValidAcFile"
        Me.lblValidAcFile.Size = New System.Drawing.Size(1129, 18)
        Me.lblValidAcFile.TabIndex = 45
        Me.lblValidAcFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTotalAcVal
        Me.lblTotalAcVal.Location = New System.Drawing.Point(894, 31)
        Me.lblTotalAcVal.Name = "lblTotalAcVal"
        Me.lblTotalAcVal.Size = New System.Drawing.Size(57, 13)
        Me.lblTotalAcVal.TabIndex = 12
        Me.lblTotalAcVal.Text = "0"
        'lblTotalAc
        Me.lblTotalAc.AutoSize = True
        Me.lblTotalAc.Location = New System.Drawing.Point(798, 30)
        Me.lblTotalAc.Name = "lblTotalAc"
        Me.lblTotalAc.Size = New System.Drawing.Size(98, 13)
        Me.lblTotalAc.TabIndex = 11
        Me.lblTotalAc.Text = "Amount of aircrafts:"
        'btnSaveValidAc
        Me.btnSaveValidAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveValidAc.Location = New System.Drawing.Point(504, 240)
        Me.btnSaveValidAc.Name = "btnSaveValidAc"
        Me.btnSaveValidAc.Size = New System.Drawing.Size(113, 48)
        Me.btnSaveValidAc.TabIndex = 10
        Me.btnSaveValidAc.Text = "Save ValidAc.act"
        Me.btnSaveValidAc.UseVisualStyleBackColor = True
        'btnDeSelAll
        Me.btnDeSelAll.Location = New System.Drawing.Point(504, 93)
        Me.btnDeSelAll.Name = "btnDeSelAll"
        Me.btnDeSelAll.Size = New System.Drawing.Size(113, 23)
        Me.btnDeSelAll.TabIndex = 9
        Me.btnDeSelAll.Text = "De-Select All"
        Me.btnDeSelAll.UseVisualStyleBackColor = True
        'btnSelAll
        Me.btnSelAll.Location = New System.Drawing.Point(504, 64)
        Me.btnSelAll.Name = "btnSelAll"
        Me.btnSelAll.Size = New System.Drawing.Size(113, 23)
        Me.btnSelAll.TabIndex = 8
        Me.btnSelAll.Text = "Select All"
        Me.btnSelAll.UseVisualStyleBackColor = True
        'btnNewAcList
        Me.btnNewAcList.Location = New System.Drawing.Point(504, 163)
        Me.btnNewAcList.Name = "btnNewAcList"
        Me.btnNewAcList.Size = New System.Drawing.Size(113, 23)
        Me.btnNewAcList.TabIndex = 7
        Me.btnNewAcList.Text = "Create New List -->"
        Me.btnNewAcList.UseVisualStyleBackColor = True
        'lblValidAc
        Me.lblValidAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidAc.Location = New System.Drawing.Point(626, 23)
        Me.lblValidAc.Name = "lblValidAc"
        Me.lblValidAc.Size = New System.Drawing.Size(152, 20)
        Me.lblValidAc.TabIndex = 6
        Me.lblValidAc.Text = "ValidAc.act file"
        'lblSquadsInDb
        Me.lblSquadsInDb.AutoSize = True
        Me.lblSquadsInDb.Location = New System.Drawing.Point(23, 30)
        Me.lblSquadsInDb.Name = "lblSquadsInDb"
        Me.lblSquadsInDb.Size = New System.Drawing.Size(118, 13)
        Me.lblSquadsInDb.TabIndex = 5
        Me.lblSquadsInDb.Text = "Squardons in Database"
        'dgvAvailSquads
        Me.dgvAvailSquads.AllowUserToAddRows = False
        Me.dgvAvailSquads.AllowUserToDeleteRows = False
        Me.dgvAvailSquads.AllowUserToResizeColumns = False
        Me.dgvAvailSquads.AllowUserToResizeRows = False
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAvailSquads.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.dgvAvailSquads.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAvailSquads.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn23, Me.clmSqName, Me.DataGridViewTextBoxColumn27, Me.Column64, Me.Column65})
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAvailSquads.DefaultCellStyle = DataGridViewCellStyle74
        Me.dgvAvailSquads.Location = New System.Drawing.Point(17, 46)
        Me.dgvAvailSquads.Name = "dgvAvailSquads"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAvailSquads.RowHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.dgvAvailSquads.RowHeadersVisible = False
        Me.dgvAvailSquads.Size = New System.Drawing.Size(481, 470)
        Me.dgvAvailSquads.TabIndex = 4
        'DataGridViewCheckBoxColumn1
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Flyable"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 50
        'DataGridViewTextBoxColumn23
        Me.DataGridViewTextBoxColumn23.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Width = 30
        'clmSqName
        Me.clmSqName.HeaderText = "Name"
        Me.clmSqName.Name = "clmSqName"
        Me.clmSqName.Width = 120
        'DataGridViewTextBoxColumn27
        Me.DataGridViewTextBoxColumn27.HeaderText = "CT"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Width = 60
        'Column64
        Me.Column64.HeaderText = "SubType"
        Me.Column64.Name = "Column64"
        Me.Column64.Width = 140
        'Column65
        Me.Column65.HeaderText = "Specific"
        Me.Column65.Name = "Column65"
        Me.Column65.Width = 56
        'dgvValidAc
        Me.dgvValidAc.AllowUserToAddRows = False
        Me.dgvValidAc.AllowUserToDeleteRows = False
        Me.dgvValidAc.AllowUserToResizeColumns = False
        Me.dgvValidAc.AllowUserToResizeRows = False
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvValidAc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle76
        Me.dgvValidAc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvValidAc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column63, Me.Column54, Me.Column55, Me.Column56, Me.Column57, Me.Column58, Me.Column59, Me.Column60, Me.Column61, Me.Column62})
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvValidAc.DefaultCellStyle = DataGridViewCellStyle77
        Me.dgvValidAc.Location = New System.Drawing.Point(623, 46)
        Me.dgvValidAc.Name = "dgvValidAc"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvValidAc.RowHeadersDefaultCellStyle = DataGridViewCellStyle78
        Me.dgvValidAc.RowHeadersVisible = False
        Me.dgvValidAc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvValidAc.Size = New System.Drawing.Size(709, 470)
        Me.dgvValidAc.TabIndex = 3
        'Column63
        Me.Column63.HeaderText = "Nr"
        Me.Column63.Name = "Column63"
        Me.Column63.Width = 30
        'Column54
        Me.Column54.HeaderText = "Name"
        Me.Column54.Name = "Column54"
        Me.Column54.Width = 120
        'Column55
        Me.Column55.HeaderText = "Domain"
        Me.Column55.Name = "Column55"
        Me.Column55.Width = 60
        'Column56
        Me.Column56.HeaderText = "eClass"
        Me.Column56.Name = "Column56"
        Me.Column56.Width = 60
        'Column57
        Me.Column57.HeaderText = "Type"
        Me.Column57.Name = "Column57"
        Me.Column57.Width = 80
        'Column58
        Me.Column58.HeaderText = "SubType"
        Me.Column58.Name = "Column58"
        Me.Column58.Width = 120
        'Column59
        Me.Column59.HeaderText = "Specific"
        Me.Column59.Name = "Column59"
        Me.Column59.Width = 60
        'Column60
        Me.Column60.HeaderText = "Extra_1"
        Me.Column60.Name = "Column60"
        Me.Column60.Width = 50
        'Column61
        Me.Column61.HeaderText = "Extra_2"
        Me.Column61.Name = "Column61"
        Me.Column61.Width = 50
        'Column62
        Me.Column62.HeaderText = "Extra_3"
        Me.Column62.Name = "Column62"
        Me.Column62.Width = 50
        'tabTePlanes
        Me.tabTePlanes.Controls.Add(Me.lblIdNotUsed)
        Me.tabTePlanes.Controls.Add(Me.lblColorWhite)
        Me.tabTePlanes.Controls.Add(Me.lblInDogFight)
        Me.tabTePlanes.Controls.Add(Me.lblColorGreen)
        Me.tabTePlanes.Controls.Add(Me.lblNotFoundInDfFlght)
        Me.tabTePlanes.Controls.Add(Me.lblColorYellow)
        Me.tabTePlanes.Controls.Add(Me.lblTePlanesDfConflict)
        Me.tabTePlanes.Controls.Add(Me.lblTePlanesDoubleID)
        Me.tabTePlanes.Controls.Add(Me.lblColorOrange)
        Me.tabTePlanes.Controls.Add(Me.lblColorRed)
        Me.tabTePlanes.Controls.Add(Me.btnDeleteTePlane)
        Me.tabTePlanes.Controls.Add(Me.btnMoveTePlaneDown)
        Me.tabTePlanes.Controls.Add(Me.btnMoveTePlaneUp)
        Me.tabTePlanes.Controls.Add(Me.btnAddTePlane)
        Me.tabTePlanes.Controls.Add(Me.btnNextFreeId)
        Me.tabTePlanes.Controls.Add(Me.lblTePlanesInfo)
        Me.tabTePlanes.Controls.Add(Me.btnReloadTePlanes)
        Me.tabTePlanes.Controls.Add(Me.lblTePlaneFile)
        Me.tabTePlanes.Controls.Add(Me.btnSaveTePlanes)
        Me.tabTePlanes.Controls.Add(Me.dgvTePlanes)
        Me.tabTePlanes.Location = New System.Drawing.Point(4, 22)
        Me.tabTePlanes.Name = "tabTePlanes"
        Me.tabTePlanes.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTePlanes.Size = New System.Drawing.Size(1387, 761)
        Me.tabTePlanes.TabIndex = 0
        Me.tabTePlanes.Text = "TE Planes.lst"
        Me.tabTePlanes.UseVisualStyleBackColor = True
        'lblIdNotUsed
        Me.lblIdNotUsed.BackColor = System.Drawing.Color.Transparent
        Me.lblIdNotUsed.Location = New System.Drawing.Point(61, 520)
        Me.lblIdNotUsed.Name = "lblIdNotUsed"
        Me.lblIdNotUsed.Size = New System.Drawing.Size(78, 14)
        Me.lblIdNotUsed.TabIndex = 60
        Me.lblIdNotUsed.Text = "ID  not used"
        'lblColorWhite
        Me.lblColorWhite.BackColor = System.Drawing.Color.White
        Me.lblColorWhite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorWhite.Location = New System.Drawing.Point(15, 520)
        Me.lblColorWhite.Name = "lblColorWhite"
        Me.lblColorWhite.Size = New System.Drawing.Size(40, 14)
        Me.lblColorWhite.TabIndex = 59
        Me.lblColorWhite.Text = "Color"
        Me.lblColorWhite.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblInDogFight
        Me.lblInDogFight.BackColor = System.Drawing.Color.Transparent
        Me.lblInDogFight.Location = New System.Drawing.Point(61, 490)
        Me.lblInDogFight.Name = "lblInDogFight"
        Me.lblInDogFight.Size = New System.Drawing.Size(78, 14)
        Me.lblInDogFight.TabIndex = 58
        Me.lblInDogFight.Text = "In DogFight"
        'lblColorGreen
        Me.lblColorGreen.BackColor = System.Drawing.Color.LightGreen
        Me.lblColorGreen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorGreen.Location = New System.Drawing.Point(15, 490)
        Me.lblColorGreen.Name = "lblColorGreen"
        Me.lblColorGreen.Size = New System.Drawing.Size(40, 14)
        Me.lblColorGreen.TabIndex = 57
        Me.lblColorGreen.Text = "Color"
        Me.lblColorGreen.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblNotFoundInDfFlght
        Me.lblNotFoundInDfFlght.BackColor = System.Drawing.Color.Transparent
        Me.lblNotFoundInDfFlght.Location = New System.Drawing.Point(61, 452)
        Me.lblNotFoundInDfFlght.Name = "lblNotFoundInDfFlght"
        Me.lblNotFoundInDfFlght.Size = New System.Drawing.Size(78, 26)
        Me.lblNotFoundInDfFlght.TabIndex = 56
        Me.lblNotFoundInDfFlght.Text = "Not in Df_Flght.scf"
        'lblColorYellow
        Me.lblColorYellow.BackColor = System.Drawing.Color.Yellow
        Me.lblColorYellow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorYellow.Location = New System.Drawing.Point(15, 457)
        Me.lblColorYellow.Name = "lblColorYellow"
        Me.lblColorYellow.Size = New System.Drawing.Size(40, 14)
        Me.lblColorYellow.TabIndex = 55
        Me.lblColorYellow.Text = "Color"
        Me.lblColorYellow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblTePlanesDfConflict
        Me.lblTePlanesDfConflict.BackColor = System.Drawing.Color.Transparent
        Me.lblTePlanesDfConflict.Location = New System.Drawing.Point(61, 418)
        Me.lblTePlanesDfConflict.Name = "lblTePlanesDfConflict"
        Me.lblTePlanesDfConflict.Size = New System.Drawing.Size(78, 26)
        Me.lblTePlanesDfConflict.TabIndex = 54
        Me.lblTePlanesDfConflict.Text = "Conflict DogFight ID"
        'lblTePlanesDoubleID
        Me.lblTePlanesDoubleID.BackColor = System.Drawing.Color.Transparent
        Me.lblTePlanesDoubleID.Location = New System.Drawing.Point(61, 395)
        Me.lblTePlanesDoubleID.Name = "lblTePlanesDoubleID"
        Me.lblTePlanesDoubleID.Size = New System.Drawing.Size(70, 14)
        Me.lblTePlanesDoubleID.TabIndex = 53
        Me.lblTePlanesDoubleID.Text = "Double ID"
        'lblColorOrange
        Me.lblColorOrange.BackColor = System.Drawing.Color.Orange
        Me.lblColorOrange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorOrange.Location = New System.Drawing.Point(15, 423)
        Me.lblColorOrange.Name = "lblColorOrange"
        Me.lblColorOrange.Size = New System.Drawing.Size(40, 14)
        Me.lblColorOrange.TabIndex = 52
        Me.lblColorOrange.Text = "Color"
        Me.lblColorOrange.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblColorRed
        Me.lblColorRed.BackColor = System.Drawing.Color.Red
        Me.lblColorRed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorRed.Location = New System.Drawing.Point(15, 395)
        Me.lblColorRed.Name = "lblColorRed"
        Me.lblColorRed.Size = New System.Drawing.Size(40, 14)
        Me.lblColorRed.TabIndex = 51
        Me.lblColorRed.Text = "Color"
        Me.lblColorRed.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'btnDeleteTePlane
        Me.btnDeleteTePlane.Location = New System.Drawing.Point(38, 275)
        Me.btnDeleteTePlane.Name = "btnDeleteTePlane"
        Me.btnDeleteTePlane.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteTePlane.TabIndex = 50
        Me.btnDeleteTePlane.Text = "Delete"
        Me.btnDeleteTePlane.UseVisualStyleBackColor = True
        'btnMoveTePlaneDown
        Me.btnMoveTePlaneDown.Location = New System.Drawing.Point(38, 347)
        Me.btnMoveTePlaneDown.Name = "btnMoveTePlaneDown"
        Me.btnMoveTePlaneDown.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveTePlaneDown.TabIndex = 49
        Me.btnMoveTePlaneDown.Text = "Move Down"
        Me.btnMoveTePlaneDown.UseVisualStyleBackColor = True
        'btnMoveTePlaneUp
        Me.btnMoveTePlaneUp.Location = New System.Drawing.Point(38, 318)
        Me.btnMoveTePlaneUp.Name = "btnMoveTePlaneUp"
        Me.btnMoveTePlaneUp.Size = New System.Drawing.Size(75, 23)
        Me.btnMoveTePlaneUp.TabIndex = 48
        Me.btnMoveTePlaneUp.Text = "Move Up"
        Me.btnMoveTePlaneUp.UseVisualStyleBackColor = True
        'btnAddTePlane
        Me.btnAddTePlane.Location = New System.Drawing.Point(38, 227)
        Me.btnAddTePlane.Name = "btnAddTePlane"
        Me.btnAddTePlane.Size = New System.Drawing.Size(75, 23)
        Me.btnAddTePlane.TabIndex = 47
        Me.btnAddTePlane.Text = "Add New"
        Me.btnAddTePlane.UseVisualStyleBackColor = True
        'btnNextFreeId
        Me.btnNextFreeId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextFreeId.Location = New System.Drawing.Point(18, 158)
        Me.btnNextFreeId.Name = "btnNextFreeId"
        Me.btnNextFreeId.Size = New System.Drawing.Size(133, 48)
        Me.btnNextFreeId.TabIndex = 46
        Me.btnNextFreeId.Text = "Get next free ID"
        Me.btnNextFreeId.UseVisualStyleBackColor = True
        'lblTePlanesInfo
        Me.lblTePlanesInfo.AutoSize = True
        Me.lblTePlanesInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTePlanesInfo.ForeColor = System.Drawing.Color.Black
        Me.lblTePlanesInfo.Location = New System.Drawing.Point(171, 10)
        Me.lblTePlanesInfo.Name = "lblTePlanesInfo"
        Me.lblTePlanesInfo.Size = New System.Drawing.Size(346, 20)
        Me.lblTePlanesInfo.TabIndex = 45
        Me.lblTePlanesInfo.Text = "Load a misson so you can fully enjoy all features"
        Me.lblTePlanesInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnReloadTePlanes
        Me.btnReloadTePlanes.Location = New System.Drawing.Point(18, 36)
        Me.btnReloadTePlanes.Name = "btnReloadTePlanes"
        Me.btnReloadTePlanes.Size = New System.Drawing.Size(133, 21)
        Me.btnReloadTePlanes.TabIndex = 44
        Me.btnReloadTePlanes.Text = "Reload"
        Me.btnReloadTePlanes.UseVisualStyleBackColor = True
        'lblTePlaneFile
        Me.lblTePlaneFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTePlaneFile.ForeColor = System.Drawing.Color.Black
        Me.lblTePlaneFile.Location = New System.Drawing.Point(167, 37)
        Me.lblTePlaneFile.Name = "lblTePlaneFile"
        Me.lblTePlaneFile.Size = New System.Drawing.Size(1066, 18)
        Me.lblTePlaneFile.TabIndex = 43
        Me.lblTePlaneFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnSaveTePlanes
        Me.btnSaveTePlanes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTePlanes.Location = New System.Drawing.Point(18, 82)
        Me.btnSaveTePlanes.Name = "btnSaveTePlanes"
        Me.btnSaveTePlanes.Size = New System.Drawing.Size(133, 48)
        Me.btnSaveTePlanes.TabIndex = 11
        Me.btnSaveTePlanes.Text = "Save TePlanes.lst"
        Me.btnSaveTePlanes.UseVisualStyleBackColor = True
        'dgvTePlanes
        Me.dgvTePlanes.AllowUserToAddRows = False
        Me.dgvTePlanes.AllowUserToDeleteRows = False
        Me.dgvTePlanes.AllowUserToResizeColumns = False
        Me.dgvTePlanes.AllowUserToResizeRows = False
        DataGridViewCellStyle136.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle136.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle136.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle136.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle136.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle136.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTePlanes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle136
        Me.dgvTePlanes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTePlanes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column66, Me.Column41, Me.Column42, Me.Column43, Me.Column44, Me.Column84, Me.Column45, Me.Column46, Me.Column49, Me.Column47, Me.Column48, Me.Column50, Me.Column51, Me.Column52, Me.Column53})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTePlanes.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvTePlanes.Location = New System.Drawing.Point(167, 63)
        Me.dgvTePlanes.Name = "dgvTePlanes"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTePlanes.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvTePlanes.RowHeadersVisible = False
        Me.dgvTePlanes.RowTemplate.Height = 32
        Me.dgvTePlanes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTePlanes.Size = New System.Drawing.Size(1185, 448)
        Me.dgvTePlanes.TabIndex = 1
        'Column66
        Me.Column66.HeaderText = "Nr"
        Me.Column66.Name = "Column66"
        Me.Column66.Width = 40
        'Column41
        Me.Column41.HeaderText = "Comment / Name"
        Me.Column41.Name = "Column41"
        Me.Column41.Width = 160
        'Column42
        Me.Column42.HeaderText = "Type"
        Me.Column42.Name = "Column42"
        Me.Column42.Width = 80
        'Column43
        Me.Column43.HeaderText = "SubType"
        Me.Column43.Name = "Column43"
        Me.Column43.Width = 130
        'Column44
        Me.Column44.HeaderText = "Specific"
        Me.Column44.Name = "Column44"
        Me.Column44.Width = 60
        'Column84
        Me.Column84.HeaderText = "Found in DB"
        Me.Column84.Name = "Column84"
        Me.Column84.Width = 94
        'Column45
        Me.Column45.HeaderText = "Unit SubType"
        Me.Column45.Name = "Column45"
        'Column46
        Me.Column46.HeaderText = "ID"
        Me.Column46.Name = "Column46"
        Me.Column46.Width = 40
        'Column49
        Me.Column49.HeaderText = "Text"
        Me.Column49.Name = "Column49"
        Me.Column49.Width = 190
        'Column47
        Me.Column47.HeaderText = "Icon Nr"
        Me.Column47.Name = "Column47"
        Me.Column47.Width = 80
        'Column48
        Me.Column48.HeaderText = "Icon pic"
        Me.Column48.Name = "Column48"
        Me.Column48.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column48.Width = 40
        'Column50
        Me.Column50.HeaderText = "Database Flight Icon Nr"
        Me.Column50.Name = "Column50"
        Me.Column50.Width = 80
        'Column51
        Me.Column51.HeaderText = "Flight Pic"
        Me.Column51.Name = "Column51"
        Me.Column51.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column51.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column51.Width = 40
        'Column52
        Me.Column52.HeaderText = "Database Squadron Icon Nr"
        Me.Column52.Name = "Column52"
        Me.Column52.Width = 80
        'Column53
        Me.Column53.HeaderText = "Squad Pic"
        Me.Column53.Name = "Column53"
        Me.Column53.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column53.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column53.Width = 40
    End Sub

End Class
End Namespace
