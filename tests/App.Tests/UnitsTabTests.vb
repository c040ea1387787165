Imports System.Drawing
Imports System.Windows.Forms
Imports MissionCommander
Imports BMSUtils.F4Structs

''' <summary>
''' Units: creating, deleting and naming the mission's ground and naval units through fclsMain,
''' the id and roster rules they rest on, the division table and the Units grid's filter. Each
''' test puts a small database (class table and unit data) and mission into a main window.
''' They open a form, so they run under xvfb-run.
''' </summary>
Public Class UnitsTabTests

    ' Class table entries: 1 battalion, 2 SAM battalion, 3 AAA battalion, 4 brigade, 5 taskforce.
    Private Const CT_BAT As Integer = 1
    Private Const CT_SAM As Integer = 2
    Private Const CT_AAA As Integer = 3
    Private Const CT_BRI As Integer = 4
    Private Const CT_TF As Integer = 5

    ''' <summary>Unit data of class ct: slot 0 holds 3 elements, slot 1 holds 2 (flags per slot).</summary>
    Private Shared Function UnitEntry(ByVal ct As Short, ByVal name As String, ByVal flags As Byte) As UnitClassDataType
        Dim u As New UnitClassDataType
        u.Index = ct
        u.Name = name.ToCharArray()
        ' Each of the sixteen-slot arrays holds one value per slot: vehicle type, element count
        ' and flags. Only slots 0 and 1 get a vehicle, so every other slot stays empty in the
        ' roster rules tested below.
        u.VehicleType = New Short(15) {}
        u.NumElements = New Integer(15) {}
        u.ElementFlags = New Byte(15) {}
        ' Element counts are stored times 256, so these read back as 3 and 2 elements. That is
        ' what gives MaxRoster 11. The flags go on slot 0 only, and the tests below have
        ' UnitIsSamOrAaa read 2 as SAM and 4 as AAA.
        u.VehicleType(0) = 6 : u.NumElements(0) = 3 * 256 : u.ElementFlags(0) = flags
        u.VehicleType(1) = 6 : u.NumElements(1) = 2 * 256
        Return u
    End Function

    ''' <summary>A main window with the small database and an empty mission.</summary>
    Private Shared Function NewMain() As fclsMain
        Dim frm As New fclsMain
        frm.intFileVer = 109
        ' The position in this array is the class table index that the CT_ constants name. The
        ' second argument of each ClassEntry is the data index the entry points to: entries 1 to 5
        ' point to unit data 0 to 4 in the order of UnitDataEntries, and entry 6 points to
        ' objective data 0, which GetObjPtCount uses.
        frm.classTableEntries = {ClassEntry({0, 0, 0, 0, 0, 0, 0, 0}, 0),
                                 ClassEntry({3, 6, 1, 5, 0, 0, 0, 0}, 0),
                                 ClassEntry({3, 6, 1, 1, 0, 0, 0, 0}, 1),
                                 ClassEntry({3, 6, 1, 1, 0, 0, 0, 0}, 2),
                                 ClassEntry({3, 6, 2, 7, 0, 0, 0, 0}, 3),
                                 ClassEntry({4, 6, 1, 3, 0, 0, 0, 0}, 4),
                                 ClassEntry({3, 7, 1, 1, 0, 0, 0, 0}, 0)}
        ' These indexes are the unit data indexes that CreateBrigade, CreateTaskForce and
        ' CreateSquadron take, so 3 is the brigade and 4 the naval group. CreateBattalion takes a
        ' class table index instead.
        frm.UnitDataEntries = {UnitEntry(CT_BAT, "Infantry Battalion", 0),
                               UnitEntry(CT_SAM, "SAM Battalion", 2),
                               UnitEntry(CT_AAA, "AAA Battalion", 4),
                               UnitEntry(CT_BRI, "Infantry Brigade", 0),
                               UnitEntry(CT_TF, "Naval Group", 0)}
        ' Every unit table starts empty, so the first unit of each kind gets index 0. UnitTable
        ' lengths in the tests count only what each test created.
        frm.UnitTable = New BMSUtils.Unit() {}
        frm.BattalionTable = New BMSUtils.Battalion() {}
        frm.BrigadeTable = New BMSUtils.Brigade() {}
        frm.TaskForceTable = New BMSUtils.TaskForce() {}
        Return frm
    End Function

    ''' <summary>A battalion of the mission, in UnitTable and BattalionTable.</summary>
    Private Shared Function AddBat(ByVal frm As fclsMain, ByVal ct As Integer, ByVal owner As Integer, ByVal nameId As Short) As Integer
        ' Uses objective id 0, position 10/20 and False for the last flag. The owner and name id
        ' given here are what FreeBattalionName and BuildDivisionData group by. Returns the
        ' BattalionTable index, or -1 when ct is outside the class table.
        Return frm.CreateBattalion(ct, owner, nameId, Id(0), 10, 20, False)
    End Function

    <Fact>
    Public Sub CreateBattalion_PutsOneRecordIntoBothTablesAtTheObjective()
        Using frm As fclsMain = NewMain()
            ' A first battalion gives the second one an id, a CampId and index 0 to be compared
            ' against.
            Dim first As Integer = AddBat(frm, CT_BAT, 2, 5)
            ' Class table index CT_SAM, owner 3, name 7, objective 4321, position 100/200. The
            ' result is the battalion's index in BattalionTable, here 1.
            Dim nr As Integer = frm.CreateBattalion(CT_SAM, 3, 7, Id(4321), 100, 200, False)

            Assert.Equal(1, nr)
            Assert.Equal(2, frm.UnitTable.Length)
            Dim bat As BMSUtils.Battalion = frm.BattalionTable(nr)
            ' The same object sits in both tables, and UnitTable finds it through its id.
            Assert.Same(bat, frm.UnitTable(frm.GetUnitNrinUnitTable(bat.id)))
            ' The entity type is the class table index plus ENTITY_TYPE_OFFSET.
            Assert.Equal(CT_SAM + ENTITY_TYPE_OFFSET, CInt(bat.entityType))
            Assert.Equal(3, CInt(bat.owner))
            Assert.Equal(7, CInt(bat.name_id))
            Assert.Equal(4321UI, bat.aobj.num_)
            Assert.Equal(100, CInt(bat.x))
            ' x takes 100 and dest_y takes 200, so a new battalion's destination is set to its
            ' starting point.
            Assert.Equal(200, CInt(bat.dest_y))
            ' Slot 0 holds 3 elements and slot 1 two: roster bits 11 and 10, binary 1011.
            Assert.Equal(11, bat.roster)
            ' Ids and CampIds are new: above those the mission has, in the non-volatile range.
            Assert.True(bat.id.num_ > frm.BattalionTable(first).id.num_)
            Assert.True(bat.id.num_ >= frm.FIRST_NON_VOLITILE_VU_ID_NUMBER)
            Assert.NotEqual(frm.BattalionTable(first).campId, bat.campId)
            ' GetBattalionNr maps the new id back to the index that CreateBattalion returned.
            Assert.Equal(nr, frm.GetBattalionNr(bat.id))
        End Using
    End Sub

    <Fact>
    Public Sub CreateBattalion_TypeOutsideTheClassTableAddsNothing()
        Using frm As fclsMain = NewMain()
            ' Class index 99 lies beyond the seven class table entries, so the call returns -1 and
            ' neither table grows.
            Assert.Equal(-1, frm.CreateBattalion(99, 1, 1, Id(0), 1, 1, True))
            Assert.Empty(frm.UnitTable)
            Assert.Empty(frm.BattalionTable)
        End Using
    End Sub

    <Fact>
    Public Sub CreateBrigadeAndTaskForce_TakeUnitDataIndexesAndAreFoundById()
        Using frm As fclsMain = NewMain()
            ' Unit data 3 is the brigade (class entry 4) and unit data 4 the naval group (class
            ' entry 5). Both units belong to owner 2.
            Dim bri As Integer = frm.CreateBrigade(3, 2, 9, Id(0), 5, 6)
            Dim tf As Integer = frm.CreateTaskForce(4, 2, 3, 7, 8)
            Assert.Equal(CT_BRI + ENTITY_TYPE_OFFSET, CInt(frm.BrigadeTable(bri).entityType))
            ' A new brigade has an empty element array rather than Nothing, since Assert.Empty
            ' would throw on Nothing.
            Assert.Empty(frm.BrigadeTable(bri).element)
            Assert.Equal(CT_TF + ENTITY_TYPE_OFFSET, CInt(frm.TaskForceTable(tf).entityType))
            Assert.Equal(tf, frm.GetTaskForceNr(frm.TaskForceTable(tf).id))
            ' Each Get...Nr searches only its own table, so a task force id is not found among the
            ' brigades and gives -1.
            Assert.Equal(-1, frm.GetBrigadeNr(frm.TaskForceTable(tf).id))
            ' The brigade and the task force both go into UnitTable as well.
            Assert.Equal(2, frm.UnitTable.Length)
        End Using
    End Sub

    <Fact>
    Public Sub CreateSquadron_AddsItAtItsAirbaseAndToTheSquadronList()
        Using frm As fclsMain = NewMain()
            ' NewMain does not set these two tables. Giving both as empty makes the new squadron
            ' index 0 in each.
            frm.SquadronTable = New BMSUtils.Squadron() {}
            frm.CampaignTable(0).SquadInfo = New SquadUIInfo() {}
            ' Unit data 1 (class entry 2, hence CT_SAM's entity type), owner 2, name 1, patch 4,
            ' airbase 77, position 300/400.
            Dim nr As Integer = frm.CreateSquadron(1, 2, 1, 4, Id(77), 300, 400)

            Dim sq As BMSUtils.Squadron = frm.SquadronTable(nr)
            Assert.Equal(nr, frm.GetSquadNr(sq.id))
            Assert.Same(sq, frm.UnitTable(frm.GetUnitNrinUnitTable(sq.id)))
            Assert.Equal(CT_SAM + ENTITY_TYPE_OFFSET, CInt(sq.entityType))
            Assert.Equal(77UI, sq.airbase_id.num_)
            Assert.Equal(4, CInt(sq.squadron_patch))
            Assert.Equal(300, CInt(sq.x))
            ' The squadron also gets an entry in CampaignTable(0).SquadInfo, found by its id at
            ' index 0.
            Assert.Equal(0, frm.GetSquadNrinInfoTable(sq.id))
            ' Owner 2 now uses name 1, so its first free name is 2; owner 1 has no squadron and
            ' gets 1. Squadron names come back as strings, unlike battalion and brigade names.
            Assert.Equal("2", frm.FreeSquadronName(2))
            Assert.Equal("1", frm.FreeSquadronName(1))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteBattalion_RemovesItFromBothTablesAndItsBrigade()
        Using frm As fclsMain = NewMain()
            ' a gets index 0 and b index 1.
            Dim a As Integer = AddBat(frm, CT_BAT, 1, 1)
            Dim b As Integer = AddBat(frm, CT_BAT, 1, 2)
            Dim keep As VU_ID = frm.BattalionTable(b).id
            Dim gone As VU_ID = frm.BattalionTable(a).id
            Dim bri As Integer = frm.CreateBrigade(3, 1, 1, Id(0), 1, 1)
            ' Only a gets the brigade as parent, but the brigade lists both. The delete must
            ' therefore take exactly a's id out of the element list.
            frm.BattalionTable(a).parent_id = frm.BrigadeTable(bri).id
            frm.BrigadeTable(bri).element = {gone, keep}
            frm.BrigadeTable(bri).elements = 2

            ' After the delete, b moves down from index 1 to 0. That is why keep is looked up
            ' again by its id rather than by its old index.
            frm.DeleteBattalion(a)

            Assert.Equal(-1, frm.GetBattalionNr(gone))
            Assert.Equal(-1, frm.GetUnitNrinUnitTable(gone))
            Assert.Equal(0, frm.GetBattalionNr(keep))
            ' Two units remain: keep and the brigade.
            Assert.Equal(2, frm.UnitTable.Length)
            Assert.Equal({keep}, frm.BrigadeTable(bri).element)
            ' elements stays equal to the length of the element array.
            Assert.Equal(1, CInt(frm.BrigadeTable(bri).elements))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteBrigade_KeepsItsBattalionsWithoutParentUnlessAskedToDeleteThem()
        Using frm As fclsMain = NewMain()
            ' Both cases run on one form. The first pass leaves two battalions without a parent;
            ' the second deletes its brigade together with its own two battalions.
            For Each inclBat As Boolean In {False, True}
                Dim bri As Integer = frm.CreateBrigade(3, 1, 1, Id(0), 1, 1)
                Dim bat As Integer = AddBat(frm, CT_BAT, 1, 1)
                Dim batId As VU_ID = frm.BattalionTable(bat).id
                Dim bat2 As Integer = AddBat(frm, CT_BAT, 1, 2)
                frm.BattalionTable(bat).parent_id = frm.BrigadeTable(bri).id
                frm.BattalionTable(bat2).parent_id = frm.BrigadeTable(bri).id
                frm.BrigadeTable(bri).element = {batId, frm.BattalionTable(bat2).id}
                frm.BrigadeTable(bri).elements = 2

                ' With inclBat False the battalions stay and their parent_id is cleared to 0. With
                ' True they leave the battalion table as well.
                frm.DeleteBrigade(bri, inclBat)

                Assert.Empty(frm.BrigadeTable)
                If inclBat Then
                    Assert.Equal(-1, frm.GetBattalionNr(batId))
                Else
                    Assert.Equal(0UI, frm.BattalionTable(frm.GetBattalionNr(batId)).parent_id.num_)
                End If
            Next
            ' The 2 left are the battalions the first pass kept; the second pass removed its
            ' brigade and both its battalions, three units.
            Assert.Equal(2, frm.UnitTable.Length)
        End Using
    End Sub

    <Fact>
    Public Sub FreeNames_TakeTheLowestNumberTheOwnerDoesNotUse()
        Using frm As fclsMain = NewMain()
            ' Owner 1's battalions use names 1, 2 and 4, owner 2 uses 3, and owner 1's SAM
            ' battalion uses 1.
            AddBat(frm, CT_BAT, 1, 1)
            AddBat(frm, CT_BAT, 1, 2)
            AddBat(frm, CT_BAT, 1, 4)
            AddBat(frm, CT_BAT, 2, 3)
            AddBat(frm, CT_SAM, 1, 1)
            frm.CreateBrigade(3, 1, 1, Id(0), 1, 1)
            frm.CreateTaskForce(4, 1, 2, 1, 1)

            ' Battalion 3 belongs to another owner; air defence names count apart.
            Assert.Equal(3, frm.FreeBattalionName(1, CT_BAT))
            ' For the AAA type the lowest free number is 2. The SAM battalion's name 1 counts
            ' against it, while the names of the ordinary battalions do not; if they did, the
            ' answer would be 3.
            Assert.Equal(2, frm.FreeBattalionName(1, CT_AAA))
            ' Owner 3 has no battalions, so its names start at 1.
            Assert.Equal(1, frm.FreeBattalionName(3, CT_BAT))
            ' Owner 1's brigade is named 1, so owner 1 gets 2 and owner 2 gets 1.
            Assert.Equal(2, frm.FreeBrigadeName(1))
            Assert.Equal(1, frm.FreeBrigadeName(2))
            ' Owner 1's task force is named 2, so 1 is still free.
            Assert.Equal("1", frm.FreeTaskForceName(1))
        End Using
    End Sub

    <Fact>
    Public Sub UnitIsSamOrAaa_LauncherMakesSamGunMakesAaaOtherwiseNeither()
        Using frm As fclsMain = NewMain()
            ' The answer comes from slot 0's ElementFlags set in UnitEntry: 2 gives 1 (SAM), 4
            ' gives 2 (AAA) and 0 gives 0. A type outside the class table also gives 0.
            Assert.Equal(1, frm.UnitIsSamOrAaa(CT_SAM))
            Assert.Equal(2, frm.UnitIsSamOrAaa(CT_AAA))
            Assert.Equal(0, frm.UnitIsSamOrAaa(CT_BAT))
            Assert.Equal(0, frm.UnitIsSamOrAaa(99))
        End Using
    End Sub

    <Fact>
    Public Sub RosterRules_PackTwoBitsPerSlotAndTallyThem()
        Using frm As fclsMain = NewMain()
            ' MaxRoster puts each slot's element count into two bits, slot n at bits 2n and 2n+1.
            ' Slot 0 holds 3 (binary 11) and slot 1 holds 2 (binary 10), so together they give
            ' 1011, which is 11.
            Assert.Equal(11, frm.MaxRoster(CT_BAT))
            Assert.Equal(0, frm.MaxRoster(99))
            Dim nr As Integer = AddBat(frm, CT_BAT, 1, 1)
            ' &HC000000B sets bits 0 to 3, binary 1011 (slot 0 = 3, slot 1 = 2), and bits 30 and
            ' 31 (slot 15 = 3). The tally reads 3 + 2 + 3 = 8 from the roster alone, although the
            ' unit data has nothing in slot 15.
            frm.BattalionTable(nr).roster = &HC000000B
            Assert.Equal(3 + 2 + 3, frm.GetBatVehTally(nr))
        End Using
    End Sub

    <Fact>
    Public Sub GetObjPtCount_CountsPointsOfTheKindInTheObjectivesHeaderChain()
        Using frm As fclsMain = NewMain()
            ' Objective class 6 uses objective data 0, whose headers start at 1: a SAM header
            ' (type 4) with two SAM points and a radar point, then an AAA header that ends the chain.
            ' Header 3 lies after the end and is not counted.
            Dim obj As New ObjClassDataType
            ' PtDataIndex is the first header of this objective's header chain.
            obj.PtDataIndex = 1
            frm.ObjectDataEntries = {obj}
            Dim hdr(3) As PtHeaderDataType
            ' Each header gives a point type, its first point, how many points follow and the next
            ' header. A nextHeader of 0 ends the chain.
            hdr(1).type = 4 : hdr(1).first = 0 : hdr(1).count = 3 : hdr(1).nextHeader = 2
            hdr(2).type = 6 : hdr(2).first = 3 : hdr(2).count = 1 : hdr(2).nextHeader = 0
            ' Header 3 repeats header 1. If it were counted, GetObjPtCount(6, 4, 4) would give 4
            ' instead of 2.
            hdr(3).type = 4 : hdr(3).first = 0 : hdr(3).count = 3
            frm.PtHeaderDataEntries = hdr
            Dim pts(3) As PtDataTypeExtended
            ' Points 0 to 2 belong to header 1 and point 3 belongs to header 2.
            pts(0).type = 4 : pts(1).type = 7 : pts(2).type = 4 : pts(3).type = 6
            frm.PtDataEntriesExtended = pts

            ' The arguments are objective class, header type and point type. Header 1 has type 4,
            ' and its points 0 to 2 hold two points of type 4 and one of type 7.
            Assert.Equal(2, frm.GetObjPtCount(6, 4, 4))
            Assert.Equal(1, frm.GetObjPtCount(6, 4, 7))
            ' Header 2 has type 6, and its only point, point 3, has type 6.
            Assert.Equal(1, frm.GetObjPtCount(6, 6, 6))
            ' With no header of type 14 in the chain the count is 0, and a class outside the table
            ' also gives 0.
            Assert.Equal(0, frm.GetObjPtCount(6, 14, 16))
            Assert.Equal(0, frm.GetObjPtCount(99, 4, 4))
        End Using
    End Sub

    ''' <summary>
    ''' Ids show as "num/sub" in the grid and as "name (num)" in lists. True reads the number before
    ''' the slash or the one in parentheses, False reads the one after the slash, and 0 comes back
    ''' when the wanted part is missing.
    ''' </summary>
    <Theory>
    <InlineData("12/3", True, 12UI)>
    <InlineData("12/3", False, 3UI)>
    <InlineData("1st Brigade (45/2)", True, 45UI)>
    <InlineData("1st Brigade (45/2)", False, 2UI)>
    <InlineData("Kunsan (42)", True, 42UI)>
    <InlineData("Kunsan (42)", False, 0UI)>
    <InlineData("No id", True, 0UI)>
    Public Sub GetIdFromString_ReadsGridAndListIds(ByVal text As String, ByVal num As Boolean, ByVal expected As UInteger)
        Using frm As fclsMain = NewMain()
            Assert.Equal(expected, frm.GetIdFromString(text, num))
        End Using
    End Sub

    <Fact>
    Public Sub BuildDivisionData_GroupsByOwnerAndNumberAndSkipsBattalionsOfBrigades()
        Using frm As fclsMain = NewMain()
            ' A brigade at 30/40, owner 1, placed in division 7.
            Dim bri As Integer = frm.CreateBrigade(3, 1, 1, Id(0), 30, 40)
            frm.BrigadeTable(bri).division = 7
            ' This battalion belongs to the brigade, so it is reached through the brigade and not
            ' listed in the division again.
            Dim inBri As Integer = AddBat(frm, CT_BAT, 1, 1)
            frm.BattalionTable(inBri).division = 7
            frm.BattalionTable(inBri).parent_id = frm.BrigadeTable(bri).id
            Dim alone As Integer = AddBat(frm, CT_BAT, 1, 2)
            frm.BattalionTable(alone).division = 7
            ' Same division number but another owner, so it forms a second division.
            Dim other As Integer = AddBat(frm, CT_BAT, 2, 3)
            frm.BattalionTable(other).division = 7
            ' Its division is left at 0, so this battalion is in no division.
            AddBat(frm, CT_BAT, 1, 4)

            frm.BuildDivisionData()

            ' Two divisions result: number 7 of owner 1 (the brigade and the lone battalion) and
            ' number 7 of owner 2.
            Assert.Equal(2, frm.DivisionTable.Length)
            Dim d As fclsMain.Division = frm.DivisionTable(0)
            Assert.Equal(7, d.nid)
            Assert.Equal(1, d.owner)
            ' x is 30, the brigade's, not 10 from the lone battalion.
            Assert.Equal(30, d.x)
            Assert.Equal({frm.BrigadeTable(bri).id, frm.BattalionTable(alone).id}, d.element)
            Assert.Equal(2, frm.DivisionTable(1).owner)
            ' Division names take an ordinal suffix, and division 0 has no name.
            Assert.Equal("7th Division", frm.GetDivisionName(7))
            Assert.Equal("", frm.GetDivisionName(0))
        End Using
    End Sub

    <Fact>
    Public Sub UnitsGrid_ListsOnlyTheKindOfTheFilterButton()
        Using frm As fclsMain = NewMain()
            ' Two battalions and a task force, one row each when nothing is filtered.
            AddBat(frm, CT_BAT, 1, 1)
            AddBat(frm, CT_SAM, 1, 2)
            frm.CreateTaskForce(4, 1, 3, 1, 1)
            Dim dgvUnits As DataGridView = Ctl(Of DataGridView)(frm, "dgvUnits")

            ' SetUnitFilter is run by name with the button caption. Battalions lists both
            ' battalions, the SAM one included, and column 6 holds the kind.
            Run(frm, "SetUnitFilter", "Battalions")
            Assert.Equal(2, dgvUnits.Rows.Count)
            Assert.Equal("Battalion", dgvUnits.Rows(0).Cells(6).Value)

            Run(frm, "SetUnitFilter", "Taskforces")
            Assert.Equal(1, dgvUnits.Rows.Count)
            ' Column 1 shows the name number as an ordinal in front of the unit data name: name 3
            ' and Naval Group.
            Assert.Equal("3rd Naval Group", dgvUnits.Rows(0).Cells(1).Value)

            Run(frm, "SetUnitFilter", "All")
            ' All shows both battalions and the task force.
            Assert.Equal(3, dgvUnits.Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Runs test on a fresh default main form (the one the unit dialogs read as fclsMain) with te_new.tac
    ''' of the install in dir open; the form is dropped afterwards.
    ''' </summary>
    Private Shared Sub OnInstallMain(ByVal dir As String, ByVal test As Action(Of fclsMain))
        ' DefaultMain is cleared before each call, so the test does not get a form left over from
        ' an earlier test.
        DefaultMain = Nothing
        OnStandInMain(dir, test)
    End Sub

    ''' <summary>The editor of squadron nr, shown (not modal) with the tables the Units grid gives it.</summary>
    Private Shared Function ShowSquadron(ByVal main As fclsMain, ByVal nr As Integer) As fclsSquadron
        Dim frm As New fclsSquadron With {.SquadNr = nr, .OffMapAbList = main.OffMapAbList, .classTableEntries = main.classTableEntries,
                                          .UnitDataEntries = main.UnitDataEntries, .WeaponDataEntries = main.WeaponDataEntries}
        ' Show returns at once. DoEvents then lets the form's load handlers fill its controls
        ' before the test reads them.
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub AddSquadron_F16AtAlpha_IsSavedAndReadBackAsAnF16Squadron()
        WithInstall(Sub(dir)
                        ' The mission is saved to a copy and read back. The asserts therefore
                        ' check what was written to the file, not only the tables in memory.
                        Dim copy As String = dir & "\copy.tac"
                        ' AnswerDialogs runs the second action and answers the fclsAddSquadron
                        ' dialog that action opens with the first, here a click on Apply with the
                        ' dialog's defaults.
                        OnInstallMain(dir, Sub(main)
                                               ' The dialog starts at the F-16C and Alpha; OK adds the squadron.
                                               AnswerDialogs(Of fclsAddSquadron)(Sub(f) Ctl(Of Button)(f, "btnApply").PerformClick(),
                                                                                 Sub() Run(main, "btnAddSquadron_Click", main, EventArgs.Empty))
                                               ' CloseMessages closes any message box SaveTE shows,
                                               ' so the save does not wait for a click.
                                               main.SaveFile = copy
                                               CloseMessages(Sub() main.SaveTE())
                                           End Sub)
                        Using reopened As fclsMain = OpenStandIn(dir, strFile:=copy)
                            Assert.Equal(3, reopened.SquadronTable.Length)
                            ' The added squadron is the only one with an id above 8010.
                            Dim sq As BMSUtils.Squadron = reopened.SquadronTable.Single(Function(s) s.id.num_ > 8010)
                            ' The class info bytes of its class table entry (entityType minus
                            ' ENTITY_TYPE_OFFSET) must read as a squadron.
                            Dim info() As Byte = reopened.classTableEntries(sq.entityType - ENTITY_TYPE_OFFSET).vuClassData.classInfo_
                            Assert.Equal("Squadron", BMSUtils.CampLib.TypeToString(info(0), info(1), info(2)))
                            ' Class table entry 4, the F-16C squadron (not 23, the package), at Alpha (4).
                            Assert.Equal(104, CInt(sq.entityType))
                            Assert.Equal(4UI, sq.airbase_id.num_)
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub AddSquadron_WithNoAirbaseChosen_AddsNoSquadron()
        WithInstall(Sub(dir)
                        OnInstallMain(dir, Sub(main)
                                               ' blnAnswered makes the handler act on its first
                                               ' call only; any later call returns at once.
                                               Dim blnAnswered As Boolean = False
                                               ' The airbase box emptied, Apply; the dialog is then cancelled.
                                               AnswerDialogs(Of fclsAddSquadron)(Sub(f)
                                                                                     If blnAnswered Then Return
                                                                                     blnAnswered = True
                                                                                     ' With the airbase text empty, Apply is clicked with
                                                                                     ' message boxes closed. If the dialog did not end
                                                                                     ' with OK, closing it cancels the dialog.
                                                                                     Ctl(Of ComboBox)(f, "cboAirbase").Text = ""
                                                                                     CloseMessages(Sub() Ctl(Of Button)(f, "btnApply").PerformClick())
                                                                                     If f.DialogResult <> DialogResult.OK Then f.Close()
                                                                                 End Sub,
                                                                                 Sub() Run(main, "btnAddSquadron_Click", main, EventArgs.Empty))
                                               ' The mission still has only its two squadrons.
                                               Assert.Equal(2, main.SquadronTable.Length)
                                           End Sub)
                    End Sub)
    End Sub

    <Fact>
    Public Sub PackageOptions_BaseFlagBeyondAShort_ApplyKeepsTheOldFlags()
        WithInstall(Sub(dir)
                        OnInstallMain(dir, Sub(main)
                                               ' The Packages filter shows packages, and the first
                                               ' row's cell is made current so that btnAdvUnitOpt
                                               ' acts on that package.
                                               Run(main, "SetUnitFilter", "Packages")
                                               Dim dgvUnits As DataGridView = Ctl(Of DataGridView)(main, "dgvUnits")
                                               dgvUnits.CurrentCell = dgvUnits.Rows(0).Cells(1)
                                               Dim flags As Short = main.PackageTable(0).baseFlags
                                               AnswerDialogs(Of fclsAdvPackOptions)(Sub(f)
                                                                                        ' 40000 is beyond 32767, the largest Short, which is
                                                                                        ' baseFlags' type. Apply must leave the stored flags
                                                                                        ' as they were rather than fail or wrap.
                                                                                        Ctl(Of TextBox)(f, "txtBaseFlagVal").Text = "40000"
                                                                                        Ctl(Of Button)(f, "btnApply").PerformClick()
                                                                                    End Sub,
                                                                                    Sub() Run(main, "btnAdvUnitOpt_Click", main, EventArgs.Empty))
                                               Assert.Equal(flags, main.PackageTable(0).baseFlags)
                                           End Sub)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ValidAcCheck_ASquadronTypeAndItsFlightTypeGetOneAnswer()
        WithInstall(Sub(dir)
                        ' Squadron and flight unit data of the same aircraft give the same answer:
                        ' both F-16C entries True, both MiG-29 entries False.
                        Using frm As fclsMain = OpenStandIn(dir)
                            ' Unit data 0 and 8: the F-16C squadron and flight types (listed); 1 and 10 the MiG-29's.
                            Assert.Equal({True, True, False, False}, {frm.ValidAcCheck(0), frm.ValidAcCheck(8), frm.ValidAcCheck(1), frm.ValidAcCheck(10)})
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub MoveToAirbase_TheSquadronTakesTheAirbasePosition()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    ' The MiG-29 squadron of Red at Bravo (700/650) moves to Blue's Alpha (300/400).
                                                    Using frm As fclsSquadron = ShowSquadron(main, 1)
                                                        AnswerDialogs(Of fclsMoveSquad)(Sub(f)
                                                                                            ' chbAllTeams is clicked through OnClick so the
                                                                                            ' airbase list also offers other teams' airbases.
                                                                                            ' Alpha is Blue's and the squadron is Red's.
                                                                                            Run(Ctl(Of CheckBox)(f, "chbAllTeams"), "OnClick", EventArgs.Empty)
                                                                                            Dim cbo As ComboBox = Ctl(Of ComboBox)(f, "cboAirbase")
                                                                                            ' List items end with the airbase id in parentheses,
                                                                                            ' the form GetIdFromString reads, so "(4)" picks
                                                                                            ' Alpha.
                                                                                            cbo.SelectedItem = cbo.Items.Cast(Of String)().Single(Function(s) s.EndsWith("(4)"))
                                                                                            Ctl(Of Button)(f, "btnApply").PerformClick()
                                                                                        End Sub,
                                                                                        Sub() Ctl(Of Button)(frm, "btnMoveSquad").PerformClick())
                                                        ' The squadron editor's Apply writes the move into
                                                        ' main.SquadronTable, which the asserts read after
                                                        ' End Using.
                                                        Ctl(Of Button)(frm, "btnApply").PerformClick()
                                                    End Using
                                                    Dim sq As BMSUtils.Squadron = main.SquadronTable(1)
                                                    Assert.Equal(4UI, sq.airbase_id.num_)
                                                    ' The position becomes Alpha's 300/400 in place of
                                                    ' Bravo's 700/650.
                                                    Assert.Equal({300, 400}, {CInt(sq.x), CInt(sq.y)})
                                                End Sub))
    End Sub

    ''' <summary>
    ''' The stand-in taskforce has no waypoints; a count of 2 typed into its editor adds one waypoint
    ''' and stops there (the removals that followed ended in a resize to -1).
    ''' </summary>
    <Fact>
    Public Sub TaskForceWaypointCount_ATypedJumpAddsOneWaypoint()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    Using frm As New fclsTaskForce With {.TaskforceNr = 0, .ThisTaskforce = main.TaskForceTable(0), .classTableEntries = main.classTableEntries,
                                                                                        .UnitDataEntries = main.UnitDataEntries, .VehicleDataEntries = main.VehicleDataEntries}
                                                        ' Show and DoEvents let the editor load and fill
                                                        ' numSTPT before its value is changed.
                                                        frm.Show()
                                                        Application.DoEvents()
                                                        ' A jump from no waypoints to 2 in one set must
                                                        ' leave the task force with one waypoint.
                                                        Ctl(Of NumericUpDown)(frm, "numSTPT").Value = 2
                                                        Assert.Equal(1, main.TaskForceTable(0).waypoints.Length)
                                                    End Using
                                                End Sub))
    End Sub

    <Fact>
    Public Sub SquadronStores_AnEditedCountIsKeptAndATextGetsTheWarning()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    ' Every dialog's title is collected so the test can
                                                    ' check how many messages appeared and which.
                                                    Dim messages As New List(Of String)
                                                    Using frm As fclsSquadron = ShowSquadron(main, 0)
                                                        ' Rows 1 and 2 are the AIM-9M and the Mk-82, 40 of each.
                                                        Dim dgvStores As DataGridView = Ctl(Of DataGridView)(frm, "dgvStores")
                                                        ' Without a type argument, AnswerDialogs handles any
                                                        ' dialog here: it records the title and closes the
                                                        ' dialog, so no edit blocks.
                                                        AnswerDialogs(Sub(f)
                                                                          messages.Add(f.Text)
                                                                          f.Close()
                                                                      End Sub,
                                                                      Sub()
                                                                          For Each edit In {Tuple.Create(1, "25"), Tuple.Create(2, "abc")}
                                                                              ' Column 2 is the count. Row 1 gets 25 and row 2
                                                                              ' gets text that is not a number.
                                                                              dgvStores.CurrentCell = dgvStores(2, edit.Item1)
                                                                              dgvStores.BeginEdit(True)
                                                                              dgvStores.EditingControl.Text = edit.Item2
                                                                              dgvStores.EndEdit()
                                                                          Next
                                                                      End Sub)
                                                        ' The non-numeric edit is refused and the cell
                                                        ' returns to 40 before Apply.
                                                        Assert.Equal("40", CStr(dgvStores(2, 2).Value))
                                                        Ctl(Of Button)(frm, "btnApply").PerformClick()
                                                    End Using
                                                    ' Only one message appears, titled Warning, and it
                                                    ' comes from the text; the valid number raised none.
                                                    Assert.Equal({"Warning"}, messages)
                                                    ' Store indexes match the grid rows, so stores(1)
                                                    ' takes 25 and stores(2) keeps 40.
                                                    Assert.Equal(25, CInt(main.SquadronTable(0).stores(1)))
                                                    Assert.Equal(40, CInt(main.SquadronTable(0).stores(2)))
                                                End Sub))
    End Sub

    ''' <summary>
    ''' Add AAA to Mission on the stand-in mission: Place puts an AAA battalion of Blue, named from
    ''' the name range, on Blue's airbase; on Blue's city with that range's one number taken, it
    ''' places none and returns (the search for a free name never ended before).
    ''' </summary>
    <Fact>
    Public Sub AddAaa_PlacesBattalionsWhileTheNameRangeHasAFreeNumber()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    Using frm As New fclsAddSamOrAAA With {.SetSam = False}
                                                        frm.Show()
                                                        ' The second AAA type is chosen, with names limited
                                                        ' to the range 1000 to 1001.
                                                        Ctl(Of ComboBox)(frm, "cboType1").SelectedIndex = 1
                                                        Ctl(Of NumericUpDown)(frm, "numNameStart1").Value = 1000
                                                        Ctl(Of NumericUpDown)(frm, "numNameEnd1").Value = 1001
                                                        ' Each Place runs with message boxes closed, so the
                                                        ' test can call it twice.
                                                        Dim place As Action = Sub() CloseMessages(Sub() Ctl(Of Button)(frm, "btnPlace").PerformClick())
                                                        place()
                                                        Dim count As Integer = main.BattalionTable.Length
                                                        Dim bat As BMSUtils.Battalion = main.BattalionTable(count - 1)
                                                        ' Entity type 121 (class entry 21), owner 1 (Blue),
                                                        ' name 1000 from the range, and objective 4 (Blue's
                                                        ' airbase).
                                                        Assert.Equal({121, 1, 1000, 4}, {CInt(bat.entityType), CInt(bat.owner), CInt(bat.name_id), CInt(bat.aobj.num_)})

                                                        ' The second Place targets the city, and afterwards
                                                        ' the battalion count must not have changed. The
                                                        ' timer fires only once, after 10 s, because its
                                                        ' period is Timeout.Infinite, and disposing it at
                                                        ' End Using stops it if Place has returned in time.
                                                        Ctl(Of ComboBox)(frm, "cboObjectives").SelectedItem = "City"
                                                        ' Should the search not end, a watchdog empties the table after 10 s so that it does and the count fails.
                                                        Using New Threading.Timer(Sub(s) main.BattalionTable = {}, Nothing, 10000, Threading.Timeout.Infinite)
                                                            place()
                                                        End Using
                                                        Assert.Equal(count, main.BattalionTable.Length)
                                                    End Using
                                                End Sub))
    End Sub

    ''' <summary>
    ''' Add SAMs as an advanced DB user on Blue's city, its class made a SAM Site, with "Use SAM
    ''' Objective SubType" unchecked: Place puts the chosen SAM battalion there, as for other users.
    ''' </summary>
    <Fact>
    Public Sub AddSam_UncheckedSubTypePlacesTheChosenTypeOnSamSites()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    ' The advanced setting, together with 31 written
                                                    ' into the VU_TYPE byte of class entry 12, is what
                                                    ' makes "SAM Site" in cboObjectives pick Blue's
                                                    ' city.
                                                    main.blnAdvancedDbUsers = True
                                                    main.classTableEntries(12).vuClassData.classInfo_(VU_TYPE) = 31
                                                    Using frm As New fclsAddSamOrAAA With {.SetSam = True}
                                                        frm.Show()
                                                        Ctl(Of ComboBox)(frm, "cboObjectives").SelectedItem = "SAM Site"
                                                        Ctl(Of ComboBox)(frm, "cboType1").SelectedIndex = 1
                                                        Ctl(Of NumericUpDown)(frm, "numNameStart1").Value = 1000
                                                        Ctl(Of NumericUpDown)(frm, "numNameEnd1").Value = 1001
                                                        CloseMessages(Sub() Ctl(Of Button)(frm, "btnPlace").PerformClick())
                                                        Dim bat As BMSUtils.Battalion = main.BattalionTable(main.BattalionTable.Length - 1)
                                                        ' Entity type 120 (class entry 20, the chosen SAM
                                                        ' type), owner 1, name 1000 and objective 6, the
                                                        ' city.
                                                        Assert.Equal({120, 1, 1000, 6}, {CInt(bat.entityType), CInt(bat.owner), CInt(bat.name_id), CInt(bat.aobj.num_)})
                                                    End Using
                                                End Sub))
    End Sub

    ''' <summary>
    ''' All Units on the stand-in mission, as the filter button fills it: the squadrons' patches,
    ''' airbases and fuel, the F-16C flight's callsign, its squadron's airbase and its takeoff, the
    ''' task force's supply and no image cell left Nothing; the flight's UHF once the FLT Radio tab
    ''' adds its callsign.
    ''' </summary>
    <Fact>
    Public Sub FillUnits_FillsColumnsAndColours()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    Dim dgvUnits As DataGridView = Ctl(Of DataGridView)(main, "dgvUnits")
                                                    ' Rows returns the rows whose column 6, the kind,
                                                    ' equals the given text.
                                                    Dim Rows = Function(kind As String) dgvUnits.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CStr(r.Cells(6).Value) = kind).ToArray()
                                                    ' btnAllUnits_Click fills the grid with every unit
                                                    ' of the mission.
                                                    Run(main, "btnAllUnits_Click", main, EventArgs.Empty)

                                                    Dim squads As DataGridViewRow() = Rows("Squadron")
                                                    ' Column 7 holds the airbase name and column 24 the
                                                    ' fuel.
                                                    Assert.Equal({"Alpha Airbase", "Bravo Airbase"}, squads.Select(Function(r) CStr(r.Cells(7).Value)))
                                                    Assert.Equal({"50000", "50000"}, squads.Select(Function(r) CStr(r.Cells(24).Value)))
                                                    ' Column 3 holds each squadron's patch image, not
                                                    ' the FlagBlank image.
                                                    Assert.All(squads, Sub(r) Assert.NotSame(main.FlagBlank, Assert.IsAssignableFrom(Of Drawing.Image)(r.Cells(3).Value)))
                                                    Dim flight As DataGridViewRow = Rows("Flight").Single()
                                                    ' Flight cells: 4 is the callsign, 7 its squadron's
                                                    ' airbase and 9 the takeoff as day and time.
                                                    Assert.Equal({"Viper1", "Alpha Airbase", "1 08:10:00"}, {flight.Cells(4), flight.Cells(7), flight.Cells(9)}.Select(Function(c) CStr(c.Value)))
                                                    ' Column 23 holds the task force's supply.
                                                    Assert.Equal("80", CStr(Rows("Taskforce").Single().Cells(23).Value))
                                                    ' Columns 3 and 5 hold an Image in every row, never
                                                    ' Nothing.
                                                    Assert.All(dgvUnits.Rows.Cast(Of DataGridViewRow)(), Sub(r) Assert.All({r.Cells(3).Value, r.Cells(5).Value}, Sub(v) Assert.IsAssignableFrom(Of Drawing.Image)(v)))

                                                    ' Entering the FLT Radio tab loads it. The radio
                                                    ' dialog then adds callsign Viper with UHF 251.500.
                                                    Run(main, "tabFltComm_Enter", main, EventArgs.Empty)
                                                    AnswerDialogs(Of fclsRadio)(Sub(f)
                                                                                    Ctl(Of TextBox)(f, "txtCallsign").Text = "Viper"
                                                                                    Ctl(Of MaskedTextBox)(f, "mxtUHF").Text = "251.500"
                                                                                    Ctl(Of Button)(f, "btnAdd").PerformClick()
                                                                                End Sub,
                                                                                Sub() Run(main, "btnFltCommAdd_Click", main, EventArgs.Empty))
                                                    Run(main, "btnAllUnits_Click", main, EventArgs.Empty)
                                                    ' After a refill, column 12 shows the UHF without
                                                    ' its dot and column 13 shows NONE.
                                                    Assert.Equal({"251500", "NONE"}, {12, 13}.Select(Function(c) CStr(Rows("Flight").Single().Cells(c).Value)))

                                                    ' Row colours: the stand-in is a clean mission, all white. Then the F-16C flight takes the 35th's
                                                    ' CampId, the 57th (MiG-29) leaves the squadron info table, one Blue brigade names a battalion
                                                    ' the mission lacks, another Red's battalion.
                                                    Assert.All(dgvUnits.Rows.Cast(Of DataGridViewRow)(), Sub(r) Assert.Equal(Color.White, r.DefaultCellStyle.BackColor))
                                                    ' Four changes each expect a colour. The flight
                                                    ' shares a CampId with the first squadron, ReDim
                                                    ' Preserve to upper bound 0 keeps only the first
                                                    ' SquadInfo entry, and two new Blue brigades get
                                                    ' element lists.
                                                    main.FlightTable(0).campId = main.SquadronTable(0).campId
                                                    ReDim Preserve main.CampaignTable(0).SquadInfo(0)
                                                    main.CreateBrigade(4, 1, 1, Id(0), 0, 0)
                                                    main.CreateBrigade(4, 1, 2, Id(0), 0, 0)
                                                    ' Missing and OtherTeam refer to the brigades in the
                                                    ' table, so setting their element lists changes the
                                                    ' mission.
                                                    Dim Missing As BMSUtils.Brigade = main.BrigadeTable(0), OtherTeam As BMSUtils.Brigade = main.BrigadeTable(1)
                                                    ' No unit of the mission has id 8099.
                                                    Missing.element = {Id(8099)}
                                                    ' Battalion 0 is Red's, while this brigade is
                                                    ' Blue's.
                                                    OtherTeam.element = {main.BattalionTable(0).id}
                                                    Run(main, "btnAllUnits_Click", main, EventArgs.Empty)
                                                    ' Column 10 holds "id/0", used here as the key for
                                                    ' each row's background colour.
                                                    Dim Colours As Dictionary(Of String, Color) = dgvUnits.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells(10).Value), Function(r) r.DefaultCellStyle.BackColor)
                                                    ' 8005 and the brigade with the missing battalion
                                                    ' turn red, 8006 and the brigade holding Red's
                                                    ' battalion turn orange, and the untouched units
                                                    ' stay white.
                                                    Assert.Equal({Color.Red, Color.Orange, Color.Red, Color.Orange, Color.White, Color.White, Color.White, Color.White},
                                                                 {"8005", "8006", CStr(Missing.id.num_), CStr(OtherTeam.id.num_), "8007", "8008", "8009", "8010"}.Select(Function(n) Colours(n & "/0")))
                                                End Sub))
    End Sub

    ''' <summary>
    ''' Change Pilot without the pilot pictures (no pilots.idx in the stand-in): Apply gives the
    ''' squadron the pilot picked in the list.
    ''' </summary>
    <Fact>
    Public Sub ChangePilot_WithoutPicturesGivesThePickedPilot()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    ' A rank before the name: the list offers pilots of that rank.
                                                    For i As Integer = 0 To main.PilotsTable.Length - 1
                                                        ' Every pilot name gets the rank prefix, so the list
                                                        ' has pilots of that rank to offer.
                                                        main.PilotsTable(i).Name = "Lt " & main.PilotsTable(i).Name
                                                    Next
                                                    ' Nr is the id of the first squadron's first pilot,
                                                    ' and SquadNr 0 is that squadron.
                                                    Using frm As New fclsChangePilot With {.Nr = main.SquadronTable(0).pilots(0).pilot_id, .SquadNr = 0}
                                                        frm.Show()
                                                        Dim cbo As ComboBox = Ctl(Of ComboBox)(frm, "cboPilots")
                                                        ' The last pilot in the list is picked.
                                                        cbo.SelectedIndex = cbo.Items.Count - 1
                                                        Ctl(Of Button)(frm, "btnApply").PerformClick()
                                                        ' PilotNr indexes PilotsTable, and the pilot at that
                                                        ' index has the name picked in the list.
                                                        Assert.Equal(cbo.Text, main.PilotsTable(frm.PilotNr).Name)
                                                    End Using
                                                End Sub))
    End Sub

    ''' <summary>
    ''' The retask time of the stand-in's first squadron: 45 minutes set, then a click on the day
    ''' to edit it keeps the day and the minutes.
    ''' </summary>
    <Fact>
    Public Sub SquadronRetaskTime_AClickOnTheDayKeepsTheMinutesAndTheDay()
        WithInstall(Sub(dir) OnInstallMain(dir, Sub(main)
                                                    Using frm As fclsSquadron = ShowSquadron(main, 0)
                                                        ' The day text before editing is kept for comparison
                                                        ' afterwards.
                                                        Dim Day As String = Ctl(Of Label)(frm, "lblDay").Text
                                                        ' Clicking the minutes label starts the minute edit
                                                        ' in numTime. Setting 45 and then clicking the day
                                                        ' label must store the 45 and leave the day as it
                                                        ' was.
                                                        Run(frm, "lblMin_Click", frm, EventArgs.Empty)
                                                        Ctl(Of NumericUpDown)(frm, "numTime").Value = 45
                                                        Run(frm, "lblDay_Click", frm, EventArgs.Empty)
                                                        Assert.Equal({Day, "45"}, {Ctl(Of Label)(frm, "lblDay").Text, Ctl(Of Label)(frm, "lblMin").Text})
                                                    End Using
                                                End Sub))
    End Sub

End Class
