Namespace MissionCommander
''' <summary>
''' A time shown as day, hour, minute and second labels beside one numeric field that edits them.
''' </summary>
Friend Module TimeFields

    ''' <summary>
    ''' Marks Field (one of Fields) in colour Mark as the label Num edits, and loads Num with its
    ''' range and value. The range runs one past each end (e.g. -1 and 24 for hours), so that
    ''' stepping past a limit wraps.
    ''' </summary>
    Friend Sub SelectTimeField(ByVal Field As Label, ByVal Fields() As Label, ByVal Mark As Color,
                               ByVal Num As NumericUpDown, ByVal Min As Integer, ByVal Max As Integer)
        Dim Value As Integer = CInt(Field.Text)
        For Each lbl As Label In Fields
            lbl.ForeColor = If(lbl Is Field, Mark, Color.Black)
        Next
        Num.Minimum = Min
        Num.Maximum = Max
        Num.Value = Value
        Num.Focus()
    End Sub

End Module
End Namespace
