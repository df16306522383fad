''' <summary>
''' The skinned slider that takes the trackbars' place on frmPalette (C and L) and serves as the
''' brightness slider of frmColorPicker. A press or a drag with the left button sets the value
''' from the pointer's X position.
''' </summary>
Public Class ctlSlider
    Inherits System.Windows.Forms.UserControl

#Region "Constants, Properties and Declarations"
    Private Const TRACKHEIGHT As Integer = 6

    Private _cSkin As frmPalette.Skin
    Private _SliderValue As Integer = 0
    Private _SliderMaximum As Integer = 100

    Private _imgTrack As Image
    Private _imgHandle As Image
    Private _lineColor As Color
    Private _handleColor As Color

    ''' <summary>
    ''' Raised every time SliderValue is set, by code or by the mouse.
    ''' </summary>
    Public Event SliderValue_Changed(ByVal value As Integer)

    ''' <summary>
    ''' Black takes the dark images (bslider, bslider_circle), any other value the standard ones
    ''' (slider, slider_handle). Setting it repaints.
    ''' </summary>
    Public Property cSkin() As frmPalette.Skin
        Get
            Return _cSkin
        End Get
        Set(ByVal value As frmPalette.Skin)
            _cSkin = value
            If value = frmPalette.Skin.Black Then
                _imgTrack = My.Resources.bslider
                _imgHandle = My.Resources.bslider_circle
                _lineColor = Color.FromArgb(102, 102, 102)
                _handleColor = Color.FromArgb(204, 204, 204)
            Else
                _imgTrack = My.Resources.slider
                _imgHandle = My.Resources.slider_handle
                _lineColor = Color.FromArgb(204, 204, 204)
                _handleColor = Color.FromArgb(102, 102, 102)
            End If
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' 0 to SliderMaximum. Setting it repaints and raises SliderValue_Changed.
    ''' </summary>
    Public Property SliderValue() As Integer
        Get
            Return _SliderValue
        End Get
        Set(ByVal value As Integer)
            _SliderValue = value
            Me.Invalidate()
            RaiseEvent SliderValue_Changed(value)
        End Set
    End Property

    Public ReadOnly Property SliderMaximum() As Integer
        Get
            Return _SliderMaximum
        End Get
    End Property
#End Region

#Region "Initialization Methods"
    ''' <summary>
    ''' The owner sets location, width and anchor afterwards; the height stays as given.
    ''' </summary>
    Public Sub New(ByVal cSkin As frmPalette.Skin, ByVal bgColor As Color, ByVal height As Integer)
        Me.DoubleBuffered = True
        Me.BackColor = bgColor
        Me.Height = height
        Me.cSkin = cSkin
    End Sub
#End Region

#Region "Function Methods"
    ''' <summary>
    ''' The handle is a square as wide as half the control's height; its centre runs from half a
    ''' handle in from the left edge to half a handle in from the right edge.
    ''' </summary>
    Private ReadOnly Property HandleSize() As Integer
        Get
            Return Math.Max(Me.Height \ 2, 4)
        End Get
    End Property

    Private ReadOnly Property TrackLength() As Integer
        Get
            Return Math.Max(Me.Width - HandleSize, 1)
        End Get
    End Property

    ''' <summary>
    ''' Maps the pointer's X onto 0 to SliderMaximum, held within the range when the drag leaves
    ''' the control.
    ''' </summary>
    Private Sub SetValueFromX(ByVal x As Integer)
        Dim v As Integer = CInt(Math.Round((x - HandleSize / 2) * _SliderMaximum / TrackLength))
        If v < 0 Then v = 0
        If v > _SliderMaximum Then v = _SliderMaximum
        SliderValue = v
    End Sub
#End Region

#Region "Control Events"
    Private Sub ctlSlider_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then SetValueFromX(e.X)
    End Sub

    Private Sub ctlSlider_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = MouseButtons.Left Then SetValueFromX(e.X)
    End Sub

    ''' <summary>
    ''' The skin's images are drawn stretched, then a line and a filled handle on top, so the
    ''' position shows whatever the images hold.
    ''' </summary>
    Private Sub ctlSlider_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim g As Graphics = e.Graphics
        Dim hs As Integer = HandleSize
        Dim cy As Integer = Me.Height \ 2
        Dim hx As Integer = CInt(_SliderValue * TrackLength / _SliderMaximum)

        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        ' Track
        Dim rectTrack As New Rectangle(hs \ 2, cy - TRACKHEIGHT \ 2, TrackLength, TRACKHEIGHT)
        If _imgTrack IsNot Nothing Then g.DrawImage(_imgTrack, rectTrack)
        Using pen As New Pen(_lineColor, 2)
            g.DrawLine(pen, rectTrack.Left, cy, rectTrack.Right, cy)
        End Using

        ' Handle: a circle for Black, an upright bar for Standard
        Dim rectHandle As New Rectangle(hx, cy - hs \ 2, hs, hs)
        If _imgHandle IsNot Nothing Then g.DrawImage(_imgHandle, rectHandle)
        Using br As New SolidBrush(_handleColor)
            If _cSkin = frmPalette.Skin.Black Then
                g.FillEllipse(br, rectHandle)
            Else
                g.FillRectangle(br, New Rectangle(hx + 2, cy - hs \ 2, hs - 4, hs))
            End If
        End Using
    End Sub
#End Region

End Class
