Imports System.Runtime.InteropServices

''' <summary>
''' The icon the system shows for a file.
''' </summary>
NotInheritable Class IconHandler
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Asks the Windows shell where it exists; elsewhere, with no shell32.dll, the framework
    ''' extracts the file's associated icon.
    ''' </summary>
    Public Shared Function GetIcon(ByVal FilePath As String, ByVal Small As Boolean) As Icon
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Dim info As New WinAPI.SHFILEINFO
            Dim flags As Int32 = WinAPI.SHGFI_ICON Or If(Small, WinAPI.SHGFI_SMALLICON, WinAPI.SHGFI_LARGEICON)
            WinAPI.SHGetFileInfo(FilePath, 0, info, Marshal.SizeOf(info), flags)
            Return Icon.FromHandle(info.hIcon)
        End If
        Dim found As Icon = Icon.ExtractAssociatedIcon(FilePath)
        If Small Then Return New Icon(found, SystemInformation.SmallIconSize)
        Return found
    End Function
End Class
