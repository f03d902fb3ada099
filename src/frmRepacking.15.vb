' Code-behind helpers for a repacking voucher form. It builds a printable tax summary from the
' item grid and reads weighing-machine barcodes into a batch code, weight and rate. It posts
' account voucher rows for the current invoice and fills placeholders in a message template. Most
' handlers reload the voucher-type combo or re-run the voucher search. The methods share the
' form's grids and the `mytrans` voucher settings, and they use `txtVchNo.Tag` as the current
' invoice ID.
Imports DCSBarcode
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports PJLControls
Imports System.Net.Mail
Imports System.Windows.Forms
Imports System
Imports System.ComponentModel
Imports System.Text

Imports Newtonsoft.Json
Imports System.Linq
Imports System.Web.UI
Imports System.Web
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web.Script.Serialization
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups item grid rows by the rate in column 24 and returns a text block framed by underscore
    ''' rules. The block holds a heading row, then one line per rate with its taxable total and
    ''' either its VAT total or its GST total, chosen by `cmbTaxMode`. On any exception the message
    ''' is shown and the function returns Nothing.
    ''' </summary>
    Private Function GetTaxSplitString() As String
        'private function to return the tax split string
        Try
            ' Each `arrTax` row is one distinct rate. Column 0 holds the rate, 1 the taxable sum,
            ' 4 the GST sum and 5 the VAT sum. Columns 2 and 3 are not used.
            Dim arrTax(,) As Object
            Dim ITaxPer As Single = 0
            Dim ITaxableAmt As Single = 1
            Dim ICGSTPer As Single = 4
            Dim ISGSTTaxAmt As Single = 5
            ' The upper bound is `RowCount`, so there is at least one slot per grid row, because
            ' `lCount` grows by at most one per row.
            ReDim arrTax(DGVItem.RowCount, 5)
            ' These flags decide whether the VAT or GST column is printed at all. Each is set when
            ' any row has a positive amount in the matching column.
            Dim blnTax As Boolean, blnVat As Boolean

            blnTax = False
            blnVat = False
            Dim lCount As Long = 0
            Dim cessPercent As Double
            Dim k As Integer
            Dim icount0 As Integer
            Dim Found As Boolean
            Dim strheading As String

            ' Stops one row short of the grid's last row, so that row never contributes.
            For k = 0 To DGVItem.RowCount - 2

                'Following is the main block for collecting tax related information from dgvItem and arrange in array
                Found = False
                ' This value is the grouping key and is also printed under the "Tax%" heading.
                cessPercent = Val(Me.DGVItem(24, k).Value.ToString)
                'searching the array for the existance of tax rate
                For icount0 = 0 To UBound(arrTax) - 1
                    If ((cmbTaxMode).Text = "VAT") Then
                        If Val(Me.DGVItem(25, k).Value.ToString) > 0 Then
                            blnVat = True
                        End If
                    Else
                        ' The GST flag is read from the cell's Tag, but the GST amount accumulated
                        ' below comes from the cell's Value.
                        If Val(Me.DGVItem(26, k).Tag.ToString) > 0 Then
                            blnTax = True
                        End If
                    End If

                    ' Rates are stored as `FormatAmt` text, so `Val` is used to compare them
                    ' numerically. For example, rows (rate 5, taxable 100, GST 9), (5, 200, 18)
                    ' and (12, 50, 6) give two slots: 5 → 300/27 and 12 → 50/6.
                    If arrTax(icount0, ITaxPer) <> "" And Val(arrTax(icount0, ITaxPer)) = cessPercent Then
                        arrTax(icount0, ITaxableAmt) = Val(arrTax(icount0, ITaxableAmt)) + Val(Me.DGVItem(23, k).Value.ToString)

                        If ((cmbTaxMode).Text = "VAT") Then
                            arrTax(icount0, ISGSTTaxAmt) = Val(arrTax(icount0, ISGSTTaxAmt)) + Val(Me.DGVItem(25, k).Value.ToString)
                        Else
                            arrTax(icount0, ICGSTPer) = Val(arrTax(icount0, ICGSTPer)) + Val(Me.DGVItem(26, k).Value.ToString)
                        End If
                        Found = True
                    End If

                Next
                'if new tax percent found in dgvitem then put that tax in varray
                If Not Found Then
                    ' A row whose column 2 is empty opens no new rate slot.
                    If DGVItem(2, k).Value.ToString <> "" Then
                        arrTax(lCount, ITaxPer) = FormatAmt(cessPercent, "")
                        arrTax(lCount, ITaxableAmt) = FormatAmt(Val(arrTax(lCount, ITaxableAmt)) + Val(Me.DGVItem(23, k).Value.ToString), "")

                        If ((cmbTaxMode).Text = "VAT") Then
                            arrTax(lCount, ISGSTTaxAmt) = FormatAmt(Val(arrTax(lCount, ISGSTTaxAmt)) + (Val(Me.DGVItem(25, k).Value.ToString)), "")
                        Else
                            arrTax(lCount, ICGSTPer) = FormatAmt(Val(arrTax(lCount, ICGSTPer)) + (Val(Me.DGVItem(26, k).Value.ToString)), "")
                        End If
                        lCount = lCount + 1
                    End If
                End If

            Next

            'following block is the main block for arranging the format of tax string to be returned
            Dim Align As Integer
            Align = 0
            Dim strSpacing As String = "   ________________________________"
            ' The columns are 8 characters for the rate and 12 for taxable. VAT adds a 12-wide
            ' column and GST a 10-wide one, and the data rows below use the same widths.
            strheading = Aligntext("Tax%", 8, 1, False) & Aligntext("Taxable", 12, 2, False)

            If ((cmbTaxMode).Text = "VAT") Then

                If blnVat = True Then
                    strheading = strheading & Aligntext("VAT", 12, 2, False)
                End If

                Align = strheading.Length
                strheading = strheading & vbCrLf & Mid(strSpacing, 1, Align) & vbCrLf
            Else

                If blnTax Then
                    strheading = strheading & Aligntext("GST", 10, 2, False)
                End If

                Align = strheading.Length
                strheading = strheading & vbCrLf & Mid(strSpacing, 1, Align) & vbCrLf
            End If

            ' With no collected rates, only the heading and its rules are returned.
            If lCount > 0 Then
                For icount0 = 0 To lCount - 1
                    strheading = strheading & Aligntext(arrTax(icount0, ITaxPer), 8, 1, False) & Aligntext(FormatAmt(arrTax(icount0, ITaxableAmt), ""), 12, 2, False)
                    If ((cmbTaxMode).Text = "VAT") Then
                        If blnVat = True Then
                            strheading = strheading & Aligntext(FormatAmt(arrTax(icount0, ISGSTTaxAmt), ""), 12, 2, False)
                        End If
                    Else

                        If blnTax = True Then
                            strheading = strheading & Aligntext(FormatAmt(arrTax(icount0, ICGSTPer), ""), 10, 2, False)
                        End If
                    End If
                    strheading = strheading & vbCrLf
                Next
            End If

            ' Adds a rule above the heading and one after the last data row, which frames the
            ' block.
            strheading = Mid(strSpacing, 1, Align) & vbCrLf & strheading
            strheading = strheading & Mid(strSpacing, 1, Align)

            GetTaxSplitString = strheading
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
    Private Sub btnTestPrint2_Click(sender As Object, e As EventArgs) Handles btnTestPrint2.Click

    End Sub

    ''' <summary>
    ''' Fills the voucher-type combo with the note types configured in `mytrans`, then re-runs the
    ''' voucher search. The setting is concatenated into an `IN (...)` list, so it must hold
    ''' comma-separated IDs.
    ''' </summary>
    Private Sub btnNotesProcessing_CheckedChanged(sender As Object, e As EventArgs)

        If (mytrans.strNoteVchTypeIDS = "") Then
            MsgBox("Please goto vchtype Settings and select concerned delivery note/receipt Note Voucher types ro proceed")
        Else
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype from tblvchtype where vchtypeID in(" & mytrans.strNoteVchTypeIDS & ")", False, False, True, False)
            txtSearchVchNo_TextChanged(sender, e)
        End If

    End Sub

    Private Sub txtItemName_Click(sender As Object, e As System.EventArgs) Handles txtItemName.Click
        ' Opens the item master form positioned on the item ID kept in the text box's Tag.
        LoadForm("ITEMMASTER", True, Val(txtItemName.Tag), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub BTNrEFRESHsUBWINDOW_Click(sender As Object, e As EventArgs) Handles BTNrEFRESHsUBWINDOW.Click
        ' Rebinds the item subwindow, then shows a notification.
        BindSubwindow()
        Dim objNotifier As New notifier
        objNotifier.shownotification("ItemSubwindow", "Please enter username. Admin is default user name admin is default password")
    End Sub

    Private Sub btnPrintbarCode_Click(sender As Object, e As EventArgs) Handles btnPrintbarCode.Click


        ' Nothing happens when the sub-menu grid has no current cell.
        If Me.dgvSubMenu.CurrentCell Is Nothing Then Exit Sub
        Dim ItemStockID As Integer

        ' The barcode form is shown before the `Try` block, so it stays open even when the steps
        ' below fail. Any exception is ignored.
        frmBarCode.Show()
        Try
            ' The item stock ID comes from the first cell of the first selected row, and its batch
            ' code is then looked up in `tblItemStock`.
            ItemStockID = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)

            Dim strBatchCode As String
            frmBarCode.loadwindow(2, 0, CStr(0), "")

            strBatchCode = GetTableValue("tblItemStock", "BatchCode", "where ItemStockID=" & ItemStockID)

            Dim rowindex As Integer = System.Convert.ToInt64(dgvSubMenu.CurrentCell.RowIndex)
            ' Only when the current row is not the grid's last row is the barcode form switched to
            ' barcode search and searched for this batch code.
            If rowindex < dgvSubMenu.Rows.Count - 1 Then
                frmBarCode.rdbSearchBarcode.Checked = True
                frmBarCode.txtSearchBarcode.Text = strBatchCode
                frmBarCode.Focus()
                frmBarCode.txtSearchBarcode_TButtonClick(sender, e)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVItem_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVItem.DataError
        ' Handling this event keeps the grid's default error dialog from showing. Bad input in
        ' Double-typed columns passes with no message, and other columns show a notification.
        If (Me.DGVItem.Columns(e.ColumnIndex).ValueType.ToString <> "System.Double") Then
            Dim objNotifier As New notifier
            objNotifier.shownotification("Transaction", "Enter Correct Data")
        End If

    End Sub

    Private Sub DGVBatch_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBatch.CellContentClick

    End Sub
    ''' <summary>
    ''' Splits a scanned barcode into batch code, quantity and rate using a pattern such as
    ''' `21/22,B=5,Q=5,R=4`. The first part lists two prefixes, and the next three give the lengths
    ''' of the batch, quantity and rate fields. A barcode whose leading characters match neither
    ''' prefix is returned unchanged, and the ByRef outputs are left untouched.
    ''' </summary>
    Function getBatchCodeFromWeighingMachine(ByVal batchcode As String, ByRef retWeight As Double _
                                             , ByRef retrate As Double, ByVal mStrbarCodePattern As String, ByVal MDBlFactor As Double) As String

        On Error GoTo ErrLabel
        Dim arrHdr() As String
        Dim arrTemp() As String
        Dim NBatchPartlength As Long
        Dim NQtyLength As Long
        Dim NRateLen As Long
        Dim strPatternLen As String
        Dim mbatchcode As String
        Dim strQty As String
        Dim strRate As String
        Dim tempArr() As String
        Dim strWeighingMacPrefix As String

        'BarCode is not in proper no format for conversion to batch
        arrHdr = Split(mStrbarCodePattern, ",")
        ' A pattern with fewer than four comma-separated parts returns `"0"` without reading the
        ' barcode.
        If UBound(arrHdr) < 3 Then
            getBatchCodeFromWeighingMachine = 0
            Exit Function
        End If

        If InStr(1, arrHdr(0), "/") > 0 Then
            tempArr = Split(arrHdr(0), "/")
            ' The prefix length is taken from the first prefix only, and the second prefix is
            ' compared against the same number of leading characters.
            strPatternLen = Len(tempArr(0))
        Else
            MsgBox("Old Weighing machine format detected. please change to new with qty Field also", MsgBoxStyle.Critical)
            strPatternLen = Len(arrHdr(0))
        End If

        ' Only the number after `=` is used, so the field names in the pattern carry no meaning
        ' here.
        arrTemp = Split(arrHdr(1), "=")
        NBatchPartlength = Val(arrTemp(1))
        If UBound(arrHdr) > 1 Then
            arrTemp = Split(arrHdr(2), "=")
            NQtyLength = Val(arrTemp(1))
        End If
        If UBound(arrHdr) > 2 Then
            arrTemp = Split(arrHdr(3), "=")
            NRateLen = Val(arrTemp(1))
        End If

        If UCase(tempArr(0)) = UCase(myleft(batchcode, strPatternLen)) _
        Or UCase(tempArr(1)) = UCase(myleft(batchcode, strPatternLen)) Then
        Else
            getBatchCodeFromWeighingMachine = batchcode
            Exit Function
        End If

        strWeighingMacPrefix = UCase(myleft(batchcode, strPatternLen))
        ' Worked example: with pattern `21/22,B=5,Q=5,R=4` and barcode `2112345012500099`, the
        ' batch is `12345`, the quantity text is `01250` and the rate is 99.
        mbatchcode = Mid(batchcode, strPatternLen + 1, NBatchPartlength)
        Dim xnIsConstant As Boolean = False
        ' The second prefix marks a quantity taken as it stands (1250 in the example). With the
        ' first prefix, the quantity is divided by the factor, giving 1250/1000 = 1.25.
        If strWeighingMacPrefix = tempArr(1) Then
            xnIsConstant = True
        End If
        ' A factor of zero falls back to 1000, which also prevents a division by zero below.
        If MDBlFactor = 0 Then
            MDBlFactor = 1000
        End If
        strQty = Mid(batchcode, strPatternLen + NBatchPartlength + 1, NQtyLength)
        If xnIsConstant Then
            strQty = Val(strQty)
        Else
            strQty = Val(strQty) / MDBlFactor
        End If
        strRate = Mid(batchcode, strPatternLen + NBatchPartlength + NQtyLength + 1, NRateLen)
        getBatchCodeFromWeighingMachine = mbatchcode
        retWeight = Val(strQty)
        retrate = Val(strRate)
        Exit Function
' Runtime errors show their description, and the function then returns Nothing.
ErrLabel:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Function
        Resume
    End Function

    Private Sub DGVBatch_MouseDown(sender As Object, e As MouseEventArgs) Handles DGVBatch.MouseDown
        ' A left click inside the batch grid hides the batch display panel.
        If e.Button = MouseButtons.Left Then
            batchDisplay.Visible = False
        End If
    End Sub

    Private Sub btnAccounts_Click(sender As Object, e As EventArgs) Handles btnAccounts.Click
        AccountsPosting()
    End Sub

    ''' <summary>
    ''' Runs only for parent voucher type 20. The current invoice's item rows are summed per
    ''' tax-rate combination from the configured detail and master tables. The grid is then filled
    ''' with account rows, and one voucher row is inserted per non-zero amount. Exceptions are
    ''' swallowed, so a failure leaves whatever was already deleted or inserted.
    ''' </summary>
    Private Sub AccountsPosting()
        If mytrans.MParentVchTypeID <> 20 Then
            Exit Sub
        End If
        Dim m_ReadRs As sqlControl
        Dim DrLID As Long
        Try
            m_ReadRs = New sqlControl
            m_ReadRs.Open("SELECT        TOP (100) PERCENT tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount, " _
                               & "SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount, SUM(tblSalesItem.INetAmount) AS INetAmount, " _
                               & "tblSalesItem.GSTTaxPer, SUM(tblSalesItem.GSTTaxAmt) AS GSTTaxAmt, " _
                               & "tblSalesItem.IcessPercent, SUM(tblSalesItem.IcessAmt) AS IcessAmt, tblSalesItem.IQtyCompCessPer, " _
                               & "SUM(tblSalesItem.IQtyCompCessAmt) AS IQtyCompCessAmt FROM  " & StrDetailTableName & " as  tblSalesItem INNER JOIN  " & _
                                StrMastertableName & " as tblSales ON tblSalesItem.InvID = TBLSALES.InvId " _
                               & " WHERE(tblSalesItem.InvID = " & Val(txtVchNo.Tag) & ") " _
                               & "GROUP BY tblSalesItem.TaxPer, tblSalesItem.GSTTaxPer, " _
                               & "tblSalesItem.IcessPercent, tblSalesItem.IQtyCompCessPer ORDER BY GSTTaxAmt ")
            ' The accounts grid is rebuilt from scratch on every posting.
            dgvAccounts.Rows.Clear()

            Dim arrAccounts() As String
            Dim CrLID As Integer
            Dim CrAmt As Double
            Dim DrAmt As Double
            Dim mVchID As Long

            Select Case mytrans.MParentVchTypeID
                Case 20
                    DrLID = -1
                Case Else
            End Select

            ' The round-off row carries a zero amount, so the posting loop skips it.
            arrAccounts = {"RoundOff", 0, Math.Abs(Val(0)), 20, CStr("RoundOff"), DrLID, "DrLID"}
            dgvAccounts.Rows.Add(arrAccounts)
            Select Case mytrans.MParentVchTypeID
                Case 20
                    arrAccounts = {"OtherExpense", 0, m_ReadRs("OtherExpense"), 23, CStr("OtherExpense"), DrLID, "DRLID"}
                    dgvAccounts.Rows.Add(arrAccounts)
                    arrAccounts = {"CashDiscount", 0, (m_ReadRs("CashDiscount") * -1), DrLID, "dRLID", cGroupItemID, "cashDiscount Paid"}
                    dgvAccounts.Rows.Add(arrAccounts)

                Case Else

            End Select

            CrLID = 0
            CrAmt = 0
            DrAmt = 0
            ' One voucher ID is fetched before the loop, and every inserted row shares it.
            mVchID = GetMaxID("tblVoucherMaster", "VChID", "", "")
            ' Existing voucher rows for this invoice and voucher type are deleted first, so
            ' posting again replaces the entries rather than duplicating them.
            m_ReadRs.Execute(" delete from tblVoucherMaster where refID=" & Val(txtVchNo.Tag) & " and vchtypeID =" & mytrans.MVchTypeID)

            For mItemGridRow As Integer = 0 To dgvAccounts.RowCount - 1

                ' Zero-amount rows produce no voucher entry.
                If Val(dgvAccounts("Amount", mItemGridRow).Value) = 0 Then Continue For

                Select Case mytrans.MParentVchTypeID
                    Case 20
                        CrLID = Val(dgvAccounts("CrLID", mItemGridRow).Value)
                        DrLID = Val(dgvAccounts("DrLID", mItemGridRow).Value)

                        ' The sign of Amount picks the side. For example, 150 gives a debit of
                        ' 150, and -150 gives a credit of 150.
                        If Val(Val(dgvAccounts("Amount", mItemGridRow).Value)) > 0 Then
                            DrAmt = Val(dgvAccounts("Amount", mItemGridRow).Value)
                            CrAmt = 0
                        Else
                            CrAmt = Math.Abs(Val(dgvAccounts("Amount", mItemGridRow).Value))
                            DrAmt = 0
                        End If
                End Select
                If CrAmt <> 0 Or DrAmt <> 0 Then
                    ' The date is written as `dd/MMM/yyyy` and the time as `HH:mm:ss`. Single
                    ' quotes in the voucher number and narration are doubled so the SQL literal
                    ' stays intact. Staff and cost centre IDs come from the selected combo items,
                    ' so both combos need a selection.
                    m_ReadRs.Execute(" INSERT INTO [dbo].[tblVoucherMaster] ([VchID],[VchDate], [vchTime]" _
                          & ",[DrLID] ,[CrLID] ,[RefID],VCHNO,[userNarration] ,[AmountD] ,[AmountC]" _
                          & " ,[AgentID] ,[SalesManID] ,[Optional],[Reconciled]" _
                          & ",[ReconcileDate] ,[CurrencyID] ,[Conversion] ,[VchTypeID] ,[CCID]) VALUES" _
                          & "(" & mVchID & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "'," _
                          & "'" & Format(dtpVchTime.Value, "HH:mm:ss") & "'" _
                          & "," & DrLID.ToString() & "," & CrLID.ToString() & "," & Val(txtVchNo.Tag) & "," _
                          & "'" & (txtvchnoPrefix.Text & txtVchNo.Text).Replace("'", "''") & "'" & ",'" & txtNarration.Text.Replace("'", "''") & "'," _
                          & CrAmt & "," & DrAmt & "" _
                          & "," & 0 & "," & cmbStaff.ItemData(cmbStaff.SelectedIndex) & "," _
                          & "0,0" & "," & "''" & "," & "0" & ",0," & mytrans.MVchTypeID & "," & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & ")")
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the note toggle, but uses the configured order voucher types.
    ''' </summary>
    Private Sub btnOrder_CheckedChanged(sender As Object, e As EventArgs)

        If (mytrans.strOrderVchTypeIDS = "") Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed")
        Else
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype from tblvchtype where vchtypeID in(" & mytrans.strOrderVchTypeIDS & ")", False, False, True, False)
            txtSearchVchNo_TextChanged(sender, e)
        End If


    End Sub

    Private Sub cmbVchtype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVchtype.SelectedIndexChanged
        ' Changing the voucher type re-runs the search for the new type.
        txtSearchVchNo_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Same flow as the note toggle, but uses the configured quotation voucher types.
    ''' </summary>
    Private Sub btnQuotation_CheckedChanged(sender As Object, e As EventArgs)
        If (mytrans.strQuotationVchTypeIDS = "") Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed")
        Else
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype from tblvchtype where vchtypeID in(" & mytrans.strQuotationVchTypeIDS & ")", False, False, True, False)
            txtSearchVchNo_TextChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only checks that note types are configured. The combo is then filled from a fixed list of
    ''' parent IDs, and unlike the other toggles no search is re-run.
    ''' </summary>
    Private Sub btntransform_CheckedChanged(sender As Object, e As EventArgs) Handles btntransform.CheckedChanged
        lblSearchVchtype.Text = "Source Voucher Type"
        If (mytrans.strNoteVchTypeIDS = "") Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed")
        Else
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,ParentID from tblvchtype where ParentID in (1,2,3,4,5,6,7,16 ) ", False, False, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Returns the template through `strOrginalMessage` with each known placeholder replaced. The
    ''' voucher number, date, balance, voucher name and narration are filled in, and every other
    ''' listed placeholder becomes empty text. If an exception occurs, the output keeps whatever
    ''' replacements were already made.
    ''' </summary>
    Public Sub createOrginalMessagingBody(ByVal StrMessageBody As String,
                              ByRef strOrginalMessage As String)

        Try
            strOrginalMessage = StrMessageBody
            If InStr(strOrginalMessage, "<INVOICEDOWNLOADLINK>") > 0 Then
            End If
            strOrginalMessage = strOrginalMessage.Replace("<INVNO>", txtvchnoPrefix.Text + txtVchNo.Text)
            ' The date is converted to text with the current culture's default format.
            strOrginalMessage = strOrginalMessage.Replace("<INVDATE>", dtpVchDate.Value)
            strOrginalMessage = strOrginalMessage.Replace("<AMOUNT>", lblBalance.Text)
            strOrginalMessage = strOrginalMessage.Replace("<MOBNO>", "")
            strOrginalMessage = strOrginalMessage.Replace("<VOUCHERNAME>", mytrans.MVchType)
            strOrginalMessage = strOrginalMessage.Replace("<PARTY>", "")
            strOrginalMessage = strOrginalMessage.Replace("<PARTYNAME>", "")
            strOrginalMessage = strOrginalMessage.Replace("<PREVBALAMOUNT>", "")
            strOrginalMessage = strOrginalMessage.Replace("<CURBALAMT>", "")
            strOrginalMessage = strOrginalMessage.Replace("<NARRATION>", txtNarration.Text)
            strOrginalMessage = strOrginalMessage.Replace("<CHEQNO>", "")
            strOrginalMessage = strOrginalMessage.Replace("<CHEQDATE>", "")
            strOrginalMessage = strOrginalMessage.Replace("<INVOICEDOWNLOADLINK>", "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
End Class
