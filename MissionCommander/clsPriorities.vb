' Loads per-role priority tables from text files in the campaign folder into fclsMain's shared
' default priority arrays. Each public loader opens one .pri file through OpenPriFile, resets the
' cursor Pos to 0, then calls GetValue repeatedly to fill object-type, unit-type and mission
' priorities in that order. Each loader writes into a fixed first index of each array: defense 1,
' offense 2, intdict 3, attrit 4, cas 5. GetValue and the loaders communicate only through the
' fields Pos and FirstNr, so a loader must reset Pos before reading, and calls on one instance
' must not overlap.
Imports System.IO

Namespace MissionCommander
Public Class clsPriorities

    ''' <summary>
    ''' Joined directly to the file base names (campaigndir &amp; "defense"), so it must already end
    ''' with a path separator for the file to be looked up inside the folder.
    ''' </summary>
    Public campaigndir As String
    ''' <summary>
    ''' Index of the next line GetValue will examine; it moves past comment lines and past each
    ''' consumed line, and every loader resets it to 0.
    ''' </summary>
    Private Pos As Integer
    ''' <summary>
    ''' Leading number of the last line GetValue read, or -1 once the lines are exhausted. Loaders
    ''' test it after each call to stop their loop, and AttFromFile also uses it as the array index.
    ''' </summary>
    Private FirstNr As Integer

    ''' <summary>
    ''' Returns the second number on the next non-comment line at or after Pos and records the first
    ''' number in FirstNr. For example, a line "3 25" sets FirstNr to 3, returns 25 and moves Pos to
    ''' the following line. If the second word is not numeric the result is 0, but Pos still
    ''' advances. At end of input it returns 0, sets FirstNr to -1 and leaves Pos unchanged, so
    ''' every later call also reports -1.
    ''' </summary>
    Public Function GetValue(ByVal arrLines As String()) As Byte
        Dim strHelper As New clsStringHelper

        Dim strLoadLine As String
        Do
            If Pos >= arrLines.Length Then
                FirstNr = -1
                Exit Function
            End If
            ' Tabs become spaces so the space-based word splitting below also separates
            ' tab-delimited fields; a line whose first character is ';' is treated as a comment
            ' and skipped.
            strLoadLine = Trim(arrLines(Pos))
            strLoadLine = strLoadLine.Replace(vbTab, " ")
            If Mid(strLoadLine, 1, 1) <> ";" Then
                Exit Do
            Else
                Pos = Pos + 1
            End If
        Loop

        Dim space As Integer = strHelper.FirstSpace(strLoadLine)
        FirstNr = CInt(Mid(strLoadLine, 1, space))

        strLoadLine = strHelper.CutFirstWord(strLoadLine)


        space = strHelper.FirstSpace(strLoadLine)
        Dim strValue As String = Mid(strLoadLine, 1, space)
        ' CByte accepts only 0 to 255; when strValue is not numeric the function keeps its default
        ' result of 0.
        If IsNumeric(strValue) Then GetValue = CByte(strValue)

        Pos = Pos + 1
    End Function
    ''' <summary>
    ''' Reads FileN.Ext line by line into an array that grows by one element per line. A missing
    ''' file shows a warning and yields an empty array, so the first GetValue call reports FirstNr =
    ''' -1 and the loader stores nothing.
    ''' </summary>
    Private Function OpenPriFile(ByVal FileN As String, ByVal Ext As String) As String()
        Dim strLoLine(-1) As String

        Dim Theline As String = FileN & "." & Ext

        If File.Exists(Theline) Then
            Dim fsFileToRead As FileStream = New FileStream(Theline, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim frFileReader As New StreamReader(fsFileToRead)
            Dim Arrpos As Integer = 0

            Try 'open the file
                While Not frFileReader.EndOfStream
                    ' Growing by exactly one keeps the array as long as the lines read, so after a
                    ' read error the lines read so far are still returned.
                    ReDim Preserve strLoLine(strLoLine.Length)
                    Arrpos = strLoLine.Length - 1
                    strLoLine(Arrpos) = frFileReader.ReadLine
                End While
                fsFileToRead.Close()
            Catch ex As Exception
                MessageBox.Show("An error has occurred with reading the file " & ex.Message, "Open", MessageBoxButtons.OK, MessageBoxIcon.Error)
                fsFileToRead.Close()
            End Try
            fsFileToRead.Close()
        Else
            MessageBox.Show("File does not exists! " & Theline, "Caution", MessageBoxButtons.OK)
        End If
        OpenPriFile = strLoLine
    End Function

    ''' <summary>
    ''' Fills index 1 of the priority arrays from defense.pri. It reads MAX_TGTTYPE object-type
    ''' values, then MAX_UNITTYPE unit-type values, then the mission values, taking them in file
    ''' order and ignoring each line's leading number. A short file stops at the first section that
    ''' runs out and leaves the remaining entries as they were.
    ''' </summary>
    Public Sub DefFromFile()
        Dim strDefault As String = campaigndir & "defense"
        Dim strPriFile() As String = OpenPriFile(strDefault, "pri")

        Dim intObjtype, intUnittype, intMissiontype As Integer
        ' Pos must start at 0, otherwise reading would continue where an earlier loader stopped.
        Pos = 0

        For intObjtype = 0 To fclsMain.MAX_TGTTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            ' Once FirstNr is -1, every later GetValue call also returns -1, so the following
            ' sections exit on their first call.
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultObjtypePriority(1, intObjtype) = intValue
        Next

        For intUnittype = 0 To fclsMain.MAX_UNITTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultUnittypePriority(1, intUnittype) = intValue
        Next

        ' When fclsMain.intFileVer is below 102, only mission indices 0 to 40 are read (41
        ' values); otherwise indices 0 to 49 are read (50 values).
        If (fclsMain.intFileVer < 102) Then
            For intMissiontype = 0 To 40
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(1, intMissiontype) = intValue
            Next
        Else
            For intMissiontype = 0 To 50 - 1
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For


                fclsMain.DefaultMissionPriority(1, intMissiontype) = intValue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same layout as DefFromFile, read from offense.pri into index 2.
    ''' </summary>
    Public Sub OffFromFile()
        Dim strDefault As String = campaigndir & "offense"
        Dim strPriFile() As String = OpenPriFile(strDefault, "pri")

        Dim intObjtype, intUnittype, intMissiontype As Integer
        Dim intReadVer As Integer
        Pos = 0

        For intObjtype = 0 To fclsMain.MAX_TGTTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultObjtypePriority(2, intObjtype) = intValue
        Next

        For intUnittype = 0 To fclsMain.MAX_UNITTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultUnittypePriority(2, intUnittype) = intValue
        Next

        ' Unlike the other loaders, both branches here read 50 mission values, so the version test
        ' does not change how many values are read.
        If (fclsMain.intFileVer < 102) Then
            For intMissiontype = 0 To 50 - 1
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(2, intMissiontype) = intValue
            Next
        Else
            For intMissiontype = 0 To 50 - 1
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(2, intMissiontype) = intValue
            Next
        End If
        intReadVer = fclsMain.intFileVer
    End Sub

    ''' <summary>
    ''' Reads attrit.pri into index 4, but stores each value at the index given by the line's own
    ''' leading number (FirstNr) instead of the loop counter, so lines may skip or repeat indices.
    ''' Loops start at 1, so each section reads one line fewer than in the other loaders. For
    ''' example, with a file version below 102, 40 mission lines are read (counter 1 to 40).
    ''' </summary>
    Public Sub AttFromFile()
        Dim strDefault As String = campaigndir & "attrit"
        Dim strPriFile() As String = OpenPriFile(strDefault, "pri")

        Dim intObjtype, intUnittype, intMissiontype As Integer
        Pos = 0

        For intObjtype = 1 To fclsMain.MAX_TGTTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultObjtypePriority(4, FirstNr) = intValue
        Next

        For intUnittype = 1 To fclsMain.MAX_UNITTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultUnittypePriority(4, FirstNr) = intValue
        Next

        If (fclsMain.intFileVer < 102) Then
            For intMissiontype = 1 To 40
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(4, FirstNr) = intValue
            Next
        Else
            For intMissiontype = 1 To 50 - 1
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(4, FirstNr) = intValue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same layout as DefFromFile, read from cas.pri into index 5.
    ''' </summary>
    Public Sub CasFromFile()
        Dim strDefault As String = campaigndir & "cas"
        Dim strPriFile() As String = OpenPriFile(strDefault, "pri")

        Dim intObjtype, intUnittype, intMissiontype As Integer
        Pos = 0

        For intObjtype = 0 To fclsMain.MAX_TGTTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultObjtypePriority(5, intObjtype) = intValue
        Next

        For intUnittype = 0 To fclsMain.MAX_UNITTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultUnittypePriority(5, intUnittype) = intValue
        Next

        If (fclsMain.intFileVer < 102) Then
            For intMissiontype = 0 To 40
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(5, intMissiontype) = intValue
            Next
        Else
            For intMissiontype = 0 To 50 - 1
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(5, intMissiontype) = intValue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same layout as DefFromFile, read from intdict.pri into index 3.
    ''' </summary>
    Public Sub IntFromFile()
        Dim strDefault As String = campaigndir & "intdict"
        Dim strPriFile() As String = OpenPriFile(strDefault, "pri")

        Dim intObjtype, intUnittype, intMissiontype As Integer
        Pos = 0

        For intObjtype = 0 To fclsMain.MAX_TGTTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultObjtypePriority(3, intObjtype) = intValue
        Next

        For intUnittype = 0 To fclsMain.MAX_UNITTYPE - 1
            Dim intValue As Byte = GetValue(strPriFile)
            If FirstNr = -1 Then Exit For

            fclsMain.DefaultUnittypePriority(3, intUnittype) = intValue
        Next

        If (fclsMain.intFileVer < 102) Then
            For intMissiontype = 0 To 40
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(3, intMissiontype) = intValue
            Next
        Else
            For intMissiontype = 0 To 50 - 1
                Dim intValue As Byte = GetValue(strPriFile)
                If FirstNr = -1 Then Exit For

                fclsMain.DefaultMissionPriority(3, intMissiontype) = intValue
            Next
        End If
    End Sub

End Class
End Namespace
