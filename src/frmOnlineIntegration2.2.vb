' Maps online products to store items, saves the integration settings, and copies online orders
' into local tables. LinkLabel1 fills the parent grid with simple and variable online products and
' puts counts on the summary buttons. Clicking a parent row loads that product into the edit
' fields and, when it has variation ids, lists those variations in a second grid. btnsavemapping
' then writes the chosen store item back for the UniqueID held in txtOnlineItemName.Tag, so a row
' must be clicked before saving. RefreshOrderTab reads orders through getJson, inserts each order
' and its lines, and reloads the pending and processed order grids.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads each online product of type simple or variable into the parent grid, joined to the
    ''' store item it is mapped to, then updates the counts on the summary buttons. The LEFT OUTER
    ''' JOIN keeps unmapped online products, and their Storeproduct comes back NULL.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try

            loadcontrol(Me.dgvParentItems, "SELECT        TOP (100) PERCENT dbo.tblOnlineProducts.UniqueID, dbo.tblOnlineProducts.ProductName AS Onlineproduct, dbo.tblItemMaster.ItemCode AS Storeproduct, dbo.tblOnlineProducts.SoftwareItemID, 
                         dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.VariationIDS, dbo.tblOnlineProducts.ProductType, blnstorerate, blninventory
FROM            dbo.tblOnlineProducts LEFT OUTER JOIN
                         dbo.tblItemMaster ON dbo.tblOnlineProducts.SoftwareItemID = dbo.tblItemMaster.ItemID where tblOnlineProducts.producttype in('simple','variable')
ORDER BY Storeproduct", False, False, True, True)
            Me.dgvParentItems.RowHeadersVisible = False

            ' Columns are hidden only when rows came back. The key and flag columns stay in the
            ' grid because the click handler reads UniqueID from it by column name.
            If Me.dgvParentItems.Rows.Count > 0 Then
                Me.dgvParentItems.Columns("UniqueID").Visible = False
                Me.dgvParentItems.Columns("SoftwareItemID").Visible = False
                Me.dgvParentItems.Columns("OnlineresponseID").Visible = False
                Me.dgvParentItems.Columns("VariationIDS").Visible = False
                Me.dgvParentItems.Columns("blnStorerate").Visible = False
                Me.dgvParentItems.Columns("blnInventory").Visible = False

            End If
            ' Each SELECT returns one labelled count and every label is different, so UNION keeps
            ' all six rows. Column names come from the first SELECT, which is why the two counts
            ' without an alias are still read as Nos below.
            Dim strsql As String = "SELECT       'variable products' as mytype, COUNT(UniqueID) as Nos
FROM            dbo.tblOnlineProducts
WHERE        ProductType ='VARIABLE'
Union

SELECT       'Simple products' as mytype, COUNT(UniqueID) as Nos
FROM            dbo.tblOnlineProducts
WHERE        ProductType ='SIMPLE'
Union

SELECT       'Orphan Online products' as mytype, COUNT(UniqueID) as Nos
FROM            dbo.tblOnlineProducts
WHERE        (SoftwareItemID = 0)
Union
Select 'Total Store products' as mytype, count(ItemID) from tblItemmaster
union
SELECT       'Total Online products' as mytype, COUNT(UniqueID) as Nos
FROM            dbo.tblOnlineProducts
WHERE        (OnlineresponseID  <> 0)
union
SELECT       'off linked Store Items' as mytype, count(itemID) from tblItemmaster where ItemID not in(Select SoftwareItemid from tblOnlineProducts)  "

            Dim myConnection As New Global.System.Data.SqlClient.SqlConnection
            myConnection.ConnectionString = My.Settings.ConnectionString
            myConnection.Open()
            Dim _Sqlcmd As Global.System.Data.SqlClient.SqlCommand = New Global.System.Data.SqlClient.SqlCommand(strsql, myConnection)
            Dim _Reader As Global.System.Data.SqlClient.SqlDataReader
            _Reader = _Sqlcmd.ExecuteReader()
            ' Rows are matched on the exact label text from the query. If a label is renamed on
            ' only one side, its button text is left unchanged and no error is raised.
            Do While _Reader.Read()
                Select Case _Reader.Item("mytype")
                    Case "variable products"
                        btnvariableItems.Text = "Variable Items(" & _Reader.Item("Nos") & ")"
                    Case "Simple products"
                        btnSimpleItems.Text = "Simple Items(" & _Reader.Item("Nos") & ")"
                    Case "Orphan Online products"
                        btnOrphanOnlineItems.Text = "Orphan Online products(" & _Reader.Item("Nos") & ")"
                    Case "Total Store products"
                        btnStoreitems.Text = "Total Store Items(" & _Reader.Item("Nos") & ")"
                    Case "Total Online products"
                        btnOnlineItems.Text = "Total online Items(" & _Reader.Item("Nos") & ")"
                    Case "off linked Store Items"
                        btnorphanStoreItems.Text = "OrphanStoreItems(" & _Reader.Item("Nos") & ")"
                End Select
            Loop

        Catch ex As Exception
            ' Any failure while loading or counting is shown in a message box. Buttons already
            ' updated keep their new text.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads one online product into the edit fields and, when it has variations, shows them in the
    ''' lower grid. Header clicks (RowIndex -1) are ignored. Val turns the UniqueID cell into a
    ''' number, so an empty cell gives 0.
    ''' </summary>
    Private Sub dgvParentItems_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvParentItems.CellContentClick
        Dim varIDS As String = ""
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim myid As Integer = Val(Me.dgvParentItems("UniqueID", e.RowIndex).Value)
            Dim myConnection As New Global.System.Data.SqlClient.SqlConnection
            myConnection.ConnectionString = My.Settings.ConnectionString
            myConnection.Open()

            ' ISNULL supplies defaults for unmapped or unset rows. A missing store item gives an
            ' empty Storeproduct and a SoftwareItemID of 0, a missing blnstorerate reads as
            ' unchecked, and a missing blninventory reads as checked. Without these defaults,
            ' assigning DBNull to Text or Checked would throw.
            Dim strsql As String = "SELECT        TOP (100) PERCENT dbo.tblOnlineProducts.UniqueID, dbo.tblOnlineProducts.ProductName AS Onlineproduct, isnull(dbo.tblItemMaster.ItemCode,'') AS Storeproduct, isnull(dbo.tblOnlineProducts.SoftwareItemID,0) as SoftwareItemID, 
                         dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.VariationIDS, dbo.tblOnlineProducts.ProductType, isnull(blnstorerate,0) as blnstorerate, isnull(blninventory,1) as blninventory
FROM            dbo.tblOnlineProducts LEFT OUTER JOIN
                         dbo.tblItemMaster ON dbo.tblOnlineProducts.SoftwareItemID = dbo.tblItemMaster.ItemID where Uniqueid =" & myid & "
ORDER BY Storeproduct"
            Dim _Sqlcmd As Global.System.Data.SqlClient.SqlCommand = New Global.System.Data.SqlClient.SqlCommand(strsql, myConnection)
            Dim _Reader As Global.System.Data.SqlClient.SqlDataReader
            _Reader = _Sqlcmd.ExecuteReader()
            Do While _Reader.Read()
                Me.txtOnlineItemName.Text = _Reader.Item("onlineproduct")
                ' The Tag holds the UniqueID that btnsavemapping updates, so it must be set by a
                ' row click before saving.
                Me.txtOnlineItemName.Tag = _Reader.Item("UniqueID")
                Me.txtType.Text = _Reader.Item("productType")
                varIDS = _Reader.Item("productType")
                Me.txtStoreproduct.Text = _Reader.Item("Storeproduct")
                ' Keeps the raw VariationIDS text for the second block. That block runs even after
                ' the first one fails, and then uses whatever varIDS last held.
                varIDS = _Reader.Item("variationIDS")
                Me.chkStoreRate.Checked = _Reader.Item("blnstorerate")
                Me.chkMaintainInventory.Checked = _Reader.Item("blninventory")

            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            ' Starts with the variations grid hidden and the layout's first row collapsed to zero
            ' height. Both are reopened below only when there are variation ids.
            dgvvariations.Visible = False
            Me.tlpItemDetMain.RowStyles(0).Height = 0
            Me.tlpItemDetMain.RowStyles(0).SizeType = SizeType.Absolute

            ' Strips the brackets and accepts only digits, commas and whitespace, so the text can
            ' go straight into an IN list. For example "[12,15]" becomes "12,15" and the query
            ' reads IN(12,15). "[]" becomes empty, and text with any other character is dropped,
            ' so in both cases the grid stays hidden.
            varIDS = varIDS.Replace("[", "").Replace("]", "")
            If Not Regex.IsMatch(varIDS, "^[0-9,\s]*$") Then varIDS = ""
            If varIDS <> "" Then
                ' Variations are looked up by OnlineresponseID, not UniqueID, so the ids in
                ' VariationIDS are matched against the online response ids of the child products.
                loadcontrol(Me.dgvvariations, "SELECT        TOP (100) PERCENT dbo.tblOnlineProducts.UniqueID, dbo.tblOnlineProducts.ProductName AS Onlineproduct, dbo.tblItemMaster.ItemCode AS Storeproduct, dbo.tblOnlineProducts.SoftwareItemID, 
                                         dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.VariationIDS, dbo.tblOnlineProducts.ProductType, blnstorerate, blninventory
                FROM            dbo.tblOnlineProducts LEFT OUTER JOIN
                                         dbo.tblItemMaster ON dbo.tblOnlineProducts.SoftwareItemID = dbo.tblItemMaster.ItemID where OnlineresponseID in(" & varIDS & ")
                ORDER BY Storeproduct", False, False, True, True)
                dgvvariations.Visible = True
                Me.dgvvariations.RowHeadersVisible = False
                ' Setting the first row to 50 percent lets it share the layout with the other rows
                ' while variations are shown.
                Me.tlpItemDetMain.RowStyles(0).Height = 50
                Me.tlpItemDetMain.RowStyles(0).SizeType = SizeType.Percent

                If Me.dgvvariations.Rows.Count > 0 Then
                    Me.dgvvariations.Columns("UniqueID").Visible = False
                    Me.dgvvariations.Columns("SoftwareItemID").Visible = False
                    Me.dgvvariations.Columns("OnlineresponseID").Visible = False
                    Me.dgvvariations.Columns("VariationIDS").Visible = False
                    Me.dgvvariations.Columns("blnStorerate").Visible = False
                    Me.dgvvariations.Columns("blnInventory").Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtStoreproduct_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtStoreproduct_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Sends any click in a cell, not only a click on its content, through the same detail load.
    ''' </summary>
    Private Sub dgvParentItems_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvParentItems.CellClick
        dgvParentItems_CellContentClick(sender, e)
    End Sub

    ''' <summary>
    ''' Shows a variation's details in the same edit fields the parent handler uses, but leaves
    ''' varIDS and the variations grid alone. The variation list therefore stays on screen while
    ''' another variation is picked, and a save after this maps the variation row, because its
    ''' UniqueID replaces the Tag.
    ''' </summary>
    Private Sub dgvvariations_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvvariations.CellContentClick
        Try

            If e.RowIndex < 0 Then Exit Sub
            Dim myid As Integer = Val(Me.dgvvariations("UniqueID", e.RowIndex).Value)
            Dim myConnection As New Global.System.Data.SqlClient.SqlConnection
            myConnection.ConnectionString = My.Settings.ConnectionString
            myConnection.Open()

            Dim strsql As String = "SELECT        TOP (100) PERCENT dbo.tblOnlineProducts.UniqueID, dbo.tblOnlineProducts.ProductName AS Onlineproduct, isnull(dbo.tblItemMaster.ItemCode,'') AS Storeproduct, isnull(dbo.tblOnlineProducts.SoftwareItemID,0) as SoftwareItemID, 
                         dbo.tblOnlineProducts.OnlineresponseID, dbo.tblOnlineProducts.VariationIDS, dbo.tblOnlineProducts.ProductType, isnull(blnstorerate,0) as blnstorerate, isnull(blninventory,1) as blninventory
FROM            dbo.tblOnlineProducts LEFT OUTER JOIN
                         dbo.tblItemMaster ON dbo.tblOnlineProducts.SoftwareItemID = dbo.tblItemMaster.ItemID where Uniqueid =" & myid & "
ORDER BY Storeproduct"
            Dim _Sqlcmd As Global.System.Data.SqlClient.SqlCommand = New Global.System.Data.SqlClient.SqlCommand(strsql, myConnection)
            Dim _Reader As Global.System.Data.SqlClient.SqlDataReader
            _Reader = _Sqlcmd.ExecuteReader()
            Do While _Reader.Read()
                Me.txtOnlineItemName.Text = _Reader.Item("onlineproduct")
                Me.txtOnlineItemName.Tag = _Reader.Item("UniqueID")
                Me.txtType.Text = _Reader.Item("productType")

                Me.txtStoreproduct.Text = _Reader.Item("Storeproduct")

                Me.chkStoreRate.Checked = _Reader.Item("blnstorerate")
                Me.chkMaintainInventory.Checked = _Reader.Item("blninventory")

            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the selected online product to the store item chosen in txtStoreproduct. Both a
    ''' positive item id and non-empty text are required. Because Or evaluates both sides, the
    ''' ItemData lookup runs even when the text is empty.
    ''' </summary>
    Private Sub btnsavemapping_Click(sender As System.Object, e As System.EventArgs) Handles btnsavemapping.Click
        Try
            If Val(Me.txtStoreproduct.ItemData(Me.txtStoreproduct.SelectedIndex)) <= 0 Or Me.txtStoreproduct.Text = "" Then
                MsgBox("Choose Store product", MsgBoxStyle.Information)
                Me.txtStoreproduct.Focus()
                Exit Sub
            End If
            ' Reads the store item code only for the confirmation prompt; the update itself uses
            ' the numeric ItemID.
            Dim mystore As String = GetTableValue("tblitemmaster", "ItemCode", "where ItemID=" & Val(Me.txtStoreproduct.ItemData(Me.txtStoreproduct.SelectedIndex)))
            Dim strsql As String
            ' SIMPLE products also save the store-rate and inventory flags, each written as 1 when
            ' its box is checked and 0 otherwise. Any other type changes only SoftwareItemID.
            If txtType.Text = "SIMPLE" Then
                strsql = "Update [dbo].[tblOnlineProducts]  set  blnStoreRate =" & IIf(Me.chkStoreRate.CheckState = CheckState.Checked, 1, 0) & ",blninventory=" & IIf(Me.chkMaintainInventory.CheckState = CheckState.Checked, 1, 0) & "  , [SoftwareItemID] =" & Val(Me.txtStoreproduct.ItemData(Me.txtStoreproduct.SelectedIndex)) & "  WHERE UniqueID =" & Val(Me.txtOnlineItemName.Tag)
            Else
                strsql = "Update [dbo].[tblOnlineProducts]  set  [SoftwareItemID] =" & Val(Me.txtStoreproduct.ItemData(Me.txtStoreproduct.SelectedIndex)) & "  WHERE UniqueID =" & Val(Me.txtOnlineItemName.Tag)
            End If
            ' Nothing is written unless the user answers Yes.
            If MsgBox("Do you want to Map " & txtOnlineItemName.Text & " to " & mystore, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cnexecute(strsql, False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' These settings handlers are wired to LostFocus, not to text or selection changes. Each value
    ''' is stored once when focus leaves the control, not on every keystroke.
    ''' </summary>
    Private Sub txtURI_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtURI.LostFocus
        AppSettingsManage("WC_uri", True, Me.txtURI.Text)
    End Sub

    Private Sub txtAdminPanel_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAdminPanel.LostFocus
        AppSettingsManage("WC_adminurl", True, Me.txtAdminPanel.Text)
    End Sub

    Private Sub txtProductPanelURL_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtProductPanelURL.LostFocus
        AppSettingsManage("WC_productURL", True, Me.txtProductPanelURL.Text)
    End Sub

    ''' <summary>
    ''' Whatever GetCheckedItemdata returns for the checked categories is stored as a single value
    ''' under WC_categories.
    ''' </summary>
    Private Sub lstCategories_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstCategories.LostFocus
        AppSettingsManage("WC_categories", True, Me.lstCategories.GetCheckedItemdata())
    End Sub

    ''' <summary>
    ''' Both price-list settings store the ItemData of the selected entry, not its displayed text.
    ''' </summary>
    Private Sub cmbPriceList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPriceList.LostFocus
        AppSettingsManage("WC_regularprice", True, cmbPriceList.ItemData(cmbPriceList.SelectedIndex))
    End Sub

    Private Sub cmbpricelist2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbpricelist2.LostFocus
        AppSettingsManage("WC_saleprice", True, cmbpricelist2.ItemData(cmbpricelist2.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Turning this option on moves the settings tab control to its fourth page (index 3).
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSettings.CheckedChanged
        tabSettings.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Fetches open orders through getJson, stores each new order with its lines, and reloads both
    ''' order grids. It returns at once when no URI has been entered.
    ''' </summary>
    Private Function RefreshOrderTab() As Boolean
        If txtURI.Text = "" Then Exit Function
        Try
            ' The label and the disabled sync button show progress. DoEvents repaints them before
            ' the blocking fetch, and because the button is disabled, a click processed during the
            ' loop's DoEvents calls cannot start another sync from it.
            lblTimeOrder.Text = "Working"
            lblTimeOrder.BackColor = Color.DarkOrange
            btnSyncOrders.Enabled = False
            Application.DoEvents()
            Dim json As String


            Dim pageno As Integer = 1

            While (1)
                ' Requests orders in processing, pending or on-hold status created after one
                ' second past midnight of the chosen from-date, 100 per page. Month and day are
                ' padded with Format "00", so month 3 is sent as "03".
                json = getJson("orders?after=" & Me.dtpFromDate.Value.Year & "-" & Format(Val(Me.dtpFromDate.Value.Month), "00") & "-" & Format(Val(Me.dtpFromDate.Value.Day), "00") & "T00:00:01&status=processing,pending,on-hold&per_page=100&page=" & pageno & "&")
                ' An empty JSON array ends the loop. An empty string skips parsing but still
                ' reaches the page counter.
                If json = "[]" Then Exit While
                If json <> "" Then
                    Dim allOrders As List(Of clsorders) = JsonConvert.DeserializeObject(Of List(Of clsorders))(json)

                    System.Console.WriteLine(allOrders.Count)

                    For i As Long = 0 To (allOrders.Count - 1)
                        Application.DoEvents()
                        Dim thord As clsorders = allOrders(i)

                        ' The first shipping line's title is used as the shipping method. If
                        ' shipping_lines is missing, the exception is swallowed and "UNKNOWN" is
                        ' kept.
                        Dim shipMethod As String = "UNKNOWN"
                        Try
                            If thord.shipping_lines.Count > 0 Then
                                shipMethod = thord.shipping_lines(0).method_title
                            End If
                        Catch ex As Exception

                        End Try

                        ' result starts at 0 (False converted to Long). The notification and the
                        ' line inserts below run only when Cnexecute returns a positive value for
                        ' the order insert.
                        Dim result As Long = False
                        ' Text fields go through QuoteSafe, and amounts go through Val and the
                        ' invariant culture. A total of "12.50" is therefore written as 12.5 with
                        ' a dot on any machine, and an empty total becomes 0. New orders get
                        ' blnprocessedToOrder and blnprocessedToSales set to 0, which puts them in
                        ' the pending grid.
                        result = Cnexecute("  INSERT INTO [dbo].[tblOnlineOrder]            ([Orderid]
                           ,[number]
                           ,[order_key]
                           ,[date_created]
                           ,[date_created_gmt]
                           ,[total]
                           ,[payment_method]
                           ,[payment_method_title]
                           ,[billing_first_name]
                           ,[billing_last_name]
                           ,[billing_company]
                           ,[billing_address_1]
                           ,[billing_address_2]
                           ,[billing_city]
                           ,[billing_state]
                           ,[billing_postcode]
                           ,[billing_country]
                           ,[billing_email]
                           ,[billing_phone]
                           ,[shipping_first_name]
                           ,[shipping_last_name]
                           ,[shipping_company]
                           ,[shipping_address_1]
                           ,[shipping_address_2]
                           ,[shipping_city]
                           ,[shipping_state]
                           ,[shipping_postcode]
                           ,[shipping_country],Shippingcharge,ShippingTitle
                           ,[blnprocessedToOrder]
                           ,[blnprocessedToSales])
                     VALUES
                            (" & thord.id & ",'" & QuoteSafe(thord.number) & "','" & QuoteSafe(thord.order_key) & "','" & QuoteSafe(thord.date_created) & "','" & QuoteSafe(thord.date_created_gmt) & "'," & Val(thord.total).ToString(Globalization.CultureInfo.InvariantCulture) & ",'" & QuoteSafe(thord.payment_method) & "','" & QuoteSafe(thord.payment_method_title) & "','" _
                          & QuoteSafe(thord.billing.first_name) & "','" & QuoteSafe(thord.billing.last_name) & "','" & QuoteSafe(thord.billing.company) & "','" & QuoteSafe(thord.billing.address_1) & "','" & QuoteSafe(thord.billing.address_2) & "','" & QuoteSafe(thord.billing.city) & "','" & QuoteSafe(thord.billing.state) & "','" & QuoteSafe(thord.billing.postcode) & "','" & QuoteSafe(thord.billing.country) & "','" & QuoteSafe(thord.billing.email) & "','" & QuoteSafe(thord.billing.phone) & "','" & QuoteSafe(thord.shipping.first_name) & "','" & QuoteSafe(thord.shipping.last_name) & "','" & QuoteSafe(thord.shipping.company) & "','" & QuoteSafe(thord.shipping.address_1) & "','" & QuoteSafe(thord.shipping.address_2) & "','" & QuoteSafe(thord.shipping.city) & "','" & QuoteSafe(thord.shipping.state) & "','" & QuoteSafe(thord.shipping.postcode) & "','" & QuoteSafe(thord.shipping.country) & "'," & Val(thord.shipping_total).ToString(Globalization.CultureInfo.InvariantCulture) & ",'" & QuoteSafe(shipMethod) & "',0,0)", True)

                        If result > 0 Then NotifyIcon("Hi you have a new Order", thord.billing.first_name & " has made an order. please process it ", 5000)

                        If result > 0 Then
                            ' Each line item is inserted under the same Orderid as its order.
                            ' Product id, variation id and quantity are concatenated as numbers,
                            ' and the price uses the same invariant formatting as the totals.
                            Dim orLines As List(Of LineItem) = thord.line_items
                            For k As Integer = 0 To orLines.Count - 1
                                Dim orLine As LineItem = orLines(k)
                                Cnexecute("INSERT INTO [dbo].[tblOnlineOrderItem]           ([Orderid]           ,[ProductName]           ,[product_id]           ,[variation_id]           ,[quantity]           ,[sku]           ,[price])                VALUES 
                                (" & thord.id & ",'" & QuoteSafe(orLine.name) & "'," & orLine.product_id & "," & orLine.variation_id & "," & orLine.quantity & ",'" & QuoteSafe(orLine.sku) & "'," & Val(orLine.price).ToString(Globalization.CultureInfo.InvariantCulture) & ")", False)

                            Next

                        End If
                    Next
                End If
                pageno = pageno + 1
                If pageno > 1 Then Exit While
            End While


            ' Orders not yet turned into sales (blnprocessedToSales 0) fill the pending grid,
            ' ordered by creation date and then by order number.
            loadcontrol(Me.dgvPendingOrders, "SELECT        TOP (100) PERCENT Orderid, date_created as OrderDate, Number as OrderNo, total as BillAmount, payment_method +'/' + ShippingTitle as Payment, billing_email as Email, billing_phone as MobileNo, shipping_first_name + ' ' + shipping_last_name AS Party, shipping_postcode as PinCode
FROM            dbo.tblOnlineOrder where blnprocessedToSales=0
ORDER BY date_created,Number", False, False, True, True)
            ' Two button columns are appended after the data columns. With
            ' UseColumnTextForButtonValue, every row shows the column's Text, so the buttons can
            ' only be told apart by their column.
            Dim btnCol1 As New DataGridViewButtonColumn()
            With btnCol1
                .Width = 100
                .UseColumnTextForButtonValue = True
                .Text = "View Order"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .CellTemplate.Style.BackColor = System.Drawing.Color.CadetBlue

                Me.dgvPendingOrders.Columns.Insert(Me.dgvPendingOrders.ColumnCount, btnCol1)

            End With

            Dim btnCol2 As New DataGridViewButtonColumn()
            With btnCol2
                .Width = 100

                .UseColumnTextForButtonValue = True
                .Text = "Sales"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .CellTemplate.Style.BackColor = System.Drawing.Color.CadetBlue

                Me.dgvPendingOrders.Columns.Insert(Me.dgvPendingOrders.ColumnCount, btnCol2)


            End With


            ' Orders already moved to sales fill the second grid, which gets a single Sales button
            ' column.
            loadcontrol(Me.dgvprocessedOrders, "SELECT        TOP (100) PERCENT Orderid, date_created as OrderDate, Number as OrderNo, total as BillAmount, payment_method +'/' + ShippingTitle as Payment, billing_email as Email, billing_phone as MobileNo, shipping_first_name + ' ' + shipping_last_name AS Party, shipping_postcode as PinCode
FROM            dbo.tblOnlineOrder where blnprocessedToSales=1
ORDER BY date_created", False, False, True, True)
            Dim btnCol As New DataGridViewButtonColumn()
            With btnCol
                .Width = 100

                .UseColumnTextForButtonValue = True
                .Text = "Sales"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .CellTemplate.Style.BackColor = System.Drawing.Color.CadetBlue

                Me.dgvprocessedOrders.Columns.Insert(Me.dgvprocessedOrders.ColumnCount, btnCol)

            End With

            btnSyncOrders.Enabled = True
            Me.Cursor = Cursors.Default

            ' The finish time is kept in MlastExeCuteTimeOrder and shown on the label.
            MlastExeCuteTimeOrder = Now.ToLocalTime
            lblTimeOrder.Text = "Last refresh on: " & Now.ToLocalTime()
            lblTimeOrder.BackColor = Color.DarkGray
            lblError.Text = "Order fetch Over !"

        Catch ex As Exception

            ' On failure the button and cursor are restored and the message is shown in both
            ' labels. Orders inserted before the error stay in the tables.
            lblTimeOrder.BackColor = Color.DarkGray
            btnSyncOrders.Enabled = True
            lblTimeOrder.Text = "Error" & ex.Message
            lblError.Text = ex.Message
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a SQL string literal; for example,
    ''' it's becomes it''s.
    ''' </summary>
    Private Function QuoteSafe(value As String) As String
        Return Replace(value, "'", "''")
    End Function

End Class
