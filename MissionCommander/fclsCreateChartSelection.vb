' Lets the user choose a chart type, an area size, a resolution and how far the chart is shifted
' from an airbase, and saves those choices as "Chart" keys in an ini file. On load, settings come
' from the chart file if it exists, or else from the main setup file; the form then shows the
' magnetic variation and draws a small locator preview. Apply writes the settings to both files
' and may scan terrain elevations over the chart's pixel grid for the highest point (and the
' lowest in LL mode), then writes again so the results are saved. The methods share several
' values: area size in feet (m_AreaW/m_AreaH), pixel size (pSizeW/pSizeH), shifts in whole
' nautical miles, and CenterX/CenterY in kilometres. SetArea must run before SetChartRes and the
' preview methods, and the scans depend on all of them.
Imports System.IO
Imports System.Math
Imports BMSUtils

Namespace MissionCommander
''' <summary>
''' Callers set CenterX, CenterY, LL, ChartFile and Airbase before showing the form, and read the
''' public fields back afterwards (HighElev, HighElvLoc, LowElev, BasePointFeet, pixel size).
''' </summary>
Public Class fclsCreateChartSelection
    ''' <summary>
    ''' P supplies the unit conversions used throughout: FT_TO_NM, NM_TO_FT, KM_TO_FT and NM_TO_KM.
    ''' </summary>
    Dim P As New clsPhyconst
    ''' <summary>
    ''' L is used only for FEET_PER_KM in GetAirbaseMagVar.
    ''' </summary>
    Dim L As New CampLib
    ''' <summary>
    ''' Index into cboChartType: 0 to 2 are IAC, SID/STAR and VAC, which can be scanned; 3 and 4
    ''' (AGC, APC) disable the size, resolution and location controls.
    ''' </summary>
    Public ChartType As Integer
    Public Options As Integer
    ''' <summary>
    ''' Kilometre grid coordinates of the airbase; the scans add 0.5 and convert to feet to use the
    ''' middle of that kilometre cell.
    ''' </summary>
    Public CenterX As Integer
    Public CenterY As Integer
    ''' <summary>
    ''' 0 selects the small pixel sizes (1024 based), 1 the large ones (4096 based); any other value
    ''' is kept but gives no pixel size.
    ''' </summary>
    Public ChartRes As Integer
    ''' <summary>
    ''' Pixel size of the chart, which is also the number of samples each elevation scan takes in
    ''' each direction.
    ''' </summary>
    Public pSizeW As Integer
    Public pSizeH As Integer
    ''' <summary>
    ''' Highest elevation in feet; 100000 is added when that point includes an MSA building, and
    ''' Load strips it off again and appends "/\".
    ''' </summary>
    Public HighElev As Single
    ''' <summary>
    ''' Column and row of the highest point in the chart's pixel grid, not feet, so it must be
    ''' rescaled when the resolution changes.
    ''' </summary>
    Public HighElvLoc As Point
    Public LowElev As Single
    Public LowElvLoc As Point
    ''' <summary>
    ''' Line of sight mode: the type combo is hidden, Apply scans without asking, and the lowest
    ''' elevation is scanned as well.
    ''' </summary>
    Public LL As Boolean
    ''' <summary>
    ''' May arrive as Nothing or as a path that does not exist; Load turns Nothing into an empty
    ''' string before testing it.
    ''' </summary>
    Public ChartFile As String
    ''' <summary>
    ''' Resolution as read from the ini file; Apply compares it with ChartRes to rescale HighElvLoc
    ''' when no new scan runs.
    ''' </summary>
    Dim storedChartRes As Integer
    Dim m_Airbase As String
    ''' <summary>
    ''' Chart width and height in feet, set by SetArea from the size combo text.
    ''' </summary>
    Dim m_AreaW As Integer
    Dim m_AreaH As Integer
    ''' <summary>
    ''' Shifts in whole nautical miles: positive horizontal places the airbase to the right of
    ''' centre, positive vertical places it lower, as the preview labels show.
    ''' </summary>
    Dim m_LocShiftHorz As Integer
    Dim m_LocShiftVert As Integer
    ''' <summary>
    ''' Bottom-left corner of the shifted chart area in feet; a row of 0 in the scans is its top
    ''' edge, at Y plus the chart height.
    ''' </summary>
    Dim m_BasePointFeet As PointF

    Public Property Airbase() As String
        Get
            Return m_Airbase
        End Get
        Set(ByVal value As String)
            m_Airbase = value
        End Set
    End Property

    Public Property AreaW() As Integer
        Get
            Return m_AreaW
        End Get
        Set(ByVal value As Integer)
            m_AreaW = value
        End Set
    End Property

    Public Property AreaH() As Integer
        Get
            Return m_AreaH
        End Get
        Set(ByVal value As Integer)
            m_AreaH = value
        End Set
    End Property

    Public Property LocShiftHorz() As Integer
        Get
            Return m_LocShiftHorz
        End Get
        Set(ByVal value As Integer)
            m_LocShiftHorz = value
        End Set
    End Property

    Public Property LocShiftVert() As Integer
        Get
            Return m_LocShiftVert
        End Get
        Set(ByVal value As Integer)
            m_LocShiftVert = value
        End Set
    End Property

    Public Property BasePointFeet() As PointF
        Get
            Return m_BasePointFeet
        End Get
        Set(ByVal value As PointF)
            m_BasePointFeet = value
        End Set
    End Property

    Private Sub fclsCreateChartSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim s As String
        Dim MagVar As Single

        ' Turns off the WinForms cross-thread check for every control in the process, not just
        ' this form.
        Control.CheckForIllegalCrossThreadCalls = False

        'Here the airbase MagVar is calculated
        If fclsMain.blnGotMagVar Then
            ' A negative variation is shown as West and zero or positive as East; for example
            ' -3.456 becomes "Mag VAR 3.46 W".
            MagVar = GetAirbaseMagVar()
            If MagVar < 0 Then
                s = "W"
            Else
                s = "E"
            End If
            lblMagVar.Text = "Mag VAR " & Format(Math.Abs(Math.Round(MagVar, 2)), "#0.00") & " " & s
        Else
            lblMagVar.Text = ""
        End If

        'This is for the line of sight charts
        If LL = True Then
            cboChartType.Visible = False
        End If

        'This window is called from several different places.
        'Sometimes it corresponds to a chart already stored in a .ini file
        'Sometimes it corresponds to the AD or PD also stored
        'Sometimes it's an ad-hoc chart not yet stored in any file
        'If the chart file exists, its settings will be loaded here.
        'Otherwise, the settings are loaded from the SetupFile

        If ChartFile Is Nothing Then
            ChartFile = ""
        End If
        ' LoadSetup returns without changes when its file is missing, so if neither file exists
        ' the controls keep their designer values.
        If File.Exists(ChartFile) = True Then
            LoadSetup(ChartFile)
        Else
            LoadSetup(fclsMain.SetupFileName)
        End If

        lblAirbase.Text = m_Airbase

        ' The area fields are normally filled by SetArea, which runs when LoadSetup changes the
        ' size combo's index and raises SelectedIndexChanged; the preview code falls back to 60
        ' feet if they are still zero.
        SetLocationScreen()
        CreateLocPic()

        ' A value above 100000 carries the MSA building flag; for example 101234.4 is shown as
        ' "1234' /\".
        If HighElev > 100000 Then
            lblHigh.Text = CStr(Round(HighElev - 100000, 0)) & "' /\"
        Else
            lblHigh.Text = CStr(Round(HighElev, 0)) & "'"
        End If

        lblInfo.Text = "Stored HIGHEST elevation around"
        lblInfo.Visible = True
        lblHigh.Visible = True
        lblAirbase.Visible = True

    End Sub

    ''' <summary>
    ''' LoadSetup also arrives here when it sets SelectedIndex, so the enabled state of the controls
    ''' follows the stored type.
    ''' </summary>
    Private Sub cboChartType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboChartType.SelectedIndexChanged
        ChartType = cboChartType.SelectedIndex
        SetChart()
    End Sub

    ''' <summary>
    ''' SetArea updates both the feet size and the pixel size, SetLocationScreen then chooses the
    ''' preview shape, and CreateLocPic redraws at that shape.
    ''' </summary>
    Private Sub cboSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSize.SelectedIndexChanged

        'Whenever the chart size changes, the area and resolution are set again
        SetArea()
        SetLocationScreen()
        CreateLocPic()

    End Sub

    ''' <summary>
    ''' Click comes from the user, not from LoadSetup's programmatic selection, so a stored shift
    ''' survives loading but is cleared once the user picks a new size.
    ''' </summary>
    Private Sub cboSize_Click(sender As Object, e As EventArgs) Handles cboSize.Click

        'When the user changes the chart size, the box will show the image centered in the airbase
        m_LocShiftHorz = 0
        m_LocShiftVert = 0

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well; SetChartRes reads both buttons,
    ''' so the result is the same either way.
    ''' </summary>
    Private Sub rbnSmall_CheckedChanged(sender As Object, e As EventArgs) Handles rbnSmall.CheckedChanged
        SetChartRes()
    End Sub

    Private Sub rbnMed_CheckedChanged(sender As Object, e As EventArgs)
        SetChartRes()
    End Sub

    Private Sub rbnLarge_CheckedChanged(sender As Object, e As EventArgs) Handles rbnLarge.CheckedChanged
        SetChartRes()
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        ' Clamps to half the area height in nautical miles less 2; for a 20x20 NM chart that is
        ' 20/2-2 = 8, so Up stops at -8.
        Dim ShiftLimit As Integer = CInt(((m_AreaH * P.FT_TO_NM / 2) - 2) * -1)
        m_LocShiftVert -= 1
        If m_LocShiftVert <= ShiftLimit Then
            m_LocShiftVert = ShiftLimit
        End If
        CreateLocPic()
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        ' Same bound as Up with the opposite sign; a 60 NM tall chart allows at most 28 nm Down.
        Dim ShiftLimit As Integer = CInt((m_AreaH * P.FT_TO_NM / 2) - 2)
        m_LocShiftVert += 1
        If m_LocShiftVert >= ShiftLimit Then
            m_LocShiftVert = ShiftLimit
        End If
        CreateLocPic()
    End Sub

    Private Sub btnRight_Click(sender As Object, e As EventArgs) Handles btnRight.Click
        ' The bound uses the width; an 80x60 chart allows 38 nm Right but only 28 nm vertically.
        Dim ShiftLimit As Integer = CInt((m_AreaW * P.FT_TO_NM / 2) - 2)
        m_LocShiftHorz += 1
        If m_LocShiftHorz >= ShiftLimit Then
            m_LocShiftHorz = ShiftLimit
        End If
        CreateLocPic()
    End Sub

    Private Sub btnLeft_Click(sender As Object, e As EventArgs) Handles btnLeft.Click
        Dim ShiftLimit As Integer = CInt(((m_AreaW * P.FT_TO_NM / 2) - 2) * -1)
        m_LocShiftHorz -= 1
        If m_LocShiftHorz <= ShiftLimit Then
            m_LocShiftHorz = ShiftLimit
        End If
        CreateLocPic()
    End Sub

    ''' <summary>
    ''' Puts the airbase back in the middle of the chart and of the preview.
    ''' </summary>
    Private Sub btnCenter_Click(sender As Object, e As EventArgs) Handles btnCenter.Click
        m_LocShiftHorz = 0
        m_LocShiftVert = 0
        CreateLocPic()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        Dim tmpPoint As New PointF
        Dim msg As String
        Dim runHighElvSearch As Boolean

        runHighElvSearch = False
        fclsMain.Cursor = Cursors.WaitCursor

        ' Saves the current choices before any scan; the second pair of writes at the end stores
        ' the new HighElev, its location and the same settings again.
        StoreData(fclsMain.SetupFileName)
        StoreData(ChartFile)

        'For iac, sid/star and vac charts we ask if we want to scan the area for the highest elevation
        If cboChartType.SelectedIndex < 3 Then
            If LL = True Then
                runHighElvSearch = True
            Else
                msg = "Do you want to run a new scan for" & vbCrLf & _
                                        "the highest/lowest elevation on this chart?"
                If MessageBox.Show(msg, "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    runHighElvSearch = True
                Else

                    'Without a new scan, recompute the base point and rescale the stored elevation location
                    tmpPoint.X = (CenterX + 0.5F) * P.KM_TO_FT
                    tmpPoint.Y = (CenterY + 0.5F) * P.KM_TO_FT
                    m_BasePointFeet = GetBasePoint(tmpPoint, m_AreaW, m_AreaH)
                    m_BasePointFeet.X -= (m_LocShiftHorz * P.NM_TO_FT)
                    m_BasePointFeet.Y += (m_LocShiftVert * P.NM_TO_FT)

                    ' The pixel sizes differ by a factor of 4 (1024 against 4096), so a stored
                    ' location (100,200) from a small chart becomes (400,800) on a large one, and
                    ' the reverse divides by 4.
                    If ChartRes <> storedChartRes Then
                        If storedChartRes = 0 Then
                            HighElvLoc.X *= 4
                            HighElvLoc.Y *= 4
                        ElseIf storedChartRes = 1 Then
                            HighElvLoc.X /= 4
                            HighElvLoc.Y /= 4
                        End If
                    End If
                End If
            End If

        End If

        If runHighElvSearch Then

            ' The scan runs on the UI thread, so the inputs are disabled first and Refresh paints
            ' the new label text before the long loop blocks painting.
            lblInfo.Text = "Looking for HIGHEST elevation around"
            lblInfo.Visible = True
            lblHigh.Visible = True
            lblAirbase.Visible = True

            grpChartRes.Enabled = False
            cboSize.Enabled = False
            lblAreaSize.Enabled = False
            btnCancel.Enabled = False
            btnApply.Enabled = False
            cboChartType.Enabled = False

            Refresh()

            'We can get elevations from the original Delta file or from the new 'terrain' file

            If ChartType <> 3 Then
                ' Chooses between reading the raw heightmap file directly and asking fclsMain for
                ' terrain heights.
                If fclsMain.NewTerrainElvLoaded Then
                    GetHighElvNew()
                Else
                    GetHighElv()
                End If
            End If

            ' The lowest-point scans start from HighElev, so they must run after the high scan has
            ' set it.
            If LL Then
                lblInfo.Text = "Looking for LOWEST elevation around"
                Refresh()

                If fclsMain.NewTerrainElvLoaded Then
                    GetLowElvNew()
                Else
                    GetLowElv()
                End If

            End If

        End If

        StoreData(fclsMain.SetupFileName)
        StoreData(ChartFile)

        fclsMain.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each key is read in its own Try, so a missing or unreadable key falls back to its default
    ''' without affecting the others.
    ''' </summary>
    Private Sub LoadSetup(fName As String)

        If Not File.Exists(fName) Then
            Exit Sub
        End If

        Dim ini As New clsIni
        Dim t As String

        t = ""
        Try
            ' An empty or failed read selects index 3, the same index SetArea falls back to for
            ' unknown sizes.
            t = ini.INIRead(fName, "Chart", "Area")
            If t = "" Then
                cboSize.SelectedIndex = 3
            Else
                cboSize.SelectedItem = t
            End If
        Catch ex As Exception
            cboSize.SelectedIndex = 3
        End Try

        Try
            ChartRes = CInt(ini.INIRead(fName, "Chart", "Res"))
        Catch ex As Exception
            ChartRes = 0
        End Try
        ' Saved so that Apply can tell whether the stored HighElvLoc belongs to a different
        ' resolution.
        storedChartRes = ChartRes

        ' A resolution other than 0 or 1 leaves the radio buttons as they are.
        If ChartRes = 0 Then
            rbnSmall.Checked = True
        ElseIf ChartRes = 1 Then
            rbnLarge.Checked = True
        End If

        Try
            ChartType = CInt(ini.INIRead(fName, "Chart", "Type"))
            ' An index outside the combo's range throws, and the Catch resets the type to 0.
            cboChartType.SelectedIndex = ChartType
        Catch ex As Exception
            ChartType = 0
            cboChartType.SelectedIndex = 0
        End Try

        Try
            Options = CInt(ini.INIRead(fName, "Chart", "Options"))
        Catch ex As Exception
            Options = 0
        End Try

        Try
            m_LocShiftHorz = CInt(ini.INIRead(fName, "Chart", "ShiftX"))
        Catch ex As Exception
            m_LocShiftHorz = 0
        End Try

        Try
            m_LocShiftVert = CInt(ini.INIRead(fName, "Chart", "ShiftY"))
        Catch ex As Exception
            m_LocShiftVert = 0
        End Try

        Try
            ' The value read may still include the 100000 MSA flag, which Load checks for.
            HighElev = CSng(ini.INIRead(fName, "Chart", "MaxElv"))
        Catch ex As Exception
            HighElev = 0
        End Try

        Try
            HighElvLoc.X = CInt(ini.INIRead(fName, "Chart", "MaxElvLocX"))
        Catch ex As Exception
            HighElvLoc.X = 0
        End Try

        Try
            HighElvLoc.Y = CInt(ini.INIRead(fName, "Chart", "MaxElvLocY"))
        Catch ex As Exception
            HighElvLoc.Y = 0
        End Try

    End Sub

    ''' <summary>
    ''' Writes the same Chart keys that LoadSetup reads, so a later load restores this state; the
    ''' area is stored as the combo text and read back through SelectedItem.
    ''' </summary>
    Private Sub StoreData(fName As String)

        Dim ini As New clsIni

        ini.INIWrite(fName, "Chart", "Type", CStr(ChartType))
        ini.INIWrite(fName, "Chart", "Options", CStr(Options))

        ini.INIWrite(fName, "Chart", "Area", CStr(cboSize.SelectedItem))
        ini.INIWrite(fName, "Chart", "Res", CStr(ChartRes))
        ini.INIWrite(fName, "Chart", "ShiftX", CStr(m_LocShiftHorz))
        ini.INIWrite(fName, "Chart", "ShiftY", CStr(m_LocShiftVert))

        ini.INIWrite(fName, "Chart", "MaxElv", CStr(HighElev))
        ini.INIWrite(fName, "Chart", "MaxElvLocX", CStr(HighElvLoc.X))
        ini.INIWrite(fName, "Chart", "MaxElvLocY", CStr(HighElvLoc.Y))

    End Sub

    ''' <summary>
    ''' Converts the size label "WxH" in nautical miles to feet; for example "60x45" gives a width
    ''' of 60 NM and a height of 45 NM in feet. Any other text, including no selection, falls back
    ''' to index 3 and 20x20 NM.
    ''' </summary>
    Private Sub SetArea()

        If cboSize.SelectedItem = "5x5" Then
            m_AreaW = CInt(5 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "10x10" Then
            m_AreaW = CInt(10 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "15x15" Then
            m_AreaW = CInt(15 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "20x20" Then
            m_AreaW = CInt(20 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "25x25" Then
            m_AreaW = CInt(25 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "30x30" Then
            m_AreaW = CInt(30 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "35x35" Then
            m_AreaW = CInt(35 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "40x40" Then
            m_AreaW = CInt(40 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "45x45" Then
            m_AreaW = CInt(45 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "50x50" Then
            m_AreaW = CInt(50 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "60x60" Then
            m_AreaW = CInt(60 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        ElseIf cboSize.SelectedItem = "60x45" Then
            m_AreaW = CInt(60 * P.NM_TO_FT)
            m_AreaH = CInt(45 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "45x60" Then
            m_AreaW = CInt(45 * P.NM_TO_FT)
            m_AreaH = CInt(60 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "60x80" Then
            m_AreaW = CInt(60 * P.NM_TO_FT)
            m_AreaH = CInt(80 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "80x60" Then
            m_AreaW = CInt(80 * P.NM_TO_FT)
            m_AreaH = CInt(60 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "80x80" Then
            m_AreaW = CInt(80 * P.NM_TO_FT)
            m_AreaH = CInt(80 * P.NM_TO_FT)

        ElseIf cboSize.SelectedItem = "100x75" Then
            m_AreaW = CInt(100 * P.NM_TO_FT)
            m_AreaH = CInt(75 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "75x100" Then
            m_AreaW = CInt(75 * P.NM_TO_FT)
            m_AreaH = CInt(100 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "100x100" Then
            m_AreaW = CInt(100 * P.NM_TO_FT)
            m_AreaH = CInt(100 * P.NM_TO_FT)

        ElseIf cboSize.SelectedItem = "200x150" Then
            m_AreaW = CInt(200 * P.NM_TO_FT)
            m_AreaH = CInt(150 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "150x200" Then
            m_AreaW = CInt(150 * P.NM_TO_FT)
            m_AreaH = CInt(200 * P.NM_TO_FT)
        ElseIf cboSize.SelectedItem = "200x200" Then
            m_AreaW = CInt(200 * P.NM_TO_FT)
            m_AreaH = CInt(200 * P.NM_TO_FT)

        ElseIf cboSize.SelectedItem = "250x250" Then
            m_AreaW = CInt(250 * P.NM_TO_FT)
            m_AreaH = CInt(250 * P.NM_TO_FT)

        Else
            'default
            cboSize.SelectedIndex = 3
            m_AreaW = CInt(20 * P.NM_TO_FT)
            m_AreaH = m_AreaW
        End If

        ' The pixel size depends on the aspect of the area, so it has to be recomputed after every
        ' area change.
        SetChartRes()

    End Sub

    Private Sub SetChart()
        ' Types 0 to 2 enable the size, resolution and location controls and types 3 and 4 disable
        ' them; an index of -1 matches no case and leaves them unchanged.
        Select Case cboChartType.SelectedIndex
            Case 0 ' IAC
                grpChartRes.Enabled = True
                cboSize.Enabled = True
                lblAreaSize.Enabled = True
                grpDrawLoc.Enabled = True
                lblInfo.Enabled = True
                lblAirbase.Enabled = True
                lblHigh.Enabled = True
            Case 1 ' SID/STAR
                grpChartRes.Enabled = True
                cboSize.Enabled = True
                lblAreaSize.Enabled = True
                grpDrawLoc.Enabled = True
                lblInfo.Enabled = True
                lblAirbase.Enabled = True
                lblHigh.Enabled = True
            Case 2 ' VAC
                grpChartRes.Enabled = True
                cboSize.Enabled = True
                lblAreaSize.Enabled = True
                grpDrawLoc.Enabled = True
                lblInfo.Enabled = True
                lblAirbase.Enabled = True
                lblHigh.Enabled = True
            Case 3 ' AGC
                grpChartRes.Enabled = False
                cboSize.Enabled = False
                lblAreaSize.Enabled = False
                grpDrawLoc.Enabled = False
                lblInfo.Enabled = False
                lblAirbase.Enabled = False
                lblHigh.Enabled = False
            Case 4 'APC
                grpChartRes.Enabled = False
                cboSize.Enabled = False
                lblAreaSize.Enabled = False
                grpDrawLoc.Enabled = False
                lblInfo.Enabled = False
                lblAirbase.Enabled = False
                lblHigh.Enabled = False
        End Select
    End Sub

    Private Sub SetChartRes()

        ' If neither button is checked, ChartRes keeps its earlier value.
        If rbnSmall.Checked Then
            ChartRes = 0
        ElseIf rbnLarge.Checked Then
            ChartRes = 1
        End If

        ' Square areas get square pixels and others get 4:3 or 3:4; for example 80x60 at the large
        ' resolution gives 4096x3072.
        If ChartRes = 0 Then 'small
            If m_AreaW = m_AreaH Then
                pSizeW = 1024
                pSizeH = 1024
            ElseIf m_AreaW > m_AreaH Then
                pSizeW = 1024
                pSizeH = 768
            ElseIf m_AreaW < m_AreaH Then
                pSizeW = 768
                pSizeH = 1024
            End If
        ElseIf ChartRes = 1 Then 'big
            If m_AreaW = m_AreaH Then
                pSizeW = 4096
                pSizeH = 4096
            ElseIf m_AreaW > m_AreaH Then
                pSizeW = 4096
                pSizeH = 3072
            ElseIf m_AreaW < m_AreaH Then
                pSizeW = 3072
                pSizeH = 4096
            End If
        End If
        lblRes.Text = CStr(pSizeW) & "x" & CStr(pSizeH)

    End Sub

    Private Sub GetHighElv()

        Dim Elev As Single
        Dim Factor As Single
        Dim X As Single
        Dim Y As Single
        Dim XX As Single
        Dim YY As Single
        Dim CheckMsa As Single
        Dim tmpBool As Boolean
        Dim thereIsMsaBuilding As Boolean

        ' Factor is feet per pixel taken from the longer side; since the non-square areas and
        ' pixel sizes are both 4:3, the same factor covers the shorter side. A 20x20 NM small
        ' chart uses 20 NM / 1024, about 0.0195 NM per pixel.
        If m_AreaW = m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW > m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW < m_AreaH Then
            Factor = CSng(m_AreaH / pSizeH)
            fclsMain.tlsProgress.Maximum = pSizeH
        End If
        fclsMain.tlsProgress.Value = 0

        fclsMain.lblIdCheck.Text = "Check High Elv"
        fclsMain.lblCampIdCheck.Text = ""
        fclsMain.Refresh()

        ' Starting at 0 means a scan where every sample is at or below 0 leaves HighElev at 0 and
        ' HighElvLoc as it was.
        HighElev = 0
        Dim tmpPointFeet As New PointF
        ' Same base point computation as in Apply, so the stored BasePointFeet matches the grid
        ' that was scanned.
        tmpPointFeet.X = (CenterX + 0.5F) * P.KM_TO_FT
        tmpPointFeet.Y = (CenterY + 0.5F) * P.KM_TO_FT
        m_BasePointFeet = GetBasePoint(tmpPointFeet, m_AreaW, m_AreaH)
        m_BasePointFeet.X -= (m_LocShiftHorz * P.NM_TO_FT)
        m_BasePointFeet.Y += (m_LocShiftVert * P.NM_TO_FT)

        ' X runs over columns and Y over rows; row 0 is at base Y plus the full height, so rows go
        ' from the north edge southward.
        For X = 0 To pSizeW - 1
            fclsMain.tlsProgress.Value = CInt(X)
            For Y = 0 To pSizeH - 1
                YY = m_BasePointFeet.Y + pSizeH * Factor - Y * Factor
                XX = m_BasePointFeet.X + X * Factor
                ' Samples with a negative coordinate are skipped, so part of a chart shifted past
                ' the map's south or west edge is never read.
                If YY >= 0 And XX >= 0 Then
                    If fclsMain.NewTerrainElvLoaded Then
                        Elev = fclsMain.ReadNewTerrainElvLoc(YY, XX)
                    Else
                        Elev = fclsMain.GetTerrainHeight(YY, XX)
                    End If
                    tmpBool = False
                    ' CheckMsaBuilding returns -1 when there is no building; any other value is a
                    ' height added to the terrain at that point.
                    CheckMsa = fclsMain.CheckMsaBuilding(XX, YY)
                    If CheckMsa <> -1 Then
                        Elev += CheckMsa
                        tmpBool = True
                    End If
                    ' Strict greater-than keeps the first pixel found at the maximum height; for
                    ' example two 3000' peaks store the one in the lower column.
                    If Elev > HighElev Then
                        HighElev = Max(HighElev, Elev)
                        HighElvLoc.Y = CInt(Y)
                        HighElvLoc.X = CInt(X)
                        ' The flag is reset on every new maximum, so at the end it describes only
                        ' the winning point.
                        If tmpBool = True Then
                            thereIsMsaBuilding = True
                            lblHigh.Text = CStr(Round(HighElev, 0)) & "' /\"
                        Else
                            thereIsMsaBuilding = False
                            lblHigh.Text = CStr(Round(HighElev, 0)) & "'"
                        End If
                        Refresh()
                    End If
                End If

            Next Y
        Next X

        ' Folds the building flag into the stored value; Load recognises it by the 100000 offset.
        If thereIsMsaBuilding Then
            HighElev += 100000
        End If

        fclsMain.tlsProgress.Value = 0
        fclsMain.lblIdCheck.Text = ""
        fclsMain.Refresh()

    End Sub

    ''' <summary>
    ''' Same scan as GetHighElv, but it reads 16-bit samples straight from the raw heightmap, a
    ''' square grid whose side comes from the file length. If the file is missing, HighElev is set
    ''' to 0 and HighElvLoc is left untouched.
    ''' </summary>
    Private Sub GetHighElvNew()

        Dim Elev As Single
        Dim Factor As Single
        Dim X As Single
        Dim Y As Single
        Dim XX As Single
        Dim YY As Single
        Dim CheckMsa As Single
        Dim tmpBool As Boolean
        Dim thereIsMsaBuilding As Boolean

        Dim tmpFileName = fclsMain.terraindir & "NewTerrain\Heightmaps\Heightmap.raw"
        If Not File.Exists(tmpFileName) Then
            HighElev = 0
            Exit Sub
        End If

        If m_AreaW = m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW > m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW < m_AreaH Then
            Factor = CSng(m_AreaH / pSizeH)
            fclsMain.tlsProgress.Maximum = pSizeH
        End If
        fclsMain.tlsProgress.Value = 0

        fclsMain.lblIdCheck.Text = "Check High Elv"
        fclsMain.lblCampIdCheck.Text = ""
        fclsMain.Refresh()

        HighElev = 0
        Dim tmpPointFeet As New PointF
        tmpPointFeet.X = (CenterX + 0.5F) * P.KM_TO_FT
        tmpPointFeet.Y = (CenterY + 0.5F) * P.KM_TO_FT
        m_BasePointFeet = GetBasePoint(tmpPointFeet, m_AreaW, m_AreaH)
        m_BasePointFeet.X -= (m_LocShiftHorz * P.NM_TO_FT)
        m_BasePointFeet.Y += (m_LocShiftVert * P.NM_TO_FT)

        Try
            Dim ctrx As UInt32
            Dim stepx As UInt32
            Dim startx As UInt32
            Dim bits As UInt32
            ' FileShare.ReadWrite lets the file be opened even while another handle has it open
            ' for writing.
            Using b As New BinaryReader(File.Open(tmpFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

                ' Skip the first element because it is useless
                b.ReadUInt16()

                ' Treats the file as a square of 2-byte samples; a file of 2*4096*4096 bytes gives
                ' a side of 4096.
                stepx = CUInt(Sqrt(CUInt(b.BaseStream.Length) / 2))

                For X = 0 To pSizeW - 1

                    fclsMain.tlsProgress.Value = CInt(X)

                    For Y = 0 To pSizeH - 1
                        YY = m_BasePointFeet.Y + pSizeH * Factor - Y * Factor
                        XX = m_BasePointFeet.X + X * Factor
                        If YY >= 0 And XX >= 0 Then

                            ' The row is counted from the top, where YY equals CampH; Max clamps
                            ' points north of the map to row 0 and the next two lines clamp the
                            ' upper end.
                            startx = CUInt(Max(0, ((fclsMain.CampH - YY) / fclsMain.CampH) * stepx))
                            ctrx = CUInt(XX / fclsMain.CampW * stepx)

                            If startx > stepx - 1UI Then startx = stepx - 1UI
                            If ctrx > stepx - 1UI Then ctrx = stepx - 1UI

                            ' Byte offset in row-major order at 2 bytes per sample; with a side of
                            ' 4096, row 10 and column 20 give 10*4096*2 + 20*2 = 81960.
                            bits = startx * stepx * 2 + ctrx * 2

                            ' When the offset is outside the file, Elev keeps the previous
                            ' sample's value instead of reading a new one.
                            If bits >= 0 And bits < b.BaseStream.Length Then
                                b.BaseStream.Position = bits
                                Elev = b.ReadInt16
                            End If

                            tmpBool = False
                            CheckMsa = fclsMain.CheckMsaBuilding(XX, YY)
                            If CheckMsa <> -1 Then
                                Elev += CheckMsa
                                tmpBool = True
                            End If

                            ' Uses the same maximum and MSA-flag rules as GetHighElv, so the
                            ' results of both readers are stored the same way.
                            If Elev > HighElev Then
                                HighElev = Max(HighElev, Elev)
                                HighElvLoc.Y = CInt(Y)
                                HighElvLoc.X = CInt(X)

                                If tmpBool = True Then
                                    thereIsMsaBuilding = True
                                    lblHigh.Text = CStr(Round(HighElev, 0)) & "' /\"
                                Else
                                    thereIsMsaBuilding = False
                                    lblHigh.Text = CStr(Round(HighElev, 0)) & "'"
                                End If
                                Refresh()
                            End If

                        End If

                    Next Y
                Next X

            End Using
        Catch ex As Exception
        End Try

        ' Also runs after an exception ends the loop early, keeping the flag for whatever maximum
        ' was found up to then.
        If thereIsMsaBuilding Then
            HighElev += 100000
        End If

        fclsMain.tlsProgress.Value = 0
        fclsMain.lblIdCheck.Text = ""
        fclsMain.Refresh()

    End Sub

    ''' <summary>
    ''' Finds the lowest terrain point, starting from HighElev so only lower points are recorded;
    ''' MSA buildings are not added here. The grid corner comes from the shifted centre rounded to
    ''' whole kilometres rather than from BasePointFeet.
    ''' </summary>
    Private Sub GetLowElv()

        Dim Elev As Single
        Dim Factor As Single
        Dim X As Single
        Dim Y As Single
        Dim XX As Single
        Dim YY As Single

        If m_AreaW = m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW > m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW < m_AreaH Then
            Factor = CSng(m_AreaH / pSizeH)
            fclsMain.tlsProgress.Maximum = pSizeH
        End If
        fclsMain.tlsProgress.Value = 0

        fclsMain.lblIdCheck.Text = "Check High Elv"
        fclsMain.lblCampIdCheck.Text = ""
        fclsMain.Refresh()

        LowElev = HighElev
        ' The nautical-mile shift is converted to km and rounded; for example CenterX 500 with 3
        ' nm Right is 500 - 5.56, which becomes 494.
        Dim tmpCenterX As Integer = CInt(CenterX - m_LocShiftHorz * P.NM_TO_KM)
        Dim tmpCenterY As Integer = CInt(CenterY + m_LocShiftVert * P.NM_TO_KM)
        Dim TopYFeet As Single = (tmpCenterY + 0.5F) * P.KM_TO_FT
        Dim LeftXFeet As Single = (tmpCenterX + 0.5F) * P.KM_TO_FT
        ' Half the area is added to Y and subtracted from X, which gives the top-left corner; the
        ' rows then run south from there.
        Dim TopYFeet2 As Single = TopYFeet + (m_AreaH / 2)
        Dim LeftXFeet2 As Single = LeftXFeet - (m_AreaW / 2)

        ' Here X counts rows over pSizeH and Y counts columns over pSizeW; LowElvLoc still stores
        ' the column in X and the row in Y, as HighElvLoc does.
        For X = 0 To pSizeH - 1
            fclsMain.tlsProgress.Value = CInt(X)
            For Y = 0 To pSizeW - 1
                YY = TopYFeet2 - X * Factor
                XX = LeftXFeet2 + Y * Factor

                If YY >= 0 And XX >= 0 Then
                    If fclsMain.NewTerrainElvLoaded Then
                        Elev = fclsMain.ReadNewTerrainElvLoc(YY, XX)
                    Else
                        Elev = fclsMain.GetTerrainHeight(YY, XX)
                    End If
                    ' Strict less-than keeps the first pixel found at the minimum, scanning row by
                    ' row from the north edge.
                    If Elev < LowElev Then
                        LowElev = Min(LowElev, Elev)
                        LowElvLoc.Y = CInt(X)
                        LowElvLoc.X = CInt(Y)
                        lblHigh.Text = CStr(Round(LowElev, 0)) & "'"
                        Refresh()
                    End If
                End If

            Next Y
        Next X

        fclsMain.tlsProgress.Value = 0
        fclsMain.lblIdCheck.Text = ""
        fclsMain.Refresh()

    End Sub

    ''' <summary>
    ''' Raw heightmap version of GetLowElv, using the same offset and clamping as GetHighElvNew. A
    ''' missing file or any exception leaves LowElev equal to HighElev.
    ''' </summary>
    Private Sub GetLowElvNew()

        Dim Elev As Single
        Dim Factor As Single
        Dim X As Single
        Dim Y As Single
        Dim XX As Single
        Dim YY As Single

        Dim tmpFileName = fclsMain.terraindir & "NewTerrain\Heightmaps\Heightmap.raw"
        If Not File.Exists(tmpFileName) Then
            LowElev = HighElev
            Exit Sub
        End If

        If m_AreaW = m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW > m_AreaH Then
            Factor = CSng(m_AreaW / pSizeW)
            fclsMain.tlsProgress.Maximum = pSizeW
        ElseIf m_AreaW < m_AreaH Then
            Factor = CSng(m_AreaH / pSizeH)
            fclsMain.tlsProgress.Maximum = pSizeH
        End If
        fclsMain.tlsProgress.Value = 0

        fclsMain.lblIdCheck.Text = "Check High Elv"
        fclsMain.lblCampIdCheck.Text = ""
        fclsMain.Refresh()

        LowElev = HighElev
        Dim tmpCenterX As Integer = CInt(CenterX - m_LocShiftHorz * P.NM_TO_KM)
        Dim tmpCenterY As Integer = CInt(CenterY + m_LocShiftVert * P.NM_TO_KM)
        Dim TopYFeet As Single = (tmpCenterY + 0.5F) * P.KM_TO_FT
        Dim LeftXFeet As Single = (tmpCenterX + 0.5F) * P.KM_TO_FT
        Dim TopYFeet2 As Single = TopYFeet + (m_AreaH / 2)
        Dim LeftXFeet2 As Single = LeftXFeet - (m_AreaW / 2)

        Try
            Dim x2 As UInt32
            Dim stepx As UInt32
            Dim startx As UInt32
            Dim bits As UInt32
            Using b As New BinaryReader(File.Open(tmpFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

                ' Skip the first element because it is useless
                b.ReadUInt16()

                ' Same side calculation as GetHighElvNew, so both readers address the same
                ' samples.
                stepx = CUInt(Sqrt(CUInt(b.BaseStream.Length) / 2))

                For X = 0 To pSizeH - 1

                    fclsMain.tlsProgress.Value = CInt(X)

                    For Y = 0 To pSizeW - 1
                        YY = TopYFeet2 - X * Factor
                        XX = LeftXFeet2 + Y * Factor

                        If YY >= 0 And XX >= 0 Then

                            ' Row from the north edge and column from the west edge, each a
                            ' fraction of the campaign size times the grid side.
                            startx = CUInt(Max(0, ((fclsMain.CampH - YY) / fclsMain.CampH) * stepx))
                            x2 = CUInt(XX / fclsMain.CampW * stepx)

                            If startx > stepx - 1UI Then startx = stepx - 1UI
                            If x2 > stepx - 1UI Then x2 = stepx - 1UI

                            bits = startx * stepx * 2 + x2 * 2

                            If bits >= 0 And bits < b.BaseStream.Length Then
                                b.BaseStream.Position = bits
                                Elev = b.ReadInt16
                            End If

                            ' Samples whose offset falls outside the file reuse the previous Elev,
                            ' just as in the high scan.
                            If Elev < LowElev Then
                                LowElev = Min(LowElev, Elev)
                                LowElvLoc.Y = CInt(X)
                                LowElvLoc.X = CInt(Y)
                                lblHigh.Text = CStr(Round(LowElev, 0)) & "'"
                                Refresh()
                            End If
                        End If

                    Next Y
                Next X

            End Using
        Catch ex As Exception
            ' On failure this overwrites any partial minimum, so callers see either a complete
            ' scan or the HighElev value.
            LowElev = HighElev
        End Try

        fclsMain.tlsProgress.Value = 0
        fclsMain.lblIdCheck.Text = ""
        fclsMain.Refresh()

    End Sub

    Private Function GetAirbaseMagVar() As Single

        ' Uses the kilometre cell corner without the 0.5 offset that the scans add.
        Dim tmpPoint As New PointF With {.X = CenterX * L.FEET_PER_KM, .Y = CenterY * L.FEET_PER_KM}
        GetAirbaseMagVar = fclsMain.GetMagVar(tmpPoint)

    End Function

    ''' <summary>
    ''' Subtracts half the chart size from the centre to get the bottom-left corner; for example a
    ''' centre of (1000,2000) with a 400x200 area gives (800,1900).
    ''' </summary>
    Private Function GetBasePoint(CenterPointFeet As PointF, ChartWidthFeet As Single, ChartHeightFeet As Single) As PointF

        Dim tmpPoint As New PointF

        tmpPoint.X = (CenterPointFeet.X - (ChartWidthFeet / 2))
        tmpPoint.Y = (CenterPointFeet.Y - (ChartHeightFeet / 2))
        Return tmpPoint

    End Function

    Private Sub SetLocationScreen()

        ' The preview is 299 pixels on the long side and 211 on the short side; an area still at
        ' 0x0 counts as square.
        If m_AreaW = m_AreaH Then
            picLocation.Width = 299
            picLocation.Height = 299
        ElseIf m_AreaW < m_AreaH Then
            picLocation.Width = 211
            picLocation.Height = 299
        ElseIf m_AreaW > m_AreaH Then
            picLocation.Width = 299
            picLocation.Height = 211
        End If

    End Sub

    ''' <summary>
    ''' Draws the airbase marker in the preview, offset by the shift, together with a 25 NM circle
    ''' around it, and updates the shift labels.
    ''' </summary>
    Private Sub CreateLocPic()

        Dim myBitmap As New Bitmap(picLocation.Width, picLocation.Height)
        Dim vCenterNew As Integer
        Dim hCenterNew As Integer
        ' With a width of 299, CInt rounds 149.5 to the even 150, so the centre pixel is 150.
        Dim vCenter As Integer = CInt(picLocation.Width / 2)
        Dim hCenter As Integer = CInt(picLocation.Height / 2)

        ' Keeps the division below from failing when the preview is drawn before SetArea has set a
        ' size.
        If m_AreaW <= 0 Then
            m_AreaW = 60
        End If
        If m_AreaH <= 0 Then
            m_AreaH = 60
        End If
        ' H and V are preview pixels per nautical mile; 299 pixels over 20 NM is 14.95, so a 3 nm
        ' Right shift moves the marker 45 pixels to x = 195.
        Dim H = picLocation.Width / (m_AreaW * P.FT_TO_NM)
        Dim V = picLocation.Height / (m_AreaH * P.FT_TO_NM)
        Dim tmpHStep As Integer = CInt(m_LocShiftHorz * H)
        Dim tmpVStep As Integer = CInt(m_LocShiftVert * V)
        vCenterNew = vCenter + tmpHStep
        hCenterNew = hCenter + tmpVStep

        ' Draw the small black square for Airfield location
        myBitmap.SetPixel(vCenterNew - 1, hCenterNew - 1, Color.Black)
        myBitmap.SetPixel(vCenterNew, hCenterNew - 1, Color.Black)
        myBitmap.SetPixel(vCenterNew + 1, hCenterNew - 1, Color.Black)

        myBitmap.SetPixel(vCenterNew - 1, hCenterNew, Color.Black)
        myBitmap.SetPixel(vCenterNew, hCenterNew, Color.Black)
        myBitmap.SetPixel(vCenterNew + 1, hCenterNew, Color.Black)

        myBitmap.SetPixel(vCenterNew - 1, hCenterNew + 1, Color.Black)
        myBitmap.SetPixel(vCenterNew, hCenterNew + 1, Color.Black)
        myBitmap.SetPixel(vCenterNew + 1, hCenterNew + 1, Color.Black)

        ' Draw the small black across for Airfield location
        myBitmap.SetPixel(vCenterNew - 2, hCenterNew, Color.Black)
        myBitmap.SetPixel(vCenterNew + 2, hCenterNew, Color.Black)
        myBitmap.SetPixel(vCenterNew, hCenterNew - 2, Color.Black)
        myBitmap.SetPixel(vCenterNew, hCenterNew + 2, Color.Black)

        ' Draw the 25NM in surrounding
        Dim picgraph As Graphics = Graphics.FromImage(myBitmap)
        Dim _Air As Color = Color.FromArgb(100, 246, 188, 168)
        Dim airPen As Pen = New Pen(_Air)
        Dim pW As Integer = myBitmap.Width
        Dim pH As Integer = myBitmap.Height
        Dim Factor As Single
        ' Feet per preview pixel, chosen from the longer side in the same way as in the scans.
        If m_AreaW = m_AreaH Then
            Factor = CSng(m_AreaW / pW)
        ElseIf m_AreaW > m_AreaH Then
            Factor = CSng(m_AreaW / pW)
        ElseIf m_AreaW < m_AreaH Then
            Factor = CSng(m_AreaH / pH)
        End If

        ' The circle's bounding box starts one radius up and left of the marker; when the area is
        ' under 50 NM across, the circle is larger than the preview and is clipped.
        Dim XX As Integer = CInt(vCenterNew - 25 * P.NM_TO_FT / Factor)
        Dim YY As Integer = CInt(hCenterNew - 25 * P.NM_TO_FT / Factor)

        Dim W_MSA As Integer = CInt(50 * P.NM_TO_FT / Factor)
        picgraph.DrawEllipse(airPen, XX, YY, W_MSA, W_MSA)
        airPen.Dispose()
        picgraph.Dispose()

        ' The new bitmap is assigned before the old one is disposed, so the control never holds a
        ' disposed image.
        Dim oldImage As Image = picLocation.BackgroundImage
        picLocation.BackgroundImage = myBitmap
        If oldImage IsNot Nothing Then oldImage.Dispose()

        ' A positive vertical shift reads "Down" and a negative one "Up", which matches the marker
        ' moving down the preview as the value grows.
        If m_LocShiftVert = 0 Then
            lblUpDown.Text = CStr(m_LocShiftVert) & " nm"
        ElseIf m_LocShiftVert > 0 Then
            lblUpDown.Text = CStr(Abs(m_LocShiftVert)) & " nm Down"
        Else
            lblUpDown.Text = CStr(Abs(m_LocShiftVert)) & " nm Up"
        End If

        ' A positive horizontal shift reads "Right", matching the marker moving right in the
        ' preview.
        If m_LocShiftHorz = 0 Then
            lblRightLeft.Text = CStr(m_LocShiftHorz) & " nm"
        ElseIf m_LocShiftHorz > 0 Then
            lblRightLeft.Text = CStr(Abs(m_LocShiftHorz)) & " nm Right"
        Else
            lblRightLeft.Text = CStr(Abs(m_LocShiftHorz)) & " nm Left"
        End If

    End Sub

End Class
End Namespace
