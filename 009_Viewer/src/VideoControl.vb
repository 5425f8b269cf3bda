' Hosts a DirectX video player inside a panel and builds preview thumbnails from AVI files. View
' loads a file into the shared VideoPlayer field, sizes and centres the inner panel, and sets the
' track bar range in seconds; the toolbar buttons then drive playback. Player events start or stop
' Timer1, and each of those handlers, like each timer tick, copies the current position to the
' track bar and the time label, while scrolling the track bar seeks the player. The buttons and
' track bar all use VideoPlayer, so View has to have loaded a file first.
Imports System.Windows.Forms
Imports Microsoft.DirectX.AudioVideoPlayback
Imports AviFile

Public Class VideoControl
    Private WithEvents VideoPlayer As Video

    ''' <summary>
    ''' Tiles four frames, taken at 0, 25, 50 and 75 percent of the stream, into a 2x2 grid on a
    ''' black background. For example, 200 frames gives frames 0, 50, 100 and 150.
    ''' </summary>
    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As Image
        ' With this in place, a step that raises an error is skipped and the method carries on
        ' with the next line.
        On Error Resume Next
        Dim am As New AviManager(FilePath, True)
        Dim s As VideoStream = am.GetVideoStream()
        s.GetFrameOpen()
        ' Int truncates, so for Width 101 each tile is 50 pixels wide and the last column stays
        ' black.
        Dim w As Integer = Int(Width / 2)
        Dim h As Integer = Int(Height / 2)
        Dim Bmp1 As New Bitmap(s.GetBitmap(0), w, h)
        Dim Bmp2 As New Bitmap(s.GetBitmap(Int(s.CountFrames * 0.25)), w, h)
        Dim Bmp3 As New Bitmap(s.GetBitmap(Int(s.CountFrames * 0.5)), w, h)
        Dim Bmp4 As New Bitmap(s.GetBitmap(Int(s.CountFrames * 0.75)), w, h)
        Dim ThumbNail As New Bitmap(Width, Height)
        Dim g As Graphics = Graphics.FromImage(ThumbNail)
        Dim b As SolidBrush = New SolidBrush(Color.Black)
        g.FillRectangle(b, 0, 0, Width, Height)
        g.DrawImage(Bmp1, 0, 0)
        g.DrawImage(Bmp2, w, 0)
        g.DrawImage(Bmp3, 0, h)
        g.DrawImage(Bmp4, w, h)
        g.Dispose()
        b.Dispose()
        Bmp1.Dispose()
        Bmp2.Dispose()
        Bmp3.Dispose()
        Bmp4.Dispose()
        s.GetFrameClose()
        am.Close()
        s = Nothing
        am = Nothing
        Return ThumbNail
    End Function

    Public Function View(ByVal FilePath As String) As String
        Try
            ' The new player is built before the old one is disposed, so if the constructor
            ' throws, the field still holds the previous player.
            Dim OldPlayer As Video = VideoPlayer
            VideoPlayer = New Video(FilePath, False)
            If OldPlayer IsNot Nothing Then OldPlayer.Dispose()
            VideoPlayer.Owner = Me.Panel2
            Me.Panel2.Size = VideoPlayer.DefaultSize
            CenterLocate()
            ' Positions are written to the track bar as whole seconds by CInt, so its maximum is
            ' the duration in the same unit.
            Me.TrackBar1.Maximum = CInt(VideoPlayer.Duration)
            Me.ToolStrip1.Enabled = True
            Me.TrackBar1.Enabled = True
            Return VideoPlayer.DefaultSize.Width.ToString + "x" + VideoPlayer.DefaultSize.Height.ToString
        Catch ex As Exception
            Me.ToolStrip1.Enabled = False
        End Try
        Return Nothing
    End Function

    Private Sub tsbPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPlay.Click
        Me.VideoPlayer.Play()
        Me.tslTime.Text = Me.getTime()
    End Sub

    Private Sub tsbStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStop.Click
        Me.VideoPlayer.Stop()
    End Sub

    Private Sub CenterLocate()
        ' Centres Panel2 within Panel1; the clamps below keep a video larger than Panel1 anchored
        ' at the top-left corner.
        Me.Panel2.Left = CInt((Me.Panel1.Width - Me.Panel2.Width) / 2)
        Me.Panel2.Top = CInt((Me.Panel1.Height - Me.Panel2.Height) / 2)
        If Me.Panel2.Left < 0 Then Me.Panel2.Left = 0
        If Me.Panel2.Top < 0 Then Me.Panel2.Top = 0
    End Sub

    Private Sub VideoControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If VideoPlayer IsNot Nothing Then VideoPlayer.Dispose()
    End Sub

    Private Sub VideoControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.CenterLocate()
    End Sub

    Private Sub VideoPlayer_Ending(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoPlayer.Ending
        Me.Timer1.Stop()
        Me.tslTime.Text = Me.getTime()
        Me.TrackBar1.Value = CInt(Me.VideoPlayer.CurrentPosition)
    End Sub

    Private Sub VideoPlayer_Pausing(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoPlayer.Pausing
        Me.Timer1.Stop()
        Me.tslTime.Text = Me.getTime()
        Me.TrackBar1.Value = CInt(Me.VideoPlayer.CurrentPosition)
    End Sub

    Private Sub VideoPlayer_Starting(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoPlayer.Starting
        Me.Timer1.Start()
        Me.tslTime.Text = Me.getTime()
        Me.TrackBar1.Value = CInt(Me.VideoPlayer.CurrentPosition)
    End Sub

    ''' <summary>
    ''' Runs only between a Starting event and the next Pausing, Stopping or Ending event, which
    ''' start and stop the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.TrackBar1.Value = CInt(Me.VideoPlayer.CurrentPosition)
        Me.tslTime.Text = Me.getTime()
    End Sub

    Private Sub VideoPlayer_Stopping(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoPlayer.Stopping
        Me.Timer1.Stop()
        Me.tslTime.Text = Me.getTime()
        Me.TrackBar1.Value = CInt(Me.VideoPlayer.CurrentPosition)
    End Sub

    Private Function getTime()
        ' Adds the seconds to midnight of today so ToLongTimeString formats them as a clock time
        ' in the current culture, e.g. 90 seconds shows as 1:30 past midnight.
        Dim CP As New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 0)
        CP = CP.AddSeconds(Me.VideoPlayer.CurrentPosition)
        Dim D As New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 0)
        D = D.AddSeconds(Me.VideoPlayer.Duration)
        Return CP.ToLongTimeString + " / " + D.ToLongTimeString
    End Function

    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Seeks the player to the slider value, in seconds.
        Me.VideoPlayer.CurrentPosition = Me.TrackBar1.Value
    End Sub

    Private Sub tsbPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPause.Click
        Me.VideoPlayer.Pause()
    End Sub
End Class
