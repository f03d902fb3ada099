' The first part of frmDeviceIntegration's designer code: it creates the form's controls, lays out
' the weighing-machine barcode page (TabPage1) and calls the parts 2 to 4 that hold the rest.
Partial Class frmDeviceIntegration
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        rs = New sqlControl
        Q = New Queue(Of String)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tbccontrol = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblQtyfiledIdentificationValue = New DCSCustomControls.LabelDCS()
        Me.lblweightfeildIdentification = New DCSCustomControls.LabelDCS()
        Me.lblsecondfeildnameandlength = New DCSCustomControls.LabelDCS()
        Me.lblthirdfeildnameandlenth = New DCSCustomControls.LabelDCS()
        Me.lblfourthfieldnameandlength = New DCSCustomControls.LabelDCS()
        Me.cmbSecondfeildnameandlength = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.cmbthirdfeildnameandlenghth = New DCSCustomControls.ComboBoxDCS()
        Me.cmbfourthfeildvalueandlength = New DCSCustomControls.ComboBoxDCS()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.lblfieldName = New DCSCustomControls.LabelDCS()
        Me.lblLength = New DCSCustomControls.LabelDCS()
        Me.lblconversionfactor = New DCSCustomControls.LabelDCS()
        Me.lblqueryforcsv = New DCSCustomControls.LabelDCS()
        Me.lblDevicemodelno1 = New DCSCustomControls.LabelDCS()
        Me.txtBDevicemodelNo = New DCSCustomControls.TextBoxDCS()
        Me.txtBarcodeString = New DCSCustomControls.TextBoxDCS()
        Me.BtnSaveWMWBarCode = New System.Windows.Forms.Button()
        Me.btnCloseWMWBarCode = New System.Windows.Forms.Button()
        Me.tgsBarcodeScaning = New JCS.ToggleSwitch()
        Me.lblSelectWeighingmachineenable = New DCSCustomControls.LabelDCS()
        Me.lblBitsPerSecond = New DCSCustomControls.LabelDCS()
        Me.lblDataBits = New DCSCustomControls.LabelDCS()
        Me.lblParity = New DCSCustomControls.LabelDCS()
        Me.lblStopBits = New DCSCustomControls.LabelDCS()
        Me.cmbBitsPersecond = New DCSCustomControls.ComboBoxDCS()
        Me.cmbdatabits = New DCSCustomControls.ComboBoxDCS()
        Me.cmbparity = New DCSCustomControls.ComboBoxDCS()
        Me.cmbstopbits = New DCSCustomControls.ComboBoxDCS()
        Me.lblFlowControl = New System.Windows.Forms.Label()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmbflowcontrol = New DCSCustomControls.ComboBoxDCS()
        Me.tgsWM = New JCS.ToggleSwitch()
        Me.lblPoleBitsPerSecond = New DCSCustomControls.LabelDCS()
        Me.lblPoleDataBits = New DCSCustomControls.LabelDCS()
        Me.lblPoleParity = New DCSCustomControls.LabelDCS()
        Me.lblPoleStopBits = New DCSCustomControls.LabelDCS()
        Me.cmbPoleBitsPerSecond = New DCSCustomControls.ComboBoxDCS()
        Me.cmbPoleDataBits = New DCSCustomControls.ComboBoxDCS()
        Me.cmbPoleParity = New DCSCustomControls.ComboBoxDCS()
        Me.cmbPoleStopBits = New DCSCustomControls.ComboBoxDCS()
        Me.lblPoleFlowControl = New System.Windows.Forms.Label()
        Me.BtnPoleSave = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmbPoleFlowControl = New DCSCustomControls.ComboBoxDCS()
        Me.lblSelectPoledisplay = New DCSCustomControls.LabelDCS()
        Me.tgsPoledisplay = New JCS.ToggleSwitch()
        Me.lblBarcodeScaning = New DCSCustomControls.LabelDCS()
        Me.txtSecondFeidlenght = New DCSCustomControls.TextBoxDCS()
        Me.txtthirdfeildlengh = New DCSCustomControls.TextBoxDCS()
        Me.txtfourthfeildlength = New DCSCustomControls.TextBoxDCS()
        Me.txtQtyFieldIdentificationValue = New DCSCustomControls.TextBoxDCS()
        Me.txtWeightfiealdIdentification = New DCSCustomControls.TextBoxDCS()
        Me.txtconversionfactor = New DCSCustomControls.TextBoxDCS()
        Me.txtQuery = New DCSCustomControls.TextBoxDCS()
        Me.lblPort = New DCSCustomControls.LabelDCS()
        Me.cmbPort = New DCSCustomControls.ComboBoxDCS()
        Me.cmbPolePort = New DCSCustomControls.ComboBoxDCS()
        Me.lblPolePort = New DCSCustomControls.LabelDCS()
        Me.MainTable = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.cmbSixthfeildvalueandlength = New DCSCustomControls.ComboBoxDCS()
        Me.txtSixthfeildlength = New DCSCustomControls.TextBoxDCS()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblInvLength = New DCSCustomControls.LabelDCS()
        Me.lblInvFeildName = New DCSCustomControls.LabelDCS()
        Me.txtInDeviceModelNo = New DCSCustomControls.TextBoxDCS()
        Me.lblInvDeviceModelNo = New DCSCustomControls.LabelDCS()
        Me.lblCheckDigitIdentificationvalue = New DCSCustomControls.LabelDCS()
        Me.lblInvSecondfeildnameandlength = New DCSCustomControls.LabelDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.lblInvthirdfieldnameandlenth = New DCSCustomControls.LabelDCS()
        Me.cmbInvThirdFieldname = New DCSCustomControls.ComboBoxDCS()
        Me.cmbInvSecondfeildname = New DCSCustomControls.ComboBoxDCS()
        Me.txtInvThirdFeildlength = New DCSCustomControls.TextBoxDCS()
        Me.txtInvSecondfeildlength = New DCSCustomControls.TextBoxDCS()
        Me.txtcheckdigitidentificationvalue = New DCSCustomControls.TextBoxDCS()
        Me.txtInvString = New DCSCustomControls.TextBoxDCS()
        Me.tgsInvoiceNoScaning = New JCS.ToggleSwitch()
        Me.lblInvoiceScaning = New DCSCustomControls.LabelDCS()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.BtnSaveInv = New System.Windows.Forms.Button()
        Me.btncloseInvNo = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS1 = New DCSCustomControls.TextBoxDCS()
        Me.txtQtyFieldIdentificationValueQR = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.cmbSecondfeildnameandlengthQR = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS18 = New DCSCustomControls.LabelDCS()
        Me.txtWeightfiealdIdentificationQR = New DCSCustomControls.TextBoxDCS()
        Me.cmbthirdfeildnameandlenghthQR = New DCSCustomControls.ComboBoxDCS()
        Me.cmbfourthfeildvalueandlengthQR = New DCSCustomControls.ComboBoxDCS()
        Me.txtSecondFeidlenghtQR = New DCSCustomControls.TextBoxDCS()
        Me.txtthirdfeildlenghQR = New DCSCustomControls.TextBoxDCS()
        Me.txtfourthfeildlengthQR = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.txtconversionfactorQR = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS21 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.txtDeviceModelNoQR = New DCSCustomControls.TextBoxDCS()
        Me.txtQRcodeString = New DCSCustomControls.TextBoxDCS()
        Me.tgsQRCODEScaning = New JCS.ToggleSwitch()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS24 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS25 = New DCSCustomControls.LabelDCS()
        Me.cmbSixthfeildvalueandlengthQR = New DCSCustomControls.ComboBoxDCS()
        Me.txtSixthfeildlengthQR = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.BtnSaveQRCode = New System.Windows.Forms.Button()
        Me.btnCloseQRCode = New System.Windows.Forms.Button()
        Me.txtQRCodeCheckDigit = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS26 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS27 = New DCSCustomControls.LabelDCS()
        Me.btntestpoledisplay = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.LabelDCS28 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS29 = New DCSCustomControls.LabelDCS()
        Me.TxtCharacterWidth = New DCSCustomControls.TextBoxDCS()
        Me.TxtTestMessage = New DCSCustomControls.TextBoxDCS()
        Me.btnTestWeighingMachine = New System.Windows.Forms.Button()
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.txtReceived = New DCSCustomControls.TextBoxDCS()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS32 = New DCSCustomControls.LabelDCS()
        Me.lstComputerName = New DCSCustomControls.ListBoxDCS()
        Me.lblComputer = New DCSCustomControls.LabelDCS()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPoleDisplayLines = New DCSCustomControls.TextBoxDCS()
        Me.txtInvFirstfeildlength = New DCSCustomControls.TextBoxDCS()
        Me.cmbInvFirstfeildname = New DCSCustomControls.ComboBoxDCS()
        Me.lblInvFirstFeildnameandlength = New DCSCustomControls.LabelDCS()
        Me.lblSampleFormat = New DCSCustomControls.LabelDCS()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS30 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS31 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS33 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS34 = New DCSCustomControls.LabelDCS()
        Me.cmbLED8BitsPerSecond = New DCSCustomControls.ComboBoxDCS()
        Me.cmbLED8DataBits = New DCSCustomControls.ComboBoxDCS()
        Me.cmbLED8Parity = New DCSCustomControls.ComboBoxDCS()
        Me.cmbLED8StopBits = New DCSCustomControls.ComboBoxDCS()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnLED8Save = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmbLED8FlowControl = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS35 = New DCSCustomControls.LabelDCS()
        Me.tgsLED8Display = New JCS.ToggleSwitch()
        Me.cmbLED8Port = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS36 = New DCSCustomControls.LabelDCS()
        Me.btntestLED8display = New System.Windows.Forms.Button()
        Me.tbccontrol.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.MainTable.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        Me.TableLayoutPanelDCS8.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.SuspendLayout()
        Me.Timer1.Interval = 200
        '
        'tbccontrol
        '
        Me.tbccontrol.Controls.Add(Me.TabPage1)
        Me.tbccontrol.Controls.Add(Me.TabPage4)
        Me.tbccontrol.Controls.Add(Me.TabPage5)
        Me.tbccontrol.Controls.Add(Me.TabPage2)
        Me.tbccontrol.Controls.Add(Me.TabPage3)
        Me.tbccontrol.Controls.Add(Me.TabPage6)
        Me.tbccontrol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbccontrol.Name = "tbccontrol"
        Me.tbccontrol.SelectedIndex = 0
        Me.tbccontrol.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MainTable)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Weighing Machine With Barcode"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'MainTable
        '
        Me.MainTable.ColumnCount = 1
        Me.MainTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTable.Controls.Add(Me.TableLayoutPanelDCS1, 0, 0)
        Me.MainTable.Controls.Add(Me.lblqueryforcsv, 0, 1)
        Me.MainTable.Controls.Add(Me.txtQuery, 0, 2)
        Me.MainTable.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.MainTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTable.Name = "MainTable"
        Me.MainTable.RowCount = 4
        Me.MainTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.MainTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.MainTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.MainTable.TabIndex = 0
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 4
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.19355!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.80645!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 213.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tgsBarcodeScaning, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblBarcodeScaning, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtBDevicemodelNo, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblDevicemodelno1, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TextBox5, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TextBox6, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TextBox4, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblfieldName, 2, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblLength, 3, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS7, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblQtyfiledIdentificationValue, 1, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtQtyFieldIdentificationValue, 2, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS8, 0, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblweightfeildIdentification, 1, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtWeightfiealdIdentification, 2, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS9, 0, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblsecondfeildnameandlength, 1, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbSecondfeildnameandlength, 2, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSecondFeidlenght, 3, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS10, 0, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblthirdfeildnameandlenth, 1, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbthirdfeildnameandlenghth, 2, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtthirdfeildlengh, 3, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS11, 0, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblfourthfieldnameandlength, 1, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbfourthfeildvalueandlength, 2, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtfourthfeildlength, 3, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS1, 0, 8)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS2, 1, 8)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbSixthfeildvalueandlength, 2, 8)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSixthfeildlength, 3, 8)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblconversionfactor, 1, 9)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtconversionfactor, 2, 9)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtBarcodeString, 1, 10)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 11
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        For i As Integer = 1 To 10
            Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Next
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.tgsBarcodeScaning, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.txtBDevicemodelNo, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.txtBarcodeString, 3)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        Me.tgsBarcodeScaning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsBarcodeScaning.Name = "tgsBarcodeScaning"
        Me.tgsBarcodeScaning.OffText = "Barcode Scaning Disabled"
        Me.tgsBarcodeScaning.OnText = "Barcode Scaning Enabled"
        Me.tgsBarcodeScaning.TabIndex = 0
        Me.lblBarcodeScaning.AutoSize = True
        Me.lblBarcodeScaning.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBarcodeScaning.Name = "lblBarcodeScaning"
        Me.lblBarcodeScaning.TabIndex = 20
        Me.lblBarcodeScaning.Text = "Barcode Scaning"
        Me.lblBarcodeScaning.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.txtBDevicemodelNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericString
        Me.txtBDevicemodelNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBDevicemodelNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBDevicemodelNo.MaxLength = 50
        Me.txtBDevicemodelNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBDevicemodelNo.Name = "txtBDevicemodelNo"
        Me.txtBDevicemodelNo.TabIndex = 1
        Me.txtBDevicemodelNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        Me.lblDevicemodelno1.AutoSize = True
        Me.lblDevicemodelno1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDevicemodelno1.Name = "lblDevicemodelno1"
        Me.lblDevicemodelno1.TabIndex = 21
        Me.lblDevicemodelno1.Text = "Device Model No"
        Me.lblDevicemodelno1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Visible = False
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Visible = False
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Visible = False
        Me.lblfieldName.AutoSize = True
        Me.lblfieldName.BackColor = System.Drawing.Color.DimGray
        Me.lblfieldName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblfieldName.ForeColor = System.Drawing.Color.White
        Me.lblfieldName.Name = "lblfieldName"
        Me.lblfieldName.TabIndex = 200
        Me.lblfieldName.Text = "Field Name"
        Me.lblfieldName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLength.AutoSize = True
        Me.lblLength.BackColor = System.Drawing.Color.DimGray
        Me.lblLength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLength.ForeColor = System.Drawing.Color.White
        Me.lblLength.Name = "lblLength"
        Me.lblLength.TabIndex = 201
        Me.lblLength.Text = "Length"
        Me.lblLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.TabIndex = 210
        Me.LabelDCS7.Text = "1"
        Me.lblQtyfiledIdentificationValue.AutoSize = True
        Me.lblQtyfiledIdentificationValue.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblQtyfiledIdentificationValue.Name = "lblQtyfiledIdentificationValue"
        Me.lblQtyfiledIdentificationValue.TabIndex = 22
        Me.lblQtyfiledIdentificationValue.Text = "QtyField Identification Value"
        Me.lblQtyfiledIdentificationValue.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.txtQtyFieldIdentificationValue.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.RateDecimals
        Me.txtQtyFieldIdentificationValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQtyFieldIdentificationValue.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQtyFieldIdentificationValue.MaxLength = 10
        Me.txtQtyFieldIdentificationValue.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQtyFieldIdentificationValue.Name = "txtQtyFieldIdentificationValue"
        Me.txtQtyFieldIdentificationValue.TabIndex = 2
        Me.txtQtyFieldIdentificationValue.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.TabIndex = 211
        Me.LabelDCS8.Text = "2"
        Me.lblweightfeildIdentification.AutoSize = True
        Me.lblweightfeildIdentification.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblweightfeildIdentification.Name = "lblweightfeildIdentification"
        Me.lblweightfeildIdentification.TabIndex = 23
        Me.lblweightfeildIdentification.Text = "Weight Field Identification Value"
        Me.lblweightfeildIdentification.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.txtWeightfiealdIdentification.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.RateDecimals
        Me.txtWeightfiealdIdentification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWeightfiealdIdentification.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtWeightfiealdIdentification.MaxLength = 10
        Me.txtWeightfiealdIdentification.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtWeightfiealdIdentification.Name = "txtWeightfiealdIdentification"
        Me.txtWeightfiealdIdentification.TabIndex = 3
        Me.txtWeightfiealdIdentification.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.TabIndex = 212
        Me.LabelDCS9.Text = "3"
        Me.lblsecondfeildnameandlength.AutoSize = True
        Me.lblsecondfeildnameandlength.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblsecondfeildnameandlength.Name = "lblsecondfeildnameandlength"
        Me.lblsecondfeildnameandlength.TabIndex = 24
        Me.lblsecondfeildnameandlength.Text = "Second Field Name && Length"
        Me.lblsecondfeildnameandlength.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmbSecondfeildnameandlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSecondfeildnameandlength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSecondfeildnameandlength.FormattingEnabled = True
        Me.cmbSecondfeildnameandlength.Items.AddRange(New Object() {"Batch", "Weight", "Rate", "RateDecimal", "<NONE>"})
        Me.cmbSecondfeildnameandlength.Name = "cmbSecondfeildnameandlength"
        Me.cmbSecondfeildnameandlength.TabIndex = 4
        Me.txtSecondFeidlenght.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtSecondFeidlenght.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSecondFeidlenght.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSecondFeidlenght.MaxLength = 5
        Me.txtSecondFeidlenght.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSecondFeidlenght.Name = "txtSecondFeidlenght"
        Me.txtSecondFeidlenght.TabIndex = 5
        Me.txtSecondFeidlenght.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.TabIndex = 213
        Me.LabelDCS10.Text = "4"
        Me.lblthirdfeildnameandlenth.AutoSize = True
        Me.lblthirdfeildnameandlenth.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblthirdfeildnameandlenth.Name = "lblthirdfeildnameandlenth"
        Me.lblthirdfeildnameandlenth.TabIndex = 25
        Me.lblthirdfeildnameandlenth.Text = "Third Field Name && Length"
        Me.lblthirdfeildnameandlenth.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmbthirdfeildnameandlenghth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbthirdfeildnameandlenghth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbthirdfeildnameandlenghth.FormattingEnabled = True
        Me.cmbthirdfeildnameandlenghth.Items.AddRange(New Object() {"Batch", "Weight", "Rate", "RateDecimal", "<NONE>"})
        Me.cmbthirdfeildnameandlenghth.Name = "cmbthirdfeildnameandlenghth"
        Me.cmbthirdfeildnameandlenghth.TabIndex = 6
        Me.txtthirdfeildlengh.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtthirdfeildlengh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtthirdfeildlengh.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtthirdfeildlengh.MaxLength = 5
        Me.txtthirdfeildlengh.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtthirdfeildlengh.Name = "txtthirdfeildlengh"
        Me.txtthirdfeildlengh.TabIndex = 7
        Me.txtthirdfeildlengh.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.TabIndex = 214
        Me.LabelDCS11.Text = "5"
        Me.lblfourthfieldnameandlength.AutoSize = True
        Me.lblfourthfieldnameandlength.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblfourthfieldnameandlength.Name = "lblfourthfieldnameandlength"
        Me.lblfourthfieldnameandlength.TabIndex = 26
        Me.lblfourthfieldnameandlength.Text = "Fourth Field Name && Length"
        Me.lblfourthfieldnameandlength.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmbfourthfeildvalueandlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbfourthfeildvalueandlength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfourthfeildvalueandlength.FormattingEnabled = True
        Me.cmbfourthfeildvalueandlength.Items.AddRange(New Object() {"Batch", "Weight", "Rate", "RateDecimal", "<NONE>"})
        Me.cmbfourthfeildvalueandlength.Name = "cmbfourthfeildvalueandlength"
        Me.cmbfourthfeildvalueandlength.TabIndex = 8
        Me.txtfourthfeildlength.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtfourthfeildlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtfourthfeildlength.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtfourthfeildlength.MaxLength = 5
        Me.txtfourthfeildlength.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtfourthfeildlength.Name = "txtfourthfeildlength"
        Me.txtfourthfeildlength.TabIndex = 9
        Me.txtfourthfeildlength.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.lblconversionfactor.AutoSize = True
        Me.lblconversionfactor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblconversionfactor.Name = "lblconversionfactor"
        Me.lblconversionfactor.TabIndex = 27
        Me.lblconversionfactor.Text = "Conversion Factor"
        Me.lblconversionfactor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.txtconversionfactor.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.RateDecimals
        Me.txtconversionfactor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtconversionfactor.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtconversionfactor.MaxLength = 10
        Me.txtconversionfactor.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtconversionfactor.Name = "txtconversionfactor"
        Me.txtconversionfactor.TabIndex = 12
        Me.txtconversionfactor.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        Me.txtBarcodeString.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericString
        Me.txtBarcodeString.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBarcodeString.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBarcodeString.MaxLength = 200
        Me.txtBarcodeString.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBarcodeString.Name = "txtBarcodeString"
        Me.txtBarcodeString.TabIndex = 13
        Me.txtBarcodeString.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        Me.txtBarcodeString.ReadOnly = True
        Me.txtQuery.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtQuery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQuery.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQuery.MaxLength = 200
        Me.txtQuery.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.TabIndex = 14
        Me.txtQuery.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.txtQuery.Visible = False
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
