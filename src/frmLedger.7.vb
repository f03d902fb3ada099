' Handles events for the ledger form, covering the opening-balance grid, tree search, translated
' name fields, tooltips, combo boxes and mobile-number checks. Leaving a cell in dgvOpening checks
' its date against the financial-year start before recalculating the opening total.
' SearchTheTreeView and RecursiveSearch fill the shared NodesThatMatch list and return the first
' match found. Each combo box marks mouse-wheel events as handled, so scrolling over it does not
' change its selection. When txtmobile is validated, tblledger is searched for other ledgers with
' the same number, and the user is warned or blocked depending on two flags.
Imports System.ComponentModel
Imports DCSCustomControls

Partial Public Class frmLedger
    Inherits System.Windows.Forms.Form

    Private Sub dgvOpening_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOpening.CellLeave
        Try
            ' Reports an invalid date only when column 0 and column 1 both hold values and column
            ' 1 does not parse as a date. Exiting early here skips CalcTotalOpenAmount, so the
            ' total does not change until the row is valid.
            If (Not IsDate(dgvOpening.Rows(e.RowIndex).Cells(1).Value) And dgvOpening.Rows(e.RowIndex).Cells(1).Value <> Nothing And dgvOpening.Rows(e.RowIndex).Cells(0).Value <> Nothing) Then
                MsgBox("Please enter valid Invdate in (DD-MMM-YYYY).", MsgBoxStyle.Information)
                Exit Sub
            ElseIf dgvOpening.Rows(e.RowIndex).Cells(1).Value <> Nothing Then
                ' The limit is the day before DCSApp.FyStartDate, formatted as a short date, so
                ' any value after that day is rejected. Only dates strictly before the
                ' financial-year start get through to the recalculation.
                If dgvOpening.Rows(e.RowIndex).Cells(1).Value > FormatDateTime(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), DateFormat.ShortDate) Then
                    MsgBox("Invalid Opening Date, Please select on or before FinYear Start Date.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            ' Runs only when the row passed both checks, or when column 1 is empty.
            CalcTotalOpenAmount()

        Catch ex As Exception
            ' Every exception, including one from CalcTotalOpenAmount, is shown with the product
            ' name as the title instead of being rethrown.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first node in pre-order (a parent before its children, siblings in collection
    ''' order) whose Text equals TextToFind, or Nothing when none match. The whole tree is always
    ''' walked even after a hit, so NodesThatMatch ends up holding every match.
    ''' </summary>
    Private Function SearchTheTreeView(TV As TreeView, TextToFind As String) As TreeNode
        ' NodesThatMatch is a form-level list that RecursiveSearch appends to. Without this clear,
        ' matches from an earlier search would come first and be returned.
        NodesThatMatch.Clear()

        'Find all tree nodes that match search text
        For Each TN As TreeNode In TV.Nodes
            If TN.Text = TextToFind Then NodesThatMatch.Add(TN)
            ' Each root is tested before its subtree is searched, which gives the pre-order used
            ' for Item(0).
            RecursiveSearch(TN, TextToFind)
        Next
        If NodesThatMatch.Count > 0 Then
            Return NodesThatMatch.Item(0)
        Else
            'Leave the TV where it is, and simply return Nothing
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Appends every descendant of treeNode whose Text matches, adding each node before its own
    ''' children. Recursion depth equals tree depth.
    ''' </summary>
    Private Sub RecursiveSearch(treeNode As TreeNode, TextToFind As String)
        'Check each TreeNode in the collection. Also recursively check
        For Each TN As TreeNode In treeNode.Nodes
            If TN.Text = TextToFind Then NodesThatMatch.Add(TN)
            RecursiveSearch(TN, TextToFind)
        Next
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Val returns 0 for a non-numeric or empty Tag, so the analysis opens only when Tag holds
        ' a positive ledger ID. A Tag of Nothing would throw, because no handler catches it here.
        If Val(txtName.Tag.ToString) > 0 Then
            frmCustomerAnalysis.MdiParent = frmMDIParent
            ' The shared default instance is shown before loadwindow so that it is already a
            ' visible MDI child when it is loaded with the ID.
            frmCustomerAnalysis.Show()
            frmCustomerAnalysis.loadwindow(CInt(Val(txtName.Tag.ToString)), "")
            frmCustomerAnalysis.Focus()
        End If
    End Sub

    Private Sub txtLedgerNameUnicode_GotFocus(sender As Object, e As EventArgs) Handles txtLedgerNameUnicode.GotFocus
        Try
            ' Translates the ledger name only when auto-conversion is on. Both language branches
            ' make the same call, from English into DCSApp.StrAlternatelanguage.
            If DCSApp.BLNUnicodeAutoConvert = True Then
                If DCSApp.Strlanguage <> DCSApp.StrAlternatelanguage Then
                    ' Translation runs only while the box is empty, so text the user typed or a
                    ' translation already made is not replaced when focus returns.
                    If txtLedgerNameUnicode.Text = "" Then
                        Dim ts As New DCS.GoogleTranslator.Translator()
                        txtLedgerNameUnicode.Text = ts.translate1(txtName.Text, "English", DCSApp.StrAlternatelanguage, True).ToString
                    End If
                Else
                    If txtLedgerNameUnicode.Text = "" Then
                        Dim ts As New DCS.GoogleTranslator.Translator()
                        txtLedgerNameUnicode.Text = ts.translate1(txtName.Text, "English", DCSApp.StrAlternatelanguage, True).ToString
                    End If
                End If
                txtLedgerNameUnicode.Text.Trim()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub txtLedgerNameUnicode_TextChanged(sender As Object, e As EventArgs) Handles txtLedgerNameUnicode.TextChanged
    End Sub

    Private Sub txtLedgerAliasNameUnicode_GotFocus(sender As Object, e As EventArgs) Handles txtLedgerAliasNameUnicode.GotFocus
        Try
            ' Works the same way as the ledger-name handler, but the source is txtAliasName and
            ' the target is the alias Unicode box, again filled only when it is empty.
            If DCSApp.BLNUnicodeAutoConvert = True Then
                If DCSApp.Strlanguage <> DCSApp.StrAlternatelanguage Then
                    If txtLedgerAliasNameUnicode.Text = "" Then
                        Dim ts As New DCS.GoogleTranslator.Translator()
                        txtLedgerAliasNameUnicode.Text = ts.translate1(txtAliasName.Text, "English", DCSApp.StrAlternatelanguage, True).ToString
                    End If
                Else
                    If txtLedgerAliasNameUnicode.Text = "" Then
                        Dim ts As New DCS.GoogleTranslator.Translator()
                        txtLedgerAliasNameUnicode.Text = ts.translate1(txtAliasName.Text, "English", DCSApp.StrAlternatelanguage, True).ToString
                    End If
                End If
                txtLedgerAliasNameUnicode.Text.Trim()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub txtLedgerAliasNameUnicode_TextChanged(sender As Object, e As EventArgs) Handles txtLedgerAliasNameUnicode.TextChanged
    End Sub

    Private Sub tgsblnBank_CheckedChanged(sender As Object, e As EventArgs) Handles tgsblnBank.CheckedChanged
        ' The transaction-commission label and box are visible only while the bank toggle is
        ' checked.
        If tgsblnBank.Checked = True Then
            lblTransCommsn.Visible = True
            txtTransComn.Visible = True
        Else
            lblTransCommsn.Visible = False
            txtTransComn.Visible = False
        End If
    End Sub

    Private Sub txtOpen_TButtonClick(sender As Object, e As EventArgs) Handles txtOpen.TButtonClick
        ' The opening-balance panel opens only when cost centres are enabled. BringToFront puts it
        ' above the rest of the form before loadOpeningdetails fills it.
        If DCSApp.BlnCostCentre Then
            PANELOpeningBalance.Visible = True
            PANELOpeningBalance.BringToFront()
            loadOpeningdetails()
        End If
    End Sub
    Private Sub txtOpen_TextChanged(sender As Object, e As EventArgs) Handles txtOpen.TextChanged
    End Sub
    Private Sub cboAccountGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAccountGroup.SelectedIndexChanged
    End Sub
    Private Sub btnOkOpen_MouseHover(sender As Object, e As EventArgs) Handles btnOkOpen.MouseHover
        ' Each hover handler shows a fixed hint on ToolTip1, anchored to the control that raised
        ' the event.
        ToolTip1.Show("Click here to enter opening balance", btnOkOpen)
    End Sub
    Private Sub BtnCancel_MouseHover(sender As Object, e As EventArgs) Handles BtnCancel.MouseHover
        ToolTip1.Show("Click here to close this window", BtnCancel)
    End Sub
    Private Sub btnMasterSettings_MouseHover(sender As Object, e As EventArgs) Handles btnMasterSettings.MouseHover
        ToolTip1.Show("Click here to open ledger settings", btnMasterSettings)
    End Sub
    Private Sub Button3_MouseHover(sender As Object, e As EventArgs) Handles Button3.MouseHover
        ToolTip1.Show("Click here to open the ledger analysis", Button3)
    End Sub
    Private Sub CmdClose_MouseHover(sender As Object, e As EventArgs) Handles CmdClose.MouseHover
        ToolTip1.Show("Click here to close this window", CmdClose)
    End Sub
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save supplier/customer.f5 is the keyboard shortcut", btnSave)
    End Sub
    Private Sub cmdSearch_MouseHover(sender As Object, e As EventArgs) Handles cmdSearch.MouseHover
        ToolTip1.Show("Click here to open the search window", cmdSearch)
    End Sub
    Private Sub dgvOpening_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOpening.CellContentClick
    End Sub
    Private Sub TgsSmswelcom_CheckedChanged(sender As Object, e As EventArgs) Handles TgsSmswelcom.CheckedChanged

    End Sub
    Private Sub cmbState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbState.SelectedIndexChanged

    End Sub
    Private Sub txtContactPerson_TextChanged(sender As Object, e As EventArgs) Handles txtContactPerson.TextChanged

    End Sub
    Private Sub frmLedger_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
    End Sub
    Private Sub frmLedger_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Keeps the panel at the top-left corner, 100 pixels shorter and 50 pixels narrower
            ' than the form. For example, an 800x600 form gives a 750x500 panel. Resize errors are
            ' ignored.
            PANELOpeningBalance.Top = 0
            PANELOpeningBalance.Height = Me.Height - 100
            PANELOpeningBalance.Left = 0
            PANELOpeningBalance.Width = Me.Width - 50
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtmobile_TextChanged(sender As Object, e As EventArgs) Handles txtmobile.TextChanged

    End Sub

    Private Sub txtmobile_Validating(sender As Object, e As CancelEventArgs) Handles txtmobile.Validating
        Try
            ' Numbers shorter than 5 characters are not checked and always pass validation.
            If txtmobile.Text.Length < 5 Then Return
            Dim oDs As New sqlControl, SQLstr As String = ""
            If MblnEditMode = True Then
                ' In edit mode the ledger's own LID, taken from txtName.Tag, is excluded so that a
                ' record does not match itself. Single quotes are doubled so that the text stays
                ' inside the SQL string literal.
                SQLstr = "select LEdgerName from tblledger where LID<>" & Val(txtName.Tag.ToString) & " and mobileno='" & txtmobile.Text.Replace("'", "''") & "'"
            Else
                SQLstr = "select LEdgerName from tblledger where mobileno='" + txtmobile.Text.Replace("'", "''") + "'"
            End If
            oDs.Open(SQLstr)
            ' In warn mode, answering No cancels validation so that focus stays in txtmobile.
            ' Answering Yes keeps the duplicate number.
            If mBlnWarnDuplicateMobileNo Then
                If Not oDs.eof() Then
                    If MsgBox("This mobile number has been used for " & oDs("ledgername") & ". Duplicate ledger warning enabled . you can continue if required. Click yes to continue", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Duplicate ledger warning enabled") = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
            ' In block mode the user must either clear the number (Yes) or stay in the field (No).
            ' If both flags are set, the warning and the block prompts can appear one after the
            ' other.
            If MBlnBlockDuplicateMobileNo Then
                If Not oDs.eof() Then
                    If MsgBox("This mobile number has been used for " & oDs("ledgername") & " Duplicate ledger Blocking enabled . . Do you want to clear this number  ", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        txtmobile.Text = ""
                    Else
                        e.Cancel = True
                    End If

                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cboTaxParameterType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTaxParameterType.SelectedIndexChanged

    End Sub

    Private Sub cboTaxParameter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTaxParameter.SelectedIndexChanged

    End Sub

    Private Sub tlpLedger_Paint(sender As Object, e As PaintEventArgs) Handles tlpLedger.Paint

    End Sub

    Private Sub tlpLedger_Click(sender As Object, e As EventArgs) Handles tlpLedger.Click

    End Sub

    Private Sub tlpLedger_MouseClick(sender As Object, e As MouseEventArgs) Handles tlpLedger.MouseClick

    End Sub

    Private Sub CMBmESSAGINGtYPE_MouseWheel(sender As Object, e As MouseEventArgs) Handles CMBmESSAGINGtYPE.MouseWheel
        ' WinForms raises MouseWheel with HandledMouseEventArgs. Setting Handled stops the wheel
        ' from changing the combo's selected item while the user scrolls the form. The same
        ' pattern is repeated for each combo below.
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub cboHNSCODE_MouseWheel(sender As Object, e As MouseEventArgs) Handles cboHNSCODE.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub cboTaxParameter_MouseWheel(sender As Object, e As MouseEventArgs) Handles cboTaxParameter.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub cboTaxParameterType_MouseWheel(sender As Object, e As MouseEventArgs) Handles cboTaxParameterType.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub cboPriceList_MouseWheel(sender As Object, e As MouseEventArgs) Handles cboPriceList.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub cmbState_MouseWheel(sender As Object, e As MouseEventArgs) Handles cmbState.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub cboAccountGroup_MouseWheel(sender As Object, e As MouseEventArgs) Handles cboAccountGroup.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub cboDRCR_MouseWheel(sender As Object, e As MouseEventArgs) Handles cboDRCR.MouseWheel
        DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    Private Sub btnNewState_Click(sender As Object, e As EventArgs) Handles btnNewState.Click
        ' Opens the states form modally and centred on its parent. Code after ShowDialog waits
        ' until that form closes.
        Dim f As New frmStates()
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
    End Sub

    Private Sub btnNewArea_Click(sender As Object, e As EventArgs) Handles btnNewArea.Click
        ' Opens the area form modally and centred on its parent, in the same way as the states
        ' form.
        Dim f As New frmArea()
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub
End Class
