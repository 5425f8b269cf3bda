Imports System.Text.RegularExpressions

Public Class CodeControl

    Dim SyntaxList As List(Of Syntax)

    Private Structure Syntax
        Dim Pattern As String
        Dim SelColor As Color
    End Structure

    Public Overrides Property Text() As String
        Get
            Return RichTextBox1.Text
        End Get
        Set(ByVal Value As String)
            RichTextBox1.Text = Value
            ColorizeRegex(RichTextBox1)
        End Set
    End Property


    Private Sub ColorizeRegex(ByVal rtf As System.Windows.Forms.RichTextBox)


        'load Syntax
        LoadSyntax()

        'reset hiddenRichTextBox
        hiddenRichTextBox.SelectionColor = Color.Black
        hiddenRichTextBox.Font = New Font("Courier New", 10)
        hiddenRichTextBox.Text = rtf.Text

        Dim matchString As MatchCollection
        Dim expr As String

        Dim I As Integer
        Dim rgx As Regex

        ' Empty text skips matching, but the copy below still runs.
        If hiddenRichTextBox.Text.Length > 0 Then
            Dim mySyntax As Syntax
            For Each mySyntax In SyntaxList
                expr = mySyntax.Pattern
                rgx = New Regex(expr, RegexOptions.IgnoreCase)
                matchString = rgx.Matches(hiddenRichTextBox.Text)
                For I = 0 To (matchString.Count - 1)
                    hiddenRichTextBox.Select(matchString(I).Index, matchString(I).Length)
                    hiddenRichTextBox.SelectionColor = mySyntax.SelColor
                Next
            Next
        End If

        ' Colouring is done in the hidden box and copied over once, so the visible box never shows
        ' selection changes.
        rtf.Rtf = hiddenRichTextBox.Rtf

    End Sub

    Private Sub AddPattern(ByVal Pattern As String, ByVal SelColor As Color)
        Dim Rec As Syntax
        Rec.Pattern = Pattern
        Rec.SelColor = SelColor
        SyntaxList.Add(Rec)
    End Sub


    Private Sub LoadSyntax()
        SyntaxList = New List(Of Syntax)
        AddPattern("\w+=", Color.Blue)
        AddPattern("\<\w+", Color.Brown)
        AddPattern("\</\w+\>", Color.Brown)
        ' Runs after the attribute pattern so quoted text stays red; the lazy match keeps a="1"
        ' b="2" as two values.
        AddPattern("\""(.*?)\""", Color.Red)
        ' Bracket patterns come last so they repaint the bracket inside a brown tag match blue,
        ' since later patterns always overwrite earlier colours.
        AddPattern("\<", Color.Blue)
        AddPattern("\>", Color.Blue)
        AddPattern("\/\>", Color.Blue)
        AddPattern("\<\/", Color.Blue)
    End Sub

End Class
