Namespace MissionCommander
Partial Class fclsElevationSelection
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnC15 As System.Windows.Forms.Button
    Friend WithEvents btnC14 As System.Windows.Forms.Button
    Friend WithEvents btnC13 As System.Windows.Forms.Button
    Friend WithEvents btnC12 As System.Windows.Forms.Button
    Friend WithEvents btnC11 As System.Windows.Forms.Button
    Friend WithEvents btnC10 As System.Windows.Forms.Button
    Friend WithEvents btnC9 As System.Windows.Forms.Button
    Friend WithEvents lblzero As System.Windows.Forms.Label
    Friend WithEvents btnCsealevel As System.Windows.Forms.Button
    Friend WithEvents chbRiver As System.Windows.Forms.CheckBox
    Friend WithEvents btnAllWhite As System.Windows.Forms.Button
    Friend WithEvents chbUrban As System.Windows.Forms.CheckBox
    Friend WithEvents chbForest As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveBackup As System.Windows.Forms.Button
    Friend WithEvents btnLoadBackup As System.Windows.Forms.Button
    Friend WithEvents chbLines As System.Windows.Forms.CheckBox
    Friend WithEvents cboResolution As System.Windows.Forms.ComboBox
    Friend WithEvents lblRes As System.Windows.Forms.Label
    Friend WithEvents chbTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents chbLinesOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblRgb As System.Windows.Forms.Label
    Friend WithEvents btnCriverLarge As System.Windows.Forms.Button
    Friend WithEvents lblRiverLarge As System.Windows.Forms.Label
    Friend WithEvents btnSkyvector As System.Windows.Forms.Button
    Friend WithEvents chbRoads As System.Windows.Forms.CheckBox
    Friend WithEvents lblClipboard As System.Windows.Forms.Label
    Friend WithEvents lblClipboadInfo As System.Windows.Forms.Label
    Friend WithEvents btnCroad As System.Windows.Forms.Button
    Friend WithEvents lblRoad As System.Windows.Forms.Label
    Friend WithEvents btnCurban As System.Windows.Forms.Button
    Friend WithEvents lblUrban As System.Windows.Forms.Label
    Friend WithEvents chbElv As System.Windows.Forms.CheckBox
    Friend WithEvents chbGrid As System.Windows.Forms.CheckBox
    Friend WithEvents chbGridFine As System.Windows.Forms.CheckBox
    Friend WithEvents chbGridNr As System.Windows.Forms.CheckBox
    Friend WithEvents numWaterLim As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWaterLim As System.Windows.Forms.Label
    Friend WithEvents btnCriverSmall As System.Windows.Forms.Button
    Friend WithEvents lblRiverSmall As System.Windows.Forms.Label
    Friend WithEvents chbHighway As System.Windows.Forms.CheckBox
    Friend WithEvents chbOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents btnCHighway As System.Windows.Forms.Button
    Friend WithEvents lblHighway As System.Windows.Forms.Label
    Friend WithEvents lblPathWidth As System.Windows.Forms.Label
    Friend WithEvents numRoadWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRiverWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRiverInfo As System.Windows.Forms.Label
    Friend WithEvents btnRoadInfo As System.Windows.Forms.Button
    Friend WithEvents btnRiverInfo As System.Windows.Forms.Button
    Friend WithEvents btnCforest As System.Windows.Forms.Button
    Friend WithEvents lblForest As System.Windows.Forms.Label
    Friend WithEvents numNoForestHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNoForestHeight As System.Windows.Forms.Label
    Friend WithEvents lblRoadInfo As System.Windows.Forms.Label
    Friend WithEvents chbMagVar As System.Windows.Forms.CheckBox
    Friend WithEvents chbUseExisting As System.Windows.Forms.CheckBox
End Class
End Namespace
