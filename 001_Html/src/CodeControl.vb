' Shows text in a RichTextBox with HTML-like markup coloured by regular expressions. Setting Text
' stores the plain text and runs ColorizeRegex. That method rebuilds the pattern list through
' LoadSyntax, colours a hidden copy of the text match by match, and copies its RTF back into the
' visible box. Patterns are applied in list order, so a later pattern recolours characters an
' earlier one already coloured.
Imports System.Text.RegularExpressions

Public Class CodeControl

    Private SyntaxList As List(Of Syntax)

    Private Structure Syntax
        Public Pattern As String
        Public SelColor As Color
    End Structure

    Public Overrides Property Text() As String
        Get
            Return RichTextBox1.Text
        End Get
        Set(ByVal value As String)
            RichTextBox1.Text = value
            ColorizeRegex(RichTextBox1)
        End Set
    End Property

    Private Sub ColorizeRegex(ByVal rtf As RichTextBox)

        Dim iMatchIndex As Integer
        Dim mc As MatchCollection
        Dim rg As Regex

        LoadSyntax()

        hiddenRichTextBox.SelectionColor = Color.Black
        hiddenRichTextBox.Font = New Font("Courier New", 10)
        ' Colour and font are set before the text is assigned, so the whole copy starts black in
        ' Courier New 10; afterwards only the matched ranges are recoloured.
        hiddenRichTextBox.Text = rtf.Text

        If hiddenRichTextBox.Text.Length > 0 Then
            For Each s As Syntax In SyntaxList
                rg = New Regex(s.Pattern, RegexOptions.IgnoreCase)
                mc = rg.Matches(hiddenRichTextBox.Text)
                For iMatchIndex = 0 To mc.Count - 1
                    hiddenRichTextBox.Select(mc(iMatchIndex).Index, mc(iMatchIndex).Length)
                    hiddenRichTextBox.SelectionColor = s.SelColor
                Next
            Next
        End If

        ' Runs even for empty text, so the visible box always takes the hidden box's formatting.
        rtf.Rtf = hiddenRichTextBox.Rtf

    End Sub

    ''' <summary>
    ''' Colours again once the box is shown: Mono's RichTextBox drops the colours it was given
    ''' before its window was made.
    ''' </summary>
    Private Sub RichTextBox1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.VisibleChanged
        If RichTextBox1.Visible Then ColorizeRegex(RichTextBox1)
    End Sub

    Private Sub AddPattern(ByVal Pattern As String, ByVal SelColor As Color)
        Dim s As New Syntax
        s.Pattern = Pattern
        s.SelColor = SelColor
        SyntaxList.Add(s)
    End Sub

    Private Sub LoadSyntax()
        SyntaxList = New List(Of Syntax)
        AddPattern("\w+=", Color.Blue)
        AddPattern("\<\w+", Color.Brown)
        AddPattern("\</\w+\>", Color.Brown)
        ' Order decides the final colours: for <a href="x"> the result is < blue, a brown, href=
        ' blue, "x" red and > blue, because the single-bracket patterns below run after the
        ' tag-name patterns.
        AddPattern("\""(.*?)\""", Color.Red)
        AddPattern("\<", Color.Blue)
        AddPattern("\>", Color.Blue)
        AddPattern("\/\>", Color.Blue)
        AddPattern("\<\/", Color.Blue)
    End Sub
End Class
