' Helpers on the inward transaction form that size its header panels, set up its grids and search
' lists, and reset the voucher to a blank state. ResizeTopPanel and ResizeItemPanel switch a table
' row between a short and a tall height depending on whether a flow panel has wrapped controls
' onto a second line. BindSubwindow rewrites the item smart-search query so its first column is
' the stock ID, loads it into bsdata, and builds the search-type list from the query's own column
' names. clearControl resets fields, buttons, date ranges and offer details from the mytrans
' defaults and then calls fillVchNo and CALCTOTAL, so mytrans and DCSApp must be loaded before it
' runs.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports BarcodeFree
Imports System.Web.UI
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form
#Region "Methods"


    ''' <summary>
    ''' Sets the header row of tlpmaintable to 63 or 123 pixels, depending on whether any counted
    ''' control in flpTopPanel has wrapped below the first line.
    ''' </summary>
    Private Sub ResizeTopPanel()
        Try
            Dim maxheight As Integer
            maxheight = 0
            ' The Y position of tlpVchNoauto is the baseline of the first flow line; a control
            ' more than 10 pixels lower means the panel wrapped.
            maxheight = tlpVchNoauto.Location.Y
            ' The row is reset to the short height on every call, so a panel that no longer wraps
            ' shrinks back.
            tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute
            tlpmaintable.RowStyles(0).Height = 63

            Dim blnClearControlCalled As Boolean
            blnClearControlCalled = False

            For Each ctrl In flpTopPanel.Controls
                blnClearControlCalled = False
                If ctrl.Visible Then
                    ' The flood cess checkbox counts only when it is both visible and enabled; any
                    ' other control counts as soon as it is visible.
                    If ctrl.name <> chkApplyFloodCess.Name Then
                        blnClearControlCalled = True
                    ElseIf ctrl.Visible And ctrl.enabled Then
                        blnClearControlCalled = True
                    End If
                    If blnClearControlCalled Then
                        ' Example: with tlpVchNoauto at Y 3, a control at Y 40 passes 40 > 13, so
                        ' the row becomes 123 and the loop stops, since one wrapped control is
                        ' enough.
                        If ctrl.Location.Y > maxheight + 10 Then
                            'For More Than 1 Numbering Option
                            tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute
                            tlpmaintable.RowStyles(0).Height = 123
                            Exit For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same wrap check as ResizeTopPanel, for flpItem2 against tlpItemSearch, switching the first
    ''' row of tlbgrid between 60 and 110 pixels.
    ''' </summary>
    Private Sub ResizeItemPanel()
        Try
            Dim maxheight As Integer
            maxheight = 0
            maxheight = tlpItemSearch.Location.Y
            tlbgrid.RowStyles(0).SizeType = SizeType.Absolute
            tlbgrid.RowStyles(0).Height = 60


            For Each ctrl In flpItem2.Controls
                If ctrl.Visible Then
                    If ctrl.Location.Y > maxheight + 10 Then
                        'For More Than 1 Numbering Option
                        tlbgrid.RowStyles(0).SizeType = SizeType.Absolute
                        tlbgrid.RowStyles(0).Height = 110
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the saved column widths to DGVItem, matching array index i to column index i from 1
    ''' upward, so column 0 is never changed.
    ''' </summary>
    Private Sub FILLGRIDSIZE()
        Try
            'to adjust columns width when form load body
            Dim i As Integer
            For i = 1 To UBound(mytrans.StrColWidth)
                ' A width of 0, or text that Val reads as 0, hides the column instead of sizing
                ' it. An array longer than the column list raises an error that ends up in the
                ' message box.
                If Val(mytrans.StrColWidth(i)) = 0 Then
                    DGVItem.Columns(i).Visible = False
                Else
                    DGVItem.Columns(i).Width = Val(mytrans.StrColWidth(i))
                    DGVItem.Columns(i).Visible = True
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the item pop-up search grid from mytrans.strsmartsearchQuery and builds the
    ''' search-type choices from the query's column list.
    ''' </summary>
    Private Sub BindSubwindow()

        Try
            ' An empty query falls back to a default over vwsmartSearch.
            If mytrans.strsmartsearchQuery = "" Then
                mytrans.strsmartsearchQuery = " Select ItemCode,ItemName,MRP, (cast(ItemCode As varchar(50)) + cast(ItemName As varchar(50)) + cast(MRP As varchar(50))) As Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
            End If
            ' ToUpper runs on the whole query before each Replace, so the text ends up upper case
            ' apart from the inserted pieces. This step puts ItemStockID AS ID in front of
            ' ItemCode so the stock ID becomes column 0.
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("Select ItemCode".ToUpper, "Select ItemStockID As ID,ItemCode")
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("cast(ItemNameUniCode As varchar(50))".ToUpper, "ItemNameUniCode")
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("CAST(ITEMNAME As VARCHAR(50))".ToUpper, "ITEMNAME")
            ' If the query did not start with ItemCode, the ID column is inserted after SELECT
            ' instead.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID As".ToUpper) = 0 Then
                mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("Select ".ToUpper, "Select ItemStockID As ID,")
            End If
            ' Warns when no ID column could be added, but binding still goes ahead.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID As".ToUpper) = 0 Then
                MsgBox("Query Not working")
            End If

            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("Anywhere", "ANYWHERE")
            bsdata.Open(mytrans.strsmartsearchQuery)
            ' A query that returns no rows is replaced with the default query, which already has
            ' the ID column.
            If bsdata.RecordCount = 0 Then
                mytrans.strsmartsearchQuery = " Select ItemStockID As ID, ItemCode,ItemName,MRP, (cast(ItemCode As varchar(50)) + cast(ItemName As varchar(50)) + cast(MRP As varchar(50))) As Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
                bsdata.Open(mytrans.strsmartsearchQuery)
            End If
            'cache
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "QTY", CompareMethod.Text) > 0 Then
                BlnrefreshItemSearchWindow = True
            End If
            Dim SmartSearchArr() As String
            ' Comma pieces with no space are bare column names and become search types; pieces
            ' with spaces (aliases, casts) are skipped; the first piece containing FROM ends the
            ' scan, and the last piece is never checked. For the default query this gives
            ' AnyWhere, ITEMCODE, ITEMNAME, MRP and ITEMID.
            SmartSearchArr = mytrans.strsmartsearchQuery.Split(",")
            cboSearchType.Items.Clear()

            cboSearchType.Items.Add("AnyWhere")
            Dim WS As WindowStyles
            Dim i As Integer
            For i = 0 To UBound(SmartSearchArr) - 1
                If InStr(SmartSearchArr(i), " ") = 0 Then
                    cboSearchType.Items.Add(SmartSearchArr(i))
                ElseIf InStr(SmartSearchArr(i).ToUpper, "FROM") > 0 Then
                    Exit For
                End If
            Next
            ' AnyWhere is always added, so index 0 is always set; a non-empty defaultcriteria then
            ' replaces it by matching text.
            If cboSearchType.Items.Count > 0 Then
                cboSearchType.SelectedIndex = 0
            End If
            If mytrans.defaultcriteria <> "" Then
                cboSearchType.Text = mytrans.defaultcriteria
            End If
            dgvSubMenu.DataSource = bsdata.bsData
            ' Column 0 is the ItemStockID AS ID column added above; it is hidden only when the
            ' grid has more than two columns.
            If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
            panelsearch.BackColor = dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor
            WS = New WindowStyles
            WS.GridDefaultsStyle2(dgvSubMenu)
            dgvSubMenu.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            ' Starts at column 1 because column 0 was handled above. ANYWHERE, ITEMID and
            ' ITEMSTOCKID are hidden; MRP and QTY are right-aligned and shaded.
            For i = 1 To dgvSubMenu.Columns.Count - 1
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
    ''' Fills the suggest lists: item codes from sp_read for txtSearch and LaliasName values from
    ''' sp_readledger for txtpartySearch.
    ''' </summary>
    Private Sub bind()
        Try

            Dim dttblItems As DataTable = rs.readbind("sp_read")
            Dim strItemCode As New AutoCompleteStringCollection()
            Dim I As Integer
            For I = 0 To dttblItems.Rows.Count - 1
                strItemCode.Add(dttblItems.Rows(I)("ItemCode").ToString())
            Next

            ' Suggest mode shows matches in a drop-down without filling in the typed text.
            txtSearch.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtSearch.AutoCompleteCustomSource = strItemCode
            txtSearch.AutoCompleteMode = AutoCompleteMode.Suggest
            'calling of party name from bind() and adding to txtbox
            Dim dttblPartys As DataTable = rs.readbind("sp_readledger")
            Dim strPartyName As New AutoCompleteStringCollection()
            Dim J As Integer
            For J = 0 To dttblPartys.Rows.Count - 1
                strPartyName.Add(dttblPartys.Rows(J)("LaliasName").ToString())

            Next
            txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtpartySearch.AutoCompleteCustomSource = strPartyName
            txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Builds a one-visible-column grid that holds one label per row; the second column is hidden.
    ''' </summary>
    Private Sub InitSmallGrid()
        Try

            dgvItemMaster.Rows.Clear()
            dgvItemMaster.ColumnCount = 2

            dgvItemMaster.Columns(0).Name = "Values"
            dgvItemMaster.Columns(0).Width = 150
            dgvItemMaster.Columns(1).Visible = False

            dgvItemMaster.ColumnHeadersVisible = False

            ' Row order fixes the indexes used below and elsewhere (0 ItemName up to 20
            ' FloodCessAmt), so inserting a row shifts every later index.
            dgvItemMaster.Rows.Add("ItemName")
            dgvItemMaster.Rows.Add("Itemcode")
            dgvItemMaster.Rows.Add("Batch")
            dgvItemMaster.Rows.Add("Expiry")
            dgvItemMaster.Rows.Add("SRate1")
            dgvItemMaster.Rows.Add("SRate2")
            dgvItemMaster.Rows.Add("SRate3")
            dgvItemMaster.Rows.Add("SRate4")
            dgvItemMaster.Rows.Add("SRate5")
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


            ' Rows 13, 14 and 15 are CRate, PRate and UNITID, kept in the grid but hidden.
            dgvItemMaster.Rows(15).Visible = False

            dgvItemMaster.Rows(14).Visible = False
            dgvItemMaster.Rows(13).Visible = False

            dgvItemMaster.RowHeadersVisible = False
            dgvItemMaster.ColumnHeadersVisible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to a blank new voucher, applying the defaults and locks in mytrans, then
    ''' fills the voucher number and recalculates the totals.
    ''' </summary>
    Private Sub clearControl()
        Try
            lblQoh.BackColor = Color.Black
            lblLedgerBalance.Text = ""
            txtSrate1Per.Text = ""
            txtSrate2Per.Text = ""
            txtSrate3Per.Text = ""
            txtSrate4Per.Text = ""
            txtSrate5Per.Text = ""
            txtvchnoPrefix.Text = ""

            BlnHeldBillForSave = False
            SaveCount = 0
            hideallpanels()


            mConvertionTYpe = "NOTES"
            StrLastAddeddItemForPOleDisplay = ""
            lblSelectedVChIDS.Text = ""
            DGVItem.Enabled = True
            btnConvert.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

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

            ' Numbering mode 0 or below locks the voucher number and prefix; modes 1 and 2 both
            ' unlock them.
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

            MSTRhold = ""
            DGVItem.Rows.Clear()
            ' Parent type 1005 limits the date to the 365 days before the financial year start,
            ' defaulting to the day before it. For a start day N, the range is N−365 to N−1 with
            ' N−1 selected.
            If MParentVchTypeID = 1005 Then
                dtpVchDate.Enabled = True
                ' Format returns strings, which Option Strict Off turns back into dates for the
                ' picker.
                dtpVchDate.MaxDate = Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy")
                dtpVchDate.MinDate = Format(DateAdd(DateInterval.Day, -365, DCSApp.FyStartDate), "dd/MMM/yyyy")
                dtpVchDate.Value = Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy")
                SetFloodCessVisibility()
            Else
                ' Other types allow the financial year through one day past its end, defaulting to
                ' the application date.
                dtpVchDate.MinDate = DCSApp.FyStartDate
                dtpVchDate.MaxDate = Format(DateAdd(DateInterval.Day, 1, DCSApp.FyEndDate), "dd/MMM/yyyy")
                dtpVchDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
                SetFloodCessVisibility()
            End If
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
            MyOfferDetails.GiftDescription = CStr(MyOfferDetails.CustomerPoints = 0)
            DtpAccountsEffectiveDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            dtpStockEffectiveDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            ' The bill search range defaults to the last 30 days up to the application date.
            dtpFromDate.Value = Format(DateAdd(DateInterval.Day, -30, DCSApp.AppDate), "dd/MMM/yyyy")
            dtptodate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")

            chkInTransit.CheckState = System.Windows.Forms.CheckState.Unchecked
            lblQoh.Text = CStr(0)
            txtMobileNo.Tag = 101
            txtCashDiscount.Text = ""
            txtDiscper.Text = ""
            txtDiscAmount.Text = ""
            txtRefNo.Text = ""
            txtRefNo.Tag = ""
            Dim AppDateStr As String
            AppDateStr = DCSApp.AppDate.ToString
            ' The BS date pickers get a date built from the application date's string form.
            Dim AppBsDate As New BSDateLibrary.BsDate(AppDateStr)
            DtpAccountsEffectiveDateBS.Value = AppBsDate
            dtpStockEffectiveDateBS.Value = AppBsDate
            bsDatePicker1.Value = AppBsDate

            ' For parent type 2 with auto reference numbering, the reference is locked and set
            ' from GetMaxID on Invid of StrMastertableName; Tag keeps the same value.
            If mytrans.MParentVchTypeID = 2 Then
                If mytrans.blnAutoReferenceNo Then
                    txtRefNo.Enabled = False
                    txtRefNo.Text = CStr(GetMaxID(StrMastertableName, "Invid", "", ""))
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
            dgvExtraCharges.Rows.Clear()
            txtECtax.Text = CStr(0)
            txtECtaxable.Text = CStr(0)
            txtECtotal.Text = CStr(0)
            btnLandingCost.Text = ""
            txtCostAllocation.Text = CStr(0)
            txtpartySearch.Text = ""
            txtpartySearch.Tag = ""
            txtQty.Text = ""
            txtrate.Text = ""
            txtVchNo.Text = ""
            txtRoundOff.Text = ""
            txtVchNo.Tag = 0
            lblBalance.Text = ""
            txtVchNo.Text = ""
            lblSelectedVChIDS.Text = ""
            ' Negative default IDs are clamped to 0 (price list to 1) before use; the agent and
            ' price list defaults are only clamped here, not applied.
            If mytrans.DEFSALESMANID < 0 Then mytrans.DEFSALESMANID = 0
            cmbStaff.SelectItem(mytrans.DEFSALESMANID)


            If mytrans.intDEFMOPID < 0 Then mytrans.intDEFMOPID = 0
            ' The default payment mode ID is used as a list position, unlike the other combos,
            ' which select by item.
            cmbMOP.SelectedIndex = mytrans.intDEFMOPID

            cmbTaxMode.SelectItem(mytrans.intDEFTAXMODEID)
            cboTaxInclusive.SelectItem(mytrans.intDEFTAXINCLU)
            SetFloodCessVisibility()
            If mytrans.intDEFAGENTID < 0 Then mytrans.intDEFAGENTID = 0


            If mytrans.intDEFPRICELISTID < 0 Then mytrans.intDEFPRICELISTID = 1


            cmbBillType.SelectedIndex = 0

            cmbStaff.Enabled = Not mytrans.BLNLOCKSALESMAN

            cmbMOP.Enabled = Not mytrans.BLNLOCKMOP

            cmbTaxMode.Enabled = Not mytrans.BLNLOCKTAXMODE
            cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
            cmbPrintScheme1.Enabled = Not mytrans.BLNLOCKPRINT
            cmbPrintScheme2.SelectItem(mytrans.IntPRINTSCHID2)
            cmbPrintScheme2.Enabled = Not mytrans.BLNLOCKPRINT2
            cmbPrintScheme2.Visible = False


            ' Bill discount is entered either as an amount or as a percentage, never both; the
            ' other box is disabled.
            If mytrans.BlnBillDiscAmtEntry <> False Then
                txtDiscAmount.Enabled = True
                txtDiscper.Enabled = False
            Else
                txtDiscAmount.Enabled = False
                txtDiscper.Enabled = True
            End If

            cmbCostCentre.SelectedIndex = 0
            cmbStateCode.SelectItem(DCSApp.stateID)

            ' Grid rows are cleared before fillVchNo and before the totals are recalculated, so
            ' CALCTOTAL sums an empty grid.
            DGVItem.RowCount = 0
            fillVchNo()

            ' The form is made visible first because Focus has no effect on a control that is not
            ' shown.
            Visible = True


            ' Focus column 1 goes to the prefix (if enabled or visible) or the date, 2 to the
            ' party search, 3 to the item search; other values leave focus unchanged.
            If mytrans.IntdefaultFocusColumnID = 1 Then
                If txtvchnoPrefix.Enabled Or txtvchnoPrefix.Visible = True Then
                    txtvchnoPrefix.Focus()
                ElseIf dtpVchDate.Enabled And dtpVchDate.Visible = True Then
                    dtpVchDate.Focus()
                End If
            ElseIf mytrans.IntdefaultFocusColumnID = 2 Then

                If txtpartySearch.Enabled And txtpartySearch.Visible = True Then
                    txtpartySearch.Focus()
                End If
            ElseIf mytrans.IntdefaultFocusColumnID = 3 Then

                If txtSearch.Enabled And txtSearch.Visible = True Then
                    txtSearch.Focus()
                End If
            End If

            dgv.SetValue(cSRate4Per, "NONE")
            CALCTOTAL()

            txtDeliveryNoteDetails.Text = ""
            txtOrderDetails.Text = ""
            lblSelectedVChIDS.Text = ""
            DGVBillSearch.Rows.Clear()
            lblOtherexpense.Text = ""
            lblOtherexpense.Text = "Other Expense"

            ' In edit mode only JSON export is offered; for a new voucher only JSON import is
            ' offered.
            If mytrans.BlnEditMode = True Then
                btnJsonExport.Visible = True
                btnJsonImport.Visible = False
            Else
                btnJsonExport.Visible = False
                btnJsonImport.Visible = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Information)
        End Try

    End Sub


#End Region
End Class
