' Stand-in for System.Data.SqlServerCe (SQL Server Compact), which can't be had here.
' A small working replacement with only the members JalviNex calls: each statement is turned
' from the SQL CE dialect the program writes into SQLite's and run through Mono.Data.Sqlite on
' the .sdf file, which is a SQLite database here. SQLite has no encryption: the connection
' string's Encrypt Database and Password are accepted and not applied.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Implements IDisposable
        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
            Inner = New SqliteConnection("Data Source=" & SqlCeDialect.FilePath(connectionString) & ";Version=3;FailIfMissing=True;Default Timeout=30")
        End Sub

        Public ReadOnly Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class SqlCeParameterCollection
        Inherits List(Of SqlCeParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqlCeParameter
            Dim p As New SqlCeParameter With {.ParameterName = parameterName, .Value = If(value, DBNull.Value)}
            Add(p)
            Return p
        End Function
    End Class

    Public Class SqlCeCommand
        Public Property CommandText As String
        Public Property Connection As SqlCeConnection
        Public ReadOnly Property Parameters As New SqlCeParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        ''' <summary>The SQLite command for this text and these parameters.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(SqlCeDialect.ToSqlite(CommandText), Connection.Inner)
            For Each p In Parameters
                cmd.Parameters.AddWithValue(p.ParameterName, p.Value)
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim cmd = ToSqlite()
            If cmd.CommandText.Trim() = "" Then Return 0
            Return cmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function
    End Class

    Public Class SqlCeDataAdapter
        Public Property SelectCommand As SqlCeCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As SqlCeConnection)
            SelectCommand = New SqlCeCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>
        ''' Opens a closed connection for the read and leaves it as it was found. SQLite's 64-bit
        ''' integers come back as Int32, as SQL CE gives its int columns, counts and sums.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim leida As New DataTable
            Using da As New SqliteDataAdapter(SelectCommand.ToSqlite())
                da.Fill(leida)
            End Using
            Dim tabla = leida.Clone()
            For Each c As DataColumn In tabla.Columns
                If c.DataType Is GetType(Long) Then c.DataType = GetType(Integer)
            Next
            For Each r As DataRow In leida.Rows
                tabla.Rows.Add(r.ItemArray)
            Next
            dataTable.Merge(tabla, False, MissingSchemaAction.Add)
            Return tabla.Rows.Count
        End Function
    End Class

    Public Class SqlCeEngine
        Private ReadOnly _connectionString As String

        Public Sub New(ByVal connectionString As String)
            _connectionString = connectionString
        End Sub

        ''' <summary>Creates the empty database file; fails when it exists, as SQL CE does.</summary>
        Public Sub CreateDatabase()
            Dim path = SqlCeDialect.FilePath(_connectionString)
            If IO.File.Exists(path) Then Throw New InvalidOperationException("The database file already exists: " & path)
            SqliteConnection.CreateFile(path)
        End Sub
    End Class

    ''' <summary>Rewrites the SQL CE dialect that JalviNex writes into SQLite's.</summary>
    Public NotInheritable Class SqlCeDialect
        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase

        ''' <summary>The Data Source of a connection string, as a path of this machine.</summary>
        Public Shared Function FilePath(ByVal connectionString As String) As String
            Dim m = Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", Opts)
            Return m.Groups(1).Value.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        Public Shared Function ToSqlite(ByVal sql As String) As String
            ' String literals are set aside so that nothing below rewrites their content.
            Dim literals As New List(Of String)
            Dim code = Regex.Replace(sql, "'(?:[^']|'')*'", Function(m)
                                                                literals.Add(m.Value)
                                                                Return "§" & (literals.Count - 1) & "§"
                                                            End Function)

            If Regex.IsMatch(code, "^\s*ALTER\s+TABLE\s+\S+\s+ADD\s+CONSTRAINT\b", Opts) Then Return ""

            ' ALTER TABLE t ALTER COLUMN c IDENTITY (seed, step): the numbering starts again at seed.
            Dim reseed = Regex.Match(code, "^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+ALTER\s+COLUMN\s+\S+\s+IDENTITY\s*\(\s*(\d+)\s*,\s*\d+\s*\)", Opts)
            If reseed.Success Then
                Return "DELETE FROM sqlite_sequence WHERE name='" & reseed.Groups(1).Value & "'; " &
                       "INSERT INTO sqlite_sequence(name,seq) SELECT '" & reseed.Groups(1).Value & "'," & (CLng(reseed.Groups(2).Value) - 1) & " WHERE " & reseed.Groups(2).Value & ">1"
            End If

            If Regex.IsMatch(code, "^\s*(CREATE\s+TABLE|ALTER\s+TABLE\s+\S+\s+ADD)\b", Opts) Then
                ' An IDENTITY column is SQLite's auto-numbered key; SQL CE compares text without case.
                code = Regex.Replace(code, "(\[?\w+\]?)\s+int\b[^,()]*?IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)[^,()]*", "$1 INTEGER PRIMARY KEY AUTOINCREMENT", Opts)
                code = Regex.Replace(code, "\bn?(var)?char\s*\(\s*\d+\s*\)|\bntext\b", "$0 COLLATE NOCASE", Opts)
            End If

            ' SELECT TOP (n) ... becomes SELECT ... LIMIT n.
            Dim top = Regex.Match(code, "\btop\s*\(\s*(\d+)\s*\)", Opts)
            If top.Success Then
                code = code.Remove(top.Index, top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(1).Value
            End If

            code = RewriteCall(code, "convert\s*\(\s*datetime\s*,", Function(x) "datetime(" & x & ")")
            code = RewriteCall(code, "convert\s*\(\s*n?varchar\s*\(\s*\d+\s*\)\s*,", Function(x) "(CASE WHEN typeof(" & x & ")='real' THEN printf('%g'," & x & ") ELSE CAST(" & x & " AS TEXT) END)")
            For Each part In {"year|%Y", "month|%m", "day|%d"}
                Dim p = part.Split("|"c)
                code = RewriteCall(code, "datepart\s*\(\s*" & p(0) & "\s*,", Function(x) "CAST(strftime('" & p(1) & "'," & x & ") AS INTEGER)")
            Next
            code = Regex.Replace(code, "\bAS\s+varbinary\s*\(\s*\d+\s*\)", "AS BLOB", Opts)
            code = Regex.Replace(code, "\bAS\s+n?varchar\s*\(\s*\d+\s*\)", "AS TEXT", Opts)
            ' + next to a string is joining strings.
            code = Regex.Replace(code, "(§\d+§)\s*\+", "$1 ||")
            code = Regex.Replace(code, "\+\s*(§\d+§)", "|| $1")
            code = Regex.Replace(code, "([<>])\s+=", "$1=")
            code = Regex.Replace(code, "\bGETDATE\s*\(\s*\)", "(datetime('now','localtime'))", Opts)
            code = Regex.Replace(code, "\bINFORMATION_SCHEMA\.TABLES\b", "(SELECT name AS TABLE_NAME FROM sqlite_master WHERE type='table')", Opts)
            code = Regex.Replace(code, "\bINFORMATION_SCHEMA\.COLUMNS\b", "(SELECT m.name AS TABLE_NAME, c.name AS COLUMN_NAME FROM sqlite_master m, pragma_table_info(m.name) c WHERE m.type='table')", Opts)

            Return Regex.Replace(code, "§(\d+)§", Function(m) literals(CInt(m.Groups(1).Value)))
        End Function

        ''' <summary>Replaces each "name(... , x)" whose head matches by what rewrite makes of x.</summary>
        Private Shared Function RewriteCall(ByVal code As String, ByVal head As String, ByVal rewrite As Func(Of String, String)) As String
            Dim m = Regex.Match(code, "\b" & head, Opts)
            While m.Success
                Dim depth = 1, i = m.Index + m.Length
                While i < code.Length AndAlso depth > 0
                    If code(i) = "("c Then depth += 1
                    If code(i) = ")"c Then depth -= 1
                    i += 1
                End While
                Dim arg = code.Substring(m.Index + m.Length, i - 1 - (m.Index + m.Length)).Trim()
                code = code.Substring(0, m.Index) & rewrite(RewriteCall(arg, head, rewrite)) & code.Substring(i)
                m = Regex.Match(code, "\b" & head, Opts)
            End While
            Return code
        End Function
    End Class
End Namespace
