' Builds the data for a printed sales invoice by filling the shared print object gobjprint from
' the form's controls, the footer totals in dgv and several database tables. Header values come
' first: dates, party, tax totals, payment split, gift vouchers, a Code128 barcode, a QR text and
' a tag-length-value string in SoudiQRCode. The print scheme's settings are read next. The saved
' invoice lines are then loaded into gobjprint's parallel arrays, and long item names may be
' spread over several print slots. Last, the lines' total is checked against the footer, and a
' mismatch of more than 2 blocks the print.
Imports System.Drawing.Printing
Imports BarcodeFree
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports InventoryBiz.DcsControls
Imports System.Drawing
Imports System.Math
Imports System.Web.UI
Imports BarcodeFree.Code128

Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form


#Region "Methods"

    ''' <summary>
    ''' Returns True only when the item section loads and passes the totals check; it returns False
    ''' when the window is dirty, when an item-loading error occurs or when the totals mismatch.
    ''' Blntestprint swaps real item names and codes for fixed test text. PrintCopy picks the copy
    ''' label that is printed.
    ''' </summary>
    Private Function FillPrintDetails(Optional blnPreview As Boolean = False, Optional ByVal Blntestprint As Boolean = False, Optional ByVal PrintCopy As Integer = 1) As Boolean

        ' Exit Function here returns the default False, so callers see the print as not prepared
        ' while unsaved edits exist.
        If blnIsWindowDirty Then MsgBox("Please Save the window properly and try again", MsgBoxStyle.Critical) : Exit Function
        Dim blnOK As Boolean
        Dim blnDONTPRINTSCHEDULETHREE As Boolean
        Dim blnDontSplitToNextLine As Boolean = False
        ' 43 is the default item-name width before the name is split across lines; the print
        ' scheme may replace it further down.
        Dim lngCharWidthSerialNo As Long = 43

        Try
            ' The arrays are filled from index 1. The 200 extra slots leave room for long item
            ' names, which can take several slots per invoice line.
            gobjprint.NoOfItems = dgvItem.RowCount + 200
            ReDim gobjprint.SlNo(gobjprint.NoOfItems), gobjprint.ScheduleNo(gobjprint.NoOfItems)
            ReDim gobjprint.ItemName(gobjprint.NoOfItems), gobjprint.HSNCode(gobjprint.NoOfItems), gobjprint.MnfName(gobjprint.NoOfItems), gobjprint.PartNo(gobjprint.NoOfItems), gobjprint.LineNo(gobjprint.NoOfItems), gobjprint.ItemCodeunicode(gobjprint.NoOfItems)
            ReDim gobjprint.ItemNameUnicode(gobjprint.NoOfItems), gobjprint.ItemCode(gobjprint.NoOfItems), gobjprint.Mnf(gobjprint.NoOfItems)
            ReDim gobjprint.BatchCode(gobjprint.NoOfItems), gobjprint.Expiry(gobjprint.NoOfItems)
            ReDim gobjprint.SerialNumber(gobjprint.NoOfItems), gobjprint.Description(gobjprint.NoOfItems)
            ReDim gobjprint.MRP(gobjprint.NoOfItems), gobjprint.UNIT(gobjprint.NoOfItems)
            ReDim gobjprint.TaxPer(gobjprint.NoOfItems), gobjprint.Rate(gobjprint.NoOfItems), gobjprint.RateINC(gobjprint.NoOfItems), gobjprint.ARate(gobjprint.NoOfItems)
            ReDim gobjprint.Qty(gobjprint.NoOfItems), gobjprint.FreeQty(gobjprint.NoOfItems)
            ReDim gobjprint.GrossVal(gobjprint.NoOfItems), gobjprint.DiscAmt(gobjprint.NoOfItems), gobjprint.ItemDiscPer(gobjprint.NoOfItems), gobjprint.ItemDiscAmt(gobjprint.NoOfItems), gobjprint.ISavings(gobjprint.NoOfItems)
            ReDim gobjprint.NetVal(gobjprint.NoOfItems), gobjprint.TaxAmt(gobjprint.NoOfItems)
            ReDim gobjprint.KFC(gobjprint.NoOfItems)
            ReDim gobjprint.icessper(gobjprint.NoOfItems), gobjprint.icessamt(gobjprint.NoOfItems), gobjprint.icompcessper(gobjprint.NoOfItems), gobjprint.icompcessamt(gobjprint.NoOfItems)
            ReDim gobjprint.NetvalExclKFC(gobjprint.NoOfItems)
            ReDim gobjprint.SGSTPer(gobjprint.NoOfItems), gobjprint.CGSTPer(gobjprint.NoOfItems), gobjprint.IGSTPer(gobjprint.NoOfItems), gobjprint.SGSTAmt(gobjprint.NoOfItems), gobjprint.CGSTAmt(gobjprint.NoOfItems), gobjprint.IGSTAmt(gobjprint.NoOfItems)
            ' CashBill takes the mode of payment in upper case, while MOP keeps the text as it
            ' appears in the combo.
            gobjprint.CashBill = UCase(cmbMOP.Text)
            gobjprint.InvDate = Format(dtpVchDate.Value, "dd/MMM/yyyy")
            gobjprint.invno = txtvchnoPrefix.Text & txtVchNo.Text
            gobjprint.InvTime = Format(dtpVchTime.Value, "hh:mm tt")
            gobjprint.EffectiveDate = Format(DtpEffectiveDate.Value, "dd/MMM/yyyy")
            gobjprint.emailID = txtEmail.Text
            gobjprint.PhoneNo = txtMobileNo.Text
            gobjprint.MOP = cmbMOP.Text
            gobjprint.StateCode = cmbStateCode.Text
            gobjprint.TaxMode = cmbTaxMode.Text
            gobjprint.PageHeader = UCase(mytrans.MVchType)
            gobjprint.RefNO = txtRefNo.Text

            Dim AB As New Code128()
            ' The invoice number, prefix included, is encoded with Code128 so a barcode font can
            ' render it on the printout.
            gobjprint.InvNoBarcodeH = AB.Encode(txtvchnoPrefix.Text & txtVchNo.Text)
            ' Builds a multi-line plain-text QR payload holding seller, buyer, invoice number,
            ' date and time, the tax total from footer column 12 and the balance amount.
            gobjprint.InvNoQRcodeH = "SellerName : " & DCSApp.CompanyName & vbCrLf & "SellerTaxNo : " & DCSApp.kgst & vbCrLf &
                "BillerName : " & txtpartyName.Text & vbCrLf & "BillerTaxNo : " & txtGSTNo.Text & vbCrLf &
                "InvNo : " & txtvchnoPrefix.Text & txtVchNo.Text & vbCrLf & "Date & Time : " & Format(dtpVchDate.Value, "dd/MMM/yyyy") & " " & Format(dtpVchTime.Value, "hh:mm tt") & vbCrLf & "TaxAmount : " + FormatAmt(Val(dgv.GetValue(12).ToString)) & vbCrLf &
                   "BillAmount : " + FormatAmt(Val(lblBalance.Text))

            ' Professional Qrcpode
            Dim Name As String = "Sample Seller"
            ' Each of these initial values is reassigned just below from the company settings and
            ' the form, so only the later values reach the encoded string.
            Dim vatno As String = "1234567891"
            Dim checkdt As String = "2021-11-17 08:30:00"
            Dim totinvamt As String = "115.00"
            Dim vatamt As String = "15.00"

            Name = DCSApp.CompanyName
            vatno = DCSApp.kgst
            ' The date is written year first with a 24-hour style time, which differs from the
            ' dd/MMM/yyyy format used elsewhere on the print.
            checkdt = Format(dtpVchDate.Value, "yyyy/MM/dd") & " " & Format(dtpVchTime.Value, "hh:mm:ss")
            totinvamt = FormatAmt(Val(lblBalance.Text))
            vatamt = FormatAmt(Val(dgv.GetValue(12).ToString))


            ' Each field is written as a tag character (1 to 5), then a character whose code is
            ' the field's ASCII byte count, then the field text. For example, a name "ABC" gives
            ' Chr(1) & Chr(3) & "ABC".
            gobjprint.SoudiQRCode = Chr(1) & Chr(System.Text.Encoding.ASCII.GetByteCount(Name)) & Name
            gobjprint.SoudiQRCode = gobjprint.SoudiQRCode & Chr(2) & Chr(System.Text.Encoding.ASCII.GetByteCount(vatno)) & vatno
            gobjprint.SoudiQRCode = gobjprint.SoudiQRCode & Chr(3) & Chr(System.Text.Encoding.ASCII.GetByteCount(checkdt)) & checkdt
            gobjprint.SoudiQRCode = gobjprint.SoudiQRCode & Chr(4) & Chr(System.Text.Encoding.ASCII.GetByteCount(totinvamt)) & totinvamt
            gobjprint.SoudiQRCode = gobjprint.SoudiQRCode & Chr(5) & Chr(System.Text.Encoding.ASCII.GetByteCount(vatamt)) & vatamt

            ' 0 and 1 both give "Original"; a value outside 0 to 10 leaves whatever label
            ' gobjprint already held.
            Select Case PrintCopy
                Case 0, 1
                    gobjprint.PrintCopy = "Original"
                Case 2
                    gobjprint.PrintCopy = "Duplicate"
                Case 3
                    gobjprint.PrintCopy = "Triplicate"
                Case 4
                    gobjprint.PrintCopy = "Quadruplicate"
                Case 5
                    gobjprint.PrintCopy = "Quintuplicate"
                Case 6
                    gobjprint.PrintCopy = "Sextuplicate"
                Case 7
                    gobjprint.PrintCopy = "Septuplicate"
                Case 8
                    gobjprint.PrintCopy = "Octuplicate"
                Case 9
                    gobjprint.PrintCopy = "Nonuplicate"
                Case 10
                    gobjprint.PrintCopy = "Decuplicate"
            End Select

            gobjprint.GiftVchNoRedeem = txtGiftVoucherNo.Text
            gobjprint.GiftVchAmtRedeem = txtGvDiscount.Text
            gobjprint.PartyName = txtpartySearch.Text
            gobjprint.PartyCode = txtpartySearch.Text

            ' cIGST, cNetAmount and the numeric indexes read footer totals from dgv by column
            ' position, so reordering those grid columns changes what is printed.
            gobjprint.TAXTYPE = dgv.GetValue(cIGST).ToString
            gobjprint.PlaceOfSale = cmbStateCode.Text
            gobjprint.PartyGSTIN = txtGSTNo.Text
            gobjprint.PriceList = cmbPriceList.Text

            gobjprint.QtyTotal = FormatAmt(dgv.GetValue(1).ToString)
            gobjprint.MRPvalue = FormatAmt(Val(dgv.GetValue(cNetAmount).ToString))

            gobjprint.username = DCSApp.UserName

            ' Party fields are cleared before the lookup so that values from an earlier print in
            ' the shared object cannot carry over when the ledger row is missing.
            gobjprint.PartyName = ""
            gobjprint.PartyCode = ""
            gobjprint.PartyUnicode = ""

            Dim CN As New sqlControl

            ' Ledger IDs above 101 are looked up in tblLedger; otherwise the party details typed
            ' on the form are used directly.
            If Val(txtpartyName.Tag) > 101 Then
                CN.Open("Select LAliasname,address,Phone,Fax,Lname,MobileNo,EmailAddress,isnull(LedgerAliasNameUnicode,'') as LedgerAliasNameUnicode from tblLedger where LID=" & Val(txtpartyName.Tag))
                If Not CN.EOF Then
                    ' An address typed on the form takes priority over the ledger's stored
                    ' address.
                    If IsDBNull(CN("Address")) = False Then gobjprint.PartyAddress = IIf(Trim(txtpartyAddress.Text) <> "", txtpartyAddress.Text, CN("Address"))
                    If IsDBNull(CN("Phone")) = False Then gobjprint.PhoneNo = CN("MobileNo")
                    If IsDBNull(CN("fax")) = False Then gobjprint.TinNo = CN("fax")
                    gobjprint.PartyName = CN("LName")
                    gobjprint.PartyCode = CN("LAliasName")
                    gobjprint.emailID = CN("EmailAddress")
                    gobjprint.PartyUnicode = CN("LedgerAliasNameUnicode")
                End If
            Else
                gobjprint.PartyAddress = Trim(txtpartyAddress.Text)
                gobjprint.PhoneNo = txtMobileNo.Text
                gobjprint.TinNo = txtGSTNo.Text
                gobjprint.PartyName = txtpartySearch.Text
                gobjprint.PartyCode = txtpartySearch.Text
                gobjprint.emailID = txtEmail.Text
            End If
            ' A stored address of "0" is treated as no address.
            If Trim(gobjprint.PartyAddress) = "0" Then
                gobjprint.PartyAddress = ""
            End If
            gobjprint.PartyAddress1 = ""
            gobjprint.PartyAddress2 = ""
            gobjprint.PartyAddress3 = ""

            ' The full address is split across the three address-line fields, which are cleared
            ' first so that short addresses leave the unused lines empty.
            splitStrToThree(gobjprint.PartyAddress, gobjprint.PartyAddress1, gobjprint.PartyAddress2, gobjprint.PartyAddress3)


            If Val(txtCashDiscount.Text) <> 0 Then
                gobjprint.CashDiscount = Format(Val(txtCashDiscount.Text), DCSApp.GBizAmt)
            Else
                gobjprint.CashDiscount = ""
            End If

            gobjprint.CostCentre = cmbCostCentre.Text

            gobjprint.QtyTotal = FormatAmt(Val(dgv.GetValue(1).ToString))
            ' The serial total is one less than the grid's row count.
            gobjprint.SlNoTot = dgvItem.RowCount - 1
            gobjprint.taxamount = FormatAmt(Val(dgv.GetValue(12).ToString))
            gobjprint.TaxSplit = GetTaxSplitString()
            gobjprint.CGSTTotal = FormatAmt(Val(dgv.GetValue(13).ToString))
            gobjprint.IGSTTotal = FormatAmt(Val(dgv.GetValue(15).ToString))
            gobjprint.SGSTTotal = FormatAmt(Val(dgv.GetValue(14).ToString))
            gobjprint.floodcesstot = FormatAmt(Val(dgv.GetValue(19).ToString))
            gobjprint.cesstot = FormatAmt(Val(dgv.GetValue(17).ToString))
            gobjprint.qtycesstot = FormatAmt(Val(dgv.GetValue(18).ToString))
            gobjprint.TaxableAmount = FormatAmt(Val(dgv.GetValue(10).ToString))
            gobjprint.TaxableAmount = FormatAmt(Val(dgv.GetValue(10).ToString))
            gobjprint.NonTaxableAmount = FormatAmt(Val(dgv.GetValue(11).ToString))
            gobjprint.Discount = Format(Val(txtDiscAmount.Text), DCSApp.GBizAmt)
            gobjprint.DisPer = Format(Val(txtDiscper.Text), DCSApp.GBizAmt)
            gobjprint.ItemDiscount = FormatAmt(Val(dgv.GetValue(9).ToString))
            gobjprint.OtherExpense = Format(Val(txtOtherExpense.Text), DCSApp.GBizAmt)
            gobjprint.BillAmount = Format(Val(lblBalanceAfterReturn.Text), DCSApp.GBizAmt)


            ' Net amount without cess: the footer net (ctax column) minus flood cess (19), cess
            ' (17) and quantity cess (18). For example, 1180 - 10 - 5 - 0 gives 1165.
            gobjprint.NetAmtWOKFC = FormatAmt(Val(dgv.GetValue(ctax).ToString) - Val(dgv.GetValue(19).ToString) - Val(dgv.GetValue(17).ToString) - Val(dgv.GetValue(18).ToString))
            gobjprint.NetValAmt = FormatAmt(Val(dgv.GetValue(ctax).ToString))
            gobjprint.GrossAmount = FormatAmt(Val(dgv.GetValue(4).ToString))

            gobjprint.Agent = Replace(cmbagent.Text, "-AGENT", "")

            If Val(txtCashDiscount.Text) <> 0 Then
                gobjprint.CashDiscount = Format(Val(txtCashDiscount.Text), DCSApp.GBizAmt)
            Else
                gobjprint.CashDiscount = ""
            End If
            gobjprint.ReturnAmt = Format(Val(lblReturnAmount.Text), DCSApp.GBizAmt)
            gobjprint.TotalAmount = Format(Val(txtNetAmount.Text), DCSApp.GBizAmt)
            gobjprint.OutstandingAmt = GetOutstandingAmount(False)
            gobjprint.OutstandingOnly = GetOutstandingAmount(True)
            gobjprint.CustomerPoints = GetCustomerPoints()
            Dim objNoConversion As New DcsDll.NoConversion
            ' The balance is converted to words using the configured major and minor currency
            ' names.
            gobjprint.Inwords = objNoConversion.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
            ' Repeated replaces shrink runs of spaces left by the number-to-words conversion; each
            ' pass of the two-space replace halves a run, so several passes are needed for long
            ' gaps.
            gobjprint.Inwords = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(gobjprint.Inwords, "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " ")
            ' " Only" is appended unless the words already contain "ONLY" in any case.
            If InStr(1, UCase(gobjprint.Inwords), "ONLY") = 0 Then gobjprint.Inwords = Trim(gobjprint.Inwords) & " Only"
            gobjprint.SalesMan = cmbStaff.Text
            gobjprint.Savings = FormatAmt(Val(dgv.GetValue(cCGST).ToString))
            ' Payment breakdown fields start empty so that they print blank when no cash-desk
            ' record applies.
            gobjprint.CardAmount = ""
            gobjprint.CardNotes = ""
            gobjprint.CreditAmount = ""
            gobjprint.BankTransferAmount = ""
            gobjprint.ChequeAmount = ""
            gobjprint.WalletsAmount = ""
            gobjprint.Cash = ""
            gobjprint.BalanceAmount = ""
            gobjprint.PaymentType = ""
            gobjprint.Narration = txtNarration.Text
            gobjprint.RoundOff = txtRoundOff.Text
            gobjprint.PaymentType = cmbMOP.Text
            Dim strPaymentType As String = ""
            ' With the cash desk enabled, the tender breakdown for this voucher type and invoice
            ' ID is read from tblCashDeskdetails.
            If mytrans.BLNCASHDESK Then
                Dim CN1 As New sqlControl
                CN1.Open("SELECT     [BillAmount] " &
                         "     ,[CardAmount],[CardNotes],[CreditAmount],[BankTransferAmount],[ChequeAmount],[WalletsAmount]      ,[Cash]      ,[BalanceAmount],CouponsNotes,CouponsAmount" &
                         "    FROM [tblCashDeskdetails] " &
                         " where  VchTypeID=" & mytrans.MVchTypeID & " and InvID=" & Val(txtVchNo.Tag))
                If Not CN1.EOF Then
                    gobjprint.CardAmount = Format(Val(CN1("CardAmount")), DCSApp.GBizAmt)
                    gobjprint.CardNotes = Format(Val(CN1("CardNotes")), DCSApp.GBizAmt)
                    gobjprint.CreditAmount = Format(Val(CN1("CreditAmount")), DCSApp.GBizAmt)
                    gobjprint.BankTransferAmount = Format(Val(CN1("BankTransferAmount")), DCSApp.GBizAmt)
                    gobjprint.ChequeAmount = Format(Val(CN1("ChequeAmount")), DCSApp.GBizAmt)
                    gobjprint.WalletsAmount = Format(Val(CN1("WalletsAmount")), DCSApp.GBizAmt)
                    gobjprint.Cash = Format(Val(CN1("Cash")), DCSApp.GBizAmt)
                    ' BalanceAmount is stored with the opposite sign, so it is negated for
                    ' printing.
                    gobjprint.BalanceAmount = Format(Val(CN1("BalanceAmount")) * -1, DCSApp.GBizAmt)
                    gobjprint.CouponsAmount = Format(Val(CN1("CouponsAmount")), DCSApp.GBizAmt)
                    ' The payment type is built by appending labels: both cash and card positive
                    ' gives "CashCard", and card only gives "Card".
                    If Val(gobjprint.Cash) > 0 Then
                        strPaymentType = strPaymentType + "Cash"
                    End If
                    If Val(gobjprint.CardAmount) > 0 Then
                        strPaymentType = strPaymentType + "Card"
                    End If
                End If
            End If
            ' When no cash-desk row exists, or neither cash nor card is positive, the type
            ' defaults to "Cash". This replaces the cmbMOP value assigned a little earlier.
            If strPaymentType = "" Then
                strPaymentType = "Cash"
            End If
            gobjprint.PaymentType = strPaymentType

            gobjprint.GiftVoucherNo = ""
            gobjprint.GiftVoucherAmount = ""
            gobjprint.VoucherValidity = ""
            gobjprint.GiftVchConditionsText = ""
            If mytrans.BLNAPPLYGIFTVOUCHER Then
                Dim CN2 As New sqlControl
                CN2.Open("Select      [GiftVoucherNo] " &
                    "     ,[VchDate] " &
                    "      ,[GiftVchAmount],GiftVchConditionsText" &
                    "      ,[GiftVchStartDate]" &
                    "      ,[GiftVchEndDate]" &
                    "   FROM [dbo].[tblGiftVoucher] where  Status='ACTIVE' and SaleRefID=" & Val(txtVchNo.Tag) & " and SaleVchtypeID=" & mytrans.MVchTypeID)
                ' When several active vouchers are tied to this sale, their numbers are joined
                ' with " - ". The amount, validity and conditions come from the last row read.
                Do While Not CN2.EOF
                    If gobjprint.GiftVoucherNo = "" Then
                        gobjprint.GiftVoucherNo = CN2("GiftVoucherNo")
                    Else
                        gobjprint.GiftVoucherNo = gobjprint.GiftVoucherNo + " - " + CN2("GiftVoucherNo")
                    End If
                    gobjprint.GiftVoucherAmount = CN2("GiftVchAmount")
                    gobjprint.VoucherValidity = CN2("GiftVchStartDate") & " - " & CN2("GiftVchEndDate")
                    gobjprint.GiftVchConditionsText = CN2("GiftVchConditionsText")
                    CN2.MoveNext()
                Loop

            End If

                Dim CN13 As New sqlControl
                lngCharWidthSerialNo = 43
                ' Reads the selected print scheme's settings from tblReportXML. A flag is True
                ' only when its stored value is 1, and NULL columns keep the defaults set at the
                ' top of the function.
                CN13.Open("Select CharWidthSerialNo, BlnShowSerialNo, blnShowDescription, blnDontSplitItemToNextLine  from tblReportXML where REportID=" & Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)))
                If Not CN13.EOF Then
                    If IsDBNull(CN13("BlnShowDescription")) = False Then blnOK = IIf(Val(CN13("BlnShowDescription")) = 1, True, False)
                    If IsDBNull(CN13("BlnShowSerialNo")) = False Then blnDONTPRINTSCHEDULETHREE = IIf(Val(CN13("BlnShowSerialNo")) = 1, True, False)
                    If IsDBNull(CN13("blnDontSplitItemToNextLine")) = False Then blnDontSplitToNextLine = IIf(Val(CN13("blnDontSplitItemToNextLine")) = 1, True, False)
                    ' A CharWidthSerialNo of 0 turns item-name splitting off, because the split
                    ' condition further down requires a positive width.
                    If IsDBNull(CN13("CharWidthSerialNo")) = False Then lngCharWidthSerialNo = Val(CN13("CharWidthSerialNo"))
                End If

        Catch ex As Exception
            ' An error in the header section is only shown. Execution still continues into the
            ' item section, so the header fields may be partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Try
            Dim SQL As String = ""
            ' Without summarising, each saved line prints in its own SlNo order. With summarising,
            ' lines that share item, batch, expiry, unit, rate, tax and discount percentages are
            ' merged, their quantities and amounts are summed, and they are renumbered by item
            ' code.
            If mytrans.blnSummariseDuplicateItemsInPrint = False Then
                SQL = "SELECT  tblSalesItem.RateInclusive, " &
                " tblSalesItem.SlNo, " &
                " ISNULL(tblHSNCode.HSNCODE,'') AS HSNCODE," &
                " tblItemMaster.ItemCode," &
                " tblItemMaster.ItemName," &
                " tblItemMaster.ItemNameUniCode," &
                " tblItemMaster.ItemCodeUniCode," &
                " tblSalesItem.BatchCode," &
                " tblSalesItem.Expiry," &
                " tblCategories.Category," &
                " tblManufacturer.MnfName," &
                " tblProductGroup.PGName 'LineNo'," & vbCrLf &
                "isnull(tblItemMaster.PLUNo,'') as PartNo," &
                "tblSalesItem.Qty, tblSalesItem.Free, tblSalesItem.Unit," & FormatSQL("tblSalesItem.Rate") & " as Rate, tblSalesItem.TaxPer, " & " " & FormatSQL("tblSalesItem.GrossAmount") & "  as GrossAmount,InonTaxableAmount," & FormatSQL("tblSalesItem.TaxAmount") & "  as TaxAmount," & FormatSQL("tblSalesItem.Discount") & " as Discount  , " &
                "tblSalesItem.MRP" & " as MRP, tblSalesItem.ItemDiscountPer,tblSalesItem.ItemDiscount," & FormatSQL("tblSalesItem.ITaxableAmount") & " as ITaxableAmount," & FormatSQL("tblSalesItem.INetAmount") & " as INetAmount," & "iFloodCessAmt , icesspercent,icessamt,iqtycompcessper,iqtycompcessamt, tblSalesItem.CGSTTaxPer, " & FormatSQL("tblSalesItem.CGSTTaxAmt") & " as CGSTTaxAmt," &
                " tblSalesItem.SGSTTaxPer, " & FormatSQL("tblSalesItem.SGSTTaxAmt") & " as SGSTTaxAmt, tblSalesItem.IGSTTaxPer, " & FormatSQL("tblSalesItem.IGSTTaxAmt") & " as IGSTTaxAmt, tblSalesItem.iRateDiscPer," & FormatSQL("tblSalesItem.iRateDiscount") & " as iRateDiscount, tblSalesItem.InvID" &
                " FROM       " & StrDetailTableName & " AS     tblSalesItem " &
                "INNER JOIN tblItemMaster ON tblSalesItem.ItemId = tblItemMaster.ItemID " &
                "INNER JOIN tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID  " &
                " inner join tblProductGroup   on tblItemMaster.PGID=tblProductGroup.PGID" & " " &
                "INNER JOIN tblCategories ON tblItemMaster.CategoryID = tblCategories.CategoryID" & " " &
                "left OUTER JOIN tblHSNCode on tblItemMaster.HSNID = tblHSNCode.HSNID" & " " &
                "Where InvID=" & Val(txtVchNo.Tag) & " Order by SLNo"
            Else
                ' The grouped query filters the invoice in HAVING on InvID, which is also a GROUP
                ' BY column, so only this invoice's lines are returned.
                SQL = "SELECT tblSalesItem.RateInclusive, " &
                "ROW_NUMBER() OVER (ORDER BY dbo.tblItemMaster.ItemCode) AS slno , ISNULL(dbo.tblHSNCode.HSNCODE,'') HSNCODE, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName," & vbCrLf &
                "isnull(tblItemMaster.PLUNo,'') as PartNo" & vbCrLf &
               ",dbo.tblManufacturer.MnfName," & vbCrLf &
                "tblProductGroup.PGName 'LineNo'," &
                "dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, " &
                "tblSalesItem.Expiry, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName, SUM(tblSalesItem.Qty) AS Qty, SUM(tblSalesItem.Free) AS Free, " &
                "tblSalesItem.Unit, tblSalesItem.Rate AS Rate, tblSalesItem.TaxPer,  " & FormatSQL("sum(tblSalesItem.GrossAmount)") & "  as GrossAmount," & FormatSQL("SUM(tblSalesItem.TaxAmount)") & " AS TaxAmount," & FormatSQL("SUM(tblSalesItem.Discount)") & " AS Discount," & FormatSQL(" tblSalesItem.MRP") & " as MRP," & FormatSQL(" tblSalesItem.ItemDiscountPer") & " as ItemDiscountPer," & FormatSQL(" SUM(tblSalesItem.ItemDiscount)") & " AS ItemDiscount," & FormatSQL("SUM(tblSalesItem.ITaxableAmount)") & " AS ITaxableAmount,sum(InonTaxableAmount) as InonTaxableAmount," & FormatSQL(" SUM(tblSalesItem.INetAmount)") & " AS INetAmount, tblSalesItem.CGSTTaxPer," & FormatSQL(" SUM(tblSalesItem.CGSTTaxAmt)") & " AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer," & FormatSQL(" SUM(tblSalesItem.SGSTTaxAmt)") & " AS SGSTTaxAmt, " & "tblSalesItem.IGSTTaxPer, " & FormatSQL("SUM(tblSalesItem.IGSTTaxAmt)") & " AS IGSTTaxAmt, sum(iFloodCessAmt) as iFloodCessAmt,icesspercent,sum(icessamt) as icessamt,iqtycompcessper,sum(iqtycompcessamt) as iqtycompcessamt,tblSalesItem.iRateDiscPer, " & FormatSQL("SUM(tblSalesItem.iRateDiscount)") & " AS iRateDiscount, tblSalesItem.InvID" &
                " FROM       " & StrDetailTableName & " AS  tblSalesItem INNER JOIN dbo.tblItemMaster ON tblSalesItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID" & vbCrLf &
                "                        inner join tblProductGroup   on tblItemMaster.PGID=tblProductGroup.PGID " & vbCrLf &
                "                        INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID LEFT OUTER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID " &
                "GROUP BY icesspercent,iqtycompcessper,tblSalesItem.RateInclusive,dbo.tblHSNCode.HSNCODE, dbo.tblItemMaster.ItemCode, " &
                "dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, " &
                "tblSalesItem.Expiry,  dbo.tblCategories.Category,tblProductGroup.PGName," & vbCrLf &
                " dbo.tblManufacturer.MnfName, tblSalesItem.Unit, tblSalesItem.Rate, tblSalesItem.TaxPer, tblSalesItem.MRP, tblSalesItem.ItemDiscountPer, " &
                "tblSalesItem.CGSTTaxPer, tblItemMaster.PLUNo,tblSalesItem.SGSTTaxPer,  tblSalesItem.IGSTTaxPer, tblSalesItem.iRateDiscPer, tblSalesItem.InvID" &
                " HAVING tblSalesItem.InvID =" & Val(txtVchNo.Tag) & " Order by ItemCode "
            End If

            ' Mslno is the print slot index and can advance more than once per database row when a
            ' name is split. Ksno counts database rows and is the serial number that gets printed.
            Dim Mslno As Long = 1
            Dim Ksno As Long = 1
            Dim CN7 As New sqlControl
            Dim A As Double = 0
            gobjprint.RateXQtyTot = 0

            Dim flin As Boolean = False

            CN7.Open(SQL)

            Do While Not CN7.EOF
                gobjprint.SlNo(Mslno) = Ksno
                gobjprint.ScheduleNo(Mslno) = CN7("HSNCODE")
                ' ScheduleNo ends up holding the same serial number as SlNo.
                gobjprint.ScheduleNo(Mslno) = Ksno
                ' An HSN code value that cannot be assigned is ignored, and the slot's HSNCode is
                ' left as it was.
                Try
                    gobjprint.HSNCode(Mslno) = CN7("HSNCODE")
                Catch ex As Exception

                End Try
                gobjprint.Mnf(Mslno) = CN7("MnfName")
                If Blntestprint Then
                    gobjprint.ItemName(Mslno) = "Test Item Name"
                    gobjprint.ItemCode(Mslno) = "Test Item Code"
                Else
                    gobjprint.ItemName(Mslno) = CN7("ItemName")
                    gobjprint.ItemCode(Mslno) = CN7("ItemCode")
                End If

                gobjprint.BatchCode(Mslno) = CN7("BatchCode")
                gobjprint.Expiry(Mslno) = CN7("Expiry")
                gobjprint.MnfName(Mslno) = CN7("MnfName")
                gobjprint.PartNo(Mslno) = CN7("PartNo")
                gobjprint.LineNo(Mslno) = CN7("LineNo")

                gobjprint.MRP(Mslno) = Format(Val(CN7("MRP")), DCSApp.GBizAmt)
                gobjprint.Rate(Mslno) = Format(Val(CN7("RAte")), DCSApp.GBizAmt)
                ' For tax-inclusive rates, ARate removes the tax: a rate of 112 at 12% gives 112 ×
                ' 100 / 112 = 100. For exclusive rates, RateINC adds it: 100 at 12% gives 112.
                ' With no tax, both equal the rate.
                If Val(CN7("RateInclusive")) = 1 Then
                    gobjprint.RateINC(Mslno) = Format(Val(CN7("RAte")), DCSApp.GBizAmt)
                    gobjprint.ARate(Mslno) = Format(Val(CN7("RAte")) * (100 / (100 + Val(CN7("TaxPer")))), DCSApp.GBizAmt)
                ElseIf Val(CN7("TaxPer")) > 0 And Val(CN7("RateInclusive")) = 0 Then
                    gobjprint.RateINC(Mslno) = Format(Val(CN7("RAte")) + Val(CN7("RAte")) * Val(CN7("TaxPer")) / 100, DCSApp.GBizAmt)
                    gobjprint.ARate(Mslno) = Format(Val(CN7("RAte")), DCSApp.GBizAmt)
                Else
                    gobjprint.RateINC(Mslno) = Format(Val(CN7("RAte")), DCSApp.GBizAmt)
                    gobjprint.ARate(Mslno) = Format(Val(CN7("RAte")), DCSApp.GBizAmt)
                End If

                gobjprint.Qty(Mslno) = Format(Val(CN7("qty")), DCSApp.GBizQty)
                gobjprint.FreeQty(Mslno) = Format(Val(CN7("Free")), DCSApp.GBizQty)
                ' The running Rate × Qty total is built from the already formatted strings and is
                ' formatted with the quantity format, not the amount format.
                gobjprint.RateXQtyTot = Format(Val(Val(gobjprint.RateXQtyTot) + Val(gobjprint.Qty(Mslno)) * Val(gobjprint.Rate(Mslno))), DCSApp.GBizQty)
                ' Savings per line equal (MRP − rate) × qty; for example, MRP 120, rate 100 and
                ' qty 3 give 60.
                gobjprint.ISavings(Mslno) = Format(Val(CN7("MRP")) * Val(CN7("qty")) - Val(CN7("RAte")) * Val(CN7("qty")), DCSApp.GBizQty)
                ' Only the part of the unit before the first hyphen is printed, so "BOX-10" prints
                ' as "BOX".
                If InStr(1, CN7("unit"), "-") > 0 Then
                    Dim SplitUnit() As String = Split(CN7("unit"), "-", , CompareMethod.Binary)
                    gobjprint.UNIT(Mslno) = SplitUnit(0)
                Else
                    gobjprint.UNIT(Mslno) = CN7("unit")
                End If

                gobjprint.SGSTAmt(Mslno) = Format(Val(CN7("SGSTTaxAmt")), DCSApp.GBizAmt)
                gobjprint.CGSTAmt(Mslno) = Format(Val(CN7("CGSTTaxAmt")), DCSApp.GBizAmt)
                gobjprint.IGSTAmt(Mslno) = Format(Val(CN7("IGSTTaxAmt")), DCSApp.GBizAmt)
                gobjprint.CGSTPer(Mslno) = Format(Val(CN7("CGSTTaxPer")), DCSApp.GBizAmt)
                gobjprint.SGSTPer(Mslno) = Format(Val(CN7("SGSTTaxPer")), DCSApp.GBizAmt)
                gobjprint.IGSTPer(Mslno) = Format(Val(CN7("IGSTTaxPer")), DCSApp.GBizAmt)
                If IsDBNull(CN7("ItemNameUniCode")) = False Then
                    gobjprint.ItemNameUnicode(Mslno) = CN7("ItemNameUniCode")
                End If

                If IsDBNull(CN7("ItemCodeUniCode")) = False Then
                    gobjprint.ItemCodeunicode(Mslno) = CN7("ItemNameUniCode")
                End If
                ' The line's gross value is its taxable plus non-taxable amount. These values are
                ' summed into A for the mismatch check after the loop.
                gobjprint.GrossVal(Mslno) = Format(Val(CN7("ITaxableAmount")) + Val(CN7("InonTaxableAmount")), DCSApp.GBizAmt)
                A = A + Val(gobjprint.GrossVal(Mslno))
                gobjprint.GrossAmountInc = 0
                gobjprint.ItemDiscAmt(Mslno) = ""
                gobjprint.DiscAmt(Mslno) = ""
                gobjprint.KFC(Mslno) = Format(Val(CN7("iFloodCessAmt")), DCSApp.GBizAmt)
                gobjprint.icessper(Mslno) = Format(Val(CN7("icesspercent")), DCSApp.GBizAmt)
                gobjprint.icessamt(Mslno) = Format(Val(CN7("icessamt")), DCSApp.GBizAmt)
                gobjprint.icompcessper(Mslno) = Format(Val(CN7("iqtycompcessper")), DCSApp.GBizAmt)
                gobjprint.icompcessamt(Mslno) = Format(Val(CN7("iqtycompcessamt")), DCSApp.GBizAmt)
                ' The net value excluding cess subtracts flood cess, cess and quantity cess from
                ' the line's net amount, in the same way as the footer figure NetAmtWOKFC.
                gobjprint.NetvalExclKFC(Mslno) = Format((Val(CN7("INetAmount")) - Val(CN7("iFloodCessAmt")) - Val(CN7("icessamt")) - Val(CN7("iqtycompcessamt"))), DCSApp.GBizAmt)
                gobjprint.NetVal(Mslno) = Format((Val(CN7("INetAmount"))), DCSApp.GBizAmt)
                gobjprint.TaxAmt(Mslno) = Format(Val(CN7("TaxAmount")), DCSApp.GBizAmt)
                gobjprint.TaxPer(Mslno) = CN7("TaxPer")
                gobjprint.ItemDiscAmt(Mslno) = Format(Val(CN7("ItemDiscount")), DCSApp.GBizAmt)

                '"Item Name Splitting"
                flin = False

                ' This starting array is replaced whenever the name reaches the split width.
                Dim strSplit0() As String = Split(":", ":", , CompareMethod.Binary)
                ' Names at least as long as the width are broken by GetItemNameSplit into pieces
                ' separated by "£". For example, a 90-character name at width 43 can fill several
                ' consecutive slots.
                If Len(gobjprint.ItemName(Mslno)) >= Val(lngCharWidthSerialNo) And Val(lngCharWidthSerialNo) > 0 Then
                    strSplit0 = Split(GetItemNameSplit(gobjprint.ItemName(Mslno), Val(lngCharWidthSerialNo)), "£")
                    ' In this mode only the first piece is kept, so a long name is cut to one line
                    ' instead of running onto more slots.
                    If blnDontSplitToNextLine Then
                        If Trim(strSplit0(0)) <> "" Then
                            gobjprint.ItemName(Mslno) = Trim(strSplit0(0))
                            ' The first piece goes into the slot that already holds this row's
                            ' serial number. Later pieces land in slots whose SlNo has not been
                            ' assigned (giving 0), and fILLpRINTsUBfUN is called for those slots.
                            If Val(gobjprint.SlNo(Mslno)) <= 0 Then fILLpRINTsUBfUN(gobjprint, Mslno)
                            Mslno = Mslno + 1
                        End If
                    Else
                        For x As Long = 0 To UBound(strSplit0)
                            If Trim(strSplit0(x)) <> "" Then
                                gobjprint.ItemName(Mslno) = Trim(strSplit0(x))
                                If Val(gobjprint.SlNo(Mslno)) <= 0 Then fILLpRINTsUBfUN(gobjprint, Mslno)
                                Mslno = Mslno + 1
                                flin = True
                            End If
                        Next
                    End If
                End If
                Ksno = Ksno + 1
                ' flin is set only when the multi-line loop has already moved Mslno past the
                ' pieces it wrote; otherwise this line moves to the next slot.
                If flin = False Then Mslno = Mslno + 1
                CN7.MoveNext()
            Loop

            ' NoOfItems becomes the number of slots used, continuation lines included, not the
            ' number of invoice lines.
            gobjprint.NoOfItems = Mslno - 1

            ' When the footer's taxable plus non-taxable amount differs from the sum of line gross
            ' values by more than 2, printing is refused. For example, 1000.00 against 997.50
            ' differs by 2.50 and fails.
            If (Math.Abs(Val(gobjprint.TaxableAmount) + Val(gobjprint.NonTaxableAmount) - A)) > 2 Then
                MsgBox("THERE IS A MISMATCH IN BILL DO Not TAKE PRINTOUT Of THE BILL", MsgBoxStyle.Critical)
                Dim E1 As New System.Windows.Forms.FormClosingEventArgs(Nothing, Nothing)
                Me.Cursor = Cursors.Default
                ' Both branches leave the function, so it returns False whatever CloseForm
                ' reports.
                If CloseForm(Nothing, E1, False) Then
                    Exit Function
                Else
                    Exit Function
                End If
            End If

            Return True
        Catch ex As Exception
            ' An error while loading items is shown and the function returns False, so no print is
            ' produced from partly filled arrays.
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try


    End Function

#End Region

End Class
