' Holds the data a flight editor needs in properties that the caller sets before showing the form:
' the flight, its packages, squadrons, off-map airbases, class, unit and weapon tables, and the
' file version. On Load it closes at once if no flight was found. Otherwise it hides controls that
' the file version or program build cannot use, copies the map settings from fclsMain into objC,
' and then fills every box in a fixed order. On Shown it sizes the form around the loadout grid
' and centres it over the main form.
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsFlight
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before Load, which compares it with 104 and 109 to decide which controls stay
    ''' visible.
    ''' </summary>
    Public Property FileVer As Integer
        Get
            Return m_FileVer
        End Get
        Set(value As Integer)
            m_FileVer = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before Load, which reads its callsign fields and id.
    ''' </summary>
    Public Property thisFlight As Flight
        Get
            Return m_thisFlight
        End Get
        Set(value As Flight)
            m_thisFlight = value
        End Set
    End Property

    Public Property Packages As Package()
        Get
            Return m_Packages
        End Get
        Set(value As Package())
            m_Packages = value
        End Set
    End Property

    Public Property Squadrons As Squadron()
        Get
            Return m_Squadrons
        End Get
        Set(value As Squadron())
            m_Squadrons = value
        End Set
    End Property

    Public Property OffMapAbList As OffMapAb()
        Get
            Return m_OffMapAbList
        End Get
        Set(value As OffMapAb())
            m_OffMapAbList = value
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

    Public Property UnitDataEntries As UnitClassDataType()
        Get
            Return m_UnitDataEntries
        End Get
        Set(value As UnitClassDataType())
            m_UnitDataEntries = value
        End Set
    End Property

    Public Property WeaponDataEntries As WeaponClassDataType()
        Get
            Return m_WeaponDataEntries
        End Get
        Set(value As WeaponClassDataType())
            m_WeaponDataEntries = value
        End Set
    End Property

    Private Sub fclsFlight_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A FlightNr of -1 closes the form before any property or control is used.
        If FlightNr = -1 Then
            MessageBox.Show("Flight not found...", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        ' Stays False until every fill step below has run.
        blnLoaded = False

        grpFlightplan.Location = New Point(FplnX, 90)
        grpFlightplan.BringToFront()

        ' For example, FileVer 103 hides the texture spinners and skin button, 108 hides only the
        ' CFT controls, and 109 or higher keeps both.
        If (FileVer < 104) Then
            numTexture1.Visible = False
            numTexture2.Visible = False
            numTexture3.Visible = False
            numTexture4.Visible = False
            btnViewSkin1.Visible = False
        End If

        If FileVer < 109 Then
            lblCftLoaded.Visible = False
            chbCftLoaded_1.Visible = False
            chbCftLoaded_2.Visible = False
            chbCftLoaded_3.Visible = False
            chbCftLoaded_4.Visible = False
        End If

        ' Keeps the callsign as loaded, before the user changes it.
        OrigCallsignId = thisFlight.callsign_id
        OrigCallsignNum = thisFlight.callsign_num


        ' Either test alone is enough: minor part 35 with build 17000 still removes the laser code
        ' group. The next two lines then set the fuel group's visibility again whatever this test
        ' gave.
        If (fclsMain.MinorPart < 34) Or (fclsMain.Build < 17827) Then
            Me.grpLaserCodes.Dispose()
            Me.grpFuel.Visible = False
            Me.btnAdvancedFuel.Visible = False
        End If

        grpFuel.Visible = True
        btnAdvancedFuel.Visible = False


        ' Map origin, campaign size, terrain flag and projection data reach objC before any data
        ' is loaded or boxes are filled.
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        If fclsMain.Build < 13261 Then
            lblAllSpaces.Enabled = False
            cboSpaces.Enabled = False
        Else
            lblAllSpaces.Enabled = True
            cboSpaces.Enabled = True
        End If

        ' LoadData runs first, the pilot boxes are filled before SetPilotBoxes, and FillFlight
        ' runs after the other boxes.
        LoadData()

        FillPilotBoxs()

        SetPilotBoxes()

        FillPilots()
        FillSkin()

        FillPlaneStatus()
        FillFormation()
        FillMissionBoxes()
        FillCft()

        FillFlight()

        FillFreqs()

        SetFlagPicture()

        Minutes()

        ' The title shows the unit's position in the unit table, looked up by the flight id.
        Me.Text = "Flight Unit Nr: " & fclsMain.GetUnitNrinUnitTable(m_thisFlight.id)

        blnLoaded = True

    End Sub


    'Screen handling
    Private Sub fclsFlight_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The form size follows the grid: width is the grid's X plus 1350 plus 35.
        dgvLoadout.Width = 1350
        dgvLoadout.Height = 130

        Width = dgvLoadout.Location.X + dgvLoadout.Width + 35
        Height = dgvLoadout.Location.Y + dgvLoadout.Height + 50

        Dim p As Point
        ' Dividing with / gives a Double, which VB rounds when it is stored in the Integer field.
        p.X = fclsMain.Location.X + (fclsMain.Width / 2)
        p.Y = fclsMain.Location.Y + (fclsMain.Height / 2)

        Dim MyP As Point
        ' For example, a main form at X 100 with width 800 gives a centre of 500, so a form 1400
        ' wide starts at X -200.
        MyP.X = p.X - (Me.Width / 2)
        MyP.Y = p.Y - (Me.Height / 2)

        Me.Location = MyP

    End Sub

    Private Sub fclsFlight_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        DoResize()
    End Sub

End Class
End Namespace
