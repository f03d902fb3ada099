Imports InventoryBiz
Imports System.Deployment
Imports System.Windows.Forms
''' <summary>
''' Main MDI window. It keeps frmExplorer open as its standing child and builds all menus after
''' Masters at run time.
''' </summary>
Public Class frmMDIParent

    Private Declare Function ShowScrollBar Lib "user32.dll" (
        ByVal hWnd As IntPtr,
        ByVal wBar As Int32,
        ByVal bShow As Int32) As Int32


    ''' <summary>
    ''' wBar values for ShowScrollBar: horizontal, vertical, a scroll bar control, or both.
    ''' </summary>
    Private Const SB_HORZ As Int32 = &H0
    Private Const SB_VERT As Int32 = &H1
    Private Const SB_CTL As Int32 = &H2

    Private Const WM_NCCALCSIZE As Int32 = &H83
    Private Const SB_BOTH As Int32 = &H3

    ''' <summary>
    ''' These top menus are made once per form and reused on every fillmenu call; only their
    ''' drop-down items are rebuilt.
    ''' </summary>
    Private mnutrans As New ToolStripMenuItem("Transactions", My.Resources.master, AddressOf transactionMenuClicked, "mnutrans")
    Private mnuAnalysis As New ToolStripMenuItem("Analysis", My.Resources.mnuAnalysis, AddressOf AnalysisMenuClicked, "mnuAnalysis")
    Private mnuAccounts As New ToolStripMenuItem("Accounts", My.Resources.Mnuaccounts, AddressOf AccountsMenuClicked, "mnuAccounts")
    Private mnuReports As New ToolStripMenuItem("Reports", My.Resources.mnureports, AddressOf reportsMenuClicked, "mnuReports")
    Private mnuUserAdmin As New ToolStripMenuItem("UserAdmin", My.Resources.man, AddressOf userAdminMenuClicked, "mnuUserAdmin")
    Private mnuTools As New ToolStripMenuItem("Tools", My.Resources.mnutools, AddressOf ToolsMenuClicked, "mnuTools")
    Private mnuWindow As New ToolStripMenuItem("Window", My.Resources.mnuwindows, AddressOf WindowsMenuClicked, "mnuWindow")
    Private mnuHelp As New ToolStripMenuItem("Help", My.Resources.mnuhelp, AddressOf HelpMenuClicked, "mnuHelp")
    Private mnuContactUs As New ToolStripMenuItem("Contact Us", My.Resources.mnuhelp, AddressOf ContactUsMenuClicked, "mnuContactUs")
    Private mnuOnlineOrders As New ToolStripMenuItem("E Commerce", My.Resources.mnuhelp, AddressOf OnlineOrdersMenuClicked, "mnuOnlineOrders")
    Private mdiClientArea As MdiClient = Nothing

    ''' <summary>
    ''' Rebuilds every menu after Masters from the global caption arrays. Settings and Masters come
    ''' from the designer and are kept.
    ''' </summary>
    Public Sub fillmenu()
        Try

            Dim CtlItem As ToolStripMenuItem
            Dim i As Integer = 0

            ' Index 2 onward holds the menus added by the last call. Removing by name and reading
            ' index 2 again strips them one at a time. RemoveByKey cannot find an item with an
            ' empty name, so the loop stops there instead of spinning on it.
            While mnuMain.Items.Count > 2
                CtlItem = mnuMain.Items.Item(2)
                If CtlItem.Name <> ttmiSettings.Name And CtlItem.Name <> tsmiMasters.Name Then
                    CtlItem.DropDownItems.Clear()
                    mnuMain.Items.RemoveByKey(CtlItem.Name)
                    If CtlItem.Name = "" Then
                        Exit While
                    End If
                End If
            End While
            mnuMain.BackColor = My.Settings.MyBGColor

            mnutrans.DropDownItems.Clear()
            mnutrans.BackColor = My.Settings.MyBGColor

            mnuAnalysis.DropDownItems.Clear()
            mnuAnalysis.BackColor = My.Settings.MyBGColor

            mnuAccounts.DropDownItems.Clear()
            mnuAccounts.BackColor = My.Settings.MyBGColor

            mnuReports.DropDownItems.Clear()
            mnuUserAdmin.DropDownItems.Clear()
            mnuTools.DropDownItems.Clear()
            mnuWindow.DropDownItems.Clear()
            mnuContactUs.DropDownItems.Clear()
            mnuOnlineOrders.DropDownItems.Clear()
            ' Lets the cleared menus repaint before the long rebuild starts.
            Application.DoEvents()

            ' The menu arrays may have gaps, and empty entries are skipped. Each item is named
            ' with its menu's prefix plus its caption.
            For i = 0 To UBound(gStrTransMenu)
                If gStrTransMenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrTransMenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnutrans" & gStrTransMenu(i)
                    ' An empty string or "<None>" means no shortcut. ShortcutKeys throws for a
                    ' combination that is not a valid shortcut; that error is dropped so the item
                    ' is still added, without a shortcut.
                    If gStrTransMenuShortKey(i) <> "" And gStrTransMenuShortKey(i) <> "<None>" Then
                        Try
                            item.ShortcutKeys = KeyFromString(gStrTransMenuShortKey(i))
                        Catch ex As Exception
                        End Try
                    End If
                    AddHandler item.Click, AddressOf transactionMenuClicked
                    mnutrans.DropDownItems.Add(item)
                End If
            Next

            For i = 0 To UBound(gStrAnalysisMenu)
                If gStrAnalysisMenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrAnalysisMenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuAnalysis" & gStrAnalysisMenu(i)
                    AddHandler item.Click, AddressOf AnalysisMenuClicked
                    mnuAnalysis.DropDownItems.Add(item)
                End If
            Next

            ' When the financial accounts feature is off, the Accounts menu is still added to the
            ' strip at the end but kept hidden.
            If SoftwareFEatures.FinancialAccounts = True Then
                For i = 0 To UBound(gStrAccountsMenu)
                    If gStrAccountsMenu(i) <> "" Then
                        Dim item = New ToolStripMenuItem(gStrAccountsMenu(i))
                        item.ShowShortcutKeys = True
                        item.Name = "mnuAccounts" & gStrAccountsMenu(i)
                        AddHandler item.Click, AddressOf AccountsMenuClicked
                        mnuAccounts.DropDownItems.Add(item)
                    End If
                Next
            Else
                mnuAccounts.Visible = False
            End If


            For i = 0 To UBound(gStrReportMenu)
                If gStrReportMenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrReportMenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuReports" & gStrReportMenu(i)
                    AddHandler item.Click, AddressOf reportsMenuClicked
                    mnuReports.DropDownItems.Add(item)
                End If
            Next

            ' Index 0 of gStrUserAdminMenu is never shown; this loop starts at 1.
            For i = 1 To UBound(gStrUserAdminMenu)
                If gStrUserAdminMenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrUserAdminMenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuUserAdmin" & gStrUserAdminMenu(i)
                    AddHandler item.Click, AddressOf userAdminMenuClicked
                    mnuUserAdmin.DropDownItems.Add(item)
                End If
            Next

            For i = 0 To UBound(gStrToolsMenu)
                If gStrToolsMenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrToolsMenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuTools" & gStrToolsMenu(i)
                    AddHandler item.Click, AddressOf ToolsMenuClicked
                    mnuTools.DropDownItems.Add(item)
                End If
            Next

            For i = 0 To UBound(gStrWindowsMenu)
                If gStrWindowsMenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrWindowsMenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuWindow" & gStrWindowsMenu(i)
                    AddHandler item.Click, AddressOf WindowsMenuClicked
                    mnuWindow.DropDownItems.Add(item)
                End If
            Next

            For i = 0 To UBound(gStrhelpmenu)
                If gStrhelpmenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrhelpmenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuWindow" & gStrhelpmenu(i)
                    AddHandler item.Click, AddressOf HelpMenuClicked
                    mnuHelp.DropDownItems.Add(item)
                End If
            Next

            For i = 0 To UBound(gStrcontactusmenu)
                If gStrcontactusmenu(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrcontactusmenu(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuWindow" & gStrcontactusmenu(i)
                    AddHandler item.Click, AddressOf ContactUsMenuClicked
                    mnuContactUs.DropDownItems.Add(item)
                End If
            Next

            For i = 0 To UBound(gStrOnlineOrders)
                If gStrOnlineOrders(i) <> "" Then
                    Dim item = New ToolStripMenuItem(gStrOnlineOrders(i))
                    item.ShowShortcutKeys = True
                    item.Name = "mnuWindow" & gStrOnlineOrders(i)
                    AddHandler item.Click, AddressOf OnlineOrdersMenuClicked
                    mnuContactUs.DropDownItems.Add(item)
                End If
            Next
            mnuMain.Items.Add(mnutrans)


            mnuMain.Items.Add(mnuAnalysis)
            mnuMain.Items.Add(mnuAccounts)
            mnuMain.Items.Add(mnuReports)
            mnuMain.Items.Add(mnuUserAdmin)
            mnuMain.Items.Add(mnuTools)
            mnuMain.Items.Add(mnuWindow)
            mnuMain.Items.Add(mnuHelp)
            mnuMain.Items.Add(mnuContactUs)

            If Val(DCSApp.ExVersion) <= Val(Application.ProductVersion.Substring(0, 1) & "0" & Application.ProductVersion.Replace(".", "")) Then
                mnuMain.Items.Add(mnuOnlineOrders)
            End If


            ' These fixed shortcuts are looked up by caption, so they must run after every menu
            ' above has been filled. They replace any shortcut the arrays gave the same items.
            SearchShortKey("Biz Search", "Ctrl+F2")
            SearchShortKey("Edit Window", "Ctrl+E")
            SearchShortKey("Item Analysis", "Ctrl+H")
            SearchShortKey("Item View", "Ctrl+I")
            SearchShortKey("Customer View", "Ctrl+W")
            SearchShortKey("Supplier View", "Ctrl+K")
            SearchShortKey("Logout", "Shift+F9")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub SearchShortKey(ByVal menutext As String, ByVal ShortKey As String)
        Try

            Dim MenuItm As ToolStripMenuItem = Nothing
            MenuItm = GetMenuFromString(menutext)
            If Not (MenuItm Is Nothing) Then
                MenuItm.ShowShortcutKeys = True
                If MenuItm.Name <> "" And MenuItm.Name <> "<None>" Then
                    MenuItm.ShortcutKeys = KeyFromString(ShortKey)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Searches Masters, then Transactions, Analysis, Accounts, Reports, UserAdmin, Tools, Window,
    ''' Help and Contact Us, in that order. The first exact, case-sensitive caption match wins, and
    ''' Nothing comes back when no caption matches.
    ''' </summary>
    Private Function GetMenuFromString(ByVal menutext As String) As ToolStripMenuItem
        Try
            Dim tsmi As ToolStripMenuItem

            ' Masters holds separators, so this loop takes each item untyped and checks its type.
            ' The loops below cast inside the For Each, which holds only while those menus contain
            ' menu items alone.
            For Each Subtsmi In tsmiMasters.DropDownItems
                If TypeOf (Subtsmi) Is ToolStripMenuItem Then
                    tsmi = Subtsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnutrans.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuAnalysis.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuAccounts.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuReports.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuUserAdmin.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuTools.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuWindow.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuHelp.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            For Each STsmi As ToolStripMenuItem In mnuContactUs.DropDownItems
                If TypeOf (STsmi) Is ToolStripMenuItem Then
                    tsmi = STsmi
                    If tsmi.Text = menutext Then
                        Return tsmi
                    End If
                End If
            Next

            Return Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    Private Sub SearchShortKey(ByVal menu As ToolStripMenuItem)
        Try

            Dim tsmi As ToolStripMenuItem
            Dim SQlMaster As New sqlControl

            ' Loads the voucher types with ids 500 to 999 once per call, with a missing ShortKey
            ' read as ''.
            SQlMaster.Open("Select VchType,ParentID,isnull(ShortKey,'') as EasyKey,GeneralSettings,SortOrder From tblVchType Where VchtypeID BETWEEN 500 AND 999 Order By VchType")

            For Each item In menu.DropDownItems
                If TypeOf (item) Is ToolStripMenuItem Then
                    tsmi = item
                    tsmi.ShowShortcutKeys = True
                    If tsmi.Name <> "" And tsmi.Name <> "<None>" Then
                        If SQlMaster.RecordCount > 0 Then
                            With SQlMaster
                                .MoveFirst()
                                ' The caption is brought to the stored form by upper-casing it and
                                ' removing spaces and dots, so "Sales Return." is looked up as
                                ' "SALESRETURN". MoveFirst before each Find makes every search
                                ' start from the first row.
                                .Find("Vchtype", tsmi.Text.ToUpper.Replace(" ", "").Replace(".", ""), True, False, -1)
                                If Not .eof Then
                                    If Not .bof Then
                                        If SQlMaster("EasyKey") <> "" Then
                                            tsmi.ShortcutKeys = KeyFromString(SQlMaster("EasyKey"))
                                        End If
                                    End If
                                End If
                            End With
                        End If

                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KeysConverter turns text such as "Ctrl+F2" into Keys.Control Or Keys.F2. When the text
    ''' cannot be parsed, a message is shown and the function returns Keys.None (0), the enum's
    ''' default.
    ''' </summary>
    Public Function KeyFromString(ByVal theKey As String) As Windows.Forms.Keys
        Try
            'This function will return a Keys.shortcut from a string so I can apply the short-cut to the menu
            Dim kc As KeysConverter = New KeysConverter()

            Return kc.ConvertFrom(theKey)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' The top-level menus are built with the same click handler as their children, and
    ''' ToolStripItem.ToString returns the caption. This list stops a click on the menu title itself
    ''' from opening a form.
    ''' </summary>
    Private Sub transactionMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim menuTag As Long
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools", "mnuWindow", "Window", "mnuHelp", "Help", "mnuContactUs", "Contact Us"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            ' The caption is matched without regard to case against gStrTransMenu, and the entry
            ' at the same index in gStrTransMenuID becomes the tag. With no match menuTag stays 0.
            For i = 0 To UBound(gStrTransMenu) - 1
                If Not gStrTransMenu(i) Is Nothing Then
                    If gStrTransMenu(i).ToUpper = sender.ToString.ToUpper Then
                        menuTag = Val(gStrTransMenuID(i))
                        Exit For
                    End If
                End If
            Next
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            ' Transactions are opened by id, with an empty form name. The other menus pass their
            ' caption instead.
            LoadForm("", False, 0, False, menuTag, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub AnalysisMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools", "mnuWindow", "Window", "mnuHelp", "Help", "mnuContactUs", "Contact Us"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            LoadForm(sender.ToString.ToUpper, False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub reportsMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools", "mnuWindow", "Window", "mnuHelp", "Help", "mnuContactUs", "Contact Us"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Reports and Accounts strip spaces from the caption, so "Stock Report" is passed as
            ' "STOCKREPORT". Analysis, UserAdmin and Tools keep them, so "Item Analysis" is passed
            ' as "ITEM ANALYSIS".
            LoadForm(sender.ToString.ToUpper.Replace(" ", ""), False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub AccountsMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                            "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools", "mnuWindow", "Window", "mnuHelp", "Help", "mnuContactUs", "Contact Us"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            LoadForm(sender.ToString.ToUpper.Replace(" ", ""), False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub userAdminMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Besides the menu titles, "ActivityMonitor" is listed here, so clicking that entry
            ' opens nothing through this handler.
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools",
                             "mnuWindow", "Window", "mnuHelp", "Help", "ActivityMonitor", "mnuContactUs", "Contact Us"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            LoadForm(sender.ToString.ToUpper, False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub ToolsMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools",
                             "mnuWindow", "Window", "mnuHelp", "Help", "ActivityMonitor", "mnuContactUs", "Contact Us"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            LoadForm(sender.ToString.ToUpper, False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub WindowsMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If sender.ToString = "Window" Then
                'Not  sure exactly when is best to call this RE-Populate method
                'At the moment i'm doing this whenever the Window menu is click. never used it before in a MDI app.
                'Tried within Form_Activated but only way to get the list to populate is to call it when menu Item is clicked
                RefreshWindowList()
            ElseIf sender.ToString = "Minimize All Windows" Then
                For Each frm As Form In Application.OpenForms
                    ' This window and frmExplorer are always kept out, as frmExplorer stays open
                    ' as the main child.
                    If frm.Name <> Me.Name And frm.Name <> frmExplorer.Name Then
                        frm.WindowState = FormWindowState.Minimized
                    End If
                Next
            ElseIf sender.ToString = "Close All Windows" Then
1:
                ' Closing a form changes Application.OpenForms, so going on with the same For Each
                ' would throw. GoTo 1 starts the scan again after each close, until only this
                ' window and frmExplorer are left.
                For Each frm As Form In Application.OpenForms
                    If frm.Name <> Me.Name And frm.Name <> frmExplorer.Name Then
                        frm.Close()
                        GoTo 1
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub RefreshWindowList()
        Try

            Dim iFormsCount As Integer = Me.MdiChildren.Count
            Dim MenuCount As Integer = mnuWindow.DropDownItems.Count
            Dim CtlItem As ToolStripItem

            'Need to remove all the menu options (form names) from the list leaving just the close all etc
            'when refreshing from a Click event, this happens quick enough not to notice but the first
            'opportunity it was hard to miss.
            For i As Integer = MenuCount - 1 To 0 Step -1
                CtlItem = mnuWindow.DropDownItems(i)
                If CtlItem.Text <> "Minimize All Windows" And CtlItem.Text <> "Close All Windows" Then
                    mnuWindow.DropDownItems.RemoveAt(i)
                End If
            Next

            If iFormsCount > 0 Then
                Dim m As ToolStripMenuItem

                'counter for form name list
                Dim tabIndex As Integer = 1

                ' Loop through all MDI Child Forms
                For Each ChildForm As Form In Me.MdiChildren
                    ' Windows whose caption contains "Print" are left out of the list.
                    If InStr(ChildForm.Text, "Print") = 0 Then
                        m = New ToolStripMenuItem
                        m.Text = tabIndex.ToString & ". " & ChildForm.Text
                        ' assign sending Form to tag
                        m.Tag = ChildForm
                        If ChildForm Is Me.ActiveMdiChild Then m.Checked = True
                        ' attach click event handler
                        AddHandler m.Click, AddressOf WindowMenuItemClicked
                        ' Inserting at Count - 1 keeps the last fixed entry at the bottom, so the
                        ' window list sits between "Minimize All Windows" and "Close All Windows",
                        ' numbered from 1.
                        mnuWindow.DropDownItems.Insert(mnuWindow.DropDownItems.Count - 1, m)

                        tabIndex += 1
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub WindowMenuItemClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Debug.Print("Menu item : " & sender.ToString)

            Dim clickedItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
            ' activate selected window
            Dim childWindow As Form = TryCast(clickedItem.Tag, Form)
            If Not (childWindow Is Nothing) Then
                childWindow.Activate()
            Else
                If (mnuWindow.DropDownItems(1).Text = "Minimize All Windows") Then
                    For Each frm As Form In Application.OpenForms
                        frm.WindowState = FormWindowState.Minimized
                    Next
                ElseIf (mnuWindow.DropDownItems(1).Text = "Close All Windows") Then
                    For Each frm As Form In Application.OpenForms
                        frm.Close()
                    Next
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub HelpMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools",
                             "mnuWindow", "Window"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Visual Basic cases do not fall through, so the first three captions match and do
            ' nothing; only "Youtube Tutorial" opens a link.
            Select Case sender.ToString
                Case "TeamViewer"
                Case "Contact Customer Support"
                Case "Premium AMC Support"
                Case "Youtube Tutorial"
                    Dim strLink As String = "https://tutorials.vendor.example/channel"
                    Process.Start(strLink)
            End Select
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ContactUsMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools",
                             "mnuWindow", "Window", "mnuHelp", "Help"}.Contains(sender.ToString) Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Select Case sender.ToString
                Case "AMC Taken"
                Case "Contact Customer Support"
                Case "Premium AMC Support"
                Case "Whatsapp Chat"
                    Dim strLink As String = ""
                    Try
                        strLink = DCSApp.MobileNumber
                    Catch ex As Exception
                        strLink = ""
                    End Try
                    ' In Visual Basic a Nothing string compares equal to "", so the first test
                    ' already covers Nothing.
                    If strLink = "" Or strLink Is Nothing Then
                        MessageBox.Show("Mobile No not found")
                        Exit Sub
                    End If
                    Dim strSendString As String = "https://api.whatsapp.com/send?phone=<Mobile>"
                    ' The mobile number goes into the placeholder exactly as stored; nothing here
                    ' strips spaces or a leading plus sign.
                    strSendString = Replace(strSendString, "<Mobile>", strLink)
                    Process.Start(strSendString)
                Case "Support"
                    frmCustomerSupport.MdiParent = Me.MdiParent
                    DockChildForm(frmCustomerSupport, "")
                    frmCustomerSupport.Show()
                    frmCustomerSupport.Show()
                Case "Youtube Tutorial"
                    Dim strLink As String = "https://tutorials.vendor.example/channel"
                    Process.Start(strLink)
            End Select
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub OnlineOrdersMenuClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If New String() {"Transactions", "mnutrans", "mnuAnalysis", "Analysis", "mnuAccounts", "Accounts",
                             "mnuReports", "Reports", "mnuUserAdmin", "UserAdmin", "mnuTools", "Tools",
                             "mnuWindow", "Window", "mnuHelp", "Help"}.Contains(sender.ToString) Then
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor
            Try
                ' All values travel as one argument made of name^^^^^value pairs, each pair ended
                ' by ;;;;;. Spaces become %20 so the argument is not split, and "My Shop" is sent
                ' as "CompanyName^^^^^My%20Shop;;;;;". blnServer and UserID are appended without
                ' that replacement. Shell does not wait for the process.
                Shell("KeralaBiz.exe KeralabizUserID^^^^^" & Replace(CStr(DCSApp.KeralabizUserID), " ", "%20") & ";;;;;KeralabizAuthorizationToken^^^^^" & Replace(DCSApp.KeralabizAuthorizationToken, " ", "%20") & ";;;;;CompanyCode^^^^^" & Replace(DCSApp.CompanyCode, " ", "%20") & ";;;;;CompanyName^^^^^" & Replace(DCSApp.CompanyName, " ", "%20") & ";;;;;StateID^^^^^" & Replace(CStr(DCSApp.stateID), " ", "%20") & ";;;;;StrComputerName^^^^^" & Replace(DCSApp.StrComputerName, " ", "%20") & ";;;;;UserName^^^^^" & Replace(DCSApp.UserName, " ", "%20") & ";;;;;CDKEY^^^^^" & Replace(DCSApp.CDKEY, " ", "%20") & ";;;;;MobileNumber^^^^^" & Replace(DCSApp.MobileNumber, " ", "%20") & ";;;;;Email^^^^^" & Replace(DCSApp.Email, " ", "%20") & ";;;;;MyWorkingRole^^^^^" & Replace(IIf(DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN, "CLIENT_WITH_REGN", "SERVER"), " ", "%20") & ";;;;;SqlServerName^^^^^" & Replace(DCSApp.SqlServerName, " ", "%20") & ";;;;;ClientID^^^^^" & Replace(DCSApp.ClientID, " ", "%20") & ";;;;;blnServer^^^^^" & DCSApp.blnServer & ";;;;;UserID^^^^^" & DCSApp.strUserID & ";;;;;", AppWinStyle.NormalFocus, False, -1)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try

            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub frmMDIParent_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    ''' <summary>
    ''' End stops the whole application at once, so no code after it in this handler runs.
    ''' </summary>
    Private Sub frmMDIParent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
        Me.Dispose()
    End Sub

    Private Sub frmMDIParent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result As MsgBoxResult
        Try
            Dim frmopen As Form
            Dim ToCloseForms As New List(Of Form)

            ' The open forms are copied to a list first because closing them while walking
            ' Application.OpenForms would change the collection under the loop.
            For Each frmopen In Application.OpenForms
                If frmopen.Name <> Me.Name And frmopen.Name <> frmExplorer.Name Then
                    Try
                        ToCloseForms.Add(frmopen)
                    Catch ex As Exception

                    End Try
                End If
            Next

            For Each tmpFrm In ToCloseForms
                If tmpFrm.Name <> Me.Name And tmpFrm.Name <> frmExplorer.Name Then
                    Try
                        tmpFrm.Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

            ' Second pass: a form that cancelled its own close is still in OpenForms, and any such
            ' form blocks exit so its unsaved work is kept.
            ToCloseForms = New List(Of Form)
            For Each frmopen In Application.OpenForms
                If frmopen.Name <> Me.Name And frmopen.Name <> frmExplorer.Name Then
                    Try
                        ToCloseForms.Add(frmopen)
                    Catch ex As Exception

                    End Try
                End If
            Next

            ' Exit is refused while any window other than this one and frmExplorer is still open.
            If ToCloseForms.Count > 0 Then
                MsgBox("Please close all open windows before exiting.", MsgBoxStyle.Information)
                e.Cancel = True
                Exit Sub
            End If
            ' The backup window opens before the final prompt, so the user can finish the backup
            ' first.
            If DCSApp.blnBackupOnexit Then
                MsgBox("You have opted to backup on exit. kindly take backup And close backup window", MsgBoxStyle.Information)
                LoadForm("Backup Database", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
            End If
            ' MsgBoxStyle.OkCancel (1) Or AbortRetryIgnore (2) gives 3, which is YesNoCancel, so
            ' the box shows the Yes, No and Cancel buttons the text describes; Question (32) adds
            ' the icon. Yes lets the close go on, No cancels it, and Cancel opens the logout
            ' window and also cancels.
            result = MsgBox("Are you sure you want to close the " & My.Settings.MainProductName & " " & My.Settings.SubCodeName & " software now?" & vbCrLf & "Click YES to end application now" & vbCrLf & "Click NO to continue using software" & vbCrLf & "Click Cancel to change login", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question)
            If result = MsgBoxResult.No Then
                e.Cancel = True
            ElseIf result = MsgBoxResult.Cancel Then
                LoadForm("LOGOUT", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmMDIParent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub frmMDIParent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TSSLPrg.Visible = False
            frmExplorer.Show()
            frmExplorer.MdiParent = Me

            Debug.Print(Me.Width)
            Debug.Print(Me.Height)
            ' The sizes leave room for the menu strip and status strip; frmMDIParent_Resize
            ' repeats the same offsets so both stay in step.
            frmExplorer.Width = (Me.Width) - 20
            frmExplorer.Height = (Me.Height) - 90
            frmExplorer.AllowTransparency = True
            ' Pixels in the background colour become see-through, so the parent's white background
            ' shows through frmExplorer.
            frmExplorer.TransparencyKey = My.Settings.MyBGColor
            frmExplorer.Focus()
            ' IsMdiContainer adds an MdiClient control to Controls; it is found here and kept in
            ' mdiClientArea.
            For Each ctr As Control In Me.Controls
                If TypeOf (ctr) Is MdiClient Then
                    mdiClientArea = TryCast(ctr, MdiClient)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub ApplicationSettingsToolStripMenuItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmApplicationSettingsToolStripMenuItems.Click
        Try
            frmsettings.MdiParent = Me
            frmsettings.Top = 0
            frmsettings.Left = 0
            frmsettings.Width = (Me.Width) - 37
            frmsettings.Height = (Me.Height) - 110
            frmsettings.Show()
            frmsettings.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub CommandWindowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuCreateCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmCreateCompany.Click
        Cursor = Cursors.WaitCursor
        LoadForm("CreateCompany", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuRegisterApplication_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmRegisterApplication.Click
        Cursor = Cursors.WaitCursor
        frmRegistration.MdiParent = Me
        frmRegistration.Show()
        frmRegistration.LoadWindow(True)
        Cursor = Cursors.Default
    End Sub

    Private Sub StockReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmMDIParent_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

            frmExplorer.Width = (Me.Width) - 20
            frmExplorer.Height = (Me.Height) - 90
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to tsmItemMaster; the string passed must match a key
    ''' FillExplorerMenu knows.
    ''' </summary>
    Private Sub tsmGuest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmItemMaster.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "ItemMaster", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tsmCostCentre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmCostCentre.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "CostCentre", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to TSMcategory and opens "Category".
    ''' </summary>
    Private Sub TSMRoomcategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMcategory.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Category", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub TSMDepartment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMDepartment.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Department", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub TSMHSNCODE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMHSNCODE.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "HSNCode", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub TSMManufacturer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMManufacturer.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Manufacturer", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub TSMProductGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMProductGroup.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "ProductGroup", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmAgent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAgent.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Agent", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub TSMEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMEmployee.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Employee", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to TSMAccountGroup and opens "AccountGroup".
    ''' </summary>
    Private Sub TSMEmployeeCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMAccountGroup.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "AccountGroup", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tsmVoucherType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmVoucherType.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "VoucherType", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmLedger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmLedger.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Ledger", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmEndOfyear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmEndOfyear.Click
        LoadForm("ENDOFYEAR", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
    End Sub
    Private Sub TSSLURL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSSLURL.Click
        Dim strLink As String = "http://www.vendor.example"
        Process.Start(strLink)
    End Sub
    Private Sub tsmUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmUnit.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Unit", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmCurrency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmCurrency.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Currency", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmCurrencyExchange_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "CurrencyConversion", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmCustomer.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Customer", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmSupplier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmSupplier.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Supplier", 0, True, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub tsmEMPcategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmEMPcategory.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Employee Category", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tsmArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmArea.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Area", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tsmTaxClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTaxClass.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "TaxClass", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tsmState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmState.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "State", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tsmTaxMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTaxMode.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "TaxMode", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuDeleteCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmDeleteCompany.Click
        Cursor = Cursors.WaitCursor
        LoadForm("DeleteCompany", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
        Cursor = Cursors.Default
    End Sub

    Private Sub TSSLUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSSLUser.Click
        Cursor = Cursors.WaitCursor
        frmlogin.Show()
        frmlogin.Focus()
        Cursor = Cursors.Default
    End Sub

    Private Sub tsslCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsslCompany.Click
        Cursor = Cursors.WaitCursor
        frmServerName.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub TeamViewer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TeamViewer.Click

    End Sub

    Private Sub TestingMenuToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTestingMenuToolStripMenuItem.Click

    End Sub

    Private Sub TSMSmsScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMMessaging.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "MessagingMaster", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tmsCustomerOffer_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "Customer Offer", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub GroupItemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupItemToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        frmExplorer.FillExplorerMenu(True, True, "GroupItem", 0, True, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub tspICICIConnectedBanking_Click(sender As Object, e As EventArgs) Handles tspICICIConnectedBanking.Click

    End Sub

    Private Sub RegisterConnectedBankingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegisterConnectedBankingToolStripMenuItem.Click
        ' Any running gateway is asked to close first with CloseMainWindow, which sends a close
        ' request and does not kill the process. Only then is the registration instance started.
        Try
            Dim p() As Process
            p = Process.GetProcessesByName("ICICIGATEWAY")
            For I As Integer = 0 To p.Count - 1
                p(I).CloseMainWindow()
            Next
        Catch ex As Exception

        End Try
        ' Arguments are joined by the "æ" character: server name, company code, the mode word,
        ' then the fixed values 0, 0, 7 and 7.
        Try
            Shell(Application.StartupPath & "\ICICIGATEWAY.EXE " & DCSApp.SqlServerName & "æ" & DCSApp.CompanyCode & "æRegistrationæ" & 0 & "æ" & 0 & "æ" & 7 & "æ" & 7, AppWinStyle.NormalFocus, False, -1)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub AccountStatementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccountStatementToolStripMenuItem.Click
        Try

            ' Unlike registration, the statement call starts the gateway without closing an
            ' instance that is already running.
            Shell(Application.StartupPath & "\ICICIGATEWAY.EXE " & DCSApp.SqlServerName & "æ" & DCSApp.CompanyCode & "æSTATEMENTæ" & 0 & "æ" & 0 & "æ" & 7 & "æ" & 7, AppWinStyle.NormalFocus, False, -1)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try

    End Sub

    Private Sub CalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculatorToolStripMenuItem.Click
        Try
            ' The calculator is started from a fixed system path, and any failure is ignored.
            Process.Start("C:\Windows\system32\calc.exe")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub tsmEcommerce_Click(sender As Object, e As EventArgs) Handles tsmEcommerce.Click
        frmOnlineSales.Show()
        frmOnlineSales.Focus()
    End Sub

    Private Sub frmMDIParent_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        frmOnlineIntegration2.Show()
        frmOnlineIntegration2.Focus()
    End Sub

    Private Sub frmMDIParent_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' This runs on every activation, so a change to blnManuUnit shows in the two captions the
        ' next time this window gains focus. GetMenuFromString matches captions, so it sees
        ' whichever captions are set.
        If DCSApp.blnManuUnit = True Then
            Me.TSMProductGroup.Text = "LineNoMaster"
            Me.TSMManufacturer.Text = "MachineMaster"
        Else
            Me.TSMProductGroup.Text = "ProductGroupMaster"
            Me.TSMManufacturer.Text = "Manufacturer"
        End If

    End Sub

    Private Sub tsmiMasters_Click(sender As Object, e As EventArgs) Handles tsmiMasters.Click

    End Sub

    Private Sub ttmiSettings_Click(sender As Object, e As EventArgs) Handles ttmiSettings.Click

    End Sub
End Class
