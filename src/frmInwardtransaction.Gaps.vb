' Loads a stored voucher of this window into the header controls and the item grid. It also
' supplies the batch picker, links selling rates with their percentages, splits weighing-scale
' barcodes, and keeps the landing-cost grid. Loading reads the master row, then the detail lines
' in SlNo order, then the extra charges, and calls CALCTOTAL only after all three are in place.
' Grid cells keep ids in their Tag and display text in their Value. The save and the landing-cost
' insert read those Tags back, so any code that fills a cell must set both.
Imports DCSCustomControls
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ' Item grid columns that the save and the grid setup address by name: the item name cell
    ' (its Tag is the item id), the batch key, the three discount columns, the stock id (Tag of the
    ' code cell), the gross value after rate discount and the tax-inclusive cost rate.
    Private Const cItemDesc As Integer = 2
    ''' <summary>
    ''' These are column positions, not names, so they hold only while the grid's columns stay in
    ''' this order. LoadWindow fills the same grid partly by these constants and partly by bare
    ''' numbers.
    ''' </summary>
    Private Const cBatchUnique As Integer = 3
    Private Const cItemDiscPer As Integer = 13
    Private Const cItemdiscount As Integer = 14
    Private Const cDiscount As Integer = 15
    Private Const cItemStockID As Integer = 1
    Private Const cGrossAmount As Integer = 41
    Private Const cBaseCInclusive As Integer = 17

    ' The item grid has no godown column; FillCombo is handed this free column and fills nothing
    ' into the grid for it.
    Private cmbGodown As New ComboBoxDCS
    Private GodownCol As New DataGridViewComboBoxColumn

    ''' <summary>The shared progress window the save reports into.</summary>
    Private ReadOnly Property frmProgress As frmProgress
        Get
            ' Returns the form's default instance, so every caller shares one progress window and
            ' its state.
            Return My.Forms.frmProgress
        End Get
    End Property

#Region "Load"
    ''' <summary>
    ''' Opens a voucher of this window's type for viewing or editing (blnedit with refID), or a blank
    ''' one. Returns True when a voucher is shown, False when the voucher is not found or on error.
    ''' </summary>
    Public Function LoadWindow(ByVal VchType As String, ByVal blnedit As Boolean, Optional ByVal refID As Long = -1, Optional ByVal AdnlRefNO As String = "", Optional ByVal blnSupressUserPermission As Boolean = False, Optional ByVal VchtypeID As Long = 1, Optional ByVal ParentVchTypeID As Long = 1, Optional ByVal ItemID As Integer = -1, Optional ByVal blnNoStartTrans As Boolean = False) As Boolean
        Try
            ' The voucher type was fixed by SetWindow; callers inside the window pass it back.
            If VchType <> "" Then Me.MVchType = Replace(VchType, " ", "")
            ' The type ids are taken from mytrans, which was set up earlier, not from the
            ' VchtypeID and ParentVchTypeID arguments.
            Me.MVchTypeID = mytrans.MVchTypeID
            Me.MParentVchTypeID = mytrans.MParentVchTypeID
            Me.mblnNoStartTrans = blnNoStartTrans
            ' Edit mode starts off and is switched on only once the stored voucher is found, so a
            ' missing voucher leaves a new-entry window.
            mytrans.BlnEditMode = False
            Call clearControl()
            ' A new voucher, or an edit without a positive id such as the default -1, gets an
            ' empty grid with one entry row, and the function returns True.
            If blnedit = False Or refID <= 0 Then
                AddRow(DGVItem)
                Return True
            End If

            Dim sql As New sqlControl
            sql.AddParam("@InvID", refID)
            ' The left join keeps a voucher whose ledger row is missing; LedgerAlias then reads as
            ' "".
            sql.Open("Select S.*,L.LAliasName as LedgerAlias From " & StrMastertableName & " as S left outer join tblLedger as L on S.LedgerId=L.LID where S.InvId=@InvID")
            If sql.eof Then
                MsgBox("Specified voucher could not be opened.", MsgBoxStyle.Information)
                AddRow(DGVItem)
                Return False
            End If
            mytrans.BlnEditMode = True
            ' Cancelled is stored as a number and any non-zero value counts. A cancelled voucher
            ' still loads, but its cancel button is disabled.
            mblnCancelled = Val(Fld(sql, "Cancelled")) <> 0
            If mblnCancelled Then
                MsgBox("This is a cancelled voucher.", MsgBoxStyle.Exclamation)
                btnCancel.Enabled = False
            End If
            If Val(Fld(sql, "BlnHold")) = 1 Then MsgBox("This bill is on HOLD.", MsgBoxStyle.Exclamation)

            txtVchNo.Text = Fld(sql, "AutoNum")
            ' The box shows AutoNum as text, while its Tag holds the numeric InvId of the loaded
            ' row.
            txtVchNo.Tag = Val(Fld(sql, "InvId"))
            txtvchnoPrefix.Text = Fld(sql, "Prefix")
            ' Each date is applied only when the stored text parses; otherwise the picker keeps
            ' whatever clearControl left.
            If IsDate(Fld(sql, "InvDate")) Then dtpVchDate.Value = CDate(Fld(sql, "InvDate")).Date
            If IsDate(Fld(sql, "EffectiveDate")) Then DtpAccountsEffectiveDate.Value = CDate(Fld(sql, "EffectiveDate")).Date
            If IsDate(Fld(sql, "StockEffectiveDate")) Then dtpStockEffectiveDate.Value = CDate(Fld(sql, "StockEffectiveDate")).Date
            ' The ledger id rides on the mobile box's Tag, not on the party box.
            txtMobileNo.Tag = Val(Fld(sql, "LedgerId"))
            ' The stored party name wins, and the ledger alias from the join is the fallback. The
            ' Tag keeps a copy of the text that was loaded.
            txtpartySearch.Text = IIf(Fld(sql, "Party") <> "", Fld(sql, "Party"), Fld(sql, "LedgerAlias"))
            txtpartySearch.Tag = txtpartySearch.Text
            txtMobileNo.Text = Fld(sql, "MobileNo")
            txtGSTNo.Text = Fld(sql, "PartyGSTIN")
            cmbStateCode.SelectItem(Val(Fld(sql, "StateID")))
            If Fld(sql, "BillType") <> "" Then cmbBillType.Text = Fld(sql, "BillType")
            cmbCostCentre.SelectItem(Val(Fld(sql, "CCID")))
            If Fld(sql, "MOP") <> "" Then cmbMOP.Text = Fld(sql, "MOP")
            cmbTaxMode.SelectItem(Val(Fld(sql, "TaxModeID")))
            cmbStaff.SelectItem(Val(Fld(sql, "SalesManID")))
            txtRefNo.Text = Fld(sql, "RefNo")
            txtNarration.Text = Fld(sql, "UserNarration")
            txtOtherExpense.Text = Fld(sql, "OtherExpense")
            txtDiscper.Text = Fld(sql, "DiscPer")
            txtDiscAmount.Text = Fld(sql, "Discount")
            txtCashDiscount.Text = Fld(sql, "CashDiscount")
            txtRoundOff.Text = Fld(sql, "RoundOff")
            chkInTransit.CheckState = IIf(Val(Fld(sql, "InTransit")) <> 0, CheckState.Checked, CheckState.Unchecked)
            txtDeliveryNoteDetails.Text = Fld(sql, "DeliveryNoteDetails")
            txtOrderDetails.Text = Fld(sql, "OrderDetails")
            txtDeliveryDetail.Text = Fld(sql, "DeliveryDetails")
            txtDespatchDetail.Text = Fld(sql, "DespatchDetails")
            txtTermsofDelivery.Text = Fld(sql, "TermsOfDelivery")
            ' A zero extra-charges total gives an empty button caption. ExtraChargeTotals later
            ' resets the caption from the loaded charges.
            btnLandingCost.Text = IIf(Val(Fld(sql, "ExtraCharges")) <> 0, Format(Val(Fld(sql, "ExtraCharges")), DCSApp.GBizAmt), "")
            lblBalance.Text = Fld(sql, "NetAmount")
            SetFloodCessVisibility()

            ' Lines: the stored values go back to the grid columns they were saved from. The detail
            ' row id rides in the item id cell's Tag, which the save uses to update the line.
            Dim it As New sqlControl
            it.AddParam("@InvID", refID)
            it.Open("Select s.*,i.ItemName,i.ItemCode,isnull(i.BatchMode,'') as ItemBatchMode from " & StrDetailTableName & " as s inner join tblItemMaster as i on s.ItemId=i.ItemID where s.InvID=@InvID order by s.SlNo")
            ' Clearing also removes the entry row; AddRow after the loop puts a fresh one back at
            ' the end.
            DGVItem.Rows.Clear()
            Dim r As Integer
            Do While Not it.eof
                r = DGVItem.Rows.Add()
                ' Column 0 gets the row's grid index, which starts at 0.
                DGVItem(0, r).Value = r
                DGVItem(1, r).Value = Fld(it, "ItemCode")
                ' Two ids are kept in Tags: the stock id on the code cell, which is column
                ' cItemStockID, and the item id on the name cell.
                DGVItem(1, r).Tag = Val(Fld(it, "ItemStockID"))
                DGVItem(2, r).Value = Fld(it, "ItemName")
                DGVItem(2, r).Tag = Val(Fld(it, "ItemId"))
                DGVItem(3, r).Value = Fld(it, "BatchUnique")
                ' BatchUnique goes into both Value and Tag, so the stored batch key is still known
                ' if the cell is later edited.
                DGVItem(3, r).Tag = Fld(it, "BatchUnique")
                DGVItem(4, r).Value = Fld(it, "HSNCode")
                ' IIf evaluates both branches, so the inner test is needed to hand CDate a valid
                ' date even when Expiry is not a date. For example, an empty Expiry evaluates
                ' CDate(Today), but the outer IIf still returns "".
                DGVItem(5, r).Value = IIf(IsDate(Fld(it, "Expiry")), Format(CDate(IIf(IsDate(Fld(it, "Expiry")), Fld(it, "Expiry"), Date.Today)), "dd/MMM/yyyy"), "")
                DGVItem(6, r).Value = Fld(it, "Unit")
                DGVItem(6, r).Tag = Val(Fld(it, "UnitId"))
                DGVItem(7, r).Value = Fld(it, "SerialNos")
                DGVItem(8, r).Value = Val(Fld(it, "Qty"))
                ' The Tag keeps the saved quantity beside the editable Value.
                DGVItem(8, r).Tag = Val(Fld(it, "Qty"))
                DGVItem(9, r).Value = Val(Fld(it, "Free"))
                DGVItem(10, r).Value = FormatAmt(Val(Fld(it, "Rate")))
                ' The Tag keeps the rate exactly as it was formatted on load.
                DGVItem(10, r).Tag = DGVItem(10, r).Value
                DGVItem(11, r).Value = Val(Fld(it, "IrateDiscPer"))
                DGVItem(cGrossAmt, r).Value = FormatAmt(Val(Fld(it, "GrossAmount")), DCSApp.Gdecimal)
                DGVItem(cItemDiscPer, r).Value = FormatAmt(Val(Fld(it, "ItemDiscountPer")), DCSApp.Gdecimal)
                DGVItem(cItemdiscount, r).Value = FormatAmt(Val(Fld(it, "ItemDiscount")), DCSApp.Gdecimal)
                DGVItem(cDiscount, r).Value = FormatAmt(Val(Fld(it, "Discount")), DCSApp.Gdecimal)
                DGVItem(cCrate, r).Value = Val(Fld(it, "CRate"))
                DGVItem(cBaseCInclusive, r).Value = Val(Fld(it, "CRateTaxInclusive"))
                ' DiscMode is kept on the Tag of the SRate1 percentage column. The rate helpers
                ' below read the item's mode from txtSrate1Per.Tag in the same way.
                DGVItem(cSRate1Per, r).Tag = FormatAmt(Val(Fld(it, "DiscMode")))
                ' Column 19 is SRate1 by position; pricelistcaption labels the same column number.
                DGVItem(19, r).Value = FormatAmt(Val(Fld(it, "Srate1")))
                DGVItem(cSRate2, r).Value = FormatAmt(Val(Fld(it, "Srate2")))
                DGVItem(cSRate3, r).Value = FormatAmt(Val(Fld(it, "Srate3")))
                DGVItem(cSRate4, r).Value = FormatAmt(Val(Fld(it, "Srate4")))
                DGVItem(cSRate5, r).Value = FormatAmt(Val(Fld(it, "Srate5")))
                DGVItem(cMRP, r).Value = FormatAmt(Val(Fld(it, "MRP")), DCSApp.Gdecimal)
                DGVItem(ctaxable, r).Value = FormatAmt(Val(Fld(it, "ITaxableAmount")), DCSApp.Gdecimal)
                DGVItem(ctaxPer, r).Value = FormatAmt(Val(Fld(it, "TaxPer")), DCSApp.Gdecimal)
                DGVItem(ctax, r).Value = FormatAmt(Val(Fld(it, "TaxAmount")), DCSApp.Gdecimal)
                DGVItem(cIGST, r).Value = FormatAmt(Val(Fld(it, "IGSTTaxAmt")), DCSApp.Gdecimal)
                DGVItem(cSGST, r).Value = FormatAmt(Val(Fld(it, "SGSTTaxAmt")), DCSApp.Gdecimal)
                DGVItem(cCGST, r).Value = FormatAmt(Val(Fld(it, "CGSTTaxAmt")), DCSApp.Gdecimal)
                ' For IGST, SGST and CGST the Value holds the amount and the Tag holds the
                ' percentage.
                DGVItem(cIGST, r).Tag = FormatAmt(Val(Fld(it, "IGSTTaxPer")), DCSApp.Gdecimal)
                DGVItem(cSGST, r).Tag = FormatAmt(Val(Fld(it, "SGSTTaxPer")), DCSApp.Gdecimal)
                DGVItem(cCGST, r).Tag = FormatAmt(Val(Fld(it, "CGSTTaxPer")), DCSApp.Gdecimal)
                DGVItem(cNetAmount, r).Value = FormatAmt(Val(Fld(it, "INetAmount")), DCSApp.Gdecimal)
                DGVItem(cCCessPer, r).Value = Val(Fld(it, "IcessPercent"))
                ' The cess amount is held twice: as the Tag of the percentage column and as the
                ' Value of the amount column.
                DGVItem(cCCessPer, r).Tag = Val(Fld(it, "IcessAmt"))
                DGVItem(CcessAmt, r).Value = Val(Fld(it, "IcessAmt"))
                DGVItem(cItemID, r).Value = Val(Fld(it, "ItemId"))
                DGVItem(cItemID, r).Tag = Val(Fld(it, "ID"))
                DGVItem(cRateinclusive, r).Value = Val(Fld(it, "RateInclusive"))
                DGVItem(cPrate, r).Value = Val(Fld(it, "Prate"))
                DGVItem(cNonTaxable, r).Value = Val(Fld(it, "InonTaxableAmount"))
                DGVItem(cCCompCessQty, r).Value = Val(Fld(it, "IQtyCompCessPer"))
                DGVItem(cCCompCessQty, r).Tag = Val(Fld(it, "IQtyCompCessAmt"))
                DGVItem(cFloodCessPer, r).Value = Val(Fld(it, "IFloodCessPer"))
                DGVItem(cFloodCessAmt, r).Value = Val(Fld(it, "iFloodCessAmt"))
                DGVItem(cStockMRP, r).Value = FormatAmt(Val(Fld(it, "StockMRP")), DCSApp.Gdecimal)
                DGVItem(cAgentCommPer, r).Value = Val(Fld(it, "IAgentCommPercent"))
                DGVItem(cBlnOfferItem, r).Value = Val(Fld(it, "BlnOfferItem"))
                DGVItem(cStrOfferDetails, r).Value = Fld(it, "StrOfferDetails")
                ' ItemBatchMode comes from the item master through isnull, so an item without a
                ' mode gives "".
                DGVItem(cBatchMode, r).Value = Fld(it, "ItemBatchMode")
                it.MoveNext()
            Loop
            ' The final empty row is the entry row for new lines.
            AddRow(DGVItem)

            ' Landing costs of this voucher back into their grid.
            InsertDeleteExtraCosts(False, refID, True)
            ' Totals run last, after both the lines and the landing costs are in the grids.
            CALCTOTAL()
            If txtVchNo.Enabled And txtVchNo.Visible Then txtVchNo.Focus()
            ' A loaded voucher can be exported, but the import button is hidden because import
            ' only creates new vouchers.
            btnJsonExport.Visible = True
            btnJsonImport.Visible = False
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function

    ''' <summary>A column of the open row as text; "" when the column is missing or NULL.</summary>
    Private Function Fld(ByVal q As sqlControl, ByVal name As String) As String
        ' Column names are matched without regard to case by a linear scan, so Fld(sql,
        ' "cancelled") finds "Cancelled". An absent or NULL column gives "", which the callers'
        ' Val turns into 0.
        For i As Integer = 0 To q.FieldCount - 1
            If String.Compare(q.FieldName(i), name, True) = 0 Then
                If IsDBNull(q(i)) Then Return ""
                Return q(i).ToString
            End If
        Next
        Return ""
    End Function

    ''' <summary>Reloads the entry row from the grid line whose stock id is given.</summary>
    Private Sub RefilDGVItem(ByVal ItemStockID As Long)
        If ItemStockID <= 0 Then Exit Sub
        ' Only the stock id is passed, with empty and zero values in the other arguments, as the
        ' batch picker's Enter button does.
        FillItem("", 0, ItemStockID, "")
    End Sub

    ''' <summary>
    ''' Shows the batch picker for a batch code or an item code that matches several stock rows.
    ''' Column 1 of the picker is the stock id that DGVBatch_KeyDown hands to FillItem.
    ''' </summary>
    Private Sub fillBatchSubWindow(ByVal BatchCode As String, Optional ByVal ItemCode As String = "")
        Try
            Dim db As New sqlControl
            ' Only active items with active stock rows are listed. The code is bound as a
            ' parameter: the batch code when one is given, otherwise the item code.
            Dim strsql As String = "Select ItemCode,ItemStockID,ItemName,BatchCode,BatchUnique,MRP,Prate,Qty,ExpiryDate from vwstockQty where activestatus=1 and StockActiveStatus=1 and "
            If BatchCode <> "" Then
                db.AddParam("@Code", BatchCode)
                strsql &= "BatchCode=@Code"
            Else
                db.AddParam("@Code", ItemCode)
                strsql &= "ItemCode=@Code"
            End If
            db.Open(strsql & " order by BatchCode")
            ' The grid binds directly to the query result. Column 1, ItemStockID, is hidden but is
            ' still read when a row is chosen.
            DGVBatch.DataSource = db.sqlDT
            DGVBatch.Columns(1).Visible = False
            ' The button column is added only once; later calls find it already present.
            If Not DGVBatch.Columns.Contains("ButtonColumn") Then
                Dim c As New DataGridViewButtonColumn()
                c.HeaderText = "Enter"
                c.Name = "ButtonColumn"
                c.Text = "Enter"
                c.UseColumnTextForButtonValue = True
                c.FlatStyle = FlatStyle.Standard
                DGVBatch.Columns.Add(c)
            End If
            DGVBatch.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            batchDisplay.Width = Me.Width - 20
            ' The panel is the form's width minus 20 and half its height, but at least 150 high,
            ' and is centred. For example, a 1000x600 form gives a 980x300 panel at left 10, top
            ' 150.
            batchDisplay.Height = Math.Max(150, Me.Height \ 2)
            batchDisplay.Left = (Me.Width - batchDisplay.Width) / 2
            batchDisplay.Top = (Me.Height - batchDisplay.Height) / 2
            batchDisplay.Visible = True
            batchDisplay.BringToFront()
            DGVBatch.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a combo with cost centres (godowns) and, when the grid has a combo column at
    ''' ColIndex, that column's list too. The item grid of this window has none.
    ''' </summary>
    Private Sub FillCombo(ByVal cmb As ComboBoxDCS, ByVal intType As Integer, ByVal dgvGrid As DataGridView, ByVal ColIndex As Integer)
        Try
            ' The cost-centre list is always loaded into the combo, whatever the grid and column
            ' arguments are.
            loadcontrol(cmb, "Select CCID,CCName from tblCostCentre Order by CCName", False, False, False, False)
            ' The column list is refilled only when ColIndex is inside the grid and names a combo
            ' column; any other index leaves the grid untouched.
            If ColIndex >= 0 AndAlso ColIndex < dgvGrid.ColumnCount AndAlso TypeOf dgvGrid.Columns(ColIndex) Is DataGridViewComboBoxColumn Then
                Dim col As DataGridViewComboBoxColumn = DirectCast(dgvGrid.Columns(ColIndex), DataGridViewComboBoxColumn)
                col.Items.Clear()
                For i As Integer = 0 To cmb.Items.Count - 1
                    ' The column receives the items' display texts, not their ids.
                    col.Items.Add(cmb.Items(i).ToString)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Writes the five price list names beside their rate boxes and grid columns.</summary>
    Private Sub pricelistcaption()
        Try
            Dim lbls() As Control = {lblSRate1, lblSRate2, lblSRate3, lblSRate4, lblSRate5}
            ' SRate1 is column 19 by position; the other four use their named constants.
            Dim cols() As Integer = {19, cSRate2, cSRate3, cSRate4, cSRate5}
            For i As Integer = 0 To 4
                ' Row i, column 0 of DCSApp.Pricelist holds the list name; an empty name falls
                ' back to "SRate1" through "SRate5".
                Dim strName As String = DCSApp.Pricelist(i, 0) & ""
                If strName = "" Then strName = "SRate" & (i + 1)
                lbls(i).Text = strName
                ' A column index beyond the grid is skipped, so only the label is set.
                If cols(i) < DGVItem.ColumnCount Then DGVItem.Columns(cols(i)).HeaderText = strName
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region

#Region "Rates"
    ''' <summary>
    ''' Marks the first selling rate below the purchase rate or above MRP and returns True; False
    ''' when every rate is in range.
    ''' </summary>
    Private Function RestrictRates() As Boolean
        Try
            Dim lRate As Double = Val(txtrate.Text)
            Dim lTaxPer As Double = Val(txtTaxPer.Text)
            ' When the tax box is zero, the value in row 11 of the item master grid is used
            ' instead, if that row exists.
            If lTaxPer = 0 And dgvItemMaster.Rows.Count > 11 Then lTaxPer = Val(dgvItemMaster.Item(1, 11).Value)
            ' The comparison runs on tax-exclusive rates. The purchase rate is reduced when it is
            ' entered inclusive, and the selling rates are reduced when row 12 of the item master
            ' grid holds a positive value.
            If cboTaxInclusive.Text = "Inclusive" Then lRate = GetRateExclusive(lRate, lTaxPer, 0, 0, 0, 0)
            Dim blnSalesInclusive As Boolean = dgvItemMaster.Rows.Count > 12 AndAlso Val(dgvItemMaster.Item(1, 12).Value) > 0
            For Each t As TextBoxDCS In New TextBoxDCS() {txtSrate1, txtSrate2, txtSrate3, txtSrate4, txtSrate5}
                t.BackColor = Color.White
                ' SRate1 is checked even when hidden, while the others are checked only when
                ' visible. A zero selling rate or a zero purchase rate skips the check.
                If Val(t.Text) > 0 And lRate > 0 And (t Is txtSrate1 Or t.Visible) Then
                    Dim lsRate As Double = Val(t.Text)
                    If blnSalesInclusive Then lsRate = GetRateExclusive(lsRate, lTaxPer, 0, 0, 0, 0)
                    ' The MRP limit compares the rate as typed, not the exclusive one. For
                    ' example, purchase 100 with SRate 95 turns the box red, and so does MRP 120
                    ' with SRate 130.
                    If lsRate < lRate Or (Val(txtMRP.Text) > 0 And Val(t.Text) > Val(txtMRP.Text)) Then
                        t.BackColor = Color.PaleVioletRed
                        ' The pass stops at the first rate out of range, so the boxes after it are
                        ' neither reset to white nor checked.
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return False
    End Function

    ''' <summary>Selling rate of one price list from its percentage, by the item's DiscMode.</summary>
    Private Function RateFromPercent(ByVal Percent As Double) As Double
        ' The item's DiscMode is read from txtSrate1Per.Tag and decides the base the percentage
        ' applies to.
        Select Case Val(txtSrate1Per.Tag & "")
            Case DiscMode.CalculatedOnRate
                Dim dblItemRate As Double = Val(txtrate.Text)
                ' This is a markup on the rate: rate 100 at 20 percent gives 120.
                Return dblItemRate + dblItemRate * Percent / 100
            Case DiscMode.CalculatedOnSRate1
                ' This is a discount off MRP: MRP 200 at 10 percent gives 180.
                Return Val(txtMRP.Text) - Val(txtMRP.Text) * Percent / 100
            Case DiscMode.CalculatedOnTaxExclRate
                ' This is a markup on the tax-exclusive purchase rate.
                Dim dblExcl As Double = GetRateExclusive(Val(txtrate.Text), Val(txtTaxPer.Text), 0, 0, 0, 0)
                Return dblExcl + dblExcl * Percent / 100
            Case Else
                ' Any other mode behaves like a markup on the rate.
                Return Val(txtrate.Text) + Val(txtrate.Text) * Percent / 100
        End Select
    End Function

    ''' <summary>Percentage that gives this selling rate, the inverse of RateFromPercent.</summary>
    Private Function PercentFromRate(ByVal Rate As Double) As Double
        Dim dblBase As Double
        Select Case Val(txtSrate1Per.Tag & "")
            Case DiscMode.CalculatedOnSRate1
                ' A zero MRP returns 0 instead of dividing by zero.
                If Val(txtMRP.Text) = 0 Then Return 0
                ' MRP 200 with rate 180 gives 10, the inverse of the MRP discount above.
                Return (Val(txtMRP.Text) - Rate) * 100 / Val(txtMRP.Text)
            Case DiscMode.CalculatedOnTaxExclRate
                dblBase = GetRateExclusive(Val(txtrate.Text), Val(txtTaxPer.Text), 0, 0, 0, 0)
            Case Else
                dblBase = Val(txtrate.Text)
        End Select
        ' A zero base returns 0. Otherwise base 100 with rate 120 gives 20, the inverse of the
        ' markup.
        If dblBase = 0 Then Return 0
        Return (Rate - dblBase) * 100 / dblBase
    End Function

    ''' <summary>Recomputes every selling rate that has a percentage, after the rate changed.</summary>
    Private Sub FixRatesOnPercentage()
        Try
            Dim pers() As TextBoxDCS = {txtSrate1Per, txtSrate2Per, txtSrate3Per, txtSrate4Per, txtSrate5Per}
            Dim rates() As TextBoxDCS = {txtSrate1, txtSrate2, txtSrate3, txtSrate4, txtSrate5}
            For i As Integer = 0 To 4
                ' Only boxes with a positive percentage are rewritten, so a rate typed with a zero
                ' percentage is kept.
                If Val(pers(i).Text) > 0 Then rates(i).Text = Format(RateFromPercent(Val(pers(i).Text)), DCSApp.GBizAmtClc)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtSratePer_TextChanged(sender As Object, e As EventArgs) Handles txtSrate1Per.TextChanged, txtSrate2Per.TextChanged, txtSrate3Per.TextChanged, txtSrate4Per.TextChanged, txtSrate5Per.TextChanged
        Try
            ' Only typing in the box recalculates; values written by code do not.
            If Me.ActiveControl IsNot sender Then Exit Sub
            Dim pers() As TextBoxDCS = {txtSrate1Per, txtSrate2Per, txtSrate3Per, txtSrate4Per, txtSrate5Per}
            Dim rates() As TextBoxDCS = {txtSrate1, txtSrate2, txtSrate3, txtSrate4, txtSrate5}
            ' The sender's position among the percentage boxes pairs it with the rate box at the
            ' same index.
            Dim i As Integer = Array.IndexOf(pers, sender)
            ' Writing the rate fires txtSrate_TextChanged, which returns at once because that box
            ' is not the active control, so the two handlers never feed each other.
            If i >= 0 And Val(pers(i).Text) > 0 Then rates(i).Text = Format(RateFromPercent(Val(pers(i).Text)), DCSApp.GBizAmtClc)
            RestrictRates()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtSrate_TextChanged(sender As Object, e As EventArgs) Handles txtSrate1.TextChanged, txtSrate2.TextChanged, txtSrate3.TextChanged, txtSrate4.TextChanged, txtSrate5.TextChanged
        Try
            If Me.ActiveControl IsNot sender Then Exit Sub
            Dim pers() As TextBoxDCS = {txtSrate1Per, txtSrate2Per, txtSrate3Per, txtSrate4Per, txtSrate5Per}
            Dim rates() As TextBoxDCS = {txtSrate1, txtSrate2, txtSrate3, txtSrate4, txtSrate5}
            Dim i As Integer = Array.IndexOf(rates, sender)
            ' Typing a rate rewrites its percentage. For example, in markup-on-rate mode, rate 100
            ' and a typed 125 give 25.00.
            If i >= 0 Then pers(i).Text = Format(PercentFromRate(Val(rates(i).Text)), DCSApp.GBizAmt)
            RestrictRates()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtSrate_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSrate1.KeyDown, txtSrate2.KeyDown, txtSrate3.KeyDown, txtSrate4.KeyDown, txtSrate5.KeyDown,
            txtSrate1Per.KeyDown, txtSrate2Per.KeyDown, txtSrate3Per.KeyDown, txtSrate4Per.KeyDown, txtSrate5Per.KeyDown
        ' Enter moves on by itself in these boxes; the rates are worked out as they are typed.
    End Sub

    Private Sub chkApplyFloodCess_KeyDown(sender As Object, e As KeyEventArgs) Handles chkApplyFloodCess.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub txtSaleableQty_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSaleableQty.KeyDown
        ' Enter takes the worked-out rate of one piece into the rate box and closes the calculator;
        ' Escape closes it unchanged.
        Try
            If e.KeyCode = Keys.Enter Then
                ' Suppressing the key press and the box's own navigation stops Enter from moving
                ' focus onward, so focus goes to the rate box instead.
                txtSaleableQty.SuppressNavigation = True
                e.SuppressKeyPress = True
                ' A zero or empty worked-out rate leaves the rate box unchanged.
                If Val(txtMyRate.Text) > 0 Then txtrate.Text = txtMyRate.Text
                PanelRateCalc.Visible = False
                txtrate.Focus()
            ElseIf e.KeyCode = Keys.Escape Then
                PanelRateCalc.Visible = False
                txtrate.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtMRP_TextChanged(sender As Object, e As EventArgs) Handles txtMRP.TextChanged
        Try
            ' Rates worked out from MRP follow a typed MRP.
            If Me.ActiveControl IsNot txtMRP Then Exit Sub
            ' Only the mode that bases rates on MRP needs its rates recomputed when MRP changes.
            If Val(txtSrate1Per.Tag & "") = DiscMode.CalculatedOnSRate1 Then FixRatesOnPercentage()
            RestrictRates()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rate helper: the purchase value of a box divided by the saleable quantity in it gives the
    ''' rate of one piece.
    ''' </summary>
    Private Sub txtPvalueOfbox_TextChanged(sender As Object, e As EventArgs) Handles txtPvalueOfbox.TextChanged
        Try
            If Val(txtSaleableQty.Text) > 0 Then
                ' For example, a box value of 240 with a saleable quantity of 12 gives 20 per
                ' piece. This handler runs only when the box value changes, not the quantity.
                txtMyRate.Text = Format(Val(txtPvalueOfbox.Text) / Val(txtSaleableQty.Text), DCSApp.GBizAmtClc)
            Else
                ' Without a positive quantity no per-piece rate is shown.
                txtMyRate.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region

#Region "Weighing machine"
    ''' <summary>
    ''' Splits a scale barcode by the pattern "p1/p2,code=n,qty=n,rate=n": the code part is returned,
    ''' the weight and rate go back through retWeight and retRate. With prefix p1 the weight is
    ''' taken as is, with p2 it is divided by MDBlFactor. A code with neither prefix is returned
    ''' unchanged. Also records the prefix length in MWM_IdentifierLen.
    ''' </summary>
    Private Function getBatchCodeFromWeighingMachine(ByVal batchcode As String, ByRef retWeight As Double, ByRef retRate As Double, ByVal mStrbarCodePattern As String, ByVal MDBlFactor As Double) As String
        Try
            Dim s() As String = Split(mStrbarCodePattern, ",")
            ' The pattern needs at least four comma-separated parts; otherwise the code is
            ' returned as given.
            If UBound(s) < 3 Then Return batchcode
            Dim b() As String = Split(s(0), "/")
            ' Both prefixes are cut at the length of the first one.
            Dim BeginLength As Integer = Len(b(0))
            ' The identifier length is recorded only when the pattern has a second prefix, and is
            ' 0 otherwise.
            MWM_IdentifierLen = IIf(UBound(b) >= 1, BeginLength, 0)
            ' Each length is the number after "=". The appended "=" makes index 1 always exist, so
            ' a part without "=" gives length 0.
            Dim CodeLen As Integer = Val(Split(s(1) & "=", "=")(1))
            Dim WeightLen As Integer = Val(Split(s(2) & "=", "=")(1))
            Dim RateLen As Integer = Val(Split(s(3) & "=", "=")(1))
            Dim strPrefix As String = UCase(myleft(batchcode, BeginLength))
            ' A barcode that starts with neither prefix is returned unchanged.
            If strPrefix <> UCase(b(0)) And (UBound(b) < 1 OrElse strPrefix <> UCase(b(1))) Then Return batchcode
            Dim strCode As String = Mid(batchcode, BeginLength + 1, CodeLen)
            ' A zero factor is treated as 1000.
            If MDBlFactor = 0 Then MDBlFactor = 1000
            ' Take the pattern "21/22,code=5,qty=5,rate=5" and the barcode "22123450150000200".
            ' The prefix is "22", the code is "12345", and the weight "01500" divided by 1000
            ' gives 1.5. The rate "00200" gives 200.
            Dim dblWeight As Double = Val(Mid(batchcode, BeginLength + CodeLen + 1, WeightLen))
            If strPrefix <> UCase(b(0)) Then dblWeight = dblWeight / MDBlFactor
            retWeight = dblWeight
            retRate = Val(Mid(batchcode, BeginLength + CodeLen + WeightLen + 1, RateLen))
            Return strCode
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Return batchcode
        End Try
    End Function
#End Region

#Region "Extra charges (landing cost)"
    ''' <summary>
    ''' Landing costs of a voucher: blnLoadGrid reads them into dgvExtraCharges, Blndelete removes
    ''' them, and otherwise the grid rows with both ledgers and a total are stored.
    ''' </summary>
    Private Sub InsertDeleteExtraCosts(ByVal Blndelete As Boolean, ByVal InvID As Long, ByVal blnLoadGrid As Boolean)
        Try
            Dim cmds As New sqlControl
            ' Only one branch runs. Loading takes precedence over deleting, and with both flags
            ' False the grid is written.
            If blnLoadGrid Then
                cmds.AddParam("@InvID", InvID)
                cmds.AddParam("@VchTypeID", mytrans.MVchTypeID)
                ' The inner joins drop any charge whose supplier or expense ledger row is missing.
                cmds.Open("SELECT e.DrLID,e.CrLID,e.RefNo,e.DocumentNo,e.TaxMode,e.Taxable,e.Tax,e.Total,s.LAliasName AS SupplierName,x.LAliasName AS ExpenseLedger FROM tblExtraCharges as e INNER JOIN tblLedger AS s ON e.CrLID=s.LID INNER JOIN tblLedger as x ON e.DrLID=x.LID WHERE e.InvID=@InvID AND e.vchTypeID=@VchTypeID")
                dgvExtraCharges.Rows.Clear()
                Do While Not cmds.eof
                    Dim r As Integer = dgvExtraCharges.Rows.Add()
                    With dgvExtraCharges
                        .Item("SupplierName", r).Value = cmds("SupplierName")
                        ' Ledger ids go into the Tags, just as dgvExtraCharges_CellEndEdit sets
                        ' them for typed names.
                        .Item("SupplierName", r).Tag = cmds("CrLID")
                        .Item("ExpenseLedger", r).Value = cmds("ExpenseLedger")
                        .Item("ExpenseLedger", r).Tag = cmds("DrLID")
                        .Item("DocumentNo", r).Value = cmds("DocumentNo") & ""
                        .Item("RefNo", r).Value = cmds("RefNo") & ""
                        .Item("VatType", r).Value = cmds("TaxMode") & ""
                        .Item("Taxable", r).Value = Format(Val(cmds("Taxable") & ""), DCSApp.GBizAmt)
                        .Item("Tax", r).Value = Format(Val(cmds("Tax") & ""), DCSApp.GBizAmt)
                        .Item("Total", r).Value = Format(Val(cmds("Total") & ""), DCSApp.GBizAmt)
                    End With
                    cmds.MoveNext()
                Loop
                ' Totals and the button caption are refreshed from the rows just loaded.
                ExtraChargeTotals()
            ElseIf Blndelete Then
                cmds.AddParam("@InvID", InvID)
                cmds.AddParam("@VchTypeID", mytrans.MVchTypeID)
                ' Removes every charge stored for this voucher and voucher type.
                cmds.Execute("Delete from tblExtraCharges where vchTypeID=@VchTypeID and InvID=@InvID")
            Else
                ' This branch only inserts; removing earlier rows for the voucher is left to the
                ' delete branch.
                For i As Integer = 0 To dgvExtraCharges.Rows.Count - 1
                    If dgvExtraCharges.Rows(i).IsNewRow Then Continue For
                    Dim CrLID As Long = Val(dgvExtraCharges.Item("SupplierName", i).Tag & "")
                    Dim DrLID As Long = Val(dgvExtraCharges.Item("ExpenseLedger", i).Tag & "")
                    Dim dblTotal As Double = Val(dgvExtraCharges.Item("Total", i).Value & "")
                    ' A row is stored only when both ledgers were found and the total is positive.
                    ' A row with Tag 0 or a total of 0 is skipped.
                    If CrLID > 0 And DrLID > 0 And dblTotal > 0 Then
                        cmds.AddParam("@VchTypeID", mytrans.MVchTypeID)
                        ' Each charge is stamped with the cost centre selected on the voucher.
                        cmds.AddParam("@CCID", cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
                        cmds.AddParam("@InvID", InvID)
                        cmds.AddParam("@CrLID", CrLID)
                        cmds.AddParam("@DrLID", DrLID)
                        cmds.AddParam("@DocumentNo", dgvExtraCharges.Item("DocumentNo", i).Value & "")
                        cmds.AddParam("@RefNo", dgvExtraCharges.Item("RefNo", i).Value & "")
                        cmds.AddParam("@TaxMode", dgvExtraCharges.Item("VatType", i).Value & "")
                        cmds.AddParam("@Taxable", Val(dgvExtraCharges.Item("Taxable", i).Value & ""))
                        cmds.AddParam("@Tax", Val(dgvExtraCharges.Item("Tax", i).Value & ""))
                        cmds.AddParam("@Total", dblTotal)
                        cmds.Execute("INSERT INTO tblExtraCharges (vchTypeID,CCID,InvID,CrLID,DrLID,DocumentNo,RefNo,TaxMode,Taxable,Tax,Total) Values (@VchTypeID,@CCID,@InvID,@CrLID,@DrLID,@DocumentNo,@RefNo,@TaxMode,@Taxable,@Tax,@Total)")
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the landing-cost grid into its total labels; the total is the landing cost that the
    ''' voucher carries (btnLandingCost) and spreads over the items (txtCostAllocation).
    ''' </summary>
    Private Sub ExtraChargeTotals()
        Dim dblTaxable As Double = 0, dblTax As Double = 0, dblTotal As Double = 0
        For i As Integer = 0 To dgvExtraCharges.Rows.Count - 1
            ' The grid's new row is left out of the sums.
            If dgvExtraCharges.Rows(i).IsNewRow Then Continue For
            dblTaxable += Val(dgvExtraCharges.Item("Taxable", i).Value & "")
            dblTax += Val(dgvExtraCharges.Item("Tax", i).Value & "")
            dblTotal += Val(dgvExtraCharges.Item("Total", i).Value & "")
        Next
        txtECtaxable.Text = Format(dblTaxable, DCSApp.GBizAmt)
        txtECtax.Text = Format(dblTax, DCSApp.GBizAmt)
        txtECtotal.Text = Format(dblTotal, DCSApp.GBizAmt)
        ' A zero total blanks the button caption.
        btnLandingCost.Text = IIf(dblTotal <> 0, Format(dblTotal, DCSApp.GBizAmt), "")
    End Sub

    Private Sub btnLandingCost_Click(sender As Object, e As EventArgs) Handles btnLandingCost.Click
        Try
            ' Each click toggles the panel; opening it puts focus in the charges grid.
            panelExtraCharges.Visible = Not panelExtraCharges.Visible
            If panelExtraCharges.Visible Then
                panelExtraCharges.BringToFront()
                dgvExtraCharges.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnLandingCost_MouseHover(sender As Object, e As EventArgs) Handles btnLandingCost.MouseHover
        ToolTip1.SetToolTip(btnLandingCost, "Click here to enter landing costs (extra charges) of this purchase")
    End Sub

    ''' <summary>Apply: takes the landing-cost total into the bill and closes the panel.</summary>
    Private Sub btnApplyExtraCharges_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' EndEdit commits a cell still being typed, so its value counts in the totals.
            dgvExtraCharges.EndEdit()
            ExtraChargeTotals()
            ' CALCTOTAL runs after the charge totals, so the bill picks up the new landing cost.
            CALCTOTAL()
            panelExtraCharges.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtCostAllocation_TextChanged(sender As Object, e As EventArgs) Handles txtCostAllocation.TextChanged
        ' Only typing recalculates; values written by code do not.
        If Me.ActiveControl Is txtCostAllocation Then CALCTOTAL()
    End Sub

    ' The ledger cells take a ledger alias; the ledger id goes into the cell's Tag.
    Private Sub dgvExtraCharges_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvExtraCharges.EditingControlShowing
        ' Only text editing controls get autocomplete; other editing controls leave the handler.
        Dim t As TextBox = TryCast(e.Control, TextBox)
        If t Is Nothing Then Exit Sub
        Dim strCol As String = dgvExtraCharges.Columns(dgvExtraCharges.CurrentCell.ColumnIndex).Name
        If strCol = "SupplierName" Or strCol = "ExpenseLedger" Then
            Dim names As New AutoCompleteStringCollection
            ' The alias list is read from the database again each time a ledger cell starts
            ' editing.
            Dim db As New sqlControl
            db.Open("Select LAliasName from tblLedger where isnull(LAliasName,'')<>'' order by LAliasName")
            Do While Not db.eof
                names.Add(db("LAliasName").ToString)
                db.MoveNext()
            Loop
            t.AutoCompleteCustomSource = names
            t.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            t.AutoCompleteSource = AutoCompleteSource.CustomSource
        Else
            ' The grid reuses one editing control for its text cells, so other columns must switch
            ' autocomplete off again.
            t.AutoCompleteMode = AutoCompleteMode.None
        End If
    End Sub

    Private Sub dgvExtraCharges_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvExtraCharges.CellEndEdit
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim strCol As String = dgvExtraCharges.Columns(e.ColumnIndex).Name
            Dim cell As DataGridViewCell = dgvExtraCharges.Item(e.ColumnIndex, e.RowIndex)
            If strCol = "SupplierName" Or strCol = "ExpenseLedger" Then
                Dim db As New sqlControl
                db.AddParam("@Name", cell.Value & "")
                ' Matching is exact on the alias, and the stored alias then replaces the typed
                ' text.
                db.Open("Select LID,LAliasName from tblLedger where LAliasName=@Name")
                If db.eof Then
                    ' An unknown name sets the Tag to 0, so the row is not saved. An empty cell
                    ' gets no notice.
                    cell.Tag = 0
                    If (cell.Value & "") <> "" Then NotifyIcon("Landing Cost", "Ledger " & cell.Value & " not found", 3000)
                Else
                    cell.Tag = db("LID")
                    cell.Value = db("LAliasName")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dgvExtraCharges_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvExtraCharges.CellValueChanged
        Try
            If e.RowIndex < 0 Or dgvExtraCharges.ColumnCount = 0 Then Exit Sub
            Dim strCol As String = dgvExtraCharges.Columns(e.ColumnIndex).Name
            If strCol = "Taxable" Or strCol = "Tax" Then
                ' Total is recomputed as Taxable plus Tax, e.g. 100 + 18 gives 118.00. Writing it
                ' raises this event again for Total, which only refreshes the sums.
                dgvExtraCharges.Item("Total", e.RowIndex).Value = Format(Val(dgvExtraCharges.Item("Taxable", e.RowIndex).Value & "") + Val(dgvExtraCharges.Item("Tax", e.RowIndex).Value & ""), DCSApp.GBizAmt)
            End If
            If strCol = "Total" Or strCol = "Taxable" Or strCol = "Tax" Then ExtraChargeTotals()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvExtraCharges_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvExtraCharges.CellValidated
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim strCol As String = dgvExtraCharges.Columns(e.ColumnIndex).Name
            If strCol = "Taxable" Or strCol = "Tax" Then
                Dim cell As DataGridViewCell = dgvExtraCharges.Item(e.ColumnIndex, e.RowIndex)
                ' Non-empty amounts are reformatted once the cell is left; an empty cell stays
                ' empty.
                If (cell.Value & "") <> "" Then cell.Value = Format(Val(cell.Value & ""), DCSApp.GBizAmt)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvExtraCharges_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvExtraCharges.CellClick
        ' The read-only total is skipped over, so a click on it lands on the taxable cell.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso dgvExtraCharges.Columns(e.ColumnIndex).Name = "Total" Then
            ' Focus is moved to the same row's taxable cell.
            dgvExtraCharges.CurrentCell = dgvExtraCharges.Item("Taxable", e.RowIndex)
        End If
    End Sub

    Private Sub dgvExtraCharges_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvExtraCharges.CellContentClick
        Try
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            ' The new row cannot be removed.
            If dgvExtraCharges.Columns(e.ColumnIndex).Name = "Delete" AndAlso Not dgvExtraCharges.Rows(e.RowIndex).IsNewRow Then
                dgvExtraCharges.Rows.RemoveAt(e.RowIndex)
                ExtraChargeTotals()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dgvExtraCharges_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvExtraCharges.CellEnter
        ' The current cell is shaded in the contrast color, and leaving it restores the grid's
        ' default.
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then dgvExtraCharges.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = My.Settings.MyContrastColor
    End Sub

    Private Sub dgvExtraCharges_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvExtraCharges.CellLeave
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then dgvExtraCharges.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = Color.Empty
    End Sub

    Private Sub dgvExtraCharges_CellToolTipTextNeeded(sender As Object, e As DataGridViewCellToolTipTextNeededEventArgs) Handles dgvExtraCharges.CellToolTipTextNeeded
        If e.ColumnIndex < 0 Then Exit Sub
        Select Case dgvExtraCharges.Columns(e.ColumnIndex).Name
            Case "SupplierName" : e.ToolTipText = "Ledger paid for the charge (supplier, cash or bank)"
            Case "ExpenseLedger" : e.ToolTipText = "Expense ledger the charge is booked to"
            Case "Total" : e.ToolTipText = "Taxable + Tax"
        End Select
    End Sub

    Private Sub dgvExtraCharges_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvExtraCharges.KeyDown
        Try
            ' Delete removes the current row unless it is the new row. Handled keeps the grid from
            ' acting on the key as well.
            If e.KeyCode = Keys.Delete AndAlso dgvExtraCharges.CurrentRow IsNot Nothing AndAlso Not dgvExtraCharges.CurrentRow.IsNewRow Then
                dgvExtraCharges.Rows.Remove(dgvExtraCharges.CurrentRow)
                ExtraChargeTotals()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Escape Then
                ' Escape closes the panel without applying the totals to the bill.
                panelExtraCharges.Visible = False
                e.Handled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dgvExtraCharges_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgvExtraCharges.RowsAdded
        ' New rows start with zero ledger ids, so an unfilled row is never saved.
        For i As Integer = e.RowIndex To e.RowIndex + e.RowCount - 1
            ' Only rows with no Tag are set, so an id already present is kept.
            If dgvExtraCharges.Columns.Contains("SupplierName") AndAlso dgvExtraCharges.Item("SupplierName", i).Tag Is Nothing Then dgvExtraCharges.Item("SupplierName", i).Tag = 0
            If dgvExtraCharges.Columns.Contains("ExpenseLedger") AndAlso dgvExtraCharges.Item("ExpenseLedger", i).Tag Is Nothing Then dgvExtraCharges.Item("ExpenseLedger", i).Tag = 0
        Next
    End Sub
#End Region

#Region "Other handlers"
    Private Sub DGVBatch_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBatch.CellContentClick
        ' The Enter button of a row takes that batch, as the Enter key does.
        Try
            If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            If DGVBatch.Columns(e.ColumnIndex).Name <> "ButtonColumn" Then Exit Sub
            ' Column 1 of the picker holds the stock id of the chosen row.
            Dim tmpID As Integer = Val(DGVBatch.Rows(e.RowIndex).Cells(1).Value & "")
            ' The picker closes only when FillItem succeeds. In smart-search mode 0 the line is
            ' filled at once; in other modes focus moves to MRP.
            If FillItem("", 0, tmpID, "") Then
                batchDisplay.Visible = False
                If mytrans.IntSmartSearchBehavourMode = 0 Then
                    btnFill_Click(sender, e)
                Else
                    txtMRP.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub DGVBatch_MouseDown(sender As Object, e As MouseEventArgs) Handles DGVBatch.MouseDown
        ' Any left mouse press in the picker grid hides the picker.
        If e.Button = MouseButtons.Left Then batchDisplay.Visible = False
    End Sub

    Private Sub DGVItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellContentClick
        ' The Delete and Edit buttons of a line are served by DGVItem_CellClick.
    End Sub

    Private Sub btnAccounts_Click(sender As Object, e As EventArgs) Handles btnAccounts.Click
        ' Shows or hides the accounts view of the voucher, as Ctrl+Shift+A does.
        If panelAccounts.Visible = False Then
            panelAccounts.BringToFront()
            panelAccounts.Visible = True
        Else
            panelAccounts.SendToBack()
            panelAccounts.Visible = False
        End If
    End Sub

    Private Sub cboBatch_Validated(sender As Object, e As EventArgs) Handles cboBatch.Validated
        ' A typed batch keeps the auto-batch marker out of the saved code.
        If Trim(cboBatch.Text) = "" Then cboBatch.Text = "<AutoBatchCode>"
    End Sub

    Private Sub cmbUnit_Validated(sender As Object, e As EventArgs) Handles cmbUnit.Validated

    End Sub

    Private Sub cmbMOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMOP.SelectedIndexChanged

    End Sub

    Private Sub cmbStaff_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStaff.SelectedIndexChanged

    End Sub

    Private Sub headingPanel_Paint(sender As Object, e As PaintEventArgs) Handles headingPanel.Paint

    End Sub

    Private Sub txtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtSearch.GotFocus
        Try
            ' Both Tags default to 0, so code reading them as numbers gets 0 instead of Nothing.
            If txtItemName.Tag Is Nothing Then txtItemName.Tag = 0
            If txtSearch.Tag Is Nothing Then txtSearch.Tag = 0
            textboxgotfocus(txtSearch)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region
End Class
