<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColorSampler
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColorSampler))
        Me.pnSideControl = New System.Windows.Forms.Panel
        Me.lbB = New System.Windows.Forms.Label
        Me.lbS = New System.Windows.Forms.Label
        Me.lbH = New System.Windows.Forms.Label
        Me.cmdMinusB = New System.Windows.Forms.Button
        Me.cmdMinusS = New System.Windows.Forms.Button
        Me.cmdMinusH = New System.Windows.Forms.Button
        Me.cmdPlusB = New System.Windows.Forms.Button
        Me.cmdPlusS = New System.Windows.Forms.Button
        Me.cmdPlusH = New System.Windows.Forms.Button
        Me.cmdMinimize = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.pnFrame_b = New System.Windows.Forms.Panel
        Me.pnFrame_t = New System.Windows.Forms.Panel
        Me.pnFrame_r = New System.Windows.Forms.Panel
        Me.pnFrame_r_b = New System.Windows.Forms.Panel
        Me.pnFrame_r_t = New System.Windows.Forms.Panel
        Me.pnPalette = New System.Windows.Forms.Panel
        Me.ctxMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxShowRGB = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxShowHEX = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxShowHSB = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxShowCMYK = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxCopyHEXToClipboard = New System.Windows.Forms.ToolStripMenuItem
        Me.tbStatus = New System.Windows.Forms.TextBox
        Me.pbFrame = New System.Windows.Forms.PictureBox
        Me.pnSideControl.SuspendLayout()
        Me.pnFrame_r.SuspendLayout()
        Me.pnPalette.SuspendLayout()
        Me.ctxMain.SuspendLayout()
        CType(Me.pbFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnSideControl
        '
        Me.pnSideControl.Controls.Add(Me.lbB)
        Me.pnSideControl.Controls.Add(Me.lbS)
        Me.pnSideControl.Controls.Add(Me.lbH)
        Me.pnSideControl.Controls.Add(Me.cmdMinusB)
        Me.pnSideControl.Controls.Add(Me.cmdMinusS)
        Me.pnSideControl.Controls.Add(Me.cmdMinusH)
        Me.pnSideControl.Controls.Add(Me.cmdPlusB)
        Me.pnSideControl.Controls.Add(Me.cmdPlusS)
        Me.pnSideControl.Controls.Add(Me.cmdPlusH)
        Me.pnSideControl.Controls.Add(Me.cmdMinimize)
        Me.pnSideControl.Controls.Add(Me.cmdClose)
        Me.pnSideControl.Controls.Add(Me.pnFrame_b)
        Me.pnSideControl.Controls.Add(Me.pnFrame_t)
        Me.pnSideControl.Controls.Add(Me.pnFrame_r)
        Me.pnSideControl.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnSideControl.Location = New System.Drawing.Point(120, 0)
        Me.pnSideControl.Name = "pnSideControl"
        Me.pnSideControl.Size = New System.Drawing.Size(60, 80)
        Me.pnSideControl.TabIndex = 0
        '
        'lbB
        '
        Me.lbB.AutoSize = True
        Me.lbB.BackColor = System.Drawing.Color.Transparent
        Me.lbB.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbB.Location = New System.Drawing.Point(17, 62)
        Me.lbB.Name = "lbB"
        Me.lbB.Size = New System.Drawing.Size(14, 13)
        Me.lbB.TabIndex = 27
        Me.lbB.Text = "B"
        '
        'lbS
        '
        Me.lbS.AutoSize = True
        Me.lbS.BackColor = System.Drawing.Color.Transparent
        Me.lbS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbS.Location = New System.Drawing.Point(17, 50)
        Me.lbS.Name = "lbS"
        Me.lbS.Size = New System.Drawing.Size(14, 13)
        Me.lbS.TabIndex = 26
        Me.lbS.Text = "S"
        '
        'lbH
        '
        Me.lbH.AutoSize = True
        Me.lbH.BackColor = System.Drawing.Color.Transparent
        Me.lbH.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbH.Location = New System.Drawing.Point(17, 39)
        Me.lbH.Name = "lbH"
        Me.lbH.Size = New System.Drawing.Size(14, 13)
        Me.lbH.TabIndex = 25
        Me.lbH.Text = "H"
        '
        'cmdMinusB
        '
        Me.cmdMinusB.BackgroundImage = My.Resources.Resources.minus
        Me.cmdMinusB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMinusB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMinusB.FlatAppearance.BorderSize = 0
        Me.cmdMinusB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinusB.Location = New System.Drawing.Point(6, 65)
        Me.cmdMinusB.Name = "cmdMinusB"
        Me.cmdMinusB.Size = New System.Drawing.Size(10, 10)
        Me.cmdMinusB.TabIndex = 24
        Me.cmdMinusB.Tag = "B"
        Me.cmdMinusB.UseVisualStyleBackColor = True
        '
        'cmdMinusS
        '
        Me.cmdMinusS.BackgroundImage = My.Resources.Resources.minus
        Me.cmdMinusS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMinusS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMinusS.FlatAppearance.BorderSize = 0
        Me.cmdMinusS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinusS.Location = New System.Drawing.Point(6, 53)
        Me.cmdMinusS.Name = "cmdMinusS"
        Me.cmdMinusS.Size = New System.Drawing.Size(10, 10)
        Me.cmdMinusS.TabIndex = 23
        Me.cmdMinusS.Tag = "S"
        Me.cmdMinusS.UseVisualStyleBackColor = True
        '
        'cmdMinusH
        '
        Me.cmdMinusH.BackgroundImage = My.Resources.Resources.minus
        Me.cmdMinusH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMinusH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMinusH.FlatAppearance.BorderSize = 0
        Me.cmdMinusH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinusH.Location = New System.Drawing.Point(6, 41)
        Me.cmdMinusH.Name = "cmdMinusH"
        Me.cmdMinusH.Size = New System.Drawing.Size(10, 10)
        Me.cmdMinusH.TabIndex = 22
        Me.cmdMinusH.Tag = "H"
        Me.cmdMinusH.UseVisualStyleBackColor = True
        '
        'cmdPlusB
        '
        Me.cmdPlusB.BackgroundImage = My.Resources.Resources.plus
        Me.cmdPlusB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPlusB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPlusB.FlatAppearance.BorderSize = 0
        Me.cmdPlusB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPlusB.Location = New System.Drawing.Point(32, 65)
        Me.cmdPlusB.Name = "cmdPlusB"
        Me.cmdPlusB.Size = New System.Drawing.Size(10, 10)
        Me.cmdPlusB.TabIndex = 21
        Me.cmdPlusB.Tag = "B"
        Me.cmdPlusB.UseVisualStyleBackColor = True
        '
        'cmdPlusS
        '
        Me.cmdPlusS.BackgroundImage = My.Resources.Resources.plus
        Me.cmdPlusS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPlusS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPlusS.FlatAppearance.BorderSize = 0
        Me.cmdPlusS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPlusS.Location = New System.Drawing.Point(32, 53)
        Me.cmdPlusS.Name = "cmdPlusS"
        Me.cmdPlusS.Size = New System.Drawing.Size(10, 10)
        Me.cmdPlusS.TabIndex = 20
        Me.cmdPlusS.Tag = "S"
        Me.cmdPlusS.UseVisualStyleBackColor = True
        '
        'cmdPlusH
        '
        Me.cmdPlusH.BackgroundImage = My.Resources.Resources.plus
        Me.cmdPlusH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPlusH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPlusH.FlatAppearance.BorderSize = 0
        Me.cmdPlusH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPlusH.Location = New System.Drawing.Point(32, 41)
        Me.cmdPlusH.Name = "cmdPlusH"
        Me.cmdPlusH.Size = New System.Drawing.Size(10, 10)
        Me.cmdPlusH.TabIndex = 19
        Me.cmdPlusH.Tag = "H"
        Me.cmdPlusH.UseVisualStyleBackColor = True
        '
        'cmdMinimize
        '
        Me.cmdMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinimize.BackgroundImage = My.Resources.Resources.min
        Me.cmdMinimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMinimize.FlatAppearance.BorderSize = 0
        Me.cmdMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMinimize.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMinimize.Location = New System.Drawing.Point(20, 9)
        Me.cmdMinimize.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdMinimize.Name = "cmdMinimize"
        Me.cmdMinimize.Size = New System.Drawing.Size(14, 14)
        Me.cmdMinimize.TabIndex = 18
        Me.cmdMinimize.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdMinimize.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.BackgroundImage = My.Resources.Resources.close
        Me.cmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClose.FlatAppearance.BorderSize = 0
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(37, 9)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(14, 14)
        Me.cmdClose.TabIndex = 17
        Me.cmdClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'pnFrame_b
        '
        Me.pnFrame_b.BackgroundImage = My.Resources.Resources.frame_b
        Me.pnFrame_b.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnFrame_b.Location = New System.Drawing.Point(0, 71)
        Me.pnFrame_b.Name = "pnFrame_b"
        Me.pnFrame_b.Size = New System.Drawing.Size(51, 9)
        Me.pnFrame_b.TabIndex = 2
        '
        'pnFrame_t
        '
        Me.pnFrame_t.BackgroundImage = My.Resources.Resources.frame_t
        Me.pnFrame_t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_t.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnFrame_t.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_t.Name = "pnFrame_t"
        Me.pnFrame_t.Size = New System.Drawing.Size(51, 9)
        Me.pnFrame_t.TabIndex = 1
        '
        'pnFrame_r
        '
        Me.pnFrame_r.BackgroundImage = My.Resources.Resources.frame_r
        Me.pnFrame_r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_r.Controls.Add(Me.pnFrame_r_b)
        Me.pnFrame_r.Controls.Add(Me.pnFrame_r_t)
        Me.pnFrame_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_r.Location = New System.Drawing.Point(51, 0)
        Me.pnFrame_r.Name = "pnFrame_r"
        Me.pnFrame_r.Size = New System.Drawing.Size(9, 80)
        Me.pnFrame_r.TabIndex = 0
        '
        'pnFrame_r_b
        '
        Me.pnFrame_r_b.BackgroundImage = My.Resources.Resources.frame_b_r
        Me.pnFrame_r_b.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_r_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnFrame_r_b.Location = New System.Drawing.Point(0, 71)
        Me.pnFrame_r_b.Name = "pnFrame_r_b"
        Me.pnFrame_r_b.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_r_b.TabIndex = 1
        '
        'pnFrame_r_t
        '
        Me.pnFrame_r_t.BackgroundImage = My.Resources.Resources.frame_t_r
        Me.pnFrame_r_t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_r_t.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnFrame_r_t.Location = New System.Drawing.Point(0, 0)
        Me.pnFrame_r_t.Name = "pnFrame_r_t"
        Me.pnFrame_r_t.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_r_t.TabIndex = 0
        '
        'pnPalette
        '
        Me.pnPalette.ContextMenuStrip = Me.ctxMain
        Me.pnPalette.Controls.Add(Me.tbStatus)
        Me.pnPalette.Controls.Add(Me.pbFrame)
        Me.pnPalette.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnPalette.Location = New System.Drawing.Point(0, 0)
        Me.pnPalette.Name = "pnPalette"
        Me.pnPalette.Size = New System.Drawing.Size(120, 80)
        Me.pnPalette.TabIndex = 1
        '
        'ctxMain
        '
        Me.ctxMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxShowRGB, Me.ctxShowHEX, Me.ctxShowHSB, Me.ctxShowCMYK, Me.ToolStripMenuItem1, Me.ctxCopyHEXToClipboard})
        Me.ctxMain.Name = "ctxMain"
        Me.ctxMain.Size = New System.Drawing.Size(183, 120)
        '
        'ctxShowRGB
        '
        Me.ctxShowRGB.CheckOnClick = True
        Me.ctxShowRGB.Name = "ctxShowRGB"
        Me.ctxShowRGB.Size = New System.Drawing.Size(182, 22)
        Me.ctxShowRGB.Text = "Show RGB"
        '
        'ctxShowHEX
        '
        Me.ctxShowHEX.CheckOnClick = True
        Me.ctxShowHEX.Name = "ctxShowHEX"
        Me.ctxShowHEX.Size = New System.Drawing.Size(182, 22)
        Me.ctxShowHEX.Text = "Show HEX"
        '
        'ctxShowHSB
        '
        Me.ctxShowHSB.CheckOnClick = True
        Me.ctxShowHSB.Name = "ctxShowHSB"
        Me.ctxShowHSB.Size = New System.Drawing.Size(182, 22)
        Me.ctxShowHSB.Text = "Show HSB"
        '
        'ctxShowCMYK
        '
        Me.ctxShowCMYK.CheckOnClick = True
        Me.ctxShowCMYK.Name = "ctxShowCMYK"
        Me.ctxShowCMYK.Size = New System.Drawing.Size(182, 22)
        Me.ctxShowCMYK.Text = "Show CMYK"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(179, 6)
        '
        'ctxCopyHEXToClipboard
        '
        Me.ctxCopyHEXToClipboard.Name = "ctxCopyHEXToClipboard"
        Me.ctxCopyHEXToClipboard.Size = New System.Drawing.Size(182, 22)
        Me.ctxCopyHEXToClipboard.Text = "Copy HEX to Clipboard"
        '
        'tbStatus
        '
        Me.tbStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbStatus.Location = New System.Drawing.Point(5, 62)
        Me.tbStatus.Margin = New System.Windows.Forms.Padding(5)
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.ReadOnly = True
        Me.tbStatus.Size = New System.Drawing.Size(100, 11)
        Me.tbStatus.TabIndex = 0
        Me.tbStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pbFrame
        '
        Me.pbFrame.BackColor = System.Drawing.Color.DarkRed
        Me.pbFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbFrame.Image = My.Resources.Resources.swatch_white
        Me.pbFrame.Location = New System.Drawing.Point(0, 0)
        Me.pbFrame.Name = "pbFrame"
        Me.pbFrame.Size = New System.Drawing.Size(120, 80)
        Me.pbFrame.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFrame.TabIndex = 1
        Me.pbFrame.TabStop = False
        '
        'frmColorSampler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(180, 80)
        Me.Controls.Add(Me.pnPalette)
        Me.Controls.Add(Me.pnSideControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmColorSampler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Swatch"
        Me.TopMost = True
        Me.pnSideControl.ResumeLayout(False)
        Me.pnSideControl.PerformLayout()
        Me.pnFrame_r.ResumeLayout(False)
        Me.pnPalette.ResumeLayout(False)
        Me.pnPalette.PerformLayout()
        Me.ctxMain.ResumeLayout(False)
        CType(Me.pbFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnSideControl As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_b As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_t As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_r As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_r_b As System.Windows.Forms.Panel
    Friend WithEvents pnFrame_r_t As System.Windows.Forms.Panel
    Friend WithEvents cmdMinimize As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents pnPalette As System.Windows.Forms.Panel
    Friend WithEvents tbStatus As System.Windows.Forms.TextBox
    Friend WithEvents cmdPlusH As System.Windows.Forms.Button
    Friend WithEvents cmdMinusH As System.Windows.Forms.Button
    Friend WithEvents cmdPlusB As System.Windows.Forms.Button
    Friend WithEvents cmdPlusS As System.Windows.Forms.Button
    Friend WithEvents cmdMinusB As System.Windows.Forms.Button
    Friend WithEvents cmdMinusS As System.Windows.Forms.Button
    Friend WithEvents lbS As System.Windows.Forms.Label
    Friend WithEvents lbH As System.Windows.Forms.Label
    Friend WithEvents lbB As System.Windows.Forms.Label
    Friend WithEvents ctxMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxShowRGB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxShowHSB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxShowCMYK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxShowHEX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxCopyHEXToClipboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbFrame As System.Windows.Forms.PictureBox
End Class
