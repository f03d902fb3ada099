' Event handlers for the offer entry form. They switch which tab pages are shown for the chosen
' offer basis, and they validate editor fields before writing category point rules, gift voucher
' rules and bill-wise items into their grids. Each grid works as an add-or-update editor. Clicking
' a row's content loads it into the editor fields, records its index in the shared CurRowPos field
' and sets the add button's caption to "Update". The add handler reads that caption to decide
' between overwriting row CurRowPos and appending a new row. Several pairs of numeric boxes
' disable each other, so only one value of each pair can be entered.
Imports System.Data.SqlClient
Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form


    Private Sub RbtnItemCate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnItemCate.CheckedChanged
        Try
            ' Both pages are removed before one is added back, so each tab control ends up holding
            ' only the chosen page, whichever page was showing before. When unchecked, only
            ' tabItemSales is reset; tblItemCategory keeps whatever page it last had.
            If RbtnItemCate.Checked = True Then
                tabItemSales.TabPages.Remove(mTabP2)
                tabItemSales.TabPages.Remove(mTabP1)
                tabItemSales.TabPages.Add(mTabP2)

                tblItemCategory.TabPages.Remove(mTabItem)
                tblItemCategory.TabPages.Remove(mTabCategory)
                tblItemCategory.TabPages.Add(mTabItem)
            Else
                tabItemSales.TabPages.Remove(mTabP2)
                tabItemSales.TabPages.Remove(mTabP1)
                tabItemSales.TabPages.Add(mTabP1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub BtnAddCate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCate.Click
        Try

            ' The checks run in order and stop at the first failure. Val turns blank or
            ' non-numeric text into 0, so an empty box counts as zero.
            If cboCategory.Text = "" Then
                Dim MsgNotification As notifier = New notifier()
                MsgNotification.shownotification("Add Offer", "Please Enter category .... ")
                Exit Sub
            End If
            ' Either the quantity or the sale value must be non-zero. For example, qty "" with
            ' value "500" gives 0 + 500 = 500 and passes, while both blank gives 0 and is
            ' rejected.
            If Val(txtSaleQtyCate.Text) + Val(txtSalesValueCate.Text) = 0 Then
                Dim MsgNotification As notifier = New notifier()
                MsgNotification.shownotification("Add Offer", "Please Enter Offer Quatity or Sale amount ... ")
                Exit Sub
            End If
            If Val(txtPointsCate.Text) = 0 Then
                Dim MsgNotification As notifier = New notifier()
                MsgNotification.shownotification("Add Offer", "Please Enter Offer Point per Sales/Qty ... ")
                Exit Sub
            End If

            ' The caption doubles as the mode flag. "Update" means a row was loaded by
            ' DGVCategoryWiseLaw_CellContentClick, and CurRowPos already points at it.
            If BtnAddCate.Text = "Update" Then

                ' Passes the row being edited so the duplicate check can tell that row apart from
                ' the others. A True result rejects the category and leaves the caption as
                ' "Update" so the user can retry.
                If CheckDuplicateCateCum(Val(cboCategory.ItemData(cboCategory.SelectedIndex)), CurRowPos) = True Then
                    MsgBox("Item already Exist in Offer Please Select another Category", MsgBoxStyle.Information)
                    cboCategory.Focus()

                    Exit Sub
                End If
                ' Resets the caption before the row is written, so the next click goes back to add
                ' mode.
                BtnAddCate.Text = "Add"
            Else
                ' Rows.Count - 2 addresses the row just before the grid's last row. It is set here
                ' before the duplicate check, which in add mode is given 0 rather than this index.
                CurRowPos = DGVCategoryWiseLaw.Rows.Count - 2
                If CheckDuplicateCateCum(Val(cboCategory.ItemData(cboCategory.SelectedIndex)), 0) = True Then
                    MsgBox("Item already Exist in Offer Please Select another Category", MsgBoxStyle.Information)
                    cboCategory.Focus()

                    Exit Sub
                End If
                DGVCategoryWiseLaw.Rows.Add()
                ' Recomputed after Rows.Add. For example, with 3 data rows plus the last row,
                ' Count is 4. After Add, Count is 5 and index 3 is the row just added.
                CurRowPos = DGVCategoryWiseLaw.Rows.Count - 2
            End If

            DGVCategoryWiseLaw.Item("CateName", CurRowPos).Value = cboCategory.Text
            ' The category's ItemData value is kept in the cell Tag, while the visible cell shows
            ' the category text.
            DGVCategoryWiseLaw.Item("CateName", CurRowPos).Tag = Val(cboCategory.ItemData(cboCategory.SelectedIndex))
            DGVCategoryWiseLaw.Item("CateSaleValue", CurRowPos).Value = Val(txtSalesValueCate.Text)
            DGVCategoryWiseLaw.Item("CateQty", CurRowPos).Value = Val(txtSaleQtyCate.Text)
            DGVCategoryWiseLaw.Item("CatePoint", CurRowPos).Value = Val(txtPointsCate.Text)

            Dim DeleteButtonChildRow As DataGridViewButtonCell
            DeleteButtonChildRow = New DataGridViewButtonCell
            ' The cell created on the line above is immediately replaced by the grid's existing
            ' DeleteCate cell. Setting its Value gives that row its "Delete" button caption.
            DeleteButtonChildRow = DGVCategoryWiseLaw.Rows(CurRowPos).Cells("DeleteCate")
            DeleteButtonChildRow.Value = "Delete"
            ' Clears the editor fields only after the row has been written. Early exits skip this,
            ' so rejected input stays visible for correction.
            clearCateGridSide()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub DGVCategoryWiseLaw_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCategoryWiseLaw.CellClick
        Try
            Dim ColName As String = ""
            ' The clicked cell's value is read as text. A delete only happens when it reads
            ' "Delete", which BtnAddCate_Click puts in every row it writes.
            ColName = DGVCategoryWiseLaw.CurrentCell.Value

            ' Column index 4 is the delete column in this grid. The row-count test requires more
            ' than one row before any row is removed.
            If (e.ColumnIndex = 4 And ColName = "Delete") And DGVCategoryWiseLaw.Rows.Count - 1 > 0 Then
                DGVCategoryWiseLaw.Rows.RemoveAt(e.RowIndex)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub DGVCategoryWiseLaw_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCategoryWiseLaw.CellContentClick
        ' A click on a header row (index -1) is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Clicking any column other than the delete column loads that row back into the editor and
        ' switches BtnAddCate into update mode. CurRowPos is the index BtnAddCate_Click will then
        ' overwrite.
        If e.ColumnIndex <> 4 Then
            BtnAddCate.Text = "Update"
            CurRowPos = e.RowIndex
            cboCategory.SelectItem(Val(DGVCategoryWiseLaw.Item("CateName", e.RowIndex).Value))
            txtSalesValueCate.Text = Val(DGVCategoryWiseLaw.Item("CateSaleValue", e.RowIndex).Value)
            txtSaleQtyCate.Text = Val(DGVCategoryWiseLaw.Item("CateQty", e.RowIndex).Value)
            txtPointsCate.Text = Val(DGVCategoryWiseLaw.Item("CatePoint", e.RowIndex).Value)
            cboCategory.Focus()

        End If
    End Sub
    Private Sub chkSetTimeBoundary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSetTimeBoundary.CheckedChanged
        Try
            ' The boundary time pickers and their labels are shown only while the box is checked.
            If chkSetTimeBoundary.Checked Then
                LabelDCS23.Visible = True
                LabelDCS24.Visible = True

                dtpBoundaryFromTime.Visible = True
                dtpBoundaryToTime.Visible = True
            Else
                LabelDCS23.Visible = False
                LabelDCS24.Visible = False

                dtpBoundaryFromTime.Visible = False
                dtpBoundaryToTime.Visible = False
                ' When the boundary is turned off, the pickers are reset to span the whole
                ' application day, from 00:00:00 to 23:59:59. The value is built as a text string
                ' and converted implicitly on assignment to Value.
                dtpBoundaryFromTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") + ",00:00:00"
                dtpBoundaryToTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") + ",23:59:59"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub txtsales_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsales.LostFocus
        ' Sale value and sale quantity are mutually exclusive. A non-zero value here disables the
        ' quantity box, and blanking it back to 0 re-enables it. Both LostFocus and TextChanged
        ' apply the same rule, so the state follows every edit.
        If Val(txtsales.Text) = 0 Then
            txtsaleQty.Enabled = True
        Else
            txtsaleQty.Enabled = False
        End If
    End Sub

    Private Sub txtsales_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsales.TextChanged
        If Val(txtsales.Text) = 0 Then
            txtsaleQty.Enabled = True
        Else
            txtsaleQty.Enabled = False
        End If
    End Sub

    Private Sub txtsaleQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsaleQty.LostFocus
        ' Mirror of the txtsales rule: a non-zero quantity disables the sale value box.
        If Val(txtsaleQty.Text) = 0 Then
            txtsales.Enabled = True
        Else
            txtsales.Enabled = False
        End If
    End Sub

    Private Sub txtsaleQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsaleQty.TextChanged
        If Val(txtsaleQty.Text) = 0 Then
            txtsales.Enabled = True
        Else
            txtsales.Enabled = False
        End If
    End Sub

    Private Sub txtSalesValueCate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesValueCate.LostFocus
        ' Same mutual exclusion for the category editor. A non-zero category sale value disables
        ' the category quantity box, which matches the "quantity or value" check in
        ' BtnAddCate_Click.
        If Val(txtSalesValueCate.Text) = 0 Then
            txtSaleQtyCate.Enabled = True
        Else
            txtSaleQtyCate.Enabled = False
        End If
    End Sub

    Private Sub txtSalesValueCate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesValueCate.TextChanged
        If Val(txtSalesValueCate.Text) = 0 Then
            txtSaleQtyCate.Enabled = True
        Else
            txtSaleQtyCate.Enabled = False
        End If
    End Sub

    Private Sub txtSaleQtyCate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSaleQtyCate.LostFocus
        ' A non-zero category quantity disables the category sale value box.
        If Val(txtSaleQtyCate.Text) = 0 Then
            txtSalesValueCate.Enabled = True
        Else
            txtSalesValueCate.Enabled = False
        End If
    End Sub

    Private Sub txtSaleQtyCate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSaleQtyCate.TextChanged
        If Val(txtSaleQtyCate.Text) = 0 Then
            txtSalesValueCate.Enabled = True
        Else
            txtSalesValueCate.Enabled = False
        End If
    End Sub
    Private Sub txtWhenBillAmtGreaterThan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWhenBillAmtGreaterThan.KeyDown
        ' Enter moves focus away from the bill amount box onto LabelDCS5.
        If e.KeyCode = Keys.Enter Then LabelDCS5.Focus()
    End Sub


    Private Sub chkGiftCategoryWise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGiftCategoryWise.CheckedChanged
        chkGiftCategoryWise.Checked = False
        If chkGiftCategoryWise.Checked = True Then
            LabelDCS53.Visible = True
            LabelDCS54.Visible = True
            LabelDCS55.Visible = True
            cboGiftCate.Visible = True
            txtGiftEligibilityBuyAmt.Visible = True
            txtGiftVoucherDiscountAmt.Visible = True
            btnGift.Visible = True
            DGVGiftVoucher.Visible = True
            txtEligibilityBillAmount.Text = 0
            txtEligibilityBillAmount.Enabled = False

        Else
            LabelDCS53.Visible = False
            LabelDCS54.Visible = False
            LabelDCS55.Visible = False
            LabelDCS56.Visible = False
            cboGiftCate.Visible = False
            LabelDCS59.Visible = False
            txtGiftEligibilityBuyAmt.Visible = False
            txtGiftVoucherDiscountAmt.Visible = False
            txtGiftVoucherDiscountPer.Visible = False
            btnGift.Visible = False
            DGVGiftVoucher.Visible = False
            txtEligibilityBillAmount.Enabled = True
            cboOfferGroup.Visible = False

        End If
    End Sub

    Private Sub btnGift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGift.Click
        Try

            ' Gift rows need a category, a discount given as either an amount or a percentage, and
            ' a non-zero eligibility buy amount. The checks stop at the first failure.
            If cboGiftCate.Text = "" Then
                Dim MsgNotification As notifier = New notifier()
                MsgNotification.shownotification("Add Offer", "Please Enter category .... ")
                Exit Sub
            End If
            ' For example, amount 0 and percentage 10 gives 10 and passes. Both blank gives 0 and
            ' is rejected.
            If Val(txtGiftVoucherDiscountAmt.Text) + Val(txtGiftVoucherDiscountPer.Text) = 0 Then
                Dim MsgNotification As notifier = New notifier()
                MsgNotification.shownotification("Add Offer", "Please Enter Offer Discount Per or Discount amount ... ")
                Exit Sub
            End If
            If Val(txtGiftEligibilityBuyAmt.Text) = 0 Then
                Dim MsgNotification As notifier = New notifier()
                MsgNotification.shownotification("Add Offer", "Please Enter Offer Eligibility Buy Amount ... ")
                Exit Sub
            End If

            ' Mode is read from the caption, as in BtnAddCate_Click. In update mode CurRowPos was
            ' set by DGVGiftVoucher_CellContentClick.
            If btnGift.Text = "Update" Then


                If CheckDuplicateGiftCum(Val(cboGiftCate.ItemData(cboGiftCate.SelectedIndex)), CurRowPos) = True Then
                    MsgBox("Item already Exist in Offer Please Select another Category", MsgBoxStyle.Information)
                    cboGiftCate.Focus()

                    Exit Sub
                End If

                ' The offer group is upper-cased before the group check, so groups typed in
                ' different letter case compare as one. A False result rejects the row with a
                ' request to use the same amounts as the group's existing rows.
                If CheckGroupOfferSalesvalue(UCase(cboOfferGroup.Text), CurRowPos) = False Then
                    MsgBox("Offer Group already Exist in Offer Please Enter Same Amounts", MsgBoxStyle.Information)
                    txtGiftEligibilityBuyAmt.Focus()

                    Exit Sub
                End If

                btnGift.Text = "Add"
            Else
                ' Same row arithmetic as the category grid. Rows.Count - 2 is the row before the
                ' last, and it is recomputed after Rows.Add to point at the new row.
                CurRowPos = DGVGiftVoucher.Rows.Count - 2
                If CheckDuplicateGiftCum(Val(cboGiftCate.ItemData(cboGiftCate.SelectedIndex)), 0) = True Then
                    MsgBox("Item already Exist in Offer Please Select another Category", MsgBoxStyle.Information)
                    cboGiftCate.Focus()

                    Exit Sub
                End If

                ' In add mode both checks are given 0 as the row argument instead of a row index.
                If CheckGroupOfferSalesvalue(UCase(cboOfferGroup.Text), 0) = False Then
                    MsgBox("Offer Group already Exist in Offer Please Enter Same Amounts", MsgBoxStyle.Information)
                    txtGiftEligibilityBuyAmt.Focus()

                    Exit Sub
                End If

                DGVGiftVoucher.Rows.Add()
                CurRowPos = DGVGiftVoucher.Rows.Count - 2

            End If

            DGVGiftVoucher.Item("CategoryName", CurRowPos).Value = cboGiftCate.Text
            ' The category's ItemData value goes in the cell Tag, and
            ' DGVGiftVoucher_CellContentClick copies it back into cboGiftCate.Tag when the row is
            ' reloaded.
            DGVGiftVoucher.Item("CategoryName", CurRowPos).Tag = Val(cboGiftCate.ItemData(cboGiftCate.SelectedIndex))
            DGVGiftVoucher.Item("EligibilityBuyAmount", CurRowPos).Value = Val(txtGiftEligibilityBuyAmt.Text)
            DGVGiftVoucher.Item("GiftVoucherDiscountAmount", CurRowPos).Value = Val(txtGiftVoucherDiscountAmt.Text)
            DGVGiftVoucher.Item("GiftVoucherDiscountPer", CurRowPos).Value = Val(txtGiftVoucherDiscountPer.Text)
            ' The group is stored upper-cased, matching the form the group check was given.
            DGVGiftVoucher.Item("OfferGroup", CurRowPos).Value = UCase(cboOfferGroup.Text)
            Dim DeleteButtonChildRow As DataGridViewButtonCell
            DeleteButtonChildRow = New DataGridViewButtonCell
            DeleteButtonChildRow = DGVGiftVoucher.Rows(CurRowPos).Cells("DeleteGift")
            DeleteButtonChildRow.Value = "Delete"
            ' The editor is cleared only after a successful write. Every rejection above exits
            ' first and keeps the entered values.
            clearGiftGridSide()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub DGVGiftVoucher_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGiftVoucher.CellClick
        Try
            Dim ColName As String = ""
            ColName = DGVGiftVoucher.CurrentCell.Value

            ' In this grid the delete column is at index 5. The text must read "Delete", and more
            ' than one row must be present before the clicked row is removed.
            If (e.ColumnIndex = 5 And ColName = "Delete") And DGVGiftVoucher.Rows.Count - 1 > 0 Then
                DGVGiftVoucher.Rows.RemoveAt(e.RowIndex)


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub DGVGiftVoucher_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGiftVoucher.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Any column except the delete column loads the row into the gift editor, sets btnGift to
        ' "Update" and stores the row index in CurRowPos for btnGift_Click.
        If e.ColumnIndex <> 5 Then
            btnGift.Text = "Update"
            CurRowPos = e.RowIndex

            ' The category is restored by text, with its id restored from the cell Tag, rather
            ' than by selecting a list index.
            cboGiftCate.Text = DGVGiftVoucher.Item("CategoryName", e.RowIndex).Value
            cboGiftCate.Tag = DGVGiftVoucher.Item("CategoryName", e.RowIndex).Tag
            txtGiftEligibilityBuyAmt.Text = Val(DGVGiftVoucher.Item("EligibilityBuyAmount", e.RowIndex).Value)
            txtGiftVoucherDiscountAmt.Text = Val(DGVGiftVoucher.Item("GiftVoucherDiscountAmount", e.RowIndex).Value)
            txtGiftVoucherDiscountPer.Text = Val(DGVGiftVoucher.Item("GiftVoucherDiscountPer", e.RowIndex).Value)
            cboOfferGroup.Text = UCase(DGVGiftVoucher.Item("OfferGroup", e.RowIndex).Value)
            cboGiftCate.Focus()

        End If
    End Sub
    Private Sub lstCostCentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCostCentre.SelectedIndexChanged

    End Sub

    Private Sub txtGiftVoucherDiscountAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGiftVoucherDiscountAmt.TextChanged
        ' Gift discount amount and discount percentage are mutually exclusive. A non-zero entry in
        ' one disables the other, matching the amount-or-percentage check in btnGift_Click.
        If Val(txtGiftVoucherDiscountAmt.Text) = 0 Then
            txtGiftVoucherDiscountPer.Enabled = True
        Else
            txtGiftVoucherDiscountPer.Enabled = False
        End If
    End Sub

    Private Sub txtGiftVoucherDiscountPer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGiftVoucherDiscountPer.TextChanged
        If Val(txtGiftVoucherDiscountPer.Text) = 0 Then
            txtGiftVoucherDiscountAmt.Enabled = True
        Else
            txtGiftVoucherDiscountAmt.Enabled = False
        End If
    End Sub

    Private Sub RbtnCategory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnCategory.CheckedChanged
        ' Shows mTabP2 on tabItemSales, as RbtnItemCate_CheckedChanged does, but puts mTabCategory
        ' rather than mTabItem on tblItemCategory. Each page is removed before one is re-added, so
        ' only one page remains.
        If RbtnCategory.Checked = True Then

            tabItemSales.TabPages.Remove(mTabP2)
            tabItemSales.TabPages.Remove(mTabP1)
            tabItemSales.TabPages.Add(mTabP2)

            tblItemCategory.TabPages.Remove(mTabItem)
            tblItemCategory.TabPages.Remove(mTabCategory)
            tblItemCategory.TabPages.Add(mTabCategory)

        Else
            tabItemSales.TabPages.Remove(mTabP2)
            tabItemSales.TabPages.Remove(mTabP1)
            tabItemSales.TabPages.Add(mTabP1)

        End If

    End Sub

    Private Sub LabelDCS46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDCS46.Click

    End Sub
    Private Sub txtOfferStartDaysFromInvdate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOfferStartDaysFromInvdate.TextChanged
        Try
            ' Day offsets counted from the invoice date take the place of the fixed validity
            ' dates. For example, start 0 and end 7 sum to 7, which disables both date pickers.
            ' Clearing both boxes brings the sum back to 0 and enables the pickers again.
            If Val(txtOfferStartDaysFromInvdate.Text) + Val(txtOfferEndDaysFromInvdate.Text) > 0 Then
                dtpValidityEndDate.Enabled = False
                dtpValidityStartDate.Enabled = False
            Else
                dtpValidityEndDate.Enabled = True
                dtpValidityStartDate.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
    Private Sub txtOfferEndDaysFromInvdate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOfferEndDaysFromInvdate.TextChanged
        ' Delegates to the start-days handler, so a change in either box re-evaluates the same
        ' combined sum.
        txtOfferStartDaysFromInvdate_TextChanged(sender, e)
    End Sub

    Private Sub TabOffer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabOffer.SelectedIndexChanged

    End Sub

    Private Sub TableLayoutPanelDCS1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanelDCS1.Paint

    End Sub
    Private Sub txtGiftVchAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGiftVchAmt.TextChanged
        ' Voucher amount and voucher percentage disable each other whenever one holds a non-zero
        ' value.
        If Val(txtGiftVchAmt.Text) = 0 Then
            txtGiftVchPer.Enabled = True
        Else
            txtGiftVchPer.Enabled = False

        End If
    End Sub

    Private Sub txtGiftVchPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGiftVchPer.TextChanged
        If Val(txtGiftVchPer.Text) = 0 Then
            txtGiftVchAmt.Enabled = True
        Else
            txtGiftVchAmt.Enabled = False

        End If
    End Sub
    Private Sub txtnoqtyoffer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnoqtyoffer.MouseHover

    End Sub
    Private Sub txtMaxRedeemablePoints_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxRedeemablePoints.TextChanged

    End Sub

    Private Sub txtDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscount.TextChanged

    End Sub

    Private Sub btnbillwiseadditemtogrid_Click(sender As Object, e As EventArgs) Handles btnbillwiseadditemtogrid.Click
        Try


            ' Same caption-driven add-or-update flow as the other grids. The caption is reset to
            ' "Add Template to Grid" rather than "Add" once an update passes the duplicate check.
            If btnbillwiseadditemtogrid.Text = "Update" Then
                ' The item id comes from txtbillwiseitem.Tag through Val, so an empty Tag is
                ' checked as item 0.
                If CheckDuplicateItem(Val(txtbillwiseitem.Tag), CurRowPos) = True Then
                    MsgBox("Item already Exist in Offer Please Select another item", MsgBoxStyle.Information)
                    txtbillwiseitem.Focus()
                    Exit Sub
                End If
                btnbillwiseadditemtogrid.Text = "Add Template to Grid"
            Else
                ' Rows.Count - 2 marks the row before the last, both before and after Rows.Add, so
                ' CurRowPos ends on the newly added row.
                CurRowPos = dgvbillwiseitem.Rows.Count - 2
                If CheckDuplicateItem(Val(txtbillwiseitem.Tag), 0) = True Then
                    MsgBox("Item already Exist in Offer Please Select another item", MsgBoxStyle.Information)
                    txtbillwiseitem.Focus()
                    Exit Sub
                End If
                dgvbillwiseitem.Rows.Add()
                CurRowPos = dgvbillwiseitem.Rows.Count - 2
            End If

            ' This grid is addressed by column index rather than column name. Columns 0 to 3 hold
            ' the item text, fixed rate, free quantity and bill amount threshold, and the delete
            ' button sits at index 4.
            dgvbillwiseitem.Item(0, CurRowPos).Value = txtbillwiseitem.Text
            dgvbillwiseitem.Item(2, CurRowPos).Value = Val(txtbillwisefreeqty.Text)
            dgvbillwiseitem.Item(1, CurRowPos).Value = Val(txtbillwiseitemratefixed.Text)
            ' The bill amount threshold is stored as raw text, unlike the other numeric cells,
            ' which go through Val.
            dgvbillwiseitem.Item(3, CurRowPos).Value = txtbillwiseamountgreaterthan.Text
            dgvbillwiseitem.Item(5, CurRowPos).Value = txtbillwiseitem.Tag
            dgvbillwiseitem.Item(6, CurRowPos).Value = txtbillwiseitem.Tag
            dgvbillwiseitem.Item(7, CurRowPos).Value = Val(txtbillwiseitem.Text)

            Dim DeleteButtonChildRow As New DataGridViewButtonCell
            ' Column 4's existing cell replaces the new button cell and gets the "Delete" caption.
            ' Unlike the category and gift handlers, the editor fields are not cleared after the
            ' row is written.
            DeleteButtonChildRow = dgvbillwiseitem.Rows(CurRowPos).Cells(4)
            DeleteButtonChildRow.Value = "Delete"

        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly)
        End Try
    End Sub

End Class
