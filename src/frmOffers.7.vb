' Drives the offer-entry form's line grid and the fields that describe one offer line. Clicking a
' grid cell outside column 9 copies that row's columns into the entry controls, records the row in
' CurRowPos and relabels btnaddtoGrid as "Update". Clicking a column 9 cell that reads "Delete"
' removes the row. Choosing an offer type, or pressing Enter in its combo box, resizes the layout
' columns and enables the fields that type uses, zeroing the others. Lost-focus handlers keep free
' quantity, discount and rate mutually exclusive, and clicking their labels re-enables them.
Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form

    Private Sub dvgData_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgData.CellClick
        Try

            Dim colName As String = ""
            ' The clicked cell's value is read as text, so the delete test compares against the
            ' literal "Delete" shown in the cell.
            colName = dvgData.CurrentCell.Value

            ' All three conditions are evaluated because And does not short-circuit. Rows.Count -
            ' 1 > 0 requires at least two rows, so with a single row the click removes nothing.
            If e.ColumnIndex = 9 And colName = "Delete" And dvgData.Rows.Count - 1 > 0 Then
                dvgData.Rows.RemoveAt(e.RowIndex)
            End If

        Catch ex As Exception
            ' Any failure, such as a null cell value, is shown to the user instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dvgData_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgData.CellContentClick
        Try
            ' A header click has RowIndex -1 and would make every Item lookup below fail.
            If e.RowIndex < 0 Then Exit Sub
            ' Column 9 holds the delete cell, handled by CellClick, so clicking it never loads the
            ' row for editing.
            If Not e.ColumnIndex = 9 Then

                btnaddtoGrid.Text = "Update"
                ' CurRowPos tells the add/update path which grid row to overwrite.
                CurRowPos = e.RowIndex
                txtSellingitem.Text = dvgData.Item(0, e.RowIndex).Value
                ' Val turns non-numeric or empty cells into 0, so the quantity fields always
                ' receive a number.
                txtnoqtyoffer.Text = Val(dvgData.Item(2, e.RowIndex).Value)
                txtMaxRationing.Text = Val(dvgData.Item(3, e.RowIndex).Value)
                cboTypeofoffer.Text = dvgData.Item(4, e.RowIndex).Value
                txtNofreeQty.Text = dvgData.Item(5, e.RowIndex).Value
                txtratediscount.Text = dvgData.Item(6, e.RowIndex).Value
                txtrate.Text = dvgData.Item(7, e.RowIndex).Value
                txtWhenBillAmtGreaterThan.Text = dvgData.Item(8, e.RowIndex).Value
                txtofferitem.Text = dvgData.Item(1, e.RowIndex).Value


                ' Columns 10 and 11 hold the itemstockid values of the selling and offered items,
                ' and the Tags keep them for later lookups.
                txtSellingitem.Tag = dvgData.Item(10, e.RowIndex).Value
                txtofferitem.Tag = dvgData.Item(11, e.RowIndex).Value

                lblDcsitemOffered.Tag = dvgData.Item(12, e.RowIndex).Value
                lblitemoffer.Tag = dvgData.Item(13, e.RowIndex).Value

                ' Builds "name batch [unit]" from tblitemstock. The id is concatenated into the
                ' Where clause, so column 10 must hold a numeric id or the query text breaks. For
                ' example, id 15 yields "Where itemstockid =15".
                lblDcsitemOffered.Text = dvgData.Item(0, e.RowIndex).Value & " " & GetTableValue("tblitemstock", "Batchunique", "Where itemstockid =" & dvgData.Item(10, e.RowIndex).Value) & " [" & GetTableValue("tblitemstock", "Unit1", "Where itemstockid =" & dvgData.Item(10, e.RowIndex).Value) & "]"
                Me.lblitemoffer.Text = dvgData.Item(1, e.RowIndex).Value & " " & GetTableValue("tblitemstock", "Batchunique", "Where itemstockid =" & dvgData.Item(11, e.RowIndex).Value) & " [" & GetTableValue("tblitemstock", "Unit1", "Where itemstockid =" & dvgData.Item(11, e.RowIndex).Value) & "]"

                txtNofreeQty.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        ' Lists existing offers newest first, passing the current voucher type and id to the
        ' search window.
        ShowSearch(Me, "SELECT  Id, OfferName, OfferStartDate, OfferEndDate FROM  tbloffer Order  by ID desc ", mytrans.MVchType, mytrans.MVchTypeID, "", "", Date.MinValue, Date.MinValue)
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        LoadForm("EDIT WINDOW", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    ''' <summary>
    ''' The three label clicks undo the disabling done by the lost-focus handlers, so the user can
    ''' switch which benefit field is used.
    ''' </summary>
    Private Sub LabelDCS6_Click(sender As System.Object, e As System.EventArgs) Handles LabelDCS6.Click
        txtNofreeQty.Enabled = True
    End Sub

    Private Sub LabelDCS8_Click(sender As System.Object, e As System.EventArgs) Handles LabelDCS8.Click
        txtratediscount.Enabled = True
    End Sub

    Private Sub LabelDCS9_Click(sender As System.Object, e As System.EventArgs) Handles LabelDCS9.Click
        txtrate.Enabled = True
    End Sub

    Private Sub txtNofreeQty_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNofreeQty.LostFocus
        Try
            ' Any non-empty text disables the other two fields. That includes the "0" written by
            ' the type handler.
            If txtNofreeQty.Text <> "" Then
                txtrate.Enabled = False
                txtratediscount.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtratediscount_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtratediscount.LostFocus
        Try
            ' Entering a discount locks out rate and free quantity, keeping one benefit per line.
            If txtratediscount.Text <> "" Then
                txtrate.Enabled = False
                txtNofreeQty.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtrate_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtrate.LostFocus
        Try
            ' Entering a rate locks out discount and free quantity, mirroring the other two
            ' handlers.
            If txtrate.Text <> "" Then
                txtratediscount.Enabled = False
                txtNofreeQty.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cboTypeofoffer_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTypeofoffer.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Reapplies the type layout on Enter, for text typed without changing the
                ' selection. Errors here are swallowed silently.
                cboTypeofoffer_SelectedIndexChanged(sender, e)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboTypeofoffer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTypeofoffer.SelectedIndexChanged
        Try
            ' Category-wise point settlement hides layout columns 2 and 3 by setting them to zero
            ' absolute width. It shows columns 4 and 5 at 31.8% each and fills chkCategory with
            ' distinct categories. Every other type reverses these widths.
            If cboTypeofoffer.Text = "Category Wise Point Sellement" Then

                tlpSearch.ColumnStyles(2).SizeType = SizeType.Absolute
                tlpSearch.ColumnStyles(2).Width = 0
                tlpSearch.ColumnStyles(3).SizeType = SizeType.Absolute
                tlpSearch.ColumnStyles(3).Width = 0

                tlpSearch.ColumnStyles(4).SizeType = SizeType.Percent
                tlpSearch.ColumnStyles(4).Width = 31.8
                tlpSearch.ColumnStyles(5).SizeType = SizeType.Percent
                tlpSearch.ColumnStyles(5).Width = 31.8

                Call loadcontrol(chkCategory, "Select Distinct CategoryID,Category From tblCategories", False, False, True, False)


            Else

                tlpSearch.ColumnStyles(2).SizeType = SizeType.Percent
                tlpSearch.ColumnStyles(2).Width = 31.8
                tlpSearch.ColumnStyles(3).SizeType = SizeType.Percent
                tlpSearch.ColumnStyles(3).Width = 31.8
                tlpSearch.ColumnStyles(4).SizeType = SizeType.Absolute
                tlpSearch.ColumnStyles(4).Width = 0
                tlpSearch.ColumnStyles(5).SizeType = SizeType.Absolute
                tlpSearch.ColumnStyles(5).Width = 0

            End If


            ' Resets to a baseline first, so leftover state from the previous type does not carry
            ' over before the branch below adjusts it.
            txtofferitem.Visible = False
            lblitemoffer.Visible = False
            LabelDCS15.Visible = False
            txtSellingitem.Enabled = True
            txtnoqtyoffer.Enabled = True
            txtMaxRationing.Enabled = True

            txtNofreeQty.Enabled = True
            txtratediscount.Enabled = True
            txtrate.Enabled = True
            ' Index 1 is discount only: rate and free quantity become 0, and the offered item is
            ' cleared.
            If cboTypeofoffer.SelectedIndex = 1 Then

                ' Assigning the integer 0 to Text stores the string "0".
                txtrate.Text = 0
                txtNofreeQty.Text = 0

                txtrate.Enabled = False
                txtNofreeQty.Enabled = False
                txtratediscount.Enabled = True
                txtofferitem.Tag = ""
                txtofferitem.Text = ""
                lblitemoffer.Text = ""
                lblitemoffer.Tag = ""
            ElseIf cboTypeofoffer.SelectedIndex = 2 Then

                txtratediscount.Text = 0
                txtNofreeQty.Text = 0

                txtratediscount.Enabled = False
                txtNofreeQty.Enabled = False
                txtrate.Enabled = True
                txtofferitem.Tag = ""
                txtofferitem.Text = ""
                lblitemoffer.Text = ""
                lblitemoffer.Tag = ""
            ElseIf cboTypeofoffer.SelectedIndex = 3 Then

                txtrate.Text = 0
                txtratediscount.Text = 0

                txtrate.Enabled = False
                txtratediscount.Enabled = False
                txtNofreeQty.Enabled = True
                txtofferitem.Visible = True
                lblitemoffer.Visible = True
                LabelDCS15.Visible = True

            ElseIf cboTypeofoffer.SelectedIndex = 4 Then

                txtSellingitem.Enabled = False
                txtnoqtyoffer.Enabled = False
                txtMaxRationing.Enabled = False
                txtNofreeQty.Enabled = False
                txtratediscount.Enabled = False
                txtrate.Enabled = False

            Else

                txtofferitem.Visible = False
                lblitemoffer.Visible = False
                LabelDCS15.Visible = False

                txtrate.Text = 0
                txtratediscount.Text = 0

                txtrate.Enabled = False
                txtratediscount.Enabled = False
                txtNofreeQty.Enabled = True

                ' Index 0 gives the same item free. The offered item's id, name and label are
                ' copied from the selling item. With -1 these stay as they were.
                If cboTypeofoffer.SelectedIndex = 0 Then
                    txtofferitem.Tag = txtSellingitem.Tag
                    txtofferitem.Text = txtSellingitem.Text
                    lblitemoffer.Text = lblDcsitemOffered.Text
                    lblitemoffer.Tag = lblDcsitemOffered.Tag
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
