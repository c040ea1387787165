' Collects the settings for renumbering objective IDs: a campaign ID shift and a reserved ID
' range, along with a warning that includes the starting number. The caller sets IdShift and
' CampIdShift before showing the form. Load pushes CampIdShift into the numeric control and resets
' the range to 1000–3000. The ValueChanged handlers then copy every edit back into the fields, so
' the caller reads CampIdShift, RangeFrom and RangeTo after the form closes. The form only
' displays IdShift and never changes it.
Option Strict Off
Option Explicit On

Namespace MissionCommander
Public Class fclsRenumberIds

    Private m_IdShift As Integer
    Private m_CampIdShift As Integer
    Private m_RangeFrom As Integer
    Private m_RangeTo As Integer


    ' Method add public properties for passing values to and from this form
    Public Property IdShift() As Integer
        Get
            Return m_IdShift
        End Get
        Set(ByVal value As Integer)
            m_IdShift = value
        End Set
    End Property
    Public Property CampIdShift() As Integer
        Get
            Return m_CampIdShift
        End Get
        Set(ByVal value As Integer)
            m_CampIdShift = value
        End Set
    End Property
    Public Property RangeFrom() As Integer
        Get
            Return m_RangeFrom
        End Get
        Set(ByVal value As Integer)
            m_RangeFrom = value
        End Set
    End Property
    Public Property RangeTo() As Integer
        Get
            Return m_RangeTo
        End Get
        Set(ByVal value As Integer)
            m_RangeTo = value
        End Set
    End Property



    Private Sub fclsRenumberIds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A NumericUpDown throws if Value falls outside its Minimum and Maximum, so CampIdShift
        ' must lie within the control's limits.
        numCampId.Value = m_CampIdShift

        ' This overwrites any RangeFrom or RangeTo the caller assigned, so the range always starts
        ' at these defaults.
        m_RangeFrom = 1000
        m_RangeTo = 3000

        ' Setting Value raises ValueChanged, whose handler writes the same number back into the
        ' field.
        numReserveRangeFrom.Value = m_RangeFrom
        numReserveRangeTo.Value = m_RangeTo

        FillLabel()
    End Sub

    ''' <summary>
    ''' The warning text reads m_IdShift, so IdShift must be set before Load for the starting number
    ''' to show correctly.
    ''' </summary>
    Private Sub FillLabel()
        lblWarning.Text = "Caution!!!" & vbCrLf & _
                            "For now only use this for the te_new.tac." & vbCrLf & _
                            "The te_new.tac and the ForceDenyList needs to be saved when done!" & vbCrLf & _
                            "As well as the Station+Ils.dat" & vbCrLf & _
                            "This will be done automatically." & vbCrLf & vbCrLf & _
                            "ParentIDs will be re-assigned." & vbCrLf & _
                            "It will NOT set the Obj IDs for the Units." & vbCrLf & vbCrLf & _
                            "This function will renumber all Objectives ID starting from nr " & m_IdShift
    End Sub

    Private Sub numCampId_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCampId.ValueChanged
        ' Value is a Decimal; with Option Strict Off it converts implicitly to Integer, rounding
        ' any fractional part.
        m_CampIdShift = numCampId.Value

    End Sub

    Private Sub numReserveRangeFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numReserveRangeFrom.ValueChanged
        m_RangeFrom = numReserveRangeFrom.Value
    End Sub

    Private Sub numReserveRangeTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numReserveRangeTo.ValueChanged
        m_RangeTo = numReserveRangeTo.Value

    End Sub
End Class
End Namespace
