' Defines a Windows form class whose Dispose override frees the designer's component container
' before handing off to the base form. It declares the year-filter, tooltip and label controls
' along with private state: helper objects, loading and drawing flags, roster counters, selection
' values and entity data tables. The constructor builds the controls before anything else runs.
Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsAddBattalion
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Components are released only on explicit disposal, not during finalization, and the
            ' container may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Friend WithEvents numYearSelected As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbYearFilter As System.Windows.Forms.CheckBox
    Friend WithEvents ttpVehicle As System.Windows.Forms.ToolTip
    Friend WithEvents lblYellowExplained As System.Windows.Forms.Label
    Friend WithEvents lblColorYellow As System.Windows.Forms.Label

#Region "Initialisierungen"

    Private P As New clsPhyconst
    Private L As New BMSUtils.CampLib
    Private objC As New clsCoordinates

    Private blnLoading As Boolean
    Private objNr As Integer
    Private OwnerNr As Integer
    Private UnitNr As Integer
    Private HoverID As BMSUtils.F4Structs.VU_ID

    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Private blnHoldDraw As Boolean = False

    Private MaxRoster As Integer
    Private SamPt As Integer
    Private SamRadPt As Integer
    Private SamSupPt As Integer
    Private AaaPt As Integer
    Private AaaRadPt As Integer
    Private AaaSupPt As Integer

    ''' <summary>
    ''' Starts at -1, which is not a valid zero-based row index.
    ''' </summary>
    Private RosterRow As Integer = -1

    Private m_Type As UShort
    Private m_Objective As BMSUtils.F4Structs.VU_ID
    Private m_Country As Integer
    Private m_ByMap As Integer
    Private m_NameId As Short
    Private m_NameIdRandome As Short
    Private m_X As Integer
    Private m_Y As Integer
    Private m_Division As Integer
    Private m_Orders As Integer
    Private m_Pos As PointF
    Private m_Multi As Boolean
    Private m_YearOn As Boolean
    Private m_YearSelected As Integer

    ''' <summary>
    ''' These arrays stay Nothing until something assigns them.
    ''' </summary>
    Private m_classTableEntries() As BMSUtils.F4Structs.Falcon4EntityClassType
    Private m_UnitDataEntries() As BMSUtils.F4Structs.UnitClassDataType
    Private m_VehicleDataEntries() As BMSUtils.F4Structs.VehicleClassDataType
    Private m_ObjectiveTable() As BMSUtils.Objective

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
