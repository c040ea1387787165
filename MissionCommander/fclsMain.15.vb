' Builds the column layout of the mission data grid. SetMissionDataGrid empties dgvMissionData,
' creates 75 columns in one step, then names and sizes them in order through a single running
' index, so each column's position depends on every block before it. Two separate checks against
' MinorPart and Build decide whether six holding and FLOT/threat columns are inserted after the
' separation time, and which label the flag 16 column shows. After the scalar mission, loiter,
' planning and formation settings come a Flags column and then one column per numbered flag, 0 to
' 30. Positions shift with the first check, but the Name values set here do not.
Option Explicit On
Option Strict On

Namespace MissionCommander
Partial Public Class fclsMain

    Private rnd As Random

    ''' <summary>
    ''' Lays out only the columns of dgvMissionData and adds no rows or values; calling it again
    ''' throws away the existing columns before rebuilding them.
    ''' </summary>
    Private Sub SetMissionDataGrid()

        ' m is the running column index. Each block raises it before writing, so adding or
        ' removing a block moves every later column, and m must stay below the 75 allocated by
        ' ColumnCount or .Columns(m) throws ArgumentOutOfRangeException.
        Dim m As Integer

        'set up our mission data grid
        With dgvMissionData
            ' Clearing first means the ColumnCount below starts from an empty collection, so no
            ' earlier name, width or frozen state survives a rebuild.
            .Columns.Clear()
            ' On the emptied grid this creates 75 plain text-box columns at once, and the blocks
            ' below only set their properties. With the version block included, indexes run
            ' exactly 0 to 74. Without it they stop at 68, and columns 69 to 74 keep their default
            ' names and headers.
            .ColumnCount = 75

            ' Indexes start at 0, matching the zero-based Columns collection, so Id is column 0
            ' and Notes column 1.
            m = 0
            ' Each block sets Name, which string lookups into the grid use, HeaderText for display
            ' and Width in pixels.
            .Columns(m).Name = "Id"
            .Columns(m).HeaderText = "Id"
            .Columns(m).Width = 26
            .Columns(m).ToolTipText = ""

            m += 1
            .Columns(m).Name = "Notes"
            .Columns(m).HeaderText = "Notes"
            .Columns(m).Width = 120
            .Columns(m).ToolTipText = ""

            m += 1
            .Columns(m).Name = "MisType"
            .Columns(m).HeaderText = "Mis Type" 'missionType
            .Columns(m).Width = 34
            .Columns(m).ToolTipText = "Mission Type"
            ' In a DataGridView, freezing a column also freezes every column to its left, so Id,
            ' Notes and MisType stay in view while the user scrolls sideways through the rest.
            .Columns(m).Frozen = True

            m += 1
            .Columns(m).Name = "TgtType"
            .Columns(m).HeaderText = "Tgt Type" 'targetType
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Target type"

            m += 1
            .Columns(m).Name = "MisRole"
            .Columns(m).HeaderText = "Mis Role" 'primaryTargetRole
            .Columns(m).Width = 120
            .Columns(m).ToolTipText = "Primary skill to look for"

            m += 1
            .Columns(m).Name = "MisProfile"
            .Columns(m).HeaderText = "Mis Profile" 'missionProfile
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Allowable mission profiles"

            m += 1
            .Columns(m).Name = "tgtProfile"
            .Columns(m).HeaderText = "TGT Profile" 'TargetProfile
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Type of target profile"

            m += 1
            .Columns(m).Name = "TgtDesc" 'targetDescription
            .Columns(m).HeaderText = "Tgt Desc"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "When to use our target action (target area/whole mission/etc)"

            m += 1
            .Columns(m).Name = "RouteWPType" 'RouteWaypointType
            .Columns(m).HeaderText = "Route WP Type"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Waypoint type along route"

            m += 1
            .Columns(m).Name = "TgtWPType" 'targetWaypointType
            .Columns(m).HeaderText = "Tgt WP Type"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "What to do at target location"

            m += 1
            .Columns(m).Name = "TgtMinAlt" 'targetAltitude
            .Columns(m).HeaderText = "Tgt Min Alt"
            .Columns(m).Width = 38
            ' Altitudes are in hundreds of feet, as the tooltip says, so an entry of 250 reads as
            ' 25,000 feet; the same unit holds for the next three altitude columns.
            .Columns(m).ToolTipText = "Minimum alt at target (in hundreds of feet)"

            m += 1
            .Columns(m).Name = "TgtMaxAlt"
            .Columns(m).HeaderText = "Tgt Max Alt"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Maximum alt at target (in hundreds of feet)"

            m += 1
            .Columns(m).Name = "MisAltLow"
            .Columns(m).HeaderText = "Mis Alt Low"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Suggested mission altitude (in hundreds of feet) if on a low profile mission"

            m += 1
            .Columns(m).Name = "MisAltHigh"
            .Columns(m).HeaderText = "Mis Alt High"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Suggested mission altitude (in hundreds of feet) if on a high profile mission"

            m += 1
            .Columns(m).Name = "SeparationTime"
            .Columns(m).HeaderText = "Sep Time"
            .Columns(m).Width = 38
            ' This value is in seconds, while the loiter and planning columns further on are in
            ' minutes.
            .Columns(m).ToolTipText = "Seperation from main flight, in seconds"

            ' Both comparisons must hold on their own, and And evaluates both sides. For example,
            ' MinorPart 36 with Build 21300 adds the six columns, while MinorPart 40 with Build
            ' 21000 does not. When the block runs, its columns take indexes 15 to 20 and push
            ' LoiterTime from index 15 to 21.
            If MinorPart >= 36 And Build >= 21278 Then
                m += 1
                .Columns(m).Name = "HoldingTime"
                .Columns(m).HeaderText = "Hold Time"
                .Columns(m).Width = 38
                .Columns(m).ToolTipText = "Time for Holding"

                m += 1
                .Columns(m).Name = "HoldingDist"
                .Columns(m).HeaderText = "Hold Dist"
                .Columns(m).Width = 38
                .Columns(m).ToolTipText = "Dist for Holding"

                m += 1
                .Columns(m).Name = "MinDistToFlot"
                .Columns(m).HeaderText = "Min Dist Flot"
                .Columns(m).Width = 38
                .Columns(m).ToolTipText = "Minimum Distance to the FLOT"

                m += 1
                .Columns(m).Name = "MaxDistToFlot"
                .Columns(m).HeaderText = "Max Dist Flot"
                .Columns(m).Width = 38
                .Columns(m).ToolTipText = "Maximum Distance to the FLOT"

                m += 1
                .Columns(m).Name = "MaxAirThreat"
                .Columns(m).HeaderText = "Max Air Threat"
                ' The two threat columns are drawn slightly wider, at 42, than the four holding
                ' and FLOT columns before them.
                .Columns(m).Width = 42
                .Columns(m).ToolTipText = "Maximum Air Threat"

                m += 1
                .Columns(m).Name = "MaxGndThreat"
                .Columns(m).HeaderText = "Max Gnd Threat"
                .Columns(m).Width = 42
                .Columns(m).ToolTipText = "Maximum Ground Threat"
            End If

            ' The loiter group starts here, at index 21 or 15 depending on the check above. It is
            ' seven columns, from LoiterTime to loiterTimeEscortFlight.
            m += 1
            .Columns(m).Name = "LoiterTime"
            .Columns(m).HeaderText = "Loiter Time"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Loiter time in minutes"

            m += 1
            .Columns(m).Name = "loiterTimeMinimum"
            .Columns(m).HeaderText = "Loiter Time min"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Minimum Loiter time in minutes"

            m += 1
            .Columns(m).Name = "loiterDistance"
            .Columns(m).HeaderText = "Loiter Dist"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Loiter Distance"

            m += 1
            .Columns(m).Name = "loiterDirection"
            .Columns(m).HeaderText = "Loiter Direction"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Loiter Direction"

            m += 1
            .Columns(m).Name = "loiterOffset"
            .Columns(m).HeaderText = "Loiter Offset"
            .Columns(m).Width = 40
            .Columns(m).ToolTipText = "Loiter Offset"

            m += 1
            .Columns(m).Name = "loiterTrackDist"
            .Columns(m).HeaderText = "Loiter Track Dist"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Loiter Track Distance"


            m += 1
            .Columns(m).Name = "loiterTimeEscortFlight"
            .Columns(m).HeaderText = "Loiter Time Esc Flight"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Loiter Time Escort Flight"

            m += 1
            ' MisStrength follows the loiter group at index 28 in the full layout, or 22 without
            ' the holding columns.
            .Columns(m).Name = "MisStrength"
            .Columns(m).HeaderText = "Strength"
            .Columns(m).Width = 52
            .Columns(m).ToolTipText = "Aircraft strength typically assigned"

            m += 1
            .Columns(m).Name = "MinPlanTime"
            .Columns(m).HeaderText = "Min Plan Time"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Minimum # of minutes in advance to consider a planned mission"

            m += 1
            .Columns(m).Name = "MaxPlanTime"
            .Columns(m).HeaderText = "Max Plan Time"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Maximum # of minutes in advance to consider a planned mission"

            m += 1
            .Columns(m).Name = "EscortType"
            .Columns(m).HeaderText = "Esc Type"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "What sort of mission to build for an escort"

            m += 1
            .Columns(m).Name = "MinDistSimilar"
            .Columns(m).HeaderText = "Min Dist Similar"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Minimum distance between two similar missions"

            m += 1
            .Columns(m).Name = "MinTimeSimilar"
            .Columns(m).HeaderText = "Min Time Similar"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Minimum time between missions of similar types"

            m += 1
            ' Eight formation columns follow, in type/spacing pairs for four phases: pre-push,
            ' pre-target, post-target and post-split, each 60 wide.
            .Columns(m).Name = "formationTypePrePush"
            .Columns(m).HeaderText = "formation Type Pre-Push"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Type Pre-Push"

            m += 1
            .Columns(m).Name = "formationSpacingPrePush"
            .Columns(m).HeaderText = "formation Spacing Pre-Push"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Spacing Pre-Push"

            m += 1
            .Columns(m).Name = "formationTypePreTgt"
            .Columns(m).HeaderText = "formation Type Pre-TGT"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Type Pre-TGT"

            m += 1
            .Columns(m).Name = "formationSpacingPreTgt"
            .Columns(m).HeaderText = "formation Spacing Pre-TGT"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Spacing Pre-TGT"

            m += 1
            .Columns(m).Name = "formationTypePostTgt"
            .Columns(m).HeaderText = "formation Type Post-TGT"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Type Post-TGT"

            m += 1
            .Columns(m).Name = "formationSpacingPostTgt"
            .Columns(m).HeaderText = "formation Spacing Post-TGT"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Spacing Post-TGT"

            m += 1
            .Columns(m).Name = "formationTypePostSplit"
            .Columns(m).HeaderText = "formation Type Post-Split"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Type Post-Split"

            m += 1
            .Columns(m).Name = "formationSpacingPostSplit"
            .Columns(m).HeaderText = "formation Spacing Post-Split"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "formation Spacing Post-Split"

            m += 1
            ' The name keeps the spelling SpecialCapapilities, and any lookup by name has to use
            ' it exactly as written.
            .Columns(m).Name = "SpecialCapapilities"
            .Columns(m).HeaderText = "Special Cap"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Special capibilities required (stealth, navy, etc)"

            m += 1
            ' Flags sits at index 43 in the full layout, or 37 otherwise, directly before the
            ' numbered flag columns.
            .Columns(m).Name = "Flags"
            .Columns(m).HeaderText = "Flags"
            .Columns(m).Width = 80
            .Columns(m).ToolTipText = ""

            m += 1
            ' From here each column stands for one numbered flag, and the number leading its
            ' header text is that flag's ordinal, 0 to 30. Flag n is at column 44 + n in the full
            ' layout, so ReqAWACS is 44 and HelpRequest is 74; without the holding columns it is
            ' 38 + n.
            .Columns(m).Name = "ReqAWACS"
            .Columns(m).HeaderText = "0      Req AWACS"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Request AWACS"

            m += 1
            .Columns(m).Name = "ReqJSTAR"
            .Columns(m).HeaderText = "1      Req JSTAR"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Request JSTAR"

            m += 1
            .Columns(m).Name = "ReqECM"
            .Columns(m).HeaderText = "2     Req ECM"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Request ECM"

            m += 1
            .Columns(m).Name = "ReqBDA"
            .Columns(m).HeaderText = "3     Req BDA"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Request BDA"

            m += 1
            .Columns(m).Name = "ReqCaEsc"
            .Columns(m).HeaderText = "4      Req    Ca Esc"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Request CA Escort"

            m += 1
            .Columns(m).Name = "ReqSead"
            .Columns(m).HeaderText = "5      Req SEAD"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Request SEAD"

            m += 1
            .Columns(m).Name = "TriggerEnemyBarcap"
            .Columns(m).HeaderText = "6          Tri Enemy  BARCAP"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "Trigger Enemy BARCAP"

            m += 1
            .Columns(m).Name = "TriggerEnemySweep"
            .Columns(m).HeaderText = "7          Tri Enemy  SWEEP"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "Trigger Enemy SWEEP"

            m += 1
            .Columns(m).Name = "TriggerFriendlyOCA"
            .Columns(m).HeaderText = "8          Tri Frndly  OCA"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "Trigger Friendly OCA"

            m += 1
            .Columns(m).Name = "AddTanker"
            .Columns(m).HeaderText = "9      Add Tanker"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Add Tanker"

            m += 1
            .Columns(m).Name = "NeedTanker"
            .Columns(m).HeaderText = "10     Need Tanker"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Need Tanker"

            m += 1
            .Columns(m).Name = "ReqFac"
            .Columns(m).HeaderText = "11     Req FAC"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Request FAC"

            m += 1
            .Columns(m).Name = "AddEnemyIntercept"
            .Columns(m).HeaderText = "12           Add Enemy  Intcpt"
            .Columns(m).Width = 70
            .Columns(m).ToolTipText = "Add Enemy Intercept"

            m += 1
            .Columns(m).Name = "NoThreat"
            .Columns(m).HeaderText = "13     No Threat"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "No Threat"

            m += 1
            .Columns(m).Name = "AvoidThreat"
            .Columns(m).HeaderText = "14     Avoid Threat"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Avoid Threat"

            m += 1
            .Columns(m).Name = "HighThreat"
            .Columns(m).HeaderText = "15     High Threat"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "High Threat"

            m += 1
            ' This Name contains a space. Unlike the header and tooltip, it does not change with
            ' the version, so a lookup by name finds the flag 16 column either way.
            .Columns(m).Name = "Adjust Alt"
            .Columns(m).Width = 60
            ' A second, separate threshold, Build 21588 rather than 21278, chooses only the label
            ' on the same column. For example, MinorPart 36 with Build 21400 gets the holding
            ' columns but still shows "Immediate", while Build 21600 shows "Adjust Alt".
            If MinorPart >= 36 And Build >= 21588 Then
                .Columns(m).HeaderText = "16     Adjust Alt"
                .Columns(m).ToolTipText = "Adjust Alt"
            Else
                ' Older builds show this flag as Immediate, and the width of 60 set above applies
                ' to both labels.
                .Columns(m).HeaderText = "16     Immediate"
                .Columns(m).ToolTipText = "Immediate"
            End If

            m += 1
            .Columns(m).Name = "MatchSpeed"
            .Columns(m).HeaderText = "17     Match Speed"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Match Speed"

            m += 1
            .Columns(m).Name = "TargetOnly"
            .Columns(m).HeaderText = "18     Target Only"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Target Only"

            m += 1
            .Columns(m).Name = "NoBreakPt"
            .Columns(m).HeaderText = "19     No BreakPt"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "No Break Point"

            m += 1
            .Columns(m).Name = "DontCoord"
            .Columns(m).HeaderText = "20     Don't Coord"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Dont Coordinate"

            m += 1
            .Columns(m).Name = "DontUseHelis"
            .Columns(m).HeaderText = "21     Don't Use Helis"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "Dont Use Helicopters"

            m += 1
            .Columns(m).Name = "DontUseAc"
            .Columns(m).HeaderText = "22     Don't Use AC"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Dont Use Aircrafts"


            m += 1
            ' The header abbreviates the PATTERN8 name, and the tooltip marks the flag as NPC
            ' only.
            .Columns(m).Name = "PATTERN8"
            .Columns(m).HeaderText = "23     PTRN 8"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "NPC Only"

            m += 1
            .Columns(m).Name = "FudgeRange"
            .Columns(m).HeaderText = "24     Fudge Range"
            .Columns(m).Width = 44
            .Columns(m).ToolTipText = "Fudge Range"

            m += 1
            .Columns(m).Name = "ExpectDivert"
            .Columns(m).HeaderText = "25     Expect Divert"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Expect Divert"

            m += 1
            .Columns(m).Name = "AssignedTar"
            .Columns(m).HeaderText = "26     Ass Tar"
            .Columns(m).Width = 38
            .Columns(m).ToolTipText = "Assigned Target"

            m += 1
            .Columns(m).Name = "NoDistBonus"
            .Columns(m).HeaderText = "27     No Dist Bonus"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "No Dist Bonus"

            m += 1
            .Columns(m).Name = "NoTargetAbort"
            .Columns(m).HeaderText = "28     No Target Abort"
            .Columns(m).Width = 60
            .Columns(m).ToolTipText = "No Target Abort"

            m += 1
            .Columns(m).Name = "FlyAlways"
            .Columns(m).HeaderText = "29     Fly Always"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Fly Always"

            m += 1
            ' HelpRequest is flag 30 and the last column written. With the version block present
            ' it fills index 74, the final column that ColumnCount allocated.
            .Columns(m).Name = "HelpRequest"
            .Columns(m).HeaderText = "30     Help Request"
            .Columns(m).Width = 50
            .Columns(m).ToolTipText = "Help Request"


        End With
    End Sub

End Class
End Namespace
