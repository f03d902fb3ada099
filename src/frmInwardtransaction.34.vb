' Loads a transaction built elsewhere (a clstransactionStockJournal) into the inward transaction
' form as a new entry, optionally saving it at once. ImportTransaction first creates any missing
' masters through the transaction, then clears the form. It copies the header fields into the
' entry controls and replays each item through the normal item-entry controls and btnFill_Click.
' It then overwrites the new grid row with the imported figures and recalculates totals with
' CALCTOTAL. LinkIDs and OfferDetails are shared definitions for the form's totals and
' customer-offer handling.
Option Explicit On
Option Strict Off

Imports CCP.CardReader
Imports Google.Apis.Drive.v3
Imports InventoryBiz.frmAccountsLedgerCreation
Imports InventoryBiz.frmTransactionPOSregister
Imports InventoryBiz.TransactionPOS
Imports MessagingToolkit.Barcode
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Newtonsoft.Json

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns an error text when master preparation fails, the save result when blnAutosave is
    ''' True, and otherwise Nothing; any exception is shown in a message box and also yields
    ''' Nothing. The only Await is the save, so without autosave the whole method runs synchronously
    ''' on the caller's thread.
    ''' </summary>
    Public Async Function ImportTransaction(trans As clstransactionStockJournal, blnAutosave As Boolean) As Task(Of String)
        Dim strMessage As String
        Try
            ' Master preparation must succeed before anything on the form is touched; a non-empty
            ' message aborts the import and leaves the form as it was.
            strMessage = trans.PrepareClassMapIDSandCreateMasters
            If strMessage <> "" Then
                Return "Invoice number : " & trans.InvNo & " Failed to import due to following reasons." & vbCrLf & strMessage
                Exit Function
            End If
            ' Clearing and switching off edit mode makes the import behave as a fresh voucher, so
            ' the later save creates a record instead of updating one.
            clearControl()
            Me.mytrans.BlnEditMode = False
            btnDelete.Enabled = False
            btnCancel.Enabled = False
            btnSave.Enabled = True
            btnCancel.Enabled = False
            btnHold.Enabled = True
            mblnCancelled = False
            txtvchnoPrefix.Text = trans.Prefix

            txtVchNo.Text = trans.InvNo
            txtRefNo.Text = trans.InvNo

            cmbBillType.Text = trans.BillType
            cmbMOP.Text = trans.MOP
            cmbTaxMode.SelectItem(trans.TaxModeID.ToString)

            dtpVchDate.Value = trans.InvDate
            ' The effective dates start at the application date here but are replaced by
            ' trans.EffectiveDate further down, so the imported date is the one that stays.
            DtpAccountsEffectiveDate.Value = DCSApp.AppDate
            dtpStockEffectiveDate.Value = DCSApp.AppDate

            chkInTransit.CheckState = CheckState.Unchecked
            txtOtherExpense.Text = trans.OtherExpense
            txtNarration.Text = trans.UserNarration
            txtDiscper.Text = trans.DiscPer
            txtDiscAmount.Text = trans.Discount
            txtCashDiscount.Text = trans.CashDiscount
            txtRoundOff.Text = trans.RoundOff
            lblBalance.Text = trans.NetAmount
            txtCashDiscount.Text = trans.CashDiscount
            txtDeliveryDetail.Text = trans.DeliveryDetails
            txtDespatchDetail.Text = trans.DespatchDetails
            txtTermsofDelivery.Text = trans.TermsOfDelivery

            ' Header fields are assigned a second time; for the text and date controls, this
            ' second pass sets the values the form keeps.
            txtvchnoPrefix.Text = trans.Prefix

            txtVchNo.Text = trans.InvNo
            txtRefNo.Text = trans.InvNo

            ' The ledger ID is carried in the mobile number box's Tag, while the party code fills
            ' both the text and the Tag of the party search box.
            txtMobileNo.Tag = trans.LedgerID
            txtpartySearch.Text = trans.partyCode
            txtpartySearch.Tag = trans.partyCode

            txtMobileNo.Text = trans.MobileNo
            txtGSTNo.Text = trans.PartyGSTIN

            ' Val turns a non-numeric or empty StateID into 0 before the state is selected.
            cmbStateCode.SelectItem(Val(trans.StateID))

            cmbBillType.Text = trans.BillType
            cmbBillType.Text = trans.BillType
            cmbMOP.Text = trans.MOP
            cmbTaxMode.SelectItem(trans.TaxModeID.ToString)

            dtpVchDate.Value = trans.InvDate
            DtpAccountsEffectiveDate.Value = trans.EffectiveDate
            dtpStockEffectiveDate.Value = trans.EffectiveDate
            chkInTransit.CheckState = CheckState.Unchecked
            txtOtherExpense.Text = trans.OtherExpense
            txtNarration.Text = trans.UserNarration
            txtDiscper.Text = trans.DiscPer
            txtDiscAmount.Text = trans.Discount
            txtCashDiscount.Text = trans.CashDiscount
            txtRoundOff.Text = trans.RoundOff
            lblBalance.Text = trans.NetAmount
            txtCashDiscount.Text = trans.CashDiscount
            txtDeliveryDetail.Text = trans.DeliveryDetails
            txtDespatchDetail.Text = trans.DespatchDetails
            txtTermsofDelivery.Text = trans.TermsOfDelivery
            SetFloodCessVisibility()

            Dim i As Long
            ' Each item is pushed through the same controls a user would fill, so btnFill_Click
            ' applies its usual row creation before the imported values are forced into the row.
            For i = 0 To trans.transItems.Count - 1
                txtSearch.Text = trans.transItems(i).Item.ItemStock.BatchCode
                txtItemName.Text = trans.transItems(i).Item.ItemName
                txtSearch.Tag = trans.transItems(i).Item.ItemStock.ItemStockID
                ' Items without a stock record (ID 0 or below) are looked up by item code and ID
                ' with no batch. Stocked items are looked up by stock ID and batch code.
                If trans.transItems(i).Item.ItemStock.ItemStockID <= 0 Then
                    FillItem(trans.transItems(i).Item.ItemCode, Val(trans.transItems(i).Item.ItemID), 0, "")
                    cboBatch.Text = trans.transItems(i).Item.ItemStock.BatchCode
                Else
                    cboBatch.Text = trans.transItems(i).Item.ItemStock.BatchCode
                    FillItem("", 0, Convert.ToInt32(trans.transItems(i).Item.ItemStock.ItemStockID), trans.transItems(i).Item.ItemStock.BatchCode)
                End If

                ' Setting the batch again after FillItem keeps the imported batch code, whatever
                ' FillItem put in the combo.
                cboBatch.Text = trans.transItems(i).Item.ItemStock.BatchCode
                txtrate.Text = trans.transItems(i).Rate
                txtQty.Text = trans.transItems(i).Qty
                txtFree.Text = trans.transItems(i).Free
                txtItemDiscAmount.Text = trans.transItems(i).ItemDiscount
                txtItemDiscPer.Text = trans.transItems(i).ItemDiscountPer

                dtpexpiry.Value = trans.transItems(i).Expiry
                txtMRP.Text = Val(trans.transItems(i).MRP)

                txtSrate1.Text = Val(trans.transItems(i).Srate1)
                txtSrate2.Text = Val(trans.transItems(i).Srate2)
                txtSrate3.Text = Val(trans.transItems(i).Srate3)
                txtSrate4.Text = Val(trans.transItems(i).Srate4)
                txtSrate5.Text = Val(trans.transItems(i).Srate5)

                cboTaxInclusive.Text = trans.transItems(i).RateInclusive

                ' Called directly with no sender or event args, so the handler must not depend on
                ' either.
                btnFill_Click(Nothing, Nothing)

                Dim intRow As Integer
                ' The code treats the second-to-last grid row as the one btnFill_Click just added,
                ' the last being the blank entry row. For example, after the first item the grid
                ' has 2 rows and intRow is 0.
                intRow = Val(DGVItem.Rows.Count - 2)


                ' Column 6 takes a value from the item master grid filled by FillItem; its Tag is
                ' set to the imported unit further down.
                DGVItem.Item(6, intRow).Value = dgvItemMaster.Item(1, 10).Value

                Dim dblPrate As Double
                dblPrate = Val(dgvItemMaster.Item(1, 14).Value)
                DGVItem.Item(7, intRow).Value = ""

                'QTY
                DGVItem.Item(8, intRow).Value = Val(trans.transItems(i).Qty)
                'FOC
                DGVItem.Item(9, intRow).Value = Val(trans.transItems(i).Free)

                'Batch No
                DGVItem.Item(3, intRow).Value = trans.transItems(i).BatchUnique
                'Rate


                DGVItem.Item(10, intRow).Value = FormatAmt(Val(trans.transItems(i).Rate), "")
                ' The cell shows the formatted rate, while its Tag keeps the unformatted imported
                ' rate.
                DGVItem.Item(10, intRow).Tag = trans.transItems(i).Rate

                DGVItem.Item(16, intRow).Value = trans.transItems(i).CRate
                DGVItem.Item(19, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate1), "")
                DGVItem.Item(cSRate2, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate2), "")

                DGVItem.Item(cSRate3, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate3), "")

                DGVItem.Item(cSRate4, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate4), "")
                DGVItem.Item(cSRate5, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate5), "")

                ' The first selling-rate percentage is stored in both Tag and Value of column 18
                ' as the same formatted text.
                DGVItem.Item(18, intRow).Tag = FormatAmt(Val(trans.transItems(i).Srate1Per), "")
                DGVItem.Item(18, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate1Per), "")

                DGVItem.Item(20, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate2Per), "")

                DGVItem.Item(cSRate3Per, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate3Per), "")

                DGVItem.Item(cSRate4Per, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate4Per), "")
                DGVItem.Item(cSRate5Per, intRow).Value = FormatAmt(Val(trans.transItems(i).Srate5Per), "")

                DGVItem.Item(cBatchMode, intRow).Value = trans.transItems(i).Item.BatchMode


                DGVItem.Item(11, intRow).Value = trans.transItems(i).iRateDiscPer

                ' Item discount figures are formatted to the application's decimal setting, unlike
                ' the selling rates, which pass an empty format.
                DGVItem.Item(13, intRow).Value = FormatAmt(Val(trans.transItems(i).ItemDiscountPer), DCSApp.Gdecimal)

                DGVItem.Item(14, intRow).Value = FormatAmt(Val(trans.transItems(i).ItemDiscount), DCSApp.Gdecimal)
                DGVItem.Item(15, intRow).Value = "BillDisc"

                DGVItem.Item(ctaxable, intRow).Value = "dbltaxableValueAfterItemDiscount"

                DGVItem.Item(ctaxPer, intRow).Value = FormatAmt(Val(Val(trans.transItems(i).TaxPer)), DCSApp.Gdecimal)
                DGVItem.Item(ctaxPer, intRow).Value = FormatAmt(Val(trans.transItems(i).TaxPer), DCSApp.Gdecimal)

                DGVItem.Item(ctax, intRow).Value = FormatAmt(Val(trans.transItems(i).TaxAmount), DCSApp.Gdecimal)
                DGVItem.Item(cIGST, intRow).Value = FormatAmt(Val(trans.transItems(i).IGSTTaxPer), DCSApp.Gdecimal)

                DGVItem.Item(cSGST, intRow).Value = FormatAmt(Val(trans.transItems(i).SGSTTaxPer), DCSApp.Gdecimal)

                DGVItem.Item(cCGST, intRow).Value = FormatAmt(Val(trans.transItems(i).CGSTTaxPer), DCSApp.Gdecimal)

                'ItemID
                DGVItem.Item(cItemID, intRow).Value = trans.transItems(i).Item.ItemID

                DGVItem.Item(cItemID, intRow).Tag = 0
                ' Only a RateInclusive of exactly 1 marks the row as tax-inclusive; for example, 2
                ' or 0 both store 0.
                DGVItem.Item(cRateinclusive, intRow).Value = IIf(trans.transItems(i).RateInclusive = 1, 1, 0)

                ' MRP, stock MRP, purchase rate and cost rate are written as plain numbers through
                ' Val, with no formatting, overriding what the fill step placed there.
                DGVItem.Item(cMRP, intRow).Value = Val(trans.transItems(i).MRP)
                DGVItem.Item(cStockMRP, intRow).Value = Val(trans.transItems(i).StockMRP)
                DGVItem.Item(cPrate, intRow).Value = Val(trans.transItems(i).Prate)
                DGVItem.Item(16, intRow).Value = Val(trans.transItems(i).CRate)
                DGVItem.Item(6, intRow).Tag = Val(trans.transItems(i).Unit)
                DGVItem.Item(cCCessPer, intRow).Value = Val(trans.transItems(i).IcessPercent)
                DGVItem.Item(CcessAmt, intRow).Value = Val(trans.transItems(i).IcessAmt)
                DGVItem.Item(cCCompCessQty, intRow).Value = Val(trans.transItems(i).IQtyCompCessPer)
                DGVItem.Item(cFloodCessPer, intRow).Value = Val(trans.transItems(i).iFloodCessPer)
                DGVItem.Item(cAgentCommPer, intRow).Value = Val(trans.transItems(i).IAgentCommPercent)
                ' Coolie is reset to zero for every imported row, whatever the transaction holds.
                DGVItem.Item(cCoolie, intRow).Value = 0


            Next
            ' Hiding the search and batch panels removes lookup popups left open by the item
            ' replay.
            panelsearch.Visible = False
            batchDisplay.Visible = False

            Refresh()
            ' Totals are recalculated from the filled grid before any save, so the saved figures
            ' come from the form's own calculation.
            CALCTOTAL()
            If blnAutosave = True Then
                ' Lets pending window messages, such as grid repaints, run before the save starts.
                Application.DoEvents()
                Dim strSavingMessage = ""
                ' Saving goes through the form's own save path; its returned message becomes the
                ' import result.
                strSavingMessage = Await SaveThisTransaction(True)
                Return strSavingMessage
                Exit Function

            End If
        Catch ex As Exception
            ' Errors are reported to the user here and are not passed to the caller, who receives
            ' Nothing.
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Every member has an explicit number from 1 to 26, so a new member needs an unused number and
    ''' existing values must not be renumbered.
    ''' </summary>
    Public Enum LinkIDs As Integer
        QtyTotal = 1
        AgentCommission = 2
        Coolie = 3
        GrossAmt = 4
        GrossAfterRateDiscount = 5
        RateDiscountTotal = 6
        GrossAfterBillDiscount = 7
        GrossAfterItemDiscount = 8
        ItemDiscountTotal = 9
        TaxableAmount = 10
        NonTaxableAmount = 11
        TaxAmount = 12
        CGST = 13
        SGST = 14
        IGST = 15
        VatTotal = 16
        CessAmount = 17
        QtyCompCessAmount = 18
        FloodCessTotal = 19
        NetAmount = 20
        GSTType = 21
        INTERSTATE = 22
        Savings = 23
        AgentCommissionMode = 24
        MRPValue = 25
        LastBlankRow = 26
    End Enum

    ''' <summary>
    ''' Holds one customer offer's settings: points target and whether points count per bill, the
    ''' discount or gift voucher to give on reaching the target, the bill-amount thresholds, the
    ''' offer period, and the customer's points and ledger. As a structure, it is copied on
    ''' assignment.
    ''' </summary>
    Private Structure OfferDetails
        Public TargetPoints As Double
        Public CustomerPointsBillWise As Boolean
        Public DiscountAmount As Double
        Public WhatToDoOntarget As String
        Public OfferName As String
        Public OfferStartDate As DateTime
        Public OfferEndDate As DateTime
        Public GiftVoucherName As String
        Public OfferGiftID As Long
        Public GiftWhenBillAmtGreater As Double
        Public GiftVchAmt As Double
        Public EligibilityBillAmount As Double
        Public CustomerPoints As Double
        Public GiftDescription As String
        Public OfferID As Integer
        Public ledgerID As Integer
    End Structure
End Class
