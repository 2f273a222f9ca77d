' Part of the SQL Server stand-in: turns the T-SQL that the program sends into statements that
' SQLite runs with the same meaning. Only what the program uses and SQLite lacks is rewritten:
' N'...' literals, TOP n, INSERT without INTO, ISNULL, LEN, GETDATE() + n, CONVERT(type, x, style),
' the date part of DATEADD/DATEDIFF, + joining text, dates written as 'MM/dd/yyyy HH:mm:ss' or
' 'yyyyMMdd' text, and in CREATE TABLE the identity key and the collations that compare text
' without case and datetime text as dates.

Public Enum TdsCommand As UShort
    OtherCommand = 0
    SelectCommand = &HC1
    InsertCommand = &HC3
    DeleteCommand = &HC4
    UpdateCommand = &HC5
End Enum

Public Class TranslatedStatement
    Public Text As String
    Public Command As TdsCommand
End Class

Public Module TSqlTranslator

    Private Enum Kind
        Space
        Word
        Text
        Number
        Param
        Symbol
    End Enum

    Private Class Token
        Public Kind As Kind
        Public Value As String
        Public Sub New(kind As Kind, value As String)
            Me.Kind = kind
            Me.Value = value
        End Sub
        Public Function IsWord(ParamArray words() As String) As Boolean
            Return Kind = Kind.Word AndAlso words.Any(Function(w) String.Equals(w, Value, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function IsSymbol(symbol As String) As Boolean
            Return Kind = Kind.Symbol AndAlso Value = symbol
        End Function
    End Class

    Private ReadOnly TextTypes() As String = {"nvarchar", "varchar", "nchar", "char", "ntext", "text"}
    Private ReadOnly DateTypes() As String = {"datetime", "smalldatetime", "date", "datetime2"}

    Public Function Translate(batch As String) As List(Of TranslatedStatement)
        Dim statements As New List(Of TranslatedStatement)
        Dim current As New List(Of Token)
        For Each token As Token In Tokenize(batch)
            ' Statements are split only at semicolons, so two statements with none between them
            ' reach SQLite as one text, while SQL Server tells them apart without it.
            If token.IsSymbol(";") Then
                AddStatement(statements, current)
                current = New List(Of Token)
            Else
                current.Add(token)
            End If
        Next
        AddStatement(statements, current)
        Return statements
    End Function

    Private Sub AddStatement(statements As List(Of TranslatedStatement), tokens As List(Of Token))
        Dim words As List(Of Token) = tokens.Where(Function(t) t.Kind <> Kind.Space).ToList()
        If words.Count = 0 Then Return
        Dim command As TdsCommand = TdsCommand.OtherCommand
        If words(0).IsWord("select", "with") Then command = TdsCommand.SelectCommand
        If words(0).IsWord("insert") Then command = TdsCommand.InsertCommand
        If words(0).IsWord("update") Then command = TdsCommand.UpdateCommand
        If words(0).IsWord("delete") Then command = TdsCommand.DeleteCommand
        If words(0).IsWord("create") AndAlso words.Count > 1 AndAlso words(1).IsWord("table") Then
            words = RewriteCreateTable(words)
        Else
            words = Rewrite(words)
        End If
        statements.Add(New TranslatedStatement With {.Text = String.Join(" ", words.Select(Function(t) t.Value)), .Command = command})
    End Sub

    Private Function Tokenize(sql As String) As List(Of Token)
        Dim tokens As New List(Of Token)
        Dim i As Integer = 0
        While i < sql.Length
            Dim c As Char = sql(i)
            Dim start As Integer = i
            If Char.IsWhiteSpace(c) Then
                While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i))
                    i += 1
                End While
                tokens.Add(New Token(Kind.Space, " "))
            ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf
                    i += 1
                End While
                tokens.Add(New Token(Kind.Space, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim text As New StringBuilder
                i += 1
                Do
                    If i >= sql.Length Then Throw New FormatException("Unclosed quotation mark after the character string '" & text.ToString() & "'.")
                    If sql(i) = "'"c Then
                        If i + 1 < sql.Length AndAlso sql(i + 1) = "'"c Then
                            text.Append("'"c)
                            i += 2
                        Else
                            i += 1
                            Exit Do
                        End If
                    Else
                        text.Append(sql(i))
                        i += 1
                    End If
                Loop
                ' Every literal in a date form is rewritten, even one meant as plain text, so such
                ' text put into a varchar column is stored rewritten, while SQL Server keeps it as
                ' written.
                tokens.Add(New Token(Kind.Text, Quote(NormalizeDateText(text.ToString()))))
            ElseIf c = "["c Then
                Dim close As Integer = sql.IndexOf("]"c, i)
                If close < 0 Then close = sql.Length - 1
                ' A doubled ]] inside brackets, which SQL Server reads as one ], ends the name
                ' here at the first ].
                tokens.Add(New Token(Kind.Word, """" & sql.Substring(i + 1, close - i - 1) & """"))
                i = close + 1
            ElseIf c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                i += 1
                While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "$"c OrElse sql(i) = "#"c)
                    i += 1
                End While
                tokens.Add(New Token(If(c = "@"c, Kind.Param, Kind.Word), sql.Substring(start, i - start)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < sql.Length AndAlso Char.IsDigit(sql(i + 1))) Then
                While i < sql.Length AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c)
                    i += 1
                End While
                tokens.Add(New Token(Kind.Number, sql.Substring(start, i - start)))
            Else
                Dim two As String = If(i + 1 < sql.Length, sql.Substring(i, 2), "")
                If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "||" Then
                    tokens.Add(New Token(Kind.Symbol, two))
                    i += 2
                Else
                    tokens.Add(New Token(Kind.Symbol, c.ToString()))
                    i += 1
                End If
            End If
        End While
        Return tokens
    End Function

    Private Function Quote(text As String) As String
        Return "'" & text.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Text in the form 'MM/dd/yyyy[ HH:mm[:ss]][ AM|PM]' (SQL Server's month-day-year reading
    ''' for us_english) is rewritten to 'yyyy-MM-dd HH:mm:ss.fff', the form datetime values are kept
    ''' in, so that it compares with them as SQL Server compares it once converted. So is the
    ''' unseparated 'yyyyMMdd', which SQL Server reads whatever its date format.
    ''' </summary>
    Public Function NormalizeDateText(text As String) As String
        Dim value As DateTime
        If Regex.IsMatch(text, "^\d{8}$") AndAlso DateTime.TryParseExact(text, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then Return TSqlFunctions.FormatDate(value)
        If Not Regex.IsMatch(text, "^\s*\d{1,2}/\d{1,2}/\d{4}(\s+\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?(\s*[AaPp][Mm])?)?\s*$") Then Return text
        If TSqlFunctions.TryParseDate(text, value) Then Return TSqlFunctions.FormatDate(value)
        Return text
    End Function

    Private Function NextIndex(tokens As List(Of Token), i As Integer) As Integer
        Return If(i + 1 < tokens.Count, i + 1, -1)
    End Function

    ''' <summary>Rewrites DML and SELECT statements, token by token.</summary>
    Private Function Rewrite(tokens As List(Of Token)) As List(Of Token)
        ' Text joining is chosen only by a text literal beside +, so two varchar columns added
        ' here are added as numbers by SQLite, and '5' + 1 gives '51', while SQL Server joins the
        ' columns and gives 6.
        Dim output As New List(Of Token)
        ' For each open parenthesis depth at which a SELECT TOP n stands, the n to put back as LIMIT.
        Dim limits As New Dictionary(Of Integer, String)
        Dim depth As Integer = 0
        Dim i As Integer = 0
        While i < tokens.Count
            Dim t As Token = tokens(i)
            Dim nextToken As Token = If(i + 1 < tokens.Count, tokens(i + 1), Nothing)
            If t.IsSymbol("(") Then
                depth += 1
                output.Add(t)
            ElseIf t.IsSymbol(")") Then
                If limits.ContainsKey(depth) Then
                    output.Add(New Token(Kind.Word, "LIMIT " & limits(depth)))
                    limits.Remove(depth)
                End If
                depth -= 1
                output.Add(t)
            ElseIf t.IsWord("top") AndAlso output.Count > 0 AndAlso output.Last().IsWord("select", "distinct") Then
                If nextToken IsNot Nothing AndAlso nextToken.Kind = Kind.Number Then
                    limits(depth) = nextToken.Value
                    i += 1
                ElseIf nextToken IsNot Nothing AndAlso nextToken.IsSymbol("(") AndAlso i + 3 < tokens.Count Then
                    limits(depth) = tokens(i + 2).Value
                    i += 3
                End If
            ElseIf t.IsWord("insert") AndAlso nextToken IsNot Nothing AndAlso Not nextToken.IsWord("into") Then
                output.Add(t)
                output.Add(New Token(Kind.Word, "INTO"))
            ElseIf t.IsWord("isnull") AndAlso nextToken IsNot Nothing AndAlso nextToken.IsSymbol("(") Then
                output.Add(New Token(Kind.Word, "IFNULL"))
            ElseIf t.IsWord("len") AndAlso nextToken IsNot Nothing AndAlso nextToken.IsSymbol("(") Then
                ' SQLite's LENGTH counts trailing spaces, which SQL Server's LEN leaves out: 'ab
                ' ' is 4 here and 2 there.
                output.Add(New Token(Kind.Word, "LENGTH"))
            ElseIf t.IsWord("getdate") AndAlso i + 4 < tokens.Count AndAlso tokens(i + 1).IsSymbol("(") AndAlso tokens(i + 2).IsSymbol(")") AndAlso (tokens(i + 3).IsSymbol("+") OrElse tokens(i + 3).IsSymbol("-")) AndAlso tokens(i + 4).Kind = Kind.Number Then
                ' GETDATE() + n is n days on.
                output.Add(New Token(Kind.Word, "dateadd('dd', " & tokens(i + 3).Value & tokens(i + 4).Value & ", getdate())"))
                ' dateadd truncates n, so GETDATE() + 0.5 adds nothing here, while SQL Server adds
                ' half a day.
                i += 4
            ElseIf t.IsWord("convert") AndAlso nextToken IsNot Nothing AndAlso nextToken.IsSymbol("(") Then
                ' CONVERT(type, value[, style]) calls tsql_convert('type', value[, style]).
                Dim typeName As New StringBuilder
                Dim j As Integer = i + 2
                While j < tokens.Count AndAlso Not tokens(j).IsSymbol(",")
                    typeName.Append(tokens(j).Value)
                    j += 1
                End While
                output.Add(New Token(Kind.Word, "tsql_convert"))
                output.Add(New Token(Kind.Symbol, "("))
                output.Add(New Token(Kind.Text, Quote(typeName.ToString())))
                depth += 1
                i = j
                Continue While
            ElseIf t.IsWord("dateadd", "datediff", "datepart") AndAlso i + 2 < tokens.Count AndAlso tokens(i + 1).IsSymbol("(") AndAlso tokens(i + 2).Kind = Kind.Word Then
                output.Add(t)
                output.Add(tokens(i + 1))
                output.Add(New Token(Kind.Text, Quote(tokens(i + 2).Value)))
                depth += 1
                i += 2
            ElseIf t.IsSymbol("+") AndAlso ((output.Count > 0 AndAlso output.Last().Kind = Kind.Text) OrElse (nextToken IsNot Nothing AndAlso nextToken.Kind = Kind.Text)) Then
                ' + next to text joins text.
                output.Add(New Token(Kind.Symbol, "||"))
            Else
                output.Add(t)
            End If
            i += 1
        End While
        If limits.ContainsKey(0) Then output.Add(New Token(Kind.Word, "LIMIT " & limits(0)))
        Return output
    End Function

    ''' <summary>
    ''' In CREATE TABLE, "int IDENTITY(1,1) [PRIMARY KEY]" becomes SQLite's auto-numbered key,
    ''' text columns compare without case as SQL Server's default collation does, and datetime
    ''' columns compare as dates whatever form their text has.
    ''' </summary>
    Private Function RewriteCreateTable(tokens As List(Of Token)) As List(Of Token)
        Dim output As New List(Of Token)
        Dim depth As Integer = 0
        Dim position As Integer = 0
        Dim i As Integer = 0
        While i < tokens.Count
            Dim t As Token = tokens(i)
            If t.IsSymbol("(") Then
                depth += 1
                If depth = 1 Then position = 0
                output.Add(t)
            ElseIf t.IsSymbol(")") Then
                depth -= 1
                output.Add(t)
            ElseIf t.IsSymbol(",") AndAlso depth = 1 Then
                position = 0
                output.Add(t)
            ElseIf depth = 1 AndAlso position = 1 AndAlso t.Kind = Kind.Word Then
                ' The column's type.
                position += 1
                Dim size As String = ""
                If i + 3 < tokens.Count AndAlso tokens(i + 1).IsSymbol("(") AndAlso tokens(i + 3).IsSymbol(")") Then
                    size = "(" & If(tokens(i + 2).IsWord("max"), "4000", tokens(i + 2).Value) & ")"
                    i += 3
                End If
                If i + 1 < tokens.Count AndAlso tokens(i + 1).IsWord("identity") Then
                    ' Seed and increment are skipped, so IDENTITY(100, 5) numbers rows 1, 2, 3
                    ' here, while SQL Server starts at 100 and steps by 5; the key also becomes
                    ' integer whatever type the column declared.
                    output.Add(New Token(Kind.Word, "integer primary key autoincrement"))
                    i += 1
                    If i + 1 < tokens.Count AndAlso tokens(i + 1).IsSymbol("(") Then
                        While Not tokens(i).IsSymbol(")")
                            i += 1
                        End While
                    End If
                    If i + 2 < tokens.Count AndAlso tokens(i + 1).IsWord("primary") Then i += 2
                ElseIf TextTypes.Contains(t.Value.ToLowerInvariant()) Then
                    output.Add(New Token(Kind.Word, t.Value.ToLowerInvariant() & size & " COLLATE tsqltext"))
                ElseIf DateTypes.Contains(t.Value.ToLowerInvariant()) Then
                    output.Add(New Token(Kind.Word, t.Value.ToLowerInvariant() & size & " COLLATE tsqldate"))
                Else
                    output.Add(New Token(Kind.Word, t.Value.ToLowerInvariant() & size))
                End If
            Else
                If depth = 1 AndAlso t.Kind <> Kind.Space Then position += 1
                output.Add(t)
            End If
            i += 1
        End While
        Return output
    End Function
End Module
