Imports System.Data.SqlClient
''' <summary>
''' Server and company choice: the server (My.Settings.SQLServerName) and the companies listed in
''' its dcsStartup.dbo.tblCompany. OK makes the chosen company the open one (DCSApp, the
''' connection settings) and runs ProcessRegistration for it. Shown as a dialog at start and from
''' the login; opened from the status bar it first logs the current user out.
''' </summary>
Public Class frmServerName

    ''' <summary>The server whose companies the list holds.</summary>
    Dim mListedServer As String = ""

    Private Sub frmServerName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lng As New mylanguage
        Try
            lng.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmServerName_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        txtServerName.Text = My.Settings.SQLServerName
        FillCompanies()
        Me.ActiveControl = cboCompany
    End Sub

    ''' <summary>The connection string of the settings, on the server in the box and the given database.</summary>
    Private Function ConnectionStringFor(ByVal DatabaseName As String) As String
        Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
        csb.DataSource = Trim(txtServerName.Text)
        csb.InitialCatalog = DatabaseName
        Return csb.ConnectionString
    End Function

    Private Sub FillCompanies()
        Try
            Cursor = Cursors.WaitCursor
            cboCompany.Items.Clear()
            mListedServer = Trim(txtServerName.Text)
            Dim rs As New sqlControl(ConnectionStringFor("dcsStartup"), True)
            rs.Open("Select CompanyID,CompanyCode,CompanyName from tblCompany where ApplicationID=101 Order by CompanyName")
            While Not rs.eof
                cboCompany.AddItem(rs("CompanyName").ToString, Val(rs("CompanyID").ToString), rs("CompanyCode").ToString, -1)
                rs.MoveNext()
            End While
            ' The open company stays chosen; otherwise the first one.
            If cboCompany.Items.Count > 0 Then cboCompany.SelectedIndex = 0
            For i As Integer = 0 To cboCompany.Items.Count - 1
                If cboCompany.ItemDataString(i) = DCSApp.CompanyCode Then cboCompany.SelectedIndex = i
            Next
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub txtServerName_Validated(sender As Object, e As EventArgs) Handles txtServerName.Validated
        If Trim(txtServerName.Text) <> mListedServer Then FillCompanies()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            If Trim(txtServerName.Text) <> mListedServer Then FillCompanies()
            If cboCompany.SelectedIndex < 0 Then
                MsgBox("Please select a company", MsgBoxStyle.Exclamation)
                cboCompany.Focus()
                Exit Sub
            End If
            Dim rs As New sqlControl(ConnectionStringFor("dcsStartup"), True)
            rs.AddParam("@CompanyID", cboCompany.ItemData(cboCompany.SelectedIndex))
            rs.Open("Select CompanyCode,CompanyName,ClientID from tblCompany where CompanyID=@CompanyID")
            If rs.eof Then Exit Sub
            Cursor = Cursors.WaitCursor

            ' From the status bar: the user of the open company logs out before the change.
            If Not Me.Modal Then
                LoadForm("LOGOUT", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            End If

            DCSApp.SqlServerName = Trim(txtServerName.Text)
            DCSApp.CompanyCode = rs("CompanyCode").ToString
            DCSApp.CompanyName = rs("CompanyName").ToString
            DCSApp.ClientID = rs("ClientID").ToString
            DCSApp.blnServer = (UCase(My.Settings.InstallationType) = "SERVER")
            If DCSApp.blnServer Then
                DCSApp.MyWorkingRole = WorkingRoles.SERVER_WITH_LIMITEDCLIENTS
            Else
                DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN
            End If
            ' Each company is the database named by its code; sqlControl opens My.Settings.ConnectionString.
            My.Settings("SQLServerName") = DCSApp.SqlServerName
            My.Settings("ConnectionString") = ConnectionStringFor(DCSApp.CompanyCode)
            mycn = New SqlConnection(My.Settings.ConnectionString)

            ' The edition kept with the company (frmVersionUpgrade); without one, the installed edition.
            Dim rsCo As New sqlControl
            rsCo.ShowExceptionAutomatically = False
            rsCo.Open("Select SoftwareType from tblCompanyMaster")
            DCSApp.SoftwareType = ""
            If Not rsCo.eof Then DCSApp.SoftwareType = rsCo("SoftwareType").ToString
            If Trim(DCSApp.SoftwareType) = "" Then DCSApp.SoftwareType = GetSettings("SOFTWARETYPE")
            DCSApp.featuresList = ""
            DCSApp.Strlanguage = AppSettingsManage("Language", False, "English")

            RALNEZOApp = DCSApp
            ProcessRegistration()

            Cursor = Cursors.Default
            If Not Me.Modal Then frmlogin.lblCompany.Text = DCSApp.CompanyName
            Me.DialogResult = DialogResult.OK
            If Not Me.Modal Then Me.Close()
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        If Not Me.Modal Then Me.Close()
    End Sub
End Class
