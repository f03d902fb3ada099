' Backs the inward transaction form's item grid, its profit panel and its batch-code generation.
' ShowItemProfit puts a profit panel over the search panel and fills it by mode: a single item's
' cost, sale and margin, the last ten rates for the stock item, or the bill's profit. The grid
' handlers load a row back into the entry fields, remove a row or open related windows, and the
' discount boxes recalculate the line through calcItemAmount. GetBatchCode takes the next free
' batch number, builds codes with GenerateBatchCode and checks each against tblItemStock until one
' is unused, while getbatchunique turns a batch code into a key whose shape depends on the batch
' mode.
Imports DCSCustomControls

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indexes into DGVItem for the tax percentage, the net amount and the item ID, so the
    ''' cell reads below don't use bare numbers.
    ''' </summary>
    Private Const ctaxPer As Integer = 30
    Private Const cNetAmount As Integer = 35
    Private Const cItemID As Integer = 38

    Private Function ShowItemProfit(ItemStockID As Long, SalesRate As Double, IntFromItemPartyBill012 As Integer)
        Try
            ' Gives the profit panel the same bounds as the search panel so it covers it exactly.
            ' An exception here is ignored and the calculation block below still runs.
            panelProfit.BringToFront()
            panelProfit.Left = panelsearch.Left
            panelProfit.Width = panelsearch.Width
            panelProfit.Top = panelsearch.Top
            panelProfit.Height = panelsearch.Height
            panelProfit.BackColor = My.MySettings.Default.MyContrastColor
            tlpItemProfit.BackColor = My.MySettings.Default.MyContrastColor
            tlpItemGRid.BackColor = My.MySettings.Default.MyContrastColor
            panelProfit.Visible = True
        Catch ex As Exception
        End Try

        Try

            ' Mode 0 works out cost, sale and margin for one item, mode 1 lists earlier rates, and
            ' mode 2 leaves the work to calculateBillProfit.
            If IntFromItemPartyBill012 = 0 Then
                Dim cn As New sqlControl
                cn.Open("SELECT  dbo.tblTaxClass.VAT, dbo.tblTaxClass.IGSTTaxPer,dbo.tblTaxClass.RateInclusive, dbo.tblTaxClass.RateInclusivePurchase, dbo.tblItemStock.Srate1, dbo.tblItemStock.MRP, dbo.tblItemStock.Prate, dbo.tblItemStock.ItemStockID, dbo.tblItemStock.ItemID FROM            dbo.tblItemMaster INNER JOIN dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID INNER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN dbo.tblTaxClass ON dbo.tblHSNCode.TaxClassID = dbo.tblTaxClass.TaxClassID where ItemStockID=" & ItemStockID)
                Dim rateexpur As Double = 0
                Dim rateprate As Double = 0
                Dim rateincsalesrate As Double = 0
                Dim rateincPurchaserate As Double = 0
                Dim Inclusive As Double = 0
                Dim InclusivePurchase As Double = 0
                Dim TaxPer As Double = 0
                If Not cn.eof Then

                    Select Case mytrans.MParentVchTypeID

                        ' For parent voucher types 2, 4, 6 and 90 the sale side comes from
                        ' txtSrate1 and the cost from the SalesRate argument. Types 1, 3 and 5
                        ' take the sale side from txtrate and the cost from the stock row's Prate.
                        ' Any other type leaves both at zero.
                        Case 2, 4, 6, 90
                            rateexpur = Val(txtSrate1.Text)
                            rateprate = Val(SalesRate)

                        Case 1, 3, 5
                            rateexpur = Val(txtrate.Text)
                            rateprate = Val(cn.Item("Prate"))
                    End Select
                    Inclusive = Val(cn.Item("RateInclusive"))
                    InclusivePurchase = Val(cn.Item("RateInclusivePurchase"))
                    Dim ItemID As Double = Val(cn.Item("ItemID"))
                    ' Mode 1 uses the VAT percentage, mode 2 uses IGST, and mode 0 means no tax.
                    If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                        TaxPer = Val(cn.Item("Vat"))
                    ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                        TaxPer = Val(cn.Item("IGSTTaxPer"))
                    ElseIf DCSApp.IntTaxmodeNONEVATGST = 0 Then
                        TaxPer = 0
                    End If

                    ' When a rate already includes tax it is kept as the with-tax figure and
                    ' brought down through GetRateExclusive. Otherwise tax is added on top, so a
                    ' rate of 100 at 18% gives 118.
                    If Inclusive = 1 Then
                        rateincsalesrate = rateexpur
                        rateexpur = GetRateExclusive(Val(rateexpur), TaxPer, 0, 0, 0, 0)
                    Else
                        rateincsalesrate = rateexpur + (rateexpur * TaxPer / 100)
                    End If
                    If InclusivePurchase = 1 Then
                        rateincPurchaserate = rateprate
                        rateprate = GetRateExclusive(Val(rateprate), TaxPer, 0, 0, 0, 0)
                    Else
                        rateincPurchaserate = rateprate + (rateprate * TaxPer / 100)
                    End If

                End If


                ' Each value is the rate times txtQty, and the percentage is taken against cost.
                ' For example, cost 80 and sale 100 at quantity 2 give 160 and 200, a profit of 40
                ' and 25%. The with-tax lines below repeat this using the inclusive rates.
                txtItemCostValue.Text = Format(Val(rateprate * Val(txtQty.Text)), DCSApp.GBizAmt)
                txtItemSaleValue.Text = Format(rateexpur * Val(txtQty.Text), DCSApp.GBizAmt)
                txtprofitAmount.Text = Format(Val(txtItemSaleValue.Text) - Val(txtItemCostValue.Text), DCSApp.GBizAmt)
                txtprofitPercentage.Text = Format(Val(txtprofitAmount.Text) / Val(txtItemCostValue.Text) * 100, DCSApp.GBizAmt)
                txtItemCostValueWithTax.Text = Format(Val(rateincPurchaserate * Val(txtQty.Text)), DCSApp.GBizAmt)
                txtItemSaleValueWithTax.Text = Format(rateincsalesrate * Val(txtQty.Text), DCSApp.GBizAmt)
                txtprofitAmountWithTax.Text = Format(Val(txtItemSaleValueWithTax.Text) - Val(txtItemCostValueWithTax.Text), DCSApp.GBizAmt)
                txtprofitPercentageWithtax.Text = Format(Val(txtprofitAmountWithTax.Text) / Val(txtItemCostValueWithTax.Text) * 100, DCSApp.GBizAmt)
            ElseIf IntFromItemPartyBill012 = 1 Then
                ' This default joins every purchase line and has no item filter. It is kept only
                ' when the voucher type matches neither case below.
                Dim stritemprofitqry = "SELECT        dbo.tblPurchase.InvDate, dbo.tblPurchase.Party, dbo.tblPurchaseItem.Qty, dbo.tblPurchaseItem.Free, dbo.tblPurchaseItem.Prate, dbo.tblPurchaseItem.CRate, dbo.tblPurchaseItem.BatchUnique, dbo.tblPurchaseItem.Discount, dbo.tblPurchaseItem.ItemDiscount, dbo.tblPurchaseItem.Rate, dbo.tblPurchaseItem.MRP FROM       dbo.tblPurchase INNER JOIN                             dbo.tblPurchaseItem ON dbo.tblPurchase.InvId = dbo.tblPurchaseItem.InvID"


                Select Case mytrans.MParentVchTypeID

                    Case 2, 4, 90
                        ' Types 2, 4 and 90 read the PurchaseRates source, and types 1, 3 and 18
                        ' read SaleRates. Both return the ten newest rows for this stock item,
                        ' sorted by invoice date descending and then by CRate.
                        stritemprofitqry = "SELECT TOP (10) [InvDate]      ,[Party]      ,[Qty]      ,[Free] ,[Prate] ,[CRate],[BatchUnique],[Discount]      ,[ItemDiscount]      ,[Rate]      ,[MRP] FROM [PurchaseRates] where ItemstockID= " & ItemStockID & " Order by InvDate desc,CRate "
                    Case 1, 3, 18
                        stritemprofitqry = "SELECT TOP (10) [InvDate]      ,[Party]      ,[Qty]      ,[Free] ,[Prate] ,[CRate],[BatchUnique],[Discount]      ,[ItemDiscount]      ,[Rate]      ,[MRP] FROM [SaleRates] where ItemstockID= " & ItemStockID & " Order by InvDate desc,CRate "

                End Select
                loadcontrol(dgvPreviousRates, stritemprofitqry, False, False, True, False)

            ElseIf IntFromItemPartyBill012 = 2 Then

                calculateBillProfit()
            End If
        Catch ex As Exception
        End Try


    End Function
    Private Sub txtRateDiscPer_HideSelectionChanged(sender As Object, e As EventArgs) Handles txtRateDiscPer.HideSelectionChanged

    End Sub


    Private Sub txtRateDiscPer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRateDiscPer.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter commits the line only when the enter-key mode is 5. SuppressNavigation is
                ' set before btnFill_Click, and focus then goes back to the search box.
                If mytrans.intEnterKeyBehavourMode = 5 Then
                    txtRateDiscPer.SuppressNavigation = True
                    btnFill_Click(sender, e)
                    txtSearch.Focus()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtRateDiscPer_TextChanged(sender As Object, e As EventArgs) Handles txtRateDiscPer.TextChanged
        On Error Resume Next
        ' Recalculates only while the user is typing in this box, so text set from code, such as
        ' the Edit load in DGVItem_CellClick, does not trigger calcItemAmount.
        If Me.ActiveControl.Name <> txtRateDiscPer.Name Then Exit Sub
        Dim NetAmount As Double = 0

        NetAmount = calcItemAmount()
    End Sub
    Private Sub txtItemDiscPer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtItemDiscPer.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Same pattern as the rate discount box, but this field commits the line on Enter
                ' only when the mode is 7.
                If mytrans.intEnterKeyBehavourMode = 7 Then
                    txtItemDiscPer.SuppressNavigation = True
                    btnFill_Click(sender, e)
                    txtSearch.Focus()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtItemDiscPer_TextChanged(sender As Object, e As EventArgs) Handles txtItemDiscPer.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtItemDiscPer.Name Then Exit Sub
        Dim NetAmount As Double = calcItemAmount()
    End Sub
    Private Sub DGVItem_CellContentDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellContentDoubleClick
        Try
            ' The item ID comes from column cItemID (38), which is the argument every action below
            ' uses.
            Dim MItemID As Integer = Val(DGVItem.Item(cItemID, e.RowIndex).Value)
            Dim MItemStockID As Integer = Val(DGVItem.Item(1, e.RowIndex).Tag)
            Select Case e.ColumnIndex
                Case 1
                    LoadForm("ItemMaster", True, MItemID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
                Case 2
                    Dim frm As New frmItemAnalysis
                    frm.Show()
                    frm.Focus()
                    ' The analysis window's from-date is set to the first day of the month of its
                    ' own to-date.
                    frm.dtpFromDate.Value = CDate("01-" & Month(frm.dtpToDate.Value) & "-" & Year(frm.dtpToDate.Value))
                    frm.fillItemGrid(MItemID)
                    frm.Loadwindow(MItemID, "", 0, "", "", "", "", 0, "")
                    frm.cboVchtype.Focus()

                Case 3
                    ' Column 3 opens the batch list for the item as a modal dialog. Column 4 does
                    ' nothing.
                    frmItemBatch.Loadwindow(True, 0, MItemID)
                    frmItemBatch.ShowDialog()
                    frmItemBatch.Focus()

                Case 4

            End Select
        Catch ex As Exception
        End Try


    End Sub
    Private Sub DGVItem_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVItem.KeyDown
        Try
            If e.KeyCode = Keys.IMENonconvert Then
                SendKeys.Send("{up}")
                SendKeys.Send("{right}")
            ElseIf e.KeyCode = Keys.Enter Then
                ' A DataGridView moves down one row on Enter, so Up brings the selection back to
                ' the same row before moving one cell left. The other key sends Up then Right.
                SendKeys.Send("{up}")
                SendKeys.Send("{left}")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub DGVItem_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellClick
        Try
            ' Ignores clicks on the grid's last row, on headers and on rows with no item name in
            ' column 2.
            If DGVItem.Rows.Count - 1 <= e.RowIndex Then Exit Sub
            If e.RowIndex < 0 Then Exit Sub
            If DGVItem.Item(2, e.RowIndex).Value Is Nothing Then Exit Sub
            Me.lblQoh.Text = 0
            Me.lblQoh.BackColor = tlbgrid.BackColor
            If Val(DGVItem.Rows.Count - 2) < e.RowIndex Then 'Check last choice
                If DGVItem.Item(2, DGVItem.Rows.Count - 1).Value.ToString <> "" Then
                    AddRow(DGVItem)
                    Exit Sub
                End If
            End If
            Dim stri As String = ""
            ' A DBNull cell is replaced with 0, and stri then stays empty, so the click falls
            ' through to the refill branch.
            If IsDBNull(DGVItem.CurrentCell.Value) = False Then
                stri = DGVItem.CurrentCell.Value
            Else : DGVItem.CurrentCell.Value = 0
            End If
            ' Action cells are told apart by their text. "Yes" shows the cell's Tag, "Delete" asks
            ' before removing the row, and "Edit" copies the row into the entry fields.
            If stri = "Yes" Then
                MsgBox(DGVItem.CurrentCell.Tag)
            End If
            If stri = "Delete" Then
                Dim uprm As MsgBoxResult = MsgBox("Do you want to remove this item '" & Me.DGVItem.Item(1, e.RowIndex).Value & "'", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo)

                If uprm = MsgBoxResult.Yes Then
                    ' Totals are recalculated straight after the removal. In edit mode the Delete
                    ' and Cancel buttons are then disabled.
                    DGVItem.Rows.RemoveAt(e.RowIndex)
                    CALCTOTAL()
                    If mytrans.BlnEditMode Then btnDelete.Enabled = False : btnCancel.Enabled = False
                End If
            ElseIf stri = "Edit" Then

                ' Copies from the grid row: column 2 is the name, 8 the quantity, 9 the free
                ' quantity, 10 the rate, 11 the rate discount % and 13 the item discount %.
                ' Columns 3, cNetAmount, ctaxPer and 5 go into dgvItemMaster rows 2, 11 and 3 and
                ' the net amount box.
                Me.txtItemName.Text = Me.DGVItem.Item(2, e.RowIndex).Value.ToString
                Me.txtQty.Text = Me.DGVItem.Item(8, e.RowIndex).Value.ToString
                Me.txtFree.Text = Me.DGVItem.Item(9, e.RowIndex).Value.ToString
                Me.txtrate.Text = Me.DGVItem.Item(10, e.RowIndex).Value.ToString
                Me.txtRateDiscPer.Text = Me.DGVItem.Item(11, e.RowIndex).Value.ToString
                Me.txtItemDiscPer.Text = Me.DGVItem.Item(13, e.RowIndex).Value.ToString
                Me.txtNetAmount.Text = Me.DGVItem.Item(cNetAmount, e.RowIndex).Value.ToString
                Me.dgvItemMaster.Item(1, 2).Value = Me.DGVItem.Item(3, e.RowIndex).Value.ToString
                Me.txtNetAmount.Text = Me.DGVItem.Item(cNetAmount, e.RowIndex).Value.ToString
                dgvItemMaster.Item(1, 11).Value = Me.DGVItem.Item(ctaxPer, e.RowIndex).Value.ToString
                dgvItemMaster.Item(1, 3).Value = DGVItem.Item(5, e.RowIndex).Value.ToString
                CALCTOTAL()
            Else
                ' Any other cell reloads the row through RefilDGVItem, using the stock ID kept in
                ' the Tag of column 1.
                If e.RowIndex >= 0 Then RefilDGVItem(Val(DGVItem.Item(1, e.RowIndex).Tag))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub AddRow(ByVal dgvGrid As DataGridView) 'adding a new row
        On Error Resume Next
        Dim dr As New DataGridViewRow
        ' CreateCells builds cells from the grid's own column templates. Object-typed cells then
        ' get "" and Boolean cells get False, and both get an empty Tag, so the Val(...Tag) reads
        ' elsewhere give 0. Other cell types keep their defaults.
        dr.CreateCells(dgvGrid)
        Dim cno As Integer
        For cno = 0 To dr.Cells.Count - 1
            If dr.Cells(cno).ValueType.ToString = "System.Object" Then
                dr.Cells(cno).Value = ""
                dr.Cells(cno).Tag = ""
            ElseIf dr.Cells(cno).ValueType.ToString = "System.Boolean" Then
                dr.Cells(cno).Value = False
                dr.Cells(cno).Tag = ""
            End If
        Next
        dgvGrid.Rows.Add(dr)
    End Sub

    Private Sub openItembatchWindow()

    End Sub
    Private Function GetBatchCode(ByVal ItemID As Long, ByRef BatchIDforReturnValue As Long) As String
        Try
            Dim LongBatchID As Long = 0
            Dim StrBatchCode As String = ""
            Dim cn As New sqlControl
            ' The next batch number is the highest BatchID plus one. On an empty table Max returns
            ' NULL, Val gives 0, and the loop below then supplies a starting number.
            cn.Open("Select Max(BatchID) + 1 as BatchID From tblItemStock ")
            If Not cn.eof Then
                LongBatchID = Val(cn.Item("BatchID"))
            End If
            ' Without batch codes the start is 1. With batch codes the user is prompted until they
            ' enter a positive number, and a cancelled prompt returns "", which counts as 0 and
            ' asks again.
            Do While LongBatchID <= 0
                If DCSApp.blnBatchCode = False Then
                    LongBatchID = 1
                Else
                    LongBatchID = Val(InputBox("Please enter starting batch id.", "Batch Code", "1"))
                    If LongBatchID <= 0 Then Continue Do

                End If
                Exit Do
            Loop
            If LongBatchID > 0 Then
                If DCSApp.blnBatchCode = False Then
                    ' Without batch codes the code is just "BATCH" plus the item ID. The number
                    ' returned is still the computed next BatchID.
                    StrBatchCode = "BATCH" & Val(ItemID).ToString
                Else
                    ' Tries numbers upward until the generated code is not found in tblItemStock.
                    ' If highest is 41, it tries prefix plus "42", then "43" if that exists.
                    Do
                        StrBatchCode = GenerateBatchCode(LongBatchID)
                        cn.Close()
                        cn.Open("Select top 1 isnull(batchcode,'') as batchcode from tblItemStock where batchcode='" & Replace(StrBatchCode, "'", "''") & "' ")
                        If cn.eof Or cn.RecordCount <= 0 Then Exit Do
                        If cn.Item("batchcode") = "" Then Exit Do
                        LongBatchID = LongBatchID + 1
                    Loop
                End If
            End If

            ' The caller gets back, through the ByRef argument, the number that produced the code.
            BatchIDforReturnValue = LongBatchID

            Return StrBatchCode
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return ""
        End Try
    End Function
    Function GenerateBatchCode(ByVal BatchID As String) As String
        On Error GoTo L1
        Dim StrPrefix As String
        Dim StrMonthPrefix As String
        Dim StrSuffix As String = ""
        ' An empty prefix or "<YEARMONTH>" builds a letter from the year plus a two-digit month
        ' from the application date. Any other prefix is used as it stands in upper case.
        Select Case DCSApp.StrbatchcodePrefix.ToUpper
            Case "<YEARMONTH>", ""
                ' Prefix is specified as YearMonth or Nothing then do calculations for prefix
                Dim mASCIICODE As String = 65 + (Val(Mid(Now.Year.ToString, Len(Now.Year.ToString) - 1, 2)) Mod 26)

                ' 65 is the code for "A", so the letter is "A" moved forward by the year's last
                ' two digits Mod 26. Digits 24 give Chr(89), "Y", and with month 3 the prefix is
                ' "Y03".
                StrMonthPrefix = Chr(mASCIICODE) & Format(Month(DCSApp.AppDate), "00")

            Case Else
                StrMonthPrefix = DCSApp.StrbatchcodePrefix.ToUpper
        End Select
        StrPrefix = StrMonthPrefix
        ' The success path returns here, before the L1 error handler. An error shows its message
        ' and returns "".
        Return Trim(StrPrefix) & Trim(BatchID) & Trim(StrSuffix)

L1:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Return ""
    End Function
    Private Function getbatchunique(ByVal batchcode As String, ByVal MRP As Double, ByVal expiry As Date, ByVal BatchMode As String) As String
        Try
            Dim batchuniquecode As String = ""
            batchcode = GetbatchCodefrombatchMRP(batchcode)
            Select Case BatchMode
                Case "Normal Item Single Barcode", "Batch With Single MRP", "BoardRate Product Single Barcode"    'Add only batchcode
                    batchuniquecode = Replace(batchcode, "'", "")
                    Dim batchRunningCode = Replace(batchcode, "'", "")
                Case "Batch With Multi MRP"     'Add batchcode & mrp
                    ' A zero MRP shows a warning and returns 0, which VB turns into the string
                    ' "0". The expiry check below does the same.
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return 0
                    End If
                    batchuniquecode = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000")
                Case "Batch With Multi MRP & Expiry"     'Add batchcode & mrp & expiry
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return 0

                    End If
                    ' An expiry earlier than now also moves focus to the expiry picker, if it can
                    ' take focus, before returning.
                    If expiry < Date.Now Then
                        MessageBox.Show("Enter a  valid Expiry", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        If dtpexpiry.Enabled And dtpexpiry.Visible Then dtpexpiry.Focus()
                        expiry = DateAdd(DateInterval.Year, 1, Date.Now)
                        Return 0

                    End If
                    ' The expiry is appended as ddMMyy after a second "@". Any mode not listed
                    ' here returns an empty string.
                    batchuniquecode = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000") & "@" & Date.Parse(expiry).ToString("ddMMyy")
            End Select
            Return batchuniquecode
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return "0"
        End Try

    End Function

End Class
