' Configures the inward-transaction entry form for one voucher type. SetWindow first loads that
' type's settings into mytrans. It then combines those flags with the application-wide DCSApp
' settings to show, hide and enable header fields and set numeric precision. It also registers the
' calculation rows and builds the columns of the extra-charges and item grids. After that it fills
' lookup combos and print layouts from queries, picks the master and detail table names for the
' parent voucher type, and applies colours, button sets and column widths. mytrans must be filled
' before any of its flags are read. Several later lines find item-grid columns and calculation
' rows by fixed index, so they depend on the order in which columns are added. A runtime error
' anywhere in the method skips only the failing statement.
Imports DllMessageBox
Imports InventoryBiz.mdlMain
Imports System.Linq
Imports QRCoder

Imports Newtonsoft.Json
Imports MessagingToolkit.Barcode
Imports System.IO.Ports

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form
#Region "Initialisation"
    ''' <summary>
    ''' Lays out the form for the voucher type passed in. The parameter is typed Object and is
    ''' stored on mytrans as it is. It is later concatenated into the date-change permission key and
    ''' into the print-layout queries. The form is hidden while its controls are shown, hidden and
    ''' sized, and is made visible again near the end, just before the item sub-window is bound.
    ''' </summary>
    Sub SetWindow(ByVal MVchTypeID As Object)
        ' Any runtime error from here on jumps to HELL, where Resume Next carries on at the
        ' statement after the one that failed. A failing query, a missing grid row or a bad index
        ' therefore does not stop the rest of the layout from being applied; only the step that
        ' failed has no effect, and no message is shown.
        On Error GoTo HELL
        Me.Visible = False
        ' The voucher type ID is stored first, and then FillVchTypeClass receives both the ID and
        ' mytrans. Every mytrans flag that this method reads comes after that call. Moving the
        ' call further down would lay the form out from whatever mytrans held before.
        mytrans.MVchTypeID = MVchTypeID
        Call FillVchTypeClass(mytrans.MVchTypeID, mytrans)


        Dim s As String = "TESTCODE"
        Dim dblX As Double = 0
        Dim Y As Double = 0
        getBatchCodeFromWeighingMachine(s, dblX, Y, mytrans.StrBarCodeWeighingMachineValue, 1)
        ' The weighing machine is opened only when the voucher type enables it; with the flag off,
        ' this method makes no call to open it.
        If mytrans.WM_BlnWeighingMachineEnabled = True Then
            OpenCloseWeighingmachine(True)
        End If
        ' The DCS5 panel keeps its visibility only for parent voucher type 5 and is hidden for
        ' every other parent type; nothing later in this method shows it again.
        If mytrans.MParentVchTypeID <> 5 Then
            TableLayoutPanelDCS5.Visible = False
        End If
        InitSmallGrid()
        ' Round-off is editable only in mode 4, but its visibility, set further down, depends only
        ' on the mode being non-zero. Mode 0 hides the box, modes such as 1 or 2 show it
        ' read-only, and mode 4 shows it editable.
        If mytrans.IntRoundOffMode = 4 Then
            txtRoundOff.Enabled = True
        Else
            txtRoundOff.Enabled = False
        End If


        ' The other-expense label, box and panel all follow one flag. The tax-percent box, its
        ' panel and the tax-inclusive panel all follow blnEditTaxPer, so the percent and the
        ' inclusive option appear or disappear together.
        lblOtherexpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        txtOtherExpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        tlpOtherExpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        txtTaxPer.Visible = mytrans.blnEditTaxPer
        tlpTaxPer.Visible = mytrans.blnEditTaxPer
        tlpTaxInclusive.Visible = mytrans.blnEditTaxPer

        ' Numbering mode 1 locks both the number and the prefix. Mode 2 lets the user type the
        ' number but locks the prefix and empties it, so no prefix left over from an earlier
        ' voucher remains. Zero or a negative value locks both. A value above 2 changes neither
        ' box, so both keep whatever state they were in before this call.
        If mytrans.Numberingmode > 0 Then
            If mytrans.Numberingmode = 1 Then
                txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
            ElseIf mytrans.Numberingmode = 2 Then
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = False

                txtvchnoPrefix.Text = ""
            End If
        Else

            txtVchNo.Enabled = False
            txtvchnoPrefix.Enabled = False
        End If
        ' These flags come from the application-wide DCSApp object rather than from the voucher
        ' type, so they act the same way for every voucher type opened in this form. The batch and
        ' expiry controls are both shown and enabled by their flags, so they are never visible
        ' while disabled.
        cmbCostCentre.Visible = DCSApp.BlnCostCentre
        lblCostcentre.Visible = DCSApp.BlnCostCentre
        tlpCostCentre.Visible = DCSApp.BlnCostCentre
        tlpBatch.Visible = DCSApp.blnBatchCode
        cboBatch.Enabled = DCSApp.blnBatchCode
        tlpExpiry.Visible = DCSApp.BlnExpiry
        tlpExpiry.Enabled = DCSApp.BlnExpiry
        ' The tax-mode combo, label and panel appear for any non-zero IntTaxmodeNONEVATGST value,
        ' whereas the bill-type block below needs the value to be exactly 2.
        cmbTaxMode.Visible = DCSApp.IntTaxmodeNONEVATGST <> 0
        lblTaxmode.Visible = DCSApp.IntTaxmodeNONEVATGST <> 0
        tlpTaxMode.Visible = DCSApp.IntTaxmodeNONEVATGST <> 0
        txtNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        lblNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        ' The JSON import and export buttons appear only when DCSApp.blnunit is false. That is the
        ' opposite of the unit column and unit row, which the same flag shows later.
        btnJsonImport.Visible = Not DCSApp.blnunit
        btnJsonExport.Visible = Not DCSApp.blnunit
        ' Party details switch the state, mobile and tax-registration fields together. The
        ' state-code panel set here is overridden by the tax-mode check that follows.
        LBLsTATE.Visible = mytrans.BLNPARTYDETAILS
        cmbStateCode.Visible = mytrans.BLNPARTYDETAILS
        txtMobileNo.Visible = mytrans.BLNPARTYDETAILS
        txtGSTNo.Visible = mytrans.BLNPARTYDETAILS
        tlpStateCode.Visible = mytrans.BLNPARTYDETAILS
        tlpMobileNo.Visible = mytrans.BLNPARTYDETAILS
        tlpTaxRegnNo.Visible = mytrans.BLNPARTYDETAILS
        ' Tax mode 2 shows the bill type and the state-code panel, and every other mode hides
        ' both. Because tlpStateCode is assigned here after being set from BLNPARTYDETAILS, this
        ' assignment decides it: with party details on and tax mode 1, the state panel ends up
        ' hidden. The flood-cess check box is hidden in either branch.
        If (DCSApp.IntTaxmodeNONEVATGST = 2) Then
            cmbBillType.Visible = True
            lblBillType.Visible = True
            tlpBillType.Visible = True
            tlpStateCode.Visible = True
            chkApplyFloodCess.Visible = False
        Else
            cmbBillType.Visible = False
            lblBillType.Visible = False
            tlpBillType.Visible = False
            tlpStateCode.Visible = False
            chkApplyFloodCess.Visible = False
        End If
        ' The header row is fixed at 129 pixels when party details are shown and at 70 otherwise.
        ' Setting SizeType to Absolute makes Height a pixel count; under Percent the same number
        ' would be read as a percentage.
        If mytrans.BLNPARTYDETAILS = True Then
            tlpmaintable.RowStyles(0).Height = 129
            tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute
        Else
            tlpmaintable.RowStyles(0).Height = 70
            tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute
        End If
        ' The resize handler is called directly, with Nothing for both sender and event arguments,
        ' once the header height is known. The handler therefore must not dereference either
        ' argument.
        frmtransaction_Resize(Nothing, Nothing)
        ' Money fields take DCSApp.Gdecimal places and the quantity box takes GQtydecimal. The
        ' grid's Qty, Rate and price-list columns build their "n" format strings from the same two
        ' settings, so the entry boxes and the grid show the same precision.
        txtrate.DecimalPlaces = DCSApp.Gdecimal
        txtQty.DecimalPlaces = DCSApp.GQtydecimal
        txtCashDiscount.DecimalPlaces = DCSApp.Gdecimal
        txtOtherExpense.DecimalPlaces = DCSApp.Gdecimal
        txtDiscAmount.DecimalPlaces = DCSApp.Gdecimal
        txtMRP.DecimalPlaces = DCSApp.Gdecimal
        txtSrate1.DecimalPlaces = DCSApp.Gdecimal
        txtSrate1Per.DecimalPlaces = DCSApp.Gdecimal
        txtSrate2.DecimalPlaces = DCSApp.Gdecimal
        txtSrate2Per.DecimalPlaces = DCSApp.Gdecimal
        txtSrate3.DecimalPlaces = DCSApp.Gdecimal
        txtSrate3Per.DecimalPlaces = DCSApp.Gdecimal
        txtSrate4.DecimalPlaces = DCSApp.Gdecimal
        txtSrate4Per.DecimalPlaces = DCSApp.Gdecimal
        txtSrate5.DecimalPlaces = DCSApp.Gdecimal
        txtSrate5Per.DecimalPlaces = DCSApp.Gdecimal
        ' Free quantity, rate discount, reference number, bill-wise discount, item-wise percent
        ' discount, item-wise amount discount and cash discount each follow one voucher-type flag.
        ' Each flag switches a whole group of box, label and panel.
        txtFree.Visible = mytrans.BLNSHOWFREEQUANTITY
        tlpFree.Visible = mytrans.BLNSHOWFREEQUANTITY
        txtRateDiscPer.Visible = mytrans.BLNENABLERATEDISCOUNT
        tlpRateDisc.Visible = mytrans.BLNENABLERATEDISCOUNT
        tlpRefNo.Visible = mytrans.blnShowReferenceNo
        txtDiscper.Visible = mytrans.BlnBillWiseDisc
        lblDiscountPer.Visible = mytrans.BlnBillWiseDisc
        txtDiscAmount.Visible = mytrans.BlnBillWiseDisc
        lblDiscountAmount.Visible = mytrans.BlnBillWiseDisc
        txtItemDiscPer.Visible = mytrans.BlnItemWisePerDisc
        lblItemDiscPer.Visible = mytrans.BlnItemWisePerDisc
        tlpItemDiscPer.Visible = mytrans.BlnItemWisePerDisc
        txtItemDiscAmount.Visible = mytrans.BlnItemWiseAmtDisc
        lblItemDiscAmount.Visible = mytrans.BlnItemWiseAmtDisc
        tlpItemDiscAmt.Visible = mytrans.BlnItemWiseAmtDisc
        txtRoundOff.Visible = mytrans.IntRoundOffMode <> 0
        lblRoundOff.Visible = mytrans.IntRoundOffMode <> 0
        tlpRoundOff.Visible = mytrans.IntRoundOffMode <> 0
        lblcashDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT
        txtCashDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT
        ' Numbering modes 0, 1 and 2 all show the auto-number panel. Any other value leaves its
        ' visibility as it was before this call.
        If mytrans.Numberingmode = 0 Then
            tlpVchNoauto.Visible = True
        ElseIf mytrans.Numberingmode = 1 Then
            tlpVchNoauto.Visible = True
        ElseIf mytrans.Numberingmode = 2 Then
            tlpVchNoauto.Visible = True
        End If
        ' The window caption becomes the voucher type name held on mytrans, and the single-item
        ' name panel is hidden.
        Me.Text = mytrans.MVchType
        tlpItemName.Visible = False
        ' Changing the date requires the DateChange permission, checked against the voucher type
        ' ID followed by "Key"; for an ID of 12 the key is "12Key". Both effective-date pickers
        ' copy the result, so they must be assigned after this line.
        dtpVchDate.Enabled = CheckUserPermission(UserActivity.DateChange, MVchTypeID & "Key", False, "")
        DtpAccountsEffectiveDate.Enabled = dtpVchDate.Enabled
        dtpStockEffectiveDate.Enabled = dtpVchDate.Enabled
        chkInTransit.CheckState = CheckState.Unchecked
        ' dgvCalculation is handed to dgv before its columns are rebuilt and before any AddField
        ' call below.
        dgv.GridName = dgvCalculation


        btn3.Visible = False
        btn4.Visible = False
        btn5.Visible = False

        ' Clearing first means a repeated call re-adds btn1 to btn5 only once. A DataGridView
        ' column instance can belong to only one grid, so adding a column that is still in the
        ' grid would raise an error. btn3 to btn5 are added even though they were hidden just
        ' above.
        dgvCalculation.Columns.Clear()
        dgvCalculation.Columns.Add(btn1)


        btn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btn2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCalculation.Columns.Add(btn2)
        dgvCalculation.Columns.Add(btn3)
        dgvCalculation.Columns.Add(btn4)
        dgvCalculation.Columns.Add(btn5)
        dgvCalculation.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

        ' Each AddField call pairs a LinkIDs name with a number and two captions. The last
        ' argument is the on/off flag for that row, taken from mytrans, so which totals are active
        ' depends on the voucher type.
        dgv.AddField(LinkIDs.QtyTotal.ToString, 1, "Sum(Qty)", "Sum(Qty)", mytrans.blncalcQtytotal)
        dgv.AddField(LinkIDs.GrossAmt.ToString, 4, "TaxableRate*Qty", "TaxableRate*Qty", mytrans.blnCalcGrossAmt)
        dgv.AddField(LinkIDs.GrossAfterRateDiscount.ToString, 5, "TaxableRateAfterRateDiscount*Qty", "TaxableRateAfterRateDiscount*Qty", mytrans.blnCalcGrossAfterRateDiscount)
        dgv.AddField(LinkIDs.RateDiscountTotal.ToString, 6, "Sum(RateDiscountAmount)", "Sum(RateDiscountAmount", mytrans.blncalcRateDiscounttotal)
        dgv.AddField(LinkIDs.GrossAfterBillDiscount.ToString, 7, "taxable ValueAfter BillDisc", "taxable ValueAfter BillDisc", mytrans.blnCalcGrossAfterBillDiscount)
        dgv.AddField(LinkIDs.GrossAfterItemDiscount.ToString, 8, "GrossAfterItemDiscount", "GrossAfterItemDiscount", mytrans.blncalcGrossAfterItemDiscount)
        dgv.AddField(LinkIDs.ItemDiscountTotal.ToString, 9, "Sum(ItemDiscount)", "Sum(ItemDiscount)", mytrans.blncalcItemDiscounttotal)
        ' With no tax mode (value 0), the taxable and non-taxable flags are cleared on mytrans
        ' itself, not only for the calls below. Any later code that reads mytrans also sees them
        ' as false for this voucher type.
        If (DCSApp.IntTaxmodeNONEVATGST = 0) Then
            mytrans.blnCalcTaxableAmount = False
            mytrans.blnCalcNonTaxableAmount = False
            mytrans.blnCalcTaxableAmount = False
        End If
        dgv.AddField(LinkIDs.TaxableAmount.ToString, 10, "TaxableValue After All discounts", "TaxableValue After All discounts", mytrans.blnCalcTaxableAmount)
        dgv.AddField(LinkIDs.NonTaxableAmount.ToString, 11, "Non TaxableValue After All discounts", "Non TaxableValue After All discounts", mytrans.blnCalcNonTaxableAmount)
        dgv.AddField(LinkIDs.TaxAmount.ToString, 12, "Sum(TaxAmount)", "TaxTotal", mytrans.blncalcTaxAmount)
        ' blnStatus is true only for tax mode 2; modes 0 and 1, and any other value, leave it
        ' false. It splits the tax rows. The VAT total keeps its mytrans flag only when blnStatus
        ' is false. INTERSTATE, CGST, SGST, IGST and the three cess rows keep theirs only when it
        ' is true. For example, mode 1 with blncalcCGST set still passes False for CGST, and mode
        ' 2 always passes True for GSTType.
        Dim blnStatus As Boolean = False
        If DCSApp.IntTaxmodeNONEVATGST = 1 Or DCSApp.IntTaxmodeNONEVATGST = 0 Then
            blnStatus = False
        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
            blnStatus = True
        End If
        dgv.AddField(LinkIDs.VatTotal.ToString, 16, "Sum(VAT Amount)", "VAT Amount", IIf(blnStatus = True, False, mytrans.blncalcVatTotal))
        dgv.AddField(LinkIDs.INTERSTATE.ToString, cSRate3Per, "INTERSTATE", "INTERSTATE", IIf(blnStatus = True, mytrans.BLNCALCINTERSTATE, False))
        dgv.AddField(LinkIDs.GSTType.ToString, cSRate2, "GSTType", "GSTType", IIf(blnStatus = True, True, False))


        dgv.AddField(LinkIDs.CGST.ToString, 13, "Sum(GST)", "CGST", IIf(blnStatus = True, mytrans.blncalcCGST, False))
        dgv.AddField(LinkIDs.SGST.ToString, 14, "Sum(SGST)", "SGST", IIf(blnStatus = True, mytrans.blncalcSGST, False))
        dgv.AddField(LinkIDs.IGST.ToString, 15, "Sum(IGST)", "IGST", IIf(blnStatus = True, mytrans.blncalcIGST, False))
        dgv.AddField(LinkIDs.CessAmount.ToString, 17, "Sum(CessAmount)", "CessAmount", IIf(blnStatus = True, mytrans.blnCalcCessAmount, False))
        dgv.AddField(LinkIDs.FloodCessTotal.ToString, 19, "Sum(FloodCessAmount)", "FloodCessAmount", IIf(blnStatus = True, mytrans.blnfloodCessTot, False))
        dgv.AddField(LinkIDs.QtyCompCessAmount.ToString, 18, "Sum(QtyCompCessAmount)", "QtyCompCessAmount", IIf(blnStatus = True, mytrans.blncalcQtyCompCessAmount, False))

        ' Net amount, agent commission, coolie, savings and MRP value are registered whatever the
        ' tax mode. The agent-commission-mode row shares the commission flag, and MRP value is
        ' always passed True. Some calls pass column constants such as cSRate3 and cSRate4 as the
        ' number argument in place of a literal.
        dgv.AddField(LinkIDs.NetAmount.ToString, 20, "Sum(NetAmount)", "netAmount", mytrans.blnCalcNetAmount)
        dgv.AddField(LinkIDs.AgentCommission.ToString, 2, "Sum(AgentCommission)", "AgentCommission", mytrans.blncalcAgentCommission)
        dgv.AddField(LinkIDs.AgentCommissionMode.ToString, cSRate4Per, "None,BillWise,ItemWise", "AgentCommissionMode", mytrans.blncalcAgentCommission)
        dgv.AddField(LinkIDs.Coolie.ToString, 3, "Sum(Coolie)", "Coolie", mytrans.blncalcCoolie)
        dgv.AddField(LinkIDs.Savings.ToString, cSRate3, "Sum(Savings)", "blnShowSavings", mytrans.BlnShowSavings)
        dgv.AddField(LinkIDs.MRPValue.ToString, cSRate4, "Sum(MRPValue)", "blnShowMRPValue", True)


        rs.Open("Select top 1 * from vwstockQty  ")

        ' The rate box is editable only when BLNEDITSALERATE is set, the same flag that makes the
        ' item grid's Rate column writable. All six effective-date controls and the in-transit
        ' check box follow blnShowEfectiveDate.
        txtrate.Enabled = mytrans.BLNEDITSALERATE
        DtpAccountsEffectiveDate.Visible = mytrans.blnShowEfectiveDate
        lblEffectivedate.Visible = mytrans.blnShowEfectiveDate
        tlpEffectiveDate.Visible = mytrans.blnShowEfectiveDate
        dtpStockEffectiveDate.Visible = mytrans.blnShowEfectiveDate
        lblStockEffectivedate.Visible = mytrans.blnShowEfectiveDate
        tlpStockEffectiveDate.Visible = mytrans.blnShowEfectiveDate

        chkInTransit.Visible = mytrans.blnShowEfectiveDate
        ' Only states of the application's configured country are listed, ordered by name.
        loadcontrol(cmbStateCode, "Select StateID,State from tblStates where CountryID= " & DCSApp.CountryID & " Order by State", False, False, False, False)


        ' When the country has no states, a "<NOSTATE>" entry is added, so the combo holds at
        ' least one item before DCSApp.stateID is selected further down.
        If cmbStateCode.Items.Count = 0 Then

            cmbStateCode.AddItem("<NOSTATE>", 0, "", -1)
        End If

        ' The "where 1=1" lets strPrimaryCCIDS be appended whether it carries its own "And ..."
        ' condition or adds nothing. When it adds nothing, the query is "where 1=1  Order by
        ' CCName" and every cost centre is listed.
        loadcontrol(cmbCostCentre, "Select CCID,CCName from tblCostCentre where 1=1 " & mytrans.strPrimaryCCIDS & " Order by CCName", False, False, False, False)

        ' Only employees flagged as sales staff are listed. Tax modes come only from active rows,
        ' in SortNo order, with CalculationID returned as a third column.
        loadcontrol(cmbStaff, "Select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)
        loadcontrol(cmbTaxMode, "Select taxmodeID,TaxMode,CalculationID from tblTaxMode where ActiveStatus=1 oRDER BY SortNo", False, False, False, False)


        ' Builds the extra-charges grid. Supplier, ExpenseLedger, DocumentNo, RefNo, VatType,
        ' Taxable and Tax are editable text columns, and Total is read-only. Taxable and Tax are
        ' right-aligned while Total is left-aligned. None of these columns can be sorted by
        ' clicking a header.
        Dim supcombo As New DataGridViewTextBoxColumn
        supcombo.HeaderText = "Supplier/cash/bank"
        supcombo.DataPropertyName = "SupplierName"
        supcombo.HeaderText = "Supplier/cash/bank"

        supcombo.Name = "SupplierName"

        supcombo.ReadOnly = False

        supcombo.MinimumWidth = 100
        supcombo.SortMode = DataGridViewColumnSortMode.NotSortable
        supcombo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(supcombo)

        Dim NarrationCombo As New DataGridViewTextBoxColumn
        NarrationCombo.HeaderText = "ExpenseLedger"
        NarrationCombo.DataPropertyName = "ExpenseLedger"
        NarrationCombo.HeaderText = "ExpenseLedger"
        NarrationCombo.Name = "ExpenseLedger"
        NarrationCombo.MinimumWidth = 100
        NarrationCombo.ReadOnly = False
        NarrationCombo.SortMode = DataGridViewColumnSortMode.NotSortable
        NarrationCombo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(NarrationCombo)

        Dim DocumentNo As New DataGridViewTextBoxColumn
        DocumentNo.HeaderText = "DocumentNo"
        DocumentNo.DataPropertyName = "DocumentNo"
        DocumentNo.HeaderText = "DocumentNo"
        DocumentNo.Name = "DocumentNo"
        DocumentNo.ReadOnly = False
        DocumentNo.SortMode = DataGridViewColumnSortMode.NotSortable
        DocumentNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(DocumentNo)

        Dim refno As New DataGridViewTextBoxColumn
        refno.HeaderText = "RefNo"
        refno.DataPropertyName = "RefNo"
        refno.HeaderText = "RefNo"
        refno.Name = "RefNo"
        refno.ReadOnly = False
        refno.SortMode = DataGridViewColumnSortMode.NotSortable
        refno.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(refno)

        Dim vattype As New DataGridViewTextBoxColumn
        vattype.HeaderText = "VatType"
        vattype.DataPropertyName = "VatType"
        vattype.HeaderText = "VatType"
        vattype.Name = "VatType"
        vattype.ReadOnly = False
        vattype.SortMode = DataGridViewColumnSortMode.NotSortable
        vattype.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(vattype)

        Dim taxable As New DataGridViewTextBoxColumn
        taxable.HeaderText = "Taxable"
        taxable.DataPropertyName = "Taxable"
        taxable.HeaderText = "Taxable"
        taxable.Name = "Taxable"
        taxable.ReadOnly = False
        taxable.SortMode = DataGridViewColumnSortMode.NotSortable
        taxable.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvExtraCharges.Columns.Add(taxable)

        Dim Vattot As New DataGridViewTextBoxColumn
        Vattot.HeaderText = "Tax"
        Vattot.DataPropertyName = "Tax"
        Vattot.HeaderText = "Tax"
        Vattot.Name = "Tax"
        Vattot.ReadOnly = False
        Vattot.SortMode = DataGridViewColumnSortMode.NotSortable
        Vattot.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvExtraCharges.Columns.Add(Vattot)

        Dim TotAmt As New DataGridViewTextBoxColumn
        TotAmt.HeaderText = "Total"
        TotAmt.DataPropertyName = "Total"
        TotAmt.HeaderText = "Total"
        TotAmt.Name = "Total"
        TotAmt.ReadOnly = True
        TotAmt.SortMode = DataGridViewColumnSortMode.NotSortable
        TotAmt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(TotAmt)

        ' With UseColumnTextForButtonValue set, every row's button shows the fixed text "X".
        ' Inserting at ColumnCount puts the column after all the data columns, which is the same
        ' as Add.
        Dim EmptyCol As New System.Windows.Forms.DataGridViewButtonColumn()
        EmptyCol.Width = 10

        EmptyCol.UseColumnTextForButtonValue = True
        EmptyCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        EmptyCol.FlatStyle = FlatStyle.Standard
        EmptyCol.CellTemplate.Style.BackColor = Color.Red
        EmptyCol.Text = "X"
        EmptyCol.Name = "Delete"

        EmptyCol.HeaderText = "Delete"

        dgvExtraCharges.Columns.Insert(dgvExtraCharges.ColumnCount, EmptyCol)

        ' The item grid is built only while it has fewer than cSRate4 columns. On a second call,
        ' once the grid is built, this whole block is skipped and its per-column visibility is not
        ' recalculated. The index-based visibility lines after the block still run each time.
        If DGVItem.Columns.Count < cSRate4 Then
            ' Columns are added in a fixed order. If the grid starts empty, SLNo is at index 0,
            ' followed by ItemCode, ItemName, Barcode, HSNCODE, Expiry, Unit and SerialNo at 1 to
            ' 7. The literal indices used after this block rely on that order, so inserting a new
            ' column early in the block shifts them.
            Dim SLno As New DataGridViewTextBoxColumn
            SLno.HeaderText = "SlNo"
            SLno.DataPropertyName = "SlNo"
            SLno.HeaderText = "SlNo"
            SLno.Name = "SLNo"
            SLno.ReadOnly = True
            SLno.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(SLno)

            Dim ItemCode As New DataGridViewTextBoxColumn
            ItemCode.HeaderText = "ItemCode"
            ItemCode.DataPropertyName = "ItemCode"
            ItemCode.HeaderText = "ItemCode"
            ItemCode.Name = "ItemCode"
            ItemCode.ReadOnly = True
            ItemCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemCode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemCode.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(ItemCode)

            Dim ITEMNAME As New DataGridViewTextBoxColumn
            ITEMNAME.HeaderText = "ItemName"
            ITEMNAME.DataPropertyName = "ItemName"
            ITEMNAME.HeaderText = "ItemName"
            ITEMNAME.Name = "ItemName"
            ITEMNAME.ReadOnly = True
            ITEMNAME.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ITEMNAME.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ITEMNAME.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(ITEMNAME)

            Dim txtBarcode As New DataGridViewTextBoxColumn
            txtBarcode.HeaderText = "Barcode"
            txtBarcode.DataPropertyName = "Barcode"
            txtBarcode.HeaderText = "Barcode"
            txtBarcode.Name = "Barcode"
            txtBarcode.ReadOnly = True
            txtBarcode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            txtBarcode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The barcode column is shown only when batch codes are enabled; the second pass near
            ' the end of this block applies the same flag again.
            txtBarcode.Visible = DCSApp.blnBatchCode
            txtBarcode.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(txtBarcode)

            Dim txthsncode As New DataGridViewTextBoxColumn
            txthsncode.HeaderText = "HSNCODE"
            txthsncode.DataPropertyName = "HSNCODE"
            txthsncode.HeaderText = "HSNCODE"
            txthsncode.Name = "HSNCODE"
            txthsncode.ReadOnly = True
            txthsncode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            txthsncode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            txthsncode.Visible = True
            txthsncode.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(txthsncode)

            Dim txtexpiry As New DataGridViewTextBoxColumn
            txtexpiry.HeaderText = "Expiry"
            txtexpiry.DataPropertyName = "Expiry"
            txtexpiry.HeaderText = "Expiry"
            txtexpiry.Name = "Expiry"
            txtexpiry.ReadOnly = True
            txtexpiry.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            txtexpiry.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            txtexpiry.Visible = False
            txtexpiry.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(txtexpiry)

            Dim Unit As New DataGridViewTextBoxColumn
            Unit.HeaderText = "Unit"
            Unit.DataPropertyName = "Unit"
            Unit.HeaderText = "Unit"
            Unit.Name = "Unit"
            Unit.ReadOnly = True
            Unit.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Unit.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            Unit.Visible = False
            Unit.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(Unit)

            Dim SlNo1 As New DataGridViewTextBoxColumn
            SlNo1.HeaderText = "SerialNo"
            SlNo1.DataPropertyName = "SerialNo"
            SlNo1.HeaderText = "SerialNo"
            SlNo1.Name = "SerialNo"
            SlNo1.ReadOnly = True
            SlNo1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            SlNo1.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            SlNo1.SortMode = DataGridViewColumnSortMode.NotSortable
            ' The serial-number column is one pixel wide and is hidden after it is added. The
            ' index-based line further down can show it again when DCSApp.BlnSerialNo is set.
            SlNo1.Width = 1
            DGVItem.Columns.Add(SlNo1)
            SlNo1.Visible = False

            Dim Qty As New DataGridViewTextBoxColumn
            Qty.HeaderText = "Qty"
            Qty.DataPropertyName = "Qty"
            Qty.HeaderText = "Qty"
            Qty.Name = "Qty"
            Qty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Qty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Qty.SortMode = DataGridViewColumnSortMode.NotSortable
            ' The format is "n" plus the quantity precision. With GQtydecimal at 3 it becomes
            ' "n3", so a quantity of 1234.5 is shown with group separators and three decimals,
            ' using the current culture's separators.
            Qty.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
            ' Typing the column as Double makes the grid parse edited text as a number. Text that
            ' cannot be converted raises the grid's DataError event instead of being stored.
            Qty.ValueType = GetType(Double)
            DGVItem.Columns.Add(Qty)

            Dim Free As New DataGridViewTextBoxColumn
            Free.HeaderText = "Free"
            Free.DataPropertyName = "Free"
            Free.HeaderText = "Free"
            Free.Name = "Free"
            Free.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Free.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Free.Visible = mytrans.BLNSHOWFREEQUANTITY
            Free.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(Free)


            Dim Rate As New DataGridViewTextBoxColumn
            Rate.HeaderText = "Rate"
            Rate.DataPropertyName = "Rate"
            Rate.HeaderText = "Rate"
            Rate.Name = "Rate"

            Rate.SortMode = DataGridViewColumnSortMode.NotSortable
            Rate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Rate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Rate.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            Rate.ValueType = GetType(Double)
            DGVItem.Columns.Add(Rate)
            ' The Rate column is made read-only or writable by the same BLNEDITSALERATE flag that
            ' enables the rate text box.
            If mytrans.BLNEDITSALERATE = False Then
                Rate.ReadOnly = True
            Else
                Rate.ReadOnly = False
            End If

            Dim RateDiscount As New DataGridViewTextBoxColumn
            RateDiscount.HeaderText = "RateDiscount"
            RateDiscount.DataPropertyName = "RateDiscount"
            RateDiscount.HeaderText = "RateDiscount"
            RateDiscount.Name = "RateDiscount"
            If mytrans.BLNENABLERATEDISCOUNT = True Then RateDiscount.Visible = True Else RateDiscount.Visible = False
            RateDiscount.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(RateDiscount)

            Dim GrossAmt As New DataGridViewTextBoxColumn
            GrossAmt.HeaderText = "GrossAmount"
            GrossAmt.DataPropertyName = "GrossAmount"
            GrossAmt.HeaderText = "GrossAmount"
            GrossAmt.Name = "GrossAmount"
            GrossAmt.Visible = False
            GrossAmt.ReadOnly = True
            GrossAmt.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(GrossAmt)

            Dim DiscPer As New DataGridViewTextBoxColumn
            DiscPer.HeaderText = "DiscPer"
            DiscPer.DataPropertyName = "DiscPer"
            DiscPer.HeaderText = "DiscPer"
            DiscPer.Name = "DiscPer"
            DiscPer.Visible = False
            DiscPer.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(DiscPer)

            Dim DiscAmount As New DataGridViewTextBoxColumn
            DiscAmount.HeaderText = "DiscAmt"
            DiscAmount.DataPropertyName = "DiscAmt"
            DiscAmount.HeaderText = "DiscAmt"
            DiscAmount.Name = "DiscAmount"
            DiscAmount.Visible = False
            DiscAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(DiscAmount)

            Dim BillDisc As New DataGridViewTextBoxColumn
            BillDisc.HeaderText = "BillDisc"
            BillDisc.DataPropertyName = "BillDisc"
            BillDisc.HeaderText = "BillDisc"
            BillDisc.Name = "BillDisc"
            BillDisc.SortMode = DataGridViewColumnSortMode.NotSortable
            BillDisc.ReadOnly = True
            DGVItem.Columns.Add(BillDisc)
            BillDisc.Visible = False

            Dim cRate As New DataGridViewTextBoxColumn
            cRate.HeaderText = "cRate"
            cRate.DataPropertyName = "cRate"
            cRate.HeaderText = "cRate"
            cRate.Name = "cRate"
            cRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            cRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            cRate.Visible = True
            cRate.ReadOnly = True
            DGVItem.Columns.Add(cRate)

            Dim CRateWithTax As New DataGridViewTextBoxColumn
            CRateWithTax.HeaderText = "CRateWithTax"
            CRateWithTax.DataPropertyName = "CRateWithTax"
            CRateWithTax.HeaderText = "CRateWithTax"
            CRateWithTax.Name = "CRateWithTax"
            CRateWithTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CRateWithTax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            CRateWithTax.Visible = True
            CRateWithTax.ReadOnly = True
            DGVItem.Columns.Add(CRateWithTax)

            ' Each of the five price lists gets a percent column and a rate column. Pricelist(n,
            ' 0) supplies the caption, and Pricelist(n, 2) decides visibility through Val, which
            ' reads non-numeric text as 0. If Pricelist(1, 2) is "0", both the second percent
            ' column and SRate2 are hidden.
            Dim Srate1Per As New DataGridViewTextBoxColumn
            Srate1Per.HeaderText = "% " & DCSApp.Pricelist(0, 0).ToString
            Srate1Per.DataPropertyName = "SRate1Per"
            ' The second HeaderText assignment replaces the first. The first four percent columns
            ' therefore show an empty header, while the fifth shows the price list name without
            ' the "% " prefix.
            Srate1Per.HeaderText = ""
            Srate1Per.Name = "SRate1Per"
            Srate1Per.SortMode = DataGridViewColumnSortMode.NotSortable
            Srate1Per.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Srate1Per.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Srate1Per.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            Srate1Per.ValueType = GetType(Double)
            Srate1Per.Visible = Not Val(DCSApp.Pricelist(0, 2)) = 0
            DGVItem.Columns.Add(Srate1Per)

            Dim SRATE1 As New DataGridViewTextBoxColumn
            SRATE1.HeaderText = "" & DCSApp.Pricelist(0, 0).ToString
            SRATE1.DataPropertyName = "SRate1"
            SRATE1.HeaderText = "" & DCSApp.Pricelist(0, 0).ToString
            SRATE1.Name = "SRate1"
            SRATE1.SortMode = DataGridViewColumnSortMode.NotSortable
            SRATE1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRATE1.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRATE1.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRATE1.ValueType = GetType(Double)
            SRATE1.Visible = Not Val(DCSApp.Pricelist(0, 2)) = 0
            DGVItem.Columns.Add(SRATE1)

            Dim srate2Per As New DataGridViewTextBoxColumn
            srate2Per.HeaderText = "% " & DCSApp.Pricelist(1, 0).ToString
            ' All five percent columns are given the Name and DataPropertyName "SRate1Per", so a
            ' lookup by that name returns one column and cannot tell the five apart.
            srate2Per.DataPropertyName = "SRate1Per"
            srate2Per.HeaderText = ""
            srate2Per.Name = "SRate1Per"
            srate2Per.SortMode = DataGridViewColumnSortMode.NotSortable
            srate2Per.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate2Per.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate2Per.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate2Per.ValueType = GetType(Double)
            srate2Per.Visible = Not Val(DCSApp.Pricelist(1, 2)) = 0

            DGVItem.Columns.Add(srate2Per)

            Dim srate2 As New DataGridViewTextBoxColumn
            srate2.HeaderText = "" & DCSApp.Pricelist(1, 0).ToString
            srate2.DataPropertyName = "SRate2"
            srate2.HeaderText = "" & DCSApp.Pricelist(1, 0).ToString
            srate2.Name = "SRate2"
            srate2.SortMode = DataGridViewColumnSortMode.NotSortable
            srate2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate2.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate2.ValueType = GetType(Double)
            DGVItem.Columns.Add(srate2)
            srate2.Visible = Not Val(DCSApp.Pricelist(1, 2)) = 0

            Dim srate3Per As New DataGridViewTextBoxColumn
            srate3Per.HeaderText = "% " & DCSApp.Pricelist(2, 0).ToString
            srate3Per.DataPropertyName = "SRate1Per"
            srate3Per.HeaderText = ""
            srate3Per.Name = "SRate1Per"
            srate3Per.SortMode = DataGridViewColumnSortMode.NotSortable
            srate3Per.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate3Per.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate3Per.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate3Per.ValueType = GetType(Double)
            srate3Per.Visible = Not Val(DCSApp.Pricelist(2, 2)) = 0
            DGVItem.Columns.Add(srate3Per)

            Dim srate3 As New DataGridViewTextBoxColumn
            srate3.HeaderText = "" & DCSApp.Pricelist(2, 0).ToString
            srate3.DataPropertyName = "SRate3"
            srate3.HeaderText = "" & DCSApp.Pricelist(2, 0).ToString
            srate3.Name = "SRate3"
            srate3.SortMode = DataGridViewColumnSortMode.NotSortable
            srate3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate3.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate3.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate3.ValueType = GetType(Double)
            DGVItem.Columns.Add(srate3)
            srate3.Visible = Not Val(DCSApp.Pricelist(2, 2)) = 0

            Dim srate4Per As New DataGridViewTextBoxColumn
            srate4Per.HeaderText = "% " & DCSApp.Pricelist(3, 0).ToString
            srate4Per.DataPropertyName = "SRate1Per"
            srate4Per.HeaderText = ""
            srate4Per.Name = "SRate1Per"
            srate4Per.SortMode = DataGridViewColumnSortMode.NotSortable
            srate4Per.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate4Per.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate4Per.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate4Per.ValueType = GetType(Double)
            srate4Per.Visible = Not Val(DCSApp.Pricelist(3, 2)) = 0
            DGVItem.Columns.Add(srate4Per)

            Dim srate4 As New DataGridViewTextBoxColumn
            srate4.HeaderText = "" & DCSApp.Pricelist(3, 0).ToString
            srate4.DataPropertyName = "SRate4"
            srate4.HeaderText = "" & DCSApp.Pricelist(3, 0).ToString
            srate4.Name = "SRate4"
            srate4.SortMode = DataGridViewColumnSortMode.NotSortable
            srate4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate4.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate4.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate4.ValueType = GetType(Double)
            DGVItem.Columns.Add(srate4)
            srate4.Visible = Not Val(DCSApp.Pricelist(3, 2)) = 0

            Dim srate5Per As New DataGridViewTextBoxColumn
            srate5Per.HeaderText = "% " & DCSApp.Pricelist(4, 0).ToString
            srate5Per.DataPropertyName = "SRate1Per"
            srate5Per.HeaderText = "" & DCSApp.Pricelist(4, 0).ToString
            srate5Per.Name = "SRate1Per"
            srate5Per.SortMode = DataGridViewColumnSortMode.NotSortable
            srate5Per.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate5Per.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate5Per.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate5Per.ValueType = GetType(Double)
            srate5Per.Visible = Not Val(DCSApp.Pricelist(4, 2)) = 0
            DGVItem.Columns.Add(srate5Per)

            Dim srate5 As New DataGridViewTextBoxColumn
            srate5.HeaderText = "" & DCSApp.Pricelist(4, 0).ToString
            srate5.DataPropertyName = "SRate5"
            srate5.HeaderText = "" & DCSApp.Pricelist(4, 0).ToString
            srate5.Name = "SRate5"
            srate5.SortMode = DataGridViewColumnSortMode.NotSortable
            srate5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            srate5.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            srate5.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            srate5.ValueType = GetType(Double)
            DGVItem.Columns.Add(srate5)
            srate5.Visible = Not Val(DCSApp.Pricelist(4, 2)) = 0

            Dim mrp As New DataGridViewTextBoxColumn
            mrp.HeaderText = "MRP"
            mrp.DataPropertyName = "MRP"
            mrp.HeaderText = "MRP"
            mrp.Name = "MRP"
            mrp.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            mrp.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            mrp.Visible = True
            mrp.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(mrp)

            ' The CST variable holds the Taxable column. It starts hidden, as do the IGST, SGST
            ' and CGST split columns below.
            Dim CST As New DataGridViewTextBoxColumn
            CST.HeaderText = "Taxable"
            CST.DataPropertyName = "Taxable"
            CST.HeaderText = "Taxable"
            CST.Name = "Taxable"
            CST.Visible = False
            CST.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(CST)

            Dim TaxPer As New DataGridViewTextBoxColumn
            TaxPer.HeaderText = "TaxPer"
            TaxPer.DataPropertyName = "TaxPer"
            TaxPer.HeaderText = "TaxPer"
            TaxPer.Name = "TaxPer"
            TaxPer.Visible = True
            TaxPer.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(TaxPer)

            Dim taxtotal As New DataGridViewTextBoxColumn
            taxtotal.HeaderText = "Tax"
            taxtotal.DataPropertyName = "Tax"
            taxtotal.HeaderText = "Tax"
            taxtotal.Name = "Tax"
            taxtotal.Visible = True
            taxtotal.SortMode = DataGridViewColumnSortMode.NotSortable
            taxtotal.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            taxtotal.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(taxtotal)


            Dim IGST As New DataGridViewTextBoxColumn
            IGST.HeaderText = "IGST"
            IGST.DataPropertyName = "IGST"
            IGST.HeaderText = "IGST"
            IGST.Name = "IGST"
            IGST.Visible = False
            IGST.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(IGST)

            Dim SGST As New DataGridViewTextBoxColumn
            SGST.HeaderText = "SGST"
            SGST.DataPropertyName = "SGST"
            SGST.HeaderText = "SGST"
            SGST.Name = "SGST"
            SGST.Visible = False
            SGST.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(SGST)

            Dim CGST As New DataGridViewTextBoxColumn
            CGST.HeaderText = "CGST"
            CGST.DataPropertyName = "CGST"
            CGST.HeaderText = "CGST"
            CGST.Name = "CGST"
            CGST.Visible = False
            CGST.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(CGST)

            Dim NetAmount As New DataGridViewTextBoxColumn
            NetAmount.HeaderText = "NetAmount"
            NetAmount.DataPropertyName = "NetAmount"
            NetAmount.HeaderText = "NetAmount"
            NetAmount.Name = "NetAmount"
            NetAmount.ReadOnly = True
            NetAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            NetAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            NetAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(NetAmount)

            Dim CCessPer As New DataGridViewTextBoxColumn
            CCessPer.HeaderText = "CCessPer"
            CCessPer.DataPropertyName = "CCessPer"
            CCessPer.HeaderText = "CCessPer"
            CCessPer.Name = "CCessPer"
            CCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            CCessPer.Visible = False
            DGVItem.Columns.Add(CCessPer)

            Dim cessAmt As New DataGridViewTextBoxColumn
            cessAmt.HeaderText = "cessAmt"
            cessAmt.DataPropertyName = "cessAmt"
            cessAmt.HeaderText = "cessAmt"
            cessAmt.Name = "cessAmt"
            cessAmt.Visible = False
            cessAmt.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(cessAmt)

            ' ItemID and RateInclusive are created with the default visibility. They are hidden
            ' only by the second pass and by the constant-indexed lines after this block.
            Dim ItemID As New DataGridViewTextBoxColumn
            ItemID.HeaderText = "ItemID"
            ItemID.DataPropertyName = "ItemID"
            ItemID.HeaderText = "ItemID"
            ItemID.Name = "ItemID"
            DGVItem.Columns.Add(ItemID)

            Dim RateInclusive As New DataGridViewTextBoxColumn
            RateInclusive.HeaderText = "RateInclusive"
            RateInclusive.DataPropertyName = "RateInclusive"
            RateInclusive.HeaderText = "RateInclusive"
            RateInclusive.Name = "RateInclusive"
            RateInclusive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            RateInclusive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(RateInclusive)

            Dim PRate As New DataGridViewTextBoxColumn
            PRate.HeaderText = "PRate"
            PRate.DataPropertyName = "PRate"
            PRate.HeaderText = "PRate"
            PRate.Name = "PRate"
            PRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            PRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            PRate.Visible = False
            DGVItem.Columns.Add(PRate)

            Dim Grs6aftrrdiscnt As New DataGridViewTextBoxColumn
            Grs6aftrrdiscnt.HeaderText = "GrossValueAfterRateDiscount"
            Grs6aftrrdiscnt.DataPropertyName = "GrossValueAfterRateDiscount"
            Grs6aftrrdiscnt.HeaderText = "GrossValueAfterRateDiscount"
            Grs6aftrrdiscnt.Name = "GrossValueAfterRateDiscount"
            Grs6aftrrdiscnt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Grs6aftrrdiscnt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Grs6aftrrdiscnt.Visible = False
            DGVItem.Columns.Add(Grs6aftrrdiscnt)

            Dim NontaxableAmount As New DataGridViewTextBoxColumn
            NontaxableAmount.HeaderText = "NontaxableAmount"
            NontaxableAmount.DataPropertyName = "NontaxableAmount"
            NontaxableAmount.HeaderText = "NontaxableAmount"
            NontaxableAmount.Name = "NontaxableAmount"
            NontaxableAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            NontaxableAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            NontaxableAmount.Visible = False
            DGVItem.Columns.Add(NontaxableAmount)

            Dim intCompCessQty As New DataGridViewTextBoxColumn
            intCompCessQty.HeaderText = "CompCessQty"
            intCompCessQty.DataPropertyName = "CompCessQty"
            intCompCessQty.HeaderText = "CompCessQty"
            intCompCessQty.Name = "CompCessQty"
            intCompCessQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            intCompCessQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            intCompCessQty.Visible = False
            DGVItem.Columns.Add(intCompCessQty)

            Dim floodCessPer As New DataGridViewTextBoxColumn
            floodCessPer.HeaderText = "floodCessPer"
            floodCessPer.DataPropertyName = "floodCessPer"
            floodCessPer.HeaderText = "floodCessPer"
            floodCessPer.Name = "floodCessPer"
            floodCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            floodCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            floodCessPer.Visible = False
            DGVItem.Columns.Add(floodCessPer)

            Dim txtFloodCessAmt As New DataGridViewTextBoxColumn
            txtFloodCessAmt.HeaderText = "FloodCessAmt"
            txtFloodCessAmt.DataPropertyName = "FloodCessAmt"
            txtFloodCessAmt.HeaderText = "FloodCessAmt"
            txtFloodCessAmt.Name = "FloodCessAmt"
            txtFloodCessAmt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            txtFloodCessAmt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            txtFloodCessAmt.Visible = False
            DGVItem.Columns.Add(txtFloodCessAmt)

            Dim intStockMRP As New DataGridViewTextBoxColumn
            intStockMRP.HeaderText = "StockMRP"
            intStockMRP.DataPropertyName = "StockMRP"
            intStockMRP.HeaderText = "StockMRP"
            intStockMRP.Name = "StockMRP"
            intStockMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            intStockMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            intStockMRP.Visible = False
            DGVItem.Columns.Add(intStockMRP)

            Dim IagentComm As New DataGridViewTextBoxColumn
            IagentComm.HeaderText = "IagentCommPer"
            IagentComm.DataPropertyName = "IagentCommPer"
            IagentComm.HeaderText = "IagentCommPer"
            IagentComm.Name = "IagentCommPer"
            IagentComm.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            IagentComm.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            IagentComm.Visible = False
            DGVItem.Columns.Add(IagentComm)

            Dim IColieAmount As New DataGridViewTextBoxColumn
            IColieAmount.HeaderText = "IColieAmount"
            IColieAmount.DataPropertyName = "IColieAmount"
            IColieAmount.HeaderText = "IColieAmount"
            IColieAmount.Name = "IColieAmount"
            IColieAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            IColieAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            IColieAmount.Visible = False
            DGVItem.Columns.Add(IColieAmount)

            Dim Boffer As New DataGridViewTextBoxColumn
            Boffer.HeaderText = "BlnOfferItem"
            Boffer.DataPropertyName = "BlnOfferItem"
            Boffer.HeaderText = "BlnOfferItem"
            Boffer.Name = "BlnOfferItem"
            Boffer.Visible = False
            DGVItem.Columns.Add(Boffer)


            ' The Offer button column is shown only when the voucher type applies offers, and it
            ' binds to an "Offer" data property.
            Dim Col6 As New System.Windows.Forms.DataGridViewButtonColumn()
            Col6.HeaderText = "Offer"
            Col6.DataPropertyName = "Offer"
            Col6.HeaderText = "Offer"
            Col6.Name = "Offer"

            Col6.Visible = mytrans.BLNAPPLYOFFER
            DGVItem.Columns.Add(Col6)

            Dim RateDummy As New DataGridViewTextBoxColumn
            RateDummy.HeaderText = "RateDummy"
            RateDummy.DataPropertyName = "RateDummy"
            RateDummy.HeaderText = "RateDummy"
            RateDummy.Name = "RateDummy"
            RateDummy.Visible = False
            DGVItem.Columns.Add(RateDummy)

            Dim MyBatchMode As New DataGridViewTextBoxColumn
            MyBatchMode.HeaderText = "MyBatchMode"
            MyBatchMode.DataPropertyName = "MyBatchMode"
            MyBatchMode.HeaderText = "MyBatchMode"
            MyBatchMode.Name = "MyBatchMode"
            MyBatchMode.Visible = False
            DGVItem.Columns.Add(MyBatchMode)

            ' The refresh and the godown combo fill run once all data columns exist but before the
            ' edit and delete buttons are appended. GodownCol.Index is therefore read while those
            ' two buttons are not yet in the grid.
            DGVItem.Refresh()
            FillCombo(cmbGodown, 1, Me.DGVItem, GodownCol.Index)

            ' The Edit button column is appended and then hidden. The Delete button follows it as
            ' the last column and gets the name "ButtonDeleteColumn", so it can be found by name
            ' rather than by position.
            Dim EditCol As New System.Windows.Forms.DataGridViewButtonColumn()
            EditCol.Width = 10
            EditCol.UseColumnTextForButtonValue = True
            EditCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            EditCol.FlatStyle = FlatStyle.Standard
            EditCol.CellTemplate.Style.BackColor = Color.Red
            EditCol.Text = "Edit"
            DGVItem.Columns.Insert(DGVItem.ColumnCount, EditCol)
            EditCol.Visible = False

            Dim DeleteCol As New System.Windows.Forms.DataGridViewButtonColumn()
            DeleteCol.Width = 10
            DeleteCol.UseColumnTextForButtonValue = True
            DeleteCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            DeleteCol.FlatStyle = FlatStyle.Standard
            DeleteCol.CellTemplate.Style.BackColor = Color.Red
            DeleteCol.Text = "Delete"
            DeleteCol.Name = "ButtonDeleteColumn"
            DeleteCol.HeaderText = "Delete"
            DGVItem.Columns.Insert(DGVItem.ColumnCount, DeleteCol)


            Qty.DataPropertyName = "Qty"
            Free.HeaderText = "Free"
            Rate.DataPropertyName = "Rate"
            mrp.DataPropertyName = "MRP"
            RateDiscount.HeaderText = "RateDiscount"
            GrossAmt.HeaderText = "GrossAmount"
            ' This pass runs once every column is in the grid, and it overrides several visibility
            ' values set during construction. cRate, CRateWithTax, TaxPer, Tax, NetAmount, ItemID
            ' and RateInclusive were created visible and end up hidden here. HSNCODE is hidden
            ' here, but Columns(4) turns it back on after the block.
            Grs6aftrrdiscnt.Visible = False
            cRate.Visible = False
            DiscPer.Visible = False
            DiscAmount.Visible = False
            BillDisc.Visible = False
            CST.Visible = False
            TaxPer.Visible = False
            taxtotal.Visible = False
            IGST.Visible = False
            SGST.Visible = False
            CGST.Visible = False
            NetAmount.Visible = False
            CCessPer.Visible = False
            cessAmt.Visible = False
            ItemID.Visible = False
            RateInclusive.Visible = False
            PRate.Visible = False
            NontaxableAmount.Visible = False
            intCompCessQty.Visible = False
            floodCessPer.Visible = False
            txtFloodCessAmt.Visible = False
            intStockMRP.Visible = False
            IagentComm.Visible = False
            IColieAmount.Visible = False
            Boffer.Visible = False
            CRateWithTax.Visible = False
            RateDummy.Visible = False
            MyBatchMode.Visible = False
            txtBarcode.Visible = DCSApp.blnBatchCode
            txthsncode.Visible = False
            txtexpiry.Visible = DCSApp.BlnExpiry

        End If
        CALCTOTAL()
        ' dgvItemMaster rows are addressed by fixed index: row 2 follows batch codes, 3 expiry, 10
        ' units, and 11 and 12 the tax mode. These rows must already exist. An index past the last
        ' row raises an error, which the handler at HELL skips, and the remaining statements still
        ' run.
        dgvItemMaster.Rows(2).Visible = DCSApp.blnBatchCode
        dgvItemMaster.Rows(10).Visible = DCSApp.blnunit
        dgvItemMaster.Rows(11).Visible = DCSApp.IntTaxmodeNONEVATGST <> 0
        dgvItemMaster.Rows(12).Visible = DCSApp.IntTaxmodeNONEVATGST <> 0
        dgvItemMaster.Rows(3).Visible = DCSApp.BlnExpiry
        ' This assignment replaces the item-wise amount-discount flag set earlier for this label,
        ' so the label now follows DCSApp.BlnSerialNo.
        lblItemDiscAmount.Visible = DCSApp.BlnSerialNo
        ' These indices rely on the column order built above. Barcode follows batch codes, Unit
        ' follows blnunit, SerialNo follows BlnSerialNo and Expiry follows BlnExpiry. HSNCODE at
        ' index 4 is always shown, even though the second pass hid it.
        DGVItem.Columns(3).Visible = DCSApp.blnBatchCode
        DGVItem.Columns(6).Visible = DCSApp.blnunit
        DGVItem.Columns(7).Visible = DCSApp.BlnSerialNo
        DGVItem.Columns(4).Visible = True
        DGVItem.Columns(5).Visible = DCSApp.BlnExpiry

        ' Auto-sizing is switched off so that the fixed widths below stay in place: 50 pixels for
        ' SLNo, 90 for ItemCode and 180 for ItemName. The constant-indexed columns hidden
        ' afterwards stay hidden even when the grid block was skipped on a repeat call.
        DGVItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        DGVItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.None)
        DGVItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        DGVItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.None)
        DGVItem.Columns(cSlNo).Width = 50
        DGVItem.Columns(cItemcode).Width = 90
        DGVItem.Columns(cItemname).Width = 180
        DGVItem.Columns(cItemID).Visible = False
        DGVItem.Columns(cRateinclusive).Visible = False
        DGVItem.Columns(cGrossAmount).Visible = False
        DGVItem.Columns(cPrate).Visible = False
        ' The item calculation grid, the sub-menu and the bill search grid stretch their columns
        ' to fill their width.
        dgvItemMaster.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DGVBillSearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Edit mode is cleared so that the form starts as a new entry. The form is shown before
        ' BindSubwindow runs, which is the first call made while it is visible.
        mytrans.BlnEditMode = False
        Me.Visible = True
        BindSubwindow()


        'FOR ACCOUNT NAME

        Dim Isedit As Boolean = True

        Dim dtbl As DataTable
        dtbl = rs.readbind("sp_readledger")
        ' Each row's LaliasName becomes one suggestion for the party search box, in row order and
        ' with duplicates kept. If no rows come back, the box has no suggestions.
        Dim mstrFindCityName As New AutoCompleteStringCollection()
        For i As Integer = 0 To dtbl.Rows.Count - 1
            mstrFindCityName.Add(dtbl.Rows(i)("LaliasName").ToString)
        Next
        Me.txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.txtpartySearch.AutoCompleteCustomSource = mstrFindCityName
        ' Suggest mode lists matching names in a drop-down without filling the rest of the text
        ' into the box.
        Me.txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest

        ' x holds an extra filter for the print-layout queries. It is set only for sales-type
        ' vouchers and for stock-journal types other than opening stock, and otherwise stays
        ' Nothing, which concatenates as no text.
        Dim x As String
        Select Case mytrans.MParentVchTypeID
            Case PVType.Sales, PVType.DeliveryNotes, PVType.SalesReturn
                StrMastertableName = "tblSales"
                StrDetailTableName = "tblSalesItem"
                x = " And isBarcode<>1"
            Case PVType.Purchase, PVType.PurchaseReturn
                StrMastertableName = "tblPurchase"
                StrDetailTableName = "tblPurchaseItem"
            ' Every stock-journal type except opening stock excludes barcode layouts; opening
            ' stock lists all layouts for the voucher type.
            Case PVType.PhysicalStock, PVType.ManufacturingRaw, PVType.ManufacturingProcess, PVType.InternalDebit, PVType.InternalCredit, PVType.Processing, PVType.ProductionProcess, PVType.OpeningStock
                StrMastertableName = "tblStockJournal"
                StrDetailTableName = "tblStockJournalItem"
                If mytrans.MParentVchTypeID = PVType.OpeningStock Then
                Else
                    x = " And isBarcode<>1"
                End If
            Case PVType.Quotation, PVType.SalesOrder, PVType.PurchaseOrder
                StrMastertableName = "tblOrder"
                StrDetailTableName = "tblOrderItem"
            ' These parent types match but set nothing, so the table names keep whatever values
            ' they held before this call and x stays unset.
            Case PVType.Jobbing_IN
            Case PVType.Jobbing_Out
            Case PVType.Sales_POS
            Case PVType.DamageStock
            Case PVType.RejectionOUT
            Case PVType.DeliveryChallan
            Case PVType.ReceiptChallan
        End Select

        ' For a purchase voucher type with ID 7, the query ends "where vchtypeID=7 order by
        ' ReportName". For a sales type with the same ID, it reads "where vchtypeID=7 And
        ' isBarcode<>1 order by ReportName", so barcode layouts are left out.
        loadcontrol(cmbPrintScheme1, "Select  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & x & " order by ReportName", False, False, False, False)
        ' "<NONE>" is added to the second scheme combo before its load. That load passes True in
        ' the second flag, where the first scheme's load passes False.
        cmbPrintScheme2.AddItem("<NONE>", 0, 0, -1)


        loadcontrol(cmbPrintScheme2, "Select  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & x & " order by ReportName", False, True, False, False)
        ' When the first scheme combo holds fewer than three entries, default layouts are created
        ' for this voucher type and only that combo is reloaded. The second combo keeps what it
        ' loaded before the defaults existed.
        If cmbPrintScheme1.Items.Count < 3 Then

            createDeaultPrint(mytrans.MVchTypeID)
            loadcontrol(cmbPrintScheme1, "Select  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & x & " order by ReportName", False, False, False, False)
        End If

        txtpartySearch.BackColor = Color.White
        txtSearch.BackColor = Color.White
        txtMobileNo.BackColor = Color.White
        ' The application's default state is selected once the state list, or its "<NOSTATE>"
        ' entry, is in place.
        cmbStateCode.SelectItem(DCSApp.stateID)
        ' The balance and net amount use the font name from My.Settings at 18 and 12 points bold.
        ' The net amount is shown in turquoise on black.
        lblBalance.Font = New System.Drawing.Font(My.Settings.FontName, 18, FontStyle.Bold)
        lblBalance.TextAlign = ContentAlignment.MiddleCenter
        txtNetAmount.Font = New System.Drawing.Font(My.Settings.FontName, 12, FontStyle.Bold)
        txtNetAmount.TextAlign = ContentAlignment.MiddleCenter
        txtNetAmount.BackColor = Color.Black
        txtNetAmount.ForeColor = Color.Turquoise


        ' Parent voucher type 1005 hides every party, tax-mode, effective-date, discount,
        ' round-off, other-expense and cash-discount control. This overrides the flag-based
        ' visibility set above, whatever those flags hold.
        If mytrans.MParentVchTypeID = 1005 Then
            Label1.Visible = False
            txtpartySearch.Visible = False
            btnPartyNew.Visible = False
            tlpParty.Visible = False
            LBLsTATE.Visible = False
            cmbStateCode.Visible = False
            tlpStateCode.Visible = False
            btnPartyEdit.Visible = False
            txtGSTNo.Visible = False
            tlpTaxRegnNo.Visible = False
            txtMobileNo.Visible = False
            tlpMobileNo.Visible = False
            lblBillType.Visible = False
            cmbBillType.Visible = False
            tlpBillType.Visible = False
            lblEffectivedate.Visible = False
            DtpAccountsEffectiveDate.Visible = False
            chkInTransit.Visible = False
            lblTaxmode.Visible = False
            cmbTaxMode.Visible = False
            tlpTaxMode.Visible = False
            txtItemDiscPer.Visible = False
            lblItemDiscPer.Visible = False
            txtRateDiscPer.Visible = False
            lblItemDiscAmount.Visible = False
            txtItemDiscAmount.Visible = False
            lblDiscountPer.Visible = False
            txtDiscper.Visible = False
            lblDiscountAmount.Visible = False
            txtDiscAmount.Visible = False
            lblRoundOff.Visible = False
            txtRoundOff.Visible = False
            lblOtherexpense.Visible = False
            txtOtherExpense.Visible = False
            lblcashDiscount.Visible = False
            txtCashDiscount.Visible = False
            chkApplyFloodCess.Visible = False

        End If
        ' Tooltips are drawn as animated, fading balloons.
        ToolTip1.IsBalloon = True
        ToolTip1.UseAnimation = True
        ToolTip1.UseFading = True

        ' "dd/MMM/yyyy" shows a two-digit day, the abbreviated month name and a four-digit year.
        ' The month name follows the current culture.
        DtpAccountsEffectiveDate.CustomFormat = "dd/MMM/yyyy"
        dtpStockEffectiveDate.CustomFormat = "dd/MMM/yyyy"
        dtpVchDate.CustomFormat = "dd/MMM/yyyy"
        ' The in-transit box is cleared again after all the visibility changes, so the form always
        ' opens with it unchecked.
        chkInTransit.CheckState = CheckState.Unchecked
        FILLGRIDSIZE()

        ' Sales shows the notes, quotation and order buttons. Purchase shows notes and order.
        ' Delivery notes and receipt challans show quotation and order. The transform button is
        ' hidden for every parent type.
        Select Case mytrans.MParentVchTypeID
            Case PVType.Sales
                btnNotesProcessing.Visible = True
                btnQuotation.Visible = True
                btnOrder.Visible = True
                btntransform.Visible = False

            Case PVType.Purchase
                btnNotesProcessing.Visible = True
                btnQuotation.Visible = False
                btnOrder.Visible = True
                btntransform.Visible = False

            Case PVType.DeliveryNotes, PVType.ReceiptChallan
                btnNotesProcessing.Visible = False
                btnQuotation.Visible = True
                btnOrder.Visible = True
                btntransform.Visible = False

            ' The quotation button is captioned "Quotation" only for the quotation type. Sales
            ' orders and purchase orders show "Purchase Request" on the same button.
            Case PVType.Quotation, PVType.SalesOrder, PVType.PurchaseOrder

                btnNotesProcessing.Visible = False
                btnQuotation.Visible = True
                If mytrans.MParentVchTypeID = PVType.Quotation Then
                    btnQuotation.Text = "Quotation"

                Else
                    btnQuotation.Text = "Purchase Request"
                End If

                btnOrder.Visible = False
                btntransform.Visible = False
            ' Parent type 1005 also hides all four buttons and the MOP and tax-mode panels. This
            ' is checked as a literal number among the PVType cases.
            Case 1005

                btnNotesProcessing.Visible = False
                btnQuotation.Visible = False
                btnOrder.Visible = False
                btntransform.Visible = False
                tlpMOP.Visible = False
                tlpTaxMode.Visible = False
            Case Else
                btnNotesProcessing.Visible = False
                btnQuotation.Visible = False
                btnOrder.Visible = False
                btntransform.Visible = False
        End Select


        dgvItemMaster.ColumnHeadersVisible = False
        ' The item calculation grid takes a 150-pixel column when enabled. Otherwise its column
        ' shrinks to zero width and the grid is hidden, so it takes no space.
        If mytrans.blnShowItemCalcGrid = True Then
            tlpItemGRid.ColumnStyles(1).Width = 150

            dgvItemMaster.Visible = True
        Else
            tlpItemGRid.ColumnStyles(1).Width = 0
            dgvItemMaster.Visible = False
        End If

        pricelistcaption()
        headingPanel.Refresh()

        ' The title bar, window frame and panel frame share the title-bar colour from My.Settings,
        ' and the main table takes the background colour.
        headingPanel.BackColor = My.Settings.MyTitlebarColor
        windowFrame.BackColor = My.Settings.MyTitlebarColor
        panelFrame.BackColor = My.Settings.MyTitlebarColor

        tlpmaintable.BackColor = My.Settings.MyBGColor


        ' Sub-menu columns are sized by header text, compared in upper case, so "ItemCode" and
        ' "ITEMCODE" match alike. With a grid 1000 pixels wide, code columns get 180, name columns
        ' 220 and batch columns 150. Expiry columns get a fixed 100 and all others 70. The product
        ' is a Double and is converted to the integer Width.
        dgvSubMenu.Columns(0).Width = 0
        For i As Integer = 1 To dgvSubMenu.Columns.Count - 1
            Select Case dgvSubMenu.Columns(i).HeaderText.ToUpper
                Case "ITEMCODE", "ITEMCODEUNIQUE"

                    dgvSubMenu.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(i).Width = dgvSubMenu.Width * 0.18
                Case "ITEMNAME", "ITEMNAMEUNIQUE"
                    dgvSubMenu.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(i).Width = dgvSubMenu.Width * 0.22
                Case "BATCH", "BATCHUNIQUE"
                    dgvSubMenu.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(i).Width = dgvSubMenu.Width * 0.15
                Case "EXPIRY", "EXPIRYDATE"
                    dgvSubMenu.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    dgvSubMenu.Columns(i).Width = 100
                Case Else
                    dgvSubMenu.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    dgvSubMenu.Columns(i).Width = 70
            End Select

        Next
        ' The top and item panels are resized after every visibility and width change above.
        ResizeTopPanel()
        ResizeItemPanel()
        ' Exit Sub keeps normal completion from falling into the error handler.
        Exit Sub

' Resume Next returns to the statement after the one that raised the error, so layout continues.
' The state left by the failed step is whatever it was before that statement.
HELL:
        Resume Next
    End Sub
#End Region
End Class
