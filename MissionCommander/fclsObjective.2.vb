' Keeps per-form state, including an Objective built over a new byte buffer, and releases designer
' components before disposing the base form.
Option Strict Off
Option Explicit On

Namespace MissionCommander
Partial Public Class fclsObjective
    Inherits System.Windows.Forms.Form
    Dim L As New BMSUtils.CampLib
    Dim P As New clsPhyconst
    Dim objC As New clsCoordinates
    Public Nr As Integer = -1
    ''' <summary>
    ''' New Byte(1300) gives 1301 elements, indices 0 through 1300.
    ''' </summary>
    Dim bytes() As Byte = New Byte(1300) {}
    Dim thisObjective As BMSUtils.Objective = New BMSUtils.Objective(bytes, 0, fclsMain.intFileVer, 0)
    Dim MarkLinkForDel() As Integer = New Integer() {}

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
