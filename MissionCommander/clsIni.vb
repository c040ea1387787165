' Reads, writes and deletes INI file entries through the Windows kernel32 private-profile
' functions, with every call taking the file path explicitly. The shorter INIRead overloads all
' funnel into the four-argument version, passing Nothing for an omitted section or key and "" as
' the default. INIWrite and INIDelete both go through WritePrivateProfileString and differ only in
' which arguments they pass as Nothing.
Namespace MissionCommander
Public Class clsIni
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" _
    (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpString As String, _
    ByVal lpFileName As String) As Integer

    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" _
    (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As String, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String) As Integer

    Public Function INIRead(ByVal INIPath As String, _
    ByVal SectionName As String, _
    ByVal KeyName As String, _
    ByVal DefaultValue As String) As String

        Dim ReturnBuf As String
        Dim BufLen As Integer
        ' The API copies into this 1024-character buffer and returns the number of characters
        ' copied, not counting the terminator, so longer values come back truncated.
        ReturnBuf = Space(1024)
        BufLen = GetPrivateProfileString(SectionName, KeyName, DefaultValue, _
        ReturnBuf, ReturnBuf.Length, INIPath)

        ' A result of 0 covers both an empty value and a missing key with an empty default, so
        ' callers cannot tell these apart.
        If BufLen > 0 Then
            Return ReturnBuf.Substring(0, BufLen)
        Else
            Return ""
        End If

    End Function

    Public Function INIRead(ByVal INIPath As String, _
    ByVal SectionName As String, _
    ByVal KeyName As String) As String

        Return INIRead(INIPath, SectionName, _
        KeyName, "")

    End Function

    ''' <summary>
    ''' With the key passed as Nothing the API returns the section's key names rather than a value;
    ''' each name ends in a null character inside the returned string.
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String, _
    ByVal SectionName As String) As String

        Return INIRead(INIPath, SectionName, _
        Nothing, "")

    End Function

    ''' <summary>
    ''' With section and key both Nothing the API returns the names of all sections, separated by
    ''' null characters.
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String) As String

        Return INIRead(INIPath, Nothing, _
        Nothing, "")

    End Function

    Public Sub INIWrite(ByVal INIPath As String, _
    ByVal SectionName As String, _
    ByVal KeyName As String, _
    ByVal TheValue As String)

        ' Mono cannot pass a Nothing string through a Declare's ByVal String, so a value that is
        ' Nothing is written empty; it reads back as "" either way.
        WritePrivateProfileString(SectionName, KeyName, _
        If(TheValue, ""), INIPath)

    End Sub

    Public Sub INIDelete(ByVal INIPath As String, _
    ByVal SectionName As String, _
    ByVal KeyName As String)

        ' Passing Nothing as the value removes this key from the section.
        WritePrivateProfileString(SectionName, KeyName, _
        Nothing, INIPath)

    End Sub

    Public Sub INIDelete(ByVal INIPath As String, _
    ByVal SectionName As String)

        ' Passing Nothing as the key removes the whole section and every key in it.
        WritePrivateProfileString(SectionName, Nothing, _
        Nothing, INIPath)

    End Sub


End Class
End Namespace
