Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports InventoryBiz.BooksControl
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Web.UI
Imports InventoryBiz.DatabaseControl
Imports BizDllHw
Imports System.Security.Cryptography.X509Certificates
Imports System.Reflection
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Drawing.Drawing2D

Partial Module mdlMain
    ''' <summary>
    ''' Decides the registration state at startup. When strLock is empty, the key and lock are read
    ''' from company row 101. ExpiryDate and RegnDate are returned ByRef. Flags and labels on
    ''' RALNEZOApp and frmExplorer are the real output.
    ''' </summary>
    Public Sub ProcessRegistration(Optional ByVal strLock As String = "", Optional ByVal blnblockExecution As Boolean = False, Optional ByVal CdKey As String = "", Optional ByRef ExpiryDate As String = "", Optional ByRef RegnDate As String = "")
        Try
            Dim strCDkey As String = ""
            Dim AuthCode As String
            ' 01-Jan-2050 means "no date set", so the warning and block comparisons against
            ' AppDate do not fire.
            Dim RegDate As Date = CDate("01-Jan-2050")

            ' Reset before reading so a block date from an earlier call cannot carry over.
            RALNEZOApp.BlockStartDate = CDate("01-Jan-2050")

            Dim ssql As String
            Dim con As New sqlControl
            Dim cmd As New sqlControl

            frmExplorer.lblCDKey.Text = "Trial Version"

            RALNEZOApp.RegDll = CreateObject("BizDllHw.Functions")
            Dim regClass As New BizDllHw.Functions

            'validate register code
            If RALNEZOApp.strDbPwd = "" Then RALNEZOApp.strDbPwd = "<db-password>"
            ' Must run before any query on row 101, because a first install creates that row and
            ' the SoftwareType column here.
            MakeSureDefaultCompanyExists()

            If RALNEZOApp.MyWorkingRole = WorkingRoles.SERVER_WITH_LIMITEDCLIENTS Then
                ' The server stamps its edition and client ID on row 101. Clients compare their
                ' own SoftwareType against this value below.
                cmd.Execute("UPDATE dcsstartup.dbo.tblCompany SET Softwaretype='" & Replace(RALNEZOApp.SoftwareType, "'", "''") & "',ClientID='" & Replace(RALNEZOApp.ClientID, "'", "''") & "' WHERE CompanyID = 101")
            End If

            'If i am a client with limited license then i need to validate the cdkey of the 
            'server with my cdkey to make it sure as in both sides

            If RALNEZOApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then

                'serverside registration process check
                Dim strMachineName As String
                If InStr(1, UCase(RALNEZOApp.StrComputerName), UCase(CdKey)) = 0 Then
                    strMachineName = ""
                End If

                ' A row with no SoftwareType reads as PREMIUM, so a non-premium client stops
                ' unless the server has stamped its edition.
                con.Open("SELECT authcode,ISNULL(softwareType,'PREMIUM') AS SOFTWARETYPE,cdkey FROM dcsstartup.dbo.tblCompany   where companyID=101")
                If Not con.eof Then
                    If con("Softwaretype") <> RALNEZOApp.SoftwareType Then
                        MsgBox("Software versions of server " & con("Softwaretype") & " and client " & RALNEZOApp.SoftwareType & " not  matching. please check server and client verions",
                               vbOKOnly + vbCritical)
                        End
                    End If
                    ' A server key is taken only from a FULL row. FULL is written only when a
                    ' server-role lock matches.
                    If con("Authcode") = "FULL" Then
                        RALNEZOApp.serverCDKEY = con("CDKey")
                    Else
                        ' A registered client is downgraded and stops here when its server is not
                        ' FULL.
                        If RALNEZOApp.BlnRegistered = True Then
                            MsgBox("Server not registered. hence client is working as unregistered even though client is registered", vbExclamation)
                            RALNEZOApp.BlnRegistered = False
                            Exit Sub
                        End If
                    End If
                End If

                'ok server key, then matching client key 
                If RALNEZOApp.serverCDKEY <> "" Then
                    Dim _serverKey As String = RALNEZOApp.serverCDKEY
                    Dim _serverPrefix As String = ""
                    ' The prefix is taken only when the trimmed key is longer than 7 characters.
                    ' Shorter keys match no edition check.
                    If Len(_serverKey.Trim) > 7 Then _serverPrefix = _serverKey.Substring(0, 7)
                    If _serverPrefix = "PANSERV" Then
                        If RALNEZOApp.SoftwareType <> "PREMIUM" Then
                            MsgBox("Server Software version is PREMIUM and client software version is " & RALNEZOApp.SoftwareType & " not matching. please set same versions for client and server ")
                            End
                        End If
                    End If
                    If _serverPrefix = "BANSERV" Then
                        If RALNEZOApp.SoftwareType <> "BASIC" Then
                            MsgBox("Server Software version is BASIC and client software version is " & RALNEZOApp.SoftwareType & " not matching. please set same versions for client and server ")
                            End
                        End If
                    End If
                    If _serverPrefix = "SANSERV" Then
                        If RALNEZOApp.SoftwareType <> "STANDARD" Then
                            MsgBox("Server Software version is STANDARD and client software version is " & RALNEZOApp.SoftwareType & " not matching. please set same versions for client and server ")
                            End
                        End If
                    End If
                End If


                ' Clients always leave after this call, so the lock comparison below runs only for
                ' other roles.
                Dim bln As Boolean = ClientRegistrationProcess(CdKey, strLock)

                If bln = True Then
                    RALNEZOApp.BlnRegistered = True
                    RALNEZOApp.blnTrialExpired = False
                    frmExplorer.lblCDKey.Text = RALNEZOApp.serverCDKEY & "->" & RALNEZOApp.CDKEY
                    Exit Sub
                Else
                    frmExplorer.lblCDKey.Text = "Trial"
                    RALNEZOApp.BlnRegistered = False
                    RALNEZOApp.blnTrialExpired = False
                    Exit Sub
                End If
            Else
                ' A caller that passes a lock skips the database read, and CdKey then comes from
                ' the parameter.
                If strLock = "" Then
                    ssql = "Select OutstandingAmt,OutstandingDetails,Lock,ActiveAMCKey,CDKEY,EXPIRY,WarningstartDate, AMCExpirydate, BlockStartDate,WarningMessage, BlockMessage From dcsstartup.dbo.tblCompany WHERE CompanyID = 101"
                    con.Open(ssql)

                    If con.eof = False Then
                        ' The outstanding amount, CDKEY and AMC fields are loaded only when
                        ' OutstandingAmt is not null. Otherwise RALNEZOApp.CDKEY keeps its earlier
                        ' value for the online lookup.
                        If Not IsDBNull(con("OutstandingAmt")) Then
                            frmExplorer.lblOutstanding.Text = "Outstanding Amt : " & IIf(IsDBNull(con("OutstandingAmt")) = True, 0, con("OutstandingAmt"))
                            frmExplorer.lblOutstanding.Tag = IIf(IsDBNull(con("OutstandingDetails")) = True, "", con("OutstandingDetails"))
                            RALNEZOApp.OutstandingAmt = IIf(IsDBNull(con("OutstandingAmt")) = True, 0, con("OutstandingAmt"))
                            RALNEZOApp.OutstandingDetails = IIf(IsDBNull(con("OutstandingDetails")) = True, "", con("OutstandingDetails"))

                            RALNEZOApp.CDKEY = IIf(IsDBNull(con("CDKEY")) = True, "", con("CDKEY"))
                            RALNEZOApp.AMCENDDate = IIf(IsDBNull(con("AMCExpirydate")) = True, "", con("AMCExpirydate"))
                        End If

                        ' When the online table has a row for this key, its outstanding values
                        ' replace the local ones.
                        If IsConnectionAvailable() = True Then
                            Dim Cn As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
                            Cn.Open("SELECT  CDKey,DealerID,OutstandAmount,OutstandDetails   FROM    tblClientDetails  WHERE     (tblClientDetails.CDKey IN ('" & Replace(RALNEZOApp.CDKEY, "'", "''") & "')) order by cdkey")
                            If Not Cn.eof Then
                                RALNEZOApp.OutstandingDetails = Cn("OutstandDetails")
                                RALNEZOApp.OutstandingAmt = Cn("OutstandAmount")
                            End If
                        End If
                        strLock = con("Lock")

                        If con("CDKEY") <> "" Then
                            frmExplorer.lblCDKey.Text = con("CDKEY")
                            CdKey = con("CDKEY")
                        End If

                        If con("AMCExpirydate") <> "" Then
                            frmExplorer.lblAMCTaken.Text = "AMC Expire On : " & RALNEZOApp.AMCENDDate
                        End If

                        If con("EXPIRY") <> "" Then
                            ExpiryDate = con("EXPIRY")
                        End If
                        If con("ActiveAMCKey") <> "" Then
                            RALNEZOApp.StrAMCKey = con("ActiveAMCKey")
                        End If

                        ' Appending "" turns a null into an empty string, so both null and blank
                        ' count as unset.
                        If (con("warningStartDate") & "") = "" Then
                            RegDate = CDate("01-Jan-2050")
                        Else
                            RegDate = CDate(con("warningStartDate"))
                        End If

                        If con("BlockStartDate") & "" = "" Then
                            RALNEZOApp.BlockStartDate = CDate("01-Jan-2050")
                        Else
                            RALNEZOApp.BlockStartDate = CDate(con("BlockStartDate"))
                        End If

                        ' Dates before 2000 are treated as unset, so they never trigger a warning
                        ' or block.
                        If RegDate < CDate("01-Jan-2000") Then RegDate = CDate("01-Jan-2050")
                        If RALNEZOApp.BlockStartDate < CDate("01-Jan-2000") Then RALNEZOApp.BlockStartDate = CDate("01-Jan-2050")

                        ' The block message is set only once AppDate reaches the block date. The
                        ' warning box shows on every call once AppDate reaches the warning date.
                        If RALNEZOApp.AppDate >= RALNEZOApp.BlockStartDate Then RALNEZOApp.BlockMessage = con("BlockMessage")


                        If RALNEZOApp.AppDate >= RegDate Then
                            MessageBox.Show(con("warningMessage"), "Warning Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If

                    End If
                End If
            End If


            'check for mising cdkey and then load from database to application object
            RALNEZOApp.CDKEY = CdKey

            'check cd key prefix
            Dim _serverStr As String = CdKey
            Dim _firstStr As String = ""
            ' This check needs more than 8 characters. An 8-character AANCLNT key skips it but
            ' still takes the client branch below.
            If Len(_serverStr.Trim) > 8 Then _firstStr = _serverStr.Substring(0, 7)
            If _firstStr = "AANCLNT" And RALNEZOApp.MyWorkingRole = WorkingRoles.SERVER_WITH_LIMITEDCLIENTS Then
                MsgBox("you have used a client CD key to register server. registration aborted", vbExclamation)
                RALNEZOApp.BlnRegistered = False
                Exit Sub
            End If

            'exit if client or server with registration
            If Left(CdKey, 7) = "AANCLNT" Then
                'now lets registor the client
                ClientRegistrationProcess(CdKey, strLock)
                ' Client keys never reach the lock comparison below.
                Exit Sub
            End If
            If RALNEZOApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
                ClientRegistrationProcess(CdKey, strLock)
                Exit Sub
            End If


            'check for server / local reg

            'The DLL function ValidateLicense returns the Lock, which informs whether the software is registered for further use based on Cdkey and HardDisk system. 
            'So, if Cdkey is empty and Harddisk System of the current system is empty it will return only demo lock even if the software is registered in other systems using same Cdkey of the system. So, 
            'this problem arises when Cdkey is empty. So, software setup is changed so that Cdkey is stored in backend. Because of this software fails in registration process at first time 
            'because Cdkey is empty during installation (As no record exists in database as database is newly created during installation). So, an extra validation is done.

            CdKey = UCase(CdKey)
            ' The key is uppercased before it is used to derive the system ID and lock.
            RALNEZOApp.CDKEY = CdKey

            RegnDate = ValidateLicenseRegdate(CdKey, strLock)
            'DB Stored Lock Key stored for extra validaiton

            '---------------------------------------------------
            'NOTE: The DLL function ValidateLicense returns extra caracter of length 3.

            RALNEZOApp.LockDate = ValidateLicense(CdKey, strLock, True)
            If IsDate(RALNEZOApp.LockDate) = True Then
                If RALNEZOApp.AppDate > CDate(RALNEZOApp.LockDate) Then RALNEZOApp.LockDate = RALNEZOApp.AppDate
            End If
            RALNEZOApp.LockDate = "01/01/20"
            If CdKey = "" Then Exit Sub

            If CdKey <> "" Then RALNEZOApp.strRegCode = regClass.GetSystemID(33, UCase(CdKey))
            'REGNDate value is used by ExtStr to generate Strlock
            ssql = regClass.ProcessRegistration6("5550100199", RALNEZOApp.strRegCode, 33, Replace(RALNEZOApp.LockDate, "/", ""), UCase(Trim(CdKey)), Replace(RegnDate, "/", ""))


            'NOTE: The DLL function ValidateLicense returns extra caracter of length 3 for easy validation with strLock.
            ExpiryDate = ValidateLicense(CdKey, strLock, False)

            AuthCode = ssql
            RALNEZOApp.strAuthCode = AuthCode
            ' Only the first 23 characters are compared. If the DLL returns fewer, Substring
            ' throws and the Catch shows the message.
            ssql = ssql.Substring(0, 23)
            ' A stored lock is cut to the same 23 characters, so the full AuthCode saved below
            ' still compares on the next run.
            If strLock.Length > 22 Then strLock = strLock.Substring(0, 23)
            'validate for expiry date , no need to check for cdkey
            ExpiryDate = ValidateLicense(CdKey, strLock, False)

            'I have made it backward as getsysteid has 33, Which gives extra 3 integers them not matching
            If Mid(ssql, Len(ssql) - 1, 1) = "-" Then Exit Sub

            Dim i As Long = 0
            ' Cleared first so a lock mismatch leaves the flag false unless the label check below
            ' sets it again.
            RALNEZOApp.BlnRegistered = False

            If Trim(strLock) = Trim(ssql) Then
                frmExplorer.lblCDKey.Text = CdKey

                ' The full AuthCode is stored as Lock, not the 23-character cut.
                ssql = "UPDATE dcsstartup.dbo.tblCompany SET Lock = '" & Replace(AuthCode, "'", "''") & "',EXPIRY='" & Replace(ExpiryDate, "'", "''") & "' WHERE CompanyID = 101"

                ' FULL is what clients require on row 101 before they accept the server key.
                If RALNEZOApp.MyWorkingRole = WorkingRoles.SERVER_WITH_LIMITEDCLIENTS Then
                    cmd.Execute("UPDATE dcsstartup.dbo.tblCompany SET AuthCode = 'FULL' WHERE CompanyID = 101")
                Else
                    cmd.Execute("UPDATE dcsstartup.dbo.tblCompany SET AuthCode = 'TRIAL' WHERE CompanyID = 101")
                End If

                con.Execute(ssql)

                ' A zero row count means row 101 was not updated. Registration is still flagged
                ' true for this session.
                If con.RecordCount = 0 Then
                    MsgBox("Unable to save registration details", vbExclamation)
                End If

                RALNEZOApp.BlnRegistered = True
            End If

            RALNEZOApp.CDKEY = CdKey

            ' Any label other than "Trial Version" marks the app registered. This includes a key
            ' written to the label when the company row was read.
            If frmExplorer.lblCDKey.Text <> "Trial Version" Then
                RALNEZOApp.BlnRegistered = True
            End If

            ' The edition check runs last so it can undo a registration made above.
            If RALNEZOApp.blnServer = True Then
                'validate cd key with software type
                If Left(CdKey, 7) = "PANSERV" Then
                    If RALNEZOApp.SoftwareType <> "PREMIUM" Then
                        MsgBox("Premium Cdkey is installed but actual software version is " & RALNEZOApp.SoftwareType & " !!! opps !!! it seems not matching. please set same versions of CD key and Software")
                        frmExplorer.lblCDKey.Text = "Trial Version"
                        RALNEZOApp.BlnRegistered = False
                    End If
                End If
                If Left(CdKey, 7) = "BANSERV" Then
                    If RALNEZOApp.SoftwareType <> "BASIC" Then
                        MsgBox("BASIC Cdkey is installed but actual software version is " & RALNEZOApp.SoftwareType & " !!! opps !!! it seems not matching. please set same versions of CD key and Software")
                        frmExplorer.lblCDKey.Text = "Trial Version"
                        RALNEZOApp.BlnRegistered = False
                    End If
                End If
                If Left(CdKey, 7) = "SANSERV" Then
                    If RALNEZOApp.SoftwareType <> "STANDARD" Then
                        MsgBox("STANDARD Cdkey is installed but actual software version is " & RALNEZOApp.SoftwareType & " !!! opps !!! it seems not matching. please set same versions of CD key and Software")
                        frmExplorer.lblCDKey.Text = "Trial Version"
                        RALNEZOApp.BlnRegistered = False
                    End If
                End If
            End If

        Catch ex As Exception
            ' Every failure is shown and swallowed. Registration flags keep whatever was set
            ' before the exception.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Ensures row 101 and the extra columns exist. On Error Resume Next lets the ALTERs fail when
    ''' a column already exists.
    ''' </summary>
    Public Sub MakeSureDefaultCompanyExists()
        On Error Resume Next
        Dim Con As New sqlControl
        Dim cmd As New sqlControl
        Con.Open("Select * from dcsstartup.dbo.tblcompany where companyID=101")

        cmd.ShowExceptionAutomatically = False
        cmd.Execute("alter table dcsstartup.dbo.tblCompany add SoftwareTYpe varchar(50) ")
        cmd.Execute(" alter table tblCompanyMaster add SoftwareType varchar(50) ")
        cmd.Execute(" alter table tblCompanyMaster add CDKEY varchar(50) ")
        cmd.Execute("ALTER TABLE tblUserMaster ADD UserLedgerID numeric ")
        cmd.Execute("ALTER TABLE tblCompanyMaster ADD ClientID varchar(50) ")


        ' RecordCount comes from the SELECT run before the ALTERs.
        If Con.RecordCount = 0 Then 'FIRST INSTALL
            ' Demo rows and ID 0 are removed first so only one default row remains.
            cmd.Execute(" Delete from  dcsstartup.dbo.tblCompany  where CompanyID=0 or CompanyCode='IBizNexeraDemo'")
            ' Lock '0' means a fresh install starts with no lock that can match.
            cmd.Execute(" INSERT INTO dcsstartup.dbo.tblCompany (CompanyID, CompanyCode, CompanyName, Lock,Application,ApplicationID,ClientID) VALUES (101, 'IBizNexeraDemo', 'IBizNexeraDemo', '0','Nexra',101,'" & Replace(RALNEZOApp.ClientID, "'", "''") & "')")
        Else
        End If
    End Sub

End Module
