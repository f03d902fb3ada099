' Event handlers for the report designer form. Resizing or moving the body and footer panels
' re-runs AlignPanels. The settings grid drives the layout: column 1 of rows 21–32 holds images
' picked from disk, and rows 0–6 are edited through a text box hooked into txtNumeric. That text
' box's Tag carries the edited row to its Leave handler, which realigns panels or resizes pnlMain.
' The save menu hands off to SaveData.
Imports InventoryBiz
Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Body size changes re-run AlignPanels so the dependent panels follow; the two footer handlers
    ''' below do the same when the footer moves or resizes.
    ''' </summary>
    Private Sub pnlBody_SizeChanged(sender As Object, e As System.EventArgs) Handles pnlBody.SizeChanged
        AlignPanels()
    End Sub

    Private Sub pnlPageFooter_LocationChanged(sender As Object, e As System.EventArgs) Handles pnlPageFooter.LocationChanged
        AlignPanels()
    End Sub

    Private Sub pnlPageFooter_SizeChanged(sender As Object, e As System.EventArgs) Handles pnlPageFooter.SizeChanged
        AlignPanels()
    End Sub

    Private Sub dgvSettings_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSettings.CellDoubleClick
        Try
            If e.ColumnIndex <> 1 Then Exit Sub
            ' Only column 1 of rows 21 through 32 opens the picker; for example, double-clicking
            ' row 20, or column 0 of row 25, returns without a dialog.
            If e.RowIndex < 21 Or e.RowIndex > 32 Then Exit Sub
            Dim file As New OpenFileDialog
            With file
                .InitialDirectory = Application.ExecutablePath
                .CheckPathExists = True
                .AddExtension = True
                .SupportMultiDottedExtensions = False
                .ValidateNames = True
                .Title = "Select Image"
                .FileName = ""
                .Filter = "JPG Files|*.jpg;*.jpeg|BMP Files|*.bmp"
                ' The dialog result is not read; an empty FileName after the dialog closes is what
                ' marks a cancel.
                .ShowDialog()
                If .FileName <> "" Then
                    If .CheckFileExists Then
                        ' The cast throws if the cell is not an image cell, and the outer Catch
                        ' reports that as a message box.
                        With DirectCast(dgvSettings.Item(e.ColumnIndex, e.RowIndex), DataGridViewImageCell)
                            Try
                                ' The tooltip keeps the chosen path on the cell alongside the
                                ' loaded image.
                                .Value = Image.FromFile(file.FileName)
                                .ToolTipText = file.FileName
                            Catch ex As Exception
                                MsgBox("Invalid image " & ex.Message)
                                ' A file that fails to load falls back to the blank background
                                ' resource but still records its path in the tooltip.
                                .Value = My.Resources.ReportBlankBGImage
                                .ToolTipText = file.FileName
                            End Try
                        End With
                    End If
                Else
                    ' Cancelling resets the cell to the blank image with an empty tooltip, so it
                    ' also clears an image chosen earlier.
                    With DirectCast(dgvSettings.Item(e.ColumnIndex, e.RowIndex), DataGridViewImageCell)
                        .Value = My.Resources.ReportBlankBGImage
                        .ToolTipText = ""
                    End With
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub dgvSettings_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSettings.CellValueChanged
        Try
            ' The value is treated as inches and scaled by 72, so "8.5" gives 612.
            If e.RowIndex = 1 And e.ColumnIndex = 1 Then
                Dim piWidth As Integer = Val(dgvSettings.Item(1, 1).Value.ToString) * 72
            End If
        Catch ex As Exception
            MsgBox(ex.Message & " Designer")
        End Try
    End Sub

    Private Sub dgvSettings_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvSettings.EditingControlShowing
        Try
            ' Only rows 0–6 wire their editor into txtNumeric, and Tag stores the row index so the
            ' Leave handler knows which setting was edited; a non-text editor makes the cast throw
            ' into the Catch.
            If dgvSettings.CurrentRow.Index < 7 Then
                txtNumeric = DirectCast(dgvSettings.EditingControl, DataGridViewTextBoxEditingControl)
                txtNumeric.Tag = dgvSettings.CurrentRow.Index
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub txtNumeric_Leave(sender As Object, e As System.EventArgs) Handles txtNumeric.Leave
        Dim iRow As Double
        Try
            ' Val reads back the row index stored in Tag when editing began.
            iRow = Val(txtNumeric.Tag)
            If iRow = 0 Then
                If Val(txtNumeric.Text) > 0 Then
                    If chkTotalFields.CheckedItems.Count > 0 Then
                    End If
                End If
            ElseIf iRow = 1 Or iRow = 2 Or iRow = 3 Then
                AlignPanels()
            ElseIf iRow = 6 Then ' height
                ' Row 6 is inches times 72; for example, 11 becomes a height of 792.
                pnlMain.Height = Val(dgvSettings.Item(1, 6).Value) * 72
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub chkHeader_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles chkHeader.SelectedIndexChanged

    End Sub

    Private Sub txtGotFocus(sender As Object, e As System.EventArgs)
        ' Late-bound property access on Object, so it relies on Option Strict being off; this
        ' handler has no Handles clause here.
        sender.backcolor = Color.Gray
    End Sub

    Private Sub txtPoweredBy_LocationChanged(sender As Object, e As System.EventArgs) Handles txtPoweredBy.LocationChanged
        Try
            ' Each move re-pins the label to the footer's bottom-left with fixed font, text and
            ' parent. The nested LocationChanged raised by setting Top and Left finds the same
            ' position already set, so the position settles.
            If Not txtPoweredBy.Visible Then txtPoweredBy.Visible = True
            txtPoweredBy.Font = New Font("Tahoma", 6, FontStyle.Italic)
            ' The label sits one pixel above the footer's bottom edge; a 40-high footer and a
            ' 12-high label give Top 27.
            txtPoweredBy.Top = pnlPageFooter.Height - txtPoweredBy.Height - 1
            txtPoweredBy.Left = 0
            txtPoweredBy.Visible = True
            txtPoweredBy.Text = "Powered by www.stockledger.example"
            txtPoweredBy.Parent = pnlPageFooter
            txtPoweredBy.Width = 135
            ' The width starts at 135 and is capped at the footer width minus 4; a 100-wide footer
            ' gives 96.
            If txtPoweredBy.Width > pnlPageFooter.Width - 4 Then txtPoweredBy.Width = pnlPageFooter.Width - 4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtLostFocus(sender As Object, e As System.EventArgs) Handles txtPoweredBy.LostFocus
        ' Restores white when the label loses focus, undoing the grey from txtGotFocus.
        sender.backcolor = Color.White
    End Sub

    Private Sub txtPoweredBy_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPoweredBy.TextChanged
    End Sub

    Private Sub chkFooter_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles chkFooter.SelectedIndexChanged
    End Sub

    Private Sub dgvSettings_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSettings.CellContentClick

    End Sub


    Private Sub dgvSettings_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSettings.DataError

    End Sub

    Private Sub dgvSettings_CurrentCellDirtyStateChanged(sender As System.Object, e As System.EventArgs) Handles dgvSettings.CurrentCellDirtyStateChanged

    End Sub

    Private Sub chkFields_SelectedIndexChanged(sender As Object, e As EventArgs) Handles chkFields.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to mnuSave.Click and only calls SaveData.
    ''' </summary>
    Private Async Sub GenerateReportToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles mnuSave.Click
        SaveData()
    End Sub

End Class
