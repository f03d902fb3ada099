Imports System.Data.SqlClient

''' <summary>
''' Recordset-style access to SQL Server. Open fetches the rows of a query into sqlDT and puts the
''' cursor on the first row (eof when there is none); Execute runs a statement and leaves the rows
''' affected in RecordCount. Nothing is thrown: an error leaves its text in Exception ("" when the
''' last call went well), is written to the error log and, when ShowExceptionAutomatically is on
''' (the default), shown in a message box. BeginTrans/CommitTrans/RollbackTrans = True begin and end
''' one transaction that the calls in between run in.
''' </summary>
Public Class sqlControl
    Implements IDisposable

    Private mConnection As SqlConnection
    Private mTransaction As SqlTransaction
    Private mDT As New DataTable
    Private mBindingSource As New BindingSource
    Private mPosition As Integer
    Private mRecordCount As Integer
    Private mException As String = ""
    Private mQueryString As String = ""
    Private ReadOnly mParams As New List(Of SqlParameter)

    Public Property ShowExceptionAutomatically As Boolean = True

    ''' <summary>The current company's database (My.Settings.ConnectionString).</summary>
    Public Sub New()
        Me.New(My.Settings.ConnectionString, True)
    End Sub

    ''' <summary>
    ''' Another database. The flag is ShowExceptionAutomatically: False keeps a failed connection
    ''' quiet (ConnectSQl tries several logins in turn). The connection is open on return when the
    ''' server accepted it.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String, ByVal blnShowException As Boolean)
        ShowExceptionAutomatically = blnShowException
        Try
            mConnection = New SqlConnection(ConnectionString)
            mConnection.Open()
        Catch ex As System.Exception
            ReportError(ex, "Connect")
        End Try
    End Sub

    Public ReadOnly Property connection As SqlConnection
        Get
            Return mConnection
        End Get
    End Property

    Public ReadOnly Property Exception As String
        Get
            Return mException
        End Get
    End Property

    Public ReadOnly Property QueryString As String
        Get
            Return mQueryString
        End Get
    End Property

#Region "Statements"
    ''' <summary>Runs a query and keeps its rows; the cursor goes to the first row.</summary>
    Public Sub Open(ByVal sql As String)
        mException = ""
        mQueryString = sql
        Dim dt As New DataTable
        Try
            Using cmd As SqlCommand = NewCommand(sql, CommandType.Text)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As System.Exception
            ReportError(ex, sql)
        Finally
            CloseIfIdle()
        End Try
        SetTable(dt)
    End Sub

    ''' <summary>Runs a statement; RecordCount is then the number of rows it affected.</summary>
    Public Sub Execute(ByVal sql As String)
        mException = ""
        mQueryString = sql
        mRecordCount = 0
        Try
            Using cmd As SqlCommand = NewCommand(sql, CommandType.Text)
                mRecordCount = cmd.ExecuteNonQuery()
            End Using
        Catch ex As System.Exception
            ReportError(ex, sql)
        Finally
            CloseIfIdle()
        End Try
    End Sub

    ''' <summary>A parameter for the next Open or Execute (then cleared).</summary>
    Public Sub AddParam(ByVal name As String, ByVal value As Object)
        mParams.Add(New SqlParameter(name, If(value, DBNull.Value)))
    End Sub

    ''' <summary>The rows of a stored procedure that takes no parameters.</summary>
    Public Function readbind(ByVal procedureName As String) As DataTable
        mException = ""
        mQueryString = procedureName
        Dim dt As New DataTable
        Try
            Using cmd As SqlCommand = NewCommand(procedureName, CommandType.StoredProcedure)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As System.Exception
            ReportError(ex, procedureName)
        Finally
            CloseIfIdle()
        End Try
        Return dt
    End Function

    ''' <summary>Every result set of a stored procedure called with the given parameters.</summary>
    Public Function readFromSp(ByVal procedureName As String, ByVal paramNames() As String, ByVal paramValues() As String) As DataSet
        mException = ""
        mQueryString = procedureName
        Dim ds As New DataSet
        Try
            AddParams(paramNames, paramValues)
            Using cmd As SqlCommand = NewCommand(procedureName, CommandType.StoredProcedure)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(ds)
                End Using
            End Using
        Catch ex As System.Exception
            ReportError(ex, procedureName)
        Finally
            mParams.Clear()
            CloseIfIdle()
        End Try
        Return ds
    End Function

    ''' <summary>Runs a stored procedure with the given parameters; RecordCount = rows affected.</summary>
    Public Sub insertsp(ByVal procedureName As String, ByVal paramNames() As String, ByVal paramValues() As String)
        mException = ""
        mQueryString = procedureName
        mRecordCount = 0
        Try
            AddParams(paramNames, paramValues)
            Using cmd As SqlCommand = NewCommand(procedureName, CommandType.StoredProcedure)
                mRecordCount = cmd.ExecuteNonQuery()
            End Using
        Catch ex As System.Exception
            ReportError(ex, procedureName)
        Finally
            mParams.Clear()
            CloseIfIdle()
        End Try
    End Sub

    ''' <summary>Opens the query and shows its rows in the grid.</summary>
    Public Sub bind(ByVal sql As String, Optional ByVal grid As DataGridView = Nothing)
        Open(sql)
        If grid IsNot Nothing Then grid.DataSource = mBindingSource
    End Sub

    Private Sub AddParams(ByVal paramNames() As String, ByVal paramValues() As String)
        If paramNames Is Nothing Then Exit Sub
        For i As Integer = 0 To paramNames.Length - 1
            AddParam(paramNames(i), If(paramValues IsNot Nothing AndAlso i < paramValues.Length, paramValues(i), Nothing))
        Next
    End Sub

    ''' <summary>A command on the open connection, in the open transaction, with the added parameters.</summary>
    Private Function NewCommand(ByVal text As String, ByVal kind As CommandType) As SqlCommand
        If mConnection.State <> ConnectionState.Open Then mConnection.Open()
        Dim cmd As New SqlCommand(text, mConnection, mTransaction)
        cmd.CommandType = kind
        For Each p As SqlParameter In mParams
            cmd.Parameters.Add(p)
        Next
        mParams.Clear()
        Return cmd
    End Function

    ''' <summary>Outside a transaction the connection goes back to the pool between calls.</summary>
    Private Sub CloseIfIdle()
        Try
            If mTransaction Is Nothing AndAlso mConnection IsNot Nothing Then mConnection.Close()
        Catch
        End Try
    End Sub

    Private Sub ReportError(ByVal ex As System.Exception, ByVal sql As String)
        mException = ex.Message
        WriteErrorLogText(ex.Message & " [" & sql & "]", "sqlControl")
        If ShowExceptionAutomatically Then MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>Appends a line (time, title, text) to ErrorLog.txt beside the program.</summary>
    Public Sub WriteErrorLogText(ByVal text As String, ByVal title As String)
        Try
            IO.File.AppendAllText(IO.Path.Combine(Application.StartupPath, "ErrorLog.txt"),
                                  Format(Now, "dd-MMM-yyyy HH:mm:ss") & vbTab & title & vbTab & text & vbCrLf)
        Catch
        End Try
    End Sub
#End Region

#Region "Transaction"
    ''' <summary>True begins a transaction; reads True while one is open.</summary>
    Public Property BeginTrans As Boolean
        Get
            Return mTransaction IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value OrElse mTransaction IsNot Nothing Then Exit Property
            mException = ""
            Try
                If mConnection.State <> ConnectionState.Open Then mConnection.Open()
                mTransaction = mConnection.BeginTransaction()
            Catch ex As System.Exception
                ReportError(ex, "BEGIN TRANSACTION")
            End Try
        End Set
    End Property

    ''' <summary>True commits the open transaction.</summary>
    Public Property CommitTrans As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            If Not value OrElse mTransaction Is Nothing Then Exit Property
            mException = ""
            Try
                mTransaction.Commit()
            Catch ex As System.Exception
                ReportError(ex, "COMMIT TRANSACTION")
            Finally
                EndTransaction()
            End Try
        End Set
    End Property

    ''' <summary>True rolls back the open transaction.</summary>
    Public Property RollbackTrans As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            If Not value OrElse mTransaction Is Nothing Then Exit Property
            Try
                mTransaction.Rollback()
            Catch ex As System.Exception
                mException = ex.Message
            Finally
                EndTransaction()
            End Try
        End Set
    End Property

    Private Sub EndTransaction()
        mTransaction.Dispose()
        mTransaction = Nothing
        CloseIfIdle()
    End Sub
#End Region

#Region "Rows"
    Private Sub SetTable(ByVal dt As DataTable)
        mDT = dt
        mRecordCount = dt.Rows.Count
        mPosition = 0
        mBindingSource = New BindingSource With {.DataSource = dt}
    End Sub

    ''' <summary>The fetched rows, with the column types of the query.</summary>
    Public ReadOnly Property sqlDT As DataTable
        Get
            Return mDT
        End Get
    End Property

    ''' <summary>One fetched row.</summary>
    Public ReadOnly Property sqlDT(ByVal rowIndex As Integer) As DataRow
        Get
            Return mDT.Rows(rowIndex)
        End Get
    End Property

    ''' <summary>The fetched rows for grids.</summary>
    Public ReadOnly Property bsData As BindingSource
        Get
            Return mBindingSource
        End Get
    End Property

    ''' <summary>Rows after Open, rows affected after Execute.</summary>
    Public ReadOnly Property RecordCount As Integer
        Get
            Return mRecordCount
        End Get
    End Property

    Public ReadOnly Property eof As Boolean
        Get
            Return mPosition >= mDT.Rows.Count
        End Get
    End Property

    Public ReadOnly Property bof As Boolean
        Get
            Return mPosition < 0 OrElse mDT.Rows.Count = 0
        End Get
    End Property

    ''' <summary>Index of the current row.</summary>
    Public ReadOnly Property CurrentRow As Integer
        Get
            Return mPosition
        End Get
    End Property

    Public Sub MoveNext()
        If mPosition < mDT.Rows.Count Then mPosition += 1
    End Sub

    Public Sub MoveFirst()
        mPosition = 0
    End Sub

    ''' <summary>Goes to row index (0 = first).</summary>
    Public Sub Move(ByVal rowIndex As Integer)
        mPosition = Math.Max(0, Math.Min(rowIndex, mDT.Rows.Count))
    End Sub

    ''' <summary>
    ''' From the current row (or row start when start >= 0), moves to the first row whose field
    ''' equals value (exactMatch) or contains it; searchBackward goes toward the first row. Without a
    ''' match the cursor ends at eof.
    ''' </summary>
    Public Sub Find(ByVal fieldName As String, ByVal value As Object, ByVal exactMatch As Boolean, ByVal searchBackward As Boolean, ByVal start As Integer)
        Dim target As String = If(value, "").ToString
        Dim i As Integer = If(start >= 0, start, mPosition)
        Dim [step] As Integer = If(searchBackward, -1, 1)
        Do While i >= 0 AndAlso i < mDT.Rows.Count
            Dim cell As String = mDT.Rows(i)(fieldName).ToString
            If If(exactMatch, String.Equals(cell, target, StringComparison.OrdinalIgnoreCase),
                  cell.IndexOf(target, StringComparison.OrdinalIgnoreCase) >= 0) Then
                mPosition = i
                Exit Sub
            End If
            i += [step]
        Loop
        mPosition = mDT.Rows.Count
    End Sub

    ''' <summary>Shows only the rows matching a DataView row filter in bsData.</summary>
    Public Sub Filter(ByVal expression As String)
        mBindingSource.Filter = expression
    End Sub

    Public ReadOnly Property FieldCount As Integer
        Get
            Return mDT.Columns.Count
        End Get
    End Property

    Public ReadOnly Property FieldName(ByVal index As Integer) As String
        Get
            Return mDT.Columns(index).ColumnName
        End Get
    End Property

    ''' <summary>
    ''' The raw value (DBNull included) of a column of the current row, by name or index; Nothing
    ''' when there is no current row (frmVouchertype reads an absent setting as Nothing).
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal key As Object) As Object
        Get
            If eof OrElse mPosition < 0 Then Return Nothing
            If TypeOf key Is String Then Return mDT.Rows(mPosition)(CStr(key))
            Return mDT.Rows(mPosition)(CInt(key))
        End Get
    End Property

    Public ReadOnly Property fields(ByVal key As Object) As Object
        Get
            Return Item(key)
        End Get
    End Property

    Public ReadOnly Property Value(ByVal key As Object) As Object
        Get
            Return Item(key)
        End Get
    End Property

    Public ReadOnly Property data(ByVal key As Object) As Object
        Get
            Return Item(key)
        End Get
    End Property

    Public ReadOnly Property Field(ByVal key As Object) As Object
        Get
            Return Item(key)
        End Get
    End Property
#End Region

    ''' <summary>Lets go of the fetched rows; the object can Open again.</summary>
    Public Sub Close()
        SetTable(New DataTable)
        mRecordCount = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If mTransaction IsNot Nothing Then mTransaction.Dispose()
            mTransaction = Nothing
            If mConnection IsNot Nothing Then mConnection.Dispose()
        Catch
        End Try
        mDT.Dispose()
        mBindingSource.Dispose()
    End Sub
End Class
