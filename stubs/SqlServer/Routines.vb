' Stands in for SQL Server's procedural T-SQL objects: CREATE PROCEDURE/FUNCTION/TRIGGER become MariaDB
' stored programs (DECLAREs hoisted, @x -> local variable, cursors with a NOT FOUND handler, statement
' triggers -> row triggers that see inserted/deleted as one-row tables). A procedure that builds SQL at run
' time (EXEC(@sql), sp_executesql) cannot run inside MariaDB: it is kept as T-SQL text in a MariaDB
' procedure of the same name and run by the session statement by statement.
Imports System.Text
Imports Microsoft.SqlServer.TransactSql.ScriptDom

''' <summary>State of one stored program being written.</summary>
Public Class RoutineContext
    Public Kind As String                ' PROCEDURE, FUNCTION or TRIGGER
    Public TriggerTable As String
    Public TriggerEvent As String
    Public ReadOnly VarTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Decls As New List(Of String)
    Public ReadOnly CursorDecls As New List(Of String)
    Public UsesFetchStatus As Boolean
    Public ReadOnly Loops As New Stack(Of String)
    Public LoopCount As Integer

    Public Function LocalName(tsqlName As String) As String
        Return Translator.Q("v_" & tsqlName.TrimStart("@"c))
    End Function

    Public Function FetchStatusVar() As String
        UsesFetchStatus = True
        Return "v__fetch_status"
    End Function
End Class

''' <summary>The routine needs the session's interpreter (dynamic SQL and the like).</summary>
Public Class NeedsInterpreter
    Inherits Exception
    Public Sub New(why As String)
        MyBase.New(why)
    End Sub
End Class

Partial Public Class Translator
    Public Const InterpretedMark As String = "/*tsql:"

    ''' <summary>CREATE/ALTER PROCEDURE, FUNCTION or TRIGGER.</summary>
    Public Function Routine(st As TSqlStatement) As List(Of Part)
        Dim list As New List(Of Part)
        Dim isAlter = st.GetType().Name.StartsWith("Alter") OrElse st.GetType().Name.StartsWith("CreateOrAlter")
        Select Case True
            Case TypeOf st Is ProcedureStatementBody
                Dim p = CType(st, ProcedureStatementBody)
                Dim name = ObjName(p.ProcedureReference.Name)
                If isAlter Then list.Add(MakePart("DROP PROCEDURE IF EXISTS " & name, 0, True))
                Dim sql As String
                Try
                    sql = NativeProcedure(p, name)
                Catch ex As NeedsInterpreter
                    Log.Write("  procedure " & name & " kept as T-SQL: " & ex.Message)
                    sql = InterpretedProcedure(p, name)
                End Try
                list.Add(MakePart(sql, 0, True))
            Case TypeOf st Is FunctionStatementBody
                Dim f = CType(st, FunctionStatementBody)
                Dim name = ObjName(f.Name)
                If isAlter Then list.Add(MakePart("DROP FUNCTION IF EXISTS " & name, 0, True))
                list.Add(MakePart(NativeFunction(f, name), 0, True))
            Case TypeOf st Is TriggerStatementBody
                Dim t = CType(st, TriggerStatementBody)
                Dim tdb = If(t.TriggerObject.Name.DatabaseIdentifier?.Value, Db)
                If isAlter Then
                    For Each n In Catalog.TriggerNames(s.Conn, tdb, t.Name.BaseIdentifier.Value)
                        list.Add(MakePart("DROP TRIGGER IF EXISTS " & Q(n), 0, True))
                    Next
                ElseIf Catalog.TriggerNames(s.Conn, tdb, t.Name.BaseIdentifier.Value).Count > 0 Then
                    Throw New TsqlError(2714, "There is already an object named '" & t.Name.BaseIdentifier.Value & "' in the database.")
                End If
                Dim events = t.TriggerActions.Select(Function(a) a.TriggerActionType.ToString().ToUpperInvariant()).ToList()
                For Each ev In events
                    Dim nm = t.Name.BaseIdentifier.Value & If(events.Count > 1, "__" & ev.Substring(0, 3).ToLowerInvariant(), "")
                    list.Add(MakePart(NativeTrigger(t, nm, ev), 0, True))
                Next
        End Select
        Return list
    End Function

    Private Shared Function OriginalText(f As TSqlFragment) As String
        Dim sb As New StringBuilder()
        For i = f.FirstTokenIndex To f.LastTokenIndex
            sb.Append(f.ScriptTokenStream(i).Text)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>A MariaDB procedure that only carries the T-SQL text for the session's interpreter.</summary>
    Private Function InterpretedProcedure(p As ProcedureStatementBody, name As String) As String
        Dim text = Convert.ToBase64String(Encoding.UTF8.GetBytes(OriginalText(p)))
        Return "CREATE PROCEDURE " & name & "() BEGIN " & InterpretedMark & text & "*/ SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'This procedure is run by the SQL Server stand-in'; END"
    End Function

    Private Sub CollectDeclarations(stmts As IEnumerable(Of TSqlStatement))
        For Each st In stmts
            Select Case True
                Case TypeOf st Is DeclareVariableStatement
                    For Each d In CType(st, DeclareVariableStatement).Declarations
                        Dim tn = TypeName(d.DataType)
                        If Not native.VarTypes.ContainsKey(d.VariableName.Value) Then
                            native.VarTypes(d.VariableName.Value) = tn
                            native.Decls.Add("DECLARE " & native.LocalName(d.VariableName.Value) & " " & MariaType(tn) & ";")
                        End If
                    Next
                Case TypeOf st Is BeginEndBlockStatement : CollectDeclarations(CType(st, BeginEndBlockStatement).StatementList.Statements)
                Case TypeOf st Is IfStatement
                    Dim i = CType(st, IfStatement)
                    CollectDeclarations({i.ThenStatement})
                    If i.ElseStatement IsNot Nothing Then CollectDeclarations({i.ElseStatement})
                Case TypeOf st Is WhileStatement : CollectDeclarations({CType(st, WhileStatement).Statement})
                Case TypeOf st Is TryCatchStatement
                    Dim t = CType(st, TryCatchStatement)
                    CollectDeclarations(t.TryStatements.Statements) : CollectDeclarations(t.CatchStatements.Statements)
                Case TypeOf st Is DeclareCursorStatement
                    Dim c = CType(st, DeclareCursorStatement)
                    If native.CursorDecls.Any(Function(x) x.StartsWith("DECLARE " & Q("cur_" & c.Name.Value) & " ")) Then
                        Throw New NeedsInterpreter("cursor " & c.Name.Value & " declared twice")
                    End If
                    native.CursorDecls.Add("DECLARE " & Q("cur_" & c.Name.Value) & " CURSOR FOR " & SelectText(c.CursorDefinition.Select) & ";")
            End Select
        Next
    End Sub

    Private Function Prologue() As String
        Dim sb As New StringBuilder()
        For Each d In native.Decls : sb.Append(d).Append(" ") : Next
        If native.UsesFetchStatus Then sb.Append("DECLARE v__fetch_status INT DEFAULT -1; ")
        For Each d In native.CursorDecls : sb.Append(d).Append(" ") : Next
        If native.UsesFetchStatus Then sb.Append("DECLARE CONTINUE HANDLER FOR NOT FOUND SET v__fetch_status = -1; ")
        Return sb.ToString()
    End Function

    Private Function NativeProcedure(p As ProcedureStatementBody, name As String) As String
        native = New RoutineContext With {.Kind = "PROCEDURE"}
        Try
            Dim ps As New List(Of String)
            Dim defaults As New StringBuilder()
            For Each prm In p.Parameters
                Dim tn = TypeName(prm.DataType)
                native.VarTypes(prm.VariableName.Value) = tn
                Dim isOut = prm.Modifier = ParameterModifier.Output
                ps.Add(If(isOut, "INOUT ", "IN ") & native.LocalName(prm.VariableName.Value) & " " & MariaType(tn))
                ' An explicit NULL argument is replaced by the default here as well, while in SQL
                ' Server only an omitted argument takes the default and an explicit NULL stays
                ' NULL.
                If prm.Value IsNot Nothing AndAlso Not TypeOf prm.Value Is NullLiteral Then
                    ' T-SQL parameter defaults: a NULL argument takes the default.
                    defaults.Append("IF " & native.LocalName(prm.VariableName.Value) & " IS NULL THEN SET " & native.LocalName(prm.VariableName.Value) & " = " & Em(prm.Value) & "; END IF; ")
                End If
            Next
            CollectDeclarations(p.StatementList.Statements)
            Dim body = BodyText(p.StatementList.Statements)
            Return "CREATE PROCEDURE " & name & "(" & String.Join(", ", ps) & ") proc_body: BEGIN " & Prologue() & defaults.ToString() & body & " END"
        Finally
            native = Nothing
        End Try
    End Function

    Private Function NativeFunction(f As FunctionStatementBody, name As String) As String
        native = New RoutineContext With {.Kind = "FUNCTION"}
        Try
            Dim rt = TryCast(f.ReturnType, ScalarFunctionReturnType)
            ' Table-valued functions are refused here, while SQL Server supports both inline and
            ' multi-statement ones.
            If rt Is Nothing Then Throw New TsqlError(50000, "The SQL Server stand-in keeps only scalar functions; " & name & " returns a table.")
            Dim ps As New List(Of String)
            For Each prm In f.Parameters
                Dim tn = TypeName(prm.DataType)
                native.VarTypes(prm.VariableName.Value) = tn
                ps.Add(native.LocalName(prm.VariableName.Value) & " " & MariaType(tn))
            Next
            CollectDeclarations(f.StatementList.Statements)
            Dim body = BodyText(f.StatementList.Statements)
            Return "CREATE FUNCTION " & name & "(" & String.Join(", ", ps) & ") RETURNS " & MariaType(TypeName(rt.DataType)) &
                " NOT DETERMINISTIC READS SQL DATA fn_body: BEGIN " & Prologue() & body & " RETURN NULL; END"
        Catch ex As NeedsInterpreter
            Throw New TsqlError(50000, "The SQL Server stand-in cannot keep function " & name & ": " & ex.Message)
        Finally
            native = Nothing
        End Try
    End Function

    Private Function NativeTrigger(t As TriggerStatementBody, name As String, ev As String) As String
        Dim table = t.TriggerObject.Name.BaseIdentifier.Value
        If Catalog.ColumnList(s.Conn, If(t.TriggerObject.Name.DatabaseIdentifier?.Value, Db), table) Is Nothing Then
            Throw New TsqlError(8197, "The object '" & table & "' does not exist or is invalid for this operation.")
        End If
        native = New RoutineContext With {.Kind = "TRIGGER", .TriggerTable = table, .TriggerEvent = ev}
        Try
            CollectDeclarations(t.StatementList.Statements)
            Dim body = BodyText(t.StatementList.Statements)
            ' An INSTEAD OF trigger becomes a BEFORE trigger, so the row change still happens
            ' after its body, while in SQL Server the trigger replaces the statement.
            Dim timing = If(t.TriggerType = TriggerType.InsteadOf, "BEFORE", "AFTER")
            Dim switchName = SqlString(t.Name.BaseIdentifier.Value.ToLowerInvariant())
            ' FOR EACH ROW runs the body once per affected row and not at all when no row is
            ' touched, while SQL Server fires a trigger once per statement, even for zero rows.
            Return "CREATE TRIGGER " & Q(name) & " " & timing & " " & ev & " ON " & ObjName(t.TriggerObject.Name) & " FOR EACH ROW trg_body: BEGIN " &
                Prologue() & "IF NOT EXISTS (SELECT 1 FROM tds.disabled_triggers WHERE db = DATABASE() AND name = " & switchName & ") THEN " &
                body & " END IF; END"
        Catch ex As NeedsInterpreter
            Throw New TsqlError(50000, "The SQL Server stand-in cannot keep trigger " & name & ": " & ex.Message)
        Finally
            native = Nothing
        End Try
    End Function

    Private Function BodyText(stmts As IEnumerable(Of TSqlStatement)) As String
        Dim sb As New StringBuilder()
        For Each st In stmts
            sb.Append(NativeStatement(st)).Append(" ")
        Next
        If sb.ToString().Trim() = "" Then Return "DO 0;"
        Return sb.ToString()
    End Function

    ''' <summary>One T-SQL statement inside a stored program, ending in ';'.</summary>
    Private Function NativeStatement(st As TSqlStatement) As String
        Dim kind = native.Kind
        Select Case True
            Case TypeOf st Is BeginEndBlockStatement
                Return "BEGIN " & BodyText(CType(st, BeginEndBlockStatement).StatementList.Statements) & " END;"
            Case TypeOf st Is IfStatement
                Dim i = CType(st, IfStatement)
                Return "IF " & Em(i.Predicate) & " THEN " & BodyText({i.ThenStatement}) &
                    If(i.ElseStatement IsNot Nothing, " ELSE " & BodyText({i.ElseStatement}), "") & " END IF;"
            Case TypeOf st Is WhileStatement
                Dim w = CType(st, WhileStatement)
                native.LoopCount += 1
                Dim label = "loop" & native.LoopCount
                native.Loops.Push(label)
                Try
                    Return label & ": WHILE " & Em(w.Predicate) & " DO " & BodyText({w.Statement}) & " END WHILE " & label & ";"
                Finally
                    native.Loops.Pop()
                End Try
            Case TypeOf st Is BreakStatement : Return "LEAVE " & native.Loops.Peek() & ";"
            Case TypeOf st Is ContinueStatement : Return "ITERATE " & native.Loops.Peek() & ";"
            Case TypeOf st Is ReturnStatement
                Dim r = CType(st, ReturnStatement)
                Select Case kind
                    Case "FUNCTION" : Return "RETURN " & Em(r.Expression) & ";"
                    Case "TRIGGER" : Return "LEAVE trg_body;"
                    Case Else
                        Return If(r.Expression IsNot Nothing, "SET @tds_return = " & Em(r.Expression) & "; ", "") & "LEAVE proc_body;"
                End Select
            Case TypeOf st Is DeclareVariableStatement
                Dim sets = CType(st, DeclareVariableStatement).Declarations.Where(Function(d) d.Value IsNot Nothing).
                    Select(Function(d) native.LocalName(d.VariableName.Value) & " = " & DateOr(d.Value, KindOfType(TypeName(d.DataType)) = "D")).ToList()
                Return If(sets.Count > 0, "SET " & String.Join(", ", sets) & ";", "")
            Case TypeOf st Is DeclareTableVariableStatement
                Return String.Join("; ", TableVariable(CType(st, DeclareTableVariableStatement))) & ";"
            Case TypeOf st Is SetVariableStatement
                Dim sv = CType(st, SetVariableStatement)
                If sv.CursorDefinition IsNot Nothing OrElse sv.Expression Is Nothing Then Throw New NeedsInterpreter("cursor variable")
                Dim value = If(sv.AssignmentKind = AssignmentKind.Equals, DateOr(sv.Expression, KindOfType(VarType(sv.Variable.Name)) = "D"), CompoundAssign(sv.Variable, sv.AssignmentKind, sv.Expression))
                Return "SET " & native.LocalName(sv.Variable.Name) & " = " & value & ";"
            Case TypeOf st Is SelectStatement AndAlso IsAssignment(CType(st, SelectStatement))
                Dim sel = CType(st, SelectStatement)
                Dim q = CType(sel.QueryExpression, QuerySpecification)
                ' The LIMIT 1 added below keeps the first row, while SQL Server leaves the
                ' variables holding the last row's values when the query returns several rows.
                Dim res = AssignmentSelect(sel)
                Dim vars = String.Join(", ", res.Vars.Select(Function(v) native.LocalName(v)))
                If q.FromClause Is Nothing AndAlso q.WhereClause Is Nothing Then
                    Return "SET " & String.Join(", ", q.SelectElements.OfType(Of SelectSetVariable)().Select(
                        Function(x) native.LocalName(x.Variable.Name) & " = " & If(x.AssignmentKind = AssignmentKind.Equals, Em(x.Expression), CompoundAssign(x.Variable, x.AssignmentKind, x.Expression)))) & ";"
                End If
                ' A query that finds no row leaves the variables as they were, as in T-SQL.
                Return "BEGIN DECLARE CONTINUE HANDLER FOR NOT FOUND BEGIN END; " & res.Sql & If(q.TopRowFilter Is Nothing, " LIMIT 1", "") & " INTO " & vars & "; END;"
            Case TypeOf st Is SelectStatement
                If kind <> "PROCEDURE" AndAlso CType(st, SelectStatement).Into Is Nothing Then Return "DO 0;"
                Return String.Join("; ", Statement(st).Select(Function(x) x.Sql)) & ";"
            Case TypeOf st Is ExecuteStatement
                Return NativeExec(CType(st, ExecuteStatement))
            Case TypeOf st Is PrintStatement
                ' PRINT output is dropped inside stored programs, while SQL Server sends it to the
                ' client as an informational message.
                Return "DO 0;"
            Case TypeOf st Is RaiseErrorStatement
                Dim r = CType(st, RaiseErrorStatement)
                Dim sev = TryCast(r.SecondParameter, IntegerLiteral)
                ' Severity 10 or lower is dropped where SQL Server sends an informational message,
                ' and otherwise SIGNAL ends the program unless a handler catches it, while SQL
                ' Server's RAISERROR lets the next statements run. Substitution arguments are not
                ' applied, and the message is cut to 500 characters.
                If sev IsNot Nothing AndAlso CInt(sev.Value) <= 10 Then Return "DO 0;"
                Return "SET @tds_msg = LEFT(" & Em(r.FirstParameter) & ", 500); SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = @tds_msg;"
            Case TypeOf st Is BeginTransactionStatement : Return If(kind = "PROCEDURE", "START TRANSACTION;", "DO 0;")
            Case TypeOf st Is CommitTransactionStatement : Return If(kind = "PROCEDURE", "COMMIT;", "DO 0;")
            Case TypeOf st Is RollbackTransactionStatement
                Dim r = CType(st, RollbackTransactionStatement)
                ' ROLLBACK in a trigger is ignored here, while in SQL Server it rolls back the
                ' whole transaction and ends the batch.
                If kind <> "PROCEDURE" Then Return "DO 0;"
                Return If(r.Name IsNot Nothing, "ROLLBACK TO SAVEPOINT " & Q(r.Name.Identifier.Value) & ";", "ROLLBACK;")
            Case TypeOf st Is SaveTransactionStatement
                Return If(kind = "PROCEDURE", "SAVEPOINT " & Q(CType(st, SaveTransactionStatement).Name.Identifier.Value) & ";", "DO 0;")
            ' These SET statements have no effect here, so SET ROWCOUNT does not limit the rows
            ' that later statements affect, as it does in SQL Server.
            Case TypeOf st Is PredicateSetStatement, TypeOf st Is SetCommandStatement, TypeOf st Is SetTransactionIsolationLevelStatement,
                 TypeOf st Is SetOnOffStatement, TypeOf st Is SetRowCountStatement, TypeOf st Is SetTextSizeStatement,
                 TypeOf st Is SetIdentityInsertStatement, TypeOf st Is DeallocateCursorStatement
                Return ""
            Case TypeOf st Is DeclareCursorStatement
                Return ""
            Case TypeOf st Is OpenCursorStatement
                native.UsesFetchStatus = True
                Return "OPEN " & CursorRef(CType(st, OpenCursorStatement).Cursor) & ";"
            Case TypeOf st Is CloseCursorStatement
                Return "CLOSE " & CursorRef(CType(st, CloseCursorStatement).Cursor) & ";"
            Case TypeOf st Is FetchCursorStatement
                Dim f = CType(st, FetchCursorStatement)
                If f.FetchType IsNot Nothing AndAlso f.FetchType.Orientation <> FetchOrientation.Next AndAlso f.FetchType.Orientation <> FetchOrientation.None Then
                    Throw New NeedsInterpreter("FETCH " & f.FetchType.Orientation.ToString())
                End If
                Return "SET " & native.FetchStatusVar() & " = 0; FETCH " & CursorRef(f.Cursor) & " INTO " &
                    String.Join(", ", f.IntoVariables.Select(Function(v) native.LocalName(v.Name))) & ";"
            Case TypeOf st Is TryCatchStatement
                Dim t = CType(st, TryCatchStatement)
                Return "BEGIN DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN " & BodyText(t.CatchStatements.Statements) & " END; " & BodyText(t.TryStatements.Statements) & " END;"
            Case TypeOf st Is GoToStatement, TypeOf st Is LabelStatement, TypeOf st Is UseStatement
                Throw New NeedsInterpreter(st.GetType().Name)
            Case Else
                Return String.Join("; ", Statement(st).Select(Function(x) x.Sql)) & ";"
        End Select
    End Function

    Private Shared Function CursorRef(c As CursorId) As String
        Return Q("cur_" & If(c.Name.Identifier?.Value, c.Name.Value))
    End Function

    ''' <summary>EXEC proc args inside a stored program: CALL with the arguments in declared order.</summary>
    Private Function NativeExec(st As ExecuteStatement) As String
        Dim spec = st.ExecuteSpecification
        Dim pr = TryCast(spec.ExecutableEntity, ExecutableProcedureReference)
        If pr Is Nothing OrElse pr.ProcedureReference.ProcedureReference Is Nothing Then Throw New NeedsInterpreter("dynamic SQL")
        Dim so = pr.ProcedureReference.ProcedureReference.Name
        Dim pname = so.BaseIdentifier.Value
        If Admin.IsSystemProc(pname) Then Throw New NeedsInterpreter(pname)
        Dim pdb = If(so.DatabaseIdentifier?.Value, Db)
        Dim def = Catalog.Routine(s.Conn, pdb, pname, "PROCEDURE")
        Dim args As New List(Of String)
        If def IsNot Nothing AndAlso Catalog.InterpretedText(def.Body) Is Nothing Then
            Dim values(def.Params.Count - 1) As String
            For i = 0 To pr.Parameters.Count - 1
                Dim a = pr.Parameters(i)
                Dim idx = i
                If a.Variable IsNot Nothing Then idx = def.Params.FindIndex(Function(x) String.Equals(x.TsqlName, a.Variable.Name, StringComparison.OrdinalIgnoreCase))
                If idx >= 0 AndAlso idx < values.Length Then values(idx) = If(TypeOf a.ParameterValue Is DefaultLiteral, Nothing, Em(a.ParameterValue))
            Next
            For i = 0 To values.Length - 1
                ' A parameter with neither an argument nor a default gets NULL here, while SQL
                ' Server refuses the call because the parameter was not supplied.
                args.Add(If(values(i), If(def.Params(i).DefaultSql, "NULL")))
            Next
        Else
            ' For an interpreted or unknown procedure the arguments go in the order written, so
            ' @name = value pairs are not matched to parameters by name as SQL Server does.
            args.AddRange(pr.Parameters.Select(Function(a) Em(a.ParameterValue)))
        End If
        Dim sql = "SET @tds_return = 0; CALL " & ObjName(so) & "(" & String.Join(", ", args) & ");"
        If spec.Variable IsNot Nothing Then sql &= " SET " & native.LocalName(spec.Variable.Name) & " = @tds_return;"
        Return sql
    End Function
End Class
