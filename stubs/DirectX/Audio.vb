' Stand-in for Microsoft.DirectX.AudioVideoPlayback.Audio of Managed DirectX, which needs Windows
' and a sound device. It makes no sound: it reads the length of the file, runs the position
' with the clock while playing and raises Ending, on the thread that made it, at the end.
Imports System.IO

Namespace Microsoft.DirectX.AudioVideoPlayback

    Public Class Audio
        Implements IDisposable

        Public Event Starting As EventHandler
        Public Event Pausing As EventHandler
        Public Event Stopping As EventHandler
        Public Event Ending As EventHandler

        ' Bit rates in kbit/s by bit-rate index 1 to 14: MPEG-1 layers I, II and III, then
        ' MPEG-2 and 2.5 layer I, then their layers II and III.
        Private Shared ReadOnly BitRates As Integer(,) = {
            {32, 64, 96, 128, 160, 192, 224, 256, 288, 320, 352, 384, 416, 448},
            {32, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320, 384},
            {32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320},
            {32, 48, 56, 64, 80, 96, 112, 128, 144, 160, 176, 192, 224, 256},
            {8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160}}

        Private ReadOnly _Duration As Double
        ' The position when the clock last started, or where it stands while it is stopped.
        Private Offset As Double
        Private ReadOnly Clock As New Stopwatch
        Private WithEvents EndTimer As New Windows.Forms.Timer

        Public Sub New(ByVal fileName As String, ByVal autoRun As Boolean)
            _Duration = ReadDuration(fileName)
            If autoRun Then Play()
        End Sub

        ''' <summary>
        ''' The length in seconds.
        ''' </summary>
        Public ReadOnly Property Duration() As Double
            Get
                Return _Duration
            End Get
        End Property

        ''' <summary>
        ''' The position in seconds, from 0 to Duration.
        ''' </summary>
        Public Property CurrentPosition() As Double
            Get
                Return Math.Min(Offset + Clock.Elapsed.TotalSeconds, _Duration)
            End Get
            Set(ByVal Value As Double)
                Offset = Math.Max(0, Math.Min(Value, _Duration))
                If Clock.IsRunning Then
                    Clock.Restart()
                    WaitForEnd()
                End If
            End Set
        End Property

        Public Sub Play()
            ' Played to the end, it starts again from the beginning.
            If Offset >= _Duration Then Offset = 0
            Clock.Start()
            WaitForEnd()
            RaiseEvent Starting(Me, EventArgs.Empty)
        End Sub

        Public Sub Pause()
            Halt(CurrentPosition)
            RaiseEvent Pausing(Me, EventArgs.Empty)
        End Sub

        Public Sub [Stop]()
            Halt(0)
            RaiseEvent Stopping(Me, EventArgs.Empty)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Clock.Stop()
            EndTimer.Dispose()
        End Sub

        Private Sub Halt(ByVal Position As Double)
            Offset = Position
            Clock.Reset()
            EndTimer.Stop()
        End Sub

        Private Sub WaitForEnd()
            EndTimer.Stop()
            EndTimer.Interval = Math.Max(1, CInt(Math.Ceiling((_Duration - CurrentPosition) * 1000)))
            EndTimer.Start()
        End Sub

        Private Sub EndTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles EndTimer.Tick
            Halt(_Duration)
            RaiseEvent Ending(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' A RIFF WAVE file's data size over its bytes per second, or an MPEG audio file's length
        ''' without its ID3 tags over the bit rate of its first frame.
        ''' </summary>
        Private Shared Function ReadDuration(ByVal fileName As String) As Double
            Dim Data() As Byte = File.ReadAllBytes(fileName)
            If Data.Length >= 12 AndAlso Ascii(Data, 0, 4) = "RIFF" AndAlso Ascii(Data, 8, 4) = "WAVE" Then
                Dim Pos As Integer = 12
                Dim ByteRate As Integer = 0
                Do While Pos + 8 <= Data.Length
                    Dim Size As Integer = BitConverter.ToInt32(Data, Pos + 4)
                    Select Case Ascii(Data, Pos, 4)
                        Case "fmt "
                            ByteRate = BitConverter.ToInt32(Data, Pos + 16)
                        Case "data"
                            If ByteRate > 0 Then Return Math.Min(Size, Data.Length - Pos - 8) / ByteRate
                    End Select
                    Pos += 8 + Size + (Size And 1)
                Loop
                Throw New InvalidDataException(fileName & " has no fmt and data chunks.")
            End If
            Dim First As Integer = 0
            Dim Last As Integer = Data.Length
            If Data.Length >= 10 AndAlso Ascii(Data, 0, 3) = "ID3" Then
                ' ID3v2: a 10-byte header and a size of four 7-bit bytes.
                First = 10 + (CInt(Data(6)) << 21 Or CInt(Data(7)) << 14 Or CInt(Data(8)) << 7 Or Data(9))
            End If
            If Data.Length >= 128 AndAlso Ascii(Data, Data.Length - 128, 3) = "TAG" Then Last -= 128
            For I As Integer = First To Math.Min(Last, First + 65536) - 4
                Dim BitRate As Integer = FrameBitRate(Data, I)
                If BitRate > 0 Then Return (Last - First) * 8.0 / (BitRate * 1000.0)
            Next
            Throw New InvalidDataException(fileName & " is neither WAVE nor MPEG audio.")
        End Function

        ''' <summary>
        ''' The bit rate in kbit/s of the MPEG audio frame header at I, or 0 where none starts.
        ''' </summary>
        Private Shared Function FrameBitRate(ByVal Data() As Byte, ByVal I As Integer) As Integer
            If Data(I) <> &HFF OrElse (Data(I + 1) And &HE0) <> &HE0 Then Return 0
            Dim Version As Integer = (Data(I + 1) >> 3) And 3 ' 3 MPEG-1, 2 MPEG-2, 0 MPEG-2.5
            Dim Layer As Integer = (Data(I + 1) >> 1) And 3 ' 3 layer I, 2 layer II, 1 layer III
            Dim Index As Integer = Data(I + 2) >> 4
            Dim Rate As Integer = (Data(I + 2) >> 2) And 3
            If Version = 1 OrElse Layer = 0 OrElse Index = 0 OrElse Index = 15 OrElse Rate = 3 Then Return 0
            If Version = 3 Then Return BitRates(3 - Layer, Index - 1)
            Return BitRates(If(Layer = 3, 3, 4), Index - 1)
        End Function

        Private Shared Function Ascii(ByVal Data() As Byte, ByVal Start As Integer, ByVal Length As Integer) As String
            Return Text.Encoding.ASCII.GetString(Data, Start, Length)
        End Function
    End Class

End Namespace
