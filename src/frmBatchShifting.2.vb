' Handles item and batch selection for batch shifting, and loads a saved shifting record for
' editing. Typing in txtSearch filters a pick list (dgvSubMenu over bsdata) or a batch grid
' (DGVBatch). Enter passes the chosen item stock ID to FillItem and, when txtSearch.Tag ends up
' positive, to btnFill_Click. LoadWindow either clears the form or fills the old and new batch
' fields from StrMastertableName joined to tblitemmaster. getbatchunique and CheckBatchDuplicate
' build and check the new batch key from the mode shown in lblbatchMode. The handlers share state
' through control tags: txtSearch.Tag is the selected item stock ID, txtItemName.Tag is the item
' ID and DGVBatch.Tag records that the button column exists. The search behaviour comes from
' mytrans.IntSmartSearchBehavourMode.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Partial Public Class frmBatchShifting
    Inherits System.Windows.Forms.Form

#Region "Sub Window"
    ''' <summary>
    ''' Lists active stock rows from vwstockQty joined to tblItemStock, filtered by batch code or by
    ''' item code, then sizes, centres and shows batchDisplay with the grid focused. Single quotes
    ''' are doubled before the value is concatenated into the SQL text.
    ''' </summary>
    Private Sub fillBatchSubWindow(BatchCode As String, Optional ItemCode As String = "")
        'Only For Batch chek.
        Dim cn As New sqlControl
        Dim strsql As String = ""
        ' BatchCode wins whenever it is non-empty, and ItemCode is used only otherwise. Leaving
        ' both empty filters on ItemCode=''.
        If BatchCode <> "" Then
            strsql = " SELECT v.*,i.ItemStockGroupId,i.BatchID from vwstockQty as v, tblItemStock as i where i.itemstockid=v.itemstockid and v.activestatus =1 and v.StockActiveStatus=1 and v.BatchCode='" & BatchCode.Replace("'", "''") & "'"
        Else
            strsql = " SELECT v.*,i.ItemStockGroupId,i.BatchID from vwstockQty as v, tblItemStock as i where i.itemstockid=v.itemstockid and v.activestatus =1 and v.StockActiveStatus=1 and v.ItemCode='" & ItemCode.Replace("'", "''") & "'"
        End If

        cn.Open(strsql)
        DGVBatch.DataSource = cn.bsData

        ' DGVBatch_KeyDown reads Cells(1) of the chosen row as the item stock ID, so that column
        ' must stay at index 1 even while it is hidden.
        DGVBatch.Columns(1).Visible = False

        ' Top is set here again before centring, and the centring below replaces it.
        batchDisplay.Width = Me.Width - 20
        batchDisplay.Height = Me.Height - txtSearch.Top + txtSearch.Height + 20
        batchDisplay.Top = txtSearch.Top + txtSearch.Height + 20
        ' Builds a button column that shows the caption "Enter" in every row, because
        ' UseColumnTextForButtonValue is set.
        Dim c As New DataGridViewButtonColumn()
        c.HeaderText = "Enter"
        c.Width = 48
        c.Name = "ButtonColumn"
        c.UseColumnTextForButtonValue = True
        c.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        c.FlatStyle = FlatStyle.Standard
        c.CellTemplate.Style.BackColor = Color.Red

        c.Text = "Enter"
        ' DGVBatch.Tag stays "1" after the first insert, so later calls that rebind the grid don't
        ' add a second button column. Insert(8) needs the grid to already hold at least eight
        ' columns.
        If DGVBatch.Tag <> "1" Then
            DGVBatch.Columns.Insert(8, c)
        End If

        DGVBatch.Tag = "1"
        DGVBatch.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        DGVBatch.Focus()
        ' The template minimum height only applies to rows the grid creates after this point.
        With DGVBatch.RowTemplate
            .MinimumHeight = 25 '<-- Modify height.
        End With
        DGVBatch.Columns(1).Visible = False

        ' Centres the panel on the form. For example, a form 1000 wide and a panel 980 wide give
        ' Left = 10.
        batchDisplay.Left = (Me.Width - batchDisplay.Width) / 2
        batchDisplay.Top = (Me.Height - batchDisplay.Height) / 2

        batchDisplay.Visible = True
        DGVBatch.Focus()
    End Sub

#End Region
    Private Sub txtSearch_EnabledChanged(sender As Object, e As EventArgs) Handles txtSearch.EnabledChanged

    End Sub
    ''' <summary>
    ''' Replaces Nothing tags with 0 so that later Val(Tag) reads in the key handlers see 0 before
    ''' an item is chosen.
    ''' </summary>
    Private Sub txtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtSearch.GotFocus
        Try

            If txtItemName.Tag Is Nothing Then
                txtItemName.Tag = 0
            End If
            If txtSearch.Tag Is Nothing Then
                txtSearch.Tag = 0
            End If
            textboxgotfocus(txtSearch)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Has two stages. The first handles Enter, which picks an item according to the search mode,
    ''' and Up/Down, which open the pick list. The second moves the selection inside dgvSubMenu
    ''' while the pick list is showing, and cycles the search type with PageUp/PageDown.
    ''' </summary>
    Public Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Try
            ' F3 is caught here only so it never reaches the Enter branch.
            If e.KeyCode = Keys.F3 Then

            ElseIf e.KeyCode = Keys.Enter Then
                ' Empty text with no list open gives a notification and stops before any FillItem
                ' call.
                If txtSearch.Text.Trim = "" And Not panelsearch.Visible Then
                    Dim notifier As New notifier
                    notifier.shownotification("Searching items", "Could not find any item")
                    Exit Sub
                ElseIf mytrans.IntSmartSearchBehavourMode = 0 Then
                    panelsearch.Visible = False

                    If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                    If dgvSubMenu.SelectedRows.Count = 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    End If
                    txtSearch.Tag = Val((dgvSubMenu.SelectedRows(0).Cells(0).Value).ToString)

                    If FillItem("", 0, Val(txtSearch.Tag), "") Then
                        panelsearch.Visible = False
                    End If


                    panelsearch.Visible = False
                ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                    If panelsearch.Visible Then
                        txtSearch.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If

                    If FillItem(txtSearch.Text, 0, Val(txtSearch.Tag), "") Then
                        panelsearch.Visible = False
                    Else
                        ShowSubWindow(txtSearch.Text)
                    End If

                ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                    If panelsearch.Visible Then
                        txtSearch.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If
                    If mytrans.BCString = "" Then
                    End If
                    If FillItem("", 0, Val(txtSearch.Tag), txtSearch.Text) Then
                        panelsearch.Visible = False
                    Else
                        If Not DGVBatch.Visible Then ShowSubWindow(txtSearch.Text)
                    End If

                End If
                ' A positive tag means an item was resolved above, so the fill step runs with the
                ' same sender and key arguments.
                If Val(txtSearch.Tag) > 0 Then
                    btnFill_Click(sender, e)
                End If

            End If

            ' Key values 40 and 38 are Down and Up. While the batch grid is hidden, they open and
            ' refilter the pick list. Enter instead moves focus on to the batch code box when that
            ' box can take it.
            If Not DGVBatch.Visible Then
                If e.KeyValue = 40 Or e.KeyValue = 38 Then
                    panelsearch.Visible = True
                    panelsearch.BringToFront()
                    ShowSubWindow(txtSearch.Text)

                End If
                If e.KeyCode = Keys.Enter Then
                    If txtBatchCode.Enabled And txtBatchCode.Visible Then
                        txtBatchCode.Focus()
                    End If
                End If

            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Try

            Dim txtbox As TextBox = CType(sender, TextBox)

            ' RowIndex starts at 0. The Down branch below relies on this.
            Dim RowIndex As Integer
            If panelsearch.Visible Then
                If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    dgvSubMenu.Rows(0).Selected = True
                End If

                ' Down moves one row forward. On the last row the condition fails and RowIndex
                ' keeps 0, so the selection wraps to the top. For example, with 5 rows and index 4
                ' selected, row 0 becomes selected.
                If e.KeyValue = 40 Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 1 Then
                        RowIndex = dgvSubMenu.SelectedRows(0).Index + 1
                    End If
                    dgvSubMenu.ClearSelection()
                    If RowIndex > -1 Then
                        dgvSubMenu.Rows(RowIndex).Selected = True
                    End If
                    ' Marking the key handled keeps the arrow from also moving the caret in the
                    ' text box.
                    e.Handled = True
                ElseIf e.KeyValue = 38 Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount Then
                        RowIndex = dgvSubMenu.SelectedRows(0).Index - 1
                    End If
                    If RowIndex < 0 Then RowIndex = 0
                    dgvSubMenu.ClearSelection()

                    If RowIndex > -1 Then
                        dgvSubMenu.Rows(RowIndex).Selected = True
                    End If
                    e.Handled = True
                End If
                ' Shows the second column of the selected row, and scrolls so the selection is at
                ' the top when the row after it is off-screen.
                lblSelected.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed = False Then
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index
                End If
                ' PageDown steps cboSearchType forward and wraps to index 0 after the last entry.
                ' PageUp steps back, and from index 0 it sets index 1.
                If e.KeyCode = Keys.PageDown Then


                    If cboSearchType.SelectedIndex < cboSearchType.Items.Count - 1 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex + 1
                    Else
                        cboSearchType.SelectedIndex = 0
                    End If
                ElseIf e.KeyCode = Keys.PageUp Then
                    If cboSearchType.SelectedIndex > 0 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex - 1
                    Else
                        cboSearchType.SelectedIndex = 1
                    End If
                End If
            End If
        Catch ex As Exception

            ' Exceptions whose message contains "Index" are not shown. Any other exception raises
            ' a warning box.
            If InStr(ex.Message, "Index") > 0 Then
            Else
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Enter takes the current row's hidden stock ID, calls FillItem and hides the batch panel on
    ''' success. The fill step runs immediately only in search mode 0. SuppressKeyPress stops the
    ''' grid from moving to the next row.
    ''' </summary>
    Private Sub DGVBatch_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVBatch.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Try

                Dim r As Integer = Convert.ToInt64(DGVBatch.CurrentCell.RowIndex)
                ' The last grid row is never taken. Pressing Enter there does nothing.
                If r < DGVBatch.Rows.Count - 1 Then
                    Dim itemstockID As Integer = DGVBatch.Rows(r).Cells(1).Value
                    Dim blnFlag As Boolean = FillItem("", 0, itemstockID, "")
                    If blnFlag Then
                        batchDisplay.Visible = False
                        If mytrans.IntSmartSearchBehavourMode = 0 Then
                            btnFill_Click(sender, e)
                        Else
                        End If
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            Exit Sub

        Else
            MessageBox.Show("Please press Enter or Up Down arrows to select", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Stores the voucher type with spaces removed, the type IDs and the edit flags. In edit mode
    ''' it loads the record whose InvId equals refID, and in new mode it clears the form. It returns
    ''' True only when the record was found or the form is new. Any exception is shown and gives
    ''' False.
    ''' </summary>
    Public Function LoadWindow(VchType As String, blnedit As Boolean, Optional ByVal refID As Long = -1, Optional AdnlRefNO As String = "", Optional ByVal blnSupressUserPermission As Boolean = False, Optional VchtypeID As Long = 1, Optional ParentVchTypeID As Long = 1, Optional ItemID As Integer = -1, Optional ByVal blnNoStartTrans As Boolean = False) As Boolean
        Try
            MVchType = Replace(VchType, " ", "")
            MVchTypeID = VchtypeID
            MParentVchTypeID = ParentVchTypeID
            mblnEditMode = blnedit
            mDataField = 0
            mblnNoStartTrans = blnNoStartTrans
            LoadWindow = False
            panelsearch.Visible = False
            Dim cn As New sqlControl
            If blnedit Then

                mblnEditMode = blnedit
                mytrans.BlnEditMode = True
                cn.Open("SELECT    S.BlnHold,ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.Prefix, S.PriceListID, S.CCID, S.InvNo, S.InvDate, S.BillTime, S.SalesManID, S.RefNo, S.EffectiveDate, S.UserNarration, " &
                        " ItemStockID,S.BatchUnique,S.BatchCode,S.MRP,S.Prate,S.Crate,S.Srate1,S.Srate2,S.Srate3,S.Srate4,S.Srate5,S.Expirydate,S.OldBatchUnique,S.OldBatchCode,S.OldMRP,S.OldPrate,S.OldCrate,S.OldSrate1,S.OldSrate2,S.OldSrate3,S.OldSrate4,S.OldSrate5,s.Expirydate,S.OldExpirydate,S.ItemID,S.Unit,S.ItemStockGroupId,S.BatchID ,i.itemcode,i.itemname,i.unitid,i.unit " &
                        " FROM   " & StrMastertableName & " AS S , tblitemmaster as i " &
                        " WHERE S.ItemID = i.itemid and S.InvId = " & refID & "  ")
                ' When no row comes back, the user is told and the function exits with False still
                ' set.
                If Not cn.eof() Then
                    LoadWindow = True
                    mblnCancelled = False
                    If Not IsDBNull(cn("Cancelled")) Then
                        mblnCancelled = cn("Cancelled")
                        If mblnCancelled Then
                            MsgBox("This is a cancelled voucher.", MsgBoxStyle.Exclamation,)
                        End If
                    End If
                    ' A held bill is only warned about, and loading continues.
                    If Val(cn("BlnHold")) = 1 Then

                        MsgBox("This bill is on HOLD.", MsgBoxStyle.Exclamation,)
                    End If
                    txtVchNo.Text = cn("AutoNum")
                    txtVchNo.Tag = cn("InvID")
                    txtvchnoPrefix.Text = cn("Prefix")
                    mblnCancelled = cn("Cancelled")
                    dtpVchDate.Value = cn("InvDate")
                    dtpVchTime.Value = cn("BillTime")
                    cmbCostCentre.SelectItem(Val(cn("CCID")))
                    cmbStaff.SelectItem(cn("SalesmanID").ToString)
                    txtRefNo.Text = cn("RefNo")
                    txtNarration.Text = cn("UserNarration")
                    txtSearch.Text = cn("Itemcode")
                    ' txtSearch.Tag receives the saved ItemStockID, the same tag the Enter handler
                    ' uses to decide whether to run the fill step.
                    txtSearch.Tag = cn("ItemStockID")
                    txtItemName.Text = cn("ItemName")
                    txtBatchCode.Text = cn("BatchCode")
                    txtPrate.Text = cn("Prate")
                    txtCrate.Text = cn("cRate")
                    txtSRate1.Text = cn("Srate1")
                    txtSRate2.Text = cn("Srate2")
                    txtSRate3.Text = cn("Srate3")
                    txtSRate4.Text = cn("Srate4")
                    txtSRate5.Text = cn("Srate5")
                    ' The Old columns go into the existing-batch fields, and lblOldBarcode.Tag
                    ' keeps the old batch unique key.
                    lblOldBarcode.Tag = cn("OldBatchUnique")
                    txtOldBarcode.Text = cn("OldBatchCode")
                    txtOldMRP.Text = cn("OldMRP")
                    txtOldPrate.Text = cn("OldPrate")
                    txtOldCrate.Text = cn("OldCrate")
                    txtOldSRate1.Text = cn("OldSrate1")
                    txtOldSRate2.Text = cn("OldSrate2")
                    txtOldSRate3.Text = cn("OldSrate3")
                    txtOldSRate4.Text = cn("OldSrate4")
                    txtOldSRate5.Text = cn("OldSrate5")
                    dtpOldExpiry.Value = cn("OldExpirydate")
                    dtpExpiryDate.Value = cn("Expirydate")
                    txtItemName.Tag = cn("ItemID")
                    ' The unit combo is rebuilt with only the saved unit, so no other unit can be
                    ' chosen for a loaded record.
                    cmbUnit.Items.Clear()
                    cmbUnit.AddItem(cn("unit"), Val(cn("unitid")), "", -1)
                    cmbUnit.Tag = CInt(Val(cn("unitid")))
                    cmbUnit.Text = cn("unit")
                    cmbUnit.SelectItem(Val(cn("unitid")))

                    ' These tags carry the stock group and batch keys of the loaded record for
                    ' later steps.
                    txtOldBarcode.Tag = cn("ItemStockGroupId")
                    txtBatchCode.Tag = cn("BatchID")

                Else
                    MsgBox("Specified SalesDetails Could not be Opened.", MsgBoxStyle.Information,)
                    Exit Function


                End If
                If txtVchNo.Enabled And txtVchNo.Visible Then txtVchNo.Focus()
            Else
                ' New mode always succeeds and resets the controls and the shared edit flag.
                LoadWindow = True

                clearControl()
                mytrans.BlnEditMode = False
            End If
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Information,)
            LoadWindow = False
        End Try
    End Function


    ''' <summary>
    ''' Refresh works only in new mode. On Error Resume Next lets each later step run even if an
    ''' earlier one fails.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        On Error Resume Next
        If Not mblnEditMode Then
            SetWindow(mytrans.MVchTypeID)
            clearControl()
            BindSubwindow()
        Else
            NotifyIcon("Refresh", "you are in edit mode or middle  of a transaction. please use Refresh in new mode only", 5000)
        End If
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Asks before closing. Yes disposes the form, and any other answer cancels the close.
    ''' </summary>
    Private Sub frmtransaction_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Select Case MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                Case MsgBoxResult.Yes
                    Me.Dispose()
                Case Else
                    e.Cancel = True
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information,)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the window colours to both batch panels, sets bold 14-point fonts on the batch
    ''' headings and colours the item grid. It also writes 100 to the sub-window position settings
    ''' each time a handle is created.
    ''' </summary>
    Private Sub frmtransaction_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated

        On Error Resume Next
        Dim wndstyles As New WindowStyles
        wndstyles.changewindowColor(Me, panelExistingBatch)

        panelnewBatch.BackColor = panelExistingBatch.BackColor
        lblExistingBatchCode.Font = New Font(My.Settings.FontName, Convert.ToSingle(14), FontStyle.Bold)
        lblNewBatchCode.Font = New Font(My.Settings.FontName, Convert.ToSingle(14), FontStyle.Bold)
        dgvItemMaster.RowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        dgvItemMaster.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        My.Settings.SubWindowleft = 100
        My.Settings.SubWindowTop = 100

    End Sub
    ''' <summary>
    ''' Returns True when the typed batch code already exists in tblItemstock for a different item,
    ''' and puts that item's code in lblNewBatchHelp. For example, code A1 stored for items 5 and 7
    ''' while item 5 is loaded hits item 7's row and returns True. Rows for the current item are
    ''' skipped.
    ''' </summary>
    Private Function CheckBatchDuplicate() As Boolean
        Try
            ' getbatchunique runs first, so its MRP and expiry prompts can appear here. The query
            ' still matches on BatchCode alone. A non-numeric MRP text throws during conversion,
            ' and the catch returns False.
            Dim BAtchUnique As String = getbatchunique(txtBatchCode.Text, txtMRP.Text, dtpExpiryDate.Value)
            Dim cnt As New sqlControl
            cnt.Open("Select * from tblItemstock,tblItemMaster where tblItemstock.itemID=tblItemMaster.itemID and BatchCode='" & txtBatchCode.Text.Replace("'", "''") & "'")
            Do While Not cnt.eof
                If (Val(cnt("ItemID")) = Val(txtItemName.Tag)) Then
                Else
                    lblNewBatchHelp.Text = "Assigned for : " & cnt("ItemCode")
                    Return True
                End If
                cnt.MoveNext()
            Loop
            lblNewBatchHelp.Text = "Valid Batch Code. you can proceed"
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function getbatchunique(batchcode As String, MRP As Double, expiry As Date) As String
        Try
            Dim batchunique As String = ""
            Select Case lblbatchMode.Text
                Case "Normal Item Single Barcode", "Batch With Single MRP", "BoardRate Product Single Barcode"
                    batchunique = Replace(batchcode, "'", "")
                Case "Batch With Multi MRP"
                    ' A zero MRP prompts the user and returns 0, which the String return type
                    ' turns into "0".
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return 0
                    End If
                    batchunique = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000")
                Case "Batch With Multi MRP & Expiry"
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        Return 0
                    End If
                    ' An expiry earlier than now shows a balloon, focuses the expiry picker and
                    ' returns 0.
                    If expiry < Date.Now Then
                        NotifyasBaloon("Expiry", "Enter a  valid Expiry")
                        If dtpExpiryDate.Enabled And dtpExpiryDate.Visible Then dtpExpiryDate.Focus()
                        expiry = DateAdd(DateInterval.Year, 1, Date.Now)
                        Return 0
                    End If
                    batchunique = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000") & "@" & DateTime.Parse(expiry).ToString("ddMMyy")
            End Select
            Return batchunique
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information,)
            Return "0"
        End Try
    End Function
    Private Sub txtSearch_LostFocus(sender As Object, e As EventArgs) Handles txtSearch.LostFocus
        textboxlostfocus(txtSearch)
    End Sub
    ''' <summary>
    ''' Filters the pick list source. An empty search uses a pattern that matches everything. Search
    ''' type 0 matches the text anywhere in the ANYWHERE column. Any other type uses the combo text
    ''' as the column name with a prefix match, so ItemCode with "AB" gives "ItemCode like 'AB%'".
    ''' </summary>
    Private Sub ShowSubWindow(SearchString As String)
        ' Column 0 holds the ID that the Enter handler reads. It is hidden only when the list has
        ' more than two columns.
        If dgvSubMenu.Columns.Count > 2 Then
            dgvSubMenu.Columns(0).Visible = False
        End If

        Try
            If SearchString = "" Then
                bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
            End If

            If SearchString <> "" Then
                Dim ConditionOutside As String = ""
                Dim ConditionWithin As String = ""

                If cboSearchType.SelectedIndex = 0 Then
                    bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", (SearchString.ToString.Replace("'", "''"))))
                Else
                    bsdata.Filter(String.Format(cboSearchType.Text & "  like  '{0}%' ", (SearchString.ToString.Replace("'", "''"))))
                End If

                panelsearch.Visible = True
                panelsearch.BringToFront()
                dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' When the filter leaves no rows, it is reset to show everything and the panel
                ' stays in front.
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    If dgvSubMenu.Rows.Count > 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    Else
                        bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
                        panelsearch.Visible = True
                        panelsearch.BringToFront()
                    End If
                End If
                dgvSubMenu.Visible = True
                If dgvSubMenu.Columns.Count > 2 Then
                    dgvSubMenu.Columns(0).Visible = False
                End If


            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information,)
        End Try
    End Sub

    Private Sub txtSearch_ReadOnlyChanged(sender As Object, e As EventArgs) Handles txtSearch.ReadOnlyChanged

    End Sub

End Class
