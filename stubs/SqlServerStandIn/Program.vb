' Stand-in for SQL Server, which these machines lack. A console program that listens on
' 127.0.0.1 (port 1433 unless a third argument names another) and speaks the part of the TDS
' protocol that System.Data.SqlClient uses: PRELOGIN without encryption, LOGIN7, SQL batches and
' RPC sp_executesql with typed parameters. Each statement is translated from the T-SQL that the
' program sends into SQLite's dialect (TSqlTranslator) and run by SQLite (Microsoft.Data.Sqlite)
' on one database file. When that file does not exist yet, it is made from the schema script.
'
' Usage: SqlServerStandIn <database file> [schema script] [port]

Module Program
    Function Main(args As String()) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: SqlServerStandIn <database file> [schema script] [port]")
            Return 2
        End If
        Dim store As New Database(args(0), If(args.Length > 1, args(1), Nothing))
        Dim port As Integer = If(args.Length > 2, Integer.Parse(args(2)), 1433)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", database " & Path.GetFullPath(args(0)))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New TdsSession(client, store)
            Dim worker As New Threading.Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Function
End Module

''' <summary>A value that the client sent with a parameterized statement.</summary>
Public Class Parameter
    Public Name As String
    Public Value As Object
End Class

''' <summary>What one statement gave: a result set, a row count, or an error.</summary>
Public Class StatementResult
    Public Columns As List(Of String)
    Public DeclaredTypes As List(Of String)
    Public Rows As List(Of Object())
    Public RowCount As Long
    Public Command As UShort
    Public ErrorMessage As String
End Class

''' <summary>
''' The SQLite database behind the server; one statement runs at a time, and while a connection
''' holds a transaction only that connection's statements run.
''' </summary>
Public Class Database
    Private ReadOnly connection As SqliteConnection
    Private ReadOnly gate As New Object

    Public Sub New(file As String, schemaScript As String)
        Dim fresh As Boolean = Not IO.File.Exists(file)
        connection = New SqliteConnection("Data Source=" & file)
        connection.Open()
        TSqlFunctions.Register(connection)
        If fresh AndAlso schemaScript IsNot Nothing Then
            For Each batch As String In Regex.Split(IO.File.ReadAllText(schemaScript), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                For Each result As StatementResult In Execute(batch, New List(Of Parameter))
                    If result.ErrorMessage IsNot Nothing Then Throw New InvalidDataException("schema: " & result.ErrorMessage)
                Next
            Next
        End If
    End Sub

    ''' <summary>Begins a transaction, held by the calling connection's thread until it ends.</summary>
    Public Sub BeginTransaction()
        Threading.Monitor.Enter(gate)
        Run(New TranslatedStatement With {.Text = "BEGIN"}, New List(Of Parameter))
    End Sub

    Public Sub EndTransaction(commit As Boolean)
        Run(New TranslatedStatement With {.Text = If(commit, "COMMIT", "ROLLBACK")}, New List(Of Parameter))
        Threading.Monitor.Exit(gate)
    End Sub

    ''' <summary>Runs each statement of a batch in turn and stops at the first that fails.</summary>
    Public Function Execute(batch As String, parameters As List(Of Parameter)) As List(Of StatementResult)
        Dim results As New List(Of StatementResult)
        SyncLock gate
            Dim statements As List(Of TranslatedStatement)
            Try
                statements = TSqlTranslator.Translate(batch)
            Catch ex As Exception
                Console.Error.WriteLine("error: " & ex.Message & " in: " & batch)
                results.Add(New StatementResult With {.ErrorMessage = ex.Message})
                Return results
            End Try
            For Each statement As TranslatedStatement In statements
                Dim result As StatementResult = Run(statement, parameters)
                results.Add(result)
                If result.ErrorMessage IsNot Nothing Then
                    Console.Error.WriteLine("error: " & result.ErrorMessage & " in: " & statement.Text)
                    Exit For
                End If
            Next
        End SyncLock
        Return results
    End Function

    Private Function Run(statement As TranslatedStatement, parameters As List(Of Parameter)) As StatementResult
        Using command As SqliteCommand = connection.CreateCommand()
            command.CommandText = statement.Text
            For Each p As Parameter In parameters
                If Regex.IsMatch(statement.Text, Regex.Escape(p.Name) & "\b", RegexOptions.IgnoreCase) Then
                    command.Parameters.AddWithValue(p.Name, If(p.Value, DBNull.Value))
                End If
            Next
            Try
                If statement.Command = TdsCommand.SelectCommand Then
                    Dim result As New StatementResult With {.Command = statement.Command, .Columns = New List(Of String), .DeclaredTypes = New List(Of String), .Rows = New List(Of Object())}
                    Using reader As SqliteDataReader = command.ExecuteReader()
                        For i As Integer = 0 To reader.FieldCount - 1
                            result.Columns.Add(reader.GetName(i))
                            Dim declared As String = Nothing
                            Try
                                declared = reader.GetDataTypeName(i)
                            Catch ex As InvalidOperationException
                            End Try
                            result.DeclaredTypes.Add(declared)
                        Next
                        While reader.Read()
                            Dim row(reader.FieldCount - 1) As Object
                            reader.GetValues(row)
                            result.Rows.Add(row)
                        End While
                    End Using
                    result.RowCount = result.Rows.Count
                    Return result
                End If
                Dim count As Integer = command.ExecuteNonQuery()
                Return New StatementResult With {.Command = statement.Command, .RowCount = Math.Max(count, 0)}
            Catch ex As Exception
                Return New StatementResult With {.ErrorMessage = ex.Message}
            End Try
        End Using
    End Function
End Class
