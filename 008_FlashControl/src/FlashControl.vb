' Shows Flash content by building a Flash ActiveX control inside this user control when View is
' called. A .swf file is loaded directly as the movie, while a .flv file is played through a
' player movie from the Plugins folder, with the video path passed in as a Flash variable. The
' control is disposed together with the plugin.
Option Explicit On
Imports System.IO
Partial Public Class FlashControl
    Implements Plugins.IPlugin

    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View
        Me.Dock = Windows.Forms.DockStyle.Fill
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash
        ' Movie and variables are set only after EndInit and Controls.Add, so the ActiveX host
        ' exists before it is given content.
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'AxShockwaveFlash1
        Me.AxShockwaveFlash1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(0, 0)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.Controls.Add(Me.AxShockwaveFlash1)
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        AxShockwaveFlash1.Width = Me.Width
        AxShockwaveFlash1.Height = Me.Height
        ' Lower-casing lets ".SWF" match too; any other extension, or none, sets no movie and
        ' leaves the control blank.
        Select Case Path.GetExtension(FilePath).ToLower
            Case ".swf"
                AxShockwaveFlash1.Movie = FilePath
            Case ".flv"
                AxShockwaveFlash1.Movie = Application.StartupPath + "\Plugins\flvplayer.swf"
                AxShockwaveFlash1.SetVariable("file", FilePath)
                AxShockwaveFlash1.SetVariable("overstretch", "none")
                AxShockwaveFlash1.SetVariable("autostart", "true")
        End Select
        ' View always returns an empty string.
        Return ""
    End Function
    Public ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            'return name of plugin
            Return "Macromedia Flash viewer plugin"
        End Get
    End Property

    Public ReadOnly Property Vendor() As String Implements Plugins.IPlugin.Vendor
        Get
            'return name of Software Company
            Return "Example Software"
        End Get
    End Property

    Public ReadOnly Property Version() As String Implements Plugins.IPlugin.Version
        Get
            'return plugin version
            Return "1.2"
        End Get
    End Property

    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As System.Drawing.Image Implements Plugins.IPlugin.Thumb
        ' No thumbnail is produced, so callers always get Nothing.
        Return Nothing
    End Function

    Private Sub FlashControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The control exists only after View has run, so it may still be Nothing here.
        If Me.AxShockwaveFlash1 IsNot Nothing Then
            Me.AxShockwaveFlash1.Dispose()
        End If
    End Sub
End Class
