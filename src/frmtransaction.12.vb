' Adds the item typed into the entry fields of the transaction form as a line in the DGVItem grid,
' and builds the offer text shown for that line. FillClisk runs the checks for the voucher type
' and the mytrans settings: duplicate item, sale at a loss, and quantity above stock. It then
' merges into a matching row or fills the last row from the entry textboxes and from column 1 of
' dgvItemMaster, where each row index holds one item attribute. Next it looks up offers, resets
' the entry fields and calls CALCTOTAL. txtSearch is disabled on entry and re-enabled before each
' Return. txtSerialNo_KeyDown lets Enter trigger CalcSqFt and, in one Enter mode, the fill button.
Imports Google.Apis.Drive.v3

Imports Newtonsoft.Json

Imports System.Security.Cryptography
Imports System.Math
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports MessagingToolkit.Barcode


Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------

    Private Function FillClisk() As Boolean
        ' Disabling the search box stops a second item from being entered while this one is added.
        ' DoEvents lets the form repaint that state before the checks run.
        txtSearch.Enabled = False
        Application.DoEvents()

        If mytrans.MParentVchTypeID = 2 Then
            If mytrans.blnShowRateFixer Then
                If Val(txtprofitAmount.Text) < 0 Then
                End If
            End If

        End If
        CalcSqFt()

        ' The duplicate, loss and stock checks below run only for parent voucher types 1, 16 and
        ' 5.
        If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 16 Or mytrans.MParentVchTypeID = 5 Then
            If mytrans.blnWarnDuplicateItem = True And mytrans.BLNImportOnly = False Then
                ' Compares every grid row's item ID with the entered item's ID. On the first match
                ' the user is asked once: No cancels the add, and Yes leaves the loop so later
                ' matches ask nothing.
                For i As Integer = 0 To DGVItem.RowCount - 1
                    If Val(DGVItem(cItemID, i).Value) = Val(txtItemName.Tag) Then
                        If MsgBox("This item is already in the list. Do you wish to continue.", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                            txtSearch.Enabled = True
                            Return False
                        Else
                            Exit For
                        End If
                    End If
                Next
            End If
            If mytrans.MParentVchTypeID = 1 Then
                ' The loss check runs only for type 1 and skips a zero quantity, which avoids
                ' dividing by zero. Example: net 90 for qty 2 gives 45 per unit; if master row 11
                ' holds 50, then 45 <= 50 counts as a loss.
                If Val(txtQty.Text) <> 0 And dgvItemMaster.Item(1, 11).Value IsNot Nothing Then
                    If Val(dgvItemMaster.Item(1, 11).Value) > 0 And Val(txtNetAmount.Text) / Val(txtQty.Text) <= Val(dgvItemMaster.Item(1, 11).Value) Then
                        ' Mode 1 asks and lets the user continue, mode 2 always blocks, and any
                        ' other value skips the warning.
                        If mytrans.intBillOnLossAWB = 1 Then
                            If MsgBox("This item will be sold on loss. Do you wish to continue.", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                                txtSearch.Enabled = True
                                Return False
                            End If
                        ElseIf mytrans.intBillOnLossAWB = 2 Then
                            MsgBox("This item will be sold on loss. Please correct the rate and continue.", MsgBoxStyle.Critical)
                            txtSearch.Enabled = True
                            Return False
                        End If
                    End If
                End If
            End If
            ' Modes 1, 2 and 5 total the quantity already in the list. Only modes 1 and 2 act on
            ' it, so in mode 5 the add goes ahead.
            If mytrans.intnegativeAWB = 1 Or mytrans.intnegativeAWB = 2 Or mytrans.intnegativeAWB = 5 Then
                Dim InListQty As Double = 0
                For i As Integer = 0 To DGVItem.RowCount - 1
                    ' Adds qty (column 7) and free (column 8) from rows with the same item ID
                    ' whose column 3 equals master row 2. Example: stock on hand 10, list holds
                    ' 6+1, entry is 3+1, so 11 > 10 and the warning fires.
                    If Val(DGVItem(cItemID, i).Value) = Val(txtItemName.Tag) And DGVItem(3, i).Value = dgvItemMaster.Item(1, 2).Value Then
                        InListQty = InListQty + Val(DGVItem(7, i).Value) + Val(DGVItem(8, i).Value)
                    End If
                Next
                If Val(txtQty.Text) + Val(txtFree.Text) + InListQty > Val(lblQoh.Text) Then
                    If mytrans.intnegativeAWB = 1 Then
                        If MsgBox("You are trying to enter a qty more than available. Do you want to proceed", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                            txtSearch.Enabled = True
                            Application.DoEvents()
                            Return False
                        End If
                        ' After Yes the focus moves to txtQty, but the add still continues.
                        txtQty.Focus()

                    End If
                    If mytrans.intnegativeAWB = 2 Then
                        MsgBox("You are trying to enter a qty more than available. Unable to proceed", MsgBoxStyle.Information)
                        txtQty.Focus()
                        txtSearch.Enabled = True
                        Application.DoEvents()
                        Return False

                    End If
                End If
            End If
        End If
        Dim blnDateBoumd As Boolean = True
        Dim cn As New sqlControl
        '' used to check if the item is in list
        Dim blnItemExhists As Boolean
        Try

            ' An empty item name or rate stops the add with a tray notification instead of a
            ' message box.
            If txtItemName.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                txtSearch.Enabled = True
                Application.DoEvents()
                Return False
            End If
            If txtrate.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Rate.", 5000)
                txtSearch.Enabled = True
                Application.DoEvents()
                Return False
            End If
            ' When the entered rate differs from master row 11, the batch window opens and the add
            ' then carries on.
            If Val(dgvItemMaster.Item(1, 11).Value) <> Val(txtrate.Text) Then
                openItembatchWindow()
            End If

            Dim ndx As Integer
            ' An empty grid gets one row here so that RowCount - 1 is a valid index below.
            If DGVItem.Rows.Count = 0 Then
                AddRow(DGVItem)
            End If
            '            '---------getting the row to edit
            ndx = getrowIndexOnItemStockID(Val(txtSearch.Tag))


            ' getrowIndexOnItemStockID gives -1 when the stock ID is not yet in the grid. Lines
            ' merge only when summarising is on and the type is 2, 3, 1 or 18. A merge adds qty
            ' and free to the existing row and leaves its rate and amounts unchanged.
            If mytrans.blnSummariseItemsWhileEntering Then
                If mytrans.MParentVchTypeID = 2 Or mytrans.MParentVchTypeID = 3 Or mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 18 Then
                    If ndx = -1 Then
                        ndx = DGVItem.RowCount - 1
                        blnItemExhists = False
                    Else
                        blnItemExhists = True
                        DGVItem(7, ndx).Value = Val(DGVItem(7, ndx).Value) + Val(txtQty.Text)
                        DGVItem(8, ndx).Value = Val(DGVItem(8, ndx).Value) + Val(txtFree.Text)
                    End If
                Else
                    ' Without merging, the new line goes into the last grid row.
                    ndx = DGVItem.RowCount - 1
                    blnItemExhists = False
                End If
            Else
                ndx = DGVItem.RowCount - 1
                blnItemExhists = False
            End If

            ' A new line is filled column by column from the entry fields and dgvItemMaster. None
            ' of this runs when quantities were merged into an existing row.
            If blnItemExhists = False Then
                ' A stock ID in the last row's column 1 Tag means that row is already in use, so
                ' AddRow appends another.
                If Val(DGVItem.Item(1, ndx).Tag) <> 0 Then
                    AddRow(DGVItem)
                End If


                ' Column 0 holds the row's own index.
                DGVItem(0, ndx).Value = ndx
                DGVItem(1, ndx).Value = txtSearch.Text.ToString
                DGVItem(1, ndx).Tag = Val(txtSearch.Tag)
                DGVItem(2, ndx).Value = txtItemName.Text.ToString
                StrLastAddeddItemForPOleDisplay = txtItemName.Text.ToString
                DGVItem(2, ndx).Tag = txtItemName.Tag.ToString

                ' Replaces the Tag string set just above with the raw Tag, or with 0 when there is
                ' none.
                If txtItemName.Tag IsNot Nothing Then
                    DGVItem(2, ndx).Tag = txtItemName.Tag
                Else
                    DGVItem(2, ndx).Tag = 0
                End If

                DGVItem(3, ndx).Value = dgvItemMaster.Item(1, 2).Value
                DGVItem(4, ndx).Value = dgvItemMaster.Item(1, 3).Value
                DGVItem(5, ndx).Value = dgvItemMaster.Item(1, 7).Value
                DGVItem(6, ndx).Value = txtSerialNo.Text
                DGVItem(7, ndx).Value = Val(txtQty.Text)
                DGVItem(8, ndx).Value = Val(txtFree.Text)

                'in value after rate discount - and %
                DGVItem(9, ndx).Value = FormatAmt((Val(txtrate.Text)), "")

                LED8Display(LED8CustomerDisplay.CustomerDispiayType.Price, txtrate.Text)
                DGVItem(9, ndx).Tag = DGVItem(9, ndx).Value
                ' The cost rate comes from temCrate, which this form sets elsewhere.
                DGVItem(cCostRate, ndx).Value = FormatAmt(Val(temCrate), "")
                ' Master row 6 feeds both column 12 and the cStockMRP column.
                DGVItem(12, ndx).Value = FormatAmt(Val(Val(dgvItemMaster.Item(1, 6).Value)), DCSApp.Gdecimal)
                DGVItem(cStockMRP, ndx).Value = FormatAmt(Val(Val(dgvItemMaster.Item(1, 6).Value)), DCSApp.Gdecimal)
                DGVItem(13, ndx).Value = txtRateDiscPer.Text
                DGVItem(14, ndx).Value = FormatAmt(Val(dblGrossValueAfterRateDiscount), DCSApp.Gdecimal)
                DGVItem(15, ndx).Value = FormatAmt(Val(txtItemDiscPer.Text), DCSApp.Gdecimal)
                DGVItem(16, ndx).Value = FormatAmt(Val(txtItemDiscAmount.Text), DCSApp.Gdecimal)
                DGVItem(17, ndx).Value = "BillDisc"
                DGVItem(18, ndx).Value = "dbltaxableValueAfterItemDiscount"
                DGVItem(19, ndx).Value = FormatAmt(Val(Val(dgvItemMaster.Item(1, 8).Value)), DCSApp.Gdecimal)
                ' Column 19 ends up holding txtTaxPer's percentage, so the master row 8 value
                ' written just before does not remain.
                DGVItem(19, ndx).Value = FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal)
                DGVItem(20, ndx).Value = FormatAmt(Val(dbltaxAmount), DCSApp.Gdecimal)

                ' Columns 21, 22 and cCGST start at zero for the new line.
                DGVItem(21, ndx).Value = 0
                DGVItem(22, ndx).Value = 0
                DGVItem(cCGST, ndx).Value = 0
                DGVItem(cNetAmount, ndx).Value = FormatAmt(Val(txtNetAmount.Text.ToString), DCSApp.Gdecimal)
                DGVItem(cItemID, ndx).Value = txtItemName.Tag
                DGVItem(cItemID, ndx).Tag = 0

                ' The flag is 1 only when the combo text is exactly "Inclusive", otherwise 0.
                DGVItem(cRateinclusive, ndx).Value = IIf(cboTaxInclusive.Text = "Inclusive", 1, 0)
                DGVItem(cPrate, ndx).Value = dgvItemMaster.Item(1, 11).Value


                'Barcode
                DGVItem(10, ndx).Value = dgvItemMaster.Item(1, 10).Value
                ' Master row 10 goes into both column 10 and column 11.
                DGVItem(11, ndx).Value = dgvItemMaster.Item(1, 10).Value
                'serialno

                DGVItem(5, ndx).Tag = dgvItemMaster.Item(1, 12).Value
                ' The cess, flood cess, agent commission and coolie values are copied from master
                ' rows 13 to 17.
                DGVItem(cCCessPer, ndx).Value = dgvItemMaster.Item(1, 13).Value
                DGVItem(cCCompCessQty, ndx).Value = dgvItemMaster.Item(1, 14).Value
                DGVItem(cFloodCessPer, ndx).Value = dgvItemMaster.Item(1, 17).Value
                DGVItem(cAgentCommPer, ndx).Value = dgvItemMaster.Item(1, 15).Value
                DGVItem(cCoolie, ndx).Value = dgvItemMaster.Item(1, 16).Value

                DGVItem(CCategoryID, ndx).Value = dgvItemMaster.Item(1, 18).Value

                DGVItem(CMinRate, ndx).Value = dgvItemMaster.Item(1, 19).Value
                DGVItem(CMaxRate, ndx).Value = dgvItemMaster.Item(1, 20).Value

                ' Sale rate 1 comes from the master, while rates 2 and 3 come from their
                ' textboxes.
                DGVItem(CSrate1, ndx).Value = dgvItemMaster.Item(1, 4).Value
                DGVItem(CSrate2, ndx).Value = FormatAmt(Val(txtSrate2.Text), DCSApp.Gdecimal)
                DGVItem(CSrate3, ndx).Value = FormatAmt(Val(txtSrate3.Text), DCSApp.Gdecimal)

            End If

            ' The query selects active offers whose start and end dates include the voucher date
            ' and whose selling stock is the entered stock ID. A left join adds the code, batch
            ' and MRP of the offer item for offers that give a different item.
            If mytrans.BLNAPPLYOFFER Then
                Dim subsqlStr As String
                subsqlStr = "  Select DISTINCT dbo.tblItemMaster.ItemCode, " _
                            & "dbo.tblItemStock.BatchUnique, dbo.tblItemStock.MRP, " _
                            & "dbo.tblOfferItems.OfferType, tblItemMaster_1.ItemCode AS OfferItemCode, " _
                            & "tblItemStock_1.BatchUnique AS OfferBatch, " _
                            & "tblItemStock_1.MRP AS OfferMRP, " _
                            & "dbo.tblOfferItems.FreeQty, dbo.tblOfferItems.RateDisPer, " _
                            & "dbo.tblOfferItems.BuyQty, dbo.tblOfferItems.FixedRate, " _
                            & "dbo.tblOfferItems.SellingStockID, dbo.tblOfferItems.MaxRationing, " _
                            & "dbo.tblOffer.DayBoundary, cast(BoundaryFromTime  as varchar(50)) as BoundaryFromTime, " _
                            & "cast(BoundaryToTime  as varchar(50)) as BoundaryToTime, " _
                            & "dbo.tblOffer.SetTimeBoundary,dbo.tblOfferItems.WhenBillAmtGreaterThan   " _
                            & "FROM            dbo.tblItemMaster INNER JOIN " _
                            & " dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID INNER JOIN" _
                            & " dbo.tblOffer INNER JOIN dbo.tblOfferItems ON dbo.tblOffer.ID = dbo.tblOfferItems.ID and isnull(tblOffer.ActiveStatus,0)=1 " _
                            & " and isnull(tblOffer.ActiveStatus,0)=1 " _
                            & " ON dbo.tblItemStock.ItemStockID = dbo.tblOfferItems.SellingStockID" _
                            & " LEFT OUTER JOIN dbo.tblItemStock AS tblItemStock_1 INNER JOIN" _
                            & "                          dbo.tblItemMaster AS tblItemMaster_1 ON tblItemStock_1.ItemID = tblItemMaster_1.ItemID ON dbo.tblOfferItems.OfferStockID = tblItemStock_1.ItemStockID " _
                            & "  WHERE        isnull(tblOffer.ActiveStatus,0)=1  AND ('" _
                            & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' BETWEEN dbo.tblOffer.OfferStartDate AND dbo.tblOffer.OfferEndDate)" _
                            & " AND SellingStockID=" & Val(txtSearch.Tag) & "  "
                ' cn.Open runs the query, and the loop walks the rows with eof and MoveNext.
                cn.Open(subsqlStr)
                While Not cn.eof
                    Dim strAllowedDays As String
                    Dim TimeBoundaryFrom As Date
                    Dim TimeBoundaryTo As Date
                    Dim ntest As Boolean
                    strAllowedDays = cn("DayBoundary")
                    ' Both boundary values are cut down to a time-of-day string and read back as
                    ' Date, so only the time part matters later.
                    TimeBoundaryFrom = Format(CDate(cn("BoundaryFromTime")), "HH:mm:ss")
                    TimeBoundaryTo = Format(CDate(cn("BoundaryToTime")), "HH:mm:ss")
                    ' A non-zero SetTimeBoundary turns on the time-window check.
                    ntest = Not (Val(cn("SetTimeBoundary")) = 0)
                    Dim WhenBillAmtGreaterThan As Double = Val(cn("WhenBillAmtGreaterThan"))
                    ' A non-empty DayBoundary must contain the voucher date's day name, from
                    ' GetDayWeekFromdate. Text comparison makes the match case-insensitive.
                    If strAllowedDays <> "" Then
                        If InStr(strAllowedDays, GetDayWeekFromdate(dtpVchDate.Value), CompareMethod.Text) > 0 Then
                            blnDateBoumd = True
                        Else
                            blnDateBoumd = False
                        End If
                    End If

                    If blnDateBoumd Then
                        If ntest Then
                            ' Compares the short-time strings with strict bounds. Example: window
                            ' 09:00 to 18:00 and voucher time 12:30 gives "09:00" < "12:30" and
                            ' "18:00" > "12:30", so the offer applies. A time equal to either
                            ' bound does not.
                            If FormatDateTime(TimeBoundaryFrom, DateFormat.ShortTime) < FormatDateTime(dtpVchTime.Value, DateFormat.ShortTime) And FormatDateTime(TimeBoundaryTo, DateFormat.ShortTime) > FormatDateTime(dtpVchTime.Value, DateFormat.ShortTime) Then
                                blnDateBoumd = True
                            Else
                                blnDateBoumd = False
                            End If
                        End If
                    End If

                    If blnDateBoumd Then
                        ' The description uses the item name from column 2 as the selling item.
                        DGVItem(cStrOfferDetails, ndx).Value = generateOfferText(cn("OfferType"), cn("BuyQty"), cn("FreeQty"), _
                                                                                 cn("RateDisPer"), cn("FixedRate"), _
                                                                                 cn("OfferItemCode"), _
                                                                                DGVItem(2, ndx).Value, _
                                                                                 Val(cn("MaxRationing")), TimeBoundaryFrom, TimeBoundaryTo, ntest, WhenBillAmtGreaterThan)

                        ' The setting picks between a popup and a five-second tray notification.
                        If mytrans.blnShowOfferinPopup Then
                            ShowMessage("Offer For this Item ", DGVItem(cStrOfferDetails, ndx).Value, MsgBoxStyle.OkCancel)
                        Else
                            NotifyIcon("Offer For this Item ", DGVItem(cStrOfferDetails, ndx).Value, 5000)
                        End If

                        ' The cell keeps the full description in its Tag and shows only "Yes" when
                        ' there is text.
                        DGVItem(cStrOfferDetails, ndx).Tag = DGVItem(cStrOfferDetails, ndx).Value
                        If DGVItem(cStrOfferDetails, ndx).Value <> "" Then
                            DGVItem(cStrOfferDetails, ndx).Value = "Yes"
                        End If
                        ' Only the first offer row that passes the day and time checks is applied.
                        Exit While
                    End If
                    cn.MoveNext()
                End While
            End If

            ' Clears the entry fields so the next item starts empty.
            txtSerialNo.Text = ""
            txtSearch.Text = ""
            txtTaxPer.Text = ""

            ' A positive weighing-machine reading becomes the quantity. Otherwise the quantity
            ' defaults to 1 and SetQtySelection runs.
            If mytrans.WM_BlnWeighingMachineEnabled Then
                If Me.MdblWeighingmachineValue > 0 Then
                    txtQty.Text = Me.MdblWeighingmachineValue
                Else
                    txtQty.Text = 1
                    SetQtySelection()
                End If
            Else
                txtQty.Text = 1
                SetQtySelection()
            End If

            ' Free resets to 0, then the totals are recalculated without the flag passed as True.
            txtFree.Text = 0
            'calctotal reuired discount etc

            CALCTOTAL(False)
        Catch ex As Exception
            ' An error while adding is shown, and the method still goes on to the cleanup and
            ' returns True.
            MsgBox(Err.Description, MsgBoxStyle.Information)
        End Try
        Try
            ' A new line gets a fresh blank row after it for the next entry. A merge does not add
            ' one.
            If blnItemExhists = False Then
                AddRow(DGVItem)
            End If
        Catch ex As Exception
            txtSearch.Enabled = True
            Application.DoEvents()
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Return False
        End Try
        ' Errors while restoring focus are ignored.
        Try
            txtSearch.Enabled = True
            Application.DoEvents()
            txtSearch.Focus()
        Catch ex As Exception
        End Try
        ' Scrolls to the last row and selects it. Errors here, for example with no rows, are
        ' ignored.
        Try
            DGVItem.ClearSelection()
            DGVItem.FirstDisplayedScrollingRowIndex = DGVItem.RowCount - 1
            DGVItem.Rows(DGVItem.RowCount - 1).Selected = True
        Catch ex As Exception
        End Try
        txtSearch.Enabled = True
        Application.DoEvents()
        Return True
    End Function
    ''' <summary>
    ''' Builds a one-sentence description of an offer. The offer type is matched case-insensitively
    ''' against four known types, and any other type returns an empty string. Example: "Free
    ''' Quantity of Same Item" with FreeQty 1, BuyQty 2, item "Soap" and Rationing 5 gives "1 Free
    ''' Quantity of Same Item when you buy 2 Quantities of Soap. Maximum Qty Limited to 5 Units . ".
    ''' An exception is swallowed, so the function then returns Nothing.
    ''' </summary>
    Private Function generateOfferText( _
                                       ByVal OfferType As String, _
                                       ByVal BuyQty As String, _
                                       ByVal FreeQty As String, _
                                       ByVal RateDisPer As String, _
                                       ByVal FixedRate As String, _
                                       ByVal offerItemCode As String, _
                                       ByVal SellingItemCode As String, _
                                       ByVal Rationing As Integer, _
                                       ByVal BoundaryFromTime As Date, _
                                       ByVal BoundaryToTime As Date, _
                                       ByVal blnSetTimeBoundary As Boolean, _
                                       ByVal WhenBillAmtGreaterThan As Double) As String
        Try
            Dim nOutput As String = ""
            Dim strMaxRationing As String = ""
            Dim strTimeBoundary As String = ""
            Dim StrWHenBillAmtGreaterThan As String = ""
            ' The quantity limit is added only for a positive rationing value.
            If Rationing > 0 Then
                strMaxRationing = ". Maximum Qty Limited to " & Rationing & " Units . "
            End If
            If blnSetTimeBoundary Then
                strTimeBoundary = ""
            End If
            ' The bill-amount condition is added only when it is above zero, and it goes straight
            ' after the other text.
            If WhenBillAmtGreaterThan > 0 Then
                StrWHenBillAmtGreaterThan = "When Bill Amount Greater than " & WhenBillAmtGreaterThan.ToString
            End If
            Select Case OfferType.ToUpper
                Case "Free Quantity of Same Item".ToUpper
                    nOutput = FreeQty & " " & OfferType & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & strMaxRationing & StrWHenBillAmtGreaterThan
                Case "RATE DISCOUNT %".ToUpper
                    nOutput = OfferType & " " & RateDisPer & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & strMaxRationing & StrWHenBillAmtGreaterThan
                Case "Fixed Rate".ToUpper
                    nOutput = OfferType & " of " & FixedRate & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & strMaxRationing & StrWHenBillAmtGreaterThan
                Case "Free Quantity of Different Item".ToUpper
                    ' For a different-item offer the text names the offer item's code rather than
                    ' a quantity.
                    nOutput = "Get " & offerItemCode & " when you buy " & BuyQty & " Quantities  of " & SellingItemCode & strMaxRationing & StrWHenBillAmtGreaterThan
            End Select

            Return nOutput
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' On Enter, CalcSqFt runs. In Enter mode 9, navigation on the serial box is suppressed and the
    ''' fill button's handler runs, which adds the item.
    ''' </summary>
    Private Sub txtSerialNo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSerialNo.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then
                CalcSqFt()
                If mytrans.intEnterKeyBehavourMode = 9 Then
                    txtSerialNo.SuppressNavigation = True

                    btnFill_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Try

            ' For type 1 with square feet as quantity, only certain keys reach the box: top-row
            ' and numpad digits (codes 48–57 and 96–105), numpad multiply, Delete (46) and
            ' Backspace (8). Enter is suppressed here too, after the first block has handled it.
            If mytrans.MParentVchTypeID = 1 Then
                If mytrans.BLNSQFTFORQTY = True Then
                    If (e.KeyCode >= 48 And e.KeyCode <= 57) Or (e.KeyCode >= 96 And e.KeyCode <= 105) Or e.KeyCode = Keys.Multiply Or _
           e.KeyCode = 46 Or e.KeyCode = 8 Then
                        e.SuppressKeyPress = False
                    Else
                        e.SuppressKeyPress = True
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' This handler is empty, so editing the serial box recalculates nothing; CalcSqFt runs only on
    ''' Enter.
    ''' </summary>
    Private Sub txtSerialNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSerialNo.TextChanged
    End Sub

    Private Sub frmtransaction_ImeModeChanged(sender As Object, e As EventArgs) Handles Me.ImeModeChanged

    End Sub

    Private Sub frmtransaction_Invalidated(sender As Object, e As InvalidateEventArgs) Handles Me.Invalidated

    End Sub


End Class
