''' <summary>
''' Lists ledger accounts in groups 10 and 11 that have a mobile number, lets the user tick rows,
''' and sends one message to every ticked number through an HTTP template kept in the per-company
''' settings store. The shared sqlControl `rs` holds the query result. Its table gets two extra
''' columns and is bound to the grid through its binding source. The search box filters it, and the
''' select-all checkbox rewrites it. Sending reads the ticked rows from the grid, substitutes the
''' numbers and message text into the template, and passes the resulting string to SendSMSWHATSAPP.
''' </summary>
Public Class frmGroupSMS
    Dim rs As New sqlControl

    Public Sub Loadwindow(ByVal ItemID As Integer, Optional ByVal Batch As String = "", Optional ByVal vchID As Integer = 0, Optional ByVal Fromdate As String = "", Optional ByVal ToDate As String = "", Optional ByVal tabindex As String = "")
        Try
            ' Setting SelectedIndex raises SelectedIndexChanged, but that handler returns early
            ' unless the combo is the active control, so the grid is filled by this explicit call.
            cboFilterAndFill.SelectedIndex = 0
            Call FilterAndFill()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FilterAndFill()
        Try
            Me.Cursor = Cursors.WaitCursor
            EnableDisableMyControls(False)
            ' Lets the wait cursor and the disabled controls repaint before the blocking query
            ' runs.
            Application.DoEvents()

            Select Case cboFilterAndFill.SelectedIndex
                Case 0 'All
                    ' The case comments call group 10 customers and group 11 suppliers. isnull
                    ' turns a null number into 0, whose length is 1, so the > 5 test drops both
                    ' nulls and short entries such as "12345".
                    rs.Open("Select LID,LAliasName,MobileNo From tblLedger Where AccountGroupID In (10,11) and len(isnull(MobileNo,0)) > 5 Order By LAliasName ")
                Case 1 'Customer
                    rs.Open("Select LID,LAliasName,MobileNo From tblLedger Where AccountGroupID In (10) and len(isnull(MobileNo,0)) > 5 Order By LAliasName ")
                Case 2 'Supplier
                    rs.Open("Select LID,LAliasName,MobileNo From tblLedger Where AccountGroupID In (11) and len(isnull(MobileNo,0)) > 5 Order By LAliasName ")
            End Select

            ' With no rows returned, the grid keeps whatever it showed before.
            If Not rs.eof Then

                If rs.sqlDT.Rows.Count > 0 And rs.sqlDT.Columns.Count > 0 Then

                    ' The grid is unbound first because Rows.Clear throws on a data-bound grid.
                    dgvCustomerSupplier.DataSource = Nothing
                    dgvCustomerSupplier.Rows.Clear()
                    dgvCustomerSupplier.Columns.Clear()

                    'Add Extra Column to datatable
                    Dim column As New DataColumn("Select", Type.GetType("System.Boolean"))
                    rs.sqlDT.Columns.Add(column)
                    ' Select is moved to ordinal 0 and SlNo to ordinal 1, ahead of the queried
                    ' columns. The loop below writes Item(0) and Item(1), so it depends on these
                    ' positions.
                    column.SetOrdinal(0)

                    'Add Extra Column to datatable
                    Dim clCol As New DataColumn("SlNo", Type.GetType("System.Int64"))
                    rs.sqlDT.Columns.Add(clCol)
                    clCol.SetOrdinal(1)
                    clCol.ReadOnly = False

                    For i = 0 To rs.sqlDT.Rows.Count - 1
                        ' Assigning 1 to the Boolean column stores True, so every row starts
                        ' ticked. SlNo is the 1-based position at fill time, so the third row gets
                        ' 3, and it keeps that number when the search filter hides other rows.
                        rs.sqlDT.Rows(i).Item(0) = 1
                        rs.sqlDT.Rows(i).Item(1) = i + 1
                    Next


                    ' The column names used below come from the SELECT list, so renaming a field
                    ' in the query breaks these lookups.
                    dgvCustomerSupplier.DataSource = rs.bsData
                    dgvCustomerSupplier.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                    dgvCustomerSupplier.Columns("LID").Visible = False
                    dgvCustomerSupplier.Columns("Select").Width = 50
                    dgvCustomerSupplier.Columns("SlNo").Width = 50
                    dgvCustomerSupplier.Columns("MobileNo").Width = 100
                    ' EditOnEnter lets a single click toggle a Select checkbox instead of first
                    ' entering edit mode.
                    dgvCustomerSupplier.EditMode = DataGridViewEditMode.EditOnEnter

                    dgvCustomerSupplier.Columns("Select").ReadOnly = False
                    dgvCustomerSupplier.Columns("LID").ReadOnly = True
                    dgvCustomerSupplier.Columns("SlNo").ReadOnly = True
                    dgvCustomerSupplier.Columns("LAliasName").ReadOnly = True
                    dgvCustomerSupplier.Columns("MobileNo").ReadOnly = True

                End If
            End If

            Application.DoEvents()
            Me.Cursor = Cursors.Default
            EnableDisableMyControls(True)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            EnableDisableMyControls(True)
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Walks only the form's direct child controls, not controls nested inside containers. A
    ''' control matches only when its exact type is one of the six listed, so subclasses are left
    ''' alone. On Error Resume Next skips any control that fails.
    ''' </summary>
    Private Sub EnableDisableMyControls(ByVal blnEnable As Boolean)
        On Error Resume Next

        Dim ctrls = Me.Controls.GetEnumerator

        Do While ctrls.MoveNext()
            Dim ctl = ctrls.Current
            With ctl
                If .GetType Is GetType(TextBox) Or .GetType Is GetType(ComboBox) Or .GetType Is GetType(ListBox) Or .GetType Is GetType(CheckedListBox) Or .GetType Is GetType(DataGridView) Or .GetType Is GetType(Button) Then
                    .enabled = blnEnable
                End If
            End With
        Loop
        If TypeOf ctrls Is IDisposable Then
            TryCast(ctrls, IDisposable).Dispose()
        End If
    End Sub

    ''' <summary>
    ''' String.Replace substitutes every occurrence of each tag. For example,
    ''' "to=&lt;TOMOBILENUMBERS&gt;&amp;text=&lt;MESSAGE&gt;" with ",9800,9700" and "Hi" gives
    ''' "to=,9800,9700&amp;text=Hi". On an exception it returns an empty string, which the send
    ''' handler reports as an incorrect API.
    ''' </summary>
    Private Function APIDataReplacement(ByVal strMobileNumbers As String) As String
        Try
            Dim strSMSAPI As String = ""
            strSMSAPI = txtSMSAPI.Text
            strSMSAPI = txtSMSAPI.Text
            strSMSAPI = strSMSAPI.Replace("<TOMOBILENUMBERS>", strMobileNumbers)
            strSMSAPI = strSMSAPI.Replace("<MESSAGE>", txtSMS.Text)
            Return strSMSAPI
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return ""
        End Try
    End Function

    Private Sub txtsearch_FontChanged(sender As Object, e As EventArgs) Handles txtsearch.FontChanged

    End Sub

    Private Sub txtsearch_GotFocus(sender As Object, e As EventArgs) Handles txtsearch.GotFocus
        textboxgotfocus(txtsearch)
    End Sub

    ''' <summary>
    ''' An empty box resets Tag to 0 and clears the filter. Otherwise, rows are filtered by a
    ''' substring match on LAliasName.
    ''' </summary>
    Public Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsearch.KeyDown
        Try
            If txtsearch.Text = "" Then
                txtsearch.Tag = 0
            End If

            If txtsearch.Text = "" Then
                rs.Filter("")

            Else

                ' Apostrophes are doubled so a name typed as O'Neil becomes O''Neil and does not
                ' end the quoted literal in the filter expression.
                rs.Filter(String.Format("LAliasName like  '%{0}%' ", txtsearch.Text.ToString().Replace("'", "''")))

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Function FillItem(ByVal SearchString As String) As Boolean
        Try
            If SearchString <> "" Then

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return False
    End Function

    Private Sub frmGroupSMS_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Try
            Dim Window As New WindowStyles
            Window.changewindowColor(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub frmGroupSMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim lang As New mylanguage
            Try
                lang.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try

            'Load SMS API
            Try
                ' The section name ends with the company code, so each company keeps its own
                ' template. btnSaveAPI writes this same key, and a failed read silently leaves the
                ' box empty.
                txtSMSAPI.Text = GetSetting("Valnorio", "SMSAPI" & DCSApp.CompanyCode, "SMSAPI", "")
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtsearch_LostFocus(sender As Object, e As EventArgs) Handles txtsearch.LostFocus
        textboxlostfocus(txtsearch)
    End Sub

    Private Sub txtsearch_TextChanged(sender As Object, e As EventArgs) Handles txtsearch.TextChanged
        If txtsearch.Text = "" Then
            txtsearch.Tag = 0
        End If
    End Sub

    Private Sub cboFilterAndFill_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilterAndFill.SelectedIndexChanged
        On Error Resume Next
        ' This skips refills caused by code, such as Loadwindow setting the index. If
        ' ActiveControl is Nothing, the comparison raises an error, and Resume Next continues with
        ' the call, so the grid is refilled in that case.
        If Not Me.ActiveControl.Name = cboFilterAndFill.Name Then Exit Sub
        Call FilterAndFill()
    End Sub

    Private Sub txtSMS_TextChanged(sender As Object, e As EventArgs) Handles txtSMS.TextChanged
        ' The count is the raw string length, so spaces and line breaks are included.
        lblCharCount.Text = "Total Characaters = " & CStr(txtSMS.Text.Length)
    End Sub

    Private Sub BtnSendSMS_Click(sender As Object, e As EventArgs) Handles btnSendSMS.Click
        Try
            Dim strAPI As String = ""
            Dim strAPISent As String = ""
            Me.Cursor = Cursors.WaitCursor
            EnableDisableMyControls(False)

            ' The template must be non-empty and contain both tags that APIDataReplacement
            ' replaces. Each early exit re-enables the controls and restores the cursor, since the
            ' Catch block runs only on exceptions.
            If Not (txtSMSAPI.Text <> "" And txtSMSAPI.Text.Contains("<TOMOBILENUMBERS>") And txtSMSAPI.Text.Contains("<MESSAGE>")) Then
                MessageBox.Show("SMS API not found. Please provide SMS API in settings.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                EnableDisableMyControls(True)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            strAPI = txtSMSAPI.Text

            If strAPI = "" Then
                MessageBox.Show("Cant send SMS now .Default SMS is not set in this application.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                EnableDisableMyControls(True)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Trim makes a message of only spaces count as empty.
            If Trim(txtSMS.Text) = "" Then
                MessageBox.Show("There is no message to send. Please provide valid message.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                EnableDisableMyControls(True)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'Get Mobile Numbers
            Dim strMobileNumbers As String = ""
            With dgvCustomerSupplier
                ' Each ticked row appends a comma and its number, so the list starts with a comma.
                ' For example, ticked rows 9800 and 9700 give ",9800,9700".
                For i = 0 To dgvCustomerSupplier.Rows.Count - 1
                    If .Item("Select", i).Value = True Then
                        strMobileNumbers = strMobileNumbers & "," & .Item("MobileNo", i).Value
                    End If
                Next
            End With

            ' An empty list means no row was ticked.
            If strMobileNumbers = "" Then
                MessageBox.Show("Cant send SMS now .Customer is not having valid Mobile No.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                EnableDisableMyControls(True)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            strAPISent = APIDataReplacement(strMobileNumbers)

            If strAPISent <> "" Then
                ' "SMS" is the first argument and the filled template the second. The five
                ' remaining arguments are passed as empty strings.
                SendSMSWHATSAPP("SMS", strAPISent, "", "", "", "", "")
            Else
                MessageBox.Show("Cant send SMS now. Incorrect API. Check API tags in settings.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            EnableDisableMyControls(True)
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            EnableDisableMyControls(True)
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName & "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


    Private Sub dgvCustomerSupplier_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomerSupplier.CellContentClick
        On Error Resume Next
        If Not Me.ActiveControl.Name = dgvCustomerSupplier.Name Then Exit Sub

    End Sub

    Private Sub btnRefreshCustomerCount_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgvCustomerSupplier_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomerSupplier.CellClick
        On Error Resume Next
        If Not Me.ActiveControl.Name = dgvCustomerSupplier.Name Then Exit Sub

    End Sub

    Private Sub btnSaveAPI_Click(sender As Object, e As EventArgs) Handles btnSaveAPI.Click
        On Error Resume Next
        ' Writes the same per-company key that Load reads, and errors are ignored.
        SaveSetting("Valnorio", "SMSAPI" & DCSApp.CompanyCode, "SMSAPI", txtSMSAPI.Text)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub LstTags_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTags.SelectedIndexChanged

    End Sub

    Private Sub lstTags_DoubleClick(sender As Object, e As EventArgs) Handles lstTags.DoubleClick
        Try
            ' Inserts the chosen tag at the caret in the template box, replacing any selected
            ' text. With nothing selected, SelectedItem is Nothing and the resulting exception is
            ' swallowed.
            txtSMSAPI.SelectedText = lstTags.SelectedItem.ToString()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkSelect_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelect.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Iterates the table's rows directly, not the grid, so rows hidden by the search
            ' filter are ticked or unticked too. AcceptChanges after each row commits that row's
            ' edit at once.
            For Each dr As DataRow In rs.sqlDT.Rows
                dr("Select") = chkSelect.Checked
                rs.sqlDT.AcceptChanges()
            Next

        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
