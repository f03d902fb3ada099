' Handles the window-level and entry-box events of an inward transaction form: refresh, the close
' guard, colour and layout setup when the handle is created, the gift-voucher offer lookup, and
' finding a grid row by item stock id. Search text filters the bsdata list through ShowSubWindow,
' and clearing the search box resets every item-entry field. Changes to quantity, free quantity
' and rate all recompute the line through calcItemAmount. Pressing Enter adds the line through
' btnFill_Click only in the box that matches intEnterKeyBehavourMode: 3 for quantity, 4 for free
' and 6 for rate. The shared state is the mytrans settings object, the running total in
' lblBalance, the current item id in txtSearch.Tag and the stock ids held in the Tag of DGVItem
' column 1.
Imports NotificationWindow
Imports System.Text.RegularExpressions
Imports InventoryBiz.mdlMain
Imports InventoryBiz.sqlControl
Imports System.Drawing.Printing
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form


#Region " form Events "

    ''' <summary>
    ''' Resets the window only in new mode with a zero balance, since resetting would discard a bill
    ''' in progress. For example, a balance of "0.00" gives Val 0 and the reset runs, while "125.50"
    ''' only shows the notification. On Error Resume Next means a failure inside SetWindow,
    ''' clearControl or BindSubwindow skips to the following statement instead of stopping.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        On Error Resume Next
        If mytrans.BlnEditMode = False And Val(lblBalance.Text) = 0 Then
            SetWindow(mytrans.MVchTypeID)
            clearControl()
            BindSubwindow()

        Else
            NotifyIcon("Refresh", "you are in edit mode or middle  of a transaction. please use Refresh in new mode only", 5000)

        End If
        ' The layout, visibility and focus calls run on both branches, so the form is brought
        ' forward even when the refresh is refused.
        Me.ResumeLayout()
        Me.Visible = True
        Me.Show()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' When blnDontCloseSalesWithItems is set, any row whose column 1 Tag holds a positive value (a
    ''' stock id) cancels the close before anything else runs. After that, a positive balance asks
    ''' for confirmation: Yes disposes the form and No cancels the close. A zero or negative balance
    ''' closes without asking.
    ''' </summary>
    Private Sub frmtransaction_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mytrans.blnDontCloseSalesWithItems Then
                For I As Integer = 0 To DGVItem.RowCount - 1
                    If Val(DGVItem.Item(1, I).Tag) > 0 Then
                        MsgBox("You are not able to close the window. Permission denied to close the window", MsgBoxStyle.Critical)
                        e.Cancel = True
                        Exit Sub
                    End If

                Next

            End If

            ' The pole display is told the counter is closed before the balance prompt, so the
            ' message is sent even if the user then cancels.
            WriteToPoleDisplay("Counter", "CLOSED")

            If Val(lblBalance.Text) > 0 Then
                If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Me.Dispose()
                Else
                    e.Cancel = True

                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Custom colours are applied only when BlnEnableCustomFormColor is set, and they are read from
    ''' mytrans as colour names through Color.FromName. The item-master and calculation grids always
    ''' take My.Settings colours. Errors are skipped statement by statement, so one bad setting does
    ''' not stop the rest of the setup.
    ''' </summary>
    Private Sub frmtransaction_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        On Error Resume Next

        Dim mywindowStyle As New WindowStyles
        mywindowStyle.changewindowColor(Me, tlbgrid)

        panelHold.Visible = False
        panelPrintSettings.Visible = False

        DGVItem.EnableHeadersVisualStyles = False
        DGVItem.RowHeadersVisible = False

        With mytrans
            If mytrans.BlnEnableCustomFormColor Then
                With mytrans
                    Me.BackColor = Color.FromName(mytrans.WindowBackColor)
                    tlbgrid.BackColor = Color.FromName(mytrans.ContrastBackColor)
                    tlbgrid.ForeColor = Color.FromName(mytrans.GridFontColor)
                End With

                For Each DGVColumns In DGVItem.Columns
                    DGVColumns.HeaderCell.Style.BackColor = Color.FromName(.GridHeaderColor)
                    DGVColumns.HeaderCell.Style.ForeColor = Color.FromName(.GridHeaderFont)


                Next
                DGVItem.DefaultCellStyle.SelectionBackColor = Color.FromName(.GridselectedRow)
                DGVItem.DefaultCellStyle.SelectionForeColor = Color.FromName(.GridFontColor)

                DGVItem.RowsDefaultCellStyle.BackColor = Color.FromName(.GridColor)
                DGVItem.RowsDefaultCellStyle.ForeColor = Color.FromName(.GridFontColor)
                DGVItem.AlternatingRowsDefaultCellStyle.BackColor = Color.FromName(.GridAlternatCellColor)

                DGVItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromName(.GridHeaderColor)
                DGVItem.ColumnHeadersDefaultCellStyle.BackColor = Color.FromName(.GridBackColor)
                DGVItem.BackgroundColor = Color.FromName(.GridBackColor)
                DGVItem.GridColor = Color.FromName(.GridCellColor)
            Else


            End If

            dgvItemMaster.RowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor
            dgvItemMaster.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor

            dgvCalculation.RowsDefaultCellStyle.BackColor = My.Settings.MyBGColor
            dgvCalculation.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.MyBGColor

            DGVItem.EditMode = DataGridViewEditMode.EditOnEnter


            DGVItem.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty
            DGVItem.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DGVItem.AllowUserToAddRows = False
            ' The sub-window position is reset to 100,100 every time the handle is created.
            My.Settings.SubWindowleft = 100
            My.Settings.SubWindowTop = 100


            ' Touch-screen mode enlarges the item grid font to 16 points and sets the minimum row
            ' height from cStrOfferDetails.
            If DCSApp.blnTouchScreen Then
                DGVItem.Font = New Font(My.Settings.FontName, Convert.ToSingle(16), FontStyle.Regular)
                DGVItem.RowTemplate.MinimumHeight = cStrOfferDetails

            End If
        End With

        lblVirtuaSearch.Font = New Font("Bookman Old Style", 14.25F, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Returns True and fills MyOfferDetails from the first active offer whose date range covers
    ''' the voucher date and whose threshold is strictly below the current balance, with a positive
    ''' voucher amount. Rows are ordered by start date, so the earliest-starting qualifying offer
    ''' wins. For example, a balance of 1500 qualifies for a threshold of 1000, but a balance of
    ''' exactly 1000 does not. If no row matches, the result is False, and an exception also ends
    ''' with False because the Catch block is empty.
    ''' </summary>
    Private Function checkgiftVoucherapplicable() As Boolean
        Try

            Dim mydr As New sqlControl
            ' The voucher date is embedded as a dd/MMM/yyyy literal and the balance as a bare
            ' number, both taken straight from the form.
            mydr.Open(" SELECT        TOP (100) PERCENT dbo.tblOffer.OfferName, dbo.tblOffer.OfferStartDate, dbo.tblOffer.OfferEndDate, dbo.tblOffer.ID, dbo.tblOfferGift.GiftVoucherName, dbo.tblOfferGift.GiftWhenBillAmtGreater, dbo.tblOfferGift.GiftVchAmt, dbo.tblOfferGift.EligibilityBillAmount, dbo.tblOfferGift.GiftCategoryWise, dbo.tblOfferGift.GiftCategoryID, dbo.tblOfferGift.GiftDescription, dbo.tblOffer.activestatus FROM            dbo.tblOffer INNER JOIN dbo.tblOfferGift ON dbo.tblOffer.ID = dbo.tblOfferGift.ID WHERE        ('" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' BETWEEN dbo.tblOffer.OfferStartDate AND dbo.tblOffer.OfferEndDate) AND (" & Val(lblBalance.Text) & " > dbo.tblOfferGift.GiftWhenBillAmtGreater)  GROUP BY dbo.tblOffer.OfferName, dbo.tblOffer.OfferStartDate, dbo.tblOffer.OfferEndDate, dbo.tblOffer.ID, dbo.tblOfferGift.GiftVoucherName, dbo.tblOfferGift.GiftWhenBillAmtGreater, dbo.tblOfferGift.GiftVchAmt, dbo.tblOfferGift.EligibilityBillAmount, dbo.tblOfferGift.GiftCategoryWise, dbo.tblOfferGift.GiftCategoryID, dbo.tblOfferGift.GiftDescription, dbo.tblOffer.activestatus HAVING        (dbo.tblOfferGift.GiftVchAmt > 0) AND (dbo.tblOffer.activestatus = 1)  ORDER BY dbo.tblOffer.OfferStartDate ")
            If Not mydr.eof Then
                MyOfferDetails.OfferName = Trim(mydr("OfferName"))
                MyOfferDetails.OfferStartDate = mydr("OfferStartDate")
                MyOfferDetails.OfferEndDate = mydr("OfferEndDate")
                MyOfferDetails.GiftVoucherName = Trim(mydr("GiftVoucherName"))
                MyOfferDetails.GiftWhenBillAmtGreater = Val(mydr("GiftWhenBillAmtGreater"))
                MyOfferDetails.GiftVchAmt = Val(mydr("GiftVchAmt"))
                MyOfferDetails.EligibilityBillAmount = Val(mydr("EligibilityBillAmount"))
                MyOfferDetails.GiftDescription = Trim(mydr("GiftDescription"))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Returns the index of the first row whose column 1 Tag, read as an integer, equals
    ''' ItemStockID, or -1 if no row matches. Rows with blank column 2 text are skipped. For
    ''' example, rows tagged 15 and 27 with id 27 return 1. A conversion error shows a message and
    ''' returns whatever index was set before the error.
    ''' </summary>
    Private Function getrowIndexOnItemStockID(ByRef ItemStockID As Long) As Integer
        Try
            getrowIndexOnItemStockID = -1
            Dim I As Integer
            For I = 0 To DGVItem.RowCount - 1
                If Trim(CStr(DGVItem.Item(2, I).Value)) <> "" Then
                    If CInt(Val(DGVItem.Item(1, I).Tag.ToString)) = CInt(Val(ItemStockID)) Then
                        getrowIndexOnItemStockID = I
                        Exit For

                    End If

                End If

            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Function

#End Region

#Region "TextBoxEvents"


    
    Private Sub txtSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.LostFocus
        textboxlostfocus(txtSearch)
    End Sub
    ''' <summary>
    ''' An empty search applies a match-all filter but leaves the panel as it was. A non-empty
    ''' search filters the list and brings the search panel and grid to the front. The first column
    ''' is hidden whenever the grid has more than two columns.
    ''' </summary>
    Private Sub ShowSubWindow(ByVal SearchString As String)

        Try
            If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
            Try
                If SearchString = "" Then bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))

                If SearchString <> "" Then
                    Dim SrateText As String = ""
                    Dim Srate As String = ""
                    ' % and * are escaped only when the text contains a %, so a lone * is passed
                    ' through unescaped.
                    If InStr(SearchString, "%") > 0 Then
                        SearchString = SearchString.Replace("%", "\%")
                        SearchString = SearchString.Replace("*", "\*")

                    End If
                    ' Search type 0 is a contains-match on the ANYWHERE column. Any other type
                    ' uses the combo text as the column name with a starts-with match. Single
                    ' quotes are doubled so they stay inside the filter literal, for example ab'c
                    ' becomes ANYWHERE like '%ab''c%'.
                    If cboSearchType.SelectedIndex = 0 Then bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%'", SearchString.ToString.Replace("'", "''"))) Else bsdata.Filter(String.Format(cboSearchType.Text & "  like  '{0}%' ", SearchString.ToString.Replace("'", "''")))


                    panelsearch.Visible = True
                    panelsearch.BringToFront()
                    panelsearch.BringToFront()
                    dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    dgvSubMenu.Visible = True
                    dgvSubMenu.BringToFront()
                    If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False

                Else

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub txtSearch_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.MouseHover
        ToolTip1.SetToolTip(txtSearch, "Press Down arrow to load Virtua Search")
    End Sub

    Private Sub txtSearch_ReadOnlyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.ReadOnlyChanged

    End Sub
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

        Try
            Dim objSender As TextBox = CType(sender, TextBox)
            ' Mode 0 filters on every keystroke, while modes 1 and 2 only refresh a list that is
            ' already showing.
            If mytrans.IntSmartSearchBehavourMode = 0 Then
                ShowSubWindow(objSender.Text)
            ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
                If dgvSubMenu.Visible = True Then ShowSubWindow(objSender.Text)
            End If
            Try
                ' An emptied search box means no item is selected, so the rate, discount, free
                ' quantity, selling-rate and expiry fields are cleared. The batch combo is
                ' refilled with only its "<AddItem>" entry (id -1), and the expiry is set to a
                ' fixed default date.
                If txtSearch.Text.Length = 0 Then
                    InitSmallGrid()
                    txtItemName.Text = ""
                    txtSearch.Text = ""
                    txtItemName.Tag = ""
                    txtSearch.Tag = ""
                    txtItemDiscAmount.Text = ""
                    txtRateDiscPer.Text = ""
                    txtItemDiscPer.Text = ""
                    txtNetAmount.Text = ""
                    txtrate.Text = ""
                    txtFree.Text = 0
                    cboBatch.Items.Clear()
                    cboBatch.AddItem("<AddItem>", 0, "", -1)
                    dtpexpiry.Value = CDate("1/Jan/2028")
                    txtSrate1.Text = ""
                    txtSrate2.Text = ""
                    txtSrate3.Text = ""
                    txtSrate4.Text = ""
                    txtSrate5.Text = ""
                    txtSrate1Per.Tag = 0
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.GotFocus

        ' Moves the rate calculator panel behind the other controls so it does not cover the
        ' quantity entry.
        PanelRateCalc.SendToBack()
    End Sub
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                ' Suppressing both navigation and the key press keeps Enter from also moving focus
                ' after the line is filled. F4 opens the item editor from the quantity box.
                If mytrans.intEnterKeyBehavourMode = 3 Then
                    txtQty.SuppressNavigation = True
                    e.SuppressKeyPress = True
                    btnFill_Click(sender, e)
                End If
            End If
            If e.KeyCode = Keys.F4 Then
                btnItemEdit_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        On Error Resume Next

        ' Recomputes the line amount on every edit. Errors from partial input are ignored.
        calcItemAmount()

    End Sub
    Private Sub txtFree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFree.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                ' After filling from the free-quantity box, focus goes back to the search box,
                ' ready for the next item.
                If mytrans.intEnterKeyBehavourMode = 4 Then
                    txtFree.SuppressNavigation = True
                    btnFill_Click(sender, e)
                    txtSearch.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtFree_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFree.TextChanged
        On Error Resume Next
        calcItemAmount()

    End Sub
    Private Sub txtrate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrate.GotFocus
        Try
            ' Shows the profit panel for the current item when profit display is on and an item id
            ' is set. Focus is then put back on the rate box.
            If mytrans.blnShowItemProfitPer Then
                If Val(txtSearch.Tag) > 0 Then
                    ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 0)
                    txtrate.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrate.KeyDown
        Try

            ' Space opens the rate calculator with zeroed inputs, centred across the form and
            ' aligned with the top of the search panel. For example, a form width of 1000 and a
            ' panel width of 400 give a left position of 300. The profit panel is hidden while the
            ' calculator is open.
            If (e.KeyCode = Keys.Space) Then

                txtPvalueOfbox.Text = 0
                txtSaleableQty.Text = 0

                PanelRateCalc.Visible = True

                PanelRateCalc.BackColor = My.Settings.MyContrastColor

                PanelRateCalc.BringToFront()

                PanelRateCalc.Left = (Me.Width - PanelRateCalc.Width) / 2

                PanelRateCalc.Top = panelsearch.Top

                panelProfit.Visible = False
                txtPvalueOfbox.Focus()
            End If
            ' F11 cycles the rate tabs 0 to 1 to 2 and back to 0, and each step passes the new tab
            ' index to ShowItemProfit. This happens only while the profit panel is visible.
            If (e.KeyCode = Keys.F11) Then
                If panelProfit.Visible Then
                    If tabRates.SelectedIndex = 0 Then
                        tabRates.SelectedIndex = 1
                        ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 1)
                        txtrate.Focus()

                    ElseIf tabRates.SelectedIndex = 1 Then
                        tabRates.SelectedIndex = 2
                        ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 2)
                        txtrate.Focus()

                    ElseIf tabRates.SelectedIndex = 2 Then
                        tabRates.SelectedIndex = 0
                        ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 0)
                        txtrate.Focus()

                    End If
                End If
            End If

            If (e.KeyCode = Keys.Enter) Then
                If mytrans.intEnterKeyBehavourMode = 6 Then
                    txtrate.SuppressNavigation = True
                    e.SuppressKeyPress = True
                    btnFill_Click(sender, e)

                Else

                End If
            ElseIf e.KeyCode = Keys.Insert Then
                ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 0)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtrate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrate.LostFocus

    End Sub
    Private Sub txtRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrate.TextChanged
        On Error Resume Next

        ' Rates are derived from percentages only for parent voucher types 2 and 1005. The profit
        ' view is refreshed only while the rate box itself has focus. When another control is
        ' active, Exit Sub also skips the final calcItemAmount.
        If mytrans.MParentVchTypeID = 2 Or mytrans.MParentVchTypeID = 1005 Then
            FixRatesOnPercentage()
            If panelProfit.Visible Or mytrans.blnShowRateFixer Then
                If (Me.ActiveControl.Name <> txtrate.Name) Then Exit Sub
                Dim Amt As Double
                Amt = calcItemAmount()
                ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 0)
            End If


        End If
        ' Every other voucher type reaches this line directly, so the line amount is recomputed on
        ' every rate change.
        calcItemAmount()
   End Sub

#End Region

#Region "Control Specific form routines"



#End Region


End Class

 
