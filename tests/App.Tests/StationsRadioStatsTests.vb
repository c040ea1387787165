Imports System.Reflection
Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' The FLT Radio map and the tactics file written back and read again, the Stats tab's counts
''' (GO) on the stand-in mission, and the Mission Data slot a double click edits.
''' </summary>
Public Class StationsRadioStatsTests
    Inherits StandInInstallTest

    ''' <summary>Double clicks row nr of the Mission Data grid dgv, selected, while answer answers the dialogs it shows.</summary>
    Private Shared Sub DoubleClickRow(ByVal frm As fclsMain, ByVal dgv As DataGridView, ByVal nr As Integer, ByVal answer As Action(Of Form))
        ' The selection is cleared first so only row nr is selected when the handler runs,
        ' whatever the grid had selected before.
        dgv.ClearSelection()
        dgv.Rows(nr).Selected = True
        ' The click point comes from the row's display rectangle: 5 pixels in from the left and at
        ' half the height, so a row at Y 44 that is 22 high is clicked at Y 55. The rectangle is
        ' empty unless the row is displayed, which is why callers enlarge the grid first.
        Dim Rect As Drawing.Rectangle = dgv.GetRowDisplayRectangle(nr, False)
        ' The non-public handler is called by name with a left-button, two-click MouseEventArgs at
        ' that point, while answer handles each form the call opens.
        AnswerDialogs(answer, Sub() Run(frm, "dgvMissions_DoubleClick", dgv, New MouseEventArgs(MouseButtons.Left, 2, Rect.X + 5, Rect.Y + Rect.Height \ 2, 0)))
    End Sub

    <Fact>
    Public Sub RadioMap_MovedAndDeletedEntriesAndCommentsSurviveSaveAndReload()
        ' On entering the tab, the grid is expected to list the callsigns in column 1 as Enfield,
        ' Springfield, Uzi.
        OnStandInMain(m_Dir, Sub(frm)
                                 Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvFltComm")
                                 Run(frm, "tabFltComm_Enter", frm, EventArgs.Empty)
                                 Assert.Equal({"Enfield", "Springfield", "Uzi"}, dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
                                 ' Uzi in row 2 moves up one place, giving Enfield, Uzi,
                                 ' Springfield; deleting row 0 then removes Enfield and leaves
                                 ' Uzi, Springfield.
                                 dgv.CurrentCell = dgv(0, 2)
                                 Run(frm, "btnFltComMoveUp_Click", frm, EventArgs.Empty)
                                 dgv.CurrentCell = dgv(0, 0)
                                 Run(frm, "btnFltCommDelete_Click", frm, EventArgs.Empty)
                                 CloseMessages(Sub() Run(frm, "btnFltCommSave_Click", frm, EventArgs.Empty))
                                 ' Emptying FltRadio to length 0 makes the next tab entry read the
                                 ' saved file instead of keeping the edited array, so the asserts
                                 ' below check what was written.
                                 ReDim frm.FltRadio(-1)
                                 Run(frm, "tabFltComm_Enter", frm, EventArgs.Empty)
                                 Assert.Equal({"Uzi", "Springfield"}, frm.FltRadio.Select(Function(r) r.Callsign))
                                 ' Uzi's UHF and VHF, Springfield's VHF and the single comment
                                 ' line must all come back unchanged from the written file.
                                 Assert.Equal({"253000", "NONE"}, {frm.FltRadio(0).Uhf, frm.FltRadio(0).Vhf})
                                 Assert.Equal("138000", frm.FltRadio(1).Vhf)
                                 Assert.Equal({"# Flight radio map of the stand-in theater"}, frm.FltRadioComments)
                             End Sub)
    End Sub

    <Fact>
    Public Sub Tactics_ListedByDomainAndRoleAndAnEditThroughTheDialogSurvivesSaveAndReload()
        OnStandInMain(m_Dir, Sub(frm)
                                 ' Entering the tab sorts the tactics into four grids; one
                                 ' air-to-air and one naval tactic are expected, with dgvTacAG and
                                 ' dgvTacNoPlan empty.
                                 Run(frm, "tabTactics_Enter", frm, EventArgs.Empty)
                                 Assert.Equal({1, 0, 1, 0}, {"dgvTacAA", "dgvTacAG", "dgvTacNaval", "dgvTacNoPlan"}.Select(Function(n) Ctl(Of DataGridView)(frm, n).Rows.Count))
                                 Assert.Equal("Naval Patrol", CStr(Ctl(Of DataGridView)(frm, "dgvTacNaval")(2, 0).Value))
                                 ' Apply is expected to write priority, team and the changed
                                 ' action into dlg.thisTactic, which the test then copies into
                                 ' TacticTable(0) itself.
                                 Using dlg As New fclsTactics With {.thisTactic = frm.TacticTable(0)}
                                     dlg.Show()
                                     Ctl(Of NumericUpDown)(dlg, "numPriority").Value = 42
                                     Ctl(Of ComboBox)(dlg, "cboTeam").SelectedIndex = 1
                                     ' Grid indexing is (column, row), so this sets column 1 of
                                     ' the second action row, which the reload checks as
                                     ' actionList {1, 7}.
                                     Ctl(Of DataGridView)(dlg, "dgvTacAction")(1, 1).Value = "7"
                                     Ctl(Of Button)(dlg, "btnApply").PerformClick()
                                     frm.TacticTable(0) = dlg.thisTactic
                                 End Using
                                 CloseMessages(Sub() Run(frm, "btnSaveTac_Click", frm, EventArgs.Empty))
                                 ' TacticTable is emptied so the next tab entry must reread the
                                 ' saved file.
                                 ReDim frm.TacticTable(-1)
                                 Run(frm, "tabTactics_Enter", frm, EventArgs.Empty)
                                 Dim T As fclsMain.Tactic = frm.TacticTable(0)
                                 ' ID 19, domain 2, role 1 and fuel 50 come through unchanged from
                                 ' the file; team 1 comes from SelectedIndex 1 and priority 42
                                 ' from the edit.
                                 Assert.Equal({19, 1, 2, 1, 42, 50}, {T.ID, T.team, T.domainType, T.role, T.priority, T.fuel})
                                 Assert.Equal("Air Intercept", T.Name)
                                 Assert.Equal({1, 7}, T.actionList)
                                 ' The second tactic must survive the rewrite, so the file still
                                 ' holds two entries.
                                 Assert.Equal(2, frm.TacticTable.Length)
                             End Sub)
    End Sub

    ''' <summary>A team typed into the Team box (its text box, SelectedIndex stays -1) is the one applied.</summary>
    <Fact>
    Public Sub Tactics_TypedTeamIsTheOneApplied()
        ' A Tactic with team 1 and an empty action list is enough for the dialog to show and
        ' apply.
        Using dlg As New fclsTactics With {.thisTactic = New fclsMain.Tactic With {.team = 1, .actionList = {}}}
            dlg.Show()
            Dim cbo As ComboBox = Ctl(Of ComboBox)(dlg, "cboTeam")
            ' The combo's inner text box is reached through the non-public textbox_ctrl field and
            ' given the text directly, so SelectedIndex stays at -1, as it does when a user types.
            CType(GetType(ComboBox).GetField("textbox_ctrl", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(cbo), TextBox).Text = "Team 3"
            Ctl(Of Button)(dlg, "btnApply").PerformClick()
            ' Apply must take 3 from the typed text Team 3 rather than use the index -1.
            Assert.Equal(3, dlg.thisTactic.team)
        End Using
    End Sub

    ''' <summary>
    ''' Every unit gets three vehicles of its first slot (roster 3): each team's row counts its
    ''' units, three vehicles a unit, each aircraft also under its sub type's role, and the
    ''' vehicle type grids hold the same vehicles by team.
    ''' </summary>
    <Fact>
    Public Sub Stats_CountUnitsAndTheVehiclesOfTheirRostersByTeam()
        OnStandInMain(m_Dir, Sub(frm)
                                 ' Squadrons, battalions and task forces are gathered into one
                                 ' array with the empty slots skipped, so one loop can set every
                                 ' roster.
                                 Dim Units As BMSUtils.Unit() = frm.SquadronTable.Cast(Of BMSUtils.Unit)().Concat(frm.BattalionTable).Concat(frm.TaskForceTable).Where(Function(u) u IsNot Nothing).ToArray()
                                 For Each U As BMSUtils.Unit In Units
                                     ' With roster 3, each unit counts as three vehicles.
                                     U.roster = 3
                                 Next
                                 ' Squadron 0 gets roster 0, so its team's air total is not simply
                                 ' three times its units; the expected totals below sum each
                                 ' unit's own roster, so they still hold.
                                 frm.SquadronTable(0).roster = 0
                                 Run(frm, "btnStatGo_Click", frm, EventArgs.Empty)
                                 ' Each entry names a result grid, the table its units come from,
                                 ' the column of the unit count and the column of the vehicle
                                 ' total; the ground grid keeps these two columns further right,
                                 ' in columns 3 and 4.
                                 For Each Kind In {New With {.Grid = "dgvStatAir", .Units = frm.SquadronTable.Cast(Of BMSUtils.Unit)(), .Col = 1, .Total = 2},
                                                   New With {.Grid = "dgvStatGnd", .Units = frm.BattalionTable.Cast(Of BMSUtils.Unit)(), .Col = 3, .Total = 4},
                                                   New With {.Grid = "dgvStatSea", .Units = frm.TaskForceTable.Cast(Of BMSUtils.Unit)(), .Col = 1, .Total = 2}}
                                     Dim Rows As DataGridViewRow() = Ctl(Of DataGridView)(frm, Kind.Grid).Rows.Cast(Of DataGridViewRow)().ToArray()
                                     Dim Veh As DataGridView = Ctl(Of DataGridView)(frm, Kind.Grid & "VehType")
                                     For Each Row As DataGridViewRow In Rows
                                         ' Column 0 starts with the team number followed by a
                                         ' space, so a cell that starts with 2 and a space gives
                                         ' team 2.
                                         Dim Team As Integer = CInt(CStr(Row.Cells(0).Value).Split(" "c)(0))
                                         ' Own is the units whose owner maps to this row's team
                                         ' through GetTeamNr.
                                         Dim Own As BMSUtils.Unit() = Kind.Units.Where(Function(u) u IsNot Nothing AndAlso frm.GetTeamNr(u.owner) = Team).ToArray()
                                         Assert.Equal(Own.Length, CInt(Row.Cells(Kind.Col).Value))
                                         ' The expected total is the sum of the rosters: for
                                         ' example, four units of roster 3 and one of roster 0
                                         ' give 12.
                                         Dim Vehicles As Integer = Own.Sum(Function(u) u.roster)
                                         Assert.Equal(Vehicles, CInt(Row.Cells(Kind.Total).Value))
                                         ' In the vehicle type grid, team t's column is 2 + t, so
                                         ' team 0 is column 2; summing that column over all
                                         ' vehicle rows must give the same total.
                                         Assert.Equal(Vehicles, Veh.Rows.Cast(Of DataGridViewRow)().Sum(Function(r) CInt(r.Cells(2 + Team).Value)))
                                     Next
                                     ' The team rows' unit counts must add up to the number of
                                     ' non-empty units of that kind, so no unit is left out.
                                     Assert.Equal(Kind.Units.Count(Function(u) u IsNot Nothing), Rows.Sum(Function(r) CInt(r.Cells(Kind.Col).Value)))
                                 Next
                                 For Each Row As DataGridViewRow In Ctl(Of DataGridView)(frm, "dgvStatAir").Rows
                                     ' Enumerable.Range(3, 16) is columns 3 to 18; for each air
                                     ' row, those role columns must add up to the total in column
                                     ' 2.
                                     Assert.Equal(CInt(Row.Cells(2).Value), Enumerable.Range(3, 16).Sum(Function(c) CInt(Row.Cells(c).Value)))
                                 Next
                             End Sub)
    End Sub

    ''' <summary>
    ''' The file lists only BARCAP, so its position (0) is not its slot; a double click on BARCAP's
    ''' row edits and saves BARCAP, its Mis Alt Low included.
    ''' </summary>
    <Fact>
    Public Sub MissionData_DoubleClickedRowIsTheSlotEditedAndSaved()
        OnStandInMain(m_Dir, Sub(frm)
                                 ' The file is replaced by one team entry, Num -1, holding only
                                 ' BARCAP with loiter time 30, so BARCAP is the file's first entry
                                 ' although its slot is another.
                                 Dim fName As String = frm.campaigndir & "MissionData.xml"
                                 File.WriteAllText(fName, "<MissionData><Team Num=""-1""><AMIS_BARCAP><LoiterTime>30</LoiterTime></AMIS_BARCAP></Team></MissionData>")
                                 Run(frm, "LoadMissionData", fName)
                                 ' AmisInteger gives BARCAP's slot for the version in MinorPart
                                 ' and Build; it must not be 0, or a row position and a slot could
                                 ' not be told apart.
                                 Dim Slot As Integer = BMSUtils.CampLib.AmisInteger("AMIS_BARCAP", frm.MinorPart, frm.Build)
                                 Assert.NotEqual(0, Slot)
                                 Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvMissionData")
                                 ' A 2000-pixel grid with its control created keeps row Slot
                                 ' displayed, so GetRowDisplayRectangle gives a real rectangle to
                                 ' click.
                                 dgv.Height = 2000
                                 dgv.CreateControl()
                                 ' Scrolling to row 0 keeps the grid's display at the top, where
                                 ' the row rectangle is taken.
                                 dgv.FirstDisplayedScrollingRowIndex = 0
                                 ' Shown holds the slot of the first mission data dialog; -1 means
                                 ' no such dialog has appeared yet.
                                 Dim Shown As Integer = -1
                                 DoubleClickRow(frm, dgv, Slot, Sub(d)
                                                                    Dim md As fclsMissionDataXml = TryCast(d, fclsMissionDataXml)
                                                                    ' Any other form, and any later mission data dialog,
                                                                    ' is closed so nothing blocks; only the first
                                                                    ' mission data dialog is edited.
                                                                    If md Is Nothing OrElse Shown <> -1 Then
                                                                        d.Close()
                                                                        Exit Sub
                                                                    End If
                                                                    Shown = md.ThisAmis
                                                                    ' 1500 entered here is read back as 15, so the
                                                                    ' dialog value is 100 times the stored one.
                                                                    Ctl(Of NumericUpDown)(md, "numMisAltLow").Value = 1500
                                                                    Ctl(Of Button)(md, "btnSave").PerformClick()
                                                                End Sub)
                                 Assert.Equal(Slot, Shown)
                                 ' ReadMissionData rereads the file into arrMissionData and
                                 ' returns True on success; Data(8) is where the test expects the
                                 ' Num -1 team's values.
                                 Assert.True(CBool(Run(frm, "ReadMissionData", fName)))
                                 Dim Data As fclsMain.MissionDataTeams() = Fld(Of fclsMain.MissionDataTeams())(frm, "arrMissionData")
                                 ' Loiter time 30 must survive next to the edited altitude, so the
                                 ' save keeps fields the dialog did not change.
                                 Assert.Equal({30, 15}, {CInt(Data(8).MissionData(Slot).loiterTime), CInt(Data(8).MissionData(Slot).misAltLowProfile)})
                             End Sub)
    End Sub

    ''' <summary>
    ''' Flags stored as hex (0x10: bit 4) show bit 4; a click that adds bit 0 saves 17.
    ''' </summary>
    <Fact>
    Public Sub MissionData_HexFlagsAreEditedAsHex()
        OnStandInMain(m_Dir, Sub(frm)
                                 Dim fName As String = frm.campaigndir & "MissionData.xml"
                                 ' The flags are written as a hex literal, not as a decimal, so
                                 ' the dialog must parse hex to show the bit.
                                 File.WriteAllText(fName, "<MissionData><Team Num=""-1""><AMIS_BARCAP><Flags>0x10</Flags></AMIS_BARCAP></Team></MissionData>")
                                 Run(frm, "LoadMissionData", fName)
                                 Dim Slot As Integer = BMSUtils.CampLib.AmisInteger("AMIS_BARCAP", frm.MinorPart, frm.Build)
                                 Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvMissionData")
                                 dgv.Height = 2000
                                 dgv.CreateControl()
                                 dgv.FirstDisplayedScrollingRowIndex = 0
                                 DoubleClickRow(frm, dgv, Slot, Sub(d)
                                                                    If TypeOf d IsNot fclsMissionDataXml Then
                                                                        d.Close()
                                                                        Exit Sub
                                                                    End If
                                                                    ' Setting Checked in code raises no Click event, so
                                                                    ' chbBit_24_Click is run by name afterwards for the
                                                                    ' flags to be recomputed from the boxes.
                                                                    Ctl(Of CheckBox)(d, "chbBit_0").Checked = True
                                                                    Run(d, "chbBit_24_Click", d, EventArgs.Empty)
                                                                    Ctl(Of Button)(d, "btnSave").PerformClick()
                                                                End Sub)
                                 Assert.True(CBool(Run(frm, "ReadMissionData", fName)))
                                 Dim Data As fclsMain.MissionDataTeams() = Fld(Of fclsMain.MissionDataTeams())(frm, "arrMissionData")
                                 ' Bit 4 plus bit 0 is 16 + 1 = 17, stored back as the decimal
                                 ' string 17, not as hex.
                                 Assert.Equal("17", Data(8).MissionData(Slot).flags)
                             End Sub)
    End Sub

    ''' <summary>
    ''' A focus return to the Station ILS tab keeps the row clicked: Move Up and Delete act on it,
    ''' Move Up on the top row changes nothing.
    ''' </summary>
    <Fact>
    Public Sub Stations_MoveAndDeleteActOnTheClickedRow()
        OnStandInMain(m_Dir, Sub(frm)
                                 Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvStationsNew")
                                 ' The tab is entered, row 1 is made current, and the tab is
                                 ' entered again, as a focus return would do; the moves below
                                 ' require that the second entry keep row 1.
                                 Run(frm, "tabStationIls_Enter", frm, EventArgs.Empty)
                                 dgv.CurrentCell = dgv(0, 1)
                                 Run(frm, "tabStationIls_Enter", frm, EventArgs.Empty)
                                 ' The first Move Up takes row 1 to the top, so CampIds 4, 5
                                 ' become 5, 4; the second acts on the top row and must change
                                 ' nothing.
                                 Run(frm, "btnMoveStationUp_Click", frm, EventArgs.Empty)
                                 Run(frm, "btnMoveStationUp_Click", frm, EventArgs.Empty)
                                 Assert.Equal({5, 4}, frm.StationIls.Select(Function(s) s.CampId))
                                 ' Row 1, now CampId 4, is made current and the tab is re-entered
                                 ' before Delete, which must remove only that row.
                                 dgv.CurrentCell = dgv(0, 1)
                                 Run(frm, "tabStationIls_Enter", frm, EventArgs.Empty)
                                 Run(frm, "btnDeleteStation_Click", frm, EventArgs.Empty)
                                 Assert.Equal({5}, frm.StationIls.Select(Function(s) s.CampId))
                             End Sub)
    End Sub

    ''' <summary>
    ''' Sorted by Loiter Time (descending), BARCAP is the top row; a double click on it edits and
    ''' saves BARCAP's slot, not slot 0.
    ''' </summary>
    <Fact>
    Public Sub MissionData_SortedGridEditsTheRowsOwnSlot()
        OnStandInMain(m_Dir, Sub(frm)
                                 Dim fName As String = frm.campaigndir & "MissionData.xml"
                                 ' The file on disk is loaded as it is; the sort below relies on
                                 ' BARCAP having the longest loiter time in it.
                                 Run(frm, "LoadMissionData", fName)
                                 Dim Slot As Integer = BMSUtils.CampLib.AmisInteger("AMIS_BARCAP", frm.MinorPart, frm.Build)
                                 Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvMissionData")
                                 dgv.Height = 2000
                                 dgv.CreateControl()
                                 ' Sorting reorders only the grid rows, so after a descending sort
                                 ' on LoiterTime, row 0 is BARCAP whatever its slot.
                                 dgv.Sort(dgv.Columns("LoiterTime"), System.ComponentModel.ListSortDirection.Descending)
                                 DoubleClickRow(frm, dgv, 0, Sub(d)
                                                                    ' Loiter time 45 is entered and saved in the dialog
                                                                    ' opened from the top row.
                                                                    Ctl(Of NumericUpDown)(d, "numLoiterTime").Value = 45
                                                                    Ctl(Of Button)(d, "btnSave").PerformClick()
                                                                End Sub)
                                 Assert.True(CBool(Run(frm, "ReadMissionData", fName)))
                                 Dim Data As fclsMain.MissionDataTeams() = Fld(Of fclsMain.MissionDataTeams())(frm, "arrMissionData")
                                 ' BARCAP's slot must hold 45 and slot 0 must keep 0, so the edit
                                 ' went to the row's own slot and not to its display index.
                                 Assert.Equal({45, 0}, {CInt(Data(8).MissionData(Slot).loiterTime), CInt(Data(8).MissionData(0).loiterTime)})
                             End Sub)
    End Sub

    ''' <summary>
    ''' Opens the station dialog on the stand-in airbase (CampId 4), its runway copied as a
    ''' second one (Prio 1): true headings hdg in header order, that is slots 2, 1, 4 and 3.
    ''' </summary>
    Private Shared Function ShowStation(ByVal frm As fclsMain, ByVal hdg As Short()) As fclsStation
        ' Entering the tab fills StationIls and the header entries the dialog is given.
        Run(frm, "tabStationIls_Enter", frm, EventArgs.Empty)
        ' Concatenating the header entries with themselves makes entries 3 to 5 repeat entries 0
        ' to 2, as a second runway.
        Dim Hdr As BMSUtils.F4Structs.PtHeaderDataType() = frm.PtHeaderDataEntries.Concat(frm.PtHeaderDataEntries).ToArray()
        For i As Integer = 3 To 5
            ' The repeats get runway number 1 and are chained 3 to 4 to 5, with 0 ending the
            ' chain; header 2 is then pointed at 3, so the first runway's chain leads into the
            ' copy.
            Hdr(i).runwayNum = 1
            Hdr(i).nextHeader = CShort(If(i = 5, 0, i + 1))
        Next
        Hdr(2).nextHeader = 3
        ' The four headings go into headers 0, 1, 3 and 4, in the order given in hdg.
        Hdr(0).data = hdg(0) : Hdr(1).data = hdg(1) : Hdr(3).data = hdg(2) : Hdr(4).data = hdg(3)
        ' The dialog gets the main window's tables and the edited header array Hdr.
        Dim dlg As New fclsStation With {.Nr = -1, .CampId = 4, .StatlionsIls = frm.StationIls, .classTableEntries = frm.classTableEntries,
                                         .ObjectDataEntries = frm.ObjectDataEntries, .PtDataEntriesExtended = frm.PtDataEntriesExtended,
                                         .PtHeaderDataEntries = Hdr, .ObjectiveTable = frm.ObjectiveTable}
        dlg.Show()
        Return dlg
    End Function

    ''' <summary>
    ''' The two ends of a runway land from their own touch-down points (LDA 10799 and 11014 ft):
    ''' each slot's LDA shows under that slot, on both runways.
    ''' </summary>
    <Fact>
    Public Sub Stations_EachRunwaySlotShowsItsOwnLda()
        OnStandInMain(m_Dir, Sub(frm)
                                 ' Headings 45 and 225 are the two ends of one runway, repeated
                                 ' for the copy.
                                 Using dlg As fclsStation = ShowStation(frm, {45, 225, 45, 225})
                                     ' Each LDA label is split at spaces and apostrophes, and its
                                     ' second piece, the number, is compared.
                                     Assert.Equal({"10799", "11014", "10799", "11014"}, {"lblLda1", "lblLda2", "lblLda3", "lblLda4"}.Select(Function(n) Ctl(Of Label)(dlg, n).Text.Split(" '".ToCharArray())(1)))
                                 End Using
                             End Sub)
    End Sub

    ''' <summary>
    ''' Without a magnetic variation the runway names (from the magnetic heading in this
    ''' version) come from the true headings, and crossing runways (10 and 100) are not parallel.
    ''' </summary>
    <Fact>
    Public Sub Stations_WithoutMagVarRunwayNamesAndParallelTestUseTheTrueHeadings()
        OnStandInMain(m_Dir, Sub(frm)
                                 frm.blnGotMagVar = False
                                 frm.MinorPart = 37
                                 frm.Build = 24571
                                 ' By the slot order 2, 1, 4, 3, slot 1 gets 10 and slot 2 gets
                                 ' 190, named 01 and 19; slot 3 gets 100 and slot 4 gets 280,
                                 ' named 10 and 28. The two runways are 90 degrees apart.
                                 Using dlg As fclsStation = ShowStation(frm, {190, 10, 280, 100})
                                     Assert.Equal({"01", "19", "10", "28"}, {"lblRwy1", "lblRwy2", "lblRwy3", "lblRwy4"}.Select(Function(n) Ctl(Of Label)(dlg, n).Text))
                                     Assert.StartsWith("Rwy diff: 90 deg - > Separate", Ctl(Of Label)(dlg, "lblParallelRwy").Text)
                                 End Using
                             End Sub)
    End Sub

    ''' <summary>
    ''' A variation of 8 degrees east on a true heading of 3 gives the magnetic heading 355.0 and
    ''' runway 36.
    ''' </summary>
    <Fact>
    Public Sub Stations_MagneticHeadingBelowZeroWrapsTo360()
        OnStandInMain(m_Dir, Sub(frm)
                                 frm.blnGotMagVar = True
                                 ' MagVar is a 1 by 1 grid holding an 8-degree east variation.
                                 frm.MagVar = New Single(,) {{8}}
                                 frm.MinorPart = 37
                                 frm.Build = 24571
                                 ' Slot 2 gets the true heading 3: 3 - 8 = -5, which wraps by
                                 ' adding 360 to 355.0, and 355 / 10 = 35.5 is named runway 36.
                                 Using dlg As fclsStation = ShowStation(frm, {3, 183, 3, 183})
                                     Assert.Contains("True Hdg: 3.0" & ChrW(176) & " - Mag Hdg 355.0", Ctl(Of Label)(dlg, "lblRwyHdg2").Text)
                                     Assert.Equal("36", Ctl(Of Label)(dlg, "lblRwy2").Text)
                                 End Using
                             End Sub)
    End Sub

End Class
