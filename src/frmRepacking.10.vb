' Builds the raw-material list for a repacking or production voucher from each finished item's
' bill of materials, and handles the form's keyboard shortcuts, load-time placement and closing.
' FillRawMaterials reads each finished row in DGVItem, looks up its raw materials with stock in
' vwstockhistoryqty, and spreads the needed quantity over stock batches in dgvItemRaw. It computes
' per-row tax and net amounts, then calls CALCTOTALRaw. The KeyDown handler sends function keys to
' the form's button handlers and closes open panels in a fixed order before closing the form.
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only fills when auto-fill is on and the parent voucher type is 20. Rows it adds carry the
    ''' finished item ID in column 28 and the finished row's column 1 Tag in column 27, so a later
    ''' call can find and replace them.
    ''' </summary>
    Private Sub FillRawMaterials()
        ' These three stay at zero in this method, so columns 10, 13 and 15 start as formatted
        ' zeros until the calculation further down overwrites 10 and 15.
        Dim grossValue As Double, grossValueExclusive As Double, netAmount As Double
        If Me.mytrans.blnAutoFillRawMaterial = False Then
            Exit Sub
        End If

        If mytrans.MParentVchTypeID <> 20 Then 'Not Production
            Exit Sub
        End If
        Dim blnadded As Boolean = False
        Try
            Dim mysql As New sqlControl
            Dim strAdd As String = ""
            ' The cost-centre filter is applied only when the combo is both enabled and visible;
            ' otherwise stock from every cost centre qualifies.
            If (cmbCostCentre.Enabled And cmbCostCentre.Visible) Then
                strAdd = " and v.CCID = " & Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
            End If
L0:
            ' Clears earlier auto-filled rows, meaning those with both column 28 and column 27
            ' above zero, so a refill does not duplicate them. Removing a row shifts the indexes
            ' and shrinks RowCount, so the scan restarts from the top after each removal. Rows
            ' entered by hand, which have zero in either column, are kept.
            For i = 0 To dgvItemRaw.RowCount - 1
                If Val(dgvItemRaw.Item(28, i).Value) > 0 And Val(dgvItemRaw.Item(27, i).Value) > 0 Then
                    dgvItemRaw.Rows.RemoveAt(i)
                    GoTo L0
                End If
            Next

            ' Runs one query per finished row. The results are ordered by raw material so that all
            ' stock batches of one material arrive together.
            For srow As Integer = 0 To DGVItem.RowCount - 1
                mysql = New sqlControl
                mysql.Open("Select v.*,g.ID,g.FinishedItemID,g.RawMaterialItemID,g.UnitID as grpUnitID,g.Unit as grpUnit,g.qty as grpqty,slabtaxString From vwstockhistoryqty as v, tblGroupItemMaster as g  where v.ItemID=g.RawMaterialItemID and v.unitid=g.unitid and v.activestatus=1 and v.StockActiveStatus=1 and g.FinishedItemID=" & Val(DGVItem.Item(28, srow).Value) & strAdd & " Order By FinishedItemID, RawMaterialItemID ")

                Dim remQty As Double = 0
                Dim lastitem As Long = 0
                Dim lastItemCode As String = ""

                ' remQty is the quantity of the current raw material still to be drawn from stock.
                ' For example, a grpqty of 2 and a finished quantity (column 9) of 5 give 10. A
                ' first batch holding 6 fills 6 and leaves 4. A second batch holding 8 fills the
                ' remaining 4 and leaves 0, so any further batches of that material are skipped.
                Do While Not mysql.eof

                    ' When a new material starts and the previous one still needs quantity, the
                    ' last row written for it is painted red in columns 0 to 3 and 7 to show the
                    ' stock shortfall.
                    If lastitem <> mysql("RawMaterialItemID") Then
                        If remQty > 0 Then
                            dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(0).Style.BackColor = Color.Red
                            dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(1).Style.BackColor = Color.Red
                            dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(2).Style.BackColor = Color.Red
                            dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(3).Style.BackColor = Color.Red
                            dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(7).Style.BackColor = Color.Red
                        End If
                        remQty = Val(mysql("grpQty")) * Val(DGVItem.Item(9, srow).Value)
                        lastItemCode = mysql("ItemCode")
                        lastitem = mysql("RawMaterialItemID")
                    End If
                    If lastitem = mysql("RawMaterialItemID") And remQty > 0 Then
                        ' A new grid row is added only when there are no rows yet or the last row
                        ' already holds a stock ID in its column 1 Tag. This reuses the trailing
                        ' blank entry row instead of leaving it empty.
                        If dgvItemRaw.Rows.Count = 0 Then
                            AddRow(dgvItemRaw)
                        End If
                        If Val(dgvItemRaw.Item(1, dgvItemRaw.RowCount - 1).Tag) <> 0 Then
                            AddRow(dgvItemRaw)
                        End If
                        dgvItemRaw.Item(0, dgvItemRaw.Rows.Count - 1).Value = dgvItemRaw.Rows.Count
                        dgvItemRaw.Item(1, dgvItemRaw.Rows.Count - 1).Value = mysql("ItemCode")
                        dgvItemRaw.Item(1, dgvItemRaw.Rows.Count - 1).Tag = Val(mysql("itemstockID"))
                        dgvItemRaw.Item(2, dgvItemRaw.Rows.Count - 1).Value = mysql("ItemName")
                        dgvItemRaw.Item(2, dgvItemRaw.Rows.Count - 1).Tag = Val(mysql("itemID"))
                        dgvItemRaw.Item(2, dgvItemRaw.Rows.Count - 1).Tag = Val(mysql("itemStockID"))
                        dgvItemRaw.Item(3, dgvItemRaw.Rows.Count - 1).Value = mysql("BatchUnique")

                        If Val(mysql("BlnExpiry")) = 1 And IsDate(mysql("ExpiryDate")) Then
                            dgvItemRaw.Item(4, dgvItemRaw.Rows.Count - 1).Value = FormatDateTime(mysql("ExpiryDate"), DateFormat.ShortDate)
                        Else
                            dgvItemRaw.Item(4, dgvItemRaw.Rows.Count - 1).Value = FormatDateTime("20-Jun-2025", DateFormat.ShortDate)
                            dgvItemMasterRaw.Rows.Add("20-Jun-2025", "20-Jun-2025")

                        End If
                        dgvItemRaw.Item(5, dgvItemRaw.Rows.Count - 1).Value = mysql("grpUnit")
                        dgvItemRaw.Item(6, dgvItemRaw.Rows.Count - 1).Value = ""
                        ' Takes the whole remaining need when the batch has enough, otherwise the
                        ' entire batch quantity.
                        If mysql("qty") >= remQty Then
                            dgvItemRaw.Item(7, dgvItemRaw.Rows.Count - 1).Value = Val(dgvItemRaw.Item(7, dgvItemRaw.Rows.Count - 1).Value) + remQty
                        Else
                            dgvItemRaw.Item(7, dgvItemRaw.Rows.Count - 1).Value = Val(dgvItemRaw.Item(7, dgvItemRaw.Rows.Count - 1).Value) + Val(mysql("Qty"))
                        End If

                        ' The new row starts with an empty column 7, so subtracting its value
                        ' removes exactly the quantity just taken.
                        remQty = remQty - Val(dgvItemRaw.Item(7, dgvItemRaw.Rows.Count - 1).Value)
                        dgvItemRaw.Item(8, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(mysql("Prate").ToString), "")
                        dgvItemRaw.Item(8, dgvItemRaw.Rows.Count - 1).Tag = dgvItemRaw.Item(8, dgvItemRaw.Rows.Count - 1).Value
                        Dim MRP As Double = mysql("MRP")
                        dgvItemRaw.Item(9, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(MRP), DCSApp.Gdecimal)
                        dgvItemRaw.Item(25, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(MRP), DCSApp.Gdecimal)


                        dgvItemRaw.Item(10, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(grossValue), DCSApp.Gdecimal)

                        dgvItemRaw.Item(11, dgvItemRaw.Rows.Count - 1).Value = "dbltaxableValueAfterItemDiscount"
                        Dim rateForSlab As Double
                        ' Tax mode 0 means no tax. Mode 1 applies the one percentage in txtTaxPer.
                        ' Mode 2 takes the item's own IGSTTaxPer. Any other mode sets zero and
                        ' also clears txtTaxPer.
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                            dgvItemRaw.Item(12, dgvItemRaw.Rows.Count - 1).Value = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                            dgvItemRaw.Item(12, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal)
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                            Dim dblTaxPer As Double
                            ' Items with more than one tax class get their rate from the database
                            ' function GetTaxPer as of the voucher date. If that query returns
                            ' nothing, the view's IGSTTaxPer is used instead.
                            If Val(mysql("NoofTaxClass")) > 1 Then
                                Dim mytaxclass As New sqlControl
                                mytaxclass.Open("Select itemID ,dbo.GetTaxPer(" & Val(mysql("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as IGSTTaxPer from tblitemmaster where ItemID=" & mysql("ItemID"))
                                If mytaxclass.eof = False Then
                                    dblTaxPer = FormatAmt(Val(Val(mytaxclass("IGSTTaxPer"))), DCSApp.Gdecimal)
                                Else
                                    dblTaxPer = FormatAmt(Val(Val(mysql("IGSTTaxPer"))), DCSApp.Gdecimal)
                                End If
                            Else
                                dblTaxPer = FormatAmt(Val(Val(mysql("IGSTTaxPer"))), DCSApp.Gdecimal)

                            End If
                            dgvItemRaw.Item(12, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(dblTaxPer), DCSApp.Gdecimal)
                        Else
                            dgvItemRaw.Item(12, dgvItemRaw.Rows.Count - 1).Value = 0
                            txtTaxPer.Text = 0
                        End If


                        ' Both branches store RateInclusivePurchase in column 17. The calculation
                        ' below treats a value of 1 there as meaning the rate includes tax.
                        Dim RateType As Integer = mytrans.MParentVchTypeID
                        Select Case RateType
                            Case 20 'Production
                                dgvItemRaw.Item(17, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(Val(mysql("RateInclusivePurchase"))), DCSApp.Gdecimal)

                            Case Else
                                dgvItemRaw.Item(17, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(Val(mysql("RateInclusivePurchase"))), DCSApp.Gdecimal)

                        End Select

                        dgvItemRaw.Item(13, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(grossValueExclusive), DCSApp.Gdecimal)

                        dgvItemRaw.Item(14, dgvItemRaw.Rows.Count - 1).Value = 0

                        dgvItemRaw.Item(15, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(netAmount), DCSApp.Gdecimal)

                        dgvItemRaw.Item(16, dgvItemRaw.Rows.Count - 1).Value = mysql("ItemID")
                        dgvItemRaw.Item(18, dgvItemRaw.Rows.Count - 1).Value = mysql("Prate")
                        dgvItemRaw.Item(19, dgvItemRaw.Rows.Count - 1).Value = mysql("Crate")

                        dgvItemRaw.Item(19, dgvItemRaw.Rows.Count - 1).Value = mysql("Crate")

                        dgvItemRaw.Item(5, dgvItemRaw.Rows.Count - 1).Tag = mysql("grpUnitID")
                        dgvItemRaw.Item(23, dgvItemRaw.Rows.Count - 1).Value = mysql("CessPer")
                        ' Cess values are taken from the item only in tax mode 2. Even then,
                        ' column 24 is set to 0 again a few lines later.
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                            dgvItemRaw.Item(23, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(mysql("CessPer")), DCSApp.Gdecimal)
                            dgvItemRaw.Item(24, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(mysql("CompCessQty")), DCSApp.Gdecimal)
                        Else
                            dgvItemRaw.Item(23, dgvItemRaw.Rows.Count - 1).Value = 0
                            dgvItemRaw.Item(24, dgvItemRaw.Rows.Count - 1).Value = 0
                        End If


                        dgvItemRaw.Item(24, dgvItemRaw.Rows.Count - 1).Value = 0
                        dgvItemRaw.Item(26, dgvItemRaw.Rows.Count - 1).Value = 0

                        ' These links tie the raw row to its finished row and to the group master
                        ' record (column 29), and the removal loop above relies on them.
                        dgvItemRaw.Item(28, dgvItemRaw.Rows.Count - 1).Value = Val(DGVItem.Item(28, srow).Value)
                        dgvItemRaw.Item(27, dgvItemRaw.Rows.Count - 1).Value = Val(DGVItem.Item(1, srow).Tag)
                        dgvItemRaw.Item(29, dgvItemRaw.Rows.Count - 1).Value = Val(mysql("ID"))
                        blnadded = True

                        ' The dbl and Dbl working values are not declared in this method, so they
                        ' keep their values after it returns.
                        dblTaxPer = dgvItemRaw.Item(12, dgvItemRaw.Rows.Count - 1).Value
                        dblQty = Val(dgvItemRaw.Item(7, dgvItemRaw.Rows.Count - 1).Value)
                        DblRate = Val(dgvItemRaw.Item(8, dgvItemRaw.Rows.Count - 1).Value)
                        dblGrossValue = Val(dblQty) * Val(DblRate)
                        dgvItemRaw.Item(10, dgvItemRaw.Rows.Count - 1).Value = dblGrossValue
                        DblRateAfterRDiscount = DblRate
                        ' When the rate includes tax, GetRateExclusive derives the pre-tax rate;
                        ' otherwise the purchase rate is used as is.
                        If Val(dgvItemRaw.Item(17, dgvItemRaw.Rows.Count - 1).Value) = 1 Then
                            DblRateExclusive = GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0)
                        Else
                            DblRateExclusive = DblRateAfterRDiscount
                        End If
                        ' Net is the exclusive rate times the quantity plus tax on that amount.
                        ' For example, a rate of 50 and a quantity of 4 give 200 taxable. At 5%,
                        ' tax is 10 and column 15 shows 210.
                        dblGrossValueExclusive = DblRateExclusive * dblQty
                        dbltaxableValueAfterItemDiscount = dblGrossValueExclusive
                        dbltaxAmount = dbltaxableValueAfterItemDiscount * dblTaxPer / 100
                        dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount
                        dgvItemRaw.Item(15, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(dblInetamount, "")
                        rateForSlab = DblRateExclusive
                        ' For items with a slab tax string, a slab rate is computed from the tax
                        ' percentage and the exclusive rate. It is written to row 7 of
                        ' dgvItemMasterRaw, both as a value and as a "Tax%:" caption.
                        If mysql("slabtaxString") <> "" Then
                            Dim slabTaxRate As Double = getSlabbasedTaxRate(dblTaxPer, Val(rateForSlab))
                            dgvItemMasterRaw.Item(1, 7).Value = slabTaxRate
                            dgvItemMasterRaw.Item(0, 7).Value = "Tax%:" & slabTaxRate
                        End If
                    End If
                    mysql.MoveNext()

                Loop

                ' Repeats the shortfall highlighting for the last material of this finished item.
                If lastitem <> mysql("RawMaterialItemID") Then
                    If remQty > 0 Then
                        dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(0).Style.BackColor = Color.Red
                        dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(1).Style.BackColor = Color.Red
                        dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(2).Style.BackColor = Color.Red
                        dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(3).Style.BackColor = Color.Red
                        dgvItemRaw.Rows(dgvItemRaw.Rows.Count - 1).Cells(7).Style.BackColor = Color.Red
                    End If
                End If
            Next
            ' Resets the raw-material entry boxes to a fresh state with quantity 1 before
            ' CALCTOTALRaw recalculates the grid totals.
            txtSerialNoRaw.Text = ""
            txtSearchRaw.Text = ""
            txtTaxPerRaw.Text = ""
            txtQtyRaw.Text = 1
            CALCTOTALRaw()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
        End Try


        Try
            ' Appends a blank row after auto-filled rows so the user has an empty line for the
            ' next manual entry.
            If blnadded Then
                AddRow(dgvItemRaw)
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Exit Sub
        End Try

        Try
            txtSearchRaw.Focus()
        Catch ex As Exception

        End Try
        ' Scrolls to and selects the last row. Any error here, such as on an empty grid, is
        ' ignored so the fill itself still stands.
        Try
            dgvItemRaw.ClearSelection()
            dgvItemRaw.FirstDisplayedScrollingRowIndex = dgvItemRaw.RowCount - 1
            dgvItemRaw.Rows(dgvItemRaw.RowCount - 1).Selected = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter triggers the fill button's handler only when the Enter-key mode is 9. It first sets
    ''' SuppressNavigation on the serial number box.
    ''' </summary>
    Private Sub txtSerialNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerialNo.KeyDown
        Try
            If e.KeyCode = Keys.Return Then
                If mytrans.intEnterKeyBehavourMode = 9 Then
                    txtSerialNo.SuppressNavigation = True
                    btnFill_Click(sender, e)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub frmRepacking_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the first visible panel in the order search, print settings, hold, and
            ' returns focus to the search box of the selected tab. The scrap tab is considered
            ' only when blnshowscrap is set. With no panel open, Escape closes the form.
            If e.KeyCode = Keys.Escape And e.Shift = False Then
                If panelsearch.Visible Then
                    panelsearch.Visible = False
                    If tabItems.SelectedTab Is tpgFinishedProduct Then
                        txtSearch.Focus()
                    ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                        txtSearchRaw.Focus()
                    ElseIf mytrans.blnshowscrap Then
                        If tabItems.SelectedTab Is tpgScrap Then
                            txtSearchScrap.Focus()
                        End If
                    End If

                ElseIf panelPrintSettings.Visible Then
                    panelPrintSettings.Visible = False
                    If tabItems.SelectedTab Is tpgFinishedProduct Then
                        txtSearch.Focus()
                    ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                        txtSearchRaw.Focus()
                    ElseIf mytrans.blnshowscrap Then
                        If tabItems.SelectedTab Is tpgScrap Then
                            txtSearchScrap.Focus()
                        End If
                    End If

                ElseIf panelHold.Visible Then
                    panelHold.Visible = False
                    If tabItems.SelectedTab Is tpgFinishedProduct Then
                        txtSearch.Focus()
                    ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                        txtSearchRaw.Focus()
                    ElseIf mytrans.blnshowscrap Then
                        If tabItems.SelectedTab Is tpgScrap Then
                            txtSearchScrap.Focus()
                        End If
                    End If
                Else
                    Me.btnClose_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F2 And e.Shift = False Then
                Try
                    ' The last grid row is the blank entry row, so at least two rows are needed.
                    ' F2 then starts editing the Qty cell of the last real item.
                    If Me.DGVItem.Rows.Count < 2 Then
                        MsgBox("Please Add Items", MsgBoxStyle.Information)
                    Else
                        Dim dgvr As DataGridViewCell
                        dgvr = DGVItem.Rows(DGVItem.Rows.Count - 2).Cells("Qty")
                        Me.DGVItem.CurrentCell = dgvr
                        DGVItem.BeginEdit(True)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information)
                End Try
            ElseIf e.KeyCode = Keys.F12 And e.Shift = False Then

            ElseIf e.KeyCode = Keys.F9 And e.Shift = False Then
                ' F9 moves focus to the search box of the selected tab, using the same tab rules
                ' as Escape.
                If tabItems.SelectedTab Is tpgFinishedProduct Then
                    txtSearch.Focus()
                ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                    txtSearchRaw.Focus()
                ElseIf mytrans.blnshowscrap Then
                    If tabItems.SelectedTab Is tpgScrap Then
                        txtSearchScrap.Focus()
                    End If
                End If
            ElseIf e.KeyCode = Keys.F5 And e.Shift = False Then
                btnSave_Click(btnSave, e)
            ElseIf e.KeyCode = Keys.F5 And e.Shift = True Then
            ElseIf e.KeyCode = Keys.F6 And e.Shift = False Then

            ElseIf e.KeyCode = Keys.F8 And e.Shift = False And panelsearch.Visible = False Then
                btnRefresh_Click(sender, e)
            ElseIf e.KeyCode = Keys.F7 And e.Shift = False And panelsearch.Visible = False Then
                btnCancel_Click(sender, e)
            ElseIf e.KeyCode = Keys.F3 And e.Shift = False And panelsearch.Visible = False Then
                btnSearch_Click(sender, e)
            ElseIf e.KeyCode = Keys.F4 And e.Shift = True Then
                ' Shift+F4 opens another instance of the form for the same voucher type with
                ' default arguments.
                LoadForm(mytrans.MVchType, False, 0, False, mytrans.MVchTypeID, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            ElseIf e.KeyCode = Keys.A And e.Shift And e.Control Then
                If Me.panelAccounts.Visible = False Then
                    Me.panelAccounts.BringToFront()
                    Me.panelAccounts.Visible = True
                Else
                    Me.panelAccounts.SendToBack()
                    Me.panelAccounts.Visible = False
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub frmRepacking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mytrans.ForceClose = False
            Dim leftPos As Single
            Dim topPos As Single
            ' Centres the form in the MDI parent's client area and raises it by 30 pixels. For
            ' example, a parent 1000 wide and a form 800 wide give a left position of 100.
            leftPos = (frmMDIParent.ClientSize.Width - Me.Width) / 2
            topPos = (frmMDIParent.ClientSize.Height - Me.Height) / 2 - 30

            SetBounds(leftPos, topPos, Width, Height)
            MdiParent = frmMDIParent
            Icon = frmMDIParent.Icon
            Dim mystyles As New mdlMain.WindowStyles
            mystyles.GridDefaultsStyle2(DGVBillSearch)
            Dim mylang As New mylanguage
            ' A language setup failure is reported but does not stop the form from loading.
            Try
                mylang.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try

            mytrans.blnShowSecondScreen = True


            If mytrans.blnShowSecondScreen Then

            End If
            ' Hides all panels last, so the form always opens with no panel showing.
            hideallpanels()

        Catch ex As Exception

            MsgBox(ex.Message + " Form Load ", MsgBoxStyle.Exclamation)
        End Try

    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        ' Errors during closing are ignored. The Escape handler calls this method directly because
        ' it is not wired to an event here.
        On Error Resume Next

        Me.Close()

    End Sub

End Class
