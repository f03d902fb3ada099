' Moves the item in the inward-voucher entry fields into the DGVItem grid. FillClick first checks
' the rates, an MRP change against the chosen batch and multi-unit setup. It then either adds
' quantities to a matching row or writes a full new row from the textboxes and column 1 of
' dgvItemMaster. Last, it clears the entry fields and calls CALCTOTAL. The form's Load handler
' picks which layout panels show, fills the tax-mode combo, centres the form in its MDI parent and
' applies language and grid styling.
Imports DCSCustomControls
Imports InventoryBiz.mdlMain
Imports InventoryBiz.mdlVouchertype

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

#Region "variables"

    ''' <summary>
    ''' Column positions in DGVItem, so FillClick can write cells by name. For example, cSRate3Per =
    ''' 22 puts the sales-rate-3 percentage in column 22. FillClick also writes columns 31 to 34 and
    ''' 39 by number, and these match ctax, cIGST, cSGST, cCGST and cRateinclusive.
    ''' </summary>
    Private Const cSRate3Per As Integer = 22
    Private Const cSRate4Per As Integer = 24
    Private Const cSRate5Per As Integer = 26
    Private Const ctaxable As Integer = 29
    Private Const ctax As Integer = 31
    Private Const cIGST As Integer = 32
    Private Const cSGST As Integer = 33
    Private Const cCGST As Integer = 34
    Private Const cCCessPer As Integer = 36
    Private Const CcessAmt As Integer = 37
    Private Const cRateinclusive As Integer = 39
    Private Const cCCompCessQty As Integer = 43
    Private Const cFloodCessPer As Integer = 44
    Private Const cStockMRP As Integer = 46
    Private Const cAgentCommPer As Integer = 47
    Private Const cCoolie As Integer = 48
    Private Const cBatchMode As Integer = 51

#End Region
    ''' <summary>
    ''' Returns True once the row is written or merged, and False when a check stops the add. Exit
    ''' Function on the rate-mismatch prompt returns the Boolean default, False. The outer Catch
    ''' shows the message and still returns True.
    ''' </summary>
    Private Function FillClick() As Boolean
        Dim rowEx As Boolean
        Try
            panelProfit.SendToBack()
            If mytrans.MParentVchTypeID = 2 Then
                If mytrans.blnShowRateFixer = True Then
                    If Val(txtprofitAmount.Text) < 0 Then
                    End If
                End If
            End If

            ' Rate restriction is only checked when blnMRPRATE is False. Answering No puts focus
            ' back on the rate box and adds nothing.
            If mytrans.blnMRPRATE = False Then
                If RestrictRates() = True Then
                    If MsgBox("Software detected Some mismatch in Sales rate Fixing. Some Rates may  be higher than MRP or lower than Prate. Click YES to proceed anyway", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                        txtrate.Focus()
                        Exit Function
                    End If
                End If
            End If

            ' txtMRP.Tag keeps the MRP the entry started with. If the text now differs and a real
            ' batch is selected (index above 0), getbatchunique looks for a batch code matching
            ' the new MRP, expiry and batch mode.
            If Val(txtMRP.Tag) > 0 Then
                If Not Val(txtMRP.Tag) = Val(txtMRP.Text) And cboBatch.Enabled = True And cboBatch.SelectedIndex > 0 Then
                    cboBatch.Text = getbatchunique(cboBatch.Text.ToString, Val(txtMRP.Text.ToString), dtpexpiry.Value, lblbatchMode.Text)
                    ' An empty code means no batch fits the new MRP. Both answers return False.
                    ' Yes also resets the combo to index 0, the auto-batch entry, so the next
                    ' attempt creates a new batch.
                    If cboBatch.Text = "" Then
                        If MsgBox("It seems that the mrp is changed From " & txtMRP.Tag & " to " & txtMRP.Text & ". Please change barcode to <Autobatchcode> to create a new batch. Let software autoassign the batch to <Autobatchcode>", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            cboBatch.SelectedIndex = 0
                            MsgBox("Rates may have changed. Please check for MRP, PurchaseRate and Sales Rates.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                            Return False
                        Else
                            Return False
                        End If
                    End If
                End If
            End If

            ' txtSearch.Tag holds the stock ID. A multi-unit item, shown by an enabled unit combo,
            ' cannot be added until a stock ID exists.
            If Val(txtSearch.Tag) = 0 And cmbUnit.Enabled = True Then
                MsgBox("Create Batch And try again. this Is a multi unit item", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                Return False
            End If
            Try
                If (txtItemName.Text.ToString = "") Then
                    NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                    Return False
                End If
                If txtrate.Text.ToString = "" Then
                    NotifyIcon("ButtonFill", "Please enter Rate.", 5000)
                    Return False
                End If
                ' Makes sure at least one row exists, so RowCount - 1 below is a valid index.
                If DGVItem.Rows.Count = 0 Then
                    AddRow(DGVItem)
                End If
                Dim I As Integer
                ' getrowIndexOnItemStockID gives -1 when no row has this stock ID, as the check
                ' below relies on.
                I = getrowIndexOnItemStockID(Val(txtSearch.Tag))
                ' Merging happens only when summarising is on and the parent voucher type is 3, 1,
                ' 18 or 5. A matching row only gets its quantity (8) and free (9) columns
                ' increased. For example, a row with qty 5 plus txtQty 3 becomes 8, and every
                ' other cell of that row is left as it was.
                If mytrans.blnSummariseItemsWhileEntering = True Then
                    If mytrans.MParentVchTypeID = 3 Or mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 18 Or mytrans.MParentVchTypeID = 5 Then
                        If I = -1 Then
                            I = DGVItem.RowCount - 1
                            rowEx = False
                        Else
                            rowEx = True
                            DGVItem.Item(8, I).Value = Val(DGVItem.Item(8, I).Value) + Val(txtQty.Text)
                            DGVItem.Item(9, I).Value = Val(DGVItem.Item(9, I).Value) + Val(txtFree.Text)
                        End If
                    Else
                        I = DGVItem.RowCount - 1
                        rowEx = False
                    End If
                Else
                    I = DGVItem.RowCount - 1
                    rowEx = False
                End If
                ' New-row path: the item goes into the last grid row, index I, and column 1's Tag
                ' gets the stock ID.
                If rowEx = False Then
                    If Not Val(DGVItem.Item(1, I).Tag) = 0 Then
                        AddRow(DGVItem)
                    End If
                    ' Column 0 holds the row index as a serial number.
                    DGVItem.Item(0, I).Value = I
                    DGVItem.Item(1, I).Value = txtSearch.Text.ToString
                    DGVItem.Item(1, I).Tag = Val(txtSearch.Tag)
                    DGVItem.Item(2, I).Value = txtItemName.Text.ToString
                    StrLastAddeddItemForPOleDisplay = txtItemName.Text.ToString
                    DGVItem.Item(2, I).Tag = txtItemName.Tag.ToString
                    If Not txtItemName.Tag Is Nothing Then
                        DGVItem.Item(2, I).Tag = txtItemName.Tag
                    Else
                        DGVItem.Item(2, I).Tag = 0
                    End If

                    ' The HSN code is found in two steps: the item master gives hsnid, then
                    ' tblhsncode gives the code for that hsnid.
                    Dim hsnid As String
                    hsnid = GetTableValue("tblitemmaster", "hsnid", " where itemid=" & Val(txtItemName.Tag))
                    Dim hsncode As String
                    hsncode = GetTableValue("tblhsncode", "hsncode", " where hsnid=" & Val(hsnid))
                    DGVItem.Item(4, I).Value = hsncode

                    ' With more than one unit, batch (3), expiry (5) and MRP come from
                    ' dgvItemMaster column 1, rows 2, 3 and 9. Otherwise they come from the batch
                    ' combo, the expiry picker and txtMRP. cStockMRP always gets the same value as
                    ' cMRP.
                    If cmbUnit.Items.Count > 1 Then
                        DGVItem.Item(3, I).Value = dgvItemMaster.Item(1, 2).Value
                        DGVItem.Item(5, I).Value = dgvItemMaster.Item(1, 3).Value
                        DGVItem.Item(cMRP, I).Value = FormatAmt(Val(Val(dgvItemMaster.Item(1, 9).Value)), DCSApp.Gdecimal)
                        DGVItem.Item(cStockMRP, I).Value = FormatAmt(Val(Val(dgvItemMaster.Item(1, 9).Value)), DCSApp.Gdecimal)
                    Else
                        DGVItem.Item(3, I).Value = cboBatch.Text
                        DGVItem.Item(5, I).Value = dtpexpiry.Text
                        DGVItem.Item(cMRP, I).Value = FormatAmt(Val(txtMRP.Text), DCSApp.Gdecimal)
                        DGVItem.Item(cStockMRP, I).Value = FormatAmt(Val(txtMRP.Text), DCSApp.Gdecimal)
                    End If
                    ' Column 6 takes dgvItemMaster row 10, and its Tag later gets row 15.
                    DGVItem.Item(6, I).Value = dgvItemMaster.Item(1, 10).Value
                    Dim actualRate As Double
                    actualRate = Val(dgvItemMaster.Item(1, 14).Value)
                    DGVItem.Item(7, I).Value = ""

                    DGVItem.Item(8, I).Value = Val(txtQty.Text)
                    DGVItem.Item(9, I).Value = Val(txtFree.Text)
                    'rate calculation
                    DGVItem.Item(10, I).Value = FormatAmt(Val(txtrate.Text))
                    ' The Tag keeps a copy of the formatted entered rate next to the cell value.
                    DGVItem.Item(10, I).Tag = DGVItem.Item(10, I).Value

                    ' Sales rates 1 to 5 and their percentages come straight from the entry boxes.
                    ' Column 18's Tag also keeps txtSrate1Per.Tag, which is reset to 0 below.
                    DGVItem.Item(19, I).Value = FormatAmt(Val(txtSrate1.Text))
                    DGVItem.Item(cSRate2, I).Value = FormatAmt(Val(txtSrate2.Text))
                    DGVItem.Item(cSRate3, I).Value = FormatAmt(Val(txtSrate3.Text))
                    DGVItem.Item(cSRate4, I).Value = FormatAmt(Val(txtSrate4.Text))
                    DGVItem.Item(cSRate5, I).Value = FormatAmt(Val(txtSrate5.Text))
                    DGVItem.Item(18, I).Tag = FormatAmt(Val(txtSrate1Per.Tag))
                    DGVItem.Item(18, I).Value = FormatAmt(Val(txtSrate1Per.Text))
                    DGVItem.Item(20, I).Value = FormatAmt(Val(txtSrate2Per.Text))
                    DGVItem.Item(cSRate3Per, I).Value = FormatAmt(Val(txtSrate3Per.Text))
                    DGVItem.Item(cSRate4Per, I).Value = FormatAmt(Val(txtSrate4Per.Text))
                    DGVItem.Item(cSRate5Per, I).Value = FormatAmt(Val(txtSrate5Per.Text))
                    DGVItem.Item(cBatchMode, I).Value = lblbatchMode.Text

                    ' Columns 11 to 14 hold the rate discount %, the gross value after rate
                    ' discount, the item discount % and the item discount amount.
                    DGVItem.Item(11, I).Value = txtRateDiscPer.Text
                    DGVItem.Item(12, I).Value = FormatAmt(Val(dblGrossValueAfterRateDiscount), DCSApp.Gdecimal)
                    DGVItem.Item(13, I).Value = FormatAmt(Val(txtItemDiscPer.Text), DCSApp.Gdecimal)
                    DGVItem.Item(14, I).Value = FormatAmt(Val(txtItemDiscAmount.Text), DCSApp.Gdecimal)
                    DGVItem.Item(15, I).Value = "BillDisc"
                    DGVItem.Item(ctaxable, I).Value = "dbltaxableValueAfterItemDiscount"
                    DGVItem.Item(ctaxPer, I).Value = FormatAmt(Val(Val(dgvItemMaster.Item(1, 11).Value)), DCSApp.Gdecimal)
                    DGVItem.Item(ctaxPer, I).Value = FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal)
                    ' Column 31 gets the tax amount. The split columns 32 to 34 start at zero
                    ' here.
                    DGVItem.Item(31, I).Value = FormatAmt(Val(dbltaxAmount), DCSApp.Gdecimal)
                    DGVItem.Item(32, I).Value = 0
                    DGVItem.Item(33, I).Value = 0
                    DGVItem.Item(34, I).Value = 0
                    ' Column 35 takes the net amount from txtNetAmount.
                    DGVItem.Item(35, I).Value = FormatAmt(Val(txtNetAmount.Text.ToString), DCSApp.Gdecimal)
                    DGVItem.Item(cItemID, I).Value = txtItemName.Tag
                    DGVItem.Item(cItemID, I).Tag = 0 'dirty
                    ' Column 39 stores 1 for "Inclusive" and 0 for anything else.
                    DGVItem.Item(39, I).Value = IIf(cboTaxInclusive.Text = "Inclusive", 1, 0)
                    DGVItem.Item(40, I).Value = Val(dgvItemMaster.Item(1, 14).Value)
                    ' Columns 16, 36, 40 and the cess-qty, flood-cess, agent-commission and coolie
                    ' columns are copied from dgvItemMaster rows 13, 16, 14, 17, 20, 18 and 19.
                    DGVItem.Item(16, I).Value = Val(dgvItemMaster.Item(1, 13).Value)
                    DGVItem.Item(6, I).Tag = Val(dgvItemMaster.Item(1, 15).Value)
                    DGVItem.Item(36, I).Value = Val(dgvItemMaster.Item(1, 16).Value)
                    ' Cess amount is taxable value × cess % / 100. For example, 1000 taxable at a
                    ' 1% cess gives 10 in column 37.
                    DGVItem.Item(37, I).Value = Val(dbltaxableValueAfterItemDiscount) * Val(dgvItemMaster.Item(1, 16).Value) / 100
                    DGVItem.Item(cCCompCessQty, I).Value = Val(dgvItemMaster.Item(1, 17).Value)
                    DGVItem.Item(cFloodCessPer, I).Value = Val(dgvItemMaster.Item(1, 20).Value)
                    DGVItem.Item(cAgentCommPer, I).Value = Val(dgvItemMaster.Item(1, 18).Value)
                    DGVItem.Item(cCoolie, I).Value = dgvItemMaster.Item(1, 19).Value
                End If
                ' Clearing runs after both the merge and the new-row path. Batch goes back to
                ' "<AutoBatchCode>", units and tags are reset, quantities go to 0, and CALCTOTAL
                ' recomputes totals from the grid.
                txtSearch.Text = ""
                txtTaxPer.Text = ""
                txtMRP.Text = ""
                txtSrate1.Text = ""
                txtSrate1Per.Text = ""
                txtSrate2Per.Text = ""
                txtSrate3Per.Text = ""
                txtSrate4Per.Text = ""
                txtSrate5Per.Text = ""
                txtSrate2.Text = ""
                txtSrate3.Text = ""
                txtSrate4.Text = ""
                txtSrate5.Text = ""
                txtSrate1Per.Tag = 0
                cboBatch.Items.Clear()
                cboBatch.Text = "<AutoBatchCode>"
                lblBatch.Text = "Batch"
                cmbUnit.Items.Clear()
                cmbUnit.Tag = 0 'Qty for txtqty
                cboBatch.Tag = "" ' for multistock
                txtQty.Text = 0
                txtFree.Text = 0
                CALCTOTAL()
            Catch ex As Exception
                MsgBox(Err.Description, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            End Try

            ' A blank row is added only after a new row was written, so a merge leaves the row
            ' count unchanged.
            Try
                If rowEx = False Then
                    AddRow(DGVItem)
                End If
            Catch
                MsgBox(Err.Description, MsgBoxStyle.Information + MsgBoxStyle.OkOnly) : Return False
            End Try

            Try
                txtSearch.Focus()
            Catch ex As Exception
            End Try

            ' Scrolls to and selects the last row. Errors here are ignored so they cannot change
            ' the result.
            Try
                DGVItem.ClearSelection()
                DGVItem.FirstDisplayedScrollingRowIndex = DGVItem.RowCount - 1
                DGVItem.Rows(DGVItem.RowCount - 1).Selected = True
            Catch ex As Exception
            End Try
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Builds a one-sentence offer description. OfferType is matched without regard to case by
    ''' upper-casing both sides. For example, "fixed rate" with FixedRate 50, BuyQty 2 and item X
    ''' gives "Fixed Rate of 50 when you buy 2 Quantities of X". A type not listed returns an empty
    ''' string.
    ''' </summary>
    Private Function generateOfferText(ByVal OfferType As String, ByVal BuyQty As String, ByVal FreeQty As String, ByVal RateDisPer As String, ByVal FixedRate As String, ByVal offerItemCode As String, ByVal SellingItemCode As String, ByVal Rationing As Integer, ByVal BoundaryFromTime As DateTime, ByVal BoundaryToTime As DateTime, ByVal blnSetTimeBoundary As Boolean, ByVal WhenBillAmtGreaterThan As Double) As String
        Dim strRationing As String
        Dim strBillAmount As String
        Try
            Dim strOffer As String = ""
            Dim strTime As String = ""
            ' The limit and bill-amount clauses are added only when their values are positive. For
            ' example, Rationing 3 adds ". Maximum Qty Limited to 3 Units . ".
            If Rationing > 0 Then
                strRationing = ". Maximum Qty Limited to " & Rationing & " Units . "
            End If
            If blnSetTimeBoundary = True Then
                strTime = ""
            End If
            If WhenBillAmtGreaterThan > 0 Then
                strBillAmount = "When Bill Amount Greater than " & WhenBillAmtGreaterThan.ToString
            End If
            Select Case OfferType.ToUpper
                Case "Free Quantity of Same Item".ToUpper
                    strOffer = FreeQty & " " & OfferType & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & strRationing & strBillAmount
                Case "RATE DISCOUNT %".ToUpper
                    strOffer = OfferType & " " & RateDisPer & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & strRationing & strBillAmount
                Case "Fixed Rate".ToUpper
                    strOffer = OfferType & " of " & FixedRate & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & strRationing & strBillAmount
                Case "Free Quantity of Different Item".ToUpper
                    strOffer = "Get " & offerItemCode & " when you buy " & BuyQty & " Quantities  of " & SellingItemCode & strRationing & strBillAmount
            End Select
            Return strOffer
        Catch ex As Exception
        End Try
    End Function

    Private Sub txtSerialNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub txtSerialNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub frmtransaction_ImeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ImeModeChanged

    End Sub

    ''' <summary>
    ''' Shows the DCS12 "Bs" table layouts and effective-date panels when blnVSDate is 1, and the
    ''' DCS10 set otherwise. Only one group is visible at a time.
    ''' </summary>
    Private Sub frmtransaction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If DCSApp.blnVSDate = 1 Then
                TableLayoutPanelDCS12InvBs.Visible = True
                tlpEffectiveDateBs.Visible = True
                tlpEffectiveDate.Visible = False
                tlpStockEffectiveDate.Visible = False
                tlpStockEffectiveDateBs.Visible = True
                TableLayoutPanelDCS10Inv.Visible = False
            Else
                TableLayoutPanelDCS12InvBs.Visible = False
                TableLayoutPanelDCS10Inv.Visible = True
                tlpEffectiveDateBs.Visible = False
                tlpEffectiveDate.Visible = True
                tlpStockEffectiveDate.Visible = True
                tlpStockEffectiveDateBs.Visible = False
            End If
            ' The tax-mode combo gets "Inclusive" and "Exclusive". FillClick compares against the
            ' "Inclusive" text.
            cboTaxInclusive.Items.Clear()
            cboTaxInclusive.AddItem("Inclusive", 0)
            cboTaxInclusive.AddItem("Exclusive", 1)
            Me.Icon = frmMDIParent.Icon
            ' Centres the form in the MDI parent's client area, 30 pixels higher. For example, a
            ' parent 1200 wide with a form 800 wide gives l = 200.
            Dim l As Single = (frmMDIParent.ClientSize.Width - Me.Width) / 2
            Dim t As Single = (frmMDIParent.ClientSize.Height - Me.Height) / 2 - 30
            Me.SetBounds(l, t, Me.Width, Me.Height)
            Me.MdiParent = frmMDIParent
            Me.Icon = frmMDIParent.Icon
            Dim windowstyle As New WindowStyles
            windowstyle.GridDefaultsStyle2(DGVBillSearch)
            Dim lng As New mylanguage
            ' A language-setting failure is reported, but loading continues to hideallpanels.
            ' Other load errors are swallowed by the outer Catch.
            Try
                lng.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            End Try
            hideallpanels()
        Catch ex As Exception

        End Try
    End Sub
#Region "party search"
    ''' <summary>
    ''' Focus on the party search box is handled by the shared textboxgotfocus routine.
    ''' </summary>
    Private Sub txtpartySearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpartySearch.GotFocus
        textboxgotfocus(txtpartySearch)
    End Sub

#End Region

End Class
