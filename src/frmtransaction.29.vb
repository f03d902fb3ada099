' Handles several actions on the transaction form. It imports a signed e-invoice JSON file and
' shows its IRN, and it mirrors two BsDate pickers into standard date pickers. It also lets the
' user attach a ledger to the other-expense line and checks that the party, company and item data
' needed for e-invoice JSON are present. Clicking the other-expense label shows the ledger
' chooser, and choosing a ledger (by mouse or Enter) records it in CmbledgerId and CmbledgerName.
' Choosing also hides the chooser and moves focus to the next amount field. The imported invoice
' is kept in the form-level einvoiceSignedJSON field, and the picked dates are kept in getVsDate
' and getVsEfDate.
Imports System.IO
Imports BSDateLibrary
Imports Newtonsoft.Json
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    Private Sub btnImportSignedJSON_Click(sender As Object, e As EventArgs) Handles btnImportSignedJSON.Click
        Try
            Dim OpenFileDialog As New OpenFileDialog
            Dim chkload As DialogResult = OpenFileDialog.ShowDialog()
            ' A dialog result of either OK or Yes counts as a confirmed file choice. Any other
            ' result leaves the IRN box and the stored invoice untouched.
            If chkload = Windows.Forms.DialogResult.OK Or chkload = Windows.Forms.DialogResult.Yes Then
                ' The IRN box is cleared before the file is read. If the read returns nothing or
                ' the JSON fails to parse, the box stays blank and does not keep showing the
                ' previous file's IRN.
                txtEInvoiceIRN.Text = ""
                Dim path = OpenFileDialog.FileName
                Dim mclassfile As New mdlMain.ClsFileOperation
                Dim jsonInstring = mclassfile.FileOperation(path, True, "", False)
                ' When the read gives back no text, nothing is deserialized and einvoiceSignedJSON
                ' keeps whatever it held before.
                If jsonInstring <> "" Then
                    ' The parsed object goes into the form-level field, so other code in this
                    ' class can use the imported signed invoice after this handler returns.
                    einvoiceSignedJSON = JsonConvert.DeserializeObject(Of EInvoice.EInvoiceSignedJSON)(jsonInstring)
                    txtEInvoiceIRN.Text = einvoiceSignedJSON.Irn

                End If

            End If
        Catch ex As Exception
            ' Failures from the dialog, the file read or malformed JSON all end here as one
            ' message, with the IRN box already cleared.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub mecaption_Click(sender As Object, e As EventArgs) Handles mecaption.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bsDatePicker1_DateChanged(sender As Object, e As DateChangedEventArgs) Handles bsDatePicker1.DateChanged
        ' Any parse failure is swallowed, so a partly typed or invalid date simply leaves the
        ' standard picker and getVsDate as they were.
        Try
            Dim strvchdate As String = bsDatePicker1.Text
            Dim objvchdate As New BsDate(strvchdate)
            ' The English date is passed as a short date string and converted back for the picker,
            ' so the conversion follows the current culture's date format.
            dtpVchDate.Value = objvchdate.EngDate.ToShortDateString
            ' The raw picker text is saved only after the standard picker accepts the date, so a
            ' failed conversion never updates getVsDate.
            getVsDate = strvchdate
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BsDatePicker2_DateChanged(sender As Object, e As DateChangedEventArgs) Handles BsDatePicker2.DateChanged
        ' Works the same way as the voucher-date handler, but feeds DtpEffectiveDate and
        ' getVsEfDate from the effective-date picker.
        Try
            Dim strefdate As String = BsDatePicker2.Text
            Dim objefdate As New BsDate(strefdate)
            DtpEffectiveDate.Value = objefdate.EngDate.ToShortDateString
            getVsEfDate = strefdate
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblOtherexpense_Click(sender As Object, e As EventArgs) Handles lblOtherexpense.Click
        ' The ledger chooser opens only for parent voucher types 1 and 2. For any other type,
        ' clicking the label does nothing.
        If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 2 Then
            GrpLedger.Visible = True
            CmbLedger.Visible = True
            CmbLedger.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same ledger-commit steps as the SelectionChangeCommitted handler when Enter is
    ''' pressed. SuppressKeyPress stops the Enter key from also reaching the combo box.
    ''' </summary>
    Private Sub CmbLedger_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Try
                With Me
                    Try
                        CmbledgerId = 0 : CmbledgerName = ""
                        CmbledgerId = CmbLedger.ItemData(CmbLedger.SelectedIndex)
                        CmbledgerName = CmbLedger.SelectedText
                        CmbledgerName = CmbLedger.Text
                        .GrpLedger.Visible = False
                        .txtOtherExpense.Text = "0"
                        .lblOtherexpense.Text = ""
                        .lblOtherexpense.Text = CmbledgerName
                        If mytrans.IntRoundOffMode = 4 Then
                            .txtRoundOff.Focus()
                        Else
                            If .txtDiscAmount.Enabled Then
                                .txtDiscAmount.Focus()
                            Else
                                .txtDiscper.Focus()
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                End With
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

    End Sub

    Private Sub CmbLedger_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' Validation is cancelled whenever AutoCompleteCombovalidate returns True, which keeps
        ' focus in the combo box.
        e.Cancel = AutoCompleteCombovalidate(CmbLedger, "Laliasname", "")
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub txtOtherExpense_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOtherExpense.KeyDown
        ' Pressing Enter in the other-expense amount moves the cursor on to the cash discount box.
        If e.KeyCode = Keys.Enter Then
            txtCashDiscount.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Commits a ledger picked with the mouse or keyboard. It stores the ledger's id and name,
    ''' hides the chooser group, resets the other-expense amount to 0 and shows the ledger name on
    ''' the label.
    ''' </summary>
    Private Sub CmbLedger_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbLedger.SelectionChangeCommitted
        Try
            With Me

                Try
                    ' The id and name are reset first. If the ItemData lookup fails, the inner
                    ' catch silently skips the remaining steps, leaving id 0, an empty name and
                    ' the chooser still visible.
                    CmbledgerId = 0 : CmbledgerName = ""

                    CmbledgerId = .CmbLedger.ItemData(.CmbLedger.SelectedIndex)
                    CmbledgerName = .CmbLedger.SelectedText
                    ' The name always ends up as the combo's Text; the SelectedText value assigned
                    ' on the line before is overwritten.
                    CmbledgerName = .CmbLedger.Text
                    .GrpLedger.Visible = False
                    ' The amount is reset to "0" on every commit, so switching ledgers drops any
                    ' amount entered for the previous ledger.
                    .txtOtherExpense.Text = "0"
                    .lblOtherexpense.Text = ""
                    .lblOtherexpense.Text = CmbledgerName
                    ' Round-off mode 4 sends focus to the round-off box. Otherwise focus goes to
                    ' the discount amount if it is enabled, or to the discount percent if not.
                    If mytrans.IntRoundOffMode = 4 Then
                        .txtRoundOff.Focus()
                    Else
                        If .txtDiscAmount.Enabled Then
                            .txtDiscAmount.Focus()
                        Else
                            .txtDiscper.Focus()
                        End If
                    End If
                Catch ex As Exception

                End Try
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' This is the Enter-key handler wired to CmbLedger.KeyDown. It repeats the same commit steps
    ''' so that keyboard selection behaves like a mouse selection.
    ''' </summary>
    Private Sub CmbLedger_KeyDown_1(sender As Object, e As KeyEventArgs) Handles CmbLedger.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Try
                With Me
                    Try
                        CmbledgerId = 0 : CmbledgerName = ""
                        CmbledgerId = CmbLedger.ItemData(CmbLedger.SelectedIndex)
                        CmbledgerName = CmbLedger.SelectedText
                        CmbledgerName = CmbLedger.Text
                        .GrpLedger.Visible = False
                        .txtOtherExpense.Text = "0"
                        .lblOtherexpense.Text = ""
                        .lblOtherexpense.Text = CmbledgerName
                        If mytrans.IntRoundOffMode = 4 Then
                            .txtRoundOff.Focus()
                        Else
                            If .txtDiscAmount.Enabled Then
                                .txtDiscAmount.Focus()
                            Else
                                .txtDiscper.Focus()
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                End With
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs every check without stopping early. Each empty field sets the result to False and
    ''' appends its label to StrValidate, separated by ", ". For example, a missing party GST number
    ''' and company email give "Party GST Number, Company Email".
    ''' </summary>
    Public Function validationCheckJson(ByRef StrValidate As String) As Boolean

        Dim result = True
        StrValidate = ""


        If Trim(Me.txtGSTNo.Text) = "" Then
            'Party Name
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Party GST Number"
            Else
                StrValidate = StrValidate & ", " & "Party GST Number"
            End If
        End If

        ' Party details are read from tblledger for the ledger id held in txtpartyName.Tag. Val
        ' turns an empty or non-numeric Tag into 0.
        If (Trim(GetTableValue("tblledger", "Address", " Where Lid = " & Val(Me.txtpartyName.Tag)))) = "" Then

            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Party Address"
            Else
                StrValidate = StrValidate & ", " & "Party Address"
            End If
        End If

        If (Trim(GetTableValue("tblledger", "AreaID", " Where Lid = " & Val(Me.txtpartyName.Tag)))) = "" Then

            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Party Area"
            Else
                StrValidate = StrValidate & ", " & "Party Area"
            End If
        End If

        If (Trim(GetTableValue("tblledger", "StateID", " Where Lid = " & Val(Me.txtpartyName.Tag)))) = "" Then

            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Party State code"
            Else
                StrValidate = StrValidate & ", " & "Party State code"
            End If
        End If

        If (Trim(GetTableValue("tblledger", "MobileNo", " Where Lid = " & Val(Me.txtpartyName.Tag)))) = "" Then

            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Party Mobile Number"
            Else
                StrValidate = StrValidate & ", " & "Party Mobile Number"
            End If
        End If

        If (Trim(GetTableValue("tblledger", "Pincode", " Where Lid = " & Val(Me.txtpartyName.Tag)))) = "" Then

            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Party Pincode"
            Else
                StrValidate = StrValidate & ", " & "Party Pincode"
            End If
        End If


        ' Company fields are read from tblcompanyMaster with no Where condition, so each check
        ' relies on whatever single value GetTableValue returns for the table.
        If Trim(GetTableValue("tblcompanyMaster", "Kgst", "")) = "" Then
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Company GST Number"
            Else
                StrValidate = StrValidate & ", " & "Company GST Number"
            End If
        End If

        If Trim(GetTableValue("tblcompanyMaster", "CompanyName", "")) = "" Then
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Company Name"
            Else
                StrValidate = StrValidate & ", " & "Company Name"
            End If
        End If

        If Trim(GetTableValue("tblcompanyMaster", "Address", "")) = "" Then
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Company Address"
            Else
                StrValidate = StrValidate & ", " & "Company Address"
            End If
        End If

        If Trim(GetTableValue("tblcompanyMaster", "PostalCode", "")) = "" Then
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Company Pincode"
            Else
                StrValidate = StrValidate & ", " & "Company Pincode"
            End If
        End If

        If Trim(GetTableValue("tblcompanyMaster", "stateorProvince", "")) = "" Then
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Company State Code"
            Else
                StrValidate = StrValidate & ", " & "Company State Code"
            End If
        End If


        If Trim(GetTableValue("tblcompanyMaster", "PhoneNumber", "")) = "" Then
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Company PhoneNumber"
            Else
                StrValidate = StrValidate & ", " & "Company PhoneNumber"
            End If
        End If

        If Trim(GetTableValue("tblcompanyMaster", "Email_Id", "")) = "" Then
            result = False
            If Trim(StrValidate) = "" Then
                StrValidate = "Company Email"
            Else
                StrValidate = StrValidate & ", " & "Company Email"
            End If
        End If

        ' The loop stops at RowCount - 2, which skips the grid's final row (in a grid that allows
        ' adding rows, this is the blank new row).
        For i = 0 To DGVItem.RowCount - 2
            ' Each item's HSN id is looked up from the item master using the id in the cItemID
            ' column. The HSN code text is then fetched by that id.
            Dim hsncodeid As Integer = GetTableValue("TBLITEMMASTER", "HSNID", " Where ITEMID = " & Val(DGVItem.Item(cItemID, i).Value.ToString))
            ' An HSN code shorter than 6 characters only triggers a message naming the row's
            ' serial number from column 0. For example, a code "8471" has length 4, so the message
            ' appears, but result is not changed by this check.
            If GetTableValue("TBLHSNCODE", "HSNCODE", " Where HSNID = " & hsncodeid).Length < 6 Then
                MsgBox("Invalid hsncode. The hsncode must be 6 or greater than 6 length" & " slno:'" & Me.DGVItem.Item(0, i).Value.ToString & "'")
            End If
        Next
        ' The return value reflects only the party and company checks; StrValidate holds the
        ' labels of every field found empty.
        Return result
    End Function

End Class
