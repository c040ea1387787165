' Lets the user edit one entry of fclsMain.PoliticalTable, chosen by the index set through Nr, as
' one trackbar per team. On load the entry's id and priority values are copied into this form, the
' entry's name is shown, Fill enables and fills as many bars as there are teams, and the label and
' colour passes then mirror each bar's value. Dragging a bar updates its percentage label and its
' white-to-red colour at once. Apply writes the bar values straight back into the shared table
' entry. No other copy of the data is written.
Imports BMSUtils
Namespace MissionCommander
Public Class fclsPolitical

    ''' <summary>
    ''' Used only for FixName, which prepares the team names before they appear on the labels.
    ''' </summary>
    Dim L As New CampLib
    ''' <summary>
    ''' Starts at eight and keeps that value when the team table is empty, because Fill only
    ''' replaces it with a non-zero TeamTable length. Fill and Apply both branch on it, so the same
    ''' count decides which bars are shown and which entries are written.
    ''' </summary>
    Dim numTeams As Integer = 8
    ''' <summary>
    ''' Only the id field is filled and read; it keys the name lookup and is handed to the objective
    ''' dialog.
    ''' </summary>
    Dim Political As F4Structs.PrimaryObjective
    ''' <summary>
    ''' Starts as an empty array so the ReDim Preserve in Load has something to resize; after Load
    ''' it holds a copy of the entry's priorities that only Fill reads.
    ''' </summary>
    Dim Priority() As Short = {}
    ''' <summary>
    ''' Index into fclsMain.PoliticalTable; Load reads it, so it must be set through Nr before the
    ''' form loads, and it defaults to 0, the first entry.
    ''' </summary>
    Dim m_Nr As Integer
    'Form - Code
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub fclsPolitical_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim tmpStr As String
        Dim Nr As Integer

        ' Only the id is taken from the entry here; the priorities are copied in the loop below.
        Political.id = fclsMain.PoliticalTable(m_Nr).id

        'get values
        ReDim Preserve Priority(fclsMain.PoliticalTable(m_Nr).priority.Length - 1)
        ' Copies each Short by value, so Priority stays a separate array and later edits reach the
        ' table only through Apply.
        For i = 0 To fclsMain.PoliticalTable(m_Nr).priority.Length - 1
            Priority(i) = fclsMain.PoliticalTable(m_Nr).priority(i)
        Next
        'name
        Nr = fclsMain.GetObjNr(Political.id)
        ' The text box shows the name that fclsMain resolves for this objective id.
        tmpStr = fclsMain.GetObjTName(Political.id)
        txtName.Text = tmpStr

        'set diag
        Fill()
        ' The label and colour passes read the trackbar values that Fill has just set, so they
        ' must run after it.
        SetValtoLabel()
        SetColor()
    End Sub

    Private Sub fclsPolitical_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Dim sPt As Point
        Dim lPt As Point
        Dim dPt As Point
        'Resize
        Me.Width = btnApply.Location.X + btnApply.Width + 40
        Me.Height = btnApply.Location.Y + btnApply.Height + 50
        'Reposition
        sPt.X = CInt(fclsMain.Location.X + (fclsMain.Width / 2))
        sPt.Y = CInt(fclsMain.Location.Y + (fclsMain.Height / 2))
        dPt.X = CInt((sPt.X - (Me.Width / 2)))
        dPt.Y = CInt((sPt.Y - (Me.Height / 2)))
        lPt = New Point(dPt)
        ' Placing the form here, after sizing, keeps the centring based on the final width and
        ' height.
        Me.Location = lPt

    End Sub

    ''' <summary>
    ''' Opens the objective dialog modally for the same id, so control returns only when it closes.
    ''' </summary>
    Private Sub btnObjData_Click(sender As Object, e As System.EventArgs) Handles btnObjData.Click
        ' Only ID is set before the dialog opens, so whatever else it shows comes from that id.
        Dim WaypointData As New fclsObjective
        WaypointData.ID = Political.id
        WaypointData.ShowDialog()

    End Sub

    ''' <summary>
    ''' Writes the first numTeams bar values into the table entry in place, trbTeam i into
    ''' priority(i). Higher indexes are left untouched, and the form stays open. The entry's
    ''' priority array must hold at least numTeams items, or the write fails.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As System.EventArgs) Handles btnApply.Click

        ' The branch follows the team count, e.g. numTeams = 3 writes priority(0), (1) and (2)
        ' from trbTeam0 to trbTeam2 and leaves the rest as they were.
        If numTeams = 0 Then
            Exit Sub
        ElseIf numTeams = 1 Then

            If IsNumeric(trbTeam0.Value) Then
                ' CShort narrows the Integer bar value and would throw OverflowException outside
                ' the Short range.
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

        ElseIf numTeams = 2 Then

            If IsNumeric(trbTeam0.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

            If IsNumeric(trbTeam1.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(1) = CShort(trbTeam1.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(1) = -1
            End If

        ElseIf numTeams = 3 Then

            If IsNumeric(trbTeam0.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

            If IsNumeric(trbTeam1.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(1) = CShort(trbTeam1.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(1) = -1
            End If

            If IsNumeric(trbTeam2.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(2) = CShort(trbTeam2.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(2) = -1
            End If

        ElseIf numTeams = 4 Then

            If IsNumeric(trbTeam0.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

            If IsNumeric(trbTeam1.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(1) = CShort(trbTeam1.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(1) = -1
            End If

            If IsNumeric(trbTeam2.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(2) = CShort(trbTeam2.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(2) = -1
            End If

            If IsNumeric(trbTeam3.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(3) = CShort(trbTeam3.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(3) = -1
            End If

        ElseIf numTeams = 5 Then

            If IsNumeric(trbTeam0.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

            If IsNumeric(trbTeam1.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(1) = CShort(trbTeam1.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(1) = -1
            End If

            If IsNumeric(trbTeam2.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(2) = CShort(trbTeam2.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(2) = -1
            End If

            If IsNumeric(trbTeam3.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(3) = CShort(trbTeam3.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(3) = -1
            End If

            If IsNumeric(trbTeam4.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(4) = CShort(trbTeam4.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(4) = -1
            End If

        ElseIf numTeams = 6 Then

            If IsNumeric(trbTeam0.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

            If IsNumeric(trbTeam1.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(1) = CShort(trbTeam1.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(1) = -1
            End If

            If IsNumeric(trbTeam2.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(2) = CShort(trbTeam2.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(2) = -1
            End If

            If IsNumeric(trbTeam3.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(3) = CShort(trbTeam3.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(3) = -1
            End If

            If IsNumeric(trbTeam4.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(4) = CShort(trbTeam4.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(4) = -1
            End If

            If IsNumeric(trbTeam5.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(5) = CShort(trbTeam5.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(5) = -1
            End If

        ElseIf numTeams = 7 Then

            If IsNumeric(trbTeam0.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

            If IsNumeric(trbTeam1.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(1) = CShort(trbTeam1.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(1) = -1
            End If

            If IsNumeric(trbTeam2.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(2) = CShort(trbTeam2.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(2) = -1
            End If

            If IsNumeric(trbTeam3.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(3) = CShort(trbTeam3.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(3) = -1
            End If

            If IsNumeric(trbTeam4.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(4) = CShort(trbTeam4.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(4) = -1
            End If

            If IsNumeric(trbTeam5.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(5) = CShort(trbTeam5.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(5) = -1
            End If

            If IsNumeric(trbTeam6.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(6) = CShort(trbTeam6.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(6) = -1
            End If

        ElseIf numTeams = 8 Then

            If IsNumeric(trbTeam0.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(0) = CShort(trbTeam0.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(0) = -1
            End If

            If IsNumeric(trbTeam1.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(1) = CShort(trbTeam1.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(1) = -1
            End If

            If IsNumeric(trbTeam2.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(2) = CShort(trbTeam2.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(2) = -1
            End If

            If IsNumeric(trbTeam3.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(3) = CShort(trbTeam3.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(3) = -1
            End If

            If IsNumeric(trbTeam4.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(4) = CShort(trbTeam4.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(4) = -1
            End If

            If IsNumeric(trbTeam5.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(5) = CShort(trbTeam5.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(5) = -1
            End If

            If IsNumeric(trbTeam6.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(6) = CShort(trbTeam6.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(6) = -1
            End If

            If IsNumeric(trbTeam7.Value) Then
                fclsMain.PoliticalTable(m_Nr).priority(7) = CShort(trbTeam7.Value)
            Else
                fclsMain.PoliticalTable(m_Nr).priority(7) = -1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each Scroll handler keeps one bar's label and colour in step while dragging, giving the same
    ''' text and colour that SetValtoLabel and SetColor produce for that bar.
    ''' </summary>
    Private Sub trbTeam0_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam0.Scroll
        ' The label shows the raw bar value with a percent sign, e.g. 40 becomes "40%".
        lblTeamVal0.Text = trbTeam0.Value & "%"
        trbTeam0.BackColor = GetPolColor(trbTeam0.Value)
    End Sub

    Private Sub trbTeam1_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam1.Scroll
        lblTeamVal1.Text = trbTeam1.Value & "%"
        trbTeam1.BackColor = GetPolColor(trbTeam1.Value)
    End Sub

    Private Sub trbTeam2_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam2.Scroll
        lblTeamVal2.Text = trbTeam2.Value & "%"
        trbTeam2.BackColor = GetPolColor(trbTeam2.Value)
    End Sub

    Private Sub trbTeam3_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam3.Scroll
        lblTeamVal3.Text = trbTeam3.Value & "%"
        trbTeam3.BackColor = GetPolColor(trbTeam3.Value)
    End Sub

    Private Sub trbTeam4_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam4.Scroll
        lblTeamVal4.Text = trbTeam4.Value & "%"
        trbTeam4.BackColor = GetPolColor(trbTeam4.Value)
    End Sub

    Private Sub trbTeam5_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam5.Scroll
        lblTeamVal5.Text = trbTeam5.Value & "%"
        trbTeam5.BackColor = GetPolColor(trbTeam5.Value)
    End Sub

    Private Sub trbTeam6_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam6.Scroll
        lblTeamVal6.Text = trbTeam6.Value & "%"
        trbTeam6.BackColor = GetPolColor(trbTeam6.Value)
    End Sub

    Private Sub trbTeam7_Scroll(sender As Object, e As System.EventArgs) Handles trbTeam7.Scroll
        lblTeamVal7.Text = trbTeam7.Value & "%"
        trbTeam7.BackColor = GetPolColor(trbTeam7.Value)
    End Sub

    ''' <summary>
    ''' Enables the first numTeams labels and bars, loads their values from Priority and names them
    ''' from TeamTable. Label numbering is one-based: lblTeamN goes with trbTeam(N-1) and
    ''' TeamTable(N-1).
    ''' </summary>
    Private Sub Fill()

        ' With an empty team table, numTeams stays at its default of 8 and eight priorities are
        ' then expected.
        If fclsMain.TeamTable.Length <> 0 Then
            numTeams = fclsMain.TeamTable.Length
        End If

        ' The first team's label uses this fixed text, never TeamTable(0).name.
        Dim tTeam0 As String = "Team 0"

        ' A count above eight matches no branch, so no bar is enabled or loaded. For a single
        ' team, lblTeam1 keeps its designer text, because only the multi-team branches assign
        ' tTeam0.
        If numTeams = 1 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            ' The TrackBar Value setter throws ArgumentOutOfRangeException if the stored priority
            ' lies outside the bar's Minimum to Maximum, so stored values must fit the designer
            ' range.
            trbTeam0.Value = CInt(Priority(0))
        ElseIf numTeams = 2 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            lblTeam2.Enabled = True
            trbTeam1.Enabled = True
            trbTeam0.Value = CInt(Priority(0))
            trbTeam1.Value = CInt(Priority(1))
            lblTeam1.Text = tTeam0
            ' FixName from CampLib prepares the raw team name before it is shown.
            lblTeam2.Text = L.FixName(fclsMain.TeamTable(1).name)
        ElseIf numTeams = 3 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            lblTeam2.Enabled = True
            trbTeam1.Enabled = True
            lblTeam3.Enabled = True
            trbTeam2.Enabled = True
            trbTeam0.Value = CInt(Priority(0))
            trbTeam1.Value = CInt(Priority(1))
            trbTeam2.Value = CInt(Priority(2))
            lblTeam1.Text = tTeam0
            lblTeam2.Text = L.FixName(fclsMain.TeamTable(1).name)
            lblTeam3.Text = L.FixName(fclsMain.TeamTable(2).name)
        ElseIf numTeams = 4 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            lblTeam2.Enabled = True
            trbTeam1.Enabled = True
            lblTeam3.Enabled = True
            trbTeam2.Enabled = True
            lblTeam4.Enabled = True
            trbTeam3.Enabled = True
            trbTeam0.Value = CInt(Priority(0))
            trbTeam1.Value = CInt(Priority(1))
            trbTeam2.Value = CInt(Priority(2))
            trbTeam3.Value = CInt(Priority(3))
            lblTeam1.Text = tTeam0
            lblTeam2.Text = L.FixName(fclsMain.TeamTable(1).name)
            lblTeam3.Text = L.FixName(fclsMain.TeamTable(2).name)
            lblTeam4.Text = L.FixName(fclsMain.TeamTable(3).name)
        ElseIf numTeams = 5 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            lblTeam2.Enabled = True
            trbTeam1.Enabled = True
            lblTeam3.Enabled = True
            trbTeam2.Enabled = True
            lblTeam4.Enabled = True
            trbTeam3.Enabled = True
            lblTeam5.Enabled = True
            trbTeam4.Enabled = True
            trbTeam0.Value = CInt(Priority(0))
            trbTeam1.Value = CInt(Priority(1))
            trbTeam2.Value = CInt(Priority(2))
            trbTeam3.Value = CInt(Priority(3))
            trbTeam4.Value = CInt(Priority(4))
            lblTeam1.Text = tTeam0
            lblTeam2.Text = L.FixName(fclsMain.TeamTable(1).name)
            lblTeam3.Text = L.FixName(fclsMain.TeamTable(2).name)
            lblTeam4.Text = L.FixName(fclsMain.TeamTable(3).name)
            lblTeam5.Text = L.FixName(fclsMain.TeamTable(4).name)
        ElseIf numTeams = 6 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            lblTeam2.Enabled = True
            trbTeam1.Enabled = True
            lblTeam3.Enabled = True
            trbTeam2.Enabled = True
            lblTeam4.Enabled = True
            trbTeam3.Enabled = True
            lblTeam5.Enabled = True
            trbTeam4.Enabled = True
            lblTeam6.Enabled = True
            trbTeam5.Enabled = True
            trbTeam0.Value = CInt(Priority(0))
            trbTeam1.Value = CInt(Priority(1))
            trbTeam2.Value = CInt(Priority(2))
            trbTeam3.Value = CInt(Priority(3))
            trbTeam4.Value = CInt(Priority(4))
            trbTeam5.Value = CInt(Priority(5))
            lblTeam1.Text = tTeam0
            lblTeam2.Text = L.FixName(fclsMain.TeamTable(1).name)
            lblTeam3.Text = L.FixName(fclsMain.TeamTable(2).name)
            lblTeam4.Text = L.FixName(fclsMain.TeamTable(3).name)
            lblTeam5.Text = L.FixName(fclsMain.TeamTable(4).name)
            lblTeam6.Text = L.FixName(fclsMain.TeamTable(5).name)
        ElseIf numTeams = 7 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            lblTeam2.Enabled = True
            trbTeam1.Enabled = True
            lblTeam3.Enabled = True
            trbTeam2.Enabled = True
            lblTeam4.Enabled = True
            trbTeam3.Enabled = True
            lblTeam5.Enabled = True
            trbTeam4.Enabled = True
            lblTeam6.Enabled = True
            trbTeam5.Enabled = True
            lblTeam7.Enabled = True
            trbTeam6.Enabled = True
            trbTeam0.Value = CInt(Priority(0))
            trbTeam1.Value = CInt(Priority(1))
            trbTeam2.Value = CInt(Priority(2))
            trbTeam3.Value = CInt(Priority(3))
            trbTeam4.Value = CInt(Priority(4))
            trbTeam5.Value = CInt(Priority(5))
            trbTeam6.Value = CInt(Priority(6))
            lblTeam1.Text = tTeam0
            lblTeam2.Text = L.FixName(fclsMain.TeamTable(1).name)
            lblTeam3.Text = L.FixName(fclsMain.TeamTable(2).name)
            lblTeam4.Text = L.FixName(fclsMain.TeamTable(3).name)
            lblTeam5.Text = L.FixName(fclsMain.TeamTable(4).name)
            lblTeam6.Text = L.FixName(fclsMain.TeamTable(5).name)
            lblTeam7.Text = L.FixName(fclsMain.TeamTable(6).name)
        ElseIf numTeams = 8 Then
            lblTeam1.Enabled = True
            trbTeam0.Enabled = True
            lblTeam2.Enabled = True
            trbTeam1.Enabled = True
            lblTeam3.Enabled = True
            trbTeam2.Enabled = True
            lblTeam4.Enabled = True
            trbTeam3.Enabled = True
            lblTeam5.Enabled = True
            trbTeam4.Enabled = True
            lblTeam6.Enabled = True
            trbTeam5.Enabled = True
            lblTeam7.Enabled = True
            trbTeam6.Enabled = True
            lblTeam8.Enabled = True
            trbTeam7.Enabled = True
            trbTeam0.Value = CInt(Priority(0))
            trbTeam1.Value = CInt(Priority(1))
            trbTeam2.Value = CInt(Priority(2))
            trbTeam3.Value = CInt(Priority(3))
            trbTeam4.Value = CInt(Priority(4))
            trbTeam5.Value = CInt(Priority(5))
            trbTeam6.Value = CInt(Priority(6))
            trbTeam7.Value = CInt(Priority(7))
            lblTeam1.Text = tTeam0
            lblTeam2.Text = L.FixName(fclsMain.TeamTable(1).name)
            lblTeam3.Text = L.FixName(fclsMain.TeamTable(2).name)
            lblTeam4.Text = L.FixName(fclsMain.TeamTable(3).name)
            lblTeam5.Text = L.FixName(fclsMain.TeamTable(4).name)
            lblTeam6.Text = L.FixName(fclsMain.TeamTable(5).name)
            lblTeam7.Text = L.FixName(fclsMain.TeamTable(6).name)
            lblTeam8.Text = L.FixName(fclsMain.TeamTable(7).name)
        End If
    End Sub

    ''' <summary>
    ''' Colours all eight bars whatever numTeams is, so disabled bars get a colour from whatever
    ''' value the designer gave them.
    ''' </summary>
    Private Sub SetColor()
        trbTeam0.BackColor = GetPolColor(trbTeam0.Value)
        trbTeam1.BackColor = GetPolColor(trbTeam1.Value)
        trbTeam2.BackColor = GetPolColor(trbTeam2.Value)
        trbTeam3.BackColor = GetPolColor(trbTeam3.Value)
        trbTeam4.BackColor = GetPolColor(trbTeam4.Value)
        trbTeam5.BackColor = GetPolColor(trbTeam5.Value)
        trbTeam6.BackColor = GetPolColor(trbTeam6.Value)
        trbTeam7.BackColor = GetPolColor(trbTeam7.Value)
    End Sub

    ''' <summary>
    ''' Like SetColor, this fills all eight labels, including those of bars Fill left disabled.
    ''' </summary>
    Private Sub SetValtoLabel()
        lblTeamVal0.Text = trbTeam0.Value & "%"
        lblTeamVal1.Text = trbTeam1.Value & "%"
        lblTeamVal2.Text = trbTeam2.Value & "%"
        lblTeamVal3.Text = trbTeam3.Value & "%"
        lblTeamVal4.Text = trbTeam4.Value & "%"
        lblTeamVal5.Text = trbTeam5.Value & "%"
        lblTeamVal6.Text = trbTeam6.Value & "%"
        lblTeamVal7.Text = trbTeam7.Value & "%"
    End Sub

    ''' <summary>
    ''' Maps 0 to 100 onto a white-to-red scale: red stays 255 while green and blue each drop by
    ''' 2.55 per point.
    ''' </summary>
    Private Function GetPolColor(ByVal Prio As Integer) As System.Drawing.Color
        'If not set white
        Dim tField As Color
        ' White is the result for any value outside 0 to 100, e.g. -1.
        tField = Color.White
        ' The And evaluates both comparisons, which is harmless because both sides are plain
        ' comparisons.
        If Prio >= 0 And Prio <= 100 Then
            Dim r As Integer
            Dim g As Integer
            Dim b As Integer
            r = 255
            ' CType to Integer rounds halves to even: Prio 30 gives 178.5 and so 178, Prio 50
            ' gives 127.5 and so 128, and Prio 100 gives 0, which is pure red.
            g = CType((255 - (255 / 100) * Prio), Integer)
            b = CType((255 - (255 / 100) * Prio), Integer)
            ' Green and blue are equal, so the result is always a shade between white and red.
            tField = Color.FromArgb(r, g, b)

        End If
        Return tField
    End Function

    'Form Propertys
    Public Property Nr() As Integer
        Get
            ' Returns the table index that Load and Apply use.
            Return m_Nr
        End Get
        Set(ByVal value As Integer)
            ' No range check is made here; an index outside PoliticalTable fails only when Load
            ' first reads the table.
            m_Nr = value
        End Set
    End Property

End Class
End Namespace
