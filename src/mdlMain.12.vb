' Computes stock valuation, copies databases, backfills HSN tax detail rows, pairs stock issue and
' receipt journals into a tracking table, and opens the search window. GetStockValue takes closing
' values from a generated date-wise stock table and opening values from the OpeningStock stored
' procedure, called once per cost centre; ToIdList turns a comma list into whole numbers for the
' closing query. Transferdatabase backs up the source database to a .BAK file on the server,
' restores it under the new name and renames its logical files. manageIssueReceiptTracking scans
' unprocessed issues, looks up the matching receipt by reference number and hands each pair to
' insertupdateIssuereceiptTtracking, which updates or inserts one row per tracking number. Every
' public routine catches its own errors, either showing them in a message box or dropping them.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.IO
Imports Google.Apis.Drive.v3
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Util.Store
Imports System.Net.Mail
Imports BarcodeFree.Access
Imports BarcodeFree
Imports Tulpep
Imports Newtonsoft.Json

Partial Module mdlMain

    ''' <summary>
    ''' Returns the summed stock value for the given cost centres on fromDate. The closing path sums
    ''' the Value column of a generated stock table, and the opening path adds one OpeningStock
    ''' procedure result per cost centre. If the closing path finds no row or fails, nothing is
    ''' assigned, so the caller gets 0.
    ''' </summary>
    Public Function GetStockValue(ByVal fromDate As Date, ByVal blnisOpening As Boolean, ByVal StrCCID As String) As Double
        Dim StockTableName As String
        Dim ClosingStocky As String
        Dim CloseCNTR As sqlControl
        If blnisOpening = False Then
            Try
                ' Formatting to "dd/MMM/yyyy" and parsing back with CDate drops the time of day,
                ' so the stock table is built for the whole date.
                StockTableName = CreateAutoViewDateWiseStock(CDate(Format(fromDate, "dd/MMM/yyyy")), False, blnisOpening, False)
                If Trim(StrCCID) <> "" Then
                    ' A trailing comma is cut off, so "3,7," reaches ToIdList and the IN list as
                    ' "3,7".
                    If Microsoft.VisualBasic.Right(StrCCID, 1) = "," Then
                        StrCCID = Microsoft.VisualBasic.Left(StrCCID, Len(StrCCID) - 1)
                    End If
                End If
                If Trim(StrCCID) <> "" Then
                    ' ToIdList rebuilds the list from parsed numbers, so "3, 07" becomes " where
                    ' ccid in (3,7) ". A blank StrCCID adds no WHERE clause, and all cost centres
                    ' are summed.
                    StrCCID = " where ccid in (" & ToIdList(StrCCID) & ") "
                End If
                ClosingStocky = "SELECT       SUM([vALUE]) AS Clsstk  FROM      " & _
                                           StockTableName & " " & _
                                           StrCCID & " "
                CloseCNTR = New sqlControl
                ' The sum is held as Int64, so the closing value comes back as a whole number.
                Dim csValue As Int64 = 0
                CloseCNTR.Open(ClosingStocky)
                If Not CloseCNTR.eof() Then
                    csValue = CloseCNTR.fields("Clsstk")
                    Return csValue
                End If
            Catch ex As Exception
            Finally
            End Try
        Else
            Try
                Dim totStockValue As Int64 = 0
                ' This branch is only reached when blnisOpening is True, so the procedure always
                ' receives 1 here.
                Dim isopening As Int32 = 0
                If blnisOpening Then
                    isopening = 1
                End If
                GetStockValue = 0
                Dim My_CCID As Int32 = 0
                Dim My_cnt As sqlControl
                My_cnt = New sqlControl
                Dim ArrStr() As String
                Dim i As Integer
                ' A single id gets a comma appended, so Split yields two items: "5" gives
                ' {"5",""}, and the empty second item ends the loop after one call.
                If InStr(1, StrCCID, ",") > 0 Then
                    ArrStr = Split(StrCCID, ",")
                Else
                    ArrStr = Split(StrCCID & ",", ",")
                End If

                For i = 0 To UBound(ArrStr)
                    ' An empty item after the first stops the loop, so "3,7," runs for 3 and 7
                    ' only. An empty first item, as from a blank StrCCID, still makes one call
                    ' with "", and the check after the sum then stops the loop.
                    If (ArrStr(i) = "" And i <> 0) Then
                        Exit For
                    Else
                        ' Each cost centre gets its own connection and procedure call. Its value
                        ' is added to GetStockValue after that connection closes.
                        Dim StkConn As String = My.Settings.ConnectionString
                        Using connection As New SqlConnection(StkConn)
                            connection.Open()
                            Dim command As New SqlCommand("OpeningStock", connection)
                            command.CommandType = CommandType.StoredProcedure
                            command.Parameters.AddWithValue("@blnisOpening", isopening)
                            command.Parameters.AddWithValue("@CCIDs", ArrStr(i))
                            command.Parameters.AddWithValue("@VchDate", Format(fromDate, "dd-MMM-yyyy"))
                            ' A timeout of 0 lets the procedure run with no time limit.
                            command.CommandTimeout = 0
                            Dim outputParam = New SqlParameter()
                            outputParam.ParameterName = "@TotalStockValue"
                            outputParam.SqlDbType = SqlDbType.Float
                            outputParam.Size = 800
                            outputParam.Direction = ParameterDirection.Output
                            command.Parameters.Add(outputParam)
                            command.ExecuteNonQuery()
                            totStockValue = 0
                            ' The Float output is stored in an Int64, so each cost centre's value
                            ' is rounded to a whole number before it is added.
                            totStockValue = command.Parameters("@TotalStockValue").Value
                        End Using

                        GetStockValue = GetStockValue + Val(totStockValue)
                        If ArrStr(i) = "" Then Exit For
                    End If

                Next

            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
            End Try
        End If
    End Function
    ''' <summary>
    ''' Parses each non-blank comma-separated item as a 64-bit integer and rejoins them, so " 3, 07
    ''' ,,12" gives "3,7,12". A non-numeric item throws a FormatException, which the closing path of
    ''' GetStockValue catches, so that call returns 0.
    ''' </summary>
    Private Function ToIdList(ByVal ids As String) As String
        Dim parts As New System.Collections.Generic.List(Of String)
        For Each part As String In ids.Split(","c)
            If part.Trim() <> "" Then
                parts.Add(Int64.Parse(part.Trim(), System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        Return String.Join(",", parts)
    End Function
    ''' <summary>
    ''' Copies database SRCDbName to DestDbName through a full backup and a restore with moved
    ''' files. The backup and restore run on cn, and metadata queries use a separate connection to
    ''' the startup catalog. Any failure jumps to the handler, which shows the message and exits;
    ''' steps already done, such as a written backup file, stay in place.
    ''' </summary>
    Public Sub Transferdatabase(cn As sqlControl, SRCDbName As String, DestDbName As String, DestDbpath As String)
        On Error GoTo L0
        Dim connectionString As String = "password=YOUR_SA_PASSWORD;User ID=sa;Initial Catalog=dcsStartup;Data Source=" & My.Settings.SQLServerName
        Dim cntrSrcCns As sqlControl = New sqlControl(connectionString, True)
        ' With no path given, the target folder is built from the server name under the fixed data
        ' folder, with dots and commas removed; for example, ".\SQLEXPRESS" becomes "\SQLEXPRESS".
        ' In online mode the data folder itself is used.
        If DestDbpath = "" Then
            Dim SqlServerName As String = Replace(DCSApp.SqlServerName, "\", "\")
            SqlServerName = Replace(SqlServerName, ".", "")
            SqlServerName = Replace(SqlServerName, ",", "")
            If DCSApp.blnOptimiseForOnline = False Then
                If My.Computer.FileSystem.DirectoryExists("C:\DCSData\Data\" & SqlServerName) = False Then
                    My.Computer.FileSystem.CreateDirectory("C:\DCSData\Data\" & SqlServerName)
                End If
                DestDbpath = "C:\DCSData\Data\" & SqlServerName
            Else
                DestDbpath = "C:\DCSData\Data\"
            End If
        End If
        Dim dbNAME As sqlControl = New sqlControl
        Dim destdbPath_Dat As String = ""
        Dim destDBPath_log As String = ""
        Dim destDBlogName As String = ""
        Dim destDBDataName As String = ""
        Dim OrgdBPath As String = ""
        ' Dots and commas are stripped from the path, whether passed in or built, and the file
        ' names are then appended directly to it as DestDbpath & DestDbName & "_DAT.mdf" and
        ' "_LOG.ldf".
        DestDbpath = Replace(DestDbpath, ".", "")
        DestDbpath = Replace(DestDbpath, ",", "")
        destdbPath_Dat = DestDbpath & DestDbName & "_DAT.mdf"
        destDBPath_log = DestDbpath & DestDbName & "_LOG.ldf"
        dbNAME = Nothing
        cntrSrcCns.Open("  SELECT     name, filename From sys.sysdatabases where Name='" & Replace(SRCDbName, "'", "''") & "'")
        If Not cntrSrcCns.eof Then
            OrgdBPath = cntrSrcCns.fields("FileName")
            OrgdBPath = Microsoft.VisualBasic.Left(OrgdBPath, InStrRev(OrgdBPath, "\"))
        End If

        ' The backup file is named after the source database and overwritten each time (INIT), so
        ' repeated copies of the same source reuse one .BAK file.
        cn.Execute("BACKUP DATABASE [" & Replace(SRCDbName, "]", "]]") & "] TO  DISK = N'C:\DCSData\Data\" & Replace(SRCDbName, "'", "''") & ".BAK' WITH NOFORMAT, INIT,  NAME = N'" & Replace(SRCDbName, "'", "''") & "-Full Database Backup', SKIP, NOREWIND, NOUNLOAD,  STATS = 30")

        dbNAME = Nothing
        ' RESTORE FILELISTONLY lists the logical files in the backup. The first row is taken as
        ' the data file and the second as the log, and both names are needed for the MOVE clauses.
        cntrSrcCns.Open(" Restore filelistonly FROM         disk = 'C:\DCSData\Data\" & Replace(SRCDbName, "'", "''") & ".BAK'")
        If Not cntrSrcCns.eof Then
            destDBDataName = cntrSrcCns.fields("LogicalName")
            cntrSrcCns.MoveNext()
            destDBlogName = cntrSrcCns.fields("LogicalName")

        End If
        ' REPLACE lets the restore overwrite an existing DestDbName, and MOVE places its files at
        ' the new paths so they do not clash with the files of the source.
        cn.Execute(" RESTORE DATABASE [" & Replace(DestDbName, "]", "]]") & "] FROM  DISK = N'C:\DCSData\Data\" & Replace(SRCDbName, "'", "''") & ".BAK' WITH  FILE = 1,  MOVE N'" & Replace(destDBDataName, "'", "''") & "' TO N'" & Replace(destdbPath_Dat, "'", "''") & "', MOVE N'" & Replace(destDBlogName, "'", "''") & "' TO N'" & Replace(destDBPath_log, "'", "''") & "',  NOUNLOAD,  REPLACE,  STATS = 10")

        ' The logical file names are renamed to DestDbName_DAT and DestDbName_Log so they match
        ' the new database rather than the source.
        cn.Execute(" ALTER DATABASE [" & Replace(DestDbName, "]", "]]") & "] MODIFY FILE (NAME=N'" & Replace(destDBDataName, "'", "''") & "', NEWNAME=N'" & Replace(DestDbName, "'", "''") & "_DAT')  ")

        cn.Execute(" ALTER DATABASE [" & Replace(DestDbName, "]", "]]") & "] MODIFY FILE (NAME=N'" & Replace(destDBlogName, "'", "''") & "', NEWNAME=N'" & Replace(DestDbName, "'", "''") & "_Log') ")
        Exit Sub
L0:
        MsgBox(Err.Description, vbInformation, My.Settings.SubCodeName)
        Exit Sub
        Resume
    End Sub
    ''' <summary>
    ''' Backfills tblHSNCodeDetail with one row for each HSN code that has none, copying the tax
    ''' class and slab fields from tblhsncode. The whole run sits in one Try with an empty Catch, so
    ''' the first error ends it silently and rows already inserted remain.
    ''' </summary>
    Public Sub PopulatingHSNCODETax()
        Try
            Dim cntr As sqlControl = New sqlControl
            Dim sql As String = ""
            Dim cntr1 As sqlControl = New sqlControl
            ' The foreign key from tblHSNCodeDetail to the tax class table is dropped before
            ' inserting. If the constraint is not present, this statement fails and the Catch ends
            ' the sub before any row is handled.
            cntr1.Open(" ALTER TABLE [dbo].[tblHSNCodeDetail]  drop  CONSTRAINT [FK_tblHSNCodeDetail_tblTaxclass] ")
            cntr1.Open("select * from tblhsncode ")
            While Not cntr1.eof
                Dim cntr2 As sqlControl = New sqlControl
                ' Only rows with an HSNID of zero or more are considered, and codes that already
                ' have detail rows are skipped, so a rerun adds nothing for codes handled before.
                If cntr1.fields("HSNID") >= 0 Then
                    cntr2.Open("Select * from tblhsncodeDetail where Hsnid = " & cntr1.fields("HSNID"))
                    If cntr2.RecordCount = 0 Then

                        Dim Taxclass As String = GetTableValue("tblTaxClass", "TaxName", " Where TaxClassID = " & Val(cntr1.fields("TaxclassId")))
                        ' A blank name means the code's TaxClassID has no match in tblTaxClass.
                        ' The highest TaxClassID other than -1 is used instead, and tblHSNCODE is
                        ' updated to that id so the header and detail agree.
                        If Trim(Taxclass) = "" Then
                            MsgBox("Taxclass Id is not existing in Taxclass Table, Assigning default taxclass Id  for HSNCode :" & cntr1.fields("HSNCODE"), vbInformation, My.Settings.MainProductName)
                            Dim taxclassid As Integer = GetTableValue("tblTaxClass", " Top 1 TaxClassID", " Where TaxClassID <> -1 order by TaxclassID Desc ")
                            Taxclass = GetTableValue("tblTaxClass", "TaxName", " Where TaxClassID = " & taxclassid)
                            sql = "Insert Into tblHSNCodeDetail (HSNID,TaxClassID,BlnEffectiveDate,EffectiveDate,TaxClassID1,TaxClassID2,TaxClassID3,TaxClassID4,blnSlabSystem,ValueStartSB1,ValueStartSB2,ValueStartSB3,ValueStartSB4,ValueENDSB1,ValueENDSB2,ValueENDSB3,ValueENDSB4,slabtaxstring,TaxClass) values (" & cntr1.fields("HSNID") & "," & Val(taxclassid) & ",0,''," & Val(cntr1.fields("TaxClassID1")) & "," & Val(cntr1.fields("TaxClassID2")) & "," & Val(cntr1.fields("TaxClassID3")) & "," & Val(cntr1.fields("TaxClassID4")) & "," & Val(cntr1.fields("blnSlabSystem")) & "," & Val(cntr1.fields("ValueStartSB1")) & "," & Val(cntr1.fields("ValueStartSB2")) & "," & Val(cntr1.fields("ValueStartSB3")) & "," & Val(cntr1.fields("ValueStartSB4")) & "," & Val(cntr1.fields("ValueENDSB1")) & "," & Val(cntr1.fields("ValueENDSB2")) & "," & Val(cntr1.fields("ValueENDSB3")) & "," & Val(cntr1.fields("ValueENDSB4")) & ",'" & Replace(cntr1.fields("slabtaxstring"), "'", "''") & "', '" & Replace(Taxclass, "'", "''") & "')"
                            cntr.Execute(sql)

                            cntr.Execute("Update tblHSNCODE set TaxclassId = " & taxclassid & " where HSNID =" & cntr1.fields("HSNID"))
                        Else
                            ' The detail row is written with BlnEffectiveDate 0 and an empty
                            ' EffectiveDate, and the tax class name is stored next to the id.
                            sql = "Insert Into tblHSNCodeDetail (HSNID,TaxClassID,BlnEffectiveDate,EffectiveDate,TaxClassID1,TaxClassID2,TaxClassID3,TaxClassID4,blnSlabSystem,ValueStartSB1,ValueStartSB2,ValueStartSB3,ValueStartSB4,ValueENDSB1,ValueENDSB2,ValueENDSB3,ValueENDSB4,slabtaxstring,TaxClass) values (" & cntr1.fields("HSNID") & "," & Val(cntr1.fields("TaxclassID")) & ",0,''," & Val(cntr1.fields("TaxClassID1")) & "," & Val(cntr1.fields("TaxClassID2")) & "," & Val(cntr1.fields("TaxClassID3")) & "," & Val(cntr1.fields("TaxClassID4")) & "," & Val(cntr1.fields("blnSlabSystem")) & "," & Val(cntr1.fields("ValueStartSB1")) & "," & Val(cntr1.fields("ValueStartSB2")) & "," & Val(cntr1.fields("ValueStartSB3")) & "," & Val(cntr1.fields("ValueStartSB4")) & "," & Val(cntr1.fields("ValueENDSB1")) & "," & Val(cntr1.fields("ValueENDSB2")) & "," & Val(cntr1.fields("ValueENDSB3")) & "," & Val(cntr1.fields("ValueENDSB4")) & ",'" & Replace(cntr1.fields("slabtaxstring"), "'", "''") & "', '" & Replace(Taxclass, "'", "''") & "')"
                            cntr.Execute(sql)
                        End If
                    End If
                End If
                cntr1.MoveNext()
            End While

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Pairs each unprocessed issue journal (voucher parent type 5, non-empty RefNo) with a receipt
    ''' journal (parent type 6) that has the same RefNo, and records the pair in
    ''' tblIssuereceiptTracking. An issue is marked processed only once a receipt is found, so
    ''' unmatched issues are visited again on every run and their tracking rows are refreshed.
    ''' </summary>
    Public Sub manageIssueReceiptTracking()
        On Error GoTo L0
        Dim sql As String = "SELECT   DestCCID, tblStockJournal.QtyTotal, tblStockJournal.RefNo, tblStockJournal.InvNo, tblStockJournal.InvID, tblStockJournal.Processed, tblLedger.LAliasName, tblStockJournal.LedgerID, " & _
                     " tblStockJournal.InvDate , tblStockJournal.VchtypeID, tblStockJournal.BillTime, tblVchType.VchType, tblCostCentre.CCID, tblVchType.ParentID FROM         tblStockJournal INNER JOIN " & _
                     " tblVchType ON tblStockJournal.VchTypeID = tblVchType.VchTypeID INNER JOIN " & _
                      " tblCostCentre ON tblStockJournal.CCID = tblCostCentre.CCID INNER JOIN " & _
                      " tblLedger ON tblStockJournal.LedgerID = tblLedger.LID WHERE     (tblStockJournal.RefNo <> '')   and parentid =5 and isnull(processed,0) =0 ORDER BY tblStockJournal.RefNo"
        Dim IssueCNTR As sqlControl = New sqlControl
        Dim ReceiptCNTR As sqlControl = New sqlControl
        Dim updateCNTR As sqlControl = New sqlControl
        IssueCNTR.Open(sql)
        While Not IssueCNTR.eof
            sql = "SELECT  tblStockJournal.QtyTotal,   tblStockJournal.RefNo, tblStockJournal.InvNo, tblStockJournal.InvID, tblStockJournal.Processed, tblLedger.LAliasName, tblStockJournal.LedgerID, " & _
                    " tblStockJournal.InvDate , tblStockJournal.VchtypeID, tblStockJournal.BillTime, tblVchType.VchType, tblCostCentre.CCID, tblVchType.ParentID FROM         tblStockJournal INNER JOIN " & _
                    " tblVchType ON tblStockJournal.VchTypeID = tblVchType.VchTypeID INNER JOIN " & _
                     " tblCostCentre ON tblStockJournal.CCID = tblCostCentre.CCID INNER JOIN " & _
                     " tblLedger ON tblStockJournal.LedgerID = tblLedger.LID WHERE     (tblStockJournal.RefNo = '" & Replace(IssueCNTR.fields("RefNO"), "'", "''") & "')   and parentid =6  ORDER BY tblStockJournal.RefNo"
            ReceiptCNTR.Open(sql)
            ' When several receipt rows share the RefNo, only the first one is used.
            If Not ReceiptCNTR.eof Then
                ' Setting processed=1 keeps this issue out of the outer query on later runs.
                updateCNTR.Execute("update tblStockJournal set " & " processed=1 where InvID=" & IssueCNTR.fields("InvID") & "")
                insertupdateIssuereceiptTtracking(IssueCNTR.fields("RefNO"), Val(IssueCNTR.fields("QtyTotal")), Val(ReceiptCNTR.fields("QtyTotal")), Val(IssueCNTR.fields("VchtypeID")), Val(ReceiptCNTR.fields("VchtypeID")), Val(IssueCNTR.fields("LedgerID")), Val(ReceiptCNTR.fields("LedgerID")), Val(IssueCNTR.fields("InvID")), Val(ReceiptCNTR.fields("InvID")), IssueCNTR.fields("InvDate"), ReceiptCNTR.fields("InvDate"), IssueCNTR.fields("BillTime"), ReceiptCNTR.fields("BillTime"), Val(IssueCNTR.fields("CCID")), Val(IssueCNTR.fields("DestCCID")))

            Else
                ' With no receipt yet, the receipt fields are sent as 0 and its date and time as
                ' Now. A later run overwrites these once the receipt exists.
                insertupdateIssuereceiptTtracking(IssueCNTR.fields("RefNO"), Val(IssueCNTR.fields("QtyTotal")), 0, Val(IssueCNTR.fields("VchtypeID")), 0, Val(IssueCNTR.fields("LedgerID")), 0, Val(IssueCNTR.fields("InvID")), 0, IssueCNTR.fields("InvDate"), Now, IssueCNTR.fields("BillTime"), Now, Val(IssueCNTR.fields("CCID")), Val(IssueCNTR.fields("DestCCID")))

            End If
            IssueCNTR.MoveNext()
        End While
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Writes one tracking row per TrackingNo. It first updates any existing row and inserts only
    ''' when the update touched nothing, so each call leaves the row holding the latest issue and
    ''' receipt details. Dates, times and quantities are concatenated as text in the current
    ''' culture's format, so SQL Server must accept that format for the statements to succeed.
    ''' </summary>
    Private Sub insertupdateIssuereceiptTtracking(ByVal TrackingNo As String, ByVal IssueNetQty As Double, ByVal ReceiptNetQty As Double, ByVal IssueVchTYpeID As Integer, ByVal ReceiptVchtypeID As Integer, ByVal IssueLedgerID As Integer, ByVal ReceiptLedgerID As Integer, ByVal IssueInvID As Integer, ByVal ReceiptInvID As Integer, ByVal IssueDate As Date, ByVal ReceiptDate As Date, ByVal IssueTime As Date, ByVal ReceiptTime As Date, ByVal CCID As Int64, ByVal DestCCID As Int64)
        On Error GoTo L0
        Dim cntr As sqlControl = New sqlControl

        ' Assigning the Date to a String converts it with the current culture's date-time format.
        ' The same text is used in both the UPDATE and the INSERT.
        Dim SQLtIME As String = IssueTime
        cntr.Execute(" UPDATE [tblIssuereceiptTracking]   SET IssueVchTYpeID = " & IssueVchTYpeID & ",ReceiptVchtypeID =" & ReceiptVchtypeID & _
                    ",IssueLedgerID = " & IssueLedgerID & ",ReceiptLedgerID =" & ReceiptLedgerID & _
                    ",IssueInvID =" & IssueInvID & ",ReceiptInvID =" & ReceiptInvID & _
                    ",IssueDate ='" & IssueDate & "',ReceiptDate ='" & ReceiptDate & "'" & _
                    ",IssueTime ='" & SQLtIME & "',ReceiptTime ='" & ReceiptTime & "'" & _
                    ",IssueNetQty =" & IssueNetQty & ",ReceiptNetQty =" & ReceiptNetQty & _
                    ",SourceCCID=" & CCID & ",DestCCID=" & DestCCID & " WHERE TrackingNo ='" & Replace(TrackingNo, "'", "''") & "'")

        ' A zero RecordCount after the UPDATE is taken to mean that no row exists yet for this
        ' TrackingNo.
        If cntr.RecordCount = 0 Then

            cntr.Execute("  INSERT INTO [tblIssuereceiptTracking] " & _
                         "          ([IssueVchTYpeID] " & _
                         "          ,[ReceiptVchtypeID] " & _
                         "          ,[IssueLedgerID] " & _
                         "          ,[ReceiptLedgerID] " & _
                         "          ,[IssueInvID] " & _
                         "          ,[ReceiptInvID] " & _
                         "          ,[IssueDate] " & _
                         "          ,[ReceiptDate] " & _
                         "          ,[IssueTime] " & _
                         "          ,[ReceiptTime] " & _
                         "          ,[TrackingNo] " & _
                         "          ,[IssueNetQty] " & _
                         "          ,[ReceiptNetQty],SourceCCID,DestCCID) " & _
                "    Values (" & IssueVchTYpeID & "," & ReceiptVchtypeID & "," & IssueLedgerID & "," & ReceiptLedgerID & "," & IssueInvID & "," & ReceiptInvID & _
                    ",'" & IssueDate & "','" & ReceiptDate & "','" & SQLtIME & "','" & ReceiptTime & "','" & Replace(TrackingNo, "'", "''") & _
                    "'," & IssueNetQty & "," & ReceiptNetQty & "," & CCID & "," & DestCCID & ")")
        End If

        Exit Sub
L0:
        MsgBox(Err.Description)
        Exit Sub
        Resume
    End Sub
    ''' <summary>
    ''' Opens the shared search form over the right two-thirds of the MDI parent and passes it the
    ''' calling form, query, voucher type, filter and date range. Errors while showing the form are
    ''' caught and dropped.
    ''' </summary>
    Public Sub ShowSearch(ByVal frm As Form, ByVal QueryToSearch As String, ByVal vchtype As String, ByVal vchtypeID As Long, Optional ByVal DefaultSearch As String = "", Optional ByVal FilterToAppendInquery As String = "", Optional FromDate As Date = Nothing, Optional ToDate As Date = Nothing)
        Try
            ' For a parent 1200 wide, the search form starts 400 in from the parent's left edge
            ' and is 800 wide. Its height is the parent's height less 110.
            frmSearchFast.Left = frmMDIParent.Left + (frmMDIParent.Width / 3)
            frmSearchFast.Width = frmMDIParent.Width - (frmMDIParent.Width / 3)
            frmSearchFast.Height = frmMDIParent.Height - 110
            frmSearchFast.Show()
            ' The form is shown before it is attached to the MDI parent, and Top is set to 0
            ' afterwards, so it ends up at the top of the parent's client area.
            frmSearchFast.MdiParent = frmMDIParent
            frmSearchFast.SetFormType(frm, QueryToSearch, vchtype, vchtypeID, FilterToAppendInquery, FromDate, ToDate)
            frmSearchFast.Top = 0
            frmSearchFast.Focus()
            ' The search box starts with the text "InvNo" and takes the focus, after SetFormType
            ' has configured the form.
            frmSearchFast.txtSearch.Text = "InvNo"
            frmSearchFast.txtSearch.Focus()
        Catch ex As Exception
        Finally
        End Try
    End Sub

End Module
