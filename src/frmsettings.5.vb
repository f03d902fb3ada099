' Saves and edits the application settings form: one save handler writes font choices to user
' settings and many options to the application settings store, and smaller handlers pick a font,
' switch input language and open the language file creator. The save handler runs in a fixed
' order. It checks permission, saves user font settings, runs the company and price list inserts,
' then stores colours, toggles, tax, language, currency, region, report and backup settings. On a
' server instance it also sets cloud sync triggers. Errors in it are shown and then skipped rather
' than stopping the save.
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Web
Imports Google.Apis.Drive.v3

Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' With On Error and Resume Next, any failing step shows its message, re-enables the button
        ' and continues with the statement after the one that failed, so later settings are still
        ' written.
        On Error GoTo L3
        ' Permission is checked before the button is disabled or the cursor changes, so a refused
        ' user leaves the form untouched.
        If CheckUserPermission(UserActivity.UpdateEntry, "Application Settings", False, "") = False Then Exit Sub
        btnSave.Enabled = False

        FixSoftwareFEatures()

        Me.Cursor = Cursors.WaitCursor

        ' DoEvents processes pending messages so the disabled button and wait cursor show before
        ' the long run of writes.
        Application.DoEvents()
        My.Settings.FontName = txtFontName.Text
        My.Settings.FontSize = txtFontSize.Text

        My.Settings.Save()

        insertcompanydetails()
        insertpricelist()

        ' Colours are stored as HTML colour text from the labels' back colours, so a known colour
        ' gives its name and others give a hex string.
        AppSettingsManage("MyBGColor", True, ColorTranslator.ToHtml(lblwindowBlackColor.BackColor))
        AppSettingsManage("MyContrastColor", True, ColorTranslator.ToHtml(lblContrastBackColor.BackColor))
        AppSettingsManage("MytitleBarcolor", True, ColorTranslator.ToHtml(lblTitleBarColor.BackColor))
        AppSettingsManage("MyButtonHoverColor", True, ColorTranslator.ToHtml(lblButtonHover.BackColor))
        AppSettingsManage("LANGUAGE", True, "ENGLISH")
        ' Single quotes are doubled before storing, so a prefix typed as o'b is saved as O''B.
        AppSettingsManage("BatchcodePrefix", True, Replace(txtBarcodeprefix.Text.ToUpper(), "'", "''"))

        ' Each toggle is stored as 1 when checked and 0 otherwise, so a checked area toggle stores
        ' 1.
        AppSettingsManage("blnCostcentre", True, IIf(tgsCostCentre.Checked = True, 1, 0))
        AppSettingsManage("BlnArea", True, IIf(tgsArea.Checked = True, 1, 0))
        AppSettingsManage("BLNUnit", True, IIf(tgsUnit.Checked = True, 1, 0))
        AppSettingsManage("BLNUnicodeAutoConvert", True, IIf(tgsUnicodeAutoConvert.Checked = True, 1, 0))
        AppSettingsManage("blnManuUnit", True, IIf(ChkManTypeSettings.Checked = True, 1, 0))
        AppSettingsManage("blnVSDate", True, IIf(ChkVSDate.Checked = True, 1, 0))
        AppSettingsManage("blnStockDisable", True, IIf(chkStock.Checked = True, 1, 0))

        ' An unselected combo is forced to its first item with a notice, and saving continues with
        ' that item.
        If cmbTaxAndDuties.SelectedIndex < 0 Then
            cmbTaxAndDuties.SelectedIndex = 0
            MsgBox("Tax And Dutes Not Selected", vbInformation)
        End If
        AppSettingsManage("TaxAndDutiesSettings", True, cmbTaxAndDuties.SelectedItem.ToString)

        ' Only the exact item texts VAT, GST and None set the tax mode and enabled flag; VAT and
        ' GST store "1" and None stores "0". Any other text writes neither key.
        Select Case cmbTaxAndDuties.SelectedItem.ToString

            Case "VAT"
                AppSettingsManage("AppTaxMode".ToUpper, True, "VAT")
                AppSettingsManage("BLNTaxEnabled", True, "1")

            Case "GST"
                AppSettingsManage("AppTaxMode".ToUpper, True, "GST")
                AppSettingsManage("BLNTaxEnabled", True, "1")

            Case "None"
                AppSettingsManage("AppTaxMode".ToUpper, True, "None")
                AppSettingsManage("BLNTaxEnabled", True, "0")

        End Select
        AppSettingsManage("blnsms", True, IIf(tgsSMS.Checked = True, 1, 0))

        AppSettingsManage("BLNFeedBack", True, IIf(tgsSerialNotracking.Checked = True, 1, 0))


        AppSettingsManage("blnAgent", True, IIf(tgsAgent.Checked = True, 1, 0))
        AppSettingsManage("blnCustomercardOffers", True, IIf(tgsCustomerCardOffers.Checked = True, 1, 0))

        If cmbLanguage.SelectedIndex < 0 Then
            cmbLanguage.SelectedIndex = 0
            MsgBox("Languages are not selected", vbInformation)
        End If
        If cmbAlternateLanguage.SelectedIndex < 0 Then
            cmbAlternateLanguage.SelectedIndex = 0
            MsgBox("Alternate Languages are not selected", vbInformation)
        End If

        ' Both branches store the same language; the restart notice appears only when the
        ' selection differs, ignoring case, from the language now in use.
        If cmbLanguage.Text.ToUpper <> DCSApp.Strlanguage.ToUpper Then
            AppSettingsManage("Language", True, cmbLanguage.SelectedItem.ToString)
            NotifyIcon("Language", "please close and restart window or applciation to get the language settings affected", 5000)
        Else
            AppSettingsManage("Language", True, cmbLanguage.SelectedItem.ToString)
        End If
        AppSettingsManage("FormatText", True, cboFormatText.SelectedItem.ToString)
        AppSettingsManage("Denominations", True, txtDenominations.Text.ToString)
        Me.Refresh()
        AppSettingsManage("AlternateLanguage", True, cmbAlternateLanguage.SelectedItem.ToString)
        AppSettingsManage("LanguageTest", True, txtLanguageTest.Text)

        If cmbCurrencyDecimals.SelectedIndex < 0 Then
            cmbCurrencyDecimals.SelectedIndex = 0
            MsgBox("Currency decimal has not been selected", vbInformation)
        End If
        AppSettingsManage("CurrencyDecimals", True, cmbCurrencyDecimals.SelectedItem.ToString)

        If cmbState.SelectedIndex < 0 Then
            cmbState.SelectedIndex = 0
            MsgBox("State has not been selected", vbInformation)
        End If
        If cmbCountry.SelectedIndex < 0 Then
            cmbCountry.SelectedIndex = 0
            MsgBox("Country has not been selected", vbInformation)
        End If
        ' Val takes the leading number from each item's data text and gives 0 when there is none,
        ' so the state and country IDs stored here and used in the query below are always numbers.
        AppSettingsManage("ImplimentingStateCode", True, Val(cmbState.ItemData(cmbState.SelectedIndex).ToString))
        AppSettingsManage("countryID", True, Val(cmbCountry.ItemData(cmbCountry.SelectedIndex).ToString))
        Dim rs As New sqlControl
        rs.Open(" SELECT *   FROM [tblStates] where stateid=" & Val(cmbState.ItemData(cmbState.SelectedIndex).ToString) & " and countryid=" & Val(cmbCountry.ItemData(cmbCountry.SelectedIndex).ToString))
        ' No matching state row for this country stops the save here. Settings already written
        ' above stay stored, and the button and cursor are restored before leaving.
        If rs.eof Then
            MsgBox("Please check country and state. Looks like state do not belongs to country", vbCritical)
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If cmbInWords.SelectedIndex < 0 Then
            cmbInWords.SelectedIndex = 0
        End If

        AppSettingsManage("Inwords", True, cmbInWords.SelectedItem.ToString)
        AppSettingsManage("MajorCurrency", True, txtMajorCurrency.Text)
        AppSettingsManage("MinorCurrency", True, txtMinorCurrency.Text)
        AppSettingsManage("MajorCurrencySymbol", True, txtMajorCurrencySymbol.Text)
        AppSettingsManage("MinorCurrencySymbol", True, txtMinorCurrencySymbol.Text)

        AppSettingsManage("MultiCurrency", True, IIf(tgsMultiCurrency.Checked = True, 1, 0))
        AppSettingsManage("BlnLanguageRightToLeft", True, IIf(tgsLanguageRightToleft.Checked = True, 1, 0))
        AppSettingsManage("MiddleEastCurrency", True, IIf(tgsMiddleEastCurrency.Checked = True, 1, 0))

        If cmbQtyDecimalFormat.SelectedIndex < 0 Then
            cmbQtyDecimalFormat.SelectedIndex = 0
        End If
        AppSettingsManage("QtyDecimalFormat", True, cmbQtyDecimalFormat.SelectedItem.ToString)
        If cmbCommaSeparated.SelectedIndex < 0 Then
            cmbCommaSeparated.SelectedIndex = 0
        End If
        AppSettingsManage("CommaSeparationFormatInAcounting", True, cmbCommaSeparated.SelectedItem.ToString)

        AppSettingsManage("DayBookPrefix", True, IIf(tgsDayBookPrefix.Checked = True, 1, 0))
        AppSettingsManage("VerticalStatementsOfAccounts", True, IIf(tgsVerticalStatements.Checked = True, 1, 0))
        AppSettingsManage("CustomerAccountGroup", True, chkLCustomerAccGrps.GetCheckedItemdata.ToString)
        AppSettingsManage("SupplierAccountGroup", True, chkLCustomerAccGrps.GetCheckedItemdata.ToString)

        If cmbDefaultDatePeriodForReport.SelectedIndex < 0 Then cmbDefaultDatePeriodForReport.SelectedIndex = 0
        If cmbDefaultDatePeriodForSearch.SelectedIndex < 0 Then cmbDefaultDatePeriodForSearch.SelectedIndex = 0
        AppSettingsManage("DefaultDatePeriodForReports", True, cmbDefaultDatePeriodForReport.SelectedItem.ToString)
        AppSettingsManage("DefaultDatePeriodForSearch", True, cmbDefaultDatePeriodForSearch.SelectedItem.ToString)

        AppSettingsManage("PasswordToSenDEmail", True, txtPasswordofEmail.Text)
        AppSettingsManage("EmailToSendMails", True, txtEmailIDToSentMaills.Text)

        AppSettingsManage("APIClientID", True, txtAPIClientID.Text)
        AppSettingsManage("MelvovanUserID", True, txtMelvoVanUserID.Text)
        AppSettingsManage("MelvovanAuthorizationToken", True, txtMelvovanAuthorizationToken.Text)

        AppSettingsManage("SecretKey", True, txtSecretKey.Text)

        AppSettingsManage("BLNBATCHCODE", True, IIf(tgsBarCode.Checked = True, 1, 0))
        AppSettingsManage("BlnSerialNo", True, IIf(tgsSerialNotracking.Checked = True, 1, 0))
        AppSettingsManage("BatchcodePrefix", True, txtBarcodeprefix.Text)
        AppSettingsManage("BlnExpiry", True, If(tgsExpiry.Checked = True, 1, 0))

        ' Backup interval and paths are written only when this instance is the server.
        If DCSApp.blnServer = True Then

            AppSettingsManage("intBackupInterval", True, cboBackupInterval.ItemData(cboBackupInterval.SelectedIndex))
            ' Duplicate paths are checked case-insensitively from slot 4 down to slot 1, and the
            ' higher slot is cleared first. For example, if paths 1 and 3 are both D:\B, slot 3 is
            ' cleared. Path 1 then no longer matches anything and is kept.
            If txtBackupPath4.Text <> "" Then
                If txtBackupPath4.Text.ToUpper = txtBackupPath1.Text.ToUpper Or txtBackupPath4.Text.ToUpper = txtBackupPath2.Text.ToUpper Or txtBackupPath4.Text.ToUpper = txtBackupPath3.Text.ToUpper Then
                    txtBackupPath4.Text = ""
                    MsgBox("Same Backup paths found. one path will be cleared", vbCritical)
                End If
            End If

            If txtBackupPath3.Text <> "" Then
                If txtBackupPath3.Text.ToUpper = txtBackupPath1.Text.ToUpper Or txtBackupPath3.Text.ToUpper = txtBackupPath2.Text.ToUpper Or txtBackupPath3.Text.ToUpper = txtBackupPath4.Text.ToUpper Then
                    txtBackupPath3.Text = ""
                    MsgBox("Same Backup paths found. one path will be cleared", vbCritical)
                End If
            End If

            If txtBackupPath2.Text <> "" Then
                If txtBackupPath2.Text.ToUpper = txtBackupPath1.Text.ToUpper Or txtBackupPath2.Text.ToUpper = txtBackupPath3.Text.ToUpper Or txtBackupPath2.Text.ToUpper = txtBackupPath4.Text.ToUpper Then
                    txtBackupPath2.Text = ""
                    MsgBox("Same Backup paths found. one path will be cleared", vbCritical)
                End If
            End If

            If txtBackupPath1.Text <> "" Then
                If txtBackupPath1.Text.ToUpper = txtBackupPath2.Text.ToUpper Or txtBackupPath1.Text.ToUpper = txtBackupPath3.Text.ToUpper Or txtBackupPath1.Text.ToUpper = txtBackupPath4.Text.ToUpper Then
                    txtBackupPath1.Text = ""
                    MsgBox("Same Backup paths found. one path will be cleared", vbCritical)
                End If
            End If

            AppSettingsManage("StrBackupString", True, txtBackupPath1.Text)
            AppSettingsManage("StrBackupString2", True, txtBackupPath2.Text)
            AppSettingsManage("StrBackupString3", True, txtBackupPath3.Text)
            AppSettingsManage("StrBackupString4", True, txtBackupPath4.Text)

        End If
        AppSettingsManage("BLNAUTOBACKUP", True, IIf(chkAutobackup.Checked = True, 1, 0))
        AppSettingsManage("BlockPreviousDateLogin", True, IIf(chkBlockPreviousDateLogin.Checked = True, 1, 0))
        ' FixSettings runs after every key above is written, and before the sync trigger change
        ' and the log entry.
        FixSettings()
        If DCSApp.blnServer = True Then
            ' The cloud toggle adds both sets of sync triggers when checked and removes both when
            ' not, only on a server instance.
            If tgsCloudSettings.Checked Then
                AddRemoveMobileSyncTriggers(True)
                AddRemoveMobileSyncTriggersForBillingApp(True)
            Else
                AddRemoveMobileSyncTriggers(False)
                AddRemoveMobileSyncTriggersForBillingApp(False)
            End If
        End If

        tabSettings.TabIndex = 0

        ' A user log entry is written only when the save reaches this point without leaving early
        ' on permission or the state check.
        writeuserlog(UserActivity.UpdateEntry, txtCompanyName.Text, "", "Updated Application Settings", 0, 0, DCSApp.CompanyCode, 0, "MASTERSETTINGS")



        btnSave.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        ' The explorer is rebuilt last, after the cursor and button are restored.
        frmExplorer.InitExplorer()
        Exit Sub
' The error path restores the button and cursor before the message, because Resume Next returns
' into the save sequence afterwards.
L3:
        btnSave.Enabled = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Resume Next
    End Sub


    Private Sub BtnFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFont.Click
        Try

            Dim f As New FontDialog
            Try
                ' The dialog starts from the saved font. When the saved name is empty it starts
                ' from Tahoma 8.
                If My.Settings.FontName.ToString = "" Or IsDBNull(My.Settings.FontName.ToString) Then
                    f.Font = New Font("Tahoma", 8, FontStyle.Regular)
                Else
                    f.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                End If
            Catch ex As Exception
                Try
                    f.Font = New Font("Tahoma", 8, FontStyle.Regular)
                Catch ex4 As Exception
                    Throw ex4
                End Try
            End Try

            ' Now show the FontDialog.
            If f.ShowDialog = DialogResult.OK Then

                Dim strFontName As String = f.Font.Name
                ' Assigning the Single size to an Integer rounds it, so 12.5 becomes 12 with no
                ' warning, while 14 triggers the warning. The warning does not block the choice.
                Dim intFontsize As Integer = f.Font.Size
                If intFontsize > 12 Then MsgBox("Font Size Between 8 and 12 is ideal for better experince with this software. Selecting a font size above 12 may cuase over lapping of controls. choose carefully.",
                         vbExclamation, My.Settings.MainProductName)
                ' Only the text boxes are filled here; the font reaches My.Settings when the save
                ' handler runs.
                txtFontName.Text = strFontName
                txtFontSize.Text = intFontsize
                f.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub





    Private Sub cmbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            ' The selected name is compared in upper case against three names. Any other language
            ' leaves the current input language unchanged.
            If cmbLanguage.Text.ToUpper.ToString = "ENGLISH" Then
                InputLanguage.CurrentInputLanguage = EnglishInput
            ElseIf cmbLanguage.Text.ToUpper.ToString = "MALAYALAM" Then
                InputLanguage.CurrentInputLanguage = Malayalaminput
            ElseIf cmbLanguage.Text.ToUpper.ToString = "ARAB" Then
                InputLanguage.CurrentInputLanguage = ArabicInput
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub

    ''' <summary>
    ''' Clicking either font text box opens the same font dialog as the font button.
    ''' </summary>
    Private Sub TxtFontName_Click(sender As Object, e As EventArgs) Handles txtFontName.Click
        BtnFont_Click(sender, e)
    End Sub

    Private Sub txtFontSize_Click(sender As Object, e As EventArgs) Handles txtFontSize.Click
        BtnFont_Click(sender, e)
    End Sub

    Private Sub lblLuxuryTaxPerS3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TableLayoutPanel3_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel3.Paint

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btCReateLanguage_Click(sender As Object, e As EventArgs) Handles btCReateLanguage.Click
        Try

            ' The creator needs English. Any other selection is switched to English on both the
            ' combo and the app-wide language value, and then the creator opens.
            If cmbLanguage.Text <> "English" Then
                MsgBox("Please set language to English before using language file creator", vbInformation)
                cmbLanguage.Text = "English"
                DCSApp.Strlanguage = "English"
            End If
            frmMultiLanguage.Show()
            ' The creator is shown first and then given this form's name to load.
            frmMultiLanguage.LoadForm(Me.Name)
            frmMultiLanguage.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
