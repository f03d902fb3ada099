' Loads the repacking voucher window by resetting buttons and filters and setting the grid columns
' and date range for the voucher type. In edit mode it also reads one voucher's header and detail
' rows from StrMastertableName and StrDetailTableName into the form. For parent type 20 the detail
' rows are split by intItemType into finished products (0), raw materials (1) and scrap (2), and
' each goes into its own grid. Other types load every detail row into DGVItem. State shared with
' the rest of the class goes through mytrans and the M-prefixed fields. The result is True for a
' new voucher, or for an edited voucher that was found and whose mytrans parent type is not 41 or
' 1005.
Imports InventoryBiz.DataAccessLayer1
Imports BizLogic
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VchType is stored with every space removed. refID is the InvId of the voucher to open in
    ''' edit mode and is concatenated straight into the queries. VchtypeID and ParentVchTypeID
    ''' choose the date range and the grid layout. blnNoStartTrans is only copied into
    ''' mblnNoStartTrans.
    ''' </summary>
    Public Function LoadWindow(ByVal VchType As String, ByVal blnedit As Boolean, Optional ByVal refID As Long = -1, Optional ByVal AdnlRefNO As String = "", Optional blnSupressUserPermission As Boolean = False, Optional ByVal VchtypeID As Long = 1, Optional ByVal ParentVchTypeID As Long = 1, Optional ByVal ItemID As Integer = -1, Optional ByVal blnNoStartTrans As Boolean = False) As Boolean
        ' Buttons start enabled on every call, and any error here is ignored so the rest of the
        ' load still runs.
        Try
            btnSave.Enabled = True
            btnDelete.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
        End Try
        Try
            ' In edit mode, a voucher whose mytrans parent type is 41 or 1005 is opened view-only,
            ' with save, delete and cancel disabled. This test reads mytrans.MParentVchTypeID, not
            ' the ParentVchTypeID parameter, which is copied into Me.MParentVchTypeID only a few
            ' lines further down.
            If blnedit = True Then
                Select Case mytrans.MParentVchTypeID
                    Case 41, 1005
                        btnSave.Enabled = False
                        btnDelete.Enabled = False
                        btnCancel.Enabled = False
                End Select
            End If
        Catch ex As Exception
        End Try
        Try
            Me.MVchType = Replace(VchType, " ", "")
            Me.MVchTypeID = VchtypeID
            Me.MParentVchTypeID = ParentVchTypeID
            Me.mblnEditMode = blnedit
            If blnSupressUserPermission = False Then
            End If
            Call clearControl()
            cmbFillType.SelectedIndex = 0
            ' The category and rack filters are emptied and start with an <ALL> entry carrying 0.
            ' Only parent type 41 loads further entries into them below.
            cmbCategory.Items.Clear()
            cmbCategory.AddItem("<ALL>", 0)
            cmbRack.Items.Clear()
            cmbRack.AddItem("<ALL>", 0)
            ' Parent type 41 gets the physical-stock layout: the filter panel is shown, columns 7
            ' and 8 are sized from mytrans.StrColWidth, and column 9 becomes AdjustedQty. Every
            ' other type hides that panel, collapses a layout row and hides columns 7 and 8.
            Select Case Me.MParentVchTypeID
                Case 41
                    loadcontrol(Me.cmbCategory, "Select CategoryID,Category From tblCategories order by Category ", False, True, True)
                    ' The rack query returns 0 as the id for every distinct rack, so all rack
                    ' entries share the value 0 and differ only in their text.
                    loadcontrol(Me.cmbRack, "Select distinct 0 as id,Rack From tblItemMaster order by Rack ", False, True, True)
                    tlpPhysicalStock.Visible = True
                    ' Columns 8 and 7 both take their width from the same entry, index 7. A zero
                    ' there hides the column; any other value goes through Val, so "80" gives a
                    ' width of 80 pixels.
                    If mytrans.StrColWidth(7) = 0 Then
                        DGVItem.Columns(8).Visible = False
                    Else
                        DGVItem.Columns(8).Width = VB.Val(mytrans.StrColWidth(7))
                        DGVItem.Columns(8).Visible = True
                    End If
                    If mytrans.StrColWidth(7) = 0 Then
                        DGVItem.Columns(7).Visible = False
                    Else
                        DGVItem.Columns(7).Width = VB.Val(mytrans.StrColWidth(7))
                        DGVItem.Columns(7).Visible = True
                    End If
                    ' Columns 7, 9, 10 and 11 are made read-only here, and column 8 is not among
                    ' them.
                    DGVItem.Columns(7).ReadOnly = True
                    DGVItem.Columns(9).ReadOnly = True
                    DGVItem.Columns(10).ReadOnly = True
                    DGVItem.Columns(11).ReadOnly = True

                    ' Column 9's Name is changed as well as its header and DataPropertyName, so a
                    ' lookup of this column by name must use AdjustedQty for this type.
                    DGVItem.Columns(9).HeaderText = "AdjustedQty"
                    DGVItem.Columns(9).DataPropertyName = "AdjustedQty"
                    DGVItem.Columns(9).HeaderText = "AdjustedQty"
                    DGVItem.Columns(9).Name = "AdjustedQty"
                Case Else
                    tlpPhysicalStock.Visible = False
                    ' Row 2 of TableLayoutPanelDCS5 is switched to an absolute height of 0 so it
                    ' takes no space, and the first row of tlpmaintable is fixed at 60.
                    Me.TableLayoutPanelDCS5.RowStyles(2).SizeType = SizeType.Absolute
                    Me.TableLayoutPanelDCS5.RowStyles(2).Height = 0
                    Me.tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute
                    Me.tlpmaintable.RowStyles(0).Height = 60
                    DGVItem.Columns(8).Visible = False
                    DGVItem.Columns(7).Visible = False
            End Select

            Me.mblnNoStartTrans = blnNoStartTrans
            ' The result defaults to False here. It becomes True only when a new voucher is
            ' started or an edited voucher's header row is found. Delete and cancel are disabled
            ' again at this point for every type, overriding the enable at the start.
            LoadWindow = False
            btnDelete.Enabled = False
            btnCancel.Enabled = False
            panelHold.Visible = False
            panelsearch.Visible = False
            panelPrintSettings.Visible = False
            ' Voucher type 1005 is limited to the 365 days before the financial year start and
            ' opens on the last of them. MaxDate = FyStartDate - 1 day, MinDate = FyStartDate -
            ' 365 days, and Value equals MaxDate.
            If MVchTypeID = 1005 Then
                dtpVchDate.MaxDate = DCSApp.FyStartDate.AddDays(-1)
                dtpVchDate.MinDate = DCSApp.FyStartDate.AddDays(-365)
                dtpVchDate.Value = DCSApp.FyStartDate.AddDays(-1)
            Else
                ' Other types allow dates from FyStartDate to one day after FyEndDate. The end is
                ' formatted as dd/MMM/yyyy and converted back to a date, which drops any time
                ' part, so MaxDate is midnight of the day after FyEndDate.
                dtpVchDate.MinDate = DCSApp.FyStartDate
                dtpVchDate.MaxDate = Format(DateAdd(DateInterval.Day, 1, DCSApp.FyEndDate), "dd/MMM/yyyy")
            End If

            Dim SQL As New sqlControl
            If blnedit = True Then
                Me.mblnEditMode = blnedit
                mytrans.BlnEditMode = True
                btnDelete.Enabled = False
                ' Parent type 20 reads GSTTotal plus separate raw-material and scrap totals. Other
                ' types alias IGSTTotal as GSTTotal, so the code below reads one column name for
                ' both cases. refID must be the numeric InvId, since it is concatenated into the
                ' WHERE clause.
                If MParentVchTypeID = 20 Then
                    SQL.Open("SELECT  BlnHold,ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.Prefix, S.PriceListID, S.CCID,  S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID, S.SalesManID, S.GrossAmt, S.TaxAmt, S.Taxable, S.NonTaxable, S.GSTTotal, S.RefNo, S.EffectiveDate, S.NetAmount, S.UserNarration " & _
                                              " ,GrossAmtraw,Taxableraw,NonTaxableraw,GSTTotalraw,NetAmountraw,GrossAmtScrap,TaxableScrap,NonTaxableScrap,GSTTotalScrap,NetAmountScrap " & _
                                 " FROM   " & StrMastertableName & " AS S " & _
                                 " WHERE(S.InvId = " & refID & ") ")
                Else
                    SQL.Open("SELECT  BlnHold,ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.Prefix, S.PriceListID, S.CCID,  S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID, S.SalesManID, S.GrossAmt, S.TaxAmt, S.Taxable, S.NonTaxable, S.IGSTTotal AS GSTTotal, S.RefNo, S.EffectiveDate, S.NetAmount, S.UserNarration " & _
                                 " FROM   " & StrMastertableName & " AS S " & _
                                 " WHERE(S.InvId = " & refID & ") ")
                End If

                ' An empty result means no voucher has this InvId. The Else branch reports it and
                ' returns False without touching the grids.
                If Not SQL.eof Then

                    LoadWindow = True
                    mblnCancelled = False
                    ' The query wraps Cancelled in ISNULL, so a null flag arrives as 0. A
                    ' cancelled voucher gets a warning and the cancel button stays disabled.
                    If IsDBNull(SQL("Cancelled")) = False Then
                        mblnCancelled = SQL("Cancelled")
                        If mblnCancelled = True Then
                            MsgBox("This is a cancelled voucher.", MsgBoxStyle.Exclamation)
                            btnCancel.Enabled = False
                        End If
                    End If
                    ' A held bill only raises a message; the voucher still loads in full.
                    If Val(SQL("BlnHold")) = 1 Then
                        MsgBox("This bill is on HOLD.", MsgBoxStyle.Exclamation)
                    End If
                    ' The displayed number is AutoNum, while the record key InvId is kept in
                    ' txtVchNo.Tag.
                    txtVchNo.Text = SQL("AutoNum")
                    txtVchNo.Tag = SQL("InvID")
                    txtvchnoPrefix.Text = SQL("Prefix")
                    mblnCancelled = SQL("Cancelled")
                    dtpVchDate.Value = SQL("InvDate")
                    dtpVchTime.Value = SQL("BillTime")
                    ' The cost centre, tax mode and staff combos are selected by their stored IDs.
                    ' CCID goes through Val, and the other two go through ToString.
                    cmbCostCentre.SelectItem(Val(SQL("CCID")))
                    cmbTaxMode.SelectItem(SQL("taxmodeID").ToString)
                    cmbStaff.SelectItem(SQL("SalesmanID").ToString)
                    txtRefNo.Text = SQL("RefNo")

                    ' Header totals are written into dgv at fixed positions, and a null amount is
                    ' shown as 0.00. For every type, positions 7, 10, 13, 19 and cCrate take the
                    ' gross, taxable, non-taxable, GST and net amounts.
                    dgv.SetValue(7, IIf(IsDBNull(SQL("GrossAmt")) = True, "0.00", SQL("GrossAmt")))
                    dgv.SetValue(10, IIf(IsDBNull(SQL("Taxable")) = True, "0.00", SQL("Taxable")))
                    dgv.SetValue(13, IIf(IsDBNull(SQL("NonTaxable")) = True, "0.00", SQL("NonTaxable")))
                    dgv.SetValue(19, IIf(IsDBNull(SQL("GSTTotal")) = True, "0.00", SQL("GSTTotal")))
                    dgv.SetValue(cCrate, IIf(IsDBNull(SQL("NetAmount")) = True, "0.00", SQL("NetAmount")))
                    ' Parent type 20 also fills the raw-material totals (8, 11, 14, 20,
                    ' cCratewithtax) and the scrap totals (9, 12, 15, 21,
                    ' cGrossValueAfterRateDiscount). Both sets follow the same order: gross,
                    ' taxable, non-taxable, GST, net.
                    If MParentVchTypeID = 20 Then
                        dgv.SetValue(8, IIf(IsDBNull(SQL("GrossAmtraw")) = True, "0.00", SQL("GrossAmtraw")))
                        dgv.SetValue(11, IIf(IsDBNull(SQL("Taxableraw")) = True, "0.00", SQL("Taxableraw")))
                        dgv.SetValue(14, IIf(IsDBNull(SQL("NonTaxableraw")) = True, "0.00", SQL("NonTaxableraw")))
                        dgv.SetValue(20, IIf(IsDBNull(SQL("GSTTotalraw")) = True, "0.00", SQL("GSTTotalraw")))
                        dgv.SetValue(cCratewithtax, IIf(IsDBNull(SQL("NetAmountraw")) = True, "0.00", SQL("NetAmountraw")))
                        dgv.SetValue(9, IIf(IsDBNull(SQL("GrossAmtScrap")) = True, "0.00", SQL("GrossAmtScrap")))
                        dgv.SetValue(12, IIf(IsDBNull(SQL("TaxableScrap")) = True, "0.00", SQL("TaxableScrap")))
                        dgv.SetValue(15, IIf(IsDBNull(SQL("NonTaxableScrap")) = True, "0.00", SQL("NonTaxableScrap")))
                        dgv.SetValue(21, IIf(IsDBNull(SQL("GSTTotalScrap")) = True, "0.00", SQL("GSTTotalScrap")))
                        dgv.SetValue(cGrossValueAfterRateDiscount, IIf(IsDBNull(SQL("NetAmountScrap")) = True, "0.00", SQL("NetAmountScrap")))
                    End If

                    txtNarration.Text = SQL("UserNarration")
                    ' The balance label shows the stored NetAmount as read, before the totals
                    ' routines run further down.
                    lblBalance.Text = SQL("NetAmount")
                    SQL = Nothing

                    SQL = New sqlControl
                    ' For type 20, only intItemType 0 rows go into DGVItem, together with
                    ' GroupItemID; raw (1) and scrap (2) rows are read separately below. Other
                    ' types load every detail row and alias the IGST columns as GSTTaxPer and
                    ' GSTTaxAmt, so the loop reads one set of names.
                    If MParentVchTypeID = 20 Then
                        SQL.Open("Select InvID,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,s.BaseCRate,s.BaseCRateTaxInclusive,s.GroupItemID,s.ItemStockID,s.UnitId,S.Unit,SerialNos,S.Qty,Rate,s.MRP,DiscMode,S.Srate1per,S.Srate2per,S.Srate3per,S.Srate4per,S.Srate5per,s.SRate1,s.SRate2,s.SRate3,s.SRate4,s.SRate5,ITaxableAmount,TaxPer,TaxAmount,GSTTaxPer,GSTTaxAmt,INetAmount,INonTaxableAmount,s.ItemId,RateInclusive,CRate,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt, s.ID from " & StrDetailTableName & " as  s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & refID & " and intItemType=0 order by slno")
                    Else
                        SQL.Open("Select InvID,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,EnteredQty,StockQty,s.BaseCRate,s.BaseCRateTaxInclusive,s.ItemStockID,s.UnitId,S.Unit,SerialNos,S.Qty,Rate,s.MRP,DiscMode,S.Srate1per,S.Srate2per,S.Srate3per,S.Srate4per,S.Srate5per,s.SRate1,s.SRate2,s.SRate3,s.SRate4,s.SRate5,ITaxableAmount,TaxPer,TaxAmount,IGSTTaxPer as GSTTaxPer,IGSTTaxAmt as GSTTaxAmt,INetAmount,INonTaxableAmount,s.ItemId,RateInclusive,CRate,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt, s.ID from " & StrDetailTableName & " as  s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & refID & " order by slno")
                    End If

                    Dim dt As DataGridView = DGVItem
                    ' The grid is cleared before filling, and each value is written at RowCount -
                    ' 1, which is the row just added.
                    DGVItem.Rows.Clear()
                    While Not SQL.eof
                        dt.Rows.Add()
                        dt.Item(0, dt.RowCount - 1).Value = SQL("SlNo")
                        dt.Item(1, dt.RowCount - 1).Value = SQL("ItemCode")
                        ' ItemStockID is stored in the tags of both the code cell and the name
                        ' cell. BatchUnique is kept as both the value and the tag of column 3.
                        dt.Item(1, dt.RowCount - 1).Tag = SQL("ItemStockID")
                        dt.Item(2, dt.RowCount - 1).Value = SQL("ItemName")
                        dt.Item(2, dt.RowCount - 1).Tag = SQL("ItemStockID")
                        dt.Item(3, dt.RowCount - 1).Tag = SQL("BatchUnique")
                        dt.Item(3, dt.RowCount - 1).Value = SQL("BatchUnique")
                        dt.Item(4, dt.RowCount - 1).Value = SQL("Expiry")
                        dt.Item(5, dt.RowCount - 1).Tag = SQL("UnitId")
                        dt.Item(5, dt.RowCount - 1).Value = SQL("Unit")
                        dt.Item(6, dt.RowCount - 1).Value = SQL("SerialNos")
                        ' The quantity is written as GBizQty-formatted text, and the same text is
                        ' also kept in the cell's tag.
                        dt.Item(9, dt.RowCount - 1).Value = Format(Val(SQL("Qty")), DCSApp.GBizQty)
                        dt.Item(9, dt.RowCount - 1).Tag = Format(Val(SQL("Qty")), DCSApp.GBizQty)
                        ' Entered and stock quantities exist only in the non-20 query. Appending
                        ' an empty string turns a null into empty text, which Val reads as 0, so a
                        ' null StockQty shows as 0 in the GBizQty format.
                        If MParentVchTypeID <> 20 Then
                            dt.Item(8, dt.RowCount - 1).Value = Format(Val(SQL("EnteredQty") & ""), DCSApp.GBizQty)
                            dt.Item(8, dt.RowCount - 1).Tag = Format(Val(SQL("EnteredQty") & ""), DCSApp.GBizQty)
                            dt.Item(7, dt.RowCount - 1).Value = Format(Val(SQL("StockQty") & ""), DCSApp.GBizQty)
                            dt.Item(7, dt.RowCount - 1).Tag = Format(Val(SQL("StockQty") & ""), DCSApp.GBizQty)
                        End If

                        dt.Item(10, dt.RowCount - 1).Value = FormatAmt(Val(SQL("Rate")), DCSApp.Gdecimal)
                        ' Sales rates 1 to 5 go to columns 13, 15, 17, 19 and 21, and their
                        ' percentages to 12, 14, 16, 18 and 20, so each rate sits right after its
                        ' percentage. DiscMode is kept in the tag of column 12.
                        dt.Item(13, dt.RowCount - 1).Value = Format(Val(SQL("Srate1")), DCSApp.GBizAmtClc)
                        dt.Item(15, dt.RowCount - 1).Value = Format(Val(SQL("Srate2")), DCSApp.GBizAmtClc)
                        dt.Item(17, dt.RowCount - 1).Value = Format(Val(SQL("Srate3")), DCSApp.GBizAmtClc)
                        dt.Item(19, dt.RowCount - 1).Value = Format(Val(SQL("Srate4")), DCSApp.GBizAmtClc)
                        dt.Item(21, dt.RowCount - 1).Value = Format(Val(SQL("Srate5")), DCSApp.GBizAmtClc)
                        dt.Item(12, dt.RowCount - 1).Tag = Format(Val(SQL("DiscMode")), DCSApp.GBizAmtClc)
                        dt.Item(12, dt.RowCount - 1).Value = Format(Val(SQL("Srate1Per")), DCSApp.GBizAmtClc)
                        dt.Item(14, dt.RowCount - 1).Value = Format(Val(SQL("Srate2per")), DCSApp.GBizAmtClc)
                        dt.Item(16, dt.RowCount - 1).Value = Format(Val(SQL("Srate3per")), DCSApp.GBizAmtClc)
                        dt.Item(18, dt.RowCount - 1).Value = Format(Val(SQL("Srate4per")), DCSApp.GBizAmtClc)
                        dt.Item(20, dt.RowCount - 1).Value = Format(Val(SQL("Srate5per")), DCSApp.GBizAmtClc)

                        dt.Item(11, dt.RowCount - 1).Value = FormatAmt(Val(SQL("MRP")), DCSApp.Gdecimal)
                        ' MRP is written twice, to column 11 and to cStockMRP.
                        dt.Item(cStockMRP, dt.RowCount - 1).Value = FormatAmt(Val(SQL("MRP")), DCSApp.Gdecimal)
                        dt.Item(23, dt.RowCount - 1).Value = FormatAmt(Val(SQL("ITaxableAmount")), DCSApp.Gdecimal)
                        dt.Item(cNonTaxable, dt.RowCount - 1).Value = FormatAmt(Val(SQL("INonTaxableAmount")), DCSApp.Gdecimal)
                        dt.Item(24, dt.RowCount - 1).Value = FormatAmt(Val(SQL("TaxPer")), DCSApp.Gdecimal)
                        dt.Item(25, dt.RowCount - 1).Value = FormatAmt(Val(SQL("TaxAmount")), DCSApp.Gdecimal)
                        dt.Item(26, dt.RowCount - 1).Value = FormatAmt(Val(SQL("GSTTaxAmt")), DCSApp.Gdecimal)
                        dt.Item(26, dt.RowCount - 1).Tag = FormatAmt(Val(SQL("GSTTaxPer")), DCSApp.Gdecimal)
                        dt.Item(27, dt.RowCount - 1).Value = FormatAmt(Val(SQL("INetAmount")), DCSApp.Gdecimal)
                        ' Column 28 holds ItemID as its value and the detail row's ID as its tag.
                        ' Column 29 holds the RateInclusive flag.
                        dt.Item(28, dt.RowCount - 1).Value = SQL("ItemID")
                        dt.Item(28, dt.RowCount - 1).Tag = SQL("ID")
                        dt.Item(29, dt.RowCount - 1).Value = SQL("RateInclusive")
                        dt.Item(cCrate, dt.RowCount - 1).Value = SQL("BaseCRate")
                        dt.Item(cCratewithtax, dt.RowCount - 1).Value = SQL("BaseCRateTaxInclusive")
                        dt.Item(cPrate, dt.RowCount - 1).Value = SQL("Prate")
                        dt.Item(cCCessPer, dt.RowCount - 1).Value = SQL("IcessPercent")
                        dt.Item(cCCessPer, dt.RowCount - 1).Tag = SQL("IcessAmt")
                        dt.Item(cCCompCessQty, dt.RowCount - 1).Value = SQL("IQtyCompCessPer")
                        ' Finished-product rows keep their GroupItemID, the same field the
                        ' raw-material rows below store in column 29. Other types store 0.
                        If MParentVchTypeID = 20 Then
                            dt.Item(cGroupItemID, dt.RowCount - 1).Value = SQL("GroupItemID")
                        Else
                            dt.Item(cGroupItemID, dt.RowCount - 1).Value = 0
                        End If
                        SQL.MoveNext()
                    End While
                    ' A blank row is appended after the loaded rows. The raw and scrap grids below
                    ' get one too.
                    dt.Rows.Add()
                    dt = Nothing
                    If MParentVchTypeID = 20 Then
                        SQL = Nothing
                        SQL = New sqlControl
                        ' Raw-material rows (intItemType 1) use a different column layout from
                        ' DGVItem. Quantity is in 7, rate in 8, MRP in 9 and 25, and ItemID and
                        ' the detail ID in 16. FinishedItemStockID, FinishedItemID and GroupItemID
                        ' go in 27, 28 and 29, which tie each raw row to a finished product.
                        SQL.Open("Select s.FinishedItemID,s.FinishedItemStockID,s.GroupItemID,s.ID,InvID,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,s.BaseCRate,s.ItemStockID,s.UnitId,S.Unit,SerialNos,S.Qty,Rate,s.MRP,ITaxableAmount,TaxPer,TaxAmount,GSTTaxPer,GSTTaxAmt,INetAmount,INonTaxableAmount,s.ItemId,RateInclusive,CRate,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt from " & StrDetailTableName & " as  s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & refID & " and intItemType=1 order by slno")
                        With dgvItemRaw
                            Dim dtm As DataGridView = dgvItemRaw
                            dgvItemRaw.Rows.Clear()
                            While Not SQL.eof
                                dtm.Rows.Add()

                                dtm.Item(0, dtm.RowCount - 1).Value = SQL("SlNo")
                                dtm.Item(1, dtm.RowCount - 1).Value = SQL("ItemCode")
                                dtm.Item(1, dtm.RowCount - 1).Tag = SQL("ItemStockID")
                                dtm.Item(2, dtm.RowCount - 1).Value = SQL("ItemName")
                                dtm.Item(2, dtm.RowCount - 1).Tag = SQL("ItemStockID")
                                dtm.Item(3, dtm.RowCount - 1).Tag = SQL("BatchUnique")
                                dtm.Item(3, dtm.RowCount - 1).Value = SQL("BatchUnique")
                                dtm.Item(4, dtm.RowCount - 1).Value = SQL("Expiry")
                                dtm.Item(5, dtm.RowCount - 1).Tag = SQL("UnitId")
                                dtm.Item(5, dtm.RowCount - 1).Value = SQL("Unit")
                                dtm.Item(6, dtm.RowCount - 1).Value = SQL("SerialNos")
                                dtm.Item(7, dtm.RowCount - 1).Value = Format(Val(SQL("Qty")), DCSApp.GBizQty)
                                dtm.Item(7, dtm.RowCount - 1).Tag = Format(Val(SQL("Qty")), DCSApp.GBizQty)
                                dtm.Item(8, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("Rate")), DCSApp.Gdecimal)
                                dtm.Item(9, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("MRP")), DCSApp.Gdecimal)
                                dtm.Item(25, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("MRP")), DCSApp.Gdecimal)
                                dtm.Item(11, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("ITaxableAmount")), DCSApp.Gdecimal)
                                dtm.Item(22, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("INonTaxableAmount")), DCSApp.Gdecimal)
                                dtm.Item(12, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("TaxPer")), DCSApp.Gdecimal)
                                dtm.Item(13, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("TaxAmount")), DCSApp.Gdecimal)
                                dtm.Item(14, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("GSTTaxAmt")), DCSApp.Gdecimal)
                                dtm.Item(14, dtm.RowCount - 1).Tag = FormatAmt(Val(SQL("GSTTaxPer")), DCSApp.Gdecimal)
                                dtm.Item(15, dtm.RowCount - 1).Value = FormatAmt(Val(SQL("INetAmount")), DCSApp.Gdecimal)
                                dtm.Item(16, dtm.RowCount - 1).Value = SQL("ItemID")
                                dtm.Item(16, dtm.RowCount - 1).Tag = SQL("ID")
                                dtm.Item(17, dtm.RowCount - 1).Value = SQL("RateInclusive")
                                dtm.Item(19, dtm.RowCount - 1).Value = SQL("BaseCRate")
                                dtm.Item(18, dtm.RowCount - 1).Value = SQL("Prate")
                                dtm.Item(23, dtm.RowCount - 1).Value = SQL("IcessPercent")
                                dtm.Item(23, dtm.RowCount - 1).Tag = SQL("IcessAmt")
                                dtm.Item(24, dtm.RowCount - 1).Value = SQL("IQtyCompCessPer")
                                dtm.Item(28, dtm.RowCount - 1).Value = SQL("FinishedItemID")
                                dtm.Item(27, dtm.RowCount - 1).Value = SQL("FinishedItemStockID")
                                dtm.Item(29, dtm.RowCount - 1).Value = SQL("GroupItemID")
                                SQL.MoveNext()
                            End While

                            dtm.Rows.Add()
                            dtm = Nothing
                        End With
                        Dim dtms As DataGridView
                        SQL = Nothing
                        SQL = New sqlControl
                        ' Scrap rows (intItemType 2) are read only when mytrans.blnshowscrap is
                        ' set; otherwise dgvItemScrap is not cleared or refilled here. They use
                        ' the raw-material layout without columns 27 to 29.
                        If mytrans.blnshowscrap Then
                            SQL.Open("Select s.id,InvID,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,s.BaseCRate,s.ItemStockID,s.UnitId,S.Unit,SerialNos,S.Qty,Rate,s.MRP,ITaxableAmount,TaxPer,TaxAmount,GSTTaxPer,GSTTaxAmt,INetAmount,INonTaxableAmount,s.ItemId,RateInclusive,CRate,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt from " & StrDetailTableName & " as  s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & refID & " and intItemType=2 order by slno")
                            dtms = dgvItemScrap
                            dgvItemScrap.Rows.Clear()
                            While Not SQL.eof
                                dtms.Rows.Add()
                                dtms.Item(0, dtms.RowCount - 1).Value = SQL("SlNo")
                                dtms.Item(1, dtms.RowCount - 1).Value = SQL("ItemCode")
                                dtms.Item(1, dtms.RowCount - 1).Tag = SQL("ItemStockID")
                                dtms.Item(2, dtms.RowCount - 1).Value = SQL("ItemName")
                                dtms.Item(2, dtms.RowCount - 1).Tag = SQL("ItemStockID")
                                dtms.Item(3, dtms.RowCount - 1).Tag = SQL("BatchUnique")
                                dtms.Item(3, dtms.RowCount - 1).Value = SQL("BatchUnique")
                                dtms.Item(4, dtms.RowCount - 1).Value = SQL("Expiry")
                                dtms.Item(5, dtms.RowCount - 1).Tag = SQL("UnitId")
                                dtms.Item(5, dtms.RowCount - 1).Value = SQL("Unit")
                                dtms.Item(6, dtms.RowCount - 1).Value = SQL("SerialNos")
                                dtms.Item(7, dtms.RowCount - 1).Value = Format(Val(SQL("Qty")), DCSApp.GBizQty)
                                dtms.Item(7, dtms.RowCount - 1).Tag = Format(Val(SQL("Qty")), DCSApp.GBizQty)
                                dtms.Item(8, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("Rate")), DCSApp.Gdecimal)
                                dtms.Item(9, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("MRP")), DCSApp.Gdecimal)
                                dtms.Item(25, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("MRP")), DCSApp.Gdecimal)
                                dtms.Item(11, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("ITaxableAmount")), DCSApp.Gdecimal)
                                dtms.Item(22, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("INonTaxableAmount")), DCSApp.Gdecimal)
                                dtms.Item(12, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("TaxPer")), DCSApp.Gdecimal)
                                dtms.Item(13, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("TaxAmount")), DCSApp.Gdecimal)
                                dtms.Item(14, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("GSTTaxAmt")), DCSApp.Gdecimal)
                                dtms.Item(14, dtms.RowCount - 1).Tag = FormatAmt(Val(SQL("GSTTaxPer")), DCSApp.Gdecimal)
                                dtms.Item(15, dtms.RowCount - 1).Value = FormatAmt(Val(SQL("INetAmount")), DCSApp.Gdecimal)
                                dtms.Item(16, dtms.RowCount - 1).Value = SQL("ItemID")
                                dtms.Item(16, dtms.RowCount - 1).Tag = SQL("ID")
                                dtms.Item(17, dtms.RowCount - 1).Value = SQL("RateInclusive")
                                dtms.Item(19, dtms.RowCount - 1).Value = SQL("BaseCRate")
                                dtms.Item(18, dtms.RowCount - 1).Value = SQL("Prate")
                                dtms.Item(23, dtms.RowCount - 1).Value = SQL("IcessPercent")
                                dtms.Item(23, dtms.RowCount - 1).Tag = SQL("IcessAmt")
                                dtms.Item(24, dtms.RowCount - 1).Value = SQL("IQtyCompCessPer")
                                SQL.MoveNext()
                            End While

                            dtms.Rows.Add()
                            dtms = Nothing
                        End If
                    End If
                Else
                    MsgBox("Specified SalesDetails Could not be Opened.", MsgBoxStyle.Information)
                    Exit Function
                End If
                ' Focus goes to the voucher number only when that box is both enabled and visible,
                ' since only then can it take focus.
                If txtVchNo.Enabled = True And txtVchNo.Visible = True Then
                    txtVchNo.Focus()
                End If
                ' All three totals routines run, then the routine for the selected tab runs once
                ' more so that it runs last. Scrap totals are recomputed that second time only
                ' when scrap is shown and its tab is selected.
                CALCTOTAL()
                CALCTOTALRaw()
                CALCTOTALScrap()
                If tabItems.SelectedTab Is tpgFinishedProduct Then
                    CALCTOTAL()
                ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                    CALCTOTALRaw()
                Else
                    If mytrans.blnshowscrap Then
                        If tabItems.SelectedTab Is tpgScrap Then
                            CALCTOTALScrap()
                        End If
                    End If
                End If
            Else
                ' Starting a new voucher always succeeds: the form is cleared again and the shared
                ' edit flag in mytrans is reset.
                LoadWindow = True
                Call clearControl()
                mytrans.BlnEditMode = False
            End If
            SQL = Nothing
            ' An edited voucher whose mytrans parent type is 41 or 1005 returns False even though
            ' the form has been filled. This matches the view-only buttons set at the start.
            If mytrans.BlnEditMode = True Then
                Select Case mytrans.MParentVchTypeID
                    Case 41, 1005
                        LoadWindow = False
                        Exit Function
                End Select
            End If
        Catch ex As Exception
            ' Any exception is shown as a message and reported as False. Fields and grids may
            ' already be partly filled when this happens.
            MsgBox(ex.Message.ToString, MsgBoxStyle.Information)
            LoadWindow = False
        End Try
    End Function

End Class
