' Copies the values of the form's numeric inputs into the shared elevation settings, and shows a
' modal note on how path widths are drawn.
Option Strict On
Option Explicit On
Namespace MissionCommander
Partial Public Class fclsElevationSelection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each height input into its matching ElvData field, overwriting whatever was stored
    ''' before.
    ''' </summary>
    Private Sub ApplyHeights()
        'Save the heights
        ElvData.Height1 = CInt(numHeight1.Value)
        ' Option Strict requires the explicit CInt from the control's Decimal value, and CInt
        ' rounds halves to even, so 12.5 becomes 12 and 13.5 becomes 14.
        ElvData.Height2 = CInt(numHeight2.Value)
        ElvData.Height3 = CInt(numHeight3.Value)
        ElvData.Height4 = CInt(numHeight4.Value)
        ElvData.Height5 = CInt(numHeight5.Value)
        ElvData.Height6 = CInt(numHeight6.Value)
        ElvData.Height7 = CInt(numHeight7.Value)
        ElvData.Height8 = CInt(numHeight8.Value)
        ElvData.Height9 = CInt(numHeight9.Value)
        ElvData.Height10 = CInt(numHeight10.Value)
        ElvData.Height11 = CInt(numHeight11.Value)
        ElvData.Height12 = CInt(numHeight12.Value)
        ElvData.Height13 = CInt(numHeight13.Value)
        ElvData.Height14 = CInt(numHeight14.Value)
        ElvData.Height15 = CInt(numHeight15.Value)
        ElvData.NoForestHeight = CInt(numNoForestHeight.Value)
        ' CSng keeps the fractional part of the water limit, unlike the whole-number heights.
        WaterLim = CSng(numWaterLim.Value)
    End Sub

    Private Sub ShowInfo()
        Dim infoForm As New fclsInfo
        infoForm.infoText = "Path data is stored with the tiles." & ControlChars.NewLine _
            & "The roads and rivers have a defined width." & ControlChars.NewLine _
            & "This is used to draw the roads and rivers on the map." & ControlChars.NewLine _
            & "Roads and rivers with a path higher than the set value will be draw 2x as thick."
        ' ShowDialog blocks here until the user closes the info form.
        infoForm.ShowDialog()
    End Sub
End Class
End Namespace
