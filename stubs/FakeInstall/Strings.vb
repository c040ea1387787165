' Part of the stand-in for the game's install (see Program.vb): the campaign folder's text strings
' strings.idx/strings.wch, in the layout the program's SaveTextStrings writes (a UInt16 count,
' then the start of each text and the end of the last, UInt16 each; the texts one after the
' other), with the names te_new.tac's pilots and callsigns point at, and the valid aircraft list
' ValidAc.act (8 class bytes a squadron type, as the program's SaveValidAc writes), which holds
' the F-16C squadron type and not the MiG-29 one.

Public Module StandInStrings

    ''' <summary>Pilot names are text strings 2300 + pilot number, callsign names 2000 + callsign number.</summary>
    Private Const FIRST_PILOT_STRING As Integer = 2300
    Private Const FIRST_CALLSIGN_STRING As Integer = 2000

    Public ReadOnly PilotNames As String() = {"Adams", "Baker", "Clark", "Davis", "Evans", "Foster", "Grant", "Hayes"}
    Public ReadOnly CallsignNames As String() = {"Viper", "Cobra", "Falcon", "Hawk"}

    Public Sub WriteStrings(ByVal campaignDir As String)
        Dim Texts(FIRST_PILOT_STRING + PilotNames.Length - 1) As String
        For i As Integer = 0 To Texts.Length - 1 : Texts(i) = "" : Next
        PilotNames.CopyTo(Texts, FIRST_PILOT_STRING)
        CallsignNames.CopyTo(Texts, FIRST_CALLSIGN_STRING)
        Dim Idx As New MemoryStream
        Dim Wch As New MemoryStream
        Idx.Write(BitConverter.GetBytes(CUShort(Texts.Length)), 0, 2)
        For Each strText As String In Texts
            Idx.Write(BitConverter.GetBytes(CUShort(Wch.Length)), 0, 2)
            Dim b As Byte() = System.Text.Encoding.Default.GetBytes(strText)
            Wch.Write(b, 0, b.Length)
        Next
        Idx.Write(BitConverter.GetBytes(CUShort(Wch.Length)), 0, 2)
        File.WriteAllBytes(Path.Combine(campaignDir, "strings.idx"), Idx.ToArray())
        File.WriteAllBytes(Path.Combine(campaignDir, "strings.wch"), Wch.ToArray())
        ' The F-16C squadron type of the class table (entry 4): Domain air, eClass unit, Type
        ' squadron, SubType 1, Specific 1.
        File.WriteAllBytes(Path.Combine(campaignDir, "ValidAc.act"), New Byte() {2, 6, 3, 1, 1, 0, 0, 0})
    End Sub

End Module
