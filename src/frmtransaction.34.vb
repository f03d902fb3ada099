' Builds a sales bill for the voucher on the form, then prints it, exports it to a file, or opens
' it in a report designer. PrintBill picks one of two SQL queries for the bill lines: either one
' row per stored item, or rows grouped and summed. It then fills a list of report parameters from
' the form's controls, grid totals, company settings and, for cash-desk vouchers, the stored
' payment split. With the designer flag set, it hands the query text and parameters to a designer
' window. Otherwise it opens the query, loads a local report into an MDI viewer, and prints or
' writes a file, retrying until the viewer reports success or the user stops. Errors inside the
' main block are shown in a message box rather than raised.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Runtime.InteropServices
Imports BarcodeFree

Partial Public Class frmtransaction
    Inherits Form

    ''' <summary>
    ''' The function is async so that the designer's LoadWindow can be awaited; the other paths run
    ''' synchronously. FileName and ReportName go straight to the viewer or designer, and
    ''' blnTestPrint is only passed through to LoadReport. strExportType chooses printing
    ''' ("Printer") or a file export ("PDF", "Word", "Excel"). strOutputFile is the export target,
    ''' and PrintCopy from 1 to 10 picks the copy caption.
    ''' </summary>
    Private Async Function PrintBill(ByVal blnOpenDesigner As Boolean, ByVal FileName As String, ByVal ReportName As String, ByVal blnTestPrint As Boolean, Optional ByVal strExportType As String = "Printer", Optional ByVal strOutputFile As String = "", Optional ByVal PrintCopy As Int32 = 1) As Task
        ' The shared viewer field is replaced before any check, so even an early exit leaves rv
        ' pointing at a new, unshown viewer; the printing path replaces it once more.
        rv = New frmReportViewer
        Try

            ' A zero balance ends the method with nothing printed. Val reads only the label's
            ' leading number, so text that does not start with a number also counts as zero.
            If Val(lblBalance.Text) = 0 Then
                Exit Function
            End If

            Dim str As String
            Dim CdB As New sqlControl()
            ' This query returns one row per stored detail line of the invoice, ordered by SlNo.
            ' RateExc takes tax out of Rate: when the per-unit taxable value compares equal to an
            ' empty string, the raw Rate is kept; otherwise it is Rate / (1 + TaxPer/100) rounded
            ' to two decimals. For example, Rate 118 with TaxPer 18 gives 100.00.
            ' StrDetailTableName supplies the detail table, aliased as tblSalesItem.
            If mytrans.blnSummariseDuplicateItemsInPrint = False Then
                str = "SELECT    tblSalesItem.SlNo, tblHSNCode.HSNcode, tblItemMaster.ItemCode, tblItemMaster.ItemName, tblItemMaster.ItemNameUniCode, tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, tblSalesItem.Expiry, tblCategories.Category, tblManufacturer.MnfName, isnull(tblItemMaster.PLUNo,'') as PartNo,tblSalesItem.Qty, tblSalesItem.Free, tblSalesItem.Unit," & FormatSQL("tblSalesItem.Rate") & " as Rate,case tblSalesItem.itaxableAmount/tblSalesItem.qty when '' then Rate else convert(
    decimal(20, 2), 
   ( isnull(tblSalesItem.Rate, 0)/(1+(isnull(tblSalesItem.TaxPer,0)/100)))
  )
   end as RateExc, 
 tblSalesItem.TaxPer, " & " " & FormatSQL("tblSalesItem.GrossAmount") & "  as GrossAmount," & FormatSQL("tblSalesItem.TaxAmount") & "  as TaxAmount," & FormatSQL("tblSalesItem.Discount") & " as Discount  , tblSalesItem.MRP" & " as MRP, tblSalesItem.ItemDiscountPer,tblSalesItem.ItemDiscount," & FormatSQL("tblSalesItem.ITaxableAmount") & " as ITaxableAmount," & FormatSQL("tblSalesItem.INetAmount") & " as INetAmount, tblSalesItem.CGSTTaxPer, " & FormatSQL("tblSalesItem.CGSTTaxAmt") & " as CGSTTaxAmt, tblSalesItem.SGSTTaxPer, " & FormatSQL("tblSalesItem.SGSTTaxAmt") & " as SGSTTaxAmt, tblSalesItem.IGSTTaxPer, " & FormatSQL("tblSalesItem.IGSTTaxAmt") & " as IGSTTaxAmt, tblSalesItem.iRateDiscPer," & FormatSQL("tblSalesItem.iRateDiscount") & " as iRateDiscount, tblSalesItem.InvID" & " FROM       " & StrDetailTableName & " AS     tblSalesItem INNER JOIN tblItemMaster ON tblSalesItem.ItemId = tblItemMaster.ItemID INNER JOIN tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID INNER JOIN tblCategories ON tblItemMaster.CategoryID = tblCategories.CategoryID left OUTER JOIN tblHSNCode on tblItemMaster.HSNID = tblHSNCode.HSNID Where InvID=" & Val(txtVchNo.Tag) & " Order by SLNo"
            Else
                ' This query sums quantities and amounts per group, and ROW_NUMBER over ItemCode
                ' gives fresh serial numbers, since a grouped row has no single SlNo. Lines merge
                ' only when every GROUP BY column matches, including batch, expiry, rate, the tax
                ' rates, Qty and ITaxableAmount. The invoice filter sits in HAVING, so it applies
                ' after grouping, and rows are ordered by ItemCode.
                str = "SELECT  ROW_NUMBER() OVER (ORDER BY dbo.tblItemMaster.ItemCode) AS slno , dbo.tblHSNCode.HSNCODE, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, tblSalesItem.Expiry, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName,isnull(tblItemMaster.PLUNo,'') as PartNo, SUM(tblSalesItem.Qty) AS Qty, SUM(tblSalesItem.Free) AS Free, tblSalesItem.Unit, case tblSalesItem.itaxableAmount / tblSalesItem.qty when '' then Rate else convert(
    decimal(20, 2), 
   ( isnull(tblSalesItem.Rate, 0)/(1+(isnull(tblSalesItem.TaxPer,0)/100)))
  )
   end as RateExc,  tblSalesItem.TaxPer,  " & FormatSQL("sum(tblSalesItem.GrossAmount)") & "  as GrossAmount," & FormatSQL("SUM(tblSalesItem.TaxAmount)") & " AS TaxAmount," & FormatSQL("SUM(tblSalesItem.Discount)") & " AS Discount," & FormatSQL(" tblSalesItem.MRP") & " as MRP," & FormatSQL(" tblSalesItem.ItemDiscountPer") & " as ItemDiscountPer," & FormatSQL(" SUM(tblSalesItem.ItemDiscount)") & " AS ItemDiscount," & FormatSQL("SUM(tblSalesItem.ITaxableAmount)") & " AS ITaxableAmount," & FormatSQL(" SUM(tblSalesItem.INetAmount)") & " AS INetAmount, tblSalesItem.CGSTTaxPer," & FormatSQL(" SUM(tblSalesItem.CGSTTaxAmt)") & " AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer," & FormatSQL(" SUM(tblSalesItem.SGSTTaxAmt)") & " AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, " & FormatSQL("SUM(tblSalesItem.IGSTTaxAmt)") & " AS IGSTTaxAmt, tblSalesItem.iRateDiscPer, " & FormatSQL("SUM(tblSalesItem.iRateDiscount)") & " AS iRateDiscount, tblSalesItem.InvID FROM       " & StrDetailTableName & " AS  tblSalesItem INNER JOIN dbo.tblItemMaster ON tblSalesItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID LEFT OUTER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID " &
                            "GROUP BY dbo.tblHSNCode.HSNCODE, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, tblSalesItem.Expiry,  dbo.tblCategories.Category, dbo.tblManufacturer.MnfName,tblItemMaster.PLUNo, tblSalesItem.Unit, tblSalesItem.Rate, tblSalesItem.TaxPer, tblSalesItem.MRP, tblSalesItem.ItemDiscountPer, tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer,  tblSalesItem.IGSTTaxPer, tblSalesItem.iRateDiscPer, tblSalesItem.InvID,tblSalesItem.ITaxableAmount,tblSalesItem.Qty HAVING tblSalesItem.InvID =" & Val(txtVchNo.Tag) & " Order by ItemCode "
            End If

            ' Parameter names must match those the report layout declares; the values come from
            ' form controls, grid totals and company settings.
            Dim rparam As New List(Of ReportParameter)

            rparam.Add(ReportParameter("CompanyName", DCSApp.CompanyName))
            rparam.Add(ReportParameter("CompanyAddress", DCSApp.Address))
            rparam.Add(ReportParameter("ReportName", mytrans.MVchType))
            rparam.Add(ReportParameter("ReportCriteria", "criteria"))
            rparam.Add(ReportParameter("Party", txtpartyName.Text.ToString))
            ' dgv.GetValue reads by column index; the same accessor supplies the totals further
            ' down.
            rparam.Add(ReportParameter("GStType", dgv.GetValue(21).ToString))
            rparam.Add(ReportParameter("PartyCode", txtpartySearch.Text.ToString))
            rparam.Add(ReportParameter("MobileNo", txtMobileNo.Text.ToString))
            rparam.Add(ReportParameter("email", txtEmail.Text.ToString))
            rparam.Add(ReportParameter("PartyAddress", txtpartyAddress.Text.ToString))
            rparam.Add(ReportParameter("PARTYGSTIN", txtGSTNo.Text.ToString))
            rparam.Add(ReportParameter("StateCode", cmbStateCode.ItemData(cmbStateCode.SelectedIndex).ToString))
            rparam.Add(ReportParameter("StateName", cmbStateCode.Text.ToString))
            rparam.Add(ReportParameter("BillType", cmbBillType.Text.ToString))
            rparam.Add(ReportParameter("PriceList", cmbPriceList.Text.ToString))
            rparam.Add(ReportParameter("Costcentre", cmbCostCentre.Text))
            rparam.Add(ReportParameter("AGENT", cmbagent.Text))
            rparam.Add(ReportParameter("InvNo", txtvchnoPrefix.Text & txtVchNo.Text))
            Dim code As New Code128
            ' The invoice number (prefix plus number) is encoded with Code128 once per parameter
            ' and passed as a string under two parameter names.
            rparam.Add(ReportParameter("InvNoBarcodeH", code.Encode(txtvchnoPrefix.Text & txtVchNo.Text)))
            rparam.Add(ReportParameter("InvNoBarcodeF", code.Encode(txtvchnoPrefix.Text & txtVchNo.Text)))

            ' When blnVSDate is 1, the voucher date is converted by GetNepaliDateStringValue;
            ' otherwise the picker's displayed text is used as is.
            If DCSApp.blnVSDate = 1 Then
                Dim strDate As String = GetNepaliDateStringValue(Me.dtpVchDate.Value.ToString())
                rparam.Add(ReportParameter("InvDate", strDate))
            Else
                rparam.Add(ReportParameter("InvDate", dtpVchDate.Text))
            End If
            rparam.Add(ReportParameter("BillTime", dtpVchTime.Text))

            rparam.Add(ReportParameter("MOP", cmbMOP.Text))
            rparam.Add(ReportParameter("Taxmode", cmbTaxMode.Text))

            rparam.Add(ReportParameter("SalesMan", cmbStaff.Text))

            ' Totals come from fixed indexes of dgv and pass through FormatAmt, so a change in
            ' that column order changes what these parameters show.
            rparam.Add(ReportParameter("QtyTotal", FormatAmt(dgv.GetValue(1).ToString, "")))
            rparam.Add(ReportParameter("GrossAmt", FormatAmt(dgv.GetValue(4).ToString, "")))
            rparam.Add(ReportParameter("ItemDiscountTotal", FormatAmt(dgv.GetValue(9).ToString, "")))
            rparam.Add(ReportParameter("TaxAmt", FormatAmt(dgv.GetValue(12).ToString, "")))
            rparam.Add(ReportParameter("Taxable", FormatAmt(dgv.GetValue(10).ToString, "")))
            rparam.Add(ReportParameter("NonTaxable", FormatAmt(dgv.GetValue(11).ToString, "")))
            rparam.Add(ReportParameter("CGSTTotal", FormatAmt(dgv.GetValue(13).ToString, "")))
            rparam.Add(ReportParameter("SGSTTotal", FormatAmt(dgv.GetValue(14).ToString, "")))
            rparam.Add(ReportParameter("IGSTTotal", FormatAmt(dgv.GetValue(15).ToString, "")))
            rparam.Add(ReportParameter("FloodCessTot", FormatAmt(dgv.GetValue(19).ToString, "")))


            rparam.Add(ReportParameter("NetAmount", FormatAmt(dgv.GetValue(20).ToString, "")))
            rparam.Add(ReportParameter("OtherExpense", CStr(txtOtherExpense.Text)))
            rparam.Add(ReportParameter("UserNarration", CStr(txtNarration.Text)))

            rparam.Add(ReportParameter("DiscPer", CStr(txtDiscper.Text)))
            rparam.Add(ReportParameter("Discount", FormatAmt(Val(txtDiscAmount.Text.ToString), "")))
            rparam.Add(ReportParameter("CashDiscount", FormatAmt(Val(txtCashDiscount.Text.ToString), "")))

            rparam.Add(ReportParameter("RoundOFF", txtRoundOff.Text))
            rparam.Add(ReportParameter("EffectiveDate", DtpEffectiveDate.Text))

            rparam.Add(ReportParameter("RefNo", txtRefNo.Text))

            ' BillAmt and ReturnAmt both carry the balance label's text, unformatted.
            rparam.Add(ReportParameter("BillAmt", lblBalance.Text))
            rparam.Add(ReportParameter("ReturnAmt", lblBalance.Text))

            rparam.Add(ReportParameter("DeliveryDetails", txtDeliveryDetail.Text))
            rparam.Add(ReportParameter("DespatchDetails", txtDespatchDetail.Text))
            rparam.Add(ReportParameter("termsOfDelivery", txtTermsofDelivery.Text))

            ' The outstanding amount and customer points are computed by helper calls at print
            ' time, not read from the form.
            rparam.Add(ReportParameter("Outstanding", GetOutstandingAmount(False)))
            rparam.Add(ReportParameter("CustomerPoints", GetCustomerPoints()))

            rparam.Add(ReportParameter("UserName", DCSApp.UserName))
            ' This is one less than the item grid's row count, so 6 rows give 5.
            rparam.Add(ReportParameter("SlNoTot", CStr(Me.DGVItem.RowCount - 1)))
            rparam.Add(ReportParameter("Savings", FormatAmt(Val(dgv.GetValue(cCGST).ToString), "")))

            Dim blnDataAvail As Boolean = False
            ' For cash-desk vouchers, the payment split is read from tblCashDeskdetails by voucher
            ' type and invoice, and only the first row returned is used.
            If mytrans.BLNCASHDESK Then
                Dim _sql As New sqlControl()
                _sql.Open("SELECT     [BillAmount]      ,[CardAmount],[CardNotes],[CreditAmount],[BankTransferAmount],[ChequeAmount],[WalletsAmount]      ,[Cash]      ,[BalanceAmount]  FROM [tblCashDeskdetails]  where  VchTypeID=" & mytrans.MVchTypeID & " and InvID=" & Val(txtVchNo.Tag))

                If Not _sql.eof Then
                    rparam.Add(ReportParameter("CardAmount", Format(Val(_sql("CardAmount")), DCSApp.GBizAmt)))
                    rparam.Add(ReportParameter("CardNotes", Format(Val(_sql("CardNotes")), DCSApp.GBizAmt)))
                    rparam.Add(ReportParameter("CreditAmount", Format(Val(_sql("CreditAmount")), DCSApp.GBizAmt)))
                    rparam.Add(ReportParameter("BankTransferAmount", Format(Val(_sql("BankTransferAmount")), DCSApp.GBizAmt)))
                    rparam.Add(ReportParameter("ChequeAmount", Format(Val(_sql("ChequeAmount")), DCSApp.GBizAmt)))
                    rparam.Add(ReportParameter("WalletsAmount", Format(Val(_sql("WalletsAmount")), DCSApp.GBizAmt)))
                    rparam.Add(ReportParameter("Cash", Format(Val(_sql("Cash")), DCSApp.GBizAmt)))
                    ' The stored balance is printed with its sign flipped, so -50 becomes 50.
                    rparam.Add(ReportParameter("BalanceAmount", Format(Val(_sql("BalanceAmount")) * -1, DCSApp.GBizAmt)))
                    blnDataAvail = True
                End If
            End If
            ' This block runs when the voucher is not a cash-desk voucher or no payment row was
            ' found, so the report always receives all eight payment parameters. CardNotes gets a
            ' plain "0" rather than the amount format.
            If blnDataAvail = False Then
                rparam.Add(ReportParameter("CardAmount", Format(Val(0), DCSApp.GBizAmt)))
                rparam.Add(ReportParameter("CardNotes", CStr(0)))
                rparam.Add(ReportParameter("CreditAmount", Format(Val(0), DCSApp.GBizAmt)))
                rparam.Add(ReportParameter("BankTransferAmount", Format(Val(0), DCSApp.GBizAmt)))
                rparam.Add(ReportParameter("ChequeAmount", Format(Val(0), DCSApp.GBizAmt)))
                rparam.Add(ReportParameter("WalletsAmount", Format(Val(0), DCSApp.GBizAmt)))
                rparam.Add(ReportParameter("Cash", Format(Val(0), DCSApp.GBizAmt)))
                rparam.Add(ReportParameter("BalanceAmount", Format(Val(0), DCSApp.GBizAmt)))
            End If
            rparam.Add(ReportParameter("TaxSplit", GetTaxSplitString))

            ' PrintCopy maps to a copy caption, so 3 gives "Triplicate"; a value outside 1 to 10
            ' adds no PrintCopy parameter at all.
            Select Case PrintCopy

                Case 1
                    rparam.Add(ReportParameter("PrintCopy", "Original"))
                Case 2
                    rparam.Add(ReportParameter("PrintCopy", "Duplicate"))
                Case 3
                    rparam.Add(ReportParameter("PrintCopy", "Triplicate"))
                Case 4
                    rparam.Add(ReportParameter("PrintCopy", "Quadruplicate"))


                Case 5
                    rparam.Add(ReportParameter("PrintCopy", "Quintuplicate"))
                Case 6
                    rparam.Add(ReportParameter("PrintCopy", "Sextuplicate"))
                Case 7
                    rparam.Add(ReportParameter("PrintCopy", "Septuplicate"))
                Case 8
                    rparam.Add(ReportParameter("PrintCopy", "Octuplicate"))
                Case 9
                    rparam.Add(ReportParameter("PrintCopy", "Nonuplicate"))
                Case 10
                    rparam.Add(ReportParameter("PrintCopy", "Decuplicate"))

            End Select

            Dim NoConvert As New DcsDll.NoConversion
            ' The amount in words uses the company's major and minor currency names. The single
            ' Replace pass turns each double space into one, so "One  Hundred" becomes "One
            ' Hundred", but a run of three spaces still leaves two.
            Dim strWords As String = NoConvert.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
            rparam.Add(ReportParameter("InWords", strWords.Replace("  ", " ")))
            ' On the designer path, the designer receives the SQL text, the parameters and the
            ' grid row count rather than an opened recordset, and the method awaits it while it
            ' loads.
            If blnOpenDesigner = True Then
                rd = New frmReportDesigner
                rd.Show()
                Await rd.LoadWindow(str, "Sales", mytrans.MVchTypeID, ReportName, True, rparam, "", Me.DGVItem.Rows.Count)
                rd.Focus()
            Else
                ' On the viewer path, the query is opened here and the open control becomes the
                ' report's data, replacing the unused instance created earlier.
                CdB = New sqlControl()
                CdB.Open(str)

                ' The viewer is set to local processing, docked inside the MDI parent at a fixed
                ' width of 936, and shown before the report loads.
                rv = New frmReportViewer
                rv.rpt.ProcessingMode = ProcessingMode.Local
                rv.MdiParent = frmMDIParent
                DockChildForm(rv, "full")
                rv.Width = 936
                rv.Show()

                ' LoadReport receives the transaction's print-confirmation, print-immediately and
                ' show-preview flags; the LocalReport it returns is checked below before any
                ' output.
                Dim lr As LocalReport = rv.LoadReport(FileName, ReportName, CdB, "Sales", mytrans.MVchTypeID, rparam, mytrans.BLNPRINTCONFIRMATION, mytrans.BLNPRINTIMMEDIATELY, mytrans.BLNSHOWPREVIEW, blnTestPrint, Me.DGVItem.Rows.Count)


                rv.Focus()
                If strExportType = "Printer" Then
                    If mytrans.BLNPRINTIMMEDIATELY Then
                        ' Output goes ahead only if the loaded report has at least one data source
                        ' and a report path.
                        If lr.DataSources.Count <> 0 And lr.ReportPath <> Nothing Then

                            Dim maxRetryCount As Long = 0
                            Dim currentExceptionCount As Long

                            ' PrintReport returning False counts as one failed attempt. After
                            ' 9999999 failures the user is asked whether to continue; Yes raises
                            ' the limit to 19999998. A later Yes sets the same value, so from then
                            ' on the question returns after each further failure. No leaves the
                            ' loop.
                            While rv.PrintReport() = False
                                currentExceptionCount += 1
                                If currentExceptionCount >= 9999999 + maxRetryCount Then
                                    If MsgBox("Auto print attempts failed. Do you like to try for some more attempts.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                                        maxRetryCount = 9999999
                                    Else
                                        Exit While
                                    End If

                                End If
                            End While


                        End If
                    End If
                Else
                    ' Export runs only when the file name's last four characters, in upper case,
                    ' match the export type: .PDF, .DOC or .XLS. For example, "bill.pdf" has
                    ' length 8, so Mid from position 5 yields ".pdf". A name such as "bill.xlsx"
                    ' does not match, and nothing is written.
                    If (strExportType = "PDF" And Mid(strOutputFile, Len(strOutputFile) - 3, 4).ToUpper = ".PDF") Or (strExportType = "Word" And Mid(strOutputFile, Len(strOutputFile) - 3, 4).ToUpper = ".DOC") Or (strExportType = "Excel" And Mid(strOutputFile, Len(strOutputFile) - 3, 4).ToUpper = ".XLS") Then

                        If lr.DataSources.Count <> 0 And lr.ReportPath <> Nothing Then

                            Dim maxRetryCount As Long = 0
                            Dim currentExceptionCount As Long


                            ' This uses the same retry limits and prompt as printing, with
                            ' ExportToFile writing strOutputFile in the chosen format.
                            While rv.ExportToFile(strOutputFile, strExportType) = False
                                currentExceptionCount += 1
                                If currentExceptionCount >= 9999999 + maxRetryCount Then
                                    If MsgBox("Auto print attempts failed. Do you like to try for some more attempts.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                                        maxRetryCount = 9999999
                                    Else
                                        Exit While
                                    End If

                                End If
                            End While
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            ' Any error in the block is shown as an information message and swallowed, so the
            ' awaiting caller sees the task complete normally.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

End Class
