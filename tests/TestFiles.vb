Imports System.IO
Imports Xunit

' The Viewer's forms share one thread and one Config.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Files made for the tests, and the Viewer's main form showing them as File > Open does.
''' </summary>
Module TestFiles
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ViewerTests")).FullName

    Function MakeFile(ByVal Name As String, ByVal Data() As Byte) As String
        Dim FilePath As String = Path.Combine(Folder, Name)
        File.WriteAllBytes(FilePath, Data)
        Return FilePath
    End Function

    Function MakeFile(ByVal Name As String, ByVal Text As String) As String
        Return MakeFile(Name, System.Text.Encoding.UTF8.GetBytes(Text))
    End Function

    ''' <summary>
    ''' The main form, shown, once it has viewed the file. Disposing it leaves Config.xml alone:
    ''' only closing it saves the configuration.
    ''' </summary>
    Function ShowFile(ByVal FilePath As String) As frmMain
        Dim Main As New frmMain
        Main.Show()
        Main.ViewFile(FilePath)
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' The plug-in's control that the main form shows.
    ''' </summary>
    Function Plugin(ByVal Main As frmMain) As Control
        Return Main.ViewControl1.Panel1.Controls(0)
    End Function

    Function Child(ByVal Parent As Control, ByVal Name As String) As Object
        Return Parent.Controls.Find(Name, True)(0)
    End Function

    Function ColourAt(ByVal Box As RichTextBox, ByVal Index As Integer) As Integer
        Box.Select(Index, 1)
        Return Box.SelectionColor.ToArgb()
    End Function

    ''' <summary>
    ''' Five seconds of 128 kbit/s MPEG-1 layer III (80,000 bytes from a frame header on), then
    ''' the ID3v1.1 tag where one is asked for: track 7, genre 17, Rock.
    ''' </summary>
    Function Mp3File(ByVal Name As String, ByVal Tagged As Boolean, Optional ByVal Audio As Boolean = True) As String
        Dim Data As New List(Of Byte)(New Byte(79999) {})
        If Audio Then Data.InsertRange(0, New Byte() {&HFF, &HFB, &H90, &H64})
        If Tagged Then
            For Each Field As String In New String() {"TAG", "Title".PadRight(30, ChrW(0)), "Artist".PadRight(30, ChrW(0)),
                                                       "Album".PadRight(30, ChrW(0)), "2006", "Comment".PadRight(28, ChrW(0))}
                Data.AddRange(System.Text.Encoding.ASCII.GetBytes(Field))
            Next
            Data.AddRange(New Byte() {0, 7, 17})
        End If
        Return MakeFile(Name, Data.ToArray())
    End Function

    ''' <summary>
    ''' A dBASE table of the given version with the fields NAME (8 characters) and AGE (3 digits)
    ''' and three records, the second of them deleted.
    ''' </summary>
    Function DbaseFile(ByVal Name As String, ByVal Version As Byte) As String
        Dim Data As New MemoryStream
        Dim Writer As New BinaryWriter(Data)
        Writer.Write(New Byte() {Version, 106, 12, 15})
        Writer.Write(3)
        Writer.Write(CShort(32 + 2 * 32 + 1))
        Writer.Write(CShort(1 + 8 + 3))
        Writer.Write(New Byte(19) {})
        For Each Field As String() In New String()() {New String() {"NAME", "C", "8"}, New String() {"AGE", "N", "3"}}
            Writer.Write(System.Text.Encoding.ASCII.GetBytes(Field(0).PadRight(11, ChrW(0)) & Field(1)))
            Writer.Write(New Byte(3) {})
            Writer.Write(CByte(Field(2)))
            Writer.Write(New Byte(14) {})
        Next
        Writer.Write(CByte(&HD))
        Writer.Write(System.Text.Encoding.ASCII.GetBytes(" Anna     31*Deleted  99 Bert     45"))
        Writer.Write(CByte(&H1A))
        Return MakeFile(Name, Data.ToArray())
    End Function

    ''' <summary>
    ''' Runs the action, closing the message box it opens; returns the box's caption, or Nothing
    ''' where no box opened.
    ''' </summary>
    Function CloseMessageBox(ByVal Action As Action) As String
        Dim Caption As String = Nothing
        Dim Closer As New Timer With {.Interval = 200}
        AddHandler Closer.Tick, Sub()
                                    For Each Box As Form In Application.OpenForms
                                        If Box.Modal Then
                                            Caption = Box.Text
                                            Closer.Stop()
                                            Box.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Action()
        Closer.Dispose()
        Return Caption
    End Function
End Module
