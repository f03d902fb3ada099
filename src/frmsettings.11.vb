' Turns on cloud report upload for the current company from the settings window and pushes each
' listed mobile device's payment and approval state to an HTTP service on port 8000 of the
' configured online server. fnRptappIntialAsync first forces the cloud toggle off on non-server
' installs. When the toggle stays on, it calls SaveCloudSettings and then reads
' DCSApp.blnAllowCompanyForSync to choose between rolling back and syncing. Syncing walks
' dgvDevices row by row: it sends a PATCH for each tagged device and, when an approve, reject or
' terminate box is ticked, a POST of eleven report records. The method finishes by storing the
' company code, calling nexeraUpload, writing the user log and disabling the save button.
Imports System.Security.Cryptography
Imports System.Text
Imports BarcodeFree
Imports QRCoder
Imports System.Drawing.Printing
Imports BarcodeFreeTypes
Imports System.Net.NetworkInformation


Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Download
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers

''' <summary>
''' Form to handle Setting Window
''' </summary>
''' <remarks></remarks>
Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes form controls between awaits, so it runs its continuations on the form's
    ''' thread. The two nested Try blocks split errors: the inner Catch shows the message, and the
    ''' outer Catch absorbs anything thrown from that handler without a trace.
    ''' </summary>
    Private Async Function fnRptappIntialAsync() As Task
        Try
            Try
                ' Only a server install may keep the toggle on. On any other install it is cleared
                ' here, so the whole cloud branch below is skipped while the closing steps after
                ' it still run.
                If DCSApp.blnServer = False Then
                    tgsCloudSettings.Checked = False
                End If

                ' CLOUDCOMPANYCODE is written with an empty value before any network work and is
                ' rewritten with the company code only at the end, so an exception partway through
                ' leaves it empty.
                AppSettingsManage("CLOUDCOMPANYCODE", True, "")

                If tgsCloudSettings.Checked Then

                    ' The returned string is only tested for being empty; its content is not used
                    ' anywhere else in this method.
                    Dim uploadCompanySetting As String = SaveCloudSettings("REPORTUPLOAD", DCSApp.CompanyCode, False)

                    While uploadCompanySetting = ""
                    End While

                    ' The permission flag is read after SaveCloudSettings has run. When it is
                    ' False, the toggle is cleared, SaveCloudSettings is called again with True as
                    ' its third argument and the stored company code is emptied, all before the
                    ' user sees the message.
                    If DCSApp.blnAllowCompanyForSync = False Then
                        tgsCloudSettings.Checked = False
                        SaveCloudSettings("REPORTUPLOAD", DCSApp.CompanyCode, True)
                        AppSettingsManage("CLOUDCOMPANYCODE", True, "")
                        MsgBox("We are sorry To inform that a maximum Of 3 companies can be Set For report upload. Please contact customer For assistance.", MsgBoxStyle.Information)
                        ' Removing the mobile sync triggers is left to the user. Only a Yes answer
                        ' calls AddRemoveMobileSyncTriggers(False) and writes the log entry; No
                        ' leaves the triggers as they were.
                        If MsgBox("As your report upload is disabled you can remove your company from uploading and synching transactions. Are you sure to stop upload and sync.", vbQuestion + vbYesNo) = vbYes Then
                            AddRemoveMobileSyncTriggers(False)
                            writeuserlog(UserActivity.new_Entry, "Report upload disabled from " & DCSApp.StrComputerName, "", "As your report upload is disabled due to companies more than 3 you can remove your company from uploading and synching transactions. " & DCSApp.UserName & " was sure to remove the triggers.", 0, 0, "ApplicationSettings", 0, "ApplicationSettings")
                        End If
                        ' Exit Try leaves only the inner Try, whose End Try is followed directly
                        ' by the end of the outer Try. On this path, saving the company code,
                        ' nexeraUpload, the success log and disabling the save button are all
                        ' skipped.
                        Exit Try
                    Else
                        ' Triggers are added before any device is contacted, so they stay in place
                        ' even if a later HTTP call throws.
                        AddRemoveMobileSyncTriggers(True)

                        ' One HttpClient serves every request in the loop and is disposed when the
                        ' loop ends or when an exception leaves the Using block.
                        Using CustomerClient As New HttpClient

                            Dim response As New HttpResponseMessage
                            Dim CDKEY As String

                            If DCSApp.blnServer Then
                                CDKEY = DCSApp.CDKEY
                            Else
                                CDKEY = DCSApp.serverCDKEY
                            End If

                            ' Rows are handled in grid order, and each request is awaited before
                            ' the next one is built, so requests for different rows never overlap.
                            For i = 0 To dgvDevices.Rows.Count - 1


                                ' A row whose device-ID cell has no Tag carries no login code, so
                                ' it is skipped entirely and nothing is sent for it.
                                If dgvDevices.Item("clmDeviceID", i).Tag Is Nothing Then
                                Else
                                    ' Val reads the leading number from the Tag's text. A Tag of
                                    ' 12 gives 12, while a Tag with no leading digits gives 0,
                                    ' which still produces a request to logindetails/0.
                                    Dim loginCode As Integer = Val(dgvDevices.Item("clmDeviceID", i).Tag)

                                    Dim stringconent As StringContent = New StringContent("")
                                    Dim cusomerjsoncontent As String = ""
                                    stringconent = New StringContent(cusomerjsoncontent, System.Text.Encoding.UTF8, "application/json")
                                    Dim method As HttpMethod = New HttpMethod("POST")
                                    Dim cusomerRequest As HttpRequestMessage = New HttpRequestMessage()
                                    Dim cusomerresponseString As String = ""

                                    Dim loginDetailsList As List(Of ClsLoginPaidupdate) = New List(Of ClsLoginPaidupdate)
                                    Dim clsLoginPaidupdat As ClsLoginPaidupdate = New ClsLoginPaidupdate

                                    ' Anything other than the exact text Paid, including an empty
                                    ' cell, is sent as unpaid.
                                    If CStr(dgvDevices.Item("clmPaidStatus", i).Value) = "Paid" Then
                                        clsLoginPaidupdat.paidstatus = True
                                    Else
                                        clsLoginPaidupdat.paidstatus = False
                                    End If

                                    ' Both dates are sent as text in day, abbreviated month, year
                                    ' form, using the current culture's month names. The expiry is
                                    ' always one calendar year after today, whatever the paid
                                    ' status.
                                    clsLoginPaidupdat.paymentDate = Date.Today.ToString("dd-MMM-yyyy")
                                    clsLoginPaidupdat.expiryDate = Date.Today.AddYears(1).ToString("dd-MMM-yyyy")

                                    loginDetailsList.Add(clsLoginPaidupdat)

                                    ' The record is wrapped in a one-item list only for
                                    ' serializing; the block below strips the list brackets off
                                    ' again.
                                    Dim jsoncontent As String = JsonConvert.SerializeObject(loginDetailsList)
                                    Application.DoEvents()

                                    ' The same method variable is set to PATCH here for the
                                    ' logindetails call and back to POST further down for the
                                    ' reportdata call.
                                    method = New HttpMethod("PATCH")

                                    ' Serializing a one-item list gives text shaped like [{...}].
                                    ' Dropping the last character and then the first leaves the
                                    ' single object {...}, which becomes the PATCH body.
                                    If jsoncontent.Length > 0 Then
                                        Dim Jsonsample As String = jsoncontent.Remove(jsoncontent.Length - 1, 1)

                                        Jsonsample = Jsonsample.Remove(0, 1)

                                        jsoncontent = Jsonsample
                                    End If

                                    stringconent = New StringContent(jsoncontent, System.Text.Encoding.UTF8, "application/json")
                                    ' The login code is the last path segment, so code 42 targets
                                    ' /logindetails/42 on port 8000 of the host named in
                                    ' My.Settings.OnlineServerName, over plain HTTP.
                                    cusomerRequest = New HttpRequestMessage(method, "http://" & My.Settings.OnlineServerName & ":8000/logindetails/" & loginCode)
                                    cusomerRequest.Content = stringconent
                                    Application.DoEvents()
                                    ' A PATCH goes out for every tagged row, whether or not any
                                    ' approval box is ticked. SendAsync completes for any HTTP
                                    ' status code, so a refused PATCH does not stop the loop.
                                    response = Await CustomerClient.SendAsync(cusomerRequest)
                                    cusomerresponseString = ""
                                    cusomerresponseString = Await response.Content.ReadAsStringAsync() 'For storing response string as in JSON

                                    ' Each checkbox cell is compared with both 1 and True, so
                                    ' either value counts as ticked. The report batch below is
                                    ' built only when at least one of the three columns is ticked.
                                    If (dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Or dgvDevices.Item("chkclmReject", i).Value = True Or dgvDevices.Item("chkclmTerminate", i).Value = True) Then

                                        ' Eleven records are built, one per report type. All share
                                        ' the company code, login code, requeststatus 1 and
                                        ' newsignup False; they differ only in reporttype and in
                                        ' the two timestamps, each taken from a separate call to
                                        ' Now.
                                        Dim clsrecptData As List(Of clsReportData) = New List(Of clsReportData)
                                        Dim clsReportData As New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        ' The three status checks run in sequence, and each one
                                        ' overwrites the last. Terminated therefore beats
                                        ' Rejected, which beats Approved: a row with both Approve
                                        ' and Terminate ticked is sent as Terminated. Every record
                                        ' below repeats the same order.
                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "sales"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)


                                        ' A new object is created for each record because the list
                                        ' stores references. Reusing one instance would make every
                                        ' list entry carry the last reporttype set.
                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "purchase"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)

                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "salesreturn"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)


                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "purchasereturn"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)

                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        ' Order records sit in the middle of the batch; the
                                        ' position of a type in the list follows only the order of
                                        ' these blocks.
                                        clsReportData.reporttype = "salesorder"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)

                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "purchaseorder"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)

                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "deliverynote"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)

                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "receiptnote"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)

                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "analysis"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)

                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        clsReportData.reporttype = "ledger"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)


                                        clsReportData = New clsReportData

                                        clsReportData.companycode = DCSApp.CompanyCode

                                        clsReportData.desktopsynctime = Now

                                        If dgvDevices.Item("chkclmApprove", i).Value = 1 Or dgvDevices.Item("chkclmApprove", i).Value = True Then
                                            clsReportData.status = "Approved"
                                        End If

                                        If dgvDevices.Item("chkclmReject", i).Value = 1 Or dgvDevices.Item("chkclmReject", i).Value = True Then
                                            clsReportData.status = "Rejected"
                                        End If

                                        If dgvDevices.Item("chkclmTerminate", i).Value = 1 Or dgvDevices.Item("chkclmTerminate", i).Value = True Then
                                            clsReportData.status = "Terminated"
                                        End If

                                        clsReportData.loginDetails = loginCode

                                        clsReportData.mobilesynctime = Now
                                        clsReportData.newsignup = False
                                        ' Stock is the eleventh and last record. The list is now
                                        ' complete and is serialized as a JSON array, unlike the
                                        ' single-object PATCH body above.
                                        clsReportData.reporttype = "stock"
                                        clsReportData.requeststatus = 1
                                        clsrecptData.Add(clsReportData)
                                        ' DoEvents lets the form repaint and handle queued input
                                        ' while the batch is prepared, which also means other
                                        ' event handlers can run in the middle of this loop.
                                        Application.DoEvents()
                                        Dim jsonString As String = JsonConvert.SerializeObject(clsrecptData)
                                        Application.DoEvents()
                                        stringconent = New StringContent(jsonString, System.Text.Encoding.UTF8, "application/json")
                                        Application.DoEvents()
                                        method = New HttpMethod("POST")
                                        ' All eleven records go out in one POST to /reportdata on
                                        ' the same host and port, so each ticked device's full set
                                        ' is sent together.
                                        cusomerRequest = New HttpRequestMessage(method, "http://" & My.Settings.OnlineServerName & ":8000/reportdata")
                                        cusomerRequest.Content = stringconent
                                        Application.DoEvents()
                                        response = Await CustomerClient.SendAsync(cusomerRequest)
                                        cusomerresponseString = ""
                                        cusomerresponseString = Await response.Content.ReadAsStringAsync() 'For storing response string as in JSON

                                    End If

                                End If

                            Next

                        End Using

                    End If

                End If

                ' Reached after the cloud branch completes and also when the toggle was off from
                ' the start; only the Exit Try path and exceptions skip it.
                AppSettingsManage("CLOUDCOMPANYCODE", True, DCSApp.CompanyCode)


                ' Called only after the company code has been written back, on exactly the same
                ' paths as the line above.
                nexeraUpload()

                ' Written once per run that reaches this point, after nexeraUpload returns, using
                ' the machine and user names held in DCSApp.
                writeuserlog(UserActivity.new_Entry, "Report upload enabled from " & DCSApp.StrComputerName, "", DCSApp.UserName & " created report upload service and sync.", 0, 0, "ApplicationSettings", 0, "ApplicationSettings")

                ' The save button is disabled only after every step above has finished, so after
                ' an error it stays enabled for another attempt.
                btnSaveAppSettings.Enabled = False
            Catch ex As Exception
                ' An error from any step, including a failed HTTP send, stops the remaining rows
                ' and ends up here as a message box. Rows already sent are not undone.
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Catch ex1 As Exception
        End Try
    End Function


End Class
