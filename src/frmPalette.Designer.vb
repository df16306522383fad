Partial Class frmPalette
    Inherits System.Windows.Forms.Form

    Friend WithEvents trackC As System.Windows.Forms.TrackBar
    Friend WithEvents trackL As System.Windows.Forms.TrackBar
    Friend WithEvents cmdRedo As System.Windows.Forms.Button
    Friend WithEvents cmdUndo As System.Windows.Forms.Button
    Friend WithEvents tbStatus As System.Windows.Forms.TextBox
    Friend WithEvents pnFrame_b_r As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_b As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_b_l As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_t As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_t_l As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_t_r As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents pnFrame_l As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_r As System.Windows.Forms.Panel
    Friend WithEvents pnWhite As System.Windows.Forms.Panel
    Friend WithEvents pnWhite_r As System.Windows.Forms.Panel
    Friend WithEvents pnWhite_l As System.Windows.Forms.Panel
    Friend WithEvents cmdEyeDropper As System.Windows.Forms.Button
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents menuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFile_1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnBottControl As System.Windows.Forms.Panel
    Friend WithEvents pbCurrentColor As System.Windows.Forms.PictureBox
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents lbC As System.Windows.Forms.Label
    Friend WithEvents lbL As System.Windows.Forms.Label
    Friend WithEvents menu4patch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu16patch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSlim As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuHuge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEdit_1 As System.Windows.Forms.ToolStripSeparator
End Class
