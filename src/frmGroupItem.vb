''' <summary>
''' Maintains the raw-material composition of a finished (group) item, stored as rows of
''' tblGroupItemMaster that share one ID. Item codes typed for the finished item and for each raw
''' material are looked up in vwstockQty, or handed to frmSubwindow as a lookup when no code
''' matches. btnFill stages each raw material, unit and quantity as a row of DvgRawMaterial. BtnSave
''' writes one table row per grid row. Loadwindow must run first, because it sets MblnEditMode, and
''' that flag decides whether saving inserts under a new ID or deletes and reinserts under the ID
''' held in dvgFinishedItem.Tag.
''' </summary>
Public Class frmGroupItem
    ''' <summary>
    ''' Set only by Loadwindow; it picks the permission checked in BtnSave, insert versus
    ''' delete-and-reinsert, and whether the form resets or closes after saving.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim cn As sqlControl = New sqlControl()
    ''' <summary>
    ''' Shared by FillItem, FillItem1 and Loadwindow; each Open replaces the previous result, so
    ''' fields are read straight after the Open that produced them.
    ''' </summary>
    Dim rs As sqlControl = New sqlControl
    Dim rsDetails As sqlControl = New sqlControl
    Dim bsdata As sqlControl = New sqlControl
    Dim mytrans As mdlVouchertype.transSettings

    ''' <summary>
    ''' Column positions in DvgRawMaterial; BtnSave and Loadwindow address the same columns by the
    ''' literals 0 to 3, so reordering columns means changing both.
    ''' </summary>
    Private Const CItemName As Integer = 0
    Private Const CUnit As Integer = 1
    Private Const CQty As Integer = 2
    Private Const Cdelete As Integer = 3

    ''' <summary>
    ''' Index of the row btnFill just added; the grid's last row is treated as the blank new row, so
    ''' the added row sits at Count - 2.
    ''' </summary>
    Dim CurRowPos As Integer
    ''' <summary>
    ''' Exact match on item code; on a hit it puts the name in txtFinishedItem, the item id in its
    ''' Tag and the stock id in lblFinished.Tag, and returns True. An empty code leaves through Exit
    ''' Function with the Boolean default False, the same as not found.
    ''' </summary>
    Private Function FillItem(ByVal SearchString As String) As Boolean
        Try
            If SearchString = "" Then
                Exit Function
            End If

            rs.Open("Select * from vwstockQty where ItemCode='" & SearchString.Replace("'", "''") & "'")
            If Not rs.eof() Then
                txtFinishedItem.Text = rs("itemname")
                lblFinished.Tag = rs("itemstockID")
                txtFinishedItem.Tag = rs("ItemID")
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Same lookup for the raw-material entry box, but it also requires a stock batch and loads the
    ''' unit list; the True result tells txtItemName_KeyDown to move on to the quantity.
    ''' </summary>
    Private Function FillItem1(ByVal SearchString As String) As Boolean
        Try
            If SearchString = "" Then
                Exit Function
            End If

            rs.Open("Select * from vwstockQty where ItemCode = '" & SearchString.Replace("'", "''") & "'")
            If Not rs.eof() Then
                txtItemName.Text = rs("itemname")
                lblItem.Tag = rs("itemstockID")
                txtItemName.Tag = rs("ItemID")
                ' Name and tags are already filled at this point, so with no stock batch the box
                ' keeps the item while cboUnit stays unloaded and False is returned.
                If Val(rs("itemstockID")) = 0 Then
                    NotifyIcon("Unit", "Please enter Stock batch from Item master.", 5000)
                    Exit Function
                End If
                ' The subquery finds the stock group of this item's stock row, and the outer query
                ' lists the unit of every stock row in that group, so cboUnit offers each unit the
                ' item is stocked in.
                loadcontrol(cboUnit, "select  Unitid ,unit1  from tblitemstock where   ItemStockGroupId in (select M.ItemStockGroupId from  tblitemstock M where m.ItemStockID = " & rs("itemstockID") & " ) ", False, False, True, False)

                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function
    Private Sub txtFinishedItem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFinishedItem.KeyDown

    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Edit mode checks UpdateEntry and new mode checks new_Entry; a refusal exits before
        ' anything is written.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "GroupItem", False, "") = False Then Exit Sub
        Try
            If Trim(txtFinishedItem.Text.ToString) = "" Then
                MessageBox.Show("Enter Finished Item Name")
                txtFinishedItem.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor

            If MblnEditMode = False Then
                ' One new ID for the whole group; every component row below is inserted with it,
                ' so ID identifies the group, not a single row.
                Dim MaxID As Integer = CInt(GetMaxID("tblGroupItemMaster", "ID", "", ""))
                Dim sql As String
                Dim i As Integer = 0
                ' RowCount - 2 skips the trailing new row; with three filled rows RowCount is 4
                ' and i runs 0, 1, 2. Str writes the quantity with a period decimal separator, so
                ' Val("2.5") is sent as 2.5.
                For i = 0 To DvgRawMaterial.RowCount - 2
                    sql = "Insert Into tblGroupItemMaster (ID,FinishedItemID,RawMaterialItemID,UnitID,Unit,Qty,UserID,SystemName,LastUpdateDate,LastUpdateTime)    values (" & MaxID & "," & Val(txtFinishedItem.Tag) & "," & Val(DvgRawMaterial.Item(0, i).Tag.ToString) & "," & Val(DvgRawMaterial.Item(1, i).Tag.ToString) & ",'" & DvgRawMaterial.Item(1, i).Value.ToString.Replace("'", "''") & "'," & Str(Val(DvgRawMaterial.Item(2, i).Value.ToString)) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"
                    cn.Execute(sql)
                Next i
                ' cn.RecordCount after the loop is taken as the success test; a zero count raises,
                ' and the Catch below shows the message and leaves the form open.
                If cn.RecordCount = 0 Then
                    MsgBox("Unable to update to GroupItem tables" & cn.Exception)
                    Throw New Exception("Unable to update to GroupItem tables")
                End If
            Else
                ' Reuses the group ID that Loadwindow stored; deleting first means the reinserted
                ' grid rows become the complete composition, so rows removed from the grid are
                ' dropped from the table.
                Dim MaxID As Integer = CInt(Val(dvgFinishedItem.Tag))
                Dim sql As String = "Delete from tblGroupItemMaster where ID = " & Val(dvgFinishedItem.Tag)
                cn.Execute(sql)
                sql = ""
                Dim i As Integer = 0
                For i = 0 To DvgRawMaterial.RowCount - 2
                    sql = "Insert Into tblGroupItemMaster (ID,FinishedItemID,RawMaterialItemID,UnitID,Unit,Qty,UserID,SystemName,LastUpdateDate,LastUpdateTime)    values (" & MaxID & "," & Val(txtFinishedItem.Tag) & "," & Val(DvgRawMaterial.Item(0, i).Tag.ToString) & "," & Val(DvgRawMaterial.Item(1, i).Tag.ToString) & ",'" & DvgRawMaterial.Item(1, i).Value.ToString.Replace("'", "''") & "'," & Str(Val(DvgRawMaterial.Item(2, i).Value.ToString)) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"
                    cn.Execute(sql)
                Next i
                If cn.RecordCount = 0 Then
                    MsgBox("Unable to update to GroupItem tables" & cn.Exception)
                    Throw New Exception("Unable to update to GroupItem tables")
                End If
            End If

            Cursor = Cursors.Default
            ' A new entry resets the form for the next group, while an edit closes it.
            If MblnEditMode = False Then
                Loadwindow(False)
                If txtFinishedItem.Enabled = True And txtFinishedItem.Visible = True Then
                    txtFinishedItem.Focus()
                End If
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Public entry point that sets the mode. In edit mode the first query joins on FinishedItemID
    ''' to get the ID and finished name, and the second joins on RawMaterialItemID, giving one row
    ''' per component with the raw-material name.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs.Open("select * from tblgroupItemMaster inner Join tblItemmaster on  tblgroupItemMaster.FinishedItemID = tblItemmaster.ItemId  where ID =" & RefId)
                If rs.eof() = False Then
                    dvgFinishedItem.Tag = Val(rs.fields("ID"))
                    txtFinishedItem.Tag = Val(rs.fields("FinishedItemID"))
                    txtFinishedItem.Text = rs.fields("ItemName").ToString
                    rsDetails.Open("select * from tblgroupItemMaster inner Join tblItemmaster on  tblgroupItemMaster.RawMaterialItemID = tblItemmaster.ItemId  where ID =" & RefId)
                    If rs.eof() = False Then
                        With DvgRawMaterial
                            DvgRawMaterial.Rows.Clear()
                            Do While rsDetails.eof() = False
                                .Rows.Add()
                                ' After Rows.Add the new row sits just above the blank new row, so
                                ' RowCount - 2 indexes it: an empty grid has RowCount 1, becomes 2
                                ' after the add, and fills row 0.
                                .Item(0, .RowCount - 2).Tag = rsDetails("RawMaterialItemID")
                                .Item(0, .RowCount - 2).Value = rsDetails("ItemName")
                                .Item(1, .RowCount - 2).Tag = rsDetails("UnitID")
                                .Item(1, .RowCount - 2).Value = rsDetails("Unit")
                                .Item(2, .RowCount - 2).Value = rsDetails("Qty")
                                .Item(3, .RowCount - 2).Value = "Delete"

                                rsDetails.MoveNext()
                            Loop
                        End With
                    End If
                End If
            Else
                ' New mode starts from empty fields with group ID 0.
                ClearControl()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets the finished item, the group ID tag and the grid with its layout, then the
    ''' raw-material entry fields through ClearControlDvg.
    ''' </summary>
    Private Sub ClearControl()
        Try
            txtFinishedItem.Tag = 0
            txtFinishedItem.Text = ""
            dvgFinishedItem.Tag = 0

            DvgRawMaterial.Rows.Clear()
            DvgRawMaterial.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DvgRawMaterial.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            DvgRawMaterial.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ClearControlDvg()
            txtFinishedItem.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Empties the raw-material entry fields after btnFill stages a row; it also zeroes
    ''' lblFinished.Tag.
    ''' </summary>
    Private Sub ClearControlDvg()
        Try
            txtItemName.Tag = 0
            txtItemName.Text = ""
            txtQty.Text = ""
            lblFinished.Tag = 0
            lblItem.Tag = 0
            cboUnit.Items.Clear()
            txtItemName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub frmGroupItem_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F5 runs the same save as the button.
        If e.KeyCode = Keys.F5 Then
            BtnSave_Click(Me, e)
        End If
    End Sub

    Private Sub frmGroupItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lno As mylanguage = New mylanguage()

        Try
            lno.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim tmp As mdlMain.WindowStyles = New mdlMain.WindowStyles()
        tmp.changewindowColor(Me)

        ' The form opens in edit mode for group ID 1, so a save straight after loading replaces
        ' that group's rows.
        Loadwindow(True, 1)
    End Sub

    Private Sub txtItemName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtItemName.KeyDown
        Try
            ' F12 or Enter looks up the typed code; on a match focus goes to the quantity label,
            ' otherwise to the item label.
            If e.KeyCode = Keys.F12 Or e.KeyCode = Keys.Enter Then
                If FillItem1(txtItemName.Text.ToString) = True Then
                    lblqty.Focus()
                    Exit Sub
                End If
                lblItem.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Checks item, unit, quantity and group item in that order, stopping at the first empty one
    ''' with a notice; only then is a row appended.
    ''' </summary>
    Private Sub btnFill_Click(sender As Object, e As EventArgs) Handles btnFill.Click
        Try
            If txtItemName.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                Exit Sub
            End If
            If cboUnit.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Unit.", 5000)
                Exit Sub
            End If
            If txtQty.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Qty.", 5000)
                Exit Sub
            End If

            If txtFinishedItem.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Group Item.", 5000)
                Exit Sub
            End If
            DvgRawMaterial.Rows.Add()
            CurRowPos = DvgRawMaterial.Rows.Count - 2
            DvgRawMaterial.Item(CItemName, CurRowPos).Value = txtItemName.Text
            DvgRawMaterial.Item(CItemName, CurRowPos).Tag = Val(txtItemName.Tag)
            DvgRawMaterial.Item(CUnit, CurRowPos).Value = cboUnit.Text
            ' The unit id comes from cboUnit.ItemData at the selected index and is read back by
            ' BtnSave from this cell's Tag.
            DvgRawMaterial.Item(CUnit, CurRowPos).Tag = Val(cboUnit.ItemData(cboUnit.SelectedIndex))
            DvgRawMaterial.Item(CQty, CurRowPos).Value = txtQty.Text
            Dim bt As New DataGridViewButtonCell
            ' The delete cell is handled as a button cell so it can show "Delete", the text
            ' DvgRawMaterial_CellClick matches before removing a row.
            bt = DvgRawMaterial.Rows(CurRowPos).Cells(Cdelete)
            bt.Value = "Delete"
            ClearControlDvg()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes a row only when the delete column is clicked, the current cell reads "Delete" and at
    ''' least one row exists besides the blank new row.
    ''' </summary>
    Private Sub DvgRawMaterial_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DvgRawMaterial.CellClick
        Try
            Dim strvalue As String = ""
            strvalue = DvgRawMaterial.CurrentCell.Value
            If e.ColumnIndex = Cdelete And strvalue = "Delete" And DvgRawMaterial.Rows.Count - 1 > 0 Then
                DvgRawMaterial.Rows.RemoveAt(e.RowIndex)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtQty_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQty.KeyDown
        Try
            ' Enter in the quantity box repeats the item lookup, which reloads cboUnit for the
            ' item.
            If e.KeyCode = Keys.Enter Then
                If Trim(txtItemName.Text) <> "" Then
                    FillItem1(txtItemName.Text)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any non-empty text opens frmSubwindow as an MDI child and passes it this text box and this
    ''' form, with the ITEMMASTER type, so the chosen item can be written back.
    ''' </summary>
    Private Sub txtItemName_TextChanged(sender As Object, e As EventArgs) Handles txtItemName.TextChanged

        If txtItemName.Text.ToString <> "" Then
            frmSubwindow.Show()
            With frmSubwindow
                .MdiParent = frmMDIParent
                Dim ItemID As Integer = Val(txtItemName.Tag)

                .CONTROLPASSED = txtItemName
                .frmMyGoupItem = Me
            End With

            frmSubwindow.SetFormType(Me, "", "ITEMMASTER", 0)
            frmSubwindow.Focus()
        End If

    End Sub
    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged

    End Sub

    Private Sub txtFinishedItem_TextChanged(sender As Object, e As EventArgs) Handles txtFinishedItem.TextChanged
        Try
            ' A direct code match fills the box and moves on; FillItem sets txtFinishedItem.Text,
            ' which raises this handler again with the item name as its search text.
            If FillItem(txtFinishedItem.Text.ToString) = True Then
                lblItem.Focus()
                Exit Sub
            End If

            ' No code match opens the same lookup window as txtItemName_TextChanged, aimed at
            ' txtFinishedItem; empty text only refocuses the box.
            If txtFinishedItem.Text.ToString <> "" Then
                frmSubwindow.Show()
                With frmSubwindow
                    .MdiParent = frmMDIParent
                    Dim ItemID As Integer = Val(txtFinishedItem.Tag)

                    .CONTROLPASSED = txtFinishedItem
                    .frmMyGoupItem = Me
                End With

                frmSubwindow.SetFormType(Me, "", "ITEMMASTER", 0)
                frmSubwindow.Focus()
            Else
                txtFinishedItem.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnFill_MouseHover(sender As Object, e As EventArgs) Handles btnFill.MouseHover
        ToolTip1.SetToolTip(btnFill, "Click here to add items to the grid")

    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        ToolTip1.SetToolTip(btnClose, "Click here to close this window")

    End Sub

    Private Sub BtnSave_MouseHover(sender As Object, e As EventArgs) Handles BtnSave.MouseHover
        ' The F5 shortcut named here is handled in frmGroupItem_KeyDown.
        ToolTip1.SetToolTip(BtnSave, "Click here to save this Item.F5 is the keyboard shortcut")
    End Sub
End Class
