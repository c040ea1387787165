Imports System.Windows.Forms
Imports MissionCommander
Imports BMSUtils.F4Structs
Imports BMSUtils.F4Enums

''' <summary>
''' Flights and packages: the waypoint flag and time shift rules of the flight editor, and the
''' package membership, clone, delete and look-up rules of fclsMain. The fclsMain tests open a
''' form, so they run under xvfb-run.
''' </summary>
Public Class FlightTests

    ''' <summary>
    ''' Every struct constructor and form below gets this file version, so all test objects share
    ''' one layout.
    ''' </summary>
    Private Const VER As Integer = 109

    ''' <summary>
    ''' Builds a waypoint from a zeroed buffer at offset 0 and sets only its times and flags. Depart
    ''' is always Arrive plus 500, so a shift test can check that both times move by the same
    ''' amount.
    ''' </summary>
    Private Shared Function Wpt(ByVal arrive As UInteger, ByVal flags As Integer) As BMSUtils.Waypoint
        ' New Byte(200) gives 201 zero bytes, so each field not set below starts at zero.
        Dim w As New BMSUtils.Waypoint(New Byte(200) {}, 0, VER)
        w.Arrive = arrive
        w.Depart = arrive + 500UI
        w.Flags = flags
        Return w
    End Function

    ''' <summary>
    ''' Builds a flight whose id and campId both come from num, with callsign 1/1 and two waypoints
    ''' at 1000 and 2000. Only the flight's own package reference is set: the package's element list
    ''' is built separately by NewPackage, and the caller must keep the two consistent.
    ''' </summary>
    Private Shared Function NewFlight(ByVal num As UInteger, ByVal pack As UInteger) As BMSUtils.Flight
        Dim f As New BMSUtils.Flight(New Byte(1300) {}, 0, VER)
        f.id = Id(num)
        f.campId = CShort(num)
        f.package = Id(pack)
        f.callsign_id = 1
        f.callsign_num = 1
        f.waypoints = {Wpt(1000, 0), Wpt(2000, 0)}
        Return f
    End Function

    ''' <summary>
    ''' Builds a package whose element list holds one reference per flight number given. With no
    ''' flight numbers, both element and elements are empty.
    ''' </summary>
    Private Shared Function NewPackage(ByVal num As UInteger, ByVal nameId As Short, ByVal ParamArray flights As UInteger()) As BMSUtils.Package
        Dim p As New BMSUtils.Package(New Byte(1300) {}, 0, VER)
        p.id = Id(num)
        p.campId = CShort(num)
        p.name_id = nameId
        p.element = flights.Select(Function(n) Id(n)).ToArray()
        ' elements must match element.Length; the clone, delete and move tests check both after
        ' each edit.
        p.elements = CByte(flights.Length)
        Return p
    End Function

    ''' <summary>A main window whose mission holds these flights and packages (also in UnitTable).</summary>
    Private Shared Function NewMain(ByVal flights As BMSUtils.Flight(), ByVal packages As BMSUtils.Package()) As fclsMain
        ' Builds the main window with the same flight and package arrays as the mission, so the
        ' tested methods read and change these arrays.
        Dim frm As New fclsMain
        frm.intFileVer = VER
        frm.FlightTable = flights
        frm.PackageTable = packages
        ' Flights come first in UnitTable, so a flight's UnitTable index equals its FlightTable
        ' index and packages follow. GetUnitNrinUnitTable searches this array.
        frm.UnitTable = flights.Cast(Of BMSUtils.Unit)().Concat(packages).ToArray()
        Return frm
    End Function

    <Fact>
    Public Sub WaypointFlags_SetByBitNumberAndReadByMask()
        ' SetWptFlag takes a bit number, while GetWptFlag takes an enum mask. Bit 14 is &H4000,
        ' and &H8000 Or &H4000 gives &HC000.
        Dim flags As Integer = fclsFlight.SetWptFlag(&H8000, 14, True)
        Assert.Equal(&HC000, flags)
        Assert.True(fclsFlight.GetWptFlag(flags, WptFlags.Locked))
        Assert.False(fclsFlight.GetWptFlag(flags, WptFlags.Target))
        ' Clearing bit 15 removes &H8000 and leaves &H4000. The flag read from the enum must then
        ' be off.
        flags = fclsFlight.SetWptFlag(flags, 15, False)
        Assert.Equal(&H4000, flags)
        Assert.False(fclsFlight.GetWptFlag(flags, WptFlags.SpeedLocked))
    End Sub

    <Fact>
    Public Sub TimeShift_MovesEveryWaypointButTheTimeLockedOne()
        ' The middle waypoint carries &H4000, the time lock per the test name. The third carries
        ' &H8000, which does not stop the shift.
        Dim wpts = {Wpt(1000, 0), Wpt(2000, &H4000), Wpt(3000, &H8000)}
        ' A shift of +60000 moves 1000 to 61000 and 3000 to 63000, and each Depart follows its
        ' Arrive. The locked waypoint stays at 2000/2500.
        fclsFlight.ShiftWaypointTimes(wpts, 60000)
        Assert.Equal({61000UI, 2000UI, 63000UI}, wpts.Select(Function(w) w.Arrive).ToArray())
        Assert.Equal({61500UI, 2500UI, 63500UI}, wpts.Select(Function(w) w.Depart).ToArray())
        ' A shift back past the start stops at time 0.
        fclsFlight.ShiftWaypointTimes(wpts, -62000)
        ' Shifting by -62000 takes 61000 to 0 rather than below zero, and 63000 to 1000. The
        ' locked waypoint again keeps 2000.
        Assert.Equal({0UI, 2000UI, 1000UI}, wpts.Select(Function(w) w.Arrive).ToArray())
    End Sub

    <Fact>
    Public Sub IsPackageFull_AtFiveFlights()
        ' The packages hold four and five flight references, and none of those flights needs to
        ' exist in FlightTable. IsPackageFull takes a PackageTable index.
        Using frm = NewMain({}, {NewPackage(10, 1, 1, 2, 3, 4), NewPackage(11, 2, 1, 2, 3, 4, 5)})
            Assert.False(frm.IsPackageFull(0))
            Assert.True(frm.IsPackageFull(1))
        End Using
    End Sub

    <Fact>
    Public Sub CloneFlight_IntoAPackage_AddsACopyWithNewIdAndTheCallsign()
        ' Flight 1 is in package 10 (index 0); package 11 (index 1) starts empty.
        Using frm = NewMain({NewFlight(1, 10)}, {NewPackage(10, 1, 1), NewPackage(11, 2)})
            ' The arguments are the source flight index, the target package index, the callsign id
            ' and the callsign number. The return value is the copy's index in FlightTable.
            Dim nr As Integer = frm.CloneFlight(0, 1, 3, 2)
            Dim copy As BMSUtils.Flight = frm.FlightTable(nr)
            Assert.Equal(2, frm.FlightTable.Length)
            ' The copy must get an id and campId of its own; a shared id would make the look-ups
            ' below find the source flight instead.
            Assert.NotEqual(1UI, copy.id.num_)
            Assert.NotEqual(frm.FlightTable(0).campId, copy.campId)
            Assert.Equal(3, CInt(copy.callsign_id))
            Assert.Equal(2, CInt(copy.callsign_num))
            Assert.Equal(2, copy.waypoints.Length)
            Assert.Equal(11UI, copy.package.num_)
            ' The copy is listed only in the target package. The source package keeps its single
            ' element, as the next assert checks.
            Assert.Equal(copy.id.num_, frm.PackageTable(1).element.Single().num_)
            Assert.Equal(1, CInt(frm.PackageTable(0).elements))
            ' Both look-ups must find the copy, so CloneFlight has to add it to FlightTable and
            ' UnitTable.
            Assert.Equal(nr, frm.GetFlightNr(copy.id))
            Assert.NotEqual(-1, frm.GetUnitNrinUnitTable(copy.id))
        End Using
    End Sub

    <Fact>
    Public Sub CloneFlight_IntoANewPackage_PackageHoldsOnlyTheClone()
        Using frm = NewMain({NewFlight(1, 10)}, {NewPackage(10, 7, 1)})
            ' A package index of -1 makes CloneFlight create a new package instead of joining an
            ' existing one.
            Dim nr As Integer = frm.CloneFlight(0, -1, 1, 2)
            ' PackageTable grows by one, and the new package lists only the copy, which points
            ' back to it.
            Assert.Equal(2, frm.PackageTable.Length)
            Dim pak As BMSUtils.Package = frm.PackageTable(1)
            Assert.Equal(frm.FlightTable(nr).id.num_, pak.element.Single().num_)
            Assert.Equal(pak.id.num_, frm.FlightTable(nr).package.num_)
            ' The new package's id must not collide with the new flight's id.
            Assert.NotEqual(frm.FlightTable(nr).id.num_, pak.id.num_)
            ' The only existing package has name_id 7, and the new one gets 8.
            Assert.Equal(8, CInt(pak.name_id))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteFlight_TakesItOutOfItsPackageAndTheTables()
        Using frm = NewMain({NewFlight(1, 10), NewFlight(2, 10)}, {NewPackage(10, 1, 1, 2)})
            ' Deleting index 0 must remove flight 1 from FlightTable, from its package's element
            ' list and count, and from UnitTable.
            frm.DeleteFlight(0)
            Assert.Equal(2UI, frm.FlightTable.Single().id.num_)
            Assert.Equal(2UI, frm.PackageTable(0).element.Single().num_)
            Assert.Equal(1, CInt(frm.PackageTable(0).elements))
            ' -1 is the not-found result of the UnitTable look-up.
            Assert.Equal(-1, frm.GetUnitNrinUnitTable(Id(1)))
        End Using
    End Sub

    <Fact>
    Public Sub MoveFlightToPackage_ChangesBothPackages()
        Using frm = NewMain({NewFlight(1, 10)}, {NewPackage(10, 1, 1), NewPackage(11, 2)})
            ' The arguments are the flight index and the destination package index. The flight
            ' leaves package 10's list, joins package 11's list, and its own package reference
            ' changes to 11.
            frm.MoveFlightToPackage(0, 1)
            Assert.Empty(frm.PackageTable(0).element)
            Assert.Equal(1UI, frm.PackageTable(1).element.Single().num_)
            Assert.Equal(11UI, frm.FlightTable(0).package.num_)
        End Using
    End Sub

    <Fact>
    Public Sub GetPackageNrByName_CampIdBeforeMinorPart33_NameIdFromThen()
        ' The package numbers and name ids are swapped on purpose (campId 10 with name_id 20,
        ' campId 20 with name_id 10), so the two look-up rules give different answers for the same
        ' value.
        Using frm = NewMain({}, {NewPackage(10, 20), NewPackage(20, 10)})
            frm.MinorPart = 32
            ' With MinorPart 32 the value is matched against campId, so 10 finds the first
            ' package.
            Assert.Equal(0, frm.GetPackageNrByName(10))
            frm.MinorPart = 33
            ' From MinorPart 33 the value is matched against name_id, so 10 finds the second
            ' package. The value 30 matches neither field and gives -1.
            Assert.Equal(1, frm.GetPackageNrByName(10))
            Assert.Equal(-1, frm.GetPackageNrByName(30))
        End Using
    End Sub

    <Fact>
    Public Sub GetCallsignID_IndexOfTheName()
        Using frm = NewMain({}, {})
            frm.CallsignTable = {New BMSUtils.CallsignInfo With {.Name = "Viper"}, New BMSUtils.CallsignInfo With {.Name = "Cobra"}}
            ' The result is the position of the name in CallsignTable, and -1 when no entry has
            ' that name.
            Assert.Equal(1, frm.GetCallsignID("Cobra"))
            Assert.Equal(-1, frm.GetCallsignID("Eagle"))
        End Using
    End Sub
    <Fact>
    Public Sub SelectionTree_CountryPackageAndFlightNodes()
        ' The default instance, the one fclsSelection reads as fclsMain.
        Dim main As fclsMain = DefaultMain
        ' Two class entries give the flights and the vehicle something to resolve against when the
        ' tree builds its node text.
        Dim flightClass As New Falcon4EntityClassType With {.dataType = 0}
        Dim vehicleClass As New Falcon4EntityClassType With {.dataType = 0}
        main.classTableEntries = {flightClass, vehicleClass}
        main.UnitDataEntries = {New UnitClassDataType With {.VehicleType = New Short() {1}, .Name = "Flight".ToCharArray()}}
        main.VehicleDataEntries = {New VehicleClassDataType With {.Name = "F-16C".ToCharArray()}}
        main.CallsignTable = {New BMSUtils.CallsignInfo With {.Name = "Viper"}}
        ' With MinorPart 33 the package node's Tag is expected to be its name_id (7), not its
        ' campId.
        main.MinorPart = 33
        Dim f1 = NewFlight(1, 10), f2 = NewFlight(2, 10)
        ' Both flights have the same owner, so they fall under one country node. Callsign 0 with
        ' numbers 1 and 2 gives each flight node a different callsign text.
        f1.owner = 2 : f2.owner = 2 : f1.callsign_id = 0 : f2.callsign_id = 0 : f2.callsign_num = 2
        f1.entityType = 100 : f2.entityType = 100
        main.FlightTable = {f1, f2}
        main.PackageTable = {NewPackage(10, 7, 1, 2)}

        Using frm As New fclsSelection
            ' The form is never shown; the tree is filled by calling FillNodes by name.
            Run(frm, "FillNodes")
            Dim tree As TreeView = Ctl(Of TreeView)(frm, "tvwSelection")
            Dim country As TreeNode = tree.Nodes.Cast(Of TreeNode)().Single()
            Dim pack As TreeNode = country.Nodes.Cast(Of TreeNode)().Single()
            Assert.Equal("", country.Name)
            Assert.Equal("7", CStr(pack.Tag))
            Assert.Equal("", pack.Name)
            ' Flight nodes are named by their FlightTable index, while the country and package
            ' nodes keep empty names.
            Assert.Equal({"0", "1"}, pack.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Name).ToArray())
            ' The flight node text starts with the callsign name and number, followed by the
            ' vehicle name from VehicleDataEntries.
            Assert.StartsWith("Viper2 - F-16C", pack.Nodes(1).Text)
        End Using
    End Sub
    <Fact>
    Public Sub WaypointEditor_ArrivalEditKeepsTheTimeAndMovesTheNextLeg()
        ' A fresh main form: the objectives other tests leave in it would be taken for the target.
        DefaultMain = Nothing
        ' Reading DefaultMain after it was set to Nothing gives a new main form for this test.
        Dim main As fclsMain = DefaultMain
        main.CampaignTable(0).TheaterSizeX = 1024
        main.CampaignTable(0).TheaterSizeY = 1024
        ' 02:00 and 02:30 at the second and third waypoint, 50 km apart.
        Dim wpts = {Wpt(3600000, 0), Wpt(7200000, 0), Wpt(9000000, 0)}
        ' The second and third waypoints are 50 grid units apart along X, which gives the next leg
        ' a distance and therefore a speed.
        wpts(1).GridX = 50 : wpts(2).GridX = 100
        ' Depart is set equal to Arrive, which overrides Wpt's +500, so no time is spent waiting
        ' at any waypoint.
        wpts(0).Depart = 3600000 : wpts(1).Depart = 7200000 : wpts(2).Depart = 9000000
        ' Shown without a modal run (its Load fills it), then edited and applied as a user does.
        Dim frm As New fclsWaypoints With {.Waypoints = wpts, .SelWpt = 1, .FileVer = VER}
        frm.Show()
        ' Minutes are the field numArrive edits first: 02:00 becomes 02:40.
        Ctl(Of NumericUpDown)(frm, "numArrive").Value = 40
        Ctl(Of Button)(frm, "btnApply").PerformClick()
        ' Apply both writes the times and closes the form, which disposes it because it was shown
        ' modeless.
        Assert.True(frm.IsDisposed)
        Assert.Equal(9600000UI, wpts(1).Arrive)
        ' Editing the arrival time sets no flag on the waypoint; Flags stays 0.
        Assert.Equal(0, wpts(1).Flags)
        ' The next leg keeps its 30 minutes (to the rounding of its speed).
        Assert.InRange(CLng(wpts(2).Arrive), 11390000L, 11410000L)
    End Sub

    ''' <summary>
    ''' A right double-click on the stand-in flight's strike steerpoint (on the bridge) opens the
    ''' feature view on the bridge; its "Set as Target" on the bridge span, then Apply, the flight's
    ''' Apply and Save make the span the steerpoint's target building, read back from the file.
    ''' </summary>
    <Fact>
    Public Sub SteerpointFeatureView_SetAsTarget_KeptAfterSaveAndReopen()
        ' A unique folder under the temp path keeps parallel or repeated runs from sharing install
        ' files.
        Dim strRoot As String = IO.Path.Combine(IO.Path.GetTempPath(), "flt_" & Guid.NewGuid().ToString("N"))
        FakeInstall.Program.WriteInstall(strRoot)
        ' Resetting DefaultMain makes the opened mission become the default instance that the
        ' flight and feature forms read.
        DefaultMain = Nothing
        Try
            Dim main As fclsMain = OpenStandIn(FakeInstall.Program.ProgramPathOf(strRoot), DefaultMain)
            Dim Nr As Integer = 0
            ' Before the edit, the third steerpoint's target building is 255.
            Assert.Equal(255, CInt(main.FlightTable(Nr).waypoints(2).TargetBuilding))
            Dim FedTitle As String = Nothing
            Using frm As New fclsFlight With {.thisFlight = main.FlightTable(Nr), .Packages = main.PackageTable, .Squadrons = main.SquadronTable,
                                              .FlightNr = Nr, .OffMapAbList = main.OffMapAbList, .classTableEntries = main.classTableEntries,
                                              .UnitDataEntries = main.UnitDataEntries, .WeaponDataEntries = main.WeaponDataEntries, .FileVer = main.intFileVer}
                frm.Show()
                Using tm As New Timer With {.Interval = 200}
                    AddHandler tm.Tick, Sub()
                                            ' The feature view's tiles need the game's DDS converter: its message is
                                            ' answered and the tiles are left out.
                                            For Each fm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso Not TypeOf f Is fclsFed).ToArray()
                                                fm.Close()
                                            Next
                                            For Each Fed As fclsFed In Application.OpenForms.OfType(Of fclsFed)().Where(Function(f) f.Visible AndAlso f.Enabled).ToArray()
                                                ' Stopping the timer first makes the edits run only
                                                ' once, even if a later tick finds the view still
                                                ' open.
                                                tm.Stop()
                                                FedTitle = Fed.Text
                                                Ctl(Of CheckBox)(Fed, "chbTiles").Checked = False
                                                Dim dgv As DataGridView = Ctl(Of DataGridView)(Fed, "dgvFed")
                                                ' The first row is selected, because the menu
                                                ' command acts on the selected feature.
                                                dgv.Rows(0).Selected = True
                                                Dim cms As ContextMenuStrip = Ctl(Of ContextMenuStrip)(Fed, "cmsFed")
                                                Dim Item As ToolStripItem = cms.Items.Cast(Of ToolStripItem)().First(Function(it) it.Text = "Set as Target")
                                                ' The context menu handler is called directly with
                                                ' the chosen item, so no mouse is needed.
                                                Run(Fed, "cmsFed_ItemClicked", cms, New ToolStripItemClickedEventArgs(Item))
                                                Ctl(Of Button)(Fed, "btnApply").PerformClick()
                                            Next
                                        End Sub
                    tm.Start()
                    ' Column 1, row 2 with the right button and two clicks is a right double-click
                    ' on the third steerpoint, which is waypoints(2).
                    Dim Click As New DataGridViewCellMouseEventArgs(1, 2, 5, 5, New MouseEventArgs(MouseButtons.Right, 2, 0, 0, 0))
                    Run(frm, "dgvSTPTs_CellMouseDoubleClick", Ctl(Of DataGridView)(frm, "dgvSTPTs"), Click)
                End Using
                ' The flight form's Apply carries the steerpoint's new target into the flight
                ' before the save.
                Ctl(Of Button)(frm, "btnApply").PerformClick()
            End Using
            Assert.StartsWith("Long Bridge", FedTitle)
            ' "Saved Ok" is answered.
            CloseMessages(Sub() main.SaveTE())

            ' Reopening from the same install reads the saved file, so these asserts check what
            ' was written to disk.
            Using main2 As fclsMain = OpenStandIn(main.strFalconDir)
                Assert.Equal(0, CInt(main2.FlightTable(Nr).waypoints(2).TargetBuilding))
                ' Setting the target must store both the building index (0, the first row) and the
                ' owning objective's id.
                Assert.Equal(main.ObjectiveTable(3).id, main2.FlightTable(Nr).waypoints(2).TargetID)
            End Using
        Finally
            ' The default instance is reset again, so the next test does not see this mission.
            DefaultMain = Nothing
            IO.Directory.Delete(strRoot, True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows Advanced Options of flight f on a fresh default main form without class table, runs
    ''' edit with its text boxes by name, then presses Apply.
    ''' </summary>
    Private Shared Sub EditAdvancedOptions(ByVal f As BMSUtils.Flight, ByVal edit As Action(Of Func(Of String, TextBox)))
        ' Each call starts from a new default main form with an empty class table before the
        ' Advanced Options form opens.
        DefaultMain = Nothing
        OnDefaultMain(Sub(main)
                          main.classTableEntries = {}
                          Using frm As New fclsAdvFltOptions With {.FltNr = 0, .thisFlight = f}
                              frm.Show()
                              edit(Function(n) Ctl(Of TextBox)(frm, n))
                              Ctl(Of Button)(frm, "btnApply").PerformClick()
                          End Using
                      End Sub)
    End Sub

    ''' <summary>
    ''' Advanced Options show the flight's ids, destination, target, cargo and losses, and Apply
    ''' writes what is typed there into the flight.
    ''' </summary>
    <Fact>
    Public Sub AdvancedOptions_ShowAndApplyIdsDestinationTargetCargoAndLosses()
        Dim f As BMSUtils.Flight = NewFlight(12, 10)
        ' A cargo id with creator 3 and number 0 checks that the creator field is shown separately
        ' from the number.
        f.dest_x = 40 : f.dest_y = 41 : f.losses = 2 : f.target_id = Id(77) : f.cargo_id.creator_ = 3
        EditAdvancedOptions(f, Sub(Box)
                                   ' Ids are shown as number/creator and the other fields as plain
                                   ' numbers. Id(12) therefore shows as "12/0", and the cargo id
                                   ' as "0/3".
                                   Assert.Equal({"12/0", "12", "40", "41", "77/0", "0/3", "2"},
                                                {"txtFlightId", "txtCampId", "txtDestX", "txtDestY", "txtTargetId", "txtCargoId", "txtLosses"}.Select(Function(n) Box(n).Text).ToArray())
                                   Box("txtFlightId").Text = "13/1" : Box("txtCampId").Text = "4242" : Box("txtDestX").Text = "517" : Box("txtDestY").Text = "6"
                                   Box("txtTargetId").Text = "78/2" : Box("txtCargoId").Text = "9/0" : Box("txtLosses").Text = "1"
                               End Sub)
        ' The typed "number/creator" texts are split back into the id fields, so "13/1" gives
        ' number 13 and creator 1.
        Assert.Equal({13UI, 1UI, 78UI, 2UI, 9UI, 0UI}, {f.id.num_, f.id.creator_, f.target_id.num_, f.target_id.creator_, f.cargo_id.num_, f.cargo_id.creator_})
        Assert.Equal({4242, 517, 6, 1}, {CInt(f.campId), CInt(f.dest_x), CInt(f.dest_y), CInt(f.losses)})
    End Sub

    ''' <summary>
    ''' Advanced Options Apply cuts a number beyond its field to the field's limit and leaves a field
    ''' whose text is no number or no id as it was.
    ''' </summary>
    <Fact>
    Public Sub AdvancedOptions_ApplyCutsNumbersBeyondTheFieldAndKeepsIdsForNoId()
        Dim f As BMSUtils.Flight = NewFlight(12, 10)
        f.dest_y = 41 : f.target_id = Id(77) : f.cargo_id = Id(9)
        EditAdvancedOptions(f, Sub(Box)
                                   ' "1x/0", "4x6" and "abc" are not numbers or ids, so the flight
                                   ' id, dest_y and target_id must keep their values. 70000 is
                                   ' beyond dest_x's range.
                                   Box("txtFlightId").Text = "1x/0" : Box("txtDestX").Text = "70000" : Box("txtDestY").Text = "4x6"
                                   Box("txtTargetId").Text = "abc" : Box("txtCargoId").Text = "99999999999/1" : Box("txtLosses").Text = "300"
                               End Sub)
        ' The cargo number 99999999999 is cut to UInteger.MaxValue while its creator 1 is kept.
        ' The flight id and target id stay at 12/0 and 77/0.
        Assert.Equal({12UI, 0UI, 77UI, 0UI, UInteger.MaxValue, 1UI}, {f.id.num_, f.id.creator_, f.target_id.num_, f.target_id.creator_, f.cargo_id.num_, f.cargo_id.creator_})
        ' dest_x is cut to 32767 and losses to 255, the largest values those fields can hold.
        Assert.Equal({32767, 41, 255}, {CInt(f.dest_x), CInt(f.dest_y), CInt(f.losses)})
    End Sub

    ''' <summary>
    ''' Change Aircraft Type of the F-16C flight on an install with the year filter (4.38) and no
    ''' valid aircraft list: the MiG-29 is offered, and after the year is changed Apply still
    ''' gives a type of the list.
    ''' </summary>
    <Fact>
    Public Sub ChangeAircraft_AfterAYearChangeApplyGivesAType()
        WithInstall(Sub(dir) OnStandInMain(dir, Sub(main)
                                                    ' Deleting the aircraft list file forces the form to
                                                    ' build its choices from the year filter. The
                                                    ' backslashes are replaced so the path also works on
                                                    ' a file system that uses forward slashes.
                                                    File.Delete((main.campaigndir & "ValidAc.act").Replace("\", "/"))
                                                    ' The minor part and build set here select the
                                                    ' year-filtered behaviour the summary describes.
                                                    main.MinorPart = 38 : main.Build = 43800125
                                                    ' The class table index is the flight's entity type
                                                    ' minus ENTITY_TYPE_OFFSET.
                                                    Using frm As New fclsChangeFlight With {.ChangeWhat = "Aircraft", .VehName = "F-16C", .CT = main.FlightTable(0).entityType - ENTITY_TYPE_OFFSET, .YearSelected = 2000,
                                                                                            .classTableEntries = main.classTableEntries, .UnitDataEntries = main.UnitDataEntries}
                                                        frm.Show()
                                                        Dim cbo As ComboBox = Ctl(Of ComboBox)(frm, "cboAircraft")
                                                        ' For the year 2000, exactly one aircraft is
                                                        ' offered.
                                                        Assert.Equal({"MiG-29"}, cbo.Items.Cast(Of String)())
                                                        Ctl(Of NumericUpDown)(frm, "numYearSelected").Value = 2001
                                                        Ctl(Of Button)(frm, "btnApply").PerformClick()
                                                        ' Changing the year refills the list, and Apply must
                                                        ' pick a name that the refilled list contains.
                                                        Assert.Contains(frm.VehName, cbo.Items.Cast(Of String)())
                                                    End Using
                                                End Sub))
    End Sub

    ''' <summary>
    ''' A click on the quantity of the stand-in flight's Mk-82 row loads nothing: hardpoint 1 keeps
    ''' its two AIM-9M and hardpoint 2 its two Mk-82.
    ''' </summary>
    <Fact>
    Public Sub Loadout_ClickOnTheQuantityChangesNoHardpoint()
        WithInstall(Sub(dir)
                        Using main As fclsMain = OpenStandIn(dir)
                            Using frm As New fclsLoadout With {.Loadout = main.FlightTable(0).loadout, .ClassTableEntries = main.classTableEntries,
                                                               .WeaponDataEntries = main.WeaponDataEntries, .WeaponListDataTable = main.WeaponListDataTable,
                                                               .SimWeaponDataEntries = main.SimWeaponDataEntries, .UnitDataEntries = main.UnitDataEntries,
                                                               .VehicleDataEntries = main.VehicleDataEntries, .AcNr = 0, .NrOfAc = 2, .PilotSeat = 1}
                                frm.Show()
                                Dim dgv As DataGridView = Ctl(Of DataGridView)(frm, "dgvLoadOut")
                                ' The row is found by the weapon name in its first cell, so the
                                ' test does not depend on the row order.
                                Dim row As Integer = dgv.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value).Contains("Mk-82")).Index
                                ' Column 1 is the quantity column. CurrentCell is set first
                                ' because the click handler reads the current cell.
                                dgv.CurrentCell = dgv(1, row)
                                Run(frm, "dgvLoadOut_CellClick", dgv, New DataGridViewCellEventArgs(1, row))
                                Ctl(Of Button)(frm, "btnApply").PerformClick()
                                Dim ld As BMSUtils.F4Structs.LoadoutStruct = frm.Loadout(0)
                                ' The weapon id and count are checked at hardpoints 1 and 2: ids 1
                                ' and 2, two of each, the same as before the click.
                                Assert.Equal({1, 2, 2, 2}, {CInt(ld.WeaponID(1)), CInt(ld.WeaponCount(1)), CInt(ld.WeaponID(2)), CInt(ld.WeaponCount(2))})
                            End Using
                        End Using
                    End Sub)
    End Sub

End Class
