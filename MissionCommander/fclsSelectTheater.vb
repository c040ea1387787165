' A form that shows two caller-supplied strings on its labels and buttons and records a manually
' typed theater choice. Callers must set FilePointer and TheaterBms before the form loads, then
' read ChooseThr after it closes.
Namespace MissionCommander
Public Class fclsSelectTheater

    '  Property Procedures
    Property FilePointer() As String
        Get
            Return m_FilePointer
        End Get
        Set(ByVal value As String)
            m_FilePointer = value
        End Set
    End Property
    Property TheaterBms() As String
        Get
            Return m_TheaterBms
        End Get
        Set(ByVal value As String)
            m_TheaterBms = value
        End Set
    End Property
    Property ChooseThr() As String
        Get
            Return m_ChooseThr
        End Get
        Set(ByVal value As String)
            m_ChooseThr = value
        End Set
    End Property

    ' Private Variables
    Private m_FilePointer As String
    Private m_TheaterBms As String
    Private m_ChooseThr As String

    ''' <summary>
    ''' Properties are copied to the controls only here, so later changes to FilePointer or
    ''' TheaterBms are not shown.
    ''' </summary>
    Private Sub fclsSelectTheater_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblFilePointer.Text = m_FilePointer
        lblBmsSelected.Text = m_TheaterBms
        btnFilePointer.Text = m_FilePointer
        btnBmsSelected.Text = m_TheaterBms
    End Sub

    Private Sub btnManual_Click(sender As System.Object, e As System.EventArgs) Handles btnManual.Click
        ' ChooseThr stays Nothing unless this button is clicked, and each click overwrites it.
        m_ChooseThr = txtManual.Text
    End Sub
End Class
End Namespace
