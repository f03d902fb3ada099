' Partial form class holding touch-entry billing helpers and several button and key handlers.
' GetCustomerPoints reads the voucher date from dtpVchDate, the invoice id from txtVchNo.Tag and
' the customer id from txtpartyName.Tag, so those must be set before it is called.
' GetItemNameSplit and GetSerialNumbers cut long text into fixed-width pieces joined by "£" for
' printing, and fILLpRINTsUBfUN blanks one row of a print object. ShowSecondScreen mirrors the
' bill or the counter state onto frmSecondScreen on the last attached monitor. The remaining
' handlers open the counter-closing report, the hold panel and the item master, or delete print
' schemes from tblReportXML through the shared rs connection.
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a four-line points summary (previous, current, adjusted, balance) from
    ''' tblCCardLedger; returns an empty string when the customer does not qualify or anything
    ''' fails.
    ''' </summary>
    Private Function GetCustomerPoints() As String
        Try

            Dim PrevPoint, CurPoint, adjstdPoint As Double
            PrevPoint = 0
            CurPoint = 0
            adjstdPoint = 0
            Dim rsprev As New sqlControl
            ' The flag is forced True just before the test, so in practice only the customer id
            ' decides whether points are read.
            mytrans.BLNSHOWCUSTOMERPOINTS = True
            ' Val of an empty Tag is 0, so a voucher with no customer selected falls to the
            ' empty-string branch.
            If Val(txtpartyName.Tag) > 101 And mytrans.BLNSHOWCUSTOMERPOINTS Then
                ' Three labelled rows from one UNION: previous = debits minus credits on or before
                ' the voucher date for every other invoice; current = debits on this invoice;
                ' adjusted = credits on this invoice. The date goes into the SQL as a dd/MMM/yyyy
                ' literal.
                rsprev.Open(" SELECT 'Prev Points' AS PARTICULARS, " &
                             "        SUM(DrPoint)-sUM(crpoINT) AS bALANCE " &
                            "      FROM [tblCCardLedger]  " &
                            "WHERE inVdATE <='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' " &
                           "AND INVID<>" & Val(txtVchNo.Tag) & " AND CUSTOMERid=" & Val(txtpartyName.Tag) &
                       " Union  " &
                         "SELECT 'Cur  Points' AS PARTICULARS, " &
                         "        SUM(DrPoint)    AS bALANCE " &
                              "   FROM [tblCCardLedger]  " &
                             "WHERE inVdATE ='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' " &
                           "AND INVID=" & Val(txtVchNo.Tag) & " AND CUSTOMERid=" & Val(txtpartyName.Tag) &
                      " Union    " &
                          "SELECT 'AdjstdPoints' AS PARTICULARS, " &
                          "        sUM(crpoINT)  AS bALANCE  " &
                           "    FROM [tblCCardLedger]  " &
                            "WHERE inVdATE ='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' " &
                           "AND INVID=" & Val(txtVchNo.Tag) & " AND CUSTOMERid=" & Val(txtpartyName.Tag))
                ' Rows are matched by label rather than position, so their order does not matter,
                ' and a label that never appears leaves its value at 0.
                While Not rsprev.eof

                    ' Both sides are upper-cased, so the database's casing is irrelevant, but the
                    ' double space in "Cur  Points" must still match exactly.
                    Select Case rsprev("pARTICULARS").ToUpper()
                        Case "Prev Points".ToUpper()
                            PrevPoint = Val(rsprev("BALANCE"))
                        Case "Cur  Points".ToUpper()
                            CurPoint = Val(rsprev("BALANCE"))
                        Case "AdjstdPoints".ToUpper()
                            adjstdPoint = Val(rsprev("BALANCE"))
                    End Select
                    rsprev.MoveNext()
                End While
                ' Balance = previous + current - adjusted; for example 120 + 30 - 50 gives 100,
                ' formatted with the application's amount format.
                GetCustomerPoints = "Prev   Points :" & Format(Val(PrevPoint), DCSApp.GBizAmt) & vbCrLf & "Cur    Points :" & Format(Val(CurPoint), DCSApp.GBizAmt) & vbCrLf & "AdjustdPoints :" & Format(Val(adjstdPoint), DCSApp.GBizAmt) & vbCrLf & "BalancePoints :" & Format(Val(PrevPoint + CurPoint - adjstdPoint), DCSApp.GBizAmt)
            Else
                GetCustomerPoints = ""
            End If
        Catch ex As Exception
            ' A failure returns the same empty string as a non-qualifying customer, so callers
            ' cannot tell the two apart.
            GetCustomerPoints = ""
        End Try
    End Function

    ''' <summary>
    ''' Resets print row K to placeholder text so the row prints as blank. SlNo gets "." instead of
    ''' spaces.
    ''' </summary>
    Private Sub fILLpRINTsUBfUN(GOBJPRINT As mdlMain.objPrint, K As Long)
        Try

            GOBJPRINT.ScheduleNo(K) = "  "
            GOBJPRINT.Mnf(K) = "  "
            GOBJPRINT.SlNo(K) = "."
            GOBJPRINT.ItemCode(K) = "  "
            GOBJPRINT.HSNCode(K) = ""
            GOBJPRINT.BatchCode(K) = "  "
            GOBJPRINT.Expiry(K) = "  "
            GOBJPRINT.MRP(K) = "  "
            GOBJPRINT.Rate(K) = "  "
            GOBJPRINT.RateINC(K) = " "
            GOBJPRINT.ARate(K) = " "
            GOBJPRINT.Qty(K) = "  "
            GOBJPRINT.FreeQty(K) = "  "
            GOBJPRINT.ISavings(K) = "  "
            GOBJPRINT.UNIT(K) = "  "
            GOBJPRINT.SGSTAmt(K) = "  "
            GOBJPRINT.CGSTAmt(K) = "  "
            GOBJPRINT.IGSTAmt(K) = "  "
            GOBJPRINT.CGSTPer(K) = "  "
            GOBJPRINT.SGSTPer(K) = "  "
            GOBJPRINT.IGSTPer(K) = "  "
            GOBJPRINT.ItemNameUnicode(K) = "  "
            GOBJPRINT.ItemCodeunicode(K) = "  "
            GOBJPRINT.GrossVal(K) = "  "
            ' Not indexed by K, so blanking any single row also zeroes this total for the whole
            ' print object.
            GOBJPRINT.GrossAmountInc = 0
            GOBJPRINT.ItemDiscAmt(K) = "  "
            GOBJPRINT.DiscAmt(K) = "  "
            GOBJPRINT.NetVal(K) = "  "
            GOBJPRINT.TaxAmt(K) = "  "
            GOBJPRINT.TaxPer(K) = "  "
            GOBJPRINT.ItemDiscAmt(K) = "  "
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cuts the name into IntChars-wide pieces, trims each piece and joins them with "£". For
    ''' example, "ABCDEFGH" with width 4 becomes "ABCD£EFGH". A width of 0 returns the name
    ''' unchanged.
    ''' </summary>
    Private Function GetItemNameSplit(Itemname As String, IntChars As Integer)
        On Error GoTo L0
        Dim StrItems As String = ""
        Dim remain As Long = 0
        If IntChars = 0 Then
            GetItemNameSplit = Itemname
            Exit Function
        End If
        ' The remainder is only computed when the name is longer than the width; shorter names are
        ' returned whole below.
        If IntChars < Len(Itemname) Then
            remain = Len(Itemname) Mod IntChars
        End If

        ' Turns the remainder into a 0/1 flag that adds one extra pass for a partial final piece.
        If remain > 0 Then remain = 1
        Dim curChar As Long = 1
        If IntChars Then
            If Len(Itemname) > IntChars Then
                For i As Integer = 1 To (Len(Itemname) / IntChars) + remain
                    StrItems = StrItems & "£" & (Trim(Mid(Itemname, curChar, IntChars)))
                    ' Moves to the start of the next piece: after pass 1 with width 4, reading
                    ' resumes at character 5.
                    curChar = i * IntChars + 1
                Next

            Else
                StrItems = Itemname
            End If
        Else
            StrItems = Replace(Itemname, ",", "£")
        End If
        ' Every piece is prefixed with "£", so the leading separator is dropped here.
        If Mid(StrItems, 1, 1) = "£" Then
            StrItems = Mid(StrItems, 2)
        End If
        GetItemNameSplit = StrItems

        Exit Function
' Shows the error text and resumes at the statement after the one that failed.
L0:
        MsgBox(Err().Description, MsgBoxStyle.Exclamation)
        Resume Next
    End Function
    ''' <summary>
    ''' Normalises serial-number text before chunking. " :" and CR both become ", " and LF is
    ''' removed, so "A :1" followed by CRLF and "B" turns into "A, 1, B". It then cuts the text into
    ''' IntChars-wide pieces joined by "£", like GetItemNameSplit, but keeps the leading "£". A
    ''' width of 0 turns each comma into "£" instead.
    ''' </summary>
    Public Function GetSerialNumbers(StrSerialNoDescription As String, IntChars As Integer) As String
        On Error GoTo L0
        StrSerialNoDescription = Replace(StrSerialNoDescription, " :", ", ")
        StrSerialNoDescription = Replace(StrSerialNoDescription, vbCr, ", ")
        StrSerialNoDescription = Replace(StrSerialNoDescription, vbLf, "")
        Dim StrItems As String = ""
        Dim i As Long
        Dim remain As Long = 0
        If IntChars <> 0 AndAlso IntChars < Len(StrSerialNoDescription) Then
            remain = Len(StrSerialNoDescription) Mod IntChars
        End If

        If remain > 0 Then remain = 1
        Dim curChar As Long = 1

        If IntChars Then
            If Len(StrSerialNoDescription) > IntChars Then
                For i = 1 To (Len(StrSerialNoDescription) / IntChars) + remain
                    StrItems = StrItems & "£" & (Trim(Mid(StrSerialNoDescription, curChar, IntChars)))
                    curChar = i * IntChars + 1
                Next
            Else
                StrItems = StrSerialNoDescription

            End If
        Else
            StrItems = Replace(StrSerialNoDescription, ",", "£")
        End If

        GetSerialNumbers = StrItems
        GetSerialNumbers = Replace(StrItems, vbCr, "£")
        Return Replace(StrItems, vbLf, "")
' Reached only on an error, because Return exits first. After the message, the function returns
' whatever was last assigned to its name, or Nothing.
L0:
        MsgBox(Err().Description, MsgBoxStyle.Exclamation)
    End Function
    ''' <summary>
    ''' Splits text on CR: the first line goes to address1, the second to address2, and every later
    ''' line is appended to address3 followed by a space. Always returns 0.
    ''' </summary>
    Private Function splitStrToThree(StringVal As String, address1 As String, address2 As String, address3 As String)
        Try
            Dim myvar() As String
            Dim intI As Long
            myvar = Split(StringVal, vbCr)
            For intI = 0 To UBound(myvar)
                If intI = 0 Then
                    address1 = myvar(intI)
                ElseIf intI = 1 Then
                    ' In CRLF text, every piece after the first starts with the LF left behind by
                    ' the split, so it is stripped. For example, "A", CRLF, "B", CRLF, "C" gives
                    ' "A", "B" and "C ".
                    address2 = Replace(myvar(intI), vbLf, "")
                Else

                    address3 = address3 & "" & Replace(myvar(intI), vbLf, "") & " "
                End If
            Next
        Catch ex As Exception

        End Try
        splitStrToThree = 0
    End Function

    Private Sub btnAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccounts.Click
        AccountsPostingAsync()
    End Sub

    Private Sub btnMyreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyreport.Click

        ' A CounterID of 0 means no counter is open, and the closing report is refused.
        If DCSApp.CounterID = 0 Then
            MsgBox("Counter is closed.Kindly open the counter and try again ")
            Exit Sub
        End If

        Try
            Cursor = Cursors.WaitCursor
            ' The voucher type, its connected return type and the voucher date are handed to the
            ' closing form before it is shown modally. The cursor is reset on both the normal and
            ' the error path.
            frmCounterClosing.MVchTypeID = mytrans.MVchTypeID
            frmCounterClosing.MConnectingVchTypeID = mytrans.returnvchtypeID
            frmCounterClosing.mvchdate = dtpVchDate.Value
            frmCounterClosing.ShowDialog()
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            Cursor = Cursors.WaitCursor
            panelHold.Visible = True
            panelHold.BringToFront()
            panelHold.BackColor = My.Settings.MyContrastColor
            ' Centres the panel on the form; a 1000-wide form with a 400-wide panel gives Left =
            ' 300.
            panelHold.Left = (Width - panelHold.Width) / 2
            panelHold.Top = (Height - panelHold.Height) / 2
            ' Adds the current voucher type to the combo, with its id as item data.
            cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, "", -1)
            Cursor = Cursors.Default
        Catch ex As Exception
            ' Other exceptions are swallowed after the cursor is restored.
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The Delete key removes the selected scheme's tblReportXML row, keyed by its item data, after
    ''' a Yes answer. The database row is deleted before the list entry, so the list only shrinks if
    ''' the delete did not throw.
    ''' </summary>
    Private Sub cmbPrintScheme1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPrintScheme1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If MsgBox("Do you want to remove this print scheme", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex))
                    cmbPrintScheme1.Items.RemoveAt(cmbPrintScheme1.SelectedIndex)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as the first scheme combo, applied to the second; errors, including having no
    ''' selection, are swallowed.
    ''' </summary>
    Private Sub cmbPrintScheme2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPrintScheme2.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If MsgBox("Do you want to remove this print scheme", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme2.ItemData(cmbPrintScheme2.SelectedIndex))
                    cmbPrintScheme2.Items.RemoveAt(cmbPrintScheme2.SelectedIndex)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does nothing unless a second monitor exists. It places the form one pixel inside the last
    ''' screen's corner. The type is compared in upper case, so case does not matter, and unknown
    ''' types are ignored.
    ''' </summary>
    Private Sub ShowSecondScreen(ShowType As String)
        If UBound(Screen.AllScreens) > 0 Then


            If ShowType.ToUpper = "BILL" Then
                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.TabControl1.SelectedIndex = 0
                frmSecondScreen.lblBalance.Text = lblBalance.Text
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                ' The displayed discount is the sum of both discount boxes; for example 10 + 5.5
                ' shows 15.5.
                frmSecondScreen.lblDiscountTotal.Text = Val(txtCashDiscount.Text.ToString) + Val(txtDiscAmount.Text.ToString)
                frmSecondScreen.lblBalance.Text = lblBalance.Text
                frmSecondScreen.lblItemTotal.Text = dgvItem.RowCount - 1
                frmSecondScreen.lblQtyTotal.Text = dgv.GetValue(1)
                ' Strips the label prefix so only the points text appears.
                frmSecondScreen.txtCustomerPoints.Text = lblCustomerPoints.Text.ToString().Replace("Customer Points :", "")
                Dim no As New DcsDll.NoConversion
                ' Converts the balance amount to words using the configured major and minor
                ' currency names.
                frmSecondScreen.lblInwords.Text = no.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
                frmSecondScreen.DGVItem.Rows.Clear()
                ' Rebuilds the item grid from scratch. Five values are copied in a fixed order, so
                ' the second screen's columns must follow the same order.
                For i As Integer = 0 To dgvItem.Rows.Count - 1
                    Dim valArray As String() = New String() {dgvItem("ItemName", i).Value, dgvItem("Qty", i).Value,
                                           dgvItem("Rate", i).Value, dgvItem("DiscAmount", i).Value,
                                           dgvItem("NetAmount", i).Value}
                    frmSecondScreen.DGVItem.Rows.Add(valArray)

                Next

            ElseIf ShowType.ToUpper = "CLEAR" Then

                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.DGVItem.Rows.Clear()
                frmSecondScreen.lblBalance.Text = "0"
                frmSecondScreen.lblInwords.Text = "0"
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                ' Clear and open both show tab 2, and closed shows tab 1.
                frmSecondScreen.TabControl1.SelectedIndex = 2

            ElseIf ShowType.ToUpper = "CLOSED" Then

                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.DGVItem.Rows.Clear()
                frmSecondScreen.lblBalance.Text = "0"

                frmSecondScreen.lblInwords.Text = "0"
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                frmSecondScreen.TabControl1.SelectedIndex = 1
            ElseIf ShowType.ToUpper = "OPEN" Then

                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.DGVItem.Rows.Clear()
                frmSecondScreen.lblBalance.Text = "0"

                frmSecondScreen.lblInwords.Text = "0"
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                frmSecondScreen.TabControl1.SelectedIndex = 2
            End If
        End If

    End Sub


    Private Sub btnItemEdit_Click(sender As Object, e As EventArgs) Handles btnItemEdit.Click
        Try
            ' Stops when the grid has no rows.
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub
            If dgvSubMenu.CurrentRow.Cells(1).Value.ToString Is Nothing Then Exit Sub
            Dim MItemStockID As Long
            MItemStockID = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            ' Maps the row's stock id to its item id through vwstockqty before opening the item
            ' master for that item.
            Dim itemid = GetTableValue("vwstockqty", "ItemID", "where ItemStockID=" & MItemStockID)
            LoadForm("ITEMMASTER", True, itemid, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

End Class
