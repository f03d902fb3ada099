' This partial form code reads messaging settings for a voucher type, resolves a slab-based IGST
' rate, keeps the voucher date inside the financial year, and drives the raw-material item search.
' Typing in txtSearchRaw refreshes the dgvSubMenu popup through ShowSubWindow. Enter picks an item
' through FillItem according to mytrans.IntSmartSearchBehavourMode, and arrow keys move the popup
' selection and refresh the quantity-on-hand labels through getQtyCCIDwise. The popup's selected
' row, panelsearch's visibility and each search box's Tag, which holds the chosen item id, are
' shared between these handlers. The order of the handlers therefore matters.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Tulpep.NotificationWindow

Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

#Region "Main Grid"


    ''' <summary>
    ''' Fills the ByRef outputs with UserName, Password, MessageBody and either MessageSubject
    ''' (EMAIL) or API (SMS, WHATSAPP) from the first matching tblMessagingMaster row. If no row
    ''' matches, every output is set to "". If the voucher type id is 0 or strType is none of the
    ''' three values, no query runs and the outputs keep whatever the caller passed in.
    ''' </summary>
    Private Sub GetEmailIDwithPassword(ByVal strType As String, ByVal IntVchTypeId As Int32, ByRef strEmailAddress As String, ByRef StrEmailPassword As String, ByRef StrMessageBody As String, Optional ByRef StrSubject As String = "", Optional ByRef StrAPI As String = "")
        Try
            Dim mySqlControl As New sqlControl
            If VB.Val(IntVchTypeId) <> 0 Then
                If strType = "EMAIL" Then
                    ' The IN list holds one quoted value, so it matches only rows whose vchtypeids
                    ' text equals this single id. EMAIL rows are also filtered on API = 'Email',
                    ' which the SMS and WhatsApp queries do not do.
                    Call mySqlControl.Open("Select UserName, Password ,MessageBody,MessageSubject from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'Gmail Sharing Settings' and API= 'Email' and SendingScenarios = 'On Making Transaction'")
                    If Not mySqlControl.eof Then
                        strEmailAddress = mySqlControl.Item("UserName").ToString
                        StrEmailPassword = mySqlControl.Item("Password").ToString
                        StrMessageBody = mySqlControl.Item("MessageBody".ToString)
                        StrSubject = mySqlControl.Item("MessageSubject").ToString
                        ' For email the API output is blanked, while the SMS and WhatsApp branches
                        ' blank the subject and fill the API instead.
                        StrAPI = ""
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "SMS" Then
                    Call mySqlControl.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'SMS ( Short Messaging Service) API'  and SendingScenarios = 'On Making Transaction'")
                    If Not mySqlControl.eof Then
                        strEmailAddress = mySqlControl.Item("UserName").ToString
                        StrEmailPassword = mySqlControl.Item("Password").ToString
                        StrMessageBody = mySqlControl.Item("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = mySqlControl.Item("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "WHATSAPP" Then
                    Call mySqlControl.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'WhatsApp Messaging App API' and SendingScenarios = 'On Making Transaction'")
                    If Not mySqlControl.eof Then
                        strEmailAddress = mySqlControl.Item("UserName").ToString
                        StrEmailPassword = mySqlControl.Item("Password").ToString
                        StrMessageBody = mySqlControl.Item("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = mySqlControl.Item("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                End If
            End If

            ' Close runs on every non-throwing path, including the zero-id path. If the Open call
            ' throws, Close is skipped and the message box is shown instead.
            mySqlControl.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' slabtaxString holds four "//"-separated slabs, each "low&lt;-&gt;high&lt;-&gt;taxclassid".
    ''' The first slab whose inclusive range contains rate supplies the tax class, and that class's
    ''' IGSTTaxPer is returned. Example: "0&lt;-&gt;999&lt;-&gt;3//1000&lt;-&gt;4999&lt;-&gt;5//..."
    ''' with rate 1200 skips the first slab, matches the second, and returns the IGSTTaxPer of tax
    ''' class 5. If the string has fewer than four parts, the index error is caught and the function
    ''' returns 0.
    ''' </summary>
    Private Function getSlabbasedTaxRate(ByVal slabtaxString As String, ByVal rate As Double) As Double
        Dim mysplit As String()
        Try
            Dim intId As Int64
            Dim dblSplitVal(4) As String
            Dim index As Integer
            Dim splitvalue(4) As String
            mysplit = Split(slabtaxString, "//")
            dblSplitVal(0) = mysplit(0)
            dblSplitVal(1) = mysplit(1)
            dblSplitVal(2) = mysplit(2)
            dblSplitVal(3) = mysplit(3)
            Dim trate As Double = rate
            ' Only the first four parts are tested. Because both ends are inclusive, a rate equal
            ' to a boundary shared by two slabs goes to the earlier slab.
            For i As Int64 = 0 To 3
                splitvalue = Split(mysplit(i), "<->")
                If trate >= VB.Val(splitvalue(0)) And trate <= VB.Val(splitvalue(1)) Then
                    index = i
                    intId = Val(splitvalue(2))
                    Exit For
                End If
            Next
            Dim ds As sqlControl
            ds = New sqlControl

            ' When no slab matched, intId is still 0, so the lookup uses TaxClassID=0 and returns
            ' 0 unless such a class exists.
            ds.Open("select  * from tbltaxclass where TaxClassID=" & Val(intId))
            If Not ds.eof Then
                getSlabbasedTaxRate = VB.Val(ds.Item("IGSTTaxPer"))
                getSlabbasedTaxRate = Val(ds.Item("IGSTTaxPer"))
            Else
                getSlabbasedTaxRate = 0
            End If


        Catch ex As Exception

        End Try
    End Function


    Private Sub btnVersion_MouseHover(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub btnsettings_MouseHover(sender As Object, e As System.EventArgs) Handles btnsettings.MouseHover
        ToolTip1.SetToolTip(btnsettings, "Click here for Voucher type / Settings")
    End Sub
    Private Sub btnEdit_MouseHover(sender As Object, e As System.EventArgs)

    End Sub


    Private Sub btngrid_MouseHover(sender As Object, e As System.EventArgs) Handles btngrid.MouseHover
        ToolTip1.SetToolTip(btngrid, "Click here for watching Expanded View of items grid")
    End Sub

    ''' <summary>
    ''' Clamps the chosen date to DCSApp.FyStartDate..FyEndDate. Assigning Value raises this event
    ''' again, but the second pass finds the date in range and changes nothing.
    ''' </summary>
    Private Sub dtpVchDate_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpVchDate.ValueChanged
        Try
            If dtpVchDate.Value < DCSApp.FyStartDate Then
                dtpVchDate.Value = DCSApp.FyStartDate
            End If

            If dtpVchDate.Value > DCSApp.FyEndDate Then
                dtpVchDate.Value = DCSApp.FyEndDate
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnAllShow_CheckedChanged(sender As Object, e As System.EventArgs) Handles BtnAllShow.CheckedChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus to LabelDCS3 and leaves the cost centre selection as it is.
    ''' </summary>
    Private Sub cmbCostCentre_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbCostCentre.KeyDown
        If e.KeyCode = Keys.Enter Then
            LabelDCS3.Focus()
        End If
    End Sub

    Private Sub cmbCostCentre_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbCostCentre.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Shows stock for the clicked popup row. With cost centres enabled, the combo's selected cost
    ''' centre id is passed; otherwise cost centre 1 is used. The result is formatted with
    ''' DCSApp.GBizAmtClc and copied to lblQoh.
    ''' </summary>
    Private Sub dgvSubMenu_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSubMenu.CellContentClick
        Try
            lblQty.Text = ""
            If DCSApp.BlnCostCentre Then
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.Item(0, dgvSubMenu.SelectedCells(0).RowIndex).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
            Else
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0)
            End If
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter in the popup copies the row's column 1 text into the search box of the active tab and
    ''' refreshes the popup. It then focuses that box and sends Enter, so the box's own KeyDown
    ''' handler performs the selection. The scrap tab is handled only when mytrans.blnshowscrap is
    ''' set.
    ''' </summary>
    Private Sub dgvSubMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSubMenu.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                If tabItems.SelectedTab Is tpgFinishedProduct Then

                    txtSearch.Text = dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Cells(1).Value.ToString
                    ShowSubWindow(txtSearch.Text)

                    txtSearch.Focus()
                    SendKeys.Send("{ENTER}")
                ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                    txtSearchRaw.Text = dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Cells(1).Value.ToString
                    ShowSubWindow(txtSearchRaw.Text)
                    txtSearchRaw.Focus()
                    SendKeys.Send("{ENTER}")
                ElseIf mytrans.blnshowscrap = True Then
                    If tabItems.SelectedTab Is tpgScrap Then
                        txtSearchScrap.Text = dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Cells(1).Value.ToString
                        ShowSubWindow(txtSearchScrap.Text)
                        txtSearchScrap.Focus()
                        SendKeys.Send("{ENTER}")
                    End If
                End If
            Catch ex As Exception

            End Try
            ' Suppressing the key stops the grid's default Enter action of moving to the next row.
            e.SuppressKeyPress = True

        End If
    End Sub

    Private Sub dgvCalculation_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCalculation.CellContentClick

    End Sub


    Private Sub txtSearchRaw_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchRaw.GotFocus
        Try
            ' Both Tags default to 0 so later Val(Tag) reads have a value when no item has been
            ' chosen yet.
            If txtItemNameRaw.Tag Is Nothing Then txtItemNameRaw.Tag = 0
            If txtSearchRaw.Tag Is Nothing Then txtSearchRaw.Tag = 0

            ToolTip1.SetToolTip(txtSearchRaw, "Press any key to start searching or Press Down arrow to load Virtua Search")
            textboxgotfocus(txtSearchRaw)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' F3, F4, F8 and F6 act only while the popup is shown. Enter chooses an item according to
    ''' mode. Mode 0 takes the selected popup row (row 0 if none) and fills by id. Mode 1 fills by
    ''' the typed text, using the popup's id when it is visible, and reopens the popup on failure.
    ''' Mode 2 passes the typed text as the last FillItem argument and reopens the popup on failure
    ''' only while DGVBatch is hidden. On success, focus moves to txtQtyRaw.
    ''' </summary>
    Public Sub txtSearchRaw_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchRaw.KeyDown
        Try

            If e.KeyCode = Keys.F3 And panelsearch.Visible = True Then
                btnNew_Click(sender, e)


            ElseIf e.KeyCode = Keys.F4 And panelsearch.Visible = True Then
                btnItemEdit_Click(sender, e)

            ElseIf e.KeyCode = Keys.F8 And panelsearch.Visible = True Then
                BTNrEFRESHsUBWINDOW_Click(sender, e)

            ElseIf e.KeyCode = Keys.F6 And panelsearch.Visible = True Then
                btnView_Click(sender, e)
            ElseIf e.KeyCode = Keys.Enter Then
                ' Empty text with the popup hidden shows a notifier and stops, so FillItem never
                ' runs on an empty search.
                If txtSearchRaw.Text.Trim = "" And panelsearch.Visible = False Then
                    Dim ObjFrmAlert As New notifier
                    ObjFrmAlert.shownotification("Searching items", "Could not find any item")
                    Exit Sub
                End If
                If mytrans.IntSmartSearchBehavourMode = 0 Then
                    panelsearch.Visible = False
                    If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                    If dgvSubMenu.SelectedRows.Count = 0 Then dgvSubMenu.Rows(0).Selected = True
                    txtSearchRaw.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    If FillItem("", 0, Val(txtSearchRaw.Tag), "") = True Then
                        panelsearch.Visible = False
                        txtQtyRaw.Focus()
                    End If
                    panelsearch.Visible = False


                ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                    If panelsearch.Visible = True Then txtSearchRaw.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    If FillItem(txtSearchRaw.Text, 0, Val(txtSearchRaw.Tag), "") = True Then
                        panelsearch.Visible = False
                        txtQtyRaw.Focus()
                    Else
                        ShowSubWindow(txtSearchRaw.Text)
                    End If


                ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                    If panelsearch.Visible = True Then txtSearchRaw.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)

                    If mytrans.BCString = "" Then
                    End If


                    If FillItem("", 0, Val(txtSearchRaw.Tag), txtSearchRaw.Text) = True Then
                        panelsearch.Visible = False
                        txtQtyRaw.Focus()
                    Else
                        If Not DGVBatch.Visible Then
                            ShowSubWindow(txtSearchRaw.Text)
                        End If

                    End If
                End If
            Else

            End If
            If DGVBatch.Visible = False Then

                ' Down arrow (KeyValue 40) or cCoolie opens the popup on top and fills it from the
                ' current text, but only when DGVBatch is hidden.
                If e.KeyValue = 40 Or e.KeyValue = cCoolie Then
                    panelsearch.Visible = True
                    panelsearch.BringToFront()
                    ShowSubWindow(txtSearchRaw.Text)

                End If


                If e.KeyCode = Keys.Enter Then

                    ' With intEnterKeyBehavourMode 2, an Enter that reaches this point also
                    ' triggers btnFill_Click and skips the popup navigation below.
                    If mytrans.intEnterKeyBehavourMode = 2 Then
                        btnFill_Click(sender, e)
                        Exit Sub
                    End If
                End If
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' This second block runs after the first for every key except the btnFill exit above. It
        ' moves the popup selection and refreshes the stock labels while the popup is shown.
        Try
            Dim sendertxt As TextBox = sender

            If panelsearch.Visible = True Then


                If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                If dgvSubMenu.SelectedRows.Count = 0 Then dgvSubMenu.Rows(0).Selected = True
                Dim intx As Int32


                ' intx starts at 0 and is advanced only when the row is not the last one. Example:
                ' with 5 rows and index 4 selected, intx stays 0, so Down wraps the selection to
                ' row 0.
                If e.KeyValue = 40 Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 1 Then
                        intx = dgvSubMenu.SelectedRows(0).Index + 1

                    End If

                    dgvSubMenu.ClearSelection()

                    If intx > -1 Then dgvSubMenu.Rows(intx).Selected = True

                    e.Handled = True
                ElseIf e.KeyValue = cCoolie Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount Then
                        intx = dgvSubMenu.SelectedRows(0).Index - 1

                    End If
                    If intx < 0 Then intx = 0

                    dgvSubMenu.ClearSelection()

                    If intx > -1 Then dgvSubMenu.Rows(intx).Selected = True

                    e.Handled = True
                End If


                ' The selected row's name and its stock (cost-centre-wise, as in the cell click
                ' handler) are refreshed after every key while the popup is shown.
                lblSelected.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value
                lblQty.Text = ""
                If DCSApp.BlnCostCentre Then
                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
                Else
                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0)
                End If


                lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)

                lblQoh.Text = lblQty.Text


                ' The grid scrolls so the selected row is first when the row after it is not
                ' displayed.
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed = False Then
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index
                End If

                ' PageDown cycles cboSearchType forward and wraps to index 0 after the last entry.
                ' PageUp steps back, and from index 0 it selects index 1.
                If e.KeyCode = Keys.Next Then
                    If cboSearchType.SelectedIndex < cboSearchType.Items.Count - 1 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex + 1
                    Else
                        cboSearchType.SelectedIndex = 0
                    End If


                ElseIf e.KeyCode = Keys.Prior Then
                    If cboSearchType.SelectedIndex > 0 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex - 1
                    Else
                        cboSearchType.SelectedIndex = 1
                    End If
                End If
            End If
        Catch ex As Exception
            ' Exceptions whose message contains "Index" are ignored without a message; all others
            ' are shown as warnings.
            If InStr(ex.Message, "Index") > 0 Then

            Else
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try
    End Sub
    Private Sub txtSearchRaw_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchRaw.LostFocus
        textboxlostfocus(txtSearchRaw)

    End Sub


    Private Sub txtSearchRaw_MouseHover(sender As Object, e As System.EventArgs) Handles txtSearchRaw.MouseHover
        ToolTip1.SetToolTip(txtSearchRaw, "Press Down arrow to load Virtua Search")
    End Sub

    Private Sub txtSearchRaw_ReadOnlyChanged(sender As Object, e As System.EventArgs) Handles txtSearchRaw.ReadOnlyChanged

    End Sub

    ''' <summary>
    ''' In mode 0 every text change refreshes the popup. In modes 1 and 2 it refreshes only while
    ''' dgvSubMenu is already visible, so typing alone does not open it.
    ''' </summary>
    Private Sub txtSearchRaw_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchRaw.TextChanged
        Dim snder As TextBox = sender
        If mytrans.IntSmartSearchBehavourMode = 0 Then

            ShowSubWindow(snder.Text)
        Else
            If mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
                If dgvSubMenu.Visible = True Then

                    ShowSubWindow(snder.Text)

                End If
            End If

        End If


        Try
            ' Clearing the search text resets the small grid and blanks the item name, rate, net
            ' amount and both Tags. Val of the blank Tag then reads as item id 0. Setting Text to
            ' "" here raises this event once more, but the length is still 0, so the pass only
            ' repeats the reset.
            If txtSearchRaw.Text.Length = 0 Then
                InitSmallGrid()
                txtItemNameRaw.Text = ""
                txtSearchRaw.Text = ""
                txtItemNameRaw.Tag = ""
                txtSearchRaw.Tag = ""
                txtNetAmountRaw.Text = ""
                txtRateRaw.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub txtSearchScrap_GotFocus(sender As Object, e As System.EventArgs) Handles txtSearchScrap.GotFocus
        Try
            ' As with the raw-material box, the scrap Tags default to 0 before focus styling and
            ' the tooltip are applied.
            If txtItemNameScrap.Tag Is Nothing Then txtItemNameScrap.Tag = 0
            If txtSearchScrap.Tag Is Nothing Then txtSearchScrap.Tag = 0

            ToolTip1.SetToolTip(txtSearchScrap, "Press any key to start searching or Press Down arrow to load Virtua Search")
            textboxgotfocus(txtSearchScrap)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

#End Region
End Class
