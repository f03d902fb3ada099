Imports System.ComponentModel
Imports BL

Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            If DCSApp.BlnCostCentre Then
                If lstCostCentre.GetCheckedItemdata() = "" Then
                    MsgBox("Please Select one Costcenter", MsgBoxStyle.Information)
                    lstCostCentre.Focus()
                    Exit Sub
                End If
            Else
                lstCostCentre.SetItemCheckState(0, CheckState.Checked)
            End If
            If Trim(txtOfferName.Text) = "" Then
                MsgBox("Please Enter Offer Name", MsgBoxStyle.Information)
                txtofferitem.Focus()
                Exit Sub
            End If

            If TabOffer.SelectedIndex = 0 Then

            Else 'SELECTED INDEX NOT EQUAL TO 0 
                If RbtnSalesValue.Checked = True Then
                    If Val(txtsalesvalue.Text) = 0 Or Val(txtpoints.Text) = 0 Then
                        If RbtnCategory.Checked = True Then
                            If DGVCategoryWiseLaw.Rows.Count = 1 And DGVCategoryWiseLaw.Item(1, 0).Value = Nothing Then
                                MsgBox("Please Enter Category Values ", MsgBoxStyle.Information)
                                Exit Sub
                            End If

                        Else
                            If RbtnItemCate.Checked = True Then
                                If DGVItemWiseLaw.Rows.Count = 1 And DGVItemWiseLaw.Item(1, 0).Value = Nothing Then
                                    MsgBox("Please Enter Itemwise Values ", MsgBoxStyle.Information)
                                    Exit Sub
                                End If
                            Else
                                If dvgData.Rows.Count = 1 And dvgData.Item(1, 0).Value = Nothing And txtGiftVoucherName.Text = "" Then
                                    MsgBox("Please Enter Single Bill Values or Gift Voucher Name or  Sales Value or Points value ", MsgBoxStyle.Information)
                                    Exit Sub
                                Else
                                    If txtGiftVoucherName.Text <> "" And (Val(TxtGiftWhenBillAmtGreater.Text) = 0 Or (Val(txtGiftVchAmt.Text) = 0 And Val(txtGiftVchPer.Text) = 0)) Then
                                        MsgBox("Please Enter Gift Amounts ", MsgBoxStyle.Information)
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else

                    If RbtnCategory.Checked = True Then
                        If DGVCategoryWiseLaw.Rows.Count = 1 And DGVCategoryWiseLaw.Item(1, 0).Value = Nothing Then
                            MsgBox("Please Enter Category Values ", MsgBoxStyle.Information)
                            Exit Sub
                        End If

                    Else
                        If RbtnItemCate.Checked = True Then
                            If DGVItemWiseLaw.Rows.Count = 1 And DGVItemWiseLaw.Item(1, 0).Value = Nothing Then
                                MsgBox("Please Enter Itemwise Values for cumilative offers ", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                        Else
                            If dvgData.Rows.Count = 1 And dvgData.Item(1, 0).Value = Nothing And txtGiftVoucherName.Text = "" Then
                                MsgBox("Please Enter Single Bill Values or Gift Voucher Name ", MsgBoxStyle.Information)
                                Exit Sub
                            Else
                                If txtGiftVoucherName.Text <> "" And (Val(TxtGiftWhenBillAmtGreater.Text) = 0 Or Val(txtGiftVchAmt.Text) = 0) Then
                                    MsgBox("Please Enter Gift Voucher Amounts ", MsgBoxStyle.Information)
                                    Exit Sub
                                End If

                            End If
                        End If
                    End If
                End If
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim strSql As String

            Dim oldID As Integer
            Dim GiftoldID As Integer
            If MblnEditMode = False Then
                oldID = GetMaxID("tbloffer", "ID", "", "")
                GiftoldID = GetMaxID("tblOfferGift", "OfferGiftID", "", "")
                txtvchNo.Text = oldID
                txtGiftVoucherName.Tag = GiftoldID
            Else
                oldID = Val(txtOfferName.Tag.ToString)
                GiftoldID = Val(txtGiftVoucherName.Tag.ToString)
            End If

            Dim blnPoints As Integer
            blnPoints = 1
            Dim DayBoundary As String
            DayBoundary = ""
            DayBoundary = GetSetDayBoundary(True, "")

            Dim blnSaleValueQty As Integer
            If RbtnSalesValue.Checked Then
                blnSaleValueQty = 0
            ElseIf RbtnCategory.Checked Then
                blnSaleValueQty = 1
            ElseIf RbtnItemCate.Checked Then
                blnSaleValueQty = 2
            Else
                blnSaleValueQty = 0

            End If


            If MblnEditMode = True Then 'IF MODE IS EDITMODE 
                rs.Execute("delete from tblofferItems where ID =" & Val(txtOfferName.Tag.ToString))
                rs.Execute("delete from tblOfferCumilativeItems where ID =" & Val(txtOfferName.Tag.ToString))
                rs.Execute("delete from tblOfferGift where ID =" & Val(txtOfferName.Tag.ToString))

                strSql = " Update tbloffer set vchno ='" & Replace(txtvchNo.Text, "'", "''") & "', [OfferName]='" & Replace(txtOfferName.Text, "'", "") & "',[OfferStartDate]='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "',[OfferEndDate]='" & Format(dtpto.Value, "dd-MMM-yyyy") & "',[blnPoints]=" & blnPoints & ",[SalesValue]=" & Val(txtsalesvalue.Text) & ",[POintsperSalesValue]=" & Val(txtpoints.Text) & ",[TargetPoints]=" & Val(txttargetpoint.Text) & ",PointsValue=" & Val(txtPointsValue.Text) & ",[DiscountAmount]=" & Val(txtDiscount.Text) & ",Discountpercentage=" & Val(txtDiscountPer.Text) & ",[WhatToDoOntarget]='" & Replace(cboreachingTarget.Text, "'", "''") & "',ActiveStatus=" & IIf(tgsActive.Checked = True, 1, 0) _
                        & ",CCID ='" & lstCostCentre.GetCheckedItemdata & "',UserID =" & DCSApp.strUserID _
                        & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now(), "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now(), "HH:mm:ss") & "' ,SetTimeBoundary = " & IIf(chkSetTimeBoundary.Checked, 1, 0) & " ,BoundaryFromTime= '" & Format(dtpBoundaryFromTime.Value, "HH:mm:ss") & "',BoundaryToTime = '" & Format(dtpBoundaryToTime.Value, "HH:mm:ss") & "',DayBoundary='" & DayBoundary & "', blnSaleCateWise= " & blnSaleValueQty & ", BlnDefaultOffer  = " & IIf(ChkDefaultOffer.Checked = True, 1, 0) & ",RedeemableCategoryID='" & chkCategory.GetCheckedItemdata & "',MaxRedeemablePoints=" & Val(txtMaxRedeemablePoints.Text) & "  where ID = " & oldID


            Else
                strSql = "Insert Into tbloffer (vchno,[ID],[OfferName],[OfferStartDate],[OfferEndDate],[blnPoints],[SalesValue],[POintsperSalesValue],[TargetPoints],PointsValue,[DiscountAmount],[WhatToDoOntarget],ActiveStatus,CCID,UserID,SystemName,LastUpdateDate,LastUpdateTime,SetTimeBoundary ,BoundaryFromTime ,BoundaryToTime ,DayBoundary,blnSaleCateWise,BlnDefaultOffer,Discountpercentage,RedeemableCategoryID,MaxRedeemablePoints)" _
                         & " values ('" & Replace(txtvchNo.Text, "'", "''") & "'," & oldID & " , '" & Replace(txtOfferName.Text, "'", "") & "', '" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "', '" & Format(dtpto.Value, "dd-MMM-yyyy") & "'," & blnPoints & " , " & Val(txtsalesvalue.Text) & ", " & Val(txtpoints.Text) & ", " & Val(txttargetpoint.Text) & "," & Val(txtPointsValue.Text) & "," & Val(txtDiscount.Text) & ",'" & Replace(cboreachingTarget.Text, "'", "''") & "'," & IIf(tgsActive.Checked = True, 1, 0) & ",'" & lstCostCentre.GetCheckedItemdata & "'," & DCSApp.strUserID _
                         & " ,'" & DCSApp.StrComputerName & "' , '" & Format(Now(), "dd/MMM/yyyy") & "','" & Format(Now(), "HH:mm:ss") & "'," & IIf(chkSetTimeBoundary.Checked, 1, 0) & " , '" & Format(dtpBoundaryFromTime.Value, "HH:mm:ss") & "','" & Format(dtpBoundaryToTime.Value, "HH:mm:ss") & "','" & DayBoundary & "'," & blnSaleValueQty & "," & IIf(ChkDefaultOffer.Checked = True, 1, 0) & "," & Val(txtDiscountPer.Text) & ",'" & chkCategory.GetCheckedItemdata & "'," & Val(txtMaxRedeemablePoints.Text) & ")"


            End If

            cn.Execute(strSql)

            If TabOffer.SelectedIndex = 0 Then

            Else 'IF TABOFFER SELECTED INDEX = 0 ELSE

                If dvgData.Rows.Count - 1 > 0 Then
                    blnPoints = False
                    Dim i As Integer
                    For i = 0 To dvgData.Rows.Count - 1

                        If dvgData.Item("SellingItem", i).Value <> "" Then

                            strSql = "Insert Into tblOfferItems ([ID],[BuyQty],[MaxRationing],[OfferType],[FreeQty],[RateDisPer],[FixedRate] ,SellingItemId,OfferItemId,SellingStockID,OfferStockID,WhenBillAmtGreaterThan)" _
                            & " values (" & oldID & " , " & dvgData.Item("NoofQtyBuy", i).Value & "," & dvgData.Item("Rationing", i).Value & ",'" & Replace(dvgData.Item("TypeofOffer", i).Value, "'", "''") & "'," & dvgData.Item("NoofFree", i).Value & "," & dvgData.Item("RateDiscountPer", i).Value & "," & dvgData.Item("RateAmount", i).Value & "," & dvgData.Item("SellingItemId", i).Value _
                            & ", " & dvgData.Item("OfferItemId", i).Value & "," & dvgData.Item("SellingItemStockId", i).Value _
                            & ", " & dvgData.Item("OfferStockID", i).Value & "," & Val(dvgData.Item("BillAmt", i).Value) & ")"
                            cn.Execute(strSql)
                        End If

                    Next

                End If

                Dim K As Integer

                For K = 0 To DGVItemWiseLaw.Rows.Count - 1

                    If DGVItemWiseLaw.Item("ItemName", K).Value <> "" Then
                        strSql = "Insert Into tblOfferCumilativeItems ([ID],[TypeID],[ItemCategoryID],[Prate],[MRP],[SalesValue],[SaleQty],[PointPerSaleValueQty] ) values (" & oldID & " ,'ItemWise', " & DGVItemWiseLaw.Item("ItemName", K).Tag & "," & Val(DGVItemWiseLaw.Item("Prate", K).Value) & "," & Val(DGVItemWiseLaw.Item("MRP", K).Value) & "," & Val(DGVItemWiseLaw.Item("OnsalesValue", K).Value) & "," & Val(DGVItemWiseLaw.Item("OnQty", K).Value) & "," & Val(DGVItemWiseLaw.Item("Points", K).Value) & ")"
                        cn.Execute(strSql)
                    End If

                Next

                Dim M As Integer

                For M = 0 To DGVCategoryWiseLaw.Rows.Count - 1
                    If DGVCategoryWiseLaw.Item("CateName", M).Value <> "" Then
                        strSql = "Insert Into tblOfferCumilativeItems ([ID],[TypeID],[ItemCategoryID],[SalesValue],[SaleQty],[PointPerSaleValueQty] ) values (" & oldID & " ,'CategoryWise', " & DGVCategoryWiseLaw.Item("CateName", M).Tag & "," & Val(DGVCategoryWiseLaw.Item("CatesaleValue", M).Value) & "," & Val(DGVCategoryWiseLaw.Item("CateQty", M).Value) & "," & Val(DGVCategoryWiseLaw.Item("CatePoint", M).Value) & ")"
                        cn.Execute(strSql)
                    End If
                Next

                If chkGiftCategoryWise.Checked = True And DGVGiftVoucher.Rows.Count > 1 Then
                    Dim N As Integer

                    For N = 0 To DGVGiftVoucher.Rows.Count - 1
                        If DGVGiftVoucher.Item("CategoryName", N).Value <> "" Then
                            strSql = "Insert Into tblOfferGift ([ID],[GiftVoucherName],[GiftWhenBillAmtGreater],[GiftVchAmt],[EligibilityBillAmount],[ValidityStartDate],ValidityEndDate,GiftCategoryWise,GiftCategoryID,GiftEligibilityBuyAmt,GiftVoucherDiscountAmt,GiftVoucherDiscountPer , GiftDescription,OfferGroup,OfferStartDaysFromInvdate, OfferEndDaysFromInvdate,VchNoPrefix,GiftVoucherDiscPer,OfferGiftID ) values (" & oldID & " ,'" & Replace(txtGiftVoucherName.Text, "'", "''") & "', " & Val(TxtGiftWhenBillAmtGreater.Text) & " ," & Val(txtGiftVchAmt.Text) & " ," & Val(txtEligibilityBillAmount.Text) & ",'" & dtpValidityStartDate.Value & "','" & dtpValidityEndDate.Value & "' , " & IIf(chkGiftCategoryWise.Checked = True, 1, 0) & " , " & DGVGiftVoucher.Item("CategoryName", N).Tag & "," & Val(DGVGiftVoucher.Item("EligibilityBuyAmount", N).Value) & "," & Val(DGVGiftVoucher.Item("GiftVoucherDiscountAmount", N).Value) & "," & Val(DGVGiftVoucher.Item("GiftVoucherDiscountPer", N).Value) & ", '" & Replace(txtGiftDescription.Text, "'", "") & "','" & Replace(UCase(DGVGiftVoucher.Item("OfferGroup", N).Value), "'", "''") & "'," & Val(txtOfferStartDaysFromInvdate.Text) & "," & Val(txtOfferEndDaysFromInvdate.Text) & ",'" & Replace(txtVchNoPrefix.Text, "'", "''") & "'," & Val(txtGiftVchPer.Text) & ", " & Val(txtGiftVoucherName.Tag) & " )"
                            cn.Execute(strSql)
                        End If
                    Next
                Else
                    If chkGiftCategoryWise.Checked = False And DGVGiftVoucher.Rows.Count = 1 Then
                        strSql = "Insert Into tblOfferGift ([ID],[GiftVoucherName],[GiftWhenBillAmtGreater],[GiftVchAmt],[EligibilityBillAmount],[ValidityStartDate],ValidityEndDate,GiftCategoryWise,GiftDescription,OfferStartDaysFromInvdate, OfferEndDaysFromInvdate,VchNoPrefix,GiftVoucherDiscPer,OfferGiftID ) values (" & oldID & " ,'" & Replace(txtGiftVoucherName.Text, "'", "''") & "', " & Val(TxtGiftWhenBillAmtGreater.Text) & " ," & Val(txtGiftVchAmt.Text) & " ," & Val(txtEligibilityBillAmount.Text) & ",'" & dtpValidityStartDate.Value & "','" & dtpValidityEndDate.Value & "' , " & IIf(chkGiftCategoryWise.Checked = True, 1, 0) & ",'" & Replace(txtGiftDescription.Text, "'", "") & "'," & Val(txtOfferStartDaysFromInvdate.Text) & "," & Val(txtOfferEndDaysFromInvdate.Text) & ",'" & Replace(txtVchNoPrefix.Text, "'", "''") & "'," & Val(txtGiftVchPer.Text) & ", " & Val(txtGiftVoucherName.Tag) & ")"
                        cn.Execute(strSql)
                    End If
                End If
            End If 'IF TABOFFER SELECTED INDEX ELSE
            If cbobilltypeofoffer.Text = "Free Quantity of  Item" Then
                Dim K As Integer
                For K = 0 To dgvbillwiseitem.Rows.Count - 1
                    If dgvbillwiseitem.Item(0, K).Value <> "" Then
                        strSql = "Insert Into tblofferbillwiseitem ([ID],[SellingStockID],[FreeQty],[FixedRate],[SellingItemId],[WhenBillAmtGreaterThan])" & vbCrLf _
                      & "values (" & oldID & " , " & dgvbillwiseitem.Item(6, K).Value _
                      & "," & dgvbillwiseitem.Item(2, K).Value _
                      & "," & dgvbillwiseitem.Item(1, K).Value _
                      & "," & dgvbillwiseitem.Item(5, K).Value & ", " & dgvbillwiseitem.Item(3, K).Value & ")"
                        cn.Execute(strSql)
                    End If
                Next
            End If

            If cbobilltypeofoffer.Text = "Bill Discount " Then
                strSql = "Insert Into tblofferbillwisedisc ([id]  ,[whenbillamtgreaterthan] ,[CashDiscPer] ,[CashDiscAmount]) values (" & oldID & " , " & Val(txtbillwiseamountgreaterthan.Text) & "," & Val(txtbillwisecashdiscper.Text) & "," & Val(txtbillwisecashdiscamt.Text) & ")"
                cn.Execute(strSql)
            End If

            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to Message table" & cn.Exception)
                Throw New Exception("Unable to update to Message tables")
            End If

            Me.Cursor = Cursors.Default
            If BlnrefreshItemSearchWindow = True Then BindSubwindow()
            dvgData.Rows.Clear()
            DGVItemWiseLaw.Rows.Clear()
            DGVCategoryWiseLaw.Rows.Clear()
            DGVGiftVoucher.Rows.Clear()
            LoadWindow(0, False, -1, "", False, 1, 1, -1, False)
            txtOfferName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
