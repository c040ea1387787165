' Helper routines for the add-brigade form: they fill its controls from a brigade INI file and
' from the shared campaign tables on fclsMain, and they redraw the map preview. SetObjective turns
' the objective picked in cboObjectives into a kilometre position (m_X, m_Y) and, unless told
' otherwise, an owner country (m_Country). Draw reads m_X, m_Y and m_Country to filter objectives
' and place the marker. SetType, SetName and SetPosLabels store the chosen unit type, a free
' brigade number and the clicked map cell. The other helpers are small checks on class-table and
' unit-data entries.
Imports BMSUtils
Imports MissionCommander.Config
Imports MissionCommander.SharedFunctions
Imports SharedFunctions.Bms_Utilities

Namespace MissionCommander
Partial Public Class fclsAddBrigade
    Inherits Form

    ''' <summary>
    ''' Restores the form from a saved brigade INI file: the brigade type goes straight into
    ''' cboType, and each of the five Battalion sections goes into its own combo box.
    ''' </summary>
    Private Sub LoadBrigade(ByVal fName As String)
        Dim objINIFile As New clsIni
        Dim bat As String = ""
        ' INIRead's result is assigned to SelectedItem unchecked, so the combo keeps its old
        ' selection if the text is not one of its items.
        Dim Type As String = objINIFile.INIRead(fName, "Brigade", "Type")

        cboType.SelectedItem = Type

        bat = objINIFile.INIRead(fName, "Battalion1", "Type")

        ' An empty or missing Type key leaves the battalion combo untouched. A value is applied
        ' only if arrBatt contains it exactly, so unknown battalion types from the file are
        ' ignored.
        If bat <> "" Then
            For i As Integer = 0 To arrBatt.Length - 1
                ' Select Case with the single Case bat is an equality test: the branch runs only
                ' when arrBatt(i) equals the text read from the file.
                Select Case arrBatt(i)
                    Case bat
                        ' Any exception from setting the selection is swallowed, so one bad
                        ' battalion entry does not stop the others from loading.
                        Try
                            cboBat1.SelectedItem = bat
                        Catch ex As Exception

                        End Try
                        ' The first match is enough, so the scan ends there.
                        Exit For
                End Select
            Next
        End If

        ' Same pattern as Battalion1, for the second battalion slot.
        bat = objINIFile.INIRead(fName, "Battalion2", "Type")

        If bat <> "" Then
            For i As Integer = 0 To arrBatt.Length - 1
                Select Case arrBatt(i)
                    Case bat
                        Try
                            cboBat2.SelectedItem = bat
                        Catch ex As Exception

                        End Try
                        Exit For
                End Select
            Next
        End If

        ' Same pattern, for the third battalion slot.
        bat = objINIFile.INIRead(fName, "Battalion3", "Type")

        If bat <> "" Then
            For i As Integer = 0 To arrBatt.Length - 1
                Select Case arrBatt(i)
                    Case bat
                        Try
                            cboBat3.SelectedItem = bat
                        Catch ex As Exception

                        End Try
                        Exit For
                End Select
            Next
        End If

        ' Same pattern, for the fourth battalion slot.
        bat = objINIFile.INIRead(fName, "Battalion4", "Type")

        If bat <> "" Then
            For i As Integer = 0 To arrBatt.Length - 1
                Select Case arrBatt(i)
                    Case bat
                        Try
                            cboBat4.SelectedItem = bat
                        Catch ex As Exception

                        End Try
                        Exit For
                End Select
            Next
        End If

        ' Same pattern, for the fifth battalion slot.
        bat = objINIFile.INIRead(fName, "Battalion5", "Type")

        If bat <> "" Then
            For i As Integer = 0 To arrBatt.Length - 1
                Select Case arrBatt(i)
                    Case bat
                        Try
                            cboBat5.SelectedItem = bat
                        Catch ex As Exception

                        End Try
                        Exit For
                End Select
            Next
        End If

    End Sub

    ''' <summary>
    ''' Shows the flag of team OwnerNr in picFlag by mapping teamFlag values 0 to 16 onto the
    ''' matching FlagImage field of fclsMain. Any other value leaves the previous image in place.
    ''' </summary>
    Private Sub SetFlagPicture()
        Select Case fclsMain.TeamTable(OwnerNr).teamFlag
            Case 0
                picFlag.BackgroundImage = fclsMain.FlagImage0
            Case 1
                picFlag.BackgroundImage = fclsMain.FlagImage1
            Case 2
                picFlag.BackgroundImage = fclsMain.FlagImage2
            Case 3
                picFlag.BackgroundImage = fclsMain.FlagImage3
            Case 4
                picFlag.BackgroundImage = fclsMain.FlagImage4
            Case 5
                picFlag.BackgroundImage = fclsMain.FlagImage5
            Case 6
                picFlag.BackgroundImage = fclsMain.FlagImage6
            Case 7
                picFlag.BackgroundImage = fclsMain.FlagImage7
            Case 8
                picFlag.BackgroundImage = fclsMain.FlagImage8
            Case 9
                picFlag.BackgroundImage = fclsMain.FlagImage9
            Case 10
                picFlag.BackgroundImage = fclsMain.FlagImage10
            Case 11
                picFlag.BackgroundImage = fclsMain.FlagImage11
            Case 12
                picFlag.BackgroundImage = fclsMain.FlagImage12
            Case 13
                picFlag.BackgroundImage = fclsMain.FlagImage13
            Case 14
                picFlag.BackgroundImage = fclsMain.FlagImage14
            Case 15
                picFlag.BackgroundImage = fclsMain.FlagImage15
            Case 16
                picFlag.BackgroundImage = fclsMain.FlagImage16
        End Select
        ' Refresh forces an immediate repaint so the new background shows without waiting for the
        ' next paint message.
        picFlag.Refresh()

    End Sub

    ''' <summary>
    ''' Works out the brigade's position from the objective chosen in cboObjectives and, when
    ''' otherCountry is False, also takes over that objective's current owner as the brigade's
    ''' country.
    ''' </summary>
    Private Sub SetObjective(ByVal otherCountry As Boolean)
        Dim StrObjNr As String = ""
        Dim cboEntry As String = ""
        Dim ObjText As String = cboObjectives.Text
        Dim pos1 As Integer

        ' The objective number is the text inside the last parentheses. For "Name (123)"
        ' LastIndexOf gives 5, Mid starts at the 1-based position 7, giving "123)", and the next
        ' line strips the closing bracket to leave "123".
        pos1 = ObjText.LastIndexOf("(")

        cboEntry = Mid(ObjText, pos1 + 2, ObjText.Length)
        StrObjNr = Mid(cboEntry, 1, cboEntry.Length - 1)

        ' If the parsed text is not numeric, nothing changes: m_X, m_Y and the country keep their
        ' earlier values.
        If IsNumeric(StrObjNr) Then

            m_Objective.num_ = CUInt(StrObjNr)
            ' The lookup key is built with creator_ set to 0, so only the number part of the id
            ' identifies the objective.
            m_Objective.creator_ = 0

            ' GetObjNr returns -1 when no objective in ObjectiveTable has this id; that case is
            ' skipped below.
            objNr = fclsMain.GetObjNr(m_Objective)

            If objNr <> -1 Then

                ' With MinorPart 35 or more, Build 20434 or more and intFileVer 103 or more, the
                ' position comes from simPostion in feet and is divided by FEET_PER_KM. Otherwise
                ' the table's own x/y are used as they are. Either way m_X and m_Y are kilometres,
                ' which Draw doubles to get pixels.
                If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                    m_X = fclsMain.ObjectiveTable(objNr).simPostion.x / L.FEET_PER_KM
                    m_Y = fclsMain.ObjectiveTable(objNr).simPostion.y / L.FEET_PER_KM
                Else
                    m_X = fclsMain.ObjectiveTable(objNr).x
                    m_Y = fclsMain.ObjectiveTable(objNr).y
                End If

                lblLocX.Text = CStr(m_X)
                lblLocY.Text = CStr(m_Y)

                If Not otherCountry Then
                    ' The owner number is used directly as the combo index, so cboCountry's items
                    ' must be in country-number order.
                    m_Country = fclsMain.GetObjCurrentOwner(m_Objective)
                    cboCountry.SelectedIndex = m_Country
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Finds which unit-data entry matches the type text in cboType. Only entries whose class has
    ''' domain 3, class 6 and type 2 are compared, using the same FixName form that fills the combo.
    ''' </summary>
    Private Sub SetType()
        Dim TempEntry As String = ""

        Dim ClassDomain As Integer
        Dim ClassCountry As Integer
        Dim ClassClass As Integer
        Dim classType As Integer

        ' sucht nach symbol und setzt dann objekt

        For i As Integer = 0 To fclsMain.UnitDataEntries.Length - 1
            ' Index links each unit-data entry to its row in classTableEntries; its classInfo_
            ' bytes choose which entries take part.
            classType = fclsMain.UnitDataEntries(i).Index
            ClassDomain = fclsMain.classTableEntries(classType).vuClassData.classInfo_(VU_DOMAIN)
            ClassCountry = fclsMain.classTableEntries(classType).vuClassData.classInfo_(VU_CLASS)
            ClassClass = fclsMain.classTableEntries(classType).vuClassData.classInfo_(VU_TYPE)

            If ClassDomain = 3 And ClassCountry = 6 And ClassClass = 2 Then
                TempEntry = L.FixName(fclsMain.UnitDataEntries(i).Name)
                If cboType.Text = TempEntry Then
                    ' m_Type stores the position in UnitDataEntries, not the class-table index.
                    m_Type = CShort(i)
                    Exit Sub
                End If
            End If
        Next

        ' -1 marks that no matching brigade type was found, for example when cboType holds free
        ' text.
        m_Type = -1

    End Sub

    ''' <summary>
    ''' Proposes the next free brigade number for owner OwnerNr. If FreeBrigadeName returns more
    ''' than numName allows, the fixed value 1234 is used so that setting Value cannot throw.
    ''' </summary>
    Private Sub SetName()
        Dim IDNUM As Integer

        IDNUM = fclsMain.FreeBrigadeName(OwnerNr)
        If CDec(IDNUM) > numName.Maximum Then
            IDNUM = 1234
        End If
        numName.Value = IDNUM
    End Sub

    ''' <summary>
    ''' True when unit-data entry UnitNr is in service in the year set in numYearSelected, bounds
    ''' included. Start 1980, end 0 and year 2005 gives True, because an end of 0 is read as
    ''' open-ended (9999).
    ''' </summary>
    Private Function InTimeSlot(ByVal UnitNr As Integer) As Boolean
        Dim startT As UShort
        Dim endT As Integer

        InTimeSlot = False

        ' Indexes outside this range return False without reading the table.
        If UnitNr >= 0 And UnitNr <= fclsMain.UnitDataEntries.Length Then

            startT = fclsMain.UnitDataEntries(UnitNr).InServiceStart
            endT = fclsMain.UnitDataEntries(UnitNr).InServiceEnd

            If endT = 0 Then endT = 9999

            If startT <= numYearSelected.Value Then
                If endT >= numYearSelected.Value Then
                    InTimeSlot = True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' True when the class entry at CT has VU_STYPE equal to 1. CT is not range-checked here, so
    ''' callers must pass a valid class-table index.
    ''' </summary>
    Private Function UnitIsAD(ByVal CT As Integer) As Boolean
        UnitIsAD = False

        If fclsMain.classTableEntries(CT).vuClassData.classInfo_(VU_STYPE) = 1 Then
            UnitIsAD = True
        End If
    End Function

    ''' <summary>
    ''' Blanks the five date and five description labels, one pair per battalion slot.
    ''' </summary>
    Private Sub ClearLabels()
        lblDate1.Text = ""
        lblDate2.Text = ""
        lblDate3.Text = ""
        lblDate4.Text = ""
        lblDate5.Text = ""
        lblDescription1.Text = ""
        lblDescription2.Text = ""
        lblDescription3.Text = ""
        lblDescription4.Text = ""
        lblDescription5.Text = ""
    End Sub

    ''' <summary>
    ''' Pulls the number out of a combo entry of the form "Name (id)". "Airbase (123)" gives 123; a
    ''' missing or non-numeric value inside the brackets gives -1.
    ''' </summary>
    Private Function GetIDFromObj(ByVal Obj As String) As Integer
        Dim strObj As String = ""
        Dim pos1 As Integer

        pos1 = Obj.LastIndexOf("(")

        ' With no "(" pos1 is -1, so Mid starts at 1 and the whole text, minus its last character,
        ' is tested for a number.
        strObj = Mid(Obj, pos1 + 2, Obj.Length)

        Dim strV As String = Mid(strObj, 1, strObj.Length - 1)
        If IsNumeric(strV) Then
            GetIDFromObj = CInt(strV)
        Else
            GetIDFromObj = -1
        End If

    End Function

    ''' <summary>
    ''' Packs two flags into a value from 0 to 3, with Bit1 as the low bit and Bit2 as the high bit:
    ''' (True, False) gives 1 and (False, True) gives 2.
    ''' </summary>
    Private Function BitToInt(ByVal Bit1 As Boolean, ByVal Bit2 As Boolean)
        If Bit1 = False And Bit2 = False Then
            Return 0
        ElseIf Bit1 = True And Bit2 = False Then
            Return 1
        ElseIf Bit1 = False And Bit2 = True Then
            Return 2
        ElseIf Bit1 = True And Bit2 = True Then
            Return 3
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Converts an objective's position to pixel coordinates on a map of height mapHeight, at 2
    ''' pixels per kilometre.
    ''' </summary>
    Private Sub GetObjPixelPos(ByVal ob As Integer, ByVal mapHeight As Integer, ByRef px As Integer, ByRef py As Integer)
        Dim ox As Double
        Dim oy As Double
        ' Chooses between simPostion and the x/y fields with the same version test used in
        ' SetObjective.
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
            ox = fclsMain.ObjectiveTable(ob).simPostion.x / L.FEET_PER_KM
            oy = fclsMain.ObjectiveTable(ob).simPostion.y / L.FEET_PER_KM
        Else
            ox = fclsMain.ObjectiveTable(ob).x
            oy = fclsMain.ObjectiveTable(ob).y
        End If
        px = CInt(ox * 2)
        ' Image rows grow downward while map Y grows north, so Y is flipped: at height 2048, oy
        ' 300 km gives py 2048 - 600 = 1448, and ox 100 km gives px 200.
        py = CInt(mapHeight - (oy * 2))
    End Sub

    ''' <summary>
    ''' Rebuilds the map preview. It copies fclsMain.Map, overlays each objective type whose
    ''' checkbox is on and whose owner is allied with m_Country, marks the brigade position, and
    ''' passes the result to cntAddBrigadeMap along with the shared zoom and origin.
    ''' </summary>
    Private Sub Draw()
        ' updates map

        If fclsMain.Map Is Nothing Then
            Exit Sub
        End If

        ' blnHoldDraw lets callers make several control changes without redrawing after each one.
        If blnHoldDraw Then Exit Sub

        Dim TmpMap As Bitmap = Nothing

        Try
            ' copy original map
            TmpMap = DirectCast(fclsMain.Map.Clone(), Bitmap)
        Catch ex As Exception

        End Try

        ' The copy can fail, which the empty Catch hides, so a missing copy ends the redraw and
        ' the control keeps its previous image.
        If TmpMap Is Nothing Then Exit Sub

        Dim g As Graphics = Graphics.FromImage(TmpMap)

        ' calculates the factor of how many feet each pixel represents
        If fclsMain.CampH = 0.0 Then
            ' A CampH of 0 falls back to a fixed map height in feet. FeetPerPixel is stored on
            ' fclsMain, so this redraw also changes the value other code reads there.
            fclsMain.FeetPerPixel = 3358699.5 / fclsMain.picMapH
        Else
            fclsMain.FeetPerPixel = fclsMain.CampH / fclsMain.picMapH
        End If

        Dim FontSize As Integer = 10
        Dim NameFont As New Font("Microsoft Sans Serif", FontSize, FontStyle.Regular)

        Dim col As Integer
        Dim row As Integer
        Dim vtype As Integer
        Dim vdomain As Integer
        Dim vcountry As Integer
        Dim vClass As Integer
        Dim VStype As Integer
        Dim tmpCountry As Integer
        Dim strName As String
        Dim pb_posx As Integer ' pos in picbox
        Dim pb_posy As Integer ' pos in picbox

        fclsMain.TotalMapObjCount = 0
        For ob = 0 To fclsMain.ObjectiveTable.Length - 1

            ' entityType is stored offset by ENTITY_TYPE_OFFSET; after removing it, the value is a
            ' class-table index, and values outside the table are skipped.
            vtype = fclsMain.ObjectiveTable(ob).entityType - ENTITY_TYPE_OFFSET

            If vtype >= 0 And vtype < fclsMain.classTableEntries.Length Then

                vdomain = fclsMain.classTableEntries(vtype).vuClassData.classInfo_(VU_DOMAIN)
                vcountry = fclsMain.classTableEntries(vtype).vuClassData.classInfo_(VU_CLASS)
                vClass = fclsMain.classTableEntries(vtype).vuClassData.classInfo_(VU_TYPE)
                VStype = fclsMain.classTableEntries(vtype).vuClassData.classInfo_(VU_STYPE)

                ' Ownership is looked up for every objective, before any filter, because each
                ' category below needs it for the alliance check.
                tmpCountry = fclsMain.GetObjCurrentOwner(fclsMain.ObjectiveTable(ob).id)

                If vdomain = 3 And vcountry = 4 Then ' Static / Objective

                    ' Airports
                    If chbAirports.Checked Then
                        If vClass = 1 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                ' DrawObjective returns the bitmap to keep using, so TmpMap is
                                ' reassigned after every call. The names flag follows chbNames.
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Highway Strips
                    If chbHighwayStrips.Checked Then
                        If vClass = 2 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' F.A.C.
                    ' Static / Objective F.A.C.
                    If chbAirDefence.Checked Then
                        If vClass = 31 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If


                    ' Army Bases
                    If chbArmyBase.Checked Then
                        If vClass = 3 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Helo
                    If chbHarts.Checked Then
                        If vClass = 30 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Fort
                    If chbFortification.Checked Then
                        If vClass = 13 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Power Plant
                    If chbPowerPlant.Checked Then
                        If vClass = 20 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Nuclear Plant
                    If chbNuclearPlant.Checked Then
                        If vClass = 17 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Bridge
                    If chbBridge.Checked Then
                        If vClass = 6 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                ' Bridges and the maritime-patrol category share vClass 6 and are
                                ' told apart only by VStype 185, so each such objective shows
                                ' under exactly one of the two checkboxes.
                                If VStype <> 185 Then
                                    TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                                End If
                            End If
                        End If
                    End If

                    ' Static / Objective Bridge (Maritime Patrol)
                    If chbMaritimePatrol.Checked Then
                        If vClass = 6 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                If VStype = 185 Then
                                    TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                                End If
                            End If
                        End If
                    End If

                    ' Static / Objective Command CP
                    If chbCCC.Checked Then
                        If vClass = 9 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Radar Site
                    If chbRadar.Checked Then
                        If vClass = 21 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Radio Tower
                    If chbRadioTower.Checked Then
                        If vClass = 22 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Factory
                    If chbFactory.Checked Then
                        If vClass = 11 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Chemical Plant
                    If chbChemical.Checked Then
                        If vClass = 7 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Refinery Complex
                    If chbRefinery.Checked Then
                        If vClass = 25 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Depot
                    If chbDepot.Checked Then
                        If vClass = 10 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Port
                    If chbPort.Checked Then
                        If vClass = 19 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective City
                    If chbCity.Checked Then
                        If vClass = 8 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                            End If
                        End If
                    End If

                    ' Static / Objective Town
                    If chbTown.Checked Then
                        If vClass = 28 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))

                                ' Towns and villages also get their name written in white at the
                                ' objective's pixel position through g, on top of what
                                ' DrawObjective has drawn.
                                If chbNames.Checked Then
                                    strName = fclsMain.GetObjName(fclsMain.ObjectiveTable(ob).id)
                                    GetObjPixelPos(ob, TmpMap.Height, pb_posx, pb_posy)
                                    g.DrawString(strName, NameFont, Brushes.White, pb_posx, pb_posy)
                                End If
                            End If
                        End If
                    End If

                    ' Static / Objective Village
                    If chbVillage.Checked Then
                        If vClass = 29 Then
                            If fclsMain.IsAllied(m_Country, tmpCountry) Then
                                TmpMap = fclsMain.DrawObjective(TmpMap, ob, CBool(chbNames.CheckState))
                                If chbNames.Checked Then
                                    strName = fclsMain.GetObjName(fclsMain.ObjectiveTable(ob).id)
                                    GetObjPixelPos(ob, TmpMap.Height, pb_posx, pb_posy)
                                    g.DrawString(strName, NameFont, Brushes.White, pb_posx, pb_posy)
                                End If
                            End If
                        End If
                    End If


                End If

            End If

        Next ' von Objectives

        ' Draws Flight Rect on new Map
        col = m_X * 2
        ' The brigade marker uses the same 2 pixels per km and flipped Y as GetObjPixelPos: a
        ' 4-pixel black square with a 2-pixel blue square inside it, centred on m_X, m_Y.
        row = TmpMap.Height - (m_Y * 2)
        g.DrawRectangle(Pens.Black, col - 2, row - 2, 4, 4)
        g.DrawRectangle(Pens.Blue, col - 1, row - 1, 2, 2)

        ' A zoom below 1 is raised to 1 before it reaches the map control, and the raised value is
        ' written back to fclsMain.
        If fclsMain.MapZoom < 1 Then fclsMain.MapZoom = 1

        cntAddBrigadeMap.BackgroundImage = TmpMap
        cntAddBrigadeMap.ZoomLimit = fclsMain.ZoomLimit
        cntAddBrigadeMap.ZoomFactor = fclsMain.MapZoom
        cntAddBrigadeMap.DrawingBoard1.Origin = fclsMain.MapPoint

        TmpMap.Dispose()
        g.Dispose()

        GC.Collect()

    End Sub

    Private Sub CheckAllObjectives()
        ' Keeps the master checkbox in step: it is set only when all 21 category boxes are checked
        ' and cleared as soon as any one is not.
        If chbAirDefence.Checked And chbAirports.Checked And chbArmyBase.Checked And chbBridge.Checked And chbCCC.Checked And chbChemical.Checked And chbCity.Checked And chbDepot.Checked And chbFactory.Checked And chbFortification.Checked And chbHarts.Checked And chbHighwayStrips.Checked And chbMaritimePatrol.Checked And chbNuclearPlant.Checked And chbPort.Checked And chbPowerPlant.Checked And chbRadar.Checked And chbRadioTower.Checked And chbRefinery.Checked And chbTown.Checked And chbVillage.Checked Then
            chbAllObjectives.Checked = True
        Else
            chbAllObjectives.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Warns when the class at Ct has type 1 and subtype 5 in classInfo_. It only shows a message;
    ''' the battalion is not removed. Index 0 and indexes outside the table are ignored.
    ''' </summary>
    Private Sub CheckForEngineer(ByVal Ct As Integer)
        If Ct > 0 And Ct < fclsMain.classTableEntries.Length Then
            If fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE) = 1 And fclsMain.classTableEntries(Ct).vuClassData.classInfo_(VU_STYPE) = 5 Then
                MessageBox.Show("An Engineer battalion should not be included in a Brigade!", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' True for a unit that can neither move nor has a move type. The class entry's dataType leads
    ''' to the unit-data entry, whose MovementSpeed and MoveType must both be 0.
    ''' </summary>
    Private Function CheckForNoMove(ByVal CT As Integer) As Boolean
        Dim UnitNr As Integer
        Dim MvSpeed As Short
        Dim Mtyp As Integer

        CheckForNoMove = False

        If CT > 0 And CT < fclsMain.classTableEntries.Length Then
            UnitNr = fclsMain.classTableEntries(CT).dataType

            ' Index 0 is excluded as well as out-of-range values, so such entries count as movable
            ' (False).
            If UnitNr > 0 And UnitNr < fclsMain.UnitDataEntries.Length Then
                MvSpeed = fclsMain.UnitDataEntries(UnitNr).MovementSpeed
                Mtyp = fclsMain.UnitDataEntries(UnitNr).MoveType
                If MvSpeed = 0 And Mtyp = 0 Then CheckForNoMove = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Copies the cell picked on cntAddBrigadeMap into m_Pos and shows it as kilometres, feet and
    ''' N/E coordinates. It moves focus to the map when the position changed.
    ''' </summary>
    Private Sub SetPosLabels()

        Dim tmpXfeet As Integer
        Dim tmpYfeet As Integer
        Dim OldPosX As Integer
        Dim OldPosY As Integer

        ' save old values
        If IsNumeric(lblPosX.Text) Then
            ' The previous label values are kept so the position can be compared after updating.
            ' Non-numeric labels leave the old value at 0.
            OldPosX = CInt(lblPosX.Text)
        End If

        If IsNumeric(lblPosY.Text) Then
            OldPosY = CInt(lblPosY.Text)
        End If

        ' read current values
        m_Pos.X = cntAddBrigadeMap.IntX
        m_Pos.Y = cntAddBrigadeMap.IntY

        lblPosX.Text = CStr(m_Pos.X) ' final X/Y tb
        lblPosY.Text = CStr(m_Pos.Y)

        ' in feet: same as the vector output, feet = kmX * P.KM_TO_FT
        tmpXfeet = (m_Pos.X + 0.5F) * P.KM_TO_FT
        tmpYfeet = (m_Pos.Y + 0.5F) * P.KM_TO_FT

        lblFeet.Text = "X: " & CStr(tmpXfeet) & " / Y: " & CStr(tmpYfeet)

        Dim coords As String = ""

        ' FeetToCoordsBoth takes Y before X; the north and east parts are then split out of the
        ' one combined string.
        coords = objC.FeetToCoordsBoth(tmpYfeet, tmpXfeet)
        Dim N As String = objC.GetNorthDeg(coords)
        Dim E As String = objC.GetEastDeg(coords)

        lblCoordinates.Text = "N" & N & " / E" & E

        ' Focus moves to the map, with a cross cursor, only when the position actually changed and
        ' the map does not already have focus.
        If OldPosX <> m_Pos.X Or OldPosY <> m_Pos.Y Then
            If Not cntAddBrigadeMap.Focused Then
                Me.Cursor = Cursors.Cross
                cntAddBrigadeMap.Focus()
            End If
        End If

    End Sub

End Class
End Namespace
