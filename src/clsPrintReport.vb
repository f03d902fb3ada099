Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Prints or exports a report of the print preview (frmReportViewer) without the viewer's own
''' dialogs. The page height stored for the layout (tblReportXml.PaperHeight, inches, for the
''' report name and voucher type) is used when one is set, as for roll paper.
''' </summary>
Public Class clsPrintReport
    ''' <summary>
    ''' False while an export runs; the viewer waits for it to become True again.
    ''' </summary>
    Public Property blnExportable As Boolean = True

    ''' <summary>
    ''' Prints up to TotalPages pages of the report on PrinterName, or on the default printer when
    ''' PrinterName is empty.
    ''' </summary>
    Public Sub Run(ByVal Report As LocalReport, ByVal rdlFile As String, ByVal ReportName As String, ByVal VchTypeID As Integer,
                   ByVal NoOfItems As Integer, ByVal TotalPages As Integer, ByVal PrinterName As String)
        Dim pages As New List(Of Stream)
        Try
            Dim warnings As Warning() = Nothing
            Report.Render("Image", DeviceInfo(ReportName, VchTypeID, "EMF"),
                          Function(name, ext, enc, mime, willSeek)
                              Dim s As New MemoryStream
                              pages.Add(s)
                              Return s
                          End Function, warnings)
            If pages.Count = 0 Then Exit Sub
            If TotalPages > 0 AndAlso pages.Count > TotalPages Then pages.RemoveRange(TotalPages, pages.Count - TotalPages)
            Dim index As Integer = 0
            Using doc As New PrintDocument
                doc.DocumentName = ReportName
                If PrinterName <> "" Then doc.PrinterSettings.PrinterName = PrinterName
                AddHandler doc.PrintPage, Sub(sender, e)
                                              pages(index).Position = 0
                                              Using img As Image = Image.FromStream(pages(index))
                                                  e.Graphics.DrawImage(img, e.PageBounds)
                                              End Using
                                              index += 1
                                              e.HasMorePages = index < pages.Count
                                          End Sub
                doc.Print()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            For Each s As Stream In pages
                s.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Writes the report to FileName in ExportType ("PDF", "Word" or "Excel").
    ''' </summary>
    Public Sub ExportToFile(ByVal Viewer As ReportViewer, ByVal FileName As String, ByVal rdlFile As String, ByVal ReportName As String,
                            ByVal VchTypeID As Integer, ByVal NoOfItems As Integer, ByVal ExportType As String)
        blnExportable = False
        Try
            Dim bytes As Byte() = Viewer.LocalReport.Render(ExportType, DeviceInfo(ReportName, VchTypeID, ""))
            File.WriteAllBytes(FileName, bytes)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            blnExportable = True
        End Try
    End Sub

    Private Function DeviceInfo(ByVal ReportName As String, ByVal VchTypeID As Integer, ByVal OutputFormat As String) As String
        Dim info As String = ""
        If OutputFormat <> "" Then info &= "<OutputFormat>" & OutputFormat & "</OutputFormat>"
        Try
            Dim rs As New sqlControl
            rs.AddParam("@ReportName", ReportName)
            rs.AddParam("@VchTypeID", VchTypeID)
            rs.Open("Select PaperHeight From tblReportXml Where ReportName=@ReportName and VchTypeID=@VchTypeID")
            If Not rs.eof AndAlso Val(rs("PaperHeight") & "") > 0 Then
                info &= "<PageHeight>" & Val(rs("PaperHeight") & "").ToString(Globalization.CultureInfo.InvariantCulture) & "in</PageHeight>"
            End If
        Catch ex As Exception
        End Try
        Return "<DeviceInfo>" & info & "</DeviceInfo>"
    End Function
End Class
