' Stand-in for DevIL.NET, the managed wrapper of the DevIL image library, which is not served.
' Only the member the Images plug-in calls; the work is done by DevIL itself (libIL.so.1).
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices

Namespace DevIL

    Public NotInheritable Class DevIL
        Private Const IL_BGRA As Integer = &H80E1
        Private Const IL_UNSIGNED_BYTE As Integer = &H1401
        Private Const IL_ORIGIN_SET As Integer = &H600
        Private Const IL_ORIGIN_UPPER_LEFT As Integer = &H602
        Private Const IL_IMAGE_WIDTH As Integer = &HDE4
        Private Const IL_IMAGE_HEIGHT As Integer = &HDE5

        Private Declare Sub ilInit Lib "libIL.so.1" ()
        Private Declare Function ilEnable Lib "libIL.so.1" (ByVal Mode As Integer) As Byte
        Private Declare Function ilOriginFunc Lib "libIL.so.1" (ByVal Mode As Integer) As Byte
        Private Declare Function ilGenImage Lib "libIL.so.1" () As Integer
        Private Declare Sub ilBindImage Lib "libIL.so.1" (ByVal Image As Integer)
        Private Declare Sub ilDeleteImage Lib "libIL.so.1" (ByVal Image As Integer)
        Private Declare Ansi Function ilLoadImage Lib "libIL.so.1" (ByVal FileName As String) As Byte
        Private Declare Function ilGetInteger Lib "libIL.so.1" (ByVal Mode As Integer) As Integer
        Private Declare Function ilCopyPixels Lib "libIL.so.1" (ByVal XOff As Integer, ByVal YOff As Integer, ByVal ZOff As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Depth As Integer, ByVal Format As Integer, ByVal Type As Integer, ByVal Data As IntPtr) As Integer

        Private Shared Initialized As Boolean
        Private Shared ReadOnly Lock As New Object

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Loads any file DevIL reads into a 32-bit Bitmap, top row first; throws if DevIL can't
        ''' read it.
        ''' </summary>
        Public Shared Function LoadBitmap(ByVal FileName As String) As Bitmap
            SyncLock Lock
                If Not Initialized Then
                    ilInit()
                    ' Images are turned so that their first row is the top one.
                    ilEnable(IL_ORIGIN_SET)
                    ilOriginFunc(IL_ORIGIN_UPPER_LEFT)
                    Initialized = True
                End If
                Dim Image As Integer = ilGenImage()
                ilBindImage(Image)
                Try
                    If ilLoadImage(FileName) = 0 Then
                        Throw New IOException("DevIL could not load " & FileName)
                    End If
                    Dim Width As Integer = ilGetInteger(IL_IMAGE_WIDTH)
                    Dim Height As Integer = ilGetInteger(IL_IMAGE_HEIGHT)
                    Dim Result As New Bitmap(Width, Height, PixelFormat.Format32bppArgb)
                    Dim Bits As BitmapData = Result.LockBits(New Rectangle(0, 0, Width, Height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                    ' A 32-bit bitmap's rows are Width * 4 bytes, as DevIL copies them, in BGRA order.
                    ilCopyPixels(0, 0, 0, Width, Height, 1, IL_BGRA, IL_UNSIGNED_BYTE, Bits.Scan0)
                    Result.UnlockBits(Bits)
                    Return Result
                Finally
                    ilDeleteImage(Image)
                End Try
            End SyncLock
        End Function
    End Class

End Namespace
