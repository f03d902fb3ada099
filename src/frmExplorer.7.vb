Partial Public Class frmExplorer
    Inherits System.Windows.Forms.Form

    Private Sub lblOutstanding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOutstanding.Click
        Try

            If lblOutstanding.Text = "" Then Exit Sub

            Shell("DCSPay.exe CompanyCode^^^^^" & Replace(DCSApp.CompanyCode, " ", "%20") & ";;;;;" & "CompanyName^^^^^" & Replace(DCSApp.CompanyName, " ", "%20") & ";;;;;" & "StrComputerName^^^^^" & Replace(DCSApp.StrComputerName, " ", "%20") & ";;;;;" & "UserName^^^^^" & Replace(DCSApp.UserName, " ", "%20") & ";;;;;" & "CDKEY^^^^^" & Replace(DCSApp.CDKEY, " ", "%20") & ";;;;;" & "MobileNumber^^^^^" & Replace(DCSApp.MobileNumber, " ", "%20") & ";;;;;" & "Email^^^^^" & Replace(DCSApp.Email, " ", "%20") & ";;;;;" & "MyWorkingRole^^^^^" & Replace(IIf(DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN, "CLIENT_WITH_REGN", "SERVER"), " ", "%20") & ";;;;;" & "SqlServerName^^^^^" & Replace(DCSApp.SqlServerName, " ", "%20") & ";;;;;" & "ClientID^^^^^" & Replace(DCSApp.ClientID, " ", "%20") & ";;;;;" & "blnServer^^^^^" & DCSApp.blnServer & ";;;;;", AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        GrpAMCDtls.Visible = False
    End Sub


    Private Sub CmbAmcPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAmcPeriod.SelectedIndexChanged
        If CmbAmcPeriod.Text = "" Then
            Exit Sub
        End If
        Dim db As New sqlControl
        DCSApp.CDKEytype = ""

        db.Open("   select a.CDKEY,a.CmbType from" & vbCrLf & _
                "   (select CDKEY ,'Client' as CmbType from DCSStartup.[dbo].[tblClientRegn]" & vbCrLf & _
                "   union all" & vbCrLf & _
                "  select CDKEY,'SERVER' as CmbType from DCSStartup.dbo.tblCompany where CompanyID=101)" & vbCrLf & _
                "  a where a.CDKEY='" & Replace(cmbCDKeys.Text.Trim, "'", "''") & "'")
        Do Until db.eof

            DCSApp.CDKEytype = db.fields("CmbType").ToString

            db.MoveNext()
        Loop
        If CmbAmcPeriod.Text = "12 MONTHS" Then
            DCSApp.AmcDuration = "12"
        ElseIf CmbAmcPeriod.Text = "6 MONTHS" Then
            DCSApp.AmcDuration = "6"
        End If
        Dim dbOnline As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)

        If DCSApp.CDKEytype = "Client" Then
            dbOnline.Open(" select isnull(CustomerPrice,0) as CustomerPrice from tblAMCPrice where ProductID=101 and RoleOfService='" & DCSApp.CDKEytype & "' and Duration =" & DCSApp.AmcDuration & " and RoleOfService='Client'")
        Else
            If DCSApp.SoftwareType = "PREMIUM" Then
                dbOnline.Open(" select isnull(CustomerPrice,0) as CustomerPrice from tblAMCPrice where ProductID=101   and Duration =" & DCSApp.AmcDuration & " and RoleOfService='Premium'")
            ElseIf DCSApp.SoftwareType = "STANDARD" Then
                dbOnline.Open(" select isnull(CustomerPrice,0) as CustomerPrice from tblAMCPrice where ProductID=101   and Duration =" & DCSApp.AmcDuration & " and RoleOfService='Standard'")
            ElseIf DCSApp.SoftwareType = "BASIC" Then
                dbOnline.Open(" select isnull(CustomerPrice,0) as CustomerPrice from tblAMCPrice where ProductID=101   and Duration =" & DCSApp.AmcDuration & " and RoleOfService='Basic'")
            End If
        End If

        Do Until dbOnline.eof
            txtAmcAmt.Text = dbOnline.fields("CustomerPrice").ToString
            dbOnline.MoveNext()
        Loop

    End Sub

    Private Sub BtnPayNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPayNow.Click
        If cmbCDKeys.Text.Trim = "" Or CmbAmcPeriod.Text.Trim = "" Or txtAmcAmt.Text.Trim = "" Then
            Exit Sub
        End If

        Dim ResultofAmcAmtConfirmation As Integer = MsgBox("Are You Sure to Pay AMC Amount", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
        If ResultofAmcAmtConfirmation = vbNo Then Exit Sub



        GetPaidStatusAsyncVer(cmbCDKeys.Text.Trim)

    End Sub

    Function GetMyUniqueID(ByVal CDKey As String) As Long
        Try

            Dim dbOnline As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)

            If CmbAmcPeriod.Text = "12 MONTHS" Then
                DCSApp.AmcDuration = "12"
            ElseIf CmbAmcPeriod.Text = "6 MONTHS" Then
                DCSApp.AmcDuration = "6"
            End If

            dbOnline.Open("Select top 1 id From tblPaymentDetails Where paymentid is null and dateofpayment is null and paymenttime is null and responsetext is null and status='ReadyToDownload' and CDKey='" & Replace(CDKey, "'", "''") & "' and VchTypeID=2")
            If Not dbOnline.eof Then
            Else
                dbOnline.Execute("INSERT INTO tblPaymentDetails ([VchTypeID],[VchType] ,[CDKEY] ,[Amount] ,[Status] ,[RequestFrom] ,[DealerID] ,[RequestDate],[RegCode],[UserName]) " & _
                                 " VALUES (2,'AMC','" & Replace(CDKey, "'", "''") & "','" & Val(txtAmcAmt.Text) & "','WaitingForPayment','Request by User compnam: " & Replace(DCSApp.CompanyCode, "'", "''") & " ','" & DCSApp.DealerID & "',getdate()," & vbCrLf & _
                                 "" & DCSApp.AmcDuration & ",'" & Replace(DCSApp.UserName, "'", "''") & "' )")
            End If

            dbOnline.Open("Select top 1 id,isnull(AuthCode,'')  as AuthCode,RegCode From tblPaymentDetails Where paymentid is null and dateofpayment is null and paymenttime is null and responsetext is null and status='WaitingForPayment' and CDKey='" & Replace(CDKey, "'", "''") & "' and Vchtypeid=2 ")

            If dbOnline.eof Then
                DCSApp.CDAuthCode = dbOnline.fields("AuthCode").ToString
                dbOnline.Open("Select top 1 id,isnull(AuthCode,'')  as AuthCode From tblPaymentDetails where status='ReadyToDownload' and CDKey='" & Replace(CDKey, "'", "''") & "' and Vchtypeid=2 ")
                DCSApp.CDKEytype = ""


                dbOnline.Open("   select a.CDKEY,a.CmbType from" & vbCrLf & _
                              "   (select CDKEY ,'Client' as CmbType from DCSStartup.[dbo].[tblClientRegn]" & vbCrLf & _
                              "   union all" & vbCrLf & _
                              "  select CDKEY,'SERVER' as CmbType from DCSStartup.dbo.tblCompany where CompanyID=101)" & vbCrLf & _
                              "  a where a.CDKEY='" & Replace(CDKey, "'", "''") & "'")
                Do Until dbOnline.eof

                    DCSApp.CDKEytype = dbOnline.fields("CmbType").ToString

                    dbOnline.MoveNext()
                Loop

                If DCSApp.CDKEytype = "SERVER" Then
                    dbOnline.Execute("Update DCSStartup.dbo.[tblCompany] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "', " & _
                                    " AMCregCode = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "' where CompanyID=101 ")
                Else
                    dbOnline.Execute("Update DCSStartup.dbo.[tblClientRegn] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "', " & _
                                     " where CDKEY='" & Replace(CDKey, "'", "''") & "'   ")
                End If
            End If

            If Not dbOnline.eof Then

                cmbCDKeys.Tag = dbOnline("id")
                Return dbOnline("id")

            End If

            Return 0
        Catch ex As Exception

        End Try

    End Function

    Async Function GetPaidStatusAsyncVer(Optional ByVal CDKey As String = "") As Task(Of String)
        Try

            DCSApp.OutstandingVerAmt = txtAmcAmt.Text

            Dim dbMobnum As New sqlControl

            dbMobnum.Open("Select * from tblCompanyMaster")
            Do Until dbMobnum.eof
                DCSApp.Email = dbMobnum.fields("Email_id").ToString
                DCSApp.MobileNumber = dbMobnum.fields("MobileNumber").ToString
                dbMobnum.MoveNext()
            Loop

            Dim MobileNumber As String = DCSApp.MobileNumber
            Dim Email As String = DCSApp.Email
            Dim CompanyCode As String = DCSApp.CompanyCode

            If Val(DCSApp.OutstandingVerAmt) > 0 Then

                Dim UniqueID As Long = GetMyUniqueID(DCSApp.CDKEY)

                If Val(UniqueID & "") <= 0 Then
                    MsgBox("Please check your internet connection. Could not initiate payment.", MsgBoxStyle.Information)
                    Exit Function
                End If

                If UniqueID > 0 Then

                    Dim Amount As Double = Val(DCSApp.OutstandingVerAmt)

                    If Email Is Nothing Or MobileNumber Is Nothing Then
                        MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", MsgBoxStyle.Information)
                        Exit Function
                    End If

                    If Email.Trim = "" Or MobileNumber.Trim = "" Then
                        MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", MsgBoxStyle.Information)
                        Exit Function
                    End If

                    Dim EmailAddress As New System.Net.Mail.MailAddress(Email.Trim)

                    If Email.Trim = "" Or MobileNumber.Trim = "" Then
                        MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", MsgBoxStyle.Information)
                        Exit Function
                    End If

                    Dim ComStr As String = "https://payments.example/pay/public/?UniqueID=" & UniqueID & "&CustomerCode=" & CompanyCode & "&CDKey=" & DCSApp.CDKEY & "&email=" & Email.Trim & "&phone=" & MobileNumber.Trim & "&Amount=" & Amount
                    Process.Start(ComStr)

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Function

End Class
