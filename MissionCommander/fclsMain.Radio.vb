Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "FLT Radio"

    ''' <summary>
    ''' A flight radio entry: the callsign and its UHF, backup UHF and VHF frequencies in kHz as
    ''' text, "NONE" for no frequency.
    ''' </summary>
    Public Structure FLtRad
        Public Callsign As String
        Public Uhf As String
        Public UhfBackup As String
        Public Vhf As String
    End Structure

    ''' <summary>
    ''' A line of the phoneme table of the radio speech.
    ''' </summary>
    Public Structure PPTini
        Public Name As String
    End Structure

    ''' <summary>
    ''' A vehicle and the phoneme the radio speech uses for it.
    ''' </summary>
    Public Structure VehToPptIni
        Public Vehicle As String
    End Structure

    ''' <summary>
    ''' Adds a flight radio entry through fclsRadio and refills the FLT Radio grid after OK.
    ''' </summary>
    Private Sub AddRadio()
        Dim Radio As New fclsRadio
        Radio.AddNew = True
        Radio.Nr = FltRadio.Length
        Radio.FltRadio = FltRadio
        If Radio.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FltRadio = Radio.FltRadio
            FillFltRadio()
        End If
    End Sub

    ''' <summary>
    ''' Lists FltRadio in dgvFltComm: number, callsign, UHF and VHF.
    ''' </summary>
    Private Sub FillFltRadio()
        dgvFltComm.Rows.Clear()
        For i As Integer = 0 To FltRadio.Length - 1
            dgvFltComm.Rows.Add(i, FltRadio(i).Callsign, FltRadio(i).Uhf, FltRadio(i).Vhf)
        Next
    End Sub

    ''' <summary>
    ''' The radio map is read and listed when its tab is first shown (the grid keeps its selection
    ''' when the focus comes back to the tab).
    ''' </summary>
    Private Sub tabFltComm_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabFltComm.Enter
        If FltRadio.Length = 0 Then
            ReadFltRadio(campaigndir & "FltRadio.map")
            txtFltRadioComments.Text = String.Join(vbCrLf, FltRadioComments)
            FillFltRadio()
        End If
    End Sub

    ''' <summary>
    ''' Reads the radio map into FltRadio: the "#" lines before the first entry are the file's
    ''' comments (FltRadioComments); an entry line holds the callsign, its UHF and VHF in kHz
    ''' ("NONE" for no frequency) and, from version 36 build 23140 on, the backup UHF, split by
    ''' tabs or spaces. Lines with fewer fields are skipped.
    ''' </summary>
    Public Sub ReadFltRadio(ByVal fName As String)
        ReDim FltRadio(-1)
        ReDim FltRadioComments(-1)
        If Not File.Exists(fName) Then Exit Sub
        For Each strLine As String In File.ReadAllLines(fName)
            Dim v As String() = strLine.Split("#"c)(0).Split(New Char() {" "c, CChar(vbTab)}, StringSplitOptions.RemoveEmptyEntries)
            If v.Length = 0 And FltRadio.Length = 0 And strLine.Contains("#") Then
                Array.Resize(FltRadioComments, FltRadioComments.Length + 1)
                FltRadioComments(FltRadioComments.Length - 1) = strLine
            ElseIf v.Length >= 3 Then
                Dim R As FLtRad
                R.Callsign = v(0) : R.Uhf = v(1) : R.Vhf = v(2) : R.UhfBackup = If(v.Length > 3, v(3), "NONE")
                Array.Resize(FltRadio, FltRadio.Length + 1)
                FltRadio(FltRadio.Length - 1) = R
            End If
        Next
    End Sub

    ''' <summary>
    ''' The flight radio entry of a flight's callsign: the entry named as its callsign (the radio
    ''' map lists callsign names, without a flight number); an empty entry when there is none.
    ''' </summary>
    Public Function GetFlightRadio(ByVal Flt As BMSUtils.Flight) As FLtRad
        For Each R As FLtRad In FltRadio
            If String.Equals(Trim(R.Callsign), CallsignTable(Flt.callsign_id).Name, StringComparison.OrdinalIgnoreCase) Then Return R
        Next
        Return New FLtRad
    End Function

    ''' <summary>
    ''' Writes FltRadioComments (each line as a "#" line) and FltRadio in the layout ReadFltRadio
    ''' reads, one entry a line; the backup UHF only for the versions that have it.
    ''' </summary>
    Public Sub SaveFltRadio(ByVal fName As String)
        Dim blnBackup As Boolean = MinorPart >= 36 And Build >= 23140
        Dim Lines As New List(Of String)
        For Each strLine As String In FltRadioComments
            If strLine.Trim() <> "" Then Lines.Add(If(strLine.TrimStart().StartsWith("#"), strLine, "# " & strLine))
        Next
        For Each R As FLtRad In FltRadio
            Lines.Add(R.Callsign & vbTab & R.Uhf & vbTab & R.Vhf & If(blnBackup, vbTab & R.UhfBackup, ""))
        Next
        File.WriteAllLines(fName, Lines)
    End Sub

    ''' <summary>
    ''' A double click on an entry edits it in fclsRadio.
    ''' </summary>
    Private Sub dgvFltComm_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvFltComm.MouseDoubleClick
        Dim Row As Integer = dgvFltComm.HitTest(e.X, e.Y).RowIndex
        If Row = -1 Then Exit Sub
        Dim Radio As New fclsRadio
        Radio.AddNew = False
        Radio.Nr = CInt(dgvFltComm(0, Row).Value)
        Radio.FltRadio = FltRadio
        If Radio.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FltRadio = Radio.FltRadio
            FillFltRadio()
            dgvFltComm.CurrentCell = dgvFltComm(0, Row)
        End If
    End Sub

    Private Sub btnFltCommDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFltCommDelete.Click
        If dgvFltComm.CurrentRow Is Nothing Then Exit Sub
        Dim Row As Integer = dgvFltComm.CurrentRow.Index
        RemoveAt(FltRadio, CInt(dgvFltComm(0, Row).Value))
        FillFltRadio()
        If dgvFltComm.Rows.Count > 0 Then dgvFltComm.CurrentCell = dgvFltComm(0, Math.Min(Row, dgvFltComm.Rows.Count - 1))
    End Sub

    Private Sub btnFltComMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFltComMoveUp.Click
        MoveFltRadio(-1)
    End Sub

    Private Sub btnFltComMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFltComMoveDown.Click
        MoveFltRadio(1)
    End Sub

    ''' <summary>
    ''' Swaps the selected entry with the one above (Offset -1) or below (+1); it stays selected.
    ''' </summary>
    Private Sub MoveFltRadio(ByVal Offset As Integer)
        If dgvFltComm.CurrentRow Is Nothing Then Exit Sub
        Dim n As Integer = MoveEntry(FltRadio, CInt(dgvFltComm(0, dgvFltComm.CurrentRow.Index).Value), Offset)
        If n < 0 Then Exit Sub
        FillFltRadio()
        dgvFltComm.CurrentCell = dgvFltComm(0, n)
    End Sub

    Private Sub btnFltCommSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFltCommSave.Click
        FltRadioComments = txtFltRadioComments.Lines
        SaveFltRadio(campaigndir & "FltRadio.map")
        MessageBox.Show(campaigndir & "FltRadio.map Saved OK", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnFltCommSaveTxt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFltCommSaveTxt.Click
        SaveGridText(dgvFltComm, "FltRadio.txt")
    End Sub

#End Region

#Region "Tactics"

    ''' <summary>
    ''' A tactic of the tactics table: its id, name, team (255 any team), the unit it applies to
    ''' and the conditions and values fclsTactics shows, with its list of actions.
    ''' </summary>
    Public Structure Tactic
        Public ID As Integer
        Public Name As String
        Public team As Integer
        Public domainType As Integer
        Public unitType As Integer
        Public minRangeToDest As Integer
        Public maxRangeToDest As Integer
        Public distToFront As Integer
        Public broken As Integer
        Public engaged As Integer
        Public combat As Integer
        Public losses As Integer
        Public retreating As Integer
        Public owned As Integer
        Public airborne As Integer
        Public marine As Integer
        Public minOdds As Integer
        Public role As Integer
        Public fuel As Integer
        Public weapons As Integer
        Public priority As Integer
        Public formation As Integer
        Public special As Integer
        Public actionList() As Integer
    End Structure

    ''' <summary>
    ''' The tactics of the campaign folder's tactics file, in file order.
    ''' </summary>
    Public TacticTable(-1) As Tactic

    ''' <summary>
    ''' The tactics are read and listed when their tab is first shown.
    ''' </summary>
    Private Sub tabTactics_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTactics.Enter
        If TacticTable.Length = 0 Then
            ReadTactics(campaigndir & "Tactics.dat")
            FillTactics()
        End If
    End Sub

    ''' <summary>
    ''' Reads the tactics file into TacticTable: one tactic a line, its fields split by tabs in the
    ''' order of the tactics grids' columns: ID, name, team (255 any team), domain, unit type, min
    ''' and max range to destination, distance to front, the action list (the actions split by
    ''' commas), broken, engaged, combat, losses, retreating, owned, airborne, marine, min odds,
    ''' role, fuel, weapons, priority, formation and special. "#" lines and lines with fewer
    ''' fields are skipped.
    ''' </summary>
    Public Sub ReadTactics(ByVal fName As String)
        ReDim TacticTable(-1)
        If Not File.Exists(fName) Then Exit Sub
        For Each strLine As String In File.ReadAllLines(fName)
            Dim v As String() = strLine.Split(CChar(vbTab))
            If strLine.TrimStart().StartsWith("#") Or v.Length < 24 Then Continue For
            Dim f As Integer() = Array.ConvertAll(v, Function(x) CInt(Val(x)))
            Dim T As Tactic
            T.ID = f(0) : T.Name = v(1).Trim() : T.team = f(2) : T.domainType = f(3) : T.unitType = f(4)
            T.minRangeToDest = f(5) : T.maxRangeToDest = f(6) : T.distToFront = f(7)
            T.actionList = Array.ConvertAll(v(8).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries), Function(x) CInt(Val(x)))
            T.broken = f(9) : T.engaged = f(10) : T.combat = f(11) : T.losses = f(12) : T.retreating = f(13)
            T.owned = f(14) : T.airborne = f(15) : T.marine = f(16) : T.minOdds = f(17) : T.role = f(18)
            T.fuel = f(19) : T.weapons = f(20) : T.priority = f(21) : T.formation = f(22) : T.special = f(23)
            Array.Resize(TacticTable, TacticTable.Length + 1)
            TacticTable(TacticTable.Length - 1) = T
        Next
    End Sub

    ''' <summary>
    ''' Writes TacticTable in the layout ReadTactics reads, one tactic a line.
    ''' </summary>
    Public Sub SaveTactics(ByVal fName As String)
        Dim Lines As New List(Of String)
        For Each T As Tactic In TacticTable
            Lines.Add(String.Join(vbTab, TacticFields(T)))
        Next
        File.WriteAllLines(fName, Lines)
    End Sub

    ''' <summary>
    ''' A tactic's fields in the file's and the grids' column order, the actions split by commas.
    ''' </summary>
    Private Function TacticFields(ByVal T As Tactic) As Object()
        Return New Object() {T.ID, T.Name, T.team, T.domainType, T.unitType, T.minRangeToDest, T.maxRangeToDest, T.distToFront,
            String.Join(",", If(T.actionList, New Integer() {})), T.broken, T.engaged, T.combat, T.losses, T.retreating, T.owned, T.airborne,
            T.marine, T.minOdds, T.role, T.fuel, T.weapons, T.priority, T.formation, T.special}
    End Function

    ''' <summary>
    ''' The grid a tactic is listed in: Naval for the sea domain (4), A-A for air (2) with the
    ''' counter air role (1), A-G for the other air tactics, No Plan for the rest.
    ''' </summary>
    Private Function TacticGrid(ByVal T As Tactic) As DataGridView
        If T.domainType = 4 Then Return dgvTacNaval
        If T.domainType = 2 Then Return If(T.role = 1, dgvTacAA, dgvTacAG)
        Return dgvTacNoPlan
    End Function

    ''' <summary>
    ''' Lists TacticTable in the four tactics grids: the tactic's number in TacticTable, then its
    ''' fields.
    ''' </summary>
    Private Sub FillTactics()
        For Each dgv As DataGridView In {dgvTacAA, dgvTacAG, dgvTacNaval, dgvTacNoPlan}
            dgv.Rows.Clear()
        Next
        For i As Integer = 0 To TacticTable.Length - 1
            Dim Row As New List(Of Object) From {i}
            Row.AddRange(TacticFields(TacticTable(i)))
            TacticGrid(TacticTable(i)).Rows.Add(Row.ToArray())
        Next
    End Sub

    ''' <summary>
    ''' A double click on a tactic edits it in fclsTactics; after Apply the grids are filled again.
    ''' </summary>
    Private Sub dgvTac_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTacAA.MouseDoubleClick, dgvTacAG.MouseDoubleClick, dgvTacNaval.MouseDoubleClick, dgvTacNoPlan.MouseDoubleClick
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim Row As Integer = dgv.HitTest(e.X, e.Y).RowIndex
        If Row = -1 Then Exit Sub
        Dim Nr As Integer = CInt(dgv(0, Row).Value)
        Dim frmTactic As New fclsTactics
        frmTactic.thisTactic = TacticTable(Nr)
        If frmTactic.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TacticTable(Nr) = frmTactic.thisTactic
            FillTactics()
        End If
    End Sub

    Private Sub btnSaveTac_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveTac.Click
        SaveTactics(campaigndir & "Tactics.dat")
        MessageBox.Show(campaigndir & "Tactics.dat Saved OK", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

End Class
End Namespace
