' Prepares and resets the transaction entry form: it hides or sizes item-grid columns from stored
' widths, builds the smart-search popup grid from a configurable SQL query, loads autocomplete
' lists for item codes and party aliases, lays out a small label/value grid of item fields, and
' clears the form for a new voucher. clearControl is the main reset path. It applies defaults and
' lock flags from mytrans, resets offer details, sets the date limits for the voucher type, and
' then calls fillVchNo for the next voucher number and CALCTOTAL to recompute totals.
' BindSubwindow rewrites mytrans.strsmartsearchQuery in place, so any later call starts from the
' upper-cased, modified query.
Imports System.Text
Imports System.Data.SqlTypes
Imports System.IO.Compression
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies per-column widths from mytrans.StrColWidth to DGVItem: a width of zero hides the
    ''' column, and any other value is converted with Val and made visible. For example, "120" gives
    ''' a visible column 120 pixels wide.
    ''' </summary>
    Private Sub FILLGRIDSIZE()


        ' Starting at 1 leaves DGVItem column 0 and array slot 0 untouched. The grid must have at
        ' least as many columns as the array's upper bound, or Columns(intCol) throws.
        For intCol As Integer = 1 To UBound(mytrans.StrColWidth)
            If mytrans.StrColWidth(intCol) = 0 Then
                DGVItem.Columns(intCol).Visible = False
            Else
                DGVItem.Columns(intCol).Width = CInt(Val(mytrans.StrColWidth(intCol)))
                DGVItem.Columns(intCol).Visible = True
            End If
        Next

    End Sub

    Private Sub BindSubwindow()
        Try

            ' With no configured query, it falls back to vwsmartSearch, adding a computed Anywhere
            ' column that concatenates code, name and MRP for free-text matching.
            If mytrans.strsmartsearchQuery = "" Then
                mytrans.strsmartsearchQuery = " select ItemCode,ItemName,MRP, (cast(ItemCode as varchar(50)) + cast(ItemName as varchar(50)) + cast(MRP as varchar(50))) AS Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
            End If
            ' Each Replace call first upper-cases the whole query. This one injects ItemStockID as
            ' a leading ID column, so dgvSubMenu column 0 becomes the stock ID that is hidden
            ' further down.
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select ItemCode".ToUpper, "Select ItemStockID as ID,ItemCode")
            ' Strips the varchar(50) cast wrappers around item name columns, leaving the bare
            ' column names in the query text.
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("cast(ItemNameUniCode as varchar(50))".ToUpper, "ItemNameUniCode")
            Try
                mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("CAST(ITEMNAME AS VARCHAR(50))".ToUpper, "ITEMNAME")
            Catch ex As Exception
            End Try

            ' If the first injection found no match (for example, the select list did not start
            ' with ItemCode), ID is inserted right after SELECT instead.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID as".ToUpper) = 0 Then
                mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select ".ToUpper, "Select ItemStockID as ID,")
            End If
            ' Only warns when the ID column is still absent; binding continues with the query as
            ' it is.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID as".ToUpper) = 0 Then
                MsgBox("Query not working")
            End If
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("Anywhere", "ANYWHERE")
            Try
                ' If the query fails, single quotes are doubled and it is tried once more. A
                ' second failure drops to the outer Catch, which shows the message.
                Call bsdata.Open(mytrans.strsmartsearchQuery)
            Catch ex As Exception
                mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("'", "''")
                mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("Anywhere", "ANYWHERE")
                Call bsdata.Open(mytrans.strsmartsearchQuery)
            End Try

            ' An empty result replaces the query with the default one, which already includes the
            ' ID column, so the popup always has a known layout to show.
            If bsdata.RecordCount = 0 Then
                mytrans.strsmartsearchQuery = " select ItemStockID as ID, ItemCode,ItemName,MRP, (cast(ItemCode as varchar(50)) + cast(ItemName as varchar(50)) + cast(MRP as varchar(50))) AS Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
                Call bsdata.Open(mytrans.strsmartsearchQuery)
            End If

            ' Any QTY text in the query, matched without regard to case, sets
            ' BlnrefreshItemSearchWindow.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "QTY", CompareMethod.Text) > 0 Then
                BlnrefreshItemSearchWindow = True
            End If

            ' Builds the criteria list from the comma-separated select list. A piece with no
            ' spaces is a bare column name and is added, and the first spaced piece containing
            ' FROM ends the scan. Traced on the default query: "SELECT ITEMSTOCKID AS ID" is
            ' skipped, then ITEMCODE, ITEMNAME and MRP are added, the spaced ANYWHERE expression
            ' is skipped, ITEMID is added, and "ITEMSTOCKID FROM ..." stops the loop. The last
            ' piece is never examined.
            Dim a() As String = mytrans.strsmartsearchQuery.Split(","c)
            cboSearchType.Items.Clear()
            ' AnyWhere is always the first entry, and index 0 selects it unless a default
            ' criterion overrides it.
            cboSearchType.Items.Add("AnyWhere")
            For i As Integer = 0 To UBound(a) - 1
                If InStr(a(i), " ") = 0 Then
                    cboSearchType.Items.Add(a(i))
                Else
                    If InStr(a(i).ToUpper, "FROM") > 0 Then Exit For
                End If
            Next
            If cboSearchType.Items.Count > 0 Then
                cboSearchType.SelectedIndex = 0
            End If
            ' The default criterion is upper-cased to match the upper-cased column names in the
            ' list.
            If mytrans.defaultcriteria <> "" Then
                cboSearchType.Text = mytrans.defaultcriteria.ToUpper
            End If
            dgvSubMenu.DataSource = bsdata.bsData
            panelsearch.BackColor = dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor
            Dim myGridStyle As New WindowStyles
            myGridStyle.GridDefaultsStyle2(dgvSubMenu)
            ' The ID column is hidden only when the grid has more than two columns.
            If dgvSubMenu.Columns.Count > 2 Then
                dgvSubMenu.Columns(0).Visible = False ' To hide Item Stock ID
            End If
            ' Starting at 1 skips the ID column. The helper columns Anywhere, ItemId and
            ' ItemStockID are hidden, and MRP and QTY are right-aligned on a pink background.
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
    ''' Fills the two search boxes with suggestion lists: item codes from sp_read for txtSearch, and
    ''' ledger alias names from sp_readledger for txtpartySearch. Suggest mode shows a drop-down
    ''' without auto-completing the typed text.
    ''' </summary>
    Private Sub bind()


        Dim dt As DataTable
        dt = rs.readbind("sp_read")
        Dim ac As New AutoCompleteStringCollection()

        For i As Integer = 0 To dt.Rows.Count - 1
            ac.Add(dt.Rows(i)("ItemCode").ToString())
        Next

        txtSearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtSearch.AutoCompleteCustomSource = ac
        txtSearch.AutoCompleteMode = AutoCompleteMode.Suggest

        Dim dt1 As DataTable
        dt1 = rs.readbind("sp_readledger")

        Dim ac1 As New AutoCompleteStringCollection()

        For j As Integer = 0 To dt1.Rows.Count - 1
            ac1.Add(dt1.Rows(j)("LaliasName").ToString())
        Next

        txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtpartySearch.AutoCompleteCustomSource = ac1
        txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest

    End Sub

    ''' <summary>
    ''' Rebuilds dgvItemMaster as a label list with one visible column of field names and a hidden
    ''' second column. Rows are reached by position, so adding or reordering rows shifts the indexes
    ''' used below.
    ''' </summary>
    Private Sub InitSmallGrid()
        Try
            dgvItemMaster.Rows.Clear()
            dgvItemMaster.ColumnCount = 2
            dgvItemMaster.Columns(0).Name = "Values"
            dgvItemMaster.Columns(0).Width = 150
            dgvItemMaster.Columns(1).Visible = False
            dgvItemMaster.ColumnHeadersVisible = False

            dgvItemMaster.Rows.Add(New Object() {"ItemName"})
            dgvItemMaster.Rows.Add(New Object() {"Itemcode"})
            dgvItemMaster.Rows.Add(New Object() {"Batch"})
            dgvItemMaster.Rows.Add(New Object() {"Expiry"})
            dgvItemMaster.Rows.Add(New Object() {"SRate"})
            dgvItemMaster.Rows.Add(New Object() {"ARate"})
            dgvItemMaster.Rows.Add(New Object() {"MRP"})
            dgvItemMaster.Rows.Add(New Object() {"UNIT"})
            dgvItemMaster.Rows.Add(New Object() {"TaxPer"})
            dgvItemMaster.Rows.Add(New Object() {"RateInclusive"})
            dgvItemMaster.Rows.Add(New Object() {"CRate"})
            dgvItemMaster.Rows.Add(New Object() {"PRate"})
            dgvItemMaster.Rows.Add(New Object() {"UNITID"})
            dgvItemMaster.Rows.Add(New Object() {"CessPer"})
            dgvItemMaster.Rows.Add(New Object() {"CompCessPer"})
            dgvItemMaster.Rows.Add(New Object() {"AgentCommPer"})
            dgvItemMaster.Rows.Add(New Object() {"CoolieAmt"})
            dgvItemMaster.Rows.Add(New Object() {"FloodCessAmt"})
            dgvItemMaster.Rows.Add(New Object() {"CategoryID"})
            dgvItemMaster.Rows.Add(New Object() {"MinRate"})
            dgvItemMaster.Rows.Add(New Object() {"MaxRate"})
            ' By position, rows 10, 11 and 12 are CRate, PRate and UNITID, which are kept hidden.
            dgvItemMaster.Rows(12).Visible = False
            dgvItemMaster.Rows(11).Visible = False
            dgvItemMaster.Rows(10).Visible = False
            ' Row 17 is FloodCessAmt, hidden when DCSApp.IntTaxmodeNONEVATGST is 1.
            If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                dgvItemMaster.Rows(17).Visible = False
            End If
            dgvItemMaster.RowHeadersVisible = False
            dgvItemMaster.ColumnHeadersVisible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the form to a blank new-voucher state. It clears the flags, text boxes, grids and
    ''' offer details, then reapplies the transaction defaults and locks before numbering and
    ''' totalling.
    ''' </summary>
    Private Sub clearControl()
        Try
            mytrans.BLNHOLDBILL = False ' clear hold bill flag
            mytrans.BLNCANCELBILL = False 'clear cancel bill flag

            If mytrans.blnShowSecondScreen = True Then
                ShowSecondScreen("CLEAR")
            End If
            txtGiftVoucherNo.Text = ""
            txtGvDiscount.Text = ""
            BlnHeldBillForSave = False

            lblQoh.BackColor = Color.Black
            lblLedgerBalance.Text = ""
            ' Resets the save counter so the next save starts fresh.
            SaveCount = 0

            hideallpanels()
            mConvertionTYpe = "NOTES"
            StrLastAddeddItemForPOleDisplay = ""
            lblSelectedVChIDS.Text = ""

            DGVItem.Enabled = True

            btnConvert.Font = New Font(My.Settings.FontName, System.Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
            btnholdshow.Enabled = True
            btnQuotation.Enabled = True
            btnOrder.Enabled = True
            btnCancelledShow.Enabled = True
            btnNotesProcessing.Enabled = True
            btnNotesProcessing.Checked = True
            BtnAllShow.Enabled = True
            txtSearchVchNo.Enabled = True


            btnSave.Enabled = True
            btnCancel.Enabled = True
            btnHold.Enabled = True
            btnDelete.Enabled = True

            ' Numbering mode 0 or below locks the number and prefix boxes, and modes 1 and 2
            ' unlock them. fillVchNo applies the same rule again later.
            If mytrans.Numberingmode <= 0 Then
                txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
            ElseIf mytrans.Numberingmode = 1 Then

                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            ElseIf mytrans.Numberingmode = 2 Then

                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            End If
            Hold = ""
            DGVItem.Rows.Clear()

            ' Voucher type 1005 is limited to the year before the financial year start: the
            ' earliest date is 365 days earlier, the latest is the start date, and the default is
            ' the day before it. Format then CDate drops the time part.
            If MVchTypeID = 1005 Then
                dtpVchDate.MaxDate = DCSApp.FyStartDate
                dtpVchDate.MinDate = CDate(Format(DateAdd(DateInterval.Day, -365, DCSApp.FyStartDate), "dd/MMM/yyyy"))
                dtpVchDate.Value = CDate(Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy"))
            Else
                ' Other voucher types span the financial year plus one extra day after FyEndDate,
                ' defaulting to the application date.
                dtpVchDate.MinDate = DCSApp.FyStartDate
                dtpVchDate.MaxDate = CDate(Format(DateAdd(DateInterval.Day, 1, DCSApp.FyEndDate), "dd/MMM/yyyy"))
                dtpVchDate.Value = CDate(Format(DCSApp.AppDate, "dd/MMM/yyyy"))
            End If


            lblCustomerPoints.Tag = ""
            MyOfferDetails.TargetPoints = 0
            MyOfferDetails.DiscountAmount = 0
            MyOfferDetails.WhatToDoOntarget = CStr(0)
            MyOfferDetails.OfferName = ""
            MyOfferDetails.OfferStartDate = dtpVchDate.Value
            MyOfferDetails.OfferEndDate = dtpVchDate.Value
            MyOfferDetails.GiftVoucherName = ""
            MyOfferDetails.GiftWhenBillAmtGreater = 0
            MyOfferDetails.GiftVchAmt = 0
            MyOfferDetails.EligibilityBillAmount = 0
            MyOfferDetails.GiftDescription = ""
            MyOfferDetails.CustomerPoints = 0
            MyOfferDetails.MaxRedeemablePoints = 0
            MyOfferDetails.RedeemedPoints = 0

            If DCSApp.blnVSDate = 1 Then
                Dim d = DCSApp.AppDate.ToString
                Dim dtnje As New BSDateLibrary.BsDate(d)
                bsDatePicker1.Value = dtnje
            End If
            ' Reassigns the application date inside its own Try. When that date lies outside the
            ' picker's range, as it can for type 1005, DateTimePicker throws and the earlier
            ' default is kept.
            Try
                dtpVchDate.Value = CDate(Format(DCSApp.AppDate, "dd/MMM/yyyy"))
            Catch ex As Exception
            End Try

            DtpEffectiveDate.Value = CDate(Format(DCSApp.AppDate, "dd/MMM/yyyy"))
            ' The bill search range defaults to the 30 days up to the application date.
            dtpFromDate.Value = CDate(Format(DateAdd(DateInterval.Day, -30, DCSApp.AppDate), "dd/MMM/yyyy"))
            dtptodate.Value = CDate(Format(DCSApp.AppDate, "dd/MMM/yyyy"))

            cmbagent.Tag = 0
            lblQoh.Text = CStr(0)

            ' Sets the party tag by parent voucher type: 1, 3 and 18 give "100", 2 and 4 give
            ' "101", and all others give 0.
            If MParentVchTypeID = 1 Or MParentVchTypeID = 3 Or MParentVchTypeID = 18 Then
                txtpartyName.Tag = "100"
            ElseIf MParentVchTypeID = 2 Or MParentVchTypeID = 4 Then
                txtpartyName.Tag = "101"
            Else
                txtpartyName.Tag = 0
            End If
            txtCashDiscount.Text = ""
            txtDiscper.Text = ""
            txtDiscAmount.Text = ""
            txtRefNo.Text = ""
            txtRefNo.Tag = ""
            ' For parent type 2 with automatic reference numbers, the next AutoNumRefNo comes from
            ' the master table. The Tag keeps the issued number for comparison with the text.
            If mytrans.MParentVchTypeID = 2 Then
                If mytrans.blnAutoReferenceNo Then
                    txtRefNo.Text = CStr(GetMaxID(StrMastertableName, "AutoNumRefNo", "", ""))
                    txtRefNo.Tag = txtRefNo.Text
                End If
            End If
            txtEInvoiceIRN.Text = ""
            txtFree.Text = ""
            txtRoundOff.Text = CStr(0)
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
            txtpartySearch.Tag = ""
            txtQty.Text = ""
            txtrate.Text = ""
            txtVchNo.Text = ""
            txtRoundOff.Text = ""
            txtVchNo.Tag = 0
            txtSerialNo.Text = ""
            lblBalance.Text = ""
            txtVchNo.Text = ""
            lblCustomerPoints.Tag = ""
            lblCustomerPoints.Text = ""
            lblSelectedVChIDS.Text = ""
            ' Negative defaults are clamped to 0 before selection. The price list is clamped to 1
            ' instead.
            If mytrans.DEFSALESMANID < 0 Then mytrans.DEFSALESMANID = 0
            cmbStaff.SelectItem(mytrans.DEFSALESMANID)

            If mytrans.intDEFMOPID < 0 Then mytrans.intDEFMOPID = 0
            cmbMOP.SelectedIndex = mytrans.intDEFMOPID

            cmbTaxMode.SelectItem(mytrans.intDEFTAXMODEID)
            If mytrans.intDEFAGENTID < 0 Then mytrans.intDEFAGENTID = 0
            cmbagent.SelectItem(mytrans.intDEFAGENTID)
            dgv.SetValue(cNetAmount, "NONE")

            ' Re-runs the agent selection handler so commission settings follow the default agent.
            If mytrans.blnCalcAgentCommission = True Then
                cmbagent_SelectedIndexChanged(Nothing, Nothing)
            End If
            If mytrans.intDEFPRICELISTID < 0 Then mytrans.intDEFPRICELISTID = 1
            cmbPriceList.SelectItem(mytrans.intDEFPRICELISTID)

            cmbBillType.SelectedIndex = 0

            ' The time combines the application date with the current hour and minute, so seconds
            ' are dropped.
            dtpVchTime.Value = CDate(Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString)

            cmbStaff.Enabled = Not mytrans.BLNLOCKSALESMAN
            cmbMOP.Enabled = Not mytrans.BLNLOCKMOP
            cmbTaxMode.Enabled = Not mytrans.BLNLOCKTAXMODE
            cmbagent.Enabled = Not mytrans.BLNLOCKAGENT
            cmbPriceList.Enabled = Not mytrans.BLNLOCKPRICELIST
            cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
            cmbPrintScheme1.Enabled = Not mytrans.BLNLOCKPRINT
            cmbPrintScheme2.SelectItem(mytrans.IntPRINTSCHID2)
            cmbPrintScheme2.Enabled = Not mytrans.BLNLOCKPRINT2

            ' The second print scheme is still selected from the defaults but kept hidden.
            cmbPrintScheme2.Visible = False

            ' Only one bill discount input is editable, either the amount or the percentage,
            ' depending on the setting.
            If mytrans.BlnBillDiscAmtEntry <> 0 Then
                txtDiscAmount.Enabled = True
                txtDiscper.Enabled = False
            Else
                txtDiscAmount.Enabled = False
                txtDiscper.Enabled = True
            End If
            cmbCostCentre.SelectedIndex = 0
            cboDestCostCentre.SelectedIndex = 0
            cmbStateCode.SelectItem(DCSApp.stateID)
            ' Leaves a single empty entry row. Numbering and totals are then recomputed for the
            ' blank voucher.
            DGVItem.RowCount = 1
            fillVchNo()
            CALCTOTAL(False)
            txtDeliveryNoteDetails.Text = ""
            txtOrderDetails.Text = ""
            lblSelectedVChIDS.Text = ""
            DGVBillSearch.Rows.Clear()
            dgv.SetValue(cItemID, "00.00")
            dgvExtraCharges.Rows.Clear()
            txtECtax.Text = "0"
            txtECtaxable.Text = "0"
            txtECtotal.Text = "0"
            btnLandingCost.Text = "Landing Cost"
            txtCostAllocation.Text = CStr(0)
            ' Edit mode collapses button panel column 1, and new-entry mode collapses column 0.
            ' Neither width is restored here.
            If mytrans.BlnEditMode = True Then
                tlpButtons.ColumnStyles(1).SizeType = SizeType.Absolute
                tlpButtons.ColumnStyles(1).Width = 0
            Else
                tlpButtons.ColumnStyles(0).SizeType = SizeType.Absolute
                tlpButtons.ColumnStyles(0).Width = 0
            End If

            Me.Enabled = True

            ' Focus goes to the date, party search or item search box, by IntdefaultFocusColumnID
            ' 1, 2 or 3. Item search is enabled first so it can take focus.
            If mytrans.IntdefaultFocusColumnID = 1 Then
                If dtpVchDate.Enabled = True And dtpVchDate.Visible = True Then dtpVchDate.Focus()
            ElseIf mytrans.IntdefaultFocusColumnID = 2 Then
                If txtpartySearch.Enabled = True And txtpartySearch.Visible = True Then txtpartySearch.Focus()
            ElseIf mytrans.IntdefaultFocusColumnID = 3 Then
                txtSearch.Enabled = True
                If txtSearch.Enabled = True And txtSearch.Visible = True Then txtSearch.Focus()
            End If
            lblOtherexpense.Text = ""
            lblOtherexpense.Text = "Other Expense"
            ' Reselects the default salesman last, after the other default selections have run.
            If mytrans.DEFSALESMANID < 0 Then mytrans.DEFSALESMANID = 0
            cmbStaff.SelectItem(mytrans.DEFSALESMANID)
        Catch ex As Exception
            MsgBox(ex.Message & "Clear control")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the next voucher number and sets up the prefix box by numbering mode. It does nothing
    ''' while StrMastertableName is empty, and any error is shown and swallowed.
    ''' </summary>
    Private Sub fillVchNo()
        Try
            If StrMastertableName = "" Then Exit Sub
            ' Modes 0 and 1 take the next AutoNum for this voucher type, counting only numbers
            ' below 99999999999999. Preserving the original invoice number keeps the current text
            ' instead.
            If mytrans.Numberingmode <= 1 Then
                If Not mytrans.BlnPreserveOriginalInvNo Then txtVchNo.Text = CStr(GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", ""))
            End If
            If mytrans.Numberingmode <= 0 Then
                txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
                txtvchnoPrefix.Text = mytrans.Prefix.ToString
                txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
            ElseIf mytrans.Numberingmode = 1 Then

                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
                txtvchnoPrefix.Text = mytrans.Prefix.ToString
                txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
            ElseIf mytrans.Numberingmode = 2 Then

                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

End Class
