''' <summary>
''' Customer support (Contact Us, Support): the installation's support details (company, CD key,
''' registration, AMC) with the dealer who serves it, read from the vendor database (tbldealer of
''' the registered dealer), and a problem report sent to the dealer's mobile through WhatsApp, as
''' the Contact Us WhatsApp chat does.
''' </summary>
Public Class frmCustomerSupport
    ''' <summary>
    ''' Support mobile number. It starts as the installation's own DCSApp.MobileNumber and is
    ''' replaced by the dealer's mob when tbldealer holds a non-blank one; btnWhatsApp_Click refuses
    ''' to send while it is blank.
    ''' </summary>
    Private mMobile As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmCustomerSupport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            l.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)

            lblCompany.Text = DCSApp.CompanyName & " (" & DCSApp.CompanyCode & ")"
            lblCDKey.Text = DCSApp.CDKEY
            lblRegistration.Text = If(DCSApp.BlnRegistered, "Registered", "Not registered")
            lblAMC.Text = DCSApp.AMCENDDate
            ' Appending "" turns a Nothing number into an empty string, so the Trim calls later
            ' never see Nothing.
            mMobile = DCSApp.MobileNumber & ""
            lblDealer.Text = ""
            ' Val gives 0 for an empty or non-numeric id, so the dealer lookup runs only for a
            ' positive id. For example, "12" looks up dealer 12, while "" skips the lookup and
            ' leaves the dealer label empty.
            If Val(DCSApp.DealerID) > 0 Then
                Dim rs As New sqlControl(myOnlinecn.ConnectionString, False)
                rs.AddParam("@DealerID", Val(DCSApp.DealerID))
                rs.Open("Select dealername, mob From tbldealer Where dealerid=@DealerID")
                ' No row and no exception means the dealer id is unknown; the dealer label then
                ' stays blank and the installation number is kept.
                If Not rs.eof Then
                    lblDealer.Text = rs("dealername").ToString()
                    ' A blank dealer mob keeps the installation's own number as the support
                    ' number.
                    If Trim(rs("mob").ToString()) <> "" Then mMobile = Trim(rs("mob").ToString())
                ElseIf rs.Exception <> "" Then
                    lblDealer.Text = "Support server not reachable"
                End If
            End If
            lblMobile.Text = mMobile
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnWhatsApp_Click(sender As Object, e As EventArgs) Handles btnWhatsApp.Click
        Try
            If Trim(mMobile) = "" Then MessageBox.Show("Mobile No not found") : Exit Sub
            If Trim(txtProblem.Text) = "" Then MsgBox("Describe your problem", MsgBoxStyle.Exclamation) : txtProblem.Focus() : Exit Sub
            Dim message As String = "Support request" & vbLf & "Company: " & lblCompany.Text & vbLf & "CD Key: " & lblCDKey.Text & vbLf & "User: " & DCSApp.UserName & vbLf & txtProblem.Text
            ' EscapeDataString encodes the vbLf breaks and spaces, so the multi-line message and
            ' the number survive as query values.
            Process.Start("https://api.whatsapp.com/send?phone=" & Uri.EscapeDataString(mMobile) & "&text=" & Uri.EscapeDataString(message))
            ' The request is logged only after Process.Start returns; an exception skips the log
            ' and lands in the message box below.
            writeuserlog(UserActivity.new_Entry, txtProblem.Text, "", "Support request sent to " & mMobile, 0, 0, lblCDKey.Text, 0, "Support")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
