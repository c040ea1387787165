' Declares the shared state of a partial Windows Forms class: helper objects, map size and grid
' settings, and per-cell two-dimensional arrays. It also holds a constructor that builds the
' designer layout and a Dispose override.
Imports BMSLocation
Imports System
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports BMSUtils


Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    Dim L As New BMSUtils.CampLib
    Dim P As New clsPhyconst
    Dim objC As New clsCoordinates
    Dim SetMapSize As Integer = 4096
    Dim Grid As Integer = 3
    ''' <summary>
    ''' Each grid array starts as a 1x1 array rather than Nothing, so its bounds can be read before
    ''' it holds real data.
    ''' </summary>
    Private elvCell(,) As Integer = New Integer(0, 0) {}
    Private cell(,) As CellData = New CellData(0, 0) {}
    Private waterCell(,) As Byte = New Byte(0, 0) {}
    Private CoastCell(,) As Byte = New Byte(0, 0) {}
    Private GlobalAlphaRed(,) As Byte = New Byte(0, 0) {}

    Dim LastFileVersion As Short = 4

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

End Class
End Namespace
