' Six independent helpers. One checks whether an offer id is referenced in gift-voucher or ledger
' rows. One turns a per-user sales summary query into a fixed-width text report. One sends mail
' with an optional attachment. One fills tblTempAnyWhere from a stored-procedure search across
' many tables. One switches the thread's short date pattern. One appends an entry to a per-company
' recent-documents file. Data access goes through sqlControl, report text is padded with Aligntext
' and amounts use the DCSApp.GBizAmt format. Most failures end in a message box rather than
' reaching the caller.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Windows.Forms
Imports InventoryBiz.My
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Newtonsoft.Json
Partial Module mdlMain
    ''' <summary>
    ''' Three lookups run in turn (tblGiftVoucher.offerid, tblLedger.CustomerCardId,
    ''' tblGiftVoucher.OfferGiftID), and the first one returning any row ends the function with
    ''' True.
    ''' </summary>
    Public Function CheckOfferUsed(ByVal OfferID As Integer) As Boolean
        Try
            ' Setting False before any query means both "no match in all three lookups" and
            ' "exception after this point" return False.
            CheckOfferUsed = False
            Dim Sqlcontrol As New sqlControl()
            Dim Sqlcontrol1 As New sqlControl()
            Sqlcontrol.Open("Select * from tblGiftVoucher where offerid = " & OfferID)
            If Sqlcontrol.RecordCount > 0 Then
                CheckOfferUsed = True : Exit Function
            End If
            Sqlcontrol = New sqlControl()
            Sqlcontrol.Open("Select * from tblLedger where CustomerCardId = " & OfferID)
            If Sqlcontrol.RecordCount > 0 Then
                CheckOfferUsed = True : Exit Function
            End If
            Sqlcontrol = New sqlControl()
            Sqlcontrol.Open("Select * from tblGiftVoucher where OfferGiftID = " & OfferID)
            If Sqlcontrol.RecordCount > 0 Then
                CheckOfferUsed = True : Exit Function
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Each row needs TypeOfAmount, amount and NoofInvoice columns. Rows with an empty NoofInvoice
    ''' become headings, totals or login details, and rows with a count become payment-type lines
    ''' such as "Cash(5)".
    ''' </summary>
    Public Function GetUserDetailsOnMonth(ByVal StrSQL As String, ByRef DblExcessShort As Double, ByVal DblSWCach As Double) As String
        Try
            Dim Sqlcontrol As New sqlControl
            ' With an empty query the user is prompted and the function returns Nothing, leaving
            ' DblExcessShort untouched.
            If StrSQL = "" Then MsgBox("Please Select Option", MsgBoxStyle.Exclamation) : Exit Function
            Sqlcontrol.Open(StrSQL)
            Dim Strsalesdetails As String = ""
            While Not Sqlcontrol.eof
                ' Both sides are upper-cased, so the matches below ignore case but still need the
                ' exact spacing, e.g. "Total Sales : " must keep its trailing space.
                If Sqlcontrol("NoofInvoice") = "" Then
                    ' A Total Sales row is framed by a divider line here and another after it
                    ' further down.
                    If Sqlcontrol("TypeOfAmount").ToUpper = "Total Sales : ".ToUpper Then Strsalesdetails = Strsalesdetails & Aligntext("---------------------------------", 30, 0, False) & vbCrLf
                    ' InStr returns a position, and any nonzero value counts as True, so the text
                    ' only has to contain "Date of Sales :".
                    If InStr(Sqlcontrol("TypeOfAmount").ToUpper, "Date of Sales :".ToUpper) Then
                        Strsalesdetails = Strsalesdetails & Aligntext(Sqlcontrol("TypeOfAmount"), 30, 0, False) & vbCrLf
                        Strsalesdetails = Strsalesdetails & Aligntext("---------------------------------", 30, 0, False) & vbCrLf
                    ElseIf Sqlcontrol("TypeOfAmount").ToUpper = "User Name:".ToUpper Then
                        Strsalesdetails = Strsalesdetails & Aligntext(Sqlcontrol("TypeOfAmount"), 10, 0, False) _
                        & Aligntext(Sqlcontrol("amount"), 22, 1, False) & vbCrLf
                    ElseIf Sqlcontrol("TypeOfAmount").ToUpper = "CATEGORY WISE SALES" Or Sqlcontrol("TypeOfAmount").ToUpper = "LogOut Time: ".ToUpper Or Sqlcontrol("TypeOfAmount").ToUpper = "Login Time: ".ToUpper Or Sqlcontrol("TypeOfAmount").ToUpper = "Login Date: ".ToUpper Then
                        Strsalesdetails = Strsalesdetails & Aligntext(Sqlcontrol("TypeOfAmount"), 20, 0, False) _
                        & Aligntext(Sqlcontrol("amount"), 12, 1, False) & vbCrLf
                    Else
                        ' The sign picks the label, and DblExcessShort is set only when this row
                        ' appears. Amount -25 prints "Excess : " with 25 and sets -25, while
                        ' amount 40 prints "Shortage : " with 40 and sets -40.
                        If Trim(Sqlcontrol("TypeOfAmount")) = "Excess/Shortage :" Then
                            If Val(Sqlcontrol("amount")) < 0 Then
                                Strsalesdetails = Strsalesdetails & Aligntext("Excess : ", 20, 0, False) _
                                   & Aligntext(Format(Math.Abs(Val(Sqlcontrol("amount"))), DCSApp.GBizAmt), 10, 1, False) & vbCrLf
                                DblExcessShort = Val(Sqlcontrol("amount"))
                            Else
                                Strsalesdetails = Strsalesdetails & Aligntext("Shortage : ", 20, 0, False) _
                                   & Aligntext(Format(Val(Sqlcontrol("amount")), DCSApp.GBizAmt), 10, 1, False) & vbCrLf
                                DblExcessShort = Val(Sqlcontrol("amount")) * -1
                            End If
                        Else
                            Strsalesdetails = Strsalesdetails & Aligntext(Sqlcontrol("TypeOfAmount"), 20, 0, False) _
                            & Aligntext(Format(Val(Sqlcontrol("amount")), DCSApp.GBizAmt), 10, 1, False) & vbCrLf
                        End If
                    End If
                    If Sqlcontrol("TypeOfAmount").ToUpper = "CATEGORY WISE SALES" Then Strsalesdetails = Strsalesdetails & Aligntext("-------------------------------", 30, 0, False) & vbCrLf
                    If Sqlcontrol("TypeOfAmount").ToUpper = "Total Sales : ".ToUpper Then Strsalesdetails = Strsalesdetails & Aligntext("---------------------------------", 30, 0, False) & vbCrLf
                    If Sqlcontrol("TypeOfAmount").ToUpper = "Cash Balance : ".ToUpper Then Strsalesdetails = Strsalesdetails & Aligntext("---------------------------------", 30, 0, False) & vbCrLf
                Else
                    ' These seven payment types are indented by three spaces and get label width
                    ' 12 instead of 20, so they sit under their heading.
                    If Trim(Sqlcontrol("TypeOfAmount")) = "Cash" Or Trim(Sqlcontrol("TypeOfAmount")) = "Card" Or Trim(Sqlcontrol("TypeOfAmount")) = "Wallets" Or Trim(Sqlcontrol("TypeOfAmount")) = "Coupons" Or Trim(Sqlcontrol("TypeOfAmount")) = "Credit" Or Trim(Sqlcontrol("TypeOfAmount")) = "Cheque" Or Trim(Sqlcontrol("TypeOfAmount")) = "Bank" Then
                        Strsalesdetails = Strsalesdetails & Space(3) & Aligntext(Sqlcontrol("TypeOfAmount") & "(" & Sqlcontrol("NoofInvoice") & ")", 12, 0, False) & Aligntext(Format(Val(Sqlcontrol("amount")), DCSApp.GBizAmt), 10, 1, False) & vbCrLf
                    Else
                        Strsalesdetails = Strsalesdetails & Aligntext(Sqlcontrol("TypeOfAmount") & "(" & Sqlcontrol("NoofInvoice") & ")", 20, 0, False) & Aligntext(Format(Val(Sqlcontrol("amount")), DCSApp.GBizAmt), 10, 1, False) & vbCrLf
                    End If
                End If
                Sqlcontrol.MoveNext()
            End While
            ' The END footer and three blank lines follow the last row. An exception leaves the
            ' result as Nothing because the Catch is empty.
            GetUserDetailsOnMonth = Strsalesdetails & vbCrLf & Aligntext("--------------END----------------", 30, 0, False) & vbCrLf & vbCrLf & vbCrLf
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The client uses the fixed host on port 587 with SSL and logs in as FromMail. "mail Send"
    ''' appears only after Send returns, and any failure is shown in a message box.
    ''' </summary>
    Public Sub SendMailOneAttachment(FromMail As String, password As String, ToMail As String, Subject As String, Body As String, Optional attachmentpath As String = "")
        Try
            'Create object of Mailmessage Class
            Dim mailMsg As New System.Net.Mail.MailMessage
            'Create Object of Smtpclient class
            Dim SmtpMail As New System.Net.Mail.SmtpClient("smtp.gmail.com")
            mailMsg.From = New System.Net.Mail.MailAddress(FromMail)
            mailMsg.To.Add(ToMail)
            mailMsg.Subject = Subject
            'Set Your Message as Body  
            mailMsg.Body = Body

            ' An empty path skips the attachment, so the message goes out with body text only.
            If attachmentpath <> "" Then
                Dim Attach As New System.Net.Mail.Attachment(attachmentpath)
                mailMsg.Attachments.Add(Attach)
            End If

            SmtpMail.Port = 587
            'Set Credential  
            SmtpMail.Credentials = New System.Net.NetworkCredential(FromMail, password)
            SmtpMail.EnableSsl = True
            SmtpMail.Send(mailMsg)
            MessageBox.Show("mail Send")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The stored procedure gets the comma-separated table list and the trimmed search text. Every
    ''' row of every returned table becomes one tblTempAnyWhere record tagged with the untrimmed
    ''' search text.
    ''' </summary>
    Public Sub readAnywhere(ByVal searchString As String)
        Try
            Dim Tablenames = "tblAgent,tblArea,tblCategories,tblEmployee,tblHSNCode,tblItemMaster,tblLedger,tblManufacturer,tblvchtype,tblProductGroup,tblPurchase,tblPurchaseItem,tblsales,tblSalesItem,tblTaxClass,tblTaxMode,tblUserMaster,tblStates,tblCurrency,TblPricelist,Tblunit,tblCostCentre,tblAccountGroup,tblAccVoucher,tblAccVoucherItem"
            Dim sqlConn As New sqlControl()
            Dim Params(1) As String
            Params(0) = "@Tablenames"
            Params(1) = "@SearchStr"
            Dim values(1) As String
            values(0) = Tablenames.Trim
            values(1) = searchString.Trim
            Dim ds As DataSet
            ds = sqlConn.readFromSp("SP_SearchTables", Params, values)
            ' The table is emptied only after the procedure succeeds. If an insert fails later,
            ' the rows already written stay in place.
            sqlConn.Execute("Truncate table tblTempAnyWhere ")
            For i As Integer = 0 To ds.Tables.Count - 1
                For j As Integer = 0 To ds.Tables(i).Rows.Count - 1
                    Dim columns As String = ds.Tables(i).Rows(j)(0).ToString
                    ' The first seven characters and any trailing "]" are removed from column 0. A
                    ' value shorter than seven characters throws, and the error is shown.
                    columns = columns.Substring(7)
                    columns = columns.TrimEnd("]")
                    ' Single quotes are doubled so the text fits inside the SQL literals. Val
                    ' turns a non-numeric column 1 into 0.
                    sqlConn.Execute("insert into tblTempAnyWhere(SearchString,UniqueID,VchTypeID,FieldName,tablename)values('" & Replace(searchString, "'", "''") & "', " & Val(ds.Tables(i).Rows(j)(1).ToString) & ",0,'','" & Replace(columns, "'", "''") & "')")
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub changeDateformat()
        Try
            ' The culture is cloned because the thread's current culture can be read-only, and a
            ' clone is always writable.
            Dim ci As CultureInfo = CType(Thread.CurrentThread.CurrentCulture.Clone(), CultureInfo)
            ' Short dates then print as two-digit day, abbreviated month name and four-digit year
            ' joined by hyphens, for this thread only. Errors are ignored.
            ci.DateTimeFormat.ShortDatePattern = "dd-MMM-yyyy"
            ci.DateTimeFormat.DateSeparator = "-"
            Thread.CurrentThread.CurrentCulture = ci
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Example entry: name "Sales", type 3, parent 0, BlnEdit False, RefID 12 becomes
    ''' "Sales&lt;|&gt;3&lt;|&gt;0&lt;|&gt;NEW&lt;|&gt;12" followed by a line break. No value is
    ''' returned, so callers get Nothing.
    ''' </summary>
    Public Function AddToRecentDocuments(ByVal VchtypeID As Integer, ByVal VchtypeName As String, ByVal ParentVchID As Long, ByVal BlnEdit As Boolean, ByVal RefID As Long)
        ' An empty voucher type name writes nothing and does not create the file.
        If VchtypeName = "" Then Exit Function
        Dim CFO As New ClsFileOperation
        ' File.Create returns an open stream, and disposing it at once releases the new empty file
        ' before FileOperation opens it.
        If Not File.Exists(Application.StartupPath & "\Resources\" & DCSApp.CompanyCode & "MRuLIst.txt") Then File.Create(Application.StartupPath & "\Resources\" & DCSApp.CompanyCode & "MRuLIst.txt").Dispose()
        CFO.FileOperation(Application.StartupPath & "\Resources\" & DCSApp.CompanyCode & "MRuLIst.txt", False, VchtypeName & "<|>" & VchtypeID & "<|>" & ParentVchID & "<|>" & IIf(BlnEdit, "EDIT", "NEW") & "<|>" & RefID & vbCrLf, True)
    End Function

End Module
