' Drives a cash-desk form. It maps function keys to payment fields and actions, and at load it
' sets fonts and colours and fills the foreign-currency rows from the Mycurrency tables. The
' exchange-rate labels filled at load are read back later by calcCurrency as divisors, so rows
' whose rate is zero or blank add nothing to the converted total. calcCurrency then hands off to
' calcBalance, and closing asks for confirmation before returning Abort.
Imports DCSCustomControls
Imports System.Drawing

Partial Public Class frmcashDesk
    Inherits System.Windows.Forms.Form

    Private Sub frmcashDesk_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Each key is tested with its own If, but a single key code can match only one branch. F5 is
    ''' taken by save, so the coupon field gets F6.
    ''' </summary>
    Private Sub frmcashDesk_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            ' KeyEventArgs derives from EventArgs, so the click handler can be reused directly and
            ' saving by key runs exactly the same code as the button.
            btnSave_Click(sender, e)
        End If

        If e.KeyCode = Windows.Forms.Keys.Escape Then
            ' Escape goes through the close button's confirmation prompt rather than closing the
            ' form directly.
            BtnClose_Click(sender, e)
        End If

        If e.KeyCode = Windows.Forms.Keys.F2 Then
            txtCash.Focus()
        End If

        If e.KeyCode = Windows.Forms.Keys.F3 Then
            txtCard.Focus()
        End If

        If e.KeyCode = Windows.Forms.Keys.F4 Then
            txtWallets.Focus()
        End If

        If e.KeyCode = Windows.Forms.Keys.F6 Then
            txtCoupons.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The whole setup sits in one Try, so any failure shows a warning titled with the product name
    ''' and skips the rest of the setup steps.
    ''' </summary>
    Private Sub frmcashDesk_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim wStyles As New WindowStyles
            Call wStyles.changewindowColor(Me)
            Me.BackColor = My.Settings.MyContrastColor
            ' Balance and payable amounts use 18 point, the bill and cash fields use 12 point, and
            ' the card label uses 8 point, all in one fixed face.
            lblBalanceValue.Font = New Font("Square721 BT", Convert.ToSingle(18), FontStyle.Bold)
            lblBillAmount.Font = New Font("Square721 BT", Convert.ToSingle(12), FontStyle.Bold)
            lblBillAmountValue.Font = New Font("Square721 BT", Convert.ToSingle(12), FontStyle.Bold)
            txtPayableAmount.Font = New Font("Square721 BT", Convert.ToSingle(18), FontStyle.Bold)
            lblCash.Font = New Font("Square721 BT", Convert.ToSingle(12), FontStyle.Bold)
            txtCash.Font = New Font("Square721 BT", Convert.ToSingle(12), FontStyle.Bold)
            txtCash.MyFont = New Font("Square721 BT", Convert.ToSingle(12), FontStyle.Bold)
            lblcardLabel.Font = New Font("Square721 BT", Convert.ToSingle(8), FontStyle.Bold)
            lblBalance.Font = New Font("Square721 BT", Convert.ToSingle(12), FontStyle.Bold)
            lblBalanceValue.Font = New Font("Square721 BT", Convert.ToSingle(18), FontStyle.Bold)

            ' The keypad buttons follow the user's font settings at 8 points larger. For example,
            ' a FontSize of 10 gives 18-point digits.
            One.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            two.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Three.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Four.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Five.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Six.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Seven.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Eight.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Nine.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            Zero.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            dot.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
            btnCurrency.BackColor = Color.DarkSlateGray
            btnSettings.BackColor = Color.DarkSlateGray
            btnNUmberPad.BackColor = Color.DarkSlateGray
            TabControl1.HideTabs = True
            If DCSApp.blnCurrency = True Then
                Dim i As Integer
                For i = 1 To 6
                    ' The currency ID held in slot i picks the case, but each case reads the rate
                    ' and name at the index equal to that ID, not at i. A slot holding ID 3 fills
                    ' the BHD row from index 3. IDs outside 1 to 6, or non-numeric IDs (Val gives
                    ' 0), fill nothing.
                    Select Case Val(Mycurrency.CurrencyID(i))
                        Case 1
                            lblUSDExchange.Text = Mycurrency.ExchangeRate(1)
                            txtUSD.InlineText = Mycurrency.CurrencyName(1)
                            ' A zero rate hides the row, but the label still holds that rate,
                            ' which calcCurrency skips through its greater-than-zero check.
                            If Val(Mycurrency.ExchangeRate(1)) = 0 Then tlpUSD.Visible = False
                        Case 2
                            lblSARExchange.Text = Mycurrency.ExchangeRate(2)
                            txtSAR.InlineText = Mycurrency.CurrencyName(2)
                            If Val(Mycurrency.ExchangeRate(2)) = 0 Then tlpSAR.Visible = False
                        Case 3
                            lblBHDExchange.Text = Mycurrency.ExchangeRate(3)
                            txtBHD.InlineText = Mycurrency.CurrencyName(3)
                            If Val(Mycurrency.ExchangeRate(3)) = 0 Then tlpBHD.Visible = False
                        Case 4
                            lblAEDExchange.Text = Mycurrency.ExchangeRate(4)
                            txtAED.InlineText = Mycurrency.CurrencyName(4)
                            If Val(Mycurrency.ExchangeRate(4)) = 0 Then tlpAED.Visible = False
                        Case 5
                            lblKWDExchange.Text = Mycurrency.ExchangeRate(5)
                            txtKWD.InlineText = Mycurrency.CurrencyName(5)
                            If Val(Mycurrency.ExchangeRate(5)) = 0 Then tlpKWD.Visible = False
                        Case 6
                            lblOMRExchange.Text = Mycurrency.ExchangeRate(6)
                            txtOMR.InlineText = Mycurrency.CurrencyName(6)
                            If Val(Mycurrency.ExchangeRate(6)) = 0 Then tlpOMR.Visible = False
                    End Select
                Next
                ' With currencies on, the toolbar's first column takes a third of the width.
                ' Otherwise it collapses to zero pixels and the show-currency checkbox is
                ' disabled.
                Me.tlpToolBar.ColumnStyles(0).SizeType = SizeType.Percent
                Me.tlpToolBar.ColumnStyles(0).Width = 33.33
                Me.chkShowCurency.Enabled = True
            Else
                Me.tlpToolBar.ColumnStyles(0).SizeType = SizeType.Absolute
                Me.tlpToolBar.ColumnStyles(0).Width = 0
                Me.chkShowCurency.Enabled = False
            End If
            txtCash.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#Region "Currency Calculations"
    ''' <summary>
    ''' The textbox doubles as the running total: each step reparses it with Val and adds one amount
    ''' divided by its rate. For example, USD 10 at rate 0.25 gives 40, and SAR 50 at rate 2.5 adds
    ''' 20 for 60. If an exception occurs it is swallowed, leaving a partial total and skipping
    ''' calcBalance.
    ''' </summary>
    Private Function calcCurrency() As Double
        Try
            txtCurrency.Enabled = False
            ' Resetting to 0 makes every call recompute from scratch instead of adding to the
            ' previous total.
            txtCurrency.Text = 0
            ' Only positive rates are used, which avoids dividing by zero and ignores rows whose
            ' rate is blank, since Val of empty text is 0.
            If Val(lblUSDExchange.Text) > 0 Then
                txtCurrency.Text = Val(txtUSD.Text) / Val(lblUSDExchange.Text)
            End If
            If Val(lblSARExchange.Text) > 0 Then
                txtCurrency.Text = Val(txtCurrency.Text) + (Val(txtSAR.Text) / Val(lblSARExchange.Text))
            End If
            If Val(lblBHDExchange.Text) > 0 Then
                txtCurrency.Text = Val(txtCurrency.Text) + (Val(txtBHD.Text) / Val(lblBHDExchange.Text))
            End If
            If Val(lblAEDExchange.Text) > 0 Then
                txtCurrency.Text = Val(txtCurrency.Text) + (Val(txtAED.Text) / Val(lblAEDExchange.Text))
            End If
            If Val(lblKWDExchange.Text) > 0 Then
                txtCurrency.Text = Val(txtCurrency.Text) + (Val(txtKWD.Text) / Val(lblKWDExchange.Text))
            End If
            If Val(lblOMRExchange.Text) > 0 Then
                txtCurrency.Text = Val(txtCurrency.Text) + (Val(txtOMR.Text) / Val(lblOMRExchange.Text))
            End If
            ' Formatting happens once at the end, so rounding to the business amount format is
            ' applied to the final sum only.
            txtCurrency.Text = Format(Val(txtCurrency.Text), DCSApp.GBizAmt)
            ' The balance is recomputed only after the converted total is in place, since it
            ' depends on it.
            Call calcBalance()
        Catch ex As Exception

        End Try
    End Function

#End Region

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Try
            ' Answering No leaves the form open with nothing changed.
            If MsgBox("Are you sure to close cash desk without saving. This will not save sales also. ", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
                ' Abort is set before closing so the caller can tell the desk was abandoned rather
                ' than saved.
                Me.DialogResult = Windows.Forms.DialogResult.Abort
                Me.Close()
                Me.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
