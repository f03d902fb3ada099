' Loads one saved offer into the offer-setup form, or resets the form for a new offer, and
' converts the weekday checkboxes to and from a stored string. LoadWindow fills the lookup lists
' and calls ClearControl to reset every field, rebuild the tab pages and reset the grids. In edit
' mode it then reads the offer header, item rows, cumulative rules, gift vouchers and bill-wise
' rules by the offer ID. GetSetDayBoundary, with clearDayBoundary, moves the weekday state between
' the checkboxes in Tlpdayboundary and a string. mytrans and the tab-page fields are form-level
' state shared with other members.
Partial Public Class frmOffers
    Inherits Form

    '!*******************************************************************************
    '!Ver 2.7.7163.36483
    '! Description  : This function load data
    '! Arguments    : VchType (string),blnedit(Boolean),refID(long),AdnlRefNo(String),blnSupressUserPermissoion(Boolean)
    '! Return Type  : Boolean
    '******************************************************************************
    Public Function LoadWindow(VchType As String, blnedit As Boolean, Optional refID As Long = -1,
            Optional AdnlRefNO As String = "", Optional blnSupressUserPermission As Boolean = False, Optional VchtypeID As Long = 1, Optional ParentVchTypeID As Long = 1, Optional ItemID As Integer = -1, Optional blnNoStartTrans As Boolean = False) As Boolean
        Dim indx As Integer, k As Integer
        ' The lookup lists are filled before ClearControl runs, because ClearControl sets
        ' cboreachingTarget and cboTypeofoffer by index. The offer-group list returns 0 for every
        ' ID, so only its group text is meaningful.
        loadcontrol(lstCostCentre, "Select CCID,CCName from tblCostCentre order by CCid ", False, False, True, False)
        loadcontrol(cboCategory, "Select CategoryId,Category from tblcategories order by Category ", False, False, True, False)
        loadcontrol(cboGiftCate, "Select CategoryId,Category from tblcategories order by Category ", False, False, True, False)
        loadcontrol(cboOfferGroup, "Select distinct 0 as CategoryId,OfferGroup from tblOfferGift order by OfferGroup ", False, False, True, False)
        MblnEditMode = blnedit
        indx = 0 : k = 0
        ' ClearControl resets every field and grid and rebuilds the tab pages. A new offer
        ' therefore starts from defaults, and an edited offer is filled on top of that clean
        ' state.
        ClearControl()
        dvgData.Rows.Clear()
        mytrans.MVchTypeID = VchtypeID
        mytrans.BlnEditMode = blnedit
        RbtnSalesValue.Checked = True
        ' Setting Checked to a value it already has raises no CheckedChanged event. The handler is
        ' therefore called directly so its layout always applies, even when the button was already
        ' checked.
        RbtnSalesValue_CheckedChanged(New Object, New EventArgs)
        chkGiftCategoryWise.Checked = False
        Try
            If MblnEditMode = True Then
                ' The left joins return one row per item or cumulative line, repeating the offer
                ' header on each row. Header fields are read from the first row, and the loop
                ' further down walks all the rows.
                rs1.Open("select *  from tbloffer O left join tblOfferItems  I on O.iD = I.ID left Join tblOfferCumilativeItems C on c.Id = O.ID where  O.ID =" & refID)
                If rs1.RecordCount > 0 Then
                    txtsalesvalue.Text = rs1("SalesValue")
                    txtpoints.Text = rs1("POintsperSalesValue")
                    txttargetpoint.Text = rs1("TargetPoints")
                    cboreachingTarget.Text = rs1("WhatToDoOntarget")
                    txtDiscount.Text = rs1("DiscountAmount")
                    txtPointsValue.Text = rs1("PointsValue")
                    txtOfferName.Text = rs1("OfferName")
                    ' Val turns the ID into a number, and the number is kept in the Tag. The
                    ' offer's identity then lives on txtOfferName.
                    txtOfferName.Tag = Val(rs1("ID"))
                    txtvchNo.Text = rs1("vchno")
                    dtpFrom.Value = rs1("OfferStartDate")
                    dtpto.Value = rs1("OfferEndDate")
                    txtDiscountPer.Text = rs1("Discountpercentage")
                    ' Flags stored as numbers are passed through ToString and Val, so a null
                    ' column reads as 0 and leaves the box unchecked.
                    If Val(rs1("BlnDefaultOffer").ToString) = 0 Then
                        ChkDefaultOffer.Checked = False
                    Else
                        ChkDefaultOffer.Checked = True
                    End If
                    If Val(rs1("ActiveStatus").ToString) = 0 Then
                        tgsActive.Checked = False
                    Else
                        tgsActive.Checked = True
                    End If
                    ' The stored mode value picks one of three radio buttons. 2 selects
                    ' item-category, 0 selects sales value and 1 selects category. Each branch
                    ' calls its handler directly, so the layout for that mode is applied even if
                    ' no event fires. Any other value leaves the sales-value mode set earlier.
                    If Val(rs1("blnSaleCateWise").ToString) = 2 Then
                        RbtnItemCate.Checked = True
                        RbtnSalesValue.Checked = False
                        RbtnCategory.Checked = False
                        RbtnItemCate_CheckedChanged(New Object, New EventArgs)
                    ElseIf Val(rs1("blnSaleCateWise").ToString) = 0 Then
                        RbtnItemCate.Checked = False
                        RbtnSalesValue.Checked = True
                        RbtnCategory.Checked = False
                        RbtnSalesValue_CheckedChanged(New Object, New EventArgs)
                    ElseIf Val(rs1("blnSaleCateWise").ToString) = 1 Then
                        RbtnItemCate.Checked = False
                        RbtnSalesValue.Checked = False
                        RbtnCategory.Checked = True

                        RbtnCategory_CheckedChanged(New Object, New EventArgs)
                    End If
                    lstCostCentre.SelectItem(rs1.fields("CCID"), False)

                    If Val(rs1("SetTimeBoundary").ToString) = 0 Then
                        chkSetTimeBoundary.Checked = False
                    Else
                        chkSetTimeBoundary.Checked = True
                    End If

                    ' An empty stored time falls back to the application date plus the current
                    ' hour and minute, without zero padding. For example, at 9:07 the text ends in
                    ' ",9:7" before it is converted to a date.
                    If rs1("BoundaryFromTime") = "" Then dtpBoundaryFromTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString Else dtpBoundaryFromTime.Value = rs1("BoundaryFromTime")
                    dtpBoundaryToTime.Value = IIf(rs1("BoundaryToTime") = "", Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString, rs1("BoundaryToTime"))
                    ' Set mode applies the stored day string to the checkboxes. The call just
                    ' below reads the checkboxes back in get mode, joined with "|", to build the
                    ' button caption.
                    GetSetDayBoundary(False, rs1("DayBoundary"))
                    If chkSetTimeBoundary.Checked = True Then
                        btnTimeBoundary.Text = Format(dtpBoundaryFromTime.Value, "HH:mm:ss") & " - " & Format(dtpBoundaryToTime.Value, "HH:mm:ss")
                    Else
                        btnTimeBoundary.Text = "None"
                    End If
                    'btnDayBoundary
                    Dim StrDayBoundary As String = ""
                    StrDayBoundary = GetSetDayBoundary(True)
                    If StrDayBoundary = "" Then
                        btnDayBoundary.Text = "None"
                    Else
                        btnDayBoundary.Text = StrDayBoundary
                    End If

                    ' Either a redeemable category or a nonzero maximum of redeemable points
                    ' switches the offer type to index 4. The category checklist is then loaded
                    ' and the stored selection applied.
                    If rs1("RedeemableCategoryID") <> "" Or rs1("MaxRedeemablePoints") <> 0 Then
                        cboTypeofoffer.SelectedIndex = 4
                        loadcontrol(chkCategory, "Select Distinct CategoryID,Category From tblCategories", False, False, True, False)
                        chkCategory.SelectItem(rs1("RedeemableCategoryID"), False)
                        txtMaxRedeemablePoints.Text = rs1("MaxRedeemablePoints")
                    End If
                    indx = 0
                    dvgData.Rows.Clear()
                    ' Rows with an empty SellingStockID come from the left join when the offer has
                    ' no item lines, so they add nothing. The grid was just cleared, so indx
                    ' always equals the index of the row just added.
                    While Not rs1.eof
                        If rs1.fields("SellingStockID").ToString <> "" Then
                            dvgData.Rows.Add()
                            ' Only the item IDs are stored, so each display name is looked up
                            ' separately in tblItemMaster. The raw IDs and stock IDs are kept in
                            ' hidden cells.
                            dvgData.Rows.Item(indx).Cells("SellingItem").Value = GetTableValue("tblItemMaster", "ItemName", "Where itemid =" & Val(rs1.fields("SellingItemId").ToString))
                            dvgData.Rows.Item(indx).Cells("OfferedItem").Value = GetTableValue("tblItemMaster", "ItemName", "Where itemid =" & Val(rs1.fields("OfferItemId").ToString))
                            dvgData.Rows.Item(indx).Cells("NoofQtyBuy").Value = rs1.fields("BuyQty").ToString
                            dvgData.Rows.Item(indx).Cells("Rationing").Value = rs1.fields("Maxrationing").ToString
                            dvgData.Rows.Item(indx).Cells("TypeOfOffer").Value = rs1.fields("OfferType").ToString
                            dvgData.Rows.Item(indx).Cells("NoofFree").Value = rs1.fields("FreeQty").ToString
                            dvgData.Rows.Item(indx).Cells("RateDiscountPer").Value = rs1.fields("RateDisPer").ToString
                            dvgData.Rows.Item(indx).Cells("RateAmount").Value = rs1.fields("FixedRate").ToString
                            dvgData.Rows.Item(indx).Cells("BillAmt").Value = rs1.fields("WhenBillAmtGreaterThan").ToString
                            dvgData.Rows.Item(indx).Cells("SellingItemId").Value = rs1.fields("SellingItemId").ToString
                            dvgData.Rows.Item(indx).Cells("OfferItemId").Value = rs1.fields("OfferItemId").ToString
                            dvgData.Rows.Item(indx).Cells("SellingItemStockId").Value = rs1.fields("SellingStockID").ToString
                            dvgData.Rows.Item(indx).Cells("OfferStockID").Value = rs1.fields("OfferStockID").ToString
                            dvgData.Rows.Item(indx).Cells("Delete").Value = "Delete"
                            indx = indx + 1
                        End If
                        rs1.MoveNext()
                    End While
                End If

                'Item Wise ----------------------------
                rs2.Open("select c.SalesValue as OnSalesValue , *  from tbloffer O Left Join tblOfferCumilativeItems C on c.Id = O.ID where  O.ID =" & refID)
                ' indx counts rows in the item-wise grid and k counts rows in the category-wise
                ' grid. Rows from one result set go to either grid depending on TypeId.
                indx = 0 : k = 0
                DGVItemWiseLaw.Rows.Clear()
                DGVCategoryWiseLaw.Rows.Clear()
                While Not rs2.eof
                    If rs2.fields("TypeId").ToString <> "" And rs2.fields("TypeId").ToString = "ItemWise" Then
                        DGVItemWiseLaw.Rows.Add()
                        DGVItemWiseLaw.Rows.Item(indx).Cells("ItemName").Value = GetTableValue("tblItemMaster", "ItemName", "Where itemid =" & Val(rs2.fields("ItemCategoryID").ToString))
                        DGVItemWiseLaw.Rows.Item(indx).Cells("PRate").Value = rs2.fields("Prate").ToString
                        DGVItemWiseLaw.Rows.Item(indx).Cells("MRP").Value = rs2.fields("MRP").ToString
                        DGVItemWiseLaw.Rows.Item(indx).Cells("OnSalesValue").Value = rs2.fields("OnSalesValue").ToString
                        DGVItemWiseLaw.Rows.Item(indx).Cells("OnQty").Value = rs2.fields("SaleQty").ToString
                        DGVItemWiseLaw.Rows.Item(indx).Cells("Points").Value = rs2.fields("PointPerSaleValueQty").ToString
                        ' The Tag is set to 0 and then overwritten with ItemCategoryID. That ID is
                        ' the value kept for the row, while the cell shows the looked-up name.
                        DGVItemWiseLaw.Rows(indx).Cells("ItemName").Tag = 0
                        DGVItemWiseLaw.Rows.Item(indx).Cells("ItemName").Tag = rs2.fields("ItemCategoryID").ToString

                        Dim tmp24 As New DataGridViewButtonCell
                        ' The DataGridViewButtonCell created on the line above is replaced by the
                        ' grid's existing cell. Only the caption of that existing cell is set.
                        tmp24 = DGVItemWiseLaw.Rows.Item(indx).Cells("DeleteRow")
                        tmp24.Value = "Delete"
                        indx = indx + 1
                    End If
                    If rs2.fields("TypeId").ToString <> "" And rs2.fields("TypeId").ToString = "CategoryWise" Then

                        DGVCategoryWiseLaw.Rows.Add()
                        ' For category-wise rows, ItemCategoryID holds a category ID, so the name
                        ' is looked up in tblCategories rather than in the item master.
                        DGVCategoryWiseLaw.Rows.Item(k).Cells("CateName").Value = GetTableValue("tblCategories", "Category", "Where CategoryId =" & Val(rs2.fields("ItemCategoryID").ToString))
                        DGVCategoryWiseLaw.Rows.Item(k).Cells("CateSaleValue").Value = rs2.fields("OnSalesValue").ToString
                        DGVCategoryWiseLaw.Rows.Item(k).Cells("CateQty").Value = rs2.fields("SaleQty").ToString
                        DGVCategoryWiseLaw.Rows.Item(k).Cells("CatePoint").Value = rs2.fields("PointPerSaleValueQty").ToString
                        DGVCategoryWiseLaw.Rows(k).Cells("CateName").Tag = 0
                        DGVCategoryWiseLaw.Rows.Item(k).Cells("CateName").Tag = rs2.fields("ItemCategoryID").ToString

                        Dim tmp24 As New DataGridViewButtonCell
                        tmp24 = DGVCategoryWiseLaw.Rows.Item(k).Cells("DeleteCate")
                        tmp24.Value = "Delete"
                        k = k + 1
                    End If
                    rs2.MoveNext()
                End While

                rs3.Open("select * from tblOfferGift  where  ID =" & refID)
                indx = 0
                DGVGiftVoucher.Rows.Clear()
                ' The header fields are rewritten on every gift row, so the last row's values are
                ' what remain. A grid row is added only for rows flagged category-wise (1).
                While Not rs3.eof
                    If Val(rs3("GiftCategoryWise").ToString) = 0 Then
                        chkGiftCategoryWise.Checked = False
                    Else
                        chkGiftCategoryWise.Checked = True
                    End If
                    txtGiftVchPer.Text = rs3("GiftVoucherDiscPer")
                    txtGiftVoucherName.Tag = rs3("offergiftID")
                    txtVchNoPrefix.Text = rs3("VchNoPrefix")
                    dtpValidityStartDate.Value = rs3("ValidityStartDate")
                    dtpValidityEndDate.Value = rs3("ValidityEndDate")
                    txtGiftVoucherName.Text = rs3("GiftVoucherName")
                    TxtGiftWhenBillAmtGreater.Text = rs3("GiftWhenBillAmtGreater")
                    txtGiftVchAmt.Text = rs3("GiftVchAmt")
                    txtEligibilityBillAmount.Text = rs3("EligibilityBillAmount")
                    txtGiftDescription.Text = rs3("GiftDescription")
                    txtOfferStartDaysFromInvdate.Text = rs3("OfferStartDaysFromInvdate")
                    ' The same text box receives the start-days value and then the end-days value,
                    ' so the end-days value is what it shows.
                    txtOfferStartDaysFromInvdate.Text = rs3("OfferEndDaysFromInvdate")
                    If Val(rs3.fields("GiftCategoryWise").ToString) = 1 Then
                        DGVGiftVoucher.Rows.Add()
                        DGVGiftVoucher.Rows.Item(indx).Cells("CategoryName").Value = GetTableValue("tblCategories", "Category", "Where CategoryId =" & Val(rs3.fields("GiftCategoryID").ToString))
                        DGVGiftVoucher.Rows.Item(indx).Cells("EligibilityBuyAmount").Value = rs3.fields("GiftEligibilityBuyAmt").ToString
                        DGVGiftVoucher.Rows.Item(indx).Cells("GiftVoucherDiscountAmount").Value = rs3.fields("GiftVoucherDiscountAmt").ToString
                        DGVGiftVoucher.Rows.Item(indx).Cells("GiftVoucherDiscountPer").Value = rs3.fields("GiftVoucherDiscountPer").ToString
                        DGVGiftVoucher.Rows(indx).Cells("CategoryName").Tag = 0
                        ' The category ID is kept as a number in the Tag, and the offer group is
                        ' stored uppercased.
                        DGVGiftVoucher.Rows.Item(indx).Cells("CategoryName").Tag = Val(rs3.fields("GiftCategoryID").ToString)
                        DGVGiftVoucher.Rows.Item(indx).Cells("OfferGroup").Value = rs3.fields("OfferGroup").ToString.ToUpper
                        Dim tmpRow As New DataGridViewButtonCell
                        tmpRow = DGVGiftVoucher.Rows.Item(indx).Cells("DeleteGift")
                        tmpRow.Value = "Delete"
                        indx = indx + 1
                    End If
                    rs3.MoveNext()
                End While

                'single bill wise
                dgvbillwiseitem.Rows.Clear()
                txtbillwiseamountgreaterthan.Text = ""
                txtbillwisecashdiscamt.Text = ""
                txtbillwisecashdiscper.Text = ""
                ' Each bill-wise discount row selects offer type index 1 and loads the threshold
                ' and the cash discount. With several rows, the last one wins.
                rs3.Open("select * from tblofferbillwisedisc  where  ID =" & refID)
                While Not rs3.eof
                    cbobilltypeofoffer.SelectedIndex = 1
                    txtbillwiseamountgreaterthan.Text = rs3("whenbillamtgreaterthan")
                    txtbillwisecashdiscper.Text = rs3("CashDiscPer")
                    txtbillwisecashdiscamt.Text = rs3("CashDiscAmount")
                    rs3.MoveNext()
                End While
                indx = 0
                ' Item rows are loaded after the discount rows. If any item row exists it sets the
                ' offer type to index 0 and overwrites the threshold, so items take precedence
                ' over a cash discount.
                rs3.Open("select * from tblofferbillwiseitem  where  ID =" & refID)
                While Not rs3.eof
                    cbobilltypeofoffer.SelectedIndex = 0
                    dgvbillwiseitem.Rows.Add()
                    ' Grid columns are addressed by position here. 0 to 3 are name, fixed rate,
                    ' free qty and threshold, 4 is the delete caption, 5 is the item ID, and 6 and
                    ' 7 both receive SellingStockID.
                    dgvbillwiseitem.Rows.Item(indx).Cells(0).Value = GetTableValue("tblItemMaster", "ItemName", "Where itemid =" & Val(rs3.fields("SellingItemId").ToString))
                    dgvbillwiseitem.Rows.Item(indx).Cells(1).Value = rs3.fields("fixedrate").ToString
                    dgvbillwiseitem.Rows.Item(indx).Cells(2).Value = rs3.fields("freeqty").ToString
                    dgvbillwiseitem.Rows.Item(indx).Cells(3).Value = rs3.fields("WhenBillAmtGreaterThan").ToString
                    txtbillwiseamountgreaterthan.Text = rs3.fields("WhenBillAmtGreaterThan").ToString
                    dgvbillwiseitem.Rows.Item(indx).Cells(4).Value = "Delete"
                    dgvbillwiseitem.Rows.Item(indx).Cells(5).Value = rs3.fields("SellingItemId").ToString
                    dgvbillwiseitem.Rows.Item(indx).Cells(6).Value = rs3.fields("SellingStockID").ToString
                    dgvbillwiseitem.Rows.Item(indx).Cells(7).Value = rs3.fields("SellingStockID").ToString
                    indx = indx + 1
                    rs3.MoveNext()
                End While
            End If
        Catch ex As Exception
            ' Any error shows its message and stops loading. Fields already filled stay on the
            ' form.
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub clearDayBoundary()
        Try
            ' Every checkbox in the day-boundary panel is ticked, so "cleared" means all days are
            ' selected.
            For Each lcontrol As Control In Tlpdayboundary.Controls
                If TypeOf lcontrol Is CheckBox Then
                    Dim txt As CheckBox = lcontrol
                    txt.Checked = True
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In set mode (BlnGet False) all boxes are ticked first. Semicolons are then removed from the
    ''' stored string, and a box is checked when its name minus "chk" appears anywhere in that
    ''' string. In get mode the names of the checked boxes, minus "chk", are joined with "|". Only
    ''' get mode returns a value.
    ''' </summary>
    Private Function GetSetDayBoundary(ByVal BlnGet As Boolean, Optional ByVal StrDayBoundary As String = "") As String
        Try
            Dim StrResult As String = ""
            If BlnGet = False Then
                clearDayBoundary()
                For Each lcontrol As Control In Tlpdayboundary.Controls
                    If TypeOf lcontrol Is CheckBox Then
                        ' InStr returns 0 when the name is not found. The match is on substrings,
                        ' so a box whose suffix occurs inside the string counts as present.
                        If InStr(1, Replace(StrDayBoundary, ";", ""), lcontrol.Name.Replace("chk", "")) <> 0 Then
                            Dim txt As CheckBox = lcontrol
                            txt.Checked = True
                        End If
                    End If
                Next
            Else
                For Each lcontrol As Control In Tlpdayboundary.Controls
                    If TypeOf lcontrol Is CheckBox Then
                        Dim txt As CheckBox = lcontrol
                        If txt.Checked = True Then

                            ' The first name is added without a separator. For example, with boxes
                            ' chkMon and chkTue ticked, the result is "Mon|Tue".
                            If StrResult = "" Then
                                StrResult = lcontrol.Name.Replace("chk", "")
                            Else
                                StrResult = StrResult & "|" & lcontrol.Name.Replace("chk", "")
                            End If
                        End If
                    End If
                Next
                Return StrResult
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    '!*******************************************************************************
    '!Ver 2.7.7163.36563
    '! Description  : This function clears the controls
    '! Arguments    : 
    '! Return Type  : 
    '******************************************************************************
    Private Sub ClearControl()

        Try
            txtDiscountPer.Text = 0
            ' The voucher number shown for a new offer comes from GetMaxID on tbloffer's ID
            ' column.
            txtvchNo.Text = GetMaxID("tbloffer", "ID", "", "")
            ChkDefaultOffer.Checked = False
            txtGiftVchAmt.Text = 0
            txtGiftVoucherName.Text = ""
            TxtGiftWhenBillAmtGreater.Text = 0
            txtEligibilityBillAmount.Text = 0
            chkGiftCategoryWise.Checked = False
            txtGiftDescription.Text = ""
            txtVchNoPrefix.Text = ""
            ' Dates are assigned as formatted strings and converted implicitly back to dates,
            ' which drops the time part of the application date.
            dtpValidityEndDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            dtpValidityStartDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            txtMaxRedeemablePoints.Text = ""
            txtWhenBillAmtGreaterThan.Text = 0
            ' The cost-centre list and its label are shown only when cost centres are enabled in
            ' DCSApp.
            lstCostCentre.Visible = DCSApp.BlnCostCentre
            LabelDCS17.Visible = DCSApp.BlnCostCentre
            txtGiftVoucherName.Tag = 0
            txtOfferName.Text = ""
            dtpFrom.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            txtsalesvalue.Text = ""
            txtpoints.Text = ""
            txttargetpoint.Text = ""
            cboreachingTarget.SelectedIndex = 0
            txtDiscount.Text = ""
            txtPointsValue.Text = ""
            txtSellingitem.Text = ""
            txtSellingitem.Text = ""
            txtnoqtyoffer.Text = ""
            txtMaxRationing.Text = ""
            txtNofreeQty.Text = ""
            cboTypeofoffer.SelectedIndex = 0
            txtrate.Text = ""
            txtratediscount.Text = ""
            ' The pages are saved in form fields, removed and added back, so every call leaves the
            ' same tab order. The single-bill page is added only when DCSApp.blnBatchCode is true.
            mTabpage1 = CumilativeSchemes
            mTabpage2 = SingleBill
            mTabpage3 = GiftVoucher
            TabOffer.TabPages.Remove(CumilativeSchemes)
            TabOffer.TabPages.Remove(SingleBill)
            TabOffer.TabPages.Remove(GiftVoucher)
            TabOffer.TabPages.Add(mTabpage1)
            clearDayBoundary()
            chkSetTimeBoundary.Checked = False
            If DCSApp.blnBatchCode = True Then
                TabOffer.TabPages.Add(mTabpage2)
            End If
            TabOffer.TabPages.Add(mTabpage3)

            mTabP1 = SalesValue
            mTabP2 = ItemCateWise
            ' Both item-sales pages are removed here after being saved in mTabP1 and mTabP2. They
            ' stay off tabItemSales until other code adds them again.
            tabItemSales.TabPages.Remove(SalesValue)
            tabItemSales.TabPages.Remove(ItemCateWise)
            ' The default time boundary covers the whole application day, from 00:00:00 to
            ' 23:59:59.
            dtpBoundaryFromTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & ",00:00:00"
            dtpBoundaryToTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & ",23:59:59"
            mTabItem = ItemWise
            mTabCategory = CategoryWise
            DGVItemWiseLaw.Rows.Clear()
            DGVCategoryWiseLaw.Rows.Clear()
            dgvbillwiseitem.Rows.Clear()
            txtbillwisecashdiscper.Text = ""
            txtbillwiseamountgreaterthan.Text = ""
            txtbillwisecashdiscamt.Text = ""
            clearGridSide()
            clearItemGridSide()
            clearCateGridSide()
            clearGiftGridSide()
            ' Focus goes to the offer name as the first field to fill in.
            txtOfferName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
