' Produces the printed bill for the open transaction on this form: it reads the bill's item lines,
' gathers header, total and payment values into report parameters, then hands both to a report
' designer or to a report viewer. The item query reads the invoice id from txtVchNo.Tag and the
' detail table from StrDetailTableName, while the totals come from fixed cells of the dgv summary
' grid and from text boxes, so the form must already hold a loaded bill. Flags on mytrans choose
' item summarising, the cash desk payment split and immediate printing. The viewer path prints or
' exports to a file, retrying until the output call succeeds or the user stops.
Imports InventoryBiz.DNAHashing
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Data.Common
Imports BarcodeFree
Imports ICG.barcode
Imports Newtonsoft.Json
Imports System.Drawing.Drawing2D
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Google.Apis.Drive.v3
Imports Tulpep.NotificationWindow
Imports System.Text.RegularExpressions
Imports System.Net.WebRequestMethods
Imports System.Threading.Tasks
Imports Google.Apis.Drive.v3.Data
Imports System.Collections.Generic

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

#Region "PrintBill"
    ''' <summary>
    ''' blnOpenDesigner picks the designer path over the viewer path, and strExportType picks the
    ''' printer or a PDF, Word or Excel file named by strOutputFile. PrintCopy picks the copy label,
    ''' and blnTestPrint is passed through to the viewer.
    ''' </summary>
    Private Async Function PrintBill(ByVal blnOpenDesigner As Boolean, ByVal FileName As String, ByVal ReportName As String, ByVal blnTestPrint As Boolean, Optional ByVal strExportType As String = "Printer", Optional ByVal strOutputFile As String = "", Optional ByVal PrintCopy As Integer = 1) As Task
        Dim strSQL As String
        Dim SQLDB As sqlControl
        Dim ReportParam As List(Of ReportParameter)
        Dim code As Code128
        Dim BlnBankDetailPrinted As Boolean
        Dim CashDeskDs As sqlControl
        rv = New frmReportViewer
        Try
            ' A zero balance label means no valid bill is loaded. Val gives 0 for blank or
            ' non-numeric text, so printing stops here, before any query or parameter is built.
            If Val(lblBalance.Text) = 0 Then
                MsgBox("Please open a valid bill and take test print", MsgBoxStyle.Critical)
                Exit Function
            End If
            SQLDB = New sqlControl
            ' Both query shapes alias the detail table as tblSalesItem and return the same column
            ' names, so one report layout can serve either shape.
            If mytrans.blnSummariseDuplicateItemsInPrint = False Then

                ' Unsummarised form: one report row per stored line of this invoice, kept in entry
                ' order by SlNo. The HSN code is joined with a left join, so items without one
                ' still print with an empty code.
                strSQL = "SELECT    tblSalesItem.SlNo, tblHSNCode.HSNcode, tblItemMaster.ItemCode, tblItemMaster.ItemName, tblItemMaster.ItemNameUniCode, tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, tblSalesItem.Expiry, tblCategories.Category, tblManufacturer.MnfName," &
                " tblSalesItem.Qty, tblSalesItem.Free, tblSalesItem.Unit," &
                FormatSQL("tblSalesItem.Rate") & " as Rate, tblSalesItem.TaxPer, " & " " & FormatSQL("tblSalesItem.GrossAmount") & "  as GrossAmount," & FormatSQL("tblSalesItem.TaxAmount") & "  as TaxAmount," & FormatSQL("tblSalesItem.Discount") & " as Discount  , " & "tblSalesItem.MRP" & " as MRP, tblSalesItem.ItemDiscountPer,tblSalesItem.ItemDiscount," & FormatSQL("tblSalesItem.ITaxableAmount") & " as ITaxableAmount," & FormatSQL("tblSalesItem.INetAmount") & " as INetAmount, tblSalesItem.CGSTTaxPer, " & FormatSQL("tblSalesItem.CGSTTaxAmt") & " as CGSTTaxAmt, tblSalesItem.SGSTTaxPer, " & FormatSQL("tblSalesItem.SGSTTaxAmt") & " as SGSTTaxAmt, tblSalesItem.IGSTTaxPer, " & FormatSQL("tblSalesItem.IGSTTaxAmt") & " as IGSTTaxAmt, tblSalesItem.iRateDiscPer," & FormatSQL("tblSalesItem.iRateDiscount") & " as iRateDiscount, tblSalesItem.InvID" &
                " FROM       " & StrDetailTableName & " AS     tblSalesItem INNER JOIN tblItemMaster ON tblSalesItem.ItemId = tblItemMaster.ItemID INNER JOIN tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID INNER JOIN tblCategories ON tblItemMaster.CategoryID = tblCategories.CategoryID left OUTER JOIN tblHSNCode on tblItemMaster.HSNID = tblHSNCode.HSNID Where InvID=" & Val(txtVchNo.Tag) & " Order by SLNo"

            Else

                ' Summarised form: lines that share item, batch, expiry, unit, rate, MRP, discount
                ' percent and every tax percent collapse into one row. Quantities and amounts are
                ' summed, so two lines of qty 2 and 3 print as one line of qty 5. ROW_NUMBER
                ' renumbers the rows by ItemCode, and InvID can be filtered in HAVING because it
                ' is one of the grouping columns.
                strSQL = "SELECT  ROW_NUMBER() OVER (ORDER BY dbo.tblItemMaster.ItemCode) AS slno , dbo.tblHSNCode.HSNCODE, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, tblSalesItem.Expiry, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName, SUM(tblSalesItem.Qty) AS Qty, SUM(tblSalesItem.Free) AS Free, tblSalesItem.Unit, tblSalesItem.Rate AS Rate, tblSalesItem.TaxPer, " &
                    " " & FormatSQL("sum(tblSalesItem.GrossAmount)") & "  as GrossAmount," & FormatSQL("SUM(tblSalesItem.TaxAmount)") & " AS TaxAmount," & FormatSQL("SUM(tblSalesItem.Discount)") & " AS Discount," & FormatSQL(" tblSalesItem.MRP") & " as MRP," & FormatSQL(" tblSalesItem.ItemDiscountPer") & " as ItemDiscountPer," & FormatSQL(" SUM(tblSalesItem.ItemDiscount)") & " AS ItemDiscount," & FormatSQL("SUM(tblSalesItem.ITaxableAmount)") & " AS ITaxableAmount," & FormatSQL(" SUM(tblSalesItem.INetAmount)") & " AS INetAmount, tblSalesItem.CGSTTaxPer," & FormatSQL(" SUM(tblSalesItem.CGSTTaxAmt)") & " AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer," & FormatSQL(" SUM(tblSalesItem.SGSTTaxAmt)") & " AS SGSTTaxAmt, " &
                    "tblSalesItem.IGSTTaxPer, " & FormatSQL("SUM(tblSalesItem.IGSTTaxAmt)") & " AS IGSTTaxAmt, tblSalesItem.iRateDiscPer, " & FormatSQL("SUM(tblSalesItem.iRateDiscount)") & " AS iRateDiscount, tblSalesItem.InvID" &
                    " FROM       " & StrDetailTableName & " AS  tblSalesItem INNER JOIN dbo.tblItemMaster ON tblSalesItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID LEFT OUTER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID " &
                    "GROUP BY dbo.tblHSNCode.HSNCODE, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, tblSalesItem.Expiry, " &
                    " dbo.tblCategories.Category, dbo.tblManufacturer.MnfName, tblSalesItem.Unit, tblSalesItem.Rate, tblSalesItem.TaxPer, tblSalesItem.MRP, tblSalesItem.ItemDiscountPer, tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer, " &
                    " tblSalesItem.IGSTTaxPer, tblSalesItem.iRateDiscPer, tblSalesItem.InvID HAVING tblSalesItem.InvID =" & Val(txtVchNo.Tag) & " Order by ItemCode "

            End If
            ' Each entry pairs a parameter name with a value taken from the form as it stands at
            ' print time. Nothing is re-read from the database here except the cash desk row and
            ' the helper results below.
            ReportParam = New List(Of ReportParameter)
            ReportParam.Add(ReportParameter("CompanyName", DCSApp.CompanyName))
            ReportParam.Add(ReportParameter("CompanyAddress", DCSApp.Address))
            ReportParam.Add(ReportParameter("ReportName", mytrans.MVchType))
            ReportParam.Add(ReportParameter("ReportCriteria", "criteria"))
            ReportParam.Add(ReportParameter("Party", txtpartySearch.Text.ToString))
            ' The GST type and the totals below are read from the summary grid dgv by column:
            ' cSRate2 here, numeric indexes 1 to 20 for the totals, and cSRate3 for savings.
            ReportParam.Add(ReportParameter("GStType", dgv.GetValue(cSRate2).ToString))
            ReportParam.Add(ReportParameter("PartyCode", txtpartySearch.Text.ToString))
            ReportParam.Add(ReportParameter("MobileNo", txtMobileNo.Text.ToString))
            ReportParam.Add(ReportParameter("email", ""))
            ReportParam.Add(ReportParameter("PARTYGSTIN", txtGSTNo.Text.ToString))
            ' The state code is the ItemData of the selected combo entry, not its visible text.
            ReportParam.Add(ReportParameter("StateCode", cmbStateCode.ItemData(cmbStateCode.SelectedIndex).ToString))
            ReportParam.Add(ReportParameter("StateName", cmbStateCode.Text.ToString))
            ReportParam.Add(ReportParameter("BillType", cmbBillType.Text.ToString))
            ReportParam.Add(ReportParameter("PriceList", ""))
            ReportParam.Add(ReportParameter("Costcentre", cmbCostCentre.Text))
            ReportParam.Add(ReportParameter("AGENT", ""))
            ' The printed invoice number is the prefix text joined to the number text, e.g. "INV"
            ' and "105" give "INV105".
            ReportParam.Add(ReportParameter("InvNo", txtvchnoPrefix.Text + txtVchNo.Text))
            code = New Code128
            ' Header and footer barcodes carry the same Code128 encoding of that joined number.
            ReportParam.Add(ReportParameter("InvNoBarcodeH", code.Encode(txtvchnoPrefix.Text + txtVchNo.Text)))
            ReportParam.Add(ReportParameter("InvNoBarcodeF", code.Encode(txtvchnoPrefix.Text + txtVchNo.Text)))
            ReportParam.Add(ReportParameter("InvDate", dtpVchDate.Text))
            ' The bill time is the clock time of this print, not the time the bill was saved.
            ReportParam.Add(ReportParameter("BillTime", System.DateTime.Now.ToShortTimeString.ToString()))
            ReportParam.Add(ReportParameter("MOP", cmbMOP.Text))
            ReportParam.Add(ReportParameter("Taxmode", cmbTaxMode.Text))
            ReportParam.Add(ReportParameter("SalesMan", cmbStaff.Text))
            ReportParam.Add(ReportParameter("QtyTotal", FormatAmt(dgv.GetValue(1).ToString())))
            ReportParam.Add(ReportParameter("GrossAmt", FormatAmt(dgv.GetValue(4).ToString())))
            ReportParam.Add(ReportParameter("ItemDiscountTotal", FormatAmt(dgv.GetValue(9).ToString())))
            ReportParam.Add(ReportParameter("TaxAmt", FormatAmt(dgv.GetValue(12).ToString())))
            ReportParam.Add(ReportParameter("Taxable", FormatAmt(dgv.GetValue(10).ToString())))
            ReportParam.Add(ReportParameter("NonTaxable", FormatAmt(dgv.GetValue(11).ToString)))
            ReportParam.Add(ReportParameter("CGSTTotal", FormatAmt(dgv.GetValue(13).ToString)))
            ReportParam.Add(ReportParameter("SGSTTotal", FormatAmt(dgv.GetValue(14).ToString)))
            ReportParam.Add(ReportParameter("IGSTTotal", FormatAmt(dgv.GetValue(15).ToString)))
            ReportParam.Add(ReportParameter("FloodCessTot", FormatAmt(dgv.GetValue(19).ToString)))
            ReportParam.Add(ReportParameter("NetAmount", FormatAmt(dgv.GetValue(20).ToString())))
            ReportParam.Add(ReportParameter("OtherExpense", txtOtherExpense.Text))
            ReportParam.Add(ReportParameter("UserNarration", txtNarration.Text))
            ReportParam.Add(ReportParameter("DiscPer", txtDiscper.Text))
            ' Discounts are turned into numbers with Val before formatting, so blank text prints
            ' as a formatted zero.
            ReportParam.Add(ReportParameter("Discount", FormatAmt(Val(txtDiscAmount.Text.ToString()))))
            ReportParam.Add(ReportParameter("CashDiscount", FormatAmt(Val(txtCashDiscount.Text.ToString()))))

            ReportParam.Add(ReportParameter("RoundOFF", txtRoundOff.Text))
            ReportParam.Add(ReportParameter("EffectiveDate", DtpAccountsEffectiveDate.Text))
            ReportParam.Add(ReportParameter("RefNo", txtRefNo.Text))
            ' BillAmt and ReturnAmt both carry the balance label text unchanged.
            ReportParam.Add(ReportParameter("BillAmt", lblBalance.Text))
            ReportParam.Add(ReportParameter("ReturnAmt", lblBalance.Text))
            ReportParam.Add(ReportParameter("DeliveryDetails", txtDeliveryDetail.Text))
            ReportParam.Add(ReportParameter("DespatchDetails", txtDespatchDetail.Text))
            ReportParam.Add(ReportParameter("termsOfDelivery", txtTermsofDelivery.Text))

            ' Outstanding balance, customer points and the tax split below come from helper
            ' methods on this form that are evaluated at print time.
            ReportParam.Add(ReportParameter("Outstanding", GetOutstandingAmount()))
            ReportParam.Add(ReportParameter("CustomerPoints", GetCustomerPoints()))
            ReportParam.Add(ReportParameter("UserName", DCSApp.UserName))
            ' The serial total is one less than the item grid's row count, so a grid showing 6
            ' rows reports 5.
            ReportParam.Add(ReportParameter("SlNoTot", CStr(DGVItem.RowCount - 1)))
            ReportParam.Add(ReportParameter("Savings", FormatAmt(Val(dgv.GetValue(cSRate3).ToString()))))
            BlnBankDetailPrinted = False
            ' When cash desk mode is on, the payment split saved for this voucher type and invoice
            ' is read. Only the current row of the result is used.
            If mytrans.BLNCASHDESK Then
                CashDeskDs = New sqlControl
                CashDeskDs.Open("SELECT     [BillAmount]      ,[CardAmount],[CardNotes],[CreditAmount],[BankTransferAmount],[ChequeAmount],[WalletsAmount]      ,[Cash]      ,[BalanceAmount]  FROM [tblCashDeskdetails]  where  VchTypeID=" & mytrans.MVchTypeID & " and InvID=" & Val(txtVchNo.Tag))

                If Not CashDeskDs.eof Then
                    ReportParam.Add(ReportParameter("CardAmount", Format(Val(CashDeskDs("CardAmount")), DCSApp.GBizAmt)))
                    ReportParam.Add(ReportParameter("CardNotes", Format(Val(CashDeskDs("CardNotes")), DCSApp.GBizAmt)))
                    ReportParam.Add(ReportParameter("CreditAmount", Format(Val(CashDeskDs("CreditAmount")), DCSApp.GBizAmt)))
                    ReportParam.Add(ReportParameter("BankTransferAmount", Format(Val(CashDeskDs("BankTransferAmount")), DCSApp.GBizAmt)))
                    ReportParam.Add(ReportParameter("ChequeAmount", Format(Val(CashDeskDs("ChequeAmount")), DCSApp.GBizAmt)))
                    ReportParam.Add(ReportParameter("WalletsAmount", Format(Val(CashDeskDs("WalletsAmount")), DCSApp.GBizAmt)))
                    ReportParam.Add(ReportParameter("Cash", Format(Val(CashDeskDs("Cash")), DCSApp.GBizAmt)))
                    ' The stored balance is printed with its sign flipped, so a stored 50 prints
                    ' as -50.
                    ReportParam.Add(ReportParameter("BalanceAmount", Format(Val(CashDeskDs("BalanceAmount")) * -1, DCSApp.GBizAmt)))
                    BlnBankDetailPrinted = True
                End If
            End If

            ' When the cash desk is off or has no row, the same payment parameters are still added
            ' with zero values, so the report always receives the same set of names. CardNotes
            ' gets a plain 0 here instead of a formatted amount.
            If BlnBankDetailPrinted = False Then
                ReportParam.Add(ReportParameter("CardAmount", Format(Val(0), DCSApp.GBizAmt)))
                ReportParam.Add(ReportParameter("CardNotes", 0))
                ReportParam.Add(ReportParameter("CreditAmount", Format(Val(0), DCSApp.GBizAmt)))
                ReportParam.Add(ReportParameter("BankTransferAmount", Format(Val(0), DCSApp.GBizAmt)))
                ReportParam.Add(ReportParameter("ChequeAmount", Format(Val(0), DCSApp.GBizAmt)))
                ReportParam.Add(ReportParameter("WalletsAmount", Format(Val(0), DCSApp.GBizAmt)))
                ReportParam.Add(ReportParameter("Cash", Format(Val(0), DCSApp.GBizAmt)))
                ReportParam.Add(ReportParameter("BalanceAmount", Format(Val(0), DCSApp.GBizAmt)))
            End If

            ReportParam.Add(ReportParameter("TaxSplit", GetTaxSplitString()))
            ' Copy numbers 1 to 10 map to a label. Any other value adds no PrintCopy parameter at
            ' all.
            Select Case PrintCopy
                Case 1
                    ReportParam.Add(ReportParameter("PrintCopy", "Original"))
                Case 2
                    ReportParam.Add(ReportParameter("PrintCopy", "Duplicate"))
                Case 3
                    ReportParam.Add(ReportParameter("PrintCopy", "Triplicate"))
                Case 4
                    ReportParam.Add(ReportParameter("PrintCopy", "Quadruplicate"))
                Case 5
                    ReportParam.Add(ReportParameter("PrintCopy", "Quintuplicate"))
                Case 6
                    ReportParam.Add(ReportParameter("PrintCopy", "Sextuplicate"))
                Case 7
                    ReportParam.Add(ReportParameter("PrintCopy", "Septuplicate"))
                Case 8
                    ReportParam.Add(ReportParameter("PrintCopy", "Octuplicate"))
                Case 9
                    ReportParam.Add(ReportParameter("PrintCopy", "Nonuplicate"))
                Case 10
                    ReportParam.Add(ReportParameter("PrintCopy", "Decuplicate"))
            End Select
            Dim NW As DcsDll.NoConversion = New DcsDll.NoConversion
            ' The amount in words is built from the balance label using the application's major
            ' and minor currency names. The Replace call makes one pass that turns each pair of
            ' spaces into a single space.
            Dim In_Words As String = NW.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
            ReportParam.Add(ReportParameter("InWords", In_Words.Replace("  ", " ")))

            ' The designer path does not run the query. It passes the SQL text, the parameters and
            ' the grid row count to the designer window and awaits its loading.
            If blnOpenDesigner = True Then
                rd = New frmReportDesigner
                rd.Show()
                Await rd.LoadWindow(strSQL, "Sales", mytrans.MVchTypeID, ReportName, True, ReportParam, "", DGVItem.Rows.Count)
                rd.Focus()
            Else
                ' The viewer path runs the query first and passes the opened result to LoadReport
                ' along with the print confirmation, immediate print and preview flags.
                SQLDB = New sqlControl
                SQLDB.Open(strSQL)
                rv = New frmReportViewer
                rv.rpt.ProcessingMode = ProcessingMode.Local
                rv.MdiParent = frmMDIParent
                ' The width is set after docking, so 936 is the width the viewer shows with.
                Call DockChildForm(rv, "full")
                rv.Width = 936
                rv.Show()
                Dim rptds As LocalReport
                rptds = rv.LoadReport(FileName, ReportName, SQLDB, "Sales", mytrans.MVchTypeID, ReportParam, mytrans.BLNPRINTCONFIRMATION, mytrans.BLNPRINTIMMEDIATELY, mytrans.BLNSHOWPREVIEW, blnTestPrint, DGVItem.Rows.Count)
                rv.Focus()
                ' Printing from here happens only when immediate printing is set. Otherwise output
                ' is left to the viewer, which already received the print flags.
                If strExportType = "Printer" Then
                    If mytrans.BLNPRINTIMMEDIATELY = True Then
                        ' Output is tried only when the loaded report has at least one data source
                        ' and a report path.
                        If rptds.DataSources.Count <> 0 And rptds.ReportPath <> Nothing Then
                            Dim blnChoice As Long = 0
                            Dim blncnt As Long
                            ' PrintReport is called again after each failure. Once blncnt reaches
                            ' 9999999 the user is asked whether to go on, and a Yes raises the
                            ' limit to 19999998. A No ends the loop without printing.
                            While rv.PrintReport() = False
                                blncnt = blncnt + 1
                                If blncnt >= 9999999 + blnChoice Then
                                    If MsgBox("Auto print attempts failed. Do you like to try for some more attempts.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                                        blnChoice = 9999999
                                    Else
                                        Exit While
                                    End If
                                End If

                            End While
                        End If
                    End If
                ElseIf strExportType = "PDF" And Mid(strOutputFile, Len(strOutputFile) - 3, 4).ToUpper = ".PDF" Or strExportType = "Word" And Mid(strOutputFile, Len(strOutputFile) - 3, 4).ToUpper = ".DOC" Or strExportType = "Excel" And Mid(strOutputFile, Len(strOutputFile) - 3, 4).ToUpper = ".XLS" Then
                    ' The same data source and report path check as the printer path applies
                    ' before a file is written.
                    If rptds.DataSources.Count <> 0 And rptds.ReportPath <> Nothing Then
                        Dim blnChoice As Long = 0
                        Dim blncnt As Long
                        ' ExportToFile is retried under the same counting rule as printing: a
                        ' prompt at 9999999 failures, and a Yes moves the limit up by 9999999.
                        While rv.ExportToFile(strOutputFile, strExportType) = False
                            blncnt = blncnt + 1
                            If blncnt >= 9999999 + blnChoice Then

                                If MsgBox("Auto print attempts failed. Do you like to try for some more attempts.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                                    blnChoice = 9999999
                                Else
                                    Exit While
                                End If
                            End If
                        End While
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any error, including one from a file name too short for Mid, is shown as a message
            ' box. The function then completes normally, so a caller awaiting it sees no
            ' exception.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

#End Region

End Class
