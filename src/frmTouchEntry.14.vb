' Keeps the touch-entry form's grid rows and item search in step with the user's input.
' SetTaxRateForItem fills the tax cells of a dgvItem row from the item's stock view. BindSubwindow
' loads the item search grid (dgvSubMenu) through bsdata. The search-box and batch-grid handlers
' filter and move through those results, then pass the chosen ID to FillItem and btnFill_Click.
' PrintBillWindows drives the print designer stored in the form-level Wp. The proc field is shared
' between btnOSK_Click, which starts it, and hideOSK, which kills it.
Imports InventoryBiz.frmPOS
Imports System
Imports System.Data.SqlClient
Imports QRCoder
Imports System.IO.Compression
Imports Microsoft.Reporting.WinForms
Imports BarcodeFree.EAN128

Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tax cells are set only for a row whose cItemID cell is above zero. The branch taken depends
    ''' on cmbTaxMode's item data: 0 zeroes column 19 and every cess cell, 1 copies VAT, 2 copies
    ''' IGSTTaxPer and cess, and any other value zeroes only column 19. Errors are caught and
    ''' ignored, so the row keeps whatever cells were already written.
    ''' </summary>
    Private Sub SetTaxRateForItem(ByVal RowNumber As Integer)
        Try

            If Val(dgvItem.Item(cItemID, RowNumber).Value) > 0 Then
                rs.Open("Select VAT,IGSTTaxPer,CessPEr,CompCessQty,NoofTaxClass,ItemID,slabtaxString,blnSlabSystem,FloodCessPer from vwstockqty where ItemID=" & Val(dgvItem.Item(cItemID, RowNumber).Value))
                While Not rs.eof
                    ' The mode is read again for every record the view returns, so the last record
                    ' read decides the final cell values.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                        dgvItem.Item(19, RowNumber).Value = 0
                        dgvItem.Item(cCCessPer, RowNumber).Value = 0
                        dgvItem.Item(cCCompCessQty, RowNumber).Value = 0
                        dgvItem.Item(19, RowNumber).Value = 0
                        dgvItem.Item(cFloodCessPer, RowNumber).Value = 0
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                        dgvItem.Item(19, RowNumber).Value = FormatAmt(Val(rs("VAT")), DCSApp.Gdecimal)
                        dgvItem.Item(cCCessPer, RowNumber).Value = 0
                        dgvItem.Item(cCCompCessQty, RowNumber).Value = 0
                        dgvItem.Item(cFloodCessPer, RowNumber).Value = 0
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                        dgvItem.Item(19, RowNumber).Value = FormatAmt(Val(rs("IGSTTaxPer")), DCSApp.Gdecimal)
                        dgvItem.Item(cCCessPer, RowNumber).Value = FormatAmt(Val(rs("CessPEr")), DCSApp.Gdecimal)
                        dgvItem.Item(cCCompCessQty, RowNumber).Value = FormatAmt(Val(rs("CompCessQty")), DCSApp.Gdecimal)
                        ' Flood cess is copied only when all of these hold: parent voucher type 1
                        ' or 3, a GST number shorter than 5 characters, state code item data 32,
                        ' and mode 2. Otherwise it is zeroed.
                        If (mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 3) And txtGSTNo.Text.Length < 5 And Val(cmbStateCode.ItemData(cmbStateCode.SelectedIndex)) = 32 And cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                            dgvItem.Item(cFloodCessPer, RowNumber).Value = FormatAmt(Val(rs("FloodCessPer")), DCSApp.Gdecimal)
                        Else
                            dgvItem.Item(cFloodCessPer, RowNumber).Value = 0
                        End If

                        Dim strTaxString As String
                        ' An item with more than one tax class gets its rate from dbo.GetTaxPer
                        ' for the voucher date. If that query returns no row, the view's
                        ' IGSTTaxPer is used instead.
                        If Val(rs("NoofTaxClass")) > 1 Then
                            Dim rsitem As New sqlControl
                            rsitem.Open("Select itemID ,dbo.GetTaxPer(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as IGSTTaxPer from tblitemmaster where ItemID=" & rs("ItemID"))
                            If rsitem.eof() = False Then
                                dgvItem.Item(19, RowNumber).Value = FormatAmt(Val(Val(rsitem("IGSTTaxPer"))), DCSApp.Gdecimal)
                            Else
                                dgvItem.Item(19, RowNumber).Value = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)
                            End If
                        Else
                            dgvItem.Item(19, RowNumber).Value = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)
                        End If
                        ' With the slab flag set, getSlabbasedTaxRate picks the rate from the slab
                        ' string and the value in column 9, overwriting the rate set just above.
                        ' For multi-class items the string comes from dbo.GetTaxPerSlab. If that
                        ' query returns no row, column 19 keeps the rate set above.
                        If Val(rs("blnSlabSystem")) > 0 Then
                            strTaxString = rs("slabtaxString")
                            If Val(rs("NoofTaxClass")) > 1 Then
                                Dim rsitem As New sqlControl
                                rsitem.Open("Select itemID ,dbo.GetTaxPerSlab(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as slabtaxString from tblitemmaster where ItemID=" & rs("ItemID"))
                                If Not rsitem.eof() Then
                                    strTaxString = rsitem("slabtaxString")
                                    dgvItem.Item(19, RowNumber).Value = Val(getSlabbasedTaxRate(rsitem("slabtaxString"), Val(dgvItem.Item(9, RowNumber).Value)))
                                End If
                            Else
                                strTaxString = rs("slabtaxString")
                                dgvItem.Item(19, RowNumber).Value = Val(getSlabbasedTaxRate(rs("slabtaxString"), Val(dgvItem.Item(9, RowNumber).Value)))
                            End If
                        End If

                    Else
                        dgvItem.Item(19, RowNumber).Value = 0
                    End If
                    rs.MoveNext()
                End While
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds and binds the search grid's query, stored in mytrans.strsmartsearchQuery. It makes
    ''' sure the first selected column is ItemStockID aliased as ID, because the handlers read cell
    ''' 0 as the item ID.
    ''' </summary>
    Private Sub BindSubwindow()
        Try

            If mytrans.strsmartsearchQuery = "" Then
                mytrans.strsmartsearchQuery = "Select " & " ItemCode, " & "   ItemName, " &
                "   MRP, " &
                 "   (Convert(VARCHAR(50), ItemCode) + Convert(VARCHAR(50), ItemName) + Convert(VARCHAR(50), MRP)) As Anywhere, " &
                "   ItemId, " &
                "   itemStockID " &
                "From vwsmartSearch " &
                "Order By" &
                " ItemCode," &
                " ItemName," &
                " MRP," &
                 " ItemId," &
                 " itemStockID"
            End If
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select ItemCode".ToUpper, "Select ItemStockID as ID,ItemCode")

            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("Convert(varchar(50),ItemNameUniCode  )".ToUpper, "ItemNameUniCode")
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("Convert(VARCHAR(50),ITEMNAME )".ToUpper, "ITEMNAME")
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID as".ToUpper) = 0 Then
                mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select ".ToUpper, "Select ItemStockID as ID,")
            End If
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID as".ToUpper) = 0 Then
                MsgBox("Query not working")
            End If
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("Anywhere", "ANYWHERE")
            bsdata.Open(mytrans.strsmartsearchQuery)
            ' An empty result makes the method fall back to a fixed query over vwsmartSearch and
            ' reopen it.
            If bsdata.RecordCount = 0 Then
                mytrans.strsmartsearchQuery = " select ItemStockID as ID, ItemCode,ItemName,MRP, (Convert(varchar(50),ItemCode) + Convert(varchar(50) ,ItemName  ) + Convert(varchar(50),MRP )) AS Anywhere,ItemId ,itemStockID  from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
                bsdata.Open(mytrans.strsmartsearchQuery)
            End If
            ' A query that selects a QTY column sets BlnrefreshItemSearchWindow.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "QTY", CompareMethod.Text) > 0 Then
                BlnrefreshItemSearchWindow = True
            End If
            If dgvSubMenu.Columns.Count > 2 Then
                dgvSubMenu.Columns(0).Visible = False
            End If
            Try
                Dim NewDgvStyle As New WindowStyles
                NewDgvStyle.GridDefaultsStyle2(dgvSubMenu)
            Catch ex As Exception

            End Try
            ' The search-type list is built by splitting the query on commas. A token with no
            ' space is added as a column choice, except ITEMID and ITEMSTOCKID. The first token
            ' that contains a space and FROM ends the scan. The last token is never examined. For
            ' example, the fixed query gives ItemCode, ItemName and MRP.
            Dim strcol() As String = mytrans.strsmartsearchQuery.Split(",")
            cboSearchType.Items.Clear()
            cboSearchType.Items.Add("AnyWhere")
            For i As Integer = 0 To UBound(strcol) - 1
                If InStr(strcol(i), " ") = 0 Then
                    If strcol(i).ToUpper <> "ITEMID" And strcol(i).ToUpper <> "ITEMSTOCKID" Then
                        cboSearchType.Items.Add(strcol(i))
                    End If
                ElseIf InStr(strcol(i).ToUpper, "FROM") > 0 Then
                    Exit For
                End If
            Next
            If cboSearchType.Items.Count > 0 Then cboSearchType.SelectedIndex = 0
            ' A non-empty default criterion replaces the "AnyWhere" choice made on the line
            ' before, and is matched in upper case.
            If mytrans.defaultcriteria <> "" Then cboSearchType.Text = mytrans.defaultcriteria.ToUpper
            dgvSubMenu.DataSource = bsdata.bsData
            dgvSubMenu.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            ' The loop starts at 1 because column 0, the ID, is handled separately. It hides the
            ' Anywhere and ID columns, and right-aligns and tints MRP and QTY.
            For i As Integer = 1 To dgvSubMenu.Columns.Count - 1
                If dgvSubMenu.Columns(i).Name.ToUpper = "ANYWHERE" Then
                    dgvSubMenu.Columns(i).Visible = False
                ElseIf dgvSubMenu.Columns(i).Name.ToUpper = "ITEMID" Or dgvSubMenu.Columns(i).Name.ToUpper = "ITEMSTOCKID" Then
                    dgvSubMenu.Columns(i).Visible = False
                ElseIf dgvSubMenu.Columns(i).Name.ToUpper = "MRP" Or dgvSubMenu.Columns(i).Name.ToUpper = "QTY" Then
                    dgvSubMenu.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    dgvSubMenu.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    dgvSubMenu.Columns(i).DefaultCellStyle.BackColor = Color.LightPink
                End If
            Next
        Catch ex As Exception
            MsgBox("SubwindowBinding " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking a batch row loads the item whose number is in cell 1 of that row. The last grid row
    ''' is ignored. On success the batch and search panels close after btnFill_Click.
    ''' </summary>
    Private Sub DGVBatch_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBatch.CellClick
        Try
            Dim introwindesx As Integer = Convert.ToInt64(e.RowIndex)
            If introwindesx >= DGVBatch.Rows.Count - 1 Then
                Exit Sub
            End If
            Dim intRowNo As Integer = CInt(DGVBatch.Rows(introwindesx).Cells(1).Value)
            If FillItem("", 0, intRowNo, "", False) Then

                batchDisplay.Visible = False
                btnFill_Click(sender, e)
                panelsearch.Visible = False
                Application.DoEvents()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub DGVBatch_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBatch.CellContentClick

    End Sub
    ''' <summary>
    ''' Enter does the same as a cell click, using the current cell's row. SuppressKeyPress stops
    ''' the grid from moving down a row first.
    ''' </summary>
    Private Sub DGVBatch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGVBatch.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Try
                Dim introwindesx As Integer = Convert.ToInt64(DGVBatch.CurrentCell.RowIndex)
                If introwindesx >= DGVBatch.Rows.Count - 1 Then
                    Exit Sub
                End If
                Dim intRowNo As Integer = CInt(DGVBatch.Rows(introwindesx).Cells(1).Value)
                If FillItem("", 0, intRowNo, "", False) Then

                    batchDisplay.Visible = False
                    btnFill_Click(sender, e)
                    panelsearch.Visible = False
                    Application.DoEvents()

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Before the external process starts, focus moves to the search box that is active. That box
    ''' is the item search if its panel is open, otherwise the batch, party or mobile box, chosen by
    ''' which toggle is checked.
    ''' </summary>
    Private Sub btnOSK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOSK.Click
        Dim lngOSKBitmode As Long

        Try
            Me.Cursor = Cursors.WaitCursor
            lblOffer.Text = Me.ActiveControl.Name
            If panelsearch.Visible Then
                txtSearchItem.Focus()
            Else
                If btnBatchCode.Checked Then
                    txtSearch.Focus()
                ElseIf btnParty.Checked Then
                    lblActiveSearh.Text = "Party"
                    txtpartySearch.Focus()
                ElseIf btnMobile.Checked Then
                    lblActiveSearh.Text = "Mobile"
                    txtMobileNo.Focus()
                End If

            End If
            ' On 64-bit Windows, file-system redirection is switched off around Process.Start, so
            ' the osk path resolves to the native system folder rather than the 32-bit one.
            ' Redirection is turned back on straight after. If disabling fails, nothing is
            ' started.
            If Environment.Is64BitOperatingSystem Then
                If Wow64DisableWow64FsRedirection(lngOSKBitmode) Then
                    proc = System.Diagnostics.Process.Start(osk)
                    Wow64EnableWow64FsRedirection(lngOSKBitmode)
                End If
            Else
                proc = System.Diagnostics.Process.Start(osk)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Kills and disposes the process started by btnOSK_Click, if one was recorded. Errors, such as
    ''' a process that has already exited, are ignored.
    ''' </summary>
    Private Sub hideOSK()
        Try
            If proc Is Nothing Then Exit Sub

            If Val(proc.Id.ToString) > 0 Then
                proc.Kill()
                proc.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtSearchItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchItem.KeyDown
        Try

            Dim notifier As notifier
            If e.KeyCode = Keys.F3 Then
                btnNew_Click(sender, e)
            ElseIf e.KeyCode = Keys.Return Then

                ' Enter on an empty box with no results panel open shows a notification instead of
                ' searching.
                If txtSearchItem.Text.Trim = "" And panelsearch.Visible = False Then
                    notifier = New notifier
                    notifier.shownotification("Searching items", "Could not find any item")
                    Exit Sub
                Else
                    panelsearch.Visible = False
                    Dim blnfilled As Boolean = False
                    ' With no row selected, the first row is used. Its cell 0, the ID column added
                    ' by BindSubwindow, is stored in the Tag and passed to FillItem.
                    If dgvSubMenu.Rows.Count = 0 Then
                        Exit Sub
                    End If
                    If dgvSubMenu.SelectedRows.Count = 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    End If
                    txtSearchItem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString())
                    If FillItem("", 0, Val(txtSearchItem.Tag), "", False) Then
                        panelsearch.Visible = False
                        btnFill_Click(sender, e)
                        e.SuppressKeyPress = True
                        txtSearch.Focus()
                        blnfilled = True
                        Exit Sub
                    End If
                    panelsearch.Visible = False
                End If

            End If
            ' Key values equal to CCategoryID or cBlnOfferItem reopen the results window for the
            ' current text before the navigation below.
            If e.KeyValue = CCategoryID Or e.KeyValue = cBlnOfferItem Then
                ShowSubWindow(txtSearchItem.Text)
            End If

            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 2 Then
                    btnFill_Click(sender, e)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            Dim itx As TextBox



            Dim introwindesx As Integer
            itx = sender
            ' After Return this panel is already hidden, so the navigation block runs only for
            ' other keys while results are showing.
            If panelsearch.Visible Then


                If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    dgvSubMenu.Rows(0).Selected = True
                End If
                ' introwindesx starts at 0. If the last row is selected, moving down wraps to row
                ' 0. For example, with 5 rows and row 4 selected, row 0 is selected next.
                If e.KeyValue = CCategoryID Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 1 Then
                        introwindesx = dgvSubMenu.SelectedRows(0).Index + 1
                    End If
                    dgvSubMenu.ClearSelection()
                    If introwindesx > -1 Then
                        dgvSubMenu.Rows(introwindesx).Selected = True
                    End If

                    e.Handled = True
                ElseIf e.KeyValue = cBlnOfferItem Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount Then
                        ' Moving up from row 0 gives -1, which is clamped to 0, so the selection
                        ' stays on the first row.
                        introwindesx = dgvSubMenu.SelectedRows(0).Index - 1
                    End If
                    If introwindesx < 0 Then
                        introwindesx = 0
                    End If
                    dgvSubMenu.ClearSelection()
                    If introwindesx > -1 Then
                        dgvSubMenu.Rows(introwindesx).Selected = True
                    End If

                    e.Handled = True
                End If
                lblSelected.Text = CStr(dgvSubMenu.SelectedRows(0).Cells(1).Value)


                txtSearchItem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString())
                lblQty.Text = ""
                ' The quantity label shows stock for the selected ID: for the chosen cost centre
                ' when cost centres are on, otherwise for centre 1. The formatted value is also
                ' kept in lblQoh.Tag.
                If DCSApp.BlnCostCentre Then
                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
                Else
                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0)
                End If


                lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
                lblQoh.Tag = lblQty.Text
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed = False Then
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index
                End If
                ' PageDown steps the search type forward and wraps to 0 after the last entry.
                ' PageUp steps back, and from index 0 it moves to index 1.
                If e.KeyCode = Keys.PageDown Then
                    If cboSearchType.SelectedIndex < cboSearchType.Items.Count - 1 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex + 1
                    Else
                        cboSearchType.SelectedIndex = 0
                    End If
                ElseIf e.KeyCode = Keys.PageUp Then
                    If cboSearchType.SelectedIndex > 0 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex - 1
                    Else
                        cboSearchType.SelectedIndex = 1
                    End If
                End If
            End If
        Catch ex As Exception
            If InStr(ex.Message, "Index") > 0 Then
                Exit Sub
            End If
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Index 0, AnyWhere, matches the text anywhere in the combined ANYWHERE column. Any other
    ''' choice matches the text at the start of that column. Single quotes are doubled for the
    ''' filter expression, so o'neil is sent as o''neil.
    ''' </summary>
    Private Sub txtSearchItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchItem.TextChanged
        Dim strItemwithpacking As String = ""
        Dim strItem As String = ""
        If cboSearchType.SelectedIndex = 0 Then

            bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", txtSearchItem.Text.Replace("'", "''")))
        Else
            bsdata.Filter(String.Format(cboSearchType.Text + "  like  '{0}%' ", txtSearchItem.Text.Replace("'", "''")))
        End If
        ShowSubWindow(txtSearchItem.Text)
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnCloseSearchpanel_Click(sender As Object, e As EventArgs) Handles btnCloseSearchpanel.Click
        panelsearch.Visible = False
    End Sub

    Private Sub btnRefreshSubWindow_Click(sender As Object, e As EventArgs) Handles btnRefreshSubWindow.Click
        BindSubwindow()
    End Sub

    Private Sub btnCloseParty_Click(sender As System.Object, e As System.EventArgs) Handles btnCloseParty.Click
        Me.panelpartyprofile.Visible = False
    End Sub
    Private Function PrepareInvoicePrint() As Form

    End Function
    Private Sub ShowMyPrint(ByVal frm)

    End Sub
    ''' <summary>
    ''' Does nothing unless immediate printing or preview is on, and stops if FillPrintDetails
    ''' fails. The designer is set up with the chosen print scheme and voucher types.
    ''' </summary>
    Private Sub PrintBillWindows(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal PrintCopy As Integer)

        If mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW Then
            If FillPrintDetails(False, False, PrintCopy) = False Then
                Exit Sub
            End If
            Wp = New frmWindowsPrintDesigner
            Wp.Visible = False

            Wp.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)

            If mytrans.BLNSHOWPREVIEW Then
                Wp.Show()
                Wp.Visible = True
                Wp.Focus()
                Wp.BringToFront()
            Else
                ' Without preview, the designer is shown behind the form and then hidden, so it
                ' loads before printing.
                Wp.Show()
                Wp.SendToBack()
                Application.DoEvents()
                Wp.Visible = False

            End If


            If mytrans.BLNSHOWPREVIEW = False Then
                Wp.Hide()
            Else
                Wp.Show()
                Wp.Visible = True
                Wp.Focus()
                Wp.BringToFront()
            End If



            ' With print confirmation on, the user's answer either prints or closes the designer.
            ' The method then returns, so the immediate-print step and the dispose below are
            ' skipped.
            If mytrans.BLNPRINTCONFIRMATION Then
                If MsgBox("Do you want to print now", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    Wp.btnprint_Click(sender, e)

                Else
                    Wp.Close()
                End If

                Exit Sub
            End If

            If mytrans.BLNPRINTIMMEDIATELY = True Then
                Wp.btnprint_Click(sender, e)

            End If
            If mytrans.BLNSHOWPREVIEW = False Then
                Wp.Hide()
            End If
        End If
        ' Wp is a form-level field. When preview is off, this also disposes a designer left from
        ' an earlier call, even if neither print flag was set this time.
        If mytrans.BLNSHOWPREVIEW = False AndAlso Wp IsNot Nothing Then
            Wp.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Empty names or values are replaced by a single space, so no parameter is built with an empty
    ''' string.
    ''' </summary>
    Public Function ReportParameter(ByVal Name As String, ByVal Value As String) As ReportParameter
        If Value = "" Then Value = " "
        If Name = "" Then Name = " "
        ReportParameter = New ReportParameter(Name, Value)
    End Function
End Class
