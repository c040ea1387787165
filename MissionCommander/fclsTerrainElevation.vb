Imports System.ComponentModel
Imports System.IO
Imports MissionCommander.BMSUtils
Imports MissionCommander.Common

Namespace MissionCommander
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsTerrainElevation
  Inherits System.Windows.Forms.Form

  Private components As System.ComponentModel.IContainer

  Friend WithEvents numCampId As System.Windows.Forms.NumericUpDown
  Friend WithEvents lblOrigX As System.Windows.Forms.Label
  Friend WithEvents lblOrigY As System.Windows.Forms.Label
  Friend WithEvents btnDeleteTileCache As System.Windows.Forms.Button

  Private m_terrainDir As String

  'CampLib vars
  Private m_ClassTableEntries() As BMSUtils.F4Structs.Falcon4EntityClassType
  Private m_ObjectDataEntries() As BMSUtils.F4Structs.ObjClassDataType
  Private m_FeatureEntryDataTable() As BMSUtils.F4Structs.FeatureEntry
  Private m_ObjectiveTable() As BMSUtils.Objective
  Private m_HDRTable As BMSUtils.F4Structs.HDR
  'Holds the TheaterSize from The hdr file
  Private m_TheaterSize As Integer
  Private m_CampH As Integer
  Private m_ObjNr As Integer
  Private m_X As Double
  Private m_Y As Double
  Private m_Hdg As Single
  'Holds fraction of lost coordinates (due to the 10m resolution of campaign files compared to 1 m heigthmap)
  Private OrigRemainX As Double
  Private OrigRemainY As Double

  Private m_TerrainFlatFile As String
  Private m_HeightmapFile As String
  Private m_WaterHeightmapFile As String
  Private m_ForestmapFile As String
  Private m_MinorPart As Integer
  Private m_Build As Integer

  'Set to true if photos are shown
  Private blnSat As Boolean
  Private blnHiRes As Boolean

  Private blnFeatures As Boolean
  Private blnSmallFeatures As Boolean
  Private blnLightFeatures As Boolean
  Private blnAllFeatures As Boolean

  Private blnGrid As Boolean
  Private blnFineGrid As Boolean
  'Holds the dimension of the displayed gridmap
  'Holds the actual grid size
  'Holds the scale factor. 2 = 100% (i.e. picture has the original size)
  Private ScaleFact As Single
  'Used for the OpenFile method to ignore OnValueChanged events of the number vaule selectors
  Dim blnLoading As Boolean
  'Monitors wheter the Ctrl Key is pushed simultaneously
  Dim blnCtlPushed As Boolean

  ''' <summary>
  ''' Boolean fields start False, so every flag in this group is off until set.
  ''' </summary>
  Private blnTwo As Boolean
  Private blnThree As Boolean
  Private blnFour As Boolean
  Private blnFive As Boolean
  Private blnSeven As Boolean
  Private blnNine As Boolean

  'Holds the objetive location
  Dim ObjX As Double
  Dim ObjY As Double
  ''' <summary>
  ''' Single keeps whole feet exact only up to 16,777,216. Above that, the step between
  ''' representable values is 2 feet, so larger extents lose precision in these four fields.
  ''' </summary>
  Dim MaxFeetX As Single
  Dim MaxFeetY As Single
  Dim MinFeetX As Single
  Dim MinFeetY As Single

  'Holds average elevation around selected cell
  Dim ElvAverage As Integer
  'Stores the mouse position in the picture box
  Dim Loc As System.Drawing.Point
  'Holds the actual base location
  Dim BaseLoc As System.Drawing.Point
  'Holds the next base location (used for map change)
  Dim NewLoc As System.Drawing.Point

  'Holds mouse position (map reference) and original base location (used for tree generation and water map
  Dim WaterLoc As System.Drawing.Point
  Dim WaterRawLoc As System.Drawing.Point
  Dim TreeLoc As System.Drawing.Point
  ''' <summary>
  ''' Point is a structure, so storing a location in these fields copies it, and later changes to
  ''' the source point leave the stored value unchanged.
  ''' </summary>
  Dim BaseTreeLoc As System.Drawing.Point
  'Stores the high res terrain location
  Dim HiResLoc As System.Drawing.Point
  'Needed to draw the original cell`s size, shape and position
  Dim OldTerrainRow As Integer
  ''' <summary>
  ''' These row and column fields start at 0, which is also a valid first row and column, so a 0
  ''' here cannot by itself mean that no earlier cell was drawn.
  ''' </summary>
  Dim OldTerrainCol As Integer
  Dim OldWaterRow As Integer
  Dim OldWaterCol As Integer
  Dim OldWaterRawRow As Integer
  Dim OldWaterRawCol As Integer
  Dim OldCoastRow As Integer
  Dim OldCoastCol As Integer
  Dim OldTreeRow As Integer
  Dim OldTreeCol As Integer
  Dim OldGlobalRedRow As Integer
  Dim OldGlobalRedCol As Integer

  Private CellMinX As Single
  Private CellMinY As Single

  Private WatermapFile As String
  Private WaterMapRows As Integer

  Private CoastFile As String
  Private CoastRows As Integer

  Private GlobalAlphaRedFile As String
  Private GlobalAlphaRedRows As Integer

  Private Tiles(,) As Integer
  Private TexIdFile As String
  Private TexIdRows As Integer

  Private TexIdFileNew As String
  Private TexIdRowsNew As Integer

  ''' <summary>
  ''' Same 0 to 255 range; widen to Integer before combining values.
  ''' </summary>
  Private TileData(,) As Byte
  Private TileDataLoaded As Boolean

  Private ElevationRows As Integer

  Private WaterRows As Integer

  Private ForestRows As Integer

  Private SaveElevation As Boolean
  Private SaveForest As Boolean
  Private SaveWaterMap As Boolean
  Private SaveCoastline As Boolean
  Private SaveGlobalAlphaRed As Boolean
  Private FileVer As Short

  ''' <summary>
  ''' VB upper bounds are inclusive, so an array of n entries is declared or ReDim'd with n - 1. It
  ''' stays Nothing until first allocated, so an empty list must be handled before reading its
  ''' length.
  ''' </summary>
  Private FlatData() As BMSUtils.BMSUtils.Terrain.Structs.FlatteningData.Flattening

  ''' <summary>
  ''' Integer fields start at 0, so this holds 0 before anything assigns it.
  ''' </summary>
  Private SelFlat As Integer

  Private UpdateDgvFlatlist As Boolean

  Private blnHighResElv As Boolean

  ''' <summary>
  ''' A Bitmap holds GDI resources, so a bitmap replaced in this field should be disposed first;
  ''' waiting for the garbage collector may free them too late.
  ''' </summary>
  Private StoredBmp As Bitmap

  'For handling hi res terrain
  Private OrigHeights(,) As Short

End Class
End Namespace
