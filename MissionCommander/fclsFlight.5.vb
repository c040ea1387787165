' Shows the current flight on this form by filling a loadout grid, a roster bit string, a callsign
' list and a formation list from the data in m_thisFlight, fclsMain and L. FillLoadout turns each
' loadout's sixteen weapon count and weapon ID pairs into text such as "4x " followed by the
' weapon name, one grid column per hardpoint. It colours a cell red when GetHptMax returns 0 for
' that hardpoint and weapon name. Each fill method clears its control before adding to it, so any
' of them can be called again without piling up duplicate rows or items. The methods share no
' state except m_thisFlight and the form's controls, so they can run in any order.
Option Strict On
Option Explicit On

Imports BMSUtils

Namespace MissionCommander
Partial Public Class fclsFlight
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one grid row per aircraft when the flight has a single loadout, or one row per stored
    ''' loadout otherwise. Column 0 holds the row number from 1, and columns 1 to 16 hold hardpoints
    ''' 0 to 15. The weapon text and the GetHptMax check come from fclsMain.GetWpnName, so a weapon
    ''' ID whose name GetHptMax rejects for that hardpoint shows in red.
    ''' </summary>
    Private Sub FillLoadout()
        'Let's start with loading the loadout, since it's such a mess
        'Count the existing loadouts of this flight

        Dim Slot01 As String = ""
        Dim Slot02 As String = ""
        Dim Slot03 As String = ""
        Dim Slot04 As String = ""
        Dim Slot05 As String = ""

        Dim Slot06 As String = ""
        Dim Slot07 As String = ""
        Dim Slot08 As String = ""
        Dim Slot09 As String = ""
        Dim Slot10 As String = ""

        Dim Slot11 As String = ""
        Dim Slot12 As String = ""
        Dim Slot13 As String = ""
        Dim Slot14 As String = ""
        Dim Slot15 As String = ""

        Dim Slot16 As String = ""

        dgvLoadout.Rows.Clear()

        ' One flag per hardpoint, set when GetHptMax returns 0 for that hardpoint and weapon.
        ' These start False, which is why the single loadout branch never resets them.
        Dim SymbolError01 As Boolean
        Dim SymbolError02 As Boolean
        Dim SymbolError03 As Boolean
        Dim SymbolError04 As Boolean
        Dim SymbolError05 As Boolean
        Dim SymbolError06 As Boolean
        Dim SymbolError07 As Boolean
        Dim SymbolError08 As Boolean
        Dim SymbolError09 As Boolean
        Dim SymbolError10 As Boolean
        Dim SymbolError11 As Boolean
        Dim SymbolError12 As Boolean
        Dim SymbolError13 As Boolean
        Dim SymbolError14 As Boolean
        Dim SymbolError15 As Boolean
        Dim SymbolError16 As Boolean

        ' With exactly one loadout, every aircraft carries the same stores. The slot texts are
        ' built once from loadout(0) and copied into GetNrOfAc() rows. Any other count, including
        ' 0, takes the Else branch.
        If m_thisFlight.loadouts = 1 Then
            'Single loadout for all
            If m_thisFlight.loadout(0).WeaponCount(0) <> 0 Then
                ' The count and name are joined as text, so a count of 2 gives "2x " followed by
                ' the weapon name. A count of 0 leaves the slot empty and skips the GetHptMax
                ' check.
                Slot01 = CStr(m_thisFlight.loadout(0).WeaponCount(0)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(0))
                SymbolError01 = False
                ' The weapon is checked by name, not by ID, against hardpoint index 0. A return of
                ' 0 marks the cell for red.
                If GetHptMax(0, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(0))) = 0 Then SymbolError01 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(1) <> 0 Then
                Slot02 = CStr(m_thisFlight.loadout(0).WeaponCount(1)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(1))
                SymbolError02 = False
                If GetHptMax(1, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(1))) = 0 Then SymbolError02 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(2) <> 0 Then
                Slot03 = CStr(m_thisFlight.loadout(0).WeaponCount(2)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(2))
                SymbolError03 = False
                If GetHptMax(2, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(2))) = 0 Then SymbolError03 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(3) <> 0 Then
                Slot04 = CStr(m_thisFlight.loadout(0).WeaponCount(3)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(3))
                SymbolError04 = False
                If GetHptMax(3, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(3))) = 0 Then SymbolError04 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(4) <> 0 Then
                Slot05 = CStr(m_thisFlight.loadout(0).WeaponCount(4)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(4))
                SymbolError05 = False
                If GetHptMax(4, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(4))) = 0 Then SymbolError05 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(5) <> 0 Then
                Slot06 = CStr(m_thisFlight.loadout(0).WeaponCount(5)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(5))
                SymbolError06 = False
                If GetHptMax(5, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(5))) = 0 Then SymbolError06 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(6) <> 0 Then
                Slot07 = CStr(m_thisFlight.loadout(0).WeaponCount(6)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(6))
                SymbolError07 = False
                If GetHptMax(6, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(6))) = 0 Then SymbolError07 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(7) <> 0 Then
                Slot08 = CStr(m_thisFlight.loadout(0).WeaponCount(7)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(7))
                SymbolError08 = False
                If GetHptMax(7, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(7))) = 0 Then SymbolError08 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(8) <> 0 Then
                Slot09 = CStr(m_thisFlight.loadout(0).WeaponCount(8)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(8))
                SymbolError09 = False
                If GetHptMax(8, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(8))) = 0 Then SymbolError09 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(9) <> 0 Then
                Slot10 = CStr(m_thisFlight.loadout(0).WeaponCount(9)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(9))
                SymbolError10 = False
                If GetHptMax(9, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(9))) = 0 Then SymbolError10 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(10) <> 0 Then
                Slot11 = CStr(m_thisFlight.loadout(0).WeaponCount(10)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(10))
                SymbolError11 = False
                If GetHptMax(10, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(10))) = 0 Then SymbolError11 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(11) <> 0 Then
                Slot12 = CStr(m_thisFlight.loadout(0).WeaponCount(11)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(11))
                SymbolError12 = False
                If GetHptMax(11, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(11))) = 0 Then SymbolError12 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(12) <> 0 Then
                Slot13 = CStr(m_thisFlight.loadout(0).WeaponCount(12)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(12))
                SymbolError13 = False
                If GetHptMax(12, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(12))) = 0 Then SymbolError13 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(13) <> 0 Then
                Slot14 = CStr(m_thisFlight.loadout(0).WeaponCount(13)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(13))
                SymbolError14 = False
                If GetHptMax(13, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(13))) = 0 Then SymbolError14 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(14) <> 0 Then
                Slot15 = CStr(m_thisFlight.loadout(0).WeaponCount(14)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(14))
                SymbolError15 = False
                If GetHptMax(14, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(14))) = 0 Then SymbolError15 = True
            End If
            If m_thisFlight.loadout(0).WeaponCount(15) <> 0 Then
                Slot16 = CStr(m_thisFlight.loadout(0).WeaponCount(15)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(15))
                SymbolError16 = False
                If GetHptMax(15, fclsMain.GetWpnName(m_thisFlight.loadout(0).WeaponID(15))) = 0 Then SymbolError16 = True
            End If

            ' Every aircraft gets an identical row, so the red cells repeat down each row. If
            ' GetNrOfAc() returns 0, no rows are added.
            For I = 0 To GetNrOfAc() - 1
                ' The arguments fill columns in order: the number I + 1, then Slot01 to Slot16.
                dgvLoadout.Rows.Add(I + 1, Slot01, Slot02, Slot03, Slot04, Slot05, Slot06, Slot07, Slot08, Slot09, Slot10, Slot11, Slot12, Slot13, Slot14, Slot15, Slot16)
                ' Item takes column first, then row, so the flag for hardpoint 0 colours column 1
                ' of row I. Moving CurrentCell to the cell before styling it leaves the selection
                ' on the last red cell, until the reset at the end of the method.
                If SymbolError01 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(1, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError02 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(2, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError03 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(3, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError04 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(4, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError05 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(5, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError06 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(6, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError07 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(7, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError08 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(8, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError09 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(9, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError10 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(10, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError11 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(11, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError12 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(12, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError13 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(13, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError14 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(14, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError15 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(15, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError16 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(16, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
            Next
        Else
            ' Each stored loadout becomes its own row, numbered I + 1. The row count here follows
            ' loadouts, not GetNrOfAc(). When loadouts is 0 the loop does not run and the grid
            ' stays empty.
            For I = 0 To m_thisFlight.loadouts - 1
                ' The slot texts are reset on every pass. Without this, a hardpoint that is empty
                ' in this loadout would still show the previous loadout's weapon.
                Slot01 = ""
                Slot02 = ""
                Slot03 = ""
                Slot04 = ""
                Slot05 = ""
                Slot06 = ""
                Slot07 = ""
                Slot08 = ""
                Slot09 = ""
                Slot10 = ""
                Slot11 = ""
                Slot12 = ""
                Slot13 = ""
                Slot14 = ""
                Slot15 = ""
                Slot16 = ""
                ' The flags are reset for the same reason, so a red cell from one loadout does not
                ' carry over to the next row.
                SymbolError01 = False
                SymbolError02 = False
                SymbolError03 = False
                SymbolError04 = False
                SymbolError05 = False
                SymbolError06 = False
                SymbolError07 = False
                SymbolError08 = False
                SymbolError09 = False
                SymbolError10 = False
                SymbolError11 = False
                SymbolError12 = False
                SymbolError13 = False
                SymbolError14 = False
                SymbolError15 = False
                SymbolError16 = False

                ' Same rule as the single loadout branch, but the data is read from loadout(I).
                ' For example, WeaponCount(3) = 4 in loadout 1 puts "4x " plus the name in column
                ' 4 of the second row.
                If m_thisFlight.loadout(I).WeaponCount(0) <> 0 Then
                    Slot01 = CStr(m_thisFlight.loadout(I).WeaponCount(0)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(0))
                    SymbolError01 = False
                    If GetHptMax(0, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(0))) = 0 Then SymbolError01 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(1) <> 0 Then
                    Slot02 = CStr(m_thisFlight.loadout(I).WeaponCount(1)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(1))
                    SymbolError02 = False
                    If GetHptMax(1, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(1))) = 0 Then SymbolError02 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(2) <> 0 Then
                    Slot03 = CStr(m_thisFlight.loadout(I).WeaponCount(2)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(2))
                    SymbolError03 = False
                    If GetHptMax(2, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(2))) = 0 Then SymbolError03 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(3) <> 0 Then
                    Slot04 = CStr(m_thisFlight.loadout(I).WeaponCount(3)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(3))
                    SymbolError04 = False
                    If GetHptMax(3, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(3))) = 0 Then SymbolError04 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(4) <> 0 Then
                    Slot05 = CStr(m_thisFlight.loadout(I).WeaponCount(4)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(4))
                    SymbolError05 = False
                    If GetHptMax(4, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(4))) = 0 Then SymbolError05 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(5) <> 0 Then
                    Slot06 = CStr(m_thisFlight.loadout(I).WeaponCount(5)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(5))
                    SymbolError06 = False
                    If GetHptMax(5, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(5))) = 0 Then SymbolError06 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(6) <> 0 Then
                    Slot07 = CStr(m_thisFlight.loadout(I).WeaponCount(6)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(6))
                    SymbolError07 = False
                    If GetHptMax(6, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(6))) = 0 Then SymbolError07 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(7) <> 0 Then
                    Slot08 = CStr(m_thisFlight.loadout(I).WeaponCount(7)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(7))
                    SymbolError08 = False
                    If GetHptMax(7, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(7))) = 0 Then SymbolError08 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(8) <> 0 Then
                    Slot09 = CStr(m_thisFlight.loadout(I).WeaponCount(8)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(8))
                    SymbolError09 = False
                    If GetHptMax(8, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(8))) = 0 Then SymbolError09 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(9) <> 0 Then
                    Slot10 = CStr(m_thisFlight.loadout(I).WeaponCount(9)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(9))
                    SymbolError10 = False
                    If GetHptMax(9, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(9))) = 0 Then SymbolError10 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(10) <> 0 Then
                    Slot11 = CStr(m_thisFlight.loadout(I).WeaponCount(10)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(10))
                    SymbolError11 = False
                    If GetHptMax(10, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(10))) = 0 Then SymbolError11 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(11) <> 0 Then
                    Slot12 = CStr(m_thisFlight.loadout(I).WeaponCount(11)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(11))
                    SymbolError12 = False
                    If GetHptMax(11, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(11))) = 0 Then SymbolError12 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(12) <> 0 Then
                    Slot13 = CStr(m_thisFlight.loadout(I).WeaponCount(12)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(12))
                    SymbolError13 = False
                    If GetHptMax(12, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(12))) = 0 Then SymbolError13 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(13) <> 0 Then
                    Slot14 = CStr(m_thisFlight.loadout(I).WeaponCount(13)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(13))
                    SymbolError14 = False
                    If GetHptMax(13, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(13))) = 0 Then SymbolError14 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(14) <> 0 Then
                    Slot15 = CStr(m_thisFlight.loadout(I).WeaponCount(14)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(14))
                    SymbolError15 = False
                    If GetHptMax(14, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(14))) = 0 Then SymbolError15 = True
                End If
                If m_thisFlight.loadout(I).WeaponCount(15) <> 0 Then
                    Slot16 = CStr(m_thisFlight.loadout(I).WeaponCount(15)) & "x " & fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(15))
                    SymbolError16 = False
                    If GetHptMax(15, fclsMain.GetWpnName(m_thisFlight.loadout(I).WeaponID(15))) = 0 Then SymbolError16 = True
                End If

                dgvLoadout.Rows.Add(I + 1, Slot01, Slot02, Slot03, Slot04, Slot05, Slot06, Slot07, Slot08, Slot09, Slot10, Slot11, Slot12, Slot13, Slot14, Slot15, Slot16)

                ' Colours the cells of this row only. The column number is the hardpoint index
                ' plus 1, because column 0 holds the row number.
                If SymbolError01 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(1, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If

                If SymbolError02 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(2, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError03 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(3, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError04 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(4, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError05 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(5, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError06 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(6, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError07 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(7, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError08 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(8, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError09 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(9, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError10 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(10, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError11 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(11, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError12 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(12, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError13 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(13, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError14 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(14, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError15 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(15, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
                If SymbolError16 = True Then
                    dgvLoadout.CurrentCell = dgvLoadout.Item(16, I)
                    dgvLoadout.CurrentCell.Style.BackColor = Color.Red
                End If
            Next
        End If

        ' Puts the selection back on the first cell after the colouring moved it around. When the
        ' grid has no rows, Item(0, 0) throws, and the empty Catch lets the method finish anyway.
        Try
            dgvLoadout.CurrentCell = dgvLoadout.Item(0, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns the roster integer into a text of 32 binary digits. The digits start from the lowest
    ''' bit and are split into groups of four by commas.
    ''' </summary>
    Private Sub FillRoster()
        Dim RosterNumber As Integer = m_thisFlight.roster
        ' BitArray is built from a one element Int32 array, which gives exactly 32 bits. Index 0
        ' is the least significant bit of RosterNumber.
        Dim RosterMask(0) As Integer
        RosterMask(0) = RosterNumber
        Dim RosterBits As Collections.BitArray = New Collections.BitArray(RosterMask)
        Dim RosterString As String = ""

        ' count runs one ahead of k, so a comma is added before bits 4, 8, 12 and so on up to 28.
        ' That makes seven commas between eight groups.
        Dim count As Integer = 0
        For k = 0 To RosterBits.Length - 1
            count += 1
            ' For example, a roster of 5 has bits 0 and 2 set. It yields
            ' "1010,0000,0000,0000,0000,0000,0000,0000", with the lowest bit written first.
            If count = 5 Or count = 9 Or count = 13 Or count = 17 Or count = 21 Or count = 25 Or count = 29 Then RosterString += ","
            ' Each bit appends one character, so the result always has 32 digits plus 7 commas,
            ' whatever the roster value, including 0 and negative values.
            If RosterBits(k) Then
                RosterString += "1"
            Else
                RosterString += "0"
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lists every name from fclsMain.CallsignTable in the callsign box. Duplicate names in the
    ''' table appear more than once. An empty table leaves the box empty.
    ''' </summary>
    Private Sub FillCallsign()
        ' Clearing first lets this run again, for example when the form is refilled, without
        ' doubling the list.
        cboCallsign.Items.Clear()
        For i = 0 To fclsMain.CallsignTable.Length - 1
            cboCallsign.Items.Add(fclsMain.CallsignTable(i).Name)
        Next
        ' Setting Sorted after the items are added makes the ComboBox sort the existing items
        ' alphabetically. Any code that reads items by index must therefore not assume table
        ' order.
        cboCallsign.Sorted = True
    End Sub

    ''' <summary>
    ''' Fills the formation box with a blank choice followed by the strings from L.FormationString
    ''' for indices 0 to 7.
    ''' </summary>
    Private Sub FillFormation()
        Dim i As Integer = 0

        cboFormations.Items.Clear()
        ' The blank entry comes first and still sorts to the top, because an empty string sorts
        ' before any text.
        cboFormations.Items.Add("")
        ' The test runs after each add, so the loop adds exactly eight entries for i = 0 to 7 and
        ' stops once i reaches 8.
        Do
            cboFormations.Items.Add(L.FormationString(i))
            i += 1
        Loop Until i = 8

        ' As with the callsigns, sorting reorders the list, so an item's index in the box need not
        ' match the index passed to L.FormationString.
        cboFormations.Sorted = True
    End Sub
End Class
End Namespace
