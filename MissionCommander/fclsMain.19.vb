Namespace MissionCommander
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " Windows Forms Designer generated code "

    ''' <summary>
    ''' The Friend WithEvents fields in this region hold controls and grid columns, so any method of
    ''' this partial class that declares a Handles clause on one of them is bound to that control's
    ''' events, and assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lblTeGroundUnitDescription As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn172 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn173 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn174 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn175 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn176 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column105 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn157 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn171 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn177 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn178 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn179 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn180 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn181 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column112 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column111 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTePlanesDfConflict As System.Windows.Forms.Label
    Friend WithEvents lblTePlanesDoubleID As System.Windows.Forms.Label
    Friend WithEvents lblColorOrange As System.Windows.Forms.Label
    Friend WithEvents lblColorRed As System.Windows.Forms.Label
    Friend WithEvents lblNotFoundInDfFlght As System.Windows.Forms.Label
    Friend WithEvents lblColorYellow As System.Windows.Forms.Label
    Friend WithEvents lblInDogFight As System.Windows.Forms.Label
    Friend WithEvents lblColorGreen As System.Windows.Forms.Label
    Friend WithEvents Column66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column84 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the text columns around it, this column and the other DataGridViewImageColumn fields
    ''' show an image in each cell rather than text.
    ''' </summary>
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents lblIdNotUsed As System.Windows.Forms.Label
    Friend WithEvents lblColorWhite As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Members have explicit, contiguous values from 0 to 15, so an Integer read from data converts
    ''' straight to a member with CType. A value outside that range, such as 16, still converts
    ''' without error but equals no named member.
    ''' </summary>
    Public Enum AreaType As Integer
        COVERAGE_NODATA = 0
        COVERAGE_WATER = 1
        COVERAGE_RIVER = 2
        COVERAGE_SWAMP = 3
        COVERAGE_PLAINS = 4
        COVERAGE_BRUSH = 5
        COVERAGE_THINFOREST = 6
        COVERAGE_THICKFOREST = 7
        COVERAGE_ROCKY = 8
        COVERAGE_URBAN = 9
        COVERAGE_ROAD = 10
        COVERAGE_RAIL = 11
        COVERAGE_BRIDGE = 12
        COVERAGE_RUNWAY = 13
        COVERAGE_STATION = 14
        COVERAGE_OBJECT = 15
    End Enum

    ''' <summary>
    ''' As a Structure, this is copied on assignment. Changing a field of an element fetched from a
    ''' List(Of ChartFeature) alters only the copy, so the changed value must be written back
    ''' through the indexer.
    ''' </summary>
    Public Structure ChartFeature
        Public FedNr As Integer
        Public Name As String
        Public OffsetX As Single
        Public OffsetY As Single
    End Structure

    ''' <summary>
    ''' The field order and types follow the Win32 COPYDATASTRUCT used with the WM_COPYDATA message.
    ''' Sequential layout keeps that order when marshalled, so reordering or retyping the fields
    ''' breaks the interop. The IntPtr fields are 4 bytes in a 32-bit process and 8 in a 64-bit one.
    ''' cbData holds the byte count of the buffer that lpData points to.
    ''' </summary>
    Public Structure COPYDATASTRUCT
        Public dwData As IntPtr
        Public cbData As Integer
        Public lpData As IntPtr
    End Structure

    ''' <summary>
    ''' No values are given, so the members take 0 through 6 in declaration order. Inserting a
    ''' member before TfType, for example, shifts every later value, which changes the meaning of
    ''' any values already stored or compared as integers.
    ''' </summary>
    Public Enum Change
        BatLocation
        BatType
        BriLocation
        BriType
        BriLink
        TfLocation
        TfType
    End Enum

End Class
End Namespace
