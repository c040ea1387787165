''' <summary>
''' Splits the space-separated words of a line of the game's text files.
''' </summary>
Public Class clsStringHelper
    ''' <summary>
    ''' 1-based position of the first space, as Mid counts it. A line with no space ends its first
    ''' word at its end, so the result is its length + 1 (Mid(s, 1, result) is the whole line, and
    ''' Mid(s, result + 1) is empty); Nothing gives -1.
    ''' </summary>
    Public Function FirstSpace(ByVal strLine As String) As Integer
        If strLine Is Nothing Then Return -1
        Dim intPos As Integer = InStr(strLine, " ")
        If intPos = 0 Then Return strLine.Length + 1
        Return intPos
    End Function

    ''' <summary>
    ''' The first word of a line (all of it when it has no space).
    ''' </summary>
    Public Function Firstword(ByVal strLine As String) As String
        If String.IsNullOrEmpty(strLine) Then Return ""
        Dim intPos As Integer = InStr(strLine, " ")
        If intPos = 0 Then Return strLine
        Return Mid(strLine, 1, intPos - 1)
    End Function

    ''' <summary>
    ''' The line without its first word and the spaces after it.
    ''' </summary>
    Public Function CutFirstWord(ByVal strLine As String) As String
        If String.IsNullOrEmpty(strLine) Then Return ""
        Dim intPos As Integer = InStr(strLine, " ")
        If intPos = 0 Then Return ""
        Return Mid(strLine, intPos + 1).TrimStart(" "c)
    End Function
End Class
