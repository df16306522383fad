''' <summary>
''' A grid of colour cells suggested around a start colour. Cell 0 is always the start colour.
''' Cells are numbered row by row from the top left.
''' </summary>
Public Class PaletteControl_new
    Inherits UserControl

    Public Enum pStyle
        eFourPatch
        eSixteenPatch
        eCustom
    End Enum

    Public Enum SortBy
        Hue
        Saturation
        Brightness
    End Enum

    Public Event PaletteControl_SelectNewCellEvent(ByVal sender As Object, ByVal c As Color)
    Public Event PaletteControl_LayoutChangeEvent(ByVal sender As Object, ByVal e As EventArgs)
    Public Event PaletteControl_CellSwappedEvent(ByVal Cell1_Idx As Integer, ByVal Cell2_Idx As Integer)
    Public Event PaletteControl_ColorPickerEvent(ByVal c As Color, ByVal tag As Integer)
    Public Event PaletteControl_NewSwatchEvent(ByVal c As Color)

#Region "Fields"
    ' Fixed layouts: 4-patch is 2 x 2 cells of 80 x 80, 16-patch 4 x 4 cells of 40 x 40, both with
    ' a 2-pixel gap, so each is 162 or 166 pixels square.
    Private Const FOUR_SIZE As Integer = 80
    Private Const SIXTEEN_SIZE As Integer = 40
    Private Const FIXED_GAP As Integer = 2

    Private _gc As New GenoColor
    Private _rnd As New Random

    Private _style As pStyle
    Private _rows As Integer
    Private _cols As Integer
    Private _cWidth As Integer
    Private _cHeight As Integer
    Private _cGap As Integer

    Private _startColor As Color = Color.FromArgb(0, 102, 204)
    Private _dC As Integer = 50
    Private _dL As Integer = 50
    Private _minSaturation As Double = 0
    Private _maxSaturation As Double = 1

    Private _duoColorMode As Boolean = False
    Private _duoColor1 As Color = Color.FromArgb(0, 102, 204)
    Private _duoColor2 As Color = Color.White

    Private _cells As New List(Of Color)
    Private _undo As New Stack(Of List(Of Color))
    Private _redo As New Stack(Of List(Of Color))

    ' The outlined cells; _selectedColors holds their colours in the same order.
    Private _selectedIdx As New List(Of Integer)
    Private _selectedColors As New ArrayList
    ' The cell under the last press, or -1 when the press was not on a cell.
    Private _pressedIdx As Integer = -1

    Private _gcFileIO As gcFileIO
#End Region

    Public Sub New()
        SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        _gcFileIO = New gcFileIO(Me)
        SetPaletteStyle(pStyle.eSixteenPatch, 0, 0, 0, 0, 0)
    End Sub

#Region "Properties"
    Public ReadOnly Property Style() As pStyle
        Get
            Return _style
        End Get
    End Property
    Public ReadOnly Property Rows() As Integer
        Get
            Return _rows
        End Get
    End Property
    Public ReadOnly Property Cols() As Integer
        Get
            Return _cols
        End Get
    End Property
    Public ReadOnly Property cWidth() As Integer
        Get
            Return _cWidth
        End Get
    End Property
    Public ReadOnly Property cHeight() As Integer
        Get
            Return _cHeight
        End Get
    End Property
    Public ReadOnly Property cGap() As Integer
        Get
            Return _cGap
        End Get
    End Property
    Public ReadOnly Property CanUndo() As Boolean
        Get
            Return _undo.Count > 0
        End Get
    End Property
    Public ReadOnly Property CanRedo() As Boolean
        Get
            Return _redo.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' The colours of the selected cells (Color values), in the order they were selected.
    ''' </summary>
    Public ReadOnly Property SelectedColors() As ArrayList
        Get
            Return _selectedColors
        End Get
    End Property

    Public ReadOnly Property gcFileIO() As gcFileIO
        Get
            Return _gcFileIO
        End Get
    End Property

    Friend ReadOnly Property Cells() As List(Of Color)
        Get
            Return _cells
        End Get
    End Property

    ''' <summary>
    ''' Setting it, even to its own value, puts it in cell 0 and suggests the other cells anew. In
    ''' duo mode it becomes DuoColor1 and the cells are blended again.
    ''' </summary>
    Public Property StartColor() As Color
        Get
            Return _startColor
        End Get
        Set(ByVal value As Color)
            RecordUndo()
            If _duoColorMode Then
                _duoColor1 = value
                Blend()
            Else
                _startColor = value
                _cells(0) = value
                FillCells(1)
            End If
            CellsChanged()
        End Set
    End Property

    ''' <summary>
    ''' Colour diversity, 0 to 100: how far hue and saturation of suggestions may stray.
    ''' </summary>
    Public Property dC() As Integer
        Get
            Return _dC
        End Get
        Set(ByVal value As Integer)
            _dC = value
        End Set
    End Property

    ''' <summary>
    ''' Lightness diversity, 0 to 100: how far brightness of suggestions may stray.
    ''' </summary>
    Public Property dL() As Integer
        Get
            Return _dL
        End Get
        Set(ByVal value As Integer)
            _dL = value
        End Set
    End Property

    Public Property MinSaturation() As Double
        Get
            Return _minSaturation
        End Get
        Set(ByVal value As Double)
            _minSaturation = value
        End Set
    End Property

    Public Property MaxSaturation() As Double
        Get
            Return _maxSaturation
        End Get
        Set(ByVal value As Double)
            _maxSaturation = value
        End Set
    End Property

    ''' <summary>
    ''' When on, the cells are the RGB blend from DuoColor1 (cell 0) to DuoColor2 (last cell).
    ''' Turning it off leaves the cells as they are.
    ''' </summary>
    Public Property DuoColorMode() As Boolean
        Get
            Return _duoColorMode
        End Get
        Set(ByVal value As Boolean)
            _duoColorMode = value
            If value Then
                RecordUndo()
                Blend()
                CellsChanged()
            End If
        End Set
    End Property

    Public Property DuoColor1() As Color
        Get
            Return _duoColor1
        End Get
        Set(ByVal value As Color)
            _duoColor1 = value
            If _duoColorMode Then
                RecordUndo()
                Blend()
                CellsChanged()
            End If
        End Set
    End Property

    Public Property DuoColor2() As Color
        Get
            Return _duoColor2
        End Get
        Set(ByVal value As Color)
            _duoColor2 = value
            If _duoColorMode Then
                RecordUndo()
                Blend()
                CellsChanged()
            End If
        End Set
    End Property
#End Region

#Region "Layout"
    ''' <summary>
    ''' Fixed styles ignore the sizes passed. Custom sizes below 1 (gap below 0) are raised to it.
    ''' Cells that still exist keep their colours and new ones are suggested (in duo mode all are
    ''' blended again). Not undoable.
    ''' </summary>
    Public Sub SetPaletteStyle(ByVal style As pStyle, ByVal rows As Integer, ByVal cols As Integer, ByVal width As Integer, ByVal height As Integer, ByVal gap As Integer)
        Select Case style
            Case pStyle.eFourPatch
                _style = pStyle.eFourPatch
                _rows = 2 : _cols = 2
                _cWidth = FOUR_SIZE : _cHeight = FOUR_SIZE : _cGap = FIXED_GAP
            Case pStyle.eSixteenPatch
                _style = pStyle.eSixteenPatch
                _rows = 4 : _cols = 4
                _cWidth = SIXTEEN_SIZE : _cHeight = SIXTEEN_SIZE : _cGap = FIXED_GAP
            Case Else
                _style = pStyle.eCustom
                _rows = Math.Max(1, rows) : _cols = Math.Max(1, cols)
                _cWidth = Math.Max(1, width) : _cHeight = Math.Max(1, height) : _cGap = Math.Max(0, gap)
        End Select

        Dim n As Integer = _rows * _cols
        If _cells.Count = 0 Then _cells.Add(_startColor)
        If _cells.Count > n Then
            _cells.RemoveRange(n, _cells.Count - n)
        Else
            Dim first As Integer = _cells.Count
            While _cells.Count < n
                _cells.Add(_startColor)
            End While
            FillCells(first)
        End If
        If _duoColorMode Then Blend()
        ClearSelection()

        Me.Size = New Size(_cols * _cWidth + (_cols - 1) * _cGap, _rows * _cHeight + (_rows - 1) * _cGap)
        Invalidate()
        RaiseEvent PaletteControl_LayoutChangeEvent(Me, EventArgs.Empty)
    End Sub

    Private Function CellRect(ByVal idx As Integer) As Rectangle
        Dim row As Integer = idx \ _cols
        Dim col As Integer = idx Mod _cols
        Return New Rectangle(col * (_cWidth + _cGap), row * (_cHeight + _cGap), _cWidth, _cHeight)
    End Function

    ''' <summary>
    ''' The cell under a point in client coordinates, or -1 for a gap or outside the grid.
    ''' </summary>
    Private Function CellAt(ByVal x As Integer, ByVal y As Integer) As Integer
        If x < 0 Or y < 0 Then Return -1
        Dim col As Integer = x \ (_cWidth + _cGap)
        Dim row As Integer = y \ (_cHeight + _cGap)
        If col >= _cols Or row >= _rows Then Return -1
        If x - col * (_cWidth + _cGap) >= _cWidth Or y - row * (_cHeight + _cGap) >= _cHeight Then Return -1
        Return row * _cols + col
    End Function
#End Region

#Region "Cells"
    ''' <summary>
    ''' New suggestions for every cell but the start colour (a new blend in duo mode).
    ''' </summary>
    Public Sub Generate()
        RecordUndo()
        If _duoColorMode Then
            Blend()
        Else
            FillCells(1)
        End If
        CellsChanged()
    End Sub

    ''' <summary>
    ''' Cell 0 stays; the others ascend by the chosen HSB component.
    ''' </summary>
    Public Sub Sort(ByVal by As SortBy)
        RecordUndo()
        Dim n As Integer = _cells.Count - 1
        Dim keys(n - 1) As Double
        Dim items(n - 1) As Color
        Dim h, s, b As Double
        For i As Integer = 0 To n - 1
            items(i) = _cells(i + 1)
            _gc.RGBtoHSB(items(i), h, s, b)
            Select Case by
                Case SortBy.Hue
                    keys(i) = h
                Case SortBy.Saturation
                    keys(i) = s
                Case Else
                    keys(i) = b
            End Select
        Next
        Array.Sort(keys, items)
        For i As Integer = 0 To n - 1
            _cells(i + 1) = items(i)
        Next
        CellsChanged()
    End Sub

    ''' <summary>
    ''' Puts colours into the cells without suggesting or recording undo; the start colour
    ''' becomes cell 0. Used when a palette is loaded from a file.
    ''' </summary>
    Friend Sub SetCells(ByVal colors As List(Of Color))
        For i As Integer = 0 To Math.Min(_cells.Count, colors.Count) - 1
            _cells(i) = colors(i)
        Next
        _startColor = _cells(0)
        CellsChanged()
    End Sub

    ''' <summary>
    ''' Suggests cells from index first to the end around the start colour's HSB.
    ''' </summary>
    Private Sub FillCells(ByVal first As Integer)
        Dim h0, s0, b0 As Double
        _gc.RGBtoHSB(_startColor, h0, s0, b0)
        For i As Integer = first To _cells.Count - 1
            Dim h As Double = h0 + (_rnd.NextDouble() * 2 - 1) * 180 * _dC / 100
            h = h Mod 360
            If h < 0 Then h += 360
            Dim s As Double = s0 + (_rnd.NextDouble() * 2 - 1) * _dC / 100
            s = Math.Max(_minSaturation, Math.Min(_maxSaturation, s))
            Dim b As Double = b0 + (_rnd.NextDouble() * 2 - 1) * _dL / 100
            b = Math.Max(0, Math.Min(1, b))

            Dim r, g, bl As Byte
            _gc.HSBtoRGB(h, s, b, r, g, bl)
            _cells(i) = Color.FromArgb(r, g, bl)
        Next
    End Sub

    ''' <summary>
    ''' Cell i becomes the RGB blend i / (n - 1) of the way from DuoColor1 to DuoColor2.
    ''' </summary>
    Private Sub Blend()
        Dim last As Integer = _cells.Count - 1
        For i As Integer = 0 To last
            Dim t As Double = 0
            If last > 0 Then t = i / last
            _cells(i) = Color.FromArgb(CInt(Math.Round(_duoColor1.R + (CInt(_duoColor2.R) - _duoColor1.R) * t)),
                                       CInt(Math.Round(_duoColor1.G + (CInt(_duoColor2.G) - _duoColor1.G) * t)),
                                       CInt(Math.Round(_duoColor1.B + (CInt(_duoColor2.B) - _duoColor1.B) * t)))
        Next
        _startColor = _cells(0)
    End Sub

    Private Sub CellsChanged()
        ClearSelection()
        Invalidate()
    End Sub

    Private Sub ClearSelection()
        _selectedIdx.Clear()
        _selectedColors.Clear()
    End Sub
#End Region

#Region "Undo"
    ''' <summary>
    ''' Keeps the cells as they are before a change, and drops what could be redone.
    ''' </summary>
    Private Sub RecordUndo()
        _undo.Push(New List(Of Color)(_cells))
        _redo.Clear()
    End Sub

    Public Sub Undo()
        If _undo.Count = 0 Then Exit Sub
        _redo.Push(New List(Of Color)(_cells))
        SetCells(_undo.Pop())
    End Sub

    Public Sub Redo()
        If _redo.Count = 0 Then Exit Sub
        _undo.Push(New List(Of Color)(_cells))
        SetCells(_redo.Pop())
    End Sub

    Public Sub ClearUndo()
        _undo.Clear()
    End Sub

    Public Sub ClearRedo()
        _redo.Clear()
    End Sub
#End Region

#Region "Mouse and Paint"
    ''' <summary>
    ''' With Alt held the palette ignores the mouse, so the form can move instead.
    ''' </summary>
    Private Function AltHeld() As Boolean
        Return (Control.ModifierKeys And Keys.Alt) = Keys.Alt
    End Function

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        _pressedIdx = -1
        If AltHeld() Or e.Button <> MouseButtons.Left Then Exit Sub

        Me.Focus()
        Dim idx As Integer = CellAt(e.X, e.Y)
        If idx < 0 Then Exit Sub
        _pressedIdx = idx

        ' In duo mode the first and last cells open the picker on release instead.
        If _duoColorMode And (idx = 0 Or idx = _cells.Count - 1) Then Exit Sub

        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            If Not _selectedIdx.Contains(idx) Then
                _selectedIdx.Add(idx)
                _selectedColors.Add(_cells(idx))
            End If
        Else
            ClearSelection()
            _selectedIdx.Add(idx)
            _selectedColors.Add(_cells(idx))
        End If
        Invalidate()
        RaiseEvent PaletteControl_SelectNewCellEvent(Me, _cells(idx))
    End Sub

    ''' <summary>
    ''' Release outside the control tears off a swatch of the pressed cell; on another cell the two
    ''' swap; on the same cell only duo mode's first and last cells do something (the picker).
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Dim i As Integer = _pressedIdx
        _pressedIdx = -1
        If i < 0 Or AltHeld() Then Exit Sub

        If Not ClientRectangle.Contains(e.Location) Then
            RaiseEvent PaletteControl_NewSwatchEvent(_cells(i))
            Exit Sub
        End If

        Dim j As Integer = CellAt(e.X, e.Y)
        If j = i Then
            If _duoColorMode And i = 0 Then
                RaiseEvent PaletteControl_ColorPickerEvent(_cells(i), 1)
            ElseIf _duoColorMode And i = _cells.Count - 1 Then
                RaiseEvent PaletteControl_ColorPickerEvent(_cells(i), 2)
            End If
            Exit Sub
        End If
        If j < 0 Then Exit Sub

        RecordUndo()
        Dim c As Color = _cells(i)
        _cells(i) = _cells(j)
        _cells(j) = c
        _startColor = _cells(0)
        ' The outlines follow the swapped colours.
        For k As Integer = 0 To _selectedIdx.Count - 1
            If _selectedIdx(k) = i Then
                _selectedIdx(k) = j
            ElseIf _selectedIdx(k) = j Then
                _selectedIdx(k) = i
            End If
        Next
        Invalidate()
        RaiseEvent PaletteControl_CellSwappedEvent(i, j)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        For i As Integer = 0 To _cells.Count - 1
            Using br As New SolidBrush(_cells(i))
                e.Graphics.FillRectangle(br, CellRect(i))
            End Using
        Next
        For Each i As Integer In _selectedIdx
            Dim r As Rectangle = CellRect(i)
            Dim penColor As Color = Color.White
            If _cells(i).GetBrightness() > 0.5 Then penColor = Color.Black
            Using pen As New Pen(penColor, 2)
                e.Graphics.DrawRectangle(pen, r.X + 1, r.Y + 1, r.Width - 2, r.Height - 2)
            End Using
        Next
    End Sub
#End Region

End Class
