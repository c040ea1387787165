' A dialog for choosing which battalions or squadrons to change and the class-table entry to
' change them from and to. ChangeWhat, SelCountry and SelType are read during Load, so they must
' be set before the form is shown. Setup sets the title and fills the country and type lists.
' Selecting a type rebuilds the From and To lists as "name (CT:n)" strings. Apply parses the CT
' numbers back into FromCt and ToCt.
Namespace MissionCommander
Public Class fclsChangeAllUnits

    Private L As New BMSUtils.CampLib

    Private m_ChangeWhat As Integer
    Private m_Country As Integer
    Private m_SelCountry As Integer
    Private m_SelType As String
    Private m_FromCt As Integer
    Private m_ToCt As Integer

#Region "Properties"

    Public Property ChangeWhat() As Integer
        Get
            Return m_ChangeWhat
        End Get
        Set(value As Integer)
            m_ChangeWhat = value
        End Set
    End Property

    Public Property Country() As Integer
        Get
            Return m_Country
        End Get
        Set(value As Integer)
            m_Country = value
        End Set
    End Property

    Public Property SelCountry() As Integer
        Get
            Return m_SelCountry
        End Get
        Set(value As Integer)
            m_SelCountry = value
        End Set
    End Property

    Public Property SelType() As String
        Get
            Return m_SelType
        End Get
        Set(value As String)
            m_SelType = value
        End Set
    End Property

    Public Property FromCt As Integer
        Get
            Return m_FromCt
        End Get
        Set(value As Integer)
            m_FromCt = value
        End Set
    End Property

    Public Property ToCt As Integer
        Get
            Return m_ToCt
        End Get
        Set(value As Integer)
            m_ToCt = value
        End Set
    End Property
#End Region

#Region "Form Events"

    ''' <summary>
    ''' The type selection made in Setup has already filled the From list. An empty list makes the
    ''' index assignment throw, and that exception is swallowed.
    ''' </summary>
    Private Sub fclsChangeAllBattalion_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Setup()

        Try
            cboFromType.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub

    Private Sub fclsChangeAllBattalion_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Sizes the form so the Apply button sits inside it with a right and bottom margin. This
        ' is done before centring so the new size is used.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        Dim MainFormCenter As New Point
        Dim WinPoint As New Point

        ' The divisions yield Doubles, which are rounded when stored in the Integer Point fields.
        ' The form is then placed so its centre matches the main form's centre.
        MainFormCenter.X = fclsMain.Location.X + (fclsMain.Width / 2)
        MainFormCenter.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        WinPoint.X = MainFormCenter.X - (Me.Width / 2)
        WinPoint.Y = MainFormCenter.Y - (Me.Height / 2)

        Me.Location = WinPoint

    End Sub

#End Region

#Region "Form Routines"

    Private Sub Setup()

        If m_ChangeWhat = 0 Then Me.Text = "Change All Battalions"
        If m_ChangeWhat = 1 Then Me.Text = "Change All Squadrons"
        ' With any ChangeWhat other than 0 or 1, the title is left unchanged and DialogResult
        ' becomes Cancel, but the lists below are still filled.
        If m_ChangeWhat <> 0 And m_ChangeWhat <> 1 Then Me.DialogResult = Windows.Forms.DialogResult.Cancel

        FillCountry()
        FillType()

    End Sub

#End Region

#Region "button events"

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        ' getCt returns 0 when nothing is selected or no "(" is found, and -1 when the text after
        ' "CT:" is not numeric.
        m_FromCt = getCt(cboFromType.SelectedItem)
        m_ToCt = getCt(cboToType.SelectedItem)

    End Sub

#End Region

#Region "Control Events"

    Private Sub cboCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCountry.SelectedIndexChanged

        ' The combo items are added in TeamTable order, so this index is also the TeamTable index.
        m_Country = cboCountry.SelectedIndex

    End Sub

    Private Sub cboType_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged

        ' Runs each time the type changes, including the selection made by FillType, so the From
        ' and To lists always follow the current type.
        FillUnits()

    End Sub

#End Region

#Region "Form Fill"

    Private Sub FillCountry()

        cboCountry.Items.Clear()

        For i As Integer = 0 To fclsMain.TeamTable.Length - 1
            cboCountry.Items.Add(fclsMain.TeamTable(i).name)
        Next

        ' A SelCountry of zero or less selects the first team. An index past the end throws, is
        ' swallowed, and leaves the freshly cleared combo with no selection.
        If m_SelCountry <= 0 Then cboCountry.SelectedIndex = 0
        If m_SelCountry > 0 Then

            Try
                cboCountry.SelectedIndex = m_SelCountry
            Catch ex As Exception
            End Try

        End If

    End Sub

    Private Sub FillType()

        Dim TypeArray(-1) As String

        With fclsMain

            Dim Vname As String
            Dim CT As Integer
            Dim [Type] As Integer
            Dim [Class] As Integer
            Dim SubClass As Integer

            Dim Unique As Boolean

            ' Collects the distinct unit names whose class-table entry matches the battalion or
            ' squadron class pattern chosen by ChangeWhat.
            For i As Integer = 0 To .UnitDataEntries.Length - 1

                Vname = L.FixName(New String(.UnitDataEntries(i).Name))
                CT = .UnitDataEntries(i).Index


                ' Only CT values from 1 up to the table length minus 2 are looked up here.
                If CT > 0 And CT < .classTableEntries.Length - 1 Then

                    [Type] = .classTableEntries(CT).vuClassData.classInfo_(VU_DOMAIN)
                    [Class] = .classTableEntries(CT).vuClassData.classInfo_(VU_CLASS)
                    SubClass = .classTableEntries(CT).vuClassData.classInfo_(VU_TYPE)

                    If m_ChangeWhat = 0 Then

                        ' Battalions need domain 3, class 6 and type 1. Squadrons need domain 2,
                        ' class 6 and type 3.
                        If [Type] = 3 And [Class] = 6 And SubClass = 1 Then

                            Unique = False
                            ' Despite its name, Unique becomes True when the name is already in
                            ' TypeArray, so only unseen names are appended. An empty name is never
                            ' compared, so it is appended each time it occurs.
                            For j As Integer = 0 To TypeArray.Length - 1
                                If Vname <> "" Then
                                    If TypeArray(j) = Vname Then
                                        Unique = True
                                    End If
                                End If
                            Next

                            If Unique = False Then
                                System.Array.Resize(TypeArray, TypeArray.Length + 1)
                                TypeArray(TypeArray.Length - 1) = Vname
                            End If

                        End If
                    ElseIf m_ChangeWhat = 1 Then

                        If [Type] = 2 And [Class] = 6 And SubClass = 3 Then

                            Unique = False
                            For j As Integer = 0 To TypeArray.Length - 1
                                If Vname <> "" Then
                                    If TypeArray(j) = Vname Then
                                        Unique = True
                                    End If
                                End If
                            Next

                            If Unique = False Then
                                System.Array.Resize(TypeArray, TypeArray.Length + 1)

                                TypeArray(TypeArray.Length - 1) = Vname
                            End If

                        End If

                    End If
                End If

            Next

        End With

        ' Sorting happens before "All" is inserted, so "All" always stays at index 0 and the names
        ' follow alphabetically.
        System.Array.Sort(TypeArray)

        cboType.Items.Clear()

        cboType.Items.Add("All")
        For i As Integer = 0 To TypeArray.Length - 1
            cboType.Items.Add(TypeArray(i))
        Next

        ' In VB a Nothing string compares equal to "", so an unset SelType also selects "All".
        If m_SelType = "" Then cboType.SelectedIndex = 0
        If m_SelType <> "" Then
            cboType.SelectedItem = m_SelType
        End If

    End Sub

    Private Sub FillUnits()

        With fclsMain

            Dim Vname As String
            Dim tName As String = ""
            Dim Line As String
            Dim CT As Integer

            Dim [type] As Integer

            Dim Country As Integer
            Dim [Class] As Integer
            Dim SubClass As Integer

            Dim DoIt As Boolean

            cboFromType.Items.Clear()
            cboToType.Items.Clear()

            For n As Integer = 0 To .UnitDataEntries.Length - 1

                CT = .UnitDataEntries(n).Index
                ' Entries whose Index falls outside the class table are skipped before any lookup.
                If CT < 0 Or CT >= .classTableEntries.Length Then Continue For

                If m_ChangeWhat = 0 Then

                    ' Here [Class] holds the VU_DOMAIN value, and only domain and type are tested;
                    ' the class value is not checked in this method.
                    [Class] = .classTableEntries(CT).vuClassData.classInfo_(VU_DOMAIN)
                    SubClass = .classTableEntries(CT).vuClassData.classInfo_(VU_TYPE)

                    If [Class] = 3 And SubClass = 1 Then

                        Country = .classTableEntries(CT).vuClassData.classInfo_(VU_STYPE)

                        Vname = L.FixName(New String(.UnitDataEntries(n).Name))
                        [type] = .classTableEntries(CT).dataType
                        DoIt = False

                        ' Index 0 is "All", which admits every matching unit. Otherwise the unit's
                        ' fixed name must equal the selected type name.
                        If cboType.SelectedIndex <> 0 Then
                            If Vname = cboType.SelectedItem Then DoIt = True
                        Else
                            DoIt = True
                        End If

                        If DoIt = True Then
                            ' A dataType of -1 cannot be looked up, so the entry is shown as "Bad
                            ' Pointer" while keeping its CT.
                            If [type] <> -1 Then tName = .GetUnitVehName([type]) Else tName = "Bad Pointer"
                            ' The same string goes into both lists. getCt later recovers the CT
                            ' from its "(CT:n)" suffix.
                            Line = tName & " (CT:" & CT & ")"

                            cboFromType.Items.Add(Line)
                            cboToType.Items.Add(Line)
                        End If

                    End If
                ElseIf m_ChangeWhat = 1 Then

                    [Class] = .classTableEntries(CT).vuClassData.classInfo_(VU_DOMAIN)
                    SubClass = .classTableEntries(CT).vuClassData.classInfo_(VU_TYPE)

                    If [Class] = 2 And SubClass = 3 Then

                        Country = .classTableEntries(CT).vuClassData.classInfo_(VU_STYPE)

                        Vname = L.FixName(New String(.UnitDataEntries(n).Name))
                        [type] = .classTableEntries(CT).dataType
                        DoIt = False

                        If cboType.SelectedIndex <> 0 Then
                            If Vname = cboType.SelectedItem Then DoIt = True
                        Else
                            DoIt = True
                        End If

                        If DoIt = True Then
                            If [type] <> -1 Then tName = .GetUnitVehName([type]) Else tName = "Bad Pointer"
                            Line = tName & " (CT:" & CT & ")"

                            cboFromType.Items.Add(Line)
                            cboToType.Items.Add(Line)
                        End If

                    End If
                End If

            Next

            ' Sorting is switched on after filling, so both lists are reordered once. The first
            ' entry is selected only when a list is not empty.
            cboFromType.Sorted = True
            If cboFromType.Items.Count <> 0 Then cboFromType.SelectedIndex = 0
            cboToType.Sorted = True
            If cboToType.Items.Count <> 0 Then cboToType.SelectedIndex = 0

        End With


    End Sub

    ''' <summary>
    ''' Parses the class-table number from a "name (CT:n)" item. For "Tank (CT:123)", the last "("
    ''' is at zero-based index 5. Mid is 1-based, so starting at 5+5=10 gives "123)", and dropping
    ''' the last character leaves "123".
    ''' </summary>
    Private Function getCt(Value As String) As Integer

        Dim lpCt As Integer = If(Value, "").LastIndexOf("(")
        Dim CT As Integer

        ' A "(" at index 0, or none at all, skips parsing and returns 0. AndAlso keeps
        ' Value.Length from being read when Value is Nothing.
        If lpCt > 0 AndAlso lpCt < Value.Length Then

            Value = Mid(Value, lpCt + 5, Value.Length)
            Value = Mid(Value, 1, Value.Length - 1)

            If IsNumeric(Value) Then CT = CInt(Value) Else CT = -1

        End If

        Return CT

    End Function

#End Region

End Class
End Namespace
