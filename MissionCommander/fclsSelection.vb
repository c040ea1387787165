' A selection window for a campaign save file lists items in a tree, and clicking a tree node
' opens a flight window for that item. On load it puts the save file's name in its title, disables
' the package search controls and fills the tree. The flight window gets the flight, package and
' squadron tables from fclsMain, plus the four lookup arrays held in this form's properties. The
' package search looks among the children of the selected node for one whose Tag equals the typed
' number, then selects it and scrolls to it. Escape closes the window.
Namespace MissionCommander
Public Class fclsSelection
    Private L As New BMSUtils.CampLib
    Dim Pack As Integer
    ''' <summary>
    ''' This form never reads these four arrays itself; a node click passes them on, as they are, to
    ''' the flight window.
    ''' </summary>
    Private m_OffMapAbList As BMSUtils.F4Structs.OffMapAb()
    Private m_classTableEntries As BMSUtils.F4Structs.Falcon4EntityClassType()
    Private m_UnitDataEntries As BMSUtils.F4Structs.UnitClassDataType()
    Private m_WeaponDataEntries As BMSUtils.F4Structs.WeaponClassDataType()

    Public Property OffMapAbList As BMSUtils.F4Structs.OffMapAb()
        Get
            Return m_OffMapAbList
        End Get
        Set(value As BMSUtils.F4Structs.OffMapAb())
            m_OffMapAbList = value
        End Set
    End Property

    Public Property classTableEntries As BMSUtils.F4Structs.Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(value As BMSUtils.F4Structs.Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property

    Public Property UnitDataEntries As BMSUtils.F4Structs.UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(value As BMSUtils.F4Structs.UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property

    Public Property WeaponDataEntries As BMSUtils.F4Structs.WeaponClassDataType()
        Get
            Return m_WeaponDataEntries
        End Get
        Set(value As BMSUtils.F4Structs.WeaponClassDataType())
            m_WeaponDataEntries = value
        End Set
    End Property


    Private Sub fclsSelection_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim sMiz As String = System.IO.Path.GetFileName(fclsMain.SaveFile)
        Me.Text = "Selection: " & sMiz
        ' The search button and package box start disabled, so no search can run until they are
        ' enabled.
        btnFind.Enabled = False
        txtPackage.Enabled = False

        FillNodes()

    End Sub

    ''' <summary>
    ''' Both this button and the Enter key check that the text is numeric before searching;
    ''' FindPackage checks it again.
    ''' </summary>
    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        If IsNumeric(txtPackage.Text) Then
            FindPackage()
        Else
            MessageBox.Show("This is not a correct Package number, try again")
            txtPackage.Focus()
        End If
    End Sub

    Private Sub txtPackage_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPackage.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtPackage.Text) Then
                FindPackage()
            Else
                MessageBox.Show("This is not a correct Package number, try again")
                txtPackage.Focus()
            End If
        End If

    End Sub

    Private Sub DebugIt()
        Dim I As Integer
        Dim sTemp As String
        Dim S As String
        sTemp = fclsMain.PackageTable(I).campId

        For i = 0 To fclsMain.FlightNR - 1
            S = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(fclsMain.FlightTable(i).id))
            sTemp = "num " & fclsMain.FlightTable(i).package.num_ & " Creator " & fclsMain.FlightTable(i).package.creator_

        Next
    End Sub

    ''' <summary>
    ''' Maps a mission code to an importance rank. For example, 302 gives 7 and 308 gives 1. A code
    ''' that is not listed, such as 305 or 307, falls to Case Else and gets 10.
    ''' </summary>
    Private Function GetImportance(Mission As Integer) As Integer
        Select Case Mission
            Case 300
                Return 3
            Case 301
                Return 3
            Case 302
                Return 7
            Case 303
                Return 7
            Case 304
                Return 7
            Case 306
                Return 5
            Case 308
                Return 1
            Case 309
                Return 7
            Case 310
                Return 4
            Case 311
                Return 6
            Case 312
                Return 1
            Case 313
                Return 3
            Case 314
                Return 3
            Case 315
                Return 2
            Case 316
                Return 2
            Case 317
                Return 1
            Case 318
                Return 5
            Case 319
                Return 4
            Case 320
                Return 4
            Case 321
                Return 4
            Case 322
                Return 4
            Case 323
                Return 4
            Case 324
                Return 4
            Case 325
                Return 5
            Case 326
                Return 5
            Case 327
                Return 5
            Case 330
                Return 5
            Case 335
                Return 1
            Case 339
                Return 1
            Case Else
                Return 10
        End Select
    End Function

    Private Sub tvwSelection_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvwSelection.NodeMouseClick
        Dim NodeText As String
        ' Selects the node under the mouse first, so SelectedNode is the clicked node before its
        ' Name is read.
        tvwSelection.SelectedNode = tvwSelection.GetNodeAt(e.X, e.Y)
        NodeText = tvwSelection.SelectedNode.Name
        ' Only nodes with a non-empty Name open a flight; clicks on other nodes do nothing.
        If NodeText <> "" Then
            Dim frm As New fclsFlight
            ' The node's Name is used as an index into FlightTable, and that flight's id is mapped
            ' through GetFlightNr to the flight number that is handed on.
            Dim FlightNumber = fclsMain.GetFlightNr(fclsMain.FlightTable(NodeText).id)
            frm.thisFlight = fclsMain.FlightTable(FlightNumber)
            frm.Packages = fclsMain.PackageTable
            frm.Squadrons = fclsMain.SquadronTable
            frm.FlightNr = FlightNumber
            frm.OffMapAbList = m_OffMapAbList
            frm.classTableEntries = m_classTableEntries
            frm.UnitDataEntries = m_UnitDataEntries
            frm.WeaponDataEntries = m_WeaponDataEntries
            frm.FileVer = fclsMain.intFileVer
            ' This window closes before the flight window opens as a modal dialog.
            Me.Close()
            frm.ShowDialog()
        End If


    End Sub

    Private Sub FindPackage()
        ' get package number, 
        ' Loop through selected node until description has been found
        ' find end of the array

        Dim sName As String
        Dim iPackage As Integer
        Dim iNumberSiblings As Integer
        Dim Npos As Integer
        Dim Nr, X As Integer
        Dim Nodes As TreeNodeCollection

        If IsNumeric(txtPackage.Text) Then
            iPackage = CInt(txtPackage.Text)
        Else
            MessageBox.Show("Package NR must be a number.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Only the direct children of the currently selected node are searched, so the right
        ' parent node must be selected first.
        Nodes = tvwSelection.SelectedNode.Nodes
        iNumberSiblings = Nodes.Count()

        ' loop through the nodes to find the package
        For Npos = 0 To iNumberSiblings - 1
            sName = Nodes(Npos).Text
            ' Each child's Tag must hold its package number as a numeric string.
            Nr = CInt(DirectCast(Nodes(Npos).Tag, String))
            ' is it the package searched for
            If iPackage = Nr Then
                Exit For
            End If
        Next
        ' Make sure it is found
        If Npos = iNumberSiblings Then
            MessageBox.Show("Package: " & iPackage & " not found in this country." & vbCrLf & "Select the correct country and try again.")
            Exit Sub
        End If

        ' search among the siblings
        Static bSearchFor As Integer = 0

        ' A second pass selects the first child whose Text matches the found node's Text. If two
        ' children share the same text, the earlier one wins.
        For X = 0 To iNumberSiblings - 1
            If tvwSelection.SelectedNode.Nodes(X).Text = sName Then
                tvwSelection.SelectedNode = tvwSelection.SelectedNode.Nodes(X)
                ' The found node must have at least one child; its first child is scrolled into
                ' view.
                tvwSelection.SelectedNode.Nodes(0).EnsureVisible()
                Exit For
            End If
        Next


    End Sub

    Private Sub fclsSelection_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
