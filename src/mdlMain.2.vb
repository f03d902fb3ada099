' Helpers for voucher types, stored-procedure integrity checks, deletion of detail rows, and small
' formatting, license and grid utilities. inittblvchtype fills the shared parallel arrays of
' mytblVchtype from tblVchType. mytblVchtypelOCATE reads those arrays, so it depends on that load
' having run. It either returns an index or copies the children of one parent into the parallel
' arrays of mytblVchtypeChild, which callers read up to the returned count. The database helpers
' either open a SqlConnection for one stored procedure or build SQL text for sqlControl, and most
' of them report errors with a message box instead of rethrowing.
Imports DCSCustomControls
Imports System.Data.SqlClient

Partial Module mdlMain

    ''' <summary>
    ''' Works in one of two modes. When VCHTYPEID is positive it returns that ID's index in
    ''' mytblVchtype, or -1 if absent. Otherwise, when pARENTid is positive, it fills
    ''' mytblVchtypeChild and returns the child count. With neither positive, or on any exception,
    ''' it returns 0.
    ''' </summary>
    Function mytblVchtypelOCATE(ByVal VCHTYPEID As Integer, ByVal pARENTid As Integer) As Integer

        Try
            Dim i As Long
            Dim V As Long
            i = 0

            V = 0
            ' The child arrays are cleared and sized to the parent's upper bound on every call,
            ' including the index lookup. Any earlier child list is therefore lost even when only
            ' an index is requested.
            Dim Length As Integer = UBound(mytblVchtype.VchTypeID)
            ReDim mytblVchtypeChild.VchTypeID(Length)
            ReDim mytblVchtypeChild.VchType(Length)
            ReDim mytblVchtypeChild.ShortKey(Length)
            ReDim mytblVchtypeChild.EasyKey(Length)
            ReDim mytblVchtypeChild.ActiveStatus(Length)
            ReDim mytblVchtypeChild.ParentID(Length)
            ReDim mytblVchtypeChild.BlnTouchScreen(Length)

            If VCHTYPEID > 0 Then
                For i = 0 To UBound(mytblVchtype.VchTypeID)
                    If (mytblVchtype.VchTypeID(i) = VCHTYPEID) Then
                        ' The name differs only in case from the function, so this assignment sets
                        ' the return value.
                        mytblVchtypeLOCATE = i
                        Exit Function
                    End If
                Next
                mytblVchtypeLOCATE = -1
                Exit Function
            ElseIf pARENTid > 0 Then
                i = 0
                For i = 0 To UBound(mytblVchtype.VchTypeID)
                    ' A row whose own ID equals the parent ID is excluded, so a parent that lists
                    ' itself as its parent does not appear among its children.
                    If Val(mytblVchtype.ParentID(i)) = pARENTid And Not (Val(mytblVchtype.VchTypeID(i)) = pARENTid) Then
                        mytblVchtypeChild.VchTypeID(V) = mytblVchtype.VchTypeID(i)
                        mytblVchtypeChild.VchType(V) = mytblVchtype.VchType(i)
                        mytblVchtypeChild.ShortKey(V) = mytblVchtype.ShortKey(i)
                        mytblVchtypeChild.EasyKey(V) = mytblVchtype.EasyKey(i)
                        mytblVchtypeChild.ActiveStatus(V) = mytblVchtype.ActiveStatus(i)
                        mytblVchtypeChild.ParentID(V) = mytblVchtype.ParentID(i)
                        mytblVchtypeChild.BlnTouchScreen(V) = mytblVchtype.BlnTouchScreen(i)
                        V = V + 1
                    End If
                Next
                ' After the loop V is the number of matches, and the arrays are trimmed to upper
                ' bound V. For example, three children fill slots 0 to 2, leave slot 3 at its
                ' default, and the function returns 3.
                Length = CInt(V)
                ReDim Preserve mytblVchtypeChild.VchTypeID(CInt(V))
                ReDim Preserve mytblVchtypeChild.VchType(CInt(V))
                ReDim Preserve mytblVchtypeChild.ShortKey(CInt(V))
                ReDim Preserve mytblVchtypeChild.EasyKey(CInt(V))
                ReDim Preserve mytblVchtypeChild.ActiveStatus(CInt(V))
                ReDim Preserve mytblVchtypeChild.ParentID(CInt(V))
                ReDim Preserve mytblVchtypeChild.BlnTouchScreen(CInt(V))
                mytblVchtypeLOCATE = CInt(V)
                Exit Function
            End If

        Catch ex As Exception
        End Try
        Return 0
    End Function

    Function inittblvchtype() As Long
        Try
            Dim optional31 As String
            ' The returned text is spliced directly after 41 in the IN list. It therefore has to
            ' be empty or start with a comma: ",31" gives "(1,2,3,4,7,8,18,1500,41,31,1005)".
            optional31 = getoptionalvoucherIDlist()

            Dim cntDATA As Long
            Dim rsData As New sqlControl
            rsData.Open("Select [VchTypeID]       ,[VchType]      ,[ShortKey]      ,[EasyKey]      ,[ActiveStatus]      ,[ParentID]      ,[BlnTouchScreen]  from tblVchType where ActiveStatus=1" +
                        " and ParentID in(1,2,3,4,7,8,18,1500,41" & optional31 & ",1005)" +
                        "   order By SortOrder,VchType")
            cntDATA = rsData.RecordCount
            ' The arrays get upper bound cntDATA, one slot more than there are rows. The loop
            ' fills slots 0 to cntDATA-1.
            ReDim Preserve mytblVchtype.VchTypeID(cntDATA)
            ReDim Preserve mytblVchtype.VchType(cntDATA)
            ReDim Preserve mytblVchtype.ShortKey(cntDATA)
            ReDim Preserve mytblVchtype.EasyKey(cntDATA)
            ReDim Preserve mytblVchtype.ActiveStatus(cntDATA)
            ReDim Preserve mytblVchtype.ParentID(cntDATA)
            ReDim Preserve mytblVchtype.BlnTouchScreen(cntDATA)
            Dim cntRec As Long
            cntRec = 0
            Do While (Not rsData.eof())
                With mytblVchtype
                    .VchTypeID(cntRec) = Val(rsData("vchtypeID"))
                    .VchType(cntRec) = rsData("VchType")
                    .ShortKey(cntRec) = rsData("ShortKey")
                    .EasyKey(cntRec) = rsData("EasyKey")
                    .ActiveStatus(cntRec) = rsData("ActiveStatus")
                    .ParentID(cntRec) = Val(rsData("ParentID"))
                    .BlnTouchScreen(cntRec) = Val(rsData("BlnTouchScreen"))
                    rsData.MoveNext()
                    cntRec += 1
                End With
            Loop
            ' Returns the record count. On an exception the message is shown and the Long default
            ' of 0 comes back.
            inittblvchtype = cntDATA
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Function OpenConnection(ByRef con As SqlConnection, ByVal connectionstring As String) As Boolean
        Try
            ' con must be a live object, because a Nothing reference fails on .State and the Catch
            ' returns False. The caller's variable is always replaced by a new connection, whether
            ' or not the old one was open.
            If con.State <> ConnectionState.Open Then
                con.Close()
            End If
            con = New SqlConnection
            con.ConnectionString = connectionstring
            con.Open()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            OpenConnection = False
        End Try
    End Function

    Public Sub SendSMSWHATSAPP(ByVal MessageType As String, ByVal FromMail As String, ByVal password As String, ByVal ToMail As String, ByVal Subject As String, ByVal Body As String, Optional ByVal attachmentpath As String = "")
        Try
            ' Both message types take the same path. Only FromMail is handed to frmSendSMS.SendSMS
            ' before the form is shown modally. Any other MessageType does nothing.
            If MessageType = "SMS" Then
                frmSendSMS.SendSMS(FromMail)
                frmSendSMS.ShowDialog()
            ElseIf MessageType = "WHATSAPP" Then
                frmSendSMS.SendSMS(FromMail)
                frmSendSMS.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Function FormatAmt(ByVal myValue As Double, Optional ByVal MyFormat As String = "#0.00") As String
        Try
            ' The pattern is built from DCSApp.Gdecimal. With Gdecimal = 2 it becomes "f2", so
            ' 12.5 formats as "12.50".
            FormatAmt = Format(Val(myValue), "f" + (DCSApp.Gdecimal.ToString) & "")
        Catch ex As Exception
            ' On failure the raw Double is converted to its default string form.
            FormatAmt = myValue
        End Try
    End Function

    Public Function CheckIntegrityofInvAmount(ByVal Invid As Integer, ByVal VchTypeId As Integer, ByVal MParentVchTypeID As Long, ByVal checktype As String) As Integer
        ' "NONE" in any letter case returns 1 without touching the database.
        If checktype.ToUpper() = "NONE" Then
            CheckIntegrityofInvAmount = 1
        Else
            Dim tblName As String
            tblName = ""
            ' The parent voucher type selects which table family the procedure checks. A type
            ' matching no Case leaves tblName empty, and that empty name is still sent.
            Select Case MParentVchTypeID
                Case AcVouchertype.sale, AcVouchertype.CreditNote, AcVouchertype.PointofSale, AcVouchertype.ProFormaInvoice
                    tblName = "Sale"
                Case AcVouchertype.purchase, AcVouchertype.DebitNote
                    tblName = "Purchase"
                Case AcVouchertype.Receipt, AcVouchertype.Payment, AcVouchertype.Contra, AcVouchertype.Journal, AcVouchertype.ServiceProvider, AcVouchertype.IncomeReceipt, AcVouchertype.ExpencePayment
                    tblName = "Notes"
                Case AcVouchertype.PurchaseOrder, AcVouchertype.SalesOrder, AcVouchertype.SubscriptionOrder
                    tblName = "Order"
            End Select
            Try
                Dim connectionstring As String
                connectionstring = My.Settings.ConnectionString
                Using connection As New SqlConnection(connectionstring)
                    connection.Open()
                    Dim command As New SqlCommand("CheckIntegrityofInvAmount", connection)
                    command.CommandType = CommandType.StoredProcedure
                    command.Parameters.AddWithValue("@InvId", Invid)
                    command.Parameters.AddWithValue("@VchTypeId", VchTypeId)
                    command.Parameters.AddWithValue("@TableName", tblName)
                    command.Parameters.AddWithValue("@Checktype", checktype)
                    Dim Correct As New SqlParameter()
                    Correct.ParameterName = "@Correct"
                    Correct.SqlDbType = SqlDbType.Int
                    Correct.Size = 30
                    ' @Correct is an Int output parameter, and its value after ExecuteNonQuery
                    ' becomes the result. If the procedure or connection fails, the message is
                    ' shown and the function returns the Integer default 0.
                    Correct.Direction = ParameterDirection.Output
                    command.Parameters.Add(Correct)
                    command.ExecuteNonQuery()
                    CheckIntegrityofInvAmount = command.Parameters("@Correct").Value
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If

    End Function

    Public Function CheckIntegrityonDelete(ByVal Invid As Integer, ByVal VchTypeId As Integer, ByVal MParentVchTypeID As Long) As Integer

        Dim tblName As String
        tblName = ""
        ' Uses the same type-to-table mapping as CheckIntegrityofInvAmount, so a change to one
        ' mapping should be mirrored in the other.
        Select Case MParentVchTypeID
            Case AcVouchertype.sale, AcVouchertype.CreditNote, AcVouchertype.PointofSale, AcVouchertype.ProFormaInvoice
                tblName = "Sale"
            Case AcVouchertype.purchase, AcVouchertype.DebitNote
                tblName = "Purchase"
            Case AcVouchertype.Receipt, AcVouchertype.Payment, AcVouchertype.Contra, AcVouchertype.Journal, AcVouchertype.ServiceProvider, AcVouchertype.IncomeReceipt, AcVouchertype.ExpencePayment
                tblName = "Notes"
            Case AcVouchertype.PurchaseOrder, AcVouchertype.SalesOrder, AcVouchertype.SubscriptionOrder
                tblName = "Order"
        End Select
        Try
            Dim connectionstring As String
            connectionstring = My.Settings.ConnectionString
            Using connection As New SqlConnection(connectionstring)
                connection.Open()
                Dim command As New SqlCommand("CheckIntegrityonDelete", connection)
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.AddWithValue("@InvId", Invid)
                command.Parameters.AddWithValue("@VchTypeId", VchTypeId)
                command.Parameters.AddWithValue("@TableName", tblName)
                Dim Correct As New SqlParameter()
                Correct.ParameterName = "@Correct"
                Correct.SqlDbType = SqlDbType.Int
                Correct.Size = 30
                Correct.Direction = ParameterDirection.Output
                command.Parameters.Add(Correct)
                command.ExecuteNonQuery()
                ' The result is whatever the procedure writes to @Correct. After an exception it
                ' is 0.
                CheckIntegrityonDelete = command.Parameters("@Correct").Value
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function

    ''' <summary>
    ''' Removes every detail row of invoice intRefid from the table named by Strtable, one row at a
    ''' time. For each row it first runs Sp_deleteitemstock with that row's item, serial number and
    ''' invoice, then deletes the row itself. Strtable is concatenated into the SQL text, so it must
    ''' be a plain table name.
    ''' </summary>
    Function DeleteTransItemTable(ByVal Strtable As String, ByVal intRefid As Long, ByVal ParentID As Integer, ByVal VchtypeID As Integer) As Boolean
        Try
            Dim rsdelTransDetail As New sqlControl
            Dim rsITEMSTOCK As New sqlControl
            Dim giTotUpdatatimes As Integer = 0
            frmProgress.Show()
            frmProgress.changeprgValue(0)
            frmProgress.lblStatus.Text = "Deleting Items from Stock"

            rsdelTransDetail.Open("Select * from " & Strtable & " where Invid =" & intRefid)
            If rsdelTransDetail.RecordCount > 0 Then
                frmProgress.prg.Maximum = Val(rsdelTransDetail.RecordCount)
                Do While Not rsdelTransDetail.eof()
                    frmProgress.lblStatus.Text = "Re calculating stock and weighted average cost " & rsdelTransDetail("Slno")
                    Application.DoEvents()
                    ' The stock procedure runs before the matching detail row is deleted, while
                    ' that row still exists.
                    rsITEMSTOCK.Execute("exec Sp_deleteitemstock " & Val(rsdelTransDetail("ItemID")) & "," & Val(rsdelTransDetail("SlNo")) & ", " & Val(rsdelTransDetail("invid")) & "," & Val(ParentID) & "," & Val(VchtypeID))

                    rsITEMSTOCK.Execute("Delete from " & Strtable & " where Invid = " & Val(intRefid) & " and ItemID= " & Val(rsdelTransDetail("ItemID")) & " and slno = " & rsdelTransDetail("Slno"))
                    frmProgress.changeprgValue(frmProgress.prg.Value + 1)
                    ' Adds the RecordCount that sqlControl reports after the delete. The total,
                    ' not the number of rows processed, decides the return value.
                    giTotUpdatatimes = giTotUpdatatimes + Val(rsITEMSTOCK.RecordCount)
                    rsdelTransDetail.MoveNext()

                Loop

            End If
            frmProgress.Hide()
            ' A zero total returns False even if rows were removed. Any exception also returns
            ' False without showing a message.
            If giTotUpdatatimes = 0 Then
                Return False

            End If
            frmProgress.lblStatus.Text = "Software has made " & giTotUpdatatimes & " updations in stock average rates due to this deletion"
            System.Windows.Forms.Application.DoEvents()
            Return True
        Catch ex As Exception

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes each detail row of invoice intRefid keyed on Invid, lid and slno. It returns 0 on
    ''' every path, so callers cannot tell success from failure by the result.
    ''' </summary>
    Function DeleteAccDetailTable(ByVal Strtable As String, ByVal intRefid As Long) As Long
        DeleteAccDetailTable = 0
        Try
            Dim rsdelTransDetail As New sqlControl
            Dim rsITEMSTOCK As New sqlControl
            rsdelTransDetail.Open("Select * from " & Strtable & " where Invid =" & intRefid)
            If rsdelTransDetail.RecordCount > 0 Then
                Do While Not rsdelTransDetail.eof()
                    rsITEMSTOCK.Execute("Delete from " & Strtable & " where Invid = " & intRefid & " and lid = " & rsdelTransDetail("lID") & " and slno = " & rsdelTransDetail("Slno"))
                    rsdelTransDetail.MoveNext()
                Loop
            End If
            DeleteAccDetailTable = 0
        Catch ex As Exception
            ' The MDI cursor is restored before the message box appears.
            frmMDIParent.Cursor = Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Function

    Function myleft(ByVal Str As String, ByVal Length As Integer) As String

        ' VB Left returns the whole string when Length exceeds it, and throws ArgumentException
        ' for a negative Length.
        myleft = Left(Str, Length)

    End Function

    Function myright(ByVal Str As String, ByVal Length As Integer) As String

        ' VB Right behaves the same way, taking characters from the end.
        myright = Right(Str, Length)

    End Function

    Function ValidateLicense(ByVal CdKey As String, ByVal AuthCode As String, ByVal DisplayMode As Boolean) As String
        Dim objDecr As BizDllHw.Functions

        Try
            objDecr = New BizDllHw.Functions
            Dim ar() As String
            ' The auth code is split on hyphens, and only the fifth segment (index 4) is decrypted
            ' with CdKey. With fewer than five segments MyExpiryDate stays Nothing.
            ar = Split(AuthCode, "-")
            Dim MyExpiryDate As String
            If UBound(ar) > 3 Then
                MyExpiryDate = objDecr.DecryptExpiry(ar(4), CdKey)
            Else

            End If
            If DisplayMode = True Then
                ' In display mode "FULL" is passed through unchanged. A numeric value is regrouped
                ' two characters at a time, for example "251231" becomes "25/12/31" before Format
                ' is applied. Anything else, including Nothing, returns an empty string.
                If MyExpiryDate = "FULL" Then
                    ValidateLicense = "FULL"
                Else
                    If IsNumeric(MyExpiryDate) Then
                        Dim count As String = MyExpiryDate.Substring(0, 2)

                        ValidateLicense = Format(count & "/" & Mid(MyExpiryDate, 3, 2) & "/" & Mid(MyExpiryDate, 5, 2), "dd/MMM/YYYY")
                    Else
                        ValidateLicense = ""
                    End If
                End If
            Else
                ' Outside display mode the decrypted text is returned as is. After an exception
                ' the message is shown and Nothing is returned.
                ValidateLicense = MyExpiryDate
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function

    Public Sub SearchGridData(grid As DataGridView, text As String)
        Try
            ' Scans rows from 0 up to Count-5, so the last four rows are never searched. Columns
            ' start at index 5, leaving the first five unsearched.
            For row As Integer = 0 To grid.Rows.Count - 5
                For column As Integer = 5 To grid.Columns.Count - 1
                    ' A cell whose Value is Nothing throws here. The Catch then shows the message
                    ' and ends the whole scan.
                    Dim value As String = UCase(grid.Rows(row).Cells(column).Value.ToString())
                    ' Matching is case-insensitive. Each matching cell turns red and becomes the
                    ' current cell, so the last match scanned is the one left selected.
                    If (value.Contains(UCase(text)) And Not text = "") Then
                        grid.Rows(row).Cells(column).Style.BackColor = Drawing.Color.Red
                        grid.CurrentCell = grid.Rows(row).Cells(column)
                    ElseIf text = "" Then
                        grid.Rows(row).Cells(column).Style.BackColor = Drawing.Color.FromArgb(162, 212, 180)
                        grid.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(237, 241, 208)
                        grid.Rows(row).Selected = False

                    Else
                        grid.Rows(row).Cells(column).Style.BackColor = Drawing.Color.FromArgb(162, 212, 180)
                        grid.Rows(row).Selected = False
                    End If
                Next
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

End Module
