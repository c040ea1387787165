Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Pilots"

    ''' <summary>
    ''' A line of pilots\imageids.id: the resource name of a pilot picture and its number.
    ''' </summary>
    Public Structure ImageId
        Public ID As String
        Public Name As String
    End Structure

    ''' <summary>
    ''' Pilot names are the strings 2300 + pilot number of the text strings.
    ''' </summary>
    Private Const FIRST_PILOT_STRING As Integer = 2300
    ''' <summary>
    ''' Callsign names are the strings 2000 + callsign number of the text strings.
    ''' </summary>
    Private Const FIRST_CALLSIGN_STRING As Integer = 2000

    ''' <summary>
    ''' Writes the pilot list to a file the user picks, one pilot a line: number, name, usage,
    ''' photo and voice, split by tabs (the columns of the grid).
    ''' </summary>
    Private Sub btnExportPilots_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportPilots.Click
        Dim sfd As New SaveFileDialog
        sfd.InitialDirectory = ImpExpPath
        sfd.FileName = "pilots.txt"
        sfd.Filter = "txt|*.txt"
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Lines(PilotsTable.Length - 1) As String
            For i As Integer = 0 To PilotsTable.Length - 1
                Lines(i) = String.Join(vbTab, New Object() {i, PilotsTable(i).Name, PilotsTable(i).Usage, PilotsTable(i).Photo, PilotsTable(i).Voice})
            Next
            IO.File.WriteAllLines(sfd.FileName, Lines, System.Text.Encoding.Default)
        End If
    End Sub

    ''' <summary>
    ''' Reads a file written by Export Pilots: each pilot takes the place its number names, with
    ''' its usage, photo and voice; the names stay those of the text strings. Lines without five
    ''' fields and numbers are skipped; a file without such a line leaves the list as it was.
    ''' </summary>
    Private Sub btnImportPilots_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportPilots.Click
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = ImpExpPath
        ofd.Filter = "txt|*.txt"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ReadPilots(ofd.FileName)
            FillPilots()
        End If
    End Sub

    ''' <summary>
    ''' Reads a file written by Export Pilots into PilotsTable, as Import Pilots says.
    ''' </summary>
    Private Sub ReadPilots(ByVal fName As String)
        Dim Pilots(-1) As PilotInfo
        For Each strLine As String In IO.File.ReadAllLines(fName, System.Text.Encoding.Default)
            Dim v As String() = strLine.Split(CChar(vbTab))
            If v.Length >= 5 AndAlso IsNumeric(v(0)) AndAlso IsNumeric(v(2)) AndAlso IsNumeric(v(3)) AndAlso IsNumeric(v(4)) Then
                Dim Nr As Integer = CInt(v(0))
                If Nr >= Pilots.Length Then ReDim Preserve Pilots(Nr)
                Pilots(Nr).Usage = CShort(v(2))
                Pilots(Nr).Photo = CByte(v(3))
                Pilots(Nr).Voice = CByte(v(4))
            End If
        Next
        If Pilots.Length = 0 Then Exit Sub
        For i As Integer = 0 To Pilots.Length - 1
            Pilots(i).Name = GetPilotName(i)
        Next
        PilotsTable = Pilots
    End Sub

    ''' <summary>
    ''' A double-click on a pilot opens fclsPilotEdit on it; after Apply the grid shows the changes.
    ''' </summary>
    Private Sub dgvPilots_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvPilots.MouseDoubleClick
        Dim Row As Integer = dgvPilots.HitTest(e.X, e.Y).RowIndex
        If Row = -1 Then Exit Sub
        Using frm As New fclsPilotEdit
            frm.PilotNr = CInt(dgvPilots(0, Row).Value)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then FillPilots()
        End Using
    End Sub

    Private Sub btnClearPilots_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearPilots.Click
        For i As Integer = 0 To PilotsTable.Length - 1
            PilotsTable(i).Usage = 0
        Next
        FillPilots()
    End Sub

    Private Sub btnClearCallsigns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearCallsigns.Click
        For i As Integer = 0 To CallsignTable.Length - 1
            CallsignTable(i).Usage = 0
        Next
        FillPilots()
    End Sub

    ''' <summary>
    ''' Clears only the callsigns whose usage is 255 (all bits set).
    ''' </summary>
    Private Sub btnClearSpecificCallsigns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearSpecificCallsigns.Click
        For i As Integer = 0 To CallsignTable.Length - 1
            If CallsignTable(i).Usage = 255 Then CallsignTable(i).Usage = 0
        Next
        FillPilots()
    End Sub

    ''' <summary>
    ''' Adds pilots up to the number in numPilot; a new pilot takes its name from the text strings
    ''' and starts unused.
    ''' </summary>
    Private Sub btnExpandPilots_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpandPilots.Click
        Dim intOld As Integer = PilotsTable.Length
        If numPilot.Value <= intOld Then Exit Sub
        ReDim Preserve PilotsTable(CInt(numPilot.Value) - 1)
        For i As Integer = intOld To PilotsTable.Length - 1
            PilotsTable(i).Name = GetPilotName(i)
        Next
        FillPilots()
    End Sub

    ''' <summary>
    ''' Selects the pilot with the number in numPilot.
    ''' </summary>
    Private Sub numPilot_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPilot.ValueChanged
        Dim Row As Integer = CInt(numPilot.Value)
        If Row < dgvPilots.Rows.Count Then
            dgvPilots.CurrentCell = dgvPilots(0, Row)
        End If
    End Sub

    ''' <summary>
    ''' Shows the clicked callsign and its usage bits (bit k in chbUsage k+1).
    ''' </summary>
    Private Sub dgvCallsings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCallsings.Click
        If dgvCallsings.CurrentCell Is Nothing Then Exit Sub
        Dim Nr As Integer = CInt(dgvCallsings(0, dgvCallsings.CurrentCell.RowIndex).Value)
        If Nr < 0 Or Nr >= CallsignTable.Length Then Exit Sub
        txtCallsignUsing.Text = CallsignTable(Nr).Name
        Dim Boxes As CheckBox() = {chbUsage1, chbUsage2, chbUsage3, chbUsage4, chbUsage5, chbUsage6, chbUsage7, chbUsage8}
        For k As Integer = 0 To 7
            Boxes(k).Checked = (CallsignTable(Nr).Usage And (1 << k)) <> 0
        Next
    End Sub

    ''' <summary>
    ''' Fills the pilots grid (number, name, usage, photo, voice) and the callsigns grid (number,
    ''' usage, in use, name) from PilotsTable and CallsignTable.
    ''' </summary>
    Public Sub FillPilots()
        dgvPilots.Rows.Clear()
        For i As Integer = 0 To PilotsTable.Length - 1
            dgvPilots.Rows.Add(i, PilotsTable(i).Name, PilotsTable(i).Usage, PilotsTable(i).Photo, PilotsTable(i).Voice)
        Next
        dgvCallsings.Rows.Clear()
        For i As Integer = 0 To CallsignTable.Length - 1
            dgvCallsings.Rows.Add(i, CallsignTable(i).Usage, If(CallsignTable(i).Usage <> 0, "X", ""), CallsignTable(i).Name)
        Next
    End Sub

    ''' <summary>
    ''' Takes the pilot and callsign names again from the text strings, after they were changed.
    ''' </summary>
    Public Sub ReloadPilots()
        For i As Integer = 0 To PilotsTable.Length - 1
            PilotsTable(i).Name = GetPilotName(i)
        Next
        For i As Integer = 0 To CallsignTable.Length - 1
            CallsignTable(i).Name = If(FIRST_CALLSIGN_STRING + i < StringText.Length, StringText(FIRST_CALLSIGN_STRING + i), "")
        Next
    End Sub

    ''' <summary>
    ''' Name of pilot PilotNr from the text strings; "" when the strings do not reach it.
    ''' </summary>
    Private Function GetPilotName(ByVal PilotNr As Integer) As String
        If FIRST_PILOT_STRING + PilotNr < StringText.Length Then Return StringText(FIRST_PILOT_STRING + PilotNr)
        Return ""
    End Function

#End Region

End Class
End Namespace
