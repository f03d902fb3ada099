' Handles events on the batch-entry form, where an item has piece, packet and box batches: it
' copies piece rates into box rates, checks and previews batch codes, deletes a batch group and
' generates new batch codes. Each batch code text box checks for duplicates on Validating and then
' fills dgvCostRates with the tblItemStock rows already using that code, joined to their item
' codes. Deletion reads the three BatchUnique labels and the group id in lblBatchCode.Tag, so a
' batch must be loaded first. GetBatchCode finds the next free BatchID, builds codes through
' GenerateBatchCode until one is not yet in tblItemStock, and leaves the chosen id in cmbUnit.Tag.
Partial Public Class frmItemBatch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the box-level rates from the piece-level rates when the box auto-calculate box is
    ''' checked. Unchecking it leaves the box fields as they are.
    ''' </summary>
    Private Sub chkBoxAutocalculate_CheckedChanged(sender As Object, e As EventArgs) Handles chkBoxAutocalculate.CheckedChanged
        On Error Resume Next
        ' Acts only when the checkbox itself has focus, so it reacts to the user's click and not
        ' to Checked being set from code while focus is elsewhere.
        If Me.ActiveControl.Name <> chkBoxAutocalculate.Name Then Exit Sub
        If chkBoxAutocalculate.Checked Then
            ' Both conversions go through Val and into Integers, so non-numeric text becomes 0 and
            ' a fractional value is rounded to a whole number before it is used.
            Dim blnConversion As Integer = Val(txtBoxConversion.Text)
            Dim blnPacketConversion As Integer = Val(txtPacketConversion.Text)
            ' Each box rate is box conversion × packet conversion × piece rate, shown with two
            ' decimals. For example, 10 packets per box, 12 pieces per packet and a purchase rate
            ' of 2.5 give 300.00. A blank conversion gives 0.00.
            txtBoxPrate.Text = Format(blnConversion * Val(txtPrate.Text) * Val(blnPacketConversion), "#0.00")
            txtBoxCrate.Text = Format(blnConversion * Val(txtCrate.Text) * Val(blnPacketConversion), "#0.00")
            txtBoxMRP.Text = Format(blnConversion * Val(txtMRP.Text) * Val(blnPacketConversion), "#0.00")
            txtBoxSrate1.Text = Format(blnConversion * Val(txtSRate1.Text) * Val(blnPacketConversion), "#0.00")
            txtBoxSrate2.Text = Format(blnConversion * Val(txtSRate2.Text) * Val(blnPacketConversion), "#0.00")
            txtBoxSrate3.Text = Format(blnConversion * Val(txtSRate3.Text) * Val(blnPacketConversion), "#0.00")
            txtBoxSrate4.Text = Format(blnConversion * Val(txtSRate4.Text) * Val(blnPacketConversion), "#0.00")
            txtBoxSrate5.Text = Format(blnConversion * Val(txtSRate5.Text) * Val(blnPacketConversion), "#0.00")
            ' Percentages are copied unchanged, because a markup percentage does not scale with
            ' pack size.
            txtBoxMRPPer.Text = txtMRPPer.Text
            txtBoxSrate1Per.Text = txtSRatePer1.Text
            txtBoxSrate2Per.Text = txtSRatePer2.Text
            txtBoxSrate3Per.Text = txtSRatePer3.Text
            txtBoxSrate4Per.Text = txtSRatePer4.Text
            txtBoxSrate5Per.Text = txtSRatePer5.Text
        End If
    End Sub
    ''' <summary>
    ''' Deletes every tblItemStock row of the loaded batch group, but only if none of its piece,
    ''' packet or box batches appears in tblItemHistory. On success the form closes.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' DefaultButton2 makes No the default, so pressing Enter at the prompt cancels.
            If MsgBox("Are you sure to delete the batch.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
            ' The Tag holds the stock group id of the batch being edited. Zero or a non-numeric
            ' value means no saved batch is loaded.
            If Val(lblBatchCode.Tag.ToString) <= 0 Then
                MsgBox("To delete a batch code please edit the batch code and try again.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim strSql As String
            Dim str1, str2, str3 As String
            str1 = lblBatchUniquePiece.Text.ToString
            str2 = lblBatchUniquePacket.Text.ToString
            str3 = lblBatchUniqueBox.Text.ToString

            Dim db As New sqlControl
            ' One query checks all three BatchUnique values at once. A single history row for any
            ' of them blocks the delete.
            db.Open("Select top 1 * from tblItemHistory Where BatchUnique in ('" & str1.Replace("'", "''") & "','" & str2.Replace("'", "''") & "','" & str3.Replace("'", "''") & "')")
            If db.RecordCount <= 0 Then
                ' The delete is placed between the BeginTrans and CommitTrans assignments on cn,
                ' and the Catch assigns RollbackTrans.
                cn.BeginTrans = True
                ' The delete is keyed on ItemStockGroupID, so it removes the piece, packet and box
                ' rows together.
                strSql = "delete from tblitemstock  where  ItemStockGroupID =" & Val(lblBatchCode.Tag.ToString)
                cn.Execute(strSql)
                cn.CommitTrans = True
            Else
                MsgBox("Some batchcodes are associated with transaction. Please remove transactions associated with all the batches and try again.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cn.RollbackTrans = True
        End Try
    End Sub


    ''' <summary>
    ''' In new mode, rejects a box batch code that already exists, keeping focus on the box through
    ''' e.Cancel. In any mode, a non-blank code then lists the matching stock rows in dgvCostRates.
    ''' </summary>
    Private Sub txtBoxBatchCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBoxBatchCode.Validating
        Dim msg As String = ""
        Try
            ' A blank code skips both the duplicate check and the grid refresh, so the grid keeps
            ' its previous contents.
            If Microsoft.VisualBasic.Trim(txtBoxBatchCode.Text.ToString) = "" Then Exit Sub
            If Not MblnEditMode Then
                ' msg is passed in and filled by isDuplicateBatchExists. Its text is appended to
                ' the warning to show which item already has the code.
                If isDuplicateBatchExists(Microsoft.VisualBasic.Trim(txtBoxBatchCode.Text.ToString), msg) Then
                    MessageBox.Show("Batchcode already Exist for item : " & msg, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtBoxBatchCode.SelectionLength = Len(txtBoxBatchCode.Text)
                    Me.lblBoxBatchCode.Focus()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' The grid lookup matches BatchCode exactly across all items, with quotes doubled so a
            ' code containing an apostrophe still forms valid SQL.
            mdlMain.loadcontrol(Me.dgvCostRates, "SELECT dbo.tblItemStock.ItemStockID, dbo.tblItemStock.BatchUnique, dbo.tblItemStock.BatchCode, dbo.tblItemMaster.ItemCode " & _
                                " FROM            dbo.tblItemStock INNER JOIN " & _
                                "dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID " & _
                                "WHERE      (dbo.tblItemStock.BatchCode = '" & txtBoxBatchCode.Text.Replace("'", "''") & "')", False, False, True, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the box code check, applied to the packet batch code.
    ''' </summary>
    Private Sub txtPacketBatchCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPacketBatchCode.Validating
        Dim msg As String = ""
        Try
            If Microsoft.VisualBasic.Trim(txtPacketBatchCode.Text.ToString) = "" Then Exit Sub
            If Not MblnEditMode Then
                If isDuplicateBatchExists(Microsoft.VisualBasic.Trim(txtPacketBatchCode.Text.ToString), msg) Then
                    MessageBox.Show("Batchcode already Exist for item : " & msg, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtPacketBatchCode.SelectionLength = Len(txtPacketBatchCode.Text)
                    Me.lblPacketbatchCode.Focus()
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            mdlMain.loadcontrol(Me.dgvCostRates, "SELECT dbo.tblItemStock.ItemStockID, dbo.tblItemStock.BatchUnique, dbo.tblItemStock.BatchCode, dbo.tblItemMaster.ItemCode " & _
                                " FROM            dbo.tblItemStock INNER JOIN " & _
                                "dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID " & _
                                "WHERE      (dbo.tblItemStock.BatchCode = '" & txtPacketBatchCode.Text.Replace("'", "''") & "')", False, False, True, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Enter or Tab in the piece batch code moves straight to the purchase rate field.
    ''' </summary>
    Private Sub txtBatchCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBatchCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            txtPrate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the box code check, applied to the piece batch code. It only sets e.Cancel to
    ''' hold focus.
    ''' </summary>
    Private Sub txtBatchCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBatchCode.Validating
        Dim msg As String = ""
        Try
            If Microsoft.VisualBasic.Trim(txtBatchCode.Text.ToString) = "" Then Exit Sub
            If Not MblnEditMode Then
                If isDuplicateBatchExists(Microsoft.VisualBasic.Trim(txtBatchCode.Text.ToString), msg) Then
                    MessageBox.Show("Batchcode already Exist for item : " & msg, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtBatchCode.SelectionLength = Len(txtBatchCode.Text)
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            mdlMain.loadcontrol(Me.dgvCostRates, "SELECT dbo.tblItemStock.ItemStockID, dbo.tblItemStock.BatchUnique, dbo.tblItemStock.BatchCode, dbo.tblItemMaster.ItemCode " & _
                                " FROM            dbo.tblItemStock INNER JOIN " & _
                                "dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID " & _
                                "WHERE      (dbo.tblItemStock.BatchCode = '" & txtBatchCode.Text.Replace("'", "''") & "')", False, False, True, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub txtSerialNo3_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerialNo3.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                lblPrate.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus to the first box rate before the shared key handling in mdlMain runs.
    ''' </summary>
    Private Sub chkBoxAutocalculate_KeyDown(sender As Object, e As KeyEventArgs) Handles chkBoxAutocalculate.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtBoxPrate.Focus()
            End If
            mdlMain.KeyDownCode(e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus to the first packet rate before the shared key handling in mdlMain runs.
    ''' </summary>
    Private Sub chkAutoCalculate_KeyDown(sender As Object, e As KeyEventArgs) Handles chkAutoCalculate.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtPacketPrate.Focus()
            End If
            mdlMain.KeyDownCode(e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the box conversion only once both a box unit and a packet unit are chosen. e.Cancel
    ''' is never set, so the user sees the message but focus still moves on.
    ''' </summary>
    Private Sub txtBoxConversion_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBoxConversion.Validating
        Try
            If Microsoft.VisualBasic.Trim(cmbBoxUnit.Text.ToString) <> "" And Microsoft.VisualBasic.Trim(cmbPacketUnit.Text) <> "" Then
                ' Any decimal point is rejected, so "2.5" gets the message even though it is above
                ' 1.
                If InStr(1, txtBoxConversion.Text, ".") > 0 Then
                    MessageBox.Show("Please correct Conversion3 value to txtAlterUnitConversion.")
                    Exit Sub
                Else
                    ' The two conditions together mean any value below 1. Blank or non-numeric
                    ' text gives Val 0, so it also gets the message.
                    If Val(txtBoxConversion.Text) < 1 And Val(txtBoxConversion.Text) <> 1 Then
                        MessageBox.Show("Please correct Conversion3 value to txtAlterUnitConversion.")
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    Private Sub txtConversion_TextChanged(sender As Object, e As EventArgs) Handles txtConversion.TextChanged

    End Sub

    Private Sub cmbUnit_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbUnit.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub cmbUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUnit.SelectedIndexChanged

    End Sub

    Private Sub dtpExpiry_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpExpiry.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub dtpExpiry_ValueChanged(sender As Object, e As EventArgs) Handles dtpExpiry.ValueChanged

    End Sub

    Private Sub cmbPacketUnit_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPacketUnit.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub cmbPacketUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPacketUnit.SelectedIndexChanged

    End Sub

    Private Sub cmbBoxUnit_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbBoxUnit.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub cmbBoxUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBoxUnit.SelectedIndexChanged

    End Sub

    Private Sub tgsDeactive_KeyDown(sender As Object, e As KeyEventArgs)
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub chkDeactive_CheckedChanged(sender As Object, e As EventArgs) Handles chkDeactive.CheckedChanged

    End Sub

    Private Sub chkDeactive_KeyDown(sender As Object, e As KeyEventArgs) Handles chkDeactive.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub DGVsearch_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVsearch.CellContentClick

    End Sub

    Private Sub lblItemCode_Click(sender As Object, e As EventArgs) Handles lblItemCode.Click

    End Sub

    Private Sub txtBatchCode_TextChanged(sender As Object, e As EventArgs) Handles txtBatchCode.TextChanged

    End Sub

    Private Sub txtPacketBatchCode_TextChanged(sender As Object, e As EventArgs) Handles txtPacketBatchCode.TextChanged

    End Sub

    Private Sub txtBoxBatchCode_TextChanged(sender As Object, e As EventArgs) Handles txtBoxBatchCode.TextChanged

    End Sub

    ''' <summary>
    ''' Returns a new batch code and stores the numeric id it used in cmbUnit.Tag. It returns ""
    ''' after showing any error.
    ''' </summary>
    Private Function GetBatchCode() As String
        Try
            Dim lngBatchID As Long = 0
            Dim strBatchCode As String = ""

            Dim db As New sqlControl
            ' On an empty table Max is NULL and NULL + 1 stays NULL. The & "" turns that into "",
            ' which Val reads as 0, and this starts the loop below.
            db.Open("Select Max(BatchID) + 1 as BatchID From tblItemStock ")
            If Not db.eof Then lngBatchID = Val(db("BatchID") & "")
            ' With numbered batch codes off, the id falls back to 1. With them on, the user is
            ' asked until a positive number is entered. Cancel or non-numeric input gives 0, so
            ' the prompt shows again.
            Do While lngBatchID <= 0
                If Not DCSApp.blnBatchCode Then
                    lngBatchID = 1
                Else
                    lngBatchID = Val(InputBox("Please enter starting batch id.", "Batch Code", "1"))
                End If
            Loop
            If lngBatchID > 0 Then
                If Not DCSApp.blnBatchCode Then
                    ' With numbered batch codes off, the code is "BATCH" plus the numeric value of
                    ' the item code label's Tag, and the table is not checked.
                    strBatchCode = "BATCH" & Val(lblItemCode.Tag.ToString).ToString
                    GoTo fin
                End If

lop:
                ' Tries ids upward until a generated code is not in tblItemStock. For example, if
                ' the max BatchID is 41, the first try uses 42. If that code exists, the next try
                ' uses 43.
                strBatchCode = GenerateBatchCode(lngBatchID)
                db.Close()
                db.Open("Select top 1 isnull(batchcode,'') as batchcode from tblItemStock where batchcode='" & strBatchCode.Replace("'", "''") & "' ")
                If db.eof Or db.RecordCount <= 0 Then
                    GoTo fin
                End If
                ' A row whose batch code is NULL reads as "" through isnull, so it does not count
                ' as a clash.
                If db("batchcode") = "" Then
                    GoTo fin
                End If
                lngBatchID = lngBatchID + 1
                GoTo lop
            End If
fin:
            cmbUnit.Tag = lngBatchID
            GetBatchCode = strBatchCode
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            GetBatchCode = ""
        End Try
    End Function
    ''' <summary>
    ''' Builds a batch code as prefix followed by the id. The prefix is the configured one in upper
    ''' case, or a generated year-month prefix when the setting is blank or "&lt;YEARMONTH&gt;".
    ''' </summary>
    Public Function GenerateBatchCode(ByVal BatchID As String) As String
        ' The Return below exits on success, so the code at L1 runs only after an error and
        ' returns "".
        On Error GoTo L1
        Dim batchCodePrefixMonth As String = ""
        Dim batchCodePrefix As String = DCSApp.StrbatchcodePrefix.ToUpper()
        Dim prefix As String
        If batchCodePrefix = "<YEARMONTH>" Or batchCodePrefix = "" Then
            ' Takes the last two digits of the current year, mod 26, as a letter from A, then adds
            ' the two-digit month of DCSApp.AppDate. For example, year 2025 gives 25, which is
            ' "Z". With month 3 and id 42 the code is "Z0342". Year 2026 wraps back to "A". The
            ' year comes from Now and the month from AppDate.
            prefix = Chr(65 + (Val(Mid((Now.Year.ToString), Len(Now.Year.ToString) - 1, 2)) Mod 26)) & Format(DateAndTime.Month(DCSApp.AppDate), "00")
        Else
            prefix = DCSApp.StrbatchcodePrefix.ToUpper()
        End If
        Return Trim(prefix) & Trim(BatchID) & Trim(batchCodePrefixMonth)
L1:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Return ""
    End Function

    Private Sub lblSRate1_Click(sender As Object, e As EventArgs) Handles lblSRate1.Click

    End Sub

    Private Sub frmItemBatch_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub
End Class
