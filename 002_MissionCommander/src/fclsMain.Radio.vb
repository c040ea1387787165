Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "FLT Radio"

    ''' <summary>
    ''' A flight radio entry: the callsign and its UHF, backup UHF and VHF frequencies in kHz as
    ''' text, "NONE" for no frequency.
    ''' </summary>
    Public Structure FLtRad
        Public Callsign As String
        Public Uhf As String
        Public UhfBackup As String
        Public Vhf As String
    End Structure

    ''' <summary>
    ''' A line of the phoneme table of the radio speech.
    ''' </summary>
    Public Structure PPTini
        Public Name As String
    End Structure

    ''' <summary>
    ''' A vehicle and the phoneme the radio speech uses for it.
    ''' </summary>
    Public Structure VehToPptIni
        Public Vehicle As String
    End Structure

    ''' <summary>
    ''' Adds a flight radio entry through fclsRadio and refills the FLT Radio grid after OK.
    ''' </summary>
    Private Sub AddRadio()
        Dim Radio As New fclsRadio
        Radio.AddNew = True
        Radio.Nr = FltRadio.Length
        Radio.FltRadio = FltRadio
        If Radio.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FltRadio = Radio.FltRadio
            FillFltRadio()
        End If
    End Sub

    ''' <summary>
    ''' Lists FltRadio in dgvFltComm: number, callsign, UHF and VHF.
    ''' </summary>
    Private Sub FillFltRadio()
        dgvFltComm.Rows.Clear()
        For i As Integer = 0 To FltRadio.Length - 1
            dgvFltComm.Rows.Add(i, FltRadio(i).Callsign, FltRadio(i).Uhf, FltRadio(i).Vhf)
        Next
    End Sub

#End Region

#Region "Tactics"

    ''' <summary>
    ''' A tactic of the tactics table: its id, name, team (255 any team), the unit it applies to
    ''' and the conditions and values fclsTactics shows, with its list of actions.
    ''' </summary>
    Public Structure Tactic
        Public ID As Integer
        Public Name As String
        Public team As Integer
        Public domainType As Integer
        Public unitType As Integer
        Public minRangeToDest As Integer
        Public maxRangeToDest As Integer
        Public distToFront As Integer
        Public broken As Integer
        Public engaged As Integer
        Public combat As Integer
        Public losses As Integer
        Public retreating As Integer
        Public owned As Integer
        Public airborne As Integer
        Public marine As Integer
        Public minOdds As Integer
        Public role As Integer
        Public fuel As Integer
        Public weapons As Integer
        Public priority As Integer
        Public formation As Integer
        Public special As Integer
        Public actionList() As Integer
    End Structure

#End Region

End Class
End Namespace
