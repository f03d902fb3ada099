' Drives a voucher form with up to three item tabs: finished product, raw material and scrap. The
' scrap tab is used only when mytrans.blnshowscrap is set. Shared settings come from mytrans and
' DCSApp, and they decide which rate slots, tabs, search fields and voucher-number controls are
' shown or enabled. BindSubwindow rewrites the smart-search query, opens it into bsdata and
' derives the search-type list from its select list. clearControl resets every tab, calls
' fillVchNo for the next number, and then recomputes both totals. The grid and button handlers
' route focus, search and navigation between these parts.
Imports System.Web.Script.Serialization
Imports System.Reflection
Imports System.ComponentModel
Imports Google.Apis.Requests

Partial Public Class frmRepacking
    Inherits Form


#Region "FUNCTIONS"


    ''' <summary>
    ''' PRICELIST CAPTION MAKES SRATE LABELS VISIBLE AS PER THE PRICELIST
    ''' DIFFERENT PRICELIST CAN HAVE DIFFERENT TOTAL NO OF COLUMNS OR SAME
    ''' </summary>
    Private Sub pricelistcaption()
        ' Each of the five Pricelist rows drives one rate slot: column 0 gives the caption, and
        ' column 2 decides whether the label, textbox and layout panel are shown.
        Try
            lblSRate1.Text = DCSApp.Pricelist(0, 0).ToString
            ' Val reads leading digits only, so "1" shows the slot, while "0" or text starting
            ' with a letter gives 0 and hides it.
            lblSRate1.Visible = Val(DCSApp.Pricelist(0, 2)) <> 0
            txtSrate1.Visible = Val(DCSApp.Pricelist(0, 2)) <> 0
            tlpSrate1.Visible = Val(DCSApp.Pricelist(0, 2)) <> 0


            lblSRate2.Text = DCSApp.Pricelist(1, 0).ToString
            lblSRate2.Visible = Val(DCSApp.Pricelist(1, 2)) <> 0
            txtSrate2.Visible = Val(DCSApp.Pricelist(1, 2)) <> 0
            ' For slots 2 to 5 the panel copies the textbox visibility; slot 1 computes the same
            ' condition directly, so the result is the same.
            tlpSrate2.Visible = txtSrate2.Visible

            lblSRate3.Text = DCSApp.Pricelist(2, 0).ToString
            lblSRate3.Visible = Val(DCSApp.Pricelist(2, 2)) <> 0
            txtSrate3.Visible = Val(DCSApp.Pricelist(2, 2)) <> 0
            tlpSrate3.Visible = txtSrate3.Visible

            lblSRate4.Text = DCSApp.Pricelist(3, 0).ToString
            lblSRate4.Visible = Val(DCSApp.Pricelist(3, 2)) <> 0
            txtSrate4.Visible = Val(DCSApp.Pricelist(3, 2)) <> 0
            tlpSrate4.Visible = txtSrate4.Visible

            lblSRate5.Text = DCSApp.Pricelist(4, 0).ToString
            lblSRate5.Visible = Val(DCSApp.Pricelist(4, 2)) <> 0
            txtSrate5.Visible = Val(DCSApp.Pricelist(4, 2)) <> 0
            tlpSrate5.Visible = txtSrate5.Visible


            If Val(DCSApp.Pricelist(4, 2)) = 0 Then
            Else
            End If
        Catch ex As Exception
            ' Any exception here, such as Pricelist having fewer than five rows, ends in this
            ' warning, and slots already set keep their new state.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' BIND THE SUBWINDOW WITH SQL INSTR STATEMENT IN SMART SRARCH ANYWHERE CRITERIA FROM ITEMSEARCHVIEW
    ''' MAKING ONLY REQUISTE COLUMNS VISIBLE HIDING REST
    ''' </summary>
    Public Sub BindSubwindow()
        ' The query in mytrans.strsmartsearchQuery is normalised and opened into bsdata; its field
        ' list fills cboSearchType, and bsdata is bound to dgvSubMenu with helper columns hidden.
        Try
            'bind here
            Dim i As Int32
            Dim strarray() As String
            ' When no query is configured, a default is used whose Anywhere column joins code,
            ' name and MRP into one text for match-anywhere searching.
            If mytrans.strsmartsearchQuery = "" Then
                mytrans.strsmartsearchQuery = " select ItemCode,ItemName,MRP, (cast(ItemCode as varchar(50)) + cast(ItemName as varchar(50)) + cast(MRP as varchar(50))) AS Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
            End If
            ' The whole query is uppercased, and a leading SELECT ITEMCODE is rewritten so that
            ' ItemStockID, aliased ID, becomes the first column.
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select ItemCode".ToUpper, "Select ItemStockID as ID,ItemCode")

            ' If the rewrite found no SELECT ITEMCODE, only this message appears and binding
            ' continues with the query unchanged.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID as".ToUpper) = 0 Then
                MsgBox("Query not working")
            End If
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("Anywhere", "ANYWHERE")
            bsdata.Open(mytrans.strsmartsearchQuery)
            ' An empty result falls back to a fixed query that already carries the ID alias, and
            ' the stored query is replaced with it.
            If bsdata.RecordCount = 0 Then
                mytrans.strsmartsearchQuery = " select ItemStockID as ID, ItemCode,ItemName,MRP, (cast(ItemCode as varchar(50)) + cast(ItemName as varchar(50)) + cast(MRP as varchar(50))) AS Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
                bsdata.Open(mytrans.strsmartsearchQuery)
            End If
            ' The text match ignores case and sets BlnrefreshItemSearchWindow whenever QTY appears
            ' anywhere in the query; this method never clears the flag.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "QTY", CompareMethod.Text) > 0 Then
                'if the searchview include QTY it means the
                'search view include the running stock
                BlnrefreshItemSearchWindow = True
            End If

            ' This runs before DataSource is set at the end, so the column count checked is that
            ' of the grid's earlier binding.
            If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
            Me.panelsearch.BackColor = dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor
            Dim clsStyle As New WindowStyles
            clsStyle.GridDefaultsStyle2(dgvSubMenu)
            ' Every comma piece except the last is scanned: a piece without a space is taken as a
            ' bare field name, and the first spaced piece containing FROM stops the scan. With the
            ' default query the pieces give AnyWhere, ItemCode, ITEMNAME, MRP and ITEMID. The
            ' Anywhere expression is skipped because it has spaces but no FROM, and the
            ' ITEMSTOCKID FROM piece ends the loop.
            strarray = mytrans.strsmartsearchQuery.Split(",")
            With cboSearchType
                .Items.Clear()
                .Items.Add("AnyWhere")

                For i = 0 To UBound(strarray) - 1
                    If InStr(strarray(i), " ") = 0 Then
                        .Items.Add(strarray(i))
                    Else
                        ''This algorithm gets the valid searchfields .for eg 
                        'select ItemCode,ItemName as Description,MRP,(cast(ItemCode as varchar(50))+cast(ItemName as varchar(50))+cast(MRP as Varchar(500))) as Anywhere from vwsmartsearch order by ItemCode,ItemName,MRP
                        'it will take upto From only
                        If InStr(strarray(i).ToUpper, "FROM") > 0 Then Exit For
                    End If
                Next
                ' The list always holds at least AnyWhere, so index 0 exists.
                If .Items.Count > 0 Then .SelectedIndex = 0
            End With

            ' A configured default criteria overrides that selection by matching its text.
            If mytrans.defaultcriteria <> "" Then cboSearchType.Text = mytrans.defaultcriteria

            Me.dgvSubMenu.DataSource = bsdata.bsData
            ' The loop starts at 1 and leaves column 0 to the earlier rule. Helper columns are
            ' hidden by a name match that ignores case, and MRP and QTY are right-aligned and
            ' tinted.
            For i = 1 To dgvSubMenu.Columns.Count - 1
                If dgvSubMenu.Columns(i).Name.ToUpper = "ANYWHERE" Then
                    dgvSubMenu.Columns(i).Visible = False
                ElseIf dgvSubMenu.Columns(i).Name.ToUpper = "ITEMID" Or dgvSubMenu.Columns(i).Name.ToUpper = "ITEMSTOCKID" Then
                    dgvSubMenu.Columns(i).Visible = False
                Else
                    If dgvSubMenu.Columns(i).Name.ToUpper = "MRP" Or dgvSubMenu.Columns(i).Name.ToUpper = "QTY" Then
                        dgvSubMenu.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        dgvSubMenu.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        'MRP,QTY allignment make right in smartsearch
                        dgvSubMenu.Columns(i).DefaultCellStyle.BackColor = Color.LightPink
                    End If
                End If
            Next i
        Catch ex As Exception
            ' Any failure while opening or binding is only reported, so the grid may keep its
            ' previous data source.
            MsgBox(("SubwindowBinding " & ex.Message), MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' BINDS THE ITEMCODE AND LEDGER CODE COLUMN 
    ''' WHICH WILL BE REQUIRED FOR AUTOCOMPLETE BOTH CODE AND BARCODE
    ''' </summary>
    Private Sub bind()
        ' Item codes from sp_read go into one AutoCompleteStringCollection that the
        ' finished-product and raw search boxes share, and the scrap box too when scrap is shown.
        Dim rs As DataTable
        Dim i As Integer
        ' Me.rs reaches the form member, because the local variable named rs hides it; the
        ' returned table then replaces the local.
        rs = Me.rs.readbind("sp_read")
        Dim items As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        For i = 0 To rs.Rows.Count - 1
            items.Add(rs.Rows(i).Item("ItemCode").ToString)
        Next
        txtSearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtSearch.AutoCompleteCustomSource = items
        ' Suggest mode lists matching codes in a dropdown without appending text into the box.
        txtSearch.AutoCompleteMode = AutoCompleteMode.Suggest

        txtSearchRaw.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtSearchRaw.AutoCompleteCustomSource = items
        txtSearchRaw.AutoCompleteMode = AutoCompleteMode.Suggest

        If mytrans.blnshowscrap Then
            txtSearchScrap.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtSearchScrap.AutoCompleteCustomSource = items
            txtSearchScrap.AutoCompleteMode = AutoCompleteMode.Suggest
        End If

        rs = Me.rs.readbind("sp_readledger")
        Dim custitems As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        For i = 0 To rs.Rows.Count - 1
            custitems.Add(rs.Rows(i).Item("LaliasName").ToString)
        Next
    End Sub

    ''' <summary>
    ''' INITIALISING SMALL GRID OF FIELD NAME , DATA AND THEIR VISIBILITY ON DGVITEMMASTER 
    ''' FOR ALL THE THREE TABS FINISHED PRODUCT, RAW MATERIAL AND SCRAP IN SMALL GRID ON RIGHT HAND TOP, JUST BELOW THE STOCK
    ''' </summary>
    Private Sub InitSmallGrid()
        ' Each small grid gets two columns, with the second hidden and headers off, and then one
        ' row per label in column 0. Rows are added in a fixed order, so row index equals position
        ' in the list: ItemName is 0 and CoolieAmt is 15.
        Try
            DGVItemMaster.Rows.Clear()
            DGVItemMaster.ColumnCount = 2
            DGVItemMaster.Columns(0).Name = "Values"
            DGVItemMaster.Columns(0).Width = 150
            DGVItemMaster.Columns(1).Visible = False
            DGVItemMaster.ColumnHeadersVisible = False

            DGVItemMaster.Rows.Add("ItemName")
            DGVItemMaster.Rows.Add("Itemcode")
            DGVItemMaster.Rows.Add("Batch")
            DGVItemMaster.Rows.Add("Expiry")
            DGVItemMaster.Rows.Add("SRate")
            DGVItemMaster.Rows.Add("MRP")
            DGVItemMaster.Rows.Add("UNIT")
            DGVItemMaster.Rows.Add("TaxPer")
            DGVItemMaster.Rows.Add("RateInclusive")
            DGVItemMaster.Rows.Add("CRate")
            DGVItemMaster.Rows.Add("PRate")
            DGVItemMaster.Rows.Add("UNITID")

            DGVItemMaster.Rows.Add("CessPer")
            DGVItemMaster.Rows.Add("CompCessPer")
            DGVItemMaster.Rows.Add("AgentCommPer")
            DGVItemMaster.Rows.Add("CoolieAmt")
            ' Counting from ItemName at 0, rows 9, 10 and 11 are CRate, PRate and UNITID, which
            ' stay hidden; reordering the adds would hide different rows.
            DGVItemMaster.Rows(11).Visible = False
            DGVItemMaster.Rows(10).Visible = False
            DGVItemMaster.Rows(9).Visible = False

            DGVItemMasterRaw.Rows.Clear()
            DGVItemMasterRaw.ColumnCount = 2
            DGVItemMasterRaw.Columns(0).Name = "Values"
            DGVItemMasterRaw.Columns(0).Width = 150
            DGVItemMasterRaw.Columns(1).Visible = False
            DGVItemMasterRaw.ColumnHeadersVisible = False

            DGVItemMasterRaw.Rows.Add("ItemName")
            DGVItemMasterRaw.Rows.Add("Itemcode")
            DGVItemMasterRaw.Rows.Add("Batch")
            DGVItemMasterRaw.Rows.Add("Expiry")
            DGVItemMasterRaw.Rows.Add("SRate")
            DGVItemMasterRaw.Rows.Add("MRP")
            DGVItemMasterRaw.Rows.Add("UNIT")
            DGVItemMasterRaw.Rows.Add("TaxPer")
            DGVItemMasterRaw.Rows.Add("RateInclusive")
            DGVItemMasterRaw.Rows.Add("CRate")
            DGVItemMasterRaw.Rows.Add("PRate")
            DGVItemMasterRaw.Rows.Add("UNITID")

            DGVItemMasterRaw.Rows.Add("CessPer")
            DGVItemMasterRaw.Rows.Add("CompCessPer")
            DGVItemMasterRaw.Rows.Add("AgentCommPer")
            DGVItemMasterRaw.Rows.Add("CoolieAmt")
            DGVItemMasterRaw.Rows(11).Visible = False
            DGVItemMasterRaw.Rows(10).Visible = False
            DGVItemMasterRaw.Rows(9).Visible = False
            ' The scrap grid is set up only when scrap is enabled, as with the other scrap
            ' controls.
            If mytrans.blnshowscrap Then
                DGVItemMasterScrap.Rows.Clear()
                DGVItemMasterScrap.ColumnCount = 2
                DGVItemMasterScrap.Columns(0).Name = "Values"
                DGVItemMasterScrap.Columns(0).Width = 150
                DGVItemMasterScrap.Columns(1).Visible = False
                DGVItemMasterScrap.ColumnHeadersVisible = False

                DGVItemMasterScrap.Rows.Add("ItemName")
                DGVItemMasterScrap.Rows.Add("Itemcode")
                DGVItemMasterScrap.Rows.Add("Batch")
                DGVItemMasterScrap.Rows.Add("Expiry")
                DGVItemMasterScrap.Rows.Add("SRate")
                DGVItemMasterScrap.Rows.Add("MRP")
                DGVItemMasterScrap.Rows.Add("UNIT")
                DGVItemMasterScrap.Rows.Add("TaxPer")
                DGVItemMasterScrap.Rows.Add("RateInclusive")
                DGVItemMasterScrap.Rows.Add("CRate")
                DGVItemMasterScrap.Rows.Add("PRate")
                DGVItemMasterScrap.Rows.Add("UNITID")

                DGVItemMasterScrap.Rows.Add("CessPer")
                DGVItemMasterScrap.Rows.Add("CompCessPer")
                DGVItemMasterScrap.Rows.Add("AgentCommPer")
                DGVItemMasterScrap.Rows.Add("CoolieAmt")
                DGVItemMasterScrap.Rows(11).Visible = False
                DGVItemMasterScrap.Rows(10).Visible = False
                DGVItemMasterScrap.Rows(9).Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Reset form for either the Tab in which u r working.
    ''' call the fillvoucherno function 
    ''' Assign value to everycontrol by its property which will return 
    ''' up inside every control we have saved some info for eg staffid or tax mode id which 
    ''' will be looked upon and assigned to the particular control
    ''' </summary>
    Private Sub clearControl()
        ' TabPage3 is always removed. Any parent voucher type other than 20 also loses the raw and
        ' scrap tabs and renames the first tab to Items, while type 20 drops only scrap when
        ' blnshowscrap is off.
        hideallpanels()
        tabItems.TabPages.Remove(TabPage3)

        If mytrans.MParentVchTypeID <> 20 Then
            tabItems.TabPages.Remove(tpgRawMaterials)
            tabItems.TabPages.Remove(tpgScrap)
            tpgFinishedProduct.Text = "Items"
        Else
            If Not mytrans.blnshowscrap Then tabItems.TabPages.Remove(tpgScrap)
        End If

        ' Numbering mode 0 or below locks the voucher number and prefix, modes 1 and 2 unlock
        ' them, and other values leave them as they are; fillVchNo applies the same rule again.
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


        ' The finished and raw grids are cleared and get one blank row each, while the scrap grid
        ' is cleared with no row added.
        MSTRhold = ""
        DGVItem.Rows.Clear()
        DGVItem.Rows.Add()
        dgvItemRaw.Rows.Clear()
        dgvItemRaw.Rows.Add()
        If mytrans.blnshowscrap Then
            dgvItemScrap.Rows.Clear()
        End If
        ' Voucher type 1005 keeps its current date; every other type is reset to the application
        ' date.
        If MVchTypeID <> 1005 Then
            dtpVchDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
        End If
        txtRefNo.Text = ""
        txtNarration.Text = ""

        lblQoh.Text = 0
        txtItemName.Text = ""
        txtNetAmount.Text = ""
        txtQty.Text = ""
        txtrate.Text = ""

        txtMRP.Text = ""
        txtSrate1.Text = ""
        txtSrate2.Text = ""
        txtSrate3.Text = ""
        txtSrate4.Text = ""
        txtSrate5.Text = ""
        txtSrate1Per.Text = ""
        txtSrate2Per.Text = ""
        txtSrate3Per.Text = ""
        txtSrate4Per.Text = ""
        txtSrate5Per.Text = ""
        txtSerialNo.Text = ""

        lblQOHRaw.Text = 0
        txtItemNameRaw.Text = ""
        txtNetAmountRaw.Text = ""
        txtQtyRaw.Text = ""
        txtRateRaw.Text = ""
        txtSerialNoRaw.Text = ""

        If mytrans.blnshowscrap Then
            lblQOHScrap.Text = 0
            txtItemNameScrap.Text = ""
            txtNetAmountScrap.Text = ""
            txtQtyScrap.Text = ""
            txtRateScrap.Text = ""
            txtSerialNoScrap.Text = ""
        End If

        txtVchNo.Text = ""
        txtVchNo.Tag = 0
        lblBalance.Text = ""

        ' A negative default salesman id is raised to 0 before it is selected in cmbStaff.
        If mytrans.DEFSALESMANID < 0 Then mytrans.DEFSALESMANID = 0
        cmbStaff.SelectItem(mytrans.DEFSALESMANID)

        If mytrans.intDEFMOPID < 0 Then mytrans.intDEFMOPID = 0
        cmbTaxMode.SelectItem(mytrans.intDEFTAXMODEID)

        If mytrans.intDEFAGENTID < 0 Then mytrans.intDEFAGENTID = 0

        ' A negative default price list id becomes 1.
        If mytrans.intDEFPRICELISTID < 0 Then mytrans.intDEFPRICELISTID = 1
        ' The time is built as text without zero padding: hour 9 and minute 5 yield ",9:5" after
        ' the formatted application date.
        dtpVchTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," &
                            Now.TimeOfDay.Hours.ToString & ":" &
                             Now.TimeOfDay.Minutes.ToString

        ' The lock flags disable the staff, tax-mode and print-scheme combos so that their
        ' defaults cannot be changed.
        cmbStaff.Enabled = Not (mytrans.BLNLOCKSALESMAN)
        cmbTaxMode.Enabled = Not (mytrans.BLNLOCKTAXMODE)

        cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
        cmbPrintScheme1.Enabled = Not (mytrans.BLNLOCKPRINT)

        cmbPrintScheme2.SelectItem(mytrans.IntPRINTSCHID2)
        cmbPrintScheme2.Enabled = Not (mytrans.BLNLOCKPRINT2)

        cmbCostCentre.SelectedIndex = 0
        Me.DGVItem.RowCount = 0

        ' fillVchNo runs after txtVchNo is cleared so the next number can be filled in. Focus then
        ' follows IntdefaultFocusColumnID: 1 focuses the date, 3 focuses the search box of the
        ' active tab, and 2 moves focus nowhere.
        Call fillVchNo()
        If mytrans.IntdefaultFocusColumnID = 1 Then
            If dtpVchDate.Enabled = True And dtpVchDate.Visible Then
                dtpVchDate.Focus()
            End If
        ElseIf mytrans.IntdefaultFocusColumnID = 2 Then
        ElseIf mytrans.IntdefaultFocusColumnID = 3 Then
            If tabItems.SelectedTab Is tpgFinishedProduct Then
                If txtSearch.Enabled = True And txtSearch.Visible Then
                    txtSearch.Focus()
                End If
            ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                If txtSearchRaw.Enabled = True And txtSearchRaw.Visible Then
                    txtSearchRaw.Focus()
                End If
            ElseIf mytrans.blnshowscrap Then
                If tabItems.SelectedTab Is tpgScrap Then
                    If txtSearchScrap.Enabled = True And txtSearchScrap.Visible Then
                        txtSearchScrap.Focus()
                    End If
                End If
            End If

        End If

        ' Both totals are recomputed after the grids have been emptied.
        Call CALCTOTAL()
        Call CALCTOTALRaw()
    End Sub


    ''' <summary>
    ''' fill the vchno 
    ''' call the getmax function inside mdlMain module 
    ''' pass the stockmaster having criteria vchtypeid that is vchtype 
    ''' according to number method set button
    ''' enable voucher no textbox, and prefix text box 
    ''' </summary>
    Private Sub fillVchNo()
        ' Without a master table name nothing is filled, so the number, enable state and prefix
        ' all stay as they were.
        Try
            If StrMastertableName = "" Then Exit Sub

            ' Modes 0 and 1 take the next AutoNum from GetMaxID for this voucher type, while mode
            ' 2 leaves the number for the user to type.
            If mytrans.Numberingmode <= 1 Then
                ' The filter keeps out AutoNum values at or above the fixed bound, so they do not
                ' raise the next number.
                txtVchNo.Text = GetMaxID(StrMastertableName, "AutoNum",
                                         " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", "")
            End If
            If Val(txtVchNo.Text) = 1 Then
            End If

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
            ' The prefix is refreshed on every pass that gets past the table-name check.
            txtvchnoPrefix.Text = mytrans.Prefix.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' PRESSING SETTING BUTTON WILL SHOW VCHTYPE FORM
    ''' </summary>
    Private Sub btnsettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsettings.Click
        ' The wait cursor wraps the call that opens the VCHTYPE form for the current voucher type
        ' id.
        Try
            Me.Cursor = Cursors.WaitCursor


            LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Nothing, Nothing, "", 0, "")

            Me.Cursor = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' PRESSING SEARCH BUTTON WILL SHOW SEARCH OPTIONS and sleect from search forms,
    ''' its the new search button in the left side corner which shows a search form
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' When blnSearchButtonDisplayTodaysEntryOnly is set, the extra filter limits results to
        ' InvDate equal to the application date and to this counter; otherwise an empty filter is
        ' passed.
        Me.Cursor = Cursors.WaitCursor
        Call ShowSearch(Me, "", mytrans.MVchType, mytrans.MVchTypeID, "", IIf(mytrans.blnSearchButtonDisplayTodaysEntryOnly = True, " and InvDate='" & Format(DCSApp.AppDate, "dd/MMM/yyyy") & "' and counterID=" & DCSApp.CounterID, ""), Nothing, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' on finish editing in dgv item of finished product 
    ''' if the edited column index is 11 i.e, netamount 
    ''' and the next row is empty then
    ''' if tab finished product selected and txtsearch meaning the itemname field is enabled and visible 
    ''' then focus should be in that textbox ,if tab raw materials selected then the txtsearchraw textbox should 
    ''' get focus.
    ''' if scrap visible and tabscrap selected then txtsearch scrap textbox should get focus 
    ''' </summary>
    Private Sub DGVItem_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellEndEdit
        ' With On Error Resume Next, any statement that fails here, such as reading a grid row
        ' past the last one, is skipped and the next one runs.
        On Error Resume Next
        ' The handler acts only while the item grid itself is the active control.
        If ActiveControl.Name <> DGVItem.Name Then Exit Sub
        ' Parent voucher type 20, the type that keeps the raw tab in clearControl, refreshes raw
        ' materials from the edited finished items before the totals are recalculated.
        If MParentVchTypeID = 20 Then
            FillRawMaterials()
        End If
        Call CALCTOTAL()
        ' After editing column 11, if column 2 of the next row is empty, focus goes to the search
        ' box of whichever tab is selected.
        If e.ColumnIndex = 11 Then
            If DGVItem.Item(2, e.RowIndex + 1).Value = "" Then
                If tabItems.SelectedTab Is tpgFinishedProduct Then
                    If txtSearch.Enabled = True And txtSearch.Visible Then
                        txtSearch.Focus() : Exit Sub
                    End If
                ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                    If txtSearchRaw.Enabled = True And txtSearchRaw.Visible Then
                        txtSearchRaw.Focus() : Exit Sub
                    End If
                ElseIf mytrans.blnshowscrap Then
                    If tabItems.SelectedTab Is tpgScrap Then
                        If txtSearchScrap.Enabled = True And txtSearchScrap.Visible Then
                            txtSearchScrap.Focus() : Exit Sub
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' PREVIOUS INVOICE 
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        UPDOWNINVOICES(False)
    End Sub

End Class
