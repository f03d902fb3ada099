' Runs a batch-shifting form for a single stock item. Typing in txtSearch clears the editing
' fields and may open the smart-search window. The hidden value column of dgvItemMaster holds the
' chosen item's details in fixed row positions. btnFill copies the unit, expiry and batch code
' from there, and reads rates from tblItemStock into paired "new" and "old" boxes. SetWindow must
' run first: it loads voucher settings into mytrans, builds the grid and search window, and picks
' the master and detail table names. txtItemName.Tag and txtSearch.Tag carry the item id and stock
' id used by the fill query.
Imports System.Web
Imports InventoryBiz.sqlControl
Partial Public Class frmBatchShifting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on every edit of the search text and wipes every editing field, resetting each rate to
    ''' 0, so values from an earlier item never survive a change of search text. Search mode 0
    ''' always refreshes the sub-window. Modes 1 and 2 refresh it only while it is already visible.
    ''' Any other mode never opens it from here.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        lblbatchMode.Text = ""

        txtOldBarcode.Text = ""
        txtSearch.Tag = ""
        txtItemName.Text = ""
        txtBatchCode.Text = ""

        cmbUnit.Items.Clear()
        cmbUnit.Tag = ""
        cmbUnit.Text = ""

        txtOldMRP.Text = 0
        txtMRP.Text = 0
        txtPrate.Text = 0
        txtCrate.Text = 0
        txtSRate1.Text = 0
        txtSRate2.Text = 0
        txtSRate3.Text = 0
        txtSRate4.Text = 0
        txtSRate5.Text = 0
        txtOldMRP.Text = 0
        txtOldPrate.Text = 0
        txtOldCrate.Text = 0
        txtOldSRate1.Text = 0
        txtOldSRate2.Text = 0
        txtOldSRate3.Text = 0
        txtOldSRate4.Text = 0
        txtOldSRate5.Text = 0

        Dim txtbox As TextBox
        ' The handler is bound only to txtSearch, so sender is that text box.
        txtbox = sender

        If mytrans.IntSmartSearchBehavourMode = 0 Then
            ShowSubWindow(txtbox.Text)
        ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
            If dgvSubMenu.Visible = True Then
                ShowSubWindow(txtbox.Text)
            End If
        End If
        Try
            ' An empty search rebuilds the item grid and clears both ids. A later Fill then has no
            ' item name and stops at its guard.
            If txtSearch.Text.Length = 0 Then
                InitSmallGrid()
                txtItemName.Text = ""
                txtSearch.Text = ""
                txtItemName.Tag = ""
                txtSearch.Tag = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected item into the editable fields and stops with a notification when no item
    ''' name is present. Unit and expiry come from the hidden value column of dgvItemMaster, and
    ''' rates come from the database.
    ''' </summary>
    Private Sub btnFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFill.Click
        Try
            If txtItemName.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                Exit Sub
            End If

            '*********batchcode***********
            txtBatchCode.Text = txtOldBarcode.Text
            '***************Unit*************
            cmbUnit.Items.Clear()
            ' Row 6 is UNIT and row 11 is UNITID in the order InitSmallGrid creates. Val turns a
            ' blank or non-numeric id into 0 before CInt.
            cmbUnit.AddItem(dgvItemMaster.Item(1, 6).Value, CInt(Val(dgvItemMaster.Item(1, 11).Value)), "", -1)
            cmbUnit.Tag = CInt(Val(dgvItemMaster.Item(1, 11).Value))
            cmbUnit.Text = dgvItemMaster.Item(1, 6).Value
            cmbUnit.SelectedIndex = 0
            ' Old and new expiry start out equal, so the user edits only the new picker.
            dtpOldExpiry.Value = dgvItemMaster.Item(1, 3).Value
            dtpExpiryDate.Value = dgvItemMaster.Item(1, 3).Value
            Dim rsstock As New sqlControl
            ' The query is built from Val of the tags, so a missing id becomes 0 rather than
            ' broken SQL. Only the first row is read, which is the one with the lowest UNITID.
            rsstock.Open("select * from tblItemStock where itemid =" & Val(txtItemName.Tag) & " and itemstockid = " & Val(txtSearch.Tag) & " ORDER BY UNITID ")
            ' When no stock row matches, the rate boxes keep their current values, which are the
            ' zeros set by the search handler.
            If Not rsstock.eof Then
                ' Each rate is written to both the new box and its "old" twin, so the old boxes
                ' keep the stored figures while the user edits the new ones.
                txtMRP.Text = Val(rsstock!MRP)
                txtPrate.Text = Val(rsstock!Prate)
                txtCrate.Text = Val(rsstock!Crate)
                txtSRate1.Text = Val(rsstock!Srate1)
                txtSRate2.Text = Val(rsstock!Srate2)
                txtSRate3.Text = Val(rsstock!Srate3)
                txtSRate4.Text = Val(rsstock!Srate4)
                txtSRate5.Text = Val(rsstock!Srate5)

                txtOldMRP.Text = Val(rsstock!MRP)
                txtOldPrate.Text = Val(rsstock!Prate)
                txtOldCrate.Text = Val(rsstock!Crate)
                txtOldSRate1.Text = Val(rsstock!Srate1)
                txtOldSRate2.Text = Val(rsstock!Srate2)
                txtOldSRate3.Text = Val(rsstock!Srate3)
                txtOldSRate4.Text = Val(rsstock!Srate4)
                txtOldSRate5.Text = Val(rsstock!Srate5)
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
        End Try
        ' Focus is returned in its own Try, so it still runs after a failed fill.
        Try
            txtSearch.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Escape first hides an open search panel. A second Escape closes the form. F12 and F6 are
    ''' caught but do nothing. F4 reopens a form for the current voucher type and id through
    ''' LoadForm.
    ''' </summary>
    Private Sub frmtransaction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape And e.Shift = False Then
                If panelsearch.Visible = True Then
                    panelsearch.Visible = False
                    txtSearch.Focus()
                Else
                    btnClose_Click(sender, e)
                End If
            ElseIf (e.KeyCode = Keys.F12 And e.Shift = False) Then
            ElseIf (e.KeyCode = Keys.F9 And e.Shift = False) Then
                txtSearch.Focus()
            ElseIf (e.KeyCode = Keys.F5 And e.Shift = False) Then
                btnSave_Click(btnSave, e)
            ElseIf (e.KeyCode = Keys.F6 And e.Shift = False) Then
            ElseIf (e.KeyCode = Keys.F8 And e.Shift = False) Then
                btnRefresh_Click(sender, e)
            ElseIf (e.KeyCode = Keys.F3 And e.Shift = False) Then
                btnSearch_Click(sender, e)
            ElseIf (e.KeyCode = Keys.F4 And e.Shift = False) Then
                LoadForm(mytrans.MVchType, False, 0, False, mytrans.MVchTypeID, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
        End Try
    End Sub
    Private Sub frmtransaction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form in the MDI parent's client area, raised 30 pixels. For example, a
        ' 1000x700 client and a 600x500 form give X = 200 and Y = 100 - 30 = 70.
        Dim XOffset1 As Single = (frmMDIParent.ClientSize.Width - Me.Width) / 2
        Dim YOffset1 As Single = (frmMDIParent.ClientSize.Height - Me.Height) / 2 - 30
        Me.SetBounds(XOffset1, YOffset1, Me.Width, Me.Height)
        Me.MdiParent = frmMDIParent
        Me.Icon = frmMDIParent.Icon
        Dim WindStyle As New WindowStyles
        Dim ml As New mylanguage
        Try
            ml.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Public Sub SetWindow(ByVal MVchTypeID)
        ' Resume Next at L0 skips any failing statement and carries on, so a partial failure
        ' leaves the form partly configured instead of aborting.
        On Error GoTo L0
        ' The form stays hidden while it is configured and is shown again once the grid rows and
        ' sizing are set.
        Me.Visible = False
        mytrans.MVchTypeID = MVchTypeID
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        InitSmallGrid()
        Dim LngGridColor As Integer
        LngGridColor = mytrans.StrgridColor
        ' Numbering mode 0 or below locks the voucher number and prefix. Modes 1 and 2 unlock
        ' them. Mode 3 and higher values leave them as they are.
        Select Case mytrans.Numberingmode
            Case Is <= 0
                txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
            Case 1
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            Case 2
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            Case 3
        End Select
        Me.cmbCostCentre.Visible = DCSApp.BlnCostCentre
        Me.lblCostcentre.Visible = DCSApp.BlnCostCentre
        Me.txtNarration.Visible = mytrans.BLNSHOWBILLNARRATION
        Me.lblNarration.Visible = mytrans.BLNSHOWBILLNARRATION

        ' These two lines run after the setting-based ones, so narration ends up visible in every
        ' case.
        Me.txtNarration.Visible = True
        Me.lblNarration.Visible = True

        Me.Text = mytrans.MVchType
        ' strPrimaryCCIDS is appended straight after "where 1=1", so it must be empty or begin
        ' with an AND clause.
        loadcontrol(Me.cmbCostCentre, "select CCID,CCName from tblCostCentre where 1=1" & mytrans.strPrimaryCCIDS & " Order by CCName", False, False, False, False)
        loadcontrol(Me.cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)

        btn3.Visible = False
        btn4.Visible = False
        btn5.Visible = False

        btn2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btn2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        If DCSApp.IntTaxmodeNONEVATGST = 0 Then
            mytrans.blnCalcTaxableAmount = False
            mytrans.blnCalcNonTaxableAmount = False
            mytrans.blnCalcTaxableAmount = False
        End If

        Dim BlnTax As Boolean = Nothing
        If DCSApp.IntTaxmodeNONEVATGST = 1 Or DCSApp.IntTaxmodeNONEVATGST = 0 Then
            BlnTax = False
        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
            BlnTax = True
        End If

        rs.Open("Select * from vwstockQty where iTEMid= 1 ")
        ' Row indexes 2, 3, 6, 7 and 8 are Batch, Expiry, UNIT, TaxPer and RateInclusive in
        ' InitSmallGrid's order. Reordering those rows would toggle the wrong fields.
        dgvItemMaster.Rows(2).Visible = DCSApp.blnBatchCode
        dgvItemMaster.Rows(6).Visible = DCSApp.blnunit
        dgvItemMaster.Rows(7).Visible = DCSApp.IntTaxmodeNONEVATGST <> 0
        dgvItemMaster.Rows(8).Visible = DCSApp.IntTaxmodeNONEVATGST <> 0
        dgvItemMaster.Rows(3).Visible = DCSApp.BlnExpiry

        dgvItemMaster.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        mytrans.BlnEditMode = False
        Me.Visible = True

        ' bind loads the ItemCode autocomplete list before BindSubwindow builds the search grid.
        bind()

        Dim cn As New sqlControl
        Dim myrs As New sqlControl
        Dim strVchTypes As String
        Dim blnUnselect As Boolean = True
        Dim cmd As New SqlClient.SqlCommand

        Dim DT As DataTable = rs.readbind("sp_readledger")
        Dim Ledger As New AutoCompleteStringCollection()

        For INDEX As Integer = 0 To DT.Rows.Count - 1
            Ledger.Add(DT.Rows(INDEX)("LaliasName").ToString)
        Next

        BindSubwindow()
        strVchTypes = ""

        ' The parent voucher type decides which master and detail tables the form works against,
        ' and 88 maps to the batch-shift tables. Types 7 to 13 and 16 leave the names as they
        ' were.
        Select Case mytrans.MParentVchTypeID
            Case 1, 3
                StrMastertableName = "tblSales"
                StrDetailTableName = "tblSalesItem"
                strVchTypes &= " and isBarcode<>1"
            Case 2, 4
                StrMastertableName = "tblPurchase"
                StrDetailTableName = "tblPurchaseItem"
            Case 5, 6, 17, 1005
                StrMastertableName = "tblStockJournal"
                StrDetailTableName = "tblStockJournalItem"
                If mytrans.MParentVchTypeID = 1005 Then
                Else
                    strVchTypes &= " and isBarcode<>1"
                End If
            Case 14, 15
                StrMastertableName = "tblOrder"
                StrDetailTableName = "tblOrderItem"
            Case 88
                StrMastertableName = "tblBatchShift"
                StrDetailTableName = "tblBatchShiftItem"
            Case 7
            Case 8
            Case 9
            Case 10
            Case 11
            Case 12
            Case 13
            Case 16
        End Select
        txtSearch.BackColor = Color.White

        ' Exit Sub keeps normal flow from falling into the error label.
        Exit Sub
L0:
        Resume Next
    End Sub
    ''' <summary>
    ''' Prepares the smart-search query and binds it to dgvSubMenu. The query is uppercased and its
    ''' "select ItemCode" opening is rewritten so ItemStockID comes first as ID. A query that does
    ''' not start that way lacks the ID column and triggers the warning.
    ''' </summary>
    Private Sub BindSubwindow()
        Try
            If mytrans.strsmartsearchQuery = "" Then
                mytrans.strsmartsearchQuery = " select ItemCode,ItemName,MRP, (cast(ItemCode as varchar(50)) + cast(ItemName as varchar(50)) + cast(MRP as varchar(50))) AS Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
            End If
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select ItemCode".ToUpper, "Select ItemStockID as ID,ItemCode")

            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID as".ToUpper) = 0 Then
                MsgBox("Query not working")
            End If
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("Anywhere", "ANYWHERE")
            bsdata.Open(mytrans.strsmartsearchQuery)
            ' An empty result falls back to the fixed vwsmartSearch query, which already carries
            ' the ID column.
            If bsdata.RecordCount = 0 Then
                mytrans.strsmartsearchQuery = " select ItemStockID as ID, ItemCode,ItemName,MRP, (cast(ItemCode as varchar(50)) + cast(ItemName as varchar(50)) + cast(MRP as varchar(50))) AS Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,MRP,ItemId,itemStockID"
                bsdata.Open(mytrans.strsmartsearchQuery)
            End If
            ' The check is case-insensitive, so any QTY column in the query flags the search
            ' window for refreshing.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "QTY", CompareMethod.Text) > 0 Then
                BlnrefreshItemSearchWindow = True
            End If
            ' Search criteria come from splitting the query on commas. Segments without a space
            ' are added as criteria, and the loop stops at the first spaced segment containing
            ' FROM. With the default query this gives AnyWhere, ItemCode, ITEMNAME, MRP and
            ' ITEMID.
            Dim aryFields() As String = mytrans.strsmartsearchQuery.Split(",")
            cboSearchType.Items.Clear()
            cboSearchType.Items.Add("AnyWhere")
            Dim dgvStyle As WindowStyles
            For i As Integer = 0 To UBound(aryFields) - 1
                If InStr(aryFields(i), " ") = 0 Then
                    cboSearchType.Items.Add(aryFields(i))
                Else
                    If InStr(aryFields(i).ToUpper, "FROM") > 0 Then
                        Exit For
                    End If
                End If
            Next
            If cboSearchType.Items.Count > 0 Then cboSearchType.SelectedIndex = 0
            ' A configured default criterion replaces the AnyWhere preselection.
            If mytrans.defaultcriteria <> "" Then cboSearchType.Text = mytrans.defaultcriteria
            dgvSubMenu.DataSource = bsdata.bsData
            ' Starting at 1 leaves column 0, the ID, untouched. The Anywhere and id columns are
            ' hidden but stay bound for filtering and selection.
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
            panelsearch.BackColor = dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor
            dgvStyle = New WindowStyles
            dgvStyle.GridDefaultsStyle2(dgvSubMenu)
        Catch ex As Exception
            MsgBox("SubwindowBinding " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Fills txtSearch's suggestion list with every ItemCode returned by sp_read. The ledger alias
    ''' list is built here but never attached to a control.
    ''' </summary>
    Private Sub bind()
        Dim DT As DataTable = rs.readbind("sp_read")
        Dim MauCol As New AutoCompleteStringCollection()

        For INDEX As Integer = 0 To DT.Rows.Count - 1
            MauCol.Add(DT.Rows(INDEX)("ItemCode").ToString)
        Next

        'Binding To Textbox
        txtSearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtSearch.AutoCompleteCustomSource = MauCol
        txtSearch.AutoCompleteMode = AutoCompleteMode.Suggest

        Dim DT1 As DataTable = rs.readbind("sp_readledger")

        Dim Ledger As New AutoCompleteStringCollection()

        For INDEX As Integer = 0 To DT1.Rows.Count - 1
            Ledger.Add(DT1.Rows(INDEX)("LaliasName").ToString)
        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the two-column item grid. Column 0 holds the labels and the hidden column 1 holds
    ''' the values. Its fourteen rows have fixed positions that SetWindow and btnFill index by
    ''' number. Clearing first keeps repeated calls from appending duplicate rows.
    ''' </summary>
    Private Sub InitSmallGrid()
        Try
            dgvItemMaster.Rows.Clear()
            dgvItemMaster.ColumnCount = 2
            Dim column As DataGridViewColumn
            column = dgvItemMaster.Columns(0)
            column.Name = "Values"
            column.Width = 150
            dgvItemMaster.Columns(1).Visible = False
            dgvItemMaster.ColumnHeadersVisible = False
            dgvItemMaster.Rows.Add({"ItemName"})
            dgvItemMaster.Rows.Add({"Itemcode"})
            dgvItemMaster.Rows.Add({"Batch"})
            dgvItemMaster.Rows.Add({"Expiry"})
            dgvItemMaster.Rows.Add({"SRate"})
            dgvItemMaster.Rows.Add({"MRP"})
            dgvItemMaster.Rows.Add({"UNIT"})
            dgvItemMaster.Rows.Add({"TaxPer"})
            dgvItemMaster.Rows.Add({"RateInclusive"})
            dgvItemMaster.Rows.Add({"CRate"})
            dgvItemMaster.Rows.Add({"PRate"})
            dgvItemMaster.Rows.Add({"UNITID"})
            dgvItemMaster.Rows.Add({"CessPer"})
            dgvItemMaster.Rows.Add({"CompCessPer"})

            ' UNITID, PRate and CRate are hidden from view but keep their values for code that
            ' reads them by index.
            dgvItemMaster.Rows(11).Visible = False
            dgvItemMaster.Rows(10).Visible = False
            dgvItemMaster.Rows(9).Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


End Class
