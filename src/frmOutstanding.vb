' Shows what is still owed on one or more licence keys, starts an online payment for that amount
' and polls a payment web service until a result comes back, writing each result to an online
' database. At load, the key list is filled from the startup database. Changing the selected key
' reloads the grid through Loadwindow, in the mode it last stored. Paying fetches or creates a
' pending payment row and keeps its id in cmbCDKeys.Tag, which GetPaidStatusAsync needs before it
' will query. The polling loops watch Timer1.Tag and stop once it is non-empty.
Imports InventoryBiz.RazorPay
Imports System.Net
Imports System.Net.Http

Public Class frmOutstanding
    ''' <summary>
    ''' Mode passed to Loadwindow: 0 lists outstanding bills and allows status polling; 1 lists keys
    ''' with their pending amounts, and polling then shuts Timer1 off.
    ''' </summary>
    Dim mOpentype As Integer
    Dim MyPaymentID As Long
    ''' <summary>
    ''' Raw outstanding-details text from the last FillOutstandingAsync call; GetMyUniqueID stores
    ''' it as RegCode on any pending payment row it creates.
    ''' </summary>
    Dim CurrentOutstandingDetails As String
    ''' <summary>
    ''' Form-level connection to the online database, used by UpdatePaidStatusAsync for its status
    ''' writes.
    ''' </summary>
    Dim rsServer As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)

    ''' <summary>
    ''' Returns the id of the pending payment row for the key, creating the row if none exists. The
    ''' id is also stored in cmbCDKeys.Tag. A pending row has Status 'WaitingForPayment' and no
    ''' payment id, date, time or response. Any exception gives 0, which callers read as "could not
    ''' start".
    ''' </summary>
    Public Function GetMyUniqueID(CDKey As String) As Long
        Try
            Dim rs As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)
            rs.Open("Select top 1 id From tblPaymentDetails Where paymentid is null and dateofpayment is null and paymenttime is null and responsetext is null and status='WaitingForPayment' and CDKey='" & Replace(CDKey, "'", "''") & "'")
            If rs.eof Then

                ' The new row takes its amount from lblBalance, so the grid must be filled before
                ' paying. Quotes in the key and the details text are doubled so they stay inside
                ' the SQL literals.
                rs.Execute("Insert into tblPaymentDetails (Vchtypeid,Vchtype,CDKey,Amount,Status,RequestFrom,DealerID,RequestDate,RegCode,UserName)" &
                            " values (3,'PendingPayment','" & Replace(CDKey, "'", "''") & "'," & Val(lblBalance.Text) & ",'WaitingForPayment','Request by User Company: " & DCSApp.CompanyCode & ";   Computer:" & DCSApp.StrComputerName & "'," & Val(rs("DealerID")) & ",'" & Date.Today.ToString("dd-MMM-yyyy") & "','" & CurrentOutstandingDetails.Replace("'", "''") & "','" & DCSApp.UserName & "')")
                ' The query is run again so the id assigned to the row just inserted can be read
                ' back.
                rs.Open("Select top 1 id From tblPaymentDetails Where paymentid is null and dateofpayment is null and paymenttime is null and responsetext is null and status='WaitingForPayment' and CDKey='" & Replace(CDKey, "'", "''") & "'")

            End If
            If Not rs.eof Then
                ' GetPaidStatusAsync reads this Tag as the payment id, so this call must come
                ' before any status query.
                cmbCDKeys.Tag = rs("id")
                Return rs("id")
            Else
                Return 0
            End If

        Catch ex As Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Writes the grid's hidden ResponseDetails back to tblClientDetails, one update per key.
    ''' Values are joined with ";;;;;" while the key stays the same. For example, rows K1:r1, K1:r2,
    ''' K2:r3 store "r1;;;;;r2" for K1 and "r3" for K2. Rows for one key must sit next to each
    ''' other, or a later group overwrites an earlier one. Errors are ignored.
    ''' </summary>
    Public Sub SaveResponses()
        Try
            lblStatus.Text = "Saving response. Please wait ..."
            Dim rsOnline As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)
            Dim MyOldCDKey As String = ""
            Dim MyCmnd As String = ""
            For rws = 0 To DGVItem.Rows.Count - 1
                ' Empty values and the empty nested array "[[]]" are skipped, so they never start
                ' or extend a group.
                If DGVItem.Item("ResponseDetails", rws).Value <> "" And DGVItem.Item("ResponseDetails", rws).Value <> "[[]]" Then
                    If MyOldCDKey <> DGVItem.Item("CDKey", rws).Value Then
                        ' A change of key flushes the text built so far for the previous key
                        ' before starting a new group.
                        If MyCmnd <> "" Then
                            rsOnline.Execute("UPDATE  tblClientDetails  SET  PaymentResponses = '" & Replace(MyCmnd, "'", "''") & "'    WHERE     (tblClientDetails.CDKey IN ('" & Replace(MyOldCDKey, "'", "''") & "')) ")
                        End If
                        MyCmnd = ""
                        MyOldCDKey = DGVItem.Item("CDKey", rws).Value
                    End If
                    If MyCmnd <> "" Then
                        MyCmnd &= ";;;;;"
                    End If
                    MyCmnd &= DGVItem.Item("ResponseDetails", rws).Value
                End If

            Next
            ' The last group has no following key change, so it is flushed here after the loop.
            If MyCmnd <> "" Then
                rsOnline.Execute("UPDATE  tblClientDetails  SET  PaymentResponses = '" & Replace(MyCmnd, "'", "''") & "'    WHERE     (tblClientDetails.CDKey IN ('" & Replace(MyOldCDKey, "'", "''") & "')) ")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mode-1 view: one grid row per key record, showing its AMC expiry, pending amount and a
    ''' Settle button. It reads tblClientRegn for registered clients and tblcompany otherwise.
    ''' Nothing is shown when the application has no key.
    ''' </summary>
    Public Sub FillCDKeys()
        Try
            Dim rs As New sqlControl()
            If DCSApp.CDKEY <> "" Then
                If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
                    rs.Open("Select OutstandingDetails, OutstandingAmt ,AMCExpirydate,CDKEY  FROM  DCSStartup.dbo.tblClientRegn  WHERE     (ClientID = '" & Trim(DCSApp.ClientID) & "')")
                Else
                    rs.Open("SELECT OutstandingDetails, OutstandingAmt ,AMCExpirydate,CDKEY  FROM  DCSStartup.dbo.tblcompany  WHERE     (ClientID = '" & Trim(DCSApp.ClientID) & "') and ApplicationID = 101 and CDKEY = '" & DCSApp.CDKEY & "' ")
                End If
                If Not rs.eof Then

                    DGVItem.Rows.Clear()
                    DGVItem.Columns.Clear()
                    DGVItem.Columns.Add("SlNo", "SlNo")
                    DGVItem.Columns.Add("CDKey", "CDKey")
                    DGVItem.Columns.Add("AMCExpiry", "AMC Expiry")
                    DGVItem.Columns.Add("PendingAmt", "Pending Amount")
                    Dim dgc As New DataGridViewButtonColumn()
                    dgc.Name = "Settle"
                    dgc.Text = "Settle"
                    dgc.HeaderText = "Settle"
                    dgc.UseColumnTextForButtonValue = True
                    dgc.Width = 50
                    DGVItem.Columns.Add(dgc)
                    ' A blank row is added before the loop and after each record. Each record
                    ' fills the last row, so the grid always ends with one empty row.
                    DGVItem.Rows.Add()
                    Dim SlNo As Integer = 1
                    While Not rs.eof
                        DGVItem.Item("SlNo", DGVItem.Rows.Count - 1).Value = SlNo
                        DGVItem.Item("CDKey", DGVItem.Rows.Count - 1).Value = rs("CdKey")
                        DGVItem.Item("AMCExpiry", DGVItem.Rows.Count - 1).Value = If(rs("AMCExpiryDate"), "")
                        ' A null amount shows as 0, so the column always holds a number.
                        DGVItem.Item("PendingAmt", DGVItem.Rows.Count - 1).Value = IIf(IsDBNull(rs("OutstandingAmt")), 0, rs("OutstandingAmt"))

                        DGVItem.Rows.Add()
                        SlNo += 1
                        rs.MoveNext()
                    End While

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub
    ''' <summary>
    ''' Mode-0 view: rebuilds the grid and fills it with the bills for the selected key from
    ''' tblClientDetails, then shows their total in lblBalance. The work runs synchronously on the
    ''' UI thread.
    ''' </summary>
    Public Sub FillOutstandingAsync()

        Try

            Dim TotalAmount As Double = 0
            lblBalance.Text = "0.00"
            DGVItem.Rows.Clear()
            DGVItem.Columns.Clear()
            lblStatus.Text = "Fetching outstanding details..."

            If DCSApp.CDKEY <> "" Then
                DGVItem.Rows.Clear()
                DGVItem.Columns.Clear()

                DGVItem.Columns.Add("SlNo", "SlNo")
                DGVItem.Columns.Add("CDKey", "CDKey")
                DGVItem.Columns.Add("Date", "Date")
                DGVItem.Columns.Add("Amount", "Amount")
                DGVItem.Columns.Add("Paid", "Paid")
                DGVItem.Columns.Add("ResponseDetails", "ResponseDetails")
                DGVItem.Columns("SlNo").ReadOnly = True
                DGVItem.Columns("CDKey").ReadOnly = True
                DGVItem.Columns("Date").ReadOnly = True
                DGVItem.Columns("Amount").ReadOnly = True
                DGVItem.Columns("Paid").ReadOnly = True
                DGVItem.Columns("ResponseDetails").ReadOnly = True
                DGVItem.Rows.Add()
                DGVItem.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                DGVItem.Columns("SlNo").Width = 50
                ' 150 pixels are held back for the serial column and margins, and the rest is
                ' split 40/20/20/20. For example, a 750-pixel grid leaves 600, giving CDKey 240
                ' and Date, Amount and Paid 120 each.
                Dim colWidth As Integer = DGVItem.Width - 150
                DGVItem.Columns("CDKey").Width = colWidth * 0.4
                DGVItem.Columns("Date").Width = colWidth * 0.2
                DGVItem.Columns("Amount").Width = colWidth * 0.2
                DGVItem.Columns("Paid").Width = colWidth * 0.2
                DGVItem.Columns("ResponseDetails").Width = colWidth * 0
                ' ResponseDetails stays hidden; SaveResponses and the timer read it to write
                ' payment responses back.
                DGVItem.Columns("ResponseDetails").Visible = False

                ' If the user declines to continue offline, the empty grid and zero balance set
                ' above are left in place.
                If Not CheckForConnection() Then Exit Sub
                Dim MyCDKeysList As String
                Dim MyArr As String()


                ' The selected key is wrapped in quotes so it can be placed straight into the IN
                ' list below.
                MyCDKeysList = "'" & cmbCDKeys.Text & "'"
                If MyCDKeysList = "" Then
                    lblStatus.Text = "Failed fetching outstanding details..."
                    MsgBox("Could not fetch cd keys and outstanding details. Please contact vendor or customer support.", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Dim rsOnline As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)
                rsOnline.Open("SELECT  CDKey,DealerID,OutstandAmount,OutstandDetails   FROM    tblClientDetails  WHERE     (tblClientDetails.CDKey IN (" & MyCDKeysList & ")) order by cdkey")
                ' Only the first matching record is read.
                If Not rsOnline.eof Then
                    CurrentOutstandingDetails = rsOnline("OutstandDetails")
                    ' OutstandDetails holds bills separated by ";", each split on "~" into
                    ' tag~date~amount. For example, "a~d1~500;b~d2~300" gives two rows and a total
                    ' of 800. A segment with fewer than three parts makes the index throw, and the
                    ' catch then reports a failed fetch.
                    If InStr(1, rsOnline("OutstandDetails"), ";") > 0 Then
                        MyArr = Split(rsOnline("OutstandDetails"), ";")
                        For i = 0 To UBound(MyArr)
                            DGVItem.Item("SlNo", DGVItem.Rows.Count - 1).Value = i + 1
                            DGVItem.Item("CDKey", DGVItem.Rows.Count - 1).Value = rsOnline("cdkey")
                            DGVItem.Item("Date", DGVItem.Rows.Count - 1).Tag = Split(MyArr(i), "~")(0)
                            DGVItem.Item("Date", DGVItem.Rows.Count - 1).Value = Split(MyArr(i), "~")(1)
                            DGVItem.Item("Amount", DGVItem.Rows.Count - 1).Value = Split(MyArr(i), "~")(2)
                            TotalAmount += Val(DGVItem.Item("Amount", DGVItem.Rows.Count - 1).Value)
                            DGVItem.Rows.Add()
                        Next
                    Else
                        ' Without a ";" the whole text is treated as a single bill. An empty value
                        ' adds no rows.
                        If rsOnline("OutstandDetails") <> "" Then
                            DGVItem.Item("SlNo", DGVItem.Rows.Count - 1).Value = 1
                            DGVItem.Item("CDKey", DGVItem.Rows.Count - 1).Value = rsOnline("cdkey")
                            DGVItem.Item("Date", DGVItem.Rows.Count - 1).Tag = Split(rsOnline("OutstandDetails"), "~")(0)
                            DGVItem.Item("Date", DGVItem.Rows.Count - 1).Value = Split(rsOnline("OutstandDetails"), "~")(1)
                            DGVItem.Item("Amount", DGVItem.Rows.Count - 1).Value = Split(rsOnline("OutstandDetails"), "~")(2)
                            TotalAmount += Val(DGVItem.Item("Amount", DGVItem.Rows.Count - 1).Value)
                        End If
                    End If
                    rsOnline.MoveNext()
                End If

            End If
            lblBalance.Text = Format(TotalAmount, DCSApp.GBizAmt)
            lblStatus.Text = "Outstanding details are fetched. Please pay the outstanding..."
        Catch ex As Exception
            lblStatus.Text = "Failed fetching outstanding details..."
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes IsWebConnected only when a connection is available; otherwise the earlier value is
    ''' kept. Returns True when online (after syncing software details), or when the user chooses to
    ''' go on offline. Returns False when the user declines or on an exception.
    ''' </summary>
    Function CheckForConnection() As Boolean
        Try
            If IsConnectionAvailable() Then
                IsWebConnected = OpenOnlineConnection(myOnlinecn, "Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD")
            End If
            If IsWebConnected Then
                SynchSoftwareDetails(True, "")
                Return True
            Else
                If MsgBox("It seems that you are not connected to internet. Do you like to proceed.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                    Return False
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills the key selector. On a server it lists keys from both startup tables, limited to the
    ''' listed name patterns. Otherwise it lists only the application's own key.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim rs As New sqlControl()
            If DCSApp.blnServer Then

                rs.Open("Select distinct CDKEY from dcsstartup.dbo.tblcompany where ApplicationID=101 and CompanyID=101 and clientid = '" & DCSApp.ClientID & "' union 
                        Select distinct CDKEY from dcsstartup.dbo.tblClientRegn where clientid = '" & DCSApp.ClientID & "' and (cdkey like '%SANSERV%' or cdkey like '%BANSERV%' or cdkey like '%PANSERV%' or cdkey like '%AANCLNT%') ")
            Else
                rs.Open("Select distinct CDKEY from dcsstartup.dbo.tblClientRegn where cdkey = '" & DCSApp.CDKEY & "' ")
            End If
            While Not rs.eof
                cmbCDKeys.AddItem(rs("CDKey"), 0, rs("CDKey"), -1)
                rs.MoveNext()
            End While

            If cmbCDKeys.Items.Count > 0 Then
                ' Selecting the first key lets the selection-change handler load that key's data.
                cmbCDKeys.SelectedIndex = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the mode so refresh, the timer and polling can reuse it. Mode 0 marks Timer1.Tag as
    ''' started, and mode 1 turns the timer off. Any other value is stored but loads nothing.
    ''' </summary>
    Public Sub Loadwindow(OpenType As Integer)
        Try
            mOpentype = OpenType
            Select Case OpenType
                Case 0
                    FillOutstandingAsync()
                    Timer1.Tag = "Started"
                Case 1
                    FillCDKeys()
                    Timer1.Enabled = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub btnrefresh_Click(sender As Object, e As EventArgs) Handles btnrefresh.Click
        Loadwindow(mOpentype)
    End Sub

    Private Sub lblStatus_MouseHover(sender As Object, e As EventArgs) Handles lblStatus.MouseHover
        Try
            Dim tool As New ToolTip
            tool.Show(lblStatus.Text, lblStatus, 5000)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblStatus_Click(sender As Object, e As EventArgs) Handles lblStatus.Click
        Try
            MsgBox(lblStatus.Text, MsgBoxStyle.Information)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Async Sub btnPayment_Click(sender As Object, e As EventArgs) Handles btnPayment.Click
        Try
            ' Clears any earlier payment id so a status query cannot run against a stale row.
            cmbCDKeys.Tag = ""
            If Val(lblBalance.Text) > 0 Then
                Dim MyID As Long
                MyID = GetMyUniqueID(cmbCDKeys.Text)
                ' A zero id means no pending row could be found or created.
                If Val(MyID) <= 0 Then
                    MsgBox("Could not initiate payment.", MsgBoxStyle.Information)
                    Exit Sub
                End If
                If MyID > 0 Then
                    Dim MyAmount As Double
                    MyAmount = Val(lblBalance.Text)
                    If DCSApp.Email Is Nothing Or DCSApp.MobileNumber Is Nothing Then
                        MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", MsgBoxStyle.Information)
                        Exit Sub
                    Else
                        If DCSApp.Email.Trim = "" Or DCSApp.MobileNumber.Trim = "" Then
                            MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    End If

                    ' The MailAddress constructor throws on a badly formed address, and the outer
                    ' catch shows that message, so no payment page opens.
                    Dim email As New System.Net.Mail.MailAddress(DCSApp.Email.Trim)
                    If DCSApp.Email.Trim = "" Or DCSApp.MobileNumber.Trim = "" Then
                        MsgBox("Email id and phone number is mandatory on doing payments. Please correct your email and phone number in company settings.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    Dim url As String = "https://payments.example/pay/public/?UniqueID=" & MyID & "&CustomerCode=" & DCSApp.CompanyName & "&CDKey=" & cmbCDKeys.Text & "&email=" & DCSApp.Email.Trim & "&phone=" & DCSApp.MobileNumber.Trim & "&Amount=" & MyAmount

                    ' Opens the payment page in the default browser with the pending row id, key,
                    ' contact details and amount as query values.
                    Process.Start(url)

                    Dim rsServer As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)

                    btnStatusUpdate.Enabled = True
                    lblStatus.Text = "Please wait for payment status"
                    Timer1.Tag = ""
                    ' Polls every 15 seconds with no limit until a status arrives.
                    ' UpdatePaidStatusAsync is not awaited, so the Tag it sets is usually seen on
                    ' a later pass, after the delay.
                    Do
                        UpdatePaidStatusAsync()
                        If Timer1.Tag <> "" Then Exit Do
                        Await Task.Delay(TimeSpan.FromSeconds(15))
                    Loop
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub cmbCDKeys_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCDKeys.SelectedIndexChanged
        btnrefresh_Click(New Object, New EventArgs)
    End Sub

    ''' <summary>
    ''' Lets the user start the same 15-second polling loop by hand after a payment has been opened.
    ''' </summary>
    Private Async Sub btnStatusUpdate_Click(sender As Object, e As EventArgs) Handles btnStatusUpdate.Click


        Try
            Timer1.Tag = ""
            Do
                UpdatePaidStatusAsync()
                If Timer1.Tag <> "" Then Exit Do
                Await Task.Delay(TimeSpan.FromSeconds(15))
            Loop
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Posts the pending payment id to the payment API and returns the raw response text. It
    ''' returns "" when cmbCDKeys.Tag holds no positive id, when CDKey is empty, on a non-OK HTTP
    ''' status, or on any exception (after a message box).
    ''' </summary>
    Async Function GetPaidStatusAsync(Optional CDKey As String = "") As Task(Of String)
        Try
            If Val(cmbCDKeys.Tag) <= 0 Then Return ""
            Using client As New HttpClient
                Dim response As New HttpResponseMessage()
                If CDKey = "" Then Return ""

                Dim CustomerObject As New InventoryBiz.RazorPay.Root()
                Dim CustomerObjectItem As New InventoryBiz.RazorPay.RootItem()
                CustomerObject.kx = New List(Of InventoryBiz.RazorPay.RootItem)
                CustomerObjectItem = New InventoryBiz.RazorPay.RootItem()
                If CDKey = "" Then CDKey = cmbCDKeys.Text
                ' The request always carries the selector's current key and the id from its Tag.
                ' The CDKey argument only decides whether a request is made at all.
                CustomerObjectItem.CDKey = cmbCDKeys.Text
                CustomerObjectItem.UniqueID = Val(cmbCDKeys.Tag)
                CustomerObject.kx.Add(CustomerObjectItem)
                If CustomerObjectItem.UniqueID <= 0 Or CustomerObjectItem.CDKey = "" Then Return ""
                Dim serializedParentObject = Newtonsoft.Json.JsonConvert.SerializeObject(CustomerObject)
                Dim httpContent = New StringContent(serializedParentObject, System.Text.Encoding.UTF8, "application/json")
                response = Await client.PostAsync("https://payments.example/pay/public/paymentapi", httpContent)

                Dim itemList As New List(Of InventoryBiz.RazorPay.clsPaymentResponse)
                If response.StatusCode = HttpStatusCode.OK Then
                    Dim strResult As String = Await response.Content.ReadAsStringAsync()
                    ' The body must parse as a JSON array; any other shape throws, and the catch
                    ' returns "".
                    Dim arr As Newtonsoft.Json.Linq.JArray = Newtonsoft.Json.JsonConvert.DeserializeObject(strResult)
                    Return strResult
                Else

                    Return ""
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' On each tick in mode 0, refreshes every key's pending payment from the API, then writes grid
    ''' responses back the same way SaveResponses does. The Tag is set to "Completed" even after an
    ''' error, which ends any polling loop waiting on it.
    ''' </summary>
    Private Async Sub Timer1_TickAsync(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If mOpentype <> 0 Then
                Timer1.Enabled = False
                Exit Sub
            End If
            lblStatus.Text = "Fetching bills and payment status. Please wait..."
            ' Lets the first status text paint before the blocking work below.
            System.Windows.Forms.Application.DoEvents()
            lblStatus.Text = "Saving response. Please wait ..."
            Dim rsOnline As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)
            For i As Integer = 0 To cmbCDKeys.Items.Count - 1

                ' Also fills cmbCDKeys.Tag, which the next call needs. A key with no pending row
                ' gets a new one with the current balance.
                Dim MyID = GetMyUniqueID(cmbCDKeys.ItemName(i))
                Dim strResult As String = ""

                strResult = Await GetPaidStatusAsync(cmbCDKeys.ItemName(i))

                ' Paid is recognised only in the compact form "status":"paid". Any other status
                ' written with a space after the colon marks the row failed; anything else leaves
                ' it unchanged.
                If strResult.Trim.Contains("""status"":""paid""") Then
                    rsOnline.Execute("Update tblPaymentDetails Set Status = 'Done', ResponseText='" & Replace(strResult, "'", "''") & "' where id=" & MyID)

                ElseIf strResult.Contains("""status"": """) Then
                    rsOnline.Execute("Update tblPaymentDetails Set Status = 'failed', ResponseText='" & Replace(strResult, "'", "''") & "' where id=" & MyID)

                End If
            Next
            Dim MyOldCDKey As String = ""
            Dim MyCmnd As String = ""
            For rws = 0 To DGVItem.Rows.Count - 1
                If DGVItem.Item("ResponseDetails", rws).Value <> "" And DGVItem.Item("ResponseDetails", rws).Value <> "[[]]" Then
                    If MyOldCDKey <> DGVItem.Item("CDKey", rws).Value Then
                        If MyCmnd <> "" Then
                            rsOnline.Execute("UPDATE  tblClientDetails  SET  PaymentResponses = '" & Replace(MyCmnd, "'", "''") & "'    WHERE     (tblClientDetails.CDKey IN ('" & Replace(MyOldCDKey, "'", "''") & "')) ")
                        End If
                        MyCmnd = ""
                        MyOldCDKey = DGVItem.Item("CDKey", rws).Value
                    End If
                    If MyCmnd <> "" Then
                        MyCmnd &= ";;;;;"
                    End If
                    MyCmnd &= DGVItem.Item("ResponseDetails", rws).Value
                End If

            Next
            If MyCmnd <> "" Then
                rsOnline.Execute("UPDATE  tblClientDetails  SET  PaymentResponses = '" & Replace(MyCmnd, "'", "''") & "'    WHERE     (tblClientDetails.CDKey IN ('" & Replace(MyOldCDKey, "'", "''") & "')) ")
            End If
            lblStatus.Text = "Status fetching complete."
        Catch ex As Exception
            lblStatus.Text = "Status fetching error. " & ex.Message
        End Try

        Timer1.Tag = "Completed"

    End Sub

    ''' <summary>
    ''' Polls every key in the selector and records the result in tblPaymentDetails. A paid result
    ''' also clears the outstanding amount and stores the payment id and date. Any status sets
    ''' Timer1.Tag so the calling loop stops.
    ''' </summary>
    Private Async Sub UpdatePaidStatusAsync()
        Try
            If mOpentype <> 0 Then
                Timer1.Enabled = False
                Exit Sub
            End If
            lblStatus.Text = "Fetching bills and payment status. Please wait..."
            System.Windows.Forms.Application.DoEvents()
            lblStatus.Text = "Saving response. Please wait ..."

            For i As Integer = 0 To cmbCDKeys.Items.Count - 1

                Dim MyID = GetMyUniqueID(cmbCDKeys.ItemName(i))
                Dim strResult As String = ""

                strResult = Await GetPaidStatusAsync(cmbCDKeys.ItemName(i))

                If strResult.Trim.Contains("""status"":""paid""") Then
                    rsServer.Execute("Update tblPaymentDetails Set Status = 'Done', ResponseText='" & Replace(strResult, "'", "''") & "' where id=" & MyID)
                    ' Removes two characters from each end to unwrap the nested array around the
                    ' single payment object. For example, an 11-character "[[{"a":1}]]" becomes
                    ' the 7-character "{"a":1}".
                    Dim rjson = strResult.Substring(2, Len(strResult) - 4)

                    Dim response As InventoryBiz.RazorPay.clsPaymentResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of InventoryBiz.RazorPay.clsPaymentResponse)(rjson)
                    '' Clearing the outstanding amount
                    rsServer.Execute("update tblclientdetails set outstandamount=0 where cdkey='" + DCSApp.CDKEY + "'")
                    ' The payment id and the updated_at value come from the parsed response. Both
                    ' date columns get the same day-level format.
                    rsServer.Execute("Update tblPaymentDetails Set Status = 'Done', ResponseText='" & Replace(strResult, "'", "''") & "',paymentid='" & Replace(response.payment_id, "'", "''") & "',dateofpayment='" & Format(CDate(response.updated_at), "dd-MMM-yyyy") & "',paymenttime='" & Format(CDate(response.updated_at), "dd-MMM-yyyy") & "' where id=" & MyID)
                    Timer1.Tag = "updated to cloud"
                ElseIf strResult.Trim.Contains("""status"":""") Then
                    rsServer.Execute("Update tblPaymentDetails Set Status = 'failed', ResponseText='" & Replace(strResult, "'", "''") & "' where id=" & MyID)
                    Timer1.Tag = "updated to cloud"
                ElseIf strResult.Trim.Contains("""status"":""") Then
                    rsServer.Execute("Update tblPaymentDetails Set Status = 'unknown', ResponseText='" & Replace(strResult, "'", "''") & "' where id=" & MyID)
                    Timer1.Tag = "updated to cloud"
                End If
            Next


            lblStatus.Text = "Status fetching complete."
        Catch ex As Exception
            ' Errors show only in the status label. The Tag stays unchanged, so a waiting loop
            ' polls again.
            lblStatus.Text = "Status fetching error. " & ex.Message
        End Try


    End Sub

End Class
