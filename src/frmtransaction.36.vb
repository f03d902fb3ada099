' Adds two operations to the transaction form: sending the current bill over WhatsApp, and loading
' an imported transaction into the form's controls and item grid. The send path reads the WhatsApp
' settings for the current voucher type and stops when the bill text, the message template or the
' customer mobile number is missing. When the template asks for a download link, it renders the
' bill to a PDF, uploads it to Google Drive with read access for anyone, and adds the shareable
' link to the message. The import path prepares the incoming transaction's IDs and masters, clears
' the form and copies the header fields. It then passes each item through the same fill steps used
' for manual entry, overwrites the new grid row with the imported figures, and recalculates totals
' once at the end.
Imports System.Data.SqlClient
Imports BarcodeFree
Imports DCS.Base
Imports DCS.Data
Imports Google.Apis.Drive.v3.Data
Imports InventoryBiz.DCSDataset
Imports Newtonsoft.Json
Imports System.IO.File



Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups the settings of one offer: target and eligibility amounts, validity given both as
    ''' fixed dates and as day offsets from the invoice date, gift voucher values, redemption
    ''' limits, and the offer, ledger and card IDs.
    ''' </summary>
    Private Structure OfferDetails
        Public TargetPoints As Double
        Public CustomerPointsBillWise As Boolean
        Public DiscountAmount As Double
        Public WhatToDoOntarget As String
        Public OfferName As String
        Public OfferStartDate As Date
        Public OfferEndDate As Date
        Public GiftVoucherName As String
        Public OfferGiftID As Int64
        Public GiftWhenBillAmtGreater As Double
        Public GiftVchAmt As Double
        Public EligibilityBillAmount As Double
        Public CustomerPoints As Double
        Public GiftDescription As String
        Public OfferStartDaysFromInvdate As Integer
        Public OfferEndDaysFromInvdate As Integer
        Public RedeemableCategoryID As String
        Public MaxRedeemablePoints As Int64
        Public RedeemedPoints As Int64
        Public OfferID As Integer
        Public ledgerID As Integer
        Public CustomerCardID As Integer
    End Structure

    ''' <summary>
    ''' Numbering starts at 1, so each later member is one more than the one before: QtyTotal is 1,
    ''' NetAmount is 20 and LastBlankRow is 26.
    ''' </summary>
    Enum LinkIDs
        QtyTotal = 1
        AgentCommission
        Coolie
        GrossAmt
        GrossAfterRateDiscount
        RateDiscountTotal
        GrossAfterBillDiscount
        GrossAfterItemDiscount
        ItemDiscountTotal
        TaxableAmount
        NonTaxableAmount
        TaxAmount
        CGST
        SGST
        IGST
        VatTotal
        CessAmount
        QtyCompCessAmount
        FloodCessTotal
        NetAmount
        GSTType
        INTERSTATE
        Savings
        AgentCommissionMode
        MRPValue
        LastBlankRow
    End Enum

    ''' <summary>
    ''' Builds the WhatsApp message text for the current bill. Any failure is shown in a message
    ''' box, and the wait cursor is restored on every exit path.
    ''' </summary>
    Private Async Sub btnWhatsApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWhatsApp.Click
        Dim strPrinterName As String
        Dim strBillText As String
        Dim strAPIText As String
        Dim strMobileNo As String
        Dim strEmailID As String
        Dim strPassword As String
        Try
            strBillText = ""
            strMobileNo = ""
            strPassword = ""
            strEmailID = ""
            strAPIText = ""
            Me.Cursor = Cursors.WaitCursor
            ' The checks below read strBillText and strPassword after this call, so the call is
            ' expected to fill them from the WhatsApp settings for this voucher type.
            GetEmailIDwithPassword("WHATSAPP", mytrans.MVchTypeID, strMobileNo, strEmailID, strPassword, "", strBillText)
            ' Either value being empty means WhatsApp is not configured. A configured sender with
            ' an empty customer mobile number is caught by the next branch.
            If strBillText = "" Or strPassword = "" Then
                MessageBox.Show("Cant send WhatsApp now .Default WhatsApp is not set in this application.", "SalesWhatsApp", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf txtMobileNo.Text = "" Then
                MessageBox.Show("Cant send WhatsApp now .Customer is not having valid WhatsApp No.", "SalesWhatsApp", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If txtMobileNo.Visible = True Then txtMobileNo.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' A template containing the download-link token switches to the PDF path. Otherwise
            ' the bill text is used alone, and empty mobile and email values are passed.
            If strPassword.Contains("<INVOICEDOWNLOADLINK>") Then
                Dim strReportName As String
                strReportName = "C:\DCSData\Report1.rdlc"
                strPrinterName = cmbPrintScheme1.Text
                ' The PDF name joins the prefix and the voucher number, so prefix "A" and number
                ' 12 give C:\DCSData\invA12.pdf, and the same name without a folder is used for
                ' the upload.
                mstrPDFPath = "C:\DCSData\inv" & txtvchnoPrefix.Text & txtVchNo.Text & ".pdf"
                Await PrintBill(False, strReportName, strPrinterName, False, "PDF", "C:\DCSData\inv" & txtvchnoPrefix.Text & txtVchNo.Text & ".pdf", 1)

                ' An empty path after printing stops the send before anything is uploaded.
                If mstrPDFPath = "" Then
                    MessageBox.Show("Cant send Bill now .Incorrect Bill", "SalesWhatsApp", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Dim googleDriveFileNameToUpload As String
                Dim googleDrive As New clsGoogleDrive
                ' The upload grants the reader role to anyone, so the link works for the customer
                ' without a sign-in.
                googleDriveFileNameToUpload = Await googleDrive.UploadFile(txtvchnoPrefix.Text & txtVchNo.Text, mstrPDFPath, New clsGoogleDrive.clsUserRights(clsGoogleDrive.clsUserRights.UserType.anyone, clsGoogleDrive.clsUserRights.UserRole.reader, ""))
                Dim strDownloadLink As String
                strDownloadLink = googleDrive.GetShareableLink(googleDriveFileNameToUpload)
                ' %0D%0A is a URL-encoded line break, so the link appears on its own line under
                ' the bill text.
                strAPIText = APIDataReplacement("WHATSAPP", strBillText & "%0D%0A" & strDownloadLink, strPassword, strMobileNo, strEmailID)
            Else
                strAPIText = APIDataReplacement("WHATSAPP", strBillText, strPassword, "", "")
            End If
            frmReportViewer.Close()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string when it fills the form without saving. With autosave it returns
    ''' whatever SaveThisTransaction returns. On a preparation error or an exception it returns a
    ''' message naming the invoice or voucher.
    ''' </summary>
    Public Async Function ImportTransaction(ByVal trans As clstransactionStockJournal, ByVal blnAutosave As Boolean) As Task(Of String)
        Dim ret As String
        Dim i As Long
        Dim intRowno As Integer
        Dim dblCessPer As Double

        Try

            ' Marks the shared transaction object as an import before any control is filled.
            mytrans.BLNImportOnly = True


            ' A non-empty result lists the reasons the masters or ID mappings could not be set up.
            ' The form is then left untouched.
            ret = trans.PrepareClassMapIDSandCreateMasters

            If ret <> "" Then
                Return "Invoice number : " & trans.InvNo & " Failed to import due to following reasons." & vbCrLf & ret
            End If

            ' Clearing first means the imported transaction replaces whatever was being entered
            ' instead of adding to it.
            clearControl()
            mytrans.BlnEditMode = False
            btnDelete.Enabled = False


            btnCancel.Enabled = False
            btnSave.Enabled = True
            btnCancel.Enabled = False
            btnHold.Enabled = True
            mblnCancelled = False

            txtRefNo.Text = trans.InvNo
            txtEInvoiceIRN.Text = trans.EInvoiceIRN
            Me.txtpartyName.Tag = trans.LedgerID
            Me.txtpartySearch.Text = trans.partyCode
            Me.txtpartySearch.Tag = trans.partyCode

            txtMobileNo.Text = trans.MobileNo
            txtEmail.Text = trans.Email
            txtpartyName.Text = trans.Party
            txtpartyAddress.Text = trans.PartyAddress
            txtGSTNo.Text = trans.PartyGSTIN
            ' Val turns a non-numeric state ID into 0 instead of throwing.
            cmbStateCode.SelectItem(CInt(Val(trans.StateID)))
            cmbBillType.Text = trans.BillType
            cmbBillType.Text = trans.BillType
            Me.cmbMOP.Text = trans.MOP
            ' CInt on the text form of the tax mode throws if it is not numeric, and the catch
            ' below turns that into the failure string.
            Me.cmbTaxMode.SelectItem(CInt(trans.TaxModeID.ToString))

            Me.dtpVchDate.Value = trans.InvDate
            Me.DtpEffectiveDate.Value = trans.EffectiveDate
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
            i = 0


            ' Each item goes through the same entry controls and FillItem/FillClisk steps a user
            ' would use. The grid row is then overwritten with the imported values, so the
            ' imported rates and taxes win over looked-up ones.
            For i = 0 To trans.transItems.Count - 1


                txtSearch.Text = trans.transItems(i).Item.ItemStock.BatchCode
                txtItemName.Text = trans.transItems(i).Item.ItemName
                txtSearch.Tag = trans.transItems(i).Item.ItemStock.ItemStockID
                ' Without a stock ID, the item is looked up by code and item ID. With one, it is
                ' looked up by stock ID and batch code.
                If trans.transItems(i).Item.ItemStock.ItemStockID <= 0 Then
                    FillItem(trans.transItems(i).Item.ItemCode, CInt(Val(trans.transItems(i).Item.ItemID)), 0, "", False)
                Else
                    FillItem("", 0, Convert.ToInt32(trans.transItems(i).Item.ItemStock.ItemStockID), trans.transItems(i).Item.ItemStock.BatchCode, False)
                End If
                txtrate.Text = trans.transItems(i).Rate
                txtQty.Text = trans.transItems(i).Qty
                txtFree.Text = trans.transItems(i).Free
                txtItemDiscAmount.Text = trans.transItems(i).ItemDiscount
                txtItemDiscPer.Text = trans.transItems(i).ItemDiscountPer

                txtrate.Text = Val(trans.transItems(i).Srate1)
                Me.cboTaxInclusive.Text = trans.transItems(i).RateInclusive

                ' An item for which FillClisk returns False gets no grid values and is not
                ' mentioned in the return value.
                If FillClisk() Then

                    ' Rows.Count - 2 addresses the second-to-last grid row, taken as the row just
                    ' added. For example, with 5 rows the values go into index 3.
                    intRowno = Val(DGVItem.Rows.Count - 2)
                    DGVItem.Item(5, intRowno).Value = dgvItemMaster.Item(1, 7).Value
                    dblCessPer = Val(dgvItemMaster.Item(1, 11).Value)
                    DGVItem.Item(6, intRowno).Value = ""
                    DGVItem.Item(7, intRowno).Value = Val(trans.transItems(i).Qty)
                    DGVItem.Item(8, intRowno).Value = Val(trans.transItems(i).Free)
                    DGVItem.Item(3, intRowno).Value = trans.transItems(i).BatchUnique
                    DGVItem.Item(9, intRowno).Value = FormatAmt(Val(trans.transItems(i).Rate), "")
                    DGVItem.Item(9, intRowno).Tag = trans.transItems(i).Rate
                    DGVItem.Item(10, intRowno).Value = trans.transItems(i).CRate
                    DGVItem.Item(13, intRowno).Value = trans.transItems(i).iRateDiscPer
                    DGVItem.Item(15, intRowno).Value = FormatAmt(Val(trans.transItems(i).ItemDiscountPer), DCSApp.Gdecimal)
                    DGVItem.Item(16, intRowno).Value = FormatAmt(Val(trans.transItems(i).ItemDiscount), DCSApp.Gdecimal)
                    DGVItem.Item(17, intRowno).Value = "BillDisc"
                    DGVItem.Item(18, intRowno).Value = "dbltaxableValueAfterItemDiscount"

                    DGVItem.Item(19, intRowno).Value = FormatAmt(Val(Val(trans.transItems(i).TaxPer)), DCSApp.Gdecimal)

                    DGVItem.Item(19, intRowno).Value = FormatAmt(Val(trans.transItems(i).TaxPer), DCSApp.Gdecimal)
                    DGVItem.Item(20, intRowno).Value = FormatAmt(Val(trans.transItems(i).TaxAmount), DCSApp.Gdecimal)
                    DGVItem.Item(21, intRowno).Value = FormatAmt(Val(trans.transItems(i).IGSTTaxPer), DCSApp.Gdecimal)
                    DGVItem.Item(22, intRowno).Value = FormatAmt(Val(trans.transItems(i).SGSTTaxPer), DCSApp.Gdecimal)
                    DGVItem.Item(cCGST, intRowno).Value = FormatAmt(Val(trans.transItems(i).CGSTTaxPer), DCSApp.Gdecimal)
                    DGVItem.Item(cItemID, intRowno).Value = trans.transItems(i).Item.ItemID
                    DGVItem.Item(cItemID, intRowno).Tag = 0
                    ' The grid stores the inclusive flag as 1 or 0. Any RateInclusive value other
                    ' than 1 is stored as 0.
                    DGVItem.Item(cRateinclusive, intRowno).Value = IIf(trans.transItems(i).RateInclusive = 1D, 1, 0)
                    DGVItem.Item(12, intRowno).Value = Val(trans.transItems(i).MRP)
                    DGVItem.Item(cStockMRP, intRowno).Value = Val(trans.transItems(i).StockMRP)
                    DGVItem.Item(cPrate, intRowno).Value = Val(trans.transItems(i).Prate)
                    DGVItem.Item(10, intRowno).Value = Val(trans.transItems(i).CRate)
                    DGVItem.Item(5, intRowno).Tag = Val(trans.transItems(i).Unit)
                    DGVItem.Item(cCCessPer, intRowno).Value = Val(trans.transItems(i).IcessPercent)
                    DGVItem.Item(cCCompCessQty, intRowno).Value = Val(trans.transItems(i).IQtyCompCessPer)
                    DGVItem.Item(cFloodCessPer, intRowno).Value = Val(trans.transItems(i).iFloodCessPer)
                    DGVItem.Item(cAgentCommPer, intRowno).Value = Val(trans.transItems(i).IAgentCommPercent)
                    DGVItem.Item(cCoolie, intRowno).Value = 0

                End If
            Next
            ' Hides the search and batch pickers that the per-item fill steps may have opened.
            panelsearch.Visible = False
            batchDisplay.Visible = False
            Refresh()


            ' Totals are computed once, after every row is in place, rather than after each item.
            CALCTOTAL(False)
            If blnAutosave Then
                ' Lets pending UI messages run so the filled form is up to date before the save
                ' reads it.
                Application.DoEvents()
                Dim strImportID As String = ""
                strImportID = Await SaveThisTransaction(True)
                Return strImportID
            Else
                Return ""
            End If


        Catch ex As Exception
            ' The user sees the error here, and the caller still gets the prefix and voucher
            ' number to identify the failed import.
            MsgBox(ex.Message)
            Return "Prefix : " & txtvchnoPrefix.Text & "; VchNo : " & txtVchNo.Text
        End Try

    End Function
End Class
