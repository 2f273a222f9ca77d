' Part of the SQL Server stand-in: the T-SQL functions and collations that SQLite lacks, added
' to its connection. Datetime values are kept as text 'yyyy-MM-dd HH:mm:ss.fff'.

Public Module TSqlFunctions
    Private ReadOnly DateFormats() As String = {
        "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
        "M/d/yyyy H:mm:ss.FFFFFFF", "M/d/yyyy h:mm:ss tt", "M/d/yyyy h:mm tt", "M/d/yyyy H:mm", "M/d/yyyy",
        "d MMM yyyy HH:mm:ss:fff", "d MMM yyyy HH:mm:ss", "MMM d yyyy h:mmtt"}

    Public Function FormatDate(value As DateTime) As String
        Return value.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    Public Function TryParseDate(value As Object, ByRef result As DateTime) As Boolean
        If TypeOf value Is DateTime Then
            result = CType(value, DateTime)
            Return True
        End If
        If TypeOf value IsNot String Then Return False
        Return DateTime.TryParseExact(CStr(value).Trim(), DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, result)
    End Function

    Public Function IsStoredDate(value As Object) As Boolean
        Return TypeOf value Is String AndAlso Regex.IsMatch(CStr(value), "^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}(\.\d{3})?$")
    End Function

    Private Function ToDate(value As Object) As DateTime
        Dim result As DateTime
        If Not TryParseDate(value, result) Then Throw New FormatException("Conversion failed when converting date and/or time from character string.")
        Return result
    End Function

    Public Sub Register(connection As SqliteConnection)
        ' GETDATE here gives text in whole milliseconds, while SQL Server's datetime rounds to
        ' steps of .000, .003 or .007 seconds.
        connection.CreateFunction("getdate", Function() FormatDate(DateTime.Now), False)
        connection.CreateFunction(Of String, Object, Object, String)("dateadd", Function(part, number, value) If(value Is Nothing, Nothing, FormatDate(DateAdd(part, CInt(Math.Truncate(Convert.ToDouble(number, CultureInfo.InvariantCulture))), ToDate(value)))), True)
        connection.CreateFunction(Of String, Object, Object, Object)("datediff", Function(part, first, last) If(first Is Nothing OrElse last Is Nothing, Nothing, CObj(DateDiff(part, ToDate(first), ToDate(last)))), True)
        connection.CreateFunction(Of Object, Object)("day", Function(value) If(value Is Nothing, Nothing, CObj(ToDate(value).Day)), True)
        connection.CreateFunction(Of Object, Object)("month", Function(value) If(value Is Nothing, Nothing, CObj(ToDate(value).Month)), True)
        connection.CreateFunction(Of Object, Object)("year", Function(value) If(value Is Nothing, Nothing, CObj(ToDate(value).Year)), True)
        connection.CreateFunction(Of String, Object, Object)("tsql_convert", Function(typeName, value) ConvertValue(typeName, value, Nothing), True)
        connection.CreateFunction(Of String, Object, Object, Object)("tsql_convert", Function(typeName, value, style) ConvertValue(typeName, value, style), True)
        connection.CreateCollation("tsqltext", Function(x, y) CultureInfo.InvariantCulture.CompareInfo.Compare(x.TrimEnd(" "c), y.TrimEnd(" "c), CompareOptions.IgnoreCase Or CompareOptions.IgnoreWidth Or CompareOptions.IgnoreKanaType))
        connection.CreateCollation("tsqldate", AddressOf CompareDates)
    End Sub

    Private Function CompareDates(x As String, y As String) As Integer
        Dim first, second As DateTime
        If TryParseDate(x, first) AndAlso TryParseDate(y, second) Then Return first.CompareTo(second)
        Return String.CompareOrdinal(x, y)
    End Function

    ''' <summary>
    ''' Quarter, weekday and millisecond throw here, while SQL Server's DATEADD accepts them.
    ''' </summary>
    Private Function DateAdd(part As String, number As Integer, value As DateTime) As DateTime
        Select Case part.ToLowerInvariant()
            Case "yy", "yyyy", "year" : Return value.AddYears(number)
            Case "mm", "m", "month" : Return value.AddMonths(number)
            Case "dd", "d", "day", "dy", "y", "dayofyear" : Return value.AddDays(number)
            Case "wk", "ww", "week" : Return value.AddDays(7 * number)
            Case "hh", "hour" : Return value.AddHours(number)
            Case "mi", "n", "minute" : Return value.AddMinutes(number)
            Case "ss", "s", "second" : Return value.AddSeconds(number)
            Case Else : Throw New FormatException("'" & part & "' is not a recognized dateadd option.")
        End Select
    End Function

    ''' <summary>As SQL Server counts it: the number of boundaries of the part crossed.</summary>
    Private Function DateDiff(part As String, first As DateTime, last As DateTime) As Long
        ' Week, quarter, dayofyear and millisecond throw here, while SQL Server's DATEDIFF counts
        ' those boundaries as well.
        Select Case part.ToLowerInvariant()
            Case "yy", "yyyy", "year" : Return last.Year - first.Year
            Case "mm", "m", "month" : Return (last.Year - first.Year) * 12 + last.Month - first.Month
            Case "dd", "d", "day" : Return CLng((last.Date - first.Date).TotalDays)
            Case "hh", "hour" : Return CLng((Trim(last, TimeSpan.TicksPerHour) - Trim(first, TimeSpan.TicksPerHour)).TotalHours)
            Case "mi", "n", "minute" : Return CLng((Trim(last, TimeSpan.TicksPerMinute) - Trim(first, TimeSpan.TicksPerMinute)).TotalMinutes)
            Case "ss", "s", "second" : Return CLng((Trim(last, TimeSpan.TicksPerSecond) - Trim(first, TimeSpan.TicksPerSecond)).TotalSeconds)
            Case Else : Throw New FormatException("'" & part & "' is not a recognized datediff option.")
        End Select
    End Function

    Private Function Trim(value As DateTime, unit As Long) As DateTime
        Return New DateTime(value.Ticks - value.Ticks Mod unit)
    End Function

    ''' <summary>CONVERT(type, value[, style]): a datetime turned into text takes the style's form.</summary>
    Private Function ConvertValue(typeName As String, value As Object, style As Object) As Object
        If value Is Nothing Then Return Nothing
        Dim match As Match = Regex.Match(typeName.ToLowerInvariant(), "^(\w+)(\((\w+)\))?$")
        Dim baseType As String = match.Groups(1).Value
        Select Case baseType
            Case "varchar", "nvarchar", "char", "nchar"
                Dim text As String
                If IsStoredDate(value) Then
                    text = FormatStyle(ToDate(value), If(style Is Nothing, 0, Convert.ToInt32(style)))
                Else
                    text = Convert.ToString(value, CultureInfo.InvariantCulture)
                End If
                Dim size As Integer = 30
                If match.Groups(3).Success AndAlso match.Groups(3).Value <> "max" Then size = Integer.Parse(match.Groups(3).Value)
                Return If(text.Length > size, text.Substring(0, size), text)
            Case "int", "bigint", "smallint", "tinyint", "bit"
                ' Any value is truncated here, so CONVERT(bit, 5) gives 5 and CONVERT(int, '1.5')
                ' gives 1, while SQL Server gives 1 for the bit and fails on the text '1.5'.
                Return CLng(Math.Truncate(Convert.ToDouble(value, CultureInfo.InvariantCulture)))
            Case "float", "real", "money", "decimal", "numeric"
                Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
            Case "datetime", "smalldatetime", "date", "datetime2"
                Return FormatDate(If(baseType = "date", ToDate(value).Date, ToDate(value)))
            Case Else
                Throw New FormatException("Type " & typeName & " is not a defined system type.")
        End Select
    End Function

    Private Function FormatStyle(value As DateTime, style As Integer) As String
        Dim format As String
        Select Case style
            Case 101 : format = "MM/dd/yyyy"
            Case 103 : format = "dd/MM/yyyy"
            Case 104 : format = "dd.MM.yyyy"
            Case 105 : format = "dd-MM-yyyy"
            Case 108 : format = "HH:mm:ss"
            Case 111 : format = "yyyy/MM/dd"
            Case 112 : format = "yyyyMMdd"
            Case 13, 113 : format = "dd MMM yyyy HH:mm:ss:fff"
            Case 20, 120 : format = "yyyy-MM-dd HH:mm:ss"
            Case 21, 121 : format = "yyyy-MM-dd HH:mm:ss.fff"
            ' Styles not listed, such as 102 or 106, fall to this form here, while SQL Server
            ' gives each its own; for style 0 it also pads a one-digit day and hour with a space,
            ' which d and h here do not.
            Case Else : format = "MMM d yyyy h:mmtt"
        End Select
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function
End Module
