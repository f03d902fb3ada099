' Loyalty points and gift vouchers at billing (clsCustomerPointSettlement, as frmtransaction uses it
' when a sale is saved): the customer's offer is read from his point ledger, redeemed points are
' capped by the offer's maximum and the discount by the bill, and gift vouchers are written.
Public Class LoyaltyTests
    Implements IDisposable

    Private Const Customer As Long = 990001
    Private ReadOnly mOfferID As Long = GetMaxID("tblOffer", "ID")

    Public Sub New()
        Dim rs As New sqlControl
        rs.AddParam("@ID", mOfferID)
        rs.Execute("insert into tblOffer (ID, OfferName, TargetPoints, PointsValue, Salesvalue, POintsperSalesValue) values (@ID, 'Test points', 100, 0.5, 100, 1)")
        rs.AddParam("@ID", mOfferID)
        rs.AddParam("@Customer", Customer)
        rs.Execute("insert into tblCCardLedger (OfferID, CustomerID, DrPoint, CrPoint) values (@ID, @Customer, 400, 100)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim rs As New sqlControl
        rs.Execute("delete from tblGiftVoucher where OfferID=" & mOfferID)
        rs.Execute("delete from tblCCardLedger where CustomerID=" & Customer)
        rs.Execute("delete from tblOffer where ID=" & mOfferID)
    End Sub

    <Fact>
    Public Sub RedeemedPointsAreCappedByTheMaximumAndTheDiscountByTheBill()
        Dim points As New clsCustomerPointSettlement(Customer, 0, 1, 1, Today, 60)
        Assert.True(points.IsPointsFetched)
        Assert.Equal(mOfferID, points.OfferID)
        Assert.Equal(100.0, points.TargetPoints)
        points.MaxRedeemablePoints = 80
        points.RedeemedPoints = 100
        Assert.Equal(80.0, points.PointsToSettle)
        Assert.Equal(40.0, points.CashDiscount)
        points.MaxRedeemablePoints = 0
        Dim boxes = Dialogs.Watch(Sub() points.RedeemedPoints = 300)
        Assert.Contains(boxes, Function(b) b.Contains("greater than bill amount"))
        Assert.Equal(60.0, points.CashDiscount)
    End Sub

    <Fact>
    Public Sub GiftVouchersAreWrittenOnePerCountForTheSale()
        Dim gift As New clsCustomerPointSettlement(0, Today, 250, Today, Today.AddDays(30), 0, "On next bill", mOfferID, 1, 3, 0, 30, "9999999999", 1000, 500, "Gift")
        gift.GiftVoucherCount = 2
        Assert.True(gift.SaveGiftVoucher(New sqlControl, 77))
        Assert.Equal("2", GetTableValue("tblGiftVoucher", "count(*)", " where SaleRefID=77 and GiftVchAmount=250 and OfferID=" & mOfferID))
        Assert.Throws(Of ArgumentNullException)(Function() gift.SaveGiftVoucher(Nothing, 77))
    End Sub

End Class
