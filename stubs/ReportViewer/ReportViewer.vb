' Stand-in for Microsoft.Reporting.WinForms.ReportViewer (Microsoft Report Viewer control). It lays
' out no report design: RefreshReport shows the report's title, parameters and data source rows as
' text pages, and PrintDialog prints those pages.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly mView As New TextBox
        Private mLines As New List(Of String)
        Private mRendered As Boolean
        Private mZoomPercent As Integer = 100
        Private mPrinterSettings As PrinterSettings

        Public Event RenderingComplete As RenderingCompleteEventHandler

        Public Sub New()
            mView.Multiline = True
            mView.ReadOnly = True
            mView.WordWrap = False
            mView.ScrollBars = ScrollBars.Both
            mView.BackColor = Color.White
            mView.Dock = DockStyle.Fill
            mView.Font = New Font(FontFamily.GenericMonospace, 9.0!)
            Controls.Add(mView)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property LocalReport As New LocalReport
        ''' <summary>
        ''' Only LocalReport is ever read, so setting Remote changes nothing in this stub, unlike
        ''' Report Viewer, which then renders from a report server.
        ''' </summary>
        Public Property ProcessingMode As ProcessingMode = ProcessingMode.Local
        Public Property ZoomMode As ZoomMode = ZoomMode.Percent
        Public Property DisplayMode As DisplayMode = DisplayMode.Normal

        Public Property ZoomPercent As Integer
            Get
                Return mZoomPercent
            End Get
            Set(ByVal value As Integer)
                mZoomPercent = Math.Max(10, Math.Min(500, value))
                mView.Font = New Font(FontFamily.GenericMonospace, CSng(9.0 * mZoomPercent / 100))
            End Set
        End Property

        Public ReadOnly Property CurrentStatus As ReportViewerStatus
            Get
                Return New ReportViewerStatus(mRendered)
            End Get
        End Property

        Public Property PrinterSettings As PrinterSettings
            Get
                If mPrinterSettings Is Nothing Then mPrinterSettings = New PrinterSettings
                Return mPrinterSettings
            End Get
            Set(ByVal value As PrinterSettings)
                mPrinterSettings = value
            End Set
        End Property

        ''' <summary>
        ''' This stub only records the mode and keeps showing the same plain text, whereas Report
        ''' Viewer switches to a print-layout preview for PrintLayout.
        ''' </summary>
        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
            DisplayMode = mode
        End Sub

        ''' <summary>Reads the report afresh and shows it; raises RenderingComplete either way.</summary>
        Public Sub RefreshReport()
            Dim err As Exception = Nothing
            Try
                mLines = LocalReport.BuildContent().Lines()
                mView.Text = String.Join(vbCrLf, mLines)
                mRendered = True
            Catch ex As Exception
                err = ex
                mRendered = False
                mView.Text = "The report could not be shown: " & ex.Message
            End Try
            ' In this stub the report is built and RenderingComplete is raised synchronously,
            ' before RefreshReport returns, whereas Report Viewer processes the report in the
            ' background and raises the event later.
            RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs(err))
        End Sub

        Public Function GetTotalPages() As Integer
            Return LocalReport.Paginate(mLines, PageGeometry()).Count
        End Function

        ''' <summary>The report file's page size and margins when it gives them, else the printer's.</summary>
        Public Function GetPageSettings() As PageSettings
            Dim ps As PageSettings
            Try
                ps = CType(PrinterSettings.DefaultPageSettings.Clone(), PageSettings)
            Catch
                ps = New PageSettings
            End Try
            Try
                Dim g = PageGeometry()
                ps.PaperSize = New PaperSize("Custom", g.Width, g.Height)
                ps.Margins = New Margins(g.Left, g.Right, g.Top, g.Bottom)
                ps.Landscape = False
            Catch
            End Try
            Return ps
        End Function

        ''' <summary>Page size and margins in hundredths of an inch: the report file's, else the printer's, else A4.</summary>
        Private Function PageGeometry() As PageGeometry
            Try
                If LocalReport.LoadDefinition() IsNot Nothing Then Return LocalReport.PageFromDefinition(Nothing)
            Catch
            End Try
            Dim g = LocalReport.PageFromDefinition(Nothing)
            Try
                Dim ps = PrinterSettings.DefaultPageSettings
                Dim m = ps.Margins
                g.Width = If(ps.Landscape, ps.PaperSize.Height, ps.PaperSize.Width)
                g.Height = If(ps.Landscape, ps.PaperSize.Width, ps.PaperSize.Height)
                g.Left = m.Left : g.Right = m.Right : g.Top = m.Top : g.Bottom = m.Bottom
            Catch ' no printer installed
            End Try
            Return g
        End Function

        ''' <summary>Lets the user choose a printer, then prints the report's pages there.</summary>
        Public Sub PrintDialog()
            If Not mRendered Then Exit Sub
            Using doc = CreatePrintDocument(), dlg As New System.Windows.Forms.PrintDialog
                dlg.Document = doc
                dlg.UseEXDialog = True
                dlg.AllowSomePages = True
                If dlg.ShowDialog(Me) = DialogResult.OK Then
                    PrinterSettings = doc.PrinterSettings
                    doc.Print()
                End If
            End Using
        End Sub

        Private Function CreatePrintDocument() As PrintDocument
            Dim doc As New PrintDocument
            doc.DocumentName = LocalReport.BuildContent().Title
            doc.PrinterSettings = PrinterSettings
            Dim geo = PageGeometry()
            Try
                doc.DefaultPageSettings.PaperSize = New PaperSize("Custom", geo.Width, geo.Height)
                doc.DefaultPageSettings.Margins = New Margins(geo.Left, geo.Right, geo.Top, geo.Bottom)
            Catch ' no printer installed: Print reports it
            End Try
            Dim pages As PageList = Nothing
            Dim index, last As Integer
            AddHandler doc.BeginPrint, Sub(s, e)
                                           pages = LocalReport.Paginate(mLines, geo)
                                           index = 0
                                           last = pages.Count - 1
                                           If doc.PrinterSettings.PrintRange = PrintRange.SomePages Then
                                               index = Math.Max(0, doc.PrinterSettings.FromPage - 1)
                                               last = Math.Min(last, doc.PrinterSettings.ToPage - 1)
                                           End If
                                       End Sub
            AddHandler doc.PrintPage, Sub(s, e)
                                          If index <= last Then
                                              Dim g = pages.Layout
                                              g.Left = e.MarginBounds.Left : g.Top = e.MarginBounds.Top
                                              e.Graphics.PageUnit = GraphicsUnit.Display
                                              LocalReport.DrawLines(e.Graphics, pages(index), g)
                                          End If
                                          index += 1
                                          e.HasMorePages = index <= last
                                      End Sub
            Return doc
        End Function

    End Class

End Namespace
