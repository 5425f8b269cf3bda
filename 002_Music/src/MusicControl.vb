' Plays an audio file through DirectX AudioVideoPlayback inside a plugin user control, alongside a
' tag view of the same file. View loads the file and sizes the track bar to the track length in
' seconds. The Play, Pause and Stop buttons drive the player, and the player's own events keep the
' display in step: Starting runs a timer, while Pausing, Stopping and Ending halt it. Each of
' these events refreshes the track bar and the time label. Dragging the track bar seeks, and
' disposal stops and frees the player.
Imports System.Windows.Forms
Imports System.Drawing

Imports Microsoft.DirectX
Imports Microsoft.DirectX.AudioVideoPlayback

Public Class MusicControl
    Implements Plugins.IPlugin

    Private WithEvents AudioPlayer As Audio

    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View
        Me.Dock = DockStyle.Fill
        Mp3TagControl1.View(FilePath)
        Try
            ' False opens the file without starting playback.
            AudioPlayer = New Audio(FilePath, False)
            ' CurrentPosition and Duration are in seconds, so the bar runs from zero to the track
            ' length in whole seconds.
            TrackBar1.Maximum = AudioPlayer.Duration
            Return ""
        Catch
            ' If the file can't be opened, the player stays Nothing and disabling the toolbar
            ' keeps the buttons from using it. In that case the function ends without a Return and
            ' gives back Nothing.
            ToolStrip1.Enabled = False
        End Try
    End Function

    Private Sub tsbPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPlay.Click
        AudioPlayer.Play()
    End Sub

    Private Sub tsbStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStop.Click
        AudioPlayer.Stop()
    End Sub

    Private Sub AudioPlayer_Ending(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioPlayer.Ending
        Timer1.Stop()
        tslTime.Text = getTime()
        TrackBar1.Value = AudioPlayer.CurrentPosition
    End Sub

    Private Sub AudioPlayer_Pausing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioPlayer.Pausing
        Timer1.Stop()
        tslTime.Text = getTime()
        TrackBar1.Value = AudioPlayer.CurrentPosition
    End Sub

    Private Sub AudioPlayer_Starting(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioPlayer.Starting
        Timer1.Start()
        tslTime.Text = getTime()
        TrackBar1.Value = AudioPlayer.CurrentPosition
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' This runs only while the timer is running, between Starting and a Pausing, Stopping or
        ' Ending event.
        TrackBar1.Value = AudioPlayer.CurrentPosition
        tslTime.Text = getTime()
    End Sub

    Private Sub AudioPlayer_Stopping(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioPlayer.Stopping
        Timer1.Stop()
        tslTime.Text = getTime()
        TrackBar1.Value = AudioPlayer.CurrentPosition
    End Sub

    Private Function getTime()
        ' Both times are offset from today's midnight only so that ToLongTimeString can format
        ' them. For example, 125.4 seconds shows as 0:02:05 or 00:02:05, depending on the culture.
        Dim d1 As New DateTime(Now.Year, Now.Month, Now().Day, 0, 0, 0)
        d1 = d1.AddSeconds(AudioPlayer.CurrentPosition)
        Dim d2 As New DateTime(Now.Year, Now.Month, Now().Day, 0, 0, 0)
        d2 = d2.AddSeconds(AudioPlayer.Duration)
        Return d1.ToLongTimeString & " / " & d2.ToLongTimeString
    End Function
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' The player is still Nothing if View failed or has not run yet.
        If AudioPlayer IsNot Nothing Then
            AudioPlayer.CurrentPosition = TrackBar1.Value
        End If
    End Sub

    Private Sub MusicControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If AudioPlayer IsNot Nothing Then
            AudioPlayer.Stop()
            AudioPlayer.Dispose()
        End If
    End Sub

    Private Sub tsbPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPause.Click
        AudioPlayer.Pause()
    End Sub

    Public ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            Return "Music player plugin"
        End Get
    End Property

    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As System.Drawing.Image Implements Plugins.IPlugin.Thumb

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
