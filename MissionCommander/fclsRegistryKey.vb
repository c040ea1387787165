' Shows a registry key in an editable text box and a location string in a label, then hands the
' edited key back through RegKey. The caller sets the properties before showing the form. Load
' copies them into the controls, and Shown sizes the window from the OK button and centres it on
' the parent rectangle given by ParentX, ParentY, ParentWidth and ParentHeight. Apply writes the
' text back into RegKey only when it is non-empty, so the caller reads RegKey after the dialog
' closes.
Option Strict Off
Option Explicit On

Namespace MissionCommander
Public Class fclsRegistryKey
    Private m_RegKey As String
    Private m_FalconLoc As String
    Private m_ParentX As Integer
    Private m_ParentY As Integer
    Private m_ParentWidth As Integer
    Private m_ParentHeight As Integer

    ' Method add public properties for passing values to and from this form
    Public Property RegKey() As String
        Get
            Return m_RegKey
        End Get
        Set(ByVal value As String)
            m_RegKey = value
        End Set
    End Property
    Public Property FalconLoc() As String
        Get
            Return m_FalconLoc
        End Get
        Set(ByVal value As String)
            m_FalconLoc = value
        End Set
    End Property

    Public Property ParentX() As Integer
        Get
            Return m_ParentX
        End Get
        Set(ByVal value As Integer)
            m_ParentX = value
        End Set
    End Property

    Public Property ParentY() As Integer
        Get
            Return m_ParentY
        End Get
        Set(ByVal value As Integer)
            m_ParentY = value
        End Set
    End Property

    Public Property ParentWidth() As Integer
        Get
            Return m_ParentWidth
        End Get
        Set(ByVal value As Integer)
            m_ParentWidth = value
        End Set
    End Property

    Public Property ParentHeight() As Integer
        Get
            Return m_ParentHeight
        End Get
        Set(ByVal value As Integer)
            m_ParentHeight = value
        End Set
    End Property

    ''' <summary>
    ''' Runs once when the form loads, so RegKey and FalconLoc must be assigned before Show or
    ''' ShowDialog for the controls to display them.
    ''' </summary>
    Private Sub fclsRegistryKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtKey.Text = m_RegKey

        lblFaclonLoc.Text = m_FalconLoc

    End Sub

    ' Center this form on the parent form
    Private Sub fclsRegistryKey_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Size form to fit
        Me.Width = btnOk.Location.X + btnOk.Width + 35
        ' The window is sized to reach just past the OK button's right and bottom edges, with
        ' extra margin for the borders and title bar.
        Me.Height = btnOk.Location.Y + btnOk.Height + 50

        Dim parentCenter As Point
        ' CInt rounds halves to even, so a parent at X 100 with width 801 gives 100 + 400.5 =
        ' 500.5, which becomes a centre X of 500.
        parentCenter.X = CInt(m_ParentX + (m_ParentWidth / 2))
        parentCenter.Y = CInt(m_ParentY + (m_ParentHeight / 2))

        Dim formTopLeft As Point
        ' Subtracting half the form's size puts the form's centre on the parent's centre; for
        ' example, a centre X of 500 and a width of 300 give a left edge of 350.
        formTopLeft.X = CInt(parentCenter.X - (Me.Width / 2))
        formTopLeft.Y = CInt(parentCenter.Y - (Me.Height / 2))

        Me.Location = formTopLeft
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Apply()
    End Sub

    Private Sub txtKey_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey.KeyDown
        If e.KeyCode = Keys.Enter Then
            Apply()
            ' Setting DialogResult closes a modal dialog, so Enter both applies the text and
            ' dismisses the form with OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' When the box is empty, RegKey keeps whatever the caller passed in, so the caller never
    ''' receives an empty key from here.
    ''' </summary>
    Private Sub Apply()
        ' Don't allow nothing
        If txtKey.Text <> "" Then
            m_RegKey = txtKey.Text
        End If
    End Sub
End Class
End Namespace
