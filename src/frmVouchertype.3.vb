' Saves a voucher type from the form into tblVchType and then writes its per-user-group settings
' into tblvchtypeGenSettings. The save handler first checks permission and the version feature
' flag, then checks each required combo box, stopping at the first empty one. It then builds the
' smart-search query from the DGVConfig grid and the column-width string from DgvColWidth. Next it
' runs an UPDATE in edit mode or an INSERT under a newly allocated ID. After that it upserts one
' settings row for each grid cell, refreshes the explorer, and either closes the form or reloads
' it for the next entry.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports BarcodeLib
#End Region

Partial Public Class frmVouchertype
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every validation failure returns before anything is written, so a partial save only happens
    ''' if a statement fails after the tblVchType write. Any exception lands in the Catch, which
    ''' resets the cursor and shows the message.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The permission checked depends on MblnEditMode: UpdateEntry when editing an existing
        ' voucher type, new_Entry when creating one.
        If Not CheckUserPermission(IIf(MblnEditMode, mdlMain.UserActivity.UpdateEntry, mdlMain.UserActivity.new_Entry), "VoucherType", False, "") Then Exit Sub
        Try
            ' When the ExtraVoucherCreation feature is off, only creation is blocked. Editing an
            ' existing voucher type still goes through, while a new entry closes the form.
            If Not SoftwareFEatures.ExtraVoucherCreation Then
                If MblnEditMode = False Then
                    MsgBox("You are unable to create a new voucher in this version. Kindly upgrade", MsgBoxStyle.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' Each required combo box is checked in turn, and the first one with nothing selected
            ' shows a message and exits. Later code reads ItemData(SelectedIndex) from these
            ' combos, so they must have a selection.
            If cboParentVchType.SelectedIndex < 0 Then
                MsgBox("Please Select Parent Vchtype", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cboShortKey.SelectedIndex < 0 Then
            End If
            If cboNegative.SelectedIndex < 0 Then
                MsgBox("Please Select Negative", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cboBillOnLoss.SelectedIndex < 0 Then
                MsgBox("Please Select BillOnLoss", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cmbMMRPSortOrder.SelectedIndex < 0 Then
                MsgBox("Please Select MMRP SubWindow Sort Order", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If

            If cmbItemDiscountFrom.SelectedIndex < 0 Then
                MsgBox("Please Select ItemDiscount From", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If


            If CboMOP.SelectedIndex < 0 Then
                MsgBox("Please Select MOP", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            Dim VchTypeId As Long
            Dim MblnEditCardBankMasterMode As Long = 0
            ' For the CARD mode of payment a default card bank is mandatory. For any other mode
            ' the bank is stored only if one happens to be selected; otherwise DEFCARDBANKID stays
            ' 0.
            If CboMOP.Text.ToUpper = "CARD" Then
                If cboDefaultCardBank.SelectedIndex < 0 Then
                    MsgBox("Please select default card bank and try again.", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                    Exit Sub
                Else
                    MblnEditCardBankMasterMode = Val(cboDefaultCardBank.ItemData(cboDefaultCardBank.SelectedIndex))
                End If
            Else
                If cboDefaultCardBank.SelectedIndex >= 0 Then
                    MblnEditCardBankMasterMode = Val(cboDefaultCardBank.ItemData(cboDefaultCardBank.SelectedIndex))
                End If
            End If
            If cmbtaxinclu.SelectedIndex < 0 Then
                MsgBox("Please Select Tax Incluve or exclusive", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If

            If cboTaxMode.SelectedIndex < 0 Then
                MsgBox("Please Select taxMode", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cboPriceList.SelectedIndex < 0 Then
                MsgBox("Please Select pricelist", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cboSalesMan.SelectedIndex < 0 Then
                MsgBox("Please Select SalesMan", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cboPrintScheme.SelectedIndex < 0 Then
                MsgBox("Please Select printScheme", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cboPrintScheme2.SelectedIndex < 0 Then
                MsgBox("Please Select printScheme2", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If

            ' For parent type 1005, all four discount toggles are cleared here, before the SQL
            ' reads them, so that voucher type is always saved with these discounts off.
            If Val(cboParentVchType.ItemData(cboParentVchType.SelectedIndex)) = 1005 Then
                TGSBillWiseDiscount.Checked = False
                TgsItemWisePercentageDiscount.Checked = False
                TgsItemWiseAmountDiscount.Checked = False
                tgsRateDiscount.Checked = False
            End If


            If cboDefaultCriteria.SelectedIndex < 0 Then
                MsgBox("Please Select Default criteria", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            If cbobehavourMode.SelectedIndex < 0 Then
                MsgBox("Please Select behaviour mode", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub

            End If

            ' If no return voucher type is chosen, a None entry is added and index 0 is selected,
            ' so the ReturnVchtypeID value read later in both SQL statements has an item to read.
            If cboReturnVchtypeID.SelectedIndex < 0 Then
                cboReturnVchtypeID.AddItem("None", 3, 3, -1)
                cboReturnVchtypeID.SelectedIndex = 0
            End If


            ' The name checks come after the combo checks, so an empty name is reported only once
            ' every combo box has a selection.
            If Trim(txtVchType.Text.ToString()) = "" Then
                MessageBox.Show("Please Enter Voucher Name.")
                txtVchType.Focus()
                Exit Sub
            End If

            If Trim(cboParentVchType.Text.ToString()) = "" Then
                MessageBox.Show("Please Enter Parent Voucher Name.")
                cboParentVchType.Focus()
                Exit Sub
            End If


            ' The wait cursor is restored both on the success path and in the Catch block.
            Me.Cursor = Cursors.WaitCursor
            Dim GLedgers As String
            Dim DebitGrp As String = ""
            Dim CreditGrp As String = ""

            Dim ColHead As String = ""
            Dim ColWidthstr As String = ""
            Dim ColWidthstr1 As String = ""
            Dim ColFields As String = ""
            Dim ColAnyFields As String = ""
            Dim ColAnyFields1 As String = ""
            ' The result is saved unchanged as the SearchSQLSettings column in both the UPDATE and
            ' the INSERT.
            Dim SearchSql As String = GetSearchSQLSettings()


            Dim IntBillDiscAmtWise As Integer
            ' The loop stops at Count - 2 and so skips the grid's last row, which is handled
            ' separately below as the Anywhere column. For each ticked row, the field name is
            ' added to ColHead and ColWidthstr. Each ticked row also adds a cast(isnull(field,''))
            ' term to ColFields, and these terms are joined with + to make one concatenated search
            ' string.
            For intGridRowIndex = 0 To DGVConfig.Rows.Count - 2
                If DGVConfig.Rows(intGridRowIndex).Cells(1).Value = True Then
                    If ColHead = "" Then
                        ColHead = DGVConfig.Rows(intGridRowIndex).Cells(0).Value
                        ColWidthstr = DGVConfig.Rows(intGridRowIndex).Cells(0).Value
                        ' The quadruple quotes become doubled quotes in the built string. After
                        ' the whole query is stored inside a quoted SQL literal, they come back as
                        ' an empty-string literal when the saved query is run.
                        ColFields = "cast(iSNULL(" & DGVConfig.Rows(intGridRowIndex).Cells(0).Value & ",'''') As nvarchar(50))"
                    Else
                        ColHead = ColHead & "," & DGVConfig.Rows(intGridRowIndex).Cells(0).Value
                        ColWidthstr = ColWidthstr & "," & DGVConfig.Rows(intGridRowIndex).Cells(0).Value
                        ColFields = ColFields & " + cast(iSNULL(" & DGVConfig.Rows(intGridRowIndex).Cells(0).Value & ",'''') As nvarchar(50))"
                    End If
                End If
            Next


            ' If the last (Anywhere) row is ticked, an Anywhere column is added. With other
            ' columns ticked, it concatenates exactly those fields. With none ticked, a fixed
            ' concatenation of item fields is used. For example, if ItemCode and ItemName are
            ' ticked, ColHead becomes "ItemCode,ItemName, (cast(...)+cast(...)) As Anywhere".
            If DGVConfig.Rows(DGVConfig.Rows.Count - 1).Cells(1).Value = True Then
                If ColHead = "" Then
                    ColHead = "(ItemCode +       ItemName +      BatchUnique +       ItemCodeUniCode +       ItemNameUniCode" & vbTab & "  +cast(PLUNo As varchar(50)) " & vbTab & "  + cast(Unit As varchar(50))      + cast(MRP As Varchar(50))       + cast(Rack As varchar(50))      + cast(SerialNo2 As varchar(50))      + cast(SerialNo3 As varchar(50))    + cast(ExpiryDate As varchar(50))    + cast(Qty As varchar(50))      + cast(Crate As varchar(20))       + cast( Prate As varchar(50))) As Anywhere"
                Else
                    ColHead = ColHead & ", (" & ColFields & ") As Anywhere"
                End If
            End If

            IntBillDiscAmtWise = DGVConfig.Rows.Count - 1


            ' Parent IDs 7 to 10 search the ledger view and append LedgerId; every other parent
            ' searches vwsmartSearch and appends ItemId and itemStockID. Continuing the example
            ' above, the result is "Select ItemCode,ItemName, (...) As Anywhere,ItemId,itemStockID
            ' from vwsmartSearch order by ItemCode,ItemName,ItemId,itemStockID".
            Select Case Val(cboParentVchType.ItemData(cboParentVchType.SelectedIndex))
                Case 7, 8, 9, 10
                    ColWidthstr = ColWidthstr & ",LedgerId"
                    If ColHead <> "" Then
                        ColAnyFields = "Select " & ColHead & ",LedgerId from  VwLedgerBalance  order by " & ColWidthstr
                    Else
                        ' When no grid column is ticked, the query falls back to the default
                        ' criteria combo text as its column list.
                        If cboDefaultCriteria.Text = "Anywhere" Then
                            ColAnyFields = "Select " & ColFields & " As Anywhere,LedgerId from  VwLedgerBalance  order by " & ColWidthstr
                        Else
                            ColAnyFields = "Select " & Trim(cboDefaultCriteria.Text) & ",LedgerId from  VwLedgerBalance  order by " & ColWidthstr
                        End If
                    End If
                Case Else
                    ColWidthstr = ColWidthstr & ",ItemId,itemStockID"
                    If ColHead <> "" Then
                        ColAnyFields = "Select " & ColHead & ",ItemId,itemStockID from  vwsmartSearch order by " & ColWidthstr
                    Else
                        If cboDefaultCriteria.Text = "Anywhere" Then
                            ColAnyFields = "Select " & ColFields & " As Anywhere,ItemId,itemStockID from  vwsmartSearch order by " & ColWidthstr
                        Else
                            ColAnyFields = "Select " & Trim(cboDefaultCriteria.Text) & ",ItemId,itemStockID from  vwsmartSearch order by " & ColWidthstr
                        End If
                    End If


            End Select


            ' The second cell of each width row is joined with semicolons; for example, widths
            ' 120, 200 and 80 give "120;200;80". This is saved as colwidthStr.
            For intColIndex = 0 To DgvColWidth.Rows.Count - 1
                If intColIndex = 0 Then
                    ColWidthstr1 = DgvColWidth.Rows(intColIndex).Cells(1).Value
                Else
                    ColWidthstr1 = ColWidthstr1 & ";" & DgvColWidth.Rows(intColIndex).Cells(1).Value
                End If
            Next

            'CHECK IF ADVANCED SEARCH CHECKED THEN USE CUSTOM SQL QUERY
            If chkAdvanceSmart.Checked Then ColAnyFields = txtSmartSql.Text

            ' Each tree's checked nodes come back as a comma-separated ID string for the
            ' DebitGroupIDs and CreditGroupIDs columns.
            DebitGrp = GetallCheckedNodes(trvAcGroupDebit)
            CreditGrp = GetallCheckedNodes(trvAcGroupCredit)

            ' A leading comma is removed, so for example ",3,7" is stored as "3,7".
            If Mid(Trim(DebitGrp), 1, 1) = "," Then
                DebitGrp = Mid(DebitGrp, 2)
            End If
            If Mid(Trim(CreditGrp), 1, 1) = "," Then
                CreditGrp = Mid(CreditGrp, 2)
            End If
            'OptBillDiscAmtWise OptBillDiscPercWise 
            If optBillDiscAmtWise.Checked = True Then
                ' The amount-wise option stores 1 in BlnBillDiscAmtEntry and the percentage-wise
                ' option stores 0.
                IntBillDiscAmtWise = 1
            Else
                IntBillDiscAmtWise = 0
            End If

            ' ItemDiscountFrom is saved as the combo's SelectedIndex, so when item-wise percentage
            ' discount is off, the index of the None entry is what gets stored.
            If TgsItemWisePercentageDiscount.Checked = False Then
                cmbItemDiscountFrom.SelectedItem = "None"
            End If

            If MblnEditMode = True Then
                ' In edit mode the ID of the record being edited is kept in the name textbox's
                ' Tag.
                VchTypeId = Val(txtVchType.Tag)
                ' Free-text fields have their single quotes doubled so that names containing an
                ' apostrophe still form valid SQL. Some combos are stored by list position
                ' (SelectedIndex), such as MOP, negative balance, bill on loss, MMRP sort order,
                ' numbering and round-off. Others are stored by ItemData, such as tax mode, agent,
                ' price list, salesman and print schemes. Reordering the first group's items
                ' therefore changes what stored values mean. Colours are stored by their
                ' Color.Name. Dates are written as dd/MMM/yyyy text and times as HH:mm:ss text.
                GLedgers = "Update tblVchType Set VchType='" & Trim(Replace(txtVchType.Text, "'", "''")) & "',ParentID=" & Val(cboParentVchType.ItemData(cboParentVchType.SelectedIndex)) & ",ActiveStatus=" & IIf(TgsActive.Checked = False, 0, 1) & ",SortOrder=" & Val(txtSortOrder.Text) & _
                    ",ShortKey='" & Replace(cboShortKey.Text, "'", "''") & "',numberingCode=" & cboNumbering.SelectedIndex & ",Prefix='" & Replace(txtPrefix.Text.ToString().Trim(), "'", "''") & "',Sufix='" & Replace("", "'", "''") & "',DebitGroupIDs='" & DebitGrp & _
                    "',CreditGroupIDs='" & CreditGrp & "', " & _
                    "ItemClassIDS='" & LstItemClass.GetCheckedItemdata() & _
                    "',BlnBillWiseDisc=" & IIf(TGSBillWiseDiscount.Checked = True, 1, 0) & ",BlnItemWisePerDisc=" & IIf(TgsItemWisePercentageDiscount.Checked = True, 1, 0) & _
                    ",BlnItemWiseAmtDisc=" & IIf(TgsItemWiseAmountDiscount.Checked = True, 1, 0) & " ,MMRPSortOrder=" & cmbMMRPSortOrder.SelectedIndex & ",NegativeBalance=" & cboNegative.SelectedIndex & ",BillOnLoss=" & cboBillOnLoss.SelectedIndex & "," & _
                    "RoundOffBlock=" & Val(txtRoundOffBlock.Text) & "," & _
                    "RoundOffMode=" & Val(cboRoundoff.SelectedIndex) & ",ItemClassIDS2='" & LstItemClass2.GetCheckedItemdata() & "',SecondaryCCIDS='" & lstSecondaryCostCentre.GetCheckedItemdata() & _
                    "',PrimaryCCIDS='" & lstPrimaryCostCentre.GetCheckedItemdata() & "', " & _
                    "DEFMOPID=" & CboMOP.SelectedIndex & ", DEFCARDBANKID=" & MblnEditCardBankMasterMode & ", BLNLOCKMOP=" & IIf(TgsBlnMOP.Checked = True, 1, 0) & ", " & _
                    "DEFTAXMODEID=" & cboTaxMode.ItemData(cboTaxMode.SelectedIndex) & ",BLNLOCKTAXMODE=" & IIf(TgsBlnTax.Checked = True, 1, 0) & ",DEFAGENTID=" & cboAgent.ItemData(cboAgent.SelectedIndex) & ",BLNLOCKAGENT=" & IIf(TgsBlnAgent.Checked = True, 1, 0) & ",DEFPRICELISTID=" & cboPriceList.ItemData(cboPriceList.SelectedIndex) & ",BLNLOCKPRICELIST=" & IIf(TgsBlnPricelist.Checked = True, 1, 0) & _
                    ",DEFSALESMANID=" & cboSalesMan.ItemData(cboSalesMan.SelectedIndex) & ",BLNLOCKSALESMAN=" & IIf(TgsBlnSalesMan.Checked = True, 1, 0) & _
                    ",DEFPRINTID=" & cboPrintScheme.ItemData(cboPrintScheme.SelectedIndex) & ", DEFPRINTID2=" & cboPrintScheme2.ItemData(cboPrintScheme2.SelectedIndex) & ",BLNLOCKPRINT=" & IIf(TgsBlnPrintScheme.Checked = True, 1, 0) & ",BLNLOCKPRINT2=" & IIf(tgsPrintScheme2.Checked = True, 1, 0) & "," & _
                    "ColwidthStr='" & ColWidthstr1 & "',gridHeaderColor='" & LblShowHeaderGrid.BackColor.Name.ToString() & "',gridColor='" & LblShowGridColor.BackColor.Name.ToString() & _
                    "',gridselectedRow='" & lblselectedRowColor.BackColor.Name.ToString() & "',GridHeaderFont='" & lblHeaderfontColor.BackColor.Name.ToString() & _
                    "',GridBackColor='" & lblshowbackcolor.BackColor.Name.ToString() & "',GridAlternatCellColor='" & lblAlternateCellcolor.BackColor.Name.ToString() & _
                    "',GridCellColor='" & lblGridCellColor.BackColor.Name.ToString() & "',GridFontColor='" & lblFontColor.BackColor.Name.ToString() & "' ,DefaultGodownID=" & 0 & " ," & _
                    "blnMobileVoucher=" & IIf(chkMobileVoucher.Checked, 1, 0) & ",DefaultCriteria = '" & Replace(cboDefaultCriteria.Text, "'", "''") & "',SearchSQLSettings= '" & SearchSql & "',SearchSql='" & Trim(ColAnyFields) & "' , SmartSearchBehavourMode = " & cbobehavourMode.ItemData(cbobehavourMode.SelectedIndex) & ",BlnBillDiscAmtEntry=" & IntBillDiscAmtWise & ",easykey='" & Replace(txtEasyKey.Text, "'", "''") & "',intEnterKeyBehavourMode=" & Val(cboenterbehavour.ItemData(cboenterbehavour.SelectedIndex)) & ",blnRateDiscount=" & IIf(tgsRateDiscount.Checked, 1, 0) & ",intDefaultFocusColumnID=" & Val(cboCursorFocus.ItemData(cboCursorFocus.SelectedIndex)) & ",BlnTouchScreen=" & IIf(chkTouchMode.Checked, 1, 0) & ",StrTouchSetting='" & chkLstTochSettings.GetCheckedItemdata() & "',StrCalculationFields='" & chkLstCalculation.GetCheckedItemdata() & "',CRateCalMethod=" & 0 & ",ItemDiscountFrom=" & cmbItemDiscountFrom.SelectedIndex & " , OrderVchTypeIds ='" & LstOrderVoucherType.GetCheckedItemdata & "', NoteVchTypeIds ='" & LstDeliveryNote.GetCheckedItemdata & "', QuotationVchTypeIds ='" & LstQuotationVoucherType.GetCheckedItemdata & "',BillDiscountFrom=" & cboBillDiscAutoFill.SelectedIndex & " , WindowBackColor ='" & lblWindowBackColor.BackColor.Name.ToString() & "' , ContrastBackColor = '" & lblContrastBackColor.BackColor.Name.ToString() & "',PrintCopies=" & Val(txtPrintCopies.Text) & " , UserID  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "',ReturnVchtypeID=" & Val(cboReturnVchtypeID.ItemData(cboReturnVchtypeID.SelectedIndex)) & ", BlnEnableCustomFormColor = " & IIf(tgsEnableCustColor.Checked, 1, 0) & ",AdvancedSearchSQLEnabled = " & Val(chkAdvanceSmart.Checked) & ",BlnHideZeroQtyFromVirtuaSearch=" & IIf(chkHideZeroQtyFromVirtuaSearch.CheckState = CheckState.Checked, 1, 0) & ", CounterOpen='" & Replace(txtCounterOpen.Text.ToString().Trim(), "'", "''") & "',CounterClosed='" & Replace(txtCounterClosed.Text.ToString().Trim(), "'", "''") & "',CounterBilling='" & Replace(txtCounterBilling.Text.ToString().Trim(), "'", "''") & "'  " & vbCrLf & _
                    "                            ,blndateformatter=" & IIf(DateFormatter.Checked = True, 1, 0) & ",DEFTAXINCLU=" & cmbtaxinclu.ItemData(cmbtaxinclu.SelectedIndex) & ",blnMRPRATE=" & IIf(CHKMRPRATE.CheckState = CheckState.Checked, 1, 0) & " Where VchTypeID = " & VchTypeId

                cn.Execute(GLedgers)
            Else
                ' A new ID comes from GetMaxID. Anything below 50 is raised to 50, so a result of
                ' 12 becomes 50. A result of 1005 is moved to 1006 because that ID gets special
                ' handling as a parent above.
                VchTypeId = GetMaxID("tblVchType", "VchTypeID", "", "")
                If VchTypeId < 50 Then
                    VchTypeId = 50
                End If
                If VchTypeId = 1005 Then
                    VchTypeId = 1006
                End If
                If VchTypeId = 0 Then
                    VchTypeId = GetMaxID("tblVchType", "VchTypeID", "", "")
                    MblnEditMode = False
                End If

                ' The column list and the VALUES list must stay in the same order; adding a column
                ' means adding its value at the matching position. Sufix is always saved empty,
                ' and CRateCalMethod and DefaultGodownID are always written as 0, in both the
                ' INSERT and the UPDATE.
                GLedgers = " insert into tblVchType(VchTypeID,VchType,ParentID,ActiveStatus,SortOrder,ShortKey,EasyKey,numberingCode,Prefix,Sufix,DebitGroupIDs,CreditGroupIDs, " & _
                    "ItemClassIDS,BlnBillWiseDisc,BlnItemWisePerDisc,BlnItemWiseAmtDisc," & _
                    "NegativeBalance,BillOnLoss,RoundOffBlock, RoundOffMode , ItemClassIDS2, SecondaryCCIDS, PrimaryCCIDS, DEFMOPID, DEFCARDBANKID, " & _
                    "BLNLOCKMOP,DEFTAXMODEID,BLNLOCKTAXMODE,DEFAGENTID,BLNLOCKAGENT,DEFPRICELISTID,BLNLOCKPRICELIST" & _
                    ",DEFSALESMANID,BLNLOCKSALESMAN,DEFPRINTID, DEFPRINTID2,BLNLOCKPRINT" & _
                    ",colwidthStr                                     ,GridColor,DefaultGodownID,gridHeaderColor,gridselectedRow,GridHeaderFont,GridBackColor" & _
                    ",GridAlternatCellColor,GridCellColor,GridFontColor,DefaultCriteria ,SearchSQLSettings ,SearchSql,SmartSearchBehavourMode " & _
                    ",BlnBillDiscAmtEntry,intEnterKeyBehavourMode,blnRateDiscount,intDefaultFocusColumnID,BlnTouchScreen,StrTouchSetting,StrCalculationFields" & _
                    ",CRateCalMethod,MMRPSortOrder,ItemDiscountFrom,BLNLOCKPRINT2,OrderVchTypeIds,NoteVchTypeIds,QuotationVchTypeIds," & _
                    "BillDiscountFrom,Windowbackcolor,contrastbackcolor,printcopies,UserID,SystemName,LastUpdateDate,LastUpdateTime,BlnEnableCustomFormColor," & _
                    "blnMobileVoucher,AdvancedSearchSQLEnabled,BlnHideZeroQtyFromVirtuaSearch,CounterOpen,CounterClosed,CounterBilling,blndateformatter,DEFTAXINCLU,blnMRPRATE) values (" & _
                  VchTypeId & ",'" & Trim(Replace(txtVchType.Text, "'", "''")) & "'," & Val(cboParentVchType.ItemData(cboParentVchType.SelectedIndex)) & " ," & IIf(TgsActive.Checked = False, 0, 1) & "," & Val(txtSortOrder.Text) & ",'" & Replace(cboShortKey.Text, "'", "''") & "','" & Replace(txtEasyKey.Text, "'", "''") & "'," & cboNumbering.SelectedIndex & ",'" & Replace(txtPrefix.Text.ToString().Trim(), "'", "''") & "','" & Replace("", "'", "''") & "','" & _
                  DebitGrp & "','" & CreditGrp & "','" & LstItemClass.GetCheckedItemdata & "'," & IIf(TGSBillWiseDiscount.Checked = True, 1, 0) & "," & IIf(TgsItemWisePercentageDiscount.Checked = True, 1, 0) & " ," & _
                  IIf(TgsItemWiseAmountDiscount.Checked = True, 1, 0) & "," & cboNegative.SelectedIndex & "," & cboBillOnLoss.SelectedIndex & "," & _
                   "" & Val(txtRoundOffBlock.Text) & "," & Val(cboRoundoff.SelectedIndex) & ",'" & LstItemClass2.GetCheckedItemdata & "','" & lstSecondaryCostCentre.GetCheckedItemdata() & "','" & lstPrimaryCostCentre.GetCheckedItemdata() & "'," & CboMOP.SelectedIndex & "," & MblnEditCardBankMasterMode & "," & _
                  IIf(TgsBlnMOP.Checked = False, 0, 1) & "," & cboTaxMode.ItemData(cboTaxMode.SelectedIndex) & "," & IIf(TgsBlnTax.Checked = True, 1, 0) & "," & cboAgent.ItemData(cboAgent.SelectedIndex) & "," & IIf(TgsBlnAgent.Checked = True, 1, 0) & "," & cboPriceList.ItemData(cboPriceList.SelectedIndex) & "," & IIf(TgsBlnPricelist.Checked = True, 1, 0) & "," & cboSalesMan.ItemData(cboSalesMan.SelectedIndex) & "," & IIf(TgsBlnSalesMan.Checked = True, 1, 0) & "," & cboPrintScheme.ItemData(cboPrintScheme.SelectedIndex) & "," & cboPrintScheme2.ItemData(cboPrintScheme2.SelectedIndex) & "," & IIf(TgsBlnPrintScheme.Checked = True, 1, 0) & ",'" & ColWidthstr1 & "','" & _
                  LblShowGridColor.BackColor.Name.ToString() & "'," & 0 & ",'" & LblShowHeaderGrid.BackColor.Name.ToString() & "','" & lblselectedRowColor.BackColor.Name.ToString() & "','" & lblHeaderfontColor.BackColor.Name.ToString() & "','" & lblshowbackcolor.BackColor.Name.ToString() & "','" & lblAlternateCellcolor.BackColor.Name.ToString() & "','" & lblGridCellColor.BackColor.Name.ToString() & "','" & lblFontColor.BackColor.Name.ToString() & "','" & Replace(cboDefaultCriteria.Text, "'", "''") & "','" & SearchSql & "','" & Trim(ColAnyFields) & "'," & cbobehavourMode.ItemData(cbobehavourMode.SelectedIndex) & "," & IntBillDiscAmtWise & "," & Val(cboenterbehavour.ItemData(cboenterbehavour.SelectedIndex)) & "," & IIf(tgsRateDiscount.Checked, 1, 0) & "," & Val(cboCursorFocus.ItemData(cboCursorFocus.SelectedIndex)) & "," & IIf(chkTouchMode.Checked, 1, 0) & ",'" & chkLstTochSettings.GetCheckedItemdata() & "','" & chkLstCalculation.GetCheckedItemdata() & "'," & 0 & "," & cmbMMRPSortOrder.SelectedIndex & "," & cmbItemDiscountFrom.SelectedIndex & "," & IIf(tgsPrintScheme2.Checked = True, 1, 0) & ",'" & LstOrderVoucherType.GetCheckedItemdata & "','" & LstDeliveryNote.GetCheckedItemdata & "','" & LstQuotationVoucherType.GetCheckedItemdata & "'," & cboBillDiscAutoFill.SelectedIndex & ",'" & lblWindowBackColor.BackColor.Name.ToString() & "','" & lblContrastBackColor.BackColor.Name.ToString() & "'," & Val(txtPrintCopies.Text) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "'," & IIf(tgsEnableCustColor.Checked, 1, 0) & "," & IIf(chkMobileVoucher.Checked, 1, 0) & "," & Val(chkAdvanceSmart.Checked) & "," & IIf(chkHideZeroQtyFromVirtuaSearch.CheckState = CheckState.Checked, 1, 0) & ",'" & Replace(txtCounterOpen.Text.ToString().Trim(), "'", "''") & "','" & Replace(txtCounterClosed.Text.ToString().Trim(), "'", "''") & "','" & Replace(txtCounterBilling.Text.ToString().Trim(), "'", "''") & "'," & IIf(DateFormatter.CheckState = CheckState.Checked, 1, 0) & "," & cmbtaxinclu.ItemData(cmbtaxinclu.SelectedIndex) & "," & IIf(CHKMRPRATE.CheckState = CheckState.Checked, 1, 0) & ")"
                cn.Execute(GLedgers)
            End If

            ' A zero record count after either statement is treated as a failed write. The message
            ' is shown here, and the throw then jumps to the Catch, which shows it again. The
            ' settings grid, explorer refresh and form close or reload are all skipped.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw New Exception("Unable to update to  Database tables")
            End If

            ' blnchange is set to 1 the first time an existing setting's enabled flag differs, and
            ' it is never reset. Every row written after that point in the same save gets
            ' changeData = 1, including new inserts.
            Dim blnchange As Integer = 0
            ' Rows are settings; column 0 holds the setting name and column 1 its description.
            ' Each column from index 2 on represents one user group, whose ID is stored in that
            ' column's Tag.
            For i As Integer = 0 To DvgGeneralSetting.RowCount - 1
                For j = 2 To DvgGeneralSetting.ColumnCount - 1
                    Dim blnenable As Integer
                    Dim UsergroupID As Integer = CInt(DvgGeneralSetting.Columns(j).Tag.ToString)
                    Dim chk As Boolean = CBool(DvgGeneralSetting(j, i).Value)
                    If chk = True Then
                        blnenable = CInt(1)
                    Else
                        blnenable = 0
                    End If
                    ' The column belonging to the logged-in user's group is shown in coral.
                    If Val(mdlMain.DCSApp.strusergroupid) = UsergroupID Then
                        DvgGeneralSetting.Columns(j).DefaultCellStyle.ForeColor = Color.Coral
                    End If

                    ' Settings are keyed by voucher type, user group and setting name. The UserID
                    ' column holds the group ID, while UserID1 records the user who saved the
                    ' change.
                    rs.Open("select * from tblvchtypeGenSettings where VchTypeID=" & VchTypeId & " and UserID=" & UsergroupID & " and SettingsName='" & Replace(DvgGeneralSetting(0, i).Value.ToString(), "'", "''") & "' ")
                    ' If no row exists for the key, one is inserted; otherwise the existing row is
                    ' updated in place, so saving twice never creates duplicates.
                    If CBool(rs.eof()) Then
                        rs.Execute("INSERT INTO tblvchtypeGenSettings ([VchTypeID],[SettingsName],[SettingsDescription],[BlnEnabled],[UserID],UserID1,SystemName,LastUpdateDate,LastUpdateTime,changeData) VALUES(" & VchTypeId & ",'" & Replace(DvgGeneralSetting(0, i).Value.ToString(), "'", "''") & "', '" & Replace(DvgGeneralSetting(1, i).Value.ToString(), "'", "''") & "'," & blnenable & "," & UsergroupID & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "'," & blnchange & " )")
                    Else
                        ' The stored flag is compared with the grid value before overwriting,
                        ' which is what drives the changeData marker described above.
                        If CDbl(rs("blnenabled")) <> blnenable Then
                            blnchange = CInt(1)
                        End If
                        rs.Execute("update tblvchtypeGenSettings Set changeData = " & blnchange & " , blnEnabled=" & blnenable & ", UserID1  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "' where vchtypeID=" & VchTypeId & " and UserID=" & UsergroupID & " and SettingsName='" & Replace(DvgGeneralSetting(0, i).Value.ToString(), "'", "''") & "'")
                    End If
                Next
            Next

            ' The explorer is rebuilt so that the new or renamed voucher type shows up straight
            ' away.
            frmExplorer.InitExplorer()

            Me.Cursor = Cursors.Default
            ' After an edit the form closes. After a new entry the form is reloaded empty so
            ' another voucher type can be entered.
            If MblnEditMode Then
                Me.Close()
            Else
                Call Loadwindow(False, 0)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
