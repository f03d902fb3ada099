' Handles the item-entry line of a transaction form: typing in the search box filters a popup item
' list, and the quantity, free, rate and discount boxes recalculate the line amount on each
' change. Enter in one of these boxes commits the line through btnFill_Click when
' mytrans.intEnterKeyBehavourMode names that box (3 quantity, 4 free, 5 rate discount %, 6 rate, 7
' item discount %). Focusing or typing in the rate box can open a profit panel, which shows cost
' and sale value, previous rates, or bill profit. Offer lines are appended to DGVItem by copying
' an existing row, and rows are found again by the stock id kept in column 1's Tag.
Imports System.Web.Script.Serialization
Imports BarcodeFree
Imports InventoryBiz.mdlMain
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.PowerPacks
Imports MessagingToolkit.Barcode

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

#Region " Methods "

    ''' <summary>
    ''' Writes an offer line into the last row of DGVItem. If the grid is empty, or the last row
    ''' already has an item (its column 1 Tag is set), a new row is added first. Item identity,
    ''' rates, tax and cess columns are copied from SourceRowIndex. The discount and tax amounts,
    ''' net amount and coolie are reset to zero, and cBlnOfferItem = 1 marks the row as an offer.
    ''' </summary>
    Private Function createNewRowForOffer(ByVal SourceRowIndex As Integer, ByVal OfferType As String, ByVal Qty As Double, ByVal Rate As Double, ByVal RateDiscPer As Double)
        Try
            If DGVItem.Rows.Count = 0 Then AddRow(DGVItem)
            If DGVItem.Item(1, DGVItem.RowCount - 1).Tag <> Nothing Then AddRow(DGVItem)
            ' Column 0 holds the serial number, which is the new row count (for example, 3 after
            ' the third row is added).
            DGVItem.Item(0, DGVItem.Rows.Count - 1).Value = DGVItem.Rows.Count
            DGVItem.Item(1, DGVItem.Rows.Count - 1).Value = DGVItem.Item(1, SourceRowIndex).Value
            DGVItem.Item(1, DGVItem.Rows.Count - 1).Tag = DGVItem.Item(1, SourceRowIndex).Tag
            DGVItem.Item(2, DGVItem.Rows.Count - 1).Value = DGVItem.Item(2, SourceRowIndex).Value
            DGVItem.Item(2, DGVItem.Rows.Count - 1).Tag = DGVItem.Item(2, SourceRowIndex).Tag
            DGVItem.Item(3, DGVItem.Rows.Count - 1).Value = DGVItem.Item(3, SourceRowIndex).Value
            DGVItem.Item(4, DGVItem.Rows.Count - 1).Value = DGVItem.Item(4, SourceRowIndex).Value
            ' The cases compare against upper-case literals, so OfferType must arrive upper-cased
            ' ("FIXED RATE" or "RATE DISCOUNT %"). Any other value zeroes quantity, free, rate and
            ' rate discount.
            Select Case OfferType
                Case "Fixed Rate".ToUpper()
                    DGVItem.Item(7, DGVItem.Rows.Count - 1).Value = Qty
                    DGVItem.Item(8, DGVItem.Rows.Count - 1).Value = 0
                    DGVItem.Item(9, DGVItem.Rows.Count - 1).Value = Rate
                    DGVItem.Item(13, DGVItem.Rows.Count - 1).Value = 0
                Case "RATE DISCOUNT %".ToUpper()
                    DGVItem.Item(7, DGVItem.Rows.Count - 1).Value = Qty
                    DGVItem.Item(8, DGVItem.Rows.Count - 1).Value = 0
                    DGVItem.Item(9, DGVItem.Rows.Count - 1).Value = Rate
                    DGVItem.Item(13, DGVItem.Rows.Count - 1).Value = RateDiscPer
                Case Else
                    DGVItem.Item(7, DGVItem.Rows.Count - 1).Value = 0
                    DGVItem.Item(8, DGVItem.Rows.Count - 1).Value = 0
                    DGVItem.Item(9, DGVItem.Rows.Count - 1).Value = 0
                    DGVItem.Item(13, DGVItem.Rows.Count - 1).Value = 0
            End Select
            DGVItem.Item(12, DGVItem.Rows.Count - 1).Value = DGVItem.Item(12, SourceRowIndex).Value
            DGVItem.Item(cStockMRP, DGVItem.Rows.Count - 1).Value = DGVItem.Item(cStockMRP, SourceRowIndex).Value
            DGVItem.Item(14, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(15, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(16, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(17, DGVItem.Rows.Count - 1).Value = "BillDisc"
            DGVItem.Item(18, DGVItem.Rows.Count - 1).Value = "dbltaxableValueAfterItemDiscount"
            ' Column 19 is zero when the tax-mode item data is 0, and is copied from the source
            ' row when it is 1 or 2. For any other value the column keeps whatever the new row
            ' already holds.
            If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                DGVItem.Item(19, DGVItem.Rows.Count - 1).Value = 0
            ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                DGVItem.Item(19, DGVItem.Rows.Count - 1).Value = DGVItem.Item(19, SourceRowIndex).Value
            ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                DGVItem.Item(19, DGVItem.Rows.Count - 1).Value = DGVItem.Item(19, SourceRowIndex).Value
            End If
            DGVItem.Item(20, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(21, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(22, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(cCGST, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(20, DGVItem.Rows.Count - 1).Tag = 0
            DGVItem.Item(21, DGVItem.Rows.Count - 1).Tag = 0
            DGVItem.Item(22, DGVItem.Rows.Count - 1).Tag = 0
            DGVItem.Item(cCGST, DGVItem.Rows.Count - 1).Tag = 0
            DGVItem.Item(cNetAmount, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(cItemID, DGVItem.Rows.Count - 1).Value = DGVItem.Item(cItemID, SourceRowIndex).Value
            ' The cItemID Tag is reset to 0 on the copy, even though the item id value itself is
            ' taken from the source row.
            DGVItem.Item(cItemID, DGVItem.Rows.Count - 1).Tag = 0
            DGVItem.Item(cRateinclusive, DGVItem.Rows.Count - 1).Value = DGVItem.Item(cRateinclusive, SourceRowIndex).Value
            DGVItem.Item(cPrate, DGVItem.Rows.Count - 1).Value = DGVItem.Item(cPrate, SourceRowIndex).Value
            DGVItem.Item(10, DGVItem.Rows.Count - 1).Value = DGVItem.Item(10, SourceRowIndex).Value
            DGVItem.Item(11, DGVItem.Rows.Count - 1).Value = DGVItem.Item(11, SourceRowIndex).Value
            DGVItem.Item(5, DGVItem.Rows.Count - 1).Tag = DGVItem.Item(5, SourceRowIndex).Tag
            DGVItem.Item(cCCessPer, DGVItem.Rows.Count - 1).Value = DGVItem.Item(cCCessPer, SourceRowIndex).Value
            DGVItem.Item(cCCompCessQty, DGVItem.Rows.Count - 1).Value = DGVItem.Item(cCCompCessQty, SourceRowIndex).Value
            DGVItem.Item(cAgentCommPer, DGVItem.Rows.Count - 1).Value = DGVItem.Item(cAgentCommPer, SourceRowIndex).Value
            DGVItem.Item(cCoolie, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(cBlnOfferItem, DGVItem.Rows.Count - 1).Value = 1
            ' The row is styled and the rows-added handler is called by hand, with Nothing for
            ' both arguments, so the handler runs for this row as it would for a row added by the
            ' user.
            StyleGridRow(DGVItem, DGVItem.Rows.Count - 1, 3)
            DGVItem_RowsAdded(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Scans DGVItem from the top and returns the index of the first row whose column 1 Tag equals
    ''' ItemStockID, or -1 if no row matches. Rows with a blank column 2 are skipped. For example,
    ''' with row 0 empty and row 1 tagged "42", a call with 42 returns 1.
    ''' </summary>
    Private Function getrowIndexOnItemStockID(ByRef ItemStockID As Long) As Integer
        Dim rowIndex As Integer = -1
        For counter As Integer = 0 To DGVItem.RowCount - 1
            If Trim(DGVItem.Item(2, counter).Value) = "" Then Continue For
            ' Both sides go through Val and CInt, so a tag of "42" matches an id of 42 numerically
            ' rather than as a string.
            If CInt(Val(DGVItem.Item(1, counter).Tag.ToString)) = CInt(Val(ItemStockID)) Then
                rowIndex = counter
                Exit For
            End If
        Next
        Return rowIndex
    End Function

#End Region

    Private Sub txtSearch_LostFocus(sender As Object, e As EventArgs) Handles txtSearch.LostFocus
        textboxlostfocus(txtSearch)
    End Sub
    ''' <summary>
    ''' Applies a row filter to bsdata from the typed text, then shows the search panel and the
    ''' popup grid on top of the form.
    ''' </summary>
    Private Sub ShowSubWindow(ByVal SearchString As String)
        Try

            If SearchString = "" Then
                bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
            End If
            If SearchString <> "" Then
                ' A literal % is escaped so it is matched as text rather than acting as a wildcard
                ' in the like pattern.
                If InStr(SearchString, "%") > 0 Then SearchString = SearchString.Replace("%", "\%")
                Dim nitemgroup As String = ""
                Dim nSalesLedgerString = ""
                ' Search type 0 matches the text anywhere in the ANYWHERE column. Any other choice
                ' uses the combo's text as the column name and matches only at the start. For
                ' example, choosing a column ItemCode and typing ab builds "ItemCode like 'ab%'".
                If CInt(cboSearchType.SelectedIndex) = 0 Then
                    ' Single quotes are doubled so they stay inside the filter literal, and * is
                    ' removed from the text.
                    bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", SearchString.ToString.Replace("'", "''").Replace("*", "")))
                Else
                    bsdata.Filter(String.Format(cboSearchType.Text & "  like  '{0}%' ", SearchString.ToString.Replace("'", "''").Replace("*", "")))
                End If
                panelsearch.Visible = True
                panelsearch.BringToFront()
                panelsearch.BringToFront()
                dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dgvSubMenu.Visible = True
                dgvSubMenu.BringToFront()
                ' The first column is hidden only when the grid has more than two columns.
                If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtSearch_MouseHover(sender As Object, e As EventArgs) Handles txtSearch.MouseHover
        ToolTip1.SetToolTip(txtSearch, "Press Down arrow to load Virtua Search")
    End Sub

#Region "Searching"
    ''' <summary>
    ''' How the popup follows typing depends on IntSmartSearchBehavourMode. In mode 0 every change
    ''' refilters the list. In modes 1 and 2 the list is refiltered only while the popup grid is
    ''' already visible, for example after the down arrow has opened it, as the tooltip says.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Dim mytextbox As TextBox = sender
        If mytrans.IntSmartSearchBehavourMode = 0 Then
            ShowSubWindow(mytextbox.Text)
        ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
            If dgvSubMenu.Visible = True Then ShowSubWindow(mytextbox.Text)
        End If
        Try
            ' Clearing the search text also clears the selected item and its rate, discount and
            ' amount boxes, so no stale item can be committed. Setting txtSearch.Text to "" here
            ' does not change the text, so this handler does not run again.
            If txtSearch.Text.Length = 0 Then
                Call InitSmallGrid()
                txtItemName.Text = ""
                txtSearch.Text = ""
                txtItemName.Tag = ""
                txtSearch.Tag = ""
                txtItemDiscAmount.Text = ""
                txtRateDiscPer.Text = ""

                txtItemDiscPer.Text = ""

                txtNetAmount.Text = ""
                txtrate.Text = ""
                txtFree.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Enter commits the line only in Enter mode 3. SuppressKeyPress stops the Enter key from also
    ''' reaching the box. F4 opens item editing.
    ''' </summary>
    Private Sub txtQty_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQty.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 3 Then
                    txtQty.SuppressNavigation = True
                    e.SuppressKeyPress = True
                    btnFill_Click(sender, e)
                End If
            End If
            If e.KeyCode = Keys.F4 Then btnItemEdit_Click(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Any change in quantity recalculates the line amount. Errors from half-typed input are
    ''' ignored because of On Error Resume Next.
    ''' </summary>
    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged

        On Error Resume Next
        calcItemAmount()
    End Sub
    Private Sub txtFree_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFree.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' In Enter mode 4 the free-quantity box commits the line and returns focus to
                ' txtSearch, ready for the next item.
                If mytrans.intEnterKeyBehavourMode = 4 Then
                    txtFree.SuppressNavigation = True
                    btnFill_Click(sender, e)
                    txtSearch.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtFree_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFree.TextChanged
        On Error Resume Next
        calcItemAmount()
    End Sub
    ''' <summary>
    ''' When item profit display is enabled and an item is selected (txtSearch.Tag &gt; 0), entering
    ''' the rate box opens the profit panel. Parent voucher types 1, 18 and 14 show previous rates
    ''' (view 1); all other types show cost against sale value (view 0). Focus is then put back on
    ''' txtrate.
    ''' </summary>
    Private Sub txtrate_GotFocus(sender As Object, e As EventArgs) Handles txtrate.GotFocus
        Try
            If mytrans.blnShowItemProfitPer = True Then
                If Val(txtSearch.Tag) > 0 Then
                    If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 18 Or mytrans.MParentVchTypeID = 14 Then
                        ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 1)
                    Else
                        ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 0)
                    End If
                    txtrate.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtRate_KeyDown(sender As Object, e As KeyEventArgs) Handles txtrate.KeyDown
        Try
            ' F11 works only for voucher type 2 while the profit panel is open. It cycles the tabs
            ' 0 → 1 → 2 → 0 and reloads the view that matches the new tab: cost/sale, previous
            ' rates, or bill profit.
            If e.KeyCode = Keys.F11 Then
                If mytrans.MVchTypeID = 2 Then
                    If panelProfit.Visible = True Then
                        If tabRates.SelectedIndex = 0 Then
                            tabRates.SelectedIndex = 1
                            ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 1)
                            txtrate.Focus()
                        ElseIf tabRates.SelectedIndex = 1 Then
                            tabRates.SelectedIndex = 2
                            ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 2)
                            txtrate.Focus()
                        ElseIf tabRates.SelectedIndex = 2 Then
                            tabRates.SelectedIndex = 0
                            ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 0)
                            txtrate.Focus()
                        End If
                    End If
                End If
            End If


            ' Enter without Shift commits the line in mode 6. Otherwise Enter moves to the next
            ' field, or to the previous one with Shift, by sending Tab or Shift+Tab.
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 6 And e.Shift = False Then
                    btnFill_Click(sender, e)
                Else
                    If e.KeyCode = Keys.Enter Then
                        If e.Shift = False Then
                            SendKeys.Send("{TAB}")
                        Else
                            SendKeys.Send("+{TAB}")
                        End If
                    End If
                End If
            ElseIf e.KeyCode = Keys.Insert Then
                ' Insert opens the batch selection window for the current item.
                openItembatchWindow()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtrate_LostFocus(sender As Object, e As EventArgs) Handles txtrate.LostFocus

    End Sub
    ''' <summary>
    ''' For parent voucher type 2, while the profit panel or the rate fixer is active, changes are
    ''' acted on only when the rate box itself has focus. A programmatic change to the rate
    ''' therefore exits early and skips both the profit refresh and calcItemAmount.
    ''' </summary>
    Private Sub txtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrate.TextChanged
        On Error Resume Next
        If mytrans.MParentVchTypeID = 2 Then
            If panelProfit.Visible = True Or mytrans.blnShowRateFixer = True Then
                If Me.ActiveControl.Name <> txtrate.Name Then
                    Exit Sub
                End If
                ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 0)
            End If
        End If
        calcItemAmount()
    End Sub
    ''' <summary>
    ''' Places the profit panel over the lower part of the search panel, then fills it according to
    ''' IntFromItemPartyBill012: 0 for cost against sale value, 1 for previous rates in
    ''' dgvPreviousRates, 2 for bill profit. Errors in either stage are discarded without a message.
    ''' </summary>
    Private Function ShowItemProfit(ByVal ItemStockID As Long, ByVal SalesRate As Double, IntFromItemPartyBill012 As Integer)
        Try
            panelProfit.BringToFront()
            panelProfit.Left = panelsearch.Left
            panelProfit.Width = panelsearch.Width
            ' The top is moved down by half the search panel's own top, and the height shrinks by
            ' the same amount, so both bottom edges line up. For example, top 100 and height 400
            ' give top 150 and height 350, ending at 500 in both cases.
            panelProfit.Top = panelsearch.Top + (panelsearch.Top * 0.5)
            panelProfit.Height = panelsearch.Height - (panelsearch.Top * 0.5)
            panelProfit.BackColor = My.Settings.MyContrastColor
            tlpItemProfit.BackColor = My.Settings.MyContrastColor
            tlpItemGRid.BackColor = My.Settings.MyContrastColor
            panelProfit.Visible = True
        Catch ex As Exception
        End Try
        Try
            If IntFromItemPartyBill012 = 0 Then

                Dim objSQL As New sqlControl
                objSQL.Open("SELECT  dbo.tblTaxClass.VAT, dbo.tblTaxClass.IGSTTaxPer,dbo.tblTaxClass.RateInclusive, dbo.tblTaxClass.RateInclusivePurchase, dbo.tblItemStock.Srate1, dbo.tblItemStock.MRP, dbo.tblItemStock.Prate, dbo.tblItemStock.ItemStockID, dbo.tblItemStock.ItemID FROM            dbo.tblItemMaster INNER JOIN dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID INNER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN dbo.tblTaxClass ON dbo.tblHSNCode.TaxClassID = dbo.tblTaxClass.TaxClassID where ItemStockID=" & ItemStockID)
                Dim SaleRate As Double = 0.0
                Dim PurchaseRate As Double = 0.0
                Dim RateInclusive As Double = 0.0
                Dim RateInclusivePurchase As Double = 0.0
                Dim Taxpercentage As Double = 0.0
                If Not objSQL.eof Then
                    ' For parent types 2, 4, 6 and 90, the passed rate is treated as the cost and
                    ' the stock's Srate1 as the sale rate. For types 1, 3 and 5 the passed rate is
                    ' the sale rate and the stock's Prate is the cost. Any other type leaves both
                    ' rates at 0.
                    Select Case mytrans.MParentVchTypeID
                        Case 2, 4, 6, 90
                            SaleRate = Val(objSQL("Srate1"))
                            PurchaseRate = Val(SalesRate)
                        Case 1, 3, 5
                            SaleRate = Val(SalesRate)
                            PurchaseRate = Val(objSQL("Prate"))
                    End Select
                    RateInclusive = Val(objSQL("RateInclusive"))
                    RateInclusivePurchase = Val(objSQL("RateInclusivePurchase"))
                    Dim ItemID As Double = Val(objSQL("ItemID"))
                    ' The tax percentage comes from the VAT column in tax mode 1, from IGSTTaxPer
                    ' in mode 2, and is zero in mode 0.
                    If mdlMain.DCSApp.IntTaxmodeNONEVATGST = 1 Then
                        Taxpercentage = Val(objSQL("Vat"))
                    ElseIf mdlMain.DCSApp.IntTaxmodeNONEVATGST = 2 Then
                        Taxpercentage = Val(objSQL("IGSTTaxPer"))
                    ElseIf mdlMain.DCSApp.IntTaxmodeNONEVATGST = 0 Then
                        Taxpercentage = 0.0
                    End If
                    ' When the item's tax class marks a rate as tax-inclusive (flag 1), that rate
                    ' is converted to its tax-exclusive value before any comparison, so cost and
                    ' sale are compared on the same basis.
                    If RateInclusive = 1 Then
                        SaleRate = GetRateExclusive(Val(SaleRate), Taxpercentage, 0, 0, 0, 0)
                    End If
                    If RateInclusivePurchase = 1 Then
                        PurchaseRate = GetRateExclusive(Val(PurchaseRate), Taxpercentage, 0, 0, 0, 0)
                    End If
                End If
                ' Both values are multiplied by the quantity, and the profit is then worked out
                ' from the formatted texts, so the rounding of GBizAmt applies. For example, cost
                ' 80, sale 100 and quantity 2 give 160 and 200, a profit of 40, and 40 / 160 × 100
                ' = 25%.
                txtItemCostValue.Text = Format(Val(PurchaseRate * Val(txtQty.Text)), DCSApp.GBizAmt)
                txtItemSaleValue.Text = Format((SaleRate * Val(txtQty.Text)), DCSApp.GBizAmt)
                txtprofitAmount.Text = Format(Val(txtItemSaleValue.Text) - Val(txtItemCostValue.Text), DCSApp.GBizAmt)
                txtprofitPercentage.Text = Format(Val(txtprofitAmount.Text) / Val(txtItemCostValue.Text) * 100, DCSApp.GBizAmt)
            ElseIf IntFromItemPartyBill012 = 1 Then
                ' This unfiltered purchase join is only a default. The cases below replace it for
                ' the listed parent types, so any other type, such as 14, runs this query as it
                ' stands.
                Dim SelectQry1 As String = "SELECT        dbo.tblPurchase.InvDate, dbo.tblPurchase.Party, dbo.tblPurchaseItem.Qty, dbo.tblPurchaseItem.Free, dbo.tblPurchaseItem.Prate, dbo.tblPurchaseItem.CRate, dbo.tblPurchaseItem.BatchUnique, dbo.tblPurchaseItem.Discount, dbo.tblPurchaseItem.ItemDiscount, dbo.tblPurchaseItem.Rate, dbo.tblPurchaseItem.MRP FROM       dbo.tblPurchase INNER JOIN                             dbo.tblPurchaseItem ON dbo.tblPurchase.InvId = dbo.tblPurchaseItem.InvID"
                Select Case mytrans.MParentVchTypeID
                    Case 2, 4, 90
                        ' Parent types 2, 4 and 90 list the item's ten most recent purchases,
                        ' newest first, with ties ordered by CRate.
                        SelectQry1 = "SELECT TOP (10) [InvDate]      ,[Party]      ,[Qty]      ,[Free] ,[Prate] ,[CRate],[BatchUnique],[Discount]      ,[ItemDiscount]      ,[Rate]      ,[MRP] FROM [PurchaseRates] where ItemstockID= " & ItemStockID & " Order by InvDate desc,CRate "
                    Case 1, 3, 18
                        ' Parent types 1, 3 and 18 list the ten most recent sales of the item to
                        ' the party selected in txtpartyName, whose ledger id is held in its Tag.
                        SelectQry1 = "SELECT TOP (10) [InvDate]      ,[Party]      ,[Qty]      ,[Free]  ,[BatchUnique],[Discount]      ,[ItemDiscount]      ,[Rate]      ,[MRP]" & " FROM [SaleRates] where ItemstockID= " & ItemStockID & " and LedgerID=" & Val(txtpartyName.Tag) & " Order by InvDate desc,CRate "
                End Select
                loadcontrol(dgvPreviousRates, SelectQry1, False, False, True, False)
                tabRates.SelectedIndex = 1
            ElseIf IntFromItemPartyBill012 = 2 Then
                ' View 2 shows profit for the whole bill rather than for the single item.
                calculateBillProfit()
            End If
        Catch ex As Exception
        End Try
    End Function
    Private Sub txtRateDiscPer_HideSelectionChanged(sender As Object, e As EventArgs) Handles txtRateDiscPer.HideSelectionChanged

    End Sub
    ''' <summary>
    ''' In Enter mode 5 the rate discount % box commits the line and returns focus to the search
    ''' box.
    ''' </summary>
    Private Sub txtRateDiscPer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRateDiscPer.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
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
    ''' <summary>
    ''' The line is recalculated only while this box has focus, so values written into it by code do
    ''' not trigger a recalculation.
    ''' </summary>
    Private Sub txtRateDiscPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRateDiscPer.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtRateDiscPer.Name Then
            Exit Sub
        End If
        calcItemAmount()
    End Sub
    ''' <summary>
    ''' In Enter mode 7 the item discount % box commits the line. In any other mode Enter moves
    ''' focus forward, or backward with Shift, in the same way as in the rate box.
    ''' </summary>
    Private Sub txtItemDiscPer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtItemDiscPer.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 7 Then
                    txtItemDiscPer.SuppressNavigation = True
                    btnFill_Click(sender, e)
                    txtSearch.Focus()
                Else
                    If e.KeyCode = Keys.Enter Then
                        If e.Shift = False Then
                            SendKeys.Send("{TAB}")
                        Else
                            SendKeys.Send("+{TAB}")
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' As with the rate discount box, the line is recalculated only when the change comes from the
    ''' user typing in this box, that is, while it has focus.
    ''' </summary>
    Private Sub txtItemDiscPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemDiscPer.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtItemDiscPer.Name Then
            Exit Sub
        End If
        calcItemAmount()
    End Sub
End Class
