Option Strict On

Imports Microsoft.Win32

Public Class clsOglLod
    Private m_Build As Integer
    Private m_FalconDir As String
    Private m_ProgramPath As String
    Private m_objectdir As String

    Public Property Build() As Integer
        Set(ByVal value As Integer)
            m_Build = value
        End Set
        Get
            Return (m_Build)
        End Get
    End Property
    Public Property FalconDir() As String
        Set(ByVal value As String)
            m_FalconDir = value
        End Set
        Get
            Return (m_FalconDir)
        End Get
    End Property
    Public Property ProgramPath() As String
        Set(ByVal value As String)
            m_ProgramPath = value
        End Set
        Get
            Return (m_ProgramPath)
        End Get
    End Property
    Public Property objectdir() As String
        Set(ByVal value As String)
            m_objectdir = value
        End Set
        Get
            Return (m_objectdir)
        End Get
    End Property

    Public Sub ViewModel(ByVal Lod As String)
        ' Starts openbbllod and loads the model passed in
        Dim exePath As String
        ' Build 16826 itself takes the oglLod.exe branch here but skips the registry step and gets
        ' the /basedir arguments below.
        If m_Build > 16826 Then
            exePath = m_FalconDir + "\Tools\OpenGLLOD\OpenGLLOD.exe"
        Else
            exePath = m_ProgramPath + "\oglLod.exe"
        End If

        ' No viewer installed means nothing is started and no error is raised.
        If Not System.IO.File.Exists(exePath) Then
            Exit Sub
        End If
        Dim modelpath As String
        ' objectdir is joined without a separator, so it must already end with a backslash.
        Dim filepath As String = m_objectdir + "KoreaObj.hdr"
        Dim Lodpath As String
        Dim Lastcar As String

        ' When KoreaObj.hdr isn't in objectdir, the game's terrdata objects folder is used
        ' instead, even if that folder lacks it too.
        If Not System.IO.File.Exists(filepath) Then
            Lodpath = m_FalconDir + "\data\terrdata\objects\"
            filepath = Lodpath + "KoreaObj.hdr"
            If Not System.IO.File.Exists(filepath) Then
            End If
        Else
            Lodpath = m_objectdir
        End If


        ' Version 0.9 leaves oglod open. When data is subsequently sent, it starts a new window within the
        ' existing process.  This new window cannot read the registry because it is a security dialog!
        If m_Build < 16826 AndAlso CheckOglLodReg(Lodpath) = False Then Exit Sub

        ' The folder ends in two backslashes, so the closing quote of /basedir below is not read
        ' as an escaped quote.
        Lastcar = Mid(Lodpath, Lodpath.Length - 1, 2)
        If Lastcar <> "\\" Then
            Lodpath = Lodpath + "\"
        End If

        If m_Build < 16826 Then
            ' The older viewer takes the model name first and the unquoted folder second.
            modelpath = Lod + " " + Lodpath
        Else
            ' Quoting keeps a folder with spaces as one argument; the trailing space separates it
            ' from the model name.
            Lodpath = ControlChars.Quote + Lodpath + ControlChars.Quote + " "
            modelpath = "/basedir " + Lodpath + Lod
        End If

        Dim psi As New ProcessStartInfo()
        psi.FileName = exePath
        psi.Arguments = modelpath
        psi.UseShellExecute = True    'required to change process window properties such as the following
        psi.WindowStyle = ProcessWindowStyle.Normal 'required with useshellexecute to show window
        Dim p As Process = Process.Start(psi)
        If p IsNot Nothing Then p.Dispose()
        ' User closing or killing oglod.exe will cause next call to viewmodel to generate a new
        ' process.

    End Sub

    ''' <summary>
    ''' Returns True if either block succeeds; any registry exception is swallowed and leaves the
    ''' result False.
    ''' </summary>
    Public Function CheckOglLodReg(ByVal objPath As String) As Boolean
        CheckOglLodReg = False
        ' Ensures that the OpenGLLOD entry in the registry is set and has write access
        Dim regPaths As RegistryKey
        Dim objectpath As String = ""

        Try
            regPaths = Registry.CurrentUser.OpenSubKey("Software\BaldEagle\LODEditor\Paths\", True)
            If IsNothing(regPaths) Then
                ' registry entry is missing or not writeable, or both
                Using swKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                    swKey.CreateSubKey("BaldEagle\LODEditor\Paths").Close()
                End Using
                regPaths = Registry.CurrentUser.OpenSubKey("Software\BaldEagle\LODEditor\Paths\", True)
                regPaths.SetValue("FalconObjects", m_objectdir)
            End If
            objectpath = CStr(regPaths.GetValue("FalconObjects", ""))
            regPaths.Close()
            CheckOglLodReg = True
        Catch ex As Exception
            ' Write access failed
        End Try

        ' This always overwrites FalconObjects with objPath, so a value seeded from objectdir
        ' above stays only if this write fails.
        Try
            regPaths = Registry.CurrentUser.OpenSubKey("Software\BaldEagle\LODEditor\Paths\", True)
            regPaths.SetValue("FalconObjects", objPath)
            regPaths.Close()
            CheckOglLodReg = True
        Catch ex As Exception
        End Try

    End Function


End Class 'clsOglLod
