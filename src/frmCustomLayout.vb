''' <summary>
''' A skinned dialog for choosing a grid of equal rectangles (cell width, height, gap, rows and
''' columns) with a live preview. ShowDialog loads the caller's values into the numeric controls,
''' picks frame and close-button images for the skin, runs the modal loop, and writes the controls
''' back into its ByRef arguments only on OK. Any value change, paint or left-drag in the preview
''' panel redraws the grid through drawPreview. Dragging the form or its frame panels moves the
''' window by the pointer's offset from where the button went down.
''' </summary>
Public Class frmCustomLayout

    ''' <summary>
    ''' The darker grey fills only the top-left preview cell, and the lighter shade fills every
    ''' other cell.
    ''' </summary>
    Dim rectColor As Color = Color.FromArgb(180, 180, 180)
    Dim rectColor_light As Color = Color.FromArgb(230, 230, 230)
    ''' <summary>
    ''' Pointer position, relative to the pressed control, at mouse-down, used as the drag anchor
    ''' when moving the form.
    ''' </summary>
    Private _x As Integer
    Private _y As Integer
    ''' <summary>
    ''' Close-button images are set by ShowDialog according to the skin and swapped on hover; they
    ''' stay Nothing until ShowDialog runs.
    ''' </summary>
    Private _imgClose As Image
    Private _imgCloseDown As Image

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Clip a rectangle with round corners
        ClipRoundCorners(Me, 0, 0, Me.Width, Me.Height, 9)

        ' Initialize one rect
        numUDWidth.Value = 100
        numUDHeight.Value = 100

        ' Draw matrix
        drawPreview()
    End Sub

#Region "Properties"
    ''' <summary>
    ''' The five ByRef values go in as initial settings and are left untouched unless the dialog
    ''' returns OK.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal cSkin As frmPalette.Skin, ByVal bgColor As Color, ByVal fColor As Color, _
                                         ByRef rows As Integer, ByRef cols As Integer, ByRef rectWidth As Integer, ByRef rectHeight As Integer, ByRef gap As Integer _
                                         ) As DialogResult

        ' Passed params
        BackColor = bgColor

        ' Each assignment raises ValueChanged and redraws the preview, and a value outside a
        ' control's Minimum and Maximum raises ArgumentOutOfRangeException.
        numUDWidth.Value = rectWidth
        numUDHeight.Value = rectHeight
        numUDGap.Value = gap

        numUDRows.Value = rows
        numUDCols.Value = cols

        lbWidth.ForeColor = fColor
        lbHeight.ForeColor = fColor
        lbCols.ForeColor = fColor
        lbRows.ForeColor = fColor
        lbGap.ForeColor = fColor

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

        ' cmdOK and cmdClose close the modal form by setting DialogResult; any result other than
        ' OK is reported to the caller as Cancel.
        If MyBase.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Return data
            rectWidth = numUDWidth.Value
            rectHeight = numUDHeight.Value

            gap = numUDGap.Value

            rows = numUDRows.Value
            cols = numUDCols.Value

            Return Windows.Forms.DialogResult.OK
        Else
            Return Windows.Forms.DialogResult.Cancel
        End If
    End Function
#End Region

#Region "Header"
    Private Sub drawPreview()

        ' CreateGraphics output is not kept by the panel, so the Paint handler must redraw it.
        Dim g As Graphics = pnPalettePreview.CreateGraphics
        Dim brushFirst As New SolidBrush(rectColor), brushNormal As New SolidBrush(rectColor_light)
        g.Clear(Color.White)
        Dim rectDraw As Rectangle

        ' Cell at row r, column c starts at c*(width+gap), r*(height+gap); with width 100, height
        ' 50 and gap 5, cell (1,2) starts at x 210, y 55. Cells past the panel edge are clipped,
        ' and zero rows or columns leave only the cleared panel.
        For r As Integer = 0 To numUDRows.Value - 1
            For c As Integer = 0 To numUDCols.Value - 1
                ' The top-left cell uses the darker brush to mark the grid origin.
                If r = 0 And c = 0 Then
                    ' First cell
                    rectDraw = New Rectangle(0, 0, numUDWidth.Value, numUDHeight.Value)
                    g.FillRectangle(brushFirst, rectDraw)
                Else
                    ' Normal
                    rectDraw = New Rectangle(c * (numUDWidth.Value + numUDGap.Value) _
                        , r * (numUDHeight.Value + numUDGap.Value) _
                        , numUDWidth.Value, numUDHeight.Value)
                    g.FillRectangle(brushNormal, rectDraw)
                End If
            Next
        Next
        brushFirst.Dispose()
        brushNormal.Dispose()
        g.Dispose()
    End Sub

    Private Sub pnPalettePreview_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnPalettePreview.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Make sure width or height reaches at least 1 pixel
            If e.X <= 0 Or e.Y <= 0 Then Return

            ' Width and height follow the pointer, so the top-left cell's lower-right corner
            ' tracks the drag.
            numUDWidth.Value = e.X
            numUDHeight.Value = e.Y
            drawPreview()
        End If
    End Sub

    Private Sub pnPalettePreview_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnPalettePreview.Paint
        ' Repaints the grid whenever Windows invalidates the panel.
        drawPreview()
    End Sub

    ''' <summary>
    ''' One handler serves all five numeric controls.
    ''' </summary>
    Private Sub IntValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUDCols.ValueChanged, numUDRows.ValueChanged, numUDWidth.ValueChanged, numUDHeight.ValueChanged, numUDGap.ValueChanged
        drawPreview()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmCustomLayout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, pnMain.MouseDown, pnFrame_b.MouseDown, pnFrame_l.MouseDown, pnFrame_r.MouseDown, pnFrame_t.MouseDown
        _x = e.X
        _y = e.Y
    End Sub

    Private Sub frmCustomLayout_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, pnMain.MouseMove, pnFrame_b.MouseMove, pnFrame_l.MouseMove, pnFrame_r.MouseMove, pnFrame_t.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Pressing at (10,5) and moving to (30,5) shifts the form 20 pixels right; since the
            ' control moves with the form, the anchor stays valid.
            Me.Location = New Point(Me.Left + (e.X - _x), Me.Top + (e.Y - _y))
        End If
    End Sub
#End Region

    Private Sub cmdClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.MouseEnter
        ' Shows the pressed close image while the pointer is over the button.
        cmdClose.BackgroundImage = _imgCloseDown
    End Sub

    Private Sub cmdClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.MouseLeave
        cmdClose.BackgroundImage = _imgClose
    End Sub
End Class
