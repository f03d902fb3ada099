' Applies payment rows that the online DCSONLINE database holds as ReadyToDownload to the local
' DCSStartup registration tables, then marks those rows Done. FnStatusUpdate first handles the
' newest ready type-1 row for the given key. It writes that row's auth code to tblClientRegn or to
' company 101, depending on the working role. It then walks every registered key, clients and the
' server, and applies type-2, type-3 and app-specific rows. Steps pass state through shared DCSApp
' fields (CDKEytype, CDKEyUpdate, CDAuthCode), so each pass sets the key type before the updates
' that branch on it.
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports MessagingToolkit
Imports System.Web
Imports System.Security
Imports System.IO.Compression
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Drive.v3
Imports Google.Apis.Auth
Imports System.Math
Imports System.Reflection
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.AxHost
Imports System.Threading
Partial Module mdlMain
    Public Sub FnStatusUpdate(Optional CDKey As String = "")
        Dim Msg As String = ""
        Dim infomsg As String = ""
        Dim TblId As String
        Dim VchTypeId As Integer
        ' CDKey is quote-doubled once here and then spliced into many SQL literals below; the keys
        ' read inside the loop are escaped separately at each use.
        CDKey = Replace(CDKey, "'", "''")
        Dim cn As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
        Dim cn2 As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
        cn.Open("SELECT isnull(InstID,0) as InstID from tblClientDetails where cdkey = '" & CDKey & "'")

        'AMC Updation
        Dim amc As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
        ' AMCUPdate is built with the parameterless constructor and is used for the DCSStartup
        ' tables, while the controls given the online connection string handle tblPaymentDetails.
        Dim AMCUPdate As New sqlControl
        ' Sorting by id descending makes the newest ready type-1 row win; older ready type-1 rows
        ' for this key are not touched in this step.
        amc.Open(" Select  top 1 isnull(Authcode,'') as  Authcode, ID , regcode , RequestDate from tblPaymentDetails where Cdkey = '" + CDKey + "' and  isnull(status,'')  = 'ReadyToDownload' and VchtypeID = 1 order by id desc")
        If Not amc.eof Then
            Dim Auth As String = amc.fields("Authcode").ToString()
            ' The working role picks the target: a client stores the auth code in its
            ' tblClientRegn row, and any other role updates the server row, company 101.
            If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then

                AMCUPdate.Execute("update dcsstartup.dbo.tblClientRegn set AUTHCODE='" & Replace(amc("AuthCode"), "'", "''") & "' where cdkey = '" + CDKey + "'")
                AMCUPdate.Execute("Update dcsstartup.dbo.tblClientRegn set ReregistrationRequest = 0 where cdkey = '" + CDKey + "'")
                ' The online row is marked Done only after the local writes, so a run that stops
                ' earlier leaves it ReadyToDownload for the next call to find.
                cn2.Execute("Update  tblPaymentDetails  set status = 'Done' where Cdkey = '" + CDKey + "' and ID =  " & amc("ID") & "" & "")

                MessageBox.Show("Re-Registration of client completed Successfully")
            Else

                ' On the server the AUTHCODE column is set to the fixed value 'FULL' and the
                ' downloaded auth code goes into Lock instead.
                AMCUPdate.Execute("Update dcsstartup.dbo.tblcompany set ReregistrationRequest = 0, AUTHCODE = 'FULL' , Lock='" & Replace(Auth, "'", "''") & "'  where cdkey = '" + CDKey + "' and  CompanyID = 101")
                Dim cn4 As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
                cn4.Execute("Update  tblPaymentDetails  set status = 'Done' where Cdkey = '" & CDKey & "' and ID =  " & amc("ID") & "" & "")


                MessageBox.Show("Re-Registration of Server completed Successfully")
            End If
        End If
        ' VchTypeId is set here, before the loop, and the blocks inside the loop compare against
        ' it.
        VchTypeId = 2
        Dim cmbType2 As New sqlControl
        DCSApp.CDKEytype = ""
        ' The union lists every client registration key tagged 'Client' plus the key of company
        ' 101 tagged 'SERVER'; each loop pass handles one of these rows.
        cmbType2.Open("   select a.CDKEY,a.CmbType from
         (select CDKEY ,'Client' as CmbType from DCSStartup.[dbo].[tblClientRegn]
         union all
        select CDKEY,'SERVER' as CmbType from DCSStartup.dbo.tblCompany where CompanyID=101)
        a ")
        While Not cmbType2.eof
            ' These shared fields carry the current row to the branches below; CDKEytype was
            ' cleared first, so it stays empty when the union returns no rows.
            DCSApp.CDKEytype = cmbType2.fields("CmbType").ToString()
            DCSApp.CDKEyUpdate = cmbType2.fields("CDKEY").ToString()
            Dim compCode As String
            compCode = DCSApp.CompanyCode

            Dim fbCDAuth As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
            ' This lookup filters on DCSApp.CDKEY, not the loop key, and does not change the row's
            ' status. Each pass therefore reads the same newest type-2 row with a non-empty
            ' Authcode and reapplies it.
            fbCDAuth.Open("Select top 1 isnull(id,0) As id,isnull(Authcode,'') Authcode From tblPaymentDetails Where  
 CDKEY in('" & Replace(DCSApp.CDKEY, "'", "''") & "') and VchTypeID=2  and isnull(Authcode,'')!='' order by id desc")
            If Not fbCDAuth.eof Then
                DCSApp.CDAuthCode = fbCDAuth("Authcode")
                Dim ExpCDKEY As New sqlControl
                ' For the server row the auth code goes into AMCExpirydate both for company 101
                ' and for the company matching the current CompanyCode. For a client row it goes
                ' into the tblClientRegn row of the CDKey argument.
                If DCSApp.CDKEytype = "SERVER" Then
                    ExpCDKEY.Execute("Update DCSStartup.dbo.[tblCompany] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "' where CompanyID=101 ")
                    ExpCDKEY.Execute("Update DCSStartup.dbo.[tblCompany] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "' where CompanyCode='" & Replace(DCSApp.CompanyCode, "'", "''") & "' ")
                Else
                    ExpCDKEY.Execute("Update DCSStartup.dbo.[tblClientRegn] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "'  where CDKEY='" & CDKey & "'   ")
                End If
            End If
            Dim dcsapp_id As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
            ' Each of these three queries marks at most one ReadyToDownload row of its VchType as
            ' Done for DCSApp.CDKEY; no local table changes. With two registered keys, two passes
            ' can close up to two rows of each type.
            dcsapp_id.Open("Select top 1 id 'id1' ,isnull(Authcode,'') RegCode From tblPaymentDetails Where  status='ReadyToDownload'and VchType ='ReportingApp' and CDKey='" & Replace(DCSApp.CDKEY, "'", "''") & "'   ")
            If Not dcsapp_id.eof Then
                If Not dcsapp_id.eof Then
                    dcsapp_id.Execute("Update tblPaymentDetails Set Status='Done' where id=" & dcsapp_id.fields("id1").ToString() & "" & "")

                End If
            End If

            Dim dcsapp_Local_id As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
            dcsapp_Local_id.Open("Select top 1 id 'id1' ,isnull(Authcode,'') RegCode From tblPaymentDetails Where  status='ReadyToDownload'and VchType ='SalesAppLocal' and CDKey='" & Replace(DCSApp.CDKEY, "'", "''") & "'   ")
            If Not dcsapp_Local_id.eof Then
                If Not dcsapp_Local_id.eof Then
                    dcsapp_Local_id.Execute("Update tblPaymentDetails Set Status='Done' where id=" & dcsapp_Local_id.fields("id1").ToString() & "" & "")

                End If
            End If

            Dim dcsapp_Global_id As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
            dcsapp_Global_id.Open("Select top 1 id 'id1' ,isnull(Authcode,'') RegCode From tblPaymentDetails Where  status='ReadyToDownload'and VchType ='SalesAppGlobal' and CDKey='" & Replace(DCSApp.CDKEY, "'", "''") & "'   ")
            If Not dcsapp_Global_id.eof Then
                If Not dcsapp_Global_id.eof Then
                    dcsapp_Global_id.Execute("Update tblPaymentDetails Set Status='Done' where id=" & dcsapp_Global_id.fields("id1").ToString() & "" & "")

                End If
            End If
            Dim fb1 As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
            ' This only checks whether the loop key has any ready row at all. isnull turns a null
            ' id into 0, which the TblId = "0" test below treats as nothing to apply.
            fb1.Open("Select top 1 isnull(id,0) As id From tblPaymentDetails Where  status='ReadyToDownload' and 
 CDKEY in('" & Replace(DCSApp.CDKEyUpdate, "'", "''") & "')")
            If Not fb1.eof Then

                TblId = fb1.fields("id").ToString()


                ' Reopening fb1 replaces the first result, so TblId must be copied out before this
                ' line.
                fb1.Open("Select top 1 id 'id1' ,isnull(Authcode,'') RegCode From tblPaymentDetails Where  status='ReadyToDownload' and CDKey='" & Replace(DCSApp.CDKEyUpdate, "'", "''") & "' and VchTypeID='1' ")
                If Not fb1.eof Then


                    Dim DelID As String = fb1.fields("id1").ToString()
                    ' Ready type-1 rows for the loop key are only marked Done here. The local
                    ' re-registration writes happened earlier, and only for the CDKey argument.
                    fb1.Execute("Update tblPaymentDetails Set Status='Done' where id=" & DelID & " And VchTypeID = 1 ")
                End If
                If TblId = "0" Then
                Else

                    Dim AMCDONE As Integer = 0


                    Dim cn5 As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)

                    If VchTypeId = 2 Then
                        ' The ready type-2 row's Authcode becomes DCSApp.CDAuthCode, the row is
                        ' marked Done, and the code is then written to AMCExpirydate of the local
                        ' row chosen by key type.
                        cn5.Open("Select top 1 id,isnull(Authcode,'') RegCode From tblPaymentDetails Where  status='ReadyToDownload' and CDKey='" & Replace(DCSApp.CDKEyUpdate, "'", "''") & "' and VchTypeID=" & VchTypeId & " ")
                        If Not cn5.eof Then
                            AMCDONE = cn5("id")
                            DCSApp.CDAuthCode = cn5("RegCode")
                            cn5.Execute("Update tblPaymentDetails Set Status='Done' where id=" & AMCDONE & " And VchTypeID = " & VchTypeId & " ")
                            If VchTypeId = 2 Then
                                If DCSApp.CDKEytype = "SERVER" Then
                                    cn5.Execute("Update DCSStartup.dbo.[tblCompany] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "' where CompanyID=101 ")
                                Else
                                    ' The client branch updates the tblClientRegn row of the CDKey
                                    ' argument rather than the loop key, and also resets
                                    ' VersionupdateRequest on company 101.
                                    cn5.Execute("Update DCSStartup.dbo.[tblClientRegn] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "'  where CDKEY='" & CDKey & "'   ")
                                    cn5.Execute("UPdate  dcsstartup.dbo.tblCompany set VersionupdateRequest='0' where CompanyID=101")

                                End If
                            End If
                            ' AMCDONE is reset so the next block does not start from this row's
                            ' id.
                            AMCDONE = 0
                        End If
                    End If
                    VchTypeId = 3
                    If VchTypeId = 3 Then
                        ' A ready type-3 row is marked Done and outstandamount for DCSApp.CDKEY is
                        ' zeroed in the online tblclientdetails. The server branch repeats that
                        ' zeroing, and the client branch instead writes the row's Authcode into
                        ' AMCExpirydate.
                        cn5.Open("Select top 1 id,isnull(Authcode,'') RegCode From tblPaymentDetails Where  status='ReadyToDownload' and CDKey='" & Replace(DCSApp.CDKEyUpdate, "'", "''") & "' and VchTypeID=" & VchTypeId & " ")
                        If Not cn5.eof Then
                            AMCDONE = cn5("id")
                            DCSApp.CDAuthCode = cn5("RegCode")
                            cn5.Execute("Update tblPaymentDetails Set Status='Done' where id=" & AMCDONE & " And VchTypeID = " & VchTypeId & " ")
                            cn5.Execute("update tblclientdetails set outstandamount=0 where cdkey='" & Replace(DCSApp.CDKEY, "'", "''") & "'")
                            If VchTypeId = 3 Then
                                If DCSApp.CDKEytype = "SERVER" Then
                                    cn5.Execute("update tblclientdetails set outstandamount=0 where cdkey='" & Replace(DCSApp.CDKEY, "'", "''") & "'")
                                Else
                                    cn5.Execute("Update DCSStartup.dbo.[tblClientRegn] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "'  where CDKEY='" & CDKey & "'   ")
                                End If
                            End If
                            AMCDONE = 0
                        End If
                    End If
                    If VchTypeId = 5 Then
                        cn5.Open("Select top 1 id,isnull(Authcode,'') RegCode From tblPaymentDetails Where  status='ReadyToDownload' and CDKey='" & Replace(DCSApp.CDKEyUpdate, "'", "''") & "' and VchTypeID=" & VchTypeId & " ")
                        If Not cn5.eof Then
                            AMCDONE = cn5("id")
                            DCSApp.CDAuthCode = cn5("RegCode")
                            If VchTypeId = 2 Or VchTypeId = 3 Then
                                cn5.Execute("Update tblPaymentDetails Set Status='Done' where id=" & AMCDONE & " And VchTypeID = " & VchTypeId & " ")
                                If VchTypeId = 2 Then
                                    If DCSApp.CDKEytype = "SERVER" Then
                                        cn5.Execute("Update DCSStartup.dbo.[tblCompany] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "' where CompanyID=101 ")
                                    Else
                                        cn5.Execute("Update DCSStartup.dbo.[tblClientRegn] Set AMCExpirydate = '" & Replace(DCSApp.CDAuthCode, "'", "''") & "'  where CDKEY='" & CDKey & "'   ")
                                        cn5.Execute("UPdate  dcsstartup.dbo.tblCompany set VersionupdateRequest='0' where CompanyID=101")
                                    End If
                                End If
                            End If
                            AMCDONE = 0
                        End If
                    End If
                End If
            End If
            ' Advancing here ends the loop once the union's rows are exhausted, leaving DCSApp
            ' holding the last row's key and type.
            cmbType2.MoveNext()
        End While
    End Sub

End Module
