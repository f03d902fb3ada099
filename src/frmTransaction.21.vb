' Fills the form-level gobjprint object with what a voucher print layout reads: header fields,
' party details, e-invoice and QR payloads, tax and payment totals, and one array slot per print
' row. Header values come from the form's controls, from the summary grid dgv by fixed column
' index, and from lookups in tblLedger, tblCashDeskdetails, tblGiftVoucher and tblReportXML. Item
' rows are then read back from the detail table for the voucher id held in txtVchNo.Tag, so only
' lines already saved under that id appear. Long item names and serial numbers expand into extra
' print rows. Before the fill counts as usable, the sum of the line values is checked against the
' header's taxable totals.
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3, Google.Apis.Services

Imports System.Threading, System.Text, System.Exception
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports System.Text.RegularExpressions

Imports System.Printing
Imports QRCoder


Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when gobjprint is filled and the line totals agree with the header totals.
    ''' Returns False on a mismatch or on an error in the item section. The two Try blocks are
    ''' independent: an error while filling header fields only shows a message, and the item section
    ''' still runs over whatever was filled. Blntestprint swaps real item names and codes for fixed
    ''' test text. PrintCopy picks the copy caption, with 0 and 1 both giving "Original".
    ''' </summary>
    Private Function FillPrintDetails(Optional blnPreview As Boolean = False, Optional Blntestprint As Boolean = False, Optional PrintCopy As Integer = 1) As Boolean
        ' Set from the print scheme's BlnShowDescription flag. Together with BlnSer it decides
        ' whether serial numbers get a print row of their own.
        Dim BlnPrintBoundryLine As Boolean
        ' Set from blnDontSplitItemToNextLine. When True, only the first piece of a long item name
        ' is printed.
        Dim blnSplit As Boolean
        Dim BlnSer As Boolean
        Dim LP As Long
        Dim blnFalse As Boolean
        Dim SQLCon As sqlControl
        ' Maximum characters of an item name per print row. It is 43 unless the chosen print
        ' scheme stores its own CharWidthSerialNo.
        Dim CharWidth As Long

        Try
            ' The arrays get 100 slots beyond the grid rows because one sale line can take several
            ' print rows (name pieces and a serial-number row). ReDim without Preserve empties
            ' every array, so nothing from an earlier print survives. NoOfItems is reset to the
            ' real row count once the rows are filled.
            gobjprint.NoOfItems = DGVItem.RowCount + 100
            With gobjprint
                ReDim .SlNo(CInt(gobjprint.NoOfItems))
                ReDim .ScheduleNo(CInt(gobjprint.NoOfItems))
                ReDim .ItemName(CInt(gobjprint.NoOfItems))
                ReDim .HSNCode(CInt(gobjprint.NoOfItems))
                ReDim .MnfName(CInt(gobjprint.NoOfItems))
                ReDim .PartNo(CInt(gobjprint.NoOfItems))
                ReDim .LineNo(CInt(gobjprint.NoOfItems))
                ReDim .ItemNameUnicode(CInt(gobjprint.NoOfItems))
                ReDim .ItemCodeunicode(CInt(gobjprint.NoOfItems))
                ReDim .ItemCode(CInt(gobjprint.NoOfItems))
                ReDim .ISavings(CInt(gobjprint.NoOfItems))
                ReDim .Mnf(CInt(gobjprint.NoOfItems))
                ReDim .BatchCode(CInt(gobjprint.NoOfItems))
                ReDim .Expiry(CInt(gobjprint.NoOfItems))
                ReDim .SerialNumber(CInt(gobjprint.NoOfItems))
                ReDim .Description(CInt(gobjprint.NoOfItems))
                ReDim .MRP(CInt(gobjprint.NoOfItems))
                ReDim .UNIT(CInt(gobjprint.NoOfItems))
                ReDim .TaxPer(CInt(gobjprint.NoOfItems))
                ReDim .Rate(CInt(gobjprint.NoOfItems))
                ReDim .SRate(CInt(gobjprint.NoOfItems))
                ReDim .PRate(CInt(gobjprint.NoOfItems))
                ReDim .RateINC(CInt(gobjprint.NoOfItems))
                ReDim .ARate(CInt(gobjprint.NoOfItems))
                ReDim .Qty(CInt(gobjprint.NoOfItems))
                ReDim .FreeQty(CInt(gobjprint.NoOfItems))
                ReDim .GrossVal(CInt(gobjprint.NoOfItems))
                ReDim .GrossINC(CInt(gobjprint.NoOfItems))
                ReDim .DiscAmt(CInt(gobjprint.NoOfItems))
                ReDim .ItemDiscAmt(CInt(gobjprint.NoOfItems))
                ReDim .ItemDiscPer(CInt(gobjprint.NoOfItems))
                ReDim .NetVal(CInt(gobjprint.NoOfItems))
                ReDim .TaxAmt(CInt(gobjprint.NoOfItems))

                ReDim .NetvalExclKFC(CInt(gobjprint.NoOfItems))
                ReDim .KFC(gobjprint.NoOfItems)
                ReDim .icessper(CInt(gobjprint.NoOfItems))
                ReDim .icessamt(CInt(gobjprint.NoOfItems))
                ReDim .icompcessper(CInt(gobjprint.NoOfItems))
                ReDim .icompcessamt(CInt(gobjprint.NoOfItems))

                ReDim .SGSTPer(CInt(gobjprint.NoOfItems))
                ReDim .CGSTPer(CInt(gobjprint.NoOfItems))
                ReDim .IGSTPer(CInt(gobjprint.NoOfItems))
                ReDim .SGSTAmt(CInt(gobjprint.NoOfItems))
                ReDim .CGSTAmt(CInt(gobjprint.NoOfItems))
                ReDim .IGSTAmt(CInt(gobjprint.NoOfItems))
                ReDim .SRateN2(CInt(gobjprint.NoOfItems))
                ReDim .SRateN1(CInt(gobjprint.NoOfItems))
                ReDim .TotalN2(CInt(gobjprint.NoOfItems))
                ReDim .SRate1(CInt(gobjprint.NoOfItems))
                ' Both are running totals that the item section adds to for each row, so they
                ' start from zero here.
                .PrateValue = 0
                .SRateValue = 0
                .CashBill = UCase(cmbMOP.Text)
                .InvDate = Format(dtpVchDate.Value, "dd/MMM/yyyy")
                ' The formatted invoice date is parsed back with CDate and passed to
                ' GetNepaliDateStringValue to produce VsInvDate.
                .VsInvDate = GetNepaliDateStringValue(CDate(.InvDate))
                .invno = txtvchnoPrefix.Text & txtVchNo.Text
                .InvTime = Format(dtpVchTime.Value, "hh:mm tt")
                .emailID = txtEmail.Text
                .PhoneNo = txtMobileNo.Text
                .Narration = txtNarration.Text
                .MOP = cmbMOP.Text
                .StateCode = cmbStateCode.Text
                .TaxMode = cmbTaxMode.Text
                Dim objbar As New BarcodeFree.Code128
                ' Code128 barcode data for the full voucher number, prefix followed by number.
                .InvNoBarcodeH = objbar.Encode(txtvchnoPrefix.Text & txtVchNo.Text)

                .IRNQRcodeH = einvoiceSignedJSON.SignedQRCode
                ' Plain-text QR payload made of labelled "name : value" lines joined with CR LF.
                ' The tax amount comes from summary column 12 and the bill amount from lblBalance.
                .InvNoQRcodeH = "SellerName : " & DCSApp.CompanyName & vbCrLf & "SellerTaxNo : " & DCSApp.kgst & vbCrLf & "BillerName : " & txtpartyName.Text & vbCrLf & "BillerTaxNo : " & txtGSTNo.Text & vbCrLf &
                "InvNo : " & txtvchnoPrefix.Text & txtVchNo.Text & vbCrLf & "Date & Time : " & Format(dtpVchDate.Value, "dd/MMM/yyyy") & " " & Format(dtpVchTime.Value, "hh:mm tt") & vbCrLf & "TaxAmount : " & FormatAmt(Val(dgv.GetValue(12).ToString), "") & vbCrLf &
                "BillAmount : " & FormatAmt(Val(lblBalance.Text), "")

                'soudi qr code
                Dim Shopname As String = "Sample Trading Co"
                Dim GSTIN As String = "1234567891"
                Dim Date_time As String = "2021-11-17 08:30:00"
                Dim TaxTotal As String = "115.00"
                Dim Invoicetotal As String = "15.00"

                ' The QR fields are taken from company settings and from this voucher before they
                ' are encoded.
                Shopname = DCSApp.CompanyName
                GSTIN = DCSApp.kgst
                ' Date and time are written as yyyy/MM/dd plus hh:mm:ss. The hh pattern is the
                ' 12-hour clock and no AM/PM marker is added.
                Date_time = Format(dtpVchDate.Value, "yyyy/MM/dd") & " " & Format(dtpVchTime.Value, "hh:mm:ss")
                ' TaxTotal takes the bill balance and Invoicetotal takes summary column 12; they
                ' are written into tags 4 and 5 below in that order.
                TaxTotal = FormatAmt(Val(lblBalance.Text), "")
                Invoicetotal = FormatAmt(Val(dgv.GetValue(12).ToString), "")
                .EffectiveDate = Format(DtpEffectiveDate.Value, "dd/MMM/yyyy")
                ' Tag-length-value encoding. Each field is one character holding the tag (1 to 5),
                ' one character holding the field's ASCII byte count, then the text. For example,
                ' a Shopname of "ABC" becomes Chr(1) Chr(3) "ABC", and a 19-character Date_time
                ' becomes Chr(3) Chr(19) followed by the date text.
                .SoudiQRCode = Chr(1) & Chr(Encoding.ASCII.GetByteCount(Shopname)) & Shopname & Chr(2) & Chr(Encoding.ASCII.GetByteCount(GSTIN)) & GSTIN & Chr(3) & Chr(Encoding.ASCII.GetByteCount(Date_time)) & Date_time & Chr(4) & Chr(Encoding.ASCII.GetByteCount(TaxTotal)) & TaxTotal & Chr(5) & Chr(Encoding.ASCII.GetByteCount(Invoicetotal)) & Invoicetotal
                ' Values outside 0 to 10 match no case, so .PrintCopy keeps whatever caption it
                ' already held.
                Select Case PrintCopy
                    Case 0, 1
                        .PrintCopy = "Original"
                    Case 2
                        .PrintCopy = "Duplicate"
                    Case 3
                        .PrintCopy = "Triplicate"
                    Case 4
                        .PrintCopy = "Quadruplicate"
                    Case 5
                        .PrintCopy = "Quintuplicate"
                    Case 6
                        .PrintCopy = "Sextuplicate"
                    Case 7
                        .PrintCopy = "Septuplicate"
                    Case 8
                        .PrintCopy = "Octuplicate"
                    Case 9
                        .PrintCopy = "Nonuplicate"
                    Case 10
                        .PrintCopy = "Decuplicate"
                End Select

                ' The page header is the voucher type name in upper case. The e-invoice fields
                ' below are copied straight from einvoiceSignedJSON.
                .PageHeader = UCase(mytrans.MVchType)
                .RefNO = txtRefNo.Text
                .EInvoiceIRN = txtEInvoiceIRN.Text
                .AckNo = einvoiceSignedJSON.AckNo
                .AckDt = einvoiceSignedJSON.AckDt
                .SignedInvoice = einvoiceSignedJSON.SignedInvoice
                .SignedQRCode = einvoiceSignedJSON.SignedQRCode
                .Status = einvoiceSignedJSON.Status
                .EwbNo = einvoiceSignedJSON.EwbNo
                .EwbDt = einvoiceSignedJSON.EwbDt
                .EwbValidTill = einvoiceSignedJSON.EwbValidTill
                .Remarks = einvoiceSignedJSON.Remarks
                .PartyName = ""
                .PartyCode = ""
                .PartyUnicode = ""

                ' The search box text is the default for both name and code; a ledger match below
                ' replaces them.
                .PartyName = txtpartySearch.Text
                .PartyCode = txtpartySearch.Text
                Dim dw As New sqlControl
                .TAXTYPE = dgv.GetValue(21).ToString
                ' Combines the selected state's ItemData with its text; for example, ItemData 7
                ' and text "X" give "7-X".
                .PlaceOfSale = cmbStateCode.ItemData(cmbStateCode.SelectedIndex) & "-" & cmbStateCode.Text
                .PartyGSTIN = txtGSTNo.Text
                .PriceList = cmbPriceList.Text
                Dim LAddress As String = ""
                Dim pl As New sqlControl
                ' Ledger ids above 101 are looked up in tblLedger. An id of 101 or less uses the
                ' values typed on the form instead.
                If Val(txtpartyName.Tag) > 101 Then
                    pl.Open("Select LAliasname,address,Phone,Fax,Lname,MobileNo,EmailAddress,isnull(LedgerAliasNameUnicode,'') as LedgerAliasNameUnicode from tblLedger where LID=" & Val(txtpartyName.Tag))
                    If Not pl.eof() Then
                        If IsDBNull(pl("Address")) = False Then .PartyAddress = IIf(Trim(txtpartyAddress.Text) <> "", txtpartyAddress.Text, pl("Address"))
                        If IsDBNull(pl("Phone")) = False Then
                            ' Phone and mobile are joined with one space, and only when Phone is
                            ' not null.
                            .PhoneNo = pl("Phone") & " " & pl("MobileNo")
                        End If
                        If IsDBNull(pl("fax")) = False Then
                            ' The ledger's Fax column supplies TinNo.
                            .TinNo = pl("fax")
                        End If
                        .PartyName = pl("LName")
                        .PartyCode = pl("LAliasName")
                        .emailID = pl("EmailAddress")
                        .PartyAddress = pl("address")
                        .PartyUnicode = pl("LedgerAliasNameUnicode")
                    End If
                Else
                    .PartyAddress = Trim(txtpartyAddress.Text)
                    .PhoneNo = txtMobileNo.Text
                    .TinNo = ""
                    .PartyName = txtpartySearch.Text
                    .PartyCode = txtpartySearch.Text
                    .emailID = txtEmail.Text
                    .PartyAddress = txtpartyAddress.Text
                End If
                Dim pln As New sqlControl
                ' A stored address of "0" is treated as no address.
                If Trim(.PartyAddress) = "0" Then .PartyAddress = ""

                .PartyAddress1 = ""
                .PartyAddress2 = ""
                .PartyAddress3 = ""
                ' The three address lines are cleared first, so splitStrToThree starts from empty
                ' strings for this print.
                splitStrToThree(.PartyAddress, .PartyAddress1, .PartyAddress2, .PartyAddress3)
                ' A zero or non-numeric cash discount prints as blank rather than as a formatted
                ' zero.
                If (Val(txtCashDiscount.Text) <> 0) Then
                    .CashDiscount = Format(Val(txtCashDiscount.Text), DCSApp.GBizAmt)
                Else
                    .CashDiscount = ""
                End If

                .CostCentre = cmbCostCentre.Text

                .SlNoTot = DGVItem.RowCount - 1
                .MRPvalue = FormatAmt(Val(dgv.GetValue(cItemID).ToString), "")
                .QtyTotal = FormatAmt(Val(dgv.GetValue(1).ToString), "")

                .iQtyTotal = 0
                .iFreeTotal = 0

                Dim Mnf, LineNo, PartNo As String
                For I As Integer = 0 To DGVItem.Rows.Count - 1
                    ' Rows without a positive item id in column cItemID are skipped.
                    If Val(DGVItem(cItemID, I).Value) > 0 Then
                        .iQtyTotal = Val(DGVItem(7, I).Value)
                        .iFreeTotal = Val(DGVItem(8, I).Value)

                        pln.Open("select i.itemid,i.ItemCode," & vbCrLf & _
                                    "isnull(i.PLUNo,'') as PartNo,m.MnfID,m.MnfName from tblItemMaster I Inner join  tblManufacturer M on I.MNFID=M.MnfID where i.itemid='" & Val(DGVItem(cItemID, I).Value) & "'")
                        Do While Not pln.eof
                            Mnf = pln("MnfName")
                            PartNo = pln("PartNo")
                            pln.MoveNext()
                        Loop
                        pln.Open("select i.ItemID,p.PGName 'LineNo' from tblItemMaster I inner join tblProductGroup P on I.PGID=P.PGID  where i.itemid='" & Val(DGVItem(cItemID, I).Value) & "'")
                        Do While Not pln.eof
                            LineNo = pln("LineNo")
                            pln.MoveNext()
                        Loop

                    End If
                Next
                ' dgv.GetValue(n) reads the summary grid by position: 4 gross, 9 item discount, 10
                ' taxable, 11 non-taxable, 12 tax, 13 CGST, 14 SGST, 15 IGST, 17 cess, 18 quantity
                ' cess, 19 flood cess, 20 net and 21 tax type. Moving a summary column means
                ' changing these indices everywhere in this method.
                .taxamount = FormatAmt(Val(dgv.GetValue(12).ToString), "")
                .TaxSplit = GetTaxSplitString()

                .CGSTTotal = FormatAmt(Val(dgv.GetValue(13).ToString), "")
                .IGSTTotal = FormatAmt(Val(dgv.GetValue(15).ToString), "")
                .SGSTTotal = FormatAmt(Val(dgv.GetValue(14).ToString), "")
                .floodcesstot = FormatAmt(Val(dgv.GetValue(19).ToString), "")
                .cesstot = FormatAmt(Val(dgv.GetValue(17).ToString), "")
                .qtycesstot = FormatAmt(Val(dgv.GetValue(18).ToString), "")

                .TaxableAmount = FormatAmt(Val(dgv.GetValue(10).ToString), "")
                .NonTaxableAmount = FormatAmt(Val(dgv.GetValue(11).ToString), "")

                .Discount = Format(Val(txtDiscAmount.Text), DCSApp.GBizAmt)
                .DisPer = Format(Val(txtDiscper.Text), DCSApp.GBizAmt)
                .ItemDiscount = FormatAmt(Val(dgv.GetValue(9).ToString), "")
                .OtherExpense = Format(Val(txtOtherExpense.Text), DCSApp.GBizAmt)

                .BillAmount = Format(Val(lblBalance.Text), DCSApp.GBizAmt)
                .NetValAmt = FormatAmt(Val(dgv.GetValue(20).ToString), "")
                ' Net amount with the three cess columns taken out. For example, net 1180 minus
                ' flood cess 10, cess 5 and quantity cess 0 gives 1165.
                .NetAmtWOKFC = FormatAmt(Val(dgv.GetValue(20).ToString) - Val(dgv.GetValue(19).ToString) - Val(dgv.GetValue(17).ToString) - Val(dgv.GetValue(18).ToString), "")
                .GrossAmount = FormatAmt(Val(dgv.GetValue(4).ToString), "")
                ' Drops the "-AGENT" suffix from the combo text, so "X-AGENT" prints as "X".
                .Agent = Replace(cmbagent.Text, "-AGENT", "")
                .DeliveryDetails = txtDeliveryDetail.Text
                .DespatchDetails = txtDespatchDetail.Text
                .Termsofdelivery = txtTermsofDelivery.Text
                ' GetOutstandingAmount is called once with True and once with False to fill the
                ' two outstanding fields.
                .OutstandingOnly = GetOutstandingAmount(True)
                .OutstandingAmt = GetOutstandingAmount(False)
                .CustomerPoints = GetCustomerPoints()
                .GiftVchNoRedeem = txtGiftVoucherNo.Text
                .GiftVchAmtRedeem = txtGvDiscount.Text
                .TotalAmount = Format(Val(txtNetAmount.Text), DCSApp.GBizAmt)
                Dim txtNoConvert As New DcsDll.NoConversion
                .Inwords = txtNoConvert.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
                ' Collapses runs of spaces left by the number-to-words conversion; each pass turns
                ' double or triple spaces into one. Five spaces become three after the first pass
                ' (two pairs replaced, one left over) and one after the second.
                .Inwords = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(.Inwords, "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " ")
                ' The check ignores case, so "only" anywhere in the words stops a second suffix
                ' being added.
                If InStr(1, UCase(.Inwords), "ONLY") = 0 Then
                    .Inwords = Trim(.Inwords) & " Only"
                End If
                .SalesMan = cmbStaff.Text
                .Savings = FormatAmt(Val(dgv.GetValue(cCGST).ToString), "")
                .OutstandingAmt = GetOutstandingAmount(False)
                .Narration = txtNarration.Text
                .RoundOff = txtRoundOff.Text
                .username = DCSApp.UserName
                .SlNoTot = DGVItem.RowCount - 1


                ' The payment breakdown fields start blank, so a voucher without a cash-desk
                ' record prints none.
                .CardAmount = ""
                .CardNotes = ""
                .CreditAmount = ""
                .BankTransferAmount = ""
                .ChequeAmount = ""
                .WalletsAmount = ""
                .Cash = ""
                .BalanceAmount = ""
                .PaymentType = ""
                .PaymentType = cmbMOP.Text

                Dim strMOP As String = ""
                ' The cash-desk split is read only when the voucher type uses a cash desk. It is
                ' looked up by voucher type id and the saved voucher id in txtVchNo.Tag.
                If mytrans.BLNCASHDESK = True Then
                    Dim obj As New sqlControl
                    obj.Open("SELECT     [BillAmount]      ,[CardAmount],[CardNotes],[CreditAmount],[BankTransferAmount],[ChequeAmount],[WalletsAmount]      ,[Cash]      ,[BalanceAmount],CouponsNotes,CouponsAmount  FROM [tblCashDeskdetails]  where  VchTypeID=" & mytrans.MVchTypeID & " and InvID=" & Val(txtVchNo.Tag))
                    If Not obj.eof() Then
                        .CardAmount = Format(Val(obj("CardAmount")), DCSApp.GBizAmt)
                        .CardNotes = Format(Val(obj("CardNotes")), DCSApp.GBizAmt)
                        .CreditAmount = Format(Val(obj("CreditAmount")), DCSApp.GBizAmt)
                        .BankTransferAmount = Format(Val(obj("BankTransferAmount")), DCSApp.GBizAmt)
                        .ChequeAmount = Format(Val(obj("ChequeAmount")), DCSApp.GBizAmt)
                        .WalletsAmount = Format(Val(obj("WalletsAmount")), DCSApp.GBizAmt)
                        .Cash = Format(Val(obj("Cash")), DCSApp.GBizAmt)
                        ' The stored balance is negated for printing; for example, a stored -50
                        ' prints as 50.
                        .BalanceAmount = Format(Val(obj("BalanceAmount")) * -1, DCSApp.GBizAmt)
                        .CouponsAmount = Format(Val(obj("CouponsAmount")), DCSApp.GBizAmt)
                        ' strMOP becomes "Cash", "Card" or "CashCard", depending on which of the
                        ' two amounts is positive.
                        If Val(.Cash) > 0 Then strMOP += "Cash"
                        If Val(.CardAmount) > 0 Then strMOP += "Card"
                    End If
                End If
                ' PaymentType takes the cash-desk summary, replacing the combo text assigned a few
                ' lines up.
                .PaymentType = strMOP
                If strMOP = "" Then strMOP = "Cash"

                gobjprint.GiftVoucherNo = ""
                gobjprint.GiftVoucherAmount = ""
                gobjprint.VoucherValidity = ""
                gobjprint.GiftVchConditionsText = ""
                ' Lists the active gift vouchers issued against this sale. Numbers from several
                ' rows are joined with " - ", so vouchers A and B give "A - B". Amount, validity
                ' and conditions keep the values of the last row read.
                If mytrans.BLNAPPLYGIFTVOUCHER = True Then
                    Dim objGiftVoucher As New sqlControl
                    objGiftVoucher.Open("Select      [GiftVoucherNo]      ,[VchDate]      " & _
                         " ,[GiftVchAmount],GiftVchConditionsText      ,[GiftVchStartDate]      ,[GiftVchEndDate]   " & _
                         "FROM [dbo].[tblGiftVoucher] where  Status='ACTIVE' and SaleRefID=" & Val(txtVchNo.Tag) & _
                         " and SaleVchtypeID=" & mytrans.MVchTypeID)
                    Do While Not objGiftVoucher.eof
                        If gobjprint.GiftVoucherNo = "" Then
                            gobjprint.GiftVoucherNo = objGiftVoucher("GiftVoucherNo")
                        Else
                            gobjprint.GiftVoucherNo = gobjprint.GiftVoucherNo & " - " & objGiftVoucher("GiftVoucherNo")
                        End If
                        gobjprint.GiftVoucherAmount = objGiftVoucher("GiftVchAmount")
                        gobjprint.VoucherValidity = objGiftVoucher("GiftVchStartDate") & " - " & objGiftVoucher("GiftVchEndDate")
                        gobjprint.GiftVchConditionsText = objGiftVoucher("GiftVchConditionsText")
                        objGiftVoucher.MoveNext()
                    Loop
                End If
                SQLCon = New sqlControl

                ' Default name width, used when the print scheme gives no CharWidthSerialNo.
                CharWidth = 43

                ' The print scheme's flags count as on only when the stored value is 1. Any other
                ' non-null value switches the flag off, and a null leaves it False.
                SQLCon.Open("Select CharWidthSerialNo,BlnShowSerialNo ,blnShowDescription,blnDontSplitItemToNextLine from tblReportXML where REportID=" & Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)))
                If Not SQLCon.eof Then
                    If IsDBNull(SQLCon("BlnShowDescription")) = False Then BlnPrintBoundryLine = IIf(Val(SQLCon("BlnShowDescription")) = 1, True, False)
                    If IsDBNull(SQLCon("BlnShowSerialNo")) = False Then BlnSer = IIf(Val(SQLCon("BlnShowSerialNo")) = 1, True, False)
                    If IsDBNull(SQLCon("blnDontSplitItemToNextLine")) = False Then blnSplit = IIf(Val(SQLCon("blnDontSplitItemToNextLine")) = 1, True, False)
                    If IsDBNull(SQLCon("CharWidthSerialNo")) = False Then CharWidth = Val(SQLCon("CharWidthSerialNo"))
                End If
                ' Both totals are reset here. GrossAmountInc is also set back to zero on every
                ' item row below.
                .RateTotal = 0
                .GrossAmountInc = 0
            End With
        Catch ex As Exception
            ' The message does not stop the method; control goes on to the item section.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Try

            Dim strSQL As String = ""

            ' Without summarising, each saved line prints on its own in SlNo order. With
            ' summarising, lines are grouped on item, rates, batch, expiry, serials, unit, tax and
            ' discount percentages and a few other columns, and quantities and amounts are summed.
            ' ROW_NUMBER over ItemCode supplies slno. The same item sold at two rates or from two
            ' batches therefore still prints twice.
            If mytrans.blnSummariseDuplicateItemsInPrint = False Then
                strSQL = "SELECT tblSalesItem.itemid, tblSalesItem.RateInclusive, " & _
" tblSalesItem.SlNo, tblSalesItem.SerialNos, isnull(tblHSNCode.HSNcode,'') HSNCode, tblItemMaster.ItemCode, tblItemMaster.ItemName, tblItemMaster.ItemNameUniCode, tblItemMaster.ItemCodeUniCode, " & _
"tblSalesItem.BatchCode, tblSalesItem.Expiry, tblCategories.Category, tblManufacturer.MnfName,tblProductGroup.PGName 'LineNo'," & vbCrLf & _
"isnull(tblItemMaster.PLUNo,'') as PartNo," & _
"tblSalesItem.Qty, tblSalesItem.Free, tblSalesItem.Unit," & FormatSQL("tblSalesItem.Rate") & " as Rate, " & FormatSQL("tblSalesItem.PRate") & " as PRate, " & FormatSQL("tblSalesItem.SRate1") & " as SRate," & FormatSQL("tblSalesItem.SRate1") & " as SRate1, " & FormatSQL("tblSalesItem.SRate2") & " as SRate2, tblSalesItem.TaxPer, " & _
" " & FormatSQL("tblSalesItem.GrossAmount") & "  as GrossAmount,InonTaxableAmount," & _
FormatSQL("tblSalesItem.TaxAmount") & "  as TaxAmount," & _
FormatSQL("tblSalesItem.Discount") & " as Discount  , " & _
"tblSalesItem.MRP" & " as MRP, tblSalesItem.ItemDiscountPer,tblSalesItem.ItemDiscount," & _
FormatSQL("tblSalesItem.ITaxableAmount") & " as ITaxableAmount," & _
FormatSQL("tblSalesItem.INetAmount") & " as INetAmount, " & _
"iFloodCessAmt, icesspercent,icessamt,iqtycompcessper,iqtycompcessamt," & _
"tblSalesItem.CGSTTaxPer, " & FormatSQL("tblSalesItem.CGSTTaxAmt") & " as CGSTTaxAmt, " & _
"tblSalesItem.SGSTTaxPer, " & _
FormatSQL("tblSalesItem.SGSTTaxAmt") & " as SGSTTaxAmt, " & _
"tblSalesItem.IGSTTaxPer, " & FormatSQL("tblSalesItem.IGSTTaxAmt") & " as IGSTTaxAmt, " & _
"tblSalesItem.iRateDiscPer," & FormatSQL("tblSalesItem.iRateDiscount") & " as iRateDiscount, " & _
"tblSalesItem.InvID" & _
" FROM       " & StrDetailTableName & " AS     tblSalesItem  " & _
"INNER JOIN tblItemMaster ON tblSalesItem.ItemId = tblItemMaster.ItemID INNER JOIN tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID " & vbCrLf & _
                            "                            inner join tblProductGroup   on tblItemMaster.PGID=tblProductGroup.PGID " & _
                            " INNER JOIN tblCategories ON tblItemMaster.CategoryID = tblCategories.CategoryID left OUTER JOIN tblHSNCode on tblItemMaster.HSNID = tblHSNCode.HSNID " & _
                            " Where  InvID=" & Val(txtVchNo.Tag) & " Order by SLNo"
            Else
                strSQL = "SELECT tblSalesItem.itemid,tblSalesItem.RateInclusive, ROW_NUMBER() OVER (ORDER BY dbo.tblItemMaster.ItemCode) AS slno ," & _
                " isnull(dbo.tblHSNCode.HSNCODE,'') As HSNcode, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, "
                strSQL = strSQL & "tblSalesItem.SerialNos, tblSalesItem.Expiry, dbo.tblCategories.Category, " & vbCrLf & _
"isnull(tblItemMaster.PLUNo,'') as PartNo" & vbCrLf & _
",dbo.tblManufacturer.MnfName,tblProductGroup.PGName 'LineNo', SUM(tblSalesItem.Qty) AS Qty, SUM(tblSalesItem.Free) AS Free, tblSalesItem.Unit, " & _
"tblSalesItem.Rate AS Rate, tblSalesItem.PRate AS PRate, tblSalesItem.SRate1 as SRate," & FormatSQL("tblSalesItem.SRate1") & " as SRate1, " & FormatSQL("tblSalesItem.SRate2") & " as SRate2, tblSalesItem.TaxPer, " & _
" " & FormatSQL("sum(tblSalesItem.GrossAmount)") & "  as GrossAmount," & _
FormatSQL("SUM(tblSalesItem.TaxAmount)") & " AS TaxAmount," & _
FormatSQL("SUM(tblSalesItem.Discount)") & " AS Discount," & _
FormatSQL(" tblSalesItem.MRP") & " as MRP," & _
FormatSQL(" tblSalesItem.ItemDiscountPer") & " as ItemDiscountPer," & _
FormatSQL(" SUM(tblSalesItem.ItemDiscount)") & " AS ItemDiscount,sum(iFloodCessAmt) as iFloodCessAmt,icesspercent,sum(icessamt) as icessamt,iqtycompcessper,sum(iqtycompcessamt) as iqtycompcessamt," & _
FormatSQL("SUM(tblSalesItem.ITaxableAmount)") & " AS ITaxableAmount,sum(InonTaxableAmount) as InonTaxableAmount," & _
FormatSQL(" SUM(tblSalesItem.INetAmount)") & " AS INetAmount, tblSalesItem.CGSTTaxPer," & _
FormatSQL(" SUM(tblSalesItem.CGSTTaxAmt)") & " AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer," & _
FormatSQL(" SUM(tblSalesItem.SGSTTaxAmt)") & " AS SGSTTaxAmt, " & _
"tblSalesItem.IGSTTaxPer, " & FormatSQL("SUM(tblSalesItem.IGSTTaxAmt)") & " AS IGSTTaxAmt, tblSalesItem.iRateDiscPer, " & _
FormatSQL("SUM(tblSalesItem.iRateDiscount)") & " AS iRateDiscount, tblSalesItem.InvID" & _
" FROM       " & StrDetailTableName & " AS " & _
" tblSalesItem INNER JOIN dbo.tblItemMaster ON tblSalesItem.ItemId = dbo.tblItemMaster.ItemID" & vbCrLf & _
                            "                            INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID" & vbCrLf & _
                            "                            INNER JOIN dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID" & vbCrLf & _
                            "                            INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID LEFT OUTER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID " & _
                            " "
                strSQL = strSQL & "GROUP BY tblSalesItem.itemid,tblSalesItem.PRate, tblSalesItem.SRate1,tblSalesItem.SRate2, tblSalesItem.SerialNos,icesspercent,iqtycompcessper,tblSalesItem.RateInclusive,dbo.tblHSNCode.HSNCODE, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, " & _
"dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, " & _
"tblSalesItem.BatchCode, tblSalesItem.Expiry,  " & _
"dbo.tblCategories.Category, dbo.tblManufacturer.MnfName,tblProductGroup.PGName, tblItemMaster.PLUNo,tblSalesItem.Unit, tblSalesItem.Rate, tblSalesItem.TaxPer, tblSalesItem.MRP, tblSalesItem.ItemDiscountPer, " & _
"tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer, " & _
" tblSalesItem.IGSTTaxPer, tblSalesItem.iRateDiscPer, tblSalesItem.InvID HAVING tblSalesItem.InvID =" & Val(txtVchNo.Tag) & " Order by ItemCode "
            End If

            Dim I As Long = 1, J As Long = 1
            Dim SQLCon2 As New sqlControl

            Dim TotalMrp As Double = 0
            ' RateXQtyTot holds formatted text and is read back with Val on each row.
            gobjprint.RateXQtyTot = 0
            SQLCon2.Open(strSQL)

            Dim BlnSerialNos As Boolean = False
            Do While Not SQLCon2.eof
                With gobjprint
                    ' In summarised mode this is the ROW_NUMBER value, so print numbers run 1, 2,
                    ' 3 in ItemCode order.
                    .SlNo(I) = SQLCon2("slno")
                    .ScheduleNo(I) = SQLCon2("HSNCODE")
                    .Mnf(I) = SQLCon2("MnfName")
                    .Mnf(I) = SQLCon2("LineNo")
                    ' A test print keeps the real amounts but shows fixed item text.
                    If Blntestprint Then
                        .ItemName(I) = "Test Item Name"
                        .ItemCode(I) = "Test Item Code"

                    Else
                        .ItemName(I) = SQLCon2("ItemName")
                        .ItemCode(I) = SQLCon2("ItemCode")
                    End If
                    ' An error while reading HSNCODE is swallowed and leaves this row's HSNCode
                    ' slot unset.
                    Try
                        .HSNCode(I) = SQLCon2("HSNCODE")
                    Catch ex As Exception

                    End Try
                    .SerialNumber(I) = SQLCon2("SerialNos")
                    ' A blank serial number becomes two spaces, so the slot is never an empty
                    ' string.
                    If .SerialNumber(I) = "" Then .SerialNumber(I) = "  "
                    .BatchCode(I) = SQLCon2("BatchCode")
                    .Expiry(I) = SQLCon2("Expiry")
                    .MRP(I) = Format(Val(SQLCon2("MRP")), DCSApp.GBizAmt)
                    .Rate(I) = Format(Val(SQLCon2("RAte")), DCSApp.GBizAmt)
                    .PRate(I) = Format(Val(SQLCon2("PRate")), DCSApp.GBizAmt)
                    .SRate(I) = Format(Val(SQLCon2("SRate")), DCSApp.GBizAmt)
                    ' Works out both the tax-inclusive rate RateINC and the exclusive rate ARate.
                    ' An inclusive rate of 118 at 18 percent gives RateINC 118 and ARate 118 ×
                    ' 100/118 = 100. An exclusive rate of 100 at 18 percent gives RateINC 118 and
                    ' ARate 100. With no tax, both are the saved rate.
                    If Val(SQLCon2("RateInclusive")) = 1 Then
                        .RateINC(I) = Format(Val(SQLCon2("RAte")), DCSApp.GBizAmt)
                        .ARate(I) = Format(Val(SQLCon2("RAte")) * (100 / (100 + Val(SQLCon2("TaxPer")))), DCSApp.GBizAmt)
                    ElseIf Val(SQLCon2("TaxPer")) > 0 And Val(SQLCon2("RateInclusive")) = 0 Then
                        .RateINC(I) = Format(Val(SQLCon2("RAte")) + Val(SQLCon2("RAte")) * Val(SQLCon2("TaxPer")) / 100, DCSApp.GBizAmt)
                        .ARate(I) = Format(Val(SQLCon2("RAte")), DCSApp.GBizAmt)
                    Else
                        .RateINC(I) = Format(Val(SQLCon2("RAte")), DCSApp.GBizAmt)
                        .ARate(I) = Format(Val(SQLCon2("RAte")), DCSApp.GBizAmt)
                    End If
                    .Qty(I) = Format(Val(SQLCon2("qty")), DCSApp.GBizQty)
                    ' Adds quantity times rate using the already formatted strings; for example, 2
                    ' × 50.00 adds 100.
                    gobjprint.RateXQtyTot = Format(Val(Val(gobjprint.RateXQtyTot) + Val(.Qty(I)) * Val(.Rate(I))), DCSApp.GBizQty)

                    .FreeQty(I) = Format(Val(SQLCon2("Free")), DCSApp.GBizQty)
                    ' Savings against MRP for the line, computed as (MRP − rate) × quantity, so
                    ' MRP 120, rate 100 and quantity 3 give 60.
                    gobjprint.ISavings(I) = Format(Val(SQLCon2("MRP")) * Val(SQLCon2("qty")) - Val(SQLCon2("RAte")) * Val(SQLCon2("qty")), DCSApp.GBizQty)

                    ' Only the text before the first hyphen of a unit is printed, so "BOX-10"
                    ' prints as "BOX".
                    If InStr(1, SQLCon2("unit"), "-") > 0 Then
                        Dim aunitSplit() As String = Split(SQLCon2("unit"), "-")
                        .UNIT(I) = aunitSplit(0)
                    Else
                        .UNIT(I) = SQLCon2("unit")
                    End If
                    .SGSTAmt(I) = Format(Val(SQLCon2("SGSTTaxAmt")), DCSApp.GBizAmt)
                    .CGSTAmt(I) = Format(Val(SQLCon2("CGSTTaxAmt")), DCSApp.GBizAmt)
                    .IGSTAmt(I) = Format(Val(SQLCon2("IGSTTaxAmt")), DCSApp.GBizAmt)
                    .CGSTPer(I) = Format(Val(SQLCon2("CGSTTaxPer")), DCSApp.GBizAmt)
                    .SGSTPer(I) = Format(Val(SQLCon2("SGSTTaxPer")), DCSApp.GBizAmt)
                    .IGSTPer(I) = Format(Val(SQLCon2("IGSTTaxPer")), DCSApp.GBizAmt)

                    If (IsDBNull(SQLCon2("ItemNameUniCode")) = False) Then .ItemNameUnicode(I) = SQLCon2("ItemNameUniCode")
                    If (IsDBNull(SQLCon2("ItemCodeUniCode")) = False) Then .ItemCodeunicode(I) = SQLCon2("ItemCodeUniCode")
                    .MnfName(I) = SQLCon2("MnfName")
                    .PartNo(I) = SQLCon2("PartNo")
                    .LineNo(I) = SQLCon2("LineNo")
                    ' Line gross is taxable plus non-taxable value. These are summed into TotalMrp
                    ' for the mismatch check after the loop.
                    .GrossVal(I) = Format(Val(SQLCon2("ITaxableAmount")) + Val(SQLCon2("InonTaxableAmount")), DCSApp.GBizAmt)
                    TotalMrp += Val(.GrossVal(I))
                    ' Rate times quantity, with each first formatted to text and converted back to
                    ' a number for the multiplication.
                    .GrossINC(I) = (Format(Val(SQLCon2("RAte")), DCSApp.GBizAmt) * Format(Val(SQLCon2("qty")), DCSApp.GBizQty))
                    .GrossAmountInc = 0

                    .ItemDiscAmt(I) = ""
                    .DiscAmt(I) = ""
                    .NetVal(I) = Format(Val(SQLCon2("INetAmount")), DCSApp.GBizAmt)
                    .TaxAmt(I) = Format(Val(SQLCon2("TaxAmount")), DCSApp.GBizAmt)
                    .KFC(I) = Format(Val(SQLCon2("iFloodCessAmt")), DCSApp.GBizAmt)
                    .icessper(I) = Format(Val(SQLCon2("icesspercent")), DCSApp.GBizAmt)
                    .icessamt(I) = Format(Val(SQLCon2("icessamt")), DCSApp.GBizAmt)
                    .icompcessper(I) = Format(Val(SQLCon2("iqtycompcessper")), DCSApp.GBizAmt)
                    .icompcessamt(I) = Format(Val(SQLCon2("iqtycompcessamt")), DCSApp.GBizAmt)
                    ' Net value with flood cess, cess and quantity cess removed, matching
                    ' NetAmtWOKFC at header level.
                    .NetvalExclKFC(I) = Format(Val(SQLCon2("INetAmount")) - Val(SQLCon2("iFloodCessAmt")) - Val(SQLCon2("icessamt")) - Val(SQLCon2("iqtycompcessamt")), DCSApp.GBizAmt)
                    .TaxPer(I) = SQLCon2("TaxPer")
                    .ItemDiscPer(I) = Format(Val(SQLCon2("ItemDiscountPer")), DCSApp.GBizAmt)
                    .ItemDiscAmt(I) = Format(Val(SQLCon2("ItemDiscount")), DCSApp.GBizAmt)

                    ' Purchase and sale values accumulate over all rows as rate × quantity,
                    ' reading the text fields with Val each time.
                    .PrateValue = Val(.PrateValue) + Val(.PRate(I)) * Val(.Qty(I))
                    .SRateValue = Val(.SRateValue) + Val(.SRate(I)) * Val(.Qty(I))
                    ' The second and first sale rates are looked up per item and batch in
                    ' tblitemstock. Single quotes in the batch code are doubled so they stay
                    ' inside the SQL string literal.
                    .SRateN2(I) = GetTableValue("tblitemstock", "srate2", "Where itemid = " & SQLCon2("itemid") & " and batchcode ='" & Replace(SQLCon2("batchcode"), "'", "''") & "'")
                    .SRate1(I) = GetTableValue("tblitemstock", "srate1", "Where itemid = " & SQLCon2("itemid") & " and batchcode ='" & Replace(SQLCon2("batchcode"), "'", "''") & "'")
                    .TotalN2(I) = Format(Val(.SRateN2(I)) * Val(.Qty(I)), DCSApp.GBizAmt)
                    ' TotalAmount2 adds SRateN2 × quantity for each row.
                    .TotalAmount2 = Val(.TotalAmount2) + Val(.SRateN2(I)) * Val(.Qty(I))


                End With
                Dim BlnGreaterThan10 As Boolean = False
                ' Placeholder array; it is replaced by the split result before any element is
                ' read.
                Dim strItemName() As String = Split(":", ":")

                ' indx1 tracks the Unicode name's continuation rows separately from I, starting
                ' from the same row.
                Dim indx1 As Integer = I


                If Len(gobjprint.ItemName(I)) >= Val(CharWidth) And Val(CharWidth) > 0 Then
                    strItemName = Split(GetItemNameSplit(gobjprint.ItemName(I), Val(CharWidth)), "£")
                    For Ix As Long = 0 To UBound(strItemName)
                        If Trim(strItemName(Ix)) <> "" Then
                            gobjprint.ItemName(I) = Trim(strItemName(Ix))

                            If Val(gobjprint.SlNo(I)) <= 0 Then fILLpRINTsUBfUN(gobjprint, I) 'filling subsequent item details.

                            If blnSplit = True Then Exit For
                            I = I + 1
                            BlnGreaterThan10 = True
                        End If
                    Next
                End If
                'if Split item to next line
                If Len(gobjprint.ItemNameUnicode(indx1)) >= Val(CharWidth) And Val(CharWidth) > 0 Then
                    strItemName = Split(GetItemNameSplit(gobjprint.ItemNameUnicode(indx1), Val(CharWidth)), "£")
                    For Ix As Long = 0 To UBound(strItemName)
                        If Trim(strItemName(Ix)) <> "" Then
                            gobjprint.ItemNameUnicode(indx1) = Trim(strItemName(Ix))
                            If Val(gobjprint.SlNo(indx1)) <= 0 Then fILLpRINTsUBfUN(gobjprint, indx1) 'filling subsequent item details.

                            If blnSplit = True Then Exit For
                            indx1 = indx1 + 1
                            BlnGreaterThan10 = True
                        End If
                    Next
                End If

                If indx1 > I Then
                    I = indx1
                End If
                J = J + 1
                If BlnGreaterThan10 = False Then I = I + 1
                If (BlnPrintBoundryLine Or BlnSer) And Trim(SQLCon2("SerialNos")) <> "" Then
                    gobjprint.ItemName(I) = SQLCon2("SerialNos")
                    If Val(gobjprint.SlNo(I)) <= 0 Then fILLpRINTsUBfUN(gobjprint, I)

                    I = I + 1
                End If

                SQLCon2.MoveNext()
            Loop
            gobjprint.NoOfItems = I - 1

            ' Compares the header's taxable plus non-taxable amount with the sum of the line gross
            ' values, allowing a difference of up to 2. For example, a header of 1000 + 50 against
            ' lines totalling 1047.50 differs by 2.50 and raises the warning.
            If Math.Abs(Val(gobjprint.TaxableAmount) + Val(gobjprint.NonTaxableAmount) - TotalMrp) > 2 Then

                MsgBox("THERE IS A MISMATCH IN BILL DO Not TAKE PRINTOUT Of THE BILL", MsgBoxStyle.Critical)
                ' Asks the form to close with a default close reason and Cancel False. Whether or
                ' not it closes, the method returns False.
                If CloseForm(Nothing, New System.Windows.Forms.FormClosingEventArgs(Nothing, blnFalse), False) = True Then
                    Return False
                End If
                Return False
            End If
            Return True
        Catch ex As Exception
            ' An error while reading items shows the message and returns False.
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
End Class
