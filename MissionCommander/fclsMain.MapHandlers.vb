Imports System.IO

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Map filters"

    ''' <summary>
    ''' True while the type combos are being filled, so their selection does not redraw.
    ''' </summary>
    Private blnFillingFilters As Boolean = False

    ''' <summary>
    ''' Every objective and unit filter box redraws the map with its new state.
    ''' </summary>
    Private Sub MapFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshMap.Click, _
        chbAirDefence.Click, chbAirDefenceSubType.Click, chbAirports.Click, chbArmyBase.Click, chbArmyBaseSubType.Click, _
        chbBorder.Click, chbBridge.Click, chbCCC.Click, chbChemical.Click, chbDepot.Click, chbDepotSubType.Click, _
        chbFactory.Click, chbFortification.Click, chbFrontLine.Click, chbHarts.Click, chbHighwayStrips.Click, _
        chbHilltop.Click, chbIntersection.Click, chbMaritimePatrol.Click, chbNoObjLinks.Click, chbNuclearPlant.Click, _
        chbPort.Click, chbPowerPlant.Click, chbRadar.Click, chbRadioTower.Click, chbSamCapOnly.Click, chbSecLine.Click, _
        chbShowLinks.Click, chbThdLine.Click, chbBatInBrigadeOnly.Click, chbLandAirMobile.Click, chbLandArmor.Click, _
        chbLandArmoredCav.Click, chbLandEngineer.Click, chbLandHq.Click, chbLandInfantry.Click, chbLandMarine.Click, _
        chbLandMech.Click, chbLandMissile.Click, chbLandRockets.Click, chbLandSpArt.Click, chbLandTowedArt.Click, _
        chbSeaAmphibious.Click, chbSeaCruiser.Click, chbSeaDestroyer.Click, chbSeaFrigate.Click, chbSeaPatrol.Click, _
        chbSeaTanker.Click, chbFilterUnitsMoving.Click, chbShowInactiveOnly.Click, _
        chbAllObjectives.Click, chbBeach.Click, chbCity.Click, chbTown.Click, chbVillage.Click, chbRefinery.Click, _
        chbVorTac.Click, chbNoName.Click, chbSquadrons.Click, chbFlights.Click, chbBrigade.Click, chbBattalion.Click, _
        chbLandSam.Click, chbLandAAA.Click, chbLandSupport.Click, chbSeaCarrier.Click, chbSeaSupply.Click, _
        chbFighter.Click, chbAttack.Click, chbBomber.Click, chbAwacsJstarEcm.Click, chbTanker.Click, chbTransport.Click, _
        chbRecon.Click, chbAsw.Click, chbAttackHeli.Click, chbHeli.Click, chbSeaTransport.Click
        ' A CheckBox raises Click after its Checked state has flipped, so Draw already sees the
        ' new filter state. Setting Checked from code raises no Click, so the All boxes and icon
        ' panels below must call Draw themselves.
        Draw()
    End Sub

    ''' <summary>
    ''' These handlers use change events rather than Click, so they also redraw when the value is
    ''' changed from code, not only by the user.
    ''' </summary>
    Private Sub MapFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbNames.CheckedChanged, _
        chbShowAobj.CheckedChanged, numAirDefenceSubType.ValueChanged, cboLandUnitOrders.SelectedIndexChanged
        Draw()
    End Sub

    ''' <summary>
    ''' Link mode shows the links it edits.
    ''' </summary>
    Private Sub chbLinkMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbLinkMode.CheckedChanged
        ' Checking chbShowLinks from code raises no Click on it, so MapFilter_Click does not run
        ' and the map is drawn only once, by the next line.
        If chbLinkMode.Checked Then chbShowLinks.Checked = True
        Draw()
    End Sub

    ''' <summary>
    ''' The exact-location boxes are each other's opposite.
    ''' </summary>
    Private Sub chbShowExactLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbShowExactLocation.Click
        ' Setting the other box's Checked from code does not raise that box's Click, so the two
        ' handlers never call each other in a loop.
        chbHideExactLocation.Checked = Not chbShowExactLocation.Checked
        Draw()
    End Sub

    ''' <summary>
    ''' Mirror of chbShowExactLocation_Click; keeping the two boxes opposite relies on neither being
    ''' changed from code without the other.
    ''' </summary>
    Private Sub chbHideExactLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbHideExactLocation.Click
        chbShowExactLocation.Checked = Not chbHideExactLocation.Checked
        Draw()
    End Sub

    ''' <summary>
    ''' This array alone decides which boxes chbAllLand sets. A new land filter box stays outside
    ''' All Land until it is added here.
    ''' </summary>
    Private Function LandBoxes() As CheckBox()
        Return New CheckBox() {chbLandAirMobile, chbLandArmor, chbLandArmoredCav, chbLandEngineer, chbLandHq, chbLandInfantry, _
            chbLandMarine, chbLandMech, chbLandMissile, chbLandRockets, chbLandSpArt, chbLandTowedArt, chbLandSam, chbLandAAA, _
            chbLandAirdefence, chbLandSupport, chbBrigade, chbBattalion}
    End Function

    ''' <summary>
    ''' This array alone decides which boxes chbAllSea sets.
    ''' </summary>
    Private Function SeaBoxes() As CheckBox()
        Return New CheckBox() {chbSeaAmphibious, chbSeaCarrier, chbSeaCruiser, chbSeaDestroyer, chbSeaFrigate, chbSeaPatrol, _
            chbSeaSupply, chbSeaTanker, chbSeaTransport}
    End Function

    ''' <summary>
    ''' This array alone decides which boxes chbAllAir sets.
    ''' </summary>
    Private Function AirBoxes() As CheckBox()
        Return New CheckBox() {chbSquadrons, chbFlights, chbFighter, chbAttack, chbBomber, chbAwacsJstarEcm, chbTanker, _
            chbTransport, chbRecon, chbAsw, chbAttackHeli, chbHeli}
    End Function

    ''' <summary>
    ''' The All boxes set every box of their kind to their own state.
    ''' </summary>
    Private Sub chbAllLand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbAllLand.Click
        ' Each assignment raises only CheckedChanged on the box, not Click, so the per-box
        ' handlers do not redraw. The single Draw after the loop covers the whole set.
        For Each chb As CheckBox In LandBoxes()
            chb.Checked = chbAllLand.Checked
        Next
        Draw()
    End Sub

    Private Sub chbAllSea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbAllSea.Click
        For Each chb As CheckBox In SeaBoxes()
            chb.Checked = chbAllSea.Checked
        Next
        Draw()
    End Sub

    ''' <summary>
    ''' Unlike the land and sea All boxes, this handler runs on CheckedChanged, so it also fires
    ''' when chbAllAir is changed from code.
    ''' </summary>
    Private Sub chbAllAir_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbAllAir.CheckedChanged
        For Each chb As CheckBox In AirBoxes()
            chb.Checked = chbAllAir.Checked
        Next
        Draw()
    End Sub

    ''' <summary>
    ''' An icon panel switches the filter box of its kind.
    ''' </summary>
    Private Sub pnlIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlIconSeaAmphibious.Click, _
        pnlIconSeaCarrier.Click, pnlIconSeaCruiser.Click, pnlIconSeaFrigate.Click, pnlIconSeaPatrol.Click, pnlIconSeaSupply.Click, _
        pnlIconSeaTanker.Click, pnlIconSeaTransport.Click, pnlIconAirAntiSub.Click, pnlIconAirAttack.Click, pnlIconAirAttackHeli.Click, _
        pnlIconAirAwacs.Click, pnlIconAirBomber.Click, pnlIconAirFighter.Click, pnlIconAirFlights.Click, pnlIconAirHeli.Click, _
        pnlIconAirRecon.Click, pnlIconAirSquadron.Click, pnlIconAirTanker.Click, pnlIconAirTransport.Click
        ' The panel is matched to its filter box by its Name string, so all icon panels can share
        ' one handler.
        Dim chb As CheckBox = IconBox(CType(sender, Control).Name)
        ' A panel with no entry in IconBox gets Nothing back, and its click is ignored.
        If chb Is Nothing Then Exit Sub
        ' The toggle is made from code and raises no Click on the box, hence the Draw call that
        ' follows.
        chb.Checked = Not chb.Checked
        Draw()
    End Sub

    ''' <summary>
    ''' The lookup is by designer Name. Renaming a panel or a box without changing this table makes
    ''' its icon click quietly do nothing. Some panel names differ from their box names, for example
    ''' pnlIconAirAntiSub maps to chbAsw.
    ''' </summary>
    Private Function IconBox(ByVal Name As String) As CheckBox
        Select Case Name
            Case "pnlIconSeaAmphibious" : Return chbSeaAmphibious
            Case "pnlIconSeaCarrier" : Return chbSeaCarrier
            Case "pnlIconSeaCruiser" : Return chbSeaCruiser
            Case "pnlIconSeaFrigate" : Return chbSeaFrigate
            Case "pnlIconSeaPatrol" : Return chbSeaPatrol
            Case "pnlIconSeaSupply" : Return chbSeaSupply
            Case "pnlIconSeaTransport" : Return chbSeaTransport
            Case "pnlIconSeaTanker" : Return chbSeaTanker
            Case "pnlIconAirAntiSub" : Return chbAsw
            Case "pnlIconAirAttack" : Return chbAttack
            Case "pnlIconAirAttackHeli" : Return chbAttackHeli
            Case "pnlIconAirHeli" : Return chbHeli
            Case "pnlIconAirAwacs" : Return chbAwacsJstarEcm
            Case "pnlIconAirBomber" : Return chbBomber
            Case "pnlIconAirFighter" : Return chbFighter
            Case "pnlIconAirFlights" : Return chbFlights
            Case "pnlIconAirRecon" : Return chbRecon
            Case "pnlIconAirSquadron" : Return chbSquadrons
            Case "pnlIconAirTanker" : Return chbTanker
            Case "pnlIconAirTransport" : Return chbTransport
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' A type combo limits its kind of battalion to the class entry chosen; "- ALL -" lifts it.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAaaType.SelectedIndexChanged, _
        cboAirmobileType.SelectedIndexChanged, cboArmoredCavType.SelectedIndexChanged, cboArmoredType.SelectedIndexChanged, _
        cboEngineerType.SelectedIndexChanged, cboHqType.SelectedIndexChanged, cboInfantryType.SelectedIndexChanged, _
        cboMarineType.SelectedIndexChanged, cboMechType.SelectedIndexChanged, cboMissileType.SelectedIndexChanged, _
        cboMlrsType.SelectedIndexChanged, cboSamType.SelectedIndexChanged, cboSpArtType.SelectedIndexChanged, _
        cboSupplyType.SelectedIndexChanged, cboTowedArtType.SelectedIndexChanged
        ' All fifteen class filters are read again whichever combo fired, so the Filter…Ct fields
        ' always match every combo together and not only the one just changed.
        FilterAaaCt = ComboCt(cboAaaType)
        FilterSamCt = ComboCt(cboSamType)
        FilterAirmobileCt = ComboCt(cboAirmobileType)
        FilterArmoredCt = ComboCt(cboArmoredType)
        FilterArmoredCavCt = ComboCt(cboArmoredCavType)
        FilterEngineerCt = ComboCt(cboEngineerType)
        FilterHqCt = ComboCt(cboHqType)
        FilterInfantryCt = ComboCt(cboInfantryType)
        FilterMarineCt = ComboCt(cboMarineType)
        FilterMechCt = ComboCt(cboMechType)
        FilterMissileCt = ComboCt(cboMissileType)
        FilterMlrsCt = ComboCt(cboMlrsType)
        FilterSpArtCt = ComboCt(cboSpArtType)
        FilterSupplyCt = ComboCt(cboSupplyType)
        FilterTowedArtCt = ComboCt(cboTowedArtType)
        ' While FillFilterTypes fills the combos, each fill raises this handler. The flag lets the
        ' fields update but leaves the one redraw to MapLoaded.
        If Not blnFillingFilters Then Draw()
    End Sub

    Private Sub trbPriority_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbPriority.Scroll
        ' The label is set before the redraw, so it shows the value the map is being drawn with.
        lblPriority.Text = CStr(trbPriority.Value)
        Draw()
    End Sub

#End Region

#Region "Map help"

    ''' <summary>
    ''' Hovering a map control shows what it does in the info label and gives back the arrow.
    ''' </summary>
    Private Sub MapHelp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.MouseHover, _
        btnOwnMap.MouseHover, btnSaveMap.MouseHover, btnTerrainTdf.MouseHover, chbNames.MouseHover, lsbSelect.MouseHover, _
        chbAirDefence.MouseHover, chbAirports.MouseHover, chbArmyBase.MouseHover, chbBridge.MouseHover, chbCCC.MouseHover, _
        chbChemical.MouseHover, chbDepot.MouseHover, chbFactory.MouseHover, chbFortification.MouseHover, chbFrontLine.MouseHover, _
        chbHarts.MouseHover, chbHighwayStrips.MouseHover, chbIntersection.MouseHover, chbMaritimePatrol.MouseHover, _
        chbNuclearPlant.MouseHover, chbPort.MouseHover, chbPowerPlant.MouseHover, chbRadar.MouseHover, chbRadioTower.MouseHover, _
        chbSecLine.MouseHover, chbShowLinks.MouseHover, chbThdLine.MouseHover, grpAirports.MouseHover, grpArmy.MouseHover, _
        grpCommand.MouseHover, grpFactory.MouseHover, grpGeoPoint.MouseHover, grpInfrastructure.MouseHover, grpLogistic.MouseHover, _
        grpNaval.MouseHover, grpPower.MouseHover, lblPriority.MouseHover, trbPriority.MouseHover, chbAllLand.MouseHover, _
        chbLandAirMobile.MouseHover, chbLandArmor.MouseHover, chbLandArmoredCav.MouseHover, chbLandEngineer.MouseHover, _
        chbLandHq.MouseHover, chbLandInfantry.MouseHover, chbLandMarine.MouseHover, chbLandMech.MouseHover, _
        chbLandMissile.MouseHover, chbLandRockets.MouseHover, chbLandSpArt.MouseHover, chbLandTowedArt.MouseHover, _
        chbAllSea.MouseHover, chbSeaAmphibious.MouseHover, chbSeaCruiser.MouseHover, chbSeaDestroyer.MouseHover, _
        chbSeaFrigate.MouseHover, chbSeaPatrol.MouseHover, chbSeaTanker.MouseHover
        ' The arrow is restored, so a map-mode cursor does not stay on while the pointer is over
        ' the filter controls.
        Me.Cursor = Cursors.Arrow
        ' The text is built at hover time, so the priority help shows the slider's value as it is
        ' at that moment.
        lblInfo0.Text = MapHelpText(CType(sender, Control))
        lblInfo0.Visible = True
        lblInfo0.BringToFront()
    End Sub

    ''' <summary>
    ''' Here the help label is hidden only when the pointer leaves the priority slider.
    ''' </summary>
    Private Sub trbPriority_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbPriority.MouseLeave
        lblInfo0.Visible = False
    End Sub

    ''' <summary>
    ''' Help line of a map control; a filter box or group names what it shows.
    ''' </summary>
    Public Function MapHelpText(ByVal ctl As Control) As String
        ' Named controls get their own text first. Any other GroupBox is described as an objective
        ' group, and everything else falls back to "Show or hide: " plus its Text. For example, a
        ' box whose Text is "Port" gives "Show or hide: Port".
        Select Case ctl.Name
            Case "btnFind" : Return "Find packages and flights in a list and open them."
            Case "btnOwnMap" : Return "Use your own picture as map (it must cover the whole theater)."
            Case "btnSaveMap" : Return "Save the map as shown, with objectives and units, as a picture."
            Case "btnTerrainTdf" : Return "Import the objective positions of a terrain TDF file."
            Case "chbNames" : Return "Show the names of the objectives and units."
            Case "lsbSelect" : Return "Click a line to open the item."
            Case "chbShowLinks" : Return "Show the links between objectives." & vbNewLine & "CTL + left click both: add a link, ALT: delete it, SHIFT: delete all links."
            Case "chbFrontLine", "chbSecLine", "chbThdLine" : Return "Show the objectives of this line of the front."
            ' Both the label and the slider share one text with the value in it, for example
            ' "Objective priority: 3".
            Case "lblPriority", "trbPriority" : Return "Objective priority: " & CStr(trbPriority.Value)
            Case "chbAllLand", "chbAllSea" : Return "Show or hide all units of this kind."
        End Select
        If TypeOf ctl Is GroupBox Then Return "Objectives of the group " & ctl.Text & "."
        Return "Show or hide: " & ctl.Text
    End Function

#End Region

#Region "Map buttons"

    Private Sub btnInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        ' When shown, grpInfo is brought to the front so that map controls that overlap it do not
        ' hide it.
        grpInfo.Visible = Not grpInfo.Visible
        If grpInfo.Visible Then grpInfo.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens the line of lsbSelect: an objective in its dialog; a unit is ringed on the map.
    ''' </summary>
    Private Sub lsbSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbSelect.Click
        ' SelectedIndex is -1 when no line is chosen. The list is hidden before the check, so any
        ' click closes it, even one that opens nothing.
        Dim i As Integer = lsbSelect.SelectedIndex
        lsbSelect.Visible = False
        If i < 0 Or i >= SelectList.Count Then Exit Sub
        ' Each SelectList entry is a key and an index: key "O" means Value indexes an objective,
        ' and any other key means Value indexes UnitTable.
        If SelectList(i).Key = "O" Then
            OpenObjective(SelectList(i).Value)
        Else
            ' A unit can only be ringed once a map bitmap exists.
            If MapDrawn Is Nothing Then Exit Sub
            Dim u As Integer = SelectList(i).Value
            ' MapPos turns the unit's x, y into a pixel on the map bitmap. The 20-pixel circle is
            ' offset by 10 in each direction so that it is centred on that pixel.
            Dim p As Point = MapPos(UnitTable(u).x, UnitTable(u).y)
            ' The ring is painted into MapDrawn itself, not onto a separate layer. DrawSelectBox
            ' is called after it.
            Using g As Graphics = Graphics.FromImage(MapDrawn)
                g.DrawEllipse(New Pen(Color.Yellow, 2), p.X - 10, p.Y - 10, 20, 20)
            End Using
            DrawSelectBox()
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' The selection dialog is handed the same list and tables the form holds. It is shown
        ' modally, and the map is redrawn after it closes, in case its actions changed what is
        ' shown.
        Dim frmSel As New fclsSelection
        frmSel.OffMapAbList = OffMapAbList
        frmSel.classTableEntries = classTableEntries
        frmSel.UnitDataEntries = UnitDataEntries
        frmSel.WeaponDataEntries = WeaponDataEntries
        frmSel.ShowDialog()
        Draw()
    End Sub

    ''' <summary>
    ''' Takes a picture of the user's own as the map and keeps it as LastUsedOwnMap.
    ''' </summary>
    Private Sub btnOwnMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOwnMap.Click
        Dim FD As New OpenFileDialog
        FD.Filter = "Pictures|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All|*.*"
        If LastUsedOwnMap <> "" Then FD.FileName = LastUsedOwnMap
        If FD.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        LastUsedOwnMap = FD.FileName
        LoadMap()
        Draw()
    End Sub

    ''' <summary>
    ''' Writes the map as drawn (with the ruler or box if shown) as PNG, JPEG or BMP.
    ''' </summary>
    Private Sub btnSaveMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveMap.Click
        ' Without a drawn map there is nothing to write, so the dialog is not shown.
        If MapDrawn Is Nothing Then Exit Sub
        Dim SD As New SaveFileDialog
        SD.Filter = "PNG|*.png|JPEG|*.jpg|Bitmap|*.bmp"
        ' The suggested name ends in .png. SaveMapPicture chooses the format from the extension,
        ' not from the filter index the user picks.
        SD.FileName = CampaignTable(0).TheaterName & "_Map.png"
        If SD.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        SaveMapPicture(SD.FileName)
    End Sub

    Public Sub SaveMapPicture(ByVal fName As String)
        ' TempMap is used when it is not Nothing, otherwise MapDrawn. This is how the ruler or
        ' selection box, when shown, ends up in the saved file.
        Dim bmp As Bitmap = If(TempMap, MapDrawn)
        ' The extension is lower-cased first, so "Map.JPG" gives ".jpg" and a JPEG file. Any
        ' extension other than .jpg, .jpeg or .bmp, or none at all, writes PNG.
        Select Case LCase(Path.GetExtension(fName))
            Case ".jpg", ".jpeg" : SavePicture(bmp, fName, Imaging.ImageFormat.Jpeg)
            Case ".bmp" : SavePicture(bmp, fName, Imaging.ImageFormat.Bmp)
            Case Else : SavePicture(bmp, fName, Imaging.ImageFormat.Png)
        End Select
    End Sub

    ''' <summary>
    ''' Writes a picture through a file stream: the picture writer takes its path as it is given,
    ''' a file stream takes the program's backslash paths as its other file reads and writes do.
    ''' </summary>
    Public Shared Sub SavePicture(ByVal bmp As Image, ByVal fName As String, ByVal Format As Imaging.ImageFormat)
        ' FileMode.Create overwrites an existing file of that name and truncates it first.
        Using fs As New FileStream(fName, FileMode.Create)
            bmp.Save(fs, Format)
        End Using
    End Sub

    ''' <summary>
    ''' Reads a picture file into a bitmap of its own (the file stays free), by way of the file
    ''' reader for the same reason as SavePicture.
    ''' </summary>
    Public Shared Function LoadPicture(ByVal fName As String) As Bitmap
        ' The whole file is read into memory before decoding, so the file is not kept open.
        ' Image.FromStream needs its stream for the image's lifetime, so the image is copied into
        ' a new Bitmap before both are disposed.
        Using ms As New MemoryStream(File.ReadAllBytes(fName)), img As Image = Image.FromStream(ms)
            Return New Bitmap(img)
        End Using
    End Function

    Private Sub btnTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTextColor.Click
        Dim CD As New ColorDialog
        ' The dialog starts at the current text colour. BrushText is rebuilt from the new colour,
        ' because the old brush keeps the old one.
        CD.Color = MapTextColor
        If CD.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        MapTextColor = CD.Color
        BrushText = New SolidBrush(MapTextColor)
        Draw()
    End Sub

    Private Sub btnRuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRuler.Click
        ' Each toggle starts a fresh measurement by clearing both ruler points and hiding the
        ' distance label. Turning the ruler off calls DrawSelectBox.
        blnRuler = Not blnRuler
        blnPoint1 = False
        blnPoint2 = False
        lblTrkDist.Visible = False
        If Not blnRuler Then DrawSelectBox()
    End Sub

    Private Sub btnRulerColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRulerColor.Click
        Dim CD As New ColorDialog
        CD.Color = RulerColor
        ' Only the colour is stored here and no redraw is made, so the new colour shows with the
        ' next ruler line.
        If CD.ShowDialog = Windows.Forms.DialogResult.OK Then RulerColor = CD.Color
    End Sub

    ''' <summary>
    ''' Owner Mode on and off: while on, a click on the map gives an objective the owner chosen in
    ''' cboSetOwner.
    ''' </summary>
    Private Sub btnSetOwnerMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetOwnerMode.Click
        ' From Owner mode the map goes back to Normal. From any other mode, Normal or not, it goes
        ' to Owner. The red text marks Owner mode as on.
        SelMapMode = If(SelMapMode = MapMode.mmOwner, MapMode.mmNormal, MapMode.mmOwner)
        btnSetOwnerMode.ForeColor = If(SelMapMode = MapMode.mmOwner, Color.Red, Color.Black)
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        ' Each click doubles the zoom with no upper limit, for example 1, 2, 4, 8.
        MapZoom = MapZoom * 2
        cntMap.ZoomFactor = MapZoom
        lblMapZoom.Text = Format(MapZoom, "0.00")
    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        ' Halving stops at 1: 4 gives 2, 2 gives 1, and 1 stays 1. The label shows two decimals,
        ' for example "2.00".
        MapZoom = Math.Max(1, MapZoom / 2)
        cntMap.ZoomFactor = MapZoom
        lblMapZoom.Text = Format(MapZoom, "0.00")
    End Sub

    ''' <summary>
    ''' Create Map: the colours and bands are chosen in fclsElevationSelection, then the picture is
    ''' made from the height map and saved as fName.png, the map the Map tab then shows.
    ''' </summary>
    Private Sub btnHeightMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHeightMap.Click
        Dim frmElv As New fclsElevationSelection
        ' The elevation dialog is told whether a height-map file exists before it opens.
        frmElv.m_Newterrain = File.Exists(HeightmapFileName())
        If frmElv.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The height data is checked only after the dialog is accepted, so the user can set
        ' options first and is then told where the height map was looked for.
        If HeightData() Is Nothing Then
            MessageBox.Show("No height map found in " & HeightmapFileName(), "Create Map", MessageBoxButtons.OK)
            Exit Sub
        End If
        MakeHeightMapFiles(frmElv.fName, frmElv.ElvData, frmElv.Options, frmElv.Res, frmElv.WaterLim)
        LoadMap()
        Draw()
    End Sub

    ''' <summary>
    ''' Writes the height-map picture as 4096-pixel tiles fName_N.png when Res is larger (4 at
    ''' 8192, 16 at 16384), and always fName.png at 4096 pixels, the picture the Map tab shows.
    ''' </summary>
    Public Sub MakeHeightMapFiles(ByVal fName As String, ByVal ElvData As ElevationData, ByVal Options As Integer, ByVal Res As Integer, ByVal WaterLim As Single)
        ' With Res 8192, n is 2 (4 tiles); with 16384, n is 4 (16 tiles). Any Res below 8192 gives
        ' n = 1, and then a single picture of Res pixels is written.
        Dim n As Integer = Math.Max(1, Res \ 4096)
        If n = 1 Then
            Using bmp As Bitmap = CreateHeightMap(ElvData, Options, Res, WaterLim)
                SavePicture(bmp, fName & ".png", Imaging.ImageFormat.Png)
            End Using
            Exit Sub
        End If
        ' Each tile is shrunk into a Part-sized square of the 4096-pixel overview: 2048 pixels at
        ' n = 2, 1024 at n = 4.
        Dim Part As Integer = 4096 \ n
        Using Overview As New Bitmap(4096, 4096)
            Using g As Graphics = Graphics.FromImage(Overview)
                For Tile As Integer = 0 To n * n - 1
                    ' CreateHeightMap gets the tile count and this tile's index, and returns only
                    ' that tile, at its full size.
                    Using bmp As Bitmap = CreateHeightMap(ElvData, Options, Res, WaterLim, n * n, Tile)
                        SavePicture(bmp, fName & "_" & CStr(Tile) & ".png", Imaging.ImageFormat.Png)
                        ' Tile \ n is the column from the west, Tile Mod n the row from the south.
                        g.DrawImage(bmp, (Tile \ n) * Part, (n - 1 - Tile Mod n) * Part, Part, Part)
                    End Using
                Next
            End Using
            ' The overview is written only after every tile has been drawn into it.
            SavePicture(Overview, fName & ".png", Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Create all Apt Charts: one height chart of AptChartKm km around every airbase, in the map
    ''' colours with the base marked and named, saved as ProgramPath\Charts\name.png.
    ''' </summary>
    Private Sub btnCreateAptCharts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateAptCharts.Click
        ' Without height data no chart can be coloured, so nothing is written and the user is told
        ' where the height map was looked for.
        If HeightData() Is Nothing Then
            MessageBox.Show("No height map found in " & HeightmapFileName(), "Create all Apt Charts", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim Count As Integer = 0
        For i As Integer = 0 To ObjectiveTable.Length - 1
            ' The class table index is the entity type minus ENTITY_TYPE_OFFSET. Objectives whose
            ' index falls outside classTableEntries are skipped rather than failing.
            Dim Ct As Integer = ObjectiveTable(i).entityType - ENTITY_TYPE_OFFSET
            If Ct < 0 Or Ct >= classTableEntries.Length Then Continue For
            ' Only class entries whose VU_TYPE value is 1 get a chart, and objectives that
            ' IsCarrierObjective reports are left out.
            If classTableEntries(Ct).vuClassData.classInfo_(VU_TYPE) <> 1 Or IsCarrierObjective(i) Then Continue For
            Dim strName As String = GetObjName(ObjectiveTable(i).id)
            Dim bmp As Bitmap = CreateAptChart(ObjectiveTable(i).x, ObjectiveTable(i).y, strName)
            ' Two bases whose names match after ChartFileName's replacements write to the same
            ' file, and the later one wins.
            SavePicture(bmp, ChartFileName(strName), Imaging.ImageFormat.Png)
            bmp.Dispose()
            Count += 1
        Next
        ' The count covers only the charts actually written, not every objective.
        MessageBox.Show(CStr(Count) & " charts written to " & ProgramPath & "\Charts\", "Create all Apt Charts", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' The picture file of the chart of an airbase: ProgramPath\Charts\name.png, the folder made
    ''' when missing and the characters a file name cannot hold replaced by "_".
    ''' </summary>
    Public Function ChartFileName(ByVal strName As String) As String
        Dim strDir As String = ProgramPath & "\Charts\"
        ' CreateDirectory does nothing when the folder already exists, so it is safe to call for
        ' every chart.
        Directory.CreateDirectory(strDir)
        ' Every character a file name cannot hold becomes "_", so a name such as "A/B" is saved as
        ' "A_B.png".
        For Each c As Char In Path.GetInvalidFileNameChars()
            strName = strName.Replace(c, "_"c)
        Next
        Return strDir & strName & ".png"
    End Function

    ''' <summary>
    ''' The chart covers 40 km on each side in 1024 pixels, that is 40/1024 = 0.0390625 km per
    ''' pixel.
    ''' </summary>
    Private Const AptChartKm As Integer = 40
    Private Const AptChartRes As Integer = 1024

    ''' <summary>
    ''' Height chart of AptChartKm km square centred on km cell (X, Y), north up.
    ''' </summary>
    Public Function CreateAptChart(ByVal X As Integer, ByVal Y As Integer, ByVal Name As String) As Bitmap
        Dim E As ElevationData = DefaultElevationData()
        Dim bmp As New Bitmap(AptChartRes, AptChartRes)
        Dim FeetPerPx As Single = CSng(AptChartKm * L.FEET_PER_KM / AptChartRes)
        ' Adding 0.5 centres the chart on the middle of km cell X, Y. With X = 100 the west edge
        ' is at 80.5 km and the east edge at 120.5 km; North is likewise half the chart above Y +
        ' 0.5.
        Dim West As Single = (X + 0.5F - AptChartKm / 2.0F) * L.FEET_PER_KM
        Dim North As Single = (Y + 0.5F + AptChartKm / 2.0F) * L.FEET_PER_KM
        For py As Integer = 0 To AptChartRes - 1
            For px As Integer = 0 To AptChartRes - 1
                ' Rows go south from North as py grows, and columns go east from West as px grows,
                ' which keeps north at the top. The height is sampled once per pixel, 1,048,576
                ' times per chart.
                bmp.SetPixel(px, py, HeightColor(ReadNewTerrainElvLoc(North - py * FeetPerPx, West + px * FeetPerPx), E, 0))
            Next
        Next
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim c As Integer = AptChartRes \ 2
            g.DrawEllipse(New Pen(Color.Magenta, 3), c - 12, c - 12, 24, 24)
            Using f As New Font(FF, 20, FontStyle.Bold, GraphicsUnit.Pixel)
                g.DrawString(Name, f, Brushes.Black, 10, 10)
                ' The scale text sits 34 pixels above the bottom edge, at y = 990 for a 1024-pixel
                ' chart.
                g.DrawString(CStr(AptChartKm) & " km", f, Brushes.Black, 10, AptChartRes - 34)
            End Using
        End Using
        Return bmp
    End Function

#End Region

#Region "Background workers"

    ''' <summary>
    ''' Loads the map picture away from the window, then draws it on the window's thread.
    ''' </summary>
    Private Sub bgwLoadMap_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwLoadMap.DoWork
        ' LoadMap runs on the worker thread. Invoke then waits while MapLoaded fills the combos
        ' and draws on the window's thread, the only thread that may touch the controls.
        LoadMap()
        Me.Invoke(New MethodInvoker(AddressOf MapLoaded))
    End Sub

    Private Sub MapLoaded()
        FillFilterTypes()
        Draw()
    End Sub

    ''' <summary>
    ''' Fills the type combos from the loaded class table without redrawing for each.
    ''' </summary>
    Private Sub FillFilterTypes()
        ' Each combo fill raises cboType_SelectedIndexChanged. The flag makes that handler skip
        ' Draw, and MapLoaded draws once afterwards.
        blnFillingFilters = True
        FillAdTypes()
        FillCombatTypes()
        FillSupportTypes()
        blnFillingFilters = False
    End Sub

    ''' <summary>
    ''' Finds the highest point of the height map and reports it with its place.
    ''' </summary>
    Private Sub bgwGetHighElv_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGetHighElv.DoWork
        Dim fName As String = HeightmapFileName()
        If Not File.Exists(fName) Then Exit Sub
        ' The file is read as 16-bit heights on a square grid, so Rows is the square root of the
        ' sample count. For example, 8,388,608 bytes give 4,194,304 samples and 2048 rows.
        Dim Raw() As Byte = File.ReadAllBytes(fName)
        Dim Rows As Integer = CInt(Math.Sqrt(Raw.Length / 2))
        ' Best starts at the lowest Short, so the first sample always replaces it. The strict >
        ' keeps the first of several equal highest points.
        Dim Best As Integer = Short.MinValue, BestAt As Integer = 0
        For i As Integer = 0 To Rows * Rows - 1
            Dim h As Short = BitConverter.ToInt16(Raw, i * 2)
            If h > Best Then Best = h : BestAt = i
        Next
        ' The column is BestAt Mod Rows. Adding 0.5 takes the middle of the sample, and the grid
        ' fraction is scaled to km by CampW.
        Dim KmX As Integer = CInt(Math.Floor((BestAt Mod Rows + 0.5) / Rows * CampW / L.FEET_PER_KM))
        ' Rows are stored from the top, so the row is flipped to count from the south. With Rows
        ' 1024 and row 10, the fraction is (1024 - 10 - 0.5) / 1024 = 1013.5 / 1024.
        Dim KmY As Integer = CInt(Math.Floor((Rows - BestAt \ Rows - 0.5) / Rows * CampH / L.FEET_PER_KM))
        e.Result = New Point(KmX, KmY)
        ' The point is also put in e.Result. The message box is shown through Invoke so that it
        ' opens on the window's thread rather than the worker's.
        Me.Invoke(New MethodInvoker(Sub() MessageBox.Show(CStr(Best) & " ft at " & CStr(KmX) & " / " & CStr(KmY), "Highest Elv", MessageBoxButtons.OK)))
    End Sub

    Private Sub btnGetHighestElv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetHighestElv.Click
        ' RunWorkerAsync throws while the worker is still running, so a second click during a
        ' search is ignored.
        If Not bgwGetHighElv.IsBusy Then bgwGetHighElv.RunWorkerAsync()
    End Sub

#End Region

#Region "Occupation map"

    Private Sub picCampMap_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCampMap.MouseClick
        ' A single click paints one spot; drags are handled by MouseMove.
        PaintOnCampMap(e)
    End Sub

    ''' <summary>
    ''' Moving shows the position; moving with the left button held paints.
    ''' </summary>
    Private Sub picCampMap_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCampMap.MouseMove
        ' While the left button is held, each move paints. The position labels update only when it
        ' is not held.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PaintOnCampMap(e)
        Else
            lblCampMouseX.Text = CStr(e.X)
            lblCampMouseY.Text = CStr(e.Y)
        End If
    End Sub

    Private Sub picCampMap_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCampMap.MouseUp
        ' The overlay is rebuilt once, when the button is released, rather than on every painted
        ' move.
        DrawCampMap()
    End Sub

    Private Sub CampMap_Redraw(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbCampMapAlpha.MouseUp, trbCampMapAlpha.Scroll, _
        cboShowCM.SelectedIndexChanged, cboPaintTeam.SelectedIndexChanged
        DrawCampMap()
    End Sub

    Private Sub btnSetCampMapSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetCampMapSize.Click
        ' The occupation map is resized before it is drawn, so the drawing reads cells that match
        ' the new size.
        SetCamMapSize()
        DrawCampMap()
    End Sub

    ''' <summary>
    ''' Build Occupation Map: every cell of MAP_RATIO km gets the owner of the nearest objective;
    ''' sea cells stay 0.
    ''' </summary>
    Private Sub btnBuildOccMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuildOccMap.Click
        ' Nothing is built until a mission is loaded and has objectives, because every land cell
        ' needs a nearest objective.
        If Not blnMissionLoaded Or ObjectiveTable.Length = 0 Then Exit Sub
        SetCamMapSize()
        ' Each byte of CampMap holds two 4-bit cells, hence the length times 2. Cells run in rows
        ' of Cols from the south, matching DrawCampMap; for instance, a theater 1024 km wide with
        ' a MAP_RATIO of 16 would give 64 columns.
        Dim Cols As Integer = CInt(Math.Floor(CampaignTable(0).TheaterSizeX / MAP_RATIO))
        Dim Cells As Integer = CampaignTable(0).CampMap.Length * 2
        For Cell As Integer = 0 To Cells - 1
            ' The cell is judged at its centre: column 3 with a MAP_RATIO of 16 would give cx = 48
            ' + 8 = 56.
            Dim cx As Integer = (Cell Mod Cols) * MAP_RATIO + MAP_RATIO \ 2
            Dim cy As Integer = (Cell \ Cols) * MAP_RATIO + MAP_RATIO \ 2
            Dim Owner As Integer = 0
            ' Cells where GetCover returns 0 keep owner 0, and no objective is searched for them.
            If GetCover(cx, cy) <> 0 Then
                Dim Best As Double = Double.MaxValue
                For i As Integer = 0 To ObjectiveTable.Length - 1
                    ' Squared distance is enough to compare which objective is nearer, so no
                    ' square root is taken. The strict < keeps the earlier objective on a tie.
                    Dim d As Double = (ObjectiveTable(i).x - cx) ^ 2 + (ObjectiveTable(i).y - cy) ^ 2
                    ' The owner is looked up only when an objective is closer than the best one so
                    ' far, so the last lookup is always that of the nearest objective.
                    If d < Best Then Best = d : Owner = GetObjCurrentOwner(ObjectiveTable(i).id)
                Next
            End If
            SetCampMapCell(Cell, Owner)
        Next
        DrawCampMap()
    End Sub

    ''' <summary>
    ''' Writes an owner into one occupation cell: the low nibble for an even cell, the high for an
    ''' odd one, as PaintOnCampMap does.
    ''' </summary>
    Public Sub SetCampMapCell(ByVal Cell As Integer, ByVal Owner As Integer)
        ' For example, Cell 5 is byte 2 with Shift 4. Writing owner 3 into a byte of 0x21 clears
        ' bits 4 to 7, giving 0x01, then adds 0x30, giving 0x31.
        Dim i As Integer = Cell \ 2
        ' Cells past the end of CampMap are ignored, so a table built for a smaller map cannot
        ' write outside it.
        If i < 0 Or i >= CampaignTable(0).CampMap.Length Then Exit Sub
        Dim Shift As Integer = 4 * (Cell Mod 2)
        ' Owner And 15 keeps only the low four bits, so an owner above 15 would wrap, for example
        ' 17 becomes 1.
        CampaignTable(0).CampMap(i) = CByte((CampaignTable(0).CampMap(i) And Not (15 << Shift)) Or ((Owner And 15) << Shift))
    End Sub

    ''' <summary>
    ''' Shows the occupation map over the campaign map picture in team colours at the alpha of the
    ''' slider; cboShowCM "Hi" or "Low" shows only the odd or even cells.
    ''' </summary>
    Private Sub DrawCampMap()
        If picCampMap.BackgroundImage Is Nothing Then Exit Sub
        If CampaignTable(0).CampMap Is Nothing OrElse CampaignTable(0).TheaterSizeX = 0 Then Exit Sub
        ' A fresh transparent bitmap is set as Image over the unchanged BackgroundImage, so
        ' redrawing never builds up earlier colours.
        Dim bmp As New Bitmap(picCampMap.BackgroundImage.Width, picCampMap.BackgroundImage.Height)
        Dim Cols As Integer = CInt(Math.Floor(CampaignTable(0).TheaterSizeX / MAP_RATIO))
        ' m is pixels per km of theater, so a MAP_RATIO cell becomes a square of MAP_RATIO * m
        ' pixels.
        Dim m As Single = CSng(bmp.Width / CampaignTable(0).TheaterSizeX)
        Using g As Graphics = Graphics.FromImage(bmp)
            For Cell As Integer = 0 To CampaignTable(0).CampMap.Length * 2 - 1
                ' Odd cells are the high nibbles and even cells the low ones, which is why the
                ' index filters test Cell Mod 2.
                If cboShowCM.SelectedIndex = 1 And Cell Mod 2 = 0 Then Continue For
                If cboShowCM.SelectedIndex = 2 And Cell Mod 2 = 1 Then Continue For
                ' The same nibble that SetCampMapCell writes is read back, and owner 0 is left
                ' undrawn so the map shows through.
                Dim Owner As Integer = (CampaignTable(0).CampMap(Cell \ 2) >> (4 * (Cell Mod 2))) And 15
                If Owner = 0 Then Continue For
                Dim cx As Single = (Cell Mod Cols) * MAP_RATIO * m
                ' Row 0 is the southernmost row, so it is placed at the bottom. The + 1 moves to
                ' the square's top edge, because FillRectangle takes its top-left corner.
                Dim cy As Single = bmp.Height - ((Cell \ Cols) + 1) * MAP_RATIO * m
                ' The slider value becomes the alpha of the owner's brush colour, so one slider
                ' fades every team at once.
                Using sb As New SolidBrush(Color.FromArgb(trbCampMapAlpha.Value, OwnerBrush(Owner).Color))
                    g.FillRectangle(sb, cx, cy, MAP_RATIO * m, MAP_RATIO * m)
                End Using
            Next
        End Using
        picCampMap.Image = bmp
    End Sub

#End Region

End Class
End Namespace
