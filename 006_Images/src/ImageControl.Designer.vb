<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageControl))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbZoomPlus = New System.Windows.Forms.ToolStripButton
        Me.tsbZoomMinus = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbOneToOne = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbFitToPage = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(240, 216)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbZoomPlus, Me.tsbZoomMinus, Me.ToolStripSeparator1, Me.tsbOneToOne, Me.ToolStripSeparator2, Me.tsbFitToPage})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(637, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbZoomPlus
        '
        Me.tsbZoomPlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbZoomPlus.Image = CType(resources.GetObject("tsbZoomPlus.Image"), System.Drawing.Image)
        Me.tsbZoomPlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoomPlus.Name = "tsbZoomPlus"
        Me.tsbZoomPlus.Size = New System.Drawing.Size(23, 22)
        Me.tsbZoomPlus.Text = "Zoom Plus"
        '
        'tsbZoomMinus
        '
        Me.tsbZoomMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbZoomMinus.Image = CType(resources.GetObject("tsbZoomMinus.Image"), System.Drawing.Image)
        Me.tsbZoomMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoomMinus.Name = "tsbZoomMinus"
        Me.tsbZoomMinus.Size = New System.Drawing.Size(23, 22)
        Me.tsbZoomMinus.Text = "Zoom Minus"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbOneToOne
        '
        Me.tsbOneToOne.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOneToOne.Image = CType(resources.GetObject("tsbOneToOne.Image"), System.Drawing.Image)
        Me.tsbOneToOne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOneToOne.Name = "tsbOneToOne"
        Me.tsbOneToOne.Size = New System.Drawing.Size(23, 22)
        Me.tsbOneToOne.Text = "1:1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFitToPage
        '
        Me.tsbFitToPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFitToPage.Image = CType(resources.GetObject("tsbFitToPage.Image"), System.Drawing.Image)
        Me.tsbFitToPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFitToPage.Name = "tsbFitToPage"
        Me.tsbFitToPage.Size = New System.Drawing.Size(23, 22)
        Me.tsbFitToPage.Text = "Fit To Page"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(637, 484)
        Me.Panel1.TabIndex = 2
        '
        'ImageControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "ImageControl"
        Me.Size = New System.Drawing.Size(637, 509)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tsbZoomPlus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbZoomMinus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOneToOne As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFitToPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
