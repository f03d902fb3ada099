''' <summary>
''' Checks codes typed into an email box and a mobile box against stored codes, and recolours each
''' verify label to match. Both label click handlers pass their box's text to VerifyOTP along with a
''' type string, and VerifyOTP uses that string to pick which stored code to compare against. A
''' match turns the label green with "Verified"; a mismatch turns it pink with "Verify". The
''' handlers swallow exceptions, so the label is not updated when an error occurs.
''' </summary>
Public Class frmVerify
    ''' <summary>
    ''' VerifyOTP compares the email box's text against this value when the type is "email".
    ''' </summary>
    Dim EmailOTP As String = ""
    Dim MobileOTP As String = ""
    Private myparentform As New frmsettings

    Private Sub frmVerify_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The instance created by the field initialiser is replaced only when the Load sender
            ' is a frmsettings.
            If TypeOf sender Is frmsettings Then myparentform = sender
            ' Pink marks a field as not yet verified, and both failure branches restore this same
            ' colour.
            lblVerifyEmail.BackColor = Color.FromArgb(255, 192, 255)
            lblVerifyMobile.BackColor = Color.FromArgb(255, 192, 255)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblVerifyEmail_Click(sender As Object, e As EventArgs) Handles lblVerifyEmail.Click
        Try
            ' Each click re-checks the box, so a later failed attempt turns a "Verified" label
            ' back to "Verify".
            If VerifyOTP("email", txtEmail.Text.ToString) = True Then
                lblVerifyEmail.BackColor = Color.FromArgb(128, 255, 128)
                lblVerifyEmail.Text = "Verified"
            Else
                lblVerifyEmail.BackColor = Color.FromArgb(255, 192, 255)
                lblVerifyEmail.Text = "Verify"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Function VerifyOTP(ByVal type As String, ByVal OTP As String) As Boolean
        Try
            ' Null or empty input fails before any comparison, so an empty box never verifies.
            If String.IsNullOrEmpty(OTP) Then Return False
            ' The type must match exactly, so a value such as "Email" falls to Case Else and
            ' fails.
            Select Case type
                Case "email"
                    If OTP = EmailOTP Then Return True Else Return False
                Case "mobile"
                    If OTP = MobileOTP Then Return True Else Return False
                Case Else
                    Return False
            End Select

        Catch ex As Exception
            ' Any error during the check counts as a failed verification rather than reaching the
            ' caller.
            Return False
        End Try

    End Function

    Private Sub lblVerifyMobile_Click(sender As Object, e As EventArgs) Handles lblVerifyMobile.Click
        Try
            ' Mirrors the email handler, but checks the mobile box against the mobile code.
            If VerifyOTP("mobile", txtMobile.Text.ToString) = True Then
                lblVerifyMobile.BackColor = Color.FromArgb(128, 255, 128)
                lblVerifyMobile.Text = "Verified"
            Else
                lblVerifyMobile.BackColor = Color.FromArgb(255, 192, 255)
                lblVerifyMobile.Text = "Verify"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
    End Sub
End Class
