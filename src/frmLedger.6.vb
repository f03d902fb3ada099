' Handles the events of a ledger entry form: closing with a confirmation, defaulting the alias
' from the name, and reloading the account-group tree when the group changes, which also sets the
' HNS code and the default Dr/Cr side. F3 and F4 on the group, area and state combos open the
' matching master form, and each form receives the combo through ControlPassed. The
' opening-balance panel edits dgvOpening, where each row may hold either a debit or a credit but
' not both. CalcTotalOpenAmount nets the grid into lblTotalAmount as an amount, two spaces and
' then "Dr" or "Cr". BtnCancel_Click parses that text back into txtOpen and cboDRCR, so the label
' must be recalculated before it is parsed.
Partial Public Class frmLedger
    Inherits System.Windows.Forms.Form

    'Form object Veriable

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Try
            ' The confirmation is asked only when a name has been typed; a blank or
            ' whitespace-only name closes the form at once.
            If Trim(Me.txtName.Text.ToString) <> "" Then
                If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                End If
            Else
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtAliasName_GotFocus(sender As Object, e As EventArgs) Handles txtAliasName.GotFocus
        Try
            ' The name is copied only into a blank alias, so an alias the user has already entered
            ' is not overwritten when the field gets focus again.
            If Trim(txtAliasName.Text) = "" Then txtAliasName.Text = Me.txtName.Text.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub cboAccountGroup_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboAccountGroup.SelectedValueChanged
        Try
            Dim FillTreeNodeClass As New Treeviewdatafil
            ' The upper-cased comparison makes the group match case-insensitive. CUSTOMER and
            ' SUPPLIER limit the tree to one accountgroupid each, and any other group shows the
            ' whole tree.
            If cboAccountGroup.Text.ToUpper = "CUSTOMER" Then
                FillTreeNodeClass.FillTree(Me.trvAccountGroup, "Select * from VWLEDGERTREE where accountgroupid = 10 Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                ' This inner Try swallows any failure while clearing or disabling the HNS combo,
                ' so the Dr/Cr default below still runs; the supplier branch has no such guard.
                Try
                    Me.cboHNSCODE.SelectItem(-1)
                    Me.cboHNSCODE.Enabled = False
                Catch ex As Exception

                End Try

                ' The Dr/Cr default is applied only for a new ledger, so an edited ledger keeps
                ' its stored side. Customer defaults to index 0 and supplier to index 1.
                If Not MblnEditMode Then cboDRCR.SelectedIndex = 0
            ElseIf cboAccountGroup.Text.ToUpper = "SUPPLIER" Then
                FillTreeNodeClass.FillTree(Me.trvAccountGroup, "Select * from VWLEDGERTREE where accountgroupid = 11 Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                Me.cboHNSCODE.SelectItem(Val(-1))
                Me.cboHNSCODE.Enabled = False
                If Not MblnEditMode Then cboDRCR.SelectedIndex = 1
            Else
                FillTreeNodeClass.FillTree(Me.trvAccountGroup, "Select * from VWLEDGERTREE Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                ' The HNS code can be chosen only for groups other than customer and supplier.
                Me.cboHNSCODE.Enabled = True
                If Not MblnEditMode Then cboDRCR.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        Try
            ' Opens the ledger search over every ledger with no filter text preset.
            ShowSearch(Me, "Select LID,LName,LAliasName from tblLedger order by Lname", "LEDGER", 0L, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub trvAccountGroup_Click(sender As Object, e As EventArgs) Handles trvAccountGroup.Click
        ' The flag is set on every click anywhere in the tree, whether or not the click lands on a
        ' node.
        NoNodeSelected = True
    End Sub

    Private Sub TableLayoutPanelDCS2_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub tgsblnBillWise_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsblnBillWise.KeyDown
        ' Each toggle and the tree send their key presses to the shared KeyDownCode handler.
        KeyDownCode(e)
    End Sub
    Private Sub tgsblnBank_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsblnBank.KeyDown
        KeyDownCode(e)
    End Sub
    Private Sub tgsBlnWallet_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsBlnWallet.KeyDown
        KeyDownCode(e)
    End Sub
    Private Sub tgsblnCoupon_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsblnCoupon.KeyDown
        KeyDownCode(e)

    End Sub

    Private Sub TgsSmswelcom_KeyDown(sender As Object, e As KeyEventArgs) Handles TgsSmswelcom.KeyDown
        KeyDownCode(e)

    End Sub

    Private Sub trvAccountGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles trvAccountGroup.KeyDown
        KeyDownCode(e)
    End Sub

    Private Sub btnMasterSettings_Click(sender As Object, e As EventArgs) Handles btnMasterSettings.Click
        Try
            ' The default instance is shown before Loadwindow is called, so that instance is
            ' parented and visible when it loads its settings.
            frmMasterSettings.MdiParent = frmMDIParent
            frmMasterSettings.SetVchSettings("Ledger")
            frmMasterSettings.Show()
            frmMasterSettings.Loadwindow(True, 504)
            frmMasterSettings.Focus()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cboAccountGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAccountGroup.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' Each F3 press creates a new account-group form for adding a record; the combo is
                ' passed so the new form receives it.
                Dim NewCCT As New frmAccountsGroup
                NewCCT.MdiParent = frmMDIParent
                NewCCT.ControlPassed = Me.cboAccountGroup
                NewCCT.Show()
                NewCCT.Loadwindow(False, 0)
                NewCCT.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub CboArea_KeyDown(sender As Object, e As KeyEventArgs) Handles CboArea.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Dim NewCCT As New frmArea
                NewCCT.MdiParent = frmMDIParent
                NewCCT.ControlPassed = Me.CboArea
                NewCCT.Show()
                NewCCT.Loadwindow(False, 0)
                NewCCT.Focus()
            ElseIf e.KeyCode = Keys.F4 Then
                Dim NewCCT As New frmArea
                NewCCT.MdiParent = frmMDIParent
                NewCCT.ControlPassed = Me.CboArea
                NewCCT.Show()
                ' F4 opens the area form in edit mode for the ItemData of the selected area. With
                ' no selection, SelectedIndex is -1, the lookup throws, and the message below is
                ' shown instead.
                NewCCT.Loadwindow(True, Val(CboArea.ItemData(CboArea.SelectedIndex).ToString))
                NewCCT.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub cmbState_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbState.KeyDown
        Try
            ' The states form is built on every key press, but it is shown only for F3 (new) or F4
            ' (edit the selected state).
            Dim OBJFrm As New frmStates
            OBJFrm.MdiParent = frmMDIParent
            OBJFrm.ControlPassed = Me.cmbState
            If e.KeyCode = Keys.F3 Then
                OBJFrm.Show()
                OBJFrm.Loadwindow(False, 0)
                OBJFrm.Focus()
            ElseIf e.KeyCode = Keys.F4 Then
                OBJFrm.Show()
                OBJFrm.Loadwindow(True, Val(Me.cmbState.ItemData(Me.cmbState.SelectedIndex).ToString))
                OBJFrm.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtAliasName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAliasName.KeyDown
        Try
            ' Down arrow opens the ledger search, passing the alias text as the preset filter when
            ' the alias is not empty.
            If e.KeyCode = Keys.Down Then
                If Not txtAliasName.Text = "" Then
                    ShowSearch(Me, "Select LID,LName,LAliasName from tblLedger order by Lname", "LEDGER", 0L, txtAliasName.Text, "", Date.MinValue, Date.MinValue)
                Else
                    ShowSearch(Me, "Select LID,LName,LAliasName from tblLedger order by Lname", "LEDGER", 0L, "", "", Date.MinValue, Date.MinValue)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

	Private Sub txtIGSTPer_TextChanged(sender As Object, e As EventArgs) Handles txtIGSTPer.TextChanged
		Try
			' IGST is split equally into SGST and CGST. For example, 18 gives 9 and 9, and text
			' that Val cannot read gives 0 for both.
			txtSGSTPer.Text = (Val(txtIGSTPer.Text) / 2).ToString
			txtCGSTPer.Text = (Val(txtIGSTPer.Text) / 2).ToString
		Catch ex As Exception
			MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub
	Private Sub txtOpen_GotFocus(sender As Object, e As EventArgs) Handles txtOpen.GotFocus
		Try
			' The opening-balance breakdown panel appears only when cost centres are enabled, and
			' its rows load each time the field gets focus.
			If DCSApp.BlnCostCentre Then
				PANELOpeningBalance.Visible = True
				PANELOpeningBalance.BringToFront()
				Me.loadOpeningdetails()
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub

    Private Sub dgvOpening_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs)

    End Sub

    Private Sub dgvOpening_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
        ' A notification is raised only when the VchDate column is not typed as DateTime; other
        ' grid data errors are silent.
        If Me.dgvOpening.Columns("VchDate").ValueType.ToString <> "System.DateTime" Then
            Dim Notfy As New notifier
            Notfy.shownotification("Transaction", "Enter Correct Data")
        End If
    End Sub

    ''' <summary>
    ''' Sums every row's credit and debit as absolute values and shows the net. For example, debit
    ''' 500 and credit 200 gives "300  Dr" and sets cboDRCR to index 0. Equal totals show 0 and
    ''' leave cboDRCR unchanged.
    ''' </summary>
    Private Function CalcTotalOpenAmount() As Integer
        Dim j As Integer
        Try
            Dim DebitTotal As Double = 0
            Dim CreditTotal As Double = 0
            Me.lblTotalAmount.Text = 0
            ' Math.Abs makes a negative entry add to its own column rather than reduce it; blank
            ' cells count as 0 through Val.
            For j = 0 To dgvOpening.Rows.Count - 1
                CreditTotal = Val(CreditTotal) + Math.Abs(Val(dgvOpening.Rows(j).Cells("Credit").Value))
                DebitTotal = Val(DebitTotal) + Math.Abs(Val(dgvOpening.Rows(j).Cells("debit").Value))
            Next j

            If DebitTotal = CreditTotal Then
                Me.lblTotalAmount.Text = 0
            ElseIf DebitTotal > CreditTotal Then
                Me.lblTotalAmount.Text = Math.Abs(Val(DebitTotal) - Val(CreditTotal)) & "  Dr"
                Me.cboDRCR.SelectedIndex = 0
            Else
                Me.lblTotalAmount.Text = Math.Abs(Val(DebitTotal) - Val(CreditTotal)) & "  Cr"
                Me.cboDRCR.SelectedIndex = 1
            End If
        Catch ex As Exception
			MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
    End Function
    Private Sub cboHNSCODE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHNSCODE.SelectedIndexChanged
        On Error Resume Next
        ' The tax grid reloads only when the user is on the HNS combo, so changes made in code,
        ' such as SelectItem(-1), do not trigger it. On Error Resume Next means a failed step is
        ' skipped silently.
        If Me.ActiveControl Is Nothing OrElse Me.ActiveControl.Name <> cboHNSCODE.Name Then Exit Sub

        If cboHNSCODE.SelectedIndex < 0 Then Exit Sub
        Call loadtaxgrid()

    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Try
            PANELOpeningBalance.Visible = False
            ' A zero total sets the opening balance to 0 and the side to the first item (Dr).
            If Val(lblTotalAmount.Text) = 0 Then
                txtOpen.Text = Val(lblTotalAmount.Text)
                Me.cboDRCR.Text = Me.cboDRCR.Items(0)
            Else
                ' Splits on the two spaces that CalcTotalOpenAmount writes. For example, "300  Cr"
                ' becomes "300" and "Cr", so txtOpen gets 300 and the side becomes the second
                ' item.
                Dim strArr() As String = Split(lblTotalAmount.Text, "  ")
                txtOpen.Text = Val(strArr(0))
                If strArr(1) = "Cr" Then
                    Me.cboDRCR.Text = Me.cboDRCR.Items(1)
                Else
                    Me.cboDRCR.Text = Me.cboDRCR.Items(0)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnOkOpen_Click(sender As Object, e As EventArgs) Handles btnOkOpen.Click
        Try
            ' Recalculating first makes the label match the grid before BtnCancel_Click parses it
            ' into txtOpen and cboDRCR.
            CalcTotalOpenAmount()
            BtnCancel_Click(sender, e)
            txtOpen.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub dgvOpening_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOpening.CellClick
        Try
            Dim value As String = ""
            ' The current cell's value is read before the row check, so it can differ from the
            ' clicked cell when the two are not the same.
            value = dgvOpening.CurrentCell.Value
            ' Header clicks (-1) and the first row (index 0) are never processed by the steps
            ' below.
            If e.RowIndex <= 0 Then Exit Sub
            If value = Nothing And e.ColumnIndex = 0 And e.RowIndex > 0 Then
                loadOpeningdetails()
            End If
            ' A cell whose value is "Delete" removes its whole row when clicked.
            If value = "Delete" Then
                dgvOpening.Rows.RemoveAt(e.RowIndex)
            End If
            If e.ColumnIndex = 0 And Me.dgvOpening.Rows(e.RowIndex).Cells(0).Value <> Nothing Then
                ' The cost-centre ID is looked up by the name shown in the cell, with single
                ' quotes doubled for SQL, and kept in the cell's Tag.
                Me.dgvOpening.Rows(e.RowIndex).Cells(0).Tag = GetTableValue("tblCostCentre", "CCID", "where ccname='" & Replace(Me.dgvOpening.Rows(e.RowIndex).Cells(0).Value.ToString, "'", "''") & "'")

            End If
            If e.ColumnIndex = 1 And Me.dgvOpening.Rows(e.RowIndex).Cells(1).Value = Nothing Then
                ' An empty date cell defaults to the day before DCSApp.FyStartDate, in short-date
                ' format.
                Me.dgvOpening.Rows(e.RowIndex).Cells(1).Value = FormatDateTime(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), DateFormat.ShortDate)
            End If
            If e.ColumnIndex = 2 Then
                ' Debit (column 2) and credit (column 3) exclude each other. If the credit holds a
                ' nonzero amount, debit is locked and credit stays editable; otherwise debit opens
                ' and credit locks.
                If Me.dgvOpening.Rows(e.RowIndex).Cells(3).Value <> "" And Me.dgvOpening.Rows(e.RowIndex).Cells(3).Value <> Nothing And Val(Me.dgvOpening.Rows(e.RowIndex).Cells(3).Value) <> 0 Then
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = True
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = False
                Else
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = False
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = True
                End If
            End If
            If e.ColumnIndex = 3 Then
                ' Mirrors the rule above: a nonzero debit locks the credit column, and otherwise
                ' credit opens and debit locks.
                If Me.dgvOpening.Rows(e.RowIndex).Cells(2).Value <> "" And Me.dgvOpening.Rows(e.RowIndex).Cells(2).Value <> Nothing And Val(Me.dgvOpening.Rows(e.RowIndex).Cells(2).Value) <> 0 Then
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = True
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = False
                Else
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = False
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = True

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub dgvOpening_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOpening.CellEnter
        Try
            ' Cell entries caused by code while the grid is not the active control are ignored, so
            ' filling the grid does not run these defaults or totals.
            If Me.ActiveControl Is Nothing OrElse Not Me.ActiveControl.Name = Me.dgvOpening.Name Then Exit Sub
            If e.ColumnIndex = 1 And Me.dgvOpening.Rows(e.RowIndex).Cells(1).Value = Nothing Then
                Me.dgvOpening.Rows(e.RowIndex).Cells(1).Value = FormatDateTime(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), DateFormat.ShortDate)
            End If
            If e.ColumnIndex = 2 Then
                If Me.dgvOpening.Rows(e.RowIndex).Cells(3).Value <> "" And Me.dgvOpening.Rows(e.RowIndex).Cells(3).Value <> Nothing And Val(Me.dgvOpening.Rows(e.RowIndex).Cells(3).Value) <> 0 Then
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = True
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = False
                Else
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = False
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = True
                End If
            End If
            If e.ColumnIndex = 3 Then
                If Me.dgvOpening.Rows(e.RowIndex).Cells(2).Value <> "" And Me.dgvOpening.Rows(e.RowIndex).Cells(2).Value <> Nothing And Val(Me.dgvOpening.Rows(e.RowIndex).Cells(2).Value) <> 0 Then
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = True
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = False
                Else
                    Me.dgvOpening.Rows(e.RowIndex).Cells(3).ReadOnly = False
                    Me.dgvOpening.Rows(e.RowIndex).Cells(2).ReadOnly = True

                End If
            End If
            ' The total is recalculated on each cell entry, so the label tracks edits as the user
            ' moves through the grid.
            CalcTotalOpenAmount()
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

End Class
