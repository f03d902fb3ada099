' Loads one ledger row from tblLedger into this form's edit controls, or resets them for a new
' ledger, and finds the ledger's account group node in the tree. Two batch jobs walk all ledgers.
' ResaveAll pushes each ledger through Loadwindow and then btnSave_Click, so the form's controls
' are the only channel between the load and the save. ResaveVouchers rebuilds the type-1005
' opening vouchers from each ledger's OpBalance. Loadwindow and ClearControl share form state:
' MblnEditMode, blnNonEditable, MGroupName and txtName.Tag, which holds the current LID and is 0
' for a new ledger.
Option Explicit On
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Util.Store
Imports System.Web.Script.Serialization
Imports ToggleSwitch
Partial Public Class frmLedger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads every ledger into the form in edit mode, one at a time in LID order, and saves each
    ''' one again through the normal save handler.
    ''' </summary>
    Public Sub ResaveAll()
        Dim rss As New sqlControl

        ' lid>0 leaves out the LID 0 row, because Loadwindow refuses to edit a ledger whose LID
        ' reads as 0 and closes the form instead.
        rss.Open("Select * from tblledger where lid>0 order by LID")

        Dim attachFile As Boolean
        Do Until rss.eof
            ' Loadwindow takes this flag ByRef, so it is set to True on every pass; True selects
            ' the branch that reads the row by LID.
            attachFile = True
            Loadwindow(attachFile, rss("lid"), "")
            ' The save handler is called directly with a dummy sender and works on whatever the
            ' controls hold after Loadwindow returns, including when Loadwindow exited early.
            btnSave_Click(New Object, New System.EventArgs)
            rss.MoveNext()
        Loop
        MsgBox("Done")

    End Sub
    ''' <summary>
    ''' Regenerates opening-balance vouchers. It deletes every type-1005 voucher, then inserts one
    ''' voucher with the narration OPENING for each ledger whose OpBalance is nonzero.
    ''' </summary>
    Public Sub ResaveVouchers(VchtypeID As Long, ParentVchTypeID As Long)

        Dim rss As New sqlControl

        Dim rssTo As New sqlControl

        Try
            ' Existing type-1005 rows are removed first, so the loop does not add new opening
            ' vouchers on top of the old ones.
            rss.Open("Delete from tblvoucher where VchTypeID=1005")
            rss.Open("Delete from tblvoucher where VchTypeID=1005")

            ' Only ledgers with a nonzero opening balance are read, in LID order, so the progress
            ' label shows LIDs in rising order.
            rss.Open("Select *  from tblledger where opbalance<>0 order by LID")
            frmProgress.Show()
            ' Runs the form's own Load handler with null arguments, so whatever it sets up is in
            ' place before vouchers are written.
            frmLedger_Load(Nothing, Nothing)
            Dim DrAmt As Double, CRAmt As Double, DrLID As Double, CRLID As Double

            Do Until rss.eof

                Dim curVChTypeID As Long = GetMaxID("tblVoucher", "VChID", "", "")

                ' The side is chosen by the ledger's Type text. Only an exact, case-insensitive
                ' match of DEBIT (CUSTOMERS, ASSETS) posts to debit; every other Type posts to
                ' credit. The sign of the balance is dropped. For example, OpBalance -500 with the
                ' debit Type gives DrAmt 500, DrLID = LID, CRAmt 0 and CRLID 0.
                If rss("TYpe").ToUpper = "DEBIT (CUSTOMERS, ASSETS)".ToUpper Then
                    DrAmt = Math.Abs(Val(rss("Opbalance")))
                    CRAmt = 0
                    DrLID = Val(rss("LID"))
                    CRLID = 0

                Else
                    DrAmt = 0
                    CRAmt = Math.Abs(Val(rss("Opbalance")))
                    DrLID = 0
                    CRLID = Val(rss("LID"))

                End If

                ' Skips the insert when both amounts are zero, for example when Val cannot read
                ' OpBalance as a number.
                If CRAmt <> 0 Or DrAmt <> 0 Then
                    ' One of DrLID and CRLID is always 0, so DrLID + CRLID is just this ledger's
                    ' LID. The voucher date is one day before DCSApp.FyStartDate, formatted
                    ' dd/MMM/yyyy. A False return only shows a message and the loop goes on.
                    If VoucherInsert(Val(1), 1005, Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy"), Now.ToLongTimeString.ToString, Val(DrLID.ToString), Val(CRLID.ToString), Val(DrLID + CRLID), DrLID + CRLID, "OPENING", Val(DrAmt), (CRAmt), 1, 1, 0, 0, False, "", "") = False Then MsgBox("failed to update accounts ")


                End If

                ' Shows the LID currently being processed.
                frmProgress.lblStatus.Text = rss("lid")
                frmProgress.changeprgValue(0)
                rss.MoveNext()
            Loop

            frmProgress.Close()
        Catch ex As Exception
            ' Any exception ends the whole run with this message. Vouchers already inserted stay
            ' in place, the progress form's Close call is skipped, and Finished is still shown.
            MsgBox("--")
        End Try
        MsgBox("Finished. ")
    End Sub
    ''' <summary>
    ''' In edit mode (blnEditMode True), reads the ledger whose LID is RefId and copies it into the
    ''' controls. It then lists that ledger's opening vouchers per cost centre in dgvOpening.
    ''' Otherwise it clears the form through ClearControl, passing groupname on.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0, Optional groupname As String = "")
        MblnEditMode = blnEditMode
        ' blnNonEditable is reset on every call and is set only when a user other than DCS opens a
        ' ledger whose tax settings are not DEFAULT.
        blnNonEditable = False
        MGroupName = groupname
        cboCustomerCard.SelectItem(DefaultOfferID)
        ' If the default offer selects the first item, the box shows the text <NONE>.
        If cboCustomerCard.SelectedIndex = 0 Then cboCustomerCard.Text = "<NONE>"
        Try
            If MblnEditMode Then
                Dim TREEFILL As mdlMain.Treeviewdatafil
                ' RefId is joined into the SQL as an Integer. The isnull wrappers turn null flags,
                ' DOB, HSNID and bank columns into 0 or empty text, so the assignments below can
                ' compare and display them.
                rs.Open("select PinCode,LID,LName,CustomerCardID,LAliasName,StateID,GroupName,Type,OpBalance,AppearIn,Address,CreditDays,Phone,Fax,AccountGroupID,RouteID,Area,Notes,TargetAmt,SMSSchID,Email,MobileNo,DiscPer,InterestPer,DummyLName,isnull(BlnBank,0) as BlnBank,CurrencyID,AreaID,PLID,ActiveStatus,EmailAddress,EntryDate,blnBillWise,TDSPer,isnull(DOB,'') as DOB,CCIDS,CurrentBalance,isnull(BlnWallet,0) as BlnWallet ,isnull(blnCoupon,0) as blnCoupon ,TransComn,isnull(BlnSmsWelcome,0) as BlnSmsWelcome,DLNO,TDS,aCCOUNTgROUPid,GROUPNAME,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,HSNCODE,isnull(HSNID,1) as HSNID ,CGSTTaxPer,SGSTTaxPer,IGSTTaxPEr,taxparameter,taxparametertype,Isnull(bankAccountNo,0) as bankAccountNo , Isnull(BankIFSCCode,'') as BankIFSCCode, Isnull(BankNote,'') as BankNote,Isnull(WhatsAppNo,0) as WhatsAppNo,MessagingType  from tblLedger where LID =" & RefId)
                TREEFILL = New mdlMain.Treeviewdatafil
                ' The full tree is built before the node lookup at the end of this block, because
                ' GetNode can only find nodes that already exist.
                TREEFILL.FillTree(trvAccountGroup, "Select * from VWLEDGERTREE Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")

                ' If no row matches RefId, the controls keep their current values, but the
                ' opening-voucher query below still runs.
                If Not rs.eof Then
                    txtName.Tag = rs.fields("LID")

                    ' A ledger whose LID reads as 0 cannot be edited: the close handler runs, and
                    ' the assignments after this block still execute.
                    If Val(txtName.Tag) = 0 Then
                        MsgBox("You can't Edit the Opening balance", MsgBoxStyle.Critical)
                        CmdClose_Click(Nothing, Nothing)

                    End If
                    txtName.Text = rs.fields("Lname")
                    txtAliasName.Text = rs.fields("LaliasName")
                    txtCreditdays.Text = rs.fields("CreditDays")
                    txtCreditlimit.Text = rs.fields("targetAmt")
                    txtEmail.Text = rs.fields("EMAILADDRESS")

                    txtPhone.Text = rs.fields("PHONE")
                    txtmobile.Text = rs.fields("Mobileno")
                    txtPinCode.Text = rs.fields("PinCode")
                    txtOpen.Text = rs.fields("OpBalance")
                    txtDiscountBill.Text = rs.fields("DiscPer")
                    txtTaxNo.Text = rs.fields("Fax")
                    txtaddress.Text = rs.fields("Address")
                    ' Flag columns arrive as 0 or 1; text equal to 0 maps to unchecked and any
                    ' other value to checked.
                    tgsblnBank.Checked = IIf(rs.fields("blnbank").ToString = 0, False, True)
                    tgsblnCoupon.Checked = IIf(rs.fields("blnCoupon").ToString = 0, False, True)
                    tgsBlnWallet.Checked = IIf(rs.fields("blnWallet").ToString = 0, False, True)
                    tgsblnBillWise.Checked = IIf(Val(rs.fields("blnBillWise")) = 0, False, True)
                    txtTransComn.Text = rs.fields("TransComn")
                    TgsSmswelcom.Checked = IIf(rs.fields("blnSmswelcome").ToString = 0, False, True)
                    txtDLNo.Text = rs.fields("DLNO")
                    txtTDS.Text = rs.fields("TDS")
                    txtLedgerAliasNameUnicode.Text = rs.fields("LedgerAliasNameUnicode")
                    txtLedgerNameUnicode.Text = rs.fields("LedgerNameUnicode")
                    txtContactPerson.Text = rs.fields("ContactPerson")
                    cboAccountGroup.Text = rs.fields("GROUPNAME")

                    ' Ids go through Val, so an empty value selects id 0.
                    CboArea.SelectItem(Convert.ToInt32(Val(rs.fields("AreaID"))))
                    cmbState.SelectItem(Convert.ToInt32(Val(rs.fields("StateId"))))
                    txtBankAccountNo.Text = rs.fields("BankAccountNo")
                    txtBankIFSCCode.Text = rs.fields("BankIFSCCode").ToString
                    txtBankNote.Text = rs.fields("BankNote").ToString
                    txtWhatsAppNo.Text = rs.fields("WhatsAppNo").ToString
                    cboHNSCODE.SelectItem(Convert.ToInt32(Val(rs.fields("HSNID"))))
                    txtIGSTPer.Text = Val(rs("iGSTTaxPer"))
                    txtCGSTPer.Text = Val(rs("cGSTTaxPer"))
                    txtSGSTPer.Text = Val(rs("SGSTTaxPer"))
                    cboPriceList.SelectItem(Convert.ToInt32(Val(rs.fields("PLID"))))
                    ' Null concatenated with "" gives "", so a missing value falls back to the
                    ' first item of cboTaxParameterType.
                    cboTaxParameter.Text = IIf((rs.fields("taxparameter") & "") = "", cboTaxParameterType.Items(0), rs.fields("taxparameter"))
                    cboTaxParameterType.Text = IIf((rs.fields("TaxParameterType") & "") = "", cboTaxParameterType.Items(0), rs.fields("TaxParameterType"))

                    CMBmESSAGINGtYPE.Text = rs("MessagingType")


                    ' For any other user, a ledger whose tax parameter or type is not DEFAULT is
                    ' locked and the sub exits. Type, the account group node, customer card,
                    ' active status, DOB and the opening grid are then left unfilled. The DCS user
                    ' only gets a warning and continues.
                    If mdlMain.DCSApp.UserName.ToUpper <> "DCS" And (cboTaxParameter.Text.ToUpper <> "DEFAULT" Or cboTaxParameterType.Text <> "DEFAULT") Then
                        MsgBox("Default properties cannot be edited. Please contact administrator.", MsgBoxStyle.Information)
                        blnNonEditable = True
                        Exit Sub
                    ElseIf mdlMain.DCSApp.UserName.ToUpper = "DCS" Then
                        MsgBox("Please be careful on editing default properties. Check taxparameter and taxparametertypes.", MsgBoxStyle.Information)
                    End If


                    cboDRCR.Text = rs.fields("Type")

                    ' The AccountGroupID text is searched as a node name with the suffix KEY; a
                    ' blank id leaves the tree selection alone.
                    Dim strGroup As String = rs.fields("aCCOUNTGROUPID").ToString
                    If Trim(strGroup) <> "" Then
                        trvAccountGroup.SelectedNode = GetNode((strGroup), trvAccountGroup.Nodes)
                        trvAccountGroup.Select()

                    End If

                    Try
                        ' An unknown customer card id is ignored, so the default offer selected at
                        ' the start of the method stays in place.
                        cboCustomerCard.SelectItem(Convert.ToInt32(Val(rs.fields("CUSTOMERCARDID"))))
                    Catch ex As Exception

                    End Try

                    TGSActive.Checked = IIf(rs.fields("ActiveStatus") = 1, True, False)
                    ' An empty DOB, which isnull turns into '', falls back to the application
                    ' date.
                    DTPDOB.Value = IIf(rs.fields("DOB").ToString = "", Format(DCSApp.AppDate, "dd-MMM-yyyy"), rs.fields("DOB"))
                End If

                ' Sums this ledger's type-1005 vouchers per cost centre and date, counting only
                ' rows where it is the debit ledger; each net value is debit minus credit.
                rs.Open(" Select  DISTINCT v.CCID, c.CCName, v.VchDate, SUM(v.AmountD) - SUM(v.AmountC) As aMOUNT From dbo.tblVoucher AS v INNER Join               dbo.tblCostCentre AS c ON v.CCID = c.CCID Where (v.VchTypeID = 1005) And (v.DrLID = " & RefId & ") Group By v.CCID, c.CCName, v.VchDate")
                Dim Rv As Integer = 0
                While Not rs.eof
                    ' Rows are added only when the grid has more than one column.
                    If dgvOpening.ColumnCount > 1 Then
                        dgvOpening.Rows.Add()
                        dgvOpening.Rows(Rv).Cells(0).Value = rs.fields("ccname").ToString
                        ' The cell tag stores the CCID, looked up by cost centre name with single
                        ' quotes doubled for the SQL literal.
                        dgvOpening.Rows(Rv).Cells(0).Tag = GetTableValue("tblCostCentre", "CCID", "where ccname='" & Replace(CStr(dgvOpening.Rows(Rv).Cells(0).Value), "'", "''") & "'")
                        dgvOpening.Rows(Rv).Cells(1).Value = Format(CDate(rs.fields("VchDate").ToString), "dd-MMM-yyyy")
                        ' A negative net goes into column 2 as a positive number, and a positive
                        ' net goes into column 3. For example, AmountD 0 and AmountC 300 give
                        ' -300, so column 2 gets 300 and column 3 gets 0.
                        If Val(rs("aMOUNT")) < 0 Then
                            dgvOpening.Rows(Rv).Cells(2).Value = Math.Abs(Val(rs("aMOUNT")))
                            dgvOpening.Rows(Rv).Cells(3).Value = 0
                        Else
                            dgvOpening.Rows(Rv).Cells(2).Value = 0
                            dgvOpening.Rows(Rv).Cells(3).Value = Math.Abs(Val(rs("aMOUNT")))
                        End If
                    End If
                    rs.MoveNext()
                    Rv = Rv + 1
                End While
                ' Recomputes the opening totals once the grid rows are in place.
                CalcTotalOpenAmount()
            Else

                ClearControl(groupname)
                ' ClearControl has just blanked the mobile field; stringpass is written after that
                ' call so it is not wiped.
                txtmobile.Text = stringpass

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Depth-first search for the node named text &amp; "KEY" that returns the first match, or
    ''' Nothing. For example, text 12 matches a node named 12KEY.
    ''' </summary>
    Private Function GetNode(ByVal text As String, ByVal parentCollection As System.Windows.Forms.TreeNodeCollection) As System.Windows.Forms.TreeNode
        Dim cNode As System.Windows.Forms.TreeNode
        Dim FoundNode As System.Windows.Forms.TreeNode = Nothing
        Try
            For Each cNode In parentCollection
                If cNode.Name = text & "KEY" Then
                    FoundNode = cNode
                ElseIf cNode.GetNodeCount(False) > 0 Then
                    ' A failed search of a subtree returns Nothing, so the loop moves on to the
                    ' next sibling; a hit triggers the Exit For below.
                    FoundNode = GetNode(text, cNode.Nodes)
                End If
                If Not FoundNode Is Nothing Then
                    Exit For
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        GetNode = FoundNode
    End Function
    ''' <summary>
    ''' Resets every field for a new ledger. For groupName CUSTOMER or SUPPLIER, the tree is
    ''' restricted to accountgroupid 10 or 11 and group index 0 or 1 is selected; any other value
    ''' gives the full tree and index 2. Afterwards, party details are prefilled from frmtransaction
    ''' and then formpassed.
    ''' </summary>
    Private Sub ClearControl(Optional ByVal groupName As String = "")
        Try
            Dim TREEFILL As mdlMain.Treeviewdatafil
            TREEFILL = New mdlMain.Treeviewdatafil
            If groupName.ToUpper = "CUSTOMER" Then
                TREEFILL.FillTree(trvAccountGroup, "Select * from VWLEDGERTREE where accountgroupid = 10 Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                Me.cboAccountGroup.SelectedIndex = 0
            ElseIf groupName.ToUpper = "SUPPLIER" Then
                TREEFILL.FillTree(trvAccountGroup, "Select * from VWLEDGERTREE where accountgroupid = 11 Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                Me.cboAccountGroup.SelectedIndex = 1
            Else
                TREEFILL.FillTree(trvAccountGroup, "Select * from VWLEDGERTREE Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
                Me.cboAccountGroup.SelectedIndex = 2
            End If

            txtName.Tag = 0
            txtName.Text = ""
            txtAliasName.Text = ""
            txtCreditdays.Text = 0
            txtCreditlimit.Text = 0
            txtEmail.Text = ""
            txtPhone.Text = ""
            txtmobile.Text = ""
            lblDiffOpn.Text = ""
            txtOpen.Text = 0
            txtDiscountBill.Text = 0
            txtTaxNo.Text = ""
            txtaddress.Text = ""
            ' An empty HSN list gets a NOT APPLICABLE item, so that setting index 0 does not fail.
            If cboHNSCODE.Items.Count = 0 Then
                cboHNSCODE.AddItem("NOT APPLICABLE", -1, "NOT APPLICABLE", -1)
                cboHNSCODE.SelectedIndex = 0
            Else
                cboHNSCODE.SelectedIndex = 0
            End If

            txtIGSTPer.Text = ""
            txtSGSTPer.Text = ""
            tgsblnBank.Checked = False
            tgsblnCoupon.Checked = False
            tgsBlnWallet.Checked = False
            TgsSmswelcom.Checked = False
            tgsblnBillWise.Checked = False
            If CboArea.Items.Count > 0 Then CboArea.SelectedIndex = 0
            If cboPriceList.Items.Count > 0 Then cboPriceList.SelectedIndex = 0
            If cboTaxParameterType.Items.Count > 0 Then cboTaxParameterType.SelectedIndex = 0
            If cboTaxParameter.Items.Count > 0 Then cboTaxParameter.SelectedIndex = 0
            ' -1 leaves these boxes with no selection; the customer card is then set back to the
            ' default offer.
            cboSMSSchID.SelectedIndex = -1
            cboCustomerCard.SelectedIndex = -1
            cboCustomerCard.SelectItem(DefaultOfferID)
            txtDLNo.Text = ""
            txtTDS.Text = 0
            cboDRCR.SelectedIndex = 0
            txtTransComn.Text = 0
            TGSActive.Checked = True
            DTPDOB.Value = VB.Format(VB.DateAndTime.Now(), "dd-MMM-yyyy")
            txtLedgerAliasNameUnicode.Text = ""
            txtLedgerNameUnicode.Text = ""
            txtContactPerson.Text = ""
            txtBankAccountNo.Text = ""
            txtBankIFSCCode.Text = ""
            txtBankNote.Text = ""
            txtWhatsAppNo.Text = ""

            ' A new ledger starts in the application's own state.
            cmbState.SelectItem(Val(DCSApp.stateID))
            If frmtransaction.txtpartyName.Text <> "" Then
                txtName.Text = frmtransaction.txtpartyName.Text

            End If
            ' Non-empty values from formpassed are applied after frmtransaction's, so they win for
            ' the name.
            If Not formpassed Is Nothing Then
                If formpassed.txtpartyName.Text <> "" Then
                    txtName.Text = formpassed.txtpartyName.Text

                End If
                If formpassed.txtpartyAddress.Text <> "" Then
                    txtaddress.Text = formpassed.txtpartyAddress.Text
                End If
                If formpassed.txtGSTNo.Text <> "" Then
                    txtTaxNo.Text = formpassed.txtGSTNo.Text
                End If
                If formpassed.txtMobileNo.Text <> "" Then
                    txtmobile.Text = formpassed.txtMobileNo.Text
                End If

            End If

            ' Selects the default offer again after the prefill steps above.
            cboCustomerCard.SelectItem(DefaultOfferID)
            txtName.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F5 saves the ledger. A form-level KeyDown only sees keys pressed in child controls when
    ''' KeyPreview is enabled.
    ''' </summary>
    Private Sub frmLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                btnSave_Click(Me, e)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
