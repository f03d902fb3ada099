' Uploads active local items to an online product endpoint as JSON and records each product the
' endpoint creates in tblOnlineProducts, so later runs skip it. The upload button queries SQL
' Server for eligible items and takes two prices from the selected price lists. It serializes one
' clsProductMain per item and passes it to POSTJson, which fills the <REQUESTKEY> placeholder in
' txtURI and calls SendRequest. A non-empty reply is deserialized and handed to
' insertupdateOnlineProductstoLocal, which writes through the class-level connection. getresponse
' and SendRequest report failures into txtLog and lblError instead of throwing, and then return
' Nothing.
Imports System.Net
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Performs a plain GET on the given URL and returns the whole response body as text. If
    ''' creating the request, getting the response or reading it throws, the message goes to txtLog
    ''' and lblError and the function falls off its end, so the caller receives Nothing.
    ''' </summary>
    Public Function getresponse(url As String) As String


        Try
            Dim request As HttpWebRequest = WebRequest.Create(url)
            Dim response As HttpWebResponse = request.GetResponse()

            Dim reader As StreamReader = New StreamReader(response.GetResponseStream)
            Dim resstring As String = reader.ReadToEnd()
            Return resstring
        Catch ex As Exception
            txtLog.Text += vbCrLf + "GET RESPONSE ERROR " + ex.Message
            lblError.Text = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Sends jsonDataBytes as the body of a request with the given method and content type, then
    ''' reads the reply to a string. On any exception it logs to txtLog and lblError and returns
    ''' Nothing, which callers comparing with "" treat as an empty reply.
    ''' </summary>
    Private Function SendRequest(uri As Uri, jsonDataBytes As Byte(), contentType As String, method As String) As String
        Try
            Dim request As WebRequest = WebRequest.Create(uri)


            ' These ServicePointManager settings are process-wide, so they also apply to every
            ' later request made anywhere in the application, not just this one.
            System.Net.ServicePointManager.UseNagleAlgorithm = False
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            ' ContentLength must be set before GetRequestStream is called, because the body length
            ' is fixed once the stream is opened.
            request.ContentLength = jsonDataBytes.Length
            request.ContentType = contentType
            request.Method = method
            Dim responseString As String
            Using requestStream = request.GetRequestStream()
                'Write JSON byte[] into a Stream
                requestStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                requestStream.Close()
                ' The response is only requested after the whole body has been written and the
                ' request stream closed.
                Using responseStream = request.GetResponse().GetResponseStream()

                    Using reader As StreamReader = New StreamReader(responseStream)

                        responseString = reader.ReadToEnd()


                    End Using
                End Using
            End Using
            Return responseString
        Catch ex As Exception
            txtLog.Text += vbCrLf + "SEND REQUEST ERROR " + ex.Message
            lblError.Text = ex.Message
        End Try
    End Function
    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Uploads every eligible item that has no row in tblOnlineProducts yet, one POST per item, and
    ''' then stores the online id it gets back. The local connection declared here shadows the
    ''' class-level connection used by the insert/update helpers.
    ''' </summary>
    Private Sub btnUploadAllItems_Click(sender As Object, e As EventArgs) Handles btnUploadAllItems.Click
        Me.Cursor = Cursors.AppStarting
        btnUploadAllItems.Enabled = False
        ' DoEvents lets the disabled button and the changed cursor repaint before the long
        ' blocking loop starts.
        Application.DoEvents()
        Dim connection As New SqlConnection

        connection.ConnectionString = My.Settings.ConnectionString
        connection.Open()
        Dim sql = ""
        Try
            Dim strCond = ""
            Dim strCategoryIDS = ""
            ' The checked category ids are placed verbatim inside in(...). An empty result adds no
            ' category filter, so every category qualifies.
            strCategoryIDS = lstCategories.GetCheckedItemdata
            If strCategoryIDS <> "" Then
                strCond = " and tblItemMaster.categoryID in(" + strCategoryIDS + ")"
            End If
            ' Items qualify only if they have a unit with NoOfUnit <= 1, are active, are absent
            ' from tblOnlineProducts by SoftwareItemID, and have a non-null, non-negative online
            ' category and manufacturer id, because isnull(...,-1)>=0 rejects NULL. GROUP BY folds
            ' several tblItemStock rows of one item into a single row: the highest MRP and Srate
            ' values and the summed PieceQty.
            sql = "SELECT DISTINCT 
                         TOP (100) PERCENT dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.CategoryID, dbo.tblItemMaster.Description, dbo.tblItemMaster.UPC, dbo.tblHSNCode.HSNCODE, 
                         dbo.tblTaxClass.RateInclusive, dbo.tblTaxClass.RateInclusivePurchase, dbo.tblTaxClass.blnCessOnTax, dbo.tblTaxClass.CGSTTaxPer, dbo.tblTaxClass.SGSTTaxPer, dbo.tblTaxClass.IGSTTaxPer, dbo.tblTaxClass.VAT, 
                         dbo.tblTaxClass.FloodCessPer, dbo.tblProductGroup.PGName, dbo.tblUnit.UnitName, dbo.tblUnit.DefaultUnitName, dbo.tblCategories.onlineCategoryID, dbo.tblCategories.Category, dbo.tblManufacturer.MnfID, 
                         dbo.tblManufacturer.onlineMnfID, dbo.tblManufacturer.MnfName, dbo.tblItemMaster.ProductTypeID, dbo.tblItemMaster.ActiveStatus, dbo.tblItemMaster.Rack, MAX(dbo.tblItemStock.MRP) AS MRP, MAX(dbo.tblItemStock.Srate1) 
                         AS Srate1, MAX(dbo.tblItemStock.Srate2) AS Srate2, MAX(dbo.tblItemStock.Srate3) AS Srate3, MAX(dbo.tblItemStock.Srate4) AS Srate4, MAX(dbo.tblItemStock.Srate5) AS Srate5, SUM(dbo.tblItemStock.PieceQty) AS PieceQty, 
                         dbo.tblItemMaster.PLUNo
FROM            dbo.tblItemMaster INNER JOIN
                         dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
                         dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN
                         dbo.tblUnit ON dbo.tblItemMaster.UNITID = dbo.tblUnit.UnitID INNER JOIN
                         dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN
                         dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN
                         dbo.tblTaxClass ON dbo.tblHSNCode.TaxClassID = dbo.tblTaxClass.TaxClassID INNER JOIN
                         dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID
WHERE        (dbo.tblUnit.NoOfUnit <=1) " + strCond + " and (NOT (dbo.tblItemMaster.ItemID IN
                             (SELECT        SoftwareItemID
                               FROM            dbo.tblOnlineProducts))) AND (dbo.tblItemMaster.ActiveStatus = 1) and (isnull(OnlinecategoryID,-1)>=0) and (isnull(OnlineMnfID,-1)>=0)
GROUP BY dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.CategoryID, dbo.tblItemMaster.Description, dbo.tblItemMaster.UPC, dbo.tblHSNCode.HSNCODE, 
                         dbo.tblTaxClass.RateInclusive, dbo.tblTaxClass.RateInclusivePurchase, dbo.tblTaxClass.blnCessOnTax, dbo.tblTaxClass.CGSTTaxPer, dbo.tblTaxClass.SGSTTaxPer, dbo.tblTaxClass.IGSTTaxPer, dbo.tblTaxClass.VAT, 
                         dbo.tblTaxClass.FloodCessPer, dbo.tblProductGroup.PGName, dbo.tblUnit.UnitName, dbo.tblUnit.DefaultUnitName, dbo.tblCategories.onlineCategoryID, dbo.tblCategories.Category, dbo.tblManufacturer.MnfID, 
                         dbo.tblManufacturer.onlineMnfID, dbo.tblManufacturer.MnfName, dbo.tblItemMaster.ProductTypeID, dbo.tblItemMaster.ActiveStatus, dbo.tblItemMaster.Rack, dbo.tblItemMaster.PLUNo ORDER BY dbo.tblItemMaster.ItemName"
            Dim Command As New SqlCommand(sql, connection)
            Dim DR As SqlDataReader
            DR = Command.ExecuteReader
            Dim Jsondata As String = ""
            Dim cntr As Integer = 1
            Do While DR.Read
                lblError.Text = "uploading item " & DR("itemname") & cntr.ToString
                Dim jsonobj As New clsProductMain
                Dim RegularPrice As Double = 0
                Dim SalePrice As Double = 0

                cntr += 1
                ' The price-list item data picks the regular price column: 1 to 5 map to SRATE1 to
                ' SRATE5 and 6 maps to MRP. Any other value leaves the price at 0, and the item
                ' then fails the check below.
                Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex)
                    Case 1
                        RegularPrice = Val(DR("SRATE1"))
                    Case 2
                        RegularPrice = Val(DR("SRATE2"))
                    Case 3
                        RegularPrice = Val(DR("SRATE3"))

                    Case 4
                        RegularPrice = Val(DR("SRATE4"))
                    Case 5
                        RegularPrice = Val(DR("SRATE5"))
                    Case 6
                        RegularPrice = Val(DR("MRP"))
                End Select
                ' The second price list chooses the sale price with the same 1 to 6 mapping.
                Select Case cmbpricelist2.ItemData(cmbpricelist2.SelectedIndex)
                    Case 1
                        SalePrice = Val(DR("SRATE1"))
                    Case 2
                        SalePrice = Val(DR("SRATE2"))
                    Case 3
                        SalePrice = Val(DR("SRATE3"))

                    Case 4
                        SalePrice = Val(DR("SRATE4"))
                    Case 5
                        SalePrice = Val(DR("SRATE5"))
                    Case 6
                        SalePrice = Val(DR("MRP"))
                End Select
                ' Both prices must be positive. For example, regular 120 and sale 0 sends nothing
                ' and writes a "Not able to upload" line with both values to the log.
                If RegularPrice > 0 And SalePrice > 0 Then
                    jsonobj = New clsProductMain

                    With jsonobj
                        .slug = DR("itemname").ToString
                        .name = DR("ItemCode").ToString
                        .catalog_visibility = "visible"

                        ' The four timestamps all come from dtpFromDate at time 00:00:01. Month 3
                        ' and day 5 are zero-padded to give "-03-05T00:00:01" after the year.
                        .date_created = dtpFromDate.Value.Year & "-" & Format(Val(dtpFromDate.Value.Month), "00") & "-" & Format(Val(dtpFromDate.Value.Day), "00") & "T00:00:01"
                        .date_created_gmt = dtpFromDate.Value.Year & "-" & Format(Val(dtpFromDate.Value.Month), "00") & "-" & Format(Val(dtpFromDate.Value.Day), "00") & "T00:00:01"
                        .date_modified = dtpFromDate.Value.Year & "-" & Format(Val(dtpFromDate.Value.Month), "00") & "-" & Format(Val(dtpFromDate.Value.Day), "00") & "T00:00:01"
                        .date_modified_gmt = dtpFromDate.Value.Year & "-" & Format(Val(dtpFromDate.Value.Month), "00") & "-" & Format(Val(dtpFromDate.Value.Day), "00") & "T00:00:01"

                        ' The local ItemID is sent as the sku, while the item name goes in slug
                        ' and the item code in name.
                        .sku = DR("ItemID").ToString
                        .status = "publish"
                        .regular_price = RegularPrice
                        .sale_price = SalePrice
                        .manage_stock = True
                        ' PieceQty is the stock quantity summed across all tblItemStock rows of
                        ' the item.
                        .stock_quantity = DR("PieceQty")
                        .stock_status = "instock"
                        .short_description = DR("Description").ToString
                    End With
                    Dim Cat As New Category
                    Cat = New Category
                    ' Appending "" turns a DBNull into an empty string, which Val turns into 0.
                    ' The WHERE clause already excludes NULL online ids, though.
                    Cat.id = Val(DR("OnlinecategoryID") & "")

                    jsonobj.categories.Add(Cat)
                    Dim Tag As New clsExistingtags
                    Tag = New clsExistingtags
                    ' The online manufacturer id is sent as the product's only tag.
                    Tag.id = Val(DR("OnlineMnfID") & "")
                    jsonobj.tags.Add(Tag)


                    Jsondata = Newtonsoft.Json.JsonConvert.SerializeObject(jsonobj)
                    Dim Response As String = ""
                    ' "products?" replaces <REQUESTKEY> in txtURI to form the endpoint.
                    Response = POSTJson("products?", Jsondata)
                    lblError.Text = Response
                    ' A Nothing returned after a failed request compares equal to "" in VB, so it
                    ' also takes the failure branch.
                    If Response <> "" Then
                        Dim resobj As clsProductMain = Newtonsoft.Json.JsonConvert.DeserializeObject(Of clsProductMain)(Response)
                        Dim responseID As String = resobj.id
                        Dim ResponseName As String = resobj.name
                        ' Inserting into tblOnlineProducts is what removes this item from the
                        ' query on the next run. The id in resobj is stored as OnlineresponseID.
                        insertupdateOnlineProductstoLocal(resobj, Val(DR("ItemID") & ""), True)
                    Else
                        lblError.Text = "failed " & DR("itemname") & cntr.ToString
                        txtLog.Text = txtLog.Text & vbCrLf & " Not response From web for posting (ItemCode : " & DR("ItemCode") & ") "
                    End If

                Else
                    txtLog.Text = txtLog.Text & vbCrLf & " Not able to upload (ItemCode : " & DR("ItemCode") & " ; regularprice / MRP : " & RegularPrice & " ; Salerprice : " & SalePrice
                End If


            Loop
            ' This cleanup runs only when the loop finishes. The Catch below re-enables the button
            ' and resets the cursor itself.
            btnUploadAllItems.Enabled = True
            connection.Dispose()
            Me.Cursor = Cursors.Default
            MsgBox("item uploading completed. you can modify items using webportal . ", MsgBoxStyle.Information)
        Catch ex As Exception
            txtLog.Text += vbCrLf + "ITEM UPLOAD ERROR " + ex.Message
            btnUploadAllItems.Enabled = True
            lblError.Text = ex.Message
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Runs a non-query through its own connection and returns the rows affected. On failure it
    ''' logs the error and shows a message box unless BlnSupresserror is set, then returns 0.
    ''' </summary>
    Private Function Cnexecute(sql As String, Optional ByVal BlnSupresserror As Boolean = False) As Long
        Try
            Dim connection As New SqlConnection
            connection.ConnectionString = My.Settings.ConnectionString
            connection.Open()
            Dim command As New SqlCommand(sql, connection)
            Dim RowsAffected As Long = command.ExecuteNonQuery()
            connection.Dispose()
            Return RowsAffected
        Catch ex As Exception
            txtLog.Text += vbCrLf + "Error : " + ex.Message
            lblError.Text = ex.Message
            If BlnSupresserror Then
            Else
                MsgBox(ex.Message)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the last row the query yields, or "" if there are no rows.
    ''' Errors are swallowed, and the result is then Nothing.
    ''' </summary>
    Private Function GETtABLEVALUE2(sql As String) As String
        Try
            Dim connection As New SqlConnection
            connection.ConnectionString = My.Settings.ConnectionString
            connection.Open()
            Dim command As New SqlCommand(sql, connection)
            Dim DR As SqlDataReader
            DR = command.ExecuteReader
            Dim TableValue As String = ""
            Do While DR.Read
                TableValue = DR.Item(0).ToString
            Loop
            Return TableValue
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Writes one uploaded product to tblOnlineProducts, inserting when BlnInsert is True and
    ''' otherwise updating by OnlineresponseID. Any exception is swallowed without a log entry.
    ''' </summary>
    Private Sub insertupdateOnlineProductstoLocal(Jsonobj As clsProductMain, ItemID As Long, BlnInsert As Boolean)
        Try
            ' Uses the class-level connection and opens it only if it is closed, leaving it open
            ' for later calls.
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If
            Dim ProductName As String = Jsonobj.name.ToString
            Dim producttype As String = Nothing
            ' A missing type defaults to "simple". The check after the assignments also covers a
            ' type whose text is empty.
            If Jsonobj.type Is Nothing Then
                producttype = "simple"
            Else
                producttype = Jsonobj.type.ToString
            End If
            Dim variations As String = ""
            If Jsonobj.variations Is Nothing Then
                variations = "[]"
            Else
                ' The text form of variations is flattened into a bare id list. For example, "[
                ' 12, 13 ]" spread over lines becomes "12,13", and an empty result is stored as
                ' "[]".
                variations = Jsonobj.variations.ToString.Replace(vbCrLf, "").Replace("[", "").Replace("]", "").Replace(" ", "")
            End If
            Dim responseID As Long = Val(Jsonobj.id)
            Dim SoftwareItemID As Long = Val(ItemID)
            ' BlnStokeMaintain is used only by the update branch, where it sets blnInventory.
            ' Inserts always write 1.
            Dim BlnStokeMaintain As Long = Val(IIf(Jsonobj.manage_stock, 1, 0))
            Dim BlnModified As Long = 1
            If producttype = "" Then
                producttype = "simple"
            End If
            If variations = "" Then
                variations = "[]"
            End If
            Dim sql As String = ""
            If BlnInsert Then
                ' The names and variation text go in as parameters. The numeric ids are
                ' concatenated after being forced through Val into Long.
                sql = "        INSERT INTO [dbo].[tblOnlineProducts]           ([ProductName]           ,[ProductType]           ,[VariationIDS]           ,[OnlineresponseID]           ,[SoftwareItemID]           ,[BlnUploaded],blnStorerate,blnInventory)     VALUES (@ProductName,@ProductType,@VariationIDS," & responseID & "," & SoftwareItemID & ",1,1,1)"
                Dim command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("@ProductName", ProductName)
                command.Parameters.AddWithValue("@ProductType", producttype)
                command.Parameters.AddWithValue("@VariationIDS", variations)
                Dim RowsAFfected As Long = command.ExecuteNonQuery
            Else
                sql = "        update tblOnlineProducts   set ProductName=@ProductName,ProductType=@ProductType,VariationIDS=@VariationIDS,blnInventory=" + BlnStokeMaintain.ToString + "   where OnlineresponseID=" + responseID.ToString
                Dim command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("@ProductName", ProductName)
                command.Parameters.AddWithValue("@ProductType", producttype)
                command.Parameters.AddWithValue("@VariationIDS", variations)
                Dim RowsAFfected As Long = command.ExecuteNonQuery
                ' If the update touches no row, no record exists for that online id yet, so the
                ' method calls itself in insert mode to create it.
                If RowsAFfected = 0 Then
                    insertupdateOnlineProductstoLocal(Jsonobj, ItemID, True)
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Stores a variation of an uploaded product. Its name is the parent name followed by each
    ''' attribute option, so parent "Shirt" with options "Red" and "L" becomes "Shirt-Red-L".
    ''' VariationIDS holds the parent id and SoftwareItemID is 0.
    ''' </summary>
    Private Sub insertupdateOnlinevariationstoLocal(Jsonobj As clsProductMain, ParentItemID As Long, ParentItemName As String, BlnInsert As Boolean)
        Try
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If
            Dim ProductName As String = ParentItemName

            Dim producttype As String = "variations"
            Dim variations As String = ""
            ' attributes must not be Nothing here. Otherwise the exception goes to the Catch,
            ' which shows a message box.
            For aCnt As Integer = 0 To Jsonobj.attributes.Count - 1
                variations += "-" + Jsonobj.attributes(aCnt).option
            Next
            ProductName = ProductName + variations


            Dim variationsID As String = ParentItemID
            Dim responseID As Long = Val(Jsonobj.id)
            Dim SoftwareItemID As Long = 0
            Dim BlnStokeMaintain As Long = Val(IIf(Jsonobj.manage_stock, 1, 0))
            Dim BlnModified As Long = 1
            Dim sql As String = ""
            If BlnInsert Then
                sql = "        INSERT INTO [dbo].[tblOnlineProducts]           ([ProductName]           ,[ProductType]           ,[VariationIDS]           ,[OnlineresponseID]           ,[SoftwareItemID]           ,[BlnUploaded],blnStorerate,blnInventory)     VALUES (@ProductName,@ProductType,@VariationIDS," + responseID.ToString + "," + SoftwareItemID.ToString + ",1,1,1)"
                Dim command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("@ProductName", ProductName)
                command.Parameters.AddWithValue("@ProductType", producttype)
                command.Parameters.AddWithValue("@VariationIDS", variationsID)
                Dim RowsAFfected As Long = command.ExecuteNonQuery
            Else
                sql = "        update tblOnlineProducts   set ProductName=@ProductName,ProductType=@ProductType,VariationIDS=@VariationIDS,blnInventory=" + BlnStokeMaintain.ToString + "   where OnlineresponseID=" + responseID.ToString
                Dim command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("@ProductName", ProductName)
                command.Parameters.AddWithValue("@ProductType", producttype)
                command.Parameters.AddWithValue("@VariationIDS", variationsID)
                Dim RowsAFfected As Long = command.ExecuteNonQuery
                ' As with products, an update that matches no row falls back to an insert.
                If RowsAFfected = 0 Then
                    insertupdateOnlinevariationstoLocal(Jsonobj, ParentItemID, ParentItemName, True)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Builds the endpoint by replacing &lt;REQUESTKEY&gt; in txtURI and fetches it with
    ''' getresponse. The URL and reply are appended to txtLog.
    ''' </summary>
    Private Function getJson(ByVal REQUESTKEY As String) As String
        Try

            ' Constructing the Uri throws on malformed text, which sends control to the Catch
            ' before any request is made.
            Dim uri As Uri = New Uri(txtURI.Text.Replace("<REQUESTKEY>", REQUESTKEY))

            Dim APIURL As String = txtURI.Text.Replace("<REQUESTKEY>", REQUESTKEY)
            Dim jsonData As Byte() = System.Text.Encoding.UTF8.GetBytes("")
            Dim response As String = getresponse(APIURL)
            txtLog.Text += vbCrLf + APIURL + " " + response
            Return response
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Posts JsonString to the endpoint for REQUESTKEY and returns the raw reply, logging the URL,
    ''' the body sent and the reply.
    ''' </summary>
    Private Function POSTJson(ByVal REQUESTKEY As String, JsonString As String) As String
        Try

            Dim uri As Uri = New Uri(txtURI.Text.Replace("<REQUESTKEY>", REQUESTKEY))


            Dim REQJSONSTRING As String = JsonString
            ' A top-level array is unwrapped by dropping its first and last characters, so
            ' "[{...}]" is sent as "{...}". An empty JsonString makes Substring throw, which ends
            ' in the Catch and returns Nothing.
            If REQJSONSTRING.Substring(0, 1) = "[" Then
                REQJSONSTRING = REQJSONSTRING.Substring(1, REQJSONSTRING.Length - 2)
            End If
            Dim jsonData As Byte() = System.Text.Encoding.UTF8.GetBytes(REQJSONSTRING)
            Dim response As String = SendRequest(uri, jsonData, "application/json", "POST")
            txtLog.Text += vbCrLf + uri.ToString + " " + REQJSONSTRING + vbCrLf + " REPONSE" + vbCrLf + response
            Return response
        Catch ex As Exception
            txtLog.Text += vbCrLf + "POST JSON ERROR " + ex.Message
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function

End Class
