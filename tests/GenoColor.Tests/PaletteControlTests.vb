Imports System.Reflection

''' <summary>
''' The palette control: generation, undo, sort, mouse, layout, duo mode and files.
''' </summary>
Public Class PaletteControlTests

    Private _gc As New GenoColor()

    ''' <summary>
    ''' Colours are compared as ARGB integers because Color equality also compares whether a colour
    ''' is named, so Color.Red and FromArgb(255, 0, 0) would not be equal.
    ''' </summary>
    Private Shared Function Argbs(ByVal cells As IEnumerable(Of Color)) As List(Of Integer)
        Dim l As New List(Of Integer)
        For Each c As Color In cells
            l.Add(c.ToArgb())
        Next
        Return l
    End Function

    Private Shared Sub Mouse(ByVal p As PaletteControl_new, ByVal name As String, ByVal x As Integer, ByVal y As Integer)
        ' Invokes the protected Control method (OnMouseDown or OnMouseUp) by reflection, passing
        ' one left-button press at x, y.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

#Region "Generation"
    <Fact>
    Public Sub GenerationHoldsSaturationInRange()
        Dim p As New PaletteControl_new
        p.SetPaletteStyle(PaletteControl_new.pStyle.eCustom, 10, 10, 5, 5, 0)
        p.MinSaturation = 0.7
        p.MaxSaturation = 1.0
        ' The hue spreads fully while brightness stays fixed, so only the saturation limits hold
        ' the cells in range.
        p.dC = 100
        p.dL = 0
        p.StartColor = Color.FromArgb(255, 64, 64)
        Dim h, s, b As Double
        ' Cell 0 is the start colour itself, so the check begins at cell 1. The lower bound sits
        ' just under 0.7 to allow for rounding when the channels become bytes.
        For i As Integer = 1 To p.Cells.Count - 1
            _gc.RGBtoHSB(p.Cells(i), h, s, b)
            Assert.InRange(s, 0.695, 1.0)
        Next
    End Sub

    <Fact>
    Public Sub NoDiversityGivesTheStartColourEverywhere()
        Dim p As New PaletteControl_new
        p.StartColor = Color.FromArgb(200, 120, 40)
        p.dC = 0
        p.dL = 0
        p.Generate()
        Assert.All(p.Cells, Sub(c) Assert.Equal(Color.FromArgb(200, 120, 40).ToArgb(), c.ToArgb()))
    End Sub
#End Region

#Region "Undo and sort"
    <Fact>
    Public Sub UndoRedoRestoreInOrderAndANewChangeClearsRedo()
        Dim p As New PaletteControl_new
        ' Setting StartColor and calling Generate each count as one undo step, so two Undo calls
        ' return to s0, and two Redo calls reach s2.
        Dim s0 = Argbs(p.Cells)
        p.StartColor = Color.FromArgb(10, 150, 90)
        Dim s1 = Argbs(p.Cells)
        p.Generate()
        Dim s2 = Argbs(p.Cells)

        p.Undo()
        Assert.Equal(s1, Argbs(p.Cells))
        p.Undo()
        Assert.Equal(s0, Argbs(p.Cells))
        Assert.Equal(s0(0), p.StartColor.ToArgb())
        Assert.False(p.CanUndo)
        p.Redo()
        p.Redo()
        Assert.Equal(s2, Argbs(p.Cells))
        Assert.False(p.CanRedo)
        p.Undo()
        Assert.True(p.CanRedo)
        ' A new change after an Undo must drop the redo history.
        p.Generate()
        Assert.False(p.CanRedo)
    End Sub

    <Theory>
    <InlineData(PaletteControl_new.SortBy.Hue)>
    <InlineData(PaletteControl_new.SortBy.Saturation)>
    <InlineData(PaletteControl_new.SortBy.Brightness)>
    Public Sub SortKeepsCellZeroAndAscends(ByVal by As PaletteControl_new.SortBy)
        Dim p As New PaletteControl_new
        p.dC = 100
        p.dL = 100
        p.Generate()
        Dim before = Argbs(p.Cells)
        p.Sort(by)
        Dim after = Argbs(p.Cells)
        ' Sorting leaves cell 0, the start colour, in place. Comparing the two sorted lists shows
        ' that it only reorders the cells, adding and dropping none.
        Assert.Equal(before(0), after(0))
        before.Sort() : after.Sort()
        Assert.Equal(before, after)
        Dim keys As New List(Of Double)
        For i As Integer = 1 To p.Cells.Count - 1
            Dim hsb(2) As Double
            _gc.RGBtoHSB(p.Cells(i), hsb(0), hsb(1), hsb(2))
            ' CInt(by) indexes the HSB triple, so this expects the SortBy values Hue, Saturation
            ' and Brightness to be 0, 1 and 2.
            keys.Add(hsb(CInt(by)))
        Next
        For i As Integer = 1 To keys.Count - 1
            Assert.True(keys(i - 1) <= keys(i), by.ToString() & " not ascending at " & i)
        Next
        Assert.True(p.CanUndo)
    End Sub
#End Region

#Region "Mouse"
    <Fact>
    Public Sub DragOntoAnotherCellSwapsAndStartColourFollows()
        Dim p As New PaletteControl_new
        ' Four-patch is 2 × 2 cells of 80 pixels with a gap of 2, so (10, 10) lies in cell 0 and
        ' (100, 100) lies in cell 3, which starts at 82.
        p.SetPaletteStyle(PaletteControl_new.pStyle.eFourPatch, 0, 0, 0, 0, 0)
        ' The undo history is cleared first, so CanUndo afterwards proves that the swap itself was
        ' recorded.
        p.ClearUndo()
        Dim before = Argbs(p.Cells)
        Dim selected As Color, swapped As String = ""
        AddHandler p.PaletteControl_SelectNewCellEvent, Sub(sender, c) selected = c
        AddHandler p.PaletteControl_CellSwappedEvent, Sub(i, j) swapped = i & "," & j

        Mouse(p, "OnMouseDown", 10, 10)
        Mouse(p, "OnMouseUp", 100, 100)
        Assert.Equal(before(0), selected.ToArgb())
        Assert.Equal("0,3", swapped)
        ' Cells 0 and 3 trade places, and the start colour follows whatever is now in cell 0.
        Assert.Equal(New List(Of Integer) From {before(3), before(1), before(2), before(0)}, Argbs(p.Cells))
        Assert.Equal(before(3), p.StartColor.ToArgb())
        Assert.True(p.CanUndo)
    End Sub

    <Fact>
    Public Sub ReleaseOutsideTearsOffASwatch()
        Dim p As New PaletteControl_new
        p.SetPaletteStyle(PaletteControl_new.pStyle.eFourPatch, 0, 0, 0, 0, 0)
        Dim before = Argbs(p.Cells)
        Dim swatch As Integer = 0
        AddHandler p.PaletteControl_NewSwatchEvent, Sub(c) swatch = c.ToArgb()

        ' (100, 10) lies in cell 1, which spans x 82 to 161. The release at x = −5 falls outside
        ' the control, so it raises a swatch and leaves the cells unchanged.
        Mouse(p, "OnMouseDown", 100, 10)
        Mouse(p, "OnMouseUp", -5, 10)
        Assert.Equal(before(1), swatch)
        Assert.Equal(before, Argbs(p.Cells))
    End Sub
#End Region

#Region "Layout and duo"
    <Fact>
    Public Sub FixedStylesIgnorePassedSizes()
        Dim p As New PaletteControl_new
        p.SetPaletteStyle(PaletteControl_new.pStyle.eFourPatch, 9, 9, 9, 9, 9)
        ' Fixed styles ignore the passed sizes. Four-patch is 2·80 + 2 = 162 pixels and
        ' sixteen-patch is 4·40 + 3·2 = 166 pixels.
        Assert.Equal({2, 2, 80, 80, 2, 162, 162, 4}, {p.Rows, p.Cols, p.cWidth, p.cHeight, p.cGap, p.Width, p.Height, p.Cells.Count})
        p.SetPaletteStyle(PaletteControl_new.pStyle.eSixteenPatch, 9, 9, 9, 9, 9)
        Assert.Equal({4, 4, 40, 40, 2, 166, 166, 16}, {p.Rows, p.Cols, p.cWidth, p.cHeight, p.cGap, p.Width, p.Height, p.Cells.Count})
    End Sub

    <Fact>
    Public Sub CustomSizesAreRaisedCellsKeptAndLayoutEventRaised()
        Dim p As New PaletteControl_new
        Dim before = Argbs(p.Cells)
        Dim raised As Boolean = False
        AddHandler p.PaletteControl_LayoutChangeEvent, Sub(sender, e) raised = True
        ' The arguments are rows 0, cols 3, width 0, height −5 and gap −1. They are raised to 1,
        ' 3, 1, 1 and 0, giving a width of 3·1 + 2·0 = 3.
        p.SetPaletteStyle(PaletteControl_new.pStyle.eCustom, 0, 3, 0, -5, -1)
        Assert.True(raised)
        Assert.Equal(PaletteControl_new.pStyle.eCustom, p.Style)
        Assert.Equal({1, 3, 1, 1, 0, 3, 1}, {p.Rows, p.Cols, p.cWidth, p.cHeight, p.cGap, p.Width, p.Height})
        ' Shrinking to three cells keeps the first three colours.
        Assert.Equal(before.GetRange(0, 3), Argbs(p.Cells))
    End Sub

    <Fact>
    Public Sub DuoModeBlendsFromColour1ToColour2()
        Dim p As New PaletteControl_new
        p.DuoColor1 = Color.FromArgb(255, 0, 0)
        p.DuoColor2 = Color.FromArgb(0, 0, 255)
        p.DuoColorMode = True
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), p.Cells(0).ToArgb())
        ' The 16 cells blend evenly, so cell 5 is 5/15 = 1/3 of the way from red to blue: R =
        ' 255·2/3 = 170 and B = 85.
        Assert.Equal(Color.FromArgb(170, 0, 85).ToArgb(), p.Cells(5).ToArgb())
        Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb(), p.Cells(15).ToArgb())
        p.DuoColor2 = Color.FromArgb(0, 255, 0)
        Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), p.Cells(15).ToArgb())
        Assert.Equal(p.Cells(0).ToArgb(), p.StartColor.ToArgb())
    End Sub
#End Region

#Region "Files"
    <Fact>
    Public Sub SaveThenLoadGivesTheSamePalette()
        Dim p As New PaletteControl_new
        p.SetPaletteStyle(PaletteControl_new.pStyle.eCustom, 3, 2, 20, 30, 4)
        p.dC = 30
        p.dL = 70
        Dim file As String = Path.GetTempFileName()
        p.gcFileIO.Save(file)
        ' A cell may also be a colour name.
        Dim lines = IO.File.ReadAllLines(file)
        lines(9) = "Crimson"
        IO.File.WriteAllLines(file, lines)

        Dim q As PaletteControl_new = p.gcFileIO.Load(file)
        IO.File.Delete(file)
        ' Style 2 is eCustom's value, as SetPaletteStyle stored it.
        Assert.Equal({2, 3, 2, 20, 30, 4, 30, 70}, {CInt(q.Style), q.Rows, q.Cols, q.cWidth, q.cHeight, q.cGap, q.dC, q.dL})
        Dim expected = Argbs(p.Cells)
        expected(1) = Color.Crimson.ToArgb()
        Assert.Equal(expected, Argbs(q.Cells))
        Assert.Equal(expected(0), q.StartColor.ToArgb())
        Assert.False(q.CanUndo)
    End Sub

    ''' <summary>
    ''' The cases are a missing file, a file that ends before dL, a non-numeric column count, two
    ''' cells expected but one given, and an unknown colour name.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData("2|1|1|5|5|0|50")>
    <InlineData("2|1|x|5|5|0|50|50|#FF0000")>
    <InlineData("2|1|2|5|5|0|50|50|#FF0000")>
    <InlineData("2|1|1|5|5|0|50|50|notacolour")>
    Public Sub BadFileThrows(ByVal content As String)
        ' A unique name keeps test runs from colliding, and for the empty case it guarantees that
        ' the file does not exist.
        Dim file As String = Path.Combine(Path.GetTempPath(), "genocolor_bad_" & Guid.NewGuid().ToString("N") & ".txt")
        ' An empty content stands for a missing file.
        If content <> "" Then IO.File.WriteAllLines(file, content.Split("|"c))
        Dim p As New PaletteControl_new
        Assert.ThrowsAny(Of Exception)(Function() p.gcFileIO.Load(file))
        If IO.File.Exists(file) Then IO.File.Delete(file)
    End Sub
#End Region

End Class
