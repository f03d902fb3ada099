' Stands in for SQL Server's catalog: column types for the translator, procedure parameters, and the system
' views the program queries (sys.tables, sys.views, sysobjects, sys.columns, sys.databases, sys.partitions,
' INFORMATION_SCHEMA.*), all computed from MariaDB's information_schema.
Imports System.Collections.Concurrent
Imports MySqlConnector

''' <summary>
''' Answers catalog questions from MariaDB's information_schema. Column and routine lookups go
''' through two caches, which Invalidate empties after schema changes. EnsureSystem builds the tds
''' helper database once under a lock, and SysView turns a SQL Server system view name into a
''' SELECT. Object and database ids are CRC32 hashes of lower-cased names masked to a positive int,
''' so the same name always gives the same id.
''' </summary>
Public Class Catalog
    Public Class ColInfo
        Public Name As String
        Public DataType As String      ' MariaDB DATA_TYPE, lower case (tinyint(1) reads as "bit")
        Public IsIdentity As Boolean
        Public DefaultSql As String    ' MariaDB default expression, Nothing when none
    End Class

    Public Class ParamInfo
        Public TsqlName As String
        Public IsOut As Boolean
        Public DefaultSql As String
    End Class

    Public Class RoutineDef
        Public Body As String
        Public Params As New List(Of ParamInfo)
    End Class

    Private Shared ReadOnly columnCache As New ConcurrentDictionary(Of String, List(Of ColInfo))
    Private Shared ReadOnly routineCache As New ConcurrentDictionary(Of String, RoutineDef)
    Private Shared systemReady As Boolean
    Private Shared ReadOnly systemLock As New Object()
    ''' <summary>
    ''' Every database's reported file name is built from this fixed folder, unlike SQL Server,
    ''' which reports each file's real location.
    ''' </summary>
    Public Shared DataPath As String = "C:\DCSData\Data\"

    Public Shared Sub Invalidate()
        columnCache.Clear()
        routineCache.Clear()
    End Sub

    Private Shared Function Query(conn As MySqlConnection, sql As String, ParamArray ps As Object()) As List(Of Object())
        Dim rows As New List(Of Object())
        Using cmd As New MySqlCommand(sql, conn)
            For i = 0 To ps.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, ps(i))
            Next
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim v(rd.FieldCount - 1) As Object
                    rd.GetValues(v)
                    rows.Add(v)
                End While
            End Using
        End Using
        Return rows
    End Function

    Public Shared Function ColumnList(conn As MySqlConnection, db As String, table As String) As List(Of ColInfo)
        Dim key = (db & "." & table).ToLowerInvariant()
        Dim cols As List(Of ColInfo) = Nothing
        If columnCache.TryGetValue(key, cols) Then Return cols
        cols = Query(conn, "SELECT COLUMN_NAME, DATA_TYPE, COLUMN_TYPE, EXTRA, COLUMN_DEFAULT FROM information_schema.COLUMNS " &
                           "WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1 ORDER BY ORDINAL_POSITION", db, table).Select(
            Function(r) New ColInfo With {
                .Name = CStr(r(0)),
                .DataType = If(CStr(r(2)).ToLowerInvariant() = "tinyint(1)", "bit", CStr(r(1)).ToLowerInvariant()),
                .IsIdentity = CStr(r(3)).ToLowerInvariant().Contains("auto_increment"),
                .DefaultSql = If(IsDBNull(r(4)) OrElse CStr(r(4)) = "NULL", Nothing, CStr(r(4)))}).ToList()
        If cols.Count = 0 Then cols = Nothing
        columnCache(key) = cols
        Return cols
    End Function

    Public Shared Function Columns(conn As MySqlConnection, db As String, table As String) As Dictionary(Of String, String)
        Dim list = ColumnList(conn, db, table)
        If list Is Nothing Then Return Nothing
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each c In list : d(c.Name) = c.DataType : Next
        Return d
    End Function

    Public Shared Function FunctionType(conn As MySqlConnection, db As String, name As String) As String
        Dim r = Query(conn, "SELECT DATA_TYPE FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = @p0 AND ROUTINE_NAME = @p1 AND ROUTINE_TYPE = 'FUNCTION'", db, name)
        Return If(r.Count > 0, CStr(r(0)(0)), "")
    End Function

    Public Shared Function Routine(conn As MySqlConnection, db As String, name As String, type As String) As RoutineDef
        Dim key = (db & "." & name & "." & type).ToLowerInvariant()
        Dim def As RoutineDef = Nothing
        If routineCache.TryGetValue(key, def) Then Return def
        Dim r = Query(conn, "SELECT ROUTINE_DEFINITION FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = @p0 AND ROUTINE_NAME = @p1 AND ROUTINE_TYPE = @p2", db, name, type)
        If r.Count = 0 Then Return Nothing
        def = New RoutineDef With {.Body = If(IsDBNull(r(0)(0)), "", CStr(r(0)(0)))}
        For Each p In Query(conn, "SELECT PARAMETER_NAME, PARAMETER_MODE FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = @p0 AND SPECIFIC_NAME = @p1 AND ROUTINE_TYPE = @p2 AND ORDINAL_POSITION > 0 ORDER BY ORDINAL_POSITION", db, name, type)
            Dim pn = CStr(p(0))
            If pn.StartsWith("v_") Then pn = pn.Substring(2)
            def.Params.Add(New ParamInfo With {.TsqlName = "@" & pn, .IsOut = CStr(p(1)) <> "IN"})
        Next
        routineCache(key) = def
        Return def
    End Function

    ''' <summary>The T-SQL text kept in a procedure the session interprets, or Nothing.</summary>
    Public Shared Function InterpretedText(body As String) As String
        Dim i = body.IndexOf(Translator.InterpretedMark)
        If i < 0 Then Return Nothing
        i += Translator.InterpretedMark.Length
        Dim j = body.IndexOf("*/", i)
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(body.Substring(i, j - i)))
    End Function

    ''' <summary>MariaDB triggers that make up the T-SQL trigger name (one per event).</summary>
    Public Shared Function TriggerNames(conn As MySqlConnection, db As String, name As String) As List(Of String)
        Return Query(conn, "SELECT TRIGGER_NAME FROM information_schema.TRIGGERS WHERE TRIGGER_SCHEMA = @p0 AND (TRIGGER_NAME = @p1 OR TRIGGER_NAME IN (CONCAT(@p1, '__ins'), CONCAT(@p1, '__upd'), CONCAT(@p1, '__del')))", db, name).
            Select(Function(r) CStr(r(0))).ToList()
    End Function

    Public Shared Function TableTriggers(conn As MySqlConnection, db As String, table As String) As List(Of String)
        Return Query(conn, "SELECT DISTINCT REGEXP_REPLACE(TRIGGER_NAME, '__(ins|upd|del)$', '') FROM information_schema.TRIGGERS WHERE TRIGGER_SCHEMA = @p0 AND EVENT_OBJECT_TABLE = @p1", db, table).
            Select(Function(r) CStr(r(0))).ToList()
    End Function

    ''' <summary>"PRIMARY KEY", "UNIQUE", "FOREIGN KEY", "CHECK", the column of a named default, or Nothing.</summary>
    Public Shared Function ConstraintKind(conn As MySqlConnection, db As String, table As String, name As String) As String
        Dim r = Query(conn, "SELECT CONSTRAINT_TYPE FROM information_schema.TABLE_CONSTRAINTS WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1 AND CONSTRAINT_NAME = @p2", db, table, name)
        If r.Count > 0 Then Return CStr(r(0)(0))
        ' A name starting with PK matches the table's primary key whatever its real name, unlike
        ' SQL Server, which looks constraints up by exact name.
        If name.StartsWith("PK", StringComparison.OrdinalIgnoreCase) Then
            r = Query(conn, "SELECT CONSTRAINT_TYPE FROM information_schema.TABLE_CONSTRAINTS WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1 AND CONSTRAINT_TYPE = 'PRIMARY KEY'", db, table)
            If r.Count > 0 Then Return "PRIMARY KEY"
        End If
        r = Query(conn, "SELECT col FROM tds.defaults WHERE db = @p0 AND tbl = @p1 AND name = @p2", db.ToLowerInvariant(), table.ToLowerInvariant(), name)
        If r.Count > 0 Then Return CStr(r(0)(0))
        Return Nothing
    End Function

    ' ---------------------------------------------------------------- system objects

    ''' <summary>Creates the stand-in's own database (switches, default names, backups, helper functions) once.</summary>
    Public Shared Sub EnsureSystem(conn As MySqlConnection)
        SyncLock systemLock
            If systemReady Then Return
            ' tds.todate gives NULL for text in none of its formats, where SQL Server's CONVERT
            ' raises an error. tds.patindex drops % and finds the rest as plain text, so _ and [ ]
            ' are not wildcards as they are in PATINDEX.
            Dim stmts = {
                "CREATE DATABASE IF NOT EXISTS master",
                "CREATE DATABASE IF NOT EXISTS tds",
                "CREATE TABLE IF NOT EXISTS tds.disabled_triggers (db VARCHAR(64), name VARCHAR(128), PRIMARY KEY (db, name))",
                "CREATE TABLE IF NOT EXISTS tds.defaults (db VARCHAR(64), tbl VARCHAR(64), name VARCHAR(128), col VARCHAR(64), PRIMARY KEY (db, tbl, name))",
                "CREATE TABLE IF NOT EXISTS tds.backups (path VARCHAR(500) PRIMARY KEY, db VARCHAR(64), taken DATETIME)",
                "CREATE OR REPLACE FUNCTION tds.todate(s LONGTEXT) RETURNS DATETIME(3) DETERMINISTIC NO SQL BEGIN " &
                "  DECLARE t VARCHAR(100); DECLARE d DATETIME(3); " &
                "  IF s IS NULL THEN RETURN NULL; END IF; " &
                "  SET t = TRIM(REPLACE(s, '  ', ' ')); " &
                "  IF t = '' THEN RETURN '1900-01-01'; END IF; " &
                "  IF t REGEXP '^[0-9]{4}-[0-9]{1,2}-[0-9]{1,2}([ T][0-9:.]+)?$' THEN RETURN CAST(REPLACE(t, 'T', ' ') AS DATETIME(3)); END IF; " &
                "  IF t REGEXP '^[0-9]{8}$' THEN RETURN STR_TO_DATE(t, '%Y%m%d'); END IF; " &
                "  SET d = COALESCE(STR_TO_DATE(t, '%d/%b/%Y %H:%i:%s'), STR_TO_DATE(t, '%d-%b-%Y %H:%i:%s'), STR_TO_DATE(t, '%d %b %Y %H:%i:%s'), " &
                "    STR_TO_DATE(t, '%d/%b/%Y %h:%i:%s %p'), STR_TO_DATE(t, '%d-%b-%Y %h:%i:%s %p'), STR_TO_DATE(t, '%d/%b/%Y'), STR_TO_DATE(t, '%d-%b-%Y'), STR_TO_DATE(t, '%d %b %Y'), " &
                "    STR_TO_DATE(t, '%d/%m/%Y %H:%i:%s'), STR_TO_DATE(t, '%d-%m-%Y %H:%i:%s'), STR_TO_DATE(t, '%d/%m/%Y %h:%i:%s %p'), STR_TO_DATE(t, '%d-%m-%Y %h:%i:%s %p'), " &
                "    STR_TO_DATE(t, '%d/%m/%Y'), STR_TO_DATE(t, '%d-%m-%Y'), STR_TO_DATE(t, '%d.%m.%Y'), STR_TO_DATE(t, '%b %e %Y %l:%i%p'), STR_TO_DATE(t, '%b %e %Y'), " &
                "    STR_TO_DATE(t, '%Y/%m/%d'), STR_TO_DATE(t, '%Y.%m.%d')); " &
                "  RETURN d; END",
                "CREATE OR REPLACE FUNCTION tds.object_id(d VARCHAR(64), n VARCHAR(128)) RETURNS INT READS SQL DATA RETURN (" &
                "  SELECT MIN(CRC32(CONCAT(LOWER(x.s), '.', LOWER(x.n))) & 2147483647) FROM (" &
                "    SELECT TABLE_SCHEMA s, TABLE_NAME n FROM information_schema.TABLES WHERE TABLE_SCHEMA = d AND TABLE_NAME = n" &
                "    UNION ALL SELECT ROUTINE_SCHEMA, ROUTINE_NAME FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = d AND ROUTINE_NAME = n" &
                "    UNION ALL SELECT TRIGGER_SCHEMA, n FROM information_schema.TRIGGERS WHERE TRIGGER_SCHEMA = d AND REGEXP_REPLACE(TRIGGER_NAME, '__(ins|upd|del)$', '') = n) x)",
                "CREATE OR REPLACE FUNCTION tds.patindex(p LONGTEXT, s LONGTEXT) RETURNS INT DETERMINISTIC NO SQL " &
                "  RETURN LOCATE(REPLACE(p, '%', ''), s)"}
            For Each sql In stmts
                Using cmd As New MySqlCommand(sql, conn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            systemReady = True
        End SyncLock
    End Sub

    ''' <summary>
    ''' Ids come from the name, so a renamed object gets a new id, unlike SQL Server, which keeps
    ''' object_id across sp_rename.
    ''' </summary>
    Private Shared Function Id(expr As String) As String
        Return "(CRC32(LOWER(" & expr & ")) & 2147483647)"
    End Function

    ''' <summary>A SELECT that stands for a SQL Server system view, or Nothing when name is not one.</summary>
    Public Shared Function SysView(schema As String, name As String, db As String) As String
        Dim sch = If(schema, "").ToLowerInvariant()
        Dim n = name.ToLowerInvariant()
        Dim d = Translator.SqlString(db.ToLowerInvariant())
        Dim tableId = Id("CONCAT(TABLE_SCHEMA, '.', TABLE_NAME)")
        If sch = "information_schema" Then
            Select Case n
                Case "tables"
                    Return "SELECT TABLE_SCHEMA AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, TABLE_NAME, IF(TABLE_TYPE = 'VIEW', 'VIEW', 'BASE TABLE') AS TABLE_TYPE FROM information_schema.TABLES WHERE TABLE_SCHEMA = " & d
                Case "columns"
                    Return "SELECT TABLE_SCHEMA AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION, COLUMN_DEFAULT, IS_NULLABLE, " &
                        TsqlTypeExpr() & " AS DATA_TYPE, IF(DATA_TYPE IN ('longtext', 'longblob', 'mediumtext', 'text'), -1, CHARACTER_MAXIMUM_LENGTH) AS CHARACTER_MAXIMUM_LENGTH, " &
                        "NUMERIC_PRECISION, NUMERIC_SCALE, DATETIME_PRECISION FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = " & d
                Case "views"
                    Return "SELECT TABLE_SCHEMA AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, TABLE_NAME, VIEW_DEFINITION FROM information_schema.VIEWS WHERE TABLE_SCHEMA = " & d
                Case "routines"
                    Return "SELECT ROUTINE_SCHEMA AS ROUTINE_CATALOG, 'dbo' AS ROUTINE_SCHEMA, ROUTINE_NAME, ROUTINE_SCHEMA AS SPECIFIC_CATALOG, ROUTINE_NAME AS SPECIFIC_NAME, ROUTINE_TYPE, CREATED, LAST_ALTERED FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = " & d
            End Select
            Return Nothing
        End If
        Dim isSys = sch = "sys"
        Dim legacy = sch = "" OrElse sch = "dbo" OrElse isSys
        ' Every object is reported in schema dbo with schema_id 1, unlike SQL Server, where
        ' objects can belong to other schemas.
        Dim tables = "SELECT TABLE_NAME AS name, " & tableId & " AS object_id, " & tableId & " AS id, 1 AS schema_id, 1 AS uid, 0 AS parent_object_id, 0 AS parent_obj, " &
            "IF(TABLE_TYPE = 'VIEW', 'V', 'U') AS type, IF(TABLE_TYPE = 'VIEW', 'V', 'U') AS xtype, IF(TABLE_TYPE = 'VIEW', 'VIEW', 'USER_TABLE') AS type_desc, " &
            "CREATE_TIME AS create_date, CREATE_TIME AS crdate, IFNULL(UPDATE_TIME, CREATE_TIME) AS modify_date, 0 AS is_ms_shipped FROM information_schema.TABLES WHERE TABLE_SCHEMA = " & d
        Dim routineId = Id("CONCAT(ROUTINE_SCHEMA, '.', ROUTINE_NAME)")
        Dim routines = "SELECT ROUTINE_NAME AS name, " & routineId & " AS object_id, " & routineId & " AS id, 1 AS schema_id, 1 AS uid, 0 AS parent_object_id, 0 AS parent_obj, " &
            "IF(ROUTINE_TYPE = 'PROCEDURE', 'P', 'FN') AS type, IF(ROUTINE_TYPE = 'PROCEDURE', 'P', 'FN') AS xtype, IF(ROUTINE_TYPE = 'PROCEDURE', 'SQL_STORED_PROCEDURE', 'SQL_SCALAR_FUNCTION') AS type_desc, " &
            "CREATED AS create_date, CREATED AS crdate, LAST_ALTERED AS modify_date, 0 AS is_ms_shipped FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = " & d
        Dim trigName = "REGEXP_REPLACE(TRIGGER_NAME, '__(ins|upd|del)$', '')"
        Dim trigId = Id("CONCAT(TRIGGER_SCHEMA, '.', " & trigName & ")")
        Dim parentId = Id("CONCAT(EVENT_OBJECT_SCHEMA, '.', EVENT_OBJECT_TABLE)")
        ' A trigger's modify_date is its creation time, whereas SQL Server updates it when the
        ' trigger is altered.
        Dim triggers = "SELECT DISTINCT " & trigName & " AS name, " & trigId & " AS object_id, " & trigId & " AS id, 1 AS schema_id, 1 AS uid, " & parentId & " AS parent_object_id, " &
            parentId & " AS parent_obj, 'TR' AS type, 'TR' AS xtype, 'SQL_TRIGGER' AS type_desc, CREATED AS create_date, CREATED AS crdate, CREATED AS modify_date, 0 AS is_ms_shipped " &
            "FROM information_schema.TRIGGERS WHERE TRIGGER_SCHEMA = " & d
        Select Case n
            Case "tables" : If isSys Then Return "SELECT * FROM (" & tables & ") t WHERE type = 'U'"
            Case "views" : If isSys Then Return "SELECT * FROM (" & tables & ") t WHERE type = 'V'"
            Case "procedures" : If isSys Then Return "SELECT * FROM (" & routines & ") t WHERE type = 'P'"
            Case "triggers" : If isSys Then Return "SELECT t.*, t.parent_object_id AS parent_id, EXISTS (SELECT 1 FROM tds.disabled_triggers x WHERE x.db = " & d & " AND x.name = t.name) AS is_disabled FROM (" & triggers & ") t"
            Case "objects", "all_objects", "sysobjects"
                If legacy Then Return tables & " UNION ALL " & routines & " UNION ALL " & triggers
            Case "columns", "syscolumns", "all_columns"
                If legacy AndAlso (isSys OrElse n = "syscolumns") Then
                    ' is_computed is always 0, and length falls back to 8 for every non-character
                    ' type. SQL Server marks computed columns and gives each type its own length,
                    ' such as 4 for int.
                    Return "SELECT COLUMN_NAME AS name, " & tableId & " AS object_id, " & tableId & " AS id, ORDINAL_POSITION AS column_id, ORDINAL_POSITION AS colid, " &
                        SystemTypeExpr() & " AS system_type_id, " & SystemTypeExpr() & " AS user_type_id, " & SystemTypeExpr() & " AS xtype, " &
                        "IF(DATA_TYPE IN ('longtext', 'longblob', 'mediumtext', 'text'), -1, IFNULL(CHARACTER_OCTET_LENGTH, 8)) AS max_length, IFNULL(CHARACTER_OCTET_LENGTH, 8) AS length, " &
                        "IFNULL(NUMERIC_PRECISION, 0) AS `precision`, IFNULL(NUMERIC_PRECISION, 0) AS prec, IFNULL(NUMERIC_SCALE, 0) AS scale, " &
                        "IS_NULLABLE = 'YES' AS is_nullable, IS_NULLABLE = 'YES' AS isnullable, EXTRA LIKE '%auto_increment%' AS is_identity, 0 AS is_computed " &
                        "FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = " & d
                End If
            Case "databases", "sysdatabases"
                If legacy Then
                    ' create_date is the current time on each query and every database is ONLINE,
                    ' unlike SQL Server, which keeps the real creation date and state.
                    Return "SELECT SCHEMA_NAME AS name, " & Id("SCHEMA_NAME") & " AS database_id, " & Id("SCHEMA_NAME") & " AS dbid, " &
                        "CONCAT(" & Translator.SqlString(DataPath) & ", SCHEMA_NAME, '_DAT.mdf') AS filename, 0 AS state, 'ONLINE' AS state_desc, NOW() AS create_date, NOW() AS crdate " &
                        "FROM information_schema.SCHEMATA WHERE SCHEMA_NAME NOT IN ('information_schema', 'mysql', 'performance_schema', 'sys', 'tds') AND LEFT(SCHEMA_NAME, 8) <> 'tds_bak_'"
                End If
            Case "schemas" : If isSys Then Return "SELECT 'dbo' AS name, 1 AS schema_id, 1 AS principal_id"
            Case "partitions"
                ' One partition per table: index 1 (clustered) with a primary key, else 0 (heap); rows as MariaDB counts them.
                If isSys Then
                    Return "SELECT " & tableId & " AS partition_id, " & tableId & " AS object_id, " & tableId & " AS hobt_id, 1 AS partition_number, " &
                        "IF(EXISTS (SELECT 1 FROM information_schema.TABLE_CONSTRAINTS c WHERE c.TABLE_SCHEMA = t.TABLE_SCHEMA AND c.TABLE_NAME = t.TABLE_NAME AND c.CONSTRAINT_TYPE = 'PRIMARY KEY'), 1, 0) AS index_id, " &
                        "IFNULL(TABLE_ROWS, 0) AS `rows`, 0 AS data_compression, 'NONE' AS data_compression_desc " &
                        "FROM information_schema.TABLES t WHERE TABLE_SCHEMA = " & d & " AND TABLE_TYPE = 'BASE TABLE'"
                End If
        End Select
        Return Nothing
    End Function

    Private Shared Function TsqlTypeExpr() As String
        Return "CASE WHEN COLUMN_TYPE = 'tinyint(1)' THEN 'bit' WHEN DATA_TYPE = 'double' THEN 'float' WHEN DATA_TYPE = 'float' THEN 'real' " &
            "WHEN DATA_TYPE IN ('longtext', 'mediumtext', 'text') THEN 'nvarchar' WHEN DATA_TYPE LIKE '%blob' THEN 'varbinary' " &
            "WHEN COLUMN_TYPE = 'decimal(19,4)' THEN 'money' ELSE DATA_TYPE END"
    End Function

    Private Shared Function SystemTypeExpr() As String
        Return "CASE WHEN COLUMN_TYPE = 'tinyint(1)' THEN 104 ELSE CASE DATA_TYPE WHEN 'int' THEN 56 WHEN 'bigint' THEN 127 WHEN 'smallint' THEN 52 WHEN 'tinyint' THEN 48 " &
            "WHEN 'decimal' THEN 106 WHEN 'double' THEN 62 WHEN 'float' THEN 59 WHEN 'datetime' THEN 61 WHEN 'date' THEN 40 WHEN 'time' THEN 41 " &
            "WHEN 'char' THEN 175 WHEN 'varchar' THEN 167 WHEN 'varbinary' THEN 165 WHEN 'binary' THEN 173 WHEN 'longblob' THEN 165 ELSE 231 END END"
    End Function
End Class
