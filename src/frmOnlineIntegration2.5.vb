' Pushes stock quantities and prices from the local SQL Server item tables to an online store's
' batch product endpoint, and runs the form's timers, tab switches and settings fields.
' SyncStockQty rebuilds a view of changed items and reads the items linked to online products. For
' each linked item it takes the active stock batch in the chosen cost centre with the largest
' quantity, maps two selected price lists onto regular and sale price, and posts the results in
' groups of 100 through POSTJson. The two timers cycle a status label through three texts and
' start an order or stock refresh once their minute interval has passed and the first tab is
' showing. Settings controls save their values through AppSettingsManage when they lose focus.
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports DCSCustomControls
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web

Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BlnFullSync True sends every linked product; False sends only items with a change in
    ''' vwUpdatedItemHistory for the selected cost centre after the From date. Two connections are
    ''' opened because the outer reader on cn stays open while each per-item query runs, and
    ''' SqlClient allows only one open reader per connection unless MARS is enabled.
    ''' </summary>
    Private Sub SyncStockQty(BlnFullSync As Boolean)
        Me.Cursor = Cursors.AppStarting
        btnSyncStock.Enabled = False
        ' Lets the cursor change and the disabled button repaint before the blocking database and
        ' HTTP work starts.
        Application.DoEvents()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = My.MySettings.Default.ConnectionString
        cn.Open()
        Dim scn As New SqlClient.SqlConnection
        scn.ConnectionString = My.MySettings.Default.ConnectionString
        scn.Open()
        Dim sSql As String = ""
        Try
            Dim StrCCIDfield As String
            Try
                ' Kept in its own Try so that a missing view, as on a first run, is only logged
                ' and the CREATE VIEW below still runs.
                Cnexecute(" drop View [dbo].[vwUpdatedItemHistory]", True)
            Catch ex As Exception
                txtLog.Text += vbNewLine & "SYNC STOCK DROP VIEW ERROR " & ex.Message
                lblError.Text = ex.Message
            End Try
            ' tblItemMaster rows carry no cost centre in the view, so a constant is put in its
            ' place. The first item's ItemData is used only when nothing is selected and the list
            ' has items; otherwise, including when a cost centre is already selected, the literal
            ' 1 is used.
            If cbocostCentre.SelectedIndex < 0 And cbocostCentre.Items.Count > 0 Then
                cbocostCentre.SelectedIndex = 0
                StrCCIDfield = cbocostCentre.ItemData(cbocostCentre.SelectedIndex) & " As CCID, "
            Else
                StrCCIDfield = " 1 As CCID, "
            End If
            ' The union merges board-rate dates, item history voucher dates and item master update
            ' dates into one (date, CCID, ItemID) list, and UNION drops duplicate rows.
            Cnexecute(" CREATE View [dbo].[vwUpdatedItemHistory] AS " &
                      " Select  dbo.tblBoardRateMaster.InvDate, dbo.tblBoardRateMaster.CCID, dbo.tblBoardRateDetail.ItemID From dbo.tblBoardRateDetail INNER Join              " &
                      " dbo.tblBoardRateMaster ON dbo.tblBoardRateDetail.InvID = dbo.tblBoardRateMaster.InvID union Select  VchDate, CCID, ItemID From dbo.tblItemHistory  union Select  LastUpdateDate, " & StrCCIDfield & " ItemID From dbo.tblItemMaster", True)

        Catch ex As Exception
            txtLog.Text += vbNewLine & "SYNC STOCK VIEW CREATE ERROR " & ex.Message
            lblError.Text = ex.Message
        End Try
        Try


            ' With an empty list, setting index 0 throws, and the outer Catch logs it.
            If cbocostCentre.SelectedIndex < 0 Then cbocostCentre.SelectedIndex = 0
            Dim CCID As Long = cbocostCentre.ItemData(cbocostCentre.SelectedIndex)
            If BlnFullSync Then
                sSql = "SELECT DISTINCT TOP (100) PERCENT dbo.tblItemMaster.ItemCode, dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.SoftwareItemID
FROM            dbo.tblItemMaster INNER JOIN
                         dbo.tblOnlineProducts ON dbo.tblItemMaster.ItemID = dbo.tblOnlineProducts.SoftwareItemID
GROUP BY dbo.tblItemMaster.ItemCode, dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.SoftwareItemID"
            Else
                ' Incremental query: an item qualifies if any of its view rows for this cost
                ' centre is dated strictly after midnight of the From date, because the parameter
                ' is passed as .Date.
                sSql = "SELECT DISTINCT TOP (100) PERCENT dbo.tblItemMaster.ItemCode, dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.SoftwareItemID
FROM            dbo.tblItemMaster INNER JOIN
                         dbo.tblOnlineProducts ON dbo.tblItemMaster.ItemID = dbo.tblOnlineProducts.SoftwareItemID INNER JOIN
                         dbo.vwUpdatedItemHistory ON dbo.tblItemMaster.ItemID = dbo.vwUpdatedItemHistory.ItemID
WHERE        dbo.vwUpdatedItemHistory.CCID = @CCID and dbo.vwUpdatedItemHistory.Invdate >@FromDate
 GROUP BY dbo.tblItemMaster.ItemCode, dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.SoftwareItemID"
            End If

            Dim cmd As New SqlClient.SqlCommand(sSql, cn)
            ' Only the incremental query has placeholders, so parameters are added only on that
            ' path.
            If Not BlnFullSync Then
                cmd.Parameters.AddWithValue("@CCID", CCID)
                cmd.Parameters.AddWithValue("@FromDate", dtpFromDate.Value.Date)
            End If
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            lblTimeStock.Text = "Working"
            lblTimeStock.BackColor = Color.DarkOrange
            Application.DoEvents()
            Dim oProductStocks As New List(Of clsProductForStock)
            Dim olphaproduct As New clsProductForStock
            Dim StrPrdouctStock As String = ""
            Dim intCount As Integer = 1
            Dim intTotalCount As Integer = 1

            While dr.Read
                lblError.Text = "uploading item " & dr("ItemCode") & intTotalCount.ToString
                ' The IN subquery returns at most one ItemStockID, the active batch with the
                ' highest QOHNos, so each item adds at most one entry. An item with no active
                ' batch in this cost centre adds nothing.
                sSql = "SELECT TOP (1000) [ItemID],ItemCode ,ItemStockID       ,[Srate1]      ,[Srate2]      ,[Srate3]      ,[Srate4]      ,[Srate5]      ,[BatchUnique]            ,[CCID]       ,[QOHNos]       ,[MRP]
                ,[Prate]  FROM [tblItemStockCostCentre] as a where CCID=@CCID  and ItemID=@ItemID and itemStockID in(Select top 1 ItemStockID  from tblItemStockCostCentre where CCID=@CCID and ActiveStatus=1 and      ActiveStatusbatch=1 and ItemID=a.itemid  Order by QOHNos desc )"
                Dim cmd1 As New SqlClient.SqlCommand(sSql, scn)
                cmd1.Parameters.AddWithValue("@CCID", CCID)
                cmd1.Parameters.AddWithValue("@ItemID", dr("SoftwareItemID"))
                Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader
                While dr1.Read
                    Dim ofieldvalue As Double = 0
                    Dim ofieldvalue1 As Double = 0
                    ' intCount starts at 1, so it reaches 101 when the pending list holds 100
                    ' entries. intTotalCount is used only for the progress text.
                    intCount = intCount + 1
                    intTotalCount = intTotalCount + 1
                    ' ItemData 1 to 5 choose Srate1 to Srate5 and 6 chooses MRP; any other value
                    ' leaves the price at 0. An unselected combo makes this throw into the outer
                    ' Catch.
                    Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex)
                        Case 1
                            ofieldvalue = Val(dr1("SRATE1"))
                        Case 2
                            ofieldvalue = Val(dr1("SRATE2"))
                        Case 3
                            ofieldvalue = Val(dr1("SRATE3"))
                        Case 4
                            ofieldvalue = Val(dr1("SRATE4"))
                        Case 5
                            ofieldvalue = Val(dr1("SRATE5"))
                        Case 6
                            ofieldvalue = Val(dr1("MRP"))
                    End Select
                    Select Case cmbpricelist2.ItemData(cmbpricelist2.SelectedIndex)
                        Case 1
                            ofieldvalue1 = Val(dr1("SRATE1"))
                        Case 2
                            ofieldvalue1 = Val(dr1("SRATE2"))
                        Case 3
                            ofieldvalue1 = Val(dr1("SRATE3"))
                        Case 4
                            ofieldvalue1 = Val(dr1("SRATE4"))
                        Case 5
                            ofieldvalue1 = Val(dr1("SRATE5"))
                        Case 6
                            ofieldvalue1 = Val(dr1("MRP"))
                    End Select

                    ' Example: primary list Srate1 = 0 and second list Srate2 = 45 gives
                    ' regular_price 45 and sale_price 45.
                    If ofieldvalue = 0 Then ofieldvalue = ofieldvalue1

                    olphaproduct = New clsProductForStock
                    With olphaproduct
                        ' The remote product is identified by its stored online id, not the local
                        ' ItemID.
                        .id = dr("OnlineresponseID")
                        .regular_price = ofieldvalue
                        .sale_price = ofieldvalue1
                        .stock_quantity = dr1("QOHNos")

                    End With
                    oProductStocks.Add(olphaproduct)
                End While
                dr1.Close()
                'send a batch of 100 products with stock
                If intCount > 100 Then
                    Dim strstock As String = JsonConvert.SerializeObject(oProductStocks)
                    StrPrdouctStock = strstock
                    Dim json As String = ""
                    ' The body wraps the serialized list as {"update":[...]}, and the response
                    ' text is shown in lblError.
                    json = POSTJson("products/batch?", "{""update"":" & StrPrdouctStock & "}")
                    lblError.Text = json
                    oProductStocks.Clear()
                    intCount = 1
                End If
                Application.DoEvents()
            End While
            ' After each batch intCount is reset to 1, so this is true whenever the loop ends and
            ' the remainder is posted. With zero entries, or an exact multiple of 100, the list is
            ' empty and an update of [] is sent.
            If intCount <= 100 Then
                Dim strstock As String = JsonConvert.SerializeObject(oProductStocks)
                StrPrdouctStock = strstock
                Dim json As String = ""
                json = POSTJson("products/batch?", "{""update"":" & StrPrdouctStock & "}")
            End If


            btnSyncStock.Enabled = True
            cn.Dispose()
            scn.Dispose()
            ' Timerstock measures its interval from this value. After a failed sync it keeps its
            ' old time, so the next due tick starts another sync.
            MlastExeCuteTimeStock = Now.ToLocalTime
            lblTimeStock.Text = "Last refresh on: " & MlastExeCuteTimeStock.ToLocalTime
            lblTimeStock.BackColor = Color.DarkGray
            Me.Cursor = Cursors.Default
            lblError.Text = "uploaded...!"
        Catch ex As Exception
            btnSyncStock.Enabled = True
            txtLog.Text += vbNewLine & "SYNC STOCK ERROR " & ex.Message
            lblError.Text = ex.Message
            lblTimeStock.Text = ex.Message
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles btnSyncOrders.Click
        ' Calling the DoWork handler directly runs RefreshOrderTab on the UI thread, so
        ' bgwOrder.IsBusy stays False during it.
        bgwOrder_DoWork(Nothing, Nothing)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        panelWeb.Visible = False
    End Sub

    Private Sub TimerOrder_Tick(sender As Object, e As EventArgs) Handles TimerOrder.Tick
        ' Each tick moves MintScrolIndex through 0, 1, 2 and back, so the label alternates between
        ' last refresh, interval and next refresh.
        If MblnWorking Then Exit Sub
        Select Case MintScrolIndex
            Case 1
                lblTimeOrder.Text = "Interval : " & Val(txtOrderTimeInterval.Text) & "min"
            Case 2

                lblTimeOrder.Text = "Next refresh on " & DateAdd("n", Val(txtOrderTimeInterval.Text), MlastExeCuteTimeOrder)
            Case 0
                lblTimeOrder.Text = "Last refresh on: " & Now.ToLocalTime

        End Select
        MintScrolIndex = MintScrolIndex + 1
        If MintScrolIndex > 2 Then MintScrolIndex = 0
        ' Example: interval 5, last run at 10:00, a tick at 10:04 exits and one at 10:05
        ' refreshes. Empty or non-numeric interval text gives Val 0, so every tick that gets here
        ' refreshes.
        If DateDiff("n", MlastExeCuteTimeOrder, Now.ToLocalTime) < Val(txtOrderTimeInterval.Text) Then Exit Sub

        If bgwOrder.IsBusy = False Then

            ' Automatic refresh happens only while the first tab is selected.
            If tabSettings.SelectedIndex = 0 Then
                bgwOrder_DoWork(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub bgwOrder_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwOrder.DoWork
        RefreshOrderTab()
    End Sub

    Private Sub tabSettings_TabIndexChanged(sender As Object, e As EventArgs) Handles tabSettings.TabIndexChanged

    End Sub

    Private Sub tabSettings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabSettings.SelectedIndexChanged
        Try

            ' Tab 1 runs the link handler and tab 0 refreshes orders when the worker is idle. For
            ' tabs 3 and 4 only a Uri is built, so a malformed panel URL raises
            ' UriFormatException, shown by the message box.
            If tabSettings.SelectedIndex = 1 Then
                LinkLabel1_LinkClicked(Nothing, Nothing)
            ElseIf tabSettings.SelectedIndex = 0 Then
                If bgwOrder.IsBusy = False Then
                    bgwOrder_DoWork(Nothing, Nothing)

                End If


            ElseIf tabSettings.SelectedIndex = 3 Then
                Dim ouri As New Uri(txtProductPanelURL.Text.Replace("<POSTCMD>", "/edit.php?post_type=product"))
            ElseIf tabSettings.SelectedIndex = 4 Then
                Dim ouri As New Uri(txtProductPanelURL.Text.Replace("<POSTCMD>", "/admin.php?page=wc-admin"))

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cbocostCentre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocostCentre.SelectedIndexChanged

    End Sub

    Private Sub cbocostCentre_LostFocus(sender As Object, e As EventArgs) Handles cbocostCentre.LostFocus
        ' Settings are saved when the control loses focus, not on every change, so a value is
        ' stored once the user leaves the field.
        AppSettingsManage("WC_DefCCID", True, cbocostCentre.ItemData(cbocostCentre.SelectedIndex))
    End Sub

    Private Sub cboSalesVchtype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSalesVchtype.LostFocus
    End Sub

    Private Sub cboSalesVchtype_LostFocus(sender As Object, e As EventArgs) Handles cboSalesVchtype.LostFocus
        AppSettingsManage("WC_DefsaleVchtypeID", True, cboSalesVchtype.ItemData(cboSalesVchtype.SelectedIndex))
    End Sub

    Private Sub chkAutoSynchStock_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoSynchStock.LostFocus
        ' The checkbox is stored as 1 or 0.
        AppSettingsManage("WC_autoSyncStock", True, IIf(chkAutoSynchStock.CheckState = CheckState.Checked, 1, 0))
    End Sub

    Private Sub chkAutoSynchOrders_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoSynchOrders.LostFocus
        AppSettingsManage("WC_autoSyncOrders", True, IIf(chkAutoSynchOrders.CheckState = CheckState.Checked, 1, 0))
    End Sub

    Private Sub txtStockTimeInterval_TextChanged(sender As Object, e As EventArgs) Handles txtStockTimeInterval.LostFocus
        ' Val turns non-numeric text into 0, and that 0 is what gets saved.
        AppSettingsManage("WC_StockTimeInterval", True, Val(txtStockTimeInterval.Text))
    End Sub

    Private Sub txtOrderTimeInterval_TextChanged(sender As Object, e As EventArgs) Handles txtOrderTimeInterval.LostFocus
        AppSettingsManage("WC_OrderTimeInterval", True, Val(txtOrderTimeInterval.Text))
    End Sub

    Private Sub dgvPendingOrders_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPendingOrders.CellContentClick

    End Sub

    Private Sub dgvPendingOrders_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPendingOrders.CellClick
        Try
            Me.Cursor = Cursors.AppStarting
            ' Ignores clicks on the last grid row and on the header row (RowIndex -1). The action
            ' is then chosen by the text of the current cell.
            If dgvPendingOrders.Rows.Count - 1 <= e.RowIndex Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If e.RowIndex < 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim Strcaption As String = dgvPendingOrders.CurrentCell.Value
            If Strcaption = "View Order" Then
                ' Example: OrderID 57 becomes "/post.php?post=57&action=edit", which replaces
                ' <POSTCMD> in the panel URL and opens in the default browser.
                Dim SSPOSTCMD = "/post.php?post=" & dgvPendingOrders("OrderID", e.RowIndex).Value & "&action=edit"
                Process.Start(txtProductPanelURL.Text.Replace("<POSTCMD>", SSPOSTCMD))
            ElseIf Strcaption = "Sales" Then
                ' Converts the order using the sales voucher type now selected in cboSalesVchtype.
                ConvertOrderTosales(Val(dgvPendingOrders("OrderID", e.RowIndex).Value), cboSalesVchtype.ItemData(cboSalesVchtype.SelectedIndex))
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Errors are not reported; only the cursor is reset.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the embedded browser panel at 80 percent of the form width, centered. Example: a form
    ''' 1000 wide gives a panel 800 wide with Left 100. Its address comes from the panel URL
    ''' template with POSTCMD put in place of &lt;POSTCMD&gt;.
    ''' </summary>
    Private Sub ShowWebpage(ByVal POSTCMD As String, WindowCaption As String)
        panelWeb.Show()
        panelWeb.Width = Me.Width * 0.8
        panelWeb.Left = (Me.Width - panelWeb.Width) / 2
        panelWeb.Top = 10
        panelWeb.Height = Me.Height - 100
        panelWeb.BringToFront()
        Dim ouri As New Uri(txtProductPanelURL.Text.Replace("<POSTCMD>", POSTCMD))
        lblWebHeader.Text = WindowCaption
        wbForWebview.Url = ouri
        wbForWebview.AllowNavigation = True
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Deleting tblOnlineProducts removes every local-to-online product link, so stock sync
        ' sends nothing until products are linked again.
        If MsgBox("Do you want clear all online settings", vbYesNo) = vbNo Then Exit Sub
        Cnexecute("        DELETE From [dbo].[tblOnlineProducts]", False)
        Cnexecute("        DELETE FROM [dbo].[tblOnlineOrder]", False)
        Cnexecute("        DELETE FROM [dbo].[tblOnlineOrderItem]", False)
    End Sub

    Private Sub Timerstock_Tick(sender As Object, e As EventArgs) Handles Timerstock.Tick
        If MblnWorking Then Exit Sub
        Select Case MintScrolIndexStock
            Case 1
                lblTimeStock.Text = "Interval : " & Val(txtStockTimeInterval.Text) & "min"
            Case 2

                lblTimeStock.Text = "Next refresh on " & DateAdd("n", Val(txtStockTimeInterval.Text), MlastExeCuteTimeStock)
            Case 0
                lblTimeStock.Text = "Last refresh on: " & Now.ToLocalTime

        End Select
        MintScrolIndexStock = MintScrolIndexStock + 1
        If MintScrolIndexStock > 2 Then MintScrolIndexStock = 0
        ' Same interval rule as the order timer, using the stock interval text and
        ' MlastExeCuteTimeStock.
        If DateDiff("n", MlastExeCuteTimeStock, Now.ToLocalTime) < Val(txtStockTimeInterval.Text) Then Exit Sub
        If MblnWorking Then Exit Sub

        If bgwStock.IsBusy = False Then
            If tabSettings.SelectedIndex = 0 Then
                ' Like the order timer, this calls the DoWork handler directly rather than
                ' starting the BackgroundWorker.
                bgwStock_DoWork(Nothing, Nothing)

            End If
        End If
    End Sub

End Class
