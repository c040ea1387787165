Imports MissionCommander

''' <summary>
''' Opening and saving a mission archive: the stand-in install's te_new.tac (stubs/FakeInstall)
''' read by OpenMission and written back by SaveTE, a truncated archive, and the force/deny link
''' file. The program's paths use backslashes; the tests run with MONO_IOMAP=all as .ci/run sets it.
''' </summary>
Public Class MissionFileTests
    Inherits StandInInstallTest

    Private ReadOnly Property TeNewFile() As String
        Get
            Return m_Dir & "\Data\Campaign\Save\" & FakeInstall.TeMission.FILE_NAME
        End Get
    End Property

    ''' <summary>
    ''' The embedded files of an archive by extension, read through its index.
    ''' </summary>
    Private Shared Function Sections(ByVal fileName As String) As Dictionary(Of String, Byte())
        ' The test reads the file itself, so it turns the backslashes into forward slashes first.
        Dim buf As Byte() = File.ReadAllBytes(fileName.Replace("\", "/"))
        Dim result As New Dictionary(Of String, Byte())
        ' The archive's first Int32 is the offset of its index, and the index opens with an Int32
        ' count of entries.
        Dim pos As Integer = BitConverter.ToInt32(buf, 0)
        Dim n As Integer = BitConverter.ToInt32(buf, pos)
        pos += 4
        For i As Integer = 1 To n
            ' Each index entry is one length byte, then that many name bytes, then an Int32 data
            ' offset and an Int32 data length. For a name of 5 bytes, pos moves on by 6 to reach
            ' the offset, reads the length at pos+4, then moves on by 8.
            Dim name As String = Text.Encoding.Default.GetString(buf, pos + 1, buf(pos))
            pos += 1 + buf(pos)
            ' The upper bound is length minus 1, so a length of 0 gives an empty array.
            Dim data(BitConverter.ToInt32(buf, pos + 4) - 1) As Byte
            Array.Copy(buf, BitConverter.ToInt32(buf, pos), data, 0, data.Length)
            pos += 8
            ' Entries are keyed by extension, so two archives match even if their inner names
            ' differ; a repeated extension keeps only the last entry.
            result(Path.GetExtension(name)) = data
        Next
        Return result
    End Function

    <Fact>
    Public Sub OpenThenSave_WithoutChange_WritesTheSameEmbeddedFiles()
        Using frm As fclsMain = OpenStandIn(m_Dir)
            Assert.Equal(5, frm.ObjectiveTable.Length)
            Assert.Equal(2, frm.SquadronTable.Length)
            ' The squadron found through GetSquadNr in UnitTable must be the very same object as
            ' the one in SquadronTable, not a copy.
            Assert.Same(frm.SquadronTable(1), frm.UnitTable(frm.GetSquadNr(frm.SquadronTable(1).id)))
            Dim strCopy As String = m_Dir & "\copy.tac"
            frm.SaveFile = strCopy
            CloseMessages(Sub() frm.SaveTE())

            Dim orig = Sections(TeNewFile)
            Dim saved = Sections(strCopy)
            ' Both key sets are sorted first, so the dictionaries' order doesn't affect the
            ' comparison.
            Assert.Equal(orig.Keys.OrderBy(Function(k) k), saved.Keys.OrderBy(Function(k) k))
            For Each ext As String In orig.Keys
                Assert.True(orig(ext).SequenceEqual(saved(ext)), ext & " differs")
            Next
        End Using
    End Sub

    ''' <summary>
    ''' A save over a longer file leaves none of its old bytes behind.
    ''' </summary>
    <Fact>
    Public Sub Save_OverALongerFile_WritesOnlyTheNewArchive()
        Using frm As fclsMain = OpenStandIn(m_Dir)
            Dim strFresh As String = m_Dir & "\fresh.tac"
            frm.SaveFile = strFresh
            CloseMessages(Sub() frm.SaveTE())
            Dim strOld As String = m_Dir & "\old.tac"
            ' old.tac is all zero bytes and 100 bytes longer than fresh.tac, because the upper
            ' bound is the length plus 99.
            File.WriteAllBytes(strOld.Replace("\", "/"), New Byte(File.ReadAllBytes(strFresh.Replace("\", "/")).Length + 99) {})
            frm.SaveFile = strOld
            CloseMessages(Sub() frm.SaveTE())

            ' Identical bytes, including the length, show that none of old.tac's extra 100 bytes
            ' are left.
            Assert.Equal(File.ReadAllBytes(strFresh.Replace("\", "/")), File.ReadAllBytes(strOld.Replace("\", "/")))
        End Using
    End Sub

    <Fact>
    Public Sub Open_TruncatedArchive_KeepsTheOpenMission()
        Using frm As fclsMain = OpenStandIn(m_Dir)
            Dim objectives = frm.ObjectiveTable
            Dim buf As Byte() = File.ReadAllBytes(TeNewFile.Replace("\", "/"))
            Dim strCut As String = m_Dir & "\cut.tac"
            ' Cuts the last 20 bytes off a copy of te_new.tac.
            File.WriteAllBytes(strCut.Replace("\", "/"), buf.Take(buf.Length - 20).ToArray())

            CloseMessages(Sub() frm.OpenMission(strCut))

            ' The same array reference shows the failed open replaced no table, and OrigFileName
            ' still names te_new.tac.
            Assert.Same(objectives, frm.ObjectiveTable)
            Assert.Equal(TeNewFile, frm.OrigFileName)
        End Using
    End Sub

    <Fact>
    Public Sub ForceDenyLinks_SavedAndReadBack_AreTheSame()
        Using frm As New fclsMain
            Dim link As New fclsMain.ForceDenyLink With {.ForceDeny = True}
            link.ID_one.num_ = 4 : link.ID_two.num_ = 8 : link.ID_two.creator_ = 1
            ' The second link swaps the two IDs and leaves ForceDeny at False, so both flag values
            ' go through the file.
            frm.arrForceDenyLink = {link, New fclsMain.ForceDenyLink With {.ID_one = link.ID_two, .ID_two = link.ID_one}}
            frm.ForceDenyFile = m_Dir & "\links.fdl"
            frm.SaveForceDenyLink(frm.ForceDenyFile)
            ' The table is emptied so the values checked afterwards can only come from the file.
            frm.arrForceDenyLink = New fclsMain.ForceDenyLink() {}

            frm.ReadForceDenyLink(True)

            Assert.Equal(2, frm.arrForceDenyLink.Length)
            Assert.True(frm.arrForceDenyLink(0).ForceDeny)
            Assert.False(frm.arrForceDenyLink(1).ForceDeny)
            Assert.Equal(8UI, frm.arrForceDenyLink(0).ID_two.num_)
            Assert.Equal(1UI, frm.arrForceDenyLink(1).ID_one.creator_)
        End Using
    End Sub

End Class
