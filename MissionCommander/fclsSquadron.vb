' Declares the designer half of a squadron editing form. It holds the form's disposal logic,
' several controls and its per-form state: a byte buffer with a Squadron built over it, aircraft
' counts, pilot, skin and unit selections, and entity, unit and weapon tables.
Option Strict Off
Option Explicit On
Imports BMSUtils

Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsSquadron
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is touched only when disposing is True, so the finalizer
            ' path leaves managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents numTexSet As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHeliWarning As System.Windows.Forms.Label
    Friend WithEvents lblInService As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents ttpStores As System.Windows.Forms.ToolTip
    Friend WithEvents btnMaxRoster As System.Windows.Forms.Button

    Dim P As New clsPhyconst
    Dim L As New CampLib
    Dim blnTest As Boolean = False

    ''' <summary>
    ''' Declaring bytes(2000) gives 2001 elements, with indices 0 to 2000.
    ''' </summary>
    Private bytes(2000) As Byte
    ''' <summary>
    ''' Field initializers run in declaration order before the body of New, so bytes already exists
    ''' here. The Squadron gets that buffer at offset 0 and whatever fclsMain.intFileVer holds when
    ''' the form is created.
    ''' </summary>
    Private thisSquadron As New Squadron(bytes, 0, fclsMain.intFileVer, False)

    Dim CT As Integer
    Dim Unit As Integer
    Dim Type As String
    Dim blnLoaded As Boolean
    Dim SquadronInUnitFile As Integer
    Dim OwnerNr As Integer
    Dim objNr As Integer

    ''' <summary>
    ''' Declaring AcAmount(16) gives 17 entries, with indices 0 to 16.
    ''' </summary>
    Private AcAmount(16) As Integer
    Private ACTotal As Integer
    Private Pilot As String
    Private SelPilot As Integer
    Private blnContSave As Boolean = True
    Private VehNr As Integer
    Private UnitNr As Integer
    Private Category As Integer
    Private Tally As Integer = 0

    Private numSkinSets As Integer
    Private SkinSet As Integer

    Private m_OffMapAbList() As F4Structs.OffMapAb
    Private m_SquadNr As Integer
    Private m_classTableEntries() As F4Structs.Falcon4EntityClassType
    Private m_UnitDataEntries() As F4Structs.UnitClassDataType
    Private m_WeaponDataEntries() As F4Structs.WeaponClassDataType
    Private ErrorList As String    'Holds non-fatal error log
    Private blnFillCampSp As Boolean    'Only fill campSpecific dgv when updated for better performance
    Private StoresRow As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
