' Keeps settings in a shared DataSet that is read from and written to Config.xml in the startup
' folder, and looks up a plugin file by extension in its "add" table. LoadConfig must run first,
' because the table exists only after the XML has been read. WinAPI groups native shell, GDI and
' window declarations.
Imports System.Runtime.InteropServices

Module modMain
    Public Config As New DataSet
    Public Sub LoadConfig()
        Config.ReadXml(Application.StartupPath + "\Config.xml")
    End Sub
    Public Sub SaveConfig()
        Config.WriteXml(Application.StartupPath + "\Config.xml")
    End Sub
    ''' <summary>
    ''' The first row whose "key" equals Ext wins, and no match or an empty table returns Nothing.
    ''' </summary>
    Public Function PluginFromExt(ByVal Ext As String) As String
        For I As Integer = 0 To Config.Tables("add").Rows.Count - 1
            With Config.Tables("add")
                If .Rows(I).Item("key") = Ext Then
                    Return .Rows(I).Item("file")
                End If
            End With
        Next
    End Function
End Module
NotInheritable Class WinAPI

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Structure SHFILEINFO
        Dim hIcon As IntPtr
        Dim iIcon As Int32
        Dim dwAttributes As Int32
        ''' <summary>
        ''' Fixed-length inline buffers keep the marshaled struct layout matching the native one.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Dim szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Dim szTypeName As String
    End Structure
    ''' <summary>
    ''' SHGFI_LARGEICON is zero, so SHGFI_ICON alone yields the large icon; Or in SHGFI_SMALLICON
    ''' for the small one.
    ''' </summary>
    Public Const SHGFI_ICON As Int32 = &H100
    Public Const SHGFI_SMALLICON As Int32 = &H1
    Public Const SHGFI_LARGEICON As Int32 = &H0

    Public Declare Auto Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String,
    ByVal dwFileAttributes As Int32,
    ByRef psfi As SHFILEINFO,
    ByVal cbFileInfo As Int32,
    ByVal uFlags As Int32) As IntPtr

    Public Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Int32, ByVal nYDest As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal hdcSrc As IntPtr, ByVal nXSrc As Int32, ByVal nYSrc As Int32, ByVal dwRop As Int32) As Int32

    Public Declare Auto Function FindWindowExW Lib "User32.dll" Alias "FindWindowExW" (ByVal hwndParent As IntPtr, ByVal hwndChildAfter As IntPtr, ByVal strClassName As String, ByVal strWindowName As String) As IntPtr

    ''' <summary>
    ''' The private constructor stops instances, so members are reached through the type.
    ''' </summary>
    Private Sub New()
    End Sub

End Class

Public Enum IconSize
    Large
    Small
End Enum

Public Enum LinearGradientMode
    Horizontal
    Vertical
    ForwardDiagonal
    BackwardDiagonal
    None
End Enum
