' Keeps the invoice-number preview string in step with its field settings, sends toggle and key
' events to shared routines, and saves the device configuration. Editing the check-digit value or
' any invoice field length rebuilds txtInvString, which the save handler later stores as InString.
' On save, the code looks up a tblDeviceConfig row by voucher type and computer name. It inserts a
' new row or updates that one with every barcode and invoice setting, then clears the invoice
' controls and closes the form.
Partial Public Class frmDeviceIntegration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The preview is only rebuilt when one of these four text boxes changes, because the
    ''' field-name combos are not in the Handles list. Example: check digit "IN", first field "Date"
    ''' with length 8, second "&lt;NONE&gt;", third "Seq" with length 4 gives "IN=2,Date=8,Seq=4".
    ''' </summary>
    Private Sub txtcheckdigitidentificationvalue_TextChanged(sender As Object, e As EventArgs) Handles txtInvThirdFeildlength.TextChanged, txtInvSecondfeildlength.TextChanged, txtcheckdigitidentificationvalue.TextChanged, txtInvFirstfeildlength.TextChanged
        Try

            Dim STR As String = ""
            ' The check digit's length is counted from its own text rather than typed in, so an
            ' empty value gives "=0".
            STR = txtcheckdigitidentificationvalue.Text & "=" & Len(txtcheckdigitidentificationvalue.Text).ToString()
            ' The "<NONE>" test ignores case through ToUpper. Any other text, even an empty combo,
            ' adds a "name=length" pair.
            If cmbInvFirstfeildname.Text.ToUpper() <> "<NONE>" Then
                STR = STR & "," & cmbInvFirstfeildname.Text & "=" & txtInvFirstfeildlength.Text
            End If
            If cmbInvSecondfeildname.Text.ToUpper() <> "<NONE>" Then
                STR = STR & "," & cmbInvSecondfeildname.Text & "=" & txtInvSecondfeildlength.Text
            End If
            If cmbInvThirdFieldname.Text.ToUpper() <> "<NONE>" Then
                STR = STR & "," & cmbInvThirdFieldname.Text & "=" & txtInvThirdFeildlength.Text
            End If
            txtInvString.Text = STR
        Catch ex As Exception
            ' On an error the preview keeps its last value and the message is shown.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub tgsBarcodeScaning_CheckedChanged(sender As Object, e As EventArgs) Handles tgsBarcodeScaning.CheckedChanged
        ' Every scanning and display toggle, including the QR-code one, goes through
        ' disablecontrol, so a new toggle should be wired the same way.
        Call disablecontrol()
    End Sub

    Private Sub tgsInvoiceNoScaning_CheckedChanged(sender As Object, e As EventArgs) Handles tgsInvoiceNoScaning.CheckedChanged
        Call disablecontrol()
    End Sub

    Private Sub tgsPoledisplay_CheckedChanged(sender As Object, e As EventArgs) Handles tgsPoledisplay.CheckedChanged
        Call disablecontrol()
    End Sub

    Private Sub tgsWM_CheckedChanged(sender As Object, e As EventArgs) Handles tgsWM.CheckedChanged
        Call disablecontrol()
    End Sub

    Private Sub tgsBarcodeScaning_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsBarcodeScaning.KeyDown
        ' Key presses on the toggles go to the shared KeyDownCode handler in mdlMain.
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub tgsInvoiceNoScaning_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsInvoiceNoScaning.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub tgsWM_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsWM.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub tgsPoledisplay_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsPoledisplay.KeyDown
        mdlMain.KeyDownCode(e)
    End Sub

    Private Sub btncloseInvNo_Click(sender As Object, e As EventArgs) Handles btncloseInvNo.Click
        Me.Close()
    End Sub

    Private Sub BtnSaveInv_Click(sender As Object, e As EventArgs) Handles BtnSaveInv.Click
        Try
            ' Trim makes a model number of only spaces count as missing, and the save stops before
            ' any database work.
            If Trim(txtInDeviceModelNo.Text.ToString) = "" Then
                MessageBox.Show("Enter Device Model No")
                txtInDeviceModelNo.Focus()
                Exit Sub
            End If

            ' When Val reads lblComputer.Tag as 0, the row is keyed to the name shown in
            ' lblComputer. Otherwise an empty computer name is used for both the lookup and the
            ' stored value.
            If CDbl(Val(lblComputer.Tag)) = 0 Then
                StrComputerName = lblComputer.Text
            Else
                StrComputerName = ""

            End If

            ' Voucher type plus computer name identify the row, and single quotes in the name are
            ' doubled. A result that Val reads as 0 sends the save down the insert branch.
            TerminalConfigID = Val(GetTableValue("tblDeviceConfig", "TerminalConfigID", " where vchtypeID = " & VchTyeId & " and ComputerName ='" & Replace(StrComputerName, "'", "''") & "'"))

            ' Text in a disabled barcode-string box is blanked so it is not written as BCString.
            If Not txtBarcodeString.Enabled Then
                txtBarcodeString.Text = ""
            End If

            If TerminalConfigID = 0 Then
                ' Text columns have single quotes doubled. Numeric inputs go through Val, so
                ' "12abc" is stored as 12 and a blank as 0. The toggles are stored as 1 or 0, and
                ' the column list and value list must stay in the same order.
                rs.Execute("insert into tblDeviceConfig(vchtypeID,BlnBarcode,BCQtyFieldVal,BCWeightFieldVal,SecondFieldVal,ThirdFieldVal,FourthFieldVal,ConversionFactor,SecondFieldLen,ThirdFieldLen,FourthFieldLen,QueryForCSV,BCString,INcheckDigit,INSecondFieldVal,INThirdFieldVal,INSecondFieldLen,INThirdFieldLen,BDeviceModelNo,INDeviceModelNo,blnInvoice,InString,SixthFieldVal,SixthFieldLen,ComputerName,INFirstFieldlen,INFirstFieldVal)" &
              "values(" & VchTyeId & "," & IIf(tgsBarcodeScaning.Checked, 1, 0) & ",'" & Replace(txtQtyFieldIdentificationValue.Text.ToString(), "'", "''") & "','" & Replace(txtWeightfiealdIdentification.Text.ToString(), "'", "''") & "','" & Replace(cmbSecondfeildnameandlength.Text, "'", "''") & "','" & Replace(cmbthirdfeildnameandlenghth.Text, "'", "''") & "','" & Replace(cmbfourthfeildvalueandlength.Text, "'", "''") & "'," & Val(txtconversionfactor.Text) & "," & Val(txtSecondFeidlenght.Text) & "," & Val(txtthirdfeildlengh.Text) & "," & Val(txtfourthfeildlength.Text) & ",'" & Replace(txtQuery.Text, "'", "''") & "','" & Replace(txtBarcodeString.Text.ToString(), "'", "''") & "','" & Replace(txtcheckdigitidentificationvalue.Text.ToString, "'", "''") & "','" & Replace(cmbInvSecondfeildname.Text, "'", "''") & "','" & Replace(cmbInvThirdFieldname.Text, "'", "''") & "'," & Val(txtInvSecondfeildlength.Text) & "," & Val(txtInvThirdFeildlength.Text) & ",'" & Replace(txtBDevicemodelNo.Text.ToString(), "'", "''") & "','" & Replace(txtInDeviceModelNo.Text.ToString(), "'", "''") & "'," & IIf(tgsInvoiceNoScaning.Checked, 1, 0) & ",'" & Replace(txtInvString.Text.ToString, "'", "''") & "','" & Replace(cmbSixthfeildvalueandlength.Text, "'", "''") & "'," & Val(txtSixthfeildlength.Text) & ",'" & Replace(StrComputerName, "'", "''") & "','" & Val(txtInvFirstfeildlength.Text) & "','" & Replace(cmbInvFirstfeildname.Text, "'", "''") & "')")
            Else
                ' Same settings as the insert, written to the row found by TerminalConfigID.
                ' VchtypeID is not rewritten, since the row was already matched on it.
                rs.Execute("update tblDeviceConfig set BlnBarcode=" & IIf(tgsBarcodeScaning.Checked, 1, 0) & ",BCQtyFieldVal='" & Replace(txtQtyFieldIdentificationValue.Text.ToString(), "'", "''") & "',BCWeightFieldVal='" & Replace(txtWeightfiealdIdentification.Text.ToString(), "'", "''") & "',SecondFieldVal='" & Replace(cmbSecondfeildnameandlength.Text, "'", "''") & "',ThirdFieldVal='" & Replace(cmbthirdfeildnameandlenghth.Text, "'", "''") & "',FourthFieldVal='" & Replace(cmbfourthfeildvalueandlength.Text, "'", "''") & "',ConversionFactor=" & Val(txtconversionfactor.Text) & ",SecondFieldLen=" & Val(txtSecondFeidlenght.Text) & ",ThirdFieldLen=" & Val(txtthirdfeildlengh.Text) & ",FourthFieldLen=" & Val(txtfourthfeildlength.Text) & ",QueryForCSV='" & Replace(txtQuery.Text, "'", "''") & "',BCString='" & Replace(txtBarcodeString.Text.ToString(), "'", "''") & "',INcheckDigit='" & Replace(txtcheckdigitidentificationvalue.Text.ToString, "'", "''") & "',INSecondFieldVal='" & Replace(cmbInvSecondfeildname.Text, "'", "''") & "',INThirdFieldVal='" & Replace(cmbInvThirdFieldname.Text, "'", "''") & "',INSecondFieldLen= " & Val(txtInvSecondfeildlength.Text) & ",INThirdFieldLen= " & Val(txtInvThirdFeildlength.Text) & ",BDeviceModelNo='" & Replace(txtBDevicemodelNo.Text.ToString(), "'", "''") & "',INDeviceModelNo='" & Replace(txtInDeviceModelNo.Text.ToString(), "'", "''") & "',blnInvoice=" & IIf(tgsInvoiceNoScaning.Checked, 1, 0) & ",InString='" & Replace(txtInvString.Text.ToString, "'", "''") & "',SixthFieldVal='" & Replace(cmbSixthfeildvalueandlength.Text, "'", "''") & "',SixthFieldLen = " & Val(txtSixthfeildlength.Text) & ",ComputerName ='" & Replace(StrComputerName, "'", "''") & "',INFirstFieldVal='" & Replace(cmbInvFirstfeildname.Text, "'", "''") & "',INFirstFieldlen='" & Replace(txtInvFirstfeildlength.Text, "'", "''") & "'  where TerminalConfigID=" & TerminalConfigID)
            End If
            ' Controls are cleared only after the SQL succeeds. Any exception skips both clearing
            ' and closing, so the user's entries stay on screen.
            clearcontrolInv()

            Me.Close()

        Catch ex As Exception
            ' The error box is titled with the MainProductName setting.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCloseQRCode_Click(sender As Object, e As EventArgs) Handles btnCloseQRCode.Click
        Me.Close()
    End Sub

    Private Sub tgsQRCODEScaning_CheckedChanged(sender As Object, e As EventArgs) Handles tgsQRCODEScaning.CheckedChanged
        disablecontrol()
    End Sub
End Class
