' Event handlers and helpers for an inward voucher entry form. They cover voucher numbering,
' moving between saved vouchers, recalculating totals when discount, round-off or expense fields
' change, looking up a party by mobile number, opening ledger, item, settings and search windows,
' and putting a bill on hold. Most handlers read the shared voucher settings in mytrans and the
' master table named by StrMastertableName, so both must be set before these run. Navigation
' disables the form around UPDOWNINVOICES, which reloads the window through LoadWindow. Hold sets
' MSTRhold and then saves through btnSave_Click.
Imports Google.Apis.Drive.v3.Data
Imports BarcodeLib
Imports BarcodeLib.Barcode

Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Web.UI.WebControls


Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the voucher number and sets up the prefix box according to mytrans.Numberingmode. With
    ''' no master table name it does nothing.
    ''' </summary>
    Private Sub fillVchNo()
        Try

            If StrMastertableName = "" Then Exit Sub
            ' A number is generated only in modes 0 or below and mode 1, and only when the
            ' original invoice number is not preserved. Mode 2 leaves whatever number is already
            ' in the box.
            If mytrans.Numberingmode <= 1 Then
                If mytrans.BlnPreserveOriginalInvNo = False Then

                    ' Takes the value GetMaxID returns for this voucher type, counting only
                    ' AutoNum values below the 99999999999999 cap.
                    txtVchNo.Text = GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " And AutoNum <99999999999999 ", "")

                End If
            End If
            If Val(txtVchNo.Text) = 1 Then

            End If

            ' Mode 0 or below locks both the number and the prefix. Mode 1 makes both editable,
            ' with the configured prefix limited to a single character. Mode 2 keeps the current
            ' prefix text and makes it numeric-only. Modes above 2 leave the controls unchanged.
            If mytrans.Numberingmode <= 0 Then
                txtVchNo.Enabled = False
                txtvchnoPrefix.Enabled = False
                txtvchnoPrefix.Text = mytrans.Prefix.ToString
                txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.ASingleCharacter
            ElseIf mytrans.Numberingmode = 1 Then
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True
                txtvchnoPrefix.Text = mytrans.Prefix.ToString
                txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.ASingleCharacter
            ElseIf mytrans.Numberingmode = 2 Then
                txtVchNo.Enabled = True
                txtvchnoPrefix.Enabled = True

                txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericOnly
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnsettings_Click(sender As Object, e As EventArgs) Handles btnsettings.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Opens the voucher-type settings window for the current voucher type ID.
            LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' When the today-only option is set, the search gets an extra filter on the
            ' application date (formatted dd/MMM/yyyy) and the current counter ID. Otherwise the
            ' filter string is empty.
            ShowSearch(Me, "", mytrans.MVchType, mytrans.MVchTypeID, "", IIf(mytrans.blnSearchButtonDisplayTodaysEntryOnly, " And InvDate='" & Format(DCSApp.AppDate, "dd/MMM/yyyy") & "' and counterID=" & DCSApp.CounterID & "", ""), Date.MinValue, Date.MinValue)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtDiscAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiscAmount.KeyDown
    End Sub

    Private Sub txtDiscAmount_TextChanged(sender As Object, e As EventArgs) Handles txtDiscAmount.TextChanged
        On Error Resume Next
        ' TextChanged also fires when code sets the box, such as when a voucher is loaded. The
        ' ActiveControl check limits recalculation to the user typing in this field.
        If Me.ActiveControl.Name <> txtDiscAmount.Name Then Exit Sub


        CALCTOTAL()

    End Sub

    Private Sub txtRoundOff_TextChanged(sender As Object, e As EventArgs) Handles txtRoundOff.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtRoundOff.Name Then Exit Sub


        CALCTOTAL()

    End Sub

    Private Sub txtOtherExpense_TextChanged(sender As Object, e As EventArgs) Handles txtOtherExpense.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtOtherExpense.Name Then Exit Sub


        CALCTOTAL()
    End Sub

    Private Sub txtCashDiscount_TextChanged(sender As Object, e As EventArgs) Handles txtCashDiscount.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtCashDiscount.Name Then Exit Sub


        CALCTOTAL()

    End Sub

    Private Sub DGVItem_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellEndEdit
        On Error Resume Next
        ' Runs only when the grid itself has focus. Programmatic edits therefore do not move the
        ' focus.
        If Me.ActiveControl.Name <> DGVItem.Name Then Exit Sub


        ' Finishing the MRP cell while the next row's third column is still empty sends focus back
        ' to the item search box, ready for the next item.
        If e.ColumnIndex = cMRP Then
            If DGVItem.Item(2, e.RowIndex + 1).Value = "" Then

                txtSearch.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Disables the form and the navigation buttons first. DoEvents lets that state paint before
    ''' the database work and blocks repeated clicks. The catch re-enables everything so a failure
    ''' cannot leave the form locked.
    ''' </summary>
    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Try
            Me.Enabled = False
            btnNext.Enabled = False
            btnPrevious.Enabled = False
            btnSearch.Enabled = False
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            UPDOWNINVOICES(False)
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True
            btnSearch.Enabled = True
            Application.DoEvents()
        Catch ex As Exception
            Me.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True
            btnSearch.Enabled = True
            Application.DoEvents()

        End Try
    End Sub

    ''' <summary>
    ''' Loads the next voucher (BLNUP True) or the previous one (BLNUP False) of the same voucher
    ''' type. Order is by InvID for parent type 2 and by AutoNum for every other type.
    ''' </summary>
    Private Sub UPDOWNINVOICES(ByVal BLNUP As Boolean)
        Try
            ' In new mode, a non-zero balance means unsaved lines exist, so the user must confirm.
            ' No is the default button.
            If mytrans.BlnEditMode = False And Val(lblBalance.Text) <> 0 Then
                If MsgBox("An unsaved voucher is pending. invoice navigation will clear the unsaved voucher. Do you want to proceed any way", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = vbNo Then Exit Sub
            End If

            Dim rssearch As New sqlControl

            ' The loaded voucher's InvID is kept in txtVchNo.Tag. A value of 0 means a new
            ' voucher, so the search starts from GetMaxID for this voucher type.
            Dim invid As Long = Val(txtVchNo.Tag)

            If invid = 0 Then invid = GetMaxID(StrMastertableName, "InvID", " vchtypeID=" & mytrans.MVchTypeID, "")
            Dim AutoNum As Long
            Select Case MParentVchTypeID
                Case 2
                    If BLNUP = True Then
                        rssearch.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and InvID>" & invid & " order by InvID asc ")
                    Else
                        rssearch.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and InvID<" & invid & " order by InvID desc")
                        If rssearch.eof Then
                            ' Going back with nothing lower wraps to the highest InvID. For
                            ' example, with InvIDs 5, 8 and 12 and the current one at 5, Previous
                            ' loads 12.
                            rssearch.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " order by InvID Desc ")
                        End If
                    End If
                Case Else
                    ' Looks up the current voucher's AutoNum by InvID, so neighbours can be found
                    ' in numbering order rather than insertion order.
                    AutoNum = Val(GetTableValue(StrMastertableName, "AutoNUm", "where INvID=" & invid))

                    If BLNUP = True Then
                        rssearch.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm>" & AutoNum & " order by AutoNUm asc ")
                    Else
                        rssearch.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " and AutoNUm< " & AutoNum & " order by AutoNUm desc")
                        If rssearch.eof Then
                            ' Same wrap-around as above, but on AutoNum.
                            rssearch.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=" & mytrans.MVchTypeID & " order by AutoNUm Desc ")
                        End If
                    End If
            End Select


            ' Going forward past the last voucher finds no row. The user is notified and a blank
            ' new voucher is loaded instead.
            If rssearch.eof = False Then
                LoadWindow(mytrans.MVchType, True, rssearch("InvID"), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            Else
                NotifyIcon(mytrans.MVchType, "No higher bills found. Loading new bill", 5000)
                LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnPrevious_Click, including the disable, DoEvents and re-enable sequence, but moves
    ''' forward.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Try
            Me.Enabled = False
            btnNext.Enabled = False
            btnPrevious.Enabled = False
            btnSearch.Enabled = False
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            UPDOWNINVOICES(True)
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True
            btnSearch.Enabled = True
            Application.DoEvents()

        Catch ex As Exception
            Me.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True
            btnSearch.Enabled = True
            Application.DoEvents()
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            LoadForm("EDIT WINDOW", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtNarration_TextChanged(sender As Object, e As EventArgs) Handles txtNarration.TextChanged

    End Sub

    Private Sub txtDiscper_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiscper.KeyDown

    End Sub
    Private Sub txtDiscper_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDiscper.KeyPress

    End Sub
    Private Sub txtDiscper_TextChanged(sender As Object, e As EventArgs) Handles txtDiscper.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> txtDiscper.Name Then Exit Sub


        ' Clamps the percentage, so typing 150 becomes 100. Setting Text raises this event again
        ' while the field is still active, so CALCTOTAL runs on the clamped value.
        If Val(txtDiscper.Text) > 100 Then txtDiscper.Text = 100
        CALCTOTAL()
    End Sub

    Private Sub txtMobileNo_GotFocus(sender As Object, e As EventArgs) Handles txtMobileNo.GotFocus
    End Sub

    ''' <summary>
    ''' Enter first tries FillParty with the mobile number. If that fails, it falls back to the cash
    ''' customer table and copies the customer code into both the text and the tag of the party box,
    ''' plus the tax number. In either case it then tabs on.
    ''' </summary>
    Private Sub txtMobileNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMobileNo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If FillParty("", txtMobileNo.Text.ToString) = True Then

                Else
                    Try
                        If txtMobileNo.Text <> "" Then
                            ' Single quotes are doubled so the number can sit inside the SQL
                            ' string literal.
                            rs.Open("SELECT CustomerName,customercode,  Email,Address,TaxNo   FROM tblCashCustomerData where MobileNo='" & txtMobileNo.Text.Replace("'", "''") & "'")
                            If rs.eof = False Then
                                txtpartySearch.Text = IIf(IsDBNull(rs("customercode")), "", rs("customercode"))
                                txtpartySearch.Tag = IIf(IsDBNull(rs("customercode")), "", rs("customercode"))

                                txtGSTNo.Text = IIf(IsDBNull(rs("taxNo")), "", rs("taxNo"))
                            End If
                        End If


                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    End Try

                End If
                SendKeys.Send("{TAB}")
            ElseIf e.KeyCode = Keys.Down Then

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtMobileNo_LostFocus(sender As Object, e As EventArgs) Handles txtMobileNo.LostFocus

    End Sub

    Private Sub txtMobileNo_MouseHover(sender As Object, e As EventArgs) Handles txtMobileNo.MouseHover
        ToolTip1.SetToolTip(txtMobileNo, "Press Down arrow to load Existing mobile numbers ")
    End Sub

    ''' <summary>
    ''' Customer-side parent types (1, 3, 5, 14, 18) open the ledger as a customer, and
    ''' supplier-side types (2, 4, 6, 15, 16, 90, 1005) open it as a supplier. For any other type
    ''' the window is created and styled but never shown.
    ''' </summary>
    Private Sub btnPartyNew_Click(sender As Object, e As EventArgs) Handles btnPartyNew.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim wnd As New frmLedger
            wnd.MdiParent = frmMDIParent

            With wnd


                Select Case MParentVchTypeID
                    Case 1, 3, 5, 14, 18
                        ' When FillParty finds the typed party, the ledger opens on the ID held in
                        ' txtMobileNo.Tag. Otherwise it opens empty for a new entry.
                        If FillParty(txtpartySearch.Text, "") = True Then
                            wnd.Show()
                            wnd.Loadwindow(True, txtMobileNo.Tag, "Customer")
                        Else


                            wnd.Show()
                            wnd.Loadwindow(False, 0, "Customer")
                        End If

                    Case 2, 4, 6, 15, 16, 90, 1005

                        If FillParty(txtpartySearch.Text, "") = True Then
                            wnd.Show()
                            wnd.Loadwindow(True, txtMobileNo.Tag, "Supplier")
                        Else
                            wnd.Show()
                            wnd.Loadwindow(False, 0, "Supplier")
                        End If

                End Select

                Dim cls As New WindowStyles
                cls.changewindowColor(wnd)
                .Focus()
            End With
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnPartyEdit_Click(sender As Object, e As EventArgs) Handles btnPartyEdit.Click
        Try


            Me.Cursor = Cursors.WaitCursor

            ' Editing needs both a party name and a positive party ID in txtMobileNo.Tag.
            ' Otherwise the user is asked to select a party first.
            If txtpartySearch.Text <> "" And Val(txtMobileNo.Tag) > 0 Then
                Dim custID As Integer = Val(txtMobileNo.Tag)

                Dim wnd As New frmLedger
                wnd.MdiParent = frmMDIParent
                With wnd

                    Select Case MParentVchTypeID
                        Case 1, 3, 5, 14, 18
                            wnd.Show()
                            wnd.Loadwindow(True, custID, "Customer")
                        Case 2, 4, 6, 15, 16, 90, 1005
                            wnd.Show()
                            wnd.Loadwindow(True, custID, "Supplier")

                    End Select
                    .Focus()
                End With
                Dim cls As New WindowStyles
                cls.changewindowColor(wnd)
                wnd.Focus()

                Me.Cursor = Cursors.Default

            Else
                Me.Cursor = Cursors.Default
                MsgBox("Select PartyName And Edit", MsgBoxStyle.Information)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnHold_Click(sender As Object, e As EventArgs) Handles btnHold.Click
        Try
            ' A positive balance with no linked vouchers in lblSelectedVChIDS saves the bill as
            ' held. A positive balance with linked vouchers does nothing. A zero or negative
            ' balance opens the hold panel for browsing held bills.
            If Val(lblBalance.Text) > 0 Then 'hold button for only creating new records as holded vouchers
                If lblSelectedVChIDS.Text = "" Then
                    MSTRhold = "Hold"


                    ' MSTRhold must be set before the save call, because btnSave_Click runs with
                    ' the same flag.
                    btnSave_Click(sender, e)
                    NotifyIcon("Bill HOLD", "This Bill Put on HOLD. Invoice Number assigned.Click HOLD button when window is in new mode (Zero amount) ", 5000)
                End If
            Else
                panelHold.Visible = True
                panelHold.BringToFront()
                panelHold.BackColor = My.Settings.MyContrastColor


                ' Centres the panel on the form. For example, a form 1000 wide and a panel 400
                ' wide gives Left = 300.
                panelHold.Left = (Me.Width - panelHold.Width) / 2
                panelHold.Top = (Me.Height - panelHold.Height) / 2
                cmbVchtype.Items.Clear()


                ' The type list is rebuilt with only the current voucher type, which is then
                ' selected.
                cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, "", -1)

                cmbVchtype.SelectedIndex = 0
                btnholdshow.Checked = True

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Scans the item grid's child controls and returns the Visible state of the first vertical
    ''' scrollbar found. It returns True when no scrollbar is found and False on error.
    ''' </summary>
    Private Function VScrollBarVisible() As Boolean
        Try

            Dim ctrl As New Control

            For Each ctrl In dgvSubMenu.Controls
                If ctrl.GetType Is GetType(VScrollBar) Then
                    If ctrl.Visible = True Then
                        Return True

                    Else
                        Return False
                    End If
                End If
            Next

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try

            LoadForm("ITEMMASTER", False, 0, False, 0, 0, False, False, Me, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnItemEdit_Click(sender As Object, e As EventArgs) Handles btnItemEdit.Click
        Try


            ' Needs at least one row in the item grid.
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub
            If dgvSubMenu.CurrentRow.Cells.Item(1).Value.ToString Is Nothing = True Then Exit Sub
            ' The first cell of the selected row holds the ItemStockID. The item ID is then looked
            ' up from vwstockqty.
            Dim lngitemStockID As Long = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)


            Dim itemid As Object

            itemid = GetTableValue("vwstockqty", "ItemID", "where ItemStockID=" & lngitemStockID)


            ' Fills the shared myItemDetails with the stock and item IDs, with a zero unit and an
            ' empty status, before opening the item master. The opened form can then read them.
            myItemDetails.ItemStockID = lngitemStockID
            myItemDetails.ItemID = itemid
            myItemDetails.UnitID = 0
            myItemDetails.Status = ""



            LoadForm("ITEMMASTER", True, itemid, False, 0, 0, False, False, Me, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Try
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub

            ' Resolves the selected row's ItemStockID to its ItemID in tblItemStock, then opens
            ' item analysis tagged with "InwardTransaction" as the caller.
            Dim ID As Integer = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            Dim GRpID As Integer = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & ID)
            Dim ItemId As Integer = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & ID)


            LoadForm("ITEMANALYSIS", True, ItemId, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "InwardTransaction", 0, "")
        Catch ex As Exception

        End Try
    End Sub
End Class
