' Finishes a cash-desk payment for an invoice. The save handler first checks that the tender
' covers the bill and that every payment channel holding an amount has a real ledger chosen. It
' then stores the chosen ledgers as app settings and builds SQL for tblcashDeskDetails into
' MyCashDesk: an insert statement, plus an update statement in edit mode. The statements are only
' stored here, not run, and they still carry the <CASHDESKMAXID> and <SALESREFID> tokens. The form
' then resets its inputs with clearControl, sets OK as its dialog result and closes. Validation
' must pass before SaveCardSettings, because that method reads every ledger combo's selected item.
Partial Public Class frmcashDesk
    Inherits System.Windows.Forms.Form

#Region "Veriables"
#End Region

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' A positive balance means the tender falls short of the bill. Both branches below end
            ' in Exit Sub, so any balance above zero blocks the save whatever the mode of payment.
            If Val(lblBalanceValue.Text) > 0 Then

                If MstrMOP = "CASH" Then
                    Dim cashNotifier As New notifier()
                    cashNotifier.shownotification("Cash Desk", "The Cash given is lesser than the invoice value. It cant be changed.")
                    txtCash.Focus()
                    Exit Sub
                ElseIf Val(lblBalanceValue.Text) > 0 Then
                    Dim cashNotifier As New notifier()
                    cashNotifier.shownotification("Cash Desk", "The Cash given is lesser than the invoice value. It cant be changed.")
                    If MstrMOP = "CASH" Then
                        txtCash.Focus()
                    End If
                    If MstrMOP = "CARD" Then
                        txtCard.Focus()
                    End If

                    Exit Sub
                End If
            End If

            ' With nothing selected, a NONE entry is added if the list is empty and the first item
            ' is selected. This gives the ItemData lookups in SaveCardSettings and in the SQL an
            ' index to read. A selected entry whose item data is below 1 counts as no ledger, and
            ' that is refused only when the card amount is above zero.
            If cmbCardLedger.SelectedIndex < 0 Then

                If cmbCardLedger.Items.Count = 0 Then
                    cmbCardLedger.AddItem("NONE", 0, "NONE", -1)
                End If

                cmbCardLedger.SelectedIndex = 0

            ElseIf Val(cmbCardLedger.ItemData(cmbCardLedger.SelectedIndex)) < 1 And Val(txtCard.Text) > 0 Then
                MsgBox("Please Select card ledger", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If


            ' Same rule for wallets: a wallet amount above zero needs a ledger whose item data is
            ' at least 1.
            If cmbWalletsLedger.SelectedIndex < 0 Then
                If cmbWalletsLedger.Items.Count = 0 Then
                    cmbWalletsLedger.AddItem("NONE", 0, "NONE", -1)
                End If

                cmbWalletsLedger.SelectedIndex = 0

            ElseIf Val(cmbWalletsLedger.ItemData(cmbWalletsLedger.SelectedIndex)) < 1 And Val(txtWallets.Text) > 0 Then
                MsgBox("Please Select wallet ledger", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If


            ' Same rule for coupons.
            If cmbCouponsLedger.SelectedIndex < 0 Then
                If cmbCouponsLedger.Items.Count = 0 Then
                    cmbCouponsLedger.AddItem("NONE", 0, "NONE", -1)
                End If

                cmbCouponsLedger.SelectedIndex = 0
            ElseIf Val(cmbCouponsLedger.ItemData(cmbCouponsLedger.SelectedIndex)) < 1 And Val(txtCoupons.Text) > 0 Then
                MsgBox("Please Select coupon ledger", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If


            ' Cheque follows the same rule but selects index 0 without adding a NONE entry first.
            If cmbChequeLedger.SelectedIndex < 0 Then
                cmbChequeLedger.SelectedIndex = 0
            ElseIf Val(cmbChequeLedger.ItemData(cmbChequeLedger.SelectedIndex)) < 1 And Val(txtCheque.Text) > 0 Then
                MsgBox("Please Select cheque ledger", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If


            ' Same rule for bank transfers.
            If cmbBankTransferLedger.SelectedIndex < 0 Then
                If cmbBankTransferLedger.Items.Count = 0 Then
                    cmbBankTransferLedger.AddItem("NONE", 0, "NONE", -1)
                End If

                cmbBankTransferLedger.SelectedIndex = 0
            ElseIf Val(cmbBankTransferLedger.ItemData(cmbBankTransferLedger.SelectedIndex)) < 1 And Val(txtBankTransfer.Text) > 0 Then
                MsgBox("Please Select bank transfer ledger", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If

            ' Runs only after every ledger check has passed, so only selections that passed
            ' validation are stored as defaults.
            SaveCardSettings()

            Try
                ' The stored exchange short folds in the exchange-short balance when the two have
                ' opposite signs. For example, balance 5 and short -3 give -(5 + 3) = -8, and
                ' balance -4 and short 2 give 4 + 2 = 6. Same signs or zeros keep the short
                ' unchanged.
                Dim exchageshort As Double = 0
                If Val(txtExchangeShortBalance.Text) > 0 And Val(txtExchangeShort.Text) < 0 Then
                    exchageshort = (Val((Val(txtExchangeShortBalance.Text) + (Val(txtExchangeShort.Text) * -1))) * -1)
                ElseIf Val(txtExchangeShortBalance.Text) < 0 And Val(txtExchangeShort.Text) > 0 Then
                    exchageshort = Val((Val(txtExchangeShortBalance.Text) * -1) + Val(txtExchangeShort.Text))
                Else
                    exchageshort = Val(txtExchangeShort.Text)
                End If

                ' The ID and INVID values are left as literal tokens. Text fields have single
                ' quotes doubled so they fit inside SQL string literals. The cheque date is
                ' concatenated in its default string form, so its format follows the current
                ' culture. ExchangeShort receives the computed value above, while Exchangebalance
                ' takes the label's raw value.
                MyCashDesk.strInsertSql = " insert into tblcashDeskDetails(ID,VchTypeID,INVID,CreditAmount,CreditLID,CreditNotes," _
                                                            & "CardAmount,CardLID,CardNotes,CardCommision,WalletsAmount,WalletsLID,WalletsNotes,WalletsCommision," _
                                                            & " CouponsAmount,CouponsLID,CouponsNotes,ChequeAmount,ChequeLID,ChequeNotes,ChequeDate,BankTransferAmount," _
                                                            & "BankTransferLID,BankTransfernotes,BanktransferCommision,Billamount,Cash,BalanceAmount,ExchangeShort," _
                                                            & " USDAmount, SARamount, bhdAmount, AEDAmount, KWDAmount, OMRAmount,CurrencyTotal,mobileno,Exchangebalance) values (<CASHDESKMAXID>," & Val(IntVchTypeID) & ",<SALESREFID>," _
                                                            & "" & Val(txtCredit.Text) & "," & Val(cmbCreditLedger.ItemData(cmbCreditLedger.SelectedIndex)) & " , '" & Replace(cmbCreditNo.Text, "'", "''") & "', " _
                                                            & "" & Val(txtCard.Text) & " ," & Val(cmbCardLedger.ItemData(cmbCardLedger.SelectedIndex)) & ",'" & Replace(txtCardNo.Text, "'", "''") & "' , " _
                                                            & "" & Val(txtCardCommission.Text) & ", " & Val(txtWallets.Text) & "," & Val(cmbWalletsLedger.ItemData(cmbWalletsLedger.SelectedIndex)) & ",'" & Replace(cmbWalletsNo.Text, "'", "''") & "'," _
                                                            & "" & Val(txtWalletsCommission.Text) & " , " & Val(txtCoupons.Text) & " , " & Val(cmbCouponsLedger.ItemData(cmbCouponsLedger.SelectedIndex)) & ",'" & Replace(cmbCouponsNo.Text, "'", "''") & "' , " _
                                                            & "" & Val(txtCheque.Text) & ", " & Val(cmbChequeLedger.ItemData(cmbChequeLedger.SelectedIndex)) & " , '" & Replace(cmbChequeNo.Text, "'", "''") & "' , " _
                                                            & "'" & dtpChequeDate.Value & "' , " & Val(txtBankTransfer.Text) & ", " & Val(cmbBankTransferLedger.ItemData(cmbBankTransferLedger.SelectedIndex)) & ", '" & Replace(cmbBankTransferNo.Text, "'", "''") & "'," _
                                                            & "" & Val(txtBankTransferCommission.Text) & ", " & (Val(lblBillAmountValue.Text)) & ", " & Val(txtCash.Text) & "," & Val(lblBalanceValue.Text) & "," & Val(exchageshort) & "," & Val(txtUSD.Text) & "," & Val(txtSAR.Text) & "," & Val(txtBHD.Text) & "," & Val(txtAED.Text) & "," & Val(txtKWD.Text) & "," & Val(txtOMR.Text) & "," & Val(txtCurrency.Text) & ",'" & Replace(MMobileNo.ToString(), "'", "''") & "'," & Val(lblExchangeShortBalance.Text) & ")"


                Dim id As Long
                ' In edit mode the row is matched by the invoice token and voucher type. The
                ' update rewrites every payment column but never touches ID or INVID.
                If MblnEditMode = True Then
                    id = CLng(Val(IntINVID))

                    MyCashDesk.strUpdateSql = "Update tblcashDeskDetails set exchangebalance=" & Val(lblExchangeShortBalance.Text) & ",mobileno='" & Replace(MMobileNo, "'", "''") & "', " _
                                                                & "VchTypeID =" & Val(IntVchTypeID) & ",CreditAmount=" & Val(txtCredit.Text) & ",CreditLID=" & Val(cmbCreditLedger.ItemData(cmbCreditLedger.SelectedIndex)) & " ,CreditNotes= '" & Replace(cmbCreditNo.Text, "'", "''") & "',CardAmount=" & Val(txtCard.Text) & "," _
                                                                & "CardLID=" & Val(cmbCardLedger.ItemData(cmbCardLedger.SelectedIndex)) & ",CardNotes='" & Replace(txtCardNo.Text, "'", "''") & "',CardCommision=" & Val(txtCardCommission.Text) & "," _
                                                                & "WalletsAmount=" & Val(txtWallets.Text) & ",WalletsLID=" & Val(cmbWalletsLedger.ItemData(cmbWalletsLedger.SelectedIndex)) & ",WalletsNotes='" & Replace(cmbWalletsNo.Text, "'", "''") & "',WalletsCommision=" & Val(txtWalletsCommission.Text) & ",CouponsAmount=" & Val(txtCoupons.Text) & ",CouponsLID=" & cmbCouponsLedger.ItemData(cmbCouponsLedger.SelectedIndex) & ",CouponsNotes='" & Replace(cmbCouponsNo.Text, "'", "''") & "',ChequeAmount=" & Val(txtCheque.Text) & ",ExchangeShort=" & Val(exchageshort) & ",ChequeLID= " & Val(cmbChequeLedger.ItemData(cmbChequeLedger.SelectedIndex)) & " ,ChequeNotes='" & Replace(cmbChequeNo.Text, "'", "''") & "',ChequeDate= '" & dtpChequeDate.Value & "',BankTransferAmount=" & Val(txtBankTransfer.Text) & "," _
                                                                & "BankTransferLID=" & Val(cmbBankTransferLedger.ItemData(cmbBankTransferLedger.SelectedIndex)) & ",BankTransfernotes='" & Replace(cmbBankTransferNo.Text, "'", "''") & "',BanktransferCommision=" & Val(txtBankTransferCommission.Text) & ",Billamount=" & Val(lblBillAmountValue.Text) & ",Cash=" & Val(txtCash.Text) & "," _
                                                                & "BalanceAmount=" & Val(lblBalanceValue.Text) & ",USDAmount=" & Val(txtUSD.Text) & ", SARamount=" & Val(txtSAR.Text) & ", bhdAmount=" & Val(txtBHD.Text) & ", AEDAmount=" & Val(txtAED.Text) & ", KWDAmount=" & Val(txtKWD.Text) & ", OMRAmount=" & Val(txtOMR.Text) & ",CurrencyTotal=" & Val(txtCurrency.Text) & "   where INVID=<SALESREFID> and VchTypeID=" & Val(IntVchTypeID)
                Else
                    ' In a new entry the id comes from GetMaxID over the id column of
                    ' tblcashDeskDetails.
                    id = GetMaxID("tblcashDeskDetails", "id", "", "")
                End If
                ' The reset happens before closing, so labels read 0 and text boxes are empty the
                ' next time this form instance is used.
                clearControl()
                ' Setting OK lets a caller using ShowDialog know the statements in MyCashDesk were
                ' built.
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Catch ex As Exception
                ' Errors while building the statements are shown without the product caption, and
                ' the form stays open.
                MessageBox.Show(ex.Message)
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the selected item data of all six ledger combos as app settings under fixed keys,
    ''' which then act as remembered defaults. Any exception is swallowed, so a failed write never
    ''' stops the save.
    ''' </summary>
    Private Sub SaveCardSettings()
        Try

            AppSettingsManage("CardledgerID", True, Val(cmbCardLedger.ItemData(cmbCardLedger.SelectedIndex)))
            AppSettingsManage("WalletsLedgerID", True, Val(cmbWalletsLedger.ItemData(cmbWalletsLedger.SelectedIndex)))
            AppSettingsManage("CouponsLedgerID", True, Val(cmbCouponsLedger.ItemData(cmbCouponsLedger.SelectedIndex)))
            AppSettingsManage("CreditLedgerID", True, Val(cmbCreditLedger.ItemData(cmbCreditLedger.SelectedIndex)))
            AppSettingsManage("ChequeLedgerID", True, Val(cmbChequeLedger.ItemData(cmbChequeLedger.SelectedIndex)))
            AppSettingsManage("BanktransferLedgerID", True, Val(cmbBankTransferLedger.ItemData(cmbBankTransferLedger.SelectedIndex)))

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Empties every amount, number and commission field. A ledger combo gets a "No Ledger
    ''' Selected" entry only when its list is empty; lists that already hold items keep their
    ''' current selection.
    ''' </summary>
    Private Sub clearControl()
        Try
            txtCredit.Text = ""
            If cmbCreditLedger.Items.Count = 0 Then
                cmbCreditLedger.AddItem("No Ledger Selected", 0, "", -1)
                cmbCreditLedger.Text = "No Ledger Selected"
                cmbCreditLedger.SelectItem(0)
            End If
            cmbCreditNo.Text = ""

            txtCard.Text = ""
            txtCash.Text = ""

            If cmbCardLedger.Items.Count = 0 Then
                cmbCardLedger.AddItem("No Ledger Selected", 0, "", -1)
                cmbCardLedger.Text = "No Ledger Selected"
                cmbCardLedger.SelectItem(0)
                ' When the mode is CARD and the list had to be filled, the selection then moves to
                ' MyCashDesk.defcardledgerid.
                If MstrMOP.ToUpper = "CARD" Then cmbCardLedger.SelectItem(MyCashDesk.defcardledgerid)
            End If
            txtCardNo.Text = ""
            txtCardCommission.Text = ""

            txtWallets.Text = ""
            If cmbWalletsLedger.Items.Count = 0 Then
                cmbWalletsLedger.AddItem("No Ledger Selected", 0, "", -1)
                cmbWalletsLedger.Text = "No Ledger Selected"
                cmbWalletsLedger.SelectItem(0)
            End If
            cmbWalletsNo.Text = ""
            txtWalletsCommission.Text = ""

            txtCoupons.Text = ""
            ' Unlike the other combos, the coupons combo's text is not set here.
            If cmbCouponsLedger.Items.Count = 0 Then
                cmbCouponsLedger.AddItem("No Ledger Selected", 0, "", -1)
                cmbCouponsLedger.SelectItem(0)
            End If

            cmbCouponsNo.Text = ""

            txtCheque.Text = ""
            If cmbChequeLedger.Items.Count = 0 Then
                cmbChequeLedger.AddItem("No Ledger Selected", 0, "", -1)
                cmbChequeLedger.Text = "No Ledger Selected"
                cmbChequeLedger.SelectItem(0)
            End If
            cmbChequeNo.Text = ""
            ' The cheque date resets to the current date and time.
            dtpChequeDate.Value = Now()

            txtBankTransfer.Text = ""
            If cmbBankTransferLedger.Items.Count = 0 Then
                cmbBankTransferLedger.AddItem("No Ledger Selected", 0, "", -1)
                cmbBankTransferLedger.Text = "No Ledger Selected"
                cmbBankTransferLedger.SelectItem(0)
            End If
            cmbBankTransferNo.Text = ""
            txtBankTransferCommission.Text = ""
            ' The tab headers are hidden after a reset.
            TabControl1.HideTabs = True
            txtExchangeShort.Text = ""
            txtUSD.Text = ""
            txtSAR.Text = ""
            txtBHD.Text = ""
            txtAED.Text = ""
            txtKWD.Text = ""
            txtOMR.Text = ""
            txtCurrency.Text = ""
            ' The integer 0 is converted to the text "0", so later Val reads of these labels give
            ' 0 and the positive-balance check in btnSave_Click passes.
            lblBillAmountValue.Text = 0
            lblBalanceValue.Text = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
