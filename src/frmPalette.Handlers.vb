Partial Public Class frmPalette
    Inherits System.Windows.Forms.Form

    Public Enum Skin
        Black
        Standard
    End Enum

    Public Enum ColorValueType
        RGB
        HEX
        HSB
        CMYK
    End Enum


    ''' <summary>
    ''' Check marks are rebuilt from the palette's current state each time the menu opens, not from
    ''' the last item clicked.
    ''' </summary>
    Private Sub menuLayout_DropDownOpening(sender As Object, e As EventArgs) Handles menuLayout.DropDownOpening
        ' Duo colour mode always uses the sixteen-patch layout, so every layout entry is disabled
        ' and only sixteen-patch is shown checked.
        If menuMode_DuoColors.Checked Then
            Dim mnu As ToolStripMenuItem
            For Each mnu In menuLayout.DropDownItems
                mnu.Enabled = False
                mnu.Checked = False
            Next
            menu16patch.Checked = True

        Else
            Dim mnu As ToolStripMenuItem
            For Each mnu In menuLayout.DropDownItems
                mnu.Enabled = True
                mnu.Checked = False
            Next

            If _palette.Style = GenoColor.PaletteControl_new.pStyle.eFourPatch Then
                menu4patch.Checked = True

            ElseIf _palette.Style = GenoColor.PaletteControl_new.pStyle.eSixteenPatch Then
                menu16patch.Checked = True

            ElseIf _palette.Style = GenoColor.PaletteControl_new.pStyle.eCustom Then

                ' Slim and huge are custom styles told apart only by these exact sizes. Slim is 17
                ' rows, 5 columns and 17-pixel cells. Huge is 17 rows, 30 columns and 30-pixel
                ' cells. Both have a 1-pixel gap, and any other custom size shows as custom.
                If _palette.Rows = 17 And _palette.Cols = 5 And _
                    _palette.cWidth = 17 And _palette.cHeight = 17 And _palette.cGap = 1 Then
                    'slim
                    menuSlim.Checked = True

                ElseIf _palette.Rows = 17 And _palette.Cols = 30 And _
                    _palette.cWidth = 30 And _palette.cHeight = 30 And _palette.cGap = 1 Then
                    'huge
                    menuHuge.Checked = True

                Else
                    menuCustom.Checked = True

                End If
            Else
                ' Any style other than four-patch, sixteen-patch or custom also falls back to the
                ' custom check.
                menuCustom.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three modes: clearing every check and then checking the sender keeps
    ''' exactly one mode selected.
    ''' </summary>
    Private Sub menuMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuMode_DuoColors.Click, menuMode_Standard.Click, menuMode_Saturated.Click
        menuMode_DuoColors.Checked = False
        menuMode_Saturated.Checked = False
        menuMode_Standard.Checked = False
        DirectCast(sender, ToolStripMenuItem).Checked = True
        ' Shown by default here and hidden again only when duo colour mode is chosen below.
        pbCurrentColor.Visible = True
        cmdEyeDropper.Visible = True

        If menuMode_Saturated.Checked Then
            'saturated mode
            _palette.DuoColorMode = False
            ' Saturated mode limits saturation to 0.7 through 1.0; standard and duo modes use the
            ' full range 0 to 1.
            _palette.MinSaturation = 0.7
            _palette.MaxSaturation = 1.0
            _palette.StartColor = _palette.StartColor

        Else
            'standard mode
            _palette.MinSaturation = 0
            _palette.MaxSaturation = 1.0

            If menuMode_DuoColors.Checked Then
                pbCurrentColor.Visible = False
                cmdEyeDropper.Visible = False
                ' Duo mode forces sixteen-patch before the flag is set, matching the layout menu,
                ' which is locked to sixteen-patch in this mode.
                _palette.SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eSixteenPatch, 1, 1, 1, 1, 0)
                _palette.DuoColorMode = True
            Else
                _palette.DuoColorMode = False
                _palette.StartColor = _palette.StartColor
            End If
        End If
        SetUndoRedoButtons()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' A swap is a new action, so nothing left to redo still applies and the redo button is
    ''' disabled.
    ''' </summary>
    Private Sub _palette_PaletteControl_CellSwappedEvent(Cell1_Idx As Integer, Cell2_Idx As Integer) Handles _palette.PaletteControl_CellSwappedEvent
        pbCurrentColor.BackColor = _palette.StartColor
        cmdUndo.Enabled = _palette.CanUndo
        cmdRedo.Enabled = False
    End Sub

    Private Sub menuLicense_Click(sender As System.Object, e As System.EventArgs) Handles menuLicense.Click
        Dim fLicense As New frmLicense(False)
        fLicense.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both stacks are cleared once the form is first shown, so changes made while setting the form
    ''' up cannot be undone.
    ''' </summary>
    Private Sub frmPalette_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        _palette.ClearUndo()
        _palette.ClearRedo()
    End Sub

    Private Sub menuCheckForUpdates_Click(sender As System.Object, e As System.EventArgs) Handles menuCheckForUpdates.Click
        Try
            ' Any failure to open the address only sets the status text.
            Process.Start(WEB_PROGRAM)
        Catch ex As Exception
            tbStatus.Text = "Unable to connect."
        End Try
    End Sub

    Private Sub menuGettingStarted_Click(sender As System.Object, e As System.EventArgs) Handles menuGettingStarted.Click
        Try
            ' Dir returns an empty string when the file is absent, so the manual is opened only if
            ' it exists in the local data folder.
            If Dir(Dir_LocalAppData & "\" & NAME_MANUAL_PC, FileAttribute.Normal) <> "" Then
                Process.Start(Dir_LocalAppData & "\" & NAME_MANUAL_PC)
                ' These status texts name the manual file directly and do not follow a change to
                ' NAME_MANUAL_PC.
                tbStatus.Text = "gPpro1.0_User_Manual.pdf loaded."
            Else
                tbStatus.Text = "gPpro1.0_User_Manual.pdf file not found."
            End If
        Catch ex As Exception
            ' Also reached when no program is registered to open the file.
            tbStatus.Text = "Unable to load : " & NAME_MANUAL_PC
        End Try

    End Sub


    Private Sub AddToolTips(ByVal ctrl As Control, ByVal title As String, ByVal txt As String)
        Dim t As New ToolTip()
        t.UseAnimation = True
        t.UseFading = False
        t.IsBalloon = True
        ' The delay is in milliseconds: the balloon appears after one second of hovering.
        t.InitialDelay = 1000
        t.ToolTipTitle = title
        t.SetToolTip(ctrl, txt)
    End Sub

#Region "Theme"

    Private Sub menuTheme_Standard_Click(sender As System.Object, e As System.EventArgs) Handles menuTheme_Standard.Click
        ' The active skin is kept so the colour picker dialog opens in the same theme.
        _activeSkin = Skin.Standard
        SetSkin(_activeSkin)
    End Sub

    Private Sub menuTheme_Black_Click(sender As System.Object, e As System.EventArgs) Handles menuTheme_Black.Click
        _activeSkin = Skin.Black
        SetSkin(_activeSkin)
    End Sub

#End Region

    Private Sub _palette_PaletteControl_ColorPickerEvent(ByVal c As System.Drawing.Color, ByVal tag As Integer) Handles _palette.PaletteControl_ColorPickerEvent
        ' The picked colour replaces c. Tag 1 or 2 selects which duo colour receives it, and with
        ' any other tag the choice is dropped.
        c = fColorPicker.ShowDialog(_activeSkin, bgColor, fColor, c)

        If tag = 1 Then
            'duo color 1
            _palette.DuoColor1 = c
        ElseIf tag = 2 Then
            'duo color2
            _palette.DuoColor2 = c
        Else
            Console.WriteLine("No tag?")
        End If
        SetUndoRedoButtons()
    End Sub

#Region "Palette Events"

    ''' <summary>
    ''' True after New(StartPalette), so frmPalette_Load keeps the opened palette's layout instead of
    ''' the one saved in Conf.ini.
    ''' </summary>
    Private _paletteFromFile As Boolean = False

    ''' <summary>
    ''' The format of the checked Show item; RGB when none of the others is checked.
    ''' </summary>
    Private Function CheckedValueType() As ColorValueType
        If menuShowHEX.Checked Then Return ColorValueType.HEX
        If menuShowHSB.Checked Then Return ColorValueType.HSB
        If menuShowCMYK.Checked Then Return ColorValueType.CMYK
        Return ColorValueType.RGB
    End Function

    ''' <summary>
    ''' Keeps the selected colour and writes it to tbStatus as frmColorSampler writes its value.
    ''' Also called with Nothing as sender to rewrite the last colour in a new format.
    ''' </summary>
    Private Sub _palette_PaletteControl_SelectNewCellEvent(ByVal sender As Object, ByVal c As Color) Handles _palette.PaletteControl_SelectNewCellEvent
        _NewColorSelected = c
        Select Case CheckedValueType()
            Case ColorValueType.HEX
                tbStatus.Text = "HEX: " & _gc.RGBtoHEX(c.R, c.G, c.B)
            Case ColorValueType.HSB
                Dim h, s, b As Double
                _gc.RGBtoHSB(c, h, s, b)
                tbStatus.Text = "HSB: " & CInt(h) & ", " & CInt(s * 100) & ", " & CInt(b * 100)
            Case ColorValueType.CMYK
                Dim cc, m, y, k As Integer
                _gc.RGBtoCMYK(c.R, c.G, c.B, cc, m, y, k)
                tbStatus.Text = "CMYK: " & cc & ", " & m & ", " & y & ", " & k
            Case Else
                tbStatus.Text = "RGB: " & c.R & ", " & c.G & ", " & c.B
        End Select
    End Sub

    ''' <summary>
    ''' Fits the window around the palette: pnWhite holds it with pMargin all round, the bottom
    ''' panel and frames keep their sizes, and the window is never narrower than MINWIDTH (the
    ''' palette is then centred). Called with Nothing arguments after the palette is swapped.
    ''' </summary>
    Private Sub _palette_PaletteControl_LayoutChangeEvent(ByVal sender As Object, ByVal e As EventArgs) Handles _palette.PaletteControl_LayoutChangeEvent
        Dim sides As Integer = pnFrame_l.Width + pnWhite_l.Width + pnWhite_r.Width + pnFrame_r.Width
        Dim w As Integer = _palette.Width + 2 * pMargin + sides
        If w < MINWIDTH Then w = MINWIDTH

        Me.Size = New Size(w, pnFrame_t.Height + pnTopControl.Height + _palette.Height + 2 * pMargin + pnBottControl.Height + pnFrame_b.Height)
        _palette.Location = New Point((w - sides - _palette.Width) \ 2, pMargin)

        nonPaletteWidth = Me.Width - _palette.Width
        nonPaletteHeight = Me.Height - _palette.Height
        modGUI.ClipRoundCorners(Me, 0, 0, Me.Width, Me.Height, 9)
        pnWhite.Invalidate()
    End Sub

    ''' <summary>
    ''' With Auto Hide checked, an inactive window folds down to its frame and bottom panel, and
    ''' unfolds again when it is active.
    ''' </summary>
    Private Sub PaletteState(ByVal active As Boolean)
        _Infocus = active
        If menuAutoHide.Checked Then
            If active Then
                Me.Height = _palette.Height + nonPaletteHeight
            Else
                Me.Height = nonPaletteHeight
            End If
            modGUI.ClipRoundCorners(Me, 0, 0, Me.Width, Me.Height, 9)
        End If
    End Sub

    ''' <summary>
    ''' A cell dragged out of the palette becomes a swatch window at the pointer, owned by this
    ''' window and counted until it closes.
    ''' </summary>
    Private Sub _palette_PaletteControl_NewSwatchEvent(ByVal c As Color) Handles _palette.PaletteControl_NewSwatchEvent
        If Not _SwatchEnabled Then Exit Sub

        Dim f As New frmColorSampler(_activeSkin, c, bgColor, fColor, CheckedValueType())
        f.Location = Cursor.Position
        f.Owner = Me
        AddHandler f.FormClosed, AddressOf Swatch_FormClosed
        f.Show()
        SwatchesList.Add(f)
        SwatchCount += 1
    End Sub

    Private Sub Swatch_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        SwatchesList.Remove(sender)
        SwatchCount -= 1
    End Sub

    ''' <summary>
    ''' The swatches still owned (the user said Yes to closing them) close with the window; Mono
    ''' does not close owned forms by itself.
    ''' </summary>
    Private Sub frmPalette_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        For Each f As Form In Me.OwnedForms
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' With Alt and the left button held the palette ignores the mouse, and the window moves
    ''' from the point stored by _palette_MouseDown.
    ''' </summary>
    Private Sub _palette_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _palette.MouseMove
        If e.Button = MouseButtons.Left And Control.ModifierKeys = Keys.Alt Then
            Me.Location = New Point(Me.Left + (e.X - _x), Me.Top + (e.Y - _y))
        End If
    End Sub

    Private Sub pnWhite_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnWhite.Paint
        modGUI.PaintPaletteBorder(pnWhite, _palette.Left - pMargin, 0, _palette.Width + 2 * pMargin, pnWhite.Height)
    End Sub

#End Region

#Region "Undo and Redo"

    ''' <summary>
    ''' Called after every change of the cells, so the buttons (and through menuEdit's opening
    ''' the menu items and the keys) follow what the palette can undo and redo.
    ''' </summary>
    Private Sub SetUndoRedoButtons()
        cmdUndo.Enabled = _palette.CanUndo
        cmdRedo.Enabled = _palette.CanRedo
    End Sub

    Private Sub cmdUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUndo.Click, menuUndo.Click
        _palette.Undo()
        pbCurrentColor.BackColor = _palette.StartColor
        SetUndoRedoButtons()
    End Sub

    Private Sub cmdRedo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRedo.Click, menuRedo.Click
        _palette.Redo()
        pbCurrentColor.BackColor = _palette.StartColor
        SetUndoRedoButtons()
    End Sub

    ''' <summary>
    ''' Also called with Nothing arguments when the pointer leaves either button, so it reads
    ''' only the buttons themselves.
    ''' </summary>
    Private Sub cmdUndoRedo_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUndo.EnabledChanged, cmdRedo.EnabledChanged
        If cmdUndo.Enabled Then
            cmdUndo.BackgroundImage = _imgBack
        Else
            cmdUndo.BackgroundImage = _imgBackDisabled
        End If
        If cmdRedo.Enabled Then
            cmdRedo.BackgroundImage = _imgFwd
        Else
            cmdRedo.BackgroundImage = _imgFwdDisabled
        End If
    End Sub

    Private Sub menuEdit_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles menuEdit.DropDownOpening
        menuUndo.Enabled = cmdUndo.Enabled
        menuRedo.Enabled = cmdRedo.Enabled
    End Sub

#End Region

#Region "Start Color"

    ''' <summary>
    ''' True from a click on the eye-dropper until the next press of the mouse, which the window
    ''' captures wherever on the screen it happens.
    ''' </summary>
    Private _eyeDropping As Boolean = False

    Private Sub cmdGenerate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGenerate.Click
        _palette.Generate()
        SetUndoRedoButtons()
    End Sub

    ''' <summary>
    ''' The picker returns the colour passed in when it is closed without OK.
    ''' </summary>
    Private Sub pbCurrentColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbCurrentColor.Click
        Dim c As Color = fColorPicker.ShowDialog(_activeSkin, bgColor, fColor, _palette.StartColor)
        ' Closing the picker gives the start colour back, and the palette then stays as it is.
        If c.ToArgb() <> _palette.StartColor.ToArgb() Then _palette.StartColor = c
        pbCurrentColor.BackColor = _palette.StartColor
        SetUndoRedoButtons()
    End Sub

    Private Sub pbCurrentColor_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles pbCurrentColor.MouseEnter
        pbCurrentColor.Image = My.Resources.color_down
    End Sub

    Private Sub pbCurrentColor_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pbCurrentColor.MouseLeave
        pbCurrentColor.Image = My.Resources.color
    End Sub

    ''' <summary>
    ''' The capture is taken after the click has finished, since the button releases its own
    ''' capture when the click ends.
    ''' </summary>
    Private Sub cmdEyeDropper_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEyeDropper.Click
        _eyeDropping = True
        Me.Cursor = Cursors.Cross
        Me.BeginInvoke(New MethodInvoker(Sub() Me.Capture = True))
    End Sub

    ''' <summary>
    ''' Takes the screen pixel under the pointer as start colour.
    ''' </summary>
    Private Sub frmPalette_EyeDropper_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If Not _eyeDropping Then Exit Sub
        _eyeDropping = False
        Me.Capture = False
        Me.Cursor = Cursors.Default

        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(Cursor.Position, Point.Empty, New Size(1, 1))
            _palette.StartColor = bmp.GetPixel(0, 0)
        End Using
        pbCurrentColor.BackColor = _palette.StartColor
        SetUndoRedoButtons()
    End Sub

#End Region

#Region "Menus"

    Private Sub menuNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuNew.Click
        Dim f As New frmPalette(False)
        f.Show()
    End Sub

    Private Sub menuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuOpen.Click
        Dim dlg As New OpenFileDialog
        If dlg.ShowDialog() = DialogResult.OK Then
            OpenPalette(dlg.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Opens the palette file in a new window; a file that cannot be read only says so.
    ''' </summary>
    Friend Sub OpenPalette(ByVal sFile As String)
        Dim p As GenoColor.PaletteControl_new
        Try
            p = _palette.gcFileIO.Load(sFile)
        Catch ex As Exception
            MsgBox("Unable to load " & sFile & ".", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Dim f As New frmPalette(p)
        f.Show()
    End Sub

    Private Sub menuSaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuSaveAs.Click
        Dim dlg As New SaveFileDialog
        If dlg.ShowDialog() = DialogResult.OK Then
            SavePalette(dlg.FileName)
        End If
    End Sub

    Friend Sub SavePalette(ByVal sFile As String)
        _palette.gcFileIO.Save(sFile)
        tbStatus.Text = "Palette saved."
    End Sub

    Private Sub menuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Works as keys 1 to 4 do: one format checked, the status and open swatches follow.
    ''' </summary>
    Private Sub menuShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuShowRGB.Click, menuShowHEX.Click, menuShowHSB.Click, menuShowCMYK.Click
        menuShowRGB.Checked = False
        menuShowHEX.Checked = False
        menuShowHSB.Checked = False
        menuShowCMYK.Checked = False
        DirectCast(sender, ToolStripMenuItem).Checked = True

        _palette_PaletteControl_SelectNewCellEvent(Nothing, _NewColorSelected)
        For Each f As frmColorSampler In SwatchesList
            f.ShowValue = CheckedValueType()
        Next
    End Sub

    Private Sub menuSortBy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuSortByHue.Click, menuSortBySaturation.Click, menuSortByBrightness.Click
        If sender Is menuSortByHue Then
            _palette.Sort(GenoColor.PaletteControl_new.SortBy.Hue)
        ElseIf sender Is menuSortBySaturation Then
            _palette.Sort(GenoColor.PaletteControl_new.SortBy.Saturation)
        Else
            _palette.Sort(GenoColor.PaletteControl_new.SortBy.Brightness)
        End If
        SetUndoRedoButtons()
    End Sub

    Private Sub menuAlwaysOnTop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuAlwaysOnTop.Click
        menuAlwaysOnTop.Checked = Not menuAlwaysOnTop.Checked
        Me.TopMost = menuAlwaysOnTop.Checked
    End Sub

    Private Sub menuAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuAbout.Click
        MsgBox(NAME_PROGRAM & " " & VERDETAIL_PROGRAM & vbCr & NAME_COMPANY_FULL & vbCr & vbCr & _
               WEB_PROGRAM & vbCr & EMAIL_SUPPORT, MsgBoxStyle.Information, "About " & NAME_PROGRAM)
    End Sub

#End Region

#Region "Layout"

    Private Sub menuLayout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuLayout.Click
        menuLayout_DropDownOpening(sender, e)
    End Sub

    ''' <summary>
    ''' Slim and huge are the custom sizes menuLayout_DropDownOpening tells apart.
    ''' </summary>
    Private Sub menuLayoutItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu4patch.Click, menu16patch.Click, menuSlim.Click, menuHuge.Click
        If sender Is menu4patch Then
            _palette.SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eFourPatch, 1, 1, 1, 1, 0)
        ElseIf sender Is menu16patch Then
            _palette.SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eSixteenPatch, 1, 1, 1, 1, 0)
        ElseIf sender Is menuSlim Then
            _palette.SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eCustom, 17, 5, 17, 17, 1)
        Else
            _palette.SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eCustom, 17, 30, 30, 30, 1)
        End If
    End Sub

    ''' <summary>
    ''' The editor starts from the last custom values, which keep what was chosen on OK.
    ''' </summary>
    Private Sub menuCustom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuCustom.Click
        Dim fLayout As New frmCustomLayout
        If fLayout.ShowDialog(_activeSkin, bgColor, fColor, _lastCustomRows, _lastCustomCols, _lastCustomWidth, _lastCustomHeight, _lastCustomGap) = DialogResult.OK Then
            _palette.SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eCustom, _lastCustomRows, _lastCustomCols, _lastCustomWidth, _lastCustomHeight, _lastCustomGap)
        End If
        fLayout.Dispose()
    End Sub

    ''' <summary>
    ''' Stores where a corner was grabbed (screen coordinates) and the palette's size then.
    ''' </summary>
    Private Sub pnFrame_Corner_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnFrame_t_l.MouseDown, pnFrame_t_r.MouseDown, pnFrame_b_l.MouseDown, pnFrame_b_r.MouseDown
        Dim p As Point = DirectCast(sender, Control).PointToScreen(e.Location)
        _newX = p.X
        _newY = p.Y
        _newWidth = _palette.Width
        _newHeight = _palette.Height
    End Sub

    ''' <summary>
    ''' Dragging a corner makes the palette a custom one of as many of its cells as fit in the
    ''' dragged size; the left and top corners keep the opposite edges in place. Not in duo mode,
    ''' which stays sixteen-patch.
    ''' </summary>
    Private Sub pnFrame_Corner_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnFrame_t_l.MouseMove, pnFrame_t_r.MouseMove, pnFrame_b_l.MouseMove, pnFrame_b_r.MouseMove
        If e.Button <> MouseButtons.Left Or menuMode_DuoColors.Checked Then Exit Sub

        Dim p As Point = DirectCast(sender, Control).PointToScreen(e.Location)
        Dim dx As Integer = p.X - _newX
        Dim dy As Integer = p.Y - _newY
        Dim leftSide As Boolean = sender Is pnFrame_t_l Or sender Is pnFrame_b_l
        Dim topSide As Boolean = sender Is pnFrame_t_l Or sender Is pnFrame_t_r
        If leftSide Then dx = -dx
        If topSide Then dy = -dy

        With _palette
            Dim cols As Integer = (_newWidth + dx + .cGap) \ (.cWidth + .cGap)
            Dim rows As Integer = (_newHeight + dy + .cGap) \ (.cHeight + .cGap)
            If cols < 1 Then cols = 1
            If rows < 1 Then rows = 1
            If cols = .Cols And rows = .Rows Then Exit Sub

            Dim right As Integer = Me.Right
            Dim bottom As Integer = Me.Bottom
            .SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eCustom, rows, cols, .cWidth, .cHeight, .cGap)
            If leftSide Then Me.Left = right - Me.Width
            If topSide Then Me.Top = bottom - Me.Height
        End With
    End Sub

#End Region

End Class

''' <summary>
''' Paints tool strip backgrounds as vertical gradients drawn over the base rendering.
''' </summary>
Public Class thisRenderer
    Inherits ToolStripRenderer

    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)

        ' Runs from yellow at the top to the strip's own back colour at the bottom, covering
        ' everything the base call drew.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(e.AffectedBounds, Color.Yellow, e.BackColor, _
                System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(brush, e.AffectedBounds)
        brush.Dispose()
    End Sub

    Protected Overrides Sub OnRenderDropDownButtonBackground(e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderDropDownButtonBackground(e)

        ' Drop-down buttons get the same kind of gradient, from tomato at the top to the item's
        ' back colour.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(e.Item.Bounds, Color.Tomato, e.Item.BackColor, _
                    System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(brush, e.Item.Bounds)
        brush.Dispose()
    End Sub

End Class
