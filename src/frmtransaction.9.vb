' Partial form class with two helpers. One sends a message by filling placeholders in a
' caller-supplied URL template and issuing a blocking POST through the WinHttp COM object. The
' other looks up a gift-voucher offer for the current bill and copies the first match into the
' shared MyOfferDetails. That lookup reads dtpVchDate and lblBalance, so both must already hold
' the bill being saved, and MyOfferDetails is only refreshed when it returns True.
Imports System.Net.Mail
Imports BarcodeFree
Imports MessagingToolkit.Barcode
Imports Google.Apis.Drive.v3.Data
Imports System.Data.SqlClient
Imports Gma
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports QRCoder

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the request URL from strURL and sends it; any runtime error jumps to L0 and returns
    ''' without raising to the caller.
    ''' </summary>
    Private Function fnCheckWhatsAppOTP(StrMobile As String, strMessage As String, strURL As String)
        On Error GoTo L0
        Dim strWatsAppURL As String = "https://web.cloudwhatsapp.com/wapp/api/send?apikey=YOUR_API_KEY&mobile=919000000000&msg=Your Bill Amount is 90.00"
        strWatsAppURL = strURL
        ' Both placeholder spellings are filled with the same mobile number, so templates using
        ' either token work.
        strWatsAppURL = Replace(strWatsAppURL, "<mobile>", StrMobile)
        strWatsAppURL = Replace(strWatsAppURL, "<CUSTOMERMOBNO>", StrMobile)

        ' The message text is substituted as given, in either placeholder spelling.
        strWatsAppURL = Replace(strWatsAppURL, "<message>", strMessage)
        strWatsAppURL = Replace(strWatsAppURL, "<MESSAGE>", strMessage)

        Dim vHTTP As Object
        vHTTP = CreateObject("WinHttp.WinHttpRequest.5.1")

        ' The False argument makes the request synchronous, so Send blocks the form until the
        ' server replies or fails.
        vHTTP.Open("POST", strWatsAppURL, False)

        vHTTP.Send()

        Return fnCheckWhatsAppOTP
L0:
        Return fnCheckWhatsAppOTP
        Resume
    End Function

    ''' <summary>
    ''' Returns True and fills MyOfferDetails when a qualifying offer exists; the empty Catch makes
    ''' any query or conversion error fall through to the default False.
    ''' </summary>
    Private Function checkgiftVoucherapplicable() As Boolean
        Try

            Dim myData As New sqlControl

            ' Rows qualify when the offer is active, the voucher date lies within the offer dates,
            ' the gift amount is positive and the balance strictly exceeds GiftWhenBillAmtGreater.
            ' With a threshold of 1000, a balance of 1500 qualifies but 1000 does not. Ordering by
            ' OfferStartDate makes the earliest-starting offer come first.
            myData.Open(" SELECT        TOP (100) PERCENT dbo.tblOffer.OfferName,tblOfferGift.OfferstartDaysFromInvdate,tblOfferGift.OfferEndDaysFromInvdate, dbo.tblOffer.OfferStartDate, dbo.tblOffer.OfferEndDate, dbo.tblOffer.ID, dbo.tblOfferGift.GiftVoucherName, dbo.tblOfferGift.GiftWhenBillAmtGreater, dbo.tblOfferGift.ID as OfferGiftID, dbo.tblOfferGift.GiftVchAmt, dbo.tblOfferGift.EligibilityBillAmount, dbo.tblOfferGift.GiftCategoryWise, dbo.tblOfferGift.GiftCategoryID, dbo.tblOfferGift.GiftDescription, dbo.tblOffer.activestatus, dbo.tblOfferGift.ValidityStartDate, dbo.tblOfferGift.ValidityEndDate  FROM            dbo.tblOffer INNER JOIN dbo.tblOfferGift ON dbo.tblOffer.ID = dbo.tblOfferGift.ID and isnull(tblOffer.ActiveStatus,0)=1  WHERE        isnull(tblOffer.ActiveStatus,0)=1  AND ('" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' BETWEEN dbo.tblOffer.OfferStartDate AND dbo.tblOffer.OfferEndDate) AND (" & Val(lblBalance.Text) & " > dbo.tblOfferGift.GiftWhenBillAmtGreater)  GROUP BY dbo.tblOfferGift.ValidityStartDate, dbo.tblOfferGift.ValidityEndDate, dbo.tblOffer.OfferName,tblOfferGift.OfferstartDaysFromInvdate,tblOfferGift.OfferEndDaysFromInvdate, dbo.tblOffer.OfferStartDate, dbo.tblOffer.OfferEndDate, dbo.tblOffer.ID,dbo.tblOfferGift.ID, dbo.tblOfferGift.GiftVoucherName, dbo.tblOfferGift.GiftWhenBillAmtGreater, dbo.tblOfferGift.GiftVchAmt, dbo.tblOfferGift.EligibilityBillAmount, dbo.tblOfferGift.GiftCategoryWise, dbo.tblOfferGift.GiftCategoryID, dbo.tblOfferGift.GiftDescription, dbo.tblOffer.activestatus HAVING        (dbo.tblOfferGift.GiftVchAmt > 0) AND (dbo.tblOffer.activestatus = 1)  ORDER BY dbo.tblOffer.OfferStartDate ")
            If Not myData.eof Then

                ' Only the first row is read, and the stored start and end dates come from the
                ' gift validity columns, not the offer dates.
                MyOfferDetails.OfferID = Trim(myData("ID"))
                MyOfferDetails.OfferGiftID = Trim(myData("OfferGiftID"))
                MyOfferDetails.OfferName = Trim(myData("OfferName"))
                MyOfferDetails.OfferStartDate = myData("ValidityStartDate")
                MyOfferDetails.OfferEndDate = myData("ValidityEndDate")

                MyOfferDetails.GiftVoucherName = Trim(myData("GiftVoucherName"))
                ' Val turns blank or non-numeric column text into 0.
                MyOfferDetails.GiftWhenBillAmtGreater = Val(myData("GiftWhenBillAmtGreater"))
                MyOfferDetails.GiftVchAmt = Val(myData("GiftVchAmt"))
                MyOfferDetails.EligibilityBillAmount = Val(myData("EligibilityBillAmount"))
                MyOfferDetails.GiftDescription = Trim(myData("GiftDescription"))

                MyOfferDetails.OfferEndDaysFromInvdate = Val(myData("OfferEndDaysFromInvdate"))
                MyOfferDetails.OfferStartDaysFromInvdate = Val(myData("OfferstartDaysFromInvdate"))

                Return True
            Else
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function


End Class
