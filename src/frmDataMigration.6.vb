' Drives a step-by-step migration wizard on a tabbed form. The user picks a migration type in a
' grid, connects to a server to list that client's companies, then moves through the Excel or
' connection, import and migrate tabs. The shared field mMigrationType holds the chosen type:
' SetDefaultMigrationCellStyle sets it from the grid, and MoveForward reads it to pick the next
' tab, refusing to advance while it is empty. Each step reports through AddLog, and
' AddMigrateDataColumnsLedger rebuilds the ledger staging table from scratch.
Imports System.IO, System.Data.OleDb
Imports InventoryBiz.DataMigrationIBiz
Imports Newtonsoft.Json.Linq
Imports Prints
Imports System.Data.SqlClient



Imports System.Net.WebRequestMethods


Imports Microsoft.Reporting



Imports System.Web.Script.Serialization
Imports Newtonsoft.Json


Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recreates the staging table so each run starts with an empty MigrateDataLedger holding the
    ''' columns below; any rows from an earlier run are dropped.
    ''' </summary>
    Private Async Function AddMigrateDataColumnsLedger() As Task
        ' Exceptions from the batch are not shown automatically, so a failed drop or create gives
        ' no message, and the log line below is still written.
        cn.ShowExceptionAutomatically = False


        ' The existence check lets the drop run only when the table is present, so a first run
        ' does not fail on a missing table.
        cn.Execute("IF EXISTS 
        (SELECT 
             TABLE_NAME 
         FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'MigrateDataLedger') 
DROP TABLE MigrateDataLedger
CREATE TABLE   [dbo].[MigrateDataLedger](
	[LName] [nvarchar](max) NULL,
	[LAliasName] [nvarchar](max) NULL,
	[GroupName] [varchar](50) NULL,
	[OpBalance] [float] NULL,
	[Address] [varchar](500) NULL,
	[Phone] [varchar](50) NULL,
	[Email] [varchar](100) NULL,
	[MobileNo] [varchar](100) NULL,
	[StateID] [numeric](18, 0) NULL,
	[CurrentBalance] [float] NULL,
	[LedgerNameUnicode] [nvarchar](max) NULL,
	[LedgerAliasNameUnicode] [nvarchar](max) NULL,
	[BankAccountNo] [numeric](18, 0) NULL,
	[BankIFSCCode] [varchar](50) NULL,
	[StateCode] [varchar](50) NULL,
[GSTNo] [nvarchar](max) NULL,
) ON [PRIMARY]
")

        Await AddLog("Fields check in migration table completed", False)

        ' Lets the form repaint and handle pending messages before returning.
        Application.DoEvents()
    End Function

    Private Async Sub btnConnect_Click(sender As System.Object, e As System.EventArgs) Handles btnConnect.Click
        Try

            ' Clears the previously loaded companies before the list is reloaded for the chosen
            ' server and client.
            Await ClearCompany()

            Dim iConStr As String
            iConStr = "Data Source=" & cmbServer.Text & ";Initial Catalog=DCSSTARTUP;User ID=sa;Password=<password>"


            Dim st As New sqlControl(iConStr, True)
            ' Val turns the selected cell's Tag into the application id, giving 0 for a
            ' non-numeric tag, so the query returns no rows instead of failing. Apostrophes in the
            ' client ID are doubled to keep it inside its SQL string literal, and only active
            ' companies are listed.
            st.Open("Select companyid,companycode,companyname From tblCompany where applicationid=" & Val(Me.dgvMigrationType.SelectedCells(0).Tag) & " and active=1 and clientid='" & Me.txtClientID.Text.Replace("'", "''").ToString & "'")
            Do Until st.eof
                ' Each company is added with its name as the display text, along with its id and
                ' code.
                cmbCompany.AddItem(st("companyname"), Val(st("companyid")), st("companycode"))
                st.MoveNext()
            Loop
            ' The connection state sets the status image and label; an exception anywhere above
            ' skips this and goes to the catch block.
            If st.connection.State = ConnectionState.Open Then
                Await AddLog("Connection established. ", False)
                picServerConnect.Image = My.Resources.DB_Connect
                lblServerConnectionStatus.Text = "Connection established"

            Else
                Await AddLog("Server Not Connected. ", True)

                picServerConnect.Image = My.Resources.DB_Disconnect
                lblServerConnectionStatus.Text = "Server Not Connected"


            End If

        Catch ex As Exception
            Call Me.AddLog("Connection could not be established to server. " & ex.Message, True)
            MsgBox("Connection could not be established to server. " & ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Records the migration type selected in the grid and resets the wizard when it changes.
    ''' </summary>
    Private Async Function SetDefaultMigrationCellStyle() As Task
        mMigrationType = ""


        If Me.dgvMigrationType.SelectedCells.Count > 0 Then
            ' Because mMigrationType is cleared just above, this test is true for any non-empty
            ' selection, so each such call returns to the welcome tab, clears the companies and
            ' enables only Next.
            If mMigrationType <> Me.dgvMigrationType.SelectedCells(0).Value Then
                Await AddLog("Changed migration type", False)

                tabMigration.SelectedTab = tpgWelcome
                tpgWelcome.Select()
                Await ClearCompany()
                btnPrevious.Enabled = False
                btnNext.Enabled = True
            End If


            ' With no selected cell the field stays empty, which MoveForward rejects as an invalid
            ' type.
            mMigrationType = Me.dgvMigrationType.SelectedCells(0).Value


        End If
    End Function

    ''' <summary>
    ''' Advances one step based on the current tab: welcome goes to Excel or connection by type,
    ''' both of those go to import data, and import data goes to migrate. Any other tab is left
    ''' unchanged.
    ''' </summary>
    Private Async Function MoveForward() As Task
        If mMigrationType = "" Then
            Await AddLog("Invalid migration type", True)


            MsgBox("Please select a valid migration type.", MsgBoxStyle.Critical)
            Exit Function
        End If

        If tabMigration.SelectedTab Is tpgWelcome Then

            Dim mInString As String = mMigrationType

            Select Case mInString

                Case "ExcelMigration"
                    tabMigration.SelectedTab = tpgExcel
                    tpgExcel.Select()
                    Await AddLog("Chosen Excel Migreation", False)


                ' These types share the connection tab; the Dubai type below takes the same route
                ' in its own case.
                Case "IBIZ STD 5.4", "IBIZ ERP 2.7", "IBIZ PRO", "IBIZ ERP 4.5"


                    tabMigration.SelectedTab = tpgConnection
                    tpgConnection.Select()
                    Await AddLog("Chosen " & mMigrationType & " Migreation", False)


                Case "IBIZ STD 5.4 Dubai"
                    tabMigration.SelectedTab = tpgConnection
                    tpgConnection.Select()
                    Await AddLog("Chosen " & mMigrationType & " Migreation", False)


                Case Else
                    MsgBox("Please select a valid migration type.", MsgBoxStyle.Critical)
                    Await AddLog("Chose Invalid Migreation Type", False)


            End Select

        ElseIf tabMigration.SelectedTab Is tpgExcel Then
            Await AddLog("Started Fetching Data From <" & cmbCompany.Text & ">", False)


            tabMigration.SelectedTab = tpgImportData
            tpgImportData.Select()
            btnImportData.Text = "Refresh Data From <" & cmbCompany.Text & ">"

            ' Next is allowed only when the temporary-migration label reports that data is already
            ' in the temporary table.
            If lblTempMigration.Text.Contains("Data found in temporary table") Then
                btnNext.Enabled = True
            Else
                btnNext.Enabled = False
            End If


            Application.DoEvents()

        ElseIf tabMigration.SelectedTab Is tpgConnection Then
            Await AddLog("Started Fetching Data From <" & cmbCompany.Text & ">", False)


            tabMigration.SelectedTab = tpgImportData
            tpgImportData.Select()
            btnImportToTempTable.Visible = True
            btnImportToTempTable.Enabled = True
            ' On this path Next starts disabled, and the import-to-temp-table button is shown and
            ' enabled instead.
            btnNext.Enabled = False
            Application.DoEvents()


        ElseIf tabMigration.SelectedTab Is tpgImportData Then

            Await AddLog("Entered Importing Process", False)


            tabMigration.SelectedTab = tpgMigrate
            tpgMigrate.Select()

        End If


    End Function

End Class
