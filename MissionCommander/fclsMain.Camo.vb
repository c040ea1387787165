Imports System.IO

Namespace MissionCommander
''' <summary>
''' CAMO/Skin tab: the squadron texture sets of the camo file (Camo.cfg in the campaign folder, for
''' all missions) and of the mission specific skin file (the mission's name with .cfg), which
''' clsSkinSet reads as SqTexSets and MissionSqTexSets.
''' </summary>
Partial Public Class fclsMain

#Region "Files"
    ''' <summary>The camo file: Camo.cfg in the theater's campaign folder.</summary>
    Public Function CamoFileName() As String
        Return campaigndir & "Camo.cfg"
    End Function

    ''' <summary>The mission specific skin file: the open mission's file with the extension .cfg.</summary>
    Public Function SkinFileName() As String
        Return Path.ChangeExtension(OrigFileName, ".cfg")
    End Function

    ''' <summary>
    ''' Reads a squadron texture set file, a text file: lines starting with # are comments
    ''' (returned in strComments), every other line is "team squadron skin [subtype specific]",
    ''' numbers apart by blanks or tabs; subtype and specific are -1 (any aircraft) where missing.
    ''' A missing file gives no entries.
    ''' </summary>
    Public Shared Function ReadSqTexSets(ByVal strFile As String, ByRef strComments As String) As BMSUtils.F4Structs.SqTexSet()
        Dim Sets As New List(Of BMSUtils.F4Structs.SqTexSet)
        Dim Comments As New List(Of String)
        If File.Exists(strFile) Then
            For Each strLine As String In File.ReadAllLines(strFile)
                If strLine.TrimStart().StartsWith("#") Then
                    Comments.Add(strLine)
                    Continue For
                End If
                Dim v() As String = strLine.Split(New Char() {" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
                If v.Length < 3 OrElse Not v.All(Function(s) IsNumeric(s)) Then Continue For
                Dim t As New BMSUtils.F4Structs.SqTexSet With {.team = CInt(v(0)), .sq = CInt(v(1)), .tex = CInt(v(2)), .SubType = -1, .Specific = -1}
                If v.Length >= 5 Then t.SubType = CInt(v(3)) : t.Specific = CInt(v(4))
                Sets.Add(t)
            Next
        End If
        strComments = String.Join(vbCrLf, Comments)
        Return Sets.ToArray()
    End Function

    ''' <summary>
    ''' Writes a squadron texture set file as ReadSqTexSets reads it: the comment lines (a # put in
    ''' front of a line without one), then one line an entry.
    ''' </summary>
    Public Shared Sub SaveSqTexSets(ByVal strFile As String, ByVal Sets() As BMSUtils.F4Structs.SqTexSet, ByVal strComments As String)
        Dim Lines As New List(Of String)
        For Each strLine As String In strComments.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Lines.Add(If(strLine.TrimStart().StartsWith("#"), strLine, "# " & strLine))
        Next
        For Each t As BMSUtils.F4Structs.SqTexSet In Sets
            Lines.Add(t.team & vbTab & t.sq & vbTab & t.tex & vbTab & t.SubType & vbTab & t.Specific)
        Next
        File.WriteAllLines(strFile, Lines)
    End Sub
#End Region

#Region "Grids"
    ''' <summary>
    ''' Reads the camo file and the mission's skin file into SqTexSets and MissionSqTexSets and
    ''' shows them in their grids.
    ''' </summary>
    Public Sub FillCamoSkin()
        Dim strComments As String = ""
        lblCamoFile.Text = CamoFileName()
        SqTexSets = ReadSqTexSets(CamoFileName(), strComments)
        txtCamoComments.Text = strComments
        FillSqTexSetGrid(dgvCamo, SqTexSets)
        lblNumSqVal.Text = SqTexSets.Length
        If Not blnMissionLoaded Then Exit Sub
        lblSkinInfo.Text = "The mission specific skin file applies to this mission only. Its squadrons are looked up before those of the CAMO file."
        lblSkinFile.Text = SkinFileName()
        MissionSqTexSets = ReadSqTexSets(SkinFileName(), strComments)
        txtSkinComments.Text = strComments
        FillSqTexSetGrid(dgvSkin, MissionSqTexSets)
        lblNumMissionSqVal.Text = MissionSqTexSets.Length
    End Sub

    ''' <summary>
    ''' One row an entry: Nr, Country (the team's name with a mission open, else its number),
    ''' Squadron, Skin and the aircraft of its subtype and specific.
    ''' </summary>
    Private Sub FillSqTexSetGrid(ByVal dgv As DataGridView, ByVal Sets() As BMSUtils.F4Structs.SqTexSet)
        dgv.Rows.Clear()
        For i As Integer = 0 To Sets.Length - 1
            Dim Country As String = If(blnMissionLoaded And Sets(i).team < TeamTable.Length, GetTeamName(Sets(i).team), CStr(Sets(i).team))
            Dim Ct As Integer = CamoAircraftCt(Sets(i).SubType, Sets(i).Specific)
            Dim Aircraft As String = If(Ct = -1, "No Specific", L.FixName(New String(VehicleDataEntries(classTableEntries(Ct).dataType).Name)))
            dgv.Rows.Add(i, Country, Sets(i).sq, Sets(i).tex, Aircraft)
        Next
    End Sub

    ''' <summary>
    ''' Class table entry of the aircraft of this subtype and specific (as fclsAddCamo lists them),
    ''' -1 for none.
    ''' </summary>
    Private Function CamoAircraftCt(ByVal SubType As Integer, ByVal Specific As Integer) As Integer
        If SubType = -1 Or Specific = -1 Or classTableEntries Is Nothing Then Return -1
        For i As Integer = 0 To classTableEntries.Length - 1
            Dim c() As Byte = classTableEntries(i).vuClassData.classInfo_
            If c(0) = 2 And c(1) = 7 And c(3) = SubType And c(4) = Specific AndAlso classTableEntries(i).dataType < VehicleDataEntries.Length Then Return i
        Next
        Return -1
    End Function
#End Region

#Region "Add, edit, delete, save"
    ''' <summary>
    ''' Opens fclsAddCamo for a new entry (Nr -1) or entry Nr of Sets; OK adds or changes it.
    ''' </summary>
    Private Sub EditSqTexSet(ByRef Sets() As BMSUtils.F4Structs.SqTexSet, ByVal Nr As Integer)
        Dim t As New BMSUtils.F4Structs.SqTexSet With {.team = 1, .sq = 1, .SubType = -1, .Specific = -1}
        If Nr <> -1 Then t = Sets(Nr)
        Dim Ct As Integer = CamoAircraftCt(t.SubType, t.Specific)
        Using frm As New fclsAddCamo With {.blnMode = (Nr = -1), .Country = t.team, .Sq = t.sq, .Tex = t.tex,
                                           .Type = If(Ct = -1, -1, classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE)), .SType = t.SubType, .Sp = t.Specific}
            If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
            t.team = frm.Country : t.sq = frm.Sq : t.tex = frm.Tex : t.SubType = frm.SType : t.Specific = frm.Sp
        End Using
        If Nr = -1 Then
            Array.Resize(Sets, Sets.Length + 1)
            Nr = Sets.Length - 1
        End If
        Sets(Nr) = t
    End Sub

    ''' <summary>Row number of the selected row of a grid, -1 for none.</summary>
    Private Function SelectedSqTexSet(ByVal dgv As DataGridView) As Integer
        If dgv.CurrentRow Is Nothing Then Return -1
        Return CInt(dgv.CurrentRow.Cells(0).Value)
    End Function

    Private Sub btnReloadCamo_Click(sender As Object, e As EventArgs) Handles btnReloadCamo.Click, btnReloadSkin.Click
        FillCamoSkin()
    End Sub

    Private Sub btnCamoAdd_Click(sender As Object, e As EventArgs) Handles btnCamoAdd.Click, btnCamoEdit.Click
        Dim Nr As Integer = If(sender Is btnCamoAdd, -1, SelectedSqTexSet(dgvCamo))
        If Nr = -1 And sender Is btnCamoEdit Then Exit Sub
        EditSqTexSet(SqTexSets, Nr)
        FillSqTexSetGrid(dgvCamo, SqTexSets)
        lblNumSqVal.Text = SqTexSets.Length
    End Sub

    Private Sub btnSkinAdd_Click(sender As Object, e As EventArgs) Handles btnSkinAdd.Click, btnSkinEdit.Click
        If Not blnMissionLoaded Then Exit Sub
        Dim Nr As Integer = If(sender Is btnSkinAdd, -1, SelectedSqTexSet(dgvSkin))
        If Nr = -1 And sender Is btnSkinEdit Then Exit Sub
        EditSqTexSet(MissionSqTexSets, Nr)
        FillSqTexSetGrid(dgvSkin, MissionSqTexSets)
        lblNumMissionSqVal.Text = MissionSqTexSets.Length
    End Sub

    Private Sub btnCamoDelete_Click(sender As Object, e As EventArgs) Handles btnCamoDelete.Click
        Dim Nr As Integer = SelectedSqTexSet(dgvCamo)
        If Nr = -1 Then Exit Sub
        RemoveAt(SqTexSets, Nr)
        FillSqTexSetGrid(dgvCamo, SqTexSets)
        lblNumSqVal.Text = SqTexSets.Length
    End Sub

    Private Sub btnSkinDelete_Click(sender As Object, e As EventArgs) Handles btnSkinDelete.Click
        Dim Nr As Integer = SelectedSqTexSet(dgvSkin)
        If Nr = -1 Then Exit Sub
        RemoveAt(MissionSqTexSets, Nr)
        FillSqTexSetGrid(dgvSkin, MissionSqTexSets)
        lblNumMissionSqVal.Text = MissionSqTexSets.Length
    End Sub

    Private Sub btnCamoSave_Click(sender As Object, e As EventArgs) Handles btnCamoSave.Click
        SaveSqTexSets(CamoFileName(), SqTexSets, txtCamoComments.Text)
        MessageBox.Show("Saved: " & CamoFileName(), "Message", MessageBoxButtons.OK)
    End Sub

    Private Sub btnSkinSave_Click(sender As Object, e As EventArgs) Handles btnSkinSave.Click
        If Not blnMissionLoaded Then Exit Sub
        SaveSqTexSets(SkinFileName(), MissionSqTexSets, txtSkinComments.Text)
        MessageBox.Show("Saved: " & SkinFileName(), "Message", MessageBoxButtons.OK)
    End Sub
#End Region

End Class
End Namespace
