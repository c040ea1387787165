' Edits the form's FlatData array of flattening entries. Each entry has a point list in Locations
' and three more in LocSoft1 to LocSoft3, each with a matching num count field. Points are
' appended with ReDim Preserve and removed by copying the surviving items into a new array. Whole
' entries can be deleted by campaign ID and name, and CampID values are checked against the
' objective table by comparing airbase names. A few helpers move the numX and numY position by one
' grid step.
Imports BMSUtils.BMSUtils.Terrain.Structs

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form

    Structure CellData
        Dim Water As Integer
        Dim Forest As Byte
    End Structure

    Structure ProcessList
        Dim R As Integer
        Dim C As Integer
        Dim Val As Integer
    End Structure

    ''' <summary>
    ''' Removes each requested entry whose CampID is zero or more; requests with a negative CampID
    ''' are skipped. Only the first FlatData entry with the same CampID and Name is removed, and a
    ''' request with no match does nothing.
    ''' </summary>
    Private Sub DeleteArea(ByVal CampIds As FlatteningData.Flattening())

        Dim ndx, i, p As Integer

        For i = 0 To CampIds.Length - 1
            If CampIds(i).CampID >= 0 Then
                p = -1
                For ndx = 0 To FlatData.Length - 1
                    If CampIds(i).CampID = FlatData(ndx).CampID AndAlso CStr(CampIds(i).Name) = CStr(FlatData(ndx).Name) Then
                        p = ndx
                        Exit For
                    End If
                Next
                If p <> -1 Then
                    'Delete from FlatData
                    Dim s As Integer = FlatData.Length - 1
                    ' Spare starts empty and is grown to FlatData's length, so both Array.Copy
                    ' calls below have room before the array is shrunk by one.
                    Dim Spare(-1) As FlatteningData.Flattening
                    ReDim Preserve Spare(FlatData.Length - 1)
                    ' Example: with 4 entries and p = 2, s is 3. Items 0 and 1 are copied in place
                    ' and item 3 moves to slot 2 (s - p = 1 item). Spare is then cut to 3 items.
                    ' With a single entry, nothing is copied and Spare becomes empty.
                    If p = 0 Then
                        If FlatData.Length > 1 Then Array.Copy(FlatData, 1, Spare, 0, s)
                    Else
                        Array.Copy(FlatData, 0, Spare, 0, p)
                        Array.Copy(FlatData, p + 1, Spare, p, s - p)
                    End If
                    ReDim Preserve Spare(s - 1)
                    FlatData = Spare
                End If
            End If
        Next

        ' The list is refreshed once, after every removal is done, not once per removed entry.
        FillFlatList()

    End Sub

    ''' <summary>
    ''' Appends Loc to the Locations of entry SelFt. A Nothing list starts as a one-item array.
    ''' Otherwise the list grows by one and the point goes in the new last slot.
    ''' </summary>
    Private Sub AddLoc(ByVal SelFt As Integer, ByVal Loc As Point)
        If FlatData Is Nothing Then Exit Sub
        Dim ndx As Integer
        If FlatData(SelFt).Locations Is Nothing Then
            ndx = 1
        Else
            ndx = FlatData(SelFt).Locations.Length + 1
        End If
        ReDim Preserve FlatData(SelFt).Locations(ndx - 1)
        FlatData(SelFt).Locations(ndx - 1).X = Loc.X
        FlatData(SelFt).Locations(ndx - 1).Y = Loc.Y
        FlatData(SelFlat).numLoc = ndx
    End Sub

    ''' <summary>
    ''' Unlike AddLoc, this does nothing when LocSoft1 is Nothing. It only extends a list that
    ''' already exists. AddSoft2 and AddSoft3 follow the same rule for their lists.
    ''' </summary>
    Private Sub AddSoft1(ByVal SelFt As Integer, ByVal Loc As Point)
        If FlatData Is Nothing Then Exit Sub
        If FlatData(SelFt).LocSoft1 Is Nothing Then Exit Sub
        Dim ndx = FlatData(SelFt).LocSoft1.Length + 1
        ReDim Preserve FlatData(SelFt).LocSoft1(ndx - 1)
        FlatData(SelFt).LocSoft1(ndx - 1).X = Loc.X
        FlatData(SelFt).LocSoft1(ndx - 1).Y = Loc.Y
        FlatData(SelFlat).numSoft1 = ndx
    End Sub

    Private Sub AddSoft2(ByVal SelFt As Integer, ByVal Loc As Point)
        If FlatData Is Nothing Then Exit Sub
        If FlatData(SelFt).LocSoft2 Is Nothing Then Exit Sub
        Dim ndx = FlatData(SelFt).LocSoft2.Length + 1
        ReDim Preserve FlatData(SelFt).LocSoft2(ndx - 1)
        FlatData(SelFt).LocSoft2(ndx - 1).X = Loc.X
        FlatData(SelFt).LocSoft2(ndx - 1).Y = Loc.Y
        FlatData(SelFlat).numSoft2 = ndx
    End Sub

    Private Sub AddSoft3(ByVal SelFt As Integer, ByVal Loc As Point)
        If FlatData Is Nothing Then Exit Sub
        If FlatData(SelFt).LocSoft3 Is Nothing Then Exit Sub
        Dim ndx = FlatData(SelFt).LocSoft3.Length + 1
        ReDim Preserve FlatData(SelFt).LocSoft3(ndx - 1)
        FlatData(SelFt).LocSoft3(ndx - 1).X = Loc.X
        FlatData(SelFt).LocSoft3(ndx - 1).Y = Loc.Y
        FlatData(SelFlat).numSoft3 = ndx
    End Sub

    ''' <summary>
    ''' Finds Loc with LocInList and returns quietly when it is absent (negative index). Otherwise
    ''' it rebuilds entry Selft so that its Locations array no longer holds that point.
    ''' </summary>
    Private Sub DeleteLoc(ByVal Selft As Integer, ByVal Loc As Point)
        Dim ndx As Integer = LocInList(Selft, Loc)
        If ndx < 0 Then Exit Sub
        Dim s As Integer = FlatData(Selft).Locations.Length - 1

        ' Only slot Selft of this array is used. It builds the replacement entry field by field.
        ' The soft lists are assigned, so the arrays are shared, not copied. Locations gets a
        ' fresh array so that the original array is not changed.
        Dim Spare(Selft) As FlatteningData.Flattening
        Spare(Selft).CampID = FlatData(Selft).CampID
        Spare(Selft).Name = FlatData(Selft).Name
        Spare(Selft).Elevation = FlatData(Selft).Elevation
        ReDim Preserve Spare(Selft).Locations(FlatData(Selft).Locations.Length - 1)
        Spare(Selft).LocSoft1 = FlatData(Selft).LocSoft1
        Spare(Selft).LocSoft2 = FlatData(Selft).LocSoft2
        Spare(Selft).LocSoft3 = FlatData(Selft).LocSoft3
        Spare(Selft).numSoft1 = FlatData(Selft).numSoft1
        Spare(Selft).numSoft2 = FlatData(Selft).numSoft2
        Spare(Selft).numSoft3 = FlatData(Selft).numSoft3

        ' Example: with 5 locations and ndx = 3, s is 4. Items 0 to 2 are copied, and item 4 moves
        ' to slot 3 (s - ndx = 1 item). The ReDim below then trims the array to 4. With one
        ' location, nothing is copied and the array becomes empty.
        If ndx = 0 Then
            If FlatData(Selft).Locations.Length > 1 Then Array.Copy(FlatData(Selft).Locations, 1, Spare(Selft).Locations, 0, s)
        Else
            Array.Copy(FlatData(Selft).Locations, 0, Spare(Selft).Locations, 0, ndx)
            Array.Copy(FlatData(Selft).Locations, ndx + 1, Spare(Selft).Locations, ndx, s - ndx)
        End If
        ReDim Preserve Spare(Selft).Locations(Spare(Selft).Locations.Length - 2)
        FlatData(Selft) = Spare(Selft)
        ' numLoc is not carried over to Spare, so it is set here from the new array length.
        FlatData(Selft).numLoc = FlatData(Selft).Locations.Length
    End Sub

    ''' <summary>
    ''' Same removal as DeleteLoc, applied to LocSoft1. LocInSoft1List finds the point, the other
    ''' lists and counts are carried over, and numSoft1 is reset from the new length.
    ''' </summary>
    Private Sub DeleteLocSoft1(ByVal Selft As Integer, ByVal Loc As Point)
        Dim ndx As Integer = LocInSoft1List(Selft, Loc)
        If ndx < 0 Then Exit Sub
        Dim s As Integer = FlatData(Selft).LocSoft1.Length - 1

        Dim Spare(Selft) As FlatteningData.Flattening
        Spare(Selft).CampID = FlatData(Selft).CampID
        Spare(Selft).Name = FlatData(Selft).Name
        Spare(Selft).Elevation = FlatData(Selft).Elevation
        ReDim Preserve Spare(Selft).LocSoft1(FlatData(Selft).LocSoft1.Length - 1)
        Spare(Selft).Locations = FlatData(Selft).Locations
        Spare(Selft).LocSoft2 = FlatData(Selft).LocSoft2
        Spare(Selft).LocSoft3 = FlatData(Selft).LocSoft3
        Spare(Selft).numLoc = FlatData(Selft).numLoc
        Spare(Selft).numSoft2 = FlatData(Selft).numSoft2
        Spare(Selft).numSoft3 = FlatData(Selft).numSoft3

        If ndx = 0 Then
            If FlatData(Selft).LocSoft1.Length > 1 Then Array.Copy(FlatData(Selft).LocSoft1, 1, Spare(Selft).LocSoft1, 0, s)
        Else
            Array.Copy(FlatData(Selft).LocSoft1, 0, Spare(Selft).LocSoft1, 0, ndx)
            Array.Copy(FlatData(Selft).LocSoft1, ndx + 1, Spare(Selft).LocSoft1, ndx, s - ndx)
        End If
        ReDim Preserve Spare(Selft).LocSoft1(Spare(Selft).LocSoft1.Length - 2)
        FlatData(Selft) = Spare(Selft)
        FlatData(Selft).numSoft1 = FlatData(Selft).LocSoft1.Length
    End Sub

    ''' <summary>
    ''' Same removal as DeleteLoc, applied to LocSoft2, with numSoft2 reset from the trimmed array.
    ''' </summary>
    Private Sub DeleteLocSoft2(ByVal Selft As Integer, ByVal Loc As Point)
        Dim ndx As Integer = LocInSoft2List(Selft, Loc)
        If ndx < 0 Then Exit Sub
        Dim s As Integer = FlatData(Selft).LocSoft2.Length - 1

        Dim Spare(Selft) As FlatteningData.Flattening
        Spare(Selft).CampID = FlatData(Selft).CampID
        Spare(Selft).Name = FlatData(Selft).Name
        Spare(Selft).Elevation = FlatData(Selft).Elevation
        ReDim Preserve Spare(Selft).LocSoft2(FlatData(Selft).LocSoft2.Length - 1)
        Spare(Selft).Locations = FlatData(Selft).Locations
        Spare(Selft).LocSoft1 = FlatData(Selft).LocSoft1
        Spare(Selft).LocSoft3 = FlatData(Selft).LocSoft3
        Spare(Selft).numLoc = FlatData(Selft).numLoc
        Spare(Selft).numSoft1 = FlatData(Selft).numSoft1
        Spare(Selft).numSoft3 = FlatData(Selft).numSoft3

        If ndx = 0 Then
            If FlatData(Selft).LocSoft2.Length > 1 Then Array.Copy(FlatData(Selft).LocSoft2, 1, Spare(Selft).LocSoft2, 0, s)
        Else
            Array.Copy(FlatData(Selft).LocSoft2, 0, Spare(Selft).LocSoft2, 0, ndx)
            Array.Copy(FlatData(Selft).LocSoft2, ndx + 1, Spare(Selft).LocSoft2, ndx, s - ndx)
        End If
        ReDim Preserve Spare(Selft).LocSoft2(Spare(Selft).LocSoft2.Length - 2)
        FlatData(Selft) = Spare(Selft)
        FlatData(Selft).numSoft2 = FlatData(Selft).LocSoft2.Length
    End Sub

    ''' <summary>
    ''' Same removal as DeleteLoc, applied to LocSoft3, with numSoft3 reset from the trimmed array.
    ''' </summary>
    Private Sub DeleteLocSoft3(ByVal Selft As Integer, ByVal Loc As Point)
        Dim ndx As Integer = LocInSoft3List(Selft, Loc)
        If ndx < 0 Then Exit Sub
        Dim s As Integer = FlatData(Selft).LocSoft3.Length - 1

        Dim Spare(Selft) As FlatteningData.Flattening
        Spare(Selft).CampID = FlatData(Selft).CampID
        Spare(Selft).Name = FlatData(Selft).Name
        Spare(Selft).Elevation = FlatData(Selft).Elevation
        ReDim Preserve Spare(Selft).LocSoft3(FlatData(Selft).LocSoft3.Length - 1)
        Spare(Selft).Locations = FlatData(Selft).Locations
        Spare(Selft).LocSoft1 = FlatData(Selft).LocSoft1
        Spare(Selft).LocSoft2 = FlatData(Selft).LocSoft2
        Spare(Selft).numLoc = FlatData(Selft).numLoc
        Spare(Selft).numSoft1 = FlatData(Selft).numSoft1
        Spare(Selft).numSoft2 = FlatData(Selft).numSoft2

        If ndx = 0 Then
            If FlatData(Selft).LocSoft3.Length > 1 Then Array.Copy(FlatData(Selft).LocSoft3, 1, Spare(Selft).LocSoft3, 0, s)
        Else
            Array.Copy(FlatData(Selft).LocSoft3, 0, Spare(Selft).LocSoft3, 0, ndx)
            Array.Copy(FlatData(Selft).LocSoft3, ndx + 1, Spare(Selft).LocSoft3, ndx, s - ndx)
        End If
        ReDim Preserve Spare(Selft).LocSoft3(Spare(Selft).LocSoft3.Length - 2)
        FlatData(Selft) = Spare(Selft)
        FlatData(Selft).numSoft3 = FlatData(Selft).LocSoft3.Length
    End Sub

    ''' <summary>
    ''' Takes a Double, so only whole even values pass. For example, 4.0 gives True, while 3.0 and
    ''' 2.5 give False.
    ''' </summary>
    Private Function IsEven(ByVal Number As Double) As Boolean
        IsEven = Number Mod 2 = 0
    End Function

    ''' <summary>
    ''' Returns True when some entry has the same name, ignoring case, but a different CampID. A
    ''' repeat with the same CampID is not counted as a duplicate.
    ''' </summary>
    Private Function CheckDoubleName(ByVal thisName As String, ByVal thisCampId As Integer) As Boolean

        Dim ndx As Integer
        CheckDoubleName = False
        For ndx = 0 To FlatData.Length - 1
            If LCase(thisName) = LCase(CStr(FlatData(ndx).Name)) Then
                If thisCampId <> FlatData(ndx).CampID Then
                    CheckDoubleName = True
                    Exit Function
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Looks at the first objective whose campId equals thisCampId. It then compares thisName,
    ''' ignoring case, with that objective's airbase name, first as given and then with the type
    ''' words removed.
    ''' </summary>
    Private Function CheckCampId(ByVal thisName As String, ByVal thisCampId As Integer) As Boolean

        Dim ndx As Integer
        Dim L As String
        CheckCampId = False
        For ndx = 0 To m_ObjectiveTable.Length - 1
            If thisCampId = m_ObjectiveTable(ndx).campId Then
                L = fclsMain.GetAirbaseName(m_ObjectiveTable(ndx).id)
                If LCase(thisName) = LCase(L) Then
                    CheckCampId = True
                    Exit Function
                End If
                ' Replace is case-sensitive and removes the word anywhere in the name. For
                ' example, "Foo Airbase" becomes "Foo" after Trim, so the name "foo" matches.
                L = L.Replace("Airbase", "")
                L = L.Replace("Airstrip", "")
                L = L.Replace("Highway Strip", "")
                L = L.Replace("Airport", "")
                L = L.Replace("Airfield", "")
                L = L.Replace("Fighter Base", "")
                L = L.Replace("Reserve Base", "")
                L = L.Replace(" NAS", "")
                L = Trim(L)
                If LCase(thisName) = LCase(L) Then
                    CheckCampId = True
                    Exit Function
                Else
                    ' Only the first objective with this campId is tested. A later objective
                    ' sharing the campId is never compared.
                    Exit For
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' For each entry whose name does not fit its CampID, the entry's name is looked up in the
    ''' objective table. When an objective is found, the entry takes that objective's campId. When
    ''' no objective is found, the entry is left unchanged.
    ''' </summary>
    Private Sub FixCampIds()

        Dim ndx As Integer
        Dim Nr, tid As Integer
        For ndx = 0 To FlatData.Length - 1
            If Not CheckCampId(CStr(FlatData(ndx).Name), FlatData(ndx).CampID) Then
                Nr = GetObjNrByName(CStr(FlatData(ndx).Name))
                If Nr <> -1 Then
                    tid = m_ObjectiveTable(Nr).campId
                    If tid <> FlatData(ndx).CampID Then
                        FlatData(ndx).CampID = tid
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the index of the first objective whose airbase name, with only "Airbase", "Airstrip"
    ''' and "Highway Strip" removed and trimmed, exactly equals Name, matching case. Returns -1 when
    ''' none matches.
    ''' </summary>
    Private Function GetObjNrByName(ByVal Name As String) As Integer

        GetObjNrByName = -1
        Dim ndx As Integer
        Dim L As String
        For ndx = 0 To ObjectiveTable.Length - 1
            L = fclsMain.GetAirbaseName(m_ObjectiveTable(ndx).id)
            L = L.Replace("Airbase", "")
            L = L.Replace("Airstrip", "")
            L = L.Replace("Highway Strip", "")
            L = Trim(L)
            If Name = L Then
                GetObjNrByName = ndx
                Exit Function
            End If
        Next

    End Function

    ''' <summary>
    ''' Moves X down by Grid - 1 and clamps the result at 0. For example, with Grid 64, 100 becomes
    ''' 37 and 30 becomes 0.
    ''' </summary>
    Private Sub StepLeft()
        Dim tmp As Integer = numX.Value - Grid + 1
        tmp = Math.Max(0, tmp)
        numX.Value = tmp
    End Sub

    ''' <summary>
    ''' Moves X up by Grid - 1, capped at m_TheaterSize.
    ''' </summary>
    Private Sub StepRight()
        Dim tmp As Integer = numX.Value + Grid - 1
        tmp = Math.Min(m_TheaterSize, tmp)
        numX.Value = tmp
    End Sub

    ''' <summary>
    ''' Up raises the Y value by Grid - 1, capped at m_TheaterSize.
    ''' </summary>
    Private Sub StepUp()
        Dim tmp As Integer = numY.Value + Grid - 1
        tmp = Math.Min(m_TheaterSize, tmp)
        numY.Value = tmp
    End Sub

    ''' <summary>
    ''' Down lowers the Y value by Grid - 1, clamped at 0.
    ''' </summary>
    Private Sub StepDown()
        Dim tmp As Integer = numY.Value - Grid + 1
        tmp = Math.Max(0, tmp)
        numY.Value = tmp
    End Sub

End Class
End Namespace
