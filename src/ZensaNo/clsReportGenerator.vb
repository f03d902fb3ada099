' Generates an RDLC report definition as an indented UTF-8 XML file from the columns of a query
' result, and returns the path it wrote. CreateReport opens one XmlTextWriter and drives it from
' top to bottom. It passes that writer to helper methods that each append their elements to
' whatever element is currently open, so the order of calls fixes the nesting. The result's field
' count and names shape a two-row Tablix (a bold header row and a detail row), its column
' hierarchy and the dataset field list. The public fields supply the header text, column widths,
' grand-total placement and data-source names. Text boxes are emitted by constructing the nested
' RDLCTextBox class, whose constructor writes XML as a side effect, and a shared counter names any
' box created without a name.
Imports InventoryBiz
''' <summary>
''' Callers set the public fields before calling CreateReport. Blank data-source settings are
''' replaced with built-in defaults inside CreateReport and stay in the fields afterwards.
''' </summary>
Public Class clsReportGenerator
    Public CompanyName As String
    Public CompanyAddress As String
    Public FilePath As String
    Public DataSetName, DataSetPath As String
    Public DataSourceName As String
    Public TableName As String
    Public TableAdapter As String
    Public DataSourceID, ReportID As String

    ''' <summary>
    ''' Comma-separated entries of the form field:number:number; each entry becomes one grand-total
    ''' text box, see CreateTotalFields.
    ''' </summary>
    Public GrandTotalFields As String
    ''' <summary>
    ''' Comma-separated column widths in inches, taken in field order. Missing entries fall back to
    ''' 1in, so "1.5,2" with three fields gives 1.5in, 2in and 1in.
    ''' </summary>
    Public FieldWidths As String
    ''' <summary>
    ''' Printed in the page header text box txtCriteria; when left blank it becomes "&lt;None&gt;".
    ''' </summary>
    Public ReportCriteriaString As String
    Public ReportName As String

    ''' <summary>
    ''' Shared by every instance and by the nested RDLCTextBox, and never reset, so it keeps
    ''' counting across reports for the life of the process. It only supplies a name when a text box
    ''' is created without one.
    ''' </summary>
    Private Shared TextBoxIndex As Integer = 1

    ''' <summary>
    ''' Writes the whole report definition to FilePath in one pass and returns that path. rs
    ''' supplies the column count, names and types that size the table and the dataset field list.
    ''' </summary>
    Public Function CreateReport(rs As sqlControl) As String
        Dim strGrandTotalFields As String()
        Dim strFieldWidths As String()
        Dim FilePath As String = Me.FilePath


        ' Both lists are split on commas here; each piece is parsed later by the helper that uses
        ' it.
        strGrandTotalFields = Split(GrandTotalFields, ",")
        strFieldWidths = Split(FieldWidths, ",")

        ' In Visual Basic a Nothing string compares equal to "", so fields that were never
        ' assigned also get these defaults. The assignments write into the instance fields, so the
        ' defaults persist into later calls.
        If DataSetName = "" Then DataSetName = "DSSales"
        If DataSourceName = "" Then DataSourceName = "IBizERPDemo36DataSet"
        If DataSourceID = "" Then DataSourceID = "49072f4b-846a-4a95-a366-09c58c4a316d"
        If ReportID = "" Then ReportID = "a52234b8-7569-42c4-9a15-1b19be3c1bb3"
        If DataSetPath = "" Then DataSetPath = Application.StartupPath & "\Resources\IBizERPDemo36DataSet.xsd"
        If TableName = "" Then TableName = "SalesItem"
        If TableAdapter = "" Then TableAdapter = "SalesItemTableAdapter"
        If ReportCriteriaString = "" Then ReportCriteriaString = "<None>"

        ' Creating the writer on a path creates the file or overwrites an existing one. Everything
        ' below streams into it, and every helper shares this writer.
        Dim writer As New System.Xml.XmlTextWriter(FilePath, System.Text.Encoding.UTF8)
        ' Writes the XML declaration with standalone="yes"; the two-space indentation affects
        ' layout only, not content.
        writer.WriteStartDocument(True)
        writer.Formatting = System.Xml.Formatting.Indented
        writer.Indentation = 2
        ' Report is the root element. The default namespace is the 2008 report definition schema,
        ' and the rd prefix is used by the designer elements written near the end.
        writer.WriteStartElement("Report")
        writer.WriteAttributeString("xmlns", "http://schemas.microsoft.com/sqlserver/reporting/2008/01/reportdefinition")
        writer.WriteAttributeString("xmlns:rd", "http://schemas.microsoft.com/SQLServer/reporting/reportdesigner")

        writer.WriteStartElement("Body")
        writer.WriteStartElement("ReportItems")


        ' The data table is a single Tablix named Tablix1. Its children follow in this order:
        ' body, hierarchies, then dataset binding and size.
        writer.WriteStartElement("Tablix")
        writer.WriteAttributeString("Name", "Tablix1")

        writer.WriteStartElement("TablixBody")


        ' Columns are written before rows inside TablixBody. Both use rs.FieldCount, which keeps
        ' the number of column widths equal to the number of cells in each row.
        CreateTablixColumns(rs.FieldCount, writer, strFieldWidths)
        CreateTablixRows(rs, writer)


        writer.WriteEndElement()

        ' The hierarchies and the dataset binding go after TablixBody closes and before Tablix
        ' closes, so they become children of Tablix.
        CreateHierarchy(rs.FieldCount, writer)
        CreateDataSet(writer, DataSetName)


        ' Closes Tablix. The totals, footer text and lines that follow are siblings of the table
        ' inside the body's ReportItems.
        writer.WriteEndElement()
        CreateTotalFields(strGrandTotalFields, writer)
        ' The parameterless constructor writes no XML but still advances the shared counter. Each
        ' parameterized construction below writes its text box at once, so the variable is only
        ' reassigned.
        Dim Footer As New RDLCTextBox


        ' Constructing with a writer emits the Textbox element immediately at the current
        ' position, which here is inside the body's ReportItems.
        Footer = New RDLCTextBox(writer, "txtPoweredBy", "powered by www.vendor-site.example", "0.98625in", "0.025in", "2.33in", "0.26042in", "Arial", "10pt", "ExtraLight", "Gray", "Italic", "", "", "", "", False, False, False, False)

        ' Four horizontal rules (height 0in) in the body. The arguments are top, left, height,
        ' width, z-index and border style.
        DrawLine(writer, "Line1", "0.50in", "0.02in", "0in", "3.60417in", "3", "Solid")
        DrawLine(writer, "Line2", "0.63833in", "4.56875in", "0in", "3.60417in", "3", "Solid")
        DrawLine(writer, "Line3", "0.98625in", "4.56875in", "0in", "3.60417in", "4", "Solid")
        DrawLine(writer, "Line4", "1.0175in", "4.56875in", "0in", "3.60417in", "4", "Solid")

        ' Closes the body's ReportItems; the body then gets its height and an empty style.
        writer.WriteEndElement()

        writer.WriteStartElement("Height")
        writer.WriteString("1.24667in")
        writer.WriteEndElement()
        writer.WriteStartElement("Style")
        writer.WriteEndElement()

        ' Closes Body. The Width that follows is the report width, and the header separator line
        ' spans the same width.
        writer.WriteEndElement()

        writer.WriteStartElement("Width")
        writer.WriteString("8.17981in")
        writer.WriteEndElement()


        ' Page holds the header, which is also shown on the first and last pages, plus 1in margins
        ' on every side.
        writer.WriteStartElement("Page")
        writer.WriteStartElement("PageHeader")

        writer.WriteStartElement("Height")
        writer.WriteString("1.51043in")
        writer.WriteEndElement()
        writer.WriteStartElement("PrintOnFirstPage")
        writer.WriteString("true")
        writer.WriteEndElement()
        writer.WriteStartElement("PrintOnLastPage")
        writer.WriteString("true")
        writer.WriteEndElement()

        ' Header items are the criteria text, company address, run date and time, page caption and
        ' number, and report name, each placed by absolute top and left.
        writer.WriteStartElement("ReportItems")

        Footer = New RDLCTextBox(writer, "txtCriteria", ReportCriteriaString, "1.00521in", "0.025in", "8.09231in", "0.43751in", "Tahoma", "10pt", "Bold", "Black", "", "1", "", "", "", False, False, False, False)

        Footer = New RDLCTextBox(writer, "txtCompanyAddress", CompanyAddress, "0.42448in", "0.15in", "3.47917in", "0.38542in", "Tahoma", "10pt", "Bold", "Black", "", "2", "", "", "", False, False, False, False)

        Footer = New RDLCTextBox(writer, "txtDateTime", "FormatDateTime(Globals!ExecutionTime,dateformat.ShortDate) &amp; "" "" &amp; FormatDateTime(Globals!ExecutionTime,dateformat.ShortTime)", "0.05052in", "4.45618in", "2.4898in", "0.26042in", "Tahoma", "10pt", "Bold", "Black", "", "3", "", "", "", False, False, False, False)

        Footer = New RDLCTextBox(writer, "txtPageNoCaption", "Page : ", "0.05052in", "7.057in", "0.060in", "0.26042in", "Tahoma", "10pt", "Bold", "Black", "", "4", "", "", "", False, False, False, False)

        Footer = New RDLCTextBox(writer, "txtPageNoValue", "Globals!PageNumber &amp; ""/"" &amp; Globals!TotalPages", "0.05052in", "7.11815in", "0.06077in", "0.26042in", "Tahoma", "10pt", "Bold", "Black", "", "5", "Right", "", "", False, False, False, False)

        Footer = New RDLCTextBox(writer, "txtReportName", ReportName, "0.38039in", "4.4423in", "3.67501in", "0.42952in", "Tahoma", "10pt", "Bold", "Black", "", "5", "", "", "", False, False, False, False)

        ' A full-width rule under the header text; its width equals the report width written
        ' above.
        DrawLine(writer, "PageHeaderSeparator", "0.88417in", "0in", "0in", "8.17981in", "6", "Solid")
        writer.WriteEndElement()

        ' Border style for the page header itself.
        writer.WriteStartElement("Style")
        writer.WriteStartElement("Border")
        writer.WriteStartElement("Style")
        writer.WriteString("Solid")
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' Closes PageHeader; the margins and an empty style follow inside Page.
        writer.WriteEndElement()

        writer.WriteStartElement("LeftMargin")
        writer.WriteString("1in")
        writer.WriteEndElement()
        writer.WriteStartElement("RightMargin")
        writer.WriteString("1in")
        writer.WriteEndElement()
        writer.WriteStartElement("TopMargin")
        writer.WriteString("1in")
        writer.WriteEndElement()
        writer.WriteStartElement("BottomMargin")
        writer.WriteString("1in")
        writer.WriteEndElement()
        writer.WriteStartElement("Style")
        writer.WriteEndElement()
        writer.WriteEndElement()


        writer.WriteStartElement("AutoRefresh")
        writer.WriteString("0")
        writer.WriteEndElement()
        ' One data source, whose name matches the DataSourceName that the dataset query refers to
        ' in CreateDataSetQueryFields; both come from the same field.
        writer.WriteStartElement("DataSources")

        writer.WriteStartElement("DataSource")
        writer.WriteAttributeString("Name", DataSourceName)
        writer.WriteStartElement("ConnectionProperties")
        ' The provider is System.Data.DataSet and the connect string below is fixed comment text,
        ' so the file describes no database connection.
        writer.WriteStartElement("DataProvider")
        writer.WriteString("System.Data.DataSet")
        writer.WriteEndElement()


        writer.WriteStartElement("ConnectString")
        writer.WriteString("/* Local Connection */")
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' Designer identifier taken from the DataSourceID field or its default.
        writer.WriteStartElement("rd:DataSourceID")
        writer.WriteString(DataSourceID)
        writer.WriteEndElement()

        writer.WriteEndElement()




        ' Closes DataSources; DataSets are written next, also as a child of Report.
        writer.WriteEndElement()


        CreateDataSetQueryFields(rs, writer, DataSetName, DataSetPath, DataSourceName, TableName, TableAdapter)


        writer.WriteStartElement("rd:ReportUnitType")
        writer.WriteString("Inch")
        writer.WriteEndElement()
        ' rd:ReportID is closed by the next call, and the call after that closes Report.
        writer.WriteStartElement("rd:ReportID")
        writer.WriteString(ReportID)

        writer.WriteEndElement()

        writer.WriteEndElement()

        ' WriteEndDocument closes any elements still open, and Close flushes and releases the file
        ' so the returned path can be read.
        writer.WriteEndDocument()
        writer.Close()
        Return FilePath
    End Function
    ''' <summary>
    ''' Writes one Line report item with the given position, size, z-index and border style. Unlike
    ''' text boxes, no unit is appended here, so each value must already carry one, e.g. "0.50in".
    ''' </summary>
    Public Sub DrawLine(writer As System.Xml.XmlTextWriter, linename As String, top As String, left As String, height As String, width As String, zindex As String, borderstyle As String)
        writer.WriteStartElement("Line")
        writer.WriteAttributeString("Name", linename)
        writer.WriteStartElement("Top")
        writer.WriteString(top.ToString)
        writer.WriteEndElement()
        writer.WriteStartElement("Left")
        writer.WriteString(left.ToString)
        writer.WriteEndElement()
        writer.WriteStartElement("Height")
        writer.WriteString(height.ToString)
        writer.WriteEndElement()
        writer.WriteStartElement("Width")
        writer.WriteString(width.ToString)
        writer.WriteEndElement()
        writer.WriteStartElement("ZIndex")
        writer.WriteString(zindex.ToString)
        writer.WriteEndElement()
        writer.WriteStartElement("Style")
        writer.WriteStartElement("Border")
        writer.WriteStartElement("Style")
        writer.WriteString(borderstyle.ToString)
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Writes one right-aligned text box per grand-total entry into the body's ReportItems. Each
    ''' box holds a Sum expression over the named field.
    ''' </summary>
    Private Sub CreateTotalFields(ByVal strGrandTotalFields() As String, ByVal writer As System.Xml.XmlTextWriter)
        Dim x As Long
        Dim str() As String
        Dim strFieldName As String
        Dim dblTop As Decimal
        Dim dblLeft As Decimal
        Dim GrandTotal As New RDLCTextBox
        For x = 0 To UBound(strGrandTotalFields)
            ' Each entry is split on colons into a field name and two numbers, so "Amount:0.5:3"
            ' gives the name Amount with 0.5 and 3. An entry with fewer than three parts raises an
            ' index error, and a non-numeric part makes CDec throw.
            str = Split(strGrandTotalFields(x), ":")
            strFieldName = str(0)
            dblTop = CDec(str(1))
            dblLeft = CDec(str(2))
            ' The box is named txt plus the field, so two entries for the same field produce
            ' duplicate names. The numbers go in as text without a unit, and CheckVariables
            ' appends "in", so 0.5 becomes 0.5in.
            GrandTotal = New RDLCTextBox(writer, "txt" & strFieldName.ToString, "=Sum(Fields!" & strFieldName.ToString & ".Value)", "", CStr(dblTop), CStr(dblLeft), "", "", "", "", "", "", "", "Right", "", "", False, False, False, False)

        Next
    End Sub
    ''' <summary>
    ''' Writes the DataSets section. It contains one dataset whose query points at the data source
    ''' by name, one Field per result column, and designer metadata that links it to a typed dataset
    ''' schema and a table adapter.
    ''' </summary>
    Private Sub CreateDataSetQueryFields(rs As sqlControl, writer As System.Xml.XmlTextWriter, DataSetName As String, DataSetPath As String, DataSourceName As String, TableName As String, TableAdapter As String)
        writer.WriteStartElement("DataSets")
        writer.WriteStartElement("DataSet")
        writer.WriteAttributeString("Name", DataSetName)
        writer.WriteStartElement("Query")
        writer.WriteStartElement("DataSourceName")
        writer.WriteString(DataSourceName)
        writer.WriteEndElement()
        writer.WriteStartElement("CommandText")
        writer.WriteString("/* Local Query */".ToString)
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("Fields")


        ' The Field name and its DataField are both the result's column name, so the
        ' Fields!name.Value expressions in the cells and totals resolve to that column.
        For x As Integer = 0 To rs.FieldCount - 1
            writer.WriteStartElement("Field")
            writer.WriteAttributeString("Name", rs.FieldName(x).ToString)
            writer.WriteStartElement("DataField")
            writer.WriteString(rs.FieldName(x).ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("rd:TypeName")
            ' rd:TypeName records the run-time type name of whatever object rs.fields(x) returns.
            writer.WriteString(rs.fields(x).GetType.ToString)
            writer.WriteEndElement()
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
        ' Designer metadata: schema path, table name and table adapter, with the fill and get-data
        ' method names fixed as Fill and GetData.
        writer.WriteStartElement("rd:DataSetInfo")
        writer.WriteStartElement("rd:DataSetName")
        writer.WriteString(DataSetName)
        writer.WriteEndElement()
        writer.WriteStartElement("rd:SchemaPath")
        writer.WriteString(DataSetPath)
        writer.WriteEndElement()
        writer.WriteStartElement("rd:TableName")
        writer.WriteString(TableName)
        writer.WriteEndElement()
        writer.WriteStartElement("rd:TableAdapterFillMethod")
        writer.WriteString("Fill")
        writer.WriteEndElement()
        writer.WriteStartElement("rd:TableAdapterGetDataMethod")
        writer.WriteString("GetData")
        writer.WriteEndElement()
        writer.WriteStartElement("rd:TableAdapterName")
        writer.WriteString(TableAdapter)
        writer.WriteEndElement()

        ' Closes DataSetInfo, DataSet and DataSets, in that order.
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Writes the column and row hierarchies for the Tablix. Their member counts line up with what
    ''' CreateTablixColumns and CreateTablixRows wrote.
    ''' </summary>
    Private Sub CreateHierarchy(ByVal FieldCount As Integer, writer As System.Xml.XmlTextWriter)
        writer.WriteStartElement("TablixColumnHierarchy")
        writer.WriteStartElement("TablixMembers")
        ' One empty member per column, matching the column widths and the number of cells per row.
        For x As Integer = 0 To FieldCount - 1
            writer.WriteStartElement("TablixMember")
            writer.WriteEndElement()
        Next

        writer.WriteEndElement()

        writer.WriteEndElement()

        ' Two row members in the same order as the two rows: a static header row, then the
        ' repeating detail row.
        writer.WriteStartElement("TablixRowHierarchy")
        writer.WriteStartElement("TablixMembers")

        ' KeepWithGroup After keeps the header row on the same page as the detail rows that follow
        ' it.
        writer.WriteStartElement("TablixMember")

        writer.WriteStartElement("KeepWithGroup")
        writer.WriteString("After")
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' The Details group has no group expression, so it repeats once per dataset row.
        writer.WriteStartElement("TablixMember")
        writer.WriteStartElement("Group")
        writer.WriteAttributeString("Name", "Details")
        writer.WriteEndElement()
        writer.WriteEndElement()


        writer.WriteEndElement()

        writer.WriteEndElement()

    End Sub
    ''' <summary>
    ''' Writes the Tablix's dataset binding, its nominal size of 4in by 0.5in and a borderless
    ''' style. It must be called while Tablix is still open.
    ''' </summary>
    Private Sub CreateDataSet(ByVal writer As System.Xml.XmlTextWriter, DataSetName As String)
        writer.WriteStartElement("DataSetName")
        writer.WriteString(DataSetName)
        writer.WriteEndElement()


        writer.WriteStartElement("Height")
        writer.WriteString("0.5in")
        writer.WriteEndElement()
        writer.WriteStartElement("Width")
        writer.WriteString("4in")
        writer.WriteEndElement()
        writer.WriteStartElement("Style")
        writer.WriteStartElement("Border")
        writer.WriteStartElement("Style")
        writer.WriteString("None")
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Writes one TablixColumn per field, with its width taken from strFieldWidths by position, or
    ''' 1in when the list is shorter than the field count.
    ''' </summary>
    Private Sub CreateTablixColumns(ByVal FieldCount As Integer, writer As System.Xml.XmlTextWriter, ByVal strFieldWidths() As String)
        writer.WriteStartElement("TablixColumns")
        If FieldCount > 0 Then
            For x As Integer = 0 To FieldCount - 1
                'Width
                writer.WriteStartElement("TablixColumn")
                ' Val reads the leading number of the entry, so "2.5" gives 2.5in, and text that
                ' does not start with a number gives 0in.
                If UBound(strFieldWidths) >= x Then
                    writer.WriteStartElement("Width")
                    writer.WriteString(Val(strFieldWidths(x).ToString) & "in")
                    writer.WriteEndElement()
                Else
                    writer.WriteStartElement("Width")
                    writer.WriteString(1 & "in")
                    writer.WriteEndElement()
                End If
                writer.WriteEndElement()
            Next
        End If
        writer.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Writes two table rows, each with one cell per field: a bold header row with the column
    ''' names, and a detail row with Fields!name.Value expressions.
    ''' </summary>
    Private Sub CreateTablixRows(rs As sqlControl, writer As System.Xml.XmlTextWriter)

        Dim FieldCount As Integer = rs.FieldCount
        ' This local hides the shared counter, so cell names restart for every report. With three
        ' fields, the header uses TextBox2 to TextBox4 and the detail row uses TextBox5 to
        ' TextBox7.
        Dim TextBoxIndex As Integer = 2 '1st is for group row

        ' With no fields, the TablixRows element is not written at all.
        If FieldCount > 0 Then
            writer.WriteStartElement("TablixRows")


            'Row Header
            writer.WriteStartElement("TablixRow")
            writer.WriteStartElement("Height")
            writer.WriteString("0.25in")
            writer.WriteEndElement()

            writer.WriteStartElement("TablixCells")
            'Fields to be printed
            For x As Integer = 0 To FieldCount - 1


                ' Header cell: the column name as literal text, in bold, with borders on all four
                ' sides.
                WriteTablixCells(writer, TextBoxIndex, rs.FieldName(x).ToString, "Tahoma", "11pt", "Bold", "Black", "Black", "White", rs.sqlDT.Columns(x).DataType.ToString, True, True, True, True)
                TextBoxIndex += 1
            Next
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteStartElement("TablixRow")
            'Row Detail
            writer.WriteStartElement("Height")
            writer.WriteString("0.25in")
            writer.WriteEndElement()


            writer.WriteStartElement("TablixCells")
            'Fields to be printed
            For x As Integer = 0 To FieldCount - 1


                ' Detail cell: an expression starting with = so the report evaluates it for each
                ' row; only the left and right borders are drawn.
                WriteTablixCells(writer, TextBoxIndex, "=Fields!" & rs.FieldName(x).ToString & ".Value", "Tahoma", "11pt", "", "Black", "Black", "White", rs.sqlDT.Columns(x).DataType.ToString, True, True, False, False)
                TextBoxIndex += 1
            Next
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
        End If

    End Sub
    ''' <summary>
    ''' Wraps one text box in a TablixCell and its CellContents. The text box gets no explicit
    ''' position or size, so SetVariables supplies the defaults.
    ''' </summary>
    Private Sub WriteTablixCells(writer As System.Xml.XmlTextWriter, TextBoxName As String, FieldName As String, FontName As String, FontSize As String, FontWeight As String, BorderColor As String, FieldColor As String, BackGroundColor As String, BaseDataType As String, LeftBorder As Boolean, RightBorder As Boolean, TopBorder As Boolean, BottomBorder As Boolean)
        writer.WriteStartElement("TablixCell")
        writer.WriteStartElement("CellContents")
        Dim alignment As String = "Left"
        If InStr(UCase(BaseDataType), "NUMERIC") > 0 Or InStr(UCase(BaseDataType), "INTEGER") > 0 Or InStr(UCase(BaseDataType), "FLOAT") > 0 Or InStr(UCase(BaseDataType), "DECIMAL") > 0 Or InStr(UCase(BaseDataType), "CURRENCY") > 0 Or InStr(UCase(BaseDataType), "MONEY") > 0 Then alignment = "Right"

        Dim TextBox As RDLCTextBox
        ' Alignment is passed as Left and the border color as Black; the four flags choose which
        ' sides get a solid border.
        TextBox = New RDLCTextBox(writer, "TextBox" & TextBoxName, FieldName, "", "", "", "", FontName, FontSize, FontWeight, FieldColor, "", "", "Left", "Black", "", LeftBorder, RightBorder, TopBorder, BottomBorder)

        ' Closes CellContents, then TablixCell.
        writer.WriteEndElement()

        writer.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Text box writer. The constructor that takes a writer stores the settings with defaults,
    ''' normalizes units and immediately writes one Textbox element; nothing else in this class uses
    ''' the object after construction.
    ''' </summary>
    Private Class RDLCTextBox
        Private Name As String
        ''' <summary>
        ''' Text runs of the box. The array starts as eleven Nothing slots, and entries left as
        ''' Nothing are skipped when writing.
        ''' </summary>
        Private Values(10) As String
        Private Top As String
        Private Left As String
        Private Width As String
        Private Height As String
        Private Zindex As String
        Private Alignment As String
        Private FontFamily As String
        Private FontSize As String
        Private FontWeight As String
        Private FontStyle As String
        Private Color As String
        Private TextBorderColor As String
        Private TextBorderStyle As String
        Private LeftBorder As Boolean
        Private RightBorder As Boolean
        Private TopBorder As Boolean
        Private BottomnBorder As Boolean

        ''' <summary>
        ''' Re-applies the unit check to the stored position and size.
        ''' </summary>
        Public Sub ru()
            CheckVariables()
        End Sub
        ''' <summary>
        ''' Copies each setting, substituting a default when the argument is empty or Nothing, then
        ''' appends units through CheckVariables.
        ''' </summary>
        Private Sub SetVariables(ByVal strName As String, ByVal strValue As String, ByVal strTop As String, ByVal strLeft As String, ByVal strWidth As String, ByVal strHeight As String, ByVal strFontFamily As String, ByVal strFontSize As String, ByVal strFontWeight As String, ByVal strFontColor As String, ByVal strFontStyle As String, ByVal strZindex As String, ByVal strAlignment As String, ByVal strTextBorderColor As String, ByVal strTextBorderStyle As String, blnLeftBorder As Boolean, blnRightBorder As Boolean, blnTopBorder As Boolean, blnBottomnBorder As Boolean)
            ' An empty name becomes TextBox plus the shared counter. The counter is advanced on
            ' every call, whether or not it was used.
            Name = IIf(strName = "", "TextBox" & TextBoxIndex, strName)
            TextBoxIndex += 1

            ' "@@" separates several runs in one box, so "Total: @@=Sum(Fields!Amount.Value)"
            ' yields two runs. A value without it becomes a single run. An empty value leaves the
            ' array unchanged, so a new box has no runs.
            If strValue <> "" Then
                If InStr(1, strValue, "@@") > 0 Then
                    Values = Split(strValue, "@@")
                Else
                    ' Two slots: the value in the first and Nothing in the second, which
                    ' CreateTextBox skips.
                    ReDim Values(1)
                    Values(0) = strValue
                End If

            End If

            ' Each default applies only when its argument is blank; any value the caller passes is
            ' kept as given, apart from the unit check that follows.
            Me.Top = IIf(strTop = "", "0.55083in", strTop)
            Me.Left = IIf(strLeft = "", "1in", strLeft)
            Me.Width = IIf(strWidth = "", "1in", strWidth)
            Me.Height = IIf(strHeight = "", "0.20833in", strHeight)
            Me.Zindex = IIf(strZindex = "", "1", strZindex)
            Me.Alignment = IIf(strAlignment = "", "Left", strAlignment)
            Me.FontFamily = IIf(strFontFamily = "", "Tahoma", strFontFamily)
            Me.FontSize = IIf(strFontSize = "", "11pt", strFontSize)
            Me.FontWeight = IIf(strFontWeight = "", "Default", strFontWeight)
            Me.FontStyle = IIf(strFontStyle = "", "Default", strFontStyle)
            Me.Color = IIf(strFontColor = "", "#4d4d4d", strFontColor)
            ' This only turns Nothing into an empty string; any other value passes through
            ' unchanged.
            Me.TextBorderColor = IIf(strTextBorderColor = "", "", strTextBorderColor)
            Me.TextBorderStyle = IIf(strTextBorderStyle = "", "None", strTextBorderStyle)

            Me.LeftBorder = blnLeftBorder
            Me.RightBorder = blnRightBorder
            Me.TopBorder = blnTopBorder
            Me.BottomnBorder = blnBottomnBorder
            CheckVariables()
        End Sub
        ''' <summary>
        ''' For top, left, width and height, appends "in" when the text does not already end in "in"
        ''' or "cm" and Val reads a nonzero number from it. For example, "0.5" becomes "0.5in",
        ''' while "1in" and "0" are left alone.
        ''' </summary>
        Private Sub CheckVariables()
            Dim strRight As String
            strRight = Right(Top, 2)
            If strRight <> "in" And strRight <> "cm" And Val(Top) <> 0 Then
                Top = Top & "in"
            End If
            strRight = Right(Left, 2)
            If strRight <> "in" And strRight <> "cm" And Val(Left) <> 0 Then
                Left = Left & "in"
            End If
            strRight = Right(Width, 2)
            If strRight <> "in" And strRight <> "cm" And Val(Width) <> 0 Then
                Width = Width & "in"
            End If

            strRight = Right(Height, 2)
            If strRight <> "in" And strRight <> "cm" And Val(Height) <> 0 Then
                Height = Height & "in"
            End If


        End Sub
        ''' <summary>
        ''' Builds a box with all defaults without writing anything; it still advances the shared
        ''' counter.
        ''' </summary>
        Public Sub New()
            SetVariables("", "", "", "", "", "", "", "", "", "", "", "", "", "", "", False, False, False, False)
        End Sub
        ''' <summary>
        ''' Stores the settings and writes the Textbox at the writer's current position, so callers
        ''' must have the right parent element open.
        ''' </summary>
        Public Sub New(writer As System.Xml.XmlTextWriter, strName As String, strValue As String, strTop As String, strLeft As String, strWidth As String, strHeight As String, strFontFamily As String, strFontSize As String, strFontWeight As String, strFontColor As String, strFontStyle As String, strZindex As String, strAlignment As String, strTextBorderColor As String, strTextBorderStyle As String, blnLeftBorder As Boolean, blnRightBorder As Boolean, blnTopBorder As Boolean, blnBottomnBorder As Boolean)
            SetVariables(strName, strValue, strTop, strLeft, strWidth, strHeight, strFontFamily, strFontSize, strFontWeight, strFontColor, strFontStyle, strZindex, strAlignment, strTextBorderColor, strTextBorderStyle, blnLeftBorder, blnRightBorder, blnTopBorder, blnBottomnBorder)
            CreateTextBox(writer)
            ' A second increment, so each written box advances the shared counter by two.
            TextBoxIndex += 1
        End Sub
        ''' <summary>
        ''' Writes the Textbox element: growth and keep-together settings, two paragraphs, absolute
        ''' position and size, border and padding.
        ''' </summary>
        Private Sub CreateTextBox(writer As System.Xml.XmlTextWriter)
            writer.WriteStartElement("Textbox")
            writer.WriteAttributeString("Name", Name)
            ' CanGrow false keeps the box at its set height instead of expanding for longer text.
            writer.WriteStartElement("CanGrow")
            writer.WriteString("false")
            writer.WriteEndElement()
            writer.WriteStartElement("KeepTogether")
            writer.WriteString("true")
            writer.WriteEndElement()
            writer.WriteStartElement("Paragraphs")

            writer.WriteStartElement("Paragraph")
            writer.WriteStartElement("TextRuns")

            ' One TextRun per stored value, each styled with the box's font settings. Nothing
            ' slots are skipped, but empty strings produced by a split still become empty runs.
            For x As Integer = 0 To UBound(Values)
                If Values(x) IsNot Nothing Then CreateTextRun(writer, Values(x))
            Next


            writer.WriteEndElement()
            writer.WriteStartElement("Style")


            writer.WriteEndElement()
            writer.WriteEndElement()


            ' A second paragraph with one empty run; the alignment style is written on this
            ' paragraph.
            writer.WriteStartElement("Paragraph")
            writer.WriteStartElement("TextRuns")
            writer.WriteStartElement("TextRun")
            writer.WriteStartElement("Value")
            writer.WriteEndElement()
            writer.WriteStartElement("Style")
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteStartElement("Style")
            writer.WriteStartElement("TextAlign")
            writer.WriteString(Alignment)
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()


            ' Position and size come from the fields already normalized by CheckVariables.
            writer.WriteStartElement("Top")
            writer.WriteString(Top.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("Left")
            writer.WriteString(Left.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("Height")
            writer.WriteString(Height.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("Width")
            writer.WriteString(Width.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("ZIndex")
            writer.WriteString("1")
            writer.WriteEndElement()
            ' A box-wide border color and style come first, then a solid border on each side whose
            ' flag is set, all inside the same Style element.
            writer.WriteStartElement("Style")
            writer.WriteStartElement("Border")

            writer.WriteStartElement("Color")
            writer.WriteString(TextBorderColor)
            writer.WriteEndElement()

            writer.WriteStartElement("Style")
            writer.WriteString(TextBorderStyle)
            writer.WriteEndElement()

            writer.WriteEndElement()
            If TopBorder Then
                writer.WriteStartElement("TopBorder")
                writer.WriteStartElement("Style")
                writer.WriteString("Solid")
                writer.WriteEndElement()
                writer.WriteEndElement()
            End If

            If BottomnBorder Then
                writer.WriteStartElement("BottomBorder")
                writer.WriteStartElement("Style")
                writer.WriteString("Solid")
                writer.WriteEndElement()
                writer.WriteEndElement()
            End If

            If LeftBorder Then
                writer.WriteStartElement("LeftBorder")
                writer.WriteStartElement("Style")
                writer.WriteString("Solid")
                writer.WriteEndElement()
                writer.WriteEndElement()
            End If

            If RightBorder Then
                writer.WriteStartElement("RightBorder")
                writer.WriteStartElement("Style")
                writer.WriteString("Solid")
                writer.WriteEndElement()
                writer.WriteEndElement()
            End If
            ' Fixed 2pt padding on every side.
            writer.WriteStartElement("PaddingLeft")
            writer.WriteString("2pt")
            writer.WriteEndElement()
            writer.WriteStartElement("PaddingRight")
            writer.WriteString("2pt")
            writer.WriteEndElement()
            writer.WriteStartElement("PaddingTop")
            writer.WriteString("2pt")
            writer.WriteEndElement()
            writer.WriteStartElement("PaddingBottom")
            writer.WriteString("2pt")
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteEndElement()
        End Sub
        ''' <summary>
        ''' Writes one TextRun: the text as its Value, then the box's font family, size, style,
        ''' weight and color.
        ''' </summary>
        Private Sub CreateTextRun(writer As System.Xml.XmlTextWriter, TextValue As String)
            writer.WriteStartElement("TextRun")

            writer.WriteStartElement("Value")
            writer.WriteString(TextValue)
            writer.WriteEndElement()

            writer.WriteStartElement("Style")
            writer.WriteStartElement("FontFamily")
            writer.WriteString(FontFamily)
            writer.WriteEndElement()
            writer.WriteStartElement("FontSize")
            writer.WriteString(FontSize)
            writer.WriteEndElement()
            writer.WriteStartElement("FontStyle")
            writer.WriteString(FontStyle)
            writer.WriteEndElement()
            writer.WriteStartElement("FontWeight")
            writer.WriteString(FontWeight)
            writer.WriteEndElement()
            writer.WriteStartElement("Color")
            writer.WriteString(Color)
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteEndElement()

        End Sub
    End Class
End Class
