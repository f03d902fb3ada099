' Event handlers for a receipt voucher form. They switch the ledger list between cash, bank and
' advanced modes, check the typed ledger, keep the voucher date inside the financial year, copy
' dates from the alternate-calendar pickers into the standard date pickers, and feed search text
' to the item sub-window. Saving checks permission and the required fields, then awaits
' SaveToDatabase. On success it clears and reloads a fresh voucher of the same type. Whatever the
' save result, it then brings forward the print output chosen by the print scheme.
Imports System.ComponentModel

Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form


    Private Sub cboAdvancedMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAdvancedMode.SelectedIndexChanged
        On Error Resume Next
        ' The handler only reloads ledgers when the user is working in this combo, so changes to
        ' its selection made in code do not rebuild the list.
        If ActiveControl.Name <> cboAdvancedMode.Name Then Return
        Dim strLPPre = ""
        ' The default filter uses the configured debit groups, or groups 16 and 17 if none are
        ' set. For example, DebitGroupIDs "3,5" gives "where AccountGroupID in(3,5)". Cash mode
        ' replaces this with group 17, Bank mode with group 16 or ledgers flagged blnBank, and
        ' Advanced keeps the default.
        If mytrans.DebitGroupIDs <> "" Then
            strLPPre = "where  AccountGroupID in(" & mytrans.DebitGroupIDs & ") "
        Else
            strLPPre = "where  AccountGroupID in(16,17) "
        End If
        Select Case cboAdvancedMode.Text
            Case "Cash" ''select only cash ledgers
                tlpDRCR.Visible = False
                strLPPre = "where  AccountGroupID in(17) "
                ' The '<ALL>' row with id -1 is produced once per tblledger row, but UNION removes
                ' the duplicates, so it appears once. The Order by sorts the combined list.
                loadcontrol(cmbLedger, "select -1 as Lid , '<ALL>' as LedgerCode from tblledger union Select LID,LedgerCode  from tblledger " & strLPPre & " Order by LedgerCode", False, False, True, False)
                'for increase the size
                tlbgrid.RowStyles(2).Height = 0
                tlbgrid.RowStyles(0).SizeType = SizeType.Absolute
            Case "Bank"
                ' Bank and Advanced modes restore the third grid row to 60, which Cash mode
                ' collapsed to 0. Advanced is the only mode that shows the Dr/Cr panel.
                tlbgrid.RowStyles(2).Height = 60
                tlbgrid.RowStyles(0).SizeType = SizeType.Absolute
                strLPPre = "where  (AccountGroupID in(16)  or isnull(blnBank,0)=1) "
                tlpDRCR.Visible = False
                loadcontrol(cmbLedger, "select -1 as Lid , '<ALL>' as LedgerCode from tblledger union Select LID,LedgerCode  from tblledger " & strLPPre & " Order by LedgerCode", False, False, True, False)
            Case "Advanced" ''set to default 
                tlbgrid.RowStyles(2).Height = 60
                tlbgrid.RowStyles(0).SizeType = SizeType.Absolute
                tlpDRCR.Visible = True
                loadcontrol(cmbLedger, "select -1 as Lid , '<ALL>' as LedgerCode from tblledger union Select LID,LedgerCode  from tblledger " & strLPPre & " Order by LedgerCode", False, False, True, False)
        End Select
    End Sub


    Private Sub cmbLedger_Validating(sender As Object, e As CancelEventArgs) Handles cmbLedger.Validating
        Try
            ' A True result cancels validation and keeps focus in the combo. The selection handler
            ' is then called directly, with no sender, so state tied to the ledger is refreshed
            ' after typed input. Errors are silently ignored.
            e.Cancel = AutoCompleteCombovalidate(cmbLedger, "LEDGER", "")
            cmbLedger_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnVersion_Click_1(sender As Object, e As EventArgs) Handles btnVersion.Click
        Try
            Cursor = Cursors.WaitCursor
            panelPrintSettings.Visible = Not panelPrintSettings.Visible
            ' Centres the panel on the form. For example, Width 1000 and panel width 400 give Left
            ' 300. The division yields a Double, which is converted to an integer on assignment.
            panelPrintSettings.Left = (Width - panelPrintSettings.Width) / 2
            panelPrintSettings.Top = (Height - panelPrintSettings.Height) / 2
            panelPrintSettings.BringToFront()
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btntxnNo.Click
        Try
            Dim sqlC As New sqlControl
            ' The voucher id is read from txtVchNo.Tag; Val turns a non-numeric tag into 0. If no
            ' payment row matches, nothing is shown.
            sqlC.Open("SELECT             [PartyName]       ,[PartyAccountNumber]       ,[PartyBankName]       ,[PartyIFSC]       ,[Amount]       ,[ReqID],DrAccNo,UTRNO   FROM [tblICICIPayment] where InvID=" & Val(txtVchNo.Tag))
            If Not sqlC.eof Then
                ShowMessage("ICICI Payment Gateway", "Party : " & sqlC("PartyName") & " " & sqlC("PartyAccountNumber") & " " & sqlC("PartyBankName") & vbCrLf &
                   "Amount : " & sqlC("Amount") & vbCrLf & "UTR No : " & sqlC("UTRNO") & vbCrLf & "Paid From " & sqlC("DrAccNo"), vbOKCancel)

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnTestPrint2_Click(sender As Object, e As EventArgs) Handles btnTestPrint2.Click
        MsgBox("WORK in progress")
    End Sub

    Private Sub dtpVchDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpVchDate.ValueChanged
        Try

            ' Clamps the date to the financial year. Setting Value raises this event again, but
            ' the second pass finds the date in range and stops.
            If dtpVchDate.Value < DCSApp.FyStartDate Then dtpVchDate.Value = DCSApp.FyStartDate
            If dtpVchDate.Value > DCSApp.FyEndDate Then dtpVchDate.Value = DCSApp.FyEndDate
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbLedger_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbLedger.KeyDown
        Try
            ' Enter moves to the search box only while tax mode is disabled. It places the caret
            ' after the existing text and sets SuppressNavigation on the ledger combo.
            If e.KeyCode = Keys.Enter Then
                If cmbTaxMode.Enabled = False Then
                    txtSearch.Focus()
                    txtSearch.SelectionStart = txtSearch.Text.Length + 1
                    cmbLedger.SuppressNavigation = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub bsDatePicker1_DateChanged(sender As Object, e As BSDateLibrary.DateChangedEventArgs) Handles bsDatePicker1.DateChanged
        Try
            ' The picker's text is parsed into a BsDate. The short date string of its EngDate goes
            ' through CDate, so no time part is copied. Setting dtpVchDate.Value also runs the
            ' financial-year clamp. If parsing fails, both the date and getVsDate stay unchanged.
            Dim getVsDate = bsDatePicker1.Text
            Dim bsDate As New BSDateLibrary.BsDate(getVsDate)
            dtpVchDate.Value = CDate(bsDate.EngDate.ToShortDateString)
            Me.getVsDate = getVsDate
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BsDatePicker2_DockChanged(sender As Object, e As EventArgs) Handles BsDatePicker2.DockChanged
        Try
            ' Mirrors the cheque-date picker into dtpChequedate and getVsChkDate, in the same way
            ' as the voucher date.
            Dim getVsChkDate = BsDatePicker2.Text
            Dim bsDate As New BSDateLibrary.BsDate(getVsChkDate)
            dtpChequedate.Value = CDate(bsDate.EngDate.ToShortDateString)
            Me.getVsChkDate = getVsChkDate
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxDCS1_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged, TxtLNameSearch.TextChanged
        ' Both search boxes share this handler. When txtSearch is non-empty it takes
        ' TxtLNameSearch's text. Mode 0 always refreshes the sub-window, modes 1 and 2 refresh it
        ' only if it is already open, and other modes do nothing.
        If Not txtSearch.Text = "" Then
            txtSearch.Text = TxtLNameSearch.Text
            If mytrans.IntSmartSearchBehavourMode = 0 Then
                ShowSubWindow(TxtLNameSearch.Text)
            ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
                If dgvSubMenu.Visible = True Then
                    ShowSubWindow(TxtLNameSearch.Text)
                End If
            End If
        End If

    End Sub

    Private Sub mecaption_Click(sender As Object, e As EventArgs) Handles mecaption.Click

    End Sub

    Private Sub windowFrame_Paint(sender As Object, e As PaintEventArgs) Handles windowFrame.Paint


    End Sub

    Private Sub cboDrCr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDrCr.SelectedIndexChanged

    End Sub

    Private Async Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sqlC As New sqlControl
        Dim msg As String = MSTRhold
        ' A mode string containing "Hold" or "Cancel", in any case, becomes "Hold". Anything else
        ' becomes empty. "Hold" skips the required-field checks below, but not the balance and row
        ' checks.
        If InStr(msg, "Hold", CompareMethod.Text) > 0 Then msg = "Hold" Else If InStr(msg, "Cancel", CompareMethod.Text) > 0 Then msg = "Hold" Else msg = ""
        Try
            ' Editing needs the update permission and a new voucher needs the new-entry
            ' permission, each keyed by the voucher type id plus "Key".
            If CheckUserPermission(IIf(Me.mblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchTypeID & "Key", False, "") = False Then Return
            ' A zero or non-numeric mobile tag is replaced with "100" before saving.
            If Val(txtMobileNo.Tag.ToString) = 0 Then txtMobileNo.Tag = "100"

            ' A zero balance or an empty grid stops the save with a notification, even for held
            ' vouchers.
            If Val(lblBalance.Text) = 0 Or DGVItem.Rows.Count = 0 Then
                Dim msgNotif As New notifier
                msgNotif.shownotification("Receipt Save", "Please Enter Ledgers to save.... ")
                Return
            End If

            ' Each check below stops at the first missing field and focuses it, but only if that
            ' control is enabled and visible.
            If Trim(txtVchNo.Text) = "" And msg <> "Hold" Then
                MsgBox("Please enter a InvoiceNo.", MsgBoxStyle.Information)
                If txtVchNo.Enabled = True And txtVchNo.Visible = True Then txtVchNo.Focus()
                Return
            End If
            If cmbCostCentre.SelectedIndex < 0 And msg <> "Hold" Then
                MsgBox("Please select a CostCenter.", MsgBoxStyle.Information)
                If cmbCostCentre.Enabled = True And cmbCostCentre.Visible = True Then cmbCostCentre.Focus()
                Return
            End If
            If cmbStateCode.SelectedIndex < 0 And msg <> "Hold" Then
                MsgBox("Please select a State.", MsgBoxStyle.Information)
                If cmbStateCode.Enabled = True And cmbStateCode.Visible = True Then cmbStateCode.Focus()
                Return
            End If
            If cmbTaxMode.SelectedIndex < 0 And msg <> "Hold" Then
                MsgBox("Please select TaxMode.", MsgBoxStyle.Information)
                If cmbTaxMode.Enabled = True And cmbTaxMode.Visible = True Then cmbTaxMode.Focus()
                Return
            End If

            If cmbLedger.SelectedIndex < 0 And msg <> "Hold" Then
                MsgBox("Please select Account Ledger", MsgBoxStyle.Information)
                If cmbLedger.Enabled = True And cmbLedger.Visible = True Then cmbLedger.Focus()
                Return
            End If
            If cmbStaff.SelectedIndex < 0 And msg <> "Hold" Then
                MsgBox("Please select SalesStaff.", MsgBoxStyle.Information)
                If cmbStaff.Enabled = True And cmbStaff.Visible = True Then cmbStaff.Focus()
                Return
            End If

            If cboDrCr.SelectedIndex < 0 And msg <> "Hold" Then
                MsgBox("Please select Credit or Debit.", MsgBoxStyle.Information)
                If cboDrCr.Enabled = True And cboDrCr.Visible = True Then cboDrCr.Focus()
                Return
            End If

            If cmbLedger.SelectedIndex < 0 And msg <> "Hold" Then
                MsgBox("Please select Credit or Debit.", MsgBoxStyle.Information)
                If cmbLedger.Enabled = True And cmbLedger.Visible = True Then cmbLedger.Focus()
                Return
            End If

            Dim intRateFldPresent As Integer = 0
            Dim blnValidDetails As Boolean = False
            If DGVItem.RowCount > 0 Then blnValidDetails = True
            If blnValidDetails = False Then
                MsgBox("Please enter details to save.", MsgBoxStyle.Exclamation)
                txtSearch.Focus()
                txtSearch.SelectionStart = txtSearch.Text.Length + 1
                Return
            End If

            ' Awaiting keeps the form responsive while saving. The payment check on the next line
            ' runs whether or not the save succeeded.
            Dim retVAL As Boolean = Await Me.SaveToDatabase(msg)
            If PaymentForICICI(Val(txtVchNo.Tag)) Then

            End If
            ' After a successful save the form is cleared and the sub-window is rebound if
            ' required. A fresh voucher of the same type is loaded with -1 ids, and focus returns
            ' to the voucher number.
            If retVAL Then
                clearControl()
                If BlnrefreshItemSearchWindow Then
                    BindSubwindow()
                End If
                LoadWindow(MVchType, False, -1, "", False, Me.MVchTypeID, Me.MParentVchTypeID, -1, False)
                If txtVchNo.Enabled = True And txtVchNo.Visible = True Then txtVchNo.Focus()
            End If
            ' The selected print scheme decides which output gets focus. Scheme 0 brings rd, or
            ' else rv, to the front; scheme 1 does nothing. Schemes 2 and 3 bring PD or Wp to the
            ' front when preview is enabled, and otherwise close it. This runs even when the save
            ' returned False.
            If cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 0 Then
                If Me.rd.Visible = True Then
                    rd.Focus()
                    rd.BringToFront()
                ElseIf Me.rv.Visible = True Then
                    rv.Focus()
                    rv.BringToFront()
                End If

            ElseIf cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 1 Then
            ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 2 Then
                If mytrans.BLNSHOWPREVIEW = True Then
                    PD.Focus()
                    PD.BringToFront()
                Else
                    PD.Close()
                End If
            ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 3 Then
                If mytrans.BLNSHOWPREVIEW = True Then
                    Wp.Focus()
                    Wp.BringToFront()
                Else
                    Wp.Close()
                End If
            End If
        Catch ex As Exception
            ' Any exception from validation, saving or printing is shown to the user as an
            ' information message.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

End Class
