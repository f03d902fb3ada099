' Works out the charge for registering again, checks a typed CD key against the working role and
' software type and shows what the key is for, builds the auth code from six boxes and shows its
' dates, and lets the user cancel this machine's registration. All these members share the form's
' text boxes: whatever the CD key and registration code boxes hold when the user acts is what the
' charge calculation reads. The charge is found in three steps. A local record is checked, then an
' online fallback, and then the past registrations for the key decide a price level.
Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns zero whenever the licence is still covered. It also returns zero when the entered
    ''' registration code was issued before, and in that case the stored auth code is passed back
    ''' through StrAuthCode. Otherwise it returns a price looked up by level.
    ''' </summary>
    Private Function calculateReRegistrationAmt(ByRef StrAuthCode As String) As Double
        Dim blnregcodefound As Boolean = False
        Dim strfoundregcode As String = ""
        Dim intLevel As Integer = 0
        '-------------------------------------------------
        calculateReRegistrationAmt = 0
        Dim drS As New sqlControl
        ' Client installs read their own registration table and other roles read the company
        ' table. Each query takes the newest matching row by company id, and null dates become the
        ' 1900 placeholder.
        If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
            drS.Open("Select   isnull(AMCExpirydate,'01-Jan-1900') AMCExpirydate  , isnull(VersionupdateRequestDate,'01-Jan-1900') as  VersionupdateRequestDate , isnull(VersionUpdated,0) as VersionUpdated ,isnull(VersionUpdatedDate,'01-Jan-1900')  VersionUpdatedDate , cdkey ,isnull(VersionupdateRequest,0) as VersionupdateRequest  from dcsstartup.dbo.tblClientRegn  where CompanyCode ='IBizNexeraDemo' and ClientID='" & DCSApp.ClientID & "' and Applicationid = 101 and Isnull(cdkey,'') <> ''  order by companyid DESC")
        Else
            drS.Open("Select  isnull(AMCExpirydate,'01-Jan-1900') AMCExpirydate , isnull(VersionupdateRequestDate,'01-Jan-1900') as  VersionupdateRequestDate , isnull(VersionUpdated,0) as VersionUpdated , isnull(VersionUpdatedDate,'01-Jan-1900')  VersionUpdatedDate  , cdkey ,isnull(VersionupdateRequest,0) as VersionupdateRequest  from dcsstartup.dbo.tblcompany  where CompanyCode ='IBizNexeraDemo' and ClientID='" & DCSApp.ClientID & "' and Applicationid = 101 and Isnull(cdkey,'') <> ''  order by companyid DESC")
        End If
        If Not drS.eof Then
            Dim TOTALDAYSOFUSEDVERSIONUPDATE As Integer = 0
            ' An empty or placeholder update date counts as zero days used. Zero is under 365, so
            ' the check below returns zero at once.
            If Trim(drS.Item("VersionUpdatedDate")) = "" Or Trim(drS.Item("VersionUpdatedDate")) = "12:00:00 AM" Or Trim(drS.Item("VersionUpdatedDate")) = "01-Jan-1900" Then
                TOTALDAYSOFUSEDVERSIONUPDATE = 0
            Else
                TOTALDAYSOFUSEDVERSIONUPDATE = DateDiff(DateInterval.Day, drS.Item("VersionUpdatedDate"), DCSApp.AppDate)
            End If
            ' The local licence is free if the version was updated less than a year ago or the AMC
            ' expiry date is today or later. For example, an update 200 days before AppDate gives
            ' 200, which is under 365, so the result is 0.
            If TOTALDAYSOFUSEDVERSIONUPDATE < 365 Or Trim(drS.Item("VersionUpdatedDate")) = "12:00:00 AM" Or drS.Item("AMCExpiryDate") >= DCSApp.AppDate Then
                calculateReRegistrationAmt = 0
                Exit Function
            End If
        Else
            ' With no local row, the same one-year and AMC test is run against the online client
            ' record, matched by the trimmed CD key.
            Dim TOTALDAYSOFUSEDVERSIONUPDATE As Integer = 0

            Dim dcs As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=<user>;password=<password>", True)
            dcs.Open("Select isnull(AMCENDdate,'01-Jan-1900') AMCENDdate  , isnull(VersionUpdatedDate,'01-Jan-1900')  VersionUpdatedDate    from tblClientdetails  where Isnull(cdkey,'') ='" & Replace(Trim(txtCdkey.Text), "'", "''") & "'")
            If Not dcs.eof Then
                If Trim(dcs.Item("VersionUpdatedDate")) = "" Or Trim(dcs.Item("VersionUpdatedDate")) = "12:00:00 AM" Or Trim(dcs.Item("VersionUpdatedDate")) = "01-Jan-1900" Then
                Else
                    TOTALDAYSOFUSEDVERSIONUPDATE = DateDiff(DateInterval.Day, dcs.Item("VersionUpdatedDate"), DCSApp.AppDate)
                End If
                ' If the online lookup finds no row, nothing returns here, and the code goes on to
                ' pricing.
                If TOTALDAYSOFUSEDVERSIONUPDATE < 365 Or Trim(dcs.Item("VersionUpdatedDate")) = "12:00:00 AM" Or dcs.Item("AMCENDDate") >= DCSApp.AppDate Then
                    calculateReRegistrationAmt = 0
                    Exit Function
                End If
            End If
        End If
        ' From here on the result stays zero unless a price is found below.
        calculateReRegistrationAmt = 0
        Dim dr As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=<user>;password=<password>", True)
        Dim dr2 As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=<user>;password=<password>", True)
        ' Past registrations for this key are read newest first, by descending id.
        dr2.Open(" Select *  from  tblRegistrationDetail where cdkey = '" & Replace(txtCdkey.Text, "'", "''") & "' order by id desc ")
        ' A price level is only worked out when there are more than three earlier registrations.
        ' With three or fewer, the result stays zero.
        If dr2.RecordCount > 3 Then
            Do While Not dr2.eof
                ' The newest registration code is kept as the baseline the entered code is
                ' compared with.
                If strfoundregcode = "" Then
                    strfoundregcode = Trim(dr2.Item("REGCODE"))
                End If
                ' If the entered code matches any past code, it is a re-entry of an old
                ' registration. Its auth code is handed back and no charge applies.
                If Trim(txtRegCode.Text) = Trim(dr2.Item("REGCODE")) Then
                    blnregcodefound = True
                    StrAuthCode = Trim(dr2.Item("AuthCode"))
                    calculateReRegistrationAmt = 0
                    Exit Function
                End If
                dr2.MoveNext()
            Loop
            If blnregcodefound = False Then
                StrAuthCode = ""
                If Trim(txtRegCode.Text) <> Trim(strfoundregcode) Then
                    ' Level 3 applies when the first three dash-separated parts all differ.
                    ' Otherwise any differing part among the first four sets level 1. For example,
                    ' A-B-C-D against A-X-C-D differs only in part two, which gives level 1. Codes
                    ' with fewer than four parts make the index throw, and the exception goes to
                    ' the caller.
                    If Split(Trim(txtRegCode.Text), "-")(0) <> Split(Trim(strfoundregcode), "-")(0) And Split(Trim(txtRegCode.Text), "-")(1) <> Split(Trim(strfoundregcode), "-")(1) And Split(Trim(txtRegCode.Text), "-")(2) <> Split(Trim(strfoundregcode), "-")(2) Then
                        intLevel = 3
                    Else
                        If Split(Trim(txtRegCode.Text), "-")(0) <> Split(Trim(strfoundregcode), "-")(0) Then intLevel = 1
                        If Split(Trim(txtRegCode.Text), "-")(1) <> Split(Trim(strfoundregcode), "-")(1) Then intLevel = 1
                        If Split(Trim(txtRegCode.Text), "-")(2) <> Split(Trim(strfoundregcode), "-")(2) Then intLevel = 1
                        If Split(Trim(txtRegCode.Text), "-")(3) <> Split(Trim(strfoundregcode), "-")(3) Then intLevel = 1
                    End If
                End If
                ' The level is used as the row id in the price table. An identical code leaves the
                ' level at 0.
                dr2.Execute(" Select CustomerPrice  from  tblReRegistrationPrice where Id = '" & intLevel & "' ")
                If dr2.RecordCount > 3 Then
                    If Not dr2.eof Then
                        ' Val turns a non-numeric price into 0.
                        calculateReRegistrationAmt = Val(dr2("CustomerPrice"))
                    End If
                End If
            Else
                ' This path always prices at level 3, based on how many days have passed since
                ' installation. A null installation date counts from the 1900 placeholder.
                intLevel = 3
                Dim DiffDate As Integer
                dr2.Execute(" SELECT
DATEDIFF(day, isnull(InstallationDate,'01-Jan-1900'), GETDATE()) AS date_difference
FROM tblClientDetails where CDkey = '" & Replace(txtCdkey.Text, "'", "''") & "' ")

                If Not dr2.eof Then
                    DiffDate = Val(dr2("date_difference"))
                End If

                Dim dcs As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=<user>;password=<password>", True)
                dcs.Execute(" Select CustomerPrice  from  tblReRegistrationPrice where Id = '" & intLevel & "' ")
                If Not dcs.eof Then
                    calculateReRegistrationAmt = Val(dcs("CustomerPrice"))
                End If

                ' The level-3 price is kept only if the installation is more than 730 days old.
                ' Otherwise the charge is zero.
                If DiffDate > 730 Then
                    calculateReRegistrationAmt = calculateReRegistrationAmt
                Else
                    calculateReRegistrationAmt = 0
                End If
                StrAuthCode = ""
            End If
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Runs on every keystroke. It clears the description first, so a key that is too short or not
    ''' recognised leaves it blank.
    ''' </summary>
    Private Sub txtCdkey_TextChanged(sender As Object, e As EventArgs) Handles txtCdkey.TextChanged
        Try

            Dim productmode As String = GetSettings("SOFTWARETYPE")
            txtcdkeydisplay.Text = ""
            ' Clearing the CD key also clears the registration code, so the code never stays
            ' behind for a missing key.
            If Trim(txtCdkey.Text) = "" Then
                txtRegCode.Text = ""
            End If
            ' Keys shorter than eight characters are ignored until they are long enough for the
            ' seven-character prefix read below.
            If txtCdkey.TextLength < 8 Then Exit Sub
            ' The generate button is enabled only while the key passes VerifyAuthCode.
            btnGenerateRegistrationcode.Enabled = VerifyAuthCode(txtCdkey.Text)
            Dim strdefine, strmodule As String
            strdefine = txtCdkey.Text
            strmodule = strdefine.Substring(0, 7).ToString
            ' A role mismatch only shows a warning. The key is kept.
            If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then

                If strmodule = "PANSERV" Or strmodule = "SANSERV" Or strmodule = "BANSERV" Then
                    Call NotifyIcon("Registration", "CD key not matching with Software type", 5000)
                End If
            ElseIf DCSApp.MyWorkingRole = WorkingRoles.SERVER_WITH_LIMITEDCLIENTS Then
                If strmodule = "AANCLNT" Then
                    Call NotifyIcon("Registration", "CD key not matching with Software type", 5000)
                End If
            End If
            ' A product-type mismatch clears the key. That fires this handler again with empty
            ' text, which clears the registration code and stops at the length check. The outer
            ' run then goes on with the prefix it read before the key was cleared.
            If productmode = "BASIC" Then
                If strmodule = "PANSERV" Or strmodule = "SANSERV" Then
                    Call NotifyIcon("Registration", "CDkey is not matching with version you have selected", 5000)
                    txtCdkey.Text = ""
                End If
            ElseIf productmode = "STANDARD" Then
                If strmodule = "PANSERV" Or strmodule = "BANSERV" Then
                    Call NotifyIcon("Registration", "CDkey is not matching with version you have selected", 5000)
                    txtCdkey.Text = ""
                End If
            ElseIf productmode = "PREMIUM" Then
                If strmodule = "SANSERV" Or strmodule = "BANSERV" Then
                    Call NotifyIcon("Registration", "CDkey is not matching with version you have selected", 5000)
                    txtCdkey.Text = ""
                End If
            End If

            ' Maps the prefix to a product description. FANCLNT has no statement of its own, so
            ' its description stays blank from the clear above. VB cases do not fall through.
            Select Case strmodule
                Case "BANSERV"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Base version Server"
                Case "SANSERV"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Standard version Server"
                Case "PANSERV"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Premium version Server"
                Case "FANCLNT"
                Case "AANCLNT"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Any version Client"
                Case "PDNMSLW"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Diamond New Central server lifetime Web(Cloud)"
                Case "SDNMSLW"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Diamond New Central server lifetime Web(Cloud)"
                Case "FDNMCLD"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Diamond New Central server lifetime DESKTOP Free"
                Case "BDNMCLD"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Diamond New Central server lifetime DESKTOP BASIC"
                Case "SDNMCLD"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Diamond New Central server lifetime DESKTOP STD"

                Case "PDNMCLD"
                    txtcdkeydisplay.Text = My.Settings.MainProductName + " " + My.Settings.SubCodeName + " Diamond New Central server lifetime DESKTOP PREMIUM"
                Case Else
                    txtcdkeydisplay.Text = ""
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Private Sub TxtAuthCode6_TextChanged(sender As Object, e As EventArgs) Handles TxtAuthCode6.TextChanged
        Try
            ' Only reacts while the user is typing in the sixth box, so text set from code while
            ' another control has focus is ignored. If no control is active, ActiveControl is
            ' Nothing, and the resulting exception is caught below.
            If Me.ActiveControl.Name <> TxtAuthCode6.Name Then Exit Sub

            txtAuthCode.Text = ""
            ' Joins the six parts with dashes into the full auth code used for validation.
            txtAuthCode.Text = TxtAuthCode1.Text & "-" & TxtAuthCode2.Text & "-" & TxtAuthCode3.Text & "-" & TxtAuthCode4.Text & "-" & TxtAuthCode5.Text & "-" & TxtAuthCode6.Text

            ' Focus moves to Register once the last part reaches six characters.
            If Len(TxtAuthCode6.Text) >= 6 And TxtAuthCode6.Visible = True And TxtAuthCode6.Enabled = True Then btnRegister.Focus()

            ' The registration date and expiry are worked out again from the key and the joined
            ' auth code each time the last part changes.
            lblRegDateDisplay.Text = ValidateLicenseRegdate(txtCdkey.Text, txtAuthCode.Text)
            lblExpiryDisplay.Text = ValidateLicense(txtCdkey.Text, txtAuthCode.Text, True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub
    Private Sub btnCancelRegistration_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelRegistration.Click
        Try
            ' Only the exact uppercase word CONFIRM goes ahead. Leaving the default prompt text,
            ' or cancelling the box, which returns an empty string, shows the failure message.
            Dim inputStr As String = InputBox("This will cancel any registrations you made in this system. KIndly do not do this without the help of a Northwind technical support staff. THis may cause stop working of the software", "Cancel Registration", "write CONFIRM here in capital letters")
            If inputStr = "CONFIRM" Then
                Dim drC As New sqlControl
                ' On a server, company 101's key and registration number are blanked and its auth
                ' code is set to TRIAL. On a client, every registration row for this computer name
                ' is deleted.
                If DCSApp.blnServer Then
                    drC.Execute("update [DCSStartup].[dbo].[tblCompany] set " &
                                "        [CDKEY]=''" &
                                "       ,[RegNo]=''" &
                                "       ,[AuthCode]='TRIAL'" &
                                "   where CompanyID =101")
                Else
                    drC.Execute("Delete from [DCSStartup].[dbo].[tblClientRegn]  where systemname='" & DCSApp.StrComputerName & "'")
                End If
                MsgBox("DONE", MsgBoxStyle.Information)
            Else
                MsgBox("Cancellation Failed", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            ' Database errors from either statement are shown to the user rather than thrown.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


End Class
