' Validates an inward voucher held in this form's controls and, if every check passes, saves it
' and resets the window for the next entry. SaveThisTransaction first picks a hold mode from
' MSTRhold and checks the user's permission. It then runs a fixed sequence of checks, each of
' which warns the user and returns early with a message. It goes on to batch codes, landing-cost
' rows and a duplicate-purchase lookup before awaiting SaveToDatabase with the form disabled.
' Afterwards it brings the output of the selected print scheme forward, and the caller gets an
' empty string on success or a text naming the prefix, voucher number and reason.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports System.Threading.Tasks
Imports Newtonsoft.Json.Linq
Partial Public Class frmInwardtransaction
    Inherits Form

    ''' <summary>
    ''' Returns "" when no check stopped the save, otherwise "Prefix : x; VchNo : y reason". Each
    ''' failure return is wrapped in its own Try, so that if reading the text boxes throws, "Un
    ''' identifiable error" comes back instead. Exceptions raised elsewhere are shown in a message
    ''' box and returned in the same format by the two Catch blocks at the end.
    ''' </summary>
    Public Async Function SaveThisTransaction(Optional blnForImportOnly As Boolean = False) As Task(Of String)
        Try
            Dim SQLx As New sqlControl
            Dim hold As String

            ' InStr with CompareMethod.Text is case-insensitive, so "hold" or "HOLD" also matches.
            ' A value containing both words takes the Hold branch because it is tested first.
            hold = MSTRhold

            If InStr(hold, "Hold", CompareMethod.Text) > 0 Then
                ' Hold mode still needs new-entry permission, but it relaxes the invoice-number
                ' and selection checks below, which all test hold <> "Hold".
                hold = "Hold"
                'validate user permission
                If Not CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key", False, "") Then
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " User permission denioed"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If
            ElseIf InStr(hold, "Cancel", CompareMethod.Text) > 0 Then
                ' A cancel request is saved in the same "Hold" mode but skips the permission check
                ' entirely.
                hold = "Hold"
            Else
                hold = ""
                'validate user permission
                If Not CheckUserPermission(IIf(mytrans.BlnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchTypeID & "Key", False, "") Then
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " User permission denioed"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try

                End If
            End If

            Try
                ' Pushes any cell still being edited into the grid, so that the values read later
                ' include the user's last keystrokes.
                If Not DGVItem.CommitEdit(DataGridViewDataErrorContexts.Commit) Then
                    MsgBox("Some problem occurrred while committing the changes to the item. Please check item values.", MsgBoxStyle.Information)
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Item commit error"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If

                ' Val turns an empty or non-numeric Tag into 0, which is replaced by "100". That
                ' default is below the 102 needed for a credit sale further down.
                If Val(txtMobileNo.Tag.ToString) = 0 Then
                    txtMobileNo.Tag = "100"
                End If

                ' Val reads only the leading number, so a blank or non-numeric balance label
                ' counts as zero. Or evaluates both sides, and either a zero balance or an empty
                ' grid stops the save.
                If Val(lblBalance.Text) = 0 Or DGVItem.Rows.Count = 0 Then
                    Dim notifyChk As New notifier
                    notifyChk.shownotification("Sales Save", "Please Enter Items to save.... ")
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " No item or zero bill amount"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If
                ' Only a blank combined prefix and number is rejected. In hold mode a voucher may
                ' be saved without a number.
                If Trim(txtVchNo.Text.ToString & txtvchnoPrefix.Text.ToString) = "" And hold <> "Hold" Then
                    MsgBox("Please enter a InvoiceNo.", MsgBoxStyle.Information)
                    If txtVchNo.Enabled = True And txtVchNo.Visible = True Then txtVchNo.Focus()
                    ' When both boxes can take focus, the prefix box gets it because it is focused
                    ' last.
                    If txtvchnoPrefix.Enabled = True And txtvchnoPrefix.Visible = True Then txtvchnoPrefix.Focus()
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " No invoice number"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try

                End If

                ' If the effective-date picker is shown, the user must fix a date earlier than the
                ' voucher date. If it is hidden, the date is silently raised to the voucher date
                ' so the later range check passes.
                If dtpStockEffectiveDate.Visible And tlpStockEffectiveDate.Visible Then
                    If dtpVchDate.Value > dtpStockEffectiveDate.Value Then
                        MsgBox("Stock effective date should be greater than or equal to invoice date.", MsgBoxStyle.Information)
                        Try
                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " stock effective date mismatch"
                        Catch ex1 As Exception
                            Return "Un identifiable error"
                        End Try
                    End If
                Else
                    If dtpVchDate.Value > dtpStockEffectiveDate.Value Then dtpStockEffectiveDate.Value = dtpVchDate.Value
                End If

                ' A checked In Transit box skips the effective-date range check. Under Option
                ' Strict Off, True compares as -1, which is not 0.
                If chkInTransit.Checked <> 0 Then
                Else
                    ' Formatting to dd-MMM-yyyy and parsing back drops the time, so dates compare
                    ' by calendar day. For example, a voucher at 10:00 and an effective date at
                    ' 09:00 on the same day are equal and pass. The save is rejected if the
                    ' effective date is before the voucher date, after the application date, or
                    ' after the machine's current date.
                    If CDate(Format(dtpVchDate.Value, "dd-MMM-yyyy")) > CDate(Format(dtpStockEffectiveDate.Value, "dd-MMM-yyyy")) Or
                    CDate(Format(DCSApp.AppDate, "dd-MMM-yyyy")) < CDate(Format(dtpStockEffectiveDate.Value, "dd-MMM-yyyy")) Or
                    CDate(Format(Today, "dd-MMM-yyyy")) < CDate(Format(dtpStockEffectiveDate.Value, "dd-MMM-yyyy")) Then
                        MsgBox("A future effective date means stock not received yet. Effective date must be greater or equal to invoice date, must be less than app login date and must be less than server date. Please change the In Transit status to checked before proceeding save.", MsgBoxStyle.Information)
                        Try
                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " stock effective date mismatch with in transit"
                        Catch ex1 As Exception
                            Return "Un identifiable error"
                        End Try
                    End If
                End If

                If cmbCostCentre.SelectedIndex < 0 And hold <> "Hold" Then
                    MsgBox("Please select a CostCenter.", MsgBoxStyle.Information)
                    If cmbCostCentre.Enabled = True And cmbCostCentre.Visible = True Then cmbCostCentre.Focus()
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Cost centre selected error"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If
                If cmbStateCode.SelectedIndex < 0 And hold <> "Hold" Then
                    MsgBox("Please select a State.", MsgBoxStyle.Information)
                    If cmbStateCode.Enabled = True And cmbStateCode.Visible = True Then cmbStateCode.Focus()
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " State selected error"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If
                If cmbTaxMode.SelectedIndex < 0 And hold <> "Hold" Then
                    MsgBox("Please select TaxMode.", MsgBoxStyle.Information)
                    If cmbTaxMode.Enabled = True And cmbTaxMode.Visible = True Then cmbTaxMode.Focus()
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Taxmode selection error "
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If
                If cmbMOP.SelectedIndex < 0 And hold <> "Hold" Then
                    MsgBox("Please select Mode Of Payment.", MsgBoxStyle.Information)
                    If cmbMOP.Enabled = True And cmbMOP.Visible = True Then cmbMOP.Focus()
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " MOP selection error"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If

                ' The second payment mode (index 1) needs a chosen party whose Tag is at least
                ' 102. The "100" default set above therefore always fails here.
                If cmbMOP.SelectedIndex = 1 And hold <> "Hold" Then
                    If Val(txtMobileNo.Tag) < 102 Then
                        MsgBox("Please choose party for Credit Sale.", MsgBoxStyle.Information)
                        txtpartySearch.Focus()
                        Try
                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " credit party selection error "
                        Catch ex1 As Exception
                            Return "Un identifiable error"
                        End Try
                    End If
                End If
                If Val(lblBalance.Text) < 0 Then
                    ' Only parent voucher type 1005 may carry a negative balance. The empty Then
                    ' branch lets it through.
                    If MParentVchTypeID = 1005 Then
                    Else
                        MsgBox("Please enter a positive Bill Amount to proceed.", MsgBoxStyle.Information)
                        Try
                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Negative or zero bill "
                        Catch ex1 As Exception
                            Return "Un identifiable error"
                        End Try
                    End If
                End If

                ' The ceiling is 99,999,999. For example, a balance of 100000000 is refused.
                If Val(lblBalance.Text) > 99999999 Then
                    MsgBox("Please enter a valid Bill Amount to proceed.", MsgBoxStyle.Information)
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Invalid bill amount "
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If

                If cmbStaff.SelectedIndex < 0 And hold <> "Hold" Then
                    MsgBox("Please select SalesStaff.", MsgBoxStyle.Information)
                    If cmbStaff.Enabled = True And cmbStaff.Visible = True Then cmbStaff.Focus()
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " sale staff selection error"
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                End If
                Dim row As Integer = 0, blnShowmessage As Boolean = False
                ' blnShowmessage is True exactly when the grid has rows, the same condition
                ' already enforced near the top.
                If Me.DGVItem.RowCount > 0 Then blnShowmessage = True
                If blnShowmessage = False Then
                    MsgBox("Please enter details to save.", MsgBoxStyle.Exclamation)
                    txtSearch.Focus()
                    Try
                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " No item to save "
                    Catch ex1 As Exception
                        Return "Un identifiable error"
                    End Try
                Else
                    Dim blnIsNegAWB As Boolean = False, strNegAWBItemList As String = ""
                    ' The stock-shortage rule applies to parent types 1, 16 and 5, and only when
                    ' intnegativeAWB is 1, 2 or 5. It compares the quantity plus free quantity in
                    ' the entry boxes with the on-hand label. For example, 8 + 2 against 9 on hand
                    ' triggers it.
                    If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 16 Or mytrans.MParentVchTypeID = 5 Then
                        If mytrans.intnegativeAWB = 1 Or mytrans.intnegativeAWB = 2 Or mytrans.intnegativeAWB = 5 Then
                            If Val(txtQty.Text) + Val(txtFree.Text) > Val(lblQoh.Text) Then
                                ' Setting 1 asks the user. Answering Yes moves focus to the
                                ' quantity box and lets the save continue.
                                If mytrans.intnegativeAWB = 1 Then
                                    If MsgBox("You are trying to enter a qty more than available. Do you want to proceed", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                                        Try
                                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " No stock "
                                        Catch ex1 As Exception
                                            Return "Un identifiable error"
                                        End Try
                                    Else
                                        txtQty.Focus()
                                    End If
                                End If
                                ' Setting 2 always refuses. Setting 5 enters this block but has no
                                ' branch of its own, so the save continues.
                                If mytrans.intnegativeAWB = 2 Then
                                    MsgBox("You are trying to enter a qty more than available. unable to proceed")
                                    txtQty.Focus()
                                    Try
                                        Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " No stock "
                                    Catch ex1 As Exception
                                        Return "Un identifiable error"
                                    End Try
                                End If
                            End If
                        End If
                    End If
                End If
                ' A failed batch-code update gets one retry if the user agrees. The save continues
                ' only when that retry succeeds, and declining aborts it.
                If batchManagement() = False Then
                    If MsgBox("All or one of the Batchcode could not be created or updated. Do you like to try once again.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                        If batchManagement() = False Then
                            MsgBox("All or one of the Batchcode could not be created or updated. Unable to proceed..", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
                            Try
                                Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Batch code creation error "
                            Catch ex1 As Exception
                                Return "Un identifiable error"
                            End Try
                        End If
                    Else
                        Try
                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Batch code creation error "
                        Catch ex1 As Exception
                            Return "Un identifiable error"
                        End Try
                    End If

                End If

                ' Each landing-cost row must be all or nothing. A positive Total needs both
                ' supplier and expense ledger tags above zero, and two set ledgers need a non-zero
                ' Total. For example, Total 50 with supplier tag 0 is rejected, tags 12 and 40
                ' with Total 0 are rejected, and a row with no ledgers and no Total passes.
                For row = 0 To Me.dgvExtraCharges.Rows.Count - 1
                    Dim nSupLedger As Long = Val(Me.dgvExtraCharges.Item(dgvExtraCharges.Columns("SupplierName").Index, row).Tag)
                    Dim nExpLedger As Long = Val(Me.dgvExtraCharges.Item(dgvExtraCharges.Columns("ExpenseLedger").Index, row).Tag)
                    If Val(Me.dgvExtraCharges.Item(dgvExtraCharges.Columns("Total").Index, row).Value) > 0 Then
                        If nSupLedger <= 0 Or nExpLedger <= 0 Then
                            MsgBox("Landing Cost : Please select the ledgers properly. Select supplier ledger and expense ledger. Only ledgers created under indirect expense should be selected there.", MsgBoxStyle.OkOnly)
                            ' These returns have no inner Try. If building the text throws, the
                            ' Catch below produces the message instead.
                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Extra cost validation error "
                        End If
                    End If

                    If nSupLedger > 0 And nExpLedger > 0 Then
                        If Val(Me.dgvExtraCharges.Item(dgvExtraCharges.Columns("Total").Index, row).Value) = 0 Then
                            MsgBox("Landing Cost : Please enter valid amounts.", MsgBoxStyle.OkOnly)
                            Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Extra cost validation error "
                        End If
                    End If
                Next

                ' Applies only to a new purchase (parent type 2, not edit mode). It looks for an
                ' existing row in tblPurchase with the same supplier ledger and the same
                ' concatenated prefix and number, with single quotes doubled for the SQL literal.
                ' If one is found, the user can still choose to continue.
                If mytrans.MParentVchTypeID = 2 And mytrans.BlnEditMode = False Then
                    Dim sqlCheck As New sqlControl
                    sqlCheck.Open("Select isnull(InvID,0) as invid From tblPurchase Where LedgerID=" & Val(txtMobileNo.Tag) & " and InvNo='" + txtvchnoPrefix.Text.ToString.Replace("'", "''") + txtVchNo.Text.ToString.Replace("'", "''") + "' ")
                    If Not sqlCheck.eof Then
                        If CDbl(sqlCheck.Item("invid")) > 0 Then
                            If MsgBox("Purchase duplicated. Same invno and supplier already exists. Do you wish to continue.", vbQuestion + vbYesNo) = MsgBoxResult.No Then
                                Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " Duplicate purchase bill."
                            End If
                        End If
                    End If
                End If

                frmExplorer.Cursor = Cursors.AppStarting
                ' Disabling the form stops further input while the save is awaited. DoEvents lets
                ' the disabled state and the busy cursor paint before the await begins.
                Me.Enabled = False
                Application.DoEvents()
                ' Passes the hold mode worked out at the top. If this call throws, the Catch below
                ' re-enables the form and restores the cursor.
                Dim blnFinished As Boolean = Await SaveToDatabase(hold, False)
                Me.Enabled = True
                frmExplorer.Cursor = Cursors.Default
                Me.Focus()
                Application.DoEvents()

                If blnFinished Then
                    ' Only a finished save clears the form, refreshes the item search window when
                    ' BlnrefreshItemSearchWindow is set, and updates the pole display. Note that
                    ' clearControl runs before the pole display reads the invoice and balance
                    ' controls.
                    clearControl()

                    If BlnrefreshItemSearchWindow Then BindSubwindow()
                    WriteToPoleDisplay("Inv# " + txtvchnoPrefix.Text + txtVchNo.Text, lblBalance.Text)

                    ' Reloads the window for the same voucher type, ready for the next entry.
                    LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
                    If txtVchNo.Enabled = True And txtVchNo.Visible = True Then txtVchNo.Focus()
                End If

                ' The print-scheme dispatch runs whether or not the save finished. It switches on
                ' the numeric data of the selected scheme item. With 0, whichever of rd or rv is
                ' visible is brought to the front, with rd taking priority.
                If Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 0 Then
                    If rd.Visible Then
                        rd.Focus()
                        rd.BringToFront()
                    ElseIf rv.Visible Then
                        rv.Focus()
                        rv.BringToFront()
                    End If
                ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 1 Then
                    ' Scheme 1 opens frmBarCode as a docked MDI child, using the scheme's display
                    ' text as the template name. It runs only when immediate printing or preview
                    ' is enabled.
                    If mytrans.BLNPRINTIMMEDIATELY = True Or mytrans.BLNSHOWPREVIEW = True Then
                        Dim templatename As String
                        templatename = cmbPrintScheme1.Text
                        Dim BCF2 As New frmBarCode
                        BCF2.MdiParent = frmMDIParent
                        DockChildForm(BCF2, "")
                        BCF2.Show()
                        ' The voucher number is passed as the prefix followed by Val of the number
                        ' box, so non-numeric characters after the leading digits are dropped.
                        BCF2.loadwindow(mytrans.MVchTypeID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & Val(txtVchNo.Text), templatename)
                        BCF2.Focus()
                    End If

                ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 2 Then
                    ' Schemes 2 and 3 bring PD or Wp to the front when preview is on, and hide it
                    ' otherwise.
                    If mytrans.BLNSHOWPREVIEW = True Then
                        PD.Focus()
                        PD.BringToFront()
                    Else
                        PD.Hide()
                    End If
                ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 3 Then
                    If mytrans.BLNSHOWPREVIEW = True Then
                        Wp.Focus()
                        Wp.BringToFront()
                    Else
                        Wp.Hide()
                    End If
                End If

                ' An empty string is also returned when SaveToDatabase reported it had not
                ' finished, because only validation failures produce text.
                Return ""
            Catch ex As Exception
                ' Restores the form and cursor in case the exception was thrown while the form was
                ' disabled around the save.
                Enabled = True
                frmExplorer.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Information)
                Try
                    Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " " + ex.Message
                Catch ex1 As Exception
                    Return "Un identifiable error"
                End Try
            End Try
        Catch ex As Exception
            ' Catches exceptions raised before the inner Try, such as those from the permission
            ' checks.
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Try
                Return "Prefix : " + txtvchnoPrefix.Text.ToString + "; VchNo : " + txtVchNo.Text.ToString + " " + ex.Message
            Catch ex1 As Exception
                Return "Un identifiable error"
            End Try
        End Try

    End Function

End Class
