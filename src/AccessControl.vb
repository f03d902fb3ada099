Imports System.Data.OleDb

''' <summary>
''' Recordset-style access to the language database Resources\Language\&lt;language&gt;.mdb of the
''' selected language (DCSApp.Strlanguage). Open fetches rows into sqlDT with the cursor on the
''' first; Execute runs a statement and leaves the rows affected in RecordCount. Errors are thrown
''' to the caller (mylanguage relies on CREATE TABLE failing when the table exists).
''' </summary>
Public Class AccessControl
    Private ReadOnly mConnectionString As String
    Private mDT As New DataTable
    Private mPosition As Integer
    Private mRecordCount As Integer

    Public Sub New()
        mConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Resources\Language\" &
            mdlMain.DCSApp.Strlanguage & ".mdb;Persist Security Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Sub

    Public Sub Open(ByVal sql As String)
        Dim dt As New DataTable
        Using cn As New OleDbConnection(mConnectionString)
            Using da As New OleDbDataAdapter(sql, cn)
                da.Fill(dt)
            End Using
        End Using
        mDT = dt
        mRecordCount = dt.Rows.Count
        mPosition = 0
    End Sub

    Public Sub Execute(ByVal sql As String)
        mRecordCount = 0
        Using cn As New OleDbConnection(mConnectionString)
            cn.Open()
            Using cmd As New OleDbCommand(sql, cn)
                mRecordCount = cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Fills the list with the names of the database's tables (one per translated form).</summary>
    Public Sub GetTableList(ByVal list As ListBox)
        list.Items.Clear()
        Using cn As New OleDbConnection(mConnectionString)
            cn.Open()
            Dim tables As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For Each r As DataRow In tables.Rows
                list.Items.Add(r("TABLE_NAME").ToString)
            Next
        End Using
    End Sub

    Public ReadOnly Property sqlDT As DataTable
        Get
            Return mDT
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

    Public Sub MoveNext()
        If mPosition < mDT.Rows.Count Then mPosition += 1
    End Sub

    ''' <summary>The raw value of a column of the current row, by name or index (Nothing at eof).</summary>
    Default Public ReadOnly Property Item(ByVal key As Object) As Object
        Get
            If eof Then Return Nothing
            If TypeOf key Is String Then Return mDT.Rows(mPosition)(CStr(key))
            Return mDT.Rows(mPosition)(CInt(key))
        End Get
    End Property
End Class
