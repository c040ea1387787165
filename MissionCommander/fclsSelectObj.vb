' Lets the user pick which current objective replaces an objective from the previous data, for the
' reason shown in What. The caller sets PrevNr, PrevId, PrevName, PrevX, PrevY and NewType before
' showing the form. On load, FillInfo describes the old objective and sets PrevType. FillType then
' preselects that type, and changing the selection sets SelType and refills the grid. Apply parses
' the chosen row's "num/creator" text into NewId and records Always, while Cancel sets
' fclsMain.StopConvert.
Imports BMSUtils.F4Structs


Namespace MissionCommander
Public Class fclsSelectObj

    Private L As New BMSUtils.CampLib
    Private P As New clsPhyconst

    Public Always As Boolean 'user choice
    Public What As String                       'what the user needs to replace
    Public PrevNr As Integer
    Public PrevId As VU_ID                'previous objectives continente-ID
    Private PrevType As Integer                 'previous objective's type
    Public PrevName As String                   'previous objective's name
    Public PrevX As Integer                     'previous objective's X-coordinate
    Public PrevY As Integer                     'previous objective's Y-coordinate
    Public NewName As String                    'new objective's name
    Public NewId As VU_ID                 'new objective's continente-ID
    Public Proposed As String                   'the last proposed objective
    ''' <summary>
    ''' Indexed by position in fclsMain.ObjectiveTable; each value is an index into
    ''' fclsMain.classTableEntries, and out-of-range values hide that objective.
    ''' </summary>
    Public NewType As Integer()                 'the objectives' translated class table entries
    ''' <summary>
    ''' A value of zero or less turns off the type filter in FillDatagrid.
    ''' </summary>
    Private SelType As Integer

    Private Sub fclsSelectObj_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ContinenteId As String
        Dim x0 As Integer
        Dim sw As Boolean
        Dim i As Integer

        lblWhat.Text = What
        FillInfo()
        FillType()
        FillDatagrid()

        sw = False
        ' Looks for the row whose ID number matches PrevId.num_ and scrolls to it; the creator
        ' part is not compared.
        For i = 0 To dgvObjectives.RowCount - 1
            dgvObjectives.CurrentCell = dgvObjectives(3, i)
            ContinenteId = CStr(dgvObjectives.CurrentCell.Value)
            x0 = ContinenteId.IndexOf("/")
            ' IndexOf is 0-based and Mid is 1-based, so for "1234/5" x0 is 4 and Mid(..., 1, 4)
            ' gives "1234".
            If CInt(Mid(ContinenteId, 1, x0)) = PrevId.num_ Then
                sw = True
                dgvObjectives.FirstDisplayedScrollingRowIndex = dgvObjectives.CurrentRow.Index
                Exit For
            End If
        Next
        ' With no match, the first row becomes current so Apply has a row to read.
        If sw = False Then
            If dgvObjectives.RowCount > 0 Then dgvObjectives.CurrentCell = dgvObjectives(3, 0)
        End If

    End Sub

    Private Sub fclsSelectObj_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim pCenter As Point
        Dim oCenter As Point
        Dim tbHeight As Integer

        ' Sizes the form from the Apply button's position, then centres it over the main form.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        pCenter.X = fclsMain.Location.X + fclsMain.Width / 2
        pCenter.Y = fclsMain.Location.Y + fclsMain.Height / 2

        oCenter.X = pCenter.X - Me.Width / 2
        oCenter.Y = pCenter.Y - Me.Height / 2 - tbHeight

        Me.Location = oCenter
    End Sub

    'the user accepts his choice
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim RowInd As Integer
        Dim ContinenteId As String
        Dim un As Integer
        Dim cid As Integer
        Dim x0 As Integer

        RowInd = dgvObjectives.CurrentRow.Index
        dgvObjectives.CurrentCell = dgvObjectives(3, RowInd)
        ContinenteId = CStr(dgvObjectives.CurrentCell.Value)
        x0 = ContinenteId.IndexOf("/")
        ' For "1234/5", un is 1234 and cid comes from position 6 onward, giving 5. Mid returns the
        ' rest of the string when the length runs past the end.
        un = Mid(ContinenteId, 1, x0)
        cid = Mid(ContinenteId, x0 + 2, ContinenteId.Length)
        If IsNumeric(un) Then NewId.num_ = un Else NewId.num_ = 0
        If IsNumeric(cid) Then NewId.creator_ = cid Else NewId.creator_ = 0


        If chbAlways.Checked Then Always = True Else Always = False
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        fclsMain.StopConvert = True
    End Sub


    'a different type is selected in the ComboBox
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged

        SelType = L.TypeToInteger(3, 4, cboType.Text)
        FillDatagrid()

    End Sub


#Region "filling"
    'Filling the general info at the top
    Private Sub FillInfo()
        Dim PrevEnt As Integer
        Dim Prev As String
        Dim PrevDataEnt As Integer
        Dim ObjName As String

        ' When PrevNr is out of range, the info reads "Unknown" and PrevEnt and PrevType keep
        ' their earlier values.
        If (PrevNr >= 0) And (PrevNr < fclsMain.prevObjectiveTable.Length) Then

            ' The entity type minus ENTITY_TYPE_OFFSET gives the index into the previous class
            ' table.
            PrevEnt = CType(fclsMain.prevObjectiveTable(PrevNr), BMSUtils.CampaignBase).entityType - ENTITY_TYPE_OFFSET
            PrevType = fclsMain.prevClassTableEntries(PrevEnt).vuClassData.classInfo_(VU_TYPE)

            Prev = L.TypeToString(CType(fclsMain.prevClassTableEntries(PrevEnt).vuClassData.classInfo_(VU_DOMAIN), Byte), CType(fclsMain.prevClassTableEntries(PrevEnt).vuClassData.classInfo_(VU_CLASS), Byte), CType(fclsMain.prevClassTableEntries(PrevEnt).vuClassData.classInfo_(VU_TYPE), Byte))
            PrevDataEnt = fclsMain.prevClassTableEntries(PrevEnt).dataType
            ObjName = ""
            ' The data entry name is used only when dataType indexes inside prevObjectDataEntries;
            ' otherwise the parentheses stay empty.
            If PrevDataEnt < fclsMain.prevObjectDataEntries.Length Then
                ObjName = L.FixName(fclsMain.prevObjectDataEntries(PrevDataEnt).Name)
            End If
            Prev = Prev & " (" & ObjName & ")"
        Else
            Prev = "Unknown"
        End If

        lblInfo.Text = PrevName & " CT:" & PrevEnt
        lblInfoType.Text = Prev
        lblPrevXVal.Text = PrevX
        lblPrevYVal.Text = PrevY
    End Sub

    'filling the ComboBox cboType
    Private Sub FillType()

        cboType.Items.Clear()
        ' Combo index 0 is "ALL", and indexes 1 to 31 hold the type names for domain 3, class 4.
        cboType.Items.Add("ALL")

        For i As Integer = 1 To 31
            cboType.Items.Add(L.TypeToString(3, 4, CType(i, Byte)))
        Next

        ' Needs PrevType, so FillInfo must run first.
        cboType.SelectedItem = L.TypeToString(3, 4, CType(PrevType, Byte))

    End Sub

    'filling the DataGridView with the mission's objectives of the selected type (all for "ALL"),
    'each with the type it is translated to
    Private Sub FillDatagrid()
        dgvObjectives.Rows.Clear()
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            Dim Obj As BMSUtils.Objective = fclsMain.ObjectiveTable(i)
            Dim Ct As Integer = NewType(i)
            If Ct < 0 Or Ct >= fclsMain.classTableEntries.Length Then Continue For
            Dim cInfo = fclsMain.classTableEntries(Ct).vuClassData.classInfo_
            ' cInfo holds domain, class and type at indexes 0, 1 and 2, the same order
            ' TypeToString takes.
            If SelType > 0 And cInfo(2) <> SelType Then Continue For
            ' Column 3 holds "num/creator", which the load handler and Apply parse back. Column 1
            ' is the objective's index in ObjectiveTable.
            dgvObjectives.Rows.Add(fclsMain.GetObjName(Obj.id), i, L.TypeToString(cInfo(0), cInfo(1), cInfo(2)),
                                   Obj.id.num_ & "/" & Obj.id.creator_, Obj.x, Obj.y)
        Next
    End Sub

#End Region

End Class
End Namespace
