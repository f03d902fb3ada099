' Builds a cash-counter voucher screen that collects the day's counter-mode sales and return bills
' so they can be settled against cash, card, wallet and other amounts. LoadWindow is the entry
' point. In edit mode it reads one tblCashPaymentCounter row and reloads the bills whose ids that
' row stores; otherwise it resets the fields, takes the next id and lists unpaid bills for the
' selected cost centre. SetWindow stores the voucher type in mytrans, loads print-scheme and
' ledger combos, and controls the date picker's permission. The Load handler styles the grids and
' builds the fixed columns of dvgSelectedBill, and Previous/Next walk tblCashPaymentCounter by
' InvId and call LoadWindow again.
Imports Microsoft.Reporting.WinForms

Partial Public Class frmCashCounter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnedit picks the path: True reloads voucher refID, False starts a new voucher and ignores
    ''' refID. VchTypeID and ParentVchID are only copied into the M* fields here. The function
    ''' returns True on both the normal and the exception path.
    ''' </summary>
    Public Function LoadWindow(ByVal blnedit As Boolean, Optional ByVal refID As Long = 0, Optional ByVal VchTypeID As Long = 0, Optional ByVal ParentVchID As Long = 0) As Boolean
        Dim rste As sqlControl = New sqlControl
        Try

            ' The text in mytrans.strPrimaryCCIDS is appended straight after "where 1=1", so it
            ' must be empty or begin with its own " and ..." clause.
            mdlMain.loadcontrol(Me.cboCostCentre, "select CCID,CCName from tblCostCentre where 1=1" & mytrans.strPrimaryCCIDS & " Order by CCName", False, False, False, False)
            mdlMain.loadcontrol(Me.cboSalesMan, "select EmpId ,Name from tblemployee where 1=1  Order by Name", False, False, False, False)
            Dim strCCID As String = ""
            ' The filter is built from the combo's selection right after the reload, before the
            ' new-voucher branch sets SelectedIndex to 0. Only that branch passes it on, to
            ' GetPendingBills.
            If cboCostCentre.Text <> "" Then strCCID = " and Tblsales.CCID = " & cboCostCentre.ItemData(cboCostCentre.SelectedIndex) & " "

            MVchType = "CashCounter"
            MVchTypeID = VchTypeID
            MParentVchTypeID = ParentVchID
            MblnEditMode = blnedit
            If MblnEditMode = True Then
                rste.Open(" Select * from tblCashPaymentCounter where InvId =" & refID)
                If Not rste.eof Then
                    dtpVchDate.Value = rste("Invdate")
                    txtVchNo.Text = rste("InvNo")
                    txtVchNo.Tag = rste("InvId")
                    ' SelectItem receives the stored id, so the matching combo entry is chosen by
                    ' id rather than by text.
                    cboSalesMan.SelectItem(CInt(Val(rste("StaffID"))))
                    cboCostCentre.SelectItem(CInt(Val(rste("CCID"))))
                    ' Val reduces the stored value to a number before it becomes text, e.g. 125.50
                    ' shows as "125.5".
                    txtCashAmount.Text = Val(rste("CashAmount"))
                    txtCardAmount.Text = Val(rste("CardAmount"))
                    txtbalance.Text = Val(rste("CreditAmount"))
                    txtSalesTotal.Text = Val(rste("SalesTotal"))
                    txtReturnTotal.Text = Val(rste("ReturnTotal"))
                    txtDiscountAmount.Text = Val(rste("DiscountAmount"))
                    txtWalletAmount.Text = Val(rste("WalletAmount"))
                    txtOtherPayment.Text = Val(rste("OtherPayments"))
                    txtrefNo.Text = rste("refNo")
                    ' InvIds is stored as a comma list that may carry quotes. With "'12','x',15",
                    ' Replace gives "12,x,15" and ToIdList gives "12,15", so only numeric ids
                    ' reach the IN list below.
                    Dim StrInvIds As String = ToIdList(Replace(rste("InvIds"), "'", ""))
                    ' An empty list skips the reload entirely, so no "in ()" clause is ever sent.
                    If StrInvIds <> "" Then
                        GetBilledInvs(" And tblsales.Invid in (" & StrInvIds & ") ")
                    End If

                End If
            Else
                ' The formatted date string is converted back to a Date when assigned to Value.
                dtpVchDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
                txtBillNo.Text = ""
                txtBillNo.Tag = 0
                cboSalesMan.SelectedIndex = 0
                cboCostCentre.SelectedIndex = 0
                txtCashAmount.Text = 0
                txtCardAmount.Text = 0
                txtbalance.Text = 0
                txtSalesTotal.Text = 0
                txtReturnTotal.Text = 0
                txtDiscountAmount.Text = 0
                txtWalletAmount.Text = 0
                txtOtherPayment.Text = 0
                lblTotalAmount.Text = 0
                txtrefNo.Text = ""
                ' Text and Tag both take the next id. Tag is what UPDOWNINVOICES reads as the
                ' current voucher id.
                txtVchNo.Text = GetMaxID("tblCashPaymentCounter", "InvId", "", "")
                txtVchNo.Tag = GetMaxID("tblCashPaymentCounter", "InvId", "", "")
                txtVchNo.Enabled = False
                cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
                cmbPrintScheme1.Enabled = Not mytrans.BLNLOCKPRINT
                cmbPrintScheme2.SelectItem(mytrans.IntPRINTSCHID2)
                cmbPrintScheme2.Enabled = Not mytrans.BLNLOCKPRINT2
                ' Only the first print scheme is shown on a new voucher.
                cmbPrintScheme2.Visible = False

                ' A new voucher starts from the bills not yet marked as cash paid.
                GetPendingBills(strCCID)
            End If

            txtBillNo.Focus()
            LoadWindow = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            LoadWindow = True

        End Try
    End Function


    ''' <summary>
    ''' F1 jumps to the bill number, F2 to the cash amount and Esc closes the form. Keys typed
    ''' inside child controls reach this handler only when the form's KeyPreview is on, and any
    ''' error is swallowed.
    ''' </summary>
    Private Sub frmCashCounter_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F1 Then
                txtBillNo.Focus()

            ElseIf e.KeyCode = Keys.F2 Then
                txtCashAmount.Focus()
            ElseIf e.KeyCode = Keys.Escape Then
                btnClose_Click(Nothing, Nothing)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub frmCashCounter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mylanguage As mylanguage
        Try
            ' Centres the form in the MDI parent's client area and lifts it 30 pixels. For
            ' example, a 1000-wide parent and a 600-wide form give a left edge of 200.
            Me.SetBounds((frmMDIParent.ClientSize.Width - Me.Width) / 2, ((frmMDIParent.ClientSize.Height - Me.Height) / 2) - 30, Me.Width, Me.Height)

            MdiParent = frmMDIParent
            Icon = frmMDIParent.Icon
            Dim WindowStyle As WindowStyles = New WindowStyles
            WindowStyle.GridDefaultsStyle2(dgvSales)
            WindowStyle.GridDefaultsStyle2(dvgSelectedBill)
            WindowStyle.GridDefaultsStyle2(dgvreturn)
            txtCashAmount.Font = New Font("Tahoma", 30, FontStyle.Bold)
            lblTotalAmount.Font = New Font("Tahoma", 17, FontStyle.Bold)
            txtCashAmount.Font = New Font("Tahoma", 30, FontStyle.Bold)
            txtCashAmount.MyFont = New Font("Tahoma", 17, FontStyle.Bold)
            txtbalance.Font = New Font("Tahoma", 17, FontStyle.Bold)
            GSales = 1
            txtBillNo.Focus()
        Catch ex As Exception
        End Try

        ' The language step runs in its own Try so its failures show a message, while the styling
        ' errors above are silent.
        mylanguage = New mylanguage
        Try
            mylanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' CreateHeader runs outside both Try blocks, so dvgSelectedBill gets its columns even if
        ' styling failed. It must run only once, since each call adds another set of columns.
        CreateHeader()
    End Sub

    Public Sub SetWindow(ByVal MVchTypeID)
        ' With Resume Next, any failing statement is skipped and setup continues with the next
        ' one, so the combos load as far as possible.
        On Error GoTo L0
        Me.Visible = False

        ' The type id is stored in mytrans before mytrans is passed to FillVchTypeClass.
        ' LoadWindow later reads the print settings and lock flags from mytrans.
        mytrans.MVchTypeID = MVchTypeID
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        txtVchNo.Enabled = False
        loadcontrol(Me.cmbPrintScheme1, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & " and ReportName ='DOS' order by ReportName", False, False, False, False)
        ' "<NONE>" is added before the report query runs, so it sits ahead of the loaded report
        ' entries.
        cmbPrintScheme2.AddItem("<NONE>", 0, 0, -1)
        loadcontrol(Me.cmbPrintScheme2, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & " and ReportName ='DOS' order by ReportName", False, True, False, False)

        loadcontrol(cmbCardLedger, "select lid,laliasname from tblledger where blnBank=1  order by laliasname", False, False, True, False)
        loadcontrol(cmbWalletsLedger, "select lid,laliasname from tblledger where blnWallet=1 and activestatus=1  order by laliasname", False, False, True, False)

        ' When no 'DOS' report exists for this voucher type, createDeaultPrint is called and the
        ' first scheme combo is queried again.
        If cmbPrintScheme1.Items.Count < 1 Then
            createDeaultPrint(mytrans.MVchTypeID)
            loadcontrol(Me.cmbPrintScheme1, "SELECT  ReportID, ReportName,isBarcode FROM tblReportXML where vchtypeID=" & mytrans.MVchTypeID & " and ReportName ='DOS' order by ReportName", False, False, False, False)
        End If
        ' The date can be changed only with the DateChange permission. The key is the type id
        ' followed by "Key", e.g. type 12 checks "12Key".
        dtpVchDate.Enabled = CheckUserPermission(UserActivity.DateChange, MVchTypeID & "Key", False, "")
        Exit Sub
L0:
        Resume Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blank strings are replaced by a single space for both name and value before the
    ''' Microsoft.Reporting ReportParameter is built.
    ''' </summary>
    Public Function ReportParameter(ByVal Name As String, ByVal Value As String) As ReportParameter

        If Value = "" Then Value = " "
        If Name = "" Then Name = " "
        ReportParameter = New ReportParameter(Name, Value)

    End Function
    ''' <summary>
    ''' Splits on commas, trims each part and keeps only parts that parse as Long, written back in
    ''' plain form. For example, " 7, 08 ,abc" becomes "7,8", and Nothing or empty input returns "".
    ''' </summary>
    Private Function ToIdList(ByVal strIds As String) As String
        If String.IsNullOrEmpty(strIds) Then Return ""
        Dim ids As New List(Of String)
        For Each strPart As String In strIds.Split(","c)
            Dim lngId As Long
            If Long.TryParse(strPart.Trim(), lngId) Then ids.Add(lngId.ToString())
        Next
        Return String.Join(",", ids)
    End Function

    ''' <summary>
    ''' Both ByRef outputs are cleared first, then filled from dvgSelectedBill columns 0 and 1 as
    ''' parallel comma lists.
    ''' </summary>
    Private Sub GetInvidsandInvNos(ByRef InvIds As String, ByRef InvNos As String)
        InvIds = "" : InvNos = ""
        Try
            ' The loop stops one row short of Count, which skips the grid's trailing new-row. With
            ' two bill rows plus that row, i runs 0 to 1 and ids 5 and 9 give "5,9".
            For i = 0 To dvgSelectedBill.Rows.Count - 2
                If InvIds = "" Then
                    InvIds = dvgSelectedBill(0, i).Value
                    InvNos = dvgSelectedBill(1, i).Value

                Else
                    InvIds = InvIds & "," & dvgSelectedBill(0, i).Value
                    InvNos = InvNos & "," & dvgSelectedBill(1, i).Value
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads bills already marked cash paid for the picked date. StrInvIds is a ready-made " And
    ''' ... in (...)" fragment that restricts them to one voucher's bills.
    ''' </summary>
    Private Sub GetBilledInvs(StrInvIds As String)
        Try
            ' DataSource is detached first so the Rows.Clear calls below act on unbound rows. A
            ' grid holding only its new-row (Count 1) is left alone.
            dgvSales.DataSource = Nothing
            dgvreturn.DataSource = Nothing
            dvgSelectedBill.DataSource = Nothing

            If dgvSales.Rows.Count >= 2 Then
                dgvSales.Rows.Clear()
            End If
            If dgvreturn.Rows.Count >= 2 Then
                dgvreturn.Rows.Clear()
            End If
            If dvgSelectedBill.Rows.Count >= 2 Then
                dvgSelectedBill.Rows.Clear()
            End If

            ' The sales list takes vouchers whose type has ParentId 1. invdate is compared with
            ' the picker's date as dd-MMM-yyyy text, so only that day's bills appear.
            loadcontrol(dgvSales, "Select  top 100 invid , InvNo , InvDate ,Party , MOP , UserNarration,tblsales.SystemName," &
                        "CashDiscount,Discount,ItemDiscounttotal,OtherExpense,BillAmt,LedgerId, tblsales.VchType  from tblsales,Tblvchtype   where tblsales.vchtypeId =Tblvchtype.vchtypeId and " &
                        " Tblvchtype.ParentId = 1 and  MOP ='Counter' and  Isnull(blnCashpaid,0) = 1 " & StrInvIds & "  and invdate = '" & Format(dtpVchDate.Value, "dd-MMM-yyyy") & "' and isnull(Cancelled,0) = 0   order  by tblsales.VchType", False, False, True, False)
            If dgvSales.ColumnCount <> 0 Then
                Dim chkSelect As New DataGridViewCheckBoxColumn()
                ' Inserting the checkbox at index 0 shifts every query column right by one.
                ' Columns 1 and 2 are therefore invid and InvNo, and the last two are LedgerId and
                ' VchType.
                dgvSales.Columns.Insert(0, chkSelect)
                chkSelect.Name = "chkSelect"
                chkSelect.HeaderText = "Select Bill"
                dgvSales.Columns(1).Visible = False
                dgvSales.Columns(2).Visible = False
                dgvSales.Columns(dgvSales.ColumnCount - 1).Visible = False
                dgvSales.Columns(dgvSales.ColumnCount - 2).Visible = False
            End If

            ' Returns use ParentId 3, and BillAmt is negated so a return of 250 lists as -250 next
            ' to sales.
            loadcontrol(dgvreturn, "Select  top 100 invid , InvNo , InvDate ,Party , MOP , UserNarration,tblsales.SystemName," &
                       "CashDiscount,Discount,ItemDiscounttotal,OtherExpense,(BillAmt*-1) as BillAmt,LedgerId, tblsales.VchType  from tblsales,Tblvchtype   where tblsales.vchtypeId =Tblvchtype.vchtypeId and " &
                       " Tblvchtype.ParentId = 3 and MOP ='Counter' and  Isnull(blnCashpaid,0) = 1 " & StrInvIds & "  and invdate = '" & Format(dtpVchDate.Value, "dd-MMM-yyyy") & "' and isnull(Cancelled,0) = 0   order  by tblsales.VchType", False, False, True, False)
            If dgvreturn.ColumnCount <> 0 Then
                Dim chkSelect As New DataGridViewCheckBoxColumn()
                dgvreturn.Columns.Insert(0, chkSelect)
                chkSelect.Name = "chkSelect1"
                chkSelect.HeaderText = "Select Bill"
                dgvreturn.Columns(1).Visible = False
                dgvreturn.Columns(2).Visible = False
                dgvreturn.Columns(dgvreturn.ColumnCount - 1).Visible = False
                dgvreturn.Columns(dgvreturn.ColumnCount - 2).Visible = False
            End If


            ' Every loaded row is ticked because these bills already belong to the saved voucher.
            ' Count - 2 skips the new-row.
            For nRowIndex = 0 To dgvSales.Rows.Count - 2
                dgvSales.Rows(nRowIndex).Cells(0).Value = True
            Next
            For nRowIndex = 0 To dgvreturn.Rows.Count - 2
                dgvreturn.Rows(nRowIndex).Cells(0).Value = True
            Next

            ' The paid-bills filter is passed on so the totals are built from the same cash-paid
            ' set shown in the grids.
            getAllSalesAndRetrun(" And Isnull(blnCashPaid,0) = 1 ")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Try
            UPDOWNINVOICES(True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Try
            UPDOWNINVOICES(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' BLNUP True moves to the next higher InvId, False to the next lower one. Only an unsaved new
    ''' voucher with a positive total asks for confirmation first.
    ''' </summary>
    Private Sub UPDOWNINVOICES(ByVal BLNUP As Boolean)
        Try

            If Not mytrans.BlnEditMode Then
                If Val(lblTotalAmount.Text) > 0 Then
                    If MsgBox("An unsaved voucher is pending. invoice navigation will clear the unsaved voucher. Do you want to proceed any way", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Dim rste As sqlControl = New sqlControl
            Dim code As Long = 0, strcode As Long = 0
            code = CLng(Val(txtVchNo.Tag))
            ' A Tag of 0 means there is no current id, so the next id from GetMaxID is used as the
            ' starting point.
            If code = 0 Then code = GetMaxID("tblCashPaymentCounter", "InvId", "", "")
            If BLNUP = True Then
                rste.Open("Select top 1 InvId from tblCashPaymentCounter where InVId >" & code & " order by INVID asc ")
            Else
                ' With ids 3, 5 and 8 and current 5, Previous loads 3 and Next loads 8. From 3,
                ' Previous finds nothing and falls back to the highest id, 8.
                rste.Open("Select top 1 InvId from tblCashPaymentCounter where INVid< " & code & " order by INVID desc")
                If rste.eof Then
                    rste.Open("Select top 1 InvId from tblCashPaymentCounter order by INVID Desc ")
                End If
            End If
            If Not rste.eof Then
                LoadWindow(True, rste("InvId"), mytrans.MVchTypeID, mytrans.MParentVchTypeID)
            Else
                NotifyIcon(mytrans.MVchType, "No higher bills found. Loading new bill", 5000)
                LoadWindow(False, 0, mytrans.MVchTypeID, mytrans.MParentVchTypeID)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Lists bills not yet marked cash paid for the picked date. StrCCID is an optional " and
    ''' Tblsales.CCID = n " fragment, and the grids hold at most 100 rows each.
    ''' </summary>
    Private Sub GetPendingBills(StrCCID As String)
        Try
            dgvSales.DataSource = Nothing
            dgvreturn.DataSource = Nothing
            If dgvSales.Rows.Count >= 2 Then
                dgvSales.Rows.Clear()
            End If
            If dgvreturn.Rows.Count >= 2 Then
                dgvreturn.Rows.Clear()
            End If
            If dvgSelectedBill.Rows.Count >= 2 Then
                dvgSelectedBill.Rows.Clear()
            End If
            loadcontrol(dgvSales, "Select  top 100 invid , InvNo , InvDate ,Party , MOP , UserNarration,tblsales.SystemName," &
                       "CashDiscount,Discount,ItemDiscounttotal,OtherExpense,BillAmt,LedgerId, tblsales.VchType  from tblsales,Tblvchtype   where tblsales.vchtypeId =Tblvchtype.vchtypeId and " &
                           " Tblvchtype.ParentId = 1 and  MOP ='Counter' and  Isnull(blnCashpaid,0) = 0 " & StrCCID & "  and invdate = '" & Format(dtpVchDate.Value, "dd-MMM-yyyy") & "' and isnull(Cancelled,0) = 0   order  by tblsales.VchType", False, False, True, False)

            If dgvSales.ColumnCount <> 0 Then
                Dim chkSelect As New DataGridViewCheckBoxColumn()
                dgvSales.Columns.Insert(0, chkSelect)
                chkSelect.Name = "chkSelect"
                chkSelect.HeaderText = "Select Bill"
                dgvSales.Columns(1).Visible = False
                dgvSales.Columns(2).Visible = False
                dgvSales.Columns(dgvSales.ColumnCount - 1).Visible = False
                dgvSales.Columns(dgvSales.ColumnCount - 2).Visible = False
            End If

            loadcontrol(dgvreturn, "Select  top 100 invid , InvNo , InvDate ,Party , MOP , UserNarration,tblsales.SystemName," &
                        "CashDiscount,Discount,ItemDiscounttotal,OtherExpense,(BillAmt*-1) as BillAmt ,LedgerId, tblsales.VchType  from tblsales,Tblvchtype   where tblsales.vchtypeId =Tblvchtype.vchtypeId and " &
                            " Tblvchtype.ParentId = 3 and MOP ='Counter' and  Isnull(blnCashpaid,0) = 0 " & StrCCID & "  and invdate = '" & Format(dtpVchDate.Value, "dd-MMM-yyyy") & "' and isnull(Cancelled,0) = 0   order  by tblsales.VchType", False, False, True, False)

            ' Unlike GetBilledInvs, the checkboxes are left unticked here, so the user chooses
            ' which pending bills to settle.
            If dgvreturn.ColumnCount <> 0 Then
                Dim chkSelect1 As New DataGridViewCheckBoxColumn()
                dgvreturn.Columns.Insert(0, chkSelect1)
                chkSelect1.Name = "chkSelect1"
                chkSelect1.HeaderText = "Select Bill"
                dgvreturn.Columns(1).Visible = False
                dgvreturn.Columns(2).Visible = False
                dgvreturn.Columns(dgvreturn.ColumnCount - 1).Visible = False
                dgvreturn.Columns(dgvreturn.ColumnCount - 2).Visible = False
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' The fourteen columns follow the order of the bill queries' fields. InvId, LedgerId and
    ''' Vchtype are hidden, matching what the bill grids hide.
    ''' </summary>
    Private Sub CreateHeader()
        CreateColum("InvId")
        CreateColum("InvNo")
        CreateColum("InvDate")
        CreateColum("Party")
        CreateColum("MOP")
        CreateColum("UserNarration")
        CreateColum("SystemName")
        CreateColum("CashDiscount")
        CreateColum("discount")
        CreateColum("ItemDiscount")
        CreateColum("OtherExpense")
        CreateColum("BillAmount")
        CreateColum("LedgerId")
        CreateColum("Vchtype")
        dvgSelectedBill.Columns(0).Visible = False
        dvgSelectedBill.Columns(dvgSelectedBill.ColumnCount - 1).Visible = False
        dvgSelectedBill.Columns(dvgSelectedBill.ColumnCount - 2).Visible = False

    End Sub
    ''' <summary>
    ''' Name, header and DataPropertyName all take strName, so a bound source must expose a field
    ''' with exactly that name. Sorting is turned off so the row order stays as added.
    ''' </summary>
    Private Sub CreateColum(ByVal strName As String)
        Dim tbColumn As New DataGridViewTextBoxColumn
        tbColumn.HeaderText = strName
        tbColumn.DataPropertyName = strName
        tbColumn.HeaderText = strName
        tbColumn.Name = strName
        tbColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        dvgSelectedBill.Columns.Add(tbColumn)
    End Sub


End Class
