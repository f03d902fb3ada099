' Stands in for SQL Server's DML and DDL statements: INSERT/UPDATE/DELETE (incl. UPDATE ... FROM and
' DELETE t FROM ... JOIN), SELECT INTO, CREATE/ALTER/DROP TABLE, views, indexes and their T-SQL types.
Imports System.Text
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Partial Public Class Translator

    Private Shared Function MakePart(sql As String, Optional curCmd As UShort = 0, Optional ddl As Boolean = False) As Part
        Return New Part With {.Sql = sql, .CurCmd = curCmd, .Ddl = ddl}
    End Function

    ''' <summary>The MariaDB statements for one T-SQL statement that is not control flow.</summary>
    Public Function Statement(st As TSqlStatement) As List(Of Part)
        Dim list As New List(Of Part)
        Select Case True
            Case TypeOf st Is SelectStatement
                Dim sel = CType(st, SelectStatement)
                If sel.Into IsNot Nothing Then
                    Dim temp = sel.Into.BaseIdentifier.Value.StartsWith("#")
                    list.Add(MakePart("CREATE " & If(temp, "TEMPORARY ", "") & "TABLE " & ObjName(sel.Into) & " AS " & SelectText(sel), &HC1, True))
                Else
                    Dim h As New ColumnHints()
                    Dim p = MakePart(SelectText(sel, h))
                    p.Hints = h
                    list.Add(p)
                End If
            Case TypeOf st Is InsertStatement
                Dim ins = CType(st, InsertStatement)
                If TypeOf ins.InsertSpecification.InsertSource Is ExecuteInsertSource Then
                    If native IsNot Nothing Then Throw New NeedsInterpreter("INSERT ... EXEC")
                    Throw New TsqlError(50000, "INSERT ... EXEC is run by the session")
                End If
                list.Add(MakePart(InsertText(ins.InsertSpecification), &HC3))
            Case TypeOf st Is UpdateStatement : list.Add(MakePart(UpdateText(CType(st, UpdateStatement).UpdateSpecification), &HC5))
            Case TypeOf st Is DeleteStatement : list.Add(MakePart(DeleteText(CType(st, DeleteStatement).DeleteSpecification), &HC4))
            Case TypeOf st Is TruncateTableStatement : list.Add(MakePart("TRUNCATE TABLE " & ObjName(CType(st, TruncateTableStatement).TableName)))
            Case TypeOf st Is CreateTableStatement : list.AddRange(CreateTable(CType(st, CreateTableStatement)))
            Case TypeOf st Is AlterTableAddTableElementStatement : list.AddRange(AlterAdd(CType(st, AlterTableAddTableElementStatement)))
            Case TypeOf st Is AlterTableAlterColumnStatement : list.Add(AlterColumn(CType(st, AlterTableAlterColumnStatement)))
            Case TypeOf st Is AlterTableDropTableElementStatement : list.Add(AlterDrop(CType(st, AlterTableDropTableElementStatement)))
            Case TypeOf st Is AlterTableConstraintModificationStatement, TypeOf st Is AlterTableSetStatement
                ' ALTER TABLE ... CHECK/NOCHECK CONSTRAINT and ALTER TABLE ... SET become a no-op
                ' "DO 0" here. SQL Server switches constraint checking off or on, or changes the
                ' table option, whereas nothing about the table changes here.
                list.Add(MakePart("DO 0"))
            Case TypeOf st Is AlterTableTriggerModificationStatement
                Dim a = CType(st, AlterTableTriggerModificationStatement)
                list.AddRange(TriggerSwitch(a.TriggerEnforcement = TriggerEnforcement.Enable, a.All, a.TriggerNames, a.SchemaObjectName))
            Case TypeOf st Is EnableDisableTriggerStatement
                Dim a = CType(st, EnableDisableTriggerStatement)
                list.AddRange(TriggerSwitch(a.TriggerEnforcement = TriggerEnforcement.Enable, a.All, a.TriggerNames, a.TriggerObject?.Name))
            Case TypeOf st Is DropTableStatement
                Dim d = CType(st, DropTableStatement)
                For Each o In d.Objects
                    Dim temp = o.BaseIdentifier.Value.StartsWith("#")
                    list.Add(MakePart("DROP " & If(temp, "TEMPORARY ", "") & "TABLE " & If(d.IsIfExists, "IF EXISTS ", "") & ObjName(o), 0, True))
                Next
            Case TypeOf st Is DropViewStatement
                Dim d = CType(st, DropViewStatement)
                For Each o In d.Objects
                    list.Add(MakePart("DROP VIEW " & If(d.IsIfExists, "IF EXISTS ", "") & ObjName(o), 0, True))
                Next
            Case TypeOf st Is ViewStatementBody
                Dim v = CType(st, ViewStatementBody)
                Dim replace = TypeOf st Is AlterViewStatement OrElse TypeOf st Is CreateOrAlterViewStatement
                list.Add(MakePart("CREATE " & If(replace, "OR REPLACE ", "") & "VIEW " & ObjName(v.SchemaObjectName) &
                    If(v.Columns.Count > 0, " (" & String.Join(", ", v.Columns.Select(Function(c) Q(c.Value))) & ")", "") &
                    " AS " & SelectText(v.SelectStatement), 0, True))
            Case TypeOf st Is CreateIndexStatement : list.Add(CreateIndex(CType(st, CreateIndexStatement)))
            Case TypeOf st Is DropIndexStatement
                For Each c In CType(st, DropIndexStatement).DropIndexClauses
                    If TypeOf c Is DropIndexClause Then
                        Dim dc = CType(c, DropIndexClause)
                        list.Add(MakePart("DROP INDEX " & Q(dc.Index.Value) & " ON " & ObjName(dc.Object), 0, True))
                    Else
                        Dim bc = CType(c, BackwardsCompatibleDropIndexClause).Index
                        list.Add(MakePart("DROP INDEX " & Q(bc.BaseIdentifier.Value) & " ON " & Q(bc.ChildIdentifier.Value), 0, True))
                    End If
                Next
            Case TypeOf st Is ProcedureStatementBody, TypeOf st Is FunctionStatementBody, TypeOf st Is TriggerStatementBody
                list.AddRange(Routine(st))
            Case TypeOf st Is DropProcedureStatement, TypeOf st Is DropFunctionStatement
                Dim d = CType(st, DropObjectsStatement)
                Dim kind = If(TypeOf st Is DropProcedureStatement, "PROCEDURE", "FUNCTION")
                For Each o In d.Objects
                    list.Add(MakePart("DROP " & kind & If(d.IsIfExists, " IF EXISTS ", " ") & ObjName(o), 0, True))
                Next
            Case TypeOf st Is DropTriggerStatement
                Dim d = CType(st, DropTriggerStatement)
                For Each o In d.Objects
                    Dim names = Catalog.TriggerNames(s.Conn, If(o.DatabaseIdentifier?.Value, Db), o.BaseIdentifier.Value)
                    If names.Count = 0 AndAlso Not d.IsIfExists Then
                        Throw New TsqlError(3701, "Cannot drop the trigger '" & o.BaseIdentifier.Value & "', because it does not exist or you do not have permission.", 11)
                    End If
                    For Each n In names
                        list.Add(MakePart("DROP TRIGGER IF EXISTS " & If(o.DatabaseIdentifier IsNot Nothing, Q(o.DatabaseIdentifier.Value) & ".", "") & Q(n), 0, True))
                    Next
                Next
            ' SET IDENTITY_INSERT is in this no-op group as well. SQL Server rejects explicit
            ' values for an IDENTITY column unless the switch is ON for that table. Here the
            ' statement changes nothing, and MariaDB's AUTO_INCREMENT column takes explicit values
            ' anyway.
            Case TypeOf st Is SetIdentityInsertStatement, TypeOf st Is DbccStatement, TypeOf st Is CheckpointStatement,
                 TypeOf st Is GrantStatement, TypeOf st Is DenyStatement, TypeOf st Is RevokeStatement, TypeOf st Is CreateSchemaStatement,
                 TypeOf st Is CreateLoginStatement, TypeOf st Is CreateUserStatement, TypeOf st Is AlterLoginStatement,
                 TypeOf st Is AlterUserStatement, TypeOf st Is CreateStatisticsStatement, TypeOf st Is UpdateStatisticsStatement
                ' Permissions, statistics and maintenance have no counterpart here.
                list.Add(MakePart("DO 0"))
            Case Else
                Throw New TsqlError(50000, "The SQL Server stand-in does not handle " & st.GetType().Name & ".")
        End Select
        Return list
    End Function

    ' ---------------------------------------------------------------- DML

    Private Shared Function TargetName(t As TableReference) As String
        If TypeOf t Is NamedTableReference Then
            Dim n = CType(t, NamedTableReference)
            Return If(n.Alias?.Value, n.SchemaObject.BaseIdentifier.Value)
        End If
        If TypeOf t Is VariableTableReference Then Return TableVarName(CType(t, VariableTableReference).Variable.Name)
        Return ""
    End Function

    ''' <summary>Is the target named (as alias or table) among the FROM tables?</summary>
    Private Function TargetInFrom(target As TableReference, from As FromClause) As Boolean
        Dim refs As New List(Of TRef)
        For Each r In from.TableReferences : CollectRefs(r, refs) : Next
        Dim tn = TargetName(target)
        Return refs.Any(Function(r) String.Equals(r.Name, tn, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function UpdateText(u As UpdateSpecification) As String
        Dim sb As New StringBuilder("UPDATE ")
        Dim qualifier As String = Nothing
        Dim multi = u.FromClause IsNot Nothing
        If Not multi Then
            PushScope({u.Target})
            sb.Append(Em(u.Target))
        ElseIf TargetInFrom(u.Target, u.FromClause) Then
            PushScope(u.FromClause.TableReferences)
            sb.Append(String.Join(", ", u.FromClause.TableReferences.Select(Function(t) Em(t))))
            qualifier = TargetName(u.Target)
        Else
            PushScope({u.Target}.Concat(u.FromClause.TableReferences))
            sb.Append(Em(u.Target)).Append(", ").Append(String.Join(", ", u.FromClause.TableReferences.Select(Function(t) Em(t))))
            qualifier = TargetName(u.Target)
        End If
        Try
            sb.Append(" SET ")
            Dim sets As New List(Of String)
            For Each sc In u.SetClauses
                Dim a = TryCast(sc, AssignmentSetClause)
                If a Is Nothing OrElse a.Column Is Nothing Then Throw New TsqlError(50000, "The SQL Server stand-in does not handle this SET clause.")
                Dim ids = a.Column.MultiPartIdentifier.Identifiers
                Dim col = If(qualifier IsNot Nothing AndAlso ids.Count = 1, Q(qualifier) & "." & Q(ids(0).Value), ColumnPath(ids))
                Dim value = DateOr(a.NewValue, Kind(a.Column) = "D")
                If a.AssignmentKind <> AssignmentKind.Equals Then
                    ' Only -=, *= and /= get their own operator. %=, &=, |= and ^= fall through to
                    ' " + " and add, whereas SQL Server computes the modulo or the bitwise AND, OR
                    ' or XOR.
                    Dim op = If(a.AssignmentKind = AssignmentKind.SubtractEquals, " - ", If(a.AssignmentKind = AssignmentKind.MultiplyEquals, " * ", If(a.AssignmentKind = AssignmentKind.DivideEquals, " / ", " + ")))
                    If op = " + " AndAlso Kind(a.Column) = "S" Then value = "CONCAT(" & col & ", " & value & ")" Else value = col & op & value
                End If
                sets.Add(col & " = " & value)
            Next
            sb.Append(String.Join(", ", sets))
            If u.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(Em(u.WhereClause.SearchCondition))
            ' TOP is written as LIMIT only for a single-table UPDATE. With a FROM clause it is
            ' dropped and every matching row changes, while SQL Server still limits UPDATE ...
            ' FROM to the TOP count.
            If Not multi AndAlso u.TopRowFilter IsNot Nothing Then sb.Append(" LIMIT ").Append(Unparen(u.TopRowFilter.Expression))
        Finally
            PopScope()
        End Try
        Return sb.ToString()
    End Function

    Private Function DeleteText(d As DeleteSpecification) As String
        Dim sb As New StringBuilder("DELETE ")
        Dim hasAlias = TypeOf d.Target Is NamedTableReference AndAlso CType(d.Target, NamedTableReference).Alias IsNot Nothing
        If d.FromClause Is Nothing AndAlso Not hasAlias Then
            PushScope({d.Target})
            sb.Append("FROM ").Append(Em(d.Target))
        ElseIf d.FromClause Is Nothing Then
            PushScope({d.Target})
            sb.Append(Q(TargetName(d.Target))).Append(" FROM ").Append(Em(d.Target))
        ElseIf TargetInFrom(d.Target, d.FromClause) Then
            PushScope(d.FromClause.TableReferences)
            sb.Append(Q(TargetName(d.Target))).Append(" FROM ").Append(String.Join(", ", d.FromClause.TableReferences.Select(Function(t) Em(t))))
        Else
            PushScope({d.Target}.Concat(d.FromClause.TableReferences))
            sb.Append(Q(TargetName(d.Target))).Append(" FROM ").Append(Em(d.Target)).Append(", ").Append(String.Join(", ", d.FromClause.TableReferences.Select(Function(t) Em(t))))
        End If
        Try
            If d.WhereClause IsNot Nothing Then sb.Append(" WHERE ").Append(Em(d.WhereClause.SearchCondition))
            ' DELETE keeps TOP only when there is no FROM clause and no alias. Otherwise all
            ' matching rows are deleted, where SQL Server deletes at most the TOP count.
            If d.FromClause Is Nothing AndAlso Not hasAlias AndAlso d.TopRowFilter IsNot Nothing Then sb.Append(" LIMIT ").Append(Unparen(d.TopRowFilter.Expression))
        Finally
            PopScope()
        End Try
        Return sb.ToString()
    End Function

    ''' <summary>"INSERT INTO t (cols)" of an INSERT ... EXEC.</summary>
    Public Function InsertHead(i As InsertSpecification) As String
        Return "INSERT INTO " & Em(i.Target) & If(i.Columns.Count > 0, " (" & String.Join(", ", i.Columns.Select(Function(c) Q(c.MultiPartIdentifier.Identifiers.Last().Value))) & ")", "")
    End Function

    Private Function InsertText(i As InsertSpecification) As String
        Dim sb As New StringBuilder("INSERT INTO ")
        Dim target = i.Target
        If TypeOf target Is NamedTableReference Then
            sb.Append(ObjName(CType(target, NamedTableReference).SchemaObject))
        Else
            sb.Append(Em(target))
        End If
        ' Types of the target columns, to write date literals where a date column takes them.
        Dim kinds As New List(Of String)
        Dim refs As New List(Of TRef)
        CollectRefs(target, refs)
        Dim t = refs.FirstOrDefault()
        If i.Columns.Count > 0 Then
            sb.Append(" (").Append(String.Join(", ", i.Columns.Select(Function(c) Q(c.MultiPartIdentifier.Identifiers.Last().Value)))).Append(")")
            For Each c In i.Columns
                kinds.Add(If(t Is Nothing, "", KindOfType(RefColumnType(t, c.MultiPartIdentifier.Identifiers.Last().Value))))
            Next
        ElseIf t IsNot Nothing AndAlso t.Table IsNot Nothing AndAlso Not t.Table.StartsWith("#") Then
            Dim cols = Catalog.ColumnList(s.Conn, t.Db, t.Table)
            If cols IsNot Nothing Then
                ' An IDENTITY column takes no value in T-SQL's column-less INSERT.
                Dim named = cols.Where(Function(c) Not c.IsIdentity).ToList()
                If named.Count < cols.Count Then sb.Append(" (").Append(String.Join(", ", named.Select(Function(c) Q(c.Name)))).Append(")")
                kinds.AddRange(named.Select(Function(c) KindOfType(c.DataType)))
            End If
        End If
        Select Case True
            Case TypeOf i.InsertSource Is ValuesInsertSource
                Dim v = CType(i.InsertSource, ValuesInsertSource)
                If v.IsDefaultValues Then
                    sb.Append(" () VALUES ()")
                Else
                    PushScope(Nothing)
                    Try
                        sb.Append(" VALUES ").Append(String.Join(", ", v.RowValues.Select(Function(r) "(" &
                            String.Join(", ", r.ColumnValues.Select(Function(x, n) DateOr(x, n < kinds.Count AndAlso kinds(n) = "D"))) & ")")))
                    Finally
                        PopScope()
                    End Try
                End If
            Case TypeOf i.InsertSource Is SelectInsertSource
                sb.Append(" ").Append(QueryText(CType(i.InsertSource, SelectInsertSource).Select, Nothing))
        End Select
        Return sb.ToString()
    End Function

    ' ---------------------------------------------------------------- types

    ''' <summary>The MariaDB column/variable type for a T-SQL type name.</summary>
    Public Shared Function MariaType(typeName As String) As String
        Dim b = TypeBase(typeName)
        Dim a = TypeArgs(typeName)
        Dim n = If(a.Length > 0, a(0), "")
        Select Case b
            Case "int", "integer" : Return "INT"
            Case "bigint" : Return "BIGINT"
            Case "smallint" : Return "SMALLINT"
            Case "tinyint" : Return "TINYINT UNSIGNED"
            Case "bit" : Return "TINYINT(1)"
            Case "decimal", "numeric" : Return "DECIMAL(" & If(n = "", "18", n) & "," & If(a.Length > 1, a(1), "0") & ")"
            Case "money" : Return "DECIMAL(19,4)"
            Case "smallmoney" : Return "DECIMAL(10,4)"
            Case "float", "double" : Return If(n <> "" AndAlso Val(n) <= 24, "FLOAT", "DOUBLE")
            Case "real" : Return "FLOAT"
            ' All four date-time types map to millisecond DATETIME(3). datetime2's up to seven
            ' fractional digits are cut to three, datetimeoffset loses the offset SQL Server
            ' keeps, and smalldatetime keeps the seconds SQL Server rounds away to the minute.
            Case "datetime", "datetime2", "smalldatetime", "datetimeoffset" : Return "DATETIME(3)"
            Case "date" : Return "DATE"
            ' SQL Server's time holds up to seven fractional digits (100 ns steps); here it is cut
            ' to milliseconds.
            Case "time" : Return "TIME(3)"
            Case "char", "nchar"
                If n = "max" OrElse Val(n) > 255 Then Return "VARCHAR(" & If(n = "max", "8000", n) & ")"
                Return "CHAR(" & If(n = "", "1", n) & ")"
            Case "varchar", "nvarchar", "sysname"
                If b = "sysname" Then Return "VARCHAR(128)"
                If n = "max" Then Return "LONGTEXT"
                Return "VARCHAR(" & If(n = "", "1", n) & ")"
            Case "text", "ntext", "xml", "sql_variant" : Return "LONGTEXT"
            Case "binary" : Return "BINARY(" & If(n = "", "1", n) & ")"
            Case "varbinary" : Return If(n = "max", "LONGBLOB", "VARBINARY(" & If(n = "", "1", n) & ")")
            Case "image" : Return "LONGBLOB"
            Case "uniqueidentifier" : Return "CHAR(36)"
            ' timestamp/rowversion becomes a plain BIGINT with no value of its own. SQL Server
            ' fills a rowversion column on every insert and bumps it on every update.
            Case "timestamp", "rowversion" : Return "BIGINT"
            Case "hierarchyid", "geography", "geometry" : Return "LONGBLOB"
            ' Any other type name becomes LONGTEXT, including a user-defined alias type. SQL
            ' Server resolves an alias type to its base type.
            Case Else : Return "LONGTEXT"
        End Select
    End Function

    ' ---------------------------------------------------------------- DDL

    Private Class ColDef
        Public Name As String
        Public Type As String
        Public Rest As String
        Public Function Text() As String
            Return Q(Name) & " " & Type & Rest
        End Function
    End Class

    Private Function ColumnDefinition(c As ColumnDefinition, keys As List(Of String), named As List(Of (Name As String, Col As String))) As ColDef
        Dim d As New ColDef With {.Name = c.ColumnIdentifier.Value}
        Dim tn = If(c.DataType IsNot Nothing, TypeName(c.DataType), "")
        Dim rest As New StringBuilder()
        If c.ComputedColumnExpression IsNot Nothing Then
            Dim k = Kind(c.ComputedColumnExpression)
            ' Computed columns become VIRTUAL with one of four fixed types picked from Kind's
            ' letter ("I", "N", "D", else VARCHAR(4000)). SQL Server derives the column's type
            ' from the expression and stores the values when PERSISTED is given.
            d.Type = If(k = "I", "BIGINT", If(k = "N", "DOUBLE", If(k = "D", "DATETIME(3)", "VARCHAR(4000)")))
            d.Rest = " AS (" & Em(c.ComputedColumnExpression) & ") VIRTUAL"
            Return d
        End If
        d.Type = MariaType(tn)
        Dim notNull = False, isNull = False
        For Each con In c.Constraints
            If TypeOf con Is NullableConstraintDefinition Then
                If CType(con, NullableConstraintDefinition).Nullable Then isNull = True Else notNull = True
            End If
        Next
        If notNull Then rest.Append(" NOT NULL") Else rest.Append(" NULL")
        If c.DefaultConstraint IsNot Nothing Then
            rest.Append(" DEFAULT ").Append(DefaultText(c.DefaultConstraint.Expression, KindOfType(tn)))
            If c.DefaultConstraint.ConstraintIdentifier IsNot Nothing Then named.Add((c.DefaultConstraint.ConstraintIdentifier.Value, d.Name))
        End If
        If c.IdentityOptions IsNot Nothing Then
            If d.Type.StartsWith("DECIMAL") OrElse d.Type.StartsWith("DOUBLE") Then d.Type = "BIGINT"
            ' IDENTITY(seed, increment) is reduced to AUTO_INCREMENT, so both the seed and the
            ' increment are ignored. Numbering then follows MariaDB's settings, by default from 1
            ' in steps of 1, unlike SQL Server, which starts at the seed and steps by the
            ' increment.
            rest.Append(" AUTO_INCREMENT")
            keys.Add("KEY (" & Q(d.Name) & ")")
        End If
        For Each con In c.Constraints
            If TypeOf con Is UniqueConstraintDefinition Then
                Dim u = CType(con, UniqueConstraintDefinition)
                If u.IsPrimaryKey Then
                    keys.Add("PRIMARY KEY (" & Q(d.Name) & ")")
                Else
                    keys.Add("UNIQUE KEY " & If(u.ConstraintIdentifier IsNot Nothing, Q(u.ConstraintIdentifier.Value), "") & " (" & Q(d.Name) & ")")
                End If
            ElseIf TypeOf con Is ForeignKeyConstraintDefinition Then
                Dim fk = CType(con, ForeignKeyConstraintDefinition)
                keys.Add(ForeignKey(fk, {d.Name}))
            ElseIf TypeOf con Is CheckConstraintDefinition Then
                Dim ck = CType(con, CheckConstraintDefinition)
                keys.Add(If(ck.ConstraintIdentifier IsNot Nothing, "CONSTRAINT " & Q(ck.ConstraintIdentifier.Value) & " ", "") & "CHECK (" & Em(ck.CheckCondition) & ")")
            End If
        Next
        d.Rest = rest.ToString()
        Return d
    End Function

    Private Function DefaultText(e As ScalarExpression, kind As String) As String
        While TypeOf e Is ParenthesisExpression
            e = CType(e, ParenthesisExpression).Expression
        End While
        If kind = "D" Then
            Dim v = DateVal(e)
            Return If(TypeOf e Is Literal, v, "(" & v & ")")
        End If
        If TypeOf e Is Literal Then Return Em(e)
        If TypeOf e Is UnaryExpression AndAlso TypeOf CType(e, UnaryExpression).Expression Is Literal Then Return Em(e)
        Return "(" & Em(e) & ")"
    End Function

    Private Function ForeignKey(fk As ForeignKeyConstraintDefinition, cols As IEnumerable(Of String)) As String
        Dim sb As New StringBuilder()
        If fk.ConstraintIdentifier IsNot Nothing Then sb.Append("CONSTRAINT ").Append(Q(fk.ConstraintIdentifier.Value)).Append(" ")
        sb.Append("FOREIGN KEY (").Append(String.Join(", ", cols.Select(Function(c) Q(c)))).Append(") REFERENCES ").Append(ObjName(fk.ReferenceTableName))
        If fk.ReferencedTableColumns.Count > 0 Then sb.Append(" (").Append(String.Join(", ", fk.ReferencedTableColumns.Select(Function(c) Q(c.Value)))).Append(")")
        ' Only CASCADE and SET NULL are written. An ON DELETE or ON UPDATE SET DEFAULT is dropped,
        ' so MariaDB's default refusal applies, where SQL Server would set the column to its
        ' default.
        If fk.DeleteAction = DeleteUpdateAction.Cascade Then sb.Append(" ON DELETE CASCADE")
        If fk.DeleteAction = DeleteUpdateAction.SetNull Then sb.Append(" ON DELETE SET NULL")
        If fk.UpdateAction = DeleteUpdateAction.Cascade Then sb.Append(" ON UPDATE CASCADE")
        If fk.UpdateAction = DeleteUpdateAction.SetNull Then sb.Append(" ON UPDATE SET NULL")
        Return sb.ToString()
    End Function

    ''' <summary>A key column; text columns need a prefix length in a MariaDB index.</summary>
    Private Shared Function KeyColumn(name As String, desc As Boolean, type As String) As String
        Dim t = If(type, "").ToUpperInvariant()
        Dim prefix = ""
        If t.Contains("TEXT") OrElse t.Contains("BLOB") Then
            prefix = "(255)"
        ElseIf t.StartsWith("VARCHAR(") AndAlso Val(t.Substring(8)) > 1000 Then
            prefix = "(1000)"
        End If
        Return Q(name) & prefix & If(desc, " DESC", "")
    End Function

    Private Function TableConstraint(tc As ConstraintDefinition, types As Dictionary(Of String, String), named As List(Of (Name As String, Col As String)), ByRef alterDefault As String) As String
        Select Case True
            Case TypeOf tc Is UniqueConstraintDefinition
                Dim u = CType(tc, UniqueConstraintDefinition)
                Dim cols = String.Join(", ", u.Columns.Select(Function(c)
                                                                   Dim nm = c.Column.MultiPartIdentifier.Identifiers.Last().Value
                                                                   Dim ty As String = Nothing
                                                                   types.TryGetValue(nm, ty)
                                                                   Return KeyColumn(nm, c.SortOrder = SortOrder.Descending, ty)
                                                               End Function))
                If u.IsPrimaryKey Then Return "PRIMARY KEY (" & cols & ")"
                Return "UNIQUE KEY " & If(u.ConstraintIdentifier IsNot Nothing, Q(u.ConstraintIdentifier.Value), "") & " (" & cols & ")"
            Case TypeOf tc Is ForeignKeyConstraintDefinition
                Dim fk = CType(tc, ForeignKeyConstraintDefinition)
                Return ForeignKey(fk, fk.Columns.Select(Function(c) c.Value))
            Case TypeOf tc Is CheckConstraintDefinition
                Dim ck = CType(tc, CheckConstraintDefinition)
                Return If(ck.ConstraintIdentifier IsNot Nothing, "CONSTRAINT " & Q(ck.ConstraintIdentifier.Value) & " ", "") & "CHECK (" & Em(ck.CheckCondition) & ")"
            Case TypeOf tc Is DefaultConstraintDefinition
                Dim df = CType(tc, DefaultConstraintDefinition)
                Dim ty As String = Nothing
                types.TryGetValue(df.Column.Value, ty)
                alterDefault = "ALTER COLUMN " & Q(df.Column.Value) & " SET DEFAULT " & DefaultText(df.Expression, KindOfType(ty))
                If df.ConstraintIdentifier IsNot Nothing Then named.Add((df.ConstraintIdentifier.Value, df.Column.Value))
                Return Nothing
        End Select
        Return Nothing
    End Function

    ''' <summary>MariaDB's 64 KB row limit: the widest VARCHARs become TEXT until the row fits.</summary>
    Private Shared Sub FitRow(cols As List(Of ColDef), keyed As HashSet(Of String))
        Dim size = Function() cols.Sum(Function(c) RowBytes(c.Type))
        Do While size() > 64000
            Dim widest = cols.Where(Function(c) c.Type.StartsWith("VARCHAR(") AndAlso Not keyed.Contains(c.Name)).OrderByDescending(Function(c) RowBytes(c.Type)).FirstOrDefault()
            If widest Is Nothing Then Exit Do
            widest.Type = If(Val(widest.Type.Substring(8)) > 20000, "MEDIUMTEXT", "TEXT")
        Loop
    End Sub

    Private Shared Function RowBytes(type As String) As Integer
        If type.StartsWith("VARCHAR(") Then Return CInt(Val(type.Substring(8))) * 3 + 2
        If type.StartsWith("CHAR(") Then Return CInt(Val(type.Substring(5))) * 3
        If type.StartsWith("VARBINARY(") Then Return CInt(Val(type.Substring(10))) + 2
        If type.Contains("TEXT") OrElse type.Contains("BLOB") Then Return 12
        Return 9
    End Function

    Private Function CreateTable(ct As CreateTableStatement) As List(Of Part)
        Dim name = ct.SchemaObjectName
        Dim temp = name.BaseIdentifier.Value.StartsWith("#")
        Dim keys As New List(Of String)
        Dim named As New List(Of (Name As String, Col As String))
        Dim cols = ct.Definition.ColumnDefinitions.Select(Function(c) ColumnDefinition(c, keys, named)).ToList()
        Dim types = cols.ToDictionary(Function(c) c.Name, Function(c) c.Type, StringComparer.OrdinalIgnoreCase)
        Dim alters As New List(Of String)
        For Each tc In ct.Definition.TableConstraints
            Dim alt As String = Nothing
            Dim k = TableConstraint(tc, types, named, alt)
            If k IsNot Nothing Then keys.Add(k)
            If alt IsNot Nothing Then alters.Add(alt)
        Next
        For Each ix In ct.Definition.Indexes
            keys.Add(If(ix.Unique, "UNIQUE ", "") & "KEY " & Q(ix.Name.Value) & " (" & String.Join(", ", ix.Columns.Select(Function(c) KeyColumn(c.Column.MultiPartIdentifier.Identifiers.Last().Value, c.SortOrder = SortOrder.Descending, types.GetValueOrDefault(c.Column.MultiPartIdentifier.Identifiers.Last().Value)))) & ")")
        Next
        ' A separate KEY for an AUTO_INCREMENT column is only needed when no other key starts with it.
        Dim keyed As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each k In keys
            Dim m = System.Text.RegularExpressions.Regex.Match(k, "KEY[^(]*\(`([^`]+)`")
            If m.Success Then keyed.Add(m.Groups(1).Value)
        Next
        keys = keys.Where(Function(k) Not (k.StartsWith("KEY (") AndAlso keys.Where(Function(o) o.Contains("(" & k.Substring(5).TrimEnd(")"c))).Count() > 1)).ToList()
        FitRow(cols, keyed)
        Dim sql = "CREATE " & If(temp, "TEMPORARY ", "") & "TABLE " & ObjName(name) & " (" &
            String.Join(", ", cols.Select(Function(c) c.Text()).Concat(keys)) & ")"
        ' Tried when MariaDB refuses the row size or a foreign key: wide VARCHARs as TEXT, no foreign keys.
        For Each c In cols.Where(Function(x) x.Type.StartsWith("VARCHAR(") AndAlso Val(x.Type.Substring(8)) > 255 AndAlso Not keyed.Contains(x.Name))
            c.Type = "TEXT"
        Next
        Dim first = MakePart(sql, 0, True)
        first.Fallback = "CREATE " & If(temp, "TEMPORARY ", "") & "TABLE " & ObjName(name) & " (" &
            String.Join(", ", cols.Select(Function(c) c.Text()).Concat(keys.Where(Function(k) Not k.Contains("FOREIGN KEY")))) & ")"
        Dim list As New List(Of Part) From {first}
        If alters.Count > 0 Then list.Add(MakePart("ALTER TABLE " & ObjName(name) & " " & String.Join(", ", alters), 0, True))
        list.AddRange(NamedDefaults(name, named))
        Return list
    End Function

    ''' <summary>Remembers the names of default constraints, so DROP CONSTRAINT DF_x can find the column.</summary>
    Private Function NamedDefaults(table As SchemaObjectName, named As List(Of (Name As String, Col As String))) As IEnumerable(Of Part)
        Dim tdb = If(table.DatabaseIdentifier?.Value, Db)
        Return named.Select(Function(n) MakePart("REPLACE INTO tds.defaults (db, tbl, name, col) VALUES (" & SqlString(tdb.ToLowerInvariant()) & ", " &
            SqlString(table.BaseIdentifier.Value.ToLowerInvariant()) & ", " & SqlString(n.Name) & ", " & SqlString(n.Col) & ")"))
    End Function

    Private Function AlterAdd(a As AlterTableAddTableElementStatement) As List(Of Part)
        Dim name = a.SchemaObjectName
        Dim keys As New List(Of String)
        Dim named As New List(Of (Name As String, Col As String))
        Dim items As New List(Of String)
        Dim existing = Catalog.Columns(s.Conn, If(name.DatabaseIdentifier?.Value, Db), name.BaseIdentifier.Value)
        Dim types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If existing IsNot Nothing Then
            For Each kv In existing : types(kv.Key) = kv.Value : Next
        End If
        Dim fallback As New List(Of String)
        For Each c In a.Definition.ColumnDefinitions
            Dim d = ColumnDefinition(c, keys, named)
            types(d.Name) = d.Type
            items.Add("ADD COLUMN " & d.Text())
            If d.Type.StartsWith("VARCHAR(") Then d.Type = "TEXT"
            fallback.Add("ADD COLUMN " & d.Text())
        Next
        For Each tc In a.Definition.TableConstraints
            Dim alt As String = Nothing
            Dim k = TableConstraint(tc, types, named, alt)
            If k IsNot Nothing Then items.Add("ADD " & k)
            If k IsNot Nothing AndAlso Not k.Contains("FOREIGN KEY") Then fallback.Add("ADD " & k)
            If alt IsNot Nothing Then items.Add(alt) : fallback.Add(alt)
        Next
        For Each k In keys
            items.Add("ADD " & k) : fallback.Add("ADD " & k)
        Next
        Dim p = MakePart("ALTER TABLE " & ObjName(name) & " " & String.Join(", ", items), 0, True)
        p.Fallback = "ALTER TABLE " & ObjName(name) & " " & String.Join(", ", fallback)
        Dim list As New List(Of Part) From {p}
        list.AddRange(NamedDefaults(name, named))
        Return list
    End Function

    Private Function AlterColumn(a As AlterTableAlterColumnStatement) As Part
        Dim name = a.SchemaObjectName
        Dim tdb = If(name.DatabaseIdentifier?.Value, Db)
        Dim col = a.ColumnIdentifier.Value
        ' An ALTER COLUMN without a data type, such as ADD/DROP ROWGUIDCOL or PERSISTED, is a
        ' no-op here, while SQL Server applies the change.
        If a.DataType Is Nothing Then Return MakePart("DO 0")
        Dim info = Catalog.ColumnList(s.Conn, tdb, name.BaseIdentifier.Value)?.FirstOrDefault(Function(c) String.Equals(c.Name, col, StringComparison.OrdinalIgnoreCase))
        Dim sb As New StringBuilder("ALTER TABLE " & ObjName(name) & " MODIFY COLUMN " & Q(col) & " " & MariaType(TypeName(a.DataType)))
        sb.Append(If(a.AlterTableAlterColumnOption = AlterTableAlterColumnOption.NotNull, " NOT NULL", " NULL"))
        If info IsNot Nothing Then
            If info.DefaultSql IsNot Nothing Then sb.Append(" DEFAULT ").Append(info.DefaultSql)
            If info.IsIdentity Then sb.Append(" AUTO_INCREMENT")
        End If
        Return MakePart(sb.ToString(), 0, True)
    End Function

    Private Function AlterDrop(a As AlterTableDropTableElementStatement) As Part
        Dim name = a.SchemaObjectName
        Dim tdb = If(name.DatabaseIdentifier?.Value, Db)
        Dim items As New List(Of String)
        For Each el In a.AlterTableDropTableElements
            Dim nm = el.Name.Value
            Select Case el.TableElementType
                Case TableElementType.Column
                    items.Add("DROP COLUMN " & If(el.IsIfExists, "IF EXISTS ", "") & Q(nm))
                Case TableElementType.Index
                    items.Add("DROP INDEX " & If(el.IsIfExists, "IF EXISTS ", "") & Q(nm))
                Case Else
                    Dim kind = Catalog.ConstraintKind(s.Conn, tdb, name.BaseIdentifier.Value, nm)
                    Select Case kind
                        Case "PRIMARY KEY" : items.Add("DROP PRIMARY KEY")
                        Case "UNIQUE" : items.Add("DROP INDEX " & Q(nm))
                        Case "FOREIGN KEY" : items.Add("DROP FOREIGN KEY " & Q(nm))
                        Case "CHECK" : items.Add("DROP CONSTRAINT " & Q(nm))
                        Case Nothing
                            If el.IsIfExists Then Continue For
                            Throw New TsqlError(3728, "'" & nm & "' is not a constraint.")
                        Case Else
                            ' A default constraint: kind holds its column.
                            items.Add("ALTER COLUMN " & Q(kind) & " DROP DEFAULT")
                    End Select
            End Select
        Next
        If items.Count = 0 Then Return MakePart("DO 0")
        Return MakePart("ALTER TABLE " & ObjName(name) & " " & String.Join(", ", items), 0, True)
    End Function

    Private Function CreateIndex(c As CreateIndexStatement) As Part
        Dim tdb = If(c.OnName.DatabaseIdentifier?.Value, Db)
        Dim cols = Catalog.Columns(s.Conn, tdb, c.OnName.BaseIdentifier.Value)
        Dim keyCols = c.Columns.Select(Function(x)
                                           Dim nm = x.Column.MultiPartIdentifier.Identifiers.Last().Value
                                           Dim ty As String = Nothing
                                           cols?.TryGetValue(nm, ty)
                                           Return KeyColumn(nm, x.SortOrder = SortOrder.Descending, If(ty = "longtext" OrElse ty = "text" OrElse ty = "mediumtext", "TEXT", ty))
                                       End Function)
        ' Only the key columns are written; INCLUDE columns and a filtered index's WHERE clause
        ' are not. A filtered UNIQUE index here therefore checks every row, where SQL Server
        ' checks only the rows the filter selects.
        Return MakePart("CREATE " & If(c.Unique, "UNIQUE ", "") & "INDEX " & Q(c.Name.Value) & " ON " & ObjName(c.OnName) & " (" & String.Join(", ", keyCols) & ")", 0, True)
    End Function

    ''' <summary>ENABLE/DISABLE TRIGGER: MariaDB has no switch, so the triggers read tds.disabled_triggers.</summary>
    Private Function TriggerSwitch(enable As Boolean, all As Boolean, names As IList(Of SchemaObjectName), table As SchemaObjectName) As List(Of Part)
        Dim list As New List(Of Part)
        Dim tdb = Db.ToLowerInvariant()
        Dim targets As New List(Of String)
        If all AndAlso table IsNot Nothing Then
            targets.AddRange(Catalog.TableTriggers(s.Conn, Db, table.BaseIdentifier.Value))
        Else
            targets.AddRange(names.Select(Function(n) n.BaseIdentifier.Value))
        End If
        For Each t In targets
            If enable Then
                list.Add(MakePart("DELETE FROM tds.disabled_triggers WHERE db = " & SqlString(tdb) & " AND name = " & SqlString(t.ToLowerInvariant())))
            Else
                list.Add(MakePart("REPLACE INTO tds.disabled_triggers (db, name) VALUES (" & SqlString(tdb) & ", " & SqlString(t.ToLowerInvariant()) & ")"))
            End If
        Next
        If list.Count = 0 Then list.Add(MakePart("DO 0"))
        Return list
    End Function

    ''' <summary>DECLARE @t TABLE (...) in a batch: a temporary table.</summary>
    Public Function TableVariable(st As DeclareTableVariableStatement) As List(Of String)
        Dim keys As New List(Of String)
        Dim named As New List(Of (Name As String, Col As String))
        Dim cols = st.Body.Definition.ColumnDefinitions.Select(Function(c) ColumnDefinition(c, keys, named).Text())
        Dim nm = Q(TableVarName(st.Body.VariableName.Value))
        Return New List(Of String) From {"DROP TEMPORARY TABLE IF EXISTS " & nm, "CREATE TEMPORARY TABLE " & nm & " (" & String.Join(", ", cols.Concat(keys)) & ")"}
    End Function
End Class
