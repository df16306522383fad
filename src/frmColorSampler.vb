' A borderless swatch window shows one color, lets the user step its hue, saturation and
' brightness, and prints it in a chosen notation. The color is held twice: as a Color in _cc and
' as HSB doubles in _hh, _ss and _bb. Each path that changes it (constructor, paste, plus/minus
' buttons) sets one form, derives the other through _gc, then repaints pbFrame and tbStatus and
' calls WriteColorValue. FlipColors picks dark or light text and overlay from brightness. The
' window is dragged by storing the mouse-down point and moving the form by the pointer's delta.
Imports System.Math
Imports DalviRo.modGUI, GenoColor.Colour, GenoColor.GenoColor
Imports GenoColor

Public Class frmColorSampler

    ''' <summary>
    ''' Pointer position inside the pressed control at mouse-down; Form_MouseMove uses it as the
    ''' drag anchor.
    ''' </summary>
    Private _x As Integer
    Private _y As Integer
    ''' <summary>
    ''' Single converter instance; every RGB, HSB, HEX and CMYK conversion in this form goes through
    ''' it.
    ''' </summary>
    Private _gc As New GenoColor.GenoColor()

    ''' <summary>
    ''' Selected notation, read by WriteColorValue for the text and by ctxMain_Opening for the menu
    ''' checks.
    ''' </summary>
    Private _ValueType As frmPalette.ColorValueType

    ''' <summary>
    ''' Highlight color for the H, S or B label while the pointer is over its plus or minus button.
    ''' </summary>
    Private _fColor As Color

    ''' <summary>
    ''' Label color restored when the pointer leaves any plus or minus button.
    ''' </summary>
    Private _fInactiveColor As Color = Color.FromArgb(203, 203, 203)

    Private _cc As Color
    ''' <summary>
    ''' Hue steps stay below 360 and saturation and brightness steps stay within 0 to 1;
    ''' WriteColorValue multiplies the latter two by 100 for display.
    ''' </summary>
    Private _hh, _ss, _bb As Double

    ''' <summary>
    ''' Each button image has a normal and a hover variant, chosen by skin in the constructor and
    ''' swapped by the mouse enter and leave handlers.
    ''' </summary>
    Private _imgClose As Image
    Private _imgCloseDown As Image

    Private _imgMinimize As Image
    Private _imgMinimizeDown As Image

    Private _imgPlus As Image
    Private _imgPlusDown As Image
    Private _imgMinus As Image
    Private _imgMinusDown As Image

    ''' <summary>
    ''' Unlike assigning _ValueType directly, the setter redraws the status text at once.
    ''' </summary>
    Public Property ShowValue() As frmPalette.ColorValueType
        Get
            Return _ValueType
        End Get
        Set(ByVal value As frmPalette.ColorValueType)
            _ValueType = value
            WriteColorValue()
        End Set
    End Property

#Region " Form Routines "

    Private Sub New()

        ' This method is hidden to avoid creating a(n) 'empty' form

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' cc is the starting color, bgColor the form background and fColor the label highlight; _cc
    ''' and its HSB values must be set before FlipColors and WriteColorValue run, because both read
    ''' them.
    ''' </summary>
    Public Sub New(ByVal cSkin As frmPalette.Skin, ByVal cc As Color, ByVal bgColor As Color, ByVal fColor As Color, ByVal ValueType As frmPalette.ColorValueType)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Only Skin.Black selects the dark image set; any other skin value gets the white set.
        If cSkin = frmPalette.Skin.Black Then
            ' load images (dark)
            _imgClose = My.Resources.bclose
            _imgCloseDown = My.Resources.bclose_down
            _imgMinimize = My.Resources.bmin
            _imgMinimizeDown = My.Resources.bmin_down
            _imgPlus = My.Resources.bplus
            _imgPlusDown = My.Resources.bplus_down
            _imgMinus = My.Resources.bminus
            _imgMinusDown = My.Resources.bminus_down
            ' set backgrounds
            pnFrame_b.BackgroundImage = My.Resources.tbframe_b
            pnFrame_r_b.BackgroundImage = My.Resources.tbframe_b_r
            pnFrame_r.BackgroundImage = My.Resources.bgradient_t_r
            pnFrame_t.BackgroundImage = My.Resources.bframe_t
            pnFrame_r_t.BackgroundImage = My.Resources.bframe_t_r
        Else
            ' load images (white)
            _imgClose = My.Resources.close
            _imgCloseDown = My.Resources.close_down
            _imgMinimize = My.Resources.min
            _imgMinimizeDown = My.Resources.min_down
            _imgPlus = My.Resources.plus
            _imgPlusDown = My.Resources.plus_down
            _imgMinus = My.Resources.minus
            _imgMinusDown = My.Resources.minus_down
            ' set backgrounds
            pnFrame_b.BackgroundImage = My.Resources.frame_b
            pnFrame_r_b.BackgroundImage = My.Resources.frame_b_r
            pnFrame_r.BackgroundImage = My.Resources.frame_r
            pnFrame_t.BackgroundImage = My.Resources.frame_t
            pnFrame_r_t.BackgroundImage = My.Resources.frame_t_r
        End If

        '' set images
        cmdClose.BackgroundImage = _imgClose
        cmdMinimize.BackgroundImage = _imgMinimize

        cmdPlusH.BackgroundImage = _imgPlus
        cmdPlusS.BackgroundImage = _imgPlus
        cmdPlusB.BackgroundImage = _imgPlus

        cmdMinusH.BackgroundImage = _imgMinus
        cmdMinusS.BackgroundImage = _imgMinus
        cmdMinusB.BackgroundImage = _imgMinus

        _ValueType = ValueType
        _fColor = fColor

        _cc = cc
        ' Brightness from this conversion drives FlipColors, and the HSB values become the start
        ' point for the plus and minus steps.
        _gc.RGBtoHSB(_cc, _hh, _ss, _bb)

        Me.BackColor = bgColor

        pbFrame.BackColor = _cc
        tbStatus.BackColor = _cc

        ' round corners
        ClipRoundCorners(Me, 0, 0, Me.Width, Me.Height, 9)

        '' controls
        lbH.ForeColor = _fInactiveColor
        lbS.ForeColor = _fInactiveColor
        lbB.ForeColor = _fInactiveColor
        ' set text color to dynamic
        FlipColors()

        WriteColorValue()

    End Sub

    ''' <summary>
    ''' Builds the status line from the current color in the selected notation; an unlisted value
    ''' leaves the text unchanged but still copies it to the caption.
    ''' </summary>
    Private Sub WriteColorValue()
        Select Case _ValueType
            Case frmPalette.ColorValueType.RGB
                tbStatus.Text = "RGB: " & _cc.R & ", " & _cc.G & ", " & _cc.B
            Case frmPalette.ColorValueType.HEX
                tbStatus.Text = "HEX: " & _gc.RGBtoHEX(_cc.R, _cc.G, _cc.B)
            Case frmPalette.ColorValueType.HSB
                ' Worked example: _hh 210.4, _ss 0.5, _bb 0.8 gives "HSB: 210, 50, 80".
                tbStatus.Text = "HSB: " & CInt(_hh) & ", " & CInt(_ss * 100) & ", " & CInt(_bb * 100)
            Case frmPalette.ColorValueType.CMYK
                Dim K, M, C, Y As Integer
                _gc.RGBtoCMYK(_cc.R, _cc.G, _cc.B, C, M, Y, K)
                tbStatus.Text = "CMYK: " & C & ", " & M & ", " & Y & ", " & K
        End Select
        ' The window caption mirrors the status line.
        Me.Text = tbStatus.Text
    End Sub

    ''' <summary>
    ''' Brightness above 0.6 gets near-black text and the dark overlay, anything else light text and
    ''' the white overlay; at exactly 0.6 the light variant is used.
    ''' </summary>
    Private Sub FlipColors()

        If _bb > 0.6 Then
            tbStatus.ForeColor = Color.FromArgb(20, 20, 20)
            pbFrame.Image = My.Resources.swatch_dark
        Else
            tbStatus.ForeColor = Color.FromArgb(250, 250, 250)
            pbFrame.Image = My.Resources.swatch_white
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdMinimize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub frmColorSampler_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Clears the swatch overlay while the form is active; Deactivate restores it through
        ' FlipColors, and the plus, minus and paste handlers also put it back.
        pbFrame.Image = Nothing
    End Sub

    Private Sub frmColorSampler_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        FlipColors()
    End Sub

    ''' <summary>
    ''' Ctrl+C copies the color as hex; Ctrl+V reads hex from the clipboard and rebuilds the color.
    ''' The comparison is exact, so Ctrl combined with Shift or Alt does nothing. Any exception is
    ''' only written to the console.
    ''' </summary>
    Private Sub Shortcut_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown, tbStatus.KeyDown, cmdClose.KeyDown, cmdMinusB.KeyDown, cmdMinusH.KeyDown, cmdMinusS.KeyDown, cmdPlusB.KeyDown, cmdPlusH.KeyDown, cmdPlusS.KeyDown

        Try

            If Control.ModifierKeys = Keys.Control Then
                If e.KeyCode = Keys.C Then
                    Clipboard.SetText(_gc.RGBtoHEX(_cc.R, _cc.G, _cc.B))
                ElseIf e.KeyCode = Keys.V Then
                    Dim r, g, b As Byte
                    _gc.HEXtoRGB(Clipboard.GetText(), r, g, b)
                    _cc = Color.FromArgb(r, g, b)
                    ' HSB is recomputed from the pasted color so later plus and minus steps start
                    ' from it.
                    _gc.RGBtoHSB(_cc, _hh, _ss, _bb)
                    FlipColors()
                    WriteColorValue()
                    pbFrame.BackColor = _cc
                    tbStatus.BackColor = _cc
                End If
            End If

        Catch ex As Exception
            Console.WriteLine("[ERROR] Key-Input: " & vbCr & ex.ToString())
        End Try

    End Sub

#End Region

#Region " Moving the Form "

    ''' <summary>
    ''' Coordinates are relative to the sender control, which moves with the form.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, pnPalette.MouseDown, pnSideControl.MouseDown, pnFrame_t.MouseDown, pnFrame_b.MouseDown, pnFrame_r.MouseDown, pbFrame.MouseDown
        _x = e.X
        _y = e.Y
    End Sub

    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove, pnPalette.MouseMove, pnSideControl.MouseMove, pnFrame_t.MouseMove, pnFrame_b.MouseMove, pnFrame_r.MouseMove, pbFrame.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Because the control moves with the form, e.X - _x is the pointer's movement since
            ' the last event: press at (10,5), move to (14,3), and the form shifts by +4, -2.
            Me.Location = New Point((Me.Left + (e.X - _x)), (Me.Top + (e.Y - _y)))
        End If
    End Sub

#End Region

#Region " Button Events "

    Private Sub cmdMinimize_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMinimize.MouseEnter
        ' Hover shows the down image; MouseLeave restores the normal one.
        cmdMinimize.BackgroundImage = _imgMinimizeDown
    End Sub

    Private Sub cmdMinimize_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMinimize.MouseLeave
        cmdMinimize.BackgroundImage = _imgMinimize
    End Sub

    Private Sub cmdClose_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.MouseEnter
        cmdClose.BackgroundImage = _imgCloseDown
    End Sub

    Private Sub cmdClose_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.MouseLeave
        cmdClose.BackgroundImage = _imgClose
    End Sub

#End Region

#Region " H,S,B Routines "

    Private Sub cmdPlus_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPlusH.MouseEnter, cmdPlusB.MouseEnter, cmdPlusS.MouseEnter

        ' The button Tag, "H", "S" or "B", picks which label to highlight; MouseLeave resets all
        ' three.
        If CType(sender, Button).Tag = "H" Then
            lbH.ForeColor = _fColor
        ElseIf CType(sender, Button).Tag = "S" Then
            lbS.ForeColor = _fColor
        ElseIf CType(sender, Button).Tag = "B" Then
            lbB.ForeColor = _fColor
        End If
        CType(sender, Button).BackgroundImage = _imgPlusDown

    End Sub

    Private Sub cmdPlus_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPlusH.MouseLeave, cmdPlusB.MouseLeave, cmdPlusS.MouseLeave
        lbH.ForeColor = _fInactiveColor
        lbS.ForeColor = _fInactiveColor
        lbB.ForeColor = _fInactiveColor
        CType(sender, Button).BackgroundImage = _imgPlus
    End Sub

    Private Sub cmdMinus_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMinusH.MouseEnter, cmdMinusS.MouseEnter, cmdMinusB.MouseEnter

        If CType(sender, Button).Tag = "H" Then
            lbH.ForeColor = _fColor
        ElseIf CType(sender, Button).Tag = "S" Then
            lbS.ForeColor = _fColor
        ElseIf CType(sender, Button).Tag = "B" Then
            lbB.ForeColor = _fColor
        End If
        CType(sender, Button).BackgroundImage = _imgMinusDown

    End Sub

    Private Sub cmdMinus_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMinusH.MouseLeave, cmdMinusS.MouseLeave, cmdMinusB.MouseLeave
        lbH.ForeColor = _fInactiveColor
        lbS.ForeColor = _fInactiveColor
        lbB.ForeColor = _fInactiveColor
        CType(sender, Button).BackgroundImage = _imgMinus
    End Sub

    ''' <summary>
    ''' Runs on each press rather than on click. Hue moves by one degree and saturation or
    ''' brightness by 0.01; a step past the limit exits with nothing changed, e.g. _ss 0.995 would
    ''' become 1.005, so it stays 0.995. A button with any other Tag skips the step but still
    ''' recomputes.
    ''' </summary>
    Private Sub cmdPlus_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdPlusH.MouseDown, cmdPlusS.MouseDown, cmdPlusB.MouseDown

        If CType(sender, Button).Tag = "H" Then
            If _hh + 1 < 360 Then
                _hh += 1
            Else
                Exit Sub
            End If
        ElseIf CType(sender, Button).Tag = "S" Then
            If _ss + 0.01 <= 1 Then
                _ss += 0.01
            Else
                Exit Sub
            End If
        ElseIf CType(sender, Button).Tag = "B" Then
            If _bb + 0.01 <= 1 Then
                _bb += 0.01
            Else
                Exit Sub
            End If
        End If

        ' Only needs _bb, which is already updated, so it can run before the RGB conversion.
        FlipColors()

        Dim r, g, b As Byte
        ' The HSB doubles stay the source of truth and _cc is rebuilt from them, so repeated steps
        ' do not pick up rounding from the byte RGB values.
        _gc.HSBtoRGB(_hh, _ss, _bb, r, g, b)
        _cc = Color.FromArgb(r, g, b)
        pbFrame.BackColor = _cc
        tbStatus.BackColor = _cc
        WriteColorValue()

    End Sub

    ''' <summary>
    ''' Mirror of the plus handler with floors of 0: _hh 0.4 would become -0.6, so the press is
    ''' ignored.
    ''' </summary>
    Private Sub cmdMinus_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdMinusH.MouseDown, cmdMinusS.MouseDown, cmdMinusB.MouseDown

        If CType(sender, Button).Tag = "H" Then
            If _hh - 1 >= 0 Then
                _hh -= 1
            Else
                Exit Sub
            End If
        ElseIf CType(sender, Button).Tag = "S" Then
            If _ss - 0.01 >= 0 Then
                _ss -= 0.01
            Else
                Exit Sub
            End If
        ElseIf CType(sender, Button).Tag = "B" Then
            If _bb - 0.01 >= 0 Then
                _bb -= 0.01
            Else
                Exit Sub
            End If
        End If

        FlipColors()

        Dim r, g, b As Byte
        _gc.HSBtoRGB(_hh, _ss, _bb, r, g, b)
        _cc = Color.FromArgb(r, g, b)
        pbFrame.BackColor = _cc
        tbStatus.BackColor = _cc
        WriteColorValue()

    End Sub

#End Region

#Region " ContextMenuStrip "

    ''' <summary>
    ''' The menu items act as radio buttons: all are cleared, then the clicked one is checked. Any
    ''' sender other than the CMYK, HEX or HSB items falls through to RGB.
    ''' </summary>
    Private Sub ctxShowValueType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxShowCMYK.Click, ctxShowHEX.Click, ctxShowHSB.Click, ctxShowRGB.Click
        ' toggle check status
        ctxShowRGB.Checked = False
        ctxShowHEX.Checked = False
        ctxShowHSB.Checked = False
        ctxShowCMYK.Checked = False
        Dim clicked_ctx As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        clicked_ctx.Checked = True

        If clicked_ctx Is ctxShowCMYK Then
            _ValueType = frmPalette.ColorValueType.CMYK
        ElseIf clicked_ctx Is ctxShowHEX Then
            _ValueType = frmPalette.ColorValueType.HEX
        ElseIf clicked_ctx Is ctxShowHSB Then
            _ValueType = frmPalette.ColorValueType.HSB
        Else
            _ValueType = frmPalette.ColorValueType.RGB
        End If

        ' Same effect as setting ShowValue, done through the field.
        WriteColorValue()

    End Sub

    ''' <summary>
    ''' Unlike the Ctrl+C shortcut, which only logs to the console, a clipboard failure here is
    ''' shown to the user.
    ''' </summary>
    Private Sub ctxCopyHEXToClipboard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxCopyHEXToClipboard.Click
        Try
            Clipboard.SetText(_gc.RGBtoHEX(_cc.R, _cc.G, _cc.B))
        Catch ex As Exception
            MsgBox("Unable to write to Clipboard.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Checks are rebuilt from _ValueType on each opening, because the constructor and ShowValue
    ''' change it without touching the menu.
    ''' </summary>
    Private Sub ctxMain_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxMain.Opening
        ctxShowRGB.Checked = False
        ctxShowHEX.Checked = False
        ctxShowHSB.Checked = False
        ctxShowCMYK.Checked = False

        If _ValueType = frmPalette.ColorValueType.CMYK Then
            ctxShowCMYK.Checked = True
        ElseIf _ValueType = frmPalette.ColorValueType.HEX Then
            ctxShowHEX.Checked = True
        ElseIf _ValueType = frmPalette.ColorValueType.HSB Then
            ctxShowHSB.Checked = True
        Else
            ctxShowRGB.Checked = True
        End If

    End Sub

#End Region

End Class
