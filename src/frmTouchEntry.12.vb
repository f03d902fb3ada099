' Drives the touch-screen side of an entry form. An on-screen keypad made of labels types into the
' text box or grid cell chosen by the mode text in lblActiveSearh, and the Enter label then acts
' on that same mode. The mode label is the shared state: RadioButton5_CheckedChanged sets it to
' BatchCode or ItemCode, One_Click routes keys by it, and Enter_Click looks up items or parties by
' it. Clicking a row in the search grid pushes that row's code through txtSearch into Enter_Click,
' then hides the panel and resets the mode. Other handlers open related forms for the selected
' stock row, recolour keypad labels on press and release, and lay out panels on resize.
Imports System.Drawing.Text
Imports System.IO.Directory
Imports System.Data.SqlClient
Imports QRCoder
Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.Web
Imports System.Web.Script
Imports BarcodeFree
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans the child controls of dgvSubMenu for its vertical scroll bar and returns that bar's
    ''' Visible flag. If no VScrollBar child is found, the loop ends and the function returns True.
    ''' </summary>
    Private Function VScrollBarVisible() As Boolean
        ' The new Control is only a placeholder, because the loop variable replaces it on the
        ' first pass.
        Dim c As New Control

        For Each c In dgvSubMenu.Controls
            If c.GetType Is GetType(VScrollBar) Then
                If c.Visible Then Return True Else Return False
            End If
        Next

        Return True
    End Function

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            LoadForm("ITEMMASTER", False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        Try
            ' With no rows there is no selected stock row to read, so nothing is opened.
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub
            Dim parentid As Integer
            ' Cell 0 of the selected row holds the ItemStockID. For example, a value of 57 makes
            ' both lookups filter on "where ItemStockID=57" in tblItemStock.
            parentid = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString())
            Dim Groupid As Integer = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & parentid)
            Dim ItemId As Integer = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & parentid)

            ' Only the item ID and the "TouchTransaction" string vary in this call. Any error here
            ' is swallowed without a message, unlike in btnNew_Click.
            LoadForm("ITEMANALYSIS", True, ItemId, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "TouchTransaction", 0, "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBatchCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatchCreate.Click
        OpenItemBatch()
    End Sub
    ''' <summary>
    ''' Opens the batch dialog for the stock row selected in dgvSubMenu. Both the row count and the
    ''' selection count are checked before SelectedRows(0) is read, so an empty grid or an empty
    ''' selection exits quietly.
    ''' </summary>
    Private Sub OpenItemBatch()
        Try
            If Val(dgvSubMenu.Rows.Count.ToString) < 1 Then Exit Sub

            If dgvSubMenu.SelectedRows.Count < 1 Then Exit Sub
            Dim parentid As Integer
            parentid = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString())
            Dim Groupid As Integer = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & parentid)
            Dim ItemId As Integer = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & parentid)

            ' Loadwindow runs before ShowDialog so the dialog opens already set to the selected
            ' group and item. ShowDialog blocks until the dialog closes, so Focus only runs
            ' afterwards.
            frmItemBatch.Loadwindow(True, Val(Groupid), Val(ItemId))
            frmItemBatch.ShowDialog()
            frmItemBatch.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Places panelsearch over the lower 65% of the form, starting at 35% of its height. For
    ''' example, a form 800 high gives Top 280 and Height 520.
    ''' </summary>
    Private Sub frmtransaction_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.panelsearch.Top = Me.Height * 0.35
        Me.panelsearch.Width = Me.Width - cNonTaxable
        Me.panelsearch.Height = Me.Height * 0.65
        Me.panelsearch.Left = 10
        FILLGRIDSIZE()
        Dim k As Integer = CountVisibleChildControls(Of DCSCustomControls.TableLayoutPanelDCS)(flpBottom)
        ' Gives the narration panel the width of flpBottom minus 102 for each visible table-layout
        ' child beyond the first. For example, a width of 1000 with k = 4 gives 1000 - 306 = 694.
        If txtNarration.Visible Then tlpNarration.Width = flpBottom.Width - ((102) * (k - 1))
    End Sub

    ''' <summary>
    ''' Uses two separate Try blocks so that a failed quantity lookup cannot stop the clicked row
    ''' from being entered. The first block shows quantity on hand for the clicked stock ID: per the
    ''' selected cost centre when cost centres are on, otherwise with cost centre 1.
    ''' </summary>
    Private Sub dgvSubMenu_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            ' Reacts only when the grid itself holds focus.
            If Me.ActiveControl.Name <> dgvSubMenu.Name Then Exit Sub
            lblQty.Text = ""
            If DCSApp.BlnCostCentre Then lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.Item(0, dgvSubMenu.SelectedCells(0).RowIndex).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))) Else lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), CDbl(1))
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text

        Catch ex As Exception
        End Try

        Try
            If dgvSubMenu.Rows.Count = 0 Then Exit Sub
            If dgvSubMenu.SelectedRows.Count = 0 Then
                ' Selects the first row when nothing is selected, so that SelectedRows(0) below
                ' exists.
                dgvSubMenu.Rows(0).Selected = True
            End If
            txtSearch.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            Dim ssql As New sqlControl

            ' Joins stock to item master to fetch the item code and unique batch code for the
            ' stock ID stored in txtSearch.Tag.
            ssql.Open("SELECT        dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemStock.BatchUnique, dbo.tblItemStock.ItemStockID " & _
"FROM dbo.tblItemStock INNER JOIN " & _
                         " dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID where itemstockid=" & Val(txtSearch.Tag))
            If Not ssql.eof Then
                ' Puts the batch code in BatchCode mode and the item code in every other mode,
                ' which is the form Enter_Click expects for each mode.
                Select Case lblActiveSearh.Text.ToUpper

                    Case "BATCHCODE"

                        txtSearch.Text = ssql.Item("BatchUnique")
                    Case "ITEMCODE"
                        txtSearch.Text = ssql.Item("itemcode")
                    Case Else
                        txtSearch.Text = ssql.Item("itemcode")
                End Select
            End If
            ' Passes btnEnter as the sender because Enter_Click casts its sender to a Label.
            Enter_Click(btnEnter, e)

            ' After entry, clears the search text and tag and re-checks btnBatchCode. That check
            ' runs RadioButton5_CheckedChanged, which restores the default search mode.
            panelsearch.Visible = False
            txtSearch.Tag = "0"
            txtSearch.Text = ""
            btnBatchCode.Checked = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the quantity display of dgvSubMenu_CellClick. Its second block copies cell 1 into
    ''' txtSearch but does not call Enter_Click before clearing the box.
    ''' </summary>
    Private Sub dgvSubMenu_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        Try
            If Me.ActiveControl.Name <> dgvSubMenu.Name Then Exit Sub
            lblQty.Text = ""
            If DCSApp.BlnCostCentre Then lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.Item(0, dgvSubMenu.SelectedCells(0).RowIndex).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))) Else lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), CDbl(1))
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text

        Catch ex As Exception
        End Try

        Try
            If dgvSubMenu.Rows.Count = 0 Then Exit Sub
            If dgvSubMenu.SelectedRows.Count = 0 Then
                dgvSubMenu.Rows(0).Selected = True
            End If
            txtSearch.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
            txtSearch.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value.ToString

            panelsearch.Visible = False
            txtSearch.Tag = "0"
            txtSearch.Text = ""
            btnBatchCode.Checked = True
        Catch ex As Exception
        End Try
    End Sub


    Private Sub TableLayoutPanelDCS6_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanelDCS6.Paint

    End Sub
    ''' <summary>
    ''' Applies one keypad key to a text box. "C" in any case clears the box, "back" in any case
    ''' drops the last character when there is one, and any other string is appended with the caret
    ''' moved to the end. For example, "12" plus "3" becomes "123", and Back then gives "12".
    ''' </summary>
    Public Sub addbarcode(numpad As String, activecontrol As TextBox)
        If numpad.ToUpper = "C" Then
            activecontrol.Text = ""
            Exit Sub
        End If
        If numpad.ToLower = "back" Then
            Dim osize As Integer = activecontrol.TextLength
            If osize > 0 Then
                activecontrol.Text = activecontrol.Text.Remove(osize - 1, 1)
                activecontrol.SelectionStart = activecontrol.Text.Length
            End If
            Exit Sub

        End If
        If activecontrol.Text = "" Then
            activecontrol.Text = numpad
        Else
            activecontrol.Text += numpad
            activecontrol.SelectionStart = activecontrol.Text.Length
        End If

    End Sub


    ''' <summary>
    ''' Shows the party profile panel above the other panels, with a wait cursor during the switch.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles btnCustomerProfile.Click
        Cursor = Cursors.WaitCursor
        panelpartyprofile.Visible = True
        panelpartyprofile.BringToFront()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens a ledger form as an MDI child in Customer mode and hands it this form through
    ''' POSPASSED. It then recolours the form and focuses its name box. The cursor is reset on both
    ''' success and failure.
    ''' </summary>
    Private Sub btnPartyCreation_Click(sender As Object, e As EventArgs) Handles btnPartyCreation.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim MDIchild As New frmLedger
            MDIchild.MdiParent = frmMDIParent
            MDIchild.Show()

            MDIchild.Loadwindow(False, 0, "Customer")
            MDIchild.POSPASSED = Me
            MDIchild.Show()
            Dim window As WindowStyles
            window = New WindowStyles
            window.changewindowColor(MDIchild)
            MDIchild.Focus()
            MDIchild.txtName.Focus()
            MDIchild.POSPASSED = Me
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles btnrate.CheckedChanged

    End Sub

    ''' <summary>
    ''' Asks for confirmation only when lblBalance shows a positive value. A zero, negative or
    ''' non-numeric balance clears the voucher without asking.
    ''' </summary>
    Private Sub BtnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click
        Cursor = Cursors.WaitCursor
        If Val(lblBalance.Text) > 0 Then
            If MsgBox("You are in the middle of a transaction. Do you want to Clear this voucher and enter a new transaction", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                clearControl()

            End If
        Else
            clearControl()
        End If

        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Despite its name, this handles CellValidated. It stores the current row in Mrowindex, which
    ''' One_Click uses for rate edits.
    ''' </summary>
    Private Sub DGVItem_SelectionChanged(sender As Object, e As EventArgs) Handles dgvItem.CellValidated
        Mrowindex = dgvItem.CurrentCell.RowIndex
    End Sub

    Private Sub frmTouchEntry_ResizeEnd(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Each keypad label carries its key in Tag, and the mode text picks the target control. For
    ''' example, in MOBILE mode the label tagged "7" appends 7 to txtMobileNo.
    ''' </summary>
    Private Sub One_Click(sender As Object, e As EventArgs) Handles One.Click, dot.Click, Clear.Click, BackSpace.Click, Zero.Click, Nine.Click, Eight.Click, Seven.Click, Six.Click, Five.Click, Four.Click, Three.Click, two.Click
        Dim b As Label = DirectCast(sender, Label)
        Try
            Dim t As String = lblActiveSearh.Text.ToUpper
            Select Case t

                Case "BATCHCODE", "ITEMCODE"

                    addbarcode(b.Tag, txtSearch)

                Case "PARTY"
                    addbarcode(b.Tag, txtpartySearch)

                Case "MOBILE"

                    addbarcode(b.Tag, txtMobileNo)
                Case "DISCOUNTAMOUNT"

                    addbarcode(b.Tag, txtDiscAmount)

                Case "DISCOUNTPERCENTAGE"

                    addbarcode(b.Tag, txtDiscper)
                ' In rate-edit mode, keys change the Rate cell of row Mrowindex directly, but only
                ' while the grid is in edit mode. RefreshEdit then shows the new value in the
                ' editing control.
                Case "EDIT ITEMRATE"
                    If dgvItem.IsCurrentCellInEditMode Then
                        If b.Tag.ToUpper = "C" Then
                            dgvItem.Rows(Mrowindex).Cells("Rate").Value = ""
                        ElseIf b.Tag.ToUpper = "BACK" Then
                            Dim osize As Integer = Convert.ToString(dgvItem.Rows(Mrowindex).Cells("Rate").Value).Length
                            dgvItem.Rows(Mrowindex).Cells("Rate").Value = Convert.ToString(dgvItem.Rows(Mrowindex).Cells("Rate").Value).Remove(osize - 1, 1)
                        Else
                            ' Appends as text, so "12" and "5" give "125".
                            dgvItem.Rows(Mrowindex).Cells("Rate").Value = (dgvItem.Rows(Mrowindex).Cells("Rate").Value & b.Tag)
                        End If
                        dgvItem.RefreshEdit()
                    End If

            End Select


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Reacts only to becoming checked. The mode becomes BatchCode when the blnBatchCode setting is
    ''' on, otherwise ItemCode.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles btnBatchCode.CheckedChanged
        If btnBatchCode.Checked Then
            If DCSApp.blnBatchCode Then
                lblActiveSearh.Text = "BatchCode"
            Else
                lblActiveSearh.Text = "ItemCode"
            End If

        End If
    End Sub

    Private Sub btnCash_CheckedChanged(sender As Object, e As EventArgs) Handles btnParty.CheckedChanged

    End Sub

    Private Sub btnCard_CheckedChanged(sender As Object, e As EventArgs) Handles btnMobile.CheckedChanged

    End Sub

    Private Sub btnDiscount_CheckedChanged(sender As Object, e As EventArgs) Handles btnDiscount.CheckedChanged
    End Sub

    ''' <summary>
    ''' The sender must be a Label, or the cast throws before the Try block.
    ''' </summary>
    Private Sub Enter_Click(sender As Object, e As EventArgs) Handles btnEnter.Click
        Dim labe As Label = DirectCast(sender, Label)

        Try
            Dim t As String = lblActiveSearh.Text.ToUpper
            Select Case t
                Case "BATCHCODE"
                    If txtSearch.Text = "" Then Exit Sub
                    If DGVBatch.Visible Then
                        ' While the batch grid is shown, Enter picks its selected row by
                        ' simulating a click on the last column.
                        DGVBatch_CellClick(DGVBatch, New DataGridViewCellEventArgs(DGVBatch.ColumnCount - 1, DGVBatch.SelectedRows(0).Index))
                    Else

                        ' Looks up each "$$"-separated code in turn, starting from index 1 so the
                        ' part before the first "$$" is skipped. For example, "$$A1$$B2" splits
                        ' into "", "A1" and "B2", so A1 and then B2 are entered.
                        If InStr(1, txtSearch.Text, "$$") > 0 Then
                            Dim items() As String = Split(txtSearch.Text, "$$")
                            For i As Integer = 1 To UBound(items)
                                txtSearch.Text = items(i)
                                ' Passes the text to FillItem as its fourth argument. An item is
                                ' added through btnFill_Click only when the lookup succeeds and
                                ' txtItemName is not empty. DoEvents lets the screen update
                                ' between items.
                                If FillItem("", 0, 0, txtSearch.Text, False) Then
                                    If txtItemName.Text.ToString <> "" Then btnFill_Click(sender, e)
                                    panelsearch.Visible = False
                                    Application.DoEvents()
                                Else
                                    ' On a miss, stops if batchDisplay is showing. Otherwise it
                                    ' reports the miss and, in smart-search modes 1 or 2, opens
                                    ' the item search.
                                    If batchDisplay.Visible Then Exit Sub
                                    lblOffer.Text = "Item not found . Please check batch"
                                    ToolTip1.SetToolTip(txtSearch, "invalid Batch Code. Please check")
                                    If mytrans.IntSmartSearchBehavourMode = 2 Or mytrans.IntSmartSearchBehavourMode = 1 Then btnItemSearch_Click(sender, e)
                                End If
                            Next




                        Else


                            If FillItem("", 0, 0, txtSearch.Text, False) Then
                                If txtItemName.Text.ToString <> "" Then btnFill_Click(sender, e)
                                panelsearch.Visible = False
                                Application.DoEvents()
                            Else
                                If batchDisplay.Visible Then Exit Sub
                                lblOffer.Text = "Item not found . Please check batch"
                                ToolTip1.SetToolTip(txtSearch, "invalid Batch Code. Please check")
                                If mytrans.IntSmartSearchBehavourMode = 2 Or mytrans.IntSmartSearchBehavourMode = 1 Then btnItemSearch_Click(sender, e)
                            End If
                        End If
                    End If
                Case "ITEMCODE"
                    If txtSearch.Text = "" Then Exit Sub
                    ' In ItemCode mode the code goes to FillItem as its first argument instead of
                    ' its fourth.
                    If FillItem(txtSearch.Text, 0, 0, "", False) Then
                        btnFill_Click(sender, e)
                        panelsearch.Visible = False
                        Application.DoEvents()
                    Else
                        lblOffer.Text = "Item not found . Please check Itemcode"
                    End If
                Case "EDIT ITEMRATE"

                    ' Sends TAB to leave the rate cell being edited, then returns focus to the
                    ' search box.
                    Call SendKeys.Send("{TAB}")
                    txtSearch.Focus()


                Case "PARTY"
                    ' Looks parties up by code here, and in MOBILE mode by mobile number with an
                    ' empty code. A miss shows a notification for 5000 ms.
                    If Not FillParty(txtpartySearch.Text) Then NotifyIcon("Search Touch Window", "Party with this code not found", 5000)
                    txtSearch.Focus()

                Case "MOBILE"
                    If Not FillParty("", txtMobileNo.Text.ToString) Then NotifyIcon("Search Touch Window", "Party with this mobileno not found", 5000)
                    txtSearch.Focus()

                Case "DISCOUNTAMOUNT"
                    txtSearch.Focus()


                Case "DISCOUNTPERCENTAGE"
                    txtSearch.Focus()

                Case Else
                    txtSearch.Focus()

            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Highlights a keypad label while it is pressed.
    ''' </summary>
    Private Sub BackSpace_MouseDown(sender As Object, e As MouseEventArgs) Handles One.MouseDown, dot.MouseDown, Clear.MouseDown, BackSpace.MouseDown, Zero.MouseDown, Nine.MouseDown, Eight.MouseDown, Seven.MouseDown, Six.MouseDown, Five.MouseDown, Four.MouseDown, Three.MouseDown, two.MouseDown, btnEnter.MouseDown
        Dim lbl As Label = DirectCast(sender, Label)

        lbl.BackColor = Color.NavajoWhite
    End Sub

    ''' <summary>
    ''' Restores each label's resting colour from its Tag. "Back" and "C" are red, "Enter" is green
    ''' and other keys are mint. The match is case-sensitive, so the tags must be spelled exactly
    ''' that way.
    ''' </summary>
    Private Sub BackSpace_MouseUp(sender As Object, e As MouseEventArgs) Handles One.MouseUp, dot.MouseUp, Clear.MouseUp, BackSpace.MouseUp, Zero.MouseUp, Nine.MouseUp, Eight.MouseUp, Seven.MouseUp, Six.MouseUp, Five.MouseUp, Four.MouseUp, Three.MouseUp, two.MouseUp, btnEnter.MouseUp
        Dim lbl As Label = DirectCast(sender, Label)

        Select Case lbl.Tag

            Case "Back"
                lbl.BackColor = Color.Firebrick

            Case "C"
                lbl.BackColor = Color.Firebrick

            Case "Enter"
                lbl.BackColor = Color.MediumSeaGreen

            Case Else
                lbl.BackColor = Color.MintCream

        End Select

    End Sub

#Region "WorksheetFunctions"
    ''' <summary>
    ''' Hides every overlay panel and sends each one to the back, so no panel stays above the main
    ''' entry area.
    ''' </summary>
    Private Sub hideallpanels()
        panelSearchReturn.SendToBack()
        panelSearchReturn.Visible = False
        panelsearch.Visible = False
        panelpartyprofile.Visible = False
        panelHold.Visible = False
        batchDisplay.Visible = False
        panelPrintSettings.Visible = False
        panelSearchReturn.SendToBack()
        panelsearch.SendToBack()
        panelpartyprofile.SendToBack()
        panelHold.SendToBack()
        batchDisplay.SendToBack()
        panelPrintSettings.SendToBack()

    End Sub
#End Region

End Class
