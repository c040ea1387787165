Imports System.Globalization
Imports System.Drawing

''' <summary>
''' Projection data of a theater on the new terrain: a transverse Mercator on the WGS84 ellipsoid.
''' With no central meridian set (NaN) the meridian through the middle of the theater is taken.
''' </summary>
Public Class TransverseMercatorMeta
    Private m_CentralMeridian As Double = Double.NaN
    Private m_ScaleFactor As Double = 1.0

    ''' <summary>
    ''' Central meridian in degrees east.
    ''' </summary>
    Public Property CentralMeridian() As Double
        Get
            Return m_CentralMeridian
        End Get
        Set(ByVal value As Double)
            m_CentralMeridian = value
        End Set
    End Property

    ''' <summary>
    ''' Scale on the central meridian.
    ''' </summary>
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal value As Double)
            m_ScaleFactor = value
        End Set
    End Property
End Class

''' <summary>
''' Theater coordinates: the campaign grid in feet (north from FALCON_ORIGIN_LAT, east from
''' FALCON_ORIGIN_LONG, the theater's south-west corner) to latitude/longitude and back.
''' Classic terrain maps feet on a sphere around the origin; the new terrain
''' (EnableNewTerrain) on a transverse Mercator (TransverseMercatorMeta).
''' Coordinate texts are "north/east": FeetToCoordsBoth gives decimal degrees, CoordsToFeet feet.
''' </summary>
Public Class clsCoordinates
    ''' <summary>
    ''' Earth radius in feet (WGS84 equatorial radius).
    ''' </summary>
    Private Const EARTH_RADIUS_FT As Double = WGS84_A / METERS_PER_FT
    Private Const METERS_PER_FT As Double = 0.3048
    Private Const WGS84_A As Double = 6378137.0
    Private Const WGS84_F As Double = 1.0 / 298.257223563

    Private m_FALCON_ORIGIN_LAT As Double
    Private m_FALCON_ORIGIN_LONG As Double
    Private m_CampW As Double
    Private m_CampH As Double
    Private m_EnableNewTerrain As Boolean
    Private m_TransverseMercatorMeta As TransverseMercatorMeta

    Public Property FALCON_ORIGIN_LAT() As Double
        Get
            Return m_FALCON_ORIGIN_LAT
        End Get
        Set(ByVal value As Double)
            m_FALCON_ORIGIN_LAT = value
        End Set
    End Property

    Public Property FALCON_ORIGIN_LONG() As Double
        Get
            Return m_FALCON_ORIGIN_LONG
        End Get
        Set(ByVal value As Double)
            m_FALCON_ORIGIN_LONG = value
        End Set
    End Property

    ''' <summary>
    ''' Theater width in feet.
    ''' </summary>
    Public Property CampW() As Double
        Get
            Return m_CampW
        End Get
        Set(ByVal value As Double)
            m_CampW = value
        End Set
    End Property

    ''' <summary>
    ''' Theater height in feet.
    ''' </summary>
    Public Property CampH() As Double
        Get
            Return m_CampH
        End Get
        Set(ByVal value As Double)
            m_CampH = value
        End Set
    End Property

    Public Property EnableNewTerrain() As Boolean
        Get
            Return m_EnableNewTerrain
        End Get
        Set(ByVal value As Boolean)
            m_EnableNewTerrain = value
        End Set
    End Property

    Public Property TransverseMercatorMeta() As TransverseMercatorMeta
        Get
            Return m_TransverseMercatorMeta
        End Get
        Set(ByVal value As TransverseMercatorMeta)
            m_TransverseMercatorMeta = value
        End Set
    End Property

#Region "Texts"
    ''' <summary>
    ''' Latitude/longitude of a grid position in feet, as "lat/long" in decimal degrees.
    ''' </summary>
    Public Function FeetToCoordsBoth(ByVal dblFeetNorth As Double, ByVal dblFeetEast As Double) As String
        Dim dblLat, dblLong As Double
        FeetToLatLong(dblFeetNorth, dblFeetEast, m_FALCON_ORIGIN_LAT, m_FALCON_ORIGIN_LONG, dblLat, dblLong)
        Return dblLat.ToString("0.000000000", CultureInfo.InvariantCulture) & "/" &
            dblLong.ToString("0.000000000", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Grid position in feet of "lat/long" (each part decimal degrees or "deg,min.mmm", a leading
    ''' "-" for south/west) for a theater whose origin is given; gives "north/east" in feet.
    ''' </summary>
    Public Function CoordsToFeet(ByVal strCoords As String, ByVal dblOriginLat As Double, ByVal dblOriginLong As Double) As String
        Dim astrParts As String() = strCoords.Split("/"c)
        Dim dblNorth, dblEast As Double
        LatLongToFeet(ParseDegrees(astrParts(0)), ParseDegrees(astrParts(1)), dblOriginLat, dblOriginLong, dblNorth, dblEast)
        Return dblNorth.ToString("0.000", CultureInfo.InvariantCulture) & "/" &
            dblEast.ToString("0.000", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Latitude part of FeetToCoordsBoth as degrees and minutes, e.g. 37°12.346'.
    ''' </summary>
    Public Function GetNorthDeg(ByVal strCoords As String) As String
        Return DegMin(Part(strCoords, 0))
    End Function

    ''' <summary>
    ''' Longitude part of FeetToCoordsBoth as degrees and minutes.
    ''' </summary>
    Public Function GetEastDeg(ByVal strCoords As String) As String
        Return DegMin(Part(strCoords, 1))
    End Function

    ''' <summary>
    ''' North feet of a CoordsToFeet text.
    ''' </summary>
    Public Function GetNorthFeet(ByVal strFeet As String) As Double
        Return Part(strFeet, 0)
    End Function

    ''' <summary>
    ''' East feet of a CoordsToFeet text.
    ''' </summary>
    Public Function GetEastFeet(ByVal strFeet As String) As Double
        Return Part(strFeet, 1)
    End Function

    ''' <summary>
    ''' Straight distance between two grid points, in their unit.
    ''' </summary>
    Public Function Distance(ByVal ptFrom As PointF, ByVal ptTo As PointF) As Double
        Return Math.Sqrt((CDbl(ptTo.X) - ptFrom.X) ^ 2 + (CDbl(ptTo.Y) - ptFrom.Y) ^ 2)
    End Function

    ''' <summary>
    ''' Bearing in degrees (0 north, 90 east) from the first grid point to the second.
    ''' </summary>
    Public Function Track(ByVal ptFrom As PointF, ByVal ptTo As PointF) As Double
        Dim dblTrack As Double = Math.Atan2(CDbl(ptTo.X) - ptFrom.X, CDbl(ptTo.Y) - ptFrom.Y) * 180.0 / Math.PI
        If dblTrack < 0 Then dblTrack += 360.0
        Return dblTrack
    End Function

    Private Shared Function Part(ByVal strText As String, ByVal intIndex As Integer) As Double
        Return Double.Parse(strText.Split("/"c)(intIndex), CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ParseDegrees(ByVal strText As String) As Double
        strText = strText.Trim()
        Dim dblSign As Double = 1.0
        If strText.StartsWith("-") Then
            dblSign = -1.0
            strText = strText.Substring(1)
        End If
        Dim intComma As Integer = strText.IndexOf(","c)
        If intComma < 0 Then Return dblSign * Double.Parse(strText, CultureInfo.InvariantCulture)
        Dim dblDeg As Double = Double.Parse(strText.Substring(0, intComma), CultureInfo.InvariantCulture)
        Dim dblMin As Double = Double.Parse(strText.Substring(intComma + 1), CultureInfo.InvariantCulture)
        Return dblSign * (dblDeg + dblMin / 60.0)
    End Function

    Private Shared Function DegMin(ByVal dblDegrees As Double) As String
        Dim strSign As String = If(dblDegrees < 0, "-", "")
        Dim dblAbs As Double = Math.Round(Math.Abs(dblDegrees) * 60000.0) / 60000.0
        Dim intDeg As Integer = CInt(Math.Floor(dblAbs))
        Dim dblMin As Double = (dblAbs - intDeg) * 60.0
        Return strSign & intDeg.ToString(CultureInfo.InvariantCulture) & ChrW(176) &
            dblMin.ToString("00.000", CultureInfo.InvariantCulture) & "'"
    End Function
#End Region

#Region "Projection"
    Private Sub FeetToLatLong(ByVal dblNorth As Double, ByVal dblEast As Double, ByVal dblOriginLat As Double, ByVal dblOriginLong As Double,
                              ByRef dblLat As Double, ByRef dblLong As Double)
        If m_EnableNewTerrain Then
            Dim dblLong0 As Double = CentralMeridian(dblOriginLat, dblOriginLong)
            Dim dblK0 As Double = ScaleFactor()
            Dim dblX0, dblY0 As Double
            TmForward(dblOriginLat, dblOriginLong, dblLong0, dblK0, dblX0, dblY0)
            Dim dblX As Double = dblX0 + dblEast * METERS_PER_FT
            Dim dblY As Double = dblY0 + dblNorth * METERS_PER_FT
            ' The series inverse is refined against the forward series, so both ways agree.
            Dim dblTx As Double = dblX, dblTy As Double = dblY
            For intStep As Integer = 1 To 4
                TmInverse(dblTx, dblTy, dblLong0, dblK0, dblLat, dblLong)
                Dim dblFx, dblFy As Double
                TmForward(dblLat, dblLong, dblLong0, dblK0, dblFx, dblFy)
                dblTx += dblX - dblFx
                dblTy += dblY - dblFy
            Next
        Else
            Dim dblLatRad As Double = dblOriginLat * Math.PI / 180.0 + dblNorth / EARTH_RADIUS_FT
            dblLat = dblLatRad * 180.0 / Math.PI
            dblLong = dblOriginLong + dblEast / (EARTH_RADIUS_FT * Math.Cos(dblLatRad)) * 180.0 / Math.PI
        End If
    End Sub

    Private Sub LatLongToFeet(ByVal dblLat As Double, ByVal dblLong As Double, ByVal dblOriginLat As Double, ByVal dblOriginLong As Double,
                              ByRef dblNorth As Double, ByRef dblEast As Double)
        If m_EnableNewTerrain Then
            Dim dblLong0 As Double = CentralMeridian(dblOriginLat, dblOriginLong)
            Dim dblK0 As Double = ScaleFactor()
            Dim dblX0, dblY0, dblX, dblY As Double
            TmForward(dblOriginLat, dblOriginLong, dblLong0, dblK0, dblX0, dblY0)
            TmForward(dblLat, dblLong, dblLong0, dblK0, dblX, dblY)
            dblEast = (dblX - dblX0) / METERS_PER_FT
            dblNorth = (dblY - dblY0) / METERS_PER_FT
        Else
            Dim dblLatRad As Double = dblLat * Math.PI / 180.0
            dblNorth = (dblLat - dblOriginLat) * Math.PI / 180.0 * EARTH_RADIUS_FT
            dblEast = (dblLong - dblOriginLong) * Math.PI / 180.0 * EARTH_RADIUS_FT * Math.Cos(dblLatRad)
        End If
    End Sub

    ''' <summary>
    ''' The meta's central meridian, else the meridian through the middle of the theater.
    ''' </summary>
    Private Function CentralMeridian(ByVal dblOriginLat As Double, ByVal dblOriginLong As Double) As Double
        If m_TransverseMercatorMeta IsNot Nothing AndAlso Not Double.IsNaN(m_TransverseMercatorMeta.CentralMeridian) Then
            Return m_TransverseMercatorMeta.CentralMeridian
        End If
        Dim dblMidLat As Double = (dblOriginLat * Math.PI / 180.0) + (m_CampH / 2.0) / EARTH_RADIUS_FT
        Return dblOriginLong + (m_CampW / 2.0) / (EARTH_RADIUS_FT * Math.Cos(dblMidLat)) * 180.0 / Math.PI
    End Function

    Private Function ScaleFactor() As Double
        If m_TransverseMercatorMeta IsNot Nothing Then Return m_TransverseMercatorMeta.ScaleFactor
        Return 1.0
    End Function

    Private Shared Function MeridianArc(ByVal dblPhi As Double, ByVal dblE2 As Double) As Double
        Dim e4 As Double = dblE2 * dblE2, e6 As Double = e4 * dblE2
        Return WGS84_A * ((1 - dblE2 / 4 - 3 * e4 / 64 - 5 * e6 / 256) * dblPhi -
            (3 * dblE2 / 8 + 3 * e4 / 32 + 45 * e6 / 1024) * Math.Sin(2 * dblPhi) +
            (15 * e4 / 256 + 45 * e6 / 1024) * Math.Sin(4 * dblPhi) -
            (35 * e6 / 3072) * Math.Sin(6 * dblPhi))
    End Function

    ''' <summary>
    ''' Transverse Mercator (series form) from degrees to metres east/north of the central meridian.
    ''' </summary>
    Private Shared Sub TmForward(ByVal dblLat As Double, ByVal dblLong As Double, ByVal dblLong0 As Double, ByVal dblK0 As Double,
                                 ByRef dblX As Double, ByRef dblY As Double)
        Dim e2 As Double = WGS84_F * (2 - WGS84_F)
        Dim ep2 As Double = e2 / (1 - e2)
        Dim phi As Double = dblLat * Math.PI / 180.0
        Dim n As Double = WGS84_A / Math.Sqrt(1 - e2 * Math.Sin(phi) ^ 2)
        Dim t As Double = Math.Tan(phi) ^ 2
        Dim c As Double = ep2 * Math.Cos(phi) ^ 2
        Dim a As Double = (dblLong - dblLong0) * Math.PI / 180.0 * Math.Cos(phi)
        dblX = dblK0 * n * (a + (1 - t + c) * a ^ 3 / 6 + (5 - 18 * t + t * t + 72 * c - 58 * ep2) * a ^ 5 / 120)
        dblY = dblK0 * (MeridianArc(phi, e2) + n * Math.Tan(phi) * (a * a / 2 + (5 - t + 9 * c + 4 * c * c) * a ^ 4 / 24 +
            (61 - 58 * t + t * t + 600 * c - 330 * ep2) * a ^ 6 / 720))
    End Sub

    Private Shared Sub TmInverse(ByVal dblX As Double, ByVal dblY As Double, ByVal dblLong0 As Double, ByVal dblK0 As Double,
                                 ByRef dblLat As Double, ByRef dblLong As Double)
        Dim e2 As Double = WGS84_F * (2 - WGS84_F)
        Dim ep2 As Double = e2 / (1 - e2)
        Dim e4 As Double = e2 * e2, e6 As Double = e4 * e2
        Dim mu As Double = (dblY / dblK0) / (WGS84_A * (1 - e2 / 4 - 3 * e4 / 64 - 5 * e6 / 256))
        Dim e1 As Double = (1 - Math.Sqrt(1 - e2)) / (1 + Math.Sqrt(1 - e2))
        Dim phi1 As Double = mu + (3 * e1 / 2 - 27 * e1 ^ 3 / 32) * Math.Sin(2 * mu) +
            (21 * e1 * e1 / 16 - 55 * e1 ^ 4 / 32) * Math.Sin(4 * mu) +
            (151 * e1 ^ 3 / 96) * Math.Sin(6 * mu) + (1097 * e1 ^ 4 / 512) * Math.Sin(8 * mu)
        Dim c1 As Double = ep2 * Math.Cos(phi1) ^ 2
        Dim t1 As Double = Math.Tan(phi1) ^ 2
        Dim n1 As Double = WGS84_A / Math.Sqrt(1 - e2 * Math.Sin(phi1) ^ 2)
        Dim r1 As Double = WGS84_A * (1 - e2) / (1 - e2 * Math.Sin(phi1) ^ 2) ^ 1.5
        Dim d As Double = dblX / (n1 * dblK0)
        Dim phi As Double = phi1 - (n1 * Math.Tan(phi1) / r1) * (d * d / 2 -
            (5 + 3 * t1 + 10 * c1 - 4 * c1 * c1 - 9 * ep2) * d ^ 4 / 24 +
            (61 + 90 * t1 + 298 * c1 + 45 * t1 * t1 - 252 * ep2 - 3 * c1 * c1) * d ^ 6 / 720)
        Dim lam As Double = (d - (1 + 2 * t1 + c1) * d ^ 3 / 6 +
            (5 - 2 * c1 + 28 * t1 - 3 * c1 * c1 + 8 * ep2 + 24 * t1 * t1) * d ^ 5 / 120) / Math.Cos(phi1)
        dblLat = phi * 180.0 / Math.PI
        dblLong = dblLong0 + lam * 180.0 / Math.PI
    End Sub
#End Region
End Class
