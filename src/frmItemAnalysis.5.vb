Imports System.Drawing.Printing
Imports System.Data.SqlClient

Imports DCS_Lib

Partial Public Class frmItemAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the graph on the active tab in the chosen style. It first builds filter fragments
    ''' from the searched item (txtsearch.Tag), the voucher type, the cost centre and the batch.
    ''' Each query string then ends with tilde-separated parts: the value column, the label column,
    ''' a series name, a title and the style text. These strings go to mdlGraph.GraphGenerated, and
    ''' any exception is reported in a message box.
    ''' </summary>
    Private Sub cboGraphStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGraphStyle.SelectedIndexChanged
        Dim strCCidFilter As String = ""
        Dim strBatchFilter As String = ""
        Dim strvchtypeFilter As String = ""
        Dim StrItemFilter As String = ""
        Dim strItemPurchaseFilter As String = ""
        ' A Tag that Val reads as 0 means no item is selected, so the item filters for the sales
        ' and purchase queries stay empty.
        If Val(txtsearch.Tag) <> 0 Then
            StrItemFilter = " and tblsalesItem.ItemId =" & Val(txtsearch.Tag)
            strItemPurchaseFilter = " and tblPurchaseItem.ItemId =" & Val(txtsearch.Tag)
        End If
        If Trim(cboVchtype.Text) <> "<All>" Then
            If cboVchtype.SelectedIndex >= 0 Then
                strvchtypeFilter = " and tblsales.vchtypeid =" & Trim(cboVchtype.ItemData(cboVchtype.SelectedIndex))
            End If
        End If
        If Trim(cmbCostCentre.Text) <> "<All>" Then
            If cmbCostCentre.SelectedIndex >= 0 Then
                ' The fragment has no leading space. It still joins cleanly because the query text
                ' before it ends with a quote and a space.
                strCCidFilter = "and tblsales.ccid=" & Trim(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
            End If
        End If
        If Trim(cboBatch.Text) <> "<All>" Then
            If cboBatch.SelectedIndex >= 0 Then
                strBatchFilter = "and tblsales.batchunique='" & Trim(cboBatch.SelectedItem.ToString()) & "'"
            End If
        End If
        Dim strSelect As String
        Dim strVchtypelist As String = ""
        Try


            ' Tab 1 draws two graphs over the same date range, grouped by invoice date: sales into
            ' Graph1 and purchases into Graph2. Sales count only voucher types whose ParentID is
            ' 1, and isnull makes a missing hold or cancel flag count as 0, so those rows are
            ' kept.
            If TabControl1.SelectedIndex = 1 Then 'Sales vs purchase
                strSelect = "select invdate ,sum(InetAmount)  as SalesAmt  from tblsales inner join tblsalesitem  on tblsales.invid = tblsalesItem.Invid " _
                                & " where VchtypeID in (Select VchtypeID From tblVchtype Where ParentID = 1) and isnull(blnhold,0)=0 and isnull(cancelled,0)=0 and InvDate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "' " & strCCidFilter & StrItemFilter & " group by Invdate " _
                                & "~SalesAmt~Invdate~SalesAmt~Sales V Purchase~" & cboGraphStyle.Text.ToString
                mdlGraph.GraphGenerated(Graph1, strSelect, False, "", "")
                strSelect = "Select Invdate , Sum(InetAmount) as PurchaseAmt from tblPurchase inner join tblPurchaseitem  on tblPurchase.invid = tblPurchaseitem.Invid " _
                            & " where InvDate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "' " & strCCidFilter.ToUpper.Replace("TBLSALES", "tblPurchase") & strItemPurchaseFilter & " Group by Invdate" _
                            & "~PurchaseAmt~Invdate~PurchaseAmt~Sales V Purchase~" & cboGraphStyle.Text.ToString

                mdlGraph.GraphGenerated(Graph2, strSelect, False, "", "")
            ElseIf TabControl1.SelectedIndex = 2 Then
                ' Tab 2 averages the purchase rate per party for the searched item. The item
                ' condition is always added here, so a Tag of 0 queries itemId=0.
                strSelect = "select  Party , avg(Prate) as Prate from tblPurchase, TblPurchaseItem  where tblPurchase.InvId = tblPurchaseItem.Invid and  itemId =" _
                            & Val(txtsearch.Tag) & " and invdate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "'  group by Party " _
                            & "~" & "Prate" & "~" & "Party" & "~" & "Prate" & "~" & "Supplier Report" _
                            & "~" & cboGraphStyle.Text.ToString
                mdlGraph.GraphGenerated(Graph3, strSelect, False, "", "")
            ElseIf TabControl1.SelectedIndex = 3 Then
                ' The profit percentage is total profit over total purchase value, times 100. When
                ' purchase value sums to zero, the divisor becomes the profit itself. For example,
                ' profit 20 on purchases 80 gives 25, and profit 15 on purchases 0 gives 15/15*100
                ' = 100.
                strSelect = "  Select  ItemName,Sum(profit)/(Case When Sum(PurchaseValue) = 0 Then Sum(Profit) Else Sum(PurchaseValue) End )*100 As profitPer from profitstatement where itemid =" _
                            & Val(txtsearch.Tag) & " And invdate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "'   group by ItemCode, ItemName order by ItemName " _
                            & "~" & "profitPer" & "~" & "ItemName" & "~" & "profitPer" & "~" & "Profit Report" _
                            & "~" & cboGraphStyle.Text.ToString
                mdlGraph.GraphGenerated(Graph4, strSelect, False, "", "")
            ElseIf TabControl1.SelectedIndex = 4 Then
                ' Tab 4 plots the searched item's total sold quantity for each invoice date.
                strSelect = "select  Invdate , sum(Qty) as Qty from tblsales, TblSAlesItem  where tblSAles.InvId = tblSAlesItem.Invid and  itemId =" _
                                & Val(txtsearch.Tag) & " and invdate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "'  group by Invdate " _
                                & "~" & "Qty" & "~" & "Invdate" & "~" & "Qty" & "~" & "Item movement Report" _
                                & "~" & cboGraphStyle.Text.ToString
                mdlGraph.GraphGenerated(Graph5, strSelect, False, "", "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a stock row opens the voucher behind it. Cell 0 holds the invoice id, cell 1
    ''' the voucher type and cell 12 the warehouse id. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub dgvStockDetails_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvStockDetails.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Invid As Integer = Val(dgvStockDetails.Rows(e.RowIndex).Cells(0).Value.ToString)
        Dim VchTypeID As Integer = Val(dgvStockDetails.Rows(e.RowIndex).Cells(1).Value.ToString)
        Dim Wareshouseid As Integer = Val(dgvStockDetails.Rows(e.RowIndex).Cells(12).Value.ToString)
        Dim ParentID As Integer = 0
        ' Rows whose voucher type reads as 0 open nothing. Otherwise the type's ParentID is looked
        ' up and passed with a flag that is true when the warehouse id is non-zero.
        If VchTypeID > 0 Then
            ParentID = mdlMain.GetTableValue("tblVchType", "ParentID", "where VchTypeID=" & VchTypeID)
            mdlMain.LoadForm("", True, Invid, False, VchTypeID, ParentID, Wareshouseid <> 0, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        End If
    End Sub


    Private Sub DGVItemanalysis_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItemanalysis.CellContentClick

    End Sub

    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.Click
        Try
            PanelDetails.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail panel for the double-clicked analysis row. DataSource is cleared before
    ''' Rows.Clear, because a DataGridView throws when rows are cleared while it is data-bound.
    ''' </summary>
    Private Sub DGVItemanalysis_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItemanalysis.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            DGVAnalysisDetails.DataSource = Nothing
            DGVAnalysisDetails.Rows.Clear()
            DGVAnalysisDetails.Columns.Clear()
            PanelDetails.Visible = True
            PanelDetails.BringToFront()
            Dim Con As New sqlControl
            ' The first cell's text picks the detail query. Only "Supplier" loads data. Any other
            ' value leaves the panel showing an empty grid.
            Dim M1 = DGVItemanalysis.Item(0, e.RowIndex).Value.ToString
            Select Case M1
                Case "Supplier"

                    ' Lists each distinct purchase invoice (date, number and ledger alias) that
                    ' contains the searched item, newest first.
                    Con.Open("Select Distinct InvDate,InvNo,LAliasName From tblPurchase, tblLedger, tblPurchaseItem Where tblPurchase.LedgerID=tblLedger.LID And tblPurchase.InvID=tblPurchaseItem.InvID and tblPurchaseItem.ItemID=" & Val(txtsearch.Tag) & "  Order BY InvDate Desc")
                    DGVAnalysisDetails.DataSource = Con.sqlDT
                    DGVAnalysisDetails.Refresh()

                Case Else


            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub

    ''' <summary>
    ''' Stores the three voucher-type combo texts under separate setting keys, then hides the panel.
    ''' If any save throws, the error is swallowed and the panel stays open.
    ''' </summary>
    Private Sub btnSaveSettings_Click(sender As Object, e As EventArgs) Handles btnSaveSettings.Click
        Try


            mdlMain.AppSettingsManage("AnalysisVchtypeReport", True, cboVchtypeListReports.Text)
            mdlMain.AppSettingsManage("AnalysisVchtypeItemView", True, cboVchtypeListItemView.Text)
            mdlMain.AppSettingsManage("AnalysisVchtypeItemMaster", True, cboVchtypeListItemMaster.Text)
            PanelSettings.Visible = False

        Catch ex As Exception

        End Try


    End Sub

    Private Sub btnsettings_Click(sender As Object, e As EventArgs) Handles btnsettings.Click
        Try
            ' Toggles the settings panel. It is brought to the front only when shown, so it is not
            ' left hidden behind other controls.
            PanelSettings.Visible = Not PanelSettings.Visible
            If PanelSettings.Visible Then
                PanelSettings.BringToFront()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmItemAnalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' F12 clears the item selection by setting Tag to 0 and refills the default grid.
            ' Handled marks the key as consumed.
            If e.KeyCode = Keys.F12 Then
                txtsearch.Tag = 0
                filldefaultgrid()
                e.Handled = True
            End If
        Catch ex As Exception
        End Try

    End Sub


End Class
