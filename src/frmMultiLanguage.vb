''' <summary>
''' Lets a user pick a target language and a table of control texts, machine-translate the English
''' captions and state texts shown in a grid, and write the translations back to that table. Load
''' fills the language combo from the translator's language list and fills lstTables; clicking a
''' table calls LoadForm, which binds the grid and unlocks only columns 8 to 12. The translate
''' buttons copy results into those cells by column index, and btnSave_Click writes one UPDATE per
''' row to the table held in mTableName, so a table must be loaded before saving. Other handlers set
''' the shared DCSApp.Strlanguage, prepare per-language .mdb files and have mylanguage build tables
''' for a fixed set of forms, or translate item names and codes in tblItemmaster.
''' </summary>
Public Class frmMultiLanguage
    Private ArabicInput As InputLanguage
    Private EnglishInput As InputLanguage
    Private Malayalaminput As InputLanguage
    Dim mcONNECTIONsTRING As String
    ''' <summary>
    ''' Set by LoadForm and read by btnSave_Click as the UPDATE target. It stays empty until a table
    ''' has been loaded.
    ''' </summary>
    Dim mTableName As String


    Private Sub frmMultiLanguage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any step that raises an error is skipped and Load carries on. For example, the table
        ' list is still filled even if filling the language combo fails.
        On Error Resume Next
        Dim objStyle As New WindowStyles
        objStyle.changewindowColor(Me)
        ' With no blank new-row placeholder, dgv.Rows.Count equals the number of data rows, so the
        ' loops below that read every row see only real records.
        dgv.AllowUserToAddRows = False
        Dim availablelanguages = InventoryBiz.DCS.GoogleTranslator.Translator.Languages.ToArray()

        cmbLanguage.Items.AddRange(availablelanguages)
        ' Preselects the language currently held in the application-wide DCSApp.Strlanguage.
        cmbLanguage.SelectedItem = DCSApp.Strlanguage
        Dim obj As New AccessControl
        ' Fills lstTables with table names. lstTables_Click later passes the selected name to
        ' LoadForm.
        obj.GetTableList(lstTables)

    End Sub

    ''' <summary>
    ''' The column order of the SELECT fixes the grid indexes used throughout the form: 0 ID, 2
    ''' ControlCaption, 4 ControlEnabledText, 5 ControlDisabledText, 8 LCaption, 9 LinlineText, 10
    ''' LTooltiptext, 11 LEnabledText and 12 LdisabledText. Reordering the columns would make the
    ''' translate and save handlers read and write the wrong fields.
    ''' </summary>
    Public Sub LoadForm(ByVal TableName As String)
        Try
            ' Stored before the query runs, so mTableName holds the new name even if Open throws.
            mTableName = TableName
            Dim objCommand As New AccessControl

            ' Rows are sorted by English caption. The table name is inserted into the SQL text
            ' unchanged, so it must be a valid table identifier.
            objCommand.Open("Select ID,ControlName,ControlCaption,ControlToolTip,ControlEnabledText,ControlDisabledText,ControlInlineText,Maxlength,LCaption,LinlineText,LTooltiptext,LEnabledText,LdisabledText From " + TableName + " Order by ControlCaption")
            dgv.DataSource = objCommand.sqlDT
            ' With EditOnF2, editing begins when F2 is pressed on the focused cell.
            dgv.EditMode = DataGridViewEditMode.EditOnF2
            ' Only column 2 (the English caption, shown for reference) and columns 8 to 12 remain
            ' visible.
            dgv.Columns(0).Visible = False
            dgv.Columns(1).Visible = False
            dgv.Columns(3).Visible = False
            dgv.Columns(4).Visible = False
            dgv.Columns(5).Visible = False
            dgv.Columns(6).Visible = False
            dgv.Columns(7).Visible = False
            dgv.ReadOnly = False
            Dim dr As DataGridViewRow
            ' The grid itself is editable, so these per-cell flags decide what can change: source
            ' columns 0 to 7 are locked and the localized columns 8 to 12 are open for editing.
            For x As Integer = 0 To dgv.Rows.Count - 1 Step 1
                dr = dgv.Rows.Item(x)
                dr.Cells(0).ReadOnly = True
                dr.Cells(1).ReadOnly = True
                dr.Cells(2).ReadOnly = True
                dr.Cells(3).ReadOnly = True
                dr.Cells(4).ReadOnly = True
                dr.Cells(5).ReadOnly = True
                dr.Cells(6).ReadOnly = True
                dr.Cells(7).ReadOnly = True
                dr.Cells(8).ReadOnly = False
                dr.Cells(9).ReadOnly = False
                dr.Cells(10).ReadOnly = False
                dr.Cells(11).ReadOnly = False
                dr.Cells(12).ReadOnly = False

            Next x


        Catch ex As Exception
            ' When loading fails, the grid keeps whatever binding it had before.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If dgv.SelectedRows.Count < 0 Then Exit Sub

    End Sub

    Private Sub dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        Dim obj As New AccessControl

    End Sub

    Private Sub lstTables_Click(sender As Object, e As EventArgs) Handles lstTables.Click
        ' lstTables.Text is the selected item's text, which is used directly as the table name.
        LoadForm(lstTables.Text.ToString)
    End Sub

    ''' <summary>
    ''' Works on the table already loaded. For each row it translates English column 2 into column
    ''' 8, column 4 into column 11 and column 5 into column 12, into the language chosen in
    ''' cmbLanguage.
    ''' </summary>
    Private Sub btnTranslate_Click(sender As Object, e As EventArgs) Handles btnTranslate.Click



        Dim translator As New DCS.GoogleTranslator.Translator
        Dim x As Integer
        Dim ExceptionErrorMessage = String.Empty
        Dim result As String = Nothing

        ' Returns before the Try block, so the status label is left unchanged when no language is
        ' selected.
        If cmbLanguage.Text = "" Then Return

        Try
            For x = 0 To dgv.Rows.Count - 1

                ' The Finally block puts the default cursor back, whatever way the loop ends.
                Me.Cursor = Cursors.WaitCursor
                _lblStatus.Text = "Translating... " & dgv.Item(2, x).Value
                ' The loop runs on the UI thread, so Update forces the label to repaint between
                ' the blocking translation calls.
                _lblStatus.Update()

                Dim Translation = translator.translate(dgv.Item(2, x).Value, "English", cmbLanguage.Text, False)

                ' translator.Error is checked after each call. Choosing Abort returns from the
                ' handler, and Finally still runs. Retry or Ignore both move on to the next field
                ' and leave the cell unchanged.
                If translator.Error Is Nothing Then
                    dgv.Item(8, x).Value = Translation
                Else
                    If MessageBox.Show(translator.Error.Message, Me.Text, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Abort Then
                        Return
                    End If
                End If

                ' A blank or whitespace-only source skips the call. If no error is set, column 11
                ' then receives an empty string, which clears any earlier value.
                Dim Translationtooltip = ""
                If Trim(dgv.Item(4, x).Value) <> "" Then
                    Translationtooltip = translator.translate(dgv.Item(4, x).Value, "English", cmbLanguage.Text, False)
                End If
                If translator.Error Is Nothing Then
                    dgv.Item(11, x).Value = Translationtooltip
                Else
                    If MessageBox.Show(translator.Error.Message, Me.Text, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Abort Then
                        Return
                    End If
                End If
                ' Reset so that column 12 never receives the column 11 result when column 5 is
                ' blank.
                Translationtooltip = ""
                If Trim(dgv.Item(5, x).Value) <> "" Then
                    Translationtooltip = translator.translate(dgv.Item(5, x).Value, "English", cmbLanguage.Text, False)
                End If
                If translator.Error Is Nothing Then
                    dgv.Item(12, x).Value = Translationtooltip
                Else
                    If MessageBox.Show(translator.Error.Message, Me.Text, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Abort Then
                        Return
                    End If
                End If

            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Reports the translator's TranslationTime, rounded by CInt. For example, 1234.6 ms is
            ' shown as 1235. This also runs after an Abort return.
            _lblStatus.Text = String.Format("Translated in {0} mSec", CInt(translator.TranslationTime.TotalMilliseconds))

            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Also stores the selected language globally. Each value has its single quotes doubled before
    ''' being embedded, so O'Neil becomes O''Neil. The ID goes through Val, so a non-numeric ID
    ''' becomes 0.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            DCSApp.Strlanguage = cmbLanguage.SelectedItem
            Dim objCMD As New AccessControl
            Dim x As Integer
            ' Each row is sent as its own statement. An exception ends the loop, and rows already
            ' sent stay updated.
            For x = 0 To dgv.Rows.Count - 1
                objCMD.Execute("Update " + mTableName + " Set LCaption='" & Replace(Convert.ToString(dgv.Item(8, x).Value), "'", "''") & "', LinlineText='" & Replace(Convert.ToString(dgv.Item(9, x).Value), "'", "''") & "', LTooltiptext='" & Replace(Convert.ToString(dgv.Item(10, x).Value), "'", "''") & "', LEnabledText='" & Replace(Convert.ToString(dgv.Item(11, x).Value), "'", "''") & "', LdisabledText='" & Replace(Convert.ToString(dgv.Item(12, x).Value), "'", "''") & "' Where ID=" & Val(dgv.Item(0, x).Value) & " ")
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Handles both Click and SelectedIndexChanged. The ActiveControl check ignores selection
    ''' changes made in code, such as the assignment in Load, unless the combo has focus.
    ''' </summary>
    Private Sub cmbLanguage_Click(sender As Object, e As EventArgs) Handles cmbLanguage.Click, cmbLanguage.SelectedIndexChanged
        If Not Me.ActiveControl.Name = cmbLanguage.Name Then Exit Sub
        DCSApp.Strlanguage = cmbLanguage.Text
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Button1.Enabled = False
            ' Sets the global language before the table list is rebuilt.
            DCSApp.Strlanguage = cmbLanguage.Text
            Me.Cursor = Cursors.WaitCursor
            Dim obj As New AccessControl
            obj.GetTableList(lstTables)
            Me.Cursor = Cursors.Default
            Button1.Enabled = True
            MsgBox("done")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Walks every table in lstTables. For each one it loads the table, translates the same three
    ''' column pairs as btnTranslate using translate1, then saves through btnSave_Click. Errors are
    ''' shown with OK only, so they never stop the run. A sentinel result from translate1 ends
    ''' everything.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles bttranslateall.Click

        Dim translator As New DCS.GoogleTranslator.Translator
        Dim x, y As Integer
        Dim result As String = String.Empty
        Dim result1 As String = Nothing

        If cmbLanguage.Text = "" Then Return

        Try
            For y = 0 To lstTables.Items.Count - 1
                ' Selecting item y changes lstTables.Text, so the lstTables_Click call that
                ' follows loads that table through LoadForm and sets mTableName for the save.
                lstTables.SetSelected(y, True)
                lstTables_Click(sender, e)
                For x = 0 To dgv.Rows.Count - 1

                    Me.Cursor = Cursors.WaitCursor
                    _lblStatus.Text = "Translating... " & dgv.Item(2, x).Value
                    _lblStatus.Update()
                    ' Waits one second per row before its calls. For example, 3 tables of 20 rows
                    ' spend at least 60 seconds sleeping.
                    System.Threading.Thread.Sleep(1000)
                    result = ""
                    ' A null or empty caption leaves result empty, so column 8 is cleared when no
                    ' error is set.
                    If Not dgv.Item(2, x).Value Is Nothing Then
                        If Not dgv.Item(2, x).Value.ToString = "" Then
                            result = translator.translate1(dgv.Item(2, x).Value, "English", cmbLanguage.Text, False)
                            ' The sentinel string makes Exit Sub skip the save for the current
                            ' table. Tables saved earlier keep their translations, and Finally
                            ' still resets the cursor and status.
                            If result = "***EMERGENCY STOP REQUESTED BY USER***" Then
                                MsgBox("User aborted all translations. Stopping all transalation process and exiting.")
                                Exit Sub
                            End If
                            If result = "***EMERGENCY STOP REQUESTED BY USER***" Then
                                MsgBox("Poor or no internet. Please try after some time.")
                                Exit Sub
                            End If
                        End If
                    End If

                    If translator.Error Is Nothing Then
                        dgv.Item(8, x).Value = result
                    Else
                        MessageBox.Show(translator.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                    result = ""
                    ' Only non-blank enabled text is sent for translation. Otherwise column 11
                    ' gets the empty result.
                    If Not Trim(dgv.Item(4, x).Value) Is Nothing Then

                        If Trim(dgv.Item(4, x).Value) <> "" Then
                            result = translator.translate1(dgv.Item(4, x).Value, "English", cmbLanguage.Text, False)
                        End If
                        If result = "***EMERGENCY STOP REQUESTED BY USER***" Then
                            MsgBox("User aborted all translations. Stopping all transalation process and exiting.")
                            Exit Sub
                        End If
                        If result = "***EMERGENCY STOP REQUESTED BY USER***" Then
                            MsgBox("Poor or no internet. Please try after some time.")
                            Exit Sub
                        End If
                    End If

                    If translator.Error Is Nothing Then
                        dgv.Item(11, x).Value = result
                    Else
                        MessageBox.Show(translator.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If


                    result = ""
                    ' Same handling for the disabled text, which feeds column 12.
                    If Not Trim(dgv.Item(5, x).Value) Is Nothing Then
                        If Trim(dgv.Item(5, x).Value) <> "" Then
                            result = translator.translate1(dgv.Item(5, x).Value, "English", cmbLanguage.Text, False)
                        End If

                        If result = "***EMERGENCY STOP REQUESTED BY USER***" Then
                            MsgBox("User aborted all translations. Stopping all transalation process and exiting.")
                            Exit Sub
                        End If

                        If result = "***EMERGENCY STOP REQUESTED BY USER***" Then
                            MsgBox("Poor or no internet. Please try after some time.")
                            Exit Sub
                        End If

                    End If

                    If translator.Error Is Nothing Then
                        dgv.Item(12, x).Value = result
                    Else
                        MessageBox.Show(translator.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                Next
                ' Saves after each table, while mTableName still names the table just translated.
                btnSave_Click(sender, e)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            _lblStatus.Text = String.Format("Translated in {0} mSec", CInt(translator.TranslationTime.TotalMilliseconds))

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Refuses English as the target. It makes sure the target language's .mdb and english.mdb both
    ''' exist, then has mylanguage.CreateLanguageFile process each listed form.
    ''' </summary>
    Private Sub btnCReateTables_Click(sender As Object, e As EventArgs) Handles btnCReateTables.Click

        Try
            If cmbLanguage.Text = "English" Then
                MsgBox("Language selected is english. Conversion aborted", MsgBoxStyle.Information)
                Exit Sub
            End If
            DCSApp.Strlanguage = cmbLanguage.Text
            btnCReateTables.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            DCSApp.Strlanguage = cmbLanguage.Text
            ' The file name comes from the language name. For example, Arabic gives
            ' StartupPath\Resources\Language\Arabic.mdb, copied from model.mdb when it is missing.
            If My.Computer.FileSystem.FileExists(Application.StartupPath + "\Resources\Language\" + DCSApp.Strlanguage + ".mdb") = False Then
                ' CreateDirectory does nothing if the folder already exists. CopyFile throws if
                ' model.mdb is absent, and the Catch block then reports the error.
                My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\Resources\Language")
                My.Computer.FileSystem.CopyFile(
                        Application.StartupPath + "\Resources\Language\model.mdb",
                        Application.StartupPath + "\Resources\Language\" + DCSApp.Strlanguage + ".mdb", True)

            End If

            If My.Computer.FileSystem.FileExists(Application.StartupPath + "\Resources\Language\english.mdb") = False Then
                My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\Resources\Language")
                My.Computer.FileSystem.CopyFile(
                        Application.StartupPath + "\Resources\Language\model.mdb",
                        Application.StartupPath + "\Resources\Language\english.mdb", True)

            End If
            ' Builds a Jet OLE DB 4.0 connection string for the per-language .mdb ensured above.
            mcONNECTIONsTRING = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + System.Windows.Forms.Application.StartupPath + "\Resources\Language\" + DCSApp.Strlanguage + ".mdb;Persist Security Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ' Each call receives a form's default instance.
            Dim myl As New mylanguage
            myl.CreateLanguageFile(frmDashBoard)
            myl.CreateLanguageFile(frmgiftVoucherView)
            myl.CreateLanguageFile(frmVouchertype)
            myl.CreateLanguageFile(frmBatchShifting)
            myl.CreateLanguageFile(frmBackupManager)
            myl.CreateLanguageFile(frmMessagingMaster)
            myl.CreateLanguageFile(frmOffers)
            myl.CreateLanguageFile(frmtransaction)
            myl.CreateLanguageFile(frmInwardtransaction)
            myl.CreateLanguageFile(frmRepacking)
            myl.CreateLanguageFile(frmOnlineSales)
            myl.CreateLanguageFile(frmTouchEntry)
            myl.CreateLanguageFile(frmStates)
            myl.CreateLanguageFile(frmCategory)
            myl.CreateLanguageFile(frmDepartment)
            myl.CreateLanguageFile(frmChangePassword)
            myl.CreateLanguageFile(frmCounterMaster)
            myl.CreateLanguageFile(frmCashCounter)
            myl.CreateLanguageFile(frmAgent)
            myl.CreateLanguageFile(frmArea)
            myl.CreateLanguageFile(frmcashDesk)
            myl.CreateLanguageFile(frmtransaction)
            myl.CreateLanguageFile(frmCommandWindow)
            myl.CreateLanguageFile(frmCompanySettings)
            myl.CreateLanguageFile(frmCostCentre)
            myl.CreateLanguageFile(frmCurrency)
            myl.CreateLanguageFile(FrmCurrencyExchage)
            myl.CreateLanguageFile(frmEditWindow)
            myl.CreateLanguageFile(frmEmployee)
            myl.CreateLanguageFile(frmEmployeeCategory)

            myl.CreateLanguageFile(frmExplorer)
            myl.CreateLanguageFile(frmItemMaster)
            myl.CreateLanguageFile(frmItemBatch)
            myl.CreateLanguageFile(frmItemAnalysis)
            myl.CreateLanguageFile(frmSubwindow)
            myl.CreateLanguageFile(frmsubWindowLedger)
            myl.CreateLanguageFile(frmLedger)
            myl.CreateLanguageFile(frmMasterSettings)
            myl.CreateLanguageFile(frmTaxClass)
            myl.CreateLanguageFile(frmReceiptGST)
            myl.CreateLanguageFile(frmRegistration)
            myl.CreateLanguageFile(frmReportDesigner)
            myl.CreateLanguageFile(frmMyreports)
            myl.CreateLanguageFile(frmSubwindow)
            myl.CreateLanguageFile(frmsubWindowLedger)
            myl.CreateLanguageFile(frmTaxMode)
            myl.CreateLanguageFile(frmHsnCode)

            myl.CreateLanguageFile(frmsettings)
            myl.CreateLanguageFile(frmProductGroup)
            myl.CreateLanguageFile(frmManufacturer)
            myl.CreateLanguageFile(frmCategory)
            myl.CreateLanguageFile(frmDepartment)
            myl.CreateLanguageFile(frmSearchFast)
            myl.CreateLanguageFile(frmProductGroup)
            myl.CreateLanguageFile(frmServerName)
            myl.CreateLanguageFile(frmSplash)
            myl.CreateLanguageFile(frmUser)
            myl.CreateLanguageFile(frmUserGroup)
            myl.CreateLanguageFile(frmDataMigration)
            myl.CreateLanguageFile(frmDeviceIntegration)
            myl.CreateLanguageFile(frmBarCode)
            myl.CreateLanguageFile(frmBoardRate)
            myl.CreateLanguageFile(frmTaxMode)
            myl.CreateLanguageFile(frmMyreports)
            myl.CreateLanguageFile(frmStates)
            myl.CreateLanguageFile(frmUnit)
            myl.CreateLanguageFile(frmAccountsGroup)
            myl.CreateLanguageFile(frmRepacking)
            myl.CreateLanguageFile(frmBatchDeactivator)
            myl.CreateLanguageFile(frmcustomerpointsSettling)
            myl.CreateLanguageFile(frmGroupItem)
            myl.CreateLanguageFile(frmChequeRegister)
            myl.CreateLanguageFile(frmOffers)

        Catch ex As Exception
            ' Execution continues after End Try, so the button is re-enabled and the closing
            ' message is shown here too.
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
        btnCReateTables.Enabled = True
        MsgBox("Language table creation over. Next step is fill the tables and translate the values to language", MsgBoxStyle.Information)
    End Sub


    ''' <summary>
    ''' After confirmation, translates every tblItemmaster row's Itemname and ItemCode from English
    ''' into DCSApp.Strlanguage. The results are stored in the Unicode columns, keyed by ItemID.
    ''' </summary>
    Private Sub cmdConvert_Click(sender As Object, e As EventArgs) Handles cmdConvert.Click
        If MsgBox(" Do you want to convert itemname and codes automatically to regional languages", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        Try
            cmdConvert.Enabled = False
            Dim sqlC As New sqlControl
            Dim translator As New DCS.GoogleTranslator.Translator
            sqlC.Open("Select * from tblItemmaster Order by ItemCode")
            ' A separate sqlControl runs the updates, so the reader sqlC keeps its position in the
            ' open result.
            Dim Updsql As New sqlControl
            Dim i As String
            Dim j As String
            While Not sqlC.eof

                ' The sentinel string from translate1 ends the whole conversion. Rows already
                ' updated keep their values.
                i = translator.translate1(sqlC("Itemname"), "English", DCSApp.Strlanguage, False)
                If i = "***EMERGENCY STOP REQUESTED BY USER***" Then
                    MsgBox("User aborted all translations. Stopping all transalation process and exiting.")
                    Exit Sub
                End If

                If i = "***EMERGENCY STOP REQUESTED BY USER***" Then
                    MsgBox("Poor or no internet. Please try after some time.")
                    Exit Sub
                End If
                j = translator.translate1(sqlC("ItemCode"), "English", DCSApp.Strlanguage, False)
                If j = "***EMERGENCY STOP REQUESTED BY USER***" Then
                    MsgBox("User aborted all translations. Stopping all transalation process and exiting.")
                    Exit Sub
                End If
                If j = "***EMERGENCY STOP REQUESTED BY USER***" Then
                    MsgBox("Poor or no internet. Please try after some time.")
                    Exit Sub
                End If
                ' The N prefix makes the literals Unicode, so non-Latin translations are stored as
                ' entered. Quotes are doubled, so a name such as Bob's becomes Bob''s.
                Updsql.Execute("update tblItemmaster set itemCodeUniCode=N'" & Replace(j, "'", "''") & "', ItemNameUniCode=N'" & Replace(i, "'", "''") & "' where ItemID=" & sqlC("ItemID"))
                ' Moves to the next record. Without this call, eof would never become true and the
                ' loop would not end.
                sqlC.MoveNext()
            End While
            MsgBox("Done")
            cmdConvert.Enabled = True
        Catch ex As Exception
            cmdConvert.Enabled = True
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub lstTables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTables.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles btnLoadControls.Click

    End Sub
End Class
