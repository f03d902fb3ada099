' Saves the transaction on the form, wrapping the database write with permission checks,
' validation, an edit notification and a reset of the form afterwards. SaveThisTransaction first
' checks that the user may add or update this voucher type. For imports it then turns off the
' output flags on mytrans before ValidateForSave runs. When an existing entry is edited, a
' WhatsApp template is filled from form fields and passed to fnCheckWhatsAppOTP. SaveToDatabase is
' awaited with the form disabled; on success the form is reloaded for a new entry, and the print
' scheme decides which window is brought forward.
Imports System.Data.SqlClient
Imports BarcodeFree
Imports Newtonsoft.Json

Imports System.Net.Http

Partial Public Class frmtransaction
    Inherits Form
#Region "Business Logic"
#Region "save and printing"
    ''' <summary>
    ''' Returns an empty string when the flow reaches its end, and a text naming the voucher prefix
    ''' and number when validation fails or the save block throws. A hold or a denied permission
    ''' returns early instead.
    ''' </summary>
    Public Async Function SaveThisTransaction(Optional ByVal blnForImportOnly As Boolean = False) As Task(Of String)
#Region " UserActivity code segmant "
        'Validate user activity at transaction save time of Add New
        Try
            ' Hold set to "NoSave" stops the save before any permission check.
            If Hold = "NoSave" Then
                Return False
            End If
            ' A normal save needs update permission in edit mode and new-entry permission
            ' otherwise, while a held bill is always checked as a new entry. The permission key is
            ' the voucher type ID with "Key" appended, so 5 gives "5Key".
            If BlnHeldBillForSave = False Then
                DCSApp.SalePvchtype = MParentVchTypeID
                If Not CheckUserPermission(CInt(IIf(mytrans.BlnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry)), MVchTypeID & "Key") Then
                    Return False
                End If
            Else
                If Not CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key") Then
                    Return False
                End If
            End If
        Catch ex As Exception
            ' An exception here is only shown and does not stop the save.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
#End Region
        Try
            ' Import mode switches off printing, preview, SMS and the cash desk so saves run
            ' without interactive output.
            If blnForImportOnly Then
                mytrans.BLNPRINTIMMEDIATELY = False
                mytrans.BLNSHOWPREVIEW = False
                mytrans.blnAutoSendSMS = False
                mytrans.BLNCASHDESK = False
                If BlnHeldBillForSave = True Then mytrans.BLNCASHDESK = False
                mytrans.BLNImportOnly = True
            End If
            If ValidateForSave() = False Then Return "Prefix : " & txtvchnoPrefix.Text & "; VchNo : " & txtVchNo.Text
            FncustMessage()
            ' Errors while building or sending the edit notification are swallowed so they never
            ' block the save.
            Try
                If mytrans.BlnEditMode Then
                    Dim Mobilesend As String = ""
                    Mobilesend = DCSApp.MobileNumber
                    Dim Strmsgbody As String = ""
                    Dim strMsg As String = ""
                    Dim strOutput As String = ""
                    Dim streOutput As String = ""
                    Dim strhdOutput As String = ""
                    Dim strgotpmsg As String = ""
                    Dim strwhatsappOutput As String = ""

                    ' The API and the message body both come from the messaging master row set for
                    ' the editing scenario and the WhatsApp API; an empty body leaves strgotpmsg
                    ' empty.
                    streOutput = GetTableValue("tblMessagingMaster", " isnull(API,'')", "WHERE ISNULL(SendingScenarios,'')='On Editing Transaction'
 AND MessagingAppName='WhatsApp Messaging App API'")

                    strhdOutput = (txtvchnoPrefix.Text & "" & txtVchNo.Text.Trim() & "".Trim())

                    strwhatsappOutput = GetTableValue("tblMessagingMaster", " isnull(MessageBody,'')", "WHERE ISNULL(SendingScenarios,'')='On Editing Transaction'
 AND MessagingAppName='WhatsApp Messaging App API'")

                    Strmsgbody = " Bill No :" & strhdOutput & "  Bill amount " & DCSApp.WhatsupPaidAmtOld & " Changed to " & Val(lblBalance.Text) & " on " & DateTime.Now.Date & " "
                    If (strwhatsappOutput <> "") Then
                        strgotpmsg = strwhatsappOutput
                        ' The old amount comes from DCSApp.WhatsupPaidAmtOld and the new one from
                        ' lblBalance; current balance, cheque and link placeholders become empty.
                        strgotpmsg = strgotpmsg.Replace("<INVNO>", txtvchnoPrefix.Text + txtVchNo.Text)
                        strgotpmsg = strgotpmsg.Replace("<INVDATE>", dtpVchDate.Value)
                        strgotpmsg = strgotpmsg.Replace("<AMOUNT>", lblBalance.Text)
                        strgotpmsg = strgotpmsg.Replace("<MOBNO>", txtMobileNo.Text)
                        strgotpmsg = strgotpmsg.Replace("<VOUCHERNAME>", mytrans.MVchType)
                        strgotpmsg = strgotpmsg.Replace("<PARTY>", txtpartySearch.Text)
                        strgotpmsg = strgotpmsg.Replace("<PARTYNAME>", txtpartyName.Text)
                        strgotpmsg = strgotpmsg.Replace("<PREVBALAMOUNT>", DCSApp.WhatsupPaidAmtOld)
                        strgotpmsg = strgotpmsg.Replace("<CURBALAMT>", "")
                        strgotpmsg = strgotpmsg.Replace("<NARRATION>", txtNarration.Text)
                        strgotpmsg = strgotpmsg.Replace("<CHEQNO>", "")
                        strgotpmsg = strgotpmsg.Replace("<CHEQDATE>", "")
                        strgotpmsg = strgotpmsg.Replace("<INVOICEDOWNLOADLINK>", "")
                    End If

                    fnCheckWhatsAppOTP(DCSApp.MobileNumber, strgotpmsg, streOutput)
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception
        End Try
        Try
            ' Disabling the form and calling DoEvents lets the busy state paint before the awaited
            ' write.
            My.Forms.frmExplorer.Cursor = Cursors.AppStarting
            Me.Enabled = False
            Application.DoEvents()
            Dim _blnSaveResult As Boolean = Await SaveToDatabase()
            My.Forms.frmExplorer.Cursor = Cursors.Default
            Me.Focus()
            Application.DoEvents()
            If _blnSaveResult Then


                If mytrans.blnAutoSendSMS Then btnSMS_Click(Nothing, Nothing)
                If BlnrefreshItemSearchWindow Then
                    BindSubwindow()
                End If

                WriteToPoleDisplay("Inv# " & txtvchnoPrefix.Text & txtVchNo.Text, lblBalance.Text)
                ' Edit mode is cleared before clearControl and LoadWindow so the reloaded form
                ' starts a fresh entry of the same voucher type.
                mytrans.BlnEditMode = False
                clearControl()
                LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
                Me.Enabled = True
                Application.DoEvents()

                If txtVchNo.Enabled And txtVchNo.Visible Then txtVchNo.Focus()

            Else
                ' A failed save keeps the entered data and re-enables the form for correction.
                Me.Enabled = True
                Application.DoEvents()
                If txtVchNo.Enabled And txtVchNo.Visible Then txtVchNo.Focus()
            End If
            ' The data value of the selected print scheme picks the window: 0 brings rd or rv
            ' forward, 2 and 3 show PD or Wp only when preview is on and hide them otherwise, and
            ' 1 does nothing.
            If Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 0 Then
                If rd.Visible Then
                    rd.Focus()
                    rd.BringToFront()
                ElseIf rv.Visible Then
                    rv.Focus()
                    rv.BringToFront()
                End If
            ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 1 Then
            ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 2 Then
                If mytrans.BLNSHOWPREVIEW = True Then
                    PD.Focus()
                    PD.BringToFront()
                Else
                    PD.Hide()
                End If
            ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 3 Then
                If mytrans.BLNSHOWPREVIEW = True Then
                    Wp.Focus()
                    Wp.BringToFront()
                Else
                    Wp.Hide()
                End If
            End If

            Return ""

        Catch ex As Exception
            ' Restores the form and cursor so an exception does not leave the window locked.
            Me.Enabled = True
            My.Forms.frmExplorer.Cursor = Cursors.Default
            Try
                Return "Prefix : " & txtvchnoPrefix.Text.ToString() & "; VchNo : " & txtVchNo.Text.ToString()
            Catch ex1 As Exception
                ' Fallback used when reading the voucher text boxes itself fails.
                Return "Un identifiable error"

            End Try
        End Try


    End Function

#End Region
#End Region


End Class
