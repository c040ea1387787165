' Question dialog whose caller sets What before showing it. A value of 0 words the choice as
' moving battalions and brigades to objectives, and 1 as moving squadrons to airbases. Any other
' value leaves the texts unchanged.
Namespace MissionCommander
Public Class fclsMoveQuestion
    Public What As Integer
    Private Sub fclsMoveQuestion_Load(sender As Object, e As EventArgs) Handles Me.Load
        If What = 0 Then
            ' moving battalions
            lblQuestion.Text = "Move Battalions and Brigades to..."
            btnClosestObj.Text = "Closest Objective"
            btnAssignedObj.Text = "Assigned Objective"
        ElseIf What = 1 Then
            ' moving squadrons
            lblQuestion.Text = "Move Squadrons to..."
            btnClosestObj.Text = "Closest Airbase"
            btnAssignedObj.Text = "Assigned Airbase"
        End If
    End Sub
End Class
End Namespace
