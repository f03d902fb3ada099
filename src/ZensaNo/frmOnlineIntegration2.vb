' Turns an online order stored in tblOnlineOrder into a sales invoice, and also handles the store
' links, the reset of e-store settings, the log box and a background stock sync. For conversion,
' it reads the order header, reuses an existing invoice whose RefNo matches the order number, or
' else inserts a new tblSales row. It then adds one tblSalesItem row per mapped order line, taking
' the stock batch with the highest quantity in the selected cost centre. Finally it marks the
' order processed and opens the Sales form. MblnWorking is set while the conversion runs, and
' cbocostCentre supplies the cost centre.
Imports InventoryBiz
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports BarcodeFree
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' OrderID selects the order header and its lines; VchtypeID supplies the invoice prefix, is
    ''' stored on the invoice and is passed to the Sales form. Three connections are opened because
    ''' the readers are nested and a SqlConnection normally allows only one open reader at a time:
    ''' the header is read on cn, the lines on cn2 and the stock row on cn3.
    ''' </summary>
    Private Sub ConvertOrderTosales(OrderID As Long, VchtypeID As Long)
        Try
            Dim strSql As String = ""
            strSql = " Select [OrderID]," &
           "      [Number]," &
           "      [order_key]," &
           "      [date_created]" &
           "      ,[date_created_gmt]" &
           "      ,[total]" &
           "      ,[payment_method]" &
           "      ,[payment_method_title]" &
           "      ,[billing_first_name]" &
           "      ,[billing_last_name]" &
           "      ,[billing_company]" &
           "      ,[billing_address_1]" &
           "      ,[billing_address_2]" &
           "      ,[billing_city]" &
           "      ,[billing_state]" &
           "      ,[billing_postcode]" &
           "      ,[billing_country]" &
           "      ,[billing_email]" &
           "      ,[billing_phone]" &
           "      ,[shipping_first_name]" &
           "      ,[shipping_last_name]" &
           "      ,[shipping_company]" &
           "      ,[shipping_address_1]" &
           "      ,[shipping_address_2]" &
           "      ,[shipping_city]" &
           "      ,[shipping_state]" &
           "      ,[shipping_postcode]" &
           "      ,[shipping_country]" &
           "      ,[blnprocessedToOrder]" &
           "      ,[blnprocessedToSales]" &
           "      ,[ShippingTitle]" &
           "      ,[Shippingcharge]" &
           "  From [dbo].[tblOnlineOrder] where OrderID=" & OrderID.ToString
            ' MblnWorking stays True until the end of the loop or the Catch block resets it.
            MblnWorking = True
            ' This cost centre filters the stock rows below and is also written into the invoice's
            ' CCID.
            Dim lngCostCentre As Long = Me.cbocostCentre.ItemData(Me.cbocostCentre.SelectedIndex)
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = My.Settings.ConnectionString
            cn.Open()
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSql, cn)
            Dim reader As SqlClient.SqlDataReader = command.ExecuteReader()
            Dim cn2 As New SqlClient.SqlConnection
            cn2.ConnectionString = My.Settings.ConnectionString
            cn2.Open()

            Dim cn3 As New SqlClient.SqlConnection
            cn3.ConnectionString = My.Settings.ConnectionString
            cn3.Open()

            ' The query filters on a single OrderID, so the body normally runs once for the one
            ' header row.
            While reader.Read()

                Dim InvID As Long = 0
                ' The order Number is stored as RefNo, so a match means this order was already
                ' converted. That invoice is opened and the order flagged instead of a second
                ' invoice being created. When no row matches, Val returns 0 and the code carries
                ' on.
                InvID = Val(GETtABLEVALUE2("Select InvID from tblSales where refNo='" & reader.Item("Number").ToString.Replace("'", "''") & "'"))
                If InvID <> 0 Then
                    LoadForm("Sales", True, InvID, False, VchtypeID, 1, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
                    Cnexecute("update tblOnlineOrder set blnprocessedToSales=1  where OrderID=" & OrderID, False)
                    Exit Sub
                End If

                Dim Party As String
                ' This text is written to UserNarration, with payment method title, shipping title
                ' and order key separated by spaces.
                Party = reader.Item("payment_method_title") & " " & reader.Item("ShippingTitle") & " " & reader.Item("order_key")
                Dim refNo As String
                refNo = reader.Item("Number")
                Dim Receiver As String = reader.Item("billing_first_name")
                Dim CustomerPhone As String = reader.Item("billing_phone")
                ' The first and last names are joined with no separator, so "Ann" and "Lee" become
                ' "AnnLee"; this value goes into the Party column.
                Dim CustomerName As String = reader.Item("billing_first_name") & reader.Item("billing_last_name")
                ' Parts are joined with ", " even when empty, so blank fields still leave their
                ' commas in PartyAddress.
                Dim billingaddress As String = reader.Item("billing_company") & ", " & reader.Item("billing_address_1") & ", " & reader.Item("billing_address_2") & ", " & reader.Item("billing_city") & ", " & reader.Item("billing_state") & ", " & reader.Item("billing_postcode") & ", " & reader.Item("billing_country") & ", " & reader.Item("billing_email") & ", " & reader.Item("billing_phone")
                Dim shippingaddress As String = reader.Item("shipping_first_name") & ", " & reader.Item("shipping_last_name") & ", " & reader.Item("shipping_company") & ", " & reader.Item("shipping_address_1") & ", " & reader.Item("shipping_address_2") & ", " & ", " & reader.Item("shipping_city") & ", " & reader.Item("shipping_state") & ", " & reader.Item("shipping_postcode") & ", " & reader.Item("shipping_country")


                ' The next ids are max plus one. On an empty tblSales, Val of the empty result is
                ' 0, so both InvID and AutoNum start at 1.
                InvID = Val(GETtABLEVALUE2("Select max(InvID) from tblSales")) + 1
                Dim AutoNum As Long
                AutoNum = Val(GETtABLEVALUE2("Select max(AutoNum) from tblSales")) + 1
                Dim Prefix As String
                ' The prefix is combined with AutoNum to form InvNo, so prefix "S" and AutoNum 42
                ' give "S42"; AutoNum is also used as sortNUmber.
                Prefix = Trim(GETtABLEVALUE2("Select prefix from tblvchtype where vchtypeID=" & VchtypeID))
                ' The order total is used as GrossAmt, NetAmount and BillAmt, while Shippingcharge
                ' is stored separately as OtherExpense.
                Dim NetAmt As Double = Val(reader.Item("total"))
                Dim iTranstatus As Long = 0
                iTranstatus = Cnexecute("insert into tblSales(InvId,LedgerId,Prefix,AutoNum," &
            " Party,PartyAddress,PARTYGSTIN,StateID,BillType,PriceListID,CCID,AGENTID,InvNo,InvDate,BillTime,MOP,taxmodeID," &
            "SalesManID,GrossAmt,ItemDiscountTotal,TaxAmt,Taxable,NonTaxable,CGSTTotal,SGSTTotal,IGSTTotal,NetAmount,OtherExpense," &
            "UserNarration,DiscPer,Discount,CashDiscount,RoundOFF,vchtypeID,sortNUmber,blnHold,EffectiveDate,RefNo,BillAmt,cancelled,userID,GStType,PartyCode,MobileNo,email,DestCCID,AgentCommMode," &
            "AgentCommAmount,AgentLID,BlnStockInsert,DeliveryNoteDetails,OrderDetails,ConvertedVchNo," _
            & " ConvertedVchTypeID,ConvertedParentVchTypeID,CustomerpointsSettled,SystemName,LastUpdateDate," _
            & "LastUpdateTime,originalsalesinvid, retuninvid,returnamount,FloodCessTot,CounterID,GiftVoucherNo,GiftVoucherAmount,CessAmountTot,QtyCompCessAmount,DeliveryDetails)  values(" & vbCrLf &
             InvID & ",100,'" & Prefix & "'," & AutoNum & ",'" & CustomerName.ToString.Replace("'", "''") & "','" & billingaddress.Replace("'", "''") & "',''," & DCSApp.stateID & " ,'',1 ," & cbocostCentre.ItemData(cbocostCentre.SelectedIndex) & ",0 ,'" & Prefix & AutoNum & "' ,'" & DCSApp.AppDate & "','12:08:00' ,'Cash','3',1," & NetAmt & ",0,0,0,0,0,0,0," & NetAmt & "," & Val(reader.Item("Shippingcharge")) & ",'" & Party.Replace("'", "''") & "',0,0,0,0," & VchtypeID & "," & AutoNum & ",1,'" & DCSApp.AppDate & "','" & refNo.Replace("'", "''") & "'," & NetAmt & ",0,1,'GSTR1 B2CS','" & Receiver.ToString.Replace("'", "''") & "','" & CustomerPhone.ToString.Replace("'", "''") & "','',2,'0',0,0,1,'','','',0,0,0,'ONILINE' , '10-Jul-2020','12:09:22',0,0,0,0,0,'',0,0,0,'" & shippingaddress.Replace("'", "''") & "')", False)

                ' Item lines and the processed flag are written only when the header insert
                ' reports a positive result from Cnexecute.
                If iTranstatus > 0 Then


                    ' The inner joins map each order line through
                    ' tblOnlineProducts.OnlineresponseID to an item master row, so lines whose
                    ' product has no mapping are skipped.
                    Dim strSql2 As String = "SELECT        dbo.tblOnlineOrderItem.Orderid, dbo.tblOnlineOrderItem.ProductName, dbo.tblOnlineOrderItem.product_id, dbo.tblOnlineOrderItem.quantity, dbo.tblOnlineOrderItem.sku, dbo.tblOnlineOrderItem.price, dbo.tblItemMaster.ItemCode, 
                                dbo.tblItemMaster.ItemID, dbo.tblOnlineProducts.blnStoreRate, dbo.tblOnlineProducts.ProductType
                            From dbo.tblOnlineOrderItem INNER Join
                                dbo.tblOnlineProducts ON dbo.tblOnlineOrderItem.product_id = dbo.tblOnlineProducts.OnlineresponseID INNER Join
                                dbo.tblItemMaster ON dbo.tblOnlineProducts.SoftwareItemID = dbo.tblItemMaster.ItemID where OrderID=" & OrderID.ToString


                    Dim command2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSql2, cn2)
                    Dim reader2 As SqlClient.SqlDataReader = command2.ExecuteReader()
                    While reader2.Read()
                        ' Only lines that resolved to a software item get a sales item row.
                        If IsDBNull(reader2.Item("ItemID")) = False Then
                            Dim Irate As Double = 0
                            ' TOP (1) with ORDER BY QOHNos DESC picks the stock row with the
                            ' largest quantity on hand for this item in the selected cost centre.
                            ' Rates, MRP, batch and tax percentages are then taken from that row.
                            Dim strsql3 As String = "SELECT        TOP (1) dbo.tblItemStockCostCentre.ItemID, dbo.tblItemStockCostCentre.ItemCode, dbo.tblItemStockCostCentre.ItemName, dbo.tblItemStockCostCentre.Srate1, dbo.tblItemStockCostCentre.Srate2, 
                         dbo.tblItemStockCostCentre.Srate3, dbo.tblItemStockCostCentre.Srate4, dbo.tblItemStockCostCentre.Srate5, dbo.tblItemStockCostCentre.BatchUnique, dbo.tblItemStockCostCentre.Expirydate, dbo.tblItemStockCostCentre.UnitID, 
                         dbo.tblItemStockCostCentre.CCID, dbo.tblItemStockCostCentre.QOHNos, dbo.tblItemStockCostCentre.QtyUnitWise, dbo.tblItemStockCostCentre.ItemStockID, dbo.tblItemStockCostCentre.MRP, dbo.tblItemStockCostCentre.Prate, 
                         dbo.tblItemStockCostCentre.Crate, dbo.tblItemStockCostCentre.ActiveStatus, dbo.tblItemStockCostCentre.ActiveStatusbatch, dbo.tblTaxClass.RateInclusive, dbo.tblTaxClass.CGSTTaxPer, dbo.tblTaxClass.SGSTTaxPer, 
                         dbo.tblTaxClass.IGSTTaxPer, dbo.tblTaxClass.CessPer
FROM            dbo.tblItemMaster INNER JOIN
                         dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
                         dbo.tblTaxClass ON dbo.tblHSNCode.TaxClassID = dbo.tblTaxClass.TaxClassID CROSS JOIN
                         dbo.tblItemStockCostCentre
                         where tblItemStockCostCentre.itemID=" & reader2.Item("ItemID") & "  and CCID =" & lngCostCentre & " Order by QOHNos desc "
                            Dim command3 As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql3, cn3)
                            Dim reader3 As SqlClient.SqlDataReader = command3.ExecuteReader()
                            ' When the item has no stock row in the cost centre, this loop does
                            ' not run and the order line produces no sales item.
                            While reader3.Read()

                                ' When the mapping has blnStoreRate = 1, the shop's Srate1 is
                                ' used; otherwise the price from the online order is used. For
                                ' example, Srate1 120 and online price 99 give a rate of 120 only
                                ' when the flag is set.
                                If Val(reader2.Item("blnStoreRate")) = 1 Then
                                    Irate = reader3.Item("Srate1")

                                Else
                                    Irate = reader2.Item("price")

                                End If

                                ' Each line is written with SlNo 1 and the unit 'NOS-NUMBERS'.
                                ' TaxPer is CGST plus SGST, for example 9 + 9 = 18, and the tax
                                ' amounts are left at zero. BaseCRate is computed on the server by
                                ' dbo.getbaseCrate from the stock id and Prate.
                                Cnexecute("Insert into tblSalesItem (InvID,SlNo,BatchCode,Expiry,UnitId,SerialNos,Qty,Free,Rate,MRP,IrateDiscPer,ItemDiscountPer,ItemDiscount,Discount,ITaxableAmount,TaxPer,TaxAmount,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,ItemId,RateInclusive,Prate,CRate,BatchUnique,blnQtyIN,Unit,ItemStockID,IcessPercent,IcessAmt,IQtyCompCessPer,IQtyCompCessAmt,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,StockMRP,BaseCRate,InonTaxableAmount,IAgentCommPercent,StrOfferDetails,BlnOfferItem,blndelete,grossamount,IFloodCessPer,iFloodCessAmt) Values (" &
                                    InvID & ",1,'" & reader3.Item("BatchUnique").ToString.Replace("'", "''") & "','" & reader3.Item("ExpiryDate").ToString.Replace("'", "''") & "',0,''," & Val(reader2.Item("quantity")) & ",0," & Irate & "," & reader3.Item("MRP") & ",0,0,0,0,0," & reader3.Item("CGSTTaxPer") + reader3.Item("SGSTTaxPer") & ",0.0,0,0,0,0," & reader3.Item("ItemID") & "," & reader3.Item("RateInclusive") & "," & reader3.Item("Prate") & "," & reader3.Item("Prate") & ",'" & reader3.Item("BatchUnique").ToString.Replace("'", "''") & "',0,'NOS-NUMBERS'," & reader3.Item("ItemStockID") & ",0,0,0,0," & reader3.Item("CGSTTaxPer") & "," & reader3.Item("SGSTTaxPer") & ",0," & reader3.Item("Prate") & ", dbo.getbaseCrate(" & reader3.Item("ItemstockID") & "," & reader3.Item("Prate") & "),0,0,'',0,1,0,0,0)", False)
                            End While
                            ' The stock reader must be closed before the next order line can run
                            ' its own query on cn3.
                            reader3.Close()
                        End If

                    End While
                    ' Closing the line reader frees cn2 before the order is flagged.
                    reader2.Close()


                    ' The order is flagged only after all its lines have been processed, so the
                    ' duplicate check above finds the invoice on a later call.
                    Cnexecute("update tblOnlineOrder set blnprocessedToSales=1  where OrderID=" & OrderID, False)


                End If


                ' Opens the Sales form on the InvID computed above for review.
                LoadForm("Sales", True, InvID, False, VchtypeID, 1, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")

            End While


            ' Clears the busy flag after the order has been handled.
            MblnWorking = False

        Catch ex As Exception
            ' Any failure is shown as a message. Rows already inserted by earlier Cnexecute calls
            ' are not removed.
            MsgBox(ex.Message)
            MblnWorking = False
        End Try
    End Sub
    ''' <summary>
    ''' Runs the stock quantity sync on the BackgroundWorker thread so the form stays responsive.
    ''' </summary>
    Private Sub bgwStock_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwStock.DoWork
        SyncStockQty(False)

    End Sub

    ''' <summary>
    ''' Restores the cursor once the page has finished loading.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)
        Me.Cursor = DefaultCursor
    End Sub

    ''' <summary>
    ''' Hands the admin panel address to the shell, which opens it with the default handler.
    ''' </summary>
    Private Sub lnkWebsite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        Dim URL As String = Me.txtAdminPanel.Text
        System.Diagnostics.Process.Start(URL)
    End Sub

    ''' <summary>
    ''' Keeps both link captions in step with the admin panel address as it is typed.
    ''' </summary>
    Private Sub txtAdminPanel_TextChanged_1(sender As Object, e As EventArgs) Handles txtAdminPanel.TextChanged
        lnkWebsite.Text = Me.txtAdminPanel.Text
        lnkAdminPanel.Text = "AdminPanel-" + txtAdminPanel.Text
    End Sub

    Private Sub lnkAdminPanel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAdminPanel.LinkClicked
        ' The product panel template carries a <POSTCMD> placeholder, which is removed to give a
        ' plain admin URL.
        Dim URL As String = Me.txtProductPanelURL.Text.Replace("<POSTCMD>", "")
        System.Diagnostics.Process.Start(URL)
    End Sub

    Private Sub rbtproducts_CheckedChanged_1(sender As Object, e As EventArgs) Handles rbtproducts.CheckedChanged

    End Sub

    ''' <summary>
    ''' After confirmation, the address fields are reset to templates whose &lt;REQUESTKEY&gt;,
    ''' &lt;CONSUMER_KEY&gt; and &lt;CONSUMER_SECRET&gt; placeholders are filled in elsewhere. All
    ''' product mappings are then deleted and the online category and manufacturer ids are zeroed,
    ''' so every local record counts as unlinked.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If MsgBox("Do you want to clear all settings and restore demonstration settings. All items, categories and manufacturers will be reset. You will not be able to undo the changes. Make sure your website details are reset.", vbQuestion + vbYesNo + vbDefaultButton1) = vbYes Then
            txtURI.Text = "https://shop.example/wp-json/wc/v3/<REQUESTKEY>consumer_key=<CONSUMER_KEY>&consumer_secret=<CONSUMER_SECRET>"
            txtProductPanelURL.Text = "https://shop.example/wp-admin<POSTCMD>"
            txtAdminPanel.Text = "https://shop.example/wp-admin"
            Cnexecute("Delete From tblOnlineProducts", False)
            Cnexecute("update tblcategories set onlinecategoryID=0 ", False)
            Cnexecute("update tblmanufacturer set onlineMnfID=0 ", False)
            NotifyIcon("E-Store data reset", "E-Store data reset", 5000)
        End If
    End Sub

    ''' <summary>
    ''' F8 clears the log and toggles whether it is visible.
    ''' </summary>
    Private Sub frmOnlineIntegration2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            txtLog.Text = ""
            txtLog.Visible = Not txtLog.Visible
        End If
    End Sub


    ''' <summary>
    ''' Moves the caret to the end so the newest log text stays in view. DoEvents lets the form
    ''' repaint while long operations write to the log.
    ''' </summary>
    Private Sub txtLog_TextChanged(sender As Object, e As EventArgs) Handles txtLog.TextChanged
        txtLog.SelectionStart = Len(Me.txtLog.Text)
        txtLog.SelectionLength = 0
        Me.txtLog.ScrollToCaret()
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Holds a tag with the fields of the store's tag JSON; the lowercase property names match
    ''' those JSON keys for Newtonsoft.Json.
    ''' </summary>
    Class clsNewtags
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property description As String
        Public Property count As Integer
    End Class

    ''' <summary>
    ''' Holds only the id when an existing tag is referenced by id.
    ''' </summary>
    Class clsExistingtags
        Public Property id As Integer
    End Class
    Partial Public Class clsNewcategory
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property parent As Integer
        Public Property description As String
    End Class


End Class
