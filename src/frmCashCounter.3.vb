' Event handlers for a cash-counter form. It collects unpaid 'Counter' sales and returns for one
' date into the dvgSelectedBill grid, totals them and works out the balance left after payments.
' Ticking column 0 of dgvSales or dgvreturn, or entering a bill number in txtBillNo, calls
' getAllSalesAndRetrun, which rebuilds dvgSelectedBill from the database and then runs
' CalculateTotalSales. The payment boxes call CreditCal only while the user is typing in them.
' GSales, set from the tab control, decides which grid a typed bill number is looked up in.
' FillPrintDetails loads the shared gobjprint object, and btnDelete removes the voucher's ledger
' rows and updates tblsales.
Imports DCSCustomControls
Partial Public Class frmCashCounter
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Passes GetPendingBills a filter on the cost-centre ID held in itemData for the selected
    ''' entry.
    ''' </summary>
    Private Sub cboCostCentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCostCentre.SelectedIndexChanged
        Try


            Dim str As String
            ' The fragment starts with "and" and has spaces at both ends, so it can be added to
            ' the end of an existing WHERE clause.
            str = " and Tblsales.CCID = " & cboCostCentre.itemData(cboCostCentre.SelectedIndex) & " "
            GetPendingBills(str)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    ''' <summary>
    ''' Clicking the tick column of the returns grid rebuilds the selected-bill list from every
    ''' ticked sale and return.
    ''' </summary>
    Private Sub dgvreturn_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvreturn.CellContentClick
        Dim narr As String
        ' A header click has RowIndex -1 and cannot be indexed into Rows.
        If e.RowIndex < 0 Then Exit Sub
        narr = ""

        narr = dgvreturn.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        If e.ColumnIndex = 0 Then
            ' Moving the current cell to column 3 and back to column 0 commits the checkbox edit,
            ' so Cells(0).Value holds the new tick before the list is rebuilt.
            dgvreturn.CurrentCell = dgvreturn.Rows(e.RowIndex).Cells(e.ColumnIndex + 3)
            dgvreturn.CurrentCell = dgvreturn.Rows(e.RowIndex).Cells(e.ColumnIndex)
            getAllSalesAndRetrun(" And Isnull(blnCashPaid,0) = 0 ")
        End If

    End Sub

    Private Sub dgvSales_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSales.CellContentClick
        ' Any run-time error in this handler is passed over, and execution continues with the next
        ' statement.
        On Error Resume Next
        Dim narr As String
        ' The event is ignored unless dgvSales is the active control.
        If Me.ActiveControl.Name <> dgvSales.Name Then Exit Sub

        If e.RowIndex < 0 Then Exit Sub
        narr = ""

        narr = dgvSales.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        If e.ColumnIndex = 0 Then
            dgvSales.CurrentCell = dgvSales.Rows(e.RowIndex).Cells(e.ColumnIndex + 3)
            dgvSales.CurrentCell = dgvSales.Rows(e.RowIndex).Cells(e.ColumnIndex)
            getAllSalesAndRetrun(" And Isnull(blnCashPaid,0) = 0 ")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds dvgSelectedBill from the ticked rows of both grids. StrblnCashpaid is a SQL
    ''' fragment added to each WHERE clause; every caller shown passes the unpaid-only filter.
    ''' </summary>
    Private Sub getAllSalesAndRetrun(ByVal StrblnCashpaid As String)
        Try

            Dim i As Integer
            Dim ctr As Integer


            ' The last grid row is the empty new-row placeholder, so the list is cleared only when
            ' there is at least one real row.
            If dvgSelectedBill.Rows.Count - 1 > 0 Then

                Dim cnt As Integer
                ' Rows are removed from the last real row down to 0, so the indices still to be
                ' removed stay valid. Example: Count 4 removes rows 2, 1 and 0.
                cnt = dvgSelectedBill.Rows.Count - 2
                For ctr = cnt To 0 Step -1
                    dvgSelectedBill.Rows.RemoveAt(ctr)
                    dvgSelectedBill.Refresh()
                Next
            End If
            Dim cnts As Integer
            ' The loop stops at Count - 2 so it skips the new-row placeholder.
            For i = 0 To dgvSales.Rows.Count - 2
                If dgvSales.Rows(i).Cells(0).Value = True Then
                    dvgSelectedBill.Rows.Add()
                    ' The placeholder stays last, so the row just added sits at Count - 2.
                    ctr = dvgSelectedBill.Rows.Count - 2
                    ' Sales are vouchers whose type has ParentId 1, matched by the InvId in column
                    ' 2, the chosen date, and not cancelled. The form-level rs is reused for each
                    ' query.
                    rs.Open("Select  invid , InvNo , InvDate ,Party , MOP , UserNarration,tblsales.SystemName,CashDiscount,Discount,ItemDiscounttotal,OtherExpense,BillAmt,LedgerId, tblsales.VchType  from tblsales,Tblvchtype   where tblsales.vchtypeId =Tblvchtype.vchtypeId and  Tblvchtype.ParentId = 1 and  MOP ='Counter' " & StrblnCashpaid & "  and InvId = " & Val(Me.dgvSales.Rows(i).Cells(2).Value) & " " & " and invdate = '" & dtpVchDate.Value & "' and isnull(Cancelled,0) = 0   order  by tblsales.VchType")

                    If rs.eof() = False Then
                        ' The 14 fields are copied by position into columns 0 to 13, so the grid's
                        ' column order must match the select list. BillAmt lands in column 11.
                        For cnts = 0 To 13

                            dvgSelectedBill.Rows(ctr).Cells(cnts).Value = rs.fields(cnts)
                        Next
                    End If
                End If
            Next
            For i = 0 To dgvreturn.Rows.Count - 2
                If dgvreturn.Rows(i).Cells(0).Value = True Then
                    dvgSelectedBill.Rows.Add()

                    ctr = dvgSelectedBill.Rows.Count - 2
                    ' Returns use ParentId 3, and their BillAmt is negated, so column 11 is
                    ' negative for returns.
                    rs.Open("Select  invid , InvNo , InvDate ,Party , MOP , UserNarration,tblsales.SystemName,CashDiscount,Discount,ItemDiscounttotal,OtherExpense,(BillAmt*-1) as BillAmt,LedgerId, tblsales.VchType  from tblsales,Tblvchtype   where tblsales.vchtypeId =Tblvchtype.vchtypeId and  Tblvchtype.ParentId = 3 and  MOP ='Counter' " & StrblnCashpaid & "  and InvId = " & Val(Me.dgvreturn.Rows(i).Cells(2).Value) & " " & " and invdate = '" & dtpVchDate.Value & "' and isnull(Cancelled,0) = 0   order  by tblsales.VchType")

                    If rs.eof() = False Then
                        For cnts = 0 To 13

                            dvgSelectedBill.Rows(ctr).Cells(cnts).Value = rs.fields(cnts)
                        Next
                    End If
                End If
            Next
            ' Totals are recalculated after every rebuild.
            CalculateTotalSales()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub
    ''' <summary>
    ''' Tab jumps to the cash box. Enter looks the typed bill number up in the grid chosen by
    ''' GSales.
    ''' </summary>
    Private Sub txtBillNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBillNo.KeyDown
        Try


            If e.KeyCode = Keys.Tab Then
                txtCashAmount.Focus()
                ' SuppressKeyPress stops the Tab key from also moving focus by the normal tab
                ' order.
                e.SuppressKeyPress = True
            End If


            ' Key code 13 is Enter.
            If e.KeyCode = 13 Then
                ' VB "And" does not short-circuit, so all three conditions are always evaluated.
                If txtBillNo.Text.ToString <> "" And dgvSales.Rows.Count > 0 And GSales = 1 Then

                    For i As Integer = 0 To dgvSales.Rows.Count - 2
                        ' The bill number in column 3 is compared without regard to case. Only the
                        ' first matching row is ticked, and the box is cleared after a match.
                        If dgvSales.Rows(i).Cells(3).Value.ToString.ToUpper = txtBillNo.Text.ToString.ToUpper Then

                            dgvSales.Rows(i).Cells(0).Value = True
                            getAllSalesAndRetrun(" And Isnull(blnCashPaid,0) = 0 ")
                            txtBillNo.Text = ""
                            LabelDCS5.Focus()
                            Exit For
                        End If
                    Next
                End If
                ' The box is emptied after a sales match, so this returns block does not run again
                ' on the same key press.
                If txtBillNo.Text.ToString <> "" And dgvreturn.Rows.Count > 0 And GSales = 0 Then
                    For i As Integer = 0 To dgvreturn.Rows.Count - 2
                        If dgvreturn.Rows(i).Cells(3).Value.ToString.ToUpper = txtBillNo.Text.ToString.ToUpper Then

                            dgvreturn.Rows(i).Cells(0).Value = True
                            getAllSalesAndRetrun(" And Isnull(blnCashPaid,0) = 0 ")
                            txtBillNo.Text = ""
                            LabelDCS5.Focus()
                            Exit For
                        End If
                    Next
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    ''' <summary>
    ''' Splits column 11 of the selected bills by sign into the sales and returns totals, then sets
    ''' the balance.
    ''' </summary>
    Private Sub CalculateTotalSales()
        Try
            txtSalesTotal.Text = 0
            txtReturnTotal.Text = 0

            Dim i As Integer
            For i = 0 To dvgSelectedBill.Rows.Count - 1
                ' Zero amounts take the return branch, but they add nothing to it.
                If dvgSelectedBill.Rows(i).Cells(11).Value > 0 Then
                    txtSalesTotal.Text = Val(txtSalesTotal.Text) + Val(dvgSelectedBill.Rows(i).Cells(11).Value)

                Else
                    txtReturnTotal.Text = Val(txtReturnTotal.Text) + Val(dvgSelectedBill.Rows(i).Cells(11).Value)

                End If
            Next
            ' Returns are summed as negatives and shown as positives. Example: amounts 500, 300
            ' and -200 give sales 800, returns 200 and balance 600.
            txtReturnTotal.Text = Val(txtReturnTotal.Text) * -1
            txtbalance.Text = Val(txtSalesTotal.Text) - Val(txtReturnTotal.Text)
            lblTotalAmount.Text = Val(txtbalance.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub txtBillNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBillNo.TextChanged

    End Sub

    ''' <summary>
    ''' Recomputes the net total and the amount still due, formatted with DCSApp.GBizAmt.
    ''' </summary>
    Private Sub CreditCal()
        Try

            ' Example: sales 800, returns 200 and discount 50 give a total of 550.
            lblTotalAmount.Text = Format(Val(txtSalesTotal.Text) - Val(txtReturnTotal.Text) - Val(txtDiscountAmount.Text), DCSApp.GBizAmt)
            ' Continuing the example, cash 300 and card 100 with no wallet or other payment leave
            ' a balance of 150.
            txtbalance.Text = Format(Val(lblTotalAmount.Text) - Val(txtCashAmount.Text) - Val(txtCardAmount.Text) - Val(txtWalletAmount.Text) - Val(txtOtherPayment.Text), DCSApp.GBizAmt)


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub txtDiscountAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscountAmount.TextChanged
        ' The recalculation runs only when the user is editing this box, not when its text is set
        ' by code.
        If Me.ActiveControl.Name <> txtDiscountAmount.Name Then Exit Sub
        CreditCal()

    End Sub

    Private Sub txtCardAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCardAmount.TextChanged
        If Me.ActiveControl.Name <> txtCardAmount.Name Then Exit Sub
        CreditCal()
    End Sub

    Private Sub txtWalletAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWalletAmount.TextChanged
        If Me.ActiveControl.Name <> txtWalletAmount.Name Then Exit Sub
        CreditCal()
    End Sub

    Private Sub txtOtherPayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherPayment.TextChanged
        If Me.ActiveControl.Name <> txtOtherPayment.Name Then Exit Sub
        CreditCal()
    End Sub

    Private Sub txtCashAmount_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCashAmount.GotFocus
        ' Both focus handlers set the same bold 17-point font.
        txtCashAmount.Font = New Font("Tahoma", 17, FontStyle.Bold)
        txtCashAmount.MyFont = New Font("Tahoma", 17, FontStyle.Bold)

    End Sub

    Private Sub txtCashAmount_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCashAmount.LostFocus
        txtCashAmount.Font = New Font("Tahoma", 17, FontStyle.Bold)
        txtCashAmount.MyFont = New Font("Tahoma", 17, FontStyle.Bold)
    End Sub

    Private Sub txtCashAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCashAmount.TextChanged
        If Me.ActiveControl.Name <> txtCashAmount.Name Then Exit Sub
        CreditCal()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Opens the search on saved cash-counter vouchers, newest InvId first.
        mdlMain.ShowSearch(Me, "SELECT  InvId, InVNo, InVDate FROM  tblCashPaymentCounter Order  by InVId desc ", MVchType, MVchTypeID, "", "", Date.MinValue, Date.MinValue)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        mdlMain.LoadForm("EDIT WINDOW", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub btnsettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsettings.Click
        mdlMain.LoadForm("VCHTYPE", True, MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub btnVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVersion.Click
        ' Toggles the print-settings panel and centres it on the form.
        panelPrintSettings.Visible = Not panelPrintSettings.Visible
        panelPrintSettings.Left = (Me.Width - panelPrintSettings.Width) / 2
        panelPrintSettings.Top = (Me.Height - panelPrintSettings.Height) / 2
        panelPrintSettings.BringToFront()


    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click
        GSales = 1
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click
        GSales = 0
    End Sub


    ''' <summary>
    ''' Tab index 0 is the sales tab (GSales 1); any other tab is the returns tab (GSales 0).
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedIndex = 0 Then
            GSales = 1
        Else
            GSales = 0
        End If
    End Sub


    Private Sub btnCloseprintSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseprintSettings.Click
        panelPrintSettings.Visible = False
    End Sub

    ''' <summary>
    ''' Fills gobjprint from the form fields and from the bill list saved for the voucher whose id
    ''' is in txtVchNo.Tag.
    ''' </summary>
    Private Sub FillPrintDetails(Optional ByVal blnPreview As Boolean = False)
        Try
            ' The arrays are sized with 200 spare entries. NoOfItems is reset later to the number
            ' of bills actually loaded.
            gobjprint.NoOfItems = dvgSelectedBill.RowCount + 200
            With gobjprint
                ReDim .NetVal(gobjprint.NoOfItems)
                ReDim .BillNos(gobjprint.NoOfItems)

                ReDim .SlNo(gobjprint.NoOfItems)

                .InvDate = Format(dtpVchDate.Value, "dd/MMM/yyyy")
                .invno = txtVchNo.Text
                .InvTime = Format(DCSApp.AppDate, "hh:mm tt")
                .PageHeader = UCase(mytrans.MVchType)
                .CostCentre = cboCostCentre.Text
                .SalesMan = cboSalesMan.Text
                .GrossAmount = Format(Val(txtSalesTotal.Text), DCSApp.GBizAmt)

                .ReturnAmt = Format(Val(txtReturnTotal.Text), DCSApp.GBizAmt)


                .Cash = Format(Val(txtCashAmount.Text), DCSApp.GBizAmt)
                .RefNO = txtrefNo.Text

                .CreditAmount = Format(Val(txtbalance.Text), DCSApp.GBizAmt)

                .CardAmount = Format(Val(txtCardAmount.Text), DCSApp.GBizAmt)
                .WalletsAmount = Format(Val(txtWalletAmount.Text), DCSApp.GBizAmt)


                .Discount = Format(Val(txtDiscountAmount.Text), DCSApp.GBizAmt)

                .NetValAmt = Format(Val(lblTotalAmount.Text), DCSApp.GBizAmt)
                .OtherExpense = Format(Val(txtOtherPayment.Text), DCSApp.GBizAmt)


                .BillAmount = Format(Val(lblTotalAmount.Text), DCSApp.GBizAmt)


                Dim rs As sqlControl
                rs = New sqlControl
                Dim ItemID As Long, blnShowDescription As Boolean, blnShowSerialNo As Boolean

                ' This default stays in place when there is no matching report row or
                ' CharWidthSerialNo is null.
                ItemID = 43

                ' Reads the 'DOS' report settings of the print scheme selected in cmbPrintScheme1.
                rs.Open("Select CharWidthSerialNo,BlnShowSerialNo ,blnShowDescription from tblReportXML where REportID=" & Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)) & " and ReportName = 'DOS'")
                If rs.eof() = False Then
                    If IsDBNull(rs.fields("BlnShowDescription")) = False Then blnShowDescription = IIf(Val(rs.fields("BlnShowDescription")) = 1, True, False)
                    If IsDBNull(rs.fields("BlnShowSerialNo")) = False Then blnShowSerialNo = IIf(Val(rs.fields("BlnShowSerialNo")) = 1, True, False)
                    If IsDBNull(rs.fields("CharWidthSerialNo")) = False Then ItemID = Val(rs.fields("CharWidthSerialNo"))
                End If

                gobjprint.RateTotal = 0
                gobjprint.GrossAmountInc = 0
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Dim rsPrint As sqlControl
        Dim strSQL As String

        Dim i As Long

        Try
            rsPrint = New sqlControl
            ' If no voucher with this id is saved, printing stops with a message.
            rsPrint.Open("Select InvIds from tblCashPaymentCounter Where Invid = " & Val(txtVchNo.Tag))
            If rsPrint.eof() = True Then


                MsgBox("Please choose sales to take print", MsgBoxStyle.Critical, Nothing)

                Exit Sub
            End If

            ' The stored InvIds string is placed inside the IN list as one quoted literal, with
            ' embedded quotes doubled. Amounts with ParentID other than 1 are negated.
            strSQL = "SELECT     InvNo , (case when ParentID = 1 then  BillAmt  else billamt * -1 end ) as BillAmount, ParentID  FROM tblsales , tblVchType  Where tblsales.VchTypeID =tblVchType.VchTypeID    and InvID in ('" & Convert.ToString(rsPrint.fields("InvIds")).Replace("'", "''") & "')"
            ' The print arrays are filled from index 1, and index 0 is left unset.
            i = 1
            Dim rs As sqlControl
            rs = New sqlControl
            rs.Open(strSQL)
            Do While rs.eof = False
                With gobjprint
                    .SlNo(i) = i
                    .BillNos(i) = rs.fields("InvNo")
                    .NetVal(i) = Format(Val(rs.fields("BillAmount")), DCSApp.GBizAmt)
                End With
                i = i + 1
                rs.MoveNext()
            Loop
            ' i is one past the last bill written, so i - 1 is the number of bills.
            gobjprint.NoOfItems = i - 1
            gobjprint.SlNoTot = i - 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub cmbPrintScheme1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrintScheme1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' After the user confirms, deletes the voucher's tblvoucher rows and sets blnCashpaid to 1 on
    ''' the invoices it listed. Any exception is discarded without a message.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try


            If MsgBox("Are you sure you want to delete this voucher", vbYesNo + vbQuestion) = vbYes Then

                Dim lngVchID As Long

                lngVchID = Val(Me.txtVchNo.Tag)
                Dim rsDelete As New sqlControl
                Dim strVchIDs As String, StrVchNo As String
                ' Fills strVchIDs with the voucher's invoice ids, which are used as the IN list
                ' below.
                GetInvidsandInvNos(strVchIDs, StrVchNo)

                rsDelete.Execute("Delete from tblvoucher where refid=" & lngVchID & " and vchtypeID=" & mytrans.MVchTypeID)
                ' Invid is cast to varchar so that it can be compared with the string list in
                ' strVchIDs.
                rsDelete.Execute("Update tblsales set blnCashpaid = 1 where cast(Invid as Varchar(100)) in (" & strVchIDs & ")")
            End If
        Catch ex As Exception
        End Try


    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    Private Sub txtSalesTotal_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtrefNo_TextChanged(sender As Object, e As EventArgs) Handles txtrefNo.TextChanged

    End Sub
End Class
