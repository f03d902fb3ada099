' Event handlers and helpers for an inward stock transaction voucher form. They cover opening a
' batch editor for a stock row, deleting the open voucher and resetting its conversion links,
' laying out the search panel on resize, and re-deriving each grid row's tax rates when the tax
' mode changes. Formatting helpers for SQL, report parameters and amounts round it out. Several
' handlers share form state: mytrans holds the edit mode and voucher type IDs, txtVchNo.Tag holds
' the saved voucher's ID, and DGVItem holds the item lines that CALCTOTAL totals.
Imports MessagingToolkit.Barcode
Imports QRCoder
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.IO.Compression
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the group and item of the stock row selected in dgvSubMenu and opens frmItemBatch
    ''' for them. ShowDialog blocks until the batch window closes, so the sub-window refresh that
    ''' follows picks up any batch just created.
    ''' </summary>
    Private Sub btnBatchCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatchCreate.Click
        Try

            ' With an empty grid there is no selected row to read, so the handler stops here.
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub
            ' Reads the first cell of the first selected row, so it needs a whole row to be
            ' selected, not just a cell.
            Dim stockid As Integer = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            Dim GroupID As Integer = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & stockid)
            Dim ItemID As Integer = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & stockid)
            frmItemBatch.Loadwindow(True, Val(GroupID), ItemID)
            frmItemBatch.ShowDialog()
            frmItemBatch.Focus()
            BTNrEFRESHsUBWINDOW_Click(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Checks come in order: the button must be enabled, then the user needs delete
            ' permission for this voucher type key.
            If Not btnDelete.Enabled Then MsgBox("Unable to delete", MsgBoxStyle.Critical) : Exit Sub
            If Not CheckUserPermission(UserActivity.Delete_Entry, MVchTypeID & "Key", False, "") Then Exit Sub
            Try
                rs = New sqlControl()

                ' Only a saved voucher opened for editing can be deleted; a new, unsaved one just
                ' gets a notification.
                If mytrans.BlnEditMode Then
                    If MsgBox("Are you sure you want to delete this Voucher", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' Before the voucher is removed, its link to the source documents it was
                        ' converted from is reset. NOTES resets tblstockjournal rows and QUOTATION
                        ' resets tblSales rows, both for the comma-separated IDs held in
                        ' lblSelectedVChIDS; ORDER runs three order-quantity reset procedures.
                        If mConvertionTYpe = "NOTES" Then
                            ' An empty lblSelectedVChIDS skips the update, so no IN() clause is
                            ' built with an empty list. Apostrophes in the prefixed voucher number
                            ' are doubled before it goes into the SQL literal.
                            If Len(lblSelectedVChIDS.Text) > 0 Then rs.Execute(" update tblstockjournal set blnconverted=0," & _
                                                                "ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & "," & _
                                                                "ConvertedVchTypeID=" & mytrans.MVchTypeID & "," & _
                                                                "ConvertedVchNo='" & Replace(txtvchnoPrefix.Text & txtVchNo.Text, "'", "''") & "'," & _
                                                                "ConvertedVchID=" & Val(txtVchNo.Tag) & _
                                                                " where invid in(" & lblSelectedVChIDS.Text & ")")
                        ElseIf mConvertionTYpe = "QUOTATION" Then
                            If Len(lblSelectedVChIDS.Text) > 0 Then rs.Execute(" update tblSales set blnconverted=0," & _
                                                                     "ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & "," & _
                                                                     "ConvertedVchTypeID=" & mytrans.MVchTypeID & "," & _
                                                                     "ConvertedVchNo='" & Replace(txtvchnoPrefix.Text & txtVchNo.Text, "'", "''") & "'," & _
                                                                     "ConvertedVchID=" & Val(txtVchNo.Tag) & _
                                                                     " where invid in(" & lblSelectedVChIDS.Text & ")")

                        ElseIf mConvertionTYpe = "ORDER" Then
                            ' The three procedures take the voucher ID and type ID and run one
                            ' after another for order, delivery note and purchase quantities.
                            rs.Execute("exec Sp_ResetOrderQty " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID & "")
                            rs.Execute("exec Sp_ResetOrderQtyDeliveryNote " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID & "")
                            rs.Execute("exec Sp_ResetOrderQtyPurchase " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID & "")
                        End If
                        ' The voucher rows, extra costs and user log are touched only when
                        ' DeletemasterTrans reports success.
                        If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) Then
                            rs.Execute("Delete from tblvoucher where refid=" & Val(txtVchNo.Tag) & " and vchtypeID=" & mytrans.MVchTypeID & "")
                            InsertDeleteExtraCosts(True, Val(txtVchNo.Tag), False)
                            writeuserlog(UserActivity.Delete_Entry, "DELETED", "", txtVchNo.Text & "Deleted manually", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, Val(txtVchNo.Tag), mytrans.MVchType)
                            ' Reloads the form with ID 0 and edit mode False, which leaves it on a
                            ' blank voucher of the same type.
                            LoadWindow(mytrans.MVchType, False, 0L, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
                            NotifyIcon("Voucher Delete", "Transaction Deleted ", 5000)
                        End If
                    End If
                Else
                    NotifyIcon("Voucher Delete", "Please open a voucher to delete", 5000)
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    Private Sub frmtransaction_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try

            ' The search panel sits 90 pixels below the height of the layout's first row. Example:
            ' a row height of 50 and a form height of 800 give Top 140 and Height 800*0.7-50+69 =
            ' 579.
            panelsearch.Top = Val(tlpmaintable.RowStyles(0).Height) + 90
            panelsearch.Width = Me.Width - 30
            panelsearch.Height = (Me.Height * 0.7) - Val(tlpmaintable.RowStyles(0).Height) + 69
            panelsearch.Left = 10
            ResizeItemGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub
    Private Sub ResizeItemGrid()

    End Sub


    Private Sub dgvSubMenu_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSubMenu.CellDoubleClick
        Try
            Try
                ' Takes the row of the first selected cell, looks up that stock row's batchunique,
                ' puts it in the search box and sends Enter. This triggers the search box's own
                ' Enter handling as if the user had typed it; any failure is ignored.
                Dim stockid As Integer = Val(dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Cells(0).Value.ToString)
                txtSearch.Text = GetTableValue("tblItemStock", "batchunique", "where itemstockid=" & stockid)
                txtSearch.Focus()
                SendKeys.Send("{ENTER}")
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Builds a SQL expression that turns an empty string column into 0 and otherwise converts it
    ''' to decimal with DCSApp.Gdecimal places. Example: "Qty" with 2 decimals gives " case Qty when
    ''' '' then 0 else  convert(decimal(20,2), Qty) end".
    ''' </summary>
    Function FormatSQL(ByVal StrField As String) As Object
        Try
            Dim DecC As Integer = 0
            DecC = DCSApp.Gdecimal
            FormatSQL = " case " & StrField & " when '' then 0 else " & " " & _
            "convert(decimal(20," & DecC & ")," & " " & StrField & ") end"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

    Function ReportParameter(ByVal Name As String, ByVal Value As String) As Microsoft.Reporting.WinForms.ReportParameter
        Try
            ' Empty names and values are each replaced by one space before the report parameter is
            ' built.
            If Value = "" Then Value = " "
            If Name = "" Then Name = " "
            ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter(Name, Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Exit Function
    End Function

    Function FormatAmt(ByVal myValue As Double, Optional ByVal MyFormat As String = "#0.00") As String
        Try
            ' The decimal count always comes from DCSApp.Gdecimal through the fixed-point "f"
            ' format, whatever MyFormat holds. Example: with 3 decimals, 12.5 becomes "12.500". If
            ' formatting throws, the raw value is returned as text.
            FormatAmt = Format(Val(myValue), "f" & DCSApp.Gdecimal & "")
        Catch ex As Exception
            FormatAmt = myValue
        End Try
    End Function

    Private Sub txtItemDiscAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemDiscAmount.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter acts here only when the form's Enter-key mode is ItemDiscount. Navigation
                ' is suppressed so the control does not move focus itself, then the line is filled
                ' and focus goes back to the search box.
                If mytrans.intEnterKeyBehavourMode = mytrans.PressingEnterKey.ItemDiscount Then
                    txtItemDiscAmount.SuppressNavigation = True
                    btnFill_Click(sender, e)
                    txtSearch.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub txtItemDiscAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemDiscAmount.TextChanged
        On Error Resume Next
        ' Recalculates only while the user is typing in this box, so amounts set by code don't set
        ' off calcItemAmount. On Error Resume Next covers a null ActiveControl.
        If Me.ActiveControl.Name <> txtItemDiscAmount.Name Then Exit Sub
        calcItemAmount()
    End Sub

    Private Sub DtpStockEffectiveDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpStockEffectiveDate.KeyDown
        ' Both date pickers hand their keys to the shared KeyDownCode handler.
        KeyDownCode(e)
    End Sub

    Private Sub DtpAccountsEffectiveDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
   Handles DtpAccountsEffectiveDate.KeyDown
        KeyDownCode(e)
    End Sub


    Private Sub DtpAccountsEffectiveDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpAccountsEffectiveDate.ValueChanged

    End Sub


    Private Sub cmbTaxMode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTaxMode.KeyDown
    End Sub
    Private Sub cmbTaxMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTaxMode.SelectedIndexChanged
        On Error Resume Next
        ' Reacts only to a change the user makes in the combo itself; changes made by code are
        ' ignored.
        If Me.ActiveControl.Name <> cmbTaxMode.Name Then Exit Sub

        SetFloodCessVisibility()

        ' With a net amount already entered, existing rows keep their rates and only the pending
        ' item entry is cleared; otherwise every row's tax fields are rebuilt from vwstockqty for
        ' the new mode.
        If Val(txtNetAmount.Text) > 0 Then
            txtSearch.Text = ""
            txtSearch.Tag = ""
            txtItemName.Text = ""
            txtItemName.Tag = ""
            NotifyIcon("Tax Change ", "You are in the middle of a transaction. Clearing the item and changing tax percentage ", 5000)
        Else
            Dim rs As New sqlControl
            ' Rows with no item ID (0 or blank) are skipped. For each item, mode 0 zeroes all tax
            ' fields and mode 1 uses VAT with no cess. Mode 2 uses the IGST rate with cess and
            ' compensation cess; any other mode zeroes only the tax rate.
            For cntr = 0 To (DGVItem.RowCount - 1)
                If Val(DGVItem.Item(cItemID, cntr).Value) > 0 Then
                    rs.Open("Select VAT,IGSTTaxPer,CessPEr,CompCessQty,NoofTaxClass,ItemID,slabtaxString,blnSlabSystem,FloodCessPer from vwstockqty where ItemID=" & Val(DGVItem.Item(cItemID, cntr).Value))
                    While Not rs.eof
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                            DGVItem.Item(ctaxPer, cntr).Value = 0
                            DGVItem.Item(cCCessPer, cntr).Value = 0
                            DGVItem.Item(cCCompCessQty, cntr).Value = 0
                            DGVItem.Item(ctaxPer, cntr).Value = 0
                            DGVItem.Item(cFloodCessPer, cntr).Value = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                            DGVItem.Item(ctaxPer, cntr).Value = FormatAmt(Val(rs("VAT")), DCSApp.Gdecimal)
                            DGVItem.Item(cCCessPer, cntr).Value = 0
                            DGVItem.Item(cCCompCessQty, cntr).Value = 0
                            DGVItem.Item(cFloodCessPer, cntr).Value = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                            DGVItem.Item(ctaxPer, cntr).Value = FormatAmt(Val(rs("IGSTTaxPer")), DCSApp.Gdecimal)
                            DGVItem.Item(cCCessPer, cntr).Value = FormatAmt(Val(rs("CessPEr")), DCSApp.Gdecimal)
                            DGVItem.Item(cCCompCessQty, cntr).Value = FormatAmt(Val(rs("CompCessQty")), DCSApp.Gdecimal)
                            ' When the flood cess box is unchecked, this row's flood cess keeps
                            ' whatever value it already had.
                            If chkApplyFloodCess.CheckState = CheckState.Checked Then
                                DGVItem.Item(cFloodCessPer, cntr).Value = FormatAmt(Val(rs("FloodCessPer")), DCSApp.Gdecimal)
                            End If
                            ' Items with more than one tax class get their rate from dbo.GetTaxPer
                            ' for the voucher date. If tblitemmaster returns no row, the view's
                            ' IGSTTaxPer is used instead.
                            If Val(rs("NoofTaxClass")) > 1 Then
                                Dim rs1 As New sqlControl
                                rs1.Open("Select itemID ,dbo.GetTaxPer(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as " & "IGSTTaxPer" & " from tblitemmaster where ItemID=" & rs!ItemID)
                                If rs1.eof = False Then
                                    DGVItem.Item(ctaxPer, cntr).Value = FormatAmt(Val(Val(rs1("IGSTTaxPer"))), DCSApp.Gdecimal)
                                Else
                                    DGVItem.Item(ctaxPer, cntr).Value = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)
                                End If

                            Else

                                DGVItem.Item(ctaxPer, cntr).Value = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)

                            End If
                            Dim sltabstring As String
                            ' Slab-system items replace the rate set above with one picked from
                            ' the slab string by the value in grid column 10. For multi-class
                            ' items the slab string is read for the voucher date, and if no row
                            ' comes back the earlier rate stays.
                            If Val(rs("blnSlabSystem")) > 0 Then
                                sltabstring = rs("slabtaxString")
                                If Val(rs("NoofTaxClass")) > 1 Then
                                    Dim rs2 As New sqlControl
                                    rs2.Open("Select itemID ,dbo.GetTaxPerSlab(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as " & "slabtaxString" & " from tblitemmaster where ItemID=" & rs!ItemID)
                                    If rs2.eof = False Then
                                        sltabstring = rs2("slabtaxString")
                                        DGVItem.Item(ctaxPer, cntr).Value = Val(getSlabbasedTaxRate(rs2("slabtaxString"), Val(DGVItem.Item(10, cntr).Value)))
                                    End If
                                Else
                                    sltabstring = rs("slabtaxString")
                                    DGVItem.Item(ctaxPer, cntr).Value = Val(getSlabbasedTaxRate(rs("slabtaxString"), Val(DGVItem.Item(10, cntr).Value)))
                                End If

                            End If
                        Else
                            DGVItem.Item(ctaxPer, cntr).Value = 0
                        End If
                        rs.MoveNext()
                    End While
                End If
            Next
            ' Totals are recomputed once, after all rows have been updated.
            CALCTOTAL()
        End If

    End Sub


    Private Sub btngrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngrid.Click
        Try
            ' Shows frmGrid without blocking and passes it DGVItem to display.
            frmGrid.Show()
            frmGrid.showgrid(DGVItem)
            frmGrid.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    Private Sub btnVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Toggles the print settings panel and centres it on the form. Example: form width
            ' 1000 and panel width 400 give Left 300.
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

    Private Sub TableLayoutPanelDCS1_MouseClick(sender As Object, e As MouseEventArgs) Handles TableLayoutPanelDCS1.MouseClick
        ' A click on this layout panel hides the hold panel.
        panelHold.Visible = False
    End Sub
End Class
