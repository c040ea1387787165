Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Text strings"

    ''' <summary>
    ''' The text strings are read when their tab is first shown.
    ''' </summary>
    Private Sub tabTextStrings_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTextStrings.Enter
        If StringText.Length = 0 Then
            ReadTextStrings()
            FillTextStrings()
        End If
    End Sub

    Private Sub btnStringsExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStringsExport.Click
        Dim sfd As New SaveFileDialog
        sfd.InitialDirectory = ImpExpPath
        sfd.FileName = "strings.txt"
        sfd.Filter = "txt|*.txt"
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            WriteTextStringsTXT(sfd.FileName)
        End If
    End Sub

    Private Sub btnStringsImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStringsImport.Click
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = ImpExpPath
        ofd.Filter = "txt|*.txt"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            StringText = ReadTextStringsTXT(ofd.FileName, StringText)
            FillTextStrings()
        End If
    End Sub

    ''' <summary>
    ''' Adds a string at the end of the list; an empty answer (or Cancel) adds nothing.
    ''' </summary>
    Private Sub btnAddStrings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddStrings.Click
        Dim strText As String = InputBox("Text of string " & StringText.Length, "Add")
        If strText = "" Then Exit Sub
        Array.Resize(StringText, StringText.Length + 1)
        StringText(StringText.Length - 1) = strText
        FillTextStrings()
        dgvText.CurrentCell = dgvText(0, StringText.Length - 1)
    End Sub

    ''' <summary>
    ''' Edits the selected string; an empty answer (or Cancel) keeps it.
    ''' </summary>
    Private Sub btnEditTextStrings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditTextStrings.Click
        If dgvText.CurrentCell Is Nothing Then Exit Sub
        Dim Nr As Integer = dgvText.CurrentCell.RowIndex
        Dim strText As String = InputBox("Text of string " & Nr, "Edit", StringText(Nr))
        If strText = "" Then Exit Sub
        StringText(Nr) = strText
        FillTextStrings()
        dgvText.CurrentCell = dgvText(0, Nr)
    End Sub

    ''' <summary>
    ''' Deletes the selected string; the strings after it move up one place.
    ''' </summary>
    Private Sub btnDeleteStrings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteStrings.Click
        If dgvText.CurrentCell Is Nothing Then Exit Sub
        RemoveAt(StringText, dgvText.CurrentCell.RowIndex)
        FillTextStrings()
    End Sub

    Private Sub btnSaveTextStrings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTextStrings.Click
        SaveTextStrings()
    End Sub

    Private Sub btnMoveTextTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTextTop.Click
        MoveTextString(-StringText.Length)
    End Sub

    Private Sub btnMoveTextUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTextUp.Click
        MoveTextString(-1)
    End Sub

    Private Sub btnMoveTextDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTextDown.Click
        MoveTextString(1)
    End Sub

    Private Sub btnMoveTextBottom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTextBottom.Click
        MoveTextString(StringText.Length)
    End Sub

    Private Sub btnFindString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindString.Click
        FindString(dgvText, StringText, txtFindString.Text)
    End Sub

    ''' <summary>
    ''' Moves the selected text string intSteps places (negative is up) within the list.
    ''' </summary>
    Private Sub MoveTextString(ByVal intSteps As Integer)
        If dgvText.CurrentCell Is Nothing Then Exit Sub
        Dim intTo As Integer = MoveEntry(StringText, dgvText.CurrentCell.RowIndex, intSteps)
        If intTo < 0 Then Exit Sub
        FillTextStrings()
        dgvText.CurrentCell = dgvText(0, intTo)
    End Sub

    ''' <summary>
    ''' Moves entry intFrom of Entries intSteps places (negative is up), kept within the list; the
    ''' entries between shift one place the other way. Returns its new place, -1 when it stays.
    ''' </summary>
    Private Shared Function MoveEntry(Of T)(ByRef Entries As T(), ByVal intFrom As Integer, ByVal intSteps As Integer) As Integer
        If intFrom < 0 Or intFrom >= Entries.Length Then Return -1
        Dim intTo As Integer = Math.Max(0, Math.Min(Entries.Length - 1, intFrom + intSteps))
        If intTo = intFrom Then Return -1
        Dim List As New List(Of T)(Entries)
        Dim Entry As T = List(intFrom)
        List.RemoveAt(intFrom)
        List.Insert(intTo, Entry)
        Entries = List.ToArray()
        Return intTo
    End Function

    ''' <summary>
    ''' Selects the row of the next entry of Texts after the current row that holds strFind (case
    ''' ignored), going on from the top after the last; a message when none does. The rows of dgv
    ''' are the entries of Texts in their order.
    ''' </summary>
    Private Sub FindString(ByVal dgv As DataGridView, ByVal Texts As String(), ByVal strFind As String)
        If strFind = "" Then Exit Sub
        Dim intStart As Integer = If(dgv.CurrentCell Is Nothing, -1, dgv.CurrentCell.RowIndex)
        For k As Integer = 1 To Texts.Length
            Dim i As Integer = (intStart + k) Mod Texts.Length
            If If(Texts(i), "").IndexOf(strFind, StringComparison.OrdinalIgnoreCase) >= 0 Then
                dgv.CurrentCell = dgv(0, i)
                Exit Sub
            End If
        Next
        MessageBox.Show("'" & strFind & "' not found.", "Find", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Lists StringText in dgvText: index and text.
    ''' </summary>
    Private Sub FillTextStrings()
        dgvText.Rows.Clear()
        For i As Integer = 0 To StringText.Length - 1
            dgvText.Rows.Add(i, StringText(i))
        Next
        lblStringLocation.Text = campaigndir & "strings.wch"
    End Sub

    ''' <summary>
    ''' Reads the campaign's strings.idx and strings.wch into StringIndex and StringText, the
    ''' layout SaveTextStrings writes. Missing files leave both empty.
    ''' </summary>
    Private Sub ReadTextStrings()
        ReadStringFiles(campaigndir & "strings", StringIndex, StringText)
    End Sub

    ''' <summary>
    ''' Reads the campaign's objects.idx and objects.wch into ObjectsIndex and ObjectsText (the
    ''' objective names by nameId), the layout SaveObjStrings writes.
    ''' </summary>
    Public Sub ReadObjStrings()
        ReadStringFiles(campaigndir & "objects", ObjectsIndex, ObjectsText)
        lblObjStringLocation.Text = campaigndir & "objects.wch"
    End Sub

    ''' <summary>
    ''' Reads the pair strBase.idx (count, then the start of each text and the end of the last,
    ''' UInt16 each) and strBase.wch (the texts one after the other). Missing files leave both empty.
    ''' </summary>
    Private Sub ReadStringFiles(ByVal strBase As String, ByRef Index As UInt16(), ByRef Texts As String())
        ReDim Index(-1)
        ReDim Texts(-1)
        If Not File.Exists(strBase & ".idx") Or Not File.Exists(strBase & ".wch") Then Exit Sub
        Dim Idx As Byte() = File.ReadAllBytes(strBase & ".idx")
        Dim intCount As Integer = BitConverter.ToUInt16(Idx, 0)
        ReDim Index(intCount)
        For i As Integer = 0 To intCount
            Index(i) = BitConverter.ToUInt16(Idx, 2 + 2 * i)
        Next
        Texts = GetStrings(File.ReadAllBytes(strBase & ".wch"), Index)
    End Sub

    ''' <summary>
    ''' Writes Texts to strBase.wch, one after the other, and their offsets to strBase.idx in the
    ''' layout ReadStringFiles reads; Index gets the offsets.
    ''' </summary>
    Private Shared Sub WriteStringFiles(ByVal strBase As String, ByVal Texts As String(), ByRef Index As UInt16())
        Dim Wch As Byte() = GetWch(Texts, Index)
        Dim Idx As New MemoryStream
        Idx.Write(BitConverter.GetBytes(CUShort(Texts.Length)), 0, 2)
        For Each Offset As UInt16 In Index
            Idx.Write(BitConverter.GetBytes(Offset), 0, 2)
        Next
        File.WriteAllBytes(strBase & ".idx", Idx.ToArray())
        File.WriteAllBytes(strBase & ".wch", Wch)
    End Sub

    ''' <summary>
    ''' The .wch data of Texts, one after the other; Index gets the start of each text and the end
    ''' of the last.
    ''' </summary>
    Private Shared Function GetWch(ByVal Texts As String(), ByRef Index As UInt16()) As Byte()
        ReDim Index(Texts.Length)
        For i As Integer = 0 To Texts.Length - 1
            Index(i + 1) = CUShort(Index(i) + System.Text.Encoding.Default.GetByteCount(If(Texts(i), "")))
        Next
        Return System.Text.Encoding.Default.GetBytes(String.Concat(Texts))
    End Function

    ''' <summary>
    ''' The texts of a .wch file: text i runs from Index(i) to Index(i + 1), cut at the end of the
    ''' data (an index set by hand may point past it).
    ''' </summary>
    Private Function GetStrings(ByVal Wch As Byte(), ByVal Index As UInt16()) As String()
        Dim Texts(Index.Length - 2) As String
        For i As Integer = 0 To Index.Length - 2
            Dim intStart As Integer = Math.Min(CInt(Index(i)), Wch.Length)
            Dim intEnd As Integer = Math.Min(CInt(Index(i + 1)), Wch.Length)
            Texts(i) = System.Text.Encoding.Default.GetString(Wch, intStart, Math.Max(0, intEnd - intStart))
        Next
        Return Texts
    End Function

    ''' <summary>
    ''' Writes StringText to the campaign's strings.wch and strings.idx (see WriteStringFiles);
    ''' StringIndex gets the new offsets.
    ''' </summary>
    Public Sub SaveTextStrings()
        WriteStringFiles(campaigndir & "strings", StringText, StringIndex)
    End Sub

    ''' <summary>
    ''' Writes StringText to the campaign's strings.txt, the text form of the strings.
    ''' </summary>
    Public Sub SaveTextStringsTXT()
        WriteTextStringsTXT(campaigndir & "strings.txt")
    End Sub

    ''' <summary>
    ''' One line per string: its index, a tab and the text, with line breaks in the text written
    ''' as \r and \n.
    ''' </summary>
    Private Sub WriteTextStringsTXT(ByVal fName As String)
        WriteStringsTXT(fName, StringText)
    End Sub

    ''' <summary>
    ''' Writes Texts to fName in that layout (the text strings' and the objective strings' export).
    ''' </summary>
    Private Sub WriteStringsTXT(ByVal fName As String, ByVal Texts As String())
        Dim Lines(Texts.Length - 1) As String
        For i As Integer = 0 To Texts.Length - 1
            Lines(i) = i & vbTab & If(Texts(i), "").Replace(vbCr, "\r").Replace(vbLf, "\n")
        Next
        File.WriteAllLines(fName, Lines, System.Text.Encoding.Default)
    End Sub

    ''' <summary>
    ''' Reads a file written by WriteTextStringsTXT. A string takes the place its index names; lines
    ''' without an index and a tab are skipped; a file without such a line gives Old back.
    ''' </summary>
    Private Function ReadTextStringsTXT(ByVal fName As String, ByVal Old As String()) As String()
        Dim Texts(-1) As String
        For Each strLine As String In File.ReadAllLines(fName, System.Text.Encoding.Default)
            Dim intTab As Integer = strLine.IndexOf(vbTab)
            If intTab > 0 AndAlso IsNumeric(strLine.Substring(0, intTab)) Then
                Dim Nr As Integer = CInt(strLine.Substring(0, intTab))
                If Nr >= Texts.Length Then ReDim Preserve Texts(Nr)
                Texts(Nr) = strLine.Substring(intTab + 1).Replace("\r", vbCr).Replace("\n", vbLf)
            End If
        Next
        If Texts.Length = 0 Then Return Old
        For i As Integer = 0 To Texts.Length - 1
            If Texts(i) Is Nothing Then Texts(i) = ""
        Next
        Return Texts
    End Function

#End Region

#Region "Objective strings"

    Private Sub btnMoveTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTop.Click
        MoveObjString(-ObjectsText.Length)
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        MoveObjString(-1)
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        MoveObjString(1)
    End Sub

    Private Sub btnMoveBottom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveBottom.Click
        MoveObjString(ObjectsText.Length)
    End Sub

    ''' <summary>
    ''' Moves the selected objective string intSteps places (negative is up), within the list, and
    ''' marks the strings for saving. The strings between shift one place the other way.
    ''' </summary>
    Private Sub MoveObjString(ByVal intSteps As Integer)
        If dgvObjText.CurrentCell Is Nothing Then Exit Sub
        Dim intTo As Integer = MoveEntry(ObjectsText, CInt(dgvObjText(0, dgvObjText.CurrentCell.RowIndex).Value), intSteps)
        If intTo < 0 Then Exit Sub
        NeedToSave = True
        FillObjStrings()
        dgvObjText.CurrentCell = dgvObjText(0, intTo)
    End Sub

    ''' <summary>
    ''' Lists ObjectsText in dgvObjText (index, text, the owner of the first objective named by the
    ''' string and how many objectives take their name from it; a row no objective uses has the colour
    ''' of lblStringColorInfo) and the .idx start of each string in dgvObjTextIndex, as Save would write it.
    ''' </summary>
    Private Sub FillObjStrings()
        GetWch(ObjectsText, ObjectsIndex)
        dgvObjText.Rows.Clear()
        Dim Named As ILookup(Of Integer, Objective) = ObjectiveTable.ToLookup(Function(o) CInt(o.nameId))
        For i As Integer = 0 To ObjectsText.Length - 1
            Dim Used As Objective() = Named(i).ToArray()
            Dim Row As Integer = dgvObjText.Rows.Add(i, ObjectsText(i), If(Used.Length = 0, "", GetTeamName(GetObjCurrentOwner(Used(0).id))), Used.Length)
            If Used.Length = 0 Then dgvObjText.Rows(Row).DefaultCellStyle.BackColor = lblStringColorInfo.BackColor
        Next
        dgvObjTextIndex.Rows.Clear()
        For i As Integer = 0 To ObjectsIndex.Length - 2
            dgvObjTextIndex.Rows.Add(i, ObjectsIndex(i))
        Next
    End Sub

    ''' <summary>
    ''' Reads the objective strings from another .wch file and the .idx beside it.
    ''' </summary>
    Private Sub btnBrowseObjStrings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseObjStrings.Click
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = campaigndir
        ofd.Filter = "wch|*.wch"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ReadStringFiles(Path.ChangeExtension(ofd.FileName, Nothing), ObjectsIndex, ObjectsText)
            lblObjStringLocation.Text = ofd.FileName
            FillObjStrings()
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim sfd As New SaveFileDialog
        sfd.InitialDirectory = ImpExpPath
        sfd.FileName = "objects.txt"
        sfd.Filter = "txt|*.txt"
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            WriteStringsTXT(sfd.FileName, ObjectsText)
        End If
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = ImpExpPath
        ofd.Filter = "txt|*.txt"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ObjectsText = ReadTextStringsTXT(ofd.FileName, ObjectsText)
            NeedToSave = True
            FillObjStrings()
        End If
    End Sub

    ''' <summary>
    ''' Adds a string at the end of the list; an empty answer (or Cancel) adds nothing.
    ''' </summary>
    Private Sub btnAddObjString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddObjString.Click
        InsertObjString(ObjectsText.Length)
    End Sub

    ''' <summary>
    ''' Inserts a string before the selected one; the strings from there on move down one place.
    ''' </summary>
    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        If dgvObjText.CurrentCell IsNot Nothing Then InsertObjString(dgvObjText.CurrentCell.RowIndex)
    End Sub

    ''' <summary>
    ''' Asks for the text of a new objective string and puts it at place Nr; an empty answer (or
    ''' Cancel) adds nothing.
    ''' </summary>
    Private Sub InsertObjString(ByVal Nr As Integer)
        Dim strText As String = InputBox("Text of string " & Nr, "Add")
        If strText = "" Then Exit Sub
        Dim Texts As New List(Of String)(ObjectsText)
        Texts.Insert(Nr, strText)
        ObjectsText = Texts.ToArray()
        NeedToSave = True
        FillObjStrings()
        dgvObjText.CurrentCell = dgvObjText(0, Nr)
    End Sub

    ''' <summary>
    ''' Edits the selected string; an empty answer (or Cancel) keeps it.
    ''' </summary>
    Private Sub btnEditObjString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditObjString.Click
        If dgvObjText.CurrentCell Is Nothing Then Exit Sub
        Dim Nr As Integer = dgvObjText.CurrentCell.RowIndex
        Dim strText As String = InputBox("Text of string " & Nr, "Edit", ObjectsText(Nr))
        If strText = "" Then Exit Sub
        ObjectsText(Nr) = strText
        NeedToSave = True
        FillObjStrings()
        dgvObjText.CurrentCell = dgvObjText(0, Nr)
    End Sub

    ''' <summary>
    ''' Deletes the selected string; the strings after it move up one place.
    ''' </summary>
    Private Sub btnDeleteObjString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteObjString.Click
        If dgvObjText.CurrentCell Is Nothing Then Exit Sub
        RemoveAt(ObjectsText, dgvObjText.CurrentCell.RowIndex)
        NeedToSave = True
        FillObjStrings()
    End Sub

    Private Sub btnSaveObjString_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveObjString.Click
        SaveObjStrings()
        lblObjStringLocation.Text = campaigndir & "objects.wch"
        FillObjStrings()
    End Sub

    ''' <summary>
    ''' The selected strings get a capital first letter in each word and small letters after it.
    ''' </summary>
    Private Sub btnFirstLetterCapital_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirstLetterCapital.Click
        Dim Rows As New List(Of Integer)
        For Each Row As DataGridViewRow In dgvObjText.SelectedRows
            Rows.Add(Row.Index)
        Next
        If Rows.Count = 0 Then Exit Sub
        For Each Nr As Integer In Rows
            ObjectsText(Nr) = StrConv(ObjectsText(Nr), VbStrConv.ProperCase)
        Next
        NeedToSave = True
        FillObjStrings()
        dgvObjText.CurrentCell = dgvObjText(0, Rows.Min())
    End Sub

    Private Sub btnObjStringFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnObjStringFind.Click
        FindString(dgvObjText, ObjectsText, txtFindObjString.Text)
    End Sub

    ''' <summary>
    ''' A double-click on a row of the index grid opens fclsObjStringIdx on that string's .idx start,
    ''' with the preview read from the list being edited.
    ''' </summary>
    Private Sub dgvObjTextIndex_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvObjTextIndex.MouseDoubleClick
        Dim Nr As Integer = dgvObjTextIndex.HitTest(e.X, e.Y).RowIndex
        If Nr < 0 Or Nr >= ObjectsText.Length Then Exit Sub
        Using frm As New fclsObjStringIdx
            frm.ObjectsWch = GetWch(ObjectsText, ObjectsIndex)
            frm.Nr = Nr
            frm.Idx = ObjectsIndex(Nr)
            frm.PrevIdx = If(Nr > 0, ObjectsIndex(Nr - 1), 0)
            frm.NextIdx = ObjectsIndex(Nr + 1)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetObjStringIdx(Nr, frm.Idx, frm.Shift)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Sets the .idx start of objective string Nr to intIdx (with blnShift the starts after it move
    ''' by the same amount) and takes the texts again at those starts from the list being edited.
    ''' </summary>
    Private Sub SetObjStringIdx(ByVal Nr As Integer, ByVal intIdx As Integer, ByVal blnShift As Boolean)
        Dim Wch As Byte() = GetWch(ObjectsText, ObjectsIndex)
        Dim intDiff As Integer = intIdx - ObjectsIndex(Nr)
        ObjectsIndex(Nr) = CUShort(intIdx)
        If blnShift Then
            For i As Integer = Nr + 1 To ObjectsIndex.Length - 1
                ObjectsIndex(i) = CUShort(Math.Max(0, Math.Min(UInt16.MaxValue, ObjectsIndex(i) + intDiff)))
            Next
        End If
        ObjectsText = GetStrings(Wch, ObjectsIndex)
        NeedToSave = True
        FillObjStrings()
    End Sub

#End Region

End Class
End Namespace
