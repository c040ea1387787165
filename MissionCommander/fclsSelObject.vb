' Shows a dialog in which the user picks a replacement class-table entry for an object from the
' previous data, starting from the entry held in Ct. On Load the type list is filled and set to
' the previous entry's type, which rebuilds the subtype list through cboType_SelectedIndexChanged.
' The code then preselects the item named in Proposed, or else the item with the same CT number.
' Each subtype selection parses the trailing "(CT n)" into the pending new index, and Apply copies
' it into Ct. The caller sets the properties before showing the form and reads Ct, NewName, Always
' and AlwaysAsk afterwards.
Option Explicit On

Imports System.Math

Imports BMSUtils
Imports BMSLocation
Namespace MissionCommander
Public Class fclsSelObject

    ''' <summary>
    ''' Converts type and subtype numbers to and from display strings and tidies object names for
    ''' the combo boxes.
    ''' </summary>
    Private L As CampLib = New CampLib

    Private m_Always As Boolean                             ' Whether to always change/use replacement of this type of target
    Private m_AlwaysAsk As Boolean                          ' Whether to ask for the replacement
    Private m_SType As Integer                              ' Displayed subType selected 
    Private m_Ct As Integer                                 ' existing class table or object data entry
    ''' <summary>
    ''' Set only when a subtype item parses to a number; Ct takes this value on Apply or on
    ''' automatic acceptance.
    ''' </summary>
    Private m_newCt As Integer                              ' existing new replacement class table or object data entry
    Private m_PrevName As String                            ' Name of displayed previous item
    Private m_NewName As String                             ' Name of selected new item
    Private m_Proposed As String                            ' Name of proposed new item
    ''' <summary>
    ''' Set in Load for carriers; the Shown handler reads it to keep the full width and show the
    ''' carrier labels.
    ''' </summary>
    Private OverruleWidth As Boolean
    Private thisType As Integer

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ' Whether to always use the replacement of this type of object
    Public Property Always As Boolean
        Get
            Return m_Always
        End Get
        Set(value As Boolean)
            m_Always = value
        End Set
    End Property

    ' Whether to ask for the replacement
    Public Property AlwaysAsk As Boolean
        Get
            Return m_AlwaysAsk
        End Get
        Set(value As Boolean)
            m_AlwaysAsk = value
        End Set
    End Property

    ' Displayed subType selected 
    Public Property SType As Integer
        Get
            Return m_SType
        End Get
        Set(value As Integer)
            m_SType = value
        End Set
    End Property

    ' Existing class table (or object data) item
    Public Property Ct As Integer
        Get
            Return m_Ct
        End Get
        Set(value As Integer)
            m_Ct = value
        End Set
    End Property

    ' Name of displayed previous object (previous class table or object data item)
    Public Property PrevName As String
        Get
            Return m_PrevName
        End Get
        Set(value As String)
            m_PrevName = value
        End Set
    End Property

    ' Name of selected new object (class table selected for replacement)
    Public Property NewName As String
        Get
            Return m_NewName
        End Get
        Set(value As String)
            m_NewName = value
        End Set
    End Property

    ' Name of recommended new object
    Public Property Proposed As String
        Get
            Return m_Proposed
        End Get
        Set(value As String)
            m_Proposed = value
        End Set
    End Property

    Private Sub fclsSelObject_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim PrevFullName As String
        Dim PrevType As String

        OverruleWidth = False

        chbAlwaysAsk.Checked = m_AlwaysAsk

        thisType = 1 ' Wing

        ' Index 0 and indexes past the end are not read, so thisType keeps its default for them.
        If m_Ct > 0 And m_Ct < fclsMain.prevClassTableEntries.Length Then
            Dim Domain = fclsMain.prevClassTableEntries(m_Ct).vuClassData.classInfo_(VU_DOMAIN)
            Dim Cls = fclsMain.prevClassTableEntries(m_Ct).vuClassData.classInfo_(VU_CLASS)
            thisType = fclsMain.prevClassTableEntries(m_Ct).vuClassData.classInfo_(VU_TYPE)
        End If

        ' A subtype name containing "carrier", in any case, marks a carrier, which shows its own
        ' name instead of PrevName and keeps the wider layout.
        If InStr(LCase(GetPrevSubType(m_Ct)), "carrier") > 0 Then
            PrevFullName = GetPrevSubType(m_Ct) & " (CT " & m_Ct & ")"
            thisType = 1 ' Carrying a carrier is special
            OverruleWidth = True
        Else
            PrevFullName = m_PrevName + " (CT " & m_Ct & ")"
        End If

        lblPrevName.Text = m_PrevName & " (CT " & m_Ct & ")"

        PrevType = GetPrevSubType(m_Ct)

        lblPrevType.Text = PrevType
        lblPrevCt.Text = PrevFullName
        lblNewCt.Text = ""

        ' Setting the type selection inside FillType raises cboType_SelectedIndexChanged when the
        ' selection changes, so cboSubType is already filled before the searches below.
        FillType()

        ' check if they have something identical (new CT)
        Dim arrName, vtmp As String
        Dim proposedFound As Boolean = False

        arrName = "" ' name from combo box item
        Dim thisCt As Integer

        ' first find the proposed one (if identical)
        For i As Integer = 0 To cboSubType.Items.Count - 1
            arrName = cboSubType.Items(i)
            ' LastIndexOf is zero-based and Mid$ is one-based, so taking vtmp characters from
            ' position 1 stops just before "(": for "F-16C (CT 12)" the index is 6, Mid$ gives
            ' "F-16C " and Trim gives "F-16C".
            vtmp = arrName.LastIndexOf("(") ' get code at end of string
            arrName = Mid$(arrName, 1, vtmp) ' name by itself
            arrName = Trim(arrName)
            If LCase(arrName) = LCase(m_Proposed) Then
                ' Selecting the item raises cboSubType_SelectedIndexChanged, which sets m_newCt
                ' and lblNewCt.
                cboSubType.SelectedIndex = i
                proposedFound = True
                Exit For
            End If
        Next

        ' if proposed not found, search to CT match
        If Not proposedFound Then
            For i As Integer = 0 To cboSubType.Items.Count - 1
                arrName = cboSubType.Items(i)
                vtmp = arrName.LastIndexOf("(") ' get code at end of string
                ' Using the zero-based index as a one-based start begins one character early: for
                ' "F-16C (CT 12)" it returns " (CT 12)", and the replacements and Trim reduce this
                ' to "12".
                arrName = Mid(arrName, vtmp, arrName.Length) ' CT code by itself
                arrName = arrName.Replace("(", "")
                arrName = arrName.Replace(")", "")
                arrName = arrName.Replace("CT", "")
                arrName = Trim(arrName)
                If IsNumeric(arrName) Then
                    thisCt = arrName
                End If

                If m_Ct = thisCt Then
                    cboSubType.SelectedIndex = i
                    proposedFound = True
                    Exit For
                End If
            Next
        End If

        ' arrName still holds the text from the last item examined; it matches Proposed only when
        ' the name search above found that item.
        If LCase(arrName) = LCase(m_Proposed) Then
            lblPrevCt.BackColor = Color.LightGreen
            lblNewCt.BackColor = Color.LightGreen
            ' Checking the box also raises chbAlways_CheckedChanged, which sets m_Always.
            chbAlways.Checked = True
            m_Ct = m_newCt
            ' An exact name match is accepted at once; setting DialogResult on a modal form closes
            ' it after Load without user input.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            lblPrevCt.BackColor = SystemColors.Control
            lblNewCt.BackColor = SystemColors.Control

            chbAlways.Checked = False
        End If

        ' bypass dialog entirely
        If Not m_AlwaysAsk And cboSubType.SelectedIndex >= 0 Then
            m_Ct = m_newCt
            m_Always = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        If proposedFound Then
            btnApply.Enabled = True
        End If

        ' Runs last, so its result overrides the enabling done just above.
        CheckForApply()

    End Sub

    Private Sub fclsSelObject_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim Multiplier As Integer = 1

        If OverruleWidth Then
            lblCarrierInfo0.Visible = True
            lblCarrierInfo1.Visible = True
            lblCarrierInfo2.Visible = True
            lblCarrierInfo3.Visible = True
        Else
            ' Without the carrier notes, the form is narrowed to end 35 pixels past the Apply
            ' button.
            Me.Width = btnApply.Location.X + btnApply.Width + 35
        End If

        Me.Height = btnApply.Location.Y + btnApply.Height + 55

        Dim pos As Point

        ' Centres the dialog on the main form: a main form at X 100 and 800 wide gives a centre of
        ' 500, so a 400-wide dialog is placed at X 300.
        pos.X = fclsMain.Location.X + fclsMain.Width / 2
        pos.Y = fclsMain.Location.Y + fclsMain.Height / 2

        Dim newPos As Point

        newPos.X = pos.X - Me.Width / 2
        Dim Offset As Integer
        newPos.Y = pos.Y - Me.Height / 2 - Offset

        Me.Location = newPos

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Only raises the main form's stop flag; Ct keeps the original entry.
        fclsMain.StopConvert = True ' user wants to cancel

    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' Commits the pending selection so the caller reading Ct gets the replacement index.
        m_Ct = m_newCt
    End Sub

    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        FillSubType()
        Try
            ' Setting index 0 on an empty list raises an exception, which is ignored and leaves
            ' nothing selected.
            cboSubType.SelectedIndex = 0
        Catch ex As Exception

        End Try
        CheckForApply()

    End Sub

    Private Sub cboSubType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubType.SelectedIndexChanged
        Dim idx As Integer
        Dim s As String
        Dim newCt As String
        Dim idf As String
        Dim c As String

        s = cboSubType.Text
        idx = s.LastIndexOf("(")
        If idx <> -1 Then
            ' As in Load, the zero-based idx used as a one-based start takes the text from the
            ' space before "(".
            newCt = Mid$(s, idx, s.Length)

            newCt = newCt.Replace("CT", "")
            newCt = newCt.Replace("(", "")
            newCt = newCt.Replace(")", "")
            newCt = Trim(newCt)

            ' When extra characters remain, only the digits are kept: "CT 12a" gives "12".
            If IsNumeric(newCt) = False Then
                idf = ""
                For i As Integer = 1 To newCt.Length
                    c = Mid$(newCt, i, 1)
                    If IsNumeric(c) Then
                        idf = idf & c
                    End If
                Next

                If IsNumeric(idf) Then
                    newCt = idf
                End If
            End If

            If IsNumeric(newCt) Then
                m_newCt = CInt(newCt)
                lblNewCt.Text = s
                m_NewName = Mid$(s, 1, idx) ' name by itself
                m_NewName = Trim(m_NewName)
            Else
                ' With no digits at all, the previous m_newCt and labels stay as they were and the
                ' Apply check is skipped.
                Exit Sub
            End If
        End If

        CheckForApply()
    End Sub

    Private Sub chbAlways_CheckedChanged(sender As Object, e As EventArgs) Handles chbAlways.CheckedChanged
        If chbAlways.Checked = True Then
            m_Always = True
        Else
            m_Always = False
        End If
    End Sub

    Private Sub chbAlwaysAsk_CheckedChanged(sender As Object, e As EventArgs) Handles chbAlwaysAsk.CheckedChanged
        If chbAlwaysAsk.Checked = True Then
            m_AlwaysAsk = True
        Else
            m_AlwaysAsk = False
        End If

    End Sub

    Private Sub FillType()

        cboType.Items.Clear()

        ' Lists the 32 type numbers 0 to 31 under domain 3 and class 4; FillSubType converts the
        ' chosen text back with the same domain and class.
        For i As Integer = 0 To 31
            cboType.Items.Add(L.TypeToString(3, 4, CByte(i)))
        Next

        Dim Domain As Integer = 3
        Dim Cls As Integer = 4
        Dim vtype As Integer

        ' For an index outside the previous class table, the defaults pick type 0 of domain 3,
        ' class 4.
        If m_Ct > 0 And m_Ct < fclsMain.prevClassTableEntries.Length Then
            Domain = fclsMain.prevClassTableEntries(m_Ct).vuClassData.classInfo_(VU_DOMAIN)
            Cls = fclsMain.prevClassTableEntries(m_Ct).vuClassData.classInfo_(VU_CLASS)
            vtype = fclsMain.prevClassTableEntries(m_Ct).vuClassData.classInfo_(VU_TYPE)
        End If

        cboType.SelectedItem = L.TypeToString(Domain, Cls, vtype)
    End Sub

    Private Sub FillSubType()
        Dim Name As String = ""
        Dim lSType, vSType, idx As Integer
        Dim newCt As Integer

        ' Turns the displayed type name back into its number so it can be compared with each
        ' class-table entry's type byte.
        lSType = L.TypeToInteger(3, 4, cboType.Text)

        cboSubType.Items.Clear()

        For idx = 0 To fclsMain.ObjectDataEntries.Length - 1

            ' Each object data entry points into the current class table through Index; entries
            ' pointing outside it are skipped.
            newCt = fclsMain.ObjectDataEntries(idx).Index

            ' Item is type of current selection
            If newCt >= 0 And newCt < fclsMain.classTableEntries.Length Then
                vSType = fclsMain.classTableEntries(newCt).vuClassData.classInfo_(VU_TYPE)
                If vSType = lSType Then
                    Name = L.FixName(fclsMain.ObjectDataEntries(idx).Name)
                    ' The " (CT n)" suffix is what Load and cboSubType_SelectedIndexChanged parse
                    ' back into a class-table index.
                    Name = Name & " (CT " & newCt & ")"
                    cboSubType.Items.Add(Name)
                End If
            End If
        Next

        ' Sorting is switched on after filling, so index 0 is the first name alphabetically rather
        ' than the first entry in the data.
        cboSubType.Sorted = True

    End Sub

    Private Function GetPrevSubType(ct As Integer) As String
        Dim retVal As String = ""
        Dim subType As Integer
        Dim vType, vCla, vDom, lDataType As Integer

        ' Only entries 1 to Length - 1 are read. Otherwise this returns an empty string.
        If ct > 0 And ct < fclsMain.prevClassTableEntries.Length Then
            vDom = fclsMain.prevClassTableEntries(ct).vuClassData.classInfo_(VU_DOMAIN)
            vCla = fclsMain.prevClassTableEntries(ct).vuClassData.classInfo_(VU_CLASS)
            vType = fclsMain.prevClassTableEntries(ct).vuClassData.classInfo_(VU_TYPE)
            subType = fclsMain.prevClassTableEntries(ct).vuClassData.classInfo_(VU_STYPE)

            ' The subtype name is used only when the entry's dataType does not point to a previous
            ' object data entry; otherwise that entry's name replaces it.
            retVal = L.SubTypeToString(vDom, vCla, vType, subType)
            lDataType = fclsMain.prevClassTableEntries(ct).dataType

            If lDataType >= 0 And lDataType < fclsMain.prevObjectDataEntries.Length Then
                retVal = L.FixName(fclsMain.prevObjectDataEntries(lDataType).Name)
            End If
        End If
        Return retVal

    End Function

    Private Sub CheckForApply()
        ' A combo with no selection gives Nothing, which VB compares equal to "", so Apply stays
        ' off until both a type and a subtype are chosen.
        If cboType.SelectedItem = "" Or cboSubType.SelectedItem = "" Then
            btnApply.Enabled = False
        Else
            btnApply.Enabled = True
        End If

    End Sub
End Class
End Namespace
