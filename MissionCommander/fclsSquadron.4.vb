' Loads one squadron record (thisSquadron) into the roster, pilots, stores and schedule grids, and
' edits its pilots, patch, flag, headquarters bit and ship assignment. Roster and maximum counts
' are packed two bits per vehicle slot into 32-bit integers: FillRoster unpacks them, saves each
' slot's count in AcAmount and totals the grid through VehCount, and FillSchedule then reads
' AcAmount, so it must run after FillRoster. The pilot buttons change pilot_status or assign new
' pilots in thisSquadron.pilots and then call FillPilots to redraw. Selecting a pilot row sets
' SelPilot and Pilot, which SetPilotPic and the double-click editor depend on. Unit, class and
' vehicle data are linked by index chains: entity type minus ENTITY_TYPE_OFFSET gives a class
' entry, whose dataType indexes unit or vehicle data.
Imports System.IO
Imports BMSUtils
Imports BMSUtils.F4Structs
Imports BMSUtils.BMSUtils.Resources

Namespace MissionCommander
Partial Public Class fclsSquadron
    Inherits System.Windows.Forms.Form

#Region "General Squadron Functions"

    ''' <summary>
    ''' Builds sixteen roster rows, one per vehicle slot. Each row compares the count in the
    ''' squadron file with the slot's limit from the unit data. Rows whose two values differ are
    ''' marked, and the final total comes from VehCount.
    ''' </summary>
    Private Sub FillRoster()
        ' Fill Roster datagridview
        dgvRoster.Rows.Clear()
        Dim indexVT As Integer
        Dim EntityType As Integer
        Dim Value As Integer
        Dim VehValue As Integer
        Dim Value2 As Integer
        Dim Veh As String
        Dim strSquadronValue As Integer
        Dim bArray() As Integer
        Dim bitArray1 As BitArray
        Dim bitArray2 As BitArray
        Dim bUse As Boolean
        Dim bInc As Boolean
        Dim Zero As Char
        Dim Space As Char

        Try
            ' The text box is converted to Integer implicitly. Non-numeric text throws, and the
            ' catch falls back to the roster value stored in the squadron record.
            strSquadronValue = txtRoster.Text
        Catch ex As Exception
            strSquadronValue = thisSquadron.roster
        End Try

        ReDim bArray(0)
        bArray(0) = strSquadronValue
        ' A BitArray built from an Int32 array puts the integer's least significant bit at index
        ' 0. Slot x therefore owns bits 2x and 2x+1.
        bitArray1 = New BitArray(bArray)

        ' New bitArray to store information about the roster --> maximum aircraft
        bitArray2 = New BitArray(32)

        ' The squadron's entity type, less the offset, indexes the class table. That entry's
        ' dataType is the row in m_UnitDataEntries that describes this unit.
        indexVT = thisSquadron.entityType - ENTITY_TYPE_OFFSET
        Value = m_classTableEntries(indexVT).dataType
        ' Sets the form's Name property, not its caption, from the unit's fixed-length name array.
        Me.Name = New String(m_UnitDataEntries(Value).Name)

        ' Loop to fill both datagridviews
        For x = 0 To 15
            EntityType = m_UnitDataEntries(Value).VehicleType(x)
            ' Each vehicle type is itself a class-table index, and its dataType points into the
            ' vehicle data. A negative dataType leaves the slot with an empty name.
            VehValue = m_classTableEntries(EntityType).dataType

            If VehValue >= 0 Then
                Veh = New String(fclsMain.VehicleDataEntries(VehValue).Name)
                Zero = ControlChars.NullChar
                Space = " "c
                ' Name arrays are padded with null characters. They become spaces so Trim can
                ' remove them.
                Veh = Veh.Replace(Zero, Space)
                Veh = Trim(Veh)
            Else
                Veh = ""
            End If

            ' `/` yields a Double, which is rounded to Integer on assignment. NumElements 768
            ' gives 3 and 256 gives 1. The result is the slot's maximum, expected to be 0 to 3.
            Value2 = m_UnitDataEntries(Value).NumElements(x) / 256
            ' The two-bit value is split into bUse (the low bit) and bInc (the high bit). For
            ' example, 2 gives bUse False and bInc True.
            If Value2 = 0 Then
                bUse = False
                bInc = False
            ElseIf Value2 = 1 Then
                bUse = True
                bInc = False
            ElseIf Value2 = 2 Then
                bUse = False
                bInc = True
            ElseIf Value2 = 3 Then
                bUse = True
                bInc = True
            End If

            ' Slot x writes its pair to bits 2x and 2x+1, the same layout the roster integer uses.
            If x = 0 Then
                bitArray2.Set(0, bUse)
                bitArray2.Set(1, bInc)
            ElseIf x = 1 Then
                bitArray2.Set(2, bUse)
                bitArray2.Set(3, bInc)
            ElseIf x = 2 Then
                bitArray2.Set(4, bUse)
                bitArray2.Set(5, bInc)
            ElseIf x = 3 Then
                bitArray2.Set(6, bUse)
                bitArray2.Set(7, bInc)
            ElseIf x = 4 Then
                bitArray2.Set(8, bUse)
                bitArray2.Set(9, bInc)
            ElseIf x = 5 Then
                bitArray2.Set(10, bUse)
                bitArray2.Set(11, bInc)
            ElseIf x = 6 Then
                bitArray2.Set(12, bUse)
                bitArray2.Set(13, bInc)
            ElseIf x = 7 Then
                bitArray2.Set(14, bUse)
                bitArray2.Set(15, bInc)
            ElseIf x = 8 Then
                bitArray2.Set(16, bUse)
                bitArray2.Set(17, bInc)
            ElseIf x = 9 Then
                bitArray2.Set(18, bUse)
                bitArray2.Set(19, bInc)
            ElseIf x = 10 Then
                bitArray2.Set(20, bUse)
                bitArray2.Set(21, bInc)
            ElseIf x = 11 Then
                bitArray2.Set(22, bUse)
                bitArray2.Set(23, bInc)
            ElseIf x = 12 Then
                bitArray2.Set(24, bUse)
                bitArray2.Set(25, bInc)
            ElseIf x = 13 Then
                bitArray2.Set(26, bUse)
                bitArray2.Set(27, bInc)
            ElseIf x = 14 Then
                bitArray2.Set(28, bUse)
                bitArray2.Set(29, bInc)
            ElseIf x = 15 Then
                bitArray2.Set(30, bUse)
                bitArray2.Set(31, bInc)
            End If

            Dim NewByteArray(4) As Byte
            bitArray2.CopyTo(NewByteArray, 0)
            ' Converts the bits filled so far back into an Int32. After slot 0 holds 3 and slot 1
            ' holds 1, bits 0, 1 and 2 are set, giving 7. Only the value after slot 15 covers
            ' every slot.
            Dim ArrayIntLength As Integer = BitConverter.ToInt32(NewByteArray, 0)

            ' Label for types of vehicles that could be assigned to this squadron
            lblMaxRoster.Text = "Max:  " & ArrayIntLength
            ' The label and button are overwritten on every pass, so they end up showing the fully
            ' packed maximum.
            btnMaxRoster.Text = ArrayIntLength

            Dim RosterVal As Integer = 0
            Dim bRosterUse As Boolean
            Dim bRosterInc As Boolean

            If x = 0 Then
                ' Reads slot x's pair from the roster bits at the positions its maximum was
                ' written to: bit 2x as the use bit and 2x+1 as the increment bit.
                bRosterUse = (bitArray1(0))
                bRosterInc = (bitArray1(1))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 1 Then
                bRosterUse = (bitArray1(2))
                bRosterInc = (bitArray1(3))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 2 Then
                bRosterUse = (bitArray1(4))
                bRosterInc = (bitArray1(5))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 3 Then
                bRosterUse = (bitArray1(6))
                bRosterInc = (bitArray1(7))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 4 Then
                bRosterUse = (bitArray1(8))
                bRosterInc = (bitArray1(9))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 5 Then
                bRosterUse = (bitArray1(10))
                bRosterInc = (bitArray1(11))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 6 Then
                bRosterUse = (bitArray1(12))
                bRosterInc = (bitArray1(13))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 7 Then
                bRosterUse = (bitArray1(14))
                bRosterInc = (bitArray1(15))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 8 Then
                bRosterUse = (bitArray1(16))
                bRosterInc = (bitArray1(17))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 9 Then
                bRosterUse = (bitArray1(18))
                bRosterInc = (bitArray1(19))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 10 Then
                bRosterUse = (bitArray1(20))
                bRosterInc = (bitArray1(21))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 11 Then
                bRosterUse = (bitArray1(22))
                bRosterInc = (bitArray1(23))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 12 Then
                bRosterUse = (bitArray1(24))
                bRosterInc = (bitArray1(25))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 13 Then
                bRosterUse = (bitArray1(26))
                bRosterInc = (bitArray1(27))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 14 Then
                bRosterUse = (bitArray1(28))
                bRosterInc = (bitArray1(29))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            ElseIf x = 15 Then
                bRosterUse = (bitArray1(30))
                bRosterInc = (bitArray1(31))
                RosterVal = L.BitToInt(bRosterUse, bRosterInc)
            End If

            ' Add aircraft to Rooster datagridview
            dgvRoster.Rows.Add(x, Veh, RosterVal, Value2)

            ' AcAmount keeps each slot's roster count for FillSchedule.
            AcAmount(x) = RosterVal

            ' Set the cell value background to light yellow when the value in the datfile is 
            ' different from the value in the DB file - may need to run Database Updater
            If Value2 <> RosterVal Then
                dgvRoster.CurrentCell = dgvRoster.Item(2, x)
                dgvRoster.CurrentCell.Style.BackColor = Color.LightYellow
            End If
        Next

        ' Add the total number of aircraft
        VehCount()

        ' When the grid holds more than sixteen rows, it is drawn wider.
        If dgvRoster.Rows.Count > 16 Then
            dgvRoster.Width = 221
        Else
            dgvRoster.Width = 203
        End If

        dgvRoster.CurrentCell = dgvRoster.Item(2, 0)

    End Sub

    Private Sub btnClearUsedPilots_Click(sender As System.Object, e As System.EventArgs) Handles btnClearUsedPilots.Click
        ' Click the "Clear Used Pilots" button
        ClearUsedPilots()
        ' Each pilot button handler first changes thisSquadron.pilots and then redraws the grid
        ' from it.
        FillPilots()
    End Sub

    Private Sub btnClearKilledPilots_Click(sender As System.Object, e As System.EventArgs) Handles btnClearKilledPilots.Click
        ' Click the "Clear Missing Pilots/Return from Capture" button
        ClearKilledPilots()
        FillPilots()
    End Sub

    Private Sub btnGetNewPilots_Click(sender As System.Object, e As System.EventArgs) Handles btnGetNewPilots.Click
        ' Click the "Get Rookie Pilots" button
        NewPilots()
        FillPilots()
    End Sub

    ''' <summary>
    ''' Shows one row per pilot slot, in array order. Column 0 holds the array index, which the
    ''' selection and double-click handlers read back as SelPilot. Column 2 holds the pilot id.
    ''' </summary>
    Private Sub FillPilots()
        ' Fill Pilots datagridview
        Dim PilotStatus As String
        Dim Pilot As String
        ' The count starts at the number of slots and loses one for each KIA or MIA pilot.
        ' Available, rescued and in-use pilots all stay counted.
        Dim intPilotCount As Integer = thisSquadron.pilots.Length
        Try
            dgvPilots.Rows.Clear()
        Catch ex As Exception

        End Try

        For p As Integer = 0 To thisSquadron.pilots.Length - 1
            ' pilot_id is used directly as an index into the shared pilots table.
            Pilot = fclsMain.PilotsTable(thisSquadron.pilots(p).pilot_id).Name
            PilotStatus = ""

            ' Status codes: 0 available, 1 KIA, 2 MIA, 3 rescued, 4 in use. Any other code shows
            ' an empty status.
            If thisSquadron.pilots(p).pilot_status = 0 Then
                PilotStatus = "AVAILABLE"
            ElseIf thisSquadron.pilots(p).pilot_status = 1 Then
                PilotStatus = "KIA"
                intPilotCount -= 1
            ElseIf thisSquadron.pilots(p).pilot_status = 2 Then
                PilotStatus = "MIA"
                intPilotCount -= 1
            ElseIf thisSquadron.pilots(p).pilot_status = 3 Then
                PilotStatus = "RESCUED"
            ElseIf thisSquadron.pilots(p).pilot_status = 4 Then
                PilotStatus = "In Use"
            End If

            ' Fill this pilot info into the pilots datagridview
            dgvPilots.Rows.Add(p, Pilot, thisSquadron.pilots(p).pilot_id, thisSquadron.pilots(p).pilot_skill_and_rating, PilotStatus,
                               thisSquadron.pilots(p).aa_kills, thisSquadron.pilots(p).ag_kills, thisSquadron.pilots(p).an_kills,
                               thisSquadron.pilots(p).as_kills, thisSquadron.pilots(p).missions_flown)
        Next

        lblTotalPilots.Text = "Pilots in Squadron: " & intPilotCount

    End Sub

    ''' <summary>
    ''' Lists weapon stores, comparing the squadron's current stock with the unit's allotment from
    ''' the data file. Cells are colour-coded by stock level, and the error picture is shown when
    ''' any stock exceeds its allotment.
    ''' </summary>
    Private Sub FillStores()
        ' Fill Stores datagridview
        Dim WeaponName As String
        Dim OriginalValue As Integer
        Dim CurrentValue As Integer
        Dim RowNr As Integer
        Dim Percent As Integer
        Dim bHasError As Boolean = False

        ' blnStoresBusy stays True for the whole fill. It is reset only after the final selection
        ' at the end.
        blnStoresBusy = True
        ' ErrorList is rebuilt from scratch. Each over-stocked weapon appends ", name", so a
        ' non-empty list starts with a comma.
        ErrorList = ""

        Try
            dgvStores.Rows.Clear()
        Catch ex As Exception

        End Try

        ' The loop ends at whichever comes first: the squadron's store count or the number of
        ' weapon definitions.
        For x = 0 To thisSquadron.stores.Length - 1
            ' Stop when there is no weapon data for this index
            If x > m_WeaponDataEntries.Length - 1 Then
                WeaponName = ""
                Exit For
            Else
                WeaponName = L.FixName(New String(m_WeaponDataEntries(x).Name))
            End If

            ' Get the value in the data file for this type of aircraft
            If x > fclsMain.SquadronStoresDataTable(m_UnitDataEntries(UnitNr).SpecialIndex).Stores.Length - 1 Then
                OriginalValue = 0
            Else
                ' The allotment row is chosen by the unit's SpecialIndex. Weapon indices past that
                ' row's length count as an allotment of 0.
                OriginalValue = fclsMain.SquadronStoresDataTable(m_UnitDataEntries(UnitNr).SpecialIndex).Stores(x)
            End If

            ' Get the actual value in the SQD file
            CurrentValue = thisSquadron.stores(x)

            ' Check to see if the OriginalValue (datfile) is less than the CurrentValue (sqdfile)
            ' if so then there is a conflict that should be corrected
            If OriginalValue < CurrentValue Then
                ' Add error to list of errors with weapons
                ErrorList &= ", " & WeaponName
                ' An error was found that needs to be corrected
                bHasError = True
            End If

            ' The over-stock check has already run, so a store hidden by Continue For can still
            ' make picStoresError visible.
            ' The count goes in as text, as dgvStores_CellValueChanged reads it: a cell holding a number
            ' takes only numbers (Mono), so a typed text would not reach the handler's message.
            Try
                ' With the "all" box unchecked, weapons the unit never carries (allotment 0) get
                ' no row.
                If chbStoresAll.CheckState = CheckState.Checked Then
                    dgvStores.Rows.Add(x, WeaponName, CStr(CurrentValue), OriginalValue)
                ElseIf OriginalValue = 0 Then
                    Continue For
                Else
                    dgvStores.Rows.Add(x, WeaponName, CStr(CurrentValue), OriginalValue)
                End If

                ' Celll that has to be selected with data and formatting
                RowNr = dgvStores.RowCount - 1
                ' RowNr is the newly added row, so colouring always applies to the store just
                ' added. This holds even when earlier stores were skipped.
                dgvStores.CurrentCell = dgvStores.Item(2, RowNr)
                ' OriginalValue of 0 means that the aircraft in this squadron will NOT carry this
                ' loadout in any of their bomb-bays
                If OriginalValue = 0 Then
                    ' With no allotment, no percentage is possible, so the cell is simply greyed.
                    Percent = CurrentValue
                    dgvStores.CurrentCell.Style.BackColor = Color.LightGray
                Else
                    ' Stock as a rounded percent of the allotment. For example, 7 of 20 gives 35,
                    ' which is not below 35, so the cell is white. Up to 0 is red, 1 to 34 yellow,
                    ' 35 to 74 white, and 75 or more green.
                    Percent = (CurrentValue / OriginalValue) * 100
                    If Percent <= 0 Then
                        dgvStores.CurrentCell.Style.BackColor = Color.Red
                    ElseIf Percent < 35 Then
                        dgvStores.CurrentCell.Style.BackColor = Color.Yellow
                    ElseIf Percent < 75 Then
                        dgvStores.CurrentCell.Style.BackColor = Color.White
                    Else
                        dgvStores.CurrentCell.Style.BackColor = Color.Green
                    End If
                End If
            Catch ex As Exception

            End Try

        Next

        If bHasError = True Then
            picStoresError.Visible = True
        Else
            picStoresError.Visible = False
        End If

        Try
            ' When no rows were added, the item lookup throws and is ignored.
            dgvStores.CurrentCell = dgvStores.Item(2, 0)
        Catch ex As Exception

        End Try
        blnStoresBusy = False

    End Sub

    ''' <summary>
    ''' Writes one row per schedule entry, using the aircraft count saved in AcAmount by the last
    ''' FillRoster and the schedule word in hexadecimal.
    ''' </summary>
    Private Sub FillSchedule()
        ' Fill Schedule datagridview
        dgvSchedule.Rows.Clear()
        For FltSize As Integer = 0 To thisSquadron.schedule.Length - 1
            dgvSchedule.Rows.Add("Aircraft " & FltSize, AcAmount(FltSize), Hex(thisSquadron.schedule(FltSize)))
        Next

    End Sub

    ''' <summary>
    ''' Lists the sixteen vehicle slots of the squadron's naval task force as "slot - name". The
    ''' item index therefore equals the slot number, which SetTaskForceAssign relies on when it
    ''' selects current_wp.
    ''' </summary>
    Private Sub FillVehicles()

        cboVehicle.Items.Clear()
        Dim intTaskForce As Integer = GetTaskForce()

        ' Without a task force, the combo stays empty, and its enabled state is left as the caller
        ' set it.
        If intTaskForce = -1 Then
            Exit Sub
        End If

        Dim Veh As Integer
        Dim aircraft As String
        Dim Zero As Char
        Dim Space As Char
        Dim RetValue As Integer

        For vt = 0 To 15
            RetValue = m_UnitDataEntries(intTaskForce).VehicleType(vt)
            Veh = m_classTableEntries(RetValue).dataType

            ' Indices outside the vehicle table give a blank name, but the slot still gets an item
            ' so the numbering stays aligned.
            If Veh >= 0 And Veh < fclsMain.VehicleDataEntries.Length Then
                aircraft = New String(fclsMain.VehicleDataEntries(Veh).Name)
                Zero = ControlChars.NullChar
                Space = " "c
                aircraft = aircraft.Replace(Zero, Space)
                aircraft = Trim(aircraft)
            Else
                aircraft = ""
            End If
            cboVehicle.Items.Add(CStr(vt) & " - " & aircraft)
        Next

        lblShipAssignment.Enabled = True
        cboVehicle.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the pilot-change dialog for the selected row. An OK result puts the chosen pilot id
    ''' into that slot of the squadron.
    ''' </summary>
    Private Sub dgvPilots_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgvPilots.MouseDoubleClick
        Dim frmSquadron As fclsChangePilot
        Dim i As Integer
        Dim intPilotNr As Integer = -1 ' indicates no pilot selected

        ' HitTest is called late-bound on the sender. A row index of -1 means the click missed
        ' every data row, such as a header.
        If CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo).RowIndex <> -1 Then
            ' Look for the pilot selected by the user
            Try
                For i = 0 To dgvPilots.Rows.Count - 1
                    If dgvPilots.Rows(i).Selected Then
                        ' Column 0 gives the slot index into thisSquadron.pilots. Column 2 gives
                        ' the current pilot id passed to the dialog.
                        dgvPilots.CurrentCell = dgvPilots.Item(0, i)
                        SelPilot = dgvPilots.CurrentCell.Value
                        dgvPilots.CurrentCell = dgvPilots.Item(2, i)
                        intPilotNr = dgvPilots.CurrentCell.Value
                        Exit For
                    End If
                Next
            Catch ex As Exception

            End Try

            ' Did we find a pilot?
            If intPilotNr <> -1 Then
                ' Found a pilot, call the form to change this pilot
                frmSquadron = New fclsChangePilot
                frmSquadron.Nr = intPilotNr
                frmSquadron.SquadNr = m_SquadNr
                frmSquadron.ShowDialog()

                If frmSquadron.DialogResult = DialogResult.OK Then
                    ' SelPilot, read from column 0, picks the array slot. Its old id is replaced
                    ' by the dialog's PilotNr, and the grid is rebuilt.
                    thisSquadron.pilots(SelPilot).pilot_id = frmSquadron.PilotNr
                    FillPilots()
                End If
            End If
        End If
    End Sub

    Private Sub dgvPilots_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvPilots.SelectionChanged
        Dim idx As Integer

        ' CurrentRow can be Nothing, for example while the grid is being cleared. Any error here
        ' is not caught.
        idx = dgvPilots.CurrentRow.Index
        ' The cells are read without moving CurrentCell: a move raises SelectionChanged again.
        SelPilot = dgvPilots.Item(0, idx).Value
        ' SetPilotPic matches the pilot by this display name, not by id.
        Pilot = dgvPilots.Item(1, idx).Value

        ' Any failure while loading the portrait is ignored, so the selection itself still goes
        ' through.
        Try
            SetPilotPic()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Finds the portrait for the selected pilot. The name gives a photo number, which maps through
    ''' imageids.id to a resource id, which is then loaded from the pilots resource bundle.
    ''' </summary>
    Private Sub SetPilotPic()
        ' Show the picture of the selected pilot
        Dim ArtDir As String = fclsMain.artdir
        Dim IdxFile As String = ArtDir & "resource\pilots.idx"

        ' When the configured art folder lacks the index file, the Falcon install's data\art
        ' folder is tried instead.
        If Not File.Exists(IdxFile) Then
            ArtDir = fclsMain.strFalconDir & "\data\art\"
            IdxFile = ArtDir & "resource\pilots.idx"
        End If

        Dim Reader As F4ResourceBundleReader
        Dim ImageIds(,) As String
        Dim IdFile As String
        Dim LineNr As Integer
        Dim SpacePos As Integer
        Dim PhotoNr As Integer
        Dim ResourceID As String
        Dim ResourceNr As Integer

        If File.Exists(IdxFile) Then
            Reader = New F4ResourceBundleReader
            Reader.Load(IdxFile)
            ' One row per resource, with two columns: column 0 holds the id text and column 1 the
            ' rest of the line. A file with more lines than resources throws, and the error is
            ' reported below.
            ReDim ImageIds(Reader.NumResources - 1, 1)

            IdFile = ArtDir & "pilots\imageids.id"
            LineNr = 0

            If File.Exists(IdFile) Then
                Dim fs As New FileStream(IdFile, FileMode.Open, FileAccess.Read)
                Dim sr As New StreamReader(fs)
                Try
                    While Not sr.EndOfStream
                        Dim strLine As String = L.FixName(sr.ReadLine())
                        Dim TabChar As Char = ControlChars.Tab
                        strLine = strLine.Replace(TabChar.ToString(), " ")
                        ' Tabs become spaces, then the line splits at the first space into id and
                        ' remainder. A line with no space is all id.
                        SpacePos = strLine.IndexOf(" ")
                        ' For example, "abc<tab>def ghi" gives the id "abc" and the remainder "def
                        ' ghi".
                        If SpacePos = -1 Then SpacePos = strLine.Length
                        ImageIds(LineNr, 0) = Mid(strLine, 1, SpacePos)
                        ImageIds(LineNr, 1) = Trim(Mid(strLine, SpacePos + 1, strLine.Length))
                        LineNr += 1
                    End While
                Catch ex As Exception
                    MessageBox.Show("An error has occurred with reading the file: " & vbCrLf & IdFile & vbCrLf & "Error: " & ex.Message, "SetPilotPic", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                fs.Flush()
                fs.Close()
            Else
                MessageBox.Show("Could NOT find file: " & vbCrLf & IdFile, "Message", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Find the photo number of the selected pilot
            For i As Integer = 0 To fclsMain.PilotsTable.Length
                ' The first pilot whose name equals the selected name supplies the photo number.
                ' If none matches, PhotoNr stays 0.
                If Pilot = fclsMain.PilotsTable(i).Name Then
                    PhotoNr = fclsMain.PilotsTable(i).Photo
                    Exit For
                End If
            Next

            If PhotoNr <> 0 Then
                PhotoNr += 1
            End If

            ResourceID = ImageIds(PhotoNr, 0)

            ' Find the resource that holds the picture
            For r As Integer = 0 To Reader.NumResources - 1
                ' If no resource id matches, ResourceNr stays 0 and the first resource is tried.
                If ResourceID = Reader.GetResourceID(r) Then
                    ResourceNr = r
                    Exit For
                End If
            Next

            Try
                ' Only image resources are displayed. Anything else leaves the previous picture.
                If Reader.GetResourceType(ResourceNr) = F4ResourceType.ImageResource Then
                    picPilot.Image = Reader.GetImageResource(ResourceNr)
                    picPilot.Refresh()
                End If
            Catch ex As Exception

            End Try
        End If

    End Sub

#End Region

#Region "Squadron Properties/Settings"

    ''' <summary>
    ''' Resets rescued (3) and in-use (4) pilots to available (0). All other statuses are left
    ''' alone.
    ''' </summary>
    Private Sub ClearUsedPilots()
        Dim p As Integer

        For p = 0 To (thisSquadron.pilots.Length - 1)
            If (thisSquadron.pilots(p).pilot_status = 3) Or
        (thisSquadron.pilots(p).pilot_status = 4) Then
                thisSquadron.pilots(p).pilot_status = 0
            End If
        Next

    End Sub

    ''' <summary>
    ''' Resets KIA (1) and MIA (2) pilots to available (0), so they count again in FillPilots.
    ''' </summary>
    Private Sub ClearKilledPilots()
        Dim p As Integer
        For p = 0 To (thisSquadron.pilots.Length - 1)
            If (thisSquadron.pilots(p).pilot_status = 1) Or
        (thisSquadron.pilots(p).pilot_status = 2) Then
                thisSquadron.pilots(p).pilot_status = 0
            End If
        Next

    End Sub

    ''' <summary>
    ''' Replaces pilots 0 to 47 with new ones from the owner's pilot ranges. This writes 48 slots,
    ''' so the pilots array must have at least that many. Each pilot also gets a fresh skill rating
    ''' and status, and zero kills and missions.
    ''' </summary>
    Private Sub NewPilots()
        Dim a As Integer
        Dim doctrine As Integer
        Dim intTotal As Integer = 16
        Dim PilotQuality As Single

        ' The owning team's air-defence experience shifts the skill of every new pilot.
        doctrine = fclsMain.TeamTable(thisSquadron.owner).airDefenseExperience

        For i = 0 To 47
            ' Is this a position open for the commander?
            If i = 0 Then
                ' Slot 0 draws from the colonel range, slots 1 to 15 from the commander range, and
                ' slots 16 to 47 from the wingman range.
                thisSquadron.pilots(i).pilot_id = fclsMain.GetAvailablePilot(fclsMain.TeamTable(thisSquadron.owner).firstColonel, fclsMain.TeamTable(thisSquadron.owner).firstCommander, thisSquadron.owner)
                ' These are commanders positions
            ElseIf (i > 0) And (i < intTotal) Then
                thisSquadron.pilots(i).pilot_id = fclsMain.GetAvailablePilot(fclsMain.TeamTable(thisSquadron.owner).firstCommander, fclsMain.TeamTable(thisSquadron.owner).firstWingman, thisSquadron.owner)
                ' All these are Wingmen positions
            Else
                thisSquadron.pilots(i).pilot_id = fclsMain.GetAvailablePilot(fclsMain.TeamTable(thisSquadron.owner).firstWingman, fclsMain.TeamTable(thisSquadron.owner).lastWingman, thisSquadron.owner)
            End If

            ' The Integer division rounds to even. Experience 80 gives a = 2, while 65 gives 0.5,
            ' which rounds to 0.
            a = doctrine - 60
            a = a / 10
            ' Int(Rnd()*3) is 0, 1 or 2, so the spread is -1 to +1. With a = 2 the rating is 49,
            ' 50 or 51.
            PilotQuality = (48 + ((Int(Rnd() * 3)) - 1 + a))
            thisSquadron.pilots(i).pilot_skill_and_rating = PilotQuality
            thisSquadron.pilots(i).pilot_status = 0
            thisSquadron.pilots(i).aa_kills = 0
            thisSquadron.pilots(i).ag_kills = 0
            thisSquadron.pilots(i).as_kills = 0
            thisSquadron.pilots(i).an_kills = 0
            thisSquadron.pilots(i).missions_flown = 0
        Next

    End Sub

    ''' <summary>
    ''' Shows the patch picked in numPatch. A value above the bundle's resource count is clamped
    ''' back to that count and the method returns without redrawing.
    ''' </summary>
    Private Sub SetSqPatch()
        Dim intPatchID As Integer
        Dim strPatchName As String
        Dim TotalResources As Integer
        TotalResources = fclsMain.PatchresourceBundleReader.NumResources

        ' Matching property from class - added into form
        intPatchID = Convert.ToInt32(numPatch.Value)
        If intPatchID > TotalResources Then
            intPatchID = TotalResources
            numPatch.Value = intPatchID
            Exit Sub
        End If

        strPatchName = fclsMain.PatchList(intPatchID).pName
        ' The image comes from numPatch's value, while the name comes from PatchList at that same
        ' index.
        picPatch.Image = fclsMain.GetSquadronPatch(Convert.ToUInt16(numPatch.Value))

        lblPatchName.Text = strPatchName

    End Sub

    Private Sub SetFlagPicture()

        ' Team flag codes 0 to 16 each map to one stored image. Any other code leaves the current
        ' picture.
        Select Case fclsMain.TeamTable(OwnerNr).teamFlag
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
        picFlag.Refresh()

    End Sub

#End Region

#Region "Squadron AC Functions"

    ''' <summary>
    ''' Sums column 2 (roster counts) into Tally. Each row becomes current in turn, so the selection
    ''' ends on the last row.
    ''' </summary>
    Private Sub VehCount()
        ' Calculate total in the roster file which indicates the total number of aircraft in the squadron
        Tally = 0
        For TotalV As Integer = 0 To dgvRoster.Rows.Count - 1
            dgvRoster.CurrentCell = dgvRoster.Item(2, TotalV)
            Tally += dgvRoster.CurrentCell.Value
        Next
        lblAcTotal.Text = "Total AC: " & Tally
    End Sub

    ''' <summary>
    ''' Or 128 sets that bit and leaves the other flags as they are. Calling it again changes
    ''' nothing.
    ''' </summary>
    Private Sub SetHq()
        ' Flag the Headquarters Squadron
        thisSquadron.unit_flags = thisSquadron.unit_flags Or 128
    End Sub

    ''' <summary>
    ''' Xor 128 flips that bit: a set flag becomes clear and a clear flag becomes set.
    ''' </summary>
    Private Sub RemoveHq()
        ' Toggle off the Headquarters Squadron flag
        thisSquadron.unit_flags = thisSquadron.unit_flags Xor 128
    End Sub

    ''' <summary>
    ''' Follows the chain from class entry to unit data to the first vehicle's class entry, and
    ''' tests that vehicle's VU_TYPE.
    ''' </summary>
    Private Function IsHeli() As Boolean
        ' Check is the selected squadron is helicopter
        Dim bRetVal As Boolean = False
        Dim EntType As Integer
        Dim EntCounter As Integer
        Dim VehType As Integer

        EntType = thisSquadron.entityType - ENTITY_TYPE_OFFSET

        ' Index 0 is skipped, and only vehicle slot 0 decides. The classInfo_(VU_TYPE) of that vehicle's
        ' class entry must equal 5.
        If EntType > 0 Then
            EntCounter = m_classTableEntries(EntType).dataType
            VehType = m_UnitDataEntries(EntCounter).VehicleType(0)

            If m_classTableEntries(VehType).vuClassData.classInfo_(VU_TYPE) = 5 Then
                bRetVal = True
            End If
        End If

        Return bRetVal
    End Function

    ''' <summary>
    ''' Returns the unit-data index of the naval task force the squadron is based on, or -1. It is
    ''' -1 when the airbase is a campaign objective, when no unit has that id, or when that unit is
    ''' not naval.
    ''' </summary>
    Private Function GetTaskForce() As Integer
        Dim objNum As Integer
        Dim objCounter As Integer
        Dim unitEntNum As Integer
        Dim TaskForceNum As Integer = -1

        ' Any value other than -1 means the airbase is an objective, so no task force is looked
        ' up.
        objNum = fclsMain.GetObjNr(thisSquadron.airbase_id)

        ' Check if the airfield is a real campaign airbase
        If objNum = -1 Then
            'The airbase is a Task Force unit
            '!!!!!!!!!! This function gets the unit number NOT the objective number!!!!!!
            objCounter = fclsMain.GetUnitNrinUnitTable(thisSquadron.airbase_id)
            If objCounter <> -1 Then
                ' Get the Task Force unit
                unitEntNum = fclsMain.UnitTable(objCounter).entityType - ENTITY_TYPE_OFFSET
                If unitEntNum > 0 Then
                    ' The VU_TYPE is stored in the form's Type variable before the naval test.
                    Type = m_classTableEntries(unitEntNum).vuClassData.classInfo_(VU_TYPE)
                    If Type = 1 Then ' Naval Vehicles
                        ' The class entry's dataType is the index FillVehicles uses into
                        ' m_UnitDataEntries.
                        TaskForceNum = m_classTableEntries(unitEntNum).dataType
                    End If
                End If
            End If
        End If

        Return TaskForceNum
    End Function

    ''' <summary>
    ''' Ship assignment is offered only to helicopter squadrons based on a naval task force. In
    ''' every other case the combo is emptied and disabled.
    ''' </summary>
    Private Sub SetTaskForceAssign()

        cboVehicle.Items.Clear()

        lblShipAssignment.Enabled = False
        cboVehicle.Enabled = False

        If IsHeli() And (GetTaskForce() <> -1) Then
            FillVehicles()
            ' current_wp is used as the selected ship slot, since FillVehicles adds items in slot
            ' order starting at 0.
            cboVehicle.SelectedIndex = thisSquadron.current_wp
        Else
            cboVehicle.Text = ""
            lblShipAssignment.Enabled = False
            cboVehicle.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Compares the two labels as plain text, so a difference in formatting alone still counts as a
    ''' mismatch.
    ''' </summary>
    Private Sub CheckRetaskTime()
        ' Check if the retask time (squadron) and the time from the schedule match
        ' One must be corrected manually
        If lblNewTime.Text <> lblRetaskTimeVal.Text Then
            ' Time is different - warning color
            lblRetaskTimeVal.ForeColor = Color.Red
            lblNewTime.ForeColor = Color.Red
        Else
            lblRetaskTimeVal.ForeColor = Color.Black
            lblNewTime.ForeColor = Color.Black
        End If
    End Sub

#End Region

End Class
End Namespace
