' Drives an explorer-style navigator in which the DGVExplorer grid lists either menu entries or
' records, and the tspMain toolstrip acts as a breadcrumb address bar that AddAddressBar rebuilds
' from a "->"-separated path. Enter, double-click, back and breadcrumb clicks either move between
' menu levels through FillExplorerMenu or open a window through LoadForm. A False return from
' LoadForm triggers a fallback window. Other handlers read the breadcrumb's item count and texts
' as shared state: they use it to tell record lists from menus and to choose between voucher type
' 0 and the VchID field. Easy-key searches query VwMainSearch, and when nothing opens they fall
' back to the quick search window.
Imports PJLControls
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms

Partial Public Class frmExplorer
    Inherits System.Windows.Forms.Form

    'Load form into panel
    Private Sub LoadFormtoPanel(ByVal frm As Form, ByVal Panel As Panel)
        ' Embeds a form as a borderless child control filling the panel. Any failure is reported
        ' in a message box titled with the product name.
        Try

            frm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            ' TopLevel must be False before Panel.Controls.Add, because WinForms refuses to add a
            ' top-level form as a child control.
            frm.TopLevel = False
            frm.Left = 0
            frm.Top = 0
            Panel.Controls.Add(frm)
            ' Size is copied once after adding; later resizes of the panel are not followed here.
            frm.Width = Panel.Width
            frm.Height = Panel.Height
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub butNew_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.AppStarting
        ' With On Error Resume Next, a runtime error such as a missing selected row does not abort
        ' the handler; execution carries on with the following statements.
        On Error Resume Next
        Dim tolastlevel As Boolean
        Dim ShowGoBack As Boolean = False
        tolastlevel = False
        ' Navigates using the selected row's second column; a True result means the navigation was
        ' handled and no window is opened.
        If FillExplorerMenu(True, True, DGVExplorer.Rows(DGVExplorer.SelectedRows(0).Index).Cells(1).Value.ToString, 0, ShowGoBack, 0) = True Then
            Exit Sub

        End If


        If lblName.Tag.ToString Is Nothing Then
            Exit Sub
        End If
        ' Otherwise opens the window named in lblName.Tag in new (non-edit) mode, passing the
        ' shared VchID voucher type.
        LoadForm(lblName.Tag.ToString, False, 0, False, VchID, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
        ' Clears VchID so a later open does not reuse this voucher type.
        VchID = 0
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButEditView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditView.Click

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        ' Stops unless the user may use the edit window.
        If CheckUserPermission(UserActivity.DisplayWindow, "Edit Window", False, "") = False Then Exit Sub
        Dim LoadBit As Boolean
        Dim MastID As Long

        Try
            Me.Cursor = Cursors.AppStarting
            ' An empty grid has no selected row to read, so the handler leaves early.
            If Val(DGVExplorer.Rows.Count.ToString) < 1 Then Exit Sub
            If DGVExplorer.SelectedRows(0).Cells(1).Value.ToString Is Nothing Then Exit Sub
            ' Column 0 holds the record id; Val turns non-numeric text into 0.
            MastID = Val(DGVExplorer.SelectedRows(0).Cells(0).Value.ToString)

            ' Item 0 is always the "InventoryBiz" root, so item 1 is the first breadcrumb segment.
            ' Masters records open with voucher type 0, others with VchID. With only the root
            ' present, LoadForm is skipped and LoadBit stays False.
            If tspMain.Items.Count > 1 Then
                If tspMain.Items(1).Text = "Masters" Then
                    LoadBit = LoadForm(lblName.Tag.ToString, True, MastID, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
                Else
                    LoadBit = LoadForm(lblName.Tag.ToString, True, MastID, False, VchID, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
                End If

            End If

            ' When no specific form was opened, the generic edit window is shown as an MDI child
            ' sized to this form.
            If LoadBit = False Then
                Try
                    Me.Cursor = Cursors.WaitCursor
                    frmEditWindow.MdiParent = frmMDIParent
                    frmEditWindow.Top = 0
                    frmEditWindow.Left = 0
                    frmEditWindow.Width = Val(Me.Width.ToString)
                    frmEditWindow.Height = Val(Me.Height.ToString)
                    frmEditWindow.Show()
                    frmEditWindow.Focus()
                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    Me.Cursor = Cursors.Default

                End Try


            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub DGVExplorer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVExplorer.KeyDown
        Dim FoWn As String
        Try
            Me.Cursor = Cursors.WaitCursor
            If e.KeyCode = Keys.Enter Then
                If Val(DGVExplorer.Rows.Count.ToString) < 1 Then Exit Sub
                If DGVExplorer.SelectedRows(0).Cells(1).Value.ToString Is Nothing Then Exit Sub
                FoWn = DGVExplorer.SelectedRows(0).Cells(1).Value.ToString


                Dim C As Long
                Dim bITErew As Boolean

                C = Val(DGVExplorer.SelectedRows(0).Cells(0).Value.ToString)
                ' AddAddressBar makes one button plus one "▸" label per segment, and DetailedList
                ' adds a textbox. So "Masters->Customer->DetailedList->" gives 1+6+1 = 8 items,
                ' and item 3 ("Customer") becomes the window to open.
                If tspMain.Items.Count > 7 Then
                    FoWn = tspMain.Items(3).Text
                    If tspMain.Items(1).Text = "Masters" Then
                        bITErew = LoadForm(FoWn, True, C, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
                    Else
                        bITErew = LoadForm(FoWn, True, C, False, VchID, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
                    End If

                Else
                    If tspMain.Items.Count > 0 Then
                        Dim ToLast As Boolean
                        ' ToLast is set only when the selected cell reads "Transactions" after
                        ' trimming.
                        If Trim(DGVExplorer.SelectedCells(0).Value) = "Transactions" Then
                            ToLast = True
                        End If
                        ' With fewer than eight breadcrumb items the grid still shows a menu, so
                        ' Enter descends into the selected entry.
                        FillExplorerMenu(True, True, DGVExplorer.SelectedCells(0).Value, 0, ToLast, 0)
                    End If
                End If
                ' Stops the grid's default Enter behaviour of moving to the next row.
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Escape Then
                Dim ToLast As Boolean
                If Trim(DGVExplorer.SelectedCells(0).Value) = "Transactions" Then
                    ToLast = True
                End If
                ' Back and Escape go up a level; the first two arguments are False where Enter
                ' passes True.
                FillExplorerMenu(False, False, DGVExplorer.SelectedCells(0).Value, 0, ToLast, 0)

            End If

            ' Up and Down move the selection by hand from the current cell.
            Select Case e.KeyCode
                Case Keys.Left

                Case Keys.Right

                Case Keys.Up
                    Try
                        DGVExplorer.ClearSelection()
                        Dim SelIndex As Integer = DGVExplorer.CurrentCell.RowIndex
                        DGVExplorer.Rows(SelIndex - 1).Selected = True
                    Catch ex As Exception
                        ' At row 0 the index -1 throws, so the selection is clamped to the first
                        ' row.
                        DGVExplorer.Rows(0).Selected = True
                    End Try
                    DGVExplorer.Focus()


                Case Keys.Down
                    Try
                        DGVExplorer.ClearSelection()
                        Dim SelIndex As Integer = DGVExplorer.CurrentCell.RowIndex
                        DGVExplorer.Rows(SelIndex + 1).Selected = True
                    Catch ex As Exception
                        ' Past the last row the index throws, so the selection is clamped to the
                        ' last row.
                        DGVExplorer.Rows(DGVExplorer.RowCount - 1).Selected = True
                    End Try
                    DGVExplorer.Focus()


            End Select

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub tspMain_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tspMain.ItemClicked

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim ToLast As Boolean
            If Trim(e.ClickedItem.Text) = "Transactions" Then ToLast = True
            ' Refreshes the menu first; the clicked text then chooses which global menu array
            ' fills the grid and which path rebuilds the breadcrumb.
            FillExplorerMenu(True, True, "", 0, ToLast, 0)


            Dim Str As String
            If e.ClickedItem.Text = "InventoryBiz" Then
                ' Clicking the root returns to the main menu with an empty path, leaving only the
                ' root button.
                FillExplorerMenuArrayToGrid(gStrMainMenu, 0, False)
                Str = ""
                AddAddressBar(Str)
            ElseIf e.ClickedItem.Text = "Masters" Then
                FillExplorerMenuArrayToGrid(gStrMastersMenu, 0, False)
                Str = "Masters->"
                AddAddressBar(Str)
            ElseIf e.ClickedItem.Text = "Transactions" Then
                FillExplorerMenuArrayToGrid(gStrTransMenu, 0, False)
                Str = "Transactions->"
                AddAddressBar(Str)
            ElseIf e.ClickedItem.Text = "Analysis" Then
                ' For Analysis and Accounts the breadcrumb is rebuilt before the grid is filled,
                ' the reverse of the other branches. Unmatched texts, such as the "▸" labels,
                ' change nothing further.
                Str = "Analysis->"
                AddAddressBar(Str)
                FillExplorerMenuArrayToGrid(gStrAnalysisMenu, 0, False)
            ElseIf e.ClickedItem.Text = "Accounts" Then
                Str = "Accounts->"
                AddAddressBar(Str)
                FillExplorerMenuArrayToGrid(gStrAccountsMenu, 0, False)
            ElseIf e.ClickedItem.Text = "Reports" Then
                FillExplorerMenuArrayToGrid(gStrReportMenu, 0, False)
                Str = "Reports->"
                AddAddressBar(Str)
            ElseIf e.ClickedItem.Text = "Tools" Then
                FillExplorerMenuArrayToGrid(gStrToolsMenu, 0, False)
                Str = "Tools->"
                AddAddressBar(Str)
            ElseIf e.ClickedItem.Text = "UserAdmin" Then
                FillExplorerMenuArrayToGrid(gStrUserAdminMenu, 0, False)
                Str = "UserAdmin->"
                AddAddressBar(Str)
            Else

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Sub AddAddressBar(ByRef AddressSplit As String)
        Try
            ' The whole bar is rebuilt each call, so the root button is always item 0.
            tspMain.Items.Clear()
            Dim tbtn As New System.Windows.Forms.ToolStripDropDownButton("InventoryBiz", Nothing, Nothing, "InventoryBiz")
            tbtn.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            tspMain.BackColor = Color.White
            tspMain.Items.Add(tbtn)
            ' Split on "->" turns "Masters->" into {"Masters", ""}. The empty piece is skipped by
            ' the length test, so a trailing arrow adds no blank button.
            Dim Searcharray() As String = Split(AddressSplit, "->")
            Dim xn As Long = 0

            Dim xlast As Long = 0
            For xn = 0 To UBound(Searcharray)
                If Searcharray(xn).ToString.Length > 0 Then
                    Dim t2btn As New System.Windows.Forms.ToolStripDropDownButton(Searcharray(xn).ToString, Nothing, Nothing, Searcharray(xn).ToString)
                    t2btn.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    tspMain.Items.Add(t2btn)
                    Dim lbl As New System.Windows.Forms.ToolStripLabel
                    lbl.Text = "▸"
                    tspMain.Items.Add(lbl)
                    ' A DetailedList segment gets a search textbox after its label. When it is the
                    ' last segment, it therefore sits third from the end, which the double-click
                    ' handler tests.
                    If Searcharray(xn).ToString = "DetailedList" Then
                        Dim txtDetailedListSearch As New System.Windows.Forms.ToolStripTextBox

                        tspMain.Items.Add(txtDetailedListSearch)
                    End If

                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub DGVExplorer_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVExplorer.CellDoubleClick
        Try
            Me.Cursor = Cursors.AppStarting

            ' With only the root button the grid shows the main menu, so double-click navigates
            ' into the clicked cell's text.
            If tspMain.Items.Count < 2 Then
                Dim ToLast As Boolean
                If Trim(DGVExplorer.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString) = "Transactions" Then ToLast = True
                FillExplorerMenu(True, True, DGVExplorer.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString, 0, ToLast, 0)
            Else
                ' Third from last is "DetailedList" only when the bar ends in that segment's
                ' button, label and textbox. In that case the rows are records and double-click
                ' opens one for editing.
                If tspMain.Items(tspMain.Items.Count - 3).Text = "DetailedList" Then
                    Dim Detailplace As String = DGVExplorer.CurrentRow.Cells(0).Value
                    btnEdit_Click(sender, e)
                Else
                    Dim ToLast As Boolean
                    If Trim(DGVExplorer.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString) = "Transactions" Then ToLast = True
                    FillExplorerMenu(True, True, DGVExplorer.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString, 0, ToLast, 0)
                End If

            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub

    Private Sub DGVExplorer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVExplorer.MouseHover
        DGVExplorer.Focus()
        ' Hovering focuses the grid so keyboard navigation works without a click first.
        ToolTip1.SetToolTip(DGVExplorer, "Double Click To Open")

    End Sub

    Private Sub DGVExplorer_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVExplorer.CellContentClick

    End Sub

    Private Sub shockwave_Enter(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub btnShowtrans_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowtrans.Click

        Me.Cursor = Cursors.AppStarting
        Try
            ' A single item means only the root is shown; the user is notified instead of
            ' navigating.
            If tspMain.Items.Count = 1 Then
                NotifyIcon("Explorer Back Button", "You have reached top Level. Nothing to show above this screen", 5000)
            Else
                ' When the first segment is a top-level section, the menu goes back with that
                ' section's name and the bar is cleared to the root.
                If tspMain.Items(1).Text = "Masters" Or tspMain.Items(1).Text = "Transactions" Or tspMain.Items(1).Text = "Accounts" Or tspMain.Items(1).Text = "Reports" Or tspMain.Items(1).Text = "Analysis" Or tspMain.Items(1).Text = "Settings" Then
                    FillExplorerMenu(False, True, tspMain.Items(1).Text, 0, False, 0)
                    Dim Str As String = ""
                    AddAddressBar(Str)
                Else
                    Dim Str As String = ""
                    AddAddressBar(Str)
                    ' Deeper paths clear the bar first, then navigate using the current row's
                    ' second column with ToLast set.
                    FillExplorerMenu(False, True, DGVExplorer.CurrentRow.Cells(1).Value.ToString, 0, True, 0)
                End If
            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        Try
            ' Comparing the text forms of the keys means Enter combined with a modifier yields a
            ' different string and is ignored.
            If e.KeyData.ToString = Keys.Enter.ToString Then
                loadfromEasyKey(txtSearch.Text, sender, e)
                e.SuppressKeyPress = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Sub loadfromEasyKey(ByVal Searchkey As String, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            Dim C As New sqlControl
            'replace single quote in search with 2 single quotes
            C.Open("Select * from VwMainSearch where EasyKey='" + Replace(Searchkey, "'", "''") + "'")
            Dim fromWin As Long
            Dim toWin As Long
            Dim FromWinName As String = ""
            Dim FoundVch As Boolean
            ' Only the first matching row is read. With no row, FoundVch stays False and
            ' FromWinName stays empty.
            If Not C.eof Then

                ' A numeric VchtypeID marks a voucher type, opened from that type to its ParentID.
                ' Otherwise the column holds a window name to open directly.
                If IsNumeric(C("VchtypeID").ToString) Then
                    fromWin = Val(C("VchtypeID"))
                    toWin = C("ParentID")
                    FromWinName = C("ParentID")
                    FoundVch = True
                Else
                    FoundVch = False
                    fromWin = 0
                    toWin = C("ParentID")
                    FromWinName = C("VchtypeID")
                End If
            End If
            If FoundVch = False Then

                ' If the named window does not open, the quick search window is shown with the key
                ' prefilled.
                If Not LoadForm(FromWinName, False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "") Then
                    btnSearch_Click(sender, e)
                    frmQuickSearch.txtSearch.Text = Searchkey
                End If
            Else
                ' Voucher matches pass the from and to ids with the seventh argument True instead
                ' of a window name.
                If Not LoadForm("", False, 0, False, fromWin, toWin, True, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "") Then
                    btnSearch_Click(sender, e)
                    'now pass key to new form
                    frmQuickSearch.txtSearch.Text = Searchkey
                End If
            End If


        Catch ex As Exception

        End Try

    End Sub


    Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            ' The window is shown, then hidden while it is placed, so it appears only once loaded.
            frmQuickSearch.Show()
            frmQuickSearch.Visible = False
            frmQuickSearch.WindowState = FormWindowState.Normal
            frmQuickSearch.Top = 55
            ' Sized from the grid and right-aligned 20 px inside the MDI parent. For example, a
            ' 300-wide grid in a 1024-wide parent gives width 309 and Left 1024-309-20 = 695.
            frmQuickSearch.Width = DGVExplorer.Width + 9
            frmQuickSearch.Height = DGVExplorer.Height + 35
            frmQuickSearch.Left = frmMDIParent.Width - frmQuickSearch.Width - 20
            frmQuickSearch.MdiParent = frmMDIParent
            ' loadwindow runs after the window becomes an MDI child and before it is made visible.
            frmQuickSearch.loadwindow()
            frmQuickSearch.Visible = True
            frmQuickSearch.Focus()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmExplorer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try


        Catch ex As Exception

        End Try
    End Sub

    Private Sub lsvOPenedWindows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvOPenedWindows.Click
        Try
            Dim sTabName As String
            Dim sTabcaption As String
            Dim sfromWin As String
            Dim stowin As String
            Dim xn As Integer
            ' Subitems 0 to 4 hold the window name, caption, from id, to id and record id. With no
            ' selected item, SelectedItems(0) throws and the error is shown.
            sTabName = lsvOPenedWindows.SelectedItems(0).SubItems(0).Text
            sTabcaption = lsvOPenedWindows.SelectedItems(0).SubItems(1).Text
            sfromWin = lsvOPenedWindows.SelectedItems(0).SubItems(2).Text
            stowin = lsvOPenedWindows.SelectedItems(0).SubItems(3).Text
            Dim sId = lsvOPenedWindows.SelectedItems(0).SubItems(4).Text
            ' Edit mode is chosen unless the caption is "NEW". IIf yields a Boolean stored as
            ' text, which is converted back when passed to LoadForm.
            Dim sedit As String = IIf(sTabcaption = "NEW", False, True)
            LoadForm(sTabName, sedit, sId, False, sfromWin, stowin, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub lsvOPenedWindows_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsvOPenedWindows.MouseDoubleClick
        ' Only a right-button double-click acts, using a company-specific MRuLIst.txt file in the
        ' Resources folder under the startup path.
        If e.Button = MouseButtons.Right Then
            Dim objfile As New ClsFileOperation
            Dim FilePath As String = Application.StartupPath + "\Resources\" + DCSApp.CompanyCode + "MRuLIst.txt"
            objfile.FileOperation((FilePath), False, "", False)
        End If

    End Sub
    Private Sub lsvOPenedWindows_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsvOPenedWindows.MouseDown
    End Sub

    Private Sub lsvOPenedWindows_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvOPenedWindows.SelectedIndexChanged

    End Sub
End Class
