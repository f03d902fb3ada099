' LoadWindow stores the open company in mCompanyCode and reads the backup folder setting. It then
' fills the restore and delete lists from dcsStartup, lists the folder's backups and has ShowMode
' show one panel; the Backup, Restore and Settings buttons only switch panels through ShowMode.
' Each server command runs on its own sqlControl, whose connection string ServerConnection builds
' from My.Settings.ConnectionString with another database. Names reach the SQL through Bracket,
' since BACKUP, RESTORE, ALTER and DROP take no parameter for the database. Success is judged by
' an empty Exception text on the sqlControl, and only then are the user log and status written;
' restore and delete first clear this program's connection pools and force the database to
' single-user.
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Backup, restore and delete of company databases on the SQL server. A backup is a full
''' BACKUP DATABASE of the company into the backup folder (the first backup path of the settings,
''' StrBackupString, else Backups beside the program), named &lt;company&gt;_&lt;date&gt;_&lt;time&gt;.bak.
''' Restore takes a .bak of that folder (or one browsed to) back into a company of the company list
''' with RESTORE DATABASE ... WITH REPLACE. Settings holds Delete Company: DROP DATABASE and the
''' company's row out of dcsStartup.dbo.tblCompany; the company now open cannot be deleted.
''' LoadWindow opens it in one of the three modes.
''' </summary>
Public Class frmBackupManager

    ''' <summary>
    ''' Each value shows its own panel and highlights its own button in ShowMode.
    ''' </summary>
    Public Enum BackupRestore
        Backup = 1
        Restore = 2
        Settings = 3
    End Enum

    ''' <summary>
    ''' This code names the backup file, is left out of the delete list and is the default restore
    ''' target.
    ''' </summary>
    Private mCompanyCode As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Prepares the window for company CompanyCode in Mode; False when it cannot open
    ''' (no company, or the server's company list cannot be read).</summary>
    Public Function LoadWindow(ByVal Mode As BackupRestore, ByVal CompanyCode As String) As Boolean
        Try
            ' A blank company fails before any server call.
            If Trim(CompanyCode) = "" Then
                MsgBox("No company is open", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Return False
            End If
            mCompanyCode = CompanyCode
            lblCompany.Text = "Company : " & CompanyCode
            txtBackupFolder.Text = AppSettingsManage("StrBackupString", False, Path.Combine(Application.StartupPath, "Backups"))
            ' Without the company list, the window reports that it cannot open and lists no
            ' backups.
            If Not FillCompanies() Then Return False
            FillBackupFiles()
            ShowMode(Mode)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            Return False
        End Try
    End Function

    Private Sub frmBackupManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            l.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>A connection string for another database of the same server and login.</summary>
    Private Function ServerConnection(ByVal Database As String) As String
        ' Server and login are copied and only the database changes. With pooling off, closing a
        ' connection ends its server session instead of leaving it idle in a pool.
        Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
        csb.InitialCatalog = Database
        csb.Pooling = False
        Return csb.ConnectionString
    End Function

    ''' <summary>
    ''' Doubling ] keeps a name whole inside the brackets: A]B becomes [A]]B].
    ''' </summary>
    Private Shared Function Bracket(ByVal Name As String) As String
        Return "[" & Replace(Name, "]", "]]") & "]"
    End Function

    Private Function FillCompanies() As Boolean
        Dim rs As New sqlControl(ServerConnection("dcsStartup"), True)
        ' Only companies with ApplicationID 101 are listed.
        rs.Open("Select CompanyID,CompanyCode,CompanyName From tblCompany Where ApplicationID=101 Order by CompanyCode")
        If rs.Exception <> "" Then Return False
        cmbRestoreCompany.Items.Clear()
        cmbDeleteCompany.Items.Clear()
        Do While Not rs.eof
            Dim code As String = rs("CompanyCode").ToString()
            ' The code is stored again as the item's data string, which ItemDataString later
            ' returns as the target name.
            cmbRestoreCompany.AddItem(code, rs("CompanyID"), code)
            ' The open company is kept out of this list; the comparison ignores case, so with
            ' "abc" open, "ABC" is hidden too.
            If Not String.Equals(code, mCompanyCode, StringComparison.OrdinalIgnoreCase) Then cmbDeleteCompany.AddItem(code, rs("CompanyID"), code)
            rs.MoveNext()
        Loop
        ' The open company is preselected as the restore target; with several matches, the last
        ' one stays selected.
        For i As Integer = 0 To cmbRestoreCompany.Items.Count - 1
            If String.Equals(cmbRestoreCompany.ItemDataString(i), mCompanyCode, StringComparison.OrdinalIgnoreCase) Then cmbRestoreCompany.SelectedIndex = i
        Next
        If cmbDeleteCompany.Items.Count > 0 Then cmbDeleteCompany.SelectedIndex = 0
        Return True
    End Function

    Private Sub FillBackupFiles()
        lstBackups.Items.Clear()
        If Directory.Exists(txtBackupFolder.Text) Then
            Dim files As New List(Of FileInfo)(New DirectoryInfo(txtBackupFolder.Text).GetFiles("*.bak"))
            ' Comparing b to a sorts newest first, so index 0 is the latest backup.
            files.Sort(Function(a, b) b.LastWriteTime.CompareTo(a.LastWriteTime))
            For Each f As FileInfo In files
                lstBackups.Items.Add(f.FullName)
            Next
        End If
        If lstBackups.Items.Count > 0 Then lstBackups.SelectedIndex = 0
    End Sub

    Private Sub ShowMode(ByVal Mode As BackupRestore)
        tlpBackup.Visible = (Mode = BackupRestore.Backup)
        tlpRestore.Visible = (Mode = BackupRestore.Restore)
        tlpSettings.Visible = (Mode = BackupRestore.Settings)
        btnBackup.BackColor = If(Mode = BackupRestore.Backup, My.Settings.MyContrastColor, SystemColors.Control)
        btnRestore.BackColor = If(Mode = BackupRestore.Restore, My.Settings.MyContrastColor, SystemColors.Control)
        btnSettings.BackColor = If(Mode = BackupRestore.Settings, My.Settings.MyContrastColor, SystemColors.Control)
        lblStatus.Text = ""
    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        ShowMode(BackupRestore.Backup)
    End Sub

    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click
        ' Refilling shows backups taken since the window opened and drops files added with Browse.
        FillBackupFiles()
        ShowMode(BackupRestore.Restore)
    End Sub

    ''' <summary>Shows the settings page (delete company).</summary>
    Public Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        ShowMode(BackupRestore.Settings)
    End Sub

    Private Sub btnBrowseFolder_Click(sender As Object, e As EventArgs) Handles btnBrowseFolder.Click
        Try
            Using fbd As New FolderBrowserDialog
                fbd.SelectedPath = txtBackupFolder.Text
                If fbd.ShowDialog() = DialogResult.OK Then txtBackupFolder.Text = fbd.SelectedPath
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTakeBackup_Click(sender As Object, e As EventArgs) Handles btnTakeBackup.Click
        Try
            If Trim(txtBackupFolder.Text) = "" Then MsgBox("Select the backup folder", MsgBoxStyle.Exclamation) : Exit Sub
            ' BACKUP TO DISK is written by the SQL Server service, so the path has to be reachable
            ' from the server; creating the folder here covers a server running on this machine.
            If Not Directory.Exists(txtBackupFolder.Text) Then Directory.CreateDirectory(txtBackupFolder.Text)
            ' The name goes down to seconds, so two backups in the same second share a file, and
            ' WITH INIT then overwrites it rather than appending.
            Dim strFile As String = Path.Combine(txtBackupFolder.Text, mCompanyCode & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".bak")
            Me.Cursor = Cursors.WaitCursor
            lblStatus.Text = "Backing up " & mCompanyCode & " ..."
            ' DoEvents lets the status text paint before the backup blocks the window.
            Application.DoEvents()
            Dim cn As New sqlControl(ServerConnection("master"), True)
            cn.AddParam("@File", strFile)
            cn.AddParam("@Name", mCompanyCode & "-Full Database Backup")
            cn.Execute("BACKUP DATABASE " & Bracket(mCompanyCode) & " TO DISK = @File WITH INIT, NAME = @Name")
            Me.Cursor = Cursors.Default
            If cn.Exception = "" Then
                lblStatus.Text = "Backup saved to " & strFile
                writeuserlog(UserActivity.new_Entry, strFile, "", "Backup of " & mCompanyCode & " taken to " & strFile, 0, 0, mCompanyCode, 0, "BACKUP DATABASE")
                MsgBox("Backup completed" & vbCrLf & strFile, MsgBoxStyle.Information, My.Settings.MainProductName)
            Else
                lblStatus.Text = "Backup failed"
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnBrowseFile_Click(sender As Object, e As EventArgs) Handles btnBrowseFile.Click
        Try
            Using ofd As New OpenFileDialog
                ofd.Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
                If Directory.Exists(txtBackupFolder.Text) Then ofd.InitialDirectory = txtBackupFolder.Text
                If ofd.ShowDialog() = DialogResult.OK Then
                    ' The browsed file is only put at the top of the list and selected; it is not
                    ' copied into the folder.
                    lstBackups.Items.Insert(0, ofd.FileName)
                    lstBackups.SelectedIndex = 0
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnDoRestore_Click(sender As Object, e As EventArgs) Handles btnDoRestore.Click
        Try
            If lstBackups.SelectedIndex < 0 Then MsgBox("Select a backup file", MsgBoxStyle.Exclamation) : Exit Sub
            If cmbRestoreCompany.SelectedIndex < 0 Then MsgBox("Select the company to restore into", MsgBoxStyle.Exclamation) : Exit Sub
            ' The selected item's text is the full path of the backup.
            Dim strFile As String = lstBackups.Text
            Dim target As String = cmbRestoreCompany.ItemDataString(cmbRestoreCompany.SelectedIndex)
            ' DefaultButton2 makes No the default, so pressing Enter alone does not start the
            ' restore.
            If MsgBox("All data of " & target & " will be replaced by the backup" & vbCrLf & strFile & vbCrLf & "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, My.Settings.MainProductName) <> MsgBoxResult.Yes Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            lblStatus.Text = "Restoring " & target & " ..."
            Application.DoEvents()
            ' Open connections of this program to the company would keep the restore waiting.
            SqlConnection.ClearAllPools()
            Dim cn As New sqlControl(ServerConnection("master"), True)
            ' A failure to switch to single-user is not shown, and the restore is still attempted.
            ' ROLLBACK IMMEDIATE ends other sessions and rolls back their open work.
            cn.ShowExceptionAutomatically = False
            cn.Execute("ALTER DATABASE " & Bracket(target) & " SET SINGLE_USER WITH ROLLBACK IMMEDIATE")
            cn.ShowExceptionAutomatically = True
            cn.AddParam("@File", strFile)
            cn.Execute("RESTORE DATABASE " & Bracket(target) & " FROM DISK = @File WITH REPLACE")
            ' The error is taken before the MULTI_USER step, which runs whatever the result and
            ' could replace the Exception text.
            Dim strError As String = cn.Exception
            cn.ShowExceptionAutomatically = False
            ' Returns the database to normal access after both success and failure.
            cn.Execute("ALTER DATABASE " & Bracket(target) & " SET MULTI_USER")
            Me.Cursor = Cursors.Default
            If strError = "" Then
                lblStatus.Text = target & " restored from " & strFile
                writeuserlog(UserActivity.UpdateEntry, strFile, "", target & " restored from " & strFile, 0, 0, target, 0, "RESTORE DATABASE")
                ' Restoring over the open company also asks the user to log in again.
                MsgBox(target & " restored." & If(String.Equals(target, mCompanyCode, StringComparison.OrdinalIgnoreCase), vbCrLf & "Please log in again to work with the restored data.", ""), MsgBoxStyle.Information, My.Settings.MainProductName)
            Else
                lblStatus.Text = "Restore failed"
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnDeleteCompany_Click(sender As Object, e As EventArgs) Handles btnDeleteCompany.Click
        Try
            If cmbDeleteCompany.SelectedIndex < 0 Then MsgBox("Select the company to delete", MsgBoxStyle.Exclamation) : Exit Sub
            Dim target As String = cmbDeleteCompany.ItemDataString(cmbDeleteCompany.SelectedIndex)
            If MsgBox("Company " & target & " and all its data will be deleted. This cannot be undone." & vbCrLf & "Do you want to continue?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, My.Settings.MainProductName) <> MsgBoxResult.Yes Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' As with restore, pooled connections of this program would otherwise keep the
            ' database open.
            SqlConnection.ClearAllPools()
            Dim cn As New sqlControl(ServerConnection("master"), True)
            cn.ShowExceptionAutomatically = False
            cn.Execute("ALTER DATABASE " & Bracket(target) & " SET SINGLE_USER WITH ROLLBACK IMMEDIATE")
            cn.ShowExceptionAutomatically = True
            cn.Execute("DROP DATABASE " & Bracket(target))
            ' The company row is removed only after the drop worked, so a failed drop leaves the
            ' company listed.
            If cn.Exception = "" Then
                Dim rs As New sqlControl(ServerConnection("dcsStartup"), True)
                rs.AddParam("@CompanyCode", target)
                rs.Execute("Delete From tblCompany Where CompanyCode=@CompanyCode")
                writeuserlog(UserActivity.Delete_Entry, "", target, "Company " & target & " has been deleted", 0, 0, target, 0, "DeleteCompany")
                lblStatus.Text = "Company " & target & " deleted"
                ' Refilling removes the deleted company from both lists.
                FillCompanies()
            Else
                lblStatus.Text = "Delete failed"
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
