' Fills the shared gobjprint object with everything needed to print a GST receipt, and lets the
' user delete saved print schemes. FillPrintDetails runs in two guarded blocks. The first copies
' header data into gobjprint: form controls, a tag-length-value QR string, party details from
' tblLedger, the amount in words and the print-scheme settings. The second loads the voucher's
' ledger lines from tblAccVoucherItem into gobjprint's per-line arrays. It can then fill in the
' party from the last line's ledger. splitStrToThree breaks a stored address into the three
' address fields gobjprint holds.
Imports DcsDll

Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form


    Private Sub FillPrintDetails(Optional ByVal blnPreview As Boolean = False)
        Dim xst As sqlControl
        Dim ShowDescription As Boolean
        Dim ShowSlNo As Boolean
        Dim CharWidthSlNo As Long
        ' Header errors are caught here and shown in a message box, so the line-item block below
        ' still runs even when this one fails.
        Try

            ' Every per-line array gets this upper bound, the grid row count plus 100. Rows are
            ' written from index 1 and slot 0 stays unused. If the query returns more rows than
            ' the arrays hold, the second Try catches the resulting exception.
            gobjprint.NoOfItems = DGVItem.RowCount + 100
            With gobjprint
                ReDim .SlNo(gobjprint.NoOfItems)
                ReDim .ScheduleNo(gobjprint.NoOfItems)
                ReDim .ItemName(gobjprint.NoOfItems)
                ReDim .ItemNameUnicode(gobjprint.NoOfItems)
                ReDim .ItemCodeunicode(gobjprint.NoOfItems)
                ReDim .ItemCode(gobjprint.NoOfItems)
                ReDim .Mnf(gobjprint.NoOfItems)
                ReDim .BatchCode(gobjprint.NoOfItems)
                ReDim .Expiry(gobjprint.NoOfItems)
                ReDim .SerialNumber(gobjprint.NoOfItems)
                ReDim .Description(gobjprint.NoOfItems)
                ReDim .MRP(gobjprint.NoOfItems)
                ReDim .UNIT(gobjprint.NoOfItems)
                ReDim .TaxPer(gobjprint.NoOfItems)
                ReDim .Rate(gobjprint.NoOfItems)
                ReDim .RateINC(gobjprint.NoOfItems)
                ReDim .Qty(gobjprint.NoOfItems)
                ReDim .FreeQty(gobjprint.NoOfItems)
                ReDim .GrossVal(gobjprint.NoOfItems)
                ReDim .DiscAmt(gobjprint.NoOfItems)
                ReDim .ItemDiscAmt(gobjprint.NoOfItems)
                ReDim .NetVal(gobjprint.NoOfItems)
                ReDim .TaxAmt(gobjprint.NoOfItems)
                ReDim .SGSTPer(gobjprint.NoOfItems)
                ReDim .CGSTPer(gobjprint.NoOfItems)
                ReDim .IGSTPer(gobjprint.NoOfItems)
                ReDim .SGSTAmt(gobjprint.NoOfItems)
                ReDim .CGSTAmt(gobjprint.NoOfItems)
                ReDim .IGSTAmt(gobjprint.NoOfItems)
                .CashBill = UCase(cmbLedger.Text)
                .InvDate = Format(dtpVchDate.Value, "dd/MMM/yyyy")
                Dim dtm As Date = CDate(.InvDate)
                Dim BS As New BSDateLibrary.BsDate(dtm)
                Dim dtp As Date = BS.EngDate
                ' The voucher date is also stored as a Nepali date string, separate from the
                ' English-format InvDate above.
                .VsInvDate = GetNepaliDateStringValue(CDate(dtpVchDate.Value.ToString()))
                .invno = txtvchnoPrefix.Text & txtVchNo.Text
                .InvTime = Format(dtpVchTime.Value, "hh:mm tt")
                .emailID = ""
                .PhoneNo = txtMobileNo.Text
                .StateCode = cmbStateCode.Text

                .TaxMode = cmbTaxMode.Text

                .PageHeader = UCase(mytrans.MVchType)
                .RefNO = txtRefNo.Text

                .PartyName = txtpartySearch.Text
                .PartyCode = txtpartySearch.Text
                .TAXTYPE = dgv.GetValue(13).ToString
                .PlaceOfSale = cmbStateCode.Text
                .PartyGSTIN = txtGSTNo.Text
                .DrLedger = cmbLedger.Text
                .DrLedgerCode = cmbLedger.Text
                .IssuingBank = txtBankName.Text
                .ChequeDate = dtpChequedate.Text
                .ChequeNo = txtChequeno.Text
                Dim barcode As New BarcodeFree.Code128

                ' The barcode encodes the same prefix-plus-number string used for invno.
                .InvNoBarcodeH = barcode.Encode(txtvchnoPrefix.Text & txtVchNo.Text)

                'SOUDI QR GENERATION
                '=========================================================================
                ' orgName as first parameter
                ' VatNo as a second parameter
                ' DateTime of Invoice as a third parameter
                ' Total of Invoice after dicount as a fourth parameter
                ' Total of tax of Invoice as a fifth parameter

                Dim orgName As String = "Sample Company"
                ' The sample values set here are all replaced below, before the QR string is
                ' built.
                Dim VatNo As String = "1234567891"
                Dim DateTimeOfInvoice As String = "2021-11-17 08:30:00"
                Dim amountAfterDisc As String = "115.00"
                Dim taxAmount As String = "15.00"

                orgName = DCSApp.CompanyName
                VatNo = DCSApp.kgst
                ' The hh format gives a 12-hour clock with no AM/PM marker, so 2:30 PM becomes
                ' "02:30:00".
                DateTimeOfInvoice = Format(dtpVchDate.Value, "yyyy/MM/dd") & " " & Format(dtpVchTime.Value, "hh:mm:ss")
                amountAfterDisc = FormatAmt(Val(lblBalance.Text), "")
                taxAmount = FormatAmt(Val(dgv.GetValue(5).ToString), "")

                ' Each field is written as a tag character, then a length character, then the
                ' text. For example, an orgName of "ABC" becomes Chr(1) & Chr(3) & "ABC". Tags run
                ' 1 to 5, in the order listed in the comment above.
                .SoudiQRCode = Chr(1) & Chr(System.Text.Encoding.ASCII.GetByteCount(orgName)) & orgName & Chr(2) & Chr(System.Text.Encoding.ASCII.GetByteCount(VatNo)) & VatNo & Chr(3) & Chr(System.Text.Encoding.ASCII.GetByteCount(DateTimeOfInvoice)) & DateTimeOfInvoice & Chr(4) & Chr(System.Text.Encoding.ASCII.GetByteCount(amountAfterDisc)) & amountAfterDisc & Chr(5) & Chr(System.Text.Encoding.ASCII.GetByteCount(taxAmount)) & taxAmount
                .PageHeader = UCase(mytrans.MVchType)
                .RefNO = txtRefNo.Text


                'Customer detaiLS
                '=========================================================================


                Dim rsIn As New sqlControl
                ' Only ledger IDs above 101 are looked up in tblLedger. For any lower value, the
                ' party name is cleared and the typed search text is kept as the party code.
                If Val(txtpartySearch.Tag) > 101 Then
                    rsIn.Open("Select LAliasname,address,Phone,Fax,Lname,MobileNo,EmailAddress from tblLedger where LedgerID=" & Val(txtpartySearch.Tag))
                    If Not rsIn.eof Then
                        If IsDBNull(rsIn("Address")) = False Then .PartyAddress = ""
                        If IsDBNull(rsIn("Phone")) = False Then .PhoneNo = rsIn("Phone") & " " & rsIn("MobileNo")
                        If IsDBNull(rsIn("fax")) = False Then .TinNo = rsIn("fax")

                        .PartyName = rsIn("LName")
                        .PartyCode = rsIn("LAliasName")
                        .emailID = rsIn("EmailAddress")
                    End If
                Else
                    .PartyAddress = ""
                    .PhoneNo = txtMobileNo.Text
                    .TinNo = ""

                    .PartyName = ""
                    .PartyCode = txtpartySearch.Text
                    .emailID = ""
                End If
                ' A stored address of "0" is treated as no address.
                If Trim(.PartyAddress) = "0" Then .PartyAddress = ""
                ' The three fields must be cleared first, because splitStrToThree appends to the
                ' third one instead of assigning it.
                .PartyAddress1 = ""
                .PartyAddress2 = ""
                .PartyAddress3 = ""
                splitStrToThree(.PartyAddress, .PartyAddress1, .PartyAddress2, .PartyAddress3)
                .CostCentre = cmbCostCentre.Text

                .QtyTotal = 0
                .TotalAmount = Format(Val(txtNetAmount.Text), DcsApp.GBizAmt)


                Dim Inw As NoConversion
                Inw = New NoConversion
                Dim rupee As String
                rupee = Inw.NoConvertion(Val(lblBalance.Text), True, DcsApp.MajorCurrency, DcsApp.MinorCurrency, False)

                .Inwords = rupee
                ' Each pass turns double and triple spaces into one. A run of five spaces becomes
                ' three after the first pass and one after the second. Eight passes are enough to
                ' collapse the gaps the number-to-words conversion can leave.
                .Inwords = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(.Inwords, "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " ")
                ' " Only" is added only when the words don't already contain it, whatever its
                ' case.
                If InStr(1, UCase(.Inwords), "ONLY") = 0 Then
                    .Inwords = Trim(.Inwords) & " Only"
                End If

                .BillAmount = lblBalance.Text
                ' This replaces the formatted txtNetAmount value set earlier, so the printed total
                ' is the balance label text as shown.
                .TotalAmount = lblBalance.Text

                .SalesMan = cmbStaff.Text
                .OutstandingAmt = GetOutstandingAmount()
                .Narration = txtNarration.Text
                xst = New sqlControl
                ' If the selected scheme has no row in tblReportXML, or the column is null, the
                ' serial-number width defaults to 43. The two Show flags default to False.
                CharWidthSlNo = 43
                xst.Open("Select CharWidthSerialNo,BlnShowSerialNo ,blnShowDescription from tblReportXML where REportID=" & Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)))

                If Not xst.eof Then
                    If IsDBNull(xst("BlnShowDescription")) = False Then ShowDescription = IIf(Val(xst("BlnShowDescription")) = 1, True, False)
                    If IsDBNull(xst("BlnShowSerialNo")) = False Then ShowSlNo = IIf(Val(xst("BlnShowSerialNo")) = 1, True, False)
                    If IsDBNull(xst("CharWidthSerialNo")) = False Then CharWidthSlNo = Val(xst("CharWidthSerialNo"))
                End If
                gobjprint.QtyTotal = 0
                gobjprint.GrossAmountInc = 0

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try


        Try
            Dim x As Long
            Dim xs As sqlControl
            Dim SQL As String
            Dim LID As Long
            SQL = "SELECT  ISNULL(tblLEDGER.currentBalance,0) AS currentBalance, tblLEDGER.LID,  tblAccVoucherItem.SlNo, tblLEDGER.LAliasName, tblLEDGER.LName as LName," &
 " tblAccVoucherItem.Qty,tblAccVoucherItem.Amount,tblAccVoucherItem.TaxPer, tblAccVoucherItem.TaxAmount, tblAccVoucherItem.ITaxableAmount " &
 " ,tblAccVoucherItem.INetAmount as INetAmount, tblAccVoucherItem.CGSTTaxPer, tblAccVoucherItem.CGSTTaxAmt as CGSTTaxAmt," &
 " tblAccVoucherItem.SGSTTaxPer, tblAccVoucherItem.SGSTTaxAmt as SGSTTaxAmt, tblAccVoucherItem.IGSTTaxPer," &
 " tblAccVoucherItem.IGSTTaxAmt as IGSTTaxAmt FROM       tblAccVoucherItem AS     tblAccVoucherItem INNER JOIN" &
 " tblledger ON tblAccVoucherItem.LID = tblLedger.LID  where InvID=" & Val(txtVchNo.Tag) & " Order by SLNo"
            ' Rows are numbered from 1, and SlNo takes the running index rather than the stored
            ' tblAccVoucherItem.SlNo.
            x = 1
            xs = New sqlControl

            xs.Open(SQL)
            Do While Not xs.eof
                With gobjprint
                    .SlNo(x) = x
                    ' LID is overwritten on every row, so after the loop it holds the ledger of
                    ' the last row in SlNo order.
                    LID = Val(xs("LID"))
                    .ItemName(x) = xs("LName")

                    .ItemCode(x) = xs("lAliasName")
                    .Qty(x) = xs("Qty")
                    .GrossAmountInc = 0

                    .NetVal(x) = xs("INetAmount")
                    .GrossVal(x) = Format(Val(xs("Amount")), DcsApp.GBizAmt)

                    .SGSTAmt(x) = Format(Val(xs("SGSTTaxAmt")), DcsApp.GBizAmt)
                    .CGSTAmt(x) = Format(Val(xs("CGSTTaxAmt")), DcsApp.GBizAmt)
                    .IGSTAmt(x) = Format(Val(xs("IGSTTaxAmt")), DcsApp.GBizAmt)
                    .CGSTPer(x) = Format(Val(xs("CGSTTaxPer")), DcsApp.GBizAmt)
                    .SGSTPer(x) = Format(Val(xs("SGSTTaxPer")), DcsApp.GBizAmt)
                    .IGSTPer(x) = Format(Val(xs("IGSTTaxPer")), DcsApp.GBizAmt)
                    .TaxPer(x) = Format(Val(xs("IGSTTaxPer")), DcsApp.GBizAmt)
                    x = x + 1
                End With
                xs.MoveNext()
            Loop
            ' NoOfItems is reset to the number of rows actually read, so printing stops at the
            ' last filled slot instead of the padded array size.
            gobjprint.NoOfItems = x - 1
            ''=========================================================================

            'LedgerName
            With gobjprint
                Dim rsDestinations As New sqlControl
                ' The party is taken from the last line's ledger only when no party was chosen on
                ' the form (tag 0) and that ledger ID is above 101. For example, lines on ledgers
                ' 205 then 310 give party 310.
                If Val(LID) > 101 And Val(txtpartySearch.Tag) = 0 Then
                    rsDestinations.Open("Select LAliasname,address,Phone,Fax,Lname,MobileNo,EmailAddress from tblLedger where LID=" & Val(LID))
                    If Not rsDestinations.eof Then
                        If IsDBNull(rsDestinations("Address")) = False Then .PartyAddress = rsDestinations("Address")
                        If IsDBNull(rsDestinations("Phone")) = False Then .PhoneNo = rsDestinations("Phone") & " " & rsDestinations("MobileNo")
                        If IsDBNull(rsDestinations("fax")) = False Then .TinNo = rsDestinations("fax")

                        .PartyName = rsDestinations("LName")
                        .PartyCode = rsDestinations("LAliasName")
                        .emailID = rsDestinations("EmailAddress")
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' The string is split on carriage returns only, so each later piece starts with a line feed,
    ''' which is stripped here. For example, "A\r\nB\r\nC\r\nD" yields "A", "B" and "C D " (the
    ''' third field keeps a trailing space). Pieces after the second are appended to address3 with a
    ''' trailing space.
    ''' </summary>
    Private Function splitStrToThree(ByVal StringVal As String, ByRef address1 As String, ByRef address2 As String, ByRef address3 As String)
        Dim intIntex As Long
        Dim records As String()
        records = Split(StringVal, vbCr)
        For intIntex = 0 To UBound(records)
            Select Case intIntex
                Case 0 : address1 = records(intIntex)
                Case 1 : address2 = Replace(records(intIntex), vbLf, "")
                Case Else : address3 += Replace(records(intIntex), vbLf, "") & " "
            End Select


        Next
    End Function

    ''' <summary>
    ''' Pressing Delete, then confirming, removes the scheme whose ID is stored in the selected
    ''' item's ItemData. The database row is deleted before the list item, so if the delete throws,
    ''' the item stays in the list. Errors are swallowed without any message.
    ''' </summary>
    Private Sub cmbPrintScheme1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPrintScheme1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If MsgBox("Do you want to remove this print scheme", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex))
                    cmbPrintScheme1.Items.RemoveAt(cmbPrintScheme1.SelectedIndex)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Works the same as the scheme 1 handler, but for cmbPrintScheme2. Both combos delete from the
    ''' same tblReportXML table.
    ''' </summary>
    Private Sub cmbPrintScheme2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPrintScheme2.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If MsgBox("Do you want to remove this print scheme", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme2.ItemData(cmbPrintScheme2.SelectedIndex))
                    cmbPrintScheme2.Items.RemoveAt(cmbPrintScheme2.SelectedIndex)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
