' A dialog for picking a brigade or objective from a combo box while a small zoomed map shows the
' chosen spot and, in some modes, allied units drawn onto a copy of the main map. The caller sets
' ChangeWhat, OwnerNr, X/Y and the unit tables before showing it, because Load reads them at once.
' Load copies the coordinate settings from the main form, fills the lists for the mode, centres
' the map and starts a 5 ms timer. Each tick refreshes the cursor readouts. When the main form
' raises SetBriLoc, a tick selects the matching combo entry, whose change handler moves X/Y and
' re-centres and redraws the map. blnLoading keeps the list filling in Load from moving the
' position or drawing too early.
Namespace MissionCommander
Public Class fclsChangeBrigade

    Dim P As New clsPhyconst
    Dim L As New BMSUtils.CampLib
    ''' <summary>
    ''' Load copies the main form's origin, campaign size and projection settings into this
    ''' converter before SetPosLabels uses it to turn feet into latitude and longitude.
    ''' </summary>
    Dim objC As New clsCoordinates

    ''' <summary>
    ''' True only while Load runs Setup. It stops the combo change handler from overwriting X/Y and
    ''' stops SetMapLocation from drawing.
    ''' </summary>
    Dim blnLoading As Boolean
    ' Private Variables
    Private m_X As Integer
    Private m_Y As Integer
    ''' <summary>
    ''' Map cell under the mouse, read from the map control on every timer tick.
    ''' </summary>
    Private m_Pos As PointF
    Private m_CT As Integer
    Private m_ChangeWhat As Integer
    Private m_OwnerNr As Integer
    Private m_Objective As BMSUtils.F4Structs.VU_ID
    Private m_BriParent As BMSUtils.F4Structs.VU_ID  ' represents the parent ID of the brigadetable (-1 if top level), not counting battalions
    Private m_ObjName As String
    Private m_BattalionTable() As BMSUtils.Battalion
    Private m_BrigadeTable() As BMSUtils.Brigade
    ''' <summary>
    ''' SetLocation compares its num_ with the number in parentheses at the end of each cboBrigades
    ''' entry.
    ''' </summary>
    Private HoverID As Global.BMSUtils.F4Structs.VU_ID

    ''' <summary>
    ''' Theater position the map is centred on. SetMapLocation builds a 35-unit box around it, and
    ''' picking a brigade in any mode but 2 replaces it with that brigade's coordinates.
    ''' </summary>
    Public Property X() As Integer
        Get
            Return m_X
        End Get
        Set(value As Integer)
            m_X = value
        End Set
    End Property

    Public Property Y() As Integer
        Get
            Return m_Y
        End Get
        Set(value As Integer)
            m_Y = value
        End Set
    End Property


    Public Property CT() As Integer
        Get
            Return m_CT
        End Get
        Set(value As Integer)
            m_CT = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the dialog mode in Setup: 1 change battalion, 2 place brigade at an objective, 3 add
    ''' battalion to brigade, 4 attach battalion. Any other value cancels the dialog.
    ''' </summary>
    Public Property ChangeWhat() As Integer
        Get
            Return m_ChangeWhat
        End Get
        Set(value As Integer)
            m_ChangeWhat = value
        End Set
    End Property

    ''' <summary>
    ''' Draw only paints units whose owner fclsMain.IsAllied reports as allied with this side.
    ''' </summary>
    Public Property OwnerNr() As Integer
        Get
            Return m_OwnerNr
        End Get
        Set(value As Integer)
            m_OwnerNr = value
        End Set
    End Property

    Public Property Objective() As BMSUtils.F4Structs.VU_ID
        Get
            Return m_Objective
        End Get
        Set(value As BMSUtils.F4Structs.VU_ID)
            m_Objective = value
        End Set
    End Property


    Public Property BriParent() As BMSUtils.F4Structs.VU_ID
        Get
            Return m_BriParent
        End Get
        Set(value As BMSUtils.F4Structs.VU_ID)
            m_BriParent = value
        End Set
    End Property

    Public Property ObjName() As String
        Get
            Return m_ObjName
        End Get
        Set(value As String)
            m_ObjName = value
        End Set
    End Property

    ''' <summary>
    ''' Draw loops over this array in mode 1, so it must be set before the form loads in that mode.
    ''' </summary>
    Public Property BattalionTable() As BMSUtils.Battalion()
        Get
            Return m_BattalionTable
        End Get
        Set(value As BMSUtils.Battalion())
            m_BattalionTable = value
        End Set
    End Property

    ''' <summary>
    ''' Indexed with the number returned by fclsMain.GetBrigadeNr when a brigade is picked, and
    ''' drawn in mode 4, so it must line up with the main form's brigade numbering.
    ''' </summary>
    Public Property BrigadeTable() As BMSUtils.Brigade()
        Get
            Return m_BrigadeTable
        End Get
        Set(value As BMSUtils.Brigade())
            m_BrigadeTable = value
        End Set
    End Property

#Region "Load"

    ''' <summary>
    ''' Order matters: Setup fills the combos while blnLoading is True, then SetMapLocation runs
    ''' with the flag cleared so it draws once. Only after that does the timer start polling.
    ''' </summary>
    Private Sub fclsChangeBrigade_Load(sender As Object, e As EventArgs) Handles Me.Load

        blnLoading = True
        Me.Cursor = Cursors.WaitCursor

        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        Setup()
        fclsMain.SelMapMode = 0

        blnLoading = False
        SetMapLocation()
        Timer1.Interval = 5
        ' Timer1.Tick passes sender and event arguments, and VB's relaxed delegates let these
        ' parameterless subs handle it.
        AddHandler Timer1.Tick, AddressOf SetPosLabels
        AddHandler Timer1.Tick, AddressOf SetLocation
        AddHandler Timer1.Tick, AddressOf MouseContact
        Timer1.Start()
        lblInfo.Visible = False
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Runs after Load, so the size follows btnApply wherever SetScreen may have moved it. The form
    ''' is then centred on the main form; the halving gives a Double that is rounded into the
    ''' integer Point.
    ''' </summary>
    Private Sub fclsChangeBrigade_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        Dim pFrmLoc As Point
        pFrmLoc.X = fclsMain.Location.X + fclsMain.Width / 2
        pFrmLoc.Y = fclsMain.Location.Y + fclsMain.Height / 2

        Dim pMsgLoc As Point
        pMsgLoc.X = pFrmLoc.X - Me.Width / 2
        pMsgLoc.Y = pFrmLoc.Y - Me.Height / 2
        Me.Location = pMsgLoc

    End Sub

#End Region


    ''' <summary>
    ''' In modes 2 and 3, SetScreen hides the map. Mode 4 keeps the map and hides the type filter.
    ''' </summary>
    Private Sub Setup()
        ' sets up the form

        If m_ChangeWhat = 2 Then
            Me.Text = "Place Brigade at"
            FillType()
            FillObjective()
            SetScreen()
        ElseIf m_ChangeWhat = 1 Then
            Me.Text = "Change Battalion"
            FillBattalions()
            cboType.Visible = False
        ElseIf m_ChangeWhat = 3 Then
            Me.Text = "Add Battalion to Brigade"
            FillBrigades()
            cboType.Visible = False
            SetScreen()
        ElseIf m_ChangeWhat = 4 Then
            Me.Text = "Attach Battalion to protect Brigade"
            FillBrigades()
            cboType.Visible = False
        Else
            ' Setting DialogResult on a form shown modally closes it, so unknown modes end with
            ' Cancel.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Moves the combos to the left edge and puts both buttons 46 pixels below the brigade combo.
    ''' Apply's right edge lines up with the combo's right edge, and Shown later shrinks the form to
    ''' fit.
    ''' </summary>
    Private Sub SetScreen()

        cboBrigades.Location = New Point(10, cboBrigades.Location.Y)
        cboType.Location = New Point(10, cboType.Location.Y)
        btnCancel.Location = New Point(10, cboBrigades.Location.Y + 46)
        btnApply.Location = New Point(10 + cboBrigades.Width - btnApply.Width, cboBrigades.Location.Y + 46)

        ' deactivate the map
        cntChangeBrigadeMap.Visible = False
        lblCoordinates.Visible = False
        lblFeet.Visible = False
        lblPosX.Visible = False
        lblPosY.Visible = False
        lblX.Visible = False
        lblY.Visible = False
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
    End Sub

    ''' <summary>
    ''' Also fires when FillType sets SelectedIndex to 0, so in mode 2 the objective list gets
    ''' filtered as soon as the types are filled.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged

        If ChangeWhat = 2 Then
            FillObjective()
        End If
    End Sub

    ''' <summary>
    ''' In mode 2 the picked entry is an objective, so nr stays -1 and the map keeps its current
    ''' centre. Other modes look up the brigade and jump the map to it.
    ''' </summary>
    Private Sub cboBrigades_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBrigades.SelectedIndexChanged
        Dim idval As String
        Dim nr As Integer = -1

        idval = fclsMain.GetIdFromString(cboBrigades.Text)

        If IsNumeric(idval) Then
            If m_ChangeWhat = 2 Then
                m_Objective.num_ = idval
                m_Objective.creator_ = 0
            Else
                m_BriParent.num_ = idval
                m_BriParent.creator_ = 0

                nr = fclsMain.GetBrigadeNr(m_BriParent)
            End If
        End If
        ' Skipped during Load so that filling the combo does not overwrite the X/Y the caller
        ' passed in.
        If nr <> -1 And Not blnLoading Then
            m_X = m_BrigadeTable(nr).x
            m_Y = m_BrigadeTable(nr).y
        End If
        ' Runs even when the ID is not numeric, re-centring on the unchanged X/Y.
        SetMapLocation()
    End Sub

    ''' <summary>
    ''' Item 0 is "All" in every branch, so SelectedIndex 0 below means no type filter.
    ''' </summary>
    Private Sub FillType()

        cboType.Items.Clear()

        If ChangeWhat = 2 Then
            Dim cnt As Integer
            cboType.Items.Add("All")
            ' Adds 31 type names from L.TypeToString(3, 4, n) for n = 1 to 31, after "All".
            For cnt = 1 To 31
                cboType.Items.Add(L.TypeToString(3, 4, cnt))
            Next
        ElseIf ChangeWhat = 1 Then
            ' ground units
            cboType.Items.Add("All")
            cboType.Items.Add("AAA")
            cboType.Items.Add("Air Assault")
            cboType.Items.Add("Air Defense")
            cboType.Items.Add("Airborne")
            cboType.Items.Add("Armored")
            cboType.Items.Add("Cavalry")
            cboType.Items.Add("Corps Arty")
            cboType.Items.Add("Elite")
            cboType.Items.Add("Engineer")
            cboType.Items.Add("FROG")
            cboType.Items.Add("HART Artillery")
            cboType.Items.Add("HQ")
            cboType.Items.Add("Infantry")
            cboType.Items.Add("Mech")
            cboType.Items.Add("Missle")
            cboType.Items.Add("Motor Rifle")
            cboType.Items.Add("Naval Inf")
            cboType.Items.Add("Reserves")
            cboType.Items.Add("Rocket")
            cboType.Items.Add("SCUD")
            cboType.Items.Add("SP Guns")
            cboType.Items.Add("SpecsOps")
            cboType.Items.Add("SS Missile")
            cboType.Items.Add("Supply")
            cboType.Items.Add("Tank")
            cboType.Items.Add("Towed AAA")
            cboType.Items.Add("Towed Artillery")
            cboType.Items.Add("Towed Gun")
            cboType.Items.Add("USMC")
        ElseIf ChangeWhat = 6 Then
            ' naval units

            cboType.Items.Add("All")
            cboType.Items.Add("Amiphibious")
            cboType.Items.Add("Battleship")
            cboType.Items.Add("Cargo")
            cboType.Items.Add("Carrier")
            cboType.Items.Add("Cruiser")
            cboType.Items.Add("Destroyer")
            cboType.Items.Add("Frigate")
            cboType.Items.Add("Patrol")
            cboType.Items.Add("Peagu")
            cboType.Items.Add("Sub")
            cboType.Items.Add("Tanker")

        End If

        cboType.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Draws on a clone so that the main form's Map bitmap is never painted over.
    ''' </summary>
    Private Sub Draw()

        Dim bitCampBmp As Bitmap
        Dim gr As Graphics
        Dim cnt As Integer, cit As Integer = 0

        If fclsMain.Map Is Nothing Then Exit Sub

        ' copy the actual countryborder bitmap
        bitCampBmp = Nothing
        ' If the clone throws, the exception is swallowed and bitCampBmp stays Nothing, so Draw
        ' exits quietly.
        Try
            bitCampBmp = fclsMain.Map.Clone()
        Catch ex As Exception

        End Try

        If bitCampBmp Is Nothing Then Exit Sub

        gr = Graphics.FromImage(bitCampBmp)

        ' Example: with CampH = 3,000,000 and picMapH = 4096, FeetPerPixel is about 732.4. When
        ' CampH is 0, the fixed 3358699.5 is used instead.
        If fclsMain.CampH = 0 Then
            fclsMain.FeetPerPixel = 3358699.5 / (fclsMain.picMapH)
        Else
            fclsMain.FeetPerPixel = fclsMain.CampH / (fclsMain.picMapH)
        End If

        cnt = 10
        Dim objFont As New Font("Microsoft Sans Serif", cnt, FontStyle.Regular)

        Dim clrHead As Color = Color.White
        Dim objBrushHead As New SolidBrush(clrHead)
        Dim objPenGL As New Pen(clrHead, 2)

        Dim clrSideNone As Color = Color.Black
        Dim clrSideMor As Color = Color.Blue
        Dim clrSideALB As Color = Color.White
        Dim clrSideCMB As Color = Color.Yellow
        Dim clrSideGRE As Color = Color.Brown
        Dim clrSideH As Color = Color.Orange
        Dim clrSideAKO As Color = Color.Red
        Dim clrSideVGA As Color = Color.Green
        Dim clrSide8TR As Color = Color.Lime
        Dim clrSideIGN As Color = Color.Lime
        Dim clrSideDMK As Color = Color.Lime
        Dim clrSideRAV As Color = Color.Lime
        Dim clrSideVKL As Color = Color.Lime
        Dim clrSideKPZ As Color = Color.Lime
        Dim clrSideDKE As Color = Color.Lime

        ' neutral colours (if needed - up to 15 nutral sides can be added
        clrSide8TR = Color.Lime
        clrSideIGN = Color.LightBlue
        clrHead = Color.Gray
        clrSideDMK = Color.LightCyan
        clrSideRAV = Color.Brown
        clrSideVKL = Color.DarkGreen
        clrSideKPZ = Color.DarkTurquoise
        clrSideDKE = Color.DarkSlateGray

        Dim objBrushNone As New SolidBrush(clrSideNone)
        Dim objBrushMor As New SolidBrush(clrSideMor)
        Dim objBrushALB As New SolidBrush(clrSideALB)
        Dim objBrushCMB As New SolidBrush(clrSideCMB)
        Dim objBrushGRE As New SolidBrush(clrSideGRE)
        Dim objBrushH As New SolidBrush(clrSideH)
        Dim objBrushAKO As New SolidBrush(clrSideAKO)
        Dim objBrushVGA As New SolidBrush(clrSideVGA)
        Dim objBrush8TR As New SolidBrush(clrSide8TR)
        Dim objBrushIGN As New SolidBrush(clrSideIGN)
        Dim objBrushDMK As New SolidBrush(clrSideDMK)
        Dim objBrushRAV As New SolidBrush(clrSideRAV)
        Dim objBrushVKL As New SolidBrush(clrSideVKL)
        Dim objBrushKPZ As New SolidBrush(clrSideKPZ)
        Dim objBrushDKE As New SolidBrush(clrSideDKE)

        Dim inttmp As Integer
        Dim XPos As Integer
        Dim YPos As Integer

        ' Mode 1 draws only allied battalions that have no parent brigade (parent_id.num_ of 0 or
        ' less). Units missing from the unit table (index -1) are skipped.
        If m_ChangeWhat = 1 Then
            'GROUND UNITS

            ' draw symbols if desired

            For cit = 0 To m_BattalionTable.Length - 1

                If fclsMain.IsAllied(m_BattalionTable(cit).owner, m_OwnerNr) Then

                    ' get the battalion number in the unit table to check, if the brigade and the battalion matches

                    inttmp = fclsMain.GetUnitNrinUnitTable(m_BattalionTable(cit).id)

                    XPos = m_BattalionTable(cit).x
                    YPos = m_BattalionTable(cit).y

                    If m_BattalionTable(cit).parent_id.num_ <= 0 Then
                        If inttmp <> -1 Then
                            ' should the battalion be displayed, even if it has not a parent brigade?
                            bitCampBmp = fclsMain.DrawGndUnitsLoc(bitCampBmp, inttmp, XPos, YPos, True, False)
                        End If
                    End If

                End If

            Next

        ElseIf m_ChangeWhat = 4 Then

            ' In mode 4 every allied brigade that has an entry in the unit table is drawn at its
            ' own x/y.
            For cit = 0 To m_BrigadeTable.Length - 1
                If fclsMain.IsAllied(m_BrigadeTable(cit).owner, m_OwnerNr) Then

                    inttmp = fclsMain.GetUnitNrinUnitTable(m_BrigadeTable(cit).id)
                    XPos = m_BrigadeTable(cit).x
                    YPos = m_BrigadeTable(cit).y
                    If m_ChangeWhat = 4 Then
                        If inttmp <> -1 Then
                            bitCampBmp = fclsMain.DrawGndUnitsLoc(bitCampBmp, inttmp, XPos, YPos, True, False)
                        End If

                    ElseIf m_BrigadeTable(cit).element.Length < 5 Then
                        If inttmp <> -1 Then
                            bitCampBmp = fclsMain.DrawGndUnitsLoc(bitCampBmp, inttmp, XPos, YPos, True, False)
                        End If
                    End If

                End If
            Next

        End If

        ' Keeps the zoom at 1 or more before it is handed to the map control.
        If fclsMain.MapZoom < 1 Then
            fclsMain.MapZoom = 1
        End If

        ' The view takes its zoom limit, zoom factor and origin from the values SetMapLocation
        ' stored on the main form.
        cntChangeBrigadeMap.BackgroundImage = bitCampBmp
        cntChangeBrigadeMap.ZoomLimit = fclsMain.ZoomLimit
        cntChangeBrigadeMap.ZoomFactor = fclsMain.MapZoom
        cntChangeBrigadeMap.DrawingBoard1.Origin = fclsMain.MapPoint


        bitCampBmp.Dispose()
        gr.Dispose()
        objFont.Dispose()
        objPenGL.Dispose()
        objBrushHead.Dispose()
        objBrushNone.Dispose()
        objBrushMor.Dispose()
        objBrushALB.Dispose()
        objBrushCMB.Dispose()
        objBrushGRE.Dispose()
        objBrushH.Dispose()
        objBrushAKO.Dispose()
        objBrushVGA.Dispose()
        objBrush8TR.Dispose()
        objBrushIGN.Dispose()
        objBrushDMK.Dispose()
        objBrushRAV.Dispose()
        objBrushVKL.Dispose()
        objBrushKPZ.Dispose()
        objBrushDKE.Dispose()
        ' Forces a collection after each redraw, because every centring change clones a full map
        ' bitmap.
        GC.Collect()

    End Sub

    ''' <summary>
    ''' The labels hold the previous tick's cell, so comparing them with the control's current
    ''' IntX/IntY shows whether the mouse has moved.
    ''' </summary>
    Private Sub SetPosLabels()
        ' prints the mouse position on the map to the label (just a little gimmick)

        Dim feetX As Integer
        Dim feetY As Integer
        Dim xpos As Integer
        Dim ypos As Integer
        If IsNumeric(lblPosX.Text) Then
            xpos = CInt(lblPosX.Text)
        End If
        Dim coords As String
        If IsNumeric(lblPosY.Text) Then
            ypos = CInt(lblPosY.Text)
        End If

        m_Pos.X = cntChangeBrigadeMap.IntX
        m_Pos.Y = cntChangeBrigadeMap.IntY
        lblPosX.Text = CStr(m_Pos.X)
        lblPosY.Text = CStr(m_Pos.Y)

        ' Adding 0.5 places the point at the centre of the cell. For example, cell 100 becomes
        ' 100.5 × KM_TO_FT feet, rounded to an Integer.
        feetX = (m_Pos.X + 0.5F) * P.KM_TO_FT
        feetY = (m_Pos.Y + 0.5F) * P.KM_TO_FT
        lblFeet.Text = "X: " & feetX & " / Y: " & feetY

        coords = ""
        ' The converter takes the Y (north) feet first, then X.
        coords = objC.FeetToCoordsBoth(feetY, feetX)
        lblCoordinates.Text = "N" & objC.GetNorthDeg(coords) & " / E" & objC.GetEastDeg(coords)

        ' Any mouse movement over the map pulls focus to it while it lacks focus. The hover
        ' handlers and the map's Leave handler give focus back to Apply.
        If xpos <> cntChangeBrigadeMap.IntX Or ypos <> cntChangeBrigadeMap.IntY Then
            If Not cntChangeBrigadeMap.Focused Then
                Me.Cursor = Cursors.Cross
                cntChangeBrigadeMap.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Polled by the timer. fclsMain.SetBriLoc acts as a one-shot request and is cleared before
    ''' anything else, so each request is handled at most once even when nothing matches.
    ''' </summary>
    Private Sub SetLocation()
        ' sets the location in the combobox based on hover event

        Dim IDval As Integer
        Dim index As Integer = -1

        If fclsMain.SetBriLoc = True Then
            fclsMain.SetBriLoc = False
            If lblInfo.Visible Then
                ' The hovered ID must be a battalion in mode 1 or a brigade in mode 4. Otherwise
                ' the request is dropped.
                If m_ChangeWhat = 1 Then
                    If fclsMain.GetBattalionNr(HoverID) = -1 Then
                        Exit Sub
                    End If
                ElseIf m_ChangeWhat = 4 Then
                    If fclsMain.GetBrigadeNr(HoverID) = -1 Then Exit Sub
                End If

                ' loop through the combobox items to get the base ID (first number) from the location
                Dim cnt As Integer
                Dim tmpObj As String

                ' Linear scan for the first entry whose trailing "(n)" equals HoverID.num_.
                ' Entries that do not parse give -1.
                For cnt = 0 To cboBrigades.Items.Count - 1
                    tmpObj = cboBrigades.Items(cnt)
                    tmpObj = GetIDFromObj(tmpObj)
                    If IsNumeric(tmpObj) Then
                        IDval = CInt(tmpObj)
                        If HoverID.num_ = IDval Then
                            index = cnt
                            Exit For
                        End If
                    End If
                Next

                If index <> -1 Then
                    ' Changing the selection raises cboBrigades_SelectedIndexChanged, which moves
                    ' X/Y and re-centres the map.
                    cboBrigades.SelectedIndex = index
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Turns X/Y into a zoom and a top-left MapPoint on the main form, then redraws unless loading.
    ''' </summary>
    Private Sub SetMapLocation()
        ' sets the map to the x/y location in the map

        Dim PX As Integer = 4096
        Dim MapScaleW As Double
        Dim SelBrigadeW As Integer
        Dim SelBrigadeH As Integer
        Dim ObjPos As PointF
        Dim ScaleW As Double
        Dim AddUp As Integer = 35
        Dim Center As PointF
        Dim TL As Point
        Dim BR As Point


        ' When the picture width is not yet known, 4096 pixels is assumed.
        If fclsMain.picMapW = 0 Then
            PX = 4096
        Else
            PX = fclsMain.picMapW
        End If

        ' Pixels per theater unit. For example, PX 4096 over TheaterSizeX 1024 gives 4. The same
        ' factor is used for both axes below.
        MapScaleW = PX / fclsMain.CampaignTable(0).TheaterSizeX
        ObjPos.X = m_X
        ObjPos.Y = m_Y

        ' Theater Y grows upward but bitmap Y grows downward, so Y is flipped against PX. For
        ' example, Y = 300 at scale 4 gives 4096 − 1200 = 2896.
        Center.Y = PX - (ObjPos.Y * MapScaleW)
        Center.X = (ObjPos.X * MapScaleW)

        TL.X = ObjPos.X - AddUp
        TL.Y = ObjPos.Y + AddUp

        BR.X = ObjPos.X + AddUp
        BR.Y = ObjPos.Y - AddUp

        ' Since m_X and m_Y are integers, the box is always 70 by 70.
        SelBrigadeW = Math.Abs(TL.X - BR.X)
        SelBrigadeH = Math.Abs(TL.Y - BR.Y)

        ' With equal sides the height branch is taken, so the zoom comes from GameWorldH / 70,
        ' minus 0.8 unless 70 exceeds TheaterSizeY.
        If SelBrigadeW > SelBrigadeH Then
            If SelBrigadeW > fclsMain.CampaignTable(0).TheaterSizeX Then
                ScaleW = fclsMain.GameWorldW / SelBrigadeW
            Else
                ScaleW = (fclsMain.GameWorldW / SelBrigadeW) - 0.8F
            End If
        Else
            If SelBrigadeH > fclsMain.CampaignTable(0).TheaterSizeY Then
                ScaleW = fclsMain.GameWorldH / SelBrigadeH
            Else
                ScaleW = (fclsMain.GameWorldH / SelBrigadeH) - 0.8F
            End If
        End If

        ' Clamps the zoom to 1..6 and lowers values in (4, 6] by one. For example, 0.5 becomes 1,
        ' 5.5 becomes 4.5 and 13.8 becomes 6.
        If ScaleW < 1 Then
            ScaleW = 1
        ElseIf ScaleW > 4 And ScaleW <= 6 Then
            ScaleW = ScaleW - 1
        ElseIf ScaleW > 6 Then
            ScaleW = 6
        End If

        fclsMain.MapZoom = ScaleW
        Dim SizeWcalc As Double = SelBrigadeW * fclsMain.MapZoom
        Dim SizeHcalc As Double = SelBrigadeH * fclsMain.MapZoom
        Dim tmpPosition As Point

        ' Top-left corner of the zoomed box around the centre. For example, centre (2000, 2896) at
        ' zoom 6 gives a size of 420 and a corner at (1790, 2686); negative values are raised to
        ' 0.
        tmpPosition.X = Center.X - SizeWcalc * 0.5
        tmpPosition.Y = Center.Y - SizeHcalc * 0.5

        If tmpPosition.X < 0 Then
            tmpPosition.X = 0
        End If

        If tmpPosition.Y < 0 Then
            tmpPosition.Y = 0
        End If

        fclsMain.MapPoint = tmpPosition

        If Not blnLoading Then
            Draw()
        End If
    End Sub

    ''' <summary>
    ''' Takes the text after the last "(" and drops the final character. For example, "Seoul (1234)"
    ''' gives "1234", which returns 1234. With no "(", the whole string minus its last character is
    ''' tested, and non-numeric text returns -1.
    ''' </summary>
    Private Function GetIDFromObj(ByVal Obj As String) As Integer
        ' returns the first number in the object

        Dim IDval As Integer
        Dim strid As String

        Dim strpos As Integer
        strpos = Obj.LastIndexOf("(")
        Obj = Mid(Obj, strpos + 2, Obj.Length)
        strid = Mid(Obj, 1, Obj.Length - 1)

        If IsNumeric(strid) Then
            IDval = CInt(strid)
        Else
            IDval = -1
        End If
        Return IDval

    End Function

    ''' <summary>
    ''' Name of the vehicle in the brigade's first element. Returns "" when the brigade has no
    ''' elements or that element is not a known battalion.
    ''' </summary>
    Private Function GetBriVehName(ByVal BriNr) As String

        Dim UnitNr As Integer
        Dim tmpName As String = ""
        Dim Vehicle__ As Integer

        If m_BrigadeTable(BriNr).element.Length = 0 Then
            Return ""
        End If

        UnitNr = fclsMain.GetBattalionNr(m_BrigadeTable(BriNr).element(0))

        If UnitNr < 0 Then
            Return ""
        End If
        ' Set the vehicle name
        If UnitNr >= 0 And UnitNr < fclsMain.BattalionTable.Length Then
            Vehicle__ = fclsMain.BattalionTable(UnitNr).entityType - ENTITY_TYPE_OFFSET
            tmpName = fclsMain.GetBatVehName(Vehicle__)
        End If

        Return tmpName

    End Function


    ''' <summary>
    ''' Hovering over any control outside the map gives focus to Apply and restores the arrow
    ''' cursor. This undoes the focus grab in SetPosLabels.
    ''' </summary>
    Private Sub lblX_MouseHover(sender As Object, e As EventArgs) Handles _
                         lblX.MouseHover, lblY.MouseHover, lblPosX.MouseHover, _
                         lblPosY.MouseHover, _
                         lblFeet.MouseHover, lblCoordinates.MouseHover, cboBrigades.MouseHover, _
                        cboType.MouseHover, btnApply.MouseHover, btnCancel.MouseHover
        ' this moves the focus to Apply button 
        btnApply.Focus()
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Leaving the map returns focus to Apply and restores the arrow cursor.
    ''' </summary>
    Private Sub cntChangeBrigadeMap_Leave(sender As Object, e As EventArgs) Handles cntChangeBrigadeMap.Leave
        btnApply.Focus()
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
