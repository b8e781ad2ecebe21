' Stand-in for System.Data.OleDb with the Jet 4.0 provider, which Mono does not implement. It hands
' the work on to SQLite through Mono.Data.Sqlite: the connection opens the file that "Data Source"
' names, and each command is taken as Jet takes it ("delete * from t", "update t set t.col=…", and
' "?" or "@name" placeholders bound by position). A connection with "Extended Properties=Excel 8.0"
' opens the workbook that Data Source names instead; its adapter fills a table from the sheet named
' in "[sheet$]", with the header row as column names, read through ExcelDataReader.
Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
    End Enum

    Public Class OleDbConnection
        Implements IDisposable

        Friend Inner As Mono.Data.Sqlite.SqliteConnection
        Friend Workbook As String
        Public Property ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If Workbook IsNot Nothing Then Return ConnectionState.Open
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Dim source As String = Text.RegularExpressions.Regex.Match(ConnectionString, "Data Source=([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value.Trim
            ' An Excel connection only records the workbook path and reports itself open, whereas
            ' Jet opens the file at once; here a missing workbook is not noticed until the adapter
            ' reads it.
            If ConnectionString.IndexOf("Extended Properties=Excel", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Workbook = source
                Return
            End If
            Inner = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & source.Replace("\", "/") & ";FailIfMissing=True")
            Inner.Open()
        End Sub

        Public Sub Close()
            Workbook = Nothing
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>
        ''' On a connection that was never opened, Inner is Nothing, so this throws
        ''' NullReferenceException where OleDb throws InvalidOperationException.
        ''' </summary>
        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Inner.BeginTransaction())
        End Function
    End Class

    Public Class OleDbTransaction
        Friend Inner As Mono.Data.Sqlite.SqliteTransaction

        Friend Sub New(ByVal inner As Mono.Data.Sqlite.SqliteTransaction)
            Me.Inner = inner
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly _list As New List(Of OleDbParameter)

        Public Function Add(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = name, .Value = value}
            _list.Add(p)
            Return p
        End Function

        ''' <summary>
        ''' The OleDbType is ignored, so the parameter gets no type and a null value, whereas OleDb
        ''' gives it that type.
        ''' </summary>
        Public Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Return Add(name, CObj(Nothing))
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(name, value)
        End Function

        Public Sub Clear()
            _list.Clear()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As OleDbParameter
            Get
                ' An unknown name gives Nothing here, where OleDbParameterCollection throws
                ' IndexOutOfRangeException.
                Return _list.Find(Function(p) p.ParameterName = name)
            End Get
        End Property

        Friend ReadOnly Property Values As List(Of OleDbParameter)
            Get
                Return _list
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            CommandText = sql
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd As Mono.Data.Sqlite.SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' Rewrites the Jet SQL for SQLite outside its quoted literals and binds the parameters by
        ''' position, one to each "?" or "@name" in the order they stand.
        ''' </summary>
        Friend Function ToSqlite() As Mono.Data.Sqlite.SqliteCommand
            Dim parts() As String = CommandText.Split("'"c)
            Dim table As String = Text.RegularExpressions.Regex.Match(CommandText, "^\s*update\s+(\w+)\s+set\b", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            Dim n As Integer = 0
            parts(0) = Text.RegularExpressions.Regex.Replace(parts(0), "^\s*delete\s+\*\s+from\b", "delete from", Text.RegularExpressions.RegexOptions.IgnoreCase)
            For i As Integer = 0 To parts.Length - 1 Step 2
                If table <> "" Then parts(i) = Text.RegularExpressions.Regex.Replace(parts(i), "\b" & table & "\.", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
                parts(i) = Text.RegularExpressions.Regex.Replace(parts(i), "\?|@\w+", Function(m)
                    n += 1
                    Return "@p" & n
                End Function)
            Next
            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(String.Join("'", parts), Connection.Inner)
            If Transaction IsNot Nothing Then cmd.Transaction = Transaction.Inner
            For i As Integer = 1 To Math.Min(n, Parameters.Values.Count)
                cmd.Parameters.AddWithValue("@p" & i, Parameters.Values(i - 1).Value)
            Next
            Return cmd
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly _command As OleDbCommand

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            _command = New OleDbCommand(sql, connection)
        End Sub

        Public Sub New(ByVal command As OleDbCommand)
            _command = command
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal tableName As String) As Integer
            If dataSet.Tables(tableName) Is Nothing Then dataSet.Tables.Add(tableName)
            Return Fill(dataSet.Tables(tableName))
        End Function

        Public Function Fill(ByVal table As DataTable) As Integer
            If _command.Connection.Workbook IsNot Nothing Then Return FillFromSheet(table)
            Dim opened As Boolean = _command.Connection.State = ConnectionState.Closed
            If opened Then _command.Connection.Open()
            Try
                Using cmd As Mono.Data.Sqlite.SqliteCommand = _command.ToSqlite(), adapter As New Mono.Data.Sqlite.SqliteDataAdapter(cmd)
                    Return adapter.Fill(table)
                End Using
            Finally
                If opened Then _command.Connection.Close()
            End Try
        End Function

        Private Function FillFromSheet(ByVal table As DataTable) As Integer
            Dim sheet As String = Text.RegularExpressions.Regex.Match(_command.CommandText, "\[(.+?)\$\]").Groups(1).Value
            Using stream As IO.Stream = IO.File.OpenRead(_command.Connection.Workbook), reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateBinaryReader(stream)
                Do Until String.Equals(reader.Name, sheet, StringComparison.OrdinalIgnoreCase)
                    If Not reader.NextResult() Then Throw New InvalidOperationException("'" & sheet & "$' is not a sheet of the workbook.")
                Loop
                If Not reader.Read() Then Return 0
                Dim names(reader.FieldCount - 1) As String
                For i As Integer = 0 To names.Length - 1
                    names(i) = Convert.ToString(reader.GetValue(i))
                    ' Every sheet column is typed Object here, whereas Jet gives Excel columns
                    ' types guessed from their cells.
                    If Not table.Columns.Contains(names(i)) Then table.Columns.Add(names(i), GetType(Object))
                Next
                Dim count As Integer = 0
                Do While reader.Read()
                    Dim row As DataRow = table.NewRow()
                    For i As Integer = 0 To names.Length - 1
                        row(names(i)) = If(reader.GetValue(i), DBNull.Value)
                    Next
                    table.Rows.Add(row)
                    count += 1
                Loop
                Return count
            End Using
        End Function
    End Class

End Namespace
