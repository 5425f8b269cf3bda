' Loads an image file and either returns a thumbnail sized to fit a box or shows it in a
' PictureBox inside a panel with zoom, fit and actual-size tools. EMF and WMF files are opened
' with Bitmap and other formats through DevIL; View also opens GIF with Bitmap. View stores the
' loaded image in the img field, which FitToPage and the actual-size button read, so View must run
' before those are used. Every resize or zoom ends with CenterLocate so the picture stays centered
' in the panel.
Option Explicit On 

Imports System
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Drawing.Bitmap
Imports System.IO
Imports DevIL 


Public Class ImageControl
    Implements Plugins.IPlugin


    Private img As Bitmap

    ''' <summary>
    ''' Returns Nothing when loading or thumbnail creation fails, because the errors are swallowed
    ''' and Retour is never set. The local img hides the field, so thumbnails never disturb the
    ''' displayed image.
    ''' </summary>
    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As Image Implements Plugins.IPlugin.Thumb

        Dim img As Image
        Dim Retour As Image
        Dim ThumbHeight As Integer
        Dim ThumbWidth As Integer

        Try
            If (Path.GetExtension(FilePath).ToLower = ".emf") Or (Path.GetExtension(FilePath).ToLower = ".wmf") Then
                img = New Bitmap(FilePath)
            Else
                img = DevIL.DevIL.LoadBitmap(FilePath)
            End If

            Dim RA As Single, RL As Single 'initialisation des variables
            ' Dividing by the larger ratio keeps the aspect ratio inside the box; for example,
            ' 1600x1200 in 160x160 gives RA=10 and RL=7.5, so the thumbnail is 160x120.
            RA = img.Width / Width : RL = img.Height / Height

            If RA >= RL Then 'rapport pour hauteurs identiques
                ThumbWidth = Int(img.Width / RA)
                ThumbHeight = Int(img.Height / RA)
            Else
                ThumbWidth = Int(img.Width / RL)
                ThumbHeight = Int(img.Height / RL)
            End If
        Catch
        End Try
        If Not IsNothing(img) Then
            Try
                Retour = img.GetThumbnailImage(ThumbWidth, ThumbHeight, Nothing, Nothing)
            Catch
            End Try
            img.Dispose()
        End If
        Return Retour
    End Function



    ''' <summary>
    ''' Returns the size as "WidthxHeight", or Nothing if loading fails, in which case the toolbar
    ''' is disabled.
    ''' </summary>
    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View

        Dock = DockStyle.Fill

        Dim Resolution As String

        Try
            If (Path.GetExtension(FilePath).ToLower = ".emf") Or (Path.GetExtension(FilePath).ToLower = ".wmf") Or (Path.GetExtension(FilePath).ToLower = ".gif") Then
                img = New Bitmap(FilePath)
            Else
                img = DevIL.DevIL.LoadBitmap(FilePath)
            End If

            PictureBox1.Image = img

            'Fix the sizes
            PictureBox1.Width = img.Width
            PictureBox1.Height = img.Height

            'init display
            FitToPage()
            CenterLocate()

            Resolution = img.Width.ToString + "x" + img.Height.ToString

        Catch
            ToolStrip1.Enabled = False
        End Try

        View = Resolution

    End Function


    Private Sub ImageControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        CenterLocate()
    End Sub
    Private Sub CenterLocate()

        ' Negative offsets are clamped below, so a picture larger than the panel is pinned to the
        ' top-left corner instead of being centered off-screen.
        PictureBox1.Left = (Panel1.Width - PictureBox1.Width) / 2
        PictureBox1.Top = (Panel1.Height - PictureBox1.Height) / 2

        If PictureBox1.Left < 0 Then PictureBox1.Left = 0
        If PictureBox1.Top < 0 Then PictureBox1.Top = 0

    End Sub

    Private Sub tsbZoomPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomPlus.Click
        Zoom("Plus")
    End Sub

    Private Sub tsbZoomMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomMinus.Click
        Zoom("Minus")
    End Sub

    ''' <summary>
    ''' Any Scale other than "Plus" or "Minus" leaves Pc at 0, which fails both range checks, so
    ''' nothing changes.
    ''' </summary>
    Private Sub Zoom(ByVal Scale As String)

        Dim Pc As Single
        Dim Wi As Integer
        Dim He As Integer


        Select Case Scale
            Case "Plus"
                Pc = 2
            Case "Minus"
                Pc = 0.5
        End Select

        Wi = PictureBox1.Width
        He = PictureBox1.Height


        ' The zoom is allowed when either dimension stays strictly between 64 and 4096; for
        ' example, 3000x1000 doubled gives 6000x2000, which is accepted because the height of 2000
        ' is still in range.
        If ((Wi * Pc < 4096 And Wi * Pc > 64) Or (He * Pc < 4096 And He * Pc > 64)) Then
            PictureBox1.Width = Wi * Pc
            PictureBox1.Height = He * Pc

            CenterLocate()
        End If

    End Sub

    ''' <summary>
    ''' Restores the image's native pixel size and reads the img field set by View.
    ''' </summary>
    Private Sub tsbOneToOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOneToOne.Click

        PictureBox1.Width = img.Width
        PictureBox1.Height = img.Height

        CenterLocate()

    End Sub

    Private Sub tsbFitToPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFitToPage.Click

        FitToPage()
        CenterLocate()

    End Sub
    ''' <summary>
    ''' Pictures wider than the panel in proportion fill its width and all others fill its height,
    ''' keeping the aspect ratio. For example, 1600x1200 in a 637x484 panel becomes 637x477.
    ''' </summary>
    Private Sub FitToPage()
        'W / H > panel W / H
        If img.Width / img.Height > Panel1.Width / Panel1.Height Then
            Dim RAW As Double = img.Width / img.Height
            PictureBox1.Width = Panel1.Width
            PictureBox1.Height = PictureBox1.Width / RAW
            'W / H <= panel W / H
        Else
            Dim RAH As Double = img.Height / img.Width
            PictureBox1.Height = Panel1.Height
            PictureBox1.Width = PictureBox1.Height / RAH
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
        End If
    End Sub

#Region "Plug-in"


    ''' <summary>
    ''' These identity strings are exposed to the host through the plugin interface.
    ''' </summary>
    Public ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            Return "Image viewer plugin"
        End Get
    End Property

    Public ReadOnly Property Vendor() As String Implements Plugins.IPlugin.Vendor
        Get
            Return "SeltaZo. DevIL.NET Copyright (c) 2005, Paul Sample"
        End Get
    End Property

    Public ReadOnly Property Version() As String Implements Plugins.IPlugin.Version
        Get
            Return "1.2"
        End Get
    End Property

#End Region

End Class
