' Lets the user pick a squadron that flies a given vehicle type and returns its position in the
' squadron table. The caller must set FlightVeh before the form loads, because FillCombo filters
' on it during Load. Each combo entry carries its squadron's table index in parentheses, and
' CommitSel reads that number back into SquadNr on Apply. When no squadron matches, the user is
' warned and the dialog result is set to Cancel.
Imports BMSUtils
Imports System.Windows.Forms

Namespace MissionCommander
Public Class fclsSelectSq
    Dim L As New CampLib

    ''' <summary>
    ''' Class-table index of the vehicle type to filter by; it is also used to look up the vehicle
    ''' name for the warning.
    ''' </summary>
    Private m_FlightVeh As Integer
    Public Property FlightVeh() As Integer
        Get
            Return m_FlightVeh
        End Get
        Set(ByVal value As Integer)
            m_FlightVeh = value
        End Set
    End Property

    ''' <summary>
    ''' Index into SquadronTable of the chosen squadron, or -1 when the selected text holds no
    ''' readable index.
    ''' </summary>
    Private m_SquadNr As Integer
    Public Property SquadNr() As Integer
        Get
            Return m_SquadNr
        End Get
        Set(ByVal value As Integer)
            m_SquadNr = value
        End Set
    End Property


    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        CommitSel()
    End Sub

    Private Sub fclsSelectSq_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillCombo()
    End Sub

    Private Sub fclsSelectSq_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim FormMiddle, FormLocation As Point

        Width = btnApply.Location.X + btnApply.Width + 35
        Height = btnApply.Location.Y + btnApply.Height + 50

        FormMiddle.X = fclsMain.Location.X + fclsMain.Width / 2
        FormMiddle.Y = fclsMain.Location.Y + fclsMain.Height / 2
        FormLocation.X = FormMiddle.X - Width / 2
        FormLocation.Y = FormMiddle.Y - Height / 2
        Location = FormLocation
    End Sub

    Private Sub FillCombo()
        Dim I, Ct, Dt, NameId As Integer
        Dim SqName, FirstWord As String

        cboSq.Items.Clear()
        For I = 0 To fclsMain.SquadronTable.Length - 1
            ' The squadron's entity type minus the offset gives its class-table index, whose
            ' dataType points at the unit data; only the unit's first vehicle type is compared.
            Ct = fclsMain.SquadronTable(I).entityType - ENTITY_TYPE_OFFSET
            Dt = fclsMain.classTableEntries(Ct).dataType
            Dim Veh = fclsMain.UnitDataEntries(Dt).VehicleType(0)
            FirstWord = fclsMain.GetUnitVehName(Dt)
            NameId = fclsMain.SquadronTable(I).name_id
            SqName = CStr(NameId) & L.GetNumExt(NameId)
            If Veh = m_FlightVeh Then
                cboSq.Items.Add(FirstWord & " " & SqName & " (" & CStr(I) & ")")
            End If
        Next

        If Not cboSq.Items.Count = 0 Then
            cboSq.SelectedIndex = 0
        Else
            Dim vehType As String
            ' With nothing to list, FlightVeh is used as a class-table index whose dataType
            ' locates the vehicle name for the message.
            Dim VehDt As Integer = fclsMain.classTableEntries(m_FlightVeh).dataType
            vehType = L.FixName(fclsMain.VehicleDataEntries(VehDt).Name)
            MessageBox.Show("No squadron with type: " & vehType & " found." & vbCrLf & _
                            "First create a new squadron.", "Message", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub CommitSel()
        Dim Pos As Integer
        Dim selSq As String

        selSq = cboSq.SelectedItem
        Pos = selSq.IndexOf("(")
        ' A missing "(" gives -1 and fails this test, as does text that starts with "(".
        If Pos >= 1 Then
            ' Mid is 1-based, so Pos + 2 starts just after the "(". For "Name (12)", Pos is 5, Mid
            ' from 7 gives "12)", and dropping ")" leaves 12. Only the first "(" is used, so an
            ' earlier "(" in the text leaves non-numeric text and a result of -1.
            selSq = Mid(selSq, Pos + 2, selSq.Length)
            Pos = selSq.IndexOf(")")
            selSq = selSq.Replace(")", "")
            selSq = Trim(selSq)
            If IsNumeric(selSq) Then
                m_SquadNr = CInt(selSq)
            Else
                m_SquadNr = -1
            End If
        Else
            m_SquadNr = -1
        End If
    End Sub

End Class
End Namespace
