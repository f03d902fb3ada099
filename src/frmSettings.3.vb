' Loads stored application settings and company details into the settings form, keeps the form's
' layout in step with its size, and writes price-list choices back to the database. Resizing pins
' the form to the top-left corner and splits the settings grid's height across its first nine
' rows. Entering a grid row selects the tab page with the same index, and row 4 also runs bindgrid
' unless bindstatus is 1. fillData and fillCompanyDetails push database values into controls.
' insertpricelist saves the price-list toggle and then either resets the price lists or writes
' each price-list grid row.
#Region "Imports"
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Web.Script.Serialization
Imports BarcodeFree

Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Google.Apis.Drive.v3
Imports System.Net.Mail

#End Region
Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each resize sets the first column to the grid width less 20 pixels and gives the first nine
    ''' rows an equal share of the height, so the settings menu fills the grid.
    ''' </summary>
    Private Sub frmsettings_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            Me.Left = 0
            Me.Top = 0
            dgvSettings.Columns(0).Width = dgvSettings.Width - 20
            ' The height less 20 is split into nine parts and Int truncates, so a 470-pixel grid
            ' gives (470 - 20) / 9 = 50 pixels per row, and a 475-pixel grid gives 50.55,
            ' truncated to 50.
            Dim k As Integer = Int((Val(dgvSettings.Height - 20)) / 9)
            ' Rows 0 to 8 are indexed directly below, so this runs only when at least nine rows
            ' exist. With fewer rows the heights are left alone. AllowUserToAddRows ends up False
            ' either way.
            If dgvSettings.Rows.Count > 8 Then
                dgvSettings.AllowUserToAddRows = True
                dgvSettings.Rows(0).MinimumHeight = k
                dgvSettings.Rows(1).MinimumHeight = k
                dgvSettings.Rows(2).MinimumHeight = k
                dgvSettings.Rows(3).MinimumHeight = k
                dgvSettings.Rows(4).MinimumHeight = k
                dgvSettings.Rows(5).MinimumHeight = k
                dgvSettings.Rows(6).MinimumHeight = k
                dgvSettings.Rows(7).MinimumHeight = k
                dgvSettings.Rows(8).MinimumHeight = k
                dgvSettings.AllowUserToAddRows = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Settings rows map one-to-one onto tab pages by index, so reordering grid rows or tab pages
    ''' breaks the match between them.
    ''' </summary>
    Private Sub DGV_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSettings.CellEnter
        Try
            tabSettings.SelectedIndex = e.RowIndex
            ' Only row 4 has extra work: bindgrid runs on every entry into that row while
            ' bindstatus holds any value other than 1.
            If e.RowIndex = 4 Then
                If bindstatus = 1 Then
                Else

                    bindgrid()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub
    ''' <summary>
    ''' Reads every key/value pair from tblAppSettings, ordered by key, and routes each value to its
    ''' control through a case-insensitive Select Case. Keys with no matching case are skipped. A
    ''' control whose key is absent keeps its current value.
    ''' </summary>
    Sub fillData()
        Try

            rs.Open("Select valueName,KeyName from tblAppSettings  order by KeyName")
            ' An empty table only shows a notice. The loop below then does nothing and the
            ' controls keep their defaults.
            If rs.eof Then
                MsgBox("No setings found in database. If you are doing for the first time please continue. If you have already done the settings we suggest to restart software and try open once again.", MsgBoxStyle.Information)
            End If
            While Not rs.eof
                ' Both the stored key and every Case literal are lowercased, so "BLNBATCHCODE",
                ' "blnBatchCode" and "blnbatchcode" all reach the same branch.
                Dim key = LCase(rs("KeyName").ToString)


                Select Case key
                    Case LCase("BatchcodePrefix")
                        txtBarcodeprefix.Text = rs.fields("ValueName")
                    Case LCase("blnCustomercardOffers")
                        ' Flag values use Val(...) = 1. "1" and "1.0" check the toggle. "0", "",
                        ' "true" and "2" all leave it unchecked, because Val gives 0 for text that
                        ' does not start with a number.
                        tgsCustomerCardOffers.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("BLNBATCHCODE")
                        tgsBarCode.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnlanguagerightToLeft")
                        tgsLanguageRightToleft.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnCostcentre")
                        tgsCostCentre.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnPriceList")
                        tgsPriceList.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("BlnArea")
                        tgsArea.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("BLNUnit")
                        tgsUnit.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("BLNUnicodeAutoConvert")
                        tgsUnicodeAutoConvert.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnManuUnit")
                        ChkManTypeSettings.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnVSDate")
                        ChkVSDate.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnStockDisable")
                        chkStock.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("BlnExpiry")
                        tgsExpiry.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnsms")
                        tgsSMS.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("BlnSerialNo")
                        tgsSerialNotracking.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("blnAgent")
                        tgsAgent.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("TaxAndDutiesSettings")
                        cmbTaxAndDuties.Text = rs.fields("ValueName")
                    Case LCase("CheckOutBillingMethod")
                    Case LCase("AvailableDevices")

                    Case LCase("FormatText")
                        cboFormatText.Text = rs.fields("ValueName")
                    Case LCase("Denominations")
                        txtDenominations.Text = rs.fields("ValueName")
                    Case LCase("Language")
                        cmbLanguage.Text = rs.fields("ValueName")
                    Case LCase("AlternateLanguage")
                        cmbAlternateLanguage.Text = rs.fields("ValueName")
                    Case LCase("LanguageTest")
                        txtLanguageTest.Text = rs.fields("ValueName")
                    Case LCase("CurrencyDecimals")
                        cmbCurrencyDecimals.Text = rs.fields("ValueName")
                    Case LCase("Inwords")
                        cmbInWords.Text = rs.fields("ValueName")
                    Case LCase("MajorCurrency")
                        txtMajorCurrency.Text = rs.fields("ValueName")
                    Case LCase("MajorCurrencySymbol")
                        txtMajorCurrencySymbol.Text = rs.fields("ValueName")
                    Case LCase("MinorCurrencySymbol")
                        txtMinorCurrencySymbol.Text = rs.fields("ValueName")
                    Case LCase("MinorCurrency")
                        txtMinorCurrency.Text = rs.fields("ValueName")
                    Case LCase("QtyDecimalFormat")
                        cmbQtyDecimalFormat.Text = rs.fields("ValueName")
                    Case LCase("MajorCurrencySymbol")
                        txtMajorCurrencySymbol.Text = rs.fields("ValueName")
                    Case LCase("MultiCurrency")
                        tgsMultiCurrency.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("MiddleEastCurrency")
                        tgsMiddleEastCurrency.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("DayBookPrefix")
                        tgsDayBookPrefix.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("VerticalStatementsOfAccounts")
                        tgsVerticalStatements.Checked = IIf(Val(rs.fields("ValueName")) = 1, True, False)
                    Case LCase("CommaSeparationFormatInAcounting")
                        cmbCommaSeparated.Text = rs.fields("ValueName")
                    Case LCase("DefaultDatePeriodForReports")
                        cmbDefaultDatePeriodForReport.Text = rs.fields("ValueName")
                    Case LCase("DefaultDatePeriodForSearch")
                        cmbDefaultDatePeriodForSearch.Text = rs.fields("ValueName")
                    Case LCase("PasswordToSenDEmail")
                        txtPasswordofEmail.Text = rs.fields("ValueName")
                    Case LCase("EmailToSendMails")
                        txtEmailIDToSentMaills.Text = rs.fields("ValueName")

                    Case LCase("MelvovanUserID")
                        txtMelvoVanUserID.Text = rs.fields("ValueName")
                    Case LCase("MelvovanAuthorizationToken")
                        txtMelvovanAuthorizationToken.Text = rs.fields("ValueName")
                    Case LCase("APIClientID")
                        txtAPIClientID.Text = rs.fields("ValueName")
                    Case LCase("SecretKey")
                        txtSecretKey.Text = rs.fields("ValueName")
                    Case "RegdMobileNo".ToLower()
                    Case LCase("CustomerAccountGroup")
                        ' This call runs once for each row that carries this key, so several rows
                        ' under the same key each pass their own value to SelectItem.
                        chkLCustomerAccGrps.SelectItem(rs.fields("ValueName"), True)
                    Case LCase("SupplierAccountGroup")
                        chkLSupplierAccgrps.SelectItem(rs.fields("ValueName"), True)
                    Case "CLOUDCOMPANYCODE".ToLower()
                        ' The cloud toggle is switched on only when the stored code equals
                        ' DCSApp.CompanyCode. It then keeps the code in Tag and shows it in
                        ' OnText. A different code leaves the toggle as it was.
                        If rs.fields("ValueName") = DCSApp.CompanyCode Then
                            tgsCloudSettings.Checked = True

                            tgsCloudSettings.Tag = rs.fields("ValueName")
                            tgsCloudSettings.OnText = "Connected to cloud database " + rs.fields("ValueName")
                        End If
                    Case "intBackupInterval".ToLower()
                        ' Val followed by CInt turns a non-numeric value into 0. A fractional
                        ' value is rounded by CInt, for example "2.5" becomes 2 and "3.5" becomes
                        ' 4.
                        cboBackupInterval.SelectItem(CInt(Val(rs.fields("ValueName"))))
                    Case LCase("BlockPreviousDateLogin")
                        ' The values 1 and 0 correspond to CheckState.Checked and
                        ' CheckState.Unchecked, so any stored value other than 1 unchecks the box.
                        chkBlockPreviousDateLogin.CheckState = If(CInt(Val(rs.fields("ValueName"))) = 1, 1, 0)
                    Case "BLNAUTOBACKUP".ToLower
                        chkAutobackup.CheckState = If(CInt(Val(rs.fields("ValueName"))) = 1, 1, 0)
                    Case "StrBackupString".ToLower
                        txtBackupPath1.Text = rs.fields("ValueName")
                    Case "StrBackupString2".ToLower
                        txtBackupPath2.Text = rs.fields("ValueName")
                    Case "StrBackupString3".ToLower
                        txtBackupPath3.Text = rs.fields("ValueName")
                    Case "StrBackupString4".ToLower
                        txtBackupPath4.Text = rs.fields("ValueName")

                End Select
                rs.MoveNext()
            End While
        Catch ex As Exception
            ' An exception ends the loop at the failing row. Controls filled before that row keep
            ' their new values and later keys are not read.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A new sqlControl is created for each call, so this method does not touch the recordset that
    ''' fillData uses. Only the record current after Open is copied into the company fields.
    ''' </summary>
    Sub fillCompanyDetails()
        Dim rsCom As New sqlControl
        Try
            rsCom.Open("Select * from tblCompanyMaster")
            ' With no company row the method returns before touching any control, so the fields
            ' keep whatever they held.
            If rsCom.RecordCount < 1 Then Exit Sub
            txtCompanyName.Text = rsCom.fields("CompanyName").ToString
            txtaddress.Text = rsCom.fields("Address").ToString
            txtCity.Text = rsCom.fields("City")
            cmbState.Text = rsCom.fields("StateOrProvince")
            cmbCountry.Text = rsCom.fields("Country")
            txtPostalCode.Text = rsCom.fields("PostalCode")
            txtLandPhoneNumber.Text = rsCom.fields("PhoneNumber")
            txtMobileNumbers.Text = rsCom.fields("MobileNumber")
            txtFax.Text = rsCom.fields("FaxNumber")
            txtEmail.Text = rsCom.fields("Email_id")
            txtCStNum.Text = rsCom.fields("cst")
            txtcontactPersonName.Text = rsCom.fields("ContactPersonName")
            ' This field is read through the default indexer with ToString, unlike most fields
            ' here, which are assigned directly from fields(...).
            txtContactPersonUnicodeName.Text = rsCom("ContactPersonUnicodeName").ToString
            txtGStNumber.Text = rsCom.fields("kgst")
            dtpfyStart.Text = rsCom.fields("FyStartDate")
            dtpfyEnd.Text = rsCom.fields("FyEndDate")
            txtRegistrationNumbers.Text = rsCom.fields("RegNo")
            CboEinvoiceType.Text = rsCom.fields("einvoiceuploadtype")
            TxtEinvoiceUrl.Text = rsCom.fields("einvoiceurl")
            txteinvoiceusername.Text = rsCom.fields("einvoiceusername")
            txteinvoicepassword.Text = rsCom.fields("einvoicepassword")
            ' If any assignment throws, the message is shown and the controls after it keep their
            ' previous text, while those before it are already updated.
            txteinvoicecredentials.Text = rsCom.fields("einvoicecredential")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The blnPriceList flag is saved first, as 1 or 0, and the price-list table is updated
    ''' afterwards. A failure in the table updates therefore leaves the flag saved.
    ''' </summary>
    Sub insertpricelist()
        Try
            AppSettingsManage("blnPriceList", True, IIf(tgsPriceList.Checked = True, 1, 0))
            If tgsPriceList.Checked = False Then
                ' Turning price lists off deactivates every list except PLID 1. That list is
                ' renamed to SRate1 and kept active, so one sales rate always remains usable.
                cn.Execute("update tblPriceList set ActiveStatus=0 where PLID>1 ")
                cn.Execute("update tblPriceList set pricelistName='SRate1', ActiveStatus=1 where PLID=1 ")
            ElseIf tgsPriceList.Checked = True Then

                For i = 0 To dgvPricelist.Rows.Count - 1
                    Dim ActiveStatus As Integer
                    ' A DBNull cell counts as inactive. Any other value is tested for truth, so a
                    ' checked box gives 1 and an unchecked box gives 0.
                    If IsDBNull(dgvPricelist.Rows(i).Cells("ActiveStatus").Value) = True Then
                        ActiveStatus = 0
                    Else
                        If dgvPricelist.Rows(i).Cells("ActiveStatus").Value Then
                            ActiveStatus = 1
                        Else
                            ActiveStatus = 0
                        End If
                    End If

                    ' Grid row 0 is treated as the default SRate1 rate and cannot be disabled. If
                    ' it is unchecked, it is saved as active and a notice is shown.
                    If i = 0 And ActiveStatus = 0 Then
                        ActiveStatus = 1
                        MsgBox("Unable to Disable Default Sales Rate( Srate 1)", MsgBoxStyle.Information)
                    End If
                    ' Row 6 gets the same protection for MRP. Unchecking it still saves
                    ' ActiveStatus = 1, so the rule depends on MRP staying at grid index 6.
                    If i = 6 And ActiveStatus = 0 Then
                        ActiveStatus = 1
                        MsgBox("Unable to Disable Default Sales Rate( MRP)", MsgBoxStyle.Information)
                    End If
                    ' Single quotes are doubled inside the SQL literals, so a name like Dealer's
                    ' Rate is written as 'Dealer''s Rate'. Each row is matched on its PriceList
                    ' column value, not on its position in the grid.
                    cn.Execute("update tblPriceList set PriceListName='" & Replace(dgvPricelist.Rows(i).Cells("PriceListName").Value.ToString, "'", "''") & "',ActiveStatus=" & ActiveStatus & " where PriceList='" & Replace(dgvPricelist.Rows(i).Cells("PriceList").Value.ToString, "'", "''") & "' ")
                Next

            End If
        Catch ex As Exception
            ' Statements that ran before an exception are not repeated or undone here. Rows before
            ' the failing one keep their new names and states.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
