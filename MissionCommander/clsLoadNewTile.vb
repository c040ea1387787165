' Builds a 4096-pixel square image around one grid cell of the theater map: the 2048-pixel texture
' tile holding the cell's center goes in the middle, and the facing halves or quarters of
' neighbouring tiles fill the 1024-pixel border where the cell's surrounding area crosses a tile
' edge. GetNewTileXY maps feet coordinates to a tile column and row, and GetSubTile steps to a
' neighbour, refreshes the cached JPG from the terrain DDS through fclsMain, and loads it at 2048
' pixels. The two hi-res loaders follow the same cache, refresh and resize pattern for the hi-res
' tile sets. All of these read shared state from fclsMain (CampaignTable(0), CampH, ProgramPath,
' terraindir). MinorPart and Build have to be set before LoadOldHiResTile, because they choose its
' source folder.
Imports System.Drawing.Imaging
Imports System.IO
Imports BMSUtils

Namespace MissionCommander
Public Class clsLoadNewTile

    Dim L As New CampLib
    Private m_MinorPart As Integer
    Private m_Build As Integer

    ''' <summary>
    ''' Numbers 1 to 9 match the Location argument of GetSubTile, reading the 3x3 block of tiles row
    ''' by row from the top left.
    ''' </summary>
    Enum TileLoc
        UpperLeft = 1
        UpperMiddle = 2
        UpperRight = 3
        Left = 4
        Center = 5
        Right = 6
        LowerLeft = 7
        LowerMiddle = 8
        LowerRight = 9
    End Enum

    ''' <summary>
    ''' Read only by LoadOldHiResTile, together with Build; with the default of 0 the older HiRes
    ''' folder is used.
    ''' </summary>
    Public Property MinorPart As Integer
        Get
            Return m_MinorPart
        End Get
        Set(value As Integer)
            m_MinorPart = value
        End Set
    End Property

    Public Property Build As Integer
        Get
            Return m_Build
        End Get
        Set(value As Integer)
            m_Build = value
        End Set
    End Property

    Public Function LoadNewTile(ByVal X As Integer, ByVal Y As Integer, ByVal Grid As Integer) As System.Drawing.Bitmap

        Dim TileBuffer As Integer = 2048
        Dim NewImageBuffer As Integer = TileBuffer * 2

        ' With a 2048 tile these come to 1024, 512, 256 and 1536. The 4096 canvas puts the center
        ' tile at 1024..3072 on both axes, which leaves a 1024-pixel border on each side.
        Dim BufferHalf As Integer = TileBuffer / 2
        Dim BufferQuat As Integer = TileBuffer / 4
        Dim BufferEighth As Integer = TileBuffer / 8
        Dim MinimapBuffer As Integer = BufferHalf + BufferQuat

        Dim TileImage As New Bitmap(NewImageBuffer, NewImageBuffer)

        ' X and Y are cell indices in km, and adding 0.5 moves to the cell's middle; for example X
        ' = 10 gives 10.5 km, converted to feet.
        Dim CtrX As Single = (X + 0.5F) * L.FEET_PER_KM
        Dim CtrY As Single = (Y + 0.5F) * L.FEET_PER_KM

        Dim LeftX As Single
        Dim RightX As Single
        Dim BotY As Single
        Dim TopY As Single
        Dim DstX As Integer
        Dim DstY As Integer

        Dim Tile As Integer
        Dim TileX As Integer
        Dim TileY As Integer

        ' A 2048 theater is split into 32 tiles per side and any other size into 16, so both 2048
        ' and 1024 theaters get 64 km tiles.
        Dim NumTilesWide As Integer = If(fclsMain.CampaignTable(0).TheaterSizeX = 2048, 32, 16)
        Dim TileFeetWide As Single

        Dim thickness As Single

        Dim TopUpper As Boolean
        Dim TopLower As Boolean
        Dim LeftUpper As Boolean
        Dim RightUpper As Boolean
        Dim BotLower As Boolean
        Dim BotUpper As Boolean
        Dim LeftLower As Boolean
        Dim RightLower As Boolean

        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(TileImage)
        g.Clear(Color.White)

        ' Placeholder so that a blank 2048 bitmap is still drawn when GetSubTile throws; it is
        ' transparent, so the white background shows through.
        Dim TileCenter As Bitmap = New Bitmap(TileBuffer, TileBuffer)

        Try
            ' The placeholder is disposed only after GetSubTile succeeds and replaces it.
            Dim BlankTile As Bitmap = TileCenter
            TileCenter = GetSubTile(CtrX, CtrY, 5)
            BlankTile.Dispose()
        Catch ex As Exception
            GetNewTileXY(CtrX, CtrY, TileX, TileY)
            TileX += 1
            Tile = TileY * NumTilesWide + TileX
            MessageBox.Show("Failed to load Center Tile: " & Tile)
        End Try

        ' Location 5 never steps off the theater, so Nothing here means GetSubTile's own load
        ' failed and was swallowed.
        If TileCenter IsNot Nothing Then
            g.DrawImage(TileCenter, BufferHalf, BufferHalf, TileBuffer, TileBuffer)
            DisposeBitmap(TileCenter)
        End If

        'Find the Tile Numbers for this Grid & the dimensions.

        GetNewTileXY(CtrX, CtrY, TileX, TileY)

        ' These are the tile's edges in feet. Rows count downward from CampH, so row TileY's top
        ' edge is CampH minus TileY tile widths and its bottom edge is one tile width lower.
        TileFeetWide = CSng(fclsMain.CampaignTable(0).TheaterSizeX / NumTilesWide) * L.FEET_PER_KM
        LeftX = TileX * TileFeetWide
        RightX = LeftX + TileFeetWide
        TopY = fclsMain.CampH - TileY * TileFeetWide
        BotY = TopY - TileFeetWide

        ' Half of the Grid size in km, expressed in feet; Grid 20 gives a 10 km reach on each side
        ' of the cell's center.
        thickness = (Grid / 2) * L.KM_TO_FT

        ' Each flag requests one neighbour block below. For example, a center 2 km from the tile's
        ' left edge with a 10 km reach crosses that edge, so LeftLower is set and the left
        ' neighbour (location 4) fills the left strip.
        TopUpper = False
        TopLower = False
        LeftUpper = False
        RightUpper = False
        BotLower = False
        BotUpper = False
        LeftLower = False
        RightLower = False

        'If within half an island width and there is an adjacent tile, set a bool value.
        If (CtrX - thickness) < LeftX Then  '(outside) left of this tile.
            LeftLower = True
            If (CtrY - thickness) < BotY Then   '(inside) bottom of this tile.
                BotUpper = True
            End If
            If (CtrY + thickness) > TopY Then   '(inside) top of this tile.
                TopUpper = True
            End If
        End If

        If (CtrX + thickness) > RightX Then ' (outside) right of this tile.
            RightLower = True
            If (CtrY - thickness) < BotY Then   '(inside) bottom of this tile.
                BotUpper = True
            End If
            If (CtrY + thickness) > TopY Then    '(inside) top of this tile.
                RightUpper = True
            End If
        End If

        If (CtrY - thickness) < BotY Then  ' (outside) bottom of this tile.
            BotLower = True
            If (CtrX - thickness) < LeftX Then  '(inside) left of this tile.
                BotUpper = True
            End If
            If (CtrX + thickness) > RightX Then    '(inside) right of this tile.
                LeftUpper = True
            End If
        End If

        If (CtrY + thickness) > TopY Then    ' (outside) top of this tile.
            TopLower = True
            If (CtrX - thickness) < LeftX Then  '(inside) left of this tile.
                TopUpper = True
            End If
            If (CtrX + thickness) > RightX Then    '(inside) right of this tile.
                RightUpper = True
            End If
        End If

        ' The cropped copies use 32-bit premultiplied ARGB.
        Dim pix As PixelFormat = PixelFormat.Format32bppPArgb

        Dim cropRect As New Rectangle(BufferQuat, 0, BufferQuat, BufferQuat)
        Dim TeMinimap As Bitmap = New Bitmap(BufferQuat, BufferQuat)

        DstX = 0
        DstY = 0

        ' Location 1 contributes its bottom-right quarter, the corner touching the center tile,
        ' drawn into the canvas's top-left 1024 square.
        If TopUpper Then
            Try
                TileCenter = GetSubTile(CtrX, CtrY, 1)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(BufferHalf, BufferHalf, BufferHalf, BufferHalf)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, BufferHalf, BufferHalf)
                End If
                ' DisposeBitmap also clears the variable, so the final cleanup will not dispose
                ' these bitmaps again.
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Upper Left Tile: " & Tile)
            End Try
        End If

        ' Location 2 contributes its bottom half, 2048x1024, drawn into the top strip beside the
        ' corners.
        If TopLower Then
            Try
                DstX = BufferHalf
                TileCenter = GetSubTile(CtrX, CtrY, 2)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(0, BufferHalf, TileBuffer, BufferHalf)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, TileBuffer, BufferHalf)
                End If
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Upper Center Tile: " & Tile)
            End Try
        End If

        ' Location 3 contributes its bottom-left quarter, drawn into the top-right corner at x
        ' 3072.
        If RightUpper Then
            Try
                DstX = TileBuffer + BufferHalf
                TileCenter = GetSubTile(CtrX, CtrY, 3)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(0, BufferHalf, BufferHalf, BufferHalf)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, BufferHalf, BufferHalf)
                End If
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Upper Right Tile: " & Tile)
            End Try
        End If

        ' The middle band starts at y 1024 and is 2048 pixels tall.
        DstY = BufferHalf

        ' Location 4 contributes its right half, the side facing the center, drawn into the left
        ' strip.
        If LeftLower Then
            Try
                DstX = 0
                TileCenter = GetSubTile(CtrX, CtrY, 4)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(BufferHalf, 0, BufferHalf, TileBuffer)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, BufferHalf, TileBuffer)
                End If
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Left Tile: " & Tile)
            End Try
        End If

        ' Location 6 contributes its left half, drawn into the right strip at x 3072.
        If RightLower Then
            Try
                DstX = TileBuffer + BufferHalf
                TileCenter = GetSubTile(CtrX, CtrY, 6)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(0, 0, BufferHalf, TileBuffer)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, BufferHalf, TileBuffer)
                End If
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Right Tile: " & Tile)
            End Try
        End If

        ' The bottom band starts at y 3072.
        DstY = TileBuffer + BufferHalf

        ' Location 7 contributes its top-right quarter, drawn into the bottom-left corner.
        If BotUpper Then
            Try
                DstX = 0
                TileCenter = GetSubTile(CtrX, CtrY, 7)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(BufferHalf, 0, BufferHalf, BufferHalf)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, BufferHalf, BufferHalf)
                End If
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Lower Left Tile: " & Tile)
            End Try
        End If

        ' Location 8 contributes its top half, drawn into the bottom strip.
        If BotLower Then
            Try
                DstX = BufferHalf
                TileCenter = GetSubTile(CtrX, CtrY, 8)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(0, 0, TileBuffer, BufferHalf)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, TileBuffer, BufferHalf)
                End If
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Lower Center Tile: " & Tile)
            End Try
        End If

        ' Location 9 contributes its top-left quarter, drawn into the bottom-right corner.
        If LeftUpper Then
            Try
                DstX = TileBuffer + BufferHalf
                TileCenter = GetSubTile(CtrX, CtrY, 9)
                If TileCenter IsNot Nothing Then
                    cropRect = New Rectangle(0, 0, BufferHalf, BufferHalf)
                    TeMinimap = TileCenter.Clone(cropRect, pix)
                    g.DrawImage(TeMinimap, DstX, DstY, BufferHalf, BufferHalf)
                End If
                DisposeBitmap(TileCenter)
                DisposeBitmap(TeMinimap)
            Catch ex As Exception
                GetNewTileXY(CtrX, CtrY, TileX, TileY)
                TileX += 1
                Tile = TileY * NumTilesWide + TileX
                MessageBox.Show("Failed to load Lower Right Tile: " & Tile)
            End Try
        End If

        ' This catches any bitmap left undisposed, such as one loaded just before an exception
        ' skipped the DisposeBitmap calls.
        If TeMinimap IsNot Nothing Then
            TeMinimap.Dispose()
        End If
        If TileCenter IsNot Nothing Then
            TileCenter.Dispose()
        End If

        g.Dispose()
        ' Reclaims any memory still held after the 2048 bitmaps above.
        GC.Collect()
        Return TileImage

    End Function

    ''' <summary>
    ''' Disposes the bitmap, if any, and clears the reference.
    ''' </summary>
    Private Sub DisposeBitmap(ByRef bmp As Bitmap)
        If bmp IsNot Nothing Then bmp.Dispose()
        ' The parameter is ByRef, so the caller's variable becomes Nothing and its later IsNot
        ' Nothing checks skip it.
        bmp = Nothing
    End Sub

    ''' <summary>
    ''' Returns the tile number for a position in feet, using a 1-based column and a 0-based row.
    ''' For example, column index 3 and row 2 on a 16-wide theater give 2*16+4 = 36, and any
    ''' exception gives -1.
    ''' </summary>
    Public Function GetNewSatTile(feetX As Single, feetY As Single) As Integer

        Dim Tile As Integer = -1
        Dim TileX As Integer
        Dim TileY As Integer

        Dim NumTilesWide As Integer = 16
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then NumTilesWide = 32

        Try
            GetNewTileXY(feetX, feetY, TileX, TileY)
            TileX += 1
            Tile = TileY * NumTilesWide + TileX
        Catch ex As Exception
            Tile = -1
        End Try

        Return Tile
    End Function

    ''' <summary>
    ''' Converts feet to a 0-based tile column and row. The row is counted from the top edge, so
    ''' feetY is subtracted from CampH.
    ''' </summary>
    Public Sub GetNewTileXY(feetX As Single, feetY As Single, ByRef TileX As Integer, ByRef TileY As Integer)

        Dim NumTilesWide As Integer = 16
        If fclsMain.CampaignTable(0).TheaterSizeX = 2048 Then NumTilesWide = 32
        Dim TileFeetWide As Single = CSng(fclsMain.CampaignTable(0).TheaterSizeX / NumTilesWide) * L.FEET_PER_KM

        ' A zero theater size would divide by zero, so the ByRef outputs are left as the caller
        ' passed them.
        If TileFeetWide = 0 Then Exit Sub
        TileX = Math.Floor(feetX / TileFeetWide)
        TileY = Math.Floor((fclsMain.CampH - feetY) / TileFeetWide)

    End Sub

    ''' <summary>
    ''' Loads the 2048-pixel texture for the center tile or one of its eight neighbours (Location 1
    ''' to 9). It returns Nothing for a neighbour off the theater, and a blank bitmap when no cached
    ''' JPG exists.
    ''' </summary>
    Private Function GetSubTile(feetX As Single, feetY As Single, Location As Integer) As Bitmap

        Dim subTile As Bitmap = Nothing
        Dim TargetName As String
        Dim TargetNameHiRes As String
        Dim StealTexName As String
        Dim failedCopy As String
        Dim TileX As Integer
        Dim TileY As Integer
        Dim NumTilesWide As Integer = If(fclsMain.CampaignTable(0).TheaterSizeX = 2048, 32, 16)
        Dim leftEdge As Boolean = False
        Dim topEdge As Boolean = False
        Dim TexDate As Date
        Dim StealTexDate As Date

        Dim TexSize As Integer = 2048

        GetNewTileXY(feetX, feetY, TileX, TileY)

        ' The column becomes 1-based while the row stays 0-based, so the tile number is
        ' row*wide+column; the top-left tile is 1.
        TileX += 1

        ' Each location moves at most one tile on each axis. Columns stop at 1 and NumTilesWide,
        ' and rows stop at 0 and NumTilesWide-1; at a stop the code sets leftEdge (for either
        ' side) or topEdge (for either end) instead of moving.
        If Location = 1 Then
            If TileX <> 1 Then
                TileX -= 1
            Else
                leftEdge = True
            End If
            If TileY <> 0 Then
                TileY -= 1
            Else
                topEdge = True
            End If
        ElseIf Location = 2 Then
            If TileY <> 0 Then
                TileY -= 1
            Else
                topEdge = True
            End If
        ElseIf Location = 3 Then
            If TileX <> NumTilesWide Then
                TileX += 1
            Else
                leftEdge = True
            End If
            If TileY <> 0 Then
                TileY -= 1
            Else
                topEdge = True
            End If
        ElseIf Location = 4 Then
            If TileX <> 1 Then
                TileX -= 1
            Else
                leftEdge = True
            End If
        ElseIf Location = 5 Then
            'Do nothing - same tile.
        ElseIf Location = 6 Then
            If TileX <> NumTilesWide Then
                TileX += 1
            Else
                leftEdge = True
            End If
        ElseIf Location = 7 Then
            If TileX <> 1 Then
                TileX -= 1
            Else
                leftEdge = True
            End If
            If TileY <> NumTilesWide - 1 Then
                TileY += 1
            Else
                topEdge = True
            End If
        ElseIf Location = 8 Then
            If TileY <> NumTilesWide - 1 Then
                TileY += 1
            Else
                topEdge = True
            End If
        ElseIf Location = 9 Then
            If TileX <> NumTilesWide Then
                TileX += 1
            Else
                leftEdge = True
            End If
            If TileY <> NumTilesWide - 1 Then
                TileY += 1
            Else
                topEdge = True
            End If
        End If

        ' Either flag means the neighbour is off the theater, so subTile stays Nothing and the
        ' caller draws nothing for it.
        If leftEdge = False And topEdge = False Then

            ' The integer is concatenated into a file name; for example row 2, column 5 on a
            ' 16-wide theater gives "37".
            TargetName = TileY * NumTilesWide + TileX
            TargetNameHiRes = fclsMain.ProgramPath & "\TexturesNew\" & fclsMain.CampaignTable(0).TheaterName & "\" & TargetName & ".jpg"
            StealTexName = fclsMain.terraindir & "NewTerrain\Photoreal\4K\" & TargetName & ".dds"

            ' With no cached JPG, the DDS is looked for under Photoreal\4K and then under
            ' GroundTypes\Photoreal\4K. GetDDSTextureAndScale is called, followed by a half-second
            ' pause, before the JPG is checked for again.
            If Not File.Exists(TargetNameHiRes) Then
                StealTexName = fclsMain.terraindir & "NewTerrain\Photoreal\4K\" & TargetName & ".dds"

                If Not File.Exists(StealTexName) Then
                    StealTexName = fclsMain.terraindir & "NewTerrain\GroundTypes\Photoreal\4K\" & TargetName & ".dds"
                End If

                If File.Exists(StealTexName) Then
                    fclsMain.GetDDSTextureAndScale(StealTexName, TexSize)
                    Threading.Thread.Sleep(500)
                    TexDate = Date.Now
                End If
            End If

            ' If the JPG already existed at the start, only the Photoreal\4K path is checked. When
            ' that DDS is absent, StealTexDate keeps its default minimum value, so the comparison
            ' below cannot trigger a refresh.
            If File.Exists(StealTexName) Then
                StealTexDate = File.GetLastWriteTime(StealTexName)
            End If

            ' A DDS newer than the cached JPG causes the conversion to run again.
            If File.Exists(TargetNameHiRes) Then
                TexDate = File.GetLastWriteTime(TargetNameHiRes)
                If Date.Compare(StealTexDate, TexDate) > 0 Then
                    If File.Exists(StealTexName) Then
                        fclsMain.GetDDSTextureAndScale(StealTexName, TexSize)
                        Threading.Thread.Sleep(500)
                    End If
                End If
            End If

            If File.Exists(TargetNameHiRes) Then

                Try
                    ' Loading from a path keeps the file open, which is why the source is disposed
                    ' before the file is replaced.
                    subTile = New Bitmap(TargetNameHiRes)

                    If subTile.Width <> TexSize Then 'Change tile size to match.

                        Dim NewSize As System.Drawing.Size

                        NewSize.Width = TexSize
                        NewSize.Height = TexSize

                        Dim srcTile As Bitmap = subTile
                        subTile = fclsMain.ResizeImage(subTile, NewSize, True)
                        srcTile.Dispose()

                        Dim NewFileName As String
                        NewFileName = TargetNameHiRes & ".temp"

                        ' The resized image is saved under a temporary name first, so the original
                        ' JPG is deleted only after the new one has been written.
                        subTile.Save(NewFileName, ImageFormat.Jpeg)

                        File.Delete(TargetNameHiRes)

                        File.Move(NewFileName, TargetNameHiRes)

                    End If

                Catch ex As Exception

                End Try
            Else

                ' With no cached JPG, a blank tile of the expected size is returned.
                subTile = New Bitmap(TexSize, TexSize)

            End If

        End If

        Dim SubSize As System.Drawing.Size

        ' Any bitmap that is still not 2048 wide, for example because an exception cut the resize
        ' above short, is scaled here before it is returned.
        If subTile IsNot Nothing AndAlso subTile.Width <> TexSize Then
            'Change tile size to match.

            Dim FixBMP As Bitmap

            SubSize.Width = TexSize
            SubSize.Height = TexSize

            FixBMP = fclsMain.ResizeImage(subTile, SubSize, True)
            subTile = FixBMP

        End If

        ' This removes a temporary file left behind when the save-and-swap above did not finish.
        failedCopy = TargetNameHiRes & ".temp"

        If File.Exists(failedCopy) Then
            File.Delete(failedCopy)
        End If

        Return subTile
    End Function

    ''' <summary>
    ''' Loads hi-res tile number Nr through the same steps: convert the DDS when the JPG is missing
    ''' or older, then load and resize to 2048. It returns a blank 2048 bitmap when no JPG exists,
    ''' and Nothing if loading throws.
    ''' </summary>
    Public Function LoadOldHiResTile(Nr As Integer) As System.Drawing.Bitmap

        Dim barebonesTile As Bitmap = Nothing
        Dim TargetNameHiRes As String
        Dim StealTexNameHiRes As String

        Dim TexSize As Integer = 2048

        TargetNameHiRes = fclsMain.ProgramPath & "\TexturesNew\" & fclsMain.CampaignTable(0).TheaterName & "\HiRes\" & Nr & ".jpg"

        ' Both conditions must hold for the Hires\Day folder; for example MinorPart 38 with Build
        ' 20000 still uses the HiRes folder.
        If m_MinorPart >= 37 And m_Build >= 24465 Then
            StealTexNameHiRes = fclsMain.terraindir & "NewTerrain\Photoreal\Hires\Day\" & Nr & ".dds"
        Else
            StealTexNameHiRes = fclsMain.terraindir & "NewTerrain\Photoreal\HiRes\" & Nr & ".dds"
        End If

        Dim TexDate1 As Date

        If Not File.Exists(TargetNameHiRes) Then
            If File.Exists(StealTexNameHiRes) Then
                fclsMain.GetDDSHiResTexture(StealTexNameHiRes, TexSize)
                Threading.Thread.Sleep(500)
                TexDate1 = Date.Now
            End If
        End If

        Dim TexDate2 As Date

        If File.Exists(StealTexNameHiRes) Then
            TexDate2 = File.GetLastWriteTime(StealTexNameHiRes)
        End If

        If File.Exists(TargetNameHiRes) Then
            TexDate1 = File.GetLastWriteTime(TargetNameHiRes)
            If Date.Compare(TexDate2, TexDate1) > 0 Then
                If File.Exists(StealTexNameHiRes) Then
                    fclsMain.GetDDSHiResTexture(StealTexNameHiRes, TexSize)
                    Threading.Thread.Sleep(500)
                End If
            End If
        End If

        Dim NewSize As System.Drawing.Size

        If File.Exists(TargetNameHiRes) Then

            Try
                Dim barebonesBmp As New Bitmap(TargetNameHiRes)
                barebonesTile = DirectCast(barebonesBmp.Clone(), Bitmap)    'clone prevents a GDI+ error that can happen otherwise.

                If barebonesTile.Width <> TexSize Then 'Change tile size to match.
                    NewSize.Width = TexSize
                    NewSize.Height = TexSize

                    Dim barebonesClone As Bitmap = barebonesTile
                    barebonesTile = fclsMain.ResizeImage(barebonesTile, NewSize, True)
                    barebonesClone.Dispose()
                    ' The file-backed bitmap is disposed before saving to the same path, so the
                    ' file is not still open when it is overwritten.
                    barebonesBmp.Dispose()
                    barebonesTile.Save(TargetNameHiRes, ImageFormat.Jpeg)
                End If

                barebonesBmp.Dispose()

            Catch ex As Exception

            End Try

        Else
            barebonesTile = New Bitmap(TexSize, TexSize)
        End If

        Return barebonesTile
    End Function

    ''' <summary>
    ''' Works like LoadOldHiResTile but names tiles by row and column and always reads from the
    ''' Hires\Day folder.
    ''' </summary>
    Public Function LoadNewHiResTile(Row As Integer, Col As Integer) As System.Drawing.Bitmap

        Dim bareNewHiresTile As Bitmap = Nothing
        Dim TargetNameHiRes As String
        Dim text As String

        Dim TexSize As Integer = 2048
        ' Row 3, Col 7 gives "R3_C7", used for both the JPG and DDS names.
        text = "R" & Row & "_C" & Col
        TargetNameHiRes = fclsMain.ProgramPath & "\TexturesNew\" & fclsMain.CampaignTable(0).TheaterName & "\HiRes\" & text & ".jpg"

        Dim StealTexNameHiRes As String = fclsMain.terraindir & "NewTerrain\Photoreal\Hires\Day\" & text & ".dds"

        Dim TexDate1 As Date

        If Not File.Exists(TargetNameHiRes) Then
            If File.Exists(StealTexNameHiRes) Then
                fclsMain.GetDDSHiResTexture(StealTexNameHiRes, TexSize)
                Threading.Thread.Sleep(500)
                TexDate1 = Date.Now
            End If
        End If

        Dim TexDate2 As Date

        If File.Exists(StealTexNameHiRes) Then
            TexDate2 = File.GetLastWriteTime(StealTexNameHiRes)
        End If

        If File.Exists(TargetNameHiRes) Then
            TexDate1 = File.GetLastWriteTime(TargetNameHiRes)
            If Date.Compare(TexDate2, TexDate1) > 0 Then
                If File.Exists(StealTexNameHiRes) Then
                    fclsMain.GetDDSHiResTexture(StealTexNameHiRes, TexSize)
                    Threading.Thread.Sleep(500)
                End If
            End If
        End If

        Dim NewSize As System.Drawing.Size

        If File.Exists(TargetNameHiRes) Then

            Try
                Dim bareNewHiresBmp As New Bitmap(TargetNameHiRes)
                bareNewHiresTile = DirectCast(bareNewHiresBmp.Clone(), Bitmap)    'clone prevents a GDI+ error that can happen otherwise.

                If bareNewHiresTile.Width <> TexSize Then 'Change tile size to match.
                    NewSize.Width = TexSize
                    NewSize.Height = TexSize

                    Dim bareNewHiresClone As Bitmap = bareNewHiresTile
                    bareNewHiresTile = fclsMain.ResizeImage(bareNewHiresTile, NewSize, True)
                    bareNewHiresClone.Dispose()
                    bareNewHiresBmp.Dispose()
                    bareNewHiresTile.Save(TargetNameHiRes, ImageFormat.Jpeg)
                End If

                bareNewHiresBmp.Dispose()

            Catch ex As Exception

            End Try

        Else
            ' Unlike LoadOldHiResTile, a missing JPG gives Nothing rather than a blank bitmap, so
            ' callers have to check for it.
            bareNewHiresTile = Nothing
        End If

        Return bareNewHiresTile

    End Function

End Class
End Namespace
