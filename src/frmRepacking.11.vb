' Sets up the repacking and stock-journal voucher window for one voucher type. SetWindow reads
' that type's settings into mytrans and the form-level parent type, then shapes controls from
' those flags and from DCSApp options. It builds three item grids with matching column layouts:
' DGVItem, dgvItemRaw and, when scrap is shown, dgvItemScrap. Each grid is built once, guarded by
' a column count, and its columns are then shown, hidden and sized by fixed index from
' mytrans.StrColWidth, so the order in which columns are added is what those indexes rely on.
' Calculation fields are registered in main, raw and scrap triples, with tax fields chosen by
' inclusive or exclusive tax mode. The form stays hidden while this runs, and a runtime error
' skips only the failing statement, so one bad step does not stop the rest.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The voucher type ID has no As clause, so it arrives as Object; it goes through CInt for
    ''' mytrans but is joined as-is into the SQL filter and the permission key. The method addresses
    ''' designer grids, table-layout rows and columns, and dgvItemMaster rows by fixed index, so
    ''' those must already exist. On a repeat call the item grids are not rebuilt, while the
    ''' calculation grid is cleared and refilled.
    ''' </summary>
    Public Sub SetWindow(ByVal MVchTypeID)
        '\\ Set the Size of FIeld..
        On Error GoTo ErrHand
        ' Hidden during setup so the many column, row and layout changes are not drawn one by one;
        ' it is shown again near the end, after the grids are sized and the colours are set.
        Me.Visible = False
        Dim mLn As String = ""
        ' If the argument cannot be converted to an integer, the error handler skips this
        ' assignment and mytrans.MVchTypeID keeps whatever value it had before.
        mytrans.MVchTypeID = CInt(MVchTypeID)
        ' This form-level value drives the branches below that test MParentVchTypeID directly: the
        ' raw and scrap calculation fields, the MRP box and the grid row height. The later width
        ' and table-name choices read mytrans.MParentVchTypeID instead. Example: an argument of 5
        ' builds the filter " Where VchtypeID=5".
        MParentVchTypeID = GetTableValue("tblVchtype", "ParentID", " Where VchtypeID=" & MVchTypeID)
        ' Runs before any mytrans flag is read, because the numbering, visibility, rate-editing
        ' and calculation choices below all read flags from the same mytrans instance passed here.
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        InitSmallGrid()
        txtItemName.Visible = False
        lblQoh.BackColor = Color.WhiteSmoke
        ' The tax-percent box follows blnEditTaxPer. When it is hidden, column 4 of tlbgrid
        ' becomes an Absolute column of width 0, so the empty cell takes no space instead of
        ' leaving a gap.
        txtTaxPer.Visible = mytrans.blnEditTaxPer
        If txtTaxPer.Visible = False Then : tlbgrid.ColumnStyles(4).SizeType = SizeType.Absolute : tlbgrid.ColumnStyles(4).Width = 0 : End If
        ' Numbering mode 0 or below locks both voucher-number boxes, and modes 1 and 2 unlock them
        ' in the same way. A mode above 2 matches neither inner branch, so the boxes keep the
        ' Enabled state they already had.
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
        ' The cost-centre picker and its label follow DCSApp.BlnCostCentre. The picker's list is
        ' still loaded further down whether it is shown or not.
        cmbCostCentre.Visible = DCSApp.BlnCostCentre
        lblCostcentre.Visible = DCSApp.BlnCostCentre
        ' When the cost centre is hidden, column 6 of TableLayoutPanelDCS5 is set to AutoSize. The
        ' Width of 0 plays no part under AutoSize, since a TableLayoutPanel uses Width only for
        ' Absolute and Percent columns.
        If lblCostcentre.Visible = False Then : TableLayoutPanelDCS5.ColumnStyles(6).SizeType = SizeType.AutoSize : TableLayoutPanelDCS5.ColumnStyles(6).Width = 0 : End If
        ' Visibility is first derived from the tax mode, but the next two lines hide the picker
        ' and its label whatever the mode. Column 7 is then collapsed unconditionally, so the
        ' tax-mode picker ends up hidden after this method while its list is still loaded below.
        cmbTaxMode.Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
        lblTaxmode.Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
        cmbTaxMode.Visible = False
        lblTaxmode.Visible = False
        TableLayoutPanelDCS5.ColumnStyles(7).SizeType = SizeType.AutoSize : TableLayoutPanelDCS5.ColumnStyles(7).Width = 0
        ' Bill narration box and label follow the voucher type's BLNSHOWBILLNARRATION flag.
        txtNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        lblNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        ' Quantity inputs take DCSApp.GQtydecimal, the same precision the grid quantity columns
        ' are formatted with below, so typed and displayed quantities agree.
        txtQty.DecimalPlaces = DCSApp.GQtydecimal
        txtQtyRaw.DecimalPlaces = DCSApp.GQtydecimal
        WindowClose.FlatStyle = FlatStyle.Flat

        ' Scrap controls are touched only under blnshowscrap. The same guard wraps the later scrap
        ' grid, scrap text boxes and scrap master rows, so with the flag off they are left as
        ' designed.
        If mytrans.blnshowscrap Then txtQtyScrap.DecimalPlaces = DCSApp.GQtydecimal
        ' Window title and the custom caption bar both show the voucher type name taken from
        ' mytrans.
        Me.Text = mytrans.MVchType
        mecaption.Text = mytrans.MVchType

        ' Date editing depends on a permission checked under a key built from the raw argument
        ' plus "Key", so 12 gives "12Key". Without that permission the date picker stays disabled
        ' and the voucher keeps the date it is given.
        dtpVchDate.Enabled = CheckUserPermission(UserActivity.DateChange, MVchTypeID & "Key", False, "")
        ' Set before the AddField calls that follow.
        dgv.GridName = dgvCalculation
        ' The three spare columns are hidden before they are added. The grid is cleared first so a
        ' repeat call can add the same five column objects again; adding a column that already
        ' belongs to the grid would raise an error.
        btn3.Visible = False
        btn4.Visible = False
        btn5.Visible = False
        dgvCalculation.Columns.Clear()
        dgvCalculation.Columns.Add(btn1)
        ' The second calculation column is right-aligned in both cells and header, matching the
        ' numeric columns of the item grids.
        btn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btn2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCalculation.Columns.Add(btn2)
        dgvCalculation.Columns.Add(btn3)

        dgvCalculation.Columns.Add(btn4)
        dgvCalculation.Columns.Add(btn5)
        ' Sized to the displayed cells only after all five columns are in the grid.
        dgvCalculation.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)


        ' The second AddField argument runs in main, raw and scrap triples: quantity totals use 1,
        ' 2 and 3, coolie 4, 5 and 6, gross amounts 7, 8 and 9, and so on up to 29, with the last
        ' entries using named constants. The last argument passes the matching mytrans flag.
        dgv.AddField(LinkIDs.QtyTotal.ToString, 1, "Sum(Qty)", "Sum(Qty)", mytrans.blnCalcQtyTotal)
        dgv.AddField(LinkIDs.GrossAmt.ToString, 7, "TaxableRate*Qty", "TaxableRate*Qty", mytrans.blnCalcGrossAmt)
        ' With tax mode 0 the taxable and non-taxable flags are cleared in mytrans itself, not in
        ' a local copy. They are therefore False for the main, raw and scrap AddField calls below
        ' and for any later reader of mytrans.
        If DCSApp.IntTaxmodeNONEVATGST = 0 Then
            mytrans.blnCalcTaxableAmount = False
            mytrans.blnCalcNonTaxableAmount = False
            mytrans.blnCalcTaxableAmount = False
        End If

        dgv.AddField(LinkIDs.TaxableAmount.ToString, 10, "TaxableValue After All discounts", "TaxableValue After All discounts", mytrans.blnCalcTaxableAmount)
        dgv.AddField(LinkIDs.NonTaxableAmount.ToString, 13, "Non TaxableValue After All discounts", "Non TaxableValue After All discounts", mytrans.blnCalcNonTaxableAmount)
        dgv.AddField(LinkIDs.TaxAmount.ToString, 16, "Sum(TaxAmount)", "TaxTotal", mytrans.blnCalcTaxAmount)
        ' Tax modes 0 and 1 count as exclusive and mode 2 as inclusive. Any other value matches
        ' neither branch and keeps the False from the declaration, so it behaves as exclusive.
        Dim blnVatInclusive As Boolean = False
        If DCSApp.IntTaxmodeNONEVATGST = 1 Or DCSApp.IntTaxmodeNONEVATGST = 0 Then
            'Tax exclusive
            blnVatInclusive = False
        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
            'Tax Inclusive
            blnVatInclusive = True
        End If

        ' The IIf pairs keep VAT apart from GST and cess. With mode 2, the VAT total gets False
        ' while CGST, cess and quantity-compensation cess get their own mytrans flags. With modes
        ' 0 or 1, the VAT total gets blnCalcVatTotal and those three get False.
        dgv.AddField(LinkIDs.VatTotal.ToString, 22, "Sum(VAT Amount)", "VAT Amount", IIf(blnVatInclusive = True, False, mytrans.blnCalcVatTotal))
        dgv.AddField(LinkIDs.GST.ToString, 19, "Sum(GST)", "CGST", IIf(blnVatInclusive, mytrans.blnCalcCGST, False))
        dgv.AddField(LinkIDs.CessAmount.ToString, 25, "Sum(CessAmount)", "CessAmount", IIf(blnVatInclusive, mytrans.blnCalcCessAmount, False))
        dgv.AddField(LinkIDs.QtyCompCessAmount.ToString, 28, "Sum(QtyCompCessAmount)", "QtyCompCessAmount", IIf(blnVatInclusive, mytrans.blnCalcQtyCompCessAmount, False))
        ' Net amount uses a named column constant instead of a literal; the raw and scrap entries
        ' below do the same for their last two fields.
        dgv.AddField(LinkIDs.NetAmount.ToString, cCrate, "Sum(NetAmount)", "netAmount", mytrans.blnCalcNetAmount)
        dgv.AddField(LinkIDs.Coolie.ToString, 4, "Sum(Coolie)", "Coolie", mytrans.blnCalcCoolie)

        ' Raw and scrap fields are registered only for parent type 20. They mirror the main list
        ' with the same captions and flags and use the next index of each triple, so other parent
        ' types get only the main set.
        If MParentVchTypeID = 20 Then
            dgv.AddField(LinkIDs.QtyTotalRaw.ToString, 2, "Sum(Qty)", "Sum(Qty)", mytrans.blnCalcQtyTotal)
            dgv.AddField(LinkIDs.GrossAmtRaw.ToString, 8, "TaxableRate*Qty", "TaxableRate*Qty", mytrans.blnCalcGrossAmt)
            dgv.AddField(LinkIDs.TaxableAmountRaw.ToString, 11, "TaxableValue After All discounts", "TaxableValue After All discounts", mytrans.blnCalcTaxableAmount)
            dgv.AddField(LinkIDs.NonTaxableAmountRaw.ToString, 14, "Non TaxableValue After All discounts", "Non TaxableValue After All discounts", mytrans.blnCalcNonTaxableAmount)
            dgv.AddField(LinkIDs.TaxAmountRaw.ToString, 17, "Sum(TaxAmount)", "TaxTotal", mytrans.blnCalcTaxAmount)
            dgv.AddField(LinkIDs.VatTotalRaw.ToString, 23, "Sum(VAT Amount)", "VAT Amount", IIf(blnVatInclusive = True, False, mytrans.blnCalcVatTotal))
            dgv.AddField(LinkIDs.GSTRaw.ToString, 20, "Sum(GST)", "CGST", IIf(blnVatInclusive, mytrans.blnCalcCGST, False))
            dgv.AddField(LinkIDs.CessAmountRaw.ToString, 26, "Sum(CessAmount)", "CessAmount", IIf(blnVatInclusive, mytrans.blnCalcCessAmount, False))
            dgv.AddField(LinkIDs.QtyCompCessAmountRaw.ToString, 29, "Sum(QtyCompCessAmount)", "QtyCompCessAmount", IIf(blnVatInclusive, mytrans.blnCalcQtyCompCessAmount, False))
            dgv.AddField(LinkIDs.NetAmountRaw.ToString, cCratewithtax, "Sum(NetAmount)", "netAmount", mytrans.blnCalcNetAmount)
            dgv.AddField(LinkIDs.CoolieRaw.ToString, 5, "Sum(Coolie)", "Coolie", mytrans.blnCalcCoolie)

            'Scrap Calculated Values
            dgv.AddField(LinkIDs.QtyTotalScrap.ToString, 3, "Sum(Qty)", "Sum(Qty)", mytrans.blnCalcQtyTotal)
            ' Scrap gross, taxable and tax entries take indexes 9, 12 and 18, one above their raw
            ' counterparts 8, 11 and 17.
            dgv.AddField(LinkIDs.GrossAmtScrap.ToString, 9, "TaxableRate*Qty", "TaxableRate*Qty", mytrans.blnCalcGrossAmt)
            dgv.AddField(LinkIDs.TaxableAmountScrap.ToString, 12, "TaxableValue After All discounts", "TaxableValue After All discounts", mytrans.blnCalcTaxableAmount)
            dgv.AddField(LinkIDs.NonTaxableAmountScrap.ToString, 15, "Non TaxableValue After All discounts", "Non TaxableValue After All discounts", mytrans.blnCalcNonTaxableAmount)
            dgv.AddField(LinkIDs.TaxAmountScrap.ToString, 18, "Sum(TaxAmount)", "TaxTotal", mytrans.blnCalcTaxAmount)
            dgv.AddField(LinkIDs.VatTotalScrap.ToString, 24, "Sum(VAT Amount)", "VAT Amount", IIf(blnVatInclusive = True, False, mytrans.blnCalcVatTotal))
            dgv.AddField(LinkIDs.GSTScrap.ToString, 21, "Sum(GST)", "CGST", IIf(blnVatInclusive, mytrans.blnCalcCGST, False))
            dgv.AddField(LinkIDs.CessAmountScrap.ToString, 27, "Sum(CessAmount)", "CessAmount", IIf(blnVatInclusive, mytrans.blnCalcCessAmount, False))
            dgv.AddField(LinkIDs.QtyCompCessAmountScrap.ToString, cPrate, "Sum(QtyCompCessAmount)", "QtyCompCessAmount", IIf(blnVatInclusive, mytrans.blnCalcQtyCompCessAmount, False))
            dgv.AddField(LinkIDs.NetAmountScrap.ToString, cGrossValueAfterRateDiscount, "Sum(NetAmount)", "netAmount", mytrans.blnCalcNetAmount)
            dgv.AddField(LinkIDs.CoolieScrap.ToString, 6, "Sum(Coolie)", "Coolie", mytrans.blnCalcCoolie)


        End If
        rs.Open("Select top 1 * from vwstockQty  ")
        ' MRP is locked and row 3 of tlbgrid collapsed to 0 pixels by default. Parent type 20
        ' unlocks MRP and gives that row 60 pixels, so the extra row is visible only for that
        ' type.
        txtMRP.Enabled = False

        tlbgrid.RowStyles(3).SizeType = SizeType.Absolute : tlbgrid.RowStyles(3).Height = 0
        If MParentVchTypeID = 20 Then
            txtMRP.Enabled = True
            tlbgrid.RowStyles(3).SizeType = SizeType.Absolute : tlbgrid.RowStyles(3).Height = 60
        End If
        ' Rate editing on the main, raw and, when shown, scrap inputs follows the single
        ' BLNEDITSALERATE flag.
        txtrate.Enabled = mytrans.BLNEDITSALERATE
        txtRateRaw.Enabled = mytrans.BLNEDITSALERATE
        If mytrans.blnshowscrap Then txtRateScrap.Enabled = mytrans.BLNEDITSALERATE
        ' The constant-true "1=1" lets mytrans.strPrimaryCCIDS be appended straight after it as
        ' further conditions without checking whether a WHERE clause already started. Cost centres
        ' come back ordered by name.
        loadcontrol(cmbCostCentre, "select CCID,CCName from tblCostCentre where 1=1" & mytrans.strPrimaryCCIDS & " Order by CCName", False, False, False, False)
        ' Staff list holds only employees flagged as sales staff, ordered by name.
        loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)
        ' Only active tax modes are listed, in SortNo order. The query also returns CalculationID
        ' alongside the ID and name.
        loadcontrol(cmbTaxMode, "select taxmodeID,TaxMode,CalculationID from tblTaxMode where ActiveStatus=1 oRDER BY SortNo", False, False, False, False)

        ' Built once. After this block DGVItem holds 43 columns (41 data columns including a
        ' hidden dummy, plus Edit and Delete), so later calls see 25 or more and skip the rebuild,
        ' which would otherwise append a second set.
        If DGVItem.Columns.Count < 25 Then
            ' Columns go in a fixed order that the index-based code near the end relies on: 0
            ' SlNo, 1 ItemCode, 2 ItemName, 3 Barcode, 4 Expiry, 5 Unit, 6 SerialNo, 7 StockQty, 8
            ' ActualQty, 9 Qty, 10 Rate, 11 MRP, 12 to 21 the five price-list percent and value
            ' pairs, 22 GrossAmount to 27 NetAmount, 28 ItemID, 29 RateInclusive. Inserting or
            ' moving one shifts every later index.
            Dim MySLNo As New DataGridViewTextBoxColumn With {.HeaderText = "SlNo", .DataPropertyName = "SlNo", .Name = "SLNo", .ReadOnly = True}

            MySLNo.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MySLNo)
            Dim MyItemid As New DataGridViewTextBoxColumn With {.HeaderText = "ItemCode", .DataPropertyName = "ItemCode", .Name = "ItemCode"}
            MyItemid.ReadOnly = True
            ' Item codes are right-aligned in the cells while the header text stays left-aligned.
            MyItemid.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyItemid.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyItemid.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MyItemid)
            Dim MyItemName As New DataGridViewTextBoxColumn With {.HeaderText = "ItemName", .DataPropertyName = "ItemName", .Name = "ItemName"}
            MyItemName.ReadOnly = True
            MyItemName.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyItemName.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyItemName.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MyItemName)
            Dim MyBarcode As New DataGridViewTextBoxColumn With {.HeaderText = "Barcode", .DataPropertyName = "Barcode", .Name = "Barcode"}
            MyBarcode.ReadOnly = True
            MyBarcode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyBarcode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Barcode starts visible according to blnBatchCode. The batch flag is applied again
            ' below, and the width settings at the end make the final choice.
            MyBarcode.Visible = DCSApp.blnBatchCode
            MyBarcode.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MyBarcode)
            Dim MyExpiry As New DataGridViewTextBoxColumn With {.HeaderText = "Expiry", .DataPropertyName = "Expiry", .Name = "Expiry"}
            MyExpiry.ReadOnly = True
            MyExpiry.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyExpiry.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Expiry starts hidden. It is re-shown below by blnBatchCode, then by BlnExpiry, and
            ' last by StrColWidth(4), in that order.
            MyExpiry.Visible = False
            MyExpiry.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MyExpiry)
            Dim MyUnit As New DataGridViewTextBoxColumn With {.HeaderText = "Unit", .DataPropertyName = "Unit", .Name = "Unit"}
            MyUnit.ReadOnly = True
            MyUnit.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyUnit.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Unit starts hidden; DCSApp.blnunit and then StrColWidth(5) decide later whether it
            ' shows.
            MyUnit.Visible = False
            MyUnit.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MyUnit)
            Dim MySerialNo As New DataGridViewTextBoxColumn With {.HeaderText = "SerialNo", .DataPropertyName = "SerialNo", .Name = "SerialNo"}
            MySerialNo.ReadOnly = True
            MySerialNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MySerialNo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MySerialNo.SortMode = DataGridViewColumnSortMode.NotSortable
            ' SerialNo is given a 1-pixel width and hidden after it is added. The serial-number
            ' flag and StrColWidth(6) can show it later.
            MySerialNo.Width = 1
            DGVItem.Columns.Add(MySerialNo)
            MySerialNo.Visible = False
            ' StockQty, ActualQty and Qty are left editable, unlike the descriptive columns before
            ' them, and share the quantity format.
            Dim MystockQty As New DataGridViewTextBoxColumn With {.HeaderText = "StockQty", .DataPropertyName = "StockQty", .Name = "StockQty"}
            MystockQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MystockQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MystockQty.SortMode = DataGridViewColumnSortMode.NotSortable
            ' The format string follows the quantity precision. With GQtydecimal 3 it becomes
            ' "n3", so 1234.5 is shown with group separators and three decimals, as 1,234.500
            ' under a culture that uses commas.
            MystockQty.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
            ' A Double value type lets typed cells use the numeric format above; a value held as
            ' text would be shown as it is, unformatted.
            MystockQty.ValueType = GetType(Double)
            DGVItem.Columns.Add(MystockQty)
            Dim MyactualQty As New DataGridViewTextBoxColumn With {.HeaderText = "ActualQty", .DataPropertyName = "ActualQty", .Name = "ActualQty"}
            MyactualQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyactualQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyactualQty.SortMode = DataGridViewColumnSortMode.NotSortable
            MyactualQty.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
            MyactualQty.ValueType = GetType(Double)
            DGVItem.Columns.Add(MyactualQty)
            Dim MyQty As New DataGridViewTextBoxColumn With {.HeaderText = "Qty", .DataPropertyName = "Qty", .Name = "Qty"}
            MyQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyQty.SortMode = DataGridViewColumnSortMode.NotSortable
            MyQty.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
            MyQty.ValueType = GetType(Double)
            DGVItem.Columns.Add(MyQty)
            Dim MyRate As New DataGridViewTextBoxColumn With {.HeaderText = "Rate", .DataPropertyName = "Rate", .Name = "Rate"}
            MyRate.SortMode = DataGridViewColumnSortMode.NotSortable
            MyRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Rates use DCSApp.Gdecimal, a precision separate from quantities. With Gdecimal 2,
            ' "n2" shows 12.5 as 12.50.
            MyRate.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            MyRate.ValueType = GetType(Double)
            DGVItem.Columns.Add(MyRate)
            ' MRP is given no format or value type, so it shows the bound value as it comes.
            Dim MyMRP As New DataGridViewTextBoxColumn With {.HeaderText = "MRP", .DataPropertyName = "MRP", .Name = "MRP"}
            MyMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyMRP.Visible = True
            MyMRP.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MyMRP)

            ' Each price list adds a percent column and a value column. Both take their header
            ' from Pricelist(n, 0), the percent one with a "% " prefix, and both are read-only and
            ' share the rate precision.
            Dim SRate1perCol As New DataGridViewTextBoxColumn With {.HeaderText = "% " & DCSApp.Pricelist(0, 0).ToString, .DataPropertyName = "SRate1Per", .Name = "SRate1Per"}
            SRate1perCol.ReadOnly = True
            SRate1perCol.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate1perCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate1perCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate1perCol.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate1perCol.ValueType = GetType(Double)
            ' Shown only when Pricelist(0, 2) is numerically non-zero. Val turns "1" into 1 and
            ' shows the column, while "0" or non-numeric text gives 0 and hides it.
            SRate1perCol.Visible = (Val(DCSApp.Pricelist(0, 2)) <> 0)
            DGVItem.Columns.Add(SRate1perCol)


            Dim SRate1 As New DataGridViewTextBoxColumn With {.HeaderText = DCSApp.Pricelist(0, 0).ToString, .DataPropertyName = "SRate1", .Name = "SRate1"}
            SRate1.ReadOnly = True
            SRate1.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate1.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate1.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate1.ValueType = GetType(Double)
            SRate1.Visible = (Val(DCSApp.Pricelist(0, 2)) <> 0)
            DGVItem.Columns.Add(SRate1)


            ' Second price list, read from row 1 of Pricelist in the same way; rows 2, 3 and 4
            ' follow for the third to fifth lists.
            Dim SRate2perCol As New DataGridViewTextBoxColumn With {.HeaderText = "% " & DCSApp.Pricelist(1, 0).ToString, .DataPropertyName = "SRate2Per", .Name = "SRate2Per"}


            SRate2perCol.ReadOnly = True
            SRate2perCol.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate2perCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate2perCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate2perCol.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate2perCol.ValueType = GetType(Double)
            SRate2perCol.Visible = (Val(DCSApp.Pricelist(1, 2)) <> 0)
            DGVItem.Columns.Add(SRate2perCol)

            Dim SRate2 As New DataGridViewTextBoxColumn With {.HeaderText = DCSApp.Pricelist(1, 0).ToString, .DataPropertyName = "SRate2", .Name = "SRate2"}


            SRate2.ReadOnly = True
            SRate2.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate2.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate2.ValueType = GetType(Double)
            DGVItem.Columns.Add(SRate2)
            ' Visibility here is set after Add, unlike the percent column; the result is the same.
            SRate2.Visible = (Val(DCSApp.Pricelist(1, 2)) <> 0)

            ' Third price list pair, at indexes 16 and 17.
            Dim SRate3PerCol As New DataGridViewTextBoxColumn With {.HeaderText = "% " & DCSApp.Pricelist(2, 0).ToString, .DataPropertyName = "SRate3Per", .Name = "SRate3Per"}
            SRate3PerCol.ReadOnly = True
            SRate3PerCol.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate3PerCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate3PerCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate3PerCol.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate3PerCol.ValueType = GetType(Double)
            SRate3PerCol.Visible = (Val(DCSApp.Pricelist(2, 2)) <> 0)
            DGVItem.Columns.Add(SRate3PerCol)


            Dim SRate3 As New DataGridViewTextBoxColumn With {.HeaderText = DCSApp.Pricelist(2, 0).ToString, .DataPropertyName = "SRate3", .Name = "SRate3"}
            SRate3.ReadOnly = True
            SRate3.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate3.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate3.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate3.ValueType = GetType(Double)
            DGVItem.Columns.Add(SRate3)
            SRate3.Visible = (Val(DCSApp.Pricelist(2, 2)) <> 0)

            ' Fourth price list pair, at indexes 18 and 19.
            Dim SRate4PerCol As New DataGridViewTextBoxColumn With {.HeaderText = "% " & DCSApp.Pricelist(3, 0).ToString, .DataPropertyName = "SRate4Per", .Name = "SRate4Per"}
            SRate4PerCol.ReadOnly = True
            SRate4PerCol.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate4PerCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate4PerCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate4PerCol.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate4PerCol.ValueType = GetType(Double)
            SRate4PerCol.Visible = (Val(DCSApp.Pricelist(3, 2)) <> 0)
            DGVItem.Columns.Add(SRate4PerCol)



            Dim SRate4 As New DataGridViewTextBoxColumn With {.HeaderText = DCSApp.Pricelist(3, 0).ToString, .DataPropertyName = "SRate4", .Name = "SRate4"}
            SRate4.ReadOnly = True
            SRate4.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate4.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate4.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate4.ValueType = GetType(Double)
            DGVItem.Columns.Add(SRate4)
            SRate4.Visible = (Val(DCSApp.Pricelist(3, 2)) <> 0)

            ' Fifth price list pair, at indexes 20 and 21, the last ones the width settings map
            ' for parent type 20.
            Dim SRate5PerCol As New DataGridViewTextBoxColumn With {.HeaderText = "% " & DCSApp.Pricelist(4, 0).ToString, .DataPropertyName = "SRate5Per", .Name = "SRate5Per"}
            SRate5PerCol.ReadOnly = True
            SRate5PerCol.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate5PerCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate5PerCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate5PerCol.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate5PerCol.ValueType = GetType(Double)
            SRate5PerCol.Visible = (Val(DCSApp.Pricelist(4, 2)) <> 0)
            DGVItem.Columns.Add(SRate5PerCol)


            Dim SRate5 As New DataGridViewTextBoxColumn With {.HeaderText = DCSApp.Pricelist(4, 0).ToString, .DataPropertyName = "SRate5", .Name = "SRate5"}
            SRate5.ReadOnly = True
            SRate5.SortMode = DataGridViewColumnSortMode.NotSortable
            SRate5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate5.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            SRate5.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            SRate5.ValueType = GetType(Double)
            DGVItem.Columns.Add(SRate5)
            SRate5.Visible = (Val(DCSApp.Pricelist(4, 2)) <> 0)


            ' GrossAmount and Taxable start hidden, at indexes 22 and 23. Width settings 19 and 20
            ' can show them again.
            Dim MyGrossAmount As New DataGridViewTextBoxColumn With {.HeaderText = "GrossAmount", .DataPropertyName = "GrossAmount", .Name = "GrossAmount"}
            MyGrossAmount.Visible = False
            MyGrossAmount.ReadOnly = True
            MyGrossAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            DGVItem.Columns.Add(MyGrossAmount)
            Dim MyTaxable As New DataGridViewTextBoxColumn With {.HeaderText = "Taxable", .DataPropertyName = "Taxable", .Name = "Taxable"}
            MyTaxable.Visible = False
            DGVItem.Columns.Add(MyTaxable)

            ' TaxPer is created visible but is hidden again before this block ends;
            ' StrColWidth(21) decides its final state.
            Dim MyTaxPer As New DataGridViewTextBoxColumn With {.HeaderText = "TaxPer", .DataPropertyName = "TaxPer", .Name = "TaxPer"}
            MyTaxPer.Visible = True
            MyTaxPer.SortMode = DataGridViewColumnSortMode.NotSortable

            DGVItem.Columns.Add(MyTaxPer)
            Dim MyTax As New DataGridViewTextBoxColumn With {.HeaderText = "Tax", .DataPropertyName = "Tax", .Name = "Tax"}
            MyTax.Visible = True
            MyTax.SortMode = DataGridViewColumnSortMode.NotSortable
            MyTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyTax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(MyTax)
            ' GST sits at index 26 and starts hidden; setting 23 maps to it.
            Dim MyGST As New DataGridViewTextBoxColumn With {.HeaderText = "GST", .DataPropertyName = "GST", .Name = "GST"}
            MyGST.Visible = False

            DGVItem.Columns.Add(MyGST)
            ' NetAmount is read-only, at index 27, and is sized by setting 24.
            Dim MyNetamount As New DataGridViewTextBoxColumn With {.HeaderText = "NetAmount", .DataPropertyName = "NetAmount", .Name = "NetAmount"}
            MyNetamount.ReadOnly = True
            MyNetamount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyNetamount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(MyNetamount)
            ' ItemID is at index 28, which is hidden by literal index near the end whatever the
            ' settings say.
            Dim MyItemID1 As New DataGridViewTextBoxColumn With {.HeaderText = "ItemID", .DataPropertyName = "ItemID", .Name = "ItemID"}
            DGVItem.Columns.Add(MyItemID1)
            Dim MyRateInclusive As New DataGridViewTextBoxColumn With {.HeaderText = "RateInclusive", .DataPropertyName = "RateInclusive", .Name = "RateInclusive"}
            MyRateInclusive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRateInclusive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(MyRateInclusive)
            ' PRate, cRate, cRateWithTax and the later amount columns are hidden when created and
            ' hidden again near the end through named constants.
            Dim MyPrate As New DataGridViewTextBoxColumn With {.HeaderText = "PRate", .DataPropertyName = "PRate", .Name = "PRate"}
            MyPrate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyPrate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyPrate.Visible = False
            DGVItem.Columns.Add(MyPrate)
            Dim Mycrate As New DataGridViewTextBoxColumn With {.HeaderText = "cRate", .DataPropertyName = "cRate", .Name = "cRate"}
            Mycrate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Mycrate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Mycrate.Visible = False
            DGVItem.Columns.Add(Mycrate)
            Dim MycrateWithTax As New DataGridViewTextBoxColumn With {.HeaderText = "cRateWithTax", .DataPropertyName = "cRateWithTax", .Name = "cRateWithTax"}
            MycrateWithTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MycrateWithTax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MycrateWithTax.Visible = False
            DGVItem.Columns.Add(MycrateWithTax)

            Dim MyGrossValueAfterRateDiscount As New DataGridViewTextBoxColumn With {.HeaderText = "GrossValueAfterRateDiscount", .DataPropertyName = "GrossValueAfterRateDiscount", .Name = "GrossValueAfterRateDiscount"}
            MyGrossValueAfterRateDiscount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyGrossValueAfterRateDiscount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyGrossValueAfterRateDiscount.Visible = False
            DGVItem.Columns.Add(MyGrossValueAfterRateDiscount)

            Dim MyNontaxable As New DataGridViewTextBoxColumn With {.HeaderText = "NontaxableAmount", .DataPropertyName = "NontaxableAmount", .Name = "NontaxableAmount"}
            MyNontaxable.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyNontaxable.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyNontaxable.Visible = False
            DGVItem.Columns.Add(MyNontaxable)
            Dim MyCCessPer As New DataGridViewTextBoxColumn With {.HeaderText = "CCessPer", .DataPropertyName = "CCessPer", .Name = "CCessPer"}
            MyCCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyCCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyCCessPer.Visible = False
            DGVItem.Columns.Add(MyCCessPer)
            Dim MyCompCessQty As New DataGridViewTextBoxColumn With {.HeaderText = "CompCessQty", .DataPropertyName = "CompCessQty", .Name = "CompCessQty"}
            MyCompCessQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyCompCessQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyCompCessQty.Visible = False
            DGVItem.Columns.Add(MyCompCessQty)
            Dim MyStockMRP As New DataGridViewTextBoxColumn With {.HeaderText = "StockMRP", .DataPropertyName = "StockMRP", .Name = "StockMRP"}
            MyStockMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyStockMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyStockMRP.Visible = False
            DGVItem.Columns.Add(MyStockMRP)

            Dim Mycool As New DataGridViewTextBoxColumn With {.HeaderText = "IagentCommPer", .DataPropertyName = "IagentCommPer", .Name = "IagentCommPer"}
            Mycool.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Mycool.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Mycool.Visible = False
            DGVItem.Columns.Add(Mycool)

            Dim MyccoliAmount As New DataGridViewTextBoxColumn With {.HeaderText = "IColieAmount", .DataPropertyName = "IColieAmount", .Name = "IColieAmount"}
            MyccoliAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyccoliAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyccoliAmount.Visible = False
            DGVItem.Columns.Add(MyccoliAmount)


            Dim MyGroupItemID As New DataGridViewTextBoxColumn With {.HeaderText = "GroupItemID", .DataPropertyName = "GroupItemID", .Name = "GroupItemID"}
            MyGroupItemID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyGroupItemID.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyGroupItemID.Visible = False
            ' This column goes into dgvItemRaw. When that grid has fewer than 25 columns it is
            ' cleared just below, which removes this column before the raw set is built.
            dgvItemRaw.Columns.Add(MyGroupItemID)




            Dim MyRateDummy As New DataGridViewTextBoxColumn
            MyRateInclusive.HeaderText = "RateDummy"
            MyRateInclusive.DataPropertyName = "RateDummy"
            MyRateInclusive.HeaderText = "RateDummy"
            MyRateInclusive.Name = "RateDummy"
            MyRateDummy.Visible = False
            DGVItem.Columns.Add(MyRateDummy)

            DGVItem.Refresh()
            ' Edit and Delete are button columns whose cells all show the column's Text because
            ' UseColumnTextForButtonValue is set. Their own DisplayedCells sizing keeps them out
            ' of the Fill sizing applied at the end.
            Dim editColumn As New DataGridViewButtonColumn()
            editColumn.Width = 10
            editColumn.UseColumnTextForButtonValue = True
            editColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            editColumn.FlatStyle = FlatStyle.Standard
            editColumn.CellTemplate.Style.BackColor = Color.Red
            editColumn.Text = "Edit"
            ' Inserting at ColumnCount appends the column as the last one, after the dummy.
            DGVItem.Columns.Insert(DGVItem.ColumnCount, editColumn)
            editColumn.Visible = False
            ' Delete is left visible and gets a header, while Edit is hidden right after it is
            ' inserted.
            Dim DelColumn As New DataGridViewButtonColumn()
            DelColumn.Width = 10
            DelColumn.UseColumnTextForButtonValue = True
            DelColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            DelColumn.FlatStyle = FlatStyle.Standard
            DelColumn.CellTemplate.Style.BackColor = Color.Red
            DelColumn.Text = "Delete"
            DelColumn.HeaderText = "Delete"
            DGVItem.Columns.Insert(DGVItem.ColumnCount, DelColumn)
            MyQty.DataPropertyName = "Qty"
            MyRate.DataPropertyName = "Rate"
            MyMRP.DataPropertyName = "MRP"
            MyGrossAmount.HeaderText = "GrossAmount"
            ' Final visibility pass for this grid: the internal rate and tax columns are hidden
            ' here, but the width settings further down can show TaxPer, Tax and others again by
            ' index.
            MyPrate.Visible = False

            Mycrate.Visible = False


            MyTaxable.Visible = False
            MyTaxPer.Visible = False
            MyTax.Visible = False
            MyItemID1.Visible = False
            MyRateInclusive.Visible = False
            MyRateDummy.Visible = False

            ' Expiry follows the batch-code flag at this point; BlnExpiry and StrColWidth(4)
            ' override it later.
            MyBarcode.Visible = DCSApp.blnBatchCode
            MyExpiry.Visible = DCSApp.blnBatchCode
        End If

        ' The raw grid is rebuilt only while it has fewer than 25 columns. Once built it holds 34,
        ' so later calls leave it alone.
        If dgvItemRaw.Columns.Count < 25 Then
            ' Starting from an empty grid puts SlNo at index 0 and fixes the index order the width
            ' settings use. It also removes the GroupItemID column added above.
            dgvItemRaw.Columns.Clear()
            Do While dgvItemRaw.Columns.Count > 0
                dgvItemRaw.Columns.RemoveAt(0)
            Loop
            ' Raw columns reuse the MyRaw* column objects instead of creating new ones. Each gets
            ' its header, binding name, column name, alignment and sort mode, then is appended: 0
            ' to 6 as in DGVItem, then 7 Qty, 8 Rate, 9 MRP, 10 GrossAmount, 11 Taxable, 12
            ' TaxPer, 13 Tax, 14 GST, 15 NetAmount, 16 ItemID, 17 RateInclusive, 18 PRate, 19
            ' cRate, 20 cRateWithTax, 21 to 27 the remaining hidden amounts, then a dummy,
            ' FinishedItemID, FinishedItemStockID and GroupItemID.
            MyRawSLNo.HeaderText = "SlNo"
            MyRawSLNo.DataPropertyName = "SlNo"
            MyRawSLNo.HeaderText = "SlNo"
            MyRawSLNo.Name = "SLNo"
            MyRawSLNo.ReadOnly = True
            MyRawSLNo.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawSLNo)
            MyRawItemCode.HeaderText = "ItemCode"
            MyRawItemCode.DataPropertyName = "ItemCode"
            MyRawItemCode.HeaderText = "ItemCode"
            MyRawItemCode.Name = "ItemCode"
            MyRawItemCode.ReadOnly = True
            MyRawItemCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawItemCode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawItemCode.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawItemCode)
            MyRawItemName.HeaderText = "ItemName"
            MyRawItemName.DataPropertyName = "ItemName"
            MyRawItemName.HeaderText = "ItemName"
            MyRawItemName.Name = "ItemName"
            MyRawItemName.ReadOnly = True
            MyRawItemName.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawItemName.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawItemName.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawItemName)
            MyRawBarcode.HeaderText = "Barcode"
            MyRawBarcode.DataPropertyName = "Barcode"
            MyRawBarcode.HeaderText = "Barcode"
            MyRawBarcode.Name = "Barcode"
            MyRawBarcode.ReadOnly = True
            MyRawBarcode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawBarcode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawBarcode.Visible = DCSApp.blnBatchCode
            MyRawBarcode.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawBarcode)
            MyRawExpiry.HeaderText = "Expiry"
            MyRawExpiry.DataPropertyName = "Expiry"
            MyRawExpiry.HeaderText = "Expiry"
            MyRawExpiry.Name = "Expiry"
            MyRawExpiry.ReadOnly = True
            MyRawExpiry.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawExpiry.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawExpiry.Visible = False
            MyRawExpiry.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawExpiry)
            MyRawUnit.HeaderText = "Unit"
            MyRawUnit.DataPropertyName = "Unit"
            MyRawUnit.HeaderText = "Unit"
            MyRawUnit.Name = "Unit"
            MyRawUnit.ReadOnly = True
            MyRawUnit.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawUnit.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawUnit.Visible = False
            MyRawUnit.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawUnit)
            MyRawSerialNo.HeaderText = "SerialNo"
            MyRawSerialNo.DataPropertyName = "SerialNo"
            MyRawSerialNo.HeaderText = "SerialNo"
            MyRawSerialNo.Name = "SerialNo"
            MyRawSerialNo.ReadOnly = True
            MyRawSerialNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawSerialNo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            MyRawSerialNo.SortMode = DataGridViewColumnSortMode.NotSortable
            MyRawSerialNo.Width = 1
            dgvItemRaw.Columns.Add(MyRawSerialNo)
            MyRawSerialNo.Visible = False
            ' The raw grid has no StockQty or ActualQty, so Qty sits at index 7 here but at 9 in
            ' DGVItem. StrColWidth(7) therefore sizes index 9 there and index 7 here, and both are
            ' the Qty column.
            MyRawQty.HeaderText = "Qty"
            MyRawQty.DataPropertyName = "Qty"
            MyRawQty.HeaderText = "Qty"
            MyRawQty.Name = "Qty"
            MyRawQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawQty.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Same quantity format as the main grid, so raw and finished quantities show the same
            ' number of decimals.
            MyRawQty.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
            MyRawQty.ValueType = GetType(Double)
            dgvItemRaw.Columns.Add(MyRawQty)
            MyRawRate.HeaderText = "Rate"
            MyRawRate.DataPropertyName = "Rate"
            MyRawRate.HeaderText = "Rate"
            MyRawRate.Name = "Rate"
            MyRawRate.SortMode = DataGridViewColumnSortMode.NotSortable
            MyRawRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Raw rates use the same Gdecimal precision as main-grid rates.
            MyRawRate.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            MyRawRate.ValueType = GetType(Double)
            dgvItemRaw.Columns.Add(MyRawRate)
            MyRawMRP.HeaderText = "MRP"
            MyRawMRP.DataPropertyName = "MRP"
            MyRawMRP.HeaderText = "MRP"
            MyRawMRP.Name = "MRP"
            MyRawMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawMRP.Visible = True
            MyRawMRP.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawMRP)
            MyRawGrossAmount.HeaderText = "GrossAmount"
            MyRawGrossAmount.DataPropertyName = "GrossAmount"
            MyRawGrossAmount.HeaderText = "GrossAmount"
            MyRawGrossAmount.Name = "GrossAmount"
            MyRawGrossAmount.Visible = False
            MyRawGrossAmount.ReadOnly = True
            MyRawGrossAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawGrossAmount)
            MyRawtaxable.HeaderText = "Taxable"
            MyRawtaxable.DataPropertyName = "Taxable"
            MyRawtaxable.HeaderText = "Taxable"
            MyRawtaxable.Name = "Taxable"
            MyRawtaxable.Visible = False
            dgvItemRaw.Columns.Add(MyRawtaxable)
            MyRawtaxPer.HeaderText = "TaxPer"
            MyRawtaxPer.DataPropertyName = "TaxPer"
            MyRawtaxPer.HeaderText = "TaxPer"
            MyRawtaxPer.Name = "TaxPer"
            MyRawtaxPer.Visible = True
            MyRawtaxPer.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItemRaw.Columns.Add(MyRawtaxPer)
            MyRawtax.HeaderText = "Tax"
            MyRawtax.DataPropertyName = "Tax"
            MyRawtax.HeaderText = "Tax"
            MyRawtax.Name = "Tax"
            MyRawtax.Visible = True
            MyRawtax.SortMode = DataGridViewColumnSortMode.NotSortable
            MyRawtax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawtax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvItemRaw.Columns.Add(MyRawtax)
            MyRawGST.HeaderText = "GST"
            MyRawGST.DataPropertyName = "GST"
            MyRawGST.HeaderText = "GST"
            MyRawGST.Name = "GST"
            MyRawGST.Visible = False
            dgvItemRaw.Columns.Add(MyRawGST)
            MyRawNetAmount.HeaderText = "NetAmount"
            MyRawNetAmount.DataPropertyName = "NetAmount"
            MyRawNetAmount.HeaderText = "NetAmount"
            MyRawNetAmount.Name = "NetAmount"
            ' Net amount is read-only here as in DGVItem, at index 15, sized by setting 15.
            MyRawNetAmount.ReadOnly = True
            MyRawNetAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            MyRawNetAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawNetAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvItemRaw.Columns.Add(MyRawNetAmount)
            MyRawItemID.HeaderText = "ItemID"
            MyRawItemID.DataPropertyName = "ItemID"
            MyRawItemID.HeaderText = "ItemID"
            MyRawItemID.Name = "ItemID"
            ' ItemID at index 16 is hidden by literal index near the end.
            dgvItemRaw.Columns.Add(MyRawItemID)
            MyRawRateInclusive.HeaderText = "RateInclusive"
            MyRawRateInclusive.DataPropertyName = "RateInclusive"
            MyRawRateInclusive.HeaderText = "RateInclusive"
            MyRawRateInclusive.Name = "RateInclusive"
            MyRawRateInclusive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawRateInclusive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvItemRaw.Columns.Add(MyRawRateInclusive)
            MyRawPrate.HeaderText = "PRate"
            MyRawPrate.DataPropertyName = "PRate"
            MyRawPrate.HeaderText = "PRate"
            MyRawPrate.Name = "PRate"
            MyRawPrate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawPrate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawPrate.Visible = False
            dgvItemRaw.Columns.Add(MyRawPrate)
            MyRawcrate.HeaderText = "cRate"
            MyRawcrate.DataPropertyName = "cRate"
            MyRawcrate.HeaderText = "cRate"
            MyRawcrate.Name = "cRate"
            MyRawcrate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawcrate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawcrate.Visible = False
            dgvItemRaw.Columns.Add(MyRawcrate)
            MyRawcrateWithTax.HeaderText = "cRateWithTax"
            MyRawcrateWithTax.DataPropertyName = "cRateWithTax"
            MyRawcrateWithTax.HeaderText = "cRateWithTax"
            MyRawcrateWithTax.Name = "cRateWithTax"
            MyRawcrateWithTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawcrateWithTax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawcrateWithTax.Visible = False
            dgvItemRaw.Columns.Add(MyRawcrateWithTax)

            MyRawGrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
            MyRawGrossValueAfterRateDiscount.DataPropertyName = "GrossValueAfterRateDiscount"
            MyRawGrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
            MyRawGrossValueAfterRateDiscount.Name = "GrossValueAfterRateDiscount"
            MyRawGrossValueAfterRateDiscount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawGrossValueAfterRateDiscount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawGrossValueAfterRateDiscount.Visible = False
            dgvItemRaw.Columns.Add(MyRawGrossValueAfterRateDiscount)

            MyRawNontaxable.HeaderText = "NontaxableAmount"
            MyRawNontaxable.DataPropertyName = "NontaxableAmount"
            MyRawNontaxable.HeaderText = "NontaxableAmount"
            MyRawNontaxable.Name = "NontaxableAmount"
            MyRawNontaxable.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawNontaxable.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawNontaxable.Visible = False
            dgvItemRaw.Columns.Add(MyRawNontaxable)
            MyRawCCessPer.HeaderText = "CCessPer"
            MyRawCCessPer.DataPropertyName = "CCessPer"
            MyRawCCessPer.HeaderText = "CCessPer"
            MyRawCCessPer.Name = "CCessPer"
            MyRawCCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawCCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawCCessPer.Visible = False
            dgvItemRaw.Columns.Add(MyRawCCessPer)
            MyRawCompCessQty.HeaderText = "CompCessQty"
            MyRawCompCessQty.DataPropertyName = "CompCessQty"
            MyRawCompCessQty.HeaderText = "CompCessQty"
            MyRawCompCessQty.Name = "CompCessQty"
            MyRawCompCessQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawCompCessQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawCompCessQty.Visible = False
            dgvItemRaw.Columns.Add(MyRawCompCessQty)
            MyRawStockMRP.HeaderText = "StockMRP"
            MyRawStockMRP.DataPropertyName = "StockMRP"
            MyRawStockMRP.HeaderText = "StockMRP"
            MyRawStockMRP.Name = "StockMRP"
            MyRawStockMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawStockMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawStockMRP.Visible = False
            dgvItemRaw.Columns.Add(MyRawStockMRP)
            MyRawIagentCommPer.HeaderText = "IagentCommPer"
            MyRawIagentCommPer.DataPropertyName = "IagentCommPer"
            MyRawIagentCommPer.HeaderText = "IagentCommPer"
            MyRawIagentCommPer.Name = "IagentCommPer"
            MyRawIagentCommPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawIagentCommPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawIagentCommPer.Visible = False
            dgvItemRaw.Columns.Add(MyRawIagentCommPer)
            MyRawIColieAmount.HeaderText = "IColieAmount"
            MyRawIColieAmount.DataPropertyName = "IColieAmount"
            MyRawIColieAmount.HeaderText = "IColieAmount"
            MyRawIColieAmount.Name = "IColieAmount"
            MyRawIColieAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawIColieAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawIColieAmount.Visible = False
            dgvItemRaw.Columns.Add(MyRawIColieAmount)

            MyRawRateInclusive.HeaderText = "RateDummy"
            MyRawRateInclusive.DataPropertyName = "RateDummy"
            MyRawRateInclusive.HeaderText = "RateDummy"
            MyRawRateInclusive.Name = "RateDummy"
            MyRawDummy.Visible = False
            dgvItemRaw.Columns.Add(MyRawDummy)

            ' FinishedItemID, FinishedItemStockID and GroupItemID are found only in the raw grid.
            ' They are hidden and appended after the dummy, at indexes 29, 30 and 31.
            MyRawFinishedItemID.HeaderText = "FinishedItemID"
            MyRawFinishedItemID.DataPropertyName = "FinishedItemID"
            MyRawFinishedItemID.HeaderText = "FinishedItemID"
            MyRawFinishedItemID.Name = "FinishedItemID"
            MyRawFinishedItemID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawFinishedItemID.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawFinishedItemID.Visible = False
            dgvItemRaw.Columns.Add(MyRawFinishedItemID)


            MyRawFinishedItemStockID.HeaderText = "FinishedItemStockID"
            MyRawFinishedItemStockID.DataPropertyName = "FinishedItemStockID"
            MyRawFinishedItemStockID.HeaderText = "FinishedItemStockID"
            MyRawFinishedItemStockID.Name = "FinishedItemStockID"
            MyRawFinishedItemStockID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawFinishedItemStockID.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawFinishedItemStockID.Visible = False
            dgvItemRaw.Columns.Add(MyRawFinishedItemStockID)
            MyRawGroupItemID.HeaderText = "GroupItemID"
            MyRawGroupItemID.DataPropertyName = "GroupItemID"
            MyRawGroupItemID.HeaderText = "GroupItemID"
            MyRawGroupItemID.Name = "GroupItemID"
            MyRawGroupItemID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawGroupItemID.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            MyRawGroupItemID.Visible = False
            dgvItemRaw.Columns.Add(MyRawGroupItemID)





            dgvItemRaw.Refresh()
            ' Raw Edit and Delete buttons are set up like the main grid's: Edit hidden, Delete
            ' visible with a header, both appended at the end at indexes 32 and 33.
            MyRawButtonEditColumn.Width = 10
            MyRawButtonEditColumn.UseColumnTextForButtonValue = True
            MyRawButtonEditColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            MyRawButtonEditColumn.FlatStyle = FlatStyle.Standard
            MyRawButtonEditColumn.CellTemplate.Style.BackColor = Color.Red
            MyRawButtonEditColumn.Text = "Edit"
            dgvItemRaw.Columns.Insert(dgvItemRaw.ColumnCount, MyRawButtonEditColumn)
            MyRawButtonEditColumn.Visible = False
            MyRawButtonDeleteColumn.Width = 10
            MyRawButtonDeleteColumn.UseColumnTextForButtonValue = True
            MyRawButtonDeleteColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            MyRawButtonDeleteColumn.FlatStyle = FlatStyle.Standard
            MyRawButtonDeleteColumn.CellTemplate.Style.BackColor = Color.Red
            MyRawButtonDeleteColumn.Text = "Delete"
            MyRawButtonDeleteColumn.HeaderText = "Delete"
            dgvItemRaw.Columns.Insert(dgvItemRaw.ColumnCount, MyRawButtonDeleteColumn)
            MyRawQty.DataPropertyName = "Qty"
            MyRawRate.DataPropertyName = "Rate"
            MyRawMRP.DataPropertyName = "MRP"
            MyRawGrossAmount.HeaderText = "GrossAmount"
            MyRawPrate.Visible = False

            MyRawcrate.Visible = False

            MyRawtaxable.Visible = False
            MyRawtaxPer.Visible = False
            MyRawtax.Visible = False
            MyRawItemID.Visible = False
            MyRawRateInclusive.Visible = False
            MyRawDummy.Visible = False
            ' Batch and expiry visibility again follow blnBatchCode here before the flag and width
            ' passes below.
            MyRawBarcode.Visible = DCSApp.blnBatchCode
            MyRawExpiry.Visible = DCSApp.blnBatchCode
        End If
        If mytrans.blnshowscrap Then
            ' Built only when scrap is shown and the grid has fewer than 25 columns. It ends with
            ' 31 columns, so repeat calls skip it.
            If dgvItemScrap.Columns.Count < 25 Then
                ' Scrap mirrors the raw order from SlNo at 0 to IColieAmount at 27 and the dummy
                ' at 28, without the finished-item and group columns, so Edit and Delete land at
                ' 29 and 30.
                MyScrapSLNo.HeaderText = "SlNo"
                MyScrapSLNo.DataPropertyName = "SlNo"
                MyScrapSLNo.HeaderText = "SlNo"
                MyScrapSLNo.Name = "SLNo"
                MyScrapSLNo.ReadOnly = True
                MyScrapSLNo.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapSLNo)
                MyScrapItemCode.HeaderText = "ItemCode"
                MyScrapItemCode.DataPropertyName = "ItemCode"
                MyScrapItemCode.HeaderText = "ItemCode"
                MyScrapItemCode.Name = "ItemCode"
                MyScrapItemCode.ReadOnly = True

                MyScrapItemCode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapItemCode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapItemCode.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapItemCode)
                MyScrapItemName.HeaderText = "ItemName"
                MyScrapItemName.DataPropertyName = "ItemName"
                MyScrapItemName.HeaderText = "ItemName"
                MyScrapItemName.Name = "ItemName"
                MyScrapItemName.ReadOnly = True
                MyScrapItemName.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapItemName.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapItemName.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapItemName)
                MyScrapBarcode.HeaderText = "Barcode"
                MyScrapBarcode.DataPropertyName = "Barcode"
                MyScrapBarcode.HeaderText = "Barcode"
                MyScrapBarcode.Name = "Barcode"
                MyScrapBarcode.ReadOnly = True
                MyScrapBarcode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapBarcode.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapBarcode.Visible = DCSApp.blnBatchCode
                MyScrapBarcode.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapBarcode)
                MyScrapExpiry.HeaderText = "Expiry"
                MyScrapExpiry.DataPropertyName = "Expiry"
                MyScrapExpiry.HeaderText = "Expiry"
                MyScrapExpiry.Name = "Expiry"
                MyScrapExpiry.ReadOnly = True
                MyScrapExpiry.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapExpiry.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapExpiry.Visible = False
                MyScrapExpiry.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapExpiry)
                MyScrapUnit.HeaderText = "Unit"
                MyScrapUnit.DataPropertyName = "Unit"
                MyScrapUnit.HeaderText = "Unit"
                MyScrapUnit.Name = "Unit"
                MyScrapUnit.ReadOnly = True
                MyScrapUnit.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapUnit.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapUnit.Visible = False
                MyScrapUnit.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapUnit)
                MyScrapSerialNo.HeaderText = "SerialNo"
                MyScrapSerialNo.DataPropertyName = "SerialNo"
                MyScrapSerialNo.HeaderText = "SerialNo"
                MyScrapSerialNo.Name = "SerialNo"
                MyScrapSerialNo.ReadOnly = True
                MyScrapSerialNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapSerialNo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyScrapSerialNo.SortMode = DataGridViewColumnSortMode.NotSortable
                MyScrapSerialNo.Width = 1
                dgvItemScrap.Columns.Add(MyScrapSerialNo)
                MyScrapSerialNo.Visible = False
                MyScrapQty.HeaderText = "Qty"
                MyScrapQty.DataPropertyName = "Qty"
                MyScrapQty.HeaderText = "Qty"
                MyScrapQty.Name = "Qty"
                MyScrapQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapQty.SortMode = DataGridViewColumnSortMode.NotSortable
                MyScrapQty.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
                MyScrapQty.ValueType = GetType(Double)
                dgvItemScrap.Columns.Add(MyScrapQty)
                MyScrapRate.HeaderText = "Rate"
                MyScrapRate.DataPropertyName = "Rate"
                MyScrapRate.HeaderText = "Rate"
                MyScrapRate.Name = "Rate"
                MyScrapRate.SortMode = DataGridViewColumnSortMode.NotSortable
                MyScrapRate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapRate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapRate.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
                MyScrapRate.ValueType = GetType(Double)
                dgvItemScrap.Columns.Add(MyScrapRate)
                MyScrapMRP.HeaderText = "MRP"
                MyScrapMRP.DataPropertyName = "MRP"
                MyScrapMRP.HeaderText = "MRP"
                MyScrapMRP.Name = "MRP"
                MyScrapMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapMRP.Visible = True
                MyScrapMRP.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapMRP)
                MyScrapGrossAmount.HeaderText = "GrossAmount"
                MyScrapGrossAmount.DataPropertyName = "GrossAmount"
                MyScrapGrossAmount.HeaderText = "GrossAmount"
                MyScrapGrossAmount.Name = "GrossAmount"
                MyScrapGrossAmount.Visible = False
                MyScrapGrossAmount.ReadOnly = True
                MyScrapGrossAmount.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScrapGrossAmount)
                MyScraptaxable.HeaderText = "Taxable"
                MyScraptaxable.DataPropertyName = "Taxable"
                MyScraptaxable.HeaderText = "Taxable"
                MyScraptaxable.Name = "Taxable"
                MyScraptaxable.Visible = False
                dgvItemScrap.Columns.Add(MyScraptaxable)
                MyScraptaxPer.HeaderText = "TaxPer"
                MyScraptaxPer.DataPropertyName = "TaxPer"
                MyScraptaxPer.HeaderText = "TaxPer"
                MyScraptaxPer.Name = "TaxPer"
                MyScraptaxPer.Visible = True
                MyScraptaxPer.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvItemScrap.Columns.Add(MyScraptaxPer)
                MyScraptax.HeaderText = "Tax"
                MyScraptax.DataPropertyName = "Tax"
                MyScraptax.HeaderText = "Tax"
                MyScraptax.Name = "Tax"
                MyScraptax.Visible = True
                MyScraptax.SortMode = DataGridViewColumnSortMode.NotSortable
                MyScraptax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScraptax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvItemScrap.Columns.Add(MyScraptax)
                ' The tax column at index 14 is named and bound as SGST here, while the main and
                ' raw grids use GST. A lookup by name must use the grid's own name.
                MyScrapGST.HeaderText = "SGST"
                MyScrapGST.DataPropertyName = "SGST"
                MyScrapGST.HeaderText = "SGST"
                MyScrapGST.Name = "SGST"
                MyScrapGST.Visible = False
                dgvItemScrap.Columns.Add(MyScrapGST)
                MyScrapNetAmount.HeaderText = "NetAmount"
                MyScrapNetAmount.DataPropertyName = "NetAmount"
                MyScrapNetAmount.HeaderText = "NetAmount"
                MyScrapNetAmount.Name = "NetAmount"
                MyScrapNetAmount.ReadOnly = True
                MyScrapNetAmount.SortMode = DataGridViewColumnSortMode.NotSortable
                MyScrapNetAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapNetAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvItemScrap.Columns.Add(MyScrapNetAmount)
                MyScrapItemID.HeaderText = "ItemID"
                MyScrapItemID.DataPropertyName = "ItemID"
                MyScrapItemID.HeaderText = "ItemID"
                MyScrapItemID.Name = "ItemID"
                dgvItemScrap.Columns.Add(MyScrapItemID)
                MyScrapRateInclusive.HeaderText = "RateInclusive"
                MyScrapRateInclusive.DataPropertyName = "RateInclusive"
                MyScrapRateInclusive.HeaderText = "RateInclusive"
                MyScrapRateInclusive.Name = "RateInclusive"
                MyScrapRateInclusive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapRateInclusive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvItemScrap.Columns.Add(MyScrapRateInclusive)
                MyScrapPrate.HeaderText = "PRate"
                MyScrapPrate.DataPropertyName = "PRate"
                MyScrapPrate.HeaderText = "PRate"
                MyScrapPrate.Name = "PRate"
                MyScrapPrate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapPrate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapPrate.Visible = False
                dgvItemScrap.Columns.Add(MyScrapPrate)
                MyScrapcrate.HeaderText = "cRate"
                MyScrapcrate.DataPropertyName = "cRate"
                MyScrapcrate.HeaderText = "cRate"
                MyScrapcrate.Name = "cRate"
                MyScrapcrate.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapcrate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapcrate.Visible = False
                dgvItemScrap.Columns.Add(MyScrapcrate)
                MyScrapcrateWithTax.HeaderText = "cRateWithTax"
                MyScrapcrateWithTax.DataPropertyName = "cRateWithTax"
                MyScrapcrateWithTax.HeaderText = "cRateWithTax"
                MyScrapcrateWithTax.Name = "cRateWithTax"
                MyScrapcrateWithTax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapcrateWithTax.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapcrateWithTax.Visible = False
                dgvItemScrap.Columns.Add(MyScrapcrateWithTax)
                MyScrapGrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
                MyScrapGrossValueAfterRateDiscount.DataPropertyName = "GrossValueAfterRateDiscount"
                MyScrapGrossValueAfterRateDiscount.HeaderText = "GrossValueAfterRateDiscount"
                MyScrapGrossValueAfterRateDiscount.Name = "GrossValueAfterRateDiscount"
                MyScrapGrossValueAfterRateDiscount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapGrossValueAfterRateDiscount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapGrossValueAfterRateDiscount.Visible = False
                dgvItemScrap.Columns.Add(MyScrapGrossValueAfterRateDiscount)
                MyScrapNontaxable.HeaderText = "NontaxableAmount"
                MyScrapNontaxable.DataPropertyName = "NontaxableAmount"
                MyScrapNontaxable.HeaderText = "NontaxableAmount"
                MyScrapNontaxable.Name = "NontaxableAmount"
                MyScrapNontaxable.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapNontaxable.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapNontaxable.Visible = False
                dgvItemScrap.Columns.Add(MyScrapNontaxable)
                MyScrapCCessPer.HeaderText = "CCessPer"
                MyScrapCCessPer.DataPropertyName = "CCessPer"
                MyScrapCCessPer.HeaderText = "CCessPer"
                MyScrapCCessPer.Name = "CCessPer"
                MyScrapCCessPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapCCessPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapCCessPer.Visible = False
                dgvItemScrap.Columns.Add(MyScrapCCessPer)
                MyScrapCompCessQty.HeaderText = "CompCessQty"
                MyScrapCompCessQty.DataPropertyName = "CompCessQty"
                MyScrapCompCessQty.HeaderText = "CompCessQty"
                MyScrapCompCessQty.Name = "CompCessQty"
                MyScrapCompCessQty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapCompCessQty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapCompCessQty.Visible = False
                dgvItemScrap.Columns.Add(MyScrapCompCessQty)
                MyScrapStockMRP.HeaderText = "StockMRP"
                MyScrapStockMRP.DataPropertyName = "StockMRP"
                MyScrapStockMRP.HeaderText = "StockMRP"
                MyScrapStockMRP.Name = "StockMRP"
                MyScrapStockMRP.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapStockMRP.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapStockMRP.Visible = False
                dgvItemScrap.Columns.Add(MyScrapStockMRP)
                MyScrapIagentCommPer.HeaderText = "IagentCommPer"
                MyScrapIagentCommPer.DataPropertyName = "IagentCommPer"
                MyScrapIagentCommPer.HeaderText = "IagentCommPer"
                MyScrapIagentCommPer.Name = "IagentCommPer"
                MyScrapIagentCommPer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapIagentCommPer.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapIagentCommPer.Visible = False
                dgvItemScrap.Columns.Add(MyScrapIagentCommPer)
                MyScrapIColieAmount.HeaderText = "IColieAmount"
                MyScrapIColieAmount.DataPropertyName = "IColieAmount"
                MyScrapIColieAmount.HeaderText = "IColieAmount"
                MyScrapIColieAmount.Name = "IColieAmount"
                MyScrapIColieAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapIColieAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                MyScrapIColieAmount.Visible = False
                dgvItemScrap.Columns.Add(MyScrapIColieAmount)

                MyScrapRateInclusive.HeaderText = "RateDummy"
                MyScrapRateInclusive.DataPropertyName = "RateDummy"
                MyScrapRateInclusive.HeaderText = "RateDummy"
                MyScrapRateInclusive.Name = "RateDummy"
                MyScrapDummy.Visible = False
                dgvItemScrap.Columns.Add(MyScrapDummy)
                dgvItemScrap.Refresh()
                MyScrapButtonEditColumn.Width = 10
                MyScrapButtonEditColumn.UseColumnTextForButtonValue = True
                MyScrapButtonEditColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                MyScrapButtonEditColumn.FlatStyle = FlatStyle.Standard
                MyScrapButtonEditColumn.CellTemplate.Style.BackColor = Color.Red
                MyScrapButtonEditColumn.Text = "Edit"
                dgvItemScrap.Columns.Insert(dgvItemScrap.ColumnCount, MyScrapButtonEditColumn)
                MyScrapButtonEditColumn.Visible = False
                MyScrapButtonDeleteColumn.Width = 10
                MyScrapButtonDeleteColumn.UseColumnTextForButtonValue = True
                MyScrapButtonDeleteColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                MyScrapButtonDeleteColumn.FlatStyle = FlatStyle.Standard
                MyScrapButtonDeleteColumn.CellTemplate.Style.BackColor = Color.Red
                MyScrapButtonDeleteColumn.Text = "Delete"
                MyScrapButtonDeleteColumn.HeaderText = "Delete"
                dgvItemScrap.Columns.Insert(dgvItemScrap.ColumnCount, MyScrapButtonDeleteColumn)
                MyScrapQty.DataPropertyName = "Qty"
                MyScrapRate.DataPropertyName = "Rate"
                MyScrapMRP.DataPropertyName = "MRP"
                MyScrapGrossAmount.HeaderText = "GrossAmount"
                MyScrapPrate.Visible = False

                MyScrapcrate.Visible = False

                MyScraptaxable.Visible = False
                MyScraptaxPer.Visible = False
                MyScraptax.Visible = False
                ' The scrap SGST column is hidden in this pass, though StrColWidth(14) can show it
                ' again below.
                MyScrapGST.Visible = False
                MyScrapItemID.Visible = False
                MyScrapRateInclusive.Visible = False
                MyScrapDummy.Visible = False
                MyScrapBarcode.Visible = DCSApp.blnBatchCode
                MyScrapExpiry.Visible = DCSApp.blnBatchCode
            End If
        End If


        ' Totals run after the three grids have their columns and before their visibility and
        ' widths are set.
        CALCTOTAL()
        CALCTOTALRaw()

        ' dgvItemMaster rows are addressed by index: 2 follows batch codes, 3 expiry, 6 units, and
        ' 7 and 8 any non-zero tax mode. The grid needs at least nine rows; if it has fewer, the
        ' failing line is skipped by the error handler.
        dgvItemMaster.Rows(2).Visible = DCSApp.blnBatchCode
        dgvItemMaster.Rows(6).Visible = DCSApp.blnunit
        dgvItemMaster.Rows(7).Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
        dgvItemMaster.Rows(8).Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
        dgvItemMaster.Rows(3).Visible = DCSApp.BlnExpiry
        ' The raw master grid uses the same row indexes and flags, so both must keep their rows in
        ' the same order.
        dgvItemMasterRaw.Rows(2).Visible = DCSApp.blnBatchCode
        dgvItemMasterRaw.Rows(6).Visible = DCSApp.blnunit
        dgvItemMasterRaw.Rows(7).Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
        dgvItemMasterRaw.Rows(8).Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
        dgvItemMasterRaw.Rows(3).Visible = DCSApp.BlnExpiry
        If mytrans.blnshowscrap Then
            dgvItemMasterScrap.Rows(2).Visible = DCSApp.blnBatchCode
            dgvItemMasterScrap.Rows(6).Visible = DCSApp.blnunit
            dgvItemMasterScrap.Rows(7).Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
            dgvItemMasterScrap.Rows(8).Visible = (DCSApp.IntTaxmodeNONEVATGST <> 0)
            dgvItemMasterScrap.Rows(3).Visible = DCSApp.BlnExpiry
        End If
        ' Serial-number boxes follow BlnSerialNo. When the main one is hidden, column 5 of tlbgrid
        ' is set to Absolute width 0 to close the gap.
        txtSerialNo.Visible = DCSApp.BlnSerialNo
        If txtSerialNo.Visible = False Then : tlbgrid.ColumnStyles(5).SizeType = SizeType.Absolute : tlbgrid.ColumnStyles(5).Width = 0 : End If
        txtSerialNoRaw.Visible = DCSApp.BlnSerialNo
        If mytrans.blnshowscrap Then txtSerialNoScrap.Visible = DCSApp.BlnSerialNo

        ' These flag-based settings for Barcode, Expiry, Unit and SerialNo are followed by the
        ' width block, which sets Visible again for the same columns. A non-zero width shows a
        ' column even when its DCSApp flag is off, and a zero width hides it even when the flag is
        ' on.
        DGVItem.Columns.Item(3).Visible = DCSApp.blnBatchCode
        DGVItem.Columns.Item(5).Visible = DCSApp.blnunit
        DGVItem.Columns.Item(6).Visible = DCSApp.BlnSerialNo
        DGVItem.Columns.Item(4).Visible = (DCSApp.BlnExpiry)


        ' Width settings: a value of 0 hides the column, and any other value is turned into a
        ' width with Val and shows it. Settings 1 to 6 map to columns 1 to 6, with setting 5
        ' addressing Unit by name. Example: StrColWidth(2) = 180 makes ItemName 180 pixels wide
        ' and visible.
        If mytrans.StrColWidth(1) = 0 Then
            DGVItem.Columns.Item(1).Visible = False
        Else
            DGVItem.Columns.Item(1).Width = Val(mytrans.StrColWidth(1))
            DGVItem.Columns.Item(1).Visible = True
        End If
        If mytrans.StrColWidth(2) = 0 Then
            DGVItem.Columns.Item(2).Visible = False
        Else
            DGVItem.Columns.Item(2).Width = Val(mytrans.StrColWidth(2))
            DGVItem.Columns.Item(2).Visible = True
        End If
        If mytrans.StrColWidth(3) = 0 Then
            DGVItem.Columns.Item(3).Visible = False
        Else
            DGVItem.Columns.Item(3).Width = Val(mytrans.StrColWidth(3))
            DGVItem.Columns.Item(3).Visible = True
        End If


        If mytrans.StrColWidth(4) = 0 Then
            DGVItem.Columns.Item(4).Visible = False
        Else
            DGVItem.Columns.Item(4).Width = Val(mytrans.StrColWidth(4))
            DGVItem.Columns.Item(4).Visible = True
        End If

        If mytrans.StrColWidth(5) = 0 Then
            DGVItem.Columns.Item("Unit").Visible = False
        Else
            DGVItem.Columns.Item("Unit").Width = Val(mytrans.StrColWidth(5))
            DGVItem.Columns.Item("Unit").Visible = True
        End If
        If mytrans.StrColWidth(6) = 0 Then
            DGVItem.Columns.Item(6).Visible = False
        Else
            DGVItem.Columns.Item(6).Width = Val(mytrans.StrColWidth(6))
            DGVItem.Columns.Item(6).Visible = True
        End If
        ' From setting 7 on, the indexes shift by two. Settings 7, 8 and 9 size Qty, Rate and MRP
        ' at columns 9, 10 and 11, and StockQty and ActualQty at 7 and 8 are not touched.
        If mytrans.StrColWidth(7) = 0 Then
            DGVItem.Columns.Item(9).Visible = False
        Else
            DGVItem.Columns.Item(9).Width = Val(mytrans.StrColWidth(7))
            DGVItem.Columns.Item(9).Visible = True
        End If
        If mytrans.StrColWidth(8) = 0 Then
            DGVItem.Columns.Item(10).Visible = False
        Else
            DGVItem.Columns.Item(10).Width = Val(mytrans.StrColWidth(8))
            DGVItem.Columns.Item(10).Visible = True
        End If
        If mytrans.StrColWidth(9) = 0 Then
            DGVItem.Columns.Item(11).Visible = False
        Else
            DGVItem.Columns.Item(11).Width = Val(mytrans.StrColWidth(9))
            DGVItem.Columns.Item(11).Visible = True
        End If
        ' Price-list columns are sized only for parent type 20, read from mytrans. Settings 9 to
        ' 13 go to the percent columns 12, 14, 16, 18 and 20, and settings 14 to 18 go to the
        ' value columns 13, 15, 17, 19 and 21. Setting 9 is read again here, so it sizes MRP and
        ' the first percent column alike.
        If mytrans.MParentVchTypeID = 20 Then
            If mytrans.StrColWidth(9) = 0 Then
                DGVItem.Columns.Item(12).Visible = False
            Else
                DGVItem.Columns.Item(12).Width = Val(mytrans.StrColWidth(9))
                DGVItem.Columns.Item(12).Visible = True
            End If

            ' Example: StrColWidth(10) = 60 shows the second percent column, index 14, at 60
            ' pixels; a value of 0 hides it.
            If mytrans.StrColWidth(10) = 0 Then
                DGVItem.Columns.Item(14).Visible = False
            Else
                DGVItem.Columns.Item(14).Width = Val(mytrans.StrColWidth(10))
                DGVItem.Columns.Item(14).Visible = True
            End If
            If mytrans.StrColWidth(11) = 0 Then
                DGVItem.Columns.Item(16).Visible = False
            Else
                DGVItem.Columns.Item(16).Width = Val(mytrans.StrColWidth(11))
                DGVItem.Columns.Item(16).Visible = True
            End If
            If mytrans.StrColWidth(12) = 0 Then
                DGVItem.Columns.Item(18).Visible = False
            Else
                DGVItem.Columns.Item(18).Width = Val(mytrans.StrColWidth(12))
                DGVItem.Columns.Item(18).Visible = True
            End If
            If mytrans.StrColWidth(13) = 0 Then
                DGVItem.Columns.Item(20).Visible = False
            Else
                DGVItem.Columns.Item(20).Width = Val(mytrans.StrColWidth(13))
                DGVItem.Columns.Item(20).Visible = True
            End If

            If mytrans.StrColWidth(14) = 0 Then
                DGVItem.Columns.Item(13).Visible = False
            Else
                DGVItem.Columns.Item(13).Width = Val(mytrans.StrColWidth(14))
                DGVItem.Columns.Item(13).Visible = True
            End If
            If mytrans.StrColWidth(15) = 0 Then
                DGVItem.Columns.Item(15).Visible = False
            Else
                DGVItem.Columns.Item(15).Width = Val(mytrans.StrColWidth(15))
                DGVItem.Columns.Item(15).Visible = True
            End If
            If mytrans.StrColWidth(16) = 0 Then
                DGVItem.Columns.Item(17).Visible = False
            Else
                DGVItem.Columns.Item(17).Width = Val(mytrans.StrColWidth(16))
                DGVItem.Columns.Item(17).Visible = True
            End If
            If mytrans.StrColWidth(17) = 0 Then
                DGVItem.Columns.Item(19).Visible = False
            Else
                DGVItem.Columns.Item(19).Width = Val(mytrans.StrColWidth(17))
                DGVItem.Columns.Item(19).Visible = True
            End If
            If mytrans.StrColWidth(18) = 0 Then
                DGVItem.Columns.Item(21).Visible = False
            Else
                DGVItem.Columns.Item(21).Width = Val(mytrans.StrColWidth(18))
                DGVItem.Columns.Item(21).Visible = True
            End If
        Else
            ' For other parent types the ten price-list columns are all hidden, overriding the
            ' Pricelist-based visibility they were given when created.
            DGVItem.Columns.Item(12).Visible = False
            DGVItem.Columns.Item(14).Visible = False
            DGVItem.Columns.Item(16).Visible = False
            DGVItem.Columns.Item(18).Visible = False
            DGVItem.Columns.Item(20).Visible = False
            DGVItem.Columns.Item(13).Visible = False
            DGVItem.Columns.Item(15).Visible = False
            DGVItem.Columns.Item(17).Visible = False
            DGVItem.Columns.Item(19).Visible = False
            DGVItem.Columns.Item(21).Visible = False
        End If
        ' Settings 19 to 24 map to columns 22 to 27, GrossAmount through NetAmount. Taxable,
        ' TaxPer, Tax and GST, hidden earlier, can be shown again by a non-zero width here.
        If mytrans.StrColWidth(19) = 0 Then
            DGVItem.Columns.Item(22).Visible = False
        Else
            DGVItem.Columns.Item(22).Width = Val(mytrans.StrColWidth(19))
            DGVItem.Columns.Item(22).Visible = True
        End If
        If mytrans.StrColWidth(20) = 0 Then
            DGVItem.Columns.Item(23).Visible = False
        Else
            DGVItem.Columns.Item(23).Width = Val(mytrans.StrColWidth(20))
            DGVItem.Columns.Item(23).Visible = True
        End If
        If mytrans.StrColWidth(21) = 0 Then
            DGVItem.Columns.Item(24).Visible = False
        Else
            DGVItem.Columns.Item(24).Width = Val(mytrans.StrColWidth(21))
            DGVItem.Columns.Item(24).Visible = True
        End If
        If mytrans.StrColWidth(22) = 0 Then
            DGVItem.Columns.Item(25).Visible = False
        Else
            DGVItem.Columns.Item(25).Width = Val(mytrans.StrColWidth(22))
            DGVItem.Columns.Item(25).Visible = True
        End If
        If mytrans.StrColWidth(23) = 0 Then
            DGVItem.Columns.Item(26).Visible = False
        Else
            DGVItem.Columns.Item(26).Width = Val(mytrans.StrColWidth(23))
            DGVItem.Columns.Item(26).Visible = True
        End If
        If mytrans.StrColWidth(24) = 0 Then
            DGVItem.Columns.Item(27).Visible = False
        Else
            DGVItem.Columns.Item(27).Width = Val(mytrans.StrColWidth(24))
            DGVItem.Columns.Item(27).Visible = True
        End If
        ' ItemID and RateInclusive at 28 and 29, and the columns reached through the named
        ' constants, are hidden regardless of the width settings.
        DGVItem.Columns.Item(28).Visible = False
        DGVItem.Columns.Item(29).Visible = False
        DGVItem.Columns.Item(cPrate).Visible = False
        DGVItem.Columns.Item(cCrate).Visible = False
        DGVItem.Columns.Item(cCratewithtax).Visible = False
        DGVItem.Columns.Item(cGrossValueAfterRateDiscount).Visible = False
        DGVItem.Columns.Item(cNonTaxable).Visible = False
        DGVItem.Columns.Item(cCCessPer).Visible = False
        DGVItem.Columns.Item(cCCompCessQty).Visible = False
        DGVItem.Columns.Item(cStockMRP).Visible = False
        DGVItem.Columns.Item(cCoolie).Visible = False

        DGVItem.Columns.Item(28).Visible = False
        DGVItem.Columns.Item(29).Visible = False
        DGVItem.Columns.Item(cCrate).Visible = False
        DGVItem.Columns.Item(cCratewithtax).Visible = False
        DGVItem.Columns.Item(cPrate).Visible = False
        DGVItem.Columns.Item(cGroupItemID).Visible = False
        ' The raw grid uses the same flags and settings, but from 7 to 15 its indexes match the
        ' settings one to one: 7 Qty, 8 Rate, 9 MRP, 10 GrossAmount, 11 Taxable, 12 TaxPer, 13
        ' Tax, 14 GST, 15 NetAmount. So StrColWidth(10) sizes a price-list percent column in
        ' DGVItem but GrossAmount here.
        dgvItemRaw.Columns.Item(3).Visible = DCSApp.blnBatchCode
        dgvItemRaw.Columns.Item(5).Visible = DCSApp.blnunit
        dgvItemRaw.Columns.Item(6).Visible = DCSApp.BlnSerialNo
        dgvItemRaw.Columns.Item(4).Visible = DCSApp.BlnExpiry
        ' Example: StrColWidth(1) = 90 gives ItemCode 90 pixels in DGVItem and in dgvItemRaw,
        ' since setting 1 maps to index 1 in both.
        If mytrans.StrColWidth(1) = 0 Then
            dgvItemRaw.Columns.Item(1).Visible = False
        Else
            dgvItemRaw.Columns.Item(1).Width = Val(mytrans.StrColWidth(1))
            dgvItemRaw.Columns.Item(1).Visible = True
        End If
        If mytrans.StrColWidth(2) = 0 Then
            dgvItemRaw.Columns.Item(2).Visible = False
        Else
            dgvItemRaw.Columns.Item(2).Width = Val(mytrans.StrColWidth(2))
            dgvItemRaw.Columns.Item(2).Visible = True
        End If
        If mytrans.StrColWidth(3) = 0 Then
            dgvItemRaw.Columns.Item(3).Visible = False
        Else
            dgvItemRaw.Columns.Item(3).Width = Val(mytrans.StrColWidth(3))
            dgvItemRaw.Columns.Item(3).Visible = True
        End If


        If mytrans.StrColWidth(4) = 0 Then
            dgvItemRaw.Columns.Item(4).Visible = False
        Else
            dgvItemRaw.Columns.Item(4).Width = Val(mytrans.StrColWidth(4))
            dgvItemRaw.Columns.Item(4).Visible = True
        End If

        If mytrans.StrColWidth(5) = 0 Then
            dgvItemRaw.Columns.Item("Unit").Visible = False
        Else
            dgvItemRaw.Columns.Item("Unit").Width = Val(mytrans.StrColWidth(5))
            dgvItemRaw.Columns.Item("Unit").Visible = True
        End If

        If mytrans.StrColWidth(6) = 0 Then
            dgvItemRaw.Columns.Item(6).Visible = False
        Else
            dgvItemRaw.Columns.Item(6).Width = Val(mytrans.StrColWidth(6))
            dgvItemRaw.Columns.Item(6).Visible = True
        End If
        If mytrans.StrColWidth(7) = 0 Then
            dgvItemRaw.Columns.Item(7).Visible = False
        Else
            dgvItemRaw.Columns.Item(7).Width = Val(mytrans.StrColWidth(7))
            dgvItemRaw.Columns.Item(7).Visible = True
        End If
        If mytrans.StrColWidth(8) = 0 Then
            dgvItemRaw.Columns.Item(8).Visible = False
        Else
            dgvItemRaw.Columns.Item(8).Width = Val(mytrans.StrColWidth(8))
            dgvItemRaw.Columns.Item(8).Visible = True
        End If
        If mytrans.StrColWidth(9) = 0 Then
            dgvItemRaw.Columns.Item(9).Visible = False
        Else
            dgvItemRaw.Columns.Item(9).Width = Val(mytrans.StrColWidth(9))
            dgvItemRaw.Columns.Item(9).Visible = True
        End If
        If mytrans.StrColWidth(10) = 0 Then
            dgvItemRaw.Columns.Item(10).Visible = False
        Else
            dgvItemRaw.Columns.Item(10).Width = Val(mytrans.StrColWidth(10))
            dgvItemRaw.Columns.Item(10).Visible = True
        End If
        If mytrans.StrColWidth(11) = 0 Then
            dgvItemRaw.Columns.Item(11).Visible = False
        Else
            dgvItemRaw.Columns.Item(11).Width = Val(mytrans.StrColWidth(11))
            dgvItemRaw.Columns.Item(11).Visible = True
        End If
        If mytrans.StrColWidth(12) = 0 Then
            dgvItemRaw.Columns.Item(12).Visible = False
        Else
            dgvItemRaw.Columns.Item(12).Width = Val(mytrans.StrColWidth(12))
            dgvItemRaw.Columns.Item(12).Visible = True
        End If

        If mytrans.StrColWidth(13) = 0 Then
            dgvItemRaw.Columns.Item(13).Visible = False
        Else
            dgvItemRaw.Columns.Item(13).Width = Val(mytrans.StrColWidth(13))
            dgvItemRaw.Columns.Item(13).Visible = True
        End If
        If mytrans.StrColWidth(14) = 0 Then
            dgvItemRaw.Columns.Item(14).Visible = False
        Else
            dgvItemRaw.Columns.Item(14).Width = Val(mytrans.StrColWidth(14))
            dgvItemRaw.Columns.Item(14).Visible = True
        End If
        If mytrans.StrColWidth(15) = 0 Then
            dgvItemRaw.Columns.Item(15).Visible = False
        Else
            dgvItemRaw.Columns.Item(15).Width = Val(mytrans.StrColWidth(15))
            dgvItemRaw.Columns.Item(15).Visible = True
        End If

        ' Indexes 16 to 26 except 20 are hidden: ItemID, RateInclusive, PRate, cRate and the
        ' amount, cess, MRP and commission columns. cRateWithTax at 20 and the data columns after
        ' 26 were already hidden when created.
        dgvItemRaw.Columns.Item(16).Visible = False
        dgvItemRaw.Columns.Item(17).Visible = False
        dgvItemRaw.Columns.Item(18).Visible = False
        dgvItemRaw.Columns.Item(19).Visible = False
        dgvItemRaw.Columns.Item(21).Visible = False
        dgvItemRaw.Columns.Item(22).Visible = False
        dgvItemRaw.Columns.Item(23).Visible = False
        dgvItemRaw.Columns.Item(24).Visible = False
        dgvItemRaw.Columns.Item(25).Visible = False
        dgvItemRaw.Columns.Item(26).Visible = False
        dgvItemRaw.Columns.Item(16).Visible = False
        dgvItemRaw.Columns.Item(17).Visible = False
        dgvItemRaw.Columns.Item(19).Visible = False
        dgvItemRaw.Columns.Item(18).Visible = False
        ' The scrap grid repeats the raw mapping exactly: flags for columns 3 to 6, settings 1 to
        ' 15 on indexes 1 to 15, and the same hidden columns from 16 to 26.
        If mytrans.blnshowscrap Then
            dgvItemScrap.Columns.Item(3).Visible = DCSApp.blnBatchCode
            dgvItemScrap.Columns.Item(5).Visible = DCSApp.blnunit
            dgvItemScrap.Columns.Item(6).Visible = DCSApp.BlnSerialNo
            dgvItemScrap.Columns.Item(4).Visible = DCSApp.BlnExpiry
            If mytrans.StrColWidth(1) = 0 Then
                dgvItemScrap.Columns.Item(1).Visible = False
            Else
                dgvItemScrap.Columns.Item(1).Width = Val(mytrans.StrColWidth(1))
                dgvItemScrap.Columns.Item(1).Visible = True
            End If
            If mytrans.StrColWidth(2) = 0 Then
                dgvItemScrap.Columns.Item(2).Visible = False
            Else
                dgvItemScrap.Columns.Item(2).Width = Val(mytrans.StrColWidth(2))
                dgvItemScrap.Columns.Item(2).Visible = True
            End If
            If mytrans.StrColWidth(3) = 0 Then
                dgvItemScrap.Columns.Item(3).Visible = False
            Else
                dgvItemScrap.Columns.Item(3).Width = Val(mytrans.StrColWidth(3))
                dgvItemScrap.Columns.Item(3).Visible = True
            End If
            If mytrans.StrColWidth(4) = 0 Then
                dgvItemScrap.Columns.Item(4).Visible = False
            Else
                dgvItemScrap.Columns.Item(4).Width = Val(mytrans.StrColWidth(4))
                dgvItemScrap.Columns.Item(4).Visible = True
            End If
            If mytrans.StrColWidth(5) = 0 Then
                dgvItemScrap.Columns.Item("Unit").Visible = False
            Else
                dgvItemScrap.Columns.Item("Unit").Width = Val(mytrans.StrColWidth(5))
                dgvItemScrap.Columns.Item("Unit").Visible = True
            End If
            If mytrans.StrColWidth(6) = 0 Then
                dgvItemScrap.Columns.Item(6).Visible = False
            Else
                dgvItemScrap.Columns.Item(6).Width = Val(mytrans.StrColWidth(6))
                dgvItemScrap.Columns.Item(6).Visible = True
            End If
            If mytrans.StrColWidth(7) = 0 Then
                dgvItemScrap.Columns.Item(7).Visible = False
            Else
                dgvItemScrap.Columns.Item(7).Width = Val(mytrans.StrColWidth(7))
                dgvItemScrap.Columns.Item(7).Visible = True
            End If
            If mytrans.StrColWidth(8) = 0 Then
                dgvItemScrap.Columns.Item(8).Visible = False
            Else
                dgvItemScrap.Columns.Item(8).Width = Val(mytrans.StrColWidth(8))
                dgvItemScrap.Columns.Item(8).Visible = True
            End If
            If mytrans.StrColWidth(9) = 0 Then
                dgvItemScrap.Columns.Item(9).Visible = False
            Else
                dgvItemScrap.Columns.Item(9).Width = Val(mytrans.StrColWidth(9))
                dgvItemScrap.Columns.Item(9).Visible = True
            End If
            If mytrans.StrColWidth(10) = 0 Then
                dgvItemScrap.Columns.Item(10).Visible = False
            Else
                dgvItemScrap.Columns.Item(10).Width = Val(mytrans.StrColWidth(10))
                dgvItemScrap.Columns.Item(10).Visible = True
            End If
            If mytrans.StrColWidth(11) = 0 Then
                dgvItemScrap.Columns.Item(11).Visible = False
            Else
                dgvItemScrap.Columns.Item(11).Width = Val(mytrans.StrColWidth(11))
                dgvItemScrap.Columns.Item(11).Visible = True
            End If
            If mytrans.StrColWidth(12) = 0 Then
                dgvItemScrap.Columns.Item(12).Visible = False
            Else
                dgvItemScrap.Columns.Item(12).Width = Val(mytrans.StrColWidth(12))
                dgvItemScrap.Columns.Item(12).Visible = True
            End If
            If mytrans.StrColWidth(13) = 0 Then
                dgvItemScrap.Columns.Item(13).Visible = False
            Else
                dgvItemScrap.Columns.Item(13).Width = Val(mytrans.StrColWidth(13))
                dgvItemScrap.Columns.Item(13).Visible = True
            End If
            If mytrans.StrColWidth(14) = 0 Then
                dgvItemScrap.Columns.Item(14).Visible = False
            Else
                dgvItemScrap.Columns.Item(14).Width = Val(mytrans.StrColWidth(14))
                dgvItemScrap.Columns.Item(14).Visible = True
            End If
            If mytrans.StrColWidth(15) = 0 Then
                dgvItemScrap.Columns.Item(15).Visible = False
            Else
                dgvItemScrap.Columns.Item(15).Width = Val(mytrans.StrColWidth(15))
                dgvItemScrap.Columns.Item(15).Visible = True
            End If
            ' Same hidden set as the raw grid; the scrap dummy and Edit column were hidden when
            ' created, and Delete at 30 stays visible.
            dgvItemScrap.Columns.Item(16).Visible = False
            dgvItemScrap.Columns.Item(17).Visible = False
            dgvItemScrap.Columns.Item(18).Visible = False
            dgvItemScrap.Columns.Item(19).Visible = False
            dgvItemScrap.Columns.Item(21).Visible = False
            dgvItemScrap.Columns.Item(22).Visible = False
            dgvItemScrap.Columns.Item(23).Visible = False
            dgvItemScrap.Columns.Item(24).Visible = False
            dgvItemScrap.Columns.Item(25).Visible = False
            dgvItemScrap.Columns.Item(26).Visible = False
            dgvItemScrap.Columns.Item(16).Visible = False
            dgvItemScrap.Columns.Item(17).Visible = False
            dgvItemScrap.Columns.Item(19).Visible = False
            dgvItemScrap.Columns.Item(18).Visible = False
        End If
        ' Fill is set after widths and visibility. In Fill mode, visible columns are stretched to
        ' share the grid width by their FillWeight, so the pixel widths set above are not kept as
        ' fixed sizes. The Edit and Delete columns keep their own DisplayedCells sizing.
        DGVItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvItemRaw.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        If mytrans.blnshowscrap Then dgvItemScrap.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvItemMaster.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DGVBillSearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Leaves mytrans out of edit mode once setup is done.
        mytrans.BlnEditMode = False
        ' Shown again now that columns, rows and sizes are final.
        Me.Visible = True
        ' Caption bar, frames and background take the user's colour settings; the close button
        ' gets fixed colours instead.
        mecaption.BackColor = My.Settings.MyTitlebarColor
        headingPanel.BackColor = My.Settings.MyTitlebarColor
        WindowFrame.BackColor = My.Settings.MyTitlebarColor
        panelFrame.BackColor = My.Settings.MyTitlebarColor
        tlpmaintable.BackColor = My.Settings.MyBGColor
        WindowClose.BackColor = Color.MediumVioletRed
        WindowClose.FlatAppearance.MouseOverBackColor = Color.OrangeRed
        ' Button hover colour comes from the same settings so all four toolbar buttons match.
        btnDelete.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
        btnCancel.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
        btnRefresh.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
        btnsettings.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
        ' Lets the now-visible form paint before the ledger list is read, so the window appears
        ' while that query is still running.
        Application.DoEvents()
        Dim Tab1 As Boolean = True
        ' Copies each returned row's LaliasName into an AutoCompleteStringCollection. An empty
        ' result runs the loop zero times and leaves the collection empty.
        Dim dtledgerlist As DataTable = CType(rs.readbind("sp_readledger"), DataTable)
        Dim acsCollectiondebtor As New AutoCompleteStringCollection

        For iRowCount As Integer = 0 To dtledgerlist.Rows.Count - 1
            acsCollectiondebtor.Add(dtledgerlist.Rows(iRowCount)("LaliasName").ToString)
        Next

        BindSubwindow()
        ' Parent type 20 picks the repacking master and detail tables and 41 the stock-journal
        ' ones. Any other parent type leaves both names as they were before this call.
        Select Case mytrans.MParentVchTypeID
            Case 20
                StrMastertableName = "tblRepacking"
                StrDetailTableName = "tblRepackingItem"
            Case 41
                StrMastertableName = "tblStockJournal"
                StrDetailTableName = "tblStockJournalItem"
        End Select

        ' Print schemes are the reports stored for this voucher type, ordered by name.
        loadcontrol(cmbPrintScheme1, "SELECT " & " ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & mLn & " order by ReportName", False, False, False, False)
        ' "<NONE>" is added before the second scheme list is loaded. This second loadcontrol call
        ' differs from the first only in its second Boolean argument.
        cmbPrintScheme2.AddItem("<NONE>", 0, 0, -1)
        loadcontrol(cmbPrintScheme2, "SELECT " & " ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & mLn & " order by ReportName", False, True, False, False)

        txtSearch.BackColor = Color.White
        txtSearchRaw.BackColor = Color.White
        If mytrans.blnshowscrap Then txtSearchScrap.BackColor = Color.White
        ' The balance label uses the configured font at 18 point bold, centred.
        lblBalance.Font = New Font(My.Settings.FontName, 18, FontStyle.Bold)
        lblBalance.TextAlign = ContentAlignment.MiddleCenter
        ' Net-amount boxes are styled as a black panel with turquoise bold text; the raw and scrap
        ' boxes are centred, and the scrap one is styled only when scrap is shown.
        txtNetAmount.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
        txtNetAmount.TextAlign = cCratewithtax
        txtNetAmount.BackColor = Color.Black
        txtNetAmount.ForeColor = Color.Turquoise

        txtNetAmountRaw.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
        txtNetAmountRaw.TextAlign = ContentAlignment.MiddleCenter
        txtNetAmountRaw.BackColor = Color.Black
        txtNetAmountRaw.ForeColor = Color.Turquoise
        If mytrans.blnshowscrap = True Then
            txtNetAmountScrap.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
            txtNetAmountScrap.TextAlign = ContentAlignment.MiddleCenter
            txtNetAmountScrap.BackColor = Color.Black
            txtNetAmountScrap.ForeColor = Color.Turquoise
        End If
        pricelistcaption()
        ' Tooltips are shown as animated, fading balloons.
        ToolTip1.IsBalloon = True
        ToolTip1.UseAnimation = True
        ToolTip1.UseFading = True
        ' The voucher date shows a two-digit day, an abbreviated month name and a four-digit year;
        ' a DateTimePicker uses CustomFormat only when its Format is Custom.
        dtpVchDate.CustomFormat = "dd/MMM/yyyy"
        ' Leaves before the handler label. Reaching Resume Next with no active error would itself
        ' raise an error.
        Exit Sub
ErrHand:
        ' Continues at the statement after the one that failed, so setup carries on past a bad
        ' index or query without reporting anything.
        Resume Next
    End Sub

End Class
