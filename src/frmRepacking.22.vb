' Validates and saves a repacking voucher when the Save button is clicked. The handler checks
' permission, required header fields and the item grids, then checks each raw-material row's
' requested quantity against stock on hand in tblItemStock. It commits pending grid edits and
' recomputes item, raw-material and scrap amounts before awaiting SaveToDatabase. A voucher whose
' MSTRhold text contains "Hold" or "Cancel" is saved as a hold, which skips the header-field
' checks. On success the form is cleared and reloaded for a fresh entry.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

#Region "Save Button"

#Region "Button Prarameters"
    Private Async Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim SQLCtrl As New sqlControl
        Dim holdType As String = MSTRhold

        ' Both "Hold" and "Cancel" map to "Hold", matched case-insensitively, so a cancelled
        ' voucher also bypasses the header checks below. Any other value becomes an empty string.
        If InStr(holdType, "Hold", CompareMethod.Text) > 0 Then
            holdType = "Hold"
        ElseIf InStr(holdType, "Cancel", CompareMethod.Text) > 0 Then
            holdType = "Hold"
        Else
            holdType = ""
        End If
#End Region

        Try
#Region "Check Empty ITem"
            ' Edit mode checks the UpdateEntry right and a new voucher checks new_Entry. The
            ' permission key is the voucher type ID with "Key" appended, so type 20 checks
            ' "20Key".
            If CheckUserPermission(IIf(mblnEditMode = True, _
                                         InventoryBiz.mdlMain.UserActivity.UpdateEntry, _
                                         InventoryBiz.mdlMain.UserActivity.new_Entry), _
                                          MVchTypeID & "Key", False, "") = False Then GoTo exitsub

            ' Stops when the balance label parses to zero or the item grid is empty.
            If Val(lblBalance.Text) = 0 Or DGVItem.Rows.Count = 0 Then
                Dim n As New notifier
                n.shownotification("Sales Save", "Please Enter Items to save.... ")
                GoTo exitsub
            End If
#End Region

#Region "validcontrols"

            ' Only the first missing field is reported and focused. Each field check applies only
            ' when holdType is not "Hold".
            If Trim(txtVchNo.Text) = "" And holdType <> "Hold" Then
                MsgBox("Please enter a InvoiceNo.", MsgBoxStyle.Information)
                If txtVchNo.Enabled And txtVchNo.Visible Then txtVchNo.Focus()
                GoTo exitsub
            ElseIf cmbCostCentre.SelectedIndex < 0 And holdType <> "Hold" Then
                MsgBox("Please select a CostCenter.", MsgBoxStyle.Information)
                If cmbCostCentre.Enabled And cmbCostCentre.Visible Then cmbCostCentre.Focus()
                GoTo exitsub
            ElseIf cmbTaxMode.SelectedIndex < 0 And holdType <> "Hold" Then
                MsgBox("Please select TaxMode.", MsgBoxStyle.Information)
                If cmbTaxMode.Enabled And cmbTaxMode.Visible Then cmbTaxMode.Focus()
                GoTo exitsub
            ElseIf cmbStaff.SelectedIndex < 0 And holdType <> "Hold" Then
                MsgBox("Please select SalesStaff.", MsgBoxStyle.Information)
                If cmbStaff.Enabled And cmbStaff.Visible Then cmbStaff.Focus()
                GoTo exitsub
            End If

#End Region

#Region "Save to UR and Update Stock"

            Dim i As Integer = Nothing
            Dim blnCheck As Boolean = False
            If DGVItem.RowCount > 0 Then blnCheck = True

            If blnCheck = False Then
                MsgBox("Please enter details to save.", MsgBoxStyle.Exclamation)
                txtSearch.Focus()
                GoTo exitsub
            End If

            Dim blnzeroqty = False
            Dim strNegativeItemStock As String = ""
            Dim strNegativeAWB As String = ""
            For i = 0 To dgvItemRaw.RowCount - 1
                ' Only raw rows with text in column 2 are checked. Column 7 holds the quantity,
                ' and the tag on column 1 holds the ItemStockID used in the stock query.
                If Trim(dgvItemRaw.Item(2, i).Value) <> "" Then
                    If Val(dgvItemRaw.Item(7, i).Value) = 0 Then
                        blnzeroqty = True
                    End If
                    strNegativeAWB += "," + dgvItemRaw.Item(1, i).Tag.ToString

                    Dim sqlCtrlCheckStock As New sqlControl

                    sqlCtrlCheckStock.Open("Select isnull(Qty,0) as QOH from tblItemStock where ItemStockID=" & Val(dgvItemRaw.Item(1, i).Tag.ToString))
                    If Not sqlCtrlCheckStock.eof Then
                        ' A row with no matching stock record is not flagged. With QOH 5 and a
                        ' quantity of 8, the row is marked and listed as short.
                        If Val(sqlCtrlCheckStock("QOH")) < Val(Val(dgvItemRaw.Item(7, i).Value)) Then
                            dgvItemRaw.Item(7, i).ToolTipText = "Stock Qty is low " & sqlCtrlCheckStock("QOH")
                            NotifyIcon("Negativestock ", "The item " & dgvItemRaw.Item(1, i).Value & " stock is not available ", 5000)
                            strNegativeItemStock += dgvItemRaw.Item(1, i).Value.ToString & " QOH= " & sqlCtrlCheckStock("QOH") & ",BILLQty= " & Val(Val(dgvItemRaw.Item(7, i).Value)).ToString & vbNewLine
                        End If
                    End If

                End If
            Next
            ' A setting of 1 only warns and continues, and 2 blocks the save. Any other value
            ' shows nothing and continues.
            If strNegativeItemStock <> "" Then
                If mytrans.intnegativeAWB = 1 Then
                    MsgBox("These items have insufficient stock " + vbNewLine + strNegativeItemStock, MsgBoxStyle.Critical)
                ElseIf mytrans.intnegativeAWB = 2 Then
                    MsgBox("These items have insufficient stock " + vbNewLine + strNegativeItemStock & "Can't proceed now", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            ' Zero quantities are checked after the stock warning, so a user may see the shortage
            ' message before being blocked here.
            If blnzeroqty = True Then
                MsgBox("You have entered Zero Qty. Kindly enter a qty to proceed ", MsgBoxStyle.Critical)
                GoTo exitsub

            End If

            ' Pending cell edits in all three grids must commit, or the amounts below would be
            ' computed from stale values.
            If DGVItem.CommitEdit(DataGridViewDataErrorContexts.Commit) = False Then
                MsgBox("Some problem occurrred while commiting the changes to the item. Please check item values.", MsgBoxStyle.Information)
                GoTo exitsub
            End If

            If dgvItemRaw.CommitEdit(DataGridViewDataErrorContexts.Commit) = False Then
                MsgBox("Some problem occurrred while commiting the changes to the item. Please check item values.", MsgBoxStyle.Information)
                GoTo exitsub
            End If

            If dgvItemScrap.CommitEdit(DataGridViewDataErrorContexts.Commit) = False Then
                MsgBox("Some problem occurrred while commiting the changes to the item. Please check item values.", MsgBoxStyle.Information)
                GoTo exitsub
            End If


            Me.calcItemAmount(True)

            ' For parent voucher type 20, raw materials are refilled only after item amounts are
            ' recalculated. Raw and scrap totals are then recomputed for every type.
            If Me.MParentVchTypeID = 20 Then Me.FillRawMaterials()
            Me.calcItemAmountRaw()
            Me.calcItemAmountScrap()

            If mytrans.MParentVchTypeID = 20 Then
                ' A single raw row only prompts for confirmation; answering Yes continues the
                ' save.
                If dgvItemRaw.RowCount = 1 Then
                    If MsgBox("It seems like there is no raw materials in this voucher. Are you sure to proceed.", _
                              MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.No Then GoTo exitsub
                End If
            End If

            ' The form is disabled and DoEvents repaints it, so it cannot be edited or clicked
            ' again while the save is awaited.
            frmExplorer.Cursor = Cursors.AppStarting
            'save transaction header
            Me.Enabled = False
            Application.DoEvents()

            Dim ReturnSave As Boolean
            ReturnSave = Await SaveToDatabase(holdType)
            ' The form is re-enabled whether or not the save succeeded. A failed save leaves the
            ' entered data on screen.
            Me.Enabled = True
            frmExplorer.Cursor = Cursors.Default
            Me.Focus()
            Application.DoEvents()


            ' After a successful save, the form is cleared, the item search window is rebound if
            ' flagged, and the window is reloaded as a new entry of the same voucher type.
            If ReturnSave = True Then
                clearControl()
                If Me.BlnrefreshItemSearchWindow = True Then BindSubwindow()
                LoadWindow(Me.MVchType, False, -1, "", False, Me.MVchTypeID, Me.MParentVchTypeID, -1, False)
                If txtVchNo.Enabled And txtVchNo.Visible Then txtVchNo.Focus()
            End If
        Catch ex As Exception
            ' Any exception in the checks or the save is shown only as its message.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

#End Region
' Every validation failure jumps here and leaves without saving.
exitsub:
    End Sub
#End Region

End Class
