Namespace MissionCommander
Public Class fclsWaypointsSea
    Implements IWaypointDialog

    Private m_Waypoints() As BMSUtils.Waypoint
    Private m_SelWpt As Integer
    ''' <summary>
    ''' Get and Set pass the array reference straight through, so every caller shares one array,
    ''' with no copy or null check.
    ''' </summary>
    Public Property Waypoints() As BMSUtils.Waypoint() Implements IWaypointDialog.Waypoints
        Get
            Return m_Waypoints
        End Get
        Set(ByVal value As BMSUtils.Waypoint())
            m_Waypoints = value
        End Set
    End Property
    Public Property SelWpt() As Integer Implements IWaypointDialog.SelWpt
        Get
            Return m_SelWpt
        End Get
        Set(ByVal value As Integer)
            ' Kept as given, with no range check against the length of Waypoints.
            m_SelWpt = value
        End Set
    End Property

    ''' <summary>
    ''' Edits this dialog's waypoints through its controls: the whole taskforce editor.
    ''' </summary>
    Private m_Editor As WaypointEditor

    Public Sub New()
        InitializeComponent()
        ' Must come after InitializeComponent, which creates ttpWpt and cmsTarget; before that
        ' call both fields are still Nothing.
        m_Editor = New WaypointEditor(Me, ttpWpt, cmsTarget)
    End Sub

End Class
End Namespace
