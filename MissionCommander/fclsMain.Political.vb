Imports System.IO

Namespace MissionCommander
''' <summary>
''' POL / PAK tab: the primary objective list (PoliticalTable, the .pol section) and the PAK map,
''' the primary objectives' areas: one byte a cell of PAK_MAP_RATIO km, row 0 in the south as in
''' the occupation map, holding the number (1-based) of the primary objective list entry whose
''' area the cell lies in, 0 for none (sea).
''' </summary>
Partial Public Class fclsMain

    ''' <summary>PAK map value of the area the user clicked last, coloured by Color Magenta.</summary>
    Private m_intPakArea As Integer = -1

#Region "Primary objective list"
    ''' <summary>
    ''' One row a primary objective: Nr, ID, CampID, the priority of the team in control, the
    ''' objective's name, the team in control and its flag (FlagBlank while no flag art is loaded).
    ''' </summary>
    Public Sub FillPolitical()
        dgvPolitical.Rows.Clear()
        For i As Integer = 0 To PoliticalTable.Length - 1
            Dim p As BMSUtils.F4Structs.PrimaryObjective = PoliticalTable(i)
            Dim ObjNr As Integer = GetObjNr(p.id)
            Dim Owner As Integer = GetObjCurrentOwner(p.id)
            Dim Prio As String = If(Owner >= 0 AndAlso p.priority IsNot Nothing AndAlso Owner < p.priority.Length, CStr(p.priority(Owner)), "")
            dgvPolitical.Rows.Add(i, p.id.num_, If(ObjNr = -1, "", CStr(ObjectiveTable(ObjNr).campId)), Prio, GetObjTName(p.id), GetTeamName(Owner), GetTeamFlag(Owner))
        Next
    End Sub

    ''' <summary>
    ''' A double-click opens the row's primary objective in fclsPolitical; Apply shows the new
    ''' priorities.
    ''' </summary>
    Private Sub dgvPolitical_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPolitical.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Using frm As New fclsPolitical With {.Nr = CInt(dgvPolitical.Rows(e.RowIndex).Cells(0).Value)}
            If frm.ShowDialog() = DialogResult.OK Then FillPolitical()
        End Using
    End Sub

    ''' <summary>
    ''' Create new Primary List: every objective without a parent objective is a primary one (the
    ''' others take their parent's name); each team gets the objective's priority (at most 100).
    ''' Reverse build lists them from the last objective on.
    ''' </summary>
    Public Sub CreatePolitical()
        Dim Pol As New List(Of BMSUtils.F4Structs.PrimaryObjective)
        For Each o As BMSUtils.Objective In ObjectiveTable
            If o.parent.num_ <> 0 AndAlso o.parent.num_ <> o.id.num_ AndAlso GetObjNr(o.parent) <> -1 Then Continue For
            Dim Prio(TeamTable.Length - 1) As Short
            For t As Integer = 0 To Prio.Length - 1
                Prio(t) = CShort(Math.Min(CInt(o.priority), 100))
            Next
            Pol.Add(New BMSUtils.F4Structs.PrimaryObjective With {.id = o.id, .priority = Prio})
        Next
        If chbReversePol.Checked Then Pol.Reverse()
        PoliticalTable = Pol.ToArray()
        FillPolitical()
    End Sub

    Private Sub btnCreatePol_Click(sender As Object, e As EventArgs) Handles btnCreatePol.Click
        If Not blnMissionLoaded Then Exit Sub
        CreatePolitical()
    End Sub

    ''' <summary>Delete POL: the mission keeps an empty primary objective list.</summary>
    Private Sub btnDelPol_Click(sender As Object, e As EventArgs) Handles btnDelPol.Click
        If PoliticalTable.Length = 0 Then Exit Sub
        If MessageBox.Show("Delete the primary objective list?", "Caution", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
        ReDim PoliticalTable(-1)
        FillPolitical()
    End Sub
#End Region

#Region "PAK map"
    ''' <summary>Columns of the PAK map: the theater's width in cells of PAK_MAP_RATIO km.</summary>
    Private Function PakCols() As Integer
        Return CampaignTable(0).TheaterSizeX \ PAK_MAP_RATIO
    End Function

    Private Function PakRows() As Integer
        Return CampaignTable(0).TheaterSizeY \ PAK_MAP_RATIO
    End Function

    ''' <summary>
    ''' Builds the PAK map: every land cell goes to the nearest objective that is a primary
    ''' objective of the list or has one as its parent, and takes that entry's number.
    ''' </summary>
    Public Sub BuildPakMap()
        Dim Cols As Integer = PakCols(), Rows As Integer = PakRows()
        ' Each objective's entry number in the list, 0 where neither it nor its parent is listed.
        Dim Area(ObjectiveTable.Length - 1) As Integer
        For i As Integer = 0 To ObjectiveTable.Length - 1
            For p As Integer = 0 To PoliticalTable.Length - 1
                If PoliticalTable(p).id.num_ = ObjectiveTable(i).id.num_ Then Area(i) = p + 1
                If Area(i) = 0 AndAlso PoliticalTable(p).id.num_ = ObjectiveTable(i).parent.num_ Then Area(i) = p + 1
            Next
        Next
        PakMap = New Byte(Cols * Rows - 1) {}
        For Cell As Integer = 0 To PakMap.Length - 1
            Dim cx As Integer = (Cell Mod Cols) * PAK_MAP_RATIO + PAK_MAP_RATIO \ 2
            Dim cy As Integer = (Cell \ Cols) * PAK_MAP_RATIO + PAK_MAP_RATIO \ 2
            If GetCover(cx, cy) = 0 Then Continue For
            Dim Best As Double = Double.MaxValue
            For i As Integer = 0 To ObjectiveTable.Length - 1
                If Area(i) = 0 Then Continue For
                Dim d As Double = (ObjectiveTable(i).x - cx) ^ 2 + (ObjectiveTable(i).y - cy) ^ 2
                If d < Best Then Best = d : PakMap(Cell) = CByte(Math.Min(Area(i), 255))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws the PAK map into bitPakMap and shows it: each area in a grey of its number, the last
    ''' one brightest (from a third of white at brightness 1 to white at 5), the clicked area
    ''' magenta after Color Magenta, and with blnBorder white cells where the area changes.
    ''' </summary>
    Private Sub DrawPakMap(ByVal blnMagenta As Boolean, ByVal blnBorder As Boolean)
        Dim Cols As Integer = PakCols(), Rows As Integer = PakRows()
        If PakMap.Length = 0 Or PakMap.Length <> Cols * Rows Then Exit Sub
        bitPakMap = New Bitmap(Cols, Rows)
        Dim MaxV As Integer = Math.Max(1, CInt(PakMap.Max()))
        For Cell As Integer = 0 To PakMap.Length - 1
            Dim x As Integer = Cell Mod Cols, y As Integer = Rows - 1 - Cell \ Cols
            Dim v As Integer = PakMap(Cell)
            Dim Level As Integer = Math.Min(255, v * 255 * (trbPakBrt.Value + 1) \ (6 * MaxV))
            Dim c As Color = Color.FromArgb(Level, Level, Level)
            If blnMagenta And v = m_intPakArea Then c = Color.Magenta
            If blnBorder AndAlso ((Cell Mod Cols > 0 AndAlso PakMap(Cell - 1) <> v) OrElse (Cell >= Cols AndAlso PakMap(Cell - Cols) <> v)) Then c = Color.White
            bitPakMap.SetPixel(x, y, c)
        Next
        picPakMap.BackgroundImage = bitPakMap
        lblPicSize.Text = Cols & " x " & Rows
        btnSavePakMap.Enabled = True
        btnDrawBorder.Enabled = True
    End Sub

    ''' <summary>Writes the PAK map as it is held: one byte a cell, row after row from the south.</summary>
    Public Sub SavePakMap(ByVal fName As String)
        File.WriteAllBytes(fName, PakMap)
    End Sub

    ''' <summary>
    ''' Reads a PAK map written by SavePakMap; False (and PakMap unchanged) when its size is not the
    ''' theater's.
    ''' </summary>
    Public Function ReadPakMap(ByVal fName As String) As Boolean
        Dim Data() As Byte = File.ReadAllBytes(fName)
        If Data.Length <> PakCols() * PakRows() Then Return False
        PakMap = Data
        Return True
    End Function

    Private Sub btnBuildPakMap_Click(sender As Object, e As EventArgs) Handles btnBuildPakMap.Click
        If Not blnMissionLoaded Then Exit Sub
        Cursor = Cursors.WaitCursor
        BuildPakMap()
        DrawPakMap(False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnReadPakMap_Click(sender As Object, e As EventArgs) Handles btnReadPakMap.Click
        If Not blnMissionLoaded Then Exit Sub
        Using dlg As New OpenFileDialog With {.Title = "Read PAK Map", .Filter = "PAK Map (*.pak)|*.pak|All files (*.*)|*.*", .InitialDirectory = campaigndir}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            If Not ReadPakMap(dlg.FileName) Then
                MessageBox.Show(dlg.FileName & vbNewLine & "is not a PAK map of this theater's size.", "Caution", MessageBoxButtons.OK)
                Exit Sub
            End If
        End Using
        DrawPakMap(False, False)
    End Sub

    Private Sub btnSavePakMap_Click(sender As Object, e As EventArgs) Handles btnSavePakMap.Click
        Using dlg As New SaveFileDialog With {.Title = "Save PAK Map", .Filter = "PAK Map (*.pak)|*.pak", .InitialDirectory = campaigndir}
            If dlg.ShowDialog() = DialogResult.OK Then SavePakMap(dlg.FileName)
        End Using
    End Sub

    Private Sub btnSaveBmp_Click(sender As Object, e As EventArgs) Handles btnSaveBmp.Click
        If bitPakMap Is Nothing Then Exit Sub
        Using dlg As New SaveFileDialog With {.Title = "Save as PNG", .Filter = "PNG (*.png)|*.png", .InitialDirectory = campaigndir}
            If dlg.ShowDialog() = DialogResult.OK Then SavePicture(bitPakMap, dlg.FileName, Imaging.ImageFormat.Png)
        End Using
    End Sub

    Private Sub btnPakMapColor_Click(sender As Object, e As EventArgs) Handles btnPakMapColor.Click
        DrawPakMap(True, False)
    End Sub

    Private Sub btnDrawBorder_Click(sender As Object, e As EventArgs) Handles btnDrawBorder.Click
        DrawPakMap(False, True)
    End Sub

    Private Sub trbPakBrt_Scroll(sender As Object, e As EventArgs) Handles trbPakBrt.Scroll
        DrawPakMap(False, False)
    End Sub

    ''' <summary>PAK map cell under a point of picPakMap, -1 outside the map.</summary>
    Private Function PakCellAt(ByVal p As Point) As Integer
        Dim Cols As Integer = PakCols(), Rows As Integer = PakRows()
        If PakMap.Length <> Cols * Rows Or PakMap.Length = 0 Then Return -1
        Dim x As Integer = p.X * Cols \ picPakMap.Width
        Dim y As Integer = Rows - 1 - p.Y * Rows \ picPakMap.Height
        If x < 0 Or y < 0 Or x >= Cols Or y >= Rows Then Return -1
        Return y * Cols + x
    End Function

    ''' <summary>
    ''' Shows the place under the mouse in km, the colour there, its area's primary objective, the
    ''' cell's index in the PAK map and its value.
    ''' </summary>
    Private Sub picPakMap_MouseMove(sender As Object, e As MouseEventArgs) Handles picPakMap.MouseMove
        Dim Cell As Integer = PakCellAt(e.Location)
        If Cell = -1 Then Exit Sub
        Dim Cols As Integer = PakCols()
        Dim v As Integer = PakMap(Cell)
        lblPakMapPos.Text = "X " & (Cell Mod Cols) * PAK_MAP_RATIO & ", Y " & (Cell \ Cols) * PAK_MAP_RATIO
        lblPosColor.Text = bitPakMap.GetPixel(Cell Mod Cols, PakRows() - 1 - Cell \ Cols).ToString()
        lblAreaName.Text = If(v > 0 And v <= PoliticalTable.Length, GetObjName(PoliticalTable(v - 1).id), "")
        lblPakMapArrayIndex.Text = "Index " & Cell
        lblPakMapArrayCol.Text = "Value " & v
    End Sub

    ''' <summary>A click chooses the area Color Magenta colours.</summary>
    Private Sub picPakMap_MouseClick(sender As Object, e As MouseEventArgs) Handles picPakMap.MouseClick
        Dim Cell As Integer = PakCellAt(e.Location)
        If Cell <> -1 Then m_intPakArea = PakMap(Cell)
    End Sub
#End Region

End Class
End Namespace
