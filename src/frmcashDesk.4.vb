' Drives a payment-split dialog for one bill. Loadwindow stores the caller's cash-desk object and
' pole display settings, fills the ledger combos and shapes the layout by mode of payment. In edit
' mode it refills the tender boxes from the saved TBLCASHDESKDETAILS row. calcBalance is the
' single place where the payable, credit and balance figures are worked out, and the tender boxes'
' TextChanged handlers call it. LED8Display sends the total or the change to a serial pole
' display. Loadwindow must run before anything else, because it sets MstrMOP and the LED8 fields
' that calcBalance and LED8Display read.
#Region "IMPORTS"
Imports System.Math
Imports System.Data.SqlClient
#End Region

Partial Public Class frmcashDesk
    Inherits Form

    ''' <summary>
    ''' CashDesk is kept in MyCashDesk, and a blank party name or ID is written back into it. The
    ''' three LED8 values are stored first so that any LED8Display call later in this method can use
    ''' them.
    ''' </summary>
    Sub Loadwindow(ByRef CashDesk As clsCashDesk, ByVal LED8_BlnPoleDisplayEnabled As Boolean, ByVal LED8_Port As String, ByVal LED8_BitPerSecond As Integer)
        Try
            MyCashDesk = CashDesk
            MLED8_BlnPoleDisplayEnabled = LED8_BlnPoleDisplayEnabled
            MLED8_Port = LED8_Port
            MLED8_BitPerSecond = LED8_BitPerSecond
            ' Fills the card, wallet, coupon, cheque and bank-transfer combos and preselects their
            ' default ledgers before any saved values are applied over them.
            LoadCombo()

            If Trim(CashDesk.StrPartyName) = "" Then
                CashDesk.StrPartyName = "<Customer>"
            End If
            If Trim(CashDesk.IntPartyID) = "" Then
                ' A missing party falls back to ID 100. That value is below the 102 threshold used
                ' further down, so a bill with no party cannot take credit.
                CashDesk.IntPartyID = 100
            End If

            MblnEditMode = CashDesk.blnEditMode

            ''setup compatibility with sales bill
            IntVchTypeID = 0
            IntINVID = 0
            ' The voucher type and RefId tie this desk to its sales bill. Both are reused below to
            ' leave that same bill out of the exchange-short lookup.
            IntVchTypeID = CashDesk.VchTypeid
            IntINVID = CashDesk.RefId
            MMobileNo = CashDesk.MobileNo
            Dim CashDeskSetting As String = DCSApp.CashDeskSettings
            ' Applied again after the values are loaded, so visibility reflects the final state of
            ' the controls.
            SetVisibleControl(CashDeskSetting, True, False)

            If CashDesk.StrMOP.ToUpper = "Cash".ToUpper Then
                Me.Height = 425
                ' MstrMOP is kept upper-case because calcBalance compares it against "CASH" and
                ' "CARD".
                MstrMOP = "CASH"
            Else
                Me.Height = 425
                MstrMOP = CashDesk.StrMOP.ToUpper
            End If
            Text = "CASH DESK - " & CashDesk.StrMOP.ToUpper
            Me.StartPosition = FormStartPosition.CenterParent

            ' Touch keyboard mode widens the form, shows the on-screen backspace and opens on the
            ' first tab with focus in the cash box.
            If CashDesk.KeyBoardmode = "Touch" Then
                TabControl1.SelectedIndex = 0
                BackSpace.Visible = True
                Me.Width = 915
                Me.Height = 425
                btnSave.Text = "Save"
                BtnClose.Text = "Close"
                txtCash.Focus()
            End If

            ' The credit combo holds only the bill's own party, so index 0 is that party's ledger
            ' when the query returns a row.
            loadcontrol(cmbCreditLedger, "select lid,laliasname from tblledger where LID=" & CashDesk.IntPartyID, False, False, True, False)
            cmbCreditLedger.SelectedIndex = 0

            ' A pure cash sale blanks every non-cash tender so that none of them count in
            ' calcBalance.
            If CashDesk.StrMOP.ToUpper = "CASH" Then
                cmbCreditNo.Enabled = False
                txtCredit.Enabled = False

                txtCredit.Text = ""
                txtCard.Text = ""
                txtCardNo.Text = ""
                txtCardCommission.Text = ""

                txtWallets.Text = ""
                cmbWalletsNo.Text = ""
                txtWalletsCommission.Text = ""

                txtCoupons.Text = ""
                cmbCouponsNo.Text = ""

                txtCheque.Text = ""
                cmbChequeNo.Text = ""
                dtpChequeDate.Value = Now

                txtBankTransfer.Text = ""
                cmbBankTransferNo.Text = ""
                txtBankTransferCommission.Text = ""

                lblBalanceValue.Text = ""
                txtCash.Text = ""

                txtExchangeShortBalance.Text = ""
                txtExchangeShort.Text = ""
                txtExchangeShort.Text = ""
                txtUSD.Text = ""
                txtSAR.Text = ""
                txtBHD.Text = ""
                txtAED.Text = ""
                txtKWD.Text = ""
                txtOMR.Text = ""
                txtCurrency.Text = ""

            ElseIf CashDesk.StrMOP.ToUpper = "MIXED" Or CashDesk.StrMOP.ToUpper = "CREDIT" Then
                ' Credit is enabled only for party IDs of 102 and above.
                If CashDesk.IntPartyID < 102 Then
                    cmbCreditNo.Enabled = False
                    txtCredit.Enabled = False
                Else
                    cmbCreditNo.Enabled = True
                    txtCredit.Enabled = True
                End If
            End If
            ' The carried exchange-short balance starts at 0. It is replaced only when a mobile
            ' number exists, the exchange-short box is checked and an earlier record is found.
            txtExchangeShortBalance.Text = 0
            lblExchanegShort.Visible = False
            txtExchangeShort.Visible = False
            txtExchangeShort.Enabled = False
            If MMobileNo <> "" Then
                If chkExchangeShort.CheckState = CheckState.Checked Then
                    lblExchanegShort.Visible = chkExchangeShort.CheckState
                    txtExchangeShort.Visible = chkExchangeShort.CheckState
                    txtExchangeShort.Enabled = True

                    ' For a new bill (RefId 0), this takes the customer's latest record by invoice
                    ' ID, excluding this voucher. For an existing bill it also requires a lower
                    ' invoice ID, so later bills do not feed back into an older one. Single quotes
                    ' in the mobile number are doubled before it goes into the SQL text.
                    If CashDesk.RefId = 0 Then
                        rs.Open("Select top 1 ExchangeShort as ExchangeShort from tblCashDeskdetails where MObileNo='" & Replace(MMobileNo, "'", "''") & "' AND NOT (VCHTYPEID =" & CashDesk.VchTypeid & " AND inVid=" & CashDesk.RefId & ") ORDER BY INVID DESC")
                    Else
                        rs.Open("Select top 1 ExchangeShort as ExchangeShort from tblCashDeskdetails where MObileNo='" & Replace(MMobileNo, "'", "''") & "' AND inVid<" & CashDesk.RefId & " AND NOT (VCHTYPEID =" & CashDesk.VchTypeid & " AND inVid=" & CashDesk.RefId & ") ORDER BY INVID DESC")
                    End If
                    If Not rs.eof Then
                        txtExchangeShortBalance.Text = rs("ExchangeShort")
                    End If
                End If
            End If

            ' Errors here show a plain message box, while failures in the earlier setup are caught
            ' by the outer handler with the product name as title.
            Try
                If MblnEditMode Then
                    ' Edit mode reloads the saved split for this invoice ID. Zero amounts appear
                    ' as blank, except credit and bill amount, which appear as 0.
                    rs.Open("select * from TBLCASHDESKDETAILS where invid =" & CashDesk.RefId)
                    If Not rs.eof Then
                        ' IIf evaluates both branches, so the Format call runs even when the
                        ' amount is zero.
                        lblBillAmountValue.Text = IIf(Val(rs.fields("Billamount")) = 0, 0, Format(Val(rs.fields("BillAmount")), DCSApp.GBizAmt))
                        txtCredit.Text = IIf(Val(rs.fields("CreditAmount")) = 0, 0, Format(Val(rs.fields("CreditAmount")), DCSApp.GBizAmt))
                        cmbCreditLedger.SelectItem(CInt(rs.fields("CreditLID")))
                        cmbCreditNo.Text = IIf(Val(rs.fields("CreditNotes")) = 0, "", rs.fields("CreditNotes"))
                        If cmbCreditNo.Text = "0" Then cmbCreditNo.Text = ""

                        txtCard.Text = IIf(Val(rs.fields("CardAmount")) = 0, "", Format(Val(rs.fields("CardAmount")), DCSApp.GBizAmt))
                        If txtCard.Text = "0" Then txtCard.Text = ""
                        cmbCardLedger.SelectItem(CInt(rs.fields("CardLID")))
                        txtCardNo.Text = IIf(Val(rs.fields("CardNotes")) = 0, "", rs.fields("CardNotes"))
                        If txtCardNo.Text = "0" Then txtCardNo.Text = ""
                        txtCardCommission.Text = IIf(Val(rs.fields("CardCommision")) = 0, "", rs.fields("CardCommision"))

                        txtWallets.Text = IIf(Val(rs.fields("WalletsAmount")) = 0, "", Format(Val(rs.fields("walletsAmount")), DCSApp.GBizAmt))
                        cmbWalletsLedger.SelectItem(CInt(rs.fields("WalletsLID")))
                        cmbWalletsNo.Text = IIf(Val(rs.fields("WalletsNotes")) = 0, "", rs.fields("WalletsNotes"))
                        txtWalletsCommission.Text = IIf(Val(rs.fields("WalletsCommision")) = 0, "", rs.fields("WalletsCommision"))

                        txtCoupons.Text = IIf(Val(rs.fields("CouponsAmount")) = 0, "", Format(Val(rs.fields("CouponsAmount")), DCSApp.GBizAmt))
                        cmbCouponsLedger.SelectItem(CInt(rs.fields("CouponsLID")))
                        cmbCouponsNo.Text = IIf(Val(rs.fields("CouponsNotes")) = 0, "", rs.fields("CouponsNotes"))

                        txtCheque.Text = IIf(Val(rs.fields("ChequeAmount")) = 0, "", Format(Val(rs.fields("ChequeAmount")), DCSApp.GBizAmt))
                        cmbChequeLedger.SelectItem(CInt(rs.fields("ChequeLID")))
                        cmbChequeNo.Text = IIf(Val(rs.fields("ChequeNotes")) = 0, "", rs.fields("ChequeNotes"))
                        dtpChequeDate.Value = Now

                        txtBankTransfer.Text = IIf(Val(rs.fields("BankTransferAmount")) = 0, "", Format(Val(rs.fields("BanktransferAmount")), DCSApp.GBizAmt))
                        cmbBankTransferLedger.SelectItem(CInt(rs.fields("BankTransferLID")))
                        ' The bank-transfer ledger is also set through SelectedValue, in addition
                        ' to SelectItem.
                        cmbBankTransferLedger.SelectedValue = CInt(rs.fields("BankTransferLID"))
                        cmbBankTransferNo.Text = IIf(Val(rs.fields("BankTransfernotes")) = 0, "", rs.fields("BankTransfernotes"))
                        txtBankTransferCommission.Text = IIf(Val(rs.fields("BanktransferCommision")) = 0, "", rs.fields("BanktransferCommision"))

                        lblBalanceValue.Text = IIf(Val(rs.fields("BalanceAmount")) = 0, "", Format(Val(rs.fields("balanceAmount")), DCSApp.GBizAmt))
                        txtCash.Text = IIf(Val(rs.fields("Cash")) = 0, "", rs.fields("Cash"))
                        txtExchangeShort.Text = IIf(Val(rs.fields("ExchangeShort")) = 0, "", Format(Val(rs.fields("ExchangeShort")), DCSApp.GBizAmt))

                        txtSAR.Text = ""
                        txtBHD.Text = ""
                        txtAED.Text = ""
                        txtKWD.Text = ""
                        txtOMR.Text = ""
                        txtCurrency.Text = ""
                        ' This mid-load recalculation can overwrite the credit just loaded: in
                        ' non-CASH mode it becomes the remaining balance, or 0 when credit is
                        ' unchecked or no credit ledger is selected.
                        calcBalance()
                        ' A bill reopened as CASH discards the saved non-cash amounts, even though
                        ' they were loaded just above.
                        If CashDesk.StrMOP.ToUpper = "CASH" Then
                            cmbCreditNo.Enabled = False
                            txtCredit.Enabled = False

                            txtCredit.Text = 0
                            txtCard.Text = 0
                            txtCardNo.Text = ""
                            txtCardCommission.Text = ""

                            txtWallets.Text = ""
                            cmbWalletsNo.Text = ""
                            txtWalletsCommission.Text = ""

                            txtCoupons.Text = ""
                            cmbCouponsNo.Text = ""

                            txtCheque.Text = ""
                            cmbChequeNo.Text = ""
                            dtpChequeDate.Value = Now

                            txtBankTransfer.Text = ""
                            cmbBankTransferNo.Text = ""
                            txtBankTransferCommission.Text = ""

                            lblBalanceValue.Text = ""
                            txtExchangeShort.Text = ""
                        End If
                    Else
                        ' No saved row exists for this invoice, so the combos are reset to their
                        ' default ledgers.
                        LoadCombo()
                    End If
                Else
                    clearControl()
                End If

                ' The bill amount always comes from the caller, overriding any saved BillAmount.
                ' Setting this text fires lblBillAmountValue_TextChanged, which runs calcBalance
                ' once before the explicit call below.
                lblBillAmountValue.Text = Format(CashDesk.dBLbILLaMOUNT, DCSApp.GBizAmt)
                calcBalance()
                SetVisibleControl(CashDeskSetting, True, False)

                If chkShowCurency.CheckState = CheckState.Unchecked Then TabControl1.SelectedIndex = 0
                ' A card sale has its card amount forced to the bill amount by calcBalance, so
                ' focus jumps straight to Save when it is usable.
                If MstrMOP.ToUpper = "CARD" Then
                    If btnSave.Enabled And btnSave.Visible Then btnSave.Focus()
                End If
                ' The pole display shows the bill total last, after calcBalance has shown the
                ' change.
                LED8Display(LED8CustomerDisplay.CustomerDispiayType.Total, lblBillAmountValue.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Any change to the bill amount recomputes the balance. Exceptions are ignored here, and
    ''' calcBalance already reports its own.
    ''' </summary>
    Private Sub lblBillAmountValue_TextChanged(sender As Object, e As EventArgs) Handles lblBillAmountValue.TextChanged
        Try
            calcBalance()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each combo gets its ledgers, then a "No Ledger Selected" entry with ID 0. After resetting to
    ''' that entry, the default ledger IDs from the app settings are selected. An empty setting
    ''' gives Val 0, which matches the placeholder. Any error leaves the combos partly filled
    ''' without a message.
    ''' </summary>
    Private Sub LoadCombo()
        Try
            cmbCardLedger.Items.Clear()
            cmbWalletsLedger.Items.Clear()
            cmbCouponsLedger.Items.Clear()
            cmbChequeLedger.Items.Clear()
            cmbBankTransferLedger.Items.Clear()
            Dim rs As New sqlControl
            ' A ledger flagged for several purposes is added to every matching combo. Bank ledgers
            ' serve card, bank transfer and cheque alike.
            rs.Open("select lid,laliasname,blnBank,blnWallet,blnCoupon from tblledger where blnBank=1 or blnWallet=1 or blnCoupon=1 order by laliasname")
            While Not rs.eof
                If Val(rs("blnBank")) = 1 Then
                    cmbCardLedger.AddItem(rs("LaliasName"), rs("lid"), "", -1)
                    cmbBankTransferLedger.AddItem(rs("LaliasName"), rs("lid"), "", -1)
                    cmbChequeLedger.AddItem(rs("LaliasName"), rs("lid"), "", -1)
                End If
                If Val(rs("blnCoupon")) = 1 Then
                    cmbCouponsLedger.AddItem(rs("LaliasName"), rs("lid"), "", -1)
                End If
                If Val(rs("blnWallet")) = 1 Then
                    cmbWalletsLedger.AddItem(rs("LaliasName"), rs("lid"), "", -1)
                End If
                rs.MoveNext()
            End While
            cmbCardLedger.AddItem("No Ledger Selected", 0, "", -1)
            cmbWalletsLedger.AddItem("No Ledger Selected", 0, "", -1)
            cmbCouponsLedger.AddItem("No Ledger Selected", 0, "", -1)
            cmbChequeLedger.AddItem("No Ledger Selected", 0, "", -1)
            cmbBankTransferLedger.AddItem("No Ledger Selected", 0, "", -1)

            cmbCardLedger.SelectItem(0)
            cmbWalletsLedger.SelectItem(0)
            cmbCouponsLedger.SelectItem(0)
            cmbChequeLedger.SelectItem(0)
            cmbBankTransferLedger.SelectItem(0)

            cmbCardLedger.SelectItem(CInt(Val(AppSettingsManage("CardledgerID", False, ""))))
            cmbWalletsLedger.SelectItem(CInt(Val(AppSettingsManage("WalletsLedgerID", False, ""))))
            cmbCouponsLedger.SelectItem(CInt(Val(AppSettingsManage("CouponsLedgerID", False, ""))))
            cmbCreditLedger.SelectItem(CInt(Val(AppSettingsManage("CreditLedgerID", False, ""))))
            cmbChequeLedger.SelectItem(CInt(Val(AppSettingsManage("ChequeLedgerID", False, ""))))
            cmbBankTransferLedger.SelectItem(CInt(Val(AppSettingsManage("BanktransferLedgerID", False, ""))))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes only when the user is typing in this box, so text set in code (for example by
    ''' calcBalance in CARD mode) does not start another recalculation.
    ''' </summary>
    Private Sub txtCard_TextChanged(sender As Object, e As EventArgs) Handles txtCard.TextChanged
        On Error Resume Next
        If ActiveControl.Name <> txtCard.Name Then Exit Sub
        calcBalance()
    End Sub

    Private Sub txtCashMixed_TextChanged(sender As Object, e As EventArgs)
        calcBalance()
    End Sub
    ''' <summary>
    ''' Worked example: bill 100, carried short 5, cash 50, card 20. The first balance is 105 − 70 =
    ''' 35. In non-CASH mode, with credit checked and enabled and a credit ledger ID above 0, credit
    ''' becomes 35 and the final balance and payable are 0. Otherwise credit is 0 and 35 remains.
    ''' </summary>
    Sub calcBalance()
        Try
            Dim curDayBalance As Double

            curDayBalance = Val(lblBillAmountValue.Text) + Val(txtExchangeShortBalance.Text)
            ' Provisional total due, bill plus carried exchange short. It is overwritten below by
            ' the amount still unpaid.
            txtPayableAmount.Text = Format(Val(lblBillAmountValue.Text) + Val(txtExchangeShortBalance.Text), DCSApp.GBizAmt)
            lblBalanceValue.Text = Format(Val(curDayBalance) - (Val(txtExchangeShort.Text) + Val(txtCash.Text) + Val(txtCurrency.Text) + Val(txtCard.Text) + Val(txtWallets.Text) + Val(txtCoupons.Text) + Val(txtBankTransfer.Text) + Val(txtCheque.Text)), DCSApp.GBizAmt)

            ' In every non-CASH mode, credit takes up whatever the tenders leave unpaid, provided
            ' credit is allowed and a real ledger is chosen.
            If MstrMOP.ToUpper <> "CASH" Then
                If chkCredit.Checked And txtCredit.Enabled And cmbCreditLedger.ItemData(cmbCreditLedger.SelectedIndex) > 0 Then
                    txtCredit.Text = Format(Val(lblBalanceValue.Text), DCSApp.GBizAmt)
                Else
                    txtCredit.Text = 0
                End If
            End If
            ' CARD mode pins the card tender to the bill amount alone, so the carried exchange
            ' short stays in the balance.
            If MstrMOP.ToUpper = "CARD" Then
                txtCard.Text = lblBillAmountValue.Text
            End If
            ' When tenders exceed the amount due, the balance is negative. Credit is clamped to 0,
            ' and the negative final balance is the change: bill 100, cash 120 gives −20.
            If Val(txtCredit.Text) < 0 Then
                txtCredit.Text = "0"
            End If
            ' The final balance now includes credit, so a fully credited bill shows 0.
            lblBalanceValue.Text = Format(Val(curDayBalance) - (Val(txtExchangeShort.Text) + Val(txtCash.Text) + Val(txtCurrency.Text) + Val(txtCard.Text) + Val(txtWallets.Text) + Val(txtCoupons.Text) + Val(txtBankTransfer.Text) + Val(txtCheque.Text) + Val(txtCredit.Text)), DCSApp.GBizAmt)
            ' Payable now holds the same remaining amount as the balance, with the terms summed in
            ' a different order.
            txtPayableAmount.Text = Val(lblBillAmountValue.Text) + Val(txtExchangeShortBalance.Text) - (Val(txtExchangeShort.Text) + Val(txtCurrency.Text) + Val(txtCard.Text) + Val(txtCredit.Text) + Val(txtCash.Text) + Val(txtWallets.Text) + Val(txtCoupons.Text) + Val(txtBankTransfer.Text) + Val(txtCheque.Text))
            txtPayableAmount.Text = Format(Val(txtPayableAmount.Text), DCSApp.GBizAmt)
            ' Every recalculation pushes the current change figure to the pole display.
            LED8Display(LED8CustomerDisplay.CustomerDispiayType.Change, lblBalanceValue.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' A new display object is created on each call, with the port and baud rate stored by
    ''' Loadwindow, one stop bit and 8 data bits. Nothing is sent when the pole display is disabled,
    ''' and failures show the full exception text.
    ''' </summary>
    Private Sub LED8Display(ByVal ShowType As LED8CustomerDisplay.CustomerDispiayType, ByVal Value As String)
        If MLED8_BlnPoleDisplayEnabled = False Then Exit Sub
        Try
            Dim Led8Diaplay As New LED8CustomerDisplay(MLED8_Port, MLED8_BitPerSecond, IO.Ports.StopBits.One, 8, ShowType)
            Led8Diaplay.DisplayData(Value)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the card box: recompute only while the user is typing here.
    ''' </summary>
    Private Sub txtWallets_TextChanged(sender As Object, e As EventArgs) Handles txtWallets.TextChanged
        On Error Resume Next
        If ActiveControl.Name <> txtWallets.Name Then Exit Sub
        calcBalance()
    End Sub

    Private Sub txtCoupons_TextChanged(sender As Object, e As EventArgs) Handles txtCoupons.TextChanged
        On Error Resume Next
        If ActiveControl.Name <> txtCoupons.Name Then Exit Sub
        calcBalance()
    End Sub

    Private Sub txtCheque_TextChanged(sender As Object, e As EventArgs) Handles txtCheque.TextChanged
        On Error Resume Next
        If ActiveControl.Name <> txtCheque.Name Then Exit Sub
        calcBalance()
    End Sub

    ''' <summary>
    ''' The last tender handler follows the same active-control check, so assignments in Loadwindow
    ''' and calcBalance never recompute through it.
    ''' </summary>
    Private Sub txtBankTransfer_TextChanged(sender As Object, e As EventArgs) Handles txtBankTransfer.TextChanged
        On Error Resume Next
        If ActiveControl.Name <> txtBankTransfer.Name Then Exit Sub
        calcBalance()
    End Sub

End Class
