Namespace MissionCommander
Partial Public Class fclsElevationSelection
    Inherits System.Windows.Forms.Form

#Region "Form"

    ''' <summary>
    ''' Defaults first, then the stored options and colours of Setup.ini, then the controls.
    ''' </summary>
    Private Sub fclsElevationSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The folder is created here, so the backup dialogs and the fName built on Apply point
        ' into a folder that exists.
        HeightPath = fclsMain.ProgramPath & "\TerrainMap"
        If Not System.IO.Directory.Exists(HeightPath) Then System.IO.Directory.CreateDirectory(HeightPath)

        ' The controls are filled only after the values are read. SetColors paints the labels from
        ' ElvData, SetHeights puts the stored heights into the boxes with their floors dropped,
        ' and CheckHeights then restores the 10 ft floors and writes the range labels.
        SetDefaults()
        LoadSetup(fclsMain.SetupFileName)
        LoadHeightColor(fclsMain.SetupFileName)
        SetColors()
        SetHeights()
        CheckHeights()
    End Sub

    ''' <summary>
    ''' btnApply carries DialogResult.OK: ElvData, WaterLim, Options, Res and fName are final when
    ''' the form closes. The heights and colours are kept in Setup.ini for the next map.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ApplyHeights()
        ' WaterLim is copied into ElvData before both saves, so the WaterLim key written by
        ' SaveHeightColor holds this dialog's value.
        ElvData.WaterLim = WaterLim
        SetOptions()
        ' Res is read again here, so it matches the list even if the list's change handler never
        ' ran.
        Res = GetRes()
        StoreData(fclsMain.SetupFileName)
        SaveHeightColor(fclsMain.SetupFileName)
        ' fName is the folder plus the theater name of the first campaign entry, with no extension
        ' added here.
        fName = HeightPath & "\" & fclsMain.CampaignTable(0).TheaterName
    End Sub

    Private Sub btnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        ' Uses the same refresh order as Load but skips Setup.ini. The defaults replace only
        ' ElvData and the controls until Apply stores them.
        SetDefaults()
        SetColors()
        SetHeights()
        CheckHeights()
    End Sub

    Private Sub btnAllWhite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllWhite.Click
        ' Only the sixteen height bands turn white. The sea level, river, road, highway, urban and
        ' forest colours are kept.
        ElvData.Color1 = Color.White
        ElvData.Color2 = Color.White
        ElvData.Color3 = Color.White
        ElvData.Color4 = Color.White
        ElvData.Color5 = Color.White
        ElvData.Color6 = Color.White
        ElvData.Color7 = Color.White
        ElvData.Color8 = Color.White
        ElvData.Color9 = Color.White
        ElvData.Color10 = Color.White
        ElvData.Color11 = Color.White
        ElvData.Color12 = Color.White
        ElvData.Color13 = Color.White
        ElvData.Color14 = Color.White
        ElvData.Color15 = Color.White
        ElvData.Color16 = Color.White
        SetColors()
    End Sub

    ''' <summary>
    ''' The chart palette: light greens in the lowlands rising through tan to brown and grey.
    ''' </summary>
    Private Sub btnSkyvector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkyvector.Click
        ' Sea level and the sixteen bands are replaced. Rivers, roads, highway, urban and forest
        ' keep their colours, and the heights are not touched.
        ElvData.ColorWater = Color.FromArgb(184, 214, 232)
        ElvData.Color1 = Color.FromArgb(200, 225, 190)
        ElvData.Color2 = Color.FromArgb(214, 230, 190)
        ElvData.Color3 = Color.FromArgb(228, 234, 192)
        ElvData.Color4 = Color.FromArgb(240, 238, 196)
        ElvData.Color5 = Color.FromArgb(246, 232, 190)
        ElvData.Color6 = Color.FromArgb(244, 222, 178)
        ElvData.Color7 = Color.FromArgb(238, 210, 164)
        ElvData.Color8 = Color.FromArgb(230, 196, 150)
        ElvData.Color9 = Color.FromArgb(220, 182, 138)
        ElvData.Color10 = Color.FromArgb(208, 168, 126)
        ElvData.Color11 = Color.FromArgb(196, 154, 116)
        ElvData.Color12 = Color.FromArgb(182, 142, 108)
        ElvData.Color13 = Color.FromArgb(168, 132, 104)
        ElvData.Color14 = Color.FromArgb(160, 150, 140)
        ElvData.Color15 = Color.FromArgb(196, 196, 196)
        ElvData.Color16 = Color.FromArgb(240, 240, 240)
        SetColors()
    End Sub

    Private Sub btnLoadBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadBackup.Click
        Dim FD As New OpenFileDialog

        ' When no earlier file exists, the dialog starts at the theater's "_Elv.ini" file in the
        ' TerrainMap folder, named after the first campaign entry.
        If Not System.IO.File.Exists(LastBackup) Then
            LastBackup = HeightPath & "\" & fclsMain.CampaignTable(0).TheaterName & "_Elv.ini"
        End If
        FD.FileName = LastBackup
        FD.Filter = "ini|*.ini"
        If FD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The picked file goes through the same refresh as Load. LastBackup changes only when
            ' a file was picked, so Cancel keeps the next default.
            LoadHeightColor(FD.FileName)
            LastBackup = FD.FileName
            SetColors()
            SetHeights()
            CheckHeights()
        End If
    End Sub

    Private Sub btnSaveBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveBackup.Click
        Dim SD As New SaveFileDialog

        If Not System.IO.File.Exists(LastBackup) Then
            LastBackup = HeightPath & "\" & fclsMain.CampaignTable(0).TheaterName & "_Elv.ini"
        End If
        SD.FileName = LastBackup
        SD.Filter = "ini|*.ini"
        If SD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' ApplyHeights and the WaterLim copy run in the same order as on Apply, so the backup
            ' holds the values Apply would store.
            ApplyHeights()
            ElvData.WaterLim = WaterLim
            ' ChangeExtension forces ".ini" whatever the user typed, so "Maps.txt" is written as
            ' "Maps.ini". LastBackup keeps that name for the next dialog.
            SaveHeightColor(System.IO.Path.ChangeExtension(SD.FileName, ".ini"))
            LastBackup = System.IO.Path.ChangeExtension(SD.FileName, ".ini")
        End If
    End Sub

    ''' <summary>
    ''' The river and road info buttons share this handler.
    ''' </summary>
    Private Sub btnRiverInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRiverInfo.Click, btnRoadInfo.Click
        ShowInfo()
    End Sub

    Private Sub cboResolution_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResolution.SelectedIndexChanged
        ' Keeps Res in step with the list. GetRes holds the index-to-size mapping.
        Res = GetRes()
    End Sub

#End Region

#Region "Colours"

    ''' <summary>
    ''' Index 0 is the sea level colour, 1 to 16 the bands; 17 to 22 are rivers large, rivers
    ''' small, road, highway, urban and forest.
    ''' </summary>
    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCsealevel.Click, _
        btnC1.Click, btnC2.Click, btnC3.Click, btnC4.Click, btnC5.Click, btnC6.Click, btnC7.Click, btnC8.Click, _
        btnC9.Click, btnC10.Click, btnC11.Click, btnC12.Click, btnC13.Click, btnC14.Click, btnC15.Click, btnC16.Click, _
        btnCriverLarge.Click, btnCriverSmall.Click, btnCroad.Click, btnCHighway.Click, btnCurban.Click, btnCforest.Click
        ' Substring(3) drops the "btn" prefix: "btnC5" gives "C5" and colour 5, "btnCsealevel"
        ' gives 0, and "btnCforest" gives 22.
        Dim Nr As Integer = ColorNr(CType(sender, Control).Name.Substring(3))
        Dim CD As New ColorDialog

        ' The dialog opens on the current colour. Cancel changes nothing, and OK stores the new
        ' colour and repaints every label.
        CD.Color = GetColor(Nr)
        If CD.ShowDialog = Windows.Forms.DialogResult.OK Then
            SetColor(Nr, CD.Color)
            SetColors()
        End If
    End Sub

    ''' <summary>
    ''' On a colour label the left button copies its colour to the clipboard label and the right
    ''' button pastes the clipboard colour onto it.
    ''' </summary>
    Private Sub lblColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblWater.MouseClick, _
        lblColor1.MouseClick, lblColor2.MouseClick, lblColor3.MouseClick, lblColor4.MouseClick, lblColor5.MouseClick, _
        lblColor6.MouseClick, lblColor7.MouseClick, lblColor8.MouseClick, lblColor9.MouseClick, lblColor10.MouseClick, _
        lblColor11.MouseClick, lblColor12.MouseClick, lblColor13.MouseClick, lblColor14.MouseClick, lblColor15.MouseClick, _
        lblColor16.MouseClick, lblRiverLarge.MouseClick, lblRiverSmall.MouseClick, lblRoad.MouseClick, lblHighway.MouseClick, _
        lblUrban.MouseClick, lblForest.MouseClick
        ' Substring(3) drops "lbl": "lblColor5" gives "Color5" and colour 5, "lblWater" gives 0,
        ' and "lblForest" gives 22. These are the same numbers btnColor_Click produces, so a label
        ' and its button address one colour.
        Dim Nr As Integer = ColorNr(CType(sender, Control).Name.Substring(3))

        If e.Button = Windows.Forms.MouseButtons.Left Then
            CopyColor = GetColor(Nr)
            lblClipboard.BackColor = CopyColor
            ' lblRgb shows "R, G, B" with spaces, a form ColorPart can split back into its parts.
            lblRgb.Text = CStr(CopyColor.R) & ", " & CStr(CopyColor.G) & ", " & CStr(CopyColor.B)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' CopyColor stays Color.Empty until a left click has copied a colour, so a right click
            ' before that pastes nothing.
            If CopyColor.IsEmpty Then Exit Sub
            SetColor(Nr, CopyColor)
            SetColors()
        End If
    End Sub

    ''' <summary>
    ''' Colour number of a control name without its prefix ("C5", "Color5", "Water", "Cforest").
    ''' </summary>
    Private Function ColorNr(ByVal Name As String) As Integer
        ' Names are compared in lower case. Both the label form ("Forest") and the button form
        ' ("Cforest") of each feature colour match, whatever their case.
        Select Case LCase(Name)
            Case "water", "csealevel" : Return 0
            Case "riverlarge", "criverlarge" : Return 17
            Case "riversmall", "criversmall" : Return 18
            Case "road", "croad" : Return 19
            Case "highway", "chighway" : Return 20
            Case "urban", "curban" : Return 21
            Case "forest", "cforest" : Return 22
        End Select
        ' Band names fall through to here. Leading C, c, o, l and r are trimmed and Val reads the
        ' digits that remain, so "C12" and "Color12" both give 12. A name with no digits gives 0,
        ' the sea level colour.
        Return CInt(Val(Name.TrimStart("C"c, "c"c, "o"c, "l"c, "r"c)))
    End Function

    ''' <summary>
    ''' Follows the ColorNr numbering: 0 is sea level, 1 to 16 are the bands, and 17 to 22 are the
    ''' map features.
    ''' </summary>
    Private Function GetColor(ByVal Nr As Integer) As Color
        Select Case Nr
            Case 0 : Return ElvData.ColorWater
            Case 1 : Return ElvData.Color1
            Case 2 : Return ElvData.Color2
            Case 3 : Return ElvData.Color3
            Case 4 : Return ElvData.Color4
            Case 5 : Return ElvData.Color5
            Case 6 : Return ElvData.Color6
            Case 7 : Return ElvData.Color7
            Case 8 : Return ElvData.Color8
            Case 9 : Return ElvData.Color9
            Case 10 : Return ElvData.Color10
            Case 11 : Return ElvData.Color11
            Case 12 : Return ElvData.Color12
            Case 13 : Return ElvData.Color13
            Case 14 : Return ElvData.Color14
            Case 15 : Return ElvData.Color15
            Case 16 : Return ElvData.Color16
            Case 17 : Return ElvData.ColorRiverLarge
            Case 18 : Return ElvData.ColorRiverSmall
            Case 19 : Return ElvData.ColorRoad
            Case 20 : Return ElvData.ColorHighway
            Case 21 : Return ElvData.ColorUrban
            Case 22 : Return ElvData.ColorForest
        End Select
        ' Any other number gives Color.Empty, which the paste in lblColor_MouseClick treats as
        ' nothing copied.
        Return Color.Empty
    End Function

    ''' <summary>
    ''' Uses the same numbering as GetColor. A number outside 0 to 22 changes nothing.
    ''' </summary>
    Private Sub SetColor(ByVal Nr As Integer, ByVal NewColor As Color)
        Select Case Nr
            Case 0 : ElvData.ColorWater = NewColor
            Case 1 : ElvData.Color1 = NewColor
            Case 2 : ElvData.Color2 = NewColor
            Case 3 : ElvData.Color3 = NewColor
            Case 4 : ElvData.Color4 = NewColor
            Case 5 : ElvData.Color5 = NewColor
            Case 6 : ElvData.Color6 = NewColor
            Case 7 : ElvData.Color7 = NewColor
            Case 8 : ElvData.Color8 = NewColor
            Case 9 : ElvData.Color9 = NewColor
            Case 10 : ElvData.Color10 = NewColor
            Case 11 : ElvData.Color11 = NewColor
            Case 12 : ElvData.Color12 = NewColor
            Case 13 : ElvData.Color13 = NewColor
            Case 14 : ElvData.Color14 = NewColor
            Case 15 : ElvData.Color15 = NewColor
            Case 16 : ElvData.Color16 = NewColor
            Case 17 : ElvData.ColorRiverLarge = NewColor
            Case 18 : ElvData.ColorRiverSmall = NewColor
            Case 19 : ElvData.ColorRoad = NewColor
            Case 20 : ElvData.ColorHighway = NewColor
            Case 21 : ElvData.ColorUrban = NewColor
            Case 22 : ElvData.ColorForest = NewColor
        End Select
    End Sub

    ''' <summary>
    ''' Only repaints the labels from ElvData. Every path that changes ElvData calls this afterwards
    ''' to show the change.
    ''' </summary>
    Private Sub SetColors()
        lblWater.BackColor = ElvData.ColorWater
        lblColor1.BackColor = ElvData.Color1
        lblColor2.BackColor = ElvData.Color2
        lblColor3.BackColor = ElvData.Color3
        lblColor4.BackColor = ElvData.Color4
        lblColor5.BackColor = ElvData.Color5
        lblColor6.BackColor = ElvData.Color6
        lblColor7.BackColor = ElvData.Color7
        lblColor8.BackColor = ElvData.Color8
        lblColor9.BackColor = ElvData.Color9
        lblColor10.BackColor = ElvData.Color10
        lblColor11.BackColor = ElvData.Color11
        lblColor12.BackColor = ElvData.Color12
        lblColor13.BackColor = ElvData.Color13
        lblColor14.BackColor = ElvData.Color14
        lblColor15.BackColor = ElvData.Color15
        lblColor16.BackColor = ElvData.Color16
        lblRiverLarge.BackColor = ElvData.ColorRiverLarge
        lblRiverSmall.BackColor = ElvData.ColorRiverSmall
        lblRoad.BackColor = ElvData.ColorRoad
        lblHighway.BackColor = ElvData.ColorHighway
        lblUrban.BackColor = ElvData.ColorUrban
        lblForest.BackColor = ElvData.ColorForest
    End Sub

    ''' <summary>
    ''' Red part of an "R, G, B" text; -1 when it is not a number.
    ''' </summary>
    Private Function GetR(ByVal Col As String) As Integer
        ' "200, 225, 190" gives 200. "x, 225, 190" gives -1.
        Return ColorPart(Col, 0)
    End Function

    Private Function GetG(ByVal Col As String) As Integer
        Return ColorPart(Col, 1)
    End Function

    Private Function GetB(ByVal Col As String) As Integer
        Return ColorPart(Col, 2)
    End Function

    ''' <summary>
    ''' Each part is trimmed before the number test, so spaces after the commas are allowed. An
    ''' index past the last part, such as the blue part of "200, 225", gives -1.
    ''' </summary>
    Private Function ColorPart(ByVal Col As String, ByVal Index As Integer) As Integer
        Dim Parts() As String = Col.Split(","c)
        If Index < Parts.Length AndAlso IsNumeric(Trim(Parts(Index))) Then Return CInt(Trim(Parts(Index)))
        Return -1
    End Function

#End Region

#Region "Heights"

    Private Sub numHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight1.ValueChanged, _
        numHeight2.ValueChanged, numHeight3.ValueChanged, numHeight4.ValueChanged, numHeight5.ValueChanged, _
        numHeight6.ValueChanged, numHeight7.ValueChanged, numHeight8.ValueChanged, numHeight9.ValueChanged, _
        numHeight10.ValueChanged, numHeight11.ValueChanged, numHeight12.ValueChanged, numHeight13.ValueChanged, _
        numHeight14.ValueChanged, numHeight15.ValueChanged
        ' Any band change reruns the floor check, so the minimum of the box above follows it.
        CheckHeights()
    End Sub

    ''' <summary>
    ''' There are fifteen boxes, because band 16 has no upper bound to edit.
    ''' </summary>
    Private Function HeightControls() As NumericUpDown()
        Return New NumericUpDown() {numHeight1, numHeight2, numHeight3, numHeight4, numHeight5, numHeight6, numHeight7, _
            numHeight8, numHeight9, numHeight10, numHeight11, numHeight12, numHeight13, numHeight14, numHeight15}
    End Function

    ''' <summary>
    ''' There are sixteen labels, one more than the boxes. Label i+1 shows the range from box i up
    ''' to box i+1.
    ''' </summary>
    Private Function ColorLabels() As Label()
        Return New Label() {lblColor1, lblColor2, lblColor3, lblColor4, lblColor5, lblColor6, lblColor7, lblColor8, _
            lblColor9, lblColor10, lblColor11, lblColor12, lblColor13, lblColor14, lblColor15, lblColor16}
    End Function

    ''' <summary>
    ''' Each band lies at least 10 ft above the one below; the labels show the band's range, band
    ''' 16 covers all above band 15.
    ''' </summary>
    Private Sub CheckHeights()
        ' SetHeights and SetDefaults set Ignore while they load values, so floors are not applied
        ' to half-filled boxes.
        If Ignore Then Exit Sub
        Dim Nums() As NumericUpDown = HeightControls()
        Dim Lbls() As Label = ColorLabels()

        For i As Integer = 1 To Nums.Length - 1
            ' Each floor is the box below plus 10: with band 1 at 100, band 2 can't go below 110.
            ' When the new Minimum lies above a box's value, NumericUpDown raises the value to it,
            ' so lifting a low band pushes the bands above it up.
            Nums(i).Minimum = Nums(i - 1).Value + 10
        Next
        ' With the default heights, label 1 reads "0' - 100'" and label 2 reads "100' - 250'".
        Lbls(0).Text = "0' - " & CStr(Nums(0).Value) & "'"
        For i As Integer = 1 To Nums.Length - 1
            Lbls(i).Text = CStr(Nums(i - 1).Value) & "' - " & CStr(Nums(i).Value) & "'"
        Next
        ' Band 16 has no box of its own. With the defaults it reads "10000' ---".
        Lbls(15).Text = CStr(Nums(14).Value) & "' ---"
    End Sub

    Private Sub SetHeights()
        Dim Nums() As NumericUpDown = HeightControls()
        ' H holds Height1 to Height15 only. Height16 has no box and stays in ElvData as it is.
        Dim H() As Integer = {ElvData.Height1, ElvData.Height2, ElvData.Height3, ElvData.Height4, ElvData.Height5, _
            ElvData.Height6, ElvData.Height7, ElvData.Height8, ElvData.Height9, ElvData.Height10, ElvData.Height11, _
            ElvData.Height12, ElvData.Height13, ElvData.Height14, ElvData.Height15}

        ' Floors are dropped first so that lower stored heights can be set.
        Ignore = True
        For i As Integer = 0 To Nums.Length - 1
            ' The floor is dropped to 0 before the value is set. Otherwise a stored height below a
            ' floor left from an earlier check would be out of range and NumericUpDown would
            ' throw.
            Nums(i).Minimum = 0
            ' The ceiling is raised for a stored height above it, so the value fits. Negative
            ' heights are set as 0.
            If H(i) > Nums(i).Maximum Then Nums(i).Maximum = H(i)
            Nums(i).Value = Math.Max(H(i), 0)
        Next
        ' The forest and water limits are set only when they fit their boxes, and the forest limit
        ' only when it is above 0. Otherwise the box keeps its current value.
        If ElvData.NoForestHeight > 0 And ElvData.NoForestHeight <= numNoForestHeight.Maximum Then numNoForestHeight.Value = ElvData.NoForestHeight
        If ElvData.WaterLim >= numWaterLim.Minimum And ElvData.WaterLim <= numWaterLim.Maximum Then numWaterLim.Value = CDec(ElvData.WaterLim)
        ' The floors are not restored here. Every caller runs CheckHeights right after.
        Ignore = False
    End Sub

    ''' <summary>
    ''' Band heights in feet and the default colours: greens for the lowlands, then yellow and
    ''' browns, grey and white for the peaks.
    ''' </summary>
    Private Sub SetDefaults()
        ' Only ElvData changes here. The boxes and labels are filled afterwards by SetHeights and
        ' SetColors.
        Ignore = True
        ElvData.Height1 = 100
        ElvData.Height2 = 250
        ElvData.Height3 = 500
        ElvData.Height4 = 750
        ElvData.Height5 = 1000
        ElvData.Height6 = 1500
        ElvData.Height7 = 2000
        ElvData.Height8 = 2500
        ElvData.Height9 = 3000
        ElvData.Height10 = 4000
        ElvData.Height11 = 5000
        ElvData.Height12 = 6000
        ElvData.Height13 = 7000
        ElvData.Height14 = 8000
        ElvData.Height15 = 10000
        ' Height16 and NoForestHeight both start at 30000, above the 10000 of band 15.
        ElvData.Height16 = 30000
        ElvData.NoForestHeight = 30000
        ElvData.WaterLim = 1

        ElvData.ColorWater = Color.FromArgb(153, 204, 255)
        ElvData.Color1 = Color.FromArgb(227, 255, 227)
        ElvData.Color2 = Color.FromArgb(191, 255, 191)
        ElvData.Color3 = Color.FromArgb(151, 255, 151)
        ElvData.Color4 = Color.FromArgb(113, 255, 113)
        ElvData.Color5 = Color.FromArgb(70, 255, 70)
        ElvData.Color6 = Color.FromArgb(6, 255, 6)
        ElvData.Color7 = Color.FromArgb(0, 236, 0)
        ElvData.Color8 = Color.FromArgb(0, 217, 0)
        ElvData.Color9 = Color.FromArgb(255, 245, 200)
        ElvData.Color10 = Color.FromArgb(255, 237, 151)
        ElvData.Color11 = Color.FromArgb(233, 182, 143)
        ElvData.Color12 = Color.FromArgb(228, 164, 116)
        ElvData.Color13 = Color.FromArgb(223, 143, 85)
        ElvData.Color14 = Color.FromArgb(128, 128, 128)
        ElvData.Color15 = Color.FromArgb(192, 192, 192)
        ElvData.Color16 = Color.FromArgb(255, 255, 255)
        ElvData.ColorRiverLarge = Color.FromArgb(0, 102, 204)
        ElvData.ColorRiverSmall = Color.FromArgb(51, 153, 255)
        ElvData.ColorRoad = Color.FromArgb(204, 102, 0)
        ElvData.ColorHighway = Color.FromArgb(204, 0, 0)
        ElvData.ColorUrban = Color.FromArgb(220, 220, 220)
        ElvData.ColorForest = Color.FromArgb(0, 153, 0)
        Ignore = False
    End Sub

#End Region

#Region "Options and files"

    ''' <summary>
    ''' Rebuilds Options from the check boxes with the bits LoadSetup reads.
    ''' </summary>
    Private Sub SetOptions()
        ' Each checked box adds its bit. Elevation, rivers and grid checked give 1 + 2 + 1024 =
        ' 1027. The value 16 is not set by any box here.
        Options = 0
        If chbElv.Checked Then Options = Options Or 1
        If chbRiver.Checked Then Options = Options Or 2
        If chbUrban.Checked Then Options = Options Or 4
        If chbForest.Checked Then Options = Options Or 8
        If chbLines.Checked Then Options = Options Or 32
        If chbLinesOnly.Checked Then Options = Options Or 64
        If chbTransparent.Checked Then Options = Options Or 128
        If chbRoads.Checked Then Options = Options Or 256
        If chbHighway.Checked Then Options = Options Or 512
        If chbGrid.Checked Then Options = Options Or 1024
        If chbGridFine.Checked Then Options = Options Or 2048
        If chbGridNr.Checked Then Options = Options Or 4096
        If chbMagVar.Checked Then Options = Options Or 8192
        If chbOverwrite.Checked Then Options = Options Or 16384
        If chbUseExisting.Checked Then Options = Options Or 32768
        If chbEvenNmbrsOnly.Checked Then Options = Options Or 65536
    End Sub

    ''' <summary>
    ''' Pixel size of the list entry, the same mapping LoadSetup reads back.
    ''' </summary>
    Private Function GetRes() As Integer
        ' Index 0 gives 4096 and index 2 gives 16384. Index 1 and any other index, including -1
        ' when nothing is selected, give 8192.
        Select Case cboResolution.SelectedIndex
            Case 0 : Return 4096
            Case 2 : Return 16384
        End Select
        Return 8192
    End Function

    ''' <summary>
    ''' Writes the keys LoadHeightColor reads, in its "R,G,B" form.
    ''' </summary>
    Private Sub SaveHeightColor(ByVal fName As String)
        ' Every key goes to the TerrainMap section of the given file, which is Setup.ini on Apply
        ' or the chosen backup file.
        Dim Ini As New clsIni
        Dim H() As Integer = {ElvData.Height1, ElvData.Height2, ElvData.Height3, ElvData.Height4, ElvData.Height5, _
            ElvData.Height6, ElvData.Height7, ElvData.Height8, ElvData.Height9, ElvData.Height10, ElvData.Height11, _
            ElvData.Height12, ElvData.Height13, ElvData.Height14, ElvData.Height15, ElvData.Height16}

        ' Writes Height1 to Height16, including Height16, which no box edits.
        For i As Integer = 0 To H.Length - 1
            Ini.INIWrite(fName, "TerrainMap", "Height" & CStr(i + 1), CStr(H(i)))
        Next
        Ini.INIWrite(fName, "TerrainMap", "NoForestHeight", CStr(ElvData.NoForestHeight))
        ' CInt rounds WaterLim to a whole number, so 1.6 is written as 2.
        Ini.INIWrite(fName, "TerrainMap", "WaterLim", CStr(CInt(ElvData.WaterLim)))
        For i As Integer = 1 To 16
            ' The bands go through GetColor, so keys Color1 to Color16 follow the button
            ' numbering. The sea level colour is written separately as ColorSea.
            Ini.INIWrite(fName, "TerrainMap", "Color" & CStr(i), RgbText(GetColor(i)))
        Next
        Ini.INIWrite(fName, "TerrainMap", "ColorSea", RgbText(ElvData.ColorWater))
        Ini.INIWrite(fName, "TerrainMap", "ColorRiverLarge", RgbText(ElvData.ColorRiverLarge))
        Ini.INIWrite(fName, "TerrainMap", "ColorRiverSmall", RgbText(ElvData.ColorRiverSmall))
        Ini.INIWrite(fName, "TerrainMap", "ColorUrban", RgbText(ElvData.ColorUrban))
        Ini.INIWrite(fName, "TerrainMap", "ColorRoad", RgbText(ElvData.ColorRoad))
        Ini.INIWrite(fName, "TerrainMap", "ColorHighway", RgbText(ElvData.ColorHighway))
        Ini.INIWrite(fName, "TerrainMap", "ColorForest", RgbText(ElvData.ColorForest))
        ' The road and river widths come straight from their boxes, not from ElvData.
        Ini.INIWrite(fName, "TerrainMap", "RoadWidth", CStr(numRoadWidth.Value))
        Ini.INIWrite(fName, "TerrainMap", "RiverWidth", CStr(numRiverWidth.Value))
    End Sub

    Private Function RgbText(ByVal C As Color) As String
        ' Alpha is dropped. Color.FromArgb(153, 204, 255) becomes "153,204,255", without the
        ' spaces lblRgb shows.
        Return CStr(C.R) & "," & CStr(C.G) & "," & CStr(C.B)
    End Function

#End Region

End Class
End Namespace
