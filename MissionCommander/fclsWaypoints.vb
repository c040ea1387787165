' Designer-generated partial form class that declares a secondary-target panel: a group box
' holding a grid, a label and select, close, clear and other-object buttons. It also holds the
' form's working state: the waypoint array, the selected index, a file version, loading and
' recalculation flags, target numbers and four colors. The constructor builds the controls first
' and then creates a FlightWaypointEditor bound to this form.
Option Strict On
Option Explicit On
Option Compare Binary

Imports System.Windows.Forms
Imports BMSUtils

Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsWaypoints
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not when
            ' called from finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOtherObj As System.Windows.Forms.Button
    Friend WithEvents grpSecondaryTarget As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSecTgt As System.Windows.Forms.DataGridView
    Friend WithEvents lblObjWithin5nm As System.Windows.Forms.Label
    Friend WithEvents btnSecTgtSelect As System.Windows.Forms.Button
    Friend WithEvents btnCloseSecTgt As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClearObj As System.Windows.Forms.Button

#Region " Initialization "

    Dim L As CampLib = New CampLib
    Dim P As clsPhyconst = New clsPhyconst
    Dim objC As clsCoordinates = New clsCoordinates
    ''' <summary>
    ''' No size is given here, so the array stays Nothing until it is assigned.
    ''' </summary>
    Dim m_Waypoints() As Waypoint
    Dim m_SelWpt As Integer
    Dim m_FileVer As Integer
    ''' <summary>
    ''' Holds 20 flags, all False at creation.
    ''' </summary>
    Dim myBitArray As New BitArray(20)
    Dim PatrolTime As UInteger = 0
    Dim blnLoaded As Boolean
    Dim blnByNum As Boolean
    Dim blnAllowRecalc As Boolean
    Dim blnByMouse As Boolean
    Dim TgtObjNr As Integer
    Dim TgtUnitNr As Integer

    Dim ColorAc1 As Color = Color.LightGreen
    Dim ColorAc2 As Color = Color.LightSeaGreen
    Dim ColorAc3 As Color = Color.LightSteelBlue
    Dim ColorAc4 As Color = Color.LightBlue

    Public Sub New()
        InitializeComponent()
        ' Running after InitializeComponent means the editor receives a form whose controls
        ' already exist.
        m_Editor = New FlightWaypointEditor(Me)
    End Sub

#End Region

End Class
End Namespace
