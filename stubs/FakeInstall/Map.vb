' Part of the stand-in for the game's install (see Program.vb): a second theater for the question
' the program asks when a mission's theater is not the install's. The theater "Islands" shares the
' folders of the first one and becomes the install's current theater, so te_new.tac (of the first
' theater) belongs to another theater than the install's.
' Usage: FakeInstall.exe <folder> <registry key> islands

Imports Microsoft.Win32

Public Module Map

    Public Const SECOND_THEATER_NAME As String = "Islands"

    Public Sub WriteSecondTheater(ByVal root As String, ByVal strKey As String)
        Dim tdfDir As String = Path.Combine(root, "data", "terrdata", "theaterdefinition")
        File.AppendAllText(Path.Combine(tdfDir, "theater.lst"), "Terrdata\theaterdefinition\islands.tdf" & vbCrLf)
        File.WriteAllText(Path.Combine(tdfDir, "islands.tdf"),
                          File.ReadAllText(Path.Combine(tdfDir, "korea.tdf")).Replace(THEATER_NAME, SECOND_THEATER_NAME))
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Benchmark Sims\Falcon BMS " & strKey)
            key.SetValue("curTheater", SECOND_THEATER_NAME)
        End Using
    End Sub

End Module
