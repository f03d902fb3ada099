' Loads one print scheme into an in-memory DataSet, lets the user edit its page settings and
' placed fields, and turns that layout plus gobjprint into fixed-width page text for preview or
' printing. SetformType records the scheme and voucher identity and calls LoadScheme, which fills
' mDesign from the stored XML or a default layout and binds its Field table to the grid. Every
' preview, save and print first runs StorePage so the Page row matches the text boxes. BuildText
' then lays out each field in character arrays through PlaceText. Printing either hands the
' written file to an external program or pages it through a PrintDocument, with mPages and
' mPageIndex carrying state between print events.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

''' <summary>
''' Character-mode ("DOS") print designer of the voucher windows: the print schemes of
''' tblReportXML with isBarcode = 2. A layout is a page width in characters, a header block, a
''' block of item lines (items per page) and a footer block; each placed field is a member of
''' gobjprint (the voucher's FillPrintDetails fills it) or a fixed text, at a row and column, with
''' a width and an alignment. The layout is kept as XML in tblReportXML.DesignData; the item-name
''' width and the serial-number / description / split options are kept in the scheme's own columns,
''' which the voucher windows read when they fill gobjprint. Printing writes the page text to
''' Print\&lt;scheme&gt;.txt beside the program and sends it through Print.exe when it is there,
''' otherwise to the chosen printer in a fixed-pitch font, pages split by form feeds.
''' </summary>
Public Class frmPrintDesigner
    ''' <summary>
    ''' Key of the tblReportXML row that is read and updated, and part of the print file name.
    ''' </summary>
    Private mReportID As Long
    Private mVchTypeID As Long
    Private mParentVchTypeID As Long
    Private mReportName As String = ""
    ''' <summary>
    ''' Chooses whether the preview draws gobjprint values or bracketed field names.
    ''' </summary>
    Private mblnShowValues As Boolean
    ''' <summary>
    ''' Holds a Page table that has exactly one row in use (Rows(0)) and a Field table. The grid is
    ''' bound to the Field table, so grid edits change the layout directly.
    ''' </summary>
    Private mDesign As DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens scheme ReportID (the voucher window's selected print scheme) of voucher type
    ''' VchTypeID. blnShowValues shows the voucher now in gobjprint instead of the field names;
    ''' blnPrintNow prints it at once.
    ''' </summary>
    Public Sub SetformType(ByVal ParentVchTypeID As Long, ByVal ReportID As Long, ByVal VchTypeID As Long, ByVal ReportName As String, ByVal blnShowValues As Boolean, ByVal blnPrintNow As Boolean)
        Try
            mParentVchTypeID = ParentVchTypeID
            mReportID = ReportID
            mVchTypeID = VchTypeID
            mReportName = ReportName
            mblnShowValues = blnShowValues
            Me.Text = "Print Designer - " & ReportName
            txtScheme.Text = ReportName
            ' LoadScheme must run first, because RefreshPreview and printing read Page row 0 and
            ' the Field rows that it creates.
            LoadScheme()
            RefreshPreview()
            If blnPrintNow Then btnprint_Click(Me, EventArgs.Empty)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub frmPrintDesigner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
            Me.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
            ' A fixed-pitch font lines the preview columns up the same way as the character
            ' printout.
            txtPreview.Font = New Font("Courier New", 9.0!)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>The voucher windows keep one designer and show it again for the next voucher, so
    ''' closing only hides it; Dispose ends it.</summary>
    Private Sub frmPrintDesigner_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes started by the user are turned into a hide; other close reasons, such as
        ' application shutdown, close the form.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

#Region "Fields of gobjprint"
    ''' <summary>The members of gobjprint a layout can place: the single values (header and
    ''' footer) or the per-item arrays (item lines).</summary>
    Friend Shared Function PrintFieldNames(ByVal blnItemFields As Boolean) As List(Of String)
        Dim names As New List(Of String)
        ' Reads the public instance fields of objPrint by reflection. Array fields are the
        ' per-item values and the rest are single values. NoOfItems is left out because BuildText
        ' reads it as the item count, not as a placeable value.
        For Each f As FieldInfo In GetType(mdlMain.objPrint).GetFields(BindingFlags.Public Or BindingFlags.Instance)
            If f.FieldType.IsArray = blnItemFields AndAlso f.Name <> "NoOfItems" Then names.Add(f.Name)
        Next
        names.Sort(StringComparer.OrdinalIgnoreCase)
        Return names
    End Function

    ''' <summary>The value of a gobjprint member as text: ItemIndex picks the line (1 to
    ''' NoOfItems) of an item field; "" where the member or the line is missing.</summary>
    Friend Shared Function PrintFieldValue(ByVal FieldName As String, ByVal ItemIndex As Long) As String
        ' The lookup ignores case, so a stored name such as "invno" still resolves whatever the
        ' case of the member.
        Dim f As FieldInfo = GetType(mdlMain.objPrint).GetField(FieldName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If f Is Nothing Then Return ""
        Dim value As Object = f.GetValue(gobjprint)
        If value Is Nothing Then Return ""
        If f.FieldType.IsArray Then
            Dim arr As Array = CType(value, Array)
            ' ItemIndex is used directly as the array index, so item 1 reads element 1. An index
            ' outside the array, or one passed for a single-value field, does not fail: for arrays
            ' it gives "", and for single values it is ignored.
            If ItemIndex < 0 OrElse ItemIndex >= arr.Length Then Return ""
            value = arr.GetValue(ItemIndex)
            If value Is Nothing Then Return ""
        End If
        Return value.ToString()
    End Function
#End Region

#Region "Scheme"
    ''' <summary>
    ''' Defines the only columns a layout can have. ReadXml with IgnoreSchema fills this structure
    ''' and discards XML data that does not match it.
    ''' </summary>
    Private Function NewDesign() As DataSet
        Dim ds As New DataSet("PrintDesign")
        Dim page As DataTable = ds.Tables.Add("Page")
        page.Columns.Add("PageWidth", GetType(Integer))
        page.Columns.Add("HeaderLines", GetType(Integer))
        page.Columns.Add("ItemsPerPage", GetType(Integer))
        page.Columns.Add("FooterLines", GetType(Integer))
        page.Columns.Add("PrinterName", GetType(String))
        Dim fld As DataTable = ds.Tables.Add("Field")
        fld.Columns.Add("Section", GetType(String))
        fld.Columns.Add("FieldName", GetType(String))
        fld.Columns.Add("Caption", GetType(String))
        fld.Columns.Add("Row", GetType(Integer))
        fld.Columns.Add("Col", GetType(Integer))
        fld.Columns.Add("Width", GetType(Integer))
        fld.Columns.Add("Align", GetType(String))
        Return ds
    End Function

    ''' <summary>A starting layout for a scheme that has none yet: invoice head, one line per
    ''' item and the totals.</summary>
    Private Sub AddDefaultLayout(ByVal ds As DataSet)
        ' Page values in column order: 80 characters wide, 8 header lines, 20 items per page, 6
        ' footer lines, and an empty printer name (the default printer).
        ds.Tables("Page").Rows.Add(80, 8, 20, 6, "")
        Dim f As DataTable = ds.Tables("Field")
        ' Values follow the NewDesign column order: Section, FieldName, Caption, Row, Col, Width,
        ' Align. Row counts from 0 within its section.
        f.Rows.Add("Header", "PageHeader", "", 0, 30, 20, "Center")
        f.Rows.Add("Header", "Text", "Bill No :", 2, 0, 10, "Left")
        f.Rows.Add("Header", "invno", "", 2, 10, 20, "Left")
        f.Rows.Add("Header", "Text", "Date :", 2, 50, 7, "Left")
        f.Rows.Add("Header", "InvDate", "", 2, 57, 15, "Left")
        f.Rows.Add("Header", "PartyName", "", 3, 0, 40, "Left")
        f.Rows.Add("Header", "PartyAddress1", "", 4, 0, 40, "Left")
        f.Rows.Add("Header", "PartyGSTIN", "", 5, 0, 40, "Left")
        ' A fixed caption line whose headings roughly follow the item columns laid out below it.
        f.Rows.Add("Header", "Text", "No  Item                          Qty       Rate      Amount", 7, 0, 80, "Left")
        f.Rows.Add("Item", "SlNo", "", 0, 0, 3, "Left")
        f.Rows.Add("Item", "ItemName", "", 0, 4, 28, "Left")
        f.Rows.Add("Item", "Qty", "", 0, 32, 8, "Right")
        f.Rows.Add("Item", "Rate", "", 0, 41, 10, "Right")
        f.Rows.Add("Item", "NetVal", "", 0, 52, 11, "Right")
        f.Rows.Add("Footer", "Text", "Total Qty :", 1, 0, 12, "Left")
        f.Rows.Add("Footer", "QtyTotal", "", 1, 12, 10, "Left")
        f.Rows.Add("Footer", "Text", "Tax :", 1, 30, 6, "Left")
        f.Rows.Add("Footer", "taxamount", "", 1, 36, 10, "Right")
        f.Rows.Add("Footer", "Text", "Net Amount :", 2, 38, 13, "Left")
        f.Rows.Add("Footer", "BillAmount", "", 2, 52, 11, "Right")
        f.Rows.Add("Footer", "Inwords", "", 4, 0, 80, "Left")
    End Sub

    Private Sub LoadScheme()
        Dim rs As New sqlControl
        ' A fresh DataSet on each load keeps rows of a previously shown scheme out of this one,
        ' since the form is reused.
        mDesign = NewDesign()
        Dim strDesign As String = ""
        rs.AddParam("@ReportID", mReportID)
        rs.Open("Select ReportID,ReportName,DesignData,CharWidthSerialNo,BlnShowSerialNo,blnShowDescription,blnDontSplitItemToNextLine From tblReportXML Where ReportID=@ReportID")
        If Not rs.eof Then
            strDesign = rs("DesignData").ToString()
            ' The item-name width is stored in the CharWidthSerialNo column, and the save writes
            ' it back there.
            txtItemNameWidth.Text = Val(rs("CharWidthSerialNo").ToString())
            chkShowSerialNo.Checked = Val(rs("BlnShowSerialNo").ToString()) = 1
            chkShowDescription.Checked = Val(rs("blnShowDescription").ToString()) = 1
            chkDontSplit.Checked = Val(rs("blnDontSplitItemToNextLine").ToString()) = 1
        Else
            MsgBox("Print scheme " & mReportName & " is not found", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End If
        ' Only text that starts with "<" is parsed. Empty or non-XML DesignData, or XML that fails
        ' to parse, leaves an empty Page table, which receives the default layout below.
        If strDesign.TrimStart().StartsWith("<") Then
            Try
                mDesign.ReadXml(New StringReader(strDesign), XmlReadMode.IgnoreSchema)
            Catch ex As Exception
                mDesign = NewDesign()
            End Try
        End If
        If mDesign.Tables("Page").Rows.Count = 0 Then AddDefaultLayout(mDesign)

        Dim page As DataRow = mDesign.Tables("Page").Rows(0)
        txtPageWidth.Text = Val(page("PageWidth").ToString())
        txtHeaderLines.Text = Val(page("HeaderLines").ToString())
        txtItemsPerPage.Text = Val(page("ItemsPerPage").ToString())
        txtFooterLines.Text = Val(page("FooterLines").ToString())

        cmbPrinter.Items.Clear()
        For Each p As String In PrinterSettings.InstalledPrinters
            cmbPrinter.Items.Add(p)
        Next
        ' Setting Text keeps a saved printer name even if that printer is not in the list. An
        ' empty name leaves PrintDocument on the default printer.
        cmbPrinter.Text = page("PrinterName").ToString()

        cmbSection.Items.Clear()
        cmbSection.Items.AddRange(New Object() {"Header", "Item", "Footer"})
        ' Selecting an item raises SelectedIndexChanged, which fills lstFields with the header
        ' fields.
        cmbSection.SelectedIndex = 0

        dgvFields.DataSource = mDesign.Tables("Field")
        If dgvFields.Columns.Contains("Align") Then dgvFields.Columns.Remove("Align")
        If Not dgvFields.Columns.Contains("colAlign") Then
            Dim colAlign As New DataGridViewComboBoxColumn
            colAlign.Name = "colAlign"
            colAlign.DataPropertyName = "Align"
            colAlign.HeaderText = "Align"
            colAlign.Items.AddRange("Left", "Right", "Center")
            dgvFields.Columns.Add(colAlign)
        End If
        dgvFields.Columns("colAlign").DisplayIndex = dgvFields.Columns.Count - 1
        ' Section and FieldName are set only when a field is added, which keeps item rows paired
        ' with array members.
        dgvFields.Columns("Section").ReadOnly = True
        dgvFields.Columns("FieldName").ReadOnly = True
    End Sub

    Private Sub StorePage()
        Dim page As DataRow = mDesign.Tables("Page").Rows(0)
        ' Clamps the typed values. Val turns non-numeric text into 0, so "abc" in items per page
        ' becomes 1. The minimum of 1 also keeps BuildText from dividing by zero.
        page("PageWidth") = Math.Max(10, CInt(Val(txtPageWidth.Text)))
        page("HeaderLines") = Math.Max(0, CInt(Val(txtHeaderLines.Text)))
        page("ItemsPerPage") = Math.Max(1, CInt(Val(txtItemsPerPage.Text)))
        page("FooterLines") = Math.Max(0, CInt(Val(txtFooterLines.Text)))
        page("PrinterName") = cmbPrinter.Text
        ' Commits a cell still being edited, so the preview and the saved XML include it.
        dgvFields.EndEdit()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            StorePage()
            Dim sw As New StringWriter
            ' Writes only the data; LoadScheme rebuilds the structure with NewDesign before
            ' reading it back.
            mDesign.WriteXml(sw, XmlWriteMode.IgnoreSchema)
            Dim rs As New sqlControl
            rs.AddParam("@DesignData", sw.ToString())
            ' The items-per-page value is also copied into the scheme's NoOfItems column.
            rs.AddParam("@NoOfItems", mDesign.Tables("Page").Rows(0)("ItemsPerPage"))
            rs.AddParam("@CharWidthSerialNo", Val(txtItemNameWidth.Text))
            rs.AddParam("@BlnShowSerialNo", If(chkShowSerialNo.Checked, 1, 0))
            rs.AddParam("@blnShowDescription", If(chkShowDescription.Checked, 1, 0))
            rs.AddParam("@blnDontSplitItemToNextLine", If(chkDontSplit.Checked, 1, 0))
            rs.AddParam("@ReportID", mReportID)
            rs.Execute("Update tblReportXML set DesignData=@DesignData, NoOfItems=@NoOfItems, CharWidthSerialNo=@CharWidthSerialNo, BlnShowSerialNo=@BlnShowSerialNo, blnShowDescription=@blnShowDescription, blnDontSplitItemToNextLine=@blnDontSplitItemToNextLine Where ReportID=@ReportID")
            ' The notice and the preview refresh happen only when sqlControl reports no exception
            ' text.
            If rs.Exception = "" Then
                NotifyIcon(My.Settings.MainProductName, "Print scheme " & mReportName & " saved", 3000)
                RefreshPreview()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub
#End Region

#Region "Layout"
    Private Sub cmbSection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSection.SelectedIndexChanged
        lstFields.Items.Clear()
        lstFields.Items.Add("Text")
        ' The Item section offers the array members and the other sections offer the single
        ' values. "Text" always comes first for fixed captions.
        For Each n As String In PrintFieldNames(cmbSection.Text = "Item")
            lstFields.Items.Add(n)
        Next
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click, lstFields.DoubleClick
        Try
            If lstFields.SelectedIndex < 0 Then Exit Sub
            Dim name As String = lstFields.Text
            Dim lastRow As Integer = 0
            For Each r As DataRow In mDesign.Tables("Field").Rows
                ' A new header or footer field goes one row below the lowest used row of its
                ' section. For example, with header rows up to 7 and 8 header lines, the new field
                ' lands on row 8 and stays hidden until the header lines are raised. Item fields
                ' start on row 0, the first line of each item.
                If r("Section").ToString() = cmbSection.Text Then lastRow = Math.Max(lastRow, CInt(r("Row")))
            Next
            mDesign.Tables("Field").Rows.Add(cmbSection.Text, name, If(name = "Text", "Text", ""), If(cmbSection.Text = "Item", 0, lastRow + 1), 0, If(name = "Text", 10, 15), "Left")
            ' Moves the caret to the Caption cell of the last grid row, expected to be the row
            ' just added.
            dgvFields.CurrentCell = dgvFields.Rows(dgvFields.RowCount - 1).Cells("Caption")
            RefreshPreview()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Try
            If dgvFields.CurrentRow Is Nothing Then Exit Sub
            ' Removing the bound grid row also deletes its DataRow from the Field table.
            dgvFields.Rows.RemoveAt(dgvFields.CurrentRow.Index)
            RefreshPreview()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshPreview()
    End Sub

    Private Sub dgvFields_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFields.CellEndEdit
        RefreshPreview()
    End Sub

    Private Sub dgvFields_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvFields.DataError
        ' Handling the event stops the grid's default error dialog when a typed column rejects a
        ' value, such as letters in Row.
        e.Cancel = True
    End Sub

    Private Sub RefreshPreview()
        Try
            StorePage()
            ' The preview shows each form feed as a dashed "next page" line; the printed text
            ' keeps the form feeds.
            txtPreview.Text = BuildText(mblnShowValues).Replace(Chr(12), vbCrLf & New String("-"c, 20) & " next page " & New String("-"c, 20) & vbCrLf)
        Catch ex As Exception
            txtPreview.Text = ex.Message
        End Try
    End Sub

    Private Sub PlaceText(ByVal lines As Char()(), ByVal row As Integer, ByVal col As Integer, ByVal width As Integer, ByVal align As String, ByVal text As String)
        ' A field whose row is outside its block, or whose column is negative, or whose width is
        ' not positive, is dropped silently.
        If row < 0 OrElse row >= lines.Length OrElse width <= 0 OrElse col < 0 Then Exit Sub
        ' Line breaks become spaces, so a value never spills onto another line.
        text = If(text, "").Replace(vbCr, " ").Replace(vbLf, " ")
        If text.Length > width Then text = text.Substring(0, width)
        Select Case align
            Case "Right"
                text = text.PadLeft(width)
            Case "Center"
                ' Example: width 20 and "ABC" pad left to (20+3)\2 = 11 characters (8 spaces plus
                ' "ABC"), then pad right to 20. Text longer than the width was cut first.
                text = text.PadLeft((width + text.Length) \ 2).PadRight(width)
            Case Else
                text = text.PadRight(width)
        End Select
        For i As Integer = 0 To text.Length - 1
            ' Characters past the page width are clipped. Where fields overlap, the one later in
            ' the Field table wins.
            If col + i < lines(row).Length Then lines(row)(col + i) = text(i)
        Next
    End Sub

    Private Function NewBlock(ByVal count As Integer, ByVal width As Integer) As Char()()
        ' A count of 0 gives an empty array, so a section with no lines adds nothing to the page.
        Dim block(count - 1)() As Char
        For i As Integer = 0 To count - 1
            block(i) = New String(" "c, width).ToCharArray()
        Next
        Return block
    End Function

    ''' <summary>The pages as text, split by form feeds: header, item lines and (on the last page)
    ''' the footer. Without values each field shows its name and one item line is drawn.</summary>
    Private Function BuildText(ByVal blnValues As Boolean) As String
        Dim page As DataRow = mDesign.Tables("Page").Rows(0)
        Dim width As Integer = CInt(page("PageWidth"))
        Dim perPage As Integer = CInt(page("ItemsPerPage"))
        Dim itemLines As Integer = 0
        For Each r As DataRow In mDesign.Tables("Field").Rows
            ' itemLines is the highest item Row plus 1, the number of lines each item takes. Item
            ' rows 0 and 1 give 2 lines per item; with no item fields it is 0 and the body is
            ' empty.
            If r("Section").ToString() = "Item" Then itemLines = Math.Max(itemLines, CInt(Val(r("Row").ToString())) + 1)
        Next
        Dim itemCount As Long = If(blnValues, gobjprint.NoOfItems, 1)
        ' Example: 45 items at 20 per page gives ceiling(2.25) = 3 pages. With 0 items there is
        ' still 1 page, carrying the header and footer.
        Dim pages As Integer = CInt(Math.Max(1, Math.Ceiling(itemCount / perPage)))
        Dim sb As New System.Text.StringBuilder
        For p As Integer = 0 To pages - 1
            Dim header As Char()() = NewBlock(CInt(page("HeaderLines")), width)
            ' The body always has room for a full page of items, even on a short last page, so the
            ' footer stays in the same place on every page.
            Dim body As Char()() = NewBlock(perPage * itemLines, width)
            Dim footer As Char()() = NewBlock(CInt(page("FooterLines")), width)
            For Each r As DataRow In mDesign.Tables("Field").Rows
                Dim fieldName As String = r("FieldName").ToString()
                Dim row As Integer = CInt(Val(r("Row").ToString()))
                Dim col As Integer = CInt(Val(r("Col").ToString()))
                Dim w As Integer = CInt(Val(r("Width").ToString()))
                Dim align As String = r("Align").ToString()
                Select Case r("Section").ToString()
                    Case "Item"
                        For k As Integer = 0 To perPage - 1
                            ' Example: second page (p = 1), 20 per page, k = 0 gives item 21. The
                            ' loop stops once itemNo passes itemCount.
                            Dim itemNo As Long = CLng(p) * perPage + k + 1
                            If itemNo > itemCount Then Exit For
                            ' The line is the start of item k's block (k * itemLines) plus the
                            ' field's own row.
                            PlaceText(body, k * itemLines + row, col, w, align, FieldText(r, blnValues, itemNo))
                        Next
                    Case "Footer"
                        ' The footer is filled only on the last page; earlier pages print it as
                        ' blank lines.
                        If p = pages - 1 Then PlaceText(footer, row, col, w, align, FieldText(r, blnValues, 0))
                    Case Else
                        PlaceText(header, row, col, w, align, FieldText(r, blnValues, 0))
                End Select
            Next
            For Each block As Char()() In New Char()()() {header, body, footer}
                For Each line As Char() In block
                    ' Trailing spaces are trimmed, but empty lines are kept, so each block keeps
                    ' its full line count.
                    sb.Append(New String(line).TrimEnd()).Append(vbCrLf)
                Next
            Next
            ' A form feed goes between pages but not after the last one, so Split gives exactly
            ' one string per page.
            If p < pages - 1 Then sb.Append(Chr(12))
        Next
        Return sb.ToString()
    End Function

    Private Function FieldText(ByVal r As DataRow, ByVal blnValues As Boolean, ByVal itemNo As Long) As String
        ' Text rows print their caption. In design mode the other fields show their name in
        ' brackets.
        If r("FieldName").ToString() = "Text" Then Return r("Caption").ToString()
        If Not blnValues Then Return "[" & r("FieldName").ToString() & "]"
        Return PrintFieldValue(r("FieldName").ToString(), itemNo)
    End Function
#End Region

#Region "Print"
    ''' <summary>
    ''' Carry the page texts and the next page number from btnprint_Click to the PrintPage handler.
    ''' They are reset before each print.
    ''' </summary>
    Private mPages() As String
    Private mPageIndex As Integer

    ''' <summary>Prints the voucher now in gobjprint with this layout.</summary>
    Public Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        Try
            StorePage()
            Dim strText As String = BuildText(True)
            Dim strFolder As String = Path.Combine(Application.StartupPath, "Print")
            If Not Directory.Exists(strFolder) Then Directory.CreateDirectory(strFolder)
            Dim strFile As String = Path.Combine(strFolder, "DOS_" & mReportID & ".txt")
            File.WriteAllText(strFile, strText)
            ' If Print.exe sits beside the program, SalesPrint receives the file and printer name.
            ' Otherwise the text is printed here.
            If File.Exists(Path.Combine(Application.StartupPath, "Print.exe")) Then
                SalesPrint(strFile, cmbPrinter.Text)
            Else
                mPages = strText.Split(Chr(12))
                mPageIndex = 0
                Using doc As New PrintDocument
                    If cmbPrinter.Text <> "" Then doc.PrinterSettings.PrinterName = cmbPrinter.Text
                    doc.DocumentName = mReportName & " " & gobjprint.invno
                    AddHandler doc.PrintPage, AddressOf PrintTextPage
                    doc.Print()
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub PrintTextPage(sender As Object, e As PrintPageEventArgs)
        Using f As New Font("Courier New", 10.0!)
            ' Leading blank lines of each page are removed, so the first non-blank line prints at
            ' the top margin.
            e.Graphics.DrawString(mPages(mPageIndex).TrimStart(vbCr, vbLf), f, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
        End Using
        mPageIndex += 1
        ' PrintPage keeps firing until every split page has been drawn.
        e.HasMorePages = mPageIndex < mPages.Length
    End Sub
#End Region

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Close passes through FormClosing, which hides the form instead of closing it.
        Me.Close()
    End Sub
End Class
