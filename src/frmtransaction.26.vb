' Runs the extra-charges (landing cost) panel of the transaction form and the persistence of its
' grid rows. The dgvExtraCharges event handlers resolve typed supplier and expense ledger names to
' ledger IDs kept in cell Tags. They also keep each row's Total equal to Taxable plus Tax and
' re-sum the grid into txtECtax, txtECtaxable and txtECtotal through extracostgrid. That total is
' copied into txtCostAllocation, whose TextChanged handler mirrors it onto btnLandingCost.
' InsertDeleteExtraCosts loads, deletes or inserts tblExtraCharges rows for a voucher type and
' invoice, reading the same cell Tags. The file also holds keypress filters, an item-name splitter
' and the header shrink toggle.
Imports BarcodeFree
Imports Tulpep.NotificationWindow
Imports System.Windows
Imports QRCoder
Imports MessagingToolkit.Barcode
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the panel centred on the form and refills the ledger autocomplete sources each time it
    ''' is shown.
    ''' </summary>
    Private Sub btnLandingCost_Click(sender As System.Object, e As System.EventArgs) Handles btnLandingCost.Click
        panelExtraCharges.Show()
        panelExtraCharges.BringToFront()
        panelExtraCharges.BackColor = My.Settings.MyBGColor

        ' The panel is 400 pixels narrower than the form and centred; a 1200-wide form gives a
        ' width of 800 and a Left of (1200-800)/2 = 200.
        panelExtraCharges.Width = Me.Width - 400
        panelExtraCharges.Left = (Me.Width - panelExtraCharges.Width) / 2
        panelExtraCharges.Top = (Me.Height - panelExtraCharges.Height) / 2
        lblEcCharges.Font = New Drawing.Font(My.Settings.FontName, Convert.ToSingle(16), Drawing.FontStyle.Regular)
        lblEcCharges.BackColor = My.Settings.MyContrastColor
        ' Ledgers in account group 11 supply the supplier-name suggestions and those in group 9
        ' the expense-ledger ones. The names are appended to the collections; nothing here clears
        ' them first.
        addAutocomplete(MACSCSupplierName, " Select dbo.tblLedger.LName FROM            dbo.tblLedger INNER JOIN dbo.tblAccountGroup ON dbo.tblLedger.AccountGroupID = dbo.tblAccountGroup.AccountGroupID WHERE(dbo.tblAccountGroup.AccountGroupID = 11) Order by dbo.tblLedger.LName")
        addAutocomplete(MACSCExpenseLedger, " Select dbo.tblLedger.LName FROM            dbo.tblLedger INNER JOIN dbo.tblAccountGroup ON dbo.tblLedger.AccountGroupID = dbo.tblAccountGroup.AccountGroupID WHERE(dbo.tblAccountGroup.AccountGroupID = 9) Order by dbo.tblLedger.LName")
        ' Autosizing is switched off so the fixed pixel widths below hold. These widths assume the
        ' grid has at least nine columns.
        dgvExtraCharges.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgvExtraCharges.Columns.Item(0).Width = 200
        dgvExtraCharges.Columns.Item(1).Width = 210
        dgvExtraCharges.Columns.Item(2).Width = 90
        dgvExtraCharges.Columns.Item(3).Width = 90
        dgvExtraCharges.Columns.Item(4).Width = 90
        dgvExtraCharges.Columns.Item(5).Width = 90
        dgvExtraCharges.Columns.Item(6).Width = 90
        dgvExtraCharges.Columns.Item(7).Width = 90
        dgvExtraCharges.Columns.Item(8).Width = 190

    End Sub
    ''' <summary>
    ''' Appends the first column of every row returned by Sql to col, walking the sqlControl cursor
    ''' until eof.
    ''' </summary>
    Sub addAutocomplete(ByVal col As System.Windows.Forms.AutoCompleteStringCollection, ByVal Sql As String)

        Dim cnt As New sqlControl
        cnt.Open(Sql)
        Do While Not cnt.eof

            col.Add(cnt.fields(0))
            cnt.MoveNext()
        Loop

    End Sub
    ''' <summary>
    ''' A cell showing "Yes" pops up its Tag, and a cell showing "X" offers to delete its row. A
    ''' DBNull cell is turned into 0 so later Val calls see a number.
    ''' </summary>
    Private Sub dgvExtraCharges_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtraCharges.CellClick
        Dim n As String = ""

        If Not IsDBNull(dgvExtraCharges.CurrentCell.Value) Then
            n = dgvExtraCharges.CurrentCell.Value
        Else
            dgvExtraCharges.CurrentCell.Value = 0
        End If


        If n = "Yes" Then


            MsgBox(dgvExtraCharges.CurrentCell.Tag)


        End If
        If n = "X" Then


            ' Header clicks arrive with RowIndex -1 and must not reach Rows.RemoveAt.
            If e.RowIndex < 0 Then Exit Sub

            ' DefaultButton2 makes No the default, so pressing Enter at the prompt keeps the row.
            ' Column 1 supplies the name shown in the question.
            If MsgBox("Do you want to remove this item '" & dgvExtraCharges.Item(1, e.RowIndex).Value & "'", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                dgvExtraCharges.Rows.RemoveAt(e.RowIndex)
                ' After a removal the panel totals are rebuilt first, then CALCTOTAL(False) picks
                ' up the new cost allocation.
                extracostgrid()
                CALCTOTAL(False)
                txtSearch.Focus()
            End If
        End If

    End Sub
    Private Sub dgvExtraCharges_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtraCharges.CellEndEdit
    End Sub


    ''' <summary>
    ''' Resolves the name in column 0 or 1 to its LID by alias and keeps that ID in the cell Tag,
    ''' which InsertDeleteExtraCosts later reads. An unknown name is blanked and its Tag set to 0,
    ''' so that row is skipped on save. Other columns do nothing, and any exception, such as a
    ''' header-row index, is swallowed.
    ''' </summary>
    Private Sub dgvExtraCharges_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtraCharges.CellEnter

        Try
            If dgvExtraCharges(e.ColumnIndex, e.RowIndex).Value Is Nothing Then Exit Sub

            Dim ctrt As String = ""
            Select Case e.ColumnIndex
                Case 0
                    ctrt = "Select LID from tblLedger where LaliasNAme='" & dgvExtraCharges(e.ColumnIndex, e.RowIndex).Value.ToString.Replace("'", "''") & "'"
                Case 1
                    ctrt = "Select LID from tblLedger where LaliasNAme='" & dgvExtraCharges(e.ColumnIndex, e.RowIndex).Value.ToString.Replace("'", "''") & "'"
            End Select


            If ctrt <> "" Then


                Dim crt As New sqlControl
                crt.Open(ctrt)
                If Not crt.eof Then
                    dgvExtraCharges(e.ColumnIndex, e.RowIndex).Tag = Val(crt("LID"))
                Else
                    dgvExtraCharges(e.ColumnIndex, e.RowIndex).Value = ""
                    dgvExtraCharges(e.ColumnIndex, e.RowIndex).Tag = 0
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' After Taxable or Tax is validated, missing values become 0 and Total is rebuilt as their
    ''' sum. For example, Taxable 100 and Tax 5 give Total 105, formatted with dcsApp.GBizAmt, and
    ''' then the panel totals are re-summed.
    ''' </summary>
    Private Sub dgvExtraCharges_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtraCharges.CellValidated

        If dgvExtraCharges(e.ColumnIndex, e.RowIndex).Value Is Nothing Then Exit Sub
        ' Re-running the ledger lookup here keeps the name columns' Tags in step even when the
        ' edit did not go through CellEnter.
        dgvExtraCharges_CellEnter(sender, e)
        Select Case e.ColumnIndex
            Case (Val(dgvExtraCharges.Columns.Item("Taxable").Index)), (Val(dgvExtraCharges.Columns.Item("Tax").Index))
                If dgvExtraCharges(dgvExtraCharges.Columns.Item("Taxable").Index, e.RowIndex).Value Is Nothing Then dgvExtraCharges(dgvExtraCharges.Columns.Item("Taxable").Index, e.RowIndex).Value = 0
                If dgvExtraCharges(dgvExtraCharges.Columns.Item("Tax").Index, e.RowIndex).Value Is Nothing Then dgvExtraCharges(dgvExtraCharges.Columns.Item("Tax").Index, e.RowIndex).Value = 0
                dgvExtraCharges(dgvExtraCharges.Columns.Item("Total").Index, e.RowIndex).Value = Format(Val(dgvExtraCharges(dgvExtraCharges.Columns.Item("Tax").Index, e.RowIndex).Value) + Val(dgvExtraCharges(dgvExtraCharges.Columns.Item("Taxable").Index, e.RowIndex).Value), dcsApp.GBizAmt)

                extracostgrid()
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Recomputes the three panel totals from scratch by resetting them to "0" and adding each
    ''' row's Tax, Taxable and Total. Each running value is re-formatted after every addition.
    ''' </summary>
    Private Sub extracostgrid()
        Try

            txtECtax.Text = "0"
            txtECtaxable.Text = "0"
            txtECtotal.Text = "0"
            Dim i As Integer = 0
            For i = 0 To dgvExtraCharges.Rows.Count - 1

                txtECtax.Text = Format(Val(txtECtax.Text) + Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Tax").Index, i).Value), dcsApp.GBizAmt)
                txtECtaxable.Text = Format(Val(txtECtaxable.Text) + Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Taxable").Index, i).Value), dcsApp.GBizAmt)
                txtECtotal.Text = Format(Val(txtECtotal.Text) + Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Total").Index, i).Value), dcsApp.GBizAmt)

            Next
            ' Setting txtCostAllocation raises its TextChanged handler, which updates the caption
            ' and Tag of btnLandingCost.
            txtCostAllocation.Text = txtECtotal.Text

        Catch ex As Exception
            MsgBox(ex.Message + " EC GRID CALC")

        End Try
    End Sub
    ''' <summary>
    ''' Numeric-with-decimal filter. A second "." is refused once the box already contains one, so
    ''' typing "." into "12." is swallowed while "12" becomes "12.".
    ''' </summary>
    Private Sub TextBox_keyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim K As TextBox = CType(sender, TextBox)
        ' Allow "0" through to "9", a single "." and the back key


        If (InStr("1234567890.", e.KeyChar) = 0 And Asc(e.KeyChar) <> Windows.Forms.Keys.Back) Or (e.KeyChar = ".") And InStr(K.Text, ".") > 0 Then

            ' remove invalid text
            e.KeyChar = Chr(0)
            ' set indicator to show event has been handled
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Whole-number filter that accepts only digits and backspace.
    ''' </summary>
    Private Sub TextBox_keyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim K As TextBox = CType(sender, TextBox)
        ' Allow "0" through to "9" and the back key


        If (InStr("1234567890", e.KeyChar) = 0 And Asc(e.KeyChar) <> Windows.Forms.Keys.Back) Then

            ' remove invalid text
            e.KeyChar = Chr(0)
            ' set indicator to show event has been handled
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Rejects digits and the listed symbols and lets letters, spaces and any other characters
    ''' through.
    ''' </summary>
    Private Sub TextBox_keyPress2(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Block digits and symbols


        If InStr("1234567890!@#$%^&*()_+=-", e.KeyChar) > 0 Then

            ' remove invalid text
            e.KeyChar = Chr(0)
            ' set indicator to show event has been handled
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Configures the shared editing TextBox for whichever column is being edited. Ledger columns
    ''' get their autocomplete lists, Taxable and Tax get the decimal keypress filter, and VatType
    ''' gets suggestions that depend on the tax mode.
    ''' </summary>
    Private Sub dgvExtraCharges_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvExtraCharges.EditingControlShowing
        Dim Colheader As String = dgvExtraCharges.Columns(dgvExtraCharges.CurrentCell.ColumnIndex).HeaderText
        ' The grid reuses one editing TextBox across cells. Detaching the filter first stops it
        ' from staying on text columns and from being attached twice on numeric ones.
        RemoveHandler DirectCast(e.Control, TextBox).KeyPress, New KeyPressEventHandler(AddressOf TextBox_keyPress)
        Dim autoText As TextBox = TryCast(e.Control, TextBox)

        If Not autoText Is Nothing Then

            autoText.AutoCompleteMode = AutoCompleteMode.Suggest
            autoText.AutoCompleteSource = AutoCompleteSource.CustomSource
            If Colheader.Equals("ExpenseLedger") Then
                autoText.AutoCompleteCustomSource = MACSCExpenseLedger
            ElseIf Colheader.Equals("SupplierName") Then
                autoText.AutoCompleteCustomSource = MACSCSupplierName
            ElseIf Colheader.Equals("Taxable") Then
                AddHandler DirectCast(e.Control, TextBox).KeyPress, New KeyPressEventHandler(AddressOf TextBox_keyPress)
            ElseIf Colheader.Equals("Tax") Then
                AddHandler DirectCast(e.Control, TextBox).KeyPress, New KeyPressEventHandler(AddressOf TextBox_keyPress)
            ElseIf Colheader.Equals("VatType") Then
                ' Tax mode 0 offers only "NONE", mode 1 adds "VAT" and mode 2 adds "GST" and
                ' "Reverce Charge". Any other mode leaves the list empty. The text chosen here is
                ' saved as TaxMode.
                Dim src As New AutoCompleteStringCollection()
                If dcsApp.IntTaxmodeNONEVATGST = 0 Then
                    src.Add("NONE")
                ElseIf dcsApp.IntTaxmodeNONEVATGST = 1 Then
                    src.Add("VAT")
                    src.Add("NONE")
                ElseIf dcsApp.IntTaxmodeNONEVATGST = 2 Then
                    src.Add("GST")
                    src.Add("Reverce Charge")
                    src.Add("NONE")
                End If

                autoText.AutoCompleteCustomSource = src
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enter moves one cell to the right instead of down. On the last column it wraps to column 0
    ''' of the next row, and on the last row's last column it stays put. With 9 columns, Enter on
    ''' column 8 of row 2 moves to column 0 of row 3.
    ''' </summary>
    Private Sub dgvExtraCharges_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvExtraCharges.KeyDown
        'Control the cursor when Keys.Enter is pressed.
        If e.KeyCode = Keys.Enter Then
            Dim ColCount As Integer = dgvExtraCharges.ColumnCount
            Dim RowCount As Integer = dgvExtraCharges.RowCount
            Dim currCell As DataGridViewCell = dgvExtraCharges.CurrentCell
            If (currCell.ColumnIndex = ColCount - 1) Then
                If (currCell.RowIndex < RowCount - 1) Then
                    dgvExtraCharges.CurrentCell = dgvExtraCharges(0, currCell.RowIndex + 1)
                End If
            Else
                dgvExtraCharges.CurrentCell = dgvExtraCharges(currCell.ColumnIndex + 1, currCell.RowIndex)
            End If
            ' Marking the key handled stops the grid's default Enter behaviour of moving down a
            ' row.
            e.Handled = True
        End If
    End Sub


    Private Sub dgvExtraCharges_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvExtraCharges.RowsAdded

        Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Closes the panel. Moving the current cell to the first column of the last row ends any edit
    ''' in progress, so the typed value is validated before CALCTOTAL runs.
    ''' </summary>
    Private Sub Button1_Click_2(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        dgvExtraCharges.CurrentCell = dgvExtraCharges(0, dgvExtraCharges.Rows.Count - 1)
        dgvExtraCharges.CurrentCell.Value = ""
        Dim intRowCount As Integer = 0
        intRowCount = dgvExtraCharges.Rows.Count - 1
        Dim k As Integer = 0
        For k = 0 To intRowCount

            If Val(dgvExtraCharges(dgvExtraCharges.Columns.Item("Total").Index, k).Value) = 0 Then
            End If
            If Val(dgvExtraCharges(dgvExtraCharges.Columns.Item("SupplierName").Index, k).Tag) = 0 Then
            End If
            If Val(dgvExtraCharges(dgvExtraCharges.Columns.Item("ExpenseLedger").Index, k).Tag) = 0 Then
            End If

        Next
        panelExtraCharges.Visible = False
        CALCTOTAL(False)
    End Sub
    ''' <summary>
    ''' The button Tag carries the allocated amount and the caption shows it, for example "Extra
    ''' Charges : 105.00".
    ''' </summary>
    Private Sub txtCostAllocation_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCostAllocation.TextChanged
        btnLandingCost.Tag = txtCostAllocation.Text
        btnLandingCost.Text = "Extra Charges : " & btnLandingCost.Tag
    End Sub
    ''' <summary>
    ''' Works in three modes. With blnLoadGrid it fills the grid for InvID and the current voucher
    ''' type. Otherwise, with Blndelete, it deletes those saved rows, and with neither it inserts
    ''' the grid rows. Inserting only adds rows, so replacing saved charges needs the delete call
    ''' first. Every exception is swallowed.
    ''' </summary>
    Private Sub InsertDeleteExtraCosts(ByVal Blndelete As Boolean, ByRef InvID As Long, ByVal blnLoadGrid As Boolean)
        Try
            Dim cnt As New sqlControl
            If blnLoadGrid = True Then
                Dim cnt1 As New sqlControl
                ' tblLedger is joined twice: CrLID gives the supplier alias and DrLID gives the
                ' expense ledger alias. Both IDs are also selected so they can be stored as cell
                ' Tags.
                Dim str As String = " SELECT    DrLID,CrLID,     dbo.tblExtraCharges.ECID, tblLedger_1.LAliasName AS SupplierName, dbo.tblLedger.LAliasName AS ExpenseLedger, dbo.tblExtraCharges.RefNo, dbo.tblExtraCharges.DocumentNo, dbo.tblExtraCharges.TaxMode, dbo.tblExtraCharges.Taxable, dbo.tblExtraCharges.Tax, dbo.tblExtraCharges.Total FROM            dbo.tblExtraCharges INNER JOIN  dbo.tblLedger AS tblLedger_1 ON dbo.tblExtraCharges.CrLID = tblLedger_1.LID INNER JOIN dbo.tblLedger ON dbo.tblExtraCharges.DrLID = dbo.tblLedger.LID WHERE        (dbo.tblExtraCharges.InvID = " & InvID & ") AND (dbo.tblExtraCharges.vchTypeID =" & mytrans.MVchTypeID & ")"
                cnt1.Open(str)

                Dim dgvGrid As DataGridView = dgvExtraCharges
                dgvExtraCharges.Rows.Clear()
                txtECtax.Text = "0"
                txtECtaxable.Text = "0"
                txtECtotal.Text = "0"

                With dgvGrid
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    ' Adding rows is turned off while loading so Rows.Add appends at the end.
                    ' Otherwise the new-row placeholder would sit last and RowCount - 1 would
                    ' address it instead of the row just added.
                    .AllowUserToAddRows = False

                    Do While Not cnt1.eof
                        dgvExtraCharges.Rows.Add()
                        .Item(.Columns.Item("SupplierName").Index, dgvExtraCharges.RowCount - 1).Value = cnt1("supplierName")
                        ' Storing the IDs in the Tags lets a reloaded grid be saved again without
                        ' re-running the name lookups.
                        .Item(.Columns.Item("SupplierName").Index, .RowCount - 1).Tag = cnt1("CrLID")

                        .Item(.Columns.Item("ExpenseLedger").Index, .RowCount - 1).Value = cnt1("ExpenseLedger")
                        .Item(.Columns.Item("ExpenseLedger").Index, .RowCount - 1).Tag = cnt1("DrLID")
                        .Item(.Columns.Item("DocumentNo").Index, .RowCount - 1).Value = cnt1("DocumentNo")
                        .Item(.Columns.Item("RefNo").Index, .RowCount - 1).Value = cnt1("RefNo")
                        .Item(.Columns.Item("VatType").Index, .RowCount - 1).Value = cnt1("TaxMode")

                        .Item(.Columns.Item("Taxable").Index, .RowCount - 1).Value = Format(Val(cnt1("Taxable")), dcsApp.GBizAmt)
                        .Item(.Columns.Item("Tax").Index, .RowCount - 1).Value = Format(Val(cnt1("Tax")), dcsApp.GBizAmt)
                        .Item(.Columns.Item("Total").Index, .RowCount - 1).Value = Format(Val(cnt1("Total")), dcsApp.GBizAmt)
                        txtECtax.Text = Format(Val(txtECtax.Text) + Val(dgvGrid.Item(dgvGrid.Columns("Tax").Index, dgvGrid.RowCount - 1).Value), dcsApp.GBizAmt)
                        txtECtaxable.Text = Format(Val(txtECtaxable.Text) + Val(dgvGrid.Item(dgvGrid.Columns("Taxable").Index, dgvGrid.RowCount - 1).Value), dcsApp.GBizAmt)
                        txtECtotal.Text = Format(Val(txtECtotal.Text) + Val(dgvGrid.Item(dgvGrid.Columns("Total").Index, dgvGrid.RowCount - 1).Value), dcsApp.GBizAmt)


                        cnt1.MoveNext()
                    Loop
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    ' The new-row placeholder is restored once loading ends so the user can type
                    ' further charges.
                    .AllowUserToAddRows = True
                End With
            Else
                If Blndelete = True Then
                    cnt.Execute(" delete from tblExtraCharges where  vchTypeID=" & mytrans.MVchTypeID & "and InvID=" & InvID)
                Else
                    ' Nothing is inserted when the panel total is zero or negative.
                    If Val(txtECtotal.Text) <= 0 Then Exit Sub
                    Dim Taxable As Double = 0
                    Dim Tax As Double = 0
                    Dim total As Double = 0
                    Dim supID As Integer = 0
                    Dim exledID As Integer = 0
                    Dim stdocno As String = ""
                    Dim strefno As String = ""
                    Dim strtaxmode As String = ""
                    ' Null DocumentNo, RefNo and VatType cells become empty strings, and single
                    ' quotes are doubled before being placed in the SQL text.
                    For i As Integer = 0 To dgvExtraCharges.Rows.Count - 1
                        Tax = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Tax").Index, i).Value)
                        Taxable = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Taxable").Index, i).Value)
                        total = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Total").Index, i).Value)
                        supID = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("SupplierName").Index, i).Tag)
                        exledID = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("ExpenseLedger").Index, i).Tag)
                        stdocno = dgvExtraCharges.Item(dgvExtraCharges.Columns("DocumentNo").Index, i).Value
                        strefno = dgvExtraCharges.Item(dgvExtraCharges.Columns("RefNo").Index, i).Value
                        strtaxmode = dgvExtraCharges.Item(dgvExtraCharges.Columns("VatType").Index, i).Value
                        If stdocno Is Nothing Then stdocno = ""
                        If strefno Is Nothing Then strefno = ""
                        If strtaxmode Is Nothing Then strtaxmode = ""

                        ' A row is saved only when both ledger Tags were resolved to positive IDs
                        ' and its Total is above zero. Rows blanked by the lookup or left at 0 are
                        ' dropped.
                        If supID > 0 And exledID > 0 And total > 0 Then
                            ' The invoice ID written here comes from txtVchNo.Tag, not from the
                            ' InvID argument. The cost centre comes from the selected entry of
                            ' cmbCostCentre.
                            cnt.Execute(" INSERT INTO [dbo].[tblExtraCharges]           ([vchTypeID]           ,[CCID]           ,[InvID]           ,[CrLID]           ,[DrLID]           ,[DocumentNo]           ,[RefNo]           ,[TaxMode]           ,[Taxable]           ,[Tax]           ,[Total])        Values           ( " & mytrans.MVchTypeID & "," & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "," & Val(txtVchNo.Tag) & "," & supID & "," & exledID & ",'" & stdocno.Replace("'", "''") & "','" & strefno.Replace("'", "''") & "','" & strtaxmode.Replace("'", "''") & "'," & Taxable & "," & Tax & "," & total & ")")
                        End If
                    Next
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvExtraCharges_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtraCharges.CellContentClick

    End Sub

    Private Sub dgvExtraCharges_CellToolTipTextNeeded(sender As Object, e As System.Windows.Forms.DataGridViewCellToolTipTextNeededEventArgs) Handles dgvExtraCharges.CellToolTipTextNeeded
    End Sub

    ''' <summary>
    ''' Leaving a cell re-runs the ledger lookup so its Tag matches the text left behind.
    ''' </summary>
    Private Sub dgvExtraCharges_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtraCharges.CellLeave

        dgvExtraCharges_CellEnter(sender, e)
    End Sub

    ''' <summary>
    ''' Any value change, including the ones made by code, also refreshes the Tag through the same
    ''' lookup.
    ''' </summary>
    Private Sub dgvExtraCharges_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExtraCharges.CellValueChanged

        dgvExtraCharges_CellEnter(sender, e)
    End Sub

    Private Sub DGVItem_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellContentClick

    End Sub
    ''' <summary>
    ''' Cuts Itemname into pieces of IntChars characters, trims each one and puts "£" in front of
    ''' it. For example, "ABCDEFGHIJ" with 4 has remainder 10 Mod 4 = 2, so it loops 10\4+1 = 3
    ''' times and gives "£ABCD£EFGH£IJ". A name no longer than IntChars, or an IntChars of 0, is
    ''' returned unchanged with no marker.
    ''' </summary>
    Private Function GetItemNameSplit(ByVal Itemname As String, ByVal IntChars As Integer)
        On Error GoTo L0
        Dim strItem As String = ""
        Dim lngRemainder As Long = 0
        Dim IntLoopCount As Integer
        If IntChars = 0 Then
            GetItemNameSplit = Itemname
            Exit Function
        Else
            If IntChars < Len(Itemname) Then
                lngRemainder = Len(Itemname) Mod IntChars
            End If
            ' Any leftover characters add exactly one extra chunk, whatever the size of the
            ' remainder.
            If lngRemainder > 0 Then lngRemainder = 1
            Dim pos As Long = 1
            If IntChars <> 0 Then
                If Len(Itemname) > IntChars Then
                    For IntLoopCount = 1 To Len(Itemname) \ IntChars + lngRemainder
                        strItem = strItem & "£" & Trim(Mid(Itemname, pos, IntChars))
                        pos = (IntLoopCount * IntChars) + 1
                    Next
                Else
                    strItem = Itemname
                End If
            Else
                strItem = Replace(Itemname, ",", "£")
            End If
        End If
        GetItemNameSplit = strItem
        Exit Function

L0:
        ' Errors show a warning box and Resume Next carries on with the following statement.
        MsgBox(Err.Description, 48)
        Resume Next


    End Function
    Private Sub txtRefNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefNo.TextChanged
    End Sub
    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs)
        tlpStaff.Visible = False
        tlpEffectiveDate.Visible = False
        tlpEffectiveDateBS.Visible = False
    End Sub
    ''' <summary>
    ''' Cycles the height of the top row of tlpmaintable through 60, 109 and 158 pixels in turn.
    ''' Each step passes the mode number just applied (1, 2 or 3) to AppSettingsManage under a key
    ''' for this voucher type. mintshrinkMode is then left holding the next step. A mode outside 1
    ''' to 3 changes nothing but the re-layout.
    ''' </summary>
    Private Sub btnShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShrink.Click
        Select Case mintshrinkMode
            Case 1
                tlpmaintable.RowStyles.Item(0).Height = 60
                tlpmaintable.RowStyles.Item(0).SizeType = SizeType.Absolute
                AppSettingsManage("SalesShrinkMode" & mytrans.MVchTypeID, True, mintshrinkMode)
                mintshrinkMode = 2
            Case 2

                tlpmaintable.RowStyles.Item(0).SizeType = SizeType.Absolute
                tlpmaintable.RowStyles.Item(0).Height = 109
                AppSettingsManage("SalesShrinkMode" & mytrans.MVchTypeID, True, mintshrinkMode)
                mintshrinkMode = 3
            Case 3
                tlpmaintable.RowStyles.Item(0).SizeType = SizeType.Absolute
                tlpmaintable.RowStyles.Item(0).Height = 158
                AppSettingsManage("SalesShrinkMode" & mytrans.MVchTypeID, True, mintshrinkMode)
                mintshrinkMode = 1

        End Select
        ' The form's resize handler is called directly so the other controls are laid out again
        ' for the new header height.
        frmtransaction_Resize(Nothing, Nothing)
    End Sub

End Class
