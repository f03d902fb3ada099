' Builds a comma-prefixed key string from the checked nodes of a tree view, and loads a voucher
' type's saved settings into this form for editing. GetallCheckedNodes walks the root nodes and
' hands each non-empty child collection to GetCheckedNodes, which recurses depth-first; both
' append to the same string passed ByRef. Loadwindow fills the debit and credit ledger trees
' first, then reads the voucher type row for RefId and sets every control from its fields. It then
' applies the saved group ID strings to those trees, and clears the form when not in edit mode or
' when no row is found. Each routine catches its own exceptions and reports them in a message box
' titled with the product name.
Partial Public Class frmVouchertype
    Inherits System.Windows.Forms.Form

#Region "Tree Traversal"

    ' Procedure used for getting list of all checked nodes 
    Private Function GetallCheckedNodes(ByVal trvTree As TreeView) As String
        Dim checkedKey As String
        Dim trNode As TreeNode
        Try
            ' Starting from an empty string means the result is empty when nothing is checked;
            ' otherwise every entry is preceded by a comma, so the string always begins with one.
            checkedKey = ""
            ' Travels through each root node 
            For Each trNode In trvTree.Nodes
                ' Checks root node. 
                '       If checked add name into key string 
                '       And strip "Key" section form node name and adds as value into string 
                If trNode.Checked Then
                    ' Upper-casing first lets the replace match "key" in any case, e.g. a node
                    ' named "key12" becomes "KEY12", then "12", and ",12" is appended.
                    checkedKey += "," & Replace(trNode.Name.ToUpper, "KEY", "")
                End If
                ' If child nodes exist then run GetCheckedNodes procedure recursively 
                If trNode.GetNodeCount(False) > 0 Then
                    ' GetNodeCount(False) counts only direct children; deeper levels are reached
                    ' by the recursion, and the same string is passed so nested matches land in
                    ' this result.
                    GetCheckedNodes(checkedKey, trNode.Nodes)
                End If
            Next
            ' Reached only if the loop finishes; on an exception the message below is shown and
            ' the function returns Nothing.
            GetallCheckedNodes = checkedKey
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ' Procedure for iterating through each child node. 
    Public Function GetCheckedNodes(ByRef checkedKey As String, ByVal trNode As TreeNodeCollection)
        Dim subTrNode As TreeNode
        Try
            ' Travels through each child node 
            For Each subTrNode In trNode
                ' Checks child node. 
                '       If checked add name into key string 
                '       And strip "Key" section form node name and adds as value into string 
                If subTrNode.Checked Then
                    checkedKey += "," & Replace(subTrNode.Name.ToUpper, "KEY", "")
                End If
                ' If child nodes exist then run GetCheckedNodes procedure recursively 
                If subTrNode.GetNodeCount(False) > 0 Then
                    ' Nodes are visited parent before children, e.g. an unchecked "Key1" with
                    ' checked child "Key7" and checked grandchild "Key9" yields ",7,9".
                    Call GetCheckedNodes(checkedKey, subTrNode.Nodes)
                End If
            Next
        Catch ex As Exception
            ' Because each recursive call has its own handler, a failure deep in the tree is
            ' reported there and the calling level carries on with its remaining siblings, keeping
            ' what was already appended.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' The flag is copied into MblnEditMode for use by other members; an omitted RefId is 0.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = Nothing)
        MblnEditMode = blnEditMode
        Dim blnRateEditable As Boolean = False
        BindWebColors()
        ' Print copy controls are hidden in both modes, though the text box is still filled from
        ' PRintCopies below.
        LabelDCS5.Visible = False
        txtPrintCopies.Visible = False
        Try
            If MblnEditMode Then
                ' ISNULL maps a null date formatter flag to 0 in the returned row.
                rs.Open("select *,isnull(blndateformatter,0) as blndateformatter  from tblVchType where vchtypeid =" & RefId)
                Dim objtree As New Treeviewdatafil
                ' Both trees are filled from the same ordered view, each by its own
                ' Treeviewdatafil object, before the record is read, so the saved credit and debit
                ' group IDs have nodes to be applied to.
                objtree.FillTree(trvAcGroupDebit, "Select * from VWLEDGERTREE Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                Dim objtree1 As New Treeviewdatafil
                objtree1.FillTree(trvAcGroupCredit, "Select * from VWLEDGERTREE Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                If Not rs.eof Then
                    ' The numeric ID kept in Tag is later compared with the parent ID and used in
                    ' the item history count query.
                    txtVchType.Tag = Val((rs.fields("VchTypeID").ToString))
                    txtVchType.Text = rs.fields("VchType").ToString
                    Me.Text = "Voucher Type [" & rs.fields("VchType").ToString & "] "
                    txtVchType.BackColor = ProfessionalColors.ButtonCheckedGradientBegin
                    ' The parent must be selected here because its ID drives the lock check, the
                    ' grid and combo refills and the touch mode rule further down.
                    cboParentVchType.SelectItem(Convert.ToInt32(rs("ParentID").ToString))
                    ' Val returns 0 for an empty or non-numeric field, so only a nonzero number
                    ' checks the box.
                    chkTouchMode.Checked = IIf(Val(rs.fields("BlnTouchScreen")) = 0, False, True)
                    chkTouchMode.Enabled = True
                    txtVchType.Enabled = True
                    ' Touch settings and the MMRP sort order controls are shown only while touch
                    ' mode is checked.
                    If chkTouchMode.Checked = True Then
                        lblTouchSettings.Visible = True
                        chkLstTochSettings.Visible = True
                        lblMMRPSubwindow.Visible = True
                        cmbMMRPSortOrder.Visible = True
                    Else
                        lblTouchSettings.Visible = False
                        chkLstTochSettings.Visible = False
                        lblMMRPSubwindow.Visible = False
                        cmbMMRPSortOrder.Visible = False
                    End If
                    Dim intDateFormatter As Integer = 0
                    ' If the field cannot be read or converted, the flag falls back to 0 and the
                    ' date formatter stays unchecked.
                    Try
                        intDateFormatter = Val(rs("blndateformatter"))
                    Catch ex As Exception
                        intDateFormatter = 0
                    End Try

                    If intDateFormatter = 1 Then
                        DateFormatter.Checked = True
                    Else
                        DateFormatter.Checked = False
                    End If
                    ' A voucher type that is its own parent gets both its name and its parent
                    ' locked; any other type may change its parent.
                    If Val(txtVchType.Tag) = Val(cboParentVchType.ItemData(cboParentVchType.SelectedIndex)) Then
                        txtVchType.Enabled = False
                        cboParentVchType.Enabled = False
                    Else
                        cboParentVchType.Enabled = True
                    End If
                    TgsActive.Checked = IIf(Val(rs.fields("ActiveStatus")) = 0, False, True)
                    If Val(rs("blnMobileVoucher")) = 1 Then
                        chkMobileVoucher.Checked = True
                    Else
                        chkMobileVoucher.Checked = False
                    End If

                    ' An empty code selects the first entry; otherwise the code is the item index,
                    ' e.g. "2" selects the third entry.
                    If rs("NumberingCode").ToString = "" Then
                        cboNumbering.SelectedIndex = 0
                    Else
                        cboNumbering.SelectedIndex = Convert.ToInt32(rs("NumberingCode").ToString)
                    End If

                    txtPrintCopies.Text = rs("PRintCopies")
                    ' The grid configuration, virtual search combos and tabs are rebuilt from the
                    ' parent type's ID while the form is hidden, then the form is shown again.
                    Me.Visible = False
                    FillDGVConfigANDcboDefaultCriteria(cboParentVchType.ItemData(cboParentVchType.SelectedIndex))
                    FillVirtualSearchCombos(cboParentVchType.ItemData(cboParentVchType.SelectedIndex))
                    TabDisplay()
                    Me.Visible = True
                    setGridWidth(Val(rs("ParentID")))
                    txtCounterOpen.Text = rs.fields("CounterOpen")
                    txtCounterClosed.Text = rs.fields("CounterClosed")
                    txtCounterBilling.Text = rs.fields("CounterBilling")

                    txtSortOrder.Text = rs.fields("SortOrder")
                    txtPrefix.Text = rs.fields("Prefix")

                    ' setting credit group nodes
                    Dim sCreditArr As String = rs.fields("CreditGroupIDs").ToString
                    ' Saved ID strings are applied only when they contain something besides
                    ' spaces.
                    If Trim(sCreditArr) <> "" Then
                        SETNodeCHECK(sCreditArr, trvAcGroupCredit.Nodes)
                    End If

                    ' setting Debit group nodes
                    Dim sDEBitArr As String = rs.fields("DEBitGroupIDs").ToString
                    If Trim(sDEBitArr) <> "" Then
                        SETNodeCHECK(sDEBitArr, trvAcGroupDebit.Nodes)
                    End If

                    ' "1" selects amount-wise and "0" percentage-wise bill discount; any other
                    ' value leaves both options as they were.
                    If rs("BlnBillDiscAmtEntry") = "1" Then
                        optBillDiscAmtWise.Checked = True
                    ElseIf rs("BlnBillDiscAmtEntry") = "0" Then
                        optBillDiscPerWise.Checked = True
                    End If

                    ' Each of these settings is applied only when its field is non-empty, so a
                    ' blank field keeps the control's current state.
                    If rs("intEnterKeyBehavourMode") <> "" Then cboenterbehavour.SelectItem(CInt(rs("intEnterKeyBehavourMode")))
                    If rs("intDefaultFocusColumnID") <> "" Then cboCursorFocus.SelectItem(CInt(rs("intDefaultFocusColumnID")))
                    If rs("blnRateDiscount") <> "" Then tgsRateDiscount.Checked = IIf(Val(rs.fields("blnRateDiscount")) = 0, False, True)
                    If rs("BlnBillWiseDisc") <> "" Then TGSBillWiseDiscount.Checked = IIf(Val(rs.fields("BlnBillWiseDisc")) = 0, False, True)
                    If rs("BlnItemWisePerDisc") <> "" Then TgsItemWisePercentageDiscount.Checked = IIf(Val(rs.fields("BlnItemWisePerDisc")) = 0, False, True)
                    ' The item discount source controls appear only when item-wise percentage
                    ' discount is on.
                    If TgsItemWisePercentageDiscount.Checked = True Then
                        LblItemDiscountFrom.Visible = True
                        cmbItemDiscountFrom.Visible = True
                    Else
                        LblItemDiscountFrom.Visible = False
                        cmbItemDiscountFrom.Visible = False
                    End If
                    If rs("BlnItemWiseAmtDisc") <> "" Then TgsItemWiseAmountDiscount.Checked = IIf(Val(rs.fields("BlnItemWiseAmtDisc")) = 0, False, True)
                    ' RoundoffMode is used as a position in the item list, e.g. 1 puts the second
                    ' item's text into the combo.
                    cboRoundoff.Text = cboRoundoff.Items(rs.fields("RoundoffMode"))
                    txtRoundOffBlock.Text = rs.fields("RoundoffBlock")
                    If cboNegative.Items.Count > 0 Then cboNegative.Text = cboNegative.Items(rs.fields("NegativeBalance"))
                    If cboBillOnLoss.Items.Count > 0 Then cboBillOnLoss.Text = cboBillOnLoss.Items(rs.fields("BillOnLoss"))
                    ' Each of these combos is touched only if it has items; a blank field selects
                    ' the first item instead.
                    If cmbItemDiscountFrom.Items.Count > 0 Then
                        If rs("ItemDiscountFrom") <> "" Then
                            cmbItemDiscountFrom.Text = cmbItemDiscountFrom.Items(rs.fields("ItemDiscountFrom"))
                        Else
                            cmbItemDiscountFrom.SelectedIndex = 0
                        End If
                    End If
                    If cboBillDiscAutoFill.Items.Count > 0 Then
                        If rs("BillDiscountFrom") <> "" Then
                            cboBillDiscAutoFill.Text = cboBillDiscAutoFill.Items(Val(rs.fields("BillDiscountFrom")))
                        Else
                            cboBillDiscAutoFill.SelectedIndex = 0
                        End If
                    End If
                    If cmbMMRPSortOrder.Items.Count > 0 Then
                        If rs("MMRPSortOrder") <> "" Then
                            cmbMMRPSortOrder.SelectItem(CInt(rs.fields("MMRPSortOrder")))
                        Else
                            cmbMMRPSortOrder.SelectedIndex = 0
                        End If
                    End If
                    ' DEFMOPID is a position in CboMOP.Items; Val turns a blank field into 0, the
                    ' first item.
                    CboMOP.Text = CboMOP.Items(Val(rs.fields("DEFMOPID")))
                    cboDefaultCardBank.SelectItem(Val(rs.fields("DEFCARDBANKID")))
                    TgsBlnMOP.Checked = IIf(Val(rs.fields("BLNLOCKMOP")) = 0, False, True)
                    Dim intModeID As Integer = rs.fields("DEFTAXMODEID")
                    cboTaxMode.SelectItem(intModeID)
                    Dim intTAXIncID As Integer = Val(rs.fields("DEFTAXINCLU"))
                    cmbtaxinclu.SelectItem(Convert.ToInt32(rs.fields("DEFTAXINCLU")))
                    cboShortKey.Text = rs("ShortKey") & ""
                    TgsBlnTax.Checked = IIf(Val(rs.fields("BLNLOCKTAXMODE")) = 0, False, True)
                    cboAgent.SelectItem(Convert.ToInt32(rs.fields("DEFAGENTID")))
                    TgsBlnAgent.Checked = IIf(Val(rs.fields("BLNLOCKAGENT")) = 0, False, True)
                    cboPriceList.SelectItem(Convert.ToInt32(rs.fields("DEFPRICELISTID")))
                    TgsBlnPricelist.Checked = IIf(Val(rs.fields("BLNLOCKPRICELIST")) = 0, False, True)
                    cboSalesMan.SelectItem(Convert.ToInt32(rs.fields("DEFSALESMANID")))
                    TgsBlnSalesMan.Checked = IIf(Val(rs.fields("BLNLOCKSALESMAN")) = 0, False, True)
                    cboPrintScheme.SelectItem(Convert.ToInt32(rs.fields("DEFPRINTID")))
                    txtEasyKey.Text = rs("easykey")
                    If rs("DEFPRINTID2") = "" Then
                        cboPrintScheme2.SelectedIndex = 0
                    Else
                        cboPrintScheme2.SelectItem(Convert.ToInt32(rs.fields("DEFPRINTID2")))
                    End If
                    TgsBlnPrintScheme.Checked = IIf(Val(rs.fields("BLNLOCKPRINT")) = 0, False, True)
                    tgsPrintScheme2.Checked = IIf(Val(rs.fields("BLNLOCKPRINT2")) = 0, False, True)
                    chkTouchMode.Checked = IIf(Val(rs.fields("BlnTouchScreen")) = 0, False, True)
                    tgsEnableCustColor.Checked = IIf(Val(rs.fields("BlnEnableCustomFormColor")) = 0, False, True)
                    ' Color.FromName does not throw on an unrecognised name; it returns a color
                    ' with all components zero.
                    LblShowHeaderGrid.BackColor = Color.FromName(rs.fields("gridHeaderColor"))
                    LblShowGridColor.BackColor = Color.FromName(rs.fields("gridColor"))
                    lblselectedRowColor.BackColor = Color.FromName(rs.fields("gridselectedRow"))
                    lblHeaderfontColor.BackColor = Color.FromName(rs.fields("GridHeaderFont"))
                    lblshowbackcolor.BackColor = Color.FromName(rs.fields("GridBackColor"))
                    lblAlternateCellcolor.BackColor = Color.FromName(rs.fields("GridAlternatCellColor"))
                    lblGridCellColor.BackColor = Color.FromName(rs.fields("GridCellColor"))
                    lblFontColor.BackColor = Color.FromName(rs.fields("GridFontColor"))
                    lblWindowBackColor.BackColor = Color.FromName(rs.fields("Windowbackcolor"))
                    lblContrastBackColor.BackColor = Color.FromName(rs.fields("Contrastbackcolor"))
                    ' The same color names are written as label text, so each label shows its
                    ' stored name over its swatch.
                    LblShowHeaderGrid.Text = rs.fields("gridHeaderColor")
                    LblShowGridColor.Text = rs.fields("gridColor")
                    lblselectedRowColor.Text = rs.fields("gridselectedRow")
                    lblHeaderfontColor.Text = rs.fields("GridHeaderFont")
                    lblshowbackcolor.Text = rs.fields("GridBackColor")
                    lblAlternateCellcolor.Text = rs.fields("GridAlternatCellColor")
                    lblGridCellColor.Text = rs.fields("GridCellColor")
                    lblFontColor.Text = rs.fields("GridFontColor")
                    lblWindowBackColor.Text = rs.fields("Windowbackcolor")
                    lblContrastBackColor.Text = rs.fields("Contrastbackcolor")
                    ' Only a stored 1 checks these boxes; any other value unchecks them.
                    If Val(rs("BlnHideZeroQtyFromVirtuaSearch")) = 1 Then
                        chkHideZeroQtyFromVirtuaSearch.CheckState = CheckState.Checked
                    Else
                        chkHideZeroQtyFromVirtuaSearch.CheckState = CheckState.Unchecked
                    End If
                    If Val(rs("blnMRPRATE")) = 1 Then
                        CHKMRPRATE.CheckState = CheckState.Checked
                    Else
                        CHKMRPRATE.CheckState = CheckState.Unchecked
                    End If

                    lstPrimaryCostCentre.SelectItem(rs.fields("PrimaryCCIDS"), False)
                    lstSecondaryCostCentre.SelectItem(rs.fields("SecondaryCCIDS"), False)
                    LstOrderVoucherType.SelectItem(rs.fields("OrderVchTypeIDS"), False)
                    LstQuotationVoucherType.SelectItem(rs.fields("QuotationVchTypeIDS"), False)
                    LstDeliveryNote.SelectItem(rs.fields("NoteVchTypeIDS"), False)

                    ' A blank calculation field checks every item in the list; otherwise the
                    ' stored list is applied.
                    If rs("StrCalculationFields") = "" Then
                        For i As Integer = 0 To chkLstCalculation.Items.Count - 1
                            chkLstCalculation.SetItemChecked(i, True)
                        Next
                    Else
                        chkLstCalculation.SelectItem(rs("StrCalculationFields"), False)
                    End If
                    ' Touch settings follow the same rule: blank means all items checked.
                    If rs("StrTouchSetting") = "" Then
                        For i As Integer = 0 To chkLstTochSettings.Items.Count - 1
                            chkLstTochSettings.SetItemChecked(i, True)
                        Next
                    Else
                        chkLstTochSettings.SelectItem(rs("StrTouchSetting"), False)
                    End If
                    ' The virtual search grid is rebuilt from the parent type's ID together with
                    ' the stored search SQL settings.
                    FillVirtuaSearchGridConfig(Val(rs("ParentID")), rs("SearchSQLSettings"))
                    txtSmartSql.Text = rs.fields("SearchSql")
                    ' A null or empty behaviour mode falls back to 0, and a blank default criteria
                    ' falls back to "Anywhere".
                    If rs.fields("SmartSearchBehavourMode") & "" = "" Then
                        cbobehavourMode.SelectItem(Convert.ToInt32(0))
                    Else
                        cbobehavourMode.SelectItem(Convert.ToInt32(rs.fields("SmartSearchBehavourMode")))
                    End If
                    If rs.fields("DefaultCriteria") & "" = "" Then
                        cboDefaultCriteria.Text = "Anywhere"
                    Else
                        cboDefaultCriteria.Text = rs.fields("DefaultCriteria")
                    End If
                    ' For parent types 2, 4, 5 and 6, touch mode is locked once this voucher type
                    ' has more than one item history row, e.g. a count of 3 disables it, while a
                    ' count of 1 leaves it enabled.
                    Select Case Me.cboParentVchType.ItemData(cboParentVchType.SelectedIndex)
                        Case 2, 4, 5, 6
                            Dim intCount As Long = 0
                            intCount = Val(GetTableValue("TBLITEMHISTORY", "COUNT(refid)", "WHERE VCHTYPEid=" & Val(txtVchType.Tag) & ""))
                            If intCount > 1 Then Me.chkTouchMode.Enabled = False
                            ' For the user name DCS, compared case-insensitively, a warning is
                            ' shown and the checkbox is re-enabled despite the history.
                            If DCSApp.UserName.ToUpper = "DCS" And Me.chkTouchMode.Enabled = False Then
                                MsgBox("There are transactions for this voucher. Changing the Touch/Advanced mode will result in loss of voucher values on editing old transactions. Please check the values with physical bill and confirm on editing.", MsgBoxStyle.Critical)
                                Me.chkTouchMode.Enabled = True
                            End If
                    End Select

                    Dim colwidthstr As String

                    ' Saved column widths are applied after the grid widths for the parent type
                    ' were set earlier, so they take effect last.
                    colwidthstr = rs("Colwidthstr")
                    loadgridwidths(colwidthstr)
                Else
                    ' When rs.eof is true the form is cleared instead of filled.
                    ClearControl()
                End If
            Else
                ' New voucher types start from a cleared form; the trees are filled only in edit
                ' mode.
                ClearControl()
            End If
        Catch ex As Exception
            ' The first failing field stops the remaining assignments, and controls already set
            ' keep their loaded values.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
