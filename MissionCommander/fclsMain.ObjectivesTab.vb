Imports System.IO
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Objective type 1 is an airbase and 2 an airstrip (class byte VU_TYPE of the class table).
    ''' </summary>
    Private Const OBJ_TYPE_AIRBASE As Integer = 1
    Private Const OBJ_TYPE_AIRSTRIP As Integer = 2

    ''' <summary>
    ''' Bits of an objective's obj_flags.
    ''' </summary>
    Public Const OBJ_FRONTLINE As UInteger = &H1UI
    Public Const OBJ_SECONDLINE As UInteger = &H2UI
    Public Const OBJ_THIRDLINE As UInteger = &H4UI
    Public Const OBJ_B3 As UInteger = &H8UI
    Public Const OBJ_JAMMED As UInteger = &H10UI
    Public Const OBJ_BEACH As UInteger = &H20UI
    Public Const OBJ_B1 As UInteger = &H40UI
    Public Const OBJ_B2 As UInteger = &H80UI
    Public Const OBJ_MANUAL_SET As UInteger = &H100UI
    Public Const OBJ_MOUNTAIN_SITE As UInteger = &H200UI
    Public Const OBJ_COMMANDO_SITE As UInteger = &H400UI
    Public Const OBJ_FLAT_SITE As UInteger = &H800UI
    Public Const OBJ_MARSH_SITE As UInteger = &H1000UI
    Public Const OBJ_AMBUSH_SITE As UInteger = &H2000UI
    Public Const OBJ_BORDER_SITE As UInteger = &H4000UI
    Public Const OBJ_GCI As UInteger = &H8000UI
    Public Const OBJ_NCTR As UInteger = &H10000UI
    Public Const OBJ_ARTILLERY_SITE As UInteger = &H20000UI
    Public Const OBJ_SAM_SITE As UInteger = &H40000UI
    Public Const OBJ_RADAR_SITE As UInteger = &H80000UI
    Public Const OBJ_ABANDONED As UInteger = &H100000UI
    Public Const OBJ_NEED_REPAIR As UInteger = &H200000UI
    Public Const OBJ_EMPTY2 As UInteger = &H400000UI
    Public Const OBJ_ENGINEERS_ASSIGNED As UInteger = &H800000UI

    ''' <summary>
    ''' Bits of an entity's baseFlags.
    ''' </summary>
    Public Const BASE_EMITTING As Integer = &H1
    Public Const BASE_CHECKED As Integer = &H2
    Public Const BASE_AWAKE As Integer = &H4
    Public Const BASE_IN_PACKAGE As Integer = &H8
    Public Const BASE_HAS_DELTA As Integer = &H10
    Public Const BASE_IN_SIM_LIST As Integer = &H20
    Public Const BASE_INTEREST As Integer = &H40
    Public Const BASE_RESERVED_ONLY As Integer = &H80
    Public Const BASE_AGGREGATE As Integer = &H100
    Public Const BASE_HAS_TACAN As Integer = &H200
    Public Const BASE_JAMMED As Integer = &H400

    Private blnFillingObjectives As Boolean

#Region "Objectives tab"

    ''' <summary>
    ''' Class table entry of objective ObjNr (its entityType less ENTITY_TYPE_OFFSET), -1 when it is
    ''' outside the class table.
    ''' </summary>
    Private Function ObjClassEntry(ByVal ObjNr As Integer) As Integer
        Dim Ct As Integer = ObjectiveTable(ObjNr).entityType - ENTITY_TYPE_OFFSET
        If Ct < 0 Or Ct >= classTableEntries.Length Then Return -1
        Return Ct
    End Function

    ''' <summary>
    ''' Type name of objective ObjNr as the class table gives it.
    ''' </summary>
    Private Function ObjTypeName(ByVal ObjNr As Integer) As String
        Dim Ct As Integer = ObjClassEntry(ObjNr)
        If Ct = -1 Then Return ""
        Return L.TypeToString(classTableEntries(Ct).vuClassData.classInfo_(VU_DOMAIN), classTableEntries(Ct).vuClassData.classInfo_(VU_CLASS),
                              classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE))
    End Function

    ''' <summary>
    ''' Refills the Objectives tab (type list and grid), the Objective Delta and the Persistant
    ''' Object grids from the mission tables.
    ''' </summary>
    Public Sub ReadObjectives()
        blnFillingObjectives = True
        Dim strType As String = CStr(cboObjType.SelectedItem)
        cboObjType.Items.Clear()
        cboObjType.Items.Add("All")
        For i As Integer = 0 To ObjectiveTable.Length - 1
            Dim strName As String = ObjTypeName(i)
            If strName <> "" AndAlso Not cboObjType.Items.Contains(strName) Then cboObjType.Items.Add(strName)
        Next
        If strType <> "" AndAlso cboObjType.Items.Contains(strType) Then
            cboObjType.SelectedItem = strType
        Else
            cboObjType.SelectedIndex = 0
        End If
        blnFillingObjectives = False
        FillObjectives()
        FillObjDeltas()
        FillPersistant()
    End Sub

    ''' <summary>
    ''' True when objective ObjNr passes the type filter. With Include airstrips ticked, the
    ''' airbase type takes the airstrips too.
    ''' </summary>
    Private Function ObjTypeShown(ByVal ObjNr As Integer) As Boolean
        If cboObjType.SelectedIndex <= 0 Then Return True
        Dim strType As String = CStr(cboObjType.SelectedItem)
        If ObjTypeName(ObjNr) = strType Then Return True
        If chbIncludeHighway.Checked Then
            Dim Ct As Integer = ObjClassEntry(ObjNr)
            If Ct <> -1 AndAlso classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE) = OBJ_TYPE_AIRSTRIP Then
                For i As Integer = 0 To ObjectiveTable.Length - 1
                    Dim CtBase As Integer = ObjClassEntry(i)
                    If CtBase <> -1 AndAlso classTableEntries(CtBase).vuClassData.classInfo_(VU_TYPE) = OBJ_TYPE_AIRBASE Then
                        Return ObjTypeName(i) = strType
                    End If
                Next
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Fills the objectives grid with the objectives of the chosen type, and cboObjectives with
    ''' their names to jump to a row.
    ''' </summary>
    Private Sub FillObjectives()
        blnFillingObjectives = True
        objC.FALCON_ORIGIN_LAT = FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = FALCON_ORIGIN_LONG
        objC.CampW = CampW
        objC.CampH = CampH
        objC.EnableNewTerrain = g_bEnableNewTerrain
        objC.TransverseMercatorMeta = TransverseMercatorMeta
        dgvObjectives.Rows.Clear()
        cboObjectives.Items.Clear()
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If Not ObjTypeShown(i) Then Continue For
            Dim Obj As Objective = ObjectiveTable(i)
            Dim Result As String = objC.FeetToCoordsBoth((Obj.y + 0.5) * P.KM_TO_FT, (Obj.x + 0.5) * P.KM_TO_FT)
            Dim strName As String = GetObjName(Obj.id)
            dgvObjectives.Rows.Add(New Object() {strName, i, ObjTypeName(i), Obj.id.num_, Obj.campId, objC.GetNorthDeg(Result), objC.GetEastDeg(Result),
                                   Obj.x, Obj.y, Obj.z, GetTeamName(GetObjCurrentOwner(Obj.id)), Obj.supply, Obj.fuel, Obj.losses, Obj.priority,
                                   GetTeamName(Obj.first_owner), (Obj.obj_flags And OBJ_SAM_SITE) <> 0, (Obj.obj_flags And OBJ_RADAR_SITE) <> 0,
                                   Obj.links, CheckForObjDelta(Obj.id) <> -1, Obj.obj_flags, (Obj.obj_flags And OBJ_FRONTLINE) <> 0,
                                   (Obj.obj_flags And OBJ_SECONDLINE) <> 0, (Obj.obj_flags And OBJ_THIRDLINE) <> 0, Obj.nameId, Obj.parent.num_})
            cboObjectives.Items.Add(strName & " (" & Obj.id.num_ & ")")
        Next
        lblObjVisible.Text = dgvObjectives.Rows.Count & " / " & ObjectiveTable.Length
        blnFillingObjectives = False
    End Sub

    ''' <summary>
    ''' Index in ObjectiveTable of the selected row of the objectives grid, -1 if none.
    ''' </summary>
    Private Function SelectedObjRow() As Integer
        If dgvObjectives.CurrentRow Is Nothing Then Return -1
        Return CInt(dgvObjectives.CurrentRow.Cells(1).Value)
    End Function

    Private Sub cboObjType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboObjType.SelectedIndexChanged
        If blnFillingObjectives Then Exit Sub
        FillObjectives()
    End Sub

    Private Sub chbIncludeHighway_CheckedChanged(sender As Object, e As EventArgs) Handles chbIncludeHighway.CheckedChanged
        If blnFillingObjectives Then Exit Sub
        FillObjectives()
    End Sub

    ''' <summary>
    ''' Picking a name selects its row in the grid; items and rows are in the same order.
    ''' </summary>
    Private Sub cboObjectives_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboObjectives.SelectedIndexChanged
        If blnFillingObjectives Or cboObjectives.SelectedIndex < 0 Then Exit Sub
        Dim intRow As Integer = cboObjectives.SelectedIndex
        dgvObjectives.ClearSelection()
        dgvObjectives.CurrentCell = dgvObjectives(0, intRow)
        dgvObjectives.Rows(intRow).Selected = True
        selObjective = CInt(dgvObjectives(1, intRow).Value)
    End Sub

    ''' <summary>
    ''' Add Thousand and Remove Thousand shift the CampId of every objective by 1000; Remove leaves
    ''' the CampIds below 1000 as they are.
    ''' </summary>
    Private Sub btnAddthousand_Click(sender As Object, e As EventArgs) Handles btnAddthousand.Click
        ShiftCampIds(1000)
    End Sub

    Private Sub btnRemoveThousand_Click(sender As Object, e As EventArgs) Handles btnRemoveThousand.Click
        ShiftCampIds(-1000)
    End Sub

    Public Sub ShiftCampIds(ByVal Shift As Integer)
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).campId + Shift >= 0 AndAlso ObjectiveTable(i).campId + Shift <= Short.MaxValue Then
                ObjectiveTable(i).campId = CShort(ObjectiveTable(i).campId + Shift)
            End If
        Next
        FillObjectives()
    End Sub

    ''' <summary>
    ''' Advanced Options shows the tab's advanced tools (Add and Remove Thousand, Create all Apt
    ''' Charts, Use TacEdit Naming) and enables Check for Free CampId and Repair All Objectives; a
    ''' second click hides and disables them again.
    ''' </summary>
    Private Sub btnAdvObjOpt_Click(sender As Object, e As EventArgs) Handles btnAdvObjOpt.Click
        Dim blnShow As Boolean = Not btnAddthousand.Visible
        For Each c As Control In New Control() {btnAddthousand, btnRemoveThousand, btnCreateAptCharts, chbTacEditNaming}
            c.Visible = blnShow
        Next
        btnFreeCampId.Enabled = blnShow
        btnRepairAllObj.Enabled = blnShow
    End Sub

    ''' <summary>
    ''' Objective Quick Settings: the area dialog over the whole theater, so its owner, priority,
    ''' fuel, supply, losses and repair settings go to every objective the map shows.
    ''' </summary>
    Private Sub btnObjQuickSettings_Click(sender As Object, e As EventArgs) Handles btnObjQuickSettings.Click
        Dim frm As New fclsSelArea
        frm.EndX = CampaignTable(0).TheaterSizeX
        frm.EndY = CampaignTable(0).TheaterSizeY
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Up, Down, Top and Bottom move the objective of the selected row in ObjectiveTable, the order
    ''' in which the objectives are listed and saved; its row stays selected.
    ''' </summary>
    Private Sub btnObjMove_Click(sender As Object, e As EventArgs) Handles btnObjUp.Click, btnObjDown.Click, btnObjTop.Click, btnObjBottom.Click
        Dim intObj As Integer = SelectedObjRow()
        If intObj = -1 Then Exit Sub
        Dim intTo As Integer = 0
        If sender Is btnObjUp Then intTo = intObj - 1
        If sender Is btnObjDown Then intTo = intObj + 1
        If sender Is btnObjBottom Then intTo = ObjectiveTable.Length - 1
        intTo = MoveObjective(intObj, intTo)
        FillObjectives()
        For Each Row As DataGridViewRow In dgvObjectives.Rows
            If CInt(Row.Cells(1).Value) = intTo Then
                dgvObjectives.CurrentCell = Row.Cells(0)
                Row.Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves objective ObjNr to place NewNr of ObjectiveTable (kept inside the table) and returns
    ''' its new place; the objectives between move up or down by one.
    ''' </summary>
    Public Function MoveObjective(ByVal ObjNr As Integer, ByVal NewNr As Integer) As Integer
        NewNr = MoveEntry(ObjectiveTable, ObjNr, NewNr - ObjNr)
        If NewNr = -1 Then NewNr = ObjNr
        selObjective = NewNr
        Return NewNr
    End Function

    ''' <summary>
    ''' Check for Free CampId: the lowest CampId from 1 up that no objective uses, shown in the
    ''' status bar and in a message with the first one after the highest.
    ''' </summary>
    Private Sub btnFreeCampId_Click(sender As Object, e As EventArgs) Handles btnFreeCampId.Click
        Dim Used As New HashSet(Of Integer)(ObjectiveTable.Select(Function(o) CInt(o.campId)))
        Dim intFree As Integer = 1
        Do While Used.Contains(intFree)
            intFree += 1
        Loop
        Dim intNext As Integer = If(Used.Count = 0, 1, Used.Max() + 1)
        lblCampIdCheck.Text = "Free CampId: " & intFree
        MessageBox.Show("Lowest free CampId: " & intFree & vbCrLf & "Next CampId after the highest: " & intNext, "Check for Free CampId", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnRepairAllObj_Click(sender As Object, e As EventArgs) Handles btnRepairAllObj.Click
        Dim intRepaired As Integer = RepairAllObjectives()
        ReadObjectives()
        Draw()
        MessageBox.Show(intRepaired & " damaged or destroyed features repaired.", "Repair All Objectives", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Sets every damaged or destroyed feature of the objectives and of their delta records to
    ''' repaired and returns how many it set.
    ''' </summary>
    Public Function RepairAllObjectives() As Integer
        Dim intRepaired As Integer = 0
        For i As Integer = 0 To ObjectiveTable.Length - 1
            intRepaired += RepairStatus(ObjectiveTable(i).fStatus)
        Next
        For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
            intRepaired += RepairStatus(ObjectiveDeltaTable(i).fStatus)
        Next
        Return intRepaired
    End Function

    ''' <summary>
    ''' Repairs the damaged or destroyed features of one fStatus in place (one byte a feature from
    ''' file version 107, else four to a byte, two bits each) and returns how many.
    ''' </summary>
    Private Function RepairStatus(ByVal Status() As Byte) As Integer
        If Status Is Nothing Then Return 0
        Dim intRepaired As Integer = 0
        Dim intSlots As Integer = If(intFileVer >= 107, 1, 4)
        For b As Integer = 0 To Status.Length - 1
            For Slot As Integer = 0 To intSlots - 1
                Dim Shift As Integer = Slot * 2
                Dim Value As Integer = If(intSlots = 1, Status(b), (Status(b) >> Shift) And 3)
                If Value = FEATURE_DAMAGED Or Value = FEATURE_DESTROYED Then
                    Status(b) = CByte((Status(b) And Not (3 << Shift)) Or (FEATURE_REPAIRED << Shift))
                    intRepaired += 1
                End If
            Next
        Next
        Return intRepaired
    End Function

    Private Sub btnDeleteAllObj_Click(sender As Object, e As EventArgs) Handles btnDeleteAllObj.Click
        If MessageBox.Show("Delete all Objectives?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ObjectiveTable = New Objective() {}
        ObjectiveDeltaTable = New ObjectiveDeltas() {}
        ReadObjectives()
        Draw()
    End Sub

    Private Sub btnAddObj_Click(sender As Object, e As EventArgs) Handles btnAddObj.Click
        Dim frmObj As New fclsObjective
        frmObj.AddObj = True
        frmObj.SetX = CurPos.X
        frmObj.SetY = CurPos.Y
        If frmObj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ReadObjectives()
            Draw()
        End If
    End Sub

    Private Sub btnDeleteObj_Click(sender As Object, e As EventArgs) Handles btnDeleteObj.Click
        Dim intObj As Integer = SelectedObjRow()
        If intObj = -1 Then Exit Sub
        If MessageBox.Show("Delete Objective " & GetObjName(ObjectiveTable(intObj).id) & "?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        DeleteObjective(intObj)
        ReadObjectives()
        Draw()
    End Sub

    ''' <summary>
    ''' Removes objective ObjNr, its delta record and the links of the other objectives to it.
    ''' </summary>
    Public Sub DeleteObjective(ByVal ObjNr As Integer)
        Dim id As F4Structs.VU_ID = ObjectiveTable(ObjNr).id
        Dim intDelta As Integer = CheckForObjDelta(id)
        If intDelta <> -1 Then DeleteObjDelta(intDelta)
        RemoveAt(ObjectiveTable, ObjNr)
        For i As Integer = 0 To ObjectiveTable.Length - 1
            RemoveObjLinks(i, id.num_)
        Next
        If selObjective >= ObjectiveTable.Length Then selObjective = -1
    End Sub

    Private Sub dgvObjectives_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvObjectives.MouseClick
        Dim Info As DataGridView.HitTestInfo = dgvObjectives.HitTest(e.X, e.Y)
        If Info.Type <> DataGridViewHitTestType.Cell Then Exit Sub
        dgvObjectives.ClearSelection()
        dgvObjectives.CurrentCell = dgvObjectives(0, Info.RowIndex)
        dgvObjectives.Rows(Info.RowIndex).Selected = True
        selObjective = SelectedObjRow()
        If e.Button = Windows.Forms.MouseButtons.Right Then cmsObj.Show(MousePosition)
    End Sub

    Private Sub dgvObjectives_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvObjectives.MouseDoubleClick
        Dim intObj As Integer = SelectedObjRow()
        If intObj = -1 Then Exit Sub
        OpenObjective(intObj)
        ReadObjectives()
    End Sub

    ''' <summary>
    ''' The objective menu acts on selObjective, the objective picked in the grid or on the map.
    ''' </summary>
    Private Sub cmsObj_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsObj.ItemClicked
        cmsObj.Hide()
        If selObjective < 0 Or selObjective >= ObjectiveTable.Length Then Exit Sub
        If e.ClickedItem Is OpenObj Then
            OpenObjective(selObjective)
            ReadObjectives()
        ElseIf e.ClickedItem Is DeleteObj Then
            DeleteObjective(selObjective)
            ReadObjectives()
            Draw()
        ElseIf e.ClickedItem Is OwnerObj Then
            ChangeObjOwner(selObjective)
        ElseIf e.ClickedItem Is AddBattalionToolStripMenuItem Then
            btnAddBattalion_Click(btnAddBattalion, EventArgs.Empty)
        ElseIf e.ClickedItem Is AddBrigadeToolStripMenuItem Then
            btnAddBrigade_Click(btnAddBrigade, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Change Owner: a scenario takes both owners in the objective itself; other files keep the
    ''' first owner and take the current owner in the objective's delta record.
    ''' </summary>
    Private Sub ChangeObjOwner(ByVal ObjNr As Integer)
        Dim frm As New fclsChangeOwner
        frm.FirstOwner = ObjectiveTable(ObjNr).first_owner
        frm.CurrentOwner = GetObjCurrentOwner(ObjectiveTable(ObjNr).id)
        If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        SetObjOwner(ObjNr, frm.CurrentOwner, frm.FirstOwner)
        CleanObjDeltas()
        ReadObjectives()
        Draw()
    End Sub

    ''' <summary>
    ''' Sets the current owner (and in a scenario the first owner) of objective ObjNr; -1 leaves an
    ''' owner as it is. Outside a scenario an objective with another owner gets a delta record
    ''' that carries the new owner.
    ''' </summary>
    Public Sub SetObjOwner(ByVal ObjNr As Integer, ByVal Owner As Integer, ByVal FirstOwner As Integer)
        If IsScenario Then
            If Owner >= 0 Then ObjectiveTable(ObjNr).owner = CByte(Owner)
            If FirstOwner >= 0 Then ObjectiveTable(ObjNr).first_owner = CByte(FirstOwner)
        ElseIf Owner >= 0 Then
            Dim p As Integer = CheckForObjDelta(ObjectiveTable(ObjNr).id)
            If p = -1 And ObjectiveTable(ObjNr).owner <> Owner Then p = CreateObjDelta(ObjectiveTable(ObjNr).id)
            If p <> -1 Then ObjectiveDeltaTable(p).owner = CByte(Owner)
        End If
    End Sub

    ''' <summary>
    ''' Adv Obj Options (the Map tab's objectives panel, beside the link controls): the force/deny
    ''' link list, which needs objectives to pick from. A list file not yet named starts in the
    ''' campaign folder. The list and file the dialog leaves are the program's; Save writes the list
    ''' to that file with the mission.
    ''' </summary>
    Private Sub btnAdvObjOptions_Click(sender As Object, e As EventArgs) Handles btnAdvObjOptions.Click
        If ObjectiveTable.Length = 0 Then Exit Sub
        Dim frm As New fclsLinkList
        frm.ForceDenyFile = If(ForceDenyFile <> "", ForceDenyFile, campaigndir & "")
        frm.ForceDenyList = CType(arrForceDenyLink.Clone(), ForceDenyLink())
        frm.ShowDialog(Me)
        arrForceDenyLink = frm.ForceDenyList
        If frm.ForceDenyFile <> campaigndir & "" Then ForceDenyFile = frm.ForceDenyFile
        MarkForceDenyForSave = True
    End Sub

#End Region

#Region "Selected map area"

    ''' <summary>
    ''' Opens the area dialog for the selection box of the map.
    ''' </summary>
    Public Sub EditSelArea()
        Dim frm As New fclsSelArea
        frm.StartX = BoxstartX
        frm.StartY = BoxStartY
        frm.EndX = BoxEndX
        frm.EndY = BoxEndY
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Indexes of the objectives inside the box LowX..HighX, LowY..HighY (theater km, edges
    ''' included) that the map's filter shows, carrier objectives left out.
    ''' </summary>
    Public Function ObjectivesInArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer) As List(Of Integer)
        Dim Found As New List(Of Integer)
        For i As Integer = 0 To ObjectiveTable.Length - 1
            If ObjectiveTable(i).x >= LowX And ObjectiveTable(i).x <= HighX And ObjectiveTable(i).y >= LowY And ObjectiveTable(i).y <= HighY Then
                If ObjectiveOnMap(i) AndAlso Not IsCarrierObjective(i) Then Found.Add(i)
            End If
        Next
        Return Found
    End Function

    Public Sub DeleteObjSelArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer)
        Dim Found As List(Of Integer) = ObjectivesInArea(LowX, LowY, HighX, HighY)
        For i As Integer = Found.Count - 1 To 0 Step -1
            DeleteObjective(Found(i))
        Next
        ReadObjectives()
    End Sub

    Public Sub SetOwnerSelArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer, ByVal Owner As Integer, ByVal FirstOwner As Integer)
        For Each i As Integer In ObjectivesInArea(LowX, LowY, HighX, HighY)
            SetObjOwner(i, Owner, FirstOwner)
        Next
        CleanObjDeltas()
        ReadObjectives()
    End Sub

    Public Sub SetPrioSelArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer, ByVal Priority As Integer)
        For Each i As Integer In ObjectivesInArea(LowX, LowY, HighX, HighY)
            ObjectiveTable(i).priority = CByte(Priority)
        Next
        ReadObjectives()
    End Sub

    ''' <summary>
    ''' Fuel, supply, losses and last repair are set in the objective and in its delta record when it
    ''' has one, since the delta's values are the ones a running campaign reads. A value beyond what
    ''' the field holds (a byte; no negative last repair) is cut to its limit.
    ''' </summary>
    Public Sub SetFuelSelArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer, ByVal Fuel As Integer)
        For Each i As Integer In ObjectivesInArea(LowX, LowY, HighX, HighY)
            ObjectiveTable(i).fuel = CByte(Math.Max(0, Math.Min(255, Fuel)))
            Dim p As Integer = CheckForObjDelta(ObjectiveTable(i).id)
            If p <> -1 Then ObjectiveDeltaTable(p).fuel = ObjectiveTable(i).fuel
        Next
        ReadObjectives()
    End Sub

    Public Sub SetSupplySelArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer, ByVal Supply As Integer)
        For Each i As Integer In ObjectivesInArea(LowX, LowY, HighX, HighY)
            ObjectiveTable(i).supply = CByte(Math.Max(0, Math.Min(255, Supply)))
            Dim p As Integer = CheckForObjDelta(ObjectiveTable(i).id)
            If p <> -1 Then ObjectiveDeltaTable(p).supply = ObjectiveTable(i).supply
        Next
        ReadObjectives()
    End Sub

    Public Sub SetLossesSelArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer, ByVal Losses As Integer)
        For Each i As Integer In ObjectivesInArea(LowX, LowY, HighX, HighY)
            ObjectiveTable(i).losses = CByte(Math.Max(0, Math.Min(255, Losses)))
            Dim p As Integer = CheckForObjDelta(ObjectiveTable(i).id)
            If p <> -1 Then ObjectiveDeltaTable(p).losses = ObjectiveTable(i).losses
        Next
        ReadObjectives()
    End Sub

    Public Sub SetLastRepairSelArea(ByVal LowX As Integer, ByVal LowY As Integer, ByVal HighX As Integer, ByVal HighY As Integer, ByVal LastRepair As Integer)
        For Each i As Integer In ObjectivesInArea(LowX, LowY, HighX, HighY)
            ObjectiveTable(i).last_repair = CUInt(Math.Max(0, LastRepair))
            Dim p As Integer = CheckForObjDelta(ObjectiveTable(i).id)
            If p <> -1 Then ObjectiveDeltaTable(p).last_repair = ObjectiveTable(i).last_repair
        Next
        ReadObjectives()
    End Sub

#End Region

#Region "Links and features"

    ''' <summary>
    ''' Travel speed in km/h of each movement type as the link dialog numbers them: 0 static,
    ''' 1 foot, 2 wheeled, 3 tracked, 4 low air, 5 air, 6 naval, 7 rail.
    ''' </summary>
    Private ReadOnly MoveSpeed() As Integer = {0, 5, 50, 30, 150, 500, 30, 60}

    ''' <summary>
    ''' Link cost between two objectives Dist km apart for movement type MoveType: the minutes the
    ''' move takes, at least 1 and at most 254. A static unit never moves: 255, no link.
    ''' </summary>
    Public Function GetCost(ByVal Dist As Integer, ByVal MoveType As Integer) As Integer
        If MoveType <= 0 Or MoveType >= MoveSpeed.Length Then Return 255
        Dim Cost As Integer = CInt(Math.Ceiling(Dist * 60.0 / MoveSpeed(MoveType)))
        Return Math.Max(1, Math.Min(254, Cost))
    End Function

    ''' <summary>
    ''' Reads ProgramPath\FedInfo.txt into FeatureInfoTable, one entry per feature class of the
    ''' database. Each line is "feature class index;ignore (0/1);R,G,B"; lines starting with ' are
    ''' comments. Classes the file does not name are drawn, in the facing's colour.
    ''' </summary>
    Public Sub ReadFedInfo()
        ReDim FeatureInfoTable(FeatureDataEntries.Length - 1)
        For i As Integer = 0 To FeatureInfoTable.Length - 1
            FeatureInfoTable(i).Color = New Char() {}
        Next
        Dim strFile As String = ProgramPath & "\FedInfo.txt"
        If Not File.Exists(strFile) Then Exit Sub
        For Each strLine As String In File.ReadAllLines(strFile)
            If strLine.Trim() = "" OrElse strLine.StartsWith("'") Then Continue For
            Dim strParts() As String = strLine.Split(";"c)
            If strParts.Length < 2 OrElse Not IsNumeric(strParts(0)) Then Continue For
            Dim intNr As Integer = CInt(strParts(0))
            If intNr < 0 Or intNr >= FeatureInfoTable.Length Then Continue For
            If IsNumeric(strParts(1)) Then FeatureInfoTable(intNr).Ignore = CInt(strParts(1))
            If strParts.Length > 2 Then FeatureInfoTable(intNr).Color = strParts(2).Trim().ToCharArray()
        Next
    End Sub

#End Region

End Class
End Namespace
