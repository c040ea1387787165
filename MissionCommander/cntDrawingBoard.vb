Namespace MissionCommander
''' <summary>
''' The pan-and-zoom picture surface inside cntImageControl. It draws Image (else BackgroundImage,
''' else initialimage) from the image pixel Origin at ZoomFactor screen pixels per image pixel, pans
''' with a drag of PanButton, zooms with ZoomIn/ZoomOut and the mouse wheel, and raises
''' SetScrollPositions whenever the visible part of the image changes so the owner can move its bars.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class cntDrawingBoard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised when the image, origin, zoom or size change the visible part of the image.
    ''' </summary>
    Public Event SetScrollPositions()

    ''' <summary>The smallest and largest zoom the board accepts; ZoomFactor throws outside them.</summary>
    Public Const MinZoom As Double = 0.1
    Public Const MaxZoom As Double = 20.0
    ''' <summary>The step of one ZoomIn/ZoomOut or one mouse wheel notch.</summary>
    Private Const ZoomStep As Double = 1.25

    Private m_Image As Image
    Private m_InitialImage As Image
    Private m_BackgroundImage As Image
    Private m_Origin As Point = New Point(0, 0)
    Private m_ZoomFactor As Double = 1.0
    Private m_ZoomLimit As Double = 0.0
    Private m_PanMode As Boolean = True
    Private m_PanButton As MouseButtons = MouseButtons.Left
    Private m_ZoomOnMouseWheel As Boolean = True
    Private m_StretchImageToFit As Boolean = False

    Private m_blnPanning As Boolean = False
    Private m_PanStart As Point
    Private m_PanStartOrigin As Point

    Public Sub New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or _
                    ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or _
                    ControlStyles.Selectable, True)
        Me.BackColor = Color.White
    End Sub

#Region " Properties"

    ''' <summary>
    ''' The picture shown. Setting it redraws the board and updates the scroll positions.
    ''' </summary>
    Public Property Image() As Image
        Get
            Return m_Image
        End Get
        Set(ByVal value As Image)
            m_Image = value
            Me.Invalidate()
            RaiseEvent SetScrollPositions()
        End Set
    End Property

    ''' <summary>
    ''' The map picture the owners draw and hand over (then dispose their own bitmap): the board keeps
    ''' a copy and shows it zoomed and panned like Image when Image is Nothing.
    ''' </summary>
    Public Overrides Property BackgroundImage() As Image
        Get
            Return m_BackgroundImage
        End Get
        Set(ByVal value As Image)
            Dim old As Image = m_BackgroundImage
            If value Is Nothing Then
                m_BackgroundImage = Nothing
            Else
                m_BackgroundImage = New Bitmap(value)
            End If
            If old IsNot Nothing Then old.Dispose()
            Me.Invalidate()
            RaiseEvent SetScrollPositions()
        End Set
    End Property

    ''' <summary>
    ''' The picture shown while Image and BackgroundImage are Nothing.
    ''' </summary>
    Public Property initialimage() As Image
        Get
            Return m_InitialImage
        End Get
        Set(ByVal value As Image)
            m_InitialImage = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The image pixel shown at the board's top left corner.
    ''' </summary>
    Public Property Origin() As Point
        Get
            Return m_Origin
        End Get
        Set(ByVal value As Point)
            If value = m_Origin Then Exit Property
            m_Origin = value
            Me.Invalidate()
            RaiseEvent SetScrollPositions()
        End Set
    End Property

    ''' <summary>
    ''' Screen pixels per image pixel, MinZoom..MaxZoom; a value outside throws
    ''' ArgumentOutOfRangeException and leaves the zoom as it was.
    ''' </summary>
    Public Property ZoomFactor() As Double
        Get
            Return m_ZoomFactor
        End Get
        Set(ByVal value As Double)
            If Double.IsNaN(value) OrElse value < MinZoom OrElse value > MaxZoom Then
                Throw New ArgumentOutOfRangeException("ZoomFactor", value, "Zoom must be between " & MinZoom & " and " & MaxZoom & ".")
            End If
            m_ZoomFactor = value
            Me.Invalidate()
            RaiseEvent SetScrollPositions()
        End Set
    End Property

    ''' <summary>
    ''' The smallest zoom ZoomOut and the mouse wheel go down to (0 = only MinZoom applies).
    ''' </summary>
    Public Property ZoomLimit() As Double
        Get
            Return m_ZoomLimit
        End Get
        Set(ByVal value As Double)
            m_ZoomLimit = value
        End Set
    End Property

    ''' <summary>
    ''' When True a drag with PanButton moves the image.
    ''' </summary>
    Public Property PanMode() As Boolean
        Get
            Return m_PanMode
        End Get
        Set(ByVal value As Boolean)
            m_PanMode = value
        End Set
    End Property

    ''' <summary>
    ''' The mouse button that pans.
    ''' </summary>
    Public Property PanButton() As MouseButtons
        Get
            Return m_PanButton
        End Get
        Set(ByVal value As MouseButtons)
            m_PanButton = value
        End Set
    End Property

    ''' <summary>
    ''' When True the mouse wheel zooms about the point under the cursor.
    ''' </summary>
    Public Property ZoomOnMouseWheel() As Boolean
        Get
            Return m_ZoomOnMouseWheel
        End Get
        Set(ByVal value As Boolean)
            m_ZoomOnMouseWheel = value
        End Set
    End Property

    ''' <summary>
    ''' When True the whole image is stretched over the board, ignoring zoom and origin.
    ''' </summary>
    Public Property StretchImageToFit() As Boolean
        Get
            Return m_StretchImageToFit
        End Get
        Set(ByVal value As Boolean)
            m_StretchImageToFit = value
            Me.Invalidate()
            RaiseEvent SetScrollPositions()
        End Set
    End Property

    ''' <summary>
    ''' The size the image takes on screen at the present zoom.
    ''' </summary>
    Public ReadOnly Property ApparentImageSize() As Size
        Get
            Dim img As Image = ShownImage()
            If img Is Nothing Then Return New Size(0, 0)
            If m_StretchImageToFit Then Return Me.ClientSize
            Return New Size(CInt(img.Width * m_ZoomFactor), CInt(img.Height * m_ZoomFactor))
        End Get
    End Property

#End Region

#Region " Zoom, fit, rotate, invert"

    ''' <summary>
    ''' Zooms in one step, keeping the centre of the view in place.
    ''' </summary>
    Public Sub ZoomIn()
        ZoomAbout(m_ZoomFactor * ZoomStep, New Point(Me.ClientSize.Width \ 2, Me.ClientSize.Height \ 2))
    End Sub

    ''' <summary>
    ''' Zooms out one step (not below ZoomLimit), keeping the centre of the view in place.
    ''' </summary>
    Public Sub ZoomOut()
        ZoomAbout(m_ZoomFactor / ZoomStep, New Point(Me.ClientSize.Width \ 2, Me.ClientSize.Height \ 2))
    End Sub

    ''' <summary>
    ''' Sets the zoom, clamped to ZoomLimit/MinZoom..MaxZoom, so that the image pixel under the
    ''' board point pt stays under it.
    ''' </summary>
    Private Sub ZoomAbout(ByVal newZoom As Double, ByVal pt As Point)
        Dim lowest As Double = Math.Max(MinZoom, m_ZoomLimit)
        If newZoom < lowest Then newZoom = lowest
        If newZoom > MaxZoom Then newZoom = MaxZoom
        If newZoom = m_ZoomFactor Then Exit Sub

        Dim imageX As Double = m_Origin.X + pt.X / m_ZoomFactor
        Dim imageY As Double = m_Origin.Y + pt.Y / m_ZoomFactor
        m_ZoomFactor = newZoom
        m_Origin = New Point(CInt(imageX - pt.X / newZoom), CInt(imageY - pt.Y / newZoom))
        Me.Invalidate()
        RaiseEvent SetScrollPositions()
    End Sub

    ''' <summary>
    ''' Zooms so the whole image fits the board and shows it from its top left corner.
    ''' </summary>
    Public Sub fittoscreen()
        Dim img As Image = ShownImage()
        If img Is Nothing OrElse img.Width = 0 OrElse img.Height = 0 Then Exit Sub
        Dim zoom As Double = Math.Min(Me.ClientSize.Width / img.Width, Me.ClientSize.Height / img.Height)
        m_ZoomFactor = Math.Min(Math.Max(zoom, MinZoom), MaxZoom)
        m_Origin = New Point(0, 0)
        Me.Invalidate()
        RaiseEvent SetScrollPositions()
    End Sub

    ''' <summary>
    ''' Rotates and/or flips the image shown in place.
    ''' </summary>
    Public Sub RotateFlip(ByVal RotateFlipType As RotateFlipType)
        Dim img As Image = ShownImage()
        If img Is Nothing Then Exit Sub
        img.RotateFlip(RotateFlipType)
        Me.Invalidate()
        RaiseEvent SetScrollPositions()
    End Sub

    ''' <summary>
    ''' Replaces the image shown with its colour negative (alpha kept).
    ''' </summary>
    Public Sub InvertColors()
        Dim img As Image = ShownImage()
        If img Is Nothing Then Exit Sub
        Dim inverted As New Bitmap(img.Width, img.Height)
        Dim matrix As New Imaging.ColorMatrix(New Single()() { _
            New Single() {-1, 0, 0, 0, 0}, _
            New Single() {0, -1, 0, 0, 0}, _
            New Single() {0, 0, -1, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {1, 1, 1, 0, 1}})
        Using attributes As New Imaging.ImageAttributes()
            attributes.SetColorMatrix(matrix)
            Using g As Graphics = Graphics.FromImage(inverted)
                g.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height), _
                            0, 0, img.Width, img.Height, GraphicsUnit.Pixel, attributes)
            End Using
        End Using
        If img Is m_Image Then
            m_Image = inverted
        ElseIf img Is m_BackgroundImage Then
            m_BackgroundImage = inverted
            img.Dispose()
        Else
            m_InitialImage = inverted
        End If
        Me.Invalidate()
    End Sub

#End Region

#Region " Drawing and mouse"

    ''' <summary>
    ''' Image if set, else BackgroundImage, else initialimage.
    ''' </summary>
    Private Function ShownImage() As Image
        If m_Image IsNot Nothing Then Return m_Image
        If m_BackgroundImage IsNot Nothing Then Return m_BackgroundImage
        Return m_InitialImage
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The copy of BackgroundImage belongs to the board.
        If disposing AndAlso m_BackgroundImage IsNot Nothing Then
            m_BackgroundImage.Dispose()
            m_BackgroundImage = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim img As Image = ShownImage()
        If img Is Nothing Then Exit Sub

        If m_StretchImageToFit Then
            e.Graphics.DrawImage(img, Me.ClientRectangle)
        Else
            ' The image pixel Origin lands on the board's corner; each image pixel takes ZoomFactor
            ' screen pixels.
            Dim dest As New RectangleF(CSng(-m_Origin.X * m_ZoomFactor), CSng(-m_Origin.Y * m_ZoomFactor), _
                                       CSng(img.Width * m_ZoomFactor), CSng(img.Height * m_ZoomFactor))
            If m_ZoomFactor > 1 Then e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
            e.Graphics.DrawImage(img, dest)
        End If
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        RaiseEvent SetScrollPositions()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Me.Focus() 'the wheel reaches the board only while it has the focus
        If m_PanMode AndAlso e.Button = m_PanButton Then
            m_blnPanning = True
            m_PanStart = e.Location
            m_PanStartOrigin = m_Origin
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If m_blnPanning AndAlso (e.Button And m_PanButton) = m_PanButton AndAlso Not m_StretchImageToFit Then
            Origin = New Point(CInt(m_PanStartOrigin.X - (e.X - m_PanStart.X) / m_ZoomFactor), _
                               CInt(m_PanStartOrigin.Y - (e.Y - m_PanStart.Y) / m_ZoomFactor))
        End If
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        If e.Button = m_PanButton Then m_blnPanning = False
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        If m_ZoomOnMouseWheel AndAlso Not m_StretchImageToFit AndAlso e.Delta <> 0 Then
            If e.Delta > 0 Then
                ZoomAbout(m_ZoomFactor * ZoomStep, e.Location)
            Else
                ZoomAbout(m_ZoomFactor / ZoomStep, e.Location)
            End If
        End If
        MyBase.OnMouseWheel(e)
    End Sub

#End Region

End Class
End Namespace
