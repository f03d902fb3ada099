' Builds the text tax summary for the receipt grid and handles form events: opening item and
' ledger windows, grid data errors, closing and resizing. GetTaxSplitString reads the DGVItem
' rows, groups them by the value in column 6, and returns a text table that is ruled above and
' below. getBatchCodeFromWeighingMachine splits a scanned barcode into item code, weight and
' amount, following a comma-separated pattern. Closing is checked in a fixed order: first the
' column 1 tags on the rows, then the balance label.
Imports System.Math
Imports InventoryBiz.mdlMain
Imports InventoryBiz.mdlVouchertype
Imports Gma.QrCodeNet.Encoding

Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    'Column Names of dgvitem
    Const cCGST As Integer = 10

    ''' <summary>
    ''' Returns the table as one string, or Nothing after showing a message box if any step throws.
    ''' The caller gets no partial result.
    ''' </summary>
    Private Function GetTaxSplitString() As String
        Try
            Dim colItem As Single = 0 'hsn Code
            Dim colCount As Single = 1
            Dim colSGSTAmount As Single = 2
            Dim colCGSTAmount As Single = 3
            Dim colIGSTAmount As Single = 4
            Dim colVATAmount As Single = 5
            Dim strVAT As String
            ' Each slot of arr is one rate group, and it holds rate, taxable total, SGST, CGST,
            ' IGST and VAT. totRow counts the slots that are filled, so the loop over rows stops
            ' at RowCount - 2 and skips the grid's last row.
            Dim arr(DGVItem.RowCount, 5)
            Dim flag As Boolean = False
            Dim sgstFlag As Boolean = False
            Dim igstFlag As Boolean = False
            Dim VatFlag As Boolean = False
            Dim rowFlag As Boolean
            Const colCGSTIndex As Int32 = 10
            Dim CGSTAmount, SGSTAmount, IGSTAmount, VatAmount As Double
            Dim row As Integer
            Dim col As Integer
            Dim totRow As Long = 0
            Dim taxData As String
            Dim stringlen As Integer
            'Getting Values From Datagridview
            For row = 0 To DGVItem.RowCount - 2
                rowFlag = False
                ' The column 6 value is the grouping key. It is printed under the "Tax%" heading.
                IGSTAmount = Val(DGVItem.Item(6, row).Value.ToString())
                For col = 0 To UBound(arr) - 1
                    If cmbTaxMode.Text = "VAT" Then
                        If Val(DGVItem.Item(7, row).Value.ToString()) > 0.0 Then VatFlag = True
                    Else
                        ' These flags switch on a tax column in the output if any row has a
                        ' positive Tag in column 9, 10 or 8. They read the Tag, not the Value.
                        If Val(DGVItem.Item(9, row).Tag.ToString()) > 0.0 Then flag = True
                        If Val(DGVItem.Item(colCGSTIndex, row).Tag.ToString()) > 0.0 Then sgstFlag = True
                        If Val(DGVItem.Item(8, row).Tag.ToString()) > 0.0 Then igstFlag = True
                    End If
                    ' Empty slots hold Nothing, which VB compares equal to "", so only filled
                    ' slots are tested. Keys are compared with Val, so "18.00" matches 18.
                    If arr(col, colItem) <> "" And Val(arr(col, colItem)) = IGSTAmount Then
                        arr(col, colCount) = Val(arr(col, colCount)) + Val(DGVItem.Item(5, row).Value.ToString())
                        If cmbTaxMode.Text = "VAT" Then
                            arr(col, colVATAmount) = Val(arr(col, colVATAmount)) + Val(DGVItem.Item(7, row).Value.ToString())
                        Else
                            arr(col, colSGSTAmount) = Val(arr(col, colSGSTAmount)) + Val(DGVItem.Item(9, row).Value.ToString())
                            arr(col, colCGSTAmount) = Val(arr(col, colCGSTAmount)) + Val(DGVItem.Item(colCGSTIndex, row).Value.ToString())
                            arr(col, colIGSTAmount) = Val(arr(col, colIGSTAmount)) + Val(DGVItem.Item(8, row).Value.ToString())
                        End If
                        rowFlag = True
                    End If
                Next
                ' A new slot is opened only when no existing slot matched, so each rate appears
                ' once. A row with a blank column 2 is left out of the summary. For example, rows
                ' with rate 18 and taxable 100 and 50, plus a rate 5 row of 200, give two lines:
                ' 18 with 150, and 5 with 200.
                If Not rowFlag Then
                    If DGVItem.Item(2, row).Value.ToString() <> "" Then
                        arr(totRow, colItem) = FormatAmt(IGSTAmount)
                        arr(totRow, colCount) = FormatAmt(Val(arr(totRow, colCount)) + Val(DGVItem.Item(5, row).Value.ToString()))
                        If cmbTaxMode.Text = "VAT" Then
                            arr(totRow, colVATAmount) = FormatAmt(Val(arr(totRow, colVATAmount)) + Val(DGVItem.Item(7, row).Value.ToString()))
                        Else
                            arr(totRow, colSGSTAmount) = FormatAmt(Val(arr(totRow, colSGSTAmount)) + Val(DGVItem.Item(9, row).Value.ToString()))
                            arr(totRow, colCGSTAmount) = FormatAmt(Val(arr(totRow, colCGSTAmount)) + Val(DGVItem.Item(colCGSTIndex, row).Value.ToString()))
                            arr(totRow, colIGSTAmount) = FormatAmt(Val(arr(totRow, colIGSTAmount)) + Val(DGVItem.Item(8, row).Value.ToString()))
                        End If
                        totRow += 1
                    End If
                End If
            Next
            'Formating Data for print
            stringlen = 0
            Dim str2 As String
            str2 = "   ________________________________"

            ' The heading row only gains the tax columns whose flags were set, and each data row
            ' adds the same columns in the same order.
            taxData = Aligntext("Tax%", 8, 1) & Aligntext("Taxable", 10, 2)

            If cmbTaxMode.Text = "VAT" Then
                If VatFlag Then taxData = taxData & Aligntext("VAT", 8, 2)
                stringlen = taxData.Length
                ' The rule under the heading is cut from str2 to the heading's length, so it can
                ' be no longer than str2.
                taxData = taxData & vbNewLine & Mid(str2, 1, stringlen) & vbNewLine
            Else
                If sgstFlag Then taxData = taxData & Aligntext("CGST", 6, 2)
                If flag Then taxData = taxData & Aligntext("SGST", 7, 2)
                If igstFlag Then taxData = taxData & Aligntext("IGST", 8, 2)
                stringlen = taxData.Length
                taxData = taxData & vbNewLine & Mid(str2, 1, stringlen) & vbNewLine
            End If


            If totRow > 0 Then
                For row = 0 To totRow - 1
                    taxData = taxData & Aligntext(arr(row, colItem), 8, 1) & Aligntext(FormatAmt(arr(row, colCount)), 10, 2)
                    If cmbTaxMode.Text = "VAT" Then
                        If VatFlag Then taxData = taxData & Aligntext(FormatAmt(arr(row, colVATAmount)), 10, 2)
                    Else
                        If sgstFlag Then
                            taxData = taxData & Aligntext(FormatAmt(arr(row, colCGSTAmount)), 7, 2)
                        End If
                        If flag Then
                            taxData = taxData & Aligntext(FormatAmt(arr(row, colSGSTAmount)), 7, 2)
                        End If
                        If igstFlag Then
                            taxData = taxData & Aligntext(FormatAmt(arr(row, colIGSTAmount)), 10, 2)
                        End If
                    End If
                    taxData = taxData & vbNewLine
                Next
            End If

            ' The finished layout is rule, heading, rule, one line per rate, then a closing rule
            ' without a trailing newline.
            taxData = Mid(str2, 1, stringlen) & vbNewLine & taxData & Mid(str2, 1, stringlen)

            Return taxData

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Function

    Private Sub txtLedgerName_Click(sender As Object, e As System.EventArgs) Handles txtLedgerName.Click
        ' Val turns a missing or non-numeric Tag into 0 before it is passed to LoadForm.
        LoadForm("ITEMMASTER", True, Val(txtLedgerName.Tag))
    End Sub

    Private Sub BTNrEFRESHsUBWINDOW_Click(sender As Object, e As System.EventArgs) Handles BTNrEFRESHsUBWINDOW.Click
        ' The subwindow is rebound before the notification is shown.
        BindSubwindow()
        Dim objNotifier As New notifier
        objNotifier.shownotification("ItemSubwindow", "Please enter username. Admin is default user name admin is default password")
    End Sub
    Private Sub DGVItem_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVItem.DataError
        ' Only columns whose value type is not Double get the "Enter Correct Data" notice. Errors
        ' in Double columns return without any message.
        Dim dataType As String = DGVItem.Columns(e.ColumnIndex).ValueType.ToString()
        If dataType <> "System.Double" Then
            Dim objNotifier As New notifier
            objNotifier.shownotification("Transaction", "Enter Correct Data")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The pattern looks like "HEAD1/HEAD2,name=len,name=len,name=len". With fewer than four parts
    ''' the function returns "0". If the barcode's prefix matches neither heading, it returns the
    ''' barcode unchanged and leaves retWeight and retAmount as they were.
    ''' </summary>
    Function getBatchCodeFromWeighingMachine(batchcode As String, ByRef retWeight As Double, ByRef retAmount As Double, mStrbarCodePattern As String, MDBlFactor As Double) As String
        Dim m_Objbatchcode, mStrWeight, mStramout As String
        Dim mDblBarLength, mDblWeightLength, mDblamountLength As Long
        On Error GoTo ERR1
        Dim arrbarCode() As String
        Dim arrtempbarcode() As String
        arrbarCode = Split(mStrbarCodePattern, ",")
        If UBound(arrbarCode) < 3 Then
            m_Objbatchcode = 0
            Return m_Objbatchcode
        End If
        Dim arrHeading() As String
        Dim stariNDEX As String
        ' The prefix length is taken from the first heading, so both headings are expected to be
        ' the same length.
        If InStr(1, arrbarCode(0), "/", 1) > 0 Then
            arrHeading = Split(arrbarCode(0), "/")
            stariNDEX = Len(arrHeading(0))
        Else
            MsgBox("Old Weighing machine format detected. please change to new with qty Field also", vbCritical)
            stariNDEX = Len(arrbarCode(0))
        End If
        ' The number after "=" in parts 1, 2 and 3 gives the widths of the code, weight and amount
        ' fields, which are read one after another after the prefix.
        arrtempbarcode = Split(arrbarCode(1), "=")
        mDblBarLength = Val(arrtempbarcode(1))
        If UBound(arrbarCode) > 1 Then
            arrtempbarcode = Split(arrbarCode(2), "=")
            mDblWeightLength = Val(arrtempbarcode(1))
        End If
        If UBound(arrbarCode) > 2 Then
            arrtempbarcode = Split(arrbarCode(3), "=")
            mDblamountLength = Val(arrtempbarcode(1))
        End If

        ' The prefix is compared with both headings, ignoring case.
        If (UCase(arrHeading(0)) = UCase(myleft(batchcode, stariNDEX))) Or (UCase(arrHeading(1)) = UCase(myleft(batchcode, stariNDEX))) Then
        Else
            m_Objbatchcode = batchcode
            Return m_Objbatchcode
        End If


        Dim strnewbarcode As String
        strnewbarcode = UCase(myleft(batchcode, stariNDEX))
        ' Worked example: pattern "21/22,code=5,weight=5,amount=5" with barcode
        ' "21123450125000300" gives code "12345", weight 1250/1000 = 1.25 and amount 300.
        m_Objbatchcode = Mid(batchcode, stariNDEX + 1, mDblBarLength)
        Dim isbatchcodefromWB As Boolean
        isbatchcodefromWB = False
        ' The upper-cased prefix is compared with the second heading exactly as it is written in
        ' the pattern. On a match the weight is kept as read, so the same barcode with prefix "22"
        ' gives weight 1250.
        If strnewbarcode = arrHeading(1) Then
            isbatchcodefromWB = True
        End If
        ' A factor of 0 defaults to 1000 so that the weight division never divides by zero.
        If MDBlFactor = 0 Then
            MDBlFactor = 1000
        End If
        mStrWeight = Mid(batchcode, stariNDEX + mDblBarLength + 1, mDblWeightLength)

        If isbatchcodefromWB Then
            mStrWeight = Val(mStrWeight)
        Else
            mStrWeight = Val(mStrWeight) / MDBlFactor
        End If
        mStramout = Mid(batchcode, stariNDEX + mDblBarLength + mDblWeightLength + 1, mDblamountLength)
        getBatchCodeFromWeighingMachine = m_Objbatchcode
        retWeight = Val(mStrWeight)
        retAmount = Val(mStramout)
        Exit Function
ERR1:
        MsgBox(Err.Description, vbExclamation)
        Exit Function
Err2:
        Resume
    End Function
    Private Sub frmReceiptGST_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'If dont need to close the window for bills until the code change
            If mytrans.blnDontCloseSalesWithItems Then

                ' When the setting is on, the form stays open while any row has a positive column
                ' 1 Tag.
                For i = 0 To DGVItem.RowCount - 1
                    If Val(DGVItem.Item(1, i).Tag) > 0 Then
                        MsgBox("You are not able to close the window. Permission denied to close the window", MsgBoxStyle.Critical)
                        e.Cancel = True
                        Exit Sub
                    End If
                Next
            End If
            ' The Yes/No prompt appears only when the balance label is positive, and otherwise the
            ' form closes without asking. Choosing Yes disposes the form inside the closing
            ' handler.
            If Val(lblBalance.Text) > 0 Then
                Select Case MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    Case MsgBoxResult.Yes
                        Me.Dispose()
                    Case MsgBoxResult.No
                        e.Cancel = True
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub frmReceiptGST_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' The search panel is placed below the table's second row and fills the rest of the
            ' form with fixed margins. Any error while sizing is ignored.
            panelsearch.Top = Val(tlpmaintable.RowStyles(1).Height) + 150
            panelsearch.Width = Me.Width - 30
            panelsearch.Height = Me.Height - Val(tlpmaintable.RowStyles(1).Height) - 180
            panelsearch.Left = 10
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnCloseprintSettings_Click(sender As Object, e As System.EventArgs) Handles btnCloseprintSettings.Click
        panelPrintSettings.Visible = False
    End Sub
    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        ' The amount is recalculated on every text change, and any error is ignored so that typing
        ' is never interrupted.
        On Error Resume Next
        calcItemAmount()
    End Sub
    Private Sub btnItemEdit_Click(sender As Object, e As EventArgs) Handles btnItemEdit.Click
        Try
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub
            If dgvSubMenu.CurrentRow.Cells(1).Value.ToString Is Nothing Then Exit Sub
            Dim ledgerno As Long
            ' The ledger number comes from column 0 of the first selected row. If no row is
            ' selected, the exception is swallowed and nothing opens.
            ledgerno = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString())
            LoadForm("LEDGER", True, ledgerno)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnAccounts_Click(sender As Object, e As EventArgs) Handles btnAccounts.Click
        AccountsPosting()
    End Sub
End Class
