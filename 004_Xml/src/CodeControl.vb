' Shows a file's text in a RichTextBox with XML-style markup coloured by regular expressions. View
' reads the file and assigns Text, whose setter fills RichTextBox1 and calls ColorizeRegex.
' ColorizeRegex rebuilds the pattern list, colours a hidden box match by match, then copies that
' box's RTF back. Colouring runs again whenever the box becomes visible.
Imports System.Text.RegularExpressions

Public Class CodeControl
    Implements Plugins.IPlugin

    ''' <summary>
    ''' Stays Nothing until LoadSyntax creates it, so AddPattern depends on LoadSyntax running
    ''' first; the list is rebuilt on every colouring.
    ''' </summary>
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

        Dim matches As MatchCollection

        Dim I As Integer
        Dim rgx As Regex

        ' Empty text skips matching entirely.
        If hiddenRichTextBox.Text.Length > 0 Then
            Dim mySyntax As Syntax
            ' Patterns are applied in list order, so a later match recolours characters an earlier
            ' one coloured. For example, in <a href="x"> the text "<a" turns brown, then the later
            ' "\<" pattern turns just "<" blue.
            For Each mySyntax In SyntaxList
                rgx = New Regex(mySyntax.Pattern, RegexOptions.IgnoreCase)
                matches = rgx.Matches(hiddenRichTextBox.Text)
                For I = 0 To (matches.Count - 1)
                    hiddenRichTextBox.Select(matches(I).Index, matches(I).Length)
                    hiddenRichTextBox.SelectionColor = mySyntax.SelColor
                Next
            Next
        End If

        ' Copying Rtf carries the colours and the Courier New font into the visible box, replacing
        ' its content.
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
        AddPattern("\""(.*?)\""", Color.Red)
        AddPattern("\<", Color.Blue)
        AddPattern("\>", Color.Blue)
        AddPattern("\/\>", Color.Blue)
        AddPattern("\<\/", Color.Blue)
    End Sub

#Region "Plug-in"

    ''' <summary>
    ''' Reads the file into Text, which colours it.
    ''' </summary>
    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View
        Dock = DockStyle.Fill
        ' The file is opened read-only, and other readers are still allowed while it is open.
        Dim file As New IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        Dim reader As New IO.StreamReader(file)
        ' Assigning Me.Text goes through the overriding setter, which triggers colouring.
        Me.Text = reader.ReadToEnd()
        reader.Close()
        file.Close()
        ' View always returns an empty string.
        Return ""
    End Function

    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As Image Implements Plugins.IPlugin.Thumb
        ' No thumbnail is produced for any file.
        Return Nothing
    End Function

    Public ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            Return "XML viewer plugin"
        End Get
    End Property

    Public ReadOnly Property Vendor() As String Implements Plugins.IPlugin.Vendor
        Get
            Return "SeltaZo"
        End Get
    End Property

    Public ReadOnly Property Version() As String Implements Plugins.IPlugin.Version
        Get
            Return "1.0"
        End Get
    End Property

#End Region

End Class
