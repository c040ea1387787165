' Message dialog where the caller sets InfoText, MessageText and DontShow before showing the form.
' Load copies them into the title bar, the label and the check box, and each click on the box
' writes its state back into DontShow for the caller to read after the dialog closes.
Namespace MissionCommander
Public Class fclsMessage
    Private m_InfoText As String
    Public Property InfoText() As String
        Get
            Return Me.m_InfoText
        End Get
        Set(ByVal Value As String)
            Me.m_InfoText = Value
        End Set
    End Property

    Private m_Text As String
    Public Property MessageText() As String
        Get
            Return Me.m_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Text = Value
        End Set
    End Property

    Private m_Scale As Boolean
    Public Property DontShow() As Boolean
        Get
            Return Me.m_Scale
        End Get
        Set(ByVal Value As Boolean)
            Me.m_Scale = Value
        End Set
    End Property

#Region "EventHandlers"

    Private Sub fclsMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Me.m_InfoText
        Me.lblMessage.Text = Me.m_Text
        Me.chbDontShow.Checked = Me.m_Scale
    End Sub

    Private Sub chbDontShow_Click(sender As Object, e As EventArgs) Handles chbDontShow.Click
        ' CheckState is converted to Boolean here, so Unchecked gives False and Checked gives
        ' True.
        Me.m_Scale = Me.chbDontShow.CheckState
    End Sub
#End Region
End Class
End Namespace
