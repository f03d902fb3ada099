' Builds printable summary text for an inward transaction and handles several small form events.
' The summaries are an outstanding ledger balance, a cash-desk payment breakdown, customer points
' and a tax split table. The summary functions take their data from SQL queries or from the item
' grid. Each query is built by joining ids kept in control Tags with the voucher date formatted as
' dd/MMM/yyyy. The summary functions catch every error and return an empty string or Nothing, so
' callers get blank text rather than an exception. The event handlers delete print schemes, open
' the item master, refresh the item subwindow and pass a batch code to the barcode form.
Imports System.Data.SqlClient
Imports DCSCustomControls
Imports System.Drawing.Printing
Imports Microsoft.ReportingServices
Imports System.Security
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form


    Private Function GetOutstandingAmount() As String
        Try
            Dim rs As New sqlControl
            ' Runs only when the customer id held in the mobile number Tag is above 101; otherwise
            ' the function returns an empty string.
            If Val(txtMobileNo.Tag) > 101 Then  'checking Cash deskEnabling
                ' Sums debits minus credits for the customer up to the voucher date. It leaves out
                ' rows whose RefID and voucher type match this voucher, so a voucher being
                ' re-edited is not counted twice.
                rs.Open("SELECT sum([AmountD] - [AmountC]) as Balance " &
                        " FROM [tblVoucher] where DrLID=" & Val(txtMobileNo.Tag) & " and VchDate <='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' and  not " &
                            " (RefID  = " & Val(txtVchNo.Tag) & " and vchtypeID=" & mytrans.MVchTypeID & ") ")
                Dim strBalance As String
                If Not rs.eof Then

                    ' The current invoice adds to the total only when the payment mode is CREDIT.
                    ' For example, a previous balance of 1500 with a credit invoice balance of 250
                    ' gives a total outstanding of 1750. In any other mode the invoice line shows
                    ' 0.
                    strBalance = "Previous Balance :" & Format(Val(rs("Balance")), DCSApp.GBizAmt) & vbCrLf &
                                "Current  Invoice :" & IIf(cmbMOP.Text.ToUpper = "CREDIT", Format(Val(lblBalance.Text), DCSApp.GBizAmt), 0) & vbCrLf &
                                "TotalOutstanding :" & Format(Val(rs("Balance")) + IIf(cmbMOP.Text.ToUpper = "CREDIT", Format(Val(lblBalance.Text), DCSApp.GBizAmt), 0), DCSApp.GBizAmt)

                End If
                ' If the query returns no row, strBalance was never assigned and the function
                ' returns Nothing.
                Return strBalance

            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Function cashdeskBalance() As String
        Try
            Dim rs As New sqlControl
            ' Reads the cash-desk detail row linked to this invoice id.
            rs.Open("SELECT TOP  [ID]      ,[CardAmount]            ,[CardNotes]      ,[CardCommision]      ,[BillAmount]      ,[Cash]      ,[BalanceAmount]      ,[CashAmount]      ,[ExchangeShort]  FROM [tblCashDeskdetails] where invID=" & Val(txtVchNo.Tag))
            If Not rs.eof Then
                Dim strBalance As String
                ' Builds five lines: bill amount, cash paid, the card line labelled by the card
                ' notes text, the balance and the exchange short. Any error, including a missing
                ' column, ends in the Catch block, which returns an empty string.
                strBalance = "Bill Amount :" & Format(Val(rs("BillAmount")), DCSApp.GBizAmt) & vbCrLf &
                            "Cash Payment :" & Format(Val(rs("Cash")), DCSApp.GBizAmt) & vbCrLf &
                            rs("cardNotes") & " :" & Format(Val(rs("cardAmount")), DCSApp.GBizAmt) & vbCrLf &
                            "Balance      :" & Format(Val(rs("BalanceAmt")), DCSApp.GBizAmt) & vbCrLf &
                            "ExchangeShor :" & Format(Val(rs("ExchanegShot")), DCSApp.GBizAmt)
                Return strBalance
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Function GetCustomerPoints() As String
        Try
            Dim PrevPoints As Double
            Dim CurPoints As Double
            Dim WithdrawnPoints As Double
            Dim rs As New sqlControl
            ' The flag is set to True just before the test, so the test depends only on the
            ' customer id being above 101.
            mytrans.BLNSHOWCUSTOMERPOINTS = True
            If Val(txtMobileNo.Tag) > 101 And mytrans.BLNSHOWCUSTOMERPOINTS Then  'checking Cash deskEnabling
                ' The union returns up to three labelled rows. Prev Points covers all earlier
                ' invoices up to the voucher date, excluding this one. Cur Points covers this
                ' invoice on this date. AdjstdPoints is the credit points redeemed on this
                ' invoice.
                rs.Open(" SELECT 'Prev Points' AS PARTICULARS, " &
                        "        SUM(DrPoint)-sUM(crpoINT) AS bALANCE " &
                        "      FROM [tblCCardLedger]  " &
                                "WHERE inVdATE <='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' AND INVID<>" & Val(txtVchNo.Tag) & " AND " &
                                "CUSTOMERid=" & Val(txtMobileNo.Tag) &
                        " Union " &
                        " SELECT 'Cur  Points' AS PARTICULARS, " &
                        "        SUM(DrPoint)-sUM(crpoINT)    AS bALANCE " &
                        "   FROM [tblCCardLedger]  " &
                            "WHERE inVdATE ='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' AND INVID=" & Val(txtVchNo.Tag) & " AND " &
                            "CUSTOMERid=" & Val(txtMobileNo.Tag) &
                        " Union " &
                        "   SELECT 'AdjstdPoints' AS PARTICULARS, " &
                        "        sUM(crpoINT)  AS bALANCE " &
                        "     FROM [tblCCardLedger]  " &
                            "WHERE inVdATE ='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' AND INVID=" & Val(txtVchNo.Tag) & " AND " &
                            "CUSTOMERid=" & Val(txtMobileNo.Tag))
                While Not rs.eof
                    ' Labels are upper-cased on both sides, so matching ignores case. The spacing
                    ' must still match exactly, for example the two spaces in "Cur  Points". A
                    ' label missing from the result leaves its total at 0.
                    Dim value As String = rs("pARTICULARS").ToUpper
                    Select Case value
                        Case "Prev Points".ToUpper
                            PrevPoints = Val(rs("BALANCE"))
                        Case "Cur  Points".ToUpper
                            CurPoints = Val(rs("BALANCE"))
                        Case "AdjstdPoints".ToUpper
                            WithdrawnPoints = Val(rs("BALANCE"))
                    End Select
                    rs.MoveNext()
                End While

                Dim strBalance As String
                ' Balance is previous plus current minus adjusted. For example, 120 previous, 30
                ' current and 50 adjusted gives 100.
                strBalance = "Prev   Points :" & Format(Val(PrevPoints), DCSApp.GBizAmt) & vbCrLf &
                            "Cur    Points :" & Format(Val(CurPoints), DCSApp.GBizAmt) & vbCrLf &
                            "AdjustdPoints :" & Format(Val(WithdrawnPoints), DCSApp.GBizAmt) & vbCrLf &
                            "BalancePoints :" & Format(Val(PrevPoints + CurPoints - WithdrawnPoints), DCSApp.GBizAmt)
                Return strBalance

            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Splits a multi-line address on carriage returns. The first piece goes to address1 and the
    ''' second to address2 with line feeds removed. Every later piece is appended to address3, each
    ''' followed by a space. For example, "A", "B", "C", "D" on separate lines gives "A", "B" and "C
    ''' D ".
    ''' </summary>
    Private Sub splitStrToThree(ByVal StringVal As String, ByVal address1 As String, ByVal address2 As String, _
                                          ByVal address3 As String)
        Try
            Dim L As Long
            Dim sStr() As String = Split(StringVal, vbCr)
            For L = 0 To UBound(sStr)
                Select Case L
                    Case 0
                        address1 = sStr(L)
                    Case 1
                        address2 = Replace(sStr(L), vbLf, "")
                    Case Else
                        address3 = address3 & Replace(sStr(L), vbLf, "") & " "
                End Select
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub cmbPrintScheme1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPrintScheme1.KeyDown
        Try
            ' Delete key removes the selected print scheme after the user confirms.
            If e.KeyCode = Keys.Delete Then

                If MsgBox("Do you want to remove this print scheme", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The database row is deleted first, using the id stored with the selected
                    ' item. The list entry is removed second, because RemoveAt changes
                    ' SelectedIndex. With nothing selected, the lookup throws and the empty Catch
                    ' ignores it.
                    rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex))
                    cmbPrintScheme1.Items.RemoveAt(cmbPrintScheme1.SelectedIndex)
                End If


            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmbPrintScheme1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPrintScheme1.SelectedIndexChanged

    End Sub

    Private Sub cmbPrintScheme2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPrintScheme2.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then

                If MsgBox("Do you want to remove this print scheme", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Same order as the first scheme list: delete the stored report row by its
                    ' item id, then remove the entry from the list.
                    rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme2.ItemData(cmbPrintScheme2.SelectedIndex))
                    cmbPrintScheme2.Items.RemoveAt(cmbPrintScheme2.SelectedIndex)
                End If


            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Function GetTaxSplitString() As String
        Try
            ' Column positions in each TaxSplit row. Position 0 holds the tax percent as text, 1
            ' the taxable sum, 2 to 4 the SGST, CGST and IGST sums, and 5 the VAT sum.
            Const tax = 1, tableable = 0, taxper = 5, sgst = 2, cgst = 3, igst = 4

            ' Allows one bucket per grid row plus one, since each distinct tax percent needs at
            ' most one bucket.
            Dim TaxSplit(DGVItem.RowCount, 5) As Object

            Dim SGSTUsed As Boolean = False
            Dim CGSTUsed As Boolean = False
            Dim IGSTUsed As Boolean = False
            Dim VATUsed As Boolean = False
            Dim FoundTaxSplit As Boolean
            Dim IndexVal As Long = 0

            For RowVal As Integer = 0 To DGVItem.RowCount - 1
                FoundTaxSplit = False
                If DGVItem.Item(2, RowVal).Tag Is Nothing Then DGVItem.Item(2, RowVal).Tag = ""
                ' Rows with no id in column 2's Tag are skipped entirely and add nothing to any
                ' bucket.
                If Val(DGVItem.Item(2, RowVal).Tag) = 0 Then Continue For
                Dim TaxPercent As Double = Val(DGVItem.Item(ctaxPer, RowVal).Value.ToString)
                ' Scans the buckets for one whose percent equals this row's percent. Empty slots
                ' compare equal to "" and are passed over. The Used flags are set here, so a tax
                ' column appears in the output as soon as any counted row has a positive amount
                ' for it.
                For i As Integer = 0 To UBound(TaxSplit) - 1
                    If cmbTaxMode.Text = "VAT" Then
                        If Val(DGVItem.Item(ctax, RowVal).Value.ToString) > 0 Then
                            VATUsed = True
                        End If
                    Else
                        If Val(DGVItem.Item(cSGST, RowVal).Tag.ToString) > 0 Then
                            SGSTUsed = True
                        End If

                        If Val(DGVItem.Item(cCGST, RowVal).Tag.ToString) > 0 Then
                            CGSTUsed = True
                        End If

                        If Val(DGVItem.Item(cIGST, RowVal).Tag.ToString) > 0 Then
                            IGSTUsed = True
                        End If
                    End If

                    If TaxSplit(i, tableable) <> "" And Val(TaxSplit(i, tableable)) = TaxPercent Then
                        TaxSplit(i, tax) = Val(TaxSplit(i, tax)) + Val(DGVItem.Item(ctaxable, RowVal).Value.ToString)
                        If cmbTaxMode.Text = "VAT" Then
                            TaxSplit(i, taxper) = Val(TaxSplit(i, taxper)) + Val(DGVItem.Item(ctax, RowVal).Tag.ToString)
                        Else
                            TaxSplit(i, sgst) = Val(TaxSplit(i, sgst)) + Val(DGVItem.Item(cSGST, RowVal).Value.ToString)
                            TaxSplit(i, cgst) = Val(TaxSplit(i, cgst)) + Val(DGVItem.Item(cCGST, RowVal).Value.ToString)
                            TaxSplit(i, igst) = Val(TaxSplit(i, igst)) + Val(DGVItem.Item(cIGST, RowVal).Value.ToString)
                        End If
                        FoundTaxSplit = True
                    End If
                Next
                ' No bucket matched, so a new one opens at IndexVal. For example, rows at 5% with
                ' taxable 100, 5% with 200 and 12% with 50 give two buckets: 5% holding 300 and
                ' 12% holding 50, leaving IndexVal at 2.
                If FoundTaxSplit = False Then
                    If DGVItem.Item(2, RowVal).Value.ToString <> "" Then
                        TaxSplit(IndexVal, tableable) = FormatAmt(TaxPercent, "")
                        TaxSplit(IndexVal, tax) = FormatAmt(Val(TaxSplit(IndexVal, tax)) + Val(DGVItem.Item(ctaxable, RowVal).Value.ToString), "")
                        If cmbTaxMode.Text = "VAT" Then
                            TaxSplit(IndexVal, taxper) = FormatAmt(Val(TaxSplit(IndexVal, taxper)) + Val(DGVItem.Item(ctax, RowVal).Value.ToString), "")
                        Else
                            TaxSplit(IndexVal, sgst) = FormatAmt(Val(TaxSplit(IndexVal, sgst)) + Val(DGVItem.Item(cSGST, RowVal).Value.ToString), "")
                            TaxSplit(IndexVal, cgst) = FormatAmt(Val(TaxSplit(IndexVal, cgst)) + Val(DGVItem.Item(cCGST, RowVal).Value.ToString), "")
                            TaxSplit(IndexVal, igst) = FormatAmt(Val(TaxSplit(IndexVal, igst)) + Val(DGVItem.Item(cIGST, RowVal).Value.ToString), "")
                        End If
                        IndexVal += 1
                    End If
                End If
            Next
            Dim RowLength As Integer = 0
            Dim StrHeadder As String = "   ________________________________"
            ' The header always holds Tax% and Taxable. The VAT, CGST, SGST and IGST columns are
            ' added only when their Used flag is set, and each data row below repeats the same
            ' column widths.
            Dim taxSplitStr As String = Aligntext("Tax%", 8, 1, False) & Aligntext("Taxable", 12, 2, False)
            If cmbTaxMode.Text = "VAT" Then
                If VATUsed = True Then
                    taxSplitStr = taxSplitStr & Aligntext("VAT", 12, 2, False)
                End If
                ' RowLength is the header width. The underscore rule is cut to this width with
                ' Mid, and it cannot grow beyond the rule string's own length.
                RowLength = taxSplitStr.Length
                taxSplitStr = taxSplitStr & vbCrLf & Mid(StrHeadder, 1, RowLength) & vbCrLf
            Else
                If CGSTUsed Then
                    taxSplitStr = taxSplitStr & Aligntext("CGST", 8, 2, False)
                End If
                If SGSTUsed = True Then
                    taxSplitStr = taxSplitStr & Aligntext("SGST", 9, 2, False)
                End If
                If IGSTUsed = True Then
                    taxSplitStr = taxSplitStr & Aligntext("IGST", 10, 2, False)
                End If
                RowLength = taxSplitStr.Length
                taxSplitStr = taxSplitStr & vbCrLf & Mid(StrHeadder, 1, RowLength) & vbCrLf
            End If


            If IndexVal > 0 Then
                ' Writes one line per bucket, in the order the tax percents were first met in the
                ' grid.
                For i As Integer = 0 To IndexVal - 1
                    taxSplitStr = taxSplitStr & Aligntext(TaxSplit(i, tableable), 8, 1, False) & _
                                                            Aligntext(FormatAmt(TaxSplit(i, tax), ""), 12, 2, False)
                    If cmbTaxMode.Text = "VAT" Then
                        If VATUsed = True Then
                            taxSplitStr = taxSplitStr & Aligntext(FormatAmt(TaxSplit(i, taxper), ""), 12, 2, False)
                        End If
                    Else
                        If CGSTUsed = True Then
                            taxSplitStr = taxSplitStr & Aligntext(FormatAmt(TaxSplit(i, cgst), ""), 8, 2, False)
                        End If
                        If SGSTUsed = True Then
                            taxSplitStr = taxSplitStr & Aligntext(FormatAmt(TaxSplit(i, sgst), ""), 9, 2, False)
                        End If
                        If IGSTUsed = True Then
                            taxSplitStr = taxSplitStr & Aligntext(FormatAmt(TaxSplit(i, igst), ""), 10, 2, False)
                        End If

                    End If
                    taxSplitStr = taxSplitStr & vbCrLf
                Next
            End If
            ' Wraps the table in a rule line above and below. On any error the Catch falls
            ' through, and the function returns Nothing.
            taxSplitStr = Mid(StrHeadder, 1, RowLength) & vbCrLf & taxSplitStr & Mid(StrHeadder, 1, RowLength)

            Return taxSplitStr

        Catch ex As Exception

        End Try
    End Function

    Private Sub btnTestPrint2_Click(sender As Object, e As EventArgs) Handles btnTestPrint2.Click

    End Sub

    Private Sub btnNotesProcessing_CheckedChanged(sender As Object, e As EventArgs) Handles btnNotesProcessing.CheckedChanged

    End Sub
    Private Sub txtItemName_Click(sender As Object, e As EventArgs) Handles txtItemName.Click
        Try

            Dim formname As String = "ITEMMASTER"
            Dim promptonly As Boolean = True

            ' Opens the item master form with prompt-only set to True and the item id kept in the
            ' item name Tag. All other arguments are passed as empty or default values.
            LoadForm(formname, promptonly, Val(txtItemName.Tag), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub BTNrEFRESHsUBWINDOW_Click(sender As Object, e As EventArgs) Handles BTNrEFRESHsUBWINDOW.Click
        Try
            refreshsubwindow()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Public Sub refreshsubwindow()
        Try
            ' Rebinds the subwindow first. The "Refreshed" notice is then shown only while
            ' myItemDetails.Status is empty.
            BindSubwindow()

            If myItemDetails.Status <> "" Then Exit Sub

            Dim notice As New notifier

            notice.shownotification("ItemSubwindow", "Refreshed")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPrintbarCode_Click(sender As Object, e As EventArgs) Handles btnPrintbarCode.Click
        Try
            ' A current cell is required; without one nothing opens.
            If dgvSubMenu.CurrentCell Is Nothing Then Exit Sub
            frmBarCode.Show()

            Try
                ' The stock id comes from the first cell of the first selected row, which can
                ' differ from the row of the current cell.
                Dim orderno As Integer = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                frmBarCode.loadwindow(2, 0, 0, "")
                ' Looks up the batch code stored for that stock id and uses it as the barcode
                ' search text.
                Dim BarCodeString As String = GetTableValue("tblItemStock", "BatchCode", "where ItemStockID=" & orderno)
                Dim txnCount As Integer = Convert.ToInt64(dgvSubMenu.CurrentCell.RowIndex)

                ' The search runs only when the current row is not the grid's last row. For
                ' example, with 5 rows and current row index 4, no search is made. Errors in this
                ' block are ignored by the inner Catch, and the barcode form stays open.
                If txnCount < dgvSubMenu.Rows.Count - 1 Then
                    frmBarCode.rdbSearchBarcode.Checked = True
                    frmBarCode.txtSearchBarcode.Text = BarCodeString
                    frmBarCode.Focus()
                    frmBarCode.txtSearchBarcode_TButtonClick(sender, e)


                End If


            Catch ex As Exception

            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
