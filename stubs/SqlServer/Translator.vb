' Stands in for SQL Server's T-SQL dialect: parses T-SQL with ScriptDom and writes MariaDB SQL from the
' tree. Nodes that need no change are copied token by token (brackets become backticks, N'' becomes '');
' nodes whose meaning differs (TOP, ISNULL, string +, CONVERT styles, dates, UPDATE ... FROM, system
' catalogs ...) are rewritten here in general form, with column types from the MariaDB catalog.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Partial Public Class Translator
    Public Const NoName As String = "__noname"
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Private ReadOnly s As Session
    Private ReadOnly frame As Frame
    ''' <summary>Set while writing a MariaDB stored program: T-SQL variables become its local variables.</summary>
    Private native As RoutineContext
    Private ReadOnly scopes As New List(Of List(Of TRef))
    ''' <summary>Derived tables whose column types are being worked out (a guard against cycles).</summary>
    Private ReadOnly typing As New HashSet(Of QuerySpecification)

    Public Class ColumnHints
        Inherits List(Of String)
    End Class

    ''' <summary>One MariaDB statement to run for a T-SQL statement.</summary>
    Public Class Part
        Public Sql As String
        Public CurCmd As UShort
        Public Hints As ColumnHints
        Public Ddl As Boolean
        Public Fallback As String   ' tried when MariaDB finds the row too large
    End Class

    ''' <summary>A table visible in the current query (for typing columns).</summary>
    Private Class TRef
        Public Name As String       ' alias or table name used to qualify columns
        Public Db As String
        Public Table As String
        Public Derived As QueryExpression
        Public Pseudo As String     ' in a trigger, inserted/deleted: "NEW.", "OLD." or "NULL" (no row for this event)
    End Class

    Public Sub New(session As Session, frame As Frame)
        s = session : Me.frame = frame
    End Sub

    Private ReadOnly Property Db As String
        Get
            Return s.Db
        End Get
    End Property

    ' ================================================================ parsing and helpers

    Public Shared Function Parse(text As String) As TSqlScript
        Dim parser As New TSql160Parser(False)
        Dim errs As IList(Of ParseError) = Nothing
        Dim f = parser.Parse(New StringReader(text), errs)
        If errs.Count > 0 Then
            Dim e = errs(0)
            Dim near = ""
            Dim m = System.Text.RegularExpressions.Regex.Match(e.Message, "near (.*?)\.?$")
            If m.Success Then near = m.Groups(1).Value.Trim("'"c)
            ' The message here also carries the parser's line and text, which SQL Server keeps out
            ' of the message and sends in the token's line field.
            Throw New TsqlError(102, "Incorrect syntax near '" & near & "'. (line " & e.Line & ": " & e.Message & ")", 15)
        End If
        Return CType(f, TSqlScript)
    End Function

    Public Shared Function Q(name As String) As String
        Return "`" & name.TrimEnd().Replace("`", "``") & "`"
    End Function

    Public Shared Function SqlString(v As String) As String
        Return "'" & v.Replace("'", "''") & "'"
    End Function

    ''' <summary>A .NET value as a MariaDB literal.</summary>
    Public Shared Function Literal(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return "NULL"
        Select Case True
            Case TypeOf v Is String : Return SqlString(CStr(v))
            Case TypeOf v Is Date : Return "TIMESTAMP'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", Inv) & "'"
            Case TypeOf v Is Boolean : Return If(CBool(v), "1", "0")
            Case TypeOf v Is Byte()
                Dim b = CType(v, Byte())
                Return If(b.Length = 0, "''", "X'" & Convert.ToHexString(b) & "'")
            Case TypeOf v Is Double : Return CDbl(v).ToString("R", Inv)
            Case TypeOf v Is Single : Return CSng(v).ToString("R", Inv)
            Case TypeOf v Is Guid : Return SqlString(v.ToString())
            Case TypeOf v Is TimeSpan : Return SqlString(CType(v, TimeSpan).ToString())
            Case TypeOf v Is IFormattable : Return CType(v, IFormattable).ToString(Nothing, Inv)
            Case Else : Return SqlString(v.ToString())
        End Select
    End Function

    Public Shared Function AsText(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
        Return TdsType.ToText(v)
    End Function

    ''' <summary>"a.b.c" or "[a].[b]" into its parts.</summary>
    Public Shared Function SplitName(name As String) As List(Of String)
        Dim parts As New List(Of String)
        Dim sb As New StringBuilder()
        Dim inBr = False
        For Each c In name
            If c = "["c AndAlso Not inBr Then
                inBr = True
            ElseIf c = "]"c AndAlso inBr Then
                inBr = False
            ElseIf c = "."c AndAlso Not inBr Then
                parts.Add(sb.ToString()) : sb.Clear()
            Else
                sb.Append(c)
            End If
        Next
        parts.Add(sb.ToString())
        Return parts
    End Function

    ''' <summary>The sp_executesql declaration "@a int, @b nvarchar(10) output" as names and types.</summary>
    Public Shared Function ParseParamDecl(decl As String) As List(Of (Name As String, TypeName As String))
        Dim list As New List(Of (String, String))
        If decl.Trim() = "" Then Return list
        Dim st = CType(Parse("DECLARE " & System.Text.RegularExpressions.Regex.Replace(decl, "\b(output|out|readonly)\b", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)).Batches(0).Statements(0), DeclareVariableStatement)
        For Each d In st.Declarations
            list.Add((d.VariableName.Value, TypeName(d.DataType)))
        Next
        Return list
    End Function

    Public Shared Function IsAssignment(st As SelectStatement) As Boolean
        Dim q = TryCast(st.QueryExpression, QuerySpecification)
        Return q IsNot Nothing AndAlso q.SelectElements.Count > 0 AndAlso TypeOf q.SelectElements(0) Is SelectSetVariable
    End Function

    ''' <summary>The T-SQL type as lower-case text, e.g. "decimal(18,2)", "nvarchar(max)".</summary>
    Public Shared Function TypeName(dt As DataTypeReference) As String
        If dt Is Nothing Then Return "sql_variant"
        Dim name = dt.Name.BaseIdentifier.Value.ToLowerInvariant()
        Dim p = TryCast(dt, ParameterizedDataTypeReference)
        If p IsNot Nothing AndAlso p.Parameters.Count > 0 Then
            name &= "(" & String.Join(",", p.Parameters.Select(Function(x) If(TypeOf x Is MaxLiteral, "max", x.Value))) & ")"
        End If
        Return name
    End Function

    Private Shared Function TypeBase(typeName As String) As String
        Dim i = typeName.IndexOf("("c)
        Return If(i < 0, typeName, typeName.Substring(0, i)).Trim()
    End Function

    Private Shared Function TypeArgs(typeName As String) As String()
        Dim i = typeName.IndexOf("("c)
        If i < 0 Then Return {}
        Return typeName.Substring(i + 1).TrimEnd(")"c).Split(","c).Select(Function(x) x.Trim()).ToArray()
    End Function

    ''' <summary>Kind of a T-SQL or MariaDB type name: S string, I integer, N other number, D date/time, B binary, "" unknown.</summary>
    Public Shared Function KindOfType(typeName As String) As String
        Select Case TypeBase(If(typeName, "").ToLowerInvariant())
            Case "int", "bigint", "smallint", "tinyint", "bit", "mediumint", "integer" : Return "I"
            Case "decimal", "numeric", "money", "smallmoney", "float", "real", "double" : Return "N"
            ' timestamp counts as a date here, as in MariaDB. In T-SQL, timestamp is the
            ' rowversion type, an 8-byte binary value.
            Case "datetime", "datetime2", "smalldatetime", "date", "time", "datetimeoffset", "timestamp" : Return "D"
            Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "xml", "uniqueidentifier",
                 "tinytext", "mediumtext", "longtext", "enum", "set"
                Return "S"
            Case "binary", "varbinary", "image", "blob", "longblob", "mediumblob", "tinyblob" : Return "B"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>Converts a value to a T-SQL variable type (assignment to a variable).</summary>
    Public Shared Function ConvertTo(typeName As String, v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Dim baseName = TypeBase(typeName)
        Try
            Select Case KindOfType(typeName)
                Case "I"
                    If TypeOf v Is String Then
                        Dim t = CStr(v).Trim()
                        If t = "" Then Return 0L
                        ' Text with a fraction, e.g. "1.5", becomes 1 here, while SQL Server fails
                        ' the conversion of such text to an integer type.
                        Return CLng(Math.Truncate(Double.Parse(t, Inv)))
                    End If
                    If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
                    If TypeOf v Is Date Then Return CLng((CDate(v) - New Date(1900, 1, 1)).TotalDays)
                    ' No range check follows, so 300 assigned to a tinyint stays 300 and 5
                    ' assigned to a bit stays 5. SQL Server raises an arithmetic overflow for the
                    ' first and stores 1 for the second.
                    Return CLng(Math.Truncate(Convert.ToDecimal(v)))
                Case "N"
                    If baseName = "float" OrElse baseName = "real" Then
                        If TypeOf v Is String Then Return If(CStr(v).Trim() = "", 0.0, Double.Parse(CStr(v), Inv))
                        Return Convert.ToDouble(v)
                    End If
                    Dim d = If(TypeOf v Is String, Decimal.Parse(CStr(v), NumberStyles.Float, Inv), Convert.ToDecimal(v))
                    Dim a = TypeArgs(typeName)
                    Dim sc = If(a.Length > 1, CInt(a(1)), If(baseName.Contains("money"), 4, 0))
                    Return Decimal.Round(d, sc, MidpointRounding.AwayFromZero)
                Case "D"
                    If TypeOf v Is Date Then Return v
                    If TypeOf v Is String Then
                        Dim d = ParseDate(CStr(v))
                        If d.HasValue Then Return d.Value
                        Throw New TsqlError(241, "Conversion failed when converting date and/or time from character string.")
                    End If
                    Return New Date(1900, 1, 1).AddDays(Convert.ToDouble(v))
                Case "S"
                    Dim t = AsText(v)
                    Dim a = TypeArgs(typeName)
                    Dim n As Integer
                    If a.Length > 0 AndAlso Integer.TryParse(a(0), n) AndAlso t.Length > n Then t = t.Substring(0, n)
                    If a.Length = 0 AndAlso (baseName = "varchar" OrElse baseName = "nvarchar" OrElse baseName = "char" OrElse baseName = "nchar") AndAlso t.Length > 1 Then t = t.Substring(0, 1)
                    Return t
                Case Else
                    Return v
            End Select
        Catch ex As FormatException
            Throw New TsqlError(245, "Conversion failed when converting the value '" & AsText(v) & "' to data type " & typeName & ".")
        End Try
    End Function

    Private Shared ReadOnly DateFormats As String() = {
        "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
        "yyyy-MM-dd HH:mm", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "yyyy.MM.dd",
        "d/MMM/yyyy", "d-MMM-yyyy", "d MMM yyyy", "d/MMMM/yyyy", "d-MMMM-yyyy", "d MMMM yyyy", "d-MMM-yy", "d/MMM/yy",
        "MMM d yyyy", "MMM d, yyyy", "MMMM d yyyy", "MMMM d, yyyy", "MMM d yyyy h:mmtt", "MMM d yyyy h:mm tt",
        "d/M/yyyy", "d-M-yyyy", "d.M.yyyy", "d/M/yy", "d-M-yy",
        "d/MMM/yyyy H:mm", "d/MMM/yyyy H:mm:ss", "d-MMM-yyyy H:mm", "d-MMM-yyyy H:mm:ss", "d MMM yyyy H:mm:ss",
        "d/MMM/yyyy h:mm:ss tt", "d-MMM-yyyy h:mm:ss tt", "d/MMM/yyyy h:mm tt", "d-MMM-yyyy h:mm tt", "d MMM yyyy h:mm tt",
        "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss", "d-M-yyyy H:mm:ss", "d-M-yyyy H:mm", "d.M.yyyy H:mm:ss",
        "d/M/yyyy h:mm:ss tt", "d-M-yyyy h:mm:ss tt", "d/M/yyyy h:mm tt", "d-M-yyyy h:mm tt",
        "HH:mm:ss", "HH:mm", "h:mm tt", "h:mm:ss tt"}

    ''' <summary>Reads a date the way SQL Server reads a date string (day before month for numeric dates).</summary>
    Public Shared Function ParseDate(text As String) As Date?
        ' Numeric dates are read day first here. SQL Server under its default us_english setting
        ' reads them month first, so the same text can give a different day.
        Dim t = System.Text.RegularExpressions.Regex.Replace(text.Trim(), "\s+", " ")
        If t = "" Then Return New Date(1900, 1, 1)
        Dim d As Date
        If Date.TryParseExact(t, DateFormats, Inv, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, d) Then
            If d.Year = 1 AndAlso d.Month = 1 AndAlso d.Day = 1 Then d = New Date(1900, 1, 1).Add(d.TimeOfDay)
            Return d
        End If
        If Date.TryParse(t, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
        Return Nothing
    End Function

    ' ================================================================ scopes and typing

    Private Sub PushScope(refs As IEnumerable(Of TableReference))
        Dim list As New List(Of TRef)
        If refs IsNot Nothing Then
            For Each r In refs : CollectRefs(r, list) : Next
        End If
        scopes.Add(list)
    End Sub

    Private Sub PopScope()
        scopes.RemoveAt(scopes.Count - 1)
    End Sub

    Private Sub CollectRefs(r As TableReference, list As List(Of TRef))
        Select Case True
            Case TypeOf r Is NamedTableReference
                Dim n = CType(r, NamedTableReference)
                Dim so = n.SchemaObject
                Dim t As New TRef With {.Table = so.BaseIdentifier.Value, .Db = If(so.DatabaseIdentifier?.Value, Db)}
                t.Name = If(n.Alias?.Value, t.Table)
                If native?.TriggerTable IsNot Nothing AndAlso so.SchemaIdentifier Is Nothing AndAlso IsPseudo(t.Table) Then
                    t.Pseudo = PseudoPrefix(t.Table)
                    t.Table = native.TriggerTable : t.Db = Db
                End If
                list.Add(t)
            Case TypeOf r Is QueryDerivedTable
                Dim d = CType(r, QueryDerivedTable)
                list.Add(New TRef With {.Name = d.Alias?.Value, .Derived = d.QueryExpression})
            Case TypeOf r Is JoinTableReference
                Dim j = CType(r, JoinTableReference)
                CollectRefs(j.FirstTableReference, list) : CollectRefs(j.SecondTableReference, list)
            Case TypeOf r Is JoinParenthesisTableReference
                CollectRefs(CType(r, JoinParenthesisTableReference).Join, list)
        End Select
    End Sub

    Private Shared Function IsPseudo(name As String) As Boolean
        Return name.Equals("inserted", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("deleted", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>The MariaDB type of a column reference, found through the tables in scope.</summary>
    Private Function ColumnTypeOf(c As ColumnReferenceExpression) As String
        If c.MultiPartIdentifier Is Nothing Then Return ""
        Dim ids = c.MultiPartIdentifier.Identifiers
        Dim col = ids(ids.Count - 1).Value
        Dim qual = If(ids.Count >= 2, ids(ids.Count - 2).Value, Nothing)
        For i = scopes.Count - 1 To 0 Step -1
            For Each t In scopes(i)
                If qual IsNot Nothing AndAlso Not String.Equals(qual, t.Name, StringComparison.OrdinalIgnoreCase) AndAlso
                   Not String.Equals(qual, t.Table, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim ty = RefColumnType(t, col)
                If ty IsNot Nothing Then Return ty
            Next
        Next
        Return ""
    End Function

    Private Function RefColumnType(t As TRef, col As String) As String
        If t.Derived IsNot Nothing Then
            Dim qs = FirstSpec(t.Derived)
            ' A column its own tables lack would lead back here (select x from (select isnull(x,'') as x from t) d).
            If qs Is Nothing OrElse Not typing.Add(qs) Then Return Nothing
            Try
                For Each el In qs.SelectElements.OfType(Of SelectScalarExpression)()
                    Dim nm = If(el.ColumnName?.Value, TryCast(el.Expression, ColumnReferenceExpression)?.MultiPartIdentifier?.Identifiers.Last().Value)
                    If String.Equals(nm, col, StringComparison.OrdinalIgnoreCase) Then
                        PushScope(qs.FromClause?.TableReferences)
                        Try
                            Return KindName(Kind(el.Expression))
                        Finally
                            PopScope()
                        End Try
                    End If
                Next
            Finally
                typing.Remove(qs)
            End Try
            Return Nothing
        End If
        If t.Table Is Nothing Then Return Nothing
        If t.Table.StartsWith("#") Then Return Nothing   ' temporary tables are not in information_schema
        Dim cols = Catalog.Columns(s.Conn, t.Db, t.Table)
        Dim ty As String = Nothing
        If cols IsNot Nothing AndAlso cols.TryGetValue(col, ty) Then Return ty
        Return Nothing
    End Function

    Private Shared Function KindName(k As String) As String
        Select Case k
            Case "I" : Return "int"
            Case "N" : Return "decimal"
            Case "D" : Return "datetime"
            Case "S" : Return "varchar"
            Case "B" : Return "blob"
            Case Else : Return ""
        End Select
    End Function

    Private Shared Function FirstSpec(q As QueryExpression) As QuerySpecification
        Do
            If TypeOf q Is QuerySpecification Then Return CType(q, QuerySpecification)
            If TypeOf q Is BinaryQueryExpression Then q = CType(q, BinaryQueryExpression).FirstQueryExpression : Continue Do
            If TypeOf q Is QueryParenthesisExpression Then q = CType(q, QueryParenthesisExpression).QueryExpression : Continue Do
            Return Nothing
        Loop
    End Function

    ''' <summary>The T-SQL type name of an expression (for EXEC arguments).</summary>
    Public Function ExprTypeName(e As ScalarExpression) As String
        Return KindName(Kind(e))
    End Function

    ''' <summary>S string, I integer, N number, D date, B binary or "" (unknown) for an expression.</summary>
    Private Function Kind(e As ScalarExpression) As String
        Select Case True
            Case e Is Nothing : Return ""
            Case TypeOf e Is StringLiteral : Return "S"
            Case TypeOf e Is IntegerLiteral : Return "I"
            Case TypeOf e Is NumericLiteral, TypeOf e Is RealLiteral, TypeOf e Is MoneyLiteral : Return "N"
            Case TypeOf e Is BinaryLiteral : Return "B"
            Case TypeOf e Is ColumnReferenceExpression : Return KindOfType(ColumnTypeOf(CType(e, ColumnReferenceExpression)))
            Case TypeOf e Is VariableReference : Return KindOfType(VarType(CType(e, VariableReference).Name))
            Case TypeOf e Is GlobalVariableExpression : Return "I"
            Case TypeOf e Is ParenthesisExpression : Return Kind(CType(e, ParenthesisExpression).Expression)
            Case TypeOf e Is UnaryExpression : Return Kind(CType(e, UnaryExpression).Expression)
            Case TypeOf e Is CastCall : Return KindOfType(TypeName(CType(e, CastCall).DataType))
            Case TypeOf e Is ConvertCall : Return KindOfType(TypeName(CType(e, ConvertCall).DataType))
            Case TypeOf e Is TryCastCall : Return KindOfType(TypeName(CType(e, TryCastCall).DataType))
            Case TypeOf e Is TryConvertCall : Return KindOfType(TypeName(CType(e, TryConvertCall).DataType))
            Case TypeOf e Is LeftFunctionCall, TypeOf e Is RightFunctionCall : Return "S"
            Case TypeOf e Is IIfCall
                Dim i = CType(e, IIfCall)
                Return FirstKind(i.ThenExpression, i.ElseExpression)
            Case TypeOf e Is CoalesceExpression
                Return FirstKind(CType(e, CoalesceExpression).Expressions.ToArray())
            Case TypeOf e Is NullIfExpression : Return Kind(CType(e, NullIfExpression).FirstExpression)
            Case TypeOf e Is SearchedCaseExpression
                Dim c = CType(e, SearchedCaseExpression)
                Return FirstKind(c.WhenClauses.Select(Function(w) w.ThenExpression).Concat({c.ElseExpression}).ToArray())
            Case TypeOf e Is SimpleCaseExpression
                Dim c = CType(e, SimpleCaseExpression)
                Return FirstKind(c.WhenClauses.Select(Function(w) w.ThenExpression).Concat({c.ElseExpression}).ToArray())
            Case TypeOf e Is ScalarSubquery
                Dim qs = FirstSpec(CType(e, ScalarSubquery).QueryExpression)
                If qs Is Nothing OrElse qs.SelectElements.Count = 0 OrElse Not TypeOf qs.SelectElements(0) Is SelectScalarExpression Then Return ""
                If qs.ForClause IsNot Nothing Then Return "S"
                PushScope(qs.FromClause?.TableReferences)
                Try
                    Return Kind(CType(qs.SelectElements(0), SelectScalarExpression).Expression)
                Finally
                    PopScope()
                End Try
            Case TypeOf e Is BinaryExpression
                Dim b = CType(e, BinaryExpression)
                Dim k1 = Kind(b.FirstExpression), k2 = Kind(b.SecondExpression)
                If b.BinaryExpressionType = BinaryExpressionType.Add AndAlso IsConcat(k1, k2) Then Return "S"
                If k1 = "D" OrElse k2 = "D" Then Return If(b.BinaryExpressionType = BinaryExpressionType.Subtract AndAlso k1 = "D" AndAlso k2 = "D", "N", "D")
                If k1 = "I" AndAlso k2 = "I" Then Return "I"
                If k1 = "N" OrElse k2 = "N" Then Return "N"
                Return If(k1 <> "", k1, k2)
            Case TypeOf e Is FunctionCall
                Return FunctionKind(CType(e, FunctionCall))
        End Select
        Return ""
    End Function

    Private Function FirstKind(ParamArray es As ScalarExpression()) As String
        For Each x In es
            Dim k = Kind(x)
            If k <> "" Then Return k
        Next
        Return ""
    End Function

    Private Shared Function IsConcat(k1 As String, k2 As String) As Boolean
        If k1 = "S" Then Return k2 = "S" OrElse k2 = "" OrElse k2 = "B"
        If k2 = "S" Then Return k1 = "" OrElse k1 = "B"
        Return False
    End Function

    Private Function FunctionKind(f As FunctionCall) As String
        Dim name = f.FunctionName.Value.ToLowerInvariant()
        If TypeOf f.CallTarget Is MultiPartIdentifierCallTarget Then
            Dim parts = CType(f.CallTarget, MultiPartIdentifierCallTarget).MultiPartIdentifier.Identifiers
            Dim fdb = If(parts.Count >= 2, parts(0).Value, Db)
            Return KindOfType(Catalog.FunctionType(s.Conn, fdb, f.FunctionName.Value))
        End If
        Select Case name
            Case "isnull", "coalesce", "max", "min", "nullif", "abs", "round", "floor", "ceiling", "sum"
                If name = "sum" Then
                    Dim k = Kind(f.Parameters.FirstOrDefault())
                    Return If(k = "I", "I", "N")
                End If
                Return FirstKind(f.Parameters.ToArray())
            Case "len", "charindex", "patindex", "count", "count_big", "datediff", "datepart", "year", "month", "day",
                 "datalength", "row_number", "rank", "dense_rank", "ntile", "ascii", "unicode", "sign", "object_id",
                 "col_length", "isnumeric", "isdate", "scope_identity", "ident_current", "grouping"
                Return "I"
            Case "avg", "power", "sqrt", "square", "log", "log10", "exp", "pi", "rand", "stdev", "stdevp", "var", "varp"
                Return "N"
            Case "getdate", "getutcdate", "sysdatetime", "sysutcdatetime", "current_timestamp", "dateadd", "eomonth", "datefromparts"
                Return "D"
            Case "ltrim", "rtrim", "trim", "upper", "lower", "substring", "replace", "str", "concat", "concat_ws", "format",
                 "datename", "quotename", "replicate", "space", "stuff", "char", "nchar", "reverse", "newid", "db_name",
                 "user_name", "suser_sname", "host_name", "app_name", "object_name", "string_agg", "left", "right"
                Return "S"
        End Select
        Return ""
    End Function

    Private Function VarType(name As String) As String
        If native IsNot Nothing Then
            Dim t As String = Nothing
            If native.VarTypes.TryGetValue(name, t) Then Return t
            Return ""
        End If
        Dim v As TVar = Nothing
        If frame IsNot Nothing AndAlso frame.Vars.TryGetValue(name, v) Then Return v.TypeName
        Return ""
    End Function

    ' ================================================================ the emitter

    ''' <summary>MariaDB text for any fragment.</summary>
    Public Function Em(f As TSqlFragment) As String
        If f Is Nothing Then Return ""
        Select Case True
            Case TypeOf f Is Identifier : Return Q(CType(f, Identifier).Value)
            Case TypeOf f Is SchemaObjectName : Return ObjName(CType(f, SchemaObjectName))
            Case TypeOf f Is MultiPartIdentifier : Return ColumnPath(CType(f, MultiPartIdentifier).Identifiers)
            Case TypeOf f Is ColumnReferenceExpression : Return ColumnRef(CType(f, ColumnReferenceExpression))
            Case TypeOf f Is NamedTableReference : Return TableRef(CType(f, NamedTableReference))
            Case TypeOf f Is VariableTableReference
                Dim v = CType(f, VariableTableReference)
                Return Q(TableVarName(v.Variable.Name)) & If(v.Alias IsNot Nothing, " AS " & Q(v.Alias.Value), "")
            Case TypeOf f Is QueryDerivedTable
                Dim d = CType(f, QueryDerivedTable)
                Return "(" & Em(d.QueryExpression) & ")" & If(d.Alias IsNot Nothing, " AS " & Q(d.Alias.Value), "") &
                    If(d.Columns.Count > 0, " (" & String.Join(", ", d.Columns.Select(Function(c) Q(c.Value))) & ")", "")
            Case TypeOf f Is SelectStatement : Return SelectText(CType(f, SelectStatement))
            Case TypeOf f Is QuerySpecification : Return Query(CType(f, QuerySpecification))
            Case TypeOf f Is QueryParenthesisExpression : Return "(" & Em(CType(f, QueryParenthesisExpression).QueryExpression) & ")"
            Case TypeOf f Is SelectScalarExpression : Return SelectElement(CType(f, SelectScalarExpression), -1)
            Case TypeOf f Is SelectStarExpression
                Dim st = CType(f, SelectStarExpression)
                If st.Qualifier Is Nothing Then Return "*"
                Return QualifierPath(st.Qualifier.Identifiers) & ".*"
            Case TypeOf f Is FunctionCall : Return Func(CType(f, FunctionCall))
            Case TypeOf f Is LeftFunctionCall : Return "LEFT(" & Args(CType(f, LeftFunctionCall).Parameters) & ")"
            Case TypeOf f Is RightFunctionCall : Return "RIGHT(" & Args(CType(f, RightFunctionCall).Parameters) & ")"
            Case TypeOf f Is CastCall
                Dim c = CType(f, CastCall)
                Return CastTo(c.DataType, c.Parameter, Nothing, True)
            Case TypeOf f Is TryCastCall
                Dim c = CType(f, TryCastCall)
                Return CastTo(c.DataType, c.Parameter, Nothing, True)
            Case TypeOf f Is ConvertCall
                Dim c = CType(f, ConvertCall)
                Return CastTo(c.DataType, c.Parameter, c.Style, False)
            Case TypeOf f Is TryConvertCall
                Dim c = CType(f, TryConvertCall)
                Return CastTo(c.DataType, c.Parameter, c.Style, False)
            Case TypeOf f Is IIfCall
                Dim i = CType(f, IIfCall)
                Return "IF(" & Em(i.Predicate) & ", " & Em(i.ThenExpression) & ", " & Em(i.ElseExpression) & ")"
            Case TypeOf f Is BinaryExpression : Return Bin(CType(f, BinaryExpression))
            Case TypeOf f Is StringLiteral : Return SqlString(CType(f, StringLiteral).Value)
            Case TypeOf f Is MoneyLiteral : Return CType(f, MoneyLiteral).Value.TrimStart("$"c)
            Case TypeOf f Is VariableReference : Return Var(CType(f, VariableReference))
            Case TypeOf f Is GlobalVariableExpression : Return GlobalVar(CType(f, GlobalVariableExpression))
            Case TypeOf f Is BooleanComparisonExpression : Return Compare(CType(f, BooleanComparisonExpression))
            Case TypeOf f Is BooleanTernaryExpression
                Dim b = CType(f, BooleanTernaryExpression)
                Dim isDate = Kind(b.FirstExpression) = "D"
                Return Em(b.FirstExpression) & If(b.TernaryExpressionType = BooleanTernaryExpressionType.NotBetween, " NOT BETWEEN ", " BETWEEN ") &
                    DateOr(b.SecondExpression, isDate) & " AND " & DateOr(b.ThirdExpression, isDate)
            Case TypeOf f Is InPredicate : Return InPred(CType(f, InPredicate))
            Case TypeOf f Is LikePredicate : Return LikePred(CType(f, LikePredicate))
            Case TypeOf f Is ScalarSubquery : Return Subquery(CType(f, ScalarSubquery))
            Case TypeOf f Is UpdateSpecification : Return UpdateText(CType(f, UpdateSpecification))
            Case TypeOf f Is DeleteSpecification : Return DeleteText(CType(f, DeleteSpecification))
            Case TypeOf f Is InsertSpecification : Return InsertText(CType(f, InsertSpecification))
            Case TypeOf f Is UpdateStatement : Return Em(CType(f, UpdateStatement).UpdateSpecification)
            Case TypeOf f Is DeleteStatement : Return Em(CType(f, DeleteStatement).DeleteSpecification)
            Case TypeOf f Is InsertStatement : Return Em(CType(f, InsertStatement).InsertSpecification)
            Case TypeOf f Is DataTypeReference : Return MariaType(TypeName(CType(f, DataTypeReference)))
            Case TypeOf f Is TableHint, TypeOf f Is OptimizerHint, TypeOf f Is TopRowFilter, TypeOf f Is ForClause : Return ""
            Case TypeOf f Is ParenthesisExpression : Return "(" & Em(CType(f, ParenthesisExpression).Expression) & ")"
            Case TypeOf f Is WhereClause : Return "WHERE " & Em(CType(f, WhereClause).SearchCondition)
            Case TypeOf f Is DefaultLiteral : Return "DEFAULT"
        End Select
        Return Generic(f)
    End Function

    Private Function Args(ps As IEnumerable(Of ScalarExpression)) As String
        Return String.Join(", ", ps.Select(Function(p) Em(p)))
    End Function

    Private Shared ReadOnly childProps As New Concurrent.ConcurrentDictionary(Of Type, PropertyInfo())

    Private Shared Function ChildProperties(t As Type) As PropertyInfo()
        Return childProps.GetOrAdd(t, Function(tt) tt.GetProperties().Where(
            Function(p) p.GetIndexParameters().Length = 0 AndAlso p.Name <> "ScriptTokenStream" AndAlso
                (GetType(TSqlFragment).IsAssignableFrom(p.PropertyType) OrElse
                 (p.PropertyType.IsGenericType AndAlso p.PropertyType.GetGenericTypeDefinition() Is GetType(IList(Of )) AndAlso
                  GetType(TSqlFragment).IsAssignableFrom(p.PropertyType.GetGenericArguments()(0))))).ToArray())
    End Function

    ''' <summary>Copies the fragment's tokens, writing its child fragments through E.</summary>
    Private Function Generic(f As TSqlFragment) As String
        If f.FirstTokenIndex < 0 Then Return ""
        Dim kids As New List(Of TSqlFragment)
        For Each p In ChildProperties(f.GetType())
            Dim v = p.GetValue(f)
            If TypeOf v Is TSqlFragment Then
                kids.Add(CType(v, TSqlFragment))
            ElseIf v IsNot Nothing Then
                For Each x In CType(v, System.Collections.IEnumerable)
                    If x IsNot Nothing Then kids.Add(CType(x, TSqlFragment))
                Next
            End If
        Next
        Dim sb As New StringBuilder()
        Dim pos = f.FirstTokenIndex
        For Each k In kids.Where(Function(x) x.FirstTokenIndex >= f.FirstTokenIndex AndAlso x.LastTokenIndex <= f.LastTokenIndex).OrderBy(Function(x) x.FirstTokenIndex)
            If k.FirstTokenIndex < pos Then Continue For
            sb.Append(Tokens(f, pos, k.FirstTokenIndex - 1))
            sb.Append(" ").Append(Em(k)).Append(" ")
            pos = k.LastTokenIndex + 1
        Next
        sb.Append(Tokens(f, pos, f.LastTokenIndex))
        Return sb.ToString()
    End Function

    Private Shared Function Tokens(f As TSqlFragment, first As Integer, last As Integer) As String
        Dim sb As New StringBuilder()
        Dim ts = f.ScriptTokenStream
        For i = first To last
            Dim t = ts(i)
            Select Case t.TokenType
                Case TSqlTokenType.SingleLineComment, TSqlTokenType.MultilineComment : sb.Append(" ")
                Case TSqlTokenType.QuotedIdentifier
                    Dim x = t.Text
                    If x.StartsWith("[") Then x = x.Substring(1, x.Length - 2).Replace("]]", "]") Else x = x.Substring(1, x.Length - 2).Replace("""""", """")
                    sb.Append(Q(x))
                Case TSqlTokenType.UnicodeStringLiteral : sb.Append(t.Text.Substring(1))
                Case TSqlTokenType.Semicolon : sb.Append(" ")
                Case TSqlTokenType.EndOfFile
                Case Else : sb.Append(t.Text)
            End Select
        Next
        Return sb.ToString()
    End Function

    ' ---------------------------------------------------------------- names

    Private Function ObjName(so As SchemaObjectName) As String
        Dim base = so.BaseIdentifier.Value
        If base.StartsWith("#") Then Return Q(TempName(base))
        If so.DatabaseIdentifier IsNot Nothing Then Return Q(so.DatabaseIdentifier.Value) & "." & Q(base)
        Return Q(base)
    End Function

    ''' <summary>#t and ##t are MariaDB temporary tables of the same session.</summary>
    Public Shared Function TempName(name As String) As String
        ' A ##t table thus exists only in the session that created it. In SQL Server a ## table is
        ' global and other connections can use it.
        Return "tmp_" & name.TrimStart("#"c)
    End Function

    Public Shared Function TableVarName(name As String) As String
        Return "tv_" & name.TrimStart("@"c)
    End Function

    ''' <summary>
    ''' Because the schema part is dropped, two tables that differ only by schema name map to one
    ''' MariaDB table, where SQL Server keeps them apart.
    ''' </summary>
    Private Function ColumnPath(ids As IList(Of Identifier)) As String
        ' col | t.col | schema.t.col | db.schema.t.col : the schema part is dropped.
        If ids.Count = 3 Then Return Q(ids(1).Value) & "." & Q(ids(2).Value)
        If ids.Count = 4 Then Return Q(ids(0).Value) & "." & Q(ids(2).Value) & "." & Q(ids(3).Value)
        Return String.Join(".", ids.Select(Function(i) Q(i.Value)))
    End Function

    Private Function QualifierPath(ids As IList(Of Identifier)) As String
        ' t | schema.t | db.schema.t
        If ids.Count = 2 Then Return Q(ids(1).Value)
        If ids.Count = 3 Then Return Q(ids(0).Value) & "." & Q(ids(2).Value)
        Return String.Join(".", ids.Select(Function(i) Q(i.Value)))
    End Function

    Private Function ColumnRef(c As ColumnReferenceExpression) As String
        If c.ColumnType = ColumnType.Wildcard Then Return If(c.MultiPartIdentifier IsNot Nothing, QualifierPath(c.MultiPartIdentifier.Identifiers) & ".*", "*")
        If c.MultiPartIdentifier Is Nothing Then Return "NULL"
        Dim ids = c.MultiPartIdentifier.Identifiers
        If native?.TriggerTable IsNot Nothing Then
            ' A column of inserted/deleted is the trigger row's NEW/OLD value.
            Dim t = FindRef(ids)
            If t?.Pseudo IsNot Nothing Then Return If(t.Pseudo = "NULL", "NULL", t.Pseudo & Q(ids(ids.Count - 1).Value))
        End If
        Return ColumnPath(ids)
    End Function

    ''' <summary>The table in scope that a column reference belongs to.</summary>
    Private Function FindRef(ids As IList(Of Identifier)) As TRef
        Dim col = ids(ids.Count - 1).Value
        Dim qual = If(ids.Count >= 2, ids(ids.Count - 2).Value, Nothing)
        For i = scopes.Count - 1 To 0 Step -1
            For Each t In scopes(i)
                If qual IsNot Nothing Then
                    If String.Equals(qual, t.Name, StringComparison.OrdinalIgnoreCase) Then Return t
                ElseIf RefColumnType(t, col) IsNot Nothing Then
                    Return t
                End If
            Next
        Next
        Return Nothing
    End Function

    Private Function PseudoPrefix(name As String) As String
        If name.Equals("inserted", StringComparison.OrdinalIgnoreCase) Then Return If(native.TriggerEvent <> "DELETE", "NEW.", "NULL")
        Return If(native.TriggerEvent <> "INSERT", "OLD.", "NULL")
    End Function

    ''' <summary>FROM inserted (alone) in a trigger: the trigger row itself, read from DUAL.</summary>
    Private Function PseudoOnly(qs As QuerySpecification) As TRef
        If native?.TriggerTable Is Nothing OrElse qs.FromClause Is Nothing OrElse qs.FromClause.TableReferences.Count <> 1 Then Return Nothing
        Dim t = scopes(scopes.Count - 1)
        Return If(t.Count = 1 AndAlso t(0).Pseudo IsNot Nothing AndAlso TypeOf qs.FromClause.TableReferences(0) Is NamedTableReference, t(0), Nothing)
    End Function

    Private Function TableRef(t As NamedTableReference) As String
        Dim so = t.SchemaObject
        Dim base = so.BaseIdentifier.Value
        Dim aliasName = t.Alias?.Value
        If native?.TriggerTable IsNot Nothing AndAlso so.SchemaIdentifier Is Nothing AndAlso so.DatabaseIdentifier Is Nothing AndAlso IsPseudo(base) Then
            Return "(" & PseudoTable(base) & ") AS " & Q(If(aliasName, base))
        End If
        Dim sys = Catalog.SysView(so.SchemaIdentifier?.Value, base, If(so.DatabaseIdentifier?.Value, Db))
        If sys IsNot Nothing Then Return "(" & sys & ") AS " & Q(If(aliasName, base))
        Return ObjName(so) & If(aliasName IsNot Nothing, " AS " & Q(aliasName), "")
    End Function

    ''' <summary>The one-row inserted/deleted table of a MariaDB row trigger.</summary>
    Private Function PseudoTable(name As String) As String
        Dim cols = Catalog.ColumnList(s.Conn, Db, native.TriggerTable)
        Dim isInserted = name.Equals("inserted", StringComparison.OrdinalIgnoreCase)
        Dim has = If(isInserted, native.TriggerEvent <> "DELETE", native.TriggerEvent <> "INSERT")
        Dim prefix = If(isInserted, "NEW.", "OLD.")
        If Not has Then Return "SELECT " & String.Join(", ", cols.Select(Function(c) "NULL AS " & Q(c.Name))) & " FROM DUAL WHERE 1 = 0"
        Return "SELECT " & String.Join(", ", cols.Select(Function(c) prefix & Q(c.Name) & " AS " & Q(c.Name)))
    End Function

    ' ---------------------------------------------------------------- variables

    Private Function Var(v As VariableReference) As String
        If native IsNot Nothing Then Return native.LocalName(v.Name)
        Dim tv As TVar = Nothing
        If frame Is Nothing OrElse Not frame.Vars.TryGetValue(v.Name, tv) Then
            Throw New TsqlError(137, "Must declare the scalar variable """ & v.Name & """.")
        End If
        Return Literal(tv.Value)
    End Function

    Private Function GlobalVar(g As GlobalVariableExpression) As String
        Select Case g.Name.ToLowerInvariant()
            Case "@@rowcount"
                ' Inside a trigger @@ROWCOUNT is always 1 here because MariaDB triggers fire per
                ' row. In SQL Server it starts as the number of rows the firing statement
                ' affected.
                If native IsNot Nothing Then Return If(native.TriggerTable IsNot Nothing, "1", "ROW_COUNT()")
                Return frame.RowCount.ToString(Inv)
            ' Inside a MariaDB stored program @@ERROR is always 0 here, where SQL Server gives the
            ' error number of the last statement.
            Case "@@error" : Return If(native IsNot Nothing, "0", frame.LastError.ToString(Inv))
            Case "@@fetch_status" : Return If(native IsNot Nothing, native.FetchStatusVar(), frame.FetchStatus.ToString(Inv))
            Case "@@identity" : Return "LAST_INSERT_ID()"
            ' Only 0 or 1 is returned here. SQL Server counts each nested BEGIN TRANSACTION, so
            ' two nested ones give 2.
            Case "@@trancount" : Return If(s.InTran, "1", "0")
            Case "@@spid" : Return "CONNECTION_ID()"
            ' @@VERSION names MariaDB's version inside fixed text here, not a SQL Server version
            ' string.
            Case "@@version" : Return "CONCAT('Microsoft SQL Server stand-in on MariaDB ', VERSION())"
            ' MariaDB's host name is returned, not the SQL Server instance name.
            Case "@@servername" : Return "@@hostname"
            ' 7 is returned whatever SET DATEFIRST set, whereas SQL Server reports the current
            ' setting.
            Case "@@datefirst" : Return "7"
            ' us_english is reported even though ParseDate reads numeric dates day first, which
            ' SQL Server does only under a day-first language or DATEFORMAT.
            Case "@@language" : Return "'us_english'"
            ' Any other @@ name gives NULL here, where SQL Server rejects an undeclared variable
            ' with an error.
            Case Else : Return "NULL"
        End Select
    End Function

    ' ---------------------------------------------------------------- queries

    Private Function SelectText(st As SelectStatement, Optional hints As ColumnHints = Nothing) As String
        Dim sb As New StringBuilder()
        If st.WithCtesAndXmlNamespaces IsNot Nothing Then sb.Append(Generic(st.WithCtesAndXmlNamespaces)).Append(" ")
        sb.Append(QueryText(st.QueryExpression, hints))
        Return sb.ToString()
    End Function

    Private Function QueryText(q As QueryExpression, hints As ColumnHints) As String
        If TypeOf q Is QuerySpecification Then Return Query(CType(q, QuerySpecification), hints)
        If TypeOf q Is BinaryQueryExpression Then
            Dim b = CType(q, BinaryQueryExpression)
            Dim op = Select_(b.BinaryQueryExpressionType)
            Dim text = Member(b.FirstQueryExpression, hints) & " " & op & If(b.All, " ALL ", " ") & Member(b.SecondQueryExpression, Nothing)
            If b.OrderByClause IsNot Nothing Then text &= " " & UnionOrderBy(b)
            Return text
        End If
        Return Em(q)
    End Function

    ''' <summary>ORDER BY of a UNION: MariaDB sorts by result columns only, so an expression that is
    ''' a select-list item becomes its position.</summary>
    Private Function UnionOrderBy(b As BinaryQueryExpression) As String
        Dim first = FirstSpec(b)
        If first Is Nothing Then Return Em(b.OrderByClause)
        Dim items As New List(Of String)
        PushScope(first.FromClause?.TableReferences)
        Try
            items = first.SelectElements.Select(Function(el) If(TypeOf el Is SelectScalarExpression, Em(CType(el, SelectScalarExpression).Expression), "")).ToList()
        Finally
            PopScope()
        End Try
        Dim parts As New List(Of String)
        For Each o In b.OrderByClause.OrderByElements
            Dim text As String
            PushScope(first.FromClause?.TableReferences)
            Try
                text = Em(o.Expression)
            Finally
                PopScope()
            End Try
            Dim pos = items.IndexOf(text)
            parts.Add(If(pos >= 0 AndAlso Not TypeOf o.Expression Is ColumnReferenceExpression, (pos + 1).ToString(), text) &
                If(o.SortOrder = SortOrder.Descending, " DESC", ""))
        Next
        Return "ORDER BY " & String.Join(", ", parts)
    End Function

    Private Function Member(q As QueryExpression, hints As ColumnHints) As String
        ' A union member with its own TOP/ORDER BY needs parentheses in MariaDB.
        Dim qs = TryCast(q, QuerySpecification)
        Dim text = QueryText(q, hints)
        If qs IsNot Nothing AndAlso (qs.TopRowFilter IsNot Nothing OrElse qs.OrderByClause IsNot Nothing) Then Return "(" & text & ")"
        Return text
    End Function

    Private Shared Function Select_(t As BinaryQueryExpressionType) As String
        Select Case t
            Case BinaryQueryExpressionType.Except : Return "EXCEPT"
            Case BinaryQueryExpressionType.Intersect : Return "INTERSECT"
            Case Else : Return "UNION"
        End Select
    End Function

    Private Function Query(q As QuerySpecification, Optional hints As ColumnHints = Nothing) As String
        PushScope(q.FromClause?.TableReferences)
        Try
            Dim sb As New StringBuilder("SELECT ")
            If q.UniqueRowFilter = UniqueRowFilter.Distinct Then sb.Append("DISTINCT ")
            For i = 0 To q.SelectElements.Count - 1
                If i > 0 Then sb.Append(", ")
                Dim el = q.SelectElements(i)
                If TypeOf el Is SelectScalarExpression Then
                    sb.Append(SelectElement(CType(el, SelectScalarExpression), If(hints IsNot Nothing, i, -1)))
                    If hints IsNot Nothing Then hints.Add(HintOf(CType(el, SelectScalarExpression).Expression))
                ElseIf TypeOf el Is SelectStarExpression AndAlso PseudoOnly(q) IsNot Nothing Then
                    Dim pt = PseudoOnly(q)
                    sb.Append(String.Join(", ", Catalog.ColumnList(s.Conn, Db, native.TriggerTable).Select(
                        Function(c) If(pt.Pseudo = "NULL", "NULL", pt.Pseudo & Translator.Q(c.Name)) & " AS " & Translator.Q(c.Name))))
                ElseIf i > 0 AndAlso TypeOf el Is SelectStarExpression AndAlso CType(el, SelectStarExpression).Qualifier Is Nothing Then
                    ' MariaDB takes a bare * only first in the list: name each table instead.
                    sb.Append(String.Join(", ", scopes(scopes.Count - 1).Select(Function(t) Translator.Q(t.Name) & ".*")))
                    If hints IsNot Nothing Then hints.Clear() : hints = Nothing
                Else
                    sb.Append(Em(el))
                    If hints IsNot Nothing Then hints.Clear() : hints = Nothing
                End If
            Next
            Dim pseudo = PseudoOnly(q)
            If pseudo IsNot Nothing Then
                sb.Append(" FROM DUAL WHERE ").Append(If(pseudo.Pseudo = "NULL", "1 = 0", "1 = 1"))
                If q.WhereClause IsNot Nothing Then sb.Append(" AND (").Append(Em(q.WhereClause.SearchCondition)).Append(")")
            Else
                If q.FromClause IsNot Nothing Then sb.Append(" FROM ").Append(String.Join(", ", q.FromClause.TableReferences.Select(Function(t) Em(t))))
                If q.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(Em(q.WhereClause.SearchCondition))
            End If
            If q.GroupByClause IsNot Nothing Then sb.Append(" ").Append(Em(q.GroupByClause))
            If q.HavingClause IsNot Nothing Then sb.Append(" HAVING ").Append(Em(q.HavingClause.SearchCondition))
            If q.OrderByClause IsNot Nothing Then sb.Append(" ").Append(Em(q.OrderByClause))
            If q.OffsetClause IsNot Nothing Then
                sb.Append(" LIMIT ").Append(If(q.OffsetClause.FetchExpression IsNot Nothing, Em(q.OffsetClause.FetchExpression), "18446744073709551615")).Append(" OFFSET ").Append(Em(q.OffsetClause.OffsetExpression))
            ElseIf q.TopRowFilter IsNot Nothing AndAlso Not q.TopRowFilter.Percent Then
                sb.Append(" LIMIT ").Append(Unparen(q.TopRowFilter.Expression))
            End If
            Return sb.ToString()
        Finally
            PopScope()
        End Try
    End Function

    Private Function Unparen(e As ScalarExpression) As String
        While TypeOf e Is ParenthesisExpression
            e = CType(e, ParenthesisExpression).Expression
        End While
        Dim t = Em(e)
        If TypeOf e Is VariableReference AndAlso native Is Nothing Then
            Return CLng(Convert.ToDouble(Em(e).Trim("'"c))).ToString(Inv)
        End If
        Return t
    End Function

    Private Function HintOf(e As ScalarExpression) As String
        If TypeOf e Is FunctionCall Then
            Dim n = CType(e, FunctionCall).FunctionName.Value.ToLowerInvariant()
            If n = "count" OrElse n = "len" OrElse n = "charindex" OrElse n = "datediff" OrElse n = "datepart" OrElse n = "year" OrElse n = "month" OrElse n = "day" OrElse n = "row_number" OrElse n = "rank" OrElse n = "dense_rank" Then Return "int"
        End If
        Dim tn As String = Nothing
        If TypeOf e Is CastCall Then tn = TypeName(CType(e, CastCall).DataType)
        If TypeOf e Is ConvertCall Then tn = TypeName(CType(e, ConvertCall).DataType)
        If tn IsNot Nothing Then
            Dim b = TypeBase(tn)
            If b = "int" OrElse b = "smallint" OrElse b = "tinyint" Then Return "int"
            If b = "money" OrElse b = "smallmoney" Then Return "money"
        End If
        Return Nothing
    End Function

    Private Function SelectElement(el As SelectScalarExpression, index As Integer) As String
        Dim text = Em(el.Expression)
        If el.ColumnName IsNot Nothing Then
            Dim nm = If(el.ColumnName.Identifier IsNot Nothing, el.ColumnName.Identifier.Value, el.ColumnName.Value)
            Return text & " AS " & Q(nm)
        End If
        ' An unnamed expression gets __noname plus its position, e.g. __noname2 for the third
        ' item. SQL Server returns such a column with an empty name.
        If index >= 0 AndAlso Not TypeOf el.Expression Is ColumnReferenceExpression Then Return text & " AS " & Q(NoName & index)
        Return text
    End Function

    Private Function Subquery(sq As ScalarSubquery) As String
        Dim qs = TryCast(sq.QueryExpression, QuerySpecification)
        If qs IsNot Nothing AndAlso TypeOf qs.ForClause Is XmlForClause Then Return "(" & ForXmlPath(qs) & ")"
        Return "(" & Em(sq.QueryExpression) & ")"
    End Function

    ''' <summary>SELECT x FROM ... FOR XML PATH('') concatenates the rows: GROUP_CONCAT.</summary>
    Private Function ForXmlPath(qs As QuerySpecification) As String
        PushScope(qs.FromClause?.TableReferences)
        Try
            Dim parts = qs.SelectElements.OfType(Of SelectScalarExpression)().Select(Function(x) Em(x.Expression)).ToList()
            Dim item = If(parts.Count = 1, parts(0), "CONCAT(" & String.Join(", ", parts) & ")")
            ' Values are joined as raw text with no element names or escaping. SQL Server wraps a
            ' named column in an element and writes characters such as & as entities. MariaDB's
            ' group_concat_max_len may also cut the result.
            Dim sb As New StringBuilder("SELECT GROUP_CONCAT(")
            If qs.UniqueRowFilter = UniqueRowFilter.Distinct Then sb.Append("DISTINCT ")
            sb.Append(item)
            If qs.OrderByClause IsNot Nothing Then sb.Append(" ").Append(Em(qs.OrderByClause))
            sb.Append(" SEPARATOR '')")
            If qs.FromClause IsNot Nothing Then sb.Append(" FROM ").Append(String.Join(", ", qs.FromClause.TableReferences.Select(Function(t) Em(t))))
            If qs.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(Em(qs.WhereClause.SearchCondition))
            If qs.GroupByClause IsNot Nothing Then sb.Append(" ").Append(Em(qs.GroupByClause))
            Return sb.ToString()
        Finally
            PopScope()
        End Try
    End Function

    Private Function InPred(p As InPredicate) As String
        Dim sb As New StringBuilder(Em(p.Expression))
        sb.Append(If(p.NotDefined, " NOT IN (", " IN ("))
        If p.Subquery IsNot Nothing Then
            Dim inner = Em(p.Subquery.QueryExpression)
            Dim qs = FirstSpec(p.Subquery.QueryExpression)
            ' MariaDB has no LIMIT inside IN (subquery). TOP 1 becomes a scalar subquery, read when a row
            ' exists, which may refer to outer columns; another TOP a derived table (which may not).
            If qs IsNot Nothing AndAlso qs.TopRowFilter IsNot Nothing Then
                If qs Is p.Subquery.QueryExpression AndAlso Unparen(qs.TopRowFilter.Expression) = "1" Then
                    inner = "SELECT (" & inner & ") FROM DUAL WHERE EXISTS (" & inner & ")"
                Else
                    inner = "SELECT * FROM (" & inner & ") AS tds_in"
                End If
            End If
            sb.Append(inner)
        Else
            Dim isDate = Kind(p.Expression) = "D"
            sb.Append(String.Join(", ", p.Values.Select(Function(v) DateOr(v, isDate))))
        End If
        Return sb.Append(")").ToString()
    End Function

    Private Function LikePred(p As LikePredicate) As String
        Dim pattern = TryCast(p.SecondExpression, StringLiteral)
        If pattern IsNot Nothing AndAlso pattern.Value.Contains("[") AndAlso p.EscapeExpression Is Nothing Then
            ' T-SQL character classes: LIKE '%[abc]%' becomes a regular expression.
            Return "(" & Em(p.FirstExpression) & If(p.NotDefined, " NOT REGEXP ", " REGEXP ") & SqlString(LikeToRegex(pattern.Value)) & ")"
        End If
        Return Em(p.FirstExpression) & If(p.NotDefined, " NOT LIKE ", " LIKE ") & Em(p.SecondExpression) &
            If(p.EscapeExpression IsNot Nothing, " ESCAPE " & Em(p.EscapeExpression), "")
    End Function

    Private Shared Function LikeToRegex(pattern As String) As String
        Dim sb As New StringBuilder("^")
        Dim i = 0
        While i < pattern.Length
            Dim c = pattern(i)
            Select Case c
                Case "%"c : sb.Append(".*")
                Case "_"c : sb.Append(".")
                Case "["c
                    Dim j = pattern.IndexOf("]"c, i + 1)
                    If j < 0 Then sb.Append("\[") Else sb.Append("[").Append(pattern.Substring(i + 1, j - i - 1).Replace("\", "\\")).Append("]") : i = j
                Case Else
                    If ".^$*+?()|{}\".Contains(c) Then sb.Append("\")
                    sb.Append(c)
            End Select
            i += 1
        End While
        Return sb.Append("$").ToString()
    End Function

    ' ---------------------------------------------------------------- comparisons and dates

    Private Function Compare(b As BooleanComparisonExpression) As String
        Dim k1 = Kind(b.FirstExpression), k2 = Kind(b.SecondExpression)
        Dim a = DateOr(b.FirstExpression, k2 = "D"), c = DateOr(b.SecondExpression, k1 = "D")
        Dim op As String
        Select Case b.ComparisonType
            Case BooleanComparisonType.Equals : op = "="
            Case BooleanComparisonType.GreaterThan : op = ">"
            Case BooleanComparisonType.LessThan : op = "<"
            Case BooleanComparisonType.GreaterThanOrEqualTo, BooleanComparisonType.NotLessThan : op = ">="
            Case BooleanComparisonType.LessThanOrEqualTo, BooleanComparisonType.NotGreaterThan : op = "<="
            Case Else : op = "<>"
        End Select
        Return a & " " & op & " " & c
    End Function

    ''' <summary>Writes e; where a date is expected, a string literal becomes an ISO date literal.</summary>
    Private Function DateOr(e As ScalarExpression, asDate As Boolean) As String
        If asDate Then Return DateVal(e)
        Return Em(e)
    End Function

    Private Function DateVal(e As ScalarExpression, Optional numberIsDay As Boolean = False) As String
        Dim inner = e
        While TypeOf inner Is ParenthesisExpression
            inner = CType(inner, ParenthesisExpression).Expression
        End While
        If TypeOf inner Is StringLiteral Then
            Dim d = ParseDate(CType(inner, StringLiteral).Value)
            If d.HasValue Then Return IsoLiteral(d.Value)
            Return Em(e)
        End If
        If numberIsDay Then
            Dim k = Kind(inner)
            If k = "I" OrElse k = "N" Then Return "(TIMESTAMP'1900-01-01 00:00:00' + INTERVAL (" & Em(inner) & ") DAY)"
        End If
        ' ISNULL(x, '01-Jan-1900') and COALESCE where a date is expected: each argument as a date.
        Dim fc = TryCast(inner, FunctionCall)
        If fc IsNot Nothing AndAlso fc.CallTarget Is Nothing AndAlso (fc.FunctionName.Value.Equals("isnull", StringComparison.OrdinalIgnoreCase) OrElse fc.FunctionName.Value.Equals("coalesce", StringComparison.OrdinalIgnoreCase)) Then
            Return "COALESCE(" & String.Join(", ", fc.Parameters.Select(Function(x) DateVal(x, numberIsDay))) & ")"
        End If
        If TypeOf inner Is CoalesceExpression Then
            Return "COALESCE(" & String.Join(", ", CType(inner, CoalesceExpression).Expressions.Select(Function(x) DateVal(x, numberIsDay))) & ")"
        End If
        If native Is Nothing AndAlso TypeOf inner Is VariableReference Then
            Dim tv As TVar = Nothing
            Dim v = If(frame.Vars.TryGetValue(CType(inner, VariableReference).Name, tv), tv.Value, Nothing)
            If TypeOf v Is String Then
                Dim d = ParseDate(CStr(v))
                If d.HasValue Then Return IsoLiteral(d.Value)
            End If
        End If
        Return Em(e)
    End Function

    Private Shared Function IsoLiteral(d As Date) As String
        Return "TIMESTAMP'" & d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv) & "'"
    End Function

    ' ---------------------------------------------------------------- operators

    Private Function Bin(b As BinaryExpression) As String
        Dim k1 = Kind(b.FirstExpression), k2 = Kind(b.SecondExpression)
        Select Case b.BinaryExpressionType
            Case BinaryExpressionType.Add
                If IsConcat(k1, k2) Then
                    Dim items As New List(Of ScalarExpression)
                    FlattenConcat(b, items)
                    Return "CONCAT(" & String.Join(", ", items.Select(Function(x) Em(x))) & ")"
                End If
                If k1 = "D" AndAlso (k2 = "I" OrElse k2 = "N") Then Return "(" & Em(b.FirstExpression) & " + INTERVAL (" & Em(b.SecondExpression) & ") DAY)"
                If k2 = "D" AndAlso (k1 = "I" OrElse k1 = "N") Then Return "(" & Em(b.SecondExpression) & " + INTERVAL (" & Em(b.FirstExpression) & ") DAY)"
                Return Em(b.FirstExpression) & " + " & Em(b.SecondExpression)
            Case BinaryExpressionType.Subtract
                If k1 = "D" AndAlso (k2 = "I" OrElse k2 = "N") Then Return "(" & Em(b.FirstExpression) & " - INTERVAL (" & Em(b.SecondExpression) & ") DAY)"
                ' Date minus date is a number of days here, so 12 hours gives 0.5. SQL Server's
                ' datetime subtraction yields a datetime, not a number.
                If k1 = "D" AndAlso k2 = "D" Then Return "(TIMESTAMPDIFF(SECOND, " & Em(b.SecondExpression) & ", " & Em(b.FirstExpression) & ") / 86400)"
                Return Em(b.FirstExpression) & " - " & Em(b.SecondExpression)
            Case BinaryExpressionType.Multiply : Return Em(b.FirstExpression) & " * " & Em(b.SecondExpression)
            Case BinaryExpressionType.Divide
                If k1 = "I" AndAlso k2 = "I" Then Return Em(b.FirstExpression) & " DIV " & Em(b.SecondExpression)
                Return Em(b.FirstExpression) & " / " & Em(b.SecondExpression)
            Case BinaryExpressionType.Modulo : Return Em(b.FirstExpression) & " % " & Em(b.SecondExpression)
            Case BinaryExpressionType.BitwiseAnd : Return Em(b.FirstExpression) & " & " & Em(b.SecondExpression)
            Case BinaryExpressionType.BitwiseOr : Return Em(b.FirstExpression) & " | " & Em(b.SecondExpression)
            Case BinaryExpressionType.BitwiseXor : Return Em(b.FirstExpression) & " ^ " & Em(b.SecondExpression)
        End Select
        Return Generic(b)
    End Function

    Private Sub FlattenConcat(e As ScalarExpression, items As List(Of ScalarExpression))
        Dim b = TryCast(e, BinaryExpression)
        If b IsNot Nothing AndAlso b.BinaryExpressionType = BinaryExpressionType.Add AndAlso IsConcat(Kind(b.FirstExpression), Kind(b.SecondExpression)) Then
            FlattenConcat(b.FirstExpression, items) : FlattenConcat(b.SecondExpression, items)
        Else
            items.Add(e)
        End If
    End Sub

    ''' <summary>SET @x += 1 and the like.</summary>
    Public Function CompoundAssign(v As VariableReference, kind As AssignmentKind, e As ScalarExpression) As String
        ' Kinds not listed below, such as &=, |= and ^=, stay addition here, where SQL Server
        ' applies the bitwise operator.
        Dim op = BinaryExpressionType.Add
        Select Case kind
            Case AssignmentKind.SubtractEquals : op = BinaryExpressionType.Subtract
            Case AssignmentKind.MultiplyEquals : op = BinaryExpressionType.Multiply
            Case AssignmentKind.DivideEquals : op = BinaryExpressionType.Divide
            Case AssignmentKind.ModEquals : op = BinaryExpressionType.Modulo
        End Select
        Return Em(New BinaryExpression With {.FirstExpression = v, .SecondExpression = e, .BinaryExpressionType = op})
    End Function

    ' ---------------------------------------------------------------- public entry points

    Public Function Expr(e As ScalarExpression) As String
        Return Em(e)
    End Function

    Public Function Predicate(b As BooleanExpression) As String
        Return Em(b)
    End Function

    ''' <summary>SELECT @a = x, @b = y FROM ...: the query without the assignments, and the variables in order.</summary>
    Public Function AssignmentSelect(st As SelectStatement) As (Sql As String, Vars As List(Of String))
        Dim q = CType(st.QueryExpression, QuerySpecification)
        Dim vars As New List(Of String)
        Dim copy As New QuerySpecification With {.FromClause = q.FromClause, .WhereClause = q.WhereClause, .GroupByClause = q.GroupByClause,
            .HavingClause = q.HavingClause, .OrderByClause = q.OrderByClause, .TopRowFilter = q.TopRowFilter, .UniqueRowFilter = q.UniqueRowFilter}
        For Each el In q.SelectElements.OfType(Of SelectSetVariable)()
            vars.Add(el.Variable.Name)
            Dim value = el.Expression
            If el.AssignmentKind <> AssignmentKind.Equals Then
                ' Every kind but -= becomes addition here, so SELECT @x *= 2 adds 2, while SQL
                ' Server multiplies.
                value = New BinaryExpression With {.FirstExpression = el.Variable, .SecondExpression = el.Expression, .BinaryExpressionType = If(el.AssignmentKind = AssignmentKind.SubtractEquals, BinaryExpressionType.Subtract, BinaryExpressionType.Add)}
            End If
            copy.SelectElements.Add(New SelectScalarExpression With {.Expression = value})
        Next
        Return (Query(copy), vars)
    End Function
End Class
