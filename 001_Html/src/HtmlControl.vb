' Acts as a plugin that shows an HTML file two ways. View docks the control to fill its parent,
' points the embedded WebBrowser at the file path, and reads the same file as text into the
' CodeControl for coloured source display. View returns an empty string, and Thumb offers no
' thumbnail because it returns Nothing.
Imports System.IO

Public Class HtmlControl
    Implements Plugins.IPlugin

    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View

        Me.Dock = DockStyle.Fill

        WebBrowser1.Navigate(FilePath)

        Dim fs As New System.IO.FileStream(FilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(fs)

        ' Assigning Text runs CodeControl's colouring pass on the file contents.
        CodeControl1.Text = sr.ReadToEnd()

        sr.Close()
        fs.Close()

        Return ""

    End Function

    ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            Return "HTML viewer plugin"
        End Get
    End Property

    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As System.Drawing.Image Implements Plugins.IPlugin.Thumb
        Return Nothing
    End Function

    ReadOnly Property Vendor() As String Implements Plugins.IPlugin.Vendor
        Get
            Return "SeltaZo"
        End Get
    End Property

    ReadOnly Property Version() As String Implements Plugins.IPlugin.Version
        Get
            Return "1.0"
        End Get
    End Property
End Class
