Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
''' <summary>
''' Battalion editor: shows battalion BatNr of fclsMain.BattalionTable and writes the changes back
''' on Apply. The caller passes the database and mission tables it reads.
''' </summary>
Partial Public Class fclsBattalion

    ''' <summary>
    ''' L supplies the name fixing, order strings and number suffixes used below.
    ''' </summary>
    Private L As New CampLib

    ''' <summary>
    ''' BatNr indexes fclsMain.BattalionTable, and Load checks its range before anything reads the
    ''' table.
    ''' </summary>
    Public Property BatNr As Integer
    ''' <summary>
    ''' These tables are read by LoadData and ShowType during Load, so the caller must set them
    ''' before showing the form.
    ''' </summary>
    Public Property classTableEntries As Falcon4EntityClassType()
    Public Property UnitDataEntries As UnitClassDataType()
    Public Property VehicleDataEntries As VehicleClassDataType()
    Public Property ObjectiveTable As Objective()
    Public Property BrigadeTable As Brigade()

    ''' <summary>Type (entity type) chosen with Change type, written on Apply.</summary>
    Private m_EntityType As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub fclsBattalion_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' An out-of-range BatNr closes the form before LoadData, so no table read uses a bad
        ' index.
        If BatNr < 0 Or BatNr >= fclsMain.BattalionTable.Length Then
            MessageBox.Show("Battalion not found...", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
            Exit Sub
        End If
        LoadData()
        ' The title shows the unit-table number found by the battalion's id, not BatNr.
        Text = "Battalion Unit Nr: " & fclsMain.GetUnitNrinUnitTable(fclsMain.BattalionTable(BatNr).id)
    End Sub

    ''' <summary>Shows the battalion's values.</summary>
    Private Sub LoadData()
        Dim Bat As Battalion = fclsMain.BattalionTable(BatNr)
        ' m_EntityType starts from the stored type, so Apply writes it back unchanged unless
        ' Change type picks another one.
        m_EntityType = Bat.entityType
        cboOwner.Items.Clear()
        For t As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboOwner.Items.Add(L.FixName(fclsMain.TeamTable(t).name))
        Next
        If Bat.owner < cboOwner.Items.Count Then cboOwner.SelectedIndex = Bat.owner
        cboOrders.Items.Clear()
        ' Orders 0 to 12 are listed, and selection is by text, so the stored order must match one
        ' of these strings to be selected.
        For t As Integer = 0 To 12
            cboOrders.Items.Add(L.OrdersString(t))
        Next
        cboOrders.SelectedItem = L.OrdersString(Bat.orders)
        txtNameId.Text = CStr(Bat.name_id)
        ShowType()
        ' A division outside the control's range leaves numDivision at its prior value, while the
        ' label still names the stored division.
        If Bat.division >= numDivision.Minimum And Bat.division <= numDivision.Maximum Then numDivision.Value = Bat.division
        lblDivisionVal.Text = fclsMain.GetDivisionName(Bat.division)
        txtRoster.Text = CStr(Bat.roster)
        txtX.Text = CStr(Bat.x)
        txtY.Text = CStr(Bat.y)

        ' Names starts empty, and each objective grows it by one slot through ReDim Preserve.
        Dim Names(-1) As String
        For i As Integer = 0 To ObjectiveTable.Length - 1
            ReDim Preserve Names(Names.Length)
            ' Every entry ends in " (num)", for example "Name (42)". The selection loop and
            ' GetIdFromString in Apply rely on that ending.
            Names(Names.Length - 1) = fclsMain.GetObjName(ObjectiveTable(i).id) & " (" & ObjectiveTable(i).id.num_ & ")"
        Next
        Array.Sort(Names)
        cboAobj.Items.Clear()
        ' The "No Objective (0)" item is added after sorting, so it stays first in the list.
        cboAobj.Items.Add("No Objective (0)")
        cboAobj.Items.AddRange(Names)
        For i As Integer = 0 To cboAobj.Items.Count - 1
            ' Only num_ is compared, and the first match wins, so an aobj num of 0 selects "No
            ' Objective (0)".
            If CStr(cboAobj.Items(i)).EndsWith("(" & Bat.aobj.num_ & ")") Then cboAobj.SelectedIndex = i : Exit For
        Next

        Dim BriNr As Integer = -1
        For i As Integer = 0 To BrigadeTable.Length - 1
            ' A match needs both num_ and creator_, and the loop does not exit, so the last match
            ' wins.
            If BrigadeTable(i).id.num_ = Bat.parent_id.num_ AndAlso BrigadeTable(i).id.creator_ = Bat.parent_id.creator_ Then BriNr = i
        Next
        If BriNr = -1 Then
            lblParent.Text = "Brigade: none"
        Else
            lblParent.Text = "Brigade: " & BrigadeTable(BriNr).name_id & L.GetNumExt(CInt(BrigadeTable(BriNr).name_id)) & " (" & Bat.parent_id.num_ & "/" & Bat.parent_id.creator_ & ")"
        End If
    End Sub

    ''' <summary>Name and type labels of the (possibly changed) type.</summary>
    Private Sub ShowType()
        ' A ClassNr outside the class table, or a dataType outside UnitDataEntries, leaves
        ' TypeName empty.
        Dim ClassNr As Integer = m_EntityType - ENTITY_TYPE_OFFSET
        Dim TypeName As String = ""
        If ClassNr >= 0 And ClassNr < classTableEntries.Length Then
            Dim DataNr As Integer = classTableEntries(ClassNr).dataType
            If DataNr >= 0 And DataNr < UnitDataEntries.Length Then TypeName = L.FixName(New String(UnitDataEntries(DataNr).Name))
        End If
        lblType.Text = "Type: " & fclsMain.GetBatVehName(ClassNr) & " " & TypeName & " (CT: " & ClassNr & ")"
        ' The name label reads the text box, so edits to it show only when ShowType runs again.
        lblName.Text = txtNameId.Text & " " & TypeName
    End Sub

    Private Sub numDivision_ValueChanged(sender As Object, e As EventArgs) Handles numDivision.ValueChanged
        lblDivisionVal.Text = fclsMain.GetDivisionName(CInt(numDivision.Value))
    End Sub

    Private Sub btnChangeType_Click(sender As Object, e As EventArgs) Handles btnChangeType.Click
        ' The current year filter is passed in and copied back on OK, so the main form keeps
        ' whatever the dialog chose.
        Dim frm As New fclsChangeBattalion With {.ChangeWhat = 0, .OwnerNr = cboOwner.SelectedIndex, .classTableEntries = classTableEntries, _
                                                 .UnitDataEntries = UnitDataEntries, .VehicleDataEntries = VehicleDataEntries, _
                                                 .YearOn = fclsMain.blnYearOn, .YearSelected = fclsMain.YearSelected}
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fclsMain.blnYearOn = frm.YearOn
            fclsMain.YearSelected = frm.YearSelected
            ' CT is a class index, and adding the offset gives the entity type. It is kept only in
            ' m_EntityType until Apply.
            m_EntityType = frm.CT + ENTITY_TYPE_OFFSET
            ' The roster is reset to the new type's maximum, but only in the box, and it is
            ' written on Apply.
            txtRoster.Text = CStr(fclsMain.MaxRoster(frm.CT))
            ShowType()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()
    End Sub

    ''' <summary>The flag options work on the battalion's record itself.</summary>
    Private Sub btnAdvOptions_Click(sender As Object, e As EventArgs) Handles btnAdvOptions.Click
        Dim frm As New fclsAdvBatOptions With {.BatNr = BatNr, .thisBattalion = fclsMain.BattalionTable(BatNr)}
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>Shows the battalion's waypoint chosen in numWpt (1 is the first).</summary>
    Private Sub btnWaypoint_Click(sender As Object, e As EventArgs) Handles btnWaypoint.Click
        ' numWpt counts from 1, so a value of 3 opens waypoint index 2.
        Dim Wpt As Integer = CInt(numWpt.Value) - 1
        If Wpt >= fclsMain.BattalionTable(BatNr).waypoints.Length Then
            MessageBox.Show("The Battalion has " & fclsMain.BattalionTable(BatNr).waypoints.Length & " waypoints.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm As New fclsWaypointsGnd With {.BattalionNr = BatNr, .Wpt = Wpt}
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this Battalion?", "Warning", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            fclsMain.DeleteBattalion(BatNr)
            fclsMain.BuildDivisionData()
            fclsMain.FillUnits()
            ' Setting DialogResult closes this modal form, and an OK result is what makes the
            ' brigade dialog refresh its grids.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>Writes the boxes into the battalion's record and refreshes the Units grid.</summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim Bat As Battalion = fclsMain.BattalionTable(BatNr)
        Bat.entityType = m_EntityType
        ' Non-numeric boxes leave the stored values unchanged.
        If IsNumeric(txtNameId.Text) Then Bat.name_id = CShort(txtNameId.Text)
        If cboOwner.SelectedIndex <> -1 Then Bat.owner = CByte(cboOwner.SelectedIndex)
        If cboOrders.SelectedIndex <> -1 Then Bat.orders = CByte(L.OrdersInteger(cboOrders.Text))
        ' The division is written on every Apply.
        Bat.division = CShort(numDivision.Value)
        If IsNumeric(txtRoster.Text) Then Bat.roster = CInt(txtRoster.Text)
        If IsNumeric(txtX.Text) Then Bat.x = CShort(txtX.Text)
        If IsNumeric(txtY.Text) Then Bat.y = CShort(txtY.Text)
        Dim AObj As VU_ID
        ' The objective number is taken from the "(num)" ending of the selected item. AObj is a
        ' fresh value, so creator_ keeps its default.
        AObj.num_ = fclsMain.GetIdFromString(CStr(cboAobj.SelectedItem), True)
        Bat.aobj = AObj
        Dim UnitNr As Integer = fclsMain.GetUnitNrinUnitTable(Bat.id)
        ' The edited record is also copied into the UnitTable entry with the same id, so the Units
        ' grid shows it. The result -1 means there is no such entry.
        If UnitNr <> -1 Then fclsMain.UnitTable(UnitNr) = Bat
        ' Division data is rebuilt before the grid is refilled.
        fclsMain.BuildDivisionData()
        fclsMain.FillUnits()
    End Sub

End Class
End Namespace
