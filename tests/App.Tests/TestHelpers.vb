Imports System.Reflection
Imports System.Windows.Forms
Imports MissionCommander
Imports BMSUtils.F4Structs

''' <summary>
''' What the test classes share: controls, members and the default main form reached by
''' reflection, ids and class table entries, the stand-in install (stubs/FakeInstall) opened on
''' a main form, and timers that answer the dialogs a call shows.
''' </summary>
Public Module TestHelpers

    ''' <summary>A control (or component) of frm by name: the designer's Friend WithEvents property.</summary>
    Public Function Ctl(Of T)(ByVal frm As Form, ByVal name As String) As T
        Return CType(frm.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(frm), T)
    End Function

    ''' <summary>A private field of obj.</summary>
    Public Function Fld(Of T)(ByVal obj As Object, ByVal name As String) As T
        Return CType(obj.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(obj), T)
    End Function

    ''' <summary>Runs the method name of obj (private ones too) with args.</summary>
    Public Function Run(ByVal obj As Object, ByVal name As String, ParamArray args As Object()) As Object
        Return obj.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(obj, args)
    End Function

    ''' <summary>An id of number num.</summary>
    Public Function Id(ByVal num As UInteger, Optional ByVal creator As UInteger = 0) As VU_ID
        Dim v As New VU_ID
        v.num_ = num
        v.creator_ = creator
        Return v
    End Function

    ''' <summary>A class table entry of this class info and data type.</summary>
    Public Function ClassEntry(ByVal info As Byte(), ByVal dataType As Integer) As Falcon4EntityClassType
        Dim c As New Falcon4EntityClassType
        c.vuClassData.classInfo_ = info
        c.dataType = dataType
        Return c
    End Function

    ''' <summary>
    ''' The main window the program's own code and its dialogs reach as fclsMain (its default
    ''' instance); Nothing drops it, and the next read makes a fresh one.
    ''' </summary>
    Public Property DefaultMain() As fclsMain
        Get
            Dim forms As Object = MyForms()
            Return CType(forms.GetType().GetProperty("fclsMain").GetValue(forms), fclsMain)
        End Get
        Set(ByVal value As fclsMain)
            Dim forms As Object = MyForms()
            forms.GetType().GetProperty("fclsMain").SetValue(forms, value)
        End Set
    End Property

    Private Function MyForms() As Object
        Return GetType(fclsMain).Assembly.GetType("My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
    End Function

    ''' <summary>Runs test on the default main form, dropped afterwards.</summary>
    Public Sub OnDefaultMain(ByVal test As Action(Of fclsMain))
        Try
            test(DefaultMain)
        Finally
            DefaultMain = Nothing
        End Try
    End Sub

    ''' <summary>Runs test on the default main form with te_new.tac of the install in strDir open; the form is dropped afterwards.</summary>
    Public Sub OnStandInMain(ByVal strDir As String, ByVal test As Action(Of fclsMain))
        OnDefaultMain(Sub(frm) test(OpenStandIn(strDir, frm)))
    End Sub

    ''' <summary>Runs test on a stand-in install written into a temporary folder (its program path), deleted afterwards.</summary>
    Public Sub WithInstall(ByVal test As Action(Of String))
        Dim root As String = Path.Combine(Path.GetTempPath(), "standin_" & Guid.NewGuid().ToString("N"))
        Try
            FakeInstall.Program.WriteInstall(root)
            test(FakeInstall.Program.ProgramPathOf(root))
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

    ''' <summary>frm (a new main window when Nothing) with the database of the install in strDir loaded.</summary>
    Public Function LoadStandIn(ByVal strDir As String, Optional ByVal frm As fclsMain = Nothing) As fclsMain
        If frm Is Nothing Then frm = New fclsMain
        frm.strFalconDir = strDir
        frm.FalconVer = fclsMain.FalconType.BMS
        frm.objectdir = strDir & "\Data\terrdata\objects\"
        frm.artdir = strDir & "\Data\art\"
        frm.campaigndir = strDir & "\Data\Campaign\Save\"
        frm.LoadTheaterData()
        Return frm
    End Function

    ''' <summary>LoadStandIn, then the mission strFile (the install's te_new.tac when Nothing) open.</summary>
    Public Function OpenStandIn(ByVal strDir As String, Optional ByVal frm As fclsMain = Nothing, Optional ByVal strFile As String = Nothing) As fclsMain
        frm = LoadStandIn(strDir, frm)
        frm.OpenMission(If(strFile, frm.campaigndir & FakeInstall.TeMission.FILE_NAME))
        Return frm
    End Function

    ''' <summary>Runs act while a timer hands each modal window it shows (message boxes too) to answer.</summary>
    Public Sub AnswerDialogs(ByVal answer As Action(Of Form), ByVal act As Action)
        Using tm As New Timer With {.Interval = 100}
            AddHandler tm.Tick, Sub()
                                    For Each dlg As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToArray()
                                        answer(dlg)
                                    Next
                                End Sub
            tm.Start()
            act()
        End Using
    End Sub

    ''' <summary>Runs act while a timer hands each dialog T it shows to answer and closes the other modal windows.</summary>
    Public Sub AnswerDialogs(Of T As Form)(ByVal answer As Action(Of T), ByVal act As Action)
        AnswerDialogs(Sub(f)
                          If TypeOf f Is T Then answer(CType(f, T)) Else f.Close()
                      End Sub, act)
    End Sub

    ''' <summary>Runs act while a timer closes the message boxes it shows.</summary>
    Public Sub CloseMessages(ByVal act As Action)
        AnswerDialogs(Sub(f) f.Close(), act)
    End Sub

End Module

''' <summary>
''' A test class on its own stand-in install, written into a temporary folder (m_Root, its program
''' path m_Dir) for each test and deleted afterwards.
''' </summary>
Public MustInherit Class StandInInstallTest
    Implements IDisposable

    Protected ReadOnly m_Root As String = Path.Combine(Path.GetTempPath(), "standin_" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly m_Dir As String

    Protected Sub New()
        FakeInstall.Program.WriteInstall(m_Root)
        m_Dir = FakeInstall.Program.ProgramPathOf(m_Root)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(m_Root, True)
    End Sub

End Class
