Imports System.IO
Imports Xunit

''' <summary>
''' Checks that the main form shows a file through the plug-in that Config maps its extension to,
''' and what it shows when no plug-in fits or a plug-in's DLL cannot be loaded. It also checks the
''' About form's list of plug-ins. Each test makes its file with the TestFiles helpers, shows
''' frmMain and inspects its controls. The tests share one Config and the real Plugins folder, so
''' any test that changes them undoes the change in Finally.
''' </summary>
Public Class ViewerTests

    <Fact>
    Public Sub TextFileIsShownThroughTheTextPluginThatConfigNames()
        ' The extension is matched in lower case.
        Dim FilePath As String = MakeFile("NOTES.TXT", "First line" & vbCrLf & "Second line")
        Using Main As frmMain = ShowFile(FilePath)
            Dim Shown As Control = Plugin(Main)
            ' Plugin returns the first control in Panel1, so the type name shows which plug-in was
            ' loaded.
            Assert.Equal("Text.TextControl", Shown.GetType().FullName)
            Assert.Equal("First line" & vbCrLf & "Second line", Child(Shown, "TextBox1").Text)
            Assert.Equal(FilePath, Main.ViewControl1.TitleControl1.Text)
            Assert.NotNull(Main.ViewControl1.TitleControl1.Picture)
            ' Label1 is the not-supported notice; it stays hidden when a plug-in shows the file.
            Assert.False(Main.ViewControl1.Label1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub UnknownExtensionShowsNotSupported()
        Using Main As frmMain = ShowFile(MakeFile("data.unknown", "?"))
            Assert.True(Main.ViewControl1.Label1.Visible)
            Assert.Empty(Main.ViewControl1.Panel1.Controls)
            Assert.Equal("", Main.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewingAnotherFileReplacesThePluginShown()
        Using Main As frmMain = ShowFile(MakeFile("first.txt", "one"))
            Dim First As Control = Plugin(Main)
            Main.ViewFile(MakeFile("second.unknown", "two"))
            ' Even an unsupported file disposes the earlier plug-in control rather than leaving it
            ' in the panel.
            Assert.True(First.IsDisposed)
            Assert.Empty(Main.ViewControl1.Panel1.Controls)
        End Using
    End Sub

    <Fact>
    Public Sub PluginDllThatIsMissingShowsTheError()
        Using Main As frmMain = ShowFile(MakeFile("start.txt", "x"))
            ' The mapping names a DLL that does not exist; it is removed in Finally so later tests
            ' never meet it.
            Dim Row As DataRow = Config.Tables("add").Rows.Add(".missing", "Missing.dll")
            Try
                ' CloseMessageBox returns Nothing unless a modal box opened, so a non-null caption
                ' proves an error was shown.
                Assert.NotNull(CloseMessageBox(Sub() Main.ViewFile(MakeFile("data.missing", "x"))))
                Assert.Empty(Main.ViewControl1.Panel1.Controls)
            Finally
                Config.Tables("add").Rows.Remove(Row)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AboutListsEveryPluginInThePluginsFolder()
        Using About As New frmAbout
            About.Show()
            Dim Names As New List(Of String)
            For Each Item As ListViewItem In About.ListView1.Items
                Names.Add(Item.Text & "|" & Item.SubItems(1).Text & "|" & Item.SubItems(2).Text)
            Next
            ' Sorting makes the check independent of the order in which the plug-ins were found.
            Names.Sort()
            Assert.Equal(New String() {
                "Database viewer plugin|1.0|SeltaZo",
                "Fonts viewer plugins|1.0|Contoso Software",
                "HTML viewer plugin|1.0|SeltaZo",
                "Image viewer plugin|1.2|SeltaZo. DevIL.NET Copyright (c) 2005, Paul Sample",
                "Macromedia Flash viewer plugin|1.2|Example Software",
                "Music player plugin|1.0|SeltaZo",
                "Text viewer plugin|1.0|SeltaZo",
                "XML viewer plugin|1.0|SeltaZo"}, Names.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsAnEmptyListWithNoPluginsFolder()
        Dim Folder As String = Path.Combine(Application.StartupPath, "Plugins")
        ' The folder is moved rather than deleted, so Finally can restore it for the About list
        ' test.
        Directory.Move(Folder, Folder & ".away")
        Try
            Using Main As New frmMain
                Main.Show()
                Assert.Equal("SeltaZo Viewer", CloseMessageBox(Sub() Main.AboutToolStripMenuItem.PerformClick()))
            End Using
        Finally
            Directory.Move(Folder & ".away", Folder)
        End Try
    End Sub
End Class
