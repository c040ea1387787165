Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Globalization.CultureInfo

Namespace MissionCommander
Partial Public Class fclsMain

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        'lblUsage2
        Me.lblUsage2.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage2.TabIndex = 7
        Me.lblUsage2.Text = "2"
        'chbUsage2
        Me.chbUsage2.AutoSize = True
        Me.chbUsage2.Enabled = False
        Me.chbUsage2.Location = New System.Drawing.Point(42, 82)
        Me.chbUsage2.Name = "chbUsage2"
        Me.chbUsage2.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage2.TabIndex = 6
        Me.chbUsage2.UseVisualStyleBackColor = True
        'lblUsage1
        Me.lblUsage1.AutoSize = True
        Me.lblUsage1.Location = New System.Drawing.Point(20, 65)
        Me.lblUsage1.Name = "lblUsage1"
        Me.lblUsage1.Size = New System.Drawing.Size(13, 13)
        Me.lblUsage1.TabIndex = 5
        Me.lblUsage1.Text = "1"
        'chbUsage1
        Me.chbUsage1.AutoSize = True
        Me.chbUsage1.Enabled = False
        Me.chbUsage1.Location = New System.Drawing.Point(21, 82)
        Me.chbUsage1.Name = "chbUsage1"
        Me.chbUsage1.Size = New System.Drawing.Size(15, 14)
        Me.chbUsage1.TabIndex = 4
        Me.chbUsage1.UseVisualStyleBackColor = True
        'btnClearSpecificCallsigns
        Me.btnClearSpecificCallsigns.ForeColor = System.Drawing.Color.Black
        Me.btnClearSpecificCallsigns.Location = New System.Drawing.Point(884, 83)
        Me.btnClearSpecificCallsigns.Name = "btnClearSpecificCallsigns"
        Me.btnClearSpecificCallsigns.Size = New System.Drawing.Size(105, 23)
        Me.btnClearSpecificCallsigns.TabIndex = 44
        Me.btnClearSpecificCallsigns.Text = "Clear 255 Callsigns"
        Me.btnClearSpecificCallsigns.UseVisualStyleBackColor = True
        Me.btnClearSpecificCallsigns.Visible = False
        'btnExpandPilots
        Me.btnExpandPilots.ForeColor = System.Drawing.Color.Black
        Me.btnExpandPilots.Location = New System.Drawing.Point(397, 83)
        Me.btnExpandPilots.Name = "btnExpandPilots"
        Me.btnExpandPilots.Size = New System.Drawing.Size(86, 23)
        Me.btnExpandPilots.TabIndex = 43
        Me.btnExpandPilots.Text = "Expand"
        Me.btnExpandPilots.UseVisualStyleBackColor = True
        'btnUpdateCallsigns
        Me.btnUpdateCallsigns.Enabled = False
        Me.btnUpdateCallsigns.Location = New System.Drawing.Point(902, 214)
        Me.btnUpdateCallsigns.Name = "btnUpdateCallsigns"
        Me.btnUpdateCallsigns.Size = New System.Drawing.Size(131, 26)
        Me.btnUpdateCallsigns.TabIndex = 4
        Me.btnUpdateCallsigns.Text = "Update Callsigns"
        Me.btnUpdateCallsigns.UseVisualStyleBackColor = True
        'grpEditCallsigns
        Me.grpEditCallsigns.Controls.Add(Me.btnChangeCallsign)
        Me.grpEditCallsigns.Controls.Add(Me.numCallsignAmount)
        Me.grpEditCallsigns.Controls.Add(Me.chbChangeCallsign)
        Me.grpEditCallsigns.Location = New System.Drawing.Point(882, 112)
        Me.grpEditCallsigns.Name = "grpEditCallsigns"
        Me.grpEditCallsigns.Size = New System.Drawing.Size(217, 86)
        Me.grpEditCallsigns.TabIndex = 42
        Me.grpEditCallsigns.TabStop = False
        Me.grpEditCallsigns.Text = "Edit Callsigns"
        'btnChangeCallsign
        Me.btnChangeCallsign.Enabled = False
        Me.btnChangeCallsign.Location = New System.Drawing.Point(76, 42)
        Me.btnChangeCallsign.Name = "btnChangeCallsign"
        Me.btnChangeCallsign.Size = New System.Drawing.Size(75, 26)
        Me.btnChangeCallsign.TabIndex = 3
        Me.btnChangeCallsign.Text = "Change"
        Me.btnChangeCallsign.UseVisualStyleBackColor = True
        'numCallsignAmount
        Me.numCallsignAmount.Enabled = False
        Me.numCallsignAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCallsignAmount.Location = New System.Drawing.Point(20, 42)
        Me.numCallsignAmount.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numCallsignAmount.Name = "numCallsignAmount"
        Me.numCallsignAmount.Size = New System.Drawing.Size(50, 26)
        Me.numCallsignAmount.TabIndex = 2
        Me.numCallsignAmount.Value = New Decimal(New Integer() {160, 0, 0, 0})
        'chbChangeCallsign
        Me.chbChangeCallsign.AutoSize = True
        Me.chbChangeCallsign.ForeColor = System.Drawing.Color.Red
        Me.chbChangeCallsign.Location = New System.Drawing.Point(20, 19)
        Me.chbChangeCallsign.Name = "chbChangeCallsign"
        Me.chbChangeCallsign.Size = New System.Drawing.Size(195, 17)
        Me.chbChangeCallsign.TabIndex = 1
        Me.chbChangeCallsign.Text = "Do not change, for developers only!"
        Me.chbChangeCallsign.UseVisualStyleBackColor = True
        'btnImportPilots
        Me.btnImportPilots.ForeColor = System.Drawing.Color.Black
        Me.btnImportPilots.Location = New System.Drawing.Point(397, 56)
        Me.btnImportPilots.Name = "btnImportPilots"
        Me.btnImportPilots.Size = New System.Drawing.Size(86, 23)
        Me.btnImportPilots.TabIndex = 41
        Me.btnImportPilots.Text = "Import Pilots"
        Me.btnImportPilots.UseVisualStyleBackColor = True
        'btnExportPilots
        Me.btnExportPilots.ForeColor = System.Drawing.Color.Black
        Me.btnExportPilots.Location = New System.Drawing.Point(397, 27)
        Me.btnExportPilots.Name = "btnExportPilots"
        Me.btnExportPilots.Size = New System.Drawing.Size(86, 23)
        Me.btnExportPilots.TabIndex = 40
        Me.btnExportPilots.Text = "Export Pilots"
        Me.btnExportPilots.UseVisualStyleBackColor = True
        'picPilot
        Me.picPilot.BackColor = System.Drawing.Color.Transparent
        Me.picPilot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPilot.Location = New System.Drawing.Point(59, 10)
        Me.picPilot.Name = "picPilot"
        Me.picPilot.Size = New System.Drawing.Size(96, 96)
        Me.picPilot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPilot.TabIndex = 12
        Me.picPilot.TabStop = False
        'tabEvents
        Me.tabEvents.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabEvents.Controls.Add(Me.dgvEvents)
        Me.tabEvents.Location = New System.Drawing.Point(4, 22)
        Me.tabEvents.Name = "tabEvents"
        Me.tabEvents.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEvents.Size = New System.Drawing.Size(1461, 810)
        Me.tabEvents.TabIndex = 8
        Me.tabEvents.Text = "Events"
        'tabPol
        Me.tabPol.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabPol.Controls.Add(Me.tabPolPak)
        Me.tabPol.Location = New System.Drawing.Point(4, 22)
        Me.tabPol.Name = "tabPol"
        Me.tabPol.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPol.Size = New System.Drawing.Size(1461, 810)
        Me.tabPol.TabIndex = 9
        Me.tabPol.Text = "POL / PAK"
        'tabPolPak
        Me.tabPolPak.Controls.Add(Me.tabPolList)
        Me.tabPolPak.Controls.Add(Me.tabPak)
        Me.tabPolPak.Location = New System.Drawing.Point(10, 6)
        Me.tabPolPak.Name = "tabPolPak"
        Me.tabPolPak.SelectedIndex = 0
        Me.tabPolPak.Size = New System.Drawing.Size(1161, 687)
        Me.tabPolPak.TabIndex = 44
        'tabPolList
        Me.tabPolList.Controls.Add(Me.btnCreatePol)
        Me.tabPolList.Controls.Add(Me.lblPol)
        Me.tabPolList.Controls.Add(Me.dgvPolitical)
        Me.tabPolList.Controls.Add(Me.btnDelPol)
        Me.tabPolList.Controls.Add(Me.chbReversePol)
        Me.tabPolList.Location = New System.Drawing.Point(4, 22)
        Me.tabPolList.Name = "tabPolList"
        Me.tabPolList.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPolList.Size = New System.Drawing.Size(1153, 661)
        Me.tabPolList.TabIndex = 0
        Me.tabPolList.Text = "Primary Objective List"
        Me.tabPolList.UseVisualStyleBackColor = True
        'btnCreatePol
        Me.btnCreatePol.Location = New System.Drawing.Point(19, 12)
        Me.btnCreatePol.Name = "btnCreatePol"
        Me.btnCreatePol.Size = New System.Drawing.Size(139, 27)
        Me.btnCreatePol.TabIndex = 2
        Me.btnCreatePol.Text = "Create new Primary List"
        Me.btnCreatePol.UseVisualStyleBackColor = True
        'lblPol
        Me.lblPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPol.Location = New System.Drawing.Point(261, 12)
        Me.lblPol.Name = "lblPol"
        Me.lblPol.Size = New System.Drawing.Size(227, 26)
        Me.lblPol.TabIndex = 3
        Me.lblPol.Text = "Primary Objective List"
        'btnDelPol
        Me.btnDelPol.Location = New System.Drawing.Point(495, 15)
        Me.btnDelPol.Name = "btnDelPol"
        Me.btnDelPol.Size = New System.Drawing.Size(81, 21)
        Me.btnDelPol.TabIndex = 43
        Me.btnDelPol.Text = "Delete POL"
        Me.btnDelPol.UseVisualStyleBackColor = True
        'chbReversePol
        Me.chbReversePol.AutoSize = True
        Me.chbReversePol.Location = New System.Drawing.Point(164, 18)
        Me.chbReversePol.Name = "chbReversePol"
        Me.chbReversePol.Size = New System.Drawing.Size(91, 17)
        Me.chbReversePol.TabIndex = 42
        Me.chbReversePol.Text = "Reverse build"
        Me.chbReversePol.UseVisualStyleBackColor = True
        Me.chbReversePol.Visible = False
        'tabPak
        Me.tabPak.Controls.Add(Me.lblPak)
        Me.tabPak.Controls.Add(Me.picPakMap)
        Me.tabPak.Controls.Add(Me.lblAreaName)
        Me.tabPak.Controls.Add(Me.btnBuildPakMap)
        Me.tabPak.Controls.Add(Me.lblPakMapArrayCol)
        Me.tabPak.Controls.Add(Me.btnReadPakMap)
        Me.tabPak.Controls.Add(Me.lblPakMapArrayIndex)
        Me.tabPak.Controls.Add(Me.btnSavePakMap)
        Me.tabPak.Controls.Add(Me.lblPosColor)
        Me.tabPak.Controls.Add(Me.trbPakBrt)
        Me.tabPak.Controls.Add(Me.lblPakMapPos)
        Me.tabPak.Controls.Add(Me.lblBrightness)
        Me.tabPak.Controls.Add(Me.lblPicSize)
        Me.tabPak.Controls.Add(Me.btnPakMapColor)
        Me.tabPak.Controls.Add(Me.btnSaveBmp)
        Me.tabPak.Controls.Add(Me.btnDrawBorder)
        Me.tabPak.Location = New System.Drawing.Point(4, 22)
        Me.tabPak.Name = "tabPak"
        Me.tabPak.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPak.Size = New System.Drawing.Size(1153, 661)
        Me.tabPak.TabIndex = 1
        Me.tabPak.Text = "PAK Map"
        Me.tabPak.UseVisualStyleBackColor = True
        'lblPak
        Me.lblPak.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPak.Location = New System.Drawing.Point(231, 14)
        Me.lblPak.Name = "lblPak"
        Me.lblPak.Size = New System.Drawing.Size(101, 23)
        Me.lblPak.TabIndex = 41
        Me.lblPak.Text = "PAK map"
        'picPakMap
        Me.picPakMap.BackColor = System.Drawing.Color.White
        Me.picPakMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPakMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPakMap.Location = New System.Drawing.Point(16, 45)
        Me.picPakMap.Name = "picPakMap"
        Me.picPakMap.Size = New System.Drawing.Size(512, 475)
        Me.picPakMap.TabIndex = 26
        Me.picPakMap.TabStop = False
        'lblAreaName
        Me.lblAreaName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAreaName.Location = New System.Drawing.Point(241, 523)
        Me.lblAreaName.Name = "lblAreaName"
        Me.lblAreaName.Size = New System.Drawing.Size(130, 15)
        Me.lblAreaName.TabIndex = 40
        'btnBuildPakMap
        Me.btnBuildPakMap.Location = New System.Drawing.Point(534, 75)
        Me.btnBuildPakMap.Name = "btnBuildPakMap"
        Me.btnBuildPakMap.Size = New System.Drawing.Size(140, 21)
        Me.btnBuildPakMap.TabIndex = 27
        Me.btnBuildPakMap.Text = "Build PAK Map"
        Me.btnBuildPakMap.UseVisualStyleBackColor = True
        'lblPakMapArrayCol
        Me.lblPakMapArrayCol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPakMapArrayCol.Location = New System.Drawing.Point(377, 523)
        Me.lblPakMapArrayCol.Name = "lblPakMapArrayCol"
        Me.lblPakMapArrayCol.Size = New System.Drawing.Size(130, 15)
        Me.lblPakMapArrayCol.TabIndex = 39
        'btnReadPakMap
        Me.btnReadPakMap.Location = New System.Drawing.Point(534, 45)
        Me.btnReadPakMap.Name = "btnReadPakMap"
        Me.btnReadPakMap.Size = New System.Drawing.Size(140, 21)
        Me.btnReadPakMap.TabIndex = 28
        Me.btnReadPakMap.Text = "Read PAK Map"
        Me.btnReadPakMap.UseVisualStyleBackColor = True
        'lblPakMapArrayIndex
        Me.lblPakMapArrayIndex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPakMapArrayIndex.Location = New System.Drawing.Point(241, 538)
        Me.lblPakMapArrayIndex.Name = "lblPakMapArrayIndex"
        Me.lblPakMapArrayIndex.Size = New System.Drawing.Size(130, 15)
        Me.lblPakMapArrayIndex.TabIndex = 38
        'btnSavePakMap
        Me.btnSavePakMap.Enabled = False
        Me.btnSavePakMap.Location = New System.Drawing.Point(534, 102)
        Me.btnSavePakMap.Name = "btnSavePakMap"
        Me.btnSavePakMap.Size = New System.Drawing.Size(140, 21)
        Me.btnSavePakMap.TabIndex = 29
        Me.btnSavePakMap.Text = "Save PAK Map"
        Me.btnSavePakMap.UseVisualStyleBackColor = True
        'lblPosColor
        Me.lblPosColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosColor.Location = New System.Drawing.Point(16, 538)
        Me.lblPosColor.Name = "lblPosColor"
        Me.lblPosColor.Size = New System.Drawing.Size(219, 15)
        Me.lblPosColor.TabIndex = 37
        'trbPakBrt
        Me.trbPakBrt.Location = New System.Drawing.Point(534, 159)
        Me.trbPakBrt.Maximum = 5
        Me.trbPakBrt.Minimum = 1
        Me.trbPakBrt.Name = "trbPakBrt"
        Me.trbPakBrt.Size = New System.Drawing.Size(140, 45)
        Me.trbPakBrt.TabIndex = 30
        Me.trbPakBrt.Value = 1
        'lblPakMapPos
        Me.lblPakMapPos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPakMapPos.Location = New System.Drawing.Point(16, 523)
        Me.lblPakMapPos.Name = "lblPakMapPos"
        Me.lblPakMapPos.Size = New System.Drawing.Size(130, 15)
        Me.lblPakMapPos.TabIndex = 36
        'lblBrightness
        Me.lblBrightness.AutoSize = True
        Me.lblBrightness.Location = New System.Drawing.Point(544, 143)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(56, 13)
        Me.lblBrightness.TabIndex = 31
        Me.lblBrightness.Text = "Brightness"
        'lblPicSize
        Me.lblPicSize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPicSize.Location = New System.Drawing.Point(544, 310)
        Me.lblPicSize.Name = "lblPicSize"
        Me.lblPicSize.Size = New System.Drawing.Size(77, 15)
        Me.lblPicSize.TabIndex = 35
        'btnPakMapColor
        Me.btnPakMapColor.Location = New System.Drawing.Point(534, 206)
        Me.btnPakMapColor.Name = "btnPakMapColor"
        Me.btnPakMapColor.Size = New System.Drawing.Size(140, 21)
        Me.btnPakMapColor.TabIndex = 32
        Me.btnPakMapColor.Text = "Color Magenta"
        Me.btnPakMapColor.UseVisualStyleBackColor = True
        'btnSaveBmp
        Me.btnSaveBmp.Location = New System.Drawing.Point(534, 260)
        Me.btnSaveBmp.Name = "btnSaveBmp"
        Me.btnSaveBmp.Size = New System.Drawing.Size(140, 21)
        Me.btnSaveBmp.TabIndex = 34
        Me.btnSaveBmp.Text = "Save as PNG"
        Me.btnSaveBmp.UseVisualStyleBackColor = True
        'btnDrawBorder
        Me.btnDrawBorder.Enabled = False
        Me.btnDrawBorder.Location = New System.Drawing.Point(534, 233)
        Me.btnDrawBorder.Name = "btnDrawBorder"
        Me.btnDrawBorder.Size = New System.Drawing.Size(140, 21)
        Me.btnDrawBorder.TabIndex = 33
        Me.btnDrawBorder.Text = "Draw Border"
        Me.btnDrawBorder.UseVisualStyleBackColor = True
        'tabVc
        Me.tabVc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabVc.Controls.Add(Me.txtVC)
        Me.tabVc.Location = New System.Drawing.Point(4, 22)
        Me.tabVc.Name = "tabVc"
        Me.tabVc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabVc.Size = New System.Drawing.Size(1461, 810)
        Me.tabVc.TabIndex = 10
        Me.tabVc.Text = "Victory Conditions"
        'txtVC
        Me.txtVC.Location = New System.Drawing.Point(11, 10)
        Me.txtVC.Multiline = True
        Me.txtVC.Name = "txtVC"
        Me.txtVC.ReadOnly = True
        Me.txtVC.Size = New System.Drawing.Size(855, 554)
        Me.txtVC.TabIndex = 0
        'tabCamo
        Me.tabCamo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabCamo.Controls.Add(Me.grpSkin)
        Me.tabCamo.Controls.Add(Me.grpCamo)
        Me.tabCamo.Location = New System.Drawing.Point(4, 22)
        Me.tabCamo.Name = "tabCamo"
        Me.tabCamo.Size = New System.Drawing.Size(1461, 810)
        Me.tabCamo.TabIndex = 12
        Me.tabCamo.Text = "CAMO/Skin"
        'grpSkin
        Me.grpSkin.BackColor = System.Drawing.Color.Gainsboro
        Me.grpSkin.Controls.Add(Me.btnReloadSkin)
        Me.grpSkin.Controls.Add(Me.lblSkinFile)
        Me.grpSkin.Controls.Add(Me.dgvSkin)
        Me.grpSkin.Controls.Add(Me.lblNumMissionSq)
        Me.grpSkin.Controls.Add(Me.txtSkinComments)
        Me.grpSkin.Controls.Add(Me.lblNumMissionSqVal)
        Me.grpSkin.Controls.Add(Me.btnSkinSave)
        Me.grpSkin.Controls.Add(Me.grpSkinInfo)
        Me.grpSkin.Controls.Add(Me.btnSkinDelete)
        Me.grpSkin.Controls.Add(Me.btnSkinEdit)
        Me.grpSkin.Controls.Add(Me.btnSkinAdd)
        Me.grpSkin.Location = New System.Drawing.Point(726, 17)
        Me.grpSkin.Name = "grpSkin"
        Me.grpSkin.Size = New System.Drawing.Size(699, 596)
        Me.grpSkin.TabIndex = 44
        Me.grpSkin.TabStop = False
        Me.grpSkin.Text = "Mission Specific Skin File"
        'btnReloadSkin
        Me.btnReloadSkin.Location = New System.Drawing.Point(19, 30)
        Me.btnReloadSkin.Name = "btnReloadSkin"
        Me.btnReloadSkin.Size = New System.Drawing.Size(75, 21)
        Me.btnReloadSkin.TabIndex = 44
        Me.btnReloadSkin.Text = "Reload"
        Me.btnReloadSkin.UseVisualStyleBackColor = True
        'lblSkinFile
        Me.lblSkinFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSkinFile.ForeColor = System.Drawing.Color.Black
        Me.lblSkinFile.Location = New System.Drawing.Point(100, 32)
        Me.lblSkinFile.Name = "lblSkinFile"
        Me.lblSkinFile.Size = New System.Drawing.Size(576, 18)
        Me.lblSkinFile.TabIndex = 43
        Me.lblSkinFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'dgvSkin
        Me.dgvSkin.AllowUserToAddRows = False
        Me.dgvSkin.AllowUserToDeleteRows = False
        Me.dgvSkin.AllowUserToResizeColumns = False
        Me.dgvSkin.AllowUserToResizeRows = False
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSkin.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.dgvSkin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSkin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.clmSkinAC})
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSkin.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgvSkin.Location = New System.Drawing.Point(189, 80)
        Me.dgvSkin.Name = "dgvSkin"
        Me.dgvSkin.ReadOnly = True
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSkin.RowHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.dgvSkin.RowHeadersVisible = False
        Me.dgvSkin.RowTemplate.Height = 26
        Me.dgvSkin.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvSkin.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSkin.Size = New System.Drawing.Size(487, 389)
        Me.dgvSkin.TabIndex = 32
        'DataGridViewTextBoxColumn26
        Me.DataGridViewTextBoxColumn26.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Width = 50
        'DataGridViewTextBoxColumn28
        Me.DataGridViewTextBoxColumn28.HeaderText = "Country"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Width = 110
        'DataGridViewTextBoxColumn29
        Me.DataGridViewTextBoxColumn29.HeaderText = "Squadron"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Width = 60
        'DataGridViewTextBoxColumn30
        Me.DataGridViewTextBoxColumn30.HeaderText = "Skin"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Width = 50
        'clmSkinAC
        Me.clmSkinAC.HeaderText = "Aircraft"
        Me.clmSkinAC.Name = "clmSkinAC"
        Me.clmSkinAC.ReadOnly = True
        Me.clmSkinAC.Width = 200
        'lblNumMissionSq
        Me.lblNumMissionSq.Location = New System.Drawing.Point(193, 64)
        Me.lblNumMissionSq.Name = "lblNumMissionSq"
        Me.lblNumMissionSq.Size = New System.Drawing.Size(116, 12)
        Me.lblNumMissionSq.TabIndex = 34
        Me.lblNumMissionSq.Text = "Number of Squadrons:"
        'txtSkinComments
        Me.txtSkinComments.Location = New System.Drawing.Point(9, 475)
        Me.txtSkinComments.Multiline = True
        Me.txtSkinComments.Name = "txtSkinComments"
        Me.txtSkinComments.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSkinComments.Size = New System.Drawing.Size(671, 105)
        Me.txtSkinComments.TabIndex = 41
        'lblNumMissionSqVal
        Me.lblNumMissionSqVal.Location = New System.Drawing.Point(307, 64)
        Me.lblNumMissionSqVal.Name = "lblNumMissionSqVal"
        Me.lblNumMissionSqVal.Size = New System.Drawing.Size(36, 12)
        Me.lblNumMissionSqVal.TabIndex = 35
        Me.lblNumMissionSqVal.Text = "0"
        'btnSkinSave
        Me.btnSkinSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkinSave.Location = New System.Drawing.Point(42, 200)
        Me.btnSkinSave.Name = "btnSkinSave"
        Me.btnSkinSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSkinSave.TabIndex = 40
        Me.btnSkinSave.Text = "Save"
        Me.btnSkinSave.UseVisualStyleBackColor = True
        'grpSkinInfo
        Me.grpSkinInfo.Controls.Add(Me.lblSkinInfo)
        Me.grpSkinInfo.ForeColor = System.Drawing.Color.Black
        Me.grpSkinInfo.Location = New System.Drawing.Point(9, 284)
        Me.grpSkinInfo.Name = "grpSkinInfo"
        Me.grpSkinInfo.Size = New System.Drawing.Size(172, 103)
        Me.grpSkinInfo.TabIndex = 36
        Me.grpSkinInfo.TabStop = False
        Me.grpSkinInfo.Text = "Info"
        'lblSkinInfo
        Me.lblSkinInfo.Location = New System.Drawing.Point(6, 15)
        Me.lblSkinInfo.Name = "lblSkinInfo"
        Me.lblSkinInfo.Size = New System.Drawing.Size(160, 89)
        Me.lblSkinInfo.TabIndex = 0
        Me.lblSkinInfo.Text = "See FillCamoSkin()"
        'btnSkinDelete
        Me.btnSkinDelete.Location = New System.Drawing.Point(42, 154)
        Me.btnSkinDelete.Name = "btnSkinDelete"
        Me.btnSkinDelete.Size = New System.Drawing.Size(75, 21)
        Me.btnSkinDelete.TabIndex = 39
        Me.btnSkinDelete.Text = "Delete"
        Me.btnSkinDelete.UseVisualStyleBackColor = True
        'btnSkinEdit
        Me.btnSkinEdit.Location = New System.Drawing.Point(42, 107)
        Me.btnSkinEdit.Name = "btnSkinEdit"
        Me.btnSkinEdit.Size = New System.Drawing.Size(75, 21)
        Me.btnSkinEdit.TabIndex = 37
        Me.btnSkinEdit.Text = "Edit"
        Me.btnSkinEdit.UseVisualStyleBackColor = True
        'btnSkinAdd
        Me.btnSkinAdd.Location = New System.Drawing.Point(42, 80)
        Me.btnSkinAdd.Name = "btnSkinAdd"
        Me.btnSkinAdd.Size = New System.Drawing.Size(75, 21)
        Me.btnSkinAdd.TabIndex = 38
        Me.btnSkinAdd.Text = "Add"
        Me.btnSkinAdd.UseVisualStyleBackColor = True
        'grpCamo
        Me.grpCamo.Controls.Add(Me.grpCamoInfo)
        Me.grpCamo.Controls.Add(Me.dgvCamo)
        Me.grpCamo.Controls.Add(Me.btnCamoDelete)
        Me.grpCamo.Controls.Add(Me.lblNumSq)
        Me.grpCamo.Controls.Add(Me.btnCamoSave)
        Me.grpCamo.Controls.Add(Me.btnReloadCamo)
        Me.grpCamo.Controls.Add(Me.lblCamoFile)
        Me.grpCamo.Controls.Add(Me.txtCamoComments)
        Me.grpCamo.Controls.Add(Me.lblNumSqVal)
        Me.grpCamo.Controls.Add(Me.btnCamoAdd)
        Me.grpCamo.Controls.Add(Me.btnCamoEdit)
        Me.grpCamo.Location = New System.Drawing.Point(10, 17)
        Me.grpCamo.Name = "grpCamo"
        Me.grpCamo.Size = New System.Drawing.Size(699, 596)
        Me.grpCamo.TabIndex = 43
        Me.grpCamo.TabStop = False
        Me.grpCamo.Text = "CAMO File"
        'grpCamoInfo
        Me.grpCamoInfo.Controls.Add(Me.lblCamoInfo)
        Me.grpCamoInfo.ForeColor = System.Drawing.Color.Black
        Me.grpCamoInfo.Location = New System.Drawing.Point(7, 284)
        Me.grpCamoInfo.Name = "grpCamoInfo"
        Me.grpCamoInfo.Size = New System.Drawing.Size(172, 103)
        Me.grpCamoInfo.TabIndex = 36
        Me.grpCamoInfo.TabStop = False
        Me.grpCamoInfo.Text = "Info"
        'lblCamoInfo
        Me.lblCamoInfo.Location = New System.Drawing.Point(6, 15)
        Me.lblCamoInfo.Name = "lblCamoInfo"
        Me.lblCamoInfo.Size = New System.Drawing.Size(160, 89)
        Me.lblCamoInfo.TabIndex = 0
        Me.lblCamoInfo.Text = "The CAMO file is a global file which applies to all missions. Only if you have lo" & _
            "aded a mission, the country can show the name. Else you will only see a number."
        'dgvCamo
        Me.dgvCamo.AllowUserToAddRows = False
        Me.dgvCamo.AllowUserToDeleteRows = False
        Me.dgvCamo.AllowUserToResizeColumns = False
        Me.dgvCamo.AllowUserToResizeRows = False
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCamo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.dgvCamo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCamo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn17, Me.Column26, Me.Column28, Me.clmCamoAC})
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCamo.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgvCamo.Location = New System.Drawing.Point(191, 80)
        Me.dgvCamo.Name = "dgvCamo"
        Me.dgvCamo.ReadOnly = True
        Me.dgvCamo.RowHeadersVisible = False
        Me.dgvCamo.RowTemplate.Height = 26
        Me.dgvCamo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCamo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCamo.Size = New System.Drawing.Size(487, 389)
        Me.dgvCamo.TabIndex = 32
        'DataGridViewTextBoxColumn15
        Me.DataGridViewTextBoxColumn15.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 50
        'DataGridViewTextBoxColumn17
        Me.DataGridViewTextBoxColumn17.HeaderText = "Country"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 110
        'Column26
        Me.Column26.HeaderText = "Squadron"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        Me.Column26.Width = 60
        'Column28
        Me.Column28.HeaderText = "Skin"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        Me.Column28.Width = 50
        'clmCamoAC
        Me.clmCamoAC.HeaderText = "Aircraft"
        Me.clmCamoAC.Name = "clmCamoAC"
        Me.clmCamoAC.ReadOnly = True
        Me.clmCamoAC.Width = 200
        'btnCamoDelete
        Me.btnCamoDelete.Location = New System.Drawing.Point(43, 154)
        Me.btnCamoDelete.Name = "btnCamoDelete"
        Me.btnCamoDelete.Size = New System.Drawing.Size(75, 21)
        Me.btnCamoDelete.TabIndex = 39
        Me.btnCamoDelete.Text = "Delete"
        Me.btnCamoDelete.UseVisualStyleBackColor = True
        'lblNumSq
        Me.lblNumSq.Location = New System.Drawing.Point(195, 64)
        Me.lblNumSq.Name = "lblNumSq"
        Me.lblNumSq.Size = New System.Drawing.Size(116, 12)
        Me.lblNumSq.TabIndex = 34
        Me.lblNumSq.Text = "Number of Squadrons:"
        'btnCamoSave
        Me.btnCamoSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCamoSave.Location = New System.Drawing.Point(43, 200)
        Me.btnCamoSave.Name = "btnCamoSave"
        Me.btnCamoSave.Size = New System.Drawing.Size(75, 28)
        Me.btnCamoSave.TabIndex = 40
        Me.btnCamoSave.Text = "Save"
        Me.btnCamoSave.UseVisualStyleBackColor = True
        'btnReloadCamo
        Me.btnReloadCamo.Location = New System.Drawing.Point(21, 30)
        Me.btnReloadCamo.Name = "btnReloadCamo"
        Me.btnReloadCamo.Size = New System.Drawing.Size(75, 21)
        Me.btnReloadCamo.TabIndex = 42
        Me.btnReloadCamo.Text = "Reload"
        Me.btnReloadCamo.UseVisualStyleBackColor = True
        'lblCamoFile
        Me.lblCamoFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCamoFile.ForeColor = System.Drawing.Color.Black
        Me.lblCamoFile.Location = New System.Drawing.Point(102, 32)
        Me.lblCamoFile.Name = "lblCamoFile"
        Me.lblCamoFile.Size = New System.Drawing.Size(576, 18)
        Me.lblCamoFile.TabIndex = 33
        Me.lblCamoFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtCamoComments
        Me.txtCamoComments.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCamoComments.Location = New System.Drawing.Point(7, 475)
        Me.txtCamoComments.Multiline = True
        Me.txtCamoComments.Name = "txtCamoComments"
        Me.txtCamoComments.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCamoComments.Size = New System.Drawing.Size(671, 105)
        Me.txtCamoComments.TabIndex = 41
        'lblNumSqVal
        Me.lblNumSqVal.Location = New System.Drawing.Point(317, 64)
        Me.lblNumSqVal.Name = "lblNumSqVal"
        Me.lblNumSqVal.Size = New System.Drawing.Size(36, 12)
        Me.lblNumSqVal.TabIndex = 35
        Me.lblNumSqVal.Text = "0"
        'btnCamoAdd
        Me.btnCamoAdd.Location = New System.Drawing.Point(43, 80)
        Me.btnCamoAdd.Name = "btnCamoAdd"
        Me.btnCamoAdd.Size = New System.Drawing.Size(75, 21)
        Me.btnCamoAdd.TabIndex = 38
        Me.btnCamoAdd.Text = "Add"
        Me.btnCamoAdd.UseVisualStyleBackColor = True
        'btnCamoEdit
        Me.btnCamoEdit.Location = New System.Drawing.Point(43, 107)
        Me.btnCamoEdit.Name = "btnCamoEdit"
        Me.btnCamoEdit.Size = New System.Drawing.Size(75, 21)
        Me.btnCamoEdit.TabIndex = 37
        Me.btnCamoEdit.Text = "Edit"
        Me.btnCamoEdit.UseVisualStyleBackColor = True
        'tabConvert
        Me.tabConvert.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabConvert.Controls.Add(Me.lblStep1Info2)
        Me.tabConvert.Controls.Add(Me.lblStep5Info2)
        Me.tabConvert.Controls.Add(Me.btnTransObj)
        Me.tabConvert.Controls.Add(Me.grpResetStoredList)
        Me.tabConvert.Controls.Add(Me.Label2)
        Me.tabConvert.Controls.Add(Me.Label1)
        Me.tabConvert.Controls.Add(Me.btnTransBat)
        Me.tabConvert.Controls.Add(Me.btnTransTF)
        Me.tabConvert.Controls.Add(Me.btnTransWpn)
        Me.tabConvert.Controls.Add(Me.btnTransAc)
        Me.tabConvert.Controls.Add(Me.lblStep3Info)
        Me.tabConvert.Controls.Add(Me.grpTranslate)
        Me.tabConvert.Controls.Add(Me.lblPrevFile)
        Me.tabConvert.Controls.Add(Me.lblPrevFileVer)
        Me.tabConvert.Controls.Add(Me.lblOutput)
        Me.tabConvert.Controls.Add(Me.lblNewVer)
        Me.tabConvert.Controls.Add(Me.lblNewVersion)
        Me.tabConvert.Controls.Add(Me.lblPrevVer)
        Me.tabConvert.Controls.Add(Me.lblPrevVersion)
        Me.tabConvert.Controls.Add(Me.lblPrevArrow)
        Me.tabConvert.Controls.Add(Me.lblNewDb)
        Me.tabConvert.Controls.Add(Me.lblNewTheater)
        Me.tabConvert.Controls.Add(Me.lblNewF_Loc)
        Me.tabConvert.Controls.Add(Me.lblNewDatabase)
        Me.tabConvert.Controls.Add(Me.lblNewCurTheater)
        Me.tabConvert.Controls.Add(Me.lblNewFalconLoc)
        Me.tabConvert.Controls.Add(Me.lblPrevDb)
        Me.tabConvert.Controls.Add(Me.lblPrevTheater)
        Me.tabConvert.Controls.Add(Me.lblPrevF_Loc)
        Me.tabConvert.Controls.Add(Me.lblStep5Info)
        Me.tabConvert.Controls.Add(Me.lblStep5)
        Me.tabConvert.Controls.Add(Me.lblStep4)
        Me.tabConvert.Controls.Add(Me.lblStep3)
        Me.tabConvert.Controls.Add(Me.lblStep2Info)
        Me.tabConvert.Controls.Add(Me.lblStep2)
        Me.tabConvert.Controls.Add(Me.lblStep1Info)
        Me.tabConvert.Controls.Add(Me.lblStep1)
        Me.tabConvert.Controls.Add(Me.lblPrevFirstInfo)
        Me.tabConvert.Controls.Add(Me.lblPrevFileVersion)
        Me.tabConvert.Controls.Add(Me.btnPrevLoadMission)
        Me.tabConvert.Controls.Add(Me.lblPrevFileName)
        Me.tabConvert.Controls.Add(Me.lblPrevDatabase)
        Me.tabConvert.Controls.Add(Me.lblPrevCurTheater)
        Me.tabConvert.Controls.Add(Me.lblPrevFalconLoc)
        Me.tabConvert.Controls.Add(Me.btnBrowsePrev)
        Me.tabConvert.Location = New System.Drawing.Point(4, 22)
        Me.tabConvert.Name = "tabConvert"
        Me.tabConvert.Size = New System.Drawing.Size(1461, 810)
        Me.tabConvert.TabIndex = 14
        Me.tabConvert.Text = "Convert Mission"
        'lblStep1Info2
        Me.lblStep1Info2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep1Info2.Location = New System.Drawing.Point(58, 82)
        Me.lblStep1Info2.Name = "lblStep1Info2"
        Me.lblStep1Info2.Size = New System.Drawing.Size(782, 21)
        Me.lblStep1Info2.TabIndex = 70
        Me.lblStep1Info2.Text = "This process needs access to BOTH databases."
        'lblStep5Info2
        Me.lblStep5Info2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep5Info2.Location = New System.Drawing.Point(58, 565)
        Me.lblStep5Info2.Name = "lblStep5Info2"
        Me.lblStep5Info2.Size = New System.Drawing.Size(782, 23)
        Me.lblStep5Info2.TabIndex = 69
        Me.lblStep5Info2.Text = "Use this to save the mission in the location of the ""new / latest"" BMS install."
        'btnTransObj
        Me.btnTransObj.Location = New System.Drawing.Point(1200, 11)
        Me.btnTransObj.Name = "btnTransObj"
        Me.btnTransObj.Size = New System.Drawing.Size(75, 21)
        Me.btnTransObj.TabIndex = 68
        Me.btnTransObj.Text = "Objectives"
        Me.btnTransObj.UseVisualStyleBackColor = True
        'grpResetStoredList
        Me.grpResetStoredList.Controls.Add(Me.lblResetSavedTheater)
        Me.grpResetStoredList.Controls.Add(Me.btnResetAllConv)
        Me.grpResetStoredList.Controls.Add(Me.btnResetObjConv)
        Me.grpResetStoredList.Controls.Add(Me.lblResetInfo)
        Me.grpResetStoredList.Controls.Add(Me.btnResetWpnConv)
        Me.grpResetStoredList.Controls.Add(Me.btnResetTfConv)
        Me.grpResetStoredList.Controls.Add(Me.btnResetAcConv)
        Me.grpResetStoredList.Controls.Add(Me.btnResetBatConv)
        Me.grpResetStoredList.Location = New System.Drawing.Point(60, 596)
        Me.grpResetStoredList.Name = "grpResetStoredList"
        Me.grpResetStoredList.Size = New System.Drawing.Size(577, 100)
        Me.grpResetStoredList.TabIndex = 67
        Me.grpResetStoredList.TabStop = False
        Me.grpResetStoredList.Text = "Reset ""Always replace with"" List"
        'lblResetSavedTheater
        Me.lblResetSavedTheater.Location = New System.Drawing.Point(18, 19)
        Me.lblResetSavedTheater.Name = "lblResetSavedTheater"
        Me.lblResetSavedTheater.Size = New System.Drawing.Size(315, 14)
        Me.lblResetSavedTheater.TabIndex = 70
        Me.lblResetSavedTheater.Text = "Theater:"
        'btnResetAllConv
        Me.btnResetAllConv.Location = New System.Drawing.Point(21, 42)
        Me.btnResetAllConv.Name = "btnResetAllConv"
        Me.btnResetAllConv.Size = New System.Drawing.Size(100, 23)
        Me.btnResetAllConv.TabIndex = 69
        Me.btnResetAllConv.Text = "ALL"
        Me.btnResetAllConv.UseVisualStyleBackColor = True
        'btnResetObjConv
        Me.btnResetObjConv.Location = New System.Drawing.Point(233, 71)
        Me.btnResetObjConv.Name = "btnResetObjConv"
        Me.btnResetObjConv.Size = New System.Drawing.Size(100, 23)
        Me.btnResetObjConv.TabIndex = 68
        Me.btnResetObjConv.Text = "Objective"
        Me.btnResetObjConv.UseVisualStyleBackColor = True
        'lblResetInfo
        Me.lblResetInfo.Location = New System.Drawing.Point(354, 19)
        Me.lblResetInfo.Name = "lblResetInfo"
        Me.lblResetInfo.Size = New System.Drawing.Size(212, 69)
        Me.lblResetInfo.TabIndex = 67
        Me.lblResetInfo.Text = "If you have used this feature before, it gave you the option to remeber which ent" & _
            "ity should be replaced by which new entity. This can be reset here. Storef files " & _
            "can be found in: MC/Conv/Theater"
        'btnResetWpnConv
        Me.btnResetWpnConv.Location = New System.Drawing.Point(21, 71)
        Me.btnResetWpnConv.Name = "btnResetWpnConv"
        Me.btnResetWpnConv.Size = New System.Drawing.Size(100, 23)
        Me.btnResetWpnConv.TabIndex = 65
        Me.btnResetWpnConv.Text = "Weapons"
        Me.btnResetWpnConv.UseVisualStyleBackColor = True
        'btnResetTfConv
        Me.btnResetTfConv.Location = New System.Drawing.Point(233, 42)
        Me.btnResetTfConv.Name = "btnResetTfConv"
        Me.btnResetTfConv.Size = New System.Drawing.Size(100, 23)
        Me.btnResetTfConv.TabIndex = 66
        Me.btnResetTfConv.Text = "Taskforce"
        Me.btnResetTfConv.UseVisualStyleBackColor = True
        'btnResetAcConv
        Me.btnResetAcConv.Location = New System.Drawing.Point(127, 42)
        Me.btnResetAcConv.Name = "btnResetAcConv"
        Me.btnResetAcConv.Size = New System.Drawing.Size(100, 23)
        Me.btnResetAcConv.TabIndex = 63
        Me.btnResetAcConv.Text = "Aircarft"
        Me.btnResetAcConv.UseVisualStyleBackColor = True
        'btnResetBatConv
        Me.btnResetBatConv.Location = New System.Drawing.Point(127, 71)
        Me.btnResetBatConv.Name = "btnResetBatConv"
        Me.btnResetBatConv.Size = New System.Drawing.Size(100, 23)
        Me.btnResetBatConv.TabIndex = 64
        Me.btnResetBatConv.Text = "Battalion"
        Me.btnResetBatConv.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(58, 241)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(482, 21)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "- For FreeFalcon select the FFViper.exe"
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(58, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(482, 21)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "- For AF select the FalconAF.exe"
        'btnTransBat
        Me.btnTransBat.Location = New System.Drawing.Point(1038, 11)
        Me.btnTransBat.Name = "btnTransBat"
        Me.btnTransBat.Size = New System.Drawing.Size(75, 21)
        Me.btnTransBat.TabIndex = 60
        Me.btnTransBat.Text = "Battalions"
        Me.btnTransBat.UseVisualStyleBackColor = True
        'btnTransTF
        Me.btnTransTF.Location = New System.Drawing.Point(1119, 11)
        Me.btnTransTF.Name = "btnTransTF"
        Me.btnTransTF.Size = New System.Drawing.Size(75, 21)
        Me.btnTransTF.TabIndex = 59
        Me.btnTransTF.Text = "Taskforces"
        Me.btnTransTF.UseVisualStyleBackColor = True
        'btnTransWpn
        Me.btnTransWpn.Location = New System.Drawing.Point(957, 11)
        Me.btnTransWpn.Name = "btnTransWpn"
        Me.btnTransWpn.Size = New System.Drawing.Size(75, 21)
        Me.btnTransWpn.TabIndex = 58
        Me.btnTransWpn.Text = "Weapons"
        Me.btnTransWpn.UseVisualStyleBackColor = True
        'btnTransAc
        Me.btnTransAc.Location = New System.Drawing.Point(876, 11)
        Me.btnTransAc.Name = "btnTransAc"
        Me.btnTransAc.Size = New System.Drawing.Size(75, 21)
        Me.btnTransAc.TabIndex = 57
        Me.btnTransAc.Text = "Aircraft"
        Me.btnTransAc.UseVisualStyleBackColor = True
        'lblStep3Info
        Me.lblStep3Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep3Info.Location = New System.Drawing.Point(58, 199)
        Me.lblStep3Info.Name = "lblStep3Info"
        Me.lblStep3Info.Size = New System.Drawing.Size(482, 21)
        Me.lblStep3Info.TabIndex = 56
        Me.lblStep3Info.Text = "- For BMS select the Launcher.exe. "
        'grpTranslate
        Me.grpTranslate.Controls.Add(Me.dgvTranslate)
        Me.grpTranslate.ForeColor = System.Drawing.Color.Black
        Me.grpTranslate.Location = New System.Drawing.Point(859, 38)
        Me.grpTranslate.Name = "grpTranslate"
        Me.grpTranslate.Size = New System.Drawing.Size(364, 528)
        Me.grpTranslate.TabIndex = 55
        Me.grpTranslate.TabStop = False
        Me.grpTranslate.Text = "Translate Weapons"
        'dgvTranslate
        Me.dgvTranslate.AllowUserToAddRows = False
        Me.dgvTranslate.AllowUserToDeleteRows = False
        Me.dgvTranslate.AllowUserToResizeColumns = False
        Me.dgvTranslate.AllowUserToResizeRows = False
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTranslate.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle52
        Me.dgvTranslate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTranslate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmAAold, Me.clmAACurr})
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTranslate.DefaultCellStyle = DataGridViewCellStyle53
        Me.dgvTranslate.Location = New System.Drawing.Point(16, 18)
        Me.dgvTranslate.Name = "dgvTranslate"
        Me.dgvTranslate.RowHeadersVisible = False
        Me.dgvTranslate.RowTemplate.Height = 26
        Me.dgvTranslate.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTranslate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTranslate.Size = New System.Drawing.Size(342, 505)
        Me.dgvTranslate.TabIndex = 0
        'clmAAold
        Me.clmAAold.HeaderText = "Old (AF, BMS 4.32-34)"
        Me.clmAAold.Name = "clmAAold"
        Me.clmAAold.ReadOnly = True
        Me.clmAAold.Width = 160
        'clmAACurr
        Me.clmAACurr.HeaderText = "Current (BMS 4.35)"
        Me.clmAACurr.Name = "clmAACurr"
        Me.clmAACurr.ReadOnly = True
        Me.clmAACurr.Width = 160
        'lblPrevFile
        Me.lblPrevFile.AutoSize = True
        Me.lblPrevFile.Location = New System.Drawing.Point(94, 466)
        Me.lblPrevFile.Name = "lblPrevFile"
        Me.lblPrevFile.Size = New System.Drawing.Size(23, 13)
        Me.lblPrevFile.TabIndex = 54
        Me.lblPrevFile.Text = "File"
        'lblPrevFileVer
        Me.lblPrevFileVer.AutoSize = True
        Me.lblPrevFileVer.Location = New System.Drawing.Point(57, 488)
        Me.lblPrevFileVer.Name = "lblPrevFileVer"
        Me.lblPrevFileVer.Size = New System.Drawing.Size(60, 13)
        Me.lblPrevFileVer.TabIndex = 53
        Me.lblPrevFileVer.Text = "File version"
        'lblOutput
        Me.lblOutput.AutoSize = True
        Me.lblOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutput.Location = New System.Drawing.Point(542, 266)
        Me.lblOutput.Name = "lblOutput"
        Me.lblOutput.Size = New System.Drawing.Size(84, 29)
        Me.lblOutput.TabIndex = 52
        Me.lblOutput.Text = "Output"
        'lblNewVer
        Me.lblNewVer.AutoSize = True
        Me.lblNewVer.Location = New System.Drawing.Point(494, 330)
        Me.lblNewVer.Name = "lblNewVer"
        Me.lblNewVer.Size = New System.Drawing.Size(42, 13)
        Me.lblNewVer.TabIndex = 51
        Me.lblNewVer.Text = "Version"
        'lblNewVersion
        Me.lblNewVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewVersion.ForeColor = System.Drawing.Color.Black
        Me.lblNewVersion.Location = New System.Drawing.Point(540, 326)
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.Size = New System.Drawing.Size(300, 20)
        Me.lblNewVersion.TabIndex = 50
        Me.lblNewVersion.Text = "lblNewVersion"
        Me.lblNewVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPrevVer
        Me.lblPrevVer.AutoSize = True
        Me.lblPrevVer.Location = New System.Drawing.Point(73, 333)
        Me.lblPrevVer.Name = "lblPrevVer"
        Me.lblPrevVer.Size = New System.Drawing.Size(42, 13)
        Me.lblPrevVer.TabIndex = 49
        Me.lblPrevVer.Text = "Version"
        'lblPrevVersion
        Me.lblPrevVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrevVersion.ForeColor = System.Drawing.Color.Black
        Me.lblPrevVersion.Location = New System.Drawing.Point(118, 329)
        Me.lblPrevVersion.Name = "lblPrevVersion"
        Me.lblPrevVersion.Size = New System.Drawing.Size(300, 20)
        Me.lblPrevVersion.TabIndex = 48
        Me.lblPrevVersion.Text = "lblPrevVersion"
        Me.lblPrevVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPrevArrow
        Me.lblPrevArrow.AutoSize = True
        Me.lblPrevArrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevArrow.Location = New System.Drawing.Point(423, 334)
        Me.lblPrevArrow.Name = "lblPrevArrow"
        Me.lblPrevArrow.Size = New System.Drawing.Size(55, 29)
        Me.lblPrevArrow.TabIndex = 47
        Me.lblPrevArrow.Text = ">>>"
        'lblNewDb
        Me.lblNewDb.AutoSize = True
        Me.lblNewDb.Location = New System.Drawing.Point(486, 370)
        Me.lblNewDb.Name = "lblNewDb"
        Me.lblNewDb.Size = New System.Drawing.Size(53, 13)
        Me.lblNewDb.TabIndex = 46
        Me.lblNewDb.Text = "Database"
        'lblNewTheater
        Me.lblNewTheater.AutoSize = True
        Me.lblNewTheater.Location = New System.Drawing.Point(492, 350)
        Me.lblNewTheater.Name = "lblNewTheater"
        Me.lblNewTheater.Size = New System.Drawing.Size(44, 13)
        Me.lblNewTheater.TabIndex = 45
        Me.lblNewTheater.Text = "Theater"
        'lblNewF_Loc
        Me.lblNewF_Loc.AutoSize = True
        Me.lblNewF_Loc.Location = New System.Drawing.Point(476, 310)
        Me.lblNewF_Loc.Name = "lblNewF_Loc"
        Me.lblNewF_Loc.Size = New System.Drawing.Size(60, 13)
        Me.lblNewF_Loc.TabIndex = 44
        Me.lblNewF_Loc.Text = "Falcon Loc"
        'lblNewDatabase
        Me.lblNewDatabase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewDatabase.ForeColor = System.Drawing.Color.Black
        Me.lblNewDatabase.Location = New System.Drawing.Point(540, 366)
        Me.lblNewDatabase.Name = "lblNewDatabase"
        Me.lblNewDatabase.Size = New System.Drawing.Size(300, 20)
        Me.lblNewDatabase.TabIndex = 43
        Me.lblNewDatabase.Text = "lblNewDatabase"
        Me.lblNewDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblNewCurTheater
        Me.lblNewCurTheater.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewCurTheater.ForeColor = System.Drawing.Color.Black
        Me.lblNewCurTheater.Location = New System.Drawing.Point(540, 346)
        Me.lblNewCurTheater.Name = "lblNewCurTheater"
        Me.lblNewCurTheater.Size = New System.Drawing.Size(300, 20)
        Me.lblNewCurTheater.TabIndex = 42
        Me.lblNewCurTheater.Text = "lblNewCurTheater"
        Me.lblNewCurTheater.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblNewFalconLoc
        Me.lblNewFalconLoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewFalconLoc.ForeColor = System.Drawing.Color.Black
        Me.lblNewFalconLoc.Location = New System.Drawing.Point(540, 306)
        Me.lblNewFalconLoc.Name = "lblNewFalconLoc"
        Me.lblNewFalconLoc.Size = New System.Drawing.Size(300, 20)
        Me.lblNewFalconLoc.TabIndex = 41
        Me.lblNewFalconLoc.Text = "lblNewFalconLoc"
        Me.lblNewFalconLoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPrevDb
        Me.lblPrevDb.AutoSize = True
        Me.lblPrevDb.Location = New System.Drawing.Point(64, 373)
        Me.lblPrevDb.Name = "lblPrevDb"
        Me.lblPrevDb.Size = New System.Drawing.Size(53, 13)
        Me.lblPrevDb.TabIndex = 40
        Me.lblPrevDb.Text = "Database"
        'lblPrevTheater
        Me.lblPrevTheater.AutoSize = True
        Me.lblPrevTheater.Location = New System.Drawing.Point(73, 353)
        Me.lblPrevTheater.Name = "lblPrevTheater"
        Me.lblPrevTheater.Size = New System.Drawing.Size(44, 13)
        Me.lblPrevTheater.TabIndex = 39
        Me.lblPrevTheater.Text = "Theater"
        'lblPrevF_Loc
        Me.lblPrevF_Loc.AutoSize = True
        Me.lblPrevF_Loc.Location = New System.Drawing.Point(57, 313)
        Me.lblPrevF_Loc.Name = "lblPrevF_Loc"
        Me.lblPrevF_Loc.Size = New System.Drawing.Size(60, 13)
        Me.lblPrevF_Loc.TabIndex = 38
        Me.lblPrevF_Loc.Text = "Falcon Loc"
        'lblStep5Info
        Me.lblStep5Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep5Info.Location = New System.Drawing.Point(57, 543)
        Me.lblStep5Info.Name = "lblStep5Info"
        Me.lblStep5Info.Size = New System.Drawing.Size(783, 23)
        Me.lblStep5Info.TabIndex = 37
        Me.lblStep5Info.Text = "When the process is done the ""Save As"" function will pop-up automatically. "
        'lblStep5
        Me.lblStep5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep5.Location = New System.Drawing.Point(56, 518)
        Me.lblStep5.Name = "lblStep5"
        Me.lblStep5.Size = New System.Drawing.Size(80, 25)
        Me.lblStep5.TabIndex = 36
        Me.lblStep5.Text = "Step 5."
        'lblStep4
        Me.lblStep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep4.Location = New System.Drawing.Point(56, 400)
        Me.lblStep4.Name = "lblStep4"
        Me.lblStep4.Size = New System.Drawing.Size(80, 25)
        Me.lblStep4.TabIndex = 35
        Me.lblStep4.Text = "Step 4."
        'lblStep3
        Me.lblStep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep3.Location = New System.Drawing.Point(57, 174)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(80, 25)
        Me.lblStep3.TabIndex = 34
        Me.lblStep3.Text = "Step 3."
        'lblStep2Info
        Me.lblStep2Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep2Info.Location = New System.Drawing.Point(58, 130)
        Me.lblStep2Info.Name = "lblStep2Info"
        Me.lblStep2Info.Size = New System.Drawing.Size(782, 42)
        Me.lblStep2Info.TabIndex = 33
        Me.lblStep2Info.Text = "Check if MC is pointed to the ""new / latest"" version of BMS. This can be seen at " & _
            "the top of the program. If not, point MC to that install. (File -> Falcon BMS Lo" & _
            "cation)"
        'lblStep2
        Me.lblStep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep2.Location = New System.Drawing.Point(57, 105)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(80, 29)
        Me.lblStep2.TabIndex = 32
        Me.lblStep2.Text = "Step 2."
        'lblStep1Info
        Me.lblStep1Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep1Info.Location = New System.Drawing.Point(58, 61)
        Me.lblStep1Info.Name = "lblStep1Info"
        Me.lblStep1Info.Size = New System.Drawing.Size(782, 21)
        Me.lblStep1Info.TabIndex = 31
        Me.lblStep1Info.Text = "Make sure you have both Falcon installs on your computer and both have the same t" & _
            "heater active."
        'lblStep1
        Me.lblStep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep1.Location = New System.Drawing.Point(57, 36)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(80, 25)
        Me.lblStep1.TabIndex = 30
        Me.lblStep1.Text = "Step 1."
        'lblPrevFirstInfo
        Me.lblPrevFirstInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevFirstInfo.Location = New System.Drawing.Point(58, 12)
        Me.lblPrevFirstInfo.Name = "lblPrevFirstInfo"
        Me.lblPrevFirstInfo.Size = New System.Drawing.Size(757, 37)
        Me.lblPrevFirstInfo.TabIndex = 29
        Me.lblPrevFirstInfo.Text = "With this function you can convert a mission build with an earlier version of Fal" & _
            "con to the currect BMS version. Follow the steps below to complete the conversion" & _
            "."
    End Sub

End Class
End Namespace
