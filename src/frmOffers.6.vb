' Handles part of a Windows Forms screen for editing sale offers. Entry fields are validated and
' copied into one row of the dvgData grid, with the item IDs kept in Tag properties and stored in
' hidden columns. The offered-item textbox drives a pop-up list (panelsearch holding dgvSubMenu)
' that is filtered through bsdata. Enter then turns the chosen row into an ID and hands it to
' FillItemOffer, following the mode in mytrans.IntSmartSearchBehavourMode. CurRowPos is shared
' between adding and updating a grid row. The visibility of panelsearch decides how the key
' handlers behave. Next and Previous buttons move between saved offers by ID.
Partial Public Class frmOffers
    Inherits Form

#Region "Designer"

    Private Sub btnaddtoGrid_Click(sender As Object, e As EventArgs) Handles btnaddtoGrid.Click
        Try

            ' Set to the existing Delete button cell of the target row below, so that only its
            ' caption changes.
            Dim VCMB As DataGridViewButtonCell

            ' Offer type index 4 skips every field check, so such a row can be written with empty
            ' item fields.
            If cboTypeofoffer.SelectedIndex <> 4 Then
                If txtSellingitem.Text = "" Then
                    Dim N As New notifier
                    N.shownotification("Add Offer", "Please Enter Items to sale offer.... ")
                    Exit Sub
                End If
                ' Only offer types 0 and 3 require a separate offered item; the other types may
                ' leave column 1 empty.
                If cboTypeofoffer.SelectedIndex = 0 Or cboTypeofoffer.SelectedIndex = 3 Then
                    If txtofferitem.Text = "" Then
                        Dim N As New notifier
                        N.shownotification("Add Offer", "Please Enter Items to offered item.... ")
                        Exit Sub
                    End If
                End If
                ' Either the buy quantity or the rationing maximum must be non-zero. Val turns
                ' blank or non-numeric text into 0, so both blank fails here.
                If Val(txtnoqtyoffer.Text) + Val(txtMaxRationing.Text) = 0 Then
                    Dim N As New notifier
                    N.shownotification("Add Offer", "Please Enter Offer Quatity ... ")
                    Exit Sub
                End If
            End If

            ' The button caption doubles as the mode flag. "Update" means CurRowPos already points
            ' at a row being edited, and the caption is put back once the duplicate check passes.
            If btnaddtoGrid.Text = "Update" Then
                ' Passing CurRowPos lets CheckDuplicateItem take the row being edited into
                ' account, while the add branch passes 0.
                If CheckDuplicateItem(Val(txtSellingitem.Tag), CurRowPos) = True Then
                    Dim htext = MsgBox("Item already Exist in Offer Please Select another item", MsgBoxStyle.Information)
                    txtSellingitem.Focus()
                    Exit Sub
                End If
                btnaddtoGrid.Text = "Add Template to Grid"
            Else
                ' The add path computes CurRowPos again after Rows.Add, so the value set here is
                ' only in force during the duplicate check.
                CurRowPos = dvgData.Rows.Count - 2
                If CheckDuplicateItem(Val(txtSellingitem.Tag), 0) = True Then
                    Dim htext = MsgBox("Item already Exist in Offer Please Select another item", MsgBoxStyle.Information)
                    txtSellingitem.Focus()
                    Exit Sub
                End If
                ' If the grid keeps a trailing blank new-row, Count - 2 is the row just added. For
                ' example, 2 data rows plus the blank row give Count 3; after Add, Count is 4 and
                ' the values go into index 2.
                dvgData.Rows.Add()
                CurRowPos = dvgData.Rows.Count - 2
            End If

            ' Columns 0 to 8 hold the visible offer terms. Column 8 goes through Val, so a blank
            ' bill-amount box is stored as 0.
            dvgData.Item(0, CurRowPos).Value = txtSellingitem.Text  ' item col
            dvgData.Item(1, CurRowPos).Value = txtofferitem.Text  ' item col
            dvgData.Item(2, CurRowPos).Value = Val(txtnoqtyoffer.Text)
            dvgData.Item(3, CurRowPos).Value = Val(txtMaxRationing.Text)
            dvgData.Item(4, CurRowPos).Value = cboTypeofoffer.Text
            dvgData.Item(5, CurRowPos).Value = txtNofreeQty.Text
            dvgData.Item(6, CurRowPos).Value = txtratediscount.Text
            dvgData.Item(7, CurRowPos).Value = txtrate.Text
            dvgData.Item(8, CurRowPos).Value = Val(txtWhenBillAmtGreaterThan.Text)

            VCMB = New DataGridViewButtonCell
            VCMB = dvgData.Rows(CurRowPos).Cells(9)
            ' Column 9 is the button column; its caption reads "Delete".
            VCMB.Value = "Delete"

            ' Columns 10 to 13 carry the selling item ID, the offered item ID and the two label
            ' Tag values. clearGridSide hides these columns, and Val turns an empty Tag into 0.
            dvgData.Item(10, CurRowPos).Value = Val(txtSellingitem.Tag)
            dvgData.Item(11, CurRowPos).Value = Val(txtofferitem.Tag)
            dvgData.Item(12, CurRowPos).Value = Val(lblDcsitemOffered.Tag)
            dvgData.Item(13, CurRowPos).Value = Val(lblitemoffer.Tag)

            ' Resetting the inputs after each write means the next Add starts from blank fields
            ' and offer type 0.
            clearGridSide()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after each grid write. It hides the ID columns again, refits the grid, resets the entry
    ''' fields and returns focus to the selling item box for the next entry.
    ''' </summary>
    Private Sub clearGridSide()
        Try
            dvgData.Columns(10).Visible = False
            dvgData.Columns(11).Visible = False
            dvgData.Columns(12).Visible = False
            dvgData.Columns(13).Visible = False

            dvgData.SelectionMode = DataGridViewSelectionMode.FullRowSelect  ' Full Row Select
            dvgData.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            dvgData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            txtofferitem.Text = ""
            txtSellingitem.Text = ""
            txtnoqtyoffer.Text = 0
            txtMaxRationing.Text = 0
            cboTypeofoffer.SelectedIndex = 0
            txtNofreeQty.Text = 0
            txtratediscount.Text = 0
            txtrate.Text = 0
            lblDcsitemOffered.Text = ""
            lblitemoffer.Text = ""
            ' Unlike the quantity boxes, this box is cleared to an empty string. It still reads as
            ' 0 through Val when the row is written.
            txtWhenBillAmtGreaterThan.Text = ""
            txtSellingitem.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Resets the item-wise entry fields and sets txtItem.Tag back to 0 so no previous item ID
    ''' carries over. It also refits DGVItemWiseLaw.
    ''' </summary>
    Private Sub clearItemGridSide()
        Try
            DGVItemWiseLaw.SelectionMode = DataGridViewSelectionMode.FullRowSelect  ' Full Row Select
            DGVItemWiseLaw.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            DGVItemWiseLaw.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            txtItem.Text = ""
            txtItem.Tag = 0
            txtPrate.Text = 0
            TxtMrp.Text = 0
            txtsaleQty.Text = 0
            txtsales.Text = 0
            txtPointSales.Text = 0
            txtItem.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the category entry fields, including the category Tag set to 0, and refits
    ''' DGVCategoryWiseLaw.
    ''' </summary>
    Private Sub clearCateGridSide()
        Try
            DGVCategoryWiseLaw.SelectionMode = DataGridViewSelectionMode.FullRowSelect  ' Full Row Select
            DGVCategoryWiseLaw.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

            DGVCategoryWiseLaw.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            cboCategory.Text = "" : cboCategory.Tag = 0
            txtSalesValueCate.Text = 0
            txtSaleQtyCate.Text = 0
            txtPointsCate.Text = 0
            cboCategory.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the gift voucher fields and refits DGVGiftVoucher. cboOfferGroup returns to "DEFAULT"
    ''' instead of blank.
    ''' </summary>
    Private Sub clearGiftGridSide()
        Try
            DGVGiftVoucher.SelectionMode = DataGridViewSelectionMode.FullRowSelect  ' Full Row Select
            DGVGiftVoucher.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            DGVGiftVoucher.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            cboGiftCate.Text = ""
            txtGiftEligibilityBuyAmt.Text = 0
            txtGiftVoucherDiscountAmt.Text = 0
            txtGiftVoucherDiscountPer.Text = 0
            cboOfferGroup.Text = "DEFAULT"
            cboGiftCate.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region " Offer Item search "


    ''' <summary>
    ''' This is the live-typing version of the search list. It filters, makes sure a row is selected
    ''' and brings the panel to the front. With an empty search string it only resets the filter.
    ''' </summary>
    Private Sub ShowSubWindowSmar(ByVal SearchString As String)
        ' Column 0 holds the ID that the Enter handler reads, so it is hidden whenever the list
        ' has more than two columns.
        If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
        Try
            If SearchString = "" Then bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
            If SearchString <> "" Then
                Dim str As String = ""
                Dim strMain As String = ""
                If cboSearchType.SelectedIndex = 0 Then
                    ' Search type 0 matches the text anywhere in the combined ANYWHERE column.
                    ' Other types do a prefix match on the column named by the combo text. Single
                    ' quotes are doubled so the text cannot end the filter literal.
                    bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", SearchString.ToString.Replace("'", "''")))
                Else
                    bsdata.Filter(String.Format(cboSearchType.Text + "  like  '{0}%' ", SearchString.ToString.Replace("'", "''")))
                End If
                panelsearch.Visible = True
                panelsearch.BringToFront()
                panelsearch.BringToFront()
                dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' When the filter leaves nothing to select, the filter is reset to an empty
                ' pattern instead of showing an empty list.
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    If dgvSubMenu.Rows.Count > 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    Else
                        bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
                        panelsearch.Visible = True
                        panelsearch.BringToFront()
                    End If
                End If
                dgvSubMenu.Visible = True : dgvSubMenu.BringToFront()
                If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Used by the arrow keys. It filters like ShowSubWindowSmar but does not bring the panel
    ''' forward. The panel colour and grid style are applied even when the search string is empty.
    ''' </summary>
    Private Sub ShowSubWindow(ByVal SearchString As String)

        Try
            If SearchString <> "" Then
                Dim str As String = "" : Dim strMain As String = ""
                If cboSearchType.SelectedIndex = 0 Then
                    bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", SearchString.ToString.Replace("'", "''")))
                Else
                    bsdata.Filter(String.Format(cboSearchType.Text + "  like  '{0}%' ", SearchString.ToString.Replace("'", "''")))
                End If
                panelsearch.Visible = True
                dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    If dgvSubMenu.Rows.Count > 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    Else
                        bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
                        panelsearch.Visible = True
                    End If
                End If
                dgvSubMenu.Visible = True
                If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False

            End If
            ' The panel background is matched to the grid's alternating row colour before
            ' WindowStyles restyles dgvSubMenu.
            panelsearch.BackColor = dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor
            Dim WSTYLE As New WindowStyles
            WSTYLE.GridDefaultsStyle2(dgvSubMenu)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub BTNrEFRESHsUBWINDOW_Click(sender As Object, e As EventArgs) Handles BTNrEFRESHsUBWINDOW.Click
        BindSubwindow()
    End Sub

#Region "Item Search Text Box"

    ''' <summary>
    ''' Highlights the box while it has focus, and sets IntSerach to 2 for code outside this part of
    ''' the class.
    ''' </summary>
    Private Sub txtofferitem_GotFocus(sender As Object, e As EventArgs) Handles txtofferitem.GotFocus
        txtofferitem.BackColor = Color.LightGreen
        IntSerach = 2
    End Sub

    ''' <summary>
    ''' Enter resolves the typed or selected item through FillItemOffer. Up and Down open and step
    ''' through the search list. PageUp and PageDown cycle the search column while the list is
    ''' visible.
    ''' </summary>
    Private Sub txtofferitem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtofferitem.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then

            ElseIf e.KeyCode = Keys.Enter Then
                If txtofferitem.Text.Trim = "" And panelsearch.Visible = False Then
                    Dim N As New notifier
                    N.shownotification("Searching items", "Could not find any item")
                    Exit Sub
                End If
                ' Mode 0 always takes the ID from the list's selected row, or from row 0 if
                ' nothing is selected. The typed text is not passed on.
                If mytrans.IntSmartSearchBehavourMode = 0 Then
                    panelsearch.Visible = False
                    If dgvSubMenu.Rows.Count = 0 Then
                        Exit Sub
                    End If
                    If dgvSubMenu.SelectedRows.Count = 0 Then

                        dgvSubMenu.Rows(0).Selected = True
                    End If
                    ' Column 0 of the selected list row is the item ID. It is kept in Tag so the
                    ' offered-item ID can be written to grid column 11.
                    txtofferitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    If FillItemOffer("", 0, Val(txtofferitem.Tag), "") = True Then
                        panelsearch.Visible = False
                        txtWhenBillAmtGreaterThan.Focus()
                    End If
                    panelsearch.Visible = False
                ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                    If panelsearch.Visible = True Then
                        txtofferitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If
                    If FillItemOffer(txtofferitem.Text, 0, Val(txtofferitem.Tag), "") = True Then
                        panelsearch.Visible = False
                        txtWhenBillAmtGreaterThan.Focus()
                    Else
                        ShowSubWindowSmar(txtofferitem.Text)
                    End If
                ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                    If panelsearch.Visible = True Then
                        txtofferitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If

                    If mytrans.BCString = "" Then
                    End If
                    If FillItemOffer("", 0, Val(txtofferitem.Tag), txtofferitem.Text) = True Then
                        panelsearch.Visible = False
                        txtWhenBillAmtGreaterThan.Focus()
                    Else
                        ShowSubWindowSmar(txtofferitem.Text)
                    End If
                End If

            End If ''End If IF Enter key

            ' Key values 40 and 38 are Down and Up. They open the list and place it relative to
            ' the offered-item box and the tab control.
            If e.KeyValue = 40 Or e.KeyValue = 38 Then
                panelsearch.Visible = True : panelsearch.BringToFront()
                ShowSubWindow(txtofferitem.Text)
                panelsearch.Left = txtofferitem.Left + 10
                panelsearch.Top = TabOffer.Top + txtSellingitem.Height + 60

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Dim T1 As TextBox
        Dim RowIndex As Integer
        Try
            T1 = CType(sender, TextBox)
            ' This second block runs for every key, Enter included, but does something only while
            ' the list is visible.
            If panelsearch.Visible = True Then
                If dgvSubMenu.Rows.Count = 0 Then Exit Sub

                If dgvSubMenu.SelectedRows.Count = 0 Then
                    dgvSubMenu.Rows(0).Selected = True
                End If
                ' When the last row is selected, RowIndex keeps its default 0, so Down wraps to
                ' the top. With 5 rows and row 4 selected, row 0 becomes selected.
                If e.KeyValue = 40 Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 1 Then
                        RowIndex = dgvSubMenu.SelectedRows(0).Index + 1
                    End If
                    dgvSubMenu.ClearSelection()
                    If RowIndex > -1 Then
                        dgvSubMenu.Rows(RowIndex).Selected = True
                    End If
                    ' Marking the key handled stops the textbox from also moving its caret.
                    e.Handled = True

                ElseIf e.KeyValue = 38 Then
                    ' Up moves to the previous row, limited to 0, so with row 0 selected the
                    ' selection stays at row 0.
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
                ' Shows the second column of the highlighted row next to the list as the current
                ' choice.
                lblSelected.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value
                ' If the row after the selection is off screen, the list scrolls so the selected
                ' row becomes the first row displayed.
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed Then
                Else
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index
                End If

                ' PageDown steps through the search types and wraps to 0. PageUp at index 0 jumps
                ' to 1, not to the last type; with 3 types, PageUp from 0 gives 1.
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
            ' Exceptions whose message contains "Index" are ignored without a message, which
            ' covers failed row lookups in the block above. Any other exception is shown to the
            ' user.
            If InStr(ex.Message, "Index") > 0 Then
            Else
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End Try

    End Sub
    Private Sub txtofferitem_LostFocus(sender As Object, e As EventArgs) Handles txtofferitem.LostFocus
        txtofferitem.BackColor = Color.White
    End Sub
    Private Sub txtofferitem_TextChanged(sender As Object, e As EventArgs) Handles txtofferitem.TextChanged
        ' Text set from code while another control has focus, such as clearGridSide blanking the
        ' box, does not trigger a search.
        If Me.ActiveControl.Name <> txtofferitem.Name Then Exit Sub
        Dim T1 As TextBox = CType(sender, TextBox)
        ' Mode 0 filters on every keystroke. Modes 1 and 2 refresh only a list that is already
        ' showing, and otherwise wait for Enter.
        If mytrans.IntSmartSearchBehavourMode = 0 Then
            ShowSubWindowSmar(T1.Text)
        ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
            If dgvSubMenu.Visible = True Then
                ShowSubWindowSmar(T1.Text)
            End If
        End If
        panelsearch.Left = txtofferitem.Left + 10
        panelsearch.Top = TabOffer.Top + txtSellingitem.Height + 60
        Try
            ' Emptying the box also clears the stored ID and the offered-item label, so Val on the
            ' Tag gives 0 and no earlier item is reused.
            If txtofferitem.Text.Length = 0 Then
                txtofferitem.Text = ""
                txtofferitem.Tag = ""
                lblitemoffer.Text = ""
                lblitemoffer.Tag = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub


#End Region

#End Region

#Region "form Level events"

    ''' <summary>
    ''' Escape without Shift first closes an open search list and moves focus to the free-quantity
    ''' box. Only when no list is open does it close the form.
    ''' </summary>
    Private Sub frmOffers_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape And e.Shift = False Then
                If panelsearch.Visible = True Then
                    panelsearch.Visible = False
                    txtNofreeQty.Focus()
                Else
                    cmdClose_Click(Nothing, Nothing)

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub frmOffers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mylan As New mylanguage
        Try
            mylan.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The form is attached to the main MDI window and uses its icon.
        Me.MdiParent = frmMDIParent
        Me.Icon = frmMDIParent.Icon
        Dim WSTYLE As New WindowStyles
        WSTYLE.GridDefaults(DGVCategoryWiseLaw)
        WSTYLE.GridDefaults(DGVItemWiseLaw)
        WSTYLE.GridDefaults(DGVGiftVoucher)
        ' The list is bound to bsdata.bsData before BindSubwindow runs through the refresh
        ' handler, so the filtering above acts on the data the grid shows.
        dgvSubMenu.DataSource = bsdata.bsData
        BTNrEFRESHsUBWINDOW_Click(sender, e)

        ' Balloon tooltips explain the quantity boxes and appear one second after hovering.
        Dim TT1 As New ToolTip
        TT1.AutoPopDelay = 5000
        TT1.InitialDelay = 1000
        TT1.ReshowDelay = 5
        TT1.ShowAlways = True
        TT1.IsBalloon = True
        TT1.BackColor = Color.MediumTurquoise
        TT1.SetToolTip(txtnoqtyoffer, "Number of Quantity to buy to get Offer")
        TT1.SetToolTip(txtMaxRationing, "Max Number of Quantity to buy to get Offer (Rationing)")
        TT1.SetToolTip(txtNofreeQty, "Number of Free Quantity as per Offer")
    End Sub


    ''' <summary>
    ''' Opens the VCHTYPE form for this screen's voucher type ID; the other arguments are defaults.
    ''' </summary>
    Private Sub btnsettings_Click(sender As Object, e As EventArgs) Handles btnsettings.Click
        mdlMain.LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Try
            UPDOWNINVOICES(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Try
            UPDOWNINVOICES(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Moves to the next (BLNUP True) or previous saved offer by ID. The current ID comes from
    ''' txtOfferName.Tag, and for an unsaved offer from GetMaxID.
    ''' </summary>
    Private Sub UPDOWNINVOICES(ByVal BLNUP As Boolean)
        Try
            Dim CON As New sqlControl
            Dim LNGCurID As Long = Val(txtOfferName.Tag)
            If LNGCurID = 0 Then LNGCurID = mdlMain.GetMaxID("tblOffer", "ID", "", "")
            If BLNUP = True Then
                ' Next loads the smallest ID above the current one. With IDs 3, 7 and 9 and the
                ' current ID 7, it loads 9.
                CON.Open("Select top 1 ID from tblOffer where ID >" & LNGCurID & " order by ID asc ")
            Else
                CON.Open("Select top 1 ID from tblOffer where ID< " & LNGCurID & " order by ID desc")
                ' If Previous finds nothing below the current ID, it wraps to the highest ID. With
                ' IDs 3, 7 and 9 and the current ID 3, it loads 9.
                If CON.eof Then
                    CON.Open("Select top 1 ID from tblOffer order by ID Desc ")
                End If
            End If
            If Not CON.eof Then
                LoadWindow(mytrans.MVchType, True, CON("ID"), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            Else
                mdlMain.NotifyIcon(mytrans.MVchType, "No higher bills found. Loading new bill", 5000)
                LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region

End Class
