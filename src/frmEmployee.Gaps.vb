' Fills and resets the employee entry form and handles its smaller controls. Loadwindow first
' refills the pay category and cost centre lists, then clears the fields through ClearControl, and
' in edit mode fills them from one tblEmployee row, so the lists are in place before a saved
' category or cost centre is selected. The photo path is held in imagepath, which ClearControl,
' loading, browsing and photo removal all set, and the record id sits in the Tag of txtName and
' cmbEmployeeLedger. The remaining handlers open the search and settings windows, mark a duplicate
' code, move focus on Enter and show tooltips.
Partial Public Class frmEmployee

    ''' <summary>
    ''' The mode is stored before anything else so handlers such as the code check read it; with
    ''' blnEditMode False the RefId is ignored and the form is left empty for a new entry. Any
    ''' exception from the queries or controls is shown in a message box and stops the remaining
    ''' steps.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            ' The two sqlControl objects are created on first use and reused by later calls, so a
            ' reload does not replace them.
            If cn Is Nothing Then cn = New sqlControl
            If rs Is Nothing Then rs = New sqlControl
            ' Both lists are cleared before refilling so calling Loadwindow again does not
            ' duplicate entries.
            cmbEmployeeeCategory.Items.Clear()
            rs.Open("select CategoryID,Category from tblPayCategories order by Category")
            Do While Not rs.eof
                ' Appending an empty string turns a DBNull column into text, and Val of that text
                ' gives 0 for an empty id.
                cmbEmployeeeCategory.AddItem(rs("Category") & "", Val(rs("CategoryID") & ""))
                rs.MoveNext()
            Loop
            chklCostCenter.Items.Clear()
            rs.Open("select CCID,CCName from tblCostCentre order by CCName")
            Do While Not rs.eof
                ' Cost centres are added unchecked; in edit mode they are checked later from the
                ' employee row.
                chklCostCenter.AddItem(rs("CCName") & "", Val(rs("CCID") & ""), False)
                rs.MoveNext()
            Loop
            ' Runs after the lists are filled so the first category can be selected as the
            ' default.
            ClearControl()
            If MblnEditMode = True Then
                ' The id goes in as a parameter on the same rs object, which is then opened for
                ' the single row.
                rs.AddParam("@EmpID", RefId)
                rs.Open("select * from tblEmployee where EmpID=@EmpID")
                ' If no row has this id, the form stays as ClearControl left it.
                If Not rs.eof Then
                    ' Both Tags hold the EmpID of the loaded row; ClearControl sets them back to
                    ' 0.
                    txtName.Tag = rs("EmpID")
                    cmbEmployeeLedger.Tag = rs("EmpID")
                    txtName.Text = rs("Name") & ""
                    txtEmpCode.Text = rs("EmpCode") & ""
                    txtAddress.Text = rs("Address") & ""
                    txtFathersName.Text = rs("NameOfFather") & ""
                    txtPhone.Text = rs("PhNo") & ""
                    ' The toggle is on only when the stored text equals the toggle's own OnText,
                    ' so any other value, including null, leaves it off.
                    tgsMaritalStatus.Checked = (rs("MaritialStatus") & "" = tgsMaritalStatus.OnText)
                    txtNoOfFamilyMembers.Text = rs("NoOfFamilyMembers") & ""
                    txtNominee.Text = rs("NameOFNominee") & ""
                    txtSpouseName.Text = rs("Spouse") & ""
                    ' Flag columns count as set only when their value is 1; a null or text value
                    ' becomes 0 through Val and leaves the toggle off.
                    tgsSpouseEmployed.Checked = Val(rs("SpouseEmployed") & "") = 1
                    tgsOwnerOfResidence.Checked = Val(rs("OwnerOfResidence") & "") = 1
                    txtPanNo.Text = rs("PANNo") & ""
                    txtBloodGroup.Text = rs("BloodGroup") & ""
                    txtDesignation.Text = rs("Designation") & ""
                    txtQualification.Text = rs("Qualification") & ""
                    ' An empty Sex value leaves the gender box as it was.
                    If rs("Sex") & "" <> "" Then cmbgender.SelectedItem = rs("Sex") & ""
                    ' A picker is assigned only when the column holds a date, so a null keeps the
                    ' picker's current value instead of raising an error.
                    If IsDate(rs("DOB")) Then dtpDOB.Value = rs("DOB")
                    If IsDate(rs("DOJ")) Then dtpDOJ.Value = rs("DOJ")
                    If IsDate(rs("DOI")) Then dtpDOI.Value = rs("DOI")
                    txtPensionAccNo.Text = rs("PensionAccNo") & ""
                    txtGpfAccNo.Text = rs("GPFAccNo") & ""
                    txtGSLIAccNo.Text = rs("GSLIAccNo") & ""
                    txtInsurancePolicyNo.Text = rs("LICPolicyNo") & ""
                    txtInsurancemonthlypremium.Text = rs("LICMonthlyPremium") & ""
                    If IsDate(rs("LICDateofMaturity")) Then dtpInsDateofMaturity.Value = rs("LICDateofMaturity")
                    cmbEmployeeeCategory.SelectItem(Val(rs("CategoryID") & ""))
                    If IsDate(rs("DateofPromotion")) Then dtpDateOfPromtotion.Value = rs("DateofPromotion")
                    If IsDate(rs("DateofRetirement")) Then dtpDateofRetirement.Value = rs("DateofRetirement")
                    txtGroupInsSchedNo.Text = rs("GISAccNo") & ""
                    txtBankAccNo.Text = rs("BankAccNo") & ""
                    txtCommision.Text = rs("Commission") & ""
                    txtCommissionAmt.Text = rs("CommissionAmt") & ""
                    tgsSalesMan.Checked = Val(rs("blnSalesStaff") & "") = 1
                    imagepath = rs("PhotoPath") & ""
                    txtInsuranceCompany.Text = rs("InsCompany") & ""
                    tgsDeactivate.Checked = Val(rs("Active") & "") = 1
                    txtDrivingLicenceNumber.Text = rs("DrivingLicenceNo") & ""
                    If IsDate(rs("DrivingLicenceExpiry")) Then dtpDrivingLicenceNo.Value = rs("DrivingLicenceExpiry")
                    txtPassportNumber.Text = rs("PassportNo") & ""
                    If IsDate(rs("PassportExpiry")) Then dtpPassportExpiry.Value = rs("PassportExpiry")
                    txtTargetAmountForIncentive.Text = rs("TargetAmount") & ""
                    txtIncentives.Text = rs("IncentivePer") & ""
                    txtSortID.Text = rs("SortOrder") & ""
                    txtpwd.Text = rs("PWD") & ""
                    txtEnrollment.Text = rs("EnrollNo") & ""
                    txtPermissibleHolidays.Text = rs("Holidays") & ""
                    txtSalaryPerMonth.Text = rs("salarypermonth") & ""
                    ' The staff ledger toggle is on when the row links to a ledger, meaning a LID
                    ' above 0.
                    tgsStaffLedger.Checked = Val(rs("LID") & "") > 0
                    ' CostCentreID holds a comma-separated list that is passed to SelectItem one
                    ' id at a time, for example 3,7 gives 3 and then 7; an empty value splits into
                    ' one empty string.
                    For Each id As String In Split(rs("CostCentreID") & "", ",")
                        chklCostCenter.SelectItem(id, False)
                    Next
                    ' Runs last, with the code already shown in txtEmpCode, and targets
                    ' pbEmployee, which ClearControl had set to the default picture.
                    RetriveBinaryImage(RefId, txtEmpCode.Text, "Employee", pbEmployee, True)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ClearControl()
        txtName.Tag = 0
        cmbEmployeeLedger.Tag = 0
        imagepath = ""
        ' The text boxes are walked as one array; a text box added to the form is cleared here
        ' only once it is added to this list.
        For Each tb As DCSCustomControls.TextBoxDCS In New DCSCustomControls.TextBoxDCS() {txtName, txtEmpCode, txtAddress, txtFathersName, txtPhone, txtNoOfFamilyMembers, txtNominee, txtSpouseName, txtPanNo, txtBloodGroup, txtDesignation, txtQualification, txtPensionAccNo, txtGpfAccNo, txtGSLIAccNo, txtInsurancePolicyNo, txtInsurancemonthlypremium, txtGroupInsSchedNo, txtBankAccNo, txtCommision, txtCommissionAmt, txtInsuranceCompany, txtDrivingLicenceNumber, txtPassportNumber, txtTargetAmountForIncentive, txtIncentives, txtSortID, txtpwd, txtEnrollment, txtPermissibleHolidays, txtSalaryPerMonth}
            tb.Text = ""
        Next
        ' The first category becomes the default only when the list has any entries.
        If cmbEmployeeeCategory.Items.Count > 0 Then cmbEmployeeeCategory.SelectedIndex = 0
        For i As Integer = 0 To chklCostCenter.Items.Count - 1
            chklCostCenter.SetItemChecked(i, False)
        Next
        pbEmployee.Image = My.Resources.man
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Try
            OpenFileDialog1.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                imagepath = OpenFileDialog1.FileName
                ' The file is read into memory and the image built from a memory stream, so the
                ' picture box does not keep the chosen file open.
                pbEmployee.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(imagepath)))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnDeletePhoto_Click(sender As Object, e As EventArgs) Handles btnDeletePhoto.Click
        ' Clearing imagepath together with the picture keeps the two in step; the default picture
        ' comes from the project resources.
        imagepath = ""
        pbEmployee.Image = My.Resources.man
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' OrElse skips the question when no name has been typed, so an empty form closes at once;
        ' answering No returns focus to the name.
        If txtName.Text = "" OrElse MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Me.Close()
        Else
            txtName.Focus()
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Passes an empty fifth argument, where the Down key in the code box passes the code typed
        ' so far.
        ShowSearch(Me, "SELECT EmpID ,Name ,Address ,PhNo FROM tblEmployee order by Name", "Employee", 0, "", "", Date.MinValue, Date.MinValue)
    End Sub

    Private Sub txtEmpCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEmpCode.KeyDown
        If e.KeyCode = Keys.Down Then
            ShowSearch(Me, "SELECT EmpID ,Name ,Address ,PhNo FROM tblEmployee order by Name", "Employee", 0, txtEmpCode.Text, "", Date.MinValue, Date.MinValue)
        End If
    End Sub

    Private Sub txtEmpCode_TextChanged(sender As Object, e As EventArgs) Handles txtEmpCode.TextChanged
        ' Red marks a code already stored on another employee, and only while entering a new one;
        ' in edit mode or with an empty code the text stays black. Single quotes are doubled so a
        ' code containing an apostrophe still forms a valid SQL literal, and the lookup runs on
        ' every change of the text.
        txtEmpCode.ForeColor = If(MblnEditMode = False AndAlso txtEmpCode.Text <> "" AndAlso GetTableValue("tblEmployee", "EmpID", " where EmpCode='" & Replace(txtEmpCode.Text, "'", "''") & "'") <> "", Color.Red, Color.Black)
    End Sub

    Private Sub tgs_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsMaritalStatus.KeyDown, tgsOwnerOfResidence.KeyDown, tgsSalesMan.KeyDown, tgsSpouseEmployed.KeyDown, tgsStaffLedger.KeyDown, cmbEmployeeLedger.KeyDown
        ' Enter moves focus to the next tab-stop control in tab order, wrapping after the last
        ' one, as Tab would.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        ' The settings form is the default instance, given the main window as parent before it is
        ' shown, and its Loadwindow runs after Show with edit mode on and id 0.
        frmMasterSettings.MdiParent = frmMDIParent
        frmMasterSettings.SetVchSettings("Employee")
        frmMasterSettings.Show()
        frmMasterSettings.Loadwindow(True, 0)
        frmMasterSettings.Focus()
    End Sub

    Private Sub lbtnCreateUserAccount_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbtnCreateUserAccount.LinkClicked
        LoadForm("USER", False, 0)
    End Sub

    Private Sub btn_MouseHover(sender As Object, e As EventArgs) Handles btnBrowse.MouseHover, btnClose.MouseHover, btnDeletePhoto.MouseHover, btnSave.MouseHover, btnSearch.MouseHover, btnSettings.MouseHover
        ' The table is rebuilt on each hover; every button listed in Handles has an entry, so the
        ' lookup by sender finds its text.
        Dim tips As New Dictionary(Of Object, String) From {{btnBrowse, "Click here to choose the photo of the employee"}, {btnClose, "Click here to close this window"}, {btnDeletePhoto, "Click here to remove the photo"}, {btnSave, "Click here to save the employee.F5 is the keyboard shortcut"}, {btnSearch, "To open search window of existing employees"}, {btnSettings, "Click here to open the settings of this window"}}
        ToolTip1.Show(tips(sender), CType(sender, Control))
    End Sub

End Class
