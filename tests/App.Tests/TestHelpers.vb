Imports System.Reflection
Imports System.Windows.Forms
Imports MissionCommander
Imports BMSUtils.F4Structs

''' <summary>
''' What the test classes share: controls and members reached by reflection, ids and class
''' table entries.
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

End Module
