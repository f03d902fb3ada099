Namespace My
    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active.
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication

        ''' <summary>
        ''' The start before the main window: splash, SQL login check, settings, server and company
        ''' (frmServerName, which also runs ProcessRegistration for the chosen company), then the
        ''' login (frmlogin: user, SetFeatures, inittblvchtype). Closing either window without a
        ''' choice ends the program. OnCreateMainForm then opens frmMDIParent, and the menus are
        ''' built once it has loaded.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                Dim SplashShownAt As Date = Now
                frmSplash.Show()
                Application.DoEvents()

                frmSplash.lblStatus.Text = "Connecting to " & My.Settings.SQLServerName
                Application.DoEvents()
                ConnectSQl()

                frmSplash.lblStatus.Text = "Reading settings"
                Application.DoEvents()
                GetAllAppSettingsFromFile()
                DCSApp.StrComputerName = My.Computer.Name
                DCSApp.Strlanguage = "English"
                ' The splash stays up for the framework's minimum display time.
                Do While (Now - SplashShownAt).TotalMilliseconds < MinimumSplashScreenDisplayTime
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                Loop
                frmSplash.Close()

                If frmServerName.ShowDialog() <> DialogResult.OK Then
                    e.Cancel = True
                    Exit Sub
                End If
                If GetTableValue("sys.views", "name", " where name='vwstockqty'") = "" Then
                    Dim frm As New frmCommandWindow
                    frm.CreateDatabaseObjects()
                    frm.Dispose()
                End If
                If frmlogin.ShowDialog() <> DialogResult.OK Then
                    e.Cancel = True
                    Exit Sub
                End If
                AddHandler frmMDIParent.Load, AddressOf MainForm_Load
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Settings.MainProductName)
                e.Cancel = True
            End Try
        End Sub

        ''' <summary>
        ''' Runs after frmMDIParent's own Load has shown frmExplorer, whose grid then has its size:
        ''' the explorer builds the menus.
        ''' </summary>
        Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs)
            frmExplorer.InitExplorer()
        End Sub
    End Class
End Namespace
