' Shows one item's stock analysis on this form. Loadwindow takes the caller's context (date range,
' calling form, tab, cost centre, batch), sets the date pickers and selectors, then runs
' fillItemGrid and then fnStockListing. fillItemGrid fills a two-column summary grid from one
' aggregate query, writes the item code into txtsearch and reloads the batch list. fnStockListing
' then uses that code, the pickers and the selectors to list stock movements with an opening row
' and totals. fnWcrateFlow separately binds the item's stock history and rates to dvgCostValue.
' All of them share the rs object for their queries.
Imports BarcodeFree

Partial Public Class frmItemAnalysis
    Inherits System.Windows.Forms.Form


    Public Sub Loadwindow(ByVal ItemID As Integer, Optional ByVal Batch As String = "", Optional ByVal vchID As Integer = 0, Optional ByVal Fromdate As String = "", Optional ByVal ToDate As String = "",
                          Optional ByVal tabindex As String = "", Optional ByVal FormPassed As String = "", Optional ByVal CCID As Integer = 0, Optional ByVal BatchUnique As String = "")


        ' Any failure, including a date string CDate cannot parse, skips the remaining steps and
        ' shows only the exception message.
        Try

            ' A date outside the current financial year is replaced by today, and an empty string
            ' leaves the picker as it is. For example, a Fromdate one day before FyStartDate sets
            ' dtpFromDate to Now.
            If Fromdate IsNot Nothing Then
                If Fromdate <> "" Then
                    If CDate(Fromdate) < DCSApp.FyStartDate Or CDate(Fromdate) > DCSApp.FyEndDate Then
                        dtpFromDate.Value = Now
                    Else

                        dtpFromDate.Value = CDate(Fromdate)
                    End If
                End If
            End If

            If ToDate IsNot Nothing Then
                If ToDate <> "" Then
                    If CDate(ToDate) < DCSApp.FyStartDate Or CDate(ToDate) > DCSApp.FyEndDate Then
                        dtpToDate.Value = Now
                    Else
                        dtpToDate.Value = CDate(ToDate)
                    End If
                End If
            End If


            ' Both sides are upper-cased, so the match ignores case: "stockreports" selects the
            ' StockReports voucher-type preset. An unknown caller gets "<All>", which
            ' fnStockListing treats as no voucher filter.
            Select Case FormPassed.ToUpper
                Case "ItemMaster".ToUpper
                    cboVchtype.Text = cboVchtypeListItemMaster.Text
                Case "StockReports".ToUpper
                    cboVchtype.Text = cboVchtypeListReports.Text
                Case "ItemView".ToUpper
                    cboVchtype.Text = cboVchtypeListItemView.Text
                Case Else
                    cboVchtype.Text = "<All>"

            End Select



            ' An ItemID of 0 loads nothing more, so only the dates and voucher type are set.
            If ItemID <> 0 Then
                ' The batch list loaded here is replaced later when fillItemGrid reloads cboBatch
                ' for the same item.
                loadcontrol(cboBatch, "select ItemStockID,BatchUnique from tblItemStock where ActiveStatus=1 and ItemID=" & ItemID, False, False, True, False)
                mItemID = Val(ItemID)
                ' An empty or "0" tabindex selects tab 0, and "1", "3" and "4" select those tabs.
                ' Any other value, such as "2", leaves the current tab selected.
                If tabindex = "" Then
                    TabControl1.SelectedIndex = 0
                End If

                If tabindex = "0" Then
                    TabControl1.SelectedIndex = 0
                ElseIf tabindex = "1" Then
                    TabControl1.SelectedIndex = 1
                ElseIf tabindex = "3" Then
                    TabControl1.SelectedIndex = 3
                ElseIf tabindex = "4" Then
                    TabControl1.SelectedIndex = 4
                End If

                ' With cost centres on, a positive CCID preselects that centre and otherwise the
                ' first entry is selected. With them off, "<All>" is set only when the list has
                ' entries, and fnStockListing then ignores this combo.
                If DCSApp.BlnCostCentre = True Then
                    If CCID > 0 Then
                        cmbCostCentre.SelectItem(CCID)
                    Else
                        cmbCostCentre.SelectedIndex = 0
                    End If
                Else
                    If cmbCostCentre.Items.Count > 0 Then
                        cmbCostCentre.Text = "<All>"
                    End If
                End If

                ' The order matters. fillItemGrid puts the item code into txtsearch and resets
                ' cboBatch to "<All>". fnStockListing filters on that code and may then override
                ' the batch with BatchUnique.
                fillItemGrid(ItemID)
                fnStockListing(BatchUnique)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Public Sub fnWcrateFlow(ByVal ItemID As Integer, ByVal CCID As Integer, ByVal Batch As String)

        Dim Cond As String
        Try

            ' A CCID of 0 adds no cost-centre filter, and an empty batch or "<All>" adds no batch
            ' filter. Cond starts as Nothing, which VB concatenates as an empty string. Example:
            ' CCID 3 and Batch A'1 give " and CCID =  3 and MyStockHistory.BatchUnique =  'A''1'".
            If CCID <> 0 Then
                Cond = " and CCID =  " & CCID
            End If
            If Batch <> "" And Batch <> "<All>" Then
                Cond = Cond & " and MyStockHistory.BatchUnique =  '" & Replace(Batch, "'", "''") & "'"
            End If

            ' History rows are matched to tblitemstock on both item and batch, and listed oldest
            ' first. Rates are rounded to two places and missing quantities become 0.
            rs.bind(" select id,VCHDATE,MyStockHistory.BATCHUNIQUE,isnull(QTYIN,0) as QTYIN  " &
                            ",isnull(QTYOUT,0) as QTYOUT,Isnull(Unit1,'') as Unit," &
                            "Round(isnull(MyStockHistory.PRATE,0),2) as PRATE," &
                            "Round(Isnull(MyStockHistory.SRATE,0),2) as SRATE," &
                            "round(Isnull(MyStockHistory.BaseWACrate,0),2) as BaseWACrate from MyStockHistory,tblitemstock " &
                            " where tblitemstock.itemID =MyStockHistory.Itemid and MyStockHistory.Batchunique =tblitemstock.BatchUnique  " &
                            "  and MyStockHistory.ItemID=" & ItemID & Cond & " Order by Vchdate ", dvgCostValue)


            ' Columns are addressed by position, so changing the select list order changes which
            ' column is hidden and which column gets the tooltip.
            dvgCostValue.Columns(0).Visible = False


            dvgCostValue.Columns(5).ToolTipText = "WA CRate = Sum of Total CRate for Input / " & vbNewLine +
                            vbNewLine + "In"
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    Public Sub fillItemGrid(ByVal ItemID As Integer)
        Try
            Dim Tax As String

            ' txtsearch shows the item name until a summary row is found, and then it is
            ' overwritten with the item code.
            Me.txtsearch.Text = GetTableValue("tblItemmaster", "Itemname", " Where itemid=" & ItemID)
            ' Returns one grouped row for the item's highest ItemStockID. WACRate and
            ' WACRateInclusive come from the latest tblStockAvgPerday entry dated on or before the
            ' To date. QOH is base-piece in minus out over active, uncancelled batches. PurQty
            ' sums ins of voucher parent 2, SalQty sums outs of parent 1, and AdjQty nets all
            ' other parents. The inner join on tblitemhistory returns no row for an item without
            ' history.
            rs.Open("select  PLUNo,tblItemMaster.ItemID,ItemCode , ItemName, tblTaxClass.IGSTTAXPER,VAT,HSNCODE,(select top 1 WACrate from tblStockAvgPerday Where Itemid = " & Val(ItemID) & " And vchdate <= '" & Format(dtpToDate.Value, "dd/MMM/yyyy") & "' Order by vchdate desc) as WACRate,(select top 1 WACrateTaxInclusive from tblStockAvgPerday Where Itemid = " & Val(ItemID) & " And vchdate <= '" & Format(dtpToDate.Value, "dd/MMM/yyyy") & "' Order by vchdate desc) as WACRateInclusive,(select sum(TotalPieceQtyIn ) - sum(TotalPieceQtyOut ) from tblItemHistory , tblitemstock  where tblItemHistory.batchunique=tblitemstock.batchunique and isnull(tblitemstock.activestatus,1)=1 and tblItemHistory.ItemID=" & ItemID & "  and tblItemHistory.Blncancel = 0 ) as QOH,(select sum(TotalPieceQtyIn ) from tblItemHistory inner join   tblitemstock on tblitemhistory.batchunique = tblitemstock.batchunique    AND Isnull(tblitemstock.activestatus, 1) = 1 inner join tblvchtype on tblItemHistory.VchTypeID = tblvchtype.VchTypeID  where tblitemhistory.ItemID=" & ItemID & " and ParentID=2 and Blncancel = 0  )as PurQty,(select sum(TotalPieceQtyIn)-sum(TotalPieceQtyOut) from tblItemHistory INNER JOIN tblItemStock on tblItemHistory.BatchUnique=tblItemStock.BatchUnique AND Isnull(tblitemstock.activestatus, 1) = 1  inner join tblvchtype on tblItemHistory.VchTypeID = tblvchtype.VchTypeID  where tblItemHistory.ItemID=" & ItemID & " and (ParentID<>2 and ParentID<>1 )and Blncancel = 0  )as AdjQty,(select sum(TotalPieceQtyOut ) from tblItemHistory INNER JOIN tblItemStock on tblItemHistory.BatchUnique=tblItemStock.BatchUnique AND Isnull(tblitemstock.activestatus, 1) = 1  inner join tblvchtype on tblItemHistory.VchTypeID = tblvchtype.VchTypeID  where tblItemHistory.ItemID=" & ItemID & " and ParentID=1 and Blncancel = 0)as SalQty,(select max(InvDate) from tblPurchase p inner join tblPurchaseItem i on p.InvID=i.InvID where i.ItemID=" & ItemID & ")as LPurDate,(select max(InvDate) from tblSales p inner join tblSalesItem i on p.InvID=i.InvID where i.ItemID=" & ItemID & ")as LSalDate,(SELECT   top 1  l.LName FROM tblLedger l INNER JOIN tblPurchase p ON l.LID = p.LedgerId INNER JOIN tblPurchaseItem pui ON p.InvId = pui.InvID INNER JOIN tblItemMaster i ON pui.ItemId = i.ItemID where i.ItemID=" & ItemID & ") as Supplier, tblItemStock.Prate ,tblItemStock.Srate1 ,tblItemStock.Srate2 ,tblItemStock.Srate3 , tblItemStock.Srate4, tblItemStock.Srate5, tblItemStock.Mrp, '' As CrDate , '' MdiDate , (select SUM(PROFIT)/(CASE WHEN SUM(PURCHASEVALUE) = 0 THEN SUM(PROFIT) ELSE SUM(PURCHASEVALUE) END )*100 AS PROFITPER from profitstatement P  where   P.ItemID=" & ItemID & ") as Profit , 1 as PartNo  from tblitemmaster inner join tblitemstock on tblitemstock.ItemId = tblitemmaster.ItemId inner join tblitemhistory on tblitemhistory.ItemId = tblitemmaster.ItemId and isnull(tblItemMaster.activestatus,1)=1 left outer join tblHSNCODE on tblHSNCODE.hsnid = tblitemmaster.HSNID  left outer join tblTaxClass on tblHSNCode.TaxClassID=TblTaxClass.TaxClassID where  tblItemStock.ItemStockID=(select max(tblItemStock.ItemStockID) from tblItemStock where ItemID=" & ItemID & ") group by tblItemMaster.ItemCode,tblItemmaster.ItemName,tblTaxClass.IGSTTAxPER,tblTaxClass.VAT,tblHSNCODE.HSNCODE,tblITEMMAster.QTy,tblITEMSTOCK.Prate,tblITEMSTOCK.SRATE1,tblITEMSTOCK.SRATE2,tblITEMSTOCK.SRATE3, tblItemStock.Srate4, tblItemStock.Srate5,tblITEMSTOCK.MRP,tblItemMaster.ItemID,tblItemMaster.PLUno")

            ' No row sends the form to filldefaultgrid instead of the summary.
            If rs.RecordCount > 0 Then

                Dim batchCodeCount As Long = GetTableValue("tblitemstock", "Count(batchcode)", "where itemid = " & rs.Item("itemid"))
                ' The summary is a Particulars/Value list of label and value rows, not one column
                ' per field. If the query returns more than one row, the whole block is repeated.
                Dim table As DataTable = New DataTable()
                Dim myDtCol1 As DataColumn = New DataColumn("Particulars", GetType(String))
                Dim myDtCol2 As DataColumn = New DataColumn("Value", GetType(String))
                table.Columns.Add(myDtCol1)
                table.Columns.Add(myDtCol2)
                For i As Long = 0 To rs.RecordCount - 1
                    table.Rows.Add("ItemID", rs.Item("ItemID"))
                    table.Rows.Add("ItemCode", rs.Item("ItemCode"))
                    table.Rows.Add("ItemName", rs.Item("ItemName"))
                    table.Rows.Add("HSNCODE", rs.Item("HSNCODE"))

                    ' Tax mode 2 shows the IGST rate, 1 shows VAT and 0 shows zero. Any other mode
                    ' leaves Tax unset.
                    If DCSApp.IntTaxmodeNONEVATGST = 2 Then
                        Tax = rs.Item("IGSTTAXPER")
                    ElseIf DCSApp.IntTaxmodeNONEVATGST = 1 Then
                        Tax = rs.Item("VAT")
                    ElseIf DCSApp.IntTaxmodeNONEVATGST = 0 Then
                        Tax = 0
                    End If
                    ' The item code stored here is what fnStockListing matches on. Tag keeps the
                    ' item ID.
                    Me.txtsearch.Text = rs.Item("ItemCode")
                    Me.txtsearch.Tag = rs.Item("ItemId")


                    table.Rows.Add("TaxPercentage", Tax)
                    ' Quantities are formatted with GBizQty and money values with GBizAmt.
                    table.Rows.Add("QtyOnHand", Format(Val(rs.Item("qOH")), DCSApp.GBizQty))
                    table.Rows.Add("TotalPurchaseQty", Format(Val(rs.Item("PurQty")), DCSApp.GBizQty))
                    table.Rows.Add("TotalAdjQty", Format(Val(rs.Item("AdjQty")), DCSApp.GBizQty))
                    table.Rows.Add("TotalSalesQty", Format(Val(rs.Item("SalQty")), DCSApp.GBizQty))
                    table.Rows.Add("Supplier", rs.Item("Supplier"))
                    table.Rows.Add("LastPurchaseDate", rs.Item("LPurDate"))
                    table.Rows.Add("LastSaleDate", rs.Item("LSalDate"))
                    table.Rows.Add("PRate", Format(Val(rs.Item("Prate")), DCSApp.GBizAmt))
                    ' These labels come from the first column of DCSApp.Pricelist, so the five
                    ' sale-rate rows follow that table's order.
                    table.Rows.Add(DCSApp.Pricelist(0, 0).ToString(), Format(Val(rs.Item("Srate1")), DCSApp.GBizAmt))
                    table.Rows.Add(DCSApp.Pricelist(1, 0).ToString(), Format(Val(rs.Item("Srate2")), DCSApp.GBizAmt))
                    table.Rows.Add(DCSApp.Pricelist(2, 0).ToString(), Format(Val(rs.Item("Srate3")), DCSApp.GBizAmt))
                    table.Rows.Add(DCSApp.Pricelist(3, 0).ToString(), Format(Val(rs.Item("Srate4")), DCSApp.GBizAmt))
                    table.Rows.Add(DCSApp.Pricelist(4, 0).ToString(), Format(Val(rs.Item("Srate5")), DCSApp.GBizAmt))
                    table.Rows.Add("MRP", Format(Val(rs.Item("MRP")), DCSApp.GBizAmt))
                    table.Rows.Add("CRate", Format(Val(rs.Item("WACRate")), DCSApp.GBizAmt))
                    table.Rows.Add("CRateInclusive", Format(Val(rs.Item("WACRateInclusive")), DCSApp.GBizAmt))
                    table.Rows.Add("No Of Batches", batchCodeCount)
                    table.Rows.Add("ItemCreation Date", "20-May-2017")
                    table.Rows.Add("ItemModified Date", "20-May-2017")
                    table.Rows.Add("Part No", rs.Item("PLUNO"))

                Next
                DGVItemanalysis.DataSource = table
                ' Each of the two columns gets half of the grid's width.
                DGVItemanalysis.Columns(0).Width = DGVItemanalysis.Width / 2
                DGVItemanalysis.Columns(1).Width = DGVItemanalysis.Width / 2
                ' The batch combo is rebuilt from the item's active batches, and "<All>" is added
                ' as an extra entry and selected. fnStockListing reads "<All>" as no batch filter.
                loadcontrol(cboBatch, "Select ItemID,BatchUnique from tblitemstock where ActiveStatus=1 and itemid =" & rs.Item("itemid"), False, False, True, True)

                ' DoEvents lets the combo process its pending updates before the next change is
                ' made to it.
                Application.DoEvents()
                cboBatch.AddItem("<All>", 0, "", -1)
                Application.DoEvents()
                cboBatch.Text = "<All>"
                Application.DoEvents()

            Else

                filldefaultgrid()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Function fnStockListing(Optional ByVal BatchUnique As String = "")
        Try

            ' Columns are cleared so that the bind rebuilds them from the new query's columns.
            Me.dgvStockDetails.Columns.Clear()

            Dim StrCond As String = ""
            Dim StrCC As String = String.Empty
            Dim strBatch As String = String.Empty


            ' A specific voucher type filters on its ID, taken from ItemData of the selected
            ' entry. "<All StockOut>" keeps rows with a nonzero QtyOut, "<All StockIn>" keeps rows
            ' with a nonzero QtyIn, and "<All>" adds nothing. A filter is applied only when an
            ' entry is actually selected, so typed text that matches no entry filters nothing.
            If Trim(cboVchtype.Text) <> "<All>" And Trim(cboVchtype.Text) <> "<All StockOut>" And Trim(cboVchtype.Text) <> "<All StockIn>" Then
                If cboVchtype.SelectedIndex >= 0 Then
                    StrCond = " and tblitemHISTORY.vchtypeid =" & Trim(cboVchtype.ItemData(cboVchtype.SelectedIndex))
                End If
            End If
            If Trim(cboVchtype.Text) = "<All StockOut>" Then
                If cboVchtype.SelectedIndex >= 0 Then
                    StrCond = " and isnull(tblitemHISTORY.QtyOut,0) <> 0 "
                End If
            End If
            If Trim(cboVchtype.Text) = "<All StockIn>" Then
                If cboVchtype.SelectedIndex >= 0 Then
                    StrCond = " and isnull(tblitemHISTORY.QtyIn,0) <> 0 "
                End If
            End If
            ' The cost-centre fragment is built only when cost centres are enabled and a centre
            ' other than "<All>" is selected.
            If DCSApp.BlnCostCentre = True Then
                If Trim(cmbCostCentre.Text) <> "<All>" Then
                    If cmbCostCentre.SelectedIndex >= 0 Then
                        StrCC = "and tblitemHISTORY.ccid=" & Trim(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
                    End If
                End If
            End If
            ' With batch codes on, a passed BatchUnique is selected first and the selected batch
            ' becomes the filter, with quotes doubled. With batch codes off, the combo is reset to
            ' "<All>" and no batch filter applies.
            If DCSApp.blnBatchCode = True Then
                If BatchUnique <> "" Then
                    cboBatch.Text = BatchUnique
                End If

                If Trim(cboBatch.Text) <> "<All>" Then
                    If cboBatch.SelectedIndex >= 0 Then
                        strBatch = "and tblitemHISTORY.batchunique='" + Replace(Trim(cboBatch.SelectedItem.ToString), "'", "''") + "'"
                    End If
                End If

            Else
                If cboBatch.Items.Count > 0 Then
                    cboBatch.Text = "<All>"
                End If

            End If
            ' The first part of the union gives an opening row for each batch, voucher type and
            ' unit group, summing all movements before the From date. A positive net goes to QTYIN
            ' and a negative net goes to QTYOUT, each floored at 0. For example, in 10 and out 4
            ' give QTYIN 6 and QTYOUT 0, while in 3 and out 5 give QTYIN 0 and QTYOUT 2. The
            ' second part adds each movement from the From date to the To date inclusive. Both
            ' parts keep only active, uncancelled rows of the item whose code is in txtsearch.
            rs.bind("SELECT  0 as invid,  0 as Vchtypeid, 'Calculated Opening' as  vchtype ,'0' as invno ,'' as Supplier, '" & Format(dtpFromDate.ValueFormatted, "dd-MMM-yyyy") & "' as VchDate, tblitemhistory.batchUnique, " &
                    "(case  when (Sum(isnull(QTYIN,0)) - Sum(isnull(QTYOUT,0))) < 0 then 0 else  round(Sum(isnull(QTYIN,0)) - Sum(isnull(QTYOUT,0))," & DCSApp.GQtydecimal & ") end) as QTYIN , (case  when (Sum(isnull(QTYOUT,0)) - Sum(isnull(QTYIN,0))) < 0 then 0 else round(Sum(isnull(QTYOUT,0)) - Sum(isnull(QTYIN,0))," & DCSApp.GQtydecimal & ") end) as QTYOUT ,Isnull(Unit1,'')  as Unit " &
                    " ,(case  when (Sum(isnull(totalpieceQTYIN,0)) - Sum(isnull(totalpieceQTYOUT,0))) < 0 then 0 else  round(Sum(isnull(totalpieceQTYIN,0)) - Sum(isnull(totalpieceQTYOUT,0))," & DCSApp.GQtydecimal & ") end) as BaseQTYIN , (case  when (Sum(isnull(totalpieceQTYOUT,0)) - Sum(isnull(totalpieceQTYIN,0))) < 0 then 0 else round(Sum(isnull(totalpieceQTYOUT,0)) - Sum(isnull(totalpieceQTYIN,0))," & DCSApp.GQtydecimal & ") end) as BaseQTYOUT " &
                    ",Round(AVG( tblitemhistory.Prate)," & DCSApp.Gdecimal & ") as Prate " &
                    ",Round( AVG(tblitemhistory.Srate)," & DCSApp.Gdecimal & ") as Srate ,Round(AVG(tblitemhistory.basebatchcrate)," & DCSApp.Gdecimal & ") as Crate," &
                    "Round(AVG(tblitemhistory.basebatchcratetaxinclusive)," & DCSApp.Gdecimal & ") as CrateTaxInclusive,ItemStockID  from tblvchtype , tblitemmaster , tblitemhistory , VWitemAnalysis , " &
                    "tblitemstock        where  isnull(tblitemstock.ActiveStatus,1)=1 and VWitemAnalysis.Invid = tblitemhistory.Refid And tblitemhistory.Vchtypeid = tblvchtype.Vchtypeid And tblitemmaster.ItemId = tblitemhistory.ItemID And " &
                    "tblitemhistory.Vchtypeid = VWitemAnalysis.Vchtypeid  and tblitemstock.BatchUnique = tblitemhistory.BatchUnique " &
                    "and tblitemhistory.VCHDATE< '" & dtpFromDate.ValueFormatted & "' and  tblitemhistory.VCHDATE <> '" & dtpFromDate.ValueFormatted & "' " & StrCond & " " & StrCC & " " + strBatch + " and isnull(tblitemhistory.blncancel,0) =0  and ItemCode='" + Replace((txtsearch.Text.ToString()), "'", "''") + "'  group by   ItemStockID,VWitemAnalysis.vchtype,  tblitemhistory.batchUnique,Unit1  " &
                    " Union all  SELECT   invid,VWitemAnalysis.Vchtypeid,   tblvchtype.vchtype ,invno , ISNull(LALiasNAme,'') as Supplier, VchDate , tblitemhistory.batchUnique, round(isnull(QTYIN,0)," & DCSApp.GQtydecimal & ") as QTYIN ,round(isnull(QTYOUT,0)," & DCSApp.GQtydecimal & ")  as QTYOUT,Isnull(Unit1,'')  as Unit " &
                    " , round(isnull(totalpieceQTYIN,0)," & DCSApp.GQtydecimal & ")  as BaseQTYIN ,round(isnull(totalpieceQTYOUT,0)," & DCSApp.GQtydecimal & ")  as BaseQTYOUT ," &
                    " Round(tblitemhistory.Prate,2) as Prate ,Round( tblitemhistory.Srate,2) as Srate ,Round(tblitemhistory.basebatchcrate,2) as Crate, Round(tblitemhistory.basebatchcratetaxinclusive,2) as CrateTaxInclusive, ItemStockID " &
                    " from tblvchtype , tblitemmaster , VWitemAnalysis , tblitemstock , tblitemhistory " &
                    " Left Outer Join tblLEdger on tblledger.lid=tblitemhistory.supplierid " &
                    "      where isnull(tblitemstock.ActiveStatus,1)=1 and VWitemAnalysis.Invid = tblitemhistory.Refid And tblitemhistory.Vchtypeid = tblvchtype.Vchtypeid And tblitemmaster.ItemId = tblitemhistory.ItemID And " &
                    "tblitemhistory.Vchtypeid = VWitemAnalysis.Vchtypeid  and tblitemstock.BatchUnique = tblitemhistory.BatchUnique AND tblitemhistory.VCHDATE >= '" & dtpFromDate.ValueFormatted & "' AND  tblitemhistory.VCHDATE < ='" & dtpToDate.ValueFormatted & "' " & StrCond & " " & StrCC & " " + strBatch + " and isnull(tblitemhistory.blncancel,0) =0 and ItemCode='" + Replace((txtsearch.Text.ToString()), "'", "''") + "'  Order by VchDate", dgvStockDetails)

            ' The labels are zeroed first so that stale totals are not left showing if the
            ' calculation fails.
            lblBalance.Text = 0
            lblQtyIn.Text = 0
            LblQtyout.Text = 0

            Dim dblQtyIn As Double
            Dim dblQtyOut As Double
            Dim dblQty As Double
            ' GetQtyBatchWise receives the same voucher, cost-centre and batch fragments as the
            ' grid query, so the totals shown follow the same filters. The labels then show
            ' dblQtyIn, dblQtyOut and dblQty.
            Call GetQtyBatchWise(StrCond, StrCC, strBatch, dblQtyIn, dblQtyOut, dblQty)
            lblBalance.Text = dblQty
            lblQtyIn.Text = dblQtyIn
            LblQtyout.Text = dblQtyOut

            lblBalance.Font = New Font("Tahoma", 11, FontStyle.Bold)
            LblQtyout.Font = New Font("Tahoma", 11, FontStyle.Bold)
            lblQtyIn.Font = New Font("Tahoma", 11, FontStyle.Bold)

            ' By select order, positions 0, 1 and 16 are invid, Vchtypeid and ItemStockID, which
            ' are hidden from the user.
            dgvStockDetails.Columns(0).Visible = False
            dgvStockDetails.Columns(1).Visible = False
            dgvStockDetails.Columns(16).Visible = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

End Class
