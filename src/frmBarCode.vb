' Builds and prints barcode labels from a grid of stock batches, each row carrying a label count.
' loadwindow must run first: it fills the design list for the voucher type and, for a voucher,
' preloads its lines. After that the search box adds batches and the user edits counts in the
' grid. Every entry goes through AddLabelRow, so each batch appears only once, and ShowTotal keeps
' the label total current. Printing re-reads each batch from stock and expands it into one row per
' label. It writes the chosen design to a file and hands both to the report viewer form.
Imports Microsoft.Reporting.WinForms
''' <summary>
''' Barcode labels. Opened on a voucher (loadwindow with its InvID and the print scheme chosen
''' there) it lists the voucher's items with their quantities as label counts; opened as the
''' barcode manager (InvID 0) batches are added by barcode or by item code/name. The labels print
''' through the report viewer with a barcode design of tblReportXML (isBarcode = 1), one data row
''' per label, the Barcode column holding the Code128 text of the batch code.
''' </summary>
Public Class frmBarCode
    ''' <summary>
    ''' Voucher type of the calling voucher: it picks the label designs offered and is passed on to
    ''' the report viewer.
    ''' </summary>
    Dim MVchTypeID As Long
    ''' <summary>
    ''' A value above zero puts the form in voucher mode and loads that voucher's lines; zero leaves
    ''' an empty manager list.
    ''' </summary>
    Dim MInvID As Long
    Dim MVchNo As String = ""
    ''' <summary>
    ''' Grid source holding one row per stock batch, keyed by ItemStockID; printing reads only
    ''' ItemStockID and Labels back from it.
    ''' </summary>
    Dim dtLabels As DataTable
    ''' <summary>
    ''' Shared by every label query, including the empty print query, so the rows copied at print
    ''' time match the print table's columns by name.
    ''' </summary>
    Const LabelColumns As String = "s.ItemStockID, m.ItemCode, m.ItemName, m.ItemNameUniCode, s.BatchCode, s.BatchUnique, s.MRP, s.Srate1 as Rate, s.Expirydate as Expiry, c.Category, f.MnfName "
    Const LabelFrom As String = " from tblItemStock s inner join tblItemMaster m on m.ItemID = s.ItemID left outer join tblCategories c on c.CategoryID = m.CategoryID left outer join tblManufacturer f on f.MnfID = m.MNFID "
    ''' <summary>
    ''' Fixed path that each print overwrites with the selected design before the viewer loads it.
    ''' </summary>
    Const rdlcFile As String = "C:\DCSData\Barcode.rdlc"

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub loadwindow(ByVal VchTypeID As Long, ByVal InvID As Long, ByVal VchNo As String, ByVal SchemeName As String)
        Try
            MVchTypeID = VchTypeID
            MInvID = InvID
            ' Appending "" turns a Nothing voucher number into an empty string for the label and
            ' the InvNo parameter.
            MVchNo = VchNo & ""
            NewLabelTable()

            ' Barcode designs made for this voucher type.
            cboScheme.Items.Clear()
            Dim rs As New sqlControl
            rs.AddParam("@VchTypeID", MVchTypeID)
            rs.Open("select ReportID,ReportName from tblReportXML where isBarcode = 1 and VchTypeID = @VchTypeID order by ReportName")
            Do While Not rs.eof
                cboScheme.AddItem(rs("ReportName").ToString, Val(rs("ReportID").ToString))
                rs.MoveNext()
            Loop
            If cboScheme.Items.Count > 0 Then cboScheme.SelectedIndex = 0
            ' A scheme name that is not in the list leaves no design selected, so printing will
            ' ask for one.
            If SchemeName <> "" Then cboScheme.SelectedIndex = cboScheme.FindStringExact(SchemeName)

            If MInvID > 0 Then
                Me.Text = "Barcode Printing"
                lblVoucher.Text = MVchNo
                AddVoucherItems()
            Else
                Me.Text = "Barcode Manager"
                lblVoucher.Text = ""
            End If
            ShowTotal()
            txtSearchBarcode.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the table rather than clearing it, so the grid is rebound and its column settings
    ''' are applied again; the Clear button relies on this.
    ''' </summary>
    Private Sub NewLabelTable()
        dtLabels = New DataTable
        dtLabels.Columns.Add("ItemStockID", GetType(Long))
        dtLabels.Columns.Add("ItemCode", GetType(String))
        dtLabels.Columns.Add("ItemName", GetType(String))
        dtLabels.Columns.Add("BatchCode", GetType(String))
        dtLabels.Columns.Add("MRP", GetType(Double))
        dtLabels.Columns.Add("Rate", GetType(Double))
        dtLabels.Columns.Add("Labels", GetType(Integer))
        DGVBarcode.DataSource = dtLabels
        DGVBarcode.Columns("ItemStockID").Visible = False
        For Each col As DataGridViewColumn In DGVBarcode.Columns
            ' Only the label count can be edited; all other columns are read-only.
            col.ReadOnly = (col.Name <> "Labels")
        Next
        DGVBarcode.Columns("ItemName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    ''' <summary>
    ''' Keeps one row per batch: adding a batch already listed adds to its count, so scanning the
    ''' same barcode twice gives one row with 2 labels.
    ''' </summary>
    Private Sub AddLabelRow(ByVal ItemStockID As Long, ByVal ItemCode As String, ByVal ItemName As String, ByVal BatchCode As String, ByVal MRP As Double, ByVal Rate As Double, ByVal Labels As Integer)
        ' A batch already listed gets the extra labels on its row.
        For Each dr As DataRow In dtLabels.Rows
            If Val(dr("ItemStockID").ToString) = ItemStockID Then
                dr("Labels") = Val(dr("Labels").ToString) + Labels
                Exit Sub
            End If
        Next
        dtLabels.Rows.Add(ItemStockID, ItemCode, ItemName, BatchCode, MRP, Rate, Labels)
    End Sub

    ''' <summary>
    ''' One row per batch line of the voucher; the line quantity is the number of labels.
    ''' </summary>
    Private Sub AddVoucherItems()
        Dim strDetail As String
        ' The parent of the voucher type chooses which detail table holds the voucher lines; any
        ' parent not listed falls back to purchase items.
        Select Case Val(GetTableValue("tblVchType", "ParentID", " where VchTypeID=" & Val(MVchTypeID)) & "")
            Case 1, 3, 18
                strDetail = "tblSalesItem"
            Case 5, 6, 16, 17, 41, 1005
                strDetail = "tblStockJournalItem"
            Case 20
                strDetail = "tblRepackingItem"
            Case Else
                strDetail = "tblPurchaseItem"
        End Select
        Dim rs As New sqlControl
        rs.AddParam("@InvID", MInvID)
        ' Lines are matched to stock on both ItemID and BatchUnique and read in SlNo order; two
        ' lines of the same batch merge into one row with their quantities summed.
        rs.Open("select " & LabelColumns & ", d.Qty " & LabelFrom & " inner join " & strDetail & " d on d.ItemID = s.ItemID and d.BatchUnique = s.BatchUnique where d.InvID = @InvID order by d.SlNo")
        Do While Not rs.eof
            ' The quantity is rounded up and never goes below one label, so 2.5 gives 3, and 0 or
            ' a negative quantity gives 1.
            AddLabelRow(Val(rs("ItemStockID").ToString), rs("ItemCode").ToString, rs("ItemName").ToString, rs("BatchCode").ToString, Val(rs("MRP").ToString), Val(rs("Rate").ToString), Math.Max(1, CInt(Math.Ceiling(Val(rs("Qty").ToString)))))
            rs.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Adds the batches found by barcode (batch code) or by item code/name, one label each.
    ''' </summary>
    Public Sub txtSearchBarcode_TButtonClick(sender As Object, e As EventArgs) Handles txtSearchBarcode.TButtonClick
        Try
            If Trim(txtSearchBarcode.Text) = "" Then Exit Sub
            If dtLabels Is Nothing Then NewLabelTable()
            Dim rs As New sqlControl
            If rdbSearchBarcode.Checked Then
                rs.AddParam("@Key", Trim(txtSearchBarcode.Text))
                ' By barcode the key must equal the batch code or the unique batch key, with no
                ' active filter; the name search below takes partial matches and treats a null
                ' ActiveStatus as active.
                rs.Open("select " & LabelColumns & LabelFrom & " where s.BatchCode = @Key or s.BatchUnique = @Key")
            Else
                rs.AddParam("@Key", "%" & Trim(txtSearchBarcode.Text) & "%")
                rs.Open("select " & LabelColumns & LabelFrom & " where (m.ItemCode like @Key or m.ItemName like @Key) and isnull(s.ActiveStatus,1) = 1 order by m.ItemName")
            End If
            If rs.eof Then
                ' The search text is left in the box so it can be corrected.
                NotifyIcon("Barcode", "No batch found for " & txtSearchBarcode.Text, 3000)
                Exit Sub
            End If
            ' Every matching batch is added with one label, so a broad name search can add many
            ' rows at once.
            Do While Not rs.eof
                AddLabelRow(Val(rs("ItemStockID").ToString), rs("ItemCode").ToString, rs("ItemName").ToString, rs("BatchCode").ToString, Val(rs("MRP").ToString), Val(rs("Rate").ToString), 1)
                rs.MoveNext()
            Loop
            ShowTotal()
            txtSearchBarcode.Text = ""
            txtSearchBarcode.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtSearchBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearchBarcode_TButtonClick(sender, e)
            ' Stops the Enter key from also being handled by the text box after the search has
            ' run.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub ShowTotal()
        Dim intTotal As Integer = 0
        If dtLabels IsNot Nothing Then
            For Each dr As DataRow In dtLabels.Rows
                ' Val reads an emptied cell as 0, so a blank count adds nothing to the total.
                intTotal += Val(dr("Labels").ToString)
            Next
        End If
        lblTotalLabels.Text = intTotal & " label(s)"
    End Sub

    Private Sub DGVBarcode_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBarcode.CellEndEdit
        ShowTotal()
    End Sub

    Private Sub DGVBarcode_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVBarcode.DataError
        MsgBox("Please enter the number of labels as a whole number.", MsgBoxStyle.Information)
        ' A count that cannot be stored in the Integer column stays in edit mode instead of
        ' raising an error.
        e.Cancel = True
        e.ThrowException = False
    End Sub

    Private Async Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Commits a count still being typed so that it is included in this print.
            DGVBarcode.EndEdit()
            If dtLabels Is Nothing OrElse dtLabels.Rows.Count = 0 Then
                MsgBox("There are no labels to print.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If cboScheme.SelectedIndex < 0 Then
                MsgBox("Please select a label design.", MsgBoxStyle.Information)
                cboScheme.Focus()
                Exit Sub
            End If
            Dim SchemeName As String = cboScheme.Text
            Dim rsDesign As New sqlControl
            ' ItemData holds the ReportID of the selected design.
            rsDesign.AddParam("@ReportID", Val(cboScheme.ItemData(cboScheme.SelectedIndex).ToString))
            rsDesign.Open("select ReportData from tblReportXML where ReportID = @ReportID")
            ' A design row that is missing or empty stops the print before any file is written.
            If rsDesign.eof OrElse rsDesign("ReportData").ToString = "" Then
                MsgBox("The label design " & SchemeName & " is empty. Please design it first.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If Not System.IO.Directory.Exists("C:\DCSData") Then System.IO.Directory.CreateDirectory("C:\DCSData")
            Using sw As New System.IO.StreamWriter(rdlcFile)
                Await sw.WriteLineAsync(rsDesign("ReportData").ToString)
            End Using

            ' The viewer binds rs.sqlDT and reopens rs.QueryString for its designer, so the query
            ' carries no values; the label rows are added to its table here, one per label.
            Dim rs As New sqlControl
            rs.Open("select " & LabelColumns & LabelFrom & " where 1 = 0")
            If Not rs.sqlDT.Columns.Contains("Barcode") Then rs.sqlDT.Columns.Add("Barcode", GetType(String))
            Dim code As New BarcodeFree.Code128
            For Each drLabel As DataRow In dtLabels.Rows
                Dim intCopies As Integer = Val(drLabel("Labels").ToString)
                ' Rows with a zero or negative count are skipped, so a count can be set to 0 to
                ' leave a batch out without removing it.
                If intCopies <= 0 Then Continue For
                Dim rsItem As New sqlControl
                rsItem.AddParam("@ItemStockID", Val(drLabel("ItemStockID").ToString))
                ' The batch is re-read so labels show the current stock values and the extra
                ' columns the grid does not hold; a batch no longer in stock is skipped.
                rsItem.Open("select " & LabelColumns & LabelFrom & " where s.ItemStockID = @ItemStockID")
                If rsItem.eof Then Continue For
                Dim drSource As DataRow = rsItem.sqlDT.Rows(0)
                ' Each label is its own row, so a count of 3 adds three identical rows, each with
                ' its Barcode value.
                For i As Integer = 1 To intCopies
                    Dim dr As DataRow = rs.sqlDT.NewRow
                    For Each col As DataColumn In rsItem.sqlDT.Columns
                        ' Copies only the columns the print table has, matched by name.
                        If rs.sqlDT.Columns.Contains(col.ColumnName) Then dr(col.ColumnName) = drSource(col)
                    Next
                    dr("Barcode") = code.Encode(drSource("BatchCode").ToString)
                    rs.sqlDT.Rows.Add(dr)
                Next
            Next

            Dim ReportParam As New List(Of ReportParameter)
            ReportParam.Add(New ReportParameter("CompanyName", DCSApp.CompanyName & " "))
            ReportParam.Add(New ReportParameter("CompanyAddress", DCSApp.Address & " "))
            ReportParam.Add(New ReportParameter("ReportName", SchemeName))
            ReportParam.Add(New ReportParameter("InvNo", MVchNo & " "))

            Dim rv As New frmReportViewer
            rv.rpt.ProcessingMode = ProcessingMode.Local
            rv.MdiParent = frmMDIParent
            Call DockChildForm(rv, "full")
            rv.Show()
            ' The final argument passes the total number of label rows built above.
            rv.LoadReport(rdlcFile, SchemeName, rs, "Barcode", MVchTypeID, ReportParam, False, False, True, False, rs.sqlDT.Rows.Count)
            rv.Focus()
            ' The cursor is reset on both the success path and the error path.
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        NewLabelTable()
        ShowTotal()
        txtSearchBarcode.Focus()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmBarCode_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then btnPrint_Click(Me, e)
    End Sub

    Private Sub frmBarCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim style As New InventoryBiz.WindowStyles
            style.changewindowColor(Me)
            ' Creates the table when the form is shown without loadwindow having run, so search
            ' and print have a table to work with.
            If dtLabels Is Nothing Then NewLabelTable()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
