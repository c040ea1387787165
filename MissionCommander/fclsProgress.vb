' Small progress window, sized to fit its progress bar and percentage label and centred over
' fclsMain when it loads. After changing pgrPercent.Value, callers invoke SetLabel to update the
' percentage text.
Namespace MissionCommander
Public Class fclsProgress

    Private Sub fclsProgress_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim ptCenter As New Point(fclsMain.Location)
        Dim CenterWidth As Integer = fclsMain.Width
        Dim CenterHeight As Integer = fclsMain.Height
        Dim ptTopLeft As New Point(fclsMain.Location)

        Me.Height = Me.pgrPercent.Location.Y + Me.pgrPercent.Height + 45
        Me.Width = Me.lblProcent.Location.X + Me.lblProcent.Width + 20

        ' Subtracting half this form's size from fclsMain's centre point centres the window.
        ptTopLeft.X = (ptCenter.X + CenterWidth / 2) - (Me.Width / 2)
        ptTopLeft.Y = (ptCenter.Y + CenterHeight / 2) - (Me.Height / 2)

        Location = ptTopLeft

    End Sub

    Public Sub SetLabel()
        Me.lblProcent.Text = Me.pgrPercent.Value & "%"
    End Sub


End Class
End Namespace
