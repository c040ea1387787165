' Edits one brigade record (thisBrigade) and pushes selected changes out to the shared tables held
' by fclsMain. Check boxes mirror single bits of the base flags and of unit_flags in both
' directions, with the text boxes holding the numeric value. Adding or removing a battalion edits
' thisBrigade.element and thisBrigade.elements together and also records the VU_ID in AddList or
' RemoveList. Owner and position changes, and deleting the brigade, are written straight into
' fclsMain.BattalionTable, UnitTable or BrigadeTable. After any change to the element list,
' FillElements is called so the grid matches the array.
Imports System.Text
Imports BMSUtils.F4Utility.dateTime
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsBrigade
    Inherits System.Windows.Forms.Form
#Region ""

    ''' <summary>
    ''' Only acts when m_EnableBattalion is set and the double-click lands on a data row; the hit
    ''' test gives RowIndex -1 for the column header or empty grid area. The battalion is identified
    ''' from the first selected row, not from the clicked row.
    ''' </summary>
    Private Sub dgvSupport_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSupport.DoubleClick
        If m_EnableBattalion Then
            If CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex <> -1 Then
                Dim currentMouseOverRowIndex As Integer
                Dim BattalionNr As Integer
                ' Get Details of selected Support Unit
                Dim SupportVU_ID As VU_ID
                ' Get Index of selected Support Unit
                For i As Integer = 0 To dgvSupport.Rows.Count - 1
                    ' If no row is selected, SupportVU_ID keeps its default value, the remembered
                    ' row index stays 0, and the lookup below runs with that default ID.
                    If dgvSupport.Rows(i).Selected Then
                        ' Current Cell auf Spalte 4 setzen um VU_ID Angaben herauszuholen
                        dgvSupport.CurrentCell = dgvSupport(4, i)
                        ' Column 4 holds the ID as "num/creator"; for "123/4" slash is 3,
                        ' Mid(…,1,3) gives "123" and Mid from position 5 gives "4".
                        Dim CellVal As String = CType(dgvSupport.CurrentCell.Value, String)
                        Dim slash As Integer = CellVal.IndexOf("/")
                        Dim nr As String = Mid(CellVal, 1, slash)
                        Dim creator As String = Mid(CellVal, slash + 2, CellVal.Length)
                        ' Only the number part is tested; if it is not numeric the handler leaves
                        ' without opening any dialog, while a bad creator part makes CUInt throw.
                        If IsNumeric(nr) Then
                            SupportVU_ID.num_ = CUInt(nr)
                            SupportVU_ID.creator_ = CUInt(creator)
                            ' Merke Index
                            currentMouseOverRowIndex = i
                            Exit For
                        Else
                            Exit Sub
                        End If
                    End If
                Next
                ' Get No in Vyper Table
                BattalionNr = fclsMain.GetBattalionNr(SupportVU_ID)
                ' -1 is the lookup's not-found result, so a support entry with no matching
                ' battalion row stops here after the warning.
                If BattalionNr = -1 Then
                    MessageBox.Show("Error Battalion is missing", "Warning", MessageBoxButtons.OK)
                    Exit Sub
                End If

                ' The battalion dialog is given the main form's tables and the battalion's row
                ' number, so edits it makes land in the data that FillElements and FillSupport
                ' read back.
                Dim dialog As New fclsBattalion
                dialog.BatNr = BattalionNr
                dialog.classTableEntries = fclsMain.classTableEntries
                dialog.UnitDataEntries = fclsMain.UnitDataEntries
                dialog.VehicleDataEntries = fclsMain.VehicleDataEntries
                dialog.ObjectiveTable = fclsMain.ObjectiveTable
                dialog.BrigadeTable = fclsMain.BrigadeTable
                ' Both grids are refilled only when the dialog is confirmed; Cancel leaves them as
                ' they were.
                If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    FillElements()
                    FillSupport()
                End If
                ' Aufhebung der Markierung
                For i As Integer = 0 To dgvSupport.Rows.Count - 1
                    dgvSupport.Rows(i).Selected = False
                Next
                dgvSupport.Rows(currentMouseOverRowIndex).Selected = True
            End If
        End If
    End Sub

#End Region

#Region "Combos if Division is changed"

    ''' <summary>
    ''' The new division is stored on every step of the spinner, and the label and the main form's
    ''' division data are rebuilt each time.
    ''' </summary>
    Private Sub numDivision_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDivision.ValueChanged
        Dim oldDiv As Integer = thisBrigade.division
        thisBrigade.division = CShort(numDivision.Value)
        lblDivisionVal.Text = fclsMain.GetDivisionName(thisBrigade.division)
        ' DivChanged compares with the value stored before this event, so it reports only the
        ' latest step, not a difference from the value the form opened with.
        If oldDiv <> thisBrigade.division Then DivChanged = True Else DivChanged = False
        fclsMain.BuildDivisionData()
    End Sub

    ''' <summary>
    ''' The element grid is refilled only when focus leaves the spinner, so stepping through several
    ''' divisions triggers one refill instead of one per step.
    ''' </summary>
    Private Sub numDivision_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDivision.Leave
        FillElements()
    End Sub

#End Region

#Region "GroupBox: Brigade Data"

    Private Sub numTactic_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTactic.ValueChanged
        ' The spinner value is used directly as the index into L.Tactics, so its range must match
        ' that table.
        lblTactic_Val.Text = L.Tactics(CInt(numTactic.Value))
    End Sub

    ''' <summary>
    ''' BitConverter.GetBytes on a Short gives two little-endian bytes, so bit 0 of the BitArray is
    ''' the lowest bit; for Flags = 5 the label shows "0x5" and the first and third boxes are
    ''' checked.
    ''' </summary>
    Private Sub FillBaseFlags(ByVal Flags As Short)
        lblBaseFlagHex.Text = "0x" & Hex(Flags)
        txtBaseFlagVal.Text = CStr(Flags)
        Dim myBits As BitArray = New BitArray(BitConverter.GetBytes(Flags))
        If myBits(0) Then chbBaseEmitting.Checked = True Else chbBaseEmitting.Checked = False
        If myBits(1) Then chbBaseNothing.Checked = True Else chbBaseNothing.Checked = False
        If myBits(2) Then chbBaseJammed.Checked = True Else chbBaseJammed.Checked = False
    End Sub

    ''' <summary>
    ''' Reads the value from the text box so unsaved edits are shown; if the text cannot be
    ''' converted (for example it is empty), the stored unit_flags is used instead.
    ''' </summary>
    Private Sub FillUnitFlags()
        Dim iFlag As Integer
        Try
            iFlag = CInt(txtUnitFlags.Text)
        Catch ex As Exception
            iFlag = thisBrigade.unit_flags
        End Try
        Dim arr() As Integer = {iFlag}
        ' A BitArray built from one Integer has 32 bits, with bit i standing for 2^i.
        Dim myBits As BitArray = New BitArray(arr)
        Dim BitString As String = ""
        Dim j As Integer = 0
        For i = 0 To myBits.Length - 1
            j += 1
            ' j is the 1-based bit count, so a comma goes before bits 5, 9, … 29 and the string
            ' reads in groups of four, lowest bit first; a value of 1 gives "1000,0000,…".
            If j = 5 Or j = 9 Or j = 13 Or j = 17 Or j = 21 Or j = 25 Or j = 29 Then
                BitString += ","
            End If
            If myBits(i) Then
                BitString += "1"
            Else
                BitString += "0"
            End If
        Next
        ' Bits 0 to 30 each drive one box; bit 31 has no box here.
        If myBits(0) Then chbDead.Checked = True Else chbDead.Checked = False
        If myBits(1) Then chbB3.Checked = True Else chbB3.Checked = False
        If myBits(2) Then chbAssigned.Checked = True Else chbAssigned.Checked = False
        If myBits(3) Then chbOrdered.Checked = True Else chbOrdered.Checked = False
        If myBits(4) Then chbNoPlan.Checked = True Else chbNoPlan.Checked = False
        If myBits(5) Then chbParent.Checked = True Else chbParent.Checked = False
        If myBits(6) Then chbEngaged.Checked = True Else chbEngaged.Checked = False
        If myBits(7) Then chbB1.Checked = True Else chbB1.Checked = False
        If myBits(8) Then chbScripted.Checked = True Else chbScripted.Checked = False
        If myBits(9) Then chbCommando.Checked = True Else chbCommando.Checked = False
        If myBits(10) Then chbMoving.Checked = True Else chbMoving.Checked = False
        If myBits(11) Then chbRefused.Checked = True Else chbRefused.Checked = False
        If myBits(12) Then chbHasEcm.Checked = True Else chbHasEcm.Checked = False
        If myBits(13) Then chbCargo.Checked = True Else chbCargo.Checked = False
        If myBits(14) Then chbCombat.Checked = True Else chbCombat.Checked = False
        If myBits(15) Then chbBroken.Checked = True Else chbBroken.Checked = False
        If myBits(16) Then chbLosses.Checked = True Else chbLosses.Checked = False
        If myBits(17) Then chbInactive.Checked = True Else chbInactive.Checked = False
        If myBits(18) Then chbFragmented.Checked = True Else chbFragmented.Checked = False
        If myBits(19) Then chbTargetted.Checked = True Else chbTargetted.Checked = False
        If myBits(20) Then chbRetreating.Checked = True Else chbRetreating.Checked = False
        If myBits(21) Then chbDetached.Checked = True Else chbDetached.Checked = False
        If myBits(22) Then chbSupported.Checked = True Else chbSupported.Checked = False
        If myBits(23) Then chbTempDest.Checked = True Else chbTempDest.Checked = False
        If myBits(24) Then chbFinal.Checked = True Else chbFinal.Checked = False
        If myBits(25) Then chbHasPilots.Checked = True Else chbHasPilots.Checked = False
        If myBits(26) Then chbDiverted.Checked = True Else chbDiverted.Checked = False
        If myBits(27) Then chbFired.Checked = True Else chbFired.Checked = False
        If myBits(28) Then chbLocked.Checked = True Else chbLocked.Checked = False
        If myBits(29) Then chbIaKill.Checked = True Else chbIaKill.Checked = False
        If myBits(30) Then chbNoAbort.Checked = True Else chbNoAbort.Checked = False

    End Sub

    ''' <summary>
    ''' Teams are added in table order without sorting, so the combo index equals the TeamTable
    ''' index, which CheckOwner relies on.
    ''' </summary>
    Private Sub FillOwner()
        cboOwner.Items.Clear()
        For i As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(fclsMain.TeamTable(i).name)
        Next
    End Sub

    Private Sub FillOrders()
        cboOrders.Items.Clear()
        ' Adds order strings 0 to 12, thirteen entries in all.
        For i As Integer = 0 To 12
            cboOrders.Items.Add(L.OrdersString(i))
        Next
        ' Setting Sorted after adding reorders the items alphabetically, so a combo position no
        ' longer equals the order number and must be matched by text.
        cboOrders.Sorted = True
    End Sub

    ''' <summary>
    ''' Lists only unit data entries whose class table row has domain 3, class 6 and type 2, the
    ''' same filter GetBriTypeCT uses.
    ''' </summary>
    Private Sub FillType()
        cboType.Items.Clear()
        Dim Name As String = ""
        Dim myClassNr As Integer
        Dim myDomain As Integer
        Dim [myClass] As Integer
        Dim myType As Integer

        For i = 0 To fclsMain.UnitDataEntries.Length - 1
            myClassNr = fclsMain.UnitDataEntries(i).Index
            myDomain = fclsMain.classTableEntries(myClassNr).vuClassData.classInfo_(VU_DOMAIN)
            [myClass] = fclsMain.classTableEntries(myClassNr).vuClassData.classInfo_(VU_CLASS)
            myType = fclsMain.classTableEntries(myClassNr).vuClassData.classInfo_(VU_TYPE)
            If myDomain = 3 AndAlso [myClass] = 6 AndAlso myType = 2 Then
                Name = L.FixName(New String(fclsMain.UnitDataEntries(i).Name))
                cboType.Items.Add(Name)
            End If
        Next
        cboType.Sorted = True
        ' entityType minus ENTITY_TYPE_OFFSET gives the class table row; that row's dataType
        ' indexes UnitDataEntries, whose cleaned name is then selected in the combo.
        myClassNr = thisBrigade.entityType - ENTITY_TYPE_OFFSET
        Dim dataType As Integer = fclsMain.classTableEntries(myClassNr).dataType
        cboType.SelectedItem = L.FixName(New String(fclsMain.UnitDataEntries(dataType).Name))
    End Sub

    ''' <summary>
    ''' Starts from the given value and overwrites only bits 0 to 2, so all other bits pass through
    ''' unchanged. An Indeterminate box counts as set, because only Unchecked clears a bit.
    ''' </summary>
    Private Sub SetBaseFlags(ByVal BaseFlags As UInt32)
        Dim BaseBits As System.Collections.BitArray = New System.Collections.BitArray(BitConverter.GetBytes(BaseFlags))
        BaseBits.Set(0, Not chbBaseEmitting.CheckState = CheckState.Unchecked)
        BaseBits.Set(1, Not chbBaseNothing.CheckState = CheckState.Unchecked)
        BaseBits.Set(2, Not chbBaseJammed.CheckState = CheckState.Unchecked)
        ' The array has five bytes (upper bound 4); CopyTo fills the first four from the 32 bits
        ' and ToUInt32 reads those four back.
        Dim baseByteArray(4) As Byte
        BaseBits.CopyTo(baseByteArray, 0)
        ' Only the displayed text changes, since BaseFlags is passed ByVal; with all boxes checked
        ' and an input of 0 the result is 7, shown as "0x7".
        BaseFlags = BitConverter.ToUInt32(baseByteArray, 0)
        lblBaseFlagHex.Text = "0x" & Hex(BaseFlags)
        txtBaseFlagVal.Text = CStr(BaseFlags)
    End Sub

    ''' <summary>
    ''' Uses the same text-or-stored-value fallback as FillUnitFlags, so bits without a box, here
    ''' only bit 31, keep their current value.
    ''' </summary>
    Private Sub SetUnitFlags()
        Dim iFlag As Integer
        Try
            iFlag = CInt(txtUnitFlags.Text)
        Catch ex As Exception
            iFlag = thisBrigade.unit_flags
        End Try
        Dim arr() As Integer = {iFlag}
        Dim ufBits As System.Collections.BitArray = New System.Collections.BitArray(arr)
        ' Bit i follows the same box as in FillUnitFlags, so the two methods round-trip;
        ' Indeterminate counts as checked.
        ufBits.Set(0, Not chbDead.CheckState = CheckState.Unchecked)
        ufBits.Set(1, Not chbB3.CheckState = CheckState.Unchecked)
        ufBits.Set(2, Not chbAssigned.CheckState = CheckState.Unchecked)
        ufBits.Set(3, Not chbOrdered.CheckState = CheckState.Unchecked)
        ufBits.Set(4, Not chbNoPlan.CheckState = CheckState.Unchecked)
        ufBits.Set(5, Not chbParent.CheckState = CheckState.Unchecked)
        ufBits.Set(6, Not chbEngaged.CheckState = CheckState.Unchecked)
        ufBits.Set(7, Not chbB1.CheckState = CheckState.Unchecked)
        ufBits.Set(8, Not chbScripted.CheckState = CheckState.Unchecked)
        ufBits.Set(9, Not chbCommando.CheckState = CheckState.Unchecked)
        ufBits.Set(10, Not chbMoving.CheckState = CheckState.Unchecked)
        ufBits.Set(11, Not chbRefused.CheckState = CheckState.Unchecked)
        ufBits.Set(12, Not chbHasEcm.CheckState = CheckState.Unchecked)
        ufBits.Set(13, Not chbCargo.CheckState = CheckState.Unchecked)
        ufBits.Set(14, Not chbCombat.CheckState = CheckState.Unchecked)
        ufBits.Set(15, Not chbBroken.CheckState = CheckState.Unchecked)
        ufBits.Set(16, Not chbLosses.CheckState = CheckState.Unchecked)
        ufBits.Set(17, Not chbInactive.CheckState = CheckState.Unchecked)
        ufBits.Set(18, Not chbFragmented.CheckState = CheckState.Unchecked)
        ufBits.Set(19, Not chbTargetted.CheckState = CheckState.Unchecked)
        ufBits.Set(20, Not chbRetreating.CheckState = CheckState.Unchecked)
        ufBits.Set(21, Not chbDetached.CheckState = CheckState.Unchecked)
        ufBits.Set(22, Not chbSupported.CheckState = CheckState.Unchecked)
        ufBits.Set(23, Not chbTempDest.CheckState = CheckState.Unchecked)
        ufBits.Set(24, Not chbFinal.CheckState = CheckState.Unchecked)
        ufBits.Set(25, Not chbHasPilots.CheckState = CheckState.Unchecked)
        ufBits.Set(26, Not chbDiverted.CheckState = CheckState.Unchecked)
        ufBits.Set(27, Not chbFired.CheckState = CheckState.Unchecked)
        ufBits.Set(28, Not chbLocked.CheckState = CheckState.Unchecked)
        ufBits.Set(29, Not chbIaKill.CheckState = CheckState.Unchecked)
        ufBits.Set(30, Not chbNoAbort.CheckState = CheckState.Unchecked)

        Dim ByteArray(4) As Byte
        ufBits.CopyTo(ByteArray, 0)
        ' The four bytes are read back as a signed Int32, so a value with bit 31 set is written to
        ' the text box as a negative number; with only the first and third boxes checked and input
        ' 0 the text becomes "5".
        Dim ufVal As Integer = BitConverter.ToInt32(ByteArray, 0)
        txtUnitFlags.Text = CStr(ufVal)
    End Sub

    Private Sub SetFlagPicture()
        ' The owner's team flag picks one of seventeen images (0 to 16); any other value leaves
        ' the current picture in place.
        Select Case fclsMain.TeamTable(thisBrigade.owner).teamFlag
            Case 0
                picFlag.Image = fclsMain.FlagImage0
            Case 1
                picFlag.Image = fclsMain.FlagImage1
            Case 2
                picFlag.Image = fclsMain.FlagImage2
            Case 3
                picFlag.Image = fclsMain.FlagImage3
            Case 4
                picFlag.Image = fclsMain.FlagImage4
            Case 5
                picFlag.Image = fclsMain.FlagImage5
            Case 6
                picFlag.Image = fclsMain.FlagImage6
            Case 7
                picFlag.Image = fclsMain.FlagImage7
            Case 8
                picFlag.Image = fclsMain.FlagImage8
            Case 9
                picFlag.Image = fclsMain.FlagImage9
            Case 10
                picFlag.Image = fclsMain.FlagImage10
            Case 11
                picFlag.Image = fclsMain.FlagImage11
            Case 12
                picFlag.Image = fclsMain.FlagImage12
            Case 13
                picFlag.Image = fclsMain.FlagImage13
            Case 14
                picFlag.Image = fclsMain.FlagImage14
            Case 15
                picFlag.Image = fclsMain.FlagImage15
            Case 16
                picFlag.Image = fclsMain.FlagImage16
        End Select
        ' Forces an immediate repaint so the new image shows without waiting for the next paint
        ' cycle.
        picFlag.Refresh()
    End Sub

#End Region

#Region "Changes"

    ''' <summary>
    ''' Loops over the byte count elements, not the array length, so the two must agree. Elements
    ''' with no battalion row are skipped.
    ''' </summary>
    Private Sub SetBattToSameDiv()
        Dim BattNr As Integer
        For i As Integer = 0 To thisBrigade.elements - 1
            BattNr = fclsMain.GetBattalionNr(thisBrigade.element(i))
            If BattNr <> -1 Then fclsMain.BattalionTable(BattNr).division = thisBrigade.division
        Next
    End Sub

#End Region

#Region "Element Management"

    ''' <summary>
    ''' The change dialog is given the brigade's position, owner and the shared tables, and on OK
    ''' its BriParent holds the chosen battalion's VU_ID.
    ''' </summary>
    Private Sub AddBattalion()
        Dim fclsChangeBri As New fclsChangeBrigade
        fclsChangeBri.ChangeWhat = 1
        fclsChangeBri.X = thisBrigade.x
        fclsChangeBri.Y = thisBrigade.y
        fclsChangeBri.OwnerNr = thisBrigade.owner
        fclsChangeBri.BattalionTable = fclsMain.BattalionTable
        fclsChangeBri.BrigadeTable = fclsMain.BrigadeTable

        If fclsChangeBri.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Check if Battalion is already in List
            Dim found As Boolean = False
            ' A battalion counts as already present when both num_ and creator_ match, so choosing
            ' an existing member changes nothing.
            For i As Integer = 0 To thisBrigade.elements - 1
                If thisBrigade.element(i).num_ = fclsChangeBri.BriParent.num_ AndAlso thisBrigade.element(i).creator_ = fclsChangeBri.BriParent.creator_ Then
                    found = True
                    Exit For
                End If
            Next
            'Add Battalion VU_ID to thisBrigade.element array
            If Not found Then
                ' Grows the array by one and sets the byte count from the new length, keeping
                ' elements equal to element.Length.
                Dim arrayLen As Integer = thisBrigade.element.Length + 1
                ReDim Preserve thisBrigade.element(arrayLen - 1)
                thisBrigade.element(arrayLen - 1) = fclsChangeBri.BriParent
                thisBrigade.elements = CByte(thisBrigade.element.Length)
                'Add Battalion VU_ID to AddList array
                ReDim Preserve AddList(AddList.Length)
                AddList(AddList.Length - 1) = fclsChangeBri.BriParent
                FillElements()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the first selected row is used; column 4 is split by GetIdFromString, with True giving
    ''' the num_ part and False the creator_ part.
    ''' </summary>
    Private Sub RemoveBattalion()
        ' Get Details of selected Battalion
        Dim CellVal As String
        Dim BattNr As Integer
        Dim BattVU_ID As VU_ID
        For i As Integer = 0 To dgvBrigadeElements.Rows.Count - 1
            If dgvBrigadeElements.Rows(i).Selected Then
                dgvBrigadeElements.CurrentCell = dgvBrigadeElements(0, i)
                CellVal = CType(dgvBrigadeElements.CurrentCell.Value, String)
                If IsNumeric(CellVal) Then
                    BattNr = CInt(CellVal)
                End If
                dgvBrigadeElements.CurrentCell = dgvBrigadeElements(4, i)
                BattVU_ID.num_ = fclsMain.GetIdFromString(CType(dgvBrigadeElements.CurrentCell.Value, String), True)
                BattVU_ID.creator_ = fclsMain.GetIdFromString(CType(dgvBrigadeElements.CurrentCell.Value, String), False)
                Exit For
            End If
        Next
        Dim found As Boolean = False
        For i As Integer = 0 To thisBrigade.elements - 1
            If thisBrigade.element(i).num_ = BattVU_ID.num_ AndAlso thisBrigade.element(i).creator_ = BattVU_ID.creator_ Then
                found = True
                Exit For
            End If
        Next

        ' Nothing is removed unless the selected ID is in the element array.
        If found Then
            'Set Battalion Index to -1 for removal of battalion in group
            Dim arrTemp() As VU_ID = {}
            Dim Index As Integer = -1
            For i As Integer = 0 To thisBrigade.elements - 1
                If BattVU_ID.num_ = thisBrigade.element(i).num_ AndAlso BattVU_ID.creator_ = thisBrigade.element(i).creator_ Then
                    Index = i
                    Exit For
                End If
            Next
            ' Builds a copy without the removed entry; for [A, B, C] and Index 1, FullLen is 2, A
            ' is copied first and then one item from position 2 gives [A, C]. For Index 0 the copy
            ' starts at 1 and gives [B, C].
            Dim FullLen As Integer = thisBrigade.element.Length - 1
            'Shorten thisBrigade.element array
            ReDim Preserve arrTemp(FullLen - 1)
            If Index <> -1 Then
                If Index = 0 Then
                    Array.Copy(thisBrigade.element, 1, arrTemp, 0, arrTemp.Length)
                Else
                    Array.Copy(thisBrigade.element, 0, arrTemp, 0, Index)
                    Array.Copy(thisBrigade.element, Index + 1, arrTemp, Index, FullLen - Index)
                End If
            End If
            ' The count and the array are both reduced, so elements stays equal to element.Length;
            ' with a single element FullLen is 0 and the result is an empty array.
            thisBrigade.elements -= 1
            ReDim Preserve thisBrigade.element(FullLen - 1)
            thisBrigade.element = arrTemp

            'Add Battalion VU_ID to RemoveList array
            ReDim Preserve RemoveList(RemoveList.Length)
            RemoveList(RemoveList.Length - 1) = BattVU_ID
            FillElements()

            ' Only Yes deletes the now-empty brigade; No and Cancel both keep it with no
            ' battalions.
            If thisBrigade.element.Length <= 0 Then
                If MessageBox.Show("The Brigade does not contain any Battalions." & vbCrLf & "Do you want to delete this Brigade?", "Question", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    DeleteBrigade()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The main form drops the brigade and refreshes its unit list before this form closes, so the
    ''' list never shows the deleted entry.
    ''' </summary>
    Private Sub DeleteBrigade()
        fclsMain.DeleteBrigade(BriNr)
        fclsMain.FillUnits()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each element's battalion row and unit row are looked up independently, so an ID found in
    ''' only one table updates just that one.
    ''' </summary>
    Private Sub MoveBattalion(ByVal AssignObj As Boolean)
        Dim BattNr As Integer
        For i As Integer = 0 To thisBrigade.element.Length - 1
            BattNr = fclsMain.GetBattalionNr(thisBrigade.element(i))
            If BattNr <> -1 Then
                fclsMain.BattalionTable(BattNr).x = thisBrigade.x
                fclsMain.BattalionTable(BattNr).y = thisBrigade.y
                fclsMain.BattalionTable(BattNr).dest_x = thisBrigade.dest_x
                fclsMain.BattalionTable(BattNr).dest_y = thisBrigade.dest_y
                ' The assigned objective is copied only when AssignObj is True; position,
                ' destination and the waypoint reset always apply.
                If AssignObj Then fclsMain.BattalionTable(BattNr).aobj = thisBrigade.aobj
                fclsMain.BattalionTable(BattNr).numWaypoints = 0S
                ' ReDim Preserve to upper bound -1 leaves an empty waypoint array, matching
                ' numWaypoints = 0.
                ReDim Preserve fclsMain.BattalionTable(BattNr).waypoints(-1)
            End If
            Dim UnitNr As Integer = fclsMain.GetUnitNrinUnitTable(thisBrigade.element(i))
            If UnitNr <> -1 Then
                fclsMain.UnitTable(UnitNr).x = thisBrigade.x
                fclsMain.UnitTable(UnitNr).y = thisBrigade.y
                fclsMain.UnitTable(UnitNr).dest_x = thisBrigade.dest_x
                fclsMain.UnitTable(UnitNr).dest_y = thisBrigade.dest_y
                fclsMain.UnitTable(UnitNr).numWaypoints = 0S
                ReDim Preserve fclsMain.UnitTable(UnitNr).waypoints(-1)
            End If
            ' The grid is refilled once per element, inside the loop.
            FillElements()
        Next
    End Sub

#End Region

#Region "Owner"

    Private Sub CheckOwner()
        ' The combo index is compared directly with the owner number, which holds because
        ' FillOwner adds teams in TeamTable order.
        If thisBrigade.owner <> cboOwner.SelectedIndex Then
            thisBrigade.owner = CByte(cboOwner.SelectedIndex)
            ' The brigade's owner is already changed before the question; only the battalions'
            ' owners depend on the answer.
            If MessageBox.Show("Brigade owner has been changed." & vbCrLf & "Do you want to change all connected battalions to the same country?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim BattNr As Integer
                For i As Integer = 0 To thisBrigade.element.Length - 1
                    BattNr = fclsMain.GetBattalionNr(thisBrigade.element(i))
                    If BattNr <> -1 Then fclsMain.BattalionTable(BattNr).owner = thisBrigade.owner
                Next
            End If
        End If
    End Sub

#End Region

#Region "Battalion"

    ''' <summary>
    ''' Ct 0 and values past the table end are skipped. A match on type 1 and subtype 5 shows a
    ''' warning only and does not stop the change.
    ''' </summary>
    Private Sub CheckForEngineer(ByVal Ct As Integer)
        Dim [myClass], myType As Integer
        If Ct > 0 And Ct < fclsMain.classTableEntries.Length Then
            myType = fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE)
            [myClass] = fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_STYPE)
            If myType = 1 And [myClass] = 5 Then
                MessageBox.Show("An Engineer battalion should not be included in a Brigade!", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Finds the first unit data entry passing the same domain/class/type filter as FillType, and
    ''' also selects its name in cboType as a side effect. Returns that entry's class table index,
    ''' or -1 when none matches, boxed as Object.
    ''' </summary>
    Private Function GetBriTypeCT() As Object
        Dim retClassNr As Integer = -1
        Dim myClassNr As Integer
        Dim myDomain As Integer
        Dim [myClass] As Integer
        Dim myType As Integer

        For i = 0 To fclsMain.UnitDataEntries.Length - 1
            myClassNr = fclsMain.UnitDataEntries(i).Index
            myDomain = fclsMain.classTableEntries(myClassNr).vuClassData.classInfo_(VU_DOMAIN)
            [myClass] = fclsMain.classTableEntries(myClassNr).vuClassData.classInfo_(VU_CLASS)
            myType = fclsMain.classTableEntries(myClassNr).vuClassData.classInfo_(VU_TYPE)
            If myDomain = 3 AndAlso [myClass] = 6 AndAlso myType = 2 Then
                cboType.SelectedItem = L.FixName(New String(fclsMain.UnitDataEntries(i).Name))
                retClassNr = myClassNr
                Exit For
            End If
        Next
        Return retClassNr
    End Function

#End Region
#Region "Functions"

    ''' <summary>
    ''' Division 0 only triggers the notice; the division dialog still opens with DivNr 0 and the
    ''' brigade's owner as Team.
    ''' </summary>
    Private Sub ViewDivision()
        Dim fclsDivision As New fclsDivision
        If thisBrigade.division = 0 Then
            MessageBox.Show("Battalion does not belong to a Division", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        fclsDivision.DivNr = thisBrigade.division
        fclsDivision.Team = thisBrigade.owner
        fclsDivision.ShowDialog()
    End Sub

#End Region
End Class
End Namespace
