''' <summary>
''' Sends an SMS through the SMS API of the messaging master (tblMessagingMaster). SendSMS takes
''' either a ready API request (a URL, as frmGroupSMS builds it) or the text of a message, which
''' the user may replace by one of the SMS templates, address to mobile numbers and send.
''' </summary>
Public Class frmSendSMS
    ''' <summary>
    ''' Only active rows of the messaging master whose MessagingAppName equals this name supply the
    ''' SMS API, the credentials and the templates.
    ''' </summary>
    Const SMSAppName As String = "SMS ( Short Messaging Service) API"
    ''' <summary>
    ''' MAPI, MUserName and MPassword are filled by SendSMS and read by btnSend_Click, so SendSMS
    ''' has to run first; an empty MAPI means no SMS API is set.
    ''' </summary>
    Dim MAPI As String = ""
    Dim MUserName As String = ""
    Dim MPassword As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A message that starts with "http" (case-insensitive, after trimming) puts the form in
    ''' request mode, where the text is sent as it stands; any other text is a message that
    ''' btnSend_Click puts into the API.
    ''' </summary>
    Public Sub SendSMS(ByVal strMessage As String)
        Try
            lblStatus.Text = ""
            ' The SMS API and its templates, as the messaging master saved them.
            MAPI = ""
            cboTemplate.Items.Clear()
            Dim rs As New sqlControl
            rs.AddParam("@AppName", SMSAppName)
            rs.Open("select API,UserName,Password,MessageSubject,MessageBody from tblMessagingMaster where MessagingAppName = @AppName and isnull(ActiveStatus,1) = 1")
            Dim i As Integer = 0
            Do While Not rs.eof
                ' Only the first row read supplies the API and credentials; later rows only add
                ' templates, and the query sets no order.
                If MAPI = "" Then
                    MAPI = rs("API").ToString
                    MUserName = rs("UserName").ToString
                    MPassword = rs("Password").ToString
                End If
                ' Rows without a body give no template. The list shows the subject, or the body
                ' when there is no subject, and keeps the body as item data; i counts only the
                ' rows added.
                If rs("MessageBody").ToString <> "" Then
                    cboTemplate.AddItem(IIf(rs("MessageSubject").ToString = "", rs("MessageBody").ToString, rs("MessageSubject").ToString), i, rs("MessageBody").ToString)
                    i += 1
                End If
                rs.MoveNext()
            Loop

            If LCase(Trim(strMessage)).StartsWith("http") Then
                ' A caller that built the request itself: it goes out as it is.
                txtMessage.Text = strMessage
                txtMessage.ReadOnly = True
                txtMobileNo.Text = ""
                txtMobileNo.Enabled = False
                cboTemplate.Enabled = False
            Else
                txtMessage.Text = strMessage
                txtMessage.ReadOnly = False
                txtMobileNo.Enabled = True
                cboTemplate.Enabled = (cboTemplate.Items.Count > 0)
            End If
            ' The warning is shown only in message mode, since a ready request does not use MAPI.
            If MAPI = "" And txtMobileNo.Enabled Then
                lblStatus.Text = "Default SMS is not set in this application."
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cboTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTemplate.SelectedIndexChanged
        Try
            If cboTemplate.SelectedIndex < 0 Then Exit Sub
            ' Choosing a template overwrites whatever message was typed.
            txtMessage.Text = cboTemplate.ItemDataString(cboTemplate.SelectedIndex)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Try
            Dim strRequest As String
            ' txtMobileNo.Enabled is the mode flag that SendSMS sets; disabled means the message
            ' box already holds the full request.
            If txtMobileNo.Enabled = False Then
                strRequest = txtMessage.Text
            Else
                ' The API must have a <MESSAGE> tag for the text to go anywhere; the number and
                ' credential tags are optional.
                If MAPI = "" Or Not MAPI.Contains("<MESSAGE>") Then
                    MessageBox.Show("Cant send SMS now .Default SMS is not set in this application.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If Trim(txtMobileNo.Text) = "" Then
                    MessageBox.Show("Cant send SMS now .Enter a mobile no.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtMobileNo.Focus()
                    Exit Sub
                End If
                If Trim(txtMessage.Text) = "" Then
                    MessageBox.Show("There is no message to send. Please provide valid message.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtMessage.Focus()
                    Exit Sub
                End If
                ' The tags of the API templates the messaging master offers.
                Dim strNumbers As String = Uri.EscapeDataString(Trim(txtMobileNo.Text))
                ' Every value is percent-escaped before it replaces its tag, so spaces, & or +
                ' cannot break the query string; for example "Hi & bye" goes in as
                ' "Hi%20%26%20bye".
                strRequest = MAPI.Replace("<TOMOBILENUMBERS>", strNumbers).Replace("<MOBNO>", strNumbers).Replace("<CUSTOMERMOBNO>", strNumbers)
                strRequest = strRequest.Replace("<UserName>", Uri.EscapeDataString(MUserName)).Replace("<PASSWORD>", Uri.EscapeDataString(MPassword))
                strRequest = strRequest.Replace("<MESSAGE>", Uri.EscapeDataString(txtMessage.Text))
            End If
            ' This check covers both modes, including an API template that does not begin with
            ' http.
            If Not LCase(strRequest).StartsWith("http") Then
                MessageBox.Show("Cant send SMS now. Incorrect API. Check API tags in settings.", "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Dim strReply As String
            Using wc As New System.Net.WebClient()
                wc.Encoding = System.Text.Encoding.UTF8
                ' A blocking GET on the UI thread, with the reply read as UTF-8; the wait cursor
                ' shows meanwhile.
                strReply = wc.DownloadString(strRequest)
            End Using
            Cursor = Cursors.Default
            ' Line breaks become spaces and only the first 200 characters of the reply are shown,
            ' so the status stays on one line.
            lblStatus.Text = "Sent. " & Microsoft.VisualBasic.Left(strReply.Replace(vbCr, " ").Replace(vbLf, " "), 200)
            NotifyIcon("SMS", "Message sent", 3000)
        Catch ex As Exception
            ' The wait cursor may already be set when the request fails, so it is reset here.
            Cursor = Cursors.Default
            lblStatus.Text = "Not sent: " & ex.Message
            MessageBox.Show("Cant send SMS now. " & ex.Message, "SMS Sender", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmSendSMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim style As New InventoryBiz.WindowStyles
            style.changewindowColor(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
