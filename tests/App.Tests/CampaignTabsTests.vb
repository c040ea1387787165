Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' The Events, POL / PAK, CAMO/Skin tabs and the occupation map on the stand-in install's
''' te_new.tac (stubs/FakeInstall): the camo file through fclsAddCamo, Save and Reload, a primary
''' objective's priority through fclsPolitical and SaveTE, and painting the occupation map. The
''' dialogs read the default main form, so the tests that open one run on it.
''' </summary>
Public Class CampaignTabsTests
    Inherits StandInInstallTest

    ''' <summary>Calls the handler name of frm as the control sender (by name) raises it.</summary>
    Private Shared Sub Handler(ByVal frm As fclsMain, ByVal name As String, ByVal sender As String, ByVal e As EventArgs)
        ' Handler looks up the sender control by name and passes it to Run, so the handler gets
        ' the same sender a real click would give. The btnCamoAdd_Click calls below pass
        ' btnCamoAdd or btnCamoEdit to that one handler, and the edit sender makes it change the
        ' selected row.
        Run(frm, name, Ctl(Of Object)(frm, sender), e)
    End Sub

    <Fact>
    Public Sub OpenMission_ListsTheEventThePrimaryObjectiveAndTheCamoAndSkinEntries()
        ' OpenStandIn loads the file and fills every tab's grids and the map picture, so all of
        ' these checks read the form straight after the load.
        Using frm As fclsMain = OpenStandIn(m_Dir)
            Assert.Equal(1, Ctl(Of DataGridView)(frm, "dgvEvents").Rows.Count)
            Dim pol As DataGridView = Ctl(Of DataGridView)(frm, "dgvPolitical")
            Assert.Equal(1, pol.Rows.Count)
            ' The bridge, held by Red (2), whose priority for Red is 60.
            Assert.Equal("60", CStr(pol.Rows(0).Cells(3).Value))
            Assert.Equal("Red", CStr(pol.Rows(0).Cells(5).Value))
            Assert.Equal("Blue", CStr(Ctl(Of DataGridView)(frm, "dgvCamo").Rows(0).Cells(1).Value))
            Assert.Equal("MiG-29", CStr(Ctl(Of DataGridView)(frm, "dgvSkin").Rows(0).Cells(4).Value))
            Assert.NotNull(Ctl(Of PictureBox)(frm, "picCampMap").BackgroundImage)
            Assert.Equal("14506", Ctl(Of TextBox)(frm, "txtCampMap").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CamoEntry_AddedAndEditedThroughTheDialog_IsSavedAndReloaded()
        OnStandInMain(m_Dir, Sub(frm)
                                 ' AnswerDialogs takes the dialog filler first and the triggering
                                 ' action second; the filler runs once the modal dialog is shown
                                 ' and presses OK, so the handler's ShowDialog returns inside the
                                 ' action.
                                 AnswerDialogs(Of fclsAddCamo)(Sub(dlg)
                                                                   Ctl(Of TextBox)(dlg, "txtSquadron").Text = "57"
                                                                   dlg.Sq = 57
                                                                   Ctl(Of NumericUpDown)(dlg, "numSkinSet").Value = 3
                                                                   ' Country item 2 is saved as team 2, which the grid
                                                                   ' shows as "Red" after the reload.
                                                                   Ctl(Of ComboBox)(dlg, "cboCountry").SelectedIndex = 2
                                                                   Ctl(Of Button)(dlg, "btnOk").PerformClick()
                                                               End Sub,
                                                               Sub() Handler(frm, "btnCamoAdd_Click", "btnCamoAdd", EventArgs.Empty))
                                 Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvCamo")
                                 ' Row 1 is the entry just added after the file's own one, and the
                                 ' edit sender works on the current row.
                                 dgv.CurrentCell = dgv.Rows(1).Cells(0)
                                 AnswerDialogs(Of fclsAddCamo)(Sub(dlg)
                                                                   ' Only the skin set changes here; the squadron 57
                                                                   ' and team 2 set on adding stay as they were.
                                                                   Ctl(Of NumericUpDown)(dlg, "numSkinSet").Value = 4
                                                                   Ctl(Of Button)(dlg, "btnOk").PerformClick()
                                                               End Sub,
                                                               Sub() Handler(frm, "btnCamoAdd_Click", "btnCamoEdit", EventArgs.Empty))
                                 ' CloseMessages dismisses the message box the save shows, which
                                 ' would otherwise block the test.
                                 CloseMessages(Sub() Handler(frm, "btnCamoSave_Click", "btnCamoSave", EventArgs.Empty))
                                 ' Emptying SqTexSets before the reload makes the checks prove the
                                 ' values came back from the saved file and not from memory.
                                 frm.SqTexSets = {}
                                 Handler(frm, "btnReloadCamo_Click", "btnReloadCamo", EventArgs.Empty)

                                 ' Two entries: the file's own squadron 35 first, then the added
                                 ' one.
                                 Assert.Equal(2, frm.SqTexSets.Length)
                                 Assert.Equal(35, frm.SqTexSets(0).sq)
                                 ' The added entry keeps -1 for SubType and Specific, the same
                                 ' values the skin test gives to "No Specific".
                                 Assert.Equal({2, 57, 4, -1, -1}, {frm.SqTexSets(1).team, frm.SqTexSets(1).sq, frm.SqTexSets(1).tex, frm.SqTexSets(1).SubType, frm.SqTexSets(1).Specific})
                                 ' The reload also reads the file's comment line back into
                                 ' txtCamoComments.
                                 Assert.Equal("# Squadron skins of the stand-in theater", Ctl(Of TextBox)(frm, "txtCamoComments").Text)
                                 Assert.Equal("Red", CStr(dgv.Rows(1).Cells(1).Value))
                             End Sub)
    End Sub

    <Fact>
    Public Sub SkinEntry_SetBackToNoSpecific_TakesAnyAircraft()
        OnStandInMain(m_Dir, Sub(frm)
                                 Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvSkin")
                                 ' The edit sender works on the current row, so the row is
                                 ' selected first.
                                 dgv.CurrentCell = dgv.Rows(0).Cells(0)
                                 ' A build that offers the aircraft: the entry's MiG-29 is preselected, "No Specific" is item 0.
                                 frm.MinorPart = 34
                                 frm.Build = 17716
                                 AnswerDialogs(Of fclsAddCamo)(Sub(dlg)
                                                                   ' Item 0 picks "No Specific", replacing the
                                                                   ' preselected MiG-29.
                                                                   Ctl(Of ComboBox)(dlg, "cboAircraft").SelectedIndex = 0
                                                                   Ctl(Of Button)(dlg, "btnOk").PerformClick()
                                                               End Sub,
                                                               Sub() Handler(frm, "btnSkinAdd_Click", "btnSkinEdit", EventArgs.Empty))

                                 ' Both values fall back to -1 in MissionSqTexSets, the list
                                 ' behind dgvSkin, which is separate from the camo tab's
                                 ' SqTexSets.
                                 Assert.Equal({-1, -1}, {frm.MissionSqTexSets(0).SubType, frm.MissionSqTexSets(0).Specific})
                                 Assert.Equal("No Specific", CStr(dgv.Rows(0).Cells(4).Value))
                             End Sub)
    End Sub

    <Fact>
    Public Sub PolPriority_ChangedThroughFclsPolitical_IsKeptThroughSave()
        ' The save goes to a copy, so the reopened form reads this test's result while the opened
        ' file is left as it was.
        Dim strCopy As String = m_Dir & "\copy.tac"
        OnStandInMain(m_Dir, Sub(frm)
                                 AnswerDialogs(Of fclsPolitical)(Sub(dlg)
                                                                     ' trbTeam2 holds team 2's priority: 30 replaces the
                                                                     ' 60 read from the file.
                                                                     Ctl(Of TrackBar)(dlg, "trbTeam2").Value = 30
                                                                     Ctl(Of Button)(dlg, "btnApply").PerformClick()
                                                                 End Sub,
                                                                 Sub() Handler(frm, "dgvPolitical_CellDoubleClick", "dgvPolitical", New DataGridViewCellEventArgs(0, 0)))
                                 ' Cell 3 shows the new priority before anything is saved.
                                 Assert.Equal("30", CStr(Ctl(Of DataGridView)(frm, "dgvPolitical").Rows(0).Cells(3).Value))
                                 ' SaveFile redirects SaveTE to the copy.
                                 frm.SaveFile = strCopy
                                 CloseMessages(Sub() frm.SaveTE())
                             End Sub)
        Using frm2 As fclsMain = OpenStandIn(m_Dir, strFile:=strCopy)
            ' priority holds one Short per team starting at index 0. Indexes 0 and 1 keep the
            ' file's -1 and 80, and index 2 is the 30 set through the dialog.
            Assert.Equal({-1S, 80S, 30S}, frm2.PoliticalTable(0).priority.Take(3).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub PaintOnCampMap_WritesTheTeamIntoTheCellsNibble()
        Using frm As fclsMain = OpenStandIn(m_Dir)
            ' Team item 2 is Red (2), and brush item 0 paints a single cell, as the count of
            ' nonzero bytes below shows.
            Ctl(Of ComboBox)(frm, "cboPaintTeam").SelectedIndex = 2
            Ctl(Of ComboBox)(frm, "cboBrush").SelectedIndex = 0
            Ctl(Of CheckBox)(frm, "chbCampMapWater").Checked = False
            ' A picture of 1024 x 1024 px shows the 1024 km theater at a px a km: pixel (242, 238)
            ' is km (242, 786), the cell of 6 km in column 40 and row 131 of 170 columns: cell
            ' 22310, the low nibble of byte 11155.
            Ctl(Of PictureBox)(frm, "picCampMap").Size = New Drawing.Size(1024, 1024)
            ' The y axis runs upward: km 1024 - 238 = 786. Then 786 \ 6 = 131, 242 \ 6 = 40, and
            ' 131 * 170 + 40 = 22310. That cell is even, so it sits in the low nibble of byte
            ' 22310 \ 2 = 11155.
            Handler(frm, "picCampMap_MouseClick", "picCampMap", New MouseEventArgs(MouseButtons.Left, 1, 242, 238, 0))
            Assert.Equal(2, CInt(frm.CampaignTable(0).CampMap(11155)))
            ' No other byte of CampMap changes, so the brush wrote exactly one cell.
            Assert.Equal(1, frm.CampaignTable(0).CampMap.Count(Function(b) b <> 0))
            ' Pixel (248, 238) is km (248, 786), cell 22311: Blue (1) goes into the high nibble of
            ' the same byte, which keeps Red in the low one.
            Ctl(Of ComboBox)(frm, "cboPaintTeam").SelectedIndex = 1
            ' 248 \ 6 = 41 gives cell 22311. It is odd, so it takes the high nibble of byte 22311
            ' \ 2 = 11155.
            Handler(frm, "picCampMap_MouseClick", "picCampMap", New MouseEventArgs(MouseButtons.Left, 1, 248, 238, 0))
            ' &H12 is Blue (1) in the high nibble and Red (2) still in the low one.
            Assert.Equal(&H12, CInt(frm.CampaignTable(0).CampMap(11155)))
        End Using
    End Sub

    <Fact>
    Public Sub PaintOnCampMap_WritesTheCellUnderTheClickOnAStretchedPicture()
        Using frm As fclsMain = OpenStandIn(m_Dir)
            Ctl(Of ComboBox)(frm, "cboPaintTeam").SelectedIndex = 2
            Ctl(Of ComboBox)(frm, "cboBrush").SelectedIndex = 0
            Ctl(Of CheckBox)(frm, "chbCampMapWater").Checked = False
            ' The theater is stretched over 1024 x 512 px: pixel (238, 119) is km (238, 786). Km 238
            ' lies in column 39 (km 234 to 239), not 40: cell 22309, the high nibble of byte 11154.
            Ctl(Of PictureBox)(frm, "picCampMap").Size = New Drawing.Size(1024, 512)
            ' Across, 1024 px cover 1024 km, so x stays 238. Down, 512 px cover 1024 km, so y is
            ' 1024 - 119 * 2 = 786. Then 238 \ 6 = 39 gives cell 131 * 170 + 39 = 22309. That cell
            ' is odd, so it takes the high nibble of byte 11154.
            Handler(frm, "picCampMap_MouseClick", "picCampMap", New MouseEventArgs(MouseButtons.Left, 1, 238, 119, 0))
            ' &H20 is Red (2) shifted into the high nibble; the low nibble stays 0.
            Assert.Equal(&H20, CInt(frm.CampaignTable(0).CampMap(11154)))
        End Using
    End Sub

    <Fact>
    Public Sub ApplyChange_WithNoTeamSelected_LeavesTheTeamValues()
        Using frm As fclsMain = OpenStandIn(m_Dir)
            ' SelectedIndex -1 leaves no team to apply the typed values to, and CloseMessages
            ' dismisses any message the handler shows.
            Ctl(Of ComboBox)(frm, "cboTeam").SelectedIndex = -1
            Ctl(Of TextBox)(frm, "txtNrAc").Text = "9"
            Ctl(Of TextBox)(frm, "txtMotto").Text = "typed"
            CloseMessages(Sub() Handler(frm, "btnApplyChange_Click", "btnApplyChange", EventArgs.Empty))
            ' Neither the aircraft count 9 nor the typed motto may reach any team's entries.
            Assert.DoesNotContain(9, frm.CampaignTable(0).TE_number_aircraft)
            Assert.DoesNotContain("typed", frm.TeamBasicInfoTable.Select(Function(t) t.teamMotto))
        End Using
    End Sub

End Class
