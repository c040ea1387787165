Imports System.Windows.Forms
Imports MissionCommander
Imports BMSUtils.F4Structs

' The test classes of all areas open main windows; Windows Forms under Mono is not safe to use from
' two threads at once, so the classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Convert Mission: the stored "Always" lists and the translations of an earlier mission's units
''' and objectives to the current database. Each test puts a small earlier and current database
''' and an earlier mission (its records as read, and the untranslated copy) into a main window;
''' only paths that need no dialog are taken. The last test converts the stand-in install's
''' te_new.tac (stubs/FakeInstall) for a second install whose database is numbered differently.
''' They open a form, so they run under xvfb-run.
''' </summary>
Public Class ConvertTests

    Private Shared Function UnitData(ByVal ct As Short, ByVal name As String, ByVal vehCt As Short) As UnitClassDataType
        Dim u As New UnitClassDataType
        u.Index = ct
        u.Name = name.ToCharArray()
        u.VehicleType = New Short(15) {}
        u.VehicleType(0) = vehCt
        Return u
    End Function

    Private Shared Function Veh(ByVal name As String) As VehicleClassDataType
        Dim v As New VehicleClassDataType
        v.Name = name.ToCharArray()
        v.Weapon = New Short(15) {}
        v.Weapons = New Byte(15) {}
        Return v
    End Function

    Private Shared Function Wpn(ByVal name As String) As WeaponClassDataType
        Dim w As New WeaponClassDataType
        w.Name = name.ToCharArray()
        Return w
    End Function

    ''' <summary>
    ''' Earlier database: CT 1 squadron and CT 2 flight of the "F-16C" (CT 3), CT 4 battalion
    ''' "Armor Bn", CT 5 taskforce "Naval Group", CT 6 object "Airbase"; weapons 1 "AIM-9M",
    ''' 2 "Mk-82". Current database: CT 1 "F-16CM" (vehicle 0), CT 2 squadron and CT 3 flight of
    ''' it, CT 4 "F-16C" (vehicle 1) with CT 5 its squadron, CT 6 battalion "Armor Bn", CT 7
    ''' taskforce "Naval Group", CT 8 object "Airbase"; weapons 1 "Mk-82", 2 "AIM-9M".
    ''' </summary>
    Private Shared Function NewMain(Optional ByVal frm As fclsMain = Nothing) As fclsMain
        If frm Is Nothing Then frm = New fclsMain
        frm.prevClassTableEntries = {ClassEntry({0, 0, 0, 0}, 0), ClassEntry({2, 6, 3, 0}, 0), ClassEntry({2, 6, 1, 0}, 1), ClassEntry({2, 1, 1, 0}, 0),
                                     ClassEntry({3, 6, 1, 0}, 2), ClassEntry({4, 6, 1, 0}, 3), ClassEntry({3, 4, 1, 0}, 0)}
        frm.prevUnitDataEntries = {UnitData(1, "F-16C Sq", 3), UnitData(2, "F-16C Fl", 3), UnitData(4, "Armor Bn", 0), UnitData(5, "Naval Group", 0)}
        frm.prevVehicleDataEntries = {Veh("F-16C")}
        frm.prevWeaponDataEntries = {Wpn(""), Wpn("AIM-9M"), Wpn("Mk-82")}
        Dim o As New ObjClassDataType
        o.Name = "Airbase".ToCharArray()
        frm.prevObjectDataEntries = {o}

        frm.classTableEntries = {ClassEntry({0, 0, 0, 0}, 0), ClassEntry({2, 1, 1, 0}, 0), ClassEntry({2, 6, 3, 0}, 0), ClassEntry({2, 6, 1, 0}, 1), ClassEntry({2, 1, 1, 0}, 1),
                                 ClassEntry({2, 6, 3, 0}, 2), ClassEntry({3, 6, 1, 0}, 3), ClassEntry({4, 6, 1, 0}, 4), ClassEntry({3, 4, 1, 0}, 0)}
        frm.UnitDataEntries = {UnitData(2, "F-16CM Sq", 1), UnitData(3, "F-16CM Fl", 1), UnitData(5, "F-16C Sq", 4),
                               UnitData(6, "Armor Bn", 0), UnitData(7, "Naval Group", 0)}
        frm.VehicleDataEntries = {Veh("F-16CM"), Veh("F-16C")}
        frm.WeaponDataEntries = {Wpn(""), Wpn("Mk-82"), Wpn("AIM-9M")}
        frm.WeaponListDataTable = {}
        Dim n As New ObjClassDataType
        n.Index = 8
        n.Name = "Airbase".ToCharArray()
        frm.ObjectDataEntries = {n}
        frm.ObjectiveTable = New BMSUtils.Objective() {}
        frm.prevObjectiveTable = New BMSUtils.Objective() {}
        frm.SquadronTable = New BMSUtils.Squadron() {}
        frm.ConvPath = Path.Combine(Path.GetTempPath(), "ConvTests" & Guid.NewGuid().ToString("N")) & "\"
        frm.prevTheater = "Korea"
        Return frm
    End Function

    ''' <summary>Puts one earlier unit into the mission twice: as read (UnitTable) and untranslated (prevUnitTable).</summary>
    Private Shared Sub AddUnit(Of T As BMSUtils.Unit)(ByVal frm As fclsMain, ByVal make As Func(Of T), ByVal ct As Integer, ByRef mission As T, ByRef earlier As T)
        mission = make() : earlier = make()
        mission.entityType = CUShort(ct + ENTITY_TYPE_OFFSET) : earlier.entityType = CUShort(ct + ENTITY_TYPE_OFFSET)
        frm.UnitTable = {mission}
        frm.prevUnitTable = {earlier}
    End Sub

    Private Shared Function NewSquadron() As BMSUtils.Squadron
        Return New BMSUtils.Squadron(New Byte(8191) {}, 0, 109, False)
    End Function

    Private Shared Function NewFlight() As BMSUtils.Flight
        Return New BMSUtils.Flight(New Byte(8191) {}, 0, 109)
    End Function

    <Fact>
    Public Sub StoredList_WrittenAnswerIsReadBackByLoadConv()
        Using frm As fclsMain = NewMain()
            Dim args As Object() = {frm.arrAcConv, "Aircraft", "F-16C", "F-16CM"}
            Run(frm, "StoreConv", args)
            Assert.True(File.Exists(frm.ConvPath & "Korea\Aircraft.txt"))
            frm.arrAcConv = {}
            frm.LoadConvAc()
            Assert.Equal(1, frm.arrAcConv.Length)
            Assert.Equal("F-16C", frm.arrAcConv(0).PrevName)
            Assert.Equal("F-16CM", frm.arrAcConv(0).NewName)
            Directory.Delete(frm.ConvPath.Replace("\", "/"), True)
        End Using
    End Sub

    <Fact>
    Public Sub LoadConv_ReadsEachListOfTheEarlierTheaterAndSkipsBadLines()
        Using frm As fclsMain = NewMain()
            Directory.CreateDirectory(frm.ConvPath & "Korea")
            File.WriteAllLines(frm.ConvPath & "Korea\Objectives.txt", {"6" & vbTab & "8", "no line", "x" & vbTab & "8"})
            File.WriteAllLines(frm.ConvPath & "Korea\Weapons.txt", {"Mk-82" & vbTab & "No Weapon"})
            frm.LoadConvObj()
            frm.LoadConvWpn()
            frm.LoadConvBat()
            Assert.Equal(1, frm.arrObjConv.Length)
            Assert.Equal(6, frm.arrObjConv(0).PrevCt)
            Assert.Equal(8, frm.arrObjConv(0).NewCt)
            Assert.Equal("No Weapon", frm.arrWpnConv(0).NewName)
            Assert.Empty(frm.arrBatConv)
            Directory.Delete(frm.ConvPath.Replace("\", "/"), True)
        End Using
    End Sub

    <Fact>
    Public Sub TransAc_StoredAnswerChangesTheSquadronsType()
        Using frm As fclsMain = NewMain()
            Dim sq As BMSUtils.Squadron = Nothing, prevSq As BMSUtils.Squadron = Nothing
            AddUnit(frm, AddressOf NewSquadron, 1, sq, prevSq)
            ' The current database has an "F-16C" too; the stored answer goes first.
            frm.arrAcConv = {New fclsMain.ConvAc With {.PrevName = "F-16C", .NewName = "F-16CM"}}
            Assert.True(frm.TransAc())
            Assert.Equal(102, CInt(sq.entityType))
            Assert.Equal(101, CInt(prevSq.entityType))
        End Using
    End Sub

    ''' <summary>
    ''' Runs test on the default main form (the one the mapping dialogs read and flag as fclsMain)
    ''' set up as NewMain sets up a form; the later tests get a fresh one.
    ''' </summary>
    Private Shared Sub OnNewMain(ByVal test As Action(Of fclsMain))
        OnDefaultMain(Sub(frm) test(NewMain(frm)))
    End Sub

    ''' <summary>
    ''' Runs act while a timer answers each dialog T it shows: look reads it (when given), "Always"
    ''' is cleared, then strButton pressed; other modal windows are closed.
    ''' </summary>
    Private Shared Sub AnswerSelect(Of T As Form)(ByVal strButton As String, ByVal act As Action, Optional ByVal look As Action(Of T) = Nothing)
        AnswerDialogs(Of T)(Sub(dlg)
                                If look IsNot Nothing Then look(dlg)
                                Ctl(Of CheckBox)(dlg, "chbAlways").Checked = False
                                Ctl(Of Button)(dlg, strButton).PerformClick()
                            End Sub, act)
    End Sub

    <Fact>
    Public Sub TransAc_CancelledDialogStopsAndLeavesTheMissionUnchanged()
        OnNewMain(Sub(frm)
                      Dim sq As BMSUtils.Squadron = Nothing, prevSq As BMSUtils.Squadron = Nothing
                      AddUnit(frm, AddressOf NewSquadron, 1, sq, prevSq)
                      ' No current aircraft has the earlier name and none is stored: the dialog asks.
                      frm.prevVehicleDataEntries(0).Name = "F-4E".ToCharArray()
                      frm.VehicleDataEntries(0).Index = 1 ' the dialog lists the current aircraft
                      Dim ok As Boolean = True
                      AnswerSelect(Of fclsSelectAc)("btnCancel", Sub() ok = frm.TransAc())
                      Assert.False(ok)
                      Assert.True(frm.StopConvert)
                      Assert.Equal(101, CInt(sq.entityType))
                      Assert.False(File.Exists(frm.ConvPath & "Korea\Aircraft.txt"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub TransWpn_SquadronStoresTakeTheAnswerGivenForAFlightsLoadout()
        OnNewMain(Sub(frm)
                      Dim sq = NewSquadron(), prevSq = NewSquadron(), fl = NewFlight(), prevFl = NewFlight()
                      sq.entityType = 101 : prevSq.entityType = 101 : fl.entityType = 103 : prevFl.entityType = 102
                      frm.UnitTable = {sq, fl}
                      frm.prevUnitTable = {prevSq, prevFl}
                      prevSq.stores(2) = 20
                      Dim ld As New LoadoutStruct With {.WeaponID = New UShort(15) {}, .WeaponCount = New Byte(15) {}}
                      ld.WeaponID(2) = 2 : ld.WeaponCount(2) = 4
                      prevFl.loadout = {ld}
                      ' The current Mk-82 has another name: the dialog asks, offering hardpoint 2's weapon.
                      frm.WeaponDataEntries(1).Name = "Mk-82 LD".ToCharArray()
                      frm.VehicleDataEntries(0).Weapon(2) = 1 : frm.VehicleDataEntries(0).Weapons(2) = 2
                      frm.SimWeaponDataEntries = {New SimWeaponDataType}
                      frm.prevSimWeaponDataEntries = {New SimWeaponDataType}
                      Dim ok As Boolean
                      AnswerSelect(Of fclsSelectWpn)("btnApply", Sub() ok = frm.TransWpn())
                      Assert.True(ok)
                      Assert.Equal(1, CInt(fl.loadout(0).WeaponID(2)))
                      Assert.Equal(20, CInt(sq.stores(1)))
                  End Sub)
    End Sub

    <Fact>
    Public Sub TransAc_WithoutStoredAnswerTakesTheAircraftOfTheSameNameAndTheFlightType()
        Using frm As fclsMain = NewMain()
            Dim fl As BMSUtils.Flight = Nothing, prevFl As BMSUtils.Flight = Nothing
            AddUnit(frm, AddressOf NewFlight, 2, fl, prevFl)
            frm.arrAcConv = {New fclsMain.ConvAc With {.PrevName = "F-16C", .NewName = "F-16CM"}}
            Assert.True(frm.TransAc())
            Assert.Equal(103, CInt(fl.entityType))
            Dim sq As BMSUtils.Squadron = Nothing, prevSq As BMSUtils.Squadron = Nothing
            AddUnit(frm, AddressOf NewSquadron, 1, sq, prevSq)
            frm.arrAcConv = {}
            Assert.True(frm.TransAc())
            Assert.Equal(105, CInt(sq.entityType))
        End Using
    End Sub

    <Fact>
    Public Sub TransWpn_MapsLoadoutAndStoresByNameAndStoredAnswer()
        Using frm As fclsMain = NewMain()
            Dim fl As BMSUtils.Flight = Nothing, prevFl As BMSUtils.Flight = Nothing
            AddUnit(frm, AddressOf NewFlight, 2, fl, prevFl)
            fl.entityType = 103
            Dim ld As New LoadoutStruct
            ld.WeaponID = New UShort(15) {}
            ld.WeaponCount = New Byte(15) {}
            ld.WeaponID(1) = 1 : ld.WeaponCount(1) = 2
            ld.WeaponID(2) = 2 : ld.WeaponCount(2) = 4
            prevFl.loadout = {ld}
            ' Hardpoint 1 takes the AIM-9M (current id 2); the Mk-82 is stored as no weapon.
            frm.VehicleDataEntries(0).Weapon(1) = 2 : frm.VehicleDataEntries(0).Weapons(1) = 2
            frm.arrWpnConv = {New fclsMain.ConvWpn With {.PrevName = "Mk-82", .NewName = "No Weapon"}}
            Assert.True(frm.TransWpn())
            Assert.Equal(2, CInt(fl.loadout(0).WeaponID(1)))
            Assert.Equal(2, CInt(fl.loadout(0).WeaponCount(1)))
            Assert.Equal(0, CInt(fl.loadout(0).WeaponID(2)))
            Assert.Equal(0, CInt(fl.loadout(0).WeaponCount(2)))
            Assert.Equal(1, CInt(prevFl.loadout(0).WeaponID(1)))

            Dim sq As BMSUtils.Squadron = Nothing, prevSq As BMSUtils.Squadron = Nothing
            AddUnit(frm, AddressOf NewSquadron, 1, sq, prevSq)
            frm.arrWpnConv = {}
            prevSq.stores(1) = 10
            prevSq.stores(2) = 20
            Assert.True(frm.TransWpn())
            Assert.Equal(10, CInt(sq.stores(2)))
            Assert.Equal(20, CInt(sq.stores(1)))
        End Using
    End Sub

    <Fact>
    Public Sub TransWpn_KeepsSquadronStoresOfWeaponIndexZero()
        Using frm As fclsMain = NewMain()
            Dim sq As BMSUtils.Squadron = Nothing, prevSq As BMSUtils.Squadron = Nothing
            AddUnit(frm, AddressOf NewSquadron, 1, sq, prevSq)
            frm.prevWeaponDataEntries(0).Name = "AIM-120C".ToCharArray()
            frm.WeaponDataEntries(0).Name = "AIM-120C".ToCharArray()
            prevSq.stores(0) = 40
            Assert.True(frm.TransWpn())
            Assert.Equal(40, CInt(sq.stores(0)))
        End Using
    End Sub

    <Fact>
    Public Sub WpnCountOnHpt_IsTheListsQuantityOfTheWeapon()
        Using frm As fclsMain = NewMain()
            Dim wl As New WeaponListDataType
            wl.WeaponID = {5, 7}
            wl.Quantity = {2, 6}
            frm.WeaponListDataTable = {wl}
            Assert.Equal(6, frm.WpnCountOnHpt(0, 7))
            Assert.Equal(0, frm.WpnCountOnHpt(0, 3))
            Assert.Equal(0, frm.WpnCountOnHpt(1, 7))
        End Using
    End Sub

    <Fact>
    Public Sub TransBatAndTF_TakeTheUnitOfTheSameName()
        Using frm As fclsMain = NewMain()
            Dim bat = New BMSUtils.Battalion(New Byte(8191) {}, 0, 109)
            Dim prevBat = New BMSUtils.Battalion(New Byte(8191) {}, 0, 109)
            Dim tf = New BMSUtils.TaskForce(New Byte(8191) {}, 0, 109)
            Dim prevTf = New BMSUtils.TaskForce(New Byte(8191) {}, 0, 109)
            bat.entityType = 104 : prevBat.entityType = 104
            tf.entityType = 105 : prevTf.entityType = 105
            frm.UnitTable = {bat, tf}
            frm.prevUnitTable = {prevBat, prevTf}
            frm.BattalionTable = {bat}
            Assert.True(frm.TransBat())
            Assert.True(frm.TransTF())
            Assert.Equal(106, CInt(bat.entityType))
            Assert.Equal(107, CInt(tf.entityType))
        End Using
    End Sub

    ''' <summary>
    ''' A taskforce has no dialog: the user adds the answer to the stored list, as the message
    ''' says, and the next TransTF takes it.
    ''' </summary>
    <Fact>
    Public Sub TransTF_TakesTheAnswerAddedToTheStoredList()
        Using frm As fclsMain = NewMain()
            Dim tf As BMSUtils.TaskForce = Nothing, prevTf As BMSUtils.TaskForce = Nothing
            AddUnit(frm, Function() New BMSUtils.TaskForce(New Byte(8191) {}, 0, 109), 5, tf, prevTf)
            frm.prevUnitDataEntries(3).Name = "Old Group".ToCharArray()
            Directory.CreateDirectory(frm.ConvPath & "Korea")
            File.WriteAllLines(frm.ConvPath & "Korea\Taskforces.txt", {"Old Group" & vbTab & "Naval Group"})
            Dim ok As Boolean
            CloseMessages(Sub() ok = frm.TransTF())
            Assert.True(ok)
            Assert.Equal(107, CInt(tf.entityType))
            Directory.Delete(frm.ConvPath.Replace("\", "/"), True)
        End Using
    End Sub

    <Fact>
    Public Sub TransObj_StoredAnswerByEarlierClassEntry()
        Using frm As fclsMain = NewMain()
            Dim obj = New BMSUtils.Objective(New Byte(8191) {}, 0, 109)
            Dim prevObj = New BMSUtils.Objective(New Byte(8191) {}, 0, 109)
            obj.entityType = 106 : prevObj.entityType = 106
            frm.ObjectiveTable = {obj}
            frm.prevObjectiveTable = {prevObj}
            ' Another name, so only the stored answer finds the current entry.
            frm.prevObjectDataEntries(0).Name = "Old Airbase".ToCharArray()
            frm.arrObjConv = {New fclsMain.ConvObj With {.PrevCt = 6, .NewCt = 8}}
            Assert.True(frm.TransObj())
            Assert.Equal(108, CInt(obj.entityType))
        End Using
    End Sub

    ''' <summary>
    ''' The current object's name differs from the earlier one in case only: Select Object finds
    ''' it and closes by itself, and the objective gets its class entry (CT 8).
    ''' </summary>
    <Fact>
    Public Sub TransObj_NameMatchInSelectObjectGivesTheNewType()
        OnNewMain(Sub(frm)
                      Dim obj = New BMSUtils.Objective(New Byte(8191) {}, 0, 109)
                      Dim prevObj = New BMSUtils.Objective(New Byte(8191) {}, 0, 109)
                      obj.entityType = 106 : prevObj.entityType = 106
                      frm.ObjectiveTable = {obj}
                      frm.prevObjectiveTable = {prevObj}
                      frm.prevObjectDataEntries(0).Name = "AIRBASE".ToCharArray()
                      Dim ok As Boolean
                      CloseMessages(Sub() ok = frm.TransObj())
                      Assert.True(ok)
                      Assert.Equal(108, CInt(obj.entityType))
                      Directory.Delete(frm.ConvPath.Replace("\", "/"), True)
                  End Sub)
    End Sub

    ''' <summary>
    ''' The objective (earlier CT 6, the airbase) is still of the earlier numbering while
    ''' Select Objective asks for a squadron's airbase; the dialog shows the type it gets (CT 8).
    ''' </summary>
    <Fact>
    Public Sub TransObj_SelectObjectiveShowsTheTranslatedType()
        OnNewMain(Sub(frm)
                      Dim obj = New BMSUtils.Objective(New Byte(8191) {}, 0, 109)
                      Dim prevObj = New BMSUtils.Objective(New Byte(8191) {}, 0, 109)
                      obj.entityType = 106 : prevObj.entityType = 106
                      frm.ObjectiveTable = {obj}
                      frm.prevObjectiveTable = {prevObj}
                      Dim sq = NewSquadron()
                      sq.airbase_id = New VU_ID With {.num_ = 99}
                      frm.SquadronTable = {sq}
                      Dim shown As String = Nothing
                      Dim ok As Boolean
                      AnswerSelect(Of fclsSelectObj)("btnApply", Sub() ok = frm.TransObj(),
                                                      Sub(dlg) shown = CStr(Ctl(Of DataGridView)(dlg, "dgvObjectives")(2, 0).Value))
                      Assert.True(ok)
                      Assert.Equal("Airbase", shown)
                      Assert.Equal(108, CInt(obj.entityType))
                  End Sub)
    End Sub

    <Fact>
    Public Sub EarlierMission_TranslatedSavedAndReadBack_UsesTheCurrentTypes()
        Dim root As String = Path.Combine(Path.GetTempPath(), "conv_" & Guid.NewGuid().ToString("N"))
        Try
            Dim cur As String = Path.Combine(root, "cur"), prev As String = Path.Combine(root, "prev")
            FakeInstall.Program.WriteInstall(cur)
            FakeInstall.Program.WriteInstall(prev)
            FakeInstall.Renumbered.RenumberInstall(cur)
            Dim p As String = FakeInstall.Program.ProgramPathOf(prev)

            Using frm As fclsMain = LoadStandIn(FakeInstall.Program.ProgramPathOf(cur))
                frm.prevObjectdir = p & "\Data\terrdata\objects\"
                Run(frm, "PrevLoadDatabase")
                Dim ok As Boolean
                CloseMessages(Sub() ok = frm.PrevLoadMission(p & "\Data\Campaign\Save\" & FakeInstall.TeMission.FILE_NAME))
                Assert.True(ok)
                Dim before As Integer() = frm.UnitTable.Select(Function(u) CInt(u.entityType)).ToArray()
                Assert.True(frm.TransAc() AndAlso frm.TransWpn() AndAlso frm.TransBat() AndAlso frm.TransTF() AndAlso frm.TransObj())
                Dim after As Integer() = frm.UnitTable.Select(Function(u) CInt(u.entityType)).ToArray()
                Assert.Equal(before.Select(Function(x) x + 1), after)
                Assert.Equal(before, frm.prevUnitTable.Select(Function(u) CInt(u.entityType)))
                CloseMessages(Sub() frm.SaveTE())

                Using frm2 As fclsMain = OpenStandIn(frm.strFalconDir, strFile:=frm.SaveFile)
                    Assert.Equal(after, frm2.UnitTable.Select(Function(u) CInt(u.entityType)))
                    Assert.Equal(frm.ObjectiveTable.Select(Function(o) CInt(o.entityType)), frm2.ObjectiveTable.Select(Function(o) CInt(o.entityType)))
                End Using
            End Using
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

End Class
