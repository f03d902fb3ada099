' Handles the voucher type settings window: per-parent-type search field lists, item grid column
' widths, colour choices, setting pages, print format copying, voucher renumbering and e-invoice
' credentials. The parent type chosen in cboParentVchType steers most of it. Its id picks the
' search fields, grid columns, visible pages and the table to renumber. The virtua search grid and
' the width grid are filled from fixed lists, then overlaid with stored strings and joined back
' into strings when saved. The colour picker shares ColorTarget and blnShowingColor between the
' label clicked and the combo's events.
Imports System.Reflection

Partial Public Class frmVouchertype
    Inherits System.Windows.Forms.Form

    ''' <summary>The label whose colour the colour picker sets.</summary>
    Private ColorTarget As Label
    ''' <summary>True while the picker shows the target's colour, which is not a choice.</summary>
    Private blnShowingColor As Boolean

    Public Sub New()
        InitializeComponent()
        ' cn and rs are shared by the form's methods; cn later stores the e-invoice credentials.
        cn = New sqlControl
        rs = New sqlControl
    End Sub

#Region "Settings read and written by Loadwindow and btnSave"

    ''' <summary>
    ''' Fills the virtua search grid with the search fields of the parent type: field name and
    ''' visibility, "Anywhere" always last. SearchSQLSettings (as GetSearchSQLSettings writes it,
    ''' "Field=1;Field=0;...") gives the order and visibility; fields it lacks follow unchecked.
    ''' </summary>
    Private Sub FillVirtuaSearchGridConfig(ByVal IntPVchTypeId As Integer, ByVal SearchSQLSettings As Object)
        ' Example for a ledger parent (7 to 10) with settings
        ' "LedgerName=1;LedgerCode=0;Foo=1;Anywhere=0": LedgerName is checked and LedgerCode
        ' unchecked, in that order. Foo is skipped because it is not a field of the type. The
        ' other twelve fields follow unchecked, then Anywhere unchecked.
        Try
            ' A copy of the field list is made so matched fields can be removed; whatever is left
            ' is appended unchecked.
            Dim fields As New List(Of String)(SearchFields(IntPVchTypeId))
            DGVConfig.Rows.Clear()
            Dim blnAnywhere As Boolean = True
            ' Appending "" turns a Nothing or DBNull setting into an empty string, so a type with
            ' no stored settings takes the first branch.
            Dim strSettings As String = SearchSQLSettings & ""
            If Trim(strSettings) = "" Then
                For Each f As String In fields
                    ' With nothing stored, every field starts visible, and Anywhere stays True.
                    DGVConfig.Rows.Add(f, True)
                Next
            Else
                For Each part As String In Split(strSettings, ";")
                    Dim kv() As String = Split(part, "=")
                    If kv(0).Trim = "" Then Continue For
                    ' A part without "=" (UBound 0) or with any value but 1 counts as hidden.
                    Dim blnShow As Boolean = UBound(kv) > 0 AndAlso Val(kv(1)) = 1
                    If kv(0).Trim.ToUpper = "ANYWHERE" Then
                        blnAnywhere = blnShow
                    Else
                        ' The match ignores case and surrounding spaces, so "ledgername" still
                        ' finds LedgerName.
                        Dim i As Integer = fields.FindIndex(Function(x) x.ToUpper = kv(0).Trim.ToUpper)
                        If i >= 0 Then
                            DGVConfig.Rows.Add(fields(i), blnShow)
                            ' Removing the match means a field named twice keeps only its first
                            ' place and flag; later repeats find nothing.
                            fields.RemoveAt(i)
                        End If
                    End If
                Next
                For Each f As String In fields
                    DGVConfig.Rows.Add(f, False)
                Next
            End If
            ' Anywhere is added after every other row, whatever its position was in the stored
            ' string.
            DGVConfig.Rows.Add("Anywhere", blnAnywhere)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>The columns of the smart search view of a parent type (ledgers for 7 to 10, items otherwise).</summary>
    Private Function SearchFields(ByVal IntPVchTypeId As Integer) As String()
        Select Case IntPVchTypeId
            ' Account voucher parents 7 to 10 search ledgers; every other id, including 0 when no
            ' parent is chosen, searches items.
            Case 7, 8, 9, 10
                Return {"LedgerCode", "LedgerName", "LedgerNameUnicode", "LedgerAliasNameUnicode", "ContactPerson", "AccountGroup",
                        "Address", "Phone", "Fax", "Area", "MobileNo", "EmailAddress", "StateCode", "State"}
            Case Else
                Return {"ItemCode", "ItemName", "BatchUnique", "ItemCodeUniCode", "ItemNameUniCode", "PLUNo", "Unit", "MRP",
                        "Srate1", "Srate2", "Rack", "Expirydate", "Qty", "Crate", "Prate"}
        End Select
    End Function

    ''' <summary>The virtua search grid as "Field=1;Field=0;...;Anywhere=1", in grid order.</summary>
    Private Function GetSearchSQLSettings() As String
        Dim parts As New List(Of String)
        For Each row As DataGridViewRow In DGVConfig.Rows
            ' The Anywhere row is a normal grid row, so it is written too, at its grid position.
            If row.IsNewRow OrElse row.Cells(0).Value Is Nothing Then Continue For
            ' Single quotes are doubled so the string can sit inside a quoted SQL literal. An
            ' empty checkbox cell counts as 0.
            parts.Add(Replace(row.Cells(0).Value.ToString, "'", "''") & "=" & IIf(CBool(IIf(row.Cells(1).Value Is Nothing, False, row.Cells(1).Value)), 1, 0))
        Next
        Return String.Join(";", parts)
    End Function

    ''' <summary>
    ''' Checks the account group nodes whose ids are in the comma list (as GetallCheckedNodes
    ''' writes it; node names are "idKEY"), at every depth.
    ''' </summary>
    Private Sub SETNodeCHECK(ByVal strIDs As String, ByVal Nodes As TreeNodeCollection)
        ' Example: "3,12," splits into "3", "12" and "". The empty entry is skipped by the test
        ' below, so it never matches a node.
        Dim ids() As String = Split(strIDs, ",")
        For Each node As TreeNode In Nodes
            ' A node named "12KEY" yields id "12". The name is upper-cased first, so "12key" works
            ' too.
            Dim id As String = Replace(node.Name.ToUpper, "KEY", "")
            ' Nodes are only checked here, never cleared, so earlier checks stay unless the tree
            ' was reset beforehand.
            If Array.Exists(ids, Function(x) x.Trim <> "" AndAlso x.Trim = id) Then node.Checked = True
            ' Recursion reaches child groups at any depth.
            If node.Nodes.Count > 0 Then SETNodeCHECK(strIDs, node.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' A voucher type without print formats of its own gets copies of its parent type's. True when
    ''' formats were copied, so the print lists are filled again.
    ''' </summary>
    Private Function CheckNCreateprintFormatsReturntrueifneedsRefill(ByVal VchtypeID As Long, ByVal ParentVchTypeID As Long) As Boolean
        Try
            ' No copy is made for a type that is its own parent, or when either id is 0.
            If VchtypeID = ParentVchTypeID Or VchtypeID = 0 Or ParentVchTypeID = 0 Then Return False
            Dim rsPrint As New sqlControl
            rsPrint.AddParam("@VchTypeID", VchtypeID)
            rsPrint.Open("select count(*) as Cnt from tblReportXML where vchtypeID=@VchTypeID")
            ' Formats the type already has are kept untouched.
            If Val(rsPrint("Cnt") & "") > 0 Then Return False
            ' The same sqlControl is reused for each statement, with the parameters of that
            ' statement added just before it.
            rsPrint.AddParam("@ParentID", ParentVchTypeID)
            rsPrint.Open("select count(*) as Cnt from tblReportXML where vchtypeID=@ParentID")
            If Val(rsPrint("Cnt") & "") = 0 Then Return False
            rsPrint.AddParam("@VchTypeID", VchtypeID)
            rsPrint.AddParam("@ParentID", ParentVchTypeID)
            ' Every parent row is copied with its report data and layout, and only vchtypeID is
            ' swapped for the child's id.
            rsPrint.Execute("insert into tblReportXML (ReportName,vchtypeID,isBarcode,CharWidthSerialNo,BlnShowSerialNo,blnShowDescription,ReportData,blnDontSplitItemToNextLine,DesignData,NoOfItems,PaperHeight) " &
                            "select ReportName,@VchTypeID,isBarcode,CharWidthSerialNo,BlnShowSerialNo,blnShowDescription,ReportData,blnDontSplitItemToNextLine,DesignData,NoOfItems,PaperHeight from tblReportXML where vchtypeID=@ParentID")
            ' The result is whatever RecordCount reports after the insert. On an exception the
            ' caller gets False, so no refill happens.
            Return rsPrint.RecordCount > 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the setting pages that apply to the parent type and loads its general settings and
    ''' print formats, then opens the first page.
    ''' </summary>
    Private Sub TabDisplay()
        Try
            Dim IntPVchTypeId As Integer = 0
            If cboParentVchType.SelectedIndex >= 0 Then IntPVchTypeId = cboParentVchType.ItemData(cboParentVchType.SelectedIndex)
            ' Ledger parents 7 to 10 have no discount, window field or connected voucher pages.
            ' Any other id, 0 included, shows them.
            Dim blnItems As Boolean = Not (IntPVchTypeId >= 7 And IntPVchTypeId <= 10)
            tlpDiscount.Visible = blnItems
            tlpWindowFields.Visible = blnItems
            tlpConnectedVouchers.Visible = blnItems
            ' Renumbering is offered only when an existing voucher type is open.
            tlpReindex.Visible = MblnEditMode
            TableLayoutPanelDCS6.Visible = (IntPVchTypeId = 1 Or IntPVchTypeId = 3)
            ' General settings load only when a parent is chosen. The first page then opens either
            ' way.
            If IntPVchTypeId > 0 Then LoadGeneralSettings()
            ShowSettingsPage(btngenSettings, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the item grid columns of the voucher window of a parent type with their default
    ''' widths (0 hides a column). Row i stands for grid column i, as the windows read ColwidthStr.
    ''' </summary>
    Private Sub setGridWidth(ByVal IntPVchTypeId As Integer)
        Try
            ' Saving joins every row's width, so the grid has no new-row line.
            DgvColWidth.AllowUserToAddRows = False
            DgvColWidth.Rows.Clear()
            For Each col As String In GridColumns(IntPVchTypeId)
                Dim kv() As String = Split(col, "=")
                ' Example: "SlNo=40" adds a row with name SlNo and width "40". Each list entry has
                ' exactly one "=", so kv(1) always exists.
                DgvColWidth.Rows.Add(kv(0), kv(1))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>The leading item grid columns (name=default width) of each voucher window, in column order.</summary>
    Private Function GridColumns(ByVal IntPVchTypeId As Integer) As String()
        Select Case IntPVchTypeId
            ' Each case lists columns in the order of its voucher window's item grid, since a
            ' width's position is its column. Reordering an entry shifts every width after it.
            Case 2, 5, 6, 1005
                Return {"SlNo=40", "ItemCode=100", "ItemName=200", "Barcode=100", "HSNCODE=100", "Expiry=0", "Unit=0", "SerialNo=1", "Qty=100",
                        "Free=100", "Rate=100", "RateDiscount=100", "GrossAmount=0", "DiscPer=0", "DiscAmt=0", "BillDisc=100", "cRate=100",
                        "CRateWithTax=100", "SRate1Per=100", "SRate1=100", "SRate2Per=100", "SRate2=100", "SRate3Per=100", "SRate3=100",
                        "SRate4Per=100", "SRate4=100", "SRate5Per=100", "SRate5=100", "MRP=100", "Taxable=0", "TaxPer=100", "Tax=100",
                        "IGST=0", "SGST=0", "CGST=0", "NetAmount=100"}
            Case 7, 8, 9, 10
                Return {"SlNo=40", "LedgerCode=100", "LedgerName=200", "Qty=100", "Amount=100", "Taxable=0", "TaxPer=100", "Tax=100",
                        "IGST=0", "SGST=0", "CGST=0", "NetAmount=100"}
            Case 20, 41
                Return {"SlNo=40", "ItemCode=100", "ItemName=200", "Barcode=100", "Expiry=0", "Unit=0", "SerialNo=1", "StockQty=100",
                        "ActualQty=100", "Qty=100", "Rate=100", "MRP=100", "SRate1Per=100", "SRate1=100", "SRate2Per=100", "SRate2=100",
                        "SRate3Per=100", "SRate3=100", "SRate4Per=100", "SRate4=100", "SRate5Per=100", "SRate5=100", "GrossAmount=0",
                        "Taxable=0", "TaxPer=100", "Tax=100", "GST=0", "NetAmount=100"}
            Case Else
                Return {"SlNo=40", "ItemCode=100", "ItemName=200", "Barcode=100", "Expiry=0", "Unit=0", "SerialNo=1", "Qty=100", "Free=100",
                        "Rate=100", "cRate=0", "cRateWithTax=0", "MRP=100", "RateDiscount=0", "GrossAmount=0", "DiscPer=0", "DiscAmt=0",
                        "BillDisc=100", "Taxable=0", "TaxPer=100", "Tax=100", "IGST=0", "SGST=0", "CGST=0", "NetAmount=100"}
        End Select
    End Function

    ''' <summary>Puts the stored widths (ColwidthStr, ";"-separated by column) into the width grid.</summary>
    Private Sub loadgridwidths(ByVal colwidthstr As String)
        Try
            ' An empty or Nothing string leaves the default widths from setGridWidth in place.
            If Trim(colwidthstr & "") = "" Then Exit Sub
            Dim widths() As String = Split(colwidthstr, ";")
            ' Widths are mapped by position and only up to the shorter of the two lists. For
            ' "40;120;250" over twelve rows, the first three rows change, the rest keep their
            ' defaults, and extra stored widths are ignored.
            For i As Integer = 0 To Math.Min(UBound(widths), DgvColWidth.Rows.Count - 1)
                DgvColWidth.Rows(i).Cells(1).Value = widths(i)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the colour picker with the web colours by name: the colours are saved and read back
    ''' by name (Color.Name, Color.FromName).
    ''' </summary>
    Private Sub BindWebColors()
        ' The list is built once, on the first colour click; later clicks reuse it.
        If CmbColor.Items.Count > 0 Then Exit Sub
        ' Every public static Color property of Color is a named colour, so reflection yields the
        ' full named list without a hard-coded table.
        For Each p As PropertyInfo In GetType(Color).GetProperties(BindingFlags.Public Or BindingFlags.Static)
            If p.PropertyType Is GetType(Color) AndAlso p.Name <> "Transparent" Then CmbColor.Items.Add(p.Name)
        Next
    End Sub

#End Region

#Region "Settings pages"

    ''' <summary>Opens a settings page and marks its button.</summary>
    Private Sub ShowSettingsPage(ByVal btn As Button, ByVal intPage As Integer)
        tabVchTYpe.SelectedIndex = intPage
        ' Only two levels are scanned: flpSettings' direct children and their direct children.
        ' Buttons nested deeper are not recoloured.
        For Each tlp As Control In flpSettings.Controls
            For Each b As Control In tlp.Controls
                ' Only the clicked button takes the contrast colour; every other button at that
                ' level goes back to the system colour.
                If TypeOf b Is Button Then b.BackColor = IIf(b Is btn, My.Settings.MyContrastColor, SystemColors.Control)
            Next
        Next
    End Sub

    Private Sub SettingsButton_Click(sender As Object, e As EventArgs) Handles btngenSettings.Click, btnWindowSettings.Click, btnDefaultMasters.Click,
            btnColumnWidth.Click, btnVirtuaSearch.Click, btnDiscount.Click, btnWindowFields.Click, btnConnectedVouchers.Click,
            btnAccountgroups.Click, btnReindex.Click, btnSecondScreen.Click
        ' The position of a button in this array is its tab index, for the first nine pages only.
        Dim pages As Control() = {btngenSettings, btnWindowSettings, btnDefaultMasters, btnColumnWidth, btnVirtuaSearch, btnDiscount,
                                  btnWindowFields, btnConnectedVouchers, btnAccountgroups}
        ' Every handled button is either in the array or one of the two special cases below, so i
        ' never stays -1.
        Dim i As Integer = Array.IndexOf(pages, sender)
        ' The reindex and second screen pages are located by their tab page, since their positions
        ' are not in the array.
        If sender Is btnReindex Then i = tabVchTYpe.TabPages.IndexOf(TabPage12)
        If sender Is btnSecondScreen Then i = tabVchTYpe.TabPages.IndexOf(TabPage11)
        ShowSettingsPage(sender, i)
    End Sub

    Private Sub Buttons_MouseHover(sender As Object, e As EventArgs) Handles BtnClose.MouseHover, btnSave.MouseHover, btnSearch.MouseHover,
            btnReset.MouseHover, btnPOleDisplay.MouseHover, btnTErminalDevice.MouseHover, btnWeighingMachine.MouseHover
        ' The tooltip repeats the button's own text.
        ToolTip1.SetToolTip(sender, CType(sender, Control).Text)
    End Sub

#End Region

#Region "General"

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ' Opens the voucher type search with no starting text.
            ShowSearch(Me, "", "VOUCHERTYPE", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtVchType_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVchType.KeyDown
        ' The Down key opens the same search, seeded with the text typed so far.
        If e.KeyCode = Keys.Down Then ShowSearch(Me, "", "VOUCHERTYPE", 0, txtVchType.Text, "", Date.MinValue, Date.MinValue)
    End Sub

    ''' <summary>A new voucher type takes the lists, pages and widths of the parent type chosen.</summary>
    Private Sub cboParentVchType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboParentVchType.SelectedIndexChanged
        ' In edit mode the stored lists, pages and widths of the open type stay as loaded instead
        ' of being reset to the parent's defaults.
        If cboParentVchType.SelectedIndex < 0 Or MblnEditMode Then Exit Sub
        Dim IntPVchTypeId As Integer = cboParentVchType.ItemData(cboParentVchType.SelectedIndex)
        ' Order matters: the lists and combos are filled first, then TabDisplay shows the pages
        ' and loads general settings, and the width grid is rebuilt last.
        FillDGVConfigANDcboDefaultCriteria(IntPVchTypeId)
        FillVirtualSearchCombos(IntPVchTypeId)
        TabDisplay()
        setGridWidth(IntPVchTypeId)
    End Sub

    Private Sub cboParentVchType_GotFocus(sender As Object, e As EventArgs) Handles cboParentVchType.GotFocus
        ' The list drops down on entry only while the combo is enabled and nothing is chosen yet.
        If cboParentVchType.Enabled And cboParentVchType.SelectedIndex < 0 Then cboParentVchType.DroppedDown = True
    End Sub

    ''' <summary>Typed text selects the parent type of that name.</summary>
    Private Sub cboParentVchType_TextChanged(sender As Object, e As EventArgs) Handles cboParentVchType.TextChanged
        If cboParentVchType.SelectedIndex >= 0 Then Exit Sub
        ' FindStringExact ignores case, so typing a full name in any case selects it. Partial text
        ' selects nothing.
        Dim i As Integer = cboParentVchType.FindStringExact(cboParentVchType.Text)
        If i >= 0 Then cboParentVchType.SelectedIndex = i
    End Sub

    Private Sub cboParentVchType_Validated(sender As Object, e As EventArgs) Handles cboParentVchType.Validated
        ' Text that never matched a parent type is cleared on leaving, so no unmatched name stays
        ' in the box.
        If cboParentVchType.SelectedIndex < 0 And Trim(cboParentVchType.Text) <> "" Then
            MsgBox("Please Select Parent Vchtype", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            cboParentVchType.Text = ""
        End If
    End Sub

    ''' <summary>Takes every setting of the parent type into the voucher type being created.</summary>
    Private Sub btnInherit_Click(sender As Object, e As EventArgs) Handles btnInherit.Click
        Try
            If cboParentVchType.SelectedIndex < 0 Then
                MsgBox("Please Select Parent Vchtype", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            ' Loadwindow overwrites the whole form with the parent's settings. The edit flag, the
            ' type's id in the Tag, its name and its prefix are saved first and put back after, so
            ' the save still targets this voucher type.
            Dim blnEdit As Boolean = MblnEditMode
            Dim strName As String = txtVchType.Text, tag As Object = txtVchType.Tag, strPrefix As String = txtPrefix.Text
            Loadwindow(True, cboParentVchType.ItemData(cboParentVchType.SelectedIndex))
            MblnEditMode = blnEdit
            txtVchType.Tag = tag
            txtVchType.Text = strName
            txtPrefix.Text = strPrefix
            txtVchType.Enabled = True
            ' In edit mode the parent cannot be changed after inheriting; a new type may still
            ' choose another.
            cboParentVchType.Enabled = Not blnEdit
            Me.Text = "Voucher Type [" & strName & "] "
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtPrefix_LostFocus(sender As Object, e As EventArgs) Handles txtPrefix.LostFocus
        txtPrefix.Text = Trim(txtPrefix.Text)
    End Sub

    Private Sub txtSortOrder_TextChanged(sender As Object, e As EventArgs) Handles txtSortOrder.TextChanged, txtRoundOffBlock.TextChanged
        Dim txt As TextBox = sender
        ' Non-numeric text is replaced by its leading number: "12a" becomes "12" and "abc" becomes
        ' "0". Setting Text raises this handler again, but the new text is numeric, so it stops.
        If txt.Text <> "" AndAlso Not IsNumeric(txt.Text) Then txt.Text = Val(txt.Text).ToString
    End Sub

    ''' <summary>Touch and advanced mode has its own settings and sub window sort order.</summary>
    Private Sub chkTouchMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkTouchMode.CheckedChanged
        lblTouchSettings.Visible = chkTouchMode.Checked
        chkLstTochSettings.Visible = chkTouchMode.Checked
        lblMMRPSubwindow.Visible = chkTouchMode.Checked
        cmbMMRPSortOrder.Visible = chkTouchMode.Checked
    End Sub

    Private Sub txtCounterBilling_TextChanged(sender As Object, e As EventArgs) Handles txtCounterBilling.TextChanged
        ToolTip1.SetToolTip(txtCounterBilling, txtCounterBilling.Text)
    End Sub

#End Region

#Region "Default masters and discounts"

    ''' <summary>A card payment needs its bank; other modes may keep one.</summary>
    Private Sub CboMOP_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CboMOP.Validating
        ' The mode is compared upper-cased, so "Card" matches. Only an empty bank choice is
        ' filled, with the first bank, and the check never blocks leaving the combo.
        If CboMOP.Text.ToUpper = "CARD" And cboDefaultCardBank.SelectedIndex < 0 And cboDefaultCardBank.Items.Count > 0 Then
            cboDefaultCardBank.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>A locked price list needs one chosen.</summary>
    Private Sub TgsBlnPricelist_CheckedChanged(sender As Object, e As EventArgs) Handles TgsBlnPricelist.CheckedChanged
        If TgsBlnPricelist.Checked And cboPriceList.SelectedIndex < 0 Then
            MsgBox("Please Select pricelist", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            ' Unchecking raises CheckedChanged again, but the test is then false, so no second
            ' message appears.
            TgsBlnPricelist.Checked = False
        End If
    End Sub

    Private Sub TGSBillWiseDiscount_CheckedChanged(sender As Object, e As EventArgs) Handles TGSBillWiseDiscount.CheckedChanged
        ' Amount-wise or percentage-wise choice and auto fill only make sense while bill-wise
        ' discount is on.
        optBillDiscAmtWise.Enabled = TGSBillWiseDiscount.Checked
        optBillDiscPerWise.Enabled = TGSBillWiseDiscount.Checked
        cboBillDiscAutoFill.Enabled = TGSBillWiseDiscount.Checked
    End Sub

    ''' <summary>The item discount source applies to item-wise percentage discounts only.</summary>
    Private Sub TgsItemWiseDiscount_CheckedChanged(sender As Object, e As EventArgs) Handles TgsItemWisePercentageDiscount.CheckedChanged, TgsItemWiseAmountDiscount.CheckedChanged
        ' Both toggles run this handler, but only the percentage toggle decides visibility.
        LblItemDiscountFrom.Visible = TgsItemWisePercentageDiscount.Checked
        cmbItemDiscountFrom.Visible = TgsItemWisePercentageDiscount.Checked
    End Sub

    ''' <summary>The round-off block is used by the rounding modes; None and Manual have none.</summary>
    Private Sub cboRoundoff_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRoundoff.SelectedIndexChanged
        ' Only indices 1, 2 and 3 enable the block. Index 0, index 4 and beyond, and no selection
        ' (-1) disable it.
        txtRoundOffBlock.Enabled = cboRoundoff.SelectedIndex > 0 And cboRoundoff.SelectedIndex < 4
    End Sub

    ''' <summary>The tooltip tells what the negative balance choice does.</summary>
    Private Sub cboNegative_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNegative.SelectedIndexChanged
        If cboNegative.SelectedIndex < 0 Then Exit Sub
        ToolTip1.SetToolTip(cboNegative, "Negative balance: " & cboNegative.Text)
    End Sub

    ''' <summary>Opens the device set-up of this voucher type for this computer.</summary>
    Private Sub DeviceButtons_Click(sender As Object, e As EventArgs) Handles btnTErminalDevice.Click, btnWeighingMachine.Click, btnPOleDisplay.Click
        Try
            ' The Tag holds the saved type's id. 0 means the type has not been saved, and device
            ' set-up needs an id.
            If Val(txtVchType.Tag) = 0 Then
                MsgBox("Please save the voucher type first.", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            Dim frm As New frmDeviceIntegration
            frm.MdiParent = Me.MdiParent
            ' The window is shown before loadwindow gets the type id and the button's text, which
            ' names the device kind.
            frm.Show()
            frm.loadwindow(Val(txtVchType.Tag), CType(sender, Button).Text, "")
            frm.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "Grid colours and widths"

    Private Sub ColorLabel_Click(sender As Object, e As EventArgs) Handles LblShowGridColor.Click, LblShowHeaderGrid.Click, lblselectedRowColor.Click,
            lblHeaderfontColor.Click, lblshowbackcolor.Click, lblAlternateCellcolor.Click, lblGridCellColor.Click, lblFontColor.Click,
            lblWindowBackColor.Click, lblContrastBackColor.Click
        ' The clicked label is remembered so the later combo choice knows which colour to change.
        ColorTarget = sender
        BindWebColors()
        panelColorPicker.Visible = True
        CmbColor.Visible = True
        panelColorPicker.BringToFront()
        ' Focusing the combo runs CmbColor_GotFocus, which selects the label's current colour and
        ' opens the list.
        CmbColor.Focus()
    End Sub

    Private Sub CmbColor_GotFocus(sender As Object, e As EventArgs) Handles CmbColor.GotFocus
        ' The flag stops SelectedIndexChanged from treating this preselection as a choice, which
        ' would apply it and close the picker at once.
        blnShowingColor = True
        ' An unnamed colour's Name is its hex ARGB value, which is not in the list, so the
        ' selection clears to -1.
        If ColorTarget IsNot Nothing Then CmbColor.SelectedIndex = CmbColor.FindStringExact(ColorTarget.BackColor.Name)
        blnShowingColor = False
        CmbColor.DroppedDown = True
    End Sub

    Private Sub CmbColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbColor.SelectedIndexChanged
        If ColorTarget Is Nothing Or CmbColor.SelectedIndex < 0 Or blnShowingColor Then Exit Sub
        ColorTarget.BackColor = Color.FromName(CmbColor.Text)
        ' The label shows the colour's name as its text as well as its back colour.
        ColorTarget.Text = CmbColor.Text
        panelColorPicker.Visible = False
        CmbColor.Visible = False
    End Sub

    ''' <summary>
    ''' Both Click and CheckedChanged run this, so the panel state follows the toggle either way.
    ''' </summary>
    Private Sub tgsEnableCustColor_CheckedChanged(sender As Object, e As EventArgs) Handles tgsEnableCustColor.CheckedChanged, tgsEnableCustColor.Click
        PanelColorSetting.Enabled = tgsEnableCustColor.Checked
        ' Turning custom colours off also hides an open picker.
        If Not tgsEnableCustColor.Checked Then panelColorPicker.Visible = False
    End Sub

    ''' <summary>The window's default widths again.</summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' The stored widths in the grid are replaced by the defaults of the chosen parent. Nothing
        ' happens without a parent.
        If cboParentVchType.SelectedIndex >= 0 Then setGridWidth(cboParentVchType.ItemData(cboParentVchType.SelectedIndex))
    End Sub

#End Region

#Region "Virtua search"

    Private Sub DGVConfig_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVConfig.CellContentClick
        ' A checkbox edit is committed at once, so the cell value is current without leaving the
        ' cell.
        If e.ColumnIndex = 1 Then DGVConfig.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>A field row is dragged up or down to change its place in the search; Anywhere stays last.</summary>
    Private Sub DGVConfig_MouseDown(sender As Object, e As MouseEventArgs) Handles DGVConfig.MouseDown
        fromIndex = DGVConfig.HitTest(e.X, e.Y).RowIndex
        ' A drag can start only from column 0 of a row other than the last grid row.
        If fromIndex >= 0 And fromIndex < DGVConfig.Rows.Count - 1 And DGVConfig.HitTest(e.X, e.Y).ColumnIndex = 0 Then
            Dim dragSize As Size = SystemInformation.DragSize
            ' The rectangle is the system drag size centred on the press point; the drag starts
            ' once the pointer leaves it.
            dragRect = New Rectangle(New Point(e.X - dragSize.Width \ 2, e.Y - dragSize.Height \ 2), dragSize)
        Else
            ' An empty rectangle marks that no drag may start from this press.
            dragRect = Rectangle.Empty
        End If
    End Sub

    Private Sub DGVConfig_MouseMove(sender As Object, e As MouseEventArgs) Handles DGVConfig.MouseMove
        ' The left button must still be down, so a plain click never starts a drag.
        If (e.Button And MouseButtons.Left) = MouseButtons.Left AndAlso dragRect <> Rectangle.Empty AndAlso Not dragRect.Contains(e.X, e.Y) Then
            DGVConfig.DoDragDrop(DGVConfig.Rows(fromIndex), DragDropEffects.Move)
        End If
    End Sub

    Private Sub DGVConfig_DragOver(sender As Object, e As DragEventArgs) Handles DGVConfig.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub DGVConfig_DragDrop(sender As Object, e As DragEventArgs) Handles DGVConfig.DragDrop
        ' Drop coordinates come in screen space and are converted to the grid's client space
        ' before the hit test.
        Dim p As Point = DGVConfig.PointToClient(New Point(e.X, e.Y))
        dragIndex = DGVConfig.HitTest(p.X, p.Y).RowIndex
        ' A drop on the last row, outside any row, or back on the row it came from changes
        ' nothing.
        If e.Effect <> DragDropEffects.Move Or dragIndex < 0 Or dragIndex >= DGVConfig.Rows.Count - 1 Or dragIndex = fromIndex Then Exit Sub
        Dim row As DataGridViewRow = DGVConfig.Rows(fromIndex)
        ' The row is removed and then inserted at the target index. Example: a row dragged from 2
        ' to 5 ends at index 5, with rows 3 to 5 moving up one.
        DGVConfig.Rows.RemoveAt(fromIndex)
        DGVConfig.Rows.Insert(dragIndex, row)
        dragRect = Rectangle.Empty
    End Sub

    ''' <summary>An own search query replaces the one built from the grid.</summary>
    Private Sub chkAdvanceSmart_Click(sender As Object, e As EventArgs) Handles chkAdvanceSmart.Click
        txtSmartSql.Enabled = chkAdvanceSmart.Checked
        If chkAdvanceSmart.Checked Then txtSmartSql.Focus()
    End Sub

#End Region

#Region "General settings grid and connected vouchers"

    Private Sub DvgGeneralSetting_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DvgGeneralSetting.CellContentClick
        ' Columns from index 2 on are committed at once so a click takes effect immediately.
        If e.ColumnIndex >= 2 Then DvgGeneralSetting.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>Shows the settings whose description holds the text typed.</summary>
    Private Sub txtProperty_TextChanged(sender As Object, e As EventArgs) Handles txtProperty.TextChanged
        Dim strFind As String = Trim(txtProperty.Text).ToUpper
        ' The current cell is cleared first, because a DataGridView cannot hide the row holding
        ' it.
        DvgGeneralSetting.CurrentCell = Nothing
        For Each row As DataGridViewRow In DvgGeneralSetting.Rows
            ' The match is on column 1, ignoring case; empty text shows every row.
            row.Visible = strFind = "" OrElse (row.Cells(1).Value & "").ToString.ToUpper.Contains(strFind)
        Next
    End Sub

    ''' <summary>The order types linked are listed in the tooltip.</summary>
    Private Sub LstOrderVoucherType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstOrderVoucherType.SelectedIndexChanged
        ToolTip1.SetToolTip(LstOrderVoucherType, LstOrderVoucherType.GetCheckedItemString())
    End Sub

#End Region

#Region "Reindex and e-invoice"

    ''' <summary>
    ''' Numbers the vouchers of this type dated within the range again, in date order, from the
    ''' starting number: AutoNum, sortNumber and InvNo (prefix and number).
    ''' </summary>
    Private Sub Reindex_Click(sender As Object, e As EventArgs) Handles Button1.Click, btnresetVchNo.Click
        Try
            Dim VchTypeId As Long = Val(txtVchType.Tag)
            ' Renumbering needs a saved type (nonzero Tag) and a chosen parent.
            If VchTypeId = 0 Or cboParentVchType.SelectedIndex < 0 Then Exit Sub
            If Val(txtStartingInvNo.Text) <= 0 Then
                MsgBox("Please enter the starting number.", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                Exit Sub
            End If
            Dim strTable As String
            ' The parent type picks the voucher table: 2 and 4 purchases, 7 to 10 accounts, 14 and
            ' 15 orders, 5, 6 and 16 stock journals, 20 and 41 repacking, anything else sales.
            Select Case cboParentVchType.ItemData(cboParentVchType.SelectedIndex)
                Case 2, 4 : strTable = "tblPurchase"
                Case 7, 8, 9, 10 : strTable = "tblAccVoucher"
                Case 14, 15 : strTable = "tblOrder"
                Case 5, 6, 16 : strTable = "tblStockJournal"
                Case 20, 41 : strTable = "tblRepacking"
                Case Else : strTable = "tblSales"
            End Select
            If MsgBox("Voucher numbers of " & txtVchType.Text & " from " & dtpfrom.Value.ToString("dd/MMM/yyyy") & " to " & dtpto.Value.ToString("dd/MMM/yyyy") & " will be renumbered. Continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim rsInv As New sqlControl
            rsInv.AddParam("@VchTypeID", VchTypeId)
            rsInv.AddParam("@From", dtpfrom.Value.Date)
            rsInv.AddParam("@To", dtpto.Value.Date)
            ' Vouchers are read in date order, ties broken by their old AutoNum and then InvID, so
            ' the new numbers keep that order.
            rsInv.Open("select InvID, isnull(Prefix,'') as Prefix from " & strTable & " where VchTypeID=@VchTypeID and InvDate>=@From and InvDate<=@To order by InvDate, AutoNum, InvID")
            ' Example: start 100 and three vouchers with prefix "S" get AutoNum 100, 101 and 102
            ' and InvNo "S100", "S101" and "S102".
            Dim lngNo As Long = Val(txtStartingInvNo.Text)
            Dim rsUpd As New sqlControl
            Me.Cursor = Cursors.WaitCursor
            Do While Not rsInv.eof
                rsUpd.AddParam("@No", lngNo)
                rsUpd.AddParam("@InvNo", rsInv("Prefix") & lngNo)
                rsUpd.AddParam("@InvID", rsInv("InvID"))
                ' Each voucher is updated on its own by InvID; the three numbers always move
                ' together.
                rsUpd.Execute("update " & strTable & " set AutoNum=@No, sortNumber=@No, InvNo=@InvNo where InvID=@InvID")
                lngNo += 1
                rsInv.MoveNext()
            Loop
            Me.Cursor = Cursors.Default
            ' lngNo ends one past the last number used, so the difference from the start is the
            ' count. In the example, 103 - 100 reports 3.
            MsgBox(lngNo - Val(txtStartingInvNo.Text) & " vouchers renumbered.", MsgBoxStyle.Information, My.Settings.MainProductName)
        Catch ex As Exception
            ' The wait cursor is restored on failure as well. Rows updated before the failure keep
            ' their new numbers.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub chkAutomaticUploadEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutomaticUploadEnabled.CheckedChanged
        ' All upload fields and the credential button are enabled only while automatic upload is
        ' on.
        For Each c As Control In {txteinvoiceUrl, txteinvoiceusername, txteinvoicepassword, txteinvoicecredentials, txtgspappid, txtgspapppwd, btngeneratecredential}
            c.Enabled = chkAutomaticUploadEnabled.Checked
        Next
    End Sub

    ''' <summary>Stores the e-invoice upload credentials with the company.</summary>
    Private Sub btngeneratecredential_Click(sender As Object, e As EventArgs) Handles btngeneratecredential.Click
        Try
            cn.AddParam("@Url", Trim(txteinvoiceUrl.Text))
            cn.AddParam("@User", Trim(txteinvoiceusername.Text))
            cn.AddParam("@Pwd", Trim(txteinvoicepassword.Text))
            cn.AddParam("@Cred", Trim(txteinvoicecredentials.Text))
            ' With no where clause, the values are written to every row of tblCompanyMaster.
            cn.Execute("update tblCompanyMaster set einvoiceurl=@Url, einvoiceusername=@User, einvoicepassword=@Pwd, einvoicecredential=@Cred")
            MsgBox("Credentials saved.", MsgBoxStyle.Information, My.Settings.MainProductName)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

End Class
