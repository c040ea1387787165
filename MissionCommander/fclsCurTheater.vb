' Lets the user edit a theater string: the public field fills the text box on load, and a button
' click copies the text back.
Namespace MissionCommander
Public Class fclsCurTheater

    Public curTheater As String

    Private Sub fclsCurTheater_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtCurTheater.Text = curTheater
    End Sub

    Private Sub btnApple_Click(sender As Object, e As EventArgs) Handles btnApple.Click
        ' Typing alone changes nothing; curTheater changes only on this click.
        curTheater = txtCurTheater.Text
    End Sub

End Class
End Namespace
