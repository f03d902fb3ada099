' Lets a user lay out a printed voucher on a page drawn to scale, then prints the voucher in
' gobjprint with that layout. The layout lives in mDesign, a DataSet with one Page row and any
' number of Field rows. LoadScheme builds it from the stored XML or from a default, and the text
' boxes and the grid edit it. StorePage copies the text boxes back into the Page row before each
' redraw, save or print. DrawPage is the single renderer: picPaper_Paint calls it with frames for
' the screen, and PrintVoucherPage calls it page by page for the printer, placing fields with
' FieldBounds and filling them with FieldText.
Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' Windows ("FlexiPrint") print designer of the voucher windows: the print schemes of
''' tblReportXML with isBarcode = 3. The page is drawn as it prints: header fields at their place,
''' the item lines from Item Top, one every Item Row Height (fields of the item section are placed
''' within the row), Items Per Page to a page, and the footer fields on the last page. Units are
''' hundredths of an inch, as on the printer. A field is a member of gobjprint or a fixed text; it
''' is moved with the mouse on the page and its size, font and alignment are set in the grid. The
''' layout is kept as XML in tblReportXML.DesignData, with the page height (PaperHeight, inches)
''' and the items per page (NoOfItems) in their columns, and the item-name width and the
''' serial-number / description / split options in the scheme's own columns, which the voucher
''' windows read when they fill gobjprint. While open from a voucher the page shows the voucher.
''' </summary>
Public Class frmWindowsPrintDesigner
    Private mReportID As Long
    Private mVchTypeID As Long
    Private mParentVchTypeID As Long
    Private mReportName As String = ""
    ''' <summary>
    ''' True when the page and the print count the items of gobjprint and show its values; False
    ''' shows bracketed field names and a single item row.
    ''' </summary>
    Private mblnShowValues As Boolean
    ''' <summary>
    ''' Table Page holds one row, read everywhere as Rows(0), and table Field holds one row per
    ''' placed field; each LoadScheme rebuilds it and binds it to dgvFields.
    ''' </summary>
    Private mDesign As DataSet
    ''' <summary>
    ''' Zero-based page drawn on screen; btnRefresh_Click wraps it back to 0 past the last page.
    ''' </summary>
    Private mShownPage As Integer
    ''' <summary>
    ''' Field row framed in red and moved by a drag; the grid and the mouse handlers share it, and
    ''' it is Nothing when no field is picked.
    ''' </summary>
    Private mSelected As DataRow
    ''' <summary>
    ''' Last mouse position during a drag, reset on every move so each move adds only the new
    ''' offset.
    ''' </summary>
    Private mDragStart As Point
    ''' <summary>
    ''' Set from mouse down to mouse up; it stops the grid's selection event from changing mSelected
    ''' while the drag moves the current cell.
    ''' </summary>
    Private mDragging As Boolean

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
            ' Page and selection are reset before loading, because the same form is shown again
            ' for each voucher and the old selected row belongs to the previous DataSet.
            mShownPage = 0
            mSelected = Nothing
            Me.Text = "Windows Print Designer - " & ReportName
            txtScheme.Text = ReportName
            LoadScheme()
            RefreshPage()
            ' Printing comes after LoadScheme and RefreshPage, so it uses the layout just read.
            If blnPrintNow Then btnprint_Click(Me, EventArgs.Empty)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub frmWindowsPrintDesigner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
            Me.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
            ' A dark gray panel around a white picture box sized to the paper makes the page edges
            ' visible.
            pnlPage.BackColor = Color.DarkGray
            picPaper.BackColor = Color.White
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>The voucher windows keep one designer and show it again for the next voucher, so
    ''' closing only hides it; Dispose ends it.</summary>
    Private Sub frmWindowsPrintDesigner_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user becomes a hide; closes for other reasons, such as the
        ' application ending, go ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

#Region "Scheme"
    ''' <summary>
    ''' Builds the empty typed tables that ReadXml later fills, so X, Y, Width and the other numeric
    ''' columns arrive as numbers rather than strings.
    ''' </summary>
    Private Function NewDesign() As DataSet
        Dim ds As New DataSet("WindowsPrintDesign")
        Dim page As DataTable = ds.Tables.Add("Page")
        page.Columns.Add("PaperWidth", GetType(Double))
        page.Columns.Add("PaperHeight", GetType(Double))
        page.Columns.Add("ItemTop", GetType(Integer))
        page.Columns.Add("RowHeight", GetType(Integer))
        page.Columns.Add("ItemsPerPage", GetType(Integer))
        page.Columns.Add("PrinterName", GetType(String))
        Dim fld As DataTable = ds.Tables.Add("Field")
        fld.Columns.Add("Section", GetType(String))
        fld.Columns.Add("FieldName", GetType(String))
        fld.Columns.Add("Caption", GetType(String))
        fld.Columns.Add("X", GetType(Integer))
        fld.Columns.Add("Y", GetType(Integer))
        fld.Columns.Add("Width", GetType(Integer))
        fld.Columns.Add("Height", GetType(Integer))
        fld.Columns.Add("FontName", GetType(String))
        fld.Columns.Add("FontSize", GetType(Single))
        fld.Columns.Add("Bold", GetType(Boolean))
        fld.Columns.Add("Align", GetType(String))
        Return ds
    End Function

    ''' <summary>A starting A4 layout for a scheme that has none yet: invoice head, one row per
    ''' item and the totals.</summary>
    Private Sub AddDefaultLayout(ByVal ds As DataSet)
        ' Page values in order: A4 width and height in inches, items starting 260 hundredths down,
        ' 22 per row, 30 rows a page, and a blank printer name. Field rows follow the column order
        ' of NewDesign; item rows have Y 0 because their Y is an offset inside the item row.
        ds.Tables("Page").Rows.Add(8.27, 11.69, 260, 22, 30, "")
        Dim f As DataTable = ds.Tables("Field")
        f.Rows.Add("Header", "PageHeader", "", 250, 40, 327, 30, "Arial", 14.0!, True, "Center")
        f.Rows.Add("Header", "Text", "Bill No", 40, 100, 80, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Header", "invno", "", 120, 100, 200, 20, "Arial", 9.0!, True, "Left")
        f.Rows.Add("Header", "Text", "Date", 520, 100, 60, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Header", "InvDate", "", 580, 100, 200, 20, "Arial", 9.0!, True, "Left")
        f.Rows.Add("Header", "PartyName", "", 40, 130, 450, 20, "Arial", 10.0!, True, "Left")
        f.Rows.Add("Header", "PartyAddress1", "", 40, 150, 450, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Header", "PartyGSTIN", "", 40, 170, 450, 20, "Arial", 9.0!, False, "Left")
        ' Column captions sit at Y 230, just above the item band that starts at ItemTop 260.
        f.Rows.Add("Header", "Text", "No", 40, 230, 40, 20, "Arial", 9.0!, True, "Left")
        f.Rows.Add("Header", "Text", "Item", 80, 230, 350, 20, "Arial", 9.0!, True, "Left")
        f.Rows.Add("Header", "Text", "Qty", 430, 230, 90, 20, "Arial", 9.0!, True, "Right")
        f.Rows.Add("Header", "Text", "Rate", 530, 230, 110, 20, "Arial", 9.0!, True, "Right")
        f.Rows.Add("Header", "Text", "Amount", 650, 230, 130, 20, "Arial", 9.0!, True, "Right")
        f.Rows.Add("Item", "SlNo", "", 40, 0, 40, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Item", "ItemName", "", 80, 0, 350, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Item", "Qty", "", 430, 0, 90, 20, "Arial", 9.0!, False, "Right")
        f.Rows.Add("Item", "Rate", "", 530, 0, 110, 20, "Arial", 9.0!, False, "Right")
        f.Rows.Add("Item", "NetVal", "", 650, 0, 130, 20, "Arial", 9.0!, False, "Right")
        ' The footer starts at 960, below the end of the item band at 260 + 30 × 22 = 920.
        f.Rows.Add("Footer", "Text", "Total Qty", 40, 960, 100, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Footer", "QtyTotal", "", 140, 960, 120, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Footer", "Text", "Tax", 430, 960, 100, 20, "Arial", 9.0!, False, "Left")
        f.Rows.Add("Footer", "taxamount", "", 650, 960, 130, 20, "Arial", 9.0!, False, "Right")
        f.Rows.Add("Footer", "Text", "Net Amount", 430, 990, 150, 24, "Arial", 11.0!, True, "Left")
        f.Rows.Add("Footer", "BillAmount", "", 620, 990, 160, 24, "Arial", 11.0!, True, "Right")
        f.Rows.Add("Footer", "Inwords", "", 40, 1030, 740, 20, "Arial", 9.0!, False, "Left")
    End Sub

    Private Sub LoadScheme()
        Dim rs As New sqlControl
        mDesign = NewDesign()
        Dim strDesign As String = ""
        rs.AddParam("@ReportID", mReportID)
        ' Only this scheme's row is read; the option columns set the check boxes, and Val of a
        ' null or blank value gives 0, which leaves the box unchecked.
        rs.Open("Select ReportID,ReportName,DesignData,CharWidthSerialNo,BlnShowSerialNo,blnShowDescription,blnDontSplitItemToNextLine From tblReportXML Where ReportID=@ReportID")
        If Not rs.eof Then
            strDesign = rs("DesignData").ToString()
            txtItemNameWidth.Text = Val(rs("CharWidthSerialNo").ToString())
            chkShowSerialNo.Checked = Val(rs("BlnShowSerialNo").ToString()) = 1
            chkShowDescription.Checked = Val(rs("blnShowDescription").ToString()) = 1
            chkDontSplit.Checked = Val(rs("blnDontSplitItemToNextLine").ToString()) = 1
        Else
            MsgBox("Print scheme " & mReportName & " is not found", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End If
        ' Only text that looks like XML is parsed; a non-XML DesignData, or XML that fails to
        ' read, leaves an empty design that receives the default layout below.
        If strDesign.TrimStart().StartsWith("<") Then
            Try
                ' IgnoreSchema reads into the columns built by NewDesign and drops elements that
                ' have no matching column.
                mDesign.ReadXml(New StringReader(strDesign), XmlReadMode.IgnoreSchema)
            Catch ex As Exception
                mDesign = NewDesign()
            End Try
        End If
        ' A design with no Page row gets the A4 default, so this code and every other method can
        ' read Rows(0).
        If mDesign.Tables("Page").Rows.Count = 0 Then AddDefaultLayout(mDesign)

        Dim page As DataRow = mDesign.Tables("Page").Rows(0)
        txtPaperWidth.Text = Val(page("PaperWidth").ToString())
        txtPaperHeight.Text = Val(page("PaperHeight").ToString())
        txtItemTop.Text = Val(page("ItemTop").ToString())
        txtRowHeight.Text = Val(page("RowHeight").ToString())
        txtItemsPerPage.Text = Val(page("ItemsPerPage").ToString())

        ' The list holds the installed printers, but the stored name is set as text, so a printer
        ' not installed on this machine still shows and is kept on save.
        cmbPrinter.Items.Clear()
        For Each p As String In PrinterSettings.InstalledPrinters
            cmbPrinter.Items.Add(p)
        Next
        cmbPrinter.Text = page("PrinterName").ToString()

        cmbSection.Items.Clear()
        cmbSection.Items.AddRange(New Object() {"Header", "Item", "Footer"})
        ' Items.Clear left no selection, so setting index 0 raises SelectedIndexChanged and fills
        ' lstFields with the header fields.
        cmbSection.SelectedIndex = 0

        ' The grid edits the Field rows directly; the auto-created text column for Align is
        ' replaced by a combo with the same DataPropertyName, and the Contains checks stop a
        ' reopened form from adding it twice.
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
        ' Moved to the end, where the removed Align column stood as the last column of NewDesign.
        dgvFields.Columns("colAlign").DisplayIndex = dgvFields.Columns.Count - 1
        ' Section and FieldName fix what a row is; the grid edits only position, size, caption,
        ' font and alignment.
        dgvFields.Columns("Section").ReadOnly = True
        dgvFields.Columns("FieldName").ReadOnly = True
    End Sub

    Private Sub StorePage()
        ' Lower limits keep later code from dividing by zero or drawing an empty page: Items Per
        ' Page 0 or blank becomes 1, and Row Height 2 becomes 5. EndEdit commits a grid cell that
        ' is still being typed in.
        Dim page As DataRow = mDesign.Tables("Page").Rows(0)
        page("PaperWidth") = Math.Max(1.0, Val(txtPaperWidth.Text))
        page("PaperHeight") = Math.Max(1.0, Val(txtPaperHeight.Text))
        page("ItemTop") = Math.Max(0, CInt(Val(txtItemTop.Text)))
        page("RowHeight") = Math.Max(5, CInt(Val(txtRowHeight.Text)))
        page("ItemsPerPage") = Math.Max(1, CInt(Val(txtItemsPerPage.Text)))
        page("PrinterName") = cmbPrinter.Text
        dgvFields.EndEdit()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            StorePage()
            Dim sw As New StringWriter
            ' The layout is saved as plain XML without a schema, the form that LoadScheme reads
            ' back.
            mDesign.WriteXml(sw, XmlWriteMode.IgnoreSchema)
            Dim page As DataRow = mDesign.Tables("Page").Rows(0)
            Dim rs As New sqlControl
            rs.AddParam("@DesignData", sw.ToString())
            ' Items per page and paper height come from the Page row just stored, so these columns
            ' match the XML.
            rs.AddParam("@NoOfItems", page("ItemsPerPage"))
            rs.AddParam("@PaperHeight", page("PaperHeight"))
            rs.AddParam("@CharWidthSerialNo", Val(txtItemNameWidth.Text))
            rs.AddParam("@BlnShowSerialNo", If(chkShowSerialNo.Checked, 1, 0))
            rs.AddParam("@blnShowDescription", If(chkShowDescription.Checked, 1, 0))
            rs.AddParam("@blnDontSplitItemToNextLine", If(chkDontSplit.Checked, 1, 0))
            rs.AddParam("@ReportID", mReportID)
            rs.Execute("Update tblReportXML set DesignData=@DesignData, NoOfItems=@NoOfItems, PaperHeight=@PaperHeight, CharWidthSerialNo=@CharWidthSerialNo, BlnShowSerialNo=@BlnShowSerialNo, blnShowDescription=@blnShowDescription, blnDontSplitItemToNextLine=@blnDontSplitItemToNextLine Where ReportID=@ReportID")
            ' The page is redrawn only when the update left no error text.
            If rs.Exception = "" Then
                NotifyIcon(My.Settings.MainProductName, "Print scheme " & mReportName & " saved", 3000)
                RefreshPage()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub
#End Region

#Region "Layout"
    Private Sub cmbSection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSection.SelectedIndexChanged
        lstFields.Items.Clear()
        ' Fixed text is listed first; PrintFieldNames is passed True only for the item section.
        lstFields.Items.Add("Text")
        For Each n As String In frmPrintDesigner.PrintFieldNames(cmbSection.Text = "Item")
            lstFields.Items.Add(n)
        Next
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click, lstFields.DoubleClick
        Try
            If lstFields.SelectedIndex < 0 Then Exit Sub
            Dim name As String = lstFields.Text
            ' A new item field starts at the top of its row (Y 0), while header and footer fields
            ' start 20 down. A fixed text gets the caption Text and width 100; a named field gets
            ' width 200.
            Dim y As Integer = If(cmbSection.Text = "Item", 0, 20)
            mDesign.Tables("Field").Rows.Add(cmbSection.Text, name, If(name = "Text", "Text", ""), 40, y, If(name = "Text", 100, 200), 20, "Arial", 9.0!, False, "Left")
            ' The new row becomes the selection and the grid moves to its X cell, so a position
            ' can be typed at once.
            mSelected = mDesign.Tables("Field").Rows(mDesign.Tables("Field").Rows.Count - 1)
            dgvFields.CurrentCell = dgvFields.Rows(dgvFields.RowCount - 1).Cells("X")
            RefreshPage()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Try
            If dgvFields.CurrentRow Is Nothing Then Exit Sub
            ' Removing the grid row deletes its Field row from the bound table; the selection is
            ' dropped because it may have been that row.
            dgvFields.Rows.RemoveAt(dgvFields.CurrentRow.Index)
            mSelected = Nothing
            RefreshPage()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Shows the next page of the voucher (the first again after the last).</summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Without values PageCount is 1, so the page stays at 0.
        mShownPage += 1
        If mShownPage >= PageCount(mblnShowValues) Then mShownPage = 0
        RefreshPage()
    End Sub

    Private Sub dgvFields_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFields.CellEndEdit
        ' Any grid edit redraws the page, so changes to size, font or position show at once.
        RefreshPage()
    End Sub

    Private Sub dgvFields_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvFields.DataError
        ' Handling this event stops the grid's own error dialog when typed text does not fit a
        ' typed column, such as letters in X or FontSize.
        e.Cancel = True
    End Sub

    Private Sub dgvFields_SelectionChanged(sender As Object, e As EventArgs) Handles dgvFields.SelectionChanged
        ' mSelected follows the grid's current row, except during a drag.
        If mDragging OrElse dgvFields.CurrentRow Is Nothing Then Exit Sub
        Dim v As DataRowView = TryCast(dgvFields.CurrentRow.DataBoundItem, DataRowView)
        If v IsNot Nothing Then
            mSelected = v.Row
            picPaper.Invalidate()
        End If
    End Sub

    Private Sub PageSettings_Leave(sender As Object, e As EventArgs) Handles txtPaperWidth.Leave, txtPaperHeight.Leave, txtItemTop.Leave, txtRowHeight.Leave, txtItemsPerPage.Leave
        ' Page values take effect when the user leaves a box, through StorePage in RefreshPage.
        RefreshPage()
    End Sub

    Private Sub RefreshPage()
        Try
            StorePage()
            Dim page As DataRow = mDesign.Tables("Page").Rows(0)
            ' One display pixel stands for one hundredth of an inch, so an 8.27 × 11.69 inch page
            ' becomes an 827 × 1169 picture box.
            picPaper.Size = New Size(CInt(CDbl(page("PaperWidth")) * 100), CInt(CDbl(page("PaperHeight")) * 100))
            picPaper.Invalidate()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Where a field of the layout sits on the page: an item field in the item row
    ''' ItemRow (0 = the first row of a page).</summary>
    Private Function FieldBounds(ByVal r As DataRow, ByVal ItemRow As Integer) As Rectangle
        Dim page As DataRow = mDesign.Tables("Page").Rows(0)
        ' Header and footer fields use X and Y as page positions. An item field adds ItemTop plus
        ' ItemRow rows to its Y: Y 0 in row 2, with ItemTop 260 and RowHeight 22, lands at 304.
        ' Widths and heights under 5 are drawn as 5, so a field stays visible and clickable.
        Dim x As Integer = CInt(Val(r("X").ToString())), y As Integer = CInt(Val(r("Y").ToString()))
        If r("Section").ToString() = "Item" Then y += CInt(page("ItemTop")) + ItemRow * CInt(page("RowHeight"))
        Return New Rectangle(x, y, Math.Max(5, CInt(Val(r("Width").ToString()))), Math.Max(5, CInt(Val(r("Height").ToString()))))
    End Function

    Private Function PageCount(ByVal blnValues As Boolean) As Integer
        ' Pages are items divided by items per page, rounded up, with a minimum of 1: 45 items at
        ' 30 a page give Ceiling(1.5) = 2. With no values one item is counted, giving 1.
        Dim perPage As Integer = CInt(mDesign.Tables("Page").Rows(0)("ItemsPerPage"))
        Dim itemCount As Long = If(blnValues, gobjprint.NoOfItems, 1)
        Return CInt(Math.Max(1, Math.Ceiling(itemCount / perPage)))
    End Function

    ''' <summary>Draws page PageNo (from 0) in hundredths of an inch, on the screen or the
    ''' printer. Without values each field shows its name and one item row is drawn.</summary>
    Private Sub DrawPage(ByVal g As Graphics, ByVal PageNo As Integer, ByVal blnValues As Boolean, ByVal blnDesign As Boolean)
        Dim perPage As Integer = CInt(mDesign.Tables("Page").Rows(0)("ItemsPerPage"))
        Dim itemCount As Long = If(blnValues, gobjprint.NoOfItems, 1)
        Dim pages As Integer = PageCount(blnValues)
        ' Fields are drawn in table order, and each item field is repeated for the items of this
        ' page: on page 1 at 30 a page, k 0..29 gives items 31 to 60, stopping after the last
        ' item.
        For Each r As DataRow In mDesign.Tables("Field").Rows
            Select Case r("Section").ToString()
                Case "Item"
                    For k As Integer = 0 To perPage - 1
                        Dim itemNo As Long = CLng(PageNo) * perPage + k + 1
                        If itemNo > itemCount Then Exit For
                        ' Only the first row of an item field is framed, matching row 0, which the
                        ' mouse hit-test uses.
                        DrawField(g, r, FieldBounds(r, k), FieldText(r, blnValues, itemNo), blnDesign AndAlso k = 0)
                    Next
                Case "Footer"
                    ' Footer fields appear only on the last page; header fields and any other
                    ' section appear on every page.
                    If PageNo = pages - 1 Then DrawField(g, r, FieldBounds(r, 0), FieldText(r, blnValues, 0), blnDesign)
                Case Else
                    DrawField(g, r, FieldBounds(r, 0), FieldText(r, blnValues, 0), blnDesign)
            End Select
        Next
    End Sub

    Private Sub DrawField(ByVal g As Graphics, ByVal r As DataRow, ByVal rect As Rectangle, ByVal text As String, ByVal blnFrame As Boolean)
        Dim size As Single = CSng(Val(r("FontSize").ToString()))
        ' A missing or zero font size falls back to 9, a blank font name to Arial, and a null Bold
        ' to regular.
        If size <= 0 Then size = 9
        Dim fontName As String = r("FontName").ToString()
        If fontName = "" Then fontName = "Arial"
        Dim style As FontStyle = If(r("Bold") IsNot DBNull.Value AndAlso CBool(r("Bold")), FontStyle.Bold, FontStyle.Regular)
        Using f As New Font(fontName, size, style)
            Using sf As New StringFormat
                ' Align sets the horizontal alignment inside the field's rectangle; anything other
                ' than Right or Center draws left.
                Select Case r("Align").ToString()
                    Case "Right"
                        sf.Alignment = StringAlignment.Far
                    Case "Center"
                        sf.Alignment = StringAlignment.Center
                    Case Else
                        sf.Alignment = StringAlignment.Near
                End Select
                ' Text wider than the rectangle is cut at a character instead of running into the
                ' next field.
                sf.Trimming = StringTrimming.Character
                g.DrawString(text, f, Brushes.Black, rect, sf)
            End Using
        End Using
        ' Frames are drawn only on screen, and the selected field's frame is red.
        If blnFrame Then
            Using pen As New Pen(If(r Is mSelected, Color.Red, Color.LightGray))
                pen.DashStyle = Drawing2D.DashStyle.Dot
                g.DrawRectangle(pen, rect)
            End Using
        End If
    End Sub

    Private Function FieldText(ByVal r As DataRow, ByVal blnValues As Boolean, ByVal itemNo As Long) As String
        ' Fixed text shows its caption in every mode. A named field shows [name] in design;
        ' otherwise it shows what PrintFieldValue returns for the name and item number, which is 0
        ' for header and footer fields.
        If r("FieldName").ToString() = "Text" Then Return r("Caption").ToString()
        If Not blnValues Then Return "[" & r("FieldName").ToString() & "]"
        Return frmPrintDesigner.PrintFieldValue(r("FieldName").ToString(), itemNo)
    End Function

    Private Sub picPaper_Paint(sender As Object, e As PaintEventArgs) Handles picPaper.Paint
        Try
            ' Paint can arrive before the first LoadScheme, when there is no design yet.
            If mDesign Is Nothing Then Exit Sub
            Dim page As DataRow = mDesign.Tables("Page").Rows(0)
            Using pen As New Pen(Color.LightSteelBlue)
                pen.DashStyle = Drawing2D.DashStyle.Dash
                ' Dashed lines mark the item band from ItemTop to ItemTop + ItemsPerPage ×
                ' RowHeight, which is 260 to 920 for the default layout.
                Dim top As Integer = CInt(page("ItemTop"))
                e.Graphics.DrawLine(pen, 0, top, picPaper.Width, top)
                Dim bottom As Integer = top + CInt(page("ItemsPerPage")) * CInt(page("RowHeight"))
                e.Graphics.DrawLine(pen, 0, bottom, picPaper.Width, bottom)
            End Using
            DrawPage(e.Graphics, mShownPage, mblnShowValues, True)
        Catch ex As Exception
            ' An error is written on the page itself rather than in a message box that every
            ' repaint would raise again.
            e.Graphics.DrawString(ex.Message, Me.Font, Brushes.Red, 5, 5)
        End Try
    End Sub

    Private Sub picPaper_MouseDown(sender As Object, e As MouseEventArgs) Handles picPaper.MouseDown
        If mDesign Is Nothing Then Exit Sub
        mSelected = Nothing
        Dim rows As DataRowCollection = mDesign.Tables("Field").Rows
        ' Searching from the last row picks the field drawn on top where fields overlap, and
        ' deleted rows are skipped because their values cannot be read. Item fields are hit only
        ' in their first row.
        For i As Integer = rows.Count - 1 To 0 Step -1
            If rows(i).RowState <> DataRowState.Deleted AndAlso FieldBounds(rows(i), 0).Contains(e.Location) Then
                mSelected = rows(i)
                Exit For
            End If
        Next
        If mSelected IsNot Nothing Then
            ' mDragging is set before the grid's current cell moves, so the selection event raised
            ' by that move leaves mSelected as found here.
            mDragging = True
            mDragStart = e.Location
            For Each gr As DataGridViewRow In dgvFields.Rows
                If CType(gr.DataBoundItem, DataRowView).Row Is mSelected Then
                    dgvFields.CurrentCell = gr.Cells("X")
                    Exit For
                End If
            Next
        End If
        ' A click on empty paper clears the selection and its red frame.
        picPaper.Invalidate()
    End Sub

    Private Sub picPaper_MouseMove(sender As Object, e As MouseEventArgs) Handles picPaper.MouseMove
        If Not mDragging OrElse mSelected Is Nothing Then Exit Sub
        ' The offset since the last move is added. X is held at 0 or more, but Y is not limited,
        ' so an item field can sit above the top of its row.
        mSelected("X") = Math.Max(0, CInt(mSelected("X")) + e.X - mDragStart.X)
        mSelected("Y") = CInt(mSelected("Y")) + e.Y - mDragStart.Y
        mDragStart = e.Location
        picPaper.Invalidate()
    End Sub

    Private Sub picPaper_MouseUp(sender As Object, e As MouseEventArgs) Handles picPaper.MouseUp
        mDragging = False
        ' The drag wrote X and Y straight into the row, so the grid is repainted to show the new
        ' values.
        dgvFields.Refresh()
    End Sub
#End Region

#Region "Print"
    ''' <summary>
    ''' Zero-based next page to print; it is reset before each print job and advanced by
    ''' PrintVoucherPage.
    ''' </summary>
    Private mPrintPage As Integer

    ''' <summary>Prints the voucher now in gobjprint with this layout.</summary>
    Public Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        Try
            ' StorePage runs first, so unsaved page values and grid edits are printed.
            StorePage()
            Dim page As DataRow = mDesign.Tables("Page").Rows(0)
            mPrintPage = 0
            Using doc As New PrintDocument
                ' A blank printer name leaves the system default printer.
                If cmbPrinter.Text <> "" Then doc.PrinterSettings.PrinterName = cmbPrinter.Text
                doc.DocumentName = mReportName & " " & gobjprint.invno
                ' Custom paper in hundredths of an inch with zero margins means layout coordinates
                ' are measured from the paper edge.
                doc.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(CDbl(page("PaperWidth")) * 100), CInt(CDbl(page("PaperHeight")) * 100))
                doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
                ' doc.Print raises PrintPage once per page until HasMorePages is False.
                AddHandler doc.PrintPage, AddressOf PrintVoucherPage
                doc.Print()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub PrintVoucherPage(sender As Object, e As PrintPageEventArgs)
        ' On a printer the Display unit is a hundredth of an inch, the unit the layout uses on
        ' screen as pixels.
        e.Graphics.PageUnit = GraphicsUnit.Display
        DrawPage(e.Graphics, mPrintPage, True, False)
        mPrintPage += 1
        ' Here pages count gobjprint's items whatever mblnShowValues is, because True is passed.
        e.HasMorePages = mPrintPage < PageCount(True)
    End Sub
#End Region

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
