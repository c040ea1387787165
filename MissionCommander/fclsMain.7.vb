' Draws overlays onto map bitmaps that may cover the whole map or one tile of it. AddGrid turns
' grid points given in world feet into pixels, then draws grid lines, degree-sign labels and tick
' marks. AddMagVar visits every pixel and darkens those where the GetMagVar value sits just past a
' whole number. GetBasePointMap returns the world origin of one tile. AddGrid and GetBasePointMap
' both number tiles up each column and then across, and every method reads the world size from
' CampH and CampW. Option Strict Off lets If test Options bits directly and lets Single results
' drop into Integer pixels, rounded to the nearest whole value.
Option Strict Off
Option Explicit On

Imports System.Math

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Global declarations"

    ''' <summary>
    ''' Public bitmap field; AddGrid and AddMagVar each take a parameter of the same name that
    ''' shadows it, so they draw on whichever bitmap is passed in and not on this field.
    ''' </summary>
    Public Map As Bitmap
    ''' <summary>
    ''' Theater bounds in whole degrees, read by AddGrid after its call to SetTheaterGrid to size
    ''' its loops; e.g. North 45 and South 35 give a north-south span of 10, which becomes 40
    ''' sub-boxes.
    ''' </summary>
    Private TheaterNorth As Integer
    Private TheaterSouth As Integer
    Private TheaterEast As Integer
    Private TheaterWest As Integer

#End Region

    ''' <summary>
    ''' Draws the grid into the given bitmap and returns that same bitmap. Res is the pixel
    ''' resolution of the whole map and Tile picks the part of the world the bitmap covers. Options
    ''' is a bit set: 2048 adds tick marks, 4096 adds degree labels, and 65536 limits labels to
    ''' points whose grid numbers are both even. A world point becomes a pixel by x = (FeetX - Offx)
    ''' / Scle and y = (Offy - FeetY) / Scle, so pixel y grows downward from the world height Offy.
    ''' </summary>
    Private Function AddGrid(ByVal Map As Bitmap, ByVal Res As Integer, ByVal Options As Integer, ByVal Tile As Integer) As Bitmap
        Dim g As Graphics
        Dim Scle As Single
        Dim Offy As Single
        Dim Offx As Single
        Dim X1 As Integer
        Dim Y1 As Integer
        Dim X2 As Integer
        Dim Y2 As Integer
        Dim N As Integer
        Dim R As Integer
        Dim s As String
        Dim T As Integer
        Dim rr As Integer
        Dim X0 As Integer
        Dim Y0 As Integer
        Dim X3 As Integer
        Dim Y3 As Integer
        Dim Pr As Pen
        Dim Pp As Pen
        Dim tic As Integer
        Dim Sx As String
        Dim FontNorth As Font
        Dim FontEast As Font
        Dim FontSize As Integer
        Dim blRed As Color
        Dim SystemClrGreen As Color
        Dim BrFill As Brush
        Dim GridMajor As Integer
        Dim GridMinor As Integer
        Dim qyTxt As String
        Dim Z As Integer
        Dim D As Integer

        g = Graphics.FromImage(Map)

        'Define the theater borders
        SetTheaterGrid()

        'Derive vertical and horizontal scale factors
        'Scle = vertical pixels to world feet
        'Offy = offset in world feet to first scaled pixel
        'Offx = offset in pixels to first scaled pixel
        If CampH = 0 Then
            ' With no world height set, the scale falls back to a fixed world size divided by Res.
            ' Otherwise it is feet per pixel: e.g. CampH 4,096,000 at Res 4096 gives 1000 feet per
            ' pixel.
            Scle = 3358699.5 / Res
        Else
            Scle = CampH / Res
        End If
        ' By default the top row of the bitmap is the world's top edge and its left column is
        ' world x = 0. The resolution and tile branches below move these edges.
        Offy = CampH
        Offx = 0.0#

        'Set default values per scale factor
        FontSize = 12
        ' Defaults suit Res 4096: pen width R, text gap T and tick half-lengths GridMajor and
        ' GridMinor, all in pixels. They are scaled with resolution below so the marks keep the
        ' same look.
        R = 2
        T = 1
        GridMajor = 8
        GridMinor = 5
        If Res = 2048 Then
            Offy = CampH - 2048 * Scle
            ' Integer division here rounds under Option Strict Off: 8 / 2 gives 4, but 5 / 2 = 2.5
            ' rounds to even, so GridMinor becomes 2.
            GridMajor /= 2
            GridMinor /= 2
        ElseIf Res = 4096 Then
        ElseIf Res = 8192 Then
            ' At 8192 the sizes double: pen width 4, font 24, text gap 2, ticks 16 and 10 pixels.
            R *= 2
            FontSize *= 2
            T *= 2
            GridMajor *= 2
            GridMinor *= 2
            ' Four tiles in a 2 by 2 layout, numbered up each column and then right. Offy is the
            ' tile's top edge and Offx its left edge in world feet; e.g. Tile 2 has its top at
            ' CampH / 2 and its left at CampW / 2, making it the lower right quarter.
            If Tile = 0 Then
                Offy = CampH / 2
                Offx = 0.0
            ElseIf Tile = 1 Then
                Offy = CampH
                Offx = 0.0
            ElseIf Tile = 2 Then
                Offy = CampH / 2
                Offx = CampW / 2
            ElseIf Tile = 3 Then
                Offy = CampH
                Offx = CampW / 2
            End If
        ElseIf Res = 16384 Then
            ' At 16384 the sizes are four times the 4096 defaults: pen width 8, font 48, ticks 32
            ' and 20 pixels.
            R *= 4
            FontSize *= 4
            GridMajor *= 4
            GridMinor *= 4
            ' Same column-first numbering on a 4 by 4 layout. Row = Tile Mod 4 gives Offy = CampH
            ' / 4 * (row + 1), and column = Tile \ 4 gives Offx = CampW / 4 * column. E.g. Tile 6
            ' is row 2, column 1, so Offy = 3/4 of CampH and Offx = CampW / 4. Tile values outside
            ' 0 to 15 keep the defaults.
            If Tile = 0 Then
                Offy = CampH / 4
                Offx = 0.0
            ElseIf Tile = 1 Then
                Offy = CampH / 4 * 2
                Offx = 0.0
            ElseIf Tile = 2 Then
                Offy = CampH / 4 * 3
                Offx = 0.0
            ElseIf Tile = 3 Then
                Offy = CampH
                Offx = 0.0
            ElseIf Tile = 4 Then
                Offy = CampH / 4
                Offx = CampW / 4
            ElseIf Tile = 5 Then
                Offy = CampH / 4 * 2
                Offx = CampW / 4
            ElseIf Tile = 6 Then
                Offy = CampH / 4 * 3
                Offx = CampW / 4
            ElseIf Tile = 7 Then
                Offy = CampH
                Offx = CampW / 4
            ElseIf Tile = 8 Then
                Offy = CampH / 4
                Offx = CampW / 2
            ElseIf Tile = 9 Then
                Offy = CampH / 4 * 2
                Offx = CampW / 2
            ElseIf Tile = 10 Then
                Offy = CampH / 4 * 3
                Offx = CampW / 2
            ElseIf Tile = 11 Then
                Offy = CampH
                Offx = CampW / 2
            ElseIf Tile = 12 Then
                Offy = CampH / 4
                Offx = CampW / 4 * 3
            ElseIf Tile = 13 Then
                Offy = CampH / 4 * 2
                Offx = CampW / 4 * 3
            ElseIf Tile = 14 Then
                Offy = CampH / 4 * 3
                Offx = CampW / 4 * 3
            ElseIf Tile = 15 Then
                Offy = CampH
                Offx = CampW / 4 * 3
            End If
        End If

        ' One colour serves lines, ticks and labels, and both pens share the width R.
        blRed = Color.FromArgb(255, 77, 54, 126)
        SystemClrGreen = Color.Lime
        Pr = New Pen(blRed, R)
        Pp = New Pen(blRed, R)
        BrFill = New SolidBrush(blRed)
        FontEast = New Font(FF, FontSize, FontStyle.Regular)
        FontNorth = New Font(FF, FontSize, FontStyle.Bold)

        tic = 1

        Dim LrgTheatDeltaY As Integer
        Dim LrgTheatDeltaX As Integer
        Dim c As Short
        Dim ra As Short

        ' Last row and column indexes for Grid in the second branch, one less than each degree
        ' span; e.g. North 45 and South 35 give ra = 9.
        ra = TheaterNorth - TheaterSouth - 1
        c = TheaterEast - TheaterWest - 1

        ' Despite the names, LrgTheatDeltaY counts the east-west span and bounds GridNew's first
        ' index, while LrgTheatDeltaX counts the north-south span for the second index. Each
        ' degree holds four sub-boxes, so an east-west span of 10 gives 40.
        LrgTheatDeltaY = Abs(TheaterEast - TheaterWest)
        LrgTheatDeltaX = Abs(TheaterNorth - TheaterSouth)
        LrgTheatDeltaY *= 4 'Sub boxes with in big box
        LrgTheatDeltaX *= 4
        '
        If tic <> 0 Then
            '
            'Grid lines
            '
            For tic_a As Integer = 0 To LrgTheatDeltaY - 1
                For tic_b As Integer = 0 To LrgTheatDeltaX - 1
                    ' First pass draws the lines that run along the first index. Points with TypeY
                    ' 0 lie on such a line, and each one joins its neighbour at tic_a + 1.
                    If GridNew(tic_a, tic_b).TypeY = 0 Then

                        X1 = GridNew(tic_a, tic_b).FeetX
                        Y1 = GridNew(tic_a, tic_b).FeetY

                        X1 = ((X1 - Offx) / Scle)
                        Y1 = ((Offy - Y1) / Scle)

                        ' The last point along the first index has no neighbour, so this guard
                        ' keeps the index in range and ends the line there.
                        If tic_a <> LrgTheatDeltaY - 1 Then
                            X2 = (GridNew(tic_a + 1, tic_b).FeetX)
                            Y2 = (GridNew(tic_a + 1, tic_b).FeetY)
                            X2 = ((X2 - Offx) / Scle)
                            Y2 = ((Offy - Y2) / Scle)
                            g.DrawLine(Pr, X1, Y1, X2, Y2)
                        End If

                        ' Under Option Strict Off a non-zero And result counts as True, so this
                        ' tests the 4096 bit. Labels go only where TypeX is also 0, at crossings
                        ' of the two line families.
                        If Options And 4096 Then
                            If GridNew(tic_a, tic_b).TypeX = 0 Then
                                N = GridNew(tic_a, tic_b).NrY
                                Sx = CStr(N)
                                Sx = Sx & ChrW(176)
                                ' Label width is estimated from the character count. For example
                                ' "34°" has 3 characters, so at 4096 rr = 2.5 × 12 = 30 pixels;
                                ' the text sits left of the point and one font height plus T above
                                ' it.
                                rr = ((Sx.Length - 0.5F) * FontEast.Size)
                                ' With the 65536 bit set, only points where both NrY and NrX pass
                                ' IsEven get a label.
                                If Options And 65536 Then
                                    'Even formated grids
                                    If (IsEven(GridNew(tic_a, tic_b).NrY)) And (IsEven(GridNew(tic_a, tic_b).NrX)) Then
                                        g.DrawString(Sx, FontEast, BrFill, X1 - rr, Y1 - FontEast.Height - T)
                                    End If
                                Else
                                    g.DrawString(Sx, FontEast, BrFill, X1 - rr, Y1 - FontEast.Height - T)
                                End If
                            End If
                        End If
                        If (Options And 2048) Then
                            '4 pixel crosses to identify grid points on map
                            If GridNew(tic_a, tic_b).TypeX = 2 Then
                                X2 = X1
                                Y2 = Y1 - GridMajor
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                                Y2 = Y1 + GridMajor
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                            ElseIf GridNew(tic_a, tic_b).TypeX = 1 Or GridNew(tic_a, tic_b).TypeX = 3 Then
                                X2 = X1
                                Y2 = Y1 - GridMinor
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                                Y2 = Y1 + GridMinor
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                            End If

                        End If
                    End If
                Next
            Next
            '
            For tic_a As Integer = 0 To LrgTheatDeltaY - 1
                For tic_b As Integer = 0 To LrgTheatDeltaX - 1
                    ' Second pass mirrors the first: TypeX 0 points join their neighbour at tic_b
                    ' + 1, and the last point along the second index ends the line.
                    If GridNew(tic_a, tic_b).TypeX = 0 Then
                        X1 = (GridNew(tic_a, tic_b).FeetX)
                        Y1 = (GridNew(tic_a, tic_b).FeetY)
                        X1 = ((X1 - Offx) / Scle)
                        Y1 = ((Offy - Y1) / Scle)
                        '
                        If tic_b <> LrgTheatDeltaX - 1 Then
                            X2 = (GridNew(tic_a, tic_b + 1).FeetX)
                            Y2 = (GridNew(tic_a, tic_b + 1).FeetY)
                            X2 = ((X2 - Offx) / Scle)

                            Y2 = ((Offy - Y2) / Scle)
                            g.DrawLine(Pr, X1, Y1, X2, Y2)
                        End If
                        ' These labels show NrX at points whose TypeY is 0 and are turned to read
                        ' down the page.
                        If (Options And 4096) Then
                            If (GridNew(tic_a, tic_b).TypeY = 0) Then
                                '
                                N = GridNew(tic_a, tic_b).NrX
                                Sx = CStr(N)
                                Sx = Sx & ChrW(176)
                                If (Options And 65536) Then
                                    If (Options And 65536) Then
                                        If (IsEven(GridNew(tic_a, tic_b).NrX)) And (IsEven(GridNew(tic_a, tic_b).NrY)) Then
                                            ' The translation is appended and the rotation below
                                            ' is prepended, so text drawn at the origin is first
                                            ' turned 90 degrees and then moved to (X1 + T - 2, Y1
                                            ' + T). At 4096 that is one pixel left of and one
                                            ' below the point. ResetTransform afterwards keeps
                                            ' later lines and labels unrotated.
                                            g.TranslateTransform(X1 + T - 2, Y1 + T, System.Drawing.Drawing2D.MatrixOrder.Append)
                                            g.RotateTransform(90.0!)
                                            g.DrawString(Sx, FontEast, BrFill, 0.0!, 0.0!)
                                            g.ResetTransform()
                                        End If
                                    End If
                                Else
                                    g.TranslateTransform(X1 + T - 2, Y1 + T, System.Drawing.Drawing2D.MatrixOrder.Append)
                                    g.RotateTransform(90.0!)
                                    g.DrawString(Sx, FontEast, BrFill, 0.0!, 0.0!)
                                    g.ResetTransform()
                                End If
                            End If
                        End If
                        If (Options And 2048) Then
                            '4 pixel crosses to identify grid points on map
                            If (GridNew(tic_a, tic_b).TypeY = 2) Then
                                X2 = X1 - GridMajor
                                Y2 = Y1
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                                X2 = X1 + GridMajor
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                            ElseIf (GridNew(tic_a, tic_b).TypeY = 1) Or (GridNew(tic_a, tic_b).TypeY = 3) Then
                                X2 = X1 - GridMinor
                                Y2 = Y1
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                                X2 = X1 + GridMinor
                                g.DrawLine(Pr, X1, Y1, X2, Y2)
                            End If
                        End If
                    End If
                Next
            Next
        Else
            ' This branch walks Grid as a table of text keys. Each key becomes world feet through
            ' objC.GetEastFeet and GetNorthFeet and is then scaled like the GridNew points.
            For Z = 0 To ra
                N = TheaterSouth + Z
                ' Row labels are padded to two digits, e.g. 5 becomes "05°".
                If N < 10 Then
                    s = "0" & N
                Else
                    s = CStr(N)
                End If
                s = s & ChrW(176)
                ' Row processing stops at the first Grid(Z, 0) that is Nothing.
                If Grid(Z, 0) = Nothing Then Exit For
                For D = 0 To c
                    ' Each step joins Grid(D, Z) to Grid(D, Z + 1).
                    qyTxt = Grid(D, Z)
                    X1 = CInt(objC.GetEastFeet(qyTxt))
                    Y1 = CInt(objC.GetNorthFeet(qyTxt))
                    X1 = ((X1 - Offx) / Scle)
                    Y1 = ((Offy - Y1) / Scle)
                    qyTxt = Grid(D, Z + 1)
                    X2 = CInt(objC.GetEastFeet(qyTxt))
                    Y2 = CInt(objC.GetNorthFeet(qyTxt))
                    X2 = ((X2 - Offx) / Scle)
                    Y2 = ((Offy - Y2) / Scle)
                    g.DrawLine(Pr, X1, Y1, X2, Y2)
                    '
                    If (Options And 4096) Then
                        'If map is square only draw the font once
                        If D = 0 Then
                            ' The row label goes at x = 5 when D = 0, and at picMapW less one font
                            ' height and 5 pixels when D = c. Both are drawn at the height of the
                            ' segment's first point.
                            g.DrawString(s, FontEast, BrFill, 5, Y1)
                        End If
                        If D = c Then
                            g.DrawString(s, FontEast, BrFill, picMapW - FontEast.Height - 5, Y1)
                        End If
                    End If
                    If (Options And 2048) Then
                        ' Five ticks spread along the segment's x span at 1/6, 2/6, 1/2, 4/6 and
                        ' 5/6, all drawn at the end point's height. The middle tick reaches 5
                        ' pixels each way and the others 3. E.g. X1 = 0 and X2 = 60 put ticks at x
                        ' = 10, 20, 30, 40 and 50.
                        X0 = (X2 - X1) / 6 + X1
                        Y0 = Y2
                        X3 = (X2 - X1) / 6 + X1
                        Y3 = Y2
                        g.DrawLine(Pp, X0, Y0 - 3, X3, Y3 + 3)
                        '
                        X0 = (X2 - X1) / 6 * 2 + X1
                        Y0 = Y2
                        X3 = (X2 - X1) / 6 * 2 + X1
                        Y3 = Y2
                        g.DrawLine(Pp, X0, Y0 - 3, X3, Y3 + 3)
                        '
                        X0 = (X2 - X1) / 2 + X1
                        Y0 = Y2
                        X3 = (X2 - X1) / 2 + X1
                        Y3 = Y2
                        g.DrawLine(Pp, X0, Y0 - 5, X3, Y3 + 5)
                        '
                        X0 = (X2 - X1) / 6 * 4 + X1
                        Y0 = Y2
                        X3 = (X2 - X1) / 6 * 4 + X1
                        Y3 = Y2
                        g.DrawLine(Pp, X0, Y0 - 3, X3, Y3 + 3)
                        '
                        X0 = (X2 - X1) / 6 * 5 + X1
                        Y0 = Y2
                        X3 = (X2 - X1) / 6 * 5 + X1
                        Y3 = Y2
                        g.DrawLine(Pp, X0, Y0 - 3, X3, Y3 + 3)
                    End If
                Next
            Next
            ' Column labels are padded to three digits: 7 gives "007°", 45 gives "045°", and 120
            ' stays "120°".
            For D = 1 To c
                N = TheaterWest + D
                If N < 10 Then
                    s = "00" & N
                ElseIf N >= 10 And N < 100 Then
                    s = "0" & N
                Else
                    s = CStr(N)
                End If
                s = s & ChrW(176)
                For Z = 0 To ra
                    qyTxt = Grid(D, Z)
                    X1 = CInt(objC.GetEastFeet(qyTxt))
                    Y1 = CInt(objC.GetNorthFeet(qyTxt))
                    X1 = ((X1 - Offx) / Scle)
                    Y1 = ((Offy - Y1) / Scle)
                    '
                    qyTxt = Grid(D + 1, Z)
                    X2 = CInt(objC.GetEastFeet(qyTxt))
                    Y2 = CInt(objC.GetNorthFeet(qyTxt))
                    X2 = ((X2 - Offx) / Scle)
                    Y2 = ((Offy - Y2) / Scle)
                    g.DrawLine(Pr, X1, Y1, X2, Y2)
                    '
                    If (Options And 4096) Then
                        If Z = 0 Then
                            ' The column label is drawn near the bottom, measured from picMapW,
                            ' when Z = 0, and at y = 5 when Z = ra.
                            g.DrawString(s, FontEast, BrFill, X1, picMapW - FontEast.Height - 5)
                        End If
                        If Z = ra Then
                            g.DrawString(s, FontEast, BrFill, X1, 5)
                        End If
                    End If
                    If (Options And 2048) Then
                        ' Both x and y are interpolated here, so the five horizontal ticks follow
                        ' the segment even when it slants. E.g. from (0, 0) to (60, 120) the first
                        ' tick centres on (10, 20).
                        X0 = X1 + (X2 - X1) / 6
                        Y0 = (Y2 - Y1) / 6 + Y1
                        X3 = X1 + (X2 - X1) / 6
                        Y3 = (Y2 - Y1) / 6 + Y1
                        g.DrawLine(Pp, X0 - 3, Y0, X3 + 3, Y3)
                        X0 = X1 + (X2 - X1) / 3
                        Y0 = (Y2 - Y1) / 6 * 2 + Y1
                        X3 = X1 + (X2 - X1) / 3
                        Y3 = (Y2 - Y1) / 6 * 2 + Y1
                        g.DrawLine(Pp, X0 - 3, Y0, X3 + 3, Y3)
                        X0 = X1 + (X2 - X1) / 2
                        Y0 = (Y2 - Y1) / 2 + Y1
                        X3 = X1 + (X2 - X1) / 2
                        Y3 = (Y2 - Y1) / 2 + Y1
                        g.DrawLine(Pp, X0 - 5, Y0, X3 + 5, Y3)
                        X0 = X2 - (X2 - X1) / 3
                        Y0 = (Y2 - Y1) / 6 * 4 + Y1
                        X3 = X2 - (X2 - X1) / 3
                        Y3 = (Y2 - Y1) / 6 * 4 + Y1
                        g.DrawLine(Pp, X0 - 3, Y0, X3 + 3, Y3)
                        X0 = X2 - (X2 - X1) / 6
                        Y0 = (Y2 - Y1) / 6 * 5 + Y1
                        X3 = X2 - (X2 - X1) / 6
                        Y3 = (Y2 - Y1) / 6 * 5 + Y1
                        g.DrawLine(Pp, X0 - 3, Y0, X3 + 3, Y3)
                    End If
                Next
            Next
        End If
        '
        g.Dispose()
        ' Each pen, brush and font made above is released before returning, since GDI+ objects
        ' hold native handles. The bitmap is returned, not disposed.
        Pr.Dispose()
        Pp.Dispose()
        BrFill.Dispose()
        FontEast.Dispose()
        FontNorth.Dispose()
        Return Map

    End Function

    ''' <summary>
    ''' Darkens every pixel whose world point gives a GetMagVar value whose distance past a whole
    ''' number, signed as Mod keeps it, has a magnitude under a small tolerance, so the dots trace a
    ''' line at each whole value. Tiles, Tile and sSize go to GetTileShiftFeet to place each pixel
    ''' in the world, and Tile + 1 of Tiles appears in the status text. The bitmap is changed in
    ''' place and returned, including when an exception stops the scan part way.
    ''' </summary>
    Private Function AddMagVar(ByVal Map As Bitmap, ByVal Res As Integer, ByVal Options As Integer, ByVal Tiles As Integer, ByVal Tile As Integer, ByVal sSize As Single) As Bitmap
        Dim PixelX As Integer
        Dim PixelY As Integer
        Dim g As Graphics
        g = Graphics.FromImage(Map)
        'Define colors
        Dim tvclFractalColor As System.Drawing.Color
        tvclFractalColor = System.Drawing.Color.FromArgb(255, 65, 65, 65)
        Dim Niq_TopShift As Single
        '
        Dim tvdblFeetTileNorth As Single
        Dim tvdblFeetTileEast As Single
        '
        Dim Delta_X As Integer
        Dim Delta_Y As Integer
        ' TimeStart and S_totalTime feed the remaining-time estimate; "59:59" shows until the
        ' first column is finished.
        Dim TimeStart As DateTime = Now
        Dim tsElapsed As TimeSpan
        Dim tsRemainingPerStep As TimeSpan
        Dim tsRemaining As TimeSpan
        Dim S_totalTime As String = "59:59"
        '
        'Ready the progress bar
        tlsProgress.Maximum = Map.Width
        lblIdCheck.Text = "Creating Mag Var Tile " & Tile + 1 & "/" & Tiles & " " & S_totalTime
        statusBar.Refresh()
        '
        'Derive vertical and horizontal scale factors
        'Scle = vertical pixels to world feet
        'Offy = offset in world feet to first scaled pixel
        'Offx = offset in pixels to first scaled pixel
        Dim Scle As Single
        If CampH = 0 Then
            Scle = 3358699.5 / Res
        Else
            Scle = CampH / Res
        End If
        Dim Offy As Single
        Dim Offx As Single
        Offy = CampH
        ' Tolerance on the fractional part that marks a contour pixel. It narrows to 0.0005 at
        ' 8192 and 0.0004 at 16384, giving thinner bands at higher resolutions.
        Niq_TopShift = 0.001
        '
        'Shift for for nigh concentric tiling
        If Res = 2048 Then
            '
            Offy = CampH - 2048 * Scle
            '
        ElseIf Res = 4096 Then
            '
        ElseIf Res = 8192 Then
            '
            Niq_TopShift = 0.0005
            '
            If Tile = 0 Then
                Offy = CampH
            ElseIf Tile = 1 Then
                Offy = CampH + (Res / 2) * Scle
            ElseIf Tile = 2 Then
                Offy = CampH
                Offx = (Res / 2) * Scle
            ElseIf Tile = 3 Then
                Offy = CampH + (Res / 2) * Scle
                Offx = (Res / 2) * Scle
            End If
            '
        ElseIf Res = 16384 Then
            '
            Niq_TopShift = 0.0004
            '
            If Tile = 0 Then
                Offy = CampH
            ElseIf Tile = 1 Then
                Offy = CampH + (Res / 4) * Scle
            ElseIf Tile = 2 Then
                Offy = CampH + (Res / 4 * 2) * Scle
            ElseIf Tile = 3 Then
                Offy = CampH + (Res / 4 * 3) * Scle
            ElseIf Tile = 4 Then
                Offy = CampH
                Offx = (Res / 4) * Scle
            ElseIf Tile = 5 Then
                Offy = CampH + (Res / 4) * Scle
                Offx = (Res / 4) * Scle
            ElseIf Tile = 6 Then
                Offy = CampH + (Res / 4 * 2) * Scle
                Offx = (Res / 4) * Scle
            ElseIf Tile = 7 Then
                Offy = CampH + (Res / 4 * 3) * Scle
                Offx = (Res / 4) * Scle
            ElseIf Tile = 8 Then
                Offy = CampH
                Offx = (Res / 4 * 2) * Scle
            ElseIf Tile = 9 Then
                Offy = CampH + (Res / 4) * Scle
                Offx = (Res / 4 * 2) * Scle
            ElseIf Tile = 10 Then
                Offy = CampH + (Res / 4 * 2) * Scle
                Offx = (Res / 4 * 2) * Scle
            ElseIf Tile = 11 Then
                Offy = CampH + (Res / 4 * 3) * Scle
                Offx = (Res / 4 * 2) * Scle
            ElseIf Tile = 12 Then
                Offy = CampH
                Offx = (Res / 4 * 3) * Scle
            ElseIf Tile = 13 Then
                Offy = CampH + (Res / 4) * Scle
                Offx = (Res / 4 * 3) * Scle
            ElseIf Tile = 14 Then
                Offy = CampH + (Res / 4 * 2) * Scle
                Offx = (Res / 4 * 3) * Scle
            ElseIf Tile = 15 Then
                Offy = CampH + (Res / 4 * 3) * Scle
                Offx = (Res / 4 * 3) * Scle
            End If
            '
        End If
        '
        'Backhand way of determining the number of elements is a 2d array
        Dim cnt As Integer
        Dim MagVarBounds(1) As Single
        MagVarBounds(0) = -90.0
        MagVarBounds(1) = 90.0
        ' The square root of the element count equals the side length only for a square array;
        ' e.g. 64 by 64 gives 4096 elements and cnt = 64. The Double result is rounded into the
        ' Integer.
        cnt = Math.Sqrt(MagVar.Length)
        ' The scan keeps the largest value in MagVarBounds(0), starting from -90, and the smallest
        ' in MagVarBounds(1), starting from 90.
        For i As Integer = 0 To cnt - 1
            For j As Integer = 0 To cnt - 1
                If MagVar(j, i) > MagVarBounds(0) Then
                    MagVarBounds(0) = MagVar(j, i)
                End If
                If MagVar(j, i) < MagVarBounds(1) Then
                    MagVarBounds(1) = MagVar(j, i)
                End If
            Next
        Next
        ' Ceiling for negative values and Floor otherwise both round toward zero: -3.7 becomes -3
        ' and 4.6 becomes 4.
        If MagVarBounds(1) < 0 Then
            MagVarBounds(1) = Math.Ceiling(MagVarBounds(1))
        Else
            MagVarBounds(1) = Math.Floor(MagVarBounds(1))
        End If
        If MagVarBounds(0) < 0 Then
            MagVarBounds(0) = Math.Ceiling(MagVarBounds(0))
        Else
            MagVarBounds(0) = Math.Floor(MagVarBounds(0))
        End If
        Dim TileX0 As Integer
        Dim TileY0 As Integer
        TileX0 = 0
        TileY0 = 0
        Dim TileX1 As Integer
        Dim TileY1 As Integer
        ' The scan covers every pixel, from (0, 0) to the last column and row.
        TileX1 = Map.Width - 1
        TileY1 = Map.Height - 1
        '
        Try

            ' The loop variables are Single but step by 1, so each whole-pixel column and row is
            ' visited once.
            For X As Single = TileX0 To TileX1
                'Update Progress Bar
                tlsProgress.Value = X
                '
                'Redraw Status Bar
                If X <> TileX0 Then
                    'Shows how much time it takes to make the bitmap
                    tsElapsed = DateTime.Now - TimeStart
                    ' Delta_X is minus the number of columns done, and Delta_Y is the number of
                    ' columns left. Elapsed time per column times columns left gives the estimate.
                    ' E.g. 10 s after 100 of 4096 columns is 0.1 s × 3995 ≈ 399.5 s, shown as
                    ' 06:39.
                    Delta_X = TileX0 - X
                    Delta_Y = TileX1 - TileX0 - X
                    tsRemainingPerStep = System.TimeSpan.FromMilliseconds(tsElapsed.TotalMilliseconds / Delta_X)
                    tsRemaining = System.TimeSpan.FromMilliseconds(tsRemainingPerStep.TotalMilliseconds * Delta_Y)
                    '
                    If (tsRemaining.Days = 0) Then
                        ' The mm:ss format shows only minutes and seconds, so an estimate over an
                        ' hour loses its hours. An estimate of a day or more leaves the previous
                        ' text in place.
                        S_totalTime = tsRemaining.ToString("mm\:ss")
                    End If
                    '
                End If
                ' The status text and bar are redrawn once per column, not once per pixel.
                lblIdCheck.Text = "Creating Mag Var Tile " & Tile + 1 & "/" & Tiles & " time to go " & S_totalTime
                statusBar.Refresh()
                '
                For Y As Single = TileY0 To TileY1
                    '
                    GetTileShiftFeet(tvdblFeetTileNorth, tvdblFeetTileEast, Tiles, Tile, X, Y, sSize)
                    '
                    Dim coordinate As PointF
                    ' The point passes when its value's fractional part, which Mod keeps signed,
                    ' has a magnitude under Niq_TopShift. At 0.001, 3.0004 Mod 1 = 0.0004 passes,
                    ' while -2.9996 Mod 1 = -0.9996 does not.
                    coordinate.X = tvdblFeetTileEast
                    coordinate.Y = tvdblFeetTileNorth
                    '
                    'Draw the black dots
                    If Abs(GetMagVar(coordinate) Mod 1) < Niq_TopShift Then
                        '
                        PixelX = X
                        ' Rows are flipped so that Y = 0 lands on the bottom row of the bitmap.
                        PixelY = Map.Height - 1 - Y
                        '
                        If (PixelX < Map.Width And PixelY < Map.Width) And PixelY >= 0 Then
                            ' The guard keeps the coordinates in range before SetPixel, which
                            ' throws on coordinates outside the bitmap.
                            Map.SetPixel(PixelX, PixelY, tvclFractalColor)
                        End If
                        '
                    End If
                    '
                Next
            Next
        Catch
            ' Any exception ends the scan and returns the bitmap as drawn so far, and Finally
            ' still disposes g on both paths.
            Return Map
        Finally
            g.Dispose()
        End Try
        '
        Return Map
        '
    End Function

    ''' <summary>
    ''' Returns the world-feet origin of one tile when the map is cut into 1, 4, 9 or 16 equal
    ''' tiles. Tiles are numbered up each column and then across. With n tiles per side, X = CampW /
    ''' n × (Tile \ n) and Y = CampH / n × (Tile Mod n); e.g. Tiles 9, Tile 5 gives X = CampW / 3
    ''' and Y = 2 × CampH / 3. Other Tiles or Tile values return (0, 0), the PointF default, the
    ''' same as tile 0.
    ''' </summary>
    Private Function GetBasePointMap(ByVal Tiles As Integer, ByVal Tile As Integer) As PointF
        Dim tvptfReturnPoint As PointF
        If Tiles = 1 Then
            'Do nothing
            tvptfReturnPoint.X = 0.0!
            tvptfReturnPoint.Y = 0.0!
        ElseIf Tiles = 4 Then
            '2X2
            If Tile = 0 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 1 Then
                tvptfReturnPoint.X = 0.0!
                ' CampH / 2.0 is a Double and is narrowed into the Single field under Option
                ' Strict Off.
                tvptfReturnPoint.Y = CampH / 2.0
            ElseIf Tile = 2 Then
                tvptfReturnPoint.X = CampW / 2.0
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 3 Then
                tvptfReturnPoint.X = CampW / 2.0
                tvptfReturnPoint.Y = CampH / 2.0
            End If
        ElseIf Tiles = 9 Then
            '3X3
            If Tile = 0 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 1 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = (CampH / 3.0)
            ElseIf Tile = 2 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = (CampH / 3.0 * 2.0)
            ElseIf Tile = 3 Then
                tvptfReturnPoint.X = (CampW / 3.0)
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 4 Then
                tvptfReturnPoint.X = (CampW / 3.0)
                tvptfReturnPoint.Y = (CampH / 3.0)
            ElseIf Tile = 5 Then
                tvptfReturnPoint.X = (CampW / 3.0)
                tvptfReturnPoint.Y = (CampH / 3.0 * 2.0)
            ElseIf Tile = 6 Then
                tvptfReturnPoint.X = (CampW / 3.0 * 2.0)
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 7 Then
                tvptfReturnPoint.X = (CampW / 3.0 * 2.0)
                tvptfReturnPoint.Y = (CampH / 3.0)
            ElseIf Tile = 8 Then
                tvptfReturnPoint.X = (CampW / 3.0 * 2.0)
                tvptfReturnPoint.Y = (CampH / 3.0 * 2.0)
            End If
        ElseIf Tiles = 16 Then
            '4X4
            If Tile = 0 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 1 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = (CampH / 4.0)
            ElseIf Tile = 2 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = (CampH / 4.0 * 2.0)
            ElseIf Tile = 3 Then
                tvptfReturnPoint.X = 0.0!
                tvptfReturnPoint.Y = (CampH / 4.0 * 3.0)
            ElseIf Tile = 4 Then
                tvptfReturnPoint.X = (CampW / 4.0)
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 5 Then
                tvptfReturnPoint.X = (CampW / 4.0)
                tvptfReturnPoint.Y = (CampH / 4.0)
            ElseIf Tile = 6 Then
                tvptfReturnPoint.X = (CampW / 4.0)
                tvptfReturnPoint.Y = (CampH / 4.0 * 2.0)
            ElseIf Tile = 7 Then
                tvptfReturnPoint.X = (CampW / 4.0)
                tvptfReturnPoint.Y = (CampH / 4.0 * 3.0)
            ElseIf Tile = 8 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 2.0)
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 9 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 2.0)
                tvptfReturnPoint.Y = (CampH / 4.0)
            ElseIf Tile = 10 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 2.0)
                tvptfReturnPoint.Y = (CampH / 4.0 * 2.0)
            ElseIf Tile = 11 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 2.0)
                tvptfReturnPoint.Y = (CampH / 4.0 * 3.0)
            ElseIf Tile = 12 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 3.0)
                tvptfReturnPoint.Y = 0.0!
            ElseIf Tile = 13 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 3.0)
                tvptfReturnPoint.Y = (CampH / 4.0)
            ElseIf Tile = 14 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 3.0)
                tvptfReturnPoint.Y = (CampH / 4.0 * 2.0)
            ElseIf Tile = 15 Then
                tvptfReturnPoint.X = (CampW / 4.0 * 3.0)
                tvptfReturnPoint.Y = (CampH / 4.0 * 3.0)
            End If

        End If
        '
        Return tvptfReturnPoint
    End Function

End Class
End Namespace
