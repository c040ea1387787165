' Edits one entry of fclsMain.PilotsTable, chosen by PilotNr, which the caller must set before the
' form loads. On load, the entry's name, photo, voice and usage are copied into the controls, with
' out-of-range numbers replaced, and the photo is drawn. Each photo change redraws the picture
' from the pilot image bundle and id list in the art folder. Apply writes the three numbers back
' to the table. Renaming is a separate mode that, once confirmed, rewrites the shared string table
' and reloads the pilot list.
Imports System.IO.Path
Imports BMSUtils.BMSUtils.Resources

Namespace MissionCommander
Public Class fclsPilotEdit
    Private L As New BMSUtils.CampLib

    ''' <summary>
    ''' Indexes PilotsTable and also sets the string number used when renaming.
    ''' </summary>
    Public PilotNr              As Integer
    Private VoiceNr             As Integer
    Private PhotoNr             As Integer
    Private Usage               As Integer
    ''' <summary>
    ''' While True, the rename box and its Apply and Cancel buttons are shown instead of the Change
    ''' Name button.
    ''' </summary>
    Private ChangeNameMode      As Boolean

    '************************************************************************************
    Private Sub fclsPilot_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ChangeNameMode = False
        SetChangeNameButtons()

        '---Set name of Pilot
        Dim pname As String = fclsMain.PilotsTable(PilotNr).Name
        lblPilot.Text = pname
        txtChangeName.Text = pname
        '----------------

        '---Set Photo
        PhotoNr = fclsMain.PilotsTable(PilotNr).Photo
        ' Only 0 to 255 is accepted, and any other stored photo shows as 0.
        If PhotoNr >= 0 And PhotoNr < 256 Then
            Me.numPhoto.Value = PhotoNr
        Else
            Me.numPhoto.Value = 0
        End If
        '----------------

        '---Set Voice
        VoiceNr = fclsMain.PilotsTable(PilotNr).Voice
        ' An out-of-range voice falls back to 255, unlike photo and usage, which fall back to 0.
        If VoiceNr >= 0 And VoiceNr < 256 Then
            Me.numVoice.Value = VoiceNr
        Else
            Me.numVoice.Value = 255
        End If
        '----------------

        '---Set Usage
        Usage = fclsMain.PilotsTable(PilotNr).Usage
        If Usage >= 0 And Usage < 256 Then
            Me.numUsage.Value = Usage
        Else
            Me.numUsage.Value = 0
        End If
        '----------------

        SetPilotPic()
    End Sub

    Private Sub fclsPilot_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        '---Check for ESC-key stroke
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btnApply_Click( sender As Object, e As EventArgs ) Handles btnApply.Click
        SetPilot()
    End Sub

    Private Sub btnChangeName_Click( sender As Object, e As EventArgs ) Handles btnChangeName.Click
        ChangeNameMode = True
        SetChangeNameButtons()
    End Sub

    Private Sub btnChangeNameCancel_Click( sender As Object, e As EventArgs ) Handles btnChangeNameCancel.Click
        ChangeNameMode = False
        SetChangeNameButtons()
    End Sub

    Private Sub btnChangeNameApply_Click( sender As Object, e As EventArgs ) Handles btnChangeNameApply.Click
        ChangeNameMode = False
        ' The mode is reset before ChangeName, so the buttons revert even if the confirmation is
        ' declined.
        SetChangeNameButtons()
        ChangeName()
    End Sub

    Private Sub numPhoto_ValueChanged( sender As Object, e As EventArgs ) Handles numPhoto.ValueChanged
        SetPilotPic()
    End Sub

    Private Sub SetPilotPic()
        Dim artlocal As String = fclsMain.artdir
        Dim picdir As String = artlocal & "resource\pilots.idx"

        ' fclsMain.artdir is searched first, then the art folder under the Falcon directory, and
        ' nothing is drawn if neither has the index.
        If Not IO.File.Exists(picdir) Then
            artlocal = fclsMain.strFalconDir & "\data\art\"
            picdir = artlocal & "resource\pilots.idx"
        End If
        If IO.File.Exists(picdir) Then

            '---Load all Pilot Images into ImageId structure
            Dim ResReader As New F4ResourceBundleReader
            ResReader.Load( picdir )

            ' There is one slot per resource in the bundle, and lines of the id file fill slots in
            ' file order.
            Dim ImageId(ResReader.NumResources - 1) As fclsMain.ImageId
            Dim IDdir As String = artlocal & "pilots\imageids.id"

            Dim NrPilot, len As Integer
            Dim tmpStr As String

            If IO.File.Exists(IDdir) Then
                Dim fs As New IO.FileStream(IDdir, IO.FileMode.Open, IO.FileAccess.Read)
                Dim sr As New IO.StreamReader(fs)

                Try
                    '  Read the file line by line, until reaching the end of file.
                    While Not sr.EndOfStream
                        tmpStr = L.FixName(sr.ReadLine)
                        ' After FixName, tabs become spaces, the text before the first space is
                        ' the Name and the trimmed rest is the ID. For example, "ABC 12" gives
                        ' Name "ABC" and ID "12". A line without a space becomes all Name, with an
                        ' empty ID.
                        tmpStr = tmpStr.Replace(CChar(vbTab), " ")
                        len = tmpStr.IndexOf(" ")
                        If len < 0 Then len = tmpStr.Length
                        ImageId(NrPilot).Name = Mid$(tmpStr, 1, len)
                        ImageId(NrPilot).ID = Trim(Mid$(tmpStr, len + 1, tmpStr.Length))
                        NrPilot += 1
                    End While
                Catch ex As Exception
                    MessageBox.Show("An error has occurred with reading the file: " & vbNewLine & IDdir & vbNewLine & _
                                    "Error: " & ex.Message, "SetPilotPic", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                fs.Flush()
                fs.Close()
            Else
                MessageBox.Show("Could NOT find file: " & vbNewLine & IDdir, "Message", MessageBoxButtons.OK)
                Exit Sub
            End If

            Dim PicNr As Integer
            PicNr = numPhoto.Value
            ' Photo 0 maps to entry 0 and any other value n maps to entry n+1, so photo 3 uses
            ' ImageId(4) and entry 1 is never chosen.
            If PicNr = 0 Then
                PicNr = 0
            Else
                PicNr += 1
            End If
            ' A photo beyond the id list leaves the current picture unchanged.
            If PicNr >= ImageId.Length Then Exit Sub
            Dim strImgID As String = ImageId(PicNr).Name
            ' If the name matches no resource id, the entry index itself is used as the resource
            ' number.
            Dim resNumber As Integer = PicNr
            For counter = 0 To ResReader.NumResources - 1
                If strImgID = ResReader.GetResourceID( counter ) Then
                    resNumber = counter
                    Exit For
                End If
            Next
            Try
                ' Only common image resources are shown. Any failure is ignored, leaving the
                ' previous picture.
                If ResReader.GetResourceType( resNumber ) = F4ResourceType.RT_COMMONIMAGE Then
                    Dim pict As Bitmap
                    pict = ResReader.GetImageResource( resNumber )
                    Me.picPilot.Image = pict
                    Me.picPilot.Refresh()
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub SetPilot()
        ' Only the numeric fields are stored here, and the name is changed through ChangeName
        ' instead.
        fclsMain.PilotsTable(PilotNr).Photo = numPhoto.Value
        fclsMain.PilotsTable(PilotNr).Voice = numVoice.Value
        fclsMain.PilotsTable(PilotNr).Usage = numUsage.Value
    End Sub

    Private Sub SetChangeNameButtons()

        If ChangeNameMode Then
            btnChangeName.Visible = False
            btnChangeNameCancel.Visible = True
            btnChangeNameApply.Visible = True
            txtChangeName.Visible = True
        Else
            btnChangeName.Visible = True
            btnChangeNameCancel.Visible = False
            btnChangeNameApply.Visible = False
            txtChangeName.Visible = False
        End If
    End Sub

    Private Sub ChangeName()
        ' Only Yes proceeds, while No and Cancel both leave the strings untouched.
        If MessageBox.Show("This will change the Strings.wch and strings.idx!!!" & vbNewLine & _
                           vbNewLine & _
                           "Do you want to continue?", "Caution", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' Pilot names are stored at string 2300 plus the pilot index, so pilot 5 uses string
            ' 2305.
            Dim StringNr As Integer = 2300 + PilotNr
            fclsMain.StringText(StringNr) = txtChangeName.Text
            ' Both version checks must hold for the text save. For example, minor part 36 with
            ' build 23000 still uses SaveTextStrings.
            If fclsMain.MinorPart >= 36 And fclsMain.Build >= 23081 Then
                fclsMain.SaveTextStringsTXT()
            Else
                fclsMain.SaveTextStrings()
            End If
            ' The pilots are reloaded before filling so the list shows the new name.
            fclsMain.ReloadPilots()
            fclsMain.FillPilots()
        End If
    End Sub

End Class
End Namespace
