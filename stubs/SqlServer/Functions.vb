' Stands in for SQL Server's built-in functions: each T-SQL function call is written as the MariaDB
' expression with the same result (ISNULL, LEN, CHARINDEX, DATEADD/DATEDIFF/DATEPART, CONVERT styles ...).
Imports System.Text
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Partial Public Class Translator

    Private Function Arg(f As FunctionCall, i As Integer) As String
        Return Em(f.Parameters(i))
    End Function

    Private Function Func(f As FunctionCall) As String
        Dim name = f.FunctionName.Value
        Dim lname = name.ToLowerInvariant()
        Dim n = f.Parameters.Count
        If TypeOf f.CallTarget Is MultiPartIdentifierCallTarget Then
            ' dbo.fn(...) / db.dbo.fn(...): a user function in that database.
            Dim parts = CType(f.CallTarget, MultiPartIdentifierCallTarget).MultiPartIdentifier.Identifiers
            Dim prefix = If(parts.Count >= 2, Q(parts(0).Value) & ".", "")
            Return prefix & Q(name) & "(" & Args(f.Parameters) & ")"
        End If
        If TypeOf f.CallTarget Is ExpressionCallTarget Then
            ' (SELECT ... FOR XML PATH(''), TYPE).value('.', 'nvarchar(max)') is the text itself.
            Return Em(CType(f.CallTarget, ExpressionCallTarget).Expression)
        End If
        Dim over = If(f.OverClause IsNot Nothing, " " & Generic(f.OverClause), "")
        Select Case lname
            Case "isnull"
                Dim k = Kind(f.Parameters(0))
                Return "IFNULL(" & Arg(f, 0) & ", " & DateOr(f.Parameters(1), k = "D") & ")"
            Case "getdate", "sysdatetime", "current_timestamp" : Return "NOW(3)"
            Case "getutcdate", "sysutcdatetime" : Return "UTC_TIMESTAMP(3)"
            Case "len" : Return "CHAR_LENGTH(RTRIM(" & Arg(f, 0) & "))"
            Case "datalength" : Return "OCTET_LENGTH(" & Arg(f, 0) & ")"
            Case "charindex" : Return "LOCATE(" & Args(f.Parameters) & ")"
            Case "patindex" : Return "tds.patindex(" & Args(f.Parameters) & ")"
            Case "replicate" : Return "REPEAT(" & Args(f.Parameters) & ")"
            Case "str"
                Dim len = If(n > 1, Arg(f, 1), "10"), dec = If(n > 2, Arg(f, 2), "0")
                Return "LPAD(ROUND(" & Arg(f, 0) & ", " & dec & "), " & len & ", ' ')"
            Case "newid" : Return "UUID()"
            ' With an id argument this gives NULL, whereas SQL Server's DB_NAME returns the name
            ' of the database with that id.
            Case "db_name" : Return If(n = 0, "DATABASE()", "NULL")
            Case "db_id"
                ' The id here is a CRC32 of the lowercased schema name masked to 31 bits, not the
                ' id SQL Server assigns, so it need not match a real database id.
                Return If(n = 0, "(CRC32(LOWER(DATABASE())) & 2147483647)", "(SELECT CRC32(LOWER(SCHEMA_NAME)) & 2147483647 FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = " & Arg(f, 0) & ")")
            Case "object_id" : Return ObjectId(f)
            Case "col_length"
                Return "(SELECT IF(DATA_TYPE IN ('longtext','longblob','mediumtext','text'), -1, CHARACTER_OCTET_LENGTH) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = " &
                    Arg(f, 0) & " AND COLUMN_NAME = " & Arg(f, 1) & ")"
            Case "quotename"
                If n > 1 Then
                    Dim qc = Arg(f, 1)
                    Return "CONCAT(" & qc & ", REPLACE(" & Arg(f, 0) & ", " & qc & ", CONCAT(" & qc & ", " & qc & ")), " & qc & ")"
                End If
                Return "CONCAT('[', REPLACE(" & Arg(f, 0) & ", ']', ']]'), ']')"
            Case "dateadd" : Return DateAdd(f)
            Case "datediff" : Return DateDiff(DatePartName(f.Parameters(0)), DateVal(f.Parameters(1), True), DateVal(f.Parameters(2), True))
            Case "datepart" : Return DatePart(DatePartName(f.Parameters(0)), DateVal(f.Parameters(1), True))
            Case "datename"
                Dim part = DatePartName(f.Parameters(0)), d = DateVal(f.Parameters(1), True)
                If part = "month" Then Return "MONTHNAME(" & d & ")"
                If part = "weekday" Then Return "DAYNAME(" & d & ")"
                Return "CAST(" & DatePart(part, d) & " AS CHAR)"
            Case "year", "month", "day" : Return name.ToUpperInvariant() & "(" & DateVal(f.Parameters(0), True) & ")"
            Case "eomonth" : Return "LAST_DAY(" & DateVal(f.Parameters(0), True) & ")"
            Case "datefromparts" : Return "MAKEDATE(" & Arg(f, 0) & ", 1) + INTERVAL (" & Arg(f, 1) & " - 1) MONTH + INTERVAL (" & Arg(f, 2) & " - 1) DAY"
            Case "format" : Return FormatCall(f)
            Case "isnumeric"
                Return "(CAST(" & Arg(f, 0) & " AS CHAR) REGEXP '^[[:space:]]*[-+]?([0-9]+[.]?[0-9]*|[.][0-9]+)([eE][-+]?[0-9]+)?[[:space:]]*$')"
            Case "isdate" : Return "(tds.todate(" & Arg(f, 0) & ") IS NOT NULL)"
            Case "square" : Return "POW(" & Arg(f, 0) & ", 2)"
            Case "power" : Return "POW(" & Args(f.Parameters) & ")"
            Case "log" : Return If(n = 2, "LOG(" & Arg(f, 1) & ", " & Arg(f, 0) & ")", "LN(" & Arg(f, 0) & ")")
            Case "char", "nchar" : Return "CHAR(" & Arg(f, 0) & " USING utf8mb4)"
            Case "unicode" : Return "ORD(" & Arg(f, 0) & ")"
            Case "stuff" : Return "INSERT(" & Args(f.Parameters) & ")"
            Case "count_big" : Return "COUNT(" & If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "") & Args(f.Parameters) & ")" & over
            Case "stdev" : Return "STDDEV_SAMP(" & Args(f.Parameters) & ")" & over
            Case "stdevp" : Return "STDDEV_POP(" & Args(f.Parameters) & ")" & over
            Case "var" : Return "VAR_SAMP(" & Args(f.Parameters) & ")" & over
            Case "varp" : Return "VAR_POP(" & Args(f.Parameters) & ")" & over
            Case "concat" : Return "CONCAT_WS(''" & String.Concat(f.Parameters.Select(Function(x) ", " & Em(x))) & ")"
            Case "concat_ws" : Return "CONCAT_WS(" & Args(f.Parameters) & ")"
            Case "round"
                If n = 3 Then Return "IF(" & Arg(f, 2) & " = 0, ROUND(" & Arg(f, 0) & ", " & Arg(f, 1) & "), TRUNCATE(" & Arg(f, 0) & ", " & Arg(f, 1) & "))"
                Return "ROUND(" & Args(f.Parameters) & ")"
            ' IDENT_CURRENT's table argument is dropped, so both calls give this connection's last
            ' insert id, while SQL Server's IDENT_CURRENT reports the last identity of the named
            ' table from any session.
            Case "scope_identity", "ident_current" : Return "LAST_INSERT_ID()"
            ' Every user and login function yields the fixed text 'dbo', while SQL Server reports
            ' the actual user or login of the session.
            Case "user_name", "suser_name", "suser_sname", "current_user", "system_user", "session_user" : Return "'dbo'"
            Case "host_name" : Return "@@hostname"
            ' APP_NAME and ERROR_MESSAGE give an empty string here, while SQL Server gives the
            ' client's application name and, inside CATCH, the caught error's text.
            Case "app_name" : Return "''"
            Case "error_message" : Return "''"
            ' Inside a stored program this is always 0, while ERROR_NUMBER in a SQL Server CATCH
            ' block gives the number of the caught error.
            Case "error_number" : Return If(native IsNot Nothing, "0", frame.LastError.ToString())
            Case "choose" : Return "ELT(" & Args(f.Parameters) & ")"
            Case "string_agg" : Return "GROUP_CONCAT(" & Arg(f, 0) & " SEPARATOR " & Arg(f, 1) & ")"
            Case "trim", "ltrim", "rtrim", "upper", "lower", "substring", "replace", "reverse", "abs", "floor", "ceiling",
                 "sign", "sqrt", "exp", "pi", "rand", "sin", "cos", "tan", "asin", "acos", "atan", "atn2", "degrees", "radians",
                 "coalesce", "nullif", "ascii", "space", "log10", "soundex"
                Return lname.ToUpperInvariant() & "(" & Args(f.Parameters) & ")"
            Case "max", "min", "sum", "avg", "count", "row_number", "rank", "dense_rank", "ntile", "lag", "lead",
                 "first_value", "last_value", "cume_dist", "percent_rank"
                Return lname.ToUpperInvariant() & "(" & If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "") & Args(f.Parameters) & ")" & over
        End Select
        Return name & "(" & Args(f.Parameters) & ")" & over
    End Function

    ''' <summary>OBJECT_ID('[dbo].[x]') as an id computed from the catalog, or NULL.</summary>
    Private Function ObjectId(f As FunctionCall) As String
        Dim lit = TryCast(f.Parameters(0), StringLiteral)
        If lit Is Nothing Then Return "tds.object_id(DATABASE(), " & Arg(f, 0) & ")"
        Dim parts = SplitName(lit.Value)
        Dim nm = parts(parts.Count - 1)
        Dim odb = If(parts.Count >= 3 AndAlso parts(0) <> "", parts(0), Db)
        If nm.StartsWith("#") Then
            ' A temporary-table name such as #x or tempdb..#x always yields NULL here, even when
            ' that table exists, while SQL Server returns its id through tempdb.
            Return "(SELECT 1 FROM information_schema.TABLES WHERE 0)"
        End If
        Return "tds.object_id(" & SqlString(odb) & ", " & SqlString(nm) & ")"
    End Function

    ''' <summary>The date part name of DATEADD/DATEDIFF/DATEPART (day, dd, d ... all become "day").</summary>
    Private Shared Function DatePartName(e As ScalarExpression) As String
        Dim t As String
        If TypeOf e Is ColumnReferenceExpression Then
            t = CType(e, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last().Value
        ElseIf TypeOf e Is Literal Then
            t = CType(e, Literal).Value
        Else
            t = e.ToString()
        End If
        Select Case t.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "quarter", "qq", "q" : Return "quarter"
            Case "month", "mm", "m" : Return "month"
            Case "dayofyear", "dy", "y" : Return "dayofyear"
            Case "day", "dd", "d" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "weekday", "dw", "w" : Return "weekday"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case "millisecond", "ms" : Return "millisecond"
            Case Else : Return t.ToLowerInvariant()
        End Select
    End Function

    Private Function DateAdd(f As FunctionCall) As String
        Dim part = DatePartName(f.Parameters(0))
        Dim amount = Arg(f, 1), d = DateVal(f.Parameters(2), True)
        Select Case part
            Case "year" : Return "(" & d & " + INTERVAL (" & amount & ") YEAR)"
            Case "quarter" : Return "(" & d & " + INTERVAL (" & amount & ") QUARTER)"
            Case "month" : Return "(" & d & " + INTERVAL (" & amount & ") MONTH)"
            Case "week" : Return "(" & d & " + INTERVAL (" & amount & ") WEEK)"
            Case "hour" : Return "(" & d & " + INTERVAL (" & amount & ") HOUR)"
            Case "minute" : Return "(" & d & " + INTERVAL (" & amount & ") MINUTE)"
            Case "second" : Return "(" & d & " + INTERVAL (" & amount & ") SECOND)"
            Case "millisecond" : Return "(" & d & " + INTERVAL ((" & amount & ") * 1000) MICROSECOND)"
            ' Microsecond, nanosecond and unrecognised parts also land here and add days, while
            ' SQL Server adds those units and rejects a part it does not know.
            Case Else : Return "(" & d & " + INTERVAL (" & amount & ") DAY)"
        End Select
    End Function

    ''' <summary>DATEDIFF counts boundaries crossed, as in SQL Server.</summary>
    Private Shared Function DateDiff(part As String, a As String, b As String) As String
        Select Case part
            Case "year" : Return "(YEAR(" & b & ") - YEAR(" & a & "))"
            Case "quarter" : Return "((YEAR(" & b & ") * 4 + QUARTER(" & b & ")) - (YEAR(" & a & ") * 4 + QUARTER(" & a & ")))"
            Case "month" : Return "((YEAR(" & b & ") * 12 + MONTH(" & b & ")) - (YEAR(" & a & ") * 12 + MONTH(" & a & ")))"
            Case "week" : Return "((TO_DAYS(" & b & ") - DAYOFWEEK(" & b & ")) - (TO_DAYS(" & a & ") - DAYOFWEEK(" & a & "))) DIV 7"
            Case "hour" : Return "TIMESTAMPDIFF(HOUR, DATE_FORMAT(" & a & ", '%Y-%m-%d %H:00:00'), DATE_FORMAT(" & b & ", '%Y-%m-%d %H:00:00'))"
            Case "minute" : Return "TIMESTAMPDIFF(MINUTE, DATE_FORMAT(" & a & ", '%Y-%m-%d %H:%i:00'), DATE_FORMAT(" & b & ", '%Y-%m-%d %H:%i:00'))"
            Case "second" : Return "TIMESTAMPDIFF(SECOND, DATE_FORMAT(" & a & ", '%Y-%m-%d %H:%i:%s'), DATE_FORMAT(" & b & ", '%Y-%m-%d %H:%i:%s'))"
            Case "millisecond" : Return "(TIMESTAMPDIFF(MICROSECOND, " & a & ", " & b & ") DIV 1000)"
            Case Else : Return "DATEDIFF(" & b & ", " & a & ")"
        End Select
    End Function

    Private Shared Function DatePart(part As String, d As String) As String
        Select Case part
            Case "year" : Return "YEAR(" & d & ")"
            Case "quarter" : Return "QUARTER(" & d & ")"
            Case "month" : Return "MONTH(" & d & ")"
            Case "dayofyear" : Return "DAYOFYEAR(" & d & ")"
            ' Weeks start on Sunday whatever SET DATEFIRST says, and the weekday case below always
            ' numbers Sunday as 1, while SQL Server's DATEPART week and weekday follow DATEFIRST.
            Case "week" : Return "(FLOOR((DAYOFYEAR(" & d & ") + DAYOFWEEK(MAKEDATE(YEAR(" & d & "), 1)) - 2) / 7) + 1)"
            Case "weekday" : Return "DAYOFWEEK(" & d & ")"
            Case "hour" : Return "HOUR(" & d & ")"
            Case "minute" : Return "MINUTE(" & d & ")"
            Case "second" : Return "SECOND(" & d & ")"
            Case "millisecond" : Return "FLOOR(MICROSECOND(" & d & ") / 1000)"
            Case Else : Return "DAY(" & d & ")"
        End Select
    End Function

    ''' <summary>FORMAT(value, '.NET format'): dates through DATE_FORMAT, numbers through FORMAT/ROUND.</summary>
    Private Function FormatCall(f As FunctionCall) As String
        Dim fmt = TryCast(f.Parameters(1), StringLiteral)
        ' A format that is not a literal is ignored and the value is only cast to text, whereas
        ' SQL Server applies whatever format the expression yields.
        If fmt Is Nothing Then Return "CAST(" & Arg(f, 0) & " AS CHAR)"
        Dim k = Kind(f.Parameters(0))
        Dim fs = fmt.Value
        Dim numeric = k = "I" OrElse k = "N" OrElse System.Text.RegularExpressions.Regex.IsMatch(fs, "^[NnFfCcPp]\d*$|^[#0,.]+$")
        If Not numeric Then Return NetDateFormat(DateVal(f.Parameters(0), True), fs)
        Dim m = System.Text.RegularExpressions.Regex.Match(fs, "^([NnFf])(\d*)$")
        If m.Success Then
            Dim dec = If(m.Groups(2).Value = "", "2", m.Groups(2).Value)
            If m.Groups(1).Value.ToUpperInvariant() = "N" Then Return "FORMAT(" & Arg(f, 0) & ", " & dec & ")"
            Return "CAST(ROUND(" & Arg(f, 0) & ", " & dec & ") AS DECIMAL(38, " & dec & "))"
        End If
        Dim dot = fs.IndexOf("."c)
        Dim places = If(dot < 0, 0, fs.Length - dot - 1)
        If fs.Contains(",") Then Return "FORMAT(" & Arg(f, 0) & ", " & places & ")"
        Return "CAST(CAST(ROUND(" & Arg(f, 0) & ", " & places & ") AS DECIMAL(38, " & places & ")) AS CHAR)"
    End Function

    ''' <summary>A .NET date format string (dd-MMM-yyyy ...) as DATE_FORMAT.</summary>
    Private Shared Function NetDateFormat(d As String, fmt As String) As String
        ' fff maps to %f, which in MariaDB gives six digits of microseconds, where .NET's fff
        ' gives three digits of milliseconds.
        Dim map = {("yyyy", "%Y"), ("yy", "%y"), ("MMMM", "%M"), ("MMM", "%b"), ("MM", "%m"), ("M", "%c"), ("dddd", "%W"), ("ddd", "%a"),
                   ("dd", "%d"), ("d", "%e"), ("HH", "%H"), ("H", "%k"), ("hh", "%h"), ("h", "%l"), ("mm", "%i"), ("ss", "%s"),
                   ("tt", "%p"), ("fff", "%f")}
        Dim sb As New StringBuilder()
        Dim i = 0
        While i < fmt.Length
            Dim hit = False
            For Each m In map
                If String.CompareOrdinal(fmt, i, m.Item1, 0, m.Item1.Length) = 0 Then
                    sb.Append(m.Item2) : i += m.Item1.Length : hit = True : Exit For
                End If
            Next
            If Not hit Then
                Dim c = fmt(i)
                If c = "'"c OrElse c = """"c Then
                    Dim j = fmt.IndexOf(c, i + 1)
                    If j < 0 Then j = fmt.Length
                    sb.Append(fmt.Substring(i + 1, j - i - 1).Replace("%", "%%")) : i = j + 1
                Else
                    If c = "\"c AndAlso i + 1 < fmt.Length Then i += 1 : c = fmt(i)
                    sb.Append(If(c = "%"c, "%%", c.ToString())) : i += 1
                End If
            End If
        End While
        Return "DATE_FORMAT(" & d & ", " & SqlString(sb.ToString()) & ")"
    End Function

    ''' <summary>CONVERT style number as (DATE_FORMAT pattern, extra) for date &lt;-&gt; text.</summary>
    Private Shared Function StylePattern(style As Integer) As String
        Select Case style
            Case 1 : Return "%m/%d/%y"
            Case 101 : Return "%m/%d/%Y"
            Case 2 : Return "%y.%m.%d"
            Case 102 : Return "%Y.%m.%d"
            Case 3 : Return "%d/%m/%y"
            Case 103 : Return "%d/%m/%Y"
            Case 4 : Return "%d.%m.%y"
            Case 104 : Return "%d.%m.%Y"
            Case 5 : Return "%d-%m-%y"
            Case 105 : Return "%d-%m-%Y"
            Case 6 : Return "%d %b %y"
            Case 106 : Return "%d %b %Y"
            Case 7 : Return "%b %d, %y"
            Case 107 : Return "%b %d, %Y"
            Case 8, 108, 24 : Return "%H:%i:%s"
            Case 10 : Return "%m-%d-%y"
            Case 110 : Return "%m-%d-%Y"
            Case 11 : Return "%y/%m/%d"
            Case 111 : Return "%Y/%m/%d"
            Case 12 : Return "%y%m%d"
            Case 112 : Return "%Y%m%d"
            Case 20, 120 : Return "%Y-%m-%d %H:%i:%s"
            Case 23 : Return "%Y-%m-%d"
            Case 22 : Return "%m/%d/%y %r"
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>A date as text in a CONVERT style (0/100 is SQL Server's default "Mon dd yyyy hh:miAM").</summary>
    Private Shared Function DateToText(d As String, style As Integer) As String
        Dim pat = StylePattern(style)
        If pat IsNot Nothing Then Return "DATE_FORMAT(" & d & ", '" & pat & "')"
        Dim ms = "LEFT(DATE_FORMAT(" & d & ", '%f'), 3)"
        Dim mon = "CONCAT(DATE_FORMAT(" & d & ", '%b '), LPAD(DAY(" & d & "), 2, ' '), DATE_FORMAT(" & d & ", ' %Y '), LPAD(DATE_FORMAT(" & d & ", '%l'), 2, ' ')"
        Select Case style
            Case 9, 109 : Return mon & ", DATE_FORMAT(" & d & ", ':%i:%s:'), " & ms & ", DATE_FORMAT(" & d & ", '%p'))"
            Case 13, 113 : Return "CONCAT(DATE_FORMAT(" & d & ", '%d %b %Y %H:%i:%s:'), " & ms & ")"
            Case 14, 114 : Return "CONCAT(DATE_FORMAT(" & d & ", '%H:%i:%s:'), " & ms & ")"
            Case 21, 25, 121 : Return "CONCAT(DATE_FORMAT(" & d & ", '%Y-%m-%d %H:%i:%s.'), " & ms & ")"
            Case 126, 127 : Return "CONCAT(DATE_FORMAT(" & d & ", '%Y-%m-%dT%H:%i:%s.'), " & ms & ")"
            Case Else : Return mon & ", DATE_FORMAT(" & d & ", ':%i%p'))"
        End Select
    End Function

    ''' <summary>CAST / CONVERT to a T-SQL type.</summary>
    Private Function CastTo(dt As DataTypeReference, arg As ScalarExpression, styleExpr As ScalarExpression, isCast As Boolean) As String
        Dim tn = TypeName(dt)
        Dim b = TypeBase(tn)
        Dim targs = TypeArgs(tn)
        Dim k = Kind(arg)
        Dim style = -1
        If styleExpr IsNot Nothing Then
            Dim lit = TryCast(styleExpr, IntegerLiteral)
            If lit IsNot Nothing Then style = CInt(lit.Value)
        End If
        Select Case KindOfType(tn)
            Case "S"
                Dim text As String
                If k = "D" Then
                    text = DateToText(Em(arg), If(style < 0, 0, style))
                ElseIf b = "uniqueidentifier" Then
                    text = "CAST(" & Em(arg) & " AS CHAR(36))"
                Else
                    text = "CAST(" & Em(arg) & " AS CHAR)"
                End If
                Dim len As Integer
                If targs.Length > 0 AndAlso Integer.TryParse(targs(0), len) Then Return "LEFT(" & text & ", " & len & ")"
                If targs.Length = 0 AndAlso b <> "text" AndAlso b <> "ntext" AndAlso b <> "xml" AndAlso b <> "uniqueidentifier" Then Return "LEFT(" & text & ", 30)"
                Return text
            Case "I"
                If b = "bit" Then Return "(" & Em(arg) & " <> 0)"
                If k = "I" Then Return Em(arg)
                If k = "N" Then Return "CAST(TRUNCATE(" & Em(arg) & ", 0) AS SIGNED)"
                ' Only whole days since 1900-01-01 are counted and the time is dropped, while SQL
                ' Server's cast of a datetime to int rounds, so a time of noon or later counts as
                ' the next day.
                If k = "D" Then Return "DATEDIFF(" & Em(arg) & ", '1900-01-01')"
                Return "CAST(" & Em(arg) & " AS SIGNED)"
            Case "N"
                If b = "float" OrElse b = "real" Then Return "CAST(" & Em(arg) & " AS DOUBLE)"
                Dim pr = If(targs.Length > 0, targs(0), "18"), sc = If(targs.Length > 1, targs(1), "0")
                If b = "money" Then pr = "19" : sc = "4"
                If b = "smallmoney" Then pr = "10" : sc = "4"
                Return "CAST(" & Em(arg) & " AS DECIMAL(" & pr & ", " & sc & "))"
            Case "D"
                Dim d As String
                If TypeOf arg Is StringLiteral Then
                    Dim pd = ParseDate(CType(arg, StringLiteral).Value)
                    d = If(pd.HasValue, "CAST(" & IsoLiteral(pd.Value) & " AS DATETIME(3))", "tds.todate(" & Em(arg) & ")")
                ElseIf k = "D" Then
                    d = Em(arg)
                ElseIf k = "I" OrElse k = "N" Then
                    d = "(TIMESTAMP'1900-01-01 00:00:00' + INTERVAL (" & Em(arg) & ") DAY)"
                ElseIf style >= 0 AndAlso StylePattern(style) IsNot Nothing Then
                    d = "STR_TO_DATE(" & Em(arg) & ", '" & StylePattern(style) & "')"
                Else
                    d = "tds.todate(" & Em(arg) & ")"
                End If
                If b = "date" Then Return "DATE(" & d & ")"
                If b = "time" Then Return "CAST(" & d & " AS TIME)"
                Return d
            Case "B"
                Return "CAST(" & Em(arg) & " AS BINARY)"
        End Select
        Return Em(arg)
    End Function
End Class
