Partial Public Class frmcashDesk
    Inherits System.Windows.Forms.Form

#Region "Tender settings"
    ''' <summary>
    ''' The tender rows of the desk follow the settings tab: card, wallets, coupons, credit, cheque
    ''' and bank transfer rows show only when ticked, the currency row and button when currencies
    ''' are shown, and a locked ledger can not be changed. With blnLoad the ticks are first taken
    ''' from CashDeskSetting ("chkcard=1;chkWallets=0;..."); with blnSave they are kept as the
    ''' CASHDESKSETTINGS application setting.
    ''' </summary>
    Sub SetVisibleControl(ByVal CashDeskSetting As String, ByVal blnLoad As Boolean, ByVal blnSave As Boolean)
        Try
            Dim arrChecks() As CheckBox = {chkcard, chkWallets, chkCoupons, chkCredit, chkCheque, chkBank, chkExchangeShort, chkShownumpad, chkShowCurency, chkFocustoCard,
                                           chkLockcardledger, chkLockWalletledger, chkLockCouponLedger, chkLockcreditLedger, chkLockchequeLedger, chkLockbankedger}
            If blnLoad AndAlso CashDeskSetting IsNot Nothing AndAlso CashDeskSetting.Trim <> "" Then
                For Each strPair As String In CashDeskSetting.Split(";"c)
                    Dim arrPair() As String = strPair.Split("="c)
                    If arrPair.Length <> 2 Then Continue For
                    For Each chk As CheckBox In arrChecks
                        If chk.Name.ToUpper = arrPair(0).Trim.ToUpper Then chk.Checked = (Val(arrPair(1)) = 1)
                    Next
                Next
            End If

            ' Rows of tlptender: 7 card, 8 wallets, 9 coupons, 10 credit, 11 cheque, 12 bank transfer.
            Dim arrRows(,) As Object = {{7, chkcard}, {8, chkWallets}, {9, chkCoupons}, {10, chkCredit}, {11, chkCheque}, {12, chkBank}}
            For r As Integer = 0 To arrRows.GetUpperBound(0)
                Dim blnShow As Boolean = CType(arrRows(r, 1), CheckBox).Checked
                For c As Integer = 0 To tlptender.ColumnCount - 1
                    Dim ctl As Control = tlptender.GetControlFromPosition(c, arrRows(r, 0))
                    If ctl IsNot Nothing Then ctl.Visible = blnShow
                Next
                tlptender.RowStyles(arrRows(r, 0)).Height = IIf(blnShow, 35, 0)
            Next
            ' Foreign currency needs currencies enabled for the company; the previous short only
            ' a customer known by mobile number.
            Dim blnCurrency As Boolean = chkShowCurency.Checked AndAlso DCSApp.blnCurrency
            lblCurrency.Visible = blnCurrency
            txtCurrency.Visible = blnCurrency
            tlptender.RowStyles(6).Height = IIf(blnCurrency, 35, 0)
            tlptender.RowStyles(5).Height = IIf(chkExchangeShort.Checked AndAlso MMobileNo <> "", 31, 0)
            btnCurrency.Enabled = chkShowCurency.Checked
            btnNUmberPad.Enabled = chkShownumpad.Checked
            If Not chkShownumpad.Checked AndAlso TabControl1.SelectedIndex = 0 Then TabControl1.SelectedIndex = 2

            cmbCardLedger.Enabled = Not chkLockcardledger.Checked
            cmbWalletsLedger.Enabled = Not chkLockWalletledger.Checked
            cmbCouponsLedger.Enabled = Not chkLockCouponLedger.Checked
            cmbCreditLedger.Enabled = Not chkLockcreditLedger.Checked
            cmbChequeLedger.Enabled = Not chkLockchequeLedger.Checked
            cmbBankTransferLedger.Enabled = Not chkLockbankedger.Checked

            ' A mixed bill can start on the card amount instead of cash.
            If blnLoad AndAlso MstrMOP.ToUpper = "MIXED" AndAlso chkFocustoCard.Checked AndAlso chkcard.Checked Then txtCard.Focus()

            If blnSave Then
                Dim strSetting As String = ""
                For Each chk As CheckBox In arrChecks
                    strSetting &= chk.Name & "=" & IIf(chk.Checked, 1, 0) & ";"
                Next
                AppSettingsManage("CASHDESKSETTINGS", True, strSetting)
                DCSApp.CashDeskSettings = strSetting
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
#End Region

#Region "Keypad and tender boxes"
    ''' <summary>
    ''' A key of the pad types into the tender box that has the focus (cash when none has):
    ''' C clears it, Back removes the last character, any other key is added.
    ''' </summary>
    Private Sub One_Click(sender As Object, e As EventArgs) Handles One.Click, two.Click, Three.Click, Four.Click, Five.Click, Six.Click, Seven.Click, Eight.Click, Nine.Click, Zero.Click, dot.Click, Clear.Click, BackSpace.Click
        Try
            Dim strKey As String = CType(sender, Label).Tag & ""
            Dim txt As TextBox = TryCast(Me.ActiveControl, TextBox)
            If txt Is Nothing OrElse txt.ReadOnly OrElse Not txt.Enabled Then txt = txtCash
            If strKey.ToUpper = "C" Then
                txt.Text = ""
            ElseIf strKey.ToUpper = "BACK" Then
                If txt.TextLength > 0 Then txt.Text = txt.Text.Remove(txt.TextLength - 1, 1)
            Else
                txt.Text &= strKey
            End If
            txt.SelectionStart = txt.TextLength
        Catch ex As Exception
        End Try
    End Sub

    Private Sub One_MouseDown(sender As Object, e As MouseEventArgs) Handles One.MouseDown, two.MouseDown, Three.MouseDown, Four.MouseDown, Five.MouseDown, Six.MouseDown, Seven.MouseDown, Eight.MouseDown, Nine.MouseDown, Zero.MouseDown, dot.MouseDown, Clear.MouseDown, BackSpace.MouseDown
        CType(sender, Label).BackColor = Color.NavajoWhite
    End Sub

    Private Sub One_MouseUp(sender As Object, e As MouseEventArgs) Handles One.MouseUp, two.MouseUp, Three.MouseUp, Four.MouseUp, Five.MouseUp, Six.MouseUp, Seven.MouseUp, Eight.MouseUp, Nine.MouseUp, Zero.MouseUp, dot.MouseUp, Clear.MouseUp, BackSpace.MouseUp
        Dim lbl As Label = CType(sender, Label)
        Select Case (lbl.Tag & "").ToUpper
            Case "BACK", "C" : lbl.BackColor = Color.Firebrick
            Case Else : lbl.BackColor = Color.MintCream
        End Select
    End Sub

    Private Sub txtCash_TextChanged(sender As Object, e As EventArgs) Handles txtCash.TextChanged
        calcBalance()
    End Sub

    Private Sub txtCash_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCash.KeyDown
        ' Enter after the cash given saves the tender, as F5 does.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btnSave_Click(sender, e)
        End If
    End Sub

    Private Sub txtCredit_TextChanged(sender As Object, e As EventArgs) Handles txtCredit.TextChanged
        ' calcBalance writes this box itself, so only a typed amount recalculates.
        If Me.ActiveControl Is txtCredit Then calcBalance()
    End Sub

    Private Sub txtCardNo_TextChanged(sender As Object, e As EventArgs) Handles txtCardNo.TextChanged
        StrCardNo = txtCardNo.Text
    End Sub

    Private Sub cmbCardLedger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCardLedger.SelectedIndexChanged
        ' After picking the card ledger the amount is typed next.
        If Me.ActiveControl Is cmbCardLedger AndAlso txtCard.Enabled AndAlso txtCard.Visible Then txtCard.Focus()
    End Sub

    Private Sub txtUSD_TextChanged(sender As Object, e As EventArgs) Handles txtUSD.TextChanged, txtSAR.TextChanged, txtBHD.TextChanged, txtAED.TextChanged
        calcCurrency()
    End Sub
#End Region

End Class
