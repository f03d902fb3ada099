' Event handlers for the transaction form. Changing the price list rewrites the rate column of
' each grid row from stock or board-rate data, then recalculates totals. Changing the state code
' and leaving a non-blank GST number also recalculate totals through CALCTOTAL(False). Other
' handlers show the print settings panel centred on the form and hide the hold panel.
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Util.Store

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    Private Sub cmbPriceList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPriceList.SelectedIndexChanged
        ' Repricing is optional: when BLNAUTOCHANGERATEONPRICELIST is off, choosing a price list
        ' leaves existing grid rates untouched.
        If mytrans.BLNAUTOCHANGERATEONPRICELIST = False Then Exit Sub
        ' A positive value in the net amount box means an entry is still pending, so repricing is
        ' refused until that item is added to the grid.
        If Val(txtNetAmount.Text) > 0 Then
            NotifyasBaloon("Price list change", "You are in the middle of a transaction. Please add the item to grid and try again ")
            Exit Sub
        End If
        Dim mysql As New sqlControl
        For i As Integer = 0 To DGVItem.RowCount - 1
            ' Column 1's Tag holds the row's item stock ID; rows with no ID, or a zero or negative
            ' one, are skipped.
            Dim ItemSTockID As Integer = Val(DGVItem.Item(1, i).Tag)
            If ItemSTockID <= 0 Then Continue For
            mysql.Open("Select Srate1,Srate2,Srate3,Srate4,Srate5,pRATE,batchmode,ItemStockID from tblItemstock,TBLitemmaster where tblItemstock.itemID=TBLitemmaster.itemID and ItemStockID=" & Val(ItemSTockID))
            While Not mysql.eof
                Select Case MParentVchTypeID
                    Case 1, 3, 5, 14, 18 'sales
                        ' Only an exact "BoardRate Product Single Barcode" batch mode takes its
                        ' rates from vwboardratenew. Other modes use the Srate columns from
                        ' tblItemstock read above.
                        If mysql!batchmode = "BoardRate Product Single Barcode" Then
                            Dim const1 As New sqlControl
                            ' Each rate is the newest board-rate row for the batch at CCId 1,
                            ' ordered by invdate then invid. It falls back to 0 when none exists,
                            ' and only active items whose batch mode begins with "BoardRate
                            ' Product" qualify.
                            const1.Open(" Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as UPAC , isnull((Select top 1 mrp from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc  ),0) as MRP, isnull( (Select top 1 Srate1 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc  ),0) as SRATE1,  isnull((Select top 1 Srate2 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc  ),0) as SRATE2,   isnull((Select top 1 Srate3 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE   and pit.CCId = 1 order by pit.invdate desc, pit.invid desc  ),0) as SRATE3,  isnull((Select top 1 SRATE4 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc  ),0) as SRATE4,  isnull((Select top 1 SRATE5 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc ),0) as SRATE5 from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId  where tblitemmaster.ActiveStatus = 1  and tblItemMaster.BatchMode like 'BoardRate Product%' AND tblItemStock.ItemStockID = " & ItemSTockID)
                            If Not const1.eof Then
                                ' The selected list's ItemData value picks Srate1 to Srate5. For
                                ' example, value 3 writes Srate3 into column 9. Any other value
                                ' leaves the cell as it was.
                                Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                    Case 1
                                        DGVItem.Item(9, i).Value = Format(Val(const1.Item("Srate1")), DCSApp.GBizAmt)
                                    Case 2
                                        DGVItem.Item(9, i).Value = Format(Val(const1.Item("Srate2")), DCSApp.GBizAmt)
                                    Case 3
                                        DGVItem.Item(9, i).Value = Format(Val(const1.Item("Srate3")), DCSApp.GBizAmt)
                                    Case 4
                                        DGVItem.Item(9, i).Value = Format(Val(const1.Item("Srate4")), DCSApp.GBizAmt)
                                    Case 5
                                        DGVItem.Item(9, i).Value = Format(Val(const1.Item("Srate5")), DCSApp.GBizAmt)
                                End Select
                            End If
                        Else
                            ' Same 1 to 5 mapping as above, reading the stock row returned by the
                            ' first query.
                            Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                Case 1
                                    DGVItem.Item(9, i).Value = Format(Val(mysql.Item("Srate1")), DCSApp.GBizAmt)
                                Case 2
                                    DGVItem.Item(9, i).Value = Format(Val(mysql.Item("Srate2")), DCSApp.GBizAmt)
                                Case 3
                                    DGVItem.Item(9, i).Value = Format(Val(mysql.Item("Srate3")), DCSApp.GBizAmt)
                                Case 4
                                    DGVItem.Item(9, i).Value = Format(Val(mysql.Item("Srate4")), DCSApp.GBizAmt)
                                Case 5
                                    DGVItem.Item(9, i).Value = Format(Val(mysql.Item("Srate5")), DCSApp.GBizAmt)
                            End Select
                        End If
                    ' Purchase voucher types match here but change no rates.
                    Case 2, 4, 6, 15 'purchase
                End Select
                mysql.MoveNext()
            End While
        Next
        Try
            ' Totals are recomputed once, after every row is repriced. Any exception is discarded,
            ' so the new rates stay in the grid even if the totals fail.
            CALCTOTAL(False)
        Catch

        End Try
    End Sub

    Private Sub btnVersion_Click(sender As Object, e As EventArgs) Handles btnPrintSettings.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            panelPrintSettings.Visible = Not panelPrintSettings.Visible
            ' The panel is centred on the form. For a form 1000 wide and a panel 600 wide, Left
            ' becomes 200.
            panelPrintSettings.Left = (Me.Width - panelPrintSettings.Width) / 2
            panelPrintSettings.Top = (Me.Height - panelPrintSettings.Height) / 2
            panelPrintSettings.BringToFront()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' On failure the cursor is restored first, so the wait cursor never stays on screen.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub TableLayoutPanelDCS1_MouseClick(sender As Object, e As MouseEventArgs) Handles TableLayoutPanelDCS1.MouseClick
        panelHold.Visible = False
    End Sub

    Private Sub cmbStateCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStateCode.SelectedIndexChanged
        On Error Resume Next
        ' Recalculation runs only when the combo itself has focus, so a state code set from code
        ' does not trigger it.
        If Me.ActiveControl.Name <> cmbStateCode.Name Then Exit Sub
        CALCTOTAL(False)
    End Sub

    Private Sub txtGSTNo_LostFocus(sender As Object, e As EventArgs) Handles txtGSTNo.LostFocus
        ' A blank GST number skips recalculation.
        If txtGSTNo.Text = "" Then Exit Sub
        CALCTOTAL(False)
    End Sub
End Class
