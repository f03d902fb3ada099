' Shows a report form that binds query results into a grid, adds total and balance rows, and
' offers up to five chart tabs, text search, CSV export, column sorting and printing with preview.
' Callers show the form and then call ShowReport, which stores the report settings in fields, adds
' a chart tab for each non-empty graph query, fetches data into rsbind and hands it to
' FillReportManual. Load detaches the chart tabs that ShowReport re-adds, so Load must run before
' ShowReport. Printing keeps mRow and newpage across PrintPage calls so that one job spans several
' pages. Double-clicking a row opens another form, or a new instance of this form with a narrower
' query built from the stored filter fields.
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Public Class frmreportDisplay
    ''' <summary>
    ''' Second print document, printed only on the Daily Sales path of btnprint_Click. Load attaches
    ''' its PrintPage handler in code, since it is declared without WithEvents.
    ''' </summary>
    Private printDocument As New PrintDocument
    ''' <summary>
    ''' Index of the next grid row to print. It carries over between PrintPage calls so each new
    ''' page resumes where the last one stopped, and btnprint_Click and BeginPrint reset it to 0.
    ''' </summary>
    Dim mRow As Integer = 0       'Current row
    ''' <summary>
    ''' True when the next PrintPage call must draw the column header band before any rows.
    ''' </summary>
    Dim newpage As Boolean = True 'Flag start of new page

    ''' <summary>
    ''' Draws the whole text of txtPrintData in 12pt Arial inside the margin bounds. HasMorePages is
    ''' always False, so text that runs past the bottom margin is cut off rather than continued on a
    ''' second page.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        'Here you can add other text to the print, for example Title or something
        ' Define a string to print
        Dim printString As String = txtPrintData.Text
        ' Set the print font
        Dim printFont As New Font("Arial", 12)
        ' Create a solid brush
        Dim brush As New SolidBrush(Color.Black)
        ' Prepare the area where the string will be printed
        Dim printArea As RectangleF = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' Draw the string
        e.Graphics.DrawString(printString, printFont, brush, printArea)
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Centres the form in the MDI parent, styles the grid, detaches the chart tabs and fills the
    ''' printer list. Any exception is shown in a message box and the form still opens.
    ''' </summary>
    Private Sub frmSearchFast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Attached here rather than with Handles. It must be in place before the Daily Sales
            ' print path calls printDocument.Print.
            AddHandler printDocument.PrintPage, AddressOf PrintDocument_PrintPage

            Dim X As Single
            Dim Y As Single
            ' Centres the form in the parent's client area and lifts it 30 pixels. For example, a
            ' client area 1000 wide and a form 600 wide give X = 200.
            X = (frmMDIParent.ClientSize.Width - Me.Width) / 2
            Y = (frmMDIParent.ClientSize.Height - Me.Height) / 2 - 30
            Me.SetBounds(X, Y, Me.Width, Me.Height)
            Me.MdiParent = frmMDIParent
            Me.Icon = frmMDIParent.Icon
            Dim WIN As New WindowStyles

            Me.BackColor = Color.White
            WIN.GridDefaultsStylereports(DGVsearch)
            Me.lblreportCaption.BackColor = Color.White
            DGVsearch.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            ' The chart tab pages are kept in the mTabpage fields before they are removed. The
            ' removed pages stay reachable through these fields, so ShowReport can add the same
            ' instances back.
            Me.mTabpage1 = Me.TabPage2
            Me.mTabpage2 = Me.TabPage3
            Me.mTabpage3 = Me.TabPage4
            Me.mTabpage4 = Me.TabPage5
            Me.mTabpage5 = Me.TabPage6

            ' Removes all five chart tabs. Only the grid tab remains until ShowReport adds one tab
            ' back for each non-empty graph query.
            Me.TabControl1.TabPages.Remove(TabPage2)
            Me.TabControl1.TabPages.Remove(TabPage3)
            Me.TabControl1.TabPages.Remove(TabPage4)
            Me.TabControl1.TabPages.Remove(TabPage5)
            Me.TabControl1.TabPages.Remove(TabPage6)
            ' Index 10 needs at least 11 styles in the list. Setting it raises
            ' cboGraphStyle_SelectedIndexChanged, which does nothing here because the tab control
            ' is on index 0.
            If cboGraphStyle.Items.Count > 0 Then
                cboGraphStyle.SelectedIndex = 10
            End If


            ' For each installed printer, the name is added to cboActivePrinter. A fresh
            ' PrinterSettings with that name then tells whether it is the system default. The
            ' default's position is taken as Items.Count - 1, right after its add.
            Dim StrPrinterName As String
            Dim Settings As PrinterSettings
            Dim StrDefaultPrinter As Integer = -1
            For i As Integer = 0 To Printing.PrinterSettings.InstalledPrinters.Count - 1
                StrPrinterName = Printing.PrinterSettings.InstalledPrinters(i)
                cboActivePrinter.AddItem(StrPrinterName, 0, StrPrinterName, -1)

                Settings = New Drawing.Printing.PrinterSettings
                Settings.PrinterName = StrPrinterName
                If Settings.IsDefaultPrinter = True Then
                    StrDefaultPrinter = cboActivePrinter.Items.Count - 1
                End If
            Next
            ' StrDefaultPrinter stays -1 when no default printer was found, and the selection is
            ' then left as it is.
            If cboActivePrinter.Items.Count > 0 And StrDefaultPrinter >= 0 Then
                cboActivePrinter.SelectedIndex = StrDefaultPrinter
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' These hold the chart tab pages while they are off the tab control. Load reassigns them from
    ''' the live pages before removing those pages.
    ''' </summary>
    Dim mTabpage1 As TabPage = Me.TabPage2
    Dim mTabpage2 As TabPage = Me.TabPage3
    Dim mTabpage3 As TabPage = Me.TabPage4
    Dim mTabpage4 As TabPage = Me.TabPage5
    Dim mTabpage5 As TabPage = Me.TabPage6
    Private Structure pageDetails
        Dim columns As Integer
        Dim rows As Integer
        Dim startCol As Integer
        Dim startRow As Integer
    End Structure
    Private pages As Dictionary(Of Integer, pageDetails)
    Private maxPagesWide As Integer
    Private maxPagesTall As Integer
    ''' <summary>
    ''' Data source shared by ShowReport, which opens the report query into it, and by column
    ''' sorting, which sets Sort on its bsData and rebinds the grid to it.
    ''' </summary>
    Dim rsbind As New sqlControl
    ''' <summary>
    ''' Each graph query is a tilde-separated spec. Field 0 is the SQL, 1 the series name, 2 the X
    ''' field, 3 the Y field and 4 the tab caption and chart name. An empty string means no chart
    ''' tab.
    ''' </summary>
    Public Graph1Query, Graph2Query, Graph3Query, Graph4Query, Graph5Query As String
    Public MSearchFormtype As String, MSearchQuery As String, MSearchFields As String
    Public MUniqueReportID As Integer
    Public mstrCumilativesum As String
    Public mbtnType As Boolean
    Public MParentUniqueReportID As Integer
    ''' <summary>
    ''' Report period, passed on to drill-down reports and to the item analysis form opened from a
    ''' double-click.
    ''' </summary>
    Dim mdtFromDate, mdtToDate, mdtFromVsDate, mdtToVsDate As Date
    ''' <summary>
    ''' Every argument is saved in a field first, because CellDoubleClick reuses these fields to
    ''' build child reports. When blnDonotFetchdata is True, the query is not re-run and
    ''' FillReportManual works with rsbind's current contents. Exceptions are shown in a message box
    ''' and the cursor is restored.
    ''' </summary>
    Public Sub ShowReport(ByVal reportQuery As String, ByVal strGraph1Query As String, ByVal strGraph2Query As String, ByVal strGraph3Query As String, ByVal strGraph4Query As String, ByVal strGraph5Query As String, ByVal ReportHeading As String, ByVal UniqueReportID As Integer, ByVal strTotalFields As String, ByVal SqlFormatFields As String, ByVal SqlColumnWidth As String, ByVal strDuplicateFields As String, ByVal strfilter As String, ByVal strDateFilter As String, ByVal strCumilativesum As String, ByVal btnType As Boolean, Optional ByVal strReportType As String = "", Optional reportFilter As String = "", Optional blnDonotFetchdata As Boolean = False, Optional ByVal dtpFromDate As Date = #12:00:00 AM#, Optional ByVal dtpToDate As Date = #12:00:00 AM#)
        mstrCumilativesum = strCumilativesum
        mbtnType = btnType
        MUniqueReportID = UniqueReportID
        mdtFromDate = dtpFromDate
        mdtToDate = dtpToDate
        mstrTotalField = strTotalFields
        mstrheading = ReportHeading
        mstrsqlFormatFields = SqlFormatFields
        mstrColumnWidth = SqlColumnWidth
        mstrDuplicateFields = strDuplicateFields
        mstrFilter = strfilter
        mstrDateFilter = strDateFilter
        mstrReportType = strReportType
        mstrreportfilter = reportFilter ' Search Critera 
        Try
            frmProgress.Show()
            frmProgress.prg.Maximum = 100
            frmProgress.prg.Value = 0
            Me.lblreportCaption.Text = ReportHeading.ToString
            MSearchQuery = reportQuery
            Graph1Query = strGraph1Query
            Graph2Query = strGraph2Query
            Graph3Query = strGraph3Query
            Graph4Query = strGraph4Query
            Graph5Query = strGraph5Query
            ' For each non-empty graph spec, the tab is re-added in order and captioned with the
            ' fifth tilde field in upper case. For example, "q~Sales~InvDate~Amt~monthly" gives
            ' tab text "MONTHLY". A spec with fewer than five fields throws into the Catch, which
            ' skips the later tabs and the data fetch.
            If strGraph1Query <> "" Then
                TabControl1.TabPages.Add(Me.mTabpage1)
                Dim arr() As String = strGraph1Query.Split("~")
                mTabpage1.Text = arr(4).ToString.ToUpper
            End If
            If strGraph2Query <> "" Then
                TabControl1.TabPages.Add(Me.mTabpage2)
                Dim arr() As String = strGraph2Query.Split("~")
                mTabpage2.Text = arr(4).ToString.ToUpper
            End If
            If strGraph3Query <> "" Then
                TabControl1.TabPages.Add(Me.mTabpage3)
                Dim arr() As String = strGraph3Query.Split("~")
                mTabpage3.Text = arr(4).ToString.ToUpper
            End If
            If strGraph4Query <> "" Then
                TabControl1.TabPages.Add(Me.mTabpage4)
                Dim arr() As String = strGraph4Query.Split("~")
                mTabpage4.Text = arr(4).ToString.ToUpper
            End If
            If strGraph5Query <> "" Then
                TabControl1.TabPages.Add(Me.mTabpage5)
                Dim arr() As String = strGraph5Query.Split("~")
                mTabpage5.Text = arr(4).ToString.ToUpper
            End If

            BackColor = Color.White
            Me.TabPage1.BackColor = Color.White
            Me.TabPage2.BackColor = Color.White
            Me.TabPage3.BackColor = Color.White
            Me.TabPage4.BackColor = Color.White
            Me.TabPage5.BackColor = Color.White
            Me.TabPage6.BackColor = Color.White

            MSearchFormtype = ReportHeading
            lblCriteria.Text = reportFilter
            lblreportCaption.Text = ReportHeading

            lblreportCaption.Visible = True
            lblCompanyName.Text = DCSApp.CompanyName

            lblCriteria.Font = New Font(My.Settings.FontName, 8, FontStyle.Bold)
            lblreportCaption.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
            lblCompanyName.Font = New Font(My.Settings.FontName, 16, FontStyle.Regular)
            frmProgress.lblStatus.Text = "Grid Reporting is processing  "
            ' DoEvents lets the progress form repaint its status before the blocking fetch that
            ' follows.
            Application.DoEvents()

            ' With an empty report query, the fetch and the grid fill are both skipped.
            If MSearchQuery <> "" Then
                Me.Cursor = Cursors.WaitCursor
                Dim mdtstart, mdtend As Date
                mdtstart = DateTime.Now
                frmProgress.lblStatus.Text = "Grid Reporting data fetching "
                Application.DoEvents()
                If blnDonotFetchdata = False Then
                    rsbind.Open(MSearchQuery)
                End If
                frmProgress.Show()
                frmProgress.lblStatus.Text = "Data fetch over . processing the data "
                Application.DoEvents()
                ' Passes the grid, the MyTotalRow holder, mTotalFields, the fetched binding source
                ' and the report settings to FillReportManual.
                FillReportManual(DGVsearch, MyTotalRow, mTotalFields, rsbind.bsData, strTotalFields, SqlFormatFields, SqlColumnWidth, strDuplicateFields, strCumilativesum, btnType)
                frmProgress.lblStatus.Text = "Data processed ready to show "
                Application.DoEvents()
                frmProgress.Visible = False
                lblreportCaption.Visible = True

                Me.Cursor = Cursors.Default
                Application.DoEvents()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Copies each row seen through the BindingSource into a clone of the underlying DataTable, so
    ''' the copy follows the source's current sort and filter. It then appends totals through
    ''' AddTotalFields, binds the result and hides the first five columns. Those columns carry the
    ''' routing values that CellDoubleClick reads.
    ''' </summary>
    Private Sub FillReport(ByVal dt1 As BindingSource, ByVal strTotalFields As String)
        Try
            mTotalFields = strTotalFields
            DGVsearch.DataSource = Nothing
            ' Clone copies only the schema. The cast throws if the binding source's DataSource is
            ' not a DataTable.
            Dim dt2 As DataTable = CType(dt1.DataSource, DataTable).Clone
            Dim row2 As DataRow, row1 As DataRowView
            For i As Integer = 0 To dt1.Count - 1
                row2 = dt2.NewRow
                row1 = dt1.List(i)
                ' Values are copied by position, which relies on the clone having the same column
                ' order as the source.
                For j As Integer = 0 To row1.Row.ItemArray.Count - 1
                    row2(j) = row1.Row(j)
                Next
                dt2.Rows.Add(row2)
                dt2.AcceptChanges()
            Next
            ' Adds a blank row and then a row of column sums to the end of the table before
            ' binding.
            dt2 = AddTotalFields(dt2, strTotalFields)
            DGVsearch.DataSource = dt2
            DGVsearch.Columns(0).Visible = False
            DGVsearch.Columns(1).Visible = False
            DGVsearch.Columns(2).Visible = False
            DGVsearch.Columns(3).Visible = False
            DGVsearch.Columns(4).Visible = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Appends a blank separator row and MyTotalRow to the grid and greys the total row. When
    ''' cumulative-sum columns are given, it also adds a balance row computed from their totals.
    ''' Errors are reported with a prefixed message.
    ''' </summary>
    Private Sub SetTotalAndFooterOfReport(ByVal strTotalFields As String, ByVal strFormatFields As String, ByVal strColumnWidth As String, ByVal strDuplicateFields As String, ByVal StrCumilativesum As String, ByVal btnType As Boolean)
        Try
            Application.DoEvents()
            DGVsearch.ColumnHeadersVisible = True
            DGVsearch.Columns(0).Visible = False
            DGVsearch.Columns(1).Visible = False
            DGVsearch.Columns(2).Visible = False
            DGVsearch.Columns(3).Visible = False
            DGVsearch.Columns(4).Visible = False


            '******Code for adding of TOTAL fields on the data grid view.
            DGVsearch.AllowUserToAddRows = True
            Dim lastRow As New DataGridViewRow
            If strTotalFields <> "" Then
                lastRow = New DataGridViewRow
                ' The blank separator is a clone of row 0, so it has the same cell types. Every
                ' cell value is then cleared.
                lastRow = DGVsearch.Rows(0).Clone
                For j As Integer = 0 To DGVsearch.Columns.Count - 1 : lastRow.Cells(j).Value = "" : Next 'to add a blank row
                DGVsearch.Rows.Add(lastRow)
                For j As Integer = 0 To MyTotalRow.Cells.Count - 1
                    If MyTotalRow.Cells(j).Value IsNot Nothing Then
                        ' Each non-empty total cell is formatted with the DCSApp.GBizAmt format
                        ' before the row is added.
                        MyTotalRow.Cells(j).Value = Format(MyTotalRow.Cells(j).Value, DCSApp.GBizAmt)
                    End If
                Next
                DGVsearch.Rows.Add(MyTotalRow)
                For j As Integer = 1 To DGVsearch.Columns.Count - 1
                    ' With AllowUserToAddRows on, the last row is the new-row placeholder, so
                    ' Rows.Count - 2 is the total row just added. Column 0 is skipped.
                    DGVsearch.Item(j, DGVsearch.Rows.Count - 2).Style.BackColor = Color.LightGray
                Next j
                ' With no cumulative columns, the grid scrolls to the bottom so the totals are in
                ' view, and the method ends.
                If Len(StrCumilativesum) = 0 Then
                    DGVsearch.FirstDisplayedScrollingRowIndex = DGVsearch.Rows.Count - 1
                    Exit Sub
                End If
                lastRow = New DataGridViewRow
            End If

            'If StrCumilativesum is not blank, balance must be calculated.
            DGVsearch.Rows.Add()
            ' After the extra row is added, the rows end with blank, total, balance and
            ' placeholder. Count - 2 is therefore the balance row, and RowCount - 1 is the total
            ' row that the debit values are read from.
            Dim RowCount As Integer = DGVsearch.Rows.Count - 2
            Dim Debit(100) As String
            Dim j1 As Integer
            Dim BalAmount As Double
            Dim PosiOfAmountField As Integer
            j1 = 0
            If StrCumilativesum <> "" Then
                Dim Cumilativesuma() As String
                Cumilativesuma = Split(StrCumilativesum + ",", ",")
                For j As Integer = 0 To UBound(Cumilativesuma)
                    For k As Integer = 0 To DGVsearch.Columns.Count - 1
                        If Cumilativesuma(j).ToUpper = "" Then Exit For
                        If DGVsearch.Columns(k).Name.ToUpper = Cumilativesuma(j).ToUpper Then
                            If Val(PosiOfAmountField) = 0 Then
                                PosiOfAmountField = k
                            End If
                            j1 = j1 + 1
                            Debit(j1) = DGVsearch.Item(k, RowCount - 1).Value
                            Exit For
                        End If
                    Next
                Next

                '***** Calculation of balance
                If Debit.Count > 0 Then
                    If Debit.Count > 1 Then
                        ' For example, "Debit,Credit" with totals 5000 and 3200 gives BalAmount
                        ' 1800. With only one match, Debit(2) is Nothing, Val gives 0, and the
                        ' balance equals the first total.
                        BalAmount = Val(Debit(1)) - Val(Debit(2))
                    ElseIf Debit.Count = 1 Then
                        BalAmount = Val(Debit(1))
                    End If
                Else
                    BalAmount = 0
                End If
                '***** Calculation of balance

                '**** Showing of balance 
                If btnType Then
                    ' The value goes two columns right of the first cumulative column when that
                    ' column exists, otherwise one column right, otherwise in the same column. The
                    ' label sits one column to the left of the value. For example, position 13 in
                    ' 18 columns puts the value in column 15 and the label in 14.
                    Dim MIndex As Integer = PosiOfAmountField + 2
                    If PosiOfAmountField + 2 < DGVsearch.Columns.Count Then
                        MIndex = PosiOfAmountField + 2
                    ElseIf PosiOfAmountField + 1 < DGVsearch.Columns.Count Then
                        MIndex = PosiOfAmountField + 1
                    ElseIf PosiOfAmountField < DGVsearch.Columns.Count Then
                        MIndex = PosiOfAmountField
                    End If
                    ' A balance of zero or more is shown with "Dr". A negative balance is negated
                    ' and shown with "Cr", so -250 displays as 250 formatted, followed by Cr.
                    If BalAmount >= 0 And RowCount > 0 Then
                        DGVsearch.Item(MIndex - 1, RowCount).Value = "Balance Amount : "
                        DGVsearch.Item(MIndex, RowCount).Value = Format(BalAmount, DCSApp.GBizAmt) + " Dr"
                    Else
                        DGVsearch.Item(MIndex - 1, RowCount).Value = "Balance Amount : "
                        DGVsearch.Item(MIndex, RowCount).Value = Format(BalAmount * -1, DCSApp.GBizAmt) + " Cr"
                    End If
                End If
                '**** Showing of balance
            End If
            'Code for calculation of balance.
            '******End for adding of TOTAL fields on the data grid view.
        Catch ex As Exception
            MessageBox.Show("Some error occured during the display of report." & vbNewLine & ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the comma list of column names and adds an empty separator row. It then builds a new
    ''' row holding, for each named column, the sum over all rows, and appends that row last. Blank
    ''' cells count as 0 because Val of "" is 0.
    ''' </summary>
    Private Function AddTotalFields(ByVal dt As DataTable, ByVal strTotalFields As String) As DataTable
        Try
            Dim mstr As String() = strTotalFields.Split(",")
            Dim NewRow As DataRow
            If mstr.GetUpperBound(0) < 0 Then Return dt
            NewRow = dt.NewRow
            dt.Rows.Add(NewRow) : NewRow = dt.NewRow
            For i As Integer = 0 To mstr.GetUpperBound(0) Step 1
                For j As Integer = 0 To dt.Rows.Count - 1
                    ' DBNull & "" gives "", so the first addition starts from 0. For example,
                    ' values 10 and 25 plus the blank separator give 35. An unknown column name
                    ' throws, the message is shown, and the function returns Nothing.
                    NewRow.Item(mstr(i).ToString) = Val(NewRow.Item(mstr(i).ToString) & "") + Val(dt.Rows(j).Item(mstr(i).ToString) & "")
                Next
            Next
            dt.Rows.Add(NewRow)
            Return dt
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function


    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Try
            ' Re-runs SearchGridData on the grid for every keystroke in the search box.
            SearchGridData(Me.DGVsearch, txtSearch.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Me.Cursor = Cursors.WaitCursor
        ' Exports the grid with the company name, report caption and criteria text as heading
        ' lines.
        exportGridToCSV(Me.DGVsearch, Me.lblCompanyName.Text, Me.lblreportCaption.Text, lblCriteria.Text, "")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' On the Daily Sales tab, the printer chosen in a print dialog is copied to printDocument, and
    ''' txtPrintData prints directly with no preview. Otherwise the paging state is reset, the user
    ''' picks the orientation, and PrintDocument1 is shown in a new maximised preview dialog, which
    ''' raises BeginPrint and PrintPage.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Try
            If strDailyRpt = "Daily Sales" Then
                Dim PrintDocDailySale As New PrintDialog
                If PrintDocDailySale.ShowDialog = Windows.Forms.DialogResult.OK Then
                    printDocument.PrinterSettings = PrintDocDailySale.PrinterSettings
                    printDocument.Print()
                End If
            Else
                mRow = 0       'Current row
                newpage = True 'Flag start of new page
                PrintPreviewDialog1.PrintPreviewControl.StartPage = 0 'Display on first page
                PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.0   'Zoom to normal size
                Dim MyPreview As New PrintPreviewDialog
                If MsgBox("Do you want to change printer orientation to land scape", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    PrintDocument1.DefaultPageSettings.Landscape = True
                Else
                    PrintDocument1.DefaultPageSettings.Landscape = False
                End If
                MyPreview.Document = PrintDocument1
                MyPreview.WindowState = FormWindowState.Maximized
                MyPreview.ShowDialog()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Runs at the start of every print job. The preview and a print launched from the preview are
    ''' separate jobs, so without this reset the second job would start from the row where the first
    ''' one ended.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        'Initialise at start of printing
        mRow = 0       'Current row
        newpage = True 'Flag start of new page

        'Ensure preview starts on first page
        PrintPreviewDialog1.PrintPreviewControl.StartPage = 0 'Display on first page
        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.0   'Zoom to normal size

    End Sub
    ''' <summary>
    ''' Draws the company name and criteria header at fixed positions. On a new page it also draws a
    ''' grey column header band. It then draws rows from mRow until the next row would pass the
    ''' bottom margin, and requests another page if rows remain.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' LineLimit draws only whole lines that fit the cell. Text cut off at the edge ends in an
        ' ellipsis.
        Dim drawFormat As New StringFormat(StringFormatFlags.LineLimit)
        drawFormat.LineAlignment = StringAlignment.Center
        drawFormat.Trimming = StringTrimming.EllipsisCharacter

        'Drawing page header
        Dim rect As New Rectangle(40, 40, CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Width), Me.lblCriteria.Height * 4)
        Dim StringFormatHeader As New StringFormat
        StringFormatHeader.Alignment = StringAlignment.Center
        StringFormatHeader.LineAlignment = StringAlignment.Center
        e.Graphics.DrawString(DCSApp.CompanyName, New Font("Times New Roman", 18, FontStyle.Bold), Brushes.Black, rect, StringFormatHeader)

        'Drawing page header
        rect = New Rectangle(40, 70, CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Width), Me.lblCriteria.Height * 4)
        StringFormatHeader.Alignment = StringAlignment.Center
        StringFormatHeader.LineAlignment = StringAlignment.Center
        e.Graphics.DrawString(Me.lblCriteria.Text, New Font("Times New Roman", 10, FontStyle.Italic), Brushes.Black, rect, StringFormatHeader)

        'Drawing data areas 
        StringFormatHeader.Alignment = StringAlignment.Near


        'Draw column header (using earliest values 
        Dim rowCurrent As DataGridViewRow
        Dim cellBounds As Rectangle
        Dim cellWidths As Integer
        Dim cellheights As Integer = 0

        ' Rows start 70 points below the top margin, leaving room for the two header lines drawn
        ' at y 40 and 70.
        Dim y As Integer = e.MarginBounds.Top + 70
        Dim x As Integer = 0 

        'If this is newpage draw column headers
        If newpage Then
            ' Header cells are sized from the visible cells of row mRow, so their widths line up
            ' with the data columns. Hidden routing columns are skipped.
            rowCurrent = DGVsearch.Rows(mRow)
            'Initialise horizontal
            x = e.MarginBounds.Left - 30


            For Each cellCurrent As DataGridViewCell In rowCurrent.Cells
                If cellCurrent.Visible Then
                    'Fill header area
                    cellBounds = New Rectangle(x, y, cellCurrent.Size.Width, cellCurrent.Size.Height)
                    e.Graphics.FillRectangle(Brushes.Gray, cellBounds)
                    e.Graphics.DrawRectangle(Pens.Gray, cellBounds)

                    'Set format of string (Provides ellipsis when text cut off and
                    'also sets horizontal alignment to match column/cell alignment)
                    Select Case DGVsearch.Columns(cellCurrent.ColumnIndex).DefaultCellStyle.Alignment
                        Case DataGridViewContentAlignment.BottomRight, DataGridViewContentAlignment.MiddleRight
                            drawFormat.Alignment = StringAlignment.Far
                            ' Right-aligned text is nudged 1 point left and left-aligned text 2
                            ' points right, to keep it off the cell border.
                            cellBounds.Offset(-1, 0)
                        Case DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.MiddleCenter
                            drawFormat.Alignment = StringAlignment.Center
                        Case Else
                            drawFormat.Alignment = StringAlignment.Near
                            cellBounds.Offset(2, 0)
                    End Select

                    'Specify StringFormat object so that e.Graphics.DrawString 
                    e.Graphics.DrawString(DGVsearch.Columns(cellCurrent.ColumnIndex).HeaderText, Me.DGVsearch.Font, Brushes.Black, cellBounds, drawFormat)

                    x += cellBounds.Width
                    cellheights = Math.Max(cellheights, cellBounds.Height)
                End If
            Next
            y = y + cellheights
        End If
        newpage = False

        'Draw rows
        Dim r As Integer
        For r = mRow To DGVsearch.RowCount - 1
            'Stop dumping to page at last row 
            If DGVsearch.Rows(r).IsNewRow Then Exit Sub
            'Initialise variables
            rowCurrent = DGVsearch.Rows(r)
            x = e.MarginBounds.Left - 30
            cellheights = 0

            'Output each cell
            x = e.MarginBounds.Left  - 30
            For Each cellCurrent As DataGridViewCell In rowCurrent.Cells
                If cellCurrent.Visible Then

                    'Create area for cell
                    cellBounds = New Drawing.Rectangle(x, y, cellCurrent.Size.Width, cellCurrent.Size.Height)
                    e.Graphics.DrawRectangle(Pens.LightGray, cellBounds)

                    'Set format of string (Provides ellipsis when text cut off and
                    'also sets horizontal alignment to match column/cell alignment)
                    Select Case DGVsearch.Columns(cellCurrent.ColumnIndex).DefaultCellStyle.Alignment
                        Case DataGridViewContentAlignment.BottomRight, DataGridViewContentAlignment.MiddleRight
                            drawFormat.Alignment = StringAlignment.Far
                            cellBounds.Offset(-1, 0)
                        Case DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.MiddleCenter
                            drawFormat.Alignment = StringAlignment.Center
                        Case Else
                            drawFormat.Alignment = StringAlignment.Near
                            cellBounds.Offset(2, 0)
                    End Select
                    'Specify StringFormat object for e.Graphics.DrawString 

                    e.Graphics.DrawString(cellCurrent.FormattedValue.ToString, Me.DGVsearch.Font, Brushes.Black, cellBounds, drawFormat)

                    'loop horizontally
                    x = x + cellBounds.Width

                    cellheights = Math.Max(cellheights, cellBounds.Height)

                End If
            Next
            'loop vertically
            y = y + cellheights
            ' mRow moves forward before the overflow test, so the next page begins with the row
            ' after the last one drawn.
            mRow = r + 1
            ' The test assumes the next row is as tall as this one. For example, a bottom margin
            ' at 1050, with y at 1030 after a 25-point row, gives 1055 > 1050, so a new page
            ' starts.
            If (y + cellheights) > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                newpage = True
                Exit For
            End If

        Next


    End Sub
    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Runs the query and opens a new visible workbook through late-bound COM automation. It writes
    ''' an instruction note in merged cells A1:E5, column names in sheet row 6 and data from row 7
    ''' on, and colours the protected and foreign-key columns. Errors are shown in a message box.
    ''' </summary>
    Private Sub ExportToExcel(ByVal tableName As String, ByVal Query As String, ByVal protectedColNames As String, ByVal FKColNames As String, ByVal HideCols As String)
        Try
            If Query = "" Then Exit Sub
            Dim Sq As New sqlControl


            Sq.Open(Query)
            Dim d As DataTable = Sq.sqlDT
            ' The file name is tableName followed by the current short time with colons removed.
            ' An existing file of that name is deleted only if the user agrees; otherwise the
            ' export stops.
            Dim path As String = "C:\GalbeDor\" & tableName & Replace(TimeOfDay.ToShortTimeString, ":", "") & ".xlsx"

            If IO.File.Exists(path) = True Then
                Dim result As DialogResult = MessageBox.Show("Do you want to replace from the existing file?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    System.IO.File.Delete(path)
                Else
                    Exit Sub
                End If
            End If
            ' CreateObject returns an Object, so every call on app, wb and sheet is late-bound and
            ' resolved at run time.
            Dim app = CreateObject("Excel.Application")
            Dim wb = app.Workbooks.Add()
            Dim sheet = wb.ActiveSheet
            app.Visible = True


            wb = app.Workbooks.Add()
            sheet = wb.ActiveSheet

            Dim dt As DataTable = d
            ' Here row counts sheet columns and col counts sheet rows. The first data row makes
            ' col 6 and is written to sheet row 7.
            Dim row As Integer = 0, col As Integer = 5

            sheet.Range("A1:E5").MergeCells = True
            sheet.Range("A1:E5").Value = "This Excel Sheet can be used to add or update values" & vbNewLine & "Columns With Color Should not be changed" & vbNewLine & " Foreign Keys Should Be Entered as in the software" & vbNewLine & " Do not Change Column Order or Positions while Importing"
            For Each dc As DataColumn In dt.Columns
                row = row + 1
                sheet.Cells(6, row) = dc.ColumnName
            Next

            For Each dr As DataRow In dt.Rows
                col += 1
                row = 0
                For Each dc As DataColumn In dt.Columns
                    row += 1
                    sheet.Cells(col + 1, row) = dr(dc.ColumnName)
                    ' Contains tests for a substring of the whole list text. For example, a column
                    ' named "ID" is coloured when any listed name contains "ID".
                    If protectedColNames.Contains(dc.ColumnName) Then
                        sheet.Cells(col + 1, row).Interior.Color = Drawing.Color.IndianRed
                    End If
                    If FKColNames.Contains(dc.ColumnName) Then
                        sheet.Cells(col + 1, row).Interior.Color = Drawing.Color.DarkSeaGreen
                    End If
                Next
            Next

            sheet.Columns.AutoFit

            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Hides column 0 when there is more than one column. It then bolds the cell of each total
    ''' field in row Rows.Count - 2, keeping the font name and size from the cell's own style, or
    ''' Tahoma 11 when that style has no font.
    ''' </summary>
    Private Sub DGVsearch_DataBindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs)
        Try
            If DGVsearch.Columns.Count > 1 Then
                DGVsearch.Columns(0).Visible = False
            End If
            Dim mstr As String() = mTotalFields.Split(",")
            If mstr.GetUpperBound(0) < 0 Then Exit Sub
            For i As Integer = 0 To mstr.GetUpperBound(0) Step 1
                Dim Celladded As DataGridViewCell = DGVsearch.Item(mstr(i).ToString, DGVsearch.Rows.Count - 2)
                Dim viewBorderStyleOld As DataGridViewCellStyle = New DataGridViewCellStyle()

                If Celladded.Style.Font IsNot Nothing Then
                    viewBorderStyleOld.Font = New System.Drawing.Font(Celladded.Style.Font.Name, Celladded.Style.Font.Size, FontStyle.Bold)
                Else
                    viewBorderStyleOld.Font = New System.Drawing.Font("Tahoma", 11, FontStyle.Bold)
                End If
                Celladded.Style.ApplyStyle(viewBorderStyleOld)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub btnHierarchy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub btnDataReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Selecting tabs 1 to 5 draws the matching graph and shows the chart style list, and clears
    ''' strDailyRpt. Selecting the tab captioned "Daily Sales Report" sets strDailyRpt, which
    ''' switches printing to the text path. It also hides and disables tab 0 and moves the selection
    ''' to index 1.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        Try
            Me.cboGraphStyle.Visible = False
            If e.TabPage.Text <> "Daily Sales Report" Then
                If e.TabPageIndex = 1 Then
                    GraphGenerated(Graph1, Graph1Query)
                    Me.cboGraphStyle.Visible = True
                ElseIf e.TabPageIndex = 2 Then
                    GraphGenerated(Graph2, Graph2Query)
                    Me.cboGraphStyle.Visible = True
                ElseIf e.TabPageIndex = 3 Then
                    GraphGenerated(Graph3, Graph3Query)
                    Me.cboGraphStyle.Visible = True
                ElseIf e.TabPageIndex = 4 Then
                    GraphGenerated(Graph4, Graph4Query)
                    Me.cboGraphStyle.Visible = True
                ElseIf e.TabPageIndex = 5 Then
                    GraphGenerated(Graph5, Graph5Query)
                    Me.cboGraphStyle.Visible = True
                End If
                strDailyRpt = ""
            Else
                If e.TabPage.Text = "Daily Sales Report" Then
                    strDailyRpt = ""
                    strDailyRpt = "Daily Sales"
                End If
                TabControl1.TabPages.Item(0).Visible = False
                TabControl1.TabPages.Item(0).Enabled = False
                If strDailyRpt = "Daily Sales" Then
                    TabControl1.SelectedIndex = 1
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the tilde spec, runs its SQL and binds the result to the passed object. It adds a
    ''' series named by field 1, with X from field 2 and Int32 Y from field 3, and a chart type
    ''' parsed case-insensitively from the selected style text. Errors are shown in a message box.
    ''' </summary>
    Public Sub GraphGenerated(Gr As Object, ByVal strgraphQry As String)
        Try
            Dim strs() As String = Split(strgraphQry, "~")
            Dim sq As New sqlControl
            sq.Open(strs(0))
            Gr.DataSource = sq.sqlDT
            Gr.DataBind()

            Gr.BackColor = My.Settings.MyBGColor
            ' A single existing series is removed before the new one is added, so redrawing a tab
            ' replaces its series.
            If Gr.series.count = 1 Then Gr.series.removeAt(0)
            Gr.series.add(strs(1)) ' series name
            Gr.Series(strs(1)).XValueMember = strs(2) ' Field For X Axis

            ' The X type comes from the X field name. "InvDate" gives Date, and "SaleTime" gives
            ' Time. A name containing both words, such as "DATETIME", gives Date because that test
            ' runs first. Anything else is String.
            If InStr(1, UCase(strs(2)), "DATE") > 0 Then
                Gr.Series(strs(1)).XValueType = DataVisualization.Charting.ChartValueType.Date
            ElseIf InStr(1, UCase(strs(2)), "TIME") > 0 Then
                Gr.Series(strs(1)).XValueType = DataVisualization.Charting.ChartValueType.Time
            Else
                Gr.Series(strs(1)).XValueType = DataVisualization.Charting.ChartValueType.String
            End If

            Gr.Series(strs(1)).YValueMembers = strs(3)   ' Field For Y Axis
            Gr.Series(strs(1)).YValueType = DataVisualization.Charting.ChartValueType.Int32

            Gr.ChartAreas("ChartArea1").BackColor = My.Settings.MyBGColor
            ' Throws when no style is selected, because SelectedItem is then Nothing. The
            ' exception is caught and shown.
            Gr.Series(strs(1)).ChartType = [Enum].Parse(GetType(System.Windows.Forms.DataVisualization.Charting.SeriesChartType), cboGraphStyle.SelectedItem.ToString, True)
            Gr.Legends("Legend1").BackColor = My.Settings.MyBGColor
            Gr.name = strs(4)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Redraws the graph on the current chart tab using the newly chosen chart type. On tab 0
    ''' nothing happens.
    ''' </summary>
    Private Sub cboGraphStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGraphStyle.SelectedIndexChanged
        Try
            If TabControl1.SelectedIndex = 1 Then
                GraphGenerated(Graph1, Graph1Query)
                Me.cboGraphStyle.Visible = True
            ElseIf TabControl1.SelectedIndex = 2 Then
                GraphGenerated(Graph2, Graph2Query)
                Me.cboGraphStyle.Visible = True
            ElseIf TabControl1.SelectedIndex = 3 Then
                GraphGenerated(Graph3, Graph3Query)
                Me.cboGraphStyle.Visible = True
            ElseIf TabControl1.SelectedIndex = 4 Then
                GraphGenerated(Graph4, Graph4Query)
                Me.cboGraphStyle.Visible = True
            ElseIf TabControl1.SelectedIndex = 5 Then
                GraphGenerated(Graph5, Graph5Query)
                Me.cboGraphStyle.Visible = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Header double-clicks (row -1) are ignored. The hidden cells 0 to 2 give the open type, an ID
    ''' and a voucher type. The open type decides whether a voucher form, an item analysis form or a
    ''' narrower child report opens.
    ''' </summary>
    Private Sub DGVsearch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVsearch.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim OpenType As String = DGVsearch.Rows(e.RowIndex).Cells(0).Value.ToString
            Dim UniqueID As Integer = Val(DGVsearch.Rows(e.RowIndex).Cells(1).Value.ToString)
            Dim Vchtypeid As Integer = Val(DGVsearch.Rows(e.RowIndex).Cells(2).Value.ToString)
            Dim VchParentID As Integer = 0
            Dim mstrFleWiseCond As String = String.Empty
            Dim strFilter As String = String.Empty
            strFilter = mstrFilter
            Select Case OpenType.ToUpper
                Case "VoucherOpen".ToUpper
                    If Vchtypeid > 0 Then
                        ' The voucher type's ParentID is looked up before the voucher form is
                        ' loaded.
                        VchParentID = GetTableValue("tblVchType", "ParentID", "where VchTypeID=" & Vchtypeid)
                        LoadForm("", True, UniqueID, False, Vchtypeid, VchParentID, False, False, Nothing, False, Nothing, "", #12:00:00 AM#, #12:00:00 AM#, "", 0, "")
                    End If
                Case "SalesBillDetail".ToUpper, "PurchaseBillDetail".ToUpper
                    ' When column 1 is not "UniqueID", the child filters on that column equal to
                    ' the clicked value. Otherwise it filters on InvDate when column 5 is "Date",
                    ' or on column 5's text. The header checks are case-sensitive.
                    If DGVsearch.Columns(1).HeaderText <> ("UniqueID") Then
                        mstrFleWiseCond = "and " & DGVsearch.Columns(1).HeaderText & "=" & DGVsearch.Rows(e.RowIndex).Cells(1).Value
                        strFilter += mstrFleWiseCond
                        ' These branches overwrite the form's stored total field list and date
                        ' filter, so later double-clicks on this form keep the changed values.
                        mstrTotalField = "GrossAmt,Itemdiscount,Discount,OtherExpense,BillAmt"
                    ElseIf DGVsearch.Columns(5).HeaderText = ("Date") Then
                        Dim n As Date
                        n = DGVsearch.Rows(e.RowIndex).Cells(5).Value
                        n = Format(n, "dd-MMM-yyyy")
                        mstrDateFilter = "and InvDate='" & n & "'"
                    Else
                        Dim strcolName As String = DGVsearch.Columns(5).HeaderText
                        ' Single quotes are doubled so the value stays one SQL string literal. For
                        ' example, A'B becomes A''B.
                        mstrFleWiseCond = "and " + strcolName + "= '" & Replace(DGVsearch.Rows(e.RowIndex).Cells(5).Value & "", "'", "''") & "'"
                        strFilter += mstrFleWiseCond
                        mstrTotalField = "GrossAmt,Itemdiscount,Discount,OtherExpense,BillAmt"
                    End If
                    ' Column 0 of the child's query is 'VoucherOpen', so a double-click in the
                    ' child report opens the voucher.
                    Dim strsql As String = "SELECT      'VoucherOpen' as OpenType,InvId as UniqueId,VchTypeID as VchTypeID,CCID,0 as Column5,InvNo,InvDate,InvTime,Party,MobileNo,MOP,State,Email,GrossAmt,ItemDiscountTotal,Discount,OtherExpense,BillAmt FROM   " & mstrReportType & " " & strFilter & mstrDateFilter & " order  by InvId"
                    Dim MReport As New frmreportDisplay
                    Dim Mform As System.Windows.Forms.Form = MReport
                    DockChildForm(Mform, "full")
                    MReport = Mform
                    ' Show runs Load before ShowReport, so the chart tabs are already detached
                    ' when ShowReport adds them.
                    MReport.Show()

                    MReport.ShowReport(strsql, "", "", "", "", "", mstrheading, 0, mstrTotalField, mstrsqlFormatFields, mstrColumnWidth, mstrDuplicateFields, "", "", "", False, mstrReportType, mstrreportfilter, False, mdtFromDate, mdtToDate)

                    MReport.Show()
                    MReport.Visible = True
                    MReport.Focus()
                Case "ItemAnalysis".ToUpper, "Stock".ToUpper
                    Dim strID As Integer = Val(DGVsearch.Rows(e.RowIndex).Cells(1).Value)
                    ' Opens the item analysis form for the clicked ID over this report's period.
                    LoadForm("ITEMANALYSIS", True, strID, False, 0, 0, False, False, Nothing, False, Nothing, "", mdtFromDate, mdtToDate, "StockReports", 0, "")

                Case "ItemDetailSales".ToUpper, "ItemDetailPurchase".ToUpper
                    Dim strID As Integer = Val(DGVsearch.Rows(e.RowIndex).Cells(1).Value)
                    Dim strColumn1 As String = DGVsearch.Columns(1).HeaderText.ToString
                    ' Filters the child on column 1 equal to the clicked ID. When that column is
                    ' HSNID, it also filters on the TaxClassID from cell 2.
                    Dim mstrFleWiseCond1 As String = "and " & strColumn1 & "=" & strID

                    Dim strCalludes1 As String = mstrFleWiseCond1
                    If strColumn1 = "HSNID" Then
                        Dim mstrFleWiseCond2 As String = "and TaxClassID=" + Val(DGVsearch.Rows(e.RowIndex).Cells(2).Value).ToString
                        strCalludes1 += mstrFleWiseCond2
                    End If
                    ' The table name is mstrReportType with "item" appended, so "Sales" becomes
                    ' "Salesitem". Rows are grouped per item, and the first column 'ItemAnalysis'
                    ' routes the child's double-clicks to the item analysis case.
                    Dim strsql As String = "SELECT      'ItemAnalysis' as OpenType,ItemId as UniqueId,0 as Column3,0 as column4,0 as Column5,ItemCode,ItemName,Manufacturer,Category,PLUNO,(PGNAME) as ProductGroupName,sum(Qty) as Qty,sum(Rate) as Rate,sum(ItemAmount) as ItemAmount,sum(ItemDiscount) as ItemDiscount,sum(iNetAmount) as iNetAmount from " & mstrReportType & "item " & mstrFilter & mstrDateFilter & strCalludes1 & " group by ItemCode,ItemName,Manufacturer,Category,PLUNO,PGNAME,ItemID"
                    Dim MReport As New frmreportDisplay
                    Dim Mform As System.Windows.Forms.Form = MReport
                    DockChildForm(Mform, "full")
                    MReport = Mform
                    MReport.Show()
                    MReport.ShowReport(strsql, "", "", "", "", "", mstrheading, 0, mstrTotalField, mstrsqlFormatFields, mstrColumnWidth, mstrDuplicateFields, "", "", "", False, mstrReportType, mstrreportfilter, False, mdtFromDate, mdtToDate)
                    MReport.Show()
                    MReport.Visible = True
                    MReport.Focus()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Panel2.BringToFront()
        ' Toggles the search panel and brings it in front of the grid.
        Panel2.Visible = Not Panel2.Visible
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Filled by ShowReport and read when a double-click builds a child report.
    ''' </summary>
    Dim mstrTotalField, mstrheading, mstrsqlFormatFields, mstrColumnWidth, mstrDuplicateFields, mstrFilter, mstrDateFilter, mstrreportfilter, mstrReportType As String
    'Sorting
    Dim LastSortedCol As Integer
    Dim LastSortedMethod As String
    ''' <summary>
    ''' Becomes True once the user agrees to lose the totals. After that, later sorts rebind nothing
    ''' and ask nothing.
    ''' </summary>
    Dim mblnAvoidTotals As Boolean = False
    ''' <summary>
    ''' Passed to FillReportManual with the grid. SetTotalAndFooterOfReport formats its cells and
    ''' appends it as the total row.
    ''' </summary>
    Dim MyTotalRow As DataGridViewRow
    Dim mTotalFields As String
    ''' <summary>
    ''' Records column widths, sets the sort on rsbind's bsData and, the first time only, asks
    ''' whether to drop the totals and rebind the grid to the raw data. It then restores the widths
    ''' and hidden columns by position. For example, clicking column 6 twice sorts ascending and
    ''' then descending.
    ''' </summary>
    Private Sub DGVsearch_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVsearch.ColumnHeaderMouseClick
        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            'code to preserve the column width during sort is done

            Dim mTable(DGVsearch.Columns.Count) As String

            Dim i As Integer

            For i = 0 To DGVsearch.Columns.Count - 1
                If DGVsearch.Columns.Item(i).Visible = False Then
                    mTable(i) = 0
                Else
                    mTable(i) = DGVsearch.Columns.Item(i).Width
                End If
            Next i
            'Sort in ascending or descending order 

            If LastSortedCol = e.ColumnIndex Then
                If LastSortedMethod = " ASC" Then LastSortedMethod = " DESC" Else LastSortedMethod = " ASC"
            Else
                LastSortedMethod = " ASC"
            End If
            LastSortedCol = e.ColumnIndex
            rsbind.bsData.Sort = DGVsearch.Columns(e.ColumnIndex).Name & LastSortedMethod
            'code to preserve the column width during sort is done
            If mblnAvoidTotals = False Then
                If MsgBox("Columns sorting may remove the total fields and will show only the raw data. Are you sure to continue.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    mblnAvoidTotals = True
                    ' Clears the data source, rows and columns before rebinding, so the columns
                    ' are generated fresh from bsData.
                    DGVsearch.DataSource = Nothing
                    DGVsearch.Rows.Clear()
                    DGVsearch.Columns.Clear()
                    DGVsearch.DataSource = rsbind.bsData
                    Application.DoEvents()
                Else
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            '*****Code for showing grid with preserve column width ****************
            Application.DoEvents()
            DGVsearch.ColumnHeadersVisible = True
            Application.DoEvents()
            For mCol As Integer = 0 To DGVsearch.Columns.Count - 1
                ' Widths are restored by position, which relies on the rebound columns keeping the
                ' same order as before.
                If UBound(mTable) > 0 Then
                    If mCol <= UBound(mTable) Then
                        If mTable(mCol) = 0 Then
                            DGVsearch.Columns(mCol).Visible = False
                        Else
                            DGVsearch.Columns(mCol).Width = mTable(mCol)
                        End If
                    End If
                End If
            Next
            '**************************************************************
            Me.Cursor = Cursors.Default
            Application.DoEvents()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Hides the chart style list on every tab change. While Daily Sales is active, selecting tab 0
    ''' jumps back to tab 1, so the grid tab is not shown.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            Me.cboGraphStyle.Visible = False
            If TabControl1.SelectedIndex = 0 Then
                If strDailyRpt = "Daily Sales" Then
                    TabControl1.SelectedIndex = 1
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub frmreportDisplay_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles MyBase.GiveFeedback
    End Sub

    Private Sub TableLayoutPanelCust1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanelCust1.Paint

    End Sub
    ''' <summary>
    ''' Holds "Daily Sales" while the Daily Sales Report tab is selected, and "" after selecting
    ''' tabs 1 to 5. btnprint_Click and the tab handlers branch on it.
    ''' </summary>
    Dim strDailyRpt As String = ""
End Class
