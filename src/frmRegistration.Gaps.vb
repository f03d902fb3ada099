Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The SQL value that stores a text packed on the vendor's server, the counterpart of
    ''' ReplaceRetr (dbo.Pack_Receive) that reads it back: the text has Find replaced by
    ''' Replacement, as a quoted literal, and is handed to the server's packing function.
    ''' </summary>
    Private Function ReplaceSave(ByVal Expression As String, ByVal Find As String, ByVal Replacement As String) As String
        Return " dbo.Pack_Send(N'<PACK_KEY>', N'" & Replace(Expression & "", Find, Replacement) & "') "
    End Function

    ''' <summary>
    ''' Whether the CD key has the form of one: a known product code of seven letters followed by
    ''' letters, digits and hyphens. Only then can a registration code be made for it.
    ''' </summary>
    Private Function VerifyAuthCode(ByVal CdKey As String) As Boolean
        Dim Products() As String = {"BANSERV", "SANSERV", "PANSERV", "AANCLNT", "FANCLNT", "PDNMSLW", "SDNMSLW", "FDNMCLD", "BDNMCLD", "SDNMCLD", "PDNMCLD"}
        CdKey = UCase(Trim(CdKey))
        If Len(CdKey) < 8 OrElse Array.IndexOf(Products, CdKey.Substring(0, 7)) < 0 Then Return False
        For Each ch As Char In CdKey.Substring(7)
            If Not (Char.IsLetterOrDigit(ch) Or ch = "-"c) Then Return False
        Next
        Return True
    End Function

    ''' <summary>The registration code of this system for the CD key entered.</summary>
    Private Sub btnGenerateRegistrationcode_Click(sender As Object, e As EventArgs) Handles btnGenerateRegistrationcode.Click
        Try
            If Not VerifyAuthCode(txtCdkey.Text) Then
                MsgBox("Please enter a valid CD key", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                txtCdkey.Focus()
                Exit Sub
            End If
            If DCSApp.RegDll Is Nothing Then DCSApp.RegDll = CreateObject("BizDllHw.Functions")
            DCSApp.strRegCode = DCSApp.RegDll.GETSYSTEMid(33, UCase(Trim(txtCdkey.Text)))
            txtRegCode.Text = DCSApp.strRegCode
            txtRegCode.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Registers this system with the CD key and authorisation code entered: the registration
    ''' check of the start (ProcessRegistration) runs on them, and the key is kept only when it
    ''' passes; otherwise the program stays in its demo version.
    ''' </summary>
    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        Try
            If Trim(txtCdkey.Text) = "" Then
                MsgBox("Please enter the CD key", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                txtCdkey.Focus()
                Exit Sub
            End If
            If Replace(Trim(txtAuthCode.Text), "-", "") = "" Then
                MsgBox("Please enter the authorisation code", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
                TxtAuthCode1.Focus()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim ExpiryDate As String = "", RegnDate As String = ""
            ' As at the start: the check works on a copy of the session (RALNEZOApp) and gives its
            ' verdict there.
            RALNEZOApp = DCSApp
            RALNEZOApp.BlnRegistered = False
            ProcessRegistration(Trim(txtAuthCode.Text), False, UCase(Trim(txtCdkey.Text)), ExpiryDate, RegnDate)
            DCSApp.BlnRegistered = RALNEZOApp.BlnRegistered
            Me.Cursor = Cursors.Default
            If DCSApp.BlnRegistered Then
                Dim rsReg As New sqlControl
                rsReg.AddParam("@CDKey", UCase(Trim(txtCdkey.Text)))
                rsReg.AddParam("@RegCode", Trim(txtRegCode.Text))
                rsReg.AddParam("@AuthCode", Trim(txtAuthCode.Text))
                If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
                    rsReg.AddParam("@SystemName", DCSApp.StrComputerName & "")
                    rsReg.AddParam("@ClientID", DCSApp.ClientID & "")
                    rsReg.Execute("delete from dcsstartup.dbo.tblClientRegn where SystemName=@SystemName; " &
                                  "insert into dcsstartup.dbo.tblClientRegn (CDKEY,SYSTEMNAME,REGNCODE,AUTHCODE,CLIENTID) values (@CDKey,@SystemName,@RegCode,@AuthCode,@ClientID)")
                Else
                    rsReg.Execute("update dcsstartup.dbo.tblCompany set CDKEY=@CDKey, RegNo=@RegCode where CompanyID=101")
                End If
                MessageBox.Show("Registered successfully.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadWindow(True)
            Else
                MessageBox.Show("Registration failed: the authorisation code does not match this system and CD key. The program stays unregistered; you can continue in the Demo Version.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
