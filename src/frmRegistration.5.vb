' Handles licence re-registration from this form. The payment button records a request in the
' online tblPaymentDetails table and flags the local company or client row. For a paid request it
' then opens a payment page in the browser, and in every completed case it terminates the
' application. Timer1_Timer finishes the cycle: it picks up the newest ReadyToDownload row for the
' CD key, writes its auth code into the local startup tables and tblRegistrationDetail, fills the
' auth-code boxes and marks the row Done. A separate OTP flow sends a code to a mobile number; a
' correct entry clears the hardware identity columns of the online client record, with OTP,
' blndealer and blnresend shared between the handlers.
Imports System.Runtime
Imports Newtonsoft.Json
Imports System.Text
Imports System.Web.Script.Serialization
Imports System.Net.Mail
Imports System.Net.Mime.MediaTypeNames
Imports Google.Apis.Drive.v3.Data

Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires a registration code first, so the stored request carries the code the auth code is
    ''' later matched against.
    ''' </summary>
    Private Sub BtnPayment_Click(sender As Object, e As EventArgs) Handles BtnPayment.Click
        If MsgBox("Make sure to Pay the Re-registration amount Online", vbYesNo) = vbYes Then
            If Trim(txtRegCode.Text) = "" Then
                MsgBox("Please Click on 'Generate Registration Code for licence Key' button", vbInformation) : Exit Sub
            End If

            Dim mAmount As Double = 0
            Dim DealerID As Integer = 0

            ' Client systems pay nothing. Any other role has its amount computed from the
            ' registration code and shown before anything is written.
            If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
                mAmount = 0
                MsgBox("No Re-registration Amount for Client System ", vbInformation)
            Else
                mAmount = calculateReRegistrationAmt(txtRegCode.Text)
                MsgBox("Please Pay an Amount Rs: " & mAmount & "/- for Re-registration", vbInformation)
            End If

            DealerID = DCSApp.DealerID
            Dim mainCS2 As sqlControl
            mainCS2 = New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<db-password>", True)

            ' The status decides who acts next. A zero amount goes straight to WaitingForAuthCode,
            ' while a paid request waits as WaitingForPayment until the payment side moves it on.
            If Val(mAmount) = 0 Then
                mainCS2.Execute("Insert into tblPaymentDetails (CDKEY , Status,RequestFrom,DealerID,Regcode,requestDate,UserName,VchType,VchTypeId,Amount) values( '" & SqlText(txtCdkey.Text) & "' , 'WaitingForAuthCode' , 'Request by User " & DCSApp.StrComputerName & "' , " & DealerID & ", '" & SqlText(Trim(txtRegCode.Text)) & "' ,'" & DCSApp.AppDate & "' ,'" & DCSApp.UserName & "','Re-registration',1," & mAmount & " ) ")
            Else
                mainCS2.Execute("Insert into tblPaymentDetails (CDKEY , Status,RequestFrom,DealerID,Regcode,requestDate,UserName,VchType,VchTypeId,Amount) values( '" & SqlText(txtCdkey.Text) & "' , 'WaitingForPayment' , 'Request by User " & DCSApp.StrComputerName & "' , " & DealerID & " , '" & SqlText(Trim(txtRegCode.Text)) & "','" & DCSApp.AppDate & "','" & DCSApp.UserName & "','Re-registration',1," & mAmount & ") ")
            End If
            ' Sets ReregistrationRequest locally so the pending request is visible; Timer1_Timer
            ' later resets it to 0 for the company row once the auth code arrives.
            If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
                Cn.Execute("Update dcsstartup.dbo.tblClientRegn set ReregistrationRequest = 1 where cdkey = '" & SqlText(txtCdkey.Text) & "'")
            Else
                Cn.Execute("Update dcsstartup.dbo.tblcompany set ReregistrationRequest = 1 where cdkey = '" & SqlText(txtCdkey.Text) & "'")
                Dim mLock As String = ""
                mLock = GetTableValue("dcsstartup.dbo.tblcompany", "ISNULL(CDKEY,'')", "where ApplicationID='101'")
                Cn.Execute("Update dcsstartup.dbo.tblcompany set cdkey = '" & SqlText(txtCdkey.Text.Trim) & "' where ApplicationID = '101' ")
            End If
            ' A zero-amount request needs no payment page, so it jumps to the label whose End
            ' statement terminates the application immediately.
            If Val(mAmount) = 0 Then
                GoTo ComputeAuthCode
            End If
            ' Reads back the id of the row just inserted by matching the same date, CD key, status
            ' and voucher type and taking the highest id. That id becomes DCSApp.UniqueKey, which
            ' is passed to the payment page.
            mainCS2.Open("Select top 1 id From tblPaymentDetails Where requestDate='" & DCSApp.AppDate & "'  and status='WaitingForPayment' and CDKey='" & SqlText(txtCdkey.Text) & "' and vchtype = 'Re-registration' and vchtypeid = 1  order by id desc ")
            Dim bs As Long
            If Not mainCS2.eof Then
                bs = mainCS2("id")
                DCSApp.UniqueKey = bs
            End If
            Dim mainCS As sqlControl
            mainCS = New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<db-password>", True)
            mainCS.Open("SELECT   " & ReplaceRetr("tblClientDetails.Custcode") & " AS CustCode , " & ReplaceRetr("tblClientDetails.EmailID") & " as  Email  ,  " & ReplaceRetr("tblClientDetails.MobileNo") & "  as  Phone  from  tblClientDetails where cdkey = '" & SqlText(txtCdkey.Text) & "'")
            Dim custcode As String
            Dim customeremail As String
            Dim customerphone As String
            ' If no client row exists, the three strings stay Nothing. VB's Trim turns Nothing
            ' into "", so the blank-field checks below report the missing customer code.
            If Not mainCS.eof Then
                custcode = IIf(IsDBNull(mainCS("CustCode")), "", mainCS("CustCode"))
                customeremail = IIf(IsDBNull(mainCS("Email")), "", mainCS("Email"))
                customerphone = IIf(IsDBNull(mainCS("Phone")), "", mainCS("Phone"))
            End If
            If Trim(custcode) = "" Then
                MsgBox("Customer Code is Blank, Customer Code is  mandatory ", vbOKOnly) : Exit Sub
            ElseIf Trim(customeremail) = "" Then
                MsgBox("Email is Blank, Email is  mandatory", vbOKOnly) : Exit Sub
            ElseIf Trim(customerphone) = "" Then
                MsgBox("Phone is Blank, Phone is  mandatory", vbOKOnly) : Exit Sub
            End If
            Dim customerphones As String = customerphone
            Dim customeremails As String = customeremail
            Dim custcodes As String = Trim(custcode)
            DCSApp.OutstandingAmt = mAmount
            DCSApp.OutstandingVerAmt = mAmount
            If Val(DCSApp.OutstandingVerAmt) > 0 Then
                ' The id is read back from DCSApp.UniqueKey, so the check below stops the payment
                ' when no positive id is held there.
                bs = DCSApp.UniqueKey
                If Val(bs & "") <= 0 Then
                    MsgBox("Please check your internet connection. Could not initiate payment.", vbInformation)
                    Exit Sub
                End If
                If bs > 0 Then
                    Dim vramount As Double = Val(DCSApp.OutstandingVerAmt)
                    If (customeremails Is Nothing Or customerphones Is Nothing) Then
                        MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", vbInformation)
                        Exit Sub
                    Else
                        If customeremails.Trim = "" Or customerphones.Trim = "" Then
                            MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", vbInformation)
                            Exit Sub
                        Else
                            ' Building a MailAddress throws on a malformed email, which ends the
                            ' handler before the browser is opened.
                            Dim addr = New System.Net.Mail.MailAddress(customeremails.Trim)
                            If customeremails.Trim = "" Or customerphones.Trim = "" Then
                                MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", vbInformation)
                                Exit Sub
                            End If

                            ' The payment page receives the payment row id, customer code, CD key,
                            ' contact details and amount as query parameters; Process.Start opens
                            ' it in the default browser.
                            Dim LiveURL = "https://payments.example/public/?UniqueID=" & bs & "&CustomerCode=" & custcodes & "&CDKey=" & DCSApp.CDKEY & "&email=" & customeremails.Trim & "&phone=" & customerphones.Trim & "&Amount=" & vramount
                            System.Diagnostics.Process.Start(LiveURL)

                        End If
                    End If
                End If
            End If
            GoTo ComputeAuthCode

' Both paths converge here, and End shuts the whole application down rather than just closing the
' form.
ComputeAuthCode:
            End
        End If
    End Sub

    Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' On Error Resume Next skips any failing statement and carries on. A failed lookup or a short
    ''' auth code therefore does not stop the later steps in this routine.
    ''' </summary>
    Public Sub Timer1_Timer()
        On Error Resume Next
        txtCdkey.Text = DCSApp.CDKEY
        Dim objcmputer As String
        objcmputer = My.Computer.Name
        Dim mainCS3 As sqlControl
        mainCS3 = New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<db-password>", True)

        Dim mainCS2 As sqlControl
        mainCS2 = New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<db-password>", True)

        Dim InsID As Long
        Dim crm As Integer
        Dim mcomputer As String
        Dim mvalue() As String


        ' InstID falls back to 0 through ISNULL and stays 0 when no client row exists; it keys the
        ' tblRegistrationDetail updates below.
        mainCS2.Open("SELECT isnull(InstID,0) as InstID from tblClientDetails where cdkey = '" & SqlText(txtCdkey.Text) & "'")
        If Not mainCS2.eof Then
            InsID = mainCS2.fields("InstID").ToString
        End If

        Dim mlock As String
        Dim mainCS As sqlControl
        mainCS = New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<db-password>", True)

        ' Only the newest ReadyToDownload re-registration row (VchtypeID 1) for this CD key is
        ' taken. Because the routine ends by marking that row Done, each approved auth code is
        ' applied once.
        mainCS.Open(" Select  top 1 Authcode , ID , regcode , RequestDate from tblPaymentDetails where Cdkey = '" & SqlText(txtCdkey.Text) & "' and  isnull(status,'')  = 'ReadyToDownload' and VchtypeID = 1 order by id desc")
        If Not mainCS.eof Then
            mlock = mainCS.fields("Authcode").ToString
            ' A client system replaces its tblClientRegn row with this machine's hardware serials
            ' and the new auth code. Otherwise the auth code is stored as Lock on company 101 and
            ' the request flag is cleared.
            If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
                Cn.Execute("delete from dcsstartup.dbo.tblClientRegn where cdkey = '" & SqlText(txtCdkey.Text) & "'")
                Cn.Execute(" INSERT INTO dcsstartup.dbo.tblClientRegn( [HDS], [CPS], [MBS], [CDKEY], [SYSTEMNAME], [REGNCODE], [AUTHCODE], [CLIENTID]) " & _
                          "VALUES( '" & DCSApp.RegDll.GetHDDSerial & "','" & DCSApp.RegDll.CpuId & "','" & DCSApp.RegDll.MbSerialNumber & "','" & SqlText(txtCdkey.Text) & "','" & DCSApp.StrComputerName & "','" & SqlText(txtRegCode.Text) & "','" & mainCS.fields("AuthCode") & "','" & DCSApp.ClientID & "')")
            Else
                Dim mainCS1 As sqlControl
                mainCS1 = New sqlControl()
                mainCS1.Execute("Update dcsstartup.dbo.tblcompany set ReregistrationRequest = 0 ,Lock='" & mlock & "'  where cdkey = '" & SqlText(txtCdkey.Text) & "' and  CompanyID = 101")
            End If

            ' Every registration row for this CD key and installation is first made inactive, so
            ' only the row written next stays active.
            mainCS3.Execute(" update tblRegistrationDetail set blnactive=0 where CDKey='" & SqlText(Me.txtCdkey.Text) & "' and InstID= " & Val(InsID) & "")
            mainCS3.Execute("Update tblRegistrationDetail  SET RegnExpiry='" & DCSApp.AppDate & "', AuthCode = '" & mainCS.fields("AuthCode") & "',RegCode ='" & mainCS.fields("REGCODE") & "',InstID =" & Val(InsID) & " ,blnactive=1,UserName ='" & DCSApp.UserName & "',Notes = '',RegDate ='" & mainCS.fields("RequestDate") & "',UnregisterCode = '' Where InstID=" & Val(InsID) & " And CdKey='" & SqlText(txtCdkey.Text) & "' and RegDate ='" & mainCS.fields("RequestDate") & "' and RegCode ='" & mainCS.fields("REGCODE") & "'")
            ' crm is never assigned here and stays 0, so this branch always runs: it deactivates
            ' the rows again and inserts a fresh active registration record.
            If crm = 0 Then
                mainCS3.Execute(" update tblRegistrationDetail set blnactive=0 where CDKey='" & SqlText(Me.txtCdkey.Text) & "' and InstID= " & Val(InsID) & "")
                mainCS3.Execute("INSERT INTO tblRegistrationDetail (CDKey,AuthCode,RegCode,InstID,UserName,Notes,RegDate,UnregisterCode,RegnExpiry,blnactive,cancelled) " & _
                     "     Values  ('" & SqlText(Me.txtCdkey.Text) & "','" & mainCS.fields("AuthCode") & "','" & mainCS.fields("REGCODE") & "'," & Val(InsID) & ",'" & DCSApp.UserName & "','','" & mainCS.fields("RequestDate") & "',''," & _
                                     "'" & DCSApp.AppDate & "',1,0)")
            End If
            txtAuthCode.Text = mlock
            ' The auth code is split on "-" into segments shown in TxtAuthCode1 to TxtAuthCode5.
            ' UBound > 0 only guarantees two segments; a missing index raises an error that Resume
            ' Next skips.
            mvalue = Microsoft.VisualBasic.Split(mlock, "-")
            txtAuthCode.Text = mainCS.fields("AuthCode")
            mvalue = Microsoft.VisualBasic.Split(mainCS.fields("AuthCode"), "-")
            mvalue = Microsoft.VisualBasic.Split(mainCS.fields("AuthCode"), "-")
            Dim mval1 As String = ""
            If UBound(mvalue) > 0 Then
                mval1 = mvalue(0) & "" : Dim mval2 As String = mvalue(1) & ""
                Dim mval3 As String = mvalue(2) & "" : TxtAuthCode4.Text = mvalue(3) & "" : Dim mval4 As String = mvalue(4) & "" : Dim mval5 As String = mvalue(5) & ""
                TxtAuthCode1.Text = mval1 : TxtAuthCode2.Text = mval2 : TxtAuthCode3.Text = mval3 : TxtAuthCode4.Text = mval4 : TxtAuthCode5.Text = mval5
            End If
            ' Marking the payment row Done stops the ReadyToDownload query above from picking it
            ' up again.
            mainCS3.Execute("Update  tblPaymentDetails  set status = 'Done' where Cdkey = '" & SqlText(txtCdkey.Text) & "' and ID =  " & mainCS.fields("ID") & "")
        End If

    End Sub


    Private Sub OTPGeneration()
        Dim mtext As String
        Dim otps As String
        Dim otpss As String

        ' The OTP is the first two characters of AppDate's string form followed by a random number
        ' below 10000. Val drops leading zeros, so a random value of 42 yields the prefix followed
        ' by "42".
        otps = DCSApp.AppDate.ToString.Substring(0, 2)
        Dim rndBytes(3) As Byte
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            rng.GetBytes(rndBytes)
        End Using
        otpss = (BitConverter.ToUInt32(rndBytes, 0) Mod 10000UI).ToString()
        Me.OTP = otps & Val(otpss)

        Dim msg As String = " OTP " & Me.OTP & " for Registered Mobile Number verification from Inventory Software."

        ' The existing mobile number is kept in txtMobile.Tag. blndealer, set by btnOK1, picks
        ' whether the code goes there or to the dealer mobile in txtmob.
        txtMobile.Tag = DCSApp.ExistMobileno
        If Not blndealer Then
            fnCheckWhatsAppOTP(Trim(txtMobile.Tag), msg)
        Else
            fnCheckWhatsAppOTP(Trim(txtmob.Text), msg)

        End If
    End Sub


    ''' <summary>
    ''' Shows the OTP group box, fills the mobile and message placeholders of the request URL and
    ''' sends a synchronous POST (the third Open argument is False). Any error jumps to Herr and
    ''' exits silently, and the function returns Nothing.
    ''' </summary>
    Private Function fnCheckWhatsAppOTP(ByVal StrMobile As String, ByVal strMessage As String) As Object
        On Error GoTo Herr
        GrpOTP.Visible = True
        Dim active3 As String = "https://web.cloudwhatsapp.com/wapp/api/send?apikey=<api-key>&mobile=<mobile>&msg=<message>"
        active3 = Replace(active3, "<mobile>", StrMobile)
        active3 = Replace(active3, "<message>", strMessage)
        Dim objs As Object
        objs = CreateObject("WinHttp.WinHttpRequest.5.1")

        objs.Open("POST", active3, False)

        objs.Send()
        Exit Function
Herr:
        Exit Function
        Resume
    End Function

    Private Sub BtnVerCls_Click(sender As Object, e As EventArgs) Handles BtnVerCls.Click
        GrpOTP.Visible = False
    End Sub

    Private Sub BtnOtpOK_Click(sender As Object, e As EventArgs) Handles BtnOtpOK.Click
        If Trim(txtVerCode.Text) = "" Then
            MsgBox("Please enter a Valid OTP..")
        Else
            ' A match clears the stored hardware serials of the online client record, so the next
            ' registration can bind to different hardware.
            If Trim(txtVerCode.Text) = Trim(OTP) Then
                Dim Cn2 As sqlControl
                Cn2 = New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<db-password>", True)
                Cn2.Execute("update tblClientDetails  set HDDSerial='', HDDModel='', HDDFirmware='', MBserial='', ProcessorSerial='' WHERE     CDKey='" & SqlText(Me.txtCdkey.Text) & "'")

                MsgBox("Successfully Verified  Mobile Number ")
                GrpOTP.Visible = False

            ElseIf Trim(txtVerCode.Text) <> "" And Trim(OTP) <> "" Then
                MsgBox("OTP You have entered is Incorrect or Invalid..")
            Else
                ' Before a resend the user is asked to request a new code. After a resend has been
                ' tried, End terminates the application.
                If Not blnresend Then
                    MsgBox("Time out Expired.., Resend OTP to registered Mobile Number")
                Else
                    MsgBox("Sorry mobile Verification failed")
                    End
                End If
            End If
        End If

    End Sub

    Private Sub txtVerCode_TextChanged(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Marks that a resend happened, so a later failure with a blank OTP closes the application
    ''' instead of offering another resend.
    ''' </summary>
    Private Sub btnresend_Click(sender As Object, e As EventArgs) Handles btnresend.Click
        Me.blnresend = True
        OTPGeneration()
    End Sub

    Private Sub btnpanelclose_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnOK1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbDMnumber_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbDMnumber_Click(sender As Object, e As EventArgs) Handles cmbDMnumber.Click
        Dim mRs As sqlControl
        mRs = New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<db-password>", True)
        ' Looks up the chosen dealer's mobile number by name and puts it in txtmob, which btnOK1
        ' uses as the OTP target.
        If cmbDMnumber.Text <> "" Then mRs.Open("SELECT mob from tbldealer where dealername='" & Replace(cmbDMnumber.Text, "'", "''") & "' ")
        If Not mRs.eof Then txtmob.Text = mRs("mob")
        mRs = Nothing
    End Sub


    ''' <summary>
    ''' A non-empty dealer mobile switches OTP delivery to that number, resets the resend flag and
    ''' centres the OTP box using panelOnline's size before generating the code. An empty number
    ''' leaves delivery on the existing mobile.
    ''' </summary>
    Private Sub btnOK1_Click_1(sender As Object, e As EventArgs) Handles btnOK1.Click
        Panel2.Visible = False
        If txtmob.Text <> "" Then
            blndealer = True
            Me.blnresend = False
            GrpOTP.Left = (Me.Width - panelOnline.Width) / 2
            GrpOTP.Top = (Me.Height - panelOnline.Height) / 2
            GrpOTP.Visible = True
            GrpOTP.BackColor = My.Settings.MyContrastColor
            GrpOTP.BringToFront()
            OTPGeneration()
        Else
            blndealer = False
        End If
    End Sub

    Private Sub btnpanelclose_Click_1(sender As Object, e As EventArgs) Handles btnpanelclose.Click
        Panel2.Visible = False
    End Sub

    Private Sub btnDMnum_Click(sender As Object, e As EventArgs) Handles btnDMnum.Click
        Panel2.Visible = True
        Panel2.BringToFront()

    End Sub
End Class
