' Part of the stand-in for the game's install (see Program.vb): what the Campaign, POL / PAK and
' CAMO/Skin tabs read beside the mission: the UI map picture of the art folder
' (resource\campmap.idx/.rsc, entries BIG_MAP_ID and BIG_MAP_ID0, 256 x 256 px of 16-bit 5-5-5
' colour, sea west of the terrain's SEA_COLUMNS, land green), the camo file Camo.cfg and the
' mission specific skin file te_new.cfg of the campaign folder ("team squadron skin [subtype
' specific]" a line, # comments).

Imports System.Text

Public Module CampaignTabs

    Public Const UI_MAP_SIZE As Integer = 256

    Public Sub WriteCampaignTabs(ByVal resDir As String, ByVal campaignDir As String)
        WriteCampMap(resDir)
        File.WriteAllLines(Path.Combine(campaignDir, "Camo.cfg"), {"# Squadron skins of the stand-in theater", "1" & vbTab & "35" & vbTab & "0"})
        File.WriteAllLines(Path.Combine(campaignDir, Path.ChangeExtension(TeMission.FILE_NAME, ".cfg")),
                           {"# Squadron skins of the training mission", "2" & vbTab & "57" & vbTab & "0" & vbTab & "1" & vbTab & "1"})
    End Sub

    Private Sub WriteCampMap(ByVal resDir As String)
        Dim ids() As String = {"BIG_MAP_ID", "BIG_MAP_ID0"}
        Dim rsc As New MemoryStream
        Dim rw As New BinaryWriter(rsc)
        Dim offset As Integer = 0
        Dim SeaPx As Integer = Terrain.SEA_COLUMNS * UI_MAP_SIZE \ Terrain.TERRAIN_ROWS
        For y As Integer = 0 To UI_MAP_SIZE - 1
            For x As Integer = 0 To UI_MAP_SIZE - 1
                rw.Write(If(x < SeaPx, CUShort(&H1F), CUShort(&H1A0 + 32 * ((x \ 16 + y \ 16) Mod 2))))
            Next
        Next
        Using bw As New BinaryWriter(File.Create(Path.Combine(resDir, "campmap.idx")))
            Dim idx As New MemoryStream
            Dim iw As New BinaryWriter(idx)
            For Each strId As String In ids
                iw.Write(100)
                Dim id(31) As Byte
                Encoding.ASCII.GetBytes(strId).CopyTo(id, 0)
                iw.Write(id)
                iw.Write(2) : iw.Write(0S) : iw.Write(0S) : iw.Write(CShort(UI_MAP_SIZE)) : iw.Write(CShort(UI_MAP_SIZE))
                iw.Write(offset) : iw.Write(0) : iw.Write(0)
            Next
            bw.Write(CInt(idx.Length)) : bw.Write(1) : bw.Write(idx.ToArray())
        End Using
        Using bw As New BinaryWriter(File.Create(Path.Combine(resDir, "campmap.rsc")))
            bw.Write(CInt(rsc.Length)) : bw.Write(rsc.ToArray())
        End Using
    End Sub

End Module
