' Event handlers for the offers form: item lookup, the time and day boundary panel, the item-wise
' and category-wise offer grids, and the item-wise points editor. Items are searched through
' dgvSubMenu, txtItem (text changes or F3) and frmSubwindow, and the chosen item ends up in a text
' box and its Tag. Grid rows carry database ids in cell Tags, filled by GetItemId and
' GetCategoryId from tblItemStock and tblCategories. The form-level CurRowPos links row clicks to
' btnAddCum. A click sets it and switches the button to "Update", so the next save overwrites that
' row instead of adding one.
Imports BarcodeFree
Imports DCSCustomControls
Imports MessagingToolkit.Barcode
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports QRCoder

Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any edit to the quantity box reruns the offer-type handler, so whatever that handler derives
    ''' from the quantity stays current; errors are shown rather than raised.
    ''' </summary>
    Private Sub txtnoqtyoffer_TextChanged(sender As Object, e As EventArgs) Handles txtnoqtyoffer.TextChanged
        Try
            cboTypeofoffer_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in the search grid picks the highlighted stock row and hands its batchunique value to
    ''' the box that started the search: IntSerach 1 fills the selling item, 2 the offer item.
    ''' </summary>
    Private Sub dgvSubMenu_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvSubMenu.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                mdlMain.NotifyIcon("", "Please focus to search text box. you cant click enter from here", 5000)
                ' The row comes from the first selected cell and its first column holds the
                ' itemstockid; Val turns non-numeric text into 0, and "12abc" into 12.
                Dim mid As Integer = Val(dgvSubMenu.Rows(dgvSubMenu.SelectedCells.Item(0).RowIndex).Cells.Item(0).Value.ToString)
                If IntSerach = 1 Then
                    txtSellingitem.Text = GetTableValue("tblItemStock", "batchunique", "where itemstockid=" & mid)
                    txtSellingitem.Focus()
                End If
                If IntSerach = 2 Then
                    txtofferitem.Text = GetTableValue("tblItemStock", "batchunique", "where itemstockid=" & mid)
                    txtofferitem.Focus()
                End If
                ' Focus has just moved to the target box, so this Enter reaches that box's own key
                ' handling as if typed there.
                SendKeys.Send("{ENTER}")

            Catch ex As Exception

            End Try

            ' Stops the grid's default move to the next row, even when the lookup above threw and
            ' was ignored.
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the search panel in the lower part of the form: a 800 by 600 form gives top 270,
    ''' height 270, width 770 and left 10.
    ''' </summary>
    Private Sub frmOffers_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        Try
            panelsearch.Top = Me.Height * 0.45
            panelsearch.Width = Me.Width - 30
            panelsearch.Height = Me.Height * 0.45
            panelsearch.Left = 10

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the boundary panel; when showing it, a warning says the limits apply to single-bill
    ''' offers only.
    ''' </summary>
    Private Sub btnTimeBoundary_Click(sender As Object, e As EventArgs)
        If PanelBoundaries.Visible = True Then
            PanelBoundaries.Visible = False
            PanelBoundaries.SendToBack()
        Else
            PanelBoundaries.BringToFront()
            PanelBoundaries.Show()
            mdlMain.NotifyIcon("Warning", "Time and Day Boundaries work for Single Bill Offers only", 5000)
            PanelBoundaries.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Wired to btnBoundary.Click, the same event btnBoundary_Click handles, so one click runs both
    ''' handlers.
    ''' </summary>
    Private Sub btnDayBoundary_Click(sender As Object, e As EventArgs) Handles btnBoundary.Click
        If PanelBoundaries.Visible = True Then
            PanelBoundaries.Visible = False
            PanelBoundaries.SendToBack()
        Else
            PanelBoundaries.Show()
            mdlMain.NotifyIcon("Warning", "Time and Day Boundaries work for Single Bill Offers only", 5000)
            PanelBoundaries.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Writes the panel's choices onto the summary buttons, e.g. "09:00:00 - 17:30:00" in 24-hour
    ''' form, or "None" when the time box is unchecked.
    ''' </summary>
    Private Sub btnBoundary_Click(sender As Object, e As EventArgs) Handles btnBoundary.Click
        Try
            If chkSetTimeBoundary.Checked Then
                btnTimeBoundary.Text = Format(dtpBoundaryFromTime.Value, "HH:mm:ss") & " - " & Format(dtpBoundaryToTime.Value, "HH:mm:ss")
            Else
                btnTimeBoundary.Text = "None"
            End If
            Dim str As String = ""
            ' An empty string from GetSetDayBoundary means no days were chosen and is shown as
            ' "None".
            str = GetSetDayBoundary(True, "")
            If str = "" Then
                btnDayBoundary.Text = "None"
            Else
                btnDayBoundary.Text = str
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' Outside the Try, so the panel closes even after an error message.
        PanelBoundaries.Hide()
    End Sub
    ''' <summary>
    ''' Copies the item id from column 0 into column 3's Tag, then loads PRate and MRP from one
    ''' stock row with UnitId 0 into columns 2 and 3, or zeros when no row matches.
    ''' </summary>
    Private Sub GetItemId(ByVal Currow As Integer)
        Try
            Dim ItemId As Integer = DGVItemWiseLaw.Rows(Currow).Cells(0).Value
            Me.DGVItemWiseLaw.Rows(Currow).Cells(3).Tag = 0
            Me.DGVItemWiseLaw.Rows(Currow).Cells(3).Tag = ItemId
            ' Without an ORDER BY, TOP 1 returns whichever matching row the database yields first.
            rs.Open("Select top 1 PRate, MRP from tblItemStock where UnitId = 0  and ItemId=" & ItemId)
            If rs.RecordCount > 0 Then
                Me.DGVItemWiseLaw.Rows(Currow).Cells(2).Value = rs("Prate")
                Me.DGVItemWiseLaw.Rows(Currow).Cells(3).Value = rs("MRP")
            Else
                Me.DGVItemWiseLaw.Rows(Currow).Cells(2).Value = 0
                Me.DGVItemWiseLaw.Rows(Currow).Cells(3).Value = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the category name in column 0 to its CategoryID and keeps it in column 1's Tag;
    ''' apostrophes are doubled so "Men's" becomes 'Men''s' inside the SQL literal.
    ''' </summary>
    Private Sub GetCategoryId(ByVal Currow As Integer)
        Try
            Dim categoryId As Integer = GetTableValue("tblCategories", "CategoryID", " Where Category ='" & Replace(Convert.ToString(DGVCategoryWiseLaw.Rows(Currow).Cells(0).Value), "'", "''") & "'")
            Me.DGVCategoryWiseLaw.Rows(Currow).Cells(1).Tag = 0
            Me.DGVCategoryWiseLaw.Rows(Currow).Cells(1).Tag = categoryId
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Records the clicked row for later edits.
    ''' </summary>
    Private Sub DVGItemWiseLaw_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        CurRowPos = e.RowIndex
        Dim str As String = ""
        str = CStr(DGVItemWiseLaw.CurrentCell.Value)


    End Sub
    ''' <summary>
    ''' Swaps the grid's first two columns for combo columns over active items: one shows ItemCode,
    ''' the other ItemName, and both use ItemId as value, so either choice gives the same id.
    ''' </summary>
    Private Sub LoadNewItem()
        Try
            ' Removing index 0 twice drops the original first two columns, since the second shifts
            ' into index 0.
            DGVItemWiseLaw.Columns.Remove(DGVItemWiseLaw.Columns(0))
            DGVItemWiseLaw.Columns.Remove(DGVItemWiseLaw.Columns(0))
            '**************************ITEM CODE ComboBox**************************
            Dim cBoxMenu As New DataGridViewComboBoxColumn
            Dim cBoxChild As New DataGridViewComboBoxColumn
            With cBoxMenu
                bs.Open("Select distinct ItemId, ItemCode from tblItemMaster where activestatus=1 order by ItemCode")

                .DataSource = bs.bsData
                .DisplayMember = "ItemCode"
                .ValueMember = "ItemId"
                .HeaderText = "ItemCode"
                .Name = "ItemCode"
            End With
            DGVItemWiseLaw.Columns.Insert(0, cBoxMenu)

            '****************************ItemName ComboBox**********************
            With cBoxChild
                bsB.Open("Select distinct ItemId,ItemName from tblItemMaster where activestatus=1 order by ItemName")

                .DataSource = bsB.bsData
                .DisplayMember = "ItemName"
                .ValueMember = "ItemId"
                .HeaderText = "ItemName"
                .Name = "ItemName"
            End With
            DGVItemWiseLaw.Columns.Insert(1, cBoxChild)
            ' Leaves one blank row ready for input.
            DGVItemWiseLaw.Rows.Add()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Fills every row's code and name combo cells with all active items, rerunning the query once
    ''' per row; only the code list is cleared first.
    ''' </summary>
    Private Sub loadItem()
        Try
            Dim rs As sqlControl
            rs = New sqlControl
            Dim cBoxMenu As New DataGridViewComboBoxCell
            Dim cBoxChild As New DataGridViewComboBoxCell
            For xy As Integer = 0 To Me.DGVItemWiseLaw.Rows.Count - 1
                cBoxMenu = Me.DGVItemWiseLaw.Rows(xy).Cells(0)
                cBoxChild = Me.DGVItemWiseLaw.Rows(xy).Cells(1)
                cBoxMenu.Items.Clear()
                rs.Open("Select distinct ItemCode, iTEMnAME from tblItemMaster where activestatus=1 order by ItemCode")
                Do While Not rs.eof
                    cBoxMenu.Items.Add(rs("ItemCode"))
                    cBoxChild.Items.Add(rs("ITEMnAME"))
                    rs.MoveNext()
                Loop
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub
    ''' <summary>
    ''' Refills every row's name combo cell with active item names sorted by name, clearing its list
    ''' first.
    ''' </summary>
    Private Sub loadItemName()
        Try
            Dim rs As sqlControl
            rs = New sqlControl
            Dim cBoxChild As New DataGridViewComboBoxCell
            For xy As Integer = 0 To Me.DGVItemWiseLaw.Rows.Count - 1
                cBoxChild = Me.DGVItemWiseLaw.Rows(xy).Cells(1)

                cBoxChild.Items.Clear()
                rs.Open("Select distinct ItemId ,ItemName from tblItemMaster where activestatus=1 order by ItemName")
                Do While Not rs.eof
                    cBoxChild.Items.Add(rs("ItemName"))
                    rs.MoveNext()
                Loop
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Leaving the item code column refreshes the row's id and prices through GetItemId.
    ''' </summary>
    Private Sub DVGItemWiseLaw_CellLeave(sender As Object, e As DataGridViewCellEventArgs)
        Try
            Dim str As String = ""
            str = DGVItemWiseLaw.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If e.ColumnIndex = 0 Then
                GetItemId(e.RowIndex)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' In VB an empty string also equals Nothing, so a blank or empty first cell triggers loading
    ''' the category list.
    ''' </summary>
    Private Sub DVGCategoryWiseLaw_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        CurRowPos = e.RowIndex
        Dim str As String = ""
        str = DGVCategoryWiseLaw.CurrentCell.Value
        If str = Nothing And e.ColumnIndex = 0 Then
            LoadCate()
        End If
    End Sub
    ''' <summary>
    ''' Gives each row's category combo cell the full category list in alphabetical order, clearing
    ''' it first so repeat calls do not duplicate entries.
    ''' </summary>
    Private Sub LoadCate()
        Try
            Dim rs As sqlControl
            rs = New sqlControl
            Dim cBoxChild As New DataGridViewComboBoxCell

            For xy As Integer = 0 To Me.DGVCategoryWiseLaw.Rows.Count - 1
                cBoxChild = Me.DGVCategoryWiseLaw.Rows(xy).Cells(0)

                cBoxChild.Items.Clear()
                rs.Open("Select distinct CategoryID ,Category from tblCategories  order by Category")
                Do While Not rs.eof
                    cBoxChild.Items.Add(rs("Category"))
                    rs.MoveNext()
                Loop
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub DVGCategoryWiseLaw_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' Entering the category column resolves the id at once, so the Tag is set even if the user
    ''' never leaves the cell.
    ''' </summary>
    Private Sub DGVCategoryWiseLaw_CellEnter(sender As Object, e As DataGridViewCellEventArgs)
        Try
            Dim str As String = ""
            str = DGVCategoryWiseLaw.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If e.ColumnIndex = 0 Then
                GetCategoryId(e.RowIndex)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the id again on leave, catching a category changed while in the cell.
    ''' </summary>
    Private Sub DVGCategoryWiseLaw_CellLeave(sender As Object, e As DataGridViewCellEventArgs)
        Try
            Dim str As String = ""
            str = DGVCategoryWiseLaw.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If e.ColumnIndex = 0 Then
                GetCategoryId(e.RowIndex)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub DVGItemWiseLaw_Click(sender As Object, e As EventArgs)


    End Sub
    ''' <summary>
    ''' Entering the item code column refreshes the id and prices for that row.
    ''' </summary>
    Private Sub DGVItemWiseLaw_CellEnter(sender As Object, e As DataGridViewCellEventArgs)
        Try
            Dim str As String = ""
            str = DGVItemWiseLaw.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If e.ColumnIndex = 0 Then
                GetItemId(e.RowIndex)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub txtItem_Invalidated(sender As Object, e As System.Windows.Forms.InvalidateEventArgs)

    End Sub

    ''' <summary>
    ''' F3 first tries FillItemPO on the typed text; only when that returns False does it open the
    ''' item master search as an MDI child, passing txtItem and this form so the picked item can be
    ''' written back.
    ''' </summary>
    Private Sub txtItem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtItem.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                If FillItemPO(txtItem.Text.ToString) = True Then

                Else
                    frmSubwindow.Show()
                    With frmSubwindow
                        .MdiParent = frmMDIParent
                        Dim tagValue As Integer = Val(txtItem.Tag)
                        .CONTROLPASSED = txtItem
                        .frmOffers = Me
                    End With
                    frmSubwindow.SetFormType(Me, "", "ITEMMASTER", 0)
                    frmSubwindow.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Reacts only while txtItem has focus, so text set in code (as when a grid row is loaded for
    ''' editing) does not open the search.
    ''' </summary>
    Private Sub txtItem_TextChanged(sender As Object, e As EventArgs) Handles txtItem.TextChanged
        If Not Me.ActiveControl.Name = txtItem.Name Then
            Exit Sub
        End If
        Try
            Dim tb As TextBox = sender
            ' Mode 0 searches on every keystroke; modes 1 and 2 search here only while the result
            ' grid is already visible.
            If mytrans.IntSmartSearchBehavourMode = 0 Then
                ShowSubWindow(tb.Text)
            ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
                If dgvSubMenu.Visible Then
                    ShowSubWindow(tb.Text)
                End If
            End If
            ' Runs for every mode, after any call made above.
            ShowSubWindow(tb.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Try
            ' An emptied box also clears the Tag, so no item id stays behind with no item name.
            If txtItem.Text.Length = 0 Then
                txtItem.Text = ""
                txtItem.Tag = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Adds or updates one item-wise points row from the input boxes, after checking that an item,
    ''' a quantity or sales value, and points per sale are given.
    ''' </summary>
    Private Sub btnAddCum_Click(sender As Object, e As EventArgs) Handles btnAddCum.Click
        Try
            Dim DelButton As DataGridViewButtonCell
            If txtItem.Text = "" Then
                Dim obj As New notifier
                obj.shownotification("Add Offer", "Please Enter Items .... ")
                Exit Sub
            End If
            ' Either value is enough: quantity 0 with sales 250 passes, and both 0 is refused.
            If Val(txtsaleQty.Text) + Val(txtsales.Text) = 0 Then
                Dim obj As New notifier
                obj.shownotification("Add Offer", "Please Enter Offer Quatity or Sale amount ... ")
                Exit Sub
            End If
            If Val(txtPointSales.Text) = 0 Then
                Dim obj As New notifier
                obj.shownotification("Add Offer", "Please Enter Offer Point per Sales/Qty ... ")
                Exit Sub
            End If
            ' In Update mode the duplicate check gets the row being edited; in Add mode it gets 0.
            If btnAddCum.Text = "Update" Then
                If CheckDuplicateItemCum(Val(txtItem.Tag), CurRowPos) = True Then
                    MsgBox("Item already Exist in Offer Please Select another item", MsgBoxStyle.Information)
                    txtItem.Focus()
                    Exit Sub
                End If
                btnAddCum.Text = "Add"
            Else
                ' Count - 2 is the last data row when the grid keeps a trailing new-row entry; the
                ' index is taken again after Add so it points at the row just added.
                CurRowPos = DGVItemWiseLaw.Rows.Count - 2
                If CheckDuplicateItemCum(Val(txtItem.Tag), 0) = True Then
                    MsgBox("Item already Exist in Offer Please Select another item", MsgBoxStyle.Information)
                    txtItem.Focus()
                    Exit Sub
                End If
                DGVItemWiseLaw.Rows.Add()
                CurRowPos = DGVItemWiseLaw.Rows.Count - 2
            End If
            DGVItemWiseLaw("ItemName", CurRowPos).Value = txtItem.Text
            DGVItemWiseLaw("ItemName", CurRowPos).Tag = Val(txtItem.Tag)
            DGVItemWiseLaw("Prate", CurRowPos).Value = Val(txtPrate.Text)
            DGVItemWiseLaw("MRP", CurRowPos).Value = Val(TxtMrp.Text)
            DGVItemWiseLaw("OnSalesValue", CurRowPos).Value = Val(txtsales.Text)
            DGVItemWiseLaw("OnQty", CurRowPos).Value = Val(txtsaleQty.Text)
            DGVItemWiseLaw("Points", CurRowPos).Value = Val(txtPointSales.Text)
            DelButton = New DataGridViewButtonCell
            ' Marks the row's delete cell "Delete", the text the grid's click handler checks
            ' before removing a row.
            DelButton = DGVItemWiseLaw.Rows(CurRowPos).Cells("DeleteRow")
            DelButton.Value = "Delete"
            clearItemGridSide()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a row only when column 6 is clicked and reads "Delete", and the grid has more than
    ''' one row in total.
    ''' </summary>
    Private Sub DGVItemWiseLaw_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItemWiseLaw.CellClick
        Try
            Dim str As String = ""
            str = DGVItemWiseLaw.CurrentCell.Value
            If e.ColumnIndex = 6 And str = "Delete" And DGVItemWiseLaw.Rows.Count - 1 > 0 Then
                DGVItemWiseLaw.Rows.RemoveAt(e.RowIndex)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' A click on any column but 6 loads that row into the editor and sets Update mode, so
    ''' btnAddCum overwrites this row; header clicks (row -1) are ignored and Val turns empty cells
    ''' into 0.
    ''' </summary>
    Private Sub DGVItemWiseLaw_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItemWiseLaw.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex <> 6 Then
            btnAddCum.Text = "Update"
            CurRowPos = e.RowIndex
            txtItem.Text = DGVItemWiseLaw("ItemName", e.RowIndex).Value
            txtItem.Tag = DGVItemWiseLaw("ItemName", e.RowIndex).Tag
            txtPrate.Text = Val(DGVItemWiseLaw("Prate", e.RowIndex).Value)
            TxtMrp.Text = Val(DGVItemWiseLaw("Mrp", e.RowIndex).Value)
            txtsales.Text = Val(DGVItemWiseLaw("OnSalesValue", e.RowIndex).Value)
            txtsaleQty.Text = Val(DGVItemWiseLaw("OnQty", e.RowIndex).Value)
            txtPointSales.Text = Val(DGVItemWiseLaw("Points", e.RowIndex).Value)
            txtItem.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Removes both tab pages, then adds back only the one matching the choice: mTabP1 for sales
    ''' value, mTabP2 otherwise.
    ''' </summary>
    Private Sub RbtnSalesValue_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnSalesValue.CheckedChanged
        Try
            If RbtnSalesValue.Checked Then
                tabItemSales.TabPages.Remove(mTabP2)
                tabItemSales.TabPages.Remove(mTabP1)
                tabItemSales.TabPages.Add(mTabP1)
            Else
                tabItemSales.TabPages.Remove(mTabP2)
                tabItemSales.TabPages.Remove(mTabP1)
                tabItemSales.TabPages.Add(mTabP2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
