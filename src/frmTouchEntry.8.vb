' Runs the item grid and party entry of a touch billing form. Clicking a grid cell adjusts the
' quantity in column 7, removes the row, or shows offer text. btnFill_Click looks up active offers
' for the stock item in txtSearch.Tag and checks each one's weekday and time window. The first
' offer that passes is stored for display, then the entry fields are reset. Party lookups run from
' key presses in txtpartySearch. Most handlers call CALCTOTAL after changing the grid and return
' focus to txtSearch so entry can continue.
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form


    Private Sub DGVItem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellClick
        Try
            ' The grid's last row is never acted on. With Rows.Count 5, clicks on row 4 or beyond
            ' exit here.
            If (dgvItem.Rows.Count - 1) <= e.RowIndex Then
                Exit Sub
            End If

            If e.RowIndex < 0 Then Exit Sub
            ' The clicked cell's own text selects the action. "Yes" shows the offer text kept in
            ' its Tag by btnFill_Click, while "-", "+" and "*" act on the clicked row.
            Dim perItemOffer As String = dgvItem.CurrentCell.Value
            If perItemOffer = "Yes" Then
                MsgBox(dgvItem.CurrentCell.Tag)
            End If
            If perItemOffer = "-" Then
                ' The quantity never drops below zero. Convert.ToInt32 rounds first, so 2.4
                ' becomes 1 and 1 becomes 0, while 0 is left unchanged.
                If Val(dgvItem(7, e.RowIndex).Value) > 0 Then dgvItem(7, e.RowIndex).Value = Convert.ToInt32(Val(dgvItem(7, e.RowIndex).Value)) - 1
                CALCTOTAL()

                txtSearch.Focus()
            ElseIf perItemOffer = "+" Then
                ' Unlike "-", this keeps fractions: 1.5 becomes 2.5.
                dgvItem(7, e.RowIndex).Value = Val(dgvItem(7, e.RowIndex).Value) + 1
                CALCTOTAL()
                txtSearch.Focus()
            ElseIf perItemOffer = "*" Then
                If MsgBox("Do you want to remove this item '" & dgvItem(1, e.RowIndex).Value & "'", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    dgvItem.Rows.RemoveAt(e.RowIndex)
                    CALCTOTAL()
                    ' Because the last row can't be clicked, a following row always moves into the
                    ' removed index. For example, removing row 2 of 5 selects the old row 3.
                    dgvItem.Rows(e.RowIndex).Selected = True
                    txtSearch.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub AddRow(ByVal dgvitem As DataGridView)
        ' If any cell assignment fails, it is skipped and the row is still added.
        On Error Resume Next

        Dim newRow As New DataGridViewRow
        newRow.CreateCells(dgvitem)

        Dim intI As Int32
        For intI = 0 To newRow.Cells.Count - 1
            ' Cells typed Object get empty text and Boolean cells get False; cells of other types
            ' keep their defaults. The check compares type names as strings.
            If newRow.Cells(intI).ValueType.ToString = "System.Object" Then
                newRow.Cells(intI).Value = ""
                newRow.Cells(intI).Tag = ""
            ElseIf newRow.Cells(intI).ValueType.ToString = "System.Boolean" Then
                newRow.Cells(intI).Value = False
                newRow.Cells(intI).Tag = ""
            End If
        Next

        dgvitem.Rows.Add(newRow)
    End Sub
    ''' <summary>
    ''' Returns the first row whose column 2 is not blank and whose column 1 Tag, converted to an
    ''' integer, equals ItemStockID. Returns -1 when no row matches, including on an empty grid.
    ''' </summary>
    Private Function getrowIndexOnItemStockID(ByRef ItemStockID As Long) As Integer
        getrowIndexOnItemStockID = -1
        Dim intI As Integer
        For intI = 0 To dgvItem.RowCount - 1

            If Trim(dgvItem(2, intI).Value) <> "" Then
                If CInt(Val(dgvItem(1, intI).Tag.ToString)) = CInt(Val(ItemStockID)) Then getrowIndexOnItemStockID = intI : Exit For
            End If


        Next
    End Function

    Private Sub btnFill_Click(sender As Object, e As EventArgs) Handles btnFill.Click
        Dim BlnDateBetween As Boolean = False

        ' Starts True, so the first offer record with an empty DayBoundary passes the day test.
        Dim blnTimeBetween As Boolean = True
        Dim MySqlCntrol As New sqlControl
        Dim Query As String
        Dim DayBoundary As String
        Dim intOfferRow As Integer
        Dim BoundaryFromTime, BoundaryToTime As Date
        Dim SetTimeBoundary As Boolean
        Dim WhenBillAmtGreaterThan As Double
        Try
            lblOffer.Text = ""

            If mytrans.BLNAPPLYOFFER = True Then
                ' Selects active offers whose start-to-end date range contains the voucher date
                ' and whose selling stock is txtSearch.Tag. The left join keeps offers that have
                ' no separate offer item, leaving those offer columns null.
                Query =
                    "  Select DISTINCT dbo.tblItemMaster.ItemCode, dbo.tblItemStock.BatchUnique, dbo.tblItemStock.MRP, dbo.tblOfferItems.OfferType, tblItemMaster_1.ItemCode AS OfferItemCode, tblItemStock_1.BatchUnique AS OfferBatch, tblItemStock_1.MRP AS OfferMRP, dbo.tblOfferItems.FreeQty, dbo.tblOfferItems.RateDisPer, dbo.tblOfferItems.BuyQty, dbo.tblOfferItems.FixedRate, dbo.tblOfferItems.SellingStockID, dbo.tblOfferItems.MaxRationing, dbo.tblOffer.DayBoundary, cast(BoundaryFromTime  as varchar(50)) as BoundaryFromTime, cast(BoundaryToTime  as varchar(50)) as BoundaryToTime, dbo.tblOffer.SetTimeBoundary,dbo.tblOfferItems.WhenBillAmtGreaterThan   " &
                    "FROM            dbo.tblItemMaster INNER JOIN " &
                    " dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID INNER JOIN " &
                    "dbo.tblOffer " &
                    "INNER JOIN dbo.tblOfferItems ON dbo.tblOffer.ID = dbo.tblOfferItems.ID and isnull(tblOffer.ActiveStatus,0)=1  ON dbo.tblItemStock.ItemStockID = dbo.tblOfferItems.SellingStockID LEFT OUTER JOIN dbo.tblItemStock AS tblItemStock_1 INNER JOIN " &
                    "                         dbo.tblItemMaster AS tblItemMaster_1 ON tblItemStock_1.ItemID = tblItemMaster_1.ItemID ON dbo.tblOfferItems.OfferStockID = tblItemStock_1.ItemStockID  " &
                    " WHERE        isnull(tblOffer.ActiveStatus,0)=1 and ('" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' BETWEEN dbo.tblOffer.OfferStartDate AND dbo.tblOffer.OfferEndDate) AND SellingStockID=" & Val(txtSearch.Tag) & "  "
                MySqlCntrol.Open(Query)
                ' Reading stops at the first record that passes both the day and time checks, so
                ' later matching offers are ignored.
                While (Not MySqlCntrol.eof)
                    DayBoundary = MySqlCntrol("DayBoundary")
                    ' Only the time of day is kept from each boundary.
                    BoundaryFromTime = Format(CDate(MySqlCntrol("BoundaryFromTime")), "HH:mm:ss")
                    BoundaryToTime = Format(CDate(MySqlCntrol("BoundaryToTime")), "HH:mm:ss")
                    SetTimeBoundary = If(Val(MySqlCntrol("SetTimeBoundary")) = 0, False, True)
                    WhenBillAmtGreaterThan = Val(MySqlCntrol("WhenBillAmtGreaterThan"))
                    If DayBoundary <> "" Then
                        ' The offer applies when DayBoundary contains the voucher date's weekday
                        ' text, compared case-insensitively.
                        If InStr(DayBoundary, GetDayWeekFromdate(dtpVchDate.Value), CompareMethod.Text) > 0 Then
                            blnTimeBetween = True

                        Else
                            blnTimeBetween = False
                        End If
                    End If

                    If blnTimeBetween = True Then
                        If SetTimeBoundary = True Then

                            ' Both bounds are exclusive and compared as zero-padded 24-hour
                            ' strings. With 10:00 to 12:00, a voucher time of 10:00 fails and
                            ' 11:59 passes. A window that crosses midnight, such as 22:00 to
                            ' 02:00, never passes.
                            If FormatDateTime(BoundaryFromTime, vbShortTime) < FormatDateTime(dtpVchTime.Value, vbShortTime) And FormatDateTime(BoundaryToTime, vbShortTime) > FormatDateTime(dtpVchTime.Value, vbShortTime) Then blnTimeBetween = True Else blnTimeBetween = False
                        End If
                        If blnTimeBetween = True Then
                            dgvItem(cStrOfferDetails, intOfferRow).Value = generateOfferText(MySqlCntrol("OfferType"), MySqlCntrol("BuyQty"), MySqlCntrol("FreeQty"), MySqlCntrol("RateDisPer"), MySqlCntrol("FixedRate"), MySqlCntrol("OfferItemCode"), dgvItem(2, intOfferRow).Value, Val(MySqlCntrol("MaxRationing")), BoundaryFromTime, BoundaryToTime, SetTimeBoundary, WhenBillAmtGreaterThan)
                            If mytrans.blnShowOfferinPopup = True Then
                                ShowMessage("Offer For this Item ", dgvItem(cStrOfferDetails, intOfferRow).Value, MsgBoxStyle.OkCancel)
                            Else
                                NotifyIcon("Offer For this Item ", dgvItem(cStrOfferDetails, intOfferRow).Value, 5000)
                            End If

                            ' The full offer text is kept in the Tag, and the visible value
                            ' becomes "Yes". DGVItem_CellClick shows the Tag when that cell is
                            ' clicked.
                            dgvItem(cStrOfferDetails, intOfferRow).Tag = dgvItem(cStrOfferDetails, intOfferRow).Value


                            If dgvItem(cStrOfferDetails, intOfferRow).Value <> "" Then dgvItem(cStrOfferDetails, intOfferRow).Value = "Yes"
                            Exit While
                        End If
                    End If
                    MySqlCntrol.MoveNext()


                End While
            End If

            txtItemName.Text = ""
            txtSerialNo.Text = ""

            txtSearch.Tag = 0
            txtSearch.Text = ""
            ' The quantity defaults to a positive weighing-machine reading when the machine is
            ' enabled, otherwise to 1.
            If mytrans.WM_BlnWeighingMachineEnabled = True Then
                If MdblWeighingmachineValue > 0 Then
                    txtQty.Text = MdblWeighingmachineValue
                Else
                    txtQty.Text = 1
                End If
            Else
                txtQty.Text = 1
            End If

            CALCTOTAL()
            txtNetAmount.Text = ""

            txtSearch.Focus()
        Catch ex As Exception
            ' Reports the error from the Catch but still falls through to the selection steps
            ' below.
            MsgBox(Err.Description, MsgBoxStyle.Information, My.Settings.SubCodeName)
        End Try

        ' These steps run even after an error and scroll to and select the grid's last row.
        dgvItem.ClearSelection()
        dgvItem.FirstDisplayedScrollingRowIndex = dgvItem.RowCount - 1
        dgvItem.Rows(dgvItem.RowCount - 1).Selected = True
        Try
            txtSearch.Focus()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub txtSerialNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSerialNo.TextChanged

    End Sub
    Private Sub frmtransaction_ImeModeChanged(sender As System.Object, e As System.EventArgs)

    End Sub
    Private Sub txtpartySearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpartySearch.GotFocus
        On Error Resume Next

        lblActiveSearh.Text = "Party"
        textboxgotfocus(txtpartySearch)

    End Sub
    Private Sub SearchParty()
        Try
            ' The ledger window opens as an MDI child. It receives txtpartySearch as the control
            ' to fill and this form through formpassedTouch, and its other form references are
            ' cleared.
            frmsubWindowLedger.Show()
            With frmsubWindowLedger
                .MdiParent = frmMDIParent
                .txtSearch.Text = ""
                Dim Ledger As Integer = Val(txtpartyName.Tag)
                .CONTROLPASSED = txtpartySearch
                .formpassed = Nothing
                .formpassedreceipt = Nothing
                .formpassedreport = Nothing
                .formpassedTouch = Me 'Passes the refrence of current instance of the form to sub window form 
                ' The cost centre ID is taken from the combo only when cost centres are enabled;
                ' otherwise it is 0.
                If DCSApp.BlnCostCentre = True Then

                    .PassedCCID = cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)
                Else
                    .PassedCCID = 0
                End If
            End With

            ' Called after the references are set, so the sub window starts with them already in
            ' place.
            frmsubWindowLedger.SetFormType("", "PARTY", 0, "")
            frmsubWindowLedger.Focus()
            frmsubWindowLedger.txtSearch.Focus()
        Catch ex As Exception

        End Try

    End Sub

    Sub txtpartySearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpartySearch.KeyDown
        Try
            ' Enter tries FillParty: on success focus moves to item search, otherwise to the party
            ' name. F12 opens the search window, F3 opens a customer form with ID 0, and F4 opens
            ' it with the ID in txtpartyName.Tag.
            If e.KeyCode = Keys.Enter Then

                If FillParty(txtpartySearch.Text.ToString, "") = True Then
                    txtSearch.Focus()
                Else
                    txtpartyName.Focus()
                End If
                hideOSK()
            ElseIf e.KeyCode = Keys.F12 Then
                SearchParty()
            ElseIf e.KeyCode = Keys.F3 Then
                Dim argSearchstring As String = ""
                Try
                    If LoadForm("Customer", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, argSearchstring, Date.MinValue, Date.MinValue, "", 0, "") = False Then
                        MsgBox("Could not open window")
                    End If
                Catch ex As Exception

                End Try

            ElseIf e.KeyCode = Keys.F4 Then

                Dim argSearchstring As String = ""
                Try
                    If LoadForm("Customer", True, txtpartyName.Tag, False, 0, 0, False, False, Nothing, False, Nothing, argSearchstring, Date.MinValue, Date.MinValue, "", 0, "") = False Then
                        MsgBox("Could not open window")
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtpartySearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpartySearch.LostFocus
        textboxlostfocus(txtpartySearch)
    End Sub

    Private Sub txtpartySearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpartySearch.TextChanged
        Try

            ' Emptying the search box clears every filled party detail field.
            If txtpartySearch.Text.Length = 0 Then
                txtGSTNo.Text = ""
                txtpartyName.Text = ""
                txtMobileNo.Text = ""
                txtpartyAddress.Text = ""
                txtEmail.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            ' The wait cursor stays shown while the form closes.
            Me.Cursor = Cursors.WaitCursor
            If Trim(txtpartyName.Text.ToString) <> "" Or dgvItem.Rows.Count > 0 Then
                Close()
            Else

                Close()
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
