Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports Xunit

Public Class CodePluginTests

    <Fact>
    Public Sub HtmlSourceIsColouredOnTheCodeTab()
        Dim Source As String = "<p class=""intro"">Hello</p>"
        Using Main As frmMain = ShowFile(MakeFile("page.html", Source))
            Dim Shown As Control = Plugin(Main)
            ' Index 1 is the code tab, and DoEvents lets the tab change be processed before the
            ' box is read.
            Child(Shown, "TabControl1").SelectedIndex = 1
            Application.DoEvents()
            Dim Code As RichTextBox = Child(Shown, "RichTextBox1")
            ' Only the start is checked, so the box may hold more text after the source.
            Assert.StartsWith(Source, Code.Text)
            ' Each IndexOf gives the first character of a token: the attribute name must be blue
            ' and its quoted value red.
            Assert.Equal(Color.Blue.ToArgb(), ColourAt(Code, Source.IndexOf("class=")))
            Assert.Equal(Color.Red.ToArgb(), ColourAt(Code, Source.IndexOf("""intro""")))
        End Using
    End Sub

    <Fact>
    Public Sub HtmlWithAQuoteLeftOpenIsShownAtOnce()
        Dim Clock As Stopwatch = Stopwatch.StartNew()
        ' The quote after title is never closed; the test only checks that showing the file takes
        ' no more than 5 seconds from the clock's start.
        Using Main As frmMain = ShowFile(MakeFile("open.html", "<p title=""intro>" & New String("x"c, 17) & "</p>"))
            Assert.InRange(Clock.Elapsed.TotalSeconds, 0, 5)
        End Using
    End Sub

    <Fact>
    Public Sub XmlIsShownColoured()
        Dim Source As String = "<catalog name=""books""></catalog>"
        Using Main As frmMain = ShowFile(MakeFile("data.xml", Source))
            Dim Code As RichTextBox = Child(Plugin(Main), "RichTextBox1")
            Assert.StartsWith(Source, Code.Text)
            Assert.Equal(Color.Blue.ToArgb(), ColourAt(Code, Source.IndexOf("name=")))
            Assert.Equal(Color.Red.ToArgb(), ColourAt(Code, Source.IndexOf("""books""")))
        End Using
    End Sub
End Class

Public Class ImagesPluginTests

    Private Shared Function Picture(ByVal Width As Integer, ByVal Height As Integer) As String
        ' Blue, with a red top row, to tell which way up it is shown.
        Dim Image As New Bitmap(Width, Height)
        Using G As Graphics = Graphics.FromImage(Image)
            G.Clear(Color.Blue)
            G.FillRectangle(Brushes.Red, 0, 0, Width, 1)
        End Using
        ' The empty file is created first and then overwritten by Save; the width in the name
        ' keeps pictures of different widths apart.
        Dim FilePath As String = MakeFile("picture" & Width & ".bmp", New Byte() {})
        Image.Save(FilePath, ImageFormat.Bmp)
        Return FilePath
    End Function

    <Fact>
    Public Sub PictureIsShownTheRightWayUpWithItsSize()
        Dim FilePath As String = Picture(800, 600)
        Using Main As frmMain = ShowFile(FilePath)
            ' The status bar gives the size as width, "x", height.
            Assert.Equal("800x600", Main.ToolStripStatusLabel1.Text)
            Dim Shown As PictureBox = Child(Plugin(Main), "PictureBox1")
            ' A red pixel at row 0 and a blue one at row 1 prove the picture is not shown upside
            ' down.
            Assert.Equal(Color.Red.ToArgb(), CType(Shown.Image, Bitmap).GetPixel(0, 0).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), CType(Shown.Image, Bitmap).GetPixel(0, 1).ToArgb())
            ' An 800 by 600 picture fitted into 100 by 100 is scaled by the smaller ratio,
            ' 100/800, giving 100 by 75 and keeping its proportions.
            Assert.Equal(New Size(100, 75), CType(Plugin(Main), Plugins.IPlugin).Thumb(FilePath, 100, 100).Size)
        End Using
    End Sub

    <Fact>
    Public Sub ZoomWorksWithinItsBounds()
        Using Main As frmMain = ShowFile(Picture(100, 50))
            Dim Tools As ToolStrip = Child(Plugin(Main), "ToolStrip1")
            Dim Shown As PictureBox = Child(Plugin(Main), "PictureBox1")
            ' Starting from one to one makes the zoom steps below exact: 100 by 50, then doubled,
            ' then halved.
            Tools.Items("tsbOneToOne").PerformClick()
            Assert.Equal(New Size(100, 50), Shown.Size)
            Tools.Items("tsbZoomPlus").PerformClick()
            Assert.Equal(New Size(200, 100), Shown.Size)
            Tools.Items("tsbZoomMinus").PerformClick()
            Assert.Equal(New Size(100, 50), Shown.Size)
            ' Neither side would stay above 64 pixels.
            Tools.Items("tsbZoomMinus").PerformClick()
            ' Halving again would give 50 by 25, so the size stays where it was.
            Assert.Equal(New Size(100, 50), Shown.Size)
            Tools.Items("tsbFitToPage").PerformClick()
            ' Fit to page matches the picture's width to the panel that holds it.
            Assert.Equal(Child(Plugin(Main), "Panel1").Width, Shown.Width)
        End Using
    End Sub

    <Fact>
    Public Sub FileThatIsNoPictureDisablesTheToolbar()
        ' The extension says picture but the bytes do not, so the tools are disabled and View
        ' returns no status text.
        Using Main As frmMain = ShowFile(MakeFile("text.png", "not a picture"))
            Assert.False(CType(Child(Plugin(Main), "ToolStrip1"), ToolStrip).Enabled)
            Assert.Null(Main.ToolStripStatusLabel1.Text)
        End Using
    End Sub
End Class

Public Class MusicPluginTests

    <Fact>
    Public Sub Mp3ShowsItsTagAndLength()
        Using Main As frmMain = ShowFile(Mp3File("song.mp3", True))
            Dim Shown As Control = Plugin(Main)
            Assert.Equal("7", Child(Shown, "txtTrack").Text)
            Assert.Equal("Title", Child(Shown, "txtTitle").Text)
            Assert.Equal("Artist", Child(Shown, "txtArtist").Text)
            Assert.Equal("Album", Child(Shown, "txtAlbum").Text)
            Assert.Equal("2006", Child(Shown, "txtYear").Text)
            Assert.Equal("Comment", Child(Shown, "txtComment").Text)
            Assert.Equal("Rock", Child(Shown, "cmbGenre").Text)
            ' The track bar's maximum matches the 5-second length that the time label below also
            ' expects.
            Assert.Equal(5, Child(Shown, "TrackBar1").Maximum)
            Assert.True(CType(Child(Shown, "ToolStrip1"), ToolStrip).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PlayPauseAndStopMoveTheTime()
        Using Main As frmMain = ShowFile(Mp3File("play.mp3", False))
            Dim Tools As ToolStrip = Child(Plugin(Main), "ToolStrip1")
            Dim Length As String = " / " & Today.AddSeconds(5).ToLongTimeString()
            Tools.Items("tsbPlay").PerformClick()
            ' After about 1.3 seconds of play, pausing shows the time as the whole second 1, and
            ' stopping returns it to 0.
            Threading.Thread.Sleep(1300)
            Tools.Items("tsbPause").PerformClick()
            Assert.Equal(Today.AddSeconds(1).ToLongTimeString() & Length, Tools.Items("tslTime").Text)
            Tools.Items("tsbStop").PerformClick()
            Assert.Equal(Today.ToLongTimeString() & Length, Tools.Items("tslTime").Text)
        End Using
    End Sub

    <Fact>
    Public Sub FileWithoutTagLeavesTheFieldsEmpty()
        Using Main As frmMain = ShowFile(Mp3File("untagged.mp3", False))
            Assert.Equal("", Child(Plugin(Main), "txtTitle").Text)
            ' An index of -1 means no genre is selected.
            Assert.Equal(-1, Child(Plugin(Main), "cmbGenre").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub FileThatIsNoAudioShowsItsTagWithTheToolbarDisabled()
        ' The tag is still read from a file whose audio cannot be played, while the toolbar stays
        ' disabled.
        Using Main As frmMain = ShowFile(Mp3File("text.mp3", True, Audio:=False))
            Assert.Equal("Title", Child(Plugin(Main), "txtTitle").Text)
            Assert.False(CType(Child(Plugin(Main), "ToolStrip1"), ToolStrip).Enabled)
        End Using
    End Sub
End Class

Public Class FlashPluginTests

    <Fact>
    Public Sub SwfIsTheMovie()
        Dim FilePath As String = MakeFile("movie.swf", "FWS")
        Using Main As frmMain = ShowFile(FilePath)
            Assert.Equal(FilePath, Child(Plugin(Main), "AxShockwaveFlash1").Movie)
        End Using
    End Sub

    <Fact>
    Public Sub FlvIsPlayedThroughThePlayerMovieInPlugins()
        Using Main As frmMain = ShowFile(MakeFile("clip.flv", "FLV"))
            Dim Movie As String = Child(Plugin(Main), "AxShockwaveFlash1").Movie
            ' An FLV file is not loaded itself; the player movie in the Plugins folder beside the
            ' program plays it, and the file must exist there.
            Assert.Equal(Application.StartupPath & "\Plugins\flvplayer.swf", Movie)
            Assert.True(File.Exists(Movie))
        End Using
    End Sub
End Class

Public Class DatabasePluginTests

    <Fact>
    Public Sub AccessFileListsItsTablesAndShowsTheOneClicked()
        ' The database is found by going up from the program's folder into tests/data.
        Dim FilePath As String = Path.Combine(Application.StartupPath, "..", "tests", "data", "DateTestDatabase.mdb")
        Using Main As frmMain = ShowFile(FilePath)
            Assert.Equal("Microsoft Access", Main.ToolStripStatusLabel1.Text)
            Dim Tables As ListBox = Child(Plugin(Main), "ListBox1")
            Assert.Equal(New Object() {"DateTest"}, Tables.Items.Cast(Of Object)().ToArray())
            Tables.SelectedIndex = 0
            ' ListBox has no public way to raise Click and setting SelectedIndex does not raise
            ' it, so the protected OnClick is called through reflection.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Tables, New Object() {EventArgs.Empty})
            Dim Grid As DataGrid = Child(Plugin(Main), "DataGrid1")
            Assert.Equal("Data for DateTest", Grid.CaptionText)
            Dim Rows As DataTable = Grid.DataSource
            Assert.Equal(6, Rows.Rows.Count)
            ' The sixth row holds a line break inside a quoted field, which must survive as part
            ' of the value.
            Assert.Equal("New line" & vbCrLf & "in field", Rows.Rows(5)("LongTextCol"))
        End Using
    End Sub

    <Fact>
    Public Sub DbaseFileShowsItsRecordsButNotTheDeleted()
        Using Main As frmMain = ShowFile(DbaseFile("people.dbf", 3))
            Assert.Equal("FoxBase+ / dBASE III PLUS w/o MEMO", Main.ToolStripStatusLabel1.Text)
            Dim Rows As DataTable = CType(Child(Plugin(Main), "DataGrid1"), DataGrid).DataSource
            Assert.Equal(New String() {"NAME", "AGE"}, Rows.Columns.Cast(Of DataColumn)().Select(Function(C) C.ColumnName).ToArray())
            ' Deleted records are skipped, so only two rows remain; their values, all text, are
            ' listed row by row.
            Assert.Equal(New Object() {"Anna", "31", "Bert", "45"}, Rows.Rows.Cast(Of DataRow)().SelectMany(Function(R) R.ItemArray).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub VisualFoxProFileIsNotSupported()
        Dim Main As frmMain = Nothing
        ' Main is assigned inside the lambda, so it is set only once ShowFile has returned and the
        ' message box has been closed.
        Assert.NotNull(CloseMessageBox(Sub() Main = ShowFile(DbaseFile("fox.dbf", &H30))))
        Assert.Equal("Visual FoxPro", Main.ToolStripStatusLabel1.Text)
        ' Main is not in a Using block, so it is disposed by hand.
        Main.Dispose()
    End Sub
End Class
