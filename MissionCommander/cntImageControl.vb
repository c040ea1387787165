' Wraps the DrawingBoard1 image board with a pair of scrollbars and turns its mouse events into
' map actions on fclsMain. Many properties and zoom methods forward straight to the board.
' ZoomFactor is scaled by ZoomLimit, so callers give a zoom relative to that limit. Mouse moves
' convert board pixels into theater coordinates in IntX and IntY, update fclsMain's position
' labels, and build a right-drag selection box in fclsMain's BoxStart and BoxEnd fields, which
' later clicks and presses read and clear. The board's SetScrollPositions event sizes the
' scrollbars, and scrollbar changes write back to the board's Origin and to fclsMain.MapPoint.
Namespace MissionCommander
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class cntImageControl

    ''' <summary>
    ''' Theater coordinates of the pointer, last written by MouseMove or MouseDoubleClick; the two
    ''' handlers compute them differently.
    ''' </summary>
    Public IntX As Integer
    Public IntY As Integer
    ''' <summary>
    ''' Raw board pixel position of the pointer from the last MouseMove, before any zoom or origin
    ''' is applied.
    ''' </summary>
    Public MouseX As Integer
    Public MouseY As Integer
    ''' <summary>
    ''' Board origin captured at the last MouseMove and used in that move's IntX and IntY
    ''' calculation.
    ''' </summary>
    Public OrigX As Integer
    Public OrigY As Integer

    ''' <summary>
    ''' Holds the limit locally; it reaches the board only when ZoomFactor is next assigned.
    ''' </summary>
    Dim m_ZoomLimit As Double
    Dim m_ScrollVisible As Boolean = False

#Region " Properties"

    ''' <summary>
    ''' This property and the ones below it pass straight through to DrawingBoard1 and keep no state
    ''' of their own in this control.
    ''' </summary>
    Public Property PanMode() As Boolean
        Get
            Return DrawingBoard1.PanMode
        End Get
        Set(ByVal value As Boolean)
            DrawingBoard1.PanMode = value
        End Set
    End Property

    Public Property PanButton() As MouseButtons
        Get
            Return DrawingBoard1.PanButton
        End Get
        Set(ByVal value As MouseButtons)
            DrawingBoard1.PanButton = value
        End Set
    End Property

    Public Property ZoomOnMouseWheel() As Boolean
        Get
            Return DrawingBoard1.ZoomOnMouseWheel
        End Get
        Set(ByVal value As Boolean)
            DrawingBoard1.ZoomOnMouseWheel = value
        End Set
    End Property

    Public Property ZoomLimit() As Double
        Get
            Return (m_ZoomLimit)
        End Get
        Set(ByVal value As Double)
            m_ZoomLimit = value
        End Set
    End Property

    Public Property ZoomFactor() As Double
        Get
            Return DrawingBoard1.ZoomFactor
        End Get
        Set(ByVal value As Double)
            Try
                ' A zero limit is replaced by a fixed default, so the multiplication below never
                ' collapses every zoom to zero.
                If m_ZoomLimit = 0.0 Then
                    m_ZoomLimit = 0.29296875
                End If
                DrawingBoard1.ZoomLimit = m_ZoomLimit
                ' The caller's value is relative to the limit: with a limit of 0.5, setting 2
                ' gives the board a zoom of 1.0.
                DrawingBoard1.ZoomFactor = value * m_ZoomLimit

            Catch ex As Exception
                'Failed to set it properly...too big or too small most likely
                DrawingBoard1.ZoomFactor = 0.1 'Set at min setting
            End Try
        End Set
    End Property

    Public Property Origin() As Point
        Get
            Return DrawingBoard1.Origin
        End Get
        Set(ByVal value As Point)
            DrawingBoard1.Origin = value
        End Set
    End Property

    Public Property StretchImageToFit() As Boolean
        Get
            Return DrawingBoard1.StretchImageToFit
        End Get
        Set(ByVal value As Boolean)
            DrawingBoard1.StretchImageToFit = value
        End Set
    End Property

    Public ReadOnly Property ApparentImageSize() As Drawing.Size
        Get
            Return DrawingBoard1.ApparentImageSize
        End Get
    End Property

    Public Sub fittoscreen()
        DrawingBoard1.fittoscreen()
    End Sub


    Public Sub InvertColors()
        DrawingBoard1.InvertColors()
    End Sub

    Public Sub ZoomIn()
        DrawingBoard1.ZoomIn()
    End Sub

    Public Sub ZoomOut()
        DrawingBoard1.ZoomOut()
    End Sub

    ''' <summary>
    ''' Controls whether or not scrollbars are visible
    ''' </summary>
    Public Property ScrollbarsVisible() As Boolean
        Get
            Return (m_ScrollVisible)
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored before the layout changes, so the getter reports the new setting
            ' straight away.
            m_ScrollVisible = value
            HScrollBar1.Visible = value
            VScrollBar1.Visible = value

            If value = False Then
                ' With the bars hidden, the board simply fills the whole control.
                DrawingBoard1.Dock = DockStyle.Fill
            Else
                'Must set the location and size manually
                DrawingBoard1.Dock = DockStyle.None
                DrawingBoard1.Location = New Point(0, 0)
                ' The board is shrunk by one bar's thickness on the right and at the bottom, so
                ' the vertical and horizontal bars sit beside it rather than over it.
                DrawingBoard1.Width = Me.ClientSize.Width - VScrollBar1.Width
                DrawingBoard1.Height = Me.ClientSize.Height - HScrollBar1.Height
            End If
        End Set
    End Property

#End Region

#Region " Overriden Properties"

    Public Overloads Property Image() As Drawing.Image
        Get
            Return DrawingBoard1.Image
        End Get
        Set(ByVal value As Drawing.Image)
            DrawingBoard1.Image = value

            ' Bars are only disabled here; SetScrollPositions turns them back on once an image is
            ' larger than the view.
            If value Is Nothing Then
                HScrollBar1.Enabled = False   'Do this incase the user clicks on the scrollbar
                VScrollBar1.Enabled = False
            End If
        End Set
    End Property

    Public Overloads Property initialimage() As Drawing.Image

        Get
            Return DrawingBoard1.initialimage
        End Get

        Set(ByVal value As Drawing.Image)
            ' Same pattern as Image: the value goes to the board first, then the bars are disabled
            ' if it is cleared.
            DrawingBoard1.initialimage = value

            If value Is Nothing Then
                HScrollBar1.Enabled = False   'Do this incase the user clicks on the scrollbar
                VScrollBar1.Enabled = False
            End If

        End Set
    End Property

    Public Overloads Property BackgroundImage() As Drawing.Image
        Get
            Return DrawingBoard1.BackgroundImage
        End Get
        Set(ByVal value As Drawing.Image)
            DrawingBoard1.BackgroundImage = value

            If value Is Nothing Then
                HScrollBar1.Enabled = False   'Do this incase the user clicks on the scrollbar
                VScrollBar1.Enabled = False
            End If
        End Set
    End Property

    Public Sub RotateFlip(ByVal RotateFlipType As Drawing.RotateFlipType)
        DrawingBoard1.RotateFlip(RotateFlipType)
    End Sub

#End Region

#Region " DrawingBoard1 Events"

    Private Sub DrawingBoard1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawingBoard1.GotFocus
        Me.Cursor = Cursors.Cross 'Change to the crosshair
    End Sub

    Private Sub DrawingBoard1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawingBoard1.Leave
        Me.Cursor = Cursors.Arrow 'Change to normal arrow if in pan mode
    End Sub
    Private Sub DrawingBoard1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawingBoard1.MouseDown
        ' A selection box counts as started only when both BoxstartX and BoxStartY are nonzero,
        ' because zero is the reset value.
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If fclsMain.BoxstartX <> 0 And fclsMain.BoxStartY <> 0 Then
                    ' Left press clears the selection flag, the box corners and TempMap, then
                    ' redraws so the old box disappears.
                    fclsMain.blnSelArea = False
                    fclsMain.BoxstartX = 0
                    fclsMain.BoxStartY = 0
                    fclsMain.BoxEndX = 0
                    fclsMain.BoxEndY = 0
                    fclsMain.TempMap = Nothing
                    fclsMain.DrawSelectBox()
                End If
            Case Windows.Forms.MouseButtons.Right
                If fclsMain.BoxstartX <> 0 And fclsMain.BoxStartY <> 0 Then
                    ' Size is taken before the corners are reset, because the reset would
                    ' otherwise zero the span.
                    Dim BoxWidth As Integer = System.Math.Abs(fclsMain.BoxEndX - fclsMain.BoxstartX)
                    Dim BoxHeight As Integer = System.Math.Abs(fclsMain.BoxEndY - fclsMain.BoxStartY)
                    fclsMain.BoxstartX = 0
                    fclsMain.BoxStartY = 0
                    fclsMain.BoxEndX = 0
                    fclsMain.BoxEndY = 0
                    fclsMain.TempMap = Nothing
                    ' Redraw only if the box spans more than 2 units in either direction, so a
                    ' bare right press that leaves a tiny box does not trigger a repaint.
                    If BoxWidth > 2 Or BoxHeight > 2 Then fclsMain.DrawSelectBox()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Select or list the items at the location on the map where we clicked
    ''' </summary>
    Private Sub DrawingBoard1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawingBoard1.MouseClick
        If fclsMain.blnMissionLoaded Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' A left click raises every pick flag at once; fclsMain's handlers decide which of
                ' them apply.
                fclsMain.SelectWpt = True
                fclsMain.SetTfLoc = True
                fclsMain.SetBatLoc = True
                fclsMain.SetBriLoc = True
                fclsMain.SelectObj = True
            End If


            If e.Button = Windows.Forms.MouseButtons.Right Then
                fclsMain.UpdateWpt = True
            End If

            If fclsMain.MainMapFocused Then
                Dim xPos As Int32
                Dim yPos As Int32

                Select Case e.Button
                    Case Windows.Forms.MouseButtons.Right
                        ' A right click either edits the current selection area or, with the ruler
                        ' on, works the ruler.
                        If Not (fclsMain.blnRuler) Then
                            If fclsMain.blnSelArea Then
                                fclsMain.EditSelArea()
                            End If
                        Else
                            ' MouseMove sets blnMoveMouse during a right-drag, so the click that
                            ' ends a drag only clears it instead of adding another ruler point.
                            If fclsMain.blnMoveMouse Then
                                fclsMain.blnMoveMouse = False
                            Else
                                fclsMain.RulerPoints()
                            End If
                            ' In ruler mode a right click stops here and never opens the selection
                            ' list below.
                            Exit Sub
                        End If
                End Select

                ' Clicks while a selection area is active do not pick items or open the list.
                If Not (fclsMain.blnSelArea) Then

                    'Set the coordinates so they are the same as the main map
                    fclsMain.MapClick.X = fclsMain.CurPos.X
                    fclsMain.MapClick.Y = fclsMain.CurPos.Y

                    'Determine the apparent location based on the dot location
                    fclsMain.MapPoint = DrawingBoard1.Origin

                    xPos = MousePosition.X - fclsMain.Location.X
                    yPos = (MousePosition.Y - 80) - fclsMain.Location.Y

                    Select Case e.Button
                        Case Windows.Forms.MouseButtons.Left
                            fclsMain.blnSelArea = False
                            fclsMain.lsbSelect.Visible = False
                            fclsMain.ClickItemOnMap()
                        Case Windows.Forms.MouseButtons.Right
                            ' The list opens 10 pixels below and right of the click point on the
                            ' board.
                            xPos = e.X + 10
                            yPos = e.Y + 10

                            'Change it so the list always appears on-screen
                            If xPos > 500 Then xPos = xPos - 50
                            ' Near the far edges the list is pulled back: a click at x 495 gives
                            ' 505, which moves to 455, and y 445 gives 455, which moves to 375.
                            If yPos > 450 Then yPos = yPos - 80

                            'Update where the location is
                            fclsMain.lsbSelect.Location = New System.Drawing.Point(xPos, yPos)

                            If fclsMain.lblInfo0.Visible = True Then
                                'we have to refresh the screen to remove the ruler!
                                fclsMain.lblInfo0.Visible = False
                                ' Refresh comes before SetLineSelect so the ruler is erased before
                                ' the list is filled and shown.
                                fclsMain.Refresh()
                                fclsMain.SetLineSelect()
                                fclsMain.lsbSelect.Visible = True
                                fclsMain.lsbSelect.BringToFront()
                            Else
                                fclsMain.SetLineSelect()
                                fclsMain.lsbSelect.Visible = True
                                fclsMain.lsbSelect.BringToFront()
                            End If
                    End Select
                End If
            End If
        End If
    End Sub

    Private Sub DrawingBoard1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawingBoard1.MouseDoubleClick
        If fclsMain.blnMissionLoaded Then

            Dim xPos As Integer
            Dim yPos As Integer
            ' Board pixels are divided by the zoom: a click at x 100 with zoom 0.5 gives 200.
            xPos = CInt(e.X / ZoomFactor)
            yPos = CInt(e.Y / ZoomFactor)


            'Determine the apparent location based on the dot location
            xPos = CInt((DrawingBoard1.Origin.X + xPos) / 2)
            ' The zoomed position is averaged with the origin: origin x 400 and 200 give (400 +
            ' 200) / 2 = 300.
            yPos = CInt((DrawingBoard1.Origin.Y + yPos) / 2)
            IntX = xPos
            ' Y is measured from the bottom, so it is flipped against the theater height from the
            ' first CampaignTable entry.
            IntY = fclsMain.CampaignTable(0).TheaterSizeY - yPos


            If fclsMain.MainMapFocused Then
                'Set the coordinates so they are the same as the main map
                fclsMain.MapClick.X = fclsMain.CurPos.X
                fclsMain.MapClick.Y = fclsMain.CurPos.Y

                fclsMain.MapPoint = DrawingBoard1.Origin
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    fclsMain.SelectObj = True
                    fclsMain.DoubleClickItemOnMap()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The wheel has zoomed the board about the mouse: the main window's MapZoom and MapPoint,
    ''' which the mouse position and the next redraw read, and its zoom label take the board's
    ''' zoom and origin, as +/- set them.
    ''' </summary>
    Private Sub DrawingBoard1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawingBoard1.MouseWheel
        ' A board zoom of 0.25 with a fclsMain.ZoomLimit of 0.5 gives a MapZoom of 0.5, shown as
        ' "0.50".
        fclsMain.MapZoom = DrawingBoard1.ZoomFactor / fclsMain.ZoomLimit
        fclsMain.MapPoint = DrawingBoard1.Origin
        fclsMain.lblMapZoom.Text = Format(fclsMain.MapZoom, "0.00")
    End Sub

    Private Sub DrawingBoard1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawingBoard1.MouseHover
    End Sub

    Private Sub DrawingBoard1_Mouse(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawingBoard1.MouseLeave
        Me.Cursor = Cursors.Arrow 'Change to normal pointer if in pan mode
    End Sub

    Public Sub DrawingBoard1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawingBoard1.MouseMove
        Dim XScale As Double
        Dim TheaterX As Short
        Dim ScaleFactor As Short
        Dim ZoomLimit As Double

        TheaterX = fclsMain.CampaignTable(0).TheaterSizeX
        ' A zero theater width falls back to 1024, so the scale below never divides by zero.
        If TheaterX = 0 Then TheaterX = 1024

        If fclsMain.picMapW = 0 Then
            ' A zero picMapW falls back to 4096 map pixels.
            ScaleFactor = 4096
        Else
            ScaleFactor = CShort(fclsMain.picMapW)
        End If

        ZoomLimit = fclsMain.ZoomLimit

        ' Map pixels per theater unit: 4096 / 1024 = 4.
        XScale = (ScaleFactor / TheaterX)

        OrigX = DrawingBoard1.Origin.X
        OrigY = DrawingBoard1.Origin.Y
        ' Pixel to map: with origin (100, 200), pointer (40, 60), MapZoom 1 and ZoomLimit 0.5,
        ' IntX = 100 + 40 / 0.5 = 180, and IntY = 4096 - (200 + 120) = 3776, flipped so Y grows
        ' upward.
        IntX = CInt(OrigX + e.X / fclsMain.MapZoom / ZoomLimit)
        IntY = CInt(ScaleFactor - (OrigY + e.Y / fclsMain.MapZoom / ZoomLimit))
        ' Map to theater: dividing both by the scale of 4 gives 45 and 944.
        IntX = CInt(IntX / XScale)
        IntY = CInt(IntY / XScale)

        MouseX = e.X
        MouseY = e.Y

        fclsMain.MousePos.X = e.X
        fclsMain.MousePos.Y = e.Y

        If fclsMain.MainMapFocused Then
            fclsMain.SetPosLabels()

            'This code makes it so it executes every move of the mouse
            If e.Button = MouseButtons.Left Then
                If fclsMain.BoxstartX <> 0 And fclsMain.BoxStartY <> 0 Then
                    fclsMain.BoxstartX = 0
                    fclsMain.BoxStartY = 0
                    fclsMain.blnSelArea = False
                    fclsMain.DrawSelectBox()
                End If
            End If

            If e.Button = MouseButtons.Right Then
                ' The first right-drag move anchors the box start; every later move updates the
                ' end corner and redraws the box.
                If fclsMain.BoxstartX = 0 And fclsMain.BoxStartY = 0 Then
                    fclsMain.BoxstartX = IntX
                    fclsMain.BoxStartY = IntY
                    fclsMain.blnSelArea = True
                Else
                    fclsMain.BoxEndX = IntX
                    fclsMain.BoxEndY = IntY
                    fclsMain.blnSelArea = True
                    fclsMain.DrawSelectBox()
                End If
            End If

            If e.Button = MouseButtons.Right Then
                ' A right-drag also moves the ruler; blnMoveMouse tells the following MouseClick
                ' that a drag, not a click, just ended.
                If fclsMain.blnRuler Then
                    fclsMain.blnMoveMouse = True
                    fclsMain.RulerPoints()
                End If
            End If
        End If
    End Sub
#End Region

#Region " DrawingBoard1 SetScrollPositions "

    Private Sub DrawingBoard1_SetScrollPositions() Handles DrawingBoard1.SetScrollPositions
        Dim imageWidth As Integer
        Dim imageHeight As Integer
        Dim x As Integer
        Dim y As Integer

        Dim largeChangeX As Integer
        Dim largeChangeY As Integer

        Try
            ' With no image this throws and the handler returns, leaving the bars as they were.
            imageWidth = DrawingBoard1.Image.Width
            imageHeight = DrawingBoard1.Image.Height
            x = DrawingBoard1.Origin.X
            y = DrawingBoard1.Origin.Y

            ' find how many pixels are visible with the current image and zoom factor
            largeChangeX = CInt(DrawingBoard1.Width / DrawingBoard1.ZoomFactor)
            largeChangeY = CInt(DrawingBoard1.Height / DrawingBoard1.ZoomFactor)

            HScrollBar1.Maximum = DrawingBoard1.Image.Width
            VScrollBar1.Maximum = DrawingBoard1.Image.Height
        Catch ex As Exception
            'There's probably an error here since the image changes before the scroll bars
            Exit Sub
        End Try

        ' Fix the horizontal scroll bar.
        If largeChangeX >= imageWidth Or StretchImageToFit Then
            HScrollBar1.Enabled = False
            HScrollBar1.Value = 0
        Else
            ' LargeChange is set to the visible span, so a page click moves by one screen of
            ' image.
            HScrollBar1.LargeChange = largeChangeX
            HScrollBar1.Enabled = True
            ' The origin is clamped to the range 0 through Maximum before it is used as the bar
            ' value.
            x = Math.Max(x, 0)
            HScrollBar1.Value = Math.Min(x, HScrollBar1.Maximum)
        End If

        ' Fix the vertical scroll bar.
        If largeChangeY >= imageHeight Or StretchImageToFit Then
            VScrollBar1.Enabled = False
            VScrollBar1.Value = 0
        Else
            VScrollBar1.Enabled = True
            VScrollBar1.LargeChange = largeChangeY
            y = Math.Max(y, 0)
            VScrollBar1.Value = Math.Min(y, VScrollBar1.Maximum)
        End If
    End Sub

#End Region


    Private Sub ScrollBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles HScrollBar1.ValueChanged, VScrollBar1.ValueChanged
        ' Both bars share this handler, so any change moves the board and fclsMain.MapPoint to the
        ' pair of bar values together.
        DrawingBoard1.Origin = New Point(HScrollBar1.Value, VScrollBar1.Value)
        fclsMain.MapPoint = New Point(HScrollBar1.Value, VScrollBar1.Value)
    End Sub

End Class
End Namespace
