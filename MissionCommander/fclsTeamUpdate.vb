' Dialog that maps eight team slots onto a new list of teams. The caller sets OldTeams and
' NewTeams before showing it. On load, the old names go into the fixed labels, every combo box
' gets the new names, and a proposed mapping is built by matching names. Apply copies each combo's
' selected index into arrTeams, sets DialogResult to OK and closes, so the caller should read
' arrTeams after an OK result.
Option Explicit On
Option Infer On

Namespace MissionCommander
Public Class fclsTeamUpdate

    Private m_OldTeams As BMSUtils.Team()
    Private m_NewTeams As BMSUtils.Team()
    ''' <summary>
    ''' One entry per slot, each an index into NewTeams; it may be replaced by a new array during
    ''' load, so callers read it back through arrTeams.
    ''' </summary>
    Private m_arrTeams As Byte()

    Public Property OldTeams() As BMSUtils.Team()
        Get
            Return m_OldTeams
        End Get
        Set(ByVal value As BMSUtils.Team())
            m_OldTeams = value
        End Set
    End Property
    Public Property NewTeams() As BMSUtils.Team()
        Get
            Return m_NewTeams
        End Get
        Set(ByVal value As BMSUtils.Team())
            m_NewTeams = value
        End Set
    End Property

    Public Property arrTeams() As Byte()
        Get
            Return m_arrTeams
        End Get
        Set(ByVal value As Byte())
            m_arrTeams = value
        End Set
    End Property

    ''' <summary>
    ''' Both team arrays must be set before this runs, because the fill steps read their Length. The
    ''' combo boxes are filled before SetNewTeams assigns SelectedIndex, which would fail on empty
    ''' lists.
    ''' </summary>
    Private Sub fclsTeamUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call fillCombobox()
        Call SetOldTeams()
        Call SetNewTeams()
        ' Covers the case where SetNewTeams exits early, so that Apply still has eight slots to
        ' write into.
        If m_arrTeams Is Nothing Then
            ReDim m_arrTeams(7)
        End If
    End Sub

    Private Sub fclsTeamUpdate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim form_center As Point
        ' Dividing with / gives a Double, which is rounded when stored in the Integer Point
        ' fields. This centres the dialog over the main form's bounds rather than the screen.
        form_center.X = fclsMain.Location.X + fclsMain.Width / 2
        form_center.Y = fclsMain.Location.Y + fclsMain.Height / 2

        Dim new_location As Point
        new_location.X = form_center.X - Me.Width / 2
        new_location.Y = form_center.Y - Me.Height / 2
        Me.Location = new_location
    End Sub
    ''' <summary>
    ''' Shows the chosen index, not the name. For example, picking the third entry gives "Team 2".
    ''' </summary>
    Private Sub cboNewTeam0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam0.SelectedIndexChanged
        lblSelTeam0.Text = "Team " & cboNewTeam0.SelectedIndex
    End Sub
    Private Sub cboNewTeam1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam1.SelectedIndexChanged
        lblSelTeam1.Text = "Team " & cboNewTeam1.SelectedIndex
    End Sub
    Private Sub cboNewTeam2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam2.SelectedIndexChanged
        lblSelTeam2.Text = "Team " & cboNewTeam2.SelectedIndex
    End Sub
    Private Sub cboNewTeam3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam3.SelectedIndexChanged
        lblSelTeam3.Text = "Team " & cboNewTeam3.SelectedIndex
    End Sub
    Private Sub cboNewTeam4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam4.SelectedIndexChanged
        lblSelTeam4.Text = "Team " & cboNewTeam4.SelectedIndex
    End Sub
    Private Sub cboNewTeam5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam5.SelectedIndexChanged
        lblSelTeam5.Text = "Team " & cboNewTeam5.SelectedIndex
    End Sub
    Private Sub cboNewTeam6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam6.SelectedIndexChanged
        lblSelTeam6.Text = "Team " & cboNewTeam6.SelectedIndex
    End Sub
    Private Sub cboNewTeam7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewTeam7.SelectedIndexChanged
        lblSelTeam7.Text = "Team " & cboNewTeam7.SelectedIndex
    End Sub
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Apply does nothing until all eight slots have a selection, so the dialog stays open.
        If cboNewTeam0.SelectedIndex < 0 OrElse cboNewTeam1.SelectedIndex < 0 OrElse _
           cboNewTeam2.SelectedIndex < 0 OrElse cboNewTeam3.SelectedIndex < 0 OrElse _
           cboNewTeam4.SelectedIndex < 0 OrElse cboNewTeam5.SelectedIndex < 0 OrElse _
           cboNewTeam6.SelectedIndex < 0 OrElse cboNewTeam7.SelectedIndex < 0 Then Exit Sub
        ' Only slots 0 to 7 are overwritten; any later entries keep the values proposed by
        ' SetNewTeams.
        m_arrTeams(0) = CByte(cboNewTeam0.SelectedIndex)
        m_arrTeams(1) = CByte(cboNewTeam1.SelectedIndex)
        m_arrTeams(2) = CByte(cboNewTeam2.SelectedIndex)
        m_arrTeams(3) = CByte(cboNewTeam3.SelectedIndex)
        m_arrTeams(4) = CByte(cboNewTeam4.SelectedIndex)
        m_arrTeams(5) = CByte(cboNewTeam5.SelectedIndex)
        m_arrTeams(6) = CByte(cboNewTeam6.SelectedIndex)
        m_arrTeams(7) = CByte(cboNewTeam7.SelectedIndex)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub fillCombobox()
        Dim i As Integer
        cboNewTeam0.Items.Clear()
        cboNewTeam1.Items.Clear()
        cboNewTeam2.Items.Clear()
        cboNewTeam3.Items.Clear()
        cboNewTeam4.Items.Clear()
        cboNewTeam5.Items.Clear()
        cboNewTeam6.Items.Clear()
        cboNewTeam7.Items.Clear()

        ' All eight lists get the same items in NewTeams order, so a combo index is also an index
        ' into NewTeams.
        For i = 0 To m_NewTeams.Length - 1
            cboNewTeam0.Items.Add(m_NewTeams(i).name)
            cboNewTeam1.Items.Add(m_NewTeams(i).name)
            cboNewTeam2.Items.Add(m_NewTeams(i).name)
            cboNewTeam3.Items.Add(m_NewTeams(i).name)
            cboNewTeam4.Items.Add(m_NewTeams(i).name)
            cboNewTeam5.Items.Add(m_NewTeams(i).name)
            cboNewTeam6.Items.Add(m_NewTeams(i).name)
            cboNewTeam7.Items.Add(m_NewTeams(i).name)
        Next i
    End Sub
    Private Sub SetOldTeams()
        lblTeam0.Text = ""
        lblTeam1.Text = ""
        lblTeam2.Text = ""
        lblTeam3.Text = ""
        lblTeam4.Text = ""
        lblTeam5.Text = ""
        lblTeam6.Text = ""
        lblTeam7.Text = ""

        ' Labels for slots beyond the old team count stay blank.
        If Me.OldTeams.Length >= 1 Then : lblTeam0.Text = Me.OldTeams(0).name : End If
        If Me.OldTeams.Length >= 2 Then : lblTeam1.Text = Me.OldTeams(1).name : End If
        If Me.OldTeams.Length >= 3 Then : lblTeam2.Text = Me.OldTeams(2).name : End If
        If Me.OldTeams.Length >= 4 Then : lblTeam3.Text = Me.OldTeams(3).name : End If
        If Me.OldTeams.Length >= 5 Then : lblTeam4.Text = Me.OldTeams(4).name : End If
        If Me.OldTeams.Length >= 6 Then : lblTeam5.Text = Me.OldTeams(5).name : End If
        If Me.OldTeams.Length >= 7 Then : lblTeam6.Text = Me.OldTeams(6).name : End If
        If Me.OldTeams.Length >= 8 Then : lblTeam7.Text = Me.OldTeams(7).name : End If
    End Sub
    ''' <summary>
    ''' Builds the proposed mapping: each slot that had an old team points to the new team with the
    ''' same name. Example: old [A,B,C] and new [B,A,C,D] give the defaults 0,1,2,3,3,3,3,3, then
    ''' A→1, B→0 and C→2 with slot 3 kept, so the result is [1,0,2,3,3,3,3,3].
    ''' </summary>
    Private Sub SetNewTeams()
        Dim i As Integer
        Dim title_old As String
        Dim title_new As String

        ' With fewer new teams than old, no mapping is proposed and every combo is left
        ' unselected, so the user must pick all eight.
        If Me.m_NewTeams.Length < Me.m_OldTeams.Length Then
            Exit Sub
        End If

        ' Resizing to NewTeams.Length, but to no fewer than eight, drops any extra passed-in entries.
        Array.Resize(Me.m_arrTeams, Math.Max(8, Me.m_NewTeams.Length))

        ' Fill Teams with new Index; slots past the last new team take the last new team.
        For i = 0 To Me.m_arrTeams.Length - 1
            Me.m_arrTeams(i) = CType(Math.Min(i, Me.m_NewTeams.Length - 1), Byte)
        Next i

        ' Only slots below the new team count are matched; the slots after them keep their
        ' default.
        For i = 0 To Me.m_NewTeams.Length - 1
            If i < Me.OldTeams.Length Then
                title_old = Me.m_OldTeams(i).name
            Else
                ' The "Nothing" sentinel marks a slot with no old team. An old team actually named
                ' "Nothing" is treated the same way.
                title_old = "Nothing"
            End If
            If title_old <> "Nothing" Then
                Dim new_index As Integer
                ' The search does not stop at the first hit, so with duplicate names the last
                ' match wins. If nothing matches, the slot keeps its default, which equals i here
                ' because i is below the new length.
                For new_index = 0 To Me.NewTeams.Length - 1
                    title_new = m_NewTeams(new_index).name
                    If title_old = title_new Then
                        m_arrTeams(i) = CType(new_index, Byte)
                    End If
                Next new_index
            Else
                ' A slot past the old teams maps to the new team at the same position.
                m_arrTeams(i) = CType(i, Byte)
            End If

        Next i

        ' Needs at least eight entries, which the resize above ensures.
        ' Each assignment raises SelectedIndexChanged, which refreshes the matching Sel label.
        cboNewTeam0.SelectedIndex = Me.m_arrTeams(0)
        cboNewTeam1.SelectedIndex = Me.m_arrTeams(1)
        cboNewTeam2.SelectedIndex = Me.m_arrTeams(2)
        cboNewTeam3.SelectedIndex = Me.m_arrTeams(3)
        cboNewTeam4.SelectedIndex = Me.m_arrTeams(4)
        cboNewTeam5.SelectedIndex = Me.m_arrTeams(5)
        cboNewTeam6.SelectedIndex = Me.m_arrTeams(6)
        cboNewTeam7.SelectedIndex = Me.m_arrTeams(7)

    End Sub

End Class
End Namespace
