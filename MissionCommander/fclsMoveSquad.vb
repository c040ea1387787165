' Implements a dialog for moving a squadron to another airbase, carrier, army base or off-map
' point. After Load, the airbase and off-map combo boxes drive the state: the chosen base ID goes
' into m_AirbaseID, its position into m_X/m_Y, and SetMapLocation then Draw re-centre and repaint
' a map preview built from the main form's shared tables. A 5 ms timer polls the map control so
' the cursor position is shown and a base picked on the map is mirrored into the airbase combo.
' The blnLoading flag keeps the combo handlers and Draw idle until Load has filled and selected
' everything, so Load calls SetOffMapAb and SetMapLocation itself.
Imports BMSUtils.F4Structs
Imports BMSUtils.F4Constants
Imports BMSUtils
Imports BMSUtils.DBWDP


Namespace MissionCommander
Public Class fclsMoveSquad
    Private P As New clsPhyconst
    Private L As New CampLib
    Private objC As New clsCoordinates
    ''' <summary>
    ''' Copy of OwnerNr taken in Load; Draw's carrier search tests task-force owners against it with
    ''' IsAllied.
    ''' </summary>
    Private Country As Integer
    Private AbName As String
    Private objNr As Integer
    ''' <summary>
    ''' Read by SetLocation as the base to select when the main form raises SelectWpt; no code in
    ''' this class assigns it.
    ''' </summary>
    Private HoverID As VU_ID
    Private m_OwnerNr As Integer
    Private m_Category As Integer
    Private m_AirbaseID As VU_ID
    Private m_X As Integer
    Private m_Y As Integer
    Private m_AcType As Integer
    Private m_Pos As PointF
    ''' <summary>
    ''' Off-map base records; FillOffMapAb lists them by name and SetOffMapAb looks a name back up
    ''' here to get its X/Y.
    ''' </summary>
    Private m_OffMapAbList() As OffMapAb
    ''' <summary>
    ''' True only inside Load; the combo SelectedIndexChanged handlers and Draw return at once while
    ''' it is set, so filling and preselecting lists triggers no redraws.
    ''' </summary>
    Private blnLoading As Boolean


    Public Property OwnerNr() As Integer
        Get
            Return m_OwnerNr
        End Get
        Set(ByVal value As Integer)
            m_OwnerNr = value
        End Set
    End Property
    Public Property Category() As Integer
        Get
            Return m_Category
        End Get
        Set(ByVal value As Integer)
            m_Category = value
        End Set
    End Property
    ''' <summary>
    ''' Squad position in theater grid units. SetAirbase, SetOffMapAb and btnApply_Click overwrite
    ''' it, and SetMapLocation centres the preview on it.
    ''' </summary>
    Public Property X() As Integer
        Get
            Return m_X
        End Get
        Set(ByVal value As Integer)
            m_X = value
        End Set
    End Property
    Public Property Y() As Integer
        Get
            Return m_Y
        End Get
        Set(ByVal value As Integer)
            m_Y = value
        End Set
    End Property
    Public Property AcType() As Integer
        Get
            Return m_AcType
        End Get
        Set(ByVal value As Integer)
            m_AcType = value
        End Set
    End Property
    Public Property AirbaseID() As VU_ID
        Get
            Return m_AirbaseID
        End Get
        Set(ByVal value As VU_ID)
            m_AirbaseID = value
        End Set
    End Property
    ''' <summary>
    ''' Must be assigned before the form loads, because FillOffMapAb and SetOffMapAb read its
    ''' Length.
    ''' </summary>
    Public Property OffMapAbList() As OffMapAb()
        Get
            Return m_OffMapAbList
        End Get
        Set(ByVal value As OffMapAb())
            m_OffMapAbList = value
        End Set
    End Property


    ''' <summary>
    ''' The caller sets OwnerNr, AcType, AirbaseID, X, Y and OffMapAbList before showing the form;
    ''' Load depends on all of them, and on fclsMain's campaign tables already being loaded.
    ''' </summary>
    Private Sub fclsMoveSquad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnApply.Enabled = False

        blnLoading = True
        Me.Text = "Move to Airbase"

        ' objC needs the main form's projection settings so SetPosLabels can convert feet to
        ' latitude and longitude the same way the main map does.
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        'Enable Army Base if the squad is ground
        chbArmyBase.Enabled = False
        If m_AcType = 5 Then
            chbArmyBase.Enabled = True
            chbArmyBase.Checked = True
        End If

        ' The off-map spinners allow four theater widths either way of the origin, so a point can
        ' be set well outside the theater; CheckOffMap then decides whether it really lies off the
        ' map.
        numX.Maximum = fclsMain.CampaignTable(0).TheaterSizeX * 4
        numX.Minimum = fclsMain.CampaignTable(0).TheaterSizeX * -4
        numY.Maximum = fclsMain.CampaignTable(0).TheaterSizeY * 4
        numY.Minimum = fclsMain.CampaignTable(0).TheaterSizeY * -4

        Country = m_OwnerNr

        FillAirbase()
        FillOffMapAb()
        SetOffMap()
        ' SetOffMap runs before the selection so the off-map controls match the incoming ID; with
        ' blnLoading set, none of these calls fires the combo handlers.
        SelectAirbase(m_AirbaseID)
        CheckHeli(m_AirbaseID)
        If cboAirbase.Items.Count > 0 Then
            btnApply.Enabled = True
        End If
        ' blnLoading is cleared before SetOffMapAb so that the numX/numY assignments it makes take
        ' effect normally and the off-map position replaces the incoming X/Y when the squad is off
        ' map.
        blnLoading = False
        If m_AirbaseID.num_ = 0 Then
            SetOffMapAb()
        End If

        SetMapLocation()


        ' All three handlers run on every 5 ms tick; SetLocation only acts when fclsMain.SelectWpt
        ' has been raised, so most ticks only refresh the position labels.
        Timer1.Interval = 5
        AddHandler Timer1.Tick, AddressOf SetPosLabels
        AddHandler Timer1.Tick, AddressOf SetLocation
        AddHandler Timer1.Tick, AddressOf MouseContact
        Timer1.Start()


    End Sub

    Private Sub fclsMoveSquad_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Sizes the form to end 35 px right of and 50 px below the Apply button, then centres it
        ' on the main form's bounds.
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        Dim Cord As New Point
        Cord.X = fclsMain.Location.X + (fclsMain.Width / 2)
        Cord.Y = fclsMain.Location.Y + (fclsMain.Height / 2)
        Dim TL As New Point
        TL.X = Cord.X - (Me.Width / 2)
        TL.Y = Cord.Y - (Me.Height / 2)
        Me.Location = TL
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnApply.Click

        ' btnApply has DialogResult OK, so the form closes after this handler. The caller reads X
        ' and Y back: the base's position SetAirbase set, or for an off-map base the off-map boxes.
        AbName = cboAirbase.Text
        If m_AirbaseID.num_ = 0 Then
            m_X = numX.Value
            m_Y = numY.Value
        End If
    End Sub



    ''' <summary>
    ''' Parses the base number from the selected entry's trailing "(n)", stores it as the new
    ''' airbase ID, then refreshes the off-map controls, position and map preview in that order.
    ''' </summary>
    Private Sub cboAirbase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAirbase.SelectedIndexChanged
        If blnLoading Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim selString As String = CType(cboAirbase.SelectedItem, String)
        ' Worked example: for "Osan AB (42)" the "(" is at index 8, Mid from position 10 gives
        ' "42)", and dropping the last character leaves "42".
        Dim intPos As Integer = selString.LastIndexOf("(")
        Dim Value As String = Mid(selString, intPos + 2, selString.Length)
        Value = Mid(Value, 1, Value.Length - 1)

        If IsNumeric(Value) Then

            ' An entry numbered -1 is turned into ID 0, which SetOffMap, CheckHeli, SetMapLocation
            ' and btnApply_Click all treat as off map.
            If Value = "-1" Then
                m_AirbaseID.num_ = 0
                m_AirbaseID.creator_ = 0

            Else
                m_AirbaseID.num_ = CUInt(Value)
                m_AirbaseID.creator_ = 0
            End If

            ' SetOffMap must run before SetAirbase: it shows or hides the off-map inputs for the
            ' new ID, and SetAirbase then overwrites m_X/m_Y from the chosen object before
            ' SetMapLocation centres on them.
            SetOffMap()

            SetAirbase()
            SetMapLocation()
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub cboOffMapAb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOffMapAb.SelectedIndexChanged
        If blnLoading Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        SetOffMapAb()
        SetMapLocation()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub chbAllTeams_Click(sender As Object, e As EventArgs) Handles chbAllTeams.Click
        FillAirbase()
        Draw()
    End Sub

    Private Sub chbAirports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbAirports.Click
        Draw()
    End Sub

    Private Sub chbHighwayStrips_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbHighwayStrips.Click
        Draw()
    End Sub

    Private Sub chbArmyBase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbArmyBase.Click
        Draw()
    End Sub

    Private Sub chbCarrier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbCarrier.Click
        Draw()
    End Sub

    Private Sub numX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numX.ValueChanged
        ' Keeps the off-map point from being (0,0): clearing X while Y is 0 sets Y to 1, which
        ' raises numY_ValueChanged once more; at (0,1) CheckOffMap still gives False because both
        ' values must be non-zero.
        If numX.Value = 0 And numY.Value = 0 Then numY.Value = 1
        If CheckOffMap() Then
            btnApply.Enabled = True
        Else
            btnApply.Enabled = False
        End If
    End Sub

    Private Sub numY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numY.ValueChanged
        If numY.Value = 0 And numX.Value = 0 Then numX.Value = 1
        If CheckOffMap() Then
            btnApply.Enabled = True
        Else
            btnApply.Enabled = False
        End If

    End Sub

#Region "Helper Functions"

    ''' <summary>
    ''' Every entry ends in "(0)", so SetOffMapAb always takes its off-map branch and finds the base
    ''' by the name before the parenthesis.
    ''' </summary>
    Private Sub FillOffMapAb()
        cboOffMapAb.Items.Clear()

        ' Builds above 13261 get a leading generic " Off Map" entry; its trimmed name matches no
        ' listed base unless one is called "Off Map", so choosing it leaves the position at
        ' SetOffMapAb's default.
        If fclsMain.Build > 13261 Then cboOffMapAb.Items.Add(" Off Map" + " (" + CStr(0) + ")")

        For i As Integer = 0 To m_OffMapAbList.Length - 1
            cboOffMapAb.Items.Add(m_OffMapAbList(i).Name + " (" + CStr(0) + ")")
        Next

    End Sub

    Private Sub SetOffMap()
        If m_AirbaseID.num_ = 0 Then
            cboOffMapAb.Visible = True
            ' Selecting index 0 raises cboOffMapAb_SelectedIndexChanged, which applies that
            ' off-map entry unless blnLoading is set.
            cboOffMapAb.SelectedIndex = 0
            lblAbX.Visible = True
            lblAbY.Visible = True
            numX.Visible = True
            numY.Visible = True
            lblOffMapInfo.Visible = True
            lblThrSizeX.Visible = True
            lblThrSizeY.Visible = True
            lblThrSizeX.Text = "Thr size X: " & CInt(fclsMain.CampaignTable(0).TheaterSizeX)
            lblThrSizeY.Text = "Thr size Y: " & CInt(fclsMain.CampaignTable(0).TheaterSizeY)
            chbAirports.Enabled = False
            chbHighwayStrips.Enabled = False
            chbArmyBase.Enabled = False
            chbCarrier.Enabled = False
            If CheckOffMap() Then
                btnApply.Enabled = True
            Else
                btnApply.Enabled = False
            End If
        Else
            cboOffMapAb.Visible = False
            lblAbX.Visible = False
            lblAbY.Visible = False
            numX.Visible = False
            numY.Visible = False
            lblOffMapInfo.Visible = False
            lblThrSizeX.Visible = False
            lblThrSizeY.Visible = False

            chbAirports.Enabled = True
            chbHighwayStrips.Enabled = True
            chbArmyBase.Enabled = True
            chbCarrier.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the selected airbase entry is numbered 0, or nothing is selected, and
    ''' both spinners are non-zero with at least one outside 1..TheaterSize. Example with a
    ''' 1024x1024 theater: (1100,500) and (-3,200) give True, while (500,500) gives False.
    ''' </summary>
    Private Function CheckOffMap() As Boolean
        CheckOffMap = False
        Dim Value As String
        Dim abNr As Integer = -1
        Dim selString As String = CType(cboAirbase.SelectedItem, String)
        If selString Is Nothing Then
            Value = 0
        Else
            Dim intPos2 As Integer = selString.LastIndexOf("(")
            Value = Mid(selString, intPos2 + 2, selString.Length)
            Value = Mid(Value, 1, Value.Length - 1)
            Dim ObjName As String = Trim(Mid(selString, 1, intPos2))
        End If

        If IsNumeric(Value) Then
            abNr = Value
        End If
        ' Only an entry number of exactly 0 enables the off-map check; any other number, -1
        ' included, gives False.
        If abNr = 0 Then
            If numX.Value <> 0 And numY.Value <> 0 Then
                If numX.Value > fclsMain.CampaignTable(0).TheaterSizeX Then CheckOffMap = True
                If numX.Value <= 0 Then CheckOffMap = True
                If numY.Value > fclsMain.CampaignTable(0).TheaterSizeY Then CheckOffMap = True
                If numY.Value <= 0 Then CheckOffMap = True
            End If
        Else
            CheckOffMap = False
        End If
    End Function

    ''' <summary>
    ''' Looks up the object behind m_AirbaseID and copies its map position into m_X/m_Y; the object
    ''' number is kept in objNr, which CheckHeli reads afterwards.
    ''' </summary>
    Private Sub SetAirbase()
        objNr = fclsMain.GetObjNr(m_AirbaseID)

        Dim ST As Integer = -1

        If objNr = -1 Then
            objNr = fclsMain.GetCarrierObjNr(m_AirbaseID)
            If objNr = -1 Then
                lblHeliPtVal.Text = ""
                lblHeliWarning.BackColor = Me.BackColor
                lblHeliWarning.Text = "Off Map"
                Exit Sub
            End If
        End If

        Dim objType As Integer
        Dim lastData As Integer
        Dim highAlt As Integer
        ' Finds the first unit whose first vehicle's HighAlt, plus ENTITY_TYPE_OFFSET, equals this
        ' objective's entity type; when one exists, the position comes from the matching task
        ' force instead of the fixed objective.
        For i As Integer = 0 To fclsMain.UnitDataEntries.Length - 1
            objType = fclsMain.UnitDataEntries(i).VehicleType(0)
            If objType >= 0 And objType < fclsMain.classTableEntries.Length Then
                lastData = fclsMain.classTableEntries(objType).dataType
                If lastData >= 0 And lastData < fclsMain.VehicleDataEntries.Length Then
                    highAlt = fclsMain.VehicleDataEntries(lastData).HighAlt
                    If (fclsMain.ObjectiveTable(objNr).entityType = (highAlt + ENTITY_TYPE_OFFSET)) Then
                        ST = i
                        Exit For
                    End If
                End If
            End If
        Next

        If ST = -1 Then
            'ST for overloads is not entityType 0
            m_X = fclsMain.ObjectiveTable(objNr).X
            m_Y = fclsMain.ObjectiveTable(objNr).Y
        Else
            ' No Exit For here, so when several task forces share the unit's data type, the last
            ' match in TaskForceTable sets the position.
            For j As Integer = 0 To ((fclsMain.TaskForceTable.Length) - 1)
                If ST = fclsMain.classTableEntries(fclsMain.TaskForceTable(j).entityType - ENTITY_TYPE_OFFSET).dataType Then
                    m_X = fclsMain.TaskForceTable(j).X
                    m_Y = fclsMain.TaskForceTable(j).Y
                End If
            Next

        End If

        ' Called last because CheckHeli reads the objNr set above.
        CheckHeli(m_AirbaseID)
    End Sub

    ''' <summary>
    ''' Applies the selected off-map entry: its trailing number must be 0, and the name before "("
    ''' is matched exactly against OffMapAbList to get the position.
    ''' </summary>
    Private Sub SetOffMapAb()
        Dim selString As String = CType(cboOffMapAb.SelectedItem, String)
        Dim txtObjName As String = ""
        Dim txtValue As String

        If selString Is Nothing Then
            txtValue = 0
        Else
            Dim intPos2 As Integer = selString.LastIndexOf("(")
            txtValue = Mid(selString, intPos2 + 2, selString.Length)
            txtValue = Mid(txtValue, 1, txtValue.Length - 1)
            txtObjName = Mid(selString, 1, intPos2)
            txtObjName = Trim(txtObjName)
        End If

        If IsNumeric(txtValue) Then
            Dim OID As VU_ID
            OID.num_ = CUInt(txtValue)
            OID.creator_ = 0
            If OID.num_ = 0 Then
                ' Default when no listed name matches, for example the generic " Off Map" entry;
                ' it also keeps X and Y from both being 0.
                m_X = -10
                m_Y = -10

                For i As Integer = 0 To m_OffMapAbList.Length - 1
                    If txtObjName = m_OffMapAbList(i).Name Then
                        m_X = m_OffMapAbList(i).X
                        m_Y = m_OffMapAbList(i).Y
                        Exit For
                    End If
                Next i

                ' Assigning the spinners raises their ValueChanged handlers, which re-run
                ' CheckOffMap and enable or disable Apply for the new point.
                numX.Value = m_X
                numY.Value = m_Y
            End If
            lblHeliPtVal.Text = ""
            lblHeliWarning.BackColor = Me.BackColor
            lblHeliWarning.Text = "OffMap"
        End If

    End Sub


    ''' <summary>
    ''' Repaints the preview on a copy of the main map, drawing only airbase-domain objectives
    ''' (domain 3, class 4) of the types whose check boxes are ticked, limited to allies of the
    ''' owner unless All Teams is checked.
    ''' </summary>
    Private Sub Draw()
        If fclsMain.Map Is Nothing Then Exit Sub
        If blnLoading Then Exit Sub

        Dim b As Bitmap = Nothing


        Try
            ' Any clone failure leaves b as Nothing, and the next check ends the redraw without
            ' changing the preview.
            b = CType(fclsMain.Map.Clone(), Bitmap)
        Catch ex As Exception
        End Try

        Dim myBrush As SolidBrush
        Dim myPen As Pen
        Dim g As Graphics

        If b Is Nothing Then Exit Sub

        g = Graphics.FromImage(b)

        ' Writes the main form's shared FeetPerPixel; a fixed height is used when CampH is 0, so
        ' the scale never divides zero by the map height.
        If fclsMain.CampH = 0 Then
            fclsMain.FeetPerPixel = 3358699.5 / fclsMain.picMapH
        Else
            fclsMain.FeetPerPixel = fclsMain.CampH / fclsMain.picMapH
        End If


        'Set Font here to avoid constant calls
        Dim fontSize As Integer = 10
        Dim myFont As Font = New Font("Microsoft Sans Serif", CSng(fontSize), FontStyle.Regular)

        'Set Pen / Brushes
        Dim PenColor As Color = Color.White
        myBrush = New SolidBrush(PenColor)
        myPen = New Pen(PenColor, 2)

        Dim pOutline As Color = Color.Black
        Dim USAF As Color = Color.Blue
        Dim PLAAF As Color = Color.White
        Dim RUAF As Color = Color.Yellow
        Dim NKAF As Color = Color.Brown
        Dim UNSpecial As Color = Color.Orange
        Dim UNK As Color = Color.Red
        Dim NATO As Color = Color.Green
        Dim MNC1 As Color = Color.Lime
        Dim MNC2 As Color = Color.Lime
        Dim MNC3 As Color = Color.Lime
        Dim MNC4 As Color = Color.Lime
        Dim MNC5 As Color = Color.Lime
        Dim MNC6 As Color = Color.Lime
        Dim MNC7 As Color = Color.Lime

        MNC1 = Color.Lime
        MNC2 = Color.LightBlue
        PenColor = Color.Gray
        MNC3 = Color.LightCyan
        MNC4 = Color.Brown
        MNC5 = Color.DarkGreen
        MNC6 = Color.DarkTurquoise
        MNC7 = Color.DarkSlateGray

        Dim USAFBrush As SolidBrush = New SolidBrush(pOutline)
        Dim PLAAFBrush As SolidBrush = New SolidBrush(USAF)
        Dim RUAFBrush As SolidBrush = New SolidBrush(PLAAF)
        Dim NKAFBrush As SolidBrush = New SolidBrush(RUAF)
        Dim UNSpecialBrush As SolidBrush = New SolidBrush(NKAF)
        Dim UNKBrush As SolidBrush = New SolidBrush(UNSpecial)
        Dim NATOBrush As SolidBrush = New SolidBrush(UNK)
        Dim MNC1Brush As SolidBrush = New SolidBrush(NATO)
        Dim MNC2Brush As SolidBrush = New SolidBrush(MNC1)
        Dim MNC3Brush As SolidBrush = New SolidBrush(MNC2)
        Dim MNC4Brush As SolidBrush = New SolidBrush(MNC3)
        Dim MNC5Brush As SolidBrush = New SolidBrush(MNC4)
        Dim MNC6Brush As SolidBrush = New SolidBrush(MNC5)

        Dim MNC7Brush As SolidBrush = New SolidBrush(MNC6)
        Dim MNC8Brush As SolidBrush = New SolidBrush(MNC7)


        Dim intMapObjId As Integer
        Dim lastData As Integer, lastTF As Integer
        Dim txtName As String
        Dim centerX As Integer, centerY As Integer
        Dim current_owner As Integer, iconIndex As Integer
        fclsMain.TotalMapObjCount = 0

        'Dump ALL objective icons on the Map. Passed each systems own Country ID.
        For intMapObjId = 0 To fclsMain.ObjectiveTable.Length - 1

            lastData = fclsMain.ObjectiveTable(intMapObjId).entityType - ENTITY_TYPE_OFFSET
            Dim lastDomain As Byte = fclsMain.classTableEntries(lastData).vuClassData.classInfo_(VU_DOMAIN)
            Dim lastClass As Integer = fclsMain.classTableEntries(lastData).vuClassData.classInfo_(VU_CLASS)
            Dim lastType As Integer = fclsMain.classTableEntries(lastData).vuClassData.classInfo_(VU_TYPE)
            Dim lastSType As Integer = fclsMain.classTableEntries(lastData).vuClassData.classInfo_(VU_STYPE)
            Dim lastSPType As Integer = fclsMain.classTableEntries(lastData).vuClassData.classInfo_(VU_SPTYPE)
            current_owner = fclsMain.GetObjCurrentOwner(fclsMain.ObjectiveTable(intMapObjId).id)

            ' Entity type minus ENTITY_TYPE_OFFSET indexes classTableEntries; VU_TYPE then picks
            ' airports (1), highway strips (2) or army bases (3).
            If lastDomain = 3 AndAlso lastClass = 4 Then


                If chbAirports.Checked = True Then
                    If lastType = 1 Then
                        ' A carrier objective is drawn only when a task force allied to Country is
                        ' found whose unit's first vehicle has this objective's entity type as
                        ' HighAlt; otherwise Continue For skips the objective entirely.
                        If fclsMain.IsCarrierObjective(intMapObjId) Then
                            Dim IsShip As Boolean = False
                            Dim ShipTFIndex As Integer = -1
                            If chbCarrier.Checked Then
                                txtName = fclsMain.GetCarrierName(lastData)

                                Dim ID As Integer
                                Dim ObjType1 As Integer
                                Dim lastData1 As Integer = -1
                                Dim HighAlt As Integer
                                Dim lastTF1 As Integer = -1

                                ' With Carrier unchecked this search never runs, IsShip stays
                                ' False, and every carrier objective is skipped.
                                For f As Integer = 0 To (fclsMain.TaskForceTable.Length - 1)
                                    lastTF1 = fclsMain.TaskForceTable(f).entityType - ENTITY_TYPE_OFFSET
                                    lastData1 = fclsMain.classTableEntries(lastTF1).dataType
                                    ObjType1 = fclsMain.UnitDataEntries(lastData1).VehicleType(0)

                                    If ObjType1 >= 0 And ObjType1 < fclsMain.classTableEntries.Length Then

                                        ID = fclsMain.classTableEntries(ObjType1).dataType
                                        If ID >= 0 And ID < fclsMain.VehicleDataEntries.Length Then
                                            HighAlt = fclsMain.VehicleDataEntries(ID).HighAlt
                                            If (fclsMain.ObjectiveTable(intMapObjId).entityType = (HighAlt + ENTITY_TYPE_OFFSET)) Then
                                                If fclsMain.IsAllied(Country, fclsMain.TaskForceTable(f).owner) Then
                                                    'This TF is the ship
                                                    IsShip = True
                                                    ShipTFIndex = f
                                                    Exit For
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                            End If

                            If Not IsShip Then Continue For
                            If ShipTFIndex = -1 Then Continue For

                            ' From here current_owner and lastData describe the matched ship's
                            ' task force, so the ally test below uses the ship's team.
                            current_owner = fclsMain.GetTeamNr(fclsMain.TaskForceTable(ShipTFIndex).owner)
                            lastData = fclsMain.TaskForceTable(ShipTFIndex).entityType - ENTITY_TYPE_OFFSET
                            If lastData > 0 And lastData < fclsMain.classTableEntries.Length Then
                                iconIndex = fclsMain.UnitDataEntries(fclsMain.classTableEntries(lastData).dataType).IconIndex
                            Else
                                iconIndex = 0
                            End If

                            txtName = fclsMain.GetTeamNr(fclsMain.TaskForceTable(ShipTFIndex).name_id)
                            If chbAllTeams.Checked = True Then

                                centerX = fclsMain.TaskForceTable(ShipTFIndex).X
                                centerY = fclsMain.TaskForceTable(ShipTFIndex).Y
                                b = fclsMain.DrawSeaUnitsLoc(b, iconIndex, current_owner, centerX, centerY, txtName, False)
                            Else
                                If fclsMain.IsAllied(m_OwnerNr, current_owner) Then
                                    centerX = fclsMain.TaskForceTable(ShipTFIndex).X
                                    centerY = fclsMain.TaskForceTable(ShipTFIndex).Y
                                    b = fclsMain.DrawSeaUnitsLoc(b, iconIndex, current_owner, centerX, centerY, txtName, False)
                                End If
                            End If

                        End If

                        ' A carrier that got this far gets both the moving ship icon at the
                        ' task-force position and the objective icon.
                        If chbAllTeams.Checked Then
                            b = fclsMain.DrawObjective(b, intMapObjId, chbNames.CheckState)
                        Else
                            If fclsMain.IsAllied(m_OwnerNr, current_owner) Then
                                b = fclsMain.DrawObjective(b, intMapObjId, chbNames.CheckState)
                            End If
                        End If
                    End If
                End If

                If chbHighwayStrips.Checked = True Then
                    If lastType = 2 Then
                        If chbAllTeams.Checked Then
                            b = fclsMain.DrawObjective(b, intMapObjId, chbNames.CheckState)
                        Else
                            If fclsMain.IsAllied(m_OwnerNr, current_owner) Then
                                b = fclsMain.DrawObjective(b, intMapObjId, chbNames.CheckState)
                            End If
                        End If
                    End If

                End If

                If chbArmyBase.Checked = True Then
                    If lastType = 3 Then
                        If chbAllTeams.Checked Then
                            b = fclsMain.DrawObjective(b, intMapObjId, chbNames.CheckState)
                        Else
                            If fclsMain.IsAllied(m_OwnerNr, current_owner) Then
                                b = fclsMain.DrawObjective(b, intMapObjId, chbNames.CheckState)
                            End If
                        End If
                    End If
                End If


            End If

        Next

        ' The zoom is kept at 1 or above before it and the main form's MapPoint are passed to the
        ' preview control.
        If fclsMain.MapZoom < 1 Then fclsMain.MapZoom = 1
        cntMoveSqMap.BackgroundImage = b
        cntMoveSqMap.ZoomLimit = fclsMain.ZoomLimit
        cntMoveSqMap.ZoomFactor = fclsMain.MapZoom
        cntMoveSqMap.DrawingBoard1.Origin = fclsMain.MapPoint

        b.Dispose()
        g.Dispose()


        GC.Collect()

    End Sub


    ''' <summary>
    ''' Runs on every timer tick: shows the map control's cursor cell in grid units, in feet and as
    ''' latitude and longitude, and moves focus to the map when the cursor has moved.
    ''' </summary>
    Private Sub SetPosLabels()
        Dim OldX As Integer
        Dim OldY As Integer
        If IsNumeric(lblPosX.Text) Then OldX = CInt(lblPosX.Text)
        If IsNumeric(lblPosY.Text) Then OldY = CInt(lblPosY.Text)


        m_Pos.X = cntMoveSqMap.IntX
        m_Pos.Y = cntMoveSqMap.IntY

        lblPosX.Text = m_Pos.X
        lblPosY.Text = m_Pos.Y

        ' Adding 0.5 measures to the cell centre; cell 100 becomes 100.5 * KM_TO_FT feet.
        Dim FeetX As Integer = (m_Pos.X + 0.5F) * P.KM_TO_FT
        Dim FeetY As Integer = (m_Pos.Y + 0.5F) * P.KM_TO_FT
        lblFeet.Text = "X: " & FeetX & " / " & "Y: " & FeetY


        Dim Coords As String = ""

        ' FeetToCoordsBoth takes the Y (north) value first, then X.
        Coords = objC.FeetToCoordsBoth(FeetY, FeetX)
        lblCoordinates.Text = "N" & objC.GetNorthDeg(Coords) & " / " & "E" & objC.GetEastDeg(Coords)

        ' Comparing against the previous label text means focus moves only on a real move;
        ' grpOptions_MouseHover hands focus back to Apply.
        If OldX <> m_Pos.X Or OldY <> m_Pos.Y Then
            If cntMoveSqMap.Focused = False Then
                Me.Cursor = Cursors.Cross
                cntMoveSqMap.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on every tick but acts once per request: it clears fclsMain.SelectWpt, resolves HoverID
    ''' to a base name and selects the first airbase entry containing it.
    ''' </summary>
    Private Sub SetLocation()


        If fclsMain.SelectWpt = True Then
            fclsMain.SelectWpt = False
            If lblInfo.Visible = False Then Exit Sub
            Dim ST As Integer = -1
            Dim MEValue As VU_ID
            Dim objType As Integer
            Dim lastData As Integer
            Dim highAlt As Integer
            Dim hoverObjNr As Integer
            MEValue = HoverID
            hoverObjNr = fclsMain.GetObjNr(MEValue)
            If hoverObjNr = -1 Then hoverObjNr = fclsMain.GetCarrierObjNr(MEValue)

            ' The same unit search as SetAirbase decides whether HoverID is a ship (a unit found)
            ' or a fixed base.
            For i As Integer = 0 To fclsMain.UnitDataEntries.Length - 1
                objType = fclsMain.UnitDataEntries(i).VehicleType(0)
                If objType >= 0 And objType < fclsMain.classTableEntries.Length Then
                    lastData = fclsMain.classTableEntries(objType).dataType
                    If lastData >= 0 And lastData < fclsMain.VehicleDataEntries.Length Then
                        highAlt = fclsMain.VehicleDataEntries(lastData).HighAlt
                        If (fclsMain.ObjectiveTable(hoverObjNr).entityType = (highAlt + ENTITY_TYPE_OFFSET)) Then
                            ST = i
                            Exit For
                        End If
                    End If
                End If
            Next i

            Dim ObjName As String = ""

            ' Base-type words are removed so the bare name can match a combo entry however its
            ' type is written; the remaining spaces stay, so "Kunsan Airbase" becomes "kunsan "
            ' after LCase.
            If ST = -1 Then
                ObjName = fclsMain.GetAirbaseName(MEValue)
                ObjName = Replace(ObjName, "Airbase", "")
                ObjName = Replace(ObjName, "AirStrip", "")
                ObjName = Replace(ObjName, "Airfield", "")
                ObjName = Replace(ObjName, "Highway Strip", "")
                ObjName = Replace(ObjName, "Army Base", "")

            Else
                Dim shipIdx As Integer = (fclsMain.ObjectiveTable(hoverObjNr).entityType) - ENTITY_TYPE_OFFSET
                ObjName = fclsMain.GetCarrierName(shipIdx)
            End If

            Dim Tindex As Integer = -1
            ' The match is case-insensitive and substring-based; the first entry in list order
            ' that contains the name wins.
            For TC As Integer = 0 To cboAirbase.Items.Count - 1


                Dim STR As String = LCase(cboAirbase.Items.Item(TC))

                ObjName = LCase(ObjName)
                If InStr(STR, ObjName) > 0 Then
                    Tindex = TC
                    Exit For
                End If
            Next
            If Tindex = -1 Then
            Else
                ' Setting SelectedIndex raises cboAirbase_SelectedIndexChanged, which updates the
                ' ID, position and preview as a manual pick would.
                cboAirbase.SelectedIndex = Tindex
            End If

        End If

    End Sub

    ''' <summary>
    ''' Hovering any of these controls takes focus off the map and restores the arrow cursor that
    ''' SetPosLabels replaced with a cross.
    ''' </summary>
    Private Sub grpOptions_MouseHover(sender As Object, e As EventArgs) Handles _
    grpOptions.MouseHover, _
    chbNames.MouseHover, _
    btnApply.MouseHover, _
    btnCancel.MouseHover, _
    lblCoordinates.MouseHover, _
    lblFeet.MouseHover, _
    lblPosX.MouseHover, _
    lblPosY.MouseHover, _
    lblX.MouseHover, _
    lblY.MouseHover, _
    cboAirbase.MouseHover

        btnApply.Focus()
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Sets the main form's shared MapZoom and MapPoint so that the preview is centred on m_X/m_Y,
    ''' then redraws it.
    ''' </summary>
    Private Sub SetMapLocation()

        Dim CampW As Integer
        If fclsMain.picMapW = 0 Then
            CampW = 2048
        Else
            CampW = fclsMain.picMapW
        End If

        Dim WpPoint As PointF
        Dim StartPoint As PointF
        Dim ZFactor As Double

        Dim StartXY As Point
        Dim TopLeft As Point
        Dim NewS As Point
        Dim DX As Integer, DY As Integer
        Dim MapFactor As Double, PlanW As Double, PlanH As Double

        ' Pixels per grid unit; for a 2048 px map and a 1024-unit theater, MapFactor is 2.
        MapFactor = CampW / fclsMain.CampaignTable(0).TheaterSizeX

        WpPoint.X = m_X
        WpPoint.Y = m_Y

        ' Y is flipped because pixel rows grow downward while grid Y grows upward: grid (300,400)
        ' becomes pixel (600, 2048 - 800 = 1248).
        StartPoint.Y = CampW - (WpPoint.Y * MapFactor)
        StartPoint.X = WpPoint.X * MapFactor

        StartXY.X = WpPoint.X - 35
        StartXY.Y = WpPoint.Y + 35

        TopLeft.X = WpPoint.X + 35
        TopLeft.Y = WpPoint.Y - 35


        'Save Map Location

        DX = Math.Abs(StartXY.X - TopLeft.X)
        ' The box is a fixed 35 units either side of the point, so DX and DY are both 70 and the
        ' DY branch below is the one taken.
        DY = Math.Abs(StartXY.Y - TopLeft.Y)

        'Get max zoom level in percent, not higher than 2x2 tiles
        If DX > DY Then
            If DX > fclsMain.CampaignTable(0).TheaterSizeX Then
                ZFactor = fclsMain.GameWorldW / DX
            Else
                ZFactor = (fclsMain.GameWorldW / DX) - 0.8F
            End If
        Else
            ' Example: with GameWorldH 350 and a theater taller than 70, ZFactor = 350/70 - 0.8 =
            ' 4.2, which the step below lowers to 3.2; results above 6 are capped at 6 and below 1
            ' raised to 1.
            If DY > fclsMain.CampaignTable(0).TheaterSizeY Then
                ZFactor = fclsMain.GameWorldH / DY
            Else
                ZFactor = (fclsMain.GameWorldH / DY) - 0.8F
            End If
        End If

        'Try to get a whole number for the magnification factor
        If ZFactor < 1 Then
            ZFactor = 1
        ElseIf ZFactor > 4 And ZFactor <= 6 Then
            ZFactor = ZFactor - 1
        ElseIf ZFactor > 6 Then
            ZFactor = 6
        End If

        ' Off-map points always use zoom 1, so the whole map stays in view.
        If m_AirbaseID.num_ = 0 Then ZFactor = 1


        fclsMain.MapZoom = ZFactor

        PlanW = DX * fclsMain.MapZoom
        PlanH = DY * fclsMain.MapZoom

        ' Moves the origin back by half the zoomed box so the point sits mid-view; with zoom 3.2,
        ' PlanW is 224 and pixel (600,1248) gives origin (488,1136), clamped at 0 near the
        ' top-left edge.
        NewS.X = (StartPoint.X - (0.5 * PlanW))
        NewS.Y = (StartPoint.Y - (0.5 * PlanH))
        If NewS.X < 0 Then NewS.X = 0
        If NewS.Y < 0 Then NewS.Y = 0

        fclsMain.MapPoint = NewS

        Draw()

    End Sub


#End Region


    ''' <summary>
    ''' Adds to cboAirbase the vehicle names of domain-2 classes with CT's class and type that pass
    ''' ValidAcCheck and do not end in "*", then sorts the list.
    ''' </summary>
    Private Sub CreateTypeList(ByVal CT As Integer)
        Dim Domain As Integer = fclsMain.classTableEntries(CT).vuClassData.classInfo_(VU_DOMAIN)
        Dim Class_ As Integer = fclsMain.classTableEntries(CT).vuClassData.classInfo_(VU_CLASS)
        Dim [Type] As Integer = fclsMain.classTableEntries(CT).vuClassData.classInfo_(VU_TYPE)
        Dim SType As Integer = fclsMain.classTableEntries(CT).vuClassData.classInfo_(VU_STYPE)

        Dim pDesc As Integer
        Dim ObjDesc As String = ""

        For i As Integer = 0 To fclsMain.classTableEntries.Length - 1
            SType = fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_STYPE)

            If fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_DOMAIN) = 2 AndAlso fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_CLASS) = Class_ Then
                If fclsMain.classTableEntries(i).vuClassData.classInfo_(VU_TYPE) = [Type] Then
                    pDesc = fclsMain.classTableEntries(i).dataType
                    If pDesc <= fclsMain.UnitDataEntries.Length Then
                        If ObjDesc <> fclsMain.GetVehName(pDesc) Then
                            If fclsMain.ValidAcCheck(pDesc) = True Then
                                Dim CVNName As String = fclsMain.GetVehName(pDesc)
                                If Mid(CVNName, CVNName.Length, 1) <> "*" Then
                                    cboAirbase.Items.Add((fclsMain.GetVehName(pDesc)))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next i

        cboAirbase.Sorted = True
    End Sub

    ''' <summary>
    ''' Shows how many helicopter spots the selected fixed base has; task forces and off-map IDs
    ''' clear the warning instead.
    ''' </summary>
    Private Sub CheckHeli(ByVal AirbaseID As VU_ID)
        If fclsMain.GetTaskForceNr(AirbaseID) >= 0 Or AirbaseID.num_ = 0 Then
            lblHeliWarning.BackColor = Me.BackColor
            lblHeliWarning.Text = ""
            Exit Sub
        End If
        ' Reads the objNr field, so SetAirbase (or whatever selected the base) must have set it
        ' for this same ID first.
        Dim ObjectClass As Integer = (fclsMain.ObjectiveTable(objNr).entityType) - ENTITY_TYPE_OFFSET

        Dim TotalHeliSpots As Integer = fclsMain.GetObjPtCount(ObjectClass, 14, 16)
        lblHeliPtVal.Text = CStr(TotalHeliSpots)
        ' No spots shows a red warning, 1 to 3 an orange one, and 4 or more clears it.
        If TotalHeliSpots <= 0 Then
            lblHeliWarning.BackColor = Color.Red
            lblHeliWarning.Text = "No Heli Spots"

        ElseIf TotalHeliSpots <= 3 Then
            lblHeliWarning.BackColor = Color.Orange
            lblHeliWarning.Text = "Below MIN Heli Spots"
        Else
            lblHeliWarning.BackColor = Me.BackColor
            lblHeliWarning.Text = ""
        End If
    End Sub


End Class
End Namespace
