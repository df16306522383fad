''' <summary>
''' The colour maths against known values.
''' </summary>
Public Class GenoColorTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so no state carries over from one test to
    ''' another.
    ''' </summary>
    Private _gc As New GenoColor()

    <Fact>
    Public Sub HexConvertsBothWays()
        ' RGBtoHEX writes upper-case digits without '#', and HEXtoRGB reads either case, with or
        ' without '#'.
        Assert.Equal("FF8800", _gc.RGBtoHEX(255, 136, 0))
        For Each s As String In {"#FF8800", "ff8800"}
            Dim r, g, b As Byte
            _gc.HEXtoRGB(s, r, g, b)
            Assert.Equal({255, 136, 0}, {CInt(r), CInt(g), CInt(b)})
        Next
    End Sub

    ''' <summary>
    ''' The first input is too short for six digits, and the second contains a non-hex digit. Either
    ''' one must raise an exception.
    ''' </summary>
    <Theory>
    <InlineData("#FF88")>
    <InlineData("GG8800")>
    Public Sub BadHexThrows(ByVal hex As String)
        Dim r, g, b As Byte
        Assert.ThrowsAny(Of Exception)(Sub() _gc.HEXtoRGB(hex, r, g, b))
    End Sub

    <Fact>
    Public Sub HsbOfKnownColoursAndRoundTrip()
        Dim h, s, v As Double
        _gc.RGBtoHSB(Color.Red, h, s, v)
        Assert.Equal({0.0, 1.0, 1.0}, {h, s, v})
        _gc.RGBtoHSB(Color.FromArgb(255, 136, 0), h, s, v)
        ' For 255, 136, 0 the maximum is R and the minimum is 0, so h = 60·(136 − 0)/(255 − 0) =
        ' 32.
        Assert.Equal(32.0, h, 6)

        Dim r, g, b As Byte
        _gc.HSBtoRGB(0, 1, 1, r, g, b)
        Assert.Equal({255, 0, 0}, {CInt(r), CInt(g), CInt(b)})
        ' One colour in each 60-degree sector, and a grey, come back unchanged.
        For Each c As Color In {Color.FromArgb(200, 120, 40), Color.FromArgb(90, 200, 10), Color.FromArgb(3, 180, 120),
                                Color.FromArgb(20, 60, 250), Color.FromArgb(140, 7, 230), Color.FromArgb(240, 30, 99),
                                Color.FromArgb(128, 128, 128)}
            _gc.RGBtoHSB(c, h, s, v)
            _gc.HSBtoRGB(h, s, v, r, g, b)
            Assert.Equal(c.ToArgb(), Color.FromArgb(r, g, b).ToArgb())
        Next
    End Sub

    <Fact>
    Public Sub CmykOfBlackAndOfAColour()
        Dim c, m, y, k As Integer
        _gc.RGBtoCMYK(0, 0, 0, c, m, y, k)
        ' Black gives K = 100 and C, M and Y = 0, without dividing by 1 − K = 0.
        Assert.Equal({0, 0, 0, 100}, {c, m, y, k})
        _gc.RGBtoCMYK(51, 102, 204, c, m, y, k)
        ' For 0.2, 0.4, 0.8, K = 1 − 0.8 = 0.2. Then C = (1 − 0.2 − 0.2)/0.8 = 0.75, M = (1 − 0.4
        ' − 0.2)/0.8 = 0.5 and Y = 0.
        Assert.Equal({75, 50, 0, 20}, {c, m, y, k})
    End Sub

End Class
