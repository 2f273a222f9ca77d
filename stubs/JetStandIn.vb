' Stand-in for Windows' Jet OLE DB provider, which Mono's System.Data.OleDb lacks (every member
' throws "OleDb is not implemented", the finalizer too). It is compiled into the program only when
' the build is not on Windows, and declares, in that namespace, only what Hang_excel calls. Fill
' reads the workbook named by the connection string's Data Source with the ExcelDataReader
' package: the sheet that the select text names ([Sheet1$]), its first row as the column names,
' as Jet does; a blank cell is DBNull.
Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Public ReadOnly ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits Common.DataAdapter

        Private ReadOnly selectText As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            selectText = selectCommandText
            connection = selectConnection
        End Sub

        Public Overrides Function Fill(dataSet As DataSet) As Integer
            Dim settings As New Common.DbConnectionStringBuilder With {.ConnectionString = connection.ConnectionString}
            Dim sheet As String = Text.RegularExpressions.Regex.Match(selectText, "\[(.+)\$\]").Groups(1).Value
            Using stream As IO.Stream = IO.File.OpenRead(CStr(settings("Data Source"))), reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateBinaryReader(stream)
                While reader.Name <> sheet
                    If Not reader.NextResult() Then Throw New ArgumentException("'" & sheet & "$' is not a valid name.")
                End While
                Dim mapping As Common.DataTableMapping = Common.DataTableMappingCollection.GetTableMappingBySchemaAction(TableMappings, "Table", "Table", MissingMappingAction)
                Dim table As DataTable = dataSet.Tables.Add(mapping.DataSetTable)
                If reader.Read() Then
                    For i As Integer = 0 To reader.FieldCount - 1
                        table.Columns.Add(If(reader.GetValue(i), "F" & (i + 1)).ToString(), GetType(Object))
                    Next
                End If
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    For i As Integer = 0 To reader.FieldCount - 1
                        values(i) = If(reader.GetValue(i), DBNull.Value)
                    Next
                    table.Rows.Add(values)
                End While
                Return table.Rows.Count
            End Using
        End Function
    End Class
End Namespace
