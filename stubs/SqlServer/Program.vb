' Stands in for Microsoft SQL Server (the program's database server). Without arguments it listens on
' 127.0.0.1:1433 (IBIZ_SQL_PORT) for TDS clients; "--load file.sql ..." runs T-SQL scripts (batches split on
' lines that are just GO) through the same translation into MariaDB and reports their errors.
' The MariaDB instance is reached through the socket in IBIZ_MARIADB_SOCKET (start.sh starts it).
Imports System.IO
Imports System.Text.RegularExpressions

Module Program
    Function Main(args As String()) As Integer
        Dim sock = If(Environment.GetEnvironmentVariable("IBIZ_MARIADB_SOCKET"), "/tmp/ibiz-mariadb/mysqld.sock")
        Session.MariaDbConnStr = "Server=" & sock & ";Protocol=Unix;User ID=root;Password=;Pooling=false;AllowUserVariables=true;" &
            "ConvertZeroDateTime=true;TreatTinyAsBoolean=true;GuidFormat=None;CharacterSet=utf8mb4;DefaultCommandTimeout=300;" &
            "IgnoreCommandTransaction=true;AllowPublicKeyRetrieval=true;SslMode=None"
        Log.Open(If(Environment.GetEnvironmentVariable("IBIZ_SQL_LOG"), "/tmp/ibiz-sqlserver.log"))
        Dim dataPath = Environment.GetEnvironmentVariable("IBIZ_SQL_DATAPATH")
        If Not String.IsNullOrEmpty(dataPath) Then Catalog.DataPath = dataPath
        If args.Length > 0 AndAlso args(0) = "--load" Then Return Load(args.Skip(1))
        Dim port = CInt(If(Environment.GetEnvironmentVariable("IBIZ_SQL_PORT"), "1433"))
        TdsServer.Listen(port)
        Return 0
    End Function

    ''' <summary>Runs each script in one session that starts in master; returns 1 when any batch failed.</summary>
    Private Function Load(files As IEnumerable(Of String)) As Integer
        Dim s As New Session("master")
        Dim total = 0
        For Each f In files
            s.LoadFile = Path.GetFileName(f)
            Dim before = s.Errors
            Dim batches = Regex.Split(File.ReadAllText(f), "^[ \t]*GO[ \t]*;?[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            For Each b In batches
                If b.Trim() = "" Then Continue For
                s.RunText(b, New Frame())
                total += 1
            Next
            Console.WriteLine(s.LoadFile & ": " & batches.Length & " batches, " & (s.Errors - before) & " errors")
        Next
        s.Close()
        Return If(s.Errors > 0, 1, 0)
    End Function
End Module

''' <summary>The log of batches received, their MariaDB translation and errors.</summary>
Public Module Log
    Private writer As StreamWriter
    Private ReadOnly gate As New Object()

    Public Sub Open(path As String)
        Try
            writer = New StreamWriter(path, True) With {.AutoFlush = True}
        Catch
        End Try
    End Sub

    Public Sub Write(text As String)
        If text.Length > 4000 Then text = text.Substring(0, 4000) & " ...(" & text.Length & " characters)"
        SyncLock gate
            writer?.WriteLine(Date.Now.ToString("HH:mm:ss.fff") & " " & text)
        End SyncLock
    End Sub

    Public Sub Batch(spid As Integer, db As String, text As String)
        Write("[" & spid & " " & db & "] " & text.Trim())
    End Sub

    Public Sub Translated(text As String)
        Write("  => " & text)
    End Sub
End Module
