Imports System.Reflection
Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' Area K: frequency rules and the double-frequency report of Station ILS, the TE unit lists,
''' the text strings files, the mission data file and the pilots tab.
''' </summary>
Public Class ListsAndStringsTests

    ''' <summary>
    ''' Each test gets its own temporary folder, because xUnit builds a new instance of the class
    ''' for each test. The trailing separator lets file names be joined with a plain &amp;.
    ''' </summary>
    Private ReadOnly m_Dir As String = Path.Combine(Path.GetTempPath(), "ListsAndStrings_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar

    ''' <summary>
    ''' Creates the folder before any test writes into it. File.WriteAllText and the savers that
    ''' write into campaigndir need the folder to exist.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(m_Dir)
    End Sub

    <Fact>
    Public Sub FrequencyRules_RangeRasterAndReserved()
        Using f As New fclsMain
            ' The UHF codes checked, in kHz: 0 gives -1. Both band ends, 225000 and 399975, give
            ' 0. 224975, just below, gives 2, and 400000, just above, gives 3. 251010, which is
            ' off the 25 kHz step, gives 1. The guard frequency 243000 gives 4.
            Assert.Equal({-1, 0, 0, 2, 3, 1, 4}, {f.CheckValidUHF(0), f.CheckValidUHF(225000), f.CheckValidUHF(399975), f.CheckValidUHF(224975),
                                                  f.CheckValidUHF(400000), f.CheckValidUHF(251010), f.CheckValidUHF(243000)})
            ' The VHF codes: 0 gives -1, 118000 gives 0, the guard frequency 121500 gives 4,
            ' 123450 gives 7, 144025 gives 3 and 127010 gives 1.
            Assert.Equal({-1, 0, 4, 7, 3, 1}, {f.CheckValidVHF(0), f.CheckValidVHF(118000), f.CheckValidVHF(121500), f.CheckValidVHF(123450),
                                               f.CheckValidVHF(144025), f.CheckValidVHF(127010)})
            ' The 30 to 61 MHz band is valid only from version 36 build 23140 on.
            f.MinorPart = 35
            ' Build 23140 alone is not enough. With minor part 35, 40500 still lies outside and
            ' gives code 2.
            f.Build = 23140
            Assert.Equal(2, f.CheckValidVHF(40500))
            f.MinorPart = 36
            ' From minor part 36 on, 40500 is valid (0). 80000, between the low band and 118 MHz,
            ' gives 1, and 29975, just under 30 MHz, gives 2.
            Assert.Equal({0, 1, 2}, {f.CheckValidVHF(40500), f.CheckValidVHF(80000), f.CheckValidVHF(29975)})
            ' Localizer channels: 108.10 to 111.95 with an odd tenth.
            Assert.Equal({2, 0, 0, 1, 1, 1}, {f.CheckValidILS(0), f.CheckValidILS(10810), f.CheckValidILS(10955), f.CheckValidILS(10820),
                                              f.CheckValidILS(11205), f.CheckValidILS(10812)})
        End Using
    End Sub

    <Fact>
    Public Sub DoubleReport_ListsTheDoubledUhf()
        Using f As New fclsMain
            ' Three stations. Stations 0 and 1 share 251000, one as its UHF and one as its ground
            ' UHF. Station 2 shares 260000 with flight radio 0, whose frequencies are held as
            ' strings.
            ReDim f.StationIls(2)
            f.StationIls(0).CampId = 10
            f.StationIls(0).UHF = 251000
            f.StationIls(1).CampId = 11
            f.StationIls(1).GroundUHF = 251000
            f.StationIls(2).CampId = 12
            f.StationIls(2).UHF = 260000
            ReDim f.FltRadio(0)
            f.FltRadio(0).Uhf = "260000"
            f.FltRadio(0).Vhf = "NONE"
            ' The two stations clashing with each other give 9, and station 2's clash with the
            ' flight radio gives 8. A frequency of 0 is not counted and gives 0.
            Assert.Equal({9, 9, 8, 0}, {f.CheckDoubleUhf(1, 0, 251000), f.CheckDoubleUhf(1, 1, 251000), f.CheckDoubleUhf(1, 2, 260000), f.CheckDoubleUhf(1, 2, 0)})
            ' Each doubled entry is listed with its index, its CampId, the field (UHF, or GND for
            ' the ground UHF) and the frequency in MHz. For example, 251000 appears as 251.000.
            Dim Report As String = CStr(Run(f, "GetDoubleReport"))
            Assert.Contains("0 (CampId 10) UHF 251.000", Report)
            Assert.Contains("1 (CampId 11) GND 251.000", Report)
            ' A station's tower and ATIS on one frequency is a double, its own tower alone is not.
            f.StationIls(0).VHF = 126200
            ' Station 0 compared with its own tower frequency, with nothing else on 126200, gives
            ' 0.
            Assert.Equal(0, f.CheckDoubleVhf(1, 0, 126200))
            f.StationIls(0).ATIS_freq_VHF = 126200
            Assert.Equal(9, f.CheckDoubleVhf(1, 0, 126200))
        End Using
    End Sub

    <Fact>
    Public Sub TeNavalList_ReadsWhatTheSaverWrites()
        ' The file mixes several line kinds: a header comment, a blank line, a comment line, a
        ' tab-separated line, a space-separated line with a trailing // comment, and a line whose
        ' side is not a number. Only the two all-numeric lines must survive.
        File.WriteAllText(m_Dir & "tenavalunits.lst",
                          "// Side SubType Specific" & vbNewLine & vbNewLine & "// Side 1 = Chinese //" & vbNewLine & "1" & vbTab & "3" & vbTab & "7" & vbNewLine &
                          "5 2 4 // comment" & vbNewLine & "x 1 2" & vbNewLine)
        Using f As New fclsMain
            ' Empty class and unit tables are set so that the read and the grid fill run with no
            ' unit data loaded.
            f.classTableEntries = New BMSUtils.F4Structs.Falcon4EntityClassType() {}
            f.UnitDataEntries = New BMSUtils.F4Structs.UnitClassDataType() {}
            Run(f, "ReadTeNavalUnits", m_Dir & "tenavalunits.lst")
            Assert.Equal(2, f.TeNavalUnits.Length)
            Assert.Equal({1, 3, 7, 5, 2, 4}, {f.TeNavalUnits(0).Side, f.TeNavalUnits(0).SubType, f.TeNavalUnits(0).Specific,
                                              f.TeNavalUnits(1).Side, f.TeNavalUnits(1).SubType, f.TeNavalUnits(1).Specific})
            Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvTeNavalUnits")
            ' The grid has one row per entry read, and column 1 of row 1 shows side 5 as US.
            Assert.Equal(2, dgv.Rows.Count)
            Assert.Equal("US", CStr(dgv(1, 1).Value))
        End Using
    End Sub

    <Fact>
    Public Sub TeGroundList_MoveKeepsListAndGridInStep()
        Using f As New fclsMain
            f.classTableEntries = New BMSUtils.F4Structs.Falcon4EntityClassType() {}
            f.UnitDataEntries = New BMSUtils.F4Structs.UnitClassDataType() {}
            ' A list file that does not exist reads as an empty array, not Nothing.
            f.TeUnits = CType(Run(f, "ReadTeList", m_Dir & "none.lst"), BMSUtils.F4Structs.TeUnits())
            Assert.Empty(f.TeUnits)
            ' Two entries: side 3, and side 4 with subtype 9.
            ReDim f.TeUnits(1)
            f.TeUnits(0).Side = 3
            f.TeUnits(1).Side = 4
            f.TeUnits(1).SubType = 9
            Run(f, "FillTeUnits")
            Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvTeUnits")
            ' Only row 1 is selected, so moving up swaps it with row 0.
            dgv.ClearSelection()
            dgv.Rows(1).Selected = True
            Run(f, "MoveTeUnitsUpDown", True)
            ' The array and the grid are checked together. After the move, side 4 (shown as
            ' Soviet) and its subtype 9 sit in row 0 of both.
            Assert.Equal({4, 3}, {f.TeUnits(0).Side, f.TeUnits(1).Side})
            Assert.Equal({"Soviet", "9"}, {CStr(dgv(1, 0).Value), CStr(dgv(2, 0).Value)})
        End Using
    End Sub

    <Fact>
    Public Sub TePlanes_SavedListReadsBack()
        Using f As New fclsMain
            ReDim f.TePlanes(0)
            ' Every field is set, so the structure comparison below covers the whole record.
            f.TePlanes(0) = New BMSUtils.F4Structs.TePlanes With {.ID = 7, .Name = "F-16C Block 50", .Type = 1, .SubType = 2, .Specific = 3, .textId = 40, .UnitIcon = 10070, .UnitSubType = 8}
            f.SaveTePlanes(m_Dir & "TePlanes.lst")
            ' An extra line with x as its third field is appended after the saved line. The reader
            ' must skip it, so the array read back equals the one saved.
            File.AppendAllText(m_Dir & "TePlanes.lst", "1 2 x 4 5 6 7 // not a plane" & vbNewLine)
            Assert.Equal(f.TePlanes, f.ReadTePlanes(m_Dir & "TePlanes.lst"))
        End Using
    End Sub

    <Fact>
    Public Sub TePlanesAndObjStrings_FillColumns()
        WithInstall(Sub(strDir)
                    Using f As fclsMain = OpenStandIn(strDir)
                        ' The handler is called directly, with no sender and empty arguments, as
                        ' entering the tab would call it.
                        Run(f, "tabPlanes_Enter", Nothing, EventArgs.Empty)
                        ' The MiG-29 row: the icons of the stand-in's MiG-29 flight (10066) and squadron (10065) types; with no icon art the pictures are blank.
                        Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvTePlanes")
                        Assert.Equal({"MiG-29", "10066", "10065"}, {CStr(dgv(5, 0).Value), CStr(dgv(11, 0).Value), CStr(dgv(13, 0).Value)})
                        Assert.All({10, 12, 14}, Sub(c) Assert.NotNull(dgv(c, 0).Value))
                        ' Obj Strings: Alpha Airbase names one Blue objective; string 0 names none and is orange.
                        Run(f, "FillObjStrings")
                        dgv = Ctl(Of DataGridView)(f, "dgvObjText")
                        ' Row 1 is string 1, Alpha Airbase. Its owner column reads Blue and its
                        ' count says one objective is named by it.
                        Assert.Equal({"Alpha Airbase", "Blue", "1"}, {CStr(dgv(1, 1).Value), CStr(dgv(2, 1).Value), CStr(dgv(3, 1).Value)})
                        Assert.Equal({"", "0", "Orange"}, {CStr(dgv(2, 0).Value), CStr(dgv(3, 0).Value), dgv.Rows(0).DefaultCellStyle.BackColor.Name})
                        ' Only a string that names no objective gets the orange row colour.
                        Assert.NotEqual(Drawing.Color.Orange, dgv.Rows(1).DefaultCellStyle.BackColor)
                    End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub TextStrings_TxtExportImportAndIdxWchRoundTrip()
        Using f As New fclsMain
            f.campaigndir = m_Dir
            ' The four strings are a plain one, an empty one, one with a line break and one with a
            ' tab. The TXT format must therefore carry both separators inside a string and keep
            ' the empty entry.
            f.StringText = {"Alpha", "", "Two" & vbCrLf & "lines", "Tab" & vbTab & "in"}
            Run(f, "WriteTextStringsTXT", m_Dir & "strings.txt")
            ' Nothing is passed as the list to hand back when the file holds no valid line.
            Assert.Equal(f.StringText, CType(Run(f, "ReadTextStringsTXT", m_Dir & "strings.txt", Nothing), String()))
            ' SaveTextStrings writes into campaigndir, which is m_Dir, and ReadTextStrings reads
            ' the same files back.
            f.SaveTextStrings()
            Dim Saved As String() = f.StringText
            f.StringText = New String() {}
            Run(f, "ReadTextStrings")
            Assert.Equal(Saved, f.StringText)
            ' StringIndex holds each string's start offset plus the end of the last one. Alpha
            ' spans 0 to 5. The empty string starts and ends at 5. Two, CR LF, lines is 10
            ' characters long and ends at 15. Tab, tab, in is 6 long and ends at 21.
            Assert.Equal({0, 5, 5, 15, 21}, f.StringIndex.Select(Function(x) CInt(x)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub MissionData_SavedFileReadsBackAndCopyAllGivesTheDefault()
        Using f As New fclsMain
            ' Version 36 build 21278 chooses the mission type layout. AmisInteger is asked with
            ' the same numbers for the index of AMIS_BARCAP.
            f.MinorPart = 36
            f.Build = 21278
            File.WriteAllText(m_Dir & "md.xml", "<MissionData><Team Num=""-1""><AMIS_BARCAP><LoiterTime>30</LoiterTime><HoldingTime>120</HoldingTime>" &
                              "<Flags>0x5</Flags></AMIS_BARCAP></Team><Team Num=""2""/></MissionData>")
            ' Team -1 carries loiter time 30, holding time 120 and flags 0x5, while team 2 has no
            ' mission data.
            Run(f, "LoadMissionData", m_Dir & "md.xml")
            Run(f, "SaveMissionData", m_Dir & "md2.xml")
            Assert.True(CBool(Run(f, "ReadMissionData", m_Dir & "md2.xml")))
            Dim Data As fclsMain.MissionDataTeams() = Fld(Of fclsMain.MissionDataTeams())(f, "arrMissionData")
            Dim i As Integer = BMSUtils.CampLib.AmisInteger("AMIS_BARCAP", 36, 21278)
            ' After the save and the read, the team -1 values are found at Data(8).
            Assert.Equal({30, 120}, {CInt(Data(8).MissionData(i).loiterTime), CInt(Data(8).MissionData(i).holdingTime)})
            ' The flags stay the hex text they were written as.
            Assert.Equal("0x5", Data(8).MissionData(i).flags)
            Assert.False(Data(3).TeamIncluded)
            ' MissionDataFile is a non-public field. It is pointed at md2.xml so that the copy-all
            ' click writes to the file read back next.
            GetType(fclsMain).GetField("MissionDataFile", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, m_Dir & "md2.xml")
            Run(f, "btnMissionDataCopyAll_Click", Nothing, EventArgs.Empty)
            Run(f, "ReadMissionData", m_Dir & "md2.xml")
            Data = Fld(Of fclsMain.MissionDataTeams())(f, "arrMissionData")
            ' After copy all and a fresh read, team 3 is included and holds team -1's holding time
            ' of 120.
            Assert.True(Data(3).TeamIncluded)
            Assert.Equal(120, CInt(Data(3).MissionData(i).holdingTime))
        End Using
    End Sub

    <Fact>
    Public Sub Pilots_GridListsThePilotsAndClearResetsTheirUse()
        Using f As New fclsMain
            ' Two pilots, so the grid has rows 0 and 1. Only pilot 1 is named, with a usage of 3,
            ' and the only callsign has a usage of 255.
            ReDim f.PilotsTable(1)
            f.PilotsTable(1).Name = "Smith"
            f.PilotsTable(1).Usage = 3
            ReDim f.CallsignTable(0)
            f.CallsignTable(0).Usage = 255
            f.FillPilots()
            Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvPilots")
            Assert.Equal(2, dgv.Rows.Count)
            Assert.Equal({"Smith", "3"}, {CStr(dgv(1, 1).Value), CStr(dgv(2, 1).Value)})
            Run(f, "btnClearPilots_Click", Nothing, EventArgs.Empty)
            ' Clearing pilots zeroes the usage in both the grid cell and PilotsTable.
            Assert.Equal({"0", "0"}, {CStr(dgv(2, 1).Value), CStr(f.PilotsTable(1).Usage)})
            Run(f, "btnClearSpecificCallsigns_Click", Nothing, EventArgs.Empty)
            ' Clearing specific callsigns takes the usage from 255 down to 0.
            Assert.Equal(0, CInt(f.CallsignTable(0).Usage))
        End Using
    End Sub

    <Fact>
    Public Sub Pilots_ImportWithNoValidLineKeepsTheList()
        ' Neither line is taken as a pilot line.
        File.WriteAllLines(m_Dir & "bad.txt", {"hello world", "0" & vbTab & "Alpha"})
        Using f As New fclsMain
            ReDim f.PilotsTable(1)
            f.PilotsTable(1).Usage = 3
            Run(f, "ReadPilots", m_Dir & "bad.txt")
            ' The table keeps both entries, and pilot 1 keeps its usage of 3.
            Assert.Equal({2, 3}, {f.PilotsTable.Length, CInt(f.PilotsTable(1).Usage)})
        End Using
    End Sub

    <Fact>
    Public Sub Strings_ImportWithNoValidLineKeepsTheList()
        ' The first line has no tab, and the second has x where a number belongs.
        File.WriteAllLines(m_Dir & "bad.txt", {"hello world", "x" & vbTab & "Alpha"})
        Using f As New fclsMain
            Dim Old As String() = {"Seoul"}
            ' With no valid line, the same array instance that was passed in comes back.
            Assert.Same(Old, Run(f, "ReadTextStringsTXT", m_Dir & "bad.txt", Old))
        End Using
    End Sub

    ''' <summary>
    ''' Runs act while a timer answers each input box it shows with the next of Answers (OK).
    ''' </summary>
    Private Shared Sub AnswerInputs(ByVal act As Action, ParamArray Answers As String())
        ' intNext is captured by the closure, so each box the timer answers takes the next answer
        ' in order.
        Dim intNext As Integer = 0
        AnswerDialogs(Sub(dlg)
                          Dim tb As TextBox = GetTextBox(dlg)
                          tb.Text = Answers(intNext)
                          intNext += 1
                          ' The accept button closes the box with OK.
                          dlg.AcceptButton.PerformClick()
                      End Sub, act)
    End Sub

    Private Shared Function GetTextBox(ByVal c As Control) As TextBox
        ' Searches the child controls depth-first and returns the first TextBox found at any
        ' depth, or Nothing when there is none.
        For Each child As Control In c.Controls
            If TypeOf child Is TextBox Then Return CType(child, TextBox)
            Dim tb As TextBox = GetTextBox(child)
            If tb IsNot Nothing Then Return tb
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub ObjStrings_AddEditDeleteCapitalFindSaveReadBack()
        Using f As New fclsMain
            f.campaigndir = m_Dir
            ' One all-lower-case and one all-upper-case string, for the capital-letter step.
            f.ObjectsText = {"seoul", "KIMPO AIRBASE"}
            Run(f, "FillObjStrings")
            Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvObjText")
            ' Add appends Bridge as the last string.
            AnswerInputs(Sub() Run(f, "btnAddObjString_Click", Nothing, EventArgs.Empty), "Bridge")
            dgv.CurrentCell = dgv(0, 0)
            ' The current cell is in row 0, so the edit replaces seoul.
            AnswerInputs(Sub() Run(f, "btnEditObjString_Click", Nothing, EventArgs.Empty), "seoul city")
            ' Insert adds gone and Delete removes it again. The list ends with three strings and
            ' NeedToSave set.
            AnswerInputs(Sub() Run(f, "btnInsert_Click", Nothing, EventArgs.Empty), "gone")
            Run(f, "btnDeleteObjString_Click", Nothing, EventArgs.Empty)
            Assert.True(f.NeedToSave)
            dgv.ClearSelection()
            dgv.Rows(0).Selected = True
            dgv.Rows(1).Selected = True
            ' Rows 0 and 1 get a capital first letter for each word and lower case for the rest.
            ' seoul city becomes Seoul City, and KIMPO AIRBASE becomes Kimpo Airbase.
            Run(f, "btnFirstLetterCapital_Click", Nothing, EventArgs.Empty)
            dgv.CurrentCell = dgv(0, 1)
            Ctl(Of TextBox)(f, "txtFindObjString").Text = "SEOUL"
            ' Searching from row 1 with upper-case text still lands on row 0. Case is ignored, and
            ' a match on an earlier row is found.
            Run(f, "btnObjStringFind_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, dgv.CurrentCell.RowIndex)
            ' Saving clears NeedToSave.
            Run(f, "btnSaveObjString_Click", Nothing, EventArgs.Empty)
            Assert.False(f.NeedToSave)
        End Using
        Using f As New fclsMain
            f.campaigndir = m_Dir
            ' A new form reads back what the first one saved in m_Dir.
            f.ReadObjStrings()
            Assert.Equal({"Seoul City", "Kimpo Airbase", "Bridge"}, f.ObjectsText)
            ' Seoul City is 10 long, Kimpo Airbase adds 13 to reach 23, and Bridge adds 6 to reach
            ' 29.
            Assert.Equal({0, 10, 23, 29}, f.ObjectsIndex.Select(Function(x) CInt(x)).ToArray())
            ' The index dialog's answer: string 1 starts one byte later, and so do the ones after it.
            Run(f, "SetObjStringIdx", 1, 11, True)
            Assert.Equal({"Seoul CityK", "impo AirbaseB", "ridge"}, f.ObjectsText)
        End Using
    End Sub

    <Fact>
    Public Sub ValidAc_CheckAnswersFromTheListAndANewListSavesAndReadsBack()
        WithInstall(Sub(strDir)
                    Using f As fclsMain = LoadStandIn(strDir)
                        ' The stand-in's list holds the F-16C squadron type (unit data 0), not the MiG-29 one (1).
                        Assert.Equal({True, False}, {f.ValidAcCheck(0), f.ValidAcCheck(1)})
                        Run(f, "tabValidAc_Enter", Nothing, EventArgs.Empty)
                        Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvAvailSquads")
                        ' Column 0 of the squadron grid is ticked for exactly the squadron types
                        ' the list holds.
                        Assert.Equal({True, False}, dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CBool(r.Cells(0).Value)).ToArray())
                        Run(f, "btnSelAll_Click", Nothing, EventArgs.Empty)
                        ' With every squadron ticked, a new list holds both aircraft.
                        Run(f, "btnNewAcList_Click", Nothing, EventArgs.Empty)
                        Assert.Equal(2, Ctl(Of DataGridView)(f, "dgvValidAc").Rows.Count)
                        f.SaveValidAc(m_Dir & "ValidAc.act")
                        Dim Read As BMSUtils.F4Structs.ValidPlane() = f.ReadValidAc(m_Dir & "ValidAc.act")
                        Assert.Equal({"F-16C", "MiG-29"}, Read.Select(Function(p) p.Name).ToArray())
                        ' The MiG-29 entry reads back with its eight class bytes.
                        Assert.Equal(New Byte() {2, 6, 3, 1, 2, 0, 0, 0}, Read(1).ClassInfo)
                        ' After the new list, the MiG-29 squadron type is valid as well.
                        Assert.True(f.ValidAcCheck(1))
                        ' De-select all and a new list: the list is empty, read again from the campaign's file.
                        Run(f, "btnDeSelAll_Click", Nothing, EventArgs.Empty)
                        Run(f, "btnNewAcList_Click", Nothing, EventArgs.Empty)
                        Assert.False(f.ValidAcCheck(1))
                        ' No list at all: every aircraft is valid.
                        f.campaigndir = m_Dir & "none\"
                        ' An empty list together with a campaign folder that holds no list file.
                        f.ValidPlanes = New BMSUtils.F4Structs.ValidPlane() {}
                        Assert.True(f.ValidAcCheck(1))
                    End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub OpenMission_ReadsObjStringsRunwaysAndTheStationFile()
        WithInstall(Sub(strDir)
                    Using f As fclsMain = OpenStandIn(strDir)
                        Assert.Equal("Alpha Airbase", f.ObjectsText(1))
                        ' The grid's six rows include string 0.
                        Assert.Equal(6, Ctl(Of DataGridView)(f, "dgvObjText").Rows.Count)
                        ' The stand-in's airbase: one runway as two ends, headings 45 and 225.
                        Assert.Equal({"05", "23"}, f.GetRwys(4).Select(Function(r) f.GetRwyName(r.Heading, r.LtRt)).ToArray())
                        ' The station file reads back what SaveStations writes.
                        f.ReadStations(f.campaigndir & "Station+Ils.dat")
                        ' The stations with CampId 4 and 5 are read in file order.
                        Assert.Equal({4, 5}, f.StationIls.Select(Function(x) x.CampId).ToArray())
                        ' ILS channels are kept in 10 kHz units, so 10990 is 109.90 MHz.
                        Assert.Equal({292300, 10990, 11030}, {f.StationIls(0).UHF, f.StationIls(0).ILS_2, f.StationIls(1).ILS_1})
                        Assert.Equal("Alpha Airbase", f.StationIls(0).Comment1)
                        Dim Read As fclsMain.Stations() = f.StationIls
                        f.SaveStations(m_Dir & "st.dat")
                        f.ReadStations(m_Dir & "st.dat")
                        ' Structure equality over the whole array: saving to st.dat and reading it
                        ' back changes no field.
                        Assert.Equal(Read, f.StationIls)
                    End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub ObjStringIdx_AppliedAfterAnUnsavedEditKeepsTheEdit()
        Using f As New fclsMain
            f.campaigndir = m_Dir
            ' Saved first, so the file holds Hill Radar while the edit below stays unsaved.
            f.ObjectsText = {"Seoul", "Hill Radar", "Bridge"}
            f.SaveObjStrings()
            Run(f, "FillObjStrings")
            Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvObjText")
            dgv.CurrentCell = dgv(0, 1)
            ' Row 1 is edited to Hill Top without a save.
            AnswerInputs(Sub() Run(f, "btnEditObjString_Click", Nothing, EventArgs.Empty), "Hill Top")
            Dim dgvIdx As DataGridView = Ctl(Of DataGridView)(f, "dgvObjTextIndex")
            ' CreateControl gives the grid a handle, so GetRowDisplayRectangle returns row 1's
            ' real place.
            dgvIdx.CreateControl()
            Dim Rect As Drawing.Rectangle = dgvIdx.GetRowDisplayRectangle(1, False)
            Dim strShown As String = Nothing
            ' The dialog is answered by reading its label and pressing Apply. The double click
            ' lands 5 px in from the left of row 1, half way down it.
            AnswerDialogs(Of fclsObjStringIdx)(Sub(dlg)
                                                   strShown = Ctl(Of Label)(dlg, "lblText").Text
                                                   Ctl(Of Button)(dlg, "btnApply").PerformClick()
                                               End Sub,
                                               Sub() Run(f, "dgvObjTextIndex_MouseDoubleClick", dgvIdx, New MouseEventArgs(MouseButtons.Left, 2, Rect.X + 5, Rect.Y + Rect.Height \ 2, 0)))
            ' The dialog showed the edited text, not the saved one, and Apply left the edit in the
            ' grid.
            Assert.Equal({"Hill Top", "Hill Top"}, {strShown, CStr(dgv(1, 1).Value)})
            ' The offsets follow the edit: Seoul is 5, Hill Top adds 8 to reach 13, and Bridge
            ' adds 6 to reach 19.
            Assert.Equal({0, 5, 13, 19}, f.ObjectsIndex.Select(Function(x) CInt(x)).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Delete on the force/deny link list of the stand-in mission deletes its one link, and a
    ''' second Delete on the empty list deletes nothing.
    ''' </summary>
    <Fact>
    Public Sub ForceDenyList_DeleteOnTheEmptyListKeepsItEmpty()
        WithInstall(Sub(strDir) OnStandInMain(strDir, Sub(main)
                                                          ' The list has no file name and one link, between
                                                          ' ids 4 and 5.
                                                          Using frm As New fclsLinkList With {.ForceDenyFile = "", .ForceDenyList = {New fclsMain.ForceDenyLink With {.ID_one = Id(4), .ID_two = Id(5)}}}
                                                              ' The form is shown because PerformClick only clicks
                                                              ' a button that can be selected, which needs a
                                                              ' visible form.
                                                              frm.Show()
                                                              Ctl(Of Button)(frm, "btnDelSet").PerformClick()
                                                              ' The second click meets an empty list and must
                                                              ' leave it empty.
                                                              Ctl(Of Button)(frm, "btnDelSet").PerformClick()
                                                              Assert.Empty(frm.ForceDenyList)
                                                          End Using
                                                      End Sub))
    End Sub

End Class
