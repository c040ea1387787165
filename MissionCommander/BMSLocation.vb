Imports Microsoft.Win32

Namespace BMSLocation

''' <summary>
''' Reads values of the registry (Microsoft.Win32.Registry; under Mono a file store). Keys are
''' given as parts below SOFTWARE, e.g. GetValue(LocalMachine, "MicroProse", "Falcon", "4.0",
''' "curTheater") reads HKEY_LOCAL_MACHINE\SOFTWARE\MicroProse\Falcon\4.0, value curTheater.
''' 32-bit keys on 64-bit Windows (SOFTWARE\WOW6432Node) are found too.
''' </summary>
Public Class clsRegistryHelper
    Implements IDisposable

    Public Enum RegistryHive
        ClassesRoot
        CurrentUser
        LocalMachine
        Users
        CurrentConfig
    End Enum

    Private m_OpenKeys As New List(Of RegistryKey)

    ''' <summary>
    ''' Value named by the last part, in the key named by the parts before it. Throws when the key
    ''' or the value does not exist.
    ''' </summary>
    Public Function GetValue(ByVal hive As RegistryHive, ByVal ParamArray astrParts As String()) As Object
        Dim strKey As String = String.Join("\", astrParts, 0, astrParts.Length - 1)
        Dim strValueName As String = astrParts(astrParts.Length - 1)
        Dim key As RegistryKey = OpenSoftwareKey(hive, strKey)
        If key Is Nothing Then
            Throw New ArgumentException("Registry key not found: SOFTWARE\" & strKey)
        End If
        Dim objValue As Object = key.GetValue(strValueName)
        If objValue Is Nothing Then
            Throw New ArgumentException("Registry value not found: SOFTWARE\" & strKey & "\" & strValueName)
        End If
        Return objValue
    End Function

    ''' <summary>
    ''' Names of the sub keys of a key below SOFTWARE (none when the key does not exist).
    ''' </summary>
    Friend Function GetSubKeyNames(ByVal hive As RegistryHive, ByVal ParamArray astrParts As String()) As String()
        Dim key As RegistryKey = OpenSoftwareKey(hive, String.Join("\", astrParts))
        If key Is Nothing Then Return New String() {}
        Return key.GetSubKeyNames()
    End Function

    ''' <summary>
    ''' Opens SOFTWARE\strKey, else SOFTWARE\WOW6432Node\strKey; Nothing when neither exists.
    ''' The key stays open until Dispose.
    ''' </summary>
    Private Function OpenSoftwareKey(ByVal hive As RegistryHive, ByVal strKey As String) As RegistryKey
        Dim baseKey As RegistryKey = BaseKeyOf(hive)
        Dim key As RegistryKey = baseKey.OpenSubKey("SOFTWARE\" & strKey)
        If key Is Nothing Then key = baseKey.OpenSubKey("SOFTWARE\WOW6432Node\" & strKey)
        If key IsNot Nothing Then m_OpenKeys.Add(key)
        Return key
    End Function

    Private Shared Function BaseKeyOf(ByVal hive As RegistryHive) As RegistryKey
        Select Case hive
            Case RegistryHive.ClassesRoot
                Return Registry.ClassesRoot
            Case RegistryHive.CurrentUser
                Return Registry.CurrentUser
            Case RegistryHive.Users
                Return Registry.Users
            Case RegistryHive.CurrentConfig
                Return Registry.CurrentConfig
            Case Else
                Return Registry.LocalMachine
        End Select
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each key As RegistryKey In m_OpenKeys
            key.Close()
        Next
        m_OpenKeys.Clear()
    End Sub
End Class

''' <summary>
''' Finds the game's install through the registry. Each installed version has its key
''' HKEY_LOCAL_MACHINE\SOFTWARE\Benchmark Sims\Falcon BMS &lt;version&gt; (e.g. "Falcon BMS 4.33"),
''' with the install folder in baseDir and the selected theater in curTheater. The version
''' ("4.33") is what the callers call the key.
''' </summary>
Public Class clsBmsLocation
    Public Const COMPANY_KEY As String = "Benchmark Sims"
    Public Const PRODUCT_KEY As String = "Falcon BMS "
    Public Const BASEDIR_VALUE As String = "baseDir"
    Public Const THEATER_VALUE As String = "curTheater"

    ''' <summary>
    ''' Allied Force keeps its install folder (baseDir) under this key.
    ''' </summary>
    Private Shared ReadOnly m_AFKey As String() = {"Lead Pursuit", "Battlefield Operations", "Falcon 4.0 Allied Force"}

    ''' <summary>
    ''' Install folder registered for a version; "" when there is none.
    ''' </summary>
    Public Function FalconLoc(ByVal strKey As String) As String
        Return ReadValue(strKey, BASEDIR_VALUE)
    End Function

    ''' <summary>
    ''' Theater selected in the game of a version; "" when there is none.
    ''' </summary>
    Public Function FalconCurTheater(ByVal strKey As String) As String
        Return ReadValue(strKey, THEATER_VALUE)
    End Function

    ''' <summary>
    ''' Install folder registered for a version. When it names the same folder as strFalconDir
    ''' (case and a trailing backslash aside) strFalconDir itself is given back, so callers can
    ''' compare the two with =; "" when the version is not registered.
    ''' </summary>
    Public Function FalconDirectory(ByVal strFalconDir As String, ByVal strKey As String) As String
        Dim strLoc As String = FalconLoc(strKey)
        If SameFolder(strLoc, strFalconDir) Then Return strFalconDir
        Return strLoc
    End Function

    ''' <summary>
    ''' Version key whose registered install folder is strFalconDir; "" when none is.
    ''' </summary>
    Public Function FalconKey(ByVal strFalconDir As String) As String
        Using reg As New clsRegistryHelper
            For Each strSubKey As String In reg.GetSubKeyNames(clsRegistryHelper.RegistryHive.LocalMachine, COMPANY_KEY)
                If strSubKey.StartsWith(PRODUCT_KEY, StringComparison.OrdinalIgnoreCase) Then
                    Dim strKey As String = strSubKey.Substring(PRODUCT_KEY.Length)
                    If SameFolder(FalconLoc(strKey), strFalconDir) Then Return strKey
                End If
            Next
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' Install folder of Allied Force; "" when it is not registered.
    ''' </summary>
    Public Function FalconAFLoc() As String
        Try
            Using reg As New clsRegistryHelper
                Return CStr(reg.GetValue(clsRegistryHelper.RegistryHive.LocalMachine, m_AFKey(0), m_AFKey(1), m_AFKey(2), BASEDIR_VALUE))
            End Using
        Catch ex As ArgumentException
            Return ""
        End Try
    End Function

    Private Function ReadValue(ByVal strKey As String, ByVal strValueName As String) As String
        If String.IsNullOrEmpty(strKey) Then Return ""
        Try
            Using reg As New clsRegistryHelper
                Return CStr(reg.GetValue(clsRegistryHelper.RegistryHive.LocalMachine, COMPANY_KEY, PRODUCT_KEY & strKey, strValueName))
            End Using
        Catch ex As ArgumentException
            Return ""
        End Try
    End Function

    Private Shared Function SameFolder(ByVal strA As String, ByVal strB As String) As Boolean
        If String.IsNullOrEmpty(strA) OrElse String.IsNullOrEmpty(strB) Then Return False
        Return String.Equals(strA.TrimEnd("\"c), strB.TrimEnd("\"c), StringComparison.OrdinalIgnoreCase)
    End Function
End Class

End Namespace
