' Drives part of the transaction entry form: it toggles the item panel's height, imports
' quantities chosen in the order assistant, and checks gift voucher numbers against the database.
' It also builds the text tax table printed on bills and warns about negative stock when
' quantities are entered. The order assistant feeds each chosen item through the same FillItem and
' btnFill_Click path used for manual entry, so grid rows are built the usual way. Several handlers
' share the form fields mytrans, mintItemShrinkMode, DGVItem and the search and quantity text
' boxes. Each handler acts on what these controls currently hold.
Imports System.Data.SqlClient
Imports Google.Apis.Drive.v3.Data

Imports System.Environment
Imports System.Windows.Controls.Primitives
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button


Imports InventoryBiz.mdlSerializedInvoices
Imports System.Web


Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form


    Private Sub btnShrinkItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShrinkItem.Click
        ' mintItemShrinkMode switches between 1 and 2: mode 1 shrinks row 1 of tlbgrid to 36
        ' pixels and mode 2 grows it to 90. AppSettingsManage gets the mode value from before the
        ' switch, under a key that includes the voucher type ID, so each voucher type keeps its
        ' own setting.
        Select Case mintItemShrinkMode

            Case 1
                tlbgrid.RowStyles(1).SizeType = SizeType.Absolute
                tlbgrid.RowStyles(1).Height = 36
                AppSettingsManage("SalesItemShrinkMode" & mytrans.MVchTypeID, True, mintItemShrinkMode)
                mintItemShrinkMode = 2
            Case 2
                tlbgrid.RowStyles(1).SizeType = SizeType.Absolute
                tlbgrid.RowStyles(1).Height = 90
                AppSettingsManage("SalesItemShrinkMode" & mytrans.MVchTypeID, True, mintItemShrinkMode)
                mintItemShrinkMode = 1
        End Select
        ' The resize handler is called directly so the other controls are laid out again to fit
        ' the new row height.
        frmtransaction_Resize(Nothing, Nothing)
    End Sub

    Private Sub btnLandingCost_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnLandingCost.MouseHover
        ToolTip1.SetToolTip(btnNext, "Click here to Enter Extra Landing Cost")
    End Sub

    Private Sub btnmyreport_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnmyreport.MouseHover
        ToolTip1.SetToolTip(btnNext, "Counter Closing")
    End Sub

    Private Sub btnShrink_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnShrink.MouseHover
        ToolTip1.SetToolTip(btnNext, "Resize top panel of this window")
    End Sub

    Private Sub btnRefresh_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.MouseHover
        ToolTip1.SetToolTip(btnNext, "Refresh this window")

    End Sub

    Private Sub btnDelete_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.MouseHover
        ToolTip1.SetToolTip(btnNext, "Delete this voucher")
    End Sub

    Private Sub btnOrderAssist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOrderAssist.Click
        Try

            ' Party IDs below 101 are rejected along with an empty party search box, so the order
            ' assistant only opens once a party is chosen.
            If Val(txtpartyName.Tag) < 101 Or txtpartySearch.Text = "" Then
                MsgBox("Please select a party", MsgBoxStyle.Critical)
                txtpartySearch.Focus()
                Exit Sub
            End If

            frmOrderAssist.SetWindow()
            frmOrderAssist.FillItems(Val(txtpartyName.Tag), txtpartyName.Text)

            frmOrderAssist.ShowDialog()
            ' The assistant passes its selection back through gobjprint.OrderDetails as
            ' "itemID=qty" pairs joined by "/". For example, "105=3/220=1.5" gives two passes of
            ' the loop: item 105 with quantity 3, and item 220 with quantity 1.5.
            Dim strResult As String = gobjprint.OrderDetails
            frmOrderAssist.Close()
            If strResult = "" Then Exit Sub

            Dim strArray() As String = Split(strResult, "/")
            For intRowIndex As Integer = 0 To UBound(strArray)
                Dim strArray2() As String = Split(strArray(intRowIndex), "=")
                ' Segments whose ID part is empty or non-numeric give Val 0 and are skipped. A
                ' segment with no "=" makes strArray2(1) raise an exception, which the Catch shows
                ' in a message box.
                If Val(strArray2(0)) > 0 Then
                    Dim intItemStock As Long = Val(strArray2(0))
                    Dim mysql As sqlControl = New sqlControl
                    ' Only the first matching row from vwsmartSearch is used. Its ItemstockID is
                    ' passed to FillItem so the item is loaded the same way as a manual search.
                    mysql.Open("Select top 1 * from vwsmartSearch where ItemID=" & intItemStock)
                    If mysql.eof = False Then
                        txtItemName.Text = mysql("ItemName")
                        txtSearch.Tag = Val(strArray2(0))

                        Dim gridSearch As String = ""
                        Dim intItemID As Integer = 0
                        Dim intItemStockID As Integer = Val(mysql("ItemstockID"))
                        Dim strItemName As String = ""
                        Dim blnEnterKeyPressed As Boolean = False
                        If FillItem(gridSearch, intItemID, intItemStockID, strItemName, blnEnterKeyPressed) = True Then

                        End If


                    End If

                    ' The quantity is set and the Fill button handler is run whether or not the
                    ' lookup found a row. The search panel is then hidden after every segment.
                    txtQty.Text = Val(strArray2(1))
                    btnFill_Click(Nothing, Nothing)

                End If
                panelsearch.Visible = False

            Next


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub btnVchtype_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVchtype.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Opens the voucher type screen for the current voucher type. The wait cursor is set
            ' before the call and reset after it.
            LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            Cursor = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnpanelSettingcClose_Click(sender As Object, e As EventArgs) Handles btnpanelSettingcClose.Click
        ' The settings panel is sent behind the other controls rather than made invisible.
        PanelSettings.SendToBack()
    End Sub

    Private Sub txtGiftVoucherNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGiftVoucherNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtGiftVoucherNo.Text = "" Then Exit Sub
            Dim mysql As sqlControl
            mysql = New sqlControl
            ' A voucher matches only if it is ACTIVE and the voucher date, formatted as
            ' dd/MMM/yyyy, lies between its start and end dates. Single quotes in the typed number
            ' are doubled so they stay inside the SQL string literal.
            mysql.Open("SELECT     GiftCategoryWise,   dbo.tblGiftVoucher.GiftVoucherNo, dbo.tblGiftVoucher.GiftVchAmount, dbo.tblGiftVoucher.GiftVchStartDate, dbo.tblGiftVoucher.GiftVchEndDate, dbo.tblGiftVoucher.GiftVchConditionsText, dbo.tblOfferGift.GiftEligibilityBuyAmt, " & _
                " dbo.tblOfferGift.GiftVoucherDiscountAmt, dbo.tblOfferGift.GiftVoucherDiscountPer, dbo.tblGiftVoucher.GIftVoucherID FROM            dbo.tblGiftVoucher INNER JOIN dbo.tblOfferGift ON dbo.tblGiftVoucher.OfferGiftID = dbo.tblOfferGift.ID " & _
                " where (dbo.tblGiftVoucher.GiftVoucherNo = '" & txtGiftVoucherNo.Text.Replace("'", "''") & "' and status='ACTIVE' " & _
                " and '" & Format(CDate(dtpVchDate.Text), "dd/MMM/yyyy") & "' between giftVchStartDate and GiftVchEndDate )         ")

            If mysql.eof = False Then

                ' On a match, the offers grid is refilled so the voucher can take effect.
                ' Otherwise the number is cleared and the discount box is set to "000".
                fillOffersTogrid("")
            Else

                NotifyIcon("GiftVoucher", "The Gift voucher is invalid /invalid redeem period or already redeemed", 5000)
                txtGiftVoucherNo.Text = ""
                txtGvDiscount.Text = "000"

            End If


        End If

    End Sub

    Private Sub txtGiftVoucherNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGiftVoucherNo.Validating
        Try
            If txtGiftVoucherNo.Text = "" Then Exit Sub
            Dim mysql As sqlControl
            mysql = New sqlControl
            ' Runs the same voucher check when focus leaves the box, so a number typed without
            ' pressing Enter is still checked. Any exception, such as an unreadable date in
            ' dtpVchDate, is ignored.
            mysql.Open("SELECT     GiftCategoryWise,   dbo.tblGiftVoucher.GiftVoucherNo, dbo.tblGiftVoucher.GiftVchAmount, dbo.tblGiftVoucher.GiftVchStartDate, dbo.tblGiftVoucher.GiftVchEndDate, dbo.tblGiftVoucher.GiftVchConditionsText, dbo.tblOfferGift.GiftEligibilityBuyAmt, " & _
                " dbo.tblOfferGift.GiftVoucherDiscountAmt, dbo.tblOfferGift.GiftVoucherDiscountPer, dbo.tblGiftVoucher.GIftVoucherID FROM            dbo.tblGiftVoucher INNER JOIN dbo.tblOfferGift ON dbo.tblGiftVoucher.OfferGiftID = dbo.tblOfferGift.ID " & _
                " where (dbo.tblGiftVoucher.GiftVoucherNo = '" & txtGiftVoucherNo.Text.Replace("'", "''") & "' and status='ACTIVE' " & _
                " and '" & Format(CDate(dtpVchDate.Text), "dd/MMM/yyyy") & "' between giftVchStartDate and GiftVchEndDate )         ")

            If mysql.eof = False Then

                fillOffersTogrid("")
            Else
                NotifyIcon("GiftVoucher", "The Gift voucher is invalid /invalid redeem period or already redeemed", 5000)
                txtGiftVoucherNo.Text = ""
                txtGvDiscount.Text = "000"

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblBalance_Click(sender As Object, e As EventArgs) Handles lblBalance.Click

    End Sub

    Private Sub lblBalance_TextChanged(sender As Object, e As EventArgs) Handles lblBalance.TextChanged

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Shows the second screen form and switches it to its second tab, at index 1.
        frmSecondScreen.Show()

        frmSecondScreen.TabControl1.SelectedIndex = 1

    End Sub
    Private Sub txtDespatchDetail_Click(sender As Object, e As EventArgs) Handles txtDespatchDetail.Click

    End Sub
    Private Function GetTaxSplitString() As String


        ' Builds a monospaced tax table with one line per distinct tax percentage. If anything
        ' throws, the Catch falls through and the function returns Nothing.
        Try
            'column positions in the tax split array
            Dim cTaxPer As Single = 0
            Dim cTaxable As Single = 1
            Dim cVat As Single
            Dim cSGST As Single = 2
            Dim cCGSTAmt As Single = 3
            Dim cIGST As Single = 4
            cVat = 5


            'fill taxsplit 2d array with distinct tax clubbed
            Dim strTaxSplit(DGVItem.RowCount, 5) As Object

            Dim blnKFC As Boolean = False
            Dim blnGConkerala As Boolean = False
            Dim blnGCentral As Boolean = False
            Dim blnVat As Boolean = False


            Dim blnTaxMatch As Boolean
            Dim intRowSearchIndex As Integer
            Dim dblTaxPercent As Double
            Dim tintRowIndex As Integer
            Dim intColIndex As Integer
            Dim intTaxRow As Long = 0
            Dim strResult As String
            Dim strLine As String
            Dim intLen As Integer


            For tintRowIndex = 0 To DGVItem.RowCount - 1

                blnTaxMatch = False
                ' A missing Tag is replaced with "" so Val can read it. Rows whose column-2 Tag is
                ' zero or empty are left out of the table.
                If DGVItem(2, tintRowIndex).Tag Is Nothing Then DGVItem(2, tintRowIndex).Tag = ""
                If Val(DGVItem(2, tintRowIndex).Tag) = 0 Then
                Else

                    dblTaxPercent = Val(DGVItem(19, tintRowIndex).Value)

                    ' The tax-type flags are set inside this search loop, once per slot. They only
                    ' record whether any row carries VAT, SGST, CGST or IGST, and they decide
                    ' which columns are printed.
                    For intRowSearchIndex = 0 To UBound(strTaxSplit) - 1
                        If cmbTaxMode.Text = "VAT" Then
                            If Val(DGVItem(20, tintRowIndex).Value) > 0 Then blnVat = True
                        Else
                            If Val(DGVItem(22, tintRowIndex).Tag) > 0 Then blnKFC = True 'in case of gst sgst is reused as kfc
                            If Val(DGVItem(cCGST, tintRowIndex).Tag) > 0 Then blnGCentral = True
                            If Val(DGVItem(21, tintRowIndex).Tag) > 0 Then blnGConkerala = True
                        End If

                        ' A slot that was never filled holds Nothing, which VB compares as equal
                        ' to "", so only used slots can match. Because new slots are added only
                        ' when nothing matches, each percentage appears in at most one slot.
                        If strTaxSplit(intRowSearchIndex, cTaxPer) <> "" And Val(strTaxSplit(intRowSearchIndex, cTaxPer)) = dblTaxPercent Then

                            If Val(dblTaxPercent) = 0 Then
                                ' For zero-rated rows the taxable amount comes from the
                                ' cNonTaxable column; otherwise it comes from column 18. For
                                ' example, two 5% rows with taxable 100 and 200 merge into one 5%
                                ' line showing 300.
                                strTaxSplit(intRowSearchIndex, cTaxable) = FormatAmt(Val(strTaxSplit(intRowSearchIndex, cTaxable)) + Val(DGVItem(cNonTaxable, tintRowIndex).Value), "") 'zerotax column
                            Else
                                strTaxSplit(intRowSearchIndex, cTaxable) = FormatAmt(Val(strTaxSplit(intRowSearchIndex, cTaxable)) + Val(DGVItem(18, tintRowIndex).Value), "")
                            End If
                            If cmbTaxMode.Text = "VAT" Then
                                strTaxSplit(intRowSearchIndex, cVat) = Val(strTaxSplit(intRowSearchIndex, cVat)) + Val(DGVItem(20, tintRowIndex).Value)
                            Else
                                strTaxSplit(intRowSearchIndex, cSGST) = Val(strTaxSplit(intRowSearchIndex, cSGST)) + Val(DGVItem(22, tintRowIndex).Value)
                                strTaxSplit(intRowSearchIndex, cCGSTAmt) = Val(strTaxSplit(intRowSearchIndex, cCGSTAmt)) + Val(DGVItem(cCGST, tintRowIndex).Value)
                                strTaxSplit(intRowSearchIndex, cIGST) = Val(strTaxSplit(intRowSearchIndex, cIGST)) + Val(DGVItem(21, tintRowIndex).Value)
                            End If
                            blnTaxMatch = True
                        End If


                    Next

                    If blnTaxMatch = False Then
                        ' A new slot is opened only when the row's column-2 value is not empty.
                        ' intTaxRow counts the slots in use and marks where the next one goes.
                        If DGVItem(2, tintRowIndex).Value <> "" Then

                            strTaxSplit(intTaxRow, cTaxPer) = FormatAmt(dblTaxPercent, "")

                            If Val(dblTaxPercent) = 0 Then
                                strTaxSplit(intTaxRow, cTaxable) = FormatAmt(Val(strTaxSplit(intTaxRow, cTaxable)) + Val(DGVItem(cNonTaxable, tintRowIndex).Value), "")
                            Else
                                strTaxSplit(intTaxRow, cTaxable) = FormatAmt(Val(strTaxSplit(intTaxRow, cTaxable)) + Val(DGVItem(18, tintRowIndex).Value), "")
                            End If

                            If cmbTaxMode.Text = "VAT" Then
                                strTaxSplit(intTaxRow, cVat) = FormatAmt(Val(strTaxSplit(intTaxRow, cVat)) + Val(DGVItem(20, tintRowIndex).Value), "")
                            Else
                                strTaxSplit(intTaxRow, cSGST) = FormatAmt(Val(strTaxSplit(intTaxRow, cSGST)) + Val(DGVItem(22, tintRowIndex).Value), "")
                                strTaxSplit(intTaxRow, cCGSTAmt) = FormatAmt(Val(strTaxSplit(intTaxRow, cCGSTAmt)) + Val(DGVItem(cCGST, tintRowIndex).Value), "")
                                strTaxSplit(intTaxRow, cIGST) = FormatAmt(Val(strTaxSplit(intTaxRow, cIGST)) + Val(DGVItem(21, tintRowIndex).Value), "")
                            End If
                            intTaxRow = intTaxRow + 1
                        End If
                    End If
                End If
            Next

            'header for sales bill tax bank

            intLen = 0
            strLine = "_________________________________________"
            ' The header has an 8-character Tax% column and a 12-character Taxable column, plus a
            ' 10-character column for each tax type flagged above. In GST mode the columns print
            ' in the order CGST, SGST, IGST.
            strResult = Aligntext("Tax%", 8, 0, False) & Aligntext("Taxable", 12, 1, False)
            If cmbTaxMode.Text = "VAT" Then
                If blnVat = True Then strResult = strResult & Aligntext("VAT", 10, 1, False)
                intLen = strResult.Length
                ' intLen is the header width before the line break. The rule line is cut to that
                ' width but cannot be longer than the 41 underscores in strLine.
                strResult = strResult & vbNewLine & Mid(strLine, 1, intLen) & vbNewLine
            Else
                If blnGCentral = True Then strResult = strResult & Aligntext("CGST", 10, 1, False)
                If blnKFC = True Then strResult = strResult & Aligntext("SGST", 10, 1, False)
                If blnGConkerala = True Then strResult = strResult & Aligntext("IGST", 10, 1, False)
                intLen = strResult.Length
                strResult = strResult & vbNewLine & Mid(strLine, 1, intLen) & vbNewLine

            End If

            If intTaxRow > 0 Then
                ' Prints each used slot in the same column order as the header, skipping the
                ' columns the header left out.
                For intColIndex = 0 To intTaxRow - 1
                    'tax percent and taxable
                    strResult = strResult & Aligntext(strTaxSplit(intColIndex, cTaxPer), 8, 0, False) & Aligntext(FormatAmt(strTaxSplit(intColIndex, cTaxable), ""), 12, 1, False)
                    'vat
                    If cmbTaxMode.Text = "VAT" Then
                        If blnVat = True Then strResult = strResult & Aligntext(FormatAmt(strTaxSplit(intColIndex, cVat), ""), 10, 1, False)
                    Else
                        If blnGCentral = True Then strResult = strResult & Aligntext(FormatAmt(strTaxSplit(intColIndex, cCGSTAmt), ""), 10, 1, False)
                        If blnKFC = True Then strResult = strResult & Aligntext(FormatAmt(strTaxSplit(intColIndex, cSGST), ""), 10, 1, False)
                        If blnGConkerala = True Then strResult = strResult & Aligntext(FormatAmt(strTaxSplit(intColIndex, cIGST), ""), 10, 1, False)
                    End If

                    strResult = strResult & vbNewLine
                Next
            End If
            'enclose the tax table with lines
            strResult = Mid(strLine, 1, intLen) & vbNewLine & strResult & Mid(strLine, 1, intLen)
            Return strResult


        Catch ex As Exception

        End Try
    End Function


    Private Sub txtQty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtQty.Validating
        Try
            ' These checks run only when mytrans.intnegativeAWB is 1 or 2.
            If mytrans.intnegativeAWB = 1 Or mytrans.intnegativeAWB = 2 Then
                'allow
                If Val(lblQoh.Text) < 1 And Val(lblQoh.Text) > 0 And Val(txtQty.Text) = 1 Then
                    txtQty.Text = lblQoh.Text
                End If


                ' Entering more than the stock on hand only shows a notification. e.Cancel is not
                ' set, so the quantity stays as entered.
                If Val(txtQty.Text) > Val(lblQoh.Text) Then
                    NotifyIcon("Negative Qty", "Actual Qty is " & lblQoh.Text & ". you are trying to enter " & txtQty.Text & ". Kindly Make sure Enough qty is available", 5000)


                End If


            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub tlpitem_Paint(sender As Object, e As PaintEventArgs) Handles tlpitem.Paint

    End Sub


    Private Sub txtRefNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRefNo.KeyDown
        ' Nothing happens unless tracking is enabled for the voucher type and the key pressed is
        ' Enter.
        If mytrans.BlnEnableTracking = False Then
            Exit Sub
        End If
        If e.KeyCode <> Keys.Enter Then
            Exit Sub
        End If


    End Sub

End Class
