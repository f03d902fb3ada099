' Gives the main module three grid-styling routines, a small text-file read/write helper, a CSV
' export driven by a SQL query, and a routine that records a voucher as a pair of mirrored ledger
' rows. The styling routines share nothing but the colour, font and touch-screen values they read
' from My.Settings and DCSApp. The CSV export and the voucher insert both work through sqlControl:
' one opens a query and walks its rows, the other runs INSERT statements. Most routines catch
' their own exceptions and either ignore them or show a message box, so callers rarely see a
' failure.
Imports System.IO
Imports System.Reflection
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports InventoryBiz.ClsexcelNPOIgen


Partial Module mdlMain

    Partial Public Class WindowStyles

        ''' <summary>
        ''' Applies the gray and cornsilk look. Any exception inside is swallowed, so a failure
        ''' partway leaves the grid partly styled.
        ''' </summary>
        Public Sub GridDefaultsStyle2(ByVal dvg As DataGridView)
            Try
                dvg.EnableHeadersVisualStyles = True
                ' Columns are late-bound here, so HeaderCell is resolved at run time for each
                ' column.
                For Each c In dvg.Columns
                    c.HeaderCell.Style.BackColor = Color.DarkGray
                    c.HeaderCell.Style.ForeColor = Color.Black
                Next

                dvg.DefaultCellStyle.SelectionBackColor = Color.FromArgb(243, 89, 89)
                dvg.DefaultCellStyle.SelectionForeColor = Color.Black

                dvg.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty

                dvg.RowsDefaultCellStyle.BackColor = Color.Gainsboro
                dvg.AlternatingRowsDefaultCellStyle.BackColor = Color.Cornsilk
                dvg.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                dvg.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
                dvg.RowHeadersVisible = False

                dvg.BackgroundColor = Color.Gainsboro

                Dim intcellwidth As Integer
                Try

                Catch ex As Exception
                End Try
                ' The loop starts at index 1, so the first column keeps the width it already had.
                For i As Integer = 1 To dvg.ColumnCount - 1
                    dvg.Columns(i).Width = intcellwidth
                Next
                ' The settings font is always applied first. In touch-screen mode it is then
                ' replaced by a 16-point font of the same face with taller rows.
                dvg.Font = New System.Drawing.Font(My.Settings.FontName, System.Convert.ToSingle(My.Settings.FontSize), System.Drawing.FontStyle.Regular)

                If mdlMain.DCSApp.blnTouchScreen = True Then
                    dvg.Font = New System.Drawing.Font(My.Settings.FontName, System.Convert.ToSingle(16), System.Drawing.FontStyle.Regular)
                    dvg.RowTemplate.MinimumHeight = 50
                End If
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Applies the accounts look: tan headers, white and ivory alternating rows, and the
        ''' selection colour from My.Settings. It also spreads the grid width evenly over the
        ''' columns.
        ''' </summary>
        Public Sub GridDefaultsStyleAccounts(ByVal dvg As DataGridView)
            Try
                Dim intcellwidth As Integer

                dvg.EnableHeadersVisualStyles = False
                For Each c In dvg.Columns
                    c.HeaderCell.Style.BackColor = Color.FromArgb(210, 189, 172)
                    c.HeaderCell.Style.ForeColor = Color.Black
                Next

                dvg.DefaultCellStyle.SelectionBackColor = My.Settings.MyContrastColor


                dvg.DefaultCellStyle.SelectionForeColor = Color.Black

                dvg.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty

                dvg.RowsDefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255)
                dvg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(255, 255, 240)
                dvg.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                dvg.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
                dvg.RowHeadersVisible = False

                dvg.BackgroundColor = Color.FromArgb(255, 255, 255)


                Try
                    ' Subtracts 20 from the grid width, divides by the number of visible columns,
                    ' and floors the result. For example, a width of 610 with 4 visible columns
                    ' gives 590 / 4 = 147.5, which becomes 147. With no visible columns the
                    ' division yields Infinity and the conversion to Integer throws, so the Catch
                    ' supplies 30.
                    intcellwidth = Int(Val(dvg.Width - 20) / dvg.Columns.GetColumnCount(DataGridViewElementStates.Visible))

                Catch ex As Exception
                    intcellwidth = 30
                End Try
                ' The loop covers every column after the first, hidden ones included, even though
                ' only visible columns were counted. A grid with one column or none is left
                ' unchanged.
                If dvg.ColumnCount > 1 Then
                    For i As Integer = 1 To dvg.ColumnCount - 1
                        dvg.Columns(i).Width = intcellwidth
                    Next
                End If

            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Applies the plain report look: white rows, light-blue column headers, dark gray grid
        ''' lines, and no row headers. Exceptions are swallowed.
        ''' </summary>
        Public Sub GridDefaultsStylereports(ByVal dvg As DataGridView)
            Try
                'setting up colors
                dvg.EnableHeadersVisualStyles = False
                dvg.RowHeadersVisible = False
                For Each c In dvg.Columns
                    c.HeaderCell.Style.BackColor = Color.WhiteSmoke
                    c.HeaderCell.Style.ForeColor = Color.Black

                Next

                dvg.DefaultCellStyle.SelectionBackColor = Color.White
                dvg.DefaultCellStyle.SelectionForeColor = Color.DarkGray

                dvg.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty

                dvg.RowsDefaultCellStyle.BackColor = Color.White
                dvg.AlternatingRowsDefaultCellStyle.BackColor = Color.White
                dvg.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
                dvg.ColumnHeadersDefaultCellStyle.BackColor = Color.LightBlue
                dvg.RowHeadersVisible = False
                dvg.GridColor = Color.DarkGray
                dvg.BackgroundColor = Color.White
                Dim intcellwidth As Integer
                Try

                Catch ex As Exception
                    intcellwidth = 30
                End Try

                ' As in the accounts style, the first column keeps its width and only columns 1
                ' onward receive intcellwidth.
                If dvg.ColumnCount > 1 Then
                    For i As Integer = 1 To dvg.ColumnCount - 1
                        dvg.Columns(i).Width = intcellwidth
                    Next
                End If

            Catch ex As Exception

            End Try
        End Sub
    End Class


#Region "Generic"

    ''' <summary>
    ''' Reads or writes a whole text file through one entry point chosen by a flag.
    ''' </summary>
    Public Class ClsFileOperation
        ''' <summary>
        ''' In read mode it returns the full file text, or an empty string if the file does not
        ''' exist (after a message box). In write mode it always returns an empty string. Any I/O
        ''' error is shown in a message box instead of being thrown.
        ''' </summary>
        Public Function FileOperation(ByVal filename As String, ByVal blnIsRead As Boolean, Optional ByVal WriteString As String = "", Optional ByVal AppendFile As Boolean = False) As String
            Dim fs As StreamReader
            Dim fs1 As StreamWriter

            Dim fileContents As String = ""
            Try

                If blnIsRead = True Then

                    If My.Computer.FileSystem.FileExists(filename) = True Then
                        fs = New StreamReader(filename)


                        fileContents = fs.ReadToEnd

                        fs.Close()
                        fs.Dispose()
                    Else
                        MsgBox("File Not Exist")
                    End If

                Else
                    ' Append mode adds WriteString to the end of the file. Otherwise the file is
                    ' created or overwritten. Either way, a missing file is created.
                    If AppendFile = True Then
                        fs1 = New StreamWriter(filename, True)
                        fs1.Write(WriteString)
                        fs1.Close()
                        fs1.Dispose()
                    Else

                        fs1 = New StreamWriter(filename, False)
                        fs1.Write(WriteString)
                        fs1.Close()
                        fs1.Dispose()
                    End If

                End If

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

            Return fileContents

        End Function

    End Class

#End Region

#Region "SYSTEM SETTINGS"


    ''' <summary>
    ''' Runs SQLSTRing and writes every returned field, quoted and followed by a comma, to
    ''' strcsvpath. The first line holds the field names. SumFields optionally adds a totals row for
    ''' the columns it names.
    ''' </summary>
    Public Sub createCSV(ByVal SQLSTRing As String, ByVal strcsvpath As String, Optional ByVal SumFields As String = "")
        Dim rsfillgrid As New sqlControl
        Dim cnfillgrid As String = My.Settings.ConnectionString
        Dim intfieldno, maxcols As Integer
        Dim mystr As String = ""


        Dim sourceFile1 As String = strcsvpath

        'Open the file for output. If the file does not exist then it will be created
        Dim objFileStream As New FileStream(sourceFile1, FileMode.Create, FileAccess.Write)

        'Create a stream writer
        Dim objStreamWriter As New StreamWriter(objFileStream)

        Dim strQuery As String = SQLSTRing
        rsfillgrid.Open(strQuery)

        'Write only when the query returned records
        If rsfillgrid.RecordCount <> 0 Then

            maxcols = rsfillgrid.FieldCount - 1
            ' strArray holds one running total per column, stored as a string. An entry stays
            ' Nothing for columns that are not summed.
            Dim strArray(maxcols) As String


            For intfieldno = 0 To rsfillgrid.FieldCount - 1

                mystr = mystr & """"
                mystr = mystr & (rsfillgrid.FieldName(intfieldno)).ToString

                mystr = mystr & """"
                mystr = mystr & ","
                'set the subtotal field to zero for the new column,

                If SumFields <> "" Then
                    ' A column is summed when its name, exactly as the query returns it, occurs
                    ' anywhere in the upper-cased SumFields. For example, "qty,amount" becomes
                    ' "QTY,AMOUNT", so a field named QTY matches. Because the test is a substring
                    ' search, a field named AMT would also match "AMOUNT".
                    If InStr(1, SumFields.ToUpper, rsfillgrid.FieldName(intfieldno).ToString) > 0 Then
                        strArray(intfieldno) = 0
                    End If
                End If
            Next

            ' Write a line of text to the file and add line feeds

            objStreamWriter.WriteLine(mystr)
            mystr = ""
            While Not rsfillgrid.eof
                For intfieldno = 0 To rsfillgrid.FieldCount - 1

                    'If the Sum is required, run this code


                    If SumFields <> "" Then

                        ' In VB, Nothing compares equal to "", so unsummed columns skip this
                        ' block. A summed entry starts at "0" and accumulates by converting both
                        ' sides to Double: "0" plus 5 gives "5", then plus 2.5 gives "7.5".
                        If strArray(intfieldno) <> "" Then
                            strArray(intfieldno) = CDbl(strArray(intfieldno)) + CDbl(rsfillgrid.fields(intfieldno))

                        End If
                    End If

                    mystr = mystr & """"
                    ' Field values are concatenated as text. Every line, header included, ends
                    ' with a trailing comma.
                    mystr = mystr & (rsfillgrid.fields(intfieldno)) & ""
                    mystr = mystr & """"
                    mystr = mystr & ","
                Next
                objStreamWriter.WriteLine(mystr)

                mystr = ""
                rsfillgrid.MoveNext()
            End While



            ' mystr is empty at this point, so the first WriteLine produces a blank separator
            ' line. The totals line follows, and unsummed columns appear in it as "",.
            If SumFields <> "" Then
                objStreamWriter.WriteLine(mystr)

                For intfieldno = 0 To maxcols
                    mystr = mystr & """"
                    mystr = mystr & (strArray(intfieldno))
                    mystr = mystr & """"
                    mystr = mystr & ","
                Next
                objStreamWriter.WriteLine(mystr)
            End If
        End If

        ' The query is closed before the writer, and the writer before the underlying file stream,
        ' so buffered text is flushed to the file before it closes.
        rsfillgrid.Close()

        'Close the stream writer
        objStreamWriter.Close()

        'Close the file stream
        objFileStream.Close()
    End Sub
    ''' <summary>
    ''' Posts a voucher as two tblvoucher rows that share one vchid. The second row swaps the debit
    ''' and credit ledgers and carries the amount on the credit side. The function returns False
    ''' when nothing is inserted or when an error occurs.
    ''' </summary>
    Public Function VoucherInsert(ByVal CCID As Integer, ByVal vchtypeID As Integer, ByVal VchDate As Date, ByVal vchtime As Date, ByVal drlid As Long, ByVal crlid As Long, ByVal RefID As Long, ByVal VchNo As String, ByVal CHECKINGTAG As String, ByVal AmountD As Double, ByVal AmountC As Double, ByVal AgentID As Long, ByVal SalesmanID As Long, ByVal Optionalfield As Integer, ByVal currencyID As Long, Optional ByVal BlnReconciled As Boolean = False, Optional ByVal usernarration As String = "", Optional ByVal DestConnectionString As String = "") As Boolean
        Try

            Dim Cn2 As New sqlControl
            If DestConnectionString <> "" Then
                ' With a destination connection string, every query below, including the ID
                ' lookup, goes to that database instead of the default connection.
                Cn2 = New sqlControl(DestConnectionString, True)
            End If

            Dim myvchID As Long

            ' The voucher ID comes from the tblVoucher entry in tblNextInvID. If that entry is
            ' missing or not positive, GetMaxID on the same connection is used instead.
            Cn2.Open("Select invid From tblNextInvID Where tableName='tblVoucher'")
            If Not Cn2.eof Then
                myvchID = Val(Cn2.Item("invid") & "")
            End If

            If myvchID <= 0 Then
                myvchID = GetMaxID("tblVoucher", "VChID", DestConnectionString, "")
            End If

            If usernarration Is Nothing = True Then
                usernarration = ""
            End If

            ' Debit and credit inputs are added together, so AmountD 100 with AmountC 50 posts 150
            ' on each side. Nothing is inserted unless the total, formatted with the application's
            ' amount format, is greater than zero. In that case the function ends without an
            ' explicit Return, which yields False.
            Dim AMOUNT As Double = AmountD + AmountC
            If Format(AMOUNT, DCSApp.GBizAmtClc) > 0 Then
                If BlnReconciled = True Then
                    ' The column list does not line up with the parameter names: CHECKINGTAG is
                    ' stored in the usernarration column, the usernarration argument goes into
                    ' mynarration, and Conversion is always 0. Text values have single quotes
                    ' doubled, and the date is written as day/abbreviated month/year.
                    Cn2.Execute("INSERT INTO tblvoucher " _
                            & "(vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " _
                            & "VALUES     (" & myvchID & "," _
                            & "'" & Format(VchDate, "dd/MMM/yyyy") & "','" & Format(vchtime, "HH:mm:ss") & "'," & drlid & "," & crlid & "," & Val(RefID) & ",'" & VchNo.Replace("'", "''") & "'," _
                            & "" & AMOUNT & ",0," & AgentID & "," & SalesmanID & "," _
                            & "'" & CHECKINGTAG.Replace("'", "''") & "'," & Optionalfield & "," _
                            & "" & currencyID & ",0," & vchtypeID & "," & CCID & ",'" & usernarration.Replace("'", "''") & "')")
                    ' The mirror row: crlid and drlid swap places, and AMOUNT moves to AmountC.
                    ' For example, ledgers 5 and 9 with an amount of 100 give (5, 9, 100, 0) and
                    ' (9, 5, 0, 100).
                    Cn2.Execute("INSERT INTO tblvoucher " _
                            & "(vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " _
                            & "VALUES     (" & myvchID & "," _
                            & "'" & Format(VchDate, "dd/MMM/yyyy") & "','" & Format(vchtime, "HH:mm:ss") & "'," & crlid & "," & drlid & "," & Val(RefID) & ",'" & VchNo.Replace("'", "''") & "'," _
                             & "0," & AMOUNT & "," & AgentID & "," & SalesmanID & "," _
                            & "'" & CHECKINGTAG.Replace("'", "''") & "'," & Optionalfield & "," _
                             & "" & currencyID & ",0," & vchtypeID & "," & CCID & ",'" & usernarration.Replace("'", "''") & "')")
                Else
                    ' When both ledgers are the same, the first row carries zero on both sides,
                    ' and only the mirror row records the amount, as a credit.
                    If drlid = crlid Then
                        Cn2.Execute("INSERT INTO tblvoucher " _
                              & "(vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " _
                              & "VALUES     (" & myvchID & "," _
                              & "'" & Format(VchDate, "dd/MMM/yyyy") & "','" & Format(vchtime, "HH:mm:ss") & "'," & drlid & "," & crlid & "," & Val(RefID) & ",'" & VchNo.Replace("'", "''") & "'," _
                              & "0,0," & AgentID & "," & SalesmanID & "," _
                             & "'" & CHECKINGTAG.Replace("'", "''") & "'," & Optionalfield & "," _
                              & "" & currencyID & ",0," & vchtypeID & "," & CCID & ",'" & usernarration.Replace("'", "''") & "')")
                        Cn2.Execute("INSERT INTO tblvoucher " _
                             & "(vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " _
                             & "VALUES     (" & myvchID & "," _
                             & "'" & Format(VchDate, "dd/MMM/yyyy") & "','" & Format(vchtime, "HH:mm:ss") & "'," & crlid & "," & drlid & "," & Val(RefID) & ",'" & VchNo.Replace("'", "''") & "'," _
                              & "0," & AMOUNT & "," & AgentID & "," & SalesmanID & "," _
                             & "'" & CHECKINGTAG.Replace("'", "''") & "'," & Optionalfield & "," _
                              & "" & currencyID & ",0," & vchtypeID & "," & CCID & ",'" & usernarration.Replace("'", "''") & "')")
                    Else
                        Cn2.Execute("INSERT INTO tblvoucher " _
                            & "(vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " _
                            & "VALUES     (" & myvchID & "," _
                            & "'" & Format(VchDate, "dd/MMM/yyyy") & "','" & Format(vchtime, "HH:mm:ss") & "'," & drlid & "," & crlid & "," & Val(RefID) & ",'" & VchNo.Replace("'", "''") & "'," _
                            & "" & AMOUNT & ",0," & AgentID & "," & SalesmanID & "," _
                            & "'" & CHECKINGTAG.Replace("'", "''") & "'," & Optionalfield & "," _
                            & "" & currencyID & ",0," & vchtypeID & "," & CCID & ",'" & usernarration.Replace("'", "''") & "')")
                        Cn2.Execute("INSERT INTO tblvoucher " _
                             & "(vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " _
                             & "VALUES     (" & myvchID & "," _
                             & "'" & Format(VchDate, "dd/MMM/yyyy") & "','" & Format(vchtime, "HH:mm:ss") & "'," & crlid & "," & drlid & "," & Val(RefID) & ",'" & VchNo.Replace("'", "''") & "'," _
                              & "0," & AMOUNT & "," & AgentID & "," & SalesmanID & "," _
                             & "'" & CHECKINGTAG.Replace("'", "''") & "'," & Optionalfield & "," _
                              & "" & currencyID & ",0," & vchtypeID & "," & CCID & ",'" & usernarration.Replace("'", "''") & "')")
                    End If
                End If

                ' The result comes from Cn2's RecordCount after the inserts. The only query opened
                ' on Cn2 was the tblNextInvID lookup.
                If Cn2.RecordCount > 0 Then
                    Return True

                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            ' A deadlock message asks the user to save again. Any other error shows its text. Both
            ' paths return False.
            If InStr(1, ex.Message, "deadlocked") > 0 Then
                MsgBox("Please save the voucher again", vbCritical)
            Else
                MsgBox(ex.Message & "insert the voucher again", vbCritical)
            End If

        End Try
    End Function


#End Region
End Module
