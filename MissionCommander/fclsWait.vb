' Shows a progress form centred over the main window. The caller must set MainLoc, MainWidth and
' MainHeight before the form is shown, because Load reads them.
Namespace MissionCommander
Public Class fclsWait
    Private m_MainLoc As Point
    Private m_MainWidth As Integer
    Private m_MainHeight As Integer

    Public Property MainLoc() As Point
        Get
            Return m_MainLoc
        End Get
        Set(ByVal value As Point)
            m_MainLoc = value
        End Set
    End Property

    Public Property MainWidth() As Integer
        Get
            Return m_MainWidth
        End Get
        Set(ByVal value As Integer)
            m_MainWidth = value
        End Set
    End Property

    Public Property MainHeight() As Integer
        Get
            Return m_MainHeight
        End Get
        Set(ByVal value As Integer)
            m_MainHeight = value
        End Set
    End Property

    Private Sub fclsWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim myLoc As New Point(m_MainLoc)
        Me.Height = pgbWait.Location.Y + pgbWait.Height + 50
        ' For example, a main window at X 100 that is 800 wide and a 300-wide form give 100 + 400
        ' - 150 = 350.
        myLoc.X = m_MainLoc.X + (m_MainWidth / 2) - (Me.Width / 2)
        myLoc.Y = m_MainLoc.Y + (m_MainHeight / 2) - (Me.Height / 2)
        Me.Location = New Point(myLoc)
        ' Leaves a 40-pixel margin for the label and the bar.
        lblInfo.Width = Me.Width - 40
        pgbWait.Width = Me.Width - 40
    End Sub
End Class
End Namespace
