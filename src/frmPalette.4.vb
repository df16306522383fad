Partial Public Class frmPalette
    Inherits System.Windows.Forms.Form

    'GenoColor Palette Control

    Public Enum Skin
        Black
        Standard
    End Enum

    Public Enum ColorValueType
        RGB
        HEX
        HSB
        CMYK
    End Enum


    ''' <summary>
    ''' Check marks are rebuilt from the palette's current state each time the menu opens, not from
    ''' the last item clicked.
    ''' </summary>
    Private Sub menuLayout_DropDownOpening(sender As Object, e As EventArgs) Handles menuLayout.DropDownOpening
        ' Duo colour mode always uses the sixteen-patch layout, so every layout entry is disabled
        ' and only sixteen-patch is shown checked.
        If menuMode_DuoColors.Checked Then
            Dim mnu As ToolStripMenuItem
            For Each mnu In menuLayout.DropDownItems
                mnu.Enabled = False
                mnu.Checked = False
            Next
            menu16patch.Checked = True

        Else
            Dim mnu As ToolStripMenuItem
            For Each mnu In menuLayout.DropDownItems
                mnu.Enabled = True
                mnu.Checked = False
            Next

            If _palette.Style = GenoColor.PaletteControl_new.pStyle.eFourPatch Then
                menu4patch.Checked = True

            ElseIf _palette.Style = GenoColor.PaletteControl_new.pStyle.eSixteenPatch Then
                menu16patch.Checked = True

            ElseIf _palette.Style = GenoColor.PaletteControl_new.pStyle.eCustom Then

                ' Slim and huge are custom styles told apart only by these exact sizes. Slim is 17
                ' rows, 5 columns and 17-pixel cells. Huge is 17 rows, 30 columns and 30-pixel
                ' cells. Both have a 1-pixel gap, and any other custom size shows as custom.
                If _palette.Rows = 17 And _palette.Cols = 5 And _
                    _palette.cWidth = 17 And _palette.cHeight = 17 And _palette.cGap = 1 Then
                    'slim
                    menuSlim.Checked = True

                ElseIf _palette.Rows = 17 And _palette.Cols = 30 And _
                    _palette.cWidth = 30 And _palette.cHeight = 30 And _palette.cGap = 1 Then
                    'huge
                    menuHuge.Checked = True

                Else
                    menuCustom.Checked = True

                End If
            Else
                ' Any style other than four-patch, sixteen-patch or custom also falls back to the
                ' custom check.
                menuCustom.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three modes: clearing every check and then checking the sender keeps
    ''' exactly one mode selected.
    ''' </summary>
    Private Sub menuMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuMode_DuoColors.Click, menuMode_Standard.Click, menuMode_Saturated.Click
        menuMode_DuoColors.Checked = False
        menuMode_Saturated.Checked = False
        menuMode_Standard.Checked = False
        DirectCast(sender, ToolStripMenuItem).Checked = True
        ' Shown by default here and hidden again only when duo colour mode is chosen below.
        pbCurrentColor.Visible = True
        cmdEyeDropper.Visible = True

        If menuMode_Saturated.Checked Then
            'saturated mode
            _palette.DuoColorMode = False
            ' Saturated mode limits saturation to 0.7 through 1.0; standard and duo modes use the
            ' full range 0 to 1.
            _palette.MinSaturation = 0.7
            _palette.MaxSaturation = 1.0
            _palette.StartColor = _palette.StartColor

        Else
            'standard mode
            _palette.MinSaturation = 0
            _palette.MaxSaturation = 1.0

            If menuMode_DuoColors.Checked Then
                pbCurrentColor.Visible = False
                cmdEyeDropper.Visible = False
                ' Duo mode forces sixteen-patch before the flag is set, matching the layout menu,
                ' which is locked to sixteen-patch in this mode.
                _palette.SetPaletteStyle(GenoColor.PaletteControl_new.pStyle.eSixteenPatch, 1, 1, 1, 1, 0)
                _palette.DuoColorMode = True
            Else
                _palette.DuoColorMode = False
                _palette.StartColor = _palette.StartColor
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' A swap is a new action, so nothing left to redo still applies and the redo button is
    ''' disabled.
    ''' </summary>
    Private Sub _palette_PaletteControl_CellSwappedEvent(Cell1_Idx As Integer, Cell2_Idx As Integer) Handles _palette.PaletteControl_CellSwappedEvent
        pbCurrentColor.BackColor = _palette.StartColor
        cmdRedo.Enabled = False
    End Sub

    Private Sub menuLicense_Click(sender As System.Object, e As System.EventArgs) Handles menuLicense.Click
        Dim fLicense As New frmLicense(False)
        fLicense.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both stacks are cleared once the form is first shown, so changes made while setting the form
    ''' up cannot be undone.
    ''' </summary>
    Private Sub frmPalette_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        _palette.ClearUndo()
        _palette.ClearRedo()
    End Sub

    Private Sub menuCheckForUpdates_Click(sender As System.Object, e As System.EventArgs) Handles menuCheckForUpdates.Click
        Try
            ' Any failure to open the address only sets the status text.
            Process.Start(WEB_PROGRAM)
        Catch ex As Exception
            tbStatus.Text = "Unable to connect."
        End Try
    End Sub

    Private Sub menuGettingStarted_Click(sender As System.Object, e As System.EventArgs) Handles menuGettingStarted.Click
        Try
            ' Dir returns an empty string when the file is absent, so the manual is opened only if
            ' it exists in the local data folder.
            Dim A As String = Dir(Dir_LocalAppData & "\" & NAME_MANUAL_PC, FileAttribute.Normal)
            If A <> "" Then
                Process.Start(Dir_LocalAppData & "\" & NAME_MANUAL_PC)
                ' These status texts name the manual file directly and do not follow a change to
                ' NAME_MANUAL_PC.
                tbStatus.Text = "gPpro1.0_User_Manual.pdf loaded."
            Else
                tbStatus.Text = "gPpro1.0_User_Manual.pdf file not found."
            End If
        Catch ex As Exception
            ' Also reached when no program is registered to open the file.
            tbStatus.Text = "Unable to load : " & NAME_MANUAL_PC
        End Try

    End Sub


    Private Sub AddToolTips(ByVal ctrl As Control, ByVal title As String, ByVal txt As String)
        Dim t As New ToolTip()
        t.UseAnimation = True
        t.UseFading = False
        t.IsBalloon = True
        ' The delay is in milliseconds: the balloon appears after one second of hovering.
        t.InitialDelay = 1000
        t.ToolTipTitle = title
        t.SetToolTip(ctrl, txt)
    End Sub

#Region "Theme"

    Private Sub menuTheme_Standard_Click(sender As System.Object, e As System.EventArgs) Handles menuTheme_Standard.Click
        ' The active skin is kept so the colour picker dialog opens in the same theme.
        _activeSkin = Skin.Standard
        SetSkin(_activeSkin)
    End Sub

    Private Sub menuTheme_Black_Click(sender As System.Object, e As System.EventArgs) Handles menuTheme_Black.Click
        _activeSkin = Skin.Black
        SetSkin(_activeSkin)
    End Sub

#End Region

    Private Sub _palette_PaletteControl_ColorPickerEvent(ByVal c As System.Drawing.Color, ByVal tag As Integer) Handles _palette.PaletteControl_ColorPickerEvent
        ' The picked colour replaces c. Tag 1 or 2 selects which duo colour receives it, and with
        ' any other tag the choice is dropped.
        c = fColorPicker.ShowDialog(_activeSkin, bgColor, fColor, c)

        If tag = 1 Then
            'duo color 1
            _palette.DuoColor1 = c
        ElseIf tag = 2 Then
            'duo color2
            _palette.DuoColor2 = c
        Else
            Console.WriteLine("No tag?")
        End If
    End Sub

End Class

''' <summary>
''' Paints tool strip backgrounds as vertical gradients drawn over the base rendering.
''' </summary>
Public Class thisRenderer
    Inherits ToolStripRenderer

    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)

        ' Runs from yellow at the top to the strip's own back colour at the bottom, covering
        ' everything the base call drew.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(e.AffectedBounds, Color.Yellow, e.BackColor, _
                System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(brush, e.AffectedBounds)
    End Sub

    Protected Overrides Sub OnRenderDropDownButtonBackground(e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderDropDownButtonBackground(e)

        ' Drop-down buttons get the same kind of gradient, from tomato at the top to the item's
        ' back colour.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(e.Item.Bounds, Color.Tomato, e.Item.BackColor, _
                    System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(brush, e.Item.Bounds)
    End Sub

End Class
