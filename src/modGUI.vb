' Shapes and paints the palette window's frame. ClipRoundCorners cuts a control's Region to a
' rounded rectangle, and frmPalette calls it after each resize or fold. PaintPaletteBorder clears
' a control to white and draws a three-line border; frmPalette calls it from pnWhite's Paint
' around the palette plus pMargin.
Imports System.Drawing.Drawing2D
Module modGUI

    ''' <summary>
    ''' Traces the outline clockwise from the top-left, with a quarter arc at each corner in a
    ''' square of side 2*CornerRadius and straight edges between them. With frmPalette's radius 9
    ''' the squares are 18 by 18, and the top-left one sits at (-1, -1).
    ''' </summary>
    Public Sub ClipRoundCorners(ByVal ctrl As Control, ByVal newX As Integer, ByVal newY As Integer, ByVal newWidth As Integer, ByVal newHeight As Integer, ByVal CornerRadius As Integer)
        Dim DiameterX As Integer
        Dim path As New GraphicsPath(FillMode.Winding)
        DiameterX = CornerRadius * 2

        'Clip a new path to make control have round corners
        path.StartFigure()
        ' A radius of zero or less gives a plain rectangle covering the given bounds.
        If CornerRadius > 0 Then
            'Draw 4 corners
            path.AddArc(New Rectangle(newX - 1, newY - 1, DiameterX, DiameterX), 180, 90)
            path.AddLine(newX + CornerRadius, newY, newX + newWidth - CornerRadius, newY)
            path.AddArc(New Rectangle(newX + newWidth - DiameterX, newY - 1, DiameterX, DiameterX), 270, 90)
            path.AddLine(newX + newWidth, newY + CornerRadius, newX + newWidth, newY + newHeight - CornerRadius)
            path.AddArc(New Rectangle(newX + newWidth - DiameterX, newY + newHeight - DiameterX, DiameterX, DiameterX), 0, 90)
            path.AddLine(newX + newWidth - CornerRadius, newY + newHeight, newX + CornerRadius, newY + newHeight)
            path.AddArc(New Rectangle(newX - 1, newY + newHeight - DiameterX, DiameterX, DiameterX), 90, 90)
            path.AddLine(newX, newY + newHeight - CornerRadius, newX, newY + CornerRadius)
        Else
            'Draw entire rectangle if no radius
            path.AddRectangle(New Rectangle(newX, newY, newWidth, newHeight))
        End If
        path.CloseFigure()

        ctrl.Region = New Region(path)
    End Sub

    Public Sub PaintPaletteBorder(ByVal ctrl As Control, ByVal newX As Integer, ByVal newY As Integer, ByVal newWidth As Integer, ByVal newHeight As Integer)
        Dim g As Graphics = ctrl.CreateGraphics()
        Dim penDark As New Pen(Color.FromArgb(208, 208, 208), 1), penLight As New Pen(Color.FromArgb(240, 240, 240), 1)

        'Paint border
        g.Clear(Color.White)
        ' Each rectangle's width is one less than the pixels it covers. With newWidth 100 the
        ' three lines span 100, 98 and 96 pixels, each inset one pixel from the last.
        g.DrawRectangle(penDark, New Rectangle(newX, newY, newWidth - 1, newHeight - 1))

        g.DrawRectangle(penLight, New Rectangle(newX + 1, newY + 1, newWidth - 3, newHeight - 3))

        g.DrawRectangle(penLight, New Rectangle(newX + 2, newY + 2, newWidth - 5, newHeight - 5))
        penDark.Dispose()
        penLight.Dispose()
        g.Dispose()
    End Sub

End Module
