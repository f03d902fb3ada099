Partial Class frmTouchEntry

    Private Structure OfferDetails
        Public OfferName As String
        Public OfferStartDate As Date
        Public OfferEndDate As Date
        Public GiftVoucherName As String
        Public GiftWhenBillAmtGreater As Double
        Public GiftVchAmt As Double
        Public OfferID As Integer
        Public OfferGiftID As Int64
        Public EligibilityBillAmount As Double
        Public GiftDescription As String
        Public TargetPoints As Double
        Public DiscountAmount As Double
        Public WhatToDoOntarget As String
        Public CustomerPoints As Double
        Public OfferEndDaysFromInvdate As Integer
        Public OfferstartDaysFromInvdate As Integer
    End Structure

End Class
