Imports System.Math
Imports BMSUtils
Imports BMSUtils.vuCmpgn

Namespace MissionCommander
Public Class fclsAddSamOrAAA
    Private L As CampLib = New CampLib
    Private Country As Integer
    Private m_SetSam As Boolean

    ''' <summary>
    ''' True to add SAMs, False to add AAAs
    ''' </summary>
    Public Property SetSam() As Boolean
        Get
            Return m_SetSam
        End Get
        Set(ByVal value As Boolean)
            m_SetSam = value
        End Set
    End Property

#Region "Form Events"
    ''' <summary>
    ''' The form is loading
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fclsAddAAA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetSam must be set before the form loads. CreateTypeList reads it here to list either
        ' SAM or AAA types.
        FillCountry()
        CreateTypeList()
        FillObjTypeCombox()
        ' FillObjTypeCombox may already have shown the checkbox through its selection event.
        ' Hiding it here makes the form always start with it hidden.
        chbUseSubType.Visible = False

        If m_SetSam Then
            Me.Text = "Add SAMs"

            lblType1.Text = "SAM Type"

            lblType2.Visible = False
            cboType2.Visible = False

            numNameStart2.Visible = False
            numNameEnd2.Visible = False
        Else
            Me.Text = "Add AAAs"
            lblType1.Text = "AAA Type 1"
            chbUseSubType.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The form is shown
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fclsAddAAA_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        btnClose.Focus()                                                            'set focus to btnOK
        ' This sizes the form to the Close button's corner plus margins. At the designer positions
        ' this gives 774 + 75 + 40 = 889 wide and 263 + 23 + 50 = 336 high.
        Me.Width = btnClose.Location.X + btnClose.Width + 40                        'set Width of form
        Me.Height = btnClose.Location.Y + btnClose.Height + 50                      'set height of form

        Dim sizeParent As Point                                                     'set point variable
        sizeParent.X = fclsMain.Location.X + fclsMain.Width / 2                     'read the middle x-axis from parent form
        sizeParent.Y = fclsMain.Location.Y + fclsMain.Height / 2                    'read the middle y-axis from parent form

        Dim psPos As Point
        ' Width / 2 is a Double, and storing it in Point rounds ties to even. With the parent
        ' centre at 600 and a width of 889, 600 - 444.5 = 155.5 becomes 156.
        psPos.X = sizeParent.X - Me.Width / 2                                       'new left value for this form
        psPos.Y = sizeParent.Y - Me.Height / 2                                      'new top value for this form

        Me.Location = psPos                                                         'set position on parent form

    End Sub
#End Region


#Region "Form Control Events"
    ''' <summary>
    ''' An diffrent country is selected
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        ' Country is the combo index. FillCountry adds teams in TeamTable order, so the index
        ' doubles as the TeamTable index and owner value.
        Country = cboCountry.SelectedIndex
        SetFlagPicture()                                                            'change the flag
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboObjectives_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboObjectives.SelectedIndexChanged
        btnPlace.Text = "Place Battalion on all " & cboObjectives.Text
        If fclsMain.blnAdvancedDbUsers Then
            ' The checkbox is only offered to advanced DB users in SAM mode, and only while the
            ' objective text is exactly "SAM Site".
            If m_SetSam AndAlso cboObjectives.SelectedItem = "SAM Site" Then
                chbUseSubType.Visible = True
            Else
                chbUseSubType.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index changed for the type list
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboType1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboType1.SelectedIndexChanged
        'ComboBox -> Bat Type
        If getBatType(cboType1.SelectedItem) <> -1 Then
            cboType2.Enabled = True
        Else
            cboType2.Enabled = False
            ' Index 0 is the blank entry, so getBatType gives -1 for type 2. PlaceBattalions then
            ' uses type 1 only.
            cboType2.SelectedIndex = 0
        End If
    End Sub

    Private Sub chbUseSubType_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbUseSubType.CheckedChanged
        ' Without advanced DB rights the checkbox state is ignored and both type lists stay
        ' visible.
        If fclsMain.blnAdvancedDbUsers Then
            If chbUseSubType.Checked Then
                cboType1.Visible = True
                cboType2.Visible = False
                lblType1.Text = "SAM Type Automatic"
            Else
                cboType1.Visible = True
                cboType2.Visible = True
                lblType1.Text = "SAM Type"
            End If
        Else
            cboType1.Visible = True
            cboType2.Visible = True
            lblType1.Text = "SAM Type"
        End If
    End Sub

    ''' <summary>
    ''' Perform click on Place Atti on all
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPlace_Click(sender As System.Object, e As System.EventArgs) Handles btnPlace.Click
        ' Aktuellen Wert auslesen ================================================= 
        ' Funktion zum erzeugen der AAA's aufrufen ================================ 
        If fclsMain.blnAdvancedDbUsers Then
            ' Advanced DB users get PlaceSamsAuto for "SAM Site" placements in SAM mode while
            ' "Use SAM Objective SubType" is checked.
            If m_SetSam AndAlso chbUseSubType.Checked AndAlso cboObjectives.SelectedItem = "SAM Site" Then
                PlaceSamsAuto()
            Else
                PlaceBattalions()
            End If
        Else
            PlaceBattalions()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' FILLS the cboCountry combo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillCountry()
        Dim I As Integer
        'fill country list
        cboCountry.Items.Clear()

        For I = 0 To (fclsMain.TeamTable.Length - 1)
            cboCountry.Items.Add(L.FixName(fclsMain.TeamTable(I).name))
        Next I
        ' An entry is preselected only when more than two teams exist. Selecting it fires the
        ' handler that sets Country and the flag; otherwise Country stays 0.
        If cboCountry.Items.Count > 2 Then cboCountry.SelectedIndex = 1
    End Sub

    Private Sub FillObjTypeCombox()
        ' ClassType is later recovered from this text with TypeToInteger and the same first two
        ' arguments, so both calls must stay paired.
        For I = 1 To 31
            cboObjectives.Items.Add(L.TypeToString(3, 4, I))
        Next
        ' Setting the index fires cboObjectives_SelectedIndexChanged, which writes the button
        ' text.
        cboObjectives.SelectedIndex = 0
    End Sub

    'set country flag
    Private Sub SetFlagPicture()
        ' teamFlag values outside 0 to 16 leave the previous flag image in place.
        Select Case fclsMain.TeamTable(Country).teamFlag
            Case 0 : picFlag.BackgroundImage = fclsMain.FlagImage0
            Case 1 : picFlag.BackgroundImage = fclsMain.FlagImage1
            Case 2 : picFlag.BackgroundImage = fclsMain.FlagImage2
            Case 3 : picFlag.BackgroundImage = fclsMain.FlagImage3
            Case 4 : picFlag.BackgroundImage = fclsMain.FlagImage4
            Case 5 : picFlag.BackgroundImage = fclsMain.FlagImage5
            Case 6 : picFlag.BackgroundImage = fclsMain.FlagImage6
            Case 7 : picFlag.BackgroundImage = fclsMain.FlagImage7
            Case 8 : picFlag.BackgroundImage = fclsMain.FlagImage8
            Case 9 : picFlag.BackgroundImage = fclsMain.FlagImage9
            Case 10 : picFlag.BackgroundImage = fclsMain.FlagImage10
            Case 11 : picFlag.BackgroundImage = fclsMain.FlagImage11
            Case 12 : picFlag.BackgroundImage = fclsMain.FlagImage12
            Case 13 : picFlag.BackgroundImage = fclsMain.FlagImage13
            Case 14 : picFlag.BackgroundImage = fclsMain.FlagImage14
            Case 15 : picFlag.BackgroundImage = fclsMain.FlagImage15
            Case 16 : picFlag.BackgroundImage = fclsMain.FlagImage16
        End Select
        picFlag.Refresh()
    End Sub

    ''' <summary>
    ''' Fill the Bat Type List
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateTypeList()
        Dim Type As Integer
        Dim name As String
        Dim combo As String
        Dim intUnit As Integer

        cboType1.Items.Clear()
        cboType2.Items.Clear()


        ' The blank first entry stands for "no type" and always parses to -1.
        cboType1.Items.Add("")
        cboType2.Items.Add("")

        'AAA or SAM
        For n As Integer = 0 To (fclsMain.classTableEntries.Length - 1)
            If fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_DOMAIN) = 3 AndAlso _
               fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_CLASS) = 6 AndAlso _
               fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_TYPE) = 1 AndAlso _
               fclsMain.classTableEntries(n).vuClassData.classInfo_(VU_STYPE) = 1 Then     '1 = SAM and 2 = AAA

                ' 0 means neither kind. The SetSam mode then keeps only SAM (1) or only AAA (2)
                ' entries.
                intUnit = fclsMain.UnitIsSamOrAaa(n)

                'get the UnitId
                If intUnit <> 0 Then
                    If intUnit = 1 Then
                        If m_SetSam Then
                            Type = fclsMain.classTableEntries(n).dataType
                            If Type <= fclsMain.UnitDataEntries.Length Then
                                name = fclsMain.GetVehName(Type)
                                combo = L.FixName(New String(fclsMain.UnitDataEntries(Type).Name))
                                ' Vehicles with no name or a name ending in "*" are left out of
                                ' both lists.
                                If name = "" Then

                                ElseIf Mid(name, name.Length, 1) <> "*" Then
                                    ' The "(CT:n)" suffix carries the class-table index. getCt
                                    ' reads it back, so this format and that parser must change
                                    ' together.
                                    cboType1.Items.Add(name & " " & combo & " (CT:" & n & ")")
                                    cboType2.Items.Add(name & " " & combo & " (CT:" & n & ")")
                                End If
                            End If
                        End If
                    ElseIf intUnit = 2 Then
                        If m_SetSam = False Then
                            Type = fclsMain.classTableEntries(n).dataType
                            If Type <= fclsMain.UnitDataEntries.Length Then
                                name = fclsMain.GetVehName(Type)
                                combo = L.FixName(New String(fclsMain.UnitDataEntries(Type).Name))
                                If name = "" Then

                                ElseIf Mid(name, name.Length, 1) <> "*" Then
                                    cboType1.Items.Add(name & " " & combo & " (CT:" & n & ")")
                                    cboType2.Items.Add(name & " " & combo & " (CT:" & n & ")")
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Next


        ' The blank entry still sorts to index 0, since an empty string sorts before any text.
        ' Resetting cboType2 to index 0 relies on this.
        cboType1.Sorted = True
        cboType2.Sorted = True
        ' The first real type is preselected only when at least two real types exist. Setting it
        ' fires cboType1_SelectedIndexChanged, which needs cboType2 already filled.
        If cboType1.Items.Count > 2 Then cboType1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Creates an AAA on all Airbases and/or Athas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PlaceBattalions()
        Dim ClassType As Integer                        'Objective class to place on
        Dim ObjClassId As Integer                       'classId of the obj
        Dim ObjClass As Integer                         'class of obj
        Dim index As Integer                            'Lopp Integer
        Dim NameId As Integer                           'Name ID
        Dim BatType As Integer                          'Battalion type to create
        Dim Battalion As Integer                        'New UId of build unit
        Dim Counter As Integer                          'Counter for mgs
        Dim X As Integer                                'r
        Dim Y As Integer                                'r
        Dim blnUseType2 As Boolean = False

        Me.Cursor = Cursors.WaitCursor                  'Set mouse to wait

        'What type of objective to place on
        ClassType = L.TypeToInteger(3, 4, cboObjectives.SelectedItem)   'Objective type

        'set Start Name

        NameId = (numNameStart1.Value)              'NameId for the Unit Group

        Dim type1 As Integer
        Dim type2 As Integer

        ' A blank or unselected item yields -1.
        type1 = getBatType(cboType1.SelectedItem)
        type2 = getBatType(cboType2.SelectedItem)

        'Check if we use typ1 or type2 for building
        If (type1 <> -1) And (type2 <> -1) Then
            ' Type 2 is used only when both lists hold a valid type. Otherwise every objective
            ' gets type 1 and a name from range 1.
            blnUseType2 = True
        End If

        'Loop objective table
        For index = 0 To fclsMain.ObjectiveTable.Length - 1
            'Get Class Id of this objective
            ObjClassId = fclsMain.ObjectiveTable(index).entityType - ENTITY_TYPE_OFFSET
            'Check the get obj class id
            If (ObjClassId >= 0) And (ObjClassId <= fclsMain.classTableEntries.Length) Then
                'Get real class id of objective
                ObjClass = fclsMain.classTableEntries(ObjClassId).vuClassData.classInfo_(VU_TYPE)
                'if class id matches get objectives owner
                If ClassType = ObjClass Then
                    'if owner matches bild a unit
                    If fclsMain.ObjectiveTable(index).owner = Country Then
                        ' The SAM and AAA branches differ only in which existing assignment is
                        ' checked before placing.
                        If m_SetSam Then
                            ' Objectives that already have one are skipped, so pressing the button
                            ' again only fills objectives still lacking one.
                            If ObjHasSamAssigned(index) = False Then

                                'If Airbase get even type 1, odd types for Airstrips
                                If blnUseType2 Then
                                    ' The split is by objective table index. Even indexes get type
                                    ' 2 with a name from range 2, and odd indexes get type 1 with
                                    ' range 1.
                                    If fclsMain.IsEven(index) Then
                                        'There is no Type 1, its a Airstrip
                                        ' The objective ist a Airstrip
                                        BatType = type2

                                        'get Sim2 name id
                                        NameId = GetRandomeName2()
                                    Else
                                        'The obj is an airbase
                                        'There is Type 1
                                        'get type 1
                                        BatType = type1
                                        ' get random name 1
                                        NameId = GetRandomeName1()
                                    End If
                                Else
                                    'There is no Type 1, its a Airstrip
                                    ' The objective ist a Airstrip
                                    'get type 1
                                    BatType = type1
                                    'get Sim2 name id
                                    NameId = GetRandomeName1()
                                End If
                                If NameId = -1 Then Exit For


                                'Get obj x/y coordinates
                                'Airbase/Airstrips
                                'Check for new Simpostion
                                If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20434) And (fclsMain.intFileVer >= 103) Then
                                    'Reading the new vu-objecttable file
                                    X = fclsMain.ObjectiveTable(index).simPostion.x / (L.FEET_PER_KM)
                                    ' Sim positions are divided by FEET_PER_KM. Storing the Double
                                    ' result in an Integer rounds it to the nearest whole number,
                                    ' with ties going to even.
                                    Y = fclsMain.ObjectiveTable(index).simPostion.y / (L.FEET_PER_KM)
                                Else
                                    ' When any of the three version checks fails, the objective's
                                    ' stored x/y are used without conversion.
                                    X = fclsMain.ObjectiveTable(index).x
                                    Y = fclsMain.ObjectiveTable(index).y
                                End If

                                ' Create Bat. (byteType, byteCountry, shortName, shortObject, longX, longY, blnHasForces)
                                Battalion = fclsMain.CreateBattalion(BatType, Country, NameId, fclsMain.ObjectiveTable(index).id, X, Y, False)
                                ' -1: no type chosen, nothing is added; the message tells how many were.
                                If Battalion = -1 Then Exit For

                                'set the order point mission
                                fclsMain.BattalionTable(Battalion).orders = 9

                                'set to not be an undetected battalion
                                fclsMain.BattalionTable(Battalion).unit_flags = (fclsMain.BattalionTable(Battalion).unit_flags Or 32)

                                'Increment the counter
                                Counter += 1
                            End If
                        Else
                            'Check objective if any AAA is alredy defending it.
                            If ObjHasAaaAssigned(index) = False Then
                                'If Airbase get even type 1, odd types for Airstrips
                                If blnUseType2 Then
                                    ' Same split as in the SAM branch: even index gives type 2 and
                                    ' range 2, odd gives type 1 and range 1.
                                    If fclsMain.IsEven(index) Then
                                        'There is no Type 1, its a Airstrip
                                        ' The objective ist a Airstrip
                                        BatType = type2

                                        'get Sim2 name id
                                        NameId = GetRandomeName2()
                                    Else
                                        'The obj is an airbase
                                        'There is Type 1
                                        'get type 1
                                        BatType = type1
                                        ' get random name 1
                                        NameId = GetRandomeName1()
                                    End If
                                Else
                                    'There is no Type 1, its a Airstrip
                                    ' The objective ist a Airstrip
                                    'get type 1
                                    BatType = type1
                                    'get Sim2 name id
                                    NameId = GetRandomeName1()
                                End If
                                If NameId = -1 Then Exit For


                                'Get obj x/y coordinates
                                'Airbase/Airstrips
                                'Check for new Simpostion
                                If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20434) And (fclsMain.intFileVer >= 103) Then
                                    'Reading the new vu-objecttable file
                                    X = fclsMain.ObjectiveTable(index).simPostion.x / (L.FEET_PER_KM)
                                    Y = fclsMain.ObjectiveTable(index).simPostion.y / (L.FEET_PER_KM)
                                Else
                                    X = fclsMain.ObjectiveTable(index).x
                                    Y = fclsMain.ObjectiveTable(index).y
                                End If

                                ' Create Bat. (byteType, byteCountry, shortName, shortObject, longX, longY, blnHasForces)
                                Battalion = fclsMain.CreateBattalion(BatType, Country, NameId, fclsMain.ObjectiveTable(index).id, X, Y, False)
                                If Battalion = -1 Then Exit For

                                'set the order point mission
                                fclsMain.BattalionTable(Battalion).orders = 9

                                'set to not be an undetected battalion
                                fclsMain.BattalionTable(Battalion).unit_flags = (fclsMain.BattalionTable(Battalion).unit_flags Or 32)

                                'Increment the counter
                                Counter += 1
                            End If
                        End If
                    End If
                End If
            End If
        Next

        Me.Cursor = Cursors.Arrow                           'Set mouse back to Arrow
        If m_SetSam Then
            MessageBox.Show(Counter & " SAM battalions created.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Counter & " AAA battalions created.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        fclsMain.Draw()                                     'Redraw the map
    End Sub

    Private Sub PlaceSamsAuto()
        Dim ClassType As Integer                        'Objective class to place on
        Dim ObjClassId As Integer                       'classId of the obj
        Dim ObjClass As Integer                         'class of obj
        Dim index As Integer                            'Lopp Integer
        Dim NameId As Integer                           'Name ID
        Dim BatType As Integer                          'Battalion type to create
        Dim Battalion As Integer                        'New UId of build unit
        Dim Counter As Integer                          'Counter for mgs
        Dim X As Integer                                'r
        Dim Y As Integer                                'r
        Dim batName As String                           'Name of the Battalion we want Place
        Dim batSubTyp As Integer                            'Class ID for batTyp
        Dim CTName As String
        Me.Cursor = Cursors.WaitCursor                  'Set mouse to wait

        'What type of objective to place on
        ClassType = L.TypeToInteger(3, 4, cboObjectives.SelectedItem)   'Objective type

        'set Start Name

        NameId = (numNameStart1.Value) 'NameId for the Unit Group

        BatType = getBatType(cboType1.SelectedItem)

        'Get the selected Unit
        batName = fclsMain.GetBatVehName(BatType)

        'Get the SAM sub Typ from the Batname
        batSubTyp = fclsMain.GetSamType(batName)

        'Get the selected Contry
        CTName = fclsMain.GetTeamName(Country)

        'Loop objective table
        For index = 0 To fclsMain.ObjectiveTable.Length - 1
            'Get Class Id of this objective
            ObjClassId = fclsMain.ObjectiveTable(index).entityType - ENTITY_TYPE_OFFSET
            'Check the get obj class id
            If (ObjClassId >= 0) Or (ObjClassId < fclsMain.classTableEntries.Length) Then
                'Get real class id of objective
                ObjClass = fclsMain.classTableEntries(ObjClassId).vuClassData.classInfo_(VU_TYPE)
                'if class id matches get objectives owner
                If ClassType = ObjClass Then
                    'if owner matches bild a unit
                    If fclsMain.ObjectiveTable(index).owner = Country Then
                        If ObjHasSamAssigned(index) = False Then

                            'Sam Matches
                            If fclsMain.classTableEntries(ObjClassId).vuClassData.classInfo_(VU_STYPE) = batSubTyp Then
                                ' Reached only when the objective's class subtype equals
                                ' batSubTyp, taken from the chosen battalion's vehicle name.
                                ' Objectives of other subtypes are skipped and not counted, and
                                ' only name range 1 is used.
                                NameId = GetRandomeName1()
                                If NameId = -1 Then Exit For

                                'Get obj x/y coordinates
                                'Airbase/Airstrips
                                'Check for new Simpostion
                                If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20434) And (fclsMain.intFileVer >= 103) Then
                                    'Reading the new vu-objecttable file
                                    X = fclsMain.ObjectiveTable(index).simPostion.x / (L.FEET_PER_KM)
                                    Y = fclsMain.ObjectiveTable(index).simPostion.y / (L.FEET_PER_KM)
                                Else
                                    X = fclsMain.ObjectiveTable(index).x
                                    Y = fclsMain.ObjectiveTable(index).y
                                End If

                                ' Create Bat. (byteType, byteCountry, shortName, shortObject, longX, longY, blnHasForces)
                                Battalion = fclsMain.CreateBattalion(BatType, Country, NameId, fclsMain.ObjectiveTable(index).id, X, Y, False)

                                'set the order point mission
                                fclsMain.BattalionTable(Battalion).orders = 9

                                'set to not be an undetected battalion
                                fclsMain.BattalionTable(Battalion).unit_flags = (fclsMain.BattalionTable(Battalion).unit_flags Or 32)

                                'Increment the counter
                                Counter += 1
                            End If

                        End If
                    End If
                End If
            End If
        Next


        Me.Cursor = Cursors.Arrow                           'Set mouse back to Arrow
        ' The count covers only objectives whose subtype matched, not every objective of the
        ' chosen type.
        MessageBox.Show(Counter & "x " & batName & " SAM battalions created for country: " & CTName, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        fclsMain.Draw()                                     'Redraw the map
    End Sub

    Private Function getBatType(ByVal strType As String) As Short
        Dim type As Short = -1
        Dim Ct As Integer

        If strType Is Nothing Then
            Ct = -1
        Else
            Ct = getCt(strType)
        End If

        If Ct <> -1 Then
            For i As Integer = 0 To (fclsMain.UnitDataEntries.Length - 1)
                ' The value returned equals Ct itself. Ct is returned when some unit data entry
                ' carries it as Index, otherwise -1.
                If Ct = fclsMain.UnitDataEntries(i).Index Then              'vgl with classid index of bd
                    type = fclsMain.UnitDataEntries(i).Index
                End If
            Next i
        End If
        Return type
    End Function

    Private Function getCt(ByVal Type As String) As Integer
        Dim ct As Integer = -1

        Try
            Dim Pos As Integer
            Dim CtString As String

            Pos = Type.LastIndexOf("(")
            ' A string without "(" gives -1 here and one starting with "(" gives 0. Both leave the
            ' result at -1, as does the blank first list item.
            If (Pos > 0) And (Pos < Type.Length) Then
                ' Pos is zero-based and Mid is one-based, so the "(CT:" prefix of four characters
                ' ends at Pos + 4. For "Name Unit (CT:42)" this gives "42)", and the next line
                ' removes the ")".
                CtString = Mid(Type, Pos + 5, Type.Length)
                CtString = Mid(CtString, 1, CtString.Length - 1)
                If IsNumeric(CtString) Then
                    ct = CtString
                End If
            End If
        Catch ex As Exception

        End Try
        ' Any failure, including a caught exception or text that is not numeric, returns -1.
        Return ct
    End Function

    Private Function GetRandomeName1() As Integer
        Dim Numb As Integer

        ' Get random Name ---------------------------------------------------------
        'We want a name that is not used by other batallions of same owner
        ' -1 when every number of the range is taken by this country's SAM or AAA battalions.
        If Not NameAvailable(numNameStart1.Value, numNameEnd1.Value) Then Return -1
        Do
            Numb = GetRandom(numNameStart1.Value, numNameEnd1.Value)

            'check if Name is already in Use
        Loop Until (NameInUse(Numb, Country) = False)

        Return Numb
    End Function

    Private Function GetRandomeName2() As Integer
        Dim Numb As Integer

        ' Get random Name ---------------------------------------------------------
        'We want a name that is not used by other batallions of same owner
        If Not NameAvailable(numNameStart2.Value, numNameEnd2.Value) Then Return -1
        Do
            Numb = GetRandom(numNameStart2.Value, numNameEnd2.Value)

            'check if Name is already in Use
        Loop Until (NameInUse(Numb, Country) = False)

        Return Numb
    End Function

    Private Function GetRandom(ByVal Min As Integer, ByVal Max As Integer) As Integer
        ' Static keeps one generator across calls. A new Random per call could take the same
        ' time-based seed on quick calls and repeat numbers.
        Static Generator As System.Random = New System.Random()
        ' Random.Next excludes its upper bound, so the end box is never drawn. With start 1000 and
        ' end 2000 the names run from 1000 to 1999. Equal bounds always return that one value, and
        ' a start above the end throws ArgumentOutOfRangeException.
        Return Generator.Next(Min, Max)
    End Function

    ''' <summary>True when GetRandom(Min, Max) can give a number this country's SAM and AAA battalions don't use.</summary>
    Private Function NameAvailable(ByVal Min As Integer, ByVal Max As Integer) As Boolean
        For n As Integer = Min To Math.Max(Min, Max - 1)
            If NameInUse(n, Country) = False Then Return True
        Next
        Return False
    End Function

    Private Function NameInUse(ByVal bName As Integer, ByVal country As Integer) As Boolean
        Dim b As Boolean = False
        Dim classInfo As Integer
        ' Names are unique per owner across SAM and AAA battalions together. Other countries and
        ' other unit kinds may reuse the same number.
        For i As Integer = 0 To (fclsMain.BattalionTable.Length - 1)
            'check the country
            If fclsMain.BattalionTable(i).owner = country Then
                'get class id
                classInfo = fclsMain.BattalionTable(i).entityType - ENTITY_TYPE_OFFSET

                'check for sam
                If fclsMain.UnitIsSamOrAaa(classInfo) > 0 Then

                    If fclsMain.BattalionTable(i).name_id = bName Then
                        b = True
                        Exit For
                    End If
                End If
            End If
        Next
        Return b
    End Function

End Class
End Namespace
