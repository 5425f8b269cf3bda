' Stand-in for AxShockwaveFlashObjects.AxShockwaveFlash, the ActiveX control of the Flash Player,
' a renderer that no machine here has. It plays nothing: it paints the name of the movie it was
' given and the variables set on it.
Namespace AxShockwaveFlashObjects

    Public Class AxShockwaveFlash
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Private _Movie As String = ""
        Private ReadOnly Variables As New List(Of String)

        Public Property Movie() As String
            Get
                Return _Movie
            End Get
            Set(ByVal Value As String)
                _Movie = Value
                Me.Invalidate()
            End Set
        End Property

        Public Sub SetVariable(ByVal name As String, ByVal value As String)
            Variables.Add(name & " = " & value)
            Me.Invalidate()
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim Lines As New List(Of String)
            Lines.Add("Movie: " & _Movie)
            Lines.AddRange(Variables)
            TextRenderer.DrawText(e.Graphics, String.Join(Environment.NewLine, Lines.ToArray()), Me.Font, Me.ClientRectangle, Me.ForeColor, TextFormatFlags.WordBreak)
        End Sub
    End Class

End Namespace
