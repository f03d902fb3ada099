' Saves the employee entry form to the database, either inserting a new tblEmployee row or
' updating the existing one, depending on MblnEditMode. The Save click handler first checks the
' user's permission and validates the form. It then builds one SQL statement from the form
' controls, doubling single quotes in text and formatting dates as day/month-name/year. For a new
' entry with the staff ledger toggle on, it also builds a tblledger insert, which runs only after
' the employee statement reports rows. A photo other than the default resource image is stored
' before the main statement runs. The form then resets for the next entry or closes.
Imports BarcodeFree
Imports BSLocalDBEntry.clsBSLocalDBEntry

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception raised inside the Try block is shown in a message box and the cursor is reset,
    ''' so a failure does not leave the wait cursor on.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' The activity checked depends on the mode: UpdateEntry when MblnEditMode is True,
        ' new_Entry otherwise. A False result leaves the form untouched.
        If CheckUserPermission(IIf(MblnEditMode = True, UserActivity.UpdateEntry, UserActivity.new_Entry), "Employee", False, "") = False Then
            Exit Sub
        End If

        Try

            Dim strQuery As String
            Dim strAddQuery As String
            Dim intMaxId, intLid As Integer
            Dim strEmpId As String
            Dim strMartialStatus As String
            Dim strSex As String
            Dim strcostcentreid As String


            ' Trim makes a name of only spaces count as empty, so "   " is rejected and focus goes
            ' back to the name box.
            If Trim(txtName.Text.ToString) = "" Then
                MessageBox.Show("Please Enter EmployeeName")
                txtName.Focus()
                Exit Sub
            End If

            strAddQuery = String.Empty
            ' Looks up any existing EmpID for the typed code. Doubling quotes keeps a code such as
            ' O'Neil from ending the WHERE literal early. The result is used only in new-entry
            ' mode, where an empty string means the code is not taken yet.
            strEmpId = GetTableValue("tblEmployee", "EmpID", " where EmpCode='" & Replace(txtEmpCode.Text.ToString, "'", "''") & "'")

            ' The stored marital status is whichever caption the toggle shows, its OnText or
            ' OffText, rather than a 1/0 flag.
            If tgsMaritalStatus.Checked Then
                strMartialStatus = tgsMaritalStatus.OnText.ToString
            Else
                strMartialStatus = tgsMaritalStatus.OffText.ToString
            End If

            ' When the gender box is empty, strSex stays Nothing, and the & concatenations below
            ' turn that into empty text between the quotes.
            If cmbgender.Text <> "" Then strSex = cmbgender.SelectedItem.ToString


            ' A Tag of 1 on the ledger combo stops the save with the default-employee message,
            ' even though the earlier checks passed.
            If Val(cmbEmployeeLedger.Tag) = 1 Then
                MsgBox("You Can't Edit Default Employee")
                Exit Sub
            End If
            strcostcentreid = ""
            ' The checked cost centres come back as one string, which both the insert and the
            ' update write into CostCentreID as quoted text.
            strcostcentreid = chklCostCenter.GetCheckedItemdata()
            If MblnEditMode = False Then
                ' The new employee ID comes from GetMaxID on tblEmployee.EmpID. A ledger ID is
                ' fetched only when the staff ledger toggle is on; otherwise intLid stays 0 and 0
                ' is written to the employee's LID column.
                intMaxId = GetMaxID("tblEmployee", "EmpID", "", "")

                If tgsStaffLedger.Checked Then
                    intLid = GetMaxID("tblLedger", "LID", "", "")
                End If

                ' The duplicate-code check comes after the ID lookups but before anything is
                ' written, so a duplicate exits with no changes and without the wait cursor.
                If strEmpId <> "" Then
                    MessageBox.Show("Employee Code Already Exists")
                    txtEmpCode.Focus()
                    Exit Sub
                End If
                ' Once the wait cursor is set, no Exit Sub follows, so it is always reset either
                ' at the end or in the Catch.
                Me.Cursor = Cursors.WaitCursor

                ' Columns and values are matched only by position, so a new column needs its value
                ' at the same place in the values list. Numeric fields go through Val: "12abc"
                ' becomes 12 and a blank becomes 0. Dates use the "dd/MMM/yyyy" pattern.
                ' LastUpdateDate and LastUpdateTime are each read from Now separately.
                strQuery = "Insert Into tblEmployee(EmpID,Name,Address,NameOfFather,PhNo,MaritialStatus,NoOfFamilyMembers," & _
                    "NameOFNominee,Spouse,SpouseEmployed,OwnerOfResidence,PANNo,BloodGroup,Designation,Qualification,Sex,DOB,DOJ,DOI," & _
                    "PensionAccNo,GPFAccNo,GSLIAccNo,LICPolicyNo,LICMonthlyPremium,LICDateofMaturity,CategoryID,DateofPromotion," & _
                    "DateofRetirement,GISAccNo,BankAccNo,Commission,CommissionAmt,blnSalesStaff,PhotoPath,InsCompany,EmpCode,Active," & _
                    "DrivingLicenceNo,DrivingLicenceExpiry,PassportNo,PassportExpiry,TargetAmount,IncentivePer,SortOrder,PWD,EnrollNo,blnStatus,Holidays,salarypermonth,LID," & _
                    "UserID,SystemName,LastUpdateDate,CostCentreID,LastUpdateTime) values (" & intMaxId & ",'" & Replace(txtName.Text.ToString, "'", "''") & "','" & Replace(txtAddress.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtFathersName.Text.ToString, "'", "''") & "','" & Replace(txtPhone.Text.ToString, "'", "''") & "','" & strMartialStatus & "','" & Replace(txtNoOfFamilyMembers.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtNominee.Text.ToString, "'", "''") & "','" & Replace(txtSpouseName.Text.ToString, "'", "''") & "'," & _
                    "" & IIf(tgsSpouseEmployed.Checked = True, 1, 0) & "," & _
                    "" & IIf(tgsOwnerOfResidence.Checked = True, 1, 0) & ",'" & Replace(txtPanNo.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtBloodGroup.Text.ToString, "'", "''") & "','" & Replace(txtDesignation.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtQualification.Text.ToString, "'", "''") & "', '" & strSex & "'," & _
                    "'" & Format(dtpDOB.Value, "dd/MMM/yyyy") & "'," & _
                    "'" & Format(dtpDOJ.Value, "dd/MMM/yyyy") & "'," & _
                    "'" & Format(dtpDOI.Value, "dd/MMM/yyyy") & "'," & _
                    "'" & Replace(txtPensionAccNo.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtGpfAccNo.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtGSLIAccNo.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtInsurancePolicyNo.Text.ToString, "'", "''") & "'," & _
                    "" & Val(txtInsurancemonthlypremium.Text.ToString) & "," & _
                    "'" & Format(dtpInsDateofMaturity.Value, "dd/MMM/yyyy") & "'," & _
                    "" & cmbEmployeeeCategory.ItemData(cmbEmployeeeCategory.SelectedIndex) & ",'" & Format(dtpDateOfPromtotion.Value, "dd/MMM/yyyy") & "'," & _
                    "'" & Format(dtpDateofRetirement.Value, "dd/MMM/yyyy") & "','" & Replace(txtGroupInsSchedNo.Text.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtBankAccNo.Text.ToString, "'", "''") & "'," & _
                    "" & Val(txtCommision.Text.ToString) & "," & _
                    "" & Val(txtCommissionAmt.Text.ToString) & "," & _
                    "" & IIf(tgsSalesMan.Checked = True, 1, 0) & ",'" & Replace(imagepath.ToString, "'", "''") & "'," & _
                    "'" & Replace(txtInsuranceCompany.Text.ToString, "'", "''") & "','" & Replace(txtEmpCode.Text.ToString, "'", "''") & "'," & _
                    "" & IIf(tgsDeactivate.Checked = True, 1, 0) & ",'" & Replace(txtDrivingLicenceNumber.Text.ToString, "'", "''") & "'," & _
                    "'" & Format(dtpDrivingLicenceNo.Value, "dd/MMM/yyyy") & "'," & _
                    "'" & Replace(txtPassportNumber.Text.ToString, "'", "''") & "'," & _
                    "'" & Format(dtpPassportExpiry.Value, "dd/MMM/yyyy") & "'," & _
                    "" & Val(txtTargetAmountForIncentive.Text.ToString) & "," & _
                    "" & Val(txtIncentives.Text.ToString) & "," & _
                    "" & Val(txtSortID.Text.ToString) & ",'" & Replace(txtpwd.Text.ToString, "'", "''") & "'," & _
                    "" & Val(txtEnrollment.Text.ToString) & "," & _
                    "" & IIf(tgsSpouseEmployed.Checked = 1, 1, 0) & ",'" & Replace(txtPermissibleHolidays.Text.ToString, "'", "''") & "'," & _
                    "" & Val(txtSalaryPerMonth.Text) & "," & _
                    "" & intLid & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(DateAndTime.Now, "dd/MMM/yyyy") & "','" & strcostcentreid & "','" & Format(DateAndTime.Now, "HH:mm:ss") & "')"

                If tgsStaffLedger.Checked Then
                    ' The ledger row uses the same intLid that the employee insert writes to LID,
                    ' which links the two rows. The alias is the employee code with "(EM)"
                    ' appended, so code E01 gives E01(EM). Name and alias are also written as N''
                    ' Unicode literals. Dates here use "dd-MMM-yyyy" with dashes. The commission
                    ' text goes into TransComn and the driving licence number into DLNO.
                    strAddQuery = " Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,PHONE,Mobileno,OpBalance,DiscPer,address," & _
                                  "ActiveStatus,DOB,AreaID,PLId,Type,Blnbank,BlnWallet ,blnCoupon ,blnSMSWelcome,TransComn,DLNO ," & _
                                  "GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId," & _
                                  "HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter,HSNID,BankAccountNo,BankIFSCCode,BankNote,WhatsAppNo,Entrydate,CustomerCardID,UserID,SystemName,LastUpdateDate,LastUpdateTime,EmailAddress,FAX)values (" & _
                                  "" & intLid & ",'" & Replace(txtName.Text.ToString, "'", "''") & "'," & _
                                  "'" & Replace(txtEmpCode.Text.ToString, "'", "''") & "(EM)'," & Val(0) & "," & Val(0) & ",'" & Replace(txtPhone.Text.ToString, "'", "''") & "'," & _
                                  "'" & Replace(txtPhone.Text.ToString, "'", "''") & "'," & Val(0) & "," & Val(0) & " ," & _
                                  "'" & Replace(txtAddress.Text.ToString, "'", "''") & "'," & 1 & ",'" & Format(dtpDOB.Value, "dd-MMM-yyyy") & "',1,1," & _
                                  "'Debit(Customers, Assets)',0,0,0,0," & Val(txtCommision.Text) & ",'" & Replace(txtDrivingLicenceNumber.Text.ToString, "'", "''") & "','LEDGER'," & Val(20) & ",0," & _
                                  "N'" & Replace(txtName.Text.ToString, "'", "''") & "',N'" & Replace(txtEmpCode.Text.ToString, "'", "''") & "(EM)','',32,'0',0,0,0,'DEFAULT','1' ,0 , '', '',0,'" & Format(Date.Now, "dd-MMM-yyyy") & "',0,1 , '" & DCSApp.StrComputerName & "' , '" & Format(Date.Now, "dd-MMM-yyyy") & "','00:00:00','','')"

                End If

                ' Is compares object references, so the photo is saved only when the picture box
                ' holds something other than the placeholder image.
                If Not pbEmployee.Image Is My.Resources.man Then
                    ' The photo is stored under the new intMaxId before the employee INSERT itself
                    ' is executed.
                    SaveImageBinary(intMaxId, txtEmpCode.Text.ToString, "Employee", pbEmployee)
                End If

            Else

                ' The row to update is found by the EmpID held in txtName.Tag, and Val turns a
                ' blank or non-numeric tag into 0. LID, blnStatus and Holidays are not in the SET
                ' list, so an edit leaves their stored values as they are. No ledger statement is
                ' built in this branch.
                strQuery = "Update tblEmployee set Name = '" & Replace(txtName.Text.ToString, "'", "''") & "',Address='" & Replace(txtAddress.Text.ToString, "'", "''") & "'," & _
                       "NameOfFather='" & Replace(txtFathersName.Text.ToString, "'", "''") & "',PhNo='" & Replace(txtPhone.Text.ToString, "'", "''") & "'," & _
                       "MaritialStatus='" & strMartialStatus & "',NoOfFamilyMembers='" & Replace(txtNoOfFamilyMembers.Text.ToString, "'", "''") & "'," & _
                       "NameOFNominee='" & Replace(txtNominee.Text.ToString, "'", "''") & "',Spouse='" & Replace(txtSpouseName.Text.ToString, "'", "''") & "'," & _
                       "SpouseEmployed=" & IIf(tgsSpouseEmployed.Checked = True, 1, 0) & "," & _
                       "OwnerOfResidence=" & IIf(tgsOwnerOfResidence.Checked = True, 1, 0) & "," & _
                       "PANNo='" & Replace(txtPanNo.Text.ToString, "'", "''") & "',BloodGroup='" & Replace(txtBloodGroup.Text.ToString, "'", "''") & "'," & _
                       "Designation='" & Replace(txtDesignation.Text.ToString, "'", "''") & "',Qualification='" & Replace(txtQualification.Text.ToString, "'", "''") & "'," & _
                       "Sex='" & strSex & "',DOB='" & Format(dtpDOB.Value, "dd/MMM/yyyy") & "'," & _
                       "DOJ='" & Format(dtpDOJ.Value, "dd/MMM/yyyy") & "'," & _
                       "DOI='" & Format(dtpDOI.Value, "dd/MMM/yyyy") & "'," & _
                       "PensionAccNo='" & Replace(txtPensionAccNo.Text.ToString, "'", "''") & "'," & _
                       "GPFAccNo='" & Replace(txtGpfAccNo.Text.ToString, "'", "''") & "',GSLIAccNo='" & Replace(txtGSLIAccNo.Text.ToString, "'", "''") & "'," & _
                       "LICPolicyNo='" & Replace(txtInsurancePolicyNo.Text.ToString, "'", "''") & "'," & _
                       "LICMonthlyPremium='" & Replace(txtInsurancemonthlypremium.Text.ToString, "'", "''") & "'," & _
                       "LICDateofMaturity='" & Format(dtpInsDateofMaturity.Value, "dd/MMM/yyyy") & "'," & _
                       "CategoryID=" & cmbEmployeeeCategory.ItemData(cmbEmployeeeCategory.SelectedIndex) & "," & _
                       "DateofPromotion='" & Format(dtpDateOfPromtotion.Value, "dd/MMM/yyyy") & "'," & _
                       "DateofRetirement='" & Format(dtpDateofRetirement.Value, "dd/MMM/yyyy") & "',GISAccNo='" & Replace(txtGroupInsSchedNo.Text.ToString, "'", "''") & "'," & _
                       "BankAccNo='" & Replace(txtBankAccNo.Text.ToString, "'", "''") & "',Commission=" & Val(txtCommision.Text.ToString) & "," & _
                       "CommissionAmt=" & Val(txtCommissionAmt.Text.ToString) & ",blnSalesStaff=" & IIf(tgsSalesMan.Checked = True, 1, 0) & "," & _
                       "PhotoPath='" & Replace(imagepath.ToString, "'", "''") & "'," & _
                       "InsCompany='" & Replace(txtInsuranceCompany.Text.ToString, "'", "''") & "',EmpCode='" & Replace(txtEmpCode.Text.ToString, "'", "''") & "'," & _
                        "DrivingLicenceNo='" & Replace(txtDrivingLicenceNumber.Text.ToString, "'", "''") & "',DrivingLicenceExpiry='" & Format(dtpDrivingLicenceNo.Value, "dd/MMM/yyyy") & "'," & _
                        "PassportNo='" & Replace(txtPassportNumber.Text.ToString, "'", "''") & "'," & _
                        "PassportExpiry='" & Format(dtpPassportExpiry.Value, "dd/MMM/yyyy") & "',Active=" & IIf(tgsDeactivate.Checked = True, 1, 0) & "," & _
                        "TargetAmount='" & Replace(txtTargetAmountForIncentive.Text.ToString, "'", "''") & "',IncentivePer='" & Replace(txtIncentives.Text.ToString, "'", "''") & "'," & _
                        "SortOrder='" & Replace(txtSortID.Text.ToString, "'", "''") & "',PWD='" & Replace(txtpwd.Text.ToString, "'", "''") & "'," & _
                        "EnrollNo='" & Val(txtEnrollment.Text.ToString) & "', salarypermonth=" & Val(txtSalaryPerMonth.Text) & " , CostCentreID='" & strcostcentreid & "', UserID  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "'," & _
                        "LastUpdateDate ='" & Format(DateAndTime.Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(DateAndTime.Now, "HH:mm:ss") & "' where EmpID=" & Val(txtName.Tag.ToString) & ""
                ' Same placeholder check as for inserts, but the image is keyed by the EmpID taken
                ' from txtName.Tag.
                If Not pbEmployee.Image Is My.Resources.man Then
                    UpdateImageBinary(CInt(Val(txtName.Tag.ToString)), txtEmpCode.Text.ToString, "Employee", pbEmployee)
                End If

            End If

            ' The built statement is passed to cn.Execute. A RecordCount of 0 afterwards counts as
            ' failure: a message is shown, then an exception is thrown, so the ledger insert and
            ' the form reset below are skipped.
            cn.Execute(strQuery)
            If cn.RecordCount = 0 Then

                MsgBox("Unable to update to  Database tables" & rs.Exception)
                Dim errUpdate As New Exception("Unable to update to  Database tables")
                Throw errUpdate
            End If
            ' The ledger insert runs only for a new entry with the toggle on, and only once the
            ' employee statement has passed the RecordCount check.
            If tgsStaffLedger.Checked And MblnEditMode = False Then
                cn.Execute(strAddQuery)
            End If
            If MblnEditMode = False Then

                ' After a new entry, Loadwindow(False, 0) reloads the form for the next record.
                ' Focus returns to the name box only if that box is enabled and visible. An edit
                ' closes the form instead.
                Loadwindow(False, 0)
                If txtName.Enabled = True And txtName.Visible = True Then txtName.Focus()
            Else
                Me.Close()
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' For the RecordCount failure above, this shows a second message with the thrown text
            ' after the first MsgBox.
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
