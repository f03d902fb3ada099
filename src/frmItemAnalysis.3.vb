' Item analysis form: the user types an item code, and the form resolves it to an item ID, loads
' that item's batches, summary grid and stock listing, and works out in, out and balance
' quantities for a date range. The item ID found by FillItem, or returned through frmSubwindow, is
' kept in txtsearch.Tag, and txtSearch_KeyDown reads it to decide whether to reload. Load must run
' filldefaultgrid before anything else so both grids have columns. GetQtyBatchWise reads the item
' code and both date pickers straight from the form, with extra filters supplied by the caller.
Partial Public Class frmItemAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results come back only through the three ByRef arguments. SQLCon, ccid and batch are pasted
    ''' as-is into both WHERE clauses, so each must be empty or begin with a connector such as
    ''' "and".
    ''' </summary>
    Private Function GetQtyBatchWise(SQLCon As String, ccid As String, batch As String, ByRef QtyIn As Double, ByRef QtyOut As Double, ByRef BalanceQty As Double)
        Try
            Dim rsQty As New sqlControl()

            ' The inner union holds a calculated opening block plus the period rows. The opening
            ' block covers history before the from date, grouped by voucher type, batch and unit.
            ' Each group is netted, and whichever side comes out negative is clamped to zero. The
            ' period rows run from the from date to the to date, one row each. The outer query
            ' sums base (piece) quantities. Example: before the from date, purchases of 10 in and
            ' sales of 4 out give opening rows (10,0) and (0,4). A period with 5 in and 2 out then
            ' gives QtyIn 15, QtyOut 6, Balance 9.
            rsQty.Open("Select  Sum(isnull(M.baseQTYIN,0)) as QTYIN ,sum(isnull(m.BaseQTYOUT,0)) as QTYout ,  " &
                           "(Sum(isnull(M.BaseQTYIN,0)) -sum(isnull(m.BaseQTYOUT,0))) as BalanceQty from ( " &
                           "SELECT  0 as invid,  0 as Vchtypeid, 'Calculated Opening' as  vchtype ,'0' as invno , '' as VchDate, " &
                           "tblitemhistory.batchcode, (case  when (Sum(isnull(QTYIN,0)) - Sum(isnull(QTYOUT,0))) < 0 then 0 else  Sum(isnull(QTYIN,0)) - Sum(isnull(QTYOUT,0)) end) as QTYIN , " &
                           "(case  when (Sum(isnull(QTYOUT,0)) - Sum(isnull(QTYIN,0))) < 0 then 0 else Sum(isnull(QTYOUT,0)) - Sum(isnull(QTYIN,0)) end) as QTYOUT, " &
                           "(case  when (Sum(isnull(TotalPieceQTYIN,0)) - Sum(isnull(TotalPieceQTYOUT,0))) < 0 then 0 else  Sum(isnull(TotalPieceQTYIN,0)) - Sum(isnull(TotalPieceQTYOUT,0)) end) as BaseQTYIN , " &
                           "(case  when (Sum(isnull(TotalPieceQTYOUT,0)) - Sum(isnull(TotalPieceQTYIN,0))) < 0 then 0 else Sum(isnull(TotalPieceQTYOUT,0)) - Sum(isnull(TotalPieceQTYIN,0)) end) as BaseQTYOUT ,Isnull(Unit1,'')  as Unit  ,AVG( Round(tblitemhistory.Prate,2)) as Prate ,AVG(Round( tblitemhistory.Srate,2)) as Srate ,avg(Round(tblitemhistory.Crate,2) )as Crate  from " &
                           "tblvchtype , tblitemmaster , tblitemhistory , VWitemAnalysis , tblitemstock   " &
                           "     where  tblitemhistory.batchunique = tblitemstock.batchunique    AND Isnull(tblitemstock.activestatus, 1) = 1 and VWitemAnalysis.Invid = tblitemhistory.Refid And tblitemhistory.Vchtypeid = tblvchtype.Vchtypeid And" &
                           " tblitemmaster.ItemId = tblitemhistory.ItemID And tblitemhistory.Vchtypeid = VWitemAnalysis.Vchtypeid  and tblitemstock.BatchUnique = tblitemhistory.BatchUnique and tblitemhistory.VCHDATE< '" _
                               & dtpFromDate.ValueFormatted & "' and  tblitemhistory.VCHDATE <> '" & dtpFromDate.ValueFormatted & "' " & SQLCon & " " & ccid & " " & batch & " and isnull(tblitemhistory.blncancel,0) =0  and ItemCode='" & Replace(txtsearch.Text.ToString(), "'", "''") & "'  " &
                           "group by   VWitemAnalysis.vchtype,  tblitemhistory.batchcode,Unit1  " &
                           " Union all " &
                           " SELECT   invid,VWitemAnalysis.Vchtypeid,   tblvchtype.vchtype ,invno , VchDate , tblitemhistory.batchcode, " &
                           "isnull(QTYIN,0) as QTYIN ,isnull(QTYOUT,0) as QTYOUT,isnull(TotalPieceQTYIN,0) as BaseQTYIN ,isnull(TotalpieceQTYOUT,0) as BaseQTYOUT ,Isnull(Unit1,'')  as Unit  , Round(tblitemhistory.Prate,2) as Prate ,Round( tblitemhistory.Srate,2) as Srate , " &
                           "Round(tblitemhistory.Crate,2) as Crate " &
                           " from tblvchtype , tblitemmaster , tblitemhistory , VWitemAnalysis , tblitemstock " &
                           "       where tblitemhistory.batchunique = tblitemstock.batchunique    AND Isnull(tblitemstock.activestatus, 1) = 1 and " &
                           "VWitemAnalysis.Invid = tblitemhistory.Refid And tblitemhistory.Vchtypeid = tblvchtype.Vchtypeid And " &
                           "tblitemmaster.ItemId = tblitemhistory.ItemID And tblitemhistory.Vchtypeid = VWitemAnalysis.Vchtypeid  and tblitemstock.BatchUnique = tblitemhistory.BatchUnique AND tblitemhistory.VCHDATE >= '" _
                               & dtpFromDate.ValueFormatted & "' AND  tblitemhistory.VCHDATE < ='" & dtpToDate.ValueFormatted & "' " & SQLCon & " " & ccid & " " & batch & " and isnull(tblitemhistory.blncancel,0) =0 and ItemCode='" & Replace(txtsearch.Text.ToString(), "'", "''") & "') M ")

            ' The Format call rounds each value with the application's amount format string. The
            ' resulting text is converted back to Double on assignment to the ByRef argument.
            If rsQty.RecordCount > 0 Then
                QtyIn = Format(Val(rsQty("QTYIN")), DCSApp.GBizAmt)
                QtyOut = Format(Val(rsQty("QTYOUT")), DCSApp.GBizAmt)
                BalanceQty = Format(Val(rsQty("BALANCEQTY")), DCSApp.GBizAmt)
            Else
                ' With no row returned, all three outputs are reset to zero rather than keeping
                ' the caller's values.
                QtyIn = 0 : QtyOut = 0 : BalanceQty = 0
            End If

        Catch ex As Exception
            ' On error, the outputs keep whatever values had been assigned before the failure.
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function
    Private Sub filldefaultgrid()
        Try
            Me.DGVItemanalysis.Columns.Clear()
            Dim namelBL As New DataTable
            Dim colstud As New DataColumn("Particulars", GetType(System.String))
            Dim colname As New DataColumn("Value", GetType(System.String))

            namelBL.Columns.Add(colstud)
            namelBL.Columns.Add(colname)
            namelBL.Rows.Add("ItemCode", 0)
            namelBL.Rows.Add("ItemName", 0)
            namelBL.Rows.Add("TaxPercentage", 0)
            namelBL.Rows.Add("QtyOnHand", 0)
            namelBL.Rows.Add("TotalPurchaseQty", 0)
            namelBL.Rows.Add("TotalAdjQty", 0)
            namelBL.Rows.Add("TotalSalesQty", 0)
            namelBL.Rows.Add("Supplier", 0)
            namelBL.Rows.Add("LastPurchaseDate", 0)
            namelBL.Rows.Add("LastSaleDate", 0)
            namelBL.Rows.Add("PRate", 0)
            ' This row's label comes from DCSApp.Pricelist(0, 0) instead of a fixed text.
            namelBL.Rows.Add(DCSApp.Pricelist(0, 0).ToString(), 0)
            namelBL.Rows.Add("SRate2", 0)
            namelBL.Rows.Add("SRate3", 0)
            namelBL.Rows.Add("MRP", 0)
            namelBL.Rows.Add("CRate", 0)
            namelBL.Rows.Add("CRateInclusive", 0)
            namelBL.Rows.Add("No Of Batches", 1)
            namelBL.Rows.Add("ItemCreation Date", "0")
            namelBL.Rows.Add("ItemModified Date", "0")
            namelBL.Rows.Add("Part No", 0)
            namelBL.Rows.Add("Total QtyIn", 0)
            namelBL.Rows.Add("Total QtyOut", 0)
            namelBL.Rows.Add("Balance Qty", 0)
            Me.DGVItemanalysis.DataSource = namelBL
            ' Each column gets half the grid's width; the Double result is rounded when assigned
            ' to the integer Width.
            DGVItemanalysis.Columns(0).Width = DGVItemanalysis.Width / 2
            DGVItemanalysis.Columns(1).Width = DGVItemanalysis.Width / 2

            Me.dgvStockDetails.Columns.Clear()
            Dim tabCredit As New DataTable
            tabCredit.Columns.Add(New DataColumn("VoucherType", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("Inv Date", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("Supplier", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("Qty IN", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("Qty Out", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("PRATE", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("SRATE", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("CRATE", GetType(System.String)))
            tabCredit.Columns.Add(New DataColumn("ItemStockID", GetType(System.String)))
            Me.dgvStockDetails.DataSource = tabCredit
            ' Only the summary grid receives this style; the stock details grid is left unstyled.
            Dim gridlook As New WindowStyles()
            gridlook.GridDefaultsStyle2(Me.DGVItemanalysis)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub txtsearch_FontChanged(sender As Object, e As System.EventArgs) Handles txtsearch.FontChanged

    End Sub

    Private Sub txtsearch_GotFocus(sender As Object, e As System.EventArgs) Handles txtsearch.GotFocus
        textboxgotfocus(txtsearch)
    End Sub

    ''' <summary>
    ''' Runs on every key press, not only Enter. Empty text or F12 resets Tag to 0 and restores the
    ''' default grids, but execution continues. An empty code therefore fails FillItem and opens the
    ''' item picker.
    ''' </summary>
    Public Sub txtSearch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtsearch.KeyDown
        Try
            If txtsearch.Text = "" Or e.KeyCode = Keys.F12 Then
                txtsearch.Tag = 0
                filldefaultgrid()
                e.Handled = True
            End If

            If FillItem(txtsearch.Text.ToString) Then
                cboVchtype.Focus()
            Else
                ' The picker opens as an MDI child and is handed the search box and this form so
                ' it can write the chosen item back.
                frmSubwindow.Show()
                With frmSubwindow
                    .MdiParent = frmMDIParent
                    Dim mtx As Integer = Val(txtsearch.Tag)
                    .CONTROLPASSED = txtsearch
                    .frmMyitemanalysis = Me
                End With
                frmSubwindow.SetFormType(Me, "", "ITEMMASTER", 0)
                frmSubwindow.Focus()
            End If
            ' Tag is checked after either branch, so a nonzero item ID left from an earlier lookup
            ' still triggers the reload when FillItem fails.
            If Val(txtsearch.Tag) <> 0 Then
                ' Fills the batch combo with the item's active stock rows; Tag is concatenated
                ' into the SQL as the item ID.
                loadcontrol(cboBatch, "select ItemStockID,BatchUnique from tblItemStock where ActiveStatus=1 and ItemID=" & txtsearch.Tag, False, False, True, False)
                fillItemGrid(Val(txtsearch.Tag))
                fnStockListing("")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up an active item with active stock by exact code, using the form-level rs recordset.
    ''' On a match it stores ItemID in both txtsearch.Tag and mItemID. It returns False for an empty
    ''' code, no match or an error.
    ''' </summary>
    Private Function FillItem(ByVal SearchString As String) As Boolean
        Try
            If SearchString <> "" Then
                rs.Open("Select * from vwstockQty Where activestatus=1 and StockActiveStatus=1 and ItemCode='" & SearchString.Replace("'", "''") & "' ")

                If Not rs.eof() Then
                    txtsearch.Tag = rs("ItemID")
                    mItemID = Val(rs("ItemID"))
                    Return True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Colours are applied when the window handle is created, so they are in place before Load
    ''' runs.
    ''' </summary>
    Private Sub frmItemAnalysis_HandleCreated(sender As System.Object, e As System.EventArgs) Handles Me.HandleCreated
        Try
            Dim ws As New WindowStyles()
            ws.changewindowColor(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the default grids first, then fills the voucher type and cost centre combos from the
    ''' database before appending the "&lt;All&gt;" style entries. It then sets both date pickers to
    ''' today.
    ''' </summary>
    Private Sub frmItemAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            filldefaultgrid()
            cboGraphStyle.Visible = False
            ' Only voucher types whose ParentID is in this fixed list appear, ordered by ID.
            loadcontrol(cboVchtype, " Select VCHTYPEid,vCHTYPE from tblVchType where   tblVchType.ParentID in(1,2,3,4,5,6,14,15,16,17,18,19,20,41,44,1005)   order  by VchTypeID", False, False, True, False)
            loadcontrol(cmbCostCentre, " Select CCID,CCname from tblcostCentre Order by CCname ", False, False, False, True)
            cboVchtype.AddItem("<All>", 0, "", -1)
            cboVchtype.AddItem("<All StockOut>", 0, "", -1)
            cboVchtype.AddItem("<All StockIn>", 0, "", -1)
            cmbCostCentre.AddItem("<All>", 0, "", -1)
            cmbCostCentre.Text = "<All>"
            cboBatch.AddItem("<All>", 0, "", -1)
            cboBatch.Text = "<All>"
            dtpFromDate.Value = Now()
            dtpToDate.Value = Now()
            ' Each saved selection is restored in its own Try, so a failure leaves that combo
            ' unchanged without stopping the rest of Load.
            Try
                cboVchtypeListReports.Text = AppSettingsManage("AnalysisVchtypeReport", False, "<All>")
            Catch ex As Exception
            End Try
            Try
                cboVchtypeListItemView.Text = AppSettingsManage("AnalysisVchtypeItemView", False, "<All>")
            Catch ex As Exception
            End Try
            Try
                cboVchtypeListItemMaster.Text = AppSettingsManage("AnalysisVchtypeItemMaster", False, "<All>")
            Catch ex As Exception
            End Try
            ' Index 10 is selected only when the list has items.
            If Me.cboGraphStyle.Items.Count > 0 Then
                Me.cboGraphStyle.SelectedIndex = 10
            End If

            Dim myl As New mylanguage()
            Try
                myl.SetLanguageinForm(Me)
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Information)
            End Try
            ' The sale and purchase tab is hidden and then removed, so later tab indexes shift
            ' down by one.
            tbpSaleandPurchase.Visible = False
            TabControl1.TabPages.Remove(tbpSaleandPurchase)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first tab does any work; the other tab indexes fall through without action. The
    ''' cursor is restored on both the normal and the error path.
    ''' </summary>
    Private Sub cmdShow_Click(sender As System.Object, e As System.EventArgs) Handles cmdShow.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If TabControl1.SelectedIndex = 0 Then 'First Tab
                fnStockListing("")
            ElseIf TabControl1.SelectedIndex = 1 Then
            ElseIf TabControl1.SelectedIndex = 2 Then
            ElseIf TabControl1.SelectedIndex = 3 Then
            ElseIf TabControl1.SelectedIndex = 4 Then
            ElseIf TabControl1.SelectedIndex = 5 Then
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
