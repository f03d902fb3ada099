' Loads active stock records into the finished-product grid DGVItem, filtered by category, rack,
' cost centre and a fill-type selector, and works out each row's quantities, rates, tax percentage
' and net amount before recalculating totals. The fill also writes form-level working variables
' (dblTaxPer, dblQty, DblRate and the derived amounts), and it reads fixed column indexes and
' named column constants that the export and total routines also depend on. The filled grid can be
' exported to a new visible Excel workbook through late-bound COM, with the COM references
' released afterwards. Switching tabs recalculates that tab's totals, clicking a submenu row shows
' its stock on hand, and handle creation links each toolbar to its grid.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' After a confirmation, rebuilds DGVItem from the stock history view one record at a time,
    ''' adding only records whose stock passes the fill-type test, then resets the entry controls,
    ''' calls CALCTOTAL, appends a blank entry row and scrolls to it; ItemStockID is not read in the
    ''' body.
    ''' </summary>
    Private Sub FillItemPhysicalStock(ByVal ItemStockID As Long)

        Dim Val1, Val2, Val3 As Double
        ' BlnManualCalc is never set to False here, so the trailing blank row is appended even
        ' when the load fails inside the first Try.
        Dim BlnManualCalc As Boolean = True
        Try

            Dim sqlControl As New sqlControl

            ' DefaultButton2 makes No the default button, so pressing Enter leaves the grid
            ' untouched and returns before any later step.
            If MsgBox("This will clear all the item list and fill a fresh list of items and stock. Are you sure to continue.", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Cursor = Cursors.WaitCursor
            Dim strFilterString As String = ""
            Dim strFilterBarcode As String = ""
            Dim strFilterDateString As String = ""
            ' Index 0 of the category and rack combos adds no filter, so it matches all values.
            If Me.cmbCategory.SelectedIndex > 0 Then
                strFilterString = " and i.CategoryID=" & Me.cmbCategory.ItemData(Me.cmbCategory.SelectedIndex)
            End If

            If Me.cmbRack.SelectedIndex > 0 Then
                ' Single quotes are doubled for the SQL literal, so a rack named A'1 is sent as
                ' 'A''1'.
                strFilterString &= " and i.Rack='" & Me.cmbRack.ItemName(Me.cmbRack.SelectedIndex).ToString.Replace("'", "''") & "' "
            End If
            strFilterBarcode = ""
            Dim strFilterCostCentre As String = ""
            ' The cost-centre condition is added only when that combo is both enabled and visible.
            If Me.cmbCostCentre.Enabled And Me.cmbCostCentre.Visible Then strFilterCostCentre = " and v.CCID = " & Val(Me.cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
            sqlControl = New sqlControl
            ' Ordering by item code means the serial numbers in column 0 follow item-code order.
            sqlControl.Open("Select v.*,i.rack From vwstockhistoryQty as v, tblitemmaster as i where i.itemid=v.itemid and v.activestatus=1 and v.StockActiveStatus=1 " & strFilterString & strFilterBarcode & strFilterCostCentre & " Order By i.ItemCode")
            DGVItem.Rows.Clear()
            DGVItem.RowCount = 0
            Dim BlnAddtoList = False
            Do While Not (sqlControl.eof)
                ' Val gives 0 for a missing or non-numeric id, so such records are skipped but
                ' still advanced past by MoveNext.
                If Val(sqlControl.Item("itemID")) > 0 And Val(sqlControl.Item("itemstockID")) > 0 Then
                    Dim stockqty As Double = 0
                    ' A failed quantity lookup is swallowed and leaves stockqty at 0, so that item
                    ' is then treated as having zero stock by the fill-type test; without cost
                    ' centres, cost centre 1 is used.
                    Try
                        If DCSApp.BlnCostCentre = True Then
                            stockqty = getQtyCCIDwise(Val(sqlControl.Item("itemstockID")), Val(Me.cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
                        Else
                            stockqty = getQtyCCIDwise(Val(sqlControl.Item("itemstockID")), 1, 0)
                        End If
                    Catch ex As Exception

                    End Try

                    ' Fill types: 0 and 8 add every record, 1 and 6 positive stock, 2 zero or
                    ' positive, 3 and 7 negative, 4 zero or negative, 5 exactly zero; for example,
                    ' stockqty -2.5 is added under 4 but not under 2.
                    BlnAddtoList = False
                    If cmbFillType.SelectedIndex = 0 Then BlnAddtoList = True
                    If cmbFillType.SelectedIndex = 1 And stockqty > 0 Then BlnAddtoList = True
                    If cmbFillType.SelectedIndex = 2 And stockqty >= 0 Then BlnAddtoList = True

                    If cmbFillType.SelectedIndex = 3 And stockqty < 0 Then BlnAddtoList = True
                    If cmbFillType.SelectedIndex = 4 And stockqty <= 0 Then BlnAddtoList = True
                    If cmbFillType.SelectedIndex = 5 And stockqty = 0 Then BlnAddtoList = True
                    If cmbFillType.SelectedIndex = 6 And stockqty > 0 Then BlnAddtoList = True
                    If cmbFillType.SelectedIndex = 7 And stockqty < 0 Then BlnAddtoList = True
                    If cmbFillType.SelectedIndex = 8 Then BlnAddtoList = True


                    If BlnAddtoList = True Then
                        AddRow(DGVItem)
                        ' The new row count doubles as its 1-based serial, so the third added row
                        ' shows 3.
                        DGVItem.Item(0, DGVItem.Rows.Count - 1).Value = DGVItem.Rows.Count
                        DGVItem.Item(1, DGVItem.Rows.Count - 1).Value = sqlControl.Item("ItemCode")
                        DGVItem.Item(1, DGVItem.Rows.Count - 1).Tag = Val(sqlControl.Item("itemstockID"))
                        DGVItem.Item(2, DGVItem.Rows.Count - 1).Value = sqlControl.Item("ItemName")

                        DGVItem.Item(2, DGVItem.Rows.Count - 1).Tag = Val(sqlControl.Item("itemID"))
                        DGVItem.Item(2, DGVItem.Rows.Count - 1).Tag = Val(sqlControl.Item("itemStockID"))
                        DGVItem.Item(3, DGVItem.Rows.Count - 1).Value = sqlControl.Item("BatchUnique")

                        ' An expiry date is shown only when the item is flagged for expiry and the
                        ' stored value parses as a date.
                        If Val(sqlControl.Item("BlnExpiry")) = 1 And IsDate(sqlControl.Item("ExpiryDate")) = True Then
                            DGVItem.Item(4, DGVItem.Rows.Count - 1).Value = FormatDateTime(sqlControl.Item("ExpiryDate"), DateFormat.ShortDate)
                        Else
                            dgvItemMaster.Rows.Add("20-Jun-2025", "20-Jun-2025")
                        End If
                        DGVItem.Item(5, DGVItem.Rows.Count - 1).Value = sqlControl.Item("Unitname")
                        DGVItem.Item(6, DGVItem.Rows.Count - 1).Value = ""
                        ' Columns 7 and 8 are what the export labels StockQty and ActualQty; both
                        ' start at the stock figure, but fill types 6 and above start the actual
                        ' count at 0.
                        DGVItem.Item(7, DGVItem.Rows.Count - 1).Value = Format(stockqty, DCSApp.GBizAmtClc)

                        DGVItem.Item(8, DGVItem.Rows.Count - 1).Value = Format(stockqty, DCSApp.GBizAmtClc)
                        If cmbFillType.SelectedIndex >= 6 Then
                            DGVItem.Item(8, DGVItem.Rows.Count - 1).Value = 0
                        End If
                        ' Quantity starts at 0, so the gross, taxable and net values worked out
                        ' below are all 0 on fill; for example, rate 100 at quantity 0 gives gross
                        ' 0 and net 0.
                        DGVItem.Item(9, DGVItem.Rows.Count - 1).Value = Val(0)

                        DGVItem.Item(10, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(sqlControl.Item("Prate").ToString), "")
                        ' The Tag keeps the purchase rate as first formatted, alongside the
                        ' editable cell value.
                        DGVItem.Item(10, DGVItem.Rows.Count - 1).Tag = DGVItem.Item(10, DGVItem.Rows.Count - 1).Value
                        Dim dblSellRate As Double
                        dblSellRate = sqlControl.Item("MRP")
                        DGVItem.Item(11, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(dblSellRate), DCSApp.Gdecimal)
                        Me.DGVItem.Item(cStockMRP, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(dblSellRate), DCSApp.Gdecimal)
                        DGVItem.Item(22, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(Val1), DCSApp.Gdecimal)
                        DGVItem.Item(23, DGVItem.Rows.Count - 1).Value = "dbltaxableValueAfterItemDiscount"
                        ' The tax mode comes from the combo's item data string: 0 means no tax, 1
                        ' applies the txtTaxPer percentage to every row, 2 uses each item's own
                        ' rate, and any other value sets 0 and clears txtTaxPer.
                        If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 0 Then
                            DGVItem.Item(24, DGVItem.Rows.Count - 1).Value = 0
                        ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1 Then
                            DGVItem.Item(24, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal)
                        ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 2 Then
                            Dim sqlConTaxPer As sqlControl
                            Dim dblITaxPer As Double
                            ' With more than one tax class, the database function GetTaxPer is
                            ' asked for the rate at the voucher date; if it returns no row, the
                            ' IGSTTaxPer from the main query is used.
                            If Val(sqlControl.Item("NoofTaxClass")) > 1 Then
                                sqlConTaxPer = New sqlControl
                                sqlConTaxPer.Open("Select itemID ,dbo.GetTaxPer(" & Val(sqlControl.Item("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as IGSTTaxPer from tblitemmaster where ItemID=" & Val(sqlControl.Item("ItemID")))
                                If sqlConTaxPer.eof = False Then
                                    dblITaxPer = FormatAmt(Val(Val(sqlConTaxPer.Item("IGSTTaxPer"))), DCSApp.Gdecimal)
                                Else
                                    dblITaxPer = FormatAmt(Val(Val(sqlControl.Item("IGSTTaxPer"))), DCSApp.Gdecimal)
                                End If
                            Else
                                dblITaxPer = FormatAmt(Val(Val(sqlControl.Item("IGSTTaxPer"))), DCSApp.Gdecimal)
                            End If
                            DGVItem.Item(24, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(dblITaxPer), DCSApp.Gdecimal)
                        Else
                            DGVItem.Item(24, DGVItem.Rows.Count - 1).Value = 0
                            txtTaxPer.Text = 0
                        End If
                        Select Case mytrans.MParentVchTypeID
                            Case 20
                                DGVItem.Item(29, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(Val(sqlControl.Item("RateInclusivePurchase"))), DCSApp.Gdecimal)
                            Case Else
                                DGVItem.Item(29, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(Val(sqlControl.Item("RateInclusivePurchase"))), DCSApp.Gdecimal)
                        End Select
                        DGVItem.Item(25, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(Val2), DCSApp.Gdecimal)
                        DGVItem.Item(26, DGVItem.Rows.Count - 1).Value = 0
                        DGVItem.Item(27, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(Val3), DCSApp.Gdecimal)
                        DGVItem.Item(28, DGVItem.Rows.Count - 1).Value = sqlControl.Item("ItemID")
                        DGVItem.Item(cPrate, DGVItem.Rows.Count - 1).Value = sqlControl.Item("Prate")
                        DGVItem.Item(cCrate, DGVItem.Rows.Count - 1).Value = sqlControl.Item("Crate")
                        DGVItem.Item(cCratewithtax, DGVItem.Rows.Count - 1).Value = sqlControl.Item("CrateTaxInclusive")

                        ' The unit id is kept in the unit cell's Tag.
                        DGVItem.Item(5, DGVItem.Rows.Count - 1).Tag = sqlControl.Item("UnitID")
                        DGVItem.Item(cCCessPer, DGVItem.Rows.Count - 1).Value = sqlControl.Item("CessPer")
                        ' Cess values are taken from the record only in tax mode 2 and zeroed
                        ' otherwise.
                        If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 2 Then
                            DGVItem.Item(cCCessPer, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(sqlControl.Item("CessPer")), DCSApp.Gdecimal)
                            DGVItem.Item(cCCompCessQty, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(sqlControl.Item("CompCessQty")), DCSApp.Gdecimal)
                        Else
                            DGVItem.Item(cCCessPer, DGVItem.Rows.Count - 1).Value = 0
                            DGVItem.Item(cCCompCessQty, DGVItem.Rows.Count - 1).Value = 0
                        End If
                        DGVItem.Item(cCCompCessQty, DGVItem.Rows.Count - 1).Value = 0
                        DGVItem.Item(cCoolie, DGVItem.Rows.Count - 1).Value = 0
                        BlnManualCalc = True


                        ' Recomputes the row from its own cells; when column 29 equals 1 the rate
                        ' is treated as tax-inclusive, and GetRateExclusive strips the tax before
                        ' multiplying by quantity.
                        dblTaxPer = DGVItem.Item(24, DGVItem.Rows.Count - 1).Value
                        dblQty = Val(DGVItem.Item(9, DGVItem.Rows.Count - 1).Value)
                        DblRate = Val(DGVItem.Item(10, DGVItem.Rows.Count - 1).Value)

                        dblGrossValue = Val(dblQty) * Val(DblRate)
                        DGVItem.Item(22, DGVItem.Rows.Count - 1).Value = dblGrossValue

                        DblRateAfterRDiscount = DblRate
                        If Val(DGVItem.Item(29, DGVItem.Rows.Count - 1).Value) = 1 Then
                            DblRateExclusive = GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0)
                        Else
                            DblRateExclusive = DblRateAfterRDiscount
                        End If

                        dblGrossValueExclusive = DblRateExclusive * dblQty

                        dbltaxableValueAfterItemDiscount = dblGrossValueExclusive

                        ' Net equals taxable plus tax; for example, taxable 200 at 5% gives tax 10
                        ' and net 210.
                        dbltaxAmount = dbltaxableValueAfterItemDiscount * dblTaxPer / 100

                        dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount

                        DGVItem.Item(27, DGVItem.Rows.Count - 1).Value = FormatAmt(dblInetamount, "")


                        Dim dblRateSlabTax As Double
                        dblRateSlabTax = DblRateExclusive
                        ' A non-empty slab tax string triggers a slab-based rate from the tax
                        ' percentage and exclusive rate, and that rate is written to row 7 of
                        ' dgvItemMaster.
                        If sqlControl.Item("slabtaxString") <> "" Then
                            Dim sltaxx As Double
                            sltaxx = getSlabbasedTaxRate(dblTaxPer, Val(dblRateSlabTax))
                            dgvItemMaster.Item(1, 7).Value = sltaxx
                            dgvItemMaster.Item(0, 7).Value = "Tax%:" & sltaxx
                        End If
                    End If
                End If
                sqlControl.MoveNext()
            Loop
            ' The entry fields are reset and quantity 1 is preselected, so the next keystroke
            ' replaces it.
            txtSerialNo.Text = ""
            Me.txtSearch.Text = ""
            Me.txtTaxPer.Text = ""
            txtQty.Text = 1
            txtQty.SelectionStart = 0
            txtQty.SelectionLength = txtQty.Text.Length
            CALCTOTAL()
            Cursor = Cursors.Default
        Catch ex As Exception
            ' Any error in the fill shows its message, and control then carries on to the
            ' blank-row and focus steps below.
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Cursor = Cursors.Default
        End Try

        Try
            If BlnManualCalc = True Then AddRow(DGVItem)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        Try
            Me.txtSearch.Focus()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try

        Try
            DGVItem.ClearSelection()
            ' Scrolls to the last row and selects it; errors such as an empty grid are ignored
            ' apart from restoring the cursor.
            Me.DGVItem.FirstDisplayedScrollingRowIndex = Me.DGVItem.RowCount - 1
            DGVItem.Rows(DGVItem.RowCount - 1).Selected = True
        Catch ex As Exception
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Starts Excel through late binding, so Excel must be installed, and writes a header row and
    ''' then one sheet row per grid row from row 2 onwards. The loop stops at RowCount - 2 to leave
    ''' out the last grid row, such as the blank entry row; for example, 5 grid rows export grid
    ''' rows 0 to 3 into sheet rows 2 to 5.
    ''' </summary>
    Private Sub ExportToExcel()
        Dim excelApp As Object = CreateObject("Excel.Application")
        excelApp.Visible = True
        Dim excelBook As Object = excelApp.Workbooks.Add
        Dim xlWorksheet As Object = excelBook.ActiveSheet
        xlWorksheet = excelBook.Sheets("sheet1")

        xlWorksheet.Cells(1, 1) = "ItemCode"
        xlWorksheet.Cells(1, 2) = "ItemName"
        xlWorksheet.Cells(1, 3) = "Barcode"
        xlWorksheet.Cells(1, 4) = "Expiry"
        xlWorksheet.Cells(1, 5) = "StockQty"
        xlWorksheet.Cells(1, 6) = "ActualQty"
        For i As Integer = 0 To DGVItem.RowCount - 2
            xlWorksheet.Cells(i + 2, 1) = DGVItem.Item(1, i).Value.ToString
            xlWorksheet.Cells(i + 2, 2) = DGVItem.Item(2, i).Value.ToString
            ' Storing the batch cell as text keeps numeric-looking values, such as those with
            ' leading zeros, exactly as shown in the grid.
            xlWorksheet.Cells(i + 2, 3).NumberFormat = "@"  ' This specifies text format
            xlWorksheet.Cells(i + 2, 3) = DGVItem.Item(3, i).Value.ToString
            xlWorksheet.Cells(i + 2, 4) = DGVItem.Item(4, i).Value.ToString
            xlWorksheet.Cells(i + 2, 5) = DGVItem.Item(7, i).Value.ToString
            xlWorksheet.Cells(i + 2, 6) = DGVItem.Item(8, i).Value.ToString


            ' Only the ActualQty cell of each row is unlocked, so the other cells stay locked
            ' whenever the sheet is protected.
            xlWorksheet.Range(xlWorksheet.Cells(i + 2, 6), xlWorksheet.Cells(i + 2, 6)).Locked = False

        Next

        ' Excel stays open and visible for the user, since only the references are released and
        ' Quit is not called.
        releaseObject(excelApp)
        releaseObject(excelBook)
        releaseObject(xlWorksheet)
    End Sub
    ''' <summary>
    ''' Releases a COM reference, and the Finally block forces a garbage collection whether or not
    ''' the release succeeded.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    Private Sub ImportFromExcel()

    End Sub
    Private Sub btnExportToExcel_Click(sender As Object, e As EventArgs) Handles btnExportToExcel.Click
        ExportToExcel()
    End Sub
    Private Sub btnImportFromExcel_Click(sender As Object, e As EventArgs)
        ImportFromExcel()
    End Sub
    ''' <summary>
    ''' Clears the balance label, then recalculates totals for the newly shown tab; the scrap tab is
    ''' totalled only when blnshowscrap is true.
    ''' </summary>
    Private Sub tabItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabItems.SelectedIndexChanged
        Try
            lblBalance.Text = ""
            If tabItems.SelectedTab Is tpgFinishedProduct Then
                CALCTOTAL()
            ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                CALCTOTALRaw()
            Else
                If mytrans.blnshowscrap = True Then
                    If tabItems.SelectedTab Is tpgScrap Then
                        CALCTOTALScrap()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    Private Sub WindowClose_Click(sender As Object, e As EventArgs) Handles WindowClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Column 0 of the clicked submenu row holds the item stock id; the stock is looked up for the
    ''' chosen cost centre, or cost centre 1 without cost centres, then formatted and copied to
    ''' lblQoh. Errors are ignored and leave lblQty empty.
    ''' </summary>
    Private Sub dgvSubMenu_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSubMenu.CellClick
        Try
            lblQty.Text = ""
            If DCSApp.BlnCostCentre = True Then
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.Item(0, dgvSubMenu.SelectedCells(0).RowIndex).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
            Else
                lblQty.Text = (getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0))
            End If
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtTaxPer_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPer.TextChanged

    End Sub

    Private Sub lblBalance_Click(sender As Object, e As EventArgs) Handles lblBalance.Click

    End Sub

    Private Sub panelFrame_Click(sender As Object, e As EventArgs) Handles panelFrame.Click

    End Sub

    Private Sub mecaption_Click(sender As Object, e As EventArgs) Handles mecaption.Click

    End Sub

    Private Sub btnNext_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Pairs each toolbar with its grid; On Error Resume Next lets a failure for one pair continue
    ''' to the next.
    ''' </summary>
    Private Sub frmRepacking_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        On Error Resume Next
        CreateHandleFor(tlbgrid, DGVItem)
        CreateHandleFor(tlbRawMaterials, dgvItemRaw)
        CreateHandleFor(tlbScrap, dgvItemScrap)

    End Sub

End Class
