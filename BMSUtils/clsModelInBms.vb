''' <summary>
''' Shows a 3-D model in the game's own viewer: the game's executable (Bin\x64, else Bin\x86 of
''' the install) is started for the theater with the model's visual type index and texture set.
''' With no executable installed nothing is started and no error is raised, as with clsOglLod.
''' </summary>
Public Class clsModelInBms
    Private m_FalconDir As String
    Private m_Theater As String

    ''' <summary>
    ''' Install folder, without a trailing backslash.
    ''' </summary>
    Public Property FalconDir() As String
        Get
            Return m_FalconDir
        End Get
        Set(ByVal value As String)
            m_FalconDir = value
        End Set
    End Property

    ''' <summary>
    ''' Name of the theater the model is shown in.
    ''' </summary>
    Public Property Theater() As String
        Get
            Return m_Theater
        End Get
        Set(ByVal value As String)
            m_Theater = value
        End Set
    End Property

    ''' <summary>
    ''' Starts the viewer on the model of visual type intVisType with texture set intTexSet.
    ''' </summary>
    Public Sub ViewModel(ByVal intVisType As Integer, Optional ByVal intTexSet As Short = 0)
        Dim strExe As String = m_FalconDir & "\Bin\x64\Falcon BMS.exe"
        If Not System.IO.File.Exists(strExe) Then strExe = m_FalconDir & "\Bin\x86\Falcon BMS.exe"
        If Not System.IO.File.Exists(strExe) Then Exit Sub

        Dim psi As New ProcessStartInfo()
        psi.FileName = strExe
        psi.WorkingDirectory = System.IO.Path.GetDirectoryName(strExe)
        psi.Arguments = "-viewer " & intVisType & " -texset " & intTexSet &
            " -theater " & ControlChars.Quote & m_Theater & ControlChars.Quote
        psi.UseShellExecute = True
        Process.Start(psi)
    End Sub
End Class
