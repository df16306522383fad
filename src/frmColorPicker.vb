Imports System.IO

''' <summary>
''' The start-colour dialog: a hue by saturation field at the current brightness, a brightness
''' slider, a text box for #hex or a colour name, a preview and the colour remembered from the last
''' session (color.txt in the data folder).
''' </summary>
Public Class frmColorPicker

#Region "Constants, Properties and Declarations"
    Private _gc As New GenoColor.GenoColor()
    Private _htColors As Hashtable
    Private _LocalAppDir As String

    ''' <summary>
    ''' The colour shown, and its hue (0 to 360), saturation and brightness (0 to 1).
    ''' </summary>
    Private _color As Color
    Private _h, _s, _b As Double

    ' Mutes the brightness slider's handler while SetColor moves it.
    Private _ignoreEvent As Boolean = False

    Private _x As Integer
    Private _y As Integer
    Private _imgClose As Image
    Private _imgCloseDown As Image
#End Region

#Region "Initialization Methods"
    ''' <summary>
    ''' htColors maps lower-case names to colours; LocalAppDir is the folder holding color.txt.
    ''' </summary>
    Public Sub New(ByVal htColors As Hashtable, ByVal LocalAppDir As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        _htColors = htColors
        _LocalAppDir = LocalAppDir

        ' Clip a rectangle with round corners
        ClipRoundCorners(Me, 0, 0, Me.Width, Me.Height, 9)
    End Sub

    ''' <summary>
    ''' Returns the chosen colour on OK and c on close. The remembered colour is read again at each
    ''' call; without color.txt none is shown.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal cSkin As frmPalette.Skin, ByVal bgColor As Color, ByVal fColor As Color, ByVal c As Color) As Color
        ' Passed params
        BackColor = bgColor
        sldB.BackColor = bgColor
        sldB.cSkin = cSkin
        lbBrightness.ForeColor = fColor
        lbColor.ForeColor = fColor
        lbRemembered.ForeColor = fColor

        ' Set skin
        If cSkin = frmPalette.Skin.Black Then
            _imgClose = My.Resources.bclose
            _imgCloseDown = My.Resources.bclose_down
            pnFrame_b.BackgroundImage = My.Resources.tbframe_b : pnFrame_b_l.BackgroundImage = My.Resources.tbframe_b_l : pnFrame_b_r.BackgroundImage = My.Resources.tbframe_b_r
            pnFrame_l.BackgroundImage = My.Resources.bgradient_t_l : pnFrame_r.BackgroundImage = My.Resources.bgradient_t_r
            pnFrame_t.BackgroundImage = My.Resources.bframe_t : pnFrame_t_l.BackgroundImage = My.Resources.bframe_t_l : pnFrame_t_r.BackgroundImage = My.Resources.bframe_t_r
        Else
            _imgClose = My.Resources.close
            _imgCloseDown = My.Resources.close_down
            pnFrame_b.BackgroundImage = My.Resources.frame_b : pnFrame_b_l.BackgroundImage = My.Resources.frame_b_l : pnFrame_b_r.BackgroundImage = My.Resources.frame_b_r
            pnFrame_l.BackgroundImage = My.Resources.frame_l : pnFrame_r.BackgroundImage = My.Resources.frame_r
            pnFrame_t.BackgroundImage = My.Resources.frame_t : pnFrame_t_l.BackgroundImage = My.Resources.frame_t_l : pnFrame_t_r.BackgroundImage = My.Resources.frame_t_r
        End If
        cmdClose.BackgroundImage = _imgClose

        ' Remembered colour, written as "#RRGGBB" when the main window closes
        Dim sFile As String = _LocalAppDir & "\color.txt"
        If File.Exists(sFile) Then
            Dim r, g, b As Byte
            _gc.HEXtoRGB(File.ReadAllText(sFile), r, g, b)
            pnRemembered.BackColor = Color.FromArgb(r, g, b)
            pnRemembered.Visible = True
            lbRemembered.Visible = True
        Else
            pnRemembered.Visible = False
            lbRemembered.Visible = False
        End If

        SetColor(c)

        ' cmdClose carries DialogResult.Cancel, so any close other than OK keeps c.
        If MyBase.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return _color
        Else
            Return c
        End If
    End Function
#End Region

#Region "Function Methods"
    ''' <summary>
    ''' Shows c everywhere: its HSB, the slider, the field at its brightness, preview and text.
    ''' </summary>
    Private Sub SetColor(ByVal c As Color)
        ' Named colours from htColors become plain RGB values.
        _color = Color.FromArgb(c.R, c.G, c.B)
        _gc.RGBtoHSB(_color, _h, _s, _b)

        _ignoreEvent = True
        sldB.SliderValue = CInt(_b * sldB.SliderMaximum)
        _ignoreEvent = False

        DrawField()
        ShowColor()
    End Sub

    ''' <summary>
    ''' The colour from the current hue, saturation and brightness.
    ''' </summary>
    Private Sub SetColorFromHSB()
        Dim r, g, b As Byte
        _gc.HSBtoRGB(_h, _s, _b, r, g, b)
        _color = Color.FromArgb(r, g, b)
        ShowColor()
    End Sub

    Private Sub ShowColor()
        pnPreview.BackColor = _color
        tbColor.Text = "#" & _gc.RGBtoHEX(_color.R, _color.G, _color.B)
        pnField.Invalidate()
    End Sub

    ''' <summary>
    ''' Hue runs along x (0 to 360), saturation down y (1 at the top to 0 at the bottom), all at the
    ''' current brightness. The bitmap becomes the field's background; its Paint adds the marker.
    ''' </summary>
    Private Sub DrawField()
        Dim w As Integer = pnField.Width
        Dim hgt As Integer = pnField.Height
        Dim bmp As New Bitmap(w, hgt)
        Dim r, g, b As Byte

        For x As Integer = 0 To w - 1
            For y As Integer = 0 To hgt - 1
                _gc.HSBtoRGB(x * 360 / w, 1 - y / (hgt - 1), _b, r, g, b)
                bmp.SetPixel(x, y, Color.FromArgb(r, g, b))
            Next
        Next

        Dim old As Image = pnField.BackgroundImage
        pnField.BackgroundImage = bmp
        If old IsNot Nothing Then old.Dispose()
    End Sub

    ''' <summary>
    ''' Text applied on Enter and on OK: a colour name from htColors (any case), else hex with or
    ''' without #. A bad entry leaves the colour as it was and shows its value again.
    ''' </summary>
    Private Sub ApplyText()
        Dim t As String = tbColor.Text.Trim()

        If _htColors.ContainsKey(t.ToLower()) Then
            SetColor(CType(_htColors(t.ToLower()), Color))
        Else
            Dim r, g, b As Byte
            Try
                _gc.HEXtoRGB(t, r, g, b)
                SetColor(Color.FromArgb(r, g, b))
            Catch ex As Exception
                ShowColor()
            End Try
        End If
    End Sub
#End Region

#Region "Control Events"
    ''' <summary>
    ''' A press or a drag with the left button takes hue and saturation from the point, held within
    ''' the field.
    ''' </summary>
    Private Sub pnField_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnField.MouseDown, pnField.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return

        Dim x As Integer = Math.Min(Math.Max(e.X, 0), pnField.Width - 1)
        Dim y As Integer = Math.Min(Math.Max(e.Y, 0), pnField.Height - 1)
        _h = x * 360 / pnField.Width
        _s = 1 - y / (pnField.Height - 1)
        SetColorFromHSB()
    End Sub

    ''' <summary>
    ''' Marks the current hue and saturation with a small ring.
    ''' </summary>
    Private Sub pnField_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnField.Paint
        Dim x As Integer = CInt(_h * pnField.Width / 360)
        Dim y As Integer = CInt((1 - _s) * (pnField.Height - 1))
        e.Graphics.DrawEllipse(Pens.Black, x - 5, y - 5, 10, 10)
        e.Graphics.DrawEllipse(Pens.White, x - 4, y - 4, 8, 8)
    End Sub

    Private Sub sldB_SliderValue_Changed(ByVal value As Integer) Handles sldB.SliderValue_Changed
        If _ignoreEvent Then Exit Sub

        _b = value / sldB.SliderMaximum
        DrawField()
        SetColorFromHSB()
    End Sub

    Private Sub tbColor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbColor.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ApplyText()
        End If
    End Sub

    Private Sub pnRemembered_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnRemembered.Click
        SetColor(pnRemembered.BackColor)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ApplyText()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Remembers the grab point relative to whichever control received the press.
    ''' </summary>
    Private Sub frmColorPicker_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, pnMain.MouseDown, pnFrame_b.MouseDown, pnFrame_l.MouseDown, pnFrame_r.MouseDown, pnFrame_t.MouseDown
        _x = e.X
        _y = e.Y
    End Sub

    Private Sub frmColorPicker_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, pnMain.MouseMove, pnFrame_b.MouseMove, pnFrame_l.MouseMove, pnFrame_r.MouseMove, pnFrame_t.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Location = New Point(Me.Left + (e.X - _x), Me.Top + (e.Y - _y))
        End If
    End Sub

    Private Sub cmdClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.MouseEnter
        cmdClose.BackgroundImage = _imgCloseDown
    End Sub

    Private Sub cmdClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.MouseLeave
        cmdClose.BackgroundImage = _imgClose
    End Sub
#End Region

End Class
