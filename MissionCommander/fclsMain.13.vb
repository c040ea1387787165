' Edits the ground and naval unit lists held in the TeUnits and TeNavalUnits arrays, showing each
' in its own grid and writing them back to "teunits.lst" or "tenavalunits.lst" in campaigndir.
' Each grid row keeps the array index in column 0, and the move, delete and open actions read that
' index to find the array entry to work on. Add and open pass the array together with
' classTableEntries, UnitDataEntries and VehicleDataEntries to an fclsChangeTeUnit dialog and take
' the array back only when it returns OK. After any change the grid is rebuilt from the array, so
' array edits must come before the Fill call.
Imports System.IO
Imports BMSUtils.F4Structs
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsMain
  Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' Vehicle records passed to every fclsChangeTeUnit dialog, and indexed in
  ''' FillTeNavalUnitElements through classTableEntries(VehicleNr).dataType, with range checks
  ''' against this array's length.
  ''' </summary>
  Public VehicleDataEntries() As VehicleClassDataType

#Region "TeUnits"


#Region "Click Events"

  ''' <summary>
  ''' Moves every selected row one place up or down by swapping array entries, then rebuilds the
  ''' grid and reselects the moved rows. Column 0 holds the array index that FillTeUnits writes, so
  ''' it is read as UnitNr instead of trusting the row position.
  ''' </summary>
  Private Sub MoveTeUnitsUpDown(ByVal Up As Boolean)
    Dim CurRow As Integer
    Dim UnitNr As Integer
    Dim FirstRow As Integer
    Dim RowList() As Integer = {}
    ' Saved so the scroll position can be put back after FillTeUnits clears and refills the grid.
    FirstRow = dgvTeUnits.FirstDisplayedScrollingRowIndex
    For i = 0 To dgvTeUnits.Rows.Count - 1
      If dgvTeUnits.Rows(i).Selected = True Then
        Array.Resize(RowList, RowList.Length + 1)
        RowList(RowList.Length - 1) = i
      End If
    Next
    ' Going up, selected rows are taken top to bottom so a block moves together: with rows 2 and 3
    ' selected, 2 swaps with 1 and then 3 swaps with the new 2, leaving the block at 1 and 2.
    If Up Then
      For i = 0 To RowList.Length - 1
        CurRow = RowList(i)
        dgvTeUnits.CurrentCell = dgvTeUnits.Item(0, CurRow)
        UnitNr = CInt(dgvTeUnits.CurrentCell.Value)
        ' Index 0 is already first and has nothing above it to swap with.
        If UnitNr >= 1 Then
          Dim tmpUnitSave As TeUnits
          Dim tmpUnit As TeUnits
          tmpUnitSave = GetTeUnit(UnitNr)
          tmpUnit = GetTeUnit(UnitNr - 1)
          TeUnits(UnitNr - 1) = tmpUnitSave
          TeUnits(UnitNr) = tmpUnit
        End If
      Next
    Else
      ' Going down, rows are taken bottom to top for the same reason, so the lowest selected row
      ' moves first.
      For i = RowList.Length - 1 To 0 Step -1
        CurRow = RowList(i)
        dgvTeUnits.CurrentCell = dgvTeUnits.Item(0, CurRow)
        UnitNr = CInt(dgvTeUnits.CurrentCell.Value)
        ' The last entry, at Length - 1, has nothing below it and is left in place.
        If UnitNr >= 0 And UnitNr < TeUnits.Length - 1 Then
          Dim tmpUnitSave As TeUnits
          Dim tmpUnit As TeUnits
          tmpUnitSave = GetTeUnit(UnitNr)
          tmpUnit = GetTeUnit(UnitNr + 1)
          TeUnits(UnitNr + 1) = tmpUnitSave
          TeUnits(UnitNr) = tmpUnit
        End If
      Next
    End If
    ' The swaps only changed the array; the grid shows them only after this rebuild.
    FillTeUnits()
    dgvTeUnits.ClearSelection()
    If Up Then
      ' Each moved row is selected again at its new position. Any out-of-range row index throws,
      ' and the empty Catch then stops the rest of the reselection and the scroll restore.
      Try
        For i = 0 To RowList.Length - 1
          CurRow = RowList(i) - 1
          dgvTeUnits.Rows(CurRow).Selected = True
        Next
        dgvTeUnits.FirstDisplayedScrollingRowIndex = FirstRow
      Catch ex As Exception
      End Try
    Else
      Try
        For i = 0 To RowList.Length - 1
          CurRow = RowList(i) + 1
          dgvTeUnits.Rows(CurRow).Selected = True
        Next
        dgvTeUnits.FirstDisplayedScrollingRowIndex = FirstRow
      Catch ex As Exception
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Builds a fresh value holding only Side, SubType and Specific from entry Nr; no other fields of
  ''' the entry are carried into the copy used for swapping.
  ''' </summary>
  Private Function GetTeUnit(ByVal Nr As Integer) As TeUnits
    Dim tmpUnit As TeUnits
    tmpUnit.Side = TeUnits(Nr).Side
    tmpUnit.SubType = TeUnits(Nr).SubType
    tmpUnit.Specific = TeUnits(Nr).Specific
    Return tmpUnit
  End Function

  ''' <summary>
  ''' Opens the edit dialog on existing entry uNr and replaces the array with the dialog's copy only
  ''' on OK. The grid is not refreshed here, so the caller must call the Fill method afterwards.
  ''' </summary>
  Private Sub OpenTeUnit(ByVal uNr As Integer)
    Dim fclsOpenUnit As New fclsChangeTeUnit()

    fclsOpenUnit.AddNew = False
    fclsOpenUnit.Nr = uNr
    fclsOpenUnit.TeUnits = TeUnits

    ' Domain and Type are set to fixed values for this list; the naval version below passes Domain
    ' 4 instead.
    fclsOpenUnit.Domain = 3
    fclsOpenUnit.Type = 1


    fclsOpenUnit.classTableEntries = classTableEntries
    fclsOpenUnit.UnitDataEntries = UnitDataEntries
    fclsOpenUnit.VehicleDataEntries = VehicleDataEntries

    If fclsOpenUnit.ShowDialog() = Windows.Forms.DialogResult.OK Then
      TeUnits = fclsOpenUnit.TeUnits
    End If
  End Sub

  ''' <summary>
  ''' Opens the same dialog in add mode. Nr is set to the current length, one past the last index,
  ''' as the position of the new entry, and the grid is refilled when the dialog returns OK.
  ''' </summary>
  Private Sub AddTeUnit()
    Dim fclsAddUnit As New fclsChangeTeUnit

    fclsAddUnit.AddNew = True
    fclsAddUnit.Nr = TeUnits.Length

    fclsAddUnit.Domain = 3
    fclsAddUnit.Type = 1

    fclsAddUnit.TeUnits = TeUnits
    fclsAddUnit.classTableEntries = classTableEntries
    fclsAddUnit.UnitDataEntries = UnitDataEntries
    fclsAddUnit.VehicleDataEntries = VehicleDataEntries

    If fclsAddUnit.ShowDialog() = Windows.Forms.DialogResult.OK Then
      TeUnits = fclsAddUnit.TeUnits
      FillTeUnits()
    End If
  End Sub

  ''' <summary>
  ''' Removes entry UnitNr by copying the entries before and after it into a new array. typeRedim
  ''' starts with the same length as TeUnits and is then shortened by one. For example, with 4
  ''' entries and UnitNr 1, entry 0 is copied to 0, entries 2 and 3 go to 1 and 2, and the spare
  ''' last slot is cut off.
  ''' </summary>
  Private Sub DeleteTeUnit(ByVal UnitNr As Integer)
    Dim MaxNr As Integer
    MaxNr = TeUnits.Length - 1
    Dim typeRedim(MaxNr) As TeUnits
    ' Index 0 is handled on its own because it has no leading part: everything from index 1 shifts
    ' down by one.
    If UnitNr = 0 Then
      Array.Copy(TeUnits, 1, typeRedim, 0, MaxNr)
    Else
      Array.Copy(TeUnits, 0, typeRedim, 0, UnitNr)
      Array.Copy(TeUnits, UnitNr + 1, typeRedim, UnitNr, MaxNr - UnitNr)
    End If
    Array.Resize(typeRedim, typeRedim.Length - 1)
    TeUnits = typeRedim
  End Sub

  ''' <summary>
  ''' Overwrites "teunits.lst" in campaigndir, but only when the user picks Yes; No and Cancel both
  ''' leave the file untouched. An empty array writes nothing and shows no message.
  ''' </summary>
  Private Sub SaveTeUnits()
    Dim fn As String
    Dim tmpContents As String

    fn = campaigndir & "teunits.lst"

    If MessageBox.Show("This will overwrite:" & vbNewLine & fn & vbNewLine & vbNewLine & _
    "If you have any values commented out, they will not be included the file!" & vbNewLine & vbNewLine & _
                        "Do you want to continue?", "Question", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
      ' Output is grouped by side, so the order in the file can differ from the array order.
      ' Within a side the array order is kept.
      If TeUnits.Length >= 1 Then
        tmpContents = "// Side SubType Specific" & vbNewLine & vbNewLine
        Dim u As Integer
        u = 0
        ' Sides 0 to 5 are tried in turn. An entry whose Side is outside that range is never
        ' written.
        Do
          ' A side gets its header block only when at least one entry uses it, and the header
          ' label comes from GetTeamEquipment.
          If FoundEquipSide(u) Then
            tmpContents = tmpContents & "//////////////////////" & vbNewLine
            tmpContents = tmpContents & "// Side " & u & " = " & GetTeamEquipment(u) & "//" & vbNewLine
            tmpContents = tmpContents & "//////////////////////" & vbNewLine & vbNewLine
            For i = 0 To TeUnits.Length - 1
              If TeUnits(i).Side = u Then
                ' Each data line holds Side, SubType and Specific separated by tabs.
                tmpContents = tmpContents & TeUnits(i).Side & vbTab & TeUnits(i).SubType & vbTab & TeUnits(i).Specific & vbNewLine
              End If
            Next
            tmpContents = tmpContents & vbNewLine
          End If
          u = u + 1
        Loop While u <= 5
        Try
          ' CreateText truncates or creates the file, and the Using block closes it even if Write
          ' throws. Any IO error is shown to the user instead of being raised.
          Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(fn)
            objWriter.Write(tmpContents)
            objWriter.Flush()
          End Using
          MessageBox.Show(fn & " Saved OK", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
          MessageBox.Show(fn & " could not be saved:" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      End If
    End If
  End Sub

  ''' <summary>
  ''' Linear scan that returns True on the first entry with a matching Side. An empty array returns
  ''' False.
  ''' </summary>
  Private Function FoundEquipSide(ByVal Side As Integer) As Boolean
    For i As Integer = 0 To TeUnits.Length - 1
      If TeUnits(i).Side = Side Then
        Return True
      End If
    Next
    Return False
  End Function

#End Region

#End Region


#Region "Naval Formations"

#Region "TeNavalUnits"

#Region "Click Events"

  ''' <summary>
  ''' Lets the user choose a .lst file, starting in campaigndir with "tenavalunits.lst" filled in,
  ''' and passes the chosen path to ReadTeNavalUnits only when the dialog returns OK.
  ''' </summary>
  Private Sub btnReloadTeNavalUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReloadTeNavalUnits.Click
    Dim ofdTeNavalUnits = New OpenFileDialog
    ofdTeNavalUnits.InitialDirectory = campaigndir
    ofdTeNavalUnits.FileName = campaigndir & "tenavalunits.lst"
    ofdTeNavalUnits.DefaultExt = ".lst"
    ofdTeNavalUnits.Filter = "lst|*.lst"

    If ofdTeNavalUnits.ShowDialog() = Windows.Forms.DialogResult.OK Then
      ReadTeNavalUnits(ofdTeNavalUnits.FileName)
    End If
  End Sub

  Private Sub btnSaveTeNavalUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTeNavalUnits.Click
    SaveTeNavalUnits()
  End Sub

  Private Sub btnAddTeNavalUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTeNavalUnits.Click
    AddTeNavalUnit()
  End Sub

  ''' <summary>
  ''' Deletes only the first selected row, reading its array index from column 0 and skipping the
  ''' delete when that cell is not numeric.
  ''' </summary>
  Private Sub btnDeleteTeNavalUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTeNavalUnit.Click
    Dim result As String = ""
    Dim FirstRow As Integer

    If dgvTeNavalUnits.Rows.Count >= 1 Then
      FirstRow = dgvTeNavalUnits.FirstDisplayedScrollingRowIndex
      Try
        For i As Integer = 0 To dgvTeNavalUnits.Rows.Count - 1
          If dgvTeNavalUnits.Rows(i).Selected Then
            dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits.Item(0, i)
            result = CStr(dgvTeNavalUnits.CurrentCell.Value)
            Exit For
          End If
        Next
      Catch ex As Exception
      End Try
      If IsNumeric(result) Then
        DeleteTeNavalUnit(CInt(result))
        FillTeNavalUnits()
      End If
      ' The saved top row may no longer exist after a delete near the end, so the scroll restore
      ' is wrapped in a Try with the error ignored.
      Try
        dgvTeNavalUnits.FirstDisplayedScrollingRowIndex = FirstRow
      Catch ex As Exception
      End Try
    End If
  End Sub

  Private Sub btnMoveTeNavalUnitsUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTeNavalUnitsUp.Click
    MoveTeNavalUnitsUpDown(True)
  End Sub

  Private Sub btnMoveTeNavalUnitsDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTeNavalUnitsDown.Click
    MoveTeNavalUnitsUpDown(False)
  End Sub

  Private Sub dgvTeNavalUnits_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTeNavalUnits.MouseDoubleClick
    Dim result As String = ""
    Dim FirstRow As Integer

    ' The hit test gives -1 when the double click is not on a data row, such as on a header, and
    ' then nothing opens.
    If CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex <> -1 Then
      If dgvTeNavalUnits.Rows.Count >= 1 Then
        FirstRow = dgvTeNavalUnits.FirstDisplayedScrollingRowIndex
        Try
          For i As Integer = 0 To dgvTeNavalUnits.Rows.Count - 1
            If dgvTeNavalUnits.Rows(i).Selected Then
              dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits.Item(0, i)
              result = CStr(dgvTeNavalUnits.CurrentCell.Value)
              Exit For
            End If
          Next
        Catch ex As Exception
        End Try
        If IsNumeric(result) Then
          ' OpenTeNavalUnit does not refresh the grid itself, so FillTeNavalUnits is called
          ' straight after it.
          OpenTeNavalUnit(CInt(result))
          FillTeNavalUnits()
        End If
        Try
          dgvTeNavalUnits.FirstDisplayedScrollingRowIndex = FirstRow
        Catch ex As Exception
        End Try
      End If
    End If
  End Sub

  ''' <summary>
  ''' Shows the element breakdown of the clicked unit, but only while at most one row is selected,
  ''' so extending a multi-row selection does not redraw the element grid.
  ''' </summary>
  Private Sub dgvTeNavalUnits_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTeNavalUnits.MouseClick
    Dim RowIndex As Integer = -1
    Dim FirstRow As Integer

    If dgvTeNavalUnits.SelectedRows.Count <= 1 Then
      If CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex <> -1 Then
        If dgvTeNavalUnits.Rows.Count >= 1 Then
          For i As Integer = 0 To dgvTeNavalUnits.Rows.Count - 1
            If dgvTeNavalUnits.Rows(i).Selected Then
              RowIndex = i
              Exit For
            End If
          Next
          If RowIndex <> -1 Then
            FillTeNavalUnitElements(RowIndex)
          End If
        End If
      End If
    End If

  End Sub
#End Region


  ''' <summary>
  ''' Rebuilds the naval grid from TeNavalUnits. Each row shows the array index, the side's
  ''' equipment name, SubType, Specific, the resolved unit record number, the name and the
  ''' description, and the side cell is coloured by side.
  ''' </summary>
  Private Sub FillTeNavalUnits()
    Me.Cursor = Cursors.WaitCursor
    Dim UnitCategory As Integer = 4
    Dim Domain As Integer = 1
    dgvTeNavalUnits.Rows.Clear()
    Dim UnitNr As Integer
    Dim Unit As String
    For i = 0 To TeNavalUnits.Length - 1
      Dim UnitDesc As String = ""
      Unit = GetTeamEquipment(TeNavalUnits(i).Side)
      ' The category 4 and domain 1 values are passed with SubType and Specific to find the index
      ' into UnitDataEntries.
      UnitNr = GetTeUnitNr(UnitCategory, Domain, TeNavalUnits(i).SubType, TeNavalUnits(i).Specific)
      ' When the lookup gives no usable index, the entry keeps whatever Name it already had and
      ' the description stays empty.
      If UnitNr >= 0 And UnitNr < UnitDataEntries.Length Then
        ' Name is rebuilt from the unit record's fixed-length character field plus the vehicle
        ' name, and stored back into the array as well as shown in the grid.
        TeNavalUnits(i).Name = L.FixName(New String(UnitDataEntries(UnitNr).Name)) & " - " & GetTeUnitVehName(UnitNr)
        UnitDesc = UnitDataEntries(UnitNr).Description
      End If
      dgvTeNavalUnits.Rows.Add(i, Unit, TeNavalUnits(i).SubType, TeNavalUnits(i).Specific, UnitNr, TeNavalUnits(i).Name, UnitDesc)
      dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits.Item(1, dgvTeNavalUnits.Rows.Count - 1)
      ' Side values 1 to 5 each get their own background colour; any other side keeps the default.
      If TeNavalUnits(i).Side = 1 Then
        dgvTeNavalUnits.CurrentCell.Style.BackColor = Color.LightYellow
      ElseIf TeNavalUnits(i).Side = 2 Then
        dgvTeNavalUnits.CurrentCell.Style.BackColor = Color.LightGray
      ElseIf TeNavalUnits(i).Side = 3 Then
        dgvTeNavalUnits.CurrentCell.Style.BackColor = Color.LightGreen
      ElseIf TeNavalUnits(i).Side = 4 Then
        dgvTeNavalUnits.CurrentCell.Style.BackColor = Color.Red
      ElseIf TeNavalUnits(i).Side = 5 Then
        dgvTeNavalUnits.CurrentCell.Style.BackColor = Color.LightBlue
      End If
    Next
    Try
      ' Fails when the grid is empty, and that failure is ignored.
      dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits(0, 0)
    Catch ex As Exception
    End Try
    CheckTeNavalUnitsButtons()
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Fills the element grid for one naval grid row. SubType and Specific are read back from columns
  ''' 2 and 3, the unit record is looked up, and each of its 16 vehicle slots is listed with the
  ''' vehicle name and element count.
  ''' </summary>
  Private Sub FillTeNavalUnitElements(ByVal RowIndex As Integer)
    Dim EquipArray As New BitArray(32)
    dgvTeNavalUnitsElem.Rows.Clear()
    Dim Count As Integer
    Dim NumElem As Integer = 0
    Dim VehicleNr As Integer
    Dim subtype, specific As Integer
    Dim index As Integer = -1
    Dim Name As String
    Dim q As Char
    Dim r As Char
    Dim bExists As Boolean
    Dim bEnabled As Boolean

    If RowIndex < dgvTeNavalUnits.Rows.Count Then
      dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits.Item(2, RowIndex)
      subtype = CInt(dgvTeNavalUnits.CurrentCell.Value)
      dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits.Item(3, RowIndex)
      specific = CInt(dgvTeNavalUnits.CurrentCell.Value)
      ' A negative SubType or Specific skips the lookup, so index stays -1 and the element grid is
      ' left empty.
      If subtype >= 0 And specific >= 0 Then
        index = GetTeUnitNr(4, 1, subtype, specific)
      End If
      If index >= 0 Then
        For j As Integer = 0 To 15
          VehicleNr = UnitDataEntries(index).VehicleType(j)
          ' Vehicle number 0 marks an unused slot and is shown with an empty name.
          If VehicleNr = 0 Then
            Name = ""
          Else
            ' The class table entry for the vehicle gives an index into VehicleDataEntries, and
            ' that index is range-checked before use.
            Count = classTableEntries(VehicleNr).dataType
            If Count >= 0 And Count < VehicleDataEntries.Length Then
              Name = New String(VehicleDataEntries(Count).Name)
              ' Nothing as a Char is character code 0, so null padding in the fixed-length name
              ' becomes spaces and is then trimmed away.
              q = Nothing
              r = " "c
              Name = Name.Replace(q, r)
              Name = Trim(Name)
            Else
              Name = ""
            End If
          End If
          ' The stored value is divided by 256 and CInt rounds to the nearest whole number, so 512
          ' gives 2 and 300 gives 1. This value is what the Elements column shows.
          NumElem = CInt(UnitDataEntries(index).NumElements(j) / 256)
          If NumElem = 0 Then
            bExists = False
            bEnabled = False
          ElseIf NumElem = 1 Then
            bExists = True
            bEnabled = False
          ElseIf NumElem = 2 Then
            bExists = False
            bEnabled = True
          ElseIf NumElem = 3 Then
            bExists = True
            bEnabled = True
          End If
          If j = 0 Then
            EquipArray.Set(0, bExists)
            EquipArray.Set(1, bEnabled)
          ElseIf j = 1 Then
            EquipArray.Set(2, bExists)
            EquipArray.Set(3, bEnabled)
          ElseIf j = 2 Then
            EquipArray.Set(4, bExists)
            EquipArray.Set(5, bEnabled)
          ElseIf j = 3 Then
            EquipArray.Set(6, bExists)
            EquipArray.Set(7, bEnabled)
          ElseIf j = 4 Then
            EquipArray.Set(8, bExists)
            EquipArray.Set(9, bEnabled)
          ElseIf j = 5 Then
            EquipArray.Set(10, bExists)
            EquipArray.Set(11, bEnabled)
          ElseIf j = 6 Then
            EquipArray.Set(12, bExists)
            EquipArray.Set(13, bEnabled)
          ElseIf j = 7 Then
            EquipArray.Set(14, bExists)
            EquipArray.Set(15, bEnabled)
          ElseIf j = 8 Then
            EquipArray.Set(16, bExists)
            EquipArray.Set(17, bEnabled)
          ElseIf j = 9 Then
            EquipArray.Set(18, bExists)
            EquipArray.Set(19, bEnabled)
          ElseIf j = 10 Then
            EquipArray.Set(20, bExists)
            EquipArray.Set(21, bEnabled)
          ElseIf j = 11 Then
            EquipArray.Set(22, bExists)
            EquipArray.Set(23, bEnabled)
          ElseIf j = 12 Then
            EquipArray.Set(24, bExists)
            EquipArray.Set(25, bEnabled)
          ElseIf j = 13 Then
            EquipArray.Set(26, bExists)
            EquipArray.Set(27, bEnabled)
          ElseIf j = 14 Then
            EquipArray.Set(28, bExists)
            EquipArray.Set(29, bEnabled)
          ElseIf j = 15 Then
            EquipArray.Set(30, bExists)
            EquipArray.Set(31, bEnabled)
          End If
          Dim dTemp(4) As Byte
          EquipArray.CopyTo(dTemp, 0)
          Dim iTemp As Integer = BitConverter.ToInt32(dTemp, 0)
          dgvTeNavalUnitsElem.Rows.Add(j, Name, NumElem)
        Next
        Try
          ' Puts focus on the count cell of the first element row, ignoring the error when the
          ' grid has no rows.
          dgvTeNavalUnitsElem.CurrentCell = dgvTeNavalUnitsElem.Item(2, 0)
        Catch Ex As Exception
        End Try
        If index >= 0 And index < UnitDataEntries.Length Then
          lblTeNavalUnitDescription.Text = UnitDataEntries(index).Description
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' All three buttons are enabled only while the list has entries. With an empty list even Add is
  ''' disabled, which leaves Reload as the way to get entries.
  ''' </summary>
  Private Sub CheckTeNavalUnitsButtons()
    btnSaveTeNavalUnits.Enabled = False
    btnAddTeNavalUnits.Enabled = False
    btnDeleteTeNavalUnit.Enabled = False
    If TeNavalUnits.Length > 0 Then
      btnSaveTeNavalUnits.Enabled = True
      btnAddTeNavalUnits.Enabled = True
      btnDeleteTeNavalUnit.Enabled = True
    End If
  End Sub

  Private Sub MoveTeNavalUnitsUpDown(ByVal Up As Boolean)
    Dim CurRow As Integer
    Dim UnitNr As Integer
    Dim FirstRow As Integer
    Dim RowList() As Integer = {}
    FirstRow = dgvTeNavalUnits.FirstDisplayedScrollingRowIndex
    For i = 0 To dgvTeNavalUnits.Rows.Count - 1
      If dgvTeNavalUnits.Rows(i).Selected = True Then
        Array.Resize(RowList, RowList.Length + 1)
        RowList(RowList.Length - 1) = i
      End If
    Next
    If Up Then
      For i = 0 To RowList.Length - 1
        CurRow = RowList(i)
        dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits.Item(0, CurRow)
        UnitNr = CInt(dgvTeNavalUnits.CurrentCell.Value)
        If UnitNr >= 1 Then
          Dim tmpUnitSave As TeNavalUnits
          Dim tmpUnit As TeNavalUnits
          tmpUnitSave = GetTeNavalUnit(UnitNr)
          tmpUnit = GetTeNavalUnit(UnitNr - 1)
          TeNavalUnits(UnitNr - 1) = tmpUnitSave
          TeNavalUnits(UnitNr) = tmpUnit
        End If
      Next
    Else
      For i = RowList.Length - 1 To 0 Step -1
        CurRow = RowList(i)
        dgvTeNavalUnits.CurrentCell = dgvTeNavalUnits.Item(0, CurRow)
        UnitNr = CInt(dgvTeNavalUnits.CurrentCell.Value)
        If UnitNr >= 0 And UnitNr < TeNavalUnits.Length - 1 Then
          Dim tmpUnitSave As TeNavalUnits
          Dim tmpUnit As TeNavalUnits
          tmpUnitSave = GetTeNavalUnit(UnitNr)
          tmpUnit = GetTeNavalUnit(UnitNr + 1)
          TeNavalUnits(UnitNr + 1) = tmpUnitSave
          TeNavalUnits(UnitNr) = tmpUnit
        End If
      Next
    End If
    FillTeNavalUnits()
    dgvTeNavalUnits.ClearSelection()
    If Up Then
      Try
        For i = 0 To RowList.Length - 1
          CurRow = RowList(i) - 1
          ' Unlike the ground-unit version, a target row of -1 is skipped here instead of
          ' throwing, so the remaining rows are still reselected and the scroll is restored.
          If CurRow >= 0 Then dgvTeNavalUnits.Rows(CurRow).Selected = True
        Next
        dgvTeNavalUnits.FirstDisplayedScrollingRowIndex = FirstRow
      Catch ex As Exception
      End Try
    Else
      Try
        For i = 0 To RowList.Length - 1
          CurRow = RowList(i) + 1
          ' Going down, a target past the last row throws, and the empty Catch then stops the
          ' remaining reselection.
          dgvTeNavalUnits.Rows(CurRow).Selected = True
        Next
        dgvTeNavalUnits.FirstDisplayedScrollingRowIndex = FirstRow
      Catch ex As Exception
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Copies only Side, SubType and Specific, so a swapped entry loses its Name until
  ''' FillTeNavalUnits rebuilds it.
  ''' </summary>
  Private Function GetTeNavalUnit(ByVal Nr As Integer) As TeNavalUnits
    Dim tmpUnit As TeNavalUnits
    tmpUnit.Side = TeNavalUnits(Nr).Side
    tmpUnit.SubType = TeNavalUnits(Nr).SubType
    tmpUnit.Specific = TeNavalUnits(Nr).Specific
    Return tmpUnit
  End Function

  ''' <summary>
  ''' Same flow as OpenTeUnit, but on the naval array and with Domain 4.
  ''' </summary>
  Private Sub OpenTeNavalUnit(ByVal uNr As Integer)
    Dim fclsOpenUnit As New fclsChangeTeUnit()

    fclsOpenUnit.AddNew = False
    fclsOpenUnit.Nr = uNr
    fclsOpenUnit.TeNavalUnits = TeNavalUnits

    fclsOpenUnit.Domain = 4
    fclsOpenUnit.Type = 1

    fclsOpenUnit.classTableEntries = classTableEntries
    fclsOpenUnit.UnitDataEntries = UnitDataEntries
    fclsOpenUnit.VehicleDataEntries = VehicleDataEntries

    If fclsOpenUnit.ShowDialog() = Windows.Forms.DialogResult.OK Then
      TeNavalUnits = fclsOpenUnit.TeNavalUnits
    End If
  End Sub

  ''' <summary>
  ''' Same flow as AddTeUnit, but on the naval array, with Nr set to the current length for the new
  ''' entry.
  ''' </summary>
  Private Sub AddTeNavalUnit()
    Dim fclsAddUnit As New fclsChangeTeUnit

    fclsAddUnit.AddNew = True
    fclsAddUnit.Nr = TeNavalUnits.Length

    fclsAddUnit.Domain = 4
    fclsAddUnit.Type = 1

    fclsAddUnit.TeNavalUnits = TeNavalUnits
    fclsAddUnit.classTableEntries = classTableEntries
    fclsAddUnit.UnitDataEntries = UnitDataEntries
    fclsAddUnit.VehicleDataEntries = VehicleDataEntries

    If fclsAddUnit.ShowDialog() = Windows.Forms.DialogResult.OK Then
      TeNavalUnits = fclsAddUnit.TeNavalUnits
      FillTeNavalUnits()
    End If
  End Sub

  ''' <summary>
  ''' Same index-removal copy as DeleteTeUnit, applied to TeNavalUnits.
  ''' </summary>
  Private Sub DeleteTeNavalUnit(ByVal UnitNr As Integer)
    Dim MaxNr As Integer
    MaxNr = TeNavalUnits.Length - 1
    Dim typeRedim(MaxNr) As TeNavalUnits
    If UnitNr = 0 Then
      Array.Copy(TeNavalUnits, 1, typeRedim, 0, MaxNr)
    Else
      Array.Copy(TeNavalUnits, 0, typeRedim, 0, UnitNr)
      Array.Copy(TeNavalUnits, UnitNr + 1, typeRedim, UnitNr, MaxNr - UnitNr)
    End If
    Array.Resize(typeRedim, typeRedim.Length - 1)
    TeNavalUnits = typeRedim
  End Sub

  ''' <summary>
  ''' Unlike SaveTeUnits, this writes a fixed header for each of sides 1 to 5 even when a side has
  ''' no entries, and never writes entries whose Side is 0 or above 5.
  ''' </summary>
  Private Sub SaveTeNavalUnits()
    Dim fn As String
    Dim tmpContents As String

    fn = campaigndir & "tenavalunits.lst"

    If MessageBox.Show("This will overwrite:" & vbNewLine & fn & vbNewLine & vbNewLine & _
    "If you have any values commented out, they will not be included the file!" & vbNewLine & vbNewLine & _
                        "Do you want to continue?", "Question", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
      If TeNavalUnits.Length >= 1 Then
        tmpContents = "// Side SubType Specific" & vbNewLine & vbNewLine

        tmpContents = tmpContents & "//////////////////////" & vbNewLine
        tmpContents = tmpContents & "// Side 1 = Chinese //" & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine & vbNewLine
        For i As Integer = 0 To TeNavalUnits.Length - 1
          If TeNavalUnits(i).Side = 1 Then
            tmpContents = tmpContents & TeNavalUnits(i).Side & vbTab & TeNavalUnits(i).SubType & vbTab & TeNavalUnits(i).Specific & vbNewLine
          End If
        Next
        tmpContents = tmpContents & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine
        tmpContents = tmpContents & "// Side 2 = DPRK    //" & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine & vbNewLine
        For i As Integer = 0 To TeNavalUnits.Length - 1
          If TeNavalUnits(i).Side = 2 Then
            tmpContents = tmpContents & TeNavalUnits(i).Side & vbTab & TeNavalUnits(i).SubType & vbTab & TeNavalUnits(i).Specific & vbNewLine
          End If
        Next
        tmpContents = tmpContents & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine
        tmpContents = tmpContents & "// Side 3 = ROK" & vbTab & " //" & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine & vbNewLine
        For i As Integer = 0 To TeNavalUnits.Length - 1
          If TeNavalUnits(i).Side = 3 Then
            tmpContents = tmpContents & TeNavalUnits(i).Side & vbTab & TeNavalUnits(i).SubType & vbTab & TeNavalUnits(i).Specific & vbNewLine
          End If
        Next
        tmpContents = tmpContents & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine
        tmpContents = tmpContents & "// Side 4 = Soviet  //" & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine & vbNewLine
        For i As Integer = 0 To TeNavalUnits.Length - 1
          If TeNavalUnits(i).Side = 4 Then
            tmpContents = tmpContents & TeNavalUnits(i).Side & vbTab & TeNavalUnits(i).SubType & vbTab & TeNavalUnits(i).Specific & vbNewLine
          End If
        Next
        tmpContents = tmpContents & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine
        tmpContents = tmpContents & "// Side 5 = US      //" & vbNewLine
        tmpContents = tmpContents & "//////////////////////" & vbNewLine & vbNewLine
        For i As Integer = 0 To TeNavalUnits.Length - 1
          If TeNavalUnits(i).Side = 5 Then
            tmpContents = tmpContents & TeNavalUnits(i).Side & vbTab & TeNavalUnits(i).SubType & vbTab & TeNavalUnits(i).Specific & vbNewLine
          End If
        Next
        tmpContents = tmpContents & vbNewLine

        ' Same overwrite-and-report pattern as SaveTeUnits: CreateText replaces the file and any
        ' error is shown in a message box.
        Try
          Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(fn)

            objWriter.Write(tmpContents)
            objWriter.Flush()
          End Using
          MessageBox.Show(fn & " Saved OK", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
          MessageBox.Show(fn & " could not be saved:" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
      End If
    End If
  End Sub


#End Region

  ''' <summary>
  ''' Hands the click straight on to AddRadio.
  ''' </summary>
  Private Sub btnFltCommAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFltCommAdd.Click
    AddRadio()
  End Sub


#End Region

End Class
End Namespace
