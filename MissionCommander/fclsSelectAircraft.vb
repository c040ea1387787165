' Lets the user pick an aircraft type from the vehicle table and reports which entry was chosen.
' On load, the combo is filled with the FixName form of each vehicle entry whose class-table entry
' has domain 2 and class 7, and the list is then sorted. On Apply, the same filter runs again and
' the selected name is matched back to its vehicle entry. The caller reads VehNr and Ct
' afterwards, and both are -1 when no entry matches.
Imports BMSUtils
Imports System.Windows.Forms

Namespace MissionCommander
Public Class fclsSelectAircraft
    Dim L As New CampLib
    ''' <summary>
    ''' Class-table index of the chosen vehicle, copied from its Index, or -1 after CommitSel finds
    ''' no match.
    ''' </summary>
    Private m_Ct As Integer
    Public Property Ct() As Integer
        Get
            Return m_Ct
        End Get
        Set(ByVal value As Integer)
            m_Ct = value
        End Set
    End Property

    ''' <summary>
    ''' Position of the chosen entry in VehicleDataEntries, or -1 when nothing matched.
    ''' </summary>
    Private m_VehNr As Integer
    Public Property VehNr() As Integer
        Get
            Return m_VehNr
        End Get
        Set(ByVal value As Integer)
            m_VehNr = value
        End Set
    End Property


    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        CommitSel()
    End Sub

    Private Sub fclsSelectAircraft_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillCombo()
    End Sub

    Private Sub fclsSelectSq_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim FormMiddle, FormLocation As Point

        ' Sizes the form to end 35 pixels right of and 50 pixels below the Apply button, then
        ' centres it over the main form; the halved sizes can be fractional and are rounded when
        ' stored into the integer point.
        Width = btnApply.Location.X + btnApply.Width + 35
        Height = btnApply.Location.Y + btnApply.Height + 50

        FormMiddle.X = fclsMain.Location.X + fclsMain.Width / 2
        FormMiddle.Y = fclsMain.Location.Y + fclsMain.Height / 2
        FormLocation.X = FormMiddle.X - Width / 2
        FormLocation.Y = FormMiddle.Y - Height / 2
        Location = FormLocation
    End Sub

    Private Sub FillCombo()
        Dim Ct As Integer
        Dim AcName As String

        cboAc.Items.Clear()

        For I = 0 To fclsMain.VehicleDataEntries.Length - 1
            'Get vehicle name
            Ct = fclsMain.VehicleDataEntries(I).Index
            ' Entries whose Index falls outside the class table are skipped rather than used as an
            ' index.
            If Ct >= 0 And Ct < fclsMain.classTableEntries.Length Then
                If fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_CLASS) = 7 Then
                    'Aircraft
                    AcName = L.FixName(fclsMain.VehicleDataEntries(I).Name)
                    cboAc.Items.Add(AcName)
                End If
            End If
        Next

        ' Sorting reorders the names, so a combo position no longer matches a vehicle position;
        ' CommitSel therefore matches by name instead.
        cboAc.Sorted = True
        If Not cboAc.Items.Count = 0 Then
            cboAc.SelectedIndex = 0
        End If
    End Sub

    Private Sub CommitSel()
        m_VehNr = -1
        m_Ct = -1

        For I = 0 To fclsMain.VehicleDataEntries.Length - 1
            Dim Ct As Integer = fclsMain.VehicleDataEntries(I).Index
            If Ct >= 0 AndAlso Ct < fclsMain.classTableEntries.Length AndAlso fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_CLASS) = 7 Then
                ' Names are compared after FixName, so when two aircraft share a fixed name the
                ' first one in table order wins.
                If cboAc.SelectedItem = L.FixName(fclsMain.VehicleDataEntries(I).Name) Then
                    'found the selected vehicle
                    m_VehNr = I
                    m_Ct = fclsMain.VehicleDataEntries(I).Index
                    Exit For
                End If
            End If
        Next

    End Sub

End Class
End Namespace
