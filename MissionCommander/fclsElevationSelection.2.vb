' Loads and saves the terrain-map export settings that this form edits, all kept in the
' "TerrainMap" section of an INI file read and written through clsIni. LoadSetup reads the Options
' bitmask, LastBackup and Res into the form's fields and turns them into checkbox states and a
' resolution choice. LoadHeightColor fills the height thresholds and colours in ElvData and the
' road and river width controls. StoreData writes only Options, LastBackup and Res back, as
' decimal text that LoadSetup parses again. The checkbox handler keeps chbEvenNmbrsOnly usable
' only while grid numbering is on, including when LoadSetup checks chbGridNr.
Namespace MissionCommander
    Partial Public Class fclsElevationSelection
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Only the Enabled state of chbEvenNmbrsOnly changes here; its Checked value is kept when
        ''' grid numbers are switched off, so an even-numbers bit stays set underneath a disabled
        ''' box.
        ''' </summary>
        Private Sub chbGridNr_CheckedChanged(sender As Object, e As EventArgs) Handles chbGridNr.CheckedChanged
            If chbGridNr.Checked Then
                chbEvenNmbrsOnly.Enabled = True
            Else
                chbEvenNmbrsOnly.Enabled = False
            End If
        End Sub

        Private Sub LoadSetup(ByVal fName As String)
            ' With no file, Options, LastBackup, Res and every control keep whatever values they
            ' already had.
            If Not System.IO.File.Exists(fName) Then Exit Sub
            Dim Ini As New clsIni

            'load existing options for elv bitmap
            Try
                ' CType from text to Integer throws on empty or non-numeric text; the fallback of
                ' 0 leaves the bit-driven boxes untouched below, except the three that are set
                ' both ways.
                Options = CType(Ini.INIRead(fName, "TerrainMap", "Options"), Integer)
            Catch ex As Exception
                Options = 0
            End Try

            Try
                LastBackup = Ini.INIRead(fName, "TerrainMap", "LastBackup")
            Catch ex As Exception
                LastBackup = ""
            End Try

            ' Most bits only ever check their box and never clear it, so a box already checked
            ' stays checked when its bit is 0. For example, Options = 4097 sets bits 1 and 4096,
            ' which checks chbElv and chbGridNr. Checking chbGridNr raises its CheckedChanged
            ' handler, which enables chbEvenNmbrsOnly before bit 65536 is tested.
            If (Options And 1) <> 0 Then chbElv.Checked = True
            If (Options And 2) <> 0 Then chbRiver.Checked = True
            If (Options And 256) <> 0 Then chbRoads.Checked = True
            If (Options And 512) <> 0 Then chbHighway.Checked = True
            If (Options And 4) <> 0 Then chbUrban.Checked = True
            If (Options And 8) <> 0 Then chbForest.Checked = True
            If (Options And 16) <> 0 Then chbForest.Checked = True
            If (Options And 32) <> 0 Then chbLines.Checked = True
            If (Options And 64) <> 0 Then chbLinesOnly.Checked = True
            If (Options And 1024) <> 0 Then chbGrid.Checked = True
            If (Options And 2048) <> 0 Then chbGridFine.Checked = True
            If (Options And 4096) <> 0 Then chbGridNr.Checked = True
            If (Options And 65536) <> 0 Then chbEvenNmbrsOnly.Checked = True
            ' Transparent, Overwrite and UseExisting are set both ways, so after loading they
            ' always reflect the stored bits exactly.
            If (Options And 128) <> 0 Then
                chbTransparent.Checked = True
            Else
                chbTransparent.Checked = False
            End If
            If (Options And 8192) <> 0 Then chbMagVar.Checked = True
            If (Options And 16384) <> 0 Then
                chbOverwrite.Checked = True
            Else
                chbOverwrite.Checked = False
            End If

            If (Options And 32768) <> 0 Then
                chbUseExisting.Checked = True
            Else
                chbUseExisting.Checked = False
            End If


            'load resolution
            Try
                ' A missing or non-numeric value falls back to 0, which the branch below maps to
                ' the middle entry.
                Res = CType(Ini.INIRead(fName, "TerrainMap", "Res"), Integer)
            Catch ex As Exception
                Res = 0
            End Try

            ' Only the exact values 4096, 8192 and 16384 select indexes 0, 1 and 2. Any other
            ' value, 0 included, selects index 1, but Res itself keeps the value that was read.
            ' For example, Res = 5000 shows index 1 while Res stays 5000.
            If Res = 4096 Then 'highest
                cboResolution.SelectedIndex = 0
            ElseIf Res = 8192 Then  'medium
                cboResolution.SelectedIndex = 1
            ElseIf Res = 16384 Then  'light
                cboResolution.SelectedIndex = 2
            Else
                cboResolution.SelectedIndex = 1
            End If

            ' This runs after the bitmask so that, for a new terrain, the five feature boxes end
            ' up unchecked whatever the file said.
            If m_Newterrain Then 'reset values for new terrain
                chbForest.Checked = False
                chbHighway.Checked = False
                chbRiver.Checked = False
                chbRoads.Checked = False
                chbUrban.Checked = False
            End If
        End Sub

        Private Sub LoadHeightColor(ByVal fName As String)
            Dim colorText, sVal As String
            Dim Ini As New clsIni
            ' The existence check comes after clsIni is created, so a missing file just returns
            ' with ElvData and the width controls unchanged.
            If Not System.IO.File.Exists(fName) Then Exit Sub

            ' Each key has its own Try so that one missing or unparsable entry leaves that ElvData
            ' member at its previous value and does not stop the remaining keys from loading.
            Try
                ElvData.Height1 = CType(Ini.INIRead(fName, "TerrainMap", "Height1"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height2 = CType(Ini.INIRead(fName, "TerrainMap", "Height2"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height3 = CType(Ini.INIRead(fName, "TerrainMap", "Height3"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height4 = CType(Ini.INIRead(fName, "TerrainMap", "Height4"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height5 = CType(Ini.INIRead(fName, "TerrainMap", "Height5"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height6 = CType(Ini.INIRead(fName, "TerrainMap", "Height6"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height7 = CType(Ini.INIRead(fName, "TerrainMap", "Height7"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height8 = CType(Ini.INIRead(fName, "TerrainMap", "Height8"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height9 = CType(Ini.INIRead(fName, "TerrainMap", "Height9"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height10 = CType(Ini.INIRead(fName, "TerrainMap", "Height10"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height11 = CType(Ini.INIRead(fName, "TerrainMap", "Height11"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height12 = CType(Ini.INIRead(fName, "TerrainMap", "Height12"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height13 = CType(Ini.INIRead(fName, "TerrainMap", "Height13"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height14 = CType(Ini.INIRead(fName, "TerrainMap", "Height14"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height15 = CType(Ini.INIRead(fName, "TerrainMap", "Height15"), Integer)
            Catch ex As Exception
            End Try
            Try
                ElvData.Height16 = CType(Ini.INIRead(fName, "TerrainMap", "Height16"), Integer)
            Catch ex As Exception
            End Try
            Try
                ' NoForestHeight and WaterLim follow the same rule as the sixteen heights: keep
                ' the old value if the key cannot be converted to Integer.
                ElvData.NoForestHeight = CType(Ini.INIRead(fName, "TerrainMap", "NoForestHeight"), Integer)
            Catch ex As Exception
            End Try

            Try
                ElvData.WaterLim = CType(Ini.INIRead(fName, "TerrainMap", "WaterLim"), Integer)
            Catch ex As Exception
            End Try

            ' Color.FromArgb with three arguments throws when a component falls outside 0 to 255.
            ' That exception, like any thrown while reading the text, is swallowed, so the
            ' previous colour stays.
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color1")
                ElvData.Color1 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color2")
                ElvData.Color2 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color3")
                ElvData.Color3 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color4")
                ElvData.Color4 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color5")
                ElvData.Color5 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color6")
                ElvData.Color6 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color7")
                ElvData.Color7 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color8")
                ElvData.Color8 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color9")
                ElvData.Color9 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color10")
                ElvData.Color10 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color11")
                ElvData.Color11 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color12")
                ElvData.Color12 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color13")
                ElvData.Color13 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color14")
                ElvData.Color14 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color15")
                ElvData.Color15 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "Color16")
                ElvData.Color16 = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try
            Try
                ' The key is named ColorSea in the file but fills ElvData.ColorWater.
                colorText = Ini.INIRead(fName, "TerrainMap", "ColorSea")
                ElvData.ColorWater = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try

            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "ColorRiverLarge")
                ElvData.ColorRiverLarge = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try

            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "ColorRiverSmall")
                ElvData.ColorRiverSmall = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try

            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "ColorUrban")
                ElvData.ColorUrban = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try

            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "ColorRoad")
                ElvData.ColorRoad = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try

            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "ColorHighway")
                ElvData.ColorHighway = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try

            Try
                colorText = Ini.INIRead(fName, "TerrainMap", "ColorForest")
                ElvData.ColorForest = Color.FromArgb(GetR(colorText), GetG(colorText), GetB(colorText))
            Catch ex As Exception
            End Try

            Try
                ' Text that is not numeric skips both assignments and leaves the control
                ' unchanged. In-range text is compared and assigned through implicit conversion.
                ' For example, "45" sets 45, "5" falls outside 10 to 100 and sets 30, and "abc"
                ' changes nothing.
                sVal = Ini.INIRead(fName, "TerrainMap", "RoadWidth")
                If IsNumeric(sVal) Then
                    If sVal >= 10 And sVal <= 100 Then
                        numRoadWidth.Value = sVal
                    Else
                        numRoadWidth.Value = 30
                    End If
                End If
            Catch ex As Exception
                ' This also catches a value that passes the 10 to 100 check but lies outside the
                ' control's own Minimum or Maximum, since setting NumericUpDown.Value then throws.
                numRoadWidth.Value = 30
            End Try

            Try
                ' The same pattern applies here with the range 50 to 300 and a default of 150. For
                ' example, "40" sets 150 and "200" sets 200.
                sVal = Ini.INIRead(fName, "TerrainMap", "RiverWidth")
                If IsNumeric(sVal) Then
                    If sVal >= 50 And sVal <= 300 Then
                        numRiverWidth.Value = sVal
                    Else
                        numRiverWidth.Value = 150
                    End If
                End If
            Catch ex As Exception
                numRiverWidth.Value = 150
            End Try
        End Sub

        ''' <summary>
        ''' Only the three values LoadSetup reads are written. Heights, colours and widths are not
        ''' saved by this method, so a later LoadHeightColor reads whatever those keys already held
        ''' in the file.
        ''' </summary>
        Private Sub StoreData(ByVal fName As String)
            Dim Ini As New clsIni

            ' Options is written as a plain decimal number, so it parses back through the same
            ' CType conversion in LoadSetup and keeps every bit.
            Ini.INIWrite(fName, "TerrainMap", "Options", CStr(Options))
            Ini.INIWrite(fName, "TerrainMap", "LastBackup", LastBackup)
            ' Res is written exactly as it is held. A value that LoadSetup only displayed as the
            ' middle entry is written back unchanged unless it was updated in the meantime.
            Ini.INIWrite(fName, "TerrainMap", "Res", CStr(Res))
        End Sub

    End Class
End Namespace
