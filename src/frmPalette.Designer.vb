Partial Class frmPalette
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.menuMain = New System.Windows.Forms.MenuStrip()
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFile_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFile_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuShowRGB = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuShowHEX = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuShowHSB = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuShowCMYK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSortBy = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuColorBlend = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit_3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAlwaysOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAutoHide = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSortByHue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSortBySaturation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSortByBrightness = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSortByR = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSortByG = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSortByB = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMode_Standard = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMode_Saturated = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMode_DuoColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTheme_Standard = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTheme_Black = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu4patch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu16patch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSlim = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHuge = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuGettingStarted = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuInfo_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnTopControl = New System.Windows.Forms.Panel()
        Me.pnFrame_l_top = New System.Windows.Forms.Panel()
        Me.pnFrame_r_top = New System.Windows.Forms.Panel()
        Me.pnFrame_t = New System.Windows.Forms.Panel()
        Me.pnFrame_t_l = New System.Windows.Forms.Panel()
        Me.pnFrame_t_r = New System.Windows.Forms.Panel()
        Me.pnFrame_b = New System.Windows.Forms.Panel()
        Me.pnFrame_b_l = New System.Windows.Forms.Panel()
        Me.pnFrame_b_r = New System.Windows.Forms.Panel()
        Me.pnFrame_l = New System.Windows.Forms.Panel()
        Me.pnFrame_r = New System.Windows.Forms.Panel()
        Me.pnWhite = New System.Windows.Forms.Panel()
        Me.pnWhite_l = New System.Windows.Forms.Panel()
        Me.pnWhite_r = New System.Windows.Forms.Panel()
        Me.pnBottControl = New System.Windows.Forms.Panel()
        Me.cmdMinimize = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdEyeDropper = New System.Windows.Forms.Button()
        Me.cmdGenerate = New System.Windows.Forms.Button()
        Me.cmdUndo = New System.Windows.Forms.Button()
        Me.cmdRedo = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pbCurrentColor = New System.Windows.Forms.PictureBox()
        Me.trackC = New System.Windows.Forms.TrackBar()
        Me.trackL = New System.Windows.Forms.TrackBar()
        Me.lbC = New System.Windows.Forms.Label()
        Me.lbL = New System.Windows.Forms.Label()
        Me.lbBottLogo = New System.Windows.Forms.Label()
        Me.tbStatus = New System.Windows.Forms.TextBox()
        Me.menuMain.SuspendLayout()
        Me.pnTopControl.SuspendLayout()
        Me.pnFrame_t.SuspendLayout()
        Me.pnFrame_b.SuspendLayout()
        Me.pnBottControl.SuspendLayout()
        CType(Me.pbCurrentColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuMain
        '
        Me.menuMain.BackColor = System.Drawing.Color.Transparent
        Me.menuMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile, Me.menuEdit, Me.menuLayout, Me.menuInfo})
        Me.menuMain.Location = New System.Drawing.Point(9, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Padding = New System.Windows.Forms.Padding(0)
        Me.menuMain.Size = New System.Drawing.Size(322, 24)
        Me.menuMain.TabIndex = 0
        '
        'menuFile
        '
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNew, Me.menuOpen, Me.menuFile_1, Me.menuSaveAs, Me.menuFile_2, Me.menuExit})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Text = "&File"
        '
        'menuEdit
        '
        Me.menuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuUndo, Me.menuRedo, Me.menuEdit_1, Me.menuShowRGB, Me.menuShowHEX, Me.menuShowHSB, Me.menuShowCMYK, Me.menuEdit_2, Me.menuSortBy, Me.menuMode, Me.menuColorBlend, Me.menuEdit_3, Me.menuTheme, Me.menuAlwaysOnTop, Me.menuAutoHide})
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Text = "&Edit"
        '
        'menuLayout
        '
        Me.menuLayout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu4patch, Me.menu16patch, Me.menuSlim, Me.menuHuge, Me.menuCustom})
        Me.menuLayout.Name = "menuLayout"
        Me.menuLayout.Text = "&Layout"
        '
        'menuInfo
        '
        Me.menuInfo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuGettingStarted, Me.menuLicense, Me.menuCheckForUpdates, Me.menuInfo_1, Me.menuAbout})
        Me.menuInfo.Name = "menuInfo"
        Me.menuInfo.Text = "&Info"
        '
        'menuNew
        '
        Me.menuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.menuNew.Name = "menuNew"
        Me.menuNew.Text = "&New"
        '
        'menuOpen
        '
        Me.menuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.menuOpen.Name = "menuOpen"
        Me.menuOpen.Text = "&Open..."
        '
        'menuFile_1
        '
        Me.menuFile_1.Name = "menuFile_1"
        '
        'menuSaveAs
        '
        Me.menuSaveAs.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.menuSaveAs.Name = "menuSaveAs"
        Me.menuSaveAs.Text = "&Save As..."
        '
        'menuFile_2
        '
        Me.menuFile_2.Name = "menuFile_2"
        '
        'menuExit
        '
        Me.menuExit.Name = "menuExit"
        Me.menuExit.Text = "E&xit"
        '
        'menuUndo
        '
        Me.menuUndo.Name = "menuUndo"
        Me.menuUndo.Text = "&Undo"
        '
        'menuRedo
        '
        Me.menuRedo.Name = "menuRedo"
        Me.menuRedo.Text = "&Redo"
        '
        'menuEdit_1
        '
        Me.menuEdit_1.Name = "menuEdit_1"
        '
        'menuShowRGB
        '
        Me.menuShowRGB.Checked = True
        Me.menuShowRGB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menuShowRGB.Name = "menuShowRGB"
        Me.menuShowRGB.Text = "Show RGB"
        '
        'menuShowHEX
        '
        Me.menuShowHEX.Name = "menuShowHEX"
        Me.menuShowHEX.Text = "Show HEX"
        '
        'menuShowHSB
        '
        Me.menuShowHSB.Name = "menuShowHSB"
        Me.menuShowHSB.Text = "Show HSB"
        '
        'menuShowCMYK
        '
        Me.menuShowCMYK.Name = "menuShowCMYK"
        Me.menuShowCMYK.Text = "Show CMYK"
        '
        'menuEdit_2
        '
        Me.menuEdit_2.Name = "menuEdit_2"
        '
        'menuSortBy
        '
        Me.menuSortBy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSortByHue, Me.menuSortBySaturation, Me.menuSortByBrightness, Me.menuSortByR, Me.menuSortByG, Me.menuSortByB})
        Me.menuSortBy.Name = "menuSortBy"
        Me.menuSortBy.Text = "Sort By"
        '
        'menuMode
        '
        Me.menuMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMode_Standard, Me.menuMode_Saturated, Me.menuMode_DuoColors})
        Me.menuMode.Name = "menuMode"
        Me.menuMode.Text = "Mode"
        '
        'menuColorBlend
        '
        Me.menuColorBlend.Visible = False
        Me.menuColorBlend.Name = "menuColorBlend"
        Me.menuColorBlend.Text = "Color Blend"
        '
        'menuEdit_3
        '
        Me.menuEdit_3.Name = "menuEdit_3"
        '
        'menuTheme
        '
        Me.menuTheme.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuTheme_Standard, Me.menuTheme_Black})
        Me.menuTheme.Name = "menuTheme"
        Me.menuTheme.Text = "Theme"
        '
        'menuAlwaysOnTop
        '
        Me.menuAlwaysOnTop.Name = "menuAlwaysOnTop"
        Me.menuAlwaysOnTop.Text = "Always On Top"
        '
        'menuAutoHide
        '
        Me.menuAutoHide.CheckOnClick = True
        Me.menuAutoHide.Name = "menuAutoHide"
        Me.menuAutoHide.Text = "Auto Hide"
        '
        'menuSortByHue
        '
        Me.menuSortByHue.Name = "menuSortByHue"
        Me.menuSortByHue.Text = "Hue"
        '
        'menuSortBySaturation
        '
        Me.menuSortBySaturation.Name = "menuSortBySaturation"
        Me.menuSortBySaturation.Text = "Saturation"
        '
        'menuSortByBrightness
        '
        Me.menuSortByBrightness.Name = "menuSortByBrightness"
        Me.menuSortByBrightness.Text = "Brightness"
        '
        'menuSortByR
        '
        Me.menuSortByR.Visible = False
        Me.menuSortByR.Name = "menuSortByR"
        Me.menuSortByR.Text = "R"
        '
        'menuSortByG
        '
        Me.menuSortByG.Visible = False
        Me.menuSortByG.Name = "menuSortByG"
        Me.menuSortByG.Text = "G"
        '
        'menuSortByB
        '
        Me.menuSortByB.Visible = False
        Me.menuSortByB.Name = "menuSortByB"
        Me.menuSortByB.Text = "B"
        '
        'menuMode_Standard
        '
        Me.menuMode_Standard.Checked = True
        Me.menuMode_Standard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menuMode_Standard.Name = "menuMode_Standard"
        Me.menuMode_Standard.Text = "Standard"
        '
        'menuMode_Saturated
        '
        Me.menuMode_Saturated.Name = "menuMode_Saturated"
        Me.menuMode_Saturated.Text = "Saturated"
        '
        'menuMode_DuoColors
        '
        Me.menuMode_DuoColors.Name = "menuMode_DuoColors"
        Me.menuMode_DuoColors.Text = "Duo Colors"
        '
        'menuTheme_Standard
        '
        Me.menuTheme_Standard.Checked = True
        Me.menuTheme_Standard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menuTheme_Standard.Name = "menuTheme_Standard"
        Me.menuTheme_Standard.Text = "Standard"
        '
        'menuTheme_Black
        '
        Me.menuTheme_Black.Name = "menuTheme_Black"
        Me.menuTheme_Black.Text = "Black"
        '
        'menu4patch
        '
        Me.menu4patch.Name = "menu4patch"
        Me.menu4patch.Text = "4-Patch"
        '
        'menu16patch
        '
        Me.menu16patch.Name = "menu16patch"
        Me.menu16patch.Text = "16-Patch"
        '
        'menuSlim
        '
        Me.menuSlim.Name = "menuSlim"
        Me.menuSlim.Text = "Slim"
        '
        'menuHuge
        '
        Me.menuHuge.Name = "menuHuge"
        Me.menuHuge.Text = "Huge"
        '
        'menuCustom
        '
        Me.menuCustom.Name = "menuCustom"
        Me.menuCustom.Text = "Custom..."
        '
        'menuGettingStarted
        '
        Me.menuGettingStarted.Name = "menuGettingStarted"
        Me.menuGettingStarted.Text = "Getting Started"
        '
        'menuLicense
        '
        Me.menuLicense.Name = "menuLicense"
        Me.menuLicense.Text = "License"
        '
        'menuCheckForUpdates
        '
        Me.menuCheckForUpdates.Name = "menuCheckForUpdates"
        Me.menuCheckForUpdates.Text = "Check For Updates"
        '
        'menuInfo_1
        '
        Me.menuInfo_1.Name = "menuInfo_1"
        '
        'menuAbout
        '
        Me.menuAbout.Name = "menuAbout"
        Me.menuAbout.Text = "About"
        '
        'pnTopControl
        '
        Me.pnTopControl.Controls.Add(Me.cmdMinimize)
        Me.pnTopControl.Controls.Add(Me.cmdClose)
        Me.pnTopControl.Controls.Add(Me.menuMain)
        Me.pnTopControl.Controls.Add(Me.pnFrame_l_top)
        Me.pnTopControl.Controls.Add(Me.pnFrame_r_top)
        Me.pnTopControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTopControl.Location = New System.Drawing.Point(0, 9)
        Me.pnTopControl.Name = "pnTopControl"
        Me.pnTopControl.Size = New System.Drawing.Size(340, 24)
        Me.pnTopControl.TabIndex = 0
        '
        'pnFrame_l_top
        '
        Me.pnFrame_l_top.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_l_top.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnFrame_l_top.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_l_top.Name = "pnFrame_l_top"
        Me.pnFrame_l_top.Size = New System.Drawing.Size(9, 24)
        Me.pnFrame_l_top.TabIndex = 1
        '
        'pnFrame_r_top
        '
        Me.pnFrame_r_top.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_r_top.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_r_top.Location = New System.Drawing.Point(331, 0)
        Me.pnFrame_r_top.Name = "pnFrame_r_top"
        Me.pnFrame_r_top.Size = New System.Drawing.Size(9, 24)
        Me.pnFrame_r_top.TabIndex = 2
        '
        'cmdMinimize
        '
        Me.cmdMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMinimize.FlatAppearance.BorderSize = 0
        Me.cmdMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimize.Location = New System.Drawing.Point(298, 5)
        Me.cmdMinimize.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdMinimize.Name = "cmdMinimize"
        Me.cmdMinimize.Size = New System.Drawing.Size(14, 14)
        Me.cmdMinimize.TabIndex = 3
        Me.cmdMinimize.TabStop = False
        Me.cmdMinimize.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClose.FlatAppearance.BorderSize = 0
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Location = New System.Drawing.Point(314, 5)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(14, 14)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.TabStop = False
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'pnFrame_t
        '
        Me.pnFrame_t.Controls.Add(Me.pnFrame_t_l)
        Me.pnFrame_t.Controls.Add(Me.pnFrame_t_r)
        Me.pnFrame_t.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnFrame_t.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_t.Name = "pnFrame_t"
        Me.pnFrame_t.Size = New System.Drawing.Size(340, 9)
        Me.pnFrame_t.TabIndex = 1
        '
        'pnFrame_t_l
        '
        Me.pnFrame_t_l.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pnFrame_t_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnFrame_t_l.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_t_l.Name = "pnFrame_t_l"
        Me.pnFrame_t_l.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_t_l.TabIndex = 0
        '
        'pnFrame_t_r
        '
        Me.pnFrame_t_r.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.pnFrame_t_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_t_r.Location = New System.Drawing.Point(331, 0)
        Me.pnFrame_t_r.Name = "pnFrame_t_r"
        Me.pnFrame_t_r.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_t_r.TabIndex = 1
        '
        'pnFrame_b
        '
        Me.pnFrame_b.Controls.Add(Me.pnFrame_b_l)
        Me.pnFrame_b.Controls.Add(Me.pnFrame_b_r)
        Me.pnFrame_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnFrame_b.Location = New System.Drawing.Point(0, 309)
        Me.pnFrame_b.Name = "pnFrame_b"
        Me.pnFrame_b.Size = New System.Drawing.Size(340, 9)
        Me.pnFrame_b.TabIndex = 2
        '
        'pnFrame_b_l
        '
        Me.pnFrame_b_l.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.pnFrame_b_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnFrame_b_l.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_b_l.Name = "pnFrame_b_l"
        Me.pnFrame_b_l.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_b_l.TabIndex = 0
        '
        'pnFrame_b_r
        '
        Me.pnFrame_b_r.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pnFrame_b_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_b_r.Location = New System.Drawing.Point(331, 0)
        Me.pnFrame_b_r.Name = "pnFrame_b_r"
        Me.pnFrame_b_r.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_b_r.TabIndex = 1
        '
        'pnFrame_l
        '
        Me.pnFrame_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnFrame_l.Location = New System.Drawing.Point(0, 33)
        Me.pnFrame_l.Name = "pnFrame_l"
        Me.pnFrame_l.Size = New System.Drawing.Size(9, 276)
        Me.pnFrame_l.TabIndex = 3
        '
        'pnFrame_r
        '
        Me.pnFrame_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_r.Location = New System.Drawing.Point(331, 33)
        Me.pnFrame_r.Name = "pnFrame_r"
        Me.pnFrame_r.Size = New System.Drawing.Size(9, 276)
        Me.pnFrame_r.TabIndex = 4
        '
        'pnWhite
        '
        Me.pnWhite.BackColor = System.Drawing.Color.White
        Me.pnWhite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnWhite.Location = New System.Drawing.Point(18, 33)
        Me.pnWhite.Name = "pnWhite"
        Me.pnWhite.Size = New System.Drawing.Size(304, 166)
        Me.pnWhite.TabIndex = 5
        '
        'pnWhite_l
        '
        Me.pnWhite_l.BackColor = System.Drawing.Color.White
        Me.pnWhite_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnWhite_l.Location = New System.Drawing.Point(9, 33)
        Me.pnWhite_l.Name = "pnWhite_l"
        Me.pnWhite_l.Size = New System.Drawing.Size(9, 166)
        Me.pnWhite_l.TabIndex = 6
        '
        'pnWhite_r
        '
        Me.pnWhite_r.BackColor = System.Drawing.Color.White
        Me.pnWhite_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnWhite_r.Location = New System.Drawing.Point(322, 33)
        Me.pnWhite_r.Name = "pnWhite_r"
        Me.pnWhite_r.Size = New System.Drawing.Size(9, 166)
        Me.pnWhite_r.TabIndex = 7
        '
        'pnBottControl
        '
        Me.pnBottControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBottControl.Controls.Add(Me.Button1)
        Me.pnBottControl.Controls.Add(Me.lbBottLogo)
        Me.pnBottControl.Controls.Add(Me.tbStatus)
        Me.pnBottControl.Controls.Add(Me.cmdRedo)
        Me.pnBottControl.Controls.Add(Me.cmdUndo)
        Me.pnBottControl.Controls.Add(Me.cmdGenerate)
        Me.pnBottControl.Controls.Add(Me.cmdEyeDropper)
        Me.pnBottControl.Controls.Add(Me.pbCurrentColor)
        Me.pnBottControl.Controls.Add(Me.trackL)
        Me.pnBottControl.Controls.Add(Me.lbL)
        Me.pnBottControl.Controls.Add(Me.trackC)
        Me.pnBottControl.Controls.Add(Me.lbC)
        Me.pnBottControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnBottControl.Location = New System.Drawing.Point(9, 199)
        Me.pnBottControl.Name = "pnBottControl"
        Me.pnBottControl.Size = New System.Drawing.Size(322, 110)
        Me.pnBottControl.TabIndex = 8
        '
        'lbC
        '
        Me.lbC.BackColor = System.Drawing.Color.Transparent
        Me.lbC.Location = New System.Drawing.Point(6, 8)
        Me.lbC.Name = "lbC"
        Me.lbC.Size = New System.Drawing.Size(12, 14)
        Me.lbC.TabIndex = 0
        '
        'trackC
        '
        Me.trackC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trackC.Location = New System.Drawing.Point(22, 0)
        Me.trackC.Maximum = 100
        Me.trackC.Name = "trackC"
        Me.trackC.Size = New System.Drawing.Size(294, 30)
        Me.trackC.TabIndex = 1
        Me.trackC.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trackC.Visible = False
        '
        'lbL
        '
        Me.lbL.BackColor = System.Drawing.Color.Transparent
        Me.lbL.Location = New System.Drawing.Point(6, 38)
        Me.lbL.Name = "lbL"
        Me.lbL.Size = New System.Drawing.Size(12, 14)
        Me.lbL.TabIndex = 2
        '
        'trackL
        '
        Me.trackL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trackL.Location = New System.Drawing.Point(22, 30)
        Me.trackL.Maximum = 100
        Me.trackL.Name = "trackL"
        Me.trackL.Size = New System.Drawing.Size(294, 30)
        Me.trackL.TabIndex = 3
        Me.trackL.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trackL.Visible = False
        '
        'pbCurrentColor
        '
        Me.pbCurrentColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.pbCurrentColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbCurrentColor.Image = My.Resources.Resources.color
        Me.pbCurrentColor.Location = New System.Drawing.Point(6, 62)
        Me.pbCurrentColor.Name = "pbCurrentColor"
        Me.pbCurrentColor.Size = New System.Drawing.Size(26, 26)
        Me.pbCurrentColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbCurrentColor.TabIndex = 4
        Me.pbCurrentColor.TabStop = False
        '
        'cmdEyeDropper
        '
        Me.cmdEyeDropper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdEyeDropper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEyeDropper.FlatAppearance.BorderSize = 0
        Me.cmdEyeDropper.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEyeDropper.Location = New System.Drawing.Point(36, 62)
        Me.cmdEyeDropper.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdEyeDropper.Name = "cmdEyeDropper"
        Me.cmdEyeDropper.Size = New System.Drawing.Size(26, 26)
        Me.cmdEyeDropper.TabIndex = 5
        Me.cmdEyeDropper.TabStop = False
        Me.cmdEyeDropper.UseVisualStyleBackColor = True
        '
        'cmdGenerate
        '
        Me.cmdGenerate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGenerate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdGenerate.FlatAppearance.BorderSize = 0
        Me.cmdGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGenerate.Location = New System.Drawing.Point(66, 62)
        Me.cmdGenerate.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(26, 26)
        Me.cmdGenerate.TabIndex = 6
        Me.cmdGenerate.TabStop = False
        Me.cmdGenerate.UseVisualStyleBackColor = True
        '
        'cmdUndo
        '
        Me.cmdUndo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUndo.Enabled = False
        Me.cmdUndo.FlatAppearance.BorderSize = 0
        Me.cmdUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUndo.Location = New System.Drawing.Point(96, 62)
        Me.cmdUndo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.Size = New System.Drawing.Size(26, 26)
        Me.cmdUndo.TabIndex = 7
        Me.cmdUndo.TabStop = False
        Me.cmdUndo.UseVisualStyleBackColor = True
        '
        'cmdRedo
        '
        Me.cmdRedo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdRedo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdRedo.Enabled = False
        Me.cmdRedo.FlatAppearance.BorderSize = 0
        Me.cmdRedo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRedo.Location = New System.Drawing.Point(126, 62)
        Me.cmdRedo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdRedo.Name = "cmdRedo"
        Me.cmdRedo.Size = New System.Drawing.Size(26, 26)
        Me.cmdRedo.TabIndex = 8
        Me.cmdRedo.TabStop = False
        Me.cmdRedo.UseVisualStyleBackColor = True
        '
        'tbStatus
        '
        Me.tbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbStatus.Location = New System.Drawing.Point(6, 91)
        Me.tbStatus.Multiline = True
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.ReadOnly = True
        Me.tbStatus.Size = New System.Drawing.Size(310, 16)
        Me.tbStatus.TabIndex = 9
        Me.tbStatus.TabStop = False
        '
        'lbBottLogo
        '
        Me.lbBottLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbBottLogo.BackColor = System.Drawing.Color.Transparent
        Me.lbBottLogo.Location = New System.Drawing.Point(272, 64)
        Me.lbBottLogo.Name = "lbBottLogo"
        Me.lbBottLogo.Size = New System.Drawing.Size(44, 22)
        Me.lbBottLogo.TabIndex = 10
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(10, 10)
        Me.Button1.TabIndex = 11
        Me.Button1.Visible = False
        '
        'frmPalette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(340, 318)
        Me.Controls.Add(Me.pnWhite)
        Me.Controls.Add(Me.pnWhite_l)
        Me.Controls.Add(Me.pnWhite_r)
        Me.Controls.Add(Me.pnBottControl)
        Me.Controls.Add(Me.pnFrame_l)
        Me.Controls.Add(Me.pnFrame_r)
        Me.Controls.Add(Me.pnTopControl)
        Me.Controls.Add(Me.pnFrame_t)
        Me.Controls.Add(Me.pnFrame_b)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.menuMain
        Me.Name = "frmPalette"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GenoPal Pro"
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.pnTopControl.ResumeLayout(False)
        Me.pnTopControl.PerformLayout()
        Me.pnFrame_t.ResumeLayout(False)
        Me.pnFrame_b.ResumeLayout(False)
        Me.pnBottControl.ResumeLayout(False)
        Me.pnBottControl.PerformLayout()
        CType(Me.pbCurrentColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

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
