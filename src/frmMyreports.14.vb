' Prints the report chosen in the tree by loading its stored RDLC definition from the database and
' showing it in the report viewer, or opening the report designer when no definition is stored.
' MakeReportToPlainPaper finds the definition, writes it to a fixed temporary file and passes
' control to PrintBill. PrintBill builds the shared report parameters and opens the chosen form.
' Each method shows its own errors in a message box instead of passing them on.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports Newtonsoft.Json
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Services
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    Enum SearchCategory
        Category
        Manufacturer
        ProductGroup
        ProductType
        TaxClass
        SystemName
        CostCentre
        State
        Department
    End Enum

#Region "Invoice Bill Printing"
    Private Async Sub MakeReportToPlainPaper(strMyQuery As String, Optional ReportCriteria As String = "")
        Dim mySql As New sqlControl
        Dim isNewReport As Boolean = False
        Dim tmpReportName = "C:\DCSData\Report1.rdlc"
        ' Spaces are removed from the node text, and the result is the key looked up in
        ' tblreportxml.
        Dim ReportName As String = trvReports.SelectedNode.Text.Replace(" ", "").ToString
        Try
            ' Doubling single quotes keeps the name a single SQL string literal.
            mySql.Open("Select ReportData from tblreportxml where reportname='" & ReportName.Replace("'", "''") & "' ")
            If mySql.eof() Then
                isNewReport = True
            Else
                Dim row As DataRow = mySql.sqlDT.Rows(0)
                Dim strReportcode As String = IIf(IsDBNull(row("ReportData")), "", row("ReportData"))
                ' A null value becomes an empty string, so a missing row, a null value and an
                ' empty value all send the report to the designer.
                If strReportcode = "" Then
                    isNewReport = True
                Else
                    ' The temporary file is overwritten on every run, and the viewer reads the
                    ' report definition from this path.
                    Dim Writer As New StreamWriter(tmpReportName)
                    Await Writer.WriteLineAsync(strReportcode)
                    Writer.Close()
                End If
            End If
            Await PrintBill(isNewReport, tmpReportName, ReportName, strMyQuery, ReportCriteria)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Async Function PrintBill(blnOpenDesigner As Boolean, ByVal FileName As String, ByVal ReportName As String, ByVal Query As String, ByVal reportcriteria As String) As Task
        Dim mySql As New sqlControl
        Try
            Dim PrintRepParam As New List(Of ReportParameter)
            PrintRepParam.Add(ReportParameter("CompanyName", DCSApp.CompanyName))
            PrintRepParam.Add(ReportParameter("CompanyAddress", DCSApp.Address))
            PrintRepParam.Add(ReportParameter("ReportName", ReportName))
            PrintRepParam.Add(ReportParameter("ReportCriteria", reportcriteria))
            If blnOpenDesigner = True Then
                ' Clearing the default instance makes the next reference create a new form instead
                ' of reusing the previous one.
                My.Forms.frmReportDesigner = Nothing
                frmReportDesigner.Show()
                Await frmReportDesigner.LoadWindow(Query, "Report", mytrans.MVchTypeID, ReportName, True, PrintRepParam, "", 0)
                frmReportDesigner.Focus()
            Else
                mySql = New sqlControl
                ' The query runs here, and the open sqlControl is handed to the viewer as the
                ' report's data.
                mySql.Open(Query)
                My.Forms.frmReportViewer = Nothing
                frmReportViewer.MdiParent = frmMDIParent
                DockChildForm(My.Forms.frmReportViewer, "full")
                frmReportViewer.Width = 936
                frmReportViewer.Show()
                frmReportViewer.LoadReport(FileName, ReportName, mySql, "Report", mytrans.MVchTypeID, PrintRepParam, False, False, True, True, 0)
                frmReportViewer.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
#End Region

End Class
