' Stand-in for Microsoft.Reporting.WinForms.LocalReport (Microsoft Report Viewer). No report layout
' is rendered: the report file (RDLC) is read for its title, page size, parameters and field names,
' and the report comes out as text pages holding the title, the parameters and the rows of each data
' source. Render writes those pages as PDF, Word (RTF), Excel (CSV) or page images (PNG).
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Class LocalReport
        Private mReportPath As String = ""
        Private mEmbedded As String = ""
        Private mResourceAssembly As Assembly
        Private ReadOnly mParams As New List(Of ReportParameter)

        Public ReadOnly Property DataSources As New ReportDataSourceCollection
        ''' <summary>
        ''' Stored but never read: no images are drawn here, whereas in the real LocalReport this
        ''' flag decides whether external images named in the report may be loaded.
        ''' </summary>
        Public Property EnableExternalImages As Boolean
        Public Property DisplayName As String = ""

        ''' <summary>A report file on disk. Setting it replaces an embedded report name.</summary>
        Public Property ReportPath As String
            Get
                Return mReportPath
            End Get
            Set(ByVal value As String)
                mReportPath = If(value, "")
                If mReportPath <> "" Then mEmbedded = ""
            End Set
        End Property

        ''' <summary>A report held as a resource of the calling program. Setting it replaces a report path.</summary>
        Public Property ReportEmbeddedResource As String
            Get
                Return mEmbedded
            End Get
            Set(ByVal value As String)
                mEmbedded = If(value, "")
                mResourceAssembly = Assembly.GetCallingAssembly()
                If mEmbedded <> "" Then mReportPath = ""
            End Set
        End Property

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            If parameters Is Nothing Then Throw New ArgumentNullException(NameOf(parameters))
            For Each p In parameters
                SetParameters(p)
            Next
        End Sub

        Public Sub SetParameters(ByVal parameter As ReportParameter)
            If parameter Is Nothing Then Throw New ArgumentNullException(NameOf(parameter))
            ' Any name is taken, and the last value set for a name wins; the real LocalReport
            ' checks names against the report definition and throws for a parameter the report
            ' does not define.
            mParams.RemoveAll(Function(x) x.Name = parameter.Name)
            mParams.Add(parameter)
        End Sub

        ''' <summary>Nothing is cached; each rendering reads the data sources afresh.</summary>
        Public Sub Refresh()
        End Sub

        Public Function GetTotalPages() As Integer
            Return Paginate(BuildContent().Lines(), PageFromDefinition(Nothing)).Count
        End Function

        Public Function Render(ByVal format As String) As Byte()
            Return Render(format, Nothing)
        End Function

        Public Function Render(ByVal format As String, ByVal deviceInfo As String) As Byte()
            Dim mimeType As String = "", encoding As String = "", extension As String = ""
            Dim streams As String() = Nothing, warnings As Warning() = Nothing
            Return Render(format, deviceInfo, mimeType, encoding, extension, streams, warnings)
        End Function

        ''' <summary>The whole report as one file; for "Image" the first page.</summary>
        Public Function Render(ByVal format As String, ByVal deviceInfo As String, ByRef mimeType As String, ByRef encoding As String, ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            Dim content = BuildContent()
            Dim pages = Paginate(content.Lines(), PageFromDefinition(deviceInfo))
            warnings = content.Warnings.ToArray()
            streams = New String() {}
            encoding = ""
            Select Case NormalFormat(format)
                Case "PDF"
                    mimeType = "application/pdf" : fileNameExtension = "pdf"
                    Return WritePdf(pages)
                Case "WORD"
                    ' Word output here is RTF text with the extension doc, where the real renderer
                    ' writes a binary Word document for "Word" (and a docx for "WORDOPENXML").
                    mimeType = "application/rtf" : fileNameExtension = "doc"
                    Return WriteRtf(pages)
                Case "EXCEL"
                    ' Excel output is UTF-8 CSV with a byte order mark, where the real renderer
                    ' writes a workbook (xls for "Excel", xlsx for "EXCELOPENXML").
                    mimeType = "text/csv" : fileNameExtension = "csv" : encoding = "utf-8"
                    Return WriteCsv(content)
                Case Else
                    ' Only the first page comes back, always as PNG; the real Image renderer
                    ' defaults to a multi-page TIFF and honours the OutputFormat element of the
                    ' device info, which is ignored here.
                    mimeType = "image/png" : fileNameExtension = "png"
                    Return DrawPage(pages(0), pages.Layout)
            End Select
        End Function

        ''' <summary>One stream per page for "Image" (PNG pages, to be read with Image.FromStream); one stream for the other formats.</summary>
        Public Sub Render(ByVal format As String, ByVal deviceInfo As String, ByVal createStream As CreateStreamCallback, ByRef warnings As Warning())
            Dim content = BuildContent()
            Dim pages = Paginate(content.Lines(), PageFromDefinition(deviceInfo))
            warnings = content.Warnings.ToArray()
            Dim name = If(DisplayName <> "", DisplayName, "Report")
            ' Each page is drawn as a PNG and handed to its own stream whatever OutputFormat the
            ' device info names; the real renderer produces the pages in that format, such as EMF
            ' for printing.
            If NormalFormat(format) = "IMAGE" Then
                For i = 0 To pages.Count - 1
                    Dim bytes = DrawPage(pages(i), pages.Layout)
                    Dim s = createStream(name & "_" & (i + 1), "png", Nothing, "image/png", True)
                    s.Write(bytes, 0, bytes.Length)
                Next
            Else
                Dim mimeType As String = "", enc As String = "", ext As String = "", streams As String() = Nothing
                Dim bytes = Render(format, deviceInfo, mimeType, enc, ext, streams, warnings)
                Dim s = createStream(name, ext, Nothing, mimeType, False)
                s.Write(bytes, 0, bytes.Length)
            End If
        End Sub

        Private Shared Function NormalFormat(ByVal format As String) As String
            Dim f = UCase(Trim(If(format, "")))
            If f = "PDF" Then Return "PDF"
            If f.StartsWith("WORD") Then Return "WORD"
            ' CSV is accepted here as a form of Excel, though the real LocalReport has no CSV
            ' renderer in local processing and rejects that name.
            If f.StartsWith("EXCEL") Or f = "CSV" Then Return "EXCEL"
            If f = "IMAGE" Then Return "IMAGE"
            Throw New ArgumentException("Rendering format '" & format & "' is not supported.")
        End Function

#Region "Report content"
        ''' <summary>The report file as XML, or Nothing when none is set.</summary>
        Friend Function LoadDefinition() As XDocument
            If mReportPath <> "" Then Return XDocument.Load(mReportPath)
            If mEmbedded = "" Then Return Nothing
            Dim places As New List(Of Assembly)
            If mResourceAssembly IsNot Nothing Then places.Add(mResourceAssembly)
            If Assembly.GetEntryAssembly() IsNot Nothing Then places.Add(Assembly.GetEntryAssembly())
            places.AddRange(AppDomain.CurrentDomain.GetAssemblies())
            For Each asm In places
                Try
                    Using s = asm.GetManifestResourceStream(mEmbedded)
                        If s IsNot Nothing Then Return XDocument.Load(s)
                    End Using
                Catch ex As NotSupportedException ' dynamic assemblies hold no resources
                End Try
            Next
            Throw New FileNotFoundException("The embedded report '" & mEmbedded & "' was not found.")
        End Function

        Friend Function BuildContent() As ReportContent
            Dim c As New ReportContent
            Dim doc As XDocument = Nothing
            ' A missing, unreadable or unset report file only adds a warning line and rendering
            ' goes on, whereas the real LocalReport throws a LocalProcessingException when it has
            ' no valid report definition.
            Try
                doc = LoadDefinition()
            Catch ex As Exception
                c.Warnings.Add(New Warning("Report file not read: " & ex.Message))
            End Try
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each p In mParams
                Dim v = String.Join(", ", p.Values.Cast(Of String)())
                values(p.Name) = v
                c.Parameters.Add(New KeyValuePair(Of String, String)(p.Name, v))
            Next
            Dim fields As New Dictionary(Of String, List(Of KeyValuePair(Of String, String)))(StringComparer.OrdinalIgnoreCase)
            If doc IsNot Nothing Then
                c.Title = FindTitle(doc, values)
                For Each rp In Named(doc, "ReportParameter")
                    Dim n = CStr(rp.Attribute("Name"))
                    If n <> "" AndAlso Not values.ContainsKey(n) Then c.Parameters.Add(New KeyValuePair(Of String, String)(n, ""))
                Next
                For Each ds In Named(doc, "DataSet")
                    fields(CStr(ds.Attribute("Name"))) = Named(ds, "Field").Select(Function(f) New KeyValuePair(Of String, String)(CStr(f.Attribute("Name")), If(Child(f, "DataField"), CStr(f.Attribute("Name"))))).ToList()
                Next
            End If
            If c.Title = "" Then c.Title = If(DisplayName <> "", DisplayName, Path.GetFileNameWithoutExtension(If(mReportPath <> "", mReportPath, mEmbedded)))
            ' Only the sources supplied are listed, matched to the report's data sets by name; the
            ' real LocalReport throws when a data set the report uses has no data source instance.
            For Each ds In DataSources
                Dim table = ToTable(ds.Value)
                Dim cols As List(Of KeyValuePair(Of String, String)) = Nothing
                If Not fields.TryGetValue(If(ds.Name, ""), cols) OrElse cols.Count = 0 Then
                    cols = table.Columns.Cast(Of DataColumn)().Select(Function(col) New KeyValuePair(Of String, String)(col.ColumnName, col.ColumnName)).ToList()
                End If
                Dim t As New ReportTable With {.Name = ds.Name, .Headers = cols.Select(Function(k) k.Key).ToArray()}
                For Each row As DataRow In table.Rows
                    t.Rows.Add(cols.Select(Function(k) If(table.Columns.Contains(k.Value), CellText(row(k.Value)), "")).ToArray())
                Next
                c.Tables.Add(t)
            Next
            Return c
        End Function

        Private Shared Function Named(ByVal x As XContainer, ByVal localName As String) As IEnumerable(Of XElement)
            Return x.Descendants().Where(Function(e) e.Name.LocalName = localName)
        End Function

        Private Shared Function Child(ByVal x As XElement, ByVal localName As String) As String
            Dim e = x.Elements().FirstOrDefault(Function(el) el.Name.LocalName = localName)
            Return If(e Is Nothing, Nothing, e.Value)
        End Function

        ''' <summary>The first text box whose value is plain text or a single parameter.</summary>
        Private Shared Function FindTitle(ByVal doc As XDocument, ByVal values As Dictionary(Of String, String)) As String
            For Each tb In Named(doc, "Textbox")
                For Each v In Named(tb, "Value")
                    Dim s = Trim(v.Value)
                    If s.StartsWith("=") Then
                        Dim m = Regex.Match(s, "^=\s*Parameters!(\w+)\.Value\s*$", RegexOptions.IgnoreCase)
                        s = ""
                        If m.Success AndAlso values.ContainsKey(m.Groups(1).Value) Then s = Trim(values(m.Groups(1).Value))
                    End If
                    If s <> "" Then Return s
                Next
            Next
            Return ""
        End Function

        ''' <summary>Rows of a data source value: DataTable, DataView, DataSet, BindingSource or any list.</summary>
        Private Shared Function ToTable(ByVal value As Object) As DataTable
            If TypeOf value Is DataTable Then Return DirectCast(value, DataTable)
            If TypeOf value Is DataView Then Return DirectCast(value, DataView).ToTable()
            If TypeOf value Is DataSet Then Return If(DirectCast(value, DataSet).Tables.Count > 0, DirectCast(value, DataSet).Tables(0), New DataTable)
            Dim t As New DataTable
            Dim list = TryCast(value, IEnumerable)
            If list Is Nothing OrElse TypeOf value Is String Then Return t
            Dim props As ComponentModel.PropertyDescriptorCollection = Nothing
            If TypeOf value Is ComponentModel.ITypedList Then props = DirectCast(value, ComponentModel.ITypedList).GetItemProperties(Nothing)
            For Each item In list
                If props Is Nothing Then props = ComponentModel.TypeDescriptor.GetProperties(item)
                If t.Columns.Count = 0 Then
                    For Each pd As ComponentModel.PropertyDescriptor In props
                        If Not t.Columns.Contains(pd.Name) Then t.Columns.Add(pd.Name, GetType(Object))
                    Next
                End If
                Dim r = t.NewRow()
                For Each pd As ComponentModel.PropertyDescriptor In props
                    If t.Columns.Contains(pd.Name) Then r(pd.Name) = If(pd.GetValue(item), DBNull.Value)
                Next
                t.Rows.Add(r)
            Next
            Return t
        End Function

        Private Shared Function CellText(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is Byte() Then Return "[image]"
            If TypeOf v Is Date Then
                Dim d = CDate(v)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString(), d.ToString())
            End If
            Return v.ToString().Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ")
        End Function
#End Region

#Region "Pages"
        ''' <summary>Page size and margins from the device info, else the report file, else A4.</summary>
        Friend Function PageFromDefinition(ByVal deviceInfo As String) As PageGeometry
            Dim g As New PageGeometry With {.Width = 827, .Height = 1169, .Left = 50, .Top = 50, .Right = 50, .Bottom = 50}
            Dim sources As New List(Of XElement)
            Try
                Dim doc = LoadDefinition()
                If doc IsNot Nothing Then
                    sources.Add(doc.Root)
                    sources.AddRange(Named(doc, "Page"))
                End If
            Catch
            End Try
            Try
                If Not String.IsNullOrEmpty(deviceInfo) Then sources.Add(XElement.Parse(deviceInfo))
            Catch
            End Try
            For Each s In sources
                g.Width = Measure(Child(s, "PageWidth"), g.Width)
                g.Height = Measure(Child(s, "PageHeight"), g.Height)
                g.Left = Measure(Child(s, "LeftMargin") & Child(s, "MarginLeft"), g.Left)
                g.Right = Measure(Child(s, "RightMargin") & Child(s, "MarginRight"), g.Right)
                g.Top = Measure(Child(s, "TopMargin") & Child(s, "MarginTop"), g.Top)
                g.Bottom = Measure(Child(s, "BottomMargin") & Child(s, "MarginBottom"), g.Bottom)
            Next
            Return g
        End Function

        ''' <summary>An RDL size ("8.5in", "21cm", "210mm", "72pt") in hundredths of an inch.</summary>
        Private Shared Function Measure(ByVal s As String, ByVal fallback As Integer) As Integer
            Dim m = Regex.Match(If(s, ""), "^\s*([0-9.]+)\s*(in|cm|mm|pt|pc)?\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Return fallback
            Dim n = Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
            Select Case LCase(m.Groups(2).Value)
                Case "cm" : n = n / 2.54
                Case "mm" : n = n / 25.4
                Case "pt" : n = n / 72
                Case "pc" : n = n / 6
            End Select
            Return CInt(n * 100)
        End Function

        ''' <summary>Splits the lines into pages, with a Courier size that fits the widest line across.</summary>
        Friend Shared Function Paginate(ByVal lines As List(Of String), ByVal g As PageGeometry) As PageList
            Dim widest = Math.Max(20, If(lines.Count = 0, 0, lines.Max(Function(l) l.Length)))
            Dim printW = Math.Max(100, g.Width - g.Left - g.Right)
            Dim printH = Math.Max(100, g.Height - g.Top - g.Bottom)
            Dim size = Math.Max(5.0, Math.Min(10.0, printW * 72.0 / (100.0 * 0.6 * widest)))
            g.FontSize = CSng(size)
            g.LineHeight = size * 1.2 * 100 / 72
            Dim perPage = Math.Max(1, CInt(Math.Floor(printH / g.LineHeight)))
            Dim pages As New PageList With {.Layout = g}
            For i = 0 To lines.Count - 1 Step perPage
                pages.Add(lines.Skip(i).Take(perPage).ToList())
            Next
            If pages.Count = 0 Then pages.Add(New List(Of String))
            Return pages
        End Function

        ''' <summary>Draws one page at 100 dots per inch.</summary>
        Friend Shared Sub DrawLines(ByVal gr As Graphics, ByVal page As List(Of String), ByVal g As PageGeometry)
            Using f As New Font(FontFamily.GenericMonospace, g.FontSize, FontStyle.Regular, GraphicsUnit.Point)
                For i = 0 To page.Count - 1
                    gr.DrawString(page(i), f, Brushes.Black, g.Left, CSng(g.Top + i * g.LineHeight))
                Next
            End Using
        End Sub

        Private Shared Function DrawPage(ByVal page As List(Of String), ByVal g As PageGeometry) As Byte()
            Using bmp As New Bitmap(g.Width, g.Height)
                bmp.SetResolution(100, 100)
                Using gr = Graphics.FromImage(bmp)
                    gr.Clear(Color.White)
                    gr.PageUnit = GraphicsUnit.Pixel
                    DrawLines(gr, page, g)
                End Using
                Using ms As New MemoryStream
                    bmp.Save(ms, Imaging.ImageFormat.Png)
                    Return ms.ToArray()
                End Using
            End Using
        End Function

        ''' <summary>A plain PDF: one Courier text block per page.</summary>
        Private Shared Function WritePdf(ByVal pages As PageList) As Byte()
            Dim g = pages.Layout
            Dim ci = Globalization.CultureInfo.InvariantCulture
            Dim latin = Encoding.GetEncoding(28591)
            Dim objs As New List(Of String)
            Dim kids = String.Join(" ", Enumerable.Range(0, pages.Count).Select(Function(i) (4 + 2 * i) & " 0 R"))
            objs.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objs.Add("<< /Type /Pages /Kids [" & kids & "] /Count " & pages.Count & " >>")
            objs.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            Dim w = (g.Width * 0.72).ToString("0.##", ci), h = (g.Height * 0.72).ToString("0.##", ci)
            For Each page In pages
                Dim sb As New StringBuilder
                sb.Append("BT /F1 ").Append(g.FontSize.ToString("0.##", ci)).Append(" Tf ")
                sb.Append((g.LineHeight * 0.72).ToString("0.##", ci)).Append(" TL ")
                sb.Append((g.Left * 0.72).ToString("0.##", ci)).Append(" ").Append(((g.Height - g.Top) * 0.72 - g.FontSize).ToString("0.##", ci)).Append(" Td" & vbLf)
                For Each line In page
                    Dim t As New StringBuilder
                    For Each ch In line
                        If ch = "\"c Or ch = "("c Or ch = ")"c Then t.Append("\"c)
                        t.Append(If(AscW(ch) > 255, "?"c, ch))
                    Next
                    sb.Append("(").Append(t).Append(") Tj T*" & vbLf)
                Next
                sb.Append("ET")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & w & " " & h & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (objs.Count + 2) & " 0 R >>")
                objs.Add("<< /Length " & latin.GetByteCount(sb.ToString()) & " >>" & vbLf & "stream" & vbLf & sb.ToString() & vbLf & "endstream")
            Next
            Using ms As New MemoryStream
                Dim put = Sub(s As String)
                              Dim b = latin.GetBytes(s)
                              ms.Write(b, 0, b.Length)
                          End Sub
                put("%PDF-1.4" & vbLf)
                Dim offsets As New List(Of Long)
                For i = 0 To objs.Count - 1
                    offsets.Add(ms.Position)
                    put((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref = ms.Position
                put("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    put(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Function WriteRtf(ByVal pages As PageList) As Byte()
            Dim sb As New StringBuilder("{\rtf1\ansi{\fonttbl{\f0\fmodern Courier New;}}\f0\fs" & CInt(pages.Layout.FontSize * 2) & vbCrLf)
            For p = 0 To pages.Count - 1
                If p > 0 Then sb.Append("\page" & vbCrLf)
                For Each line In pages(p)
                    For Each ch In line
                        Select Case ch
                            Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(ch)
                            Case Else
                                If AscW(ch) > 127 Then sb.Append("\u" & AscW(ch) & "?") Else sb.Append(ch)
                        End Select
                    Next
                    sb.Append("\par" & vbCrLf)
                Next
            Next
            sb.Append("}")
            Return Encoding.ASCII.GetBytes(sb.ToString())
        End Function

        Private Shared Function WriteCsv(ByVal c As ReportContent) As Byte()
            Dim q = Function(s As String) """" & If(s, "").Replace("""", """""") & """"
            Dim sb As New StringBuilder
            sb.AppendLine(q(c.Title))
            For Each p In c.Parameters
                sb.AppendLine(q(p.Key) & "," & q(p.Value))
            Next
            For Each t In c.Tables
                sb.AppendLine()
                sb.AppendLine(q(t.Name))
                sb.AppendLine(String.Join(",", t.Headers.Select(q)))
                For Each r In t.Rows
                    sb.AppendLine(String.Join(",", r.Select(q)))
                Next
            Next
            Return New UTF8Encoding(True).GetPreamble().Concat(Encoding.UTF8.GetBytes(sb.ToString())).ToArray()
        End Function
#End Region
    End Class

    Friend Class PageGeometry
        ' Hundredths of an inch.
        Public Width, Height, Left, Top, Right, Bottom As Integer
        Public FontSize As Single
        Public LineHeight As Double
    End Class

    Friend Class PageList
        Inherits List(Of List(Of String))
        Public Layout As PageGeometry
    End Class

    Friend Class ReportTable
        Public Name As String
        Public Headers As String()
        Public ReadOnly Rows As New List(Of String())
    End Class

    ''' <summary>What the stand-in shows of a report: title, parameters and the data source rows.</summary>
    Friend Class ReportContent
        Public Title As String = ""
        Public ReadOnly Parameters As New List(Of KeyValuePair(Of String, String))
        Public ReadOnly Tables As New List(Of ReportTable)
        Public ReadOnly Warnings As New List(Of Warning)

        Public Function Lines() As List(Of String)
            Dim l As New List(Of String) From {Title, New String("="c, Math.Max(Title.Length, 10))}
            For Each w In Warnings
                l.Add(w.Message)
            Next
            If Parameters.Count > 0 Then
                Dim nw = Parameters.Max(Function(p) p.Key.Length)
                l.Add("")
                For Each p In Parameters
                    l.Add(p.Key.PadRight(nw) & " : " & p.Value)
                Next
            End If
            For Each t In Tables
                l.Add("")
                l.Add("[" & t.Name & "] " & t.Rows.Count & " row(s)")
                Dim widths = t.Headers.Select(Function(h, i) Math.Min(40, Math.Max(h.Length, If(t.Rows.Count = 0, 0, t.Rows.Max(Function(r) r(i).Length))))).ToArray()
                Dim fmt = Function(cells As String()) String.Join("  ", cells.Select(Function(s, i) If(s.Length > widths(i), s.Substring(0, widths(i)), s.PadRight(widths(i))))).TrimEnd()
                l.Add(fmt(t.Headers))
                l.Add(String.Join("  ", widths.Select(Function(n) New String("-"c, n))))
                For Each r In t.Rows
                    l.Add(fmt(r))
                Next
            Next
            Return l
        End Function
    End Class

End Namespace
