' Shows a dialog for picking a replacement vehicle for the one named in PrevName, from vehicle
' entries whose class domain value is 2. Load reads PrevName, Proposed and SqInfo, so these need
' values before the form loads. Load then fills the list and tries to preselect the proposed name
' without regard to case. Every selection change recomputes NewName and VehId through the main
' form. Apply copies the checkbox into Always, and Cancel sets the main form's StopConvert flag.
Imports BMSUtils

Namespace MissionCommander
Public Class fclsSelectAc
    Private L As New CampLib
    Private m_Always As Boolean
    Private m_PrevName As String
    Private m_NewName As String
    Private m_VehId As Integer
    Private m_Proposed As String
    Private m_SqInfo As String
    
    Public Property Always As Boolean
        Get
            Return m_Always
        End Get
        Set(ByVal value As Boolean)
            m_Always = value
        End Set
    End Property
    
    Public Property PrevName As String
        Get
            Return m_PrevName
        End Get
        Set(ByVal value As String)
            m_PrevName = value
        End Set
    End Property
    
    Public Property NewName As String
        Get
            Return m_NewName
        End Get
        Set(ByVal value As String)
            m_NewName = value
        End Set
    End Property
    
    Public Property VehId As Integer
        Get
            Return m_VehId
        End Get
        Set(ByVal value As Integer)
            m_VehId = value
        End Set
    End Property
    
    Public Property Proposed As String
        Get
            Return m_Proposed
        End Get
        Set(ByVal value As String)
            m_Proposed = value
        End Set
    End Property
    
    Public Property SqInfo As String
        Get
            Return m_SqInfo
        End Get
        Set(ByVal value As String)
            m_SqInfo = value
        End Set
    End Property
    
    Private Sub fclsSelectAc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillInfo()
        FillCombo()
        Me.lblPrevVeh.Text = m_PrevName
        Me.chbAlways.Checked = False
        ' A "not found" proposal falls back to the previous name; asterisks and outer spaces are
        ' then stripped, so " F-16C* " is matched as "F-16C".
        If LCase(m_Proposed) = "not found" Then m_Proposed = m_PrevName
        m_Proposed = m_Proposed.Replace("*", "")
        m_Proposed = Trim(m_Proposed)
        Dim item As String
        ' Setting SelectedIndex on each pass fires cboAc_SelectedIndexChanged every time, so
        ' NewName and VehId track each item tried, and the matched item's values are the ones
        ' kept.
        For i As Integer = 0 To Me.cboAc.Items.Count - 1
            Me.cboAc.SelectedIndex = i
            item = CStr(Me.cboAc.SelectedItem)
            If LCase(item) = LCase(m_Proposed) Then
                Me.cboAc.SelectedItem = item
                Me.chbAlways.Checked = True
                ' This comparison is case-sensitive, so only the exact lowercase proposal
                ' "aircraft" skips the green highlight.
                If m_Proposed = "aircraft" Then
                    Exit Sub
                End If
                Me.lblPrevVeh.BackColor = Color.LightGreen
                Me.lblNewVeh.BackColor = Color.LightGreen
                Exit Sub
            End If
        Next
        Me.cboAc.SelectedIndex = 0
    End Sub
    
    Private Sub fclsSelectAc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Sizes the form to end just past the Apply button's bottom-right corner.
        Me.Width = Me.btnApply.Location.X + Me.btnApply.Width + 35
        Me.Height = Me.btnApply.Location.Y + Me.btnApply.Height + 50
        
        Dim pMain As Point
        pMain.X = CInt(fclsMain.Location.X + fclsMain.Width / 2)
        pMain.Y = CInt(fclsMain.Location.Y + fclsMain.Height / 2)
        Dim pForm As Point
        ' The dialog is centred on the main form, then raised by a quarter of the main form's
        ' height: with a main form at Y 100 and 800 high, and a dialog 200 high, Y = 500 - 100 -
        ' 200 = 200.
        Dim vDis As Integer = CInt(fclsMain.Height / 4)
        pForm.X = CInt(pMain.X - Me.Width / 2)
        pForm.Y = CInt(pMain.Y - Me.Height / 2 - vDis)
        Me.Location = pForm
    End Sub
    
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' CheckState converts as a number, so Unchecked (0) gives False and any other state gives
        ' True.
        m_Always = CBool(Me.chbAlways.CheckState)
    End Sub
    
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        fclsMain.StopConvert = True
    End Sub
    
    Private Sub cboAc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAc.SelectedIndexChanged
        m_NewName = L.FixName(CStr(Me.cboAc.SelectedItem))
        m_VehId = fclsMain.GetVCDIDfromName(m_NewName)
        Me.lblNewVeh.Text = m_NewName
    End Sub
    
    Private Sub FillInfo()
        Me.lblVeh.Text = m_PrevName
        Me.lblInfo.Text = "Squadron: " & m_SqInfo
    End Sub
    
    Private Sub FillCombo()
        Me.cboAc.Items.Clear()
        Dim f As String
        Dim classIdx As Integer
        ' Each vehicle entry's Index selects its class-table row, and that row's domain value
        ' decides whether the vehicle is listed.
        For i As Integer = 0 To fclsMain.VehicleDataEntries.Length - 1
            classIdx = fclsMain.VehicleDataEntries(i).Index
            If fclsMain.classTableEntries(classIdx).vuClassData.classInfo_(VU_DOMAIN) = 2 Then
                f = L.FixName(New String(fclsMain.VehicleDataEntries(i).Name))
                If LCase(f) <> "_empty slot" Then
                    Me.cboAc.Items.Add(f)
                End If
            End If
        Next
        ' The list is sorted before Load searches it, so the fallback index 0 is the
        ' alphabetically first name.
        Me.cboAc.Sorted = True
    End Sub
    
End Class
End Namespace
