' Runs a settings form that approves devices and installs, starts, stops and removes Windows
' services and helper programs. Service control goes through external commands (sc.exe, NET,
' taskkill), launched through the shell so that the runas verb can request elevation on NT 6 and
' later. Each launch returns as soon as the command starts, so messages and labels are set without
' waiting for the command's result. The setup routines chain these steps: they save cloud
' settings, launch a helper executable, check whether its process is open, fall back to starting
' the service, and update a status label. The mobile-number helpers scan the device grids before a
' number is added through the paid-device routine.
Imports RALNEZOCustomControls
Imports System.IO
Imports System.Data.OleDb
Imports System.IO.Compression
Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Treats grid columns 2, 3 and 4 as a mutually exclusive group of check boxes. For example,
    ''' ticking column 3 sets the chkclmApprove and chkclmTerminate cells in that row to 0.
    ''' Unticking a box leaves the other two as they are. Any exception, for example when there is
    ''' no current cell, is swallowed.
    ''' </summary>
    Private Sub dgvDevices_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs)
        Try
            ' Commits the pending edit first, so that a check box's Value holds its new state.
            ' Without this, Value keeps the old state until the cell leaves edit mode, and the
            ' tests below would read the previous tick.
            dgvDevices.CommitEdit(DataGridViewDataErrorContexts.Commit)
            If dgvDevices.CurrentCell.ColumnIndex = 2 Then
                If dgvDevices.Item(dgvDevices.CurrentCell.ColumnIndex, dgvDevices.CurrentCell.RowIndex).Value = True Then
                    dgvDevices.Item("chkclmReject", dgvDevices.CurrentCell.RowIndex).Value = 0
                    dgvDevices.Item("chkclmTerminate", dgvDevices.CurrentCell.RowIndex).Value = 0
                End If
            End If
            If dgvDevices.CurrentCell.ColumnIndex = 3 Then
                If dgvDevices.Item(dgvDevices.CurrentCell.ColumnIndex, dgvDevices.CurrentCell.RowIndex).Value = True Then
                    dgvDevices.Item("chkclmApprove", dgvDevices.CurrentCell.RowIndex).Value = 0
                    dgvDevices.Item("chkclmTerminate", dgvDevices.CurrentCell.RowIndex).Value = 0
                End If
            End If
            If dgvDevices.CurrentCell.ColumnIndex = 4 Then
                If dgvDevices.Item(dgvDevices.CurrentCell.ColumnIndex, dgvDevices.CurrentCell.RowIndex).Value = True Then
                    dgvDevices.Item("chkclmApprove", dgvDevices.CurrentCell.RowIndex).Value = 0
                    dgvDevices.Item("chkclmReject", dgvDevices.CurrentCell.RowIndex).Value = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Registers the ReportUpload service and then starts it, showing a message box for a failure
    ''' in either step. The second step runs even when the first one fails.
    ''' </summary>
    Private Sub fnbtnInstallService()
        Try
            ' install ReportBillupload
            Dim p1 As Process
            Dim pi As ProcessStartInfo = New ProcessStartInfo()
            pi.FileName = "sc.exe"
            ' Major version 6 and above is Vista-era Windows and later, where the runas verb
            ' triggers a UAC elevation prompt. Earlier systems launch the command without a verb.
            If Environment.OSVersion.Version.Major >= 6 Then
                pi.Verb = "runas"
            Else
            End If
            ' Chr(34) wraps the service name and the executable path in double quotes, so a
            ' startup path containing spaces stays a single argument. The service is registered
            ' with automatic start.
            pi.Arguments = "create " & Chr(34) & "ReportUpload" & Chr(34) & " binpath=" & Chr(34) & Application.StartupPath & "\ReportUpload.exe" & Chr(34) & " start=auto"
            pi.WindowStyle = ProcessWindowStyle.Normal
            ' The shell must be used, or the runas verb is ignored.
            pi.UseShellExecute = True
            ' Start returns once sc.exe has been launched and does not wait for it to exit. The
            ' NET START below can therefore run before the registration has finished.
            p1 = Process.Start(pi)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Try
            ' start services

            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "NET"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "START " & Chr(34) & "ReportUpload" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            ' The label is set when NET is launched; its exit code is not checked.
            lblReportingMessage.Visible = True
            lblReportingMessage.Text = "Service is running successfully."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Same registration as fnbtnInstallService, but it reports with a message box and does not
    ''' start the service.
    ''' </summary>
    Private Sub btnInstallService_Click(sender As Object, e As EventArgs)
        Try
            ' install ReportBillupload
            Dim p1 As Process
            Dim pi As ProcessStartInfo = New ProcessStartInfo()
            pi.FileName = "sc.exe"
            If Environment.OSVersion.Version.Major >= 6 Then
                pi.Verb = "runas"
            Else
            End If
            pi.Arguments = "create " & Chr(34) & "ReportUpload" & Chr(34) & " binpath=" & Chr(34) & Application.StartupPath & "\ReportUpload.exe" & Chr(34) & " start=auto"
            pi.WindowStyle = ProcessWindowStyle.Normal
            pi.UseShellExecute = True
            p1 = Process.Start(pi)
            ' Shown as soon as sc.exe has been launched, whatever it later returns.
            MsgBox("Service installed.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Starts the already registered ReportUpload service through NET START with elevation.
    ''' </summary>
    Private Sub btnStartService_Click(sender As Object, e As EventArgs)
        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "NET"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "START " & Chr(34) & "ReportUpload" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service started.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Stops the service by force-killing its process image, then deletes the service registration.
    ''' The two commands run one after the other without waiting, and each is followed by a
    ''' confirmation message.
    ''' </summary>
    Private Sub btnUninstallService_Click(sender As Object, e As EventArgs) Handles btnUninstallService.Click
        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "taskkill"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ' /F forces termination and /IM matches by image name, so every running instance of
            ' that executable is killed.
            ps.Arguments = "/F /IM ReportUpload.exe"
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service stopped.", MsgBoxStyle.Information)
            ' Remoev Services
            ps = New ProcessStartInfo()
            ps.FileName = "sc.exe"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ' sc delete only marks the service for deletion; it disappears once no handle to it
            ' remains open.
            ps.Arguments = "delete " & Chr(34) & "ReportUpload" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service removed.", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub ChkManTypeSettings_CheckedChanged(sender As Object, e As EventArgs) Handles ChkManTypeSettings.CheckedChanged

    End Sub
    Private Sub LabelRALNEZO7_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub BtnPaid_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Launches the given file with a hidden window and does not wait for it. Launch failures are
    ''' shown in a message box rather than passed to the caller, so the Try blocks around its
    ''' callers see no exception from the start itself.
    ''' </summary>
    Public Sub RunCmdInBackground(ByVal cmdFilePath As String)
        Try
            Dim startInfo As New ProcessStartInfo With {
                .FileName = cmdFilePath,
                .WindowStyle = ProcessWindowStyle.Hidden,
                .CreateNoWindow = True
            }

            Dim cmdProcess As New Process
            cmdProcess.StartInfo = startInfo
            cmdProcess.Start()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' The argument is passed to GetProcessesByName, which matches process names without a path or
    ''' ".exe" extension. For "ReportUpload", every running ReportUpload.exe is killed. A name with
    ''' no match yields an empty array and does nothing.
    ''' </summary>
    Public Sub StopCmdInBackground(cmdFilePath As String)
        Dim ProcessName() As Process = Process.GetProcessesByName(cmdFilePath)
        For Each proc As Process In ProcessName
            ' Skips processes that exited after the list was taken; Kill on an exited process
            ' would throw.
            If Not proc.HasExited Then
                ' Close the process
                proc.Kill()
                proc.Dispose()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the local and global cloud settings for the current company code, but only when the
    ''' cloud toggle is on. The returned values are not used.
    ''' </summary>
    Private Sub btnSaveBillAppSettings_Click(sender As Object, e As EventArgs)
        If tgsCloudSettingsApp.Checked = True Then
            Dim str = SaveCloudSettingsLocal("DBNAME", RALNEZOApp.CompanyCode, False)
            Dim str1 = SaveCloudSettingsGlobal("DBNAME", RALNEZOApp.CompanyCode, False)
            MsgBox("Sale App Settings Created.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same kill-then-delete sequence as btnUninstallService_Click, aimed at the local billing
    ''' app's process and service.
    ''' </summary>
    Private Sub btnUninstallBillappService_Click(sender As Object, e As EventArgs)
        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "taskkill"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ' The process image is SolbedexMobileApp.exe, but the service removed below is named
            ' LocalMobileBillingApp.
            ps.Arguments = "/F /IM SolbedexMobileApp.exe"
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service stopped.", MsgBoxStyle.Information)
            ' Remoev Services
            ps = New ProcessStartInfo()
            ps.FileName = "sc.exe"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "delete " & Chr(34) & "LocalMobileBillingApp" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service removed.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Starts the ReportUpload service through NET START and sets the reporting label. It runs
    ''' synchronously on the calling thread.
    ''' </summary>
    Private Sub fnfnRptappIntialAsync()

        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "NET"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "START " & Chr(34) & "ReportUpload" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            lblReportingMessage.Visible = True
            lblReportingMessage.Text = "Service is running successfully."
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the cloud settings, launches the local billing executable, and checks whether its
    ''' process is open. If it is not, it starts the service through the button handler and launches
    ''' the executable again. It then issues NET START for the service and rechecks the process to
    ''' refresh the label.
    ''' </summary>
    Private Sub fillLocalMobileApp()
        Dim str = SaveCloudSettingsLocal("DBNAME", RALNEZOApp.CompanyCode, False)
        Dim str1 = SaveCloudSettingsGlobal("DBNAME", RALNEZOApp.CompanyCode, False)

        Dim selectedText As String = "SolbedexMobileApp.exe"

        Try
            ' RunCmdInBackground shows its own errors, so this Catch only covers failures in
            ' building the path.
            RunCmdInBackground(Application.StartupPath & "\SalesAppLocal\" & selectedText)
        Catch ex As Exception

        End Try
        Dim executablePath1 As String = "SolbedexMobileApp.exe"
        Dim executableFolderPath1 As String = Application.StartupPath & "\SalesAppLocal"
        Dim foldername As String = ""
        foldername = If(executableFolderPath1, "").Trim()
        Dim fullFilePath1 As String = Path.Combine(foldername, executablePath1)

        ' A process that is still starting may not be open yet at this check, so the Else branch
        ' can relaunch an executable that is already starting.
        If IsProcessOpen(executablePath1) Then
            lblLocalAppMessage.Visible = True
            lblLocalAppMessage.Text = "Billing App (Local) Service  running ."
        Else

            Try
                ' PerformClick runs the start handler synchronously, including its "Service
                ' started." message box, before the executable is relaunched.
                btnBillAppStartService.PerformClick()
                RunCmdInBackground(Application.StartupPath & "\SalesAppLocal\" & selectedText)
            Catch ex As Exception

            End Try
            lblLocalAppMessage.Visible = True
            lblLocalAppMessage.Text = "Billing App (Local) Service Is running successfully."
        End If
        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "NET"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "START " & Chr(34) & "LocalMobileBillingApp" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' A second check after NET START, so the label can be updated to the success wording once
        ' the process is open.
        If IsProcessOpen(executablePath1) Then
            lblLocalAppMessage.Visible = True
            lblLocalAppMessage.Text = "Billing App (Local) Service  running successfully."
        End If
    End Sub
    ''' <summary>
    ''' Follows the same sequence as fillLocalMobileApp for the report upload program. It saves
    ''' settings, launches the executable, checks the process, falls back and relaunches, issues NET
    ''' START, and rechecks.
    ''' </summary>
    Private Sub filReportAppNew()

        Dim str = SaveCloudSettingsLocal("DBNAME", RALNEZOApp.CompanyCode, False)
        Dim str1 = SaveCloudSettingsGlobal("DBNAME", RALNEZOApp.CompanyCode, False)

        Dim selectedText As String = "ReportUpload.exe"

        Try
            RunCmdInBackground(Application.StartupPath & "\ReportUpload\" & selectedText)
        Catch ex As Exception

        End Try
        Dim executablePath1 As String = "ReportUpload.exe"
        Dim executableFolderPath1 As String = Application.StartupPath & "\SalesAppLocal"
        Dim foldername As String = ""
        foldername = If(executableFolderPath1, "").Trim()
        Dim fullFilePath1 As String = Path.Combine(foldername, executablePath1)

        ' Only this branch writes to lblReportingMessage; the later branches update
        ' lblLocalAppMessage.
        If IsProcessOpen(executablePath1) Then
            lblReportingMessage.Visible = True
            lblReportingMessage.Text = "Report App Service  running successfully."
        Else

            Try
                btnBillAppStartService.PerformClick()
                RunCmdInBackground(Application.StartupPath & "\ReportUpload\" & selectedText)
            Catch ex As Exception

            End Try
            lblLocalAppMessage.Visible = True
            lblLocalAppMessage.Text = "Report App Service running successfully."

        End If
        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "NET"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "START " & Chr(34) & "ReportUpload" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        If IsProcessOpen(executablePath1) Then
            lblLocalAppMessage.Visible = True
            lblLocalAppMessage.Text = "Report App Service  running successfully."
        End If
    End Sub
    ''' <summary>
    ''' Starts the local billing service through the start button, then launches its executable
    ''' directly. Any failure is swallowed without a message.
    ''' </summary>
    Private Sub btnBillAppInstallService_Click(sender As Object, e As EventArgs)
        Try
            btnBillAppStartService.PerformClick()

            Process.Start(Application.StartupPath & "\SalesAppLocal\SolbedexMobileApp.exe")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Starts the LocalMobileBillingApp service with elevation and confirms with a message box.
    ''' Because other routines call it through PerformClick, the message box also appears during
    ''' their setup flows.
    ''' </summary>
    Private Sub btnBillAppStartService_Click(sender As Object, e As EventArgs)
        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "NET"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "START " & Chr(34) & "LocalMobileBillingApp" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service started.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Creates the destination if needed, then copies files and recurses into subfolders, building
    ''' each target as destPath plus the entry's own name.
    ''' </summary>
    Private Shared Sub CopyDirectory(sourcePath As String, destPath As String)
        If Directory.Exists(destPath) = False Then
            Directory.CreateDirectory(destPath)
        End If
        For Each sourceFile As String In Directory.GetFiles(Path.GetDirectoryName(sourcePath))
            Dim dest As String = Path.Combine(destPath, Path.GetFileName(sourceFile))
            ' File.Copy without an overwrite flag throws IOException when the target file already
            ' exists, which stops the remaining copy.
            File.Copy(sourceFile, dest)
        Next
        For Each folder As String In Directory.GetDirectories(Path.GetDirectoryName(sourcePath))
            Dim dest As String = Path.Combine(destPath, Path.GetFileName(folder))
            CopyDirectory(folder, dest)
        Next
    End Sub
    ''' <summary>
    ''' Resolves the local host name through DNS and returns the first entry of its address list as
    ''' text. That entry can be IPv4 or IPv6, depending on the order the resolver returns. An empty
    ''' list throws.
    ''' </summary>
    Private Function GetIPAddress(ByVal ipadrs As String) As String
        Dim strHostName As String
        Dim strIPAddress As String
        strHostName = System.Net.Dns.GetHostName()
        strIPAddress = System.Net.Dns.GetHostByName(strHostName).AddressList(0).ToString
        ipadrs = strIPAddress
        Return ipadrs
    End Function

    ''' <summary>
    ''' Kill-then-delete sequence for the global billing app's process and service, with a message
    ''' after each launched command.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Try
            Dim p As Process
            Dim ps As ProcessStartInfo = New ProcessStartInfo()
            ps.FileName = "taskkill"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ' The process image is GlobalSolbedexMobileApp.exe, but the service removed below is
            ' named GlobalBillingMobileApp.
            ps.Arguments = "/F /IM GlobalSolbedexMobileApp.exe"
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service stopped.", MsgBoxStyle.Information)
            ' Remoev Services
            ps = New ProcessStartInfo()
            ps.FileName = "sc.exe"
            If Environment.OSVersion.Version.Major >= 6 Then
                ps.Verb = "runas"
            Else
            End If
            ps.Arguments = "delete " & Chr(34) & "GlobalBillingMobileApp" & Chr(34)
            ps.WindowStyle = ProcessWindowStyle.Normal
            ps.UseShellExecute = True
            p = Process.Start(ps)
            MsgBox("Service removed.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub tgbGlobal_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Runs the IIS setup program if it exists beside the application. A missing file is skipped
    ''' silently; the error box only appears when Process.Start itself throws.
    ''' </summary>
    Private Sub BtnEnableIIS_Click(sender As Object, e As EventArgs)
        Dim res As MsgBoxResult
        Try
            If IO.File.Exists(Application.StartupPath + "\IISSetting.exe") Then
                Process.Start(Application.StartupPath + "\IISSetting.exe")
            End If
        Catch ex As Exception
            MsgBox("File not found!", vbOKOnly + vbCritical, "Error")
        End Try
        ' The restart prompt appears whether or not the setup program ran. shutdown -r -f -t 0
        ' reboots at once and forces running applications to close without saving.
        res = MsgBox("Do you want to restart System", vbYesNo)
        If res = vbYes Then
            System.Diagnostics.Process.Start("shutdown", "-r -f -t 0")
        End If
    End Sub

    ''' <summary>
    ''' Copies the two billing web app folders into the IIS web root, then runs the IIS automation
    ''' program if present. Copy failures, such as missing source folders or no write access to the
    ''' web root, are swallowed.
    ''' </summary>
    Private Sub BtnIISSettings_Click(sender As Object, e As EventArgs)
        Try
            Dim startInfo As System.Diagnostics.ProcessStartInfo
            startInfo = New System.Diagnostics.ProcessStartInfo

            Try
                ' The True argument overwrites files that already exist in the destination, so
                ' redeploying replaces the previous copy.
                My.Computer.FileSystem.CopyDirectory(Application.StartupPath & "\GlobalBillingApp", "C:\inetpub\wwwroot\GlobalBillingApp", True) ' overwrite dest file
                My.Computer.FileSystem.CopyDirectory(Application.StartupPath & "\LocalBillingApp", "C:\inetpub\wwwroot\LocalBillingApp", True) ' overwrite dest file
            Catch ex As Exception

            End Try
            Try
                If IO.File.Exists(Application.StartupPath + "\IISAutomation.exe") Then
                    Process.Start(Application.StartupPath + "\IISAutomation.exe")
                End If
            Catch ex As Exception
                MsgBox("File not found!", vbOKOnly + vbCritical, "Error")
            End Try

            Try
                ' Shown whenever this point is reached, even if the copies failed or the
                ' automation program was absent.
                MsgBox("Service installed.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TableLayoutPanelRALNEZO5_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub LabelRALNEZO31_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TableLayoutPanelRALNEZO8_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    Private Sub TableLayoutPanelRALNEZO7_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub tbGlobBilApp_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub tbBillingApp_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FlowLayoutPanel3_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub TableLayoutPanelRALNEZO9_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs)

    End Sub

    Private Sub TableLayoutPanelRALNEZO9_Paint_1(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Validates a mobile number and adds it as a local paid device. The number must be non-empty,
    ''' absent from dgvDevicesApp, and every listed device must be paid. The country code from
    ''' txtLanCCode is then prefixed, so "44" and "12345" become "4412345" before the add.
    ''' </summary>
    Private Sub BtnAddLocal_Click(sender As Object, e As EventArgs)
        OtpType = ""
        If txtphnoLocal.Text = "" Then
            MsgBox("Please provide a valid mobile number....")
        Else

            ' The duplicate check compares the text box value before the country code is prefixed.
            If checkMobileexist(txtphnoLocal.Text) = True Then
                MsgBox("Mobile Number Already connected...")
            Else
                ' A True result means at least one listed device is not marked Paid, which blocks
                ' the new number.
                If checkMobilepaidlocal(txtphnoLocal.Text) = True Then
                    MsgBox("Please make payment and try again....")
                Else


                    Dim operationwithLan As String = txtLanCCode.Text + txtphnoLocal.Text
                    txtphnoLocal.Text = operationwithLan

                    ' Receives the prefixed number through the text box value, which is then
                    ' cleared for the next entry.
                    fillDgvPaidAsync("Local", txtphnoLocal.Text)

                    txtphnoLocal.Text = ""
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Appends a blank row whose cells are built from the grid's column templates, with each Value
    ''' and Tag set to an empty string. On Error Resume Next means a failing step is skipped rather
    ''' than raised.
    ''' </summary>
    Private Sub AddRow(ByVal dgv As DataGridView)

        ' add row
        On Error Resume Next
        Dim lRow As DataGridViewRow

        lRow = New DataGridViewRow

        lRow.CreateCells(dgv)

        Dim i As Integer

        For i = 0 To lRow.Cells.Count - 1

            lRow.Cells(i).Value = ""
            lRow.Cells(i).Tag = ""

        Next

        dgv.Rows.Add(lRow)

    End Sub
    ''' <summary>
    ''' Linear scan of dgvDevicesApp's clmDeviceID column for an exact string match, returning True
    ''' at the first hit. An empty grid gives False.
    ''' </summary>
    Private Function checkMobileexist(StrMobile As String) As Boolean
        On Error Resume Next
        Dim x As Integer
        checkMobileexist = False
        For x = 0 To dgvDevicesApp.Rows.Count - 1
            If dgvDevicesApp.Item("clmDeviceID", x).Value = StrMobile Then
                checkMobileexist = True
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    ''' Same scan as checkMobileexist, run against dgvDevices instead of dgvDevicesApp.
    ''' </summary>
    Private Function checkMobileexistRptApp(StrMobile As String) As Boolean
        On Error Resume Next
        Dim x As Integer
        checkMobileexistRptApp = False
        For x = 0 To dgvDevices.Rows.Count - 1
            If dgvDevices.Item("clmDeviceID", x).Value = StrMobile Then
                checkMobileexistRptApp = True
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    ''' Returns True at the first row whose clmPaidStatus is not exactly "Paid". For example, rows
    ''' "Paid" and "Pending" stop at the second row. An empty grid returns False, which lets
    ''' BtnAddLocal_Click proceed.
    ''' </summary>
    Private Function checkMobilepaidlocal(StrMobile As String) As Boolean
        On Error Resume Next
        Dim x As Integer
        checkMobilepaidlocal = False
        For x = 0 To dgvDevicesApp.Rows.Count - 1

            If dgvDevicesApp.Item("clmPaidStatus", x).Value <> "Paid" Then
                checkMobilepaidlocal = True
                Exit Function
            End If
        Next

    End Function


End Class
