' Edits one station record in a shared array: the TACAN channel, band, range, type and callsign,
' the tower, ground, approach, LSO, ops and ATIS frequencies, four ILS frequencies, four frag
' numbers and two comments. On load the form either clears its inputs for a new record or copies
' an existing record into them. Setting the campaign id fires numCampId_ValueChanged, which
' resolves the objective name and rebuilds the runway list from the class, object and point tables
' supplied through the properties. FillData then derives each runway's heading, designator,
' pavement length, TODA and LDA from those runway points and flags parallel-runway operation. Each
' frequency box revalidates through fclsMain whenever its text changes, and SaveData writes the
' inputs back into the array entry at m_Nr, growing the array first when adding.
Imports BMSUtils.F4Structs

Namespace MissionCommander
Public Class fclsStation
    ''' <summary>
    ''' Supplies the distance and unit helpers used below: GetDistFeet, FT_TO_METERS and
    ''' FEET_PER_KM.
    ''' </summary>
    Private L As New BMSUtils.CampLib

    ''' <summary>
    ''' True puts the form in add mode: Load clears the inputs and shows btnAdd in place of btnSave.
    ''' </summary>
    Private m_AddNew As Boolean
    ''' <summary>
    ''' Index of the edited entry in m_StationIls; -1 makes FillData look the entry up by m_CampId
    ''' first.
    ''' </summary>
    Private m_Nr As Integer
    Private m_CampId As Integer
    ''' <summary>
    ''' Station array shared with the caller; SaveData writes into its element at m_Nr.
    ''' </summary>
    Private m_StationIls As fclsMain.Stations()
    ''' <summary>
    ''' GetRwys indexes the class table by entity type minus ENTITY_TYPE_OFFSET, the object data by
    ''' the class's dataType, and walks the point headers and extended point data from there.
    ''' </summary>
    Private m_classTableEntries As Falcon4EntityClassType()
    Private m_ObjectDataEntries As ObjClassDataType()
    Private m_PtDataEntries As PtDataType()
    Private m_PtDataEntriesExtended As PtDataTypeExtended()
    Private m_PtHeaderDataEntries As PtHeaderDataType()
    ''' <summary>
    ''' Indexed by the number fclsMain.GetObjNrByCampId returns; its id, entityType and x/y position
    ''' are read.
    ''' </summary>
    Private m_ObjectiveTable As BMSUtils.Objective() = New BMSUtils.Objective() {}
    ''' <summary>
    ''' Runways found by GetRwys, each with Prio, heading, LtRt, texture index, touchdown point,
    ''' takeoff point and four corner points; starts empty.
    ''' </summary>
    Private Rwys As BMSUtils.F4Structs.Runway() = New BMSUtils.F4Structs.Runway() {}


    Public Property AddNew As Boolean
        Get
            Return m_AddNew
        End Get
        Set(value As Boolean)
            m_AddNew = value
        End Set
    End Property

    Public Property Nr As Integer
        Get
            Return m_Nr
        End Get
        Set(value As Integer)
            m_Nr = value
        End Set
    End Property

    Public Property CampId As Integer
        Get
            Return m_CampId
        End Get
        Set(value As Integer)
            m_CampId = value
        End Set
    End Property

    ''' <summary>
    ''' btnAdd_Click uses Array.Resize, which replaces m_StationIls with a new, longer array, so
    ''' after adding the caller sees the new entry only by reading this property back.
    ''' </summary>
    Public Property StatlionsIls As fclsMain.Stations()
        Get
            Return m_StationIls
        End Get
        Set(value As fclsMain.Stations())
            m_StationIls = value
        End Set
    End Property

    Public Property classTableEntries As Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(value As Falcon4EntityClassType())
            m_classTableEntries = value
        End Set
    End Property

    Public Property ObjectDataEntries As ObjClassDataType()
        Get
            Return m_ObjectDataEntries
        End Get
        Set(value As ObjClassDataType())
            m_ObjectDataEntries = value
        End Set
    End Property

    Public Property PtDataEntries As PtDataType()
        Get
            Return m_PtDataEntries
        End Get
        Set(value As PtDataType())
            m_PtDataEntries = value
        End Set
    End Property

    Public Property PtDataEntriesExtended As PtDataTypeExtended()
        Get
            Return m_PtDataEntriesExtended
        End Get
        Set(value As PtDataTypeExtended())
            m_PtDataEntriesExtended = value
        End Set
    End Property

    Public Property PtHeaderDataEntries As PtHeaderDataType()
        Get
            Return m_PtHeaderDataEntries
        End Get
        Set(value As PtHeaderDataType())
            m_PtHeaderDataEntries = value
        End Set
    End Property

    Public Property ObjectiveTable As BMSUtils.Objective()
        Get
            Return m_ObjectiveTable
        End Get
        Set(value As BMSUtils.Objective())
            m_ObjectiveTable = value
        End Set
    End Property


    Private Sub fclsStation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Version gates on fclsMain.MinorPart and fclsMain.Build hide the frag group, the other
        ' group and the ATIS controls; because of And, each group is hidden only when both of its
        ' conditions hold.
        If fclsMain.MinorPart < 35 And fclsMain.Build >= 19229 Then
            grpFrags.Visible = False
        End If
        If fclsMain.MinorPart < 34 And fclsMain.Build < 16112 Then
            grpOther.Visible = False
        End If
        If fclsMain.MinorPart < 34 And fclsMain.Build < 19040 Then
            lblAtis.Visible = False
            lblAtisInfo.Visible = False
            lblAtisRange.Visible = False
            mxtAtisVhf.Visible = False
        End If

        ' Add mode starts from blank defaults; edit mode copies the stored record and runway data
        ' into the controls.
        If m_AddNew Then
            btnSave.Visible = False
            btnAdd.Visible = True
            ' btnAdd takes btnSave's position, so the size calculation below, which reads
            ' btnSave's location even while it is hidden, fits whichever button is shown.
            btnAdd.Location = btnSave.Location
            FillNew()
        Else
            btnSave.Visible = True
            btnAdd.Visible = False
            FillData()
        End If
        ' Focus goes to the campaign id, the field that drives the objective name and runway
        ' lookups.
        numCampId.Select()
        SetToolTip()

        ' Sizes the form around the save button, e.g. btnSave at (400, 520) with size 75x23 gives
        ' width 510 and height 593.
        Me.Width = btnSave.Location.X + btnSave.Width + 35
        Me.Height = btnSave.Location.Y + btnSave.Height + 50

    End Sub

    Private Sub SetToolTip()

        ' The 20 degree threshold in this text is the same one FillData uses for its
        ' parallel-runway check.
        ttpExplain.SetToolTip(lblParallelRwy, "If the difference in runway heading is less than 20 deg" & vbCrLf &
                              "the runways are seen as parallel runways" & vbCrLf &
                              "Takeoff and landing runway are chosen accordingly")

    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveData()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Grows the array by one and points m_Nr at the new last slot, so SaveData fills the new
        ' record, e.g. 12 stations become 13 and m_Nr becomes 12.
        Array.Resize(m_StationIls, m_StationIls.Length + 1)
        m_Nr = m_StationIls.Length - 1
        SaveData()
    End Sub


    Private Sub numCampId_ValueChanged(sender As Object, e As EventArgs) Handles numCampId.ValueChanged
        ' Runs on every campaign id change, including the one FillData makes, so the objective
        ' label and Rwys follow the selected id.
        GetObjName()
        GetRwys()
    End Sub


    Private Sub mxtUHF_TextChanged(sender As Object, e As EventArgs) Handles mxtUHF.TextChanged
        ' Each frequency box revalidates on every text change, including the assignments FillData
        ' and FillNew make.
        CheckValidUhf()
    End Sub

    Private Sub mxtVHF_TextChanged(sender As Object, e As EventArgs) Handles mxtVHF.TextChanged
        CheckValidVHF()
    End Sub

    Private Sub mxtIls1_TextChanged(sender As Object, e As EventArgs) Handles mxtIls1.TextChanged
        CheckValidILS_1()
    End Sub

    Private Sub mxtIls2_TextChanged(sender As Object, e As EventArgs) Handles mxtIls2.TextChanged
        CheckValidILS_2()
    End Sub

    Private Sub mxtIls3_TextChanged(sender As Object, e As EventArgs) Handles mxtIls3.TextChanged
        CheckValidILS_3()
    End Sub

    Private Sub mxtIls4_TextChanged(sender As Object, e As EventArgs) Handles mxtIls4.TextChanged
        CheckValidILS_4()
    End Sub

    Private Sub mxtGnd_TextChanged(sender As Object, e As EventArgs) Handles mxtGnd.TextChanged
        CheckValidGnd()
    End Sub

    Private Sub mxtApp_TextChanged(sender As Object, e As EventArgs) Handles mxtApp.TextChanged
        CheckValidApp()
    End Sub

    Private Sub mxtLso_TextChanged(sender As Object, e As EventArgs) Handles mxtLso.TextChanged
        CheckValidLso()
    End Sub

    Private Sub mxtOps_TextChanged(sender As Object, e As EventArgs) Handles mxtOps.TextChanged
        CheckValidOps()
    End Sub

    Private Sub mxtAtisVhf_TextChanged(sender As Object, e As EventArgs) Handles mxtAtisVhf.TextChanged
        CheckValidAtis()
    End Sub

    Private Sub lblObjective_Click(sender As Object, e As EventArgs) Handles lblObjective.Click
        ' Clicking the objective name copies it into the first comment box.
        txtComment1.Text = lblObjective.Text
    End Sub

    ''' <summary>
    ''' Copies the record at m_Nr into the controls, then derives runway labels from Rwys. It exits
    ''' without touching the controls when no record has m_CampId or the record at m_Nr carries a
    ''' different CampId.
    ''' </summary>
    Private Sub FillData()
        Dim RwyPrio As Integer

        Dim RwyHdg As Single
        Dim RwyLda As Single
        Dim RwyToda As Single
        Dim RwyLength As Single

        Dim Rwy1Hdg, Rwy2Hdg, Rwy3Hdg As Single

        Dim UseMaxTodaChange As Single
        Dim UseMaxLdaChange As Single

        Dim MagVar As Single
        Dim Difference As Single
        Dim MagVarDir As String
        Dim MagVarPointE As String
        Dim HdgConvertedToStr As String

        ' With m_Nr at -1 the record is found by campaign id; when no station has that id m_Nr
        ' stays -1 and the method returns through the outer Else.
        If m_Nr = -1 Then
            m_Nr = GetStationNr(m_CampId)
        End If


        If m_Nr <> -1 Then
            ' The record's CampId must equal m_CampId; a mismatch leaves the controls unfilled.
            If m_CampId = m_StationIls(m_Nr).CampId Then
                If m_Nr = -1 Then Exit Sub

                If True Then
                    Try
                        ' Setting numCampId.Value raises ValueChanged when the value differs,
                        ' which runs GetObjName and GetRwys, so Rwys is filled before the runway
                        ' blocks below read it. NumericUpDown throws for a value outside
                        ' Minimum..Maximum, and the catch falls back to 0.
                        numCampId.Value = m_StationIls(m_Nr).CampId
                    Catch ex As Exception
                        numCampId.Value = 0
                    End Try
                End If

                If True Then
                    Try
                        ' Same out-of-range guard as above; the fallbacks are channel 1, the
                        ' maximum range, type 0 and callsign 0.
                        numChannel.Value = m_StationIls(m_Nr).TCN_Channel
                    Catch ex As Exception
                        numChannel.Value = 1
                    End Try
                End If


                If True Then
                    ' Accepts the band letter in either case: X or x selects index 0, Y or y
                    ' selects index 1, and anything else defaults to index 0.
                    If m_StationIls(m_Nr).TCN_Band = "X" Then
                        cboBand.SelectedIndex = 0
                    ElseIf m_StationIls(m_Nr).TCN_Band = "x" Then
                        cboBand.SelectedIndex = 0
                    ElseIf m_StationIls(m_Nr).TCN_Band = "Y" Then
                        cboBand.SelectedIndex = 1
                    ElseIf m_StationIls(m_Nr).TCN_Band = "y" Then
                        cboBand.SelectedIndex = 1
                    Else
                        cboBand.SelectedIndex = 0
                    End If
                End If

                If True Then
                    Try
                        numRange.Value = m_StationIls(m_Nr).TCN_Range
                    Catch ex As Exception
                        numRange.Value = numRange.Maximum
                    End Try
                End If
                If True Then
                    Try
                        numType.Value = m_StationIls(m_Nr).TCN_Type
                    Catch ex As Exception
                        numType.Value = 0
                    End Try
                End If
                If True Then
                    Try
                        numCallsign.Value = m_StationIls(m_Nr).TCN_Callsign
                    Catch ex As Exception
                        numCallsign.Value = 0
                    End Try
                End If

                ' MagVar is computed once here and reused by all four runway blocks. E.g. -6.237
                ' shows as "Mag VAR 6.24 W", and 0 shows as E.
                If fclsMain.blnGotMagVar Then
                    MagVar = GetAirbaseMagVar()

                    If MagVar < 0 Then
                        MagVarDir = "W"
                    Else
                        MagVarDir = "E"
                    End If
                    lblMagVar.Text = "Mag VAR " & Format(Math.Abs(Math.Round(MagVar, 2)), "#0.00") & " " & MagVarDir
                Else
                    lblMagVar.Text = ""
                End If

                ' Frequencies are stored as integers scaled by 1000, e.g. 251000 shows as 251 and
                ' 124350 as 124.35; each Check call refreshes the status label beside its box.
                mxtUHF.Text = m_StationIls(m_Nr).UHF / 1000
                CheckValidUhf()
                mxtVHF.Text = m_StationIls(m_Nr).VHF / 1000
                CheckValidVHF()

                mxtAtisVhf.Text = m_StationIls(m_Nr).ATIS_freq_VHF / 1000
                CheckValidAtis()

                mxtGnd.Text = m_StationIls(m_Nr).GroundUHF / 1000
                CheckValidGnd()
                mxtApp.Text = m_StationIls(m_Nr).ApproachUHF / 1000
                CheckValidApp()
                mxtLso.Text = m_StationIls(m_Nr).LsoUHF / 1000
                CheckValidLso()
                mxtOps.Text = m_StationIls(m_Nr).OpsUHF / 1000
                CheckValidOps()

                ' Slack added to the computed TODA and LDA before they are capped at the pavement
                ' length, e.g. TODA 7000 on 8000 ft of pavement gives min(8000, 7400) = 7400,
                ' while TODA 7800 gives 8200, capped to 8000.
                UseMaxTodaChange = 400
                UseMaxLdaChange = 900

                'runway 
                RwyPrio = GetRwyPrio(1)
                ' GetRwyPrio returns an index into Rwys or -1; on -1 the labels keep only their
                ' captions.
                If RwyPrio <> -1 Then
                    If fclsMain.blnGotMagVar Then
                        ' Magnetic heading is true heading minus variation, wrapped into 0..360,
                        ' e.g. true 2.0 with variation 5.0 gives -3.0, then 357.0; true 45.3 with
                        ' variation -6.2 gives 51.5.
                        Difference = Math.Round(Rwys(RwyPrio).Heading - MagVar, 1)
                        If Difference >= 360 Then Difference = Difference - 360
                        If Difference < 0 Then Difference = Difference + 360
                        MagVarPointE = Format(Difference, "#0.0")
                        ' RwyHdg is a Single, so the formatted string converts back to the true
                        ' heading rounded to one decimal; that number feeds the parallel-runway
                        ' check through Rwy1Hdg.
                        RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                        HdgConvertedToStr = Format(RwyHdg, "#0.0")
                        lblRwyHdg1.Text = "True Hdg: " & HdgConvertedToStr & "° - Mag Hdg " & MagVarPointE & "°"
                    Else
                        ' Without variation data the magnetic string equals the true one, so both
                        ' GetRwyName branches below receive the same heading; the label uses
                        ' FixHeading's zero padding instead.
                        HdgConvertedToStr = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                        RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                        MagVarPointE = RwyHdg
                        lblRwyHdg1.Text = "Heading " & FixHeading(Rwys(RwyPrio).Heading)
                    End If

                    Rwy1Hdg = RwyHdg

                    ' The version gate chooses whether the designator is built from the magnetic
                    ' heading string or from the true heading string.
                    If fclsMain.MinorPart >= 37 And fclsMain.Build >= 24571 Then
                        lblRwy1.Text = fclsMain.GetRwyName(MagVarPointE, Rwys(RwyPrio).LtRt)  'old: on a.hdg from b.hdg as done in F4
                    Else
                        lblRwy1.Text = fclsMain.GetRwyName(HdgConvertedToStr, Rwys(RwyPrio).LtRt) 'old: on a.hdg from b.hdg as done in F4
                    End If

                    ' Length is in feet and shown in both units, e.g. 8000 ft times FT_TO_METERS,
                    ' rounded to whole metres.
                    RwyLength = GetPavementLength(Rwys(RwyPrio))
                    lblPavement1.Text = "Length: " & RwyLength & "' / " & Math.Round((L.FT_TO_METERS * RwyLength), 0) & "m"

                    RwyToda = GetTODA(Rwys(RwyPrio))
                    RwyToda = Math.Min(RwyLength, RwyToda + UseMaxTodaChange)
                    lblToda1.Text = "TODA: " & RwyToda & "' / " & Math.Round((L.FT_TO_METERS * RwyToda), 0) & "m"

                    RwyLda = GetLDA(Rwys(RwyPrio))
                    RwyLda = Math.Min(RwyLength, RwyLda + UseMaxLdaChange)
                    lblLda1.Text = "LDA: " & RwyLda & "' / " & Math.Round((L.FT_TO_METERS * RwyLda), 0) & "m"

                Else
                    lblRwy1.Text = ""
                    lblRwyHdg1.Text = ""
                    lblPavement1.Text = "Length: "
                    lblToda1.Text = "TODA: "
                    lblLda1.Text = "LDA: "

                End If

                '2nd runway
                RwyPrio = GetRwyPrio(2)
                ' Second runway slot, filled from GetRwyPrio(2) with the same heading, designator
                ' and distance steps as the first.
                If RwyPrio <> -1 Then
                    If fclsMain.blnGotMagVar Then
                        Difference = Math.Round(Rwys(RwyPrio).Heading - MagVar, 1)
                        If Difference >= 360 Then Difference = Difference - 360
                        If Difference < 0 Then Difference = Difference + 360
                        MagVarPointE = Format(Difference, "#0.0")
                        RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                        HdgConvertedToStr = Format(RwyHdg, "#0.0")
                        lblRwyHdg2.Text = "True Hdg: " & HdgConvertedToStr & "° - Mag Hdg " & MagVarPointE & "°"
                    Else
                        HdgConvertedToStr = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                        RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                        MagVarPointE = RwyHdg
                        lblRwyHdg2.Text = "Heading " & FixHeading(Rwys(RwyPrio).Heading)
                    End If

                    Rwy2Hdg = RwyHdg

                    If fclsMain.MinorPart >= 37 And fclsMain.Build >= 24571 Then
                        lblRwy2.Text = fclsMain.GetRwyName(MagVarPointE, Rwys(RwyPrio).LtRt)  'old: on a.hdg from b.hdg as done in F4
                    Else
                        lblRwy2.Text = fclsMain.GetRwyName(HdgConvertedToStr, Rwys(RwyPrio).LtRt) 'old: on a.hdg from b.hdg as done in F4
                    End If

                    RwyLength = GetPavementLength(Rwys(RwyPrio))
                    lblPavement2.Text = "Length: " & RwyLength & "' / " & Math.Round((L.FT_TO_METERS * RwyLength), 0) & "m"

                    RwyToda = GetTODA(Rwys(RwyPrio))
                    RwyToda = Math.Min(RwyLength, RwyToda + UseMaxTodaChange)
                    lblToda2.Text = "TODA: " & RwyToda & "' / " & Math.Round((L.FT_TO_METERS * RwyToda), 0) & "m"

                    RwyLda = GetLDA(Rwys(RwyPrio))
                    RwyLda = Math.Min(RwyLength, RwyLda + UseMaxLdaChange)
                    lblLda2.Text = "LDA: " & RwyLda & "' / " & Math.Round((L.FT_TO_METERS * RwyLda), 0) & "m"

                Else
                    lblRwy2.Text = ""
                    lblRwyHdg2.Text = ""
                    lblPavement2.Text = "Length: "
                    lblToda2.Text = "TODA: "
                    lblLda2.Text = "LDA: "

                End If

                'parallel runways
                lblIls_3.Enabled = True
                ' The slot 3 and 4 controls are re-enabled on every fill so that an earlier fill
                ' with two runways does not leave them disabled.
                lblIls_4.Enabled = True
                lblRwy3.Enabled = True
                lblRwy4.Enabled = True
                lblRwyHdg3.Enabled = True
                lblRwyHdg4.Enabled = True
                mxtIls1.Enabled = True
                mxtIls2.Enabled = True
                mxtIls3.Enabled = True
                mxtIls4.Enabled = True
                lblPavement3.Enabled = True
                lblToda3.Enabled = True
                lblLda3.Enabled = True
                lblPavement4.Enabled = True
                lblToda4.Enabled = True
                lblLda4.Enabled = True
                lblIls3_Info.Visible = True
                lblIls4_Info.Visible = True
                lblParallelRwy.Visible = True

                ' The third and fourth slots are filled only when more than two runways exist;
                ' otherwise their labels are blanked, their controls disabled and the parallel
                ' note hidden.
                If Rwys.Length > 2 Then
                    RwyPrio = GetRwyPrio(3)
                    If RwyPrio <> -1 Then
                        If fclsMain.blnGotMagVar Then
                            Difference = Math.Round(Rwys(RwyPrio).Heading - MagVar, 1)
                            If Difference >= 360 Then Difference = Difference - 360
                            If Difference < 0 Then Difference = Difference + 360

                            MagVarPointE = Format(Difference, "#0.0")
                            RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                            HdgConvertedToStr = Format(RwyHdg, "#0.0")
                            lblRwyHdg3.Text = "True Hdg: " & HdgConvertedToStr & "° - Mag Hdg " & MagVarPointE & "°"
                        Else
                            HdgConvertedToStr = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                            RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                            MagVarPointE = RwyHdg
                            lblRwyHdg3.Text = "Heading " & FixHeading(Rwys(RwyPrio).Heading)
                        End If

                        ' Rwy3Hdg is the second heading in the parallel-runway comparison below.
                        Rwy3Hdg = RwyHdg

                        If fclsMain.MinorPart >= 37 And fclsMain.Build >= 24571 Then
                            lblRwy3.Text = fclsMain.GetRwyName(MagVarPointE, Rwys(RwyPrio).LtRt)  'old: on a.hdg from b.hdg as done in F4
                        Else
                            lblRwy3.Text = fclsMain.GetRwyName(HdgConvertedToStr, Rwys(RwyPrio).LtRt) 'old: on a.hdg from b.hdg as done in F4
                        End If

                        RwyLength = GetPavementLength(Rwys(RwyPrio))
                        lblPavement3.Text = "Length: " & RwyLength & "' / " & Math.Round((L.FT_TO_METERS * RwyLength), 0) & "m"

                        RwyToda = GetTODA(Rwys(RwyPrio))
                        RwyToda = Math.Min(RwyLength, RwyToda + UseMaxTodaChange)
                        lblToda3.Text = "TODA: " & RwyToda & "' / " & Math.Round((L.FT_TO_METERS * RwyToda), 0) & "m"

                        RwyLda = GetLDA(Rwys(RwyPrio))
                        RwyLda = Math.Min(RwyLength, RwyLda + UseMaxLdaChange)
                        lblLda3.Text = "LDA: " & RwyLda & "' / " & Math.Round((L.FT_TO_METERS * RwyLda), 0) & "m"

                    Else
                        lblRwy3.Text = ""
                        lblRwyHdg3.Text = ""
                        lblPavement3.Text = "Length: "
                        lblToda3.Text = "TODA: "
                        lblLda3.Text = "LDA: "

                    End If

                    '4th runway
                    RwyPrio = GetRwyPrio(4)
                    ' Fourth runway slot, taken from GetRwyPrio(4); its heading is not used in the
                    ' parallel check.
                    If RwyPrio <> -1 Then
                        If fclsMain.blnGotMagVar Then
                            Difference = Math.Round(Rwys(RwyPrio).Heading - MagVar, 1)
                            If Difference >= 360 Then Difference = Difference - 360
                            If Difference < 0 Then Difference = Difference + 360

                            MagVarPointE = Format(Difference, "#0.0")
                            RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                            HdgConvertedToStr = Format(RwyHdg, "#0.0")
                            lblRwyHdg4.Text = "True Hdg: " & HdgConvertedToStr & "° - Mag Hdg " & MagVarPointE & "°"
                        Else
                            HdgConvertedToStr = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                            RwyHdg = Format(Math.Round(Rwys(RwyPrio).Heading, 1), "#0.0")
                            MagVarPointE = RwyHdg
                            lblRwyHdg4.Text = "Heading " & FixHeading(Rwys(RwyPrio).Heading)
                        End If

                        If fclsMain.MinorPart >= 37 And fclsMain.Build >= 24571 Then
                            lblRwy4.Text = fclsMain.GetRwyName(MagVarPointE, Rwys(RwyPrio).LtRt)  'old: on a.hdg from b.hdg as done in F4
                        Else
                            lblRwy4.Text = fclsMain.GetRwyName(HdgConvertedToStr, Rwys(RwyPrio).LtRt) 'old: on a.hdg from b.hdg as done in F4
                        End If

                        RwyLength = GetPavementLength(Rwys(RwyPrio))
                        lblPavement4.Text = "Length: " & RwyLength & "' / " & Math.Round((L.FT_TO_METERS * RwyLength), 0) & "m"

                        RwyToda = GetTODA(Rwys(RwyPrio))
                        RwyToda = Math.Min(RwyLength, RwyToda + UseMaxTodaChange)
                        lblToda4.Text = "TODA: " & RwyToda & "' / " & Math.Round((L.FT_TO_METERS * RwyToda), 0) & "m"

                        RwyLda = GetLDA(Rwys(RwyPrio))
                        RwyLda = Math.Min(RwyLength, RwyLda + UseMaxLdaChange)
                        lblLda4.Text = "LDA: " & RwyLda & "' / " & Math.Round((L.FT_TO_METERS * RwyLda), 0) & "m"
                    Else
                        lblRwy4.Text = ""
                        lblRwyHdg4.Text = ""
                        lblPavement4.Text = "Length: "
                        lblToda4.Text = "TODA: "
                        lblLda4.Text = "LDA: "

                    End If
                Else
                    lblRwy3.Text = ""
                    lblRwy4.Text = ""
                    lblRwyHdg3.Text = ""
                    lblRwyHdg4.Text = ""
                    lblIls_3.Enabled = False
                    lblIls_4.Enabled = False
                    lblRwy3.Enabled = False
                    lblRwy4.Enabled = False
                    lblRwyHdg3.Enabled = False
                    lblRwyHdg4.Enabled = False
                    mxtIls3.Enabled = False
                    mxtIls4.Enabled = False
                    lblPavement3.Enabled = False
                    lblToda3.Enabled = False
                    lblLda3.Enabled = False
                    lblPavement4.Enabled = False
                    lblToda4.Enabled = False
                    lblLda4.Enabled = False
                    lblIls3_Info.Visible = False
                    lblIls4_Info.Visible = False
                    lblParallelRwy.Visible = False

                End If

                'options
                mxtIls1.Text = m_StationIls(m_Nr).ILS_1 / 100
                ' ILS frequencies, including mxtIls1 just above, are stored scaled by 100, e.g.
                ' 10930 shows as 109.3.
                mxtIls2.Text = m_StationIls(m_Nr).ILS_2 / 100
                mxtIls3.Text = m_StationIls(m_Nr).ILS_3 / 100
                mxtIls4.Text = m_StationIls(m_Nr).ILS_4 / 100

                ' Frag values are copied as stored; SaveData writes 0 back for any non-numeric
                ' text.
                mxtTowerFrag.Text = m_StationIls(m_Nr).towerFrag
                mxtGroundFrag.Text = m_StationIls(m_Nr).groundFrag
                mxtApproachFrag.Text = m_StationIls(m_Nr).approachFrag
                mxtAtisFrag.Text = m_StationIls(m_Nr).atisFrag

                txtComment1.Text = m_StationIls(m_Nr).Comment1
                txtComment2.Text = m_StationIls(m_Nr).Comment2

                Dim ParallelRwys As Boolean = False
                ' Parallel test, e.g. Rwy1Hdg 45 with Rwy3Hdg 50 gives 5, so parallel. With 45 and
                ' 135 it gives 90; if Rwy2Hdg is 50, then 90 exceeds |45 - 50| = 5, so 5 is used
                ' and the result is parallel. With no third runway Rwy3Hdg stays 0, so the first
                ' difference equals Rwy1Hdg.
                Dim RwyDifference As Single = Math.Abs(Math.Round(Rwy1Hdg - Rwy3Hdg, 1))

                If RwyDifference < 20 Then
                    ParallelRwys = True
                Else
                    ' The runway 1 to runway 2 difference replaces the first one only when it is
                    ' smaller, and then it gets the same 20 degree test.
                    If RwyDifference > Math.Abs(Rwy1Hdg - Rwy2Hdg) Then
                        RwyDifference = Math.Abs(Rwy1Hdg - Rwy2Hdg)
                        If RwyDifference < 20 Then ParallelRwys = True
                    End If
                End If

                ' The label shows the difference that was tested, salmon for parallel operation
                ' and blue for separate.
                If ParallelRwys Then
                    lblParallelRwy.Text = "Rwy diff: " & RwyDifference & " deg -> Parallel Rwy Ops"
                    lblParallelRwy.BackColor = Color.LightSalmon
                Else
                    lblParallelRwy.Text = "Rwy diff: " & RwyDifference & " deg - > Separate Rwy Ops"
                    lblParallelRwy.BackColor = Color.LightBlue
                End If


            Else
                Exit Sub
            End If

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Defaults for a new record: channel 1, band X, maximum range, type 1 and zero in every
    ''' frequency and frag box; numCampId and numCallsign keep their current values.
    ''' </summary>
    Private Sub FillNew()
        'option 1
        numChannel.Value = 1
        cboBand.SelectedIndex = 0
        numRange.Value = numRange.Maximum
        numType.Value = 1

        mxtUHF.Text = 0
        mxtVHF.Text = 0
        mxtAtisVhf.Text = 0
        mxtGnd.Text = 0
        mxtApp.Text = 0
        mxtLso.Text = 0
        mxtOps.Text = 0
        mxtIls1.Text = 0
        mxtIls2.Text = 0
        mxtIls3.Text = 0
        mxtIls4.Text = 0

        mxtTowerFrag.Text = 0
        mxtGroundFrag.Text = 0
        mxtApproachFrag.Text = 0
        mxtAtisFrag.Text = 0

        txtComment1.Text = ""
        txtComment2.Text = ""
    End Sub

    ''' <summary>
    ''' Linear search for the first station whose CampId matches; returns -1 when none does.
    ''' </summary>
    Private Function GetStationNr(CampId As Short) As Integer
        Dim Nr As Integer

        Dim i As Integer

        Nr = -1
        For i = 0 To m_StationIls.Length - 1
            If m_StationIls(i).CampId = CampId Then
                Nr = i
                Exit For
            End If
        Next i

        Return Nr
    End Function

    ''' <summary>
    ''' Shows the objective name for the current campaign id, or an empty label when
    ''' GetObjNrByCampId returns -1.
    ''' </summary>
    Private Sub GetObjName()
        Dim ObjectiveNr As Integer
        Dim ObjName As String
        ObjectiveNr = fclsMain.GetObjNrByCampId(System.Convert.ToInt16(numCampId.Value))

        ObjName = ""
        If ObjectiveNr <> -1 Then
            ObjName = fclsMain.GetObjTName(m_ObjectiveTable(ObjectiveNr).id)
            lblObjective.Text = ObjName
        Else
            lblObjective.Text = ObjName
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds runway data for the objective at the current campaign id. It proceeds only when the
    ''' entity type maps into the class table and that class's classInfo_ entry at index 2 is 1 or
    ''' 2.
    ''' </summary>
    Private Sub GetRwys()
        Dim ObjectiveNr As Integer
        Dim etype As Integer
        Dim classnr As Integer

        Const objclass As Integer = 2 'ACBASE

        ObjectiveNr = fclsMain.GetObjNrByCampId(System.Convert.ToInt16(numCampId.Value))
        If ObjectiveNr <> -1 Then
            ' Accepted only for values from 1 to Length - 1; etype 0 is skipped as well as
            ' out-of-range values.
            etype = m_ObjectiveTable(ObjectiveNr).entityType - ENTITY_TYPE_OFFSET
            If etype > 0 And etype < m_classTableEntries.Length Then
                classnr = m_classTableEntries(etype).vuClassData.classInfo_(objclass)
                If classnr = 1 Or classnr = 2 Then 'runway / runway with ILS
                    'Runway pavements
                    Dim DataType_ As Integer = m_classTableEntries(etype).dataType
                    ' PtDataIndex is the first point header of this object; both passes below
                    ' start from it.
                    Dim ptDataIdx As Short = m_ObjectDataEntries(DataType_).PtDataIndex
                    Dim nxtHdr As Integer = -1
                    Dim RwyNr, RwyPtNr, i, k As Integer

                    ' Walks at most 11 consecutive headers by index. nextHeader serves only as a
                    ' stop marker: the header whose nextHeader is 0 is the last one processed.
                    For i = ptDataIdx To ptDataIdx + 10
                        nxtHdr = m_PtHeaderDataEntries(i).nextHeader  'Go to next item

                        ' A type 1 header adds one runway. It takes Prio from runwayNum and
                        ' heading from data, reads its touchdown and takeoff points, and then has
                        ' RwyPt sized to 4 so the corner pass can fill it.
                        If m_PtHeaderDataEntries(i).type = 1 Then 'runway header
                            Dim FirstItem, NofItems, n As Integer
                            Array.Resize(Rwys, Rwys.Length + 1)
                            RwyNr = Rwys.Length - 1
                            FirstItem = m_PtHeaderDataEntries(i).first
                            NofItems = m_PtHeaderDataEntries(i).count

                            Rwys(RwyNr).Prio = m_PtHeaderDataEntries(i).runwayNum
                            Rwys(RwyNr).Heading = m_PtHeaderDataEntries(i).data
                            Rwys(RwyNr).LtRt = m_PtHeaderDataEntries(i).ltrt
                            Rwys(RwyNr).texIdx = m_PtHeaderDataEntries(i).texIdx

                            ' Scans points first to first + count - 1; type 1 sets RunwayPt and
                            ' type 2 sets TakeoffPt, and a later point of the same type overwrites
                            ' an earlier one.
                            For n = FirstItem To FirstItem + NofItems - 1
                                If m_PtDataEntriesExtended(n).type = 1 Then 'ground/touch down 
                                    Rwys(RwyNr).RunwayPt.FeetX = m_PtDataEntriesExtended(n).xOffset
                                    Rwys(RwyNr).RunwayPt.FeetY = m_PtDataEntriesExtended(n).yOffset
                                    Rwys(RwyNr).RunwayPt.Type = 1
                                End If
                                If m_PtDataEntriesExtended(n).type = 2 Then 'take off point
                                    Rwys(RwyNr).TakeoffPt.FeetX = m_PtDataEntriesExtended(n).xOffset
                                    Rwys(RwyNr).TakeoffPt.FeetY = m_PtDataEntriesExtended(n).yOffset
                                    Rwys(RwyNr).TakeoffPt.Type = 2
                                End If
                            Next n
                            'Fill Rwy Points Array
                            Array.Resize(Rwys(RwyNr).RwyPt, 4)

                        End If

                        If nxtHdr = 0 Then Exit For
                    Next i

                    ' The second pass repeats the walk for type 8 corner headers. It must follow
                    ' the first pass, because corners attach to runways already in Rwys whose Prio
                    ' equals the header's runwayNum.
                    ptDataIdx = m_ObjectDataEntries(DataType_).PtDataIndex
                    nxtHdr = -1
                    For i = ptDataIdx To ptDataIdx + 10
                        nxtHdr = m_PtHeaderDataEntries(i).nextHeader  'Go to next item

                        If m_PtHeaderDataEntries(i).type = 8 Then 'runway corner points
                            For k = 0 To Rwys.Length - 1
                                ' Corners are counted per runway and capped at four; extra type 8
                                ' points are ignored. Their stored order is the edge order
                                ' GetPavementLength measures.
                                RwyPtNr = 0
                                If Rwys(k).Prio = m_PtHeaderDataEntries(i).runwayNum Then
                                    Dim FirstItem, NofItems, n As Integer
                                    FirstItem = m_PtHeaderDataEntries(i).first
                                    NofItems = m_PtHeaderDataEntries(i).count

                                    For n = FirstItem To FirstItem + NofItems - 1
                                        If m_PtDataEntriesExtended(n).type = 8 AndAlso RwyPtNr < 4 Then
                                            Rwys(k).RwyPt(RwyPtNr).FeetX = m_PtDataEntriesExtended(n).xOffset
                                            Rwys(k).RwyPt(RwyPtNr).FeetY = m_PtDataEntriesExtended(n).yOffset
                                            RwyPtNr = RwyPtNr + 1
                                        End If
                                    Next n

                                End If
                            Next

                        End If

                        If nxtHdr = 0 Then Exit For
                    Next i

                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Maps a display slot to an index in Rwys: slot 1 is the second runway with Prio 0, slot 2 the
    ''' first with Prio 0, slot 3 the second with Prio 1 and slot 4 the first with Prio 1. E.g. Prio
    ''' values [0, 0, 1] give 1, 0, -1 and 2.
    ''' </summary>
    Private Function GetRwyPrio(Rwy As Integer) As Integer
        Dim RwyNr As Integer
        Dim ALs, i As Integer

        RwyNr = -1
        ALs = 0
        If Rwy = 1 Then
            For i = 0 To Rwys.Length - 1
                If Rwys(i).Prio = 0 Then
                    If ALs >= 1 Then
                        RwyNr = i
                        Exit For
                    End If
                    ALs = ALs + 1
                End If
            Next
        ElseIf Rwy = 2 Then
            For i = 0 To Rwys.Length - 1
                If Rwys(i).Prio = 0 Then
                    RwyNr = i
                    Exit For
                End If
            Next
        ElseIf Rwy = 3 Then
            For i = 0 To Rwys.Length - 1
                If Rwys(i).Prio = 1 Then
                    If ALs >= 1 Then
                        RwyNr = i
                        Exit For
                    End If
                    ALs = ALs + 1
                End If
            Next
        ElseIf Rwy = 4 Then
            For i = 0 To Rwys.Length - 1
                If Rwys(i).Prio = 1 Then
                    RwyNr = i
                    Exit For
                End If
            Next
        End If

        Return RwyNr
    End Function

    ''' <summary>
    ''' Maps a runway texture index to a designator string; indices 46 and up, and any unlisted
    ''' value, give an empty string. Some indices share a designator, e.g. 10 and 11, 5 and 40, 25
    ''' and 43.
    ''' </summary>
    Private Function GetRwyNameTexIdx(TexIdx As Integer) As String
        Dim Rwy As String

        Rwy = ""

        Select Case TexIdx
            Case 0
                Rwy = "01"
            Case 1
                Rwy = "02"
            Case 2
                Rwy = "02L"
            Case 3
                Rwy = "02R"
            Case 4
                Rwy = "03"

            Case 5
                Rwy = "05"

            Case 6
                Rwy = "08"

            Case 7
                Rwy = "09"

            Case 8
                Rwy = "11"
            Case 9
                Rwy = "12"

            Case 10
                Rwy = "14L"

            Case 11
                Rwy = "14L"
            Case 12
                Rwy = "14R"

            Case 13
                Rwy = "16"
            Case 14
                Rwy = "16L"
            Case 15
                Rwy = "16R"
            Case 16
                Rwy = "15"

            Case 17
                Rwy = "18"
            Case 18
                Rwy = "18L"
            Case 19
                Rwy = "18R"
            Case 20
                Rwy = "19"

            Case 21
                Rwy = "20"
            Case 22
                Rwy = "20L"
            Case 23
                Rwy = "20R"
            Case 24
                Rwy = "21"

            Case 25
                Rwy = "23"

            Case 26
                Rwy = "26"

            Case 27
                Rwy = "27"

            Case 28
                Rwy = "29"

            Case 29
                Rwy = "30"

            Case 30
                Rwy = "32"
            Case 31
                Rwy = "32L"
            Case 32
                Rwy = "32R"
            Case 33
                Rwy = "34"
            Case 34
                Rwy = "34L"
            Case 35
                Rwy = "34R"
            Case 36
                Rwy = "33"

            Case 37
                Rwy = "36"
            Case 38
                Rwy = "36L"
            Case 39
                Rwy = "36R"

            Case 40
                Rwy = "05"
            Case 41
                Rwy = "05L"
            Case 42
                Rwy = "05R"

            Case 43
                Rwy = "23"
            Case 44
                Rwy = "23L"
            Case 45
                Rwy = "23R"

            Case 46 'cockpit
                Rwy = ""
            Case 47 'A - 10 Tank sign
                Rwy = ""
            Case 48
                Rwy = ""
            Case Else
                Rwy = ""
        End Select

        Return Rwy
    End Function


    ''' <summary>
    ''' Converts the objective's x/y position to feet with FEET_PER_KM and asks fclsMain.GetMagVar
    ''' for that point; returns 0 when the campaign id has no objective.
    ''' </summary>
    Private Function GetAirbaseMagVar() As Single
        Dim ObjNr As Integer
        Dim MagVar As Single
        Dim CenterPt As PointF

        ObjNr = fclsMain.GetObjNrByCampId(System.Convert.ToInt16(numCampId.Value))

        If ObjNr <> -1 Then
            CenterPt.X = m_ObjectiveTable(ObjNr).x * L.FEET_PER_KM
            CenterPt.Y = m_ObjectiveTable(ObjNr).y * L.FEET_PER_KM
            MagVar = fclsMain.GetMagVar(CenterPt)
        End If

        Return MagVar
    End Function

    ''' <summary>
    ''' Pads the whole-degree part to three digits without rounding, e.g. 5.5 gives "005.5°", 45
    ''' gives "045°" and 123.4 gives "123.4°".
    ''' </summary>
    Private Function FixHeading(Hed As Single) As String
        Dim StrHed As String
        StrHed = 0
        If Hed < 10.0F Then
            StrHed = "00" & Hed
        ElseIf Hed >= 10.0F And Hed < 100.0F Then
            StrHed = "0" & Hed
        Else
            StrHed = Hed
        End If
        StrHed = StrHed & "°"

        Return StrHed
    End Function

    ''' <summary>
    ''' Returns the digit at a 1-based position of the number's decimal text, e.g. GetDigit(4071, 3)
    ''' = 7. A position past the end yields an empty string, whose conversion fails into the catch,
    ''' so the result is 0; a non-digit such as a minus sign also gives 0.
    ''' </summary>
    Private Function GetDigit(NrValue As Integer, Digit As Integer) As Integer
        Dim Nr As String
        Dim c As Integer
        Dim b As Integer
        Nr = NrValue

        Try
            c = Mid(Nr, Digit, 1)
        Catch ex As Exception
            c = 0
        End Try

        If IsNumeric(c) Then
            b = c
        Else
            b = 0
        End If
        Return b
    End Function

    ''' <summary>
    ''' Measures the four edges 0-1, 1-2, 2-3 and 3-0 and returns the longest, rounded to feet;
    ''' corners stored in order around a rectangle with sides 8000, 150, 8000 and 150 give 8000.
    ''' </summary>
    Private Function GetPavementLength(Rwy As Runway) As Integer
        Dim distOutA(3) As Single
        Dim distOutB As Single
        Dim dist As Integer

        distOutA(0) = L.GetDistFeet(Rwy.RwyPt(0).FeetX, Rwy.RwyPt(0).FeetY, Rwy.RwyPt(1).FeetX, Rwy.RwyPt(1).FeetY)
        distOutA(1) = L.GetDistFeet(Rwy.RwyPt(1).FeetX, Rwy.RwyPt(1).FeetY, Rwy.RwyPt(2).FeetX, Rwy.RwyPt(2).FeetY)
        distOutA(2) = L.GetDistFeet(Rwy.RwyPt(2).FeetX, Rwy.RwyPt(2).FeetY, Rwy.RwyPt(3).FeetX, Rwy.RwyPt(3).FeetY)
        distOutA(3) = L.GetDistFeet(Rwy.RwyPt(3).FeetX, Rwy.RwyPt(3).FeetY, Rwy.RwyPt(0).FeetX, Rwy.RwyPt(0).FeetY)

        distOutB = distOutA(0)

        For i As Integer = 0 To distOutA.Length - 1
            If distOutA(i) > distOutB Then distOutB = distOutA(i)
        Next

        dist = Math.Round(distOutB, 0)

        Return dist
    End Function

    ''' <summary>
    ''' Takes the largest distance from the takeoff point to any corner, so the far-end corners set
    ''' the result, e.g. 8000 ft along and 75 ft aside gives about 8000.35, rounded to 8000.
    ''' </summary>
    Private Function GetTODA(Rwy As Runway) As Integer
        Dim distOutA(3) As Single
        Dim distOutB As Single
        Dim dist As Integer

        distOutA(0) = L.GetDistFeet(Rwy.TakeoffPt.FeetX, Rwy.TakeoffPt.FeetY, Rwy.RwyPt(0).FeetX, Rwy.RwyPt(0).FeetY)
        distOutA(1) = L.GetDistFeet(Rwy.TakeoffPt.FeetX, Rwy.TakeoffPt.FeetY, Rwy.RwyPt(1).FeetX, Rwy.RwyPt(1).FeetY)
        distOutA(2) = L.GetDistFeet(Rwy.TakeoffPt.FeetX, Rwy.TakeoffPt.FeetY, Rwy.RwyPt(2).FeetX, Rwy.RwyPt(2).FeetY)
        distOutA(3) = L.GetDistFeet(Rwy.TakeoffPt.FeetX, Rwy.TakeoffPt.FeetY, Rwy.RwyPt(3).FeetX, Rwy.RwyPt(3).FeetY)

        distOutB = distOutA(0)

        For i As Integer = 0 To distOutA.Length - 1
            If distOutA(i) > distOutB Then distOutB = distOutA(i)
        Next

        dist = Math.Round(distOutB, 0)

        Return dist
    End Function

    ''' <summary>
    ''' Same as GetTODA, but measured from the touchdown point, so the far-end corners beyond
    ''' touchdown set the landing distance.
    ''' </summary>
    Private Function GetLDA(Rwy As Runway) As Integer
        Dim distOutA(3) As Single
        Dim distOutB As Single
        Dim dist As Integer

        distOutA(0) = L.GetDistFeet(Rwy.RunwayPt.FeetX, Rwy.RunwayPt.FeetY, Rwy.RwyPt(0).FeetX, Rwy.RwyPt(0).FeetY)
        distOutA(1) = L.GetDistFeet(Rwy.RunwayPt.FeetX, Rwy.RunwayPt.FeetY, Rwy.RwyPt(1).FeetX, Rwy.RwyPt(1).FeetY)
        distOutA(2) = L.GetDistFeet(Rwy.RunwayPt.FeetX, Rwy.RunwayPt.FeetY, Rwy.RwyPt(2).FeetX, Rwy.RwyPt(2).FeetY)
        distOutA(3) = L.GetDistFeet(Rwy.RunwayPt.FeetX, Rwy.RunwayPt.FeetY, Rwy.RwyPt(3).FeetX, Rwy.RwyPt(3).FeetY)

        distOutB = distOutA(0)

        For i As Integer = 0 To distOutA.Length - 1
            If distOutA(i) > distOutB Then distOutB = distOutA(i)
        Next

        dist = Math.Round(distOutB, 0)

        Return dist
    End Function

    ''' <summary>
    ''' Converts the UHF box to a scaled integer and maps fclsMain's status code to text and colour:
    ''' -1 grey, 0 green, 1 to 3 red with white text and 4 to 7 yellow. Any other code leaves the
    ''' text empty and keeps the previous background.
    ''' </summary>
    Private Sub CheckValidUhf()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""

        StrNr = mxtUHF.Text

        ' Non-numeric or empty text counts as 0, e.g. "251.5" becomes 251500.
        If IsNumeric(StrNr) Then Freq = StrNr * 1000 Else Freq = 0
        Valid = fclsMain.CheckValidUHF(Freq)

        lblUhfInfo.ForeColor = Color.Black
        Select Case Valid
            Case -1
                ResultText = "No Frequency"
                lblUhfInfo.BackColor = Color.LightGray
            Case 0
                ResultText = "Frequency OK"
                lblUhfInfo.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblUhfInfo.BackColor = Color.Red
                lblUhfInfo.ForeColor = Color.White
            Case 2
                ResultText = "Not valid, too low"
                lblUhfInfo.BackColor = Color.Red
                lblUhfInfo.ForeColor = Color.White
            Case 3
                ResultText = "Not valid, too high"
                lblUhfInfo.BackColor = Color.Red
                lblUhfInfo.ForeColor = Color.White
            Case 4
                ResultText = "Caution, Guard frequency"
                lblUhfInfo.BackColor = Color.LightYellow
            Case 5
                ResultText = "Caution, Ground frequency"
                lblUhfInfo.BackColor = Color.LightYellow
            Case 6
                ResultText = "Caution, Delivery frequency"
                lblUhfInfo.BackColor = Color.LightYellow
            Case 7
                ResultText = "Caution, "
                lblUhfInfo.BackColor = Color.LightYellow
        End Select
        lblUhfInfo.Text = ResultText
    End Sub

    ''' <summary>
    ''' Same mapping as CheckValidUhf, but validated through fclsMain.CheckValidVHF.
    ''' </summary>
    Private Sub CheckValidVHF()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""

        StrNr = mxtVHF.Text

        If IsNumeric(StrNr) Then Freq = StrNr * 1000 Else Freq = 0
        Valid = fclsMain.CheckValidVHF(Freq)

        lblVhfInfo.ForeColor = Color.Black
        Select Case Valid
            Case -1
                ResultText = "No Frequency"
                lblVhfInfo.BackColor = Color.LightGray
            Case 0
                ResultText = "Frequency OK"
                lblVhfInfo.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblVhfInfo.BackColor = Color.Red
                lblVhfInfo.ForeColor = Color.White
            Case 2
                ResultText = "Not valid, too low"
                lblVhfInfo.BackColor = Color.Red
                lblVhfInfo.ForeColor = Color.White
            Case 3
                ResultText = "Not valid, too high"
                lblVhfInfo.BackColor = Color.Red
                lblVhfInfo.ForeColor = Color.White
            Case 4
                ResultText = "Caution, Guard frequency"
                lblVhfInfo.BackColor = Color.LightYellow
            Case 5
                ResultText = "Caution, Ground frequency"
                lblVhfInfo.BackColor = Color.LightYellow
            Case 6
                ResultText = "Caution, Delivery frequency"
                lblVhfInfo.BackColor = Color.LightYellow
            Case 7
                ResultText = "Caution, Pilot to pilot frequency"
                lblVhfInfo.BackColor = Color.LightYellow
        End Select
        lblVhfInfo.Text = ResultText
    End Sub

    ''' <summary>
    ''' The ATIS box uses the VHF check and the same colour mapping.
    ''' </summary>
    Private Sub CheckValidAtis()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""

        StrNr = mxtAtisVhf.Text

        If IsNumeric(StrNr) Then Freq = StrNr * 1000 Else Freq = 0
        Valid = fclsMain.CheckValidVHF(Freq)

        lblAtisInfo.ForeColor = Color.Black
        Select Case Valid
            Case -1
                ResultText = "No Frequency"
                lblAtisInfo.BackColor = Color.LightGray
            Case 0
                ResultText = "Frequency OK"
                lblAtisInfo.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblAtisInfo.BackColor = Color.Red
                lblAtisInfo.ForeColor = Color.White
            Case 2
                ResultText = "Not valid, too low"
                lblAtisInfo.BackColor = Color.Red
                lblAtisInfo.ForeColor = Color.White
            Case 3
                ResultText = "Not valid, too high"
                lblAtisInfo.BackColor = Color.Red
                lblAtisInfo.ForeColor = Color.White
            Case 4
                ResultText = "Caution, Guard frequency"
                lblAtisInfo.BackColor = Color.LightYellow
            Case 5
                ResultText = "Caution, Ground frequency"
                lblAtisInfo.BackColor = Color.LightYellow
            Case 6
                ResultText = "Caution, Delivery frequency"
                lblAtisInfo.BackColor = Color.LightYellow
            Case 7
                ResultText = "Caution, Pilot to pilot frequency"
                lblAtisInfo.BackColor = Color.LightYellow
        End Select
        lblAtisInfo.Text = ResultText
    End Sub

    ''' <summary>
    ''' The ground box uses the UHF check; codes 5 to 7 show a yellow caution.
    ''' </summary>
    Private Sub CheckValidGnd()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtGnd.Text
        If IsNumeric(StrNr) Then Freq = StrNr * 1000 Else Freq = 0
        Valid = fclsMain.CheckValidUHF(Freq)

        lblGndInfo.ForeColor = Color.Black
        Select Case Valid
            Case -1
                ResultText = "No Frequency"
                lblGndInfo.BackColor = Color.LightGray
            Case 0
                ResultText = "Frequency OK"
                lblGndInfo.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblGndInfo.BackColor = Color.Red
                lblGndInfo.ForeColor = Color.White
            Case 2
                ResultText = "Not valid, too low"
                lblGndInfo.BackColor = Color.Red
                lblGndInfo.ForeColor = Color.White
            Case 3
                ResultText = "Not valid, too high"
                lblGndInfo.BackColor = Color.Red
                lblGndInfo.ForeColor = Color.White
            Case 4
                ResultText = "Caution, Guard frequency"
                lblGndInfo.BackColor = Color.LightYellow
            Case 5
                ResultText = "Caution, "
                lblGndInfo.BackColor = Color.LightYellow
            Case 6
                ResultText = "Caution, "
                lblGndInfo.BackColor = Color.LightYellow
            Case 7
                ResultText = "Caution, "
                lblGndInfo.BackColor = Color.LightYellow
        End Select
        lblGndInfo.Text = ResultText
    End Sub

    ''' <summary>
    ''' The approach box uses the UHF check and the same mapping as the ground box.
    ''' </summary>
    Private Sub CheckValidApp()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtApp.Text

        If IsNumeric(StrNr) Then Freq = StrNr * 1000 Else Freq = 0
        Valid = fclsMain.CheckValidUHF(Freq)

        lblAppInfo.ForeColor = Color.Black
        Select Case Valid
            Case -1
                ResultText = "No Frequency"
                lblAppInfo.BackColor = Color.LightGray
            Case 0
                ResultText = "Frequency OK"
                lblAppInfo.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblAppInfo.BackColor = Color.Red
                lblAppInfo.ForeColor = Color.White
            Case 2
                ResultText = "Not valid, too low"
                lblAppInfo.BackColor = Color.Red
                lblAppInfo.ForeColor = Color.White
            Case 3
                ResultText = "Not valid, too high"
                lblAppInfo.BackColor = Color.Red
                lblAppInfo.ForeColor = Color.White
            Case 4
                ResultText = "Caution, Guard frequency"
                lblAppInfo.BackColor = Color.LightYellow
            Case 5
                ResultText = "Caution, "
                lblAppInfo.BackColor = Color.LightYellow
            Case 6
                ResultText = "Caution, "
                lblAppInfo.BackColor = Color.LightYellow
            Case 7
                ResultText = "Caution, "
                lblAppInfo.BackColor = Color.LightYellow
        End Select
        lblAppInfo.Text = ResultText
    End Sub

    ''' <summary>
    ''' The LSO box uses the UHF check and the same mapping as the ground box.
    ''' </summary>
    Private Sub CheckValidLso()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtLso.Text
        If IsNumeric(StrNr) Then Freq = StrNr * 1000 Else Freq = 0
        Valid = fclsMain.CheckValidUHF(Freq)

        lblLsoInfo.ForeColor = Color.Black
        Select Case Valid
            Case -1
                ResultText = "No Frequency"
                lblLsoInfo.BackColor = Color.LightGray
            Case 0
                ResultText = "Frequency OK"
                lblLsoInfo.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblLsoInfo.BackColor = Color.Red
                lblLsoInfo.ForeColor = Color.White
            Case 2
                ResultText = "Not valid, too low"
                lblLsoInfo.BackColor = Color.Red
                lblLsoInfo.ForeColor = Color.White
            Case 3
                ResultText = "Not valid, too high"
                lblLsoInfo.BackColor = Color.Red
                lblLsoInfo.ForeColor = Color.White
            Case 4
                ResultText = "Caution, Guard frequency"
                lblLsoInfo.BackColor = Color.LightYellow
            Case 5
                ResultText = "Caution, "
                lblLsoInfo.BackColor = Color.LightYellow
            Case 6
                ResultText = "Caution, "
                lblLsoInfo.BackColor = Color.LightYellow
            Case 7
                ResultText = "Caution, "
                lblLsoInfo.BackColor = Color.LightYellow
        End Select
        lblLsoInfo.Text = ResultText
    End Sub

    ''' <summary>
    ''' The ops box uses the UHF check and the same mapping as the ground box.
    ''' </summary>
    Private Sub CheckValidOps()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtOps.Text
        If IsNumeric(StrNr) Then Freq = StrNr * 1000 Else Freq = 0
        Valid = fclsMain.CheckValidUHF(Freq)

        lblOpsInfo.ForeColor = Color.Black
        Select Case Valid
            Case -1
                ResultText = "No Frequency"
                lblOpsInfo.BackColor = Color.LightGray
            Case 0
                ResultText = "Frequency OK"
                lblOpsInfo.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblOpsInfo.BackColor = Color.Red
                lblOpsInfo.ForeColor = Color.White
            Case 2
                ResultText = "Not valid, too low"
                lblOpsInfo.BackColor = Color.Red
                lblOpsInfo.ForeColor = Color.White
            Case 3
                ResultText = "Not valid, too high"
                lblOpsInfo.BackColor = Color.Red
                lblOpsInfo.ForeColor = Color.White
            Case 4
                ResultText = "Caution, Guard frequency"
                lblOpsInfo.BackColor = Color.LightYellow
            Case 5
                ResultText = "Caution, "
                lblOpsInfo.BackColor = Color.LightYellow
            Case 6
                ResultText = "Caution, "
                lblOpsInfo.BackColor = Color.LightYellow
            Case 7
                ResultText = "Caution, "
                lblOpsInfo.BackColor = Color.LightYellow
        End Select
        lblOpsInfo.Text = ResultText
    End Sub

    ''' <summary>
    ''' ILS text is scaled by 100, e.g. 109.3 becomes 10930; code 0 is green, 1 red with white text
    ''' and 2 yellow, and any other code leaves the text empty with the previous background.
    ''' </summary>
    Private Sub CheckValidILS_1()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtIls1.Text
        If IsNumeric(StrNr) Then Freq = StrNr * 100 Else Freq = 0
        Valid = fclsMain.CheckValidILS(Freq)

        lblIls1_Info.ForeColor = Color.Black
        Select Case Valid
            Case 0
                ResultText = "Frequency OK"
                lblIls1_Info.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblIls1_Info.BackColor = Color.Red
                lblIls1_Info.ForeColor = Color.White
            Case 2
                ResultText = "No ILS"
                lblIls1_Info.BackColor = Color.LightYellow
            Case 3

        End Select
        lblIls1_Info.Text = ResultText
    End Sub

    Private Sub CheckValidILS_2()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtIls2.Text
        If IsNumeric(StrNr) Then Freq = StrNr * 100 Else Freq = 0
        Valid = fclsMain.CheckValidILS(Freq)

        lblIls2_Info.ForeColor = Color.Black
        Select Case Valid
            Case 0
                ResultText = "Frequency OK"
                lblIls2_Info.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblIls2_Info.BackColor = Color.Red
                lblIls2_Info.ForeColor = Color.White
            Case 2
                ResultText = "No ILS"
                lblIls2_Info.BackColor = Color.LightYellow
            Case 3

        End Select
        lblIls2_Info.Text = ResultText
    End Sub

    Private Sub CheckValidILS_3()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtIls3.Text
        If IsNumeric(StrNr) Then Freq = StrNr * 100 Else Freq = 0
        Valid = fclsMain.CheckValidILS(Freq)

        lblIls3_Info.ForeColor = Color.Black
        Select Case Valid
            Case 0
                ResultText = "Frequency OK"
                lblIls3_Info.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblIls3_Info.BackColor = Color.Red
                lblIls3_Info.ForeColor = Color.White
            Case 2
                ResultText = "No ILS"
                lblIls3_Info.BackColor = Color.LightYellow
            Case 3

        End Select
        lblIls3_Info.Text = ResultText
    End Sub

    Private Sub CheckValidILS_4()
        Dim StrNr As String
        Dim Valid As Integer
        Dim ResultText As String
        Dim Freq As Integer

        ResultText = ""
        StrNr = mxtIls4.Text
        If IsNumeric(StrNr) Then Freq = StrNr * 100 Else Freq = 0
        Valid = fclsMain.CheckValidILS(Freq)

        lblIls4_Info.ForeColor = Color.Black
        Select Case Valid
            Case 0
                ResultText = "Frequency OK"
                lblIls4_Info.BackColor = Color.LightGreen
            Case 1
                ResultText = "Not valid"
                lblIls4_Info.BackColor = Color.Red
                lblIls4_Info.ForeColor = Color.White
            Case 2
                ResultText = "No ILS"
                lblIls4_Info.BackColor = Color.LightYellow
            Case 3

        End Select
        lblIls4_Info.Text = ResultText
    End Sub

    Private Function CheckValidTacan(Nr As Integer) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Writes every input into the record at m_Nr; btnAdd_Click sets m_Nr to a new slot before
    ''' calling this, while btnSave_Click uses the index FillData resolved.
    ''' </summary>
    Private Sub SaveData()
        Dim Freq As Integer

        m_StationIls(m_Nr).CampId = numCampId.Value

        'option 1
        m_StationIls(m_Nr).TCN_Channel = numChannel.Value

        ' Only X or Y is stored; any other combo text saves as X.
        If cboBand.Text = "X" Then
            m_StationIls(m_Nr).TCN_Band = "X"
        ElseIf cboBand.Text = "Y" Then
            m_StationIls(m_Nr).TCN_Band = "Y"
        Else
            m_StationIls(m_Nr).TCN_Band = "X"
        End If

        m_StationIls(m_Nr).TCN_Range = numRange.Value
        m_StationIls(m_Nr).TCN_Type = numType.Value
        m_StationIls(m_Nr).TCN_Callsign = numCallsign.Value

        ' The scale by 1000 mirrors the division in FillData, e.g. 251.5 is stored as 251000 plus
        ' 500, i.e. 251500.
        Freq = mxtUHF.Text * 1000
        m_StationIls(m_Nr).UHF = Freq
        Freq = mxtVHF.Text * 1000
        m_StationIls(m_Nr).VHF = Freq
        Freq = mxtAtisVhf.Text * 1000
        m_StationIls(m_Nr).ATIS_freq_VHF = Freq

        Dim Ils1, Ils2, Ils3, Ils4, LsoF, OpsF, GndF, AppF As Integer
        GndF = mxtGnd.Text * 1000
        m_StationIls(m_Nr).GroundUHF = GndF
        AppF = mxtApp.Text * 1000
        m_StationIls(m_Nr).ApproachUHF = AppF
        LsoF = mxtLso.Text * 1000
        m_StationIls(m_Nr).LsoUHF = LsoF
        OpsF = mxtOps.Text * 1000


        m_StationIls(m_Nr).OpsUHF = OpsF

        ' ILS boxes are scaled by 100, matching the division by 100 in FillData.
        Ils1 = mxtIls1.Text * 100
        m_StationIls(m_Nr).ILS_1 = Ils1
        Ils2 = mxtIls2.Text * 100
        m_StationIls(m_Nr).ILS_2 = Ils2
        Ils3 = mxtIls3.Text * 100
        m_StationIls(m_Nr).ILS_3 = Ils3
        Ils4 = mxtIls4.Text * 100
        m_StationIls(m_Nr).ILS_4 = Ils4

        ' Non-numeric frag text is saved as 0.
        If IsNumeric(mxtTowerFrag.Text) Then
            m_StationIls(m_Nr).towerFrag = mxtTowerFrag.Text
        Else
            m_StationIls(m_Nr).towerFrag = 0
        End If

        If IsNumeric(mxtGroundFrag.Text) Then
            m_StationIls(m_Nr).groundFrag = mxtGroundFrag.Text
        Else
            m_StationIls(m_Nr).groundFrag = 0
        End If

        If IsNumeric(mxtApproachFrag.Text) Then
            m_StationIls(m_Nr).approachFrag = mxtApproachFrag.Text
        Else
            m_StationIls(m_Nr).approachFrag = 0
        End If

        If IsNumeric(mxtAtisFrag.Text) Then
            m_StationIls(m_Nr).atisFrag = mxtAtisFrag.Text
        Else
            m_StationIls(m_Nr).atisFrag = 0
        End If


        m_StationIls(m_Nr).Comment1 = txtComment1.Text
        m_StationIls(m_Nr).Comment2 = txtComment2.Text
    End Sub
End Class
End Namespace
