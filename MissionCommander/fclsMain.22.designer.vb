Namespace MissionCommander
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnOwnMap As System.Windows.Forms.Button
    Friend WithEvents lblCntH As System.Windows.Forms.Label
    Friend WithEvents lblCntW As System.Windows.Forms.Label
    Friend WithEvents pnlMapSelection As System.Windows.Forms.Panel
    Friend WithEvents lblFileVer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCurrentTimeMain As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCurTheater As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCampIdCheck As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblIdCheck As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents lblMapRes As System.Windows.Forms.Label
    Friend WithEvents chbShowAobj As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenMission As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecent0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFalconLoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecent1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents lblFalconLocation As System.Windows.Forms.Label
    Friend WithEvents tabStats As System.Windows.Forms.TabPage
    Friend WithEvents txtCheckResults As System.Windows.Forms.TextBox
    Friend WithEvents btnWpnCt As System.Windows.Forms.Button
    Friend WithEvents btnVclCt As System.Windows.Forms.Button
    Friend WithEvents btnUniCt As System.Windows.Forms.Button
    Friend WithEvents btnObjCt As System.Windows.Forms.Button
    Friend WithEvents bgwLoadMap As System.ComponentModel.BackgroundWorker
    Friend WithEvents cboPlayerSquad As System.Windows.Forms.ComboBox
    Friend WithEvents OwnerObj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CampMap As System.Windows.Forms.TabPage
    Friend WithEvents txtCampMapValues As System.Windows.Forms.TextBox
    Friend WithEvents txtCampMap As System.Windows.Forms.TextBox
    Friend WithEvents lblCampMap As System.Windows.Forms.Label
    Friend WithEvents picCampMap As System.Windows.Forms.PictureBox
    Friend WithEvents tabConvert As System.Windows.Forms.TabPage
    Friend WithEvents lblPrevFalconLoc As System.Windows.Forms.Label
    Friend WithEvents btnBrowsePrev As System.Windows.Forms.Button
    Friend WithEvents lblPrevCurTheater As System.Windows.Forms.Label
    Friend WithEvents lblPrevDatabase As System.Windows.Forms.Label
    Friend WithEvents lblPrevFileName As System.Windows.Forms.Label
    Friend WithEvents btnPrevLoadMission As System.Windows.Forms.Button
    Friend WithEvents lblPrevFileVersion As System.Windows.Forms.Label
    Friend WithEvents lblStep5Info As System.Windows.Forms.Label
    Friend WithEvents lblStep5 As System.Windows.Forms.Label
    Friend WithEvents lblStep4 As System.Windows.Forms.Label
    Friend WithEvents lblStep3 As System.Windows.Forms.Label
    Friend WithEvents lblStep2Info As System.Windows.Forms.Label
    Friend WithEvents lblStep2 As System.Windows.Forms.Label
End Class
End Namespace
