Imports System.IO
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Display info of one feature class for the FED view, indexed like FeatureDataEntries: Ignore 1
    ''' hides the feature unless Draw Everything is on, Color is "R,G,B" (empty for none).
    ''' </summary>
    Public Structure FeatureInfo
        Public Ignore As Integer
        Public Color As Char()
    End Structure

    Public FeatureInfoTable(-1) As FeatureInfo

    ''' <summary>
    ''' Feature damage states as stored in fStatus.
    ''' </summary>
    Public Const FEATURE_NO_DAMAGE As Integer = 0
    Public Const FEATURE_REPAIRED As Integer = 1
    Public Const FEATURE_DAMAGED As Integer = 2
    Public Const FEATURE_DESTROYED As Integer = 3

#Region "Objective deltas"

    ''' <summary>
    ''' Index of the delta record of the objective id in ObjectiveDeltaTable, -1 if it has none.
    ''' Like the other look-ups by id, only num_ is compared.
    ''' </summary>
    Public Function CheckForObjDelta(ByVal id As F4Structs.VU_ID) As Integer
        For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
            If ObjectiveDeltaTable(i).id.num_ = id.num_ Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Adds a delta record for the objective id, started from the objective's own values, and
    ''' returns its index. An objective that already has one keeps it and gets its index; an
    ''' unknown id gives -1.
    ''' </summary>
    Public Function CreateObjDelta(ByVal id As F4Structs.VU_ID) As Integer
        Dim intDelta As Integer = CheckForObjDelta(id)
        If intDelta <> -1 Then Return intDelta
        Dim intObj As Integer = GetObjNr(id)
        If intObj = -1 Then Return -1

        Dim Delta As New ObjectiveDeltas
        Delta.id = ObjectiveTable(intObj).id
        Delta.last_repair = ObjectiveTable(intObj).last_repair
        Delta.owner = ObjectiveTable(intObj).owner
        Delta.supply = ObjectiveTable(intObj).supply
        Delta.fuel = ObjectiveTable(intObj).fuel
        Delta.losses = ObjectiveTable(intObj).losses
        Delta.fStatus = CType(ObjectiveTable(intObj).fStatus.Clone(), Byte())

        ReDim Preserve ObjectiveDeltaTable(ObjectiveDeltaTable.Length)
        ObjectiveDeltaTable(ObjectiveDeltaTable.Length - 1) = Delta
        Return ObjectiveDeltaTable.Length - 1
    End Function

    ''' <summary>
    ''' Damage state (FEATURE_*) of feature f of the delta record in row Row. From file version 107
    ''' fStatus holds one byte per feature, before that four features share a byte, two bits each
    ''' (feature 0 in the low bits). A feature beyond fStatus has no damage.
    ''' </summary>
    Public Function GetFeatureStatus(ByVal Row As Integer, ByVal f As Integer) As Integer
        Dim Status() As Byte = ObjectiveDeltaTable(Row).fStatus
        If Status Is Nothing Or f < 0 Then Return FEATURE_NO_DAMAGE
        If intFileVer >= 107 Then
            If f >= Status.Length Then Return FEATURE_NO_DAMAGE
            Return Status(f)
        End If
        If f \ 4 >= Status.Length Then Return FEATURE_NO_DAMAGE
        Return (Status(f \ 4) >> ((f Mod 4) * 2)) And 3
    End Function

    ''' <summary>
    ''' Number of features the fStatus of delta record Row can hold.
    ''' </summary>
    Private Function DeltaFeatureCount(ByVal Row As Integer) As Integer
        If ObjectiveDeltaTable(Row).fStatus Is Nothing Then Return 0
        If intFileVer >= 107 Then Return ObjectiveDeltaTable(Row).fStatus.Length
        Return ObjectiveDeltaTable(Row).fStatus.Length * 4
    End Function

    ''' <summary>
    ''' True when the delta record of objective id holds a damaged or destroyed feature.
    ''' </summary>
    Public Function ObjHasDamage(ByVal id As F4Structs.VU_ID) As Boolean
        Dim intDelta As Integer = CheckForObjDelta(id)
        If intDelta = -1 Then Return False
        For f As Integer = 0 To DeltaFeatureCount(intDelta) - 1
            Dim Status As Integer = GetFeatureStatus(intDelta, f)
            If Status = FEATURE_DAMAGED Or Status = FEATURE_DESTROYED Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Removes the delta records that change nothing: those whose objective is gone, and those that
    ''' keep the objective's owner and carry no damage.
    ''' </summary>
    Public Sub CleanObjDeltas()
        Dim Kept As New List(Of ObjectiveDeltas)
        For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
            Dim intObj As Integer = GetObjNr(ObjectiveDeltaTable(i).id)
            If intObj = -1 Then Continue For
            If ObjectiveDeltaTable(i).owner = ObjectiveTable(intObj).owner AndAlso Not ObjHasDamage(ObjectiveDeltaTable(i).id) Then Continue For
            Kept.Add(ObjectiveDeltaTable(i))
        Next
        ObjectiveDeltaTable = Kept.ToArray()
    End Sub

    ''' <summary>
    ''' Removes the delta record in row Row.
    ''' </summary>
    Private Sub DeleteObjDelta(ByVal Row As Integer)
        If Row < 0 Or Row >= ObjectiveDeltaTable.Length Then Exit Sub
        RemoveAt(ObjectiveDeltaTable, Row)
    End Sub

    ''' <summary>
    ''' Writes the delta records to strFile: the file version (Int32), then the records as the .obd
    ''' section holds them.
    ''' </summary>
    Public Sub ExportObjDeltas(ByVal strFile As String)
        Dim CampCMImage As New BMSUtils.CreateByteArray
        Using fs As New FileStream(strFile, FileMode.Create, FileAccess.Write)
            fs.Write(BitConverter.GetBytes(intFileVer), 0, 4)
            For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
                Dim oData As Byte() = CampCMImage.ObjDeltas(ObjectiveDeltaTable(i), intFileVer)
                fs.Write(oData, 0, oData.Length)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Reads a file written by ExportObjDeltas: a record of an objective that has a delta replaces
    ''' it, one of an objective without a delta is added, one of an unknown objective is left out.
    ''' Returns the number of records taken.
    ''' </summary>
    Public Function ImportObjDeltas(ByVal strFile As String) As Integer
        Dim Buf As Byte() = File.ReadAllBytes(strFile)
        Dim intVer As Integer = BitConverter.ToInt32(Buf, 0)
        Dim Data(Buf.Length - 5) As Byte
        Array.Copy(Buf, 4, Data, 0, Data.Length)
        Dim Deltas As ObjectiveDeltas() = New BMSUtils.ReadByteArray().ObjDeltas(Data, intVer)
        Dim intTaken As Integer = 0
        For Each Delta As ObjectiveDeltas In Deltas
            If GetObjNr(Delta.id) = -1 Then Continue For
            Dim intDelta As Integer = CheckForObjDelta(Delta.id)
            If intDelta = -1 Then
                ReDim Preserve ObjectiveDeltaTable(ObjectiveDeltaTable.Length)
                intDelta = ObjectiveDeltaTable.Length - 1
            End If
            ObjectiveDeltaTable(intDelta) = Delta
            intTaken += 1
        Next
        Return intTaken
    End Function

    ''' <summary>
    ''' Fills the Objective Delta grid and its count. A row whose owner is no team of the mission is
    ''' red.
    ''' </summary>
    Private Sub FillObjDeltas()
        dgvObjDeltas.Rows.Clear()
        lblDeltaTotal.Text = ObjectiveDeltaTable.Length & " Objective Deltas"
        For i As Integer = 0 To ObjectiveDeltaTable.Length - 1
            Dim Delta As ObjectiveDeltas = ObjectiveDeltaTable(i)
            Dim strStatus As String = ""
            If Delta.fStatus IsNot Nothing Then
                For Each b As Byte In Delta.fStatus
                    strStatus &= b & " "
                Next
            End If
            Dim intRow As Integer = dgvObjDeltas.Rows.Add(New Object() {i, Delta.id.num_, GetObjName(Delta.id), Delta.last_repair,
                                                          GetTeamName(Delta.owner) & " (" & Delta.owner & ")", Delta.supply, Delta.fuel,
                                                          Delta.losses, strStatus.Trim(), ""})
            If Delta.owner >= TeamTable.Length Then
                dgvObjDeltas.Rows(intRow).DefaultCellStyle.BackColor = lblObjDeltaOwner.BackColor
            Else
                dgvObjDeltas.Rows(intRow).DefaultCellStyle.BackColor = lblObjIsFine.BackColor
            End If
        Next
    End Sub

    ''' <summary>
    ''' Index in ObjectiveDeltaTable of the selected row of the delta grid, -1 if none.
    ''' </summary>
    Private Function SelectedDeltaRow() As Integer
        If dgvObjDeltas.CurrentRow Is Nothing Then Return -1
        Return CInt(dgvObjDeltas.CurrentRow.Cells(0).Value)
    End Function

    Private Sub btnCleanObjDelta_Click(sender As Object, e As EventArgs) Handles btnCleanObjDelta.Click
        Dim intBefore As Integer = ObjectiveDeltaTable.Length
        CleanObjDeltas()
        FillObjDeltas()
        MessageBox.Show((intBefore - ObjectiveDeltaTable.Length) & " Objective Deltas removed.", "Clean Obj Deltas", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnClearDeltas_Click(sender As Object, e As EventArgs) Handles btnClearDeltas.Click
        If MessageBox.Show("Remove all Objective Deltas?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ObjectiveDeltaTable = New ObjectiveDeltas() {}
            FillObjDeltas()
        End If
    End Sub

    Private Sub btnExportObjDeltas_Click(sender As Object, e As EventArgs) Handles btnExportObjDeltas.Click
        Dim dlgSaveFile As New SaveFileDialog
        dlgSaveFile.Title = "Export Objective Deltas"
        dlgSaveFile.DefaultExt = ".obd"
        dlgSaveFile.Filter = "Objective Deltas|*.obd"
        If dlgSaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ExportObjDeltas(dlgSaveFile.FileName)
        End If
    End Sub

    Private Sub btnImportObjDeltas_Click(sender As Object, e As EventArgs) Handles btnImportObjDeltas.Click
        Dim dlgOpenFile As New OpenFileDialog
        dlgOpenFile.Title = "Import Objective Deltas"
        dlgOpenFile.DefaultExt = ".obd"
        dlgOpenFile.Filter = "Objective Deltas|*.obd"
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ImportObjDeltas(dlgOpenFile.FileName)
            Catch ex As Exception
                MessageBox.Show(dlgOpenFile.FileName & vbNewLine & "is not an Objective Delta file that can be read.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
            FillObjDeltas()
        End If
    End Sub

    Private Sub dgvObjDeltas_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvObjDeltas.MouseClick
        Dim Info As DataGridView.HitTestInfo = dgvObjDeltas.HitTest(e.X, e.Y)
        If Info.Type <> DataGridViewHitTestType.Cell Then Exit Sub
        dgvObjDeltas.ClearSelection()
        dgvObjDeltas.CurrentCell = dgvObjDeltas(0, Info.RowIndex)
        dgvObjDeltas.Rows(Info.RowIndex).Selected = True
        If e.Button = Windows.Forms.MouseButtons.Right Then cmsObjDelta.Show(MousePosition)
    End Sub

    Private Sub dgvObjDeltas_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvObjDeltas.MouseDoubleClick
        OpenObjDelta(SelectedDeltaRow())
    End Sub

    Private Sub cmsObjDelta_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsObjDelta.ItemClicked
        cmsObjDelta.Hide()
        Dim intRow As Integer = SelectedDeltaRow()
        If e.ClickedItem Is cmsOpenObjDelta Then
            OpenObjDelta(intRow)
        ElseIf e.ClickedItem Is cmsDeleteObjDelta Then
            DeleteObjDelta(intRow)
            FillObjDeltas()
        End If
    End Sub

    ''' <summary>
    ''' Opens the objective of delta record Row in the objective editor.
    ''' </summary>
    Private Sub OpenObjDelta(ByVal Row As Integer)
        If Row < 0 Or Row >= ObjectiveDeltaTable.Length Then Exit Sub
        Dim intObj As Integer = GetObjNr(ObjectiveDeltaTable(Row).id)
        If intObj = -1 Then Exit Sub
        OpenObjective(intObj)
        FillObjDeltas()
    End Sub

#End Region

#Region "Persistent objects"

    ''' <summary>
    ''' Fills the Persistant Object grid and its count.
    ''' </summary>
    Private Sub FillPersistant()
        dgvPersistant.Rows.Clear()
        lblPersTotal.Text = PersistantTable.Length & " Persistant Objects"
        For i As Integer = 0 To PersistantTable.Length - 1
            Dim Pst As F4Structs.PersistantObject = PersistantTable(i)
            Dim Result As String = objC.FeetToCoordsBoth(Pst.y, Pst.x)
            dgvPersistant.Rows.Add(New Object() {i, objC.GetNorthDeg(Result), objC.GetEastDeg(Result), Pst.visType, Pst.flags,
                                   Pst.campIdx, Pst.campObject.num_, ""})
        Next
    End Sub

    Private Sub btnRemovePst_Click(sender As Object, e As EventArgs) Handles btnRemovePst.Click
        If MessageBox.Show("Remove all Persistant Objects?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            PersistantTable = New F4Structs.PersistantObject() {}
            FillPersistant()
        End If
    End Sub

    Private Sub dgvPersistant_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvPersistant.MouseClick
        Dim Info As DataGridView.HitTestInfo = dgvPersistant.HitTest(e.X, e.Y)
        If Info.Type <> DataGridViewHitTestType.Cell Then Exit Sub
        dgvPersistant.ClearSelection()
        dgvPersistant.CurrentCell = dgvPersistant(0, Info.RowIndex)
        dgvPersistant.Rows(Info.RowIndex).Selected = True
        If e.Button = Windows.Forms.MouseButtons.Right Then cmsPersist.Show(MousePosition)
    End Sub

    Private Sub cmsPersist_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsPersist.ItemClicked
        cmsPersist.Hide()
        If dgvPersistant.CurrentRow Is Nothing Then Exit Sub
        RemoveAt(PersistantTable, CInt(dgvPersistant.CurrentRow.Cells(0).Value))
        FillPersistant()
    End Sub

#End Region

End Class
End Namespace
