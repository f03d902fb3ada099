' Saves QR-code scanning settings to tblDeviceConfig for a voucher type and computer, and tests a
' pole display, a weighing machine and an LED customer display over serial ports. It also deletes
' or reloads a computer's configuration from the checked list. In the weighing-machine test, the
' SerialPort2 receive handler fills the queue Q and Timer1 empties it, and both take a lock on Q.
' Before saving and before loading, lblComputer.Tag decides whether StrComputerName holds the
' checked computer's name or an empty string.
Imports System.IO.Ports
Partial Public Class frmDeviceIntegration
    Inherits System.Windows.Forms.Form

    Private Sub BtnSaveQRCode_Click(sender As Object, e As EventArgs) Handles BtnSaveQRCode.Click
        Try
            ' The device model number is the only required field, and saving stops here before any
            ' database access.
            If Trim(txtDeviceModelNoQR.Text.ToString) = "" Then
                MessageBox.Show("Enter Device Model No")
                txtDeviceModelNoQR.Focus()
                Exit Sub
            End If
            ' A Tag of zero keeps the checked computer's name, so the row belongs to that
            ' computer. Any non-zero Tag stores an empty name instead.
            If Val(lblComputer.Tag) = 0 Then
                StrComputerName = lblComputer.Text
            Else
                StrComputerName = ""
            End If
            ' Looks up the row for this voucher type and computer name. A result that Val reads as
            ' 0 selects the insert branch below.
            TerminalConfigID = Val(GetTableValue("tblDeviceConfig", "TerminalConfigID", " where vchtypeID = " & VchTyeId & " and computerName ='" & Replace(StrComputerName, "'", "''") & "'"))

            If TerminalConfigID = 0 Then
                ' Text fields have single quotes doubled so they fit inside SQL string literals.
                ' Numeric fields go through Val, so "12ab" is stored as 12 and a non-numeric entry
                ' as 0.
                rs.Execute("insert into tblDeviceConfig(vchtypeID,BlnQRcode,QRCodeIdentify,BCQtyFieldValQR,BCWeightFieldValQR,SecondFieldValQR,ThirdFieldValQR,FourthFieldValQR,ConversionFactorQR,SecondFieldLenQR,ThirdFieldLenQR,FourthFieldLenQR,SixthFieldValQR,SixthFieldLenQR,QRCODEString,QRDeviceModel,Computername)values(" & VchTyeId & "," & IIf(tgsQRCODEScaning.Checked, 1, 0) & ",'" & Replace(txtQRCodeCheckDigit.Text.ToString, "'", "''") & "','" & Replace(txtQtyFieldIdentificationValueQR.Text.ToString, "'", "''") & "','" & Replace(txtWeightfiealdIdentificationQR.Text.ToString, "'", "''") & "','" & Replace(cmbSecondfeildnameandlengthQR.Text, "'", "''") & "','" & Replace(cmbthirdfeildnameandlenghthQR.Text, "'", "''") & "','" & Replace(cmbfourthfeildvalueandlengthQR.Text, "'", "''") & "'," & Val(txtconversionfactorQR.Text) & "," & Val(txtSecondFeidlenghtQR.Text) & "," & Val(txtthirdfeildlenghQR.Text) & "," & Val(txtfourthfeildlengthQR.Text) & ",'" & Replace(cmbSixthfeildvalueandlengthQR.Text, "'", "''") & "', " & Val(txtSixthfeildlengthQR.Text) & ",'" & Replace(txtQRcodeString.Text.ToString, "'", "''") & "','" & Replace(txtDeviceModelNoQR.Text.ToString, "'", "''") & "','" & Replace(StrComputerName, "'", "''") & "')")

            Else
                ' Writes the same columns as the insert, keyed by TerminalConfigID, so the
                ' existing row is overwritten rather than a second row added.
                rs.Execute("update tblDeviceConfig set BlnQRcode=" & IIf(tgsQRCODEScaning.Checked, 1, 0) & ",QRCodeIdentify = '" & Replace(txtQRCodeCheckDigit.Text.ToString, "'", "''") & "',BCQtyFieldValQR='" & Replace(txtQtyFieldIdentificationValueQR.Text.ToString, "'", "''") & "',BCWeightFieldValQR='" & Replace(txtWeightfiealdIdentificationQR.Text.ToString, "'", "''") & "',SecondFieldValQR='" & Replace(cmbSecondfeildnameandlengthQR.Text, "'", "''") & "',ThirdFieldValQR='" & Replace(cmbthirdfeildnameandlenghthQR.Text, "'", "''") & "',FourthFieldValQR='" & Replace(cmbfourthfeildvalueandlengthQR.Text, "'", "''") & "',ConversionFactorQR=" & Val(txtconversionfactorQR.Text) & ",SecondFieldLenQR=" & Val(txtSecondFeidlenghtQR.Text) & ",ThirdFieldLenQR=" & Val(txtthirdfeildlenghQR.Text) & ",FourthFieldLenQR=" & Val(txtfourthfeildlengthQR.Text) & ",QRCODEString='" & Replace(txtQRcodeString.Text.ToString, "'", "''") & "',SixthFieldValQR='" & Replace(cmbSixthfeildvalueandlengthQR.Text, "'", "''") & "',SixthFieldLenQR = " & Val(txtSixthfeildlengthQR.Text) & ",QRDeviceModel ='" & Replace(txtDeviceModelNoQR.Text.ToString, "'", "''") & "',computerName ='" & Replace(StrComputerName, "'", "''") & "' where TerminalConfigID=" & TerminalConfigID)
            End If
            ' The form is cleared and closed only after the write succeeds. On an exception the
            ' message is shown and the form stays open.
            clearcontrolQR()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    'QR code

    Private Sub txtDeviceModelNoQR_TextChanged(sender As Object, e As EventArgs) Handles txtQtyFieldIdentificationValue.TextChanged, txtQtyFieldIdentificationValueQR.TextChanged, cmbSecondfeildnameandlengthQR.TextChanged, txtWeightfiealdIdentificationQR.TextChanged, cmbthirdfeildnameandlenghthQR.TextChanged, cmbfourthfeildvalueandlengthQR.TextChanged, txtSecondFeidlenghtQR.TextChanged, txtthirdfeildlenghQR.TextChanged, txtfourthfeildlengthQR.TextChanged, txtconversionfactorQR.TextChanged, txtDeviceModelNoQR.TextChanged, cmbSixthfeildvalueandlengthQR.TextChanged, txtSixthfeildlengthQR.TextChanged

        ' Errors while building the string are ignored, so typing in any listed field never raises
        ' a message.
        On Error Resume Next
        ' Rebuilds the QR string preview after an edit to any field in the Handles list.
        txtQRcodeString.Text = GETtxtBarcodeStringQR()
    End Sub

    Private Sub btntestpoledisplay_Click(sender As Object, e As EventArgs) Handles btntestpoledisplay.Click
        Try
            ' The port is configured and opened for each test, then closed and disposed at the
            ' end.
            SerialPort1.PortName = cmbPolePort.Text
            ' CInt throws on empty or non-numeric text, and the Catch below shows that message.
            SerialPort1.BaudRate = CInt(cmbPoleBitsPerSecond.Text)
            SerialPort1.Parity = Parity.None
            SerialPort1.DataBits = CInt(cmbPoleDataBits.Text)
            SerialPort1.StopBits = StopBits.One
            SerialPort1.Open()
            ' Forty spaces are written first to blank both lines of the display.
            SerialPort1.Write(Space(40))
            ' The same test message is sent for both lines, each right-aligned in 20 columns.
            Dim strDisplayText As String = CStr(FillTextForPOleDisplay(20, TxtTestMessage.Text.ToString, TxtTestMessage.Text.ToString))
            SerialPort1.Write(strDisplayText)
            SerialPort1.Close()
            SerialPort1.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Function FillTextForPOleDisplay(FirstlineLength As Integer, FirstText As String, SecondText As String) As Object
        Dim strLine As String = ""
        ' Each text is padded on the left to the line length. For example, a length of 20 and
        ' "HELLO" give 15 spaces plus HELLO. A text longer than the length gives Space a negative
        ' count, and Space raises an error.
        strLine = strLine & Space(FirstlineLength - Len(FirstText)) & FirstText & Space(FirstlineLength - Len(SecondText)) & SecondText
        Return strLine
    End Function

    Private Sub cmbPoleFlowControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPoleFlowControl.SelectedIndexChanged

    End Sub

    Private Sub btnTestWeighingMachine_Click(sender As Object, e As EventArgs) Handles btnTestWeighingMachine.Click
        Try
            ' The button toggles. The first click opens the port, turns the button green and
            ' starts Timer1. The next click closes and disposes the port, turns it red and stops
            ' the timer. Any exception is swallowed.
            If Not SerialPort2.IsOpen Then
                SerialPort2.PortName = cmbPort.Text
                SerialPort2.BaudRate = CInt(cmbBitsPersecond.Text)
                SerialPort2.Parity = Parity.None
                ' Val runs before CInt, so a leading number such as "8 bits" reads as 8. The baud
                ' rate above uses CInt alone.
                SerialPort2.DataBits = CInt(Val(cmbdatabits.Text))
                SerialPort2.StopBits = StopBits.One
                SerialPort2.Open()
                If SerialPort2.IsOpen Then
                    btnTestWeighingMachine.BackColor = Color.Green
                    Timer1.Start()
                End If
            Else
                SerialPort2.Close()
                SerialPort2.Dispose()
                btnTestWeighingMachine.BackColor = Color.Red
                Timer1.Stop()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SerialPort1_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        MsgBox("")
    End Sub

    Private Sub SerialPort2_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort2.DataReceived
        ' DataReceived is raised on a worker thread, so the received chunk is queued under the
        ' lock rather than written to the text box here.
        SyncLock Q
            Q.Enqueue(SerialPort2.ReadExisting())
        End SyncLock
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If SerialPort2.IsOpen Then
            SyncLock Q
                ' Each dequeued chunk replaces the text box contents, so only the last chunk of a
                ' tick stays visible.
                While Q.Count > 0
                    txtReceived.Text = Q.Dequeue()
                End While
            End SyncLock
        End If
    End Sub

    Private Sub lstComputerName_KeyDown(sender As Object, e As KeyEventArgs) Handles lstComputerName.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key removes every row for this voucher type whose ComputerName equals
            ' lblComputer.Text, then refills the controls.
            rs.Execute("Delete from tblDeviceConfig where  vchtypeid =" & VchTyeId & "  and ComputerName = '" & Replace(lblComputer.Text, "'", "''") & "'")
            FillControls()
            MessageBox.Show(lblComputer.Text & "  Device Configration Deleted", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub lstComputerName_MouseClick(sender As Object, e As MouseEventArgs) Handles lstComputerName.MouseClick
        Try
            ' The label keeps the checked item's text, and its Tag keeps the item data. That Tag
            ' then picks the computer-name filter for loadwindow, using the same rule as the save.
            lblComputer.Text = lstComputerName.GetCheckedItemString()
            lblComputer.Tag = lstComputerName.GetCheckedItemdata()
            If Val(lblComputer.Tag) = 0 Then
                StrComputerName = lblComputer.Text
            Else
                StrComputerName = ""
            End If
            loadwindow(VchTyeId, TypeOfMachine, " and ComputerName = '" & Replace(StrComputerName, "'", "''") & "'")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtInvFirstfeildlength_TextChanged(sender As Object, e As EventArgs) Handles txtInvFirstfeildlength.TextChanged

    End Sub

    Private Sub txtInvSecondfeildlength_TextChanged(sender As Object, e As EventArgs) Handles txtInvSecondfeildlength.TextChanged

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub tgsLED8Display_CheckedChanged(sender As Object, e As EventArgs) Handles tgsLED8Display.CheckedChanged
        disablecontrol()
    End Sub
    Private Sub tgsLED8Display_KeyDown(sender As Object, e As KeyEventArgs) Handles tgsLED8Display.KeyDown
        KeyDownCode(e)
    End Sub

    Private Sub btntestLED8display_Click(sender As Object, e As EventArgs) Handles btntestLED8display.Click
        Try
            ' Sends a fixed sample value as a total. This handler ignores errors, but LED8Display
            ' shows its own.
            LED8Display(LED8CustomerDisplay.CustomerDispiayType.Total, "123456")

        Catch ex As Exception
        End Try
    End Sub
    'LED D Display
    Private Sub LED8Display(ShowType As LED8CustomerDisplay.CustomerDispiayType, Value As String)
        Try
            ' The port and speed come from the combos, with one stop bit and 8 data bits fixed.
            ' The display type passed in selects what is shown.
            Dim oLEDcustomerDisplay As New LED8CustomerDisplay(cmbLED8Port.Text, CInt(cmbLED8BitsPerSecond.Text), StopBits.One, 8, ShowType)
            oLEDcustomerDisplay.DisplayData(Value)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
