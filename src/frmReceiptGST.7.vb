' Code behind a receipt voucher form: it fills the ledger lookup grid and its search-type list,
' loads autocomplete lists, resets the form to a blank voucher, assigns the next voucher number
' and steps between saved vouchers. Most behaviour is driven by the shared mytrans settings
' (numbering mode, default payment mode, locks, default focus and the stored smart-search query)
' and by StrMastertableName, the table that holds saved vouchers. clearControl calls fillVchNo and
' CALCTOTAL after the controls are reset. UPDOWNINVOICES uses txtVchNo.Tag as the current
' voucher's InvID and hands the chosen voucher to LoadWindow.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds dgvSubMenu to the ledger lookup query kept in mytrans.strsmartsearchQuery, rewriting
    ''' that shared query in place, then builds the search-type list from the query text and hides
    ''' key and helper columns. Any failure is shown as a message rather than raised.
    ''' </summary>
    Private Sub BindSubwindow()
        Try
            Dim strCriteria As String
            Dim objsql As New sqlControl
            Dim OldDate As Date = Date.Now.AddMonths(-1)
            ' CreditGroupIDs is pasted into the SQL as a list, so it must already be a
            ' comma-separated list of group IDs; when it is empty, active ledgers of every group
            ' are listed.
            If mytrans.CreditGroupIDs <> "" Then
                strCriteria = "where  AccountGroupID in(" & mytrans.CreditGroupIDs & ") and activestatus = 1  "
            Else
                strCriteria = "where  activestatus = 1  "
            End If
            ' The query is uppercased first, so the search text is uppercased too; this makes the
            ' match case-insensitive and inserts an ID alias before LedgerCode.
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select LedgerCode".ToUpper, "Select LedgerID as ID,LedgerCode")
            If mytrans.strsmartsearchQuery = "" Then
                mytrans.strsmartsearchQuery = "SELECT LedgerID  ,LedgerCode   ,LedgerName     ,LedgerAliasNameUnicode      ,LedgerNameUnicode      ,ContactPerson      ,AccountGroup      ,Address      ,Phone      ,Fax      ,Area      ,AccountGroupID      ,MobileNo       ,EmailAddress      ,ActiveStatus      ,StateCode      ,State      ,StateID,AnyWhere            FROM  VwLedgerBalanceNew " & strCriteria & "   Order by LedgerCode" & vbNewLine
            End If
            ' If no "LedgerID as" alias is present, the user is told and the default ledger query
            ' replaces the stored one.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "LedgerID as".ToUpper) = 0 Then
                MsgBox("Query not working")
                mytrans.strsmartsearchQuery = "SELECT LedgerID  ,LedgerCode   ,LedgerName     ,LedgerAliasNameUnicode      ,LedgerNameUnicode      ,ContactPerson      ,AccountGroup      ,Address      ,Phone      ,Fax      ,Area      ,AccountGroupID      ,MobileNo       ,EmailAddress      ,ActiveStatus      ,StateCode      ,State      ,StateID,AnyWhere            FROM  VwLedgerBalanceNew " & strCriteria & " Order by LedgerCode"
            End If
            ' strCriteria is always set above, so this branch turns on whether the query reads the
            ' ledger view and does not already filter by group. It then rebuilds the query with a
            ' combined ANYWHERE column, the text of the main fields joined together, for searching
            ' in any field.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "VwLedgerBalanceNew".ToUpper) > 0 And strCriteria <> "" And InStr(mytrans.strsmartsearchQuery.ToUpper, "AccountGroupID in".ToUpper) = 0 Then
                mytrans.strsmartsearchQuery = Replace(mytrans.strsmartsearchQuery, "VWLEDGERBALANCE", " VWLEDGERBALANCE " & strCriteria)
                mytrans.strsmartsearchQuery = "Select LedgerID as ID,LedgerCode,LEDGERNAME,LEDGERALIASNAMEUNICODE,LEDGERNAMEUNICODE,ACCOUNTGROUP," & vbCrLf &
                    "ADDRESS,PHONE,FAX," & vbCrLf &
                    "C.CurrentBalance  as CURRENTBALANCE" & vbCrLf &
                    ",MOBILENO,EMAILADDRESS," & vbCrLf &
                    " (CAST(ISNULL(LEDGERCODE,'') AS VARCHAR(50)) + CAST(ISNULL(LEDGERNAME,'') AS VARCHAR(50)) " & vbCrLf &
                    " + CAST(ISNULL(LEDGERALIASNAMEUNICODE,'') AS VARCHAR(50)) + " & vbCrLf &
                    " CAST(ISNULL(LEDGERNAMEUNICODE,'') AS VARCHAR(50)) + CAST(ISNULL(ACCOUNTGROUP,'') AS VARCHAR(50)) +" & vbCrLf &
                    "  CAST(ISNULL(ADDRESS,'') AS VARCHAR(50)) + CAST(ISNULL(PHONE,'') AS VARCHAR(50)) +" & vbCrLf &
                    "   CAST(ISNULL(FAX,'') AS VARCHAR(50)) + CAST(ISNULL(vwl.CURRENTBALANCE,'') AS VARCHAR(50)) +" & vbCrLf &
                    "    CAST(ISNULL(MOBILENO,'') AS VARCHAR(50)) + CAST(ISNULL(EMAILADDRESS,'') AS VARCHAR(50))) " & vbCrLf &
                    vbTab & "AS ANYWHERE,LEDGERID FROM   VwLedgerBalanceNew " & vbCrLf &
                    vbTab & "   " & strCriteria & " " & vbCrLf &
                    "   ORDER BY LEDGERCODE,LEDGERNAME,LEDGERALIASNAMEUNICODE,LEDGERNAMEUNICODE," & vbCrLf &
                    vbTab & " ACCOUNTGROUP,ADDRESS,PHONE,FAX,vwL.CURRENTBALANCE,MOBILENO,EMAILADDRESS,LEDGERID"

            End If
            Dim W As New WindowStyles
            W.GridDefaultsStyle2(dgvSubMenu)
            bsdata.Open(mytrans.strsmartsearchQuery)
            ' A comma split of the SQL text gives the search-type entries. Pieces that contain a
            ' space are skipped, and the loop stops at the piece containing FROM. For "SELECT
            ' A,B,C FROM T" the pieces are "SELECT A", "B" and "C FROM T". The loop runs to
            ' UBound-1, so only "B" is added.
            Dim columnArray() As String = mytrans.strsmartsearchQuery.Split(",")
            Me.cboSearchType.Items.Clear()
            Me.cboSearchType.Items.Add("AnyWhere")
            For i = 0 To UBound(columnArray) - 1
                If InStr(columnArray(i), " ") = 0 Then
                    Me.cboSearchType.Items.Add(columnArray(i))
                ElseIf InStr(columnArray(i).ToUpper, "FROM") > 0 Then
                    Exit For
                End If
            Next
            If Me.cboSearchType.Items.Count > 0 Then Me.cboSearchType.SelectedIndex = 0
            ' A configured default criterion overrides the first entry, AnyWhere, that was just
            ' selected.
            If mytrans.defaultcriteria <> "" Then Me.cboSearchType.Text = mytrans.defaultcriteria

            Me.dgvSubMenu.DataSource = bsdata.bsData
            ' Column names come from the query aliases. The ANYWHERE search column and the
            ' LEDGERID/ID key columns stay in the data but are hidden from the user.
            For dr = 0 To Me.dgvSubMenu.Columns.Count() - 1
                If Me.dgvSubMenu.Columns(dr).Name.ToUpper = "ANYWHERE" Then Me.dgvSubMenu.Columns(dr).Visible = False
                If Me.dgvSubMenu.Columns(dr).Name.ToUpper = "LEDGERID" Or Me.dgvSubMenu.Columns(dr).Name.ToUpper = "ID" Then
                    Me.dgvSubMenu.Columns(dr).Visible = False
                ElseIf Me.dgvSubMenu.Columns(dr).Name.ToUpper = "CURRENTBALANCE" Then
                End If
            Next
            ' The search panel takes the grid's alternating row colour so that it matches the grid
            ' style just applied.
            panelsearch.BackColor = Me.dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor
            GEtOutTxtChanged = ""
        Catch ex As Exception
            MsgBox("SubwindowBinding " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Same binding as BindSubwindow, except that rows are limited to ledgers whose name contains
    ''' strCustSearch. The query is built locally, so the shared mytrans.strsmartsearchQuery is not
    ''' rewritten.
    ''' </summary>
    Private Sub BindSubwindowLoadFast(ByVal strCustSearch As String)
        Try
            Dim strCriteria As String
            Dim objsql As New sqlControl
            Dim OldDate As Date = Date.Now.AddMonths(-1)
            Dim strQuery As String = ""
            If mytrans.CreditGroupIDs <> "" Then
                ' Single quotes in the search text are doubled so that they stay inside the SQL
                ' literal: an input of A'B becomes LIKE '%A''B%'.
                strCriteria = "where  AccountGroupID in(" & mytrans.CreditGroupIDs & ") and activestatus = 1 and  LEDGERNAME like '%" & Replace(strCustSearch, "'", "''") & "%' "
            Else
                strCriteria = "where  activestatus = 1 and  LEDGERNAME like '%" & Replace(strCustSearch, "'", "''") & "%' "
            End If
            strQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select LedgerCode".ToUpper, "Select LedgerID as ID,LedgerCode")
            ' Current balances come from TblLedgerCustBalance through a LEFT join on LID. Ledgers
            ' without a balance row are still listed, and their balance counts as 0 in the
            ' ANYWHERE text.
            strQuery = "Select LedgerID as ID,LedgerCode,LEDGERNAME,LEDGERALIASNAMEUNICODE,LEDGERNAMEUNICODE,ACCOUNTGROUP," & vbCrLf &
                "ADDRESS,PHONE,FAX," & vbCrLf &
                "C.CurrentBalance  as CURRENTBALANCE" & vbCrLf &
                ",MOBILENO,EMAILADDRESS," & vbCrLf &
                " (CAST(ISNULL(LEDGERCODE,'') AS VARCHAR(50)) + CAST(ISNULL(LEDGERNAME,'') AS VARCHAR(50)) " & vbCrLf &
                " + CAST(ISNULL(LEDGERALIASNAMEUNICODE,'') AS VARCHAR(50)) + " & vbCrLf &
                " CAST(ISNULL(LEDGERNAMEUNICODE,'') AS VARCHAR(50)) + CAST(ISNULL(ACCOUNTGROUP,'') AS VARCHAR(50)) +" & vbCrLf &
                "  CAST(ISNULL(ADDRESS,'') AS VARCHAR(50)) + CAST(ISNULL(PHONE,'') AS VARCHAR(50)) +" & vbCrLf &
                "   CAST(ISNULL(FAX,'') AS VARCHAR(50)) + CAST(ISNULL(V.CURRENTBALANCE,0) AS VARCHAR(50)) +" & vbCrLf &
                "    CAST(ISNULL(MOBILENO,'') AS VARCHAR(50)) + CAST(ISNULL(EMAILADDRESS,'') AS VARCHAR(50))) " & vbCrLf &
                vbTab & "AS ANYWHERE,LEDGERID FROM   VwLedgerBalanceNew  V LEFT join TblLedgerCustBalance C on c.LID=V.LedgerID" & vbCrLf &
                vbTab & "   " & strCriteria & " " & vbCrLf &
                "   ORDER BY LEDGERCODE,LEDGERNAME,LEDGERALIASNAMEUNICODE,LEDGERNAMEUNICODE," & vbCrLf &
                vbTab & " ACCOUNTGROUP,ADDRESS,PHONE,FAX,C.CURRENTBALANCE,MOBILENO,EMAILADDRESS,LEDGERID"
            Dim W As New WindowStyles
            W.GridDefaultsStyle2(dgvSubMenu)
            bsdata.Open(strQuery)
            ' The search-type entries come from the stored smart-search query, not from strQuery,
            ' so the combo lists that query's columns even though the grid shows strQuery's.
            Dim columnArray() As String = mytrans.strsmartsearchQuery.Split(",")
            Me.cboSearchType.Items.Clear()
            Me.cboSearchType.Items.Add("AnyWhere")
            For i = 0 To UBound(columnArray) - 1
                If InStr(columnArray(i), " ") = 0 Then
                    Me.cboSearchType.Items.Add(columnArray(i))
                ElseIf InStr(columnArray(i).ToUpper, "FROM") > 0 Then
                    Exit For
                End If
            Next
            If Me.cboSearchType.Items.Count > 0 Then Me.cboSearchType.SelectedIndex = 0
            If mytrans.defaultcriteria <> "" Then Me.cboSearchType.Text = mytrans.defaultcriteria
            Me.dgvSubMenu.DataSource = bsdata.bsData
            For dr = 0 To Me.dgvSubMenu.Columns.Count() - 1
                If Me.dgvSubMenu.Columns(dr).Name.ToUpper = "ANYWHERE" Then Me.dgvSubMenu.Columns(dr).Visible = False
                If Me.dgvSubMenu.Columns(dr).Name.ToUpper = "LEDGERID" Or Me.dgvSubMenu.Columns(dr).Name.ToUpper = "ID" Then
                    Me.dgvSubMenu.Columns(dr).Visible = False
                ElseIf Me.dgvSubMenu.Columns(dr).Name.ToUpper = "CURRENTBALANCE" Then
                End If
            Next
            panelsearch.BackColor = Me.dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor
            GEtOutTxtChanged = ""
        Catch ex As Exception
            MsgBox("SubwindowBinding " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Fills two autocomplete lists from stored procedures. Ledger codes from sp_read go to
    ''' txtSearch, and LaliasName values from sp_readledger go to txtpartySearch. Suggest mode shows
    ''' a dropdown without completing the text inline.
    ''' </summary>
    Private Sub bind()

        Dim result As DataTable = rs.readbind("sp_read")
        Dim source As New AutoCompleteStringCollection()

        For i As Integer = 0 To result.Rows.Count - 1
            source.Add(result.Rows(i)("LedgerCode").ToString())
        Next


        txtSearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtSearch.AutoCompleteCustomSource = source
        txtSearch.AutoCompleteMode = AutoCompleteMode.Suggest

        Dim ledgerResult As DataTable = rs.readbind("sp_readledger")
        Dim ledgerSource As New AutoCompleteStringCollection()

        For j As Integer = 0 To ledgerResult.Rows.Count - 1
            ledgerSource.Add(ledgerResult.Rows(j)("LaliasName").ToString())
        Next

        txtpartySearch.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtpartySearch.AutoCompleteCustomSource = ledgerSource
        txtpartySearch.AutoCompleteMode = AutoCompleteMode.Suggest

    End Sub
    ''' <summary>
    ''' Rebuilds dgvItemMaster as a one-column list of field labels with a blank last row. The
    ''' second column exists but is hidden, and the header row is hidden too.
    ''' </summary>
    Private Sub InitSmallGrid()
        Try


            dgvItemMaster.Rows.Clear()
            dgvItemMaster.ColumnCount = 2

            dgvItemMaster.Columns(0).Name = "Values"
            dgvItemMaster.Columns(0).Width = 150
            dgvItemMaster.Columns(1).Visible = False
            dgvItemMaster.ColumnHeadersVisible = False
            dgvItemMaster.Rows.Add("LedgerName")
            dgvItemMaster.Rows.Add("LedgerCode")
            dgvItemMaster.Rows.Add("HSNCode")
            dgvItemMaster.Rows.Add("TaxPer")
            dgvItemMaster.Rows.Add("AccountGroup")
            dgvItemMaster.Rows.Add("Area")
            dgvItemMaster.Rows.Add()
        Catch ex As Exception
            MsgBox(ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Resets every input to a blank voucher using the defaults in mytrans, then sets the voucher
    ''' number, the focus and the totals. The order matters: hideallpanels runs first and fillVchNo
    ''' runs after the grid is emptied.
    ''' </summary>
    Private Sub clearControl()
        Call hideallpanels()
        Me.btntxnNo.Text = ""
        ' Numbering mode 0 or less means the number is assigned automatically and cannot be
        ' edited; modes 1 and 2 allow the number and its prefix to be typed.
        If mytrans.Numberingmode <= 0 Then
            Me.txtVchNo.Enabled = False
            txtvchnoPrefix.Enabled = False
        ElseIf mytrans.Numberingmode = 1 Then
            Me.txtVchNo.Enabled = True
            txtvchnoPrefix.Enabled = True
        ElseIf mytrans.Numberingmode = 2 Then
            Me.txtVchNo.Enabled = True
            txtvchnoPrefix.Enabled = True
        End If
        MSTRhold = ""


        ' The voucher date is limited to the financial year, with the upper limit one day past its
        ' end date.
        dtpVchDate.MinDate = DCSApp.FyStartDate
        dtpVchDate.MaxDate = Format(DateAdd(DateInterval.Day, 1, DCSApp.FyEndDate), "dd/MMM/yyyy")
        dtpVchDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
        DGVItem.Rows.Clear()
        dtpVchDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
        dtpChequedate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
        cmbStatus.SelectedIndex = 0
        Me.txtMobileNo.Tag = 0
        ' cboDrCr is set here from intDEFMOPID before that value is clamped, and set again below
        ' once it is known to be at least zero.
        Me.cboDrCr.SelectedIndex = mytrans.intDEFMOPID
        cbotaxType.SelectedIndex = 0
        cboTranstype.SelectedIndex = 0
        Me.txtRefNo.Text = ""
        Me.txtChequeno.Text = ""
        Me.txtBankName.Text = ""
        Me.cmbStatus.Text = "Collected"
        Me.txtGSTNo.Text = ""
        btntxnNo.Text = ""
        Me.txtLedgerName.Text = ""
        Me.txtMobileNo.Text = ""
        Me.txtNarration.Text = ""
        Me.txtNetAmount.Text = ""
        Me.txtpartySearch.Text = ""
        Me.txtQty.Text = ""
        Me.txtAmount.Text = ""
        txtVchNo.Text = ""
        Me.txtVchNo.Tag = 0
        txtChequeno.Text = ""
        Me.lblBalance.Text = ""
        txtVchNo.Text = ""
        If mytrans.DEFSALESMANID < 0 Then mytrans.DEFSALESMANID = 0

        Me.cmbStaff.SelectItem(mytrans.DEFSALESMANID)
        If mytrans.intDEFMOPID < 0 Then mytrans.intDEFMOPID = 0

        ' A default payment mode beyond the combo's items would throw on SelectedIndex; the error
        ' is swallowed, so the form still clears.
        Try
            Me.cboDrCr.SelectedIndex = mytrans.intDEFMOPID
        Catch ex As Exception

        End Try

        ' The parent voucher type fixes the advanced mode and can override the payment mode. Types
        ' 7 and 8 force Dr/Cr index 0 and 1. Types 10 and 9 keep the default payment mode with
        ' advanced modes 2 and 1. Any other type keeps what was set above.
        Select Case mytrans.MParentVchTypeID

            Case 7
                Me.cboAdvancedMode.SelectedIndex = 0
                Me.cboDrCr.SelectedIndex = 0
            Case 8
                Me.cboAdvancedMode.SelectedIndex = 0
                Me.cboDrCr.SelectedIndex = 1
            Case 10
                Me.cboAdvancedMode.SelectedIndex = 2
                Me.cboDrCr.SelectedIndex = mytrans.intDEFMOPID
            Case 9
                Me.cboAdvancedMode.SelectedIndex = 1
                Me.cboDrCr.SelectedIndex = mytrans.intDEFMOPID
        End Select
        Me.cmbTaxMode.SelectItem(mytrans.intDEFTAXMODEID)
        If mytrans.intDEFAGENTID < 0 Then mytrans.intDEFAGENTID = 0

        If mytrans.intDEFPRICELISTID < 0 Then mytrans.intDEFPRICELISTID = 1
        Me.cmbBillType.SelectedIndex = 0
        ' The time is built from the app date plus the current hour and minute without padding, so
        ' 9:05 gives ",9:5" after the date.
        Me.dtpVchTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") + "," + Now.TimeOfDay.Hours.ToString + ":" + Now.TimeOfDay.Minutes.ToString
        cmbStaff.Enabled = Not mytrans.BLNLOCKSALESMAN
        Me.cboDrCr.Enabled = Not mytrans.BLNLOCKMOP
        Me.cmbTaxMode.Enabled = Not mytrans.BLNLOCKTAXMODE
        cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
        cmbPrintScheme1.Enabled = Not mytrans.BLNLOCKPRINT
        ' The print scheme is selected and locked twice, so the second lock flag, BLNLOCKPRINT2,
        ' decides whether the combo stays enabled.
        cmbPrintScheme1.SelectItem(mytrans.IntPRINTSCHID)
        cmbPrintScheme1.Enabled = Not mytrans.BLNLOCKPRINT2
        cmbCostCentre.SelectedIndex = 0
        Me.cmbStateCode.SelectItem(DCSApp.stateID)
        Me.cmbLedger.SelectItem(3)
        DGVItem.RowCount = 0
        ' fillVchNo needs the numbering mode and the master table, and runs after the grid and
        ' number fields are cleared.
        fillVchNo()
        'CHECK FOCUS
        If mytrans.IntdefaultFocusColumnID = 1 Then
            If Me.dtpVchDate.Enabled And Me.dtpVchDate.Visible Then
                Me.dtpVchDate.Focus()
            End If

        ElseIf mytrans.IntdefaultFocusColumnID = 2 Then
            If Me.txtpartySearch.Enabled And Me.txtpartySearch.Visible Then
                Me.txtpartySearch.Focus()
            End If
        ElseIf mytrans.IntdefaultFocusColumnID = 3 Then
            If Me.txtSearch.Enabled And Me.txtSearch.Visible Then
                Me.txtSearch.Focus()
            End If
            txtSearch.SelectionStart = txtSearch.Text.Length + 1
        End If
        ' Totals are recomputed so the amount labels match the now-empty grid.
        CALCTOTAL()
    End Sub
    ''' <summary>
    ''' Proposes the next voucher number and sets whether it can be edited. It does nothing while
    ''' StrMastertableName is empty.
    ''' </summary>
    Private Sub fillVchNo()
        Try
            If StrMastertableName = "" Then
                Exit Sub
            End If
            ' Numbering modes 0 and 1 take the next AutoNum for this voucher type. Values of
            ' 99999999999999 or more are left out of the maximum. Mode 2 leaves the number field
            ' as the caller cleared it.
            If mytrans.Numberingmode <= 1 Then
                Me.txtVchNo.Text = GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", "")
            End If
            If Val(txtVchNo.Text) = 1 Then
            End If
            If mytrans.Numberingmode <= 0 Then
                Me.txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
            ElseIf mytrans.Numberingmode = 1 Then
                Me.txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            ElseIf mytrans.Numberingmode = 2 Then
                Me.txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
            End If
            Me.txtvchnoPrefix.Text = mytrans.Prefix.ToString()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub btnsettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSettings.Click
        ' Opens the voucher-type settings screen for the current voucher type.
        LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        ' When the today-only option is set, the search is narrowed to vouchers dated on the
        ' application date and entered at this counter.
        ShowSearch(Me, "", mytrans.MVchType, mytrans.MVchTypeID, "", IIf(mytrans.blnSearchButtonDisplayTodaysEntryOnly, " and InvDate='" + Format(DCSApp.AppDate, "dd/MMM/yyyy") & "' and counterID=" & DCSApp.CounterID, ""), Date.MinValue, Date.MinValue)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Recomputes the totals and ignores any error raised while doing so.
    ''' </summary>
    Private Sub txtDiscAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        On Error Resume Next
        CALCTOTAL()
    End Sub
    Private Sub DGVItem_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVItem.CellEndEdit
        ' Errors are ignored, so a missing next row or a null cell does not interrupt editing.
        On Error Resume Next
        ' Acts only when the grid itself still has focus, so edits ended by moving to another
        ' control do not trigger it.
        If Me.ActiveControl.Name <> Me.DGVItem.Name Then Exit Sub
        CALCTOTAL()
        ' After column 4 of a row is edited, focus returns to the item search if the next row's
        ' column 2 is empty, ready for the next entry.
        If e.ColumnIndex = 4 Then
            If DGVItem.Item(2, e.RowIndex + 1).Value = "" Then
                txtSearch.Focus()
                txtSearch.SelectionStart = txtSearch.Text.Length + 1
            End If
        End If
    End Sub
    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click
        UPDOWNINVOICES(False)
    End Sub
    ''' <summary>
    ''' Moves to the next (BLNUP True) or previous saved voucher of this type, ordered by AutoNum
    ''' and not by InvID.
    ''' </summary>
    Private Sub UPDOWNINVOICES(ByVal BLNUP As Boolean)
        Try
            ' When a new voucher shows a non-zero balance, the user confirms before it is
            ' discarded; No is the default button.
            If mytrans.BlnEditMode = False And Val(lblBalance.Text) <> 0 Then
                If MsgBox("An unsaved voucher is pending. invoice navigation will clear the unsaved voucher. Do you want to proceed any way", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim objsql As New sqlControl
            Dim MaxID, MaxAutoNum As Long
            ' txtVchNo.Tag holds the InvID of the loaded voucher. A value of 0 means a new
            ' voucher, so navigation starts from the highest InvID for this type.
            MaxID = Val(txtVchNo.Tag)
            If MaxID = 0 Then MaxID = GetMaxID(StrMastertableName, "InvID", " vchtypeID=" & mytrans.MVchTypeID, "")
            MaxAutoNum = Val(GetTableValue(StrMastertableName, "AutoNUm", " where vchtypeID=" & mytrans.MVchTypeID & " and INvID=" & MaxID))
            ' With AutoNums 3, 5 and 8 and voucher 5 loaded, Next finds 8 and Previous finds 3.
            ' Previous from 3 finds nothing smaller and wraps to 8, while Next from 8 finds
            ' nothing.
            If BLNUP Then
                objsql.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm>" & MaxAutoNum & " order by AutoNUm asc ")
            Else
                objsql.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm< " & MaxAutoNum & " order by AutoNUm desc")
                If objsql.eof Then
                    objsql.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " order by AutoNUm Desc ")
                End If
            End If
            ' A found voucher is loaded for editing; when none is found, such as Next from the
            ' last voucher, a blank new voucher is loaded.
            If Not objsql.eof Then
                LoadWindow(mytrans.MVchType, True, CLng(objsql("InvID")), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            Else
                LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        UPDOWNINVOICES(True)
    End Sub

End Class
