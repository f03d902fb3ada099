' Prints a transaction bill after looking up a stored report layout for the current voucher type
' and the chosen print scheme. A non-empty layout is written to a fixed .rdlc path before
' PrintBill is called; a missing or empty one sets the default flag passed to PrintBill instead.
' When more than one copy is configured, each copy is confirmed by the user first.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports InventoryBiz.DataExchangeService
Partial Public Class frmtransaction
    Inherits Form

    Private Async Function ShowWindowsPrint(ByVal BlnTestPrint As Boolean) As Task
        Dim blnReportDefault As Boolean = False
        Dim ReportXML As String = "C:\DCSData\Report1.rdlc"
        Dim PrintScheme As String = cmbPrintScheme1.Text
        Try
            Dim RowReportData As DataRow
            Dim SwReportXML As StreamWriter
            Dim strReportData As String
            ' Single quotes in the scheme name are doubled so it can sit inside the SQL string
            ' literal.
            rs.Open("Select ReportData from tblreportxml where vchtypeid =" & mytrans.MVchTypeID & " and reportname='" & PrintScheme.Replace("'", "''") & "'")
            If rs.eof Then
                blnReportDefault = True
            Else
                RowReportData = rs.sqlDT.Rows(0)
                ' DBNull is turned into an empty string, so a null and an empty layout both fall
                ' back to the default flag.
                strReportData = IIf(IsDBNull(RowReportData.Item("ReportData")) = True, "", RowReportData.Item("ReportData"))
                If strReportData = "" Then
                    blnReportDefault = True
                Else
                    SwReportXML = New StreamWriter(ReportXML)
                    Await SwReportXML.WriteLineAsync(strReportData)
                    ' Closing flushes the layout text to the file before PrintBill receives its
                    ' path.
                    SwReportXML.Close()
                End If
            End If

            ' With confirmation on, printing happens whatever the other flags are; otherwise it
            ' needs immediate print, test print or preview set.
            If mytrans.BLNPRINTCONFIRMATION Then
                ' A copy count below 2, including zero, prints one copy numbered 1.
                If mytrans.IntPrintCopies < 2 Then
                    Await PrintBill(blnReportDefault, ReportXML, PrintScheme, BlnTestPrint, "Printer", "", 1)
                Else
                    ' With IntPrintCopies = 3 the user is asked three times; declined copies are
                    ' skipped and i is passed as the copy number.
                    For i As Long = 1 To mytrans.IntPrintCopies
                        If MsgBox("Do you want to print Copy [" & i & "]", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                            Await PrintBill(blnReportDefault, ReportXML, PrintScheme, BlnTestPrint, "Printer", "", i)
                        End If
                    Next i
                End If
            ElseIf mytrans.BLNPRINTIMMEDIATELY = True Or BlnTestPrint = True Or mytrans.BLNSHOWPREVIEW = True Then
                If mytrans.IntPrintCopies < 2 Then
                    Await PrintBill(blnReportDefault, ReportXML, PrintScheme, BlnTestPrint, "Printer", "", 1)
                Else
                    For i As Long = 1 To mytrans.IntPrintCopies
                        If MsgBox("Do you want to print Copy [" & i & "]", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                            Await PrintBill(blnReportDefault, ReportXML, PrintScheme, BlnTestPrint, "Printer", "", i)
                        End If
                    Next i
                End If
            End If

        Catch ex As Exception
            ' Any failure, such as the query or the file write, is shown as a message and nothing
            ' further prints.
            MsgBox(ex.Message)
        End Try

    End Function
End Class
