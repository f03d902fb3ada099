' Two jobs run against one store address: an order download and a stock upload. The address comes
' from the WC_uri setting, and Request replaces its <REQUESTKEY> placeholder with the call's path
' and query. SyncOrders pages through the store's orders and hands each one to SaveOrder, then
' ShowOrders reloads the grid, and ShowLines follows the selected row. SyncStock reads the mapped
' items' stock and sends it in batches of 100. Both jobs share the mblnWorking flag, so only one
' runs at a time. A one-minute timer starts whichever job is due by its own interval.
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

''' <summary>
''' E-commerce synchronisation with the web store set up in the E-store window
''' (frmOnlineIntegration2): the same store service (the WC_uri address with its &lt;REQUESTKEY&gt;
''' place and keys), the same settings (cost centre, price lists, automatic sync and intervals) and
''' the same tables. Sync Orders downloads the store's processing, pending and on-hold orders from
''' the From date into tblOnlineOrder and tblOnlineOrderItem (an order already there is left as
''' it is); Sync Stock sends the stock and rates of the items mapped to store products
''' (tblOnlineProducts) to the store. With Automatic on, both run at the intervals the E-store
''' keeps. The orders not yet made into sales are listed with their lines; the E-store window makes
''' an order into a sales bill.
''' </summary>
Public Class frmOnlineSales
    ''' <summary>
    ''' Ticks once a minute, and each tick only checks whether a sync is due.
    ''' </summary>
    Private WithEvents tmrSync As New Timer
    ''' <summary>
    ''' Store address template, emptied when it has no &lt;REQUESTKEY&gt; placeholder; an empty
    ''' value makes every sync exit at once.
    ''' </summary>
    Private mUri As String = ""
    ''' <summary>
    ''' Date.MinValue means no sync yet in this session, so the first timer tick finds both syncs
    ''' due.
    ''' </summary>
    Private mLastOrders As Date = Date.MinValue
    Private mLastStock As Date = Date.MinValue
    ''' <summary>
    ''' True while a sync runs. DoEvents inside a sync lets clicks and ticks arrive mid-run, and
    ''' this flag stops a second sync from starting then.
    ''' </summary>
    Private mblnWorking As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmOnlineSales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            l.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
            ' A working date before 1900 is treated as unset and replaced by today; one day is
            ' taken off so the default window starts the day before.
            dtpFrom.Value = If(DCSApp.AppDate.Year < 1900, Date.Today, DCSApp.AppDate).AddDays(-1)
            mUri = AppSettingsManage("WC_uri", False, "")
            ' InStr returns 0 when the placeholder is missing, and Request would then have nowhere
            ' to put the request key.
            If InStr(mUri, "<REQUESTKEY>") = 0 Then
                mUri = ""
                lblStatus.Text = "The web store is not set up. Open the E-store window to set it up."
            End If
            ' Automatic is ticked when either sync setting is 1 (default 1). The timer still
            ' checks each setting separately on every tick.
            chkAutoSync.Checked = Val(AppSettingsManage("WC_autoSyncOrders", False, 1)) = 1 Or Val(AppSettingsManage("WC_autoSyncStock", False, 1)) = 1
            ' 60000 ms, one minute.
            tmrSync.Interval = 60000
            tmrSync.Enabled = chkAutoSync.Checked
            ShowOrders()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub frmOnlineSales_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stops further ticks once the window has closed.
        tmrSync.Enabled = False
    End Sub

    Private Sub Log(ByVal Text As String)
        txtLog.AppendText(Format(Now, "HH:mm:ss") & " " & Text & vbCrLf)
    End Sub

#Region "Store service"
    ''' <summary>
    ''' Callers end RequestKey with ? or &amp;, so any query text that follows the placeholder in
    ''' the template continues the query string.
    ''' </summary>
    Private Function Request(ByVal RequestKey As String, ByVal Method As String, ByVal Body As String) As String
        Dim url As String = mUri.Replace("<REQUESTKEY>", RequestKey)
        ' Sets TLS 1.2 for the whole process before each call.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim req As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        req.Method = Method
        ' With no body the call sends no content. A body is sent as UTF-8 JSON, and ContentLength
        ' is the byte count, not the character count.
        If Body IsNot Nothing Then
            Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(Body)
            req.ContentType = "application/json"
            req.ContentLength = data.Length
            Using s As Stream = req.GetRequestStream()
                s.Write(data, 0, data.Length)
            End Using
        End If
        ' GetResponse throws on a non-success status, and the sync's Catch logs that message.
        Using resp As WebResponse = req.GetResponse()
            Using reader As New StreamReader(resp.GetResponseStream())
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function
#End Region

#Region "Orders"
    Private Sub SyncOrders()
        If mUri = "" OrElse mblnWorking Then Exit Sub
        mblnWorking = True
        Dim added As Integer = 0
        Try
            lblStatus.Text = "Downloading orders ..."
            Application.DoEvents()
            ' At most 20 pages of 100, so one run reads up to 2000 orders.
            For page As Integer = 1 To 20
                ' Asks for orders created after 00:00:01 on the From date, with the three open
                ' statuses, 100 per page.
                Dim json As String = Request("orders?after=" & Format(dtpFrom.Value, "yyyy-MM-dd") & "T00:00:01&status=processing,pending,on-hold&per_page=100&page=" & page & "&", "GET", Nothing)
                Dim orders As List(Of frmOnlineIntegration2.clsorders) = JsonConvert.DeserializeObject(Of List(Of frmOnlineIntegration2.clsorders))(json)
                If orders Is Nothing OrElse orders.Count = 0 Then Exit For
                For Each o As frmOnlineIntegration2.clsorders In orders
                    If SaveOrder(o) Then added += 1
                Next
                ' A short page is the last one; for example, 230 orders end on page 3 with 30,
                ' with no fourth request.
                If orders.Count < 100 Then Exit For
            Next
            ' Set only when the download succeeds. After an error the order sync stays due, so the
            ' timer retries it on the next tick.
            mLastOrders = Now
            Log("Orders synchronised, " & added & " new")
            If added > 0 Then NotifyIcon("Hi you have a new Order", added & " new online orders. please process them", 5000)
            ShowOrders()
        Catch ex As Exception
            Log("Order sync error: " & ex.Message)
            lblStatus.Text = ex.Message
        Finally
            ' Clears the flag even after an error; otherwise no sync could run again until the
            ' window reopened.
            mblnWorking = False
        End Try
    End Sub

    ''' <summary>Keeps one store order with its lines; False when it is already kept.</summary>
    Private Function SaveOrder(ByVal o As frmOnlineIntegration2.clsorders) As Boolean
        ' One sqlControl serves the existence check, the order insert and the line inserts, with
        ' parameters added before each statement.
        Dim rs As New sqlControl
        rs.AddParam("@Orderid", o.id)
        rs.Open("Select Orderid From tblOnlineOrder Where Orderid=@Orderid")
        ' An order already stored, or a failed lookup, returns False. The order is then neither
        ' inserted twice nor counted as new, and a stored order is never updated from the store.
        If Not rs.eof OrElse rs.Exception <> "" Then Return False
        ' UNKNOWN is kept when the order has no shipping lines.
        Dim shipMethod As String = "UNKNOWN"
        If o.shipping_lines IsNot Nothing AndAlso o.shipping_lines.Length > 0 Then shipMethod = o.shipping_lines(0).method_title
        Dim b As New frmOnlineIntegration2.Billing
        ' Empty Billing and Shipping objects stand in when the JSON lacks them, so reading their
        ' properties gives Nothing instead of failing.
        If o.billing IsNot Nothing Then b = o.billing
        Dim s As New frmOnlineIntegration2.Shipping
        If o.shipping IsNot Nothing Then s = o.shipping
        ' Totals go through Val, so non-numeric text becomes 0. Both processed flags start at 0,
        ' which keeps the order in the waiting list.
        Dim values As New List(Of KeyValuePair(Of String, Object)) From {
            New KeyValuePair(Of String, Object)("Orderid", o.id), New KeyValuePair(Of String, Object)("Number", o.number),
            New KeyValuePair(Of String, Object)("order_key", o.order_key), New KeyValuePair(Of String, Object)("date_created", o.date_created),
            New KeyValuePair(Of String, Object)("date_created_gmt", o.date_created_gmt), New KeyValuePair(Of String, Object)("total", Val(o.total)),
            New KeyValuePair(Of String, Object)("payment_method", o.payment_method), New KeyValuePair(Of String, Object)("payment_method_title", o.payment_method_title),
            New KeyValuePair(Of String, Object)("billing_first_name", b.first_name), New KeyValuePair(Of String, Object)("billing_last_name", b.last_name),
            New KeyValuePair(Of String, Object)("billing_company", b.company), New KeyValuePair(Of String, Object)("billing_address_1", b.address_1),
            New KeyValuePair(Of String, Object)("billing_address_2", b.address_2), New KeyValuePair(Of String, Object)("billing_city", b.city),
            New KeyValuePair(Of String, Object)("billing_state", b.state), New KeyValuePair(Of String, Object)("billing_postcode", b.postcode),
            New KeyValuePair(Of String, Object)("billing_country", b.country), New KeyValuePair(Of String, Object)("billing_email", b.email),
            New KeyValuePair(Of String, Object)("billing_phone", b.phone), New KeyValuePair(Of String, Object)("shipping_first_name", s.first_name),
            New KeyValuePair(Of String, Object)("shipping_last_name", s.last_name), New KeyValuePair(Of String, Object)("shipping_company", s.company),
            New KeyValuePair(Of String, Object)("shipping_address_1", s.address_1), New KeyValuePair(Of String, Object)("shipping_address_2", s.address_2),
            New KeyValuePair(Of String, Object)("shipping_city", s.city), New KeyValuePair(Of String, Object)("shipping_state", s.state),
            New KeyValuePair(Of String, Object)("shipping_postcode", s.postcode), New KeyValuePair(Of String, Object)("shipping_country", s.country),
            New KeyValuePair(Of String, Object)("Shippingcharge", Val(o.shipping_total)), New KeyValuePair(Of String, Object)("ShippingTitle", shipMethod),
            New KeyValuePair(Of String, Object)("blnprocessedToOrder", 0), New KeyValuePair(Of String, Object)("blnprocessedToSales", 0)}
        ' Column and parameter names come from the same keys, so they stay paired; the brackets
        ' quote each column name.
        Dim cols As New List(Of String), pars As New List(Of String)
        For Each kv As KeyValuePair(Of String, Object) In values
            cols.Add("[" & kv.Key & "]")
            pars.Add("@" & kv.Key)
            ' Nothing becomes an empty string, so each parameter carries a value.
            rs.AddParam("@" & kv.Key, If(kv.Value, ""))
        Next
        rs.Execute("Insert Into tblOnlineOrder (" & String.Join(",", cols) & ") Values (" & String.Join(",", pars) & ")")
        ' When the order row fails, no lines are written and the order is not counted.
        If rs.Exception <> "" Then Return False
        ' Each line is inserted under the order's id, with a missing name or SKU stored as an
        ' empty string.
        If o.line_items IsNot Nothing Then
            For Each li As frmOnlineIntegration2.LineItem In o.line_items
                rs.AddParam("@Orderid", o.id)
                rs.AddParam("@ProductName", If(li.name, ""))
                rs.AddParam("@product_id", li.product_id)
                rs.AddParam("@variation_id", li.variation_id)
                rs.AddParam("@quantity", li.quantity)
                rs.AddParam("@sku", If(li.sku, ""))
                rs.AddParam("@price", Val(li.price))
                rs.Execute("Insert Into tblOnlineOrderItem (Orderid, ProductName, product_id, variation_id, quantity, sku, price) Values (@Orderid, @ProductName, @product_id, @variation_id, @quantity, @sku, @price)")
            Next
        End If
        Log("New order " & o.number & " from " & b.first_name)
        Return True
    End Function

    Private Sub ShowOrders()
        Dim rs As New sqlControl
        ' Errors are not shown automatically here; on a failed query the status text is left as it
        ' was.
        rs.ShowExceptionAutomatically = False
        ' Lists only orders not yet made into sales, oldest first; Party joins the shipping first
        ' and last names.
        rs.Open("Select Orderid, date_created as OrderDate, Number as OrderNo, total as BillAmount, payment_method_title as Payment, ShippingTitle as Shipping, billing_phone as MobileNo, shipping_first_name + ' ' + shipping_last_name as Party, shipping_postcode as PinCode From tblOnlineOrder Where blnprocessedToSales = 0 Order by date_created, Number")
        dgvOrders.DataSource = rs.sqlDT
        ' Orderid stays in the data but is hidden, because ShowLines reads it from the current
        ' row.
        If dgvOrders.Columns.Contains("Orderid") Then dgvOrders.Columns("Orderid").Visible = False
        If dgvOrders.Columns.Contains("Party") Then dgvOrders.Columns("Party").Width = 200
        ' The last sync time is added only after a download has succeeded in this session.
        If rs.Exception = "" Then lblStatus.Text = rs.RecordCount & " orders waiting to be billed" & If(mLastOrders = Date.MinValue, "", ", last sync " & Format(mLastOrders, "HH:mm"))
        ' Reloads the lines, since rebinding the grid can change the current row.
        ShowLines()
    End Sub

    Private Sub ShowLines()
        ' With no current row, or no Orderid column after a failed load, the lines grid is
        ' cleared.
        If dgvOrders.CurrentRow Is Nothing OrElse Not dgvOrders.Columns.Contains("Orderid") Then
            dgvLines.DataSource = Nothing
            Exit Sub
        End If
        Dim rs As New sqlControl
        rs.AddParam("@Orderid", dgvOrders.CurrentRow.Cells("Orderid").Value)
        rs.Open("Select ProductName as Product, sku as SKU, quantity as Qty, price as Price From tblOnlineOrderItem Where Orderid=@Orderid")
        dgvLines.DataSource = rs.sqlDT
        If dgvLines.Columns.Contains("Product") Then dgvLines.Columns("Product").Width = 250
    End Sub

    Private Sub dgvOrders_SelectionChanged(sender As Object, e As EventArgs) Handles dgvOrders.SelectionChanged
        ShowLines()
    End Sub
#End Region

#Region "Stock"
    Private Sub SyncStock()
        If mUri = "" OrElse mblnWorking Then Exit Sub
        mblnWorking = True
        Try
            lblStatus.Text = "Sending stock ..."
            Application.DoEvents()
            ' Defaults when unset: cost centre 1, regular price from list 6 (MRP), sale price from
            ' list 1 (Srate1).
            Dim ccid As Long = CLng(Val(AppSettingsManage("WC_DefCCID", False, 1)))
            Dim regularPrice As Integer = CInt(Val(AppSettingsManage("WC_regularprice", False, 6)))
            Dim salePrice As Integer = CInt(Val(AppSettingsManage("WC_saleprice", False, 1)))
            Dim products As New sqlControl
            ' Only mapped products whose item still exists in the item master are sent.
            products.Open("Select distinct P.OnlineresponseID, P.SoftwareItemID From tblOnlineProducts P Inner Join tblItemMaster I on I.ItemID = P.SoftwareItemID")
            Dim batch As New List(Of frmOnlineIntegration2.clsProductForStock)
            Dim sent As Integer = 0
            Do While Not products.eof
                Dim rs As New sqlControl
                rs.AddParam("@CCID", ccid)
                rs.AddParam("@ItemID", products("SoftwareItemID"))
                ' Of the item's active batches, the one with the largest quantity supplies the
                ' rates and stock; with batches of 5 and 12, the 12 row is used.
                rs.Open("Select top 1 Srate1, Srate2, Srate3, Srate4, Srate5, MRP, QOHNos From tblItemStockCostCentre Where CCID=@CCID and ItemID=@ItemID and ActiveStatus=1 and ActiveStatusbatch=1 Order by QOHNos desc")
                ' An item with no active batch row in the cost centre is skipped and not sent.
                If Not rs.eof Then
                    Dim p As New frmOnlineIntegration2.clsProductForStock
                    p.id = CInt(Val(products("OnlineresponseID").ToString()))
                    ' Invariant culture keeps a dot as the decimal mark whatever the local
                    ' settings.
                    p.sale_price = PriceOf(rs, salePrice).ToString(Globalization.CultureInfo.InvariantCulture)
                    Dim regular As Double = PriceOf(rs, regularPrice)
                    ' A zero regular price falls back to the sale price. For example, MRP 0 with
                    ' Srate1 45.5 sends 45.5 for both.
                    p.regular_price = If(regular = 0, p.sale_price, regular.ToString(Globalization.CultureInfo.InvariantCulture))
                    ' Fractional stock is rounded down: 7.9 sends 7, and -0.5 sends -1.
                    p.stock_quantity = CLng(Math.Floor(Val(rs("QOHNos").ToString())))
                    batch.Add(p)
                End If
                ' Every 100 products go out as one batch update with the body {"update":[...]}. A
                ' failed batch throws and ends the run, but the batches already sent stay sent.
                If batch.Count = 100 Then
                    Request("products/batch?", "POST", "{""update"":" & JsonConvert.SerializeObject(batch) & "}")
                    sent += batch.Count
                    batch.Clear()
                End If
                products.MoveNext()
            Loop
            ' Sends the remainder; 230 products go as 100, 100 and 30.
            If batch.Count > 0 Then
                Request("products/batch?", "POST", "{""update"":" & JsonConvert.SerializeObject(batch) & "}")
                sent += batch.Count
            End If
            mLastStock = Now
            Log("Stock synchronised, " & sent & " products")
            lblStatus.Text = "Stock of " & sent & " products sent"
        Catch ex As Exception
            Log("Stock sync error: " & ex.Message)
            lblStatus.Text = ex.Message
        Finally
            mblnWorking = False
        End Try
    End Sub

    ''' <summary>The rate a price list of the E-store settings names: 1 to 5 the selling rates,
    ''' 6 the MRP.</summary>
    Private Shared Function PriceOf(ByVal rs As sqlControl, ByVal PriceList As Integer) As Double
        If PriceList = 6 Then Return Val(rs("MRP").ToString())
        If PriceList >= 1 AndAlso PriceList <= 5 Then Return Val(rs("Srate" & PriceList).ToString())
        ' Any other list number gives 0, which makes SyncStock use the sale price as the regular
        ' price.
        Return 0
    End Function
#End Region

    Private Sub tmrSync_Tick(sender As Object, e As EventArgs) Handles tmrSync.Tick
        ' A tick during a running sync does nothing, and the due sync is picked up by a later
        ' tick.
        If mblnWorking Then Exit Sub
        ' Each sync is due when its setting is 1 and the minutes since its last success reach its
        ' interval (defaults 10 and 60). DateDiff counts minute boundaries crossed, so a last sync
        ' at 10:00:59 is due at the tick at 10:10:00. The order sync runs first, and its Finally
        ' clears the flag, so the stock sync can follow in the same tick.
        If Val(AppSettingsManage("WC_autoSyncOrders", False, 1)) = 1 AndAlso DateDiff(DateInterval.Minute, mLastOrders, Now) >= Val(AppSettingsManage("WC_OrderTimeInterval", False, 10)) Then SyncOrders()
        If Val(AppSettingsManage("WC_autoSyncStock", False, 1)) = 1 AndAlso DateDiff(DateInterval.Minute, mLastStock, Now) >= Val(AppSettingsManage("WC_StockTimeInterval", False, 60)) Then SyncStock()
        lblNextSync.Text = "Checked " & Format(Now, "HH:mm")
    End Sub

    Private Sub chkAutoSync_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoSync.CheckedChanged
        ' Only turns the timer on or off; the stored sync settings are not changed.
        tmrSync.Enabled = chkAutoSync.Checked
        lblNextSync.Text = If(chkAutoSync.Checked, "Every minute the due syncs run", "")
    End Sub

    Private Sub btnSyncOrders_Click(sender As Object, e As EventArgs) Handles btnSyncOrders.Click
        ' A message is shown here, whereas the syncs themselves would exit silently.
        If mUri = "" Then MsgBox("The web store is not set up. Open the E-store window to set it up.", MsgBoxStyle.Information, My.Settings.MainProductName) : Exit Sub
        SyncOrders()
    End Sub

    Private Sub btnSyncStock_Click(sender As Object, e As EventArgs) Handles btnSyncStock.Click
        If mUri = "" Then MsgBox("The web store is not set up. Open the E-store window to set it up.", MsgBoxStyle.Information, My.Settings.MainProductName) : Exit Sub
        SyncStock()
    End Sub

    ''' <summary>The E-store window sets up the store and makes orders into sales bills.</summary>
    Private Sub btnOpenStore_Click(sender As Object, e As EventArgs) Handles btnOpenStore.Click
        Try
            ' Uses the form's default instance, so an open E-store window is brought forward
            ' instead of opening a second one.
            frmOnlineIntegration2.Show()
            frmOnlineIntegration2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
