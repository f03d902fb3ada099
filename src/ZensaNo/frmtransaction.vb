' Handles the keyboard shortcuts, voucher cancellation and printing for the transaction entry
' form. The KeyDown handler maps each shortcut to the same handlers the toolbar buttons use, so a
' key press and a click take the same path. Cancelling flags the master row, re-saves with Hold
' set to "Cancel", removes the matching tblvoucher rows, releases any gift voucher and reloads the
' window. Printing picks one of four routes from the selected scheme's ItemDataString value and
' then writes a user log entry.
Imports InventoryBiz
Partial Public Class frmtransaction
   Inherits System.Windows.Forms.Form

#Region "KeyDown"
   ''' <summary>
   ''' A single ElseIf chain handles the key press, so at most one shortcut runs, and the Shift or
   ''' Ctrl checks keep combined keys such as Shift+F5 apart from the plain ones.
   ''' </summary>
   Private Async Sub frmtransaction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      Try

         Dim qtyCell As DataGridViewCell


         ' Ctrl with either the numpad 0 or the top-row 0 opens the offer action.
         If (e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.D0) And e.Control Then
            Call btnOffer_Click(New Object, New EventArgs)
         ElseIf e.KeyCode = Keys.Escape And e.Shift = False Then
            ' Escape dismisses only the first visible panel in this order and returns focus to the
            ' search box. The form closes only when none of these panels is visible. PanelSettings
            ' is sent to the back rather than hidden.
            If Me.PanelSettings.Visible Then
               Me.PanelSettings.SendToBack()
               txtSearch.Focus()
               Exit Sub
            ElseIf Me.panelsearch.Visible Then
               Me.panelsearch.Visible = False
               txtSearch.Focus()
               Exit Sub
            ElseIf Me.panelPrintSettings.Visible Then
               Me.panelPrintSettings.Visible = False
               txtSearch.Focus()
               Exit Sub
            ElseIf Me.panelHold.Visible Then
               Me.panelHold.Visible = False
               txtSearch.Focus()
               Exit Sub
            ElseIf Me.panelExtraCharges.Visible = True Then
               Me.panelExtraCharges.Visible = False
               txtSearch.Focus()
               Exit Sub
            Else
               e.Handled = True
               Me.Close()
            End If


         ElseIf e.KeyCode = Keys.F2 And e.Shift = False Then
            Try
               ' The code treats the last grid row as the empty entry row, so a count below 2
               ' means no items. With 3 rows, Rows.Count - 2 = 1 selects the last real item, and
               ' its Qty cell is put into edit mode.
               If DGVItem.Rows.Count < 2 Then
                  MsgBox("Please Add Items", MsgBoxStyle.Information)
                  Exit Sub
               End If
               qtyCell = DGVItem.Rows(DGVItem.Rows.Count - 2).Cells("Qty")
               Me.DGVItem.CurrentCell = qtyCell

               DGVItem.BeginEdit(True)

            Catch ex As Exception
               MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
         ElseIf e.KeyCode = Keys.F11 And e.Shift = False Then
            ' For parent voucher type 1, the five cost and profit columns are toggled together,
            ' and profit is recalculated only when the columns become visible. Otherwise the
            ' profit panel toggles for the item id held in txtSearch.Tag at the rate in txtrate.
            ' The toggle is skipped while the rate box has focus.
            If Me.mytrans.MParentVchTypeID = 1 Then
               Cursor = Cursors.AppStarting
               DGVItem.Columns("CostRate").Visible = Not DGVItem.Columns("CostRate").Visible
               DGVItem.Columns("CostValue").Visible = Not DGVItem.Columns("CostValue").Visible
               DGVItem.Columns("SalesValue").Visible = Not DGVItem.Columns("SalesValue").Visible
               DGVItem.Columns("ProfitAmt").Visible = Not DGVItem.Columns("ProfitAmt").Visible
               DGVItem.Columns("ProfitPer").Visible = Not DGVItem.Columns("ProfitPer").Visible
               If DGVItem.Columns("ProfitPer").Visible = True Then
                  Call CalcProfit()
               End If
               Cursor = Cursors.Default
            Else
               If Me.ActiveControl.Name <> Me.txtrate.Name Then
                  If Me.panelProfit.Visible = False Then
                     ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 2)
                     tabRates.SelectedIndex = 2
                  Else
                     panelProfit.Visible = False
                  End If
               End If
            End If

         ElseIf e.KeyCode = Keys.F12 And e.Shift = False Then 'Party
            If txtpartySearch.Enabled And txtpartySearch.Visible Then
               txtpartySearch.Focus()
            End If
         ElseIf e.KeyCode = Keys.F9 And e.Shift = False Then
            txtSearch.Focus()
         ElseIf e.KeyCode = Keys.F5 And e.Shift = False Then
            ' Focus moves to the Save button before its handler runs, so the save starts from the
            ' button, as with a click.
            btnSave.Focus()
            Call btnSave_Click(Me.btnSave, e)

         ElseIf e.KeyCode = Keys.F5 And e.Shift = True Then
            Call btnHold_Click(Me.btnSave, e)

         ElseIf e.KeyCode = Keys.F6 And e.Shift = False Then
            ' The print handler returns a Task, so it is awaited here inside the Try, and failures
            ' reach the Catch below.
            Await btnPrint_Click(sender, e)

         ElseIf e.KeyCode = Keys.F8 And e.Shift = False And panelsearch.Visible = False Then
            ' F8, F7 and F3 are ignored while the search panel is open.
            Call btnRefresh_Click(sender, e)

         ElseIf e.KeyCode = Keys.F7 And e.Shift = False And panelsearch.Visible = False Then
            Call btnCancel_Click(sender, e)

         ElseIf e.KeyCode = Keys.F3 And e.Shift = False And panelsearch.Visible = False Then
            Call btnSearch_Click(sender, e)
         ElseIf e.KeyCode = Keys.F4 And e.Shift = True Then
            ' Shift+F4 opens the form again for the same voucher type, with every other argument
            ' left at its empty or default value.
            LoadForm(mytrans.MVchType, False, 0, False, mytrans.MVchTypeID, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
         ElseIf e.KeyCode = Keys.A And e.Shift = True And e.Control Then
            If Me.panelAccounts.Visible = False Then
               Me.panelAccounts.BringToFront()
               Me.panelAccounts.Visible = True
            Else
               Me.panelAccounts.SendToBack()
               Me.panelAccounts.Visible = False
            End If
         ElseIf e.KeyCode = Keys.X And e.Shift = True Then
            batchDisplay.Visible = False
         ElseIf e.KeyCode = Keys.PageUp Then
            ' PageUp passes True and PageDown passes False to step between invoices.
            Call UPDOWNINVOICES(True)
         ElseIf e.KeyCode = Keys.PageDown Then
            Call UPDOWNINVOICES(False)
         End If

      Catch ex As Exception
         ' The cursor is reset here because the F11 branch may have set AppStarting before the
         ' failure.
         Cursor = Cursors.Default
         MsgBox(ex.Message, MsgBoxStyle.Information)
      End Try

   End Sub


   ''' <summary>
   ''' Cancelling needs edit mode, an enabled button, the CancelEntry permission for this voucher
   ''' type and a Yes answer.
   ''' </summary>
   Private Async Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
      If mytrans.BlnEditMode = True Then
         If Me.btnCancel.Enabled = True Then
            If Not CheckUserPermission(UserActivity.CancelEntry, Me.MVchTypeID & "Key", False, "") Then Exit Sub
            If MsgBox("Are you sure you want to cancel this Voucher", vbQuestion + vbYesNo) = vbYes Then
               Try
                  ' Hold is cleared before the master update and set to "Cancel" only just before
                  ' SaveToDatabase, so the save runs with the cancel flag. The tblvoucher rows for
                  ' this invoice id and voucher type are deleted only after that save.
                  Hold = ""
                  rs.Execute("Update " & Me.StrMastertableName & " set cancelled=1 where InvID=" & Val(txtVchNo.Tag))
                  Application.DoEvents()
                  Hold = "Cancel"
                  Await SaveToDatabase(False)
                  rs.Execute("Delete from tblvoucher where refid=" & Val(txtVchNo.Tag) & " and vchtypeID=" & mytrans.MVchTypeID)
                  ' A linked gift voucher is marked BILLCANCELLED, and its RedeemSalesID is reset
                  ' to 0.
                  If Val(txtGiftVoucherNo.Text) > 0 Then
                     rs.Execute("Update tblGiftVoucher Set STATUS='BILLCANCELLED',RedeemSalesID=0 where GiftVoucherNo=" & Val(txtGiftVoucherNo.Text) & " ")
                  End If

                  LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)

               Catch ex As Exception
                  MsgBox(ex.Message, MsgBoxStyle.Critical)
               End Try
               ' This check reads rs after the statements above and runs even when the Catch has
               ' shown an error.
               If ((rs.RecordCount) > 0) Then

                  NotifyasBaloon("Voucher Cancel", "Voucher cancelled")

               End If
            End If
         End If
      Else
         NotifyasBaloon("Voucher Cancel", "Please open a voucher to Cancel")

      End If
   End Sub


   ''' <summary>
   ''' This is a Task-returning Function, not a Sub, so KeyDown can await it while it still handles
   ''' the Click event. A dirty window or a missing Printinvoice permission stops it before anything
   ''' is printed.
   ''' </summary>
   Private Async Function btnPrint_Click(sender As Object, e As EventArgs) As Task Handles btnPrint.Click

      Dim PrintName As String
      Dim err As Exception
      If BlnIsWindowDirty Then MsgBox("Please Save the window properly and try again", MsgBoxStyle.Critical) : Exit Function
      If Not CheckUserPermission(UserActivity.Printinvoice, Me.MVchTypeID & "Key", False, "") Then Exit Function
      Try
         PrintName = cmbPrintScheme1.Text
      Catch ex As Exception

      End Try
      ' A negative SelectedIndex means no print scheme is available, so every print route is
      ' blocked.
      If cmbPrintScheme1.SelectedIndex < 0 Then MsgBox("Print Schemes not loaded", MsgBoxStyle.Critical) : Exit Function
      Try
         ' Route 1 opens the barcode form docked in the MDI parent and passes the scheme text as
         ' the barcode layout name. It runs only when immediate print or preview is enabled.
         If cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 1 Then
            If mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW Then
               Dim BarCode As String
               BarCode = cmbPrintScheme1.Text

               Dim FBC As New frmBarCode
               FBC.MdiParent = frmMDIParent
               Call DockChildForm(FBC, "")
               FBC.Show()
               FBC.loadwindow(mytrans.MVchTypeID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & Val(txtVchNo.Text), BarCode)
               FBC.Focus()
            End If
         ElseIf cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 2 Then


            If mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW Then

               ' Route 2 stops if FillPrintDetails fails. Otherwise the print designer opens for
               ' the scheme id in ItemData. It prints after confirmation, when confirmation is
               ' required, and closes again unless preview is on.
               If FillPrintDetails(False, False, 1) = False Then Exit Function

               PD = New frmPrintDesigner
               PD.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)

               PD.Show()
               PD.Focus()

               If mytrans.BLNPRINTCONFIRMATION Then
                  If MsgBox("Do you want to print now", MsgBoxStyle.YesNo) = vbYes Then
                     PD.btnprint_Click(sender, e)

                     If Not mytrans.BLNSHOWPREVIEW Then PD.Close()
                  Else
                     PD.Close()
                  End If
               Else
                  PD.btnprint_Click(sender, e)
                  If Not mytrans.BLNSHOWPREVIEW Then
                     PD.Close()
                  Else
                     PD.Show()
                     PD.Focus()
                  End If
               End If
            End If
         ElseIf cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 3 Then ' Billing printer
            PrintBillWindows(sender, e, 1)

         Else
            ' Any scheme value other than 1, 2 or 3 uses the Windows print path.
            Await ShowWindowsPrint(False)
         End If
         ' The log entry is written whenever no exception occurs, including when routes 1 or 2
         ' skipped printing because both print flags were off.
         writeuserlog(UserActivity.Printinvoice, "PrintSales", "", " " & txtvchnoPrefix.Text.ToString & txtVchNo.Text.ToString & " has been printed", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtpartySearch.Text, Val(txtVchNo.Tag), "Sales")
      Catch ex As Exception
         err = ex
         MsgBox(err.Message, MsgBoxStyle.Exclamation)
      End Try
   End Function


#End Region




End Class
