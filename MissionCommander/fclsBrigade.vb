' Declares the controls and private state of a Windows Forms form, as one part of a partial class.
' The controls include a division number picker, a support group with a data grid and its columns,
' and several labels. Each control is declared WithEvents, so methods of the class can bind to its
' events with Handles clauses.
Imports System.ComponentModel
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsBrigade
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents numDivision As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnBatSameDiv As System.Windows.Forms.Button
    Friend WithEvents lblAObjLocation As System.Windows.Forms.Label
    Friend WithEvents grpSupport As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSupportVeh As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid's columns are declared as fields below, so code can reach a column by name instead
    ''' of by index.
    ''' </summary>
    Friend WithEvents dgvSupport As System.Windows.Forms.DataGridView
    Friend WithEvents BrigadeElementNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BrigadeElementName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BrigadeElementVehicles As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BrigadeElementId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDescription As System.Windows.Forms.Label

    ''' <summary>
    ''' These two fields are Private, so only code inside this class can read or change them.
    ''' </summary>
    Private m_BriNr As Integer
    Private m_EnableBattalion As Boolean
    ''' <summary>
    ''' At class level, Dim declares a Private field, the same as the fields above. These Integer
    ''' totals start at 0 until code assigns them.
    ''' </summary>
    Dim TotalVeh As Integer
    Dim TotalSupportVeh As Integer
    ''' <summary>
    ''' These Boolean flags start as False and stay so until code in the class sets them.
    ''' </summary>
    Dim DivChanged As Boolean
    Dim blnLoading As Boolean
End Class
End Namespace
