' Validates and saves an HSN code with its tax-class rows, writing one header row to tblHsnCode
' and one tblHSNCodeDetail row per grid row. cmdSave_Click checks permission, the required fields,
' duplicate code and tax-class pairs, slab ranges through checkSlabValues, and how many tax
' classes are open before writing anything. MblnEditMode chooses between inserting a new header
' and updating the one whose HSNID sits in txtHSNCode.Tag. In both modes the detail rows are
' rebuilt from the grid. SetSlabField empties the slab entry boxes and resets their four tax-class
' combos.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Partial Public Class frmHsnCode
    Inherits System.Windows.Forms.Form

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' The permission checked depends on the mode: UpdateEntry when editing, new_Entry when
        ' adding; a refusal ends the save before any validation.
        If Not CheckUserPermission(If(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "HSNCode", False, "") Then Exit Sub
        ' Stays 0 through the first duplicate loop because it is only assigned once the header is
        ' written, so the two duplicate checks receive different IDs.
        Dim intCurrentHsnID As Integer
        Try
            Dim i As Integer
            Dim StrInQuery As String
            Dim StrDuplicate As String = "NotExist"
            Dim strTaxClassReplaceCode As String
            Dim intTaxClassID As Integer
            ' The loops below stop at Rows.Count - 2, treating the last grid row as the empty
            ' entry row, so fewer than two rows means no tax class was entered.
            If dgvTaxDetails.Rows.Count < 2 Then
                MessageBox.Show("Please enter Taxclass to continue.")
                Exit Sub
            End If
            If Trim(txtHSNCode.Text.ToString) = "" Then
                MessageBox.Show("Please enter hsncode to continue.")
                txtHSNCode.Focus()
                Exit Sub
            End If
            If cboGoodsService.SelectedIndex < 0 Then
                MessageBox.Show("Please choose goods or service to continue.")
                cboGoodsService.Focus()
                Exit Sub
            End If

            ' Each row's tax class name is looked up to its TaxclassId, with quotes doubled, and
            ' kept in the cell Tag for the inserts. The duplicate key joins code and description
            ' with no separator: code "1001" and description "Rice" give "1001Rice". One flagged
            ' row is enough to block the save, but every row is still checked.
            For j = 0 To dgvTaxDetails.Rows.Count - 2
                dgvTaxDetails.Item("Taxclass", j).Tag = GetTableValue("tblTaxclass", "TaxclassId", "where TaxName='" & Replace(dgvTaxDetails.Rows(j).Cells("TaxClass").Value & "", "'", "''") & "'")
                strTaxClassReplaceCode = Replace(txtHSNCode.Text.ToString, "'", "''") & Replace(txtHSNDescription.Text.ToString, "'", "''")
                intTaxClassID = Val(dgvTaxDetails.Item("Taxclass", j).Tag)
                If CheckDuplicateHSNTAXCLASS(intCurrentHsnID, strTaxClassReplaceCode, intTaxClassID, MblnEditMode) = True Then
                    StrDuplicate = "Exist"
                End If
            Next
            If StrDuplicate = "Exist" Then
                MessageBox.Show("Hsncode and Taxclass is exists..")
                cboTaxClass.Focus()
                Exit Sub
            End If


            Cursor = Cursors.WaitCursor
            For p = 0 To dgvTaxDetails.Rows.Count - 2
                ' A row with SlabSystem ticked needs at least one non-zero slab bound. The row
                ' number shown is 1-based, so p = 0 is reported as row 1.
                If dgvTaxDetails.Item("SlabSystem", p).Value = True And checkSlabValues(p) = False Then
                    Cursor = Cursors.Default
                    MessageBox.Show("Slab System is Active Please enter Tax Slab range. Row Possition: " & p + 1)
                    dgvTaxDetails.Focus()
                    Exit Sub
                End If
            Next
            'Currently effective tax class count
            i = 0
            ' Counts rows that have a resolved tax class ID in the column-0 Tag and an unchecked
            ' column 3. This loop covers every row, including the entry row, whose empty Tag gives
            ' Val 0 and is skipped. Two such rows, for example IDs 4 and 7, give i = 2 and stop
            ' the save.
            For j = 0 To dgvTaxDetails.RowCount - 1
                If Val(dgvTaxDetails.Item(0, j).Tag) > 0 Then
                    If dgvTaxDetails.Item(3, j).Value = CheckState.Unchecked Then

                        i = i + 1
                    End If
                End If
            Next
            If i > 1 Then
                Cursor = Cursors.Default
                MsgBox("There is multiple effective taxclass in list. Please close unwanted tax class and continue.")
                Exit Sub
            End If

            ' The detail rows are re-inserted from the grid below, so the stored ones for this
            ' HSNID are removed first to prevent leftover or doubled rows.
            If MblnEditMode = True Then
                rs.Execute(" delete from tblHSNCodeDetail where HSNID =" & Val(txtHSNCode.Tag.ToString))
            End If
            If MblnEditMode = False Then
                ' A new record gets its HSNID from GetMaxID. HSNCodeUnique stores "code -
                ' description", the date is saved as dd/MMM/yyyy text and the time as HH:mm:ss,
                ' and DEMOHSNID is 1 only when chkDemo is checked.
                intCurrentHsnID = GetMaxID("tblHsnCode", "HSNID", "", "")
                StrInQuery = "Insert Into tblHsnCode (HSNID,HsnCode,HsnDecription,HSNCodeUnique,StockOrService,UserID,SystemName,LastUpdateDate,LastUpdateTime,DEMOHSNID)  " & _
                    " values (" & intCurrentHsnID & ",'" & Replace(txtHSNCode.Text.ToString, "'", "''") & "','" & Replace(txtHSNDescription.Text.ToString, "'", "''") & "','" & _
                    Replace(txtHSNCode.Text.ToString & " - " & txtHSNDescription.Text.ToString, "'", "''") & "','" & _
                    cboGoodsService.SelectedItem.ToString & "'," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now(), "dd/MMM/yyyy") & "','" & Format(Now(), "HH:mm:ss") & "'," & IIf(chkDemo.Checked, 1, 0) & ")"
                cn.Execute(StrInQuery)
            Else
                ' In edit mode the record keeps the HSNID held in txtHSNCode.Tag, and the same
                ' value was used for the detail delete above.
                intCurrentHsnID = Val(txtHSNCode.Tag.ToString)
                StrInQuery = "Update tblHsnCode set HsnCode = '" & Replace(txtHSNCode.Text.ToString, "'", "''") & "',HsnDecription ='" & Replace(txtHSNDescription.Text.ToString, "'", "''") & "',HSNCodeUnique ='" & _
                    Replace(txtHSNCode.Text.ToString & " - " & txtHSNDescription.Text.ToString, "'", "''") & "',StockOrService='" & cboGoodsService.SelectedItem.ToString & _
                    "', UserID  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now(), "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now(), "HH:mm:ss") & "', DEMOHSNID =" & IIf(chkDemo.Checked, 1, 0) & "   where HSNID =" & intCurrentHsnID
                cn.Execute(StrInQuery)
            End If

            ' Runs the lookup and duplicate check again, now passing the real HSNID instead of 0.
            ' At this point the header is already written and, when editing, the old details are
            ' already deleted; a match stops the loop, so rows after it are not inserted.
            For j = 0 To dgvTaxDetails.Rows.Count - 2
                dgvTaxDetails.Item("Taxclass", j).Tag = GetTableValue("tblTaxclass", "TaxclassId", "where TaxName='" & Replace(dgvTaxDetails.Rows(j).Cells("TaxClass").Value & "", "'", "''") & "'")
                strTaxClassReplaceCode = Replace(txtHSNCode.Text.ToString, "'", "''") & Replace(txtHSNDescription.Text.ToString, "'", "''")
                intTaxClassID = Val(dgvTaxDetails.Item("Taxclass", j).Tag)
                If CheckDuplicateHSNTAXCLASS(intCurrentHsnID, strTaxClassReplaceCode, intTaxClassID, MblnEditMode) = True Then
                    Cursor = Cursors.Default
                    MsgBox("Hsncode and Taxclass is exists.[" & Replace(txtHSNCode.Text.ToString, "'", "''") & " and " & dgvTaxDetails.Item("Taxclass", j).Value & " ] " & cn.Exception)
                    cboTaxClass.Focus()
                    Exit Sub
                End If

                ' Slab rows store their four sub tax-class IDs and the four start and end bounds.
                ' Val turns empty or non-numeric cells into 0.
                If dgvTaxDetails.Item("SlabSystem", j).Value = 1 Then
                    StrInQuery = "Insert Into tblHSNCodeDetail (HSNID,TaxClassID,TaxClass,BlnEffectiveDate,EffectiveDate,TaxClassID1,TaxClassID2,TaxClassID3,TaxClassID4,blnSlabSystem," &
                                  "ValueStartSB1,ValueStartSB2,ValueStartSB3,ValueStartSB4,ValueENDSB1,ValueENDSB2,ValueENDSB3,ValueENDSB4,slabtaxString)" &
                                 " values (" & intCurrentHsnID & "," & Val(dgvTaxDetails.Item("Taxclass", j).Tag) & ",'" & Replace(dgvTaxDetails.Item("Taxclass", j).Value & "", "'", "''") & "' ," &
                                IIf(dgvTaxDetails.Item("WithEffectFrom", j).Value = 1, 1, 0) & ",'" & Replace(dgvTaxDetails.Item("EffectiveDate", j).Value & "", "'", "''") & "'," &
                                Val(dgvTaxDetails.Item("TaxclassID1", j).Value) & "," &
                                Val(dgvTaxDetails.Item("TaxclassID2", j).Value) & "," &
                                Val(dgvTaxDetails.Item("TaxclassID3", j).Value) & "," &
                                Val(dgvTaxDetails.Item("TaxclassID4", j).Value) & "," &
                                IIf(dgvTaxDetails.Item("SlabSystem", j).Value = 1, 1, 0) & "," &
                                Val(dgvTaxDetails.Item("StartSB1", j).Value) & "," &
                                Val(dgvTaxDetails.Item("StartSB2", j).Value) & "," &
                                Val(dgvTaxDetails.Item("StartSB3", j).Value) & "," &
                                Val(dgvTaxDetails.Item("StartSB4", j).Value) & "," &
                                    Val(dgvTaxDetails.Item("EndSB1", j).Value) & "," &
                                Val(dgvTaxDetails.Item("EndSB2", j).Value) & "," &
                                Val(dgvTaxDetails.Item("EndSB3", j).Value) & "," &
                                Val(dgvTaxDetails.Item("EndSB4", j).Value) & ",'" & GetSlabString(j) & "')"
                Else
                    ' Rows without slabs write 0 in every sub tax-class and bound column. Both
                    ' branches still store the text from GetSlabString for the row.
                    StrInQuery = "Insert Into tblHSNCodeDetail (HSNID,TaxClassID,TaxClass,BlnEffectiveDate,EffectiveDate,TaxClassID1,TaxClassID2,TaxClassID3,TaxClassID4,blnSlabSystem," &
                                                              "ValueStartSB1,ValueStartSB2,ValueStartSB3,ValueStartSB4,ValueENDSB1,ValueENDSB2,ValueENDSB3,ValueENDSB4,slabtaxString)" &
                                                             " values (" & intCurrentHsnID & "," & Val(dgvTaxDetails.Item("Taxclass", j).Tag) & ",'" & Replace(dgvTaxDetails.Item("Taxclass", j).Value & "", "'", "''") & "' ," &
                                                            IIf(dgvTaxDetails.Item("WithEffectFrom", j).Value = 1, 1, 0) & ",'" & Replace(dgvTaxDetails.Item("EffectiveDate", j).Value & "", "'", "''") & "',0,0,0,0," &
                                                             IIf(dgvTaxDetails.Item("SlabSystem", j).Value = True, 1, 0) & ",0,0,0,0,0,0,0,0,'" & GetSlabString(j) & "')"
                End If
                ' Each row goes out as a separate statement, with no transaction around the header
                ' and detail writes.
                cn.Execute(StrInQuery)
            Next

            ' Only the affected count of the last statement is checked. Zero shows the
            ' connection's exception text, then throws, so the Catch shows a second message.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw (New Exception("Unable to update to  Database tables"))
            End If

            Cursor = Cursors.Default
            ' For a new entry opened from another control, the new code is added to that control
            ' and selected before the form closes. Loadwindow(False, 0) still runs after Me.Close
            ' in that branch, and without a calling control it resets the form for the next entry.
            If MblnEditMode = False Then
                If ControlPassed IsNot Nothing Then
                    ControlPassed.AddItem(txtHSNCode.Text, intCurrentHsnID, "", -1)
                    ControlPassed.SelectItem(Val(intCurrentHsnID))
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then
                        ControlPassed.Focus()
                    End If
                    Me.Close()
                End If
                Loadwindow(False, 0)
                If txtHSNCode.Enabled = True And txtHSNCode.Visible = True Then txtHSNCode.Focus()
            Else
                ' After an edit the form always closes.
                Me.Close()
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when all eight slab bounds equal 0, and True when any of them is
    ''' non-zero. Because the result is set to True first, an exception shows its message and still
    ''' returns True, which lets the slab check pass.
    ''' </summary>
    Private Function checkSlabValues(Currow As Integer) As Boolean

        Try
            checkSlabValues = True
            If dgvTaxDetails.Item("StartSB1", Currow).Value = 0 And dgvTaxDetails.Item("StartSB2", Currow).Value = 0 And
                dgvTaxDetails.Item("StartSB3", Currow).Value = 0 And dgvTaxDetails.Item("StartSB4", Currow).Value = 0 And
                dgvTaxDetails.Item("EndSB1", Currow).Value = 0 And dgvTaxDetails.Item("EndSB2", Currow).Value = 0 And dgvTaxDetails.Item("EndSB3", Currow).Value = 0 And
                dgvTaxDetails.Item("EndSB4", Currow).Value = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Empties all eight slab start and end boxes and moves each sub tax-class combo to its first
    ''' item. A combo with no items is left as it is, and any error is shown under the product name
    ''' from settings.
    ''' </summary>
    Public Sub SetSlabField()
        Try

            txtValueEndSB1.Text = ""
            txtValueEndSB2.Text = ""
            txtValueEndSB3.Text = ""
            txtValueEndSB4.Text = ""
            txtValueStartSB1.Text = ""
            txtValueStartSB2.Text = ""
            txtValueStartSB3.Text = ""
            txtValueStartSB4.Text = ""
            If cboTaxClass1.Items.Count > 0 Then cboTaxClass1.SelectedIndex = 0
            If cboTaxClass2.Items.Count > 0 Then cboTaxClass2.SelectedIndex = 0
            If cboTaxClass3.Items.Count > 0 Then cboTaxClass3.SelectedIndex = 0
            If cboTaxClass4.Items.Count > 0 Then cboTaxClass4.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
