' Drives the registration form for a product licence. LoadWindow reads the stored CD key and
' authorisation code from dcsstartup, either from the per-client row in tblClientRegn or from
' company 101 in tblCompany, depending on DCSApp.MyWorkingRole. It splits the authorisation code
' into six entry boxes and fills the registration-date and expiry labels from
' ValidateLicenseRegdate and ValidateLicense. The TextChanged handlers move focus from box to box
' as the user types. Only the first box rebuilds the combined code and re-runs validation.
Imports ToggleSwitch
Imports Newtonsoft
Imports MessagingToolkit.Barcode
Imports QRCoder
Imports System.Security.Cryptography
Imports System.Web
Imports InventoryBiz.mdlMain
Imports System.Math

Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnEditMode is not read here. The form's state comes from DCSApp and the database row, so
    ''' LoadWindow can be called again to refresh it.
    ''' </summary>
    Public Sub LoadWindow(Optional ByVal blnEditMode As Boolean = False)

        panelOnline.Visible = False

        Dim result As String = ""

        txtRegCode.Text = DCSApp.strRegCode


        Dim mySQL As String
        Dim rs As New sqlControl()

        ' In the client role the row is matched by both ClientID and machine name. Embedded quotes
        ' are doubled so the values stay inside the SQL literals.
        If DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN Then
            mySQL = "Select * From dcsstartup.dbo.tblClientRegn WHERE ClientID='" & Replace(DCSApp.ClientID, "'", "''") & "' and SystemName='" & Replace(DCSApp.StrComputerName, "'", "''") & "'"

            rs.Open(mySQL)
            If rs.eof = False Then
                txtCdkey.Text = rs("CdKey")
            End If

            If txtCdkey.Text <> "" Then
                If DCSApp.BlnRegistered = True Then
                    ' mySQL is reused to hold the GETSYSTEMid result for the current registration
                    ' code. strRegCode is then replaced with the result for the loaded CD key.
                    ' When the key is blank or the app is unregistered, mySQL still holds the
                    ' SELECT text at the comparison below.
                    mySQL = DCSApp.RegDll.GETSYSTEMid(33, DCSApp.strRegCode)

                    DCSApp.strRegCode = DCSApp.RegDll.GETSYSTEMid(33, txtCdkey.Text)
                End If
            End If

            If rs.eof = False Then
                ' Either branch leaves txtAuthCode holding the stored AUTHCODE value, because the
                ' first branch runs only when mySQL already equals it.
                If mySQL = rs("AUTHCODE") Then txtAuthCode.Text = mySQL Else txtAuthCode.Text = rs("AUTHCODE")
            End If

        Else


            ' Outside the client role, the company row's Lock column plays the part that AUTHCODE
            ' plays above.
            mySQL = "Select CDKEY,Lock,ActiveAMCKey,AMCExpirydate,AMCregCode,AMCAuthCode From dcsstartup.dbo.tblCompany WHERE CompanyID = 101"
            rs.Open(mySQL)
            If rs.eof = False Then
                txtCdkey.Enabled = True
                txtCdkey.Text = rs("CdKey")
            End If

            ' Trim is applied here, so a CD key of only spaces is treated as empty in this branch.
            ' The client branch does not do this.
            If Trim(txtCdkey.Text) <> "" Then
                If DCSApp.BlnRegistered = True Then
                    mySQL = DCSApp.RegDll.GETSYSTEMid(33, DCSApp.strRegCode)
                    DCSApp.strRegCode = DCSApp.RegDll.GETSYSTEMid(33, txtCdkey.Text)
                End If
            End If


            If rs.eof = False Then
                ' As in the client branch, txtAuthCode ends up with the stored Lock value.
                If mySQL = rs("Lock") Then txtAuthCode.Text = mySQL Else txtAuthCode.Text = rs("Lock")
            End If

        End If

        TxtAuthCode1.Enabled = True
        TxtAuthCode2.Enabled = True
        TxtAuthCode3.Enabled = True
        TxtAuthCode4.Enabled = True
        TxtAuthCode5.Enabled = True
        TxtAuthCode6.Enabled = True

        ' A stored "0" means there is no authorisation code, so the combined field and all six
        ' boxes are cleared.
        If txtAuthCode.Text = "0" Then
            txtAuthCode.Text = ""
            TxtAuthCode1.Text = ""
            TxtAuthCode2.Text = ""
            TxtAuthCode3.Text = ""
            TxtAuthCode4.Text = ""
            TxtAuthCode5.Text = ""
            TxtAuthCode6.Text = ""

        End If



        ' A dashed code fills the boxes in order, one part per box. For example, "A-B-C-D-E-F"
        ' puts A in box 1 and F in box 6. A code with no dash has UBound 0, so the boxes are left
        ' as they are.
        Dim mystring() As String = Split(txtAuthCode.Text, "-")
        If UBound(mystring) > 0 Then

            TxtAuthCode1.Text = mystring(0)
            TxtAuthCode2.Text = mystring(1)
            TxtAuthCode3.Text = mystring(2)
            TxtAuthCode4.Text = mystring(3)
            TxtAuthCode5.Text = mystring(4)
            TxtAuthCode6.Text = mystring(5)

        End If

        ' Both labels are computed from the current CD key and combined code, so they reflect
        ' whatever was loaded above.
        lblRegDateDisplay.Text = ValidateLicenseRegdate(txtCdkey.Text, txtAuthCode.Text)
        lblExpiryDisplay.Text = ValidateLicense(txtCdkey.Text, txtAuthCode.Text, True)

        txtRegCode.Visible = DCSApp.BlnRegistered
        txtRegCode.Visible = DCSApp.BlnRegistered

        rs = Nothing

    End Sub
    ''' <summary>
    ''' Errors from language setup, the product name or the dealer list are shown as a message.
    ''' Window colouring and the step labels run after the Try, so they still apply after such an
    ''' error.
    ''' </summary>
    Private Sub frmRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mylang As New mylanguage

        Try

            'setting language if any
            mylang.SetLanguageinForm(Me)

            'Setting the product name
            lblSWName.Text = My.Settings.MainProductName & " " & My.Settings.SubCodeName

            ' Fills the dealer combo with active dealers ordered by name. The id and name columns
            ' are passed to loadcontrolweb.
            Call loadcontrolweb(cmbDMnumber, "Select dealerid,dealername from tbldealer where active=1 Order by dealername", False, False, False, False)

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


        Dim setWindowStyle As New WindowStyles
        setWindowStyle.changewindowColor(Me)

        lblBanner.Text = "Register " & DCSApp.StrproductName

        lblStep1.BackColor = My.Settings.MyContrastColor
        lblStep2.BackColor = My.Settings.MyContrastColor
        lblStep3.BackColor = My.Settings.MyContrastColor
        lblStep4.BackColor = My.Settings.MyContrastColor
        lblStep5.BackColor = My.Settings.MyContrastColor

    End Sub

    Private Sub TxtAuthCode5_TextChanged(sender As Object, e As EventArgs) Handles TxtAuthCode5.TextChanged
        Try
            ' Checking ActiveControl limits the focus jump to typing in this box. Text assigned
            ' from code while another box has focus does not move the caret.
            If ActiveControl.Name = TxtAuthCode5.Name Then
                ' The fifth box waits for 6 characters before moving on, while boxes 1 to 4 move
                ' at 5.
                If Len(TxtAuthCode5.Text) >= 6 And TxtAuthCode5.Visible = True And TxtAuthCode5.Enabled = True Then
                    TxtAuthCode6.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub TxtAuthCode4_TextChanged(sender As Object, e As EventArgs) Handles TxtAuthCode4.TextChanged
        Try
            If ActiveControl.Name = TxtAuthCode4.Name Then
                If Len(TxtAuthCode4.Text) >= 5 And TxtAuthCode4.Visible = True And TxtAuthCode4.Enabled = True Then
                    TxtAuthCode5.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub TxtAuthCode3_TextChanged(sender As Object, e As EventArgs) Handles TxtAuthCode3.TextChanged
        Try
            If ActiveControl.Name = TxtAuthCode3.Name Then
                If Len(TxtAuthCode3.Text) >= 5 And TxtAuthCode3.Visible = True And TxtAuthCode3.Enabled = True Then
                    TxtAuthCode4.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub TxtAuthCode2_TextChanged(sender As Object, e As EventArgs) Handles TxtAuthCode2.TextChanged
        Try
            If ActiveControl.Name = TxtAuthCode2.Name Then
                If Len(TxtAuthCode2.Text) >= 5 And TxtAuthCode2.Visible = True And TxtAuthCode2.Enabled = True Then
                    TxtAuthCode3.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Only this handler rebuilds txtAuthCode and refreshes the licence labels. Edits in boxes 2 to
    ''' 6 take effect on the combined code only after box 1 changes again.
    ''' </summary>
    Private Sub TxtAuthCode1_TextChanged(sender As Object, e As EventArgs) Handles TxtAuthCode1.TextChanged

        Try
            If ActiveControl.Name = TxtAuthCode1.Name Then
                ' The combined code is built from all six boxes, joined by dashes, before any
                ' pasted text is split.
                txtAuthCode.Text = TxtAuthCode1.Text & "-" & TxtAuthCode2.Text & "-" & TxtAuthCode3.Text & "-" & TxtAuthCode4.Text & "-" & TxtAuthCode5.Text & "-" & TxtAuthCode6.Text

                ' A dash in box 1 is treated as a pasted full code and spread across the six
                ' boxes. Assigning TxtAuthCode1.Text re-enters this handler while box 1 is still
                ' the active control.
                If InStr(1, TxtAuthCode1.Text, "-") > 0 Then
                    Dim mystring() As String = Split(TxtAuthCode1.Text, "-")

                    If UBound(mystring) > 0 Then
                        TxtAuthCode1.Text = mystring(0)
                        TxtAuthCode2.Text = mystring(1)
                        TxtAuthCode3.Text = mystring(2)
                        TxtAuthCode4.Text = mystring(3)
                        TxtAuthCode5.Text = mystring(4)
                        TxtAuthCode6.Text = mystring(5)
                    End If
                End If

                If Len(TxtAuthCode1.Text) >= 5 And TxtAuthCode1.Visible = True And TxtAuthCode1.Enabled = True Then
                    TxtAuthCode2.Focus()
                End If

                ' Validation reruns on each change in box 1, so the date labels follow the code as
                ' it is typed.
                lblRegDateDisplay.Text = ValidateLicenseRegdate(txtCdkey.Text, txtAuthCode.Text)
                lblExpiryDisplay.Text = ValidateLicense(txtCdkey.Text, txtAuthCode.Text, True)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' Hides the online panel without closing the form.
        panelOnline.Visible = False
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click

        Try
            ' An unregistered user is told the application continues as a demo. The form then
            ' closes in either case.
            If DCSApp.BlnRegistered = False Then
                MessageBox.Show("You can continue this application in Demo Version.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class
