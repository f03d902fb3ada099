' Lets a user create a new company by building a new SQL Server database and registering it in the
' startup company table. On load, the form fills a list of existing companies to copy from and
' sets a default data folder. The save handler runs its steps in order: check permission and
' input, create the database files, pick a source database, call Transferdatabase, then insert the
' tblCompany row with a new ID. The form stays disabled while saving and is re-enabled on each
' path that ends after that point.
Imports System.Data.SqlClient
Public Class frmCompanySettings


    Private Sub frmCompanySettings_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub frmCompanySettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            ' Failures in language or colour setup are shown in a message box but do not stop the
            ' company list from loading.
            Try
                l.SetLanguageinForm(Me)
                Dim wic As New WindowStyles
                wic.changewindowColor(Me)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Dim connectionStr As String = "Data Source=" & "" & My.Settings.SQLServerName & ";Initial Catalog=" & "DCSStartup" & ";User ID=sa;Password=YOUR_PASSWORD"
            Dim Profilerstartup As New sqlControl(connectionStr, True)

            ' Only rows with applicationID 101 are listed, in name order.
            Dim sSQl As String = "Select * from tblcompany where applicationID=101 Order by CompanyName "

            Profilerstartup.Open(sSQl)


            While Not Profilerstartup.eof
                ' Val turns a non-numeric COMPANYID into 0 rather than throwing.
                Me.cboExistingCompany.AddItem(Profilerstartup.fields("COMPANYNAME").ToString, CInt(Val(Profilerstartup.fields("COMPANYID").ToString())), Profilerstartup.fields("COMPANYCODE").ToString, -1)
                Profilerstartup.MoveNext()
            End While
            ' The default entry is added after the loop, so unless the control reorders items,
            ' index 0 is the first company from the query; the default entry is first only when
            ' the query returns no rows.
            Me.cboExistingCompany.AddItem("DEFAULT COMPANY", 0, 0, 0)
            Me.cboExistingCompany.SelectedIndex = 0
            Me.txtDatabasePath.Text = "C:\DCSData\Data"
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Try
            Dim fbd As New FolderBrowserDialog()
            fbd.ShowNewFolderButton = True
            Dim er As Environment.SpecialFolder
            If fbd.ShowDialog() = DialogResult.OK Then
                Me.txtDatabasePath.Text = fbd.SelectedPath
                er = fbd.RootFolder

            End If
            ' If the dialog is cancelled while the box is empty, the default data folder is put
            ' back.
            If Trim(Me.txtDatabasePath.Text) = "" Then
                Me.txtDatabasePath.Text = "C:\DCSData\Data"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub


    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If CheckUserPermission(UserActivity.new_Entry, "CreateCompany", False, "") = False Then
            Exit Sub
        End If
        Try
            ' Any installation type containing "CLIENT" in any letter case is refused.
            If InStr(1, My.Settings.InstallationType.ToString.ToUpper, "CLIENT") > 0 Then
                MsgBox("Unable to create new company from client System.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim Profiler As New sqlControl()
            If Trim(txtCompanyCode.Text) = "" Then
                MsgBox("Please Enter company code", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If Not My.Computer.FileSystem.DirectoryExists(Me.txtDatabasePath.Text) Then
                MsgBox("Database file location does not exist.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The form is disabled from here on; the duplicate-code exit, the normal end and the
            ' outer Catch each re-enable it.
            Me.Enabled = False
            ' Single quotes in the code are doubled so it fits inside the SQL string literal.
            Profiler.Open("select * from dcsStartup.dbo.tblcompany where CompanyCode='" & Replace(Me.txtCompanyCode.Text, "'", "''") & "' and ClientID='" & DCSApp.ClientID & "'")
            If Profiler.eof = False Then
                MsgBox("The company Code Already exists", MsgBoxStyle.Exclamation)
                Me.txtCompanyCode.Enabled = True
                Me.Enabled = True
                Exit Sub
            End If
            Dim connectionStr As String = "password=YOUR_PASSWORD;User ID=sa;Initial Catalog=dcsStartup;Data Source=" & My.Settings.SQLServerName
            Dim Profilerstartup As New sqlControl(connectionStr, True)
            Application.UseWaitCursor = True
            Application.DoEvents()
            ' Brackets are doubled for the database and logical file names, and quotes are doubled
            ' for the file paths. For example, code AB'C gives the data file
            ' 'C:\DCSData\Data\AB''C.mdf'.
            Dim SSQL As String = " CREATE DATABASE [" & Replace(Me.txtCompanyCode.Text, "]", "]]") & "] ON ( NAME = [" & Replace(Me.txtCompanyCode.Text, "]", "]]") & "_dat]," &
                     "FILENAME = '" & Replace(Me.txtDatabasePath.Text & "\" & Me.txtCompanyCode.Text, "'", "''") & ".mdf'," &
                     "SIZE = 10,MAXSIZE = UNLIMITED,FILEGROWTH = 5 )  LOG ON ( NAME = [" & Replace(Me.txtCompanyCode.Text, "]", "]]") & "_log],   " &
                     "FILENAME = '" & Replace(Me.txtDatabasePath.Text & "\" & Me.txtCompanyCode.Text, "'", "''") & ".ldf', " &
                    "    SIZE = 5MB,     MAXSIZE = UNLIMITED,  " &
                    "  FILEGROWTH = 5MB ) "
            Profilerstartup.Execute(SSQL)

            ' The subfolder is the server name with backslashes and dots removed, so .\SQLEXPRESS
            ' becomes SQLEXPRESS.
            Dim sFolderName As String = Replace(Replace(My.Settings.SQLServerName, "\", ""), ".", "")
            If My.Computer.FileSystem.DirectoryExists(Me.txtDatabasePath.Text & "\" & sFolderName) = False Then
                My.Computer.FileSystem.CreateDirectory(Me.txtDatabasePath.Text & "\" & sFolderName)
            End If
            Dim sCopyFromDB As String
            ' At index 0 the source is the IBizNexeraModel database; otherwise it is the selected
            ' item's ItemDataString.
            If Me.cboExistingCompany.SelectedIndex = 0 Then
                sCopyFromDB = "IBizNexeraModel"
            Else
                sCopyFromDB = CType(Me.cboExistingCompany.SelectedItem, DCSCustomControls.MyList).ItemDataString
            End If
            ' Softwaretype in the model database is cleared before Transferdatabase is called.
            Profilerstartup.Execute("update [IBizNexeraModel].[dbo].[tblCompanyMaster] set Softwaretype=''")
            ' Transferdatabase gets the startup connection, the source name, the trimmed code and
            ' the server-named subfolder created above.
            Transferdatabase(Profilerstartup, sCopyFromDB, Trim(Me.txtCompanyCode.Text.ToString()), Me.txtDatabasePath.Text & "\" & sFolderName)
            Dim NewCompID As Integer = 0
            ' The new ID is one more than the current maximum, with a floor of 300. For example, a
            ' maximum of 41 gives 42, which is raised to 300; a maximum of 512 gives 513, which is
            ' kept.
            SSQL = "Select max(CompanyID) + 1 as newCompID from dcsstartup.dbo.tblCompany "

            Profiler.Open(SSQL)
            Dim CompanyID As Long
            If Not Profiler.eof() Then
                CompanyID = Profiler.fields("newCompID")
                NewCompID = Val(CompanyID)
                If CompanyID < 300 Then CompanyID = 300
            End If
            If CompanyID < 1 Then CompanyID = 300
            If DCSApp.ClientID Is Nothing Then
                DCSApp.ClientID = "DEFAULT"
            End If

            ' The company row is inserted only when the ID query returned a row, and the user log
            ' entry is written only after that insert.
            If Not Profiler.eof() Then
                SSQL = "INSERT INTO tblCompany (CompanyID, CompanyCode, CompanyName, Lock,Application,ApplicationID,ACTIVE,ClientID) VALUES (" & CompanyID & ", '" & Replace(Me.txtCompanyCode.Text, "'", "''") & "', '" & Replace(Me.txtCompanyCode.Text, "'", "''") & "', '0','IBizNexera',101,1,'" & DCSApp.ClientID & "')"
                Profilerstartup.Execute(SSQL)
                writeuserlog(UserActivity.new_Entry, Me.txtCompanyCode.Text, "", "New Company" & Me.txtCompanyCode.Text & " has been created", 0, 0, Me.txtCompanyCode.Text, 0, "CREATECOMPANY")
            End If
            ' Errors from renaming the new database's company are ignored, so creation is still
            ' reported as successful.
            Try
                Dim Profiler1 As New sqlControl()
                Profiler1.Execute("update [" & Replace(Me.txtCompanyCode.Text, "]", "]]") & "].dbo.tblCompanyMaster set CompanyName ='" & Replace(Me.txtCompanyCode.Text, "'", "''") & "'")
            Catch ex As Exception

            End Try
            Me.Enabled = True
            Application.UseWaitCursor = False
            Application.DoEvents()
            MessageBox.Show("Company Created Successfully.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Choosing Yes logs out through LoadForm before the form is disposed.
            If MsgBox("Do you want to logout And login to New company", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                LoadForm("LOGOUT", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            End If
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Enabled = True
            Application.UseWaitCursor = False
            Application.DoEvents()
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCompanyCode_TextChanged(sender As Object, e As EventArgs) Handles txtCompanyCode.TextChanged
        ' Spaces, *, /, \ and $ are stripped as the user types. Replacing Text moves the caret, so
        ' the next line puts it back at the end.
        Me.txtCompanyCode.Text = Me.txtCompanyCode.Text.Replace(" ", "").Replace("*", "").Replace("/", "").Replace("\", "").Replace("$", "")
        Me.txtCompanyCode.SelectionStart = Me.txtCompanyCode.TextLength

    End Sub

    Private Sub txtDatabasePath_TextChanged(sender As Object, e As EventArgs) Handles txtDatabasePath.TextChanged

    End Sub

End Class
