' Lets the user replace a pilot with another pilot of the same rank who is not yet in a given
' squadron, and shows each candidate's photo. The caller sets Nr, the original pilot's index in
' fclsMain.PilotsTable, and SquadNr before the form loads. Load works out the rank prefix, fills
' the combo box with matching candidates and shows the photo. Each change of selection looks up
' PilotNr again by name and reloads the photo from the art resource bundle. Apply moves one unit
' of Usage from the original pilot to the chosen one.
Imports System.IO
Imports System.Windows.Forms
Imports BMSUtils.BMSUtils
Imports BMSUtils.BMSUtils.Resources
Imports BMSUtils.CampLib

Namespace MissionCommander
Public Class fclsChangePilot
    Dim P As New clsPhyconst
    Dim L As New BMSUtils.CampLib
    ''' <summary>
    ''' Nr and SquadNr are inputs. SetPilotPic sets PilotNr to the index of the pilot whose name
    ''' equals the combo text, or to -1 if no name matches.
    ''' </summary>
    Public Nr, PilotNr, SquadNr As Integer
    Dim Rank As String
    Private Sub fclsPilot_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim pName As String = fclsMain.PilotsTable(Nr).Name
        lblOrigName.Text = "Original Pilot: " & pName
        ' Rank is everything before the last space, so "Lt. Smith" gives "Lt.". A name without a
        ' space falls back to "rookie".
        Dim PosRank As Integer = pName.LastIndexOf(" ") ' UseRank
        If PosRank <> -1 Then
            Rank = Mid(pName, 1, PosRank)
        Else
            Rank = "rookie"
        End If
        FillCombobox()
        cboPilots.SelectedText = pName
        SetPilotPic()
    End Sub
    Private Sub fclsPilot_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        SetPilotRecord()
    End Sub
    Private Sub cboPilots_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPilots.SelectedIndexChanged
        SetPilotPic()
    End Sub
    Private Sub cboPilots_KeyDown(sender As Object, e As KeyEventArgs) Handles cboPilots.KeyDown
        ' Suppressing every key press stops typing into the combo box, so the name lookup in
        ' SetPilotPic sees only list entries.
        e.SuppressKeyPress = True
    End Sub

    Private Sub FillCombobox()
        cboPilots.Items.Clear()
        Dim Name As String
        For n As Integer = 0 To fclsMain.PilotsTable.Length - 1
            Name = fclsMain.PilotsTable(n).Name
            If Name <> Nothing Then
                ' InStr accepts the rank text anywhere in the name, not only as a prefix.
                If InStr(Name, Rank) <> 0 Then
                    If PilotInSquad(Name, SquadNr) = False Then
                        cboPilots.Items.Add(Name)
                    End If
                End If
            End If
        Next n
    End Sub
    Private Function PilotInSquad(pName As String, SquadNr As Integer) As Boolean
        ' Each squadron slot is resolved through pilot_id and compared by name, so pilots already
        ' in the squadron are left out of the list.
        For n As Integer = 0 To fclsMain.SquadronTable(SquadNr).pilots.Length - 1
            If fclsMain.PilotsTable(fclsMain.SquadronTable(SquadNr).pilots(n).pilot_id).Name = pName Then Return True
        Next n
        Return False
    End Function
    Private Sub SetPilotPic()
        Dim artdir As String = fclsMain.artdir
        Dim dxfile As String = artdir & "resource\pilots.idx"
        ' If the configured art directory has no pilots.idx, the data\art folder under the Falcon
        ' directory is used instead.
        If File.Exists(dxfile) = False Then
            artdir = fclsMain.strFalconDir & "\data\art\"
            dxfile = artdir & "resource\pilots.idx"
        End If
        Dim rsb As F4ResourceBundleReader, dArr(,) As String
        Dim nStr, idscript As String
        Dim n, SpacePos As Integer, Row, PilotPhoto As Integer ' Row = IDS array row
        Dim ResourceID As String, ResourceRow As Integer

        PilotNr = -1
        For n = 0 To fclsMain.PilotsTable.Length - 1
            If cboPilots.Text = fclsMain.PilotsTable(n).Name Then
                PilotNr = n
                PilotPhoto = fclsMain.PilotsTable(n).Photo
                Exit For
            End If
        Next n

        If File.Exists(dxfile) = True Then
            rsb = New F4ResourceBundleReader
            rsb.Load(dxfile)
            ' The array has one row per resource. Column 0 takes the ID text from each imageids.id
            ' line, and column 1 takes the rest of that line.
            ReDim dArr(rsb.NumResources - 1, 1)
            idscript = artdir & "pilots\imageids.id"
            Row = 0
            If File.Exists(idscript) Then
                Dim idfile As New System.IO.FileStream(idscript, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim idReader As System.IO.StreamReader = New System.IO.StreamReader(idfile)
                Try
                    Do Until idReader.EndOfStream
                        nStr = L.FixName(idReader.ReadLine)
                        ' Tabs become spaces so the first whitespace splits the line: "ABC 12"
                        ' gives "ABC" and "12". A line with no space becomes the ID as a whole.
                        nStr = nStr.Replace(Chr(9), " ")
                        SpacePos = nStr.IndexOf(" ")
                        If SpacePos = -1 Then SpacePos = nStr.Length
                        dArr(Row, 0) = Mid(nStr, 1, SpacePos)
                        dArr(Row, 1) = Trim(Mid(nStr, SpacePos + 1, nStr.Length))
                        Row = Row + 1
                    Loop
                Catch ex As Exception
                    MessageBox.Show("An error has occurred with reading the file: " & vbCrLf _
                        & idscript & vbCrLf & "Error: " & ex.Message, "SetPilotPic", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
                End Try
                idfile.Flush()
                idfile.Close()
            Else
                MessageBox.Show("Could NOT find file: " & vbCrLf & idscript, "Message", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Photo 0 maps to row 0, and any other value k maps to row k+1, so photo 3 reads the
            ' ID in row 4.
            If PilotPhoto = 0 Then
                PilotPhoto = 0
            Else
                PilotPhoto = PilotPhoto + 1
            End If
            If PilotPhoto >= rsb.NumResources Then Exit Sub
            ResourceID = dArr(PilotPhoto, 0)
            ' If no resource ID matches, ResourceRow keeps its default of 0 and the first resource
            ' is tried.
            For n = 0 To rsb.NumResources - 1
                If ResourceID = rsb.GetResourceID(n) Then
                    ResourceRow = n
                    Exit For
                End If
            Next
            Try
                ' Only PCX resources are drawn. Any exception is swallowed, which leaves the
                ' previous picture in place.
                If rsb.GetResourceType(ResourceRow) = F4ResourceType.RT_PCX Then ' 100 für pcx
                    picPilot.Image = rsb.GetImageResource(ResourceRow)
                    picPilot.Refresh()
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Usage on the original pilot never drops below 0. The chosen pilot gains one, and the form
    ''' stays open after Apply.
    ''' </summary>
    Private Sub SetPilotRecord()
        If fclsMain.PilotsTable(Nr).Usage <= 1 Then
            fclsMain.PilotsTable(Nr).Usage = 0
        Else
            fclsMain.PilotsTable(Nr).Usage -= 1
        End If
        fclsMain.PilotsTable(PilotNr).Usage += 1
    End Sub
End Class
End Namespace
