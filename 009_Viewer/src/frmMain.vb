''' <summary>
''' A window that shows one file at a time through ViewControl1 and puts the text its View returns
''' into the status bar. Both the first command-line argument at load and a file picked in the Open
''' dialog go through ViewFile, so they are shown the same way. LoadConfig runs at load before any
''' file is viewed, and SaveConfig runs on every close, whether it comes from Exit or from the
''' window itself.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfig()
        If My.Application.CommandLineArgs.Count > 0 Then
            ViewFile(My.Application.CommandLineArgs(0))
        End If
    End Sub

    ''' <summary>
    ''' Shows the file through its plug-in; the status bar shows what the plug-in returned.
    ''' </summary>
    Public Sub ViewFile(ByVal FilePath As String)
        Me.ToolStripStatusLabel1.Text = Me.ViewControl1.View(FilePath)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If Me.OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            ViewFile(Me.OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Using About As New frmAbout
            About.ShowDialog(Me)
        End Using
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveConfig()
    End Sub
End Class
