Imports System.Collections.ObjectModel
Imports System.Linq
Imports System.Reflection
Imports GenoColor

''' <summary>
''' The main window through its menus, corners and files: modes, sorting, themes, on top and auto
''' hide, files and the command line, settings, moving and resizing, and help; and the rules they rest on.
''' </summary>
Public Class PaletteMenuFormTests
    Implements IDisposable

    ''' <summary>
    ''' One folder under the temp path for this class's files, created in the constructor.
    ''' </summary>
    Private Shared ReadOnly TestDir As String = Path.Combine(Path.GetTempPath(), "DalviRoPaletteTests")
    ''' <summary>
    ''' One colour library object does the HSB conversions for the checks.
    ''' </summary>
    Private _gc As New GenoColor.GenoColor
    Private _f As frmPalette
    Private _p As PaletteControl_new

    Public Sub New()
        UiHelper.ResetSettings()
        Directory.CreateDirectory(TestDir)
        _f = UiHelper.NewWindow()
        _p = Pal(_f)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWindows()
    End Sub

    ''' <summary>
    ''' {hue, saturation, brightness}, so index 1 is saturation and 2 brightness.
    ''' </summary>
    Private Function Hsb(ByVal c As Color) As Double()
        Dim h, s, b As Double
        _gc.RGBtoHSB(c, h, s, b)
        Return {h, s, b}
    End Function

    Private Function NewestWindow(ByVal before As List(Of frmPalette)) As frmPalette
        ' Single throws unless exactly one main window opened since before was taken.
        Return Palettes().Except(before).Single()
    End Function

    ''' <summary>
    ''' Shows a window as the program would with this command line, then puts the old one back.
    ''' </summary>
    Private Function WindowWithCommandLine(ByVal ParamArray args() As String) As frmPalette
        ' My.MyProject.Application is a non-public static property; its CommandLineArgs come from
        ' the non-public InternalCommandLine, which is replaced so the new window reads these
        ' args.
        Dim app As Object = GetType(frmPalette).Assembly.GetType("DalviRo.My.MyProject").GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim cmd As PropertyInfo = GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim old As ReadOnlyCollection(Of String) = DirectCast(app, ApplicationServices.ConsoleApplicationBase).CommandLineArgs
        cmd.SetValue(app, New ReadOnlyCollection(Of String)(args))
        Try
            Return UiHelper.NewWindow()
        Finally
            ' The old args go back in Finally, even if the window fails to open, so later tests
            ' see the real command line.
            cmd.SetValue(app, old)
        End Try
    End Function

    ''' <summary>
    ''' Drags a corner panel by dx, dy screen pixels with the left button.
    ''' </summary>
    Private Sub DragCorner(ByVal corner As Panel, ByVal dx As Integer, ByVal dy As Integer)
        ' The move target is turned back into the corner's client coordinates, so the pointer
        ' moves by exactly dx, dy on screen.
        Dim start As Point = corner.PointToScreen(New Point(4, 4))
        Mouse(corner, "OnMouseDown", New Point(4, 4))
        Mouse(corner, "OnMouseMove", corner.PointToClient(New Point(start.X + dx, start.Y + dy)))
        Application.DoEvents()
    End Sub

#Region "Menus, corners and files"
    <Fact>
    Public Sub SaturatedModeKeepsSaturationHigh_DuoModeBlends16Cells()
        ' Brightness kept at the start colour's, so byte rounding of dark colours cannot lower saturation
        _p.dL = 0
        ' 120,140,130 is a dull colour, saturation (140 - 120) / 140, about 0.14.
        _p.StartColor = Color.FromArgb(120, 140, 130)
        _f.menuMode_Saturated.PerformClick()
        _f.cmdGenerate.PerformClick()
        ' Cell 0 is the start colour itself, so only cells from 1 are checked, with 0.68 leaving
        ' room below 0.7 for rounding.
        Assert.True(_p.Cells.Skip(1).All(Function(c) Hsb(c)(1) >= 0.68), "saturation below 0.7")

        _f.menuMode_DuoColors.PerformClick()
        Assert.Equal(16, _p.Cells.Count)
        Assert.True(_f.menuMode_DuoColors.Checked AndAlso Not _f.menuMode_Saturated.Checked)
        Assert.False(_f.pbCurrentColor.Visible)
        Assert.True(_f.cmdUndo.Enabled)
        Dim c1 As Color = _p.DuoColor1, c2 As Color = _p.DuoColor2
        For i As Integer = 0 To 15
            ' Cell i's red is the straight blend from DuoColor1 to DuoColor2 in 15 steps, e.g. 0
            ' to 255 gives cell 5 a red of 85; CInt comes first since Byte arithmetic throws on a
            ' negative result, and Math.Round rounds halves to even.
            Assert.Equal(CInt(Math.Round(c1.R + (CInt(c2.R) - c1.R) * i / 15)), CInt(_p.Cells(i).R))
        Next

        _f.menuMode_Standard.PerformClick()
        Assert.True(_f.pbCurrentColor.Visible)
        Assert.False(_p.DuoColorMode)
    End Sub

    <Fact>
    Public Sub SortByHueSaturationBrightness_StartColourStays()
        ' Huge's 510 cells give many keys to check the order on.
        _f.menuHuge.PerformClick()
        Dim start As Integer = Rgb(_p.Cells(0))
        For Each m As ToolStripMenuItem In {_f.menuSortByHue, _f.menuSortBySaturation, _f.menuSortByBrightness}
            ' k is the item's position, 0 hue, 1 saturation, 2 brightness, which is also the index
            ' into the HSB array.
            Dim k As Integer = Array.IndexOf({_f.menuSortByHue, _f.menuSortBySaturation, _f.menuSortByBrightness}, m)
            m.PerformClick()
            Dim keys() As Double = _p.Cells.Skip(1).Select(Function(c) Hsb(c)(k)).ToArray()
            ' Cells from 1 must be in ascending key order while cell 0, the start colour, keeps
            ' its place.
            Assert.Equal(keys.OrderBy(Function(x) x), keys)
            Assert.Equal(start, Rgb(_p.Cells(0)))
        Next
        Assert.True(_f.cmdUndo.Enabled)
    End Sub

    <Fact>
    Public Sub BlackThemeReachesNewSwatchesAndTheLayoutEditor()
        _f.menuTheme_Black.PerformClick()
        ' ToArgb compares values, so a named colour and its FromArgb twin are equal.
        Assert.Equal(Color.FromArgb(51, 51, 51).ToArgb(), _f.BackColor.ToArgb())
        Drag(_p, 1, New Point(-50, -50))
        Assert.Equal(Color.FromArgb(51, 51, 51).ToArgb(), DirectCast(_f.SwatchesList(0), Form).BackColor.ToArgb())

        Dim editorBack As Color
        UiHelper.OnModal(Function(x) TypeOf x Is frmCustomLayout, Sub(x)
                                                                       editorBack = x.BackColor
                                                                       DirectCast(x, frmCustomLayout).cmdClose.PerformClick()
                                                                   End Sub)
        _f.menuCustom.PerformClick()
        Assert.Equal(Color.FromArgb(51, 51, 51).ToArgb(), editorBack.ToArgb())

        _f.menuTheme_Standard.PerformClick()
        Drag(_p, 2, New Point(-50, -50))
        ' The first swatch is still open, so the one made after the switch back is at index 1.
        Assert.Equal(Color.FromArgb(238, 238, 238).ToArgb(), DirectCast(_f.SwatchesList(1), Form).BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub AlwaysOnTopToggles_AutoHideFoldsTheInactiveWindow()
        _f.menuAlwaysOnTop.PerformClick()
        Assert.True(_f.menuAlwaysOnTop.Checked AndAlso _f.TopMost)
        _f.menuAlwaysOnTop.PerformClick()
        Assert.False(_f.menuAlwaysOnTop.Checked OrElse _f.TopMost)

        Dim full As Integer = _f.Height
        Raise(_f, "OnDeactivate", EventArgs.Empty)
        ' Without auto hide, losing focus keeps the full height.
        Assert.Equal(full, _f.Height)

        _f.menuAutoHide.PerformClick()
        Assert.True(_f.menuAutoHide.Checked)
        Raise(_f, "OnDeactivate", EventArgs.Empty)
        ' With auto hide, the window folds by exactly the palette's height and unfolds on
        ' activation.
        Assert.Equal(full - _p.Height, _f.Height)
        Raise(_f, "OnActivated", EventArgs.Empty)
        Assert.Equal(full, _f.Height)
    End Sub

    <Fact>
    Public Sub SaveAsThenOpenGivesSameCells_NewGivesAWindow_BadFileSaysSo()
        Dim file As String = Path.Combine(TestDir, "slim.txt")
        _p.StartColor = Color.Red
        _f.menuSlim.PerformClick()
        _f.SavePalette(file)
        Assert.Equal("Palette saved.", _f.tbStatus.Text)
        Dim saved() As Integer = Rgbs(_p)

        ' menuNew; closing it leaves a sixteen-patch Conf.ini, which an opened file does not take
        Dim before As List(Of frmPalette) = Palettes()
        ' The new window is closed before the file is opened, so before still lists only this
        ' test's window and the next new one is the file's.
        _f.menuNew.PerformClick()
        Application.DoEvents()
        CloseWindow(NewestWindow(before))
        Assert.True(System.IO.File.Exists(UiHelper.DataDir & "\Conf.ini"))

        _f.OpenPalette(file)
        Application.DoEvents()
        Dim opened As frmPalette = NewestWindow(before)
        Assert.True(opened.Visible)
        Assert.Equal(saved, Rgbs(Pal(opened)))
        ' The saved start colour, red, becomes the opened window's current colour.
        Assert.Equal(&HFF0000, Rgb(opened.pbCurrentColor.BackColor))
        opened.menuLayout.PerformClick()
        ' The layout comes from the file, not from the 16-patch left in Conf.ini.
        Assert.True(opened.menuSlim.Checked)

        System.IO.File.WriteAllText(Path.Combine(TestDir, "bad.txt"), "not a palette")
        ' Armed before opening, since the error box is modal; only a box containing that text is
        ' answered.
        Dim message As Func(Of String) = OnMessage("Unable to load")
        _f.OpenPalette(Path.Combine(TestDir, "bad.txt"))
        Assert.Contains("bad.txt", message())
        ' Two windows remain, this test's and the one from the good file; the bad file opens none.
        Assert.Equal(2, Palettes().Count)
    End Sub

    <Fact>
    Public Sub CommandLineStartColourOrFile()
        ' Three numbers after the first argument set the start colour.
        Dim g As frmPalette = WindowWithCommandLine("x", "255", "128", "0")
        Assert.Equal(Color.FromArgb(255, 128, 0).ToArgb(), Pal(g).StartColor.ToArgb())
        Assert.Equal(Color.FromArgb(255, 128, 0).ToArgb(), g.pbCurrentColor.BackColor.ToArgb())
        ' the custom editor opens from the palette's own sizes
        Dim opened As String = Nothing
        UiHelper.OnModal(Function(x) TypeOf x Is frmCustomLayout, Sub(x)
                                                                       opened = DirectCast(x, frmCustomLayout).numUDRows.Value & " " & DirectCast(x, frmCustomLayout).numUDWidth.Value
                                                                       DirectCast(x, frmCustomLayout).cmdClose.PerformClick()
                                                                   End Sub)
        g.menuCustom.PerformClick()
        ' 4 rows and 40 wide, the 16-patch's values.
        Assert.Equal("4 40", opened)

        Dim file As String = Path.Combine(TestDir, "four.txt")
        _f.menu4patch.PerformClick()
        _f.SavePalette(file)
        ' A path after the first argument loads that file instead, with the same cells.
        Dim h As frmPalette = WindowWithCommandLine("x", file)
        Assert.Equal(Rgbs(_p), Rgbs(Pal(h)))
        Assert.Equal("Palette loaded.", h.tbStatus.Text)
    End Sub

    <Fact>
    Public Sub SettingsWrittenOnCloseAndReadByTheNextWindow()
        _f.menu4patch.PerformClick()
        _f.menuShowHEX.PerformClick()
        _f.menuTheme_Black.PerformClick()
        _f.menuAlwaysOnTop.PerformClick()
        _f.menuAutoHide.PerformClick()
        ' The selected cell's colour is what color.txt gets, as # and hex.
        Mouse(_p, "OnMouseDown", CellPoint(_p, 3))
        Dim c3 As Color = _p.Cells(3)
        CloseWindow(_f)
        Assert.Equal("#" & _gc.RGBtoHEX(c3.R, c3.G, c3.B), System.IO.File.ReadAllText(UiHelper.DataDir & "\color.txt"))

        Dim g As frmPalette = UiHelper.NewWindow()
        ' The next window reads every setting the closed one wrote.
        Assert.Equal(4, Pal(g).Cells.Count)
        Assert.True(g.menuShowHEX.Checked AndAlso Not g.menuShowRGB.Checked)
        Assert.True(g.menuTheme_Black.Checked)
        Assert.Equal(Color.FromArgb(51, 51, 51).ToArgb(), g.BackColor.ToArgb())
        Assert.True(g.menuAlwaysOnTop.Checked AndAlso g.TopMost)
        Assert.True(g.menuAutoHide.Checked)
    End Sub

    <Fact>
    Public Sub FrameDragMovesWindow_CornerDragTakesAsManyCellsAsFit()
        Dim loc As Point = _f.Location
        ' Dragging the top frame by 10,5 moves the window by the same amount.
        Mouse(_f.pnFrame_t, "OnMouseDown", New Point(100, 4))
        Mouse(_f.pnFrame_t, "OnMouseMove", New Point(110, 9))
        Assert.Equal(New Point(loc.X + 10, loc.Y + 5), _f.Location)

        ' 16-patch cells are 40 wide with a gap of 2: two more columns and one more row
        Dim nonH As Integer = _f.Height - _p.Height
        ' dx is two 42-pixel steps, a 40 cell plus gap 2, plus 3 spare, and dy one step plus 3, so
        ' 4 columns become 6 and 4 rows 5.
        DragCorner(_f.pnFrame_b_r, 2 * 42 + 3, 42 + 3)
        ' A corner drag switches to the custom style and keeps the cell size.
        Assert.Equal(PaletteControl_new.pStyle.eCustom, _p.Style)
        Assert.Equal({5, 6, 40}, {_p.Rows, _p.Cols, _p.cWidth})
        Assert.Equal(_p.Height + nonH, _f.Height)
        Assert.True(_f.pnWhite.ClientRectangle.Contains(New Rectangle(_p.Location, _p.Size)))

        ' A top-left corner grows to the left and up; the right and bottom edges stay
        Dim right As Integer = _f.Right, bottom As Integer = _f.Bottom
        ' -(42 + 3) gains a seventh column, while -3 is short of a 42-pixel row, so rows stay 5.
        DragCorner(_f.pnFrame_t_l, -(42 + 3), -3)
        Assert.Equal({5, 7}, {_p.Rows, _p.Cols})
        Assert.Equal(right, _f.Right)
        Assert.Equal(bottom, _f.Bottom)

        ' A column no longer fits once the corner moves in by a pixel
        DragCorner(_f.pnFrame_b_r, -1, 0)
        Assert.Equal({5, 6}, {_p.Rows, _p.Cols})
        ' 5 rows of 6 give 30 cells.
        Assert.Equal(30, _p.Cells.Count)

        _f.menuMode_DuoColors.PerformClick()
        DragCorner(_f.pnFrame_b_r, 2 * 42 + 3, 0)
        ' Duo mode keeps 16 cells even when the drag makes room for more.
        Assert.Equal(16, _p.Cells.Count)
    End Sub

    <Fact>
    Public Sub AboutNamesTheProgram_GettingStartedSaysManualMissing()
        Dim message As Func(Of String) = OnMessage("GenoPal Pro")
        _f.menuAbout.PerformClick()
        For Each part As String In {"GenoPal Pro 1.0.0.1", "Dorvevio Pte Ltd", "http://www.colortools.example", "support@colortools.example"}
            Assert.Contains(part, message())
        Next

        _f.menuGettingStarted.PerformClick()
        ' No manual file is there, so the status says so instead of opening it.
        Assert.Equal("gPpro1.0_User_Manual.pdf file not found.", _f.tbStatus.Text)
        Assert.True(ShowsWhole(_f.tbStatus))
    End Sub
#End Region

#Region "Rules"
    <Fact>
    Public Sub ExitClosesTheWindowAndWritesSettings()
        ' The 4-patch gives a layout other than the default to write.
        _f.menu4patch.PerformClick()
        _f.menuExit.PerformClick()
        Application.DoEvents()
        ' Exit may dispose the window or only hide it; either counts as closed.
        Assert.True(_f.IsDisposed OrElse Not _f.Visible)
        Assert.True(System.IO.File.Exists(UiHelper.DataDir & "\Conf.ini"))
    End Sub
#End Region

End Class
