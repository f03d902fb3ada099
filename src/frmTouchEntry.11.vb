' Runs the hold-and-convert panel of the touch entry form. It can put the current bill on hold,
' list held, cancelled or other vouchers in a grid, and pull the checked ones into the current
' bill. btnHold_Click either saves a bill that has a balance in hold form, or opens panelHold and
' fills it through ShowHoldBills and LOADCONVERTVOUCHERS. btnOKHold_Click reads the grid's checked
' "Processed" rows and then does one of two things: it reopens one voucher through LoadWindow, or
' it passes a comma-separated InvId list to ProcessConversion. ProcessConversion copies header
' fields and grouped item lines from the source tables into the form's controls and then calls
' CALCTOTAL.
Imports System.Data.SqlClient
Imports BarcodeFree
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Linq
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does one of two jobs depending on the balance. With a balance it saves the bill in hold
    ''' form; with none it opens the panel for browsing held bills.
    ''' </summary>
    Private Sub btnHold_Click(sender As Object, e As EventArgs) Handles btnHold.Click

        Cursor = Cursors.WaitCursor

        ' Val returns 0 for empty or non-numeric text, so a blank balance label opens the panel
        ' instead of saving.
        If Val(lblBalance.Text) > 0 Then
            Dim blnEdit As Boolean = False
            ' Edit mode is read before btnSave_Click runs, so the close decision below uses the
            ' mode the bill had when HOLD was pressed. The notification check instead reads the
            ' mode after saving.
            blnEdit = mytrans.BlnEditMode
            ' Set before the shared save handler is invoked so that handler can see it; the print
            ' button is hidden for the same save.
            Hold = "Hold"
            btnPrint.Visible = False
            btnSave_Click(sender, e)

            If mytrans.BlnEditMode = False Then
                mdlMain.NotifyIcon("Bill HOLD", "This Bill Put on HOLD. Invoice Number assigned.Click HOLD button when window is in new mode (Zero amount) ", 5000)
            End If
            ' A bill that was being edited closes the form once it is held. Exit Sub skips the
            ' cursor reset because the form is gone.
            If blnEdit = True Then
                Close()
                Exit Sub
            End If

        Else
            panelHold.Visible = True
            panelHold.BringToFront()
            panelHold.BackColor = My.Settings.MyContrastColor
            ' Centres the panel horizontally. Since its height is then set to Height - 75, the top
            ' works out to (Height - 75 - (Height - 75)) / 2 = 0.
            panelHold.Left = (Width - panelHold.Width) / 2
            panelHold.Height = Height - 75
            panelHold.Top = (Height - 75 - panelHold.Height) / 2
            ' Seeds the voucher-type combo with the current type. ShowHoldBills below clears it
            ' and adds the same item again.
            cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, "", -1)
            cmbVchtype.SelectedIndex = 0
            ' Lets the panel paint before the grid is filled.
            Application.DoEvents()

            ' Marks the hold view as active. btnOKHold_Click tests this to decide to reopen a
            ' single voucher instead of converting.
            btnholdshow.Checked = True
            ShowHoldBills()
            Application.DoEvents()
        End If

        ' Reached on both branches except the edit-mode close path.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies the grid selection. In the hold or cancelled views it opens one voucher; in the
    ''' notes, order, quotation and transform views it merges every checked voucher into the current
    ''' bill.
    ''' </summary>
    Private Sub btnOKHold_Click(sender As Object, e As EventArgs) Handles btnOKHold.Click
        Try
            Dim selectedindex As Integer, iLedgerID As Integer
            ' Converting is refused while a bill is open for editing, as the message explains.
            If mytrans.BlnEditMode Then
                MsgBox("Please open a new bill and try to convert or processs. Converting on a edited bill will result in loss of details in the bill.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If DGVBillSearch.CurrentCell Is Nothing Then Exit Sub

            selectedindex = Convert.ToInt64(DGVBillSearch.CurrentCell.RowIndex)
            ' Only rows before the last grid row count as a selection; choosing the last row does
            ' nothing.
            If selectedindex < DGVBillSearch.Rows.Count - 1 Then
                ' Starts with the current row's first cell, but each checked "Processed" row
                ' overwrites it, so the last checked row wins. For example, with the current row
                ' 12 and rows 5 and 9 checked, 9 is used.
                iLedgerID = Val(DGVBillSearch.Rows(selectedindex).Cells(0).Value)

                For Each ro In DGVBillSearch.Rows
                    If ro.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                        iLedgerID = Val(ro.Cells(0).Value.ToString())
                    End If
                Next

                If btnholdshow.Checked Or btnCancelledShow.Checked Then
                    LoadWindow(mytrans.MVchType, True, iLedgerID, "", False, mytrans.MParentVchTypeID, -1, -1, False)
                Else
                    Dim dgvr As New DataGridViewRow
                    Dim strVchDetails As String
                    lblSelectedVChIDS.Text = ""
                    ' Builds two lists from the checked rows: their IDs in lblSelectedVChIDS and
                    ' "InvNo-dd/MMM/yy" labels in strVchDetails. Each entry is prefixed with a
                    ' comma, so checked IDs 5 and 9 give ",5,9".
                    For Each ropart In DGVBillSearch.Rows
                        If ropart.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                            lblSelectedVChIDS.Text = lblSelectedVChIDS.Text & "," & ropart.Cells(0).Value.ToString
                            strVchDetails = strVchDetails & "," & ropart.Cells(DGVBillSearch.Columns("InvNo").Index).Value & "-" & Format(CDate(ropart.Cells(DGVBillSearch.Columns("InvDate").Index).Value), "dd/MMM/yy")
                        End If
                    Next
                    ' Drops the leading comma, turning ",5,9" into "5,9" for ProcessConversion.
                    ' strVchDetails keeps its leading comma when shown.
                    If mdlMain.myleft(lblSelectedVChIDS.Text, 1) = "," Then lblSelectedVChIDS.Text = Mid(lblSelectedVChIDS.Text, 2, (lblSelectedVChIDS.Text.Length - 1))
                    If mdlMain.myright(lblSelectedVChIDS.Text, 1) = "," Then lblSelectedVChIDS.Text = Mid(lblSelectedVChIDS.Text, 0, lblSelectedVChIDS.Text.Length - 1)

                    If btnCancelledShow.Checked Or btnholdshow.Checked Then
                        LoadWindow(mytrans.MVchType, True, iLedgerID, "", False, mytrans.MParentVchTypeID, -1, -1, False)

                    ElseIf btnNotesProcessing.Checked Then
                        ProcessConversion("NOTES", lblSelectedVChIDS.Text)
                        txtDeliveryNoteDetails.Text = strVchDetails
                    ElseIf Me.btnOrder.Checked Then
                        ProcessConversion("ORDER", lblSelectedVChIDS.Text)
                        txtOrderDetails.Text = strVchDetails
                    ElseIf Me.btnQuotation.Checked Then
                        ProcessConversion("QUOTATION", lblSelectedVChIDS.Text)
                        txtOrderDetails.Text = strVchDetails

                    ElseIf Me.btntransform.Checked Then
                        ' The target voucher type comes from the selected combo item's data. Types
                        ' 1, 3, 0 and RetailQuotation read from the sales tables, types 2 and 4
                        ' from purchase, and types 5, 6 and 16 from the stock journal. Any other
                        ' type converts nothing.
                        Dim vchTypeId = Val(cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex))
                        If vchTypeId = 1 Or vchTypeId = 3 Or vchTypeId = 0 Or vchTypeId = VchType.RetailQuotation Then
                            ProcessConversion("QUOTATION", lblSelectedVChIDS.Text)
                            txtOrderDetails.Text = strVchDetails
                        ElseIf vchTypeId = 2 Or vchTypeId = 4 Then
                            ProcessConversion("PURCHASE", lblSelectedVChIDS.Text)
                        ElseIf vchTypeId = 5 Or vchTypeId = 6 Or vchTypeId = 16 Then
                            ProcessConversion("NOTES", lblSelectedVChIDS.Text)
                            txtOrderDetails.Text = strVchDetails
                        End If
                    End If
                End If
                ' The panel closes after either path, including when no conversion branch matched.
                panelHold.Visible = False
            End If
        Catch ex As Exception
            ' Any failure, such as a missing "Processed", "InvNo" or "InvDate" column or a
            ' non-date InvDate, is shown as a message and the panel stays open.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the current bill from one or more source vouchers. SourceVchTYpe picks the header and
    ''' item tables, and InvIDs is a comma list such as "5,9".
    ''' </summary>
    Public Sub ProcessConversion(SourceVchTYpe As String, InvIDs As String)
        ' Every piece must be numeric, so the IN clauses below receive only numbers. "5,9" passes,
        ' while "5,x" or "5,,9" (which has an empty piece) leaves without changing the form.
        If InvIDs.Trim() = "" Then
            Exit Sub
        End If
        For Each strInvID As String In InvIDs.Split(","c)
            If Not IsNumeric(strInvID.Trim()) Then Exit Sub
        Next


        Try
            Dim oDB As New sqlControl
            Dim PurchaseTable = "", PurchaseItemTable = ""
            Dim blnBillWise As Boolean
            ' Maps the source kind to its header and item tables. NOTES also locks the item grid.
            ' An unknown kind leaves both names empty.
            Select Case SourceVchTYpe
                Case "NOTES"
                    PurchaseTable = "tblStockJournal"
                    PurchaseItemTable = "tblStockJournalItem"
                    dgvItem.Enabled = False
                Case "PURCHASE"
                    PurchaseTable = "tblPurchase"
                    PurchaseItemTable = "tblPurchaseItem"
                Case "ORDER"
                    PurchaseTable = "tblOrder"
                    PurchaseItemTable = "tblOrderItem"
                Case "QUOTATION", "SALES"
                    PurchaseTable = "tblSales"
                    PurchaseItemTable = "tblSalesItem"
            End Select

            ' TOP 1 ordered by InvDate, InvNo takes party and header fields from the earliest
            ' selected invoice only. If 5 predates 9, the party comes from 5. The ledger join
            ' supplies the account name.
            oDB.Open("SELECT top 1   BlnHold,    ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.LedgerId, S.Party, S.PartyAddress, S.PartyGSTIN, " &
                           "S.StateID, S.BillType, S.partyCode, S.MobileNo, S.Email, S.Prefix, S.PriceListID,s.destCCID " &
                           ", S.CCID, S.AgentID,   S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID, S.SalesManID, S.GrossAmt, S.ItemDiscountTotal, " &
                           "S.TaxAmt, S.Taxable, S.NonTaxable, S.CGSTTotal, S.SGSTTotal, S.RefNo, S.EffectiveDate, S.IGSTTotal,S.NetAmount, S.OtherExpense, " &
                           "S.UserNarration, S.DiscPer, S.Discount, S.CashDiscount, S.RoundOff, dbo.tblLedger.LName, dbo.tblLedger.LAliasName" &
" FROM   " & PurchaseTable & " AS S LEFT OUTER JOIN  " &
"dbo.tblLedger ON S.LedgerId = dbo.tblLedger.LID                " &
" WHERE(S.InvId in( " & InvIDs.Trim & ")) Order by InvDate,InvNo ")

            If Not oDB.eof Then
                ' Party identity fields are copied only when a ledger is linked. Address, GSTIN
                ' and state are copied in every case.
                If oDB("LedgerID") > 0 Then
                    Me.txtpartyName.Tag = oDB("LedgerID")
                    txtpartySearch.Text = oDB("PartyCode")
                    txtpartySearch.Tag = oDB("PartyCode")
                    txtMobileNo.Text = oDB("MobileNo")
                    txtEmail.Text = oDB("email")
                    txtpartyName.Text = oDB("Party")
                End If
                txtpartyAddress.Text = oDB("PartyAddress")
                txtGSTNo.Text = oDB("PARTYGSTIN")
                cmbStateCode.SelectItem(Val(oDB("StateID")))

                cmbBillType.Text = oDB("BillType")

                cmbPriceList.SelectItem(Val(oDB("PriceListID")))
                cmbCostCentre.SelectItem(Val(oDB("CCID")))
                cmbagent.SelectItem(Val(oDB("AGENTID")))
                cmbMOP.Text = oDB("MOP")
                cmbTaxMode.SelectItem(oDB("taxmodeID").ToString)
                cmbStaff.SelectItem(oDB("SalesmanID").ToString)

                ' The reference records the source invoice as "number/date" so the new bill points
                ' back to it.
                txtRefNo.Text = oDB("invno") & "/" & oDB("invDate")

                ' Header totals go into fixed positions of the summary grid dgv, and a database
                ' null becomes "0.00".
                dgv.SetValue(4, IIf(IsDBNull(oDB("GrossAmt")), "0.00", oDB("GrossAmt")))
                dgv.SetValue(9, IIf(IsDBNull(oDB("ItemDiscountTotal")), "0.00", oDB("ItemDiscountTotal")))
                dgv.SetValue(10, IIf(IsDBNull(oDB("Taxable")), "0.00", oDB("Taxable")))
                dgv.SetValue(11, IIf(IsDBNull(oDB("NonTaxable")), "0.00", oDB("NonTaxable")))
                dgv.SetValue(13, IIf(IsDBNull(oDB("CGSTTotal")), "0.00", oDB("CGSTTotal")))
                dgv.SetValue(14, IIf(IsDBNull(oDB("SGSTTotal")), "0.00", oDB("SGSTTotal")))
                dgv.SetValue(15, IIf(IsDBNull(oDB("IGSTTotal")), "0.00", oDB("IGSTTotal")))
                dgv.SetValue(ctax, IIf(IsDBNull(oDB("NetAmount")), "0.00", oDB("NetAmount")))

                txtOtherExpense.Text = oDB("OtherExpense")
                txtNarration.Text = oDB("UserNarration")
                txtDiscper.Text = oDB("DiscPer")
                txtDiscAmount.Text = oDB("Discount")
                txtCashDiscount.Text = oDB("CashDiscount")
                txtRoundOff.Text = oDB("RoundOFF")
                ' The balance is taken straight from the source NetAmount before CALCTOTAL runs.
                lblBalance.Text = oDB("NetAmount")
                txtCashDiscount.Text = oDB("CashDiscount")
            End If

            oDB = Nothing
            ' A fresh control is used for the item query so the header reader is not reused.
            oDB = New sqlControl

            blnBillWise = True
            ' Lines are grouped across all selected invoices, summing Qty, Free and balQty. If the
            ' same item, batch, rate and amounts appear in invoices 5 and 9 with qty 2 and 3, one
            ' row with qty 5 results. Lines that differ in any grouped column stay separate, and
            ' rows are ordered by ItemCode.
            oDB.Open("SELECT        TOP (100) PERCENT i.ItemName, i.ItemCode, s.BatchUnique, s.Expiry, s.BaseCRate, s.BaseCRateTaxInclusive, s.ItemStockID, s.ItemDiscount, s.UnitId, s.Unit, s.SerialNos, " &
                     "SUM(s.balQty) AS BAlQty, SUM(s.Qty) AS Qty, SUM(s.Free) AS Free, s.Rate, s.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, " &
                     "s.ITaxableAmount, s.TaxPer, s.TaxAmount, s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, " &
                     "s.RateInclusive, s.CRate, s.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer,s.IrateDiscPer, s.IQtyCompCessAmt " &
                     " FROM  " & PurchaseItemTable & "  AS s INNER JOIN dbo.tblItemMaster AS i ON s.ItemId = i.ItemID " &
                     "WHERE        (s.InvID in(" & InvIDs.Trim & ") ) GROUP BY i.ItemName, i.ItemCode, s.BatchUnique, s.Expiry, s.BaseCRate, s.BaseCRateTaxInclusive, s.ItemStockID, s.ItemDiscount, " &
                     "s.UnitId, s.Unit, s.SerialNos, s.Rate, s.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, s.ITaxableAmount, s.TaxPer, s.TaxAmount, " &
                     "s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, s.RateInclusive, " &
                     "s.CRate, s.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IrateDiscPer,s.IQtyCompCessAmt ORDER BY i.ItemCode")

            With Me.dgvItem
                ' Existing lines are cleared, so the conversion replaces rather than appends to
                ' the bill's items.
                dgvItem.Rows.Clear()
                While Not oDB.eof
                    blnBillWise = True

                    ' For orders only lines still outstanding (balQty > 0) are added; every other
                    ' source adds all lines.
                    If SourceVchTYpe = "ORDER" Then
                        If Val(oDB("balQty")) > 0 Then
                            blnBillWise = True
                        Else
                            blnBillWise = False
                        End If
                    End If
                    If blnBillWise Then
                        .Rows.Add()
                        ' The first column holds the row's own index as a serial.
                        .Item(0, .RowCount - 1).Value = (.RowCount - 1)


                        .Item(1, .RowCount - 1).Value = oDB("ItemCode")

                        ' The item-id cell's Tag is zeroed, while its Value receives ItemID
                        ' further down.
                        .Item(cItemID, .RowCount - 1).Tag = 0

                        .Item(1, .RowCount - 1).Tag = oDB("ItemStockID")
                        .Item(2, .RowCount - 1).Value = oDB("ItemName")
                        .Item(2, .RowCount - 1).Tag = oDB("ItemStockID")

                        .Item(3, .RowCount - 1).Tag = oDB("BatchUnique")
                        .Item(3, .RowCount - 1).Value = oDB("BatchUnique")

                        .Item(4, .RowCount - 1).Value = oDB("Expiry")
                        .Item(5, .RowCount - 1).Tag = oDB("UnitId")
                        .Item(5, .RowCount - 1).Value = oDB("Unit")
                        .Item(6, .RowCount - 1).Value = oDB("SerialNos")
                        .Item(7, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("Qty")), DCSApp.Gdecimal)
                        .Item(7, .RowCount - 1).Tag = mdlMain.FormatAmt(Val(oDB("Qty")), DCSApp.Gdecimal)

                        ' For orders the quantity shows what remains rather than what was ordered,
                        ' so Qty 10 with balQty 4 shows 4. The Tag mirrors the shown value.
                        If SourceVchTYpe = "ORDER" Then
                            .Item(7, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("balQty")), DCSApp.Gdecimal)
                            .Item(7, .RowCount - 1).Tag = mdlMain.FormatAmt(Val(oDB("balQty")), DCSApp.Gdecimal)
                        End If
                        .Item(8, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("Free")), DCSApp.Gdecimal)


                        .Item(9, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("Rate")), DCSApp.Gdecimal)

                        .Item(12, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("MRP")), DCSApp.Gdecimal)
                        .Item(cStockMRP, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("MRP")), DCSApp.Gdecimal)

                        .Item(13, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("IrateDiscPer")), DCSApp.Gdecimal)
                        .Item(15, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("ItemDiscountPer")), DCSApp.Gdecimal)
                        .Item(16, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("ItemDiscount")), DCSApp.Gdecimal)
                        .Item(17, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("Discount")), DCSApp.Gdecimal)

                        .Item(18, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("ITaxableAmount")), DCSApp.Gdecimal)
                        .Item(19, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("TaxPer")), DCSApp.Gdecimal)
                        .Item(ctax, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("TaxAmount")), DCSApp.Gdecimal)

                        .Item(cCGST, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("CGSTTaxAmt")), DCSApp.Gdecimal)
                        .Item(cSGST, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("SGSTTaxAmt")), DCSApp.Gdecimal)
                        .Item(cIGST, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("IGSTTaxAmt")), DCSApp.Gdecimal)

                        ' Tax percentages are kept in the Tags of the matching tax-amount cells,
                        ' leaving the Values for amounts.
                        .Item(cCGST, .RowCount - 1).Tag = mdlMain.FormatAmt(Val(oDB("CGSTTaxPer")), DCSApp.Gdecimal)
                        .Item(cSGST, .RowCount - 1).Tag = mdlMain.FormatAmt(Val(oDB("SGSTTaxPer")), DCSApp.Gdecimal)
                        .Item(cIGST, .RowCount - 1).Tag = mdlMain.FormatAmt(Val(oDB("IGSTTaxper")), DCSApp.Gdecimal)

                        .Item(cNetAmount, .RowCount - 1).Value = mdlMain.FormatAmt(Val(oDB("INetAmount")), DCSApp.Gdecimal)

                        .Item(cItemID, .RowCount - 1).Value = oDB("ItemID")

                        .Item(cRateinclusive, .RowCount - 1).Value = oDB("RateInclusive")
                        .Item(10, .RowCount - 1).Value = oDB("BaseCRate")
                        .Item(11, .RowCount - 1).Value = oDB("BaseCRateTaxInclusive")

                        .Item(cPrate, .RowCount - 1).Value = oDB("Prate")
                        .Item(cCCessPer, .RowCount - 1).Value = oDB("IcessPercent")
                        .Item(cCCessPer, .RowCount - 1).Tag = oDB("IcessAmt")

                        .Item(cCCompCessQty, .RowCount - 1).Value = oDB("IQtyCompCessPer")
                        .Item(cCCompCessQty, .RowCount - 1).Tag = oDB("IQtyCompCessAmt")
                    End If

                    oDB.MoveNext()

                End While
                ' Leaves a blank row at the end for the next entry.
                .Rows.Add()
            End With

            Select Case mytrans.MParentVchTypeID
                Case VchType.RetailBill, VchType.Sales, VchType.RetailQuotation
                    PurchaseTable = "tblSales"
                    PurchaseItemTable = "tblSalesItem"
                Case VchType.Purchase, VchType.RetailPurchaseBill
                    PurchaseTable = "tblPurchase"
                    PurchaseItemTable = "tblPurchaseItem"
                Case VchType.NotesOrJournal, VchType.PhysicalStock, VchType.MaterialConversion, VchType.RetailNotesOrJournal, VchType.RtnNotesOrJournal
                    PurchaseTable = "tblStockJournal"
                    PurchaseItemTable = "tblStockJournalItem"

                Case VchType.PurchaseOrder, VchType.salesOrder
                    PurchaseTable = "tblOrder"
                    PurchaseItemTable = "tblOrderItem"
                Case VchType.Voucher
                Case VchType.HoldSaleBill
                Case VchType.RtnPurchase
                Case VchType.RtnSale
                Case VchType.OpeningStock
                Case VchType.ServiceInvoice
                Case VchType.RtnServiceInvoice
            End Select


            ' Runs only after all item rows are in place.
            CALCTOTAL()
            ' The grid is disabled again for notes after totals are computed, as at the table
            ' selection.
            If SourceVchTYpe = "NOTES" Then
                dgvItem.Enabled = False
            End If
        Catch ex As Exception
            ' Any database or conversion error is shown and leaves the form as far as it was
            ' filled.
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub BtnCloseHold_Click(sender As Object, e As EventArgs) Handles BtnCloseHold.Click
        panelHold.Visible = False
    End Sub
    ''' <summary>
    ''' Reloads the voucher list filtered by the typed search text.
    ''' </summary>
    Private Sub BtnAllShow_Click(sender As Object, e As EventArgs) Handles BtnAllShow.Click
        LOADCONVERTVOUCHERS(txtSearchVchNo.Text, "")
    End Sub
    Private Sub btnCancelledShow_Click(sender As Object, e As EventArgs) Handles btnCancelledShow.Click

        ' Errors are ignored, and the handler acts only when this button is the active control.
        On Error Resume Next
        If Me.ActiveControl.Name <> btnCancelledShow.Name Then Exit Sub


        ' Resets the type combo to the current voucher type and clears the search list before
        ' loading with no filters.
        cmbVchtype.Items.Clear()
        cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1)
        cmbVchtype.SelectedIndex = 0
        txtSearchVchNo.Items.Clear()
        LOADCONVERTVOUCHERS("", "")

    End Sub

    Private Sub BtnHoldShow_Click(sender As Object, e As EventArgs) Handles btnholdshow.Click
        On Error Resume Next
        ' Acts only when the hold button itself is the active control; errors are ignored.
        If Me.ActiveControl.Name <> btnholdshow.Name Then Exit Sub

        ShowHoldBills()
    End Sub
    ''' <summary>
    ''' Prepares the hold view. It resets the type combo to the current voucher type, fills the
    ''' search list with the open counters of this user on this computer, then loads the voucher
    ''' list unfiltered.
    ''' </summary>
    Private Sub ShowHoldBills()

        ' With Resume Next a failing step is skipped and the following steps still run.
        On Error Resume Next
        cmbVchtype.Items.Clear()
        cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1)
        cmbVchtype.SelectedIndex = 0

        txtSearchVchNo.Items.Clear()
        ' The computer name has its quotes doubled before being placed inside the SQL string
        ' literal.
        mdlMain.loadcontrol(txtSearchVchNo, "Select distinct counterid, SystemName from tblcountermaster where UserID=" & DCSApp.strUserID & " and systemname='" & DCSApp.StrComputerName.Replace("'", "''") & "' and blnOpen=1", False, False, True, False)
        LOADCONVERTVOUCHERS("", "")

    End Sub
    ''' <summary>
    ''' Hides the print settings panel.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnCloseprintSettings.Click
        panelPrintSettings.Visible = False
    End Sub

End Class
