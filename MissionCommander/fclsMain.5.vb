' Saves campaign data from the editor form and checks it before saving. SaveAs asks for a target
' file, stores it in SaveFile and the campaign record, then runs SaveTE, UpdateRecent and
' SaveSetup in that order. SaveUni packs filtered unit records into one byte array.
' SaveCampObjDataXml and ReadCampObjDataXml write and read objective positions in campaigndir,
' using intFileVer, Build and EditorMinorPart to decide which elements are written. CampaignCheck
' lets the user cancel a save when campaign tables look incomplete, and WriteFile and
' WriteByteFile dump bytes to files under ProgramPath.
Imports BMSUtils
Imports System.Globalization
Imports System.IO
Imports System.Xml

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Folder where CampObjData.XML is written and read.
    ''' </summary>
    Public campaigndir As String
    ''' <summary>
    ''' Last chosen save path; its extension picks the dialog's default filter.
    ''' </summary>
    Private strLastFile As String
    Public SaveFile As String
    Private FileName As String
    ''' <summary>
    ''' Passed as the version to every unit writer in SaveUni, and one of the three gates on writing
    ''' CampName to the XML.
    ''' </summary>
    Public intFileVer As Integer
    Public Build As Integer
    Public EditorMinorPart As Integer
    Public Theater As String
    ''' <summary>
    ''' Bounds the search in GetEmbNr, so table entries past this count are never matched.
    ''' </summary>
    Private numEmbeddedFiles As Integer

    Private Sub SaveAs()
        Dim saveDialog As New SaveFileDialog()

        Dim Ext As String = ""
        ' A missing last file leaves Ext empty, so the dialog opens on the combined filter at
        ' index 1.
        If Not (File.Exists(strLastFile)) Then
            strLastFile = ""
        Else
            Ext = Path.GetExtension(strLastFile)
        End If

        With saveDialog
            .InitialDirectory = Path.GetDirectoryName(SaveFile)
            .FileName = Path.GetFileName(SaveFile)
            .Filter = "all|*.cam;*.tac;*.trn|(*.cam)|*.cam|(*.tac)|*.tac|(*.trn)|*.trn"

            ' FilterIndex is 1-based over the description/pattern pairs, e.g. ".tac" gives 3, the
            ' "(*.tac)" pair. The comparison is case-sensitive, so ".CAM" falls through to index
            ' 1.
            If Ext = ".cam" Then
                .FilterIndex = 2
            ElseIf Ext = ".tac" Then
                .FilterIndex = 3
            ElseIf Ext = ".trn" Then
                .FilterIndex = 4
            Else
                .FilterIndex = 1
            End If

        End With

        If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SaveFile = saveDialog.FileName
            lblFileName.Text = SaveFile
            strLastFile = SaveFile
            ' The campaign record keeps only the base name, e.g. "D:\camp\Korea.cam" becomes
            ' "Korea".
            CampaignTable(0).SaveFile = Path.GetFileNameWithoutExtension(SaveFile)
            ' SaveTE runs only after SaveFile and the campaign record hold the newly chosen name.
            SaveTE()
            UpdateRecent()
            SaveSetup()
        End If
    End Sub

    ''' <summary>
    ''' Walks UnitTable and appends one record per eligible unit, returning the packed bytes and,
    ''' through NrOfUnits, how many records they hold. An ownerTeam of -1 takes units of every team.
    ''' The first of Squadron, Package, Flight, Battalion, Brigade and TaskForce that is not -1
    ''' picks the writer, so a unit yields at most one record.
    ''' </summary>
    Private Function SaveUni(ByVal ownerTeam As Integer, ByVal expAir As Boolean, ByVal expGnd As Boolean, ByVal expSea As Boolean, ByRef NrOfUnits As Integer, ByVal Export As Boolean) As Byte()
        Dim NewByteArray(-1) As Byte
        Dim offset As Integer = 0
        Dim UnitLength As Integer = 0
        Dim WriteClass As New CreateByteArray()
        Dim unitBytes() As Byte
        Dim Squadron As Integer
        Dim Package As Integer
        Dim Flight As Integer
        Dim Battalion As Integer
        Dim Brigade As Integer
        Dim TaskForce As Integer
        Dim V As Integer

        NrOfUnits = 0

        V = intFileVer

        For i = 0 To UnitTable.Length - 1
            ' Units of other teams get -1 in every category and are skipped.
            If ownerTeam = -1 Or ownerTeam = UnitTable(i).owner Then
                Squadron = GetSquadNr(UnitTable(i).id)
                Package = GetPackageNr(UnitTable(i).id)
                Flight = GetFlightNr(UnitTable(i).id)
                Battalion = GetBattalionNr(UnitTable(i).id)
                Brigade = GetBrigadeNr(UnitTable(i).id)
                TaskForce = GetTaskForceNr(UnitTable(i).id)
            Else
                Squadron = -1
                Package = -1
                Flight = -1
                Battalion = -1
                Brigade = -1
                TaskForce = -1
            End If

            ' Branch flags clear categories after the lookups, so an excluded branch never writes
            ' even for a matching owner.
            If expAir = False Then
                Squadron = -1
                Package = -1
                Flight = -1
            End If
            If expGnd = False Then
                Battalion = -1
                Brigade = -1
            End If
            If expSea = False Then
                TaskForce = -1
            End If
            ' NewByteArray starts as a zero-length array, so the first record lands at offset 0.
            Try
                UnitLength = NewByteArray.Length
            Catch ex As Exception
                UnitLength = 0
            End Try

            If Squadron <> -1 Then
                ' Only the squadron writer receives the Export flag.
                unitBytes = WriteClass.Squadron(UnitTable(i), V, Export)
                ' Each record is appended right after the last one, e.g. a 40-byte squadron then a
                ' 30-byte flight sit at offsets 0 and 40 in a 70-byte array.
                Array.Resize(NewByteArray, UnitLength + unitBytes.Length)
                Array.Copy(unitBytes, 0, NewByteArray, offset, unitBytes.Length)
                offset = NewByteArray.Length()
                NrOfUnits += 1

            ElseIf Package <> -1 Then
                unitBytes = WriteClass.Package(UnitTable(i), V)
                Array.Resize(NewByteArray, UnitLength + unitBytes.Length)
                Array.Copy(unitBytes, 0, NewByteArray, offset, unitBytes.Length)
                offset = NewByteArray.Length
                NrOfUnits += 1
            ElseIf Flight <> -1 Then
                unitBytes = WriteClass.Flight(UnitTable(i), V)
                Array.Resize(NewByteArray, UnitLength + unitBytes.Length)
                Array.Copy(unitBytes, 0, NewByteArray, offset, unitBytes.Length)
                offset = NewByteArray.Length
                NrOfUnits += 1
            ElseIf Battalion <> -1 Then
                unitBytes = WriteClass.Battalion(UnitTable(i), V)
                Array.Resize(NewByteArray, UnitLength + unitBytes.Length)
                Array.Copy(unitBytes, 0, NewByteArray, offset, unitBytes.Length)
                offset = NewByteArray.Length
                NrOfUnits += 1
            ElseIf Brigade <> -1 Then
                unitBytes = WriteClass.Brigade(UnitTable(i), V)
                Array.Resize(NewByteArray, UnitLength + unitBytes.Length)
                Array.Copy(unitBytes, 0, NewByteArray, offset, unitBytes.Length)
                offset = NewByteArray.Length
                NrOfUnits += 1
            ElseIf TaskForce <> -1 Then
                unitBytes = WriteClass.TaskForce(UnitTable(i), V)
                Array.Resize(NewByteArray, UnitLength + unitBytes.Length)
                Array.Copy(unitBytes, 0, NewByteArray, offset, unitBytes.Length)
                offset = NewByteArray.Length
                NrOfUnits += 1
            End If
        Next
        ' With no matching units this is an empty array and NrOfUnits is 0.
        Return NewByteArray
    End Function
    ''' <summary>
    ''' Returns the index of the first of the first numEmbeddedFiles entries whose Ext equals the
    ''' argument exactly (case-sensitive), or -1 if none does.
    ''' </summary>
    Private Function GetEmbNr(ByVal extention As String) As Integer
        Dim tmp As Integer = -1
        For i = 0 To numEmbeddedFiles - 1
            If extention = EmbeddedFileInfoTabel(i).Ext Then
                Return i
            End If
        Next
        Return tmp

    End Function
    ''' <summary>
    ''' Writes a readable dump to ProgramPath\strName.txt with one line per byte, showing its offset
    ''' counted from Begin, its value, and the UInt16 read from it and the next byte.
    ''' </summary>
    Private Sub WriteFile(ByVal strName As String, ByVal Bytes() As Byte, ByVal Begin As Integer)
        Dim strPath As String = ProgramPath & "\" & strName & ".txt"
        Dim File As String = ""
        Me.Cursor = Cursors.WaitCursor
        For i = 0 To Bytes.Length() - 1
            Dim A As Byte = Bytes(i)
            Dim B As Integer
            ' At the last byte there are not two bytes left, so ToUInt16 throws and the line shows
            ' Int 0. For bytes {1,2} with Begin 100 on a little-endian machine, the lines read Int
            ' 513, then Int 0.
            Try
                B = BitConverter.ToUInt16(Bytes, i)
            Catch ex As Exception
                B = 0
            End Try

            File = File & "Offset: " & Begin + i & " / Byte: " & A & " / Int: " & B & vbCrLf

        Next
        ' Write errors are swallowed; the cursor is still reset afterwards.
        Try

            Dim tw As StreamWriter = System.IO.File.CreateText(strPath)
            tw.Write(File)
            tw.Flush()
            tw.Close()
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Writes the raw bytes unchanged despite the .txt name.
    ''' </summary>
    Private Sub WriteByteFile(ByVal strName As String, ByVal Bytes() As Byte)
        Dim strPath As String = ProgramPath & "\" & strName & ".txt"
        ' The old file is deleted first because OpenOrCreate would otherwise keep the tail of a
        ' longer earlier file.
        If (File.Exists(strPath)) Then
            File.Delete(strPath)
        End If
        Try
            Using stream As New System.IO.FileStream(strPath, FileMode.OpenOrCreate)
                stream.Write(Bytes, 0, Bytes.Length)
                stream.Close()
                Me.Cursor = Cursors.Arrow
                ' The success message appears only when the write finished; a failure just resets
                ' the cursor.
                MessageBox.Show(strPath & vbCrLf & "Saved Ok")
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Public Sub SaveCampObjDataXml()
        ' With no objective data the existing XML file is left untouched.
        If ObjData Is Nothing OrElse ObjData.Length = 0 Then Return

        Dim ObjDataFile As String = campaigndir & "\CampObjData.XML"

        If File.Exists(ObjDataFile) Then
            File.Delete(ObjDataFile)
        End If

        ' If the old file could not be removed, nothing is written.
        If File.Exists(ObjDataFile) Then Return

        Dim FormatName As String
        Dim v As Double
        Dim settings As New XmlWriterSettings()
        settings.Indent = True
        settings.IndentChars = ("    ")
        Dim writer As XmlWriter = XmlWriter.Create(ObjDataFile, settings)

        writer.WriteStartDocument()
        writer.WriteStartElement("CampObjData")

        For CampObjDataIndex = 0 To ObjData.Length - 1
            ' en-US formatting gives a '.' decimal separator whatever the user's culture, which
            ' matches the InvariantCulture parsing in ReadCampObjDataXml. CommaMode is 10^3 =
            ' 1000.
            Dim numberFormatInfo As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
            numberFormatInfo.NumberDecimalDigits = 3
            Dim CommaMode = 10 ^ (numberFormatInfo.NumberDecimalDigits)

            writer.WriteStartElement("CampObj")
            writer.WriteAttributeString("CampId", ObjData(CampObjDataIndex).CampId.ToString())

            ' CampName is written only when EditorMinorPart >= 36, Build >= 23081 and intFileVer
            ' >= 106. A missing name is replaced by the entry's index before formatting.
            If EditorMinorPart >= 36 And Build >= 23081 And intFileVer >= 106 Then
                If ObjData(CampObjDataIndex).CampName Is Nothing Then
                    ObjData(CampObjDataIndex).CampName = CampObjDataIndex
                End If
                FormatName = L.FixName(ObjData(CampObjDataIndex).CampName)
                writer.WriteElementString("CampName", FormatName.ToString)
            End If

            ' OcdIndex has a lower Build threshold and no file-version condition.
            If EditorMinorPart >= 36 And Build >= 21645 Then
                writer.WriteElementString("OcdIndex", ObjData(CampObjDataIndex).OcdIndex.ToString())
            End If

            ' Rounds to three decimals, with halves rounded away from zero, e.g. 0.0625 becomes
            ' 62.5, then 63, then 0.063. "F" then prints three digits.
            v = ObjData(CampObjDataIndex).Heading
            v *= CommaMode
            v = Math.Round(v, MidpointRounding.AwayFromZero)
            v /= CommaMode
            writer.WriteElementString("Heading", v.ToString("F", numberFormatInfo))

            v = ObjData(CampObjDataIndex).PositionY
            v *= CommaMode
            v = Math.Round(v, MidpointRounding.AwayFromZero)
            v /= CommaMode
            writer.WriteElementString("PositionX", v.ToString("F", numberFormatInfo))

            v = ObjData(CampObjDataIndex).PositionX
            v *= CommaMode
            v = Math.Round(v, MidpointRounding.AwayFromZero)
            v /= CommaMode
            writer.WriteElementString("PositionY", v.ToString("F", numberFormatInfo))

            Dim HasPositionZ As Boolean = (ObjData(CampObjDataIndex).PositionZ <> -1.0F And ObjData(CampObjDataIndex).PositionZ <> 0.0F)
            ' PositionZ is not rounded first, but "F" still prints three decimals.
            v = ObjData(CampObjDataIndex).PositionZ
            writer.WriteElementString("PositionZ", v.ToString("F", numberFormatInfo))

            writer.WriteEndElement()
        Next

        ' Closing the writer flushes the document to disk.
        writer.WriteEndDocument()
        writer.Close()
        writer = Nothing

    End Sub

    ''' <summary>
    ''' Reads campaigndir\CampObjData.XML as SaveCampObjDataXml writes it (PositionX holding the
    ''' entry's PositionY and the other way round) into ObjData, and gives each objective the sim
    ''' position (feet), heading and name of the entry with its CampId. An objective without one
    ''' is placed at the centre of its km cell. A missing file leaves ObjData empty.
    ''' </summary>
    Public Sub ReadCampObjDataXml()
        Dim ObjDataFile As String = campaigndir & "\CampObjData.XML"
        Dim Entries As New List(Of BMSUtils.F4Structs.CampObjData)
        If File.Exists(ObjDataFile) Then
            Dim Doc As New XmlDocument()
            ' Malformed XML makes Load throw. Heading and the three position elements are
            ' required, while CampName and OcdIndex are optional, matching the writer's version
            ' gates.
            Doc.Load(ObjDataFile)
            For Each Node As XmlElement In Doc.SelectNodes("/CampObjData/CampObj")
                Dim Entry As New BMSUtils.F4Structs.CampObjData
                Entry.CampId = Short.Parse(Node.GetAttribute("CampId"), CultureInfo.InvariantCulture)
                If Node("CampName") IsNot Nothing Then Entry.CampName = Node("CampName").InnerText
                If Node("OcdIndex") IsNot Nothing Then Entry.OcdIndex = Short.Parse(Node("OcdIndex").InnerText, CultureInfo.InvariantCulture)
                Entry.Heading = Single.Parse(Node("Heading").InnerText, CultureInfo.InvariantCulture)
                Entry.PositionY = Single.Parse(Node("PositionX").InnerText, CultureInfo.InvariantCulture)
                Entry.PositionX = Single.Parse(Node("PositionY").InnerText, CultureInfo.InvariantCulture)
                Entry.PositionZ = Single.Parse(Node("PositionZ").InnerText, CultureInfo.InvariantCulture)
                Entries.Add(Entry)
            Next
        End If
        ' ObjData is replaced even when the file is missing.
        ObjData = Entries.ToArray()

        For Each Obj As Objective In ObjectiveTable
            ' With duplicate CampIds the first entry wins.
            Dim i As Integer = Entries.FindIndex(Function(d) d.CampId = Obj.campId)
            If i = -1 Then
                ' The fallback sets only x and y; z, heading and name keep their earlier values.
                Obj.simPostion.x = CellCentreFeet(Obj.x)
                Obj.simPostion.y = CellCentreFeet(Obj.y)
                Continue For
            End If
            Obj.simPostion.x = Entries(i).PositionX
            Obj.simPostion.y = Entries(i).PositionY
            Obj.simPostion.z = Entries(i).PositionZ
            Obj.simHeaing = Entries(i).Heading
            If Entries(i).CampName IsNot Nothing Then Obj.CampName = Entries(i).CampName.ToCharArray()
        Next
    End Sub

    ''' <summary>
    ''' Sim position in feet of the centre of km cell Km.
    ''' </summary>
    Public Shared Function CellCentreFeet(ByVal Km As Double) As Single
        ' E.g. Km 10 gives 10.5 km converted to feet.
        Return CSng((Km + 0.5) * CampLib.FEET_PER_KM)
    End Function

    ''' <summary>
    ''' Returns True when the user chooses to cancel the save. The checks run in order, and each
    ''' warns on its own; the first Yes stops and returns, while No moves on to the next check.
    ''' </summary>
    Private Function CampaignCheck() As Boolean
        Dim result As DialogResult

        If Not TeamBasicInfoTable.Length = TeamTable.Length Then
            result = MessageBox.Show("Campaign Teams are Not the same As TeamTable" & vbCrLf & "Do you want To cancel save?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Return True
            End If
        End If

        If CampaignTable(0).TheaterName = "" Then
            result = MessageBox.Show("Campaign Theater has no name" & vbCrLf & "Do you want To cancel save?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Return True
            End If
        End If

        If CampaignTable(0).Scenario = "" Then
            result = MessageBox.Show("Campaign scenario has no name" & vbCrLf & "Do you want To cancel save?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Return True
            End If
        End If

        If CampaignTable(0).SaveFile = "" Then
            result = MessageBox.Show("Campaign savefile has no name" & vbCrLf & "Do you want To cancel save?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Return True
            End If
        End If

        ' Warns only when all three times are zero together.
        If CampaignTable(0).CurrentTime = 0 And CampaignTable(0).StartTime = 0 And CampaignTable(0).TimeLimit = 0 Then
            result = MessageBox.Show("Campaign StartTime, CurrentTime And TimeLimit are Zero" & vbCrLf & "Do you want to cancel save?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Return True
            End If
        End If

        Return False

    End Function

End Class
End Namespace
