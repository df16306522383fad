''' <summary>
''' Reads and writes a palette as text, one value a line: style, rows, cols, cell width, cell
''' height, gap, dC, dL, then one "#RRGGBB" line a cell. One per palette.
''' </summary>
Public Class gcFileIO

    Private Const HEADER_LINES As Integer = 8

    ' Lower-case name to Color for the named, non-system known colours; built once.
    Private Shared ReadOnly _htColors As Hashtable = BuildColorTable()

    Private _palette As PaletteControl_new
    Private _gc As New GenoColor

    Public Sub New(ByVal palette As PaletteControl_new)
        _palette = palette
    End Sub

    Public ReadOnly Property htColors() As Hashtable
        Get
            Return _htColors
        End Get
    End Property

    Private Shared Function BuildColorTable() As Hashtable
        Dim ht As New Hashtable
        For Each kc As KnownColor In [Enum].GetValues(GetType(KnownColor))
            Dim c As Color = Color.FromKnownColor(kc)
            If Not c.IsSystemColor Then
                ht(c.Name.ToLower()) = c
            End If
        Next
        Return ht
    End Function

    Public Sub Save(ByVal file As String)
        Dim lines As New List(Of String)
        With _palette
            lines.Add(CInt(.Style).ToString())
            lines.Add(.Rows.ToString())
            lines.Add(.Cols.ToString())
            lines.Add(.cWidth.ToString())
            lines.Add(.cHeight.ToString())
            lines.Add(.cGap.ToString())
            lines.Add(.dC.ToString())
            lines.Add(.dL.ToString())
            For Each c As Color In .Cells
                lines.Add("#" & _gc.RGBtoHEX(c.R, c.G, c.B))
            Next
        End With
        System.IO.File.WriteAllLines(file, lines.ToArray())
    End Sub

    ''' <summary>
    ''' Reads a file written by Save into a new palette; a cell may also be a colour name from
    ''' htColors. Throws on a missing file, too few lines, a bad number or a bad colour.
    ''' </summary>
    Public Function Load(ByVal file As String) As PaletteControl_new
        Dim lines() As String = System.IO.File.ReadAllLines(file)
        If lines.Length < HEADER_LINES Then
            Throw New FormatException("Too few lines in " & file)
        End If
        Dim v(HEADER_LINES - 1) As Integer
        For i As Integer = 0 To HEADER_LINES - 1
            v(i) = Integer.Parse(lines(i).Trim(), Globalization.CultureInfo.InvariantCulture)
        Next
        If Not [Enum].IsDefined(GetType(PaletteControl_new.pStyle), v(0)) Then
            Throw New FormatException("Unknown palette style " & v(0) & " in " & file)
        End If

        Dim p As New PaletteControl_new
        p.SetPaletteStyle(CType(v(0), PaletteControl_new.pStyle), v(1), v(2), v(3), v(4), v(5))
        p.dC = v(6)
        p.dL = v(7)

        Dim n As Integer = p.Rows * p.Cols
        If lines.Length < HEADER_LINES + n Then
            Throw New FormatException("Too few cells in " & file)
        End If
        Dim colors As New List(Of Color)
        For i As Integer = 0 To n - 1
            Dim s As String = lines(HEADER_LINES + i).Trim()
            If _htColors.ContainsKey(s.ToLower()) Then
                colors.Add(CType(_htColors(s.ToLower()), Color))
            Else
                Dim r, g, b As Byte
                _gc.HEXtoRGB(s, r, g, b)
                colors.Add(Color.FromArgb(r, g, b))
            End If
        Next
        p.SetCells(colors)
        Return p
    End Function

End Class
