' Shows a list of force and deny links, each pairing two objective IDs, lets the user add, edit
' and delete them, and writes the list to a binary .fdl file. Load reads the file name and list
' properties, so they need to be set before the form is shown. Every change to m_ForceDenyList is
' followed by FillData, which redraws the grid with each row's list index in column 0. Clicking a
' row copies that index into SelNr, and SetButtons, EditSet and btnDelSet use SelNr to find the
' set being worked on.
Namespace MissionCommander
Partial Public Class fclsLinkList
    ''' <summary>
    ''' Index into m_ForceDenyList of the set shown in the editor controls; it starts at 0, is taken
    ''' from grid column 0 on a click and is reset to 0 by DeleteSet.
    ''' </summary>
    Private SelNr As Integer

    Private m_ForceDenyVer As Int32
    ''' <summary>
    ''' Exposed as Boolean over an Int32 field, so reading gives True for any nonzero value and
    ''' setting True stores -1; SaveForceDenyLink overwrites the field with 1.
    ''' </summary>
    Public Property ForceDenyVer() As Boolean
        Get
            Return m_ForceDenyVer
        End Get
        Set(ByVal value As Boolean)
            m_ForceDenyVer = value
        End Set
    End Property
    Private m_ForceDenyFile As String
    Public Property ForceDenyFile() As String
        Get
            Return m_ForceDenyFile
        End Get
        Set(ByVal value As String)
            m_ForceDenyFile = value
        End Set
    End Property
    Private m_ForceDenyList() As fclsMain.ForceDenyLink
    ''' <summary>
    ''' Returns the array itself, but AddSet and DeleteSet replace m_ForceDenyList with a new array,
    ''' so a reference taken before an edit does not see later changes.
    ''' </summary>
    Public Property ForceDenyList() As fclsMain.ForceDenyLink()
        Get
            Return m_ForceDenyList
        End Get
        Set(ByVal value As fclsMain.ForceDenyLink())
            m_ForceDenyList = value
        End Set
    End Property
    Private Sub fclsDenyLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Force or Deny a Link between two Objectives"

        lblFileFD.Text = m_ForceDenyFile
        ' FillCombo runs before SetButtons because SetButtons picks combo entries by position
        ' through FindSelect.
        FillCombo()
        FillData()
        SetButtons()
        SetToolTips()
    End Sub
    Private Sub SetToolTips()
        ttpInfo.SetToolTip(btnCreateFPL, "This will create a new Force List from the current links." & vbCrLf & _
        "Use this feature if you start to work on links and save the list.")
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlgOpenFile As New OpenFileDialog
        dlgOpenFile.Title = "Force Deny Link File"
        dlgOpenFile.InitialDirectory = System.IO.Path.GetDirectoryName(m_ForceDenyFile)
        dlgOpenFile.FileName = m_ForceDenyFile
        dlgOpenFile.DefaultExt = ".fdl"
        dlgOpenFile.Filter = "Force Deny|*.fdl"
        ' Lets the user name a file that does not exist yet.
        dlgOpenFile.CheckFileExists = False

        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            m_ForceDenyFile = dlgOpenFile.FileName
            fclsMain.ReadForceDenyLink(False)
            FillData()
            ' The chosen file becomes the main form's setting and is written out with the setup.
            fclsMain.ForceDenyFile = m_ForceDenyFile
            fclsMain.SaveSetup()
        End If


    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        Dim dlgSaveFile As New SaveFileDialog
        dlgSaveFile.Title = "Force Deny Link File"
        dlgSaveFile.InitialDirectory = System.IO.Path.GetDirectoryName(m_ForceDenyFile)
        dlgSaveFile.FileName = m_ForceDenyFile
        dlgSaveFile.DefaultExt = ".fdl"
        dlgSaveFile.Filter = "Force Deny|*.fdl"
        dlgSaveFile.CheckFileExists = False

        If dlgSaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            m_ForceDenyFile = dlgSaveFile.FileName
            ' FileMode.Create replaces any existing file of that name.
            SaveForceDenyLink(m_ForceDenyFile)
        End If
    End Sub

    Private Sub btnApplyEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyEdit.Click
        EditSet(SelNr)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim id1 As New BMSUtils.F4Structs.VU_ID
        Dim num1 As Integer = GetIDfromCombo(CStr(cboObj1ID.SelectedItem))
        Dim num2 As Integer = GetIDfromCombo(CStr(cboObj2ID.SelectedItem))
        ' GetIDfromCombo gives -1 when the entry text holds no number in brackets, and the click
        ' then does nothing.
        If num1 < 0 Or num2 < 0 Then Exit Sub
        id1.num_ = CUInt(num1)
        Dim Id2 As New BMSUtils.F4Structs.VU_ID
        Id2.num_ = CType(num2, UInt32)
        Dim ForceDeny As Boolean

        ' Index 0 means Deny and any other index Force, the same mapping SetButtons and EditSet
        ' use.
        If cboType.SelectedIndex = 0 Then
            ForceDeny = False
        Else
            ForceDeny = True
        End If

        If id1.num_ = Id2.num_ Then
            MessageBox.Show("Both Objectives are the same.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' AddSet does not look for an existing identical pair, so the same set can be added twice.
        If AddSet(id1, Id2, ForceDeny) Then
            FillData()
        End If

    End Sub

    Private Sub btnDelSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelSet.Click
        ' DeleteSet puts SelNr on the first set, the row the rebuilt grid shows selected.
        If SelNr < 0 Or SelNr >= m_ForceDenyList.Length Then Exit Sub
        DeleteSet(SelNr)
        SetButtons()
        FillData()
    End Sub

    Private Sub btnCreateFPL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateFPL.Click
        Me.Cursor = Cursors.WaitCursor
        CreateFpl()
        FillData()
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnRemoveAllForceSets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAllForceSets.Click
        RemoveAllForce()
        FillData()
    End Sub
    Private Sub dgvList_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvList.Click
        ' HitTest is called on sender through late binding, so sender must be the grid.
        Dim Info As System.Windows.Forms.DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
        If Info.Type = DataGridViewHitTestType.Cell Then
            'otherwise the rows gets selected twice and it will flash  ugly
            If dgvList.Rows(Info.RowIndex).Selected = False Then
                dgvList.ClearSelection()
                dgvList.Rows(Info.RowIndex).Selected = True
            End If
        End If
        Dim iLine As Integer
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        iLine = dgvList.CurrentCell.RowIndex
        ' Column 0 holds the list index FillData wrote, so the row maps back to its set even after
        ' a sort.
        SelNr = CInt(dgvList.Item(0, iLine).Value)
        SetButtons()
    End Sub

    Private Sub FillData()
        dgvList.Rows.Clear()
        Dim strFD As String
        Dim strObj1Name As String
        Dim strObj2Name As String
        Dim strObjectiveId1 As String
        Dim strObjectiveId2 As String
        Dim numForce As Integer
        Dim numDeny As Integer

        For i As Integer = 0 To m_ForceDenyList.Length - 1
            If m_ForceDenyList(i).ForceDeny = True Then
                strFD = "Force"
                numForce += 1
            Else
                strFD = "Deny"
                numDeny += 1
            End If
            strObjectiveId1 = CStr(m_ForceDenyList(i).ID_one.num_)
            strObjectiveId2 = CStr(m_ForceDenyList(i).ID_two.num_)

            strObj1Name = fclsMain.GetObjTName(m_ForceDenyList(i).ID_one)
            strObj2Name = fclsMain.GetObjTName(m_ForceDenyList(i).ID_two)
            ' The row index i goes into the first column so a click can find the set again.
            dgvList.Rows.Add({i, strFD, strObjectiveId1, strObj1Name, strObjectiveId2, strObj2Name})

        Next

        lblTotalForce.Text = "Total Force Links: " & numForce
        lblTotalDeny.Text = "Total Deny Links: " & numDeny

    End Sub

    Private Sub SaveForceDenyLink(ByVal fName As String)


        ' File layout: 2 version bytes, 2 count bytes, then 17 bytes per link (1 flag byte and
        ' four 4-byte fields), each value in BitConverter's machine byte order.
        Dim FDLdata(0) As Byte
        Dim temp_force_deny(2) As Byte
        Dim temp_ID_one(2) As Byte
        Dim temp_ID_two(4) As Byte
        Dim temp_ID_one_creator(4) As Byte
        Dim temp_ID_two_creator(4) As Byte
        Dim temp_count(4) As Byte


        m_ForceDenyVer = 1
        ' Only the two low bytes of the Int32 version are kept, which holds the value 1.
        Dim lngVersion() As Byte = BitConverter.GetBytes(m_ForceDenyVer)

        Array.Resize(FDLdata, FDLdata.Length + 2)
        Dim k As Integer
        Array.Copy(lngVersion, 0, FDLdata, k, 2)
        k += 2

        Dim n As Integer = m_ForceDenyList.Length
        ' The count keeps only two bytes; for 3 links the bytes are 03 00 on a little-endian
        ' machine, and counts above 65535 lose their high byte.
        Dim lngAnz() As Byte = BitConverter.GetBytes(n)
        Array.Resize(FDLdata, FDLdata.Length + 2)
        Array.Copy(lngAnz, 0, FDLdata, k, 2)
        k += 2

        For i As Integer = 0 To m_ForceDenyList.Length - 1
            Array.Resize(FDLdata, FDLdata.Length + 1)
            ' False is written as 0 and True as a nonzero byte.
            FDLdata(k) = CType(m_ForceDenyList(i).ForceDeny, Byte)
            k += 1


            ' Only the first four bytes from GetBytes are copied for each ID and creator field.
            Dim lngObj1Id() As Byte = BitConverter.GetBytes(m_ForceDenyList(i).ID_one.num_)
            Array.Resize(FDLdata, FDLdata.Length + 4)
            Array.Copy(lngObj1Id, 0, FDLdata, k, 4)
            k += 4

            Dim lngObj1Creator() As Byte = BitConverter.GetBytes(m_ForceDenyList(i).ID_one.creator_)
            Array.Resize(FDLdata, FDLdata.Length + 4)
            Array.Copy(lngObj1Creator, 0, FDLdata, k, 4)
            k += 4

            Dim lngObj2Id() As Byte = BitConverter.GetBytes(m_ForceDenyList(i).ID_two.num_)
            Array.Resize(FDLdata, FDLdata.Length + 4)
            Array.Copy(lngObj2Id, 0, FDLdata, k, 4)
            k += 4

            Dim lngObj2Creator() As Byte = BitConverter.GetBytes(m_ForceDenyList(i).ID_two.creator_)
            Array.Resize(FDLdata, FDLdata.Length + 4)
            Array.Copy(lngObj2Creator, 0, FDLdata, k, 4)
            k += 4

        Next

        Try
            Using fs = New IO.FileStream(fName, IO.FileMode.Create)
                fs.Write(FDLdata, 0, FDLdata.Length)
                fs.Close()
            End Using
        Catch ex As Exception
            ' On failure the list in memory is kept and only a message is shown.
            MessageBox.Show("The list could not be saved." & vbCrLf & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Function AddSet(ByVal One As BMSUtils.F4Structs.VU_ID, ByVal Two As BMSUtils.F4Structs.VU_ID, ByVal ForceDeny As Boolean) As Boolean
        Dim ObjOK As Boolean = True
        Dim newLen As Integer

        ' An ID equal to ULong.MaxValue is rejected and the list is left as it was.
        If One.num_ = ULong.MaxValue Or Two.num_ = ULong.MaxValue Then
            ObjOK = False
        End If

        If ObjOK Then
            newLen = m_ForceDenyList.Length + 1

            ' Resize builds a new, longer array and the new set goes in its last slot.
            Array.Resize(m_ForceDenyList, newLen)
            m_ForceDenyList(newLen - 1).ForceDeny = ForceDeny
            m_ForceDenyList(newLen - 1).ID_one = One
            m_ForceDenyList(newLen - 1).ID_two = Two
        End If
        Return ObjOK
    End Function
    Private Sub SetButtons()
        Try
            ' FindSelect gives -1 when no entry matches, which clears the combo; an out-of-range
            ' SelNr or an ID too big for CInt throws and the combo falls back to its first entry.
            cboObj1ID.SelectedIndex = FindSelect(CInt(m_ForceDenyList(SelNr).ID_one.num_))
        Catch ex As Exception
            cboObj1ID.SelectedIndex = 0
        End Try
        Try
            cboObj2ID.SelectedIndex = FindSelect(CInt(m_ForceDenyList(SelNr).ID_two.num_))
        Catch ex As Exception
            cboObj2ID.SelectedIndex = 0
        End Try
        ' cboType is only set when SelNr is an index into the list, because m_ForceDenyList(SelNr)
        ' cannot be read otherwise.
        If SelNr >= 0 AndAlso SelNr < m_ForceDenyList.Length Then
            If m_ForceDenyList(SelNr).ForceDeny = True Then
                cboType.SelectedIndex = 1
            Else
                cboType.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub EditSet(ByVal Nr As Integer)
        ' Entries are compared by value through late binding, so two identical objectives are
        ' refused before any parsing.
        If cboObj1ID.SelectedItem = cboObj2ID.SelectedItem Then
            MessageBox.Show("Both Objectives are the same.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim id1 As New BMSUtils.F4Structs.VU_ID
        Dim num1 As Integer = GetIDfromCombo(CStr(cboObj1ID.SelectedItem))
        Dim Id2 As New BMSUtils.F4Structs.VU_ID
        Dim num2 As Integer = GetIDfromCombo(CStr(cboObj2ID.SelectedItem))

        Dim ObjOK As Boolean = True

        ' A bad entry or an out-of-range Nr leaves the set unchanged, but the controls and grid
        ' are still refreshed below.
        If num1 < 0 Or num2 < 0 Or Nr < 0 Or Nr >= m_ForceDenyList.Length Then
            ObjOK = False
        End If
        If ObjOK Then
            id1.num_ = CUInt(num1)
            Id2.num_ = CType(num2, UInt32)
            ' Index 0 becomes 0, which is False (Deny); index 1 becomes -1, which is True (Force).
            m_ForceDenyList(Nr).ForceDeny = CType(-(cboType.SelectedIndex), Boolean)
            m_ForceDenyList(Nr).ID_one = id1
            m_ForceDenyList(Nr).ID_two = Id2

        End If
        ' Reloads the controls from the stored set, which also undoes any input that was refused
        ' above.
        SetButtons()
        FillData()
    End Sub
    Private Sub DeleteSet(ByVal Nr As Integer)
        Dim NewSet((-1)) As fclsMain.ForceDenyLink
        ' Nr must be a valid index; an empty list gives a length of -1 and Resize throws.
        Dim NewLen = m_ForceDenyList.Length - 1
        Array.Resize(NewSet, NewLen)
        If Nr = 0 Then
            Array.Copy(m_ForceDenyList, 1, NewSet, 0, NewLen)
        Else
            Array.Copy(m_ForceDenyList, 0, NewSet, 0, Nr)
            ' With 5 sets and Nr = 2, slots 0 and 1 are copied as they are, then slots 3 and 4
            ' move down to 2 and 3.
            Array.Copy(m_ForceDenyList, Nr + 1, NewSet, Nr, NewLen - Nr)
        End If

        Array.Resize(NewSet, NewLen)
        m_ForceDenyList = NewSet
        SelNr = 0
    End Sub
    Private Sub RemoveAllForce()
        ' Walking from the end means a deletion only moves sets that have already been checked.
        For i As Integer = m_ForceDenyList.Length - 1 To 0 Step -1
            If m_ForceDenyList(i).ForceDeny = True Then
                DeleteSet(i)
            End If
        Next
    End Sub
    Private Sub RemoveAllDeny()
        ' Same backward walk as RemoveAllForce, deleting the Deny sets instead.
        For i As Integer = m_ForceDenyList.Length - 1 To 0 Step -1
            If m_ForceDenyList(i).ForceDeny = False Then
                DeleteSet(i)
            End If
        Next
    End Sub
    Private Function GetIDfromCombo(ByVal cName As String) As Integer
        Dim CObjID As Integer = -1
        Dim num As Integer
        Dim strTemp As String

        ' For the entry "Bridge (42)" the bracket is at index 7, Mid starts at position 9 and
        ' gives "42)", and dropping the last character leaves "42".
        Dim numObjSearch As Integer = cName.IndexOf("(")
        strTemp = Mid(cName, numObjSearch + 2, cName.Length)
        strTemp = Mid(strTemp, 1, strTemp.Length - 1)
        ' Text that is not numeric gives -1, which callers treat as no valid objective.
        If IsNumeric(strTemp) Then
            num = CInt(strTemp)
            CObjID = num
        End If
        Return CObjID
    End Function
    Private Function FindSelect(ByVal ID As Integer) As Integer
        Dim RetVal As Integer = -1

        ' Only cboObj1ID is searched, so the index also fits cboObj2ID only when both list the
        ' same entries in the same order.
        For i As Integer = 0 To (cboObj1ID.Items.Count - 1)
            If ID = GetIDfromCombo(CStr(cboObj1ID.Items(i))) Then
                RetVal = i
                Exit For
            End If
        Next

        Return RetVal
    End Function

    Private Sub CreateFpl()
        ' Deny sets are kept and every Force set is rebuilt from the objective table.
        RemoveAllForce()
        Dim DenyLink As BMSUtils.F4Structs.VU_ID = Nothing
        Dim ObjLink As BMSUtils.F4Structs.VU_ID = Nothing
        Dim ForceDeny As Boolean = True
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            DenyLink = fclsMain.ObjectiveTable(i).id
            ' Objectives without the links flag add nothing.
            If fclsMain.ObjectiveTable(i).links Then
                For k As Integer = 0 To fclsMain.ObjectiveTable(i).link_data.Length - 1
                    ObjLink = fclsMain.ObjectiveTable(i).link_data(k).id
                    ' A link is skipped when its reverse pair is already listed, so if objective
                    ' 10 links to 20 and 20 links to 10, only (10, 20) is added.
                    If Not CheckForReturnLink(DenyLink, ObjLink) Then
                        AddSet(DenyLink, ObjLink, ForceDeny)
                    End If
                Next
            End If
        Next

    End Sub
    Private Function CheckForReturnLink(ByVal One As BMSUtils.F4Structs.VU_ID, ByVal Two As BMSUtils.F4Structs.VU_ID) As Boolean
        Dim RetVal = False
        For i As Integer = 0 To m_ForceDenyList.Length - 1
            ' Only num_ is compared, not creator_, and any existing Deny set counts as a reverse
            ' match as well.
            If m_ForceDenyList(i).ID_two.num_ = One.num_ AndAlso m_ForceDenyList(i).ID_one.num_ = Two.num_ Then
                RetVal = True
                Exit For
            End If
        Next
        Return RetVal
    End Function

End Class
End Namespace
