Namespace MissionCommander
Partial Class fclsElevationSelection
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblWater As System.Windows.Forms.Label
    Friend WithEvents numHeight1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHeight2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor1 As System.Windows.Forms.Label
    Friend WithEvents lblColor2 As System.Windows.Forms.Label
    Friend WithEvents lblColor3 As System.Windows.Forms.Label
    Friend WithEvents numHeight3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor4 As System.Windows.Forms.Label
    Friend WithEvents numHeight4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor5 As System.Windows.Forms.Label
    Friend WithEvents numHeight5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor6 As System.Windows.Forms.Label
    Friend WithEvents numHeight6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor7 As System.Windows.Forms.Label
    Friend WithEvents numHeight7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor8 As System.Windows.Forms.Label
    Friend WithEvents numHeight8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor16 As System.Windows.Forms.Label
    Friend WithEvents lblColor15 As System.Windows.Forms.Label
    Friend WithEvents numHeight15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor14 As System.Windows.Forms.Label
    Friend WithEvents numHeight14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor13 As System.Windows.Forms.Label
    Friend WithEvents numHeight13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor12 As System.Windows.Forms.Label
    Friend WithEvents numHeight12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor11 As System.Windows.Forms.Label
    Friend WithEvents numHeight11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblColor10 As System.Windows.Forms.Label
    Friend WithEvents lblColor9 As System.Windows.Forms.Label
    Friend WithEvents numHeight10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHeight9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnDefaults As System.Windows.Forms.Button
    Friend WithEvents btnC1 As System.Windows.Forms.Button
    Friend WithEvents btnC2 As System.Windows.Forms.Button
    Friend WithEvents btnC3 As System.Windows.Forms.Button
    Friend WithEvents btnC4 As System.Windows.Forms.Button
    Friend WithEvents btnC5 As System.Windows.Forms.Button
    Friend WithEvents btnC6 As System.Windows.Forms.Button
    Friend WithEvents btnC7 As System.Windows.Forms.Button
    Friend WithEvents btnC8 As System.Windows.Forms.Button
    Friend WithEvents btnC16 As System.Windows.Forms.Button
End Class
End Namespace
