' Prepares the receipt voucher form for one voucher type: it stores the type ID on mytrans, loads
' that type's settings, then uses them and the app-wide DCSApp values to show or hide controls,
' fill lookup lists and build both grids. Order matters: the ID is stored before the settings load
' and before the report queries that embed it, and the item-grid columns are built before totals,
' width settings and index-based lookups touch them. The form stays hidden during this layout work
' and is shown again before the autocomplete, colours and advanced-mode handler are applied.
' Because the whole routine runs under an On Error handler that resumes, a failing step is skipped
' and the remaining steps still run.
Imports LinkIDs = InventoryBiz.frmtransaction.LinkIDs
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MVchTypeID has no declared type, so it arrives as Object and is passed through unchanged to
    ''' mytrans.MVchTypeID.
    ''' </summary>
    Public Sub SetWindow(ByVal MVchTypeID)
        ' Any runtime error jumps to L2, whose Resume Next continues with the statement after the
        ' one that failed, so a partly set up form is still shown.
        On Error GoTo L2
        Me.Visible = False
        mytrans.MVchTypeID = MVchTypeID
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        InitSmallGrid()
        ' A blank colour setting is replaced with "0" so the Integer assignment below converts "0"
        ' to 0 instead of converting an empty string.
        If mytrans.StrgridColor = "" Then mytrans.StrgridColor = "0"

        Dim intGridColor As Integer = 0
        intGridColor = mytrans.StrgridColor

        tlpRefNo.Visible = mytrans.blnShowReferenceNo
        txtRefNo.Visible = mytrans.blnShowReferenceNo

        tlpEffectiveDate.Visible = True

        ' Numbering mode 0 or below locks the number and prefix boxes; modes 1 and 2 unlock them;
        ' any value above 2 leaves both boxes in whatever state they already had.
        If mytrans.Numberingmode <= 0 Then
            txtVchNo.Enabled = False
            txtvchnoPrefix.Enabled = False
        ElseIf mytrans.Numberingmode = 1 Then
            txtVchNo.Enabled = True
            txtvchnoPrefix.Enabled = True
        ElseIf mytrans.Numberingmode = 2 Then
            txtVchNo.Enabled = True ' let us be manual
            txtvchnoPrefix.Enabled = True

        End If

        cmbCostCentre.Visible = DCSApp.BlnCostCentre
        lblCostcentre.Visible = DCSApp.BlnCostCentre
        tlpCostcentre.Visible = DCSApp.BlnCostCentre

        ' Only values 0, 1 and 2 are handled; any other value leaves the tax-mode controls as they
        ' were.
        Select Case DCSApp.IntTaxmodeNONEVATGST
            Case 0
                cmbTaxMode.Visible = False
                lblTaxmode.Visible = False
                tlpTaxMode.Visible = False
            Case 1, 2
                cmbTaxMode.Visible = True
                lblTaxmode.Visible = True
                tlpTaxMode.Visible = True
        End Select

        ' In tax mode 2 the bill-type combo and label are shown while their layout panel
        ' tlpBillType is kept hidden; every other mode hides all three.
        If DCSApp.IntTaxmodeNONEVATGST = 2 Then
            cmbBillType.Visible = True
            lblBillType.Visible = True
            tlpBillType.Visible = False
            lblTaxType.Visible = True
            cbotaxType.Visible = True
            tlpTaxType.Visible = True

            cboAdvancedMode.SelectedIndex = 0

            ' The list is cleared before adding so a repeated call does not duplicate entries;
            ' mode 2 ends with 11 choices, other modes with just NONE and VAT.
            cbotaxType.Items.Clear()
            cbotaxType.Items.Add("NONE")
            cbotaxType.Items.Add("B2B")
            cbotaxType.Items.Add("B2BUR (B2B Unregd)")
            cbotaxType.Items.Add("IMPS (IMPORT of Service)")
            cbotaxType.Items.Add("IMPG  (IMPORT of Goods)")
            cbotaxType.Items.Add("CDNR (Credit/Debit Note)")
            cbotaxType.Items.Add("CDNUR (Credit/Debit Note Unregistered)")
            cbotaxType.Items.Add("AT (Advance Tax)")
            cbotaxType.Items.Add("ATADJ")
            cbotaxType.Items.Add("EXEMP")
            cbotaxType.Items.Add("ITCR")

        Else
            cbotaxType.Items.Clear()
            cbotaxType.Items.Add("NONE")
            cbotaxType.Items.Add("VAT")

            cmbBillType.Visible = False
            lblBillType.Visible = False
            tlpBillType.Visible = False
        End If


        ' The same two decimal settings also build the "n" formats of the Qty and Amount grid
        ' columns further down.
        txtAmount.DecimalPlaces = DCSApp.Gdecimal
        txtQty.DecimalPlaces = DCSApp.GQtydecimal

        Me.Text = mytrans.MVchType
        mecaption.Text = mytrans.MVchType
        dgv.GridName = dgvCalculation
        btn3.Visible = False
        btn4.Visible = False
        btn5.Visible = False
        ' Clearing first makes the calculation grid always end with exactly btn1 to btn5 in that
        ' order, with btn3 to btn5 hidden.
        dgvCalculation.Columns.Clear()
        dgvCalculation.Columns.Add(btn1)

        btn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btn2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCalculation.Columns.Add(btn2)
        dgvCalculation.Columns.Add(btn3)
        dgvCalculation.Columns.Add(btn4)
        dgvCalculation.Columns.Add(btn5)
        dgvCalculation.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)


        dgv.AddField(LinkIDs.QtyTotal.ToString, 1, "Sum(Qty)", "Sum(Qty)", mytrans.blnCalcQtyTotal)
        dgv.AddField(LinkIDs.GrossAmt.ToString, 2, "TaxableAmount*Qty", "TaxableAmount*Qty", mytrans.blnCalcGrossAmt)

        If DCSApp.IntTaxmodeNONEVATGST = 0 Then
            mytrans.blnCalcTaxableAmount = False
            mytrans.blnCalcNonTaxableAmount = False
            mytrans.blnCalcTaxableAmount = False
        End If
        dgv.AddField(LinkIDs.TaxAmount.ToString, 5, "Sum(TaxAmount)", "TaxTotal", mytrans.blnCalcTaxAmount)
        Dim blnGSTVisible As Boolean = False
        ' blnGSTVisible is True only for tax mode 2; modes 0 and 1 and any other value leave it
        ' False.
        If DCSApp.IntTaxmodeNONEVATGST = 1 Or DCSApp.IntTaxmodeNONEVATGST = 0 Then
            blnGSTVisible = False
        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
            blnGSTVisible = True
        End If
        ' Each IIf picks the field flag from the mode; e.g. in mode 1 with blnCalcVatTotal True
        ' the VAT field gets True while INTERSTATE, CGST, SGST and IGST get False, and in mode 2
        ' the VAT field is forced False and GSTType forced True.
        dgv.AddField(LinkIDs.VatTotal.ToString, 9, "Sum(VAT Amount)", "VAT Amount", IIf(blnGSTVisible, False, mytrans.blnCalcVatTotal))
        dgv.AddField(LinkIDs.INTERSTATE.ToString, 14, "INTERSTATE", "INTERSTATE", IIf(blnGSTVisible, mytrans.blnCalcINTERSTATE, False))
        dgv.AddField(LinkIDs.GSTType.ToString, 13, "GSTType", "GSTType", IIf(blnGSTVisible, True, False))
        dgv.AddField(LinkIDs.CGST.ToString, 6, "Sum(GST)", "CGST", IIf(blnGSTVisible, mytrans.blnCalcCGST, False))

        dgv.AddField(LinkIDs.SGST.ToString, 7, "Sum(SGST)", "SGST", IIf(blnGSTVisible, mytrans.blnCalcSGST, False))
        dgv.AddField(LinkIDs.IGST.ToString, 8, "Sum(IGST)", "IGST", IIf(blnGSTVisible, mytrans.blnCalcIGST, False))
        dgv.AddField(LinkIDs.NetAmount.ToString, CledgerID, "Sum(NetAmount)", "netAmount", mytrans.blnCalcNetAmount)

        lblQty.Visible = mytrans.blnshowQty
        txtQty.Visible = mytrans.blnshowQty
        TlpQty.Visible = mytrans.blnshowQty
        tlpNetAmount.Visible = mytrans.blnshowQty
        rs.Open("Select * from vwledgerBalance where LedgerID= 1 ")
        DtpEffectiveDate.Visible = mytrans.blnShowEfectiveDate
        lblEffectivedate.Visible = mytrans.blnShowEfectiveDate
        tlpEffectiveDate.Visible = mytrans.blnShowEfectiveDate

        Dim strsql2 As String = ""
        ' DebitGroupIDs is pasted as-is into the IN list, so it must be a comma-separated list of
        ' numeric IDs; when blank the list falls back to groups 16 and 17.
        If mytrans.DebitGroupIDs <> "" Then strsql2 = "where  AccountGroupID in(" & mytrans.DebitGroupIDs & ") " Else strsql2 = "where  AccountGroupID in(16,17) "

        loadcontrol(cmbLedger, "Select LID,LedgerCode  from tblledger " & strsql2 & " Order by LedgerCode", False, False, True, False)
        loadcontrol(cmbStateCode, "select StateID,State from tblStates where CountryID=" & DCSApp.CountryID & " Order by State", False, False, False, False)
        ' A country with no states still gets one placeholder entry valued 0, so the combo is
        ' never empty when the state is selected near the end.
        If (cmbStateCode.Items.Count = 0) Then cmbStateCode.AddItem("<NOSTATE>", 0, "", -1)
        loadcontrol(cmbCostCentre, "select CCID,CCName from tblCostCentre Order by CCName", False, False, False, False)
        loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)

        loadcontrol(cmbTaxMode, "select taxmodeID,TaxMode,CalculationID from tblTaxMode where ActiveStatus=1 oRDER BY SortNo", False, False, False, False)


        loadcontrol(cmbPrintScheme1, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & " and isbarcode <>1 order by ReportName", False, False, False, False)
        ' The <NONE> entry is added before the reports load, so the second print scheme always
        ' offers it first.
        cmbPrintScheme2.AddItem("<NONE>", 0, 0, -1)
        loadcontrol(cmbPrintScheme2, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & " and isbarcode <>1 order by ReportName", False, True, False, False)
        cboDrCr.Items.Add("Debit")
        cboDrCr.Items.Add("Credit")

        ' Debit is preselected as the default side.
        cboDrCr.SelectedIndex = 0


        ' Columns are built only while the item grid holds fewer than 25 columns; later lines
        ' reach them by position (1 to 9 and the cCGST, cNetAmount and CledgerID constants), so
        ' the order of these Add calls fixes which column each index hits.
        If DGVItem.Columns.Count < 25 Then
            Dim col2 As New DataGridViewTextBoxColumn
            col2.HeaderText = "SlNo"
            col2.DataPropertyName = "SlNo"
            col2.HeaderText = "SlNo"
            col2.Name = "SLNo"
            col2.ReadOnly = True
            col2.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet

            DGVItem.Columns.Add(col2)

            Dim col As New DataGridViewTextBoxColumn
            col.HeaderText = "LedgerCode"
            col.DataPropertyName = "LedgerCode"
            col.HeaderText = "LedgerCode"
            col.Name = "LedgerCode"
            col.ReadOnly = True
            col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            DGVItem.Columns.Add(col)


            Dim col1 As New DataGridViewTextBoxColumn
            col1.HeaderText = "LedgerName"
            col1.DataPropertyName = "LedgerName"
            col1.HeaderText = "LedgerName"
            col1.Name = "LedgerName"
            col1.ReadOnly = True
            col1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            col1.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            col1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DGVItem.Columns.Add(col1)

            Dim col3 As New DataGridViewTextBoxColumn
            col3.HeaderText = "Qty"
            col3.DataPropertyName = "Qty"
            col3.HeaderText = "Qty"
            col3.Name = "Qty"
            col3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col3.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

            ' With GQtydecimal = 3 the format becomes "n3", so 1234.5 displays with three decimals
            ' and group separators per the current culture.
            col3.DefaultCellStyle.Format = "n" & DCSApp.GQtydecimal
            col3.ValueType = GetType(Double)
            col3.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            DGVItem.Columns.Add(col3)
            ' The Qty column follows the same blnshowQty flag as the Qty text box above.
            col3.Visible = mytrans.blnshowQty

            Dim col4 As New DataGridViewTextBoxColumn
            col4.HeaderText = "Amount"
            col4.DataPropertyName = "Amount"
            col4.HeaderText = "Amount"
            col4.Name = "Amount"
            col4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col4.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            col4.DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            col4.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            col4.ValueType = GetType(Double)
            DGVItem.Columns.Add(col4)

            Dim col4a As New DataGridViewTextBoxColumn
            col4a.HeaderText = "Taxable"
            col4a.DataPropertyName = "Taxable"
            col4a.HeaderText = "Taxable"
            col4a.Name = "Taxable"
            col4a.Visible = False
            DGVItem.Columns.Add(col4a)

            Dim col41 As New DataGridViewTextBoxColumn
            col41.HeaderText = "TaxPer"
            col41.DataPropertyName = "TaxPer"
            col41.HeaderText = "TaxPer"
            col41.Name = "TaxPer"
            col41.Visible = True
            DGVItem.Columns.Add(col41)

            Dim col5 As New DataGridViewTextBoxColumn
            col5.HeaderText = "Tax"
            col5.DataPropertyName = "Tax"
            col5.HeaderText = "Tax"
            col5.Name = "Tax"
            col5.Visible = True
            col5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col5.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVItem.Columns.Add(col5)


            Dim col6 As New DataGridViewTextBoxColumn
            col6.HeaderText = "IGST"
            col6.DataPropertyName = "IGST"
            col6.HeaderText = "IGST"
            col6.Name = "IGST"
            col6.Visible = False
            DGVItem.Columns.Add(col6)

            Dim col7 As New DataGridViewTextBoxColumn
            col7.HeaderText = "SGST"
            col7.DataPropertyName = "SGST"
            col7.HeaderText = "SGST"
            col7.Name = "SGST"
            col7.Visible = False
            DGVItem.Columns.Add(col7)

            Dim col8 As New DataGridViewTextBoxColumn
            col8.HeaderText = "CGST"
            col8.DataPropertyName = "CGST"
            col8.HeaderText = "CGST"
            col8.Name = "CGST"
            col8.Visible = False
            DGVItem.Columns.Add(col8)

            Dim col81 As New DataGridViewTextBoxColumn
            col81.HeaderText = "NetAmount"
            col81.DataPropertyName = "NetAmount"
            col81.HeaderText = "NetAmount"
            col81.Name = "NetAmount"
            col81.ReadOnly = True
            col81.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col81.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

            DGVItem.Columns.Add(col81)

            Dim col9 As New DataGridViewTextBoxColumn
            col9.HeaderText = "LedgerID"
            col9.DataPropertyName = "LedgerID"
            col9.HeaderText = "LedgerID"
            col9.Name = "LedgerID"
            DGVItem.Columns.Add(col9)


            Dim col10 As New DataGridViewTextBoxColumn
            col10.Visible = False
            DGVItem.Columns.Add(col10)

            DGVItem.Refresh()
            Dim buttonDeleteCell As New DataGridViewButtonColumn
            buttonDeleteCell.Width = cCGST
            buttonDeleteCell.UseColumnTextForButtonValue = True
            buttonDeleteCell.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            buttonDeleteCell.FlatStyle = FlatStyle.Standard
            buttonDeleteCell.CellTemplate.Style.BackColor = Color.Red
            buttonDeleteCell.Text = "Edit"
            ' Inserting at ColumnCount appends the button column at the far right.
            DGVItem.Columns.Insert(DGVItem.ColumnCount, buttonDeleteCell)
            buttonDeleteCell.Visible = False

            Dim buttonDeleteCell2 As New DataGridViewButtonColumn
            buttonDeleteCell2.Width = cCGST
            buttonDeleteCell2.UseColumnTextForButtonValue = True
            buttonDeleteCell2.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            buttonDeleteCell2.FlatStyle = FlatStyle.Standard
            buttonDeleteCell2.CellTemplate.Style.BackColor = Color.Red
            buttonDeleteCell2.Text = "Delete"
            buttonDeleteCell2.Name = "ButtonDeleteColumn"
            buttonDeleteCell2.HeaderText = "Delete"
            DGVItem.Columns.Insert(DGVItem.ColumnCount, buttonDeleteCell2)

            ' After every column exists the tax breakdown, TaxPer, Tax, LedgerID and unnamed
            ' columns are hidden, which overrides the Visible = True set on TaxPer and Tax
            ' earlier.
            col3.DataPropertyName = "Qty"
            col4.DataPropertyName = "Amount"
            col4a.Visible = False
            col41.Visible = False
            col5.Visible = False
            col6.Visible = False
            col7.Visible = False
            col8.Visible = False
            col9.Visible = False
            col10.Visible = False
        End If

        ' Totals are computed only once the item grid has its columns.
        CALCTOTAL()

        ' A configured width of 0 hides column i; any other value becomes its MinimumWidth, e.g.
        ' StrColWidth(2) = 120 keeps LedgerName at least 120 wide. A nonzero width does not
        ' re-show a column hidden above, and 0 hides Qty even when blnshowQty showed it.
        If mytrans.StrColWidth(1) = 0 Then DGVItem.Columns(1).Visible = False Else DGVItem.Columns(1).MinimumWidth = mytrans.StrColWidth(1)
        If mytrans.StrColWidth(2) = 0 Then DGVItem.Columns(2).Visible = False Else DGVItem.Columns(2).MinimumWidth = mytrans.StrColWidth(2)
        If mytrans.StrColWidth(3) = 0 Then DGVItem.Columns(3).Visible = False Else DGVItem.Columns(3).MinimumWidth = mytrans.StrColWidth(3)
        If mytrans.StrColWidth(4) = 0 Then DGVItem.Columns(4).Visible = False Else DGVItem.Columns(4).MinimumWidth = mytrans.StrColWidth(4)
        If mytrans.StrColWidth(5) = 0 Then DGVItem.Columns(5).Visible = False Else DGVItem.Columns(5).MinimumWidth = mytrans.StrColWidth(5)
        If mytrans.StrColWidth(6) = 0 Then DGVItem.Columns(6).Visible = False Else DGVItem.Columns(6).MinimumWidth = mytrans.StrColWidth(6)
        If mytrans.StrColWidth(7) = 0 Then DGVItem.Columns(7).Visible = False Else DGVItem.Columns(7).MinimumWidth = mytrans.StrColWidth(7)
        If mytrans.StrColWidth(8) = 0 Then DGVItem.Columns(8).Visible = False Else DGVItem.Columns(8).MinimumWidth = mytrans.StrColWidth(8)
        If mytrans.StrColWidth(9) = 0 Then DGVItem.Columns(9).Visible = False Else DGVItem.Columns(9).MinimumWidth = mytrans.StrColWidth(9)
        If mytrans.StrColWidth(cCGST) = 0 Then DGVItem.Columns(cCGST).Visible = False Else DGVItem.Columns(cCGST).MinimumWidth = mytrans.StrColWidth(cCGST)
        If mytrans.StrColWidth(cNetAmount) = 0 Then DGVItem.Columns(cNetAmount).Visible = False Else DGVItem.Columns(cNetAmount).MinimumWidth = mytrans.StrColWidth(cNetAmount)

        ' The column at CledgerID is hidden last, regardless of its width setting.
        DGVItem.Columns(CledgerID).Visible = False
        dgvItemMaster.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        mytrans.BlnEditMode = False

        ' The form is shown again here after being hidden at the start, so the remaining setup
        ' happens while it is visible.
        Me.Visible = True
        Dim blnSearch As Boolean = True
        ' Each LaliasName returned by sp_readledger becomes an autocomplete suggestion for the
        ' party search box.
        Dim dt As DataTable = rs.readbind("sp_readledger")
        Dim list As New AutoCompleteStringCollection
        For i As Integer = 0 To dt.Rows.Count - 1
            list.Add(dt.Rows(i).Item("LaliasName").ToString)
        Next
        txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtpartySearch.AutoCompleteCustomSource = list
        txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest
        BindSubwindow()
        StrMastertableName = "tblAccVoucher"
        StrDetailTableName = "tblAccVoucherItem"
        txtpartySearch.BackColor = Color.White
        txtSearch.BackColor = Color.White
        txtMobileNo.BackColor = Color.White
        ' This selects the app's state, which may match nothing when only the <NOSTATE>
        ' placeholder exists.
        cmbStateCode.SelectItem(DCSApp.stateID)
        lblBalance.Font = New Font(My.Settings.FontName, Convert.ToSingle(18), FontStyle.Bold)
        lblBalance.TextAlign = ContentAlignment.MiddleCenter
        ' The net-amount font size is CledgerID converted to Single, the same constant used above
        ' as a column index.
        txtNetAmount.Font = New Font(My.Settings.FontName, Convert.ToSingle(CledgerID), FontStyle.Bold)

        txtNetAmount.TextAlign = ContentAlignment.MiddleCenter
        txtNetAmount.BackColor = Color.Black
        txtNetAmount.ForeColor = Color.Turquoise
        ' Columns 6 and 7 of tlbgrid are 150 wide when the item calculation grid is on and
        ' collapsed to 0 when it is off; dgvItemMaster is hidden in both cases.
        If mytrans.blnShowItemCalcGrid Then
            tlbgrid.ColumnStyles(6).Width = 150
            tlbgrid.ColumnStyles(7).Width = 150
            dgvItemMaster.Visible = False
        Else

            tlbgrid.ColumnStyles(6).Width = 0
            tlbgrid.ColumnStyles(7).Width = 0
            dgvItemMaster.Visible = False
        End If


        ' Rows are ordered by Status and only the first row's value is shown, upper-cased, in the
        ' registration status label; with no rows the label keeps its text.
        rs.Open("SELECT          [Status]   FROM [tblICICIRegistation] order by status")
        If Not rs.eof Then
            lblICICIStatus.Text = rs("Status").ToUpper
        End If

        headingPanel.Refresh()
        headingPanel.BackColor = My.Settings.MyTitlebarColor
        windowFrame.BackColor = My.Settings.MyTitlebarColor
        panelFrame.BackColor = My.Settings.MyTitlebarColor
        tlpmaintable.BackColor = My.Settings.MyBGColor

        ' The handler is called directly because setting SelectedIndex to a value it already holds
        ' does not raise SelectedIndexChanged, so this guarantees the advanced-mode layout is
        ' applied on every call.
        cboAdvancedMode.SelectedIndex = 0
        cboAdvancedMode_SelectedIndexChanged(Nothing, Nothing)
        Exit Sub
L2:
        Resume Next
    End Sub
End Class
