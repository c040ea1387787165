' Dialog that lets the user pick a first owner and a current owner team by index into
' fclsMain.TeamBasicInfoTable. The caller sets FirstOwner and CurrentOwner before showing it, and
' reads them back after an OK result. Load fills both combo boxes and selects the incoming
' indices, then Shown sizes the form and centres it over fclsMain. Outside scenario mode only the
' current-owner controls stay visible. The Same checkbox keeps the current owner locked to the
' first owner while it is checked.
Namespace MissionCommander
Public Class fclsChangeOwner

    Public FirstOwner As Integer
    Public CurrentOwner As Integer

    Private Sub fclsChangeOwner_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Both boxes start checked, so in non-scenario mode, where they are hidden, Apply still
        ' writes both fields.
        Me.chbFirstOwner.Checked = True
        Me.chbCurrentOwner.Checked = True
        If fclsMain.IsScenario = False Then
            Me.lblFirstOwner.Visible = False
            Me.cboFirstOwner.Visible = False
            Me.chbFirstOwner.Visible = False
            Me.chbCurrentOwner.Visible = False
            ' The first-owner row is hidden, so the remaining controls move up and the form
            ' shrinks.
            Me.lblCurrentOwner.Location = New Point(27, 20)
            Me.cboCurrentOwner.Location = New Point(114, 17)
            Me.btnCancel.Location = New Point(12, 59)
            Me.btnApply.Location = New Point(215, 59)
            Me.Height = 130
        End If

        FillFirstOwner()
        FillCurrOwner()
        ' An index outside the list throws, and the empty Catch leaves that combo box with no
        ' selection.
        Try
            Me.cboFirstOwner.SelectedIndex = FirstOwner
        Catch ex As Exception

        End Try
        Try
            Me.cboCurrentOwner.SelectedIndex = CurrentOwner
        Catch ex As Exception

        End Try

        ' Runs after both selections are set, so the Same box starts out matching the incoming
        ' values.
        CheckSame()

    End Sub

    Private Sub fclsChangeOwner_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        ' Width and height are taken from the Apply button, whose position depends on the mode
        ' chosen in Load.
        Me.Width = Me.btnApply.Location.X + Me.btnApply.Width + 35
        Me.Height = Me.btnApply.Location.Y + Me.btnApply.Height + 50

        Dim ptCenter As New Point
        ' For example, fclsMain at (100,100) and 800x600 gives a centre of (500,400), and a
        ' 300-wide form then gets X = 350.
        ptCenter.X = fclsMain.Location.X + fclsMain.Width / 2
        ptCenter.Y = fclsMain.Location.Y + fclsMain.Height / 2

        Dim ptTopLeft As New Point
        ptTopLeft.X = ptCenter.X - Me.Width / 2
        ptTopLeft.Y = ptCenter.Y - Me.Height / 2

        Location = ptTopLeft

    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click

        If Me.chbFirstOwner.Checked = False And Me.chbCurrentOwner.Checked = False Then
            MessageBox.Show("None of the item checkboxes have been selected, no change will be applied" & vbCrLf & _
                            "Select which one or both you want to change", "Message")
            ' DialogResult is left unset here, so the dialog stays open for another try.
            Exit Sub
        End If

        If Me.chbFirstOwner.Checked = True Then
            ' SelectedIndex is -1 if nothing was selected, and that value is stored as is.
            Me.FirstOwner = Me.cboFirstOwner.SelectedIndex
        End If

        If Me.chbCurrentOwner.Checked = True Then
            Me.CurrentOwner = Me.cboCurrentOwner.SelectedIndex
        End If

        ' Setting DialogResult closes a modally shown form and reports OK to the caller.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
    End Sub

    Private Sub FillFirstOwner()
        Me.cboFirstOwner.Items.Clear()
        For i As Integer = 0 To fclsMain.TeamBasicInfoTable.Length - 1
            Me.cboFirstOwner.Items.Add(fclsMain.TeamBasicInfoTable(i).teamName)
        Next
    End Sub

    Private Sub FillCurrOwner()
        Me.cboCurrentOwner.Items.Clear()
        For i As Integer = 0 To fclsMain.TeamBasicInfoTable.Length - 1
            Me.cboCurrentOwner.Items.Add(fclsMain.TeamBasicInfoTable(i).teamName)
        Next
    End Sub

    Private Sub CheckSame()
        ' Both branches set the same enabled state, so only chbSame depends on the comparison.
        If Me.cboFirstOwner.SelectedIndex = Me.cboCurrentOwner.SelectedIndex Then
            If fclsMain.IsScenario = True Then
                Me.chbSame.Checked = True
                Me.cboCurrentOwner.Enabled = True
            Else
                Me.chbSame.Checked = True
                Me.cboCurrentOwner.Enabled = True
            End If
        Else
            If fclsMain.IsScenario = True Then
                Me.chbSame.Checked = False
                Me.cboCurrentOwner.Enabled = True
            Else
                Me.chbSame.Checked = False
                Me.cboCurrentOwner.Enabled = True
            End If
        End If
    End Sub

    Private Sub cboFirstOwner_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFirstOwner.SelectedIndexChanged
        ' While Same is checked, any change of first owner is mirrored into the current owner.
        If Me.chbSame.Checked = True Then
            Me.cboCurrentOwner.SelectedIndex = Me.cboFirstOwner.SelectedIndex
        End If
    End Sub

    Private Sub chbSame_Click(sender As Object, e As System.EventArgs) Handles chbSame.Click
        If Me.chbSame.Checked = True Then
            Me.cboCurrentOwner.SelectedIndex = Me.cboFirstOwner.SelectedIndex
        Else
            Try
                Me.cboCurrentOwner.SelectedIndex = Me.CurrentOwner
            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
End Namespace
