Imports Plugins
Imports System.Drawing
Imports System.Drawing.Text

Public Class FontsControl
    Implements IPlugin
    Private _FilePath As String
    ''' <summary>
    ''' Only stores the path. The font is loaded and drawn later, in Panel1_Paint.
    ''' </summary>
    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View
        Me.Dock = DockStyle.Fill
        _FilePath = FilePath
        Return ""

    End Function
    ''' <summary>
    ''' Runs on every repaint and reloads the font file each time, so View must have set _FilePath
    ''' first. The font name is drawn in up to six styles, one line per style, in the order of the
    ''' blocks below.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim p As New PointF(10, 10)
        Dim b As New SolidBrush(Drawing.Color.Black)
        Dim fontname As String = ""
        Dim fontnamecomplete As String
        Dim col As New PrivateFontCollection
        Dim fam() As FontFamily
        'Load the font file
        col.AddFontFile(_FilePath)
        fam = col.Families
        'The fontname is the name of the first font in this file
        fontname = fam(0).Name
        ' A style the family lacks is skipped without leaving a gap, so the lines always stay
        ' packed from Y = 10 downward.
        If fam(0).IsStyleAvailable(FontStyle.Regular) Then
            fontnamecomplete = ""
            fontnamecomplete &= fontname
            fontnamecomplete &= " Regular"
            ' Size 16 is in pixels, so the text height does not change with screen DPI. Advancing
            ' by f.Height stops lines from overlapping.
            Dim f As New Font(fam(0), 16, FontStyle.Regular, GraphicsUnit.Pixel)
            'Draw the name of the font using its style
            e.Graphics.DrawString(fontnamecomplete, f, b, p)
            'Increases the Y position of the next string
            p.Y += f.Height
            f.Dispose()
        End If
        If fam(0).IsStyleAvailable(FontStyle.Bold) Then
            fontnamecomplete = ""
            fontnamecomplete &= fontname
            fontnamecomplete &= " Bold"
            Dim f As New Font(fam(0), 16, FontStyle.Bold, GraphicsUnit.Pixel)
            'Draw the name of the font using its style
            e.Graphics.DrawString(fontnamecomplete, f, b, p)
            'Increases the Y position of the next string
            p.Y += f.Height
            f.Dispose()
        End If
        If fam(0).IsStyleAvailable(FontStyle.Italic) Then
            fontnamecomplete = ""
            fontnamecomplete &= fontname
            fontnamecomplete &= " Italic"
            Dim f As New Font(fam(0), 16, FontStyle.Italic, GraphicsUnit.Pixel)
            'Draw the name of the font using its style
            e.Graphics.DrawString(fontnamecomplete, f, b, p)
            'Increases the Y position of the next string
            p.Y += f.Height
            f.Dispose()
        End If
        ' Checks the combined Bold and Italic flags as one style, separately from Bold and Italic
        ' alone.
        If fam(0).IsStyleAvailable(FontStyle.Bold Or FontStyle.Italic) Then
            fontnamecomplete = ""
            fontnamecomplete &= fontname
            fontnamecomplete &= " BoldItalic"
            Dim f As New Font(fam(0), 16, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Pixel)
            'Draw the name of the font using its style
            e.Graphics.DrawString(fontnamecomplete, f, b, p)
            'Increases the Y position of the next string
            p.Y += f.Height
            f.Dispose()
        End If
        If fam(0).IsStyleAvailable(FontStyle.Underline) Then
            fontnamecomplete = ""
            fontnamecomplete &= fontname
            fontnamecomplete &= " Underline"
            Dim f As New Font(fam(0), 16, FontStyle.Underline, GraphicsUnit.Pixel)
            'Draw the name of the font using its style
            e.Graphics.DrawString(fontnamecomplete, f, b, p)
            'Increases the Y position of the next string
            p.Y += f.Height
            f.Dispose()
        End If
        If fam(0).IsStyleAvailable(FontStyle.Strikeout) Then
            fontnamecomplete = ""
            fontnamecomplete &= fontname
            fontnamecomplete &= " Strikeout"
            Dim f As New Font(fam(0), 16, FontStyle.Strikeout, GraphicsUnit.Pixel)
            'Draw the name of the font using its style
            e.Graphics.DrawString(fontnamecomplete, f, b, p)
            'Increases the Y position of the next string
            p.Y += f.Height
            f.Dispose()
        End If

        'Increasing the Y position 
        p.Y += 10
        b.Dispose()
        col.Dispose()
    End Sub

    Public ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            Return "Fonts viewer plugins"
        End Get
    End Property

    ''' <summary>
    ''' Always returns Nothing, so callers must handle a missing thumbnail.
    ''' </summary>
    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As System.Drawing.Image Implements Plugins.IPlugin.Thumb
        Return Nothing
    End Function

    Public ReadOnly Property Vendor() As String Implements Plugins.IPlugin.Vendor
        Get
            Return "Contoso Software"
        End Get
    End Property

    Public ReadOnly Property Version() As String Implements Plugins.IPlugin.Version
        Get
            Return "1.0"
        End Get
    End Property
End Class
