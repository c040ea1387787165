' Renders the objective's features as scaled, rotated rectangles onto a transparent square bitmap
' of SetMapSize pixels, then shifts and rotates the whole image by a heading. DrawFeatures and
' DrawFeatures_Old both walk the objective's contiguous feature range and filter features by VU
' type against the blnAllFeatures, blnLightFeatures and blnSmallFeatures flags. For each feature
' that passes, they ask CreateHitbox for a bounding rectangle built around the origin, then place
' it with a matrix. Both rely on form state that must already be loaded: m_ObjNr, the class,
' objective, feature and header tables, ScaleFact, SetMapSize and the m_X/m_Y and ObjX/ObjY
' positions. ResizeImage scales a finished image to a target size.
Imports System.Drawing.Drawing2D
Imports BMSUtils
Imports BMSUtils.F4Structs

Namespace MissionCommander
Partial Public Class fclsTerrainElevation
    Inherits System.Windows.Forms.Form


#Region "Enums & Structures"

#End Region 'Enums & Structures

#Region "Constants"

#End Region 'Constants

#Region "Variables"

    ' Classlevel Variables

    ' F4 Defined Arrays

#End Region 'Variables

#Region "Properties"

#End Region 'Properties

#Region "Form Variables"

#End Region 'Form Variables

#Region "Form Methods"


#End Region 'Form Methods

#Region "Methods"

    ''' <summary>
    ''' Returns a new SetMapSize square bitmap that the caller must dispose. It draws every feature
    ''' relative to the map centre, then, unless the offset and Hed are all zero, copies the image
    ''' onto a second bitmap that is shifted by the objective's in-cell offset and rotated by Hed
    ''' degrees.
    ''' </summary>
    Private Function DrawFeatures(ByVal RemainFeetX As Single, ByVal RemainFeetY As Single, ByVal Hed As Single) As Bitmap
        Dim FeatureID As Integer
        Dim cellColor As Color = Color.White
        Dim borderColor As Color = Color.Black
        Dim borderPen As New Pen(borderColor, 1)
        Dim RedByte, GreenByte, BlueByte As Byte
        Dim FeatureIdx As Integer
        Dim FeatureClass As Integer
        Dim FeatureCount As Integer
        Dim TileFeatureType As Integer
        Dim TileFeatureVisType As Integer
        Dim SetObjectSize As Integer = SetMapSize
        Dim FeaturePosX, FeaturePosY, FeatureFacing As Single
        Dim FeaturePos As Point
        Dim FeatureColor As String
        Dim RedStr, GreenStr, BlueStr As String
        Dim FirstDivPos As Integer
        Dim SecondDivPos As Integer

        Dim TerrainPicture As New Bitmap(SetObjectSize, SetObjectSize)
        Dim TerrainGraphic As Graphics = Graphics.FromImage(TerrainPicture)
        TerrainGraphic.Clear(Color.Transparent)

        'Set FeatureData
        FeatureCount = m_ClassTableEntries(m_ObjectiveTable(m_ObjNr).entityType - ENTITY_TYPE_OFFSET).dataType
        Dim ObjPosX As Single = CSng(m_ObjectiveTable(m_ObjNr).simPostion.x)
        Dim ObjPosY As Single = CSng(m_ObjectiveTable(m_ObjNr).simPostion.y)

        GC.Collect()

        ' The objective's class entry dataType selects an m_ObjectDataEntries record; its
        ' FirstFeature and Features fields give a contiguous run of rows in
        ' m_FeatureEntryDataTable, which the loop walks in order.
        For j = 0 To m_ObjectDataEntries(FeatureCount).Features - 1
            FeatureID = m_ObjectDataEntries(FeatureCount).FirstFeature + j
            FeatureIdx = m_FeatureEntryDataTable(FeatureID).Index

            ' A class index that is negative or past the end of m_ClassTableEntries skips the
            ' feature without drawing anything.
            If FeatureIdx >= 0 And FeatureIdx < m_ClassTableEntries.Length Then
                FeatureClass = m_ClassTableEntries(FeatureIdx).dataType
                TileFeatureType = m_ClassTableEntries(FeatureIdx).vuClassData.classInfo_(VU_TYPE)
                TileFeatureVisType = m_ClassTableEntries(FeatureIdx).visType(0)

                ' Each cleared flag hides its VU types. Type 30 needs blnAllFeatures, types 46 and
                ' 47 need blnLightFeatures, and types 36 and 49 need blnSmallFeatures.
                If Not blnAllFeatures Then
                    If TileFeatureType = 30 Then Continue For
                End If

                If Not blnLightFeatures Then
                    If TileFeatureType = 46 OrElse TileFeatureType = 47 Then Continue For
                End If

                If Not blnSmallFeatures Then
                    'Borderpoint, Highpoint
                    If TileFeatureType = 36 OrElse TileFeatureType = 49 Then Continue For
                End If

                FeaturePosX = m_FeatureEntryDataTable(FeatureID).Offset.x
                FeaturePosY = m_FeatureEntryDataTable(FeatureID).Offset.y

                ' Converts the feet offset to pixels around the image centre and flips Y because
                ' bitmap rows grow downward. For example, with offset (100, 200), ScaleFact 2 and
                ' SetMapSize 400, the result is (50+200, 400-(100+200)) = (250, 100).
                FeaturePosX = FeaturePosX / ScaleFact
                FeaturePosY = FeaturePosY / ScaleFact

                ' Beginne in der oberen linken Ecke
                FeaturePosX = FeaturePosX + CSng(SetMapSize / 2)
                FeaturePosY = FeaturePosY + CSng(SetMapSize / 2)

                FeaturePosY = SetMapSize - FeaturePosY

                ' CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
                FeaturePos.X = CInt(FeaturePosX)
                FeaturePos.Y = CInt(FeaturePosY)

                FeatureFacing = m_FeatureEntryDataTable(FeatureID).Facing
                ' FeatureColor is declared here without a value and is only ever set to this
                ' default, so the parse below yields white unless it throws.
                If FeatureColor = vbNullString Then FeatureColor = "255,255,255"

                Try
                    'RGB Farben suchen
                    FirstDivPos = FeatureColor.IndexOf(",")
                    SecondDivPos = FeatureColor.IndexOf(",", FirstDivPos + 1)

                    'Bruchteuile abfragen
                    RedStr = Mid(FeatureColor, 1, FirstDivPos)
                    GreenStr = Mid(FeatureColor, FirstDivPos + 2, SecondDivPos - FirstDivPos - 1)
                    BlueStr = Mid(FeatureColor, SecondDivPos + 2, FeatureColor.Length)
                    RedByte = RedStr
                    GreenByte = GreenStr
                    BlueByte = BlueStr

                Catch ex As Exception

                    ' Any failure to find the commas or to convert a part to Byte, such as a value
                    ' above 255, falls back to white.
                    RedByte = 255
                    GreenByte = 255
                    BlueByte = 255

                End Try

                cellColor = Color.FromArgb(RedByte, GreenByte, BlueByte)
                Dim FeatureBrush As New SolidBrush(cellColor)
                ' CreateHitbox returns corners relative to the origin. Translate uses the default
                ' Prepend order, so the path is first moved to FeaturePos and then rotated by the
                ' feature's Facing about that same point.
                Dim FeaturePath As GraphicsPath = CreateHitbox(FeaturePos, TileFeatureVisType)
                Dim Featurematrix As New System.Drawing.Drawing2D.Matrix

                Featurematrix.RotateAt(FeatureFacing, FeaturePos, Drawing2D.MatrixOrder.Append)
                Featurematrix.Translate(FeaturePos.X, FeaturePos.Y)

                FeaturePath.Transform(Featurematrix)

                ' Type 30 features, which reach this point only when blnAllFeatures is set, get an
                ' outline and no fill.
                If TileFeatureType <> 30 Then TerrainGraphic.FillPath(FeatureBrush, FeaturePath)
                TerrainGraphic.DrawPath(borderPen, FeaturePath)
                FeatureBrush.Dispose()

                Featurematrix.Dispose()
                FeaturePath.Dispose()

            End If

        Next

        TerrainGraphic.Dispose()
        borderPen.Dispose()

        GC.Collect()

        ' ItemField trägt Pos des Feldes
        Dim PosX As Integer = CInt((ObjX - Math.Floor(ObjX)) * P.FEET_PER_KM) 'Position vom Startpunkt mittig pro Zelle
        Dim PosY As Integer = CInt((ObjY - Math.Floor(ObjY)) * P.FEET_PER_KM) 'Siehe oben

        ' StartX is the objective's fractional km position within its cell, in feet, minus the
        ' whole-km distance from the objective's cell to the rounded m_X. For example, ObjX 10.25
        ' and m_X 10.4 give 0.25 × FEET_PER_KM, while m_X 11.6 gives (0.25 − 2) × FEET_PER_KM.
        Dim StartX As Single = CSng((Math.Round(m_X) - Math.Floor(ObjX)) * P.FEET_PER_KM)
        Dim StartY As Single = CSng((Math.Round(m_Y) - Math.Floor(ObjY)) * P.FEET_PER_KM)

        ' After negation and adding PosX, a zero result means the objective already sits at the
        ' view's reference point on that axis.
        StartX *= -1
        StartY *= -1
        StartX += PosX
        StartY += PosY
        Dim RemainCellX As Integer
        Dim RemainCellY As Integer

        ' Converts the feet shift into whole pixels at the current ScaleFact.
        If StartX = 0 Then
            RemainCellX = 0
        Else
            RemainCellX = CInt(StartX / ScaleFact)
        End If

        If StartY = 0 Then
            RemainCellY = 0
        Else
            RemainCellY = CInt(StartY / ScaleFact)
        End If


        ' With no shift and no heading, the first bitmap is returned as is, so the caller receives
        ' it instead of a copy.
        If StartX = 0 And StartY = 0 And Hed = 0 Then
            'No Changes
            GC.Collect()
            Return TerrainPicture
        End If


        'Create New Picture
        Dim newheight As Integer = SetMapSize
        Dim newwidth As Integer = SetMapSize

        ' the new graphics surface
        If StartX = 0 And StartY = 0 Then
            ' This recomputes the same pixel shifts as above, because the StartX/StartY values
            ' have not changed since then.
            RemainCellX = 0
            RemainCellY = 0
        Else
            RemainCellX = CInt(StartX / ScaleFact)
            RemainCellY = CInt(StartY / ScaleFact)
        End If


        Dim newBmp As New Bitmap(SetMapSize, SetMapSize)
        ' Choose the new drawing space
        Dim newgraph As Graphics = Graphics.FromImage(newBmp)
        Dim NewRotation As New System.Drawing.Drawing2D.Matrix
        ' The rotation pivot is the image centre moved by the pixel shift. Y is subtracted because
        ' image Y runs opposite to the map's Y.
        Dim RotCenterX As Integer = CInt(Math.Round(SetMapSize / 2))
        Dim RotCenterY As Integer = CInt(Math.Round(SetMapSize / 2))
        RotCenterX += RemainCellX
        RotCenterY -= RemainCellY

        Dim InvRotPoint As New Point(RotCenterX, RotCenterY)

        ' Copy the original image tothe new image with a translation and a rotation.
        newgraph.Clear(Color.Transparent)
        ' Translate is prepended, so each source pixel is shifted by (RemainCellX, −RemainCellY)
        ' first and then rotated by Hed about the shifted centre.
        NewRotation.RotateAt(Hed, InvRotPoint, Drawing2D.MatrixOrder.Append)
        NewRotation.Translate(RemainCellX, RemainCellY * -1)
        newgraph.Transform = NewRotation
        newgraph.DrawImage(TerrainPicture, New Point)

        ' Only newBmp survives. The intermediate bitmap is disposed once it has been drawn.
        TerrainPicture.Dispose()
        NewRotation.Dispose()
        newgraph.Dispose()
        GC.Collect()

        Return newBmp

    End Function
    ''' <summary>
    ''' Follows the same draw-then-rotate flow as DrawFeatures. Here each feature is also offset by
    ''' a whole-km cell difference and by RemainFeetX/RemainFeetY before scaling, and the final copy
    ''' is rotated about the shifted centre without being translated.
    ''' </summary>
    Private Function DrawFeatures_Old(ByVal RemainFeetX As Single, ByVal RemainFeetY As Single, ByVal Hed As Single) As Bitmap
        Dim FeatureID As Integer
        Dim cellColor As Color = Color.White
        Dim borderColor As Color = Color.Black
        Dim borderPen As New Pen(borderColor, 1)
        Dim RedByte, GreenByte, BlueByte As Byte
        Dim FeatureIdx As Integer
        Dim FeatureX As Integer = Nothing
        Dim FeatureY As Integer = Nothing
        Dim FeatureClass As Integer
        Dim FeatureCount As Integer
        Dim TileFeatureType As Integer
        Dim TileFeatureVisType As Integer
        Dim SetObjectSize As Integer = SetMapSize
        Dim FeaturePosX, FeaturePosY, FeatureFacing As Single
        Dim FeaturePos As Point
        Dim FeatureColor As String
        Dim RedStr, GreenStr, BlueStr As String
        Dim FirstDivPos As Integer
        Dim SecondDivPos As Integer

        Dim TerrainPicture As New Bitmap(SetObjectSize, SetObjectSize)
        Dim TerrainGraphic As Graphics = Graphics.FromImage(TerrainPicture)
        TerrainGraphic.Clear(Color.Transparent)

        'Set FeatureData
        FeatureCount = m_ClassTableEntries(m_ObjectiveTable(m_ObjNr).entityType - ENTITY_TYPE_OFFSET).dataType

        ' Runs only when the main form's g_bEnableNewTerrain is set. Otherwise FeatureX and
        ' FeatureY stay 0, so features are offset only by RemainFeet.
        If My.Forms.fclsMain.g_bEnableNewTerrain Then ' New Tile Handling / Viewer
            ' Get new tile coordinates
            Dim newTile As New clsLoadNewTile
            With newTile
                .MinorPart = m_MinorPart
                .Build = m_Build
            End With
            ' Splits the theatre into 16 tiles per side, or 32 when TheaterSizeX is 2048, with
            ' 2048 samples per tile. A 1024 km theatre therefore gets (1024 × FEET_PER_KM \ 16) /
            ' 2048 feet per sample.
            Dim newLatLon As Integer = 2048
            Dim newTiles As Integer = 16
            'Check if large campaign
            If (My.Forms.fclsMain.CampaignTable(0).TheaterSizeX = 2048) Then newTiles = 32
            Dim newRes As Double = ((My.Forms.fclsMain.CampaignTable(0).TheaterSizeX * P.FEET_PER_KM) \ newTiles) / newLatLon
            ' Adding 0.5 targets the centre of the km cell that contains m_X/m_Y, not its corner.
            Dim newFeetX As Double = (Math.Floor(m_X) + 0.5) * P.FEET_PER_KM   'Position in Feet for NewTile
            Dim newFeetY As Double = (Math.Floor(m_Y) + 0.5) * P.FEET_PER_KM   'Position in Feet for NewTile

            Dim tileX As Integer = Nothing
            Dim tileY As Integer = Nothing

            newTile.GetNewTileXY(newFeetX, newFeetY, tileX, tileY)

            ' Whole-km difference between the objective's cell and m_X/m_Y. The objective position
            ' is in feet, so it is divided by FEET_PER_KM and floored first.
            FeatureX = CInt(Math.Floor(m_ObjectiveTable(m_ObjNr).simPostion.x / P.FEET_PER_KM) - m_X)
            FeatureY = CInt(Math.Floor(m_ObjectiveTable(m_ObjNr).simPostion.y / P.FEET_PER_KM) - m_Y)

            GC.Collect()
        End If

        For j = 0 To m_ObjectDataEntries(FeatureCount).Features - 1
            FeatureID = m_ObjectDataEntries(FeatureCount).FirstFeature + j
            FeatureIdx = m_FeatureEntryDataTable(FeatureID).Index

            If FeatureIdx >= 0 And FeatureIdx < m_ClassTableEntries.Length Then
                FeatureClass = m_ClassTableEntries(FeatureIdx).dataType
                TileFeatureType = m_ClassTableEntries(FeatureIdx).vuClassData.classInfo_(VU_TYPE)
                TileFeatureVisType = m_ClassTableEntries(FeatureIdx).visType(0)

                ' These filters differ from DrawFeatures: type 47 is grouped with the small
                ' features here, not with the lights.
                If Not blnAllFeatures Then
                    If TileFeatureType = 30 Then Continue For
                End If

                If Not blnLightFeatures Then
                    If TileFeatureType = 46 Then Continue For
                End If

                If Not blnSmallFeatures Then
                    If TileFeatureType = 47 OrElse TileFeatureType = 36 OrElse TileFeatureType = 49 Then Continue For
                End If

                FeaturePosX = m_FeatureEntryDataTable(FeatureID).Offset.x
                FeaturePosY = m_FeatureEntryDataTable(FeatureID).Offset.y

                ' The cell difference and the caller's remaining feet are both added in feet
                ' before the pixel conversion that follows.
                FeaturePosX += CSng(FeatureX * P.FEET_PER_KM)
                FeaturePosY += CSng(FeatureY * P.FEET_PER_KM)

                FeaturePosX += RemainFeetX
                FeaturePosY += RemainFeetY

                FeaturePosX = FeaturePosX / ScaleFact
                FeaturePosY = FeaturePosY / ScaleFact

                ' Beginne in der oberen linken Ecke
                FeaturePosX = FeaturePosX + CSng(SetMapSize / 2)
                FeaturePosY = FeaturePosY + CSng(SetMapSize / 2)

                FeaturePosY = SetMapSize - FeaturePosY

                FeaturePos.X = CInt(FeaturePosX)
                FeaturePos.Y = CInt(FeaturePosY)

                FeatureFacing = m_FeatureEntryDataTable(FeatureID).Facing
                If FeatureColor = vbNullString Then FeatureColor = "255,255,255"

                Try
                    'RGB Farben suchen
                    FirstDivPos = FeatureColor.IndexOf(",")
                    SecondDivPos = FeatureColor.IndexOf(",", FirstDivPos + 1)

                    'Bruchteuile abfragen
                    RedStr = Mid(FeatureColor, 1, FirstDivPos)
                    GreenStr = Mid(FeatureColor, FirstDivPos + 2, SecondDivPos - FirstDivPos - 1)
                    BlueStr = Mid(FeatureColor, SecondDivPos + 2, FeatureColor.Length)
                    RedByte = RedStr
                    GreenByte = GreenStr
                    BlueByte = BlueStr

                Catch ex As Exception

                    RedByte = 255
                    GreenByte = 255
                    BlueByte = 255

                End Try

                cellColor = Color.FromArgb(RedByte, GreenByte, BlueByte)
                Dim FeatureBrush As New SolidBrush(cellColor)
                Dim FeaturePath As GraphicsPath = CreateHitbox(FeaturePos, TileFeatureVisType)
                Dim Featurematrix As New System.Drawing.Drawing2D.Matrix

                Featurematrix.RotateAt(FeatureFacing, FeaturePos, Drawing2D.MatrixOrder.Append)
                Featurematrix.Translate(FeaturePos.X, FeaturePos.Y)

                FeaturePath.Transform(Featurematrix)

                If TileFeatureType <> 30 Then TerrainGraphic.FillPath(FeatureBrush, FeaturePath)
                TerrainGraphic.DrawPath(borderPen, FeaturePath)

                Featurematrix.Dispose()
                FeaturePath.Dispose()

            End If

        Next

        TerrainGraphic.Dispose()

        GC.Collect()

        ' Removes the whole-km gap between the floored view cell and the objective cell from the
        ' caller's offset before it is turned into pixels.
        Dim StartX As Single = CSng((Math.Floor(m_X) - Math.Floor(ObjX)) * P.FEET_PER_KM)
        Dim StartY As Single = CSng((Math.Floor(m_Y) - Math.Floor(ObjY)) * P.FEET_PER_KM)
        RemainFeetX -= StartX
        RemainFeetY -= StartY
        Dim RemainCellX As Integer
        Dim RemainCellY As Integer

        If RemainFeetX = 0 Then
            RemainCellX = 0
        Else
            RemainCellX = CInt(RemainFeetX / ScaleFact)
        End If

        If RemainFeetY = 0 Then
            RemainCellY = 0
        Else
            RemainCellY = CInt(RemainFeetY / ScaleFact)
        End If

        ' Returns the unrotated bitmap when there is no residual offset and no heading.
        If RemainFeetX = 0 And RemainFeetY = 0 And Hed = 0 Then
            'No Changes
            GC.Collect()
            Return TerrainPicture
        End If


        'Create New Picture
        Dim newheight As Integer = SetMapSize
        Dim newwidth As Integer = SetMapSize

        ' the new graphics surface
        If RemainFeetX = 0 And RemainFeetY = 0 Then
            RemainCellX = 0
            RemainCellY = 0
        Else
            RemainCellX = CInt(RemainFeetX / ScaleFact)
            RemainCellY = CInt(RemainFeetY / ScaleFact)
        End If


        Dim newBmp As New Bitmap(SetMapSize, SetMapSize)
        ' Choose the new drawing space
        Dim newgraph As Graphics = Graphics.FromImage(newBmp)
        Dim NewRotation As New System.Drawing.Drawing2D.Matrix
        Dim RotCenterX As Integer = CInt(Math.Round(SetMapSize / 2))
        Dim RotCenterY As Integer = CInt(Math.Round(SetMapSize / 2))
        RotCenterX += RemainCellX
        RotCenterY -= RemainCellY

        Dim InvRotPoint As New PointF(RotCenterX, RotCenterY)

        ' Copy the original image tothe new image with a rotation.
        newgraph.Clear(Color.Transparent)
        ' Only a rotation about the shifted centre is applied here. The drawn content is not moved
        ' by RemainCell.
        NewRotation.RotateAt(Hed, InvRotPoint, Drawing2D.MatrixOrder.Append)
        newgraph.Transform = NewRotation
        newgraph.DrawImage(TerrainPicture, New Point)

        TerrainPicture.Dispose()
        NewRotation.Dispose()
        newgraph.Dispose()
        GC.Collect()

        Return newBmp

    End Function

    ''' <summary>
    ''' Builds a closed rectangle from the header Parents entry selected by ParentNr. Its corners
    ''' are scaled by ScaleFact and lie around the origin, so the caller positions the path.
    ''' </summary>
    Private Function CreateHitbox(ByVal Center As Point, ByVal ParentNr As Integer) As Drawing2D.GraphicsPath
        Dim FeaturePath As New Drawing2D.GraphicsPath
        Dim maxX As Single
        Dim maxY As Single
        Dim minX As Single
        Dim minY As Single
        Dim Eckpunkt1 As New PointF
        Dim Eckpunkt2 As New PointF
        Dim Eckpunkt3 As New PointF
        Dim Eckpunkt4 As New PointF

        ' Define Max/Min Values
        If m_HDRTable.Parents Is Nothing Then
            ' A missing Parents table or a ParentNr past its end gives an empty path, so the
            ' caller's fill and outline draw nothing.
            Return FeaturePath
        ElseIf ParentNr >= m_HDRTable.Parents.Length Then
            Return FeaturePath
        Else

            ' Swaps the stored bounds when they are reversed, so that maxX >= minX and maxY >=
            ' minY hold before the axes are mapped.
            If m_HDRTable.Parents(ParentNr).maxX >= m_HDRTable.Parents(ParentNr).minX Then
                maxX = m_HDRTable.Parents(ParentNr).maxX / ScaleFact
                minX = m_HDRTable.Parents(ParentNr).minX / ScaleFact
            Else
                maxX = m_HDRTable.Parents(ParentNr).minX / ScaleFact
                minX = m_HDRTable.Parents(ParentNr).maxX / ScaleFact
            End If

            If m_HDRTable.Parents(ParentNr).maxY >= m_HDRTable.Parents(ParentNr).minY Then
                maxY = m_HDRTable.Parents(ParentNr).maxY / ScaleFact
                minY = m_HDRTable.Parents(ParentNr).minY / ScaleFact
            Else
                maxY = m_HDRTable.Parents(ParentNr).minY / ScaleFact
                minY = m_HDRTable.Parents(ParentNr).maxY / ScaleFact
            End If

            ' Negating X reverses its order. The model's X axis is drawn along screen Y, with
            ' positive model X pointing up the image.
            maxX *= -1
            minX *= -1

            ' Model Y becomes screen X and negated model X becomes screen Y. With ScaleFact 2, X
            ' bounds −10..20 and Y bounds −4..6, the corners are (3,5), (3,−10), (−2,−10) and
            ' (−2,5).
            Eckpunkt1.Y = minX  'links
            Eckpunkt1.X = maxY  'oben
            Eckpunkt2.Y = maxX  'rechts
            Eckpunkt2.X = maxY  'oben
            Eckpunkt3.Y = maxX  'rechts
            Eckpunkt3.X = minY  'unten
            Eckpunkt4.Y = minX  'links
            Eckpunkt4.X = minY  'unten

            ' Four lines joined end to start enclose the rectangle, which gives FillPath a closed
            ' area.
            FeaturePath.AddLine(Eckpunkt1, Eckpunkt2)
            FeaturePath.AddLine(Eckpunkt2, Eckpunkt3)
            FeaturePath.AddLine(Eckpunkt3, Eckpunkt4)
            FeaturePath.AddLine(Eckpunkt4, Eckpunkt1)

            Return FeaturePath
        End If

    End Function
    ''' <summary>
    ''' Returns a new bitmap that the caller owns. With preserveAspectRatio it fits the image inside
    ''' size by its smaller scale factor; otherwise it stretches the image to size exactly.
    ''' </summary>
    Private Function ResizeImage(ByVal image As Image, ByVal size As Size, Optional ByVal preserveAspectRatio As Boolean = True) As Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        Dim originalWidth, originalHeight As Integer
        Dim percentWidth, percentHeight As Single

        ' For example, a 400×200 image fitted into 100×100 has width ratio 0.25 and height ratio
        ' 0.5, so 0.25 is used and the result is 100×50.
        If preserveAspectRatio Then
            originalWidth = image.Width
            originalHeight = image.Height

            percentWidth = CSng(size.Width) / CSng(originalWidth)
            percentHeight = CSng(size.Height) / CSng(originalHeight)
            Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
            newWidth = CInt(originalWidth * percent)
            newHeight = CInt(originalHeight * percent)

        Else
            newWidth = size.Width
            newHeight = size.Height

        End If

        ' Bitmap rejects zero width or height, so a very small target that rounds a side down to 0
        ' throws.
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using

        Return newImage

    End Function

#End Region 'Methods

End Class
End Namespace
