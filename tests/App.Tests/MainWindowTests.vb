Imports System.Drawing
Imports System.Windows.Forms
Imports MissionCommander

''' <summary>
''' The main window's layout (the Teams sub-tabs laid out by InitializeComponentPart6) and the zoom
''' rules of the map surface cntDrawingBoard. They open controls, so they run under xvfb-run.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Searches every nested control by name and returns the first match, or Nothing when there is
    ''' none.
    ''' </summary>
    Private Shared Function Find(ByVal frm As Form, ByVal name As String) As Control
        Dim found As Control() = frm.Controls.Find(name, True)
        Return If(found.Length = 0, Nothing, found(0))
    End Function

    <Fact>
    Public Sub MainWindow_TeamsSubTabsHoldTheirControls()
        Using frm As New fclsMain()
            Dim tabTeams As TabControl = CType(Find(frm, "tabTeams"), TabControl)
            ' Relations is the third page and Action the sixth.
            Assert.Equal(9, tabTeams.TabPages.Count)
            Assert.Equal("Relations", tabTeams.TabPages(2).Text)
            Assert.Equal("Action", tabTeams.TabPages(5).Text)

            ' Each control is checked under its parent: a group box, or a tab page whose Name
            ' matches the page.
            Assert.Same(Find(frm, "grpRelation"), Find(frm, "cboStanceT7").Parent)
            Assert.Same(Find(frm, "Relations"), Find(frm, "grpRelation").Parent)
            Assert.Same(Find(frm, "Stats"), Find(frm, "grpCurrStats").Parent)
            Assert.Same(Find(frm, "BonusPriority"), Find(frm, "dgvUnitPriority").Parent)
            Assert.Same(Find(frm, "Action"), Find(frm, "grpOffensiveAirAction").Parent)
            Assert.Same(Find(frm, "grpOffensiveAirAction"), Find(frm, "numOffStartTime").Parent)
            Assert.Same(Find(frm, "Other"), Find(frm, "grpAvailibility").Parent)
            Assert.Equal(21, CType(Find(frm, "tabMain"), TabControl).TabPages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DrawingBoard_ZoomOutsideItsRangeThrowsAndKeepsTheZoom()
        ' cntImageControl.ZoomFactor falls back to the minimum when the board refuses a value.
        Using board As New cntDrawingBoard()
            board.ZoomFactor = 2.0
            ' Half the minimum and twice the maximum both throw, and the zoom stays at 2.0.
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() board.ZoomFactor = cntDrawingBoard.MinZoom / 2)
            Assert.Throws(Of ArgumentOutOfRangeException)(Sub() board.ZoomFactor = cntDrawingBoard.MaxZoom * 2)
            Assert.Equal(2.0, board.ZoomFactor)
        End Using
    End Sub

    <Fact>
    Public Sub DrawingBoard_ZoomOutStopsAtZoomLimitAndZoomKeepsTheCentre()
        Using board As New cntDrawingBoard()
            board.Size = New Size(200, 100)
            board.Image = New Bitmap(1000, 1000)
            ' ZoomLimit 0.5 is the floor ZoomOut stops at.
            board.ZoomLimit = 0.5
            board.ZoomFactor = 1.0
            ' At zoom 1 with origin (100, 100), the board's centre (100, 50) shows image pixel
            ' (200, 150).
            board.Origin = New Point(100, 100)

            ' The image pixel at the centre (200, 150) stays there: origin 200 - 100/1.25 = 120.
            board.ZoomIn()
            Assert.Equal(1.25, board.ZoomFactor)
            ' Y is worked as for X: 150 - 50/1.25 = 110.
            Assert.Equal(New Point(120, 110), board.Origin)

            ' Ten steps down from 1.25 would pass 0.5, so ZoomOut has to stop at the limit.
            For i As Integer = 1 To 10
                board.ZoomOut()
            Next
            Assert.Equal(0.5, board.ZoomFactor)
        End Using
    End Sub

    <Fact>
    Public Sub DrawingBoard_KeepsACopyOfTheMapItIsHandedAndShowsIt()
        ' The map dialogs hand their drawn bitmap over and dispose it at once.
        Using board As New cntDrawingBoard()
            Dim bmp As New Bitmap(300, 200)
            board.ZoomFactor = 2.0
            board.BackgroundImage = bmp
            ' The bitmap is disposed right after being handed over, so the board must show its own
            ' copy.
            bmp.Dispose()
            ' A 300 x 200 image at zoom 2 shows as 600 x 400.
            Assert.Equal(New Size(600, 400), board.ApparentImageSize)
            Using shot As New Bitmap(50, 50)
                board.Size = New Size(50, 50)
                ' Drawing after the source bitmap is disposed must still work.
                board.DrawToBitmap(shot, New Rectangle(0, 0, 50, 50))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DrawingBoard_FitToScreenShowsTheWholeImage()
        Using board As New cntDrawingBoard()
            board.Size = New Size(400, 300)
            board.Image = New Bitmap(800, 1200)
            board.Origin = New Point(50, 60)
            ' Across, 400 / 800 = 0.5, and down, 300 / 1200 = 0.25. The smaller, 0.25, fits the
            ' whole 800 x 1200 image as 200 x 300, and the origin returns to (0, 0).
            board.fittoscreen()
            Assert.Equal(0.25, board.ZoomFactor)
            Assert.Equal(New Point(0, 0), board.Origin)
            Assert.Equal(New Size(200, 300), board.ApparentImageSize)
        End Using
    End Sub

End Class
