''' <summary>
''' Holds one customer's loyalty-point position for a bill, works out how many points to settle and
''' the cash discount they buy, and writes gift vouchers for a sale. The six-argument constructor
''' reads the point balance and offer rates from the card ledger joined to the offer table, then
''' runs GetPoints. Setting RedeemedPoints or MaxRedeemablePoints reruns GetPoints, which sets
''' PointsToSettle; that setter recomputes CashDiscount, capped at BillAmount. BillAmount and the
''' offer rates should therefore be in place before those setters are used. The sixteen-argument
''' constructor fills voucher details that SaveGiftVoucher inserts through a caller-supplied
''' sqlControl.
''' </summary>
Public Class clsCustomerPointSettlement
    ''' <summary>
    ''' Each constructor sets this False on entry and True only when its body finishes without an
    ''' exception; the ledger constructor stores the result of GetPoints instead. SaveGiftVoucher
    ''' writes nothing while it is False.
    ''' </summary>
    Private blnGotPoints As Boolean = False
    Public Property IsPointsFetched() As Boolean
        Get
            Return blnGotPoints
        End Get
        Set(value As Boolean)
            ' The assigned value is discarded and only a message is shown, so the flag changes
            ' only inside the class.
            MsgBox("You cant set a value to this property. Property readonly.")
        End Set
    End Property
    Public Property CustomerID As Long
    Public Property InvID As Long
    Public Property VchtypeID As Long
    Public Property ccid As Long
    Public Property invdate As Date
    Public Property BillAmount As Double
    Public Property OfferID As Long
    Dim mPointsToSettle As Double
    Public Property PointsToSettle() As Double
        Get
            Return mPointsToSettle
        End Get
        Set(ByVal value As Double)
            mPointsToSettle = value
            ' Every assignment recalculates CashDiscount; for example 50 points at a PointsValue
            ' of 0.5 gives a discount of 25.
            Call GetCashDiscount()
        End Set
    End Property
    Public Property CustomerPoints As Double
    Public Property TargetPoints As Double
    Public Property BlnRedeemPoints As Boolean
    Dim mCashDiscount As Double
    Public Property CashDiscount() As Double
        Get
            Return mCashDiscount
        End Get
        Set(ByVal value As Double)
            ' For example, with BillAmount 100 an assigned 120 shows the message and stores 100.
            If value > BillAmount Then
                MsgBox("Cash discount provided is greater than bill amount. Applying cash discount automatically to " & BillAmount, vbInformation)
                value = BillAmount
            End If
            mCashDiscount = value
        End Set
    End Property
    Dim OfferSalesvalue As Double
    Dim POintsperSalesValue As Double
    ''' <summary>
    ''' PointsValue is the cash worth of one point and is the only offer rate used in the discount
    ''' calculation.
    ''' </summary>
    Dim PointsValue As Double

    Dim mMaxRedeemablePoints As Double
    Public Property MaxRedeemablePoints() As Double
        Get
            Return mMaxRedeemablePoints
        End Get
        Set(ByVal value As Double)
            mMaxRedeemablePoints = value
            ' Changing the cap immediately recomputes PointsToSettle and, through it,
            ' CashDiscount.
            GetPoints()
        End Set
    End Property
    Dim mRedeemedPoints As Double
    Public Property RedeemedPoints() As Double
        Get
            Return mRedeemedPoints
        End Get
        Set(ByVal value As Double)
            mRedeemedPoints = value
            ' The requested points are kept as given; GetPoints derives the settled amount from
            ' them.
            GetPoints()
        End Set
    End Property

    Public Property SaleRefID As Long
    Public Property SaleDate As Date
    Public Property GiftVchAmount As Double
    Public Property GiftVchStartDate As Date
    Public Property GiftVchEndDate As Date
    Public Property OfferGiftID As Long
    Public Property GiftVchConditionsText As String
    Public Property LedgerID As Long
    Public Property OfferStartDaysFromInvdate As Integer
    Public Property OfferEndDaysFromInvdate As Integer
    Public Property MobileNumber As String
    Public Property SaleAmount As Double
    Public Property GiftWhenBillAmtGreater As Double
    Public Property GiftVoucherName As String
    Public Property GiftVoucherCount As Integer
    Public Property giftvoucherID As Long
    Public Property GiftVoucherNo As Object = 0
    Public Property VchDate As Date
    Public Property SaleVchTypeID As Long
    Public Property STATUS As String

    Sub New()

        Try
            blnGotPoints = False
            CustomerID = 0
            InvID = 0
            VchtypeID = 0
            ccid = 0
            invdate = Nothing
            BillAmount = 0
            OfferID = 0
            ' PointsValue is still 0 here, so this assignment leaves CashDiscount unchanged.
            PointsToSettle = 0

            SaleRefID = 0
            SaleDate = Nothing
            GiftVchAmount = 0
            GiftVchStartDate = Nothing
            GiftVchEndDate = Nothing
            OfferGiftID = 0
            GiftVchConditionsText = ""
            LedgerID = 0
            OfferStartDaysFromInvdate = 0
            OfferEndDaysFromInvdate = 0
            MobileNumber = ""
            SaleAmount = 0
            GiftWhenBillAmtGreater = 0
            GiftVoucherName = ""
            giftvoucherID = 0
            GiftVoucherNo = 0
            VchDate = Nothing
            SaleVchTypeID = 0
            STATUS = ""

            blnGotPoints = True
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub
    ''' <summary>
    ''' Fills only the gift voucher fields and loads no points; mOfferID is widened from Integer to
    ''' Long.
    ''' </summary>
    Sub New(mSaleRefID As Long, mSaleDate As Date, mGiftVchAmount As Double, mGiftVchStartDate As Date, mGiftVchEndDate As Date, mOfferGiftID As Long, mGiftVchConditionsText As String, mOfferID As Integer, mVchTypeID As Long, mLedgerID As Long, mOfferStartDaysFromInvdate As Integer, mOfferEndDaysFromInvdate As Integer, mMobileNumber As String, mSaleAmount As Double, mGiftWhenBillAmtGreater As Double, mGiftVoucherName As String)

        Try
            blnGotPoints = False
            SaleRefID = mSaleRefID
            SaleDate = mSaleDate
            GiftVchAmount = mGiftVchAmount
            GiftVchStartDate = mGiftVchStartDate
            GiftVchEndDate = mGiftVchEndDate
            OfferGiftID = mOfferGiftID
            GiftVchConditionsText = mGiftVchConditionsText
            OfferID = mOfferID
            VchtypeID = mVchTypeID
            LedgerID = mLedgerID
            OfferStartDaysFromInvdate = mOfferStartDaysFromInvdate
            OfferEndDaysFromInvdate = mOfferEndDaysFromInvdate
            MobileNumber = mMobileNumber
            SaleAmount = mSaleAmount
            GiftWhenBillAmtGreater = mGiftWhenBillAmtGreater
            GiftVoucherName = mGiftVoucherName
            blnGotPoints = True
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub

    Sub New(mCustomerID As Long, mInvID As Long, mVchtypeID As Long, mCCid As Long, mInvdate As Date, mBillAmount As Double)

        Try
            blnGotPoints = False
            CustomerID = mCustomerID
            InvID = mInvID
            VchtypeID = mVchtypeID
            ccid = mCCid
            invdate = mInvdate
            BillAmount = mBillAmount
            CustomerPoints = 0
            TargetPoints = 0
            OfferSalesvalue = 0
            POintsperSalesValue = 0
            PointsValue = 0
            PointsToSettle = 0
            OfferID = 0
            Dim rs As New sqlControl
            ' Returns one row per offer, holding the customer's net points (debits minus credits)
            ' with that offer's rates; only the first row is read.
            rs.Open("SELECT  dbo.tblOffer.PointsValue, dbo.tblOffer.Salesvalue,dbo.tblOffer.POintsperSalesValue,     SUM(dbo.tblCCardLedger.DrPoint - dbo.tblCCardLedger.CrPoint) AS points, dbo.tblOffer.TargetPoints, dbo.tblOffer.DiscountAmount, dbo.tblOffer.WhatToDoOntarget, dbo.tblCCardLedger.CustomerID,dbo.tblCCardLedger.OfferID FROM            dbo.tblCCardLedger INNER JOIN dbo.tblOffer ON dbo.tblCCardLedger.OfferID = dbo.tblOffer.ID " & " GROUP BY dbo.tblOffer.PointsValue, dbo.tblOffer.Salesvalue,dbo.tblOffer.POintsperSalesValue,dbo.tblCCardLedger.OfferID,dbo.tblOffer.TargetPoints, dbo.tblOffer.DiscountAmount, dbo.tblOffer.WhatToDoOntarget, dbo.tblCCardLedger.OfferID, dbo.tblCCardLedger.CustomerID " & " HAVING dbo.tblCCardLedger.CustomerID = " & Val(CustomerID))
            If Not rs.eof Then
                CustomerPoints = Format(Val(rs("POints")), "#0.00")
                ' The ledger sum just read is replaced by DCSApp.TCustPoints; Format rounds to two
                ' decimals and the string is converted back to Double.
                CustomerPoints = Format(Val(DCSApp.TCustPoints), "#0.00")
                TargetPoints = Val(rs("TargetPoints"))
                OfferSalesvalue = Val(rs("Salesvalue"))
                POintsperSalesValue = Val(rs("POintsperSalesValue"))
                PointsValue = Val(rs("PointsValue"))
                PointsToSettle = 0
                OfferID = rs("offerID")
            End If
            ' RedeemedPoints is still 0 at this point, so GetPoints sets PointsToSettle to 0 and
            ' the flag reports only whether it raised an exception.
            blnGotPoints = GetPoints()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub

    ''' <summary>
    ''' Starts from RedeemedPoints, limits it to CustomerPoints when both the balance and the offer
    ''' target are positive, then applies MaxRedeemablePoints when that cap is above 0. Example:
    ''' balance 80, target 100, requested 120, cap 50 gives 80, then 50.
    ''' </summary>
    Private Function GetPoints() As Boolean
        Try


            Dim mBillPoints As Double = Me.RedeemedPoints
            If CustomerPoints > 0 And TargetPoints > 0 Then
                If CustomerPoints >= mBillPoints Then
                    If Me.mMaxRedeemablePoints < mBillPoints And Me.mMaxRedeemablePoints > 0 Then
                        mBillPoints = Me.mMaxRedeemablePoints
                    End If
                Else
                    mBillPoints = CustomerPoints
                End If
            End If
            ' This second cap runs even when the balance or the target is 0, so a positive cap
            ' always bounds the result.
            If Me.mMaxRedeemablePoints < mBillPoints And Me.mMaxRedeemablePoints > 0 Then
                    mBillPoints = Me.mMaxRedeemablePoints
                End If

                PointsToSettle = mBillPoints
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
            ' On failure the balance, target, settled points and offer are cleared, so no partial
            ' figures remain.
            CustomerPoints = 0
            TargetPoints = 0
            PointsToSettle = 0
            OfferID = 0
            Return False
        End Try

    End Function
    ''' <summary>
    ''' The result is written to CashDiscount; when PointsValue is 0 or less the previous discount
    ''' stays.
    ''' </summary>
    Private Function GetCashDiscount() As Double
        If PointsValue > 0 Then
            CashDiscount = mPointsToSettle * PointsValue
        End If
    End Function

    Public Function SaveGiftVoucher(ByRef rs As sqlControl, mSaleRefID As Long) As Boolean
        ' Checked before the Try, so a missing connection reaches the caller as an exception
        ' rather than a message box.
        If rs Is Nothing Then
            Throw New ArgumentNullException("rs")
        End If
        Try


            If Me.IsPointsFetched = True Then

                ' A GiftVoucherCount of 0 skips the loop and the function returns its default of
                ' False.
                For i = 1 To CInt(Val(GiftVoucherCount))
                    ' A fresh ID is taken from GetMaxID for each voucher, so every row in the loop
                    ' gets its own key.
                    giftvoucherID = Val(GetMaxID("tblGiftVoucher", "GIftVoucherID", "", "").ToString)
                    Dim rndBytes(3) As Byte
                    Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider
                        rng.GetBytes(rndBytes)
                    End Using
                    ' The random part is 0 to 9999 plus 1, appended as text to the ID; for example
                    ' ID 57 with a remainder of 3421 gives 573422.
                    GiftVoucherNo = giftvoucherID & (CInt(BitConverter.ToUInt32(rndBytes, 0) Mod 10000UI) + 1)
                    ' Text fields have single quotes doubled; the VchDate column receives SaleDate
                    ' formatted as dd/MMM/yyyy, while the other dates use the default string
                    ' conversion.
                    rs.Execute(" INSERT INTO [dbo].[tblGiftVoucher]           (giftvoucherID,[GiftVoucherNo]           ,[VchDate]           ,[SaleRefID]           ,[SaleVchTypeID]           ,[SaleDate]           ,[GiftVchAmount]           ,[GiftVchStartDate]           ,[GiftVchEndDate]           ,[OfferGiftID]           ,[GiftVchConditionsText]           ,[OfferID],LedgerID,STATUS,MobileNo)            VALUES(" & giftvoucherID & ",'" & GiftVoucherNo & "','" & Format(SaleDate, "dd/MMM/yyyy") & "'," & mSaleRefID & "," & Me.VchtypeID & ",'" & SaleDate & "'," & Me.GiftVchAmount & ",'" & Me.GiftVchStartDate & "','" & Me.GiftVchEndDate & "','" & Me.OfferGiftID & "','" & Me.GiftVchConditionsText.Replace("'", "''") & "'," & Me.OfferID & "," & Me.LedgerID & ",'" & Replace(Me.STATUS, "'", "''") & "','" & Replace(Me.MobileNumber, "'", "''") & "')")

                    ' The first insert that reports no rows stops the loop with False, leaving
                    ' earlier rows in place; True needs every insert to report a row.
                    If rs.RecordCount > 0 Then
                        SaveGiftVoucher = True
                    Else
                        Return False
                    End If

                Next
            Else
                ' Nothing is written unless construction completed and set the fetched flag.
                Return False
            End If
        Catch ex As Exception
            ' Any database or conversion error is shown to the user and reported to the caller as
            ' False.
            MsgBox("Could not update gift voucher details. Save aborted with technical reasons listed below. " & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
End Class
