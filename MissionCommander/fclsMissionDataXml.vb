' Declares the designer-side fields of a Windows Forms dialog: numeric inputs and their labels for
' a holding time, maximum air and ground threat values and minimum and maximum distances to the
' FLOT, two group boxes, and private state such as the integers m_ThisAmis and m_ThisTeam and an
' array of mission data.
Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsMissionDataXml
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in this partial class attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents lblHoldingDistInfo As System.Windows.Forms.Label
    Friend WithEvents lblHoldingTimeExtra As System.Windows.Forms.Label
    Friend WithEvents lblHoldingTimeInfo As System.Windows.Forms.Label
    Friend WithEvents numHoldingTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHoldingTime As System.Windows.Forms.Label
    Friend WithEvents grpThreat As System.Windows.Forms.GroupBox
    Friend WithEvents numMaxAirThreat As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxAirThreatInfo As System.Windows.Forms.Label
    Friend WithEvents lblMaxAirThreat As System.Windows.Forms.Label
    Friend WithEvents numMaxGndThreat As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxGndThreatInfo As System.Windows.Forms.Label
    Friend WithEvents lblMaxGndThreat As System.Windows.Forms.Label
    Friend WithEvents grpFlot As System.Windows.Forms.GroupBox
    Friend WithEvents numMaxDistToFlot As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMaxDistToFlotInfo As System.Windows.Forms.Label
    Friend WithEvents lblMaxDistToFlot As System.Windows.Forms.Label
    Friend WithEvents numMinDistToFlot As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMinDistToFlotKm As System.Windows.Forms.Label
    Friend WithEvents lblMinDistToFlot As System.Windows.Forms.Label
    Friend WithEvents lblMaxDistToFlotExtra As System.Windows.Forms.Label
    Friend WithEvents lblMinDistToFlotExtra As System.Windows.Forms.Label

    Private L As BMSUtils.CampLib
    Private m_ThisAmis As Integer
    Private m_ThisTeam As Integer
    ''' <summary>
    ''' The array is declared without bounds, so it stays Nothing until code assigns or ReDims it.
    ''' </summary>
    Private m_arrMissionData() As fclsMain.MissionDataTeams   ' hold all mission data which may invoved in this mission
    Private decFlag As Decimal
    ''' <summary>
    ''' UInt32 is unsigned, so this flag ranges from 0 to 4294967295 and cannot hold negative
    ''' values.
    ''' </summary>
    Private intFlag As UInt32
End Class
End Namespace
