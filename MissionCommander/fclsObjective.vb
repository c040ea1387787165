' Declares the fields of a Windows Forms dialog for an objective record. It holds text boxes for
' identifiers, combo boxes for name, type, subtype and owners, flag check boxes and radar text
' boxes, arranged in group boxes. Public fields such as AddObj, ID, SetX, SetY and objOwner can be
' read or written by any code. Private fields keep loading, timing, distance and map-view state
' inside the class.
Option Explicit On
Option Strict On
Option Infer Off

Imports System.ComponentModel
Imports NetGeographicLib


Namespace MissionCommander
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated>
Partial Public Class fclsObjective
    Inherits Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Friend
    ''' makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents grpBasic As System.Windows.Forms.GroupBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtCampId As System.Windows.Forms.TextBox
    Friend WithEvents lblCampId As System.Windows.Forms.Label
    Friend WithEvents grpFlags As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblZ As System.Windows.Forms.Label
    Friend WithEvents btnViewObj As System.Windows.Forms.Button
    Friend WithEvents chbMountain As System.Windows.Forms.CheckBox
    Friend WithEvents chbCommando As System.Windows.Forms.CheckBox
    Friend WithEvents chbBorder As System.Windows.Forms.CheckBox
    Friend WithEvents chbNeedsRepair As System.Windows.Forms.CheckBox
    Friend WithEvents chbManual As System.Windows.Forms.CheckBox
    Friend WithEvents chbBeach As System.Windows.Forms.CheckBox
    Friend WithEvents chbRadar As System.Windows.Forms.CheckBox
    Friend WithEvents chbFlat As System.Windows.Forms.CheckBox
    Friend WithEvents chbAbandoned As System.Windows.Forms.CheckBox
    Friend WithEvents chbArtillery As System.Windows.Forms.CheckBox
    Friend WithEvents chbAmbush As System.Windows.Forms.CheckBox
    Friend WithEvents chbGci As System.Windows.Forms.CheckBox
    Friend WithEvents chbNTCR As System.Windows.Forms.CheckBox
    Friend WithEvents chbSam As System.Windows.Forms.CheckBox
    Friend WithEvents chb3rdLine As System.Windows.Forms.CheckBox
    Friend WithEvents chb2ndLine As System.Windows.Forms.CheckBox
    Friend WithEvents chbFrontline As System.Windows.Forms.CheckBox
    Friend WithEvents grpName As System.Windows.Forms.GroupBox
    Friend WithEvents lblTName As System.Windows.Forms.Label
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboSubType As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubType As System.Windows.Forms.Label
    Friend WithEvents txtOcdId As System.Windows.Forms.TextBox
    Friend WithEvents lblOcdId As System.Windows.Forms.Label
    Friend WithEvents lblParentIdInfo As System.Windows.Forms.Label
    Friend WithEvents lblParentId As System.Windows.Forms.Label
    Friend WithEvents grpTypeInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblTNameVal As System.Windows.Forms.Label
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents cboFirstOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lblFirstOwner As System.Windows.Forms.Label
    Friend WithEvents grpRadar As System.Windows.Forms.GroupBox
    Friend WithEvents txtRadar7 As System.Windows.Forms.TextBox
    Friend WithEvents lblRad0 As System.Windows.Forms.Label
    Friend WithEvents txtRadar6 As System.Windows.Forms.TextBox
    Friend WithEvents lblRad7 As System.Windows.Forms.Label
    Friend WithEvents txtRadar5 As System.Windows.Forms.TextBox
    Friend WithEvents lblRad6 As System.Windows.Forms.Label
    Friend WithEvents txtRadar4 As System.Windows.Forms.TextBox
    Friend WithEvents lblRad5 As System.Windows.Forms.Label
    Friend WithEvents txtRadar3 As System.Windows.Forms.TextBox
    Friend WithEvents lblRad4 As System.Windows.Forms.Label

    ''' <summary>
    ''' Because these fields are public rather than properties, any code can change them with no
    ''' check or notification.
    ''' </summary>
    Public AddObj As Boolean
    Public ID As BMSUtils.F4Structs.VU_ID
    Public blnPtPoints As Boolean

    ''' <summary>
    ''' UInteger covers 0 to 4,294,967,295, so it cannot hold negative values.
    ''' </summary>
    Private SpotTime As UInteger
    Public SetX As Integer
    Public SetY As Integer
    Public objOwner As Integer
    ''' <summary>
    ''' Each axis difference is kept both in feet and in kilometres as Single, which holds about
    ''' seven significant digits. A value like 1234567.8 therefore loses its fraction.
    ''' </summary>
    Private FeetDiffX As Single
    Private FeetDiffY As Single
    Private KmDiffX As Single
    Private KmDiffY As Single

    Private blnLoading As Boolean

    Private ObjDataNr As Integer
    Private OrgMapZoom As Single
    ''' <summary>
    ''' Point is a structure, so this field holds (0, 0) until it is assigned rather than Nothing.
    ''' The String field IconName starts as Nothing.
    ''' </summary>
    Private OrgMapLoc As Point
    Private IconName As String
    Private ShiftListNr As Integer

End Class
End Namespace
