' Edits one entry of a flight radio array (callsign, UHF, VHF and UHF backup frequencies), showing
' each frequency in MHz while the array stores the typed MHz value times 1000. On load, the AddNew
' flag picks the mode: either blank fields with the Add button, or fields filled from entry Nr
' with the Save button. Each edit of a frequency box runs a check through fclsMain's validators
' and colours the matching info label. Save writes the controls back into the array at Nr, and Add
' first grows the array by one slot. Callers set FltRadio, AddNew and Nr before the form loads and
' read FltRadio back afterwards.
Namespace MissionCommander
Public Class fclsRadio

    ''' <summary>
    ''' Selects add or edit mode in the Load handler, so it only takes effect if set before the form
    ''' is shown.
    ''' </summary>
    Public Property AddNew As Boolean
        Get
            Return m_AddNew
        End Get
        Set(value As Boolean)
            m_AddNew = value
        End Set
    End Property
    Private m_AddNew As Boolean

    ''' <summary>
    ''' Index into FltRadio of the entry being edited; -1 makes FillData leave the controls empty,
    ''' and btnAdd overwrites it with the new last index.
    ''' </summary>
    Public Property Nr As Integer
        Get
            Return m_Nr
        End Get
        Set(value As Integer)
            m_Nr = value
        End Set
    End Property
    Private m_Nr As Integer


    ''' <summary>
    ''' After an Add, ReDim Preserve has replaced the array with a longer one, so only this
    ''' property, not the caller's old reference, holds the new entry.
    ''' </summary>
    Public Property FltRadio As fclsMain.FLtRad()
        Get
            Return m_FltRadio
        End Get
        Set(value As fclsMain.FLtRad())
            m_FltRadio = value
        End Set
    End Property
    Private m_FltRadio As fclsMain.FLtRad()

    Private Sub fclsRadio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'disabled Uhf Backup for AF 1.2
        If fclsMain.MinorPart < 36 Or fclsMain.Build < 23140 Then
            ' Below MinorPart 36 or Build 23140 the backup field is hidden, the buttons move left
            ' and the group and form narrow to close the gap, and the VHF range labels are
            ' rewritten.
            lblUHFBackup.Visible = False
            lblUhfBackupInfo.Visible = False
            lblUhfBackupRange.Visible = False
            mxtUHFBackup.Visible = False
            btnAdd.Location = New Point(485, 219)
            btnSave.Location = New Point(566, 219)
            grpTower.Width = 629
            lblVhfrange.Text = "118.00-144.00"
            lblVhfrange1.Text = "step 25"
            lblVhfrange2.Text = ""
            Width = 675
        End If

        ' In add mode btnAdd takes btnSave's position, so either mode shows a single button in the
        ' same place.
        If m_AddNew = True Then
            btnSave.Visible = False
            btnAdd.Visible = True
            btnAdd.Location = btnSave.Location
            FillNew()
        Else
            btnSave.Visible = True
            btnAdd.Visible = False
            FillData()
        End If

    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveData()
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Grows the array by one element and points Nr at it: with 3 entries the array becomes 4
        ' long and Nr becomes 3, which SaveData then fills; each further click appends another
        ' entry.
        ReDim Preserve m_FltRadio(m_FltRadio.Length)
        m_Nr = m_FltRadio.Length - 1
        SaveData()
    End Sub

    Private Sub mxtUHF_TextChanged(sender As Object, e As EventArgs) Handles mxtUHF.TextChanged
        CheckValidUhf()
    End Sub
    Private Sub mxtVHF_TextChanged(sender As Object, e As EventArgs) Handles mxtVHF.TextChanged
        CheckValidVHF()
    End Sub
    Private Sub mxtUHFBackup_TextChanged(sender As Object, e As EventArgs) Handles mxtUHFBackup.TextChanged
        CheckValidUhfBackup()
    End Sub


    Private Sub FillData()
        ' With no entry selected, the designer defaults and the labels are left as they are.
        If m_Nr = -1 Then Exit Sub

        txtCallsign.Text = m_FltRadio(m_Nr).Callsign

        ' Stored values are either numbers or "NONE", so only numbers are shown; dividing by 1000
        ' turns 251000 into 251 MHz.
        If IsNumeric(m_FltRadio(m_Nr).Uhf) Then
            mxtUHF.Text = (CDbl(m_FltRadio(m_Nr).Uhf) / 1000)
        End If
        ' Runs even when nothing was loaded, so the label always reflects the current text.
        CheckValidUhf()

        If IsNumeric(m_FltRadio(m_Nr).Vhf) Then
            ' Values below 118000 get a leading "0" so they show three integer digits: 99500
            ' becomes "099.5".
            If CDbl(m_FltRadio(m_Nr).Vhf) < 118000 Then
                Dim ValueInMHZ As String
                ValueInMHZ = (CDbl(m_FltRadio(m_Nr).Vhf) / 1000)
                mxtVHF.Text = "0" & ValueInMHZ
            Else
                mxtVHF.Text = (CDbl(m_FltRadio(m_Nr).Vhf) / 1000)
            End If
        End If
        CheckValidVHF()
        'disabled Uhf Backup for AF 1.2
        If fclsMain.MinorPart >= 36 And fclsMain.Build >= 23140 Then
            ' Uses the same version test as Load, so the backup is filled only when its box is
            ' visible.
            If IsNumeric(m_FltRadio(m_Nr).UhfBackup) Then
                mxtUHFBackup.Text = (CDbl(m_FltRadio(m_Nr).UhfBackup) / 1000)
            End If
            CheckValidUhfBackup()
        End If

    End Sub
    Private Sub FillNew()
        txtCallsign.Text = ""
        ' The Single 0 becomes the text "0", which the checks read as 0 and SaveData stores as
        ' "NONE".
        mxtUHF.Text = 0.0F
        mxtVHF.Text = 0.0F
        mxtUHFBackup.Text = 0.0F


    End Sub
    ''' <summary>
    ''' Converts the box text to an Integer of MHz times 1000 ("251.5" gives 251500, non-numeric
    ''' text gives 0), asks fclsMain.CheckValidUHF for a code and maps codes -1 to 7 to a message
    ''' and colour. Any other code blanks the text and keeps the previous colour.
    ''' </summary>
    Private Sub CheckValidUhf()

        Dim UhfValeurInMHzString As String           'string Uhf input in MHz
        Dim UhfValueInHZ As Integer
        Dim UhfCheckResult As Integer
        Dim Out As String = ""

        UhfValeurInMHzString = mxtUHF.Text
        If IsNumeric(UhfValeurInMHzString) Then
            UhfValueInHZ = CDbl(UhfValeurInMHzString) * 1000         ' ->1000 iso 10^6 because typed value is in MHZ for the UHF form
        Else
            UhfValueInHZ = 0
        End If

        UhfCheckResult = fclsMain.CheckValidUHF(UhfValueInHZ)

        Select Case UhfCheckResult
            Case -1
                Out = "No Frequency"
                lblUhfInfo.BackColor = Color.LightGray
            Case 0
                Out = "Frequency OK"
                lblUhfInfo.BackColor = Color.LightGreen
            Case 1
                Out = "Not valid"
                lblUhfInfo.BackColor = Color.Red
            Case 2
                Out = "Not valid, too low"
                lblUhfInfo.BackColor = Color.Red
            Case 3
                Out = "Not valid, too high"
                lblUhfInfo.BackColor = Color.Red
            Case 4
                Out = "Caution, Guard frequency"
                lblUhfInfo.BackColor = Color.LightYellow
            Case 5
                Out = "Caution, "
                lblUhfInfo.BackColor = Color.LightYellow
            Case 6
                Out = "Caution, "
                lblUhfInfo.BackColor = Color.LightYellow
            Case 7
                Out = "Caution, "
                lblUhfInfo.BackColor = Color.LightYellow
        End Select

        lblUhfInfo.Text = Out

    End Sub
    ''' <summary>
    ''' Same conversion and mapping as CheckValidUhf, using the UHF validator for the backup box and
    ''' writing to the backup label.
    ''' </summary>
    Private Sub CheckValidUhfBackup()

        Dim UhfBackupValeurInMHzString As String           'string Uhf input in MHz
        Dim UhfBackupValueInHZ As Integer
        Dim UhfBackupCheckResult As Integer
        Dim Out As String = ""

        UhfBackupValeurInMHzString = mxtUHFBackup.Text
        If IsNumeric(UhfBackupValeurInMHzString) Then
            UhfBackupValueInHZ = CDbl(UhfBackupValeurInMHzString) * 1000         ' ->1000 iso 10^6 because typed value is in MHZ for the UHF form
        Else
            UhfBackupValueInHZ = 0
        End If

        UhfBackupCheckResult = fclsMain.CheckValidUHF(UhfBackupValueInHZ)

        Select Case UhfBackupCheckResult
            Case -1
                Out = "No Frequency"
                lblUhfBackupInfo.BackColor = Color.LightGray
            Case 0
                Out = "Frequency OK"
                lblUhfBackupInfo.BackColor = Color.LightGreen
            Case 1
                Out = "Not valid"
                lblUhfBackupInfo.BackColor = Color.Red
            Case 2
                Out = "Not valid, too low"
                lblUhfBackupInfo.BackColor = Color.Red
            Case 3
                Out = "Not valid, too high"
                lblUhfBackupInfo.BackColor = Color.Red
            Case 4
                Out = "Caution, Guard frequency"
                lblUhfBackupInfo.BackColor = Color.LightYellow
            Case 5
                Out = "Caution, "
                lblUhfBackupInfo.BackColor = Color.LightYellow
            Case 6
                Out = "Caution, "
                lblUhfBackupInfo.BackColor = Color.LightYellow
            Case 7
                Out = "Caution, "
                lblUhfBackupInfo.BackColor = Color.LightYellow
        End Select

        lblUhfBackupInfo.Text = Out

    End Sub
    ''' <summary>
    ''' Same scheme against fclsMain.CheckValidVHF; here codes 5 to 7 name a specific caution, where
    ''' the UHF checks show only "Caution, ".
    ''' </summary>
    Private Sub CheckValidVHF()

        Dim VhfValeurInMHzString As String           'string Vhf input in MHz
        Dim VhfValueInHZ As Integer
        Dim VhfCheckResult As Integer
        Dim Out As String = ""

        VhfValeurInMHzString = mxtVHF.Text
        If IsNumeric(VhfValeurInMHzString) Then
            VhfValueInHZ = CDbl(VhfValeurInMHzString) * 1000         ' ->1000 iso 10^6 because typed value is in MHZ for the VHF form
        Else
            VhfValueInHZ = 0
        End If

        VhfCheckResult = fclsMain.CheckValidVHF(VhfValueInHZ)

        Select Case VhfCheckResult
            Case -1
                Out = "No Frequency"
                lblVhfInfo.BackColor = Color.LightGray
            Case 0
                Out = "Frequency OK"
                lblVhfInfo.BackColor = Color.LightGreen
            Case 1
                Out = "Not valid"
                lblVhfInfo.BackColor = Color.Red
            Case 2
                Out = "Not valid, too low"
                lblVhfInfo.BackColor = Color.Red
            Case 3
                Out = "Not valid, too high"
                lblVhfInfo.BackColor = Color.Red
            Case 4
                Out = "Caution, Guard frequency"
                lblVhfInfo.BackColor = Color.LightYellow
            Case 5
                Out = "Caution, Ground frequency"
                lblVhfInfo.BackColor = Color.LightYellow
            Case 6
                Out = "Caution, Delivery frequency"
                lblVhfInfo.BackColor = Color.LightYellow
            Case 7
                Out = "Caution, Pilot to pilot frequency"
                lblVhfInfo.BackColor = Color.LightYellow
        End Select

        lblVhfInfo.Text = Out

    End Sub
    ''' <summary>
    ''' Writes the controls into m_FltRadio(m_Nr), so Nr must be a valid index. The implicit
    ''' conversion of each box's text to Double raises an exception if that text is not numeric.
    ''' </summary>
    Private Sub SaveData()

        Dim UhfValeurInMHz As Double
        Dim Uhf As Integer
        Dim VhfValeurInMHz As Double
        Dim Vhf As Integer
        Dim UhfBackupValeurInMHz As Double
        Dim UhfBackup As Integer

        m_FltRadio(m_Nr).Callsign = txtCallsign.Text

        UhfValeurInMHz = mxtUHF.Text
        Uhf = UhfValeurInMHz * 1000
        ' Zero is stored as "NONE", which FillData's IsNumeric test skips on reload, so an empty
        ' frequency comes back as the designer default.
        If Uhf = 0 Then
            m_FltRadio(m_Nr).Uhf = "NONE"
        Else
            m_FltRadio(m_Nr).Uhf = Uhf
        End If

        VhfValeurInMHz = mxtVHF.Text
        Vhf = VhfValeurInMHz * 1000
        If Vhf = 0 Then
            m_FltRadio(m_Nr).Vhf = "NONE"
        Else
            m_FltRadio(m_Nr).Vhf = Vhf
        End If

        'disabled Uhf Backup for AF 1.2
        If m_AddNew Or (fclsMain.MinorPart >= 36 And fclsMain.Build >= 23140) Then
            UhfBackupValeurInMHz = mxtUHFBackup.Text
            UhfBackup = UhfBackupValeurInMHz * 1000
            If UhfBackup = 0 Then
                m_FltRadio(m_Nr).UhfBackup = "NONE"
            Else
                m_FltRadio(m_Nr).UhfBackup = UhfBackup
            End If
        End If
    End Sub


End Class
End Namespace
