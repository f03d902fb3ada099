' Loads a saved voucher into the form for editing, or clears the form for a new entry. It also
' styles the item grid when the window handle is created, refreshes the screen in new mode, and
' may launch an external payment gateway program. LoadWindow first reads one header row from the
' table named in StrMastertableName, then that voucher's line rows from tblAccVoucherItem. It
' fills the header controls, the summary grid dgv and the line grid DGVItem, and finally calls
' CALCTOTAL. Several members share state through the mode fields, mytrans and lblBalance:
' btnRefresh_Click relies on mblnEditMode and lblBalance as set here, and PaymentForICICI reads
' the voucher id that LoadWindow puts in txtVchNo.Tag.
Imports System.Data.OleDb
Imports BarcodeFree
Imports InventoryBiz.mdlMain
Imports BSDateLibrary
Imports DCSCustomControls


Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True in new mode, or in edit mode once the header row for refID is found. It returns
    ''' False when that row is missing (it jumps to fExit) or when any exception is caught.
    ''' </summary>
    Public Function LoadWindow(VchType As String, blnedit As Boolean, Optional refID As Long = -1, Optional AdnlRefNO As String = "", Optional blnSupressUserPermission As Boolean = False, Optional VchtypeID As Long = 1, Optional ParentVchTypeID As Long = 1, Optional LedgerID As Integer = -1, Optional blnNoStartTrans As Boolean = False) As Boolean
        Try
            ' Spaces are stripped from the type name, so "Cash Receipt" is stored as
            ' "CashReceipt".
            MVchType = Replace(VchType, " ", "")
            MVchTypeID = VchtypeID
            MParentVchTypeID = ParentVchTypeID

            mblnEditMode = blnedit
            mDataField = 0
            If Not blnSupressUserPermission Then
            End If
            ' The voucher date picker is enabled only when the user holds the DateChange
            ' permission, looked up under a key made of the type id followed by "Key".
            dtpVchDate.Enabled = CheckUserPermission(UserActivity.DateChange, MVchTypeID & "Key", False, "")
            mblnNoStartTrans = blnNoStartTrans
            ' The result defaults to False so that the GoTo fExit path returns failure without
            ' setting it again.
            LoadWindow = False
            btnDelete.Enabled = False
            btnCancel.Enabled = False
            panelsearch.Visible = False
            panelPrintSettings.Visible = False

            ' When blnVSDate is 1, the BsDatePicker controls replace the standard cheque date
            ' picker and its label, and the ledger selector and extra layout panels are shown.
            If DCSApp.blnVSDate = 1 Then
                bsDatePicker1.Visible = True
                TableLayoutPanelDCS5.Visible = True
                TableLayoutPanelDCSChkBS.Visible = True
                TableLayoutPanelDCS11.Visible = False
                TableLayoutPanelDCS5.Visible = True
                TableLayoutPanelDCS1.Visible = True
                cmbLedger.Visible = True
                tlpLedger.Visible = True
                BsDatePicker2.Visible = True
                LabelDCS4.Visible = True
                dtpChequedate.Visible = False
                LabelDCS11.Visible = False
            Else
                BsDatePicker2.Visible = False
                dtpChequedate.Visible = True
                LabelDCS11.Visible = True
                LabelDCS4.Visible = False
                TableLayoutPanelDCSChkBS.Visible = False
                TableLayoutPanelDCS11.Visible = True
                TableLayoutPanelDCS5.Visible = False
                TableLayoutPanelDCS1.Visible = True
            End If


            Dim sqlCon As New sqlControl
            ' In edit mode the form is cleared first, then every field is refilled from the
            ' database. The edit flag is assigned again after clearControl runs.
            If blnedit Then
                clearControl()
                mblnEditMode = blnedit

                mytrans.BlnEditMode = True
                btnDelete.Enabled = False
                btnCancel.Enabled = True
                ' Cancelled is wrapped in ISNULL so a null reads as 0, and null VsInvDate or
                ' VsChequeDate values become a fixed fallback string. This way the BsDate
                ' constructors below always receive a value.
                sqlCon.Open("SELECT AdavancedMode,   SalesTaxtype,BlnHold, AccLedgerID, s.DebitCredit,  ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId,s.BankName,s.ChequeNo,s.Status, S.LedgerId, S.Party, S.PartyAddress, S.PartyGSTIN, S.StateID, S.BillType, S.partyCode, S.MobileNo, S.Email, S.Prefix, S.CCID, s.Transtype,  S.InvNo, S.InvDate,ChequeDate, S.BillTime, S.TaxModeID, S.SalesManID, S.GrossAmt,  S.TaxAmt, S.Taxable, S.NonTaxable, S.CGSTTotal, S.SGSTTotal, S.RefNo, S.EffectiveDate, S.IGSTTotal,S.NetAmount, S.UserNarration, S.CashDiscount,  dbo.tblLedger.LName,isnull(S.VsInvDate,'2059/03/07') as VsInvDate,isnull(S.VsChequeDate,'2059/03/07') as VsChequeDate, dbo.tblLedger.LAliasName " & _
                          "FROM   " & StrMastertableName & " AS S LEFT OUTER JOIN  dbo.tblLedger ON S.LedgerId = dbo.tblLedger.LID  " &
                          "               WHERE(S.InvId = " & refID & ") ")
                If Not sqlCon.eof() Then
                    LoadWindow = True
                    mblnCancelled = False

                    If Not IsDBNull(sqlCon("Cancelled")) Then
                        mblnCancelled = CBool(sqlCon("Cancelled"))
                        ' A cancelled voucher can be deleted but not cancelled again.
                        If mblnCancelled Then
                            MsgBox("This is a cancelled voucher.", MsgBoxStyle.Exclamation)
                            btnDelete.Enabled = True
                            btnCancel.Enabled = False
                        End If
                    End If

                    ' A held bill leaves both Delete and Cancel enabled.
                    If Val(sqlCon("BlnHold")) = 1 Then
                        MsgBox("This bill is on HOLD.", MsgBoxStyle.Exclamation)
                        btnDelete.Enabled = True
                        btnCancel.Enabled = True
                    End If

                    txtVchNo.Text = sqlCon("AutoNum")
                    txtVchNo.Tag = sqlCon("InvID")
                    txtvchnoPrefix.Text = sqlCon("Prefix")

                    ' Party code, mobile number and the ledger id in txtMobileNo.Tag are filled
                    ' only for a positive LedgerID. Otherwise these fields keep the values
                    ' clearControl left.
                    If sqlCon("LedgerID") > 0 Then
                        txtMobileNo.Tag = sqlCon("LedgerID")
                        txtpartySearch.Text = sqlCon("PartyCode")
                        txtMobileNo.Text = sqlCon("MobileNo")

                    End If

                    mblnCancelled = CBool(sqlCon("Cancelled"))

                    ' The cheque date picker is set only when the stored value parses as a date.
                    If IsDate(sqlCon("ChequeDate")) Then dtpChequedate.Value = Format(CDate(sqlCon("ChequeDate")), "dd/MMM/yyyy")
                    If DCSApp.blnVSDate = 1 Then
                        ' The stored strings are turned into BsDate objects for both alternate
                        ' pickers. The standard cheque picker and its label are then hidden.
                        Dim stringValue = sqlCon("VsInvDate")

                        ' Create a new BSDate object with the string value
                        Dim bsDateObject As New BSDateLibrary.BsDate(stringValue)

                        ' Set the Value property of the BsDatePicker control
                        bsDatePicker1.Value = bsDateObject

                        Dim stringValue1 = sqlCon("VsChequeDate")

                        ' Create a new BSDate object with the string value
                        Dim bsDateObject1 As New BSDateLibrary.BsDate(stringValue1)

                        ' Set the Value property of the BsDatePicker control
                        BsDatePicker2.Value = bsDateObject1

                        BsDatePicker2.Visible = True
                        dtpChequedate.Visible = False
                        LabelDCS11.Visible = False
                    Else
                        LabelDCS11.Visible = True
                        dtpChequedate.Visible = True
                        BsDatePicker2.Visible = False
                    End If

                    dtpVchTime.Value = CDate(sqlCon("BillTime"))
                    cboAdvancedMode.Text = sqlCon("AdavancedMode")
                    txtGSTNo.Text = sqlCon("PARTYGSTIN")
                    cmbStateCode.SelectItem(Val(sqlCon("StateID")))
                    cmbBillType.Text = sqlCon("BillType")

                    cmbStatus.Text = sqlCon("Status")
                    txtChequeno.Text = sqlCon("Chequeno")
                    txtBankName.Text = sqlCon("BankName")
                    cboDrCr.Text = sqlCon("DebitCredit")

                    cmbCostCentre.SelectItem(Val(sqlCon("CCID")))
                    cmbTaxMode.SelectItem(sqlCon("taxmodeID").ToString)

                    cmbStaff.SelectItem(sqlCon("SalesmanID").ToString)
                    cmbLedger.SelectItem(sqlCon("AccLedgerID").ToString)
                    dtpVchDate.Value = Format(CDate(sqlCon("InvDate")), "dd/MMM/yyyy")
                    ' A null transaction type falls back to "Inputs", and a null tax type to
                    ' "NONE".
                    cboTranstype.Text = IIf(IsDBNull(sqlCon("transtype")), "Inputs", sqlCon("transtype") & "")
                    cbotaxType.Text = IIf(IsDBNull(sqlCon("SalesTaxtype")), "NONE", sqlCon("SalesTaxtype") & "")
                    txtRefNo.Text = sqlCon("RefNo")
                    If sqlCon("EffectiveDate") <> "" Then DtpEffectiveDate.Value = sqlCon("EffectiveDate")
                    ' Totals go into fixed cells of the summary grid dgv, and any null becomes
                    ' "0.00". The net amount is written at index CledgerID.
                    dgv.SetValue(2, IIf(IsDBNull(sqlCon("GrossAmt")), "0.00", sqlCon("GrossAmt")))
                    dgv.SetValue(3, IIf(IsDBNull(sqlCon("Taxable")), "0.00", sqlCon("Taxable")))
                    dgv.SetValue(4, IIf(IsDBNull(sqlCon("NonTaxable")), "0.00", sqlCon("NonTaxable")))
                    dgv.SetValue(6, IIf(IsDBNull(sqlCon("CGSTTotal")), "0.00", sqlCon("CGSTTotal")))
                    dgv.SetValue(7, IIf(IsDBNull(sqlCon("SGSTTotal")), "0.00", sqlCon("SGSTTotal")))
                    dgv.SetValue(8, IIf(IsDBNull(sqlCon("IGSTTotal")), "0.00", sqlCon("IGSTTotal")))
                    dgv.SetValue(CledgerID, IIf(IsDBNull(sqlCon("NetAmount")), "0.00", sqlCon("NetAmount")))

                    ' The payment reference is looked up only when the status label reads
                    ' REGISTERED and the parent voucher type is Payments.
                    If lblICICIStatus.Text.ToUpper = "REGISTERED" And mytrans.MParentVchTypeID = InventoryBiz.mdlVouchertype.vchtype.Payments Then
                        'check UTR NO
                        Dim slCon As New sqlControl
                        slCon.Open("Select UTRNo from tblICICIPayment where INVID=" & Val(txtVchNo.Tag))
                        If Not slCon.eof Then
                            btntxnNo.Text = slCon("UTRNO")
                        End If

                    End If
                    txtNarration.Text = sqlCon("UserNarration")

                    ' lblBalance takes the net amount. btnRefresh_Click refuses to reset the form
                    ' while this value is non-zero.
                    lblBalance.Text = sqlCon("NetAmount")
                    ' A fresh sqlControl is used for the line query, so the header record is no
                    ' longer needed past this point.
                    sqlCon = Nothing
                    sqlCon = New sqlControl
                    ' Lines are ordered by slno, so grid rows appear in serial-number order.
                    sqlCon.Open("Select InvID,i.LedgerName,i.LedgerCode,SlNo,S.Qty,Amount,ITaxableAmount,TaxPer,TaxAmount,s.IGSTTaxPer,s.SGSTTaxPer,s.CGSTTaxPer,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,s.LID from tblAccVoucherItem as  s inner join tblledger i on s.LID=i.LID where InvID=" & refID & " order by slno")
                    With DGVItem
                        DGVItem.Rows.Clear()
                        While Not sqlCon.eof()
                            .Rows.Add()
                            ' Columns 1 and 2 both carry the ledger id in their Tag. In the tax
                            ' columns (cCGST, 9 for SGST and 8 for IGST), Value holds the amount
                            ' and Tag holds the rate.
                            .Item(0, .RowCount - 1).Value = sqlCon("SlNo")
                            .Item(1, .RowCount - 1).Value = sqlCon("LedgerCode")
                            .Item(1, .RowCount - 1).Tag = sqlCon("LID")
                            .Item(2, .RowCount - 1).Value = sqlCon("LedgerName")
                            .Item(2, .RowCount - 1).Tag = sqlCon("LID")
                            .Item(3, .RowCount - 1).Value = FormatAmt(Val(sqlCon("Qty")), DCSApp.Gdecimal)
                            .Item(3, .RowCount - 1).Tag = FormatAmt(Val(sqlCon("Qty")), DCSApp.Gdecimal)
                            .Item(4, .RowCount - 1).Value = FormatAmt(Val(sqlCon("Amount")), DCSApp.Gdecimal)
                            .Item(5, .RowCount - 1).Value = FormatAmt(Val(sqlCon("ITaxableAmount")), DCSApp.Gdecimal)
                            .Item(6, .RowCount - 1).Value = FormatAmt(Val(sqlCon("TaxPer")), DCSApp.Gdecimal)
                            .Item(7, .RowCount - 1).Value = FormatAmt(Val(sqlCon("TaxAmount")), DCSApp.Gdecimal)
                            .Item(cCGST, .RowCount - 1).Value = FormatAmt(Val(sqlCon("CGSTTaxAmt")), DCSApp.Gdecimal)
                            .Item(9, .RowCount - 1).Value = FormatAmt(Val(sqlCon("SGSTTaxAmt")), DCSApp.Gdecimal)
                            .Item(8, .RowCount - 1).Value = FormatAmt(Val(sqlCon("IGSTTaxAmt")), DCSApp.Gdecimal)
                            .Item(cCGST, .RowCount - 1).Tag = FormatAmt(Val(sqlCon("CGSTTaxPer")), DCSApp.Gdecimal)
                            .Item(9, .RowCount - 1).Tag = FormatAmt(Val(sqlCon("SGSTTaxPer")), DCSApp.Gdecimal)
                            .Item(8, .RowCount - 1).Tag = FormatAmt(Val(sqlCon("IGSTTaxper")), DCSApp.Gdecimal)
                            .Item(cNetAmount, .RowCount - 1).Value = FormatAmt(Val(sqlCon("INetAmount")), DCSApp.Gdecimal)
                            .Item(CledgerID, .RowCount - 1).Value = sqlCon("LID")
                            sqlCon.MoveNext()
                        End While
                        ' A blank row is added at the end for the next entry. This has to be
                        ' explicit because the HandleCreated handler turns off AllowUserToAddRows.
                        .Rows.Add()

                    End With
                    btnDelete.Enabled = True
                    btnPrint.Enabled = True

                Else
                    MsgBox("Specified SalesDetails Could not be Opened.", MsgBoxStyle.Information)
                    GoTo fExit
                End If

                If txtVchNo.Enabled = True And txtVchNo.Visible = True Then txtVchNo.Focus()
                ' Totals are recalculated from the grid only after all rows are loaded.
                CALCTOTAL()
            Else
                ' New mode needs no lookup, so it succeeds right after the form is cleared.
                LoadWindow = True
                clearControl()
                mytrans.BlnEditMode = False

            End If
            sqlCon = Nothing
        Catch ex As Exception
            ' Any failure while loading is shown to the user as a message and reported to the
            ' caller as False.
            MsgBox(ex.Message().ToString, MsgBoxStyle.Information)
            LoadWindow = False
        End Try
fExit:
    End Function

    ''' <summary>
    ''' A reset happens only in new mode with a zero balance. It reapplies the voucher type
    ''' settings, clears the controls and rebinds the sub-window. On Error Resume Next means a
    ''' failing step is skipped and the rest still run.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        On Error Resume Next
        If Not mblnEditMode And Val(lblBalance.Text) = 0 Then
            SetWindow(mytrans.MVchTypeID)
            clearControl()
            BindSubwindow()
        Else
            NotifyIcon("Refresh", "you are in edit mode or middle  of a transaction. please use Refresh in new mode only", 5000)
        End If
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' The window colour scheme is applied first. Custom grid colours from mytrans follow only when
    ''' BlnEnableCustomFormColor is set, each read by name through Color.FromName.
    ''' </summary>
    Private Sub frmreceipt_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        On Error Resume Next

        Dim wsStyle As New WindowStyles
        wsStyle.changewindowColor(Me, tlbgrid)

        panelPrintSettings.Visible = False
        ' Header visual styles are turned off so the header colours set below take effect.
        DGVItem.EnableHeadersVisualStyles = False
        If mytrans.BlnEnableCustomFormColor Then
            With mytrans
                Me.BackColor = Color.FromName(mytrans.WindowBackColor)
                tlbgrid.BackColor = Color.FromName(mytrans.ContrastBackColor)
                tlbgrid.ForeColor = Color.FromName(mytrans.GridFontColor)
                ' Each column's header cell is coloured one by one, on top of the grid-wide
                ' defaults set after the loop.
                For Each DC As Object In DGVItem.Columns
                    DC.HeaderCell.Style.BackColor = Color.FromName(.GridHeaderColor)
                    DC.HeaderCell.Style.ForeColor = Color.FromName(.GridHeaderFont)
                Next

                DGVItem.DefaultCellStyle.SelectionBackColor = Color.FromName(.GridselectedRow)
                DGVItem.DefaultCellStyle.SelectionForeColor = Color.FromName(.GridFontColor)

                DGVItem.RowsDefaultCellStyle.BackColor = Color.FromName(.GridColor)
                DGVItem.RowsDefaultCellStyle.ForeColor = Color.FromName(.GridFontColor)
                DGVItem.AlternatingRowsDefaultCellStyle.BackColor = Color.FromName(.GridAlternatCellColor)
                DGVItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromName(.GridHeaderColor)
                DGVItem.ColumnHeadersDefaultCellStyle.BackColor = Color.FromName(.GridBackColor)
                DGVItem.BackgroundColor = Color.FromName(.GridBackColor)
                DGVItem.GridColor = Color.FromName(.GridCellColor)
            End With
        End If
        DGVItem.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' With user row adding turned off, every new grid row must come from code, as in
        ' LoadWindow.
        DGVItem.AllowUserToAddRows = False

        ' The saved sub-window position is reset to 100,100 each time the handle is created.
        My.Settings.SubWindowleft = 100
        My.Settings.SubWindowTop = 100

    End Sub
    ''' <summary>
    ''' Returns True only after launching the gateway program for the first qualifying row of
    ''' vwPaymentForICICI. It returns False when the status label is not REGISTERED, when no row
    ''' qualifies, or when an exception occurs.
    ''' </summary>
    Private Function PaymentForICICI(ByVal InvID As Long) As Boolean
        Try
            If lblICICIStatus.Text.ToUpper = "REGISTERED".ToUpper Then
                'for getting bank master is not a payment Bank  (in cash payment ICICI Payment  is not eligible)
                Dim scon As New sqlControl
                scon.Open(" select * from  vwPaymentForICICI where InvID=" & InvID)
                While Not scon.eof
                    ' A row qualifies only if its account group is Sundry Debtor or Sundry
                    ' Creditors and both ICICIAccNo and BankAccountNo are non-null and non-empty.
                    Dim LAccountGroup As Double = Val(scon("accountGroupID"))
                    ' check Party Ledger is  groupunder sundryDebtor 
                    If LAccountGroup = EnumStandardAccountGroups.SundryDebtor OrElse LAccountGroup = EnumStandardAccountGroups.SundryCreditors Then
                        'check Party Ledger has Bank Account Details in his Master
                        If Not IsDBNull(scon("ICICIAccNo")) Then
                            If scon("ICICIAccNo") <> "" Then
                                If Not IsDBNull(scon("BankAccountNo")) Then
                                    If scon("BankAccountNo") <> "" Then
                                        ' Server name, company code, the word TRANSACTION, voucher
                                        ' type id, voucher id, ledger id and ICICI account number
                                        ' are joined with ChrW(230) as the separator. The voucher
                                        ' id comes from txtVchNo.Tag, while InvID only filters the
                                        ' view. Shell starts the program without waiting for it to
                                        ' finish.
                                        Shell(Application.StartupPath & "\ICICIGATEWAY.EXE " & DCSApp.SqlServerName & ChrW(230) & DCSApp.CompanyCode & ChrW(230) & "TRANSACTION" & ChrW(230) & mytrans.MVchTypeID & ChrW(230) & Val(txtVchNo.Tag) & ChrW(230) & scon("LID") & ChrW(230) & scon("ICICIAccNo"), AppWinStyle.NormalFocus)
                                        NotifyIcon("ICICI Connect Activated", "Software detected this transaction is eligible for ICICI connect payment gateway", 5000)
                                        PaymentForICICI = True
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Rows that fail any check are passed over, and the loop moves on to the next
                    ' one.
                    scon.MoveNext()
                End While

            End If
            ' Reached when the status is not REGISTERED or no row passed every check.
            PaymentForICICI = False

        Catch ex As Exception
            ' An error during the lookup or launch is caught here and reported only as False, with
            ' no message shown.
            PaymentForICICI = False

        End Try
    End Function

End Class
