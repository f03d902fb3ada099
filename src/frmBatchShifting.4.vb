' Resets and drives a batch-shifting voucher form. clearControl empties the item, old and new
' rate, barcode and batch fields, sets the date and time from the application date, and then calls
' fillVchNo to fetch a voucher number and enable the number boxes according to the numbering mode.
' The previous and next buttons go through UPDOWNINVOICES, which moves between vouchers of the
' same type in AutoNum order and reopens one through LoadWindow. Other buttons open related forms
' through LoadForm, using the ItemStockID held in the first cell of the selected grid row. All of
' these read the shared mytrans settings and StrMastertableName.
Imports InventoryBiz.mdlMain

Imports System.Data.SqlClient
Imports InventoryBiz.mdlVouchertype

Partial Public Class frmBatchShifting
    Inherits System.Windows.Forms.Form

    Private Sub clearControl()


        hideallpanels()

        ' Numbering mode 0 or below locks the number and prefix boxes, and modes 1 and 2 unlock
        ' them. Any other value leaves their enabled state unchanged.
        If mytrans.Numberingmode <= 0 Then

            txtVchNo.Enabled = False
            txtvchnoPrefix.Enabled = False
        ElseIf mytrans.Numberingmode = 1 Then

            txtVchNo.Enabled = True
            txtvchnoPrefix.Enabled = True
        ElseIf mytrans.Numberingmode = 2 Then

            txtVchNo.Enabled = True
            txtvchnoPrefix.Enabled = True
        End If
        ' Formatting to dd/MMM/yyyy and converting back drops the time part of the application
        ' date.
        dtpVchDate.Value = CDate(Format(DCSApp.AppDate, "dd/MMM/yyyy"))

        txtRefNo.Text = ""
        txtItemName.Text = ""
        txtNarration.Text = ""
        txtVchNo.Text = ""


        ' The Tag holds the loaded voucher's InvID, and 0 marks a new voucher. UPDOWNINVOICES
        ' reads this value to find where to navigate from.
        txtVchNo.Tag = 0
        txtVchNo.Text = ""

        ' Negative defaults are clamped to 0 before the staff combo selects the default.
        If mytrans.DEFSALESMANID < 0 Then
            mytrans.DEFSALESMANID = 0
        End If
        cmbStaff.SelectItem(mytrans.DEFSALESMANID)
        If mytrans.intDEFMOPID < 0 Then
            mytrans.intDEFMOPID = 0
        End If

        ' Joins the application date with the current hour and minute. Minutes are not
        ' zero-padded, so 9:05 is built as "9:5".
        dtpVchTime.Value = CDate(Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString)
        cmbStaff.Enabled = Not mytrans.BLNLOCKSALESMAN
        If cmbCostCentre.Items.Count > 0 Then
            cmbCostCentre.SelectedIndex = 0
        End If

        ' fillVchNo runs after the number box is cleared, so the number it fetches replaces the
        ' empty text.
        fillVchNo()

        ' Focus setting 1 targets the date picker and 3 targets the search box, each only when
        ' that control is enabled and visible. Setting 2 moves no focus.
        If mytrans.IntdefaultFocusColumnID = 1 Then
            If dtpVchDate.Enabled = True And dtpVchDate.Visible = True Then dtpVchDate.Focus()
        ElseIf (mytrans.IntdefaultFocusColumnID = 2) Then
        ElseIf (mytrans.IntdefaultFocusColumnID = 3) Then
            If txtSearch.Enabled = True And txtSearch.Visible = True Then txtSearch.Focus()
        End If
        txtSearch.Text = ""
        txtSearch.Tag = ""
        txtItemName.Text = ""
        txtBatchCode.Text = ""

        txtOldMRP.Text = ""
        txtPrate.Text = ""
        txtCrate.Text = ""

        txtSRate1.Text = ""
        txtSRate2.Text = ""
        txtSRate3.Text = ""
        txtSRate4.Text = ""
        txtSRate5.Text = ""
        lblOldBarcode.Tag = ""
        txtOldBarcode.Text = ""

        txtOldMRP.Text = ""
        txtOldPrate.Text = ""
        txtOldCrate.Text = ""


        txtOldSRate1.Text = ""
        txtOldSRate2.Text = ""
        txtOldSRate3.Text = ""
        txtOldSRate4.Text = ""
        txtOldSRate5.Text = ""
        txtItemName.Tag = ""

        cmbUnit.Items.Clear()

        txtOldBarcode.Tag = ""
        txtBatchCode.Tag = ""
    End Sub
    Private Sub fillVchNo()
        Try
            If StrMastertableName = "" Then Exit Sub
            ' Only modes 1 or below fetch a number. In mode 2 the box keeps whatever text it
            ' already holds.
            If mytrans.Numberingmode <= 1 Then
                ' The number comes from GetMaxID over AutoNum, filtered to this voucher type and
                ' to AutoNum values below 99999999999999.
                txtVchNo.Text = GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", "")
            End If
            If Val(txtVchNo.Text) = 1 Then

            End If

            If mytrans.Numberingmode <= 0 Then

                txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
            ElseIf mytrans.Numberingmode = 1 Then

                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            ElseIf mytrans.Numberingmode = 2 Then

                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            End If


            ' The prefix is copied from mytrans in every numbering mode.
            txtvchnoPrefix.Text = mytrans.Prefix.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try
    End Sub
    Private Sub btnsettings_Click(sender As Object, e As EventArgs) Handles btnsettings.Click
        ' Opens the voucher-type settings for this form's voucher type ID.
        LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")

    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        ' When the today-only flag is set, the search is narrowed to invoices dated on the
        ' application date and entered on this counter.
        ShowSearch(Me, "", mytrans.MVchType, mytrans.MVchTypeID, "", IIf(mytrans.blnSearchButtonDisplayTodaysEntryOnly = True, " and InvDate='" & Format(DCSApp.AppDate, "dd/MMM/yyyy") & "' and counterID=" & DCSApp.CounterID, ""), DateTime.MinValue, DateTime.MinValue)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        UPDOWNINVOICES(False)
    End Sub
    Private Sub UPDOWNINVOICES(ByVal BLNUP As Boolean)
        Try
            If mytrans.BlnEditMode = True Then

            End If
            Dim mychk As New sqlControl
            Dim currentid As Long
            ' A Tag of 0 means a new voucher, so navigation starts from the highest InvID of this
            ' voucher type.
            currentid = Val(txtVchNo.Tag)
            If currentid = 0 Then currentid = GetMaxID(StrMastertableName, "InvID", " vchtypeID=" & mytrans.MVchTypeID, "")

            Dim currentnum As Long
            ' Navigation is ordered by AutoNum rather than InvID, so the current voucher's AutoNum
            ' is looked up first.
            currentnum = Val(GetTableValue(StrMastertableName, "AutoNUm", "where INvID=" & currentid))

            If BLNUP = True Then


                ' Moving up takes the smallest AutoNum above the current one. With AutoNums 3, 5
                ' and 8 and a current value of 5, voucher 8 is loaded.
                mychk.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm>" & currentnum & " order by AutoNUm asc ")
            Else

                ' Moving down takes the largest AutoNum below the current one, so 5 leads to 3.
                ' From 3 nothing is lower, and the query that follows wraps to the highest
                ' AutoNum, 8.
                mychk.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm< " & currentnum & " order by AutoNUm desc")
                If mychk.eof Then
                    mychk.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " order by AutoNUm Desc ")
                End If
            End If

            ' With no row found, a blank new voucher is loaded. Because moving down wraps around,
            ' this happens going down only when the type has no vouchers at all.
            If Not mychk.eof Then
                LoadWindow(mytrans.MVchType, True, mychk("InvID"), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            Else
                NotifyIcon(mytrans.MVchType, "No higher bills found. Loading new bill", 5000)
                LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        UPDOWNINVOICES(True)

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        LoadForm("EDIT WINDOW", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try

            LoadForm("ITEMMASTER", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try
    End Sub
    Private Sub btnItemEdit_Click(sender As Object, e As EventArgs) Handles btnItemEdit.Click
        Try
            ' An empty grid or an empty selection aborts without opening anything.
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub

            If dgvSubMenu.CurrentRow.Cells(1).Value.ToString Is Nothing Then Exit Sub

            Dim mytag As Long
            ' Cell 0 holds an ItemStockID, which is mapped to its ItemID through vwstockqty before
            ' the item master opens in edit mode.
            mytag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            Dim ItemID As Object
            ItemID = GetTableValue("vwstockqty", "ItemID", "where ItemStockID=" & mytag)

            LoadForm("ITEMMASTER", True, ItemID, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Exit Sub
        End Try
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Try
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub
            Dim mytag As Integer
            ' The selected row's ItemStockID is resolved to its ItemID through tblItemStock for
            ' the item analysis form.
            mytag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            Dim MyItemGroupID As Integer
            MyItemGroupID = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & mytag)
            Dim MyItemID As Integer
            MyItemID = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & mytag)
            LoadForm("ITEMANALYSIS", True, MyItemID, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "BatchShifting", 0, "")
        Catch ex As Exception
            ' Errors here are swallowed without any message.
            Exit Sub
        End Try
    End Sub

    Private Sub btnBatchCreate_Click(sender As Object, e As EventArgs) Handles btnBatchCreate.Click
        Try
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub
            Dim mytag As Integer
            mytag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            Dim MyItemGroupID As Integer
            MyItemGroupID = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & mytag)
            Dim MyItemID As Integer
            MyItemID = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & mytag)
            ' The batch form is prepared with the stock row's group ID and item ID, then shown
            ' modally, so this handler waits until it closes.
            frmItemBatch.Loadwindow(True, Val(MyItemGroupID), MyItemID)
            frmItemBatch.ShowDialog()
            frmItemBatch.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
    End Sub

    Private Sub frmtransaction_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The search panel spans from 55% of the form height down for 38% of it. For example, a
        ' height of 800 gives a top of 440 and a panel height of 304.
        panelsearch.Top = Me.Height * 0.55
        panelsearch.Width = Me.Width - 30
        panelsearch.Height = Me.Height * 0.38
        panelsearch.Left = 10
    End Sub

    Private Sub dgvSubMenu_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSubMenu.CellDoubleClick
        Try
            ' Copies column 1 of the double-clicked row into the search box, then sends Enter to
            ' it so the box's own key handling processes the value. Any error is ignored.
            txtSearch.Text = dgvSubMenu.Rows(e.RowIndex).Cells(1).Value.ToString
            ShowSubWindow(txtSearch.Text)

            txtSearch.Focus()
            SendKeys.Send("{ENTER}")
        Catch ex As Exception

        End Try
    End Sub


#Region "Common Functions"
    Public Function FormatSQL(ByVal StrField As String) As Object
        ' Returns the text unchanged.
        Return StrField
    End Function
    Public Function ReportParameter(ByVal Name As String, ByVal Value As String) As Microsoft.Reporting.WinForms.ReportParameter

        ' Blank names and values are replaced with a single space before the report parameter is
        ' built.
        If Value = "" Then Value = " "
        If Name = "" Then Name = " "
        Return New Microsoft.Reporting.WinForms.ReportParameter(Name, Value)
    End Function
    ''' <summary>
    ''' Function used to format a value to no of decimal places given in company setting
    ''' </summary>
    Public Function FormatAmt(ByVal myValue As Double, ByVal MyFormat As String) As String
        Try
            ' The number of decimals comes from DCSApp.Gdecimal. For example, with 2 decimals,
            ' 3.456 becomes "3.46". If formatting fails, the raw value is returned as text.
            Return Format(Val(myValue), "f" & DCSApp.Gdecimal.ToString & "")
        Catch ex As Exception
            Return myValue
        End Try
    End Function
    Private Sub DtpEffectiveDate_KeyDown(sender As Object, e As KeyEventArgs)
        ' Key handling is delegated to the shared KeyDownCode routine.
        KeyDownCode(e)

    End Sub
#End Region

End Class
