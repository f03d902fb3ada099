' Handles the touch-entry form's keyboard shortcuts and load-time styling, and re-applies rates or
' tax to rows already in the item grid when the price list or tax mode changes. The form's shared
' state links them: mytrans flags, the grid dgvItem (row stock ID kept in column 1's Tag, rate in
' column 9) and txtNetAmount, whose non-zero value is treated as an in-progress entry that blocks
' or changes what the combo handlers do. After a handler changes grid rows, it calls CALCTOTAL so
' the totals follow the new values. SetMOPToButton keeps the payment combo and the five payment
' option buttons in step, and FormatSQL builds a decimal-formatting SQL fragment.
Imports System.Data.SqlClient
Imports InventoryBiz.PrintDocument
Imports InventoryBiz.mdlMain
Imports System.Web.Script.Serialization
Imports DCSCustomControls

Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps keys to form actions in one If/ElseIf chain, so each keypress runs at most one branch,
    ''' checked from the top down.
    ''' </summary>
    Private Sub frmTouchEntry_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        Try

            ' Ctrl+9 (main row or numpad) shows the batch-create button, then hides it again for
            ' parent voucher types 1, 3, 5, 14 and 18 (the same set the price-list handler
            ' re-rates), and opens the item batch view in either case.
            If (e.KeyCode = Keys.NumPad9 Or e.KeyCode = Keys.D9) And e.Control = True Then
                btnBatchCreate.Visible = True
                If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 3 Or mytrans.MParentVchTypeID = 5 Or mytrans.MParentVchTypeID = 14 Or mytrans.MParentVchTypeID = 18 Then
                    btnBatchCreate.Visible = False
                End If
                OpenItemBatch()
            ElseIf (e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.D0) And e.Control = True Then
                ' Ctrl+0 calls the offer button's handler directly, with a new placeholder sender
                ' and empty event args.
                Me.btnOffer_Click(New Object(), New EventArgs())
            ElseIf e.KeyCode = Keys.Escape Then
                ' Only the first three panels send focus back to txtSearch after they close; the
                ' others leave focus where it was.
                If panelSearchReturn.Visible = True Then
                    panelSearchReturn.Visible = False
                    txtSearch.Focus()
                ElseIf panelsearch.Visible = True Then
                    panelsearch.Visible = False
                    txtSearch.Focus()
                ElseIf panelPrintSettings.Visible = True Then
                    panelPrintSettings.Visible = False
                    txtSearch.Focus()
                ElseIf panelpartyprofile.Visible = True Then
                    panelpartyprofile.Visible = False

                ElseIf panelHold.Visible = True Then
                    panelHold.Visible = False
                ElseIf batchDisplay.Visible = True Then
                    batchDisplay.Visible = False
                Else
                    Me.btnClose_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                ' F12 moves to party search only when that box is both enabled and visible;
                ' otherwise the key does nothing.
                If txtpartySearch.Enabled = True And txtpartySearch.Visible = True Then
                    txtpartySearch.Focus()
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                txtSearch.Focus()
            ElseIf e.KeyCode = Keys.F5 Then
                ' F5 passes btnSave as the sender rather than the form, so the save handler sees
                ' the save button as its source.
                btnSave_Click(btnSave, e)

            ElseIf e.KeyCode = Keys.F6 Then
            ElseIf e.KeyCode = Keys.F8 Then
                btnRefresh_Click(sender, e)
            ElseIf e.KeyCode = Keys.F7 Then
                btnCancel_Click(sender, e)
            ElseIf e.KeyCode = Keys.A And e.Shift = True And e.Control = True Then
                If panelAccounts.Visible = False Then
                    panelAccounts.BringToFront()
                    panelAccounts.Visible = True
                Else
                    panelAccounts.SendToBack()
                    panelAccounts.Visible = False
                End If
            ElseIf e.KeyCode = Keys.Prior Then
                ' Page Up calls UPDOWNINVOICES with True and Page Down with False.
                UPDOWNINVOICES(True)
            ElseIf e.KeyCode = Keys.Next Then
                UPDOWNINVOICES(False)
            End If
        Catch ex As Exception
            ' Any exception from a shortcut action is shown in a message box instead of escaping
            ' the key event.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmTouchEntry_Load(sender As Object, e As System.EventArgs)
        Try
            ' Clears the ForceClose flag each time the form loads.
            mytrans.ForceClose = False
            Me.Icon = frmMDIParent.Icon
            Dim a As New WindowStyles
            a.changewindowColor(Me, TableLayoutPanel4)
            ' The grid panel gets a darker variant of the saved background colour, while the
            ' layout panel and both tab pages use the contrast colour.
            tlbgrid.BackColor = getdarkColor(My.Settings.MyBGColor)
            TableLayoutPanel4.BackColor = My.Settings.MyContrastColor
            tbpInvoice.BackColor = My.Settings.MyContrastColor
            tbpcalculation.BackColor = My.Settings.MyContrastColor
            cmbMOP.Font = New Font(My.Settings.FontName, Convert.ToSingle(12), FontStyle.Bold)
            cmbPriceList.Font = New Font(My.Settings.FontName, Convert.ToSingle(12), FontStyle.Bold)
            cmbStaff.Font = New Font(My.Settings.FontName, Convert.ToSingle(12), FontStyle.Bold)
            ' The keypad styling sits in its own Try, so a font or colour failure here shows a
            ' message and the rest of the load still runs.
            Try

                One.TextAlign = ContentAlignment.MiddleCenter
                One.BackColor = Color.MintCream
                two.TextAlign = ContentAlignment.MiddleCenter

                Three.TextAlign = ContentAlignment.MiddleCenter

                Four.TextAlign = ContentAlignment.MiddleCenter
                Five.TextAlign = ContentAlignment.MiddleCenter

                Six.TextAlign = ContentAlignment.MiddleCenter
                Seven.TextAlign = ContentAlignment.MiddleCenter

                Eight.TextAlign = ContentAlignment.MiddleCenter

                Nine.TextAlign = ContentAlignment.MiddleCenter

                Zero.TextAlign = ContentAlignment.MiddleCenter

                dot.TextAlign = ContentAlignment.MiddleCenter

                btnEnter.TextAlign = ContentAlignment.MiddleCenter
                Clear.TextAlign = ContentAlignment.MiddleCenter
                BackSpace.TextAlign = ContentAlignment.MiddleCenter

                two.BackColor = Color.MintCream

                Three.BackColor = Color.MintCream
                Four.BackColor = Color.MintCream
                Five.BackColor = Color.MintCream
                Six.BackColor = Color.MintCream
                Seven.BackColor = Color.MintCream
                Eight.BackColor = Color.MintCream
                Nine.BackColor = Color.MintCream
                Zero.BackColor = Color.MintCream
                dot.BackColor = Color.MintCream

                ' Keypad buttons use the configured font size plus 8; for example, a FontSize of
                ' 10 gives 18-point digits.
                One.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
                two.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                Three.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                Four.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
                Five.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                Six.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)
                Seven.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                Eight.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                Nine.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                Zero.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                dot.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

                btnEnter.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize + 8), FontStyle.Regular)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' On touch screens, both grids get 16-point text and rows at least 50 pixels high, so
            ' they are easier to tap.
            If DCSApp.blnTouchScreen = True Then
                dgvItem.Font = New Font(My.Settings.FontName, Convert.ToSingle(16), FontStyle.Regular)
                dgvItem.RowTemplate.MinimumHeight = 50


                dgvSubMenu.Font = New Font(My.Settings.FontName, Convert.ToSingle(16), FontStyle.Regular)
                dgvSubMenu.RowTemplate.MinimumHeight = 50

            End If

            ' The balance and return-amount labels take their point size from ctax, while the
            ' balance-after-return label is fixed at 14.
            lblBalance.Font = New Font(My.Settings.FontName, Convert.ToSingle(ctax), FontStyle.Bold)
            lblReturnAmount.Font = New Font(My.Settings.FontName, Convert.ToSingle(ctax), FontStyle.Bold)
            lblBalanceAfterReturn.Font = New Font(My.Settings.FontName, Convert.ToSingle(14), FontStyle.Bold)
            lblBalance.TextAlign = ContentAlignment.MiddleLeft
            txtNetAmount.Font = New Font(My.Settings.FontName, Convert.ToSingle(12), FontStyle.Bold)
            txtNetAmount.TextAlign = ContentAlignment.MiddleCenter
            txtNetAmount.BackColor = Color.Black
            txtNetAmount.ForeColor = Color.Turquoise
            ' The pole display is opened before the second screen, as part of the same load.
            OpenClosePOledisplay(True)
            ' The flag is set to True just before it is tested, so ShowSecondScreen("OPEN") runs
            ' on every load.
            mytrans.blnShowSecondScreen = True ' Set this according to your preference
            If mytrans.blnShowSecondScreen = True Then

                ShowSecondScreen("OPEN")
            End If
            ' The balloon tooltip stays 5 seconds, appears after 1 second and shows even when the
            ' form is not active.
            Dim toolTip1 As New ToolTip
            toolTip1.AutoPopDelay = 5000
            toolTip1.InitialDelay = 1000
            toolTip1.ReshowDelay = 5
            toolTip1.ShowAlways = True
            ' Assign the ToolTip to a control
            toolTip1.IsBalloon = True
            toolTip1.BackColor = Color.MediumTurquoise
            toolTip1.SetToolTip(txtSearch, "TYpe here to search Itemcode/batch, press down arrow to get item list")
            toolTip1.SetToolTip(txtpartySearch, "Enter Party Code and hit Enter Key to search. ")
            toolTip1.SetToolTip(txtpartySearch, "Enter Mobile Number and hit Enter Key to search. ")


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Re-rates every grid row from the chosen price list, then recomputes the totals.
    ''' </summary>
    Private Sub cmbPriceList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPriceList.SelectedIndexChanged
        ' With On Error Resume Next, a failing statement is skipped and the loop goes on, so a row
        ' whose lookup or assignment fails keeps its old rate.
        On Error Resume Next
        If mytrans.BLNAUTOCHANGERATEONPRICELIST = False Then Exit Sub
        ' Acts only when the combo itself has focus, so setting the selection from code while
        ' focus is elsewhere does not re-rate the grid.
        If Me.ActiveControl.Name <> cmbPriceList.Name Then Exit Sub
        ' A non-zero net amount stops the change with a balloon notice, and no rows are touched.
        If Val(txtNetAmount.Text) > 0 Then
            NotifyasBaloon("Price list change", "You are in the middle of a transaction. Please add the item to grid and try again ")
            Exit Sub

        End If
        Dim sqlSelectBatch As New sqlControl
        Dim ItemstockID As Integer
        For I As Integer = 0 To (dgvItem.RowCount - 1)
            ' Column 1's Tag holds the row's ItemStockID; rows whose Tag gives 0 are skipped.
            ItemstockID = Val(dgvItem(1, I).Tag)
            If ItemstockID > 0 Then
                ' Reads the five selling rates and the batch mode for that stock row, joined to
                ' its item master.
                sqlSelectBatch.Open("Select Srate1,Srate2,Srate3,Srate4,Srate5,pRATE,batchmode,ItemStockID from tblItemstock,TBLitemmaster where tblItemstock.itemID=TBLitemmaster.itemID and ItemStockID=" & Val(ItemstockID))
                Do Until sqlSelectBatch.eof
                    ' Only parent voucher types 1, 3, 5, 14 and 18 get new rates; rows under any
                    ' other type keep their current rate.
                    Select Case MParentVchTypeID
                        Case 1, 3, 5, 14, 18 'Sales order, sale, sales return, counter sale
                            ' Single-barcode board-rate batches take their rates from the newest
                            ' vwboardratenew row for the same BATCHUNIQUE with CCId 1, newest
                            ' first by invdate and then invid; a missing rate comes back as 0.
                            If sqlSelectBatch("batchmode") = "BoardRate Product Single Barcode" Then
                                Dim sqlB As New sqlControl
                                sqlB.Open(" Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as UPAC " & _
                                                                        ", isnull((Select top 1 mrp from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc )," & _
                                        "0) as MRP, isnull( (Select top 1 Srate1 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, " & _
                                        "pit.invid desc ),0) as SRATE1,  isnull((Select top 1 Srate2 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, " & _
                                        "pit.invid desc ),0) as SRATE2,   isnull((Select top 1 Srate3 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE   and pit.CCId = 1 order by pit.invdate desc, " & _
                                        "pit.invid desc ),0) as SRATE3,  isnull((Select top 1 SRATE4 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, " & _
                                        "pit.invid desc ),0) as SRATE4,  isnull((Select top 1 SRATE5 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, " & _
                                        "pit.invid desc),0) as SRATE5 from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId  where tblitemmaster.ActiveStatus = 1  and " & _
                                        "tblItemMaster.BatchMode like 'BoardRate Product%' AND tblItemStock.ItemStockID = " & ItemstockID)
                                ' If the item is inactive or its batch mode does not start with
                                ' BoardRate Product, the query returns no row and the grid rate is
                                ' left as it was.
                                If sqlB.eof = False Then
                                    ' The price list's item data, 1 to 5, picks Srate1 to Srate5
                                    ' into column 9; for example, item data 3 writes Srate3
                                    ' formatted with GBizAmt, and any other value leaves the cell
                                    ' unchanged.
                                    Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                        Case 1
                                            dgvItem.Item(9, I).Value = Format(Val(sqlB("Srate1")), DCSApp.GBizAmt)
                                        Case 2
                                            dgvItem.Item(9, I).Value = Format(Val(sqlB("Srate2")), DCSApp.GBizAmt)
                                        Case 3
                                            dgvItem.Item(9, I).Value = Format(Val(sqlB("Srate3")), DCSApp.GBizAmt)
                                        Case 4
                                            dgvItem.Item(9, I).Value = Format(Val(sqlB("Srate4")), DCSApp.GBizAmt)
                                        Case 5
                                            dgvItem.Item(9, I).Value = Format(Val(sqlB("Srate5")), DCSApp.GBizAmt)
                                    End Select
                                End If
                            Else
                                ' Other batch modes use the rate columns from the first query
                                ' directly.
                                Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                    Case 1
                                        dgvItem.Item(9, I).Value = Format(Val(sqlSelectBatch("Srate1")), DCSApp.GBizAmt)
                                    Case 2
                                        dgvItem.Item(9, I).Value = Format(Val(sqlSelectBatch("Srate2")), DCSApp.GBizAmt)
                                    Case 3
                                        dgvItem.Item(9, I).Value = Format(Val(sqlSelectBatch("Srate3")), DCSApp.GBizAmt)
                                    Case 4
                                        dgvItem.Item(9, I).Value = Format(Val(sqlSelectBatch("Srate4")), DCSApp.GBizAmt)
                                    Case 5
                                        dgvItem.Item(9, I).Value = Format(Val(sqlSelectBatch("Srate5")), DCSApp.GBizAmt)
                                End Select

                            End If
                        Case 2, 4, 6, 15
                        Case Else
                    End Select
                    sqlSelectBatch.MoveNext()
                Loop

            End If

        Next
        ' Totals are recomputed once, after all rows are re-rated.
        CALCTOTAL()
    End Sub

    ''' <summary>
    ''' Builds a SQL expression that gives NULL for a zero value and otherwise converts the field to
    ''' decimal(20, Gdecimal); for example, with field Qty and Gdecimal 2 it yields "case Qty when
    ''' 0.0 then null else convert(decimal(20,2), Qty) end".
    ''' </summary>
    Function FormatSQL(StrField As String)
        Dim intNum As Integer
        intNum = DCSApp.Gdecimal
        Return " case " & StrField & " when 0.0 then null else  convert(decimal(20," & intNum & "), " & StrField & ") end"
    End Function

    ''' <summary>
    ''' Resets all five payment option buttons (unchecked, no border) before marking one, so at most
    ''' one stays highlighted.
    ''' </summary>
    Private Sub SetMOPToButton(MOP As String)

        With optCounter
            .Checked = False

            .FlatAppearance.BorderSize = 0
            .FlatAppearance.CheckedBackColor = Color.LightGreen
            .FlatAppearance.BorderColor = Color.LightBlue
        End With
        With optCash
            .Checked = False
            .FlatAppearance.BorderSize = 0
            .FlatAppearance.CheckedBackColor = Color.LightGreen
            .FlatAppearance.BorderColor = Color.LightBlue
        End With
        With optCard
            .Checked = False
            .FlatAppearance.BorderSize = 0
            .FlatAppearance.CheckedBackColor = Color.LightGreen
            .FlatAppearance.BorderColor = Color.LightBlue
        End With
        With optMixed
            .Checked = False
            .FlatAppearance.BorderSize = 0

            .FlatAppearance.CheckedBackColor = Color.LightGreen
            .FlatAppearance.BorderColor = Color.LightBlue
        End With
        With OptCredit
            .Checked = False
            .FlatAppearance.BorderSize = 0
            .FlatAppearance.CheckedBackColor = Color.LightGreen
            .FlatAppearance.BorderColor = Color.LightBlue
        End With

        ' The match ignores case; CASH, CREDIT, CARD, MIXED and COUNTER set the combo to index 0
        ' to 4 and check the matching button with a 5-pixel border.
        Select Case MOP.ToUpper

            Case "CASH"
                cmbMOP.SelectedIndex = 0
                With optCash
                    .Checked = True
                    .FlatAppearance.BorderSize = 5
                    .FlatAppearance.BorderColor = Color.LightBlue
                End With
            Case "CREDIT"
                cmbMOP.SelectedIndex = 1
                With OptCredit
                    .Checked = True
                    .FlatAppearance.BorderSize = 5
                    .FlatAppearance.BorderColor = Color.LightBlue
                End With
            Case "CARD"
                cmbMOP.SelectedIndex = 2
                With optCard
                    .Checked = True
                    .FlatAppearance.BorderSize = 5
                    .FlatAppearance.BorderColor = Color.LightBlue
                End With
            Case "MIXED"
                cmbMOP.SelectedIndex = 3
                With optMixed
                    .Checked = True
                    .FlatAppearance.BorderSize = 5
                    .FlatAppearance.BorderColor = Color.LightBlue

                End With
            Case "COUNTER"
                cmbMOP.SelectedIndex = 4
                With optCounter
                    .Checked = True
                    .FlatAppearance.BorderSize = 5
                    .FlatAppearance.BorderColor = Color.LightBlue
                End With
        End Select
    End Sub

    Private Sub cmbTaxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTaxMode.SelectedIndexChanged
        ' As with the price list, errors are skipped line by line, and only a change made while
        ' the combo has focus is acted on.
        On Error Resume Next

        If Me.ActiveControl.Name <> cmbTaxMode.Name Then Exit Sub

        ' While a bill has a non-zero net amount, the pending item search and name, with their
        ' Tags, are cleared and a notice shown; grid rows keep their current tax.
        If Val(txtNetAmount.Text) > 0 Then


            txtSearch.Text = ""
            txtSearch.Tag = ""
            txtItemName.Text = ""
            txtItemName.Tag = ""
            NotifyIcon("Tax Change ", "You are in the middle of a transaction. Clearing the item and changing tax percentage ", 5000)

        Else
            Dim sqlSelectBatch As New sqlControl
            ' With no amount pending, each row gets its tax rate set again in turn, and totals are
            ' recomputed once at the end.
            For I As Integer = 0 To (dgvItem.RowCount - 1)
                SetTaxRateForItem(I)

            Next
            CALCTOTAL()

        End If

    End Sub

End Class
