' Stand-in for System.Data.OleDb and its Jet provider where the build is not on Windows: Mono's
' OleDb is not implemented. It declares only what DatabaseControl calls. Access (.mdb) files are
' read through mdbtools (mdb-tables, mdb-export); dBASE tables straight from their .dbf files.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")

        Private Sub New()
        End Sub
    End Class

    Public Class OleDbConnection
        Private _ConnectionString As String = ""

        Public Property ConnectionString() As String
            Get
                Return _ConnectionString
            End Get
            Set(ByVal Value As String)
                _ConnectionString = Value
            End Set
        End Property

        ''' <summary>
        ''' An .mdb file, or for dBASE the folder that holds the .dbf files.
        ''' </summary>
        Friend ReadOnly Property DataSource() As String
            Get
                Return Setting("Data Source")
            End Get
        End Property

        ''' <summary>
        ''' A value of the connection string, such as "Extended Properties"; "" where it has none.
        ''' </summary>
        Friend Function Setting(ByVal Name As String) As String
            For Each Part As String In _ConnectionString.Split(";"c)
                Dim Sign As Integer = Part.IndexOf("="c)
                If Sign > 0 AndAlso String.Equals(Part.Substring(0, Sign).Trim(), Name, StringComparison.OrdinalIgnoreCase) Then
                    Return Part.Substring(Sign + 1).Trim()
                End If
            Next
            Return ""
        End Function

        Public Sub Open()
            If Not File.Exists(DataSource) AndAlso Not Directory.Exists(DataSource) Then
                Throw New FileNotFoundException("Could not find file '" & DataSource & "'.", DataSource)
            End If
        End Sub

        Public Sub Close()
        End Sub

        ''' <summary>
        ''' The user tables of the Access file, as mdb-tables lists them, with the columns of
        ''' OLE DB's TABLES rowset.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim Result As New DataTable("Tables")
            For Each Column As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                Result.Columns.Add(Column)
            Next
            For Each Name As String In Run("mdb-tables", "-1", DataSource).Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Result.Rows.Add(Nothing, Nothing, Name.TrimEnd(ControlChars.Cr), "TABLE")
            Next
            Return Result
        End Function

        ''' <summary>
        ''' What the program prints; throws with what it wrote to standard error when it fails.
        ''' </summary>
        Friend Shared Function Run(ByVal Program As String, ByVal ParamArray Args As String()) As String
            Dim Quoted As String() = Array.ConvertAll(Args, Function(A As String) """" & A.Replace("""", "\""") & """")
            Dim Info As New ProcessStartInfo(Program, String.Join(" ", Quoted))
            Info.UseShellExecute = False
            Info.RedirectStandardOutput = True
            Info.RedirectStandardError = True
            Info.StandardOutputEncoding = Encoding.UTF8
            Using P As Process = Process.Start(Info)
                Dim Output As String = P.StandardOutput.ReadToEnd()
                Dim Errors As String = P.StandardError.ReadToEnd()
                P.WaitForExit()
                If P.ExitCode <> 0 Then Throw New InvalidOperationException(Program & ": " & Errors.Trim())
                Return Output
            End Using
        End Function
    End Class

    Public Class OleDbCommand
        Private _CommandText As String = ""
        Private _Connection As OleDbConnection

        Public Property CommandText() As String
            Get
                Return _CommandText
            End Get
            Set(ByVal Value As String)
                _CommandText = Value
            End Set
        End Property

        Public Property Connection() As OleDbConnection
            Get
                Return _Connection
            End Get
            Set(ByVal Value As OleDbConnection)
                _Connection = Value
            End Set
        End Property
    End Class

    Public Class OleDbDataAdapter
        Private _SelectCommand As OleDbCommand

        Public Property SelectCommand() As OleDbCommand
            Get
                Return _SelectCommand
            End Get
            Set(ByVal Value As OleDbCommand)
                _SelectCommand = Value
            End Set
        End Property

        ''' <summary>
        ''' Runs "SELECT * FROM [table]" into a new table of the data set named srcTable, every
        ''' value as text, and returns the number of rows.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim Connection As OleDbConnection = _SelectCommand.Connection
            Dim Query As Match = Regex.Match(_SelectCommand.CommandText, "^\s*SELECT\s+\*\s+FROM\s+\[(.+)\]\s*$", RegexOptions.IgnoreCase)
            If Not Query.Success Then Throw New NotSupportedException("Only SELECT * FROM [table] is read: " & _SelectCommand.CommandText)
            Connection.Open()
            Dim Table As DataTable
            If Connection.Setting("Extended Properties").StartsWith("dBASE", StringComparison.OrdinalIgnoreCase) Then
                Table = ReadDbf(Path.Combine(Connection.DataSource, Query.Groups(1).Value))
            Else
                Table = ReadCsv(OleDbConnection.Run("mdb-export", Connection.DataSource, Query.Groups(1).Value))
            End If
            Table.TableName = srcTable
            dataSet.Tables.Add(Table)
            Return Table.Rows.Count
        End Function

        ''' <summary>
        ''' mdb-export's CSV: a header line of column names, then a line a row; a quoted field may
        ''' hold commas, line breaks and doubled quotes.
        ''' </summary>
        Private Shared Function ReadCsv(ByVal Csv As String) As DataTable
            Dim Table As New DataTable
            Dim Row As New List(Of String)
            Dim Field As New StringBuilder
            Dim Quoted As Boolean = False
            For I As Integer = 0 To Csv.Length - 1
                Dim C As Char = Csv(I)
                If Quoted Then
                    If C <> """"c Then
                        Field.Append(C)
                    ElseIf I + 1 < Csv.Length AndAlso Csv(I + 1) = """"c Then
                        Field.Append(C)
                        I += 1
                    Else
                        Quoted = False
                    End If
                ElseIf C = """"c Then
                    Quoted = True
                ElseIf C = ","c OrElse C = ControlChars.Lf Then
                    Row.Add(Field.ToString())
                    Field.Length = 0
                    If C = ControlChars.Lf Then
                        AddRow(Table, Row)
                        Row.Clear()
                    End If
                ElseIf C <> ControlChars.Cr Then
                    Field.Append(C)
                End If
            Next
            If Row.Count > 0 OrElse Field.Length > 0 Then
                Row.Add(Field.ToString())
                AddRow(Table, Row)
            End If
            Return Table
        End Function

        Private Shared Sub AddRow(ByVal Table As DataTable, ByVal Row As List(Of String))
            If Table.Columns.Count = 0 Then
                For Each Name As String In Row
                    Table.Columns.Add(Name)
                Next
            Else
                Table.Rows.Add(Row.ToArray())
            End If
        End Sub

        ''' <summary>
        ''' A dBASE table: a 32-byte header with the record count at 4 and the header and record
        ''' lengths at 8 and 10, 32-byte field descriptors up to a 0Dh byte, then the records, each
        ''' after a flag byte that is "*" where the record is deleted.
        ''' </summary>
        Private Shared Function ReadDbf(ByVal FileName As String) As DataTable
            Dim Data() As Byte = File.ReadAllBytes(FileName)
            Dim Latin1 As Encoding = Encoding.GetEncoding(28591)
            Dim Count As Integer = BitConverter.ToInt32(Data, 4)
            Dim HeaderLength As Integer = BitConverter.ToUInt16(Data, 8)
            Dim RecordLength As Integer = BitConverter.ToUInt16(Data, 10)
            Dim Table As New DataTable
            Dim Widths As New List(Of Integer)
            Dim Pos As Integer = 32
            Do While Pos + 32 <= HeaderLength AndAlso Data(Pos) <> &HD
                ' The name fills up to 11 bytes, ended by a zero byte; the width is at 16.
                Table.Columns.Add(Latin1.GetString(Data, Pos, 11).Split(ChrW(0))(0))
                Widths.Add(Data(Pos + 16))
                Pos += 32
            Loop
            For Record As Integer = 0 To Count - 1
                Dim Start As Integer = HeaderLength + Record * RecordLength
                If Start + RecordLength > Data.Length Then Exit For
                If Data(Start) = AscW("*"c) Then Continue For
                Dim Values(Widths.Count - 1) As Object
                Dim At As Integer = Start + 1
                For Field As Integer = 0 To Widths.Count - 1
                    Values(Field) = Latin1.GetString(Data, At, Widths(Field)).Trim()
                    At += Widths(Field)
                Next
                Table.Rows.Add(Values)
            Next
            Return Table
        End Function
    End Class

End Namespace
