' Part of the stand-in for the game's install (see Program.vb): the campaign folder's flight radio
' map and tactics file, in the layouts the program reads.
'   FltRadio.map  "#" comment lines, then one callsign a line: callsign, UHF and VHF in kHz
'                 ("NONE" for no frequency), split by tabs
'   Tactics.dat   one tactic a line, its fields split by tabs in the tactics grids' column order
'                 (ID, name, team, domain, unit type, min and max range to destination, distance
'                 to front, actions split by commas, broken ... special)

Public Module Lists

    ''' <summary>
    ''' Writes FltRadio.map (three callsigns) and Tactics.dat (two tactics: an air counter air
    ''' tactic for any team and a naval one) into campaignDir.
    ''' </summary>
    Public Sub WriteRadioAndTactics(ByVal campaignDir As String)
        File.WriteAllLines(Path.Combine(campaignDir, "FltRadio.map"), {
            "# Flight radio map of the stand-in theater",
            "Enfield" & vbTab & "251000" & vbTab & "NONE",
            "Springfield" & vbTab & "252000" & vbTab & "138000",
            "Uzi" & vbTab & "253000" & vbTab & "NONE"})
        File.WriteAllLines(Path.Combine(campaignDir, "Tactics.dat"), {
            String.Join(vbTab, {"19", "Air Intercept", "255", "2", "1", "0", "200", "0", "1,2", "0", "1", "1", "0", "0", "0", "1", "0", "0", "1", "50", "1", "10", "0", "0"}),
            String.Join(vbTab, {"31", "Naval Patrol", "255", "4", "1", "0", "100", "0", "3", "0", "0", "0", "0", "0", "0", "0", "1", "0", "0", "0", "0", "5", "0", "0"})})
    End Sub

End Module
