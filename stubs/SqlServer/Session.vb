' Stands in for a SQL Server session: runs T-SQL batches and RPCs on one MariaDB connection. Control flow of
' ad-hoc batches (IF/WHILE/DECLARE/SET ...) and of procedures that build SQL at run time is run here,
' statement by statement; every other statement is translated (Translator) and run by MariaDB.
Imports System.IO
Imports Microsoft.SqlServer.TransactSql.ScriptDom
Imports MySqlConnector

''' <summary>An error to send back as a TDS ERROR token.</summary>
Public Class TsqlError
    Inherits Exception
    Public Number As Integer
    Public Cls As Byte
    Public Sub New(number As Integer, message As String, Optional cls As Byte = 16)
        MyBase.New(message)
        Me.Number = number : Me.Cls = cls
    End Sub
End Class

''' <summary>T-SQL local variables and cursors of one batch or procedure call.</summary>
Public Class Frame
    Public ReadOnly Vars As New Dictionary(Of String, TVar)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Cursors live only as long as this frame, so a cursor declared in one batch is gone in the
    ''' next, unlike SQL Server, whose cursors are global to the connection by default.
    ''' </summary>
    Public ReadOnly Cursors As New Dictionary(Of String, TCursor)(StringComparer.OrdinalIgnoreCase)
    Public FetchStatus As Integer = -1
    Public RowCount As Long
    Public LastError As Integer
    Public InTry As Boolean
    Public ProcName As String = ""
End Class

Public Class TVar
    Public TypeName As String
    Public Value As Object = DBNull.Value
End Class

Public Class TCursor
    Public Query As SelectStatement
    Public Rows As List(Of Object())
    Public Pos As Integer
End Class

Friend Class ReturnSignal
    Inherits Exception
    Public Value As Integer
End Class
Friend Class BreakSignal
    Inherits Exception
End Class
Friend Class ContinueSignal
    Inherits Exception
End Class

Public Class Session
    Public Shared MariaDbConnStr As String
    Public Conn As MySqlConnection
    Public Db As String
    Public ReadOnly LoginDb As String
    Public Spid As Integer
    Public Writer As TdsWriter          ' Nothing when loading scripts: errors then go to the console
    Public NoCount As Boolean
    Public InTran As Boolean
    Private tranId As Long
    Private ReadOnly savepoints As New List(Of String)
    Public DoneToken As Byte = &HFD
    Public CancelPending As Boolean
    Private currentCmd As MySqlCommand
    Private ReadOnly prepared As New Dictionary(Of Integer, (Decl As String, Stmt As String))
    Public Errors As Integer             ' count of errors sent (load mode reports it)
    Public LoadFile As String = ""
    Public Capture As List(Of Object())  ' set while INSERT ... EXEC collects a procedure's rows

    Public Sub New(db As String)
        Conn = New MySqlConnection(MariaDbConnStr)
        Conn.Open()
        InitConnection()
        Catalog.EnsureSystem(Conn)
        LoginDb = db
        UseDb(db)
    End Sub

    Private Sub InitConnection()
        NonQuery("SET SESSION sql_mode='NO_BACKSLASH_ESCAPES,IGNORE_SPACE,NO_ENGINE_SUBSTITUTION', foreign_key_checks=0, " &
                 "max_sp_recursion_depth=32, group_concat_max_len=16777216, div_precision_increment=6")
    End Sub

    ''' <summary>After MariaDB dropped the connection: a new one in the same database (the transaction is lost).</summary>
    Private Sub Reconnect()
        Log.Write("reconnecting spid " & Spid)
        Try
            Conn.Dispose()
        Catch
        End Try
        Conn = New MySqlConnection(MariaDbConnStr)
        Conn.Open()
        InitConnection()
        InTran = False : savepoints.Clear()
        UseDb(Db)
    End Sub

    Public Sub UseDb(name As String)
        Try
            NonQuery("USE " & Translator.Q(name))
        Catch ex As MySqlException
            Throw New TsqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        End Try
        Db = Conn.Database
        If String.Equals(Db, name, StringComparison.OrdinalIgnoreCase) Then Db = name
    End Sub

    Public Sub Close()
        Try
            Conn.Close()
        Catch
        End Try
    End Sub

    Public Sub Cancel()
        CancelPending = True
        Try
            currentCmd?.Cancel()
        Catch
        End Try
    End Sub

    Public Sub CancelDone()
        CancelPending = False
    End Sub

    ''' <summary>The 0x08 reset flag: back to the state right after login.</summary>
    Public Sub Reset()
        Try
            Conn.ResetConnectionAsync().GetAwaiter().GetResult()
        Catch
            Conn.Close() : Conn.Open()
        End Try
        InitConnection()
        InTran = False : savepoints.Clear()
        NoCount = False
        UseDb(LoginDb)
    End Sub

    ' ---------------------------------------------------------------- low level MariaDB calls

    Public Function NonQuery(sql As String) As Integer
        Using cmd As New MySqlCommand(sql, Conn)
            cmd.CommandTimeout = 300
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Runs sql and returns all rows of its first result set (for values the stand-in needs itself).</summary>
    Public Function Rows(sql As String) As List(Of Object())
        Dim list As New List(Of Object())
        Using cmd As New MySqlCommand(sql, Conn)
            cmd.CommandTimeout = 300
            currentCmd = cmd
            Try
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        Dim v(rd.FieldCount - 1) As Object
                        rd.GetValues(v)
                        list.Add(v)
                    End While
                End Using
            Finally
                currentCmd = Nothing
            End Try
        End Using
        Return list
    End Function

    Public Function Scalar(sql As String) As Object
        Dim r = Rows(sql)
        If r.Count = 0 OrElse r(0).Length = 0 Then Return DBNull.Value
        Return r(0)(0)
    End Function

    ' ---------------------------------------------------------------- batches

    Public Sub Batch(text As String)
        RunText(text, New Frame())
    End Sub

    ''' <summary>Parses T-SQL text (which may hold several GO-separated batches) and runs it in frame.</summary>
    Public Sub RunText(text As String, frame As Frame)
        Log.Batch(Spid, Db, text)
        Dim script As TSqlScript
        Try
            script = Translator.Parse(text)
        Catch ex As TsqlError
            SendError(ex, frame)
            Return
        End Try
        For Each b In script.Batches
            RunList(b.Statements, frame, True)
        Next
    End Sub

    Public Sub RunList(stmts As IEnumerable(Of TSqlStatement), frame As Frame, Optional topLevel As Boolean = False)
        For Each st In stmts
            If CancelPending Then Return
            If Conn.State <> Data.ConnectionState.Open Then Reconnect()
            Try
                RunStatement(st, frame)
            Catch ex As TsqlError
                If frame.InTry Then Throw
                frame.LastError = ex.Number
                SendError(ex, frame)
            Catch ex As MySqlException
                Dim e = MapError(ex)
                If frame.InTry Then Throw e
                frame.LastError = e.Number
                SendError(e, frame)
            End Try
        Next
    End Sub

    Public Sub SendError(ex As TsqlError, frame As Frame)
        Errors += 1
        Log.Write("  ERROR " & ex.Number & ": " & ex.Message)
        If Writer Is Nothing Then
            Console.Error.WriteLine(LoadFile & ": error " & ex.Number & ": " & ex.Message)
            Return
        End If
        Writer.Message(True, ex.Number, ex.Cls, ex.Message, If(frame?.ProcName, ""))
        Writer.Done(DoneToken, TdsWriter.DONE_ERROR, 0, 0)
    End Sub

    Private Sub Info(text As String)
        If Writer Is Nothing Then Console.WriteLine(text) : Return
        Writer.Message(False, 0, 0, text)
    End Sub

    Private Sub DoneCount(curCmd As UShort, count As Long, frame As Frame)
        frame.RowCount = count
        If Writer Is Nothing OrElse Capture IsNot Nothing Then Return
        If NoCount OrElse count < 0 Then
            Writer.Done(DoneToken, If(InTran, TdsWriter.DONE_INXACT, 0US), curCmd, 0)
        Else
            Writer.Done(DoneToken, TdsWriter.DONE_COUNT Or If(InTran, TdsWriter.DONE_INXACT, 0US), curCmd, count)
        End If
    End Sub

    Private Sub DoneOnly()
        If Capture IsNot Nothing Then Return
        Writer?.Done(DoneToken, If(InTran, TdsWriter.DONE_INXACT, 0US), 0, 0)
    End Sub

    ''' <summary>Runs translated MariaDB SQL and sends its result sets and row counts to the client.</summary>
    Public Sub Exec(sql As String, frame As Frame, Optional curCmd As UShort = 0, Optional hints As Translator.ColumnHints = Nothing)
        If sql Is Nothing OrElse sql.Trim() = "" Then Return
        Log.Translated(sql)
        Using cmd As New MySqlCommand(sql, Conn)
            cmd.CommandTimeout = 300
            currentCmd = cmd
            Try
                Using rd = cmd.ExecuteReader()
                    Do
                        If rd.FieldCount > 0 Then
                            Dim n = SendRows(rd, hints)
                            DoneCount(&HC1, n, frame)
                        End If
                    Loop While rd.NextResult()
                    If curCmd <> 0 Then DoneCount(curCmd, rd.RecordsAffected, frame)
                End Using
            Finally
                currentCmd = Nothing
            End Try
        End Using
    End Sub

    Private Function SendRows(rd As MySqlDataReader, hints As Translator.ColumnHints) As Long
        Dim schema = rd.GetColumnSchema()
        Dim cols As New List(Of TdsColumn)
        For i = 0 To schema.Count - 1
            Dim hint As String = Nothing
            If hints IsNot Nothing AndAlso i < hints.Count Then hint = hints(i)
            cols.Add(ResultColumn(schema(i), hint))
        Next
        Dim n As Long = 0
        Dim vals(rd.FieldCount - 1) As Object
        If Capture IsNot Nothing Then
            While rd.Read()
                Dim row(rd.FieldCount - 1) As Object
                rd.GetValues(row)
                Capture.Add(row) : n += 1
            End While
            Return n
        End If
        If Writer Is Nothing Then
            While rd.Read() : n += 1 : End While
            Return n
        End If
        Writer.ColMetadata(cols)
        While rd.Read()
            If CancelPending Then Exit While
            For i = 0 To vals.Length - 1
                Try
                    vals(i) = rd.GetValue(i)
                Catch ex As Exception
                    vals(i) = DBNull.Value
                End Try
            Next
            Writer.Row(cols, vals)
            n += 1
        End While
        Return n
    End Function

    ''' <summary>Chooses the TDS type of a MariaDB result column so SqlDataReader gives the .NET type SQL Server would.</summary>
    Private Shared Function ResultColumn(c As System.Data.Common.DbColumn, hint As String) As TdsColumn
        Dim name = c.ColumnName
        If name.StartsWith(Translator.NoName) Then name = ""
        Dim t = c.DataType
        Dim pt = CType(c, MySqlDbColumn).ProviderType
        Dim tt As TdsType
        If hint = "int" AndAlso (t Is GetType(Long) OrElse t Is GetType(Decimal) OrElse t Is GetType(Integer)) Then
            tt = New TdsType(TdsType.INTN, 4)
        ElseIf t Is GetType(Boolean) Then
            tt = New TdsType(TdsType.BITN, 1)
        ElseIf t Is GetType(Byte) Then
            tt = New TdsType(TdsType.INTN, 1)
        ElseIf t Is GetType(SByte) OrElse t Is GetType(Short) Then
            tt = New TdsType(TdsType.INTN, 2)
        ElseIf t Is GetType(UShort) OrElse t Is GetType(Integer) Then
            tt = New TdsType(TdsType.INTN, 4)
        ElseIf t Is GetType(UInteger) OrElse t Is GetType(Long) OrElse t Is GetType(ULong) Then
            tt = New TdsType(TdsType.INTN, 8)
        ElseIf t Is GetType(Decimal) Then
            Dim s = Math.Min(If(c.NumericScale, 0), 12)
            ' Scale is capped at 12 and precision at 38 but kept above the scale: a column with
            ' precision 20 and scale 15 goes out as decimal(20,12), and a missing precision
            ' becomes 18, unlike SQL Server, which sends scales up to 38.
            Dim p = Math.Min(38, Math.Max(If(c.NumericPrecision, 18), s + 1))
            If hint = "money" Then
                tt = New TdsType(TdsType.MONEYN, 8)
            Else
                tt = New TdsType(TdsType.DECIMALN, 0, CByte(p), CByte(s))
            End If
        ElseIf t Is GetType(Double) Then
            tt = New TdsType(TdsType.FLTN, 8)
        ElseIf t Is GetType(Single) Then
            tt = New TdsType(TdsType.FLTN, 4)
        ElseIf t Is GetType(Date) OrElse t Is GetType(DateOnly) Then
            tt = If(pt = MySqlDbType.Date OrElse pt = MySqlDbType.Newdate, New TdsType(TdsType.DATEN), New TdsType(TdsType.DATETIMN, 8))
        ElseIf t Is GetType(TimeSpan) Then
            tt = New TdsType(TdsType.TIMEN, 0, 0, 7)
        ElseIf t Is GetType(Guid) Then
            tt = New TdsType(TdsType.GUIDTYPE, 16)
        ElseIf t Is GetType(Byte()) Then
            Dim size = If(c.ColumnSize, 0)
            tt = New TdsType(TdsType.BIGVARBINARY, If(size > 0 AndAlso size <= 8000, size, &HFFFF))
        Else
            Dim size = If(c.ColumnSize, 0)
            tt = New TdsType(TdsType.NVARCHAR, If(size > 0 AndAlso size <= 4000, size * 2, &HFFFF))
        End If
        Return New TdsColumn(name, tt)
    End Function

    ' ---------------------------------------------------------------- statements

    Public Sub RunStatement(st As TSqlStatement, frame As Frame)
        Dim tr As New Translator(Me, frame)
        Select Case True
            Case TypeOf st Is BeginEndBlockStatement
                RunList(CType(st, BeginEndBlockStatement).StatementList.Statements, frame)
            Case TypeOf st Is IfStatement
                Dim s = CType(st, IfStatement)
                If Truth(tr.Predicate(s.Predicate)) Then
                    RunStatement(s.ThenStatement, frame)
                ElseIf s.ElseStatement IsNot Nothing Then
                    RunStatement(s.ElseStatement, frame)
                End If
            Case TypeOf st Is WhileStatement
                Dim s = CType(st, WhileStatement)
                Dim guard = 0
                While Truth(New Translator(Me, frame).Predicate(s.Predicate))
                    guard += 1
                    ' Stops silently after 1,000,000 iterations, where SQL Server has no such
                    ' limit and the loop would go on.
                    If guard > 1000000 OrElse CancelPending Then Exit While
                    Try
                        RunStatement(s.Statement, frame)
                    Catch ex As BreakSignal
                        Exit While
                    Catch ex As ContinueSignal
                    End Try
                End While
            Case TypeOf st Is BreakStatement : Throw New BreakSignal()
            Case TypeOf st Is ContinueStatement : Throw New ContinueSignal()
            Case TypeOf st Is ReturnStatement
                Dim s = CType(st, ReturnStatement)
                Dim v = 0
                ' CInt rounds halves to even, so RETURN 3.5 gives 4 here, while SQL Server
                ' converts to int by truncating and returns 3.
                If s.Expression IsNot Nothing Then v = CInt(Convert.ToDouble(Eval(tr.Expr(s.Expression))))
                Throw New ReturnSignal With {.Value = v}
            Case TypeOf st Is TryCatchStatement
                Dim s = CType(st, TryCatchStatement)
                Dim was = frame.InTry
                frame.InTry = True
                Try
                    RunList(s.TryStatements.Statements, frame)
                    frame.InTry = was
                Catch ex As TsqlError
                    frame.InTry = was
                    frame.LastError = ex.Number
                    RunList(s.CatchStatements.Statements, frame)
                End Try
            Case TypeOf st Is DeclareVariableStatement
                For Each d In CType(st, DeclareVariableStatement).Declarations
                    Dim v As New TVar With {.TypeName = Translator.TypeName(d.DataType)}
                    frame.Vars(d.VariableName.Value) = v
                    ' Redeclaring a name simply replaces the variable, unlike SQL Server, which
                    ' rejects a second DECLARE of the same name in a batch.
                    If d.Value IsNot Nothing Then Assign(frame, d.VariableName.Value, Eval(tr.Expr(d.Value)))
                Next
                DoneOnly()
            Case TypeOf st Is DeclareTableVariableStatement
                Dim s = CType(st, DeclareTableVariableStatement)
                frame.Vars(s.Body.VariableName.Value) = New TVar With {.TypeName = "table"}
                For Each sql In tr.TableVariable(s)
                    Exec(sql, frame)
                Next
            Case TypeOf st Is SetVariableStatement
                Dim s = CType(st, SetVariableStatement)
                If s.CursorDefinition IsNot Nothing Then
                    frame.Cursors(s.Variable.Name) = New TCursor With {.Query = s.CursorDefinition.Select}
                Else
                    Dim value = Eval(tr.Expr(s.Expression))
                    If s.AssignmentKind <> AssignmentKind.Equals Then
                        value = Eval(tr.CompoundAssign(s.Variable, s.AssignmentKind, s.Expression))
                    End If
                    Assign(frame, s.Variable.Name, value)
                End If
                DoneOnly()
            Case TypeOf st Is SelectStatement AndAlso Translator.IsAssignment(CType(st, SelectStatement))
                Dim s = CType(st, SelectStatement)
                Dim res = tr.AssignmentSelect(s)
                Dim rows = Me.Rows(res.Sql)
                If rows.Count > 0 Then
                    Dim last = rows(rows.Count - 1)
                    For i = 0 To res.Vars.Count - 1
                        Assign(frame, res.Vars(i), last(i))
                    Next
                End If
                DoneCount(&HC1, rows.Count, frame)
            Case TypeOf st Is PrintStatement
                Info(Translator.AsText(Eval(tr.Expr(CType(st, PrintStatement).Expression))))
            Case TypeOf st Is RaiseErrorStatement
                Dim s = CType(st, RaiseErrorStatement)
                Dim msg = Translator.AsText(Eval(tr.Expr(s.FirstParameter)))
                Dim sev = CInt(Convert.ToDouble(Eval(tr.Expr(s.SecondParameter))))
                ' The error number is always 50000, severities above 16 are lowered to 16, the
                ' state is ignored, and neither a message number nor the substitution arguments
                ' are applied, unlike SQL Server, which looks up numbered messages and fills %s
                ' and %d placeholders.
                If sev > 10 Then Throw New TsqlError(50000, msg, CByte(Math.Min(sev, 16)))
                Info(msg)
            Case TypeOf st Is DeclareCursorStatement
                Dim s = CType(st, DeclareCursorStatement)
                frame.Cursors(s.Name.Value) = New TCursor With {.Query = s.CursorDefinition.Select}
            Case TypeOf st Is OpenCursorStatement
                Dim c = frame.Cursors(CursorName(CType(st, OpenCursorStatement).Cursor))
                c.Rows = Rows(tr.Statement(c.Query)(0).Sql)
                c.Pos = 0
            Case TypeOf st Is FetchCursorStatement
                Dim s = CType(st, FetchCursorStatement)
                Dim c = frame.Cursors(CursorName(s.Cursor))
                ' The FETCH direction is not looked at, so FETCH PRIOR, FIRST or ABSOLUTE all act
                ' as FETCH NEXT, unlike SQL Server.
                If c.Rows IsNot Nothing AndAlso c.Pos < c.Rows.Count Then
                    For i = 0 To s.IntoVariables.Count - 1
                        Assign(frame, s.IntoVariables(i).Name, c.Rows(c.Pos)(i))
                    Next
                    c.Pos += 1
                    frame.FetchStatus = 0
                Else
                    frame.FetchStatus = -1
                End If
            ' CLOSE and DEALLOCATE do nothing: the rows stay loaded and a later FETCH still
            ' returns them, where SQL Server raises an error for a closed or deallocated cursor.
            Case TypeOf st Is CloseCursorStatement, TypeOf st Is DeallocateCursorStatement
            Case TypeOf st Is BeginTransactionStatement
                BeginTran("")
            Case TypeOf st Is CommitTransactionStatement
                If InTran Then CommitTran() Else Throw New TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
            Case TypeOf st Is RollbackTransactionStatement
                Dim s = CType(st, RollbackTransactionStatement)
                If Not InTran Then Throw New TsqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                RollbackTran(If(s.Name?.Identifier?.Value, ""))
            Case TypeOf st Is SaveTransactionStatement
                SaveTran(If(CType(st, SaveTransactionStatement).Name?.Identifier?.Value, ""))
            Case TypeOf st Is PredicateSetStatement
                Dim s = CType(st, PredicateSetStatement)
                ' Only NOCOUNT is applied; other ON/OFF options such as ANSI_NULLS or
                ' QUOTED_IDENTIFIER are accepted without effect, unlike SQL Server.
                If (s.Options And SetOptions.NoCount) <> 0 Then NoCount = s.IsOn
                DoneOnly()
            ' These SET statements, including ROWCOUNT, IDENTITY_INSERT and TRANSACTION ISOLATION
            ' LEVEL, are acknowledged but change nothing, whereas SQL Server applies each of them.
            Case TypeOf st Is SetCommandStatement, TypeOf st Is SetTransactionIsolationLevelStatement, TypeOf st Is SetTextSizeStatement,
                 TypeOf st Is SetRowCountStatement, TypeOf st Is SetIdentityInsertStatement, TypeOf st Is SetOnOffStatement,
                 TypeOf st Is SetErrorLevelStatement, TypeOf st Is SetStatisticsStatement
                DoneOnly()
            Case TypeOf st Is UseStatement
                Dim old = Db
                UseDb(CType(st, UseStatement).DatabaseName.Value)
                Writer?.EnvChange(1, Db, old)
                Writer?.Message(False, 5701, 0, "Changed database context to '" & Db & "'.")
                DoneOnly()
            Case TypeOf st Is ExecuteStatement
                RunExecute(CType(st, ExecuteStatement), frame, tr)
            Case Else
                Admin.Run(Me, st, frame, tr)
        End Select
    End Sub

    ''' <summary>Runs the translation of an ordinary statement.</summary>
    Public Sub RunTranslated(st As TSqlStatement, frame As Frame, tr As Translator)
        For Each part In tr.Statement(st)
            Try
                Exec(part.Sql, frame, part.CurCmd, part.Hints)
            Catch ex As MySqlException When part.Fallback IsNot Nothing AndAlso {1118, 1005, 1215, 1822, 1826, 150}.Contains(ex.Number)
                Exec(part.Fallback, frame, part.CurCmd, part.Hints)
            Finally
                If part.Ddl Then Catalog.Invalidate()
            End Try
        Next
    End Sub

    Private Shared Function CursorName(c As CursorId) As String
        If c.Name.Identifier IsNot Nothing Then Return c.Name.Identifier.Value
        Return c.Name.ValueExpression.ToString()
    End Function

    Private Function Truth(sql As String) As Boolean
        Dim v = Scalar("SELECT CASE WHEN " & sql & " THEN 1 ELSE 0 END")
        Return Not IsDBNull(v) AndAlso Convert.ToInt64(v) = 1
    End Function

    Public Function Eval(exprSql As String) As Object
        Return Scalar("SELECT " & exprSql)
    End Function

    ''' <summary>Stores a value in a T-SQL variable, converting it to the variable's declared type.</summary>
    Public Sub Assign(frame As Frame, name As String, value As Object)
        Dim v As TVar = Nothing
        If Not frame.Vars.TryGetValue(name, v) Then
            Throw New TsqlError(137, "Must declare the scalar variable """ & name & """.")
        End If
        v.Value = Translator.ConvertTo(v.TypeName, value)
    End Sub

    ' ---------------------------------------------------------------- procedures and RPC

    Friend Sub RunExecute(st As ExecuteStatement, frame As Frame, tr As Translator)
        Dim spec = st.ExecuteSpecification
        If TypeOf spec.ExecutableEntity Is ExecutableStringList Then
            ' EXEC ('sql' + @x): dynamic SQL, run as a batch of its own.
            Dim list = CType(spec.ExecutableEntity, ExecutableStringList)
            Dim text = String.Concat(list.Strings.Select(Function(x) Translator.AsText(Eval(tr.Expr(x)))))
            RunText(text, New Frame())
            Return
        End If
        Dim pr = CType(spec.ExecutableEntity, ExecutableProcedureReference)
        Dim nameParts As New List(Of String)
        If pr.ProcedureReference.ProcedureReference IsNot Nothing Then
            nameParts = pr.ProcedureReference.ProcedureReference.Name.Identifiers.Select(Function(i) i.Value).ToList()
        Else
            nameParts.Add(Translator.AsText(frame.Vars(pr.ProcedureReference.ProcedureVariable.Name).Value))
        End If
        Dim args As New List(Of ProcArg)
        For Each p In pr.Parameters
            Dim a As New ProcArg With {.Name = If(p.Variable?.Name, ""), .IsOutput = p.IsOutput}
            If p.ParameterValue IsNot Nothing Then
                If TypeOf p.ParameterValue Is VariableReference AndAlso p.IsOutput Then a.Target = CType(p.ParameterValue, VariableReference).Name
                If TypeOf p.ParameterValue Is DefaultLiteral Then
                    a.UseDefault = True
                Else
                    a.Value = Eval(tr.Expr(p.ParameterValue))
                    a.TypeName = tr.ExprTypeName(p.ParameterValue)
                End If
            End If
            args.Add(a)
        Next
        Dim ret = CallProc(nameParts, args, frame)
        For Each a In args
            If a.IsOutput AndAlso a.Target IsNot Nothing Then Assign(frame, a.Target, a.Value)
        Next
        If spec.Variable IsNot Nothing Then Assign(frame, spec.Variable.Name, ret)
    End Sub

    Public Sub Rpc(name As String, procId As Integer, ps As List(Of RpcParam))
        DoneToken = &HFF
        Dim ret = 0
        Dim outs As New List(Of RpcParam)
        Try
            Dim lname = name.ToLowerInvariant().Replace("[", "").Replace("]", "")
            If procId = 10 OrElse lname.EndsWith("sp_executesql") Then
                ExecuteSql(ps, 0)
                outs.AddRange(ps.Where(Function(p) p.IsOutput))
            ElseIf procId = 13 OrElse lname.EndsWith("sp_prepexec") Then
                Dim h = prepared.Count + 1
                prepared(h) = (Translator.AsText(ps(1).Value), Translator.AsText(ps(2).Value))
                ps(0).Value = h
                Dim all As New List(Of RpcParam) From {ps(2), ps(1)}
                all.AddRange(ps.Skip(3))
                ExecuteSql(all, 0)
                outs.AddRange(ps.Where(Function(p) p.IsOutput))
            ElseIf procId = 11 OrElse lname.EndsWith("sp_prepare") Then
                Dim h = prepared.Count + 1
                prepared(h) = (Translator.AsText(ps(1).Value), Translator.AsText(ps(2).Value))
                ps(0).Value = h
                outs.Add(ps(0))
            ElseIf procId = 12 OrElse lname.EndsWith("sp_execute") Then
                Dim h = prepared(CInt(ps(0).Value))
                Dim all As New List(Of RpcParam) From {
                    New RpcParam With {.Value = h.Stmt}, New RpcParam With {.Value = h.Decl}}
                all.AddRange(ps.Skip(1))
                ExecuteSql(all, 0)
                outs.AddRange(ps.Where(Function(p) p.IsOutput))
            ElseIf procId = 15 OrElse lname.EndsWith("sp_unprepare") Then
                prepared.Remove(CInt(ps(0).Value))
            Else
                Log.Batch(Spid, Db, "RPC " & name & "(" & String.Join(", ", ps.Select(Function(p) p.Name & "=" & Translator.AsText(p.Value))) & ")")
                Dim parts = Translator.SplitName(name)
                Dim args = ps.Select(Function(p) New ProcArg With {.Name = p.Name, .Value = p.Value, .IsOutput = p.IsOutput, .TypeName = p.Type.SqlName()}).ToList()
                Dim frame As New Frame()
                ret = CallProc(parts, args, frame)
                For i = 0 To ps.Count - 1
                    If ps(i).IsOutput Then ps(i).Value = args(i).Value : outs.Add(ps(i))
                Next
            End If
        Catch ex As TsqlError
            SendError(ex, Nothing)
        Catch ex As MySqlException
            SendError(MapError(ex), Nothing)
        Finally
            DoneToken = &HFD
        End Try
        Writer.ReturnStatus(ret)
        For Each p In outs
            Writer.ReturnValue(p.Ordinal, p.Name, p.Type, p.Value)
        Next
        Writer.Done(&HFE, 0, 0, 0)
    End Sub

    ''' <summary>sp_executesql: @stmt, @params, then the values.</summary>
    Private Sub ExecuteSql(ps As List(Of RpcParam), first As Integer)
        Dim stmt = Translator.AsText(ps(first).Value)
        Dim decl = If(ps.Count > first + 1, Translator.AsText(ps(first + 1).Value), "")
        Dim frame As New Frame()
        Dim declared = Translator.ParseParamDecl(decl)
        For Each d In declared
            frame.Vars(d.Name) = New TVar With {.TypeName = d.TypeName}
        Next
        Dim positional = 0
        For Each p In ps.Skip(first + 2)
            Dim nm = p.Name
            If nm = "" AndAlso positional < declared.Count Then nm = declared(positional).Name
            positional += 1
            If Not frame.Vars.ContainsKey(nm) Then frame.Vars(nm) = New TVar With {.TypeName = p.Type.SqlName()}
            Assign(frame, nm, p.Value)
        Next
        RunText(stmt, frame)
        For Each p In ps.Skip(first + 2)
            If p.IsOutput AndAlso frame.Vars.ContainsKey(p.Name) Then p.Value = frame.Vars(p.Name).Value
        Next
    End Sub

    ''' <summary>Calls a procedure: a system procedure, one run here from its T-SQL text, or a MariaDB one.</summary>
    Public Function CallProc(parts As List(Of String), args As List(Of ProcArg), frame As Frame) As Integer
        Dim name = parts(parts.Count - 1)
        Dim pdb = If(parts.Count >= 3, parts(parts.Count - 3), Me.Db)
        If Admin.IsSystemProc(name) AndAlso Admin.SystemProc(Me, name, args, frame) Then Return 0
        Dim def = Catalog.Routine(Conn, pdb, name, "PROCEDURE")
        If def Is Nothing Then Throw New TsqlError(2812, "Could not find stored procedure '" & name & "'.")
        Dim tsql = Catalog.InterpretedText(def.Body)
        If tsql IsNot Nothing Then Return Interpret(pdb, name, tsql, args)
        Return CallNative(pdb, name, def, args, frame)
    End Function

    Private Function Interpret(procDb As String, name As String, tsql As String, args As List(Of ProcArg)) As Integer
        Dim script = Translator.Parse(tsql)
        Dim proc = script.Batches.SelectMany(Function(b) b.Statements).OfType(Of ProcedureStatementBody)().First()
        Dim frame As New Frame With {.ProcName = name}
        Dim tr As New Translator(Me, frame)
        Bind(proc.Parameters.Select(Function(p) (p.VariableName.Value, Translator.TypeName(p.DataType), CType(p.Value, ScalarExpression))).ToList(), args, frame, tr)
        Dim oldDb = Me.Db
        If Not String.Equals(procDb, oldDb, StringComparison.OrdinalIgnoreCase) Then UseDb(procDb)
        Dim oldNoCount = NoCount
        Dim ret = 0
        Try
            RunList(proc.StatementList.Statements, frame)
        Catch ex As ReturnSignal
            ret = ex.Value
        Finally
            NoCount = oldNoCount
            If Not String.Equals(oldDb, Me.Db, StringComparison.OrdinalIgnoreCase) Then UseDb(oldDb)
        End Try
        For Each a In args
            If a.IsOutput AndAlso a.BoundTo IsNot Nothing Then a.Value = frame.Vars(a.BoundTo).Value
        Next
        Return ret
    End Function

    ''' <summary>Matches call arguments (named or positional) to the declared parameters and fills frame.</summary>
    Private Sub Bind(decl As List(Of (Name As String, TypeName As String, DefaultValue As ScalarExpression)), args As List(Of ProcArg), frame As Frame, tr As Translator)
        For Each d In decl
            frame.Vars(d.Name) = New TVar With {.TypeName = d.TypeName}
        Next
        Dim given As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For i = 0 To args.Count - 1
            Dim a = args(i)
            Dim nm = If(a.Name <> "", a.Name, If(i < decl.Count, decl(i).Name, ""))
            If Not frame.Vars.ContainsKey(nm) Then
                Throw New TsqlError(8145, nm & " is not a parameter for procedure.")
            End If
            a.BoundTo = nm
            If Not a.UseDefault Then given.Add(nm) : Assign(frame, nm, a.Value)
        Next
        For Each d In decl
            If Not given.Contains(d.Name) Then
                If d.DefaultValue Is Nothing Then
                    Throw New TsqlError(201, "Procedure or function expects parameter '" & d.Name & "', which was not supplied.")
                End If
                Assign(frame, d.Name, Eval(tr.Expr(d.DefaultValue)))
            End If
        Next
    End Sub

    Private Function CallNative(procDb As String, name As String, def As Catalog.RoutineDef, args As List(Of ProcArg), frame As Frame) As Integer
        Dim ps = def.Params
        Dim values(ps.Count - 1) As String
        Dim given(ps.Count - 1) As Boolean
        For i = 0 To args.Count - 1
            Dim a = args(i)
            Dim idx = i
            If a.Name <> "" Then idx = ps.FindIndex(Function(p) String.Equals(p.TsqlName, a.Name, StringComparison.OrdinalIgnoreCase))
            If idx < 0 OrElse idx >= ps.Count Then Throw New TsqlError(8145, a.Name & " is not a parameter for procedure " & name & ".")
            a.BoundTo = "@tds_p" & idx
            If Not a.UseDefault Then values(idx) = Translator.Literal(a.Value) : given(idx) = True
        Next
        Dim setup As New List(Of String) From {"@tds_return = 0"}
        Dim callArgs As New List(Of String)
        For i = 0 To ps.Count - 1
            Dim v = If(given(i), values(i), If(ps(i).DefaultSql, "NULL"))
            If ps(i).IsOut Then
                setup.Add("@tds_p" & i & " = " & v)
                callArgs.Add("@tds_p" & i)
            Else
                callArgs.Add(v)
            End If
        Next
        NonQuery("SET " & String.Join(", ", setup))
        ' The CALL's row count goes to the client as SQL Server's in-procedure counts do (ExecuteNonQuery
        ' of an EXEC returns the rows the procedure changed).
        Exec("CALL " & Translator.Q(procDb) & "." & Translator.Q(name) & "(" & String.Join(", ", callArgs) & ")", frame, &HE0)
        Dim outs = args.Where(Function(a) a.IsOutput).ToList()
        Dim row = Rows("SELECT @tds_return" & String.Concat(outs.Select(Function(a) ", " & a.BoundTo)))(0)
        For i = 0 To outs.Count - 1
            outs(i).Value = row(i + 1)
        Next
        Return If(IsDBNull(row(0)), 0, CInt(Convert.ToInt64(row(0))))
    End Function

    ' ---------------------------------------------------------------- transactions

    Public Sub BeginTran(name As String)
        ' MariaDB's START TRANSACTION commits any open transaction first, so a nested BEGIN TRAN
        ' ends the outer one, unlike SQL Server, which only raises @@TRANCOUNT.
        NonQuery("START TRANSACTION")
        InTran = True : savepoints.Clear()
        tranId += 1
        Writer?.EnvChangeBytes(8, BitConverter.GetBytes(tranId), {})
        DoneOnly()
    End Sub

    Public Sub CommitTran()
        ' Commits the whole transaction at once; in SQL Server a COMMIT inside nested BEGINs would
        ' only lower @@TRANCOUNT.
        NonQuery("COMMIT")
        EndTran(9)
    End Sub

    Public Sub RollbackTran(name As String)
        If name <> "" AndAlso savepoints.Contains(name, StringComparer.OrdinalIgnoreCase) Then
            NonQuery("ROLLBACK TO SAVEPOINT " & Translator.Q(name))
            DoneOnly()
            Return
        End If
        ' A name that is not a known savepoint rolls back the whole transaction, where SQL Server
        ' reports an error for a name matching neither the transaction nor a savepoint.
        NonQuery("ROLLBACK")
        EndTran(10)
    End Sub

    Private Sub EndTran(kind As Byte)
        Dim was = InTran
        InTran = False : savepoints.Clear()
        If was Then Writer?.EnvChangeBytes(kind, {}, BitConverter.GetBytes(tranId))
        DoneOnly()
    End Sub

    Public Sub SaveTran(name As String)
        NonQuery("SAVEPOINT " & Translator.Q(name))
        savepoints.Add(name)
        DoneOnly()
    End Sub

    ' ---------------------------------------------------------------- errors

    ''' <summary>Turns a MariaDB error into the SQL Server error number and text the program may test.</summary>
    Public Function MapError(ex As MySqlException) As TsqlError
        Dim m = ex.Message
        Dim q = Function(i As Integer) As String
                    Dim parts = System.Text.RegularExpressions.Regex.Matches(m, "'([^']*)'")
                    If parts.Count > i Then Return parts(i).Groups(1).Value
                    Return ""
                End Function
        Dim obj = Function(s As String) s.Substring(s.LastIndexOf("."c) + 1)
        Select Case ex.Number
            Case 1050, 1304, 1359 : Return New TsqlError(2714, "There is already an object named '" & obj(q(0)) & "' in the database.")
            Case 1060 : Return New TsqlError(2705, "Column names in each table must be unique. Column name '" & q(0) & "' is specified more than once.")
            Case 1146 : Return New TsqlError(208, "Invalid object name '" & obj(q(0)) & "'.")
            Case 1054 : Return New TsqlError(207, "Invalid column name '" & obj(q(0)) & "'.")
            ' A duplicate on a primary key is also reported as a UNIQUE KEY violation, where SQL
            ' Server names a PRIMARY KEY constraint in that case.
            Case 1062 : Return New TsqlError(2627, "Violation of UNIQUE KEY constraint '" & q(1) & "'. Cannot insert duplicate key. The duplicate key value is (" & q(0) & ").", 14)
            ' The text carries MariaDB's own message rather than SQL Server's wording with the
            ' constraint, database, table and column names.
            Case 1451, 1452 : Return New TsqlError(547, "The statement conflicted with a FOREIGN KEY constraint. " & m)
            Case 1064 : Return New TsqlError(102, "Incorrect syntax near '" & q(0) & "'.", 15)
            Case 1049 : Return New TsqlError(911, "Database '" & q(0) & "' does not exist. Make sure that the name is entered correctly.")
            Case 1007 : Return New TsqlError(1801, "Database '" & q(0) & "' already exists. Choose a different database name.")
            Case 1008 : Return New TsqlError(3701, "Cannot drop the database '" & q(0) & "', because it does not exist or you do not have permission.", 11)
            Case 1051, 1360, 4092 : Return New TsqlError(3701, "Cannot drop the object '" & obj(q(0)) & "', because it does not exist or you do not have permission.", 11)
            Case 1305
                Dim nm = System.Text.RegularExpressions.Regex.Match(m, "(FUNCTION|PROCEDURE) (\S+) does not exist")
                Dim what = If(nm.Success, obj(nm.Groups(2).Value), q(0))
                If nm.Success AndAlso nm.Groups(1).Value = "FUNCTION" Then
                    Return New TsqlError(4121, "Cannot find either column ""dbo"" or the user-defined function or aggregate ""dbo." & what & """, or the name is ambiguous.")
                End If
                Return New TsqlError(2812, "Could not find stored procedure '" & what & "'.")
            Case 1052 : Return New TsqlError(209, "Ambiguous column name '" & obj(q(0)) & "'.")
            Case 1242 : Return New TsqlError(512, "Subquery returned more than 1 value. This is not permitted when the subquery follows =, !=, <, <= , >, >= or when the subquery is used as an expression.")
            Case 1109 : Return New TsqlError(4104, "The multi-part identifier """ & q(0) & """ could not be bound.")
            Case 1072 : Return New TsqlError(1911, "Column name '" & q(0).Trim() & "' does not exist in the target table or view.")
            Case 1136 : Return New TsqlError(213, "Column name or number of supplied values does not match table definition.")
            Case 1068 : Return New TsqlError(1779, "Table already has a primary key defined on it.")
            Case 1061 : Return New TsqlError(1913, "The operation failed because an index or statistics with name '" & q(0) & "' already exists on the table.")
            Case 1091 : Return New TsqlError(4924, m)
            Case 1048 : Return New TsqlError(515, "Cannot insert the value NULL into column '" & q(0) & "'; column does not allow nulls. INSERT fails.")
            Case 1213 : Return New TsqlError(1205, "Transaction was deadlocked on lock resources with another process and has been chosen as the deadlock victim. Rerun the transaction.", 13)
            Case 1205 : Return New TsqlError(1222, "Lock request time out period exceeded.")
            Case 1317 : Return New TsqlError(0, "Operation cancelled by user.")
            Case 1318 : Return New TsqlError(8144, "Procedure or function has too many arguments specified.")
            Case 1365 : Return New TsqlError(8134, "Divide by zero error encountered.")
            Case 1644 : Return New TsqlError(50000, m)
            ' Anything not listed is reported as 50000 with the MariaDB text, so callers testing
            ' SQL Server's own number for that case will not match it.
            Case Else : Return New TsqlError(50000, "MariaDB " & ex.Number & ": " & m)
        End Select
    End Function
End Class

''' <summary>An argument of a procedure call (EXEC or RPC).</summary>
Public Class ProcArg
    Public Name As String = ""
    Public Value As Object = DBNull.Value
    Public TypeName As String
    Public IsOutput As Boolean
    Public UseDefault As Boolean
    Public Target As String      ' the caller's variable that receives an OUTPUT value
    Public BoundTo As String     ' the parameter (or MariaDB variable) it was bound to
End Class
