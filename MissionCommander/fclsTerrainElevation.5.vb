' Fills the terrain-flattening editor and draws its map views. The flattening grid is rebuilt from
' FlatData, and FillText copies the selected entry into the edit fields. The Fill*Data routines
' read square windows of raw row-major map files into form-level arrays. They seek to row × row
' length + column, using two bytes per sample for 16-bit maps, and write a fallback value whenever
' the offset falls outside the file. Row lengths are fetched into fields only while those fields
' are 0. DrawRecon builds the map from the satellite crop or a blank bitmap, adds optional hi-res
' tiles, grid lines and features, stores a copy in StoredBmp, and then adds the active-tile
' outline.
Imports System.IO

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
	Inherits Form

    ''' <summary>
    ''' Runs only in terrain mode. It rebuilds dgvFlattening from FlatData and keeps the selected
    ''' row and scroll position across the Clear. Column 2 turns yellow when CheckDoubleName is true
    ''' and orange when CheckCampId fails. Orange is applied second, so it wins when both apply.
    ''' </summary>
    Private Sub FillFlatList()

		If Not rbnTerrainMode.Checked Then Return
		Dim xStr As String
		Dim yStr As String
		Dim i, sr, sc As Integer

		' Saves the selection before Clear resets it. An empty grid falls back to row 0.
		If dgvFlattening.Rows.Count <> 0 Then
			sr = dgvFlattening.CurrentCell.RowIndex
			sc = dgvFlattening.FirstDisplayedScrollingRowIndex
		Else
			sr = 0
			sc = 0
		End If
		dgvFlattening.Rows.Clear()
		' With no data the grid stays empty, and FillText and the title are not refreshed.
		If FlatData Is Nothing Then Return
		If FlatData.Length = 0 Then Return

		For i = 0 To FlatData.Length - 1
			xStr = L.FixName(New String(FlatData(i).Name))

			' yStr holds only the first location, formatted as "col/row". It is empty when there
			' are no locations.
			If Not FlatData(i).Locations Is Nothing Then
				If FlatData(i).Locations.Length > 0 Then
					yStr = GetXYfromLoc(FlatData(i).Locations(0))
				Else
					yStr = ""
				End If
			Else
				yStr = ""
			End If

			' Column 0 stores i and rows are added in order, so grid row i matches FlatData(i),
			' and Item(2, i) addresses the row just added.
			dgvFlattening.Rows.Add(i, FlatData(i).CampID, xStr, FlatData(i).Elevation, FlatData(i).numLoc, yStr, FlatData(i).numSoft1, FlatData(i).numSoft2, FlatData(i).numSoft3)
			If CheckDoubleName(xStr, FlatData(i).CampID) Then
				dgvFlattening.Item(2, i).Style.BackColor = Color.Yellow
			End If
			' Zielobjektname nicht in data.tacc
			If Not CheckCampId(xStr, FlatData(i).CampID) Then
				dgvFlattening.Item(2, i).Style.BackColor = Color.Orange
			End If

		Next

		' If the saved indices exceed the new row count, the exception is swallowed and the grid
		' keeps its default position.
		Try
			dgvFlattening.FirstDisplayedScrollingRowIndex = sc
			dgvFlattening.CurrentCell = dgvFlattening(1, sr)
		Catch ex As Exception

		End Try

		FillText()
		Text = "Terrain Flattening " & m_TerrainFlatFile & " (Ver: " & FileVer & ")"

	End Sub

	''' <summary>
	''' Acts only when SelFlat indexes FlatData. A CampID outside 0 to Short.MaxValue−1 shows as 0
	''' in the numeric box.
	''' </summary>
	Private Sub FillText()

		If SelFlat >= 0 And SelFlat < FlatData.Length Then
			If FlatData(SelFlat).CampID >= 0 And FlatData(SelFlat).CampID < Short.MaxValue Then
				numCampId.Value = FlatData(SelFlat).CampID
			Else
				numCampId.Value = 0
			End If
			txtName.Text = FlatData(SelFlat).Name
			txtElevation.Text = CStr(FlatData(SelFlat).Elevation)
		End If
		' The label shows the airbase name for the id of m_ObjectiveTable(m_ObjNr), cast to
		' CampaignBase. It is blank when the index is out of range.
		If m_ObjNr >= 0 And m_ObjNr < m_ObjectiveTable.Length Then
			lblCampIdName.Text = fclsMain.GetAirbaseName(CType(m_ObjectiveTable(m_ObjNr), BMSUtils.CampaignBase).id)
		Else
			lblCampIdName.Text = ""
		End If

	End Sub

	''' <summary>
	''' Crops a square of Grid cells around numX/numY from a satellite tile and scales it to the
	''' picture box. It draws black grid lines on it and keeps a copy in StoredBmp. Nothing happens
	''' while blnLoading is set.
	''' </summary>
	Private Sub FillNewTiles()

		If blnLoading Then Exit Sub

		' Adding 0.5 targets the centre of the km cell before converting to feet.
		Dim GridSize As Single = ((Convert.ToSingle(numX.Value) + 0.5F) * L.FEET_PER_KM)
		Dim GridSize2 As Single = ((Convert.ToSingle(numY.Value) + 0.5F) * L.FEET_PER_KM)

		Me.Cursor = Cursors.WaitCursor

		Dim clsCTS As New clsLoadNewTile
		clsCTS.MinorPart = m_MinorPart
		clsCTS.Build = m_Build
		Dim bmp As Bitmap = clsCTS.LoadNewTile(numX.Value, numY.Value, Grid)

		Dim HiresDivider As Integer = 16
		If m_TheaterSize = 2048 Then HiresDivider = 32

		' Example: a theater of 1024 with divider 16 gives 64 km per tile, and 2048 with divider
		' 32 also gives 64. So tileSizeM is 4096/64 = 64 pixels per km, and tileSizeP is pixels
		' per foot.
		Dim campSizeM As Integer = m_TheaterSize / HiresDivider
		Dim tileSizeF As Single = campSizeM * L.FEET_PER_KM
		Dim tileSizeM As Integer = 4096 / campSizeM
		Dim tileSizeP As Single = 4096 / (campSizeM * L.FEET_PER_KM)

		Dim HalfGrid As Integer = Grid / 2
		' The crop side is pixels per km times HalfGrid. Grid = 15 gives 7.5, which the Integer
		' assignment rounds to even (8), so the crop is 64 × 8 = 512 pixels.
		Dim newGridMx As Integer = tileSizeM * HalfGrid
		Dim newGridMy As Integer = newGridMx

		Dim TileX As Integer
		Dim TileY As Integer
		Dim TileOfsX As Single
		Dim TileOfsY As Single

		clsCTS.GetNewTileXY(GridSize, GridSize2, TileX, TileY)

		TileOfsX = (TileX * tileSizeF)
		TileOfsY = (TileY * tileSizeF)

		Dim CamOfsX As Single = (GridSize - TileOfsX)
		' Y is flipped so that it is measured down from the top of the campaign area, m_CampH.
		Dim CamOfsY As Single = (m_CampH - GridSize2 - TileOfsY)

		Dim PixelX As Single = CamOfsX * tileSizeP * 0.5F
		Dim PixelY As Single = CamOfsY * tileSizeP * 0.5F

		' Centres the crop on the camera point at half the tileSizeP scale. The 1024 added below
		' shifts the origin inside the loaded bitmap, and Clone throws if the rectangle leaves it.
		Dim Xcorr As Integer = (PixelX - newGridMx / 2)
		Dim Ycorr As Integer = (PixelY - newGridMy / 2)

		Xcorr += 1024
		Ycorr += 1024

		Dim rect As New Rectangle(Xcorr, Ycorr, newGridMx, newGridMy)
		Dim Pix As Imaging.PixelFormat = Imaging.PixelFormat.Format32bppRgb
		Dim cropped As Bitmap = bmp.Clone(rect, Pix)
		bmp.Dispose()
		Dim Size As New Size
		Size.Width = picTerrainElevation.Width
		Size.Height = picTerrainElevation.Height
		Dim unsized As Bitmap = cropped
		' ResizeImage returns a new bitmap, so the unscaled crop is released through unsized.
		cropped = ResizeImage(cropped, Size, True)
		unsized.Dispose()

		' Gittertest
		Dim g As Graphics = Graphics.FromImage(cropped)
		Dim line As Pen
		line = New Pen(Drawing.Color.Black, 3)
		Dim griddiv As Integer = cropped.Width / Grid
		For i As Integer = 0 To Grid + 1
			g.DrawLine(line, 0, (i * griddiv), cropped.Width, (i * griddiv))
		Next
		For i As Integer = 0 To Grid + 1
			g.DrawLine(line, (i * griddiv), 0, (i * griddiv), cropped.Width)
		Next
		g.Dispose()
		line.Dispose()
		' StoredBmp gets its own gridded copy, separate from the image shown in the picture box.
		StoredBmp = cropped.Clone

		picTerrainElevation.BackgroundImage = cropped
		picTerrainElevation.Refresh()

		' Ende Gittertest

		Me.Cursor = Cursors.Arrow

	End Sub

	''' <summary>
	''' Reads forest bytes and 16-bit water heights into cell(). The rowsize is gSize × 16, or × 8
	''' for 2048 theaters. VB bounds are inclusive, so gSize 3 gives rowsize 48 and a 49 × 49 array.
	''' </summary>
	Private Sub FillCellData(gSize As Integer, StartRow As Integer, startCol As Integer)

		If ForestRows = 0 Then ForestRows = GetByteMapRows(m_ForestmapFile)
		If WaterRows = 0 Then WaterRows = GetIntMapRows(m_WaterHeightmapFile)

		Dim rowsize As Integer = gSize * 16
		If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
			rowsize = gSize * 8
		End If

		ReDim cell(rowsize, rowsize)

		Dim ColumnNr As Integer
		Dim CorrX As Integer
		Dim CorrY As Integer

		' The forest read is offset by a position-dependent shift. The water read below uses no
		' shift.
		GetTreeCorrection(m_X, m_Y, CorrX, CorrY)

		Try
			If IO.File.Exists(m_ForestmapFile) Then
				Using reader As BinaryReader = New BinaryReader(IO.File.Open(m_ForestmapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
					For x = 0 To rowsize
						For y = 0 To rowsize
							Dim intFileOffset As UInteger

							Dim Row As Integer = StartRow + x + CorrY
							ColumnNr = startCol + y + CorrX

							' A negative product makes CUInt throw, and the Catch then ends the
							' whole forest read. Only offsets past the end of the file take the
							' fallback 0.
							intFileOffset = CUInt(Row * ForestRows + ColumnNr)

							If intFileOffset >= 0 And intFileOffset < reader.BaseStream.Length Then
								reader.BaseStream.Position = intFileOffset
								cell(x, y).Forest = reader.ReadByte() ' Baum
							Else
								cell(x, y).Forest = 0
							End If


						Next
					Next

					reader.Close()
				End Using
			End If
		Catch ex As Exception

		End Try

		If File.Exists(m_WaterHeightmapFile) Then
			' Scales forest indices into the water map. For example, WaterRows 1024 and ForestRows
			' 4096 give 0.25, so forest cell 100 reads water sample 25.
			Dim factor As Single = WaterRows / ForestRows
			Try
				Using wreader As BinaryReader = New BinaryReader(File.Open(m_WaterHeightmapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
					For x = 0 To rowsize
						For y = 0 To rowsize
							Dim intWaterOffset As UInteger

							Dim Row As Integer = (StartRow + x) * factor
							ColumnNr = (startCol + y) * factor

							' Water samples are Int16, so both row and column are doubled into
							' byte offsets. Out-of-file cells get −999.
							intWaterOffset = CUInt(Row * WaterRows * 2 + ColumnNr * 2)

							If intWaterOffset >= 0 And intWaterOffset < wreader.BaseStream.Length Then
								wreader.BaseStream.Position = intWaterOffset
								cell(x, y).Water = wreader.ReadInt16() ' Water
							Else
								cell(x, y).Water = -999
							End If


						Next
					Next

					wreader.Close()
				End Using
			Catch ex As Exception

			End Try

		End If

	End Sub

	''' <summary>
	''' Reads Int16 elevations into elvCell. The rowsize is gSize × 32 with high-res elevation,
	''' otherwise × 16, and half of that for 2048 theaters.
	''' </summary>
	Private Sub FillElvCellData(gSize As Integer, StartRow As Integer, startCol As Integer)

		Dim rowsize As Integer

		If blnHighResElv Then
			rowsize = gSize * 32
		Else
			rowsize = gSize * 16
		End If

		If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
			rowsize = rowsize / 2
		End If

		ReDim elvCell(rowsize, rowsize)

		' Queried only while the field is 0. A −1 result exits this call but stays in the field,
		' so later calls skip this block.
		If ElevationRows = 0 Then
			ElevationRows = GetIntMapRows(m_HeightmapFile)
			If ElevationRows = -1 Then
				Exit Sub
			End If
		End If

		Dim ColumnNr As Integer
		Dim CorrX As Integer
		Dim CorrY As Integer

		If File.Exists(m_HeightmapFile) Then

			GetElvCorrection(m_X, m_Y, CorrX, CorrY)
			Try
				' Pre-filling with −999 means cells not reached after an exception still read as
				' missing.
				For x = 0 To rowsize
					For y = 0 To rowsize
						elvCell(x, y) = -999
					Next
				Next
				Using reader As BinaryReader = New BinaryReader(File.Open(m_HeightmapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
					For x = 0 To rowsize
						For y = 0 To rowsize
							Dim intFileOffset As Long
							Dim Row As Integer = StartRow + x + CorrY
							ColumnNr = startCol + y + CorrX

							' Long arithmetic keeps large row × width products from overflowing.
							' Negative offsets fall into the −999 branch.
							intFileOffset = CLng(Row) * ElevationRows * 2 + CLng(ColumnNr) * 2

							If intFileOffset >= 0 And intFileOffset < reader.BaseStream.Length Then
								reader.BaseStream.Position = intFileOffset
								Dim Elev As Integer = reader.ReadInt16() ' Elevation
								elvCell(x, y) = Elev
							Else
								elvCell(x, y) = -999

							End If
						Next
					Next

					reader.Close()
				End Using

			Catch ex As Exception

			End Try
		End If

	End Sub

	''' <summary>
	''' Reads the 8-bit water map at gSize × 32 with no theater halving and no position shift. A
	''' missing file exits before the ReDim, so waterCell keeps its previous contents.
	''' </summary>
	Private Sub FillWaterCellData(gSize As Integer, StartRow As Integer, startCol As Integer)


		If WaterMapRows = 0 Then WaterMapRows = GetByteMapRows(WatermapFile)
		If Not File.Exists(WatermapFile) Then Exit Sub

		Dim rowsize As Integer = gSize * 32

		ReDim waterCell(rowsize, rowsize)
		Dim ColumnNr As Integer

		Using reader As BinaryReader = New BinaryReader(File.Open(WatermapFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
			For x = 0 To rowsize
				For y = 0 To rowsize
					Dim intFileOffset As UInteger

					Dim Row As Integer = StartRow + x
					ColumnNr = startCol + y

					intFileOffset = CUInt(Row * WaterMapRows + ColumnNr)

					If intFileOffset >= 0 And intFileOffset < reader.BaseStream.Length Then
						reader.BaseStream.Position = intFileOffset
						waterCell(x, y) = reader.ReadByte()  ' Water 8 bit
					Else
						waterCell(x, y) = 0
					End If


				Next
			Next

			reader.Close()
		End Using

	End Sub

	''' <summary>
	''' Same byte-map pattern as the water map. The ReDim comes before the file check, so a missing
	''' coast file leaves an all-zero CoastCell.
	''' </summary>
	Private Sub FillCoastCellData(gSize As Integer, StartRow As Integer, startCol As Integer)

		If CoastRows = 0 Then CoastRows = GetByteMapRows(CoastFile)
		Dim rowsize As Integer = gSize * 32
		ReDim CoastCell(rowsize, rowsize)
		Dim ColumnNr As Integer

		If File.Exists(CoastFile) Then
			Using reader As BinaryReader = New BinaryReader(File.Open(CoastFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
				For x = 0 To rowsize
					For y = 0 To rowsize
						Dim intFileOffset As UInteger

						Dim Row As Integer = StartRow + x
						ColumnNr = startCol + y

						intFileOffset = CUInt(Row * CoastRows + ColumnNr)

						If intFileOffset >= 0 And intFileOffset < reader.BaseStream.Length Then
							reader.BaseStream.Position = intFileOffset
							CoastCell(x, y) = reader.ReadByte()  ' Water
						Else
							CoastCell(x, y) = 0
						End If


					Next
				Next

				reader.Close()
			End Using
		End If

	End Sub

	''' <summary>
	''' Overwrites cell().Water with WaterElv for indices up to gSize × 16. cell must already be
	''' dimensioned at least that large.
	''' </summary>
	Private Sub FillWaterData(gSize As Integer, StartRow As Integer, startCol As Integer)

		Dim ColumnNr As Integer

		Dim rowsize As Integer = gSize * 16

		For x = 0 To rowsize
			For y = 0 To rowsize
				Dim Row As Integer
				Row = StartRow + x
				ColumnNr = startCol + y
				cell(x, y).Water = WaterElv(Row, ColumnNr)
			Next
		Next

	End Sub

	''' <summary>
	''' Reads the global alpha red byte map at FillCellData's size. The mode button is enabled only
	''' when the file exists. The array is reallocated first, so a missing file leaves zeros.
	''' </summary>
	Private Sub FillGlobalAlphaRed(gSize As Integer, StartRow As Integer, startCol As Integer)


		If GlobalAlphaRedRows = 0 Then GlobalAlphaRedRows = GetByteMapRows(GlobalAlphaRedFile)

		Dim rowsize As Integer = gSize * 16

		If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
			rowsize = rowsize / 2
		End If

		ReDim GlobalAlphaRed(rowsize, rowsize)

		If Not File.Exists(GlobalAlphaRedFile) Then
			rbnGlobalAlphaRedMode.Checked = False
			rbnGlobalAlphaRedMode.Enabled = False
			Exit Sub
		Else
			rbnGlobalAlphaRedMode.Enabled = True
		End If

		Dim ColumnNr As Integer
		Dim CorrX As Integer
		Dim CorrY As Integer

		GetHiResCorrection(m_X, m_Y, CorrX, CorrY)

		Using reader As BinaryReader = New BinaryReader(File.Open(GlobalAlphaRedFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
			For x = 0 To rowsize
				For y = 0 To rowsize
					Dim intFileOffset As Long
					Dim Row As Integer = StartRow + x + CorrY
					ColumnNr = startCol + y + CorrX

					' One byte per sample, computed in Long. Out-of-file offsets give 0.
					intFileOffset = CLng(Row) * GlobalAlphaRedRows + ColumnNr

					If intFileOffset >= 0 And intFileOffset < reader.BaseStream.Length Then
						reader.BaseStream.Position = intFileOffset
						Dim Data As Byte = reader.ReadByte()  ' Rotdisplaygelb globALRED
						GlobalAlphaRed(x, y) = Data
					Else
						GlobalAlphaRed(x, y) = 0
					End If

				Next
			Next

			reader.Close()
		End Using

	End Sub

	''' <summary>
	''' The shift grows linearly across the theater. With X = 512 and theater 1024, X gives −2.5 and
	''' Y gives +2.5. The Integer results round to even: −2 and 2.
	''' </summary>
	Private Sub GetElvCorrection(X As Integer, Y As Integer, ByRef CorrX As Integer, ByRef CorrY As Integer)
		Dim minX As Integer = -5
		Dim maxX As Integer = 5
		CorrX = (X / m_TheaterSize * minX)
		CorrY = (Y / m_TheaterSize * maxX)
	End Sub

	Private Sub GetTreeCorrection(X As Integer, Y As Integer, ByRef CorrX As Integer, ByRef CorrY As Integer)
		Dim minX As Integer = -5
		Dim maxX As Integer = 5
		CorrX = (X / m_TheaterSize * minX)
		CorrY = (Y / m_TheaterSize * maxX)
	End Sub

	''' <summary>
	''' Same scheme with +7 on both axes. The Single outputs are not rounded, so halfway gives 3.5.
	''' </summary>
	Private Sub GetTileCorrection(X As Integer, Y As Integer, ByRef CorrX As Single, ByRef CorrY As Single)
		Dim minX As Integer = 7
		Dim maxX As Integer = 7
		CorrX = (X / m_TheaterSize * minX)
		CorrY = (Y / m_TheaterSize * maxX)
	End Sub

	''' <summary>
	''' A ±4 variant used for the alpha map. Halfway gives −2 and 2.
	''' </summary>
	Private Sub GetHiResCorrection(X As Integer, Y As Integer, ByRef CorrX As Integer, ByRef CorrY As Integer)
		Dim minX As Integer = -4
		Dim maxX As Integer = 4
		CorrX = (X / m_TheaterSize * minX)
		CorrY = (Y / m_TheaterSize * maxX)
	End Sub

	''' <summary>
	''' Converts a heightmap sample position to theater km as "col/row" with Y flipped. With
	''' ElevationRows 4096, theater 1024 and Loc (2048, 1024), the result is "512/768".
	''' </summary>
	Private Function GetXYfromLoc(Loc As Point) As String
		Dim rowNr As Integer
		Dim colNr As Integer
		Dim rtn As String = ""

		If ElevationRows = 0 Then
			ElevationRows = GetIntMapRows(m_HeightmapFile)
		End If

		If ElevationRows <> 0 Then
			colNr = (Loc.X / ElevationRows * m_TheaterSize)
			rowNr = (m_TheaterSize - Loc.Y / ElevationRows * m_TheaterSize)
			rtn = colNr & "/" & rowNr
		Else
			rtn = ""
		End If

		Return rtn

	End Function

	Private Sub DrawRecon()

		Dim myPen As Pen = New Pen(Drawing.Color.Black, 1)
		Dim myTrPen As Pen = New Pen(Drawing.Color.Black, 3)
		Dim s As Single
		Dim bmp As Bitmap = Nothing

		If blnLoading Then Exit Sub

		If blnSat Then
			bmp = DrawBackgroundNew()
		Else
			bmp = New Bitmap(SetMapSize, SetMapSize)
		End If

		If blnHiRes Then
			If chbShowHiResTiles.Checked Then
				Dim oldBmp As Bitmap = bmp
				bmp = DrawHiresTiles(bmp)
				oldBmp.Dispose()
				GC.Collect()
			End If

		End If
		Dim g As Graphics = Graphics.FromImage(bmp)


		' Feet per display pixel: Grid km converted to feet, divided by SetMapSize.
		ScaleFact = Grid * L.FEET_PER_KM / SetMapSize

		Dim HiresDivider As Integer = 16
		If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then HiresDivider = 8

		If blnGrid Then


			If blnFineGrid Then

				' stp is the spacing of the fine lines. For example, 480 / (3 × 16) = 10 pixels.
				' Every HiresDivider-th line is drawn 3 px thick to mark km edges.
				Dim stp As Single = SetMapSize / (Grid * HiresDivider)

				For j As Integer = 0 To ((Grid + 1) * HiresDivider)

					' Thick lines are listed only up to 14 × HiresDivider, so later km edges are
					' drawn thin.
					If j = 0 Or j = (HiresDivider * 1) Or j = (HiresDivider * 2) Or j = (HiresDivider * 3) Or j = (HiresDivider * 4) Or j = (HiresDivider * 5) Or j = (HiresDivider * 6) Or j = (HiresDivider * 7) Or j = (HiresDivider * 8) Or j = (HiresDivider * 9) Or j = (HiresDivider * 10) Or j = (HiresDivider * 11) Or j = (HiresDivider * 12) Or j = (HiresDivider * 13) Or j = (HiresDivider * 14) Then
						g.DrawLine(myTrPen, 0, (j * stp), SetMapSize, (j * stp))
						g.DrawLine(myTrPen, (j * stp), 0, (j * stp), SetMapSize)
					Else
						g.DrawLine(myPen, 0, (j * stp), SetMapSize, (j * stp))
						g.DrawLine(myPen, (j * stp), 0, (j * stp), SetMapSize)
					End If

				Next

			Else

				s = SetMapSize / Grid
				For x As Integer = 0 To Grid + 1
					g.DrawLine(myTrPen, 0, (x * s), SetMapSize, (x * s))
				Next
				For x As Integer = 0 To Grid + 1
					g.DrawLine(myTrPen, (x * s), 0, (x * s), SetMapSize)
				Next

			End If
		End If


		If blnFeatures Then

			' Features are drawn only when both coordinates are non-zero and m_ObjNr is valid. hX
			' and hY are the fractional km parts of the position, converted to feet.
			If (m_X <> 0) And (m_Y <> 0) Then
				If m_ObjNr >= 0 And m_ObjNr < m_ObjectiveTable.Length Then
					Dim hX As Single = (m_X - Math.Floor(m_X)) * P.KM_TO_FT
					Dim hY As Single = (m_Y - Math.Floor(m_Y)) * P.KM_TO_FT
					Dim bmp2 As Bitmap = Nothing

					bmp2 = DrawFeatures(hX, hY, m_Hdg)

					GC.Collect()
					g.DrawImage(bmp2, 0, 0)
					' g is disposed here and again after the features block.
					g.Dispose()
					bmp2.Dispose()
					GC.Collect()
				End If
			End If

		End If

		g.Dispose()
		myPen.Dispose()
		myTrPen.Dispose()

		' Ende Optionale Markierungen

		StoredBmp = bmp.Clone()

		' The hi-res outline needs m_MinorPart ≥ 37 and m_Build ≥ 24823. It is drawn after
		' StoredBmp was cloned, so StoredBmp never contains it. Without loaded tile data the
		' checkbox is cleared instead.
		If ((m_MinorPart >= 37) And (m_Build >= 24823)) Then
			If chbSetHiresTile.Checked Then
				If TileDataLoaded Then
					Dim prevBmp As Bitmap = bmp
					bmp = DrawHiResActive(bmp)
					prevBmp.Dispose()
				Else
					chbSetHiresTile.Checked = False
				End If
			End If

		End If

		' Shows a clone, so the working bmp can be disposed right after.
		picTerrainElevation.BackgroundImage = bmp.Clone()
		picTerrainElevation.Refresh()
		bmp.Dispose()

		GC.Collect()

	End Sub

	''' <summary>
	''' Crops a Grid-km square around m_X/m_Y from the satellite tile and scales it to SetMapSize.
	''' With 64-km tiles and a 4096-pixel bitmap, pixkm is 64/2048 = 1/32 km per pixel, so Grid 3
	''' crops 96 pixels.
	''' </summary>
	Private Function DrawBackgroundNew() As Bitmap

		Dim X As Integer = m_X
		Dim Y As Integer = m_Y

		Dim clsCTS As New clsLoadNewTile
		clsCTS.MinorPart = m_MinorPart
		clsCTS.Build = m_Build
		Dim bmp As Bitmap = clsCTS.LoadNewTile(X, Y, Grid)
		Dim halfwidth As Integer
		Dim totdim As Single
		Dim pixsize As Single
		Dim pixkm As Single
		Dim HiresDivider As Integer = 16
		Dim X0, Y0, X1, Y1, a, b As Single
		GC.Collect()

		halfwidth = bmp.Width / 2

		If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
			HiresDivider = 32
		End If

		Dim sizeXX As Single = ((fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM) / HiresDivider)

		pixsize = sizeXX / halfwidth
		pixkm = pixsize / P.FEET_PER_KM
		totdim = Grid / pixkm
		Dim newGridMy As Single = totdim

		X0 = (X + 0.5F) * L.FEET_PER_KM
		Y0 = (Y + 0.5F) * L.FEET_PER_KM

		Dim TileX As Integer
		Dim TileY As Integer

		clsCTS.GetNewTileXY(X0, Y0, TileX, TileY)

		X1 = (TileX) * sizeXX
		Y1 = (TileY) * sizeXX

		Dim CamX As Single = X0 - X1
		' Y is flipped against m_CampH, as in FillNewTiles.
		Dim CamY As Single = m_CampH - Y0 - Y1
		a = CamX / pixsize
		b = CamY / pixsize

		' The crop origin adds a quarter of the bitmap width and then subtracts half the crop
		' size, centring the crop on the camera point.
		a = a + halfwidth / 2
		b = b + halfwidth / 2
		Dim Xcorr As Integer = (a - totdim / 2)
		Dim Ycorr As Integer = (b - newGridMy / 2)

		' Korrektur generieren
		Dim CorrX, CorrY As Single

		' A position-proportional shift of up to 8 pixels. X is subtracted, and Y is added less
		' one.
		CorrX = (X0 / fclsMain.CampW) * 8
		CorrY = (Y0 / fclsMain.CampH) * 8

		Xcorr = Xcorr - CorrX
		Ycorr = Ycorr + (CorrY - 1)

		Dim rect As New Rectangle(Xcorr, Ycorr, totdim, newGridMy)
		Dim Pix As Imaging.PixelFormat = Imaging.PixelFormat.Format32bppRgb
		Dim cropped As Bitmap = bmp.Clone(rect, Pix)
		Dim Size As New Size
		Size.Width = SetMapSize
		Size.Height = SetMapSize

		cropped = fclsMain.ResizeImage(cropped, Size, True)
		bmp.Dispose()
		GC.Collect()

		Return cropped

	End Function

	''' <summary>
	''' Draws a Grid × Grid set of hi-res tiles onto a clone of bmp. Newer builds load each tile by
	''' cell coordinate. Older builds look up a texture id through GetTexIdRowsCol and load only
	''' when TileNr &gt; 0.
	''' </summary>
	Private Function DrawHiresTiles(bmp As Bitmap) As Bitmap

		Dim actTile As New Bitmap(1, 1)
		Dim clsHAT As New clsLoadNewTile
		Dim activeTile As Bitmap
		Dim line As New Pen(Drawing.Color.LimeGreen, 10)
		Dim X As Integer
		Dim Y As Integer
		Dim Xcorr As Integer
		Dim Ycorr As Integer
		Dim R As Integer
		Dim C As Integer
		Dim TexIdNr As UInteger
		Dim TileNr As Integer
		clsHAT.MinorPart = m_MinorPart
		clsHAT.Build = m_Build

		UpdateMapPostion(400, 400)

		activeTile = bmp.Clone()
		Dim hiresSize As Size

		Dim g As Graphics = Graphics.FromImage(activeTile)
		Dim w As Integer = activeTile.Width
		Dim pixsize As Single = w / Grid
		Dim camsize As Integer = 4096
		Dim tsize As Integer = 16
		If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
			tsize = 32
		End If

		Dim pixelSize As Single = fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM / tsize / camsize
		Dim X0 As Single = (Math.Floor(m_Y) + 0.5) * L.FEET_PER_KM
		Dim Y0 As Single = (Math.Floor(m_X) + 0.5) * L.FEET_PER_KM

		' Korrektur generieren
		Dim CorrX As Single
		Dim CorrY As Single
		Dim TileCorrX As Single
		Dim TileCorrY As Single
		Dim tpixsize As Single

		GetTileCorrection(m_X, m_Y, TileCorrX, TileCorrY)


		' The tile shift is converted to pixels and then rescaled by PixRatio, which compares this
		' grid's cell width to a three-cell width. For example, w = 480 and Grid 5 give 96/160 =
		' 0.6.
		CorrX = TileCorrX * pixelSize
		CorrY = TileCorrY * pixelSize

		tpixsize = (w / 3)

		Dim PixRatio As Single = pixsize / tpixsize

		CorrX = CorrX * PixRatio
		CorrY = CorrY * PixRatio

		' X and Y are the top-left cell of the window. Y is flipped against TheaterSize, and Grid
		' 5 gives Floor(2.5) = 2 cells of margin.
		X = (numX.Value - Math.Floor(Grid / 2))
		Y = (TheaterSize - (numY.Value + Math.Floor(Grid / 2)))

		For i = 0 To Grid - 1
			For j = 0 To Grid - 1

				If (m_MinorPart >= 37) And (m_Build >= 24823) Then
					' The theater X feeds the tile row argument and Y the column, with the row
					' offset by 1.
					Ycorr = (X + i)
					Xcorr = (Y + j)
					Ycorr = Ycorr + 1
					If actTile IsNot Nothing Then actTile.Dispose()
					actTile = clsHAT.LoadNewHiResTile(Xcorr, Ycorr)
				Else
					R = (Y + j)
					C = (X + i) + 1
					TileNr = GetTexIdRowsCol(R, C, TexIdNr)
					If TileNr > 0 Then
						If actTile IsNot Nothing Then actTile.Dispose()
						actTile = clsHAT.LoadOldHiResTile(TileNr)
					End If
				End If

				' Each tile is scaled to one cell (pixsize square) and placed at its cell, shifted
				' right by CorrX and up by CorrY.
				If actTile IsNot Nothing Then
					hiresSize.Width = (pixsize)
					hiresSize.Height = hiresSize.Width
					Dim loadedTile As Bitmap = actTile
					actTile = fclsMain.ResizeImage(actTile, hiresSize, True)
					loadedTile.Dispose()
					Dim msX As Integer = i * (pixsize)
					Dim msY As Integer = j * (pixsize)
					msX = msX + CorrX
					msY = msY - CorrY
					g.DrawImage(actTile, msX, msY)

				End If

			Next
		Next

		Try
			g.Dispose()
			actTile.Dispose()
		Catch ex As Exception
		End Try

		GC.Collect()
		Return activeTile

	End Function

	''' <summary>
	''' Uses the same window and shift as DrawHiresTiles but loads no images. It outlines each cell
	''' in 10 px lime green when TileData at that cell is positive.
	''' </summary>
	Private Function DrawHiResActive(bmp As Bitmap) As Bitmap

		Dim actTile As New Bitmap(1, 1)
		Dim clsHAT As New clsLoadNewTile
		Dim activeTile As Bitmap
		Dim hiresSize As Size
		Dim line As New Pen(Drawing.Color.LimeGreen, 10)
		Dim X As Integer
		Dim Y As Integer
		Dim Xcorr As Integer
		Dim Ycorr As Integer
		clsHAT.MinorPart = m_MinorPart
		clsHAT.Build = m_Build

		UpdateMapPostion(400, 400)

		activeTile = bmp.Clone()

		Dim g As Graphics = Graphics.FromImage(activeTile)
		Dim w As Integer = activeTile.Width
		Dim pixsize As Single = w / Grid
		Dim camsize As Integer = 4096
		Dim tsize As Integer = 16
		If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then
			tsize = 32
		End If
		Dim pixelSize As Single = fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM / tsize / camsize
		Dim X0 As Single = (Math.Floor(m_Y) + 0.5) * L.FEET_PER_KM
		Dim Y0 As Single = (Math.Floor(m_X) + 0.5) * L.FEET_PER_KM

		' Korrektur generieren
		Dim CorrX As Single
		Dim CorrY As Single
		Dim TileCorrX As Single
		Dim TileCorrY As Single
		Dim tpixsize As Single

		GetTileCorrection(m_X, m_Y, TileCorrX, TileCorrY)


		CorrX = TileCorrX * pixelSize
		CorrY = TileCorrY * pixelSize

		tpixsize = (w / 3)

		Dim PixRatio As Single = pixsize / tpixsize

		CorrX = CorrX * PixRatio
		CorrY = CorrY * PixRatio

		X = (numX.Value - Math.Floor(Grid / 2))
		Y = (TheaterSize - (numY.Value + Math.Floor(Grid / 2)))

		For i = 0 To Grid - 1
			For j = 0 To Grid - 1
				Dim msX As Integer
				Dim msY As Integer
				Ycorr = (X + i)
				Xcorr = (Y + j)
				' The column index is offset by −1 here, where DrawHiresTiles offsets its row
				' index by +1.
				Xcorr = Xcorr - 1

				hiresSize.Width = (pixsize)
				hiresSize.Height = hiresSize.Width

				msX = i * pixsize
				msY = j * pixsize
				msX = msX + CorrX
				msY = msY - CorrY

				' The four lines form a closed square of side pixsize at the shifted cell origin.
				If TileData(Xcorr, Ycorr) > 0 Then
					g.DrawLine(line, msX, msY, msX + pixsize, msY)
					g.DrawLine(line, msX + pixsize, msY, msX + pixsize, msY + pixsize)
					g.DrawLine(line, msX, msY + pixsize, msX + pixsize, msY + pixsize)
					g.DrawLine(line, msX, msY, msX, msY + pixsize)
				End If

			Next
		Next

		Try
			g.Dispose()
		Catch ex As Exception
		End Try

		GC.Collect()
		Return activeTile
	End Function

End Class
End Namespace
