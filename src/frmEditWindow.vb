''' <summary>
''' Hosts a master and transaction browser: a tree of master types and voucher types on the left,
''' with the form for the selected entry embedded in the right panel of SplitContainer1.
''' AddFormstoTreeview builds the tree from application and feature flags. Selecting a node goes
''' through trvMain_AfterSelect, which replays the New, Edit or Analyse action according to the
''' shared MIndexNEwEditAnalyse field. Each action calls addchildformtopanel to swap the embedded
''' form and set the caption. The caption depends on that field, so the mode must be set before the
''' panel is filled. The search box highlights matching nodes with a pair of recursive walks.
''' </summary>
Public Class frmEditWindow
    ''' <summary>
    ''' Holds the current action mode: 0 = New, 1 = Edit, 2 = Analyse. It starts at 1, so selecting
    ''' a node before any button is pressed opens the search/edit view. Only btnNew_Click and
    ''' btnEdit_Click change it.
    ''' </summary>
    Dim MIndexNEwEditAnalyse As Integer = 1

    Private Sub frmEditWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Borrows the MDI parent's icon, so every embedded-editor window shows the same icon
            ' as the main application.
            Me.Icon = frmMDIParent.Icon
            AddFormstoTreeview()

            Dim wndwstyle As New WindowStyles

            wndwstyle.changewindowColor(Me)
            ' Language errors get their own Try, so a translation failure only shows a message box
            ' and the tree colour and font below are still applied.
            Try
                Dim lang = New mylanguage()
                lang.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' This runs after changewindowColor, so the contrast colour wins over whatever the
            ' style set for the tree.
            trvMain.BackColor = My.Settings.MyContrastColor
            If DCSApp.blnTouchScreen Then
                trvMain.Font = New Font(My.Settings.FontName, 16, FontStyle.Regular)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from scratch on each call. Which optional nodes appear depends on
    ''' DCSApp flags and SoftwareFEatures switches. Blnall adds the TaxLedger node, which is reached
    ''' by pressing Insert in the tree. Node texts double as the keys that btnNew_Click matches
    ''' after UCase, so renaming a node here requires the matching Case there.
    ''' </summary>
    Private Sub AddFormstoTreeview(Optional Blnall As Boolean = False)

        Try
            Me.trvMain.Nodes.Clear()
            ' Inventory, accounts, settings and transactions are all children of the single root
            ' "Masters". Only the root has no Parent, and btnNew_Click relies on that.
            Dim nodeMasters, nodeTrans, nodeInvAcc, nodeAcc, nodeSet As TreeNode
            nodeMasters = Me.trvMain.Nodes.Add("Masters")
            nodeInvAcc = nodeMasters.Nodes.Add("Inventory Section Area")
            nodeAcc = nodeMasters.Nodes.Add("Accounts Section Area")
            nodeSet = nodeMasters.Nodes.Add("Settings Section Area")
            nodeTrans = nodeMasters.Nodes.Add("Transactions")
            Me.trvMain.SelectedNode = nodeMasters

            nodeInvAcc.Nodes.Add("HSNCode")
            ' Manufacturing units get LineNo and Machine in place of ProductGroup and
            ' Manufacturer. btnNew_Click still opens frmProductGroup and frmManufacturer for them.
            If DCSApp.blnManuUnit Then
                nodeInvAcc.Nodes.Add("LineNo")
                nodeInvAcc.Nodes.Add("Machine")
            Else
                nodeInvAcc.Nodes.Add("ProductGroup")
                nodeInvAcc.Nodes.Add("Manufacturer")
            End If

            nodeInvAcc.Nodes.Add("Category")
            nodeInvAcc.Nodes.Add("Department")
            If DCSApp.blnAgent Then
                nodeInvAcc.Nodes.Add("Agent")
            End If
            nodeInvAcc.Nodes.Add("Unit")
            ' Tax-related nodes appear only when the tax mode value is positive; the IIf yields
            ' True exactly in that case.
            If IIf(DCSApp.IntTaxmodeNONEVATGST > 0, True, False) Then
                nodeInvAcc.Nodes.Add("TaxClass")
            End If
            nodeInvAcc.Nodes.Add("ItemMaster")
            If SoftwareFEatures.RepackingGroupItem Then
                nodeInvAcc.Nodes.Add("GroupItem")
            End If

            nodeInvAcc.Nodes.Add("State")
            If IIf(DCSApp.IntTaxmodeNONEVATGST > 0, True, False) Then
                nodeInvAcc.Nodes.Add("TaxMode")
            End If

            nodeAcc.Nodes.Add("Customer")
            nodeAcc.Nodes.Add("Supplier")
            If SoftwareFEatures.FinancialAccounts Then
                nodeAcc.Nodes.Add("Ledger")
            End If
            If Blnall Then
                nodeAcc.Nodes.Add("TaxLedger")
            End If
            nodeAcc.Nodes.Add("AccountGroup")
            nodeAcc.Nodes.Add("VoucherType")
            If DCSApp.Blnarea Then
                nodeAcc.Nodes.Add("Area")
            End If
            ' Currency needs both the feature switch and the application flag to be on.
            If SoftwareFEatures.CurrencyExchange Then


                If DCSApp.blnCurrency Then
                    nodeAcc.Nodes.Add("Currency")
                End If
            End If
            If DCSApp.BlnCostCentre Then
                nodeSet.Nodes.Add("CostCentre")
            End If

            nodeSet.Nodes.Add("Employee")
            nodeSet.Nodes.Add("EmployeeCategory")

            If SoftwareFEatures.FinancialAccounts Then
                nodeSet.Nodes.Add("User group")
                nodeSet.Nodes.Add("User")
            End If
            nodeSet.Nodes.Add("MasterSettings")
            If SoftwareFEatures.WhatsappEmailSMS Then
                If DCSApp.BlnMessaging Then
                    nodeSet.Nodes.Add("MessagingMaster")
                End If
            End If

            ' Walks the parallel arrays gStrTransMenu and gStrTransMenuID, assumed to be the same
            ' length. Entries whose ID does not parse to a positive number are skipped.
            For i = 0 To UBound(gStrTransMenu)
                If Val(gStrTransMenuID(i)) > 0 Then
                    ' The numeric ID is stored as the node's key, so it becomes TreeNode.Name. For
                    ' example, ID "12" gives Name "12", which btnEdit_Click and btnNew_Click read
                    ' back with Val as 12.
                    nodeTrans.Nodes.Add(Val(gStrTransMenuID(i)), gStrTransMenu(i))
                End If
            Next
            ' Starts fully expanded and scrolls the inventory section into view.
            nodeMasters.ExpandAll()
            nodeInvAcc.EnsureVisible()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Embeds frm as the only child of Panel2. Any previously embedded form is removed first, and
    ''' the caption reflects the current mode plus the form's own caption.
    ''' </summary>
    Private Sub addchildformtopanel(ByVal frm As Form)
        Try
            For Each frm1 In SplitContainer1.Panel2.Controls
                SplitContainer1.Panel2.Controls.Remove(frm1)
            Next
            If MIndexNEwEditAnalyse = 0 Then
                Me.Text = "New Window (" & frm.Text & ")"
            ElseIf MIndexNEwEditAnalyse = 1 Then
                Me.Text = "Edit Window (" & frm.Text & ")"
            ElseIf MIndexNEwEditAnalyse = 2 Then
                Me.Text = "Analyse Window (" & frm.Text & ")"
            End If
            frm.FormBorderStyle = FormBorderStyle.None
            ' A Form must have TopLevel set to False before it can be added to another control's
            ' Controls collection.
            frm.TopLevel = False
            frm.Left = 0
            frm.Top = 0
            frm.Width = SplitContainer1.Panel2.Width

            ' Leaves a 10-pixel margin at the bottom of the panel.
            frm.Height = SplitContainer1.Panel2.Height - 10
            SplitContainer1.Panel2.Controls.Add(frm)
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try



    End Sub

    ''' <summary>
    ''' Selection replays the last chosen action, so after pressing Edit once, each click in the
    ''' tree opens the search view for the newly selected node.
    ''' </summary>
    Private Sub trvMain_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvMain.AfterSelect

        Try
            Me.Cursor = Cursors.WaitCursor
            If MIndexNEwEditAnalyse = 0 Then
                btnNew_Click(sender, e)

            ElseIf MIndexNEwEditAnalyse = 1 Then
                btnEdit_Click(sender, e)

            ElseIf MIndexNEwEditAnalyse = 2 Then
                ' btnAnalysis_Click has an empty body, so mode 2 changes nothing here.
                btnAnalysis_Click(sender, e)

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub


    ''' <summary>
    ''' Sets Edit mode and embeds frmSearchFast. It passes the upper-cased node text as the record
    ''' type and the node's numeric Name, a voucher type ID for transaction nodes. The two date
    ''' arguments are DateTime.MinValue.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            MIndexNEwEditAnalyse = 1
            addchildformtopanel(frmSearchFast)
            frmSearchFast.SetFormType(Me, "", UCase(trvMain.SelectedNode.Text), Val(trvMain.SelectedNode.Name), "", DateTime.MinValue, DateTime.MinValue)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' The mode is set before the null check, so a click with nothing selected still switches
        ' later tree selections to New.
        MIndexNEwEditAnalyse = 0
        Try
            If trvMain.SelectedNode Is Nothing Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Matches on the upper-cased node text from AddFormstoTreeview. Each branch embeds the
            ' editor and calls Loadwindow with False and 0 as the first two arguments.
            Select Case UCase(trvMain.SelectedNode.Text)
                Case "HSNCODE"
                    addchildformtopanel(frmHsnCode)
                    frmHsnCode.Loadwindow(False, 0)
                Case UCase("Cost Centre")
                    addchildformtopanel(frmCostCentre)
                    frmCostCentre.Loadwindow(False, 0)
                Case UCase("ProductGroup")
                    addchildformtopanel(frmProductGroup)
                    frmProductGroup.Loadwindow(False, 0)
                Case UCase("LineNo")
                    addchildformtopanel(frmProductGroup)
                    frmProductGroup.Loadwindow(False, 0)
                Case UCase("Machine")
                    addchildformtopanel(frmManufacturer)
                    frmManufacturer.Loadwindow(False, 0)
                Case UCase("MANUFACTURER")
                    addchildformtopanel(frmManufacturer)
                    frmManufacturer.Loadwindow(False, 0)
                Case UCase("CATEGORY")
                    addchildformtopanel(frmCategory)
                    frmCategory.Loadwindow(False, 0)
                Case UCase("DEPARTMENT")
                    addchildformtopanel(frmDepartment)
                    frmDepartment.Loadwindow(False, 0)
                Case UCase("Agent")
                    addchildformtopanel(frmAgent)
                    frmAgent.Loadwindow(False, 0)
                Case UCase("State")
                    addchildformtopanel(frmStates)
                    frmStates.Loadwindow(False, 0)
                Case UCase("TaxMode")
                    addchildformtopanel(frmTaxMode)
                    frmTaxMode.Loadwindow(False, 0)
                Case UCase("TaxClass")
                    addchildformtopanel(frmTaxClass)
                    frmTaxClass.Loadwindow(False, 0)
                Case UCase("ItemMaster")
                    addchildformtopanel(frmItemMaster)
                    frmItemMaster.Loadwindow(False, 0)

                Case UCase("Ledger")
                    addchildformtopanel(frmLedger)
                    ' Ledger and TaxLedger open the same ledger form with an empty third argument.
                    ' Customer and Supplier below reuse it with "Customer" and "Supplier".
                    frmLedger.Loadwindow(False, 0, "")
                Case UCase("TaxLedger")
                    addchildformtopanel(frmLedger)
                    frmLedger.Loadwindow(False, 0, "")

                Case UCase("ACCOUNTGROUP")
                    addchildformtopanel(frmAccountsGroup)
                    frmAccountsGroup.Loadwindow(False, 0)
                Case UCase("Voucher Type")
                    addchildformtopanel(frmVouchertype)
                    frmVouchertype.Loadwindow(False, 0)
                Case UCase("Currency")
                    addchildformtopanel(frmCurrency)
                    frmCurrency.Loadwindow(False, 0)
                    ' Both currency forms are loaded, but only frmCurrency is placed in
                    ' the panel.
                    FrmCurrencyExchage.Loadwindow(False, 0)
                Case UCase("MessagingMaster")
                    addchildformtopanel(frmMessagingMaster)
                    frmMessagingMaster.Loadwindow(False, 0)
                Case UCase("CustomerOffer")
                    addchildformtopanel(frmOffers)
                    frmOffers.LoadWindow(False, False, -1, "", False, 1, 1, -1, False)
                Case UCase("Employee")
                    addchildformtopanel(frmEmployee)
                    frmEmployee.Loadwindow(False, 0)
                Case UCase("EmployeeCategory")
                    addchildformtopanel(frmEmployeeCategory)
                    frmEmployeeCategory.Loadwindow(False, 0)
                Case UCase("User group")
                    addchildformtopanel(frmUserGroup)
                    frmUserGroup.Loadwindow(False, 0)
                Case UCase("User")
                    addchildformtopanel(frmUser)
                    frmUser.Loadwindow(False, 0)
                Case UCase("UNIT")
                    addchildformtopanel(frmUnit)
                    frmUnit.Loadwindow(False, 0)
                Case UCase("CUSTOMER")
                    addchildformtopanel(frmLedger)
                    frmLedger.Loadwindow(False, 0, "Customer")
                Case UCase("SUPPLIER")
                    addchildformtopanel(frmLedger)
                    frmLedger.Loadwindow(False, 0, "Supplier")
                Case UCase("VOUCHERTYPE")
                    addchildformtopanel(frmVouchertype)
                    frmVouchertype.Loadwindow(False, 0)
                Case UCase("Area")
                    addchildformtopanel(frmArea)
                    frmArea.Loadwindow(False, 0)

                Case UCase("COSTCENTRE")
                    addchildformtopanel(frmCostCentre)
                    frmCostCentre.Loadwindow(False, 0)
                Case UCase("GROUPITEM")
                    ' GroupItem is opened through LoadForm by name rather than being embedded with
                    ' addchildformtopanel.
                    LoadForm("GroupItem", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")

                Case UCase("Change Password")

                Case Else
                    ' Only the root "Masters" has no parent; selecting it just restores the cursor
                    ' and exits.
                    If trvMain.SelectedNode.Parent Is Nothing Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    ' Section nodes such as "Accounts Section Area" have parent "Masters", so they
                    ' fall through to the message below.
                    If trvMain.SelectedNode.Parent.Text = "Transactions" Then
                        Dim IntVchType As Long
                        Dim IntParentTYpe As Long

                        ' The voucher type ID comes from the node key set in AddFormstoTreeview.
                        ' Its ParentID is then read from tblvchtype, and both IDs are handed to
                        ' LoadForm with the upper-cased voucher name.
                        IntVchType = Val(trvMain.SelectedNode.Name)
                        Dim tstr As String
                        tstr = UCase(trvMain.SelectedNode.Text)
                        ' For example, a node with Name "12" queries "Where VchTypeID=12", and the
                        ' ParentID found is passed to LoadForm as IntParentTYpe.
                        IntParentTYpe = Val(GetTableValue("tblvchtype", "ParentID", "Where VchTypeID=" + IntVchType.ToString()).ToString())
                        LoadForm(tstr, False, 0, False, IntVchType, IntParentTYpe, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
                    Else
                        MsgBox("Please Select Any Of The Masters or Transactins ")
                    End If

            End Select


            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub trvMain_Click(sender As Object, e As EventArgs) Handles trvMain.Click
    End Sub

    ''' <summary>
    ''' Every keystroke collapses the tree, clears old highlights, then re-highlights matches.
    ''' BeginUpdate/EndUpdate suppress repainting during the rebuild.
    ''' </summary>
    Private Sub TXTSEARCHTREE_TextChanged(sender As Object, e As EventArgs) Handles txtSearchTree.TextChanged
        Try
            trvMain.BeginUpdate()
            trvMain.CollapseAll()
            ClearBackColor()

            FindByText()
            trvMain.EndUpdate()
            trvMain.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the search from each top-level node. Roots are never tested themselves, only their
    ''' descendants.
    ''' </summary>
    Private Sub FindByText()
        Try
            Dim nodes As TreeNodeCollection = trvMain.Nodes
            For Each n As TreeNode In nodes
                FindRecursive(n)
            Next n
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' With an empty search box, the tree is expanded again and its background set to white,
    ''' replacing the contrast colour from Load. Otherwise each descendant whose text contains the
    ''' search string is highlighted yellow.
    ''' </summary>
    Private Sub FindRecursive(ByVal tNode As TreeNode)
        Try
            If (txtSearchTree.Text = "") Then
                trvMain.ExpandAll()
                trvMain.BackColor = Color.White
            Else
                Dim childNode As TreeNode
                For Each childNode In tNode.Nodes
                    ' String.Contains is case-sensitive: "Tax" highlights TaxClass, TaxMode and
                    ' TaxLedger, while "tax" matches none of them.
                    If childNode.Text.Contains(txtSearchTree.Text) Then
                        childNode.BackColor = Color.Yellow
                        ' EnsureVisible expands the collapsed ancestors, so after CollapseAll only
                        ' the paths to matches are open.
                        childNode.EnsureVisible()
                    End If
                    FindRecursive(childNode)
                Next childNode
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub ClearBackColor()
        Try
            Dim nodes As TreeNodeCollection = trvMain.Nodes
            For Each n As TreeNode In nodes
                ClearRecursive(n)
            Next n
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the highlight on every descendant. Like FindRecursive, it skips the node it is given,
    ''' so top-level nodes are left as they are.
    ''' </summary>
    Private Sub ClearRecursive(ByVal treeNode As TreeNode)
        Try
            For Each tn As TreeNode In treeNode.Nodes
                tn.BackColor = Color.White
                ClearRecursive(tn)
            Next tn
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnAnalysis_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
    End Sub

    Private Sub SplitContainer1_DockChanged(sender As Object, e As EventArgs) Handles SplitContainer1.DockChanged

    End Sub

    Private Sub SplitContainer1_Invalidated(sender As Object, e As InvalidateEventArgs) Handles SplitContainer1.Invalidated
        Try
            If SplitContainer1.Panel2.Controls.Count = 0 Then
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SplitContainer1_ParentChanged(sender As Object, e As EventArgs) Handles SplitContainer1.ParentChanged

    End Sub

    Private Sub SplitContainer1_RegionChanged(sender As Object, e As EventArgs) Handles SplitContainer1.RegionChanged

    End Sub

    Private Sub trvMain_Enter(sender As Object, e As EventArgs) Handles trvMain.Enter

    End Sub

    Private Sub trvMain_KeyDown(sender As Object, e As KeyEventArgs) Handles trvMain.KeyDown
        ' Insert rebuilds the tree with Blnall set, which is the only way the TaxLedger node is
        ' added. Any current selection and search highlighting are lost because the tree is
        ' cleared.
        If e.KeyCode = Keys.Insert Then


            AddFormstoTreeview(True)
        End If
    End Sub


    Private Sub txtSearchTree_MouseHover(sender As Object, e As EventArgs) Handles txtSearchTree.MouseHover
        ToolTip1.SetToolTip(Me.txtSearchTree, "Type here to search any masters/Vouchertype from the below list")
    End Sub

    Private Sub btnNew_MouseHover(sender As Object, e As EventArgs) Handles btnNew.MouseHover
        ' The tooltip names the currently selected node, so it changes as the selection moves.
        ToolTip1.SetToolTip(Me.btnNew, "Click here to create new " & "" & trvMain.SelectedNode.Text & "")
    End Sub

    Private Sub btnEdit_MouseHover(sender As Object, e As EventArgs) Handles btnEdit.MouseHover
        ' The Edit button's tooltip describes it as refreshing the masters/voucher type list.
        ToolTip1.SetToolTip(Me.btnEdit, "Click here to refresh the below masters/Vouchertype list")
    End Sub
    
    Private Sub SplitContainer1_Panel2_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub
End Class
