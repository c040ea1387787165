' Edits every objective inside a rectangle the user marked on the main map, by passing the
' rectangle's bounds and user-entered values to fclsMain's area methods (delete, owner, priority,
' fuel, supply, losses, last repair). The corner properties must be set before the form loads,
' because the Load handler orders them into low and high bounds only once. Most action buttons
' then run the same sequence on fclsMain: Draw, clear TempMap, DrawSelectBox. OK instead zeroes
' the box corners and clears blnSelArea.
Imports DBWDP
Imports BMSUtils
Namespace MissionCommander
Public Class fclsSelArea
    Private L As New CampLib
    Private m_StartX As Integer
    Private m_StartY As Integer
    Private m_EndX As Integer
    Private m_EndY As Integer
    ''' <summary>
    ''' Normalized rectangle filled in Load; every area call passes these in Low X, Low Y, High X,
    ''' High Y order.
    ''' </summary>
    Dim LowX As Integer
    Dim LowY As Integer
    Dim HighX As Integer
    Dim HighY As Integer

    ' Property: StartX
    Public Property StartX() As Integer
        Get
            Return m_StartX
        End Get
        Set(value As Integer)
            m_StartX = value
        End Set
    End Property ' StartX
    Public Property StartY() As Integer
        Get
            Return m_StartY
        End Get
        Set(value As Integer)
            m_StartY = value
        End Set
    End Property ' StartY
    Public Property EndX() As Integer
        Get
            Return m_EndX
        End Get
        Set(value As Integer)
            m_EndX = value
        End Set
    End Property ' EndX
    Public Property EndY() As Integer
        Get
            Return m_EndY
        End Get
        Set(value As Integer)
            m_EndY = value
        End Set
    End Property ' EndY


    Private Sub fclsSelArea_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblInfo.Text = "Changes will only be applied to Objectives selected and shown on the map." + vbCr + vbLf + _
                       "Other Objectives will remain as they are."


        ' Each axis is sorted on its own, so a box dragged in any direction gives the same bounds,
        ' e.g. start (50,10) and end (20,40) give LowX 20, HighX 50, LowY 10, HighY 40.
        If m_StartX <= m_EndX Then
            LowX = m_StartX
            HighX = m_EndX
        Else
            LowX = m_EndX
            HighX = m_StartX
        End If
        If m_StartY <= m_EndY Then
            LowY = m_StartY
            HighY = m_EndY
        Else
            LowY = m_EndY
            HighY = m_StartY
        End If
        FillOnwer()
    End Sub

    Private Sub fclsSelArea_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim p As Point ' the point to place the window
        ' X is the main form's left edge plus its width less the selection panel's width, plus 10
        ' pixels; Y is 70 pixels below the top of the tab control.
        p.X = fclsMain.Location.X + (fclsMain.Width - fclsMain.pnlMapSelection.Width) + 10
        p.Y = fclsMain.Location.Y + fclsMain.tabMain.Location.Y + 70
        ' set new location
        Location = CType(p, Point)
    End Sub


    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Zeroing the corners and clearing blnSelArea before DrawSelectBox ends the selection on
        ' the main form.
        fclsMain.BoxstartX = 0
        fclsMain.BoxStartY = 0
        fclsMain.BoxEndX = 0
        fclsMain.BoxEndY = 0
        fclsMain.blnSelArea = False
        fclsMain.DrawSelectBox()
    End Sub


    Private Sub btnDeleteObjs_Click(sender As Object, e As EventArgs) Handles btnDeleteObjs.Click
        Me.Cursor = Cursors.WaitCursor
        DeleteObjs()
        fclsMain.Draw()
        fclsMain.TempMap = Nothing
        fclsMain.DrawSelectBox()
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub btnSetOwner_Click(sender As Object, e As EventArgs) Handles btnSetOwner.Click
        Me.Cursor = Cursors.WaitCursor
        SetOwner()
        fclsMain.Draw()
        fclsMain.TempMap = Nothing
        fclsMain.DrawSelectBox()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnPriority_Click(sender As Object, e As EventArgs) Handles btnPriority.Click
        ' Unlike the other actions, priority changes neither the cursor nor redraw the map.
        SetPrio()
    End Sub

    Private Sub btnSetFuel_Click(sender As Object, e As EventArgs) Handles btnSetFuel.Click
        Me.Cursor = Cursors.WaitCursor
        SetFuel()
        fclsMain.Draw()
        fclsMain.TempMap = Nothing
        fclsMain.DrawSelectBox()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSupply_Click(sender As Object, e As EventArgs) Handles btnSupply.Click
        Me.Cursor = Cursors.WaitCursor
        SetSupply()
        fclsMain.Draw()
        fclsMain.TempMap = Nothing
        fclsMain.DrawSelectBox()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnLosses_Click(sender As Object, e As EventArgs) Handles btnLosses.Click
        Me.Cursor = Cursors.WaitCursor
        SetLosses()
        fclsMain.Draw()
        fclsMain.TempMap = Nothing
        fclsMain.DrawSelectBox()
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub btnLastRepair_Click(sender As Object, e As EventArgs) Handles btnLastRepair.Click
        Me.Cursor = Cursors.WaitCursor
        SetLastRepair()
        fclsMain.Draw()
        fclsMain.TempMap = Nothing
        fclsMain.DrawSelectBox()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub FillOnwer()
        Dim strName As String

        cboCurrentOwner.Items.Clear()
        cboFirstOwner.Items.Clear()

        ' "No Change" at index 0 shifts each team down by one, which SetOwner undoes by
        ' subtracting 1.
        cboCurrentOwner.Items.Add("No Change")
        cboFirstOwner.Items.Add("No Change")

        For i As Integer = 0 To fclsMain.TeamTable.Length - 1
            strName = L.FixName(fclsMain.TeamTable(i).name)
            ' A team with an empty name is listed by its index, so combo positions still line up
            ' with TeamTable.
            If strName = "" Then
                strName = CStr(i)
            End If
            cboCurrentOwner.Items.Add(strName)
            cboFirstOwner.Items.Add(strName)
        Next

        cboCurrentOwner.SelectedIndex = 0
        cboFirstOwner.SelectedIndex = 0
    End Sub

    Private Sub DeleteObjs()
        fclsMain.DeleteObjSelArea(LowX, LowY, HighX, HighY)
    End Sub

    Private Sub SetOwner()
        ' Index 0 ("No Change") becomes -1; team i, shown at index i + 1, becomes i.
        Dim owner As Integer = cboCurrentOwner.SelectedIndex - 1
        Dim firstOwner As Integer = cboFirstOwner.SelectedIndex - 1
        fclsMain.SetOwnerSelArea(LowX, LowY, HighX, HighY, owner, firstOwner)
    End Sub

    Private Sub SetPrio()
        fclsMain.SetPrioSelArea(LowX, LowY, HighX, HighY, CInt(numPriority.Value))
    End Sub

    Private Sub SetFuel()
        ' -1 is the skip marker: text that is not numeric leaves it, so no call is made, and
        ' typing -1 also skips. CInt rounds a fractional entry to even, e.g. "12.5" becomes 12,
        ' and numeric text beyond the Integer range throws OverflowException.
        Dim intVar As Integer = -1
        If IsNumeric(txtFuel.Text) Then
            intVar = CInt(txtFuel.Text)
        End If
        If intVar <> -1 Then
            fclsMain.SetFuelSelArea(LowX, LowY, HighX, HighY, intVar)
        End If
    End Sub

    Private Sub SetSupply()
        ' Same parsing and -1 skip rule as SetFuel, applied to the supply field.
        Dim intVar As Integer = -1
        If IsNumeric(txtSupply.Text) Then
            intVar = CInt(txtSupply.Text)
        End If
        If intVar <> -1 Then
            fclsMain.SetSupplySelArea(LowX, LowY, HighX, HighY, intVar)
        End If
    End Sub

    Private Sub SetLosses()
        ' Same parsing and -1 skip rule as SetFuel, applied to the losses field.
        Dim intVar As Integer = -1
        If IsNumeric(txtLosses.Text) Then
            intVar = CInt(txtLosses.Text)
        End If
        If intVar <> -1 Then
            fclsMain.SetLossesSelArea(LowX, LowY, HighX, HighY, intVar)
        End If
    End Sub

    Private Sub SetLastRepair()
        ' Same parsing and -1 skip rule as SetFuel, applied to the last repair field.
        Dim intVar As Integer = -1
        If IsNumeric(txtLastRepair.Text) Then
            intVar = CInt(txtLastRepair.Text)
        End If
        If intVar <> -1 Then
            fclsMain.SetLastRepairSelArea(LowX, LowY, HighX, HighY, intVar)
        End If
    End Sub

End Class
End Namespace
