' Builds every connection from the program's own connection string. The form first lists the
' companies on a named server, and the user's choice is then stored as the link. Load, Connect and
' Save all depend on the server box: Load and Connect list companies through FillCompanies, and
' Save opens the chosen company's database through ErpConnection. Each company sits in the combo
' with its code as the item data string. Save uses that code as the name of the database to open.
Imports System.Data.SqlClient

''' <summary>
''' ERP Connect: links this company with a company of an ERP server (another SQL server with the
''' program's databases). Connect reaches the server with the program's own login and lists the
''' companies of its dcsStartup; Save keeps the server and the chosen company in the application
''' settings (ERP_ServerName, ERP_CompanyCode) and checks that company's database answers.
''' </summary>
Public Class frmErpConnect

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Copies every setting of the program's own connection string, login included, and replaces
    ''' only three: the server from the text box, the database, and a 10-second connect timeout. For
    ''' example, Database "dcsStartup" gives the same login pointed at that database on the typed
    ''' server.
    ''' </summary>
    Private Function ErpConnection(ByVal Database As String) As String
        Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
        csb.DataSource = Trim(txtServer.Text)
        csb.InitialCatalog = Database
        csb.ConnectTimeout = 10
        Return csb.ConnectionString
    End Function

    Private Sub frmErpConnect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            l.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
            ' Companies are listed only when a server was saved. The saved code then reselects its
            ' company; if no item matches, the first company chosen by FillCompanies stays
            ' selected.
            txtServer.Text = AppSettingsManage("ERP_ServerName", False, "")
            If Trim(txtServer.Text) <> "" Then
                FillCompanies()
                Dim code As String = AppSettingsManage("ERP_CompanyCode", False, "")
                For i As Integer = 0 To cmbCompany.Items.Count - 1
                    ' The loop does not stop at a match, so with duplicate codes the last one
                    ' found is selected.
                    If cmbCompany.ItemDataString(i) = code Then cmbCompany.SelectedIndex = i
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Function FillCompanies() As Boolean
        cmbCompany.Items.Clear()
        lblStatus.Text = "Connecting ..."
        ' DoEvents lets the status text paint before the connection attempt, which can block for
        ' up to the 10-second timeout.
        Application.DoEvents()
        Dim rs As New sqlControl(ErpConnection("dcsStartup"), False)
        rs.Open("Select CompanyID, CompanyCode, CompanyName From tblCompany Where ApplicationID=101 Order by CompanyName")
        ' On a failed query the combo stays empty, so Save refuses until a later Connect succeeds.
        If rs.Exception <> "" Then
            lblStatus.Text = "Not Connected: " & rs.Exception
            Return False
        End If
        Do While Not rs.eof
            ' Item data is CompanyID and the item data string is CompanyCode; Save reads the code
            ' back as a database name.
            cmbCompany.AddItem(rs("CompanyName").ToString() & " (" & rs("CompanyCode").ToString() & ")", rs("CompanyID"), rs("CompanyCode").ToString())
            rs.MoveNext()
        Loop
        If cmbCompany.Items.Count > 0 Then cmbCompany.SelectedIndex = 0
        lblStatus.Text = "Connected to " & txtServer.Text & ", " & cmbCompany.Items.Count & " companies"
        Return True
    End Function

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Try
            If Trim(txtServer.Text) = "" Then MsgBox("Enter the ERP server", MsgBoxStyle.Exclamation) : txtServer.Focus() : Exit Sub
            Me.Cursor = Cursors.WaitCursor
            FillCompanies()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If cmbCompany.SelectedIndex < 0 Then MsgBox("Connect and select the ERP company", MsgBoxStyle.Exclamation) : Exit Sub
            Dim code As String = cmbCompany.ItemDataString(cmbCompany.SelectedIndex)
            ' Opening a sqlControl on the company's database is the whole check. If no connection
            ' came back, or it is not open, nothing is saved and the sqlControl's error text is
            ' shown.
            Dim rs As New sqlControl(ErpConnection(code), False)
            If rs.connection Is Nothing OrElse rs.connection.State <> ConnectionState.Open Then
                MsgBox("The ERP company " & code & " does not answer: " & rs.Exception, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            ' Both settings are written only after the check passes, so a company that does not
            ' answer never replaces a working link.
            AppSettingsManage("ERP_ServerName", True, Trim(txtServer.Text))
            AppSettingsManage("ERP_CompanyCode", True, code)
            lblStatus.Text = "Linked to " & code & " on " & txtServer.Text
            NotifyIcon(My.Settings.MainProductName, "ERP connection saved", 3000)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
