' Runs part of a sales voucher entry form: it sizes and hides item grid columns from the voucher
' type settings, and fills autocomplete lists for item codes, party aliases and mobile numbers
' from stored procedures. It builds a hidden label/value grid of item fields, resets the form for
' a blank voucher, and steps through saved vouchers of the same type in AutoNum order. Most
' behaviour is driven by the shared settings object mytrans. StrMastertableName names the voucher
' table, and txtVchNo.Tag holds the InvID of the voucher on screen (0 for a new one). clearControl
' calls fillVchNo and then CALCTOTAL, so a reset ends with the number and totals already
' refreshed.
Imports Google.Apis.Drive.v3.Data
Imports InventoryBiz.BarCodeFunctions
Imports System.Drawing.Printing
Imports System.Web.Script.Serialization ' this requires project  references to:  System.Runtime.Serialization and System.Web.Extensions
Imports Gma.QrCodeNet.Encoding
Imports QRCoder
Imports Tulpep.NotificationWindow
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3
Imports Google.Apis.Services
Partial Public Class frmTouchEntry
    Inherits Form

    ''' <summary>
    ''' Applies per-column widths from mytrans.StrColWidth, starting at index 1, so element 0 is
    ''' never used. A value that Val reads as 0 (empty, "0" or non-numeric) hides the column: "120"
    ''' gives a visible column 120 px wide, and "" hides it. An array with more entries than dgvItem
    ''' has columns throws, and the catch shows the message box.
    ''' </summary>
    Private Sub FILLGRIDSIZE()
        Try
            If mytrans.StrColWidth Is Nothing Then Exit Sub
            Dim i As Integer
            Dim upto As Integer
            upto = UBound(mytrans.StrColWidth)
            For i = 1 To upto
                If Val(mytrans.StrColWidth(i)) = 0 Then
                    dgvItem.Columns(i).Visible = False
                Else
                    dgvItem.Columns(i).Width = Val(mytrans.StrColWidth(i))
                    dgvItem.Columns(i).Visible = True
                End If
            Next
            ' Runs after the loop, so when offers apply column 13 stays hidden whatever width was
            ' configured for it.
            If mytrans.BLNAPPLYOFFER = True Then
                dgvItem.Columns(13).Visible = False
            End If
            ' AutoSizeMode is reset to NotSet first so that the fixed 50 px width of each action
            ' button column is not overridden by auto sizing.
            dgvItem.Columns("ButtonDeleteColumn").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            dgvItem.Columns("ButtonDeleteColumn").Width = 50
            dgvItem.Columns("ButtonEditColumn").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            dgvItem.Columns("ButtonEditColumn").Width = 50
            dgvItem.Columns("ButtonminusColumn").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            dgvItem.Columns("ButtonminusColumn").Width = 50
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the item search box's suggestion list with every ItemCode returned by sp_read. Suggest
    ''' mode only shows a dropdown and never fills in text by itself. Nothing catches errors here,
    ''' so a failing read reaches the caller.
    ''' </summary>
    Private Sub bind()
        Dim dt As DataTable = rs.readbind("sp_read")
        Dim Allh As New AutoCompleteStringCollection()
        For i As Integer = 0 To dt.Rows.Count - 1
            Allh.Add(dt.Rows(i)("ItemCode").ToString())
        Next i
        txtSearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtSearch.AutoCompleteCustomSource = Allh
        txtSearch.AutoCompleteMode = AutoCompleteMode.Suggest
        'Party Grid binding ----------------------------

        Dim dtLedger As DataTable = rs.readbind("sp_readledger")
        ' Party search suggestions come from the LaliasName column of sp_readledger, so users
        ' match on the alias and not the ledger name.
        Dim AllLedger As New AutoCompleteStringCollection()
        For i As Integer = 0 To dtLedger.Rows.Count - 1
            AllLedger.Add(dtLedger.Rows(i)("LaliasName").ToString())
        Next i
        txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtpartySearch.AutoCompleteCustomSource = AllLedger
        txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest

    End Sub
    ''' <summary>
    ''' Builds a 20-row grid whose visible column holds field labels and whose second column is
    ''' hidden. Rows are added in a fixed order, so each field's row index is fixed: 0 ItemName, 4
    ''' SRate, 11 UNITID, 19 MaxRate. Code that reads this grid by index depends on that order.
    ''' </summary>
    Private Sub InitSmallGrid()
        Try
            ' Clearing rows first lets the grid be rebuilt on repeated calls without doubling the
            ' 20 rows.
            dgvItemMaster.Rows.Clear()
            dgvItemMaster.ColumnCount = 2
            dgvItemMaster.Columns(0).Name = "Values"
            dgvItemMaster.Columns(0).Width = 150
            dgvItemMaster.Columns(1).Visible = False
            dgvItemMaster.ColumnHeadersVisible = False
            dgvItemMaster.Rows.Add("ItemName")
            dgvItemMaster.Rows.Add("Itemcode")
            dgvItemMaster.Rows.Add("Batch")
            dgvItemMaster.Rows.Add("Expiry")
            dgvItemMaster.Rows.Add("SRate")
            dgvItemMaster.Rows.Add("MRP")
            dgvItemMaster.Rows.Add("UNIT")
            dgvItemMaster.Rows.Add("TaxPer")
            dgvItemMaster.Rows.Add("RateInclusive")
            dgvItemMaster.Rows.Add("CRate")
            dgvItemMaster.Rows.Add("PRate")
            dgvItemMaster.Rows.Add("UNITID")
            dgvItemMaster.Rows.Add("CessPer")
            dgvItemMaster.Rows.Add("CompCessPer")
            dgvItemMaster.Rows.Add("AgentCommPer")
            dgvItemMaster.Rows.Add("CoolieAmt")
            dgvItemMaster.Rows.Add("FloodCessAmt")
            dgvItemMaster.Rows.Add("CategoryID")
            dgvItemMaster.Rows.Add("MinRate")
            dgvItemMaster.Rows.Add("MaxRate")
            ' By the order above, indices 9, 10, 11 and 17 are CRate, PRate, UNITID and
            ' CategoryID. They stay in the grid but are not shown.
            dgvItemMaster.Rows(11).Visible = False
            dgvItemMaster.Rows(10).Visible = False
            dgvItemMaster.Rows(9).Visible = False
            dgvItemMaster.Rows(17).Visible = False


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for a new voucher: it clears the hold and cancel flags and the save counter,
    ''' then empties entry fields and labels. It re-applies defaults and locks from mytrans, clears
    ''' the offer state, fetches the next number and sets focus. CALCTOTAL runs last so the totals
    ''' match the cleared grid.
    ''' </summary>
    Private Sub clearControl()
        '-------------------------------
        BlnHeldBillForSave = False
        SaveCount = 0
        '-------------
        mytrans.BLNHOLDBILL = False
        mytrans.BLNCANCELBILL = False
        '-----------------
        If objStreamWriter IsNot Nothing Then
            ' Closes any writer left open from the previous voucher before the form is reused.
            objStreamWriter.Close()
        End If
        If mytrans.blnShowSecondScreen Then
            ShowSecondScreen("OPEN")
        End If

        '-----------------------
        mConvertionTYpe = ""
        StrLastAddeddItemForPOleDisplay = ""


        txtSearchReturn.Text = ""
        lblQoh.Text = ""
        lblReturnBillDetails.Text = ""
        lblReturnBillDetails.Tag = ""
        lblReturnAmount.Text = ""
        lblReturnDetails.Text = ""
        txtGiftVoucherNo.Text = ""
        txtGvDiscount.Text = ""

        hideallpanels()
        If mytrans.Numberingmode <= 0 Then
            'Vaucher Auto Numbering
            txtVchNo.Enabled = False
            txtvchnoPrefix.Enabled = False
        ElseIf mytrans.Numberingmode = 1 Then
            'fullmanual
            txtVchNo.Enabled = True
            txtvchnoPrefix.Enabled = True
        ElseIf mytrans.Numberingmode = 2 Then
            'ALter Edit
            txtVchNo.Enabled = True
            txtvchnoPrefix.Enabled = True
        End If

        Hold = ""
        dgvItem.Rows.Clear()
        txtSearch.Text = ""
        lblGross.Text = "0.00"
        lbltaxable.Text = "0.00"
        lbltax.Text = "0.00"
        lblNet.Text = "0.00"
        ' The Tag holds the selected party's ID, and 0 means no party; btnPartyEdit reads it back
        ' with Val.
        txtpartyName.Tag = 0
        txtCashDiscount.Text = ""
        txtDiscper.Text = ""
        txtDiscAmount.Text = ""
        txtRefNo.Text = ""
        txtRefNo.Tag = ""
        ' Only for parent voucher type 2 with automatic reference numbers: the next AutoNumRefNo
        ' is pre-filled, and a copy is kept in Tag.
        If (mytrans.MParentVchTypeID = 2) Then
            If mytrans.blnAutoReferenceNo Then
                txtRefNo.Text = GetMaxID(StrMastertableName, "AutoNumRefNo", "", "")
                txtRefNo.Tag = txtRefNo.Text
            End If
        End If
        txtFree.Text = ""
        txtGSTNo.Text = ""
        txtItemDiscPer.Text = ""
        txtItemName.Text = ""
        txtMobileNo.Text = ""
        txtNarration.Text = ""
        txtNetAmount.Text = ""
        txtOtherExpense.Text = ""
        txtpartyAddress.Text = ""
        txtpartyName.Text = ""
        txtpartySearch.Text = ""
        ' Quantity starts at 1, so an item added without typing a quantity counts as one unit.
        TXTqTY.Text = 1
        txtRate.Text = ""
        txtVchNo.Text = ""
        dgv.SetValue(cNetAmount, "00.00")
        txtVchNo.Tag = 0
        txtSerialNo.Text = ""
        lblBalance.Text = ""
        txtVchNo.Text = ""
        lblCustomerPoints.Tag = ""
        lblCustomerPoints.Text = ""
        lblSelectedVChIDS.Text = ""
        txtRoundOff.Text = 0
        ' A negative default is clamped to 0 before selection, for example -1 becomes 0; the price
        ' list default is clamped to 1 instead (see 200).
        If mytrans.DEFSALESMANID < 0 Then mytrans.DEFSALESMANID = 0
        cmbStaff.SelectItem(mytrans.DEFSALESMANID)

        If mytrans.intDEFMOPID < 0 Then mytrans.intDEFMOPID = 0
        cmbMOP.SelectedIndex = mytrans.intDEFMOPID
        SetMOPToButton(cmbMOP.Text)
        flpMOP.Visible = Not mytrans.BLNLOCKMOP
        ' With the payment mode locked, the MOP button panel is hidden and its row in mainPanel is
        ' collapsed to height 0.
        If mytrans.BLNLOCKMOP Then mainPanel.RowStyles.Item(2).Height = 0
        cmbTaxMode.SelectItem(mytrans.intDEFTAXMODEID)

        If mytrans.intDEFAGENTID < 0 Then mytrans.intDEFAGENTID = 0
        cmbagent.SelectItem(mytrans.intDEFAGENTID)

        If mytrans.intDEFPRICELISTID < 0 Then mytrans.intDEFPRICELISTID = 1
        cmbPriceList.SelectItem(mytrans.intDEFPRICELISTID)
        cmbBillType.SelectedIndex = 0

        cmbStaff.Enabled = Not mytrans.BLNLOCKSALESMAN
        cmbMOP.Enabled = Not mytrans.BLNLOCKMOP
        cmbTaxMode.Enabled = Not mytrans.BLNLOCKTAXMODE
        cmbagent.Enabled = Not mytrans.BLNLOCKAGENT
        cmbPriceList.Enabled = Not mytrans.BLNLOCKPRICELIST

        cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
        cmbPrintScheme1.Enabled = Not mytrans.BLNLOCKPRINT
        cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
        cmbPrintScheme2.Enabled = Not mytrans.BLNLOCKPRINT2

        ' The search date range defaults to the 30 days before the application date, up to that
        ' date.
        dtpFromDate.Value = Format(DateAdd(DateInterval.Day, -30, DCSApp.AppDate), "dd/MMM/yyyy")
        dtptodate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
        ' Only one bill discount box is editable: the amount box when BlnBillDiscAmtEntry is set,
        ' otherwise the percent box.
        If mytrans.BlnBillDiscAmtEntry Then
            txtDiscAmount.Enabled = True
            txtDiscper.Enabled = False
        Else
            txtDiscAmount.Enabled = False
            txtDiscper.Enabled = True
        End If
        '----------------------------------------------------------------------------
        MyOfferDetails.TargetPoints = 0
        MyOfferDetails.DiscountAmount = 0
        MyOfferDetails.WhatToDoOntarget = 0
        MyOfferDetails.OfferName = ""
        MyOfferDetails.OfferStartDate = dtpVchDate.Value
        MyOfferDetails.OfferEndDate = dtpVchDate.Value
        MyOfferDetails.GiftVoucherName = ""
        MyOfferDetails.GiftWhenBillAmtGreater = 0
        MyOfferDetails.GiftVchAmt = 0
        MyOfferDetails.OfferID = 0
        MyOfferDetails.OfferGiftID = 0
        MyOfferDetails.EligibilityBillAmount = 0
        MyOfferDetails.GiftDescription = ""
        MyOfferDetails.CustomerPoints = 0
        '-----------------------------------------------------------------------------

        cmbCostCentre.SelectedIndex = 0
        cmbStateCode.SelectItem(DCSApp.stateID)
        ' Leaves one empty row for entry after the grid was cleared above.
        dgvItem.RowCount = 1
        fillVchNo()
        btnBatchCode.Checked = True
        '-------------------

        If mytrans.IntdefaultFocusColumnID = 1 Then
            If dtpVchDate.Enabled = True And dtpVchDate.Visible = True Then dtpVchDate.Focus()
        ElseIf mytrans.IntdefaultFocusColumnID = 2 Then
            If txtpartySearch.Enabled = True And txtpartySearch.Visible = True Then txtpartySearch.Focus()
            btnParty.Checked = True
            lblActiveSearh.Text = "Party"
        ElseIf mytrans.IntdefaultFocusColumnID = 3 Then
            If txtSearch.Enabled = True And txtSearch.Visible = True Then txtSearch.Focus()
            btnBatchCode.Checked = True
        End If
        ' The time is built from the app date plus the clock's hour and minute, which are not
        ' zero-padded, so 09:05 becomes "9:5".
        dtpVchTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString() & ":" & Now.TimeOfDay.Minutes.ToString()
        dtpVchDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
        btnBatchCode.Checked = True
        lblOtherexpense.Text = ""
        lblOtherexpense.Text = "Other Expense"
        ' Recomputes the totals after every field and default above has been reset.
        CALCTOTAL()
    End Sub
    ''' <summary>
    ''' Puts the next voucher number in txtVchNo for numbering modes 0 and 1. In mode 2 the current
    ''' text is kept. The method returns early when StrMastertableName is empty.
    ''' </summary>
    Private Sub fillVchNo()
        Try
            If StrMastertableName = "" Then Exit Sub
            If mytrans.Numberingmode <= 1 Then
                'Vaucher Auto Numbering
                If DCSApp.blnoptimiseforheavyDB = True Then
                    ' With the heavy-database option on, "?" is shown in place of running the
                    ' max-number query.
                    txtVchNo.Text = "?"
                Else
                    ' Takes the next AutoNum for this voucher type, leaving out any AutoNum at or
                    ' above the bound 99999999999999.
                    txtVchNo.Text = GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", "")
                End If
            End If
            If Val(txtVchNo.Text) = 1 Then
            End If
            'to diabled
            If mytrans.Numberingmode <= 0 Then
                'Vaucher Auto Numbering
                txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
            ElseIf mytrans.Numberingmode = 1 Then
                'fullmanual
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            ElseIf mytrans.Numberingmode = 2 Then
                'ALter Edit
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            End If
            txtvchnoPrefix.Text = mytrans.Prefix.ToString()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    '----------------------------------------------------------------------------
    Private Sub btnsettings_Click(sender As Object, e As EventArgs) Handles btnsettings.Click
        ' Opens the voucher type settings for the current voucher type, with a wait cursor while
        ' it loads.
        Me.Cursor = Cursors.WaitCursor
        LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A row counts as an unsaved new item when column 1's Tag is positive (an item is
            ' chosen) and COldItem is 0 (it did not come from a saved voucher). Any such row
            ' blocks the search. An exception during this check is swallowed, and the search then
            ' goes ahead.
            If mytrans.blnDontCloseSalesWithItems Then
                Dim i As Integer = dgvItem.RowCount - 1
                For irow As Integer = 0 To i
                    If Val(dgvItem.Item(1, irow).Tag) > 0 And Val(dgvItem.Item(COldItem, irow).Value) = 0 Then
                        MsgBox("You are not able to change the transaction. Permission denied to search without saving new items", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next

            End If
        Catch ex As Exception

        End Try

        ' When blnSearchButtonDisplayTodaysEntryOnly is set, the search filter adds the
        ' application date and this counter's ID; otherwise no extra filter is passed.
        ShowSearch(Me, "", mytrans.MVchType, mytrans.MVchTypeID, "", IIf(mytrans.blnSearchButtonDisplayTodaysEntryOnly, " and InvDate='" & Format(DCSApp.AppDate, "dd/MMM/yyyy") & "' and counterID=" & DCSApp.CounterID, ""), Date.MinValue, Date.MinValue)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtDiscAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiscAmount.KeyDown
    End Sub
    ''' <summary>
    ''' These TextChanged handlers recalculate only while their own box is the active control, so
    ''' text set in code (for example by clearControl) does not start CALCTOTAL. On Error Resume
    ''' Next also covers the case where ActiveControl is Nothing.
    ''' </summary>
    Private Sub txtDiscAmount_TextChanged(sender As Object, e As EventArgs) Handles txtDiscAmount.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtDiscAmount.Name Then Exit Sub

        CALCTOTAL()
    End Sub
    Private Sub txtRoundOff_TextChanged(sender As Object, e As EventArgs) Handles txtRoundOff.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtRoundOff.Name Then Exit Sub
        CALCTOTAL()
    End Sub
    Private Sub txtOtherExpense_TextChanged(sender As Object, e As EventArgs) Handles txtOtherExpense.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtOtherExpense.Name Then Exit Sub
        CALCTOTAL()
    End Sub
    Private Sub txtCashDiscount_TextChanged(sender As Object, e As EventArgs) Handles txtCashDiscount.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtCashDiscount.Name Then Exit Sub
        CALCTOTAL()
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        UPDOWNINVOICES(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Moves to the next (BLNUP True) or previous voucher of this type by AutoNum. With AutoNums 5,
    ''' 7, 9 and 7 on screen, next loads 9 and previous loads 5. Previous from 5 wraps to 9, the
    ''' newest. Next from 9 finds nothing and loads a blank new voucher.
    ''' </summary>
    Private Sub UPDOWNINVOICES(BLNUP As Boolean)
        Try
            ' The buttons are disabled and pending events run so that repeated clicks cannot start
            ' a second navigation. Every exit path below enables them again.
            btnPrevious.Enabled = False : btnNext.Enabled = False : btnSearch.Enabled = False
            Application.DoEvents()

            If mytrans.blnDontCloseSalesWithItems Then
                Dim i As Integer = dgvItem.RowCount - 1
                For irow As Integer = 0 To i
                    If Val(dgvItem.Item(1, irow).Tag) > 0 And Val(dgvItem.Item(COldItem, irow).Value) = 0 Then
                        MsgBox("You are not able to change the transaction. Permission denied to close the window without saving new items.", MsgBoxStyle.Critical)
                        btnPrevious.Enabled = True : btnNext.Enabled = True : btnSearch.Enabled = True
                        Exit Sub
                    End If
                Next
            End If
            ' Warns only for a new voucher with a non-zero balance; No cancels the move and
            ' enables the buttons again.
            If mytrans.BlnEditMode = False And Val(lblBalance.Text) <> 0 Then
                If MsgBox("An unsaved voucher is pending. invoice navigation will clear the unsaved voucher. Do you want to proceed any way", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    btnPrevious.Enabled = True : btnNext.Enabled = True : btnSearch.Enabled = True
                    Exit Sub
                End If
            End If
            Dim sqlCon As New sqlControl
            Dim curID As Long = Val(txtVchNo.Tag)
            ' With no voucher open, navigation starts from the highest InvID for this type, and
            ' its AutoNum is then used as the reference point.
            If curID = 0 Then
                'if nothing is opened now, then curId=0
                curID = GetMaxID(StrMastertableName, "InvID", " vchtypeID=" & mytrans.MVchTypeID, "")
            End If
            Dim curAuto As Long = Val(GetTableValue(StrMastertableName, "AutoNUm", "where INvID=" & curID & " and vchtypeID=" & mytrans.MVchTypeID))
            If BLNUP Then
                sqlCon.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm>" & curAuto & " order by AutoNUm asc ")
            Else
                sqlCon.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm< " & curAuto & " order by AutoNUm desc")
                If sqlCon.eof() Then
                    'Now Create a new invoice and clear Text Items
                    sqlCon.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " order by AutoNUm Desc ")
                End If
            End If
            If Not sqlCon.eof() Then
                LoadWindow(mytrans.MVchType, True, sqlCon("InvID"), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            Else
                LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            End If
            btnPrevious.Enabled = True : btnNext.Enabled = True : btnSearch.Enabled = True
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            btnPrevious.Enabled = True : btnNext.Enabled = True : btnSearch.Enabled = True
        End Try
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        UPDOWNINVOICES(True)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub dgvItemMaster_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItemMaster.CellContentClick
        Dim str As String = e.ToString()
    End Sub

    ''' <summary>
    ''' Capping at 100 sets Text while this box is still active, so the handler runs again,
    ''' recalculates with 100, and then the outer call recalculates too. Typing 150 leaves 100 in
    ''' the box.
    ''' </summary>
    Private Sub txtDiscper_TextChanged(sender As Object, e As EventArgs) Handles txtDiscper.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtDiscper.Name Then Exit Sub
        If Val(txtDiscper.Text) > 100 Then txtDiscper.Text = 100
        CALCTOTAL()
    End Sub
    ''' <summary>
    ''' The active-search label is switched to Mobile while the mobile box has focus.
    ''' </summary>
    Private Sub txtMobileNo_GotFocus(sender As Object, e As EventArgs) Handles txtMobileNo.GotFocus
        On Error Resume Next
        lblActiveSearh.Text = "Mobile"
        textboxgotfocus(txtMobileNo)
    End Sub
    Private Sub txtMobileNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMobileNo.KeyDown
        ' Enter looks the party up by mobile number (the result is ignored), then moves to item
        ' search and calls hideOSK.
        If e.KeyCode = Keys.Enter Then
            If FillParty("", txtMobileNo.Text.ToString()) Then

            End If
            txtSearch.Focus()
            Call hideOSK()
        ElseIf e.KeyCode = Keys.Down Then
            Dim dtMobile As DataTable = rs.readbind("sp_readledger")
            Dim AllMobile As New AutoCompleteStringCollection()
            For i As Integer = 0 To dtMobile.Rows.Count - 1
                AllMobile.Add(dtMobile.Rows(i)("MobileNo").ToString())
            Next i
            txtMobileNo.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtMobileNo.AutoCompleteCustomSource = AllMobile
            txtMobileNo.AutoCompleteMode = AutoCompleteMode.Suggest

        End If
    End Sub
    Private Sub txtMobileNo_LostFocus(sender As Object, e As EventArgs) Handles txtMobileNo.LostFocus
        textboxlostfocus(txtMobileNo)
    End Sub
    Private Sub txtMobileNo_TextChanged(sender As Object, e As EventArgs) Handles txtMobileNo.TextChanged

    End Sub
    ''' <summary>
    ''' Opens the ledger form in the MDI parent to edit the party whose ID is in txtpartyName.Tag,
    ''' in Customer mode. Errors are swallowed without a message.
    ''' </summary>
    Private Sub btnPartyEdit_Click(sender As Object, e As EventArgs) Handles btnPartyEdit.Click
        Try
            If txtpartyName.Text <> "" Then
                Dim Partyid As Integer = Val(txtpartyName.Tag)

                Dim ledgerForm As New frmLedger
                ledgerForm.MdiParent = frmMDIParent
                ledgerForm.Show()
                ledgerForm.Loadwindow(True, Partyid, "Customer")
                ledgerForm.Show()
                Dim windowStyle As New mdlMain.WindowStyles()
                windowStyle.changewindowColor(ledgerForm)
                ledgerForm.Focus()

            Else
                MsgBox("Select ParyName And Edit", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
