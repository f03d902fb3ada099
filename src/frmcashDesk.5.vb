' Handles the cash desk form's currency and card-settings panels. The currency, settings and
' number pad buttons each select a tab of TabControl1, widen the form to 915 and center it, and
' the close button shrinks it back to 558 and calls SaveCardSettings. Checkbox handlers act only
' when the sending box holds focus, then refresh the layout through SetVisibleControl. Edits to
' the currency and exchange boxes recompute totals through calcCurrency or calcBalance.
Partial Public Class frmcashDesk
    Inherits System.Windows.Forms.Form

#Region "CURRENCY SETTINGS"

    ''' <summary>
    ''' Both currency amount boxes share calcCurrency, so editing either one recomputes the
    ''' conversion at once.
    ''' </summary>
    Private Sub txtKWD_TextChanged(sender As Object, e As EventArgs) Handles txtKWD.TextChanged
        calcCurrency()
    End Sub

    Private Sub txtOMR_TextChanged(sender As Object, e As EventArgs) Handles txtOMR.TextChanged
        calcCurrency()
    End Sub

    Private Sub btnCurrency_Click(sender As Object, e As EventArgs) Handles btnCurrency.Click
        Try
            ' Tab index 1 holds the currency panel, while index 0 is the number pad and index 2
            ' the card settings.
            TabControl1.SelectedIndex = 1
            Me.Width = 915
            Me.StartPosition = FormStartPosition.CenterParent

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "CARD SETTINGS"

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        TabControl1.SelectedIndex = 2
        tlpAdvanced.Visible = True

        Me.Width = 915
        Me.StartPosition = FormStartPosition.CenterParent

    End Sub

    Private Sub chkcard_CheckedChanged(sender As Object, e As EventArgs) Handles chkcard.CheckedChanged, chkWallets.CheckedChanged, chkCoupons.CheckedChanged, chkCredit.CheckedChanged, chkCheque.CheckedChanged, chkBank.CheckedChanged, chkExchangeShort.CheckedChanged, chkShownumpad.CheckedChanged, chkShowCurency.CheckedChanged

        On Error Resume Next
        Dim mychk As CheckBox = CType(sender, CheckBox)
        ' Changes made in code happen while focus is on another control, so they return here and
        ' skip the layout refresh.
        If Me.ActiveControl.Name <> mychk.Name Then Exit Sub 'ONLY INTEREST IN THE CHECKBOX CHECKED THAT IS CALLING THE EVENT
        SetVisibleControl("", False, True)

    End Sub


    Private Sub txtExchangeShort_Click(sender As Object, e As EventArgs) Handles txtExchangeShort.Click

    End Sub

    ''' <summary>
    ''' Each keystroke in the exchange box recalculates the balance, not the currency conversion.
    ''' </summary>
    Private Sub txtExchangeShort_TextChanged(sender As Object, e As EventArgs) Handles txtExchangeShort.TextChanged
        calcBalance()
    End Sub

    Private Sub btnNUmberPad_Click(sender As Object, e As EventArgs) Handles btnNUmberPad.Click
        TabControl1.SelectedIndex = 0
        tlpAdvanced.Visible = True
        ' Only the number pad button sets the height to 425; the other panel buttons leave the
        ' height unchanged.
        Me.Height = 425
        Me.Width = 915
        Me.StartPosition = FormStartPosition.CenterParent

    End Sub
    Private Sub btnCloseSettings_Click(sender As Object, e As EventArgs) Handles btnCloseSettings.Click
        On Error Resume Next

        Me.Width = 558
        Me.StartPosition = FormStartPosition.CenterParent
        ' The form shrinks back to 558 before the card settings are saved.
        SaveCardSettings()
    End Sub

    Private Sub chkBank_Click(sender As Object, e As EventArgs) Handles chkcard.Click, chkWallets.Click, chkCoupons.Click, chkCheque.Click, chkBank.Click
        On Error Resume Next
        Dim mychk As CheckBox = CType(sender, CheckBox)
        If Me.ActiveControl.Name <> mychk.Name Then Exit Sub 'ONLY INTERESTED IN THE CHECKBOXES 
        ' The notice appears only while MstrMOP is "CASH", where these payment options have no
        ' effect until mixed mode is chosen.
        If MstrMOP = "CASH" Then
            NotifyIcon("CASH DESK", "these settings will be active when MIXED cash mode is selected", 5000)
        End If
    End Sub

    Private Sub chkFocustoCard_CheckedChanged(sender As Object, e As EventArgs) Handles chkFocustoCard.CheckedChanged
        On Error Resume Next
        Dim mychk As CheckBox = CType(sender, CheckBox)
        If Me.ActiveControl.Name <> mychk.Name Then Exit Sub 'ONLY INTEREST IN THE CHECKBOX CHECKED THAT IS CALLING THE EVENT
        SetVisibleControl("", False, True)
    End Sub
#End Region


    Private Sub frmcashDesk_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    Private Sub cmbCreditLedger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCreditLedger.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The four ledger-lock boxes use the same focus guard and layout refresh as the payment-method
    ''' boxes.
    ''' </summary>
    Private Sub chkLockcardledger_CheckedChanged(sender As Object, e As EventArgs) Handles chkLockcardledger.CheckedChanged, chkLockWalletledger.CheckedChanged, chkLockCouponLedger.CheckedChanged, chkLockcreditLedger.CheckedChanged
        On Error Resume Next
        Dim mychk As CheckBox = CType(sender, CheckBox)
        If Me.ActiveControl.Name <> mychk.Name Then Exit Sub 'ONLY INTEREST IN THE CHECKBOX CHECKED THAT IS CALLING THE EVENT
        SetVisibleControl("", False, True)
    End Sub

End Class
