Imports BMSUtils

Namespace MissionCommander
Partial Class fclsFlight
    Inherits System.Windows.Forms.Form

    Private P As New clsPhyconst
    Private L As New CampLib
    Private objC As New clsCoordinates
    Private bytes(1300) As Byte
    Private FplnX As Integer = 800

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

End Class
End Namespace
