' Sets up the transaction entry form for one voucher type in a single pass. It stores the type ID
' in mytrans and lets FillVchTypeClass load that type's settings, then shows, hides, enables and
' formats controls from those flags and from the application-wide DCSApp settings. It registers
' the running totals through dgv against dgvCalculation, builds the extra-charges grid and, on
' first use only, the item grid's columns, then fills combo boxes from database queries. The
' parent voucher type picks the master and detail table names and the print-scheme filter, and
' switches whole groups of rows and buttons. The form stays hidden while this runs, and the panel
' and resize routines run last so they see the final visibility.
Option Explicit On
Imports DCSCustomControls

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ' Sub for Final Setup and Loading Actions
    Public Sub SetWindow(ByVal MVchTypeID)
        ' x holds an extra SQL condition for the print-scheme queries near the end. Only some
        ' parent voucher types set it, and when it is never assigned nothing is appended to those
        ' queries, so every report for the voucher type is listed.
        Dim x As String
        ' From here on, any run-time error jumps to the PrevError label at the bottom instead of
        ' ending the method.
        On Error GoTo PrevError
        ' The form stays hidden through the many visibility, column and layout changes below. It
        ' is shown again only after the grids are built and BlnEditMode is cleared.
        Me.Visible = False
        ' The voucher type ID must be stored before FillVchTypeClass runs. Every flag read below,
        ' such as numbering mode, discounts, parent type and the totals switches, comes from the
        ' settings that call loads into mytrans.
        mytrans.MVchTypeID = MVchTypeID
        Call FillVchTypeClass(mytrans.MVchTypeID, mytrans)

        getBatchCodeFromWeighingMachine("TESTCODE", 0, 0, mytrans.StrBarCodeWeighingMachineValue, 1, 0)
        ' Only the setting value "AUTO" ticks the automatic e-invoice upload box; any other value
        ' clears it.
        If DCSApp.einvoiceuploadtype = "AUTO" Then
            ChkEnabledAutoUploadEinvoice.Checked = True
        Else
            ChkEnabledAutoUploadEinvoice.Checked = False
        End If

        ' The flag is set to True just before it is tested, so the second screen is opened on
        ' every call, whatever FillVchTypeClass loaded.
        mytrans.blnShowSecondScreen = True
        If mytrans.blnShowSecondScreen Then
            ShowSecondScreen("OPEN")
        End If

        ' The pole display is opened unconditionally, while the weighing machine is opened only
        ' when the voucher type enables it.
        OpenClosePOledisplay(True)
        If mytrans.WM_BlnWeighingMachineEnabled = True Then
            Call OpenCloseWeighingmachine(True)
        End If

        ' Tracking vouchers switch to shrink mode 2, apply it at once and show the reference
        ' number row. The shrink mode is replaced again further down by the value read from the
        ' per-type setting.
        If mytrans.BlnEnableTracking Then
            mintshrinkMode = 2
            btnShrink_Click(Nothing, Nothing)
            tlpRefNo.Visible = True
        End If
        ' These blocks only ever set rows to visible and never hide them. A row that starts hidden
        ' stays hidden unless one of the flags turns it on, or a parent-type block near the end
        ' changes it.
        If mytrans.BlnEnableEInvoice Then
            tlpEInvoiceIRN.Visible = True
        End If
        If mytrans.blnShowReferenceNo Then
            tlpRefNo.Visible = True
        End If
        InitSmallGrid()
        ' Round-off is editable only in mode 4. Further down, the round-off controls are hidden
        ' only for mode 0, so for example mode 2 shows the value but keeps it read-only.
        If mytrans.IntRoundOffMode = 4 Then
            txtRoundOff.Enabled = True
        Else
            txtRoundOff.Enabled = False
        End If
        ' The other-expense controls and the editable tax-percent controls each follow a single
        ' voucher-type flag as one group.
        lblOtherexpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        txtOtherExpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        tlpOtherExpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        txtTaxPer.Visible = mytrans.blnEditTaxPer
        tlpTaxPer.Visible = mytrans.blnEditTaxPer

        ' With numbering mode zero or below, both the number and the prefix are locked. Mode 1 or
        ' 2 opens the number for editing while the prefix stays locked. A higher mode, such as 3,
        ' matches neither branch and leaves both controls as they already were.
        If mytrans.Numberingmode <= 0 Then
            txtVchNo.Enabled = False
            txtvchnoPrefix.Enabled = False
        Else
            If mytrans.Numberingmode = 1 Then
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = False
            ElseIf mytrans.Numberingmode = 2 Then
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = False
            End If
        End If

        ' Agent controls follow the application-wide agent switch. The staff row is shown here for
        ' every type but is hidden again later for voucher types 2 and 4.
        cmbagent.Visible = DCSApp.blnAgent
        lblagent.Visible = DCSApp.blnAgent
        tlpAgent.Visible = DCSApp.blnAgent
        tlpStaff.Visible = True
        ' Parent type 1005 also loses its ledger balance label. Most of its party, pricing and
        ' discount controls are hidden in a separate block near the end.
        If mytrans.MParentVchTypeID = 1005 Then
            lblLedgerBalance.Visible = False
        End If

        ' Gift vouchers apply only under parent type 1. For every other parent, the flag in
        ' mytrans itself is cleared, so later code reading BLNAPPLYGIFTVOUCHER sees False as well,
        ' not just a hidden row.
        If mytrans.MParentVchTypeID = 1 Then
            tlpGiftVoucher.Visible = mytrans.BLNAPPLYGIFTVOUCHER
        Else
            mytrans.BLNAPPLYGIFTVOUCHER = False
            tlpGiftVoucher.Visible = False
        End If

        ' The cost-centre combo, its label and its row follow the application-wide cost-centre
        ' switch together. The same switch decides below which cost-centre and staff queries run.
        cmbCostCentre.Visible = DCSApp.BlnCostCentre
        lblCostcentre.Visible = DCSApp.BlnCostCentre
        tlpCostCentre.Visible = DCSApp.BlnCostCentre

        ' Tax mode controls appear unless the tax mode setting is 0. The same value decides below
        ' whether GST, VAT or no tax totals are registered.
        cmbTaxMode.Visible = Not (DCSApp.IntTaxmodeNONEVATGST = 0)
        lblTaxmode.Visible = Not (DCSApp.IntTaxmodeNONEVATGST = 0)
        tlpTaxMode.Visible = Not (DCSApp.IntTaxmodeNONEVATGST = 0)

        ' Bill narration shows as a group under its voucher-type flag.
        txtNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        lblNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        tlpNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        ' The price list needs both the voucher-type flag and the application switch. With
        ' BLNSHOWPRICELIST off it stays hidden, even if price lists are enabled for the
        ' application.
        If mytrans.BLNSHOWPRICELIST Then
            cmbPriceList.Visible = DCSApp.BlnPriceList
            lblPriceList.Visible = DCSApp.BlnPriceList
            tlpPricelist.Visible = DCSApp.BlnPriceList
        Else
            cmbPriceList.Visible = False
            lblPriceList.Visible = False
            tlpPricelist.Visible = False
        End If

        ' Bill type is shown only when the tax mode setting is 2, the same value that enables the
        ' GST totals below.
        If DCSApp.IntTaxmodeNONEVATGST = 2 Then
            cmbBillType.Visible = True
            lblBillType.Visible = True
            tlpBillTYpe.Visible = True
        Else
            cmbBillType.Visible = False
            lblBillType.Visible = False
            tlpBillTYpe.Visible = False
        End If

        ' The address box is shown for every type, and the separate party-name row is hidden here
        ' for every type. The state, tax number, email and mobile fields, labels and rows all
        ' follow BLNPARTYDETAILS together.
        txtpartyAddress.Visible = True ' use in all identified.
        cmbStateCode.Visible = mytrans.BLNPARTYDETAILS
        LBLsTATE.Visible = mytrans.BLNPARTYDETAILS
        tlptaxNo.Visible = mytrans.BLNPARTYDETAILS
        tlpEmail.Visible = mytrans.BLNPARTYDETAILS
        tlpMobileNo.Visible = mytrans.BLNPARTYDETAILS
        tlpPartyname.Visible = False ' use in non identified.
        lblGSTNo.Visible = mytrans.BLNPARTYDETAILS
        lblEmail.Visible = mytrans.BLNPARTYDETAILS
        lblMobile.Visible = mytrans.BLNPARTYDETAILS
        txtMobileNo.Visible = mytrans.BLNPARTYDETAILS
        txtGSTNo.Visible = mytrans.BLNPARTYDETAILS
        txtEmail.Visible = mytrans.BLNPARTYDETAILS

        ' Quantity entry uses the quantity decimal setting, while the money fields use the general
        ' decimal setting. For example, settings of 3 and 2 give entries like 1.250 and 10.50.
        txtQty.DecimalPlaces = DCSApp.GQtydecimal
        txtCashDiscount.DecimalPlaces = DCSApp.Gdecimal
        txtOtherExpense.DecimalPlaces = DCSApp.Gdecimal
        txtDiscAmount.DecimalPlaces = DCSApp.Gdecimal
        ' The free-quantity and rate-discount rows follow their voucher-type flags. The same flags
        ' later set the Free and RateDiscount columns of the item grid, so the entry boxes and the
        ' grid columns stay in step.
        txtFree.Visible = mytrans.BLNSHOWFREEQUANTITY
        tlpFRee.Visible = mytrans.BLNSHOWFREEQUANTITY '08 02 2024
        txtRateDiscPer.Visible = mytrans.BLNENABLERATEDISCOUNT
        tlprateDiscPer.Visible = mytrans.BLNENABLERATEDISCOUNT '15 07 2024
        ' Bill-wise discount percent and amount are shown or hidden as one group under
        ' BlnBillWiseDisc.
        txtDiscper.Visible = mytrans.BlnBillWiseDisc
        lblDiscountPer.Visible = mytrans.BlnBillWiseDisc
        tlpDiscountPer.Visible = mytrans.BlnBillWiseDisc
        txtDiscAmount.Visible = mytrans.BlnBillWiseDisc
        lblDiscountAmount.Visible = mytrans.BlnBillWiseDisc
        tlpDiscAmt.Visible = mytrans.BlnBillWiseDisc

        ' Item-wise percent and amount discounts are separate switches, so a voucher type can
        ' allow one without the other.
        tlpItemDiscPer.Visible = mytrans.BlnItemWisePerDisc
        tlpItemDiscAmt.Visible = mytrans.BlnItemWiseAmtDisc
        txtItemDiscPer.Visible = mytrans.BlnItemWisePerDisc
        lblItemDiscPer.Visible = mytrans.BlnItemWisePerDisc
        tlpItemDiscPer.Visible = mytrans.BlnItemWisePerDisc

        txtRateDiscPer.Visible = mytrans.BLNENABLERATEDISCOUNT '15 07 2024
        txtItemDiscAmount.Visible = mytrans.BlnItemWiseAmtDisc
        lblItemDiscAmount.Visible = mytrans.BlnItemWiseAmtDisc
        tlpItemDiscAmt.Visible = mytrans.BlnItemWiseAmtDisc
        tlpItemDiscAmt.Visible = mytrans.BlnItemWiseAmtDisc
        ' Round-off controls are hidden only for mode 0; every other mode shows them.
        txtRoundOff.Visible = Not (mytrans.IntRoundOffMode = 0)
        lblRoundOff.Visible = Not (mytrans.IntRoundOffMode = 0)
        tlpRoundOff.Visible = Not (mytrans.IntRoundOffMode = 0)
        lblcashDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT
        txtCashDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT
        tlpCashDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT

        ' The state code row is hidden first and shown only for tax mode 2. Parents 16 and 90 hide
        ' it again in their blocks below.
        tlpStateCode.Visible = False
        If DCSApp.IntTaxmodeNONEVATGST = 2 Then
            tlpStateCode.Visible = True ' set for both reading and set from tblparty
        End If
        ' The window caption is the voucher type name that FillVchTypeClass loaded into mytrans.
        Me.Text = mytrans.MVchType
        ' Date editing depends on the user's DateChange permission, checked under a key built from
        ' the voucher type ID; for example, ID 7 gives "7Key".
        dtpVchDate.Enabled = CheckUserPermission(UserActivity.DateChange, MVchTypeID & "Key", False, "")
        ' The totals helper dgv is pointed at dgvCalculation. The grid's columns are then rebuilt
        ' from btn1 to btn5, with btn3 to btn5 hidden before they are added.
        dgv.GridName = dgvCalculation
        btn3.Visible = False
        btn4.Visible = False
        btn5.Visible = False
        ' Clearing first stops repeated calls from stacking columns, and the order in which the
        ' columns are added fixes each column's index.
        dgvCalculation.Columns.Clear()
        dgvCalculation.Columns.Add(btn1)  'key column
        btn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btn2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCalculation.Columns.Add(btn2) 'caption column
        'Value column
        dgvCalculation.Columns.Add(btn3)
        dgvCalculation.Columns.Add(btn4)
        dgvCalculation.Columns.Add(btn5)

        ' The first pass sizes the columns to the displayed cells. Auto-sizing is then switched
        ' off so later content does not resize them, and a final pass sizes them once to all
        ' cells.
        dgvCalculation.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        dgvCalculation.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgvCalculation.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

        ' Each AddField call registers one total under its LinkIDs name, with a number and two
        ' caption strings. The last argument carries the matching mytrans switch for that total.
        dgv.AddField(LinkIDs.QtyTotal.ToString, 1, "Sum(Qty)", "Sum(Qty)", mytrans.blnCalcQtyTotal)
        dgv.AddField(LinkIDs.GrossAmt.ToString, 4, "TaxableRate*Qty", "TaxableRate*Qty", mytrans.blnCalcGrossAmt)
        dgv.AddField(LinkIDs.GrossAfterRateDiscount.ToString, 5, "TaxableRateAfterRateDiscount*Qty", "TaxableRateAfterRateDiscount*Qty", mytrans.blnCalcGrossAfterRateDiscount) '15 07 2024
        dgv.AddField(LinkIDs.RateDiscountTotal.ToString, 6, "Sum(RateDiscountAmount)", "Sum(RateDiscountAmount", mytrans.blnCalcRateDiscountTotal) '15 07 2024
        dgv.AddField(LinkIDs.GrossAfterBillDiscount.ToString, 7, "taxable ValueAfter BillDisc", "taxable ValueAfter BillDisc", mytrans.blnCalcGrossAfterBillDiscount)
        dgv.AddField(LinkIDs.GrossAfterItemDiscount.ToString, 8, "GrossAfterItemDiscount", "GrossAfterItemDiscount", mytrans.blnCalcGrossAfterItemDiscount)
        dgv.AddField(LinkIDs.ItemDiscountTotal.ToString, 9, "Sum(ItemDiscount)", "Sum(ItemDiscount)", mytrans.blnCalcItemDiscountTotal)
        ' With tax mode 0, the taxable and non-taxable totals are switched off in mytrans before
        ' they are registered. Those fields are therefore added with a False flag, whatever
        ' FillVchTypeClass loaded.
        If DCSApp.IntTaxmodeNONEVATGST = 0 Then
            mytrans.blnCalcTaxableAmount = False
            mytrans.blnCalcNonTaxableAmount = False
            mytrans.blnCalcTaxableAmount = False
        End If
        dgv.AddField(LinkIDs.TaxableAmount.ToString, 10, "TaxableValue After All discounts", "TaxableValue After All discounts", mytrans.blnCalcTaxableAmount)
        dgv.AddField(LinkIDs.NonTaxableAmount.ToString, 11, "Non TaxableValue After All discounts", "Non TaxableValue After All discounts", mytrans.blnCalcNonTaxableAmount)
        dgv.AddField(LinkIDs.TaxAmount.ToString, 12, "Sum(TaxAmount)", "TaxTotal", mytrans.blnCalcTaxAmount)

        ' blnCalcGST is True only for tax mode 2; any other value, including 0 and 1, leaves it
        ' False.
        Dim blnCalcGST As Boolean = False
        If DCSApp.IntTaxmodeNONEVATGST = 1 Or DCSApp.IntTaxmodeNONEVATGST = 0 Then '' 1=NONGST 0=NONETAXBILL
            blnCalcGST = False
        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
            blnCalcGST = True
        End If
        ' IIf picks each flag. The VAT total keeps its mytrans switch only when GST is off, while
        ' the interstate, CGST, SGST and IGST parts and the cess totals keep theirs only when GST
        ' is on. GSTType is registered as active exactly when GST is on. For example, tax mode 1
        ' with blnCalcVatTotal True gives an active VAT total and inactive GST parts.
        dgv.AddField(LinkIDs.VatTotal.ToString, 16, "Sum(VAT Amount)", "VAT Amount", IIf(blnCalcGST, False, mytrans.blnCalcVatTotal))
        dgv.AddField(LinkIDs.INTERSTATE.ToString, 22, "INTERSTATE", "INTERSTATE", IIf(blnCalcGST, mytrans.blnCalcINTERSTATE, False))
        dgv.AddField(LinkIDs.GSTType.ToString, 21, "GSTType", "GSTType", IIf(blnCalcGST, True, False))
        dgv.AddField(LinkIDs.CGST.ToString, 13, "Sum(GST)", "CGST", IIf(blnCalcGST, mytrans.blnCalcCGST, False))
        dgv.AddField(LinkIDs.SGST.ToString, 14, "Sum(SGST)", "SGST", IIf(blnCalcGST, mytrans.blnCalcSGST, False))
        dgv.AddField(LinkIDs.IGST.ToString, 15, "Sum(IGST)", "IGST", IIf(blnCalcGST, mytrans.blnCalcIGST, False))
        dgv.AddField(LinkIDs.CessAmount.ToString, 17, "Sum(CessAmount)", "CessAmount", IIf(blnCalcGST, mytrans.blnCalcCessAmount, False))
        dgv.AddField(LinkIDs.FloodCessTotal.ToString, 19, "Sum(FloodCessAmount)", "FloodCessAmount", IIf(blnCalcGST, mytrans.blnfloodCessTot, False)) '04 03 2024
        dgv.AddField(LinkIDs.QtyCompCessAmount.ToString, 18, "Sum(QtyCompCessAmount)", "QtyCompCessAmount", IIf(blnCalcGST, mytrans.blnCalcQtyCompCessAmount, False))

        ' The net amount, agent commission, coolie, savings and MRP value totals are registered
        ' whatever the tax mode. The MRP value total is passed True, so it is always active.
        dgv.AddField(LinkIDs.NetAmount.ToString, 20, "Sum(NetAmount)", "netAmount", mytrans.blnCalcNetAmount)
        dgv.AddField(LinkIDs.AgentCommission.ToString, 2, "Sum(AgentCommission)", "AgentCommission", mytrans.blnCalcAgentCommission)
        ' The commission mode entry shares its switch with the commission total, so both are
        ' active or both are inactive.
        dgv.AddField(LinkIDs.AgentCommissionMode.ToString, cNetAmount, "None,BillWise,ItemWise", "AgentCommissionMode", mytrans.blnCalcAgentCommission)
        dgv.AddField(LinkIDs.Coolie.ToString, 3, "Sum(Coolie)", "Coolie", mytrans.blnCalcCoolie)
        dgv.AddField(LinkIDs.Savings.ToString, cCGST, "Sum(Savings)", "blnShowSavings", mytrans.BlnShowSavings)

        dgv.AddField(LinkIDs.MRPValue.ToString, cItemID, "Sum(MRP*QTY)", "MRPVALUE", True) '09 08 2024


        ' Editing of the sale rate box follows BLNEDITSALERATE, the same flag that later makes the
        ' item grid's Rate column read-only or editable.
        txtrate.Enabled = mytrans.BLNEDITSALERATE

        ' The effective-date controls first follow blnShowEfectiveDate. The blocks below then
        ' choose between the two date rows and may override this.
        DtpEffectiveDate.Visible = mytrans.blnShowEfectiveDate
        lblEffectivedate.Visible = mytrans.blnShowEfectiveDate
        tlpEffectiveDate.Visible = mytrans.blnShowEfectiveDate

        dtpVchDate.Enabled = mytrans.blnDateFormatter

        ' When blnVSDate is 1, the picker and label in the normal row are hidden and both rows
        ' follow the show flag. Otherwise, all four controls follow it. Either way, the show flag
        ' alone decides whether any date row is visible.
        If DCSApp.blnVSDate = 1 Then
            tlpEffectiveDateBS.Visible = mytrans.blnShowEfectiveDate
            tlpEffectiveDate.Visible = mytrans.blnShowEfectiveDate
            DtpEffectiveDate.Visible = False
            lblEffectivedate.Visible = False
        Else
            tlpEffectiveDate.Visible = mytrans.blnShowEfectiveDate
            tlpEffectiveDateBS.Visible = mytrans.blnShowEfectiveDate
            DtpEffectiveDate.Visible = mytrans.blnShowEfectiveDate
            lblEffectivedate.Visible = mytrans.blnShowEfectiveDate
        End If

        ' Parents 14 and 15 show the effective date whatever the show flag says. They use the BS
        ' row when blnVSDate is 1 and the normal row otherwise, and they switch to shrink mode 2
        ' at once.
        If mytrans.MParentVchTypeID = 14 Or mytrans.MParentVchTypeID = 15 Then
            DtpEffectiveDate.Visible = True
            lblEffectivedate.Visible = True
            tlpEffectiveDate.Visible = True
            If DCSApp.blnVSDate = 1 Then
                tlpEffectiveDateBS.Visible = True
                tlpEffectiveDate.Visible = False
            Else
                tlpEffectiveDate.Visible = True
                tlpEffectiveDateBS.Visible = False
            End If
            mintshrinkMode = 2
            btnShrink_Click(Nothing, Nothing)
        End If

        ' The setting key appends the voucher type ID, so type 7 reads SalesShrinkMode7. The
        ' current mode, possibly 2 from the blocks above, is passed as the last argument. Val
        ' turns the returned text into a number, which replaces mintshrinkMode before
        ' btnShrink_Click applies it again.
        mintshrinkMode = Val(AppSettingsManage("SalesShrinkMode" & mytrans.MVchTypeID, False, mintshrinkMode))
        btnShrink_Click(Nothing, Nothing)

        ' The first price list is always offered, with item data 1. Rows 1 to 5 of
        ' DCSApp.Pricelist are added only when their column 2 value is above zero, and their item
        ' data stays equal to the row number plus one. If row 1 has 0 and row 2 has 5, the list
        ' holds item data 1 and 3 with no gap filled. Index 0 is then selected.
        cmbPriceList.AddItem(DCSApp.Pricelist(0, 0), 1, "", -1)
        If Val(DCSApp.Pricelist(1, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(1, 0), 2, "", -1)
        End If
        If Val(DCSApp.Pricelist(2, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(2, 0), 3, "", -1)
        End If
        If Val(DCSApp.Pricelist(3, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(3, 0), 4, "", -1)
        End If
        If Val(DCSApp.Pricelist(4, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(4, 0), 5, "", -1)
        End If
        If Val(DCSApp.Pricelist(5, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(5, 0), 6, "", -1)
        End If
        cmbPriceList.SelectedIndex = 0
        ' States are loaded for the application's country only. An empty result gets a <NOSTATE>
        ' placeholder with data 0, so the combo always has an item. The application's own state is
        ' selected further down.
        loadcontrol(cmbStateCode, "select StateID,State from tblStates where CountryID=" & DCSApp.CountryID & " Order by State", False, False, False, False)
        If cmbStateCode.Items.Count = 0 Then cmbStateCode.AddItem("<NOSTATE>", 0, "", -1)
        loadcontrol(cmbagent, "select AgentID,AgentName,LID from tblAgent Order by AgentName", False, False, False, False)

        ' With cost centres on, the main list is filtered by the strPrimaryCCIDS text appended
        ' after the always-true 1=1, and the destination list uses strSecondaryCCIDS in the same
        ' way.
        If DCSApp.BlnCostCentre Then
            loadcontrol(cmbCostCentre, "select CCID,CCName from tblCostCentre where 1=1" & mytrans.strPrimaryCCIDS & " Order by CCName", False, False, False, False)

            ' VB evaluates And before Or, so this condition reads as parent 16, or parent 90, or
            ' parent 5 with tracking on. Any other parent gets only a <NONE> destination entry
            ' with data 1.
            If mytrans.MParentVchTypeID = 16 _
                Or mytrans.MParentVchTypeID = 90 _
                Or mytrans.MParentVchTypeID = 5 And mytrans.BlnEnableTracking Then
                loadcontrol(cboDestCostCentre, "select CCID,CCName from tblCostCentre where 1=1 " & mytrans.strSecondaryCCIDS & " Order by CCName", False, False, False, False)
            Else
                cboDestCostCentre.AddItem("<NONE>", 1, "", -1)
            End If
        Else
            ' Without cost centres, both cost-centre lists hold a single <NONE> entry with data 1.
            cboDestCostCentre.AddItem("<NONE>", 1, "", -1)
            cmbCostCentre.AddItem("<NONE>", 1, "", -1)
            loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)
        End If

        Dim intCCID As Integer
        ' With cost centres on, staff are filtered by the selected cost centre's item data. The
        ' bracketed value is a LIKE character class, so for ID 5 the pattern '%[5]%' matches any
        ' CostCentreID text that contains the digit 5. An ID of zero or below lists every sales
        ' staff member.
        If DCSApp.BlnCostCentre Then
            intCCID = 0
            intCCID = cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)
            If Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)) > 0 Then
                loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 AND " & " CostCentreID" & " Like '%[" & intCCID & "]%' Order by Name ", False, False, False, False)
            Else
                loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)
            End If
        Else
            loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)
        End If
        ' Only active tax modes are listed, ordered by SortNo, with CalculationID fetched as a
        ' third column.
        loadcontrol(cmbTaxMode, "select taxmodeID,TaxMode,CalculationID from tblTaxMode where ActiveStatus=1 oRDER BY SortNo", False, False, False, False)

        ' The extra-charges grid gets editable supplier, expense ledger, document number,
        ' reference number, VAT type, taxable and tax columns, followed by a read-only Total
        ' column. Each column's Name equals its DataPropertyName, and none can be sorted by
        ' clicking its header.
        Dim btnsupplier As New DataGridViewTextBoxColumn
        btnsupplier.HeaderText = "SupplierName"
        btnsupplier.DataPropertyName = "SupplierName"
        btnsupplier.HeaderText = "SupplierName"
        btnsupplier.Name = "SupplierName"
        btnsupplier.ReadOnly = False
        btnsupplier.MinimumWidth = 100
        btnsupplier.SortMode = DataGridViewColumnSortMode.NotSortable
        btnsupplier.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(btnsupplier)

        Dim btnExpenseLedger As New DataGridViewTextBoxColumn
        btnExpenseLedger.HeaderText = "ExpenseLedger"
        btnExpenseLedger.DataPropertyName = "ExpenseLedger"
        btnExpenseLedger.HeaderText = "ExpenseLedger"
        btnExpenseLedger.Name = "ExpenseLedger"
        btnExpenseLedger.MinimumWidth = 100
        btnExpenseLedger.ReadOnly = False
        btnExpenseLedger.SortMode = DataGridViewColumnSortMode.NotSortable
        btnExpenseLedger.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(btnExpenseLedger)

        Dim btnDocumentno As New DataGridViewTextBoxColumn
        btnDocumentno.HeaderText = "DocumentNo"
        btnDocumentno.DataPropertyName = "DocumentNo"
        btnDocumentno.HeaderText = "DocumentNo"
        btnDocumentno.Name = "DocumentNo"
        btnDocumentno.ReadOnly = False
        btnDocumentno.SortMode = DataGridViewColumnSortMode.NotSortable
        btnDocumentno.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(btnDocumentno)

        Dim btnRefNo As New DataGridViewTextBoxColumn
        btnRefNo.HeaderText = "RefNo"
        btnRefNo.DataPropertyName = "RefNo"
        btnRefNo.HeaderText = "RefNo"
        btnRefNo.Name = "RefNo"
        btnRefNo.ReadOnly = False
        btnRefNo.SortMode = DataGridViewColumnSortMode.NotSortable
        btnRefNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(btnRefNo)

        Dim btnVatType As New DataGridViewTextBoxColumn
        btnVatType.HeaderText = "VatType"
        btnVatType.DataPropertyName = "VatType"
        btnVatType.HeaderText = "VatType"
        btnVatType.Name = "VatType"
        btnVatType.ReadOnly = False
        btnVatType.SortMode = DataGridViewColumnSortMode.NotSortable
        btnVatType.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(btnVatType)

        Dim btnTaxable As New DataGridViewTextBoxColumn
        btnTaxable.HeaderText = "Taxable"
        btnTaxable.DataPropertyName = "Taxable"
        btnTaxable.HeaderText = "Taxable"
        btnTaxable.Name = "Taxable"
        btnTaxable.ReadOnly = False
        btnTaxable.SortMode = DataGridViewColumnSortMode.NotSortable
        btnTaxable.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvExtraCharges.Columns.Add(btnTaxable)


        Dim btnTax As New DataGridViewTextBoxColumn
        btnTax.HeaderText = "Tax"
        btnTax.DataPropertyName = "Tax"
        btnTax.HeaderText = "Tax"
        btnTax.Name = "Tax"
        btnTax.ReadOnly = False
        btnTax.SortMode = DataGridViewColumnSortMode.NotSortable
        btnTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvExtraCharges.Columns.Add(btnTax)


        Dim btnTotal As New DataGridViewTextBoxColumn
        btnTotal.HeaderText = "Total"
        btnTotal.DataPropertyName = "Total"
        btnTotal.HeaderText = "Total"
        btnTotal.Name = "Total"
        btnTotal.ReadOnly = True
        btnTotal.SortMode = DataGridViewColumnSortMode.NotSortable
        btnTotal.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvExtraCharges.Columns.Add(btnTotal)

        ' Create the button column
        Dim btnExtradelet As New DataGridViewButtonColumn()
        ' A narrow red "X" button column is inserted at ColumnCount, which appends it after Total.
        ' Its name, ButtonDeleteColumn, is also used by the item grid's delete column, each within
        ' its own grid.
        btnExtradelet.Width = 10
        btnExtradelet.UseColumnTextForButtonValue = True
        btnExtradelet.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnExtradelet.FlatStyle = FlatStyle.Standard
        btnExtradelet.CellTemplate.Style.BackColor = Color.Red
        btnExtradelet.Text = "X"
        btnExtradelet.Name = "ButtonDeleteColumn"
        btnExtradelet.HeaderText = "Delete"
        dgvExtraCharges.Columns.Insert(dgvExtraCharges.ColumnCount, btnExtradelet)


        ' Item-grid columns are built only while the grid has fewer columns than cItemID, so a
        ' call on a grid that already has its columns skips the whole block. The order of the Add
        ' and Insert calls fixes every index: SlNo 0, ItemCode 1, ItemName 2, Barcode 3, Expiry 4,
        ' Unit 5, SerialNo 6, Qty 7, Free 8, Rate 9, cRate 10, and so on. Moving any of these
        ' calls shifts the numeric indexes used after the block.
        If DGVItem.Columns.Count < cItemID Then
            Dim dgtxtSlNo As New DataGridViewTextBoxColumn
            dgtxtSlNo.HeaderText = "SlNo"
            dgtxtSlNo.DataPropertyName = "SlNo"
            dgtxtSlNo.HeaderText = "SlNo"
            dgtxtSlNo.Name = "SLNo"
            dgtxtSlNo.ReadOnly = True
            dgtxtSlNo.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dgtxtSlNo)

            Dim dgtxtItemCode As New DataGridViewTextBoxColumn
            dgtxtItemCode.HeaderText = "ItemCode"
            dgtxtItemCode.DataPropertyName = "ItemCode"
            dgtxtItemCode.HeaderText = "ItemCode"
            dgtxtItemCode.Name = "ItemCode"
            dgtxtItemCode.ReadOnly = True
            dgtxtItemCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgtxtItemCode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtItemCode.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dgtxtItemCode)

            Dim dgtxtItemName As New DataGridViewTextBoxColumn
            dgtxtItemName.HeaderText = "ItemName"
            dgtxtItemName.DataPropertyName = "ItemName"
            dgtxtItemName.HeaderText = "ItemName"
            dgtxtItemName.Name = "ItemName"
            dgtxtItemName.ReadOnly = True
            dgtxtItemName.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtItemName.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtItemName.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dgtxtItemName)


            Dim dgtxtBarcode As New DataGridViewTextBoxColumn
            dgtxtBarcode.HeaderText = "Barcode"
            dgtxtBarcode.DataPropertyName = "Barcode"
            dgtxtBarcode.HeaderText = "Barcode"
            dgtxtBarcode.Name = "Barcode"
            dgtxtBarcode.ReadOnly = True
            dgtxtBarcode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtBarcode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Barcode visibility follows the batch-code switch here, and it is set again from the
            ' same switch after the columns are added.
            dgtxtBarcode.Visible = DCSApp.blnBatchCode

            dgtxtBarcode.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dgtxtBarcode)

            Dim dgtxtExpiry As New DataGridViewTextBoxColumn
            dgtxtExpiry.HeaderText = "Expiry"
            dgtxtExpiry.DataPropertyName = "Expiry"
            dgtxtExpiry.HeaderText = "Expiry"
            dgtxtExpiry.Name = "Expiry"
            dgtxtExpiry.ReadOnly = True
            dgtxtExpiry.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtExpiry.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtExpiry.Visible = False
            dgtxtExpiry.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dgtxtExpiry)


            Dim dgtxtUnit As New DataGridViewTextBoxColumn
            dgtxtUnit.HeaderText = "Unit"
            dgtxtUnit.DataPropertyName = "Unit"
            dgtxtUnit.HeaderText = "Unit"
            dgtxtUnit.Name = "Unit"
            dgtxtUnit.ReadOnly = True
            dgtxtUnit.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtUnit.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtUnit.Visible = False
            dgtxtUnit.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dgtxtUnit)

            Dim dgtxtSerialNo As New DataGridViewTextBoxColumn
            dgtxtSerialNo.HeaderText = "SerialNo"
            dgtxtSerialNo.DataPropertyName = "SerialNo"
            dgtxtSerialNo.HeaderText = "SerialNo"
            dgtxtSerialNo.Name = "SerialNo"
            dgtxtSerialNo.ReadOnly = False
            dgtxtSerialNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtSerialNo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgtxtSerialNo.SortMode = DataGridViewColumnSortMode.NotSortable
            ' The serial number column is editable but starts one pixel wide and is hidden once
            ' added. After the block it follows the serial-number switch, or the square-foot mode.
            dgtxtSerialNo.Width = 1
            DGVItem.Columns.Add(dgtxtSerialNo)
            dgtxtSerialNo.Visible = False

            Dim dgtxtQty As New DataGridViewTextBoxColumn
            dgtxtQty.HeaderText = "Qty"
            dgtxtQty.DataPropertyName = "Qty"
            dgtxtQty.HeaderText = "Qty"
            dgtxtQty.Name = "Qty"
            dgtxtQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgtxtQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgtxtQty.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Qty and Rate cells hold Double values, so entries are stored as numbers rather than
            ' text.
            dgtxtQty.ValueType = GetType(Double)
            DGVItem.Columns.Add(dgtxtQty)

            Dim dgtxtFree As New DataGridViewTextBoxColumn
            dgtxtFree.HeaderText = "Free"
            dgtxtFree.DataPropertyName = "Free"
            dgtxtFree.HeaderText = "Free"
            dgtxtFree.Name = "Free"
            dgtxtFree.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgtxtFree.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

            dgtxtFree.Visible = mytrans.BLNSHOWFREEQUANTITY
            dgtxtFree.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dgtxtFree)

            Dim dbtxtRate As New DataGridViewTextBoxColumn
            dbtxtRate.HeaderText = "Rate"
            dbtxtRate.DataPropertyName = "Rate"
            dbtxtRate.HeaderText = "Rate"
            dbtxtRate.Name = "Rate"
            dbtxtRate.SortMode = DataGridViewColumnSortMode.NotSortable
            dbtxtRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtRate.ValueType = GetType(Double)
            DGVItem.Columns.Add(dbtxtRate)

            ' Rate is read-only unless the voucher type allows editing the sale rate, matching the
            ' txtrate box set earlier.
            If Not mytrans.BLNEDITSALERATE Then
                dbtxtRate.ReadOnly = True
            Else
                dbtxtRate.ReadOnly = False
            End If


            Dim dbtxtcRate As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            dbtxtcRate.HeaderText = "cRate"
            dbtxtcRate.DataPropertyName = "cRate"
            dbtxtcRate.HeaderText = "cRate"
            dbtxtcRate.Name = "cRate"
            dbtxtcRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtcRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtcRate.Visible = False
            DGVItem.Columns.Add(dbtxtcRate)

            Dim dbtxtcRateInclusive As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
            dbtxtcRateInclusive.HeaderText = "cRateWithTax"
            dbtxtcRateInclusive.DataPropertyName = "cRateWithTax"
            dbtxtcRateInclusive.HeaderText = "cRateWithTax"
            dbtxtcRateInclusive.Name = "cRateWithTax"
            dbtxtcRateInclusive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtcRateInclusive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtcRateInclusive.Visible = False
            DGVItem.Columns.Add(dbtxtcRateInclusive)


            Dim dbtxtMRP As New DataGridViewTextBoxColumn
            dbtxtMRP.HeaderText = "MRP"
            dbtxtMRP.DataPropertyName = "MRP"
            dbtxtMRP.HeaderText = "MRP"
            dbtxtMRP.Name = "MRP"
            dbtxtMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtMRP.Visible = True
            dbtxtMRP.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtMRP)

            ' The rate discount column follows BLNENABLERATEDISCOUNT, the same flag as the
            ' rate-discount entry box above.
            Dim dbtxtRateDiscount As New DataGridViewTextBoxColumn '15 07 2024
            dbtxtRateDiscount.HeaderText = "RateDiscount"
            dbtxtRateDiscount.DataPropertyName = "RateDiscount"
            dbtxtRateDiscount.HeaderText = "RateDiscount"
            dbtxtRateDiscount.Name = "RateDiscount"
            If mytrans.BLNENABLERATEDISCOUNT Then
                dbtxtRateDiscount.Visible = True
            Else
                dbtxtRateDiscount.Visible = False
            End If
            dbtxtRateDiscount.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtRateDiscount)


            Dim dbtxtGrossAMount As New DataGridViewTextBoxColumn
            dbtxtGrossAMount.HeaderText = "GrossAmount"
            dbtxtGrossAMount.DataPropertyName = "GrossAmount"
            dbtxtGrossAMount.HeaderText = "GrossAmount"
            dbtxtGrossAMount.Name = "GrossAmount"
            dbtxtGrossAMount.Visible = False
            dbtxtGrossAMount.ReadOnly = True
            dbtxtGrossAMount.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtGrossAMount)

            Dim dbtxtDiscPer As New DataGridViewTextBoxColumn
            dbtxtDiscPer.HeaderText = "DiscPer"
            dbtxtDiscPer.DataPropertyName = "DiscPer"
            dbtxtDiscPer.HeaderText = "DiscPer"
            dbtxtDiscPer.Name = "DiscPer"
            dbtxtDiscPer.Visible = False
            dbtxtDiscPer.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtDiscPer)

            Dim dbtxtDiscAmount As New DataGridViewTextBoxColumn
            dbtxtDiscAmount.HeaderText = "DiscAmt"
            dbtxtDiscAmount.DataPropertyName = "DiscAmt"
            dbtxtDiscAmount.HeaderText = "DiscAmt"
            dbtxtDiscAmount.Name = "DiscAmount"
            dbtxtDiscAmount.Visible = False
            dbtxtDiscAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtDiscAmount)

            Dim dbtxtBillDisc As New DataGridViewTextBoxColumn
            dbtxtBillDisc.HeaderText = "BillDisc"
            dbtxtBillDisc.DataPropertyName = "BillDisc"
            dbtxtBillDisc.HeaderText = "BillDisc"
            dbtxtBillDisc.Name = "BillDisc"
            dbtxtBillDisc.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtBillDisc)
            dbtxtBillDisc.Visible = False


            Dim dbtxtTaxable As New DataGridViewTextBoxColumn
            dbtxtTaxable.HeaderText = "Taxable"
            dbtxtTaxable.DataPropertyName = "Taxable"
            dbtxtTaxable.HeaderText = "Taxable"
            dbtxtTaxable.Name = "Taxable"
            dbtxtTaxable.Visible = False
            dbtxtTaxable.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtTaxable)

            ' TaxPer and Tax start visible, but the reassignments after the block hide them,
            ' together with the IGST, SGST and CGST split columns, so none of these is on display
            ' when the block ends.
            Dim dbtxtTaxPer As New DataGridViewTextBoxColumn
            dbtxtTaxPer.HeaderText = "TaxPer"
            dbtxtTaxPer.DataPropertyName = "TaxPer"
            dbtxtTaxPer.HeaderText = "TaxPer"
            dbtxtTaxPer.Name = "TaxPer"
            dbtxtTaxPer.Visible = True
            dbtxtTaxPer.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtTaxPer)

            Dim dbtxtTax As New DataGridViewTextBoxColumn
            dbtxtTax.HeaderText = "Tax"
            dbtxtTax.DataPropertyName = "Tax"
            dbtxtTax.HeaderText = "Tax"
            dbtxtTax.Name = "Tax"
            dbtxtTax.Visible = True
            dbtxtTax.SortMode = DataGridViewColumnSortMode.NotSortable
            dbtxtTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtTax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(dbtxtTax)

            Dim dbtxtIGST As New DataGridViewTextBoxColumn
            dbtxtIGST.HeaderText = "IGST"
            dbtxtIGST.DataPropertyName = "IGST"
            dbtxtIGST.HeaderText = "IGST"
            dbtxtIGST.Name = "IGST"
            dbtxtIGST.Visible = False
            dbtxtIGST.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtIGST)

            Dim dbtxtSGST As New DataGridViewTextBoxColumn
            dbtxtSGST.HeaderText = "SGST"
            dbtxtSGST.DataPropertyName = "SGST"
            dbtxtSGST.Name = "SGST"
            dbtxtSGST.Visible = False
            dbtxtSGST.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtSGST)

            Dim dbtxtCGST As New DataGridViewTextBoxColumn
            dbtxtCGST.HeaderText = "CGST"
            dbtxtCGST.DataPropertyName = "CGST"
            dbtxtCGST.HeaderText = "CGST"
            dbtxtCGST.Name = "CGST"
            dbtxtCGST.Visible = False
            dbtxtCGST.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(dbtxtCGST)


            Dim dbtxtNetAmount As New DataGridViewTextBoxColumn
            dbtxtNetAmount.HeaderText = "NetAmount"
            dbtxtNetAmount.DataPropertyName = "NetAmount"
            dbtxtNetAmount.HeaderText = "NetAmount"
            dbtxtNetAmount.Name = "NetAmount"
            dbtxtNetAmount.ReadOnly = True
            dbtxtNetAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            dbtxtNetAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtNetAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(dbtxtNetAmount)

            ' The ItemID column is added visible here, but dbtxtitemId.Visible is set to False
            ' after the block, so it is not on display when the block ends.
            Dim dbtxtitemId As New DataGridViewTextBoxColumn
            dbtxtitemId.HeaderText = "ItemID"
            dbtxtitemId.DataPropertyName = "ItemID"
            dbtxtitemId.HeaderText = "ItemID"
            dbtxtitemId.Name = "ItemID"
            DGVItem.Columns.Add(dbtxtitemId)


            Dim dbtxtRateInclusive As New DataGridViewTextBoxColumn
            dbtxtRateInclusive.HeaderText = "RateInclusive"
            dbtxtRateInclusive.DataPropertyName = "RateInclusive"
            dbtxtRateInclusive.HeaderText = "RateInclusive"
            dbtxtRateInclusive.Name = "RateInclusive"
            dbtxtRateInclusive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtRateInclusive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(dbtxtRateInclusive)

            ' The local variable dbtxtcssAmount builds the column named PRate, and it is that name
            ' that the grid uses.
            Dim dbtxtcssAmount As New DataGridViewTextBoxColumn
            dbtxtcssAmount.HeaderText = "PRate"
            dbtxtcssAmount.DataPropertyName = "PRate"
            dbtxtcssAmount.HeaderText = "PRate"
            dbtxtcssAmount.Name = "PRate"
            dbtxtcssAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtcssAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtcssAmount.Visible = False
            DGVItem.Columns.Add(dbtxtcssAmount)

            Dim dbtxtGrossValueAfterRateDiscount As New DataGridViewTextBoxColumn '15 07 2024
            dbtxtGrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
            dbtxtGrossValueAfterRateDiscount.DataPropertyName = "GrossValueAfterRateDiscount"
            dbtxtGrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
            dbtxtGrossValueAfterRateDiscount.Name = "GrossValueAfterRateDiscount"
            dbtxtGrossValueAfterRateDiscount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtGrossValueAfterRateDiscount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtGrossValueAfterRateDiscount.Visible = False
            DGVItem.Columns.Add(dbtxtGrossValueAfterRateDiscount)


            Dim dbtxtnontaxableamount As New DataGridViewTextBoxColumn
            dbtxtnontaxableamount.HeaderText = "NontaxableAmount"
            dbtxtnontaxableamount.DataPropertyName = "NontaxableAmount"
            dbtxtnontaxableamount.HeaderText = "NontaxableAmount"
            dbtxtnontaxableamount.Name = "NontaxableAmount"
            dbtxtnontaxableamount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtnontaxableamount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtnontaxableamount.Visible = False
            DGVItem.Columns.Add(dbtxtnontaxableamount)

            Dim dbtxtCessper As New DataGridViewTextBoxColumn
            dbtxtCessper.HeaderText = "CCessPer"
            dbtxtCessper.DataPropertyName = "CCessPer"
            dbtxtCessper.HeaderText = "CCessPer"
            dbtxtCessper.Name = "CCessPer"
            dbtxtCessper.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtCessper.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtCessper.Visible = False
            DGVItem.Columns.Add(dbtxtCessper)

            Dim dbtxtCompCessQty As New DataGridViewTextBoxColumn
            dbtxtCompCessQty.HeaderText = "CompCessQty"
            dbtxtCompCessQty.DataPropertyName = "CompCessQty"
            dbtxtCompCessQty.HeaderText = "CompCessQty"
            dbtxtCompCessQty.Name = "CompCessQty"
            dbtxtCompCessQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtCompCessQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtCompCessQty.Visible = False
            DGVItem.Columns.Add(dbtxtCompCessQty)

            Dim dbtxtFloodCessPer As New DataGridViewTextBoxColumn
            dbtxtFloodCessPer.HeaderText = "floodCessPer"
            dbtxtFloodCessPer.DataPropertyName = "floodCessPer"
            dbtxtFloodCessPer.HeaderText = "floodCessPer"
            dbtxtFloodCessPer.Name = "floodCessPer"
            dbtxtFloodCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtFloodCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtFloodCessPer.Visible = False
            DGVItem.Columns.Add(dbtxtFloodCessPer)

            Dim dbtxtFloodCessAmt As New DataGridViewTextBoxColumn
            dbtxtFloodCessAmt.HeaderText = "FloodCessAmt"
            dbtxtFloodCessAmt.DataPropertyName = "FloodCessAmt"
            dbtxtFloodCessAmt.HeaderText = "FloodCessAmt"
            dbtxtFloodCessAmt.Name = "FloodCessAmt"
            dbtxtFloodCessAmt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtFloodCessAmt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtFloodCessAmt.Visible = False
            DGVItem.Columns.Add(dbtxtFloodCessAmt)

            Dim dbtxtStockMRP As New DataGridViewTextBoxColumn
            dbtxtStockMRP.HeaderText = "StockMRP"
            dbtxtStockMRP.DataPropertyName = "StockMRP"
            dbtxtStockMRP.HeaderText = "StockMRP"
            dbtxtStockMRP.Name = "StockMRP"
            dbtxtStockMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtStockMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtStockMRP.Visible = False
            DGVItem.Columns.Add(dbtxtStockMRP)

            Dim dbtxtIagentCommPer As New DataGridViewTextBoxColumn
            dbtxtIagentCommPer.HeaderText = "IagentCommPer"
            dbtxtIagentCommPer.DataPropertyName = "IagentCommPer"
            dbtxtIagentCommPer.HeaderText = "IagentCommPer"
            dbtxtIagentCommPer.Name = "IagentCommPer"
            dbtxtIagentCommPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtIagentCommPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtIagentCommPer.Visible = False
            DGVItem.Columns.Add(dbtxtIagentCommPer)

            Dim dbtxtIColieAmount As New DataGridViewTextBoxColumn
            dbtxtIColieAmount.HeaderText = "IColieAmount"
            dbtxtIColieAmount.DataPropertyName = "IColieAmount"
            dbtxtIColieAmount.HeaderText = "IColieAmount"
            dbtxtIColieAmount.Name = "IColieAmount"
            dbtxtIColieAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtIColieAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dbtxtIColieAmount.Visible = False
            DGVItem.Columns.Add(dbtxtIColieAmount)

            Dim dbtxtOfferitem As New DataGridViewTextBoxColumn
            dbtxtOfferitem.HeaderText = "BlnOfferItem"
            dbtxtOfferitem.DataPropertyName = "BlnOfferItem"
            dbtxtOfferitem.HeaderText = "BlnOfferItem"
            dbtxtOfferitem.Name = "BlnOfferItem"
            dbtxtOfferitem.Visible = False
            DGVItem.Columns.Add(dbtxtOfferitem)


            ' The Offer button column shows only when the voucher type applies offers. Its local
            ' variable goes out of scope at End If.
            Dim btnOffer As New DataGridViewButtonColumn
            btnOffer.HeaderText = "Offer"
            btnOffer.DataPropertyName = "Offer"
            btnOffer.HeaderText = "Offer"
            btnOffer.Name = "Offer"
            btnOffer.Visible = mytrans.BLNAPPLYOFFER
            DGVItem.Columns.Add(btnOffer)

            Dim dbtxtcostRate As New DataGridViewTextBoxColumn
            dbtxtcostRate.HeaderText = "CostRate"
            dbtxtcostRate.DataPropertyName = "CostRate"
            dbtxtcostRate.HeaderText = "CostRate"
            dbtxtcostRate.Name = "CostRate"
            dbtxtcostRate.Visible = False
            DGVItem.Columns.Add(dbtxtcostRate)

            Dim dbtxtcostvalue As New DataGridViewTextBoxColumn
            dbtxtcostvalue.HeaderText = "CostValue"
            dbtxtcostvalue.DataPropertyName = "CostValue"
            dbtxtcostvalue.HeaderText = "CostValue"
            dbtxtcostvalue.Name = "CostValue"
            dbtxtcostvalue.Visible = False
            DGVItem.Columns.Add(dbtxtcostvalue)

            Dim dbtxtCID As New DataGridViewTextBoxColumn
            dbtxtCID.HeaderText = "CategoryID"
            dbtxtCID.DataPropertyName = "CategoryID"
            dbtxtCID.HeaderText = "CategoryID"
            dbtxtCID.Name = "CategoryID"
            dbtxtCID.Visible = False
            DGVItem.Columns.Add(dbtxtCID)

            Dim dbtxtOldItem As New DataGridViewTextBoxColumn
            dbtxtOldItem.HeaderText = "OldItem"
            dbtxtOldItem.DataPropertyName = "OldItem"
            dbtxtOldItem.HeaderText = "OldItem"
            dbtxtOldItem.Name = "OldItem"
            dbtxtOldItem.Visible = False
            DGVItem.Columns.Add(dbtxtOldItem)

            '29 07 2023
            Dim dbtxtQtyBeforeOffer As New DataGridViewTextBoxColumn
            dbtxtQtyBeforeOffer.HeaderText = "QtyBeforeOffer"
            dbtxtQtyBeforeOffer.DataPropertyName = "QtyBeforeOffer"
            dbtxtQtyBeforeOffer.HeaderText = "QtyBeforeOffer"
            dbtxtQtyBeforeOffer.Name = "QtyBeforeOffer"
            dbtxtQtyBeforeOffer.Visible = False
            DGVItem.Columns.Add(dbtxtQtyBeforeOffer)

            Dim dbtxtFreeBeforeOffer As New DataGridViewTextBoxColumn
            dbtxtFreeBeforeOffer.HeaderText = "FreeBeforeOffer"
            dbtxtFreeBeforeOffer.DataPropertyName = "FreeBeforeOffer"
            dbtxtFreeBeforeOffer.HeaderText = "FreeBeforeOffer"
            dbtxtFreeBeforeOffer.Name = "FreeBeforeOffer"
            dbtxtFreeBeforeOffer.Visible = False
            DGVItem.Columns.Add(dbtxtFreeBeforeOffer)

            Dim dbtxtMinRate As New DataGridViewTextBoxColumn '14-08-2023
            dbtxtMinRate.HeaderText = "MinRate"
            dbtxtMinRate.DataPropertyName = "MinRate"
            dbtxtMinRate.HeaderText = "MinRate"
            dbtxtMinRate.Name = "MinRate"
            dbtxtMinRate.Visible = False
            DGVItem.Columns.Add(dbtxtMinRate)

            Dim dbtxtMaxRate As New DataGridViewTextBoxColumn '14-08-2023
            dbtxtMaxRate.HeaderText = "MaxRate"
            dbtxtMaxRate.DataPropertyName = "MaxRate"
            dbtxtMaxRate.HeaderText = "MaxRate"
            dbtxtMaxRate.Name = "MaxRate"
            dbtxtMaxRate.Visible = False
            DGVItem.Columns.Add(dbtxtMaxRate)

            Dim dbtxtSRate1 As New DataGridViewTextBoxColumn '14-08-2023
            dbtxtSRate1.HeaderText = "SRate1"
            dbtxtSRate1.DataPropertyName = "SRate1"
            dbtxtSRate1.HeaderText = "SRate1"
            dbtxtSRate1.Name = "SRate1"
            dbtxtSRate1.Visible = False
            DGVItem.Columns.Add(dbtxtSRate1)

            Dim dbtxtsalesvalue As New DataGridViewTextBoxColumn '09 08 2024
            dbtxtsalesvalue.HeaderText = "SalesValue"
            dbtxtsalesvalue.DataPropertyName = "SalesValue"
            dbtxtsalesvalue.HeaderText = "SalesValue"
            dbtxtsalesvalue.Name = "SalesValue"
            dbtxtsalesvalue.Visible = False
            DGVItem.Columns.Add(dbtxtsalesvalue)

            Dim dbtxtProfitAmt As New DataGridViewTextBoxColumn '09 08 2024
            dbtxtProfitAmt.HeaderText = "ProfitAmt"
            dbtxtProfitAmt.DataPropertyName = "ProfitAmt"
            dbtxtProfitAmt.HeaderText = "ProfitAmt"
            dbtxtProfitAmt.Name = "ProfitAmt"
            dbtxtProfitAmt.Visible = False
            DGVItem.Columns.Add(dbtxtProfitAmt)

            Dim dbtxtProfitPer As New DataGridViewTextBoxColumn '09 08 2024
            dbtxtProfitPer.HeaderText = "ProfitPer"
            dbtxtProfitPer.DataPropertyName = "ProfitPer"
            dbtxtProfitPer.HeaderText = "ProfitPer"
            dbtxtProfitPer.Name = "ProfitPer"
            dbtxtProfitPer.Visible = False
            DGVItem.Columns.Add(dbtxtProfitPer)

            DGVItem.Refresh()
            ' Create the button column
            Dim btnEditColumn As New DataGridViewButtonColumn()
            ' The Edit button column is appended without a name and then hidden. The Delete column
            ' is appended as ButtonDeleteColumn, the name the visibility setting after the block
            ' looks up. The OldItem button column follows, hidden.
            btnEditColumn.Width = 10
            btnEditColumn.UseColumnTextForButtonValue = True
            btnEditColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            btnEditColumn.FlatStyle = FlatStyle.Standard
            btnEditColumn.CellTemplate.Style.BackColor = Color.Red
            btnEditColumn.Text = "Edit"
            DGVItem.Columns.Insert(DGVItem.ColumnCount, btnEditColumn)
            btnEditColumn.Visible = False
            ' Create the button column
            Dim btnDeleteColumn As New DataGridViewButtonColumn()
            btnDeleteColumn.Width = 10
            btnDeleteColumn.UseColumnTextForButtonValue = True
            btnDeleteColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            btnDeleteColumn.FlatStyle = FlatStyle.Standard
            btnDeleteColumn.CellTemplate.Style.BackColor = Color.Red
            btnDeleteColumn.Text = "Delete"
            btnDeleteColumn.Name = "ButtonDeleteColumn"
            btnDeleteColumn.HeaderText = "Delete"
            DGVItem.Columns.Insert(DGVItem.ColumnCount, btnDeleteColumn)

            ' Create the button column
            Dim btnOldItem As New DataGridViewButtonColumn()
            btnOldItem.Width = 10
            btnOldItem.UseColumnTextForButtonValue = True
            btnOldItem.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            btnOldItem.FlatStyle = FlatStyle.Standard
            btnOldItem.CellTemplate.Style.BackColor = Color.Red
            btnOldItem.Text = "OldItem"
            btnOldItem.Name = "OldItem"
            btnOldItem.Visible = False
            DGVItem.Columns.Add(btnOldItem)

            ' These reassignments run after every column has been added and set the final state
            ' inside this block. Tax, GST, ItemID, RateInclusive and SRate1 are hidden, and
            ' Barcode and Expiry both follow the batch-code switch until the index-based settings
            ' below override Expiry.
            dgtxtQty.DataPropertyName = "Qty"
            dgtxtFree.HeaderText = "Free"
            dbtxtRate.DataPropertyName = "Rate"
            dbtxtMRP.DataPropertyName = "MRP"
            dbtxtRateDiscount.HeaderText = "RateDiscount"
            dbtxtGrossAMount.HeaderText = "GrossAmount"
            dbtxtcssAmount.Visible = False
            dbtxtcRate.Visible = False
            dbtxtDiscPer.Visible = False
            dbtxtDiscAmount.Visible = False
            dbtxtBillDisc.Visible = False
            dbtxtTaxable.Visible = False
            dbtxtTaxPer.Visible = False
            dbtxtTax.Visible = False
            dbtxtIGST.Visible = False
            dbtxtSGST.Visible = False
            dbtxtCGST.Visible = False
            dbtxtitemId.Visible = False
            dbtxtRateInclusive.Visible = False
            dbtxtSRate1.Visible = False
            dgtxtBarcode.Visible = DCSApp.blnBatchCode
            dgtxtExpiry.Visible = DCSApp.blnBatchCode
        End If
        ' CALCTOTAL runs only after the calculation fields are registered and the item grid has
        ' its columns.
        CALCTOTAL(False)
        ' dgvItemMaster rows are addressed by position, so reordering its rows changes which flag
        ' controls which row. Rows 8 and 9 are hidden together when the tax mode setting is 0.
        dgvItemMaster.Rows(2).Visible = DCSApp.blnBatchCode
        dgvItemMaster.Rows(7).Visible = DCSApp.blnunit
        dgvItemMaster.Rows(8).Visible = Not (DCSApp.IntTaxmodeNONEVATGST = 0)
        dgvItemMaster.Rows(9).Visible = Not (DCSApp.IntTaxmodeNONEVATGST = 0)
        dgvItemMaster.Rows(3).Visible = DCSApp.BlnExpiry
        ' Serial-number entry follows its switch. When that leaves the row hidden, the same
        ' textbox is reused for square-foot entry under BLNSQFTFORQTY, and its label is renamed
        ' Sqr Ft.
        txtSerialNo.Visible = DCSApp.BlnSerialNo
        tlpSerialNo.Visible = DCSApp.BlnSerialNo
        If Not tlpSerialNo.Visible Then
            txtSerialNo.Visible = mytrans.BLNSQFTFORQTY
            lblSerialNo.Visible = mytrans.BLNSQFTFORQTY
            lblSerialNo.Text = "Sqr Ft"
            tlpSerialNo.Visible = mytrans.BLNSQFTFORQTY
        End If
        lblItemDiscAmount.Visible = DCSApp.BlnSerialNo
        ' With the column order built above, index 3 is Barcode, 4 Expiry, 5 Unit and 6 SerialNo.
        ' These lines give each column its final switch and override the settings made inside the
        ' block. Column 6 is set once more further down.
        DGVItem.Columns(3).Visible = DCSApp.blnBatchCode
        DGVItem.Columns(5).Visible = DCSApp.blnunit
        DGVItem.Columns(6).Visible = DCSApp.BlnSerialNo
        DGVItem.Columns(4).Visible = DCSApp.BlnExpiry
        ' The delete button column is looked up by name and hidden when blnButtonDeleteColumn is
        ' True.
        DGVItem.Columns("ButtonDeleteColumn").Visible = Not mytrans.blnButtonDeleteColumn
        ' Automatic sizing is switched off so that the widths set here and by FILLGRIDSIZE stay as
        ' set.
        DGVItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        DGVItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.None)
        DGVItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        DGVItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.None)
        DGVItem.Columns(0).Width = cCostValue
        DGVItem.Columns(cItemID).Visible = False
        DGVItem.Columns(cRateinclusive).Visible = False
        DGVItem.Columns(10).Visible = False
        DGVItem.Columns(cPrate).Visible = False
        ' The item master, sub-menu and bill search grids stretch their columns to fill the grid
        ' width.
        dgvItemMaster.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DGVBillSearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Edit mode is cleared before the form becomes visible, so the form always opens with edit
        ' mode off.
        mytrans.BlnEditMode = False
        Me.Visible = True

        ' Every ledger's LaliasName from sp_readledger becomes a suggestion in the party search
        ' box. With no rows, the suggestion list is simply empty.
        Dim dtLedger As DataTable = rs.readbind("sp_readledger")
        Dim colLedgerNames As New AutoCompleteStringCollection
        Dim intRow As Integer
        For intRow = 0 To dtLedger.Rows.Count - 1
            colLedgerNames.Add(dtLedger.Rows(intRow)("LaliasName").ToString())
        Next
        txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtpartySearch.AutoCompleteCustomSource = colLedgerNames
        txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest
        BindSubwindow()

        ' The destination cost centre is hidden by default. It is shown again only for parents 16
        ' and 90 in the blocks below, and for parent 5 with tracking and cost centres further
        ' down.
        cboDestCostCentre.Visible = False
        lblDestCostCentre.Visible = False
        ' The parent voucher type sets StrMastertableName and StrDetailTableName. Parents 1, 3 and
        ' 18 use the sales tables, 2 and 4 the purchase tables, 5, 6, 16, 17 and 1005 the stock
        ' journal tables, and 14, 15 and 90 the order tables. Any other parent leaves both names
        ' and x as they were.
        Select Case mytrans.MParentVchTypeID
            Case 1, 3, 18
                StrMastertableName = "tblSales"
                StrDetailTableName = "tblSalesItem"
                x = " and isBarcode<>1"
            Case 2, 4

                StrMastertableName = "tblPurchase"
                StrDetailTableName = "tblPurchaseItem"
            Case 5, 6, 16, 17, 1005 ' 07 07 2024
                StrMastertableName = "tblStockJournal"
                StrDetailTableName = "tblStockJournalItem"
                ' Parent 1005 leaves x unset, so its print-scheme list also includes the reports
                ' marked as barcode reports. The other stock journal parents exclude them, as the
                ' sales parents do.
                If mytrans.MParentVchTypeID = 1005 Then
                Else
                    x = " and isBarcode<>1"
                End If

                ' Parent 16 shows the destination cost centre, keeps the reference number visible,
                ' and hides the party, payment, party name, email, e-invoice, state, time, tax
                ' mode, tax number and bill type rows. Parent 90 does the same in the order branch
                ' below.
                If mytrans.MParentVchTypeID = 16 Then

                    cboDestCostCentre.Visible = True
                    lblDestCostCentre.Visible = True
                    tlpDestCostCentre.Visible = True

                    tlpParty.Visible = False
                    tlpPaymentMode.Visible = False

                    tlpPaymentMode.Visible = False

                    tlpPartyname.Visible = False
                    tlpEmail.Visible = False

                    tlpRefNo.Visible = True
                    tlpEInvoiceIRN.Visible = False
                    tlpStateCode.Visible = False
                    tlpTime.Visible = False
                    tlpTaxMode.Visible = False
                    tlptaxNo.Visible = False
                    tlpBillTYpe.Visible = False

                End If
            Case 14, 15, 90
                StrMastertableName = "tblOrder"
                StrDetailTableName = "tblOrderItem"
                If mytrans.MParentVchTypeID = 90 Then

                    cboDestCostCentre.Visible = True
                    lblDestCostCentre.Visible = True
                    tlpDestCostCentre.Visible = True

                    tlpParty.Visible = False
                    tlpPaymentMode.Visible = False

                    tlpPaymentMode.Visible = False

                    tlpPartyname.Visible = False
                    tlpEmail.Visible = False

                    tlpRefNo.Visible = True
                    tlpEInvoiceIRN.Visible = False
                    tlpStateCode.Visible = False
                    tlpTime.Visible = False
                    tlpTaxMode.Visible = False
                    tlptaxNo.Visible = False
                    tlpBillTYpe.Visible = False

                End If

        End Select
        ' Print schemes are the reports stored for this exact voucher type ID, with x appended to
        ' the query. Scheme 2 gets a <NONE> entry with data 0 added before its load.
        loadcontrol(cmbPrintScheme1, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & x & " order by ReportName", False, False, False, False)
        cmbPrintScheme2.AddItem("<NONE>", 0, 0, -1)
        loadcontrol(cmbPrintScheme2, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & x & " order by ReportName", False, True, False, False)

        ' With fewer than three schemes, for example when two reports are found, createDeaultPrint
        ' is called for the voucher type and scheme 1 is reloaded. Scheme 2 is not reloaded.
        If cmbPrintScheme1.Items.Count < 3 Then
            createDeaultPrint(mytrans.MVchTypeID)
            loadcontrol(cmbPrintScheme1, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & x & " order by ReportName", False, False, False, False)
        End If

        txtpartySearch.BackColor = Color.White
        txtSearch.BackColor = Color.White
        txtMobileNo.BackColor = Color.White

        ' This selects the application's own state, so it must come after the state list is loaded
        ' above.
        cmbStateCode.SelectItem(DCSApp.stateID)

        lblBalance.Font = New Font(My.Settings.FontName, cNetAmount, FontStyle.Bold)
        lblBalance.TextAlign = ContentAlignment.MiddleCenter

        ' The net amount box gets a bold 12-point font, centred, with turquoise text on black.
        txtNetAmount.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
        txtNetAmount.TextAlign = ContentAlignment.MiddleCenter
        txtNetAmount.BackColor = Color.Black
        txtNetAmount.ForeColor = Color.Turquoise

        ' Parent 1005 hides the party, state, contact, bill type, price list, agent, effective
        ' date, tax mode, serial number, discount, round-off, expense and cash-discount controls,
        ' plus Button3. This runs after the earlier flags have set those controls, so it overrides
        ' them.
        If mytrans.MParentVchTypeID = 1005 Then

            Label1.Visible = False
            txtpartySearch.Visible = False
            btnPartyNew.Visible = False
            txtpartyName.Visible = False
            txtpartyAddress.Visible = False
            LBLsTATE.Visible = False
            cmbStateCode.Visible = False
            lblEmail.Visible = False
            txtEmail.Visible = False
            btnPartyEdit.Visible = False
            lblGSTNo.Visible = False
            txtGSTNo.Visible = False
            lblMobile.Visible = False
            txtMobileNo.Visible = False
            lblBillType.Visible = False
            cmbBillType.Visible = False

            lblPriceList.Visible = False
            cmbPriceList.Visible = False

            lblagent.Visible = False
            cmbagent.Visible = False
            lblEffectivedate.Visible = False
            DtpEffectiveDate.Visible = False
            lblTaxmode.Visible = False
            cmbTaxMode.Visible = False
            txtSerialNo.Visible = False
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

            Button3.Visible = False

        End If
        ToolTip1.IsBalloon = True
        ToolTip1.UseAnimation = True
        ToolTip1.UseFading = True

        ' Both date pickers show a two-digit day, a short month name and a four-digit year.
        DtpEffectiveDate.CustomFormat = "dd/MMM/yyyy"
        dtpVchDate.CustomFormat = "dd/MMM/yyyy"
        ' FILLGRIDSIZE runs after the column setup. Column 6 is then set from either the
        ' serial-number switch or the square-foot switch, so either one shows it, and the cItemID
        ' position is hidden once more.
        FILLGRIDSIZE()
        If DCSApp.BlnSerialNo = True Or mytrans.BLNSQFTFORQTY = True Then
            DGVItem.Columns(6).Visible = True
        Else
            DGVItem.Columns(6).Visible = False
        End If

        DGVItem.Columns(cItemID).Visible = False


        ' The document-linking buttons depend on the parent type. Notes processing shows for 1 and
        ' 2, quotation for 1, 5, 6, 14, 15 and 90, and order for 1, 2, 5 and 6, while transform is
        ' hidden for every type. Under 14 the quotation button is captioned Quotation; 15 and 90
        ' relabel it Purchase Request.
        Select Case mytrans.MParentVchTypeID
            Case 1
                btnNotesProcessing.Visible = True
                btnQuotation.Visible = True
                btnOrder.Visible = True
                btntransform.Visible = False
            Case 2
                btnNotesProcessing.Visible = True
                btnQuotation.Visible = False
                btnOrder.Visible = True
                btntransform.Visible = False
            Case 5, 6
                btnNotesProcessing.Visible = False
                btnQuotation.Visible = True
                btnOrder.Visible = True
                btntransform.Visible = False
            Case 14, 15, 90
                btnNotesProcessing.Visible = False
                btnQuotation.Visible = True
                If mytrans.MParentVchTypeID = 14 Then
                    btnQuotation.Text = "Quotation"
                Else
                    btnQuotation.Text = "Purchase Request"

                End If
                btnOrder.Visible = False
                btntransform.Visible = False
            Case Else
                btnNotesProcessing.Visible = False
                btnQuotation.Visible = False
                btnOrder.Visible = False
                btntransform.Visible = False
        End Select

        dgvItemMaster.ColumnHeadersVisible = False
        ' The item calculation grid's column in tlpItemGRid is set to a width of 150 or 0, so
        ' hiding the grid also collapses its column.
        If mytrans.blnShowItemCalcGrid Then
            tlpItemGRid.ColumnStyles(1).Width = 150
            dgvItemMaster.Visible = True
        Else
            tlpItemGRid.ColumnStyles(1).Width = 0
            dgvItemMaster.Visible = False
        End If

        ' My report appears only for parent 1 with a counter ID above zero.
        If mytrans.MParentVchTypeID = 1 Then

            If DCSApp.CounterID > 0 Then
                btnmyreport.Visible = True
            Else
                btnmyreport.Visible = False
            End If
        Else
            btnmyreport.Visible = False
        End If

        ' Outside the If block, the local Offer column variable of the same name is out of scope,
        ' so this refers to the form's own btnOffer, shown by the customer-offers switch.
        btnOffer.Visible = DCSApp.blnCustomerOffers

        ' The WhatsApp, email and SMS buttons all follow the one messaging switch.
        btnWhatsApp.Visible = DCSApp.BlnMessaging
        btnEmail.Visible = DCSApp.BlnMessaging
        btnSMS.Visible = DCSApp.BlnMessaging
        btnLandingCost.Visible = False
        ' This tests the voucher type ID itself, not the parent type. Types 2 and 4 hide the staff
        ' row and show the landing cost button.
        If mytrans.MVchTypeID = 2 Or mytrans.MVchTypeID = 4 Then
            cmbStaff.Visible = False
            lblStaff.Visible = False
            tlpStaff.Visible = False
            btnLandingCost.Visible = True
        End If

        ' The payment mode list is cleared and refilled on each call. Parents 1 and 3 get Cash,
        ' Credit, Card and Mixed with data 0 to 3, and all others get only Cash and Credit with
        ' data 0 and 1, so Cash and Credit carry the same data values in both lists.
        cmbMOP.Items.Clear()
        Select Case mytrans.MParentVchTypeID
            Case 1, 3
                cmbMOP.AddItem("Cash", 0, "", -1)
                cmbMOP.AddItem("Credit", 1, "", -1)
                cmbMOP.AddItem("Card", 2, "", -1)
                cmbMOP.AddItem("Mixed", 3, "", -1)
            Case Else
                cmbMOP.AddItem("Cash", 0, "", -1)
                cmbMOP.AddItem("Credit", 1, "", -1)
        End Select

        ' Parent 5 with tracking shows the destination cost centre only when cost centres are
        ' enabled, matching the destination list loaded for it earlier.
        If mytrans.BlnEnableTracking And mytrans.MParentVchTypeID = 5 Then

            If DCSApp.BlnCostCentre Then
                cboDestCostCentre.Visible = True
                lblDestCostCentre.Visible = True
                tlpDestCostCentre.Visible = True
            End If
        End If
        headingPanel.Refresh()

        ' The frame and background colours come from the user's settings, while the close button
        ' keeps fixed red tones.
        headingPanel.BackColor = My.Settings.MyTitlebarColor
        Windowframe.BackColor = My.Settings.MyTitlebarColor
        panelFrame.BackColor = My.Settings.MyTitlebarColor
        tlpmaintable.BackColor = My.Settings.MyBGColor

        WindowClose.BackColor = Color.MediumVioletRed
        WindowClose.FlatAppearance.MouseOverBackColor = Color.OrangeRed
        btnDelete.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
        btnCancel.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
        btnRefresh.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
        btnsettings.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor

        ' The loop starts at index 1, so the first sub-menu column keeps its width. Item code,
        ' name and batch columns fill and take 18, 22 and 15 percent of the grid width, so a
        ' 1000-pixel grid gives 180, 220 and 150. Expiry columns get 100 and all other columns 70,
        ' without fill.
        For intj = 1 To dgvSubMenu.Columns.Count - 1
            Select Case dgvSubMenu.Columns(intj).HeaderText.ToUpper
                Case "ITEMCODE", "ITEMCODEUNIQUE"
                    dgvSubMenu.Columns(intj).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(intj).Width = dgvSubMenu.Width * 0.18
                Case "ITEMNAME", "ITEMNAMEUNIQUE"
                    dgvSubMenu.Columns(intj).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(intj).Width = dgvSubMenu.Width * 0.22
                Case "BATCH", "BATCHUNIQUE"
                    dgvSubMenu.Columns(intj).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(intj).Width = dgvSubMenu.Width * 0.15
                Case "EXPIRY", "EXPIRYDATE"
                    dgvSubMenu.Columns(intj).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    dgvSubMenu.Columns(intj).Width = 100

                Case Else
                    dgvSubMenu.Columns(intj).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    dgvSubMenu.Columns(intj).Width = 70

            End Select
        Next

        ' The panel layout and the resize handler run last, after every visibility change.
        ' DoEvents first lets pending window messages run, so the handler works on the updated
        ' layout.
        ResizeItemPanel()

        Application.DoEvents()
        frmtransaction_Resize(Nothing, Nothing)
        ' Exit Sub stops normal completion from falling through into the error handler.
        Exit Sub
PrevError:
        ' Resume Next returns to the statement after the one that raised the error. A failed step
        ' leaves only that one setting undone, and every later step of the setup still runs.
        Resume Next
    End Sub
End Class
