<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColorPicker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnField = New System.Windows.Forms.Panel()
        Me.sldB = New DalviRo.ctlSlider(frmPalette.Skin.Standard, System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer)), 20)
        Me.lbBrightness = New System.Windows.Forms.Label()
        Me.pnPreview = New System.Windows.Forms.Panel()
        Me.lbColor = New System.Windows.Forms.Label()
        Me.tbColor = New System.Windows.Forms.TextBox()
        Me.lbRemembered = New System.Windows.Forms.Label()
        Me.pnRemembered = New System.Windows.Forms.Panel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.pnFrame_l = New System.Windows.Forms.Panel()
        Me.pnFrame_r = New System.Windows.Forms.Panel()
        Me.pnFrame_b = New System.Windows.Forms.Panel()
        Me.pnFrame_b_r = New System.Windows.Forms.Panel()
        Me.pnFrame_b_l = New System.Windows.Forms.Panel()
        Me.pnFrame_t = New System.Windows.Forms.Panel()
        Me.pnFrame_t_l = New System.Windows.Forms.Panel()
        Me.pnFrame_t_r = New System.Windows.Forms.Panel()
        Me.pnMain = New System.Windows.Forms.Panel()
        Me.pnFrame_b.SuspendLayout()
        Me.pnFrame_t.SuspendLayout()
        Me.pnMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnField
        '
        Me.pnField.BackColor = System.Drawing.Color.White
        Me.pnField.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnField.Cursor = System.Windows.Forms.Cursors.Cross
        Me.pnField.Location = New System.Drawing.Point(8, 17)
        Me.pnField.Name = "pnField"
        Me.pnField.Size = New System.Drawing.Size(220, 160)
        Me.pnField.TabIndex = 0
        '
        'sldB
        '
        Me.sldB.Location = New System.Drawing.Point(22, 183)
        Me.sldB.Name = "sldB"
        Me.sldB.Size = New System.Drawing.Size(206, 20)
        Me.sldB.TabIndex = 1
        '
        'lbBrightness
        '
        Me.lbBrightness.AutoSize = True
        Me.lbBrightness.BackColor = System.Drawing.Color.Transparent
        Me.lbBrightness.Location = New System.Drawing.Point(6, 186)
        Me.lbBrightness.Name = "lbBrightness"
        Me.lbBrightness.Size = New System.Drawing.Size(14, 13)
        Me.lbBrightness.TabIndex = 2
        Me.lbBrightness.Text = "B"
        '
        'pnPreview
        '
        Me.pnPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnPreview.Location = New System.Drawing.Point(238, 17)
        Me.pnPreview.Name = "pnPreview"
        Me.pnPreview.Size = New System.Drawing.Size(76, 50)
        Me.pnPreview.TabIndex = 3
        '
        'lbColor
        '
        Me.lbColor.AutoSize = True
        Me.lbColor.BackColor = System.Drawing.Color.Transparent
        Me.lbColor.Location = New System.Drawing.Point(236, 74)
        Me.lbColor.Name = "lbColor"
        Me.lbColor.Size = New System.Drawing.Size(60, 13)
        Me.lbColor.TabIndex = 4
        Me.lbColor.Text = "Hex / name"
        '
        'tbColor
        '
        Me.tbColor.Location = New System.Drawing.Point(238, 90)
        Me.tbColor.Name = "tbColor"
        Me.tbColor.Size = New System.Drawing.Size(76, 20)
        Me.tbColor.TabIndex = 5
        '
        'lbRemembered
        '
        Me.lbRemembered.AutoSize = True
        Me.lbRemembered.BackColor = System.Drawing.Color.Transparent
        Me.lbRemembered.Location = New System.Drawing.Point(236, 118)
        Me.lbRemembered.Name = "lbRemembered"
        Me.lbRemembered.Size = New System.Drawing.Size(27, 13)
        Me.lbRemembered.TabIndex = 6
        Me.lbRemembered.Text = "Last"
        '
        'pnRemembered
        '
        Me.pnRemembered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnRemembered.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnRemembered.Location = New System.Drawing.Point(238, 134)
        Me.pnRemembered.Name = "pnRemembered"
        Me.pnRemembered.Size = New System.Drawing.Size(76, 20)
        Me.pnRemembered.TabIndex = 7
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(238, 180)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(76, 23)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.BackgroundImage = My.Resources.Resources.close
        Me.cmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.FlatAppearance.BorderSize = 0
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(306, 0)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(14, 14)
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'pnFrame_l
        '
        Me.pnFrame_l.BackgroundImage = My.Resources.Resources.frame_l
        Me.pnFrame_l.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnFrame_l.Location = New System.Drawing.Point(0, 9)
        Me.pnFrame_l.Name = "pnFrame_l"
        Me.pnFrame_l.Size = New System.Drawing.Size(9, 215)
        Me.pnFrame_l.TabIndex = 3
        '
        'pnFrame_r
        '
        Me.pnFrame_r.BackgroundImage = My.Resources.Resources.frame_r
        Me.pnFrame_r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_r.Location = New System.Drawing.Point(331, 9)
        Me.pnFrame_r.Name = "pnFrame_r"
        Me.pnFrame_r.Size = New System.Drawing.Size(9, 215)
        Me.pnFrame_r.TabIndex = 2
        '
        'pnFrame_b
        '
        Me.pnFrame_b.BackgroundImage = My.Resources.Resources.frame_b
        Me.pnFrame_b.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_b.Controls.Add(Me.pnFrame_b_r)
        Me.pnFrame_b.Controls.Add(Me.pnFrame_b_l)
        Me.pnFrame_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnFrame_b.Location = New System.Drawing.Point(0, 224)
        Me.pnFrame_b.Name = "pnFrame_b"
        Me.pnFrame_b.Size = New System.Drawing.Size(340, 9)
        Me.pnFrame_b.TabIndex = 1
        '
        'pnFrame_b_r
        '
        Me.pnFrame_b_r.BackgroundImage = My.Resources.Resources.frame_b_r
        Me.pnFrame_b_r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_b_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_b_r.Location = New System.Drawing.Point(331, 0)
        Me.pnFrame_b_r.Name = "pnFrame_b_r"
        Me.pnFrame_b_r.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_b_r.TabIndex = 5
        '
        'pnFrame_b_l
        '
        Me.pnFrame_b_l.BackgroundImage = My.Resources.Resources.frame_b_l
        Me.pnFrame_b_l.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_b_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnFrame_b_l.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_b_l.Name = "pnFrame_b_l"
        Me.pnFrame_b_l.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_b_l.TabIndex = 4
        '
        'pnFrame_t
        '
        Me.pnFrame_t.BackgroundImage = My.Resources.Resources.frame_t
        Me.pnFrame_t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_t.Controls.Add(Me.pnFrame_t_l)
        Me.pnFrame_t.Controls.Add(Me.pnFrame_t_r)
        Me.pnFrame_t.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnFrame_t.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_t.Name = "pnFrame_t"
        Me.pnFrame_t.Size = New System.Drawing.Size(340, 9)
        Me.pnFrame_t.TabIndex = 0
        '
        'pnFrame_t_l
        '
        Me.pnFrame_t_l.BackgroundImage = My.Resources.Resources.frame_t_l
        Me.pnFrame_t_l.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_t_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnFrame_t_l.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_t_l.Name = "pnFrame_t_l"
        Me.pnFrame_t_l.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_t_l.TabIndex = 7
        '
        'pnFrame_t_r
        '
        Me.pnFrame_t_r.BackgroundImage = My.Resources.Resources.frame_t_r
        Me.pnFrame_t_r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_t_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_t_r.Location = New System.Drawing.Point(331, 0)
        Me.pnFrame_t_r.Name = "pnFrame_t_r"
        Me.pnFrame_t_r.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_t_r.TabIndex = 6
        '
        'pnMain
        '
        Me.pnMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnMain.Controls.Add(Me.pnField)
        Me.pnMain.Controls.Add(Me.sldB)
        Me.pnMain.Controls.Add(Me.lbBrightness)
        Me.pnMain.Controls.Add(Me.pnPreview)
        Me.pnMain.Controls.Add(Me.lbColor)
        Me.pnMain.Controls.Add(Me.tbColor)
        Me.pnMain.Controls.Add(Me.lbRemembered)
        Me.pnMain.Controls.Add(Me.pnRemembered)
        Me.pnMain.Controls.Add(Me.cmdOK)
        Me.pnMain.Controls.Add(Me.cmdClose)
        Me.pnMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnMain.Location = New System.Drawing.Point(9, 9)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.Size = New System.Drawing.Size(322, 215)
        Me.pnMain.TabIndex = 17
        '
        'frmColorPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 233)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.pnFrame_l)
        Me.Controls.Add(Me.pnFrame_r)
        Me.Controls.Add(Me.pnFrame_b)
        Me.Controls.Add(Me.pnFrame_t)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmColorPicker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Color Picker"
        Me.TopMost = True
        Me.pnFrame_b.ResumeLayout(False)
        Me.pnFrame_t.ResumeLayout(False)
        Me.pnMain.ResumeLayout(False)
        Me.pnMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnFrame_t As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_b As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_t_l As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_t_r As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_b_r As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_b_l As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_r As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_l As System.Windows.Forms.Panel
    Friend WithEvents pnMain As System.Windows.Forms.Panel
    Friend WithEvents pnField As System.Windows.Forms.Panel
    Friend WithEvents sldB As DalviRo.ctlSlider
    Friend WithEvents lbBrightness As System.Windows.Forms.Label
    Friend WithEvents pnPreview As System.Windows.Forms.Panel
    Friend WithEvents lbColor As System.Windows.Forms.Label
    Friend WithEvents tbColor As System.Windows.Forms.TextBox
    Friend WithEvents lbRemembered As System.Windows.Forms.Label
    Friend WithEvents pnRemembered As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
