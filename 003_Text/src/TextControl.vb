' Plugin that displays a file's entire text in a text box filling its host, and supplies no
' thumbnail for any file.
Imports System.IO
Imports System.Drawing

Public Class TextControl
    Implements Plugins.IPlugin

    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View
        Dock = DockStyle.Fill
        ' Opened read-only with FileShare.Read, so other readers can still open the file while it
        ' is being loaded.
        Dim file As New FileStream(FilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim reader As New StreamReader(file)
        Dim text As String = reader.ReadToEnd()
        TextBox1.MaxLength = text.Length
        TextBox1.Text = text
        ' The reader is closed before the stream it wraps.
        reader.Close()
        file.Close()
        Return ""
    End Function

    Public ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            Return "Text viewer plugin"
        End Get
    End Property

    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As Image Implements Plugins.IPlugin.Thumb
        ' Width and Height are ignored; every file gets Nothing.
        Return Nothing
    End Function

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

End Class
