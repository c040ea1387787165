' Lets the user pick a theater database (.ct) file and, on OK, points fclsMain.objectdir at that
' file's folder. On load the form shows the theater name from the first CampaignTable entry and
' the default path, objectdir plus "Falcon4.ct". Browse stores the chosen path in FileName, and OK
' passes it to SetFileName.
Namespace MissionCommander
Public Class fclsTheater
    ''' <summary>
    ''' Stays Nothing until a file is picked in the dialog, so OK without browsing leaves objectdir
    ''' unchanged.
    ''' </summary>
    Private FileName As String

    Private Sub fclsTheater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblInfo.Text = "Change theater to " & fclsMain.CampaignTable(0).TheaterName
        ' This default path is only shown on the label and is never copied into FileName.
        lblTheaterLoc.Text = fclsMain.objectdir & "Falcon4.ct"
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim ofdFileLoc As New OpenFileDialog
        With ofdFileLoc
            .Title = "Point the the correct database location"
            .Filter = "*.ct|*.ct"
            .DefaultExt = ".ct"
            .FileName = "Falcon4.ct"
            .InitialDirectory = fclsMain.objectdir
            .Multiselect = False
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                FileName = ofdFileLoc.FileName
                lblTheaterLoc.Text = FileName
            End If
        End With
    End Sub

    Private Sub SetFileName()
        ' A missing or never-chosen file exits here, keeping the current objectdir.
        If Not IO.File.Exists(FileName) Then Exit Sub
        ' Cuts the file name, e.g. "C:\T\objects\Falcon4.ct" becomes
        ' "C:\T\objects\".
        fclsMain.objectdir = Mid(FileName, 1, FileName.Length - IO.Path.GetFileName(FileName).Length)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        SetFileName()
    End Sub

    Private Sub fclsTheater_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without calling SetFileName.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
