Namespace MissionCommander
''' <summary>
''' Shows one parent (model) of the HDR table: its bounds and its LODs with their place in the
''' LOD file. The caller sets ParentNr before showing it.
''' </summary>
Partial Public Class fclsHdr

    ''' <summary>Index of the parent in the HDR table.</summary>
    Public Property ParentNr As Integer
        Get
            Return m_ParentNr
        End Get
        Set(value As Integer)
            m_ParentNr = value
        End Set
    End Property
    Private m_ParentNr As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub fclsHdr_Load(sender As Object, e As EventArgs) Handles Me.Load
        Text = "HDR Parent " & m_ParentNr
        If m_ParentNr < 0 Or m_ParentNr >= fclsMain.HDRTable.Parents.Length Then
            lblParent.Text = "Parent " & m_ParentNr & " is not in the HDR table."
            Exit Sub
        End If
        With fclsMain.HDRTable.Parents(m_ParentNr)
            lblParent.Text = "Parent: " & m_ParentNr & vbCrLf & _
                             "X: " & .minX & " to " & .maxX & "   Y: " & .minY & " to " & .maxY
            dgvLods.Rows.Clear()
            ' A parent's LOD references index the header's LOD records, which say where each LOD
            ' lies in the LOD file.
            For i As Integer = 0 To .Lods.Length - 1
                Dim Nr As Integer = .Lods(i).Nr
                If Nr >= 0 And Nr < fclsMain.HDRTable.Lods.Length Then
                    dgvLods.Rows.Add(Nr, fclsMain.HDRTable.Lods(Nr).fileoffset, fclsMain.HDRTable.Lods(Nr).filesize)
                Else
                    dgvLods.Rows.Add(Nr, "", "")
                End If
            Next
        End With
    End Sub

End Class
End Namespace
