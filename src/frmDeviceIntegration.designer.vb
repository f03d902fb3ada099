Partial Class frmDeviceIntegration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceIntegration))
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 258)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(23, 23)
        Me.LabelDCS1.TabIndex = 222
        Me.LabelDCS1.Text = "6"
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(32, 258)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(309, 23)
        Me.LabelDCS2.TabIndex = 223
        Me.LabelDCS2.Text = "Sixth Field Name && Length"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmbSixthfeildvalueandlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSixthfeildvalueandlength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSixthfeildvalueandlength.FocusBackColor = System.Drawing.Color.White
        Me.cmbSixthfeildvalueandlength.FocusForeColor = System.Drawing.Color.Black
        Me.cmbSixthfeildvalueandlength.FormattingEnabled = True
        Me.cmbSixthfeildvalueandlength.Items.AddRange(New Object() {"Batch", "Weight", "Rate", "RateDecimal", "<NONE>"})
        Me.cmbSixthfeildvalueandlength.Location = New System.Drawing.Point(347, 253)
        Me.cmbSixthfeildvalueandlength.Name = "cmbSixthfeildvalueandlength"
        Me.cmbSixthfeildvalueandlength.Size = New System.Drawing.Size(169, 29)
        Me.cmbSixthfeildvalueandlength.StrictItemSelect = False
        Me.cmbSixthfeildvalueandlength.SuppressNavigation = False
        Me.cmbSixthfeildvalueandlength.TabIndex = 10
        Me.txtSixthfeildlength.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtSixthfeildlength.DecimalPlaces = 0
        Me.txtSixthfeildlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSixthfeildlength.FocusBackColor = System.Drawing.Color.White
        Me.txtSixthfeildlength.FocusForeColor = System.Drawing.Color.Black
        Me.txtSixthfeildlength.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSixthfeildlength.ForeColor = System.Drawing.Color.Silver
        Me.txtSixthfeildlength.InlineText = Nothing
        Me.txtSixthfeildlength.IsNegativeAllowed = False
        Me.txtSixthfeildlength.Location = New System.Drawing.Point(522, 253)
        Me.txtSixthfeildlength.MaxLength = 5
        Me.txtSixthfeildlength.MaxLines = 0.0R
        Me.txtSixthfeildlength.MaxValue = 0.0R
        Me.txtSixthfeildlength.MinValue = 0.0R
        Me.txtSixthfeildlength.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSixthfeildlength.Name = "txtSixthfeildlength"
        Me.txtSixthfeildlength.ShowSearchButton = False
        Me.txtSixthfeildlength.Size = New System.Drawing.Size(208, 30)
        Me.txtSixthfeildlength.SuppressNavigation = False
        Me.txtSixthfeildlength.TabIndex = 11
        Me.txtSixthfeildlength.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.lblqueryforcsv.AutoSize = True
        Me.lblqueryforcsv.DisableRightButtonSwap = False
        Me.lblqueryforcsv.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblqueryforcsv.Location = New System.Drawing.Point(5, 355)
        Me.lblqueryforcsv.Name = "lblqueryforcsv"
        Me.lblqueryforcsv.SecondaryText = Nothing
        Me.lblqueryforcsv.Size = New System.Drawing.Size(733, 19)
        Me.lblqueryforcsv.TabIndex = 3
        Me.lblqueryforcsv.Text = "Query for CSV file creation"
        Me.lblqueryforcsv.Visible = False
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnSaveWMWBarCode, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCloseWMWBarCode, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 379)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(368, 45)
        Me.TableLayoutPanel1.TabIndex = 4
        Me.BtnSaveWMWBarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSaveWMWBarCode.FlatAppearance.BorderSize = 0
        Me.BtnSaveWMWBarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSaveWMWBarCode.Image = Global.InventoryBiz.My.Resources.Resources.save211
        Me.BtnSaveWMWBarCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaveWMWBarCode.Location = New System.Drawing.Point(3, 3)
        Me.BtnSaveWMWBarCode.Name = "BtnSaveWMWBarCode"
        Me.BtnSaveWMWBarCode.Size = New System.Drawing.Size(178, 39)
        Me.BtnSaveWMWBarCode.TabIndex = 22
        Me.BtnSaveWMWBarCode.Text = "Save"
        Me.BtnSaveWMWBarCode.UseVisualStyleBackColor = True
        Me.btnCloseWMWBarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseWMWBarCode.FlatAppearance.BorderSize = 0
        Me.btnCloseWMWBarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseWMWBarCode.Image = Global.InventoryBiz.My.Resources.Resources.close21
        Me.btnCloseWMWBarCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseWMWBarCode.Location = New System.Drawing.Point(187, 3)
        Me.btnCloseWMWBarCode.Name = "btnCloseWMWBarCode"
        Me.btnCloseWMWBarCode.Size = New System.Drawing.Size(178, 39)
        Me.btnCloseWMWBarCode.TabIndex = 23
        Me.btnCloseWMWBarCode.Text = "Close"
        Me.btnCloseWMWBarCode.UseVisualStyleBackColor = True
        Me.TabPage4.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 30)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(749, 437)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Weiging Machine (SQL Injection)"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TableLayoutPanelDCS2.ColumnCount = 3
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.95307!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.04693!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 274.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblSampleFormat, 0, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtInvFirstfeildlength, 2, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbInvFirstfeildname, 1, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblInvFirstFeildnameandlength, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS3, 0, 10)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblInvLength, 2, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblInvFeildName, 1, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtInDeviceModelNo, 1, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblInvDeviceModelNo, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblCheckDigitIdentificationvalue, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblInvSecondfeildnameandlength, 0, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS15, 0, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblInvthirdfieldnameandlenth, 0, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbInvThirdFieldname, 1, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbInvSecondfeildname, 1, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtInvThirdFeildlength, 2, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtInvSecondfeildlength, 2, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtcheckdigitidentificationvalue, 1, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.tgsInvoiceNoScaning, 1, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblInvoiceScaning, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtInvString, 1, 7)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 11
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.140226!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.904186!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.909896!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.407408!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.370555!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.600885!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.370555!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.03299!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.13451!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.1288!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(743, 431)
        Me.TableLayoutPanelDCS2.TabIndex = 23
        Me.lblSampleFormat.AutoSize = True
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblSampleFormat, 2)
        Me.lblSampleFormat.DisableRightButtonSwap = False
        Me.lblSampleFormat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSampleFormat.Location = New System.Drawing.Point(3, 221)
        Me.lblSampleFormat.Name = "lblSampleFormat"
        Me.lblSampleFormat.SecondaryText = Nothing
        Me.lblSampleFormat.Size = New System.Drawing.Size(462, 23)
        Me.lblSampleFormat.TabIndex = 284
        Me.lblSampleFormat.Text = "Sample Format (##=2,DeviceNo=2,BillNo=4,Date=6)"
        Me.lblSampleFormat.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.txtInvFirstfeildlength.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtInvFirstfeildlength.DecimalPlaces = 0
        Me.txtInvFirstfeildlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInvFirstfeildlength.FocusBackColor = System.Drawing.Color.White
        Me.txtInvFirstfeildlength.FocusForeColor = System.Drawing.Color.Black
        Me.txtInvFirstfeildlength.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtInvFirstfeildlength.ForeColor = System.Drawing.Color.Silver
        Me.txtInvFirstfeildlength.InlineText = Nothing
        Me.txtInvFirstfeildlength.IsNegativeAllowed = False
        Me.txtInvFirstfeildlength.Location = New System.Drawing.Point(471, 130)
        Me.txtInvFirstfeildlength.MaxLength = 5
        Me.txtInvFirstfeildlength.MaxLines = 0.0R
        Me.txtInvFirstfeildlength.MaxValue = 0.0R
        Me.txtInvFirstfeildlength.MinValue = 0.0R
        Me.txtInvFirstfeildlength.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInvFirstfeildlength.Name = "txtInvFirstfeildlength"
        Me.txtInvFirstfeildlength.ShowSearchButton = False
        Me.txtInvFirstfeildlength.Size = New System.Drawing.Size(269, 30)
        Me.txtInvFirstfeildlength.SuppressNavigation = False
        Me.txtInvFirstfeildlength.TabIndex = 19
        Me.txtInvFirstfeildlength.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.cmbInvFirstfeildname.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbInvFirstfeildname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInvFirstfeildname.FocusBackColor = System.Drawing.Color.White
        Me.cmbInvFirstfeildname.FocusForeColor = System.Drawing.Color.Black
        Me.cmbInvFirstfeildname.FormattingEnabled = True
        Me.cmbInvFirstfeildname.Items.AddRange(New Object() {"DeviceNo", "BillNo", "Date"})
        Me.cmbInvFirstfeildname.Location = New System.Drawing.Point(326, 130)
        Me.cmbInvFirstfeildname.Name = "cmbInvFirstfeildname"
        Me.cmbInvFirstfeildname.Size = New System.Drawing.Size(139, 29)
        Me.cmbInvFirstfeildname.StrictItemSelect = False
        Me.cmbInvFirstfeildname.SuppressNavigation = False
        Me.cmbInvFirstfeildname.TabIndex = 18
        Me.lblInvFirstFeildnameandlength.AutoSize = True
        Me.lblInvFirstFeildnameandlength.DisableRightButtonSwap = False
        Me.lblInvFirstFeildnameandlength.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInvFirstFeildnameandlength.Location = New System.Drawing.Point(3, 133)
        Me.lblInvFirstFeildnameandlength.Name = "lblInvFirstFeildnameandlength"
        Me.lblInvFirstFeildnameandlength.SecondaryText = Nothing
        Me.lblInvFirstFeildnameandlength.Size = New System.Drawing.Size(317, 23)
        Me.lblInvFirstFeildnameandlength.TabIndex = 283
        Me.lblInvFirstFeildnameandlength.Text = "First Field Name && Length"
        Me.lblInvFirstFeildnameandlength.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.TableLayoutPanelDCS3.ColumnCount = 2
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.BtnSaveInv, 0, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.btncloseInvNo, 1, 0)
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(3, 378)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 1
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(317, 50)
        Me.TableLayoutPanelDCS3.TabIndex = 282
        Me.BtnSaveInv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSaveInv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSaveInv.Image = CType(resources.GetObject("BtnSaveInv.Image"), System.Drawing.Image)
        Me.BtnSaveInv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaveInv.Location = New System.Drawing.Point(3, 3)
        Me.BtnSaveInv.Name = "BtnSaveInv"
        Me.BtnSaveInv.Size = New System.Drawing.Size(152, 44)
        Me.BtnSaveInv.TabIndex = 24
        Me.BtnSaveInv.Text = "Save"
        Me.BtnSaveInv.UseVisualStyleBackColor = True
        Me.btncloseInvNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btncloseInvNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncloseInvNo.Image = CType(resources.GetObject("btncloseInvNo.Image"), System.Drawing.Image)
        Me.btncloseInvNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncloseInvNo.Location = New System.Drawing.Point(161, 3)
        Me.btncloseInvNo.Name = "btncloseInvNo"
        Me.btncloseInvNo.Size = New System.Drawing.Size(153, 44)
        Me.btncloseInvNo.TabIndex = 24
        Me.btncloseInvNo.Text = "Close"
        Me.btncloseInvNo.UseVisualStyleBackColor = True
        Me.lblInvLength.AutoSize = True
        Me.lblInvLength.BackColor = System.Drawing.Color.DimGray
        Me.lblInvLength.DisableRightButtonSwap = False
        Me.lblInvLength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInvLength.ForeColor = System.Drawing.Color.White
        Me.lblInvLength.Location = New System.Drawing.Point(471, 61)
        Me.lblInvLength.Name = "lblInvLength"
        Me.lblInvLength.SecondaryText = Nothing
        Me.lblInvLength.Size = New System.Drawing.Size(269, 39)
        Me.lblInvLength.TabIndex = 281
        Me.lblInvLength.Text = "Length"
        Me.lblInvLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInvFeildName.AutoSize = True
        Me.lblInvFeildName.BackColor = System.Drawing.Color.DimGray
        Me.lblInvFeildName.DisableRightButtonSwap = False
        Me.lblInvFeildName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInvFeildName.ForeColor = System.Drawing.Color.White
        Me.lblInvFeildName.Location = New System.Drawing.Point(326, 61)
        Me.lblInvFeildName.Name = "lblInvFeildName"
        Me.lblInvFeildName.SecondaryText = Nothing
        Me.lblInvFeildName.Size = New System.Drawing.Size(139, 39)
        Me.lblInvFeildName.TabIndex = 271
        Me.lblInvFeildName.Text = "Field Name"
        Me.lblInvFeildName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtInDeviceModelNo, 2)
        Me.txtInDeviceModelNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtInDeviceModelNo.DecimalPlaces = 0
        Me.txtInDeviceModelNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInDeviceModelNo.FocusBackColor = System.Drawing.Color.White
        Me.txtInDeviceModelNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtInDeviceModelNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtInDeviceModelNo.ForeColor = System.Drawing.Color.Silver
        Me.txtInDeviceModelNo.InlineText = Nothing
        Me.txtInDeviceModelNo.IsNegativeAllowed = False
        Me.txtInDeviceModelNo.Location = New System.Drawing.Point(326, 36)
        Me.txtInDeviceModelNo.MaxLength = 50
        Me.txtInDeviceModelNo.MaxLines = 0.0R
        Me.txtInDeviceModelNo.MaxValue = 0.0R
        Me.txtInDeviceModelNo.MinValue = 0.0R
        Me.txtInDeviceModelNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInDeviceModelNo.Name = "txtInDeviceModelNo"
        Me.txtInDeviceModelNo.ShowSearchButton = False
        Me.txtInDeviceModelNo.Size = New System.Drawing.Size(414, 30)
        Me.txtInDeviceModelNo.SuppressNavigation = False
        Me.txtInDeviceModelNo.TabIndex = 16
        Me.txtInDeviceModelNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.lblInvDeviceModelNo.AutoSize = True
        Me.lblInvDeviceModelNo.DisableRightButtonSwap = False
        Me.lblInvDeviceModelNo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInvDeviceModelNo.Location = New System.Drawing.Point(3, 38)
        Me.lblInvDeviceModelNo.Name = "lblInvDeviceModelNo"
        Me.lblInvDeviceModelNo.SecondaryText = Nothing
        Me.lblInvDeviceModelNo.Size = New System.Drawing.Size(317, 23)
        Me.lblInvDeviceModelNo.TabIndex = 24
        Me.lblInvDeviceModelNo.Text = "Device Model No"
        Me.lblInvDeviceModelNo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCheckDigitIdentificationvalue.AutoSize = True
        Me.lblCheckDigitIdentificationvalue.DisableRightButtonSwap = False
        Me.lblCheckDigitIdentificationvalue.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCheckDigitIdentificationvalue.Location = New System.Drawing.Point(3, 104)
        Me.lblCheckDigitIdentificationvalue.Name = "lblCheckDigitIdentificationvalue"
        Me.lblCheckDigitIdentificationvalue.SecondaryText = Nothing
        Me.lblCheckDigitIdentificationvalue.Size = New System.Drawing.Size(317, 23)
        Me.lblCheckDigitIdentificationvalue.TabIndex = 1
        Me.lblCheckDigitIdentificationvalue.Text = "Check Digit(IDentificationValue)"
        Me.lblCheckDigitIdentificationvalue.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblInvSecondfeildnameandlength.AutoSize = True
        Me.lblInvSecondfeildnameandlength.DisableRightButtonSwap = False
        Me.lblInvSecondfeildnameandlength.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInvSecondfeildnameandlength.Location = New System.Drawing.Point(3, 162)
        Me.lblInvSecondfeildnameandlength.Name = "lblInvSecondfeildnameandlength"
        Me.lblInvSecondfeildnameandlength.SecondaryText = Nothing
        Me.lblInvSecondfeildnameandlength.Size = New System.Drawing.Size(317, 23)
        Me.lblInvSecondfeildnameandlength.TabIndex = 3
        Me.lblInvSecondfeildnameandlength.Text = "Second Field Name && Length"
        Me.lblInvSecondfeildnameandlength.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.LabelDCS15.AutoSize = True
        Me.LabelDCS15.DisableRightButtonSwap = False
        Me.LabelDCS15.Location = New System.Drawing.Point(471, 215)
        Me.LabelDCS15.Name = "LabelDCS15"
        Me.LabelDCS15.SecondaryText = Nothing
        Me.LabelDCS15.Size = New System.Drawing.Size(0, 23)
        Me.LabelDCS15.TabIndex = 2
        Me.lblInvthirdfieldnameandlenth.AutoSize = True
        Me.lblInvthirdfieldnameandlenth.DisableRightButtonSwap = False
        Me.lblInvthirdfieldnameandlenth.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInvthirdfieldnameandlenth.Location = New System.Drawing.Point(3, 192)
        Me.lblInvthirdfieldnameandlenth.Name = "lblInvthirdfieldnameandlenth"
        Me.lblInvthirdfieldnameandlenth.SecondaryText = Nothing
        Me.lblInvthirdfieldnameandlenth.Size = New System.Drawing.Size(317, 23)
        Me.lblInvthirdfieldnameandlenth.TabIndex = 4
        Me.lblInvthirdfieldnameandlenth.Text = "Third Field Name && Length"
        Me.lblInvthirdfieldnameandlenth.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmbInvThirdFieldname.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbInvThirdFieldname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInvThirdFieldname.FocusBackColor = System.Drawing.Color.White
        Me.cmbInvThirdFieldname.FocusForeColor = System.Drawing.Color.Black
        Me.cmbInvThirdFieldname.FormattingEnabled = True
        Me.cmbInvThirdFieldname.Items.AddRange(New Object() {"DeviceNo", "BillNo", "Date"})
        Me.cmbInvThirdFieldname.Location = New System.Drawing.Point(326, 188)
        Me.cmbInvThirdFieldname.Name = "cmbInvThirdFieldname"
        Me.cmbInvThirdFieldname.Size = New System.Drawing.Size(139, 29)
        Me.cmbInvThirdFieldname.StrictItemSelect = False
        Me.cmbInvThirdFieldname.SuppressNavigation = False
        Me.cmbInvThirdFieldname.TabIndex = 22
        Me.cmbInvSecondfeildname.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbInvSecondfeildname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInvSecondfeildname.FocusBackColor = System.Drawing.Color.White
        Me.cmbInvSecondfeildname.FocusForeColor = System.Drawing.Color.Black
        Me.cmbInvSecondfeildname.FormattingEnabled = True
        Me.cmbInvSecondfeildname.Items.AddRange(New Object() {"DeviceNo", "BillNo", "Date"})
        Me.cmbInvSecondfeildname.Location = New System.Drawing.Point(326, 159)
        Me.cmbInvSecondfeildname.Name = "cmbInvSecondfeildname"
        Me.cmbInvSecondfeildname.Size = New System.Drawing.Size(139, 29)
        Me.cmbInvSecondfeildname.StrictItemSelect = False
        Me.cmbInvSecondfeildname.SuppressNavigation = False
        Me.cmbInvSecondfeildname.TabIndex = 20
        Me.txtInvThirdFeildlength.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtInvThirdFeildlength.DecimalPlaces = 0
        Me.txtInvThirdFeildlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInvThirdFeildlength.FocusBackColor = System.Drawing.Color.White
        Me.txtInvThirdFeildlength.FocusForeColor = System.Drawing.Color.Black
        Me.txtInvThirdFeildlength.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtInvThirdFeildlength.ForeColor = System.Drawing.Color.Silver
        Me.txtInvThirdFeildlength.InlineText = Nothing
        Me.txtInvThirdFeildlength.IsNegativeAllowed = False
        Me.txtInvThirdFeildlength.Location = New System.Drawing.Point(471, 188)
        Me.txtInvThirdFeildlength.MaxLength = 5
        Me.txtInvThirdFeildlength.MaxLines = 0.0R
        Me.txtInvThirdFeildlength.MaxValue = 0.0R
        Me.txtInvThirdFeildlength.MinValue = 0.0R
        Me.txtInvThirdFeildlength.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInvThirdFeildlength.Name = "txtInvThirdFeildlength"
        Me.txtInvThirdFeildlength.ShowSearchButton = False
        Me.txtInvThirdFeildlength.Size = New System.Drawing.Size(269, 30)
        Me.txtInvThirdFeildlength.SuppressNavigation = False
        Me.txtInvThirdFeildlength.TabIndex = 21
        Me.txtInvThirdFeildlength.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.txtInvSecondfeildlength.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtInvSecondfeildlength.DecimalPlaces = 0
        Me.txtInvSecondfeildlength.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInvSecondfeildlength.FocusBackColor = System.Drawing.Color.White
        Me.txtInvSecondfeildlength.FocusForeColor = System.Drawing.Color.Black
        Me.txtInvSecondfeildlength.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtInvSecondfeildlength.ForeColor = System.Drawing.Color.Silver
        Me.txtInvSecondfeildlength.InlineText = Nothing
        Me.txtInvSecondfeildlength.IsNegativeAllowed = False
        Me.txtInvSecondfeildlength.Location = New System.Drawing.Point(471, 159)
        Me.txtInvSecondfeildlength.MaxLength = 5
        Me.txtInvSecondfeildlength.MaxLines = 0.0R
        Me.txtInvSecondfeildlength.MaxValue = 0.0R
        Me.txtInvSecondfeildlength.MinValue = 0.0R
        Me.txtInvSecondfeildlength.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInvSecondfeildlength.Name = "txtInvSecondfeildlength"
        Me.txtInvSecondfeildlength.ShowSearchButton = False
        Me.txtInvSecondfeildlength.Size = New System.Drawing.Size(269, 30)
        Me.txtInvSecondfeildlength.SuppressNavigation = False
        Me.txtInvSecondfeildlength.TabIndex = 21
        Me.txtInvSecondfeildlength.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.txtcheckdigitidentificationvalue.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtcheckdigitidentificationvalue.DecimalPlaces = 0
        Me.txtcheckdigitidentificationvalue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtcheckdigitidentificationvalue.FocusBackColor = System.Drawing.Color.White
        Me.txtcheckdigitidentificationvalue.FocusForeColor = System.Drawing.Color.Black
        Me.txtcheckdigitidentificationvalue.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtcheckdigitidentificationvalue.ForeColor = System.Drawing.Color.Silver
        Me.txtcheckdigitidentificationvalue.InlineText = Nothing
        Me.txtcheckdigitidentificationvalue.IsNegativeAllowed = False
        Me.txtcheckdigitidentificationvalue.Location = New System.Drawing.Point(326, 103)
        Me.txtcheckdigitidentificationvalue.MaxLength = 10
        Me.txtcheckdigitidentificationvalue.MaxLines = 0.0R
        Me.txtcheckdigitidentificationvalue.MaxValue = 0.0R
        Me.txtcheckdigitidentificationvalue.MinValue = 0.0R
        Me.txtcheckdigitidentificationvalue.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtcheckdigitidentificationvalue.Name = "txtcheckdigitidentificationvalue"
        Me.txtcheckdigitidentificationvalue.ShowSearchButton = False
        Me.txtcheckdigitidentificationvalue.Size = New System.Drawing.Size(139, 30)
        Me.txtcheckdigitidentificationvalue.SuppressNavigation = False
        Me.txtcheckdigitidentificationvalue.TabIndex = 17
        Me.txtcheckdigitidentificationvalue.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.tgsInvoiceNoScaning, 2)
        Me.tgsInvoiceNoScaning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsInvoiceNoScaning.Location = New System.Drawing.Point(326, 3)
        Me.tgsInvoiceNoScaning.Name = "tgsInvoiceNoScaning"
        Me.tgsInvoiceNoScaning.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsInvoiceNoScaning.OffText = "InvoiceNo Scaning Disabled"
        Me.tgsInvoiceNoScaning.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsInvoiceNoScaning.OnText = "InvoiceNo Scaning Enabled"
        Me.tgsInvoiceNoScaning.Size = New System.Drawing.Size(414, 27)
        Me.tgsInvoiceNoScaning.TabIndex = 15
        Me.lblInvoiceScaning.AutoSize = True
        Me.lblInvoiceScaning.DisableRightButtonSwap = False
        Me.lblInvoiceScaning.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInvoiceScaning.Location = New System.Drawing.Point(3, 10)
        Me.lblInvoiceScaning.Name = "lblInvoiceScaning"
        Me.lblInvoiceScaning.SecondaryText = Nothing
        Me.lblInvoiceScaning.Size = New System.Drawing.Size(317, 23)
        Me.lblInvoiceScaning.TabIndex = 30
        Me.lblInvoiceScaning.Text = "InvoiceNo Scaning (SQL Injection)"
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtInvString, 3)
        Me.txtInvString.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtInvString.DecimalPlaces = 0
        Me.txtInvString.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInvString.FocusBackColor = System.Drawing.Color.White
        Me.txtInvString.FocusForeColor = System.Drawing.Color.Black
        Me.txtInvString.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtInvString.ForeColor = System.Drawing.Color.Silver
        Me.txtInvString.InlineText = Nothing
        Me.txtInvString.IsNegativeAllowed = False
        Me.txtInvString.Location = New System.Drawing.Point(3, 247)
        Me.txtInvString.MaxLength = 100
        Me.txtInvString.MaxLines = 0.0R
        Me.txtInvString.MaxValue = 0.0R
        Me.txtInvString.MinValue = 0.0R
        Me.txtInvString.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInvString.Name = "txtInvString"
        Me.txtInvString.ShowSearchButton = False
        Me.txtInvString.Size = New System.Drawing.Size(737, 30)
        Me.txtInvString.SuppressNavigation = False
        Me.txtInvString.TabIndex = 22
        Me.txtInvString.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.TabPage5.Controls.Add(Me.TableLayoutPanelDCS4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 30)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(749, 437)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Weighing Machine With Barcode QR Code"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TableLayoutPanelDCS4.ColumnCount = 4
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.19355!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.80645!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 213.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.TextBoxDCS1, 1, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS13, 0, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS14, 0, 4)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS16, 0, 5)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS17, 0, 6)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS18, 0, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS19, 2, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS20, 3, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS22, 1, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtDeviceModelNoQR, 2, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.tgsQRCODEScaning, 2, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS23, 1, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS24, 0, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.TableLayoutPanelDCS5, 0, 13)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS21, 1, 10)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtconversionfactorQR, 2, 10)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cmbSixthfeildvalueandlengthQR, 2, 9)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cmbfourthfeildvalueandlengthQR, 2, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cmbthirdfeildnameandlenghthQR, 2, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cmbSecondfeildnameandlengthQR, 2, 6)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtWeightfiealdIdentificationQR, 2, 5)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtQtyFieldIdentificationValueQR, 2, 4)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtSixthfeildlengthQR, 3, 9)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtfourthfeildlengthQR, 3, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtthirdfeildlenghQR, 3, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtSecondFeidlenghtQR, 3, 6)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtQRCodeCheckDigit, 2, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS25, 1, 9)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS12, 1, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS6, 1, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS5, 1, 6)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS4, 1, 5)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS3, 1, 4)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS26, 1, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS27, 0, 9)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtQRcodeString, 1, 11)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 15
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.999102!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(743, 431)
        Me.TableLayoutPanelDCS4.TabIndex = 1
        Me.TextBoxDCS1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.TextBoxDCS1.DecimalPlaces = 0
        Me.TextBoxDCS1.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS1.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS1.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS1.InlineText = Nothing
        Me.TextBoxDCS1.IsNegativeAllowed = False
        Me.TextBoxDCS1.Location = New System.Drawing.Point(32, 67)
        Me.TextBoxDCS1.MaxLength = 200
        Me.TextBoxDCS1.MaxLines = 0.0R
        Me.TextBoxDCS1.MaxValue = 0.0R
        Me.TextBoxDCS1.MinValue = 0.0R
        Me.TextBoxDCS1.Multiline = True
        Me.TextBoxDCS1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS1.Name = "TextBoxDCS1"
        Me.TextBoxDCS1.ShowSearchButton = False
        Me.TextBoxDCS1.Size = New System.Drawing.Size(162, 25)
        Me.TextBoxDCS1.SuppressNavigation = False
        Me.TextBoxDCS1.TabIndex = 14
        Me.TextBoxDCS1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.GeneralText
        Me.TextBoxDCS1.Visible = False
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS13.Location = New System.Drawing.Point(3, 103)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(23, 23)
        Me.LabelDCS13.TabIndex = 10
        Me.LabelDCS13.Text = "1"
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS14.Location = New System.Drawing.Point(3, 134)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(23, 23)
        Me.LabelDCS14.TabIndex = 11
        Me.LabelDCS14.Text = "2"
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS16.Location = New System.Drawing.Point(3, 165)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(23, 23)
        Me.LabelDCS16.TabIndex = 12
        Me.LabelDCS16.Text = "3"
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS17.Location = New System.Drawing.Point(3, 196)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(23, 23)
        Me.LabelDCS17.TabIndex = 13
        Me.LabelDCS17.Text = "4"
        Me.LabelDCS18.AutoSize = True
        Me.LabelDCS18.DisableRightButtonSwap = False
        Me.LabelDCS18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS18.Location = New System.Drawing.Point(3, 227)
        Me.LabelDCS18.Name = "LabelDCS18"
        Me.LabelDCS18.SecondaryText = Nothing
        Me.LabelDCS18.Size = New System.Drawing.Size(23, 23)
        Me.LabelDCS18.TabIndex = 14
        Me.LabelDCS18.Text = "5"
        Me.LabelDCS19.AutoSize = True
        Me.LabelDCS19.BackColor = System.Drawing.Color.DimGray
        Me.LabelDCS19.DisableRightButtonSwap = False
        Me.LabelDCS19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS19.ForeColor = System.Drawing.Color.White
        Me.LabelDCS19.Location = New System.Drawing.Point(353, 64)
        Me.LabelDCS19.Name = "LabelDCS19"
        Me.LabelDCS19.SecondaryText = Nothing
        Me.LabelDCS19.Size = New System.Drawing.Size(173, 31)
        Me.LabelDCS19.TabIndex = 200
        Me.LabelDCS19.Text = "Field Name"
        Me.LabelDCS19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelDCS20.AutoSize = True
        Me.LabelDCS20.BackColor = System.Drawing.Color.DimGray
        Me.LabelDCS20.DisableRightButtonSwap = False
        Me.LabelDCS20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS20.ForeColor = System.Drawing.Color.White
        Me.LabelDCS20.Location = New System.Drawing.Point(532, 64)
        Me.LabelDCS20.Name = "LabelDCS20"
        Me.LabelDCS20.SecondaryText = Nothing
    End Sub

End Class
