' Declares the brigade form's fields: a Brigade parsed at offset 0 of a zeroed 1301-byte buffer
' and four empty VU_ID arrays.
Imports System.Diagnostics.Debug
Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsBrigade
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim L As New CampLib
    Dim P As New clsPhyconst

    ''' <summary>
    ''' An upper bound of 1300 gives 1301 bytes, all zero.
    ''' </summary>
    Dim bytes(1301 - 1) As Byte
    ''' <summary>
    ''' Field initializers run before the constructor, so fclsMain.intFileVer is read when the form
    ''' is created.
    ''' </summary>
    Dim thisBrigade As New Brigade(bytes, 0, fclsMain.intFileVer)

    ''' <summary>
    ''' A bound of -1 makes an empty array rather than Nothing, so Length is 0.
    ''' </summary>
    Dim RemoveList(-1) As F4Structs.VU_ID

    Dim AddList(-1) As F4Structs.VU_ID

    Dim AdList(-1) As F4Structs.VU_ID
    Dim SupplyList(-1) As F4Structs.VU_ID

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
