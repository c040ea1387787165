' Declares the controls and working state of a Windows Forms form for a single flight. The
' controls are held WithEvents: buttons, labels, numeric boxes, check boxes, TACAN text boxes and
' flight-plan grid columns. The state fields hold the flight with its package and squadron arrays,
' figures in sets numbered 1 to 4 matching the four lblAC labels, original pilot and callsign
' values, and loaded class tables. Every member is a field of the class, so any method in the
' partial class can share them.
Imports BMSUtils.F4Structs
Imports BMSUtils.F4Enums
Imports BMSUtils.ConvUtils

Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsFlight
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents, so any method in the class whose Handles clause
    ''' names them receives their events. Assigning a new object to one of these fields detaches the
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btnEmptyExtTanks1 As System.Windows.Forms.Button
    Friend WithEvents lblAC4 As System.Windows.Forms.Label
    Friend WithEvents lblAC3 As System.Windows.Forms.Label
    Friend WithEvents lblAC2 As System.Windows.Forms.Label
    Friend WithEvents lblAC1 As System.Windows.Forms.Label
    Friend WithEvents lblSkin As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents numTexture4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTexture3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTexture2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTexture1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnViewSkin1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each grid column is kept as a field so code can reach it by name instead of by position.
    ''' Column1 and Column2 are used under those names as they stand.
    ''' </summary>
    Friend WithEvents STPT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Z As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Heading As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Distance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Arrive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RouteAction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Formation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spacing As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Speed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SpeedCas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TargetID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Depart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpFlightplan As System.Windows.Forms.GroupBox
    Friend WithEvents btnShowFlightplan As System.Windows.Forms.Button
    Friend WithEvents grpTacan As System.Windows.Forms.GroupBox
    Friend WithEvents txtTcnBand_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTcnBand_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTcnBand_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTcnBand_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTcnChl_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTcnChl_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTcnChl_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTcnChl_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTcn_4 As System.Windows.Forms.Label
    Friend WithEvents lblTcn_3 As System.Windows.Forms.Label
    Friend WithEvents lblTcn_2 As System.Windows.Forms.Label
    Friend WithEvents lblTcn_1 As System.Windows.Forms.Label
    Friend WithEvents btnViewSkin4 As System.Windows.Forms.Button
    Friend WithEvents btnViewSkin3 As System.Windows.Forms.Button
    Friend WithEvents btnViewSkin2 As System.Windows.Forms.Button
    Friend WithEvents grpFlightComms As System.Windows.Forms.GroupBox
    Friend WithEvents chbCftLoaded_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chbCftLoaded_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbCftLoaded_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chbCftLoaded_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblCftLoaded As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so code outside the form can read or set it. The same number is used both as the
    ''' flight number and as the package number.
    ''' </summary>
    Public FlightNr As Integer    'Flight Nr AND PackageNr
    Private AcIdx As Integer

    ''' <summary>
    ''' The m_ fields start as Nothing, and the arrays have no length until they are assigned. Code
    ''' must fill them before indexing, or the access throws a NullReferenceException.
    ''' </summary>
    Private m_thisFlight As BMSUtils.Flight
    Private m_Packages() As BMSUtils.Package
    Private m_Squadrons() As BMSUtils.Squadron
    Private m_FileVer As Integer

    ''' <summary>
    ''' At class level, Dim declares Private fields: every part of the partial class can see them,
    ''' but code outside the class cannot.
    ''' </summary>
    Dim VehName As String
    Dim Squad As Integer
    Dim Package As Integer
    Dim PackageName As Integer
    Dim NrOfAc As Integer
    ''' <summary>
    ''' Starts as False, and the Integer fields beside it start at 0, until a method assigns them.
    ''' </summary>
    Dim blnLoaded As Boolean
    Dim FlightInUnitFile As Integer
    Dim OwnerNr As Integer
    ''' <summary>
    ''' The Orig fields keep starting values apart from the ones the form edits, so the two can be
    ''' compared or restored.
    ''' </summary>
    Dim OrigPilot1 As Integer
    Dim OrigPilot2 As Integer
    Dim OrigPilot3 As Integer
    Dim OrigPilot4 As Integer
    Dim SelAmis As Integer
    ''' <summary>
    ''' The fuel figures come in four parallel sets (IntPos, ExtPos, TotalPos, Int, Ext, FuelUsed,
    ''' Total), numbered 1 to 4 like the other per-slot members. A change to one slot's handling
    ''' should be made to all four.
    ''' </summary>
    Dim IntPosFuel1 As Integer
    Dim IntPosFuel2 As Integer
    Dim IntPosFuel3 As Integer
    Dim IntPosFuel4 As Integer
    Dim CftFuel As Integer
    Dim CftWeight As Integer
    Dim CftDrag As Integer
    Dim ExtPosFuel1 As Integer
    Dim ExtPosFuel2 As Integer
    Dim ExtPosFuel3 As Integer
    Dim ExtPosFuel4 As Integer
    Dim TotalPos1 As Integer
    Dim TotalPos2 As Integer
    Dim TotalPos3 As Integer
    Dim TotalPos4 As Integer
    Dim IntFuel1 As Integer
    Dim IntFuel2 As Integer
    Dim IntFuel3 As Integer
    Dim IntFuel4 As Integer
    Dim ExtFuel1 As Integer
    Dim ExtFuel2 As Integer
    Dim ExtFuel3 As Integer
    Dim ExtFuel4 As Integer
    Dim FuelUsed1 As Integer
    Dim FuelUsed2 As Integer
    Dim FuelUsed3 As Integer
    Dim FuelUsed4 As Integer
    Dim Total1 As Integer
    Dim Total2 As Integer
    Dim Total3 As Integer
    Dim Total4 As Integer
    Dim OrigCallsignId As Integer
    ''' <summary>
    ''' A Byte holds only 0 to 255. Assigning a larger Integer to it under default checked
    ''' conversion throws an OverflowException.
    ''' </summary>
    Dim OrigCallsignNum As Byte

    'B.Misc
    Private m_OffMapAbList() As OffMapAb    'Locations
    ''' <summary>
    ''' The three entry arrays stay Nothing until filled, and OffMapAb above behaves the same way.
    ''' </summary>
    Private m_classTableEntries() As Falcon4EntityClassType 'Loaded Aircrafts
    Private m_UnitDataEntries() As UnitClassDataType      'Loaded Vehicles
    Private m_WeaponDataEntries() As WeaponClassDataType  'Loaded Items

    ''' <summary>
    ''' An Integer field, so it starts at 0 until assigned.
    ''' </summary>
    Private SkinSet As Integer
End Class
End Namespace
