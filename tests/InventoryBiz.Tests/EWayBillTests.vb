' The e-way bill JSON of an e-commerce sale (clsEWayBill.GenerateEWayBillJSON, used by the e-way bill
' window): the company as consignor, the sale's party, totals and lines, and the transport details.
Public Class EWayBillTests
    Implements IDisposable

    Private ReadOnly mItemID As Long = GetMaxID("tblItemMaster", "ItemID")
    Private ReadOnly mInvID As Long = GetMaxID("tblSales", "InvId")

    Public Sub New()
        Dim rs As New sqlControl
        rs.AddParam("@ItemID", mItemID)
        rs.Execute("insert into tblItemMaster (ItemID, ItemCode, ItemName, HSNID) values (@ItemID, 'EWBTEST', 'Steel rod', 7214)")
        rs.AddParam("@InvID", mInvID)
        rs.Execute("insert into tblSales (InvId, VchTypeID, InvNo, InvDate, BillType, Party, PartyAddress, PartyGSTIN, StateId, RoundOff, OtherExpense, NetAmount, CGSTTotal, SGSTTotal, IGSTTotal, CessAmountTot, BillAmt) " &
                   "values (@InvID, 1, 'EW-7', '2024-03-15', 'E-Commerce', 'Buyer', 'Main road', '32ABCDE1234F1Z5', 32, -0.4, 25, 1000, 90, 90, 0, 0, 1204.6)")
        rs.AddParam("@InvID", mInvID)
        rs.AddParam("@ItemID", mItemID)
        rs.Execute("insert into tblSalesItem (InvID, SlNo, ItemId, Qty, Unit, ITaxableAmount, SGSTTaxPer, CGSTTaxPer, IGSTTaxPer, IcessPercent, iCessOnTax) values (@InvID, 1, @ItemID, 4, 'NOS', 1000, 9, 9, 0, 0, 0)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim rs As New sqlControl
        rs.Execute("delete from tblSalesItem where InvID=" & mInvID)
        rs.Execute("delete from tblSales where InvId=" & mInvID)
        rs.Execute("delete from tblItemMaster where ItemID=" & mItemID)
    End Sub

    <Fact>
    Public Sub AnECommerceSaleBecomesOneBillWithItsLines()
        Dim response As String = ""
        Dim json As String = ""
        Dim boxes = Dialogs.Watch(Sub() json = New clsEWayBill().GenerateEWayBillJSON(mInvID, EnumSubType.enumSTSupply, EnumDocType.enumDTTaxInvoice,
            EnumTransMode.enumTMRoad, EnumVehicleType.enumVTRegular, EnumTransType.enumTRTRegular, "Kochi", "682001", "695001", "220", "KL01AB1234", "", "", "", "", response))
        Assert.Equal("", response)
        ' The user is asked whether to keep a file; closing the question keeps none.
        Assert.Equal(1, boxes.Count)
        Assert.StartsWith("{""SupplyType"":""O""", json)
        Assert.Contains("""DocType"":""INV""", json)
        Assert.Contains("""DocNo"":""EW-7"",""DocDate"":""15/03/2024""", json)
        Assert.Contains("""fromStateCode"":""32""", json)
        Assert.Contains("""toGstin"":""32ABCDE1234F1Z5""", json)
        Assert.Contains("""OtherValue"":24.6", json)
        Assert.Contains("""VehicleNo"":""KL01AB1234""", json)
        Assert.Contains("""ProductName"":""Steel rod"",""ProductDesc"":""Steel rod"",""HsnCode"":7214,""quantity"":4", json)
    End Sub

    <Fact>
    Public Sub ASaleNotMadeThroughECommerceGivesNoBill()
        Dim rs As New sqlControl
        rs.Execute("update tblSales set BillType='' where InvId=" & mInvID)
        Dim json As String = "x"
        Dialogs.Watch(Sub() json = New clsEWayBill().GenerateEWayBillJSON(mInvID, EnumSubType.enumSTSupply, EnumDocType.enumDTTaxInvoice,
            EnumTransMode.enumTMRoad, EnumVehicleType.enumVTRegular, EnumTransType.enumTRTRegular, "Kochi", "682001", "695001", "220", "KL01AB1234", "", "", "", ""))
        Assert.Equal("", json)
    End Sub

End Class
