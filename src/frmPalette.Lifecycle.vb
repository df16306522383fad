' Runs the main palette window from construction to close. The constructors build the sliders and
' the default palette, and they show the license dialog. Load then applies a start colour or
' palette file from the command line, or the saved settings. It also picks the skin and sets the
' diversity sliders. Slider and trackbar moves become the palette's dC and dL through a
' logarithmic mapping. On closing, the window writes its settings and one colour to the local data
' folder. Other handlers drag the borderless window, swap hover images from the current skin, and
' map keyboard shortcuts.
Option Strict On
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports VBOLock
Imports GenoColor.GenoColor
Partial Public Class frmPalette
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    Private pMargin As Integer = 9

    ''' <summary>
    ''' These start values are the Standard skin's colours. SetSkin replaces all three and applies
    ''' bgColor and fColor to the form, the sliders, the menu and the status box.
    ''' </summary>
    Private bgColor As Color = Color.FromArgb(238, 238, 238)
    Private lineColor As Color = Color.FromArgb(204, 204, 204)
    Private fColor As Color = Color.FromArgb(102, 102, 102)

    ''' <summary>
    ''' Every entry must be a frmColorSampler, because the number-key handler loops over it with
    ''' that type and an entry of any other type makes the cast throw.
    ''' </summary>
    Public SwatchesList As New ArrayList
    ''' <summary>
    ''' When this is above zero, closing asks whether the swatch windows should close with this one.
    ''' </summary>
    Public SwatchCount As Integer = 0
    ''' <summary>
    ''' Set during Load while the sliders are positioned from the palette, so the change handlers do
    ''' not write rounded values back into dC and dL.
    ''' </summary>
    Private _ignoreEvent As Boolean = False
    Private _Infocus As Boolean = True
    Private _SwatchEnabled As Boolean = False
    ''' <summary>
    ''' Passed to the slider constructors before SetSkin runs, so the sliders start in the Standard
    ''' look.
    ''' </summary>
    Private _activeSkin As frmPalette.Skin = Skin.Standard
#End Region

    ''' <summary>
    ''' Both buttons reuse the enabled-state handler with no sender or event data to choose their
    ''' image after the pointer leaves.
    ''' </summary>
    Private Sub cmdUndoRedo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUndo.MouseLeave, cmdRedo.MouseLeave
        cmdUndoRedo_EnabledChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The hover images come from the fields set by SetSkin, so hovering always shows the current
    ''' skin's artwork.
    ''' </summary>
    Private Sub cmdGenerate_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGenerate.MouseEnter
        cmdGenerate.BackgroundImage = _imgGenerateDown
    End Sub
    Private Sub cmdGenerate_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGenerate.MouseLeave
        cmdGenerate.BackgroundImage = _imgGenerate
    End Sub
    Private Sub cmdEyeDropper_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEyeDropper.MouseEnter
        cmdEyeDropper.BackgroundImage = _imgEyeDropperDown
    End Sub
    Private Sub cmdEyeDropper_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEyeDropper.MouseLeave
        cmdEyeDropper.BackgroundImage = _imgEyeDropper
    End Sub
    Private Sub cmdMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub cmdMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMinimize.MouseEnter
        cmdMinimize.BackgroundImage = _imgMinimizeDown
    End Sub
    Private Sub cmdMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMinimize.MouseLeave
        cmdMinimize.BackgroundImage = _imgMinimize
    End Sub
    Private Sub cmdClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.MouseEnter
        cmdClose.BackgroundImage = _imgCloseDown
    End Sub
    Private Sub cmdClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.MouseLeave
        cmdClose.BackgroundImage = _imgClose
    End Sub

#Region "Initialization Methods"
    ''' <summary>
    ''' Chains to New(True), so a window built without arguments shows the license dialog.
    ''' </summary>
    Public Sub New()
        Me.New(True)

    End Sub
#End Region

#Region "Function Methods"
    ''' <summary>
    ''' Loads one skin's image set into the _img fields that the hover handlers read, redraws the
    ''' frame panels and buttons, and then applies the shared colours.
    ''' </summary>
    Public Sub SetSkin(ByVal cSkin As Skin)
        ' Any value other than Black falls through to the Standard branch.
        If cSkin = Skin.Black Then
            menuTheme_Black.Checked = True
            menuTheme_Standard.Checked = False
            _activeSkin = Skin.Black
            _imgBack = My.Resources.nbback
            _imgBackDown = My.Resources.nbback_down
            _imgBackDisabled = My.Resources.nbback_disabled
            _imgFwd = My.Resources.nbfwd
            _imgFwdDown = My.Resources.nbfwd_down
            _imgFwdDisabled = My.Resources.nbfwd_disabled
            _imgEyeDropper = My.Resources.nbeyedropper
            _imgEyeDropperDown = My.Resources.nbeyedropper_down
            _imgGenerate = My.Resources.nbgenerate
            _imgGenerateDown = My.Resources.nbgenerate_down
            _imgGenoPal = My.Resources.bgenopal

            _imgMinimize = My.Resources.bmin
            _imgMinimizeDown = My.Resources.bmin_down
            _imgClose = My.Resources.bclose
            _imgCloseDown = My.Resources.bclose_down

            pnFrame_t.BackgroundImage = My.Resources.bframe_t
            pnFrame_t_l.BackgroundImage = My.Resources.bframe_t_l
            pnFrame_t_r.BackgroundImage = My.Resources.bframe_t_r
            pnFrame_l_top.BackgroundImage = My.Resources.bgradient_l
            pnFrame_r_top.BackgroundImage = My.Resources.bgradient_r
            pnFrame_l.BackgroundImage = My.Resources.bgradient_l
            pnFrame_r.BackgroundImage = My.Resources.bgradient_r
            pnFrame_b.BackgroundImage = My.Resources.bframe_b
            pnFrame_b_l.BackgroundImage = My.Resources.bframe_b_l
            pnFrame_b_r.BackgroundImage = My.Resources.bframe_b_r
            cmdEyeDropper.BackgroundImage = My.Resources.beyedropper

            ' The undo and redo images follow each button's current Enabled state, so a skin
            ' change keeps a disabled button looking disabled.
            If cmdUndo.Enabled Then
                cmdUndo.BackgroundImage = My.Resources.nbback
            Else
                cmdUndo.BackgroundImage = My.Resources.nbback_disabled
            End If
            If cmdRedo.Enabled Then
                cmdRedo.BackgroundImage = My.Resources.nbfwd
            Else
                cmdRedo.BackgroundImage = My.Resources.nbfwd_disabled
            End If
            cmdGenerate.BackgroundImage = My.Resources.nbgenerate
            ' A dark background for the black skin. The line colour matches Standard and the text
            ' colour is the same in both branches.
            bgColor = Color.FromArgb(51, 51, 51)
            lineColor = Color.FromArgb(204, 204, 204)
            fColor = Color.FromArgb(153, 153, 153)
            pnBottControl.BackgroundImage = My.Resources.bgradient
            menuMain.BackgroundImage = My.Resources.bgradient
            lbBottLogo.Image = My.Resources.bgenopal
            cmdClose.BackgroundImage = My.Resources.bclose
            cmdMinimize.BackgroundImage = My.Resources.bmin
            lbC.Image = My.Resources.bC
            lbL.Image = My.Resources.bL
            ' The custom sliders draw themselves, so they need the skin passed to them separately.
            sldC.cSkin = Skin.Black
            sldL.cSkin = Skin.Black

            lbBottLogo.Image = My.Resources.blogo

        Else
            menuTheme_Black.Checked = False
            menuTheme_Standard.Checked = True
            _activeSkin = Skin.Standard
            _imgBack = My.Resources.nback
            _imgBackDown = My.Resources.nback_down
            _imgBackDisabled = My.Resources.nback_disabled
            _imgFwd = My.Resources.nfwd
            _imgFwdDown = My.Resources.nfwd_down
            _imgFwdDisabled = My.Resources.nfwd_disabled
            _imgEyeDropper = My.Resources.eyedropper
            _imgEyeDropperDown = My.Resources.eyedropper_down
            _imgGenerate = My.Resources.ngenerate
            _imgGenerateDown = My.Resources.ngenerate_down
            _imgGenoPal = My.Resources.genopal

            _imgMinimize = My.Resources.min
            _imgMinimizeDown = My.Resources.min_down
            _imgClose = My.Resources.close
            _imgCloseDown = My.Resources.close_down

            _imgFrame_t = My.Resources.frame_t
            _imgFrame_t_l = My.Resources.frame_t_l
            _imgFrame_t_r = My.Resources.frame_t_r
            _imgFrame_l = My.Resources.frame_l
            _imgFrame_r = My.Resources.frame_r
            _imgFrame_b = My.Resources.frame_b
            _imgFrame_b_l = My.Resources.frame_b_l
            _imgFrame_b_r = My.Resources.frame_b_r

            pnFrame_t.BackgroundImage = My.Resources.frame_t
            pnFrame_t_l.BackgroundImage = My.Resources.frame_t_l
            pnFrame_t_r.BackgroundImage = My.Resources.frame_t_r
            pnFrame_l_top.BackgroundImage = My.Resources.frame_l
            pnFrame_r_top.BackgroundImage = My.Resources.frame_r
            pnFrame_l.BackgroundImage = My.Resources.frame_l
            pnFrame_r.BackgroundImage = My.Resources.frame_r
            pnFrame_b.BackgroundImage = My.Resources.frame_b
            pnFrame_b_l.BackgroundImage = My.Resources.frame_b_l
            pnFrame_b_r.BackgroundImage = My.Resources.frame_b_r
            cmdEyeDropper.BackgroundImage = My.Resources.eyedropper
            If cmdUndo.Enabled Then
                cmdUndo.BackgroundImage = My.Resources.nback
            Else
                cmdUndo.BackgroundImage = My.Resources.nback_disabled
            End If
            If cmdRedo.Enabled Then
                cmdRedo.BackgroundImage = My.Resources.nfwd
            Else
                cmdRedo.BackgroundImage = My.Resources.nfwd_disabled
            End If
            cmdGenerate.BackgroundImage = My.Resources.ngenerate
            bgColor = Color.FromArgb(238, 238, 238)
            lineColor = Color.FromArgb(204, 204, 204)
            fColor = Color.FromArgb(153, 153, 153)
            ' Clearing the gradient images lets the panel and menu show the plain bgColor set
            ' below.
            pnBottControl.BackgroundImage = Nothing
            menuMain.BackgroundImage = Nothing
            lbBottLogo.Image = My.Resources.genopal
            cmdClose.BackgroundImage = My.Resources.close
            cmdMinimize.BackgroundImage = My.Resources.min
            lbC.Image = My.Resources.C
            lbL.Image = My.Resources.L
            sldC.cSkin = Skin.Standard
            sldL.cSkin = Skin.Standard

            lbBottLogo.Image = My.Resources.logo
        End If
        ' Applied after either branch, so the colours chosen above reach the form and its controls
        ' in one place.
        Me.BackColor = bgColor
        sldC.BackColor = bgColor
        sldL.BackColor = bgColor
        menuMain.BackColor = bgColor
        menuMain.ForeColor = fColor
        pnWhite.BackColor = Color.White
        tbStatus.BackColor = bgColor
        tbStatus.ForeColor = fColor

        ' Forces an immediate repaint so the whole window switches at once.
        Me.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' Runs in this order: designer setup, slider creation, the data folder, the license dialog,
    ''' and then the palette and colour picker, which depend on the folder and the dialog.
    ''' </summary>
    Public Sub New(ByVal ShowSplashScreen As Boolean)
        InitializeComponent()
        ' The sliders are created here, before SetSkin, with the starting skin and background.
        ' Load places them over the designer trackbars.
        sldC = New ctlSlider(_activeSkin, bgColor, 30)
        sldL = New ctlSlider(_activeSkin, bgColor, 30)

        Try
            ' This folder is shared with the settings read and write, the colour picker and the
            ' colour file written on close.
            Dir_LocalAppData = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\GenoPal Pro\1.0"
            If Dir(Dir_LocalAppData, FileAttribute.Normal) = "" Then
                Console.WriteLine("Creating Directory: " & Dir_LocalAppData)
                Directory.CreateDirectory(Dir_LocalAppData)
            End If
        Catch ex As Exception
            ' Any error while finding or creating the folder is shown and construction continues.
            MsgBox(ex.ToString)
        End Try

        Me.Text = "GenoPal Pro 1.0"
        ' The license form is always created, so _SwatchEnabled can be read below even when the
        ' dialog is not shown.
        fLicense = New frmLicense(True)
        If ShowSplashScreen Then
            fLicense.ShowDialog()
        End If

        _gc = New GenoColor.GenoColor
        ' ShowDialog blocks, so this reads the state the user left in the dialog.
        _SwatchEnabled = fLicense.SwatchEnabled
        ' The default palette sits 20 pixels down inside pnWhite and starts from the colour box's
        ' current colour.
        _palette = New GenoColor.PaletteControl_new
        With _palette
            .Location = New Point(0, 20)
            .StartColor = pbCurrentColor.BackColor
            .Show()
        End With
        pnWhite.Controls.Add(_palette)
        ' The colour picker gets the palette's colour table and the data folder, both of which
        ' exist only after the lines above.
        fColorPicker = New frmColorPicker(_palette.gcFileIO.htColors, Dir_LocalAppData)
    End Sub

    ''' <summary>
    ''' Opens a window around a palette that already exists. New(False) skips the license dialog and
    ''' builds a default palette, which is then disposed and replaced. _paletteFromFile tells Load
    ''' to keep this palette's layout instead of the saved one.
    ''' </summary>
    Public Sub New(ByVal StartPalette As GenoColor.PaletteControl_new)
        Me.New(False)
        _palette.Dispose()
        _palette = StartPalette
        _paletteFromFile = True
        pbCurrentColor.BackColor = _palette.StartColor
        pnWhite.Controls.Add(_palette)
        ' Runs the layout handler directly so the window resizes to the new palette.
        _palette_PaletteControl_LayoutChangeEvent(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shows the license dialog modally. The console line is its only other effect.
    ''' </summary>
    Private Sub ShowLic()
        Console.WriteLine("Showing threaded license screen")
        fLicense.ShowDialog()
    End Sub

    ''' <summary>
    ''' Places the sliders, then applies the command line or the saved settings, the skin, the
    ''' slider positions, the window size and shape, and the tooltips, in that order.
    ''' </summary>
    Private Sub frmPalette_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.CenterScreen
        menuTheme.Visible = True
        menuCustom.Visible = True
        menuMode_DuoColors.Visible = True
        menuEdit_3.Visible = True

        ' The custom sliders take the trackbars' position, width and anchor, so they occupy the
        ' same place and resize the same way.
        sldC.Location = trackC.Location
        sldL.Location = trackL.Location
        sldC.Width = trackC.Width
        sldL.Width = trackL.Width
        pnBottControl.Controls.Add(sldC)
        pnBottControl.Controls.Add(sldL)
        AddHandler sldC.SliderValue_Changed, AddressOf SliderCValue_Changed
        AddHandler sldL.SliderValue_Changed, AddressOf SliderLValue_Changed
        sldC.Anchor = trackC.Anchor
        sldL.Anchor = trackL.Anchor

        ' Four arguments give a start colour from positions 1 to 3, and position 0 is not read.
        ' For example, "x 255 128 0" gives RGB (255,128,0). A value that is not numeric, or that
        ' lies outside 0 to 255, throws here.
        If My.Application.CommandLineArgs.Count = 4 Then
            Dim r, g, b As Integer
            r = CInt(My.Application.CommandLineArgs(1))
            g = CInt(My.Application.CommandLineArgs(2))
            b = CInt(My.Application.CommandLineArgs(3))
            _palette.StartColor = Color.FromArgb(r, g, b)
            pbCurrentColor.BackColor = _palette.StartColor
        ElseIf My.Application.CommandLineArgs.Count = 2 Then
            ' With two arguments, position 1 is taken as a palette file path.
            Dim sFile As String = My.Application.CommandLineArgs(1)
            Try
                ' The default palette is disposed before the load. Any failure ends the whole
                ' application after the message.
                _palette.Dispose()
                _palette = _palette.gcFileIO.Load(sFile)
                pnWhite.Controls.Add(_palette)
                pbCurrentColor.BackColor = _palette.StartColor
                tbStatus.Text = "Palette loaded."
            Catch ex As Exception
                MsgBox("Unable to load " & sFile & ".", MsgBoxStyle.Critical)
                End
            End Try
        Else
            ' Saved settings are read only when no start colour or file was given. The loaded
            ' layout is kept as the last custom size.
            ' A window opened from a file keeps the file's layout and takes only the other settings.
            modReadWriteINI.ReadINIData(Dir_LocalAppData, Me, If(_paletteFromFile, New GenoColor.PaletteControl_new, _palette))
        End If
        ' Every start keeps its layout as the last custom size, and the on-top setting applies
        ' once it has been read.
        _lastCustomWidth = _palette.cWidth
        _lastCustomHeight = _palette.cHeight
        _lastCustomGap = _palette.cGap
        _lastCustomRows = _palette.Rows
        _lastCustomCols = _palette.Cols
        Me.TopMost = menuAlwaysOnTop.Checked

        ' The menu check marks may have come from the saved settings. If neither is checked,
        ' Standard is used.
        If menuTheme_Standard.Checked Then
            SetSkin(Skin.Standard)
        ElseIf menuTheme_Black.Checked Then
            SetSkin(Skin.Black)
        Else
            SetSkin(Skin.Standard)
        End If

        _ignoreEvent = True
        ' This is the inverse of the logarithmic mapping in the change handlers: value = M −
        ' M^((100 − d)/100). For example, with M = 100 and dC = 50 the value is 100 − 10 = 90. dC
        ' = 0 gives 0, and dC = 100 gives M − 1.
        sldC.SliderValue = CInt(sldC.SliderMaximum - sldC.SliderMaximum ^ ((100 - _palette.dC) / 100))
        trackC.Value = CInt(trackC.Maximum - trackC.Maximum ^ ((100 - _palette.dC) / 100))
        sldL.SliderValue = CInt(sldL.SliderMaximum - sldL.SliderMaximum ^ ((100 - _palette.dL) / 100))
        trackL.Value = CInt(trackL.Maximum - trackL.Maximum ^ ((100 - _palette.dL) / 100))
        _ignoreEvent = False

        ' The window is sized for the palette before its height and width are recorded as the
        ' original size.
        _palette_PaletteControl_LayoutChangeEvent(Nothing, Nothing)
        _OriHeight = Me.Height
        _OriWidth = Me.Width
        ' Clips the window to rounded corners of radius 9 over its full current size.
        modGUI.ClipRoundCorners(Me, 0, 0, Me.Width, Me.Height, 9)

        ' Tooltips are attached to the labels as well as the sliders, so hovering either one
        ' explains the control.
        AddToolTips(cmdEyeDropper, "Eye-Dropper", "Pick colors from anywhere on your screen.")
        AddToolTips(pbCurrentColor, "Color Picker", "Pick a start colors.")
        AddToolTips(sldC, "Color Diversity", "Increase/Decrease the color diversity of suggested colors.")
        AddToolTips(lbC, "Color Diversity", "Increase/Decrease the color diversity of suggested colors.")
        AddToolTips(sldL, "Lightness Diversity", "Increase/Decrease the lightness diversity of suggested colors.")
        AddToolTips(lbL, "Lightness Diversity", "Increase/Decrease the lightness diversity of suggested colors.")
        AddToolTips(cmdUndo, "Undo", "Undo changes.")
        AddToolTips(cmdRedo, "Redo", "Redo changes")
        AddToolTips(cmdGenerate, "Suggest More", "Suggest more colors based on the current start color.")
    End Sub

    ''' <summary>
    ''' Ignores the value argument and reads SliderValue instead. It sets dC = 100 − 100·log10(M −
    ''' v)/log10(M). For example, with M = 100 and v = 90, log10(10)/log10(100) = 0.5, so dC = 50.
    ''' Moves near the right end change dC the most.
    ''' </summary>
    Private Sub SliderCValue_Changed(ByVal value As Integer)
        If _ignoreEvent Then Exit Sub
        Dim x, v As Integer

        v = sldC.SliderValue
        Console.WriteLine("C: " & CStr(v))
        x = sldC.SliderMaximum
        ' At the maximum, M − v is 0 and Log10(0) has no finite value, so this case is set to 100
        ' directly.
        If x - v = 0 Then
            _palette.dC = 100
        Else
            _palette.dC = CInt(100 - 100 * (Log10(x - v) / Log10(x)))
        End If
    End Sub
    ''' <summary>
    ''' The same logarithmic mapping as SliderCValue_Changed, writing to dL from the lightness
    ''' slider.
    ''' </summary>
    Private Sub SliderLValue_Changed(ByVal value As Integer)
        If _ignoreEvent Then Exit Sub
        Dim x, v As Integer

        v = sldL.SliderValue
        Console.WriteLine("L: " & CStr(v))
        x = sldL.SliderMaximum
        If x - v = 0 Then
            _palette.dL = 100
        Else
            _palette.dL = CInt(100 - 100 * (Log10(x - v) / Log10(x)))
        End If
    End Sub

    ''' <summary>
    ''' Activation and deactivation pass the window's focus state to PaletteState.
    ''' </summary>
    Private Sub frmPalette_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        PaletteState(True)
    End Sub
    Private Sub frmPalette_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        PaletteState(False)
    End Sub
    Private Sub frmPalette_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        Console.WriteLine("dragenter form")
    End Sub

    ''' <summary>
    ''' Saves state when the window closes. Nothing here cancels the close, even when writing fails.
    ''' </summary>
    Private Sub frmPalette_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim sHex As String
        Dim cColor As Color

        ' If swatch windows are open and the answer is anything but Yes, they are un-owned so they
        ' stay open after this window closes. On Yes they stay owned and close with it.
        If SwatchCount > 0 AndAlso MsgBox("Close all Swatches?", MsgBoxStyle.YesNo, "Closing GenoPal...") <> MsgBoxResult.Yes Then
            For Each f As Form In SwatchesList
                f.Owner = Nothing
            Next
        End If

        ' The settings are written before the colour file, so a failure in the colour file does
        ' not affect them.
        modReadWriteINI.WriteINIData(Dir_LocalAppData, Me, _palette)

        ' The first selected colour is saved. If nothing is selected, the colour box's colour is
        ' saved instead.
        If _palette.SelectedColors.Count = 0 Then
            cColor = pbCurrentColor.BackColor
        Else
            cColor = CType(_palette.SelectedColors(0), Color)
        End If
        sHex = _gc.RGBtoHEX(cColor.R, cColor.G, cColor.B)

        Try
            ' Writes a single "#" followed by the hex value. Errors only go to the console.
            Using sw As New StreamWriter(Dir_LocalAppData & "\color.txt")
                sw.Write("#" & sHex)
                sw.Close()
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Records the press point in the sender's own coordinates. Each listed control reports both
    ''' its press and its moves in its own coordinates, so any of them can act as a drag handle.
    ''' </summary>
    Private Sub frmPalette_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, pnFrame_b.MouseDown, pnFrame_t.MouseDown, pnFrame_l.MouseDown, pnFrame_r.MouseDown, pnWhite.MouseDown, pnWhite_r.MouseDown, pnWhite_l.MouseDown, menuMain.MouseDown, pnBottControl.MouseDown, pnTopControl.MouseDown, pnFrame_r_top.MouseDown, pnFrame_l_top.MouseDown, lbBottLogo.MouseDown
        _x = e.X
        _y = e.Y
    End Sub
    Private Sub frmPalette_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, pnFrame_b.MouseMove, pnFrame_t.MouseMove, pnFrame_l.MouseMove, pnFrame_r.MouseMove, pnWhite.MouseMove, pnWhite_r.MouseMove, pnWhite_l.MouseMove, menuMain.MouseMove, pnBottControl.MouseMove, pnTopControl.MouseMove, pnFrame_r_top.MouseMove, pnFrame_l_top.MouseMove, lbBottLogo.MouseMove
        ' Only a left-button drag moves the window, by the distance the pointer has moved from the
        ' recorded press point.
        If e.Button = MouseButtons.Left Then
            Me.Location = New Point(Me.Left + (e.X - _x), Me.Top + (e.Y - _y))
        End If
    End Sub

#Region "Control Events"
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the same logarithmic mapping as SliderCValue_Changed, but for the designer trackbar,
    ''' and sets dC.
    ''' </summary>
    Private Sub trackC_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trackC.Scroll
        If _ignoreEvent Then Exit Sub
        Dim x, v As Integer

        v = trackC.Value
        x = trackC.Maximum
        If x - v = 0 Then
            _palette.dC = 100
        Else
            _palette.dC = CInt(100 - 100 * (Log10(x - v) / Log10(x)))
        End If
    End Sub
    ''' <summary>
    ''' The trackbar counterpart for lightness, which sets dL.
    ''' </summary>
    Private Sub trackL_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trackL.Scroll
        If _ignoreEvent Then Exit Sub

        Dim x, v As Integer
        v = trackL.Value
        x = trackL.Maximum
        If x - v = 0 Then
            _palette.dL = 100
        Else
            _palette.dL = CInt(100 - 100 * (Log10(x - v) / Log10(x)))
        End If
    End Sub

    Private Sub _palette_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _palette.DragEnter
        Console.WriteLine("Drag entered")
    End Sub
    ''' <summary>
    ''' An exact Alt modifier shows a move cursor until any key is released. Ctrl with Z, Y, N, O or
    ''' S calls the undo, redo, new, open and save-as handlers, and undo and redo run only while
    ''' their buttons are enabled. Esc clears the status text.
    ''' </summary>
    Private Sub _palette_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _palette.KeyDown
        If e.Modifiers = Keys.Alt Then
            _palette.Cursor = Cursors.SizeAll
        ElseIf e.Modifiers = Keys.Control Then
            If e.KeyCode = Keys.Z Then
                If cmdUndo.Enabled Then
                    cmdUndo_Click(Nothing, Nothing)
                End If
            ElseIf e.KeyCode = Keys.Y Then
                If cmdRedo.Enabled Then
                    cmdRedo_Click(Nothing, Nothing)
                End If
            ElseIf e.KeyCode = Keys.N Then
                menuNew_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.O Then
                menuOpen_Click(Nothing, Nothing)
            ElseIf e.KeyCode = Keys.S Then
                menuSaveAs_Click(Nothing, Nothing)

            End If

        ElseIf e.KeyCode = Keys.Escape Then
            tbStatus.Text = ""
        ElseIf e.KeyCode = Keys.D1 Or e.KeyCode = Keys.NumPad1 Then
            menuShowHEX.Checked = False
            menuShowHSB.Checked = False
            menuShowRGB.Checked = True
            menuShowCMYK.Checked = False
            _palette_PaletteControl_SelectNewCellEvent(Nothing, _NewColorSelected)
            For Each f As frmColorSampler In SwatchesList
                f.ShowValue = ColorValueType.RGB
            Next
        ElseIf e.KeyCode = Keys.D2 Or e.KeyCode = Keys.NumPad2 Then
            menuShowHEX.Checked = True
            menuShowHSB.Checked = False
            menuShowRGB.Checked = False
            menuShowCMYK.Checked = False
            _palette_PaletteControl_SelectNewCellEvent(Nothing, _NewColorSelected)

            For Each f As frmColorSampler In SwatchesList
                f.ShowValue = ColorValueType.HEX
            Next
        ElseIf e.KeyCode = Keys.D3 Or e.KeyCode = Keys.NumPad3 Then
            menuShowHEX.Checked = False
            menuShowHSB.Checked = True
            menuShowRGB.Checked = False
            menuShowCMYK.Checked = False
            _palette_PaletteControl_SelectNewCellEvent(Nothing, _NewColorSelected)
            For Each f As frmColorSampler In SwatchesList
                f.ShowValue = ColorValueType.HSB
            Next
        ElseIf e.KeyCode = Keys.D4 Or e.KeyCode = Keys.NumPad4 Then
            menuShowHEX.Checked = False
            menuShowHSB.Checked = False
            menuShowRGB.Checked = False
            menuShowCMYK.Checked = True
            _palette_PaletteControl_SelectNewCellEvent(Nothing, _NewColorSelected)
            For Each f As frmColorSampler In SwatchesList
                f.ShowValue = ColorValueType.CMYK
            Next

        End If


    End Sub

    ''' <summary>
    ''' Releasing any key restores the default cursor that Alt changed.
    ''' </summary>
    Private Sub _palette_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _palette.KeyUp
        _palette.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Stores the press point in the same _x and _y fields the window drag uses, in the palette's
    ''' own coordinates.
    ''' </summary>
    Private Sub _palette_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _palette.MouseDown
        _x = e.X
        _y = e.Y
    End Sub
#End Region


End Class
