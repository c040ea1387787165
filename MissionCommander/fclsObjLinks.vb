' A dialog edits the eight per-movement-type link cost values between an origin point and a chosen
' objective. Load copies the public byte fields into trackbars, and each trackbar echoes its value
' to a label. Apply copies the trackbar values and the both-directions choice back into the public
' fields. Auto link fills the trackbars from fclsMain.GetCost, using the straight-line distance
' from OrigObjX/OrigObjY to the objective in ID. Choosing an entry in cboObjId rebuilds ID and
' shows that objective's name and class.
Option Explicit On
Option Strict On

Imports BMSUtils
Imports BMSUtils.F4Structs
Imports System.Runtime.InteropServices

Namespace MissionCommander
Public Class fclsObjLinks

    ''' <summary>
    ''' On load, True shows the both-directions checkbox already checked; False hides and unchecks
    ''' it, so Apply then always leaves LinkBoth False.
    ''' </summary>
    Public NewLink As Boolean
    Public LinkBoth As Boolean

    ''' <summary>
    ''' Start point of the distance that AutoLink measures, in the same units as the objective x and
    ''' y.
    ''' </summary>
    Public OrigObjX As Integer
    Public OrigObjY As Integer

    Public ID As VU_ID
    ''' <summary>
    ''' Cost bytes read into the trackbars on Load and overwritten from them on Apply; a trackbar
    ''' rejects any value outside its Minimum..Maximum.
    ''' </summary>
    Public Stat As Byte
    Public Foot As Byte
    Public Wheeled As Byte
    Public Tracked As Byte
    Public Naval As Byte
    Public Air As Byte
    Public LowAir As Byte
    Public Rail As Byte

    Dim L As New CampLib

    Private Sub fclsObjLinks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Width = 950
        Me.Height = 546

        If NewLink = True Then
            chbLinkBothDirection.Checked = True
            chbLinkBothDirection.Visible = True
            LinkBoth = True
        Else
            chbLinkBothDirection.Checked = False
            chbLinkBothDirection.Visible = False
            LinkBoth = False
        End If

        FillObjId()

        ' Each assignment updates its label through the matching ValueChanged handler.
        trbStatic.Value = Stat
        trbFoot.Value = Foot
        trbWheeled.Value = Wheeled
        trbTracked.Value = Tracked
        trbNaval.Value = Naval
        trbAir.Value = Air
        trbLowAir.Value = LowAir
        trbRail.Value = Rail

    End Sub

    ''' <summary>
    ''' Fits the form around btnApply with right and bottom margins, then centres it on fclsMain.
    ''' Example: main form at (100,100) sized 1000x800 gives centre (600,500); a 600x400 form then
    ''' goes to (300,300).
    ''' </summary>
    Private Sub fclsObjLinks_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Width = btnApply.Location.X + btnApply.Width + 35
        Me.Height = btnApply.Location.Y + btnApply.Height + 50

        Dim ParentCntr As New Point
        Dim FormLeftTop As New Point

        ' Dividing with / yields a Double, so CInt is needed under Option Strict.
        ParentCntr.X = CInt(fclsMain.Location.X + (fclsMain.Width / 2))
        ParentCntr.Y = CInt(fclsMain.Location.Y + (fclsMain.Height / 2))
        FormLeftTop.X = CInt((ParentCntr.X) - (Me.Width / 2))
        FormLeftTop.Y = CInt((ParentCntr.Y) - (Me.Height / 2))

        Me.Location = FormLeftTop

    End Sub

    Private Sub trbStatic_ValueChanged(sender As Object, e As EventArgs) Handles trbStatic.ValueChanged
        lblStaticVal.Text = CStr(trbStatic.Value)
    End Sub

    Private Sub trbFoot_ValueChanged(sender As Object, e As EventArgs) Handles trbFoot.ValueChanged
        lblFootVal.Text = CStr(trbFoot.Value)
    End Sub

    Private Sub trbWheeled_ValueChanged(sender As Object, e As EventArgs) Handles trbWheeled.ValueChanged
        lblWheeledVal.Text = CStr(trbWheeled.Value)
    End Sub

    Private Sub trbTracked_ValueChanged(sender As Object, e As EventArgs) Handles trbTracked.ValueChanged
        lblTrackedVal.Text = CStr(trbTracked.Value)
    End Sub

    Private Sub trbNaval_ValueChanged(sender As Object, e As EventArgs) Handles trbNaval.ValueChanged
        lblNavalVal.Text = CStr(trbNaval.Value)
    End Sub

    Private Sub trbAir_ValueChanged(sender As Object, e As EventArgs) Handles trbAir.ValueChanged
        lblAirVal.Text = CStr(trbAir.Value)
    End Sub

    Private Sub trbLowAir_ValueChanged(sender As Object, e As EventArgs) Handles trbLowAir.ValueChanged
        lblLowAirVal.Text = CStr(trbLowAir.Value)
    End Sub

    Private Sub trbRail_ValueChanged(sender As Object, e As EventArgs) Handles trbRail.ValueChanged
        lblRailVal.Text = CStr(trbRail.Value)
    End Sub

    ''' <summary>
    ''' Only stores values into the fields; this handler does not close the form.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        Stat = CByte(trbStatic.Value)
        Foot = CByte(trbFoot.Value)
        Wheeled = CByte(trbWheeled.Value)
        Tracked = CByte(trbTracked.Value)
        Naval = CByte(trbNaval.Value)
        Air = CByte(trbAir.Value)
        LowAir = CByte(trbLowAir.Value)
        Rail = CByte(trbRail.Value)

        If chbLinkBothDirection.Checked = True Then
            LinkBoth = True
        Else
            LinkBoth = False
        End If

    End Sub

    Private Sub btnAutoLink_Click(sender As Object, e As EventArgs) Handles btnAutoLink.Click
        AutoLink()
    End Sub

    Private Sub cboObjId_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboObjId.SelectedIndexChanged

        ' CUInt throws if the combo text is not a non-negative number; creator_ is always set to 0
        ' here.
        ID.num_ = CUInt(cboObjId.Text)
        ID.creator_ = 0
        Dim ObjNr As Integer

        ObjNr = fclsMain.GetObjNr(ID)

        ' Subtracting ENTITY_TYPE_OFFSET from entityType gives the index into classTableEntries,
        ' whose domain, class and type bytes become the class text.
        Dim ObjClass As Integer = (CType(fclsMain.ObjectiveTable(ObjNr), CampaignBase).entityType - ENTITY_TYPE_OFFSET)
        Dim OBJClassString As String
        OBJClassString = L.TypeToString(fclsMain.classTableEntries(ObjClass).vuClassData.classInfo_(VU_DOMAIN), _
                                             fclsMain.classTableEntries(ObjClass).vuClassData.classInfo_(VU_CLASS), _
                                             fclsMain.classTableEntries(ObjClass).vuClassData.classInfo_(VU_TYPE))

        lblLinkName.Text = fclsMain.GetObjName(ID) + " " + OBJClassString

    End Sub

    Private Sub AutoLink()
        Dim ObjNr As Integer
        Dim DistObj As Integer
        Dim TempLink As Integer

        ObjNr = fclsMain.GetObjNr(ID)
        ' Euclidean distance rounded to Integer. Example: origin (10,20) and objective (13,24)
        ' give sqrt(9+16) = 5.
        DistObj = CInt(Math.Sqrt((CType(fclsMain.ObjectiveTable(ObjNr), CampaignBase).x - OrigObjX) ^ 2 + _
                                 (CType(fclsMain.ObjectiveTable(ObjNr), CampaignBase).y - OrigObjY) ^ 2))

        'static
        TempLink = fclsMain.GetCost(DistObj, 0)
        trbStatic.Value = TempLink
        'foot
        TempLink = fclsMain.GetCost(DistObj, 1)
        trbFoot.Value = TempLink
        'wheel
        TempLink = fclsMain.GetCost(DistObj, 2)
        trbWheeled.Value = TempLink
        'tracked
        TempLink = fclsMain.GetCost(DistObj, 3)
        trbTracked.Value = TempLink
        'water
        TempLink = fclsMain.GetCost(DistObj, 6)
        ' GetCost mode numbers do not follow the trackbar order: naval uses 6, air 5, low air 4.
        trbNaval.Value = TempLink
        'plane
        TempLink = fclsMain.GetCost(DistObj, 5)
        trbAir.Value = TempLink
        'copter
        TempLink = fclsMain.GetCost(DistObj, 4)
        trbLowAir.Value = TempLink
        'rail
        TempLink = fclsMain.GetCost(DistObj, 7)
        trbRail.Value = TempLink

    End Sub

End Class
End Namespace
