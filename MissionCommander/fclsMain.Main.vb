Namespace MissionCommander
Partial Public Class fclsMain

    ''' <summary>
    ''' The space the designer leaves right of and below tabMain in the window (ClientSize 1525 x 961,
    ''' tabMain at 12, 90 with size 1469 x 836); Resize keeps it.
    ''' </summary>
    Private Const TabMainMarginRight As Integer = 44
    Private Const TabMainMarginBottom As Integer = 35

#Region "Form events"

    ''' <summary>
    ''' Keeps the main tabs filling the window and the map filling the Map tab left of the selection
    ''' panel (which is docked right); lblCntW and lblCntH show the map's size. A minimized window
    ''' keeps the last layout.
    ''' </summary>
    Private Sub fclsMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The window is resized while InitializeComponent runs, before the controls exist.
        If tabMain Is Nothing OrElse cntMap Is Nothing OrElse pnlMapSelection Is Nothing Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        tabMain.Size = New Size(Math.Max(Me.ClientSize.Width - tabMain.Left - TabMainMarginRight, 100), _
                                Math.Max(Me.ClientSize.Height - tabMain.Top - TabMainMarginBottom, 100))
        cntMap.Size = New Size(Math.Max(pnlMapSelection.Left - cntMap.Left - 3, 100), _
                               Math.Max(tabMap.ClientSize.Height - cntMap.Top - 3, 100))
        lblCntW.Text = "W: " & cntMap.Width
        lblCntH.Text = "H: " & cntMap.Height
    End Sub

    ''' <summary>
    ''' Hovering the window outside the map gives back the arrow cursor the map replaces with its
    ''' cross.
    ''' </summary>
    Private Sub fclsMain_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the settings (window place and size, folders, last files, map options) to the setup
    ''' file before the window closes.
    ''' </summary>
    Private Sub fclsMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSetup()
    End Sub

    ''' <summary>
    ''' Shows the program's name, version and author as the window title gives them.
    ''' </summary>
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        MessageBox.Show(Me.Text, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "Generic helpers"

    ''' <summary>
    ''' Creates the folder (and any missing parent) when it does not exist yet.
    ''' </summary>
    Public Sub CheckForDir(ByVal strPath As String)
        If Not System.IO.Directory.Exists(strPath) Then
            System.IO.Directory.CreateDirectory(strPath)
        End If
    End Sub

    ''' <summary>
    ''' True for an even number (0, 2, -4 ...); a fraction such as 2.5 is not even.
    ''' </summary>
    Public Function IsEven(ByVal Number As Double) As Boolean
        Return Number Mod 2 = 0
    End Function

    ''' <summary>
    ''' Returns a new bitmap of the image drawn at the given size. With preserveAspectRatio the image
    ''' keeps its proportions and fits inside size (800x400 into 200x200 gives 200x100). The caller
    ''' owns the new bitmap; the source is left as it is.
    ''' </summary>
    Public Function ResizeImage(ByVal image As Image, ByVal size As Size, Optional ByVal preserveAspectRatio As Boolean = True) As Bitmap
        Dim newWidth As Integer = size.Width
        Dim newHeight As Integer = size.Height

        If preserveAspectRatio Then
            Dim percentWidth As Single = CSng(size.Width) / CSng(image.Width)
            Dim percentHeight As Single = CSng(size.Height) / CSng(image.Height)
            Dim percent As Single = Math.Min(percentWidth, percentHeight)
            newWidth = CInt(image.Width * percent)
            newHeight = CInt(image.Height * percent)
        End If

        Dim newImage As New Bitmap(newWidth, newHeight)
        Using g As Graphics = Graphics.FromImage(newImage)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

#End Region

End Class
End Namespace
