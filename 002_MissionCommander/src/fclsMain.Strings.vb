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
            StringText = ReadTextStringsTXT(ofd.FileName)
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
        Dim Texts As New List(Of String)(StringText)
        Texts.RemoveAt(dgvText.CurrentCell.RowIndex)
        StringText = Texts.ToArray()
        FillTextStrings()
    End Sub

    Private Sub btnSaveTextStrings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTextStrings.Click
        SaveTextStrings()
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
        ReadStringFiles("strings", StringIndex, StringText)
    End Sub

    ''' <summary>
    ''' Reads the campaign's objects.idx and objects.wch into ObjectsIndex and ObjectsText (the
    ''' objective names by nameId), the layout SaveObjStrings writes.
    ''' </summary>
    Public Sub ReadObjStrings()
        ReadStringFiles("objects", ObjectsIndex, ObjectsText)
    End Sub

    ''' <summary>
    ''' Reads the pair name.idx (count, then the start of each text and the end of the last, UInt16
    ''' each) and name.wch (the texts one after the other). Missing files leave both empty.
    ''' </summary>
    Private Sub ReadStringFiles(ByVal strName As String, ByRef Index As UInt16(), ByRef Texts As String())
        ReDim Index(-1)
        ReDim Texts(-1)
        If Not File.Exists(campaigndir & strName & ".idx") Or Not File.Exists(campaigndir & strName & ".wch") Then Exit Sub
        Dim Idx As Byte() = File.ReadAllBytes(campaigndir & strName & ".idx")
        Dim Wch As Byte() = File.ReadAllBytes(campaigndir & strName & ".wch")
        Dim intCount As Integer = BitConverter.ToUInt16(Idx, 0)
        ReDim Index(intCount)
        ReDim Texts(intCount - 1)
        For i As Integer = 0 To intCount
            Index(i) = BitConverter.ToUInt16(Idx, 2 + 2 * i)
        Next
        For i As Integer = 0 To intCount - 1
            Texts(i) = System.Text.Encoding.Default.GetString(Wch, Index(i), Index(i + 1) - Index(i))
        Next
    End Sub

    ''' <summary>
    ''' Writes StringText to the campaign's strings.wch, one text after the other, and their
    ''' offsets to strings.idx: the count (UInt16), then the start of each text and the end of
    ''' the last (UInt16 each). StringIndex gets the new offsets.
    ''' </summary>
    Public Sub SaveTextStrings()
        Dim Wch As New MemoryStream
        Dim Idx As New MemoryStream
        ReDim StringIndex(StringText.Length)
        Idx.Write(BitConverter.GetBytes(CUShort(StringText.Length)), 0, 2)
        For i As Integer = 0 To StringText.Length
            If i > 0 Then
                Dim b As Byte() = System.Text.Encoding.Default.GetBytes(If(StringText(i - 1), ""))
                Wch.Write(b, 0, b.Length)
            End If
            StringIndex(i) = CUShort(Wch.Length)
            Idx.Write(BitConverter.GetBytes(StringIndex(i)), 0, 2)
        Next
        File.WriteAllBytes(campaigndir & "strings.idx", Idx.ToArray())
        File.WriteAllBytes(campaigndir & "strings.wch", Wch.ToArray())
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
        Dim Lines(StringText.Length - 1) As String
        For i As Integer = 0 To StringText.Length - 1
            Lines(i) = i & vbTab & If(StringText(i), "").Replace(vbCr, "\r").Replace(vbLf, "\n")
        Next
        File.WriteAllLines(fName, Lines, System.Text.Encoding.Default)
    End Sub

    ''' <summary>
    ''' Reads a file written by WriteTextStringsTXT. A string takes the place its index names; lines
    ''' without an index and a tab are skipped.
    ''' </summary>
    Private Function ReadTextStringsTXT(ByVal fName As String) As String()
        Dim Texts(-1) As String
        For Each strLine As String In File.ReadAllLines(fName, System.Text.Encoding.Default)
            Dim intTab As Integer = strLine.IndexOf(vbTab)
            If intTab > 0 AndAlso IsNumeric(strLine.Substring(0, intTab)) Then
                Dim Nr As Integer = CInt(strLine.Substring(0, intTab))
                If Nr >= Texts.Length Then ReDim Preserve Texts(Nr)
                Texts(Nr) = strLine.Substring(intTab + 1).Replace("\r", vbCr).Replace("\n", vbLf)
            End If
        Next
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
        Dim intFrom As Integer = CInt(dgvObjText(0, dgvObjText.CurrentCell.RowIndex).Value)
        If intFrom < 0 Or intFrom >= ObjectsText.Length Then Exit Sub
        Dim intTo As Integer = Math.Max(0, Math.Min(ObjectsText.Length - 1, intFrom + intSteps))
        If intTo = intFrom Then Exit Sub
        Dim Texts As New List(Of String)(ObjectsText)
        Dim strText As String = Texts(intFrom)
        Texts.RemoveAt(intFrom)
        Texts.Insert(intTo, strText)
        ObjectsText = Texts.ToArray()
        NeedToSave = True
        FillObjStrings()
        dgvObjText.CurrentCell = dgvObjText(0, intTo)
    End Sub

    ''' <summary>
    ''' Lists ObjectsText in dgvObjText: index and text.
    ''' </summary>
    Private Sub FillObjStrings()
        dgvObjText.Rows.Clear()
        For i As Integer = 0 To ObjectsText.Length - 1
            dgvObjText.Rows.Add(i, ObjectsText(i))
        Next
    End Sub

#End Region

End Class
End Namespace
