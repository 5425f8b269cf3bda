' Shows an Access .mdb or dBASE .dbf file in a plugin control, and View picks the path from the
' file extension. For .mdb files, ReadTables lists the user tables in ListBox1, and clicking one
' runs ReadData, which loads that table into DataGrid1. For .dbf files, ReadDataDBF reads the
' first byte to choose a format label and a Jet Extended Properties value, then loads the file
' into the grid. View sets m_FilePath before either reader runs, and m_Properties carries the
' format label back to the caller.
Imports System.Windows.Forms
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports Plugins

Public Class DatabaseControl
    Implements IPlugin

    Public Function View(ByVal FilePath As String) As String Implements Plugins.IPlugin.View
        Me.Dock = DockStyle.Fill
        m_FilePath = FilePath
        ' Other extensions load nothing, and m_Properties is returned unchanged, which is Nothing
        ' if no file has been read yet.
        Select Case Path.GetExtension(m_FilePath).ToLower
            Case ".mdb"
                ReadTables()
            Case ".dbf"
                ReadDataDBF()
        End Select

        Return m_Properties
    End Function

    Private Sub ReadTables()
        Dim NewConnection As OleDbConnection = New OleDbConnection
        Dim NewTable As DataTable
        Dim I As Integer
        ListBox1.Items.Clear()
        m_Properties = "Microsoft Access"
        NewConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
          m_FilePath & ";"
        NewConnection.Open()
        ' The restriction array leaves catalog, schema and table name open and sets the type to
        ' "TABLE", so views and system tables are left out of the list.
        NewTable = NewConnection.GetOleDbSchemaTable _
          (OleDb.OleDbSchemaGuid.Tables, New Object() {vbNullString, vbNullString, _
          vbNullString, "TABLE"})
        ' The schema DataTable stays filled after the connection closes, so the loop below needs
        ' no open connection.
        NewConnection.Close()
        For I = 0 To NewTable.Rows.Count - 1
            ListBox1.Items.Add(NewTable.Rows(I).Item("TABLE_NAME"))
        Next
        Panel3.BackColor = System.Drawing.SystemColors.Control
    End Sub

    Private Sub ReadData(ByVal TableName As String)
        Dim NewConnection As OleDbConnection = New OleDbConnection
        Dim NewCommand As OleDbCommand = New OleDbCommand
        Dim NewAdapter As OleDbDataAdapter
        Dim NewDataSet As DataSet
        NewConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
          m_FilePath & ";"
        NewCommand.CommandText = "SELECT * FROM [" & TableName & "]"
        NewCommand.Connection = NewConnection
        NewAdapter = New OleDbDataAdapter
        NewAdapter.SelectCommand = NewCommand
        NewDataSet = New DataSet()
        ' Fill opens and closes the closed connection by itself, and this is the only table in the
        ' new DataSet, so Tables(0) is the one just loaded.
        NewAdapter.Fill(NewDataSet, TableName)
        DataGrid1.CaptionText = "Data for " & TableName
        DataGrid1.DataSource = NewDataSet.Tables(0)
        Panel3.BackColor = System.Drawing.SystemColors.Control
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        ' The grid loads only when exactly one item is selected.
        If (ListBox1.SelectedItems.Count = 1) Then
            ReadData(CType(ListBox1.SelectedItem, String))
        End If
    End Sub

    Private Sub ReadDataDBF()
        Panel1.Visible = False
        Dim DBVersion As String = Nothing
        Dim Version As Integer
        Dim FS As FileStream = New FileStream(m_FilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim Reader As StreamReader = New StreamReader(FS, System.Text.Encoding.GetEncoding(28591))
        ' Read returns -1 on an empty file, which matches no case, so DBVersion stays Nothing and
        ' the connection string ends with an empty Extended Properties value.
        Version = Reader.Read
        Reader.Close()
        FS.Close()
        ' Unsupported variants set m_Properties and exit before the grid is loaded, so View still
        ' returns their label. Values not listed fall through with DBVersion left as Nothing.
        Select Case Version
            Case &H2
                m_Properties = "FoxBase"
                MessageBox.Show("FoxBase not supported", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Case &H3
                m_Properties = "FoxBase+ / dBASE III PLUS w/o MEMO"
                DBVersion = "dBASE III"
            Case &H30
                m_Properties = "Visual FoxPro"
                MessageBox.Show("Visual FoxBase not supported", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Case &H43
                m_Properties = "dBASE IV SQL w/o MEMO"
                DBVersion = "dBASE IV"
            Case &H63
                m_Properties = "dBASE IV SQL w/o MEMO"
                DBVersion = "dBASE IV"
            Case &H83
                m_Properties = "FoxBASE+ / dBASE III PLUS with MEMO"
                DBVersion = "dBASE III"
            Case &H8B
                m_Properties = "dBASE IV with MEMO"
                DBVersion = "dBASE IV"
            Case &HCB
                m_Properties = "dBASE IV with MEMO"
                DBVersion = "dBASE IV"
            Case &HF5
                m_Properties = "FoxPro 2.x or later with MEMO"
                MessageBox.Show("FoxPro not supported", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Case &HFB
                m_Properties = "FoxBASE"
                MessageBox.Show("FoxBASE not supported", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
        End Select
        Dim NewConnection As OleDbConnection = New OleDbConnection
        Dim NewCommand As OleDbCommand = New OleDbCommand
        Dim NewAdapter As OleDbDataAdapter
        Dim NewDataSet As DataSet
        ' Jet's dBASE driver treats the folder as the database and each file in it as a table, so
        ' the data source is the directory and the query names the file.
        Dim FolderPath As String = Path.GetDirectoryName(m_FilePath)
        Dim FileName As String = Path.GetFileName(m_FilePath)
        Try
            NewConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & _
                                                                        ";Extended Properties=" & DBVersion
            NewCommand.CommandText = "SELECT * FROM [" & FileName & "]"
            NewCommand.Connection = NewConnection
            NewAdapter = New OleDbDataAdapter
            NewAdapter.SelectCommand = NewCommand
            NewDataSet = New DataSet()
            NewAdapter.Fill(NewDataSet, FileName)
            DataGrid1.CaptionText = "Data for " & FileName
            DataGrid1.DataSource = NewDataSet.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Panel3.BackColor = System.Drawing.SystemColors.Control

    End Sub
    ''' <summary>
    ''' This is written by whichever reader View calls, and View returns it as the file's format
    ''' description.
    ''' </summary>
    Private m_Properties As String
    Private m_FilePath As String

    Public ReadOnly Property PluginName() As String Implements Plugins.IPlugin.PluginName
        Get
            Return "Database viewer plugin"
        End Get
    End Property

    ''' <summary>
    ''' This plugin produces no thumbnails, so callers always get Nothing.
    ''' </summary>
    Public Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As System.Drawing.Image Implements Plugins.IPlugin.Thumb
        Return Nothing
    End Function

    Public ReadOnly Property Vendor() As String Implements Plugins.IPlugin.Vendor
        Get
            Return "SeltaZo"
        End Get
    End Property

    Public ReadOnly Property Version() As String Implements Plugins.IPlugin.Version
        Get
            Return "1.0"
        End Get
    End Property
End Class
