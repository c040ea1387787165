' Edits one naval task force record and its route. On load it copies the main form's map
' projection settings into objC, fills the controls from ThisTaskforce and the shared tables on
' fclsMain, and draws the route onto a copy of the main map. The roster is one 32-bit integer
' holding sixteen two-bit counts, one per vehicle slot. Grid clicks rewrite that packed value
' through txtRoster, whose TextChanged handler rebuilds the grid. A 5 ms timer runs three handlers
' that follow the mouse over the map control, move the selected waypoint when fclsMain.UpdateWpt
' is raised, and show hover labels.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports BMSUtils.F4Structs
Imports BMSUtils
Imports System.Diagnostics

Namespace MissionCommander
''' <summary>
''' The caller must set TaskforceNr, ThisTaskforce and the three class tables before the form loads.
''' Waypoint, owner and spot edits are written into ThisTaskforce as they happen, and btnApply calls
''' ApplyTaskForce before closing.
''' </summary>
Public Class fclsTaskForce
    Private L As New BMSUtils.CampLib
    Private P As New clsPhyconst
    ''' <summary>
    ''' Receives the origin, campaign size and projection settings from fclsMain in the Load
    ''' handler. Every grid-to-latitude/longitude label in this form goes through it, so it must be
    ''' configured before LoadData runs.
    ''' </summary>
    Private objC As New clsCoordinates

    ''' <summary>
    ''' Stays False during Load so that numSTPT_ValueChanged ignores the value FillWaypoints writes
    ''' while the form is still being filled.
    ''' </summary>
    Private blnLoaded As Boolean
    ''' <summary>
    ''' Zeroed buffer that is handed to the Waypoint constructor when the double-click editor builds
    ''' its working copies. Every field the editor needs is then overwritten from the real waypoint.
    ''' </summary>
    Private bytes(1300) As Byte
    ''' <summary>
    ''' Starts at -1 so that the first hover over any roster row counts as a row change and sets the
    ''' tooltip.
    ''' </summary>
    Private RosterRow As Integer = -1
    ''' <summary>
    ''' Set by FillRoster to the UnitDataEntries index of the current task force type. The roster
    ''' tooltip reads vehicle types through it.
    ''' </summary>
    Private UnitNr As Integer
    ''' <summary>
    ''' Zero-based index of the selected waypoint. It is set by grid clicks, by map selection in
    ''' MouseContact and by ChangeSTPT.
    ''' </summary>
    Private SelWpt As Integer
    ''' <summary>
    ''' Distance(i) holds the leg length from waypoint i-1 to waypoint i. Element 0 is never
    ''' written.
    ''' </summary>
    Private Distance() As Integer
    Private UnitSpeed As Integer
    Private FltPlnCenter As PointF
    ''' <summary>
    ''' Grid position under the mouse on the map control, refreshed on every timer tick by
    ''' SetPosLabels. ChangeSTPT uses it as the drop position.
    ''' </summary>
    Private m_Pos As PointF
    Public Property classTableEntries() As Falcon4EntityClassType()
    Public Property UnitDataEntries() As UnitClassDataType()
    Public Property VehicleDataEntries() As VehicleClassDataType()
    ''' <summary>
    ''' A value of -1 makes the Load handler show a message and close the form before anything else
    ''' is filled.
    ''' </summary>
    Public Property TaskforceNr As Integer
    Public Property ThisTaskforce As TaskForce

    ''' <summary>
    ''' The order of the steps matters. objC must hold the projection before LoadData and
    ''' FillWaypoints format coordinates. The country combo must be filled before LoadData selects
    ''' the owner in it. FillWaypoints must run while blnLoaded is False so the waypoint count
    ''' control does not add or remove waypoints.
    ''' </summary>
    Private Sub fclsTaskForce_Load(sender As Object, e As EventArgs) Handles Me.Load
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        If TaskforceNr = -1 Then
            MessageBox.Show("Taskforce not found...", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        blnLoaded = False

        ' Clears the main form's map mode and focus flags while this editor is open. FormClosing
        ' sets MainMapFocused back to True.
        fclsMain.SelMapMode = 0
        fclsMain.MainMapFocused = False

        FillCountryComboBox()
        LoadData()
        FillRoster()
        GetDistance()
        FillWaypoints()
        SetMapLocation()
        SetFlagPicture()
        Draw()

        ' The caption shows the task force's position in the main unit table, found by its id, not
        ' TaskforceNr.
        Me.Text = "Taskforce Unit Nr: " & fclsMain.GetUnitNrinUnitTable(ThisTaskforce.id)

        ' Handlers run on every tick in the order they are added: mouse position first, then a
        ' pending waypoint move, then hover detection.
        Timer1.Interval = 5
        AddHandler Timer1.Tick, AddressOf SetPosLabels
        AddHandler Timer1.Tick, AddressOf ChangeSTPT
        AddHandler Timer1.Tick, AddressOf MouseContact
        Timer1.Start()

        ' Sizes the form to just enclose btnApply plus a margin. The Shown handler repeats this
        ' before centring.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        blnLoaded = True
    End Sub

    ''' <summary>
    ''' Centres the form over the main form. For example, a main form at (100,50) that is 1200x800
    ''' has its centre at (700,450). A 600x400 editor is then placed at (400,250).
    ''' </summary>
    Private Sub fclsTaskForce_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        Dim CenterScreen As Point
        CenterScreen.X = fclsMain.Location.X + (fclsMain.Width / 2)
        CenterScreen.Y = fclsMain.Location.Y + (fclsMain.Height / 2)
        Dim FormLocation As Point
        FormLocation.X = CenterScreen.X - (Me.Width / 2)
        FormLocation.Y = CenterScreen.Y - (Me.Height / 2)
        Me.Location = FormLocation
    End Sub

    Private Sub fclsTaskForce_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        fclsMain.MainMapFocused = True
    End Sub

    ''' <summary>
    ''' Fills the labels and editors from ThisTaskforce. It runs on Load and again after a type
    ''' change, so everything it sets must come from the current entityType.
    ''' </summary>
    Private Sub LoadData()
        ' Drops any waypoint-move request raised before this form was filled, so the first timer
        ' tick cannot move a waypoint by accident.
        fclsMain.UpdateWpt = False

        Dim DataIndex As Integer
        Dim UnitName As String
        Dim UnitNameID As Integer
        Dim X As Integer
        Dim Y As Integer
        Dim owner As Integer
        Dim CoOrds As String

        ' entityType minus ENTITY_TYPE_OFFSET is the class table index. That entry's dataType is
        ' the index into UnitDataEntries.
        DataIndex = ThisTaskforce.entityType - ENTITY_TYPE_OFFSET
        UnitNameID = classTableEntries(DataIndex).dataType

        ' The display name joins the numeric name_id, its suffix from GetNumExt and the cleaned
        ' unit type name.
        UnitName = ThisTaskforce.name_id & L.GetNumExt(ThisTaskforce.name_id) & " " & L.FixName(UnitDataEntries(UnitNameID).Name)
        UnitSpeed = UnitDataEntries(UnitNameID).MovementSpeed
        UnitSpeed = UnitSpeed / P.KPH_TO_FPS

        Dim Type As String = fclsMain.GetUnitVehName(UnitNameID)

        lblName.Text = UnitName & " Taskforce"
        lblTypeName.Text = "Type: " & Type & " (CT: " & DataIndex & ")"

        lblDescription.Text = fclsMain.GetTFDescription(DataIndex)
        lblInService.Text = fclsMain.GetUnitInServiceDate(DataIndex)


        ' The owner list is built in team table order, so a combo index equals a team number.
        cboOwner.Items.Clear()
        For n As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(fclsMain.TeamTable(n).name)
        Next

        owner = ThisTaskforce.owner
        ' Setting cboCountry raises its SelectedIndexChanged handler, which writes owner back to
        ' ThisTaskforce and sets the flag picture.
        cboOwner.SelectedIndex = owner
        cboCountry.SelectedIndex = owner


        txtX.Text = ThisTaskforce.x
        txtY.Text = ThisTaskforce.y
        txtZ.Text = ThisTaskforce.z
        ' Adding 0.5 moves to the middle of the grid cell before the value is scaled to feet. For
        ' example, cell 100 is converted as 100.5. FeetToCoordsBoth takes Y before X.
        X = (ThisTaskforce.x + 0.5F) * P.KM_TO_FT
        Y = (ThisTaskforce.y + 0.5F) * P.KM_TO_FT
        CoOrds = ""
        CoOrds = objC.FeetToCoordsBoth(Y, X)
        lblCoordinates.Text = "N" & objC.GetNorthDeg(CoOrds) & " / E" & objC.GetEastDeg(CoOrds)

        txtSpotted.Text = ThisTaskforce.spotted
        txtSpotTime.Text = L.GetTimeDay(ThisTaskforce.spotTime)
        txtUnitName.Text = ThisTaskforce.name_id
        txtRoster.Text = ThisTaskforce.roster

        ' The orders list must exist before it is selected. Selection is by text because
        ' FillOrders sorts the list, so an item's index no longer equals its order number.
        FillOrders()
        cboOrders.SelectedItem() = L.OrdersString(ThisTaskforce.orders)
        txtSupply.Text = ThisTaskforce.supply

        ' Assigning the value raises numCurWpt_ValueChanged, which caps it at numWaypoints.
        numCurWpt.Value = ThisTaskforce.current_wp
    End Sub

    Private Sub fclsTaskForce_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btnChangeTFtype_Click(sender As Object, e As System.EventArgs) Handles btnChangeTFtype.Click
        ChangeTaskForceType()
    End Sub
    ''' <summary>
    ''' FillRoster leaves the packed maximum roster in this button's caption. Copying it into
    ''' txtRoster refills the grid through TextChanged with every slot at its maximum.
    ''' </summary>
    Private Sub btnMaxRoster_Click(sender As Object, e As System.EventArgs) Handles btnMaxRoster.Click
        If IsNumeric(btnMaxRoster.Text) Then
            txtRoster.Text = btnMaxRoster.Text
        End If
    End Sub

    Private Sub btnApply_Click(sender As Object, e As System.EventArgs) Handles btnApply.Click
        ApplyTaskForce()
        Close()

    End Sub

    ''' <summary>
    ''' Deletion is done by fclsMain.DeleteTaskForce. The unit list is then refreshed before this
    ''' form closes.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this Taskforce?", "Warning", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            fclsMain.DeleteTaskForce(TaskforceNr)
            fclsMain.FillUnits()
            Close()
        End If
    End Sub

    Private Sub btnAdvOptions_Click(sender As Object, e As EventArgs) Handles btnAdvOptions.Click
        ShowAdvOptions()
    End Sub

    ''' <summary>
    ''' Follows a chain of lookups: task force class entry, unit data, the vehicle type in the
    ''' selected roster slot, that vehicle's class entry, its vehicle data, the class entry at that
    ''' data's Index, and finally visType(0). The HDR parent of that visual type supplies the first
    ''' LOD number.
    ''' </summary>
    Private Sub btnViewModel_Click(sender As Object, e As System.EventArgs) Handles btnViewModel.Click
        Dim UnitType As Integer
        Dim VehicleSlot As Integer
        Dim VehicleType As Integer
        Dim VehDataIndex As Integer
        Dim VisID As Integer
        Dim VisName As String

        UnitType = ThisTaskforce.entityType - ENTITY_TYPE_OFFSET
        VehicleSlot = classTableEntries(UnitType).dataType
        VehicleType = dgvRoster.CurrentRow.Index
        VehicleSlot = UnitDataEntries(VehicleSlot).VehicleType(VehicleType)
        VehDataIndex = classTableEntries(VehicleSlot).dataType
        VisID = classTableEntries(fclsMain.VehicleDataEntries(VehDataIndex).Index).visType(0)
        VisName = fclsMain.HDRTable.Parents(VisID).Lods(0).Nr


        ' Builds that meet both MinorPart and Build thresholds open the model by visual type id.
        ' Any other build uses the LOD viewer with the LOD number.
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20413 Then
            Dim _ModelInBms As New clsModelInBms
            _ModelInBms.FalconDir = fclsMain.strFalconDir
            _ModelInBms.Theater = fclsMain.Theater
            _ModelInBms.ViewModel(VisID)
        Else
            Dim _OglLod As New clsOglLod
            _OglLod.Build = fclsMain.Build
            _OglLod.ProgramPath = fclsMain.ProgramPath
            _OglLod.FalconDir = fclsMain.strFalconDir
            _OglLod.objectdir = fclsMain.objectdir
            _OglLod.ViewModel(VisName)
        End If
    End Sub

    Private Sub btnViewSkin_Click(sender As Object, e As EventArgs) Handles btnViewSkin.Click
        ViewSkins()
    End Sub

    ''' <summary>
    ''' Marks the task force spotted with value 255 at the current campaign time.
    ''' </summary>
    Private Sub btnSpot_Click(sender As Object, e As System.EventArgs) Handles btnSpot.Click
        ThisTaskforce.spotted = 255
        ThisTaskforce.spotTime = fclsMain.CampaignTable(0).CurrentTime
        txtSpotted.Text = ThisTaskforce.spotted
        txtSpotTime.Text = L.GetTimeDay(ThisTaskforce.spotTime)
    End Sub
    ''' <summary>
    ''' Sets the same spotted value, but puts the spot time 21 times L.CampaignMinutes before the
    ''' current campaign time.
    ''' </summary>
    Private Sub btnUnSpot_Click(sender As Object, e As System.EventArgs) Handles btnUnSpot.Click
        ThisTaskforce.spotted = 255
        ThisTaskforce.spotTime = fclsMain.CampaignTable(0).CurrentTime - (21 * L.CampaignMinutes)
        txtSpotted.Text = ThisTaskforce.spotted
        txtSpotTime.Text = L.GetTimeDay(ThisTaskforce.spotTime)
    End Sub

    ''' <summary>
    ''' Keeps the current waypoint from pointing past the last waypoint.
    ''' </summary>
    Private Sub numCurWpt_ValueChanged(sender As Object, e As EventArgs) Handles numCurWpt.ValueChanged
        If numCurWpt.Value > ThisTaskforce.numWaypoints Then
            numCurWpt.Value = ThisTaskforce.numWaypoints
        End If
    End Sub
    ''' <summary>
    ''' Each change adds or removes exactly one waypoint. If 5 is typed while there are 2 waypoints,
    ''' AddSTPT makes 3. FillWaypoints then writes 3 back into numSTPT, and the re-raised event
    ''' finds the count equal to Length and stops.
    ''' </summary>
    Private Sub numSTPT_ValueChanged(sender As Object, e As EventArgs) Handles numSTPT.ValueChanged
        If blnLoaded = True Then
            If numSTPT.Value > ThisTaskforce.waypoints.Length Then
                AddSTPT()
            ElseIf numSTPT.Value < ThisTaskforce.waypoints.Length Then
                RemoveSTPT()
            End If
        End If
    End Sub

    Private Sub numSTPT_Click(sender As Object, e As MouseEventArgs) Handles numSTPT.Click
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub numCurWpt_Click(sender As Object, e As EventArgs) Handles numCurWpt.Click
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Any roster edit, typed or written by the grid click handler, rebuilds the whole roster grid.
    ''' </summary>
    Private Sub txtRoster_TextChanged(sender As Object, e As EventArgs) Handles txtRoster.TextChanged
        FillRoster()
    End Sub
    ''' <summary>
    ''' Uses the same team table order as cboOwner, so both combos share indices and the index is
    ''' the owner number.
    ''' </summary>
    Private Sub FillCountryComboBox()
        cboCountry.Items.Clear()
        For n As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboCountry.Items.Add(L.FixName(fclsMain.TeamTable(n).name))
        Next
    End Sub
    ''' <summary>
    ''' Writes the new owner into ThisTaskforce at once, without waiting for Apply.
    ''' </summary>
    Private Sub cboCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCountry.SelectedIndexChanged
        cboOwner.SelectedIndex = cboCountry.SelectedIndex
        ThisTaskforce.owner = cboCountry.SelectedIndex
        SetFlagPicture()
    End Sub
    ''' <summary>
    ''' Column 0 is the slot number, 1 the vehicle name, 2 the current count and 3 the maximum
    ''' count. A click on column 0 or 1 only moves to column 2. Any other click raises the slot's
    ''' count by one, and a count at its maximum goes back to 0.
    ''' </summary>
    Private Sub dgvRoster_Click(sender As Object, e As EventArgs) Handles dgvRoster.Click
        Dim FirstDisplayedIndex = dgvRoster.FirstDisplayedScrollingRowIndex
        Dim RowIndex As Integer = dgvRoster.CurrentCell.RowIndex
        Dim ColIndex As Integer = dgvRoster.CurrentCell.ColumnIndex

        If ColIndex = 0 Or ColIndex = 1 Then
            dgvRoster.CurrentCell = dgvRoster(2, RowIndex)
            Exit Sub
        End If

        ' The value read from column 3 is the maximum and the value from column 2 is the current
        ' count, despite the variable names.
        dgvRoster.CurrentCell = dgvRoster(3, RowIndex)
        Dim ActValue As Integer = dgvRoster.CurrentCell.Value
        dgvRoster.CurrentCell = dgvRoster(2, RowIndex)
        Dim MaxValue As Integer = dgvRoster.CurrentCell.Value

        ' For example, with a maximum of 3, a count of 2 becomes 3 and a count of 3 becomes 0.
        If MaxValue < ActValue Then
            MaxValue = MaxValue + 1
        Else
            MaxValue = 0
        End If

        dgvRoster.CurrentCell.Value = MaxValue

        ' Splits the new count into its low bit (bit1) and high bit (bit2). For example, 2 gives
        ' False, True.
        Dim bit1, bit2 As Boolean
        If MaxValue = 0 Then
            bit1 = False
            bit2 = False
        ElseIf MaxValue = 1 Then
            bit1 = True
            bit2 = False
        ElseIf MaxValue = 2 Then
            bit1 = False
            bit2 = True
        ElseIf MaxValue = 3 Then
            bit1 = True
            bit2 = True
        End If

        Dim CurrentRoster, NewRoster As Integer
        Try
            ' Converting the text to Integer throws on non-numeric input. The catch then falls
            ' back to the stored roster.
            CurrentRoster = txtRoster.Text
        Catch ex As Exception
            CurrentRoster = ThisTaskforce.roster
        End Try

        Dim CurrentRosterValue() As Integer = {CurrentRoster}
        ' BitArray built from an Integer array puts the least significant bit at index 0. Slot r
        ' therefore occupies bits 2r and 2r+1.
        Dim Bit As New BitArray(CurrentRosterValue)

        ' For example, row 2 with count 3 sets bits 4 and 5. A roster of 0 then becomes 48.
        If RowIndex = 0 Then
            Bit.Set(0, bit1)
            Bit.Set(1, bit2)
        ElseIf RowIndex = 1 Then
            Bit.Set(2, bit1)
            Bit.Set(3, bit2)
        ElseIf RowIndex = 2 Then
            Bit.Set(4, bit1)
            Bit.Set(5, bit2)
        ElseIf RowIndex = 3 Then
            Bit.Set(6, bit1)
            Bit.Set(7, bit2)
        ElseIf RowIndex = 4 Then
            Bit.Set(8, bit1)
            Bit.Set(9, bit2)
        ElseIf RowIndex = 5 Then
            Bit.Set(10, bit1)
            Bit.Set(11, bit2)
        ElseIf RowIndex = 6 Then
            Bit.Set(12, bit1)
            Bit.Set(13, bit2)
        ElseIf RowIndex = 7 Then
            Bit.Set(14, bit1)
            Bit.Set(15, bit2)
        ElseIf RowIndex = 8 Then
            Bit.Set(16, bit1)
            Bit.Set(17, bit2)
        ElseIf RowIndex = 9 Then
            Bit.Set(18, bit1)
            Bit.Set(19, bit2)
        ElseIf RowIndex = 10 Then
            Bit.Set(20, bit1)
            Bit.Set(21, bit2)
        ElseIf RowIndex = 11 Then
            Bit.Set(22, bit1)
            Bit.Set(23, bit2)
        ElseIf RowIndex = 12 Then
            Bit.Set(24, bit1)
            Bit.Set(25, bit2)
        ElseIf RowIndex = 13 Then
            Bit.Set(26, bit1)
            Bit.Set(27, bit2)
        ElseIf RowIndex = 14 Then
            Bit.Set(28, bit1)
            Bit.Set(29, bit2)
        ElseIf RowIndex = 15 Then
            Bit.Set(30, bit1)
            Bit.Set(31, bit2)
        End If

        ' This local array shadows the bytes field. CopyTo fills its first four bytes, and ToInt32
        ' rebuilds the roster integer from them.
        Dim bytes(4) As Byte
        Bit.CopyTo(bytes, 0)
        NewRoster = BitConverter.ToInt32(bytes, 0)

        ' Writing the text raises TextChanged, which rebuilds the grid and leaves the current cell
        ' at row 0. The lines below restore the clicked row and the scroll position.
        txtRoster.Text = NewRoster

        VehCount()

        dgvRoster.CurrentCell = dgvRoster(2, RowIndex)
        ' Restoring the scroll offset can throw if the grid cannot scroll to that row. The error
        ' is ignored so the click still completes.
        Try
            dgvRoster.FirstDisplayedScrollingRowIndex = FirstDisplayedIndex
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Updates the vehicle tooltip only when the pointer enters a different row while the left
    ''' button is not held.
    ''' </summary>
    Private Sub dgvRoster_MouseMove(sender As Object, e As MouseEventArgs) Handles dgvRoster.MouseMove
        Dim info As System.Windows.Forms.DataGridView.HitTestInfo = dgvRoster.HitTest(e.X, e.Y)
        If e.Button <> Windows.Forms.MouseButtons.Left AndAlso info.RowIndex <> -1 Then
            Dim Row As Integer = info.RowIndex
            If Row <> RosterRow Then
                RosterRow = Row
                If Row >= 0 Then
                    Dim RosterNr As Integer
                    Dim VehNr As Integer
                    ' The hovered row's slot number is read through CurrentCell, so the grid's
                    ' current cell follows the mouse.
                    dgvRoster.CurrentCell = dgvRoster(0, Row)
                    RosterNr = dgvRoster.CurrentCell.Value
                    If RosterNr < UnitDataEntries(RosterNr).VehicleType.Length Then
                        VehNr = UnitDataEntries(UnitNr).VehicleType(RosterNr)
                    Else
                        VehNr = -1
                    End If

                    Dim strDescription As Object = ""
                    Dim strinService As Object = ""
                    Dim strInfo As Object = "No extra info"
                    ttpVehicle.Hide(dgvRoster)
                    ' The vehicle text is looked up only for a vehicle number inside the class
                    ' table. Otherwise the tooltip keeps the default text.
                    If VehNr >= 0 And VehNr < classTableEntries.Length Then
                        strDescription = fclsMain.GetVehDescription(VehNr)
                        strinService = fclsMain.GetVehInServiceDate(VehNr)
                        ' Joins the in-service date and the description. When both are empty it
                        ' shows the default text instead.
                        If strinService = "" And strDescription = "" Then
                            strInfo = "No extra info"
                        Else
                            strInfo = strinService & ", " & strDescription
                        End If
                    End If
                    ttpVehicle.SetToolTip(dgvRoster, strInfo)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the selected row in SelWpt. If several rows are selected, the last one wins. Errors
    ''' while scanning are ignored.
    ''' </summary>
    Private Sub dgvWpt_Click(sender As Object, e As MouseEventArgs) Handles dgvWpt.Click
        Dim info As System.Windows.Forms.DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)

        If info.RowIndex <> -1 Then
            Try
                For i = 0 To dgvWpt.Rows.Count - 1
                    If dgvWpt.Rows(i).Selected Then
                        SelWpt = i
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the sea waypoint dialog on working copies of all waypoints, starting at the
    ''' double-clicked one.
    ''' </summary>
    Private Sub dgvWpt_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvWpt.MouseDoubleClick
        Dim info As System.Windows.Forms.DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
        Dim Value As String = ""

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If info.Type = System.Windows.Forms.DataGridViewHitTestType.Cell Then
                ' Makes sure the double-clicked row is the selected row before its number is read.
                If Not dgvWpt.Rows(info.RowIndex).Selected Then
                    dgvWpt.ClearSelection()
                    dgvWpt.Rows(info.RowIndex).Selected = True
                End If
            End If

            Try
                For i = 0 To dgvWpt.Rows.Count - 1
                    If dgvWpt.Rows(i).Selected Then
                        dgvWpt.CurrentCell = dgvWpt(0, i)
                        Value = dgvWpt.CurrentCell.Value
                    End If
                Next
            Catch ex As Exception
            End Try

            ' An empty number means no row was selected, so no dialog opens.
            If Value = "" Then Exit Sub

            Dim frmWaypoint As New fclsWaypointsSea

            ' Each dialog waypoint is a new Waypoint object filled field by field. This way Cancel
            ' leaves ThisTaskforce.waypoints as it was.
            Array.Resize(frmWaypoint.Waypoints, ThisTaskforce.waypoints.Length)
            For i As Integer = 0 To ThisTaskforce.waypoints.Length - 1
                frmWaypoint.Waypoints(i) = New Waypoint(bytes, 0, fclsMain.intFileVer)
                frmWaypoint.Waypoints(i).Action = ThisTaskforce.waypoints(i).Action
                frmWaypoint.Waypoints(i).Arrive = ThisTaskforce.waypoints(i).Arrive
                frmWaypoint.Waypoints(i).Depart = ThisTaskforce.waypoints(i).Depart
                frmWaypoint.Waypoints(i).Flags = ThisTaskforce.waypoints(i).Flags
                frmWaypoint.Waypoints(i).Formation = ThisTaskforce.waypoints(i).Formation
                frmWaypoint.Waypoints(i).GridX = ThisTaskforce.waypoints(i).GridX
                frmWaypoint.Waypoints(i).GridY = ThisTaskforce.waypoints(i).GridY
                frmWaypoint.Waypoints(i).GridZ = ThisTaskforce.waypoints(i).GridZ
                frmWaypoint.Waypoints(i).haves = ThisTaskforce.waypoints(i).haves
                frmWaypoint.Waypoints(i).RouteAction = ThisTaskforce.waypoints(i).RouteAction
                frmWaypoint.Waypoints(i).Speed = ThisTaskforce.waypoints(i).Speed
                frmWaypoint.Waypoints(i).TargetBuilding = ThisTaskforce.waypoints(i).TargetBuilding
                frmWaypoint.Waypoints(i).TargetID = ThisTaskforce.waypoints(i).TargetID
            Next

            ' Column 0 holds the one-based waypoint number as text. Subtracting 1 gives the
            ' dialog's zero-based index.
            frmWaypoint.SelWpt = Value - 1

            ' The edited fields are copied back only when the dialog returns OK.
            If frmWaypoint.ShowDialog() = DialogResult.OK Then
                For i As Integer = 0 To ThisTaskforce.waypoints.Length - 1
                    ThisTaskforce.waypoints(i).Action = frmWaypoint.Waypoints(i).Action
                    ThisTaskforce.waypoints(i).Arrive = frmWaypoint.Waypoints(i).Arrive
                    ThisTaskforce.waypoints(i).Depart = frmWaypoint.Waypoints(i).Depart
                    ThisTaskforce.waypoints(i).Flags = frmWaypoint.Waypoints(i).Flags
                    ThisTaskforce.waypoints(i).Formation = frmWaypoint.Waypoints(i).Formation
                    ThisTaskforce.waypoints(i).GridX = frmWaypoint.Waypoints(i).GridX
                    ThisTaskforce.waypoints(i).GridY = frmWaypoint.Waypoints(i).GridY
                    ThisTaskforce.waypoints(i).GridZ = frmWaypoint.Waypoints(i).GridZ
                    ThisTaskforce.waypoints(i).haves = frmWaypoint.Waypoints(i).haves
                    ThisTaskforce.waypoints(i).RouteAction = frmWaypoint.Waypoints(i).RouteAction
                    ThisTaskforce.waypoints(i).Speed = frmWaypoint.Waypoints(i).Speed
                    ThisTaskforce.waypoints(i).TargetBuilding = frmWaypoint.Waypoints(i).TargetBuilding
                    ThisTaskforce.waypoints(i).TargetID = frmWaypoint.Waypoints(i).TargetID
                Next
                FillWaypoints()
            End If
            frmWaypoint.Dispose()
        End If
        System.GC.Collect()

        FillWaypoints()
    End Sub

    ''' <summary>
    ''' Rebuilds the sixteen roster rows from the packed roster in txtRoster and the unit type's
    ''' slot tables. It also computes the packed maximum roster.
    ''' </summary>
    Private Sub FillRoster()
        dgvRoster.Rows.Clear()

        Dim NewRoster As Integer
        Dim CurrentRosterValue() As Integer
        Dim Bit As BitArray
        Dim MaxBit As New BitArray(32)
        Dim DataIndex As Integer
        Dim VehNr As Integer
        Dim VehicleName As String
        Dim CountAct, CountMax As Integer

        Try
            ' Non-numeric text throws during conversion, and the stored roster is used instead.
            NewRoster = txtRoster.Text
        Catch ex As Exception
            NewRoster = ThisTaskforce.roster
        End Try
        CurrentRosterValue = {NewRoster}
        Bit = New BitArray(CurrentRosterValue)

        DataIndex = ThisTaskforce.entityType - ENTITY_TYPE_OFFSET
        UnitNr = classTableEntries(DataIndex).dataType
        ' Sets the form's Name property, not its caption, to the raw unit type name.
        Me.Name = UnitDataEntries(UnitNr).Name

        For i As Integer = 0 To 15
            VehNr = UnitDataEntries(UnitNr).VehicleType(i)
            ' A slot's vehicle type is a class table index. Its dataType must be inside
            ' VehicleDataEntries before a name is read, otherwise the slot is shown with no name.
            DataIndex = classTableEntries(VehNr).dataType

            If DataIndex >= 0 And DataIndex < fclsMain.VehicleDataEntries.Length Then
                VehicleName = fclsMain.VehicleDataEntries(DataIndex).Name

                Dim C1 As Char = Chr(0)
                Dim C2 As Char = Chr(32)
                ' Names are fixed-length with NUL padding. NULs become spaces so that Trim can
                ' remove the padding.
                VehicleName = VehicleName.Replace(C1, C2)
                VehicleName = Trim(VehicleName)

            Else
                VehicleName = ""
            End If

            ' Dividing by 256 gives a Double, which is rounded when stored in an Integer. For
            ' example, 768 gives 3, and 640 gives 2.5, which rounds to even, so 2.
            CountMax = UnitDataEntries(UnitNr).NumElements(i) / 256
            Dim bit1, bit2 As Boolean
            If CountMax = 0 Then
                bit1 = False
                bit2 = False
            ElseIf CountMax = 1 Then
                bit1 = True
                bit2 = False
            ElseIf CountMax = 2 Then
                bit1 = False
                bit2 = True
            ElseIf CountMax = 3 Then
                bit1 = True
                bit2 = True
            End If

            ' The maximum bits are stored in the same two-bit layout as the roster, so the packed
            ' maximum can be copied straight into txtRoster.
            If i = 0 Then
                MaxBit.Set(0, bit1)
                MaxBit.Set(1, bit2)
            ElseIf i = 1 Then
                MaxBit.Set(2, bit1)
                MaxBit.Set(3, bit2)
            ElseIf i = 2 Then
                MaxBit.Set(4, bit1)
                MaxBit.Set(5, bit2)
            ElseIf i = 3 Then
                MaxBit.Set(6, bit1)
                MaxBit.Set(7, bit2)
            ElseIf i = 4 Then
                MaxBit.Set(8, bit1)
                MaxBit.Set(9, bit2)
            ElseIf i = 5 Then
                MaxBit.Set(10, bit1)
                MaxBit.Set(11, bit2)
            ElseIf i = 6 Then
                MaxBit.Set(12, bit1)
                MaxBit.Set(13, bit2)
            ElseIf i = 7 Then
                MaxBit.Set(14, bit1)
                MaxBit.Set(15, bit2)
            ElseIf i = 8 Then
                MaxBit.Set(16, bit1)
                MaxBit.Set(17, bit2)
            ElseIf i = 9 Then
                MaxBit.Set(18, bit1)
                MaxBit.Set(19, bit2)
            ElseIf i = 10 Then
                MaxBit.Set(20, bit1)
                MaxBit.Set(21, bit2)
            ElseIf i = 11 Then
                MaxBit.Set(22, bit1)
                MaxBit.Set(23, bit2)
            ElseIf i = 12 Then
                MaxBit.Set(24, bit1)
                MaxBit.Set(25, bit2)
            ElseIf i = 13 Then
                MaxBit.Set(26, bit1)
                MaxBit.Set(27, bit2)
            ElseIf i = 14 Then
                MaxBit.Set(28, bit1)
                MaxBit.Set(29, bit2)
            ElseIf i = 15 Then
                MaxBit.Set(30, bit1)
                MaxBit.Set(31, bit2)
            End If

            Dim bytes(4) As Byte
            MaxBit.CopyTo(bytes, 0)
            Dim BitMax As Integer
            ' BitMax is rebuilt on every pass. After the last slot it holds the full maximum. For
            ' example, slot 0 maximum 2 and slot 1 maximum 3 set bits 1, 2 and 3, which gives 14.
            BitMax = BitConverter.ToInt32(bytes, 0)
            lblMaxRoster.Text = "Max: " & BitMax
            btnMaxRoster.Text = BitMax

            CountAct = 0
            Dim ActBit1, ActBit2 As Boolean
            ' The current count for slot i comes from roster bits 2i and 2i+1, the pair the click
            ' handler writes.
            If i = 0 Then
                ActBit1 = Bit.Item(0)
                ActBit2 = Bit.Item(1)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 1 Then
                ActBit1 = Bit.Item(2)
                ActBit2 = Bit.Item(3)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 2 Then
                ActBit1 = Bit.Item(4)
                ActBit2 = Bit.Item(5)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 3 Then
                ActBit1 = Bit.Item(6)
                ActBit2 = Bit.Item(7)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 4 Then
                ActBit1 = Bit.Item(8)
                ActBit2 = Bit.Item(9)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 5 Then
                ActBit1 = Bit.Item(10)
                ActBit2 = Bit.Item(11)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 6 Then
                ActBit1 = Bit.Item(12)
                ActBit2 = Bit.Item(13)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 7 Then
                ActBit1 = Bit.Item(14)
                ActBit2 = Bit.Item(15)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 8 Then
                ActBit1 = Bit.Item(16)
                ActBit2 = Bit.Item(17)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 9 Then
                ActBit1 = Bit.Item(18)
                ActBit2 = Bit.Item(19)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 10 Then
                ActBit1 = Bit.Item(20)
                ActBit2 = Bit.Item(21)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 11 Then
                ActBit1 = Bit.Item(22)
                ActBit2 = Bit.Item(23)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 12 Then
                ActBit1 = Bit.Item(24)
                ActBit2 = Bit.Item(25)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 13 Then
                ActBit1 = Bit.Item(26)
                ActBit2 = Bit.Item(27)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 14 Then
                ActBit1 = Bit.Item(28)
                ActBit2 = Bit.Item(29)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            ElseIf i = 15 Then
                ActBit1 = Bit.Item(30)
                ActBit2 = Bit.Item(31)
                CountAct = L.BitToInt(ActBit1, ActBit2)
            End If
            ' The row values fill the columns in order: slot number, vehicle name, current count,
            ' maximum count.
            dgvRoster.Rows.Add(i, VehicleName, CountAct, CountMax)
        Next

        ' VehCount moves the current cell through every row, so the current cell is reset to the
        ' first count afterwards.
        VehCount()

        If dgvRoster.Rows.Count > 16 Then
            dgvRoster.Width = 221
        Else
            dgvRoster.Width = 203
        End If

        dgvRoster.CurrentCell = dgvRoster(2, 0)
    End Sub
    ''' <summary>
    ''' Lists order strings 0 to 12. Sorting then breaks the link between list index and order
    ''' number.
    ''' </summary>
    Private Sub FillOrders()
        cboOrders.Items.Clear()

        For i As Integer = 0 To 12
            cboOrders.Items.Add(L.OrdersString(i))
        Next

        cboOrders.Sorted = True
    End Sub

    ''' <summary>
    ''' Rebuilds the waypoint grid from ThisTaskforce.waypoints and writes numWaypoints into numSTPT
    ''' first.
    ''' </summary>
    Private Sub FillWaypoints()
        numSTPT.Value = ThisTaskforce.numWaypoints
        dgvWpt.Rows.Clear()

        Dim X As Integer
        Dim Y As Integer
        Dim strSTPT As String = ""
        Dim N As String = ""
        Dim E As String = ""
        Dim ArrDay As String
        Dim DepDay As String

        For iWpt As Integer = 0 To (ThisTaskforce.waypoints.Length - 1)
            X = (ThisTaskforce.waypoints(iWpt).GridX + 0.5F) * P.KM_TO_FT
            Y = (ThisTaskforce.waypoints(iWpt).GridY + 0.5F) * P.KM_TO_FT
            strSTPT = ""
            strSTPT = objC.FeetToCoordsBoth(Y, X)
            N = objC.GetNorthDeg(strSTPT)
            E = objC.GetEastDeg(strSTPT)

            ArrDay = L.GetTimeDay(ThisTaskforce.waypoints(iWpt).Arrive)
            DepDay = L.GetTimeDay(ThisTaskforce.waypoints(iWpt).Depart)
            ' The departure column is filled only when the waypoint's haves include
            ' WP_HAVE_DEPTIME and the departure text differs from the arrival text. Otherwise it
            ' is blank.
            If ThisTaskforce.waypoints(iWpt).haves And Waypoint.WP_HAVE_DEPTIME Then
                If ArrDay = DepDay Then
                    DepDay = ""
                End If
            Else
                DepDay = ""
            End If

            ' The first column is the one-based waypoint number. The double-click editor reads it
            ' back.
            dgvWpt.Rows.Add(iWpt + 1, L.ActionString(ThisTaskforce.waypoints(iWpt).Action), L.ActionString(ThisTaskforce.waypoints(iWpt).RouteAction), N, E, ThisTaskforce.waypoints(iWpt).Speed, ArrDay, DepDay, L.GroundFormationString(ThisTaskforce.waypoints(iWpt).Formation))
        Next
    End Sub
    ''' <summary>
    ''' Chooses one of the main form's flag images by the owner team's teamFlag. A teamFlag outside
    ''' 0 to 16 leaves the current picture in place.
    ''' </summary>
    Private Sub SetFlagPicture()
        Dim CountryNr As Integer
        CountryNr = ThisTaskforce.owner
        Select Case fclsMain.TeamTable(CountryNr).teamFlag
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
    ''' <summary>
    ''' Totals column 2, the current counts, by stepping the current cell through each row. The
    ''' current cell is left on the last row.
    ''' </summary>
    Private Sub VehCount()
        Dim Total As Integer = 0
        For X As Integer = 0 To dgvRoster.Rows.Count - 1
            dgvRoster.CurrentCell = dgvRoster(2, X)
            Total += dgvRoster.CurrentCell.Value
        Next

        lblShipTotal.Text = "Total Ships: " & Total
    End Sub
    ''' <summary>
    ''' Opens the type chooser with ChangeWhat set to 6 and the current owner. It passes the year
    ''' filter in and takes it back on OK.
    ''' </summary>
    Private Sub ChangeTaskForceType()
        Dim frmChange As New fclsChangeBattalion
        frmChange.classTableEntries = classTableEntries
        frmChange.UnitDataEntries = UnitDataEntries
        frmChange.VehicleDataEntries = VehicleDataEntries
        frmChange.YearOn = fclsMain.blnYearOn
        frmChange.YearSelected = fclsMain.YearSelected
        frmChange.ChangeWhat = 6
        frmChange.OwnerNr = ThisTaskforce.owner

        If frmChange.ShowDialog() = DialogResult.OK Then
            fclsMain.blnYearOn = frmChange.YearOn
            fclsMain.YearSelected = frmChange.YearSelected
            Dim ct = frmChange.CT
            ' The chosen class index gets the entity offset added back. The roster is reset to
            ' fclsMain.MaxRoster for the new type.
            ThisTaskforce.entityType = ct + ENTITY_TYPE_OFFSET
            ThisTaskforce.roster = fclsMain.MaxRoster(ct)
            ' LoadData sets txtRoster again, which rebuilds the roster grid for the new type.
            LoadData()
        End If
    End Sub
    Private Sub DeleteTaskforce()
        ' The unit table index is looked up from the task force's id while the old task force
        ' table is still in place.
        Dim UnitNr As Integer = fclsMain.GetUnitNrinUnitTable(fclsMain.TaskForceTable(TaskforceNr).id)

        ''Resize the array
        Dim HL As Integer = fclsMain.TaskForceTable.Length - 1
        Dim NewArray(HL) As TaskForce

        If TaskforceNr = 0 Then
            Array.Copy(fclsMain.TaskForceTable, 1, NewArray, 0, NewArray.Length)
        Else
            ' Copies the entries before the removed index, then moves the entries after it down by
            ' one.
            Array.Copy(fclsMain.TaskForceTable, 0, NewArray, 0, TaskforceNr)
            Array.Copy(fclsMain.TaskForceTable, TaskforceNr + 1, NewArray, TaskforceNr, HL - TaskforceNr)
        End If

        fclsMain.TaskForceTable = NewArray
        fclsMain.TaskForceNR -= 1

        HL = fclsMain.UnitTable.Length - 1
        Dim NewUnitArray(HL) As Unit

        If UnitNr = 0 Then
            Array.Copy(fclsMain.UnitTable, 1, NewUnitArray, 0, NewUnitArray.Length)
        Else
            Array.Copy(fclsMain.UnitTable, 0, NewUnitArray, 0, UnitNr)
            Array.Copy(fclsMain.UnitTable, UnitNr + 1, NewUnitArray, UnitNr, HL - UnitNr)
        End If

        fclsMain.UnitTable = NewUnitArray
        ' Both main table counters are lowered to match the removed entries before the unit list
        ' is refreshed.
        fclsMain.UnitNR -= 1

        fclsMain.FillUnits()
        Close()
    End Sub

    ''' <summary>
    ''' Adds one waypoint at the current campaign time with Flags 16 and then refreshes the grid.
    ''' </summary>
    Private Sub AddSTPT()
        Array.Resize(ThisTaskforce.waypoints, ThisTaskforce.waypoints.Length + 1)
        Dim temp(30) As Byte
        Dim NextWpt As New Waypoint(temp, 0, fclsMain.intFileVer)

        NextWpt.Arrive = fclsMain.CampaignTable(0).CurrentTime
        NextWpt.Depart = fclsMain.CampaignTable(0).CurrentTime
        NextWpt.Flags = 16
        ' The only waypoint starts at the task force position. A later waypoint copies the
        ' position of the previous last waypoint, so the new leg starts with zero length.
        NextWpt.GridX = ThisTaskforce.x
        NextWpt.GridY = ThisTaskforce.y

        If ThisTaskforce.waypoints.Length = 1 Then
            ThisTaskforce.waypoints(0) = NextWpt
        Else
            NextWpt.GridX = ThisTaskforce.waypoints(ThisTaskforce.waypoints.Length - 2).GridX
            NextWpt.GridY = ThisTaskforce.waypoints(ThisTaskforce.waypoints.Length - 2).GridY

            ThisTaskforce.waypoints(ThisTaskforce.waypoints.Length - 1) = NextWpt
        End If
        ' numWaypoints is kept equal to waypoints.Length. FillWaypoints and numSTPT_ValueChanged
        ' compare the two.
        ThisTaskforce.numWaypoints += 1
        FillWaypoints()
    End Sub

    ''' <summary>
    ''' Always removes the last waypoint, not the selected one.
    ''' </summary>
    Private Sub RemoveSTPT()
        Array.Resize(ThisTaskforce.waypoints, ThisTaskforce.waypoints.Length - 1)
        ThisTaskforce.numWaypoints -= 1
        FillWaypoints()
    End Sub
    ''' <summary>
    ''' With no waypoints the Distance array is left as it was.
    ''' </summary>
    Private Sub GetDistance()
        If ThisTaskforce.waypoints.Length < 1 Then Exit Sub

        ' Array.Resize keeps existing values, and each leg from 1 upward is then recomputed.
        Array.Resize(Distance, ThisTaskforce.waypoints.Length)
        For i As Integer = 1 To ThisTaskforce.waypoints.Length - 1
            Distance(i) = L.GridDistance(ThisTaskforce.waypoints(i - 1).GridX, ThisTaskforce.waypoints(i - 1).GridY, ThisTaskforce.waypoints(i).GridX, ThisTaskforce.waypoints(i).GridY)
        Next
    End Sub
    ''' <summary>
    ''' Renders the route and this unit onto a 32-bit copy of the main map and gives it to the map
    ''' control with the main form's zoom and origin.
    ''' </summary>
    Private Sub Draw()
        If fclsMain.Map Is Nothing Then Exit Sub

        Dim _rect As New Rectangle(0, 0, fclsMain.Map.Width, fclsMain.Map.Height)
        Dim _format As System.Drawing.Imaging.PixelFormat = Imaging.PixelFormat.Format32bppRgb
        Dim _bmp As Bitmap = fclsMain.Map.Clone(_rect, _format)
        Dim _tmpmap As New Bitmap(_bmp, fclsMain.Map.Width, fclsMain.Map.Height)
        _bmp.Dispose()
        Dim G As Graphics = Graphics.FromImage(_tmpmap)

        Dim FontSIze As Integer = 10
        Dim Fnt As New Font("Microsoft Sans Serif", FontSIze, FontStyle.Regular)
        Dim TransColor As Color = Color.White
        Dim SolidBrush As New SolidBrush(TransColor)
        Dim Pen As New Pen(TransColor, 2.0F)
        Dim X1, Y1, X2, Y2, sX1, sY1 As Integer

        ' Factor is pixels per grid unit. For example, a 4096-pixel map of a 1024-unit theatre
        ' gives 4.
        Dim Factor As Double = _tmpmap.Width / fclsMain.CampaignTable(0).TheaterSizeX
        '''Waypoints and Flightplan
        If ThisTaskforce.waypoints.Length <> 0 Then
            ' Grid Y grows north and bitmap Y grows down, so Y is subtracted from the height. With
            ' factor 4 on a 4096-pixel map, grid (100,200) becomes pixel (400,3296).
            sX1 = ThisTaskforce.waypoints(0).GridX * Factor
            sY1 = _tmpmap.Height - ThisTaskforce.waypoints(0).GridY * Factor
            For w As Integer = 0 To ThisTaskforce.waypoints.Length - 1
                X1 = ThisTaskforce.waypoints(w).GridX * Factor
                Y1 = _tmpmap.Height - ThisTaskforce.waypoints(w).GridY * Factor

                'Flightplan
                If w = ThisTaskforce.current_wp - 1 Then
                    ' The leg drawn when w equals current_wp minus 1 ends at that waypoint. With
                    ' current_wp 3, the leg into the waypoint labelled 3 is yellow. The first pass
                    ' draws from waypoint 0 to itself.
                    G.DrawLine(Pens.Yellow, sX1, sY1, X1, Y1)
                Else
                    G.DrawLine(Pen, sX1, sY1, X1, Y1)
                End If

                'Waypoint numbers
                G.DrawString(w + 1, Fnt, SolidBrush, X1 + 2, Y1)

                'Waypoint points
                G.DrawRectangle(Pens.Green, X1 - 2, Y1 - 2, 4, 4)

                sX1 = X1
                sY1 = Y1
            Next
        End If

        Dim DataIndex As Integer
        Dim VehicleSlot As Integer
        Dim VehicleType As Integer
        Dim VehDataIndex As Integer
        Dim Main As Integer
        Dim Col As Color

        Dim X As Integer = ThisTaskforce.x
        Dim Y As Integer = ThisTaskforce.y
        DataIndex = classTableEntries(ThisTaskforce.entityType - ENTITY_TYPE_OFFSET).vuClassData.classInfo_(VU_STYPE)
        Main = ThisTaskforce.owner

        ' DrawSeaUnits receives this unit's position in the main unit table and returns the bitmap
        ' that is shown.
        VehicleSlot = fclsMain.GetUnitNrinUnitTable(ThisTaskforce.id)
        _tmpmap = fclsMain.DrawSeaUnits(_tmpmap, VehicleSlot, True, False)


        G.Dispose()
        Fnt.Dispose()
        SolidBrush.Dispose()
        Pen.Dispose()

        ' The map control needs a zoom of at least 1, so the shared zoom is raised if needed
        ' before it is passed on.
        If fclsMain.MapZoom < 1 Then
            fclsMain.MapZoom = 1
        End If

        cntTFmap.BackgroundImage = _tmpmap
        cntTFmap.ZoomLimit = fclsMain.ZoomLimit
        cntTFmap.ZoomFactor = fclsMain.MapZoom
        ' MapPoint was set by SetMapLocation on load, so the view opens around the route.
        cntTFmap.DrawingBoard1.Origin = fclsMain.MapPoint

        _tmpmap.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the route over a copy of the control's current background, not a fresh copy of the
    ''' main map, so earlier drawings stay underneath.
    ''' </summary>
    Private Sub MoveStpt()
        If cntTFmap.BackgroundImage Is Nothing Then Exit Sub

        Dim _tmpmap As New Bitmap(cntTFmap.BackgroundImage, fclsMain.Map.Width, fclsMain.Map.Height)
        Dim G As Graphics = Graphics.FromImage(_tmpmap)

        Dim FontSIze As Integer = 10
        Dim Fnt As New Font("Microsoft Sans Serif", FontSIze, FontStyle.Regular)
        Dim TransColor As Color = Color.White
        Dim SolidBrush As New SolidBrush(TransColor)
        Dim Pen As New Pen(TransColor, 2.0F)
        Dim X1, Y1, X2, Y2, sX1, sY1 As Integer

        Dim Factor As Double = _tmpmap.Width / fclsMain.CampaignTable(0).TheaterSizeX
        '''Waypoints and Flightplan
        If ThisTaskforce.waypoints.Length <> 0 Then
            sX1 = ThisTaskforce.waypoints(0).GridX * Factor
            sY1 = _tmpmap.Height - ThisTaskforce.waypoints(0).GridY * Factor
            For w As Integer = 0 To ThisTaskforce.waypoints.Length - 1
                X1 = ThisTaskforce.waypoints(w).GridX * Factor
                Y1 = _tmpmap.Height - ThisTaskforce.waypoints(w).GridY * Factor

                'Flightplan
                If w = ThisTaskforce.current_wp - 1 Then
                    G.DrawLine(Pens.Yellow, sX1, sY1, X1, Y1)
                Else
                    G.DrawLine(Pen, sX1, sY1, X1, Y1)
                End If

                'Waypoint numbers
                G.DrawString(w + 1, Fnt, SolidBrush, X1 + 2, Y1)

                'Waypoint points
                G.DrawRectangle(Pens.Green, X1 - 2, Y1 - 2, 4, 4)

                sX1 = X1
                sY1 = Y1
            Next
        End If

        Dim DataIndex As Integer
        Dim VehicleSlot As Integer
        Dim VehicleType As Integer
        Dim VehDataIndex As Integer
        Dim Main As Integer
        Dim Col As Color

        Dim X As Integer = ThisTaskforce.x
        Dim Y As Integer = ThisTaskforce.y
        DataIndex = classTableEntries(ThisTaskforce.entityType - ENTITY_TYPE_OFFSET).vuClassData.classInfo_(VU_STYPE)
        Main = ThisTaskforce.owner

        VehicleSlot = fclsMain.GetUnitNrinUnitTable(ThisTaskforce.id)
        ' The background is replaced only when this task force's unit is found in the main unit
        ' table.
        If VehicleSlot <> -1 Then
            VehDataIndex = classTableEntries(fclsMain.UnitTable(VehicleSlot).entityType - ENTITY_TYPE_OFFSET).dataType
            Dim UnitName As String = fclsMain.UnitTable(VehicleSlot).name_id & L.GetNumExt(fclsMain.UnitTable(VehicleSlot).name_id) & " " & L.FixName(UnitDataEntries(VehDataIndex).Name)

            If fclsMain.MapZoom < 1 Then
                fclsMain.MapZoom = 1
            End If

            cntTFmap.BackgroundImage = _tmpmap

            _tmpmap.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every timer tick. It shows the grid cell under the mouse and its coordinates, and
    ''' gives the map control focus once the pointer moves.
    ''' </summary>
    Public Sub SetPosLabels()
        Dim PrevX As Integer
        If IsNumeric(lblPosX.Text) Then
            PrevX = lblPosX.Text
        End If
        Dim PrevY As Integer
        If IsNumeric(lblPosY.Text) Then
            PrevY = lblPosY.Text
        End If

        ' IntX and IntY are the map control's grid position under the mouse. ChangeSTPT later uses
        ' them through m_Pos.
        m_Pos.X = cntTFmap.IntX
        m_Pos.Y = cntTFmap.IntY

        lblPosX.Text = m_Pos.X
        lblPosY.Text = m_Pos.Y

        Dim X As Integer = (m_Pos.X + 0.5F) * P.KM_TO_FT
        Dim Y As Integer = (m_Pos.Y + 0.5F) * P.KM_TO_FT
        Dim CoOrds As String = ""
        CoOrds = objC.FeetToCoordsBoth(Y, X)
        lblMouseC.Text = "N" & objC.GetNorthDeg(CoOrds) & " / E" & objC.GetEastDeg(CoOrds)

        ' The cross cursor and focus are applied only when the cell changed since the last tick
        ' and the map does not already have focus.
        If (PrevX <> m_Pos.X Or PrevY <> m_Pos.Y) AndAlso Not cntTFmap.Focused Then
            Me.Cursor = Cursors.Cross
            cntTFmap.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Shows a label next to the mouse when it is within one grid cell of the task force or of a
    ''' waypoint. For example, a task force at (300,400) matches X 299 to 301 and Y 399 to 401.
    ''' </summary>
    Public Sub MouseContact()
        If cntTFmap.IntX >= ThisTaskforce.x - 1 And cntTFmap.IntX <= ThisTaskforce.x + 1 AndAlso (cntTFmap.IntY >= ThisTaskforce.y - 1 And cntTFmap.IntY <= ThisTaskforce.y + 1) Then
            Me.Cursor = Cursors.Hand
            ' The label is placed 10 pixels left of and 20 pixels above the mouse position
            ' reported by the main form, offset by the map control's location.
            Dim X As Integer = cntTFmap.Location.X + fclsMain.MousePos.X - 10
            Dim Y As Integer = cntTFmap.Location.Y + fclsMain.MousePos.Y - 20
            lblInfo.Location = New Point(X, Y)
            lblInfo.Text = lblName.Text
            lblInfo.Visible = True
        Else
            ' The task force itself is checked first. Waypoints are then checked in order, and the
            ' first match wins.
            For w As Integer = 0 To ThisTaskforce.waypoints.Length - 1
                If cntTFmap.IntX >= ThisTaskforce.waypoints(w).GridX - 1 And cntTFmap.IntX <= ThisTaskforce.waypoints(w).GridX + 1 AndAlso (cntTFmap.IntY >= ThisTaskforce.waypoints(w).GridY - 1 And cntTFmap.IntY <= ThisTaskforce.waypoints(w).GridY + 1) Then
                    Me.Cursor = Cursors.Hand
                    Dim X As Integer = cntTFmap.Location.X + fclsMain.MousePos.X - 10
                    Dim Y As Integer = cntTFmap.Location.Y + fclsMain.MousePos.Y - 20
                    lblInfo.Location = New Point(X, Y)
                    lblInfo.Text = "STPT: " & w + 1 & "  Day:" & L.GetTimeDay(ThisTaskforce.waypoints(w).Arrive)
                    lblInfo.Visible = True

                    ' A pending fclsMain.SelectWpt request is used up here and selects the
                    ' waypoint under the mouse in the grid.
                    If fclsMain.SelectWpt Then
                        fclsMain.SelectWpt = False
                        SelWpt = w
                        dgvWpt.Rows(w).Selected = True
                        dgvWpt.CurrentCell = dgvWpt(0, w)
                    End If

                    Exit Sub
                End If
            Next
            ' No match hides the label. The hand cursor is not reset here; the hover handlers set
            ' the arrow again.
            lblInfo.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Runs on every tick but acts only when fclsMain.UpdateWpt has been raised. The flag is
    ''' cleared at once so one request moves one point.
    ''' </summary>
    Public Sub ChangeSTPT()
        If fclsMain.UpdateWpt Then
            Me.Cursor = Cursors.WaitCursor
            fclsMain.UpdateWpt = False
            Dim X As Double
            Dim Y As Double
            Dim CoOrds As String

            ' With no waypoints, the task force position is moved instead.
            If ThisTaskforce.waypoints.Length = 0 Then
                ThisTaskforce.x = m_Pos.X
                ThisTaskforce.y = m_Pos.Y
                txtX.Text = ThisTaskforce.x
                txtY.Text = ThisTaskforce.y

                X = (ThisTaskforce.x + 0.5F) * P.KM_TO_FT
                Y = (ThisTaskforce.y + 0.5F) * P.KM_TO_FT
                CoOrds = ""
                CoOrds = objC.FeetToCoordsBoth(Y, X)
                lblCoordinates.Text = "N" & objC.GetNorthDeg(CoOrds) & " / E" & objC.GetEastDeg(CoOrds)
                Draw()
                Me.Cursor = Cursors.Arrow
            Else
                ' The waypoint moved is the grid's current row, whatever row was selected before.
                SelWpt = dgvWpt.CurrentRow.Index

                ThisTaskforce.waypoints(SelWpt).GridX = m_Pos.X
                ThisTaskforce.waypoints(SelWpt).GridY = m_Pos.Y

                ' Waypoint 0 and the task force position are kept together, so moving it updates
                ' the position fields too.
                If SelWpt = 0 Then
                    ThisTaskforce.x = m_Pos.X
                    ThisTaskforce.y = m_Pos.Y
                    txtX.Text = ThisTaskforce.x
                    txtY.Text = ThisTaskforce.y
                    X = (ThisTaskforce.x + 0.5F) * P.KM_TO_FT
                    Y = (ThisTaskforce.y + 0.5F) * P.KM_TO_FT
                    CoOrds = ""
                    CoOrds = objC.FeetToCoordsBoth(Y, X)
                    lblCoordinates.Text = "N" & objC.GetNorthDeg(CoOrds) & " / E" & objC.GetEastDeg(CoOrds)
                End If

                GetDistance()
                ' FillWaypoints clears the grid, so the row is selected again afterwards and the
                ' map is redrawn with the new leg lengths.
                FillWaypoints()

                dgvWpt.Rows(SelWpt).Selected = True
                dgvWpt.CurrentCell = dgvWpt.Rows(SelWpt).Cells(0)
                Draw()
                Me.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the middle of the waypoints' bounding box in grid units, or the task force position
    ''' when there are none.
    ''' </summary>
    Public Function GetFltplanCenter() As Point
        Dim WptP As Point
        Dim MaxY, MinY, MaxX, MinX, XP, YP As Single

        If ThisTaskforce.waypoints.Length = 0 Then
            WptP.X = ThisTaskforce.x
            WptP.Y = ThisTaskforce.y
            Return WptP
        End If

        MaxY = ThisTaskforce.waypoints(0).GridY
        MinY = ThisTaskforce.waypoints(0).GridY
        MaxX = ThisTaskforce.waypoints(0).GridX
        MinX = ThisTaskforce.waypoints(0).GridX

        ' Waypoint 0 always sets the first bounds. Later waypoints with a zero X or Y are left out
        ' of that axis.
        For w = 1 To ThisTaskforce.waypoints.Length - 1
            If ThisTaskforce.waypoints(w).GridY <> 0 Then
                If ThisTaskforce.waypoints(w).GridY > MaxY Then
                    MaxY = ThisTaskforce.waypoints(w).GridY
                End If
                If ThisTaskforce.waypoints(w).GridY < MinY Then
                    MinY = ThisTaskforce.waypoints(w).GridY
                End If
            End If
            If ThisTaskforce.waypoints(w).GridX <> 0 Then
                If ThisTaskforce.waypoints(w).GridX > MaxX Then
                    MaxX = ThisTaskforce.waypoints(w).GridX
                End If
                If ThisTaskforce.waypoints(w).GridX < MinX Then
                    MinX = ThisTaskforce.waypoints(w).GridX
                End If
            End If
        Next

        ' For example, X values 10, 30 and 0 give a minimum of 10 and a maximum of 30, so the
        ' centre X is 20. Fractions are rounded when stored in the Point.
        YP = MinY + ((MaxY - MinY) / 2)
        XP = MinX + ((MaxX - MinX) / 2)

        WptP.X = XP
        WptP.Y = YP

        Return WptP
    End Function
    ''' <summary>
    ''' Sets fclsMain.MapZoom and fclsMain.MapPoint so that Draw opens the view around the route.
    ''' </summary>
    Private Sub SetMapLocation()
        Dim PicMapW As Integer
        ' A picMapW of zero falls back to a width of 4096 pixels.
        If fclsMain.picMapW = 0 Then
            PicMapW = 4096
        Else
            PicMapW = fclsMain.picMapW
        End If

        Dim Factor As Double
        Factor = PicMapW / fclsMain.CampaignTable(0).TheaterSizeX

        'Get the location of the TF in the middle of the flightplan
        Dim FltPlnCenter As Point
        FltPlnCenter = GetFltplanCenter()
        FltPlnCenter.X = FltPlnCenter.X * Factor
        ' The Y flip uses the map width, so the map is treated as square.
        FltPlnCenter.Y = PicMapW - (FltPlnCenter.Y * Factor)

        'Get the location of the most NorthWest and SouthEast waypoint
        Dim NWP As Point
        Dim SWP As Point

        ' With no waypoints, a box 35 pixels each way around the centre is used.
        If ThisTaskforce.waypoints.Length = 0 Then
            NWP.X = FltPlnCenter.X - 35
            NWP.Y = FltPlnCenter.Y + 35
            SWP.X = FltPlnCenter.X + 35
            SWP.Y = FltPlnCenter.Y - 35
        Else
            NWP = FindPoints(True)
            SWP = FindPoints(False)
        End If

        'Calculate the difference between the two points
        Dim DiffX As Integer = Math.Abs(NWP.X - SWP.X)
        Dim DiffY As Integer = Math.Abs(NWP.Y - SWP.Y)

        Dim ZoomFactorX, ZoomFactorY, ZoomFactor As Double

        ' The larger span sets the zoom. The world size is divided by that span, and 0.8 is
        ' subtracted unless the span is larger than the theatre.
        If DiffX > DiffY Then
            If DiffX > fclsMain.CampaignTable(0).TheaterSizeX Then
                ZoomFactorX = fclsMain.GameWorldW / DiffX
            Else
                ZoomFactorX = fclsMain.GameWorldW / DiffX - 0.8F
            End If
        Else
            If DiffY > fclsMain.CampaignTable(0).TheaterSizeY Then
                ZoomFactorX = fclsMain.GameWorldH / DiffY
            Else
                ZoomFactorX = fclsMain.GameWorldH / DiffY - 0.8F
            End If
        End If

        ZoomFactor = ZoomFactorX


        '''ZoomFactor based on world
        If ZoomFactor < 1 Then
            ' For example, with a world width of 2048, a span of 512 gives 3.2, which is kept. A
            ' span of 400 gives 4.32, which falls in the (4,6] band and becomes 3.32. A span of
            ' 256 gives 7.2, which is capped at 6.
            ZoomFactor = 1
        ElseIf ZoomFactor > 4 And ZoomFactor <= 6 Then
            ZoomFactor = ZoomFactor - 1
        ElseIf ZoomFactor > 6 Then
            ZoomFactor = 6
        End If

        fclsMain.MapZoom = ZoomFactor
        Dim vW As Double = DiffX * fclsMain.MapZoom
        Dim vH As Double = DiffY * fclsMain.MapZoom

        Dim MapStartcorner As Point
        ' The start corner is the centre minus half the zoomed span, clamped so it never goes
        ' below 0 on either axis.
        MapStartcorner.X = FltPlnCenter.X - (vW * 0.5)
        MapStartcorner.Y = FltPlnCenter.Y - (vH * 0.5)
        If MapStartcorner.X < 0 Then
            MapStartcorner.X = 0
        End If
        If MapStartcorner.Y < 0 Then
            MapStartcorner.Y = 0
        End If

        fclsMain.MapPoint = MapStartcorner
    End Sub
    ''' <summary>
    ''' Returns the north-west corner (True) or south-east corner (False) of the waypoint box. Grid
    ''' values are doubled and Y is flipped against GameWorldH.
    ''' </summary>
    Public Function FindPoints(NW_SE As Boolean) As Point
        Dim NWP As Point
        Dim SEP As Point
        Dim MaxY As Single
        'Get the most northpoint of the TF
        For w = 0 To ThisTaskforce.waypoints.Length - 1
            ' The maximum Y and maximum X start at 0. The minimums start at the theatre size, so
            ' any waypoint inside the theatre lowers them.
            Dim Y As Single
            Y = ThisTaskforce.waypoints(w).GridY
            If MaxY < Y Then
                MaxY = Y
            End If
        Next

        Dim MinX As Single
        'Get the most westpoint of the TF
        MinX = fclsMain.CampaignTable(0).TheaterSizeX
        For w = 0 To ThisTaskforce.waypoints.Length - 1
            Dim X As Single
            X = ThisTaskforce.waypoints(w).GridX
            If MinX > X Then
                MinX = X
            End If
        Next

        MaxY = MaxY * 2
        MinX = MinX * 2
        NWP.X = MinX
        ' For example, waypoints (10,50) and (30,20) with GameWorldH 2048 give a north-west corner
        ' of (20,1948) and a south-east corner of (60,2008).
        NWP.Y = fclsMain.GameWorldH - MaxY

        Dim MinY As Single
        'Get the most southpoint of the TF
        MinY = fclsMain.CampaignTable(0).TheaterSizeY
        For w = 0 To ThisTaskforce.waypoints.Length - 1
            Dim Y As Single
            Y = ThisTaskforce.waypoints(w).GridY
            If MinY > Y Then
                MinY = Y
            End If
        Next

        Dim MaxX As Single
        'Get the most eastpoint of the TF
        For w = 0 To ThisTaskforce.waypoints.Length - 1
            Dim X As Single
            X = ThisTaskforce.waypoints(w).GridX
            If MaxX < X Then
                MaxX = X
            End If
        Next

        MinY = MinY * 2
        MaxX = MaxX * 2
        SEP.X = MaxX
        SEP.Y = fclsMain.GameWorldH - MinY

        If NW_SE Then
            Return NWP
        Else
            Return SEP
        End If
    End Function
    Private Sub grpChange_MouseHover(sender As Object, e As EventArgs) Handles grpChange.MouseHover, txtRoster.MouseHover, txtSupply.MouseHover, txtUnitName.MouseHover
        ' Resets the arrow cursor over controls outside the map, undoing the cross and hand
        ' cursors set by the timer handlers.
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub grpInformation_MouseHover(sender As Object, e As EventArgs) Handles txtX.MouseHover, txtY.MouseHover, txtZ.MouseHover, txtSpotted.MouseHover, txtSpotTime.MouseHover, btnSpot.MouseHover, btnUnSpot.MouseHover, btnAdvOptions.MouseHover, grpInformation.MouseHover
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub dgvWpt_MouseHover(sender As Object, e As EventArgs) Handles dgvWpt.MouseHover, btnApply.MouseHover, btnDelete.MouseHover, btnCancel.MouseHover, Label1.MouseHover, Label2.MouseHover, lblPosX.MouseHover, lblPosY.MouseHover, lblMouseC.MouseHover, lblMouse.MouseHover, lblCurWpt.MouseHover, lblNumSTPT.MouseHover
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub dgvRoster_MouseHover(sender As Object, e As EventArgs) Handles dgvRoster.MouseHover, cboCountry.MouseHover, btnViewModel.MouseHover, picFlag.MouseHover, btnChangeTFtype.MouseHover, lblShipTotal.MouseHover, lblRoster1.MouseHover
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Maps a unit type and slot to a cleaned vehicle name through the slot's class entry and its
    ''' vehicle data.
    ''' </summary>
    Private Function GetVehName(UnitNr As Integer, Veh As Integer) As String
        Dim VehNr As Integer
        Dim DataIndex As Integer

        VehNr = UnitDataEntries(UnitNr).VehicleType(Veh)
        DataIndex = classTableEntries(VehNr).dataType
        Return L.FixName(fclsMain.VehicleDataEntries(DataIndex).Name)
    End Function
    ''' <summary>
    ''' Starts the external skin tool for the vehicle in the selected roster slot, passing model
    ''' details on its command line.
    ''' </summary>
    Private Sub ViewSkins()
        Dim SkinSetApp As String = fclsMain.ProgramPath & "\" & "SkinSet.exe"
        ' The tool must sit in ProgramPath. Otherwise a message is shown and nothing starts.
        If System.IO.File.Exists(SkinSetApp) = False Then
            MessageBox.Show("Can't find " & SkinSetApp & vbCrLf & "Make sure it is located in the same directory as this tool.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim editingtheater As String
        ' Uses objectdir when the named header file exists there, and DefObjDir otherwise.
        If System.IO.File.Exists(fclsMain.objectdir & "KoreaObj.hdr") Then
            editingtheater = fclsMain.objectdir
        Else
            editingtheater = fclsMain.DefObjDir
        End If

        Dim EntNr As Integer = ThisTaskforce.entityType - ENTITY_TYPE_OFFSET
        Dim UnitNr As Integer = classTableEntries(EntNr).dataType
        Dim VehicleNr As Integer = dgvRoster.CurrentRow.Index

        ' Spaces in the directory are replaced with underscores so the path stays a single
        ' command-line argument.
        Dim TheaterDir As String = Replace(editingtheater, " ", "_")

        Dim strModelName As String = ""
        Dim Arguments As String = ""

        Dim intParentNr As Integer
        Dim intLodNr As Integer
        Dim intModels As Integer
        Dim intSize As Integer
        Dim intTextSets As Integer
        Dim intSel As Integer
        Dim lngOffset As Long

        ' The argument string is built only when GetModelData returns True, from the values it
        ' leaves in these variables. intSel is never assigned, so -selset is always 0.
        If fclsMain.GetModelData(UnitNr, VehicleNr, strModelName, intParentNr, intLodNr, lngOffset, intSize, intTextSets) Then
            Arguments = "-texdir " & TheaterDir & " -modelname " & strModelName & " -parent " & intParentNr & " -lod " & intLodNr & " -offset " & lngOffset & " -size " & intSize & " -textsets " & intTextSets & " -selset " & intSel
        End If

        ' The tool starts only when neither offset nor size is -1. Start failures are ignored.
        If lngOffset <> -1 AndAlso intSize <> -1 Then
            Dim myProcess As New ProcessStartInfo()

            myProcess.FileName = SkinSetApp
            myProcess.Arguments = Arguments
            myProcess.UseShellExecute = True
            myProcess.WindowStyle = ProcessWindowStyle.Normal

            Try
                Process.Start(myProcess)
            Catch ex As Exception
            End Try

            Me.Cursor = Cursors.Arrow
        End If
    End Sub


End Class
End Namespace
