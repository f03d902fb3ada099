Imports DCSCustomControls

Partial Class frmTouchEntry

#Region "Window and bill header"
    Private Sub WindowClose_Click(sender As Object, e As EventArgs) Handles WindowClose.Click
        Me.Close()
    End Sub

    ''' <summary>The settings button of the title bar opens and closes the settings panel.</summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        If panelSettings.Visible Then
            panelSettings.Visible = False
        Else
            panelSettings.Left = Me.Width - panelSettings.Width - 10
            panelSettings.Top = mainPanel.Top + 60
            panelSettings.Visible = True
            panelSettings.BringToFront()
        End If
    End Sub

    ''' <summary>A tap on the bottom strip of the settings panel closes the panel.</summary>
    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        panelSettings.Visible = False
    End Sub

    ''' <summary>The voucher date stays inside the financial year.</summary>
    Private Sub dtpVchDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpVchDate.ValueChanged
        Try
            If dtpVchDate.Value < DCSApp.FyStartDate Then dtpVchDate.Value = DCSApp.FyStartDate
            If dtpVchDate.Value > DCSApp.FyEndDate Then dtpVchDate.Value = DCSApp.FyEndDate
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The effective date stays inside the financial year, as the voucher date does.</summary>
    Private Sub DtpEffectiveDate_ValueChanged(sender As Object, e As EventArgs) Handles DtpEffectiveDate.ValueChanged
        Try
            If DtpEffectiveDate.Value < DCSApp.FyStartDate Then DtpEffectiveDate.Value = DCSApp.FyStartDate
            If DtpEffectiveDate.Value > DCSApp.FyEndDate Then DtpEffectiveDate.Value = DCSApp.FyEndDate
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtNarration_TextChanged(sender As Object, e As EventArgs) Handles txtNarration.TextChanged
        ' A narration typed on a saved bill must be saved before the bill prints again.
        If Me.ActiveControl Is txtNarration Then blnIsWindowDirty = True
    End Sub

    Private Sub lblOtherexpense_Click(sender As Object, e As EventArgs) Handles lblOtherexpense.Click
        ' The other-expense ledger is chosen only on sales and purchases.
        If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 2 Then
            GrpLedger.Visible = True
            CmbLedger.Visible = True
            CmbLedger.Focus()
        End If
    End Sub

    Private Sub btnF12_Click(sender As Object, e As EventArgs) Handles btnF12.Click
        SearchParty()
    End Sub

    Private Sub lblBalanceAfterReturn_Click(sender As Object, e As EventArgs) Handles lblBalanceAfterReturn.Click
        If btnReturn.Visible Then btnReturn_Click(sender, e)
    End Sub

    Private Sub lblBalanceAfterReturn_TextChanged(sender As Object, e As EventArgs) Handles lblBalanceAfterReturn.TextChanged
        ' Red when the return is worth more than the bill, so the difference is paid back.
        lblBalanceAfterReturn.ForeColor = IIf(Val(lblBalanceAfterReturn.Text) < 0, Color.Red, Color.Yellow)
    End Sub

    ''' <summary>The item search list is bound on the window's own thread, which owns the grid.</summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Me.Invoke(New MethodInvoker(AddressOf BindSubwindow))
        mblnBackGroundWorkCompleted = True
    End Sub
#End Region

#Region "Mode of payment"
    ''' <summary>A tapped payment button sets the mode of payment of the bill.</summary>
    Private Sub optCash_Click(sender As Object, e As EventArgs) Handles optCash.Click, optCard.Click, optMixed.Click, OptCredit.Click, optCounter.Click
        Select Case True
            Case sender Is optCash : SetMOPToButton("Cash")
            Case sender Is optCard : SetMOPToButton("Card")
            Case sender Is optMixed : SetMOPToButton("Mixed")
            Case sender Is OptCredit : SetMOPToButton("Credit")
            Case Else : SetMOPToButton("Counter")
        End Select
        txtpartyoutstanding.Text = GetOutstandingAmount(True)
        txtSearch.Focus()
    End Sub

    ''' <summary>The checked payment button keeps the thick border.</summary>
    Private Sub optCash_CheckedChanged(sender As Object, e As EventArgs) Handles optCash.CheckedChanged, optCard.CheckedChanged, optMixed.CheckedChanged, OptCredit.CheckedChanged
        Dim opt As RadioButton = CType(sender, RadioButton)
        opt.FlatAppearance.BorderSize = IIf(opt.Checked, 5, 0)
    End Sub

    Private Sub cmbMOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMOP.SelectedIndexChanged
        ' What a credit customer owes includes this bill only on credit.
        txtpartyoutstanding.Text = GetOutstandingAmount(True)
    End Sub

    Private Sub cmbMOP_GotFocus(sender As Object, e As EventArgs) Handles cmbMOP.GotFocus
        If cmbMOP.Enabled Then cmbMOP.DroppedDown = True
    End Sub

    Private Sub cmbMOP_LostFocus(sender As Object, e As EventArgs) Handles cmbMOP.LostFocus
        ' The payment buttons follow a mode picked from the list.
        If cmbMOP.SelectedIndex >= 0 Then SetMOPToButton(cmbMOP.Text)
    End Sub

    Private Sub lblPaymentMode_MouseDown(sender As Object, e As MouseEventArgs) Handles lblPaymentMode.MouseDown
        If cmbMOP.Enabled Then cmbMOP.Focus()
    End Sub
#End Region

#Region "Items"
    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Enter_Click(btnEnter, e)
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            btnItemSearch_Click(sender, e)
        End If
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' '*' is the delete key of the grid's button column and never part of a code.
        If e.KeyChar = "*" Then e.Handled = True
    End Sub

    Private Sub lblActiveSearh_Click(sender As Object, e As EventArgs) Handles lblActiveSearh.Click
        ' Focus goes to the box the keypad is typing into.
        Select Case lblActiveSearh.Text.ToUpper
            Case "PARTY" : txtpartySearch.Focus()
            Case "MOBILE" : txtMobileNo.Focus()
            Case "DISCOUNTAMOUNT" : txtDiscAmount.Focus()
            Case "DISCOUNTPERCENTAGE" : txtDiscper.Focus()
            Case Else : txtSearch.Focus()
        End Select
    End Sub

    ''' <summary>Tapping the selected item's name adds it, as Enter does.</summary>
    Private Sub lblSelected_Click(sender As Object, e As EventArgs) Handles lblSelected.Click
        txtSearchItem_KeyDown(txtSearchItem, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub TXTqTY_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TXTqTY.Validating
        Try
            ' With negative stock warned or blocked, a quantity beyond the stock on hand is told.
            If mytrans.intnegativeAWB = 1 Or mytrans.intnegativeAWB = 2 Then
                If Val(lblQoh.Tag & "") > 0 AndAlso Val(TXTqTY.Text) > Val(lblQoh.Tag & "") Then
                    NotifyIcon("Negative Qty", "Actual Qty is " & lblQoh.Tag & ". you are trying to enter " & TXTqTY.Text & ". Kindly Make sure Enough qty is available", 5000)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellContentClick
        ' The rate keys of the keypad edit the row last touched.
        If e.RowIndex >= 0 Then Mrowindex = e.RowIndex
    End Sub

    Private Sub dgvItem_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellValueChanged
        Try
            ' Only a quantity or rate edited in the grid recalculates the bill.
            If mblnInCalcTotal OrElse Me.ActiveControl IsNot dgvItem Then Exit Sub
            If e.ColumnIndex = cQty Or e.ColumnIndex = cRate Then
                dgvItem.CommitEdit(DataGridViewDataErrorContexts.Commit)
                CALCTOTAL()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvItem_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvItem.DataError
        MsgBox("The Value entered in Row " & e.RowIndex + 1 & " and column " & dgvItem.Columns(e.ColumnIndex).HeaderText & " is not correct format. Please correct it", MsgBoxStyle.Critical)
        e.Cancel = True
        e.ThrowException = False
    End Sub
#End Region

#Region "Gift voucher"
    Private Sub txtGiftVoucherNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGiftVoucherNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            RedeemGiftVoucher()
            txtSearch.Focus()
        End If
    End Sub

    Private Sub txtGiftVoucherNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtGiftVoucherNo.Validating
        RedeemGiftVoucher()
    End Sub

    Private Sub txtGiftVoucherNo_TextChanged(sender As Object, e As EventArgs) Handles txtGiftVoucherNo.TextChanged
        ' Clearing the number takes the voucher off the bill.
        If txtGiftVoucherNo.Text.Trim = "" AndAlso Val(txtGvDiscount.Text) <> 0 Then
            txtGvDiscount.Text = ""
            CALCTOTAL()
        End If
    End Sub

    ''' <summary>
    ''' An active gift voucher valid on the voucher date is valued into txtGvDiscount and taken off
    ''' the bill; any other number is refused and cleared.
    ''' </summary>
    Private Sub RedeemGiftVoucher()
        Try
            If txtGiftVoucherNo.Text.Trim = "" Then Exit Sub
            Dim rsGift As New sqlControl
            rsGift.AddParam("@No", txtGiftVoucherNo.Text.Trim)
            rsGift.AddParam("@VchDate", dtpVchDate.Value.Date)
            rsGift.Open("SELECT GiftVoucherNo FROM tblGiftVoucher WHERE GiftVoucherNo=@No AND STATUS='ACTIVE' AND @VchDate BETWEEN GiftVchStartDate AND GiftVchEndDate")
            If rsGift.eof Then
                NotifyIcon("GiftVoucher", "The Gift voucher is invalid /invalid redeem period or already redeemed", 5000)
                txtGiftVoucherNo.Text = ""
                txtGvDiscount.Text = ""
            Else
                fillOffersTogrid("")
            End If
            CALCTOTAL()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region

#Region "Held, cancelled and convertible bills"
    ''' <summary>
    ''' A list mode chosen from code (a tap is handled by the button's Click) loads its list: held
    ''' bills of this counter, or the cancelled bills of this voucher type.
    ''' </summary>
    Private Sub btnholdshow_CheckedChanged(sender As Object, e As EventArgs) Handles btnholdshow.CheckedChanged, btnCancelledShow.CheckedChanged
        Dim opt As RadioButton = CType(sender, RadioButton)
        If Not opt.Checked OrElse Me.ActiveControl Is opt Then Exit Sub
        If opt Is btnholdshow Then
            ShowHoldBills()
        Else
            cmbVchtype.Items.Clear()
            cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1)
            cmbVchtype.SelectedIndex = 0
            LOADCONVERTVOUCHERS("", "")
        End If
    End Sub

    Private Sub BtnAllShow_CheckedChanged(sender As Object, e As EventArgs) Handles BtnAllShow.CheckedChanged
        Try
            LOADCONVERTVOUCHERS(txtSearchVchNo.Text, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Transform lists the open bills of every sales, purchase and note voucher type.</summary>
    Private Sub btntransform_CheckedChanged(sender As Object, e As EventArgs) Handles btntransform.CheckedChanged
        If Not btntransform.Checked Then Exit Sub
        cmbVchtype.Items.Clear()
        loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,ParentID from tblvchtype where ParentID in (1,2,3,4,5,6,16,18) order by vchtype", False, False, True, False)
        txtSearchVchNo.Items.Clear()
        LOADCONVERTVOUCHERS("")
    End Sub

    Private Sub btntransform_Click(sender As Object, e As EventArgs) Handles btntransform.Click
        LOADCONVERTVOUCHERS(txtSearchVchNo.Text, "")
    End Sub

    Private Sub DGVBillSearch_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBillSearch.CellContentClick
        ' A ticked Processed box counts at once, not only when the cell is left.
        If e.RowIndex >= 0 AndAlso DGVBillSearch.Columns.Contains("Processed") AndAlso e.ColumnIndex = DGVBillSearch.Columns("Processed").Index Then
            DGVBillSearch.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
#End Region

#Region "Print and messages"
    Private Sub btnTestPrint1_Click(sender As Object, e As EventArgs) Handles btnTestPrint1.Click
        TestPrintScheme(cmbPrintScheme1)
    End Sub

    Private Sub btnTestPrint2_Click(sender As Object, e As EventArgs) Handles btnTestPrint2.Click
        TestPrintScheme(cmbPrintScheme2)
    End Sub

    ''' <summary>Previews the open bill with the chosen print scheme.</summary>
    Private Sub TestPrintScheme(ByVal cmbScheme As ComboBoxDCS)
        Try
            If cmbScheme.SelectedIndex < 0 OrElse Val(cmbScheme.ItemData(cmbScheme.SelectedIndex)) <= 0 Then
                MsgBox("Print Schemes not loaded", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If FillPrintDetails(True, True, 1) = False Then Exit Sub
            Wp = New frmWindowsPrintDesigner
            Wp.SetformType(mytrans.MParentVchTypeID, Val(cmbScheme.ItemData(cmbScheme.SelectedIndex)), mytrans.MVchTypeID, cmbScheme.Text, True, False)
            Wp.Show()
            Wp.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Sends the bill text to the customer's mobile through the voucher type's SMS API.</summary>
    Private Sub btnSMS_Click(sender As Object, e As EventArgs) Handles btnSMS.Click
        Dim strUser As String = "", strPassword As String = "", strBody As String = "", strAPI As String = ""
        Try
            GetEmailIDwithPassword("SMS", mytrans.MVchTypeID, strUser, strPassword, strBody, "", strAPI)
            If strAPI = "" Then
                MessageBox.Show("Cant send SMS now .Default SMS is not set in this application.", "SalesSMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf txtMobileNo.Text.Trim = "" Then
                MessageBox.Show("Cant send SMS now .Customer is not having valid Mobile No.", "SalesSMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                getresponse(APIDataReplacement("SMS", strAPI, strBody, strUser, strPassword))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

End Class
