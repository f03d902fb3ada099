Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports System.Drawing.Imaging


Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

    Private Sub frmOnlineIntegration2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On Error Resume Next covers the whole load: any statement that raises an error is
        ' skipped and the next one runs. This lets the CREATE TABLE and ALTER TABLE statements
        ' below run on every load. Once the tables and columns exist, those statements fail, and
        ' the rest of the setup still happens.
        On Error Resume Next
        ' Without the Estorebiz feature, a message is shown, mblntrial is set and MRegisteredKeys
        ' is cleared. Loading still continues after this.
        If SoftwareFEatures.Estorebiz = False Then
            MsgBox("Kindly upgrade to premium version to use this feature", MsgBoxStyle.Critical)
            mblntrial = True
            MRegisteredKeys = ""
        End If
        If SoftwareFEatures.Estorebiz = True Then
            ' InStr returns a position greater than 0 when DCSApp.serverCDKEY occurs anywhere
            ' inside MRegisteredKeys. In that case mblntrial is set to True.
            If InStr(MRegisteredKeys, DCSApp.serverCDKEY) > 0 Then
                mblntrial = True
            End If
        End If
        ' The connection only gets its connection string here and is not opened in this handler.
        connection = New SqlConnection

        connection.ConnectionString = My.Settings.ConnectionString

        Dim mcon As New sqlControl
        ' The from-date defaults to one day before the application date, not today.
        dtpFromDate.Value = DCSApp.AppDate.AddDays(-1)
        mcon.ShowExceptionAutomatically = False
        ' The statements below run on every load. When a table already exists, its CREATE fails
        ' and the error is skipped. Automatic exception display is switched off first so these
        ' expected failures show nothing.
        mcon.Execute("CREATE TABLE [dbo].[tblOnlineProducts](    [UniqueID] [numeric](18, 0) IDENTITY(1, 1) Not NULL," & vbTab & "[ProductName] [varchar](max) NULL,    [ProductType] [varchar](50) NULL,    [VariationIDS] [varchar](max) NULL,    [OnlineresponseID] [numeric](18, 0) NULL,    [SoftwareItemID] [numeric](18, 0) NULL,    [BlnUploaded] [numeric](18, 0) NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]")
        ' Runs after the CREATE above. On a database where blnStoreRate and blninventory already
        ' exist, SQL Server rejects the duplicate columns and the error is skipped.
        mcon.Execute("ALTER TABLE dbo.tblOnlineProducts ADD     blnStoreRate numeric(18, 0) NULL,    blninventory numeric(18, 0) NULL ")
        ' Orderid is the clustered primary key, so each web order ID can be stored only once in
        ' tblOnlineOrder.
        mcon.Execute("CREATE TABLE [dbo].[tblOnlineOrder](" & vbLf _
                     & "    [Orderid] [numeric](18, 0) Not NULL," & vbLf _
                     & "    [Number] varchar(100) NULL," & vbLf _
                     & "    [order_key] [varchar](50) NULL," & vbLf _
                     & "    [date_created] [DateTime] NULL," & vbLf _
                     & "    [date_created_gmt] [DateTime] NULL," & vbLf _
                     & "    [total] [float] NULL," & vbLf _
                     & "    [payment_method] [varchar](50) NULL," & vbLf _
                     & "    [payment_method_title] [varchar](50) NULL," & vbLf _
                     & "    [billing_first_name] [varchar](500) NULL," & vbLf _
                     & "    [billing_last_name] [varchar](500) NULL," & vbLf _
                     & "    [billing_company] [varchar](500) NULL," & vbLf _
                     & "    [billing_address_1] [varchar](500) NULL," & vbLf _
                     & "    [billing_address_2] [varchar](500) NULL," & vbLf _
                     & "    [billing_city] [varchar](50) NULL," & vbLf _
                     & "    [billing_state] [varchar](50) NULL," & vbLf _
                     & "    [billing_postcode] [varchar](50) NULL," & vbLf _
                     & "    [billing_country] [varchar](50) NULL," & vbLf _
                     & "    [billing_email] [varchar](50) NULL," & vbLf _
                     & "    [billing_phone] [varchar](50) NULL," & vbLf _
                     & "    [shipping_first_name] [varchar](500) NULL," & vbLf _
                     & "    [shipping_last_name] [varchar](500) NULL," & vbLf _
                     & "    [shipping_company] [varchar](500) NULL," & vbLf _
                     & "    [shipping_address_1] [varchar](500) NULL," & vbLf _
                     & "    [shipping_address_2] [varchar](500) NULL," & vbLf _
                     & "    [shipping_city] [varchar](500) NULL," & vbLf _
                     & "    [shipping_state] [varchar](50) NULL," & vbLf _
                     & "    [shipping_postcode] [varchar](50) NULL," & vbLf _
                     & "    [shipping_country] [varchar](50) NULL," & vbLf _
                     & "    [blnprocessedToOrder] [numeric](18, 0) NULL," & vbLf _
                     & "    [blnprocessedToSales] [numeric](18, 0) NULL," & vbLf _
                     & " Constraint [PK_tblOnlineOrder] PRIMARY KEY CLUSTERED " & vbLf _
                     & "(" & vbLf _
                     & vbTab & "[Orderid] Asc" & vbLf _
                     & ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & vbLf _
                     & ") ON [PRIMARY]")
        ' The shipping columns are added separately after the CREATE. This gives tables created by
        ' the statement above these columns, and existing tables get them too.
        mcon.Execute("alter TABLE [dbo].[tblOnlineOrder] add ShippingTitle varchar(100)")
        mcon.Execute("alter TABLE [dbo].[tblOnlineOrder] add Shippingcharge float")
        ' Order lines have no key of their own. They are tied to tblOnlineOrder only through the
        ' nullable Orderid column.
        mcon.Execute("   CREATE TABLE [dbo].[tblOnlineOrderItem](" & vbLf _
                     & "    [Orderid] [numeric](18, 0) NULL," & vbLf _
                     & "    [ProductName] [varchar](200) NULL," & vbLf _
                     & "    [product_id] [numeric](18, 0) NULL," & vbLf _
                     & "    [variation_id] [numeric](18, 0) NULL," & vbLf _
                     & "    [quantity] [float] NULL," & vbLf _
                     & "    [sku] [varchar](200) NULL," & vbLf _
                     & "    [price] [float] NULL" & vbLf _
                     & ") ON [PRIMARY]")
        ' Fills the category list, cost centres and sales voucher types. Saved selections are
        ' applied to these further down, so these loads must come first.
        loadcontrol(lstCategories, "select CategoryID,Category from tblCategories order by Category", False, False, False, False)
        loadcontrol(cbocostCentre, "select CCID,CCName from tblCostcentre Order by CCname", False, False, False, False)
        loadcontrol(cboSalesVchtype, "select vchtypeID,vchtype from tblvchtype where parentid=1 Order by vchtype", False, False, False, False)

        Dim mwinstyle As New mdlMain.WindowStyles
        mwinstyle.changewindowColor(Me, tlpitemmaping)

        txtAdminPanel.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.isTextBox
        txtcashbackurl.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.isTextBox
        txtProductPanelURL.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.isTextBox
        txtURI.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.isTextBox

        'Load pricelist to the dropdowns/controls

        cmbPriceList.AddItem(DCSApp.Pricelist(0, 0), 1, "", -1)
        ' Row 0 of DCSApp.Pricelist is always added with value 1. Rows 1 to 5 are added, with
        ' values 2 to 6, only when column 2 of the row is positive. Val gives 0 for blank or
        ' non-numeric text, so those rows are left out. Example: if only rows 0 and 3 qualify, the
        ' list holds values 1 and 4.
        If Val(DCSApp.Pricelist(1, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(1, 0), 2, "", -1)
        End If
        If Val(DCSApp.Pricelist(2, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(2, 0), 3, "", -1)
        End If
        If Val(DCSApp.Pricelist(3, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(3, 0), 4, "", -1)
        End If

        If Val(DCSApp.Pricelist(4, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(4, 0), 5, "", -1)
        End If

        If Val(DCSApp.Pricelist(5, 2)) > 0 Then
            cmbPriceList.AddItem(DCSApp.Pricelist(5, 0), 6, "", -1)
        End If
        ' Selects the first entry as a fallback before the saved regular-price choice is applied.
        cmbPriceList.SelectedIndex = 0

        'END PRICELIST

        cmbpricelist2.AddItem(DCSApp.Pricelist(0, 0), 1, "", -1)
        If Val(DCSApp.Pricelist(1, 2)) > 0 Then
            cmbpricelist2.AddItem(DCSApp.Pricelist(1, 0), 2, "", -1)
        End If
        If Val(DCSApp.Pricelist(2, 2)) > 0 Then
            cmbpricelist2.AddItem(DCSApp.Pricelist(2, 0), 3, "", -1)
        End If
        If Val(DCSApp.Pricelist(3, 2)) > 0 Then
            cmbpricelist2.AddItem(DCSApp.Pricelist(3, 0), 4, "", -1)
        End If

        If Val(DCSApp.Pricelist(4, 2)) > 0 Then
            cmbpricelist2.AddItem(DCSApp.Pricelist(4, 0), 5, "", -1)
        End If

        If Val(DCSApp.Pricelist(5, 2)) > 0 Then
            cmbpricelist2.AddItem(DCSApp.Pricelist(5, 0), 6, "", -1)
        End If
        cmbpricelist2.SelectedIndex = 0

        ' These settings are applied again after loadcontrol, so the control always ends with
        ' SuggestAppend over ListItems. The Tag is set to "Loaded" between the two.
        txtStoreproduct.AutoCompleteSource = AutoCompleteSource.ListItems
        txtStoreproduct.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        loadcontrol(txtStoreproduct, "select itemid,ItemCode,ItemName from tblItemMaster where activestatus=1 Order by itemcode", False, False, False, False)
        txtStoreproduct.Tag = "Loaded"
        txtStoreproduct.AutoCompleteSource = AutoCompleteSource.ListItems
        txtStoreproduct.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        ' The second argument is False for these reads. txtcashbackurl_TextChanged passes True
        ' along with the text to store under WC_cashBackURL. The request strings passed to getJson
        ' and POSTJson each end in ? or &. That fits this default template, where consumer_key
        ' follows <REQUESTKEY> with no separator.
        txtURI.Text = AppSettingsManage("WC_uri", False, "https://demo.webstore.example/wp-json/wc/v3/<REQUESTKEY>" _
                                    & "consumer_key=<CONSUMER_KEY>&" _
                                    & "consumer_secret=<CONSUMER_SECRET>")
        txtProductPanelURL.Text = AppSettingsManage("WC_productURL", False, "https://demo.webstore.example/wp-admin<POSTCMD>")
        txtAdminPanel.Text = AppSettingsManage("WC_adminurl", False, "https://demo.webstore.example/wp-admin")
        ' Assigning Text raises txtcashbackurl_TextChanged when the value differs from the current
        ' text. That handler then writes the value straight back through AppSettingsManage.
        txtcashbackurl.Text = AppSettingsManage("WC_cashBackURL", False, txtcashbackurl.Text)
        Dim mCats As String = AppSettingsManage("WC_categories", False, "")
        lstCategories.SelectItem(mCats, False)
        ' The regular price defaults to value 6 and the sale price to value 1. These match the
        ' item values given to the price-list entries above.
        Dim mRegularPrice As Integer = Val(AppSettingsManage("WC_regularprice", False, 6))
        ' There is no Val here, so the stored text is converted implicitly. If that conversion
        ' fails, the error is skipped and mSalePrice keeps 0.
        Dim mSalePrice As Integer = AppSettingsManage("WC_saleprice", False, 1)
        cmbPriceList.SelectItem(mRegularPrice)
        cmbpricelist2.SelectItem(mSalePrice)
        Dim mDefccid As Integer = Val(AppSettingsManage("WC_DefCCID", False, 1))
        Dim mDefSaleVch As Integer = AppSettingsManage("WC_DefsaleVchtypeID", False, 1)
        cbocostCentre.SelectItem(mDefccid)
        cboSalesVchtype.SelectItem(mDefSaleVch)
        ' Only a stored value of exactly 1 checks the box. Any other value, including blank,
        ' leaves it unchecked. The default is 1.
        chkAutoSynchStock.CheckState = IIf(Val(AppSettingsManage("WC_autoSyncStock", False, 1)) = 1, CheckState.Checked, CheckState.Unchecked)
        chkAutoSynchOrders.CheckState = IIf(Val(AppSettingsManage("WC_autoSyncOrders", False, 1)) = 1, CheckState.Checked, CheckState.Unchecked)
        ' Default intervals are 60 for stock and 10 for orders. Val makes non-numeric stored text
        ' show as 0.
        txtStockTimeInterval.Text = Val(AppSettingsManage("WC_StockTimeInterval", False, Val(60)))
        txtOrderTimeInterval.Text = Val(AppSettingsManage("WC_OrderTimeInterval", False, Val(10)))
        tlpOrdersHeading.BackColor = My.Settings.MyContrastColor
        tlpProcessedOrders.BackColor = My.Settings.MyContrastColor
        ' Both timer handlers are called once directly, passing Nothing for sender and e, so their
        ' work also happens at load. They must not depend on those arguments.
        TimerOrder_Tick(Nothing, Nothing)
        Timerstock_Tick(Nothing, Nothing)
        txtLog.Visible = True
    End Sub

    ''' <summary>
    ''' Pulls the web store's products page by page and records each one locally through the
    ''' insertupdate helpers, with False passed as their last argument.
    ''' </summary>
    Private Sub btnDownloadItems_Click(sender As Object, e As EventArgs) Handles btnDownloadItems.Click
        Me.Cursor = Cursors.AppStarting
        Dim categoryjson As String = ""
        Try
        Catch ex As Exception
            lblError.Text = ex.Message
        End Try
        Try

            Dim jsonstring As String
            ' Reads at most 100 pages of 100 products, so at most 10,000 products. A page of "[]"
            ' ends the loop early. An empty string skips only that page. Example: 250 products
            ' fill pages 1 to 3, and page 4 returns "[]".
            For pagecount As Integer = 1 To 100
                jsonstring = getJson("products?per_page=100&page=" & pagecount & "&")
                If jsonstring = "[]" Then Exit For
                If jsonstring <> "" Then


                    Dim objProducts As List(Of clsProductMain)
                    ' Any exception from here on, such as a response that does not parse, ends the
                    ' whole download at the outer Catch. The message then goes to lblError and no
                    ' DONE box is shown.
                    objProducts = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of clsProductMain))(jsonstring)
                    Console.WriteLine(objProducts.Count)
                    For i As Long = 0 To objProducts.Count - 1
                        Dim cproduct As clsProductMain
                        cproduct = objProducts(i)
                        Console.WriteLine(cproduct.name)
                        lblError.Text = cproduct.name

                        ' The type is upper-cased, so "simple" and "SIMPLE" match alike. Types
                        ' other than SIMPLE and VARIABLE are passed over.
                        Select Case cproduct.type.ToUpper

                            Case "SIMPLE"
                                'insert to tblOnlineProducts,.related to 0
                                insertupdateOnlineProductstoLocal(cproduct, 0, False)
                            Case "VARIABLE"
                                'insert the parent to tblOnlineproducts and then its variations
                                insertupdateOnlineProductstoLocal(cproduct, 0, False)
                                'get the variaitons and add them to local items,
                                Dim vartion As String = getJson("products/" & cproduct.id & "/variations?")
                                Dim variations As List(Of clsProductMain)
                                ' If the variations request returns an empty string, this yields
                                ' Nothing. Reading Count then throws, and the outer Catch stops
                                ' the entire download.
                                variations = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of clsProductMain))(vartion)
                                Console.WriteLine(variations.Count)
                                For jcount As Integer = 0 To variations.Count - 1
                                    Dim varproduct As clsProductMain = variations(jcount)
                                    ' Each variation is stored with its parent's id and name. The
                                    ' parent itself was stored just before with 0.
                                    insertupdateOnlinevariationstoLocal(varproduct, cproduct.id, cproduct.name, False)
                                Next

                            Case Else
                        End Select
                    Next

                End If
            Next
            Me.Cursor = Cursors.Default
            MsgBox("DONE")
        Catch ex As Exception
            lblError.Text = ex.Message
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Uploads local categories and then manufacturers to the web store. Each returned online ID is
    ''' written back to its local row.
    ''' </summary>
    Private Sub btnUploadAllCategories_Click(sender As Object, e As EventArgs) Handles btnUploadAllCategories.Click
        Me.Cursor = Cursors.AppStarting
        btnUploadAllCategories.Enabled = False
        Dim categoryjson As String = ""

        Dim conSql As New SqlConnection
        Dim sqlComm As SqlCommand
        Dim sqlRd As SqlDataReader
        ' If the connection fails, the button is re-enabled and nothing is uploaded.
        Try
            conSql.ConnectionString = My.Settings.ConnectionString
            conSql.Open()
        Catch ex As Exception
            MsgBox("Unable to establish connection to Accrypt server. Please check if sql server is started or not." & vbCrLf & ex.Message, MsgBoxStyle.Information)
            btnUploadAllCategories.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try


        Try
            ' Only categories whose onlinecategoryID is NULL or 0 are picked, meaning those not
            ' uploaded yet. TOP (1000) caps one click at 1000 categories. A repeated click
            ' continues with the rest, because uploaded rows get their ID set below.
            categoryjson = "SELECT TOP (1000) [CategoryID]" _
                                    & "       ,[Category]" _
                                    & "      ,[Remarks]" _
                                    & "   from   [tblCategories] where isnull(onlinecategoryID,0) = 0 Order by Category"
        Catch ex As Exception
            lblError.Text = ex.Message
        End Try

        sqlComm = New SqlCommand(categoryjson, conSql)
        sqlRd = sqlComm.ExecuteReader
        Try

            Dim jsonstring As String = ""
            While sqlRd.Read
                ' Each category is serialized as a one-element list and posted on its own, so one
                ' slow category only delays that request.
                Dim lstCategories As New List(Of clsNewcategory)
                Dim mreply As New clsNewcategory

                ' Name, slug and description all take the local category text. parent 0 makes each
                ' one a top-level category.
                lstCategories.Add(New clsNewcategory With {.name = sqlRd!Category,
                                                           .slug = sqlRd!Category, .display = "default",
                                                           .parent = 0,
                                                           .description = sqlRd!Category
                                                           })
                lblError.Text = "Uploading category " & sqlRd!Category
                jsonstring = Newtonsoft.Json.JsonConvert.SerializeObject(lstCategories)
                Dim responsejson As String = ""

                responsejson = POSTJson("products/categories?", jsonstring)
                lblError.Text = responsejson
                If responsejson <> "" Then


                    Dim objResponse As clsNewcategory = Newtonsoft.Json.JsonConvert.DeserializeObject(Of clsNewcategory)(responsejson)
                    ' Storing the returned ID excludes this category from the next upload. Val
                    ' turns a missing or non-numeric id into 0, which leaves the row eligible
                    ' again.
                    Dim wcCategoryid As Long = Val(objResponse.id)
                    Cnexecute("update tblcategories set onlinecategoryID=" & Val(wcCategoryid) & " where categoryID=" & Val(sqlRd!CategoryID), False)
                Else
                    txtLog.Text = txtLog.Text & vbCrLf & " Not response From web for posting " & sqlRd!Category
                End If
            End While

        Catch ex As Exception
            ' A failure stops the category loop but does not skip the manufacturer upload below.
            txtLog.Text = txtLog.Text & vbCrLf & "CATEGORY UPLOAD ERROR " & ex.Message
            lblError.Text = ex.Message

            btnUploadAllCategories.Enabled = True
        End Try
        ' The button stays disabled for the manufacturer phase, whatever the category phase ended
        ' with.
        btnUploadAllCategories.Enabled = False
        ' Manufacturers without an onlinemnfid are uploaded as product tags.
        categoryjson = "Select * from tblManufacturer Where isnull(onlinemnfid,0) = 0 Order by mnfName"


        Dim sqlRdmnf As SqlDataReader
        Dim sqlCommmnf As SqlCommand = New SqlCommand(categoryjson, conSql)
        ' The category reader is closed before the second reader opens on the same connection. A
        ' SqlConnection without multiple active result sets allows only one open reader.
        sqlRd.Close()
        sqlRdmnf = sqlCommmnf.ExecuteReader
        Try
            While sqlRdmnf.Read

                Dim lsttags As New List(Of clsNewtags)
                Dim mreplytags As New clsNewtags
                ' The tag's name and slug are both the manufacturer name.
                lsttags.Add(New clsNewtags With {.name = sqlRdmnf!mnfName, .slug = sqlRdmnf!mnfName})
                lblError.Text = "Uploading manufacturer as tags" & sqlRdmnf!Mnfname
                Dim jsonstringtags As String = Newtonsoft.Json.JsonConvert.SerializeObject(lsttags)
                Dim responsejsontag As String = ""

                responsejsontag = POSTJson("products/tags?", jsonstringtags)
                lblError.Text = responsejsontag
                If responsejsontag <> "" Then

                    Dim objResponse As clsNewtags = Newtonsoft.Json.JsonConvert.DeserializeObject(Of clsNewtags)(responsejsontag)
                    Dim wcbrandid As Long = Val(objResponse.id)

                    ' The returned tag ID marks the manufacturer as uploaded, the same way
                    ' categories are marked.
                    Cnexecute("update tblmanufacturer set onlineMnfID=" & Val(wcbrandid) & " where mnfID=" & Val(sqlRdmnf!mnfID), False)

                End If
            End While
            ' The connection is disposed only here, after both phases have run through.
            conSql.Dispose()
            btnUploadAllCategories.Enabled = True
            Me.Cursor = Cursors.Default

            MsgBox("categories and manufacturers uploaded. please check the same in web control panel", MsgBoxStyle.Information)
        Catch ex As Exception
            txtLog.Text = txtLog.Text & vbCrLf & "MANUFACTURER UPLOAD  ERROR " & ex.Message
            btnUploadAllCategories.Enabled = True
            lblError.Text = ex.Message
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The three radio buttons act as tabs: orders opens page 0, item mapping page 1 and settings
    ''' page 2.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles rbtItemMapping.Click
        tabSettings.SelectedIndex = 1
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles rbtOrder.Click
        tabSettings.SelectedIndex = 0
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles rbtSettings.Click
        tabSettings.SelectedIndex = 2
    End Sub

    Private Sub rbtproducts_CheckedChanged(sender As Object, e As EventArgs) Handles rbtproducts.Click

    End Sub

    Private Sub rbtDashBoard_CheckedChanged(sender As Object, e As EventArgs) Handles rbtDashBoard.Click

    End Sub

    ''' <summary>
    ''' Every lblError update pumps the message queue, so the label repaints during long loops on
    ''' the UI thread. Queued input, such as another button click, can run inside those loops at
    ''' that point. The upload handler disables its button while it runs.
    ''' </summary>
    Private Sub lblError_TextChanged(sender As Object, e As EventArgs) Handles lblError.TextChanged
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Every edit is saved at once. This also runs when the load handler assigns the stored value.
    ''' </summary>
    Private Sub txtcashbackurl_TextChanged(sender As Object, e As EventArgs) Handles txtcashbackurl.TextChanged
        AppSettingsManage("WC_cashBackURL", True, txtcashbackurl.Text)
    End Sub

    ''' <summary>
    ''' Starts a stock sync unless bgwStock is already busy. If it is busy, the click does nothing.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles btnSyncStock.Click
        Try
            ' The style adds OkCancel (1) and AbortRetryIgnore (2) to give 3, which is the
            ' YesNoCancel button set. That is why the answer can be Yes, No or Cancel.
            Dim msgresult As MsgBoxResult = MsgBox("Software is configured for day today stock updation. Choose " & vbCrLf _
                                                   & "[YES] for fast stock synch," & vbCrLf _
                                                   & "[NO] for Complete Stock Synch (Time Consuming), " & vbCrLf _
                                                   & "[Cancel to cancel stock synch]]", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore)


            ' No runs SyncStockQty(True), the complete sync. Yes runs SyncStockQty(False), the
            ' fast one.
            If msgresult = MsgBoxResult.No Then
                If bgwStock.IsBusy = False Then SyncStockQty(True)
            ElseIf msgresult = MsgBoxResult.Yes Then
                If bgwStock.IsBusy = False Then SyncStockQty(False)
            ElseIf msgresult = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
