' Stands in for SQL Server's database-level statements and system procedures: CREATE/DROP DATABASE, the
' BACKUP DATABASE / RESTORE FILELISTONLY / RESTORE DATABASE ... MOVE sequence (a database is cloned),
' ALTER DATABASE, sp_rename, sp_executesql, sp_password.
Imports Microsoft.SqlServer.TransactSql.ScriptDom
Imports MySqlConnector

''' <summary>
''' Carries out database-level statements and a set of system procedures against MariaDB through the
''' session, picking a case by statement type in Run. BACKUP keeps a copy of the database under a
''' name hashed from the device path and records it in tds.backups. RESTORE looks that record up and
''' clones the copy back under the target name.
''' </summary>
Public Class Admin

    Public Shared Sub Run(s As Session, st As TSqlStatement, frame As Frame, tr As Translator)
        Select Case True
            Case TypeOf st Is CreateDatabaseStatement
                s.Exec("CREATE DATABASE " & Translator.Q(CType(st, CreateDatabaseStatement).DatabaseName.Value), frame)
            Case TypeOf st Is DropDatabaseStatement
                Dim d = CType(st, DropDatabaseStatement)
                For Each n In d.Databases
                    s.Exec("DROP DATABASE " & If(d.IsIfExists, "IF EXISTS ", "") & Translator.Q(n.Value), frame)
                    ForgetDatabase(s, n.Value)
                Next
                Catalog.Invalidate()
            Case TypeOf st Is AlterDatabaseStatement
                ' ALTER DATABASE does nothing here, whereas SQL Server changes the database's
                ' options.
                s.Exec("DO 0", frame)
            Case TypeOf st Is BackupDatabaseStatement
                Dim b = CType(st, BackupDatabaseStatement)
                Dim db = DbName(s, b.DatabaseName, tr)
                If s.Scalar("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = " & Translator.SqlString(db)).ToString() = "0" Then
                    Throw New TsqlError(911, "Database '" & db & "' does not exist. Make sure that the name is entered correctly.")
                End If
                ' The backup is a copy of the database as it is now, kept under a name made from the path.
                Dim path = DevicePath(s, b.Devices, tr)
                ' No file is written to the device here; the path only names a database copy,
                ' unlike SQL Server's BACKUP, which writes the backup into that file.
                Dim snap = SnapshotName(path)
                s.NonQuery("DROP DATABASE IF EXISTS " & Translator.Q(snap))
                ForgetDatabase(s, snap)
                CloneDatabase(s, db, snap)
                s.Exec("REPLACE INTO tds.backups (path, db, taken) VALUES (" & Translator.SqlString(path) & ", " & Translator.SqlString(db) & ", NOW())", frame)
            Case TypeOf st Is RestoreStatement
                Restore(s, CType(st, RestoreStatement), frame, tr)
            Case TypeOf st Is InsertStatement AndAlso TypeOf CType(st, InsertStatement).InsertSpecification.InsertSource Is ExecuteInsertSource
                InsertExec(s, CType(st, InsertStatement), frame, tr)
            Case Else
                s.RunTranslated(st, frame, tr)
        End Select
    End Sub

    Private Shared Function DbName(s As Session, v As IdentifierOrValueExpression, tr As Translator) As String
        If v.Identifier IsNot Nothing Then Return v.Identifier.Value
        Return Translator.AsText(s.Eval(tr.Expr(v.ValueExpression)))
    End Function

    Private Shared Function DevicePath(s As Session, devices As IList(Of DeviceInfo), tr As Translator) As String
        Dim d = devices.FirstOrDefault()
        If d Is Nothing OrElse d.PhysicalDevice Is Nothing Then Return ""
        Return Translator.AsText(s.Eval(tr.Expr(d.PhysicalDevice))).ToLowerInvariant()
    End Function

    Private Shared Sub Restore(s As Session, r As RestoreStatement, frame As Frame, tr As Translator)
        Dim path = DevicePath(s, r.Devices, tr)
        Dim src = s.Scalar("SELECT db FROM tds.backups WHERE path = " & Translator.SqlString(path))
        If IsDBNull(src) Then
            Throw New TsqlError(3201, "Cannot open backup device '" & path & "'. Operating system error 2(The system cannot find the file specified.).")
        End If
        Dim source = CStr(src)
        Select Case r.Kind
            Case RestoreStatementKind.FileListOnly
                Dim p = Translator.SqlString(Catalog.DataPath)
                ' The file list is made up from the database name and the fixed DataPath and has
                ' only five columns, whereas SQL Server reads it from the backup and returns many
                ' more.
                s.Exec("SELECT CONCAT(db, '_DAT') AS LogicalName, CONCAT(" & p & ", db, '_DAT.mdf') AS PhysicalName, 'D' AS Type, 'PRIMARY' AS FileGroupName, 1 AS FileId " &
                       "FROM tds.backups WHERE path = " & Translator.SqlString(path) & " UNION ALL " &
                       "SELECT CONCAT(db, '_Log'), CONCAT(" & p & ", db, '_LOG.ldf'), 'L', NULL, 2 FROM tds.backups WHERE path = " & Translator.SqlString(path), frame)
            Case RestoreStatementKind.Database
                Dim dest = DbName(s, r.DatabaseName, tr)
                Dim replace = r.Options.Any(Function(o) o.OptionKind = RestoreOptionKind.Replace)
                Dim exists = CLng(s.Scalar("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = " & Translator.SqlString(dest))) > 0
                If String.Equals(dest, s.Db, StringComparison.OrdinalIgnoreCase) Then
                    Throw New TsqlError(3102, "RESTORE cannot process database '" & dest & "' because it is in use by this session. It is recommended that the master database be used when performing this operation.")
                End If
                If exists AndAlso Not replace Then
                    Throw New TsqlError(3154, "The backup set holds a backup of a database other than the existing '" & dest & "' database.")
                End If
                If exists Then
                    s.NonQuery("DROP DATABASE " & Translator.Q(dest))
                    ForgetDatabase(s, dest)
                End If
                ' MOVE options are ignored here, unlike SQL Server, which places the restored data
                ' and log files where MOVE points.
                CloneDatabase(s, SnapshotName(path), dest)
                s.Exec("DO 0", frame)
            Case Else
                ' Every other RESTORE kind, such as HEADERONLY or VERIFYONLY, gives this same
                ' two-column result, unlike SQL Server.
                s.Exec("SELECT db AS DatabaseName, taken AS BackupFinishDate FROM tds.backups WHERE path = " & Translator.SqlString(path), frame)
        End Select
    End Sub

    Public Const SnapshotPrefix As String = "tds_bak_"

    Private Shared Function SnapshotName(path As String) As String
        Dim hash = System.Security.Cryptography.SHA1.HashData(System.Text.Encoding.UTF8.GetBytes(path))
        Return SnapshotPrefix & Convert.ToHexString(hash).Substring(0, 16).ToLowerInvariant()
    End Function

    Private Shared Sub ForgetDatabase(s As Session, db As String)
        Dim d = Translator.SqlString(db.ToLowerInvariant())
        s.NonQuery("DELETE FROM tds.defaults WHERE db = " & d)
        s.NonQuery("DELETE FROM tds.disabled_triggers WHERE db = " & d)
    End Sub

    ''' <summary>Copies every table (with its rows), view, routine and trigger of src into a new database dest.</summary>
    Public Shared Sub CloneDatabase(s As Session, src As String, dest As String)
        Dim qs = Translator.Q(src), qd = Translator.Q(dest)
        Dim lit = Translator.SqlString(src)
        s.NonQuery("CREATE DATABASE " & qd)
        Dim objects = s.Rows("SELECT TABLE_NAME, TABLE_TYPE FROM information_schema.TABLES WHERE TABLE_SCHEMA = " & lit)
        For Each t In objects.Where(Function(o) CStr(o(1)) = "BASE TABLE")
            Dim qt = Translator.Q(CStr(t(0)))
            s.NonQuery("CREATE TABLE " & qd & "." & qt & " LIKE " & qs & "." & qt)
            Dim cols = String.Join(", ", s.Rows("SELECT COLUMN_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = " & lit & " AND TABLE_NAME = " &
                Translator.SqlString(CStr(t(0))) & " AND EXTRA NOT LIKE '%GENERATED%' ORDER BY ORDINAL_POSITION").Select(Function(c) Translator.Q(CStr(c(0)))))
            s.NonQuery("INSERT INTO " & qd & "." & qt & " (" & cols & ") SELECT " & cols & " FROM " & qs & "." & qt)
        Next
        Dim oldDb = s.Db
        s.UseDb(dest)
        Try
            ' Views may use each other: create them until no more succeed.
            Dim pending = objects.Where(Function(o) CStr(o(1)) = "VIEW").Select(Function(o) CStr(o(0))).ToList()
            Dim texts = pending.ToDictionary(Function(v) v, Function(v) Retarget(CStr(s.Rows("SHOW CREATE VIEW " & qs & "." & Translator.Q(v))(0)(1)), src, dest))
            Do While pending.Count > 0
                Dim done = 0
                For Each v In pending.ToList()
                    Try
                        s.NonQuery(texts(v))
                        pending.Remove(v) : done += 1
                    Catch ex As MySqlException
                    End Try
                Next
                If done = 0 Then
                    Log.Write("clone " & src & " -> " & dest & ": views not created: " & String.Join(", ", pending))
                    Exit Do
                End If
            Loop
            For Each r In s.Rows("SELECT ROUTINE_NAME, ROUTINE_TYPE FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = " & lit)
                Dim text = CStr(s.Rows("SHOW CREATE " & CStr(r(1)) & " " & qs & "." & Translator.Q(CStr(r(0))))(0)(2))
                s.NonQuery(Retarget(text, src, dest))
            Next
            For Each r In s.Rows("SELECT TRIGGER_NAME FROM information_schema.TRIGGERS WHERE TRIGGER_SCHEMA = " & lit)
                Dim text = CStr(s.Rows("SHOW CREATE TRIGGER " & qs & "." & Translator.Q(CStr(r(0))))(0)(2))
                s.NonQuery(Retarget(text, src, dest))
            Next
            Dim ls = Translator.SqlString(src.ToLowerInvariant()), ld = Translator.SqlString(dest.ToLowerInvariant())
            s.NonQuery("INSERT IGNORE INTO tds.defaults SELECT " & ld & ", tbl, name, col FROM tds.defaults WHERE db = " & ls)
            s.NonQuery("INSERT IGNORE INTO tds.disabled_triggers SELECT " & ld & ", name FROM tds.disabled_triggers WHERE db = " & ls)
        Finally
            s.UseDb(oldDb)
            Catalog.Invalidate()
        End Try
    End Sub

    ''' <summary>Points `src`. references in a SHOW CREATE text at dest.</summary>
    Private Shared Function Retarget(text As String, src As String, dest As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(text, "`" & System.Text.RegularExpressions.Regex.Escape(src) & "`\.", "`" & dest.Replace("$", "$$") & "`.", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    ''' <summary>INSERT INTO t EXEC proc: the procedure's rows go into t.</summary>
    Private Shared Sub InsertExec(s As Session, st As InsertStatement, frame As Frame, tr As Translator)
        Dim spec = st.InsertSpecification
        Dim rows As New List(Of Object())
        s.Capture = rows
        Try
            s.RunExecute(New ExecuteStatement With {.ExecuteSpecification = CType(spec.InsertSource, ExecuteInsertSource).Execute}, frame, tr)
        Finally
            s.Capture = Nothing
        End Try
        If rows.Count = 0 Then
            s.Exec("DO 0", frame)
            Return
        End If
        s.Exec(tr.InsertHead(spec) & " VALUES " & String.Join(", ", rows.Select(Function(r) "(" & String.Join(", ", r.Select(Function(v) Translator.Literal(v))) & ")")), frame, &HC3)
    End Sub

    Private Shared ReadOnly systemProcs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "sp_executesql", "sp_rename", "sp_password", "sp_addlogin", "sp_adduser", "sp_addrolemember", "sp_addsrvrolemember",
        "sp_grantdbaccess", "sp_configure", "sp_dboption", "sp_changedbowner", "sp_defaultdb", "sp_recompile", "sp_updatestats", "sp_refreshview"}

    Public Shared Function IsSystemProc(name As String) As Boolean
        Return systemProcs.Contains(name)
    End Function

    ''' <summary>System procedures; False when name is not one the stand-in knows.</summary>
    Public Shared Function SystemProc(s As Session, name As String, args As List(Of ProcArg), frame As Frame) As Boolean
        Select Case name.ToLowerInvariant()
            Case "sp_executesql"
                Dim sub_ As New Frame()
                Dim decl = If(args.Count > 1, Translator.AsText(args(1).Value), "")
                Dim declared = Translator.ParseParamDecl(decl)
                For Each d In declared
                    sub_.Vars(d.Name) = New TVar With {.TypeName = d.TypeName}
                Next
                For i = 2 To args.Count - 1
                    Dim nm = If(args(i).Name <> "", args(i).Name, If(i - 2 < declared.Count, declared(i - 2).Name, ""))
                    args(i).BoundTo = nm
                    If Not sub_.Vars.ContainsKey(nm) Then sub_.Vars(nm) = New TVar With {.TypeName = If(args(i).TypeName, "sql_variant")}
                    s.Assign(sub_, nm, args(i).Value)
                Next
                s.RunText(Translator.AsText(args(0).Value), sub_)
                For i = 2 To args.Count - 1
                    If args(i).IsOutput Then args(i).Value = sub_.Vars(args(i).BoundTo).Value
                Next
                Return True
            Case "sp_rename"
                Dim old = Translator.SplitName(Translator.AsText(args(0).Value))
                Dim newName = Translator.AsText(args(1).Value)
                Dim kind = If(args.Count > 2, Translator.AsText(args(2).Value).ToLowerInvariant(), "")
                If kind = "column" Then
                    Dim table = old(old.Count - 2)
                    s.Exec("ALTER TABLE " & Translator.Q(table) & " RENAME COLUMN " & Translator.Q(old(old.Count - 1)) & " TO " & Translator.Q(newName), frame)
                ElseIf kind = "index" Then
                    s.Exec("ALTER TABLE " & Translator.Q(old(old.Count - 2)) & " RENAME INDEX " & Translator.Q(old(old.Count - 1)) & " TO " & Translator.Q(newName), frame)
                Else
                    s.Exec("RENAME TABLE " & Translator.Q(old(old.Count - 1)) & " TO " & Translator.Q(newName), frame)
                End If
                Catalog.Invalidate()
                Return True
            ' These procedures succeed without doing anything, whereas SQL Server acts on logins,
            ' users, roles and settings.
            Case "sp_password", "sp_addlogin", "sp_adduser", "sp_addrolemember", "sp_addsrvrolemember", "sp_grantdbaccess", "sp_configure",
                 "sp_dboption", "sp_changedbowner", "sp_defaultdb", "sp_recompile", "sp_updatestats", "sp_refreshview"
                ' Logins, permissions and server settings have no counterpart here.
                s.Exec("DO 0", frame)
                Return True
        End Select
        Return False
    End Function
End Class
