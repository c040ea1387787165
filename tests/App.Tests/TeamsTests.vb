Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' Teams and campaign settings through fclsMain: applying a team's boxes, adding a team through
''' fclsAddTeam and deleting one, the time shift, and the team rules (alliance, numbering). Each
''' test puts a small mission of three teams into a main window; they run under xvfb-run.
''' </summary>
Public Class TeamsTests

    ''' <summary>
    ''' Team nr gets id 10 + nr, who and cteam equal to nr, membership only in itself, and both flag
    ''' and color set to flag; team 2, for example, gets id 12.
    ''' </summary>
    Private Shared Function NewTeam(ByVal nr As Integer, ByVal name As String, ByVal flag As Byte) As BMSUtils.Team
        Dim t As New BMSUtils.Team()
        t.id.num_ = CUInt(10 + nr)
        t.who = CByte(nr)
        t.cteam = CByte(nr)
        t.member(nr) = 1
        t.name = name
        t.teamFlag = flag
        t.teamColor = flag
        Return t
    End Function

    ''' <summary>A main window with teams Red (0), Blue (1) and Green (2, of Blue's team), shown on the Teams tab.</summary>
    Private Shared Function NewMain() As fclsMain
        ' The default instance, the one the dialogs (fclsAddTeam) read as fclsMain.
        Dim frm As fclsMain = DefaultMain
        ' Green is put into Blue's team through cteam 1; Red's stance towards Blue is 4 and Blue's
        ' towards Green is 1, the values the stance and alliance tests read.
        frm.TeamTable = {NewTeam(0, "Red", 0), NewTeam(1, "Blue", 1), NewTeam(2, "Green", 2)}
        frm.TeamTable(2).cteam = 1
        frm.TeamTable(0).stance(1) = 4
        frm.TeamTable(1).stance(2) = 1
        ' Each kind of tasking manager has one entry per team, so adding or deleting a team can be
        ' checked through the array lengths.
        frm.airTaskingManagers = {New BMSUtils.AirTaskingManager, New BMSUtils.AirTaskingManager, New BMSUtils.AirTaskingManager}
        frm.groundTaskingManagers = {New BMSUtils.GroundTaskingManager, New BMSUtils.GroundTaskingManager, New BMSUtils.GroundTaskingManager}
        frm.navalTaskingManagers = {New BMSUtils.NavalTaskingManager, New BMSUtils.NavalTaskingManager, New BMSUtils.NavalTaskingManager}
        ' TeamBasicInfoTable has 8 entries, 0 to 7, whatever the number of teams.
        frm.TeamBasicInfoTable = New BMSUtils.F4Structs.TeamBasicInfo(7) {}
        ' Marking a mission as loaded and calling FillTeams put the tables into the Teams tab's
        ' boxes, which the tests then edit.
        frm.blnMissionLoaded = True
        frm.FillTeams()
        Return frm
    End Function

    ''' <summary>Answers the next dialog: fclsAddTeam gets the name and OK, a message box Yes.</summary>
    Private Shared Sub AnswerDialog(ByVal strName As String)
        ' This Windows Forms timer ticks every 50 ms on the UI thread, so it runs while the next
        ' modal dialog pumps messages; it stops after answering one form.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     ' fclsAddTeam gets the name and OK; any other modal form is
                                     ' answered by setting DialogResult to Yes, which closes it.
                                     If TypeOf f Is fclsAddTeam Then
                                         Ctl(Of TextBox)(f, "txtName").Text = strName
                                         Ctl(Of Button)(f, "btnOk").PerformClick()
                                         tmr.Stop()
                                         Exit For
                                     ElseIf f.Modal Then
                                         f.DialogResult = DialogResult.Yes
                                         tmr.Stop()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    <Fact>
    Public Sub ApplyTeams_NameAndStanceGoIntoTheTeamTables()
        Using frm As fclsMain = NewMain()
            ' Blue, index 1, is chosen in the country box and renamed, and its stance towards team
            ' 0 is set to index 5.
            Ctl(Of ComboBox)(frm, "cboCountry").SelectedIndex = 1
            Ctl(Of TextBox)(frm, "txtCountry").Text = "Navy Blue"
            Ctl(Of ComboBox)(frm, "cboStanceT0").SelectedIndex = 5

            ' ApplyTeams is expected to write the new name into TeamTable, TeamBasicInfoTable and
            ' the combo item, and to leave Red's stance towards Blue at 4.
            frm.ApplyTeams()

            Assert.Equal("Navy Blue", BMSUtils.CampLib.FixName(frm.TeamTable(1).name))
            Assert.Equal(5S, frm.TeamTable(1).stance(0))
            Assert.Equal("Navy Blue", frm.TeamBasicInfoTable(1).teamName)
            Assert.Equal("Navy Blue", Ctl(Of ComboBox)(frm, "cboCountry").Items(1))
            Assert.Equal(4S, frm.TeamTable(0).stance(1))
        End Using
    End Sub

    <Fact>
    Public Sub AddTeam_AppendsANumberedTeamWithAFreeFlagAndItsManagers()
        Using frm As fclsMain = NewMain()
            ' The answer is set up before AddTeam so the timer can fill in the name once the
            ' dialog opens.
            AnswerDialog("Yellow")
            frm.AddTeam()

            ' The new team takes the next number, 3, for who and flag, and id 13, which matches
            ' the 10 + nr pattern of NewTeam.
            Assert.Equal(4, frm.TeamTable.Length)
            Dim t As BMSUtils.Team = frm.TeamTable(3)
            Assert.Equal("Yellow", BMSUtils.CampLib.FixName(t.name))
            Assert.Equal(3, CInt(t.who))
            Assert.Equal(3, CInt(t.teamFlag))
            Assert.Equal(13UI, t.id.num_)
            ' Every manager array grows by one, and the new naval manager is owned by team 3.
            Assert.Equal(4, frm.airTaskingManagers.Length)
            Assert.Equal(3, CInt(frm.navalTaskingManagers(3).owner))
            Assert.Equal("Yellow", Ctl(Of ComboBox)(frm, "cboCountry").Items(3))
            ' Blue keeps its name, so adding a team does not overwrite an existing entry.
            Assert.Equal("Blue", BMSUtils.CampLib.FixName(frm.TeamTable(1).name))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteTeam_RenumbersTheTeamsAfterItAndKeepsTheirData()
        Using frm As fclsMain = NewMain()
            ' Red, index 0, is chosen for deletion; the empty name only matters for fclsAddTeam,
            ' so the confirmation is answered Yes.
            Ctl(Of ComboBox)(frm, "cboCountry").SelectedIndex = 0
            AnswerDialog("")
            frm.DeleteTeam()

            ' Blue and Green each move down one number: Blue's who becomes 0, Green's cteam
            ' follows Blue from 1 to 0, and Green's membership flag moves from slot 2 to slot 1.
            Assert.Equal(2, frm.TeamTable.Length)
            Assert.Equal("Blue", BMSUtils.CampLib.FixName(frm.TeamTable(0).name))
            Assert.Equal(0, CInt(frm.TeamTable(0).who))
            ' Green stays in Blue's team, and Blue's stance towards Green moves with it.
            Assert.Equal(0, CInt(frm.TeamTable(1).cteam))
            Assert.Equal(1S, frm.TeamTable(0).stance(1))
            Assert.Equal(1, CInt(frm.TeamTable(1).member(1)))
            ' One manager of each kind remains per remaining team.
            Assert.Equal(2, frm.airTaskingManagers.Length)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteTeam_RefusesATeamThatStillHasUnits()
        Using frm As fclsMain = NewMain()
            ' A flight on a zeroed 3001-byte buffer, owned by Blue (1), gives the selected team a
            ' unit.
            Dim fl As New BMSUtils.Flight(New Byte(3000) {}, 0, 109)
            fl.owner = 1
            frm.UnitTable = {fl}
            Ctl(Of ComboBox)(frm, "cboCountry").SelectedIndex = 1
            AnswerDialog("")
            frm.DeleteTeam()

            ' The count stays at 3, so no team was removed.
            Assert.Equal(3, frm.TeamTable.Length)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyCamp_TimesDayZeroAndTheChosenTeamsMottoGoIntoTheTables()
        Using frm As fclsMain = NewMain()
            Ctl(Of ComboBox)(frm, "cboTeam").SelectedIndex = 1
            Ctl(Of TextBox)(frm, "txtMotto").Text = "Onward"
            ' Day zero is 3, and the current time labels read day 2, hour 06.
            Ctl(Of TextBox)(frm, "txtDayZero").Text = "3"
            Ctl(Of Label)(frm, "lblCurrTimeDay").Text = "2"
            Ctl(Of Label)(frm, "lblCurrTimeHour").Text = "06"
            AnswerDialog("")
            Run(frm, "ApplyCamp")

            ' Day 2, hour 6 is expected as one CampaignDay plus 6 CampaignHours, so the day label
            ' counts from 1.
            Assert.Equal(CUInt(BMSUtils.CampLib.CampaignDay + 6 * BMSUtils.CampLib.CampaignHours), frm.CampaignTable(0).CurrentTime)
            Assert.Equal(3, CInt(frm.CampaignTable(0).DayZero))
            Assert.Equal("Onward", frm.TeamBasicInfoTable(1).teamMotto)
            ' Only the chosen team's motto is written, and team 2's stays Nothing.
            Assert.Null(frm.TeamBasicInfoTable(2).teamMotto)
        End Using
    End Sub

    ''' <summary>
    ''' Selecting the shift's hour after its minutes keeps the hour and the direction.
    ''' </summary>
    <Fact>
    Public Sub ShiftHour_SelectedAfterTheMinutes_KeepsHourAndSign()
        Using frm As fclsMain = NewMain()
            Ctl(Of Label)(frm, "lblHour").Text = "05"
            Ctl(Of Label)(frm, "lblMin").Text = "30"
            Ctl(Of Label)(frm, "lblAddDeduct").Text = "-"
            ' The minutes label is clicked before the hour label; the hour, the minutes and the
            ' sign must all keep their text.
            Run(frm, "lblMin_Click", frm, EventArgs.Empty)
            Run(frm, "lblHour_Click", frm, EventArgs.Empty)

            Assert.Equal({"05", "30", "-"}, {Ctl(Of Label)(frm, "lblHour").Text, Ctl(Of Label)(frm, "lblMin").Text, Ctl(Of Label)(frm, "lblAddDeduct").Text})
        End Using
    End Sub

    <Fact>
    Public Sub ShiftTime_MovesCampaignTimeAndSteerpointsByADay()
        Using frm As fclsMain = NewMain()
            Dim Day As UInteger = BMSUtils.CampLib.CampaignDay
            ' The time is two days plus 5000; the flight's one waypoint arrives at one day plus
            ' 100 and departs at one day plus 200.
            frm.CampaignTable(0).CurrentTime = 2 * Day + 5000UI
            Dim fl As New BMSUtils.Flight(New Byte(3000) {}, 0, 109)
            Dim wp As New BMSUtils.Waypoint(New Byte(30) {}, 0, 109)
            wp.Arrive = Day + 100UI
            wp.Depart = Day + 200UI
            fl.waypoints = {wp}
            frm.UnitTable = {fl}
            ' A one-day shift adds a day to the campaign time and to both waypoint times.
            Ctl(Of Label)(frm, "lblDay").Text = "1"

            frm.ShiftTime()

            Assert.Equal(3 * Day + 5000UI, frm.CampaignTable(0).CurrentTime)
            ' The new time of three days plus 5000 gives CurrentDay 3, while the label reads 4
            ' because it counts from 1.
            Assert.Equal(3, CInt(frm.CampaignTable(0).CurrentDay))
            Assert.Equal(2 * Day + 100UI, wp.Arrive)
            Assert.Equal(2 * Day + 200UI, wp.Depart)
            Assert.Equal("4", Ctl(Of Label)(frm, "lblCurrTimeDay").Text)

            ' Deducting more than a time holds stops at 0; an unset time stays unset.
            Ctl(Of Label)(frm, "lblAddDeduct").Text = "-"
            Ctl(Of Label)(frm, "lblDay").Text = "3"
            ' Deducting 3 days takes 3 days plus 5000 down to 5000; the arrival at 2 days plus 100
            ' would go below zero and stays at 0, and last_check, 0 from the zeroed buffer, stays
            ' 0.
            frm.ShiftTime()
            Assert.Equal(5000UI, frm.CampaignTable(0).CurrentTime)
            Assert.Equal(0UI, wp.Arrive)
            Assert.Equal(0UI, fl.last_check)
        End Using
    End Sub

    <Fact>
    Public Sub IsAllied_SameTeamOrAlliedStanceOnly()
        Using frm As fclsMain = NewMain()
            ' A team is allied with itself, and Blue and Green are allied in both directions.
            Assert.True(frm.IsAllied(2, 2))
            Assert.True(frm.IsAllied(2, 1))
            Assert.True(frm.IsAllied(1, 2))
            ' Red's stance of 4 towards Blue is not an alliance, and team 7, beyond the three
            ' teams, gives False rather than an error.
            Assert.False(frm.IsAllied(0, 1))
            Assert.False(frm.IsAllied(0, 7))
            ' Setting Red's stance towards Green to 1 makes them allied, so stance 1 counts as an
            ' alliance.
            frm.TeamTable(0).stance(2) = 1
            Assert.True(frm.IsAllied(0, 2))
        End Using
    End Sub

    <Fact>
    Public Sub GetTeamNrByName_FindsTheTeamByItsStoredName()
        Using frm As fclsMain = NewMain()
            ' The lookup matches the stored name, an unknown name gives -1, and TeamNR is expected
            ' to equal the three teams.
            Assert.Equal(1, frm.GetTeamNrByName("Blue"))
            Assert.Equal(-1, frm.GetTeamNrByName("Purple"))
            Assert.Equal(3, frm.TeamNR)
        End Using
    End Sub

End Class
