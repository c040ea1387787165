Namespace MissionCommander
''' <summary>
''' Shows an information text. The caller sets infoText, and infoHeight for the form's height,
''' before showing it.
''' </summary>
Partial Public Class fclsInfo

    ''' <summary>The text shown.</summary>
    Public Property infoText As String
        Get
            Return m_infoText
        End Get
        Set(value As String)
            m_infoText = value
        End Set
    End Property
    Private m_infoText As String = ""

    ''' <summary>Height of the form in pixels; 0 keeps the designer's height.</summary>
    Public Property infoHeight As Integer
        Get
            Return m_infoHeight
        End Get
        Set(value As Integer)
            m_infoHeight = value
        End Set
    End Property
    Private m_infoHeight As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub fclsInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtInfo.Text = m_infoText
        txtInfo.SelectionStart = 0
        If m_infoHeight > 0 Then Height = m_infoHeight
    End Sub

End Class
End Namespace
