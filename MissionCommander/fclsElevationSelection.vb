' Declares a Windows Forms dialog whose public fields expose elevation data, a file name and
' numeric settings for other code to set or read, and which releases its component container on
' disposal.
Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsElevationSelection
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chbEvenNmbrsOnly As System.Windows.Forms.CheckBox

    Public ElvData As fclsMain.ElevationData
    Public fName As String
    Public Options As Integer
    Public Res As Integer
    Public WaterLim As Single
    Public m_Newterrain As Boolean

    Private Ignore As Boolean
    Private HeightPath As String

    Private LastBackup As String
    Private CopyColor As System.Drawing.Color

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
