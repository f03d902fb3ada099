''' <summary>
''' Settles a customer's loyalty points against the bill (Loadwindow) or issues the gift voucher
''' of an offer (LoadwindowforGiftVoucher). Both work on the caller's clsCustomerPointSettlement
''' and answer OK when the customer takes it; the caller saves what the object then holds.
''' </summary>
Public Class frmcustomerpointsSettling
    ''' <summary>
    ''' Holds the caller's object, set by Loadwindow or LoadwindowforGiftVoucher. Until one of them
    ''' runs, every handler that reads it exits or does nothing.
    ''' </summary>
    Dim MObj As clsCustomerPointSettlement
    ''' <summary>
    ''' Records which loader ran. It decides what OK checks and whether skipping or closing resets
    ''' the points.
    ''' </summary>
    Dim MblnGiftVoucher As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Loadwindow(ByRef objPoints As clsCustomerPointSettlement)
        Try
            ' MObj and the mode flag are set before the text box is filled, so the TextChanged
            ' raised below works on this object in points mode.
            MObj = objPoints
            MblnGiftVoucher = False
            Me.Text = "Customer Points"
            lblCaption1.Text = "Customer Points"
            lblValue1.Text = Format(MObj.CustomerPoints, "#0.00")
            lblCaption2.Text = "Target Points"
            lblValue2.Text = Format(MObj.TargetPoints, "#0.00")
            lblCaption3.Text = "Max. Redeemable Points"
            ' A limit of zero or less means no limit, matching btnOK_Click, which applies the
            ' limit only when it is positive.
            lblValue3.Text = IIf(MObj.MaxRedeemablePoints > 0, Format(MObj.MaxRedeemablePoints, "#0.00"), "No limit")
            lblPointsToSettle.Text = "Points to Settle"
            ' Setting the text raises txtPointsToSettle_TextChanged, which writes the value back
            ' and refreshes the discount.
            txtPointsToSettle.Text = Format(MObj.PointsToSettle, "#0.00")
            txtPointsToSettle.ReadOnly = False
            lblCashDiscount.Text = "Cash Discount"
            txtCashDiscount.Text = Format(MObj.CashDiscount, "#0.00")
            lblConditions.Text = ""
            ' Besides hiding the dates, this turns the discount box back to read-only, numeric and
            ' right-aligned, undoing an earlier gift-voucher load.
            ShowDateRows(False)
            btnOK.Text = "&Redeem"
            ActiveControl = txtPointsToSettle
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Public Sub LoadwindowforGiftVoucher(ByRef objGift As clsCustomerPointSettlement)
        Try
            MObj = objGift
            ' With the flag set first, the "1" below does not go through the points handler.
            MblnGiftVoucher = True
            Me.Text = "Gift Voucher"
            lblCaption1.Text = "Gift Voucher"
            lblValue1.Text = MObj.GiftVoucherName
            lblCaption2.Text = "Voucher Amount"
            lblValue2.Text = FormatAmt(MObj.GiftVchAmount)
            lblCaption3.Text = "Bill Amount"
            lblValue3.Text = FormatAmt(MObj.SaleAmount)
            lblPointsToSettle.Text = "No. of Vouchers"
            txtPointsToSettle.Text = "1"
            txtPointsToSettle.ReadOnly = False
            lblCashDiscount.Text = "Mobile No"
            txtCashDiscount.ReadOnly = False
            ' The discount box is reused for the mobile number, so it must accept text.
            txtCashDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
            txtCashDiscount.TextAlign = HorizontalAlignment.Left
            txtCashDiscount.Text = MObj.MobileNumber
            ' The voucher runs for the offer's days counted from the bill date where they are set,
            ' otherwise for the offer gift's own validity.
            Dim dtStart As Date = MObj.GiftVchStartDate
            Dim dtEnd As Date = MObj.GiftVchEndDate
            ' Either offset above zero switches both dates to bill-relative ones. For example,
            ' start 0 and end 30 run from the sale date to 30 days after it.
            If MObj.OfferStartDaysFromInvdate > 0 Or MObj.OfferEndDaysFromInvdate > 0 Then
                dtStart = MObj.SaleDate.AddDays(MObj.OfferStartDaysFromInvdate)
                dtEnd = MObj.SaleDate.AddDays(MObj.OfferEndDaysFromInvdate)
            End If
            ' The picker raises an error for a value below its MinDate, so an earlier start is
            ' replaced by the sale date. An end before the start is moved up to the start.
            If dtStart < dtpStartDate.MinDate Then dtStart = MObj.SaleDate
            If dtEnd < dtStart Then dtEnd = dtStart
            dtpStartDate.Value = dtStart
            dtpEndDate.Value = dtEnd
            lblConditions.Text = MObj.GiftVchConditionsText
            ShowDateRows(True)
            btnOK.Text = "&Issue"
            ActiveControl = txtPointsToSettle
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub ShowDateRows(ByVal blnShow As Boolean)
        lblStartDate.Visible = blnShow
        dtpStartDate.Visible = blnShow
        lblEndDate.Visible = blnShow
        dtpEndDate.Visible = blnShow
        ' Only hiding resets the box. The gift loader sets its own text format before calling with
        ' True.
        If Not blnShow Then
            txtCashDiscount.ReadOnly = True
            txtCashDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
            txtCashDiscount.TextAlign = HorizontalAlignment.Right
        End If
    End Sub

    Private Sub txtPointsToSettle_TextChanged(sender As Object, e As EventArgs) Handles txtPointsToSettle.TextChanged
        Try
            ' In gift mode the box holds a voucher count, which does not drive any discount.
            If MObj Is Nothing Or MblnGiftVoucher Then Exit Sub
            ' The class recomputes the discount from the points; shown as the user types.
            If Val(txtPointsToSettle.Text) > MObj.CustomerPoints And MObj.CustomerPoints > 0 Then Exit Sub
            MObj.PointsToSettle = Val(txtPointsToSettle.Text)
            txtCashDiscount.Text = Format(MObj.CashDiscount, "#0.00")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            If MObj Is Nothing Then Exit Sub
            If MblnGiftVoucher Then
                ' Val gives 0 for blank or non-numeric text, so such entries are rejected here.
                If Val(txtPointsToSettle.Text) < 1 Then
                    MsgBox("Please enter the number of vouchers to issue.", MsgBoxStyle.Information)
                    txtPointsToSettle.Focus()
                    Exit Sub
                End If
                If dtpEndDate.Value.Date < dtpStartDate.Value.Date Then
                    MsgBox("The voucher cannot end before it starts.", MsgBoxStyle.Information)
                    dtpEndDate.Focus()
                    Exit Sub
                End If
                ' CInt rounds to the nearest whole number, so "2.6" issues 3 vouchers.
                MObj.GiftVoucherCount = CInt(Val(txtPointsToSettle.Text))
                MObj.GiftVchStartDate = dtpStartDate.Value.Date
                MObj.GiftVchEndDate = dtpEndDate.Value.Date
                MObj.MobileNumber = Trim(txtCashDiscount.Text)
                MObj.STATUS = "ACTIVE"
            Else
                Dim dblPoints As Double = Val(txtPointsToSettle.Text)
                ' The checks run in order: above zero, within the balance, then within a positive
                ' limit. With a balance of 500 and a limit of 200, entering 300 passes the balance
                ' check and fails at the limit.
                If dblPoints <= 0 Then
                    MsgBox("Please enter the points to settle.", MsgBoxStyle.Information)
                    txtPointsToSettle.Focus()
                    Exit Sub
                End If
                If dblPoints > MObj.CustomerPoints Then
                    MsgBox("The customer has only " & Format(MObj.CustomerPoints, "#0.00") & " points.", MsgBoxStyle.Information)
                    txtPointsToSettle.Focus()
                    Exit Sub
                End If
                If MObj.MaxRedeemablePoints > 0 And dblPoints > MObj.MaxRedeemablePoints Then
                    MsgBox("At most " & Format(MObj.MaxRedeemablePoints, "#0.00") & " points can be settled on this bill.", MsgBoxStyle.Information)
                    txtPointsToSettle.Focus()
                    Exit Sub
                End If
                MObj.PointsToSettle = dblPoints
                ' The flag tells the caller to apply PointsToSettle to the bill.
                MObj.BlnRedeemPoints = True
            End If
            ' With DialogResult set to OK, FormClosing leaves the validated values as they are.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnSkip_Click(sender As Object, e As EventArgs) Handles btnSkip.Click
        Try
            ' Skipping settles nothing: the bill keeps no settled points.
            If MObj IsNot Nothing And Not MblnGiftVoucher Then
                MObj.BlnRedeemPoints = False
                MObj.PointsToSettle = 0
            End If
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub frmcustomerpointsSettling_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing with the window's X is a skip.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK And MObj IsNot Nothing And Not MblnGiftVoucher Then
            MObj.BlnRedeemPoints = False
            MObj.PointsToSettle = 0
        End If
    End Sub

    Private Sub frmcustomerpointsSettling_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim style As New InventoryBiz.WindowStyles
            style.changewindowColor(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
