Partial Public Class Mp3TagControl

    ''' <summary>
    ''' Designer code locks every field, so this panel only displays tags.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Mp3TagControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Shows the ID3v1 tag, the last 128 bytes of the file when they start with "TAG": title,
    ''' artist and album 30 bytes each, year 4, comment 30 (28 and a track number in ID3v1.1) and
    ''' a genre byte. A file without a tag leaves the fields empty.
    ''' </summary>
    Public Sub View(ByVal FilePath As String)
        Dim Tag(127) As Byte
        Dim FS As New IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
        If FS.Length >= 128 Then
            FS.Seek(-128, IO.SeekOrigin.End)
            FS.Read(Tag, 0, 128)
        End If
        FS.Close()
        If TagField(Tag, 0, 3) <> "TAG" Then Exit Sub
        txtTitle.Text = TagField(Tag, 3, 30)
        txtArtist.Text = TagField(Tag, 33, 30)
        txtAlbum.Text = TagField(Tag, 63, 30)
        txtYear.Text = TagField(Tag, 93, 4)
        ' ID3v1.1 ends the comment with a zero byte and the track number.
        If Tag(125) = 0 AndAlso Tag(126) <> 0 Then
            txtComment.Text = TagField(Tag, 97, 28)
            txtTrack.Text = Tag(126).ToString
        Else
            txtComment.Text = TagField(Tag, 97, 30)
        End If
        ' The genres are listed in their ID3v1 order; an unknown one shows the last item, None.
        cmbGenre.SelectedIndex = Math.Min(Tag(127), cmbGenre.Items.Count - 1)
    End Sub

    Private Shared Function TagField(ByVal Tag() As Byte, ByVal Start As Integer, ByVal Length As Integer) As String
        Return System.Text.Encoding.GetEncoding(28591).GetString(Tag, Start, Length).Split(ChrW(0))(0).Trim()
    End Function

End Class
