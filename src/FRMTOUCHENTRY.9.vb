' Sets up the touch-screen voucher entry form for one voucher type before it is used. SetWindow
' first places the form, either docked inside frmMDIParent or as a free window. It then loads the
' voucher settings into mytrans, and from that point every visibility, enabling and layout
' decision reads mytrans together with the global DCSApp options. Along the way it registers the
' totals fields on the dgv calculator, fills the combo boxes from database queries, builds the
' item grid columns on the first pass, and picks the master and detail table names for the parent
' voucher type. Order matters throughout: FillVchTypeClass has to run before anything reads
' mytrans, and several controls are assigned more than once, so the last assignment is the one
' that counts. Runtime errors are routed to a handler that resumes at the next statement, so a
' failing step does not stop the rest of the setup.
Imports LinkIDs = InventoryBiz.frmtransaction.LinkIDs
Imports ToggleSwitch
Imports System.ComponentModel
Imports MessagingToolkit.Barcode
Imports BarcodeFree
Imports System.Drawing.Printing
Imports Microsoft.SqlServer.Server
Imports InventoryBiz.DCSTouchClass
Imports InventoryBiz.DALTouchMaster
Imports InventoryBiz.DALItemMaster.TouchItem
Imports System.Data.SqlClient
Imports Microsoft.ReportingServices
Imports System.Drawing


Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form
#Region "MDI Parent Management"


    ''' <summary>
    ''' Takes the voucher type ID, which ends up in mytrans and drives every later choice.
    ''' BlnOpenIndividual chooses between docking inside the MDI parent, which is the default, and a
    ''' parentless window sized like the parent. The method sets Visible to False early and does not
    ''' set it back anywhere in its own body.
    ''' </summary>
    Public Sub SetWindow(ByVal MVchTypeID As Long, Optional ByVal BlnOpenIndividual As Boolean = False)
        ' Unstructured error handling: a runtime error on any statement jumps to FormError, where
        ' Resume Next continues with the statement after the one that failed, so the remaining
        ' setup still runs.
        On Error GoTo FormError


        ' Keeps the chosen open mode in a form-level field so that code outside this method can
        ' tell how the form was opened.
        MblnBlnOpenIndividual = BlnOpenIndividual

        If BlnOpenIndividual = False Then

            ' Docked mode: the form becomes an MDI child, and its position is computed from the
            ' parent's client area rather than from the screen.
            Me.MdiParent = frmMDIParent
            ' Horizontal centring inside the MDI client area. For example, a client width of 1200
            ' and a form width of 800 gives cx = 200.
            Dim cx As Single = (frmMDIParent.ClientSize.Width - Me.Width) / 2
            ' Vertical centring lifted 30 pixels above the true centre. A client height of 800 and
            ' a form height of 600 gives cy = 100 - 30 = 70, and if the form is taller than the
            ' client the result goes negative.
            Dim cy As Single = (frmMDIParent.ClientSize.Height - Me.Height) / 2 - 30

            ' SetBounds takes integers, so the Single values are converted implicitly. An odd
            ' difference such as 201 / 2 = 100.5 is rounded to an integer position.
            Me.SetBounds(cx, cy, Me.Width, Me.Height)

        Else
            ' Standalone mode: detaching from the MDI parent lets the window be sized freely, and
            ' it takes the parent's outer width and height instead of being centred.
            Me.MdiParent = Nothing
            Me.Width = frmMDIParent.Width
            Me.Height = frmMDIParent.Height
        End If


        ' Kept hidden while the many layout changes below are applied.
        Me.Visible = False
        Me.Icon = frmMDIParent.Icon
        ' The voucher type ID has to be in mytrans before FillVchTypeClass, which fills the rest
        ' of mytrans for that ID. Every flag read later in this method comes from that call.
        mytrans.MVchTypeID = MVchTypeID
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)


        ' InitSmallGrid runs before the totals grid and the item grid are configured.
        InitSmallGrid()

        Dim MBatchCodecolor As Integer = mytrans.StrgridColor



        Dim strBatchCode As String = "TESTCODE"
        Dim dblRate As Double = 0
        Dim dblQty As Double = 0
        getBatchCodeFromWeighingMachine(strBatchCode, dblRate, dblQty, mytrans.StrBarCodeWeighingMachineValue, 1)
        ' The weighing-machine connection is opened only when the voucher settings enable it;
        ' otherwise it is left as it was.
        If mytrans.WM_BlnWeighingMachineEnabled Then
            OpenCloseWeighingmachine(True)
        End If
        ' Round-off mode 4 is the only value that lets the user type into the round-off box. Other
        ' nonzero modes still show the box (see the visibility lines further down) but keep it
        ' disabled.
        If mytrans.IntRoundOffMode = 4 Then
            txtRoundOff.Enabled = True
        Else
            txtRoundOff.Enabled = False
        End If


        ' Voucher numbering: a mode of zero or less locks both the number and its prefix, and
        ' modes 1 and 2 unlock both. Any other value, such as 3, falls through both branches and
        ' leaves the Enabled state the controls already had.
        If mytrans.Numberingmode <= 0 Then
            txtVchNo.Enabled = False
            txtvchnoPrefix.Enabled = False
        Else
            If mytrans.Numberingmode = 1 Then
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            ElseIf mytrans.Numberingmode = 2 Then
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            End If

        End If
        ' The payment-mode list is cleared before it is filled, so calling SetWindow again does
        ' not duplicate entries. The five entries always appear in this fixed order.
        cmbMOP.Items.Clear()
        cmbMOP.Items.Add("Cash")
        cmbMOP.Items.Add("Credit")
        cmbMOP.Items.Add("Card")
        cmbMOP.Items.Add("Mixed")
        cmbMOP.Items.Add("Counter")

        ' The other-expense label, text box and their layout panel are shown or hidden together
        ' from one voucher flag, so the panel does not leave an empty slot.
        lblOtherexpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        txtOtherExpense.Visible = mytrans.BLNSHOWOTHEREXPENSE
        tlpOtherExp.Visible = mytrans.BLNSHOWOTHEREXPENSE
        ' Agent and cost-centre pickers follow the global DCSApp options, not the voucher
        ' settings.
        cmbagent.Visible = (DCSApp.blnAgent)
        lblAgent.Visible = (DCSApp.blnAgent)
        cmbCostCentre.Visible = DCSApp.BlnCostCentre
        lblCostcentre.Visible = DCSApp.BlnCostCentre
        ' A tax mode of 0 hides the tax-mode picker; any other value shows it. The same test is
        ' repeated for the grid rows and totals fields below.
        cmbTaxMode.Visible = IIf(DCSApp.IntTaxmodeNONEVATGST = 0, False, True)
        lblTaxmode.Visible = IIf(DCSApp.IntTaxmodeNONEVATGST = 0, False, True)
        tlpNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        txtNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        lblNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        ' The price list is shown only when the voucher allows it and the global price-list option
        ' is on. Later lines assign this visibility twice more, and the last assignment decides.
        If mytrans.BLNSHOWPRICELIST = True Then
            cmbPriceList.Visible = DCSApp.BlnPriceList
            lblPriceList.Visible = DCSApp.BlnPriceList
        Else
            cmbPriceList.Visible = False
            lblPriceList.Visible = False

        End If

        ' The bill-type picker is shown only for global tax mode 3.
        If DCSApp.IntTaxmodeNONEVATGST = 3 Then
            cmbBillType.Visible = True
            lblBillType.Visible = True
        Else
            cmbBillType.Visible = False
            lblBillType.Visible = False
        End If
        ' Decimal places for the entry boxes come from the global settings: Gdecimal for money
        ' amounts and GQtydecimal for quantities.
        txtRate.DecimalPlaces = CInt(DCSApp.Gdecimal)
        TXTqTY.DecimalPlaces = DCSApp.GQtydecimal
        txtCashDiscount.DecimalPlaces = DCSApp.Gdecimal
        txtOtherExpense.DecimalPlaces = DCSApp.Gdecimal
        txtDiscAmount.DecimalPlaces = DCSApp.Gdecimal
        ' txtRateDiscPer is assigned three times in this group, so only its last assignment, from
        ' BLNENABLERATEDISCOUNT, takes effect. The free-quantity box simply stays hidden.
        txtFree.Visible = False
        txtRateDiscPer.Visible = False
        ' Bill-wise discount percent and discount amount each toggle a label, a box and a layout
        ' panel as a set, so each panel collapses with its contents.
        txtDiscper.Visible = mytrans.BlnBillWiseDisc
        lblDiscountPer.Visible = mytrans.BlnBillWiseDisc
        tlpDiscPer.Visible = mytrans.BlnBillWiseDisc
        txtDiscAmount.Visible = mytrans.BlnBillDiscAmtEntry
        lblDiscountAmount.Visible = mytrans.BlnBillDiscAmtEntry
        tlpDiscAmt.Visible = mytrans.BlnBillDiscAmtEntry
        txtRateDiscPer.Visible = mytrans.BlnItemWisePerDisc
        txtItemDiscPer.Visible = mytrans.BlnItemWisePerDisc
        txtRateDiscPer.Visible = mytrans.BLNENABLERATEDISCOUNT


        ' Changing the voucher date needs a per-voucher-type permission whose key is the type ID
        ' followed by "Key". For example, type 12 checks "12Key".
        dtpVchDate.Enabled = CheckUserPermission(UserActivity.DateChange, MVchTypeID & "Key")


        txtItemDiscAmount.Visible = mytrans.BlnItemWiseAmtDisc
        ' Any nonzero round-off mode shows the round-off row. Whether the box can be edited was
        ' already settled above, where only mode 4 enables it.
        txtRoundOff.Visible = mytrans.IntRoundOffMode <> 0
        lblRoundOff.Visible = mytrans.IntRoundOffMode <> 0
        tlpRoundOff.Visible = mytrans.IntRoundOffMode <> 0

        lblcashDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT
        txtCashDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT
        tlpCAshDiscount.Visible = mytrans.BLNENABLECASHDISCOUNT
        ' Gift vouchers apply only to the Sales parent type. The Else branch holds two statements
        ' joined by a colon, so for every other type the flag in mytrans is also forced to False,
        ' which feeds the row-height test a few lines below.
        If mytrans.MParentVchTypeID = InventoryVoucherTypes.Sales Then tlpGiftVoucher.Visible = mytrans.BLNAPPLYGIFTVOUCHER Else mytrans.BLNAPPLYGIFTVOUCHER = False : tlpGiftVoucher.Visible = False
        If mytrans.IntRoundOffMode = 0 And mytrans.BLNENABLECASHDISCOUNT = True Then

        End If

        ' Counts the visible TableLayoutPanelDCS children of the bottom flow panel. When none are
        ' counted, row 4 of the main table is collapsed to zero height.
        Dim CC As Integer = CountVisibleChildControls(Of DCSCustomControls.TableLayoutPanelDCS)(flpBottom)
        If CC = 0 Then
            tlbgrid.RowStyles(4).SizeType = SizeType.Absolute
            tlbgrid.RowStyles(4).Height = 0


        End If
        ' Runs after the collapse above, so it wins. With gift vouchers, cash discount or any
        ' positive round-off mode, row 4 is fixed at 60 pixels even if the count above was 0.
        If mytrans.BLNAPPLYGIFTVOUCHER = True Or mytrans.BLNENABLECASHDISCOUNT = True Or mytrans.IntRoundOffMode > 0 Then
            tlbgrid.RowStyles(4).SizeType = SizeType.Absolute
            tlbgrid.RowStyles(4).Height = 60


        End If
        ' The same collapse for the numeric pad: row 6 gets zero height when the button flow panel
        ' has no visible buttons.
        CC = CountVisibleChildControls(Of System.Windows.Forms.Button)(flpButtons)
        If CC = 0 Then

            tlpNumericPad.RowStyles(6).SizeType = SizeType.Absolute
            tlpNumericPad.RowStyles(6).Height = 0
        End If
        ' The window title is the voucher type name loaded into mytrans.
        Me.Text = mytrans.MVchType

        ' Links the dgv totals calculator to the dgvCalculation grid before its columns are
        ' rebuilt and its fields registered.
        dgv.GridName = dgvCalculation
        btn3.Visible = False
        btn4.Visible = False
        btn5.Visible = False

        ' The totals grid's columns are cleared and re-added in a fixed order, btn1 to btn5. Only
        ' btn1 and btn2 stay visible, and btn2 is right-aligned for amounts.
        dgvCalculation.Columns.Clear()
        dgvCalculation.Columns.Add(btn1)
        btn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btn2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        dgvCalculation.Columns.Add(btn2)
        dgvCalculation.Columns.Add(btn3)
        dgvCalculation.Columns.Add(btn4)
        dgvCalculation.Columns.Add(btn5)
        dgvCalculation.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)


        ' Registers the totals fields. Each call passes a LinkIDs name as key, a number, a
        ' formula-like caption, a label and a trailing Boolean. That Boolean is worked out here
        ' from the voucher settings and the tax mode.
        dgv.AddField(LinkIDs.QtyTotal.ToString, 1, "Sum(Qty)", "Sum(Qty)", mytrans.blnCalcQtyTotal)
        dgv.AddField(LinkIDs.GrossAmt.ToString, 4, "TaxableRate*Qty", "TaxableRate*Qty", mytrans.blnCalcGrossAmt)
        dgv.AddField(LinkIDs.GrossAfterRateDiscount.ToString, 5, "TaxableRateAfterRateDiscount*Qty", "TaxableRateAfterRateDiscount*Qty", mytrans.blnCalcGrossAfterRateDiscount)
        dgv.AddField(LinkIDs.RateDiscountTotal.ToString, 6, "Sum(RateDiscountAmount)", "Sum(RateDiscountAmount", mytrans.blnCalcRateDiscountTotal)
        dgv.AddField(LinkIDs.GrossAfterBillDiscount.ToString, 7, "taxable ValueAfter BillDisc", "taxable ValueAfter BillDisc", mytrans.blnCalcGrossAfterBillDiscount)
        dgv.AddField(LinkIDs.GrossAfterItemDiscount.ToString, 8, "GrossAfterItemDiscount", "GrossAfterItemDiscount", mytrans.blnCalcGrossAfterItemDiscount)
        dgv.AddField(LinkIDs.ItemDiscountTotal.ToString, 9, "Sum(ItemDiscount)", "Sum(ItemDiscount)", mytrans.blnCalcItemDiscountTotal)
        ' With tax mode 0 the taxable and non-taxable totals are switched off in mytrans itself.
        ' This has to run before the two AddField calls that read those flags, and the change
        ' stays in mytrans for any later reader.
        If DCSApp.IntTaxmodeNONEVATGST = 0 Then
            mytrans.blnCalcTaxableAmount = False
            mytrans.blnCalcNonTaxableAmount = False
            mytrans.blnCalcTaxableAmount = False
        End If

        dgv.AddField(LinkIDs.TaxableAmount.ToString, 10, "TaxableValue After All discounts", "TaxableValue After All discounts", mytrans.blnCalcTaxableAmount)


        dgv.AddField(LinkIDs.NonTaxableAmount.ToString, 11, "Non TaxableValue After All discounts", "Non TaxableValue After All discounts", mytrans.blnCalcNonTaxableAmount)


        dgv.AddField(LinkIDs.TaxAmount.ToString, 12, "Sum(TaxAmount)", "TaxTotal", mytrans.blnCalcTaxAmount)
        ' blnCalcVatFields is True only for tax mode 2. Modes 0 and 1 set it False explicitly, and
        ' any other mode, such as 3, keeps the False it was declared with.
        Dim blnCalcVatFields As Boolean = False
        If DCSApp.IntTaxmodeNONEVATGST = 1 Or DCSApp.IntTaxmodeNONEVATGST = 0 Then
            blnCalcVatFields = False
        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
            blnCalcVatFields = True

        End If


        ' VAT total and the GST-style fields are inverses. With blnCalcVatFields True (mode 2),
        ' VatTotal is passed False, and INTERSTATE, CGST, SGST, IGST and the cess fields take
        ' their mytrans flags. With it False (mode 1), VatTotal takes mytrans.blnCalcVatTotal and
        ' all of those fields are passed False.
        dgv.AddField(LinkIDs.VatTotal.ToString, 16, "Sum(VAT Amount)", "VAT Amount", IIf(blnCalcVatFields = True, False, mytrans.blnCalcVatTotal))

        dgv.AddField(LinkIDs.INTERSTATE.ToString, cSGST, "INTERSTATE", "INTERSTATE", IIf(blnCalcVatFields = True, mytrans.blnCalcINTERSTATE, False))
        ' GSTType has no voucher flag of its own: it is on exactly when blnCalcVatFields is True.
        dgv.AddField(LinkIDs.GSTType.ToString, cIGST, "GSTType", "GSTType", IIf(blnCalcVatFields = True, True, False))
        dgv.AddField(LinkIDs.CGST.ToString, 13, "Sum(GST)", "CGST", IIf(blnCalcVatFields = True, mytrans.blnCalcCGST, False))
        dgv.AddField(LinkIDs.SGST.ToString, 14, "Sum(SGST)", "SGST", IIf(blnCalcVatFields = True, mytrans.blnCalcSGST, False))
        dgv.AddField(LinkIDs.IGST.ToString, 15, "Sum(IGST)", "IGST", IIf(blnCalcVatFields = True, mytrans.blnCalcIGST, False))
        dgv.AddField(LinkIDs.CessAmount.ToString, 17, "Sum(CessAmount)", "CessAmount", IIf(blnCalcVatFields = True, mytrans.blnCalcCessAmount, False))
        dgv.AddField(LinkIDs.FloodCessTotal.ToString, 19, "Sum(FloodCessAmount)", "FloodCessAmount", IIf(blnCalcVatFields = True, mytrans.blnfloodCessTot, False))
        dgv.AddField(LinkIDs.QtyCompCessAmount.ToString, 18, "Sum(QtyCompCessAmount)", "QtyCompCessAmount", IIf(blnCalcVatFields = True, mytrans.blnCalcQtyCompCessAmount, False))
        dgv.AddField(LinkIDs.NetAmount.ToString, ctax, "Sum(NetAmount)", "netAmount", mytrans.blnCalcNetAmount)


        ' The agent commission mode field reuses the commission flag, so the two are always
        ' registered as on together or off together.
        dgv.AddField(LinkIDs.AgentCommission.ToString, 2, "Sum(AgentCommission)", "AgentCommission", mytrans.blnCalcAgentCommission)
        dgv.AddField(LinkIDs.AgentCommissionMode.ToString, cAPRate, "None,BillWise,ItemWise", "AgentCommissionMode", mytrans.blnCalcAgentCommission)
        dgv.AddField(LinkIDs.Coolie.ToString, 3, "Sum(Coolie)", "Coolie", mytrans.blnCalcCoolie)
        dgv.AddField(LinkIDs.Savings.ToString, cCGST, "Sum(Savings)", "blnShowSavings", mytrans.BlnShowSavings)
        ' The MRP value total is registered with a fixed True, whatever the voucher settings say.
        dgv.AddField(LinkIDs.MRPValue.ToString, cCGST, "Sum(MRP*QTY)", "blnMRPVALUE", True)

        ' The rate box can be edited only when the voucher allows editing the sale rate. The Rate
        ' grid column and the rate button below follow the same flag.
        txtRate.Enabled = mytrans.BLNEDITSALERATE
        DtpEffectiveDate.Visible = mytrans.blnShowEfectiveDate
        lblEffectiveDate.Visible = mytrans.blnShowEfectiveDate

        ' Price list entries: row 0 of DCSApp.Pricelist is always added with ID 1. Rows 1 to 5 are
        ' added with IDs 2 to 6 only when Val of their third column is positive.
        cmbPriceList.AddItem(DCSApp.Pricelist(0, 0), 1, "")

        ' Val returns 0 for non-numeric text, so such a row is skipped. IDs keep the row + 1
        ' mapping even with gaps: if only rows 0 and 3 qualify, the list holds IDs 1 and 4.
        If (Val(DCSApp.Pricelist(1, 2)) > 0) Then
            cmbPriceList.AddItem(DCSApp.Pricelist(1, 0), 2, "")
        End If
        If (Val(DCSApp.Pricelist(2, 2)) > 0) Then
            cmbPriceList.AddItem(DCSApp.Pricelist(2, 0), 3, "")
        End If
        If (Val(DCSApp.Pricelist(3, 2)) > 0) Then
            cmbPriceList.AddItem(DCSApp.Pricelist(3, 0), 4, "")
        End If
        If (Val(DCSApp.Pricelist(4, 2)) > 0) Then
            cmbPriceList.AddItem(DCSApp.Pricelist(4, 0), 5, "")
        End If
        If (Val(DCSApp.Pricelist(5, 2)) > 0) Then
            cmbPriceList.AddItem(DCSApp.Pricelist(5, 0), 6, "")
        End If

        ' Selects the first entry, which is always row 0 because it is added unconditionally.
        cmbPriceList.SelectedIndex = 0
        ' The state list is limited to the configured country, whose ID is concatenated straight
        ' into the query text.
        loadcontrol(cmbStateCode, "select StateID,State from tblStates where CountryID=" & DCSApp.CountryID & " Order by State")
        loadcontrol(cmbagent, "select AgentID,AgentName from tblAgent Order by AgentName")
        ' With cost centres enabled, the list comes from the database. strPrimaryCCIDS is appended
        ' after "where 1=1", so it has to start with its own connector such as " and ...". With
        ' cost centres disabled, the combo gets a single <NONE> entry with ID 1.
        If DCSApp.BlnCostCentre = True Then
            loadcontrol(cmbCostCentre, "select CCID,CCName from tblCostCentre where 1=1" & mytrans.strPrimaryCCIDS & " Order by CCName")
        Else
            cmbCostCentre.AddItem("<NONE>", 1, "")
        End If
        ' Staff list: only employees flagged as sales staff, sorted by name.
        loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ")
        ' Tax modes come from active rows in SortNo order. A third column, CalculationID, is
        ' loaded along with the ID and the name.
        loadcontrol(cmbTaxMode, "select taxmodeID,TaxMode,CalculationID from tblTaxMode where ActiveStatus=1 oRDER BY SortNo")
        ' strSlipCondition has no initializer, so branches that do not assign it leave it Nothing.
        ' Concatenating Nothing adds no text, so the print-scheme query below then has no
        ' isBarcode filter.
        Dim strSlipCondition As String
        Select Case mytrans.MParentVchTypeID

            ' Sales, sales return and ESale hide report schemes whose isBarcode is 1. Purchase
            ' types and Creditnote get no filter, while Contra, Receipt, Payment and debitnote get
            ' the same filter as sales.
            Case InventoryVoucherTypes.Sales, InventoryVoucherTypes.SalesReturn, InventoryVoucherTypes.ESale
                strSlipCondition = " and isBarcode<>1"
            Case InventoryVoucherTypes.Purchase, InventoryVoucherTypes.PurchaseReturn

            Case InventoryVoucherTypes.Contra, InventoryVoucherTypes.Receipt, InventoryVoucherTypes.Payment, InventoryVoucherTypes.debitnote, InventoryVoucherTypes.Creditnote
                If mytrans.MParentVchTypeID = InventoryVoucherTypes.Creditnote Then
                Else
                    strSlipCondition = " and isBarcode<>1"
                End If
            Case InventoryVoucherTypes.Order

            Case InventoryVoucherTypes.PackingSlip

            Case InventoryVoucherTypes.DeliveryNote

            Case InventoryVoucherTypes.Repair

            Case InventoryVoucherTypes.ProductionRecipe

            Case InventoryVoucherTypes.ProductionSlips

            Case InventoryVoucherTypes.OrderProcessing

            Case InventoryVoucherTypes.WOEstimates

            Case InventoryVoucherTypes.HireCharges

            Case InventoryVoucherTypes.Project

            Case InventoryVoucherTypes.ProjectDetails

        End Select
        ' Print schemes for this voucher type, with the isBarcode flag as a third column and the
        ' optional filter built above.
        loadcontrol(cmbPrintScheme1, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & strSlipCondition & " order by ReportName")


        ' The second print-scheme combo holds only a <NONE> entry with ID 0.
        cmbPrintScheme2.AddItem("<NONE>", 0, 0)

        ' When fewer than three schemes are loaded, default reports are created for this voucher
        ' type and the same query is run again, so the combo shows the new rows.
        If cmbPrintScheme1.Items.Count < 3 Then
            Call createDeaultPrint(mytrans.MVchTypeID)
            loadcontrol(cmbPrintScheme1, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & strSlipCondition & " order by ReportName")
        End If


        ' The item grid columns are built only while the grid has fewer than cNetAmount columns. A
        ' later call finds them present and skips this block. The columns are added in a fixed
        ' sequence, and the numeric indexes used further down (3 Barcode, 4 Expiry, 5 Unit, 6
        ' SerialNo, 7 Qty and so on) depend on that sequence.
        If dgvItem.Columns.Count < cNetAmount Then
            ' Each column's DataPropertyName matches a field name, so a bound source fills it by
            ' name. Name is what code uses to look a column up, for example "Unit" and
            ' "ButtonDeleteColumn" below.
            Dim SLNo As New DataGridViewTextBoxColumn
            SLNo.HeaderText = "SlNo"
            SLNo.DataPropertyName = "SlNo"
            SLNo.HeaderText = "SlNo"
            SLNo.Name = "SLNo"
            SLNo.ReadOnly = True
            SLNo.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(SLNo)

            Dim ItemCode As New DataGridViewTextBoxColumn
            ItemCode.HeaderText = "ItemCode"
            ItemCode.DataPropertyName = "ItemCode"
            ItemCode.Name = "ItemCode"
            ItemCode.ReadOnly = True
            ItemCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ItemCode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemCode.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(ItemCode)

            Dim ItemName As New DataGridViewTextBoxColumn
            ItemName.HeaderText = "ItemName"
            ItemName.DataPropertyName = "ItemName"
            ItemName.HeaderText = "ItemName"
            ItemName.Name = "ItemName"
            ItemName.ReadOnly = True
            ItemName.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemName.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemName.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Item names wrap within the cell instead of being cut off, and their background
            ' colour sets them apart from the numeric columns.
            ItemName.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ItemName.DefaultCellStyle.BackColor = Color.AntiqueWhite
            dgvItem.Columns.Add(ItemName)

            Dim BarCode As New DataGridViewTextBoxColumn
            BarCode.HeaderText = "Barcode"
            BarCode.DataPropertyName = "Barcode"
            BarCode.Name = "Barcode"
            BarCode.ReadOnly = True
            BarCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            BarCode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The barcode column's initial visibility follows the global batch-code option, and it
            ' is set again after the block.
            BarCode.Visible = DCSApp.blnBatchCode
            BarCode.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(BarCode)

            Dim Expiry As New DataGridViewTextBoxColumn
            Expiry.HeaderText = "Expiry"
            Expiry.DataPropertyName = "Expiry"
            Expiry.HeaderText = "Expiry"
            Expiry.Name = "Expiry"
            Expiry.ReadOnly = True
            Expiry.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Expiry.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            Expiry.SortMode = DataGridViewColumnSortMode.NotSortable

            Expiry.Visible = False
            dgvItem.Columns.Add(Expiry)

            Dim unit As New DataGridViewTextBoxColumn
            unit.HeaderText = "Unit"
            unit.DataPropertyName = "Unit"
            unit.HeaderText = "Unit"
            unit.Name = "Unit"
            unit.ReadOnly = True
            unit.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            unit.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            unit.SortMode = DataGridViewColumnSortMode.NotSortable

            unit.Visible = False
            dgvItem.Columns.Add(unit)

            Dim SerialNo As New DataGridViewTextBoxColumn
            SerialNo.HeaderText = "SerialNo"
            SerialNo.DataPropertyName = "SerialNo"
            SerialNo.HeaderText = "SerialNo"
            SerialNo.Name = "SerialNo"
            SerialNo.ReadOnly = True
            SerialNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            SerialNo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            SerialNo.SortMode = DataGridViewColumnSortMode.NotSortable

            dgvItem.Columns.Add(SerialNo)
            SerialNo.Visible = False


            Dim Qty As New DataGridViewTextBoxColumn
            Qty.HeaderText = "Qty"
            Qty.DataPropertyName = "Qty"
            Qty.HeaderText = "Qty"
            Qty.Name = "Qty"
            Qty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Qty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Standard numeric format with the global quantity decimals. A setting of 3 gives
            ' "n3", so 1234.5 displays as 1,234.500 with group separators.
            Qty.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
            Qty.SortMode = DataGridViewColumnSortMode.NotSortable
            ' With Double as the value type, the cell holds a number rather than text, so the
            ' format string above applies.
            Qty.ValueType = GetType(System.Double)
            dgvItem.Columns.Add(Qty)

            Dim Free As New DataGridViewTextBoxColumn
            Free.HeaderText = "Free"
            Free.DataPropertyName = "Free"
            Free.HeaderText = "Free"
            Free.Name = "Free"
            Free.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Free.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Free.Visible = mytrans.BLNSHOWFREEQUANTITY
            Free.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(Free)

            Dim Rate As New DataGridViewTextBoxColumn
            Rate.HeaderText = "Rate"
            Rate.DataPropertyName = "Rate"
            Rate.HeaderText = "Rate"
            Rate.Name = "Rate"
            Rate.SortMode = DataGridViewColumnSortMode.NotSortable
            Rate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Rate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Rate cells use the money decimals, for example "n2" shows 10 as 10.00.
            Rate.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            Rate.ValueType = GetType(System.Double)
            dgvItem.Columns.Add(Rate)
            Rate.ReadOnly = False
            ' The Rate cells start editable and are locked again when the voucher forbids editing
            ' the sale rate.
            If Not mytrans.BLNEDITSALERATE Then Rate.ReadOnly = True

            Dim cRate As New DataGridViewTextBoxColumn
            cRate.HeaderText = "cRate"
            cRate.DataPropertyName = "cRate"
            cRate.HeaderText = "cRate"
            cRate.Name = "cRate"
            cRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            cRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvItem.Columns.Add(cRate)


            Dim cRateWithTax As New DataGridViewTextBoxColumn
            cRateWithTax.HeaderText = "cRateWithTax"
            cRateWithTax.DataPropertyName = "cRateWithTax"
            cRateWithTax.HeaderText = "cRateWithTax"
            cRateWithTax.Name = "cRateWithTax"
            cRateWithTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            cRateWithTax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            cRateWithTax.Visible = False


            dgvItem.Columns.Add(cRateWithTax)

            Dim MRP As New DataGridViewTextBoxColumn
            MRP.HeaderText = "MRP"
            MRP.DataPropertyName = "MRP"
            MRP.HeaderText = "MRP"
            MRP.Name = "MRP"
            MRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MRP.Visible = False
            MRP.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(MRP)

            Dim RateDiscount As New DataGridViewTextBoxColumn
            RateDiscount.HeaderText = "RateDiscount"
            RateDiscount.DataPropertyName = "RateDiscount"
            RateDiscount.HeaderText = "RateDiscount"
            RateDiscount.Name = "RateDiscount"
            RateDiscount.Visible = False
            ' When offers are applied, the rate discount column becomes read-only and cannot be
            ' typed over.
            If mytrans.BLNAPPLYOFFER = True Then
                RateDiscount.ReadOnly = True

            End If
            RateDiscount.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(RateDiscount)

            Dim GrossAmount As New DataGridViewTextBoxColumn
            GrossAmount.HeaderText = "GrossAmount"
            GrossAmount.DataPropertyName = "GrossAmount"
            GrossAmount.HeaderText = "GrossAmount"
            GrossAmount.Name = "GrossAmount"
            GrossAmount.Visible = False
            GrossAmount.ReadOnly = True
            GrossAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(GrossAmount)

            Dim DiscPer As New DataGridViewTextBoxColumn
            DiscPer.HeaderText = "DiscPer"
            DiscPer.DataPropertyName = "DiscPer"
            DiscPer.HeaderText = "DiscPer"
            DiscPer.Name = "DiscPer"
            DiscPer.Visible = False
            DiscPer.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(DiscPer)


            Dim DiscAmount As New DataGridViewTextBoxColumn
            DiscAmount.HeaderText = "DiscAmt"
            DiscAmount.DataPropertyName = "DiscAmt"
            DiscAmount.HeaderText = "DiscAmt"
            DiscAmount.Name = "DiscAmount"
            DiscAmount.Visible = False
            DiscAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(DiscAmount)

            Dim BilllDiscount As New DataGridViewTextBoxColumn
            BilllDiscount.HeaderText = "BillDisc"
            BilllDiscount.DataPropertyName = "BillDisc"
            BilllDiscount.HeaderText = "BillDisc"
            BilllDiscount.Name = "BillDisc"

            BilllDiscount.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(BilllDiscount)
            BilllDiscount.Visible = False


            Dim Taxable As New DataGridViewTextBoxColumn
            Taxable.HeaderText = "Taxable"
            Taxable.DataPropertyName = "Taxable"
            Taxable.HeaderText = "Taxable"
            Taxable.Name = "Taxable"
            Taxable.Visible = False
            Taxable.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(Taxable)

            Dim TaxPer As New DataGridViewTextBoxColumn
            TaxPer.HeaderText = "TaxPer"
            TaxPer.DataPropertyName = "TaxPer"
            TaxPer.HeaderText = "TaxPer"
            TaxPer.Name = "TaxPer"
            TaxPer.SortMode = DataGridViewColumnSortMode.NotSortable
            ' TaxPer and Tax start visible, but the visibility pass after the button columns hides
            ' them.
            TaxPer.Visible = True
            dgvItem.Columns.Add(TaxPer)


            Dim Tax As New DataGridViewTextBoxColumn
            Tax.HeaderText = "Tax"
            Tax.DataPropertyName = "Tax"
            Tax.HeaderText = "Tax"
            Tax.Name = "Tax"
            Tax.Visible = True
            Tax.SortMode = DataGridViewColumnSortMode.NotSortable
            Tax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Tax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvItem.Columns.Add(Tax)

            Dim IGST As New DataGridViewTextBoxColumn
            IGST.HeaderText = "IGST"
            IGST.DataPropertyName = "IGST"
            IGST.HeaderText = "IGST"
            IGST.Name = "IGST"
            IGST.Visible = False
            IGST.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(IGST)


            Dim SGST As New DataGridViewTextBoxColumn
            SGST.HeaderText = "SGST"
            SGST.DataPropertyName = "SGST"
            SGST.HeaderText = "SGST"
            SGST.Name = "SGST"
            SGST.Visible = False
            SGST.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(SGST)

            Dim CGST As New DataGridViewTextBoxColumn
            CGST.HeaderText = "CGST"
            CGST.DataPropertyName = "CGST"
            CGST.HeaderText = "CGST"
            CGST.Name = "CGST"
            CGST.Visible = False
            CGST.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(CGST)


            Dim APRate As New DataGridViewTextBoxColumn
            APRate.HeaderText = "APRate"
            APRate.DataPropertyName = "APRate"
            APRate.HeaderText = "APRate"
            APRate.Name = "APRate"
            APRate.Visible = False
            APRate.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(APRate)

            Dim NetAmount As New DataGridViewTextBoxColumn
            NetAmount.HeaderText = "NetAmount"
            NetAmount.DataPropertyName = "NetAmount"
            NetAmount.HeaderText = "NetAmount"
            NetAmount.Name = "NetAmount"
            NetAmount.ReadOnly = True
            NetAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            NetAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            NetAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(NetAmount)

            Dim ItemID As New DataGridViewTextBoxColumn
            ItemID.HeaderText = "ItemID"
            ItemID.DataPropertyName = "ItemID"
            ItemID.HeaderText = "ItemID"
            ItemID.Name = "ItemID"

            dgvItem.Columns.Add(ItemID)
            Dim RateInclusive As New DataGridViewTextBoxColumn
            RateInclusive.HeaderText = "RateInclusive"
            RateInclusive.DataPropertyName = "RateInclusive"
            RateInclusive.HeaderText = "RateInclusive"
            RateInclusive.Name = "RateInclusive"
            RateInclusive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            RateInclusive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvItem.Columns.Add(RateInclusive)



            Dim PRate As New DataGridViewTextBoxColumn
            PRate.HeaderText = "PRate"
            PRate.DataPropertyName = "PRate"
            PRate.HeaderText = "PRate"
            PRate.Name = "PRate"

            PRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            PRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvItem.Columns.Add(PRate)


            Dim GrossValueAfterRateDiscount As New DataGridViewTextBoxColumn
            GrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
            GrossValueAfterRateDiscount.DataPropertyName = "GrossValueAfterRateDiscount"
            GrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
            GrossValueAfterRateDiscount.Name = "GrossValueAfterRateDiscount"
            GrossValueAfterRateDiscount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrossValueAfterRateDiscount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            GrossValueAfterRateDiscount.Visible = False
            dgvItem.Columns.Add(GrossValueAfterRateDiscount)

            Dim NontaxableAmount As New DataGridViewTextBoxColumn
            NontaxableAmount.HeaderText = "NontaxableAmount"
            NontaxableAmount.DataPropertyName = "NontaxableAmount"
            NontaxableAmount.HeaderText = "NontaxableAmount"
            NontaxableAmount.Name = "NontaxableAmount"
            NontaxableAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            NontaxableAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

            NontaxableAmount.Visible = False
            dgvItem.Columns.Add(NontaxableAmount)


            Dim CCessPer As New DataGridViewTextBoxColumn
            CCessPer.HeaderText = "CCessPer"
            CCessPer.DataPropertyName = "CCessPer"
            CCessPer.HeaderText = "CCessPer"
            CCessPer.Name = "CCessPer"
            CCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            CCessPer.Visible = False
            dgvItem.Columns.Add(CCessPer)


            Dim CompCessQty As New DataGridViewTextBoxColumn
            CompCessQty.HeaderText = "CompCessQty"
            CompCessQty.DataPropertyName = "CompCessQty"
            CompCessQty.HeaderText = "CompCessQty"
            CompCessQty.Name = "CompCessQty"
            CompCessQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CompCessQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            CompCessQty.Visible = False

            dgvItem.Columns.Add(CompCessQty)

            Dim floodCessPer As New DataGridViewTextBoxColumn
            floodCessPer.HeaderText = "floodCessPer"
            floodCessPer.DataPropertyName = "floodCessPer"
            floodCessPer.HeaderText = "floodCessPer"
            floodCessPer.Name = "floodCessPer"
            floodCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            floodCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            floodCessPer.Visible = False
            dgvItem.Columns.Add(floodCessPer)

            Dim FloodCessAmt As New DataGridViewTextBoxColumn
            FloodCessAmt.HeaderText = "FloodCessAmt"
            FloodCessAmt.DataPropertyName = "FloodCessAmt"
            FloodCessAmt.HeaderText = "FloodCessAmt"
            FloodCessAmt.Name = "FloodCessAmt"
            FloodCessAmt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            FloodCessAmt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            FloodCessAmt.Visible = False
            dgvItem.Columns.Add(FloodCessAmt)

            Dim StockMRP As New DataGridViewTextBoxColumn
            StockMRP.HeaderText = "StockMRP"
            StockMRP.DataPropertyName = "StockMRP"
            StockMRP.HeaderText = "StockMRP"
            StockMRP.Name = "StockMRP"
            StockMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            StockMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            StockMRP.Visible = False
            dgvItem.Columns.Add(StockMRP)


            Dim IagentCommPer As New DataGridViewTextBoxColumn
            IagentCommPer.HeaderText = "IagentCommPer"
            IagentCommPer.DataPropertyName = "IagentCommPer"
            IagentCommPer.HeaderText = "IagentCommPer"
            IagentCommPer.Name = "IagentCommPer"
            IagentCommPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            IagentCommPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            IagentCommPer.Visible = False
            dgvItem.Columns.Add(IagentCommPer)
            Dim IColieAmount As New DataGridViewTextBoxColumn
            IColieAmount.HeaderText = "IColieAmount"
            IColieAmount.DataPropertyName = "IColieAmount"
            IColieAmount.HeaderText = "IColieAmount"
            IColieAmount.Name = "IColieAmount"
            IColieAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            IColieAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            IColieAmount.Visible = False

            dgvItem.Columns.Add(IColieAmount)


            Dim BlnOfferItem As New DataGridViewTextBoxColumn
            BlnOfferItem.HeaderText = "BlnOfferItem"
            BlnOfferItem.DataPropertyName = "BlnOfferItem"
            BlnOfferItem.HeaderText = "BlnOfferItem"
            BlnOfferItem.Name = "BlnOfferItem"
            BlnOfferItem.Visible = False
            dgvItem.Columns.Add(BlnOfferItem)

            Dim Offer As New DataGridViewTextBoxColumn
            Offer.HeaderText = "Offer"
            Offer.DataPropertyName = "Offer"
            Offer.HeaderText = "Offer"
            Offer.Name = "Offer"
            Offer.Visible = mytrans.BLNAPPLYOFFER
            Offer.Visible = False
            dgvItem.Columns.Add(Offer)


            Dim CategoryID As New DataGridViewTextBoxColumn
            CategoryID.HeaderText = "CategoryID"
            CategoryID.DataPropertyName = "CategoryID"
            CategoryID.HeaderText = "CategoryID"
            CategoryID.Name = "CategoryID"
            CategoryID.Visible = False
            dgvItem.Columns.Add(CategoryID)

            Dim OldItem As New DataGridViewTextBoxColumn
            OldItem.HeaderText = "OldItem"
            OldItem.DataPropertyName = "OldItem"
            OldItem.HeaderText = "OldItem"
            OldItem.Name = "OldItem"
            OldItem.Visible = False
            dgvItem.Columns.Add(OldItem)

            Dim MinRate As New DataGridViewTextBoxColumn
            MinRate.HeaderText = "MinRate"
            MinRate.DataPropertyName = "MinRate"
            MinRate.HeaderText = "MinRate"
            MinRate.Name = "MinRate"
            MinRate.Visible = False
            dgvItem.Columns.Add(MinRate)

            Dim MaxRate As New DataGridViewTextBoxColumn
            MaxRate.HeaderText = "MaxRate"
            MaxRate.DataPropertyName = "MaxRate"
            MaxRate.HeaderText = "MaxRate"
            MaxRate.Name = "MaxRate"
            MaxRate.Visible = False
            dgvItem.Columns.Add(MaxRate)

            Dim RateDummy As New DataGridViewTextBoxColumn
            RateInclusive.HeaderText = "RateDummy"
            RateInclusive.DataPropertyName = "RateDummy"
            RateInclusive.HeaderText = "RateDummy"
            RateInclusive.Name = "RateDummy"
            RateDummy.Visible = False
            dgvItem.Columns.Add(RateDummy)
            dgvItem.Refresh()
            ' Action buttons are appended after all data columns. Inserting at ColumnCount places
            ' each one last, just as Add would.
            Dim ButtonEditColumn As New DataGridViewButtonColumn()
            ButtonEditColumn.FlatStyle = FlatStyle.Flat

            ' With UseColumnTextForButtonValue set, every row shows the column's Text ("+", "-" or
            ' "*") instead of a cell value.
            ButtonEditColumn.UseColumnTextForButtonValue = True
            ButtonEditColumn.CellTemplate.Style.BackColor = Color.Green
            ButtonEditColumn.HeaderText = "Add"
            ButtonEditColumn.Text = "+"
            ButtonEditColumn.Name = “ButtonEditColumn”
            dgvItem.Columns.Insert(dgvItem.ColumnCount, ButtonEditColumn)
            ButtonEditColumn.Visible = True
            ' AutoSizeMode None is needed for the fixed Width of 100 to stay instead of being
            ' recalculated.
            ButtonEditColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ButtonEditColumn.Width = 100


            Dim ButtonminusColumn As New DataGridViewButtonColumn()
            ButtonminusColumn.FlatStyle = FlatStyle.Flat

            ButtonminusColumn.UseColumnTextForButtonValue = True
            ButtonminusColumn.HeaderText = "Minus"
            ButtonminusColumn.Text = "-"
            dgvItem.Columns.Insert(dgvItem.ColumnCount, ButtonminusColumn)
            ButtonminusColumn.Name = “ButtonminusColumn”
            ButtonminusColumn.Visible = True
            ButtonminusColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ButtonminusColumn.Width = cStockMRP
            ButtonminusColumn.CellTemplate.Style.BackColor = Color.CadetBlue


            Dim ButtondeleteColumn As New DataGridViewButtonColumn
            ButtondeleteColumn.UseColumnTextForButtonValue = True
            ButtondeleteColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ButtondeleteColumn.Width = cStockMRP
            ButtondeleteColumn.FlatStyle = FlatStyle.Flat
            ButtondeleteColumn.CellTemplate.Style.BackColor = Color.Red
            ButtondeleteColumn.HeaderText = "Delete"
            ButtondeleteColumn.Text = "*"
            ButtondeleteColumn.Name = “ButtonDeleteColumn”
            ButtondeleteColumn.HeaderText = "Delete"
            ButtondeleteColumn.Visible = True
            dgvItem.Columns.Insert(dgvItem.ColumnCount, ButtondeleteColumn)

            ' A second button column named "OldItem" is added and kept hidden. Its Text is the
            ' same word as its name.
            Dim oldItemcol As New DataGridViewButtonColumn
            oldItemcol.Width = 10
            oldItemcol.UseColumnTextForButtonValue = True
            oldItemcol.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            oldItemcol.FlatStyle = FlatStyle.Standard


            oldItemcol.CellTemplate.Style.BackColor = Color.Red
            oldItemcol.Text = "OldItem"
            oldItemcol.Name = “OldItem”
            oldItemcol.Visible = False
            dgvItem.Columns.Add(oldItemcol)
            ' Final visibility pass for the columns just created. These lines run after the column
            ' definitions, so their values override the earlier ones; for example APRate ends up
            ' visible and TaxPer and Tax end up hidden.
            Qty.DataPropertyName = "Qty"
            Free.HeaderText = "Free"
            Rate.DataPropertyName = "Rate"
            MRP.DataPropertyName = "MRP"
            RateDiscount.HeaderText = "RateDiscount"
            APRate.Visible = True
            GrossAmount.HeaderText = "GrossAmount"
            APRate.Visible = True
            PRate.Visible = False
            cRate.Visible = False
            cRateWithTax.Visible = False
            DiscPer.Visible = False
            DiscAmount.Visible = False
            BilllDiscount.Visible = False
            Taxable.Visible = False
            TaxPer.Visible = False
            Tax.Visible = False
            IGST.Visible = False
            SGST.Visible = False
            CGST.Visible = False
            ItemID.Visible = False
            RateInclusive.Visible = False
            RateDummy.Visible = False
            ' Barcode and Expiry are both tied to the batch-code option here. The index-based
            ' lines after this block run later, and they switch column 4 (Expiry) by the expiry
            ' option instead.
            BarCode.Visible = DCSApp.blnBatchCode
            Expiry.Visible = DCSApp.blnBatchCode
        End If


        '' ''hide controls
        CALCTOTAL()
        ' The cost-centre, price-list and tax-mode visibility is applied again after the grid
        ' setup. The price-list pair is assigned once more near the end, and that last assignment
        ' is what holds.
        cmbCostCentre.Visible = DCSApp.BlnCostCentre
        lblCostcentre.Visible = DCSApp.BlnCostCentre
        'rate
        cmbPriceList.Visible = DCSApp.BlnPriceList
        lblPriceList.Visible = DCSApp.BlnPriceList
        cmbTaxMode.Visible = IIf(DCSApp.IntTaxmodeNONEVATGST = 0, False, True)
        lblTaxmode.Visible = IIf(DCSApp.IntTaxmodeNONEVATGST = 0, False, True)
        'end rate
        dgvItemMaster.Rows(2).Visible = DCSApp.blnBatchCode
        dgvItemMaster.Rows(6).Visible = DCSApp.blnunit
        dgvItemMaster.Rows(7).Visible = IIf(DCSApp.IntTaxmodeNONEVATGST = 0, False, True)
        dgvItemMaster.Rows(8).Visible = IIf(DCSApp.IntTaxmodeNONEVATGST = 0, False, True)
        dgvItemMaster.Rows(3).Visible = DCSApp.BlnExpiry
        txtSerialNo.Visible = DCSApp.BlnSerialNo
        ' Positional column indexes in the order added above: 3 Barcode, 5 Unit, 6 SerialNo and 4
        ' Expiry. Inserting a column earlier in the build block would shift these.
        dgvItem.Columns(3).Visible = DCSApp.blnBatchCode
        dgvItem.Columns(5).Visible = DCSApp.blnunit
        dgvItem.Columns(6).Visible = DCSApp.BlnSerialNo
        dgvItem.Columns(4).Visible = DCSApp.BlnExpiry

        ' The delete button column is hidden when blnButtonDeleteColumn is True and shown when it
        ' is False.
        dgvItem.Columns("ButtonDeleteColumn").Visible = Not mytrans.blnButtonDeleteColumn
        ' MinimumWidth is set before Width, so the narrow Width request cannot take the
        ' serial-number column below 50 pixels. Resizable False stops the user from dragging it.
        dgvItem.Columns(0).MinimumWidth = 50
        dgvItem.Columns(0).Width = 2
        dgvItem.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        dgvItem.Columns(0).Resizable = DataGridViewTriState.False


        ' NotSet makes each listed column follow the grid-wide AutoSizeColumnsMode. That mode is
        ' set to None just below, so these columns keep fixed widths.
        dgvItem.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns("Unit").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(9).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(12).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(15).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(18).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(19).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(ctax).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(cIGST).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(cSGST).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(cCGST).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(cNetAmount).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(cItemID).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(cRateinclusive).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet

        dgvItem.Columns(10).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.Columns(cPrate).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        dgvItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgvItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.None)
        dgvItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgvItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.None)

        ' The batch, item master and submenu grids instead stretch their columns to fill the grid
        ' width.
        DGVBatch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvItemMaster.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        ' The form starts in new-entry mode, not in edit mode.
        mytrans.BlnEditMode = False
        Dim BlnFillledger As Boolean = True
        ' BlnFillledger is set to True just above, so this block runs on every call. It loads the
        ' ledger list through sp_readledger and offers each LaliasName value as an autocomplete
        ' suggestion in the party search box.
        If BlnFillledger = True Then


            Dim dt As DataTable
            dt = rs.readbind("sp_readledger")
            Dim col As AutoCompleteStringCollection = New AutoCompleteStringCollection

            For i As Integer = 0 To dt.Rows.Count - 1
                col.Add(dt.Rows(i).Item("LaliasName").ToString())
            Next
            ' Suggest mode shows a drop-down of matches while typing but does not fill the text in
            ' automatically.
            txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtpartySearch.AutoCompleteCustomSource = col
            txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest
        End If
        btnReturn.Visible = False


        ' Hides the item master row at index cItemID.
        dgvItemMaster.Rows(cItemID).Visible = False
        ' Picks the master and detail table names for the parent voucher type and stores them in
        ' form-level fields. Types whose branch is empty, such as PackingSlip or Repair, leave
        ' both fields holding whatever they held before.
        Select Case mytrans.MParentVchTypeID
            Case InventoryVoucherTypes.Sales, InventoryVoucherTypes.SalesReturn, InventoryVoucherTypes.ESale, InventoryVoucherTypes.credit_pay
                StrMastertableName = "tblSales"
                StrDetailTableName = "tblSalesItem"


            Case InventoryVoucherTypes.Purchase, InventoryVoucherTypes.PurchaseReturn
                StrMastertableName = "tblPurchase"
                StrDetailTableName = "tblPurchaseItem"

            Case InventoryVoucherTypes.Contra, InventoryVoucherTypes.Receipt, InventoryVoucherTypes.Payment, InventoryVoucherTypes.debitnote, InventoryVoucherTypes.Creditnote, InventoryVoucherTypes.OtherExpenses, InventoryVoucherTypes.Journal
                StrMastertableName = "tblStockJournal"
                StrDetailTableName = "tblStockJournalItem"
            Case InventoryVoucherTypes.Order, InventoryVoucherTypes.PurchaseOrder
                StrMastertableName = "tblOrder"
                StrDetailTableName = "tblOrderItem"

            Case InventoryVoucherTypes.PackingSlip


            Case InventoryVoucherTypes.DeliveryNote


            Case InventoryVoucherTypes.Repair


            Case InventoryVoucherTypes.ProductionRecipe


            Case InventoryVoucherTypes.ProductionSlips


            Case InventoryVoucherTypes.OrderProcessing


            Case InventoryVoucherTypes.WOEstimates


            Case InventoryVoucherTypes.HireCharges


            Case InventoryVoucherTypes.Project


            Case InventoryVoucherTypes.ProjectDetails


        End Select

        ' The convert button is hidden for OtherExpenses and Journal vouchers.
        If mytrans.MParentVchTypeID = InventoryVoucherTypes.OtherExpenses Or mytrans.MParentVchTypeID = InventoryVoucherTypes.Journal Then btnConvert.Visible = False

        ' The return button appears only for Sales. The My Report button also needs a positive
        ' counter ID, so a Sales voucher with CounterID 0 hides it.
        If mytrans.MParentVchTypeID = InventoryVoucherTypes.Sales Then btnReturn.Visible = True
        If mytrans.MParentVchTypeID = InventoryVoucherTypes.Sales Then
            If DCSApp.CounterID > 0 Then
                btnMyreport.Visible = True
            Else
                btnMyreport.Visible = False
            End If
        Else
            btnMyreport.Visible = False
        End If
        ' Hides the rate button when the voucher does not allow editing the sale rate, matching
        ' the Rate column and the rate box.
        If Not mytrans.BLNEDITSALERATE Then btnrate.Visible = False

        ' Last price-list visibility assignment: the voucher flag alone decides, overriding the
        ' earlier ones that also looked at DCSApp.BlnPriceList.
        lblPriceList.Visible = mytrans.BLNSHOWPRICELIST
        cmbPriceList.Visible = mytrans.BLNSHOWPRICELIST

        ' A single-line If, so all four colon-joined statements depend on the condition. Without
        ' party details, row 0 of the main table collapses to zero height and the party and mobile
        ' buttons are hidden.
        If Not mytrans.BLNPARTYDETAILS Then tlbgrid.RowStyles(0).SizeType = SizeType.Absolute : tlbgrid.RowStyles(0).Height = 0 : btnParty.Visible = False : btnMobile.Visible = False
        ' Runs unconditionally after the line above, so the party and mobile buttons end up hidden
        ' whether or not party details are enabled.
        btnParty.Visible = False : btnMobile.Visible = False : txtpartySearch.BackColor = Color.White
        txtSearch.BackColor = Color.White : txtMobileNo.BackColor = Color.White

        ' The state picker defaults to the state configured globally.
        cmbStateCode.SelectItem(DCSApp.stateID)
        ' Both date pickers use a custom format with a two-digit day, an abbreviated month name
        ' and a four-digit year.
        DtpEffectiveDate.CustomFormat = "dd/MMM/yyyy"
        dtpVchDate.CustomFormat = "dd/MMM/yyyy"


        lblQoh.BackColor = Color.Black
        lblQoh.ForeColor = Color.LightGoldenrodYellow
        btnOffer.Visible = DCSApp.blnCustomerOffers

        ' Title bar and background colours come from the user's saved application settings.
        windowFrame.BackColor = My.Settings.MyTitlebarColor : mainPanel.BackColor = My.Settings.MyBGColor
        Dim j As Integer
        ' Sizes the submenu columns by header text, starting at index 1 so the first column is
        ' left alone. The header is upper-cased, so matching ignores case.
        For j = 1 To dgvSubMenu.Columns.Count - 1

            Select Case dgvSubMenu.Columns(j).HeaderText.ToUpper

                Case "ITEMCODE", "ITEMCODEUNIQUE"
                    dgvSubMenu.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    ' Widths are fractions of the grid width. On a 1000-pixel grid, item code gets
                    ' 180, item name 220 and batch 150; expiry columns get a fixed 100, and any
                    ' other header gets 70.
                    dgvSubMenu.Columns(j).Width = dgvSubMenu.Width * 0.18
                Case "ITEMNAME", "ITEMNAMEUNIQUE"
                    dgvSubMenu.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(j).Width = dgvSubMenu.Width * 0.22

                Case "BATCH", "BATCHUNIQUE"
                    dgvSubMenu.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    dgvSubMenu.Columns(j).Width = dgvSubMenu.Width * 0.15

                Case "EXPIRY", "EXPIRYDATE"
                    dgvSubMenu.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    dgvSubMenu.Columns(j).Width = 100


                Case Else
                    dgvSubMenu.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    dgvSubMenu.Columns(j).Width = 70
            End Select
        Next
        ' Grid sizes are recalculated after all columns and visibilities above are final.
        FILLGRIDSIZE()
        ' Exits before the handler label so a normal run does not fall into it.
        Exit Sub

' Reached on any runtime error in this method. Resume Next goes back to the statement after the
' one that failed, so the error is dropped and setup carries on.
FormError:
        Resume Next
    End Sub
#End Region


End Class
