' Event handlers for the transaction form. They toggle the settings panel, step between saved
' vouchers of the current voucher type, recalculate totals when the discount or expense boxes
' change, look up parties by mobile number, open ledger and item windows, and put bills on hold.
' State shared across the form includes the mytrans flags, the DGVItem rows (column 1 Tag and the
' COldItem cell), txtVchNo.Tag as the current InvID, and MParentVchTypeID. MParentVchTypeID
' decides both the navigation key and whether a ledger opens as Customer or Supplier. Navigation
' buttons call UPDOWNINVOICES, which queries the master table and hands the found InvID to
' LoadWindow.
Imports InventoryBiz.mdlSmartCode
Imports InventoryBiz.mdlUOM
Imports InventoryBiz.mdlVouchertype
Imports InventoryBiz.mdlMain
Imports Microsoft.Win32

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click flips the panel's visibility. Layout and row sizing are applied only when the
    ''' panel becomes visible, and any exception is swallowed, so a layout failure leaves the panel
    ''' however far it got.
    ''' </summary>
    Private Sub btnsettings_Click(sender As Object, e As EventArgs) Handles btnsettings.Click
        Try
            PanelSettings.Visible = Not PanelSettings.Visible

            If PanelSettings.Visible Then
                PanelSettings.Width = 250
                PanelSettings.Height = Me.Height

                PanelSettings.BringToFront()

                PanelSettings.BackColor = My.Settings.MyTitlebarColor
                ' Right-aligns the panel with a 5 px margin. For example, a form 1000 wide gives
                ' Left = 1000 - 250 - 5 = 745.
                PanelSettings.Left = Me.Width - PanelSettings.Width - 5
                PanelSettings.Top = btnsettings.Top + btnsettings.Height
                LabelDCS26.ForeColor = Color.Black
                LabelDCS26.Font = New Font(My.Settings.FontName, 14, FontStyle.Italic)
                btnpanelSettingcClose.FlatAppearance.MouseOverBackColor = Color.OrangeRed
                Dim IntSize As Integer
                ' Starts at row 1, so row 0 keeps its designed style. A row whose column-0 control
                ' is hidden collapses to 0 height. A visible row gets a fixed 30, and a row with
                ' no control in column 0 is left unchanged.
                For IntSize = 1 To PanelSettings.RowCount - 1
                    If (PanelSettings.GetControlFromPosition(0, IntSize) IsNot Nothing) Then
                        If PanelSettings.GetControlFromPosition(0, IntSize).Visible = False Then   'Hide Rows not enabled
                            PanelSettings.RowStyles(IntSize).SizeType = SizeType.Absolute
                            PanelSettings.RowStyles(IntSize).Height = 0
                        Else
                            PanelSettings.RowStyles(IntSize).SizeType = SizeType.Absolute
                            PanelSettings.RowStyles(IntSize).Height = 30
                        End If
                    End If
                Next

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When blnDontCloseSalesWithItems is set, searching is refused while any grid row holds an
    ''' unsaved item. The cursor is reset before the early exit because the reset at the end is
    ''' never reached on that path.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If mytrans.blnDontCloseSalesWithItems Then
                Dim i As Integer = 0
                While i <= DGVItem.RowCount - 1
                    ' A row is treated as new when its column 1 Tag is positive and its COldItem
                    ' value is zero. Val of an empty Tag or cell yields 0, so blank rows never
                    ' block. Both sides of And are always evaluated.
                    If (Val(DGVItem.Item(1, i).Tag) > 0 And Val(DGVItem.Item(COldItem, i).Value) = 0) Then
                        MsgBox("You are not able to change the transaction. Permission denied to search without saving new items", MsgBoxStyle.Critical)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    i = i + 1
                End While
            End If

        Catch ex As Exception

        End Try
        ' With blnSearchButtonDisplayTodaysEntryOnly set, an extra SQL condition limits results to
        ' the application date and this counter. Otherwise the filter string is empty. IIf
        ' evaluates both branches, so the date is formatted either way.
        ShowSearch(Me, "", mytrans.MVchType, mytrans.MVchTypeID, "", IIf(mytrans.blnSearchButtonDisplayTodaysEntryOnly, " and InvDate='" & Format((DCSApp.AppDate), "dd/MMM/yyyy") & "' and counterID=" & DCSApp.CounterID, ""), Date.MinValue, Date.MinValue)
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub txtDiscAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiscAmount.KeyDown

    End Sub


    ''' <summary>
    ''' Recalculates only when the discount amount box itself has focus. Changes made while another
    ''' control is active, such as values filled in by code, skip CALCTOTAL.
    ''' </summary>
    Private Sub txtDiscAmount_TextChanged(sender As Object, e As EventArgs) Handles txtDiscAmount.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtDiscAmount.Name Then Exit Sub
        CALCTOTAL(False)
    End Sub

    ''' <summary>
    ''' Round-off edits follow the same focus guard before recalculating.
    ''' </summary>
    Private Sub txtRoundOff_TextChanged(sender As Object, e As EventArgs) Handles txtRoundOff.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtRoundOff.Name Then Exit Sub
        CALCTOTAL(False)
    End Sub


    ''' <summary>
    ''' Other-expense edits recalculate only when typed into this box.
    ''' </summary>
    Private Sub txtOtherExpense_TextChanged(sender As Object, e As EventArgs) Handles txtOtherExpense.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtOtherExpense.Name Then Exit Sub
        CALCTOTAL(False)
    End Sub

    ''' <summary>
    ''' Cash-discount edits recalculate only while this box is the active control.
    ''' </summary>
    Private Sub txtCashDiscount_TextChanged(sender As Object, e As EventArgs) Handles txtCashDiscount.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtCashDiscount.Name Then Exit Sub
        CALCTOTAL(False)
    End Sub

    Private Sub DGVItem_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellEndEdit
        On Error Resume Next
        If Me.ActiveControl.Name <> DGVItem.Name Then Exit Sub
        ' Pushes the pending cell edit into the grid value, so code reading the cell afterwards
        ' sees the committed value rather than the editor text.
        If DGVItem.IsCurrentCellDirty Then DGVItem.CommitEdit(DataGridViewDataErrorContexts.Commit)
        With DGVItem
            Select Case e.ColumnIndex
                Case 6 'Rate Per unit
                Case 7, 8, 9 'Rate calculation
                Case 15

            End Select

        End With
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        ' False steps to the previous voucher: a lower InvID, or a lower AutoNUm for non-type-2
        ' parents.
        UPDOWNINVOICES(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' BLNUP True moves to the next voucher and False to the previous one. Navigation buttons are
    ''' disabled for the whole run and re-enabled in Finally. Navigation is refused if unsaved item
    ''' rows exist under blnDontCloseSalesWithItems. A new voucher with a nonzero balance needs a
    ''' Yes to the confirmation, whose default is No.
    ''' </summary>
    Private Sub UPDOWNINVOICES(BLNUP As Boolean)
        Try
            btnPrevious.Enabled = False
            btnNext.Enabled = False
            btnSearch.Enabled = False
            ' Lets the disabled buttons repaint before the database work starts.
            Application.DoEvents()
            If mytrans.blnDontCloseSalesWithItems Then
                Dim i As Integer
                For i = 0 To DGVItem.RowCount - 1
                    If (Val(DGVItem.Item(1, i).Tag) > 0 And Val(DGVItem.Item(COldItem, i).Value) = 0) Then
                        MsgBox("You are not able to change the transaction. Permission denied to close the window without saving new items", MsgBoxStyle.Critical)
                        ' Exit Sub inside the Try still runs the Finally block, so the buttons
                        ' come back enabled.
                        Exit Sub
                    End If
                Next
            End If
            If mytrans.BlnEditMode = False And Val(lblBalance.Text) <> 0 Then
                If MsgBox("An unsaved voucher is pending. invoice navigation will clear the unsaved voucher. Do you want to proceed any way", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
            End If

            Dim rsPrvNext As New sqlControl
            Dim CurrID As Long
            Dim CurrAutoNum As Long
            CurrID = Val(txtVchNo.Tag)
            ' A zero Tag means no saved voucher is loaded, so the highest InvID of this voucher
            ' type becomes the reference point.
            If CurrID = 0 Then
                CurrID = GetMaxID(StrMastertableName, "InvID", " vchtypeID=" & mytrans.MVchTypeID, "")
            End If
            ' Parent type 2 orders vouchers by InvID. Every other parent type orders by AutoNUm,
            ' read from the current row; if that lookup returns nothing, Val gives 0.
            Select Case MParentVchTypeID
                Case 2

                    If BLNUP = True Then
                        rsPrvNext.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and InvID>" & CurrID & " order by InvID asc ")
                    Else
                        rsPrvNext.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and InvID<" & CurrID & " order by InvID desc")
                        ' Going backwards past the lowest voucher wraps to the highest one of this
                        ' voucher type. So this branch only ends at eof when the type has no
                        ' vouchers at all.
                        If rsPrvNext.eof Then rsPrvNext.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " order by InvID Desc ")
                    End If
                Case Else


                    CurrAutoNum = Val(GetTableValue(StrMastertableName, "AutoNUm", "where INvID=" & CurrID & " and vchtypeID=" & mytrans.MVchTypeID))
                    If BLNUP = True Then
                        rsPrvNext.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm>" & CurrAutoNum & " order by AutoNUm asc ")
                    Else
                        rsPrvNext.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm< " & CurrAutoNum & " order by AutoNUm desc")
                        ' Same wrap-around rule, keyed on AutoNUm instead of InvID.
                        If rsPrvNext.eof Then rsPrvNext.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " order by AutoNUm Desc ")
                    End If

            End Select


            ' Example: with InvIDs 38, 40 and 45, Next from 40 loads 45. Next from 45 finds
            ' nothing, shows the balloon and loads an empty bill with InvID 0.
            If rsPrvNext.eof = False Then
                LoadWindow(mytrans.MVchType, True, rsPrvNext("InvID"), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            Else
                NotifyasBaloon(mytrans.mVchType, "No higher bills found. Loading new bill")
                LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            End If

            Application.DoEvents()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            btnPrevious.Enabled = True
            btnNext.Enabled = True
            btnSearch.Enabled = True
        End Try
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        UPDOWNINVOICES(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        ' Opens the edit window through LoadForm with default arguments. The cursor shows busy
        ' while it loads.
        LoadForm("EDIT WINDOW", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtNarration_TextChanged(sender As Object, e As EventArgs) Handles txtNarration.TextChanged

    End Sub

    Private Sub txtDiscper_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiscper.KeyDown

    End Sub

    Private Sub txtDiscper_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDiscper.KeyPress

    End Sub

    ''' <summary>
    ''' Caps the percentage at 100, so typing 150 becomes 100. Assigning Text raises TextChanged
    ''' again while this box is still active, so CALCTOTAL runs once in the nested call and once
    ''' more here.
    ''' </summary>
    Private Sub txtDiscper_TextChanged(sender As Object, e As EventArgs) Handles txtDiscper.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtDiscper.Name Then Exit Sub
        If Val(txtDiscper.Text) > 100 Then txtDiscper.Text = 100
        CALCTOTAL(False)
    End Sub

    Private Sub txtMobileNo_GotFocus(sender As Object, e As EventArgs) Handles txtMobileNo.GotFocus
        textboxgotfocus(txtMobileNo)
    End Sub

    ''' <summary>
    ''' Enter first tries FillParty by mobile number and moves to the item search on success.
    ''' Otherwise the details are copied from tblCashCustomerData. In both cases a non-empty number
    ''' then opens a ledger window seeded with it, and Tab is sent. Down arrow fills a list of known
    ''' numbers instead.
    ''' </summary>
    Private Sub txtMobileNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMobileNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If FillParty("", txtMobileNo.Text.ToString) = True Then
                txtSearch.Focus()
            Else
                Try

                    If txtMobileNo.Text <> "" Then

                        ' Single quotes are doubled so the typed number can sit inside the SQL
                        ' string literal.
                        rs.Open("SELECT CustomerName,customercode,  Email,Address,TaxNo   FROM tblCashCustomerData where MobileNo='" & txtMobileNo.Text.Replace("'", "''") & "'")
                        If rs.eof = False Then
                            ' A NULL customer code becomes an empty string for both the visible
                            ' text and the Tag.
                            txtpartySearch.Text = IIf(IsDBNull(rs("customercode")), "", rs("customercode"))
                            txtpartySearch.Tag = IIf(IsDBNull(rs("customercode")), "", rs("customercode"))

                            txtpartyName.Text = rs("customername")
                            txtpartyAddress.Text = rs("address")
                            txtGSTNo.Text = rs("taxNo")
                            txtEmail.Text = rs("email")

                        End If

                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
            If txtMobileNo.Text <> "" Then
                Dim FRMLDGR As New frmLedger

                FRMLDGR.MdiParent = frmMDIParent
                FRMLDGR.StringPass = txtMobileNo.Text
                FRMLDGR.Show()
                FRMLDGR.Loadwindow(False, 0, "")
                FRMLDGR.Focus()


            End If
            ' Moves focus on from the mobile box once Enter has been handled.
            SendKeys.Send("{TAB}")

        ElseIf e.KeyCode = Keys.Down Then
            ' Union merges numbers from cash customers and ledgers and drops duplicates. Only
            ' ledger numbers are filtered for blanks after trimming.
            loadcontrol(txtMobileNo, "SELECT 0 as ID,MobileNo FROM [tblCashCustomerData]   Union   Select 0 as ID,MobileNo from tblledger   where rtrim(ltrim(MobileNo))<>''   Order by mobileNo", False, False, True, True)
        End If
    End Sub

    Private Sub txtMobileNo_LostFocus(sender As Object, e As EventArgs) Handles txtMobileNo.LostFocus
        textboxlostfocus(txtMobileNo)
    End Sub

    Private Sub txtMobileNo_MouseHover(sender As Object, e As EventArgs) Handles txtMobileNo.MouseHover
        ToolTip1.SetToolTip(txtMobileNo, "Press Down arrow to load Existing mobile numbers ")
    End Sub

    ''' <summary>
    ''' Opens a ledger window linked back to this form through formpassed. Parent types 1, 3, 5, 14
    ''' and 18 open it as Customer; 2, 4, 6, 15, 16, 90 and 1005 open it as Supplier. If FillParty
    ''' matches the party search text, the window loads that party's ledger (txtpartyName.Tag);
    ''' otherwise it opens blank. Any other parent type gets no Show or Loadwindow call.
    ''' </summary>
    Private Sub btnPartyNew_Click(sender As Object, e As EventArgs) Handles btnPartyNew.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim FRMLDGR As New frmLedger

            FRMLDGR.MdiParent = frmMDIParent
            Dim LedgerStyle As mdlMain.WindowStyles

            With FRMLDGR
                .formpassed = Me
            End With
            Select Case MParentVchTypeID
                Case 1, 3, 5, 14, 18
                    If FillParty(txtpartySearch.Text, "") = True Then
                        FRMLDGR.Show()
                        FRMLDGR.Loadwindow(True, txtpartyName.Tag, "Customer")
                    Else
                        FRMLDGR.Show()
                        FRMLDGR.Loadwindow(False, 0, "Customer")
                    End If

                Case 2, 4, 6, 15, 16, 90, 1005
                    If FillParty(txtpartySearch.Text, "") = True Then
                        FRMLDGR.Show()
                        FRMLDGR.Loadwindow(True, txtpartyName.Tag, "Supplier")
                    Else
                        FRMLDGR.Show()
                        FRMLDGR.Loadwindow(False, 0, "Supplier")
                    End If


            End Select


            LedgerStyle = New mdlMain.WindowStyles
            LedgerStyle.changewindowColor(FRMLDGR)
            FRMLDGR.Focus()
            With FRMLDGR

                .formpassed = Me
            End With
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Editing needs both a party name and a positive ledger ID in txtpartyName.Tag. The Customer
    ''' or Supplier choice follows the same parent-type groups as btnPartyNew_Click, always opening
    ''' that ledger by ID.
    ''' </summary>
    Private Sub btnPartyEdit_Click(sender As Object, e As EventArgs) Handles btnPartyEdit.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If txtpartyName.Text <> "" And Val(txtpartyName.Tag) > 0 Then
                Dim FRMLDGRCode As Integer = Val(txtpartyName.Tag)
                Dim FRMLDGR As New frmLedger

                FRMLDGR.MdiParent = frmMDIParent
                Dim LedgerStyle As mdlMain.WindowStyles

                Select Case MParentVchTypeID
                    Case 1, 3, 5, 14, 18

                        FRMLDGR.Show()
                        FRMLDGR.Loadwindow(True, FRMLDGRCode, "Customer")

                    Case 2, 4, 6, 15, 16, 90, 1005
                        FRMLDGR.Show()
                        FRMLDGR.Loadwindow(True, FRMLDGRCode, "Supplier")
                End Select

                FRMLDGR.Focus()
                With FRMLDGR
                    .formpassed = Me
                End With
                LedgerStyle = New mdlMain.WindowStyles

                LedgerStyle.changewindowColor(FRMLDGR)
                FRMLDGR.Focus()
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Select PartyName And Edit", MsgBoxStyle.Information)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A positive balance means a bill is on screen, so it is saved as a held bill. A zero or
    ''' negative balance instead opens the panel that lists held bills of this voucher type.
    ''' </summary>
    Private Sub btnHold_Click(sender As Object, e As EventArgs) Handles btnHold.Click

        If Val(lblBalance.Text) > 0 Then

            ' Holding is skipped when lblSelectedVChIDS has text.
            If lblSelectedVChIDS.Text = "" Then
                ' Edit mode is recorded before the save call, so the close decision reflects the
                ' mode the window was in when Hold was pressed.
                Dim CurrentHoldStatus = False
                CurrentHoldStatus = mytrans.BlnEditMode
                btnPrint.Enabled = False
                ' The Hold marker is set before btnSave_Click runs, so that save call sees it.
                Hold = "Hold"
                btnSave_Click(sender, e)
                NotifyasBaloon("Bill HOLD", "This Bill Put on HOLD. Invoice Number assigned.Click HOLD button when window is in new mode (Zero amount) ")

                IntHold = 1

                ' A voucher held from edit mode closes the window with ForceClose set. A new bill
                ' leaves the window open.
                If CurrentHoldStatus = True Then
                    mytrans.ForceClose = True
                    Me.Close()
                Else

                End If
            End If
        Else

            panelHold.Visible = True
            panelHold.BringToFront()
            panelHold.BackColor = My.Settings.MyContrastColor
            ' Centres the panel. For example, a 1000 by 700 form and a 400 by 300 panel give Left
            ' 300 and Top 200.
            panelHold.Left = (Me.Width - panelHold.Width) / 2
            panelHold.Top = (Me.Height - panelHold.Height) / 2
            ' The current voucher type is added to the combo, and index 0 is selected before the
            ' held bills are listed.
            cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, "", -1)
            cmbVchtype.SelectedIndex = 0
            Application.DoEvents()
            btnholdshow.Checked = True
            ShowHoldBills()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Returns the Visible state of the first VScrollBar found among dgvSubMenu's child controls.
    ''' Returns True when the grid has no such scroll bar.
    ''' </summary>
    Private Function VScrollBarVisible() As Boolean
        Dim ctrl As New Control
        For Each ctrl In dgvSubMenu.Controls
            If ctrl.GetType Is GetType(VScrollBar) Then
                If ctrl.Visible Then
                    Return True
                Else
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            ' Opens the item master in new mode, passing this form to LoadForm.
            LoadForm("ITEMMASTER", False, 0, False, 0, 0, False, False, Me, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Column 0 of the first selected dgvSubMenu row is read as an ItemStockID and resolved to its
    ''' ItemID through vwstockqty. myItemDetails is filled, with UnitID 0 and an empty Status,
    ''' before the item master opens in edit mode for that ItemID. An empty grid exits at once.
    ''' </summary>
    Private Sub btnItemEdit_Click(sender As Object, e As EventArgs) Handles btnItemEdit.Click
        Try
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then
                Exit Sub
            End If
            If dgvSubMenu.CurrentRow.Cells(1).Value.ToString() is Nothing then
                Exit sub
            End If
            Dim ItemStkID As Long
            ItemStkID = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString())


            Dim ItemID = GetTableValue("vwstockqty", "ItemID", "where ItemStockID=" & ItemStkID)

            myItemDetails.ItemStockID = ItemStkID
            myItemDetails.ItemID = ItemID
            myItemDetails.UnitID = 0
            myItemDetails.Status = ""
            LoadForm("ITEMMASTER", True, ItemID, False, 0, 0, False, False, Me, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the selected row's ItemStockID to its ItemID through tblItemStock and opens item
    ''' analysis with "Transaction" as its source. Any error is swallowed, so a missing selection
    ''' simply does nothing.
    ''' </summary>
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Try
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then
                Exit Sub
            End If
            Dim ItemStkID As Integer
            Dim ItemGroupID As Integer
            Dim ItemID As Integer
            ItemStkID = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString())
            ItemGroupID = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & ItemStkID)
            ItemID = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & ItemStkID)
            LoadForm("ITEM ANALYSIS", True, ItemID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "Transaction", 0, "")
        Catch ex As Exception

        End Try
    End Sub
End Class
