' Saves the ledger shown on this form. It checks the user's right and the lock on default records,
' then checks and fills in defaults for the inputs. It writes the ledger row with an INSERT or
' UPDATE built as SQL text, then rebuilds the ledger's opening-balance vouchers and runs the
' balance procedure. Finally it hands the saved ledger back to whichever caller reference is set,
' then reloads the form or closes it. MblnEditMode chooses insert or update. txtName.Tag holds the
' existing id. The ledger row must exist before the vouchers that reference its id. Old vouchers
' are deleted before new ones are inserted.
Option Strict Off
Option Explicit On


Imports InventoryBiz.DCS.GoogleTranslator
Imports System.Web.HttpUtility
Imports BarcodeFree

Partial Public Class frmLedger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The right checked depends on MblnEditMode: UpdateEntry when editing an existing ledger,
    ''' new_Entry otherwise. If the check fails, nothing else runs.
    ''' </summary>
    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click

        '----------------Code for User Rights-------Start-----------
        If CheckUserPermission(IIf(MblnEditMode = True, UserActivity.UpdateEntry, UserActivity.new_Entry), "Ledger", False, "") = False Then Exit Sub
        '----------------Code for User Rights-------End-----------

        If PANELOpeningBalance.Visible Then
            ' If the opening-balance panel is still open, the save is abandoned. The panel's OK
            ' handler is run instead, and the user must press Save again.
            MessageBox.Show("Please Enter Opening Balance Correctly", "Ledger", MessageBoxButtons.OK, MessageBoxIcon.Information)


            btnOkOpen_Click(eventSender, eventArgs)
            Exit Sub
        End If

        ' Records flagged blnNonEditable can only be saved by the user whose upper-cased name
        ' equals the fixed name here, and only after answering Yes. Every other user is stopped.
        If blnNonEditable AndAlso DCSApp.UserName.ToUpper <> "DCS" Then
            MsgBox("Default properties cannot be edited. Please contact administrator.", vbInformation)
            Exit Sub
        ElseIf blnNonEditable AndAlso DCSApp.UserName.ToUpper = "DCS" Then
            If MsgBox("Please be careful on editing default properties. Check taxparameter and taxparametertypes. Are you sure to continue.", vbYesNo + vbQuestion) = MsgBoxResult.No Then Exit Sub
        End If


        Try
            ' Customer and supplier ledgers are tied to their tree node by the node's text. If the
            ' node is not found, a message appears but execution carries on.
            Select Case cboAccountGroup.Text.ToUpper
                Case "CUSTOMER"

                    If SearchTheTreeView(trvAccountGroup, "CUSTOMER") Is Nothing Then
                        MessageBox.Show("Please Select AccountGroup")
                    Else
                        trvAccountGroup.SelectedNode = SearchTheTreeView(trvAccountGroup, "CUSTOMER")
                    End If
                Case "SUPPLIER"
                    If SearchTheTreeView(trvAccountGroup, "SUPPLIER") Is Nothing Then
                        MessageBox.Show("Please Select AccountGroup")
                    Else
                        trvAccountGroup.SelectedNode = SearchTheTreeView(trvAccountGroup, "SUPPLIER")
                    End If
                ' Any other group needs a node the user picked. If none is picked, the save stops.
                ' Otherwise the selection is replaced by the node SearchTheTreeView returns for
                ' that node's text.
                Case Else
                    If trvAccountGroup.SelectedNode Is Nothing Then
                        MsgBox("Please select an account group.", MsgBoxStyle.Critical)
                        trvAccountGroup.Focus()
                        Exit Sub
                    End If
                    If SearchTheTreeView(trvAccountGroup, trvAccountGroup.SelectedNode.Text) Is Nothing Then
                        MessageBox.Show("Please Select AccountGroup")
                    Else

                        trvAccountGroup.SelectedNode = SearchTheTreeView(trvAccountGroup, trvAccountGroup.SelectedNode.Text)
                    End If
            End Select

            ' With cost centres on, the debit/credit choice comes from the total label. For
            ' example, "1500 Dr" gives Val 1500 > 0, and "DR" is found in the upper-cased text, so
            ' index 0 is chosen. Text that does not begin with a number gives Val 0 and leaves the
            ' combo unchanged.
            If DCSApp.BlnCostCentre Then
                If Val(lblTotalAmount.Text) > 0 Then
                    If InStr(lblTotalAmount.Text.ToUpper, "DR") > 0 Then
                        cboDRCR.SelectedIndex = 0
                    Else
                        cboDRCR.SelectedIndex = 1
                    End If
                End If
            End If

            ' Trim makes a name of only spaces count as empty.
            If Trim(txtName.Text.ToString) = "" Then
                MessageBox.Show("Please Enter Ledger Name.")
                txtName.Focus()
                Exit Sub
            End If


            If Trim(txtAliasName.Text.ToString) = "" Then
                MessageBox.Show("Please Enter Ledger Alias Name.")
                txtAliasName.Focus()
                Exit Sub
            End If

            ' A blank area falls back to the first item. An empty list first gets a "NONE" entry
            ' with data 0, so that ItemData(SelectedIndex) in the SQL has an item to read.
            If Trim(CboArea.Text.ToString) = "" Then
                If CboArea.Items.Count = 0 Then CboArea.AddItem("NONE", 0, 0, -1)
                CboArea.SelectedIndex = 0
            End If


            ' A blank customer card gets the same "NONE" fallback (data 0) when the list is empty,
            ' followed by SelectItem(0).
            If Trim(cboCustomerCard.Text.ToString) = "" Then
                If cboCustomerCard.Items.Count = 0 Then cboCustomerCard.AddItem("NONE", 0, 0, -1)
                cboCustomerCard.SelectItem(0)

            End If


            ' The first price list is chosen only when the text is blank and items exist. An empty
            ' list gets "<None>" with data 0. Non-blank text with items present is left as it is.
            If Trim(cboPriceList.Text.ToString) = "" And cboPriceList.Items.Count > 0 Then
                cboPriceList.SelectedIndex = 0
            Else
                If cboPriceList.Items.Count <= 0 Then
                    cboPriceList.AddItem("<None>", 0, "<None>", -1)
                    cboPriceList.SelectedIndex = 0
                End If
            End If

            ' These ensure that the SelectedIndex used to read ItemData in the SQL below is not
            ' -1.
            If cboAccountGroup.SelectedIndex < 0 Then cboAccountGroup.SelectedIndex = 0
            If cboPriceList.SelectedIndex < 0 Then cboPriceList.SelectedIndex = 0
            If cboDRCR.SelectedIndex < 0 Then cboDRCR.SelectedIndex = 0

            ' A "<NONE>" entry with data 0 is added whenever nothing is selected. Index 0 is then
            ' that entry only if the list was empty before; otherwise it is the list's existing
            ' first item.
            If cboSMSSchID.SelectedIndex < 0 Then
                cboSMSSchID.AddItem("<NONE>", 0, 0, -1)
                cboSMSSchID.SelectedIndex = 0
            End If

            ' A bank ledger needs an account number. The check compares the raw text with "" and
            ' does not trim it.
            If tgsblnBank.Checked Then
                If txtBankAccountNo.Text = "" Then
                    MsgBox("Please enter bank account number if it is bank ledger", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            ' Val of a node Name that does not begin with digits is 0. This only warns, and the
            ' save continues.
            If Val(trvAccountGroup.SelectedNode.Name) = 0 Then
                MsgBox("Please select accountgroup", MsgBoxStyle.Exclamation)
            End If


            ' For a non-English application language, empty Unicode fields are filled by
            ' translating the English name from English into DCSApp.Strlanguage. Text the user
            ' typed is kept. Both fields are later written with the N'' prefix.
            If UCase(DCSApp.Strlanguage) <> "ENGLISH" AndAlso txtLedgerNameUnicode.Text = "" Then
                Dim translator As New DCS.GoogleTranslator.Translator
                txtLedgerNameUnicode.Text = translator.translate(txtName.Text, "English", DCSApp.Strlanguage, False)

            End If

            If UCase(DCSApp.Strlanguage) <> "ENGLISH" AndAlso txtLedgerAliasNameUnicode.Text = "" Then
                Dim translator As New DCS.GoogleTranslator.Translator
                txtLedgerAliasNameUnicode.Text = translator.translate(txtAliasName.Text, "English", DCSApp.Strlanguage, False)
            End If

            ' mIntTAGID is the ledger id. It is used for the SQL key, the user log, the voucher
            ' rows, the balance procedure and the hand-back to the caller.
            Dim mIntTAGID As Integer
            Dim mstrSQL As String

            Cursor = System.Windows.Forms.Cursors.WaitCursor
            If Not MblnEditMode Then

                ' A new ledger's id comes from GetMaxID over tblledger.LID, and the same value is
                ' written into the lid column.
                mIntTAGID = GetMaxID("tblledger", "LID", "", "")
                ' The column list and the value list must stay in the same order, one to one. Text
                ' values have ' doubled, so O'Brien becomes O''Brien. Numbers pass through Val, so
                ' "12abc" becomes 12 and non-numeric text becomes 0. Toggles become 1 or 0.
                ' AccountGroupId is the upper-cased node Name with "KEY" removed, for example
                ' "key12" becomes "12". Type stores the debit/credit combo text, and Fax stores
                ' txtTaxNo.
                mstrSQL = " Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet " &
                          ",blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter,TaxParameterType,HSNID,BankAccountNo,BankIFSCCode,BankNote,WhatsAppNo,Entrydate,CustomerCardID,UserID,SystemName,LastUpdateDate,LastUpdateTime,MessagingType,PinCode)   values (" & mIntTAGID & ",'" _
                       & Replace(txtName.Text.ToString, "'", "''") & "','" _
                       & Replace(txtAliasName.Text.ToString, "'", "''") _
                       & "'," & Val(txtCreditdays.Text) & "," & Val(txtCreditlimit.Text) & ",'" _
                       & Replace(txtEmail.Text.ToString, "'", "''") & "','" _
                       & Replace(txtPhone.Text.ToString, "'", "''") & "','" _
                       & Replace(txtmobile.Text.ToString, "'", "''") & "'," & Val(txtOpen.Text) & "," & Val(txtDiscountBill.Text) & " ,'" _
                       & Replace(txtTaxNo.Text.ToString, "'", "''") & "','" _
                       & Replace(txtaddress.Text.ToString, "'", "''") & "'," _
                       & IIf(tgsblnBank.Checked = True, 1, 0) & ",'" & Replace(cboDRCR.Text.ToString, "'", "''") & "'," _
                       & IIf(TGSActive.Checked = True, 1, 0) & ",'" & Format(DTPDOB.Value, "dd-MMM-yyyy") & "'," _
                       & IIf(tgsBlnWallet.Checked = True, 1, 0) & "," _
                       & IIf(tgsblnCoupon.Checked = True, 1, 0) & "," _
                       & Val(txtTransComn.Text) & "," & IIf(TgsSmswelcom.Checked = True, 1, 0) _
                       & ",'" & Replace(txtDLNo.Text.ToString, "'", "''") & "','" & Replace(txtTDS.Text.ToString, "'", "''") & "'," _
                       & Val((CboArea.ItemData(CboArea.SelectedIndex)).ToString) & "," _
                       & Val((cboPriceList.ItemData(cboPriceList.SelectedIndex)).ToString) & ",'" _
                       & Replace(cboAccountGroup.Text.ToString.ToUpper, "'", "''") & "','" & Replace(trvAccountGroup.SelectedNode.Name.ToUpper, "KEY", "") & "'," & IIf(tgsblnBillWise.Checked = True, 1, 0) _
                       & ",N'" & Replace(txtLedgerNameUnicode.Text.ToString, "'", "''") & "',N'" _
                       & Replace(txtLedgerAliasNameUnicode.Text.ToString, "'", "''") & "'" _
                       & ",'" & Replace(txtContactPerson.Text.ToString, "'", "''") & "'," _
                       & cmbState.ItemData(cmbState.SelectedIndex) & ",'" _
                        & Replace((cboHNSCODE.Text.ToString), "'", "''") & "'," _
                        & Val(txtCGSTPer.Text) & "," & Val(txtSGSTPer.Text) & "," & Val(txtIGSTPer.Text) & ",'" & Replace(cboTaxParameter.Text, "'", "''") & "','" _
                        & Replace(cboTaxParameterType.Text, "'", "''") & "'," & (cboHNSCODE.ItemData(cboHNSCODE.SelectedIndex)) _
                        & " , " & Val(txtBankAccountNo.Text) & " , '" & Replace(txtBankIFSCCode.Text.ToString, "'", "''") & "', '" & Replace(txtBankNote.Text.ToString, "'", "''") & "'," & Val(txtWhatsAppNo.Text.ToString) _
                        & ",'" & DCSApp.AppDate & "'," & cboCustomerCard.ItemData(cboCustomerCard.SelectedIndex) & "," & DCSApp.strUserID _
                        & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now(), "dd/MMM/yyyy") & "','" & Format(Now(), "HH:mm:ss") & "','" & Replace(CMBmESSAGINGtYPE.Text, "'", "''") & "','" & Replace(txtPinCode.Text, "'", "''") & "')"
                cn.Execute(mstrSQL)
                ' The log call is picked by the group text. Each branch passes its own fixed
                ' numeric pair and category string along with the ledger id.
                If cboAccountGroup.Text.ToString.ToUpper = "CUSTOMER" Then
                    writeuserlog(UserActivity.new_Entry, Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"), "", "Insert New Customer " & Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"),
                     519, 519, Replace(txtAliasName.Text.ToString, "'", "''"), mIntTAGID, "CUSTOMER")
                ElseIf cboAccountGroup.Text.ToString.ToUpper = "SUPPLIER" Then
                    writeuserlog(UserActivity.new_Entry, Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"), "", "Insert New Supplier " & Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"),
                     520, 520, Replace(txtAliasName.Text.ToString, "'", "''"), mIntTAGID, "SUPPLIER")
                Else
                    writeuserlog(UserActivity.new_Entry, Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"), "", "Insert New Ledger " & Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"),
                     504, 504, Replace(txtAliasName.Text.ToString, "'", "''"), mIntTAGID, "Ledger")

                End If



            Else
                ' An existing ledger's id is read from txtName.Tag. If Tag is Nothing, ToString
                ' raises an exception, which the Catch below shows.
                mIntTAGID = Val(txtName.Tag.ToString)

                ' This updates the same fields as the insert, keyed by LID from the Tag. It leaves
                ' lid and Entrydate unchanged and refreshes UserID, SystemName and the last-update
                ' date and time.
                mstrSQL = "Update tblledger set Lname = '" _
                      & Replace(txtName.Text.ToString, "'", "''") & "',CustomerCardID=" & cboCustomerCard.ItemData(cboCustomerCard.SelectedIndex) & " ,LaliasName = '" _
                      & Replace(txtAliasName.Text.ToString, "'", "''") & "',CreditDays =" & Val(txtCreditdays.Text) & ",targetAmt =" & Val(txtCreditlimit.Text) _
                      & ",eMAILaDDRESS ='" & Replace(txtEmail.Text.ToString, "'", "''") & "',PHONE ='" & Replace(txtPhone.Text.ToString, "'", "''") _
                      & "',Mobileno ='" & Replace(txtmobile.Text.ToString, "'", "''") & "',OpBalance = " & Val(txtOpen.Text) & ",DiscPer = " & Val(txtDiscountBill.Text) & " ,Fax= '" & Replace(txtTaxNo.Text.ToString, "'", "''") & "' ,address = '" _
                       & Replace(txtaddress.Text.ToString, "'", "''") & "',Blnbank=" & IIf(tgsblnBank.Checked = True, 1, 0) _
                       & ",Type= '" & Replace(cboDRCR.Text.ToString, "'", "''") & "',ActiveStatus= " _
                        & IIf(TGSActive.Checked = True, 1, 0) & ",DOB = '" & Format(DTPDOB.Value, "dd-MMM-yyyy") & "' ,BlnWallet=" _
                        & IIf(tgsBlnWallet.Checked = True, 1, 0) & " ,blnCoupon=" & IIf(tgsblnCoupon.Checked = True, 1, 0) _
                        & " ,TransComn=" & Val(txtTransComn.Text) & ",blnSMSWelcome =" & IIf(TgsSmswelcom.Checked = True, 1, 0) _
                        & ",DLNO ='" & Replace(txtDLNo.Text.ToString, "'", "''") & "',TDS ='" & Replace(txtTDS.Text.ToString, "'", "''") & "',AreaId =" & Val((CboArea.ItemData(CboArea.SelectedIndex))) & " ,PLId= " & Val((cboPriceList.ItemData(cboPriceList.SelectedIndex))) & ", GroupName='" & Replace(cboAccountGroup.Text.ToString.ToUpper, "'", "''") & "', AccountGroupId =" _
                        & Replace(trvAccountGroup.SelectedNode.Name.ToUpper, "KEY", "") & ",blnBillWise=" & IIf(tgsblnBillWise.Checked = True, 1, 0) & ",LedgerNameUnicode =N'" & Replace(txtLedgerNameUnicode.Text.ToString, "'", "''") & "'" & ",LedgerAliasNameUnicode = N'" & Replace(txtLedgerAliasNameUnicode.Text.ToString, "'", "''") & "'" _
                        & ",ContactPerson='" & Replace(txtContactPerson.Text.ToString, "'", "''") & "', stateId=" & (cmbState.ItemData(cmbState.SelectedIndex)) & ", HSNCODE='" _
                        & Replace((cboHNSCODE.Text.ToString), "'", "''") & "',CGSTTaxPer=" & Val(txtCGSTPer.Text) & ",SGSTTaxPer=" & Val(txtSGSTPer.Text) & ",IGSTTaxPer=" & Val(txtIGSTPer.Text) _
                        & ",Taxparameter ='" & Replace(cboTaxParameter.Text, "'", "''") & "',TaxparameterType ='" & Replace(cboTaxParameterType.Text, "'", "''") & "',HSNID =" _
                        & cboHNSCODE.ItemData(cboHNSCODE.SelectedIndex) & " ,BankAccountNo =  " & Val(txtBankAccountNo.Text) & " , BankIFSCCode = '" & Replace(txtBankIFSCCode.Text.ToString, "'", "''") & "',BankNote = '" & Replace(txtBankNote.Text.ToString, "'", "''") & "',WhatsAppNo = " _
                        & Val(txtWhatsAppNo.Text.ToString) & ", UserID  = " & DCSApp.strUserID _
                         & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now(), "dd/MMM/yyyy") _
                         & "' ,LastUpdateTime ='" & Format(Now(), "HH:mm:ss") & "',MessagingType='" & Replace(CMBmESSAGINGtYPE.Text, "'", "''") & "',PinCode='" & Replace(txtPinCode.Text, "'", "''") & "' " _
                       & " where LID =" & Val(txtName.Tag.ToString)
                cn.Execute(mstrSQL)
                If cboAccountGroup.Text.ToString.ToUpper = "CUSTOMER" Then
                    writeuserlog(UserActivity.UpdateEntry, Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"), "", "Updated Customer Details" & Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"),
                     519, 519, Replace(txtAliasName.Text.ToString, "'", "''"), mIntTAGID, "CUSTOMER")
                ElseIf cboAccountGroup.Text.ToString.ToUpper = "SUPPLIER" Then
                    writeuserlog(UserActivity.UpdateEntry, Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"), "", "Updated Supplier Details " & Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"),
                     520, 520, Replace(txtAliasName.Text.ToString, "'", "''"), mIntTAGID, "SUPPLIER")
                Else
                    writeuserlog(UserActivity.UpdateEntry, Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"), "", "Updated Ledger Details " & Replace(txtName.Text.ToString, "'", "''") & " " & Replace(txtAliasName.Text.ToString, "'", "''"),
                     504, 504, Replace(txtAliasName.Text.ToString, "'", "''"), mIntTAGID, "Ledger")
                End If

            End If
            ' A RecordCount of 0 after the execute counts as a failure. The throw sends control to
            ' the Catch, so no vouchers are written.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & rs.Exception)
                Throw (New Exception("Unable to update to  Database tables"))
            End If
            ' DR and DC carry the two amounts given to VoucherInsert. For example, a Credit cell
            ' of 500 gives DR=500 and DC=0, with lngDebitID set to the ledger id and lngCreditID
            ' set to 0.
            Dim DR As Double, DC As Double
            Dim lngCreditID As Integer, lngDebitID As Integer
            Dim lngVchID As Long

            ' On edit, the ledger's earlier voucher rows with VchTypeID 1005 are deleted first, so
            ' that re-inserting them does not duplicate the opening entries.
            If MblnEditMode = True Then
                rs.Execute(" delete from tblVoucher where refID=" & mIntTAGID & " and VchTypeID=1005")
            End If

            lngVchID = GetMaxID("tblVoucher", "VChID", "", "")
            ' In cost-centre mode, each grid row with a non-blank CostCentre adds its own voucher.
            ' The other path adds a single voucher built from txtOpen.
            If DCSApp.BlnCostCentre = True And dgvOpening.RowCount > 0 Then

                For intI As Integer = 0 To dgvOpening.RowCount - 1
                    If dgvOpening.Rows(intI).Cells("CostCentre").Value <> "" Then
                        If Val(Val(dgvOpening.Rows(intI).Cells("Credit").Value)) > 0 Then
                            DR = Math.Abs(Val(dgvOpening.Rows(intI).Cells("Credit").Value))
                            DC = 0
                            lngCreditID = 0
                            lngDebitID = mIntTAGID
                        ElseIf Val(Val(dgvOpening.Rows(intI).Cells("Debit").Value)) > 0 Then
                            DC = Math.Abs(Val(dgvOpening.Rows(intI).Cells("Debit").Value))
                            DR = 0
                            lngCreditID = mIntTAGID
                            lngDebitID = 0
                        End If
                        If DR <> 0 Or DC <> 0 Then
                            ' The cost-centre id is looked up by the name in the row's first cell,
                            ' with quotes doubled. It is kept in the cell's Tag and passed as the
                            ' voucher's first argument.
                            dgvOpening.Item("CostCentre", intI).Tag = GetTableValue("tblCostCentre", "CCID", "where ccname='" & Replace(Convert.ToString(dgvOpening.Rows(intI).Cells(0).Value), "'", "''") & "'")
                            ' Opening vouchers are dated the day before DCSApp.FyStartDate. A
                            ' failed insert only shows a message; the save goes on.
                            If VoucherInsert(Val(dgvOpening.Item("CostCentre", intI).Tag), 1005, Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy"), System.DateTime.Now.ToLongTimeString.ToString, lngCreditID, lngDebitID, mIntTAGID, mIntTAGID, "OPENING", DC, DR, 1, 1, 0, 0, False, "", "") = False Then
                                MsgBox("failed to update accounts ")
                            End If
                        End If
                    End If
                Next
            Else
                ' The side is set by the combo, not by the sign: Math.Abs turns an opening of -250
                ' into 250. Choosing "DEBIT (CUSTOMERS, ASSETS)" (any case) puts it in DC, with
                ' the ledger as lngCreditID. Any other choice puts it in DR, with the ledger as
                ' lngDebitID.
                If UCase(cboDRCR.Text) = UCase("DEBIT (CUSTOMERS, ASSETS)") Then
                    DC = Math.Abs(Val(txtOpen.Text))
                    DR = 0
                    lngCreditID = mIntTAGID
                    lngDebitID = 0
                Else
                    DC = 0
                    DR = Math.Abs(Val(txtOpen.Text))
                    lngCreditID = 0
                    lngDebitID = mIntTAGID
                End If
                ' A zero opening balance writes no voucher. The first argument is fixed at 1 here,
                ' where the cost-centre path passes its looked-up id.
                If DR <> 0 Or DC <> 0 Then
                    If VoucherInsert(1, 1005, Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy"), System.DateTime.Now.ToLongTimeString.ToString, lngCreditID, lngDebitID, mIntTAGID, mIntTAGID, "OPENING", DC, DR, 1, 1, 0, 0, False, "", "") = False Then
                        MsgBox("failed to update accounts ")
                    End If
                End If
            End If

            ' The procedure is given the ledger id after the voucher rows have been written.
            rs.Execute("eXEC Sp_UpdateLedgerBalance
                  " & Val(mIntTAGID) & "")
            ' Only the first non-Nothing caller reference in this order is served. Party search
            ' forms get the alias, reload through FillParty and take focus while this form hides.
            ' The subwindow resets its form type and search text. ControlPassed gets the alias
            ' with the ledger id as data, selects it, and this form closes.
            If Not formpassed Is Nothing Then
                formpassed.txtpartySearch.Text = txtAliasName.Text.ToString
                formpassed.FillParty(txtAliasName.Text.ToString, "")
                Hide()
                formpassed.txtpartySearch.Focus()
            ElseIf Not POSPASSED Is Nothing Then
                POSPASSED.txtpartySearch.Text = txtAliasName.Text.ToString
                POSPASSED.FillParty(txtAliasName.Text.ToString, "")
                Hide()
                POSPASSED.txtpartySearch.Focus()
            ElseIf Not subwindowpassed Is Nothing Then
                subwindowpassed.SetFormType("", subwindowpassed.MSearchFormtype, 0, "")
                subwindowpassed.txtSearch.Text = txtAliasName.Text
                subwindowpassed.txtSearch.Focus()
                Hide()
                subwindowpassed.Focus()
            ElseIf Not ControlPassed Is Nothing Then

                ControlPassed.AddItem(txtAliasName.Text.ToString, mIntTAGID, "", -1)
                ControlPassed.SelectItem(Val(mIntTAGID))
                If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                Close()

            End If
            Cursor = System.Windows.Forms.Cursors.Default

            ' In new mode the form is reloaded with Loadwindow(False, 0, "") and focus returns to
            ' the name box, ready for another entry. In edit mode the form closes.
            If Not MblnEditMode Then
                Loadwindow(False, 0, "")
                If txtName.Enabled = True And txtName.Visible = True Then txtName.Focus()
            Else
                Me.Close()
                Exit Sub
            End If
            Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            ' Any exception raised above lands here: the cursor is restored and the message is
            ' shown. Statements that were already executed are not undone here.
            Cursor = System.Windows.Forms.Cursors.Default

            MessageBox.Show(ex.Message)
        End Try


    End Sub

End Class
