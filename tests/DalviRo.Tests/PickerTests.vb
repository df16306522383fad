Imports System.Linq
Imports System.Reflection
Imports GenoColor

''' <summary>
''' The sliders and Suggest More, the start colour and the duo colours chosen in the picker, and
''' the picker's own rules: text entry, field, brightness, remembered colour.
''' </summary>
Public Class PickerTests

    ''' <summary>
    ''' Every test in the class uses this one temp folder, so the picker reads and writes its
    ''' color.txt there and not in the program's data folder.
    ''' </summary>
    Private Shared ReadOnly PickerDir As String = Path.Combine(Path.GetTempPath(), "DalviRoPickerTests")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It resets the
    ''' settings, creates the picker folder if it is absent and deletes any color.txt left by an
    ''' earlier test, so the remembered-colour panel starts hidden.
    ''' </summary>
    Public Sub New()
        UiHelper.ResetSettings()
        Directory.CreateDirectory(PickerDir)
        If File.Exists(PickerDir & "\color.txt") Then File.Delete(PickerDir & "\color.txt")
    End Sub

#Region "Helpers"
    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        ' Reads a non-public instance property by reflection. The tests use it to reach the main
        ' window's sliders, which they cannot name directly.
        Return o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>
    ''' The press and the release fall on the same point, so the control sees a click on one cell
    ''' and not a drag onto another cell. x and y are client pixels of the control.
    ''' </summary>
    Private Shared Sub ClickCell(ByVal p As PaletteControl_new, ByVal x As Integer, ByVal y As Integer)
        Mouse(p, "OnMouseDown", New Point(x, y))
        Mouse(p, "OnMouseUp", New Point(x, y))
    End Sub

    ''' <summary>
    ''' Answers the next colour picker that opens.
    ''' </summary>
    Private Shared Sub OnPicker(ByVal act As Action(Of frmColorPicker))
        ' ShowDialog blocks, so the picker can only be answered from inside its modal loop by the
        ' timer that OnModal starts. Call this before the call that opens the picker.
        UiHelper.OnModal(Function(x) TypeOf x Is frmColorPicker, Sub(x) act(DirectCast(x, frmColorPicker)))
    End Sub

    ''' <summary>
    ''' Opens a picker directly, outside the main window, with the colour table of a new palette
    ''' control and the test folder for color.txt. act runs while the dialog is open, and the colour
    ''' that ShowDialog returns is the test's result.
    ''' </summary>
    Private Shared Function ShowPicker(ByVal c As Color, ByVal act As Action(Of frmColorPicker)) As Color
        Using d As New frmColorPicker(New PaletteControl_new().gcFileIO.htColors, PickerDir)
            OnPicker(act)
            Return d.ShowDialog(frmPalette.Skin.Standard, Color.White, Color.Black, c)
        End Using
    End Function

    ''' <summary>
    ''' The form's slider-to-diversity formula.
    ''' </summary>
    Private Shared Function LogDiversity(ByVal v As Integer) As Integer
        ' At 100 the formula would take Log10(0), which is negative infinity, and CInt of the
        ' resulting infinity overflows, so this case is answered directly.
        If v = 100 Then Return 100
        ' Worked values: v = 0 gives 100 − 100·(2/2) = 0, v = 90 gives 100 − 100·(1/2) = 50, and v
        ' = 99 gives 100 − 0 = 100.
        Return CInt(100 - 100 * (Math.Log10(100 - v) / Math.Log10(100)))
    End Function

    Private Shared Function Distance(ByVal a As Color, ByVal b As Color) As Integer
        ' Returns the largest difference in any one channel. A distance of 1 allows for rounding
        ' when a colour passes through HSB and back.
        Return Math.Max(Math.Abs(CInt(a.R) - b.R), Math.Max(Math.Abs(CInt(a.G) - b.G), Math.Abs(CInt(a.B) - b.B)))
    End Function
#End Region

#Region "Through the main window"
    <Fact>
    Public Sub SlidersSetDiversity_SuggestMoreSpreadsByThem()
        Dim f As frmPalette = UiHelper.NewWindow()
        Try
            Dim p As PaletteControl_new = Pal(f)
            Dim sldC As ctlSlider = DirectCast(Member(f, "sldC"), ctlSlider)
            Dim sldL As ctlSlider = DirectCast(Member(f, "sldL"), ctlSlider)

            ' A press near the right end: diversity by the form's log formula
            Mouse(sldC, "OnMouseDown", New Point(sldC.Width * 9 \ 10, 5))
            ' The checks below use bands rather than exact slider values, and then require each
            ' diversity to follow the log formula for the value that was read. For example, a
            ' slider value of 90 stores a diversity of 50, not 90.
            Mouse(sldL, "OnMouseDown", New Point(sldL.Width * 7 \ 10, 5))
            Assert.InRange(sldC.SliderValue, 80, 95)
            Assert.InRange(sldL.SliderValue, 60, 75)
            Assert.Equal(LogDiversity(sldC.SliderValue), p.dC)
            Assert.Equal(LogDiversity(sldL.SliderValue), p.dL)

            ' Both at the left end: Suggest More repeats the start colour
            Mouse(sldC, "OnMouseDown", New Point(0, 5))
            Mouse(sldL, "OnMouseDown", New Point(0, 5))
            Assert.Equal(0, p.dC)
            Assert.Equal(0, p.dL)
            ' With both diversities at 0, every cell must stay within 1 of the start colour, not
            ' only cell 0.
            f.cmdGenerate.PerformClick()
            Assert.All(p.Cells, Sub(c) Assert.InRange(Distance(c, p.StartColor), 0, 1))

            ' Dragged to the right end: full diversity, the colours spread
            Mouse(sldC, "OnMouseMove", New Point(sldC.Width + 20, 5))
            Mouse(sldL, "OnMouseMove", New Point(sldL.Width + 20, 5))
            Assert.Equal(100, p.dC)
            Assert.Equal(100, p.dL)
            f.cmdGenerate.PerformClick()
            ' Full diversity must move at least one cell more than 40 away from the start colour
            ' in some channel.
            Assert.Contains(p.Cells, Function(c) Distance(c, p.StartColor) > 40)
        Finally
            ' Closing in Finally means a failed assert cannot leave this window open for later
            ' tests that search the open forms.
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PickerOkSetsStartColour_CloseKeepsIt()
        Dim f As frmPalette = UiHelper.NewWindow()
        Try
            Dim p As PaletteControl_new = Pal(f)
            ' Cell 0 holds the start colour, so only cells 1 onward show whether the palette was
            ' generated again after OK.
            Dim before As List(Of Integer) = p.Cells.Skip(1).Select(Function(c) c.ToArgb()).ToList()

            OnPicker(Sub(d)
                         d.tbColor.Text = "#336699"
                         d.cmdOK.PerformClick()
                     End Sub)
            ' Clicking the current-colour box opens the picker. OK must set the start colour, cell
            ' 0 and the box, and must regenerate the other cells.
            Raise(f.pbCurrentColor, "OnClick", EventArgs.Empty)
            Assert.Equal(&H336699, Rgb(p.StartColor))
            Assert.Equal(&H336699, Rgb(p.Cells(0)))
            Assert.Equal(&H336699, Rgb(f.pbCurrentColor.BackColor))
            Assert.NotEqual(before, p.Cells.Skip(1).Select(Function(c) c.ToArgb()).ToList())

            ' Close must discard the typed red and leave the start colour and the box at #336699.
            OnPicker(Sub(d)
                         d.tbColor.Text = "#FF0000"
                         d.cmdClose.PerformClick()
                     End Sub)
            Raise(f.pbCurrentColor, "OnClick", EventArgs.Empty)
            Assert.Equal(&H336699, Rgb(p.StartColor))
            Assert.Equal(&H336699, Rgb(f.pbCurrentColor.BackColor))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DuoFirstAndLastCellsSetTheTwoColours()
        Dim f As frmPalette = UiHelper.NewWindow()
        Try
            Dim p As PaletteControl_new = Pal(f)
            ' In duo mode the first and last cells hold the two duo colours, and clicking each one
            ' opens the picker for that colour.
            f.menuMode_DuoColors.PerformClick()
            Dim last As Integer = p.Cells.Count - 1

            OnPicker(Sub(d)
                         d.tbColor.Text = "#336699"
                         d.cmdOK.PerformClick()
                     End Sub)
            ClickCell(p, 1, 1)
            OnPicker(Sub(d)
                         d.tbColor.Text = "#CC3300"
                         d.cmdOK.PerformClick()
                     End Sub)
            ' Each cell spans its width plus the gap, so the last cell starts at (Cols −
            ' 1)·(cWidth + cGap). In a 4 × 4 grid of 40-pixel cells with a gap of 2, that is 3·42
            ' + 1 = 127 on each axis.
            ClickCell(p, (p.Cols - 1) * (p.cWidth + p.cGap) + 1, (p.Rows - 1) * (p.cHeight + p.cGap) + 1)

            Assert.Equal(&H336699, Rgb(p.DuoColor1))
            Assert.Equal(&HCC3300, Rgb(p.DuoColor2))
            Assert.Equal(&H336699, Rgb(p.Cells(0)))
            Assert.Equal(&HCC3300, Rgb(p.Cells(last)))
        Finally
            f.Close()
        End Try
    End Sub
#End Region

#Region "Picker rules"
    ''' <summary>
    ''' OK accepts six hex digits with or without '#', and also a colour name. Teal is R 0, G 128, B
    ''' 128, which is &amp;H8080.
    ''' </summary>
    <Theory>
    <InlineData("#336699", &H336699)>
    <InlineData("336699", &H336699)>
    <InlineData("Teal", &H8080)>
    Public Sub Picker_OkTakesHexWithOrWithoutHashOrName(ByVal text As String, ByVal expected As Integer)
        Dim result As Color = ShowPicker(Color.Black, Sub(d)
                                                          d.tbColor.Text = text
                                                          d.cmdOK.PerformClick()
                                                      End Sub)
        Assert.Equal(expected, Rgb(result))
    End Sub

    <Fact>
    Public Sub Picker_EnterAppliesText_BadEntryKeepsTheColour()
        ' These locals are set inside the callback while ShowDialog runs, and they are read only
        ' after it returns.
        Dim preview As Color
        Dim shownAfterBad As String = Nothing
        Dim result As Color = ShowPicker(Color.Black, Sub(d)
                                                          d.tbColor.Text = "teal"
                                                          ' Enter applies the text at once, so the preview
                                                          ' shows teal before any OK.
                                                          Raise(d.tbColor, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                          preview = d.pnPreview.BackColor
                                                          ' G is not a hex digit. After Enter the box is
                                                          ' rewritten with the last good colour as upper-case
                                                          ' #RRGGBB.
                                                          d.tbColor.Text = "#12345G"
                                                          Raise(d.tbColor, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                          shownAfterBad = d.tbColor.Text
                                                          ' On OK, text that is not a colour leaves the last
                                                          ' applied colour, teal, as the result instead of
                                                          ' failing.
                                                          d.tbColor.Text = "no such colour"
                                                          d.cmdOK.PerformClick()
                                                      End Sub)
        Assert.Equal(&H8080, Rgb(preview))
        Assert.Equal("#008080", shownAfterBad)
        Assert.Equal(&H8080, Rgb(result))
    End Sub

    <Fact>
    Public Sub Picker_FieldSetsHueAndSaturation_SliderSetsBrightness()
        Dim fromField As Color
        Dim result As Color = ShowPicker(Color.FromArgb(255, 0, 0), Sub(d)
                                                                       ' Top row, a third across: hue 120, saturation 1
                                                                       Mouse(d.pnField, "OnMouseDown", New Point(d.pnField.Width \ 3, 0))
                                                                       fromField = d.pnPreview.BackColor
                                                                       ' Half brightness
                                                                       Mouse(d.sldB, "OnMouseDown", New Point(d.sldB.Width \ 2, 5))
                                                                       d.cmdOK.PerformClick()
                                                                   End Sub)
        Assert.Equal(255, CInt(fromField.G))
        ' R may reach 5 because Width \ 3 can land slightly off 120 degrees.
        Assert.InRange(CInt(fromField.R), 0, 5)
        Assert.Equal(0, CInt(fromField.B))
        Assert.InRange(CInt(result.G), 120, 135)
        Assert.InRange(CInt(result.R), 0, 5)
        Assert.Equal(0, CInt(result.B))
    End Sub

    <Fact>
    Public Sub Picker_RememberedColourFromColorTxt_CloseReturnsTheGivenColour()
        Dim shownWithoutFile, shownWithFile As Boolean
        ' A start colour of 1, 2, 3 cannot be mistaken for any default, so it shows that Close
        ' returns exactly the colour it was given.
        Dim closed As Color = ShowPicker(Color.FromArgb(1, 2, 3), Sub(d)
                                                                     shownWithoutFile = d.pnRemembered.Visible
                                                                     d.cmdClose.PerformClick()
                                                                 End Sub)
        ' The remembered panel appears only when color.txt exists in the folder passed to the
        ' picker. It holds the colour written here.
        File.WriteAllText(PickerDir & "\color.txt", "#123456")
        Dim taken As Color = ShowPicker(Color.Black, Sub(d)
                                                         shownWithFile = d.pnRemembered.Visible
                                                         ' Clicking the remembered panel makes its colour
                                                         ' current, so OK returns #123456.
                                                         Raise(d.pnRemembered, "OnClick", EventArgs.Empty)
                                                         d.cmdOK.PerformClick()
                                                     End Sub)
        Assert.False(shownWithoutFile)
        ' &H10203 is R 1, G 2, B 3.
        Assert.Equal(&H10203, Rgb(closed))
        Assert.True(shownWithFile)
        Assert.Equal(&H123456, Rgb(taken))
    End Sub
#End Region

End Class
