' Hosts a report viewer that loads a local report definition from file, binds it to a sales data
' table and a row of stored images, and passes in only the parameters that the definition
' declares. Callers first call LoadReport, which records the print options and report identity in
' fields and refreshes the viewer. PrintReport, ExportToFile, the print menu items and the
' designer menu item then read those fields. The rendering-complete handler sets a ready flag once
' the viewer can print. Two extra viewers can be toggled in from the menu, and one of them is
' filled from a fixed invoice query.
Imports Microsoft.Reporting.WinForms
Imports System.Xml
Imports System.IO
Imports System.Drawing.Printing

Public Class frmReportViewer
    ''' <summary>
    ''' Fresh copy of the caller's query, reopened in LoadReport; only its QueryString is read
    ''' later, when the report designer is opened.
    ''' </summary>
    Private mrs As sqlControl
    Private mrdlFile As String
    Private mReportType As String
    Private mReportName As String
    ''' <summary>
    ''' Parameters as passed by the caller, before FixParameters filters them; handed on unchanged
    ''' to the designer.
    ''' </summary>
    Private mParams As List(Of Global.Microsoft.Reporting.WinForms.ReportParameter)
    Private MVchTypeID As Integer
    Private mBLNPRINTCONFIRMATION As Boolean
    Private mBLNPRINTIMMEDIATELY As Boolean
    Private mBLNSHOWPREVIEW As Boolean
    Private mblnTestPrint As Boolean
    ''' <summary>
    ''' Items per page as passed to LoadReport; forwarded to the print and export helpers and the
    ''' designer, while page padding uses the count stored in tblReportXml instead.
    ''' </summary>
    Private mNoOfItems As Integer
    ''' <summary>
    ''' Reset by LoadReport and set again by the rendering-complete handler once the viewer reports
    ''' that it can print.
    ''' </summary>
    Private mblnReadyToPrint As Boolean
    ''' <summary>
    ''' Paper height from tblReportXml; stays at its previous value, zero at first, when that row
    ''' has no positive NoOfItems and PaperHeight.
    ''' </summary>
    Private mPaperHeight As Double
    ''' <summary>
    ''' Once the user accepts the paper-size warning in ExportToFile, it is not asked again for the
    ''' life of this form.
    ''' </summary>
    Private mblnPrintAllowed As Boolean = False
    Private mblnExportable As Boolean = False
    ''' <summary>
    ''' The form is disposed on close, so a closed viewer cannot be shown again and a new instance
    ''' is needed.
    ''' </summary>
    Private Sub frmReportViewer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' F6 prints directly through clsPrintReport and F7 opens the viewer's printer dialog; any
    ''' error from either is ignored.
    ''' </summary>
    Private Sub frmReportViewer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F6 Then
                tsmPrint_Click(sender, e)
            ElseIf e.KeyCode = Keys.F7 Then
                tsmPrintSelectedPrinter_Click(sender, e)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the main viewer rpt is shown at start, in local processing mode; the other two viewers
    ''' appear only through the Test and Swap menu items.
    ''' </summary>
    Private Sub frmReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ReportViewer1.Visible = False
        Me.ReportViewer2.Visible = False
        Me.rpt.Visible() = True
        rpt.ProcessingMode = Global.Microsoft.Reporting.WinForms.ProcessingMode.Local
    End Sub
    ''' <summary>
    ''' Builds a report parameter, turning an empty name or value into a single space before
    ''' construction.
    ''' </summary>
    Public Function ReportParameter(ByVal Name As String, ByVal Value As String) As ReportParameter
        If Value = "" Then Value = " "
        If Name = "" Then Name = " "
        Return New ReportParameter(Name, Value)
    End Function

    ''' <summary>
    ''' Records the print options, binds rs.sqlDT and the stored images to the report file, and
    ''' returns the viewer's LocalReport. It returns a new empty LocalReport when setting parameters
    ''' fails, and Nothing when no tblReportXml row matches or another error occurs.
    ''' </summary>
    Public Function LoadReport(ByVal rdlfile As String, ByVal ReportName As String, ByVal rs As sqlControl, ByVal ReportType As String, ByVal VchTypeID As Integer, ByVal Params As List(Of ReportParameter), ByVal BLNPRINTCONFIRMATION As Boolean, Optional ByVal BLNPRINTIMMEDIATELY As Boolean = True, Optional ByVal BLNSHOWPREVIEW As Boolean = True, Optional ByVal blnTestPrint As Boolean = False, Optional ByVal NoOfItems As Integer = 0) As LocalReport
        Try
            mblnReadyToPrint = False
            mBLNPRINTCONFIRMATION = BLNPRINTCONFIRMATION
            mBLNPRINTIMMEDIATELY = BLNPRINTIMMEDIATELY
            mBLNSHOWPREVIEW = BLNSHOWPREVIEW
            mblnTestPrint = blnTestPrint
            mNoOfItems = NoOfItems
            ' mrs is opened from the same query text, so it does not carry the blank rows added to
            ' rs.sqlDT below.
            Dim Query As String = rs.QueryString
            mrs = New sqlControl
            mrs.Open(Query)
            mrdlFile = rdlfile
            mReportName = ReportName
            mReportType = ReportType
            mParams = Params
            MVchTypeID = VchTypeID
            Dim TemplateID As Integer = 0
            Me.Text = "Print Preview [" & mReportName & "_" & MVchTypeID & "] "
            Dim rsTmp As New sqlControl
            Dim lhr As sqlControl

            ' Looks up the layout row by report name and voucher type; quotes in the name are
            ' doubled so they stay inside the string literal.
            rsTmp.Open("Select ReportID,NoOfItems,PaperHeight From tblReportXml Where ReportName='" & Replace(ReportName, "'", "''") & "' and VchTypeID=" & VchTypeID & "")
            ' With no layout row, nothing is bound or refreshed and the caller gets Nothing.
            If rsTmp.eof Then Return Nothing
            ' Pads only when both stored values are positive. And evaluates both sides, so both
            ' columns are read either way.
            If rsTmp("NoOfItems") > 0 And rsTmp("PaperHeight") > 0 Then
                mPaperHeight = rsTmp("PaperHeight")

                ' Pads the caller's table to a whole number of pages. With 23 rows and 10 items,
                ' 23 Mod 10 = 3, so 7 blank rows give 30. With 20 rows the remainder is 0, so a
                ' full 10 are added, giving 30; 0 rows also get 10.
                Dim TotalRowstoAdd As Double = rs.sqlDT.Rows.Count Mod rsTmp("NoOfItems")
                If TotalRowstoAdd = 0 Then
                    TotalRowstoAdd = rsTmp("NoOfItems")
                Else
                    TotalRowstoAdd = rsTmp("NoOfItems") - TotalRowstoAdd
                End If
                For k = 1 To TotalRowstoAdd
                    rs.sqlDT.Rows.Add()
                Next
            End If
            ' The layout's ReportID keys every image lookup below.
            If Not rsTmp.eof Then TemplateID = rsTmp("ReportID")
            lhr = New sqlControl
            ' Returns one row of twelve columns, each a Picture found by name: report name, then
            ' voucher type id, then a suffix. For example, "Sales" with id 5 and _BGImage gives
            ' "Sales5_BGImage". A column is null when no such image exists for this template.
            lhr.Open("Select " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_BGImage' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as BGImage, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_HeaderImage' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as HeaderImage, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_FooterImage' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as FooterImage, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_BodyImage' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as BodyImage, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_HImage1' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as HImage1, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_HImage2' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as HImage2, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_HImage3' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as HImage3, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_HImage4' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as HImage4, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_FImage1' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as FImage1, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_FImage2' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as FImage2, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_FImage3' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as FImage3, " & _
                     "(select Picture from tblImageData where ImageName = '" & Replace(mReportName, "'", "''") & MVchTypeID & "_FImage4' and TemplateID=" & TemplateID & " and SourceWindow='" & "ReportDesigner" & "') as FImage4")
            ' These names must match the dataset names used inside the report file, so the sales
            ' rows and the image row bind to the right regions.
            Dim rptds As New ReportDataSource("DSSales", rs.sqlDT)
            Dim rptds2 As New ReportDataSource("DSImages", lhr.sqlDT)
            rpt.ProcessingMode() = ProcessingMode.Local
            Me.rpt.DataBindings.Clear()
            ' Empties the tables of the form's typed dataset and switches off its constraint
            ' checks before the report is rebound.
            Me.IBizERPDemo36DataSet.tblSales.Clear()
            Me.IBizERPDemo36DataSet.tblImageData.Clear()
            Me.IBizERPDemo36DataSet.EnforceConstraints = False
            ' The report path is set before data sources and parameters, because the parameters
            ' are filtered against this same file.
            rpt.LocalReport.ReportPath = rdlfile
            rpt.LocalReport.DataSources.Clear()
            rpt.LocalReport.DataSources.Add(rptds)
            rpt.LocalReport.DataSources.Add(rptds2)
            rpt.LocalReport.DataSources().Item(0).Name = "DSSales"
            rpt.LocalReport.DataSources().Item(1).Name = "DSImages"
            rptds = Nothing
            rptds2 = Nothing
            Dim blnErr As Boolean = False
            ' A failure here is recorded instead of raised, so the report still refreshes and the
            ' caller receives an empty LocalReport as the signal.
            Try
                ' Ths actually set them...
                rpt.LocalReport.SetParameters(FixParameters(rdlfile, Params))
                blnErr = False
            Catch ex As Exception
                blnErr = True
            End Try
            ' Print layout at 100 percent, so the preview shows page breaks as they will print.
            rpt.SetDisplayMode(DisplayMode.PrintLayout)
            rpt.ZoomMode() = ZoomMode.Percent
            rpt.ZoomPercent() = 100
            rpt.ProcessingMode() = ProcessingMode.Local
            ' Rendering follows this call; rpt_RenderingComplete sets mblnReadyToPrint when it
            ' finishes.
            rpt.RefreshReport()
            If blnErr Then
                LoadReport = New LocalReport
            Else
                LoadReport = rpt.LocalReport
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            LoadReport = Nothing
        End Try
    End Function
    Private Sub Restore()
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the report file as XML and, for each ReportParameter element in file order, keeps the
    ''' caller's parameter whose name equals that element's first attribute. Supplied parameters the
    ''' file does not declare are dropped, and declared ones not supplied are left out. On error it
    ''' shows the message and returns Nothing.
    ''' </summary>
    Private Function FixParameters(rdlfile As String, ByRef params As List(Of Microsoft.Reporting.WinForms.ReportParameter)) As List(Of Microsoft.Reporting.WinForms.ReportParameter)
        Try
            Dim rpindex As XmlNodeList
            Dim rploop As Integer
            Dim rptDoc As New XmlDocument
            Dim rdlfs As New FileStream(rdlfile, FileMode.Open, FileAccess.Read)
            Dim rdlparam As New ReportParameter
            Dim rdlparams As New List(Of ReportParameter)
            rptDoc.Load(rdlfs)

            rpindex = rptDoc.GetElementsByTagName("ReportParameter")

            For rploop = 0 To rpindex.Count - 1
                If Not (rpindex(rploop).Attributes(0).Value Is Nothing) Then
                    ' Find returns the first match, so with duplicate names only the first
                    ' supplied value is used; the comparison is case-sensitive.
                    rdlparam = params.Find(Function(x) x.Name.Equals(rpindex(rploop).Attributes(0).Value))
                    If Not rdlparam Is Nothing Then
                        If rdlparam.Name = rpindex(rploop).Attributes(0).Value Then
                            rdlparams.Add(rdlparam)
                        End If
                    End If
                End If
            Next rploop
            ' The stream is closed only on the success path, after the document is fully loaded.
            rdlfs.Close()
            rdlfs.Dispose()
            Return rdlparams
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Exit Function
        End Try
    End Function

    Private Sub rpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles between the main viewer and ReportViewer1. Switching to ReportViewer1 reloads it
    ''' from a fixed query on invoice 6; switching back only restores visibility.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestToolStripMenuItem.Click
        Try
            If rpt.Visible() Then
                rpt.Visible() = False
                ReportViewer1.Visible() = True
                TestToolStripMenuItem.CheckState() = CheckState.Checked
            Else
                rpt.Visible() = True
                ReportViewer1.Visible() = False
                TestToolStripMenuItem.CheckState() = CheckState.Unchecked
                ' Leaving here keeps ReportViewer1's earlier content and skips the query.
                Exit Sub
            End If
            Dim rs As New sqlControl
            ' Sales items of invoice 6 joined to item master, manufacturer and category, ordered
            ' by serial number, with several amount columns passed through FormatSQL.
            Dim Query As String = "SELECT    dbo.tblSalesItem.SlNo, '111098098' as HSNcode, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblSalesItem.BatchCode, dbo.tblSalesItem.Expiry, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName, dbo.tblSalesItem.Qty, dbo.tblSalesItem.Free, dbo.tblSalesItem.Unit," & _
 FormatSQL("tblSalesItem.Rate") & " as Rate, dbo.tblSalesItem.TaxPer, " & _
 " " & FormatSQL("tblSalesItem.TaxAmount") & "  as TaxAmount," & _
FormatSQL("tblSalesItem.Discount") & " as Discount  , " & _
  "tblSalesItem.MRP" & " as MRP, dbo.tblSalesItem.ItemDiscountPer," & _
FormatSQL("tblSalesItem.ITaxableAmount") & " as ITaxableAmount," & _
FormatSQL("tblSalesItem.INetAmount") & " as INetAmount, dbo.tblSalesItem.CGSTTaxPer, " & _
FormatSQL("tblSalesItem.CGSTTaxAmt") & " as CGSTTaxAmt, dbo.tblSalesItem.SGSTTaxPer, " & _
FormatSQL("tblSalesItem.SGSTTaxAmt") & " as SGSTTaxAmt, dbo.tblSalesItem.IGSTTaxPer, " & _
FormatSQL("tblSalesItem.IGSTTaxAmt") & " as IGSTTaxAmt, dbo.tblSalesItem.iRateDiscPer," & _
FormatSQL("tblSalesItem.iRateDiscount") & " as iRateDiscount, dbo.tblSalesItem.InvID" & _
" FROM            dbo.tblSalesItem INNER JOIN dbo.tblItemMaster ON dbo.tblSalesItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID Where InvID=6 Order by SLNo"
            rs.Open(Query)

            ' Uses the same DSSales name as LoadReport, so the same report layouts can bind to
            ' this data.
            Dim rptds As New ReportDataSource("DSSales", rs.sqlDT)

            Me.ReportViewer1.DataBindings.Clear()
            Me.IBizERPDemo36DataSet.tblSales.Clear()
            Me.IBizERPDemo36DataSet.EnforceConstraints = False

            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(rptds)
            ReportViewer1.LocalReport.DataSources().Item(0).Name = "DSSales"
            Dim ReportParameters As New List(Of ReportParameter)
            ' Company name and address come from DCSApp; the other entries get fixed text values.
            ReportParameters.Add(ReportParameter("CompanyName", DCSApp.CompanyName))
            ReportParameters.Add(ReportParameter("CompanyAddress", DCSApp.Address))
            ReportParameters.Add(ReportParameter("ReportName", "Party"))
            ReportParameters.Add(ReportParameter("ReportCriteria", "criteria"))
            ReportParameters.Add(ReportParameter("Party", "Party"))
            ReportParameters.Add(ReportParameter("GStType", "GStType"))
            ReportParameters.Add(ReportParameter("PartyCode", "Party"))
            ReportParameters.Add(ReportParameter("MobileNo", "Party"))
            ReportParameters.Add(ReportParameter("email", "Party"))
            ReportParameters.Add(ReportParameter("PartyAddress", "Party"))
            ReportParameters.Add(ReportParameter("PARTYGSTIN", "Party"))
            ReportParameters.Add(ReportParameter("StateCode", "Party"))
            ReportParameters.Add(ReportParameter("BillType", "Party"))
            ReportParameters.Add(ReportParameter("PriceList", "Party"))
            ReportParameters.Add(ReportParameter("Costcentre", "Party"))
            ReportParameters.Add(ReportParameter("AGENT", "Party"))
            ReportParameters.Add(ReportParameter("InvNo", "Party"))
            ReportParameters.Add(ReportParameter("InvDate", "Party"))
            ReportParameters.Add(ReportParameter("VsInvDate", "Party"))
            ReportParameters.Add(ReportParameter("BillTime", "Party"))
            ReportParameters.Add(ReportParameter("MOP", "Party"))
            ReportParameters.Add(ReportParameter("Taxmode", "Party"))
            ReportParameters.Add(ReportParameter("SalesMan", "Party"))
            ReportParameters.Add(ReportParameter("QtyTotal", "Party"))
            ReportParameters.Add(ReportParameter("GrossAmt", "Party"))
            ReportParameters.Add(ReportParameter("ItemDiscountTotal", "Party"))
            ReportParameters.Add(ReportParameter("TaxAmt", "Party"))
            ReportParameters.Add(ReportParameter("Taxable", "Party"))
            ReportParameters.Add(ReportParameter("NonTaxable", "Party"))
            ReportParameters.Add(ReportParameter("CGSTTotal", "Party"))
            ReportParameters.Add(ReportParameter("SGSTTotal", "Party"))
            ReportParameters.Add(ReportParameter("IGSTTotal", "Party"))
            ReportParameters.Add(ReportParameter("NetAmount", "Party"))
            ReportParameters.Add(ReportParameter("OtherExpense", "Party"))
            ReportParameters.Add(ReportParameter("UserNarration", "Party"))
            ReportParameters.Add(ReportParameter("DiscPer", "Party"))
            ReportParameters.Add(ReportParameter("Discount", "Party"))
            ReportParameters.Add(ReportParameter("CashDiscount", "Party"))
            ReportParameters.Add(ReportParameter("RoundOFF", "Party"))
            ReportParameters.Add(ReportParameter("EffectiveDate", "Party"))
            ReportParameters.Add(ReportParameter("RefNo", "Party"))
            ReportParameters.Add(ReportParameter("BillAmt", "Party"))

            ReportParameters.Add(ReportParameter("TaxSplit", "TaxSplit"))
            ReportParameters.Add(ReportParameter("UserName", "UserName"))
            ReportParameters.Add(ReportParameter("InWords", "Party"))
            ReportParameters.Add(ReportParameter("InWordsLanguage", "Party"))
            ' PaperSize takes hundredths of an inch, so this is 8.5 by 11 inches.
            ReportViewer1.PrinterSettings.DefaultPageSettings.PaperSize = New PaperSize("Custom", 850, 1100)
            ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            ReportViewer1.ZoomMode() = ZoomMode.Percent
            ReportViewer1.ZoomPercent() = 100
            ReportViewer1.RefreshReport()
            ReportViewer1.LocalReport.Refresh()
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' CurrentStatus.CanPrint becomes true only once rendering has produced printable pages.
    ''' </summary>
    Private Sub rpt_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles rpt.RenderingComplete
        Try
            If rpt.CurrentStatus.CanPrint Then
                mblnReadyToPrint = True
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Exports the loaded report through clsPrintReport. It returns True when the export ran, the
    ''' user declined the size warning, or no file name was given. It returns False when the viewer
    ''' cannot print yet or an error occurs.
    ''' </summary>
    Public Function ExportToFile(ByVal FileName As String, ByVal ExportType As String) As Boolean
        Try

            ' Paper heights outside 10 to 12 inclusive trigger the warning; a height of 0, left
            ' when no padding data was stored, always does.
            If (mPaperHeight < 10 Or mPaperHeight > 12) And mblnPrintAllowed = False Then
                Dim MsgBResult As MsgBoxResult = MsgBox("The print exported to pdf may not be accurate. It is recommended to export print with A4 size paper only. Are you sure to continue.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                ' Declining counts as handled, so True is returned with nothing exported.
                If MsgBResult = MsgBoxResult.No Then Return True
                mblnPrintAllowed = True
            End If
            If FileName = "" Then
                MsgBox("Please specify a filename for pdf document.", MsgBoxStyle.Information)
                Return True
            End If
            ' Lets pending rendering messages run before the CanPrint check.
            Application.DoEvents()
            If Not rpt.CurrentStatus.CanPrint Then Return False

            '------------PRINT---------------------
            If mblnTestPrint = False Then
                Application.DoEvents()
                Dim clsPrn As New clsPrintReport
                mblnExportable = False
                clsPrn.ExportToFile(rpt, FileName, mrdlFile, mReportName, MVchTypeID, mNoOfItems, ExportType)
                ' Waits on the export helper's blnExportable flag before deciding whether to
                ' close.
                Do Until clsPrn.blnExportable
                    mblnExportable = True
                Loop
                ' Without a preview the form closes itself once the export finishes, and
                ' FormClosed disposes it.
                If mBLNSHOWPREVIEW = False Then
                    Me.Close()
                    Me.Dispose()
                End If
            End If
            '--------------------------------------
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Prints the loaded report according to the flags LoadReport stored. It returns False if the
    ''' viewer cannot print yet or any error jumps to eror, and True otherwise, including when
    ''' printing was skipped.
    ''' </summary>
    Public Function PrintReport() As Boolean
        On Error GoTo eror


        Application.DoEvents()



        ' Printing before rendering completes is refused rather than waited for; callers may
        ' retry.
        If Not rpt.CurrentStatus.CanPrint Then Return False

        '------------PRINT---------------------
        If mblnTestPrint = False Then
            ' When immediate printing is off, nothing prints here, but the form may still close
            ' below.
            If mBLNPRINTIMMEDIATELY Then
                Dim MsgBResult As MsgBoxResult = MsgBoxResult.No
                Dim blnPrint As Boolean = True
                ' Printing is asked about only when confirmation was requested; answering No skips
                ' the print but not the close.
                If mBLNPRINTCONFIRMATION Then
                    MsgBResult = MsgBox("Are you sure to print the bill.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                    If MsgBResult = MsgBoxResult.No Then
                        blnPrint = False

                    End If
                End If
                If blnPrint Then
                    Application.DoEvents()
                    Dim clsPrn As New clsPrintReport
                    ' Passes the rendered page count, which is known only after RefreshReport has
                    ' finished rendering.
                    clsPrn.Run(rpt.LocalReport, mrdlFile, mReportName, MVchTypeID, mNoOfItems, rpt.GetTotalPages, "")
                End If
            End If
            If mBLNSHOWPREVIEW = False Then
                Me.Close()
                Me.Dispose()
            End If
        End If
        Return True

' Handler for On Error: any runtime error in this function ends it with False.
eror:
        Return False
        Resume
    End Function

    ''' <summary>
    ''' Toggles which of the two extra viewers is visible; the main viewer rpt is left as it is.
    ''' </summary>
    Private Sub SwapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwapToolStripMenuItem.Click
        If ReportViewer1.Visible Then
            ReportViewer1.Visible = False
            ReportViewer2.Visible = True
            ReportViewer2.Refresh()
        Else
            ReportViewer1.Visible = True
            ReportViewer2.Visible = False
            ReportViewer1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Prints straight through clsPrintReport with no confirmation, using the current page count;
    ''' errors are ignored.
    ''' </summary>
    Private Sub tsmPrint_Click(sender As Object, e As EventArgs) Handles tsmPrint.Click
        Try
            Dim ps As System.Drawing.Printing.PageSettings
            ps = rpt.GetPageSettings()
            Dim clsPrn As New clsPrintReport
            clsPrn.Run(rpt.LocalReport, mrdlFile, mReportName, MVchTypeID, mNoOfItems, rpt.GetTotalPages, "")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the viewer's own print dialog so the user can pick a printer.
    ''' </summary>
    Private Sub tsmPrintSelectedPrinter_Click(sender As Object, e As EventArgs) Handles tsmPrintSelectedPrinter.Click
        Try
            rpt.PrintDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report designer as a full-size MDI child and loads it with this report's query,
    ''' type, voucher type, name, parameters and item count. This relies on LoadReport having set
    ''' mrs; otherwise the error is shown in a message box.
    ''' </summary>
    Private Async Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmiDesign.Click
        Try
            frmReportDesigner = Nothing
            frmReportDesigner.MdiParent = frmMDIParent
            DockChildForm(frmReportDesigner, "full")
            frmReportDesigner.Width = 936
            frmReportDesigner.Show()
            ' Awaited so that focus moves to the designer only after its window has loaded.
            Await frmReportDesigner.LoadWindow(mrs.QueryString, mReportType, MVchTypeID, mReportName, False, mParams, "", mNoOfItems)
            frmReportDesigner.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try
    End Sub
End Class
