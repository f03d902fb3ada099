' Stores, per voucher type and per computer, the settings of six terminal devices: barcode,
' invoice-number and QR scanning, a weighing machine, a pole display and an LED8 display.
' loadwindow fills the port lists and, when asked for this computer, the computer list through
' FillControls. It then reads the single tblDeviceConfig row for the voucher type and
' StrComputerName into the pages, and disablecontrol locks the pages of devices switched off. Each
' page's save button writes only its own columns through SaveConfig. SaveConfig first calls
' FindConfig, which resolves StrComputerName from lblComputer, so the row is either updated or
' created. The shared fields VchTyeId and StrComputerName carry the choice from loading to saving.
Imports System.IO.Ports

Partial Public Class frmDeviceIntegration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the device settings of a voucher type: the computers that have settings, then the
    ''' settings of the computer chosen (strCondition, "" for this computer), on the page of the
    ''' device asked for (the text of frmVouchertype's device button).
    ''' </summary>
    Public Sub loadwindow(ByVal VchTypeID As Integer, ByVal TypeOfMachine As String, ByVal strCondition As String)
        Try
            VchTyeId = VchTypeID
            Me.TypeOfMachine = TypeOfMachine
            ' The port lists are filled only while empty, so opening the window again does not add
            ' the same port names twice; all three devices are offered the same names.
            If cmbPort.Items.Count = 0 Then
                For Each port As String In SerialPort.GetPortNames()
                    cmbPort.Items.Add(port)
                    cmbPolePort.Items.Add(port)
                    cmbLED8Port.Items.Add(port)
                Next
            End If
            ' With a non-empty strCondition the computer list and StrComputerName are left as they
            ' already are, so the settings of the computer chosen earlier are read again.
            If strCondition = "" Then
                FillControls()
                ' FillControls selects its first item, this computer, so the row read below
                ' belongs to this computer.
                StrComputerName = lblComputer.Text
            End If
            ' The invoice and QR pages are emptied first so that, when this computer has no row,
            ' they show blanks instead of what the previous load left.
            clearcontrolInv()
            clearcontrolQR()
            rs.AddParam("@VchTypeID", VchTyeId)
            rs.AddParam("@ComputerName", StrComputerName & "")
            ' At most one row is expected per voucher type and computer name, the same pair
            ' FindConfig looks up when saving.
            rs.Open("select * from tblDeviceConfig where vchtypeID=@VchTypeID and ComputerName=@ComputerName")
            If Not rs.eof Then
                ' Appending "" turns a null column into "", so a null flag gives Val("") = 0 and
                ' leaves the switch off, and null text columns show as empty.
                tgsBarcodeScaning.Checked = Val(rs("BlnBarcode") & "") = 1
                txtBDevicemodelNo.Text = rs("BDeviceModelNo") & ""
                txtQtyFieldIdentificationValue.Text = rs("BCQtyFieldVal") & ""
                txtWeightfiealdIdentification.Text = rs("BCWeightFieldVal") & ""
                cmbSecondfeildnameandlength.Text = rs("SecondFieldVal") & ""
                txtSecondFeidlenght.Text = rs("SecondFieldLen") & ""
                cmbthirdfeildnameandlenghth.Text = rs("ThirdFieldVal") & ""
                txtthirdfeildlengh.Text = rs("ThirdFieldLen") & ""
                cmbfourthfeildvalueandlength.Text = rs("FourthFieldVal") & ""
                txtfourthfeildlength.Text = rs("FourthFieldLen") & ""
                cmbSixthfeildvalueandlength.Text = rs("SixthFieldVal") & ""
                txtSixthfeildlength.Text = rs("SixthFieldLen") & ""
                txtconversionfactor.Text = rs("ConversionFactor") & ""
                txtQuery.Text = rs("QueryForCSV") & ""
                ' The stored pattern is set after the fields it is built from, so the TextChanged
                ' rebuild triggered by those fields is overwritten and the saved text shows until
                ' the user edits a field.
                txtBarcodeString.Text = rs("BCString") & ""

                tgsInvoiceNoScaning.Checked = Val(rs("blnInvoice") & "") = 1
                txtInDeviceModelNo.Text = rs("INDeviceModelNo") & ""
                txtcheckdigitidentificationvalue.Text = rs("INcheckDigit") & ""
                cmbInvFirstfeildname.Text = rs("INFirstFieldVal") & ""
                txtInvFirstfeildlength.Text = rs("INFirstFieldlen") & ""
                cmbInvSecondfeildname.Text = rs("INSecondFieldVal") & ""
                txtInvSecondfeildlength.Text = rs("INSecondFieldLen") & ""
                cmbInvThirdFieldname.Text = rs("INThirdFieldVal") & ""
                txtInvThirdFeildlength.Text = rs("INThirdFieldLen") & ""
                txtInvString.Text = rs("InString") & ""

                tgsQRCODEScaning.Checked = Val(rs("BlnQRcode") & "") = 1
                txtDeviceModelNoQR.Text = rs("QRDeviceModel") & ""
                txtQRCodeCheckDigit.Text = rs("QRCodeIdentify") & ""
                txtQtyFieldIdentificationValueQR.Text = rs("BCQtyFieldValQR") & ""
                txtWeightfiealdIdentificationQR.Text = rs("BCWeightFieldValQR") & ""
                cmbSecondfeildnameandlengthQR.Text = rs("SecondFieldValQR") & ""
                txtSecondFeidlenghtQR.Text = rs("SecondFieldLenQR") & ""
                cmbthirdfeildnameandlenghthQR.Text = rs("ThirdFieldValQR") & ""
                txtthirdfeildlenghQR.Text = rs("ThirdFieldLenQR") & ""
                cmbfourthfeildvalueandlengthQR.Text = rs("FourthFieldValQR") & ""
                txtfourthfeildlengthQR.Text = rs("FourthFieldLenQR") & ""
                cmbSixthfeildvalueandlengthQR.Text = rs("SixthFieldValQR") & ""
                txtSixthfeildlengthQR.Text = rs("SixthFieldLenQR") & ""
                txtconversionfactorQR.Text = rs("ConversionFactorQR") & ""
                txtQRcodeString.Text = rs("QRCODEString") & ""

                tgsWM.Checked = Val(rs("blnWM") & "") = 1
                ' SetPort keeps a port saved on another machine visible even when this machine
                ' does not have it.
                SetPort(cmbPort, rs("WMPort") & "")
                cmbBitsPersecond.Text = rs("WMBPS") & ""
                cmbdatabits.Text = rs("WMDataBits") & ""
                cmbparity.Text = rs("WMParity") & ""
                cmbstopbits.Text = rs("WMStopBits") & ""
                cmbflowcontrol.Text = rs("WMFlowControl") & ""

                tgsPoledisplay.Checked = Val(rs("blnPoleDisplay") & "") = 1
                SetPort(cmbPolePort, rs("PolePort") & "")
                cmbPoleBitsPerSecond.Text = rs("PoleBPS") & ""
                cmbPoleDataBits.Text = rs("PoleDataBits") & ""
                cmbPoleParity.Text = rs("PoleParity") & ""
                cmbPoleStopBits.Text = rs("PoleStopBits") & ""
                cmbPoleFlowControl.Text = rs("PoleFlowControl") & ""
                txtPoleDisplayLines.Text = rs("PoleDisplayLines") & ""
                TxtCharacterWidth.Text = rs("PoleCharacterWidth") & ""
                TxtTestMessage.Text = rs("PoleTestMessage") & ""

                tgsLED8Display.Checked = Val(rs("blnled8") & "") = 1
                SetPort(cmbLED8Port, rs("LED8PORT") & "")
                cmbLED8BitsPerSecond.Text = rs("LED8BPS") & ""
                cmbLED8DataBits.Text = rs("LED8databits") & ""
                cmbLED8Parity.Text = rs("LED8Parity") & ""
                cmbLED8StopBits.Text = rs("LED8StopBits") & ""
                cmbLED8FlowControl.Text = rs("LED8FlowControl") & ""
            Else
                ' With no row every device starts switched off, which disablecontrol below turns
                ' into locked pages.
                For Each tgs As JCS.ToggleSwitch In {tgsBarcodeScaning, tgsInvoiceNoScaning, tgsQRCODEScaning, tgsWM, tgsPoledisplay, tgsLED8Display}
                    tgs.Checked = False
                Next
            End If
            ' Runs after the switches are set so each page's enabled state matches the loaded
            ' flags.
            disablecontrol()
            ' ToUpper makes the device text case-insensitive; any text other than the two named
            ' devices opens the first page.
            Select Case TypeOfMachine.ToUpper
                Case "WEIGHING MACHINE" : tbccontrol.SelectedTab = TabPage2
                Case "POLE DISPLAY" : tbccontrol.SelectedTab = TabPage3
                Case Else : tbccontrol.SelectedTab = TabPage1
            End Select
            Me.Text = "Terminal Device Integration [" & lblComputer.Text & "]"
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>A stored port that this machine does not list is still shown.</summary>
    Private Sub SetPort(ByVal cmb As ComboBox, ByVal port As String)
        ' An empty stored port is not added as an item; setting the text to "" then just clears
        ' the box.
        If port <> "" AndAlso Not cmb.Items.Contains(port) Then cmb.Items.Add(port)
        cmb.Text = port
    End Sub

    ''' <summary>
    ''' Lists this computer and the computers with settings for the voucher type, and "All
    ''' Computers" (item data 1) for the settings kept under no computer name; this computer is chosen.
    ''' </summary>
    Private Sub FillControls()
        lstComputerName.Items.Clear()
        ' This computer is always the first entry, so SelectedIndex 0 below selects it; the "& """
        ' keeps a null name from failing the list.
        Dim names As New List(Of String) From {DCSApp.StrComputerName & ""}
        Dim rsNames As New sqlControl
        rsNames.AddParam("@VchTypeID", VchTyeId)
        ' Rows with a null or empty computer name are the All Computers settings and are left out
        ' here; they are offered through the last item instead.
        rsNames.Open("select distinct ComputerName from tblDeviceConfig where vchtypeID=@VchTypeID and isnull(ComputerName,'')<>'' order by ComputerName")
        Do While Not rsNames.eof
            ' Contains compares exactly, so this computer is not listed twice, but names that
            ' differ only in case both appear.
            If Not names.Contains(rsNames("ComputerName") & "") Then names.Add(rsNames("ComputerName") & "")
            rsNames.MoveNext()
        Loop
        For Each n As String In names
            lstComputerName.Items.Add(New DCSCustomControls.MyList(n, 0, ""))
        Next
        lstComputerName.Items.Add(New DCSCustomControls.MyList("All Computers", 1, ""))
        lstComputerName.SelectedIndex = 0
        lblComputer.Text = lstComputerName.GetCheckedItemString()
        ' Tag 0 marks a named computer; FindConfig treats any other value as All Computers and
        ' saves under an empty name.
        lblComputer.Tag = 0
    End Sub

    ''' <summary>Each page's fields can be edited only while its device is switched on.</summary>
    Private Sub disablecontrol()
        EnablePage(TableLayoutPanelDCS1, tgsBarcodeScaning)
        ' The query box is switched separately from the barcode page's other inputs.
        txtQuery.Enabled = tgsBarcodeScaning.Checked
        EnablePage(TableLayoutPanelDCS2, tgsInvoiceNoScaning)
        EnablePage(TableLayoutPanelDCS4, tgsQRCODEScaning)
        EnablePage(TableLayoutPanel2, tgsWM)
        EnablePage(TableLayoutPanel4, tgsPoledisplay)
        EnablePage(TableLayoutPanelDCS7, tgsLED8Display)
    End Sub

    ''' <summary>Enables a page's inputs by its switch; labels, buttons and the switch stay as they are.</summary>
    Private Sub EnablePage(ByVal page As Control, ByVal tgs As JCS.ToggleSwitch)
        ' Only the page's direct children are visited, so inputs nested in an inner container keep
        ' their state.
        For Each c As Control In page.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Enabled = tgs.Checked
        Next
    End Sub

    Private Sub clearcontrolInv()
        txtInDeviceModelNo.Text = ""
        txtcheckdigitidentificationvalue.Text = ""
        txtInvFirstfeildlength.Text = ""
        txtInvSecondfeildlength.Text = ""
        txtInvThirdFeildlength.Text = ""
        ' SelectedIndex -1 leaves the field-name lists with no choice rather than their first
        ' item.
        cmbInvFirstfeildname.SelectedIndex = -1
        cmbInvSecondfeildname.SelectedIndex = -1
        cmbInvThirdFieldname.SelectedIndex = -1
        txtInvString.Text = ""
    End Sub

    Private Sub clearcontrolQR()
        For Each c As Control In {txtDeviceModelNoQR, txtQRCodeCheckDigit, txtQtyFieldIdentificationValueQR, txtWeightfiealdIdentificationQR,
                                  txtSecondFeidlenghtQR, txtthirdfeildlenghQR, txtfourthfeildlengthQR, txtSixthfeildlengthQR, txtconversionfactorQR}
            c.Text = ""
        Next
        For Each cmb As ComboBox In {cmbSecondfeildnameandlengthQR, cmbthirdfeildnameandlenghthQR, cmbfourthfeildvalueandlengthQR, cmbSixthfeildvalueandlengthQR}
            cmb.SelectedIndex = -1
        Next
        txtQRcodeString.Text = ""
    End Sub

    ''' <summary>
    ''' The pattern the voucher windows read from a weighing-machine barcode:
    ''' "QtyId/WeightId,Field=Length,Field=Length,Field=Length[,Field=Length]".
    ''' </summary>
    Private Function BarcodePattern(ByVal QtyId As String, ByVal WeightId As String, ByVal ParamArray fields() As Control) As String
        ' The quantity and weight identifiers are trimmed and joined by "/", for example " 21 "
        ' and "22" give "21/22".
        Dim s As String = Trim(QtyId) & "/" & Trim(WeightId)
        ' The controls come in pairs, a name control then its length control, so i steps over
        ' names and i + 1 is the matching length.
        For i As Integer = 0 To UBound(fields) Step 2
            ' An empty name drops its pair at any position, while "<NONE>" in any case is dropped
            ' only from the fourth pair (i = 6) onward; in the earlier pairs it is written like a
            ' field name.
            If fields(i).Text = "" Or (i > 4 And fields(i).Text.ToUpper = "<NONE>") Then Continue For
            ' Val keeps the leading number of the length: with "ItemCode" and "5", then "Qty" and
            ' "4abc", the result continues as "21/22,ItemCode=5,Qty=4", and a non-numeric length
            ' gives 0.
            s = s & "," & fields(i).Text & "=" & Val(fields(i + 1).Text)
        Next
        Return s
    End Function

    ''' <summary>The QR code pattern: the QR check digit, then the barcode pattern of the QR fields.</summary>
    Private Function GETtxtBarcodeStringQR() As String
        ' For check digit "QR" and the example fields above the result is
        ' "QR,21/22,ItemCode=5,Qty=4".
        Return Trim(txtQRCodeCheckDigit.Text) & "," & BarcodePattern(txtQtyFieldIdentificationValueQR.Text, txtWeightfiealdIdentificationQR.Text,
            cmbSecondfeildnameandlengthQR, txtSecondFeidlenghtQR, cmbthirdfeildnameandlenghthQR, txtthirdfeildlenghQR,
            cmbfourthfeildvalueandlengthQR, txtfourthfeildlengthQR, cmbSixthfeildvalueandlengthQR, txtSixthfeildlengthQR)
    End Function

    ''' <summary>
    ''' Every edit of a barcode field, or a change of the switch's text, rebuilds the pattern box,
    ''' so what is saved as BCString is the pattern of the fields on screen.
    ''' </summary>
    Private Sub BarcodeFields_TextChanged(sender As Object, e As EventArgs) Handles txtBDevicemodelNo.TextChanged, txtQtyFieldIdentificationValue.TextChanged, txtWeightfiealdIdentification.TextChanged,
            cmbSecondfeildnameandlength.TextChanged, txtSecondFeidlenght.TextChanged, cmbthirdfeildnameandlenghth.TextChanged, txtthirdfeildlengh.TextChanged,
            cmbfourthfeildvalueandlength.TextChanged, txtfourthfeildlength.TextChanged, cmbSixthfeildvalueandlength.TextChanged, txtSixthfeildlength.TextChanged,
            tgsBarcodeScaning.TextChanged
        txtBarcodeString.Text = BarcodePattern(txtQtyFieldIdentificationValue.Text, txtWeightfiealdIdentification.Text,
            cmbSecondfeildnameandlength, txtSecondFeidlenght, cmbthirdfeildnameandlenghth, txtthirdfeildlengh,
            cmbfourthfeildvalueandlength, txtfourthfeildlength, cmbSixthfeildvalueandlength, txtSixthfeildlength)
    End Sub

#Region "Saving"

    ''' <summary>The computer the settings are kept for (none for All Computers) and its row, 0 when it has none.</summary>
    Private Function FindConfig() As Integer
        ' Sets the shared StrComputerName as well as returning the row, so SaveConfig writes under
        ' the same name it looked up; All Computers is kept under an empty name.
        StrComputerName = IIf(Val(lblComputer.Tag) = 0, lblComputer.Text, "")
        Dim rsID As New sqlControl
        rsID.AddParam("@VchTypeID", VchTyeId)
        rsID.AddParam("@ComputerName", StrComputerName)
        rsID.Open("select TerminalConfigID from tblDeviceConfig where vchtypeID=@VchTypeID and ComputerName=@ComputerName")
        ' A missing row gives 0, which SaveConfig reads as "insert"; a row's ID is assumed to be
        ' non-zero.
        Return IIf(rsID.eof, 0, Val(rsID("TerminalConfigID") & ""))
    End Function

    ''' <summary>Writes the columns given into this computer's row of the voucher type, adding the row when it has none.</summary>
    Private Sub SaveConfig(ByVal values As Dictionary(Of String, Object))
        ' Looked up at each save, so a row created by an earlier save on another page is updated
        ' instead of duplicated.
        TerminalConfigID = FindConfig()
        Dim rsSave As New sqlControl
        For Each kv In values
            ' Each key is both a column name and its parameter name, so keys must be real column
            ' names; only the values are passed as parameters.
            rsSave.AddParam("@" & kv.Key, kv.Value)
        Next
        rsSave.AddParam("@VchTypeID", VchTyeId)
        rsSave.AddParam("@ComputerName", StrComputerName)
        If TerminalConfigID = 0 Then
            ' For keys blnWM and WMPort this builds "insert into tblDeviceConfig
            ' (vchtypeID,ComputerName,blnWM,WMPort) values
            ' (@VchTypeID,@ComputerName,@blnWM,@WMPort)".
            rsSave.Execute("insert into tblDeviceConfig (vchtypeID,ComputerName," & String.Join(",", values.Keys) & ") values (@VchTypeID,@ComputerName,@" & String.Join(",@", values.Keys) & ")")
        Else
            rsSave.AddParam("@TerminalConfigID", TerminalConfigID)
            ' For the same keys this builds "update tblDeviceConfig set
            ' blnWM=@blnWM,WMPort=@WMPort where TerminalConfigID=@TerminalConfigID"; columns not
            ' listed, such as the other devices' settings in the same row, keep their values.
            rsSave.Execute("update tblDeviceConfig set " & String.Join(",", values.Keys.Select(Function(k) k & "=@" & k)) & " where TerminalConfigID=@TerminalConfigID")
        End If
        ' A RecordCount of zero after the statement counts as failure; the caller's Catch shows
        ' the message and the window stays open.
        If rsSave.RecordCount = 0 Then Throw New Exception("Unable to update to  Database tables" & rsSave.Exception)
    End Sub

    Private Sub BtnSaveWMWBarCode_Click(sender As Object, e As EventArgs) Handles BtnSaveWMWBarCode.Click
        Try
            ' The model number is required only while scanning is switched on; a switched-off
            ' device may be saved with empty fields.
            If tgsBarcodeScaning.Checked And Trim(txtBDevicemodelNo.Text) = "" Then
                MessageBox.Show("Enter Device Model No")
                txtBDevicemodelNo.Focus()
                Exit Sub
            End If
            ' Lengths and the conversion factor are stored as numbers through Val, and the pattern
            ' is stored empty while scanning is off.
            SaveConfig(New Dictionary(Of String, Object) From {
                {"BlnBarcode", IIf(tgsBarcodeScaning.Checked, 1, 0)}, {"BDeviceModelNo", Trim(txtBDevicemodelNo.Text)},
                {"BCQtyFieldVal", Trim(txtQtyFieldIdentificationValue.Text)}, {"BCWeightFieldVal", Trim(txtWeightfiealdIdentification.Text)},
                {"SecondFieldVal", cmbSecondfeildnameandlength.Text}, {"SecondFieldLen", Val(txtSecondFeidlenght.Text)},
                {"ThirdFieldVal", cmbthirdfeildnameandlenghth.Text}, {"ThirdFieldLen", Val(txtthirdfeildlengh.Text)},
                {"FourthFieldVal", cmbfourthfeildvalueandlength.Text}, {"FourthFieldLen", Val(txtfourthfeildlength.Text)},
                {"SixthFieldVal", cmbSixthfeildvalueandlength.Text}, {"SixthFieldLen", Val(txtSixthfeildlength.Text)},
                {"ConversionFactor", Val(txtconversionfactor.Text)}, {"QueryForCSV", txtQuery.Text},
                {"BCString", IIf(tgsBarcodeScaning.Checked, txtBarcodeString.Text, "")}})
            ' The window closes only after a successful save; a failure jumps to the Catch and
            ' leaves it open.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        Try
            ' A port is required only when the weighing machine is switched on.
            If tgsWM.Checked And cmbPort.Text = "" Then
                MessageBox.Show("Select the port of the weighing machine")
                cmbPort.Focus()
                Exit Sub
            End If
            ' The serial settings are stored as the text shown in their boxes, without checking
            ' them against the port.
            SaveConfig(New Dictionary(Of String, Object) From {
                {"blnWM", IIf(tgsWM.Checked, 1, 0)}, {"WMPort", cmbPort.Text}, {"WMBPS", cmbBitsPersecond.Text},
                {"WMDataBits", cmbdatabits.Text}, {"WMParity", cmbparity.Text}, {"WMStopBits", cmbstopbits.Text}, {"WMFlowControl", cmbflowcontrol.Text}})
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub BtnPoleSave_Click(sender As Object, e As EventArgs) Handles BtnPoleSave.Click
        Try
            ' A port is required only when the pole display is switched on.
            If tgsPoledisplay.Checked And cmbPolePort.Text = "" Then
                MessageBox.Show("Select the port of the pole display")
                cmbPolePort.Focus()
                Exit Sub
            End If
            ' Unlike the barcode lengths, the line count and character width are stored as the
            ' text typed, not through Val.
            SaveConfig(New Dictionary(Of String, Object) From {
                {"blnPoleDisplay", IIf(tgsPoledisplay.Checked, 1, 0)}, {"PolePort", cmbPolePort.Text}, {"PoleBPS", cmbPoleBitsPerSecond.Text},
                {"PoleDataBits", cmbPoleDataBits.Text}, {"PoleParity", cmbPoleParity.Text}, {"PoleStopBits", cmbPoleStopBits.Text},
                {"PoleFlowControl", cmbPoleFlowControl.Text}, {"PoleDisplayLines", txtPoleDisplayLines.Text},
                {"PoleCharacterWidth", TxtCharacterWidth.Text}, {"PoleTestMessage", TxtTestMessage.Text}})
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnLED8Save_Click(sender As Object, e As EventArgs) Handles btnLED8Save.Click
        Try
            ' A port is required only when the LED8 display is switched on.
            If tgsLED8Display.Checked And cmbLED8Port.Text = "" Then
                MessageBox.Show("Select the port of the LED8 display")
                cmbLED8Port.Focus()
                Exit Sub
            End If
            ' Writes only the LED8 columns, so saving this page leaves the other devices' settings
            ' in the row untouched.
            SaveConfig(New Dictionary(Of String, Object) From {
                {"blnled8", IIf(tgsLED8Display.Checked, 1, 0)}, {"LED8PORT", cmbLED8Port.Text}, {"LED8BPS", cmbLED8BitsPerSecond.Text},
                {"LED8databits", cmbLED8DataBits.Text}, {"LED8Parity", cmbLED8Parity.Text}, {"LED8StopBits", cmbLED8StopBits.Text},
                {"LED8FlowControl", cmbLED8FlowControl.Text}})
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' These buttons close the window without saving, discarding any edits on the page.
    ''' </summary>
    Private Sub CloseButtons_Click(sender As Object, e As EventArgs) Handles btnCloseWMWBarCode.Click, Button2.Click, Button4.Click
        Me.Close()
    End Sub

#End Region

End Class
