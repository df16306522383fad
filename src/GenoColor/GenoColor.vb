''' <summary>
''' The program's colour maths: conversions between RGB, HEX, HSB (HSV) and CMYK.
''' </summary>
Public Class GenoColor

#Region "HEX"
    ''' <summary>
    ''' Six upper-case hex digits without a leading #, e.g. 255, 136, 0 gives "FF8800".
    ''' </summary>
    Public Function RGBtoHEX(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As String
        Return r.ToString("X2") & g.ToString("X2") & b.ToString("X2")
    End Function

    ''' <summary>
    ''' Takes six hex digits, with or without a leading #. Any other text throws a FormatException.
    ''' </summary>
    Public Sub HEXtoRGB(ByVal hex As String, ByRef r As Byte, ByRef g As Byte, ByRef b As Byte)
        Dim s As String = hex.Trim()
        If s.StartsWith("#") Then s = s.Substring(1)
        If s.Length <> 6 Then
            Throw New FormatException("Not a six-digit hex colour: " & hex)
        End If
        For Each ch As Char In s
            If Not Uri.IsHexDigit(ch) Then
                Throw New FormatException("Not a six-digit hex colour: " & hex)
            End If
        Next
        r = Convert.ToByte(s.Substring(0, 2), 16)
        g = Convert.ToByte(s.Substring(2, 2), 16)
        b = Convert.ToByte(s.Substring(4, 2), 16)
    End Sub
#End Region

#Region "HSB"
    ''' <summary>
    ''' Hue in degrees 0 to 360 (0 for greys), saturation and brightness 0 to 1.
    ''' </summary>
    Public Sub RGBtoHSB(ByVal c As Color, ByRef h As Double, ByRef s As Double, ByRef b As Double)
        Dim rr As Double = c.R / 255.0
        Dim gg As Double = c.G / 255.0
        Dim bb As Double = c.B / 255.0
        Dim max As Double = Math.Max(rr, Math.Max(gg, bb))
        Dim min As Double = Math.Min(rr, Math.Min(gg, bb))
        Dim delta As Double = max - min

        b = max
        If max = 0 Then
            s = 0
        Else
            s = delta / max
        End If

        If delta = 0 Then
            h = 0
        ElseIf max = rr Then
            h = 60 * ((gg - bb) / delta)
        ElseIf max = gg Then
            h = 60 * ((bb - rr) / delta + 2)
        Else
            h = 60 * ((rr - gg) / delta + 4)
        End If
        If h < 0 Then h += 360
    End Sub

    ''' <summary>
    ''' The inverse of RGBtoHSB. Hue wraps into 0 to 360; saturation and brightness are held
    ''' within 0 to 1. Channels are rounded, so an RGB colour converted there and back is unchanged.
    ''' </summary>
    Public Sub HSBtoRGB(ByVal hue As Double, ByVal sat As Double, ByVal bri As Double, ByRef r As Byte, ByRef g As Byte, ByRef b As Byte)
        Dim hh As Double = hue Mod 360
        If hh < 0 Then hh += 360
        Dim ss As Double = Math.Max(0, Math.Min(1, sat))
        Dim vv As Double = Math.Max(0, Math.Min(1, bri))

        Dim sector As Integer = CInt(Math.Floor(hh / 60)) Mod 6
        Dim f As Double = hh / 60 - Math.Floor(hh / 60)
        Dim p As Double = vv * (1 - ss)
        Dim q As Double = vv * (1 - ss * f)
        Dim t As Double = vv * (1 - ss * (1 - f))
        Dim rr, gg, bb As Double

        Select Case sector
            Case 0
                rr = vv : gg = t : bb = p
            Case 1
                rr = q : gg = vv : bb = p
            Case 2
                rr = p : gg = vv : bb = t
            Case 3
                rr = p : gg = q : bb = vv
            Case 4
                rr = t : gg = p : bb = vv
            Case Else
                rr = vv : gg = p : bb = q
        End Select

        r = CByte(Math.Round(rr * 255))
        g = CByte(Math.Round(gg * 255))
        b = CByte(Math.Round(bb * 255))
    End Sub
#End Region

#Region "CMYK"
    ''' <summary>
    ''' Percentages 0 to 100, rounded. Black gives 0, 0, 0, 100.
    ''' </summary>
    Public Sub RGBtoCMYK(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer, ByRef c As Integer, ByRef m As Integer, ByRef y As Integer, ByRef k As Integer)
        Dim rr As Double = r / 255.0
        Dim gg As Double = g / 255.0
        Dim bb As Double = b / 255.0
        Dim kk As Double = 1 - Math.Max(rr, Math.Max(gg, bb))

        k = CInt(Math.Round(kk * 100))
        If kk >= 1 Then
            c = 0 : m = 0 : y = 0
        Else
            c = CInt(Math.Round((1 - rr - kk) / (1 - kk) * 100))
            m = CInt(Math.Round((1 - gg - kk) / (1 - kk) * 100))
            y = CInt(Math.Round((1 - bb - kk) / (1 - kk) * 100))
        End If
    End Sub
#End Region

End Class
