' Part of a form that looks up messaging settings for a voucher type by channel (email, SMS or
' WhatsApp) and returns them through ByRef arguments. It also sends the text in the print-data box
' straight to the printer chosen in the combo box. The lookup and the print path share no state.
' The print button only needs a printer to be selected and report text to be present.
Partial Public Class frmCounterMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the ByRef outputs from the first matching tblMessagingMaster row for the channel in
    ''' strType. If the id is zero, or strType is not one of the three exact uppercase values, no
    ''' query runs and the caller's values stay unchanged.
    ''' </summary>
    Private Sub GetEmailIDwithPassword(ByVal strType As String, ByVal IntVchTypeId As Integer, ByRef strEmailAddress As String, ByRef StrEmailPassword As String, ByRef StrMessageBody As String, Optional ByRef StrSubject As String = "", Optional ByRef StrAPI As String = "")
        Try
            Dim db As New sqlControl
            If Val(IntVchTypeId) <> 0 Then
                If strType = "EMAIL" Then
                    ' For email, the subject column is read and StrAPI is cleared. Only the first
                    ' returned row is used, even if several rows match the voucher type.
                    Call db.Open("Select UserName, Password ,MessageBody,MessageSubject from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'Gmail Sharing Settings' and API= 'Email' and SendingScenarios = 'On Making Transaction'")


                    If Not db.eof Then
                        strEmailAddress = db.Item("UserName").ToString
                        StrEmailPassword = db.Item("Password").ToString
                        StrMessageBody = db.Item("MessageBody".ToString)
                        StrSubject = db.Item("MessageSubject").ToString
                        StrAPI = ""
                    Else
                        ' If no row matches, every output is set to empty. Callers then see blank
                        ' settings instead of whatever they passed in.
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""

                    End If


                ElseIf strType = "SMS" Then
                    ' For SMS, the API column fills StrAPI and the subject is cleared.
                    ' strEmailAddress carries the account user name here, not an email address.
                    Call db.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'SMS ( Short Messaging Service) API'  and SendingScenarios = 'On Making Transaction'")

                    If Not db.eof Then
                        strEmailAddress = db.Item("UserName").ToString
                        StrEmailPassword = db.Item("Password").ToString
                        StrMessageBody = db.Item("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = db.Item("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""

                    End If
                ElseIf strType = "WHATSAPP" Then
                    ' WhatsApp follows the same output layout as SMS, differing only in the app
                    ' name it filters on.
                    Call db.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'WhatsApp Messaging App API' and SendingScenarios = 'On Making Transaction'")
                    If Not db.eof Then
                        strEmailAddress = db.Item("UserName").ToString
                        StrEmailPassword = db.Item("Password").ToString
                        StrMessageBody = db.Item("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = db.Item("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""

                    End If

                End If

            End If
            db.Close()
        Catch ex As Exception
            ' On any error the message is shown to the user. Outputs may already be partly
            ' assigned at that point.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub txtIssueamount_TextChanged(sender As Object, e As EventArgs) Handles txtIssueamount.TextChanged

    End Sub

    Private Sub txtPrintData_TextChanged(sender As Object, e As EventArgs) Handles txtPrintData.TextChanged

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Both checks run before sending, so a print is only attempted with a selected printer
            ' and non-empty report text.
            If cboActivePrinter.SelectedIndex < 0 Then
                MsgBox("Please select a printer to print.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If txtPrintData.Text.ToString = "" Then
                MsgBox("Please generate report to print.", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The printer is addressed by its displayed name, and the report text is passed as-is.
            PrintFileDirectlyPrinter.SendStringToPrinter(cboActivePrinter.Text.ToString, txtPrintData.Text.ToString)

        Catch ex As Exception

        End Try

    End Sub

End Class
