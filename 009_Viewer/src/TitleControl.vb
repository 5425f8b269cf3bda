' Title bar control that paints its caption and icon onto PictureBox1 rather than relying on
' Label1 and PictureBox2 to show them. The Text and Picture setters store values in those child
' controls and then refresh PictureBox1. The paint handler redraws both at the children's own
' bounds, and the control's height stays pinned to PictureBox1.
Imports System.Drawing
Imports System.Windows.Forms

Public Class TitleControl

    Public Overrides Property Text() As String
        Get
            Return Me.Label1.Text
        End Get
        Set(ByVal Value As String)
            Me.Label1.Text = Value
            ' Repaint is needed because the visible text is drawn by PictureBox1_Paint, not by
            ' Label1.
            Me.PictureBox1.Refresh()
        End Set
    End Property

    Public Property Picture() As Image
        Get
            Return Me.PictureBox2.Image
        End Get
        Set(ByVal Value As Image)
            ' A null picture falls back to PictureBox3's image, so the paint handler always has an
            ' image to draw.
            If IsNothing(Value) Then
                Me.PictureBox2.Image = Me.PictureBox3.Image
            Else
                Me.PictureBox2.Image = Value
            End If
            Me.PictureBox1.Refresh()
        End Set
    End Property

    Private Sub TitleControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Height = Me.PictureBox1.Height
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim myBrush As New SolidBrush(Me.Label1.ForeColor)
        Dim rectF1 As New RectangleF(Me.Label1.Left, Me.Label1.Top, Me.Label1.Width, Me.Label1.Height)
        Dim format1 As New StringFormat()
        format1.Alignment = StringAlignment.Near
        ' Long file paths are shortened in the middle with an ellipsis, keeping the file name
        ' visible.
        format1.Trimming = StringTrimming.EllipsisPath
        e.Graphics.DrawString(Me.Label1.Text, Me.Label1.Font, myBrush, rectF1, format1)
        e.Graphics.DrawImage(Me.PictureBox2.Image, Me.PictureBox2.Left, Me.PictureBox2.Top, Me.PictureBox2.Width, Me.PictureBox2.Height)
        myBrush.Dispose()
        format1.Dispose()
    End Sub
End Class
