' Declares part of a Windows Forms dialog class with its per-instance state, a constructor that
' builds the designer's controls, and cleanup of the designer's component container.
Imports BMSUtils

Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsAddBrigade
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each form instance creates its own new instances of these three helpers when it is
    ''' constructed.
    ''' </summary>
    Private P As New clsPhyconst()
    Private L As New CampLib()
    Private objC As New clsCoordinates

    Private objNr As Integer      'Nr of the group
    Private OwnerNr As Integer     'Just for compatibility
    Private HoverID As F4Structs.VU_ID
    Private blnHoldDraw As Boolean = False
    Private arrBatt() As String

    Private m_Type As Short
    Private m_Objective As F4Structs.VU_ID
    Private m_Country As Integer
    Private m_ByMap As Integer
    Private m_NameId As Short
    Private m_X As Integer
    Private m_Y As Integer
    Private m_NewBriNr As Integer
    Private m_Division As Integer
    Private m_Pos As PointF

    Private m_YearOn As Boolean
    Private m_YearSelected As Integer

    ''' <summary>
    ''' InitializeComponent runs first so the designer's controls exist before any other code on the
    ''' form uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if releasing the
        ' component container throws.
        Try
            ' The container is released only when Dispose is called explicitly rather than from a
            ' finalizer, and only if the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
