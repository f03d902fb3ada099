' Provides a pop-up ledger picker that loads active ledgers (customers, suppliers, both, or given
' account groups) into a grid, filters them as the user types, and shows the highlighted ledger's
' alias, name and current balance. SetFormType builds the query, binds rsbind to DGVsearch, fills
' the search-field combo and applies the saved column choices. Grid selection and arrow keys in
' txtSearch refresh the labels, and btnEnter_Click copies them into CONTROLPASSED on the first
' assigned caller form before hiding the window. A caller must set CONTROLPASSED and one
' formpassed field, and call SetFormType, before a pick is returned; function keys also open
' ledger editing, customer analysis and a ledger report.
Imports Google.Apis.Drive.v3
Imports System.Data.OleDb

Public Class frmsubWindowLedger
    ''' <summary>
    ''' Caller's text box that receives the chosen ledger's alias as Text and its LID as Tag when a
    ''' row is accepted.
    ''' </summary>
    Public CONTROLPASSED As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Caller slots: btnEnter_Click tests them in declaration order and serves only the first one
    ''' that is not Nothing, so only one should be set at a time.
    ''' </summary>
    Public formpassed As frmtransaction
    Public formpassedinward As frmInwardtransaction
    Public formpassedTouch As frmTouchEntry
    Public formpassedreport As frmMyreports
    Public formpassedreceipt As frmReceiptGST
    Public formpassedCustomerAnalysis As frmCustomerAnalysis
    ''' <summary>
    ''' Cost-centre ID as text; it is converted to Integer and passed to the balance functions only
    ''' when DCSApp.BlnCostCentre is on, otherwise 0 is used.
    ''' </summary>
    Public PassedCCID As String
    ''' <summary>
    ''' Drag state for moving the window by its body: drag is set on mouse down and cleared on mouse
    ''' up, and mousex/mousey hold the cursor's offset from the form's top-left corner.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex, mousey As Integer
    ''' <summary>
    ''' Page layout bookkeeping keyed by page number, with the maximum page counts across and down.
    ''' </summary>
    Private pages As Dictionary(Of Integer, pageDetails)
    Private maxPagesWide As Integer
    Private maxPagesTall As Integer
    ''' <summary>
    ''' Holds the loaded ledger rows; its bsData is the grid's data source and its Filter narrows
    ''' the rows as the user types.
    ''' </summary>
    Dim rsbind As New sqlControl
    ''' <summary>
    ''' Set by SetFormType to CUSTOMER, SUPPLIER or another type name; btnNew_Click exits while it
    ''' is still Nothing, and it is passed on to LoadForm and frmLedger.Loadwindow.
    ''' </summary>
    Public MSearchFormtype As String
    Public MSearchQuery As String
    Public MSearchFields As String
    ''' <summary>
    ''' Voucher type IDs forwarded unchanged to LoadForm when editing a ledger.
    ''' </summary>
    Public MVchtypeID As Integer
    Public MParentVchtypeID As Integer

    Private Sub frmsubWindowLedger_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Returns focus to the search box each time the window is reactivated, so typing filters
        ' at once after the window is shown again.
        txtSearch.Focus()
    End Sub

    Private Sub frmSubwindow_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.BackColor = My.Settings.MyContrastColor
        '-- For Custom DGV Header
        DGVsearch.EnableHeadersVisualStyles = False
        For Each c In DGVsearch.Columns
            c.HeaderCell.Style.BackColor = Color.FromArgb(38, 64, 81)
            c.HeaderCell.Style.ForeColor = Color.WhiteSmoke
        Next
        DGVsearch.DefaultCellStyle.SelectionBackColor = Color.FromArgb(253, 111, 81)
        DGVsearch.DefaultCellStyle.SelectionForeColor = Color.Black
        DGVsearch.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty
        DGVsearch.RowsDefaultCellStyle.BackColor = Color.FromArgb(162, 212, 180)
        DGVsearch.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(237, 241, 208)
        DGVsearch.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DGVsearch.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
        DGVsearch.RowHeadersVisible = False
        DGVsearch.BackgroundColor = Color.FromArgb(162, 212, 180)
    End Sub
    ''' <summary>
    ''' Shortcut keys: F3 new, F4 edit, F6 analysis, F7 ledger report, F12 switches between the
    ''' customer and supplier lists, F8 reloads the customer list, and Escape hides the window so
    ''' the caller can show it again.
    ''' </summary>
    Private Sub frmSubwindow_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Me.Cursor = Cursors.AppStarting
        If e.KeyCode = Keys.F3 Then
            btnNew_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            btnEdit_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            BTNaNALYSIS_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            btnledger_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            ' Loads whichever list is not currently checked; the Nothing arguments are fine
            ' because the option handlers ignore them.
            If optSupplier.Checked Then
                optCustomer_CheckedChanged(Nothing, Nothing)
            Else
                optSupplier_CheckedChanged(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F8 Then
            Me.Cursor = Cursors.WaitCursor
            ' The caption change and DoEvents let the "please wait" text paint before the reload
            ' blocks the UI thread.
            Me.Text = "ledger View (Refreshing Items. Please wait.)"
            Application.DoEvents()
            ' F8 always reloads as CUSTOMER, whichever list was shown before.
            SetFormType("", "CUSTOMER", 0)
            DGVsearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            DGVsearch.Cursor = Cursors.Default

            Me.Cursor = Cursors.Default
            frmMDIParent.Cursor = Cursors.Default
            '-- For wait message
            Application.DoEvents()
            '-- Show message
            Me.Text = "ledger View (Refresh Completed)"
        ElseIf e.KeyCode = Keys.Escape Then
            ' Hiding rather than closing keeps the instance and its caller references alive for
            ' the next use.
            Me.Hide()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Records where the cursor sits inside the form, e.g. cursor at (500,300) with the form at
    ''' Left 420, Top 250 gives offsets 80 and 50.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            drag = True
            mousex = Windows.Forms.Cursor.Position.X - Me.Left
            mousey = Windows.Forms.Cursor.Position.Y - Me.Top
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keeps that offset while dragging: with offsets 80 and 50, moving the cursor to (600,320)
    ''' puts the form at Left 520, Top 270; each step also updates My.Settings.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            My.Settings.SubWindowleft = Microsoft.VisualBasic.Val(Me.Left.ToString)
            My.Settings.SubWindowTop = Microsoft.VisualBasic.Val(Me.Top.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Persists the last position through AppSettingsManage only once, when the drag ends.
    ''' </summary>
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        drag = False
        AppSettingsManage("SubWindowleft", True, My.Settings.SubWindowleft)
        AppSettingsManage("SubWindowtop", True, My.Settings.SubWindowTop)
    End Sub
    Private Sub frmSearchFast_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim mywindowstyle As New WindowStyles
            mywindowstyle.changewindowColor(CType(Me, Form))
            cboSearchType.SelectedIndex = 0
            txtSearch.Focus()
            ' The window is shown as an MDI child of the main form and takes its icon.
            Me.MdiParent = frmMDIParent
            Me.Icon = frmMDIParent.Icon

            Dim mylanguage As New mylanguage
            ' A language-setting failure is only reported, so the rest of the load still
            ' completes.
            Try
                mylanguage.SetLanguageinForm(Me)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the list for a type: an empty accountgroupID selects the fixed customer, supplier
    ''' or combined queries from tblLedger groups 10 and 11, while a non-empty ID list builds a
    ''' query that computes each balance through dbo.getCurrentBalance rounded to DCSApp.Gdecimal
    ''' places. It then binds the grid, refills the search combo and applies saved column
    ''' visibility.
    ''' </summary>
    Sub SetFormType(ByVal mySearchQuery As String, ByVal vchtype As String, ByVal vchtypeID As Integer, Optional ByVal accountgroupID As String = "")
        MSearchQuery = mySearchQuery
        lblcaption.Text = "Search " & vchtype
        MSearchFormtype = vchtype
        Try
            Dim cpid As Integer = 0
            ' The cost centre only reaches the group-ID query; the fixed queries read
            ' CurrentBalance straight from tblLedger.
            If DCSApp.BlnCostCentre Then
                cpid = PassedCCID
            End If
            If accountgroupID = "" Then
                optCustomer.Visible = True
                optSupplier.Visible = True
                If vchtype = "CUSTOMER" Then
                    ' The Anywhere column concatenates the text fields so the default search can
                    ' match any of them with one LIKE filter.
                    MSearchQuery = " SELECT  LID ,LAliasName,LName,ledgeraliasnameUnicode, CurrentBalance,Address,Phone,MobileNo,LedgerName +LAliasName +Address+Phone+MobileNo+Fax+ledgeraliasnameUnicode  as Anywhere FROM tblLedger where activestatus=1 and AccountGroupID  in (10,11) and GroupName='CUSTOMER' Order by LName"
                    optCustomer.Checked = True
                    optSupplier.Checked = False
                    BTNaNALYSIS.Visible = True
                    Me.Text = "Customer Subwindow"
                ElseIf vchtype = "SUPPLIER" Then
                    optCustomer.Checked = False
                    optSupplier.Checked = True
                    Me.Text = "Supplier Subwindow"
                    MSearchQuery = " SELECT  LID ,LAliasName,LName,ledgeraliasnameUnicode, CurrentBalance,Address,Phone,MobileNo,LName +LAliasName +Address+Phone+MobileNo+Fax+ledgeraliasnameUnicode  as Anywhere FROM tblLedger where activestatus=1 and AccountGroupID  in (10,11) and GroupName='SUPPLIER' Order by LName"
                    BTNaNALYSIS.Visible = True
                Else
                    optCustomer.Visible = False
                    optSupplier.Visible = False
                    Me.Text = "Customer/Supplier Subwindow"
                    MSearchQuery = " SELECT  LID ,LAliasName,LName,ledgeraliasnameUnicode, CurrentBalance,Address,Phone,MobileNo,LName +LAliasName +Address+Phone+MobileNo+Fax+ledgeraliasnameUnicode  as Anywhere FROM tblLedger where activestatus=1 and AccountGroupID  in (10,11)  Order by LName"
                End If

            Else
                MSearchQuery = " SELECT  LID ,LAliasName,LName,ledgeraliasnameUnicode," &
                    "round(CONVERT(float, dbo.getCurrentBalance(LID," & cpid & "))," & DCSApp.Gdecimal & ") as CurrentBalance,Address,Phone,MobileNo,LedgerName +LAliasName +Address+Phone+MobileNo+Fax  as Anywhere FROM tblLedger where activestatus=1 and AccountGroupID  in (" & accountgroupID & ")  Order by LName"
                optCustomer.Visible = False
                optSupplier.Visible = False
            End If

            ' Binding happens only when a query exists; the grid's DataBindingComplete handler
            ' then hides the LID column.
            If MSearchQuery <> "" Then
                rsbind.Open(MSearchQuery)
                DGVsearch.DataSource = rsbind.bsData
            End If
            ' Splits the query text on commas so each field after the first can be paired with the
            ' text at the same position.
            Dim allcoumns As String() = MSearchQuery.Split(",")
            cboSearchType.Items.Clear()

            ' Index 0 is always AnyWhere, which txtSearch_TextChanged treats as a search on the
            ' Anywhere column; the remaining items are the field names from position 1, skipping
            ' LID.
            cboSearchType.Items.Add("AnyWhere")
            MSearchFields = ""
            For cols As Integer = 1 To rsbind.FieldCount() - 1
                cboSearchType.Items.Add(rsbind.FieldName(cols).ToString)
                MSearchFields = MSearchFields & allcoumns(cols) & " + ' ' +  "
            Next
            If MSearchFields.Length > 0 Then
                MSearchFields = Microsoft.VisualBasic.Left(MSearchFields, MSearchFields.Length - 4)
            End If

            If (cboSearchType.Items.Count > 0) Then
                cboSearchType.SelectedIndex = 0
            End If
            LSTSettings.Items.Clear()
            LSTSettings.AddItem("LAliasName", 1, "")
            LSTSettings.AddItem("LName", 2, "")
            LSTSettings.AddItem("ledgeraliasnameUnicode", 3, "")
            LSTSettings.AddItem("CurrentBalance", 4, "")
            LSTSettings.AddItem("Address", 5, "")
            LSTSettings.AddItem("Phone", 6, "")
            LSTSettings.AddItem("MobileNo", 7, "")
            Dim mfields As String

            ' Reads the stored visible-field list, falling back to the given default when nothing
            ' has been saved yet.
            mfields = AppSettingsManage("LedgerSubwindowFields", False, "1,2,11,12")
            Application.DoEvents()
            LSTSettings.SelectItem(mfields, False)
            Application.DoEvents()
            Dim Selftr As String = LSTSettings.GetCheckedItemString()
            Application.DoEvents()

            ' Column 0 (LID) is skipped and stays hidden; any other column whose name is missing
            ' from the checked list is hidden. For example with "LAliasName,LName" the search text
            ' is ",LAliasName,LName,", so "LName," is found and Phone is hidden, and Anywhere,
            ' which is not one of the items added, is hidden too.
            For ctr As Integer = 1 To DGVsearch.Columns.Count - 1
                DGVsearch.Columns(ctr).Visible = True
                If InStr("," & Selftr & ",", DGVsearch.Columns(ctr).Name & ",") = 0 Then
                    DGVsearch.Columns(ctr).Visible = False
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the search box drive the grid: Enter accepts the current row, the arrow keys move the
    ''' selection, and every key press refreshes the labels and balance for the selected row.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Try
            If e.KeyCode = 13 Then
                ' Suppressing the key press stops Enter from reaching the text box after the pick
                ' is handled.
                e.SuppressKeyPress = True
                btnEnter_Click(sender, e)
                Exit Sub
            End If
            ' With rows present but none selected, the first row is selected so the
            ' SelectedRows(0) reads below have a row.
            If DGVsearch.Rows.Count = 0 Then Exit Sub
            If DGVsearch.SelectedRows.Count = 0 Then
                DGVsearch.Rows(0).Selected = True
            End If
            Dim mind As Integer
            ' On the last row mind keeps its initial 0, so Down wraps to the first row; Handled
            ' keeps the text box from also acting on the key.
            If e.KeyValue = 40 Then
                'Key pressed down arrow
                If DGVsearch.SelectedRows(0).Index < DGVsearch.RowCount - 1 Then
                    mind = DGVsearch.SelectedRows(0).Index + 1
                End If
                DGVsearch.ClearSelection()
                If mind > -1 Then DGVsearch.Rows(mind).Selected = True
                e.Handled() = True
            ElseIf e.KeyValue = 38 Then
                'Key pressed up arrow
                If DGVsearch.SelectedRows(0).Index < DGVsearch.RowCount Then
                    mind = DGVsearch.SelectedRows(0).Index - 1
                End If
                If mind < 0 Then
                    mind = 0
                End If
                DGVsearch.ClearSelection()
                If mind > -1 Then DGVsearch.Rows(mind).Selected = True
            End If
            If DGVsearch.SelectedRows IsNot Nothing Then
                lblItemCode.Text = DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(1).Value
                lblItemName.Text = DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(2).Value & " - "
                lblItemCode.Tag = Microsoft.VisualBasic.Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value)
            End If
            Dim strbalance As String
            Dim Stl As String
            Dim LID As Integer = 0
            ' The lookup returns the LID only when the ledger belongs to account group 10;
            ' otherwise it returns an empty string and LID stays 0.
            Stl = GetTableValue("tblLedger", "LID", " where  AccountGroupID =10 and LID='" & Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value) & "'")
            If Stl = "" Then
            Else
                LID = Stl
            End If
            Dim costcentreid As Integer = 0
            If DCSApp.BlnCostCentre Then
                costcentreid = PassedCCID
            End If
            Dim sqlsbind As String = ""
            ' A ledger found in group 10 gets its opening view built and its balance read through
            ' getCurrentBalanceCUST; any other ledger uses getCurrentBalance. Both are rounded to
            ' DCSApp.Gdecimal places.
            If Val(LID > 0) <> 0 Then
                strbalance = CreateAutoViewLedgerCustOpening(DCSApp.FyStartDate, Date.Now(), Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value))
                sqlsbind = " SELECT  top 1 round(CONVERT(float, dbo.getCurrentBalanceCUST(" & Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value) & "," & costcentreid & "))," & DCSApp.Gdecimal & ") as CurrentBalance FROM tblLedger "
            Else
                sqlsbind = " SELECT  top 1 round(CONVERT(float, dbo.getCurrentBalance(" & Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value) & "," & costcentreid & "))," & DCSApp.Gdecimal & ") as CurrentBalance FROM tblLedger "
            End If
            Dim sbind As New sqlControl
            sbind.Open(sqlsbind)
            If Not sbind.eof Then
                lblItemCode.Text = DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(1).Value
                ' The name label already ends with " - ", so the result reads as the name followed
                ' by the balance formatted with DCSApp.GBizAmt.
                lblItemName.Text = lblItemName.Text & Format(Val(sbind!currentbalance), DCSApp.GBizAmt)
                lblItemCode.Tag = Microsoft.VisualBasic.Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value)
            End If

            ' Scrolls so the newly selected row becomes the first visible row when arrow movement
            ' takes it off screen.
            If DGVsearch.SelectedRows(0).Displayed = False Then
                DGVsearch.FirstDisplayedScrollingRowIndex = DGVsearch.SelectedRows(0).Index
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filters the loaded rows as the user types. AnyWhere does a contains-match on the Anywhere
    ''' column; single quotes are doubled so text such as O'Neil stays a valid filter string.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            If cboSearchType.SelectedIndex < 0 Then cboSearchType.SelectedIndex = 0

            Dim query = ""
            Dim CurrencySymbol As String = ""
            If cboSearchType.SelectedIndex = 0 Then
                rsbind.Filter(String.Format("AnyWhere  like  '%{0}%' ", txtSearch.Text.ToString.Replace("'", "''")))

            Else
                ' Decimal, Double and Date columns are matched by equality with Val of the text,
                ' e.g. typing "12.5x" filters CurrentBalance = 12.5 and typing nothing filters =
                ' 0; other columns use a contains-match.
                If rsbind.sqlDT.Columns(cboSearchType.Text).DataType Is GetType(Decimal) Or rsbind.sqlDT.Columns(cboSearchType.Text).DataType Is GetType(Date) Or rsbind.sqlDT.Columns(cboSearchType.Text).DataType Is GetType(Double) Then
                    rsbind.Filter(String.Format(cboSearchType.Text & "  =  {0}", Val(txtSearch.Text.ToString)))
                Else
                    rsbind.Filter(String.Format(cboSearchType.Text & "  like  '%{0}%' ", txtSearch.Text.ToString.Replace("'", "''")))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnprint_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Opens the selected ledger for editing through LoadForm, passing the current form type, the
    ''' LID from hidden column 0 and the voucher type IDs.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            If Val(DGVsearch.Rows.Count.ToString) < 1 Then Exit Sub
            ' Does nothing when the visible alias cell of the selected row is empty.
            If DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(1).Value Is Nothing Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim searchID As Long
            searchID = Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value)
            LoadForm(MSearchFormtype, True, searchID, False, MVchtypeID, MParentVchtypeID, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            With frmLedger
            End With
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Creates a fresh ledger entry window linked back to this picker through subwindowpassed; the
    ''' window is shown before Loadwindow runs, and the link is set again after styling.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            If MSearchFormtype Is Nothing Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            Dim mySubWindow As New frmLedger

            mySubWindow.MdiParent = frmMDIParent
            With mySubWindow
                .subwindowpassed = Me
            End With

            mySubWindow.Show()
            mySubWindow.Loadwindow(False, 0, MSearchFormtype)

            Dim myWindowStyles As New WindowStyles
            myWindowStyles.changewindowColor(CType(mySubWindow, Form))

            With mySubWindow
                .subwindowpassed = Me
            End With
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DGVsearch_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVsearch.CellDoubleClick
        ' A double-click accepts the row the same way as Enter.
        btnEnter_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Calls ReleaseComObject until the reference count reaches zero; any exception, such as the
    ''' object not being a COM object, is ignored.
    ''' </summary>
    Private Sub ReleaseObject(o As Object)
        Try
            While System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0

            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Hides the LID column after every bind while keeping it as Cells(0), which every handler
    ''' reads for the ledger ID; a single-column result leaves it visible.
    ''' </summary>
    Private Sub DGVsearch_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGVsearch.DataBindingComplete
        Try
            If DGVsearch.Columns.Count > 1 Then
                DGVsearch.Columns(0).Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Hands the picked ledger back: the first caller form that is set is focused, CONTROLPASSED
    ''' receives the alias and LID, the caller's FillParty is run with its own party box text, and
    ''' the window hides.
    ''' </summary>
    Private Sub btnEnter_Click(sender As Object, e As EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            If formpassed IsNot Nothing Then
                formpassed.Focus()
                formpassed.txtpartySearch.Focus()
                CONTROLPASSED.Text = lblItemCode.Text
                CONTROLPASSED.Tag = lblItemCode.Tag
                ' CONTROLPASSED is filled before FillParty is called, so the caller sees the new
                ' value when it fills its party details.
                formpassed.FillParty(formpassed.txtpartySearch.Text, "")

                ' Focus is only moved to a party box that can take it; a focus failure is ignored
                ' so the pick still completes.
                If formpassed.txtpartySearch.Enabled = True And formpassed.txtpartySearch.Visible = True Then
                    Try
                        formpassed.txtpartySearch.Focus()
                    Catch ex As Exception
                    End Try
                End If
                Me.Hide()
                '------
            ElseIf formpassedinward IsNot Nothing Then
                Me.Hide()
                formpassedinward.Focus()
                formpassedinward.txtpartySearch.Focus()
                CONTROLPASSED.Text = lblItemCode.Text
                CONTROLPASSED.Tag = lblItemCode.Tag
                Me.Hide()
                formpassedinward.FillParty(formpassedinward.txtpartySearch.Text, "")

                If formpassedinward.txtpartySearch.Enabled = True And formpassedinward.txtpartySearch.Visible = True Then
                    formpassedinward.txtpartySearch.Focus()

                End If

                '------
            ElseIf formpassedTouch IsNot Nothing Then
                formpassedTouch.Focus()
                CONTROLPASSED.Text = lblItemCode.Text
                CONTROLPASSED.Tag = lblItemCode.Tag
                formpassedTouch.FillParty(formpassedTouch.txtpartySearch.Text, "")

                If formpassedTouch.txtpartySearch.Enabled = True And formpassedTouch.txtpartySearch.Visible = True Then
                    formpassedTouch.txtpartySearch.Focus()
                End If
                Me.Hide()
                '------
            ElseIf formpassedreport IsNot Nothing Then
                formpassedreport.Focus()
                formpassedreport.txtParty.Focus()
                CONTROLPASSED.Text = lblItemCode.Text
                CONTROLPASSED.Tag = lblItemCode.Tag
                formpassedreport.FillParty(formpassedreport.txtParty.Text, "")
                Me.Hide()
                '------
            ElseIf formpassedreceipt IsNot Nothing Then
                formpassedreceipt.Focus()
                formpassedreceipt.txtpartySearch.Focus()
                CONTROLPASSED.Text = lblItemCode.Text
                CONTROLPASSED.Tag = lblItemCode.Tag
                formpassedreceipt.FillParty(formpassedreceipt.txtpartySearch.Text, "")
                Me.Hide()
                '------
            ElseIf formpassedCustomerAnalysis IsNot Nothing Then
                formpassedCustomerAnalysis.Focus()
                formpassedCustomerAnalysis.txtCustomer.Focus()
                CONTROLPASSED.Text = lblItemCode.Text
                CONTROLPASSED.Tag = lblItemCode.Tag
                formpassedCustomerAnalysis.FillParty(formpassedCustomerAnalysis.txtCustomer.Text, "")
                Me.Hide()
                '------
            End If
            ' Hides even when no caller form is set, so Enter always dismisses the picker.
            Me.Hide()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub

    Private Sub DGVsearch_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVsearch.CellFormatting
    End Sub
    ''' <summary>
    ''' Keeps the labels in line with mouse or programmatic selection; it works like the balance
    ''' part of txtSearch_KeyDown, reading the alias and name from CurrentRow and the balance for
    ''' the first selected row.
    ''' </summary>
    Private Sub DGVsearch_SelectionChanged(sender As Object, e As EventArgs) Handles DGVsearch.SelectionChanged

        Try
            Dim strbalance As String
            Dim LID As Integer = 0
            If DGVsearch.CurrentRow IsNot Nothing Then
                lblItemCode.Text = DGVsearch.Rows(DGVsearch.CurrentRow.Index).Cells(1).Value
                lblItemName.Text = DGVsearch.Rows(DGVsearch.CurrentRow.Index).Cells(2).Value & " - "
                lblItemCode.Tag = Microsoft.VisualBasic.Val(DGVsearch.Rows(DGVsearch.CurrentRow.Index).Cells(0).Value)
            End If
            Dim costcentreid As Integer = 0

            Dim Stl As String
            If DCSApp.BlnCostCentre Then
                costcentreid = PassedCCID
            End If

            ' An empty lookup result means the ledger is not in group 10, so LID stays 0 and the
            ' getCurrentBalance branch is used below.
            Stl = GetTableValue("tblLedger", "LID", " where  AccountGroupID =10 and LID='" & Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value) & "'")
            If Stl = "" Then
            Else
                LID = Stl
                If Val(LID > 0) <> 0 Then
                    strbalance = CreateAutoViewLedgerCustOpening(DCSApp.FyStartDate, Date.Now(), LID)
                End If
            End If
            Dim sqlsbind As String = ""

            If Val(LID > 0) <> 0 Then
                strbalance = CreateAutoViewLedgerCustOpening(DCSApp.FyStartDate, Date.Now(), Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value))
                sqlsbind = " SELECT  top 1 round(CONVERT(float, dbo.getCurrentBalanceCust(" & Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value) & "," & costcentreid & "))," & DCSApp.Gdecimal & ") as CurrentBalance FROM tblLedger "
            Else
                sqlsbind = " SELECT  top 1 round(CONVERT(float, dbo.getCurrentBalance(" & Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value) & "," & costcentreid & "))," & DCSApp.Gdecimal & ") as CurrentBalance FROM tblLedger "
            End If
            Dim sbind As New sqlControl
            sbind.Open(sqlsbind)
            If Not sbind.eof Then
                lblItemCode.Text = DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(1).Value
                lblItemName.Text = lblItemName.Text & Format(Val(sbind!currentbalance), DCSApp.GBizAmt)
                lblItemCode.Tag = Microsoft.VisualBasic.Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value)
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub DGVsearch_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVsearch.KeyDown
        Try
            ' Enter in the grid accepts the row just as Enter in the search box does.
            If e.KeyCode = 13 Then
                btnEnter_Click(sender, e)
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub DGVsearch_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVsearch.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens customer analysis for the selected LID on the shared frmCustomerAnalysis instance; a
    ''' row whose ID is 0 or blank opens nothing.
    ''' </summary>
    Private Sub BTNaNALYSIS_Click(sender As Object, e As EventArgs) Handles BTNaNALYSIS.Click
        Me.Cursor = Cursors.WaitCursor
        Dim LID As Long
        LID = Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value)
        If Microsoft.VisualBasic.Val(LID) > 0 Then
            frmCustomerAnalysis.MdiParent = frmMDIParent
            frmCustomerAnalysis.Show()
            frmCustomerAnalysis.loadwindow(Microsoft.VisualBasic.Val(LID), "")
            frmCustomerAnalysis.Focus()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmsubWindowLedger_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
    End Sub

    Private Sub btnledger_Click(sender As Object, e As EventArgs) Handles btnledger.Click
        Try
            ' Shows the selected ledger's statement for the whole financial year held in DCSApp.
            FillLedger(Val(Me.DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value), DCSApp.FyStartDate, DCSApp.FyEndDate)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds and shows a ledger statement: a view of the ledger's entries with opening is created
    ''' for the date range, rows are grouped per voucher, and the query is handed to a docked report
    ''' window with Debit and Credit as amount and total columns. A LedgerID of 0 shows nothing.
    ''' </summary>
    Public Sub FillLedger(ByVal LedgerID As Long, ByVal FromDate As Date, ByVal Todate As Date)
        Try
            If Microsoft.VisualBasic.Val(LedgerID) = 0 Then Exit Sub
            Dim tblview As String = CreateAutoViewLedgerwithopening(FromDate, Todate, Microsoft.VisualBasic.Val(LedgerID))
            ' The HAVING clause drops vouchers whose net rounds to zero at one decimal; e.g.
            ' debits 100.00 and credits 99.96 give 0.04, which rounds to 0.0, so that voucher is
            ' left out.
            Dim sqlGroupBy As String = "group by RefID ,VchTypeID,Vchno,VchDate,vchType,UserNarration,Name  having  round(Sum(AmountD)-Sum(AmountC) , 1)>0 or round(Sum(Amountc)-Sum(Amountd) , 1)>0  ORDER BY VchDate,refid,VchNo"

            ' Each voucher's net (debits minus credits) goes to Debit when positive and to Credit
            ' as a positive amount when negative; e.g. debits 1000 and credits 250 give Debit 750,
            ' Credit 0.
            Dim sqlFields As String = "VchNo as VoucherNo,VchDate as VoucherDate,VchType as VoucherType,UserNarration as UserNarration,Name as EmployeeName, " &
                                        "(case when Sum(AmountD)-Sum(AmountC) > 0 then  Sum(AmountD)-Sum(AmountC) else 0 end) as  Debit," &
                                        "(case when Sum(AmountD)-Sum(AmountC) < 0 then Sum(AmountC) - Sum(AmountD) else 0 end) as  Credit ,  " &
                                        "<BALANCEQRY> as Balance "

            ' sortno puts the Opening row (0) ahead of vouchers (1); the <...> markers are
            ' placeholders replaced before the query runs.
            Dim sqlStmt As String = "SELECT 'VoucherOpen' as OpenType ,   RefID as UniqueID, VchTypeID,case when vchno='Opening' then 0 else 1 end as sortno  ,0 as column5, " &
                                    "<SQLFIELDS> FROM " & tblview & " <SQLGROUPBY>"
            Dim sqlDisplay As String = "Debit,Credit"
            Dim sqlTotalFields As String = "Debit,Credit,Balance"
            Dim sqlAmtFields As String = "Debit,Credit"

            Dim blnPreview As Boolean = True
            Dim rptCaption As String = "Accounts"
            Dim rptname As String = "Ledger"
            ' <SQLFIELDS> must be replaced before <BALANCEQRY>, because the balance marker only
            ' appears inside the field list; the balance replacement also removes the space in
            ' front of the marker.
            Dim sqlStmtExe As String = sqlStmt.Replace("<SQLFIELDS>", sqlFields)
            sqlStmtExe = Replace(sqlStmtExe, "<SQLGROUPBY>", sqlGroupBy)
            sqlStmtExe = sqlStmtExe.Replace("<SQLFIELDS>", sqlFields)
            sqlStmtExe = Replace(sqlStmtExe, " <BALANCEQRY>", GetBalanceQueryForLedgerReport)

            Dim tblheading As String = ""

            Dim rptType = "Ledger"
            Dim dispRpt As New frmreportDisplay
            ' The report form is docked full size before ShowReport runs the query with the chosen
            ' date range.
            DockChildForm(dispRpt, "full")

            dispRpt.Show()
            dispRpt.ShowReport(sqlStmtExe, "", "", "", "", "", rptType, Val(0), sqlDisplay, sqlTotalFields, "", "", "", "", sqlAmtFields, blnPreview, "", "", False, FromDate, Todate)
            dispRpt.Show()
            dispRpt.Visible = True
            dispRpt.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Attached to MouseClick, not CheckedChanged, so the list reloads only on a user click; the
    ''' F12 shortcut calls it directly.
    ''' </summary>
    Private Sub optCustomer_CheckedChanged(sender As Object, e As EventArgs) Handles optCustomer.MouseClick
        SetFormType("", "CUSTOMER", 0)
    End Sub

    Private Sub optSupplier_CheckedChanged(sender As Object, e As EventArgs) Handles optSupplier.MouseClick
        SetFormType("", "SUPPLIER", 0)
    End Sub

    Private Sub optCustomer_CheckedChanged_1(sender As Object, e As EventArgs) Handles optCustomer.CheckedChanged

    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Try
            panelSettings.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Try
            panelSettings.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the checked field list, reapplies column visibility, then stores the current widths;
    ''' the order matters because SaveColWidth reads widths after columns are shown or hidden.
    ''' </summary>
    Private Sub btnapply_Click(sender As Object, e As EventArgs) Handles btnapply.Click
        Try
            AppSettingsManage("LedgerSubwindowFields", True, LSTSettings.GetCheckedItemdata())
            AdjustColumns()
            SaveColWidth()
            panelSettings.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Stores every column's width as one comma list, e.g. widths 100, 120 and 80 become
    ''' "100,120,80"; a visible column with no width is first set to 50 so it will not be saved as
    ''' zero.
    ''' </summary>
    Private Sub SaveColWidth()
        Try
            Dim colstring As String = ""
            For ctr As Integer = 0 To DGVsearch.ColumnCount - 1
                If DGVsearch.Columns(ctr).Visible Then
                    If DGVsearch.Columns(ctr).Width <= 0 Then
                        DGVsearch.Columns(ctr).Width = 50
                    End If
                End If
                colstring = colstring & DGVsearch.Columns(ctr).Width & ","
            Next
            If colstring <> "" Then
                ' Drops the trailing comma left by the loop.
                colstring = Mid(colstring, 1, Len(colstring) - 1)
                AppSettingsManage("SubWindowColWidth", True, colstring)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows every column except LID, then hides those whose name is absent from the checked list,
    ''' using the same comma-wrapped test as SetFormType, so a setting change takes effect without
    ''' reloading the data.
    ''' </summary>
    Private Sub AdjustColumns()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Selftr As String = LSTSettings.GetCheckedItemString()

            For ctr As Integer = 1 To DGVsearch.Columns.Count - 1
                DGVsearch.Columns(ctr).Visible = True
            Next

            For ctr As Integer = 1 To DGVsearch.Columns.Count - 1
                If InStr("," & Selftr & ",", DGVsearch.Columns(ctr).Name & ",") = 0 Then
                    DGVsearch.Columns(ctr).Visible = False
                End If
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Describes one printed page by how many columns and rows it holds and the column and row it
    ''' starts from, as stored in the pages dictionary.
    ''' </summary>
    Private Structure pageDetails
        Public columns As Integer
        Public rows As Integer
        Public startCol As Integer
        Public startRow As Integer
    End Structure
End Class
