' Dialog for choosing a start offset into the objective string data, with the neighbouring entries
' shown as a preview. The caller fills Nr, Idx, PrevIdx, NextIdx and ObjectsWch before showing the
' form. Load puts Idx into numIdx, and changes to numIdx redraw the preview through Fill and
' GetObjString. Apply copies the chosen index and the check box into Idx and Shift.
Imports System.IO

Namespace MissionCommander
Public Class fclsObjStringIdx
    Private m_Nr As Integer
    Public Property Nr() As Integer
        Get
            Return Me.m_Nr
        End Get
        Set(ByVal Value As Integer)
            Me.m_Nr = Value
        End Set
    End Property

    Private m_Idx As Integer
    Public Property Idx() As Integer
        Get
            Return Me.m_Idx
        End Get
        Set(ByVal Value As Integer)
            Me.m_Idx = Value
        End Set
    End Property

    Private m_PrevIdx As Integer
    Public Property PrevIdx() As Integer
        Get
            Return Me.m_PrevIdx
        End Get
        Set(ByVal Value As Integer)
            Me.m_PrevIdx = Value
        End Set
    End Property

    Private m_NextIdx As Integer
    Public Property NextIdx() As Integer
        Get
            Return Me.m_NextIdx
        End Get
        Set(ByVal Value As Integer)
            Me.m_NextIdx = Value
        End Set
    End Property

    Private m_Shift As Boolean
    Public Property Shift() As Boolean
        Get
            Return Me.m_Shift
        End Get
        Set(ByVal Value As Boolean)
            Me.m_Shift = Value
        End Set
    End Property

    Private m_ObjectsWch As Byte()
    ''' <summary>
    ''' The .wch data the preview shows: the objective strings one after the other.
    ''' </summary>
    Public Property ObjectsWch() As Byte()
        Get
            Return Me.m_ObjectsWch
        End Get
        Set(ByVal Value As Byte())
            Me.m_ObjectsWch = Value
        End Set
    End Property

#Region "EventHandlers"
    ''' <summary>
    ''' ValueChanged is raised only when the value really changes, so on load the preview appears
    ''' only if Idx differs from the control's starting value.
    ''' </summary>
    Private Sub numIdx_ValueChanged(sender As Object, e As EventArgs) Handles numIdx.ValueChanged
        Call Fill()
    End Sub

    ''' <summary>
    ''' Only Apply stores the choice, so closing without it leaves Idx and Shift as the caller set
    ''' them.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Me.m_Idx = Me.numIdx.Value
        Me.m_Shift = Me.chbShift.CheckState
    End Sub

    Private Sub fclsObjStringIdx_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.numIdx.Value = Me.m_Idx
    End Sub

    ''' <summary>
    ''' Each text runs from one start offset to the next. The current entry ends where the next one
    ''' begins, and the previous entry ends at the chosen index. The next entry has no known end, so
    ''' only its first two bytes are shown.
    ''' </summary>
    Private Sub Fill()
        Me.lblNr.Text = "Nr: " & Me.m_Nr
        Me.lblText.Text = GetObjString(Me.numIdx.Value, Me.m_NextIdx)

        Me.lblPrevNr.Text = "Nr: " & Me.m_Nr - 1
        Me.lblPrevIdx.Text = "Prev IDX: " & Me.m_PrevIdx
        Me.lblPrevText.Text = GetObjString(Me.m_PrevIdx, Me.numIdx.Value)

        Me.lblNextNr.Text = "Nr: " & Me.m_Nr + 1
        Me.lblNextIdx.Text = "Next IDX: " & Me.m_NextIdx
        Me.lblNextText.Text = GetObjString(Me.m_NextIdx, Me.m_NextIdx + 2)
    End Sub

    Private Function GetObjString(ByVal StartIdx As Integer, ByVal EndIdx As Integer) As String
        Dim Data As Byte() = Me.m_ObjectsWch

        ' With 10 bytes of data, StartIdx 8 and EndIdx 15 give a length of 7, which is clamped to
        ' 2. A reversed range gives 0, and a StartIdx equal to the data length returns an empty
        ' string.
        Dim Laenge As Integer = EndIdx - StartIdx
        If Laenge < 1 Then Laenge = 0
        If StartIdx < 0 OrElse StartIdx > Data.Length Then Return ""
        If Laenge > Data.Length - StartIdx Then Laenge = Data.Length - StartIdx
        Return System.Text.Encoding.Default.GetString(Data, StartIdx, Laenge)
    End Function

#End Region

End Class
End Namespace
