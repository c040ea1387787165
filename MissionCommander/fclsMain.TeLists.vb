Imports BMSUtils.BMSUtils.Resources
Imports System.IO
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "TeUnits"

    Private Sub btnReloadTeUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReloadTeUnits.Click
        Dim ofdTeUnits = New OpenFileDialog
        ofdTeUnits.InitialDirectory = campaigndir
        ofdTeUnits.FileName = campaigndir & "teunits.lst"
        ofdTeUnits.DefaultExt = ".lst"
        ofdTeUnits.Filter = "lst|*.lst"

        If ofdTeUnits.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TeUnits = ReadTeList(ofdTeUnits.FileName)
            FillTeUnits()
        End If
    End Sub

    Private Sub btnSaveTeUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTeUnits.Click
        SaveTeUnits()
    End Sub

    Private Sub btnAddTeUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTeUnits.Click
        AddTeUnit()
    End Sub

    ''' <summary>
    ''' Deletes the first selected row, as the naval list does.
    ''' </summary>
    Private Sub btnDeleteTeUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTeUnit.Click
        Dim result As String = GetSelectedTeUnit()
        Dim FirstRow As Integer = dgvTeUnits.FirstDisplayedScrollingRowIndex
        If IsNumeric(result) Then
            DeleteTeUnit(CInt(result))
            FillTeUnits()
        End If
        Try
            dgvTeUnits.FirstDisplayedScrollingRowIndex = FirstRow
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnMoveTeUnitsUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTeUnitsUp.Click
        MoveTeUnitsUpDown(True)
    End Sub

    Private Sub btnMoveTeUnitsDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTeUnitsDown.Click
        MoveTeUnitsUpDown(False)
    End Sub

    Private Sub dgvTeUnits_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTeUnits.MouseDoubleClick
        If CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex <> -1 Then
            Dim result As String = GetSelectedTeUnit()
            Dim FirstRow As Integer = dgvTeUnits.FirstDisplayedScrollingRowIndex
            If IsNumeric(result) Then
                OpenTeUnit(CInt(result))
                FillTeUnits()
            End If
            Try
                dgvTeUnits.FirstDisplayedScrollingRowIndex = FirstRow
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A single-row click shows the roster of the clicked unit in dgvTeUnitsElem.
    ''' </summary>
    Private Sub dgvTeUnits_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTeUnits.MouseClick
        If dgvTeUnits.SelectedRows.Count <= 1 Then
            Dim RowIndex As Integer = CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex
            If RowIndex <> -1 Then FillTeUnitElements(RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' The hovered roster row shows the vehicle's in-service date and description as a tooltip,
    ''' rebuilt only when the pointer enters another row (TeUnitsRosterRow).
    ''' </summary>
    Private Sub dgvTeUnitsElem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTeUnitsElem.MouseMove
        Dim hti As DataGridView.HitTestInfo = dgvTeUnitsElem.HitTest(e.X, e.Y)
        If hti.RowIndex = -1 Or hti.RowIndex = TeUnitsRosterRow Or e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub
        TeUnitsRosterRow = hti.RowIndex
        Dim Info As String = "No extra info"
        Dim UnitNr As Integer = GetTeUnitNrOfRow(dgvTeUnits.CurrentCell.RowIndex)
        Dim Slot As Integer = CInt(dgvTeUnitsElem(0, hti.RowIndex).Value)
        If UnitNr >= 0 And UnitNr < UnitDataEntries.Length Then
            Dim VehicleId As Integer = UnitDataEntries(UnitNr).VehicleType(Slot)
            If VehicleId > 0 And VehicleId < classTableEntries.Length Then
                Dim Description As String = GetVehDescription(VehicleId)
                Dim InService As String = GetVehInServiceDate(VehicleId)
                If InService <> "" Or Description <> "" Then Info = InService & ", " & Description
            End If
        End If
        ttpInfo.Hide(dgvTeUnitsElem)
        ttpInfo.SetToolTip(dgvTeUnitsElem, Info)
    End Sub

    ''' <summary>
    ''' Column 0 of the first selected row (the array index), or "" when no row is selected.
    ''' </summary>
    Private Function GetSelectedTeUnit() As String
        For i As Integer = 0 To dgvTeUnits.Rows.Count - 1
            If dgvTeUnits.Rows(i).Selected Then
                Return CStr(dgvTeUnits.Item(0, i).Value)
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Rebuilds the ground units grid from TeUnits, one row per entry with its array index in
    ''' column 0, and colours the side cell as the naval list does.
    ''' </summary>
    Private Sub FillTeUnits()
        Me.Cursor = Cursors.WaitCursor
        dgvTeUnits.Rows.Clear()
        For i As Integer = 0 To TeUnits.Length - 1
            Dim Name As String = ""
            Dim InService As String = ""
            Dim UnitDesc As String = ""
            Dim UnitNr As Integer = GetTeUnitNr(3, 1, TeUnits(i).SubType, TeUnits(i).Specific)
            If UnitNr >= 0 And UnitNr < UnitDataEntries.Length Then
                Name = L.FixName(New String(UnitDataEntries(UnitNr).Name)) & " - " & GetTeUnitVehName(UnitNr)
                InService = GetUnitInServiceDate(UnitDataEntries(UnitNr).Index)
                UnitDesc = UnitDataEntries(UnitNr).Description
            End If
            dgvTeUnits.Rows.Add(i, GetTeamEquipment(TeUnits(i).Side), TeUnits(i).SubType, TeUnits(i).Specific, UnitNr, Name, InService, UnitDesc)
            Dim SideCell As DataGridViewCell = dgvTeUnits.Item(1, dgvTeUnits.Rows.Count - 1)
            If TeUnits(i).Side = 1 Then
                SideCell.Style.BackColor = Color.LightYellow
            ElseIf TeUnits(i).Side = 2 Then
                SideCell.Style.BackColor = Color.LightGray
            ElseIf TeUnits(i).Side = 3 Then
                SideCell.Style.BackColor = Color.LightGreen
            ElseIf TeUnits(i).Side = 4 Then
                SideCell.Style.BackColor = Color.Red
            ElseIf TeUnits(i).Side = 5 Then
                SideCell.Style.BackColor = Color.LightBlue
            End If
        Next
        Try
            dgvTeUnits.CurrentCell = dgvTeUnits(0, 0)
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Unit data index of the grid row's SubType and Specific (columns 2 and 3).
    ''' </summary>
    Private Function GetTeUnitNrOfRow(ByVal RowIndex As Integer) As Integer
        Return GetTeUnitNr(3, 1, CInt(dgvTeUnits.Item(2, RowIndex).Value), CInt(dgvTeUnits.Item(3, RowIndex).Value))
    End Function

    ''' <summary>
    ''' Lists the 16 roster slots of the row's unit: slot, vehicle name and the element count (the
    ''' high byte of NumElements).
    ''' </summary>
    Private Sub FillTeUnitElements(ByVal RowIndex As Integer)
        dgvTeUnitsElem.Rows.Clear()
        TeUnitsRosterRow = -1
        Dim index As Integer = GetTeUnitNrOfRow(RowIndex)
        If index < 0 Or index >= UnitDataEntries.Length Then Exit Sub
        For j As Integer = 0 To 15
            Dim Name As String = ""
            Dim VehicleNr As Integer = UnitDataEntries(index).VehicleType(j)
            If VehicleNr > 0 And VehicleNr < classTableEntries.Length Then
                Dim Count As Integer = classTableEntries(VehicleNr).dataType
                If Count >= 0 And Count < VehicleDataEntries.Length Then Name = L.FixName(New String(VehicleDataEntries(Count).Name))
            End If
            dgvTeUnitsElem.Rows.Add(j, Name, CInt(UnitDataEntries(index).NumElements(j) / 256))
        Next
    End Sub

#End Region

#Region "Lists"

    ''' <summary>
    ''' Reads the tenavalunits.lst file fName into TeNavalUnits and refills the naval grid.
    ''' </summary>
    Private Sub ReadTeNavalUnits(ByVal fName As String)
        Dim Units As TeUnits() = ReadTeList(fName)
        ReDim TeNavalUnits(Units.Length - 1)
        For i As Integer = 0 To Units.Length - 1
            TeNavalUnits(i).Side = Units(i).Side
            TeNavalUnits(i).SubType = Units(i).SubType
            TeNavalUnits(i).Specific = Units(i).Specific
        Next
        FillTeNavalUnits()
    End Sub

    ''' <summary>
    ''' Reads a TE unit list (teunits.lst, tenavalunits.lst): one unit per line as "Side SubType
    ''' Specific" split by tabs or spaces, the form SaveTeUnits writes. Text after "//" is a
    ''' comment and lines without three numbers are skipped.
    ''' </summary>
    Private Function ReadTeList(ByVal fName As String) As TeUnits()
        Dim Units(-1) As TeUnits
        If Not File.Exists(fName) Then Return Units
        For Each strLine As String In File.ReadAllLines(fName)
            Dim intComment As Integer = strLine.IndexOf("//")
            If intComment >= 0 Then strLine = strLine.Substring(0, intComment)
            Dim Parts As String() = strLine.Split(New Char() {" "c, CChar(vbTab)}, StringSplitOptions.RemoveEmptyEntries)
            If Parts.Length >= 3 AndAlso IsNumeric(Parts(0)) AndAlso IsNumeric(Parts(1)) AndAlso IsNumeric(Parts(2)) Then
                Array.Resize(Units, Units.Length + 1)
                Units(Units.Length - 1).Side = CInt(Parts(0))
                Units(Units.Length - 1).SubType = CInt(Parts(1))
                Units(Units.Length - 1).Specific = CInt(Parts(2))
            End If
        Next
        Return Units
    End Function

    ''' <summary>
    ''' Index into UnitDataEntries of the unit class with this domain (3 ground, 4 naval), class 6
    ''' (unit), type, sub type and specific; -1 when the class table has none.
    ''' </summary>
    Public Function GetTeUnitNr(ByVal Domain As Integer, ByVal Type As Integer, ByVal SubType As Integer, ByVal Specific As Integer) As Integer
        If IsNothing(classTableEntries) Then Return -1
        For index As Integer = 0 To classTableEntries.Length - 1
            With classTableEntries(index).vuClassData
                If .classInfo_(VU_DOMAIN) = Domain AndAlso .classInfo_(VU_CLASS) = 6 AndAlso .classInfo_(VU_TYPE) = Type AndAlso
                   .classInfo_(VU_STYPE) = SubType AndAlso .classInfo_(VU_SPTYPE) = Specific Then
                    Return classTableEntries(index).dataType
                End If
            End With
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Name of the first vehicle of unit data entry UnitNr; "" when it has none.
    ''' </summary>
    Public Function GetTeUnitVehName(ByVal UnitNr As Integer) As String
        Dim vehId As Integer
        Dim vehType As Integer = -1
        If UnitNr >= 0 And UnitNr < UnitDataEntries.Length Then vehId = UnitDataEntries(UnitNr).VehicleType(0)
        If vehId > 0 And vehId < classTableEntries.Length Then vehType = classTableEntries(vehId).dataType
        If vehType >= 0 And vehType < VehicleDataEntries.Length Then
            Return L.FixName(New String(VehicleDataEntries(vehType).Name))
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Name of the equipment side Nr of the TE lists (the side headers of tenavalunits.lst).
    ''' </summary>
    Public Function GetTeamEquipment(ByVal Nr As Integer) As String
        Select Case Nr
            Case 0
                Return "None"
            Case 1
                Return "Chinese"
            Case 2
                Return "DPRK"
            Case 3
                Return "ROK"
            Case 4
                Return "Soviet"
            Case 5
                Return "US"
        End Select
        Return CStr(Nr)
    End Function

#End Region

#Region "TePlanes"

    ''' <summary>
    ''' A name and its number from an id list of the art folder (Main\TextIds.id, Dgft\userids.id):
    ''' one "NAME ID" pair a line, split at spaces or tabs.
    ''' </summary>
    Public Structure TextId
        Public Name As String
        Public Id As Integer
    End Structure

    ''' <summary>
    ''' The dogfight aircraft texts of Dgft\userids.id (DF_AC_...) with their ids.
    ''' </summary>
    Public DfTextIds(-1) As TextId
    ''' <summary>
    ''' The user interface texts of Main\TextIds.id (TXT_...) with their ids.
    ''' </summary>
    Public TextIds(-1) As TextId

    ''' <summary>
    ''' The TE planes list (the first page of the Units / Planes tab) is read when the tab is first
    ''' shown.
    ''' </summary>
    Private Sub tabPlanes_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPlanes.Enter
        If TePlanes.Length = 0 Then TePlanes = ReadTePlanes(campaigndir & "TePlanes.lst")
        FillTePlanes()
    End Sub

    Private Sub btnReloadTePlanes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReloadTePlanes.Click
        TePlanes = ReadTePlanes(campaigndir & "TePlanes.lst")
        FillTePlanes()
    End Sub

    Private Sub btnSaveTePlanes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTePlanes.Click
        SaveTePlanes(campaigndir & "TePlanes.lst")
        MessageBox.Show(campaigndir & "TePlanes.lst Saved OK", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnAddTePlane_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTePlane.Click, ToolStripMenuItem9.Click
        OpenTePlane(True, -1)
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        If dgvTePlanes.CurrentCell IsNot Nothing Then OpenTePlane(False, dgvTePlanes.CurrentCell.RowIndex)
    End Sub

    Private Sub btnMoveTePlaneUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTePlaneUp.Click
        MoveTePlane(-1)
    End Sub

    Private Sub btnMoveTePlaneDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTePlaneDown.Click
        MoveTePlane(1)
    End Sub

    ''' <summary>
    ''' Swaps the selected TE plane with its neighbour one place up (-1) or down (1); it stays
    ''' selected.
    ''' </summary>
    Private Sub MoveTePlane(ByVal intStep As Integer)
        If dgvTePlanes.CurrentCell Is Nothing Then Exit Sub
        Dim intTo As Integer = MoveEntry(TePlanes, dgvTePlanes.CurrentCell.RowIndex, intStep)
        If intTo < 0 Then Exit Sub
        FillTePlanes()
        dgvTePlanes.CurrentCell = dgvTePlanes(0, intTo)
    End Sub

    Private Sub btnDeleteTePlane_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTePlane.Click, ToolStripMenuItem10.Click
        If dgvTePlanes.CurrentCell Is Nothing Then Exit Sub
        RemoveAt(TePlanes, dgvTePlanes.CurrentCell.RowIndex)
        FillTePlanes()
    End Sub

    Private Sub dgvTePlanes_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTePlanes.MouseDoubleClick
        Dim Row As Integer = dgvTePlanes.HitTest(e.X, e.Y).RowIndex
        If Row <> -1 Then OpenTePlane(False, Row)
    End Sub

    ''' <summary>
    ''' A right click on a row selects it and opens the TE planes menu (Open, Add, Delete).
    ''' </summary>
    Private Sub dgvTePlanes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTePlanes.MouseClick
        Dim Row As Integer = dgvTePlanes.HitTest(e.X, e.Y).RowIndex
        If e.Button <> Windows.Forms.MouseButtons.Right Or Row = -1 Then Exit Sub
        dgvTePlanes.CurrentCell = dgvTePlanes(0, Row)
        cmsTePlanes.Show(dgvTePlanes, e.Location)
    End Sub

    ''' <summary>
    ''' Opens fclsChangeTePlane on entry Nr, or on a new entry with the next free id when blnAdd,
    ''' and takes the list back after OK.
    ''' </summary>
    Private Sub OpenTePlane(ByVal blnAdd As Boolean, ByVal Nr As Integer)
        Dim frm As New fclsChangeTePlane
        frm.AddNew = blnAdd
        frm.Nr = Nr
        frm.Ct = -1
        frm.FreeId = GetTePlanesFreeId
        frm.TePlanes = TePlanes
        frm.classTableEntries = classTableEntries
        frm.UnitDataEntries = UnitDataEntries
        frm.VehicleDataEntries = VehicleDataEntries
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TePlanes = frm.TePlanes
            FillTePlanes()
        End If
    End Sub

    ''' <summary>
    ''' Reads a TE planes list: one plane a line as "Type SubType Specific UnitSubType ID TextId
    ''' UnitIcon // Name", split by tabs or spaces, the form SaveTePlanes writes. Lines without
    ''' seven numbers are skipped.
    ''' </summary>
    Public Function ReadTePlanes(ByVal fName As String) As BMSUtils.F4Structs.TePlanes()
        Dim Planes As New List(Of BMSUtils.F4Structs.TePlanes)
        lblTePlaneFile.Text = fName
        If Not File.Exists(fName) Then Return Planes.ToArray()
        For Each strLine As String In File.ReadAllLines(fName)
            Dim intComment As Integer = strLine.IndexOf("//")
            Dim v As String() = If(intComment >= 0, strLine.Substring(0, intComment), strLine).Split(New Char() {" "c, CChar(vbTab)}, StringSplitOptions.RemoveEmptyEntries)
            If v.Length >= 7 AndAlso v.Take(7).All(Function(x) IsNumeric(x)) Then
                Dim P As BMSUtils.F4Structs.TePlanes
                P.Type = CByte(v(0)) : P.SubType = CByte(v(1)) : P.Specific = CByte(v(2)) : P.UnitSubType = CByte(v(3))
                P.ID = CInt(v(4)) : P.textId = CInt(v(5)) : P.UnitIcon = CInt(v(6))
                P.Name = If(intComment >= 0, strLine.Substring(intComment + 2).Trim(), "")
                Planes.Add(P)
            End If
        Next
        Return Planes.ToArray()
    End Function

    ''' <summary>
    ''' Writes TePlanes to fName in the layout ReadTePlanes reads.
    ''' </summary>
    Public Sub SaveTePlanes(ByVal fName As String)
        Dim Lines As New List(Of String) From {"// Type SubType Specific UnitSubType ID TextId UnitIcon // Name"}
        For Each P As BMSUtils.F4Structs.TePlanes In TePlanes
            Lines.Add(String.Join(vbTab, New Object() {P.Type, P.SubType, P.Specific, P.UnitSubType, P.ID, P.textId, P.UnitIcon}) & vbTab & "// " & P.Name)
        Next
        File.WriteAllLines(fName, Lines)
    End Sub

    ''' <summary>
    ''' Lists TePlanes in dgvTePlanes: number, name, class bytes, the aircraft the database has for
    ''' them, unit sub type, id, text name, the unit icon and the icons of the database's flight and
    ''' squadron types of that aircraft (a picture is blank where the icon art has none).
    ''' </summary>
    Private Sub FillTePlanes()
        dgvTePlanes.Rows.Clear()
        For i As Integer = 0 To TePlanes.Length - 1
            Dim P As BMSUtils.F4Structs.TePlanes = TePlanes(i)
            Dim strVeh As String = ""
            Dim Flt As Integer = -1, Sqd As Integer = -1
            For ct As Integer = 0 To If(classTableEntries Is Nothing, -1, classTableEntries.Length - 1)
                Dim c As Byte() = classTableEntries(ct).vuClassData.classInfo_
                Dim VehIdx As Integer = classTableEntries(ct).dataType
                If c(0) = 2 And c(1) = 7 And c(2) = P.Type And c(3) = P.SubType And c(4) = P.Specific And VehIdx >= 0 And VehIdx < VehicleDataEntries.Length Then
                    strVeh = L.FixName(New String(VehicleDataEntries(VehIdx).Name))
                    fclsChangeTePlane.GetFltSqdUnits(ct, classTableEntries, UnitDataEntries, Flt, Sqd)
                    Exit For
                End If
            Next
            Dim FltIcon As Integer = If(Flt = -1, -1, UnitDataEntries(Flt).IconIndex)
            Dim SqdIcon As Integer = If(Sqd = -1, -1, UnitDataEntries(Sqd).IconIndex)
            Dim Pic = Function(IconId As Integer) If(GetPlaneIcon(IconId, 2, 0), FlagBlank)
            dgvTePlanes.Rows.Add(i, P.Name, P.Type, P.SubType, P.Specific, strVeh, P.UnitSubType, P.ID, GetTextName(P.textId), P.UnitIcon, Pic(P.UnitIcon),
                                 If(Flt = -1, "", CStr(FltIcon)), Pic(FltIcon), If(Sqd = -1, "", CStr(SqdIcon)), Pic(SqdIcon))
        Next
    End Sub

    Private Sub btnNextFreeId_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextFreeId.Click
        MessageBox.Show("Next free ID: " & GetTePlanesFreeId, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Reads an id list file of the art folder; a missing file gives an empty list.
    ''' </summary>
    Private Function ReadTextIds(ByVal fName As String) As TextId()
        Dim Ids(-1) As TextId
        If Not File.Exists(fName) Then Return Ids
        For Each strLine As String In File.ReadAllLines(fName)
            Dim Parts As String() = strLine.Split(New Char() {" "c, CChar(vbTab)}, StringSplitOptions.RemoveEmptyEntries)
            If Parts.Length >= 2 AndAlso IsNumeric(Parts(1)) Then
                Array.Resize(Ids, Ids.Length + 1)
                Ids(Ids.Length - 1).Name = Parts(0)
                Ids(Ids.Length - 1).Id = CInt(Parts(1))
            End If
        Next
        Return Ids
    End Function

    ''' <summary>
    ''' Loads TextIds and DfTextIds from the art folder while they are empty.
    ''' </summary>
    Private Sub LoadTextIds()
        Dim strArt As String = artdir
        If Not strArt.EndsWith("\") Then strArt = strArt & "\"
        If TextIds.Length = 0 Then TextIds = ReadTextIds(strArt & "Main\TextIds.id")
        If DfTextIds.Length = 0 Then DfTextIds = ReadTextIds(strArt & "Dgft\userids.id")
    End Sub

    ''' <summary>
    ''' Name of the dogfight text with this id (e.g. DF_AC_F16); "" when there is none.
    ''' </summary>
    Public Function GetDfTextName(ByVal Id As Integer) As String
        LoadTextIds()
        For i As Integer = 0 To DfTextIds.Length - 1
            If DfTextIds(i).Id = Id Then Return DfTextIds(i).Name
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Name of the user interface text with this id (e.g. TXT_F16); "" when there is none.
    ''' </summary>
    Public Function GetTextName(ByVal Id As Integer) As String
        LoadTextIds()
        For i As Integer = 0 To TextIds.Length - 1
            If TextIds(i).Id = Id Then Return TextIds(i).Name
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Name of the TePlanes entry that shows text textId; "" when none does.
    ''' </summary>
    Public Function GetPlaneText(ByVal textId As Integer) As String
        For i As Integer = 0 To TePlanes.Length - 1
            If TePlanes(i).textId = textId Then Return TePlanes(i).Name
        Next
        Return ""
    End Function

    ''' <summary>
    ''' One above the highest id of TePlanes and of the dogfight texts.
    ''' </summary>
    Public ReadOnly Property GetTePlanesFreeId As Integer
        Get
            LoadTextIds()
            Dim intMax As Integer = 0
            For i As Integer = 0 To TePlanes.Length - 1
                If TePlanes(i).ID > intMax Then intMax = TePlanes(i).ID
            Next
            For i As Integer = 0 To DfTextIds.Length - 1
                If DfTextIds(i).Id > intMax Then intMax = DfTextIds(i).Id
            Next
            Return intMax + 1
        End Get
    End Property

    ''' <summary>
    ''' The unit icon IconId (its resource id) in team colour intColor (0 white, 1 green, 2 blue,
    ''' 3 brown, 4 orange, 5 yellow, 6 red, 7 gray), from the lite set when intLite is 1 or the
    ''' colour has no dark set. Nothing when the icon is not loaded.
    ''' </summary>
    Public Function GetPlaneIcon(ByVal IconId As Integer, ByVal intColor As Integer, ByVal intLite As Integer) As Bitmap
        If intColor < 0 Or intColor > 7 Then Return Nothing
        Dim Dark As IconIDs()() = {IconsWhite, IconsGreen, Nothing, IconsBrown, IconsOrange, IconsYellow, IconsRed, IconsGray}
        Dim Lite As IconIDs()() = {IconsLiteWhite, IconsLiteGreen, IconsLiteBlue, IconsLiteBrown, IconsLiteOrange, IconsLiteYellow, IconsLiteRed, IconsLiteGray}
        Dim Icons As IconIDs() = If(intLite = 1 Or Dark(intColor) Is Nothing, Lite(intColor), Dark(intColor))
        If Icons Is Nothing Then Return Nothing
        For i As Integer = 0 To Icons.Length - 1
            If Icons(i).Name = CStr(IconId) Then Return Icons(i).Icon
        Next
        Return Nothing
    End Function

#End Region

#Region "ValidAc"

    ''' <summary>
    ''' The valid aircraft list of the campaign folder.
    ''' </summary>
    Private ReadOnly Property ValidAcFile As String
        Get
            Return campaigndir & "ValidAc.act"
        End Get
    End Property

    ''' <summary>
    ''' Whether the aircraft of unit data entry UnitNr (a squadron or a flight type) is on the valid
    ''' aircraft list: a unit class table entry with the same first vehicle has the Domain, eClass,
    ''' Type, SubType and Specific of a ValidPlanes entry. The list is read from ValidAc.act while
    ''' it is empty; with no list every aircraft is valid.
    ''' </summary>
    Public Function ValidAcCheck(ByVal UnitNr As Integer) As Boolean
        If ValidPlanes.Length = 0 Then ValidPlanes = ReadValidAc(ValidAcFile)
        If ValidPlanes.Length = 0 Then Return True
        Dim Vehicle As Short = UnitDataEntries(UnitNr).VehicleType(0)
        For ct As Integer = 0 To classTableEntries.Length - 1
            Dim c As Byte() = classTableEntries(ct).vuClassData.classInfo_
            If c(1) = 6 AndAlso UnitDataEntries(classTableEntries(ct).dataType).VehicleType(0) = Vehicle Then
                For i As Integer = 0 To ValidPlanes.Length - 1
                    If ValidPlanes(i).ClassInfo.Take(5).SequenceEqual(c.Take(5)) Then Return True
                Next
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reads a valid aircraft list: one entry per 8 bytes, the class bytes of a squadron type as
    ''' the class table keeps them (Domain, eClass, Type, SubType, Specific, three extra bytes), the
    ''' form SaveValidAc writes. Name is the aircraft of the class table entry with these first five
    ''' bytes. A missing file gives an empty list.
    ''' </summary>
    Public Function ReadValidAc(ByVal fName As String) As BMSUtils.F4Structs.ValidPlane()
        Dim Planes(-1) As BMSUtils.F4Structs.ValidPlane
        If Not File.Exists(fName) Then Return Planes
        Dim Buf As Byte() = File.ReadAllBytes(fName)
        ReDim Planes(Buf.Length \ 8 - 1)
        For i As Integer = 0 To Planes.Length - 1
            Planes(i).ClassInfo = Buf.Skip(8 * i).Take(8).ToArray()
            Planes(i).Name = ""
            For ct As Integer = 0 To classTableEntries.Length - 1
                If classTableEntries(ct).vuClassData.classInfo_.Take(5).SequenceEqual(Planes(i).ClassInfo.Take(5)) Then
                    Planes(i).Name = GetVehName(classTableEntries(ct).dataType)
                    Exit For
                End If
            Next
        Next
        Return Planes
    End Function

    ''' <summary>
    ''' Writes ValidPlanes to fName in the layout ReadValidAc reads.
    ''' </summary>
    Public Sub SaveValidAc(ByVal fName As String)
        File.WriteAllBytes(fName, ValidPlanes.SelectMany(Function(P) P.ClassInfo).ToArray())
    End Sub

    ''' <summary>
    ''' The valid aircraft list is read and listed when its page is first shown (not again when
    ''' the focus comes back to it: the flyable boxes keep their checks).
    ''' </summary>
    Private Sub tabValidAc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabValidAc.Enter
        If dgvAvailSquads.Rows.Count > 0 Then Exit Sub
        If ValidPlanes.Length = 0 Then ValidPlanes = ReadValidAc(ValidAcFile)
        FillValidAc()
    End Sub

    Private Sub btnReloadValidAc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReloadValidAc.Click
        ValidPlanes = ReadValidAc(ValidAcFile)
        FillValidAc()
    End Sub

    Private Sub btnSaveValidAc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveValidAc.Click
        SaveValidAc(ValidAcFile)
        MessageBox.Show(ValidAcFile & " Saved OK", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnSelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelAll.Click
        For Each Row As DataGridViewRow In dgvAvailSquads.Rows
            Row.Cells(0).Value = True
        Next
    End Sub

    Private Sub btnDeSelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeSelAll.Click
        For Each Row As DataGridViewRow In dgvAvailSquads.Rows
            Row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' The squadron types checked as flyable become the valid aircraft list (saved by Save
    ''' ValidAc.act).
    ''' </summary>
    Private Sub btnNewAcList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewAcList.Click
        dgvAvailSquads.EndEdit()
        Dim Planes As New List(Of BMSUtils.F4Structs.ValidPlane)
        For Each Row As DataGridViewRow In dgvAvailSquads.Rows
            If CBool(Row.Cells(0).Value) Then
                Dim ct As Integer = CInt(Row.Cells(3).Value)
                Planes.Add(New BMSUtils.F4Structs.ValidPlane With {.Name = CStr(Row.Cells(2).Value), .ClassInfo = CType(classTableEntries(ct).vuClassData.classInfo_.Clone(), Byte())})
            End If
        Next
        ValidPlanes = Planes.ToArray()
        FillValidAc()
    End Sub

    ''' <summary>
    ''' Lists the squadron types of the database (class bytes 2, 6, 3) in dgvAvailSquads, checked
    ''' when on the list, and ValidPlanes in dgvValidAc with their class bytes.
    ''' </summary>
    Private Sub FillValidAc()
        lblValidAcFile.Text = ValidAcFile
        dgvAvailSquads.Rows.Clear()
        For ct As Integer = 0 To If(classTableEntries Is Nothing, -1, classTableEntries.Length - 1)
            Dim c As Byte() = classTableEntries(ct).vuClassData.classInfo_
            If c(0) = 2 And c(1) = 6 And c(2) = 3 Then
                Dim blnValid As Boolean = ValidPlanes.Any(Function(P) P.ClassInfo.Take(5).SequenceEqual(c.Take(5)))
                dgvAvailSquads.Rows.Add(blnValid, dgvAvailSquads.Rows.Count, GetVehName(classTableEntries(ct).dataType), ct, c(3), c(4))
            End If
        Next
        dgvValidAc.Rows.Clear()
        For i As Integer = 0 To ValidPlanes.Length - 1
            Dim Row As New List(Of Object) From {i, ValidPlanes(i).Name}
            Row.AddRange(ValidPlanes(i).ClassInfo.Cast(Of Object)())
            dgvValidAc.Rows.Add(Row.ToArray())
        Next
        lblTotalAcVal.Text = CStr(ValidPlanes.Length)
    End Sub

#End Region

End Class
End Namespace
