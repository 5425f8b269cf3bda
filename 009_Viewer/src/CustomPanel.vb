Imports System.Drawing.Drawing2D

''' <summary>
''' A panel painted as a rounded rectangle of radius Curvature, filled from BackColor to
''' BackColor2 in the direction of GradientMode (None fills with BackColor alone), with a border
''' of BorderColor and BorderWidth.
''' </summary>
Public Class CustomPanel
    Inherits Panel

    Private _BackColor2 As Color = Color.White
    Private _BorderColor As Color = Color.Black
    Private _BorderWidth As Integer = 1
    ''' <summary>
    ''' Left at 0, the radius makes RoundedRectangle fall back to a plain rectangle.
    ''' </summary>
    Private _Curvature As Integer
    Private _GradientMode As LinearGradientMode = LinearGradientMode.None

    Public Property BackColor2() As Color
        Get
            Return _BackColor2
        End Get
        Set(ByVal Value As Color)
            _BackColor2 = Value
            ' Every setter here invalidates the panel, so a change is painted on the next paint
            ' without the caller asking.
            Me.Invalidate()
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Value As Color)
            _BorderColor = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property Curvature() As Integer
        Get
            Return _Curvature
        End Get
        Set(ByVal Value As Integer)
            _Curvature = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property GradientMode() As LinearGradientMode
        Get
            Return _GradientMode
        End Get
        Set(ByVal Value As LinearGradientMode)
            _GradientMode = Value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The corners outside the rounded rectangle show the parent's colour.
        Using b As New SolidBrush(If(Me.Parent Is Nothing, SystemColors.Control, Me.Parent.BackColor))
            e.Graphics.FillRectangle(b, Me.ClientRectangle)
        End Using
        ' When the border would cover the whole client area, only the parent's colour is painted
        ' and the path is skipped.
        If Me.ClientSize.Width <= _BorderWidth * 2 OrElse Me.ClientSize.Height <= _BorderWidth * 2 Then Exit Sub
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' Half the border lies inside the path, so the path is inset by that much.
        Dim inset As Single = _BorderWidth / 2.0!
        ' For a width of 200 and a border of 2, the inset is 1 and the width 197, so the path runs
        ' from 1 to 198 and the pen, 1 pixel either side, reaches pixels 0 to 199.
        Dim rect As New RectangleF(inset, inset, Me.ClientSize.Width - _BorderWidth - 1, Me.ClientSize.Height - _BorderWidth - 1)
        Using path As GraphicsPath = RoundedRectangle(rect, _Curvature)
            Dim fill As Brush
            If _GradientMode = LinearGradientMode.None Then
                fill = New SolidBrush(Me.BackColor)
            Else
                fill = New LinearGradientBrush(rect, Me.BackColor, _BackColor2, CType(_GradientMode, Drawing2D.LinearGradientMode))
            End If
            e.Graphics.FillPath(fill, path)
            ' The brush is chosen in one of two branches, so it is disposed by hand rather than
            ' through a Using block.
            fill.Dispose()
            ' A border width of 0 or less draws no border, leaving only the fill.
            If _BorderWidth > 0 Then
                Using p As New Pen(_BorderColor, _BorderWidth)
                    e.Graphics.DrawPath(p, path)
                End Using
            End If
        End Using
    End Sub

    Private Shared Function RoundedRectangle(ByVal rect As RectangleF, ByVal Radius As Integer) As GraphicsPath
        Dim path As New GraphicsPath
        ' The arc diameter is capped at the shorter side so opposite arcs never overlap; a radius
        ' of 50 on an 80 by 40 rectangle gives 40, making the short ends half circles.
        Dim d As Single = Math.Min(Radius * 2, Math.Min(rect.Width, rect.Height))
        ' A radius of 0 or less, or an empty rectangle, gives a diameter of 0 or less and so a
        ' square-cornered path.
        If d <= 0 Then
            path.AddRectangle(rect)
            Return path
        End If
        ' The arcs go clockwise from the top-left corner, and GraphicsPath joins each arc to the
        ' next with a straight edge.
        path.AddArc(rect.X, rect.Y, d, d, 180, 90)
        path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
        path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
        path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
        ' Closing the figure adds the left edge from the last arc back to the first.
        path.CloseFigure()
        Return path
    End Function
End Class
