Imports System.Drawing
Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' Start-up: the theater and database readers on the files of the stand-in install
''' (stubs/FakeInstall), and their missing and malformed file paths. The program's paths use
''' backslashes; the tests run with MONO_IOMAP=all as .ci/run sets it.
''' </summary>
Public Class StartupTests
    Inherits StandInInstallTest

    ''' <summary>
    ''' Builds a main window whose install folder is m_Dir and whose type is BMS, so the readers
    ''' below resolve their paths under that folder; the caller owns the form and disposes it with
    ''' Using.
    ''' </summary>
    Private Function NewMain() As fclsMain
        Dim frm As New fclsMain
        frm.strFalconDir = m_Dir
        frm.FalconVer = fclsMain.FalconType.BMS
        Return frm
    End Function

    <Fact>
    Public Sub SetTheater_TakesTheFoldersOfTheInstallsTheaterFromItsTdf()
        Using frm As fclsMain = NewMain()
            frm.CurTheater = FakeInstall.Program.THEATER_NAME
            ' SetTheater(False) is expected to fill Theater and the object, campaign and art
            ' folders from the theater named in CurTheater; each folder is m_Dir plus a backslash
            ' path ending in a backslash, so file names can be appended directly.
            frm.SetTheater(False)
            Assert.Equal(FakeInstall.Program.THEATER_NAME, frm.Theater)
            Assert.Equal(m_Dir & "\data\terrdata\objects\", frm.objectdir)
            Assert.Equal(m_Dir & "\data\Campaign\Save\", frm.campaigndir)
            Assert.Equal(m_Dir & "\data\art\", frm.artdir)
        End Using
    End Sub

    <Fact>
    Public Sub LoadTheaterData_FillsTheTablesAndIconsFromTheClassTableFolder()
        Using frm As fclsMain = NewMain()
            ' LoadTheaterData works from objectdir and artdir as set here, so both are assigned
            ' before the call, in the same trailing-backslash form SetTheater produces.
            frm.objectdir = m_Dir & "\data\terrdata\objects\"
            frm.artdir = m_Dir & "\data\art\"
            frm.LoadTheaterData()
            Assert.Equal(26, frm.classTableEntries.Length)
            ' Unit 2 (the armor battalion) has the T-72 in slot 0; weapon 1 is the AIM-9M.
            Assert.Equal("T-72", frm.GetVehName(2))
            Assert.Equal("AIM-9M", frm.GetWpnName(1))
            Assert.Equal(3, frm.FeatureEntryDataTable.Length)
            ' GetModelData hands its results back through ByRef arguments, so the locals are
            ' declared first for the call to fill; only the parent, offset and texture-set count
            ' are checked.
            Dim strModel As String = "", intParent, intLod, intSize, intTexSets As Integer, lngOffset As Long
            Assert.True(frm.GetModelData(1, 0, strModel, intParent, intLod, lngOffset, intSize, intTexSets))
            ' The array literal mixes Integer and Long, so VB widens both arrays to Long and one
            ' Equal compares parent 1, offset 1000 and 2 texture sets.
            Assert.Equal({1, 1000L, 2}, {intParent, lngOffset, intTexSets})
            Assert.Equal(2, frm.IconsRed.Length)
            Assert.Equal("PATCH_EAGLES", frm.PatchList(1).pName)
        End Using
    End Sub

    <Fact>
    Public Sub FalconLoc_WithNoLauncherKeepsTheRegisteredFolder()
        ' With Launcher.exe removed from the root and the 9.45 key written, the registry is the
        ' only record of the install folder.
        File.Delete(Path.Combine(m_Root, "Launcher.exe"))
        FakeInstall.Program.WriteRegistry(m_Root, "9.45")
        Try
            Using frm As fclsMain = NewMain()
                ' FoundKeyName matches the version written to the registry just above.
                frm.FoundKeyName = "9.45"
                ' The dialog asking for the launcher is cancelled; the registry folder stays.
                CloseMessages(Sub() Run(frm, "FalconLoc"))
                Assert.Equal(m_Dir, frm.strFalconDir)
            End Using
        Finally
            ' The key is deleted in Finally so a failed assertion does not leave it behind for
            ' later tests.
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Benchmark Sims\Falcon BMS 9.45")
        End Try
    End Sub

    <Fact>
    Public Sub ReadSetup_GivesBackWhatSaveSetupWrote()
        ' frm1 writes the setup file and frm2, a fresh window never pointed at m_Dir, reads it
        ' back, so every value frm2 shows must come from the file.
        Using frm1 As fclsMain = NewMain(), frm2 As New fclsMain
            frm1.SetupFileName = m_Dir & "\Setup.ini"
            frm2.SetupFileName = frm1.SetupFileName
            frm1.FoundKeyName = "4.33"
            ' One tactical slot (1) and one campaign slot (9) are set, so both recent lists are
            ' round-tripped at positions other than the first.
            frm1.arrRecentTeList(1) = "\m\b.tac"
            frm1.arrRecentCampList(9) = "\m\j.cam"
            frm1.RulerColor = Color.FromArgb(10, 20, 30)
            frm1.Size = New Size(900, 700)
            frm1.SaveSetup()
            frm2.ReadSetup()
            Assert.Equal({m_Dir, "4.33", "\m\b.tac", "\m\j.cam"}, {frm2.strFalconDir, frm2.FoundKeyName, frm2.arrRecentTeList(1), frm2.arrRecentCampList(9)})
            ' The colors are compared through ToArgb, because Color equality also compares names
            ' and state, and a read-back color can differ on those even with the same channels.
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), frm2.RulerColor.ToArgb())
            Assert.Equal(New Size(900, 700), frm2.Size)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateRecent_MovesTheFileToTheTopOnceAndHidesEmptyEntries()
        Using frm As fclsMain = NewMain()
            ' Two tactical entries and one campaign entry are set; strLastFile is private and is
            ' set by reflection to entry 1's path in a different case.
            frm.arrRecentTeList(0) = "\m\a.tac"
            frm.arrRecentTeList(1) = "\m\b.tac"
            frm.arrRecentCampList(0) = "\m\c.cam"
            GetType(fclsMain).GetField("strLastFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, "\m\B.tac")
            ' UpdateRecent is expected to treat the case-changed path as the same file: it goes to
            ' the top in its new spelling, the old entry 1 is dropped, a.tac follows, slot 2 is
            ' empty, and the campaign list is untouched.
            frm.UpdateRecent()
            Assert.Equal({"\m\B.tac", "\m\a.tac", ""}, frm.arrRecentTeList.Take(3).ToArray())
            Assert.Equal("\m\c.cam", frm.arrRecentCampList(0))
            ' Available is checked rather than Visible, because Visible reads False for items of a
            ' drop-down that is not open.
            Dim menu As ToolStripItemCollection = DirectCast(frm.MainMenuStrip.Items("mnuFile"), ToolStripMenuItem).DropDownItems
            Assert.Equal("\m\c.cam", menu("mnuRecent7").Text)
            Assert.True(menu("mnuRecent1").Available)
            Assert.False(menu("mnuRecent2").Available)
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseReader_MissingFileThrows()
        ' ThrowsAny accepts any subtype of IOException, so both a missing directory and a missing
        ' file pass.
        Assert.ThrowsAny(Of IOException)(Function() F4Database.ReadClassTable(Path.Combine(m_Root, "none", "Falcon4.ct")))
    End Sub

    <Fact>
    Public Sub DatabaseReader_CutOffOrNegativeCountThrows()
        Dim strCt As String = Path.Combine(m_Root, "Data", "terrdata", "objects", "Falcon4.ct")
        Dim abyt() As Byte = File.ReadAllBytes(strCt)
        ' Dropping the last byte leaves a class table that ends mid-read, which must surface as
        ' EndOfStreamException rather than as a shorter table.
        File.WriteAllBytes(strCt, abyt.Take(abyt.Length - 1).ToArray())
        Assert.Throws(Of EndOfStreamException)(Function() F4Database.ReadClassTable(strCt))
        ' The file is replaced by two bytes with all bits set, the negative-count case in the test
        ' name, and the reader must reject it with InvalidDataException.
        File.WriteAllBytes(strCt, {&HFF, &HFF})
        Assert.Throws(Of InvalidDataException)(Function() F4Database.ReadClassTable(strCt))
    End Sub

End Class
