' Lets a user create or edit a user group by ticking permission boxes in four grids (masters,
' transactions, accounts tools and reports) and stores the result as one AccessLevel string in
' tblUsergroupmaster. The Load handler builds all four grids first. Loadwindow then sets the edit
' flag and, for an existing group, reads its AccessLevel back and ticks the matching boxes. Saving
' runs getAccessString over the grids in a fixed order, each call appending to the shared
' MyMstrAccessString field, and then issues one insert or update through the shared sqlControl.
' The CellContentClick handlers make row 0 act as a check-all row and, in the masters and
' transaction grids, keep View ticked whenever another right on a row is ticked.
Imports System.Data.SqlClient
Public Class frmUserGroup
    ''' <summary>
    ''' Accumulates the encoded rights of every grid during one save; btnSave_Click empties it
    ''' first, so text from an earlier save never carries over.
    ''' </summary>
    Dim MyMstrAccessString As String
    ''' <summary>
    ''' False for a new group (insert, then clear the form) and True for an existing one (update,
    ''' then close the form); only Loadwindow sets it.
    ''' </summary>
    Dim MblnEditMode As Boolean
    ''' <summary>
    ''' Shared connection wrapper, used both to read the group being edited and to run the save
    ''' statement.
    ''' </summary>
    Dim cn As New sqlControl

    ''' <summary>
    ''' F5 saves the same way the Save button does, including the permission check.
    ''' </summary>
    Private Sub frmUserGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then
            btnSave_Click(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' The language is applied inside its own Try, so a failure there only shows a message and the
    ''' grids are still built.
    ''' </summary>
    Private Sub frmUserGroup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim mylang As New mylanguage
        Try

            mylang.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' getEditMode and ClearControl only touch rows that already exist, so they have nothing to
        ' set until these calls have added the rows.
        fillMasterGrid()
        fillTransactionGrid()
        fillAccountsGrid()
        fillReportsGrid()
        ' Setting the selection colours to the normal colours hides the highlight, so only the
        ' check marks show which rights are chosen.
        dgvAccounts.DefaultCellStyle.SelectionBackColor = dgvAccounts.DefaultCellStyle.BackColor
        dgvAccounts.DefaultCellStyle.SelectionForeColor = dgvAccounts.DefaultCellStyle.ForeColor

        dgvMasterMenu.DefaultCellStyle.SelectionBackColor = dgvMasterMenu.DefaultCellStyle.BackColor
        dgvMasterMenu.DefaultCellStyle.SelectionForeColor = dgvMasterMenu.DefaultCellStyle.ForeColor

        dgvReports.DefaultCellStyle.SelectionBackColor = dgvReports.DefaultCellStyle.BackColor
        dgvReports.DefaultCellStyle.SelectionForeColor = dgvReports.DefaultCellStyle.ForeColor

        dgvTransaction.DefaultCellStyle.SelectionBackColor = dgvTransaction.DefaultCellStyle.BackColor
        dgvTransaction.DefaultCellStyle.SelectionForeColor = dgvTransaction.DefaultCellStyle.ForeColor
    End Sub
    ''' <summary>
    ''' The reports grid has one View box per row. Each row's text is the key that is written to the
    ''' saved access string and matched against it, so a renamed label no longer matches rights
    ''' saved under the old text.
    ''' </summary>
    Sub fillReportsGrid()
        Try
            dgvReports.Columns.Add("clmUserAcess", "Allow User Access To : ")
            dgvReports.Columns("clmUserAcess").Width = "200"
            Dim chkViewCheckBox As New DataGridViewCheckBoxColumn
            dgvReports.Columns.Add(chkViewCheckBox)
            chkViewCheckBox.Name = "chkclmView"
            chkViewCheckBox.HeaderText = "View"
            dgvReports.Rows.Add(New Object() {"StockReports"})
            dgvReports.Rows.Add(New Object() {"SalesReports"})
            dgvReports.Rows.Add(New Object() {"PurchaseReports"})
            dgvReports.Rows.Add(New Object() {"SalesReturnReports"})
            dgvReports.Rows.Add(New Object() {"PurchaseReturnReports"})
            dgvReports.Rows.Add(New Object() {"SalesOrderReports"})
            dgvReports.Rows.Add(New Object() {"PurchaseOrderReports"})
            dgvReports.Rows.Add(New Object() {"DeliveryNoteReports"})
            dgvReports.Rows.Add(New Object() {"ReceiptNoteReports"})
            dgvReports.Rows.Add(New Object() {"StockTransferReports"})
            dgvReports.Rows.Add(New Object() {"AccountsReports"})
            dgvReports.Rows.Add(New Object() {"AnalysisReports"})
            dgvReports.Rows.Add(New Object() {"PhysicalStockReports"})
            dgvReports.Rows.Add(New Object() {"RepackingReports"})
            ' Only one tax report row is added, chosen by tax mode: 1 adds VATReport, 2 adds
            ' GSTReport, and any other value adds neither.
            If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                dgvReports.Rows.Add(New Object() {"VATReport"})
            ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                dgvReports.Rows.Add(New Object() {"GSTReport"})
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the accounts and tools grid with a View box only. The row order matters because
    ''' dgvAccounts_CellContentClick picks its group rows by fixed index.
    ''' </summary>
    Sub fillAccountsGrid()
        Try
            dgvAccounts.Columns.Add("clmUserAcess", "Allow User Access To : ")
            dgvAccounts.Columns("clmUserAcess").Width = "200"
            Dim chkViewCheckBox As New DataGridViewCheckBoxColumn
            dgvAccounts.Columns.Add(chkViewCheckBox)
            chkViewCheckBox.Name = "chkclmView"
            chkViewCheckBox.HeaderText = "View"
            dgvAccounts.Rows.Add(New Object() {"Accounts"})
            ' Spaces are stripped from these menu names, so the stored key is the name without
            ' spaces; for example, a menu named "Day Book" is stored as "DayBook".
            For i = 0 To gStrAccountsMenu.Count - 1
                dgvAccounts.Rows.Add(New Object() {gStrAccountsMenu(i).ToString.Replace(" ", "")})
            Next
            dgvAccounts.Rows.Add(New Object() {"Analysis"})
            dgvAccounts.Rows.Add(New Object() {"Biz Search"})
            dgvAccounts.Rows.Add(New Object() {"Edit Window"})
            dgvAccounts.Rows.Add(New Object() {"Cheque Register"})
            dgvAccounts.Rows.Add(New Object() {"Item Analysis"})
            dgvAccounts.Rows.Add(New Object() {"Item View"})
            dgvAccounts.Rows.Add(New Object() {"Customer View"})
            dgvAccounts.Rows.Add(New Object() {"Supplier View"})
            dgvAccounts.Rows.Add(New Object() {"Customer Analysis"})

            dgvAccounts.Rows.Add(New Object() {"DashBoard"})
            dgvAccounts.Rows.Add(New Object() {"Tools"})
            dgvAccounts.Rows.Add(New Object() {"CommandWindow"})
            dgvAccounts.Rows.Add(New Object() {"DataMigration"})

            dgvAccounts.Rows.Add(New Object() {"BarcodeManager"})
            dgvAccounts.Rows.Add(New Object() {"BatchDecativator"})
            dgvAccounts.Rows.Add(New Object() {"Transparent"})


            dgvAccounts.Rows.Add(New Object() {"Backup Database"})
            dgvAccounts.Rows.Add(New Object() {"Restore Database"})
            dgvAccounts.Rows.Add(New Object() {"Unicode Language Editor"})
            dgvAccounts.Rows.Add(New Object() {"BatchDeactivator"})
            dgvAccounts.Rows.Add(New Object() {"GroupSMS"})
            dgvAccounts.Rows.Add(New Object() {"TransactionTransformation"})
            dgvAccounts.Rows.Add(New Object() {"EWayBill"})
            ' Row 0 is styled as the heading of the accounts menu entries.
            dgvAccounts.Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(102, 153, 153)
            dgvAccounts.Rows(0).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvAccounts.Rows(0).Cells(0).Style.Font = New Font("Tahoma", 11, FontStyle.Bold)

            ' Analysis comes right after the accounts entries, at index gStrAccountsMenu.Count + 1
            ' because row 0 is the heading, so it gets the same heading style.
            dgvAccounts.Rows(gStrAccountsMenu.Count + 1).DefaultCellStyle.BackColor = Color.FromArgb(102, 153, 153)
            dgvAccounts.Rows(gStrAccountsMenu.Count + 1).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvAccounts.Rows(gStrAccountsMenu.Count + 1).Cells(0).Style.Font = New Font("Tahoma", 11, FontStyle.Bold)

            ' The third heading index adds gStrAnalysisMenu.Count to that position. With 13
            ' accounts entries and 8 analysis entries, rows 0, 14 and 22 are styled, which are the
            ' same rows dgvAccounts_CellContentClick treats as group rows.
            dgvAccounts.Rows(gStrAnalysisMenu.Count + gStrAccountsMenu.Count + 1).DefaultCellStyle.BackColor = Color.FromArgb(102, 153, 153)
            dgvAccounts.Rows(gStrAnalysisMenu.Count + gStrAccountsMenu.Count + 1).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvAccounts.Rows(gStrAnalysisMenu.Count + gStrAccountsMenu.Count + 1).Cells(0).Style.Font = New Font("Tahoma", 11, FontStyle.Bold)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Adds the name column and the rights columns used by the masters and transaction grids. For
    ''' masters the order is 0 name, 1 View, 2 New, 3 Edit, 4 Delete. For transactions it is 0 name,
    ''' 1 View, 2 New, 3 Edit, 4 Cancel, 5 Delete, 6 Print, 7 Date Editable. The click handlers pick
    ''' columns by these indexes, so the order must stay as it is.
    ''' </summary>
    Sub createcheckboxcolumn(ByVal dgv As DataGridView)
        Try
            dgv.Columns.Add("clmUserAcess", "Allow User Access To : ")
            dgv.Columns("clmUserAcess").Width = "200"

            Dim chkViewCheckBox As New DataGridViewCheckBoxColumn
            dgv.Columns.Add(chkViewCheckBox)
            chkViewCheckBox.Name = "chkclmView"
            chkViewCheckBox.HeaderText = "View"

            Dim chkNewCheckBox As New DataGridViewCheckBoxColumn
            dgv.Columns.Add(chkNewCheckBox)
            chkNewCheckBox.Name = "chkclmNew"
            chkNewCheckBox.HeaderText = "New"

            Dim chkEditCheckBox As New DataGridViewCheckBoxColumn
            chkEditCheckBox.Name = "chkclmEdit"
            chkEditCheckBox.HeaderText = "Edit"
            dgv.Columns.Add(chkEditCheckBox)

            ' Cancel is added between Edit and Delete only for the transaction grid, which moves
            ' Delete to index 5 there.
            If dgv.Name = "dgvTransaction" Then
                Dim chkCancelCheckBoxCol As New DataGridViewCheckBoxColumn
                chkCancelCheckBoxCol.Name = "chkclmCancel"
                chkCancelCheckBoxCol.HeaderText = "Cancel"
                dgv.Columns.Add(chkCancelCheckBoxCol)
            End If

            Dim chkDeleteCheckBoxCol As New DataGridViewCheckBoxColumn
            chkDeleteCheckBoxCol.Name = "chkclmDelete"
            chkDeleteCheckBoxCol.HeaderText = "Delete"
            dgv.Columns.Add(chkDeleteCheckBoxCol)

            If dgv.Name = "dgvTransaction" Then
                Dim chkPrintCheckBoxCol As New DataGridViewCheckBoxColumn
                chkPrintCheckBoxCol.Name = "chkclmPrint"
                chkPrintCheckBoxCol.HeaderText = "Print"
                ' Print and Date are inserted at fixed positions 6 and 7, after Delete, matching
                ' the Select Case in dgvTransaction_CellContentClick.
                dgv.Columns.Insert(6, chkPrintCheckBoxCol)
                Dim chkDateCheckBoxCol As New DataGridViewCheckBoxColumn
                chkDateCheckBoxCol.Name = "chkclmDate"
                chkDateCheckBoxCol.HeaderText = "Date Editable"
                dgv.Columns.Insert(7, chkDateCheckBoxCol)


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub
    ''' <summary>
    ''' Builds the masters grid. Row 0 is a heading that also works as the check-all row, followed
    ''' by one row for each non-empty masters menu entry.
    ''' </summary>
    Sub fillMasterGrid()
        Try
            createcheckboxcolumn(dgvMasterMenu)
            dgvMasterMenu.Rows.Add(New Object() {"Masters"})
            For i = 0 To gStrMastersMenu.Count - 1
                ' Nothing entries are skipped, so grid row i + 1 is not necessarily
                ' gStrMastersMenu(i).
                If gStrMastersMenu(i) IsNot Nothing Then
                    Dim index As Integer = dgvMasterMenu.Rows.Add(New Object() {gStrMastersMenu(i)})
                    ' The Tag holds the same name, but getAccessString and getEditMode key master
                    ' rows by the name cell, not by this Tag.
                    dgvMasterMenu.Rows(index).Tag = gStrMastersMenu(i)
                End If

            Next
            dgvMasterMenu.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvMasterMenu.Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(102, 153, 153)
            dgvMasterMenu.Rows(0).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvMasterMenu.Rows(0).Cells(0).Style.Font = New Font("Tahoma", 11, FontStyle.Bold)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the transaction grid the same way, except that each row's Tag is the matching entry
    ''' of gStrTransMenuID, and the saved key is built from that Tag.
    ''' </summary>
    Sub fillTransactionGrid()
        Try
            createcheckboxcolumn(dgvTransaction)
            dgvTransaction.Rows.Add(New Object() {"Transactions"})
            For i = 0 To gStrTransMenu.Count - 1
                If gStrTransMenu(i) IsNot Nothing Then
                    Dim index As Integer = dgvTransaction.Rows.Add(New Object() {gStrTransMenu(i)})
                    ' gStrTransMenu and gStrTransMenuID are read at the same index, so the two
                    ' lists must stay aligned. The ID, not the display text, identifies the row in
                    ' the stored string.
                    dgvTransaction.Rows(index).Tag = gStrTransMenuID(i)
                End If
            Next

            dgvTransaction.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvTransaction.Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(102, 153, 153)
            dgvTransaction.Rows(0).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvTransaction.Rows(0).Cells(0).Style.Font = New Font("Tahoma", 11, FontStyle.Bold)
            ' The name column is read-only so that only the boxes can be changed.
            dgvTransaction.Columns(0).ReadOnly = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Encodes one grid's boxes and appends them to MyMstrAccessString. Each entry is a key, then
    ''' markers for the rights that are not granted, then "|&gt;&lt;". Accounts and report rows are
    ''' always written: ticked gives "Name|&gt;&lt;" and unticked gives "Name|V&gt;&lt;". Masters
    ''' and transaction rows are written only when at least one box is ticked. For example, master
    ''' row Customer with New unticked becomes "Customer|N|&gt;&lt;". A row left out is read back by
    ''' getEditMode as having no rights.
    ''' </summary>
    Sub getAccessString(ByVal DGV As DataGridView)
        Try
            Dim Fstr As String = String.Empty
            Dim a As String = DGV.Name
            For i = 0 To DGV.Rows.Count - 1
                ' Transaction rows are keyed by their Tag ID plus "Key": ID 5 gives "5Key", and
                ' the untagged heading row gives just "Key". Every other grid uses the visible
                ' name.
                If DGV.Name = "dgvTransaction" Then
                    Fstr = DGV.Rows(i).Tag & "Key"
                Else
                    Fstr = DGV.Rows(i).Cells("clmUserAcess").Value
                End If
                If DGV.Name = "dgvAccounts" Then
                    If DGV.Rows(i).Cells("chkclmView").Value = True Then
                        Fstr += "|><"
                    Else
                        Fstr += "|V><"
                    End If
                    MyMstrAccessString += Fstr
                ElseIf DGV.Name = "dgvReports" Then
                    If DGV.Rows(i).Cells("chkclmView").Value = True Then
                        Fstr += "|><"
                    Else
                        Fstr += "|V><"
                    End If
                    MyMstrAccessString += Fstr
                ElseIf DGV.Name = "dgvMasterMenu" Then
                    If DGV.Rows(i).Cells("chkclmView").Value = True And DGV.Rows(i).Cells("chkclmNew").Value = True And DGV.Rows(i).Cells("chkclmEdit").Value = True And DGV.Rows(i).Cells("chkclmDelete").Value = True Then
                        Fstr = Fstr
                    End If
                    ' Only a row with at least one ticked right produces an entry.
                    If DGV.Rows(i).Cells("chkclmView").Value = True Or DGV.Rows(i).Cells("chkclmNew").Value = True Or DGV.Rows(i).Cells("chkclmEdit").Value = True Or DGV.Rows(i).Cells("chkclmDelete").Value = True Then
                        If DGV.Rows(i).Cells("chkclmView").Value = False Then
                            ' The View marker is written with a trailing space. getEditMode
                            ' searches for "|V", so the space does not affect reading.
                            Fstr += "|V "
                        End If
                        If DGV.Rows(i).Cells("chkclmNew").Value = False Then
                            Fstr += "|N"
                        End If
                        If DGV.Rows(i).Cells("chkclmEdit").Value = False Then
                            Fstr += "|E"
                        End If
                        If DGV.Rows(i).Cells("chkclmDelete").Value = False Then
                            Fstr += "|D"
                        End If
                        If DGV.Name = "dgvTransaction" Then
                            If DGV.Rows(i).Cells("chkclmPrint").Value = False Then
                                Fstr += "|P"
                            End If
                            If DGV.Rows(i).Cells("chkclmDate").Value = False Then
                                Fstr += "|A"
                            End If
                        End If
                        Fstr += "|><"
                        MyMstrAccessString += Fstr
                    End If
                Else
                    ' The transaction grid reaches this branch, and its rows also carry Cancel,
                    ' Print and Date columns.
                    If DGV.Rows(i).Cells("chkclmView").Value = True And DGV.Rows(i).Cells("chkclmNew").Value = True And DGV.Rows(i).Cells("chkclmEdit").Value = True And DGV.Rows(i).Cells("chkclmCancel").Value = True And DGV.Rows(i).Cells("chkclmDelete").Value = True Then
                        Fstr = Fstr
                    End If
                    If DGV.Rows(i).Cells("chkclmView").Value = True Or DGV.Rows(i).Cells("chkclmNew").Value = True Or DGV.Rows(i).Cells("chkclmEdit").Value = True Or DGV.Rows(i).Cells("chkclmCancel").Value = True Or DGV.Rows(i).Cells("chkclmDelete").Value = True Then
                        If DGV.Rows(i).Cells("chkclmView").Value = False Then
                            Fstr += "|V "
                        End If
                        If DGV.Rows(i).Cells("chkclmNew").Value = False Then
                            Fstr += "|N"
                        End If
                        If DGV.Rows(i).Cells("chkclmEdit").Value = False Then
                            Fstr += "|E"
                        End If
                        If DGV.Rows(i).Cells("chkclmCancel").Value = False Then
                            Fstr += "|C"
                        End If
                        If DGV.Rows(i).Cells("chkclmDelete").Value = False Then
                            Fstr += "|D"
                        End If
                        If DGV.Name = "dgvTransaction" Then
                            If DGV.Rows(i).Cells("chkclmPrint").Value = False Then
                                Fstr += "|P"
                            End If
                            If DGV.Rows(i).Cells("chkclmDate").Value = False Then
                                Fstr += "|A"
                            End If
                        End If
                        ' The closing "|><" separates entries. getEditMode splits on "><", so each
                        ' entry comes back with a trailing "|".
                        Fstr += "|><"
                        MyMstrAccessString += Fstr
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the group. It checks the user's right to create or update entries, requires a group
    ''' name, builds the access string from all four grids and writes one row.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' IIf chooses which activity to check from the edit flag. Without that right, the save
        ' stops before anything is read or written.
        If CheckUserPermission(IIf(MblnEditMode = True, UserActivity.UpdateEntry, UserActivity.new_Entry), "User Group", False, "") = False Then
            Exit Sub
        End If
        Try
            Dim Str As String
            Dim lngID As Integer
            ' Reset before encoding so that repeated saves on the same form start from an empty
            ' string.
            MyMstrAccessString = ""
            ' An empty name stops the save before the wait cursor is set.
            If txtUsername.Text = "" Then
                MsgBox("Please Enter GroupName", MsgBoxStyle.Information)
                txtUsername.Focus()
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The order is masters, transactions, accounts, reports. getEditMode matches entries
            ' by key, not by position, so the order only changes how the stored string reads.
            getAccessString(dgvMasterMenu)
            getAccessString(dgvTransaction)
            getAccessString(dgvAccounts)
            getAccessString(dgvReports)

            If MblnEditMode = False Then
                ' The new group's ID comes from GetMaxID on tblUsergroupmaster.ID and is written
                ' explicitly in the insert.
                lngID = GetMaxID("tblUsergroupmaster", "ID", "", "")
                ' The stored AccessLevel puts "|><" in front of the entries. Single quotes in the
                ' name and in the access text are doubled so they stay inside the SQL string
                ' literals. The date and time are stored as text in dd/MMM/yyyy and HH:mm:ss form.
                Str = "Insert Into tblUsergroupmaster (GroupName,AccessLevel,ID,UserID,SystemName,LastUpdateDate,LastUpdateTime)  values ('" & Replace(txtUsername.Text.ToString(), "'", "''") & "','" & Replace("|><" & MyMstrAccessString, "'", "''") & "'," & lngID & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"
            Else
                ' The update targets the ID kept in txtUsername.Tag, which getEditMode set when
                ' the group was loaded.
                Str = "Update tblUsergroupmaster set GroupName = '" & Replace(txtUsername.Text.ToString(), "'", "''") & "',AccessLevel = '" & Replace("|><" & MyMstrAccessString, "'", "''") & "', UserID  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "'  where ID =" & Val(txtUsername.Tag.ToString)
            End If
            cn.Execute(Str)
            ' A RecordCount of 0 counts as nothing written. The message shows the wrapper's
            ' exception text, and the throw then sends control to the Catch below, which shows a
            ' second message and skips the clear or close.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw New Exception("Unable to update to  Database tables")
            End If
            Me.Cursor = Cursors.Default
            ' A new group clears the form for the next entry, while an edited group closes the
            ' form.
            If MblnEditMode = False Then
                ClearControl()
            Else
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Entry point for callers. It stores the edit flag, then loads the given group into each grid,
    ''' or clears everything when not editing. RefId is used only in edit mode.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            ' Each call resets and fills one grid, and in edit mode each call runs the same query
            ' for RefId again.
            getEditMode(dgvMasterMenu, RefId)
            getEditMode(dgvTransaction, RefId)
            getEditMode(dgvAccounts, RefId)
            getEditMode(dgvReports, RefId)


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unticks every box in one grid. In edit mode it then reads GroupName and AccessLevel for
    ''' RefId and ticks boxes from the stored entries; otherwise it calls ClearControl.
    ''' </summary>
    Sub getEditMode(ByVal dgv As DataGridView, Optional ByVal RefId As Integer = 0)
        Try
            For i = 0 To dgv.Rows.Count - 1
                dgv.Rows(i).Cells("chkclmView").Value = False
                ' The accounts and report grids only have a View column, so the other columns are
                ' touched only for masters and transactions.
                If dgv.Name = "dgvAccounts" Or dgv.Name = "dgvReports" Then
                Else
                    dgv.Rows(i).Cells("chkclmNew").Value = False
                    dgv.Rows(i).Cells("chkclmEdit").Value = False
                    dgv.Rows(i).Cells("chkclmDelete").Value = False
                    If dgv.Name = "dgvTransaction" Then
                        dgv.Rows(i).Cells("chkclmCancel").Value = False
                        dgv.Rows(i).Cells("chkclmPrint").Value = False
                        dgv.Rows(i).Cells("chkclmDate").Value = False
                    End If
                End If
            Next


            If MblnEditMode = True Then
                Dim str As String()
                Dim strAccess As String()
                cn.Open("select GroupName,AccessLevel from tblUsergroupmaster where ID =" & RefId)
                ' The ID is kept in the Tag for the later update in btnSave_Click.
                txtUsername.Text = cn("GroupName")
                txtUsername.Tag = RefId
                If cn("accessLevel") <> "" Then
                    ' Splitting on "><" gives one piece per entry plus an empty last piece after
                    ' the final separator, which the loop bound UBound - 1 leaves out. For
                    ' example, "|><Customer|N|><Bank|><" gives "|", "Customer|N|", "Bank|" and "".
                    str = Split(cn("accessLevel"), "><")

                    For i As Integer = 0 To UBound(str) - 1
                        ' Blank pieces are skipped. The leading "|" from the prefix is not blank,
                        ' but its key is empty.
                        If Len(Trim(str(i))) > 0 Then
                            ' The piece "Customer|N|" splits into "Customer", "N" and "", and the
                            ' first part is the key compared with each row.
                            strAccess = Split(str(i), "|")

                            ' Every row of this grid is compared, so a key that belongs to another
                            ' grid simply finds no match here.
                            For k = 0 To dgv.Rows.Count - 1
                                Dim c As String = dgv.Name
                                Dim Fstr As String = String.Empty
                                If dgv.Name = "dgvTransaction" Then
                                    Fstr = dgv.Rows(k).Tag & "Key"
                                Else
                                    Fstr = dgv.Rows(k).Cells("clmUserAcess").Value
                                End If
                                If strAccess(0) = Fstr Then
                                    ' Exactly two parts with an empty last part (for example
                                    ' "Bank|" gives "Bank" and "") means no denied markers, so
                                    ' every right on the row is ticked.
                                    If strAccess(UBound(strAccess)) = "" And UBound(strAccess) = 1 Then
                                        dgv.Rows(k).Cells("chkclmView").Value = True
                                        If dgv.Name = "dgvAccounts" Or dgv.Name = "dgvReports" Then
                                        Else
                                            dgv.Rows(k).Cells("chkclmNew").Value = True
                                            dgv.Rows(k).Cells("chkclmEdit").Value = True
                                            dgv.Rows(k).Cells("chkclmDelete").Value = True
                                            If dgv.Name = "dgvTransaction" Then
                                                dgv.Rows(k).Cells("chkclmPrint").Value = True
                                                dgv.Rows(k).Cells("chkclmCancel").Value = True
                                                dgv.Rows(k).Cells("chkclmDate").Value = True
                                            End If
                                        End If
                                    Else
                                        ' Otherwise each right is ticked unless its marker appears
                                        ' in the piece. For "Customer|N|", View, Edit and Delete
                                        ' are ticked and New is not. The search covers the whole
                                        ' piece, including the key.
                                        If InStr(1, str(i), "|V") > 0 Then
                                            dgv.Rows(k).Cells("chkclmView").Value = False
                                        Else
                                            dgv.Rows(k).Cells("chkclmView").Value = True
                                        End If
                                        If dgv.Name = "dgvAccounts" Or dgv.Name = "dgvReports" Then
                                        Else
                                            If InStr(1, str(i), "|N") > 0 Then
                                                dgv.Rows(k).Cells("chkclmNew").Value = False
                                            Else
                                                dgv.Rows(k).Cells("chkclmNew").Value = True
                                            End If
                                            If InStr(1, str(i), "|E") > 0 Then
                                                dgv.Rows(k).Cells("chkclmEdit").Value = False
                                            Else
                                                dgv.Rows(k).Cells("chkclmEdit").Value = True
                                            End If
                                            If InStr(1, str(i), "|D") > 0 Then
                                                dgv.Rows(k).Cells("chkclmDelete").Value = False
                                            Else
                                                dgv.Rows(k).Cells("chkclmDelete").Value = True
                                            End If

                                            ' Print, Cancel and Date are decoded only for the
                                            ' transaction grid, the only grid with those columns.
                                            If dgv.Name = "dgvTransaction" Then
                                                If InStr(1, str(i), "|P") > 0 Then
                                                    dgv.Rows(k).Cells("chkclmPrint").Value = False
                                                Else
                                                    dgv.Rows(k).Cells("chkclmPrint").Value = True
                                                End If
                                                If InStr(1, str(i), "|C") > 0 Then
                                                    dgv.Rows(k).Cells("chkclmCancel").Value = False
                                                Else
                                                    dgv.Rows(k).Cells("chkclmCancel").Value = True
                                                End If
                                                If InStr(1, str(i), "|A") > 0 Then
                                                    dgv.Rows(k).Cells("chkclmDate").Value = False
                                                Else
                                                    dgv.Rows(k).Cells("chkclmDate").Value = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If
            Else
                ' For a new group, every grid and the name box are reset.
                ClearControl()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Empties the name, sets its Tag to 0 and unticks every box in all four grids. It is used for
    ''' a new group and after each successful insert.
    ''' </summary>
    Sub ClearControl()
        Try
            txtUsername.Text = ""
            txtUsername.Tag = 0
            txtUsername.Focus()
            Dim i As Integer
            For i = 0 To dgvMasterMenu.Rows.Count - 1
                dgvMasterMenu.Rows(i).Cells("chkclmView").Value = False
                dgvMasterMenu.Rows(i).Cells("chkclmNew").Value = False
                dgvMasterMenu.Rows(i).Cells("chkclmEdit").Value = False
                dgvMasterMenu.Rows(i).Cells("chkclmDelete").Value = False
            Next
            For i = 0 To dgvTransaction.Rows.Count - 1
                dgvTransaction.Rows(i).Cells("chkclmView").Value = False
                dgvTransaction.Rows(i).Cells("chkclmNew").Value = False
                dgvTransaction.Rows(i).Cells("chkclmEdit").Value = False
                dgvTransaction.Rows(i).Cells("chkclmCancel").Value = False
                dgvTransaction.Rows(i).Cells("chkclmDelete").Value = False
                dgvTransaction.Rows(i).Cells("chkclmPrint").Value = False
                dgvTransaction.Rows(i).Cells("chkclmDate").Value = False
            Next
            For i = 0 To dgvAccounts.Rows.Count - 1
                dgvAccounts.Rows(i).Cells("chkclmView").Value = False

            Next
            For i = 0 To dgvReports.Rows.Count - 1
                dgvReports.Rows(i).Cells("chkclmView").Value = False

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Click rules for the masters grid. CommitEdit runs first so the clicked box's new value can
    ''' be read at once. Row 0 is the check-all row: its View box sets View on every row, and its
    ''' New, Edit and Delete boxes copy to every row and, when ticked, also tick View on all rows.
    ''' On any other row, unticking View clears New, Edit and Delete, and ticking one of those ticks
    ''' View. Exceptions are swallowed without a message.
    ''' </summary>
    Private Sub dgvMasterMenu_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMasterMenu.CellContentClick
        Try
            Dim childClick As Boolean = False
            dgvMasterMenu.CommitEdit(DataGridViewDataErrorContexts.Commit)
            If e.RowIndex = 0 Then
                childClick = False
            Else
                childClick = True
            End If
            If e.ColumnIndex = 1 Then
                If childClick = False Then
                    For i = 0 To dgvMasterMenu.Rows.Count - 1
                        ' The right-hand side is a comparison, so each row's View becomes True
                        ' exactly when row 0's View is ticked.
                        dgvMasterMenu.Rows(i).Cells("chkclmView").Value = dgvMasterMenu.Rows(0).Cells("chkclmView").Value = True
                    Next
                ElseIf dgvMasterMenu.Rows(e.RowIndex).Cells("chkclmView").Value = False Then
                    dgvMasterMenu.Rows(e.RowIndex).Cells("chkclmNew").Value = False
                    dgvMasterMenu.Rows(e.RowIndex).Cells("chkclmEdit").Value = False
                    dgvMasterMenu.Rows(e.RowIndex).Cells("chkclmDelete").Value = False
                End If
            End If
            Dim strHeader As String = ""
            ' Maps the column index to a column name using the order set in createcheckboxcolumn:
            ' 2 New, 3 Edit, 4 Delete.
            Select Case e.ColumnIndex
                Case 2
                    strHeader = "chkclmNew"
                Case 3
                    strHeader = "chkclmEdit"
                Case 4
                    strHeader = "chkclmDelete"
            End Select
            If e.ColumnIndex >= 2 And e.ColumnIndex <= 4 Then
                If childClick = False Then
                    For j = 0 To dgvMasterMenu.Rows.Count - 1
                        dgvMasterMenu.Rows(j).Cells(strHeader).Value = dgvMasterMenu.Rows(0).Cells(strHeader).Value
                        If dgvMasterMenu.Rows(0).Cells(strHeader).Value = True Then
                            dgvMasterMenu.Rows(j).Cells("chkclmView").Value = True
                        End If
                    Next
                ElseIf dgvMasterMenu.Rows(e.RowIndex).Cells(strHeader).Value = True Then
                    dgvMasterMenu.Rows(e.RowIndex).Cells("chkclmView").Value = True
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the masters grid rules to the transaction columns, with Cancel, Print and Date
    ''' handled the same way as New, Edit and Delete. Exceptions are swallowed without a message.
    ''' </summary>
    Private Sub dgvTransaction_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTransaction.CellContentClick
        dgvTransaction.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Try
            Dim childClick As Boolean = False
            If e.RowIndex = 0 Then
                childClick = False
            Else
                childClick = True
            End If
            ' The clicked row is read-only while the cascade runs and is made editable again at
            ' the end.
            dgvTransaction.Rows(e.RowIndex).ReadOnly = True
            If e.ColumnIndex = 1 Then
                If childClick = False Then
                    For i = 0 To dgvTransaction.Rows.Count - 1
                        dgvTransaction.Rows(i).Cells("chkclmView").Value = dgvTransaction.Rows(0).Cells("chkclmView").Value = True
                    Next
                ElseIf dgvTransaction.Rows(e.RowIndex).Cells("chkclmView").Value = False Then
                    dgvTransaction.Rows(e.RowIndex).Cells("chkclmNew").Value = False
                    dgvTransaction.Rows(e.RowIndex).Cells("chkclmEdit").Value = False
                    dgvTransaction.Rows(e.RowIndex).Cells("chkclmCancel").Value = False
                    dgvTransaction.Rows(e.RowIndex).Cells("chkclmDelete").Value = False
                    dgvTransaction.Rows(e.RowIndex).Cells("chkclmPrint").Value = False
                    dgvTransaction.Rows(e.RowIndex).Cells("chkclmDate").Value = False
                End If
            End If
            Dim strHeader As String = ""
            ' Column indexes follow createcheckboxcolumn for this grid: 2 New, 3 Edit, 4 Cancel, 5
            ' Delete, 6 Print, 7 Date.
            Select Case e.ColumnIndex
                Case 2
                    strHeader = "chkclmNew"
                Case 3
                    strHeader = "chkclmEdit"
                Case 4
                    strHeader = "chkclmCancel"
                Case 5
                    strHeader = "chkclmDelete"
                Case 6
                    strHeader = "chkclmPrint"
                Case 7
                    strHeader = "chkclmDate"
            End Select
            If e.ColumnIndex >= 2 And e.ColumnIndex <= 8 Then
                If childClick = False Then
                    For j = 0 To dgvTransaction.Rows.Count - 1
                        dgvTransaction.Rows(j).Cells(strHeader).Value = dgvTransaction.Rows(0).Cells(strHeader).Value
                        If dgvTransaction.Rows(0).Cells(strHeader).Value = True Then
                            dgvTransaction.Rows(j).Cells("chkclmView").Value = True
                        End If
                    Next
                ElseIf dgvTransaction.Rows(e.RowIndex).Cells(strHeader).Value = True Then
                    dgvTransaction.Rows(e.RowIndex).Cells("chkclmView").Value = True
                End If
            End If
            dgvTransaction.Rows(e.RowIndex).ReadOnly = False
        Catch ex As Exception
        End Try


    End Sub

    Private Sub dgvAccounts_BackgroundColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvAccounts.BackgroundColorChanged

    End Sub

    ''' <summary>
    ''' Group rules for the accounts grid, which has only View. Rows 0, 14 and 22 are treated as
    ''' group rows covering rows 1 to 13, 15 to 21 and 23 to 29, and a group row's View state is
    ''' copied to its whole range.
    ''' </summary>
    Private Sub dgvAccounts_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAccounts.CellContentClick
        Dim i, p, FromIndex As Integer
        Try
            dgvTransaction.CommitEdit(DataGridViewDataErrorContexts.Commit)

            Dim TIndex As Integer
            i = e.RowIndex

            ' For any other row, FromIndex and TIndex stay 0, so the loop below only looks at row
            ' 0 itself.
            If e.RowIndex = 0 Or e.RowIndex = 14 Or i = 22 Then
                If i = 0 Then
                    FromIndex = i + 1
                    TIndex = 13
                ElseIf i = 14 Then
                    FromIndex = i + 1
                    TIndex = 21
                ElseIf i = 22 Then
                    FromIndex = i + 1
                    TIndex = 29
                End If

                dgvAccounts.Rows(e.RowIndex).ReadOnly = True
                If e.ColumnIndex = 1 Then
                    If dgvAccounts.Rows(i).Cells("chkclmView").Value = True Then
                        For p = FromIndex To TIndex
                            dgvAccounts.Rows(p).Cells("chkclmView").Value = True
                        Next
                    Else
                        For p = FromIndex To TIndex
                            dgvAccounts.Rows(p).Cells("chkclmView").Value = False
                        Next
                    End If
                End If
            End If
            dgvAccounts.Rows(e.RowIndex).ReadOnly = False
            ' After the click, any unticked row in the range clears row 0's View box. For example,
            ' unticking row 14 unticks rows 15 to 21 and therefore also row 0.
            For p1 = FromIndex To TIndex
                dgvAccounts.Rows(e.RowIndex).ReadOnly = True
                If dgvAccounts.Rows(p1).Cells("chkclmView").Value = False Then
                    dgvAccounts.Rows(0).Cells("chkclmView").Value = False
                End If
                dgvAccounts.Rows(e.RowIndex).ReadOnly = False
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only commits the pending edit of the transaction grid; report boxes have no linked rules.
    ''' </summary>
    Private Sub dgvReports_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReports.CellContentClick
        dgvTransaction.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Double-clicks are sent to the click handler, so a quick second click still applies the
    ''' masters rules.
    ''' </summary>
    Private Sub dgvMasterMenu_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMasterMenu.CellContentDoubleClick
        dgvMasterMenu_CellContentClick(sender, e)
    End Sub

    ''' <summary>
    ''' Double-clicks are sent to the click handler, so a quick second click still applies the
    ''' transaction rules.
    ''' </summary>
    Private Sub dgvTransaction_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTransaction.CellContentDoubleClick
        dgvTransaction_CellContentClick(sender, e)
    End Sub
End Class
