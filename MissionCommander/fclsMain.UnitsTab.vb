Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
''' <summary>
''' The Units tab: the unit grid with its filters, the add buttons and the grid's menu.
''' </summary>
Partial Public Class fclsMain

    ''' <summary>
    ''' The kind of units the Units grid lists: All, AllAir, Squadrons, Packages, Flights,
    ''' AllLand, Brigades, Battalions or Taskforces (the filter buttons).
    ''' </summary>
    Private strUnitFilter As String = "All"
    ''' <summary>Set while the filter combos are filled, so their handlers do not refill the grid.</summary>
    Private blnUnitFilling As Boolean = False

#Region "Filters"
    Private Sub btnAllUnits_Click(sender As Object, e As EventArgs) Handles btnAllUnits.Click
        SetUnitFilter("All")
    End Sub

    Private Sub btnAllAir_Click(sender As Object, e As EventArgs) Handles btnAllAir.Click
        SetUnitFilter("AllAir")
    End Sub

    Private Sub btnSquadrons_Click(sender As Object, e As EventArgs) Handles btnSquadrons.Click
        SetUnitFilter("Squadrons")
    End Sub

    Private Sub btnPackages_Click(sender As Object, e As EventArgs) Handles btnPackages.Click
        SetUnitFilter("Packages")
    End Sub

    Private Sub btnFlights_Click(sender As Object, e As EventArgs) Handles btnFlights.Click
        SetUnitFilter("Flights")
    End Sub

    Private Sub btnAllLand_Click(sender As Object, e As EventArgs) Handles btnAllLand.Click
        SetUnitFilter("AllLand")
    End Sub

    Private Sub btnBrigades_Click(sender As Object, e As EventArgs) Handles btnBrigades.Click
        SetUnitFilter("Brigades")
    End Sub

    Private Sub btnBattalions_Click(sender As Object, e As EventArgs) Handles btnBattalions.Click
        SetUnitFilter("Battalions")
    End Sub

    Private Sub btnTaskforces_Click(sender As Object, e As EventArgs) Handles btnTaskforces.Click
        SetUnitFilter("Taskforces")
    End Sub

    Private Sub cboUnitType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        If Not blnUnitFilling Then FillUnits()
    End Sub

    Private Sub cboUnitCountry2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUnitCountry.SelectedIndexChanged, cboUnitCountry2.SelectedIndexChanged
        If Not blnUnitFilling Then FillUnits()
    End Sub

    Private Sub chbSecondCtry_CheckedChanged(sender As Object, e As EventArgs) Handles chbSecondCtry.CheckedChanged
        cboUnitCountry2.Enabled = chbSecondCtry.Checked
        If Not blnUnitFilling Then FillUnits()
    End Sub

    ''' <summary>
    ''' Sets the grid's kind of units, fills the type filter with the type names of that kind
    ''' ("- ALL -" first) and lists the units.
    ''' </summary>
    Private Sub SetUnitFilter(ByVal Filter As String)
        strUnitFilter = Filter
        blnUnitFilling = True
        cboType.Items.Clear()
        cboType.Items.Add("- ALL -")
        For i As Integer = 0 To UnitTable.Length - 1
            If UnitInFilter(GetUnitKind(UnitTable(i).id)) Then
                Dim TypeName As String = GetUnitTypeName(UnitTable(i))
                If Not cboType.Items.Contains(TypeName) Then cboType.Items.Add(TypeName)
            End If
        Next
        cboType.SelectedIndex = 0
        blnUnitFilling = False
        FillUnits()
    End Sub

    ''' <summary>The kind of a unit, from the table it is found in; "" when in none.</summary>
    Private Function GetUnitKind(ByVal id As VU_ID) As String
        If GetSquadNr(id) <> -1 Then Return "Squadron"
        If GetPackageNr(id) <> -1 Then Return "Package"
        If GetFlightNr(id) <> -1 Then Return "Flight"
        If GetBattalionNr(id) <> -1 Then Return "Battalion"
        If GetBrigadeNr(id) <> -1 Then Return "Brigade"
        If GetTaskForceNr(id) <> -1 Then Return "Taskforce"
        Return ""
    End Function

    ''' <summary>Whether a unit of this kind belongs to the grid's current filter.</summary>
    Private Function UnitInFilter(ByVal Kind As String) As Boolean
        Select Case strUnitFilter
            Case "AllAir"
                Return Kind = "Squadron" Or Kind = "Package" Or Kind = "Flight"
            Case "AllLand"
                Return Kind = "Battalion" Or Kind = "Brigade"
            Case "Squadrons"
                Return Kind = "Squadron"
            Case "Packages"
                Return Kind = "Package"
            Case "Flights"
                Return Kind = "Flight"
            Case "Brigades"
                Return Kind = "Brigade"
            Case "Battalions"
                Return Kind = "Battalion"
            Case "Taskforces"
                Return Kind = "Taskforce"
        End Select
        Return True
    End Function

    ''' <summary>Type name of a unit: the name of its unit class, "" outside the tables.</summary>
    Private Function GetUnitTypeName(ByVal U As Unit) As String
        Dim DataNr As Integer = GetUnitNr(U.entityType - ENTITY_TYPE_OFFSET)
        If DataNr < 0 Or DataNr >= UnitDataEntries.Length Then Return ""
        Return L.FixName(New String(UnitDataEntries(DataNr).Name))
    End Function
#End Region

#Region "Grid"
    ''' <summary>
    ''' Lists the mission's units in dgvUnits: those of the chosen kind (filter buttons), of the
    ''' chosen type (cboType) and owned by the chosen country, or by the second country too when
    ''' "and" is checked. The first entry of each combo lists all. The division table is rebuilt
    ''' first, so it follows the units listed.
    ''' </summary>
    Public Sub FillUnits()
        BuildDivisionData()
        If cboUnitCountry.Items.Count <> TeamTable.Length + 1 Then
            blnUnitFilling = True
            cboUnitCountry.Items.Clear()
            cboUnitCountry2.Items.Clear()
            cboUnitCountry.Items.Add("- ALL -")
            cboUnitCountry2.Items.Add("- ALL -")
            For t As Integer = 0 To TeamTable.Length - 1
                cboUnitCountry.Items.Add(L.FixName(TeamTable(t).name))
                cboUnitCountry2.Items.Add(L.FixName(TeamTable(t).name))
            Next
            cboUnitCountry.SelectedIndex = 0
            cboUnitCountry2.SelectedIndex = 0
            blnUnitFilling = False
        End If
        Dim Country1 As Integer = cboUnitCountry.SelectedIndex - 1
        Dim Country2 As Integer = -1
        If chbSecondCtry.Checked Then Country2 = cboUnitCountry2.SelectedIndex - 1
        Dim TypeFilter As String = ""
        If cboType.SelectedIndex > 0 Then TypeFilter = CStr(cboType.SelectedItem)

        dgvUnits.Rows.Clear()
        CampIdError = UnitTable.GroupBy(Function(u) CInt(u.campId)).Where(Function(g) g.Count() > 1).Select(Function(g) g.Key).ToArray()
        For i As Integer = 0 To UnitTable.Length - 1
            ' Late bound, as each kind of unit carries its own fields.
            Dim U As Object = UnitTable(i)
            Dim Kind As String = GetUnitKind(UnitTable(i).id)
            If Not UnitInFilter(Kind) Then Continue For
            If Country1 <> -1 AndAlso U.owner <> Country1 AndAlso U.owner <> Country2 Then Continue For
            Dim TypeName As String = GetUnitTypeName(UnitTable(i))
            If TypeFilter <> "" AndAlso TypeName <> TypeFilter Then Continue For
            Dim Name As String = U.name_id & L.GetNumExt(CInt(U.name_id)) & " " & TypeName
            Dim Flags As Integer = U.unit_flags
            Dim AObj As String = ""
            Dim Orders As String = ""
            Dim Division As String = ""
            Dim Elements As String = ""
            If Kind = "Battalion" Or Kind = "Brigade" Then
                AObj = GetObjName(U.aobj)
                Orders = L.OrdersString(U.orders)
                Division = CStr(U.division)
                If Kind = "Brigade" Then Elements = CStr(U.elements)
            End If
            ' The squadron's patch, blank (not Nothing, which draws a broken image) for the others.
            Dim Patch As Image = FlagBlank
            Dim Callsign As String = ""
            Dim Home As String = ""
            Dim TakeOff As String = ""
            Dim Radio As New FLtRad
            Dim Supply As String = ""
            Dim Fuel As String = ""
            If Kind = "Squadron" Then
                Patch = If(GetSquadronPatch(U.squadron_patch), FlagBlank)
                Home = GetObjName(U.airbase_id)
                Fuel = CStr(U.fuel)
            ElseIf Kind = "Flight" Then
                Callsign = GetFlightCallsign(U)
                Dim SqNr As Integer = GetSquadNr(U.squadron)
                If SqNr <> -1 Then Home = GetObjName(SquadronTable(SqNr).airbase_id)
                TakeOff = L.GetTimeDay(U.waypoints(0).Depart)
                Radio = GetFlightRadio(U)
            ElseIf Kind = "Battalion" Or Kind = "Taskforce" Then
                Supply = CStr(U.supply)
            End If
            Dim Row As Integer = dgvUnits.Rows.Add(i, Name, TypeName, Patch, Callsign, GetTeamFlag(U.owner), Kind, Home, Elements, TakeOff, _
                              UnitTable(i).id.num_ & "/" & UnitTable(i).id.creator_, UnitTable(i).campId, Radio.Uhf, Radio.Vhf, _
                              IIf(UnitIsActive(Flags), "", "X"), IIf((Flags And &H10) <> 0, "X", ""), U.baseFlags, Flags, AObj, _
                              U.x, U.dest_x, U.y, U.dest_y, Supply, Fuel, U.reinforcement, Orders, Division)
            dgvUnits.Rows(Row).DefaultCellStyle.BackColor = GetUnitColor(UnitTable(i), Kind)
        Next
    End Sub

    ''' <summary>
    ''' Row colour of a unit in dgvUnits, as the legend "View Unit error colors" names them: a
    ''' squadron red when another unit has its CampId (CampIdError), orange when it is not in the
    ''' campaign's squadron info table; a brigade red when one of its elements is no unit of the
    ''' mission, orange when one is a battalion of another team; every other row white.
    ''' </summary>
    Private Function GetUnitColor(ByVal U As Unit, ByVal Kind As String) As Color
        If Kind = "Squadron" Then
            If Array.IndexOf(CampIdError, CInt(U.campId)) <> -1 Then Return Color.Red
            If GetSquadNrinInfoTable(U.id) = -1 Then Return Color.Orange
        ElseIf Kind = "Brigade" Then
            Dim Elements() As VU_ID = CType(U, Brigade).element
            If Elements.Any(Function(e) GetUnitNrinUnitTable(e) = -1) Then Return Color.Red
            If Elements.Any(Function(e) GetBattalionNr(e) <> -1 AndAlso BattalionTable(GetBattalionNr(e)).owner <> U.owner) Then Return Color.Orange
        End If
        Return Color.White
    End Function

    ''' <summary>Id of the unit in the selected row of dgvUnits (its ID column "num/creator").</summary>
    Private Function GetSelectedUnitId(ByRef id As VU_ID) As Boolean
        If dgvUnits.CurrentRow Is Nothing Then Return False
        Dim strId As String = CStr(dgvUnits.CurrentRow.Cells(Column5.Index).Value)
        If strId Is Nothing OrElse strId.IndexOf("/") = -1 Then Return False
        id.num_ = GetIdFromString(strId, True)
        id.creator_ = GetIdFromString(strId, False)
        Return True
    End Function

    ''' <summary>Opens the dialog of the unit in the selected row.</summary>
    Private Sub OpenSelectedUnit()
        Dim id As VU_ID
        If Not GetSelectedUnitId(id) Then Exit Sub
        Dim Nr As Integer = GetSquadNr(id)
        If Nr <> -1 Then
            Dim frm As New fclsSquadron With {.SquadNr = Nr, .OffMapAbList = OffMapAbList, .classTableEntries = classTableEntries, _
                                              .UnitDataEntries = UnitDataEntries, .WeaponDataEntries = WeaponDataEntries}
            frm.ShowDialog()
            frm.Dispose()
        End If
        Nr = GetBrigadeNr(id)
        If Nr <> -1 Then
            Dim frm As New fclsBrigade With {.BriNr = Nr, .EnableBattalion = True}
            frm.ShowDialog()
            frm.Dispose()
        End If
        Nr = GetBattalionNr(id)
        If Nr <> -1 Then
            Dim frm As New fclsBattalion With {.BatNr = Nr, .classTableEntries = classTableEntries, .UnitDataEntries = UnitDataEntries, _
                                               .VehicleDataEntries = VehicleDataEntries, .ObjectiveTable = ObjectiveTable, .BrigadeTable = BrigadeTable}
            frm.ShowDialog()
            frm.Dispose()
        End If
        Nr = GetTaskForceNr(id)
        If Nr <> -1 Then
            Dim frm As New fclsTaskForce With {.TaskforceNr = Nr, .ThisTaskforce = TaskForceTable(Nr), .classTableEntries = classTableEntries, _
                                               .UnitDataEntries = UnitDataEntries, .VehicleDataEntries = VehicleDataEntries}
            frm.ShowDialog()
            frm.Dispose()
        End If
        If GetFlightNr(id) <> -1 Then OpenFlight(GetFlightNr(id))
        If GetPackageNr(id) <> -1 Then OpenSelection()
        FillUnits()
    End Sub

    ''' <summary>Deletes the unit in the selected row (squadron, brigade, battalion or taskforce).</summary>
    Private Sub DeleteSelectedUnit()
        Dim id As VU_ID
        If Not GetSelectedUnitId(id) Then Exit Sub
        If MessageBox.Show("Are you sure you want to delete this unit?", "Warning", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        If GetSquadNr(id) <> -1 Then DeleteSquadron(GetSquadNr(id))
        If GetBrigadeNr(id) <> -1 Then DeleteBrigade(GetBrigadeNr(id))
        If GetBattalionNr(id) <> -1 Then DeleteBattalion(GetBattalionNr(id))
        If GetTaskForceNr(id) <> -1 Then DeleteTaskForce(GetTaskForceNr(id))
        If GetFlightNr(id) <> -1 Then DeleteFlight(GetFlightNr(id))
        FillUnits()
        Draw()
    End Sub

    ''' <summary>
    ''' Opens the advanced (flag) options of the unit in the selected row; they work on the unit's
    ''' record itself.
    ''' </summary>
    Private Sub btnAdvUnitOpt_Click(sender As Object, e As EventArgs) Handles btnAdvUnitOpt.Click
        Dim id As VU_ID
        If Not GetSelectedUnitId(id) Then Exit Sub
        Dim frm As Form = Nothing
        If GetBattalionNr(id) <> -1 Then frm = New fclsAdvBatOptions With {.BatNr = GetBattalionNr(id), .thisBattalion = BattalionTable(GetBattalionNr(id))}
        If GetTaskForceNr(id) <> -1 Then frm = New fclsAdvTFOptions With {.TfNr = GetTaskForceNr(id), .thisTaskF = TaskForceTable(GetTaskForceNr(id))}
        If GetFlightNr(id) <> -1 Then frm = New fclsAdvFltOptions With {.FltNr = GetFlightNr(id), .thisFlight = FlightTable(GetFlightNr(id))}
        If GetPackageNr(id) <> -1 Then frm = New fclsAdvPackOptions With {.FltNr = GetPackageNr(id), .thisPackage = PackageTable(GetPackageNr(id))}
        If frm Is Nothing Then Exit Sub
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then FillUnits()
        frm.Dispose()
    End Sub

    ''' <summary>View Unit error colors shows the colour legend (grpUnitColors) over the grid, or hides it again.</summary>
    Private Sub btnViewUnitColors_Click(sender As Object, e As EventArgs) Handles btnViewUnitColors.Click
        grpUnitColors.Visible = Not grpUnitColors.Visible
        grpUnitColors.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        OpenSelectedUnit()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        DeleteSelectedUnit()
    End Sub

    ''' <summary>
    ''' Clone Flight: clones the flight in the selected row into a new package (No) or into the
    ''' package picked in the dialog (Yes), with the dialog's callsign.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Dim id As VU_ID
        If Not GetSelectedUnitId(id) Then Exit Sub
        Dim Nr As Integer = GetFlightNr(id)
        If Nr = -1 Then Exit Sub
        Dim frm As New fclsCloneFlight
        frm.FlightTab(0) = FlightTable(Nr)
        Select Case frm.ShowDialog()
            Case Windows.Forms.DialogResult.No
                CloneFlight(Nr, -1, frm.Callsign_ID, frm.Callsign_Num)
            Case Windows.Forms.DialogResult.Yes
                If GetPackageNr(frm.MoveToPack) <> -1 Then
                    CloneFlight(Nr, GetPackageNr(frm.MoveToPack), frm.Callsign_ID, frm.Callsign_Num)
                End If
        End Select
        frm.Dispose()
        FillUnits()
    End Sub

    ''' <summary>A right click on a unit row selects it and opens the unit menu (Open, Delete, Clone Flight).</summary>
    Private Sub dgvUnits_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvUnits.MouseClick
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim Row As Integer = dgvUnits.HitTest(e.X, e.Y).RowIndex
        If Row = -1 Then Exit Sub
        dgvUnits.CurrentCell = dgvUnits.Rows(Row).Cells(Column5.Index)
        cmsUnits.Show(dgvUnits, e.Location)
    End Sub

    Private Sub dgvUnits_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvUnits.MouseDoubleClick
        If dgvUnits.HitTest(e.X, e.Y).RowIndex <> -1 Then OpenSelectedUnit()
    End Sub
#End Region

#Region "Add units"
    Private Sub btnAddSquadron_Click(sender As Object, e As EventArgs) Handles btnAddSquadron.Click
        Dim frm As New fclsAddSquadron With {.classTableEntries = classTableEntries, .UnitDataEntries = UnitDataEntries, _
                                             .VehicleDataEntries = VehicleDataEntries, .ObjectiveTable = ObjectiveTable, _
                                             .TaskForceTable = TaskForceTable, .OffMapAbList = OffMapAbList, _
                                             .YearOn = blnYearOn, .YearSelected = YearSelected}
        If ShowAddDialog(frm) = Windows.Forms.DialogResult.OK Then
            blnYearOn = frm.YearOn
            YearSelected = frm.YearSelected
            CreateSquadron(frm.Type, frm.Country, frm.SquadNameId, frm.SquadPatch, frm.Airbase, frm.X, frm.Y)
            SetUnitFilter("Squadrons")
            Draw()
        End If
        frm.Dispose()
    End Sub

    Private Sub btnAddBattalion_Click(sender As Object, e As EventArgs) Handles btnAddBattalion.Click
        Dim frm As New fclsAddBattalion With {.classTableEntries = classTableEntries, .UnitDataEntries = UnitDataEntries, _
                                              .VehicleDataEntries = VehicleDataEntries, .ObjectiveTable = ObjectiveTable, _
                                              .YearOn = blnYearOn, .YearSelected = YearSelected}
        AtSelectedObjective(frm)
        If ShowAddDialog(frm) = Windows.Forms.DialogResult.OK Then
            blnYearOn = frm.YearOn
            YearSelected = frm.YearSelected
            Dim Nr As Integer = CreateBattalion(frm.Type, frm.Country, CShort(frm.NameId), frm.Objective, frm.X, frm.Y, False)
            If Nr <> -1 Then
                BattalionTable(Nr).orders = CByte(frm.Orders)
                BattalionTable(Nr).division = CShort(frm.Division)
                BuildDivisionData()
            End If
            SetUnitFilter("Battalions")
            Draw()
        End If
        frm.Dispose()
    End Sub

    Private Sub btnAddBrigade_Click(sender As Object, e As EventArgs) Handles btnAddBrigade.Click
        ' The dialog creates the brigade and its battalions itself when OK is pressed.
        Dim frm As New fclsAddBrigade With {.YearOn = blnYearOn, .YearSelected = YearSelected}
        AtSelectedObjective(frm)
        If ShowAddDialog(frm) = Windows.Forms.DialogResult.OK Then
            blnYearOn = frm.YearOn
            YearSelected = frm.YearSelected
            BuildDivisionData()
            SetUnitFilter("Brigades")
            Draw()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Shows an add dialog. While it is open its own map takes the map clicks: the main window's
    ''' Deactivate, which clears MainMapFocused, does not come where no window manager runs.
    ''' </summary>
    Private Function ShowAddDialog(ByVal frm As Form) As DialogResult
        MainMapFocused = False
        ShowAddDialog = frm.ShowDialog()
        MainMapFocused = True
    End Function

    ''' <summary>
    ''' An add dialog opened from the objective menu starts at the objective picked there
    ''' (selObjective): its ByMap mode takes the objective, its owner and its place.
    ''' </summary>
    Private Sub AtSelectedObjective(ByVal frm As Object)
        If selObjective < 0 Or selObjective >= ObjectiveTable.Length Then Exit Sub
        frm.ByMap = 1
        frm.Objective = ObjectiveTable(selObjective).id
    End Sub

    Private Sub btnAddTaskforce_Click(sender As Object, e As EventArgs) Handles btnAddTaskforce.Click
        Dim frm As New fclsAddTaskforce With {.classTableEntries = classTableEntries, .UnitDataEntries = UnitDataEntries, _
                                              .VehicleDataEntries = VehicleDataEntries, .ObjectiveTable = ObjectiveTable, _
                                              .TaskForceTable = TaskForceTable, .YearOn = blnYearOn, .YearSelected = YearSelected, _
                                              .NameId = CInt(FreeTaskForceName(1))}
        If ShowAddDialog(frm) = Windows.Forms.DialogResult.OK Then
            blnYearOn = frm.YearOn
            YearSelected = frm.YearSelected
            CreateTaskForce(frm.Type, frm.Country, CShort(frm.NameId), frm.X, frm.Y)
            SetUnitFilter("Taskforces")
            Draw()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>Map tab LAND filter: add SAM batteries to the mission's objectives.</summary>
    Private Sub btnAddSAM_Click(sender As Object, e As EventArgs) Handles btnAddSAM.Click
        Dim frm As New fclsAddSamOrAAA With {.SetSam = True}
        frm.ShowDialog()
        frm.Dispose()
        FillUnits()
    End Sub

    ''' <summary>Map tab LAND filter: add AAA batteries to the mission's objectives.</summary>
    Private Sub btnAddAAA_Click(sender As Object, e As EventArgs) Handles btnAddAAA.Click
        Dim frm As New fclsAddSamOrAAA With {.SetSam = False}
        frm.ShowDialog()
        frm.Dispose()
        FillUnits()
    End Sub
#End Region

    ''' <summary>
    ''' True when the text is a number that CShort takes: within -32768..32767 once rounded. The unit
    ''' option dialogs keep a field's old value otherwise.
    ''' </summary>
    Friend Shared Function IsShortText(ByVal strText As String) As Boolean
        Return IsNumeric(strText) AndAlso Math.Round(CDbl(strText)) >= Short.MinValue AndAlso Math.Round(CDbl(strText)) <= Short.MaxValue
    End Function

End Class
End Namespace
