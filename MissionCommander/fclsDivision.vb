' Shows the details of one division held in fclsMain's tables: it finds the DivisionTable row
' whose nid and owner match DivNr and Team, then shows its name, coordinates, element list and a
' vehicle total summed over its brigades and battalions. Double-clicking a grid row reads a
' "(number/creator)" pair from the row's text, resolves it to a brigade or battalion, opens that
' unit's modal dialog and refreshes the list afterwards. The caller must set DivNr and Team before
' the form loads, because Load resolves them into dNr, which GetVehCount then uses. Further
' helpers turn a unit's class subtype and its team's color into one of the icon bitmaps that
' fclsMain holds. With Option Strict Off, the Integer, Double and String conversions below happen
' implicitly.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Public Class fclsDivision
    ''' <summary>
    ''' The division number that GetDivNr compares with each row's nid, and that Load passes to
    ''' GetDivisionName for the title.
    ''' </summary>
    Public Property DivNr() As Integer
        Get
            Return m_DivNr
        End Get
        Set(value As Integer)
            m_DivNr = value
        End Set
    End Property
    Private m_DivNr As Integer


    ''' <summary>
    ''' The owner value that the matching DivisionTable row must also have; DivNr and Team together
    ''' select the row.
    ''' </summary>
    Public Property Team() As Integer
        Get
            Return m_Team
        End Get
        Set(value As Integer)
            m_Team = value
        End Set
    End Property
    Private m_Team As Integer

    ''' <summary>
    ''' Index of the matched row in fclsMain.DivisionTable, or -1 when no row matched; it is set
    ''' once in Load and read by GetVehCount.
    ''' </summary>
    Private dNr As Integer

    Private Sub fclsDivision_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        dNr = GetDivNr()

        ' With no matching row, the labels are cleared and the method returns before FillElements
        ' and GetVehCount, which both index DivisionTable with dNr and cannot take -1.
        If dNr = -1 Then
            lblDivisionName.Text = ""
            lblX.Text = "X: "
            lblY.Text = "Y: "
            Return
        End If

        ' The team part of the title comes from the matched row's owner, and the division part
        ' comes from m_DivNr.
        lblDivisionName.Text = fclsMain.GetTeamName(fclsMain.DivisionTable(dNr).owner) & " " & fclsMain.GetDivisionName(m_DivNr)
        lblX.Text = "X: " & fclsMain.DivisionTable(dNr).x
        lblY.Text = "Y: " & fclsMain.DivisionTable(dNr).y

        FillElements()

        ' The Integer total is turned into label text implicitly.
        lblVehValue.Text = GetVehCount()

    End Sub

    Private Sub fclsDivision_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Focus goes to Close first, so pressing Enter or Space closes the dialog right away.
        btnClose.Focus()
        ' The client area is sized to end a fixed margin past the Close button before the form is
        ' centred.
        Width = btnClose.Location.X + btnClose.Width + 40
        Height = btnClose.Location.Y + btnClose.Height + 45

        Dim MainLocation As New Point
        Dim DivLocation As New Point

        ' Dividing with "/" gives a Double, which is rounded back to Integer when it is stored.
        ' For example, a main form at X 100 with width 801 gives 100 + 400.5, which is stored as
        ' 500 by round-half-to-even.
        MainLocation.X = fclsMain.Location.X + (fclsMain.Width / 2)
        MainLocation.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        ' The top-left corner is moved back by half of this form's size, so the dialog's centre
        ' sits on the main form's centre.
        DivLocation.X = MainLocation.X - (Width / 2)
        DivLocation.Y = MainLocation.Y - (Height / 2)

        Location = New Point(DivLocation)

        ' The height is set again with a 60-pixel margin instead of 45. The centring above used
        ' the smaller height, so the taller form hangs 15 pixels lower than exact centre.
        Height = btnClose.Location.Y + btnClose.Height + 60
        Width = btnClose.Location.X + btnClose.Width + 40

    End Sub

    Private Function GetDivNr() As Integer
        ' -1 is returned when no row matches both DivNr and Team.
        Dim x As Integer = -1

        ' The loop has no early exit, so when several rows match, the last one wins.
        For i As Integer = 0 To fclsMain.DivisionTable.Length - 1
            If fclsMain.DivisionTable(i).nid = m_DivNr And fclsMain.DivisionTable(i).owner = m_Team Then
                x = i
            End If
        Next
        Return x
    End Function
    Private Sub dgvElements_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvElements.DoubleClick

        Dim x As String
        Dim StartPos As Integer
        Dim MidPos As Integer
        Dim BriVU As VU_ID
        Dim BriNrValue As Integer
        Dim CreatorValue As Integer
        Dim BriNr As Integer
        Dim BatNr As Integer

        ' Only the first selected row is used, because each parsing branch leaves the loop with
        ' Exit For.
        For i As Integer = 0 To dgvElements.Rows.Count - 1

            If dgvElements.Rows(i).Selected Then
                ' Column 2 is tried first. CurrentCell is moved there so the value can be read,
                ' which also shifts the grid's current cell.
                dgvElements.CurrentCell = dgvElements(2, i)

                x = dgvElements.CurrentCell.Value
                StartPos = x.IndexOf("(")

                If StartPos <> -1 Then

                    ' Mid is 1-based, so StartPos + 2 starts just after "(". For example, "Name
                    ' (123/45)" has "(" at index 5; Mid from 7 gives "123/45)", and after removing
                    ' ")" the slash is at 3, giving num_ 123 and creator_ 45.
                    x = Mid(x, StartPos + 2, x.Length)
                    x = x.Replace(")", "")
                    x = Trim(x)
                    MidPos = x.IndexOf("/")
                    BriNrValue = CInt(Mid(x, 1, MidPos))
                    CreatorValue = CInt(Mid(x, MidPos + 2, x.Length))
                    If Not IsNumeric(BriNrValue) Then Exit Sub
                    BriVU.num_ = BriNrValue
                    BriVU.creator_ = CreatorValue
                    Exit For

                End If

                ' When column 2 holds no "(", column 4 of the same row is parsed in the same way.
                dgvElements.CurrentCell = dgvElements(4, i)

                x = dgvElements.CurrentCell.Value
                StartPos = x.IndexOf("(")

                ' When neither column holds "(", the loop ends with BriVU still unset, and the
                ' lookups below run with it.
                If StartPos = -1 Then Exit For

                x = Mid(x, StartPos + 2, x.Length)
                x = x.Replace(")", "")
                x = Trim(x)
                MidPos = x.IndexOf("/")
                BriNrValue = CInt(Mid(x, 1, MidPos))
                CreatorValue = CInt(Mid(x, MidPos + 2, x.Length))
                If Not IsNumeric(BriNrValue) Then Exit Sub
                BriVU.num_ = BriNrValue
                BriVU.creator_ = CreatorValue
                Exit For

            End If

        Next

        ' The same identifier is checked against both brigades and battalions, and a brigade match
        ' takes precedence below.
        BriNr = fclsMain.GetBrigadeNr(BriVU)
        BatNr = fclsMain.GetBattalionNr(BriVU)

        ' The brigade dialog receives only BriNr, so it reads everything else itself.
        If BriNr <> -1 Then
            Dim fclsBrigade As New fclsBrigade
            fclsBrigade.BriNr = BriNr
            ' ShowDialog blocks until the child is closed. It is then disposed, and the grid is
            ' rebuilt so that edits made in the child appear.
            fclsBrigade.ShowDialog()
            fclsBrigade.Dispose()
            FillElements()
            Exit Sub
        End If

        If BatNr <> -1 Then
            Dim fclsBattalion As New fclsBattalion
            fclsBattalion.BatNr = BatNr
            ' The battalion dialog is given fclsMain's class, unit, vehicle, objective and brigade
            ' arrays through its properties before it is shown.
            fclsBattalion.classTableEntries = fclsMain.classTableEntries
            fclsBattalion.UnitDataEntries = fclsMain.UnitDataEntries
            fclsBattalion.VehicleDataEntries = fclsMain.VehicleDataEntries
            fclsBattalion.ObjectiveTable = fclsMain.ObjectiveTable
            fclsBattalion.BrigadeTable = fclsMain.BrigadeTable
            fclsBattalion.ShowDialog()
            fclsBattalion.Dispose()
            FillElements()
        End If

    End Sub


    ''' <summary>
    ''' The function name serves as the accumulator and starts at 0. A division with no elements, or
    ''' whose elements match nothing, therefore returns 0.
    ''' </summary>
    Private Function GetVehCount() As Integer

        Dim BriNr As Integer
        Dim BatNr As Integer

        ' dNr must already be a valid row. Load only reaches this call after the -1 case has
        ' returned.
        For i As Integer = 0 To fclsMain.DivisionTable(dNr).element.Length - 1

            BriNr = fclsMain.GetBrigadeNr(fclsMain.DivisionTable(dNr).element(i))
            BatNr = fclsMain.GetBattalionNr(fclsMain.DivisionTable(dNr).element(i))

            ' Each element is tested as a brigade first. If it is one, the BatNr just computed is
            ' ignored, and the brigade's own elements are resolved to battalions and tallied.
            If BriNr <> -1 Then

                ' For example, a brigade whose two battalions tally 4 and 6, plus a battalion
                ' attached directly to the division that tallies 3, gives a total of 13.
                For j As Integer = 0 To fclsMain.BrigadeTable(BriNr).element.Length - 1

                    BatNr = fclsMain.GetBattalionNr(fclsMain.BrigadeTable(BriNr).element(j))

                    If BatNr <> -1 Then

                        GetVehCount += fclsMain.GetBatVehTally(BatNr)

                    End If

                Next

            ElseIf BatNr <> -1 Then

                ' An element that is neither a brigade nor a battalion adds nothing.
                GetVehCount += fclsMain.GetBatVehTally(BatNr)

            End If

        Next

    End Function


    ''' <summary>
    ''' Returns classInfo_(VU_STYPE) of the battalion's class entry as the subtype that GetIcon uses, or -1
    ''' when the index test fails.
    ''' </summary>
    Private Function GetBatSubType(ByVal BatNr As Integer) As Integer

        ' -1 is left as the result whenever the index test below does not pass.
        Dim BatSubType As Integer = -1
        Dim X As Integer
        ' Subtracting ENTITY_TYPE_OFFSET turns the battalion's entityType into an index into
        ' classTableEntries.
        X = fclsMain.BattalionTable(BatNr).entityType - ENTITY_TYPE_OFFSET
        ' "Or" is not short-circuit in VB, so both comparisons are always evaluated.
        If X > 0 Or X < fclsMain.classTableEntries.Length Then
            BatSubType = fclsMain.classTableEntries(X).vuClassData.classInfo_(VU_STYPE)
        End If

        Return BatSubType

    End Function


    ''' <summary>
    ''' Works like GetBatSubType, but indexes BrigadeTable with a brigade index. It reads the same
    ''' VU_STYPE slot of the matching class entry and returns -1 when the index test does not pass.
    ''' </summary>
    Private Function GetBriSubType(ByVal BriNr As Integer) As Integer

        Dim BatSubType As Integer = -1
        Dim X As Integer

        X = fclsMain.BrigadeTable(BriNr).entityType - ENTITY_TYPE_OFFSET

        If X > 0 Or X < fclsMain.classTableEntries.Length Then

            BatSubType = fclsMain.classTableEntries(X).vuClassData.classInfo_(VU_STYPE)

        End If

        Return BatSubType

    End Function


    ''' <summary>
    ''' Chooses an icon family from SubType and a color variant from the owner's teamColor (0 to 7).
    ''' Owner is used directly as an index into TeamTable, so it must be a valid team index.
    ''' </summary>
    Private Function GetIcon(ByVal Owner As Integer, ByVal SubType As Integer) As Bitmap

        Dim Icon As Bitmap = Nothing

        ' The color comes from the team's table entry, not from Owner itself, so two owners that
        ' share a teamColor get the same bitmap.
        Dim teamColor As Integer = fclsMain.TeamTable(Owner).teamColor

        ' The subtype branches are not in numeric order; 6 comes before 5, and 12 comes before 10,
        ' 11, 14, 5 and 13.
        If SubType = 1 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconAirDefenceWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconAirDefenceGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconAirDefenceBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconAirDefenceBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconAirDefenceOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconAirDefenceYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconAirDefenceRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconAirDefenceGray
            End If
        ElseIf SubType = 2 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconAirMobileWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconAirMobileGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconAirMobileBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconAirMobileBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconAirMobileOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconAirMobileYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconAirMobileRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconAirMobileGray
            End If
        ElseIf SubType = 3 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconArmorWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconArmorGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconArmorBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconArmorBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconArmorOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconArmorYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconArmorRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconArmorGray
            End If
        ElseIf SubType = 4 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconArmorCavWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconArmorCavGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconArmorCavBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconArmorCavBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconArmorCavOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconArmorCavYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconArmorCavRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconArmorCavGray
            End If
        ElseIf SubType = 6 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconHqWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconHqGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconHqBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconHqBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconHqOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconHqYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconHqRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconHqGray
            End If
        ElseIf SubType = 7 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconInfantryWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconInfantryGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconInfantryBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconInfantryBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconInfantryOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconInfantryYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconInfantryRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconInfantryGray
            End If
        ElseIf SubType = 8 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconMechInfantryWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconMechInfantryGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconMechInfantryBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconMechInfantryBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconMechInfantryOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconMechInfantryYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconMechInfantryRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconMechInfantryGray
            End If
        ElseIf SubType = 9 Then
            ' Subtype 9 returns the same mechanised infantry bitmaps as subtype 8.
            If teamColor = 0 Then
                Icon = fclsMain.IconMechInfantryWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconMechInfantryGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconMechInfantryBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconMechInfantryBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconMechInfantryOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconMechInfantryYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconMechInfantryRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconMechInfantryGray
            End If
        ElseIf SubType = 12 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconMissileWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconMissileGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconMissileBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconMissileBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconMissileOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconMissileYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconMissileRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconMissileGray
            End If
        ElseIf SubType = 10 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconMultiRocketWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconMultiRocketGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconMultiRocketBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconMultiRocketBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconMultiRocketOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconMultiRocketYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconMultiRocketRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconMultiRocketGray
            End If
        ElseIf SubType = 11 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconSpArtWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconSpArtGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconSpArtBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconSpArtBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconSpArtOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconSpArtYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconSpArtRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconSpArtGray
            End If
        ElseIf SubType = 14 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconTowedArtWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconTowedArtGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconTowedArtBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconTowedArtBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconTowedArtOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconTowedArtYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconTowedArtRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconTowedArtGray
            End If
        ElseIf SubType = 5 Then
            If teamColor = 0 Then
                Icon = fclsMain.IconEngineerWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconEngineerGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconEngineerBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconEngineerBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconEngineerOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconEngineerYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconEngineerRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconEngineerGray
            End If
        ElseIf SubType = 13 Then
            ' Subtype 13 returns the same engineer bitmaps as subtype 5.
            If teamColor = 0 Then
                Icon = fclsMain.IconEngineerWhite
            ElseIf teamColor = 1 Then
                Icon = fclsMain.IconEngineerGreen
            ElseIf teamColor = 2 Then
                Icon = fclsMain.IconEngineerBlue
            ElseIf teamColor = 3 Then
                Icon = fclsMain.IconEngineerBrown
            ElseIf teamColor = 4 Then
                Icon = fclsMain.IconEngineerOrange
            ElseIf teamColor = 5 Then
                Icon = fclsMain.IconEngineerYellow
            ElseIf teamColor = 6 Then
                Icon = fclsMain.IconEngineerRed
            ElseIf teamColor = 7 Then
                Icon = fclsMain.IconEngineerGray
            End If
        End If

        ' Nothing is returned for any subtype not listed above, and for a teamColor outside 0 to
        ' 7, so callers must accept a missing icon.
        GetIcon = Icon

    End Function

End Class
End Namespace
