' Sets up a ledger entry form by filling its combo boxes from database queries, then hiding the
' fields that a stored settings string does not switch on. frmLedger_Load drives the setup: it
' applies language and feature flags, loads the lookup lists, and then calls loadgeneralsettings.
' loadgeneralsettings hides controls first and only then collapses their rows in the tlpLedger
' layout, so the settings checks must come before the row scan. loadtaxgrid fills the tax
' percentage boxes from the HSN code selected in cboHNSCODE, and loadOpeningdetails fills the cost
' centre choices in the opening balance grid. Several methods reuse a shared record set, rs, one
' query at a time.
Partial Public Class frmLedger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the settings text for voucher type 504 and hides each label and input pair whose
    ''' keyword is absent, so a field stays visible only when its keyword appears anywhere in the
    ''' string.
    ''' </summary>
    Private Sub loadgeneralsettings()
        Try
            ' Load General Settings
            rs.Open("select GeneralSettings from tblVchType where VchTypeId=504")
            ' If no settings row exists, or its text is empty, no settings check runs and every
            ' field keeps its design-time visibility. The row collapse below still runs.
            If Not rs.eof Then
                Dim generalsetting As String = rs("generalSettings")
                If generalsetting <> "" Then
                    ' Both mobile number flags are reset before the checks, so a keyword that is
                    ' absent leaves them False rather than keeping a value from an earlier load.
                    mBlnWarnDuplicateMobileNo = False
                    MBlnBlockDuplicateMobileNo = False
                    If InStr(generalsetting, "BlnBlockDuplicateMobileNo") > 0 Then MBlnBlockDuplicateMobileNo = True
                    If InStr(generalsetting, "BlnBlockDuplicateMobileNo") > 0 Then mBlnWarnDuplicateMobileNo = True
                    ' The Unicode ledger name pair is hidden before any keyword is checked,
                    ' whatever the settings text contains.
                    lblUnicodename.Visible = False
                    txtLedgerNameUnicode.Visible = False
                    ' InStr returns the 1-based position of the keyword, or 0 when it is missing,
                    ' so "<= 0" means absent. For example, with "blnShowEmail,blnShowAddress" the
                    ' email and address checks find positions above 0 and keep those fields, while
                    ' every other keyword check hides its pair.
                    If InStr(generalsetting, "blnUnicodeAliasName") <= 0 Then
                        lblunicodeAliasename.Visible = False
                        txtLedgerAliasNameUnicode.Visible = False
                    End If
                    If InStr(generalsetting, "blnAccountGroupTree") <= 0 Then
                        trvAccountGroup.Visible = False
                        lblACgroupTree.Visible = False
                    End If
                    If InStr(generalsetting, "blnAccountGroupList") <= 0 Then
                        cboAccountGroup.Visible = False
                        lblACgroup.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowBillWiseDiscount") <= 0 Then
                        lblBillWiseDiscount.Visible = False
                        tgsblnBillWise.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowBankLedger") <= 0 Then
                        lblBankLedger.Visible = False
                        tgsblnBank.Visible = False
                    End If

                    If InStr(generalsetting, "blnShowWalletLedger") <= 0 Then
                        lblWalletLedger.Visible = False
                        tgsBlnWallet.Visible = False
                    End If

                    If InStr(generalsetting, "blnShowCouponLedger") <= 0 Then
                        lblCouponLedger.Visible = False
                        tgsblnCoupon.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowTransCommission") <= 0 Then
                        lblTransCommsn.Visible = False
                        txtTransComn.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowOpeningBalance") <= 0 Then
                        lblOpeningBalance.Visible = False
                        txtOpen.Visible = False
                        lblOpType.Visible = False
                        cboDRCR.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowAddress") <= 0 Then
                        lblAdddress.Visible = False
                        txtaddress.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowEmail") <= 0 Then
                        lblEmail.Visible = False
                        txtEmail.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowMobileNumber") <= 0 Then
                        lblMobileNumber.Visible = False
                        txtmobile.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowLandPhone") <= 0 Then
                        lblLandPhone.Visible = False
                        txtPhone.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowTaxRegistrationNo") <= 0 Then
                        lblTaxRegnNumber.Visible = False
                        txtTaxNo.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowDateofBirth") <= 0 Then
                        lblBirthday.Visible = False
                        DTPDOB.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowCreditDays") <= 0 Then
                        lblCreditDays.Visible = False
                        txtCreditdays.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowCreditAmount") <= 0 Then
                        lblCreditAmount.Visible = False
                        txtCreditlimit.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowCustomerCard") <= 0 Then
                        lblCustomerCard.Visible = False
                        cboCustomerCard.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowDiscountOnBill") <= 0 Then
                        lblDIscPerOnBill.Visible = False
                        txtDiscountBill.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowTDSPercentage") <= 0 Then
                        lblTDS.Visible = False
                        txtTDS.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowSMSScheme") <= 0 Then
                        lblSMSScheme.Visible = False
                        cboSMSSchID.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowSendWelcomeSMS") <= 0 Then
                        lblSendWelcomeSMS.Visible = False
                        Me.TgsSmswelcom.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowLedgerNameUnicode") <= 0 Then
                        lblUnicodename.Visible = False
                        Me.txtLedgerNameUnicode.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowAliasNameUnicode") <= 0 Then
                        lblunicodeAliasename.Visible = False
                        Me.txtLedgerAliasNameUnicode.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowContactPerson") <= 0 Then
                        lblContactPerson.Visible = False
                        txtContactPerson.Visible = False
                    End If
                    ' One keyword controls three pairs: bank account number, IFSC code and bank
                    ' note.
                    If InStr(generalsetting, "blnShowBankAccount") <= 0 Then
                        lblBankACNo.Visible = False
                        Me.txtBankAccountNo.Visible = False
                        lblBankIFSC.Visible = False
                        Me.txtBankIFSCCode.Visible = False
                        lblBankNote.Visible = False
                        Me.txtBankNote.Visible = False
                    End If
                    If InStr(generalsetting, "blnShowDrivingLicence") <= 0 Then
                        lblDlNo.Visible = False
                        Me.txtDLNo.Visible = False
                    End If

                    If InStr(generalsetting, "blnShowWhatAppNo") <= 0 Then
                        lblWhatsApp.Visible = False
                        Me.txtWhatsAppNo.Visible = False
                    End If
                End If
            End If

            ' i counts the visible rows, judged by the control in column 0 of each row. Rows with
            ' an empty column 0 are neither collapsed nor counted.
            Dim i As Integer = 0
            Dim j As Integer = 0
            For j = 0 To tlpLedger.RowCount - 1
                If tlpLedger.GetControlFromPosition(0, j) IsNot Nothing Then
                    If Not tlpLedger.GetControlFromPosition(0, j).Visible Then
                        ' Hiding a control leaves its row's height in place, so the row is
                        ' switched to an absolute height of 0 to close the gap.
                        tlpLedger.RowStyles(j).SizeType = SizeType.Absolute
                        tlpLedger.RowStyles(j).Height = 0
                    Else
                        i = i + 1
                    End If
                End If
            Next
            ' Rows 31 and 32 are collapsed from the SMS labels' visibility directly, whatever the
            ' column-0 scan found for those rows.
            If Not lblSMSScheme.Visible Then
                tlpLedger.RowStyles(31).SizeType = SizeType.Absolute
                tlpLedger.RowStyles(31).Height = 0
            End If
            If Not lblSendWelcomeSMS.Visible Then
                tlpLedger.RowStyles(32).SizeType = SizeType.Absolute
                tlpLedger.RowStyles(32).Height = 0
            End If
            ' Scrolling is switched off first and turned back on only when 11 or more visible rows
            ' were counted. For example, 8 visible rows leave scrolling off, and 12 turn it on.
            tlpLedger.AutoScroll = False
            tlpLedger.VerticalScroll.Visible = False
            If i >= 11 Then tlpLedger.AutoScroll = True
        Catch ex As Exception
            ' Any failure during setup is shown in a message box, so the form still opens with
            ' whatever visibility was set before the error.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The order of steps matters: the combo boxes are filled before loadgeneralsettings runs, so
    ''' the settings can hide controls that are already populated.
    ''' </summary>
    Public Sub frmLedger_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = frmMDIParent.Icon
        ' A language failure is reported in its own Try, so the rest of the setup still runs.
        Try
            Dim lang As New mylanguage
            lang.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        Try
            ' The price list and area controls are shown or hidden from application-wide flags
            ' rather than from the settings string.
            cboPriceList.Visible = DCSApp.BlnPriceList : lblPriceList.Visible = DCSApp.BlnPriceList
            CboArea.Visible = DCSApp.Blnarea : lblArea.Visible = DCSApp.Blnarea
            loadcontrol(CboArea, "Select areaid, area from tblarea order by areaid", False, False, True, False)
            ' Declares a local rs, so this loop reads its own record set rather than the rs the
            ' other methods here reuse.
            Dim rs As New sqlControl
            rs.Open("Select ID, OfferName, BlnDefaultOffer from tblOffer order by ID")
            cboCustomerCard.Items.Clear()
            Do While Not rs.eof
                cboCustomerCard.AddItem(rs("OfferName"), rs("ID"), rs("ID"), -1)
                ' Appending "" turns a null column into an empty string, and Val of that gives 0.
                ' If several offers are flagged as default, the last one read wins.
                If Val(rs("BlnDefaultOffer") & "") = 1 Then DefaultOfferID = rs("ID")
                rs.MoveNext()
            Loop
            ' "<NONE>" is added after the offers, so it is always the last item, with ID 0.
            cboCustomerCard.AddItem("<NONE>", 0, "<NONE>", 0)

            If cboCustomerCard.Items.Count = 0 Then
                cboCustomerCard.SelectedIndex = 0
            Else
                ' Selects the item whose data matches DefaultOfferID.
                cboCustomerCard.SelectItem(DefaultOfferID)
            End If
            loadcontrol(cboPriceList, "Select Distinct PLID, PRICELISTNAME from tblPriceList where ActiveStatus=1 order by PLID", False, False, True, False)
            ' Lists only the states of the application's current country, sorted by name.
            loadcontrol(cmbState, "Select StateID, State from tblStates where CountryID=" & DCSApp.CountryID & " Order by State", False, False, False, False)
            ' Each HSN entry is shown as its code joined by a hyphen to the first 7 characters of
            ' its description, with HSNID as the item data that loadtaxgrid uses later.
            loadcontrol(cboHNSCODE, "Select HSNID, HSNCODE +'-'+left(HSNDECRIPTION,7) as HSNCODE from tblHSNCODE order by HSNCODE", False, False, False, False)
            cboAccountGroup.SelectedIndex = 0
            loadgeneralsettings()
            PANELOpeningBalance.Visible = False
            ' The Delete button column is inserted at index ColumnCount, which places it after all
            ' existing grid columns. Every button shows the same "Delete" text.
            Dim dgvbutCol As New DataGridViewButtonColumn
            dgvbutCol.UseColumnTextForButtonValue = True
            dgvbutCol.CellTemplate.Style.BackColor = Color.Red
            dgvbutCol.Text = "Delete"
            dgvbutCol.HeaderText = "Delete"
            dgvOpening.Columns.Insert(dgvOpening.ColumnCount, dgvbutCol)
            lblTotalAmount.ForeColor = Color.Blue
            lblAmount.ForeColor = Color.Blue
            lblopenning.BackColor = Color.LightBlue
            lblopenning.ForeColor = Color.Black
            lblTotalAmount.BackColor = Color.Black
            lblTotalAmount.ForeColor = Color.WhiteSmoke
            ' Tax mode 1 shows a single VAT% field and hides the SGST and CGST pairs. Mode 2 shows
            ' all three GST fields. Any other mode leaves the labels as designed.
            If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                lblIGST.Text = "VAT%"
                lblSGST.Visible = False
                lblCGST.Visible = False
                txtSGSTPer.Visible = False
                txtCGSTPer.Visible = False
            ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                lblIGST.Text = "IGST %"
                lblSGST.Text = "SGST %"
                lblSGST.Visible = True
                txtSGSTPer.Visible = True
                lblCGST.Text = "CGST %"
                txtCGSTPer.Visible = True
                lblCGST.Visible = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' For each row already in dgvOpening, rebuilds the cost centre combo in column 0 by running
    ''' the cost centre query again and adding every name.
    ''' </summary>
    Public Sub loadOpeningdetails()
        Dim cbo As New DataGridViewComboBoxCell
        For i As Integer = 0 To dgvOpening.Rows.Count - 1
            cbo = dgvOpening.Rows(i).Cells(0)
            ' Clearing the items first keeps repeat calls from adding each cost centre name twice.
            cbo.Items.Clear()
            rs.Open("Select CCID,CCNAME from tblCostCentre")
            Do While Not rs.eof
                cbo.Items.Add(rs("CCNAMe"))
                rs.MoveNext()
            Loop
        Next
        dgvOpening.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvOpening.AutoGenerateColumns = False
        ' The opening balance text box is disabled once the grid has been prepared.
        txtOpen.Enabled = False
    End Sub

    Private Sub tabledger_Click(sender As Object, e As EventArgs)

        Dim ObjtreeLedger As New Treeviewdatafil
    End Sub
    ''' <summary>
    ''' Looks up the tax class linked to the selected HSN code through a subquery, using the combo's
    ''' item data (HSNID) for the selected index.
    ''' </summary>
    Public Sub loadtaxgrid()
        Try
            rs.Open("Select * from tbltaxclass where TaxclassId=(select TaxclassId from tblHSNCode where HSNID=" & cboHNSCODE.ItemData(cboHNSCODE.SelectedIndex) & ")")
            If Not rs.eof Then
                'IGST, SGST, CGST 
                If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                    lblIGST.Text = "VAT%"
                    txtIGSTPer.Text = rs("VAT")
                    lblSGST.Visible = False
                    lblCGST.Visible = False
                    txtSGSTPer.Visible = False
                    txtCGSTPer.Visible = False
                ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                    lblIGST.Text = "IGST %"
                    txtIGSTPer.Text = rs("IGSTTAXPER")
                    lblSGST.Text = "SGST %"
                    lblSGST.Visible = True
                    txtSGSTPer.Visible = True
                    txtSGSTPer.Text = rs("SGSTTAXPER")
                    lblCGST.Text = "CGST %"
                    txtCGSTPer.Visible = True
                    lblCGST.Visible = True
                    txtCGSTPer.Text = rs("CGSTTAXPER")
                End If
            Else
                ' When the HSN code has no matching tax class, all three boxes are set to 0 so
                ' that values from an earlier selection do not remain.
                txtIGSTPer.Text = 0
                txtSGSTPer.Text = 0
                txtCGSTPer.Text = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Hands all of the work to ResaveAll.
    ''' </summary>
    Private Sub btnResaveAll_Click(sender As Object, e As EventArgs) Handles btnResaveAll.Click
        ResaveAll()
    End Sub
End Class
