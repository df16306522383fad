Imports System.Linq
Imports System.Reflection
Imports GenoColor

''' <summary>
''' Reaches the main window's private palette and raises its mouse events as a user's presses do.
''' </summary>
Friend Module PaletteFormDriver

    ''' <summary>
    ''' _palette is a non-public instance property read by reflection; a missing property gives a
    ''' NullReferenceException and another type an InvalidCastException.
    ''' </summary>
    Friend Function Pal(ByVal f As frmPalette) As PaletteControl_new
        Return DirectCast(GetType(frmPalette).GetProperty("_palette", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), PaletteControl_new)
    End Function

    ''' <summary>
    ''' Calls a non-public instance method by name with one argument, such as a control's protected
    ''' On handlers; an exception in the handler comes out wrapped in a TargetInvocationException.
    ''' </summary>
    Friend Sub Raise(ByVal o As Object, ByVal method As String, ByVal e As EventArgs)
        o.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, {e})
    End Sub

    Friend Sub Mouse(ByVal ctrl As Control, ByVal method As String, ByVal pt As Point)
        ' A single left-button press, one click and no wheel delta, at pt in the control's client
        ' coordinates.
        Raise(ctrl, method, New MouseEventArgs(MouseButtons.Left, 1, pt.X, pt.Y, 0))
    End Sub

    ''' <summary>
    ''' The centre of cell i in the palette's client coordinates.
    ''' </summary>
    Friend Function CellPoint(ByVal p As PaletteControl_new, ByVal i As Integer) As Point
        ' Cells run row by row: index i sits in column i Mod Cols and row i \ Cols, each step
        ' being a cell plus the gap. E.g. on the 16-patch (4 columns, 40 by 40, gap 2) cell 5 is
        ' column 1, row 1, so both x and y are 42 + 20 = 62.
        Return New Point((i Mod p.Cols) * (p.cWidth + p.cGap) + p.cWidth \ 2, (i \ p.Cols) * (p.cHeight + p.cGap) + p.cHeight \ 2)
    End Function

    ''' <summary>
    ''' Press on cell i and release at pt (palette coordinates): on a cell a swap, outside a swatch.
    ''' </summary>
    Friend Sub Drag(ByVal p As PaletteControl_new, ByVal i As Integer, ByVal pt As Point)
        ' The press is always on the cell's centre, and only the release point decides between a
        ' swap and a swatch; DoEvents lets a new swatch window show.
        Mouse(p, "OnMouseDown", CellPoint(p, i))
        Mouse(p, "OnMouseUp", pt)
        Application.DoEvents()
    End Sub

    Friend Function Rgb(ByVal c As Color) As Integer
        ' ToArgb puts alpha in the top byte, and the mask keeps only red, green and blue, so a
        ' named colour and its FromArgb twin give the same number; e.g. Color.Red gives &HFF0000.
        Return c.ToArgb() And &HFFFFFF
    End Function

    Friend Function Rgbs(ByVal p As PaletteControl_new) As Integer()
        ' The cells' colours in order as RGB integers; a new array each call, so a saved one does
        ' not change with the palette.
        Return p.Cells.Select(Function(c) Rgb(c)).ToArray()
    End Function

    ''' <summary>
    ''' True when the box shows all its text: no word broken over two lines and the last character
    ''' inside the box.
    ''' </summary>
    Friend Function ShowsWhole(ByVal tb As TextBox) As Boolean
        ' start is the index of each word's first character and moves past the word and its one
        ' separating space.
        Dim start As Integer = 0
        For Each word As String In tb.Text.Split(" "c)
            ' A word broken by wrapping has its first and last character on different lines.
            If tb.GetLineFromCharIndex(start) <> tb.GetLineFromCharIndex(start + word.Length - 1) Then Return False
            start += word.Length + 1
        Next
        Dim last As Point = tb.GetPositionFromCharIndex(tb.TextLength - 1)
        ' The text must not be empty, since Substring(-1) throws; NoPadding measures the last
        ' character without the extra margin TextRenderer otherwise adds.
        Dim lastSize As Size = TextRenderer.MeasureText(tb.Text.Substring(tb.TextLength - 1), tb.Font, Size.Empty, TextFormatFlags.NoPadding)
        ' A first character left of 0 means the text is scrolled; the last character's corner plus
        ' its size must lie inside the client area.
        Return tb.GetPositionFromCharIndex(0).X >= 0 AndAlso last.X + lastSize.Width <= tb.ClientSize.Width AndAlso last.Y + lastSize.Height <= tb.ClientSize.Height
    End Function

    Friend Function Palettes() As List(Of frmPalette)
        ' A snapshot of the open main windows, so later windows can be found by comparing lists.
        Return Application.OpenForms.OfType(Of frmPalette)().ToList()
    End Function

    ''' <summary>
    ''' Closes the window, answering Yes if it asks to close its swatches.
    ''' </summary>
    Friend Sub CloseWindow(ByVal f As Form)
        ' A window its test already closed is left alone.
        If f.IsDisposed Then Exit Sub
        ' Only a main window with open swatches asks, and the Yes is armed before Close because
        ' the question is modal.
        If TypeOf f Is frmPalette AndAlso DirectCast(f, frmPalette).SwatchCount > 0 Then
            UiHelper.OnModal(Function(x) x.Text = "Closing GenoPal...", Sub(x) UiHelper.ClickButton(x, "Yes"))
        End If
        f.Close()
        ' DoEvents lets the close and the closing of its swatches finish before the next window is
        ' handled.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Closes every main window and swatch a test left open.
    ''' </summary>
    Friend Sub CloseWindows()
        ' ToList takes a snapshot first, since closing a form removes it from OpenForms while the
        ' loop is going through it.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmPalette OrElse TypeOf x Is frmColorSampler).ToList()
            CloseWindow(f)
        Next
    End Sub

    ''' <summary>
    ''' Answers the next message box whose message contains part with OK; the function returns
    ''' its title and message (Mono's message box draws the message, so it is read from its field).
    ''' </summary>
    Friend Function OnMessage(ByVal part As String) As Func(Of String)
        Dim text As String = Nothing
        ' msgbox_text is a private field of Mono's message box form, read by reflection; the match
        ' below goes by type name.
        Dim message As Func(Of Form, String) = Function(x) CStr(x.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(x))
        UiHelper.OnModal(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso message(x).Contains(part), Sub(x)
                                                                                                              ' Title and message are joined by a line feed, which
                                                                                                              ' the StartsWith checks on title then vbLf rely on.
                                                                                                              text = x.Text & vbLf & message(x)
                                                                                                              UiHelper.ClickButton(x, "OK")
                                                                                                          End Sub)
        ' The function reads text when called, so it must be called after the box was answered;
        ' before that it gives Nothing.
        Return Function() text
    End Function

End Module

''' <summary>
''' The main window through its own controls: suggestions and sliders at start, the eye-dropper,
''' the status formats, swapping cells, swatches, undo and redo, and layouts; and the rules they rest on.
''' </summary>
Public Class PaletteFormTests
    Implements IDisposable

    Private _f As frmPalette
    Private _p As PaletteControl_new

    ''' <summary>
    ''' A fresh window for every test after settings are reset, so layout, format and theme start
    ''' from their defaults.
    ''' </summary>
    Public Sub New()
        UiHelper.ResetSettings()
        _f = UiHelper.NewWindow()
        _p = Pal(_f)
    End Sub

    ''' <summary>
    ''' Closing every main window and swatch keeps later tests from finding this test's windows in
    ''' OpenForms.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWindows()
    End Sub

#Region "Main window controls"
    <Fact>
    Public Sub WindowShowsSuggestionsAroundStartColour_SlidersFromDiversity()
        Assert.Equal(16, _p.Cells.Count)
        ' The default layout has 16 cells, and cell 0 holds the start colour shown in the current
        ' colour box.
        Assert.Equal(Rgb(_f.pbCurrentColor.BackColor), Rgb(_p.Cells(0)))
        ' More than one distinct colour shows that suggestions were generated, not one colour
        ' repeated.
        Assert.True(Rgbs(_p).Distinct().Count() > 1)
        Assert.True(_p.Visible AndAlso _f.pnWhite.Contains(_p))
        ' The palette's bounds, in the white panel's client coordinates, must lie inside it.
        Assert.True(_f.pnWhite.ClientRectangle.Contains(New Rectangle(_p.Location, _p.Size)))
        ' dC = dL = 50 is 90 on the log scale of the sliders
        Dim sldC As ctlSlider = DirectCast(GetType(frmPalette).GetProperty("sldC", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_f), ctlSlider)
        ' sldC is non-public, so it too is read by reflection just above.
        Assert.Equal(90, sldC.SliderValue)
        ' A new window has no history, so undo and redo are both off.
        Assert.False(_f.cmdUndo.Enabled)
        Assert.False(_f.cmdRedo.Enabled)
    End Sub

    <Fact>
    Public Sub EyeDropperTakesThePixelOfTheNextClick()
        ' Cell 5 is kept before anything can change it.
        Dim c5 As Color = _p.Cells(5)
        ' The window is painted first, since the eye-dropper takes its colour from a pixel on
        ' screen.
        _f.Refresh()
        Application.DoEvents()
        ' The real pointer goes over cell 5's centre, and the press below uses that same screen
        ' point in the form's coordinates.
        Cursor.Position = _p.PointToScreen(CellPoint(_p, 5))

        _f.cmdEyeDropper.PerformClick()
        Application.DoEvents()
        Assert.Equal(Cursors.Cross, _f.Cursor)
        ' While picking, the form captures the mouse, so the next press reaches it wherever it
        ' lands.
        Assert.True(_f.Capture)
        Mouse(_f, "OnMouseDown", _f.PointToClient(Cursor.Position))

        ' The picked colour becomes both the start colour and the current colour box, as one
        ' undoable change.
        Assert.Equal(Rgb(c5), Rgb(_p.StartColor))
        Assert.Equal(Rgb(c5), Rgb(_f.pbCurrentColor.BackColor))
        Assert.Equal(Cursors.Default, _f.Cursor)
        Assert.False(_f.Capture)
        Assert.True(_f.cmdUndo.Enabled)
        ' The next press is an ordinary one again
        Mouse(_f, "OnMouseDown", Point.Empty)
        ' A press at the form's corner, once the pick is over, leaves the start colour as it was.
        Assert.Equal(Rgb(c5), Rgb(_p.StartColor))
    End Sub

    <Fact>
    Public Sub SelectedCellInStatus_ShowItemsSwitchFormat()
        ' The start colour is set after the layout, so cell 0 holds exactly 255,128,0.
        _p.SetPaletteStyle(PaletteControl_new.pStyle.eSixteenPatch, 0, 0, 0, 0, 0)
        _p.StartColor = Color.FromArgb(255, 128, 0)
        Mouse(_p, "OnMouseDown", CellPoint(_p, 0))
        Assert.Equal("RGB: 255, 128, 0", _f.tbStatus.Text)
        ' at the minimum width the value shows whole
        Assert.Equal(340, _f.Width)
        Assert.True(ShowsWhole(_f.tbStatus))

        ' Each Show item rewrites the selected value in its format and moves the single check to
        ' itself.
        _f.menuShowHEX.PerformClick()
        Assert.Equal("HEX: FF8000", _f.tbStatus.Text)
        Assert.True(_f.menuShowHEX.Checked)
        Assert.False(_f.menuShowRGB.Checked)
        _f.menuShowHSB.PerformClick()
        ' For 255,128,0 the hue is 128/255 of 60, about 30 degrees; saturation and brightness are
        ' 100 since the smallest channel is 0 and the largest 255.
        Assert.Equal("HSB: 30, 100, 100", _f.tbStatus.Text)
        _f.menuShowCMYK.PerformClick()
        Dim c, m, y, k As Integer
        ' CMYK is worked out with the library's own conversion, so only the format is checked;
        ' Call allows invoking a method on a new instance in one statement.
        Call New GenoColor.GenoColor().RGBtoCMYK(255, 128, 0, c, m, y, k)
        Assert.Equal("CMYK: " & c & ", " & m & ", " & y & ", " & k, _f.tbStatus.Text)
        Assert.True(ShowsWhole(_f.tbStatus))
        Assert.Equal(1, {_f.menuShowRGB, _f.menuShowHEX, _f.menuShowHSB, _f.menuShowCMYK}.Count(Function(x) x.Checked))

        ' A new selection comes in the checked format
        Mouse(_p, "OnMouseDown", CellPoint(_p, 3))
        ' Only the prefix is checked, as cell 3's colour is generated.
        Assert.StartsWith("CMYK: ", _f.tbStatus.Text)
        _f.menuShowRGB.PerformClick()
        Dim c3 As Color = _p.Cells(3)
        Assert.Equal("RGB: " & c3.R & ", " & c3.G & ", " & c3.B, _f.tbStatus.Text)
    End Sub

    <Fact>
    Public Sub DragOntoAnotherCellSwaps_StartColourFollows()
        ' A copy of the colours taken before the swap.
        Dim before() As Integer = Rgbs(_p)
        Drag(_p, 0, CellPoint(_p, 5))

        ' Cells 0 and 5 trade colours, and since cell 0 holds the start colour the current colour
        ' box takes cell 5's old colour.
        Assert.Equal(before(5), Rgb(_p.Cells(0)))
        Assert.Equal(before(0), Rgb(_p.Cells(5)))
        Assert.Equal(before(5), Rgb(_f.pbCurrentColor.BackColor))
        Assert.True(_f.cmdUndo.Enabled)
        Assert.False(_f.cmdRedo.Enabled)
    End Sub

    <Fact>
    Public Sub CellDraggedOutBecomesSwatch_FollowsFormat_ClosingLowersCount()
        ' HEX first, to check that the new swatch takes its format from the window.
        _f.menuShowHEX.PerformClick()
        Dim c2 As Color = _p.Cells(2)
        ' -60,-60 lies above and left of the palette, off every cell, so the release makes a
        ' swatch.
        Drag(_p, 2, New Point(-60, -60))

        Assert.Equal(1, _f.SwatchCount)
        Dim s As frmColorSampler = DirectCast(_f.SwatchesList(0), frmColorSampler)
        Assert.True(s.Visible)
        Assert.Same(_f, s.Owner)
        ' The swatch opens with its top-left at the screen pointer.
        Assert.Equal(Cursor.Position, s.Location)
        Assert.Equal("HEX: " & New GenoColor.GenoColor().RGBtoHEX(c2.R, c2.G, c2.B), s.tbStatus.Text)

        _f.menuShowRGB.PerformClick()
        ' Changing the window's format also reaches swatches already open.
        Assert.Equal(frmPalette.ColorValueType.RGB, s.ShowValue)
        Assert.Equal("RGB: " & c2.R & ", " & c2.G & ", " & c2.B, s.tbStatus.Text)

        ' Ctrl+V of a hex value: the swatch shows it and the nudges go on from it
        s.Activate()
        ' The status box takes focus so the keystroke goes to it.
        s.tbStatus.Focus()
        Clipboard.SetText("#00FF00")
        Process.Start(New ProcessStartInfo("xdotool", "key --window " & s.Handle.ToInt64() & " ctrl+v") With {.UseShellExecute = False}).WaitForExit()
        ' About a second of pumping, 40 rounds of 25 ms, for the key sent from outside the process
        ' to arrive and be handled.
        For i As Integer = 1 To 40
            Application.DoEvents()
            Threading.Thread.Sleep(25)
        Next
        ' #00FF00 is pure green, shown in the swatch's RGB format and as &HFF00 in its frame.
        Assert.Equal("RGB: 0, 255, 0", s.tbStatus.Text)
        Assert.Equal(&HFF00, Rgb(s.pbFrame.BackColor))
        ' The plus-H nudge moves hue one degree on from the pasted green, hue 120, to 121 at full
        ' saturation and brightness.
        Mouse(s.cmdPlusH, "OnMouseDown", Point.Empty)
        Dim r, g, b As Byte
        Call New GenoColor.GenoColor().HSBtoRGB(121, 1, 1, r, g, b)
        Assert.Equal(Color.FromArgb(r, g, b), s.pbFrame.BackColor)

        ' Closing a swatch removes it from the window's list and lowers its count.
        s.cmdClose.PerformClick()
        Application.DoEvents()
        Assert.Equal(0, _f.SwatchCount)
        Assert.Empty(_f.SwatchesList)
    End Sub

    <Fact>
    Public Sub UndoRedoThroughButtonsAndMenu()
        Dim first() As Integer = Rgbs(_p)
        _f.cmdGenerate.PerformClick()
        Dim second() As Integer = Rgbs(_p)
        ' The arrays are compared element by element; Generate must change at least one cell.
        Assert.NotEqual(first, second)
        Assert.True(_f.cmdUndo.Enabled)
        Assert.False(_f.cmdRedo.Enabled)

        ' One undo restores the first cells exactly and leaves nothing more to undo.
        _f.cmdUndo.PerformClick()
        Assert.Equal(first, Rgbs(_p))
        Assert.False(_f.cmdUndo.Enabled)
        Assert.True(_f.cmdRedo.Enabled)

        ' The Edit menu is opened and shut before its items are read, and they must then match the
        ' buttons.
        _f.menuEdit.ShowDropDown()
        _f.menuEdit.HideDropDown()
        Assert.False(_f.menuUndo.Enabled)
        Assert.True(_f.menuRedo.Enabled)
        _f.menuRedo.PerformClick()
        Assert.Equal(second, Rgbs(_p))
        Assert.True(_f.cmdUndo.Enabled)
        Assert.False(_f.cmdRedo.Enabled)
    End Sub

    <Fact>
    Public Sub LayoutItemsAndCustomEditor_WindowFitsThePalette()
        ' The presets give 4, 85, 510 and 16 cells.
        _f.menu4patch.PerformClick()
        Assert.Equal(4, _p.Cells.Count)
        _f.menuSlim.PerformClick()
        Assert.Equal(85, _p.Cells.Count)
        _f.menuHuge.PerformClick()
        Assert.Equal(510, _p.Cells.Count)
        _f.menu16patch.PerformClick()
        Assert.Equal(16, _p.Cells.Count)
        ' Opening the Layout menu checks the item of the current layout.
        _f.menuLayout.PerformClick()
        Assert.True(_f.menu16patch.Checked)

        ' Custom: 3 rows, 7 columns, 20 x 20, gap 2 on OK; the editor opens with the last values
        Dim opened As String = Nothing
        UiHelper.OnModal(Function(x) TypeOf x Is frmCustomLayout, Sub(x)
                                                                       Dim d As frmCustomLayout = DirectCast(x, frmCustomLayout)
                                                                       opened = d.numUDRows.Value & " " & d.numUDCols.Value & " " & d.numUDWidth.Value & " " & d.numUDHeight.Value & " " & d.numUDGap.Value
                                                                       ' The values are set inside the handler while the
                                                                       ' editor is modal, then OK applies them.
                                                                       d.numUDRows.Value = 3 : d.numUDCols.Value = 7
                                                                       d.numUDWidth.Value = 20 : d.numUDHeight.Value = 20 : d.numUDGap.Value = 2
                                                                       d.cmdOK.PerformClick()
                                                                   End Sub)
        _f.menuCustom.PerformClick()
        ' The editor first opens with the 16-patch's values: 4 rows, 4 columns, 40 by 40, gap 2.
        Assert.Equal("4 4 40 40 2", opened)
        Assert.Equal(21, _p.Cells.Count)
        ' The palette is cells plus the gaps between them, with none outside: 7*20 + 6*2 = 152
        ' wide, 3*20 + 2*2 = 64 high.
        Assert.Equal(New Size(7 * 20 + 6 * 2, 3 * 20 + 2 * 2), _p.Size)
        _f.menuLayout.PerformClick()
        Assert.True(_f.menuCustom.Checked)
        Assert.False(_f.menu16patch.Checked)

        UiHelper.OnModal(Function(x) TypeOf x Is frmCustomLayout, Sub(x)
                                                                       Dim d As frmCustomLayout = DirectCast(x, frmCustomLayout)
                                                                       opened = d.numUDRows.Value & " " & d.numUDCols.Value & " " & d.numUDWidth.Value & " " & d.numUDHeight.Value & " " & d.numUDGap.Value
                                                                       ' Close rather than OK, so the layout stays at 21
                                                                       ' cells.
                                                                       d.cmdClose.PerformClick()
                                                                   End Sub)
        _f.menuCustom.PerformClick()
        Assert.Equal("3 7 20 20 2", opened)
        Assert.Equal(21, _p.Cells.Count)
    End Sub
#End Region

#Region "Rules"
    <Fact>
    Public Sub Layout_WindowFitsPalette_NeverNarrowerThanMinWidth()
        ' Huge is wide enough that the window follows the palette rather than its minimum width.
        _f.menuHuge.PerformClick()
        ' nonW and nonH are what the window adds around the palette.
        Dim nonW As Integer = _f.Width - _p.Width
        Dim nonH As Integer = _f.Height - _p.Height
        ' pMargin 9 on each side of the palette, within the white and frame panels
        Assert.Equal(18 + _f.pnFrame_l.Width + _f.pnWhite_l.Width + _f.pnWhite_r.Width + _f.pnFrame_r.Width, nonW)
        Assert.True(_f.pnWhite.ClientRectangle.Contains(New Rectangle(_p.Location, _p.Size)))

        _f.menu4patch.PerformClick()
        ' The 4-patch is narrower than the 340 minimum, so the width stops there while the height
        ' still follows the palette.
        Assert.Equal(340, _f.Width)
        Assert.Equal(nonH, _f.Height - _p.Height)
        ' centred in the white panel
        Assert.InRange(_p.Left - (_f.pnWhite.Width - _p.Right), -1, 1)
    End Sub

    <Fact>
    Public Sub LayoutMenu_ChecksTheCurrentLayout_DuoModeLocksIt()
        ' After each preset the Layout menu checks its item and no other.
        For Each m As ToolStripMenuItem In {_f.menu4patch, _f.menuSlim, _f.menuHuge, _f.menu16patch}
            m.PerformClick()
            _f.menuLayout.PerformClick()
            Assert.True(m.Checked)
            Assert.Equal(1, _f.menuLayout.DropDownItems.OfType(Of ToolStripMenuItem)().Count(Function(x) x.Checked))
        Next
        _f.menuMode_DuoColors.PerformClick()
        _f.menuLayout.PerformClick()
        ' All is also true for a menu with no items.
        Assert.True(_f.menuLayout.DropDownItems.OfType(Of ToolStripMenuItem)().All(Function(x) Not x.Enabled))
    End Sub

    <Fact>
    Public Sub UndoRedoButtons_FollowCanUndo_WithTheirImages()
        _f.menuSortByHue.PerformClick()
        Assert.True(_f.cmdUndo.Enabled)
        ' Assert.Same checks that the button shows the very image object held by the window,
        ' swapped with its state.
        Assert.Same(_f._imgBack, _f.cmdUndo.BackgroundImage)
        _f.cmdUndo.PerformClick()
        Assert.False(_f.cmdUndo.Enabled)
        Assert.Same(_f._imgBackDisabled, _f.cmdUndo.BackgroundImage)
        Assert.Same(_f._imgFwd, _f.cmdRedo.BackgroundImage)

        ' A new change drops what could be redone
        Drag(_p, 1, CellPoint(_p, 2))
        Assert.True(_f.cmdUndo.Enabled)
        Assert.False(_f.cmdRedo.Enabled)
        ' With redo off, the redo button shows its disabled image.
        Assert.Same(_f._imgFwdDisabled, _f.cmdRedo.BackgroundImage)
    End Sub

    <Fact>
    Public Sub CurrentColourBox_ShowsPressedImageUnderThePointer()
        ' Enter and leave are raised directly, with no pointer movement, and must show two
        ' different images.
        Raise(_f.pbCurrentColor, "OnMouseEnter", EventArgs.Empty)
        Dim down As Image = _f.pbCurrentColor.Image
        Raise(_f.pbCurrentColor, "OnMouseLeave", EventArgs.Empty)
        Dim up As Image = _f.pbCurrentColor.Image
        Assert.NotNull(down)
        Assert.NotNull(up)
        Assert.NotSame(down, up)
    End Sub

    <Fact>
    Public Sub ClosingWithSwatchesOpen_AsksAndClosesThem()
        ' Two releases off the palette on different sides, below left and to the right, give two
        ' swatches.
        Drag(_p, 1, New Point(-40, _p.Height + 40))
        Drag(_p, 2, New Point(_p.Width + 40, 10))
        Assert.Equal(2, _f.SwatchCount)
        ' A copy of the list, so the swatches can be checked after the window's own list changes.
        Dim swatches As List(Of Form) = _f.SwatchesList.Cast(Of Form)().ToList()

        Dim asked As Boolean = False
        ' Armed before Close, as the question is modal and Close would wait on it.
        UiHelper.OnModal(Function(x) x.Text = "Closing GenoPal...", Sub(x)
                                                                        asked = True
                                                                        UiHelper.ClickButton(x, "Yes")
                                                                    End Sub)
        _f.Close()
        Application.DoEvents()
        Assert.True(asked)
        ' A closed swatch counts whether it is hidden or disposed.
        Assert.True(swatches.All(Function(s) Not s.Visible OrElse s.IsDisposed))
    End Sub
#End Region

End Class
