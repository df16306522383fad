<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomLayout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomLayout))
        Me.pnPalettePreview = New System.Windows.Forms.Panel()
        Me.numUDWidth = New System.Windows.Forms.NumericUpDown()
        Me.numUDHeight = New System.Windows.Forms.NumericUpDown()
        Me.numUDRows = New System.Windows.Forms.NumericUpDown()
        Me.numUDCols = New System.Windows.Forms.NumericUpDown()
        Me.numUDGap = New System.Windows.Forms.NumericUpDown()
        Me.lbWidth = New System.Windows.Forms.Label()
        Me.lbHeight = New System.Windows.Forms.Label()
        Me.lbRows = New System.Windows.Forms.Label()
        Me.lbCols = New System.Windows.Forms.Label()
        Me.lbGap = New System.Windows.Forms.Label()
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
        CType(Me.numUDWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUDGap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFrame_b.SuspendLayout()
        Me.pnFrame_t.SuspendLayout()
        Me.pnMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnPalettePreview
        '
        Me.pnPalettePreview.BackColor = System.Drawing.Color.White
        Me.pnPalettePreview.Cursor = System.Windows.Forms.Cursors.Cross
        Me.pnPalettePreview.Location = New System.Drawing.Point(112, 17)
        Me.pnPalettePreview.Name = "pnPalettePreview"
        Me.pnPalettePreview.Size = New System.Drawing.Size(341, 263)
        Me.pnPalettePreview.TabIndex = 4
        '
        'numUDWidth
        '
        Me.numUDWidth.Location = New System.Drawing.Point(46, 17)
        Me.numUDWidth.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numUDWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDWidth.Name = "numUDWidth"
        Me.numUDWidth.Size = New System.Drawing.Size(60, 20)
        Me.numUDWidth.TabIndex = 5
        Me.numUDWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numUDHeight
        '
        Me.numUDHeight.Location = New System.Drawing.Point(46, 43)
        Me.numUDHeight.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numUDHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDHeight.Name = "numUDHeight"
        Me.numUDHeight.Size = New System.Drawing.Size(60, 20)
        Me.numUDHeight.TabIndex = 6
        Me.numUDHeight.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numUDRows
        '
        Me.numUDRows.Location = New System.Drawing.Point(46, 69)
        Me.numUDRows.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numUDRows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDRows.Name = "numUDRows"
        Me.numUDRows.Size = New System.Drawing.Size(60, 20)
        Me.numUDRows.TabIndex = 7
        Me.numUDRows.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numUDCols
        '
        Me.numUDCols.Location = New System.Drawing.Point(46, 95)
        Me.numUDCols.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numUDCols.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDCols.Name = "numUDCols"
        Me.numUDCols.Size = New System.Drawing.Size(60, 20)
        Me.numUDCols.TabIndex = 8
        Me.numUDCols.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numUDGap
        '
        Me.numUDGap.Location = New System.Drawing.Point(46, 121)
        Me.numUDGap.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numUDGap.Name = "numUDGap"
        Me.numUDGap.Size = New System.Drawing.Size(60, 20)
        Me.numUDGap.TabIndex = 9
        '
        'lbWidth
        '
        Me.lbWidth.AutoSize = True
        Me.lbWidth.BackColor = System.Drawing.Color.Transparent
        Me.lbWidth.Location = New System.Drawing.Point(5, 19)
        Me.lbWidth.Name = "lbWidth"
        Me.lbWidth.Size = New System.Drawing.Size(35, 13)
        Me.lbWidth.TabIndex = 10
        Me.lbWidth.Text = "Width"
        '
        'lbHeight
        '
        Me.lbHeight.AutoSize = True
        Me.lbHeight.BackColor = System.Drawing.Color.Transparent
        Me.lbHeight.Location = New System.Drawing.Point(5, 45)
        Me.lbHeight.Name = "lbHeight"
        Me.lbHeight.Size = New System.Drawing.Size(38, 13)
        Me.lbHeight.TabIndex = 11
        Me.lbHeight.Text = "Height"
        '
        'lbRows
        '
        Me.lbRows.AutoSize = True
        Me.lbRows.BackColor = System.Drawing.Color.Transparent
        Me.lbRows.Location = New System.Drawing.Point(5, 71)
        Me.lbRows.Name = "lbRows"
        Me.lbRows.Size = New System.Drawing.Size(34, 13)
        Me.lbRows.TabIndex = 12
        Me.lbRows.Text = "Rows"
        '
        'lbCols
        '
        Me.lbCols.AutoSize = True
        Me.lbCols.BackColor = System.Drawing.Color.Transparent
        Me.lbCols.Location = New System.Drawing.Point(6, 99)
        Me.lbCols.Name = "lbCols"
        Me.lbCols.Size = New System.Drawing.Size(27, 13)
        Me.lbCols.TabIndex = 13
        Me.lbCols.Text = "Cols"
        '
        'lbGap
        '
        Me.lbGap.AutoSize = True
        Me.lbGap.BackColor = System.Drawing.Color.Transparent
        Me.lbGap.Location = New System.Drawing.Point(6, 125)
        Me.lbGap.Name = "lbGap"
        Me.lbGap.Size = New System.Drawing.Size(27, 13)
        Me.lbGap.TabIndex = 14
        Me.lbGap.Text = "Gap"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(8, 147)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(98, 23)
        Me.cmdOK.TabIndex = 15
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
        Me.cmdClose.Location = New System.Drawing.Point(438, 0)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(14, 14)
        Me.cmdClose.TabIndex = 16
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
        Me.pnFrame_l.Size = New System.Drawing.Size(9, 283)
        Me.pnFrame_l.TabIndex = 3
        '
        'pnFrame_r
        '
        Me.pnFrame_r.BackgroundImage = My.Resources.Resources.frame_r
        Me.pnFrame_r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_r.Location = New System.Drawing.Point(464, 9)
        Me.pnFrame_r.Name = "pnFrame_r"
        Me.pnFrame_r.Size = New System.Drawing.Size(9, 283)
        Me.pnFrame_r.TabIndex = 2
        '
        'pnFrame_b
        '
        Me.pnFrame_b.BackgroundImage = My.Resources.Resources.frame_b
        Me.pnFrame_b.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_b.Controls.Add(Me.pnFrame_b_r)
        Me.pnFrame_b.Controls.Add(Me.pnFrame_b_l)
        Me.pnFrame_b.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnFrame_b.Location = New System.Drawing.Point(0, 292)
        Me.pnFrame_b.Name = "pnFrame_b"
        Me.pnFrame_b.Size = New System.Drawing.Size(473, 9)
        Me.pnFrame_b.TabIndex = 1
        '
        'pnFrame_b_r
        '
        Me.pnFrame_b_r.BackgroundImage = My.Resources.Resources.frame_b_r
        Me.pnFrame_b_r.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnFrame_b_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFrame_b_r.Location = New System.Drawing.Point(464, 0)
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
        Me.pnFrame_t.Size = New System.Drawing.Size(473, 9)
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
        Me.pnFrame_t_r.Location = New System.Drawing.Point(464, 0)
        Me.pnFrame_t_r.Name = "pnFrame_t_r"
        Me.pnFrame_t_r.Size = New System.Drawing.Size(9, 9)
        Me.pnFrame_t_r.TabIndex = 6
        '
        'pnMain
        '
        Me.pnMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnMain.Controls.Add(Me.pnPalettePreview)
        Me.pnMain.Controls.Add(Me.cmdClose)
        Me.pnMain.Controls.Add(Me.numUDWidth)
        Me.pnMain.Controls.Add(Me.cmdOK)
        Me.pnMain.Controls.Add(Me.numUDHeight)
        Me.pnMain.Controls.Add(Me.lbGap)
        Me.pnMain.Controls.Add(Me.numUDRows)
        Me.pnMain.Controls.Add(Me.lbCols)
        Me.pnMain.Controls.Add(Me.numUDCols)
        Me.pnMain.Controls.Add(Me.lbRows)
        Me.pnMain.Controls.Add(Me.numUDGap)
        Me.pnMain.Controls.Add(Me.lbHeight)
        Me.pnMain.Controls.Add(Me.lbWidth)
        Me.pnMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnMain.Location = New System.Drawing.Point(9, 9)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.Size = New System.Drawing.Size(455, 283)
        Me.pnMain.TabIndex = 17
        '
        'frmCustomLayout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 301)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.pnFrame_l)
        Me.Controls.Add(Me.pnFrame_r)
        Me.Controls.Add(Me.pnFrame_b)
        Me.Controls.Add(Me.pnFrame_t)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomLayout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Custom Layout Editor"
        Me.TopMost = True
        CType(Me.numUDWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUDGap, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents pnPalettePreview As System.Windows.Forms.Panel
    Friend WithEvents numUDWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUDHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUDRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUDCols As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUDGap As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbWidth As System.Windows.Forms.Label
    Friend WithEvents lbHeight As System.Windows.Forms.Label
    Friend WithEvents lbRows As System.Windows.Forms.Label
    Friend WithEvents lbCols As System.Windows.Forms.Label
    Friend WithEvents lbGap As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents pnMain As System.Windows.Forms.Panel
End Class
