' Event handlers for the inward transaction voucher form. They validate entries such as batch
' codes, invoice numbers, expiry dates and quantities, import and export a voucher as JSON, keep
' the standard date pickers in step with the BsDate pickers, and record the ledger chosen for
' other expenses. State is shared through the mytrans transaction settings, the DCSApp application
' settings and the form-level CmbledgerId and CmbledgerName fields. Several handlers hand off to
' others: saleable quantity reuses the per-box value handler, and flood cess visibility triggers
' CALCTOTAL and ResizeTopPanel.
Imports System.Data.OleDb
Imports Tulpep.NotificationWindow
Imports Newtonsoft.Json
Imports Microsoft.Reporting.WinForms
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changing the saleable quantity reruns the per-box value handler, so every value that handler
    ''' derives is recomputed from the new quantity.
    ''' </summary>
    Private Sub txtSaleableQty_TextChanged(sender As Object, e As EventArgs) Handles txtSaleableQty.TextChanged
        Try
            txtPvalueOfbox_TextChanged(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' DGVItem_DataError also handles DGVItem.DataError. For a column whose ValueType is not
    ''' Double, the user therefore sees this toast as well as that handler's message box.
    ''' </summary>
    Private Sub DGVItem_DataError1(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVItem.DataError
        Try

            ' The type is compared by its name string, so only columns typed exactly as
            ' System.Double skip the toast. A column with no ValueType throws here and ends in the
            ' Catch message box.
            If DGVItem.Columns(e.ColumnIndex).ValueType.ToString <> "System.Double" Then
                Dim notifier As New notifier()
                notifier.shownotification("Transaction", "Enter Correct Data")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub



    Private Sub btnPrintSettings_Click(sender As Object, e As EventArgs) Handles btnPrintSettings.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Each click toggles the panel. It is then centred on the form, for example a
            ' 1000-wide form and a 400-wide panel give Left = 300.
            panelPrintSettings.Visible = Not (panelPrintSettings.Visible)
            panelPrintSettings.Left = (Me.Width - panelPrintSettings.Width) / 2
            panelPrintSettings.Top = (Me.Height - panelPrintSettings.Height) / 2
            panelPrintSettings.BringToFront()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub cboBatch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cboBatch.Validating

        Try
            Dim mysql As New sqlControl
            Dim strBatchCode As String = ""
            Dim strbatchMrp As String = ""
            ' The typed text is converted to a batch code. An empty result ends validation early,
            ' so no duplicate or prefix check runs.
            strbatchMrp = GetbatchCodefrombatchMRP(cboBatch.Text)
            If strbatchMrp.Trim = "" Then Exit Sub

            ' The query looks only for stock rows with this batch code that belong to items other
            ' than the one whose ID is held in txtItemName.Tag. Quotes in the code are doubled to
            ' keep the SQL literal intact.
            mysql.Open("SELECT DISTINCT dbo.tblItemStock.ItemID, dbo.tblItemMaster.ItemCode " &
                                  "FROM            dbo.tblItemStock INNER JOIN dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID " &
                                  "WHERE    (BatchCode='" & strbatchMrp.Replace("'", "''") & "') and (dbo.tblItemStock.ItemID<>" & Val(txtItemName.Tag) & ")")
            If Not mysql.eof Then
                If Val(mysql("ItemID")) = Val(txtItemName.Tag) Then

                Else
                    ' A match means the batch code is already used by another item. The text is
                    ' cleared and e.Cancel keeps focus on the combo.
                    NotifyIcon("Duplicate", "This batchcode has been used for another item " & mysql("ItemCode"), 5000)

                    cboBatch.Text = ""
                    e.Cancel = True
                End If
            Else
                ' When a prefix is configured, a code typed by hand rather than picked from the
                ' list is rejected if it contains the prefix anywhere, ignoring case. For example,
                ' prefix "BC" and typed "bc100" gives InStr = 1, so it is refused.
                If DCSApp.StrbatchcodePrefix.ToUpper.Trim <> "" Then
                    If cboBatch.SelectedIndex < 0 Then
                        If InStr(cboBatch.Text.ToUpper.Trim, DCSApp.StrbatchcodePrefix.ToUpper, CompareMethod.Text) > 0 Then
                            MsgBox("Unable to Enter Same series barcode", MsgBoxStyle.OkOnly)
                            e.Cancel = True
                        End If
                    End If
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Errors jump to L0 and are shown as an exclamation message. The Exit Sub before L0 keeps the
    ''' normal path from running the handler.
    ''' </summary>
    Private Sub txtvchnoPrefix_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtvchnoPrefix.Validating
        On Error GoTo L0
        Dim mysql As New sqlControl

        ' Loaded vouchers keep their own number, so the duplicate lookup only runs for new
        ' entries.
        If mytrans.BlnEditMode Then
            Exit Sub
        End If

        ' A match needs the same voucher type and the same invoice number text. The InvId found is
        ' passed to LoadWindow to open that purchase in place of the new entry.
        mysql.Open("Select InvId from tblPurchase where vchtypeID='" & mytrans.MVchTypeID & "' and InvNo='" & Replace(txtvchnoPrefix.Text, "'", "''") & "'")
        If Not mysql.eof Then
            If MsgBox("A Purchase with Similar Invoice Number Already Exists. Do you want to load that purchase", vbQuestion + vbYesNo) = vbYes Then
                LoadWindow(MVchType, True, Val(mysql!INvID), "", False, 1, 1, -1, False)
            End If
        End If

        Exit Sub
L0:
        MsgBox(Err.Description, vbExclamation)

    End Sub

    Private Sub Profit_Click(sender As Object, e As EventArgs) Handles Profit.Click

    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles btnCloseprofitPanel.Click
        Try
            panelProfit.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dtpexpiry_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpexpiry.Validating
        Try
            ' The comparison is strict, so an expiry equal to the application date is accepted. An
            ' earlier date is replaced with the application date plus two years, and focus is held
            ' on the picker.
            If dtpexpiry.Value < DCSApp.AppDate Then
                NotifyIcon("Invalid Expiry Date", "Please Enter valid expiry date (a date which is higher than current date)", 5000)
                dtpexpiry.Value = DCSApp.AppDate.AddYears(2)
                e.Cancel = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnJsonExport_Click(sender As Object, e As EventArgs) Handles btnJsonExport.Click
        Try
            ' Export needs a loaded voucher, since its ID comes from txtVchNo.Tag. The True flag
            ' puts the shared dialog in export mode, and the full number is built from prefix plus
            ' number.
            If mytrans.BlnEditMode Then
                frmImportExportJson.setwindow(Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, True, txtvchnoPrefix.Text & txtVchNo.Text, dtpVchDate.Value.ToShortDateString)
                frmImportExportJson.ShowDialog()
            Else
                MsgBox("Please make sure you have selected a voucher to export", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub

    Private Sub btnJsonImport_Click(sender As Object, e As EventArgs) Handles btnJsonImport.Click
        Try
            Dim JsonString As String = ""
            ' The same dialog opens in import mode (False). The file it picks is read back through
            ' DCSApp.jsonGlobalFileName, and an empty name means nothing was chosen.
            frmImportExportJson.setwindow(Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, False, txtvchnoPrefix.Text & txtVchNo.Text, dtpVchDate.Value.ToShortDateString)
            frmImportExportJson.ShowDialog()
            If DCSApp.jsonGlobalFileName = "" Then Exit Sub

            Dim clsFo As New ClsFileOperation
            Dim sr As String = ""
            sr = clsFo.FileOperation(DCSApp.jsonGlobalFileName, True, "", False)
            Dim trans As String
            trans = sr
            ' The file text is deserialized as clstransactionStockJournal and passed to
            ' ImportTransaction. If either step throws, the file is not rewritten below.
            Dim ImportJsonSale = JsonConvert.DeserializeObject(Of clstransactionStockJournal)(trans)
            Call ImportTransaction(ImportJsonSale, False)
            ' After a successful import the "//WAITING//" marker in the file text is replaced with
            ' "/IMPORTED/" and the file is saved, so the file records that it has been imported.
            sr = sr.Replace("//WAITING//", "/IMPORTED/")
            clsFo.FileOperation(DCSApp.jsonGlobalFileName, False, sr, False)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SetFloodCessVisibility()
        Try
            ' The flood cess option is offered only in GST mode and for voucher dates before a
            ' fixed cutoff. Otherwise it is unchecked and hidden.
            If cmbTaxMode.Text = "GST" Then
                If dtpVchDate.Value < CDate("01-Aug-2021") Then
                    chkApplyFloodCess.Enabled = True
                    chkApplyFloodCess.Visible = True
                Else
                    chkApplyFloodCess.CheckState = CheckState.Unchecked
                    chkApplyFloodCess.Enabled = False
                    chkApplyFloodCess.Visible = False
                    ' Unchecking can change the cess amount, so totals are recomputed in this
                    ' branch. The non-GST branch unchecks and hides without recalculating or
                    ' disabling.
                    Call CALCTOTAL()
                End If
            Else
                chkApplyFloodCess.CheckState = CheckState.Unchecked
                chkApplyFloodCess.Visible = False

            End If
            ' The checkbox showing or hiding changes the top panel's content, so its layout is
            ' recalculated after every path.
            ResizeTopPanel()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVItem_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVItem.DataError
        Try

            ' Setting Cancel and turning ThrowException off stop the grid from raising the format
            ' exception; the user gets this message instead.
            MsgBox("the Value entered is not correct format. please correct it", MsgBoxStyle.Critical)
            e.Cancel = True
            e.ThrowException = False


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub txtQty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtQty.Validating
        Try
            ' The quantity check runs only when this setting is 1 or 2. It reads the on-hand
            ' figure that dgvSubMenu_CellClick writes to lblQoh.
            If mytrans.intnegativeAWB = 1 Or mytrans.intnegativeAWB = 2 Then


                ' When stock on hand is a fraction between 0 and 1 and the quantity is the default
                ' 1, the quantity becomes the on-hand value. For example, on hand 0.5 and quantity
                ' 1 gives quantity 0.5.
                If Val(lblQoh.Text) < 1 And Val(lblQoh.Text) > 0 And Val(txtQty.Text) = 1 Then
                    txtQty.Text = lblQoh.Text
                End If

                ' An excess quantity only raises a notification. e.Cancel is not set, so the
                ' larger quantity is kept.
                If Val(txtQty.Text) > Val(lblQoh.Text) Then
                    NotifyIcon("Negative Qty", "Actual Qty is " & lblQoh.Text & ". you are trying to enter " & txtQty.Text & ". Kindly Make sure Enough qty is available", 5000)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblQty_Click(sender As Object, e As EventArgs) Handles lblQty.Click

    End Sub

    Private Sub dgvSubMenu_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSubMenu.CellClick
        Try
            lblQty.Text = ""
            ' With cost centres enabled, stock is read for the selected cost centre's ItemData.
            ' Otherwise cost centre 1 is used. The item ID is taken from column 0 of the clicked
            ' row.
            If DCSApp.BlnCostCentre Then
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.Item(0, dgvSubMenu.SelectedCells(0).RowIndex).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)

            Else
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows.Item(0).Cells(0).Value), 1, 0)
            End If
            ' The quantity is formatted with the amount format and copied to lblQoh, where
            ' txtQty_Validating compares entered quantities against it.
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text

        Catch ex As Exception

        End Try

    End Sub

    Private Sub tlpVchNoauto_Paint(sender As Object, e As PaintEventArgs) Handles tlpVchNoauto.Paint

    End Sub

    Private Sub LabelDCS42_Click(sender As Object, e As EventArgs) Handles LabelDCS42.Click

    End Sub

    Private Sub bsDatePicker1_DateChanged(sender As Object, e As BSDateLibrary.DateChangedEventArgs) Handles bsDatePicker1.DateChanged
        Try
            Dim dateString As String = bsDatePicker1.Text

            ' The picker text is parsed as a BsDate and its EngDate is copied, date only, into
            ' dtpVchDate, while getVsDate keeps the raw text. A parse failure is ignored and
            ' leaves dtpVchDate unchanged.
            Dim date1 = New BSDateLibrary.BsDate(dateString)

            dtpVchDate.Value = CDate(date1.EngDate.ToShortDateString)
            getVsDate = dateString
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DtpAccountsEffectiveDateBS_DateChanged(sender As Object, e As BSDateLibrary.DateChangedEventArgs) Handles DtpAccountsEffectiveDateBS.DateChanged
        Try
            Dim dateString As String = DtpAccountsEffectiveDateBS.Text

            ' This uses the same conversion as the voucher date, here feeding
            ' DtpAccountsEffectiveDate and getAccountsEffectiveDateBS.
            Dim date1 = New BSDateLibrary.BsDate(dateString)
            DtpAccountsEffectiveDate.Value = CDate(date1.EngDate.ToShortDateString)
            getAccountsEffectiveDateBS = dateString
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpStockEffectiveDateBS_DateChanged(sender As Object, e As BSDateLibrary.DateChangedEventArgs) Handles dtpStockEffectiveDateBS.DateChanged
        Try
            Dim dateString As String = dtpStockEffectiveDateBS.Text

            ' This uses the same conversion for the stock effective date and
            ' getStockEffectiveDateBS.
            Dim date1 = New BSDateLibrary.BsDate(dateString)
            dtpStockEffectiveDate.Value = CDate(date1.EngDate.ToShortDateString)
            getStockEffectiveDateBS = dateString
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tlpDiscPer_Paint(sender As Object, e As PaintEventArgs) Handles tlpDiscPer.Paint

    End Sub


    Private Sub lblOtherexpense_Click(sender As Object, e As EventArgs) Handles lblOtherexpense.Click
        ' Choosing a ledger for other expenses is offered only for voucher type ID 2.
        If mytrans.MVchTypeID = 2 Then
            GrpLedger.Visible = True
            CmbLedger.Visible = True
            CmbLedger.Focus()
        End If
    End Sub

    Private Sub lblDiscountPer_Click(sender As Object, e As EventArgs) Handles lblDiscountPer.Click

    End Sub

    Private Sub CmbLedger_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbLedger.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress keeps Enter from reaching the combo. Enter then commits the choice
            ' exactly as SelectionChangeCommitted does, so the two blocks must be kept in step.
            e.SuppressKeyPress = True
            Try
                Try
                    CmbledgerId = 0
                    CmbledgerName = ""


                    ' With no item selected, ItemData(-1) throws and the inner Catch ends the
                    ' block. The ID stays 0, the name stays empty and the ledger group stays open.
                    CmbledgerId = CmbLedger.ItemData(CmbLedger.SelectedIndex)

                    CmbledgerName = CmbLedger.SelectedText
                    ' Text overwrites SelectedText, so the stored name is whatever the combo
                    ' displays.
                    CmbledgerName = CmbLedger.Text


                    GrpLedger.Visible = False

                    ' Choosing a ledger resets the other expense amount to 0, and the label then
                    ' shows the ledger name.
                    txtOtherExpense.Text = "0"

                    lblOtherexpense.Text = ""
                    lblOtherexpense.Text = CmbledgerName
                    ' Focus moves on to round-off when round-off mode is 4. Otherwise it goes to
                    ' the discount amount if that box is enabled, or else to the discount
                    ' percentage.
                    If mytrans.IntRoundOffMode = 4 Then
                        txtRoundOff.Focus()
                    ElseIf txtDiscAmount.Enabled = True Then
                        txtDiscAmount.Focus()
                    Else
                        txtDiscper.Focus()
                    End If

                Catch ex As Exception

                End Try

            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' This handles mouse selection with the same steps as the Enter key path in CmbLedger_KeyDown.
    ''' </summary>
    Private Sub CmbLedger_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbLedger.SelectionChangeCommitted
        Try
            Try
                CmbledgerId = 0
                CmbledgerName = ""

                CmbledgerId = CmbLedger.ItemData(CmbLedger.SelectedIndex)
                CmbledgerName = CmbLedger.SelectedText
                CmbledgerName = CmbLedger.Text


                GrpLedger.Visible = False

                txtOtherExpense.Text = "0"

                lblOtherexpense.Text = ""
                lblOtherexpense.Text = CmbledgerName
                If mytrans.IntRoundOffMode = 4 Then
                    txtRoundOff.Focus()
                ElseIf txtDiscAmount.Enabled = True Then
                    txtDiscAmount.Focus()
                Else
                    txtDiscper.Focus()
                End If


            Catch ex As Exception

            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub txtVchNo_TextChanged(sender As Object, e As EventArgs) Handles txtVchNo.TextChanged

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgvItemMaster_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItemMaster.CellContentClick

    End Sub

    Private Sub txtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQty.KeyPress

    End Sub

    Private Sub FlowLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub


End Class
