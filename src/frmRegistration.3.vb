' Registers this installation against a remote client database keyed by CD key. BtnRegOnline_Click
' checks the entered customer details and looks up the key's stored authorization code. It then
' either shows that code or generates a new one through a registration component, writes this
' machine's hardware identifiers and the customer details back to the record, and passes control
' to btnRegister_Click. btnOnlineRequest_Click shows a centred online panel, checks connectivity
' and compares stored hardware values with this machine's. It then either fills the customer
' fields or, after confirmation, clears the stored hardware details. Both handlers report
' exceptions in a message box instead of rethrowing.
Imports System.Web.UI
Imports TabControlWithoutHeader
Imports System.Net.Mail
Imports popup.Utility
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient

Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Required fields are checked in this order, and the first empty one stops the handler with a
    ''' prompt; the mobile number and CD key are not checked.
    ''' </summary>
    Private Sub BtnRegOnline_Click(sender As Object, e As EventArgs) Handles BtnRegOnline.Click
        Try
            If txtBusiness.Text = "" Then
                MsgBox("Enter Business Name", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If txtOwner.Text = "" Then
                MsgBox("Enter Owner Name", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If txtAddress.Text = "" Then
                MsgBox("Enter Adress ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If txtLandline.Text = "" Then
                MsgBox("Enter landline ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If txtEmailAddress.Text = "" Then
                MsgBox("Enter email ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim rs As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)
            Dim Avail As Boolean = False
            ' Single quotes in the CD key are doubled so the key stays inside the SQL string
            ' literal; the column is read through whatever expression ReplaceRetr returns.
            rs.Open("Select " & ReplaceRetr("AuthCode") & " as AuthCode from tblClientDetails  where CDKey='" & Replace(txtCdkey.Text, "'", "''") & "'")
            Dim segments() As String
            If Not rs.eof Then
                ' A non-blank stored code means the key was already authorised, so it is shown
                ' rather than regenerated; splitting on hyphens fills the six boxes in order, and
                ' a code with fewer than six parts throws on indexing, which the Catch reports.
                If Trim(rs!AuthCode) & "" = "" Then Avail = False Else Avail = True : txtAuthCode.Text = rs!AuthCode : segments = Split(rs!AuthCode, "-") : TxtAuthCode1.Text = segments(0) : TxtAuthCode2.Text = segments(1) : TxtAuthCode3.Text = segments(2) : TxtAuthCode4.Text = segments(3) : TxtAuthCode5.Text = segments(4) : TxtAuthCode6.Text = segments(5) : MessageBox.Show("Please Click Register Button to register", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' End terminates the whole application, not just this handler, when the CD key has
                ' no record.
                MessageBox.Show("Please obtain correct CD key to register. Software will get bocked if you try with random CD Keys", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            End If
            Dim AuthCode As String
            ' This fixed starting value has its slashes removed before being passed to
            ' ProcessRegistration6, and the call's result replaces it.
            AuthCode = ("01/01/20")
            If Avail = False Then
                DCSApp.RegDll = CreateObject("BizDllHw.Functions")
                Dim x As String
                Dim mCurrentDate As String
                ' In a custom format "/" is the culture's date separator, so the Replace of "-"
                ' only strips separators on cultures that use hyphens, e.g. "05-03-24" becomes
                ' "050324".
                mCurrentDate = (DCSApp.AppDate.ToString("dd/MM/yy"))
                AuthCode = DCSApp.RegDll.ProcessRegistration6("5550100123", Trim(txtRegCode.Text), CInt(Val(33)), Replace(AuthCode, "/", ""), Trim(UCase(txtCdkey.Text)), Replace(mCurrentDate, "-", ""))
                x = "Customer regn By " & DCSApp.StrComputerName
                Dim ff As New BizDllHw.Functions
                Dim CPUID As String = ff.CpuId()
                ' Assigning the ten-character substring to a Char keeps only its first character,
                ' so ProcessorSerial receives one character; Substring throws if CpuId is shorter
                ' than ten.
                Dim Short123 As Char = CPUID.Substring(0, 10)
                ' Columns wrapped by ReplaceSave get no surrounding quotes here, so ReplaceSave
                ' must supply its own quoting; the other values are quoted inline with quotes
                ' doubled, and the dates go in as their default string form.
                rs.Execute("  update tblClientDetails set " & _
                            "HDDSerial='" & Replace(ff.GetHDDSerial, "'", "''") & "' , " & _
                            "HDDModel='" & Replace(ff.GetHDDModelNo, "'", "''") & "', " & _
                            "HDDFirmware='" & Replace(ff.GetHDDfirmware, "'", "''") & "', " & _
                            "MBserial='" & Replace(ff.MbSerialNumber, "'", "''") & "', " & _
                            "ProcessorSerial='" & Replace(Short123, "'", "''") & "', " & _
                           " WarningNote='" & Replace(x, "'", "''") & "', " & _
                            "ComputerName='" & Replace(DCSApp.StrComputerName, "'", "''") & "'," & _
                            "CustCode=" & ReplaceSave(txtBusiness.Text, "'", "''") & ", " & _
                            "OrganisationName=" & ReplaceSave(txtBusiness.Text, "'", "''") & ", " & _
                            "CustName=" & ReplaceSave(txtOwner.Text, "'", "''") & ", " & _
                            "address=" & ReplaceSave(txtAddress.Text, "'", "''") & ", " & _
                            "Phone=" & ReplaceSave(txtLandline.Text, "'", "''") & ", " & _
                            "InstallationDate='" & DCSApp.AppDate & "', " & _
                            "AuthCode=" & ReplaceSave(AuthCode, "'", "''") & ", " & _
                             "RegCode=" & ReplaceSave(txtRegCode.Text, "'", "''") & ", " & _
                              "emailID=" & ReplaceSave(txtEmailAddress.Text, "'", "''") & ", " & _
                               "MobileNo=" & ReplaceSave(txtMobile.Text, "'", "''") & ", " & _
                            "PurchaseDate='" & DCSApp.AppDate & "'," & "Status='WAITING FOR AUTHORISATION',serverCDkey='" & Replace(DCSApp.serverCDKEY, "'", "''") & "'  where " & _
                             "CDKey='" & Replace(Trim(txtCdkey.Text), "'", "''") & "' ")
                ' A positive RecordCount after the update is taken to mean the row was written;
                ' the new code is then shown in the six boxes and btnRegister_Click runs with the
                ' same sender and arguments to finish registration locally.
                If (rs.RecordCount > 0) Then
                    txtAuthCode.Text = AuthCode : segments = Split(AuthCode, "-") : TxtAuthCode1.Text = segments(0) : TxtAuthCode2.Text = segments(1) : TxtAuthCode3.Text = segments(2) : TxtAuthCode4.Text = segments(3) : TxtAuthCode5.Text = segments(4) : TxtAuthCode6.Text = segments(5)
                    btnRegister_Click(sender, e)
                End If
            End If
            ' Reached on both the already-authorised path and the newly generated path, so the
            ' panel closes either way.
            panelOnline.Visible = False
            rs = Nothing
            rs = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnOnlineRequest_Click(sender As Object, e As EventArgs) Handles btnOnlineRequest.Click
        Try
            ' Centres the panel on the form, e.g. form width 800 and panel width 400 give Left
            ' 200; the Double result is converted implicitly to an Integer.
            panelOnline.Left = (Me.Width - panelOnline.Width) / 2
            panelOnline.Top = (Me.Height - panelOnline.Height) / 2
            panelOnline.Visible = True
            panelOnline.BackColor = My.Settings.MyContrastColor
            ' The panel is already visible, so it stays shown when this check ends the handler.
            If Not IsConnectionAvailable() Then
                MessageBox.Show("Internet connection is not Available.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim rsOnline As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD", True)
            Dim rsTemp As New sqlControl
            ' The inner join with tblDealer means a CD key whose DealerID has no dealer row
            ' returns nothing.
            rsOnline.Open("SELECT  " & ReplaceRetr("Custcode") & " as CustCode," & ReplaceRetr("OrganisationName") & " as OrganisationName," & ReplaceRetr("CustName") & " as CustName," & ReplaceRetr("Address") & " as Address," & ReplaceRetr("Phone") & " as Phone," & ReplaceRetr("tblClientDetails.emailID") & " as emailID," & ReplaceRetr("MobileNo") & " as MobileNo FROM  tblClientDetails INNER JOIN tblDealer ON tblClientDetails.DealerID = tblDealer.DealerID  where CDKey='" & Replace(txtCdkey.Text, "'", "''") & "'")
            Dim x As New BizDllHw.Functions
            panelOnline.Visible = True
            ' Conflict is set if any of the four hardware values differs from the value this
            ' machine reports through the functions ending in 6.
            Dim Conflict As Boolean = False

            If Not rsTemp.eof Then
                If rs!HDDSerial <> x.GetHDDSerial6 Then
                    Conflict = True
                End If

                If rs!HDDModel <> x.GetHDDModelNo6 Then
                    Conflict = True
                End If

                If rs!HDDFirmware <> x.GetHDDfirmware6 Then
                    Conflict = True
                End If

                If rs!MBserial <> x.MbSerialNumber6 Then
                    Conflict = True
                End If

                ' A mobile number held in the Tag must equal the entered one after trimming,
                ' otherwise the handler stops before any fields are filled or cleared.
                If Trim(txtMobile.Tag & "") <> "" Then

                    If Trim(txtMobile.Text) <> Trim(txtMobile.Tag & "") Then
                        MessageBox.Show("The mobile Number does not match. We can't register it online", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                End If
                ' With no hardware mismatch, the stored details fill the form and the customer
                ' code is kept in txtBusiness.Tag.
                If Conflict = False Then
                    txtBusiness.Tag = rsTemp!Custcode
                    txtBusiness.Text = rsTemp!OrganisationName
                    txtOwner.Text = rsTemp!CustName
                    txtAddress.Text = rsTemp!Address
                    txtLandline.Text = rsTemp!Phone
                    txtAuthCode.Text = rsTemp!AuthCode
                    txtEmailAddress.Text = rsTemp!emailID
                    txtMobile.Text = rsTemp!MobileNo

                Else
                    ' Clearing happens only after an explicit Yes; No leaves the record unchanged.
                    Dim result = MessageBox.Show("Do you want to release System details of this client. Kindly aware that you have taken care of the possibility of Software piracy. Continue?", "Confirmation", MessageBoxButtons.YesNo)
                    If result = DialogResult.No Then
                        Exit Sub
                    Else
                        ' The parameterised update blanks the hardware, processor and
                        ' installation-date columns for this CD key, and the shown row count is
                        ' zero when no record matches the key as typed, since it is not trimmed
                        ' here.
                        Dim con As New SqlConnection("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD")
                        If con.State = ConnectionState.Closed Then con.Open()
                        Dim rowsAffected As Int64
                        Dim query As String = "UPDATE tblClientDetails SET HDDSerial='', HDDModel='', HDDFirmware='', MBserial='', ProcessorSerial='', InstallationDate='' WHERE CDKey=@CDKey"
                        Dim cmd As New SqlCommand(query, con)
                        cmd.Parameters.AddWithValue("@CDKey", txtCdkey.Text)

                        rowsAffected = cmd.ExecuteNonQuery
                        MessageBox.Show("Rows " & rowsAffected & " affected", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                End If

            End If
        Catch ex As Exception
            ' Any failure, including connection or query errors, is shown as an information
            ' message and the handler ends.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

End Class
