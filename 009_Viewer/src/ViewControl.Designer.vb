<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewControl))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TitleControl1 = New Viewer.TitleControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 478)
        Me.Panel1.TabIndex = 1
        '
        'TitleControl1
        '
        Me.TitleControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TitleControl1.Location = New System.Drawing.Point(0, 0)
        Me.TitleControl1.Name = "TitleControl1"
        Me.TitleControl1.Picture = CType(resources.GetObject("TitleControl1.Picture"), System.Drawing.Image)
        Me.TitleControl1.Size = New System.Drawing.Size(513, 20)
        Me.TitleControl1.TabIndex = 2
        Me.TitleControl1.Text = ""
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(0, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(513, 478)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Not Supported"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'ViewControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TitleControl1)
        Me.Name = "ViewControl"
        Me.Size = New System.Drawing.Size(513, 498)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TitleControl1 As Viewer.TitleControl
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
