' Builds the tax statements of a reporting window and exports the GSTR-1 return as JSON. The load
' fills the statement list, the cost-centre and voucher-type filter lists and a date range;
' RefreshAccountingVoucher maps a statement name to a tab and a fill routine and remembers the
' name in MStrDisplayType, so table changes and later refreshes repeat it. The VAT fills read
' sales and purchase totals through VatTotals into a styled grid, clearing
' mblnReportLoadingComplete while they run and setting it at the end. The JSON export requires
' that flag to be set and reads its figures back from the GSTR-1 grids.
Imports Newtonsoft.Json

Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

#Region "Window"
    Private Sub frmTaxReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The window takes the main MDI window's icon.
            Me.Icon = frmMDIParent.Icon
            ' The GST statements; VATREPORTGST replaces them with the VAT report.
            dgvSettings.Rows.Clear()
            For Each strReport As String In New String() {"GSTR1 Report", "GSTR2 Report", "GSTR3B Report", "TaxSplitSummary", "TaxSplitDetail"}
                dgvSettings.Rows.Add(strReport)
            Next
            dgvSettings.AllowUserToAddRows = False
            ' These two checked lists are the cost-centre and voucher-type filters that VatTotals
            ' reads.
            loadcontrol(LstCostCentre, "Select CCID,CCName from tblCostCentre order by CCName", False, False, True, False)
            loadcontrol(LstVchtype, "Select VchTypeID,VchType from tblVchType where ParentID in (1,2,3,4,44) order by VchType", False, False, True, False)
            ' The period runs from the first of the application date's month to the application
            ' date itself.
            dtpfrom.Value = New Date(DCSApp.AppDate.Year, DCSApp.AppDate.Month, 1)
            dtpto.Value = DCSApp.AppDate.Date
            If cboTableName.Items.Count > 0 Then cboTableName.SelectedIndex = 0
            ' Seeding Tag with the current table stops the first change event from rebuilding for
            ' the same table.
            cboTableName.Tag = cboTableName.Text
            lblCaption.BackColor = My.Settings.MyTitlebarColor
            Dim ws As New WindowStyles
            ws.changewindowColor(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub frmTaxReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the window.
        If e.KeyData = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the chosen statement for the current dates and selections. Names are compared in
    ''' upper case without spaces, so "GSTR1 Report" and "GSTR1REPORT" are the same; the tax split
    ''' keys its own fills store (FillTaxSplitNormal ...) are accepted too.
    ''' </summary>
    Sub RefreshAccountingVoucher(Optional ByVal StatementName As String = "")
        ' An empty name repeats the statement on show; if none has been shown yet, nothing
        ' happens.
        If StatementName = "" Then StatementName = MStrDisplayType
        If StatementName Is Nothing OrElse StatementName = "" Then Exit Sub
        ' The wait cursor is reset after the Try, so it comes back even when a fill throws.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strTable As String = cboTableName.Text
            ' The third table of the list is the stock journal.
            If strTable.ToUpper = "OTHER" Then strTable = "StockJournal"
            ' Stored before the dispatch, so it stays set even when the fill fails and is reused
            ' by later refreshes and table changes.
            MStrDisplayType = StatementName
            ' Caption shows the statement and both dates as day/abbreviated month/year.
            lblCaption.Text = StatementName & " : " & Format(dtpfrom.Value, "dd/MMM/yyyy") & " to " & Format(dtpto.Value, "dd/MMM/yyyy")
            ' Spaces are removed and case ignored before matching; a name that matches no case
            ' changes only the caption and MStrDisplayType.
            Select Case StatementName.ToUpper.Replace(" ", "")
                Case "VATREPORT"
                    tabMain.SelectedTab = VAT
                    ' Country 5 gets the Bahrain layout, any other country the rate-by-rate VAT
                    ' report.
                    If DCSApp.CountryID = 5 Then
                        FillBahrainVat()
                    Else
                        FillVat()
                    End If
                Case "GSTR1REPORT", "GSTR1"
                    tabMain.SelectedTab = B2B
                    GST1Return()
                Case "GSTR2REPORT", "GSTR2"
                    tabMain.SelectedTab = B2B
                    GSTR2REPORT()
                Case "GSTR3BREPORT", "GSTR3B"
                    tabMain.SelectedTab = OUTWARDSUPPLY
                    GSTRB3RETURN()
                Case "TAXSPLITSUMMARY", "FILLTAXSPLITNORMAL"
                    tabMain.SelectedTab = TaxSplit
                    FillTaxSplitNormal(strTable)
                Case "TAXSPLITDETAIL", "FILLTAXSPLITNORMALDETAIL"
                    tabMain.SelectedTab = TaxSplit
                    FillTaxSplitNormalDetail(strTable)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Style 2 marks a total row (bold on orange, as in the other windows); 1 a caption row and 3
    ''' the final figure.
    ''' </summary>
    Private Sub StyleGridRow(ByRef Dgv As DataGridView, gridRow As Integer, StyleNUmbers As Integer)
        ' Each cell of the row is styled in turn; style numbers other than 1, 2 and 3 leave the
        ' row as it is.
        For c As Integer = 0 To Dgv.Columns.Count - 1
            Select Case StyleNUmbers
                Case 1
                    Dgv(c, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
                    Dgv(c, gridRow).Style.BackColor = Color.FromArgb(156, 194, 232)
                Case 2
                    Dgv(c, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
                    Dgv(c, gridRow).Style.BackColor = Color.FromArgb(255, 171, 116)
                Case 3
                    Dgv(c, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold Or FontStyle.Underline)
                    Dgv(c, gridRow).Style.BackColor = Color.FromArgb(255, 229, 154)
            End Select
        Next
    End Sub
#End Region

#Region "VAT report"
    ''' <summary>
    ''' Opens the window on the VAT report (other countries than India use VAT).
    ''' </summary>
    Public Sub VATREPORTGST()
        ' Both VAT entry points do the same; the layout is chosen later by DCSApp.CountryID, not
        ' by which entry was called.
        ShowVatReport()
    End Sub

    ''' <summary>
    ''' Opens the window on the VAT return in the Bahrain layout (CountryID 5).
    ''' </summary>
    Public Sub BAHRAINVATREPORTGST()
        ShowVatReport()
    End Sub

    ''' <summary>
    ''' The VAT report is the only statement of the window then; the GST tabs stay empty.
    ''' </summary>
    Private Sub ShowVatReport()
        ' The statement list is replaced by this single entry before the report is built.
        dgvSettings.Rows.Clear()
        dgvSettings.Rows.Add("VAT Report")
        RefreshAccountingVoucher("VAT Report")
    End Sub

    ''' <summary>
    ''' Taxable value and tax of the bills of a table in the period, returns (the voucher types
    ''' under ReturnParentID) netted off, grouped as GroupField gives (a rate, a kind ...).
    ''' </summary>
    Private Function VatTotals(ByVal MainTable As String, ByVal ItemTable As String, ByVal ReturnParentID As Integer, ByVal GroupField As String) As sqlControl
        ' Each checked list adds an "in (...)" condition with its checked item data inserted as
        ' text; an empty result adds no filter.
        Dim strFilter As String = ""
        If LstVchtype.GetCheckedItemdata <> "" Then strFilter &= " and s.VchTypeID in (" & LstVchtype.GetCheckedItemdata & ")"
        If LstCostCentre.GetCheckedItemdata <> "" Then strFilter &= " and s.CCID in (" & LstCostCentre.GetCheckedItemdata & ")"
        Dim sql As New sqlControl
        sql.AddParam("@FromDate", dtpfrom.Value.Date)
        sql.AddParam("@ToDate", dtpto.Value.Date)
        ' Lines whose voucher type has this ParentID count negative, e.g. sales of 1000 and a
        ' return of 200 at the same rate give 800.
        sql.AddParam("@ReturnParent", ReturnParentID)
        ' GroupField is SQL text used as is in select, group by and order by; cancelled and held
        ' bills are left out and both dates are inclusive. Tax is the sum of the three tax
        ' amounts. The returned sqlControl is walked by the caller with eof and MoveNext.
        sql.Open("select " & GroupField & " as GroupKey, " &
                 " sum(case when v.ParentID = @ReturnParent then -1 else 1 end * isnull(si.ITaxableAmount,0)) as TaxableValue, " &
                 " sum(case when v.ParentID = @ReturnParent then -1 else 1 end * (isnull(si.cgsttaxamt,0) + isnull(si.sgsttaxamt,0) + isnull(si.igsttaxamt,0))) as TaxAmount " &
                 " from " & MainTable & " as s inner join " & ItemTable & " as si on s.InvID = si.InvID inner join tblVchType as v on v.VchTypeID = s.VchTypeID " &
                 " where isnull(s.cancelled,0) = 0 and isnull(s.blnHold,0) = 0 and s.InvDate between @FromDate and @ToDate " & strFilter &
                 " group by " & GroupField & " order by " & GroupField)
        Return sql
    End Function

    ''' <summary>
    ''' Rebuilds the columns from scratch; each name is its caption without spaces.
    ''' </summary>
    Private Sub VatGridColumns(ByVal ParamArray Captions() As String)
        dgvDetails.Rows.Clear()
        dgvDetails.Columns.Clear()
        For Each strCaption As String In Captions
            dgvDetails.Columns.Add(strCaption.Replace(" ", ""), strCaption)
        Next
        ' Starts at 1 so only the text column stays left-aligned and every amount column is
        ' right-aligned.
        For i As Integer = 1 To dgvDetails.Columns.Count - 1
            dgvDetails.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        dgvDetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
    End Sub

    Private Sub VatRow(ByVal Caption As String, ByVal Taxable As Object, ByVal Tax As Object, Optional ByVal StyleNo As Integer = 0)
        ' Nothing gives a blank cell, used by caption rows; other values go through Val and the
        ' amount format DCSApp.GBizAmt.
        dgvDetails.Rows.Add(Caption, If(Taxable Is Nothing, "", Format(Val(Taxable), DCSApp.GBizAmt)), If(Tax Is Nothing, "", Format(Val(Tax), DCSApp.GBizAmt)))
        ' The style goes to the row just added, the last in the grid.
        If StyleNo > 0 Then StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, StyleNo)
    End Sub

    ''' <summary>
    ''' Output VAT on sales and input VAT on purchases, rate by rate, returns netted, and the VAT
    ''' payable (output less input).
    ''' </summary>
    Private Sub FillVat()
        ' The flag stays False if a query below throws, because it is set True only at the end.
        mblnReportLoadingComplete = False
        VatGridColumns("Particulars", "Taxable Value", "VAT Amount")
        Dim dblOutput As Double = 0, dblInput As Double = 0
        Dim dblTaxable As Double
        VatRow("OUTPUT VAT (Sales less Returns)", Nothing, Nothing, 1)
        ' Sales use return parent 3 and group by the total of the three tax percentages, e.g. 2.5
        ' + 2.5 + 0 gives the row "Sales @ 5.00 %".
        Dim rs As sqlControl = VatTotals("tblSales", "tblSalesItem", 3, "isnull(si.SGSTTaxPer,0)+isnull(si.CGSTTaxPer,0)+isnull(si.IGSTTaxPer,0)")
        dblTaxable = 0
        While Not rs.eof
            VatRow("    Sales @ " & Format(Val(rs("GroupKey") & ""), "#0.00") & " %", rs("TaxableValue"), rs("TaxAmount"))
            dblTaxable += Val(rs("TaxableValue") & "")
            dblOutput += Val(rs("TaxAmount") & "")
            rs.MoveNext()
        End While
        VatRow("Total Output VAT", dblTaxable, dblOutput, 2)
        VatRow("INPUT VAT (Purchases less Returns)", Nothing, Nothing, 1)
        ' Purchases use return parent 4; the taxable subtotal is reset but output VAT is kept for
        ' the final line.
        rs = VatTotals("tblPurchase", "tblPurchaseItem", 4, "isnull(si.SGSTTaxPer,0)+isnull(si.CGSTTaxPer,0)+isnull(si.IGSTTaxPer,0)")
        dblTaxable = 0
        While Not rs.eof
            VatRow("    Purchase @ " & Format(Val(rs("GroupKey") & ""), "#0.00") & " %", rs("TaxableValue"), rs("TaxAmount"))
            dblTaxable += Val(rs("TaxableValue") & "")
            dblInput += Val(rs("TaxAmount") & "")
            rs.MoveNext()
        End While
        VatRow("Total Input VAT", dblTaxable, dblInput, 2)
        ' The label follows the sign and the amount is absolute, e.g. output 900 and input 1200
        ' show "VAT Refundable" 300.
        VatRow(IIf(dblOutput - dblInput >= 0, "VAT Payable", "VAT Refundable"), Nothing, Math.Abs(dblOutput - dblInput), 3)
        mblnReportLoadingComplete = True
    End Sub

    ''' <summary>
    ''' The Bahrain VAT return: sales as standard rated, zero rated and exports, purchases as
    ''' standard rated, imports and zero rated, each with its VAT, and the VAT due.
    ''' </summary>
    Private Sub FillBahrainVat()
        mblnReportLoadingComplete = False
        VatGridColumns("Particulars", "Amount", "VAT Amount")
        ' Kinds are chosen per item line: a bill type starting with EXPORT in any case, then lines
        ' with no tax, then the rest; one bill can thus split across kinds.
        Dim strSalesKind As String = "case when UPPER(ISNULL(s.BillType,'')) like 'EXPORT%' then 'Exports' " &
                                     " when isnull(si.cgsttaxamt,0) + isnull(si.sgsttaxamt,0) + isnull(si.igsttaxamt,0) = 0 then 'Zero rated domestic sales' else 'Standard rated sales' end"
        Dim strPurchaseKind As String = "case when UPPER(ISNULL(s.BillType,'')) like 'IMPORT%' then 'Imports subject to VAT' " &
                                        " when isnull(si.cgsttaxamt,0) + isnull(si.sgsttaxamt,0) + isnull(si.igsttaxamt,0) = 0 then 'Zero rated purchases' else 'Standard rated domestic purchases' end"
        Dim dblAmount As Double = 0, dblOutput As Double = 0, dblInput As Double = 0
        VatRow("VAT ON SALES AND ALL OTHER OUTPUTS", Nothing, Nothing, 1)
        Dim rs As sqlControl = VatTotals("tblSales", "tblSalesItem", 3, strSalesKind)
        While Not rs.eof
            VatRow("    " & rs("GroupKey"), rs("TaxableValue"), rs("TaxAmount"))
            dblAmount += Val(rs("TaxableValue") & "")
            dblOutput += Val(rs("TaxAmount") & "")
            rs.MoveNext()
        End While
        VatRow("Total sales", dblAmount, dblOutput, 2)
        ' Only the amount subtotal restarts; output VAT is kept for the VAT due line.
        dblAmount = 0
        VatRow("VAT ON PURCHASES AND ALL OTHER INPUTS", Nothing, Nothing, 1)
        rs = VatTotals("tblPurchase", "tblPurchaseItem", 4, strPurchaseKind)
        While Not rs.eof
            VatRow("    " & rs("GroupKey"), rs("TaxableValue"), rs("TaxAmount"))
            dblAmount += Val(rs("TaxableValue") & "")
            dblInput += Val(rs("TaxAmount") & "")
            rs.MoveNext()
        End While
        VatRow("Total purchases", dblAmount, dblInput, 2)
        ' Kept signed here, so it is negative when input VAT exceeds output VAT.
        VatRow("Total VAT due for current period", Nothing, dblOutput - dblInput, 3)
        mblnReportLoadingComplete = True
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Prints the grid of the tab on show.
            Dim dgv As DataGridView = Nothing
            ' Only controls placed directly on the tab are searched; with several grids the last
            ' one found is printed.
            If tabMain.SelectedTab IsNot Nothing Then
                For Each c As Control In tabMain.SelectedTab.Controls
                    If TypeOf c Is DataGridView Then dgv = c
                Next
            End If
            If dgv Is Nothing Then Exit Sub
            ' The print title is the report caption followed by the tab's name.
            Dim prn As New DataGridPrinter(dgv, lblCaption.Text & " " & tabMain.SelectedTab.Text, DCSApp.CompanyName)
            Using dlg As New PrintPreviewDialog
                dlg.Document = prn.PrintDocument
                dlg.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' A change of the table (Sales, Purchase, Other) rebuilds a tax split on show. The three
    ''' events all come here; the last table used, kept in Tag, stops a rebuild for the same one.
    ''' </summary>
    Private Sub cboTableName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTableName.SelectedIndexChanged, cboTableName.TextChanged, cboTableName.Click
        ' Click with the same text, or a TextChanged that follows SelectedIndexChanged, exits
        ' here, so one change gives one rebuild.
        If cboTableName.Tag IsNot Nothing AndAlso cboTableName.Tag.ToString = cboTableName.Text Then Exit Sub
        cboTableName.Tag = cboTableName.Text
        ' Nothing has been shown yet, so there is nothing to rebuild.
        If MStrDisplayType Is Nothing Then Exit Sub
        Select Case MStrDisplayType.ToUpper.Replace(" ", "")
            ' Only the tax split statements depend on the table; the others ignore the change.
            Case "TAXSPLITSUMMARY", "FILLTAXSPLITNORMAL", "TAXSPLITDETAIL", "FILLTAXSPLITNORMALDETAIL"
                RefreshAccountingVoucher(MStrDisplayType)
        End Select
    End Sub

    Private Sub dgvTax_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgvTax.ColumnWidthChanged
        ' A column the user widens keeps its width; the fill mode would share it out again.
        If dgvTax.AutoSizeColumnsMode <> DataGridViewAutoSizeColumnsMode.None Then dgvTax.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
    End Sub

    ''' <summary>
    ''' Writes the GSTR-1 return as JSON (gstin, period, b2b, b2cs, hsn) from the grids of the
    ''' GSTR1 report, filling them first when another statement is on show.
    ''' </summary>
    Private Sub btnJSON_Click(sender As Object, e As EventArgs) Handles btnJSON.Click
        Try
            ' Any statement whose key does not start with GSTR1 is replaced by the GSTR1 report so
            ' the three grids hold its data.
            If MStrDisplayType Is Nothing OrElse Not MStrDisplayType.ToUpper.Replace(" ", "").StartsWith("GSTR1") Then
                RefreshAccountingVoucher("GSTR1 Report")
            End If
            ' The export goes on only when the report flag shows a completed fill.
            If mblnReportLoadingComplete = False Then Exit Sub
            Dim root As Rootobject = MakeGstr1Json()
            Dim dlg As New SaveFileDialog
            dlg.Filter = "JSON Files|*.json"
            ' The suggested file name joins the GSTIN and the period, e.g.
            ' GSTR1_<gstin>_<period>.json.
            dlg.FileName = "GSTR1_" & root.gstin & "_" & root.fp & ".json"
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' Properties holding null are left out of the file.
            IO.File.WriteAllText(dlg.FileName, JsonConvert.SerializeObject(root, Formatting.Indented, New JsonSerializerSettings With {.NullValueHandling = NullValueHandling.Ignore}))
            MessageBox.Show("GSTR1 JSON saved to " & dlg.FileName, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The place-of-supply code of a grid cell such as "32-Kerala".
    ''' </summary>
    Private Shared Function CodeOf(ByVal value As Object) As String
        ' Returns the text before the first dash, trimmed, e.g. "32-Kerala" gives "32"; text
        ' without a dash is returned whole and Nothing gives "".
        Dim s As String = If(value, "").ToString
        If s.Contains("-") Then s = s.Substring(0, s.IndexOf("-"))
        Return s.Trim
    End Function

    Private Shared Function CellValue(ByVal row As DataGridViewRow, ByVal col As String) As Double
        ' Thousands separators are removed before Val, so "1,234.50" reads as 1234.5; empty cells
        ' give 0, and the result is rounded to 2 places.
        Return Math.Round(Val(If(row.Cells(col).Value, "").ToString.Replace(",", "")), 2)
    End Function

    ''' <summary>
    ''' The JSON sections from dvgb2b, dvgB2CS and dvgHSN as GST1Return filled them. Tax on a line
    ''' is central and state tax when the place of supply is the company's state, integrated tax
    ''' otherwise.
    ''' </summary>
    Private Function MakeGstr1Json() As Rootobject
        Dim root As New Rootobject
        root.gstin = Trim(DCSApp.kgst & "")
        ' The filing period is the month and four-digit year of the to-date, month first.
        root.fp = Format(dtpto.Value, "MMyyyy")
        root.gt = 0
        root.cur_gt = 0
        ' The home state is the first two characters of the GSTIN, or the state id padded to two
        ' digits (7 gives "07") when the GSTIN is shorter.
        Dim strHomeState As String = IIf(Len(root.gstin) >= 2, Microsoft.VisualBasic.Left(root.gstin, 2), Format(Val(DCSApp.stateID), "00"))

        root.b2b = New List(Of B2b)
        For Each row As DataGridViewRow In dvgb2b.Rows
            ' Rows without an invoice number in column 2 are skipped.
            If row.IsNewRow OrElse (row.Cells(2).Value & "") = "" Then Continue For
            Dim strCtin As String = (row.Cells(0).Value & "").Trim
            ' Parties are grouped by the GSTIN in column 0, and invoices by number within a party,
            ' so several rows of one invoice become several items.
            Dim party As B2b = root.b2b.Find(Function(p) p.ctin = strCtin)
            If party Is Nothing Then
                party = New B2b With {.ctin = strCtin, .inv = New List(Of B2b.Invoice)}
                root.b2b.Add(party)
            End If
            Dim strInum As String = row.Cells(2).Value & ""
            Dim inv As B2b.Invoice = party.inv.Find(Function(i) i.inum = strInum)
            Dim strPos As String = CodeOf(row.Cells(5).Value)
            If inv Is Nothing Then
                ' Invoice-level fields come from the first row of that invoice only; "Regular"
                ' maps to R and any other type to SEWP unless one of the two checks below
                ' overrides it.
                inv = New B2b.Invoice With {.inum = strInum, .idt = Format(CDate(row.Cells(3).Value), "dd-MM-yyyy"), .val = CellValue(row, dvgb2b.Columns(4).Name),
                                        .pos = strPos, .rchrg = row.Cells(6).Value & "", .inv_typ = IIf((row.Cells(8).Value & "") = "Regular", "R", "SEWP"), .itms = New List(Of B2b.Item)}
                If (row.Cells(8).Value & "") = "SEZ supplies without payment" Then inv.inv_typ = "SEWOP"
                If (row.Cells(8).Value & "") = "Deemed Exp" Then inv.inv_typ = "DE"
                party.inv.Add(inv)
            End If
            Dim det As New Itm_Det
            det.txval = CellValue(row, dvgb2b.Columns(11).Name)
            det.rt = CInt(Val(row.Cells(10).Value & ""))
            det.csamt = CellValue(row, dvgb2b.Columns(12).Name)
            ' A home-state line splits the tax in halves, e.g. 1000 at 18 gives 90 central and 90
            ' state; otherwise 180 integrated.
            If strPos = strHomeState Then
                det.camt = Math.Round(det.txval * det.rt / 200, 2)
                det.samt = det.camt
            Else
                det.iamt = Math.Round(det.txval * det.rt / 100, 2)
            End If
            ' Items are numbered 1, 2, 3 within each invoice in row order.
            inv.itms.Add(New B2b.Item With {.num = inv.itms.Count + 1, .itm_det = det})
        Next

        root.b2cs = New List(Of B2cs)
        For Each row As DataGridViewRow In dvgB2CS.Rows
            ' Rows without a place of supply in column 1 are skipped.
            If row.IsNewRow OrElse (row.Cells(1).Value & "") = "" Then Continue For
            Dim item As New B2cs
            ' Only "E" is kept as is; every other value becomes "OE".
            item.typ = IIf((row.Cells(0).Value & "") = "E", "E", "OE")
            item.pos = CodeOf(row.Cells(1).Value)
            ' The supply is intra-state when the place of supply equals the home state, and the
            ' tax is split the same way as for b2b lines.
            item.sply_ty = IIf(item.pos = strHomeState, "INTRA", "INTER")
            item.rt = Val(row.Cells(3).Value & "")
            item.txval = CellValue(row, dvgB2CS.Columns(4).Name)
            item.csamt = CellValue(row, dvgB2CS.Columns(5).Name)
            If item.sply_ty = "INTRA" Then
                item.camt = Math.Round(item.txval * item.rt / 200, 2)
                item.samt = item.camt
            Else
                item.iamt = Math.Round(item.txval * item.rt / 100, 2)
            End If
            root.b2cs.Add(item)
        Next

        root.Hsn = New Hsn With {.data = New List(Of Hsn.HsnData)}
        ' HSN rows are read by column name and copied as shown, numbered from 1.
        For Each row As DataGridViewRow In dvgHSN.Rows
            If row.IsNewRow Then Continue For
            root.Hsn.data.Add(New Hsn.HsnData With {.num = root.Hsn.data.Count + 1,
                                                    .hsn_sc = row.Cells("HSN").Value & "",
                                                    .desc = row.Cells("Description").Value & "",
                                                    .uqc = CodeOf(row.Cells("UQC").Value),
                                                    .qty = CellValue(row, "Total Quantity"),
                                                    .val = CellValue(row, "Total Value"),
                                                    .rt = Val(row.Cells("Rate").Value & ""),
                                                    .txval = CellValue(row, "Taxable Value"),
                                                    .iamt = CellValue(row, "Integrated Tax Amount"),
                                                    .camt = CellValue(row, "Central Tax Amount"),
                                                    .samt = CellValue(row, "State/UT Tax Amount"),
                                                    .csamt = CellValue(row, "Cess Amount")})
        Next
        Return root
    End Function
#End Region

End Class
