Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmtransaction))
        Me.cmbagent.Name = "cmbagent"
        Me.cmbagent.Size = New System.Drawing.Size(78, cNonTaxable)
        Me.cmbagent.StrictItemSelect = True
        Me.cmbagent.SuppressNavigation = False
        Me.cmbagent.TabIndex = cNetAmount
        Me.tlpParty.ColumnCount = 4
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpParty.Controls.Add(Me.Label1, 0, 0)
        Me.tlpParty.Controls.Add(Me.txtpartySearch, 0, 1)
        Me.tlpParty.Controls.Add(Me.Button3, 2, 1)
        Me.tlpParty.Controls.Add(Me.btnPartyNew, 1, 1)
        Me.tlpParty.Controls.Add(Me.btnPartyEdit, 3, 1)
        Me.tlpParty.Controls.Add(Me.lblLedgerBalance, 1, 0)
        Me.tlpParty.Location = New System.Drawing.Point(82, 53)
        Me.tlpParty.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpParty.Name = "tlpParty"
        Me.tlpParty.RowCount = 2
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpParty.Size = New System.Drawing.Size(269, CSrate1)
        Me.tlpParty.TabIndex = cItemID
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(180, 20)
        Me.Label1.TabIndex = cRateinclusive
        Me.Label1.Text = "Party (Customer/Supplier) [F12]"
        '
        'txtpartySearch
        '
        Me.txtpartySearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartySearch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpartySearch.Location = New System.Drawing.Point(3, 22)
        Me.txtpartySearch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtpartySearch.MaxLength = 120
        Me.txtpartySearch.Name = "txtpartySearch"
        Me.txtpartySearch.Size = New System.Drawing.Size(180, cRateinclusive)
        Me.txtpartySearch.TabIndex = cPrate
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(218, 22)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(21, cCGST)
        Me.Button3.TabIndex = 62
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnPartyNew
        '
        Me.btnPartyNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPartyNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPartyNew.Image = My.Resources.Resources.new1
        Me.btnPartyNew.Location = New System.Drawing.Point(189, 22)
        Me.btnPartyNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnPartyNew.Name = "btnPartyNew"
        Me.btnPartyNew.Size = New System.Drawing.Size(cCGST, cCGST)
        Me.btnPartyNew.TabIndex = 60
        Me.btnPartyNew.TabStop = False
        Me.btnPartyNew.UseVisualStyleBackColor = True
        '
        'btnPartyEdit
        '
        Me.btnPartyEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPartyEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPartyEdit.Image = My.Resources.Resources.edit_NW
        Me.btnPartyEdit.Location = New System.Drawing.Point(245, 22)
        Me.btnPartyEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnPartyEdit.Name = "btnPartyEdit"
        Me.btnPartyEdit.Size = New System.Drawing.Size(21, cCGST)
        Me.btnPartyEdit.TabIndex = 61
        Me.btnPartyEdit.TabStop = False
        Me.btnPartyEdit.UseVisualStyleBackColor = True
        '
        'lblLedgerBalance
        '
        Me.lblLedgerBalance.AutoSize = True
        Me.lblLedgerBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlpParty.SetColumnSpan(Me.lblLedgerBalance, 3)
        Me.lblLedgerBalance.DisableRightButtonSwap = False
        Me.lblLedgerBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLedgerBalance.Location = New System.Drawing.Point(189, 0)
        Me.lblLedgerBalance.Name = "lblLedgerBalance"
        Me.lblLedgerBalance.SecondaryText = Nothing
        Me.lblLedgerBalance.Size = New System.Drawing.Size(77, 20)
        Me.lblLedgerBalance.TabIndex = 63
        Me.lblLedgerBalance.Text = "000"
        Me.lblLedgerBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpMobileNo
        '
        Me.tlpMobileNo.ColumnCount = 1
        Me.tlpMobileNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMobileNo.Controls.Add(Me.lblMobile, 0, 0)
        Me.tlpMobileNo.Controls.Add(Me.txtMobileNo, 0, 1)
        Me.tlpMobileNo.Location = New System.Drawing.Point(351, 53)
        Me.tlpMobileNo.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMobileNo.Name = "tlpMobileNo"
        Me.tlpMobileNo.RowCount = 2
        Me.tlpMobileNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMobileNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMobileNo.Size = New System.Drawing.Size(104, CSrate1)
        Me.tlpMobileNo.TabIndex = cGrossValueAfterRateDiscount
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.DisableRightButtonSwap = False
        Me.lblMobile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMobile.Location = New System.Drawing.Point(3, 0)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.SecondaryText = Nothing
        Me.lblMobile.Size = New System.Drawing.Size(98, 20)
        Me.lblMobile.TabIndex = cNonTaxable
        Me.lblMobile.Text = "Mobile No"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMobileNo.Location = New System.Drawing.Point(3, 22)
        Me.txtMobileNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMobileNo.MaxLength = 20
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(98, cNonTaxable)
        Me.txtMobileNo.TabIndex = cCCessPer
        '
        'tlptaxNo
        '
        Me.tlptaxNo.ColumnCount = 1
        Me.tlptaxNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlptaxNo.Controls.Add(Me.lblGSTNo, 0, 0)
        Me.tlptaxNo.Controls.Add(Me.txtGSTNo, 0, 1)
        Me.tlptaxNo.Location = New System.Drawing.Point(455, 53)
        Me.tlptaxNo.Margin = New System.Windows.Forms.Padding(0)
        Me.tlptaxNo.Name = "tlptaxNo"
        Me.tlptaxNo.RowCount = 2
        Me.tlptaxNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlptaxNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlptaxNo.Size = New System.Drawing.Size(98, CSrate1)
        Me.tlptaxNo.TabIndex = cCCompCessQty
        Me.tlptaxNo.TabStop = True
        '
        'lblGSTNo
        '
        Me.lblGSTNo.AutoSize = True
        Me.lblGSTNo.DisableRightButtonSwap = False
        Me.lblGSTNo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblGSTNo.Location = New System.Drawing.Point(3, 0)
        Me.lblGSTNo.Name = "lblGSTNo"
        Me.lblGSTNo.SecondaryText = Nothing
        Me.lblGSTNo.Size = New System.Drawing.Size(92, 20)
        Me.lblGSTNo.TabIndex = cFloodCessPer
        Me.lblGSTNo.Text = "Tax Number"
        '
        'txtGSTNo
        '
        Me.txtGSTNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Character
        Me.txtGSTNo.DecimalPlaces = 0
        Me.txtGSTNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGSTNo.FocusBackColor = System.Drawing.Color.White
        Me.txtGSTNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtGSTNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic)
        Me.txtGSTNo.ForeColor = System.Drawing.Color.Silver
        Me.txtGSTNo.InlineText = "Enter VAT/GST/ TAX ID number here"
        Me.txtGSTNo.IsNegativeAllowed = False
        Me.txtGSTNo.Location = New System.Drawing.Point(3, cCGST)
        Me.txtGSTNo.MaxLength = cCCessPer
        Me.txtGSTNo.MaxLines = 0R
        Me.txtGSTNo.MaxValue = 0R
        Me.txtGSTNo.MinValue = 0R
        Me.txtGSTNo.MyFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTNo.Name = "txtGSTNo"
        Me.txtGSTNo.ShowSearchButton = False
        Me.txtGSTNo.Size = New System.Drawing.Size(92, cPrate)
        Me.txtGSTNo.SuppressNavigation = False
        Me.txtGSTNo.TabIndex = cFloodCessAmt
        Me.txtGSTNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tlpBillTYpe
        '
        Me.tlpBillTYpe.ColumnCount = 1
        Me.tlpBillTYpe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBillTYpe.Controls.Add(Me.lblBillType, 0, 0)
        Me.tlpBillTYpe.Controls.Add(Me.cmbBillType, 0, 1)
        Me.tlpBillTYpe.Location = New System.Drawing.Point(553, 53)
        Me.tlpBillTYpe.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpBillTYpe.Name = "tlpBillTYpe"
        Me.tlpBillTYpe.RowCount = 2
        Me.tlpBillTYpe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBillTYpe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBillTYpe.Size = New System.Drawing.Size(108, CSrate1)
        Me.tlpBillTYpe.TabIndex = cStockMRP
        Me.tlpBillTYpe.TabStop = True
        '
        'lblBillType
        '
        Me.lblBillType.AutoSize = True
        Me.lblBillType.DisableRightButtonSwap = False
        Me.lblBillType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBillType.Location = New System.Drawing.Point(3, 0)
        Me.lblBillType.Name = "lblBillType"
        Me.lblBillType.SecondaryText = Nothing
        Me.lblBillType.Size = New System.Drawing.Size(102, 20)
        Me.lblBillType.TabIndex = cAgentCommPer
        Me.lblBillType.Text = "Bill Type:"
        '
        'cmbBillType
        '
        Me.cmbBillType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBillType.FocusBackColor = System.Drawing.Color.White
        Me.cmbBillType.FocusForeColor = System.Drawing.Color.Black
        Me.cmbBillType.FormattingEnabled = True
        Me.cmbBillType.Items.AddRange(New Object() {"Regular Sales", "E-Commerce", "Export", "Deemed Export", "special economic zone"})
        Me.cmbBillType.Location = New System.Drawing.Point(3, 22)
        Me.cmbBillType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBillType.Name = "cmbBillType"
        Me.cmbBillType.Size = New System.Drawing.Size(102, cNonTaxable)
        Me.cmbBillType.StrictItemSelect = True
        Me.cmbBillType.SuppressNavigation = False
        Me.cmbBillType.TabIndex = cCoolie
        '
        'tlpStaff
        '
        Me.tlpStaff.ColumnCount = 1
        Me.tlpStaff.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpStaff.Controls.Add(Me.cmbStaff, 0, 1)
        Me.tlpStaff.Controls.Add(Me.lblStaff, 0, 0)
        Me.tlpStaff.Location = New System.Drawing.Point(661, 53)
        Me.tlpStaff.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpStaff.Name = "tlpStaff"
        Me.tlpStaff.RowCount = 2
        Me.tlpStaff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpStaff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpStaff.Size = New System.Drawing.Size(120, 52)
        Me.tlpStaff.TabIndex = cBlnOfferItem
        Me.tlpStaff.TabStop = True
        Me.tlpStaff.Visible = False
        '
        'cmbStaff
        '
        Me.cmbStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaff.FocusBackColor = System.Drawing.Color.White
        Me.cmbStaff.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStaff.FormattingEnabled = True
        Me.cmbStaff.Location = New System.Drawing.Point(3, cCGST)
        Me.cmbStaff.Name = "cmbStaff"
        Me.cmbStaff.Size = New System.Drawing.Size(114, cNonTaxable)
        Me.cmbStaff.StrictItemSelect = False
        Me.cmbStaff.SuppressNavigation = False
        Me.cmbStaff.TabIndex = cCostRate
        '
        'lblStaff
        '
        Me.lblStaff.AutoSize = True
        Me.lblStaff.DisableRightButtonSwap = False
        Me.lblStaff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStaff.Location = New System.Drawing.Point(3, 0)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.SecondaryText = Nothing
        Me.lblStaff.Size = New System.Drawing.Size(114, 20)
        Me.lblStaff.TabIndex = cStrOfferDetails
        Me.lblStaff.Text = "Staff"
        '
        'tlpEffectiveDate
        '
        Me.tlpEffectiveDate.ColumnCount = 1
        Me.tlpEffectiveDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEffectiveDate.Controls.Add(Me.lblEffectivedate, 0, 0)
        Me.tlpEffectiveDate.Controls.Add(Me.DtpEffectiveDate, 0, 1)
        Me.tlpEffectiveDate.Location = New System.Drawing.Point(781, 53)
        Me.tlpEffectiveDate.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpEffectiveDate.Name = "tlpEffectiveDate"
        Me.tlpEffectiveDate.RowCount = 2
        Me.tlpEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEffectiveDate.Size = New System.Drawing.Size(144, 52)
        Me.tlpEffectiveDate.TabIndex = cCostValue
        Me.tlpEffectiveDate.Visible = False
        '
        'lblEffectivedate
        '
        Me.lblEffectivedate.AutoSize = True
        Me.lblEffectivedate.DisableRightButtonSwap = False
        Me.lblEffectivedate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEffectivedate.Location = New System.Drawing.Point(3, 0)
        Me.lblEffectivedate.Name = "lblEffectivedate"
        Me.lblEffectivedate.SecondaryText = Nothing
        Me.lblEffectivedate.Size = New System.Drawing.Size(138, 20)
        Me.lblEffectivedate.TabIndex = CCategoryID
        Me.lblEffectivedate.Text = "Effective date"
        '
        'DtpEffectiveDate
        '
        Me.DtpEffectiveDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DtpEffectiveDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpEffectiveDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpEffectiveDate.Location = New System.Drawing.Point(3, 22)
        Me.DtpEffectiveDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DtpEffectiveDate.Name = "DtpEffectiveDate"
        Me.DtpEffectiveDate.Size = New System.Drawing.Size(138, cNonTaxable)
        Me.DtpEffectiveDate.TabIndex = COldItem
        '
        'tlpEffectiveDateBS
        '
        Me.tlpEffectiveDateBS.ColumnCount = 1
        Me.tlpEffectiveDateBS.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEffectiveDateBS.Controls.Add(Me.BsDatePicker2, 0, 1)
        Me.tlpEffectiveDateBS.Controls.Add(Me.LabelDCS30, 0, 0)
        Me.tlpEffectiveDateBS.Location = New System.Drawing.Point(0, 105)
        Me.tlpEffectiveDateBS.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpEffectiveDateBS.Name = "tlpEffectiveDateBS"
        Me.tlpEffectiveDateBS.RowCount = 2
        Me.tlpEffectiveDateBS.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEffectiveDateBS.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEffectiveDateBS.Size = New System.Drawing.Size(261, CSrate1)
        Me.tlpEffectiveDateBS.TabIndex = 64
        Me.tlpEffectiveDateBS.Visible = False
        '
        'BsDatePicker2
        '
        Me.BsDatePicker2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BsDatePicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BsDatePicker2.Location = New System.Drawing.Point(0, 20)
        Me.BsDatePicker2.Margin = New System.Windows.Forms.Padding(0)
        Me.BsDatePicker2.MaximumSize = New System.Drawing.Size(265, cRateinclusive)
        Me.BsDatePicker2.MinimumSize = New System.Drawing.Size(265, cRateinclusive)
        Me.BsDatePicker2.Name = "BsDatePicker2"
        Me.BsDatePicker2.Size = New System.Drawing.Size(265, cRateinclusive)
        Me.BsDatePicker2.TabIndex = COldItem
        '
        'LabelDCS30
        '
        Me.LabelDCS30.AutoSize = True
        Me.LabelDCS30.DisableRightButtonSwap = False
        Me.LabelDCS30.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS30.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS30.Name = "LabelDCS30"
        Me.LabelDCS30.SecondaryText = Nothing
        Me.LabelDCS30.Size = New System.Drawing.Size(255, 20)
        Me.LabelDCS30.TabIndex = CCategoryID
        Me.LabelDCS30.Text = "Effective date"
        '
        'tlpRefNo
        '
        Me.tlpRefNo.ColumnCount = 1
        Me.tlpRefNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRefNo.Controls.Add(Me.LabelDCS5, 0, 0)
        Me.tlpRefNo.Controls.Add(Me.txtRefNo, 0, 1)
        Me.tlpRefNo.Location = New System.Drawing.Point(261, 105)
        Me.tlpRefNo.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRefNo.Name = "tlpRefNo"
        Me.tlpRefNo.RowCount = 2
        Me.tlpRefNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRefNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRefNo.Size = New System.Drawing.Size(117, CSrate2)
        Me.tlpRefNo.TabIndex = cQtyBeforeOffer
        Me.tlpRefNo.TabStop = True
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(111, 20)
        Me.LabelDCS5.TabIndex = cFreeBeforeOffer
        Me.LabelDCS5.Text = "Reference No"
        '
        'txtRefNo
        '
        Me.txtRefNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Character
        Me.txtRefNo.DecimalPlaces = 0
        Me.txtRefNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRefNo.FocusBackColor = System.Drawing.Color.White
        Me.txtRefNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtRefNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic)
        Me.txtRefNo.ForeColor = System.Drawing.Color.Silver
        Me.txtRefNo.InlineText = Nothing
        Me.txtRefNo.IsNegativeAllowed = False
        Me.txtRefNo.Location = New System.Drawing.Point(3, cCGST)
        Me.txtRefNo.MaxLength = 50
        Me.txtRefNo.MaxLines = 0R
        Me.txtRefNo.MaxValue = 0R
        Me.txtRefNo.MinValue = 0R
        Me.txtRefNo.MyFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.ShowSearchButton = False
        Me.txtRefNo.Size = New System.Drawing.Size(111, cPrate)
        Me.txtRefNo.SuppressNavigation = False
        Me.txtRefNo.TabIndex = CMinRate
        Me.txtRefNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tlpTime
        '
        Me.tlpTime.ColumnCount = 1
        Me.tlpTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTime.Controls.Add(Me.Label11, 0, 0)
        Me.tlpTime.Controls.Add(Me.dtpVchTime, 0, 1)
        Me.tlpTime.Location = New System.Drawing.Point(378, 105)
        Me.tlpTime.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTime.Name = "tlpTime"
        Me.tlpTime.RowCount = 2
        Me.tlpTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTime.Size = New System.Drawing.Size(117, CSrate2)
        Me.tlpTime.TabIndex = CMaxRate
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.DisableRightButtonSwap = False
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.SecondaryText = Nothing
        Me.Label11.Size = New System.Drawing.Size(111, 20)
        Me.Label11.TabIndex = CSrate1
        Me.Label11.Text = "Time"
        '
        'dtpVchTime
        '
        Me.dtpVchTime.CustomFormat = "hh:mm:ss tt"
        Me.dtpVchTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchTime.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchTime.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchTime.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpVchTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchTime.Location = New System.Drawing.Point(3, cCGST)
        Me.dtpVchTime.Name = "dtpVchTime"
        Me.dtpVchTime.ShowUpDown = True
        Me.dtpVchTime.Size = New System.Drawing.Size(111, cPrate)
        Me.dtpVchTime.TabIndex = CSrate2
        Me.dtpVchTime.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchTime.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'tlpStateCode
        '
        Me.tlpStateCode.ColumnCount = 1
        Me.tlpStateCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpStateCode.Controls.Add(Me.cmbStateCode, 0, 1)
        Me.tlpStateCode.Controls.Add(Me.LBLsTATE, 0, 0)
        Me.tlpStateCode.Location = New System.Drawing.Point(495, 105)
        Me.tlpStateCode.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpStateCode.Name = "tlpStateCode"
        Me.tlpStateCode.RowCount = 2
        Me.tlpStateCode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpStateCode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpStateCode.Size = New System.Drawing.Size(117, CSrate2)
        Me.tlpStateCode.TabIndex = CSrate3
        '
        'cmbStateCode
        '
        Me.cmbStateCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStateCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStateCode.FocusBackColor = System.Drawing.Color.White
        Me.cmbStateCode.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStateCode.FormattingEnabled = True
        Me.cmbStateCode.Location = New System.Drawing.Point(3, 22)
        Me.cmbStateCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbStateCode.Name = "cmbStateCode"
        Me.cmbStateCode.Size = New System.Drawing.Size(111, cNonTaxable)
        Me.cmbStateCode.StrictItemSelect = False
        Me.cmbStateCode.SuppressNavigation = False
        Me.cmbStateCode.TabIndex = 51
        '
        'LBLsTATE
        '
        Me.LBLsTATE.AutoSize = True
        Me.LBLsTATE.DisableRightButtonSwap = False
        Me.LBLsTATE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LBLsTATE.Location = New System.Drawing.Point(3, 0)
        Me.LBLsTATE.Name = "LBLsTATE"
        Me.LBLsTATE.SecondaryText = Nothing
        Me.LBLsTATE.Size = New System.Drawing.Size(111, 20)
        Me.LBLsTATE.TabIndex = 50
        Me.LBLsTATE.Text = "State Code"
        '
        'tlpEmail
        '
        Me.tlpEmail.ColumnCount = 1
        Me.tlpEmail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEmail.Controls.Add(Me.txtEmail, 0, 1)
        Me.tlpEmail.Controls.Add(Me.lblEmail, 0, 0)
        Me.tlpEmail.Location = New System.Drawing.Point(612, 105)
        Me.tlpEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpEmail.Name = "tlpEmail"
        Me.tlpEmail.RowCount = 2
        Me.tlpEmail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEmail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEmail.Size = New System.Drawing.Size(117, CSrate1)
        Me.tlpEmail.TabIndex = 52
        '
        'txtEmail
        '
        Me.txtEmail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.EMAIL
        Me.txtEmail.DecimalPlaces = 0
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.FocusBackColor = System.Drawing.Color.White
        Me.txtEmail.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEmail.ForeColor = System.Drawing.Color.Silver
        Me.txtEmail.InlineText = "Email Address"
        Me.txtEmail.IsNegativeAllowed = False
        Me.txtEmail.Location = New System.Drawing.Point(3, 22)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEmail.MaxLength = 90
        Me.txtEmail.MaxLines = 0R
        Me.txtEmail.MaxValue = 0R
        Me.txtEmail.MinValue = 0R
        Me.txtEmail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ShowSearchButton = False
        Me.txtEmail.Size = New System.Drawing.Size(111, cCCessPer)
        Me.txtEmail.SuppressNavigation = False
        Me.txtEmail.TabIndex = 54
        Me.txtEmail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.DisableRightButtonSwap = False
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEmail.Location = New System.Drawing.Point(0, 0)
        Me.lblEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.SecondaryText = Nothing
        Me.lblEmail.Size = New System.Drawing.Size(117, 20)
        Me.lblEmail.TabIndex = 53
        Me.lblEmail.Text = "Email"
        '
        'tlpDestCostCentre
        '
        Me.tlpDestCostCentre.ColumnCount = 1
        Me.tlpDestCostCentre.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDestCostCentre.Controls.Add(Me.lblDestCostCentre, 0, 0)
        Me.tlpDestCostCentre.Controls.Add(Me.cboDestCostCentre, 0, 1)
        Me.tlpDestCostCentre.Location = New System.Drawing.Point(729, 105)
        Me.tlpDestCostCentre.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpDestCostCentre.Name = "tlpDestCostCentre"
        Me.tlpDestCostCentre.RowCount = 2
        Me.tlpDestCostCentre.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDestCostCentre.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDestCostCentre.Size = New System.Drawing.Size(117, CSrate1)
        Me.tlpDestCostCentre.TabIndex = 55
        '
        'lblDestCostCentre
        '
        Me.lblDestCostCentre.AutoSize = True
        Me.lblDestCostCentre.DisableRightButtonSwap = False
        Me.lblDestCostCentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDestCostCentre.Location = New System.Drawing.Point(3, 0)
        Me.lblDestCostCentre.Name = "lblDestCostCentre"
        Me.lblDestCostCentre.SecondaryText = Nothing
        Me.lblDestCostCentre.Size = New System.Drawing.Size(111, 20)
        Me.lblDestCostCentre.TabIndex = 56
        Me.lblDestCostCentre.Text = "Destination Cost Centre"
        '
        'cboDestCostCentre
        '
        Me.cboDestCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDestCostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDestCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cboDestCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cboDestCostCentre.FormattingEnabled = True
        Me.cboDestCostCentre.Location = New System.Drawing.Point(3, cCGST)
        Me.cboDestCostCentre.Name = "cboDestCostCentre"
        Me.cboDestCostCentre.Size = New System.Drawing.Size(111, cNonTaxable)
        Me.cboDestCostCentre.StrictItemSelect = False
        Me.cboDestCostCentre.SuppressNavigation = False
        Me.cboDestCostCentre.TabIndex = 57
        '
        'tlpCustomerPoints
        '
        Me.tlpCustomerPoints.ColumnCount = 1
        Me.tlpCustomerPoints.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCustomerPoints.Controls.Add(Me.lblCustomerPoints, 0, 0)
        Me.tlpCustomerPoints.Location = New System.Drawing.Point(846, 105)
        Me.tlpCustomerPoints.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCustomerPoints.Name = "tlpCustomerPoints"
        Me.tlpCustomerPoints.RowCount = 2
        Me.tlpCustomerPoints.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCustomerPoints.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCustomerPoints.Size = New System.Drawing.Size(117, CSrate1)
        Me.tlpCustomerPoints.TabIndex = 58
        '
        'lblCustomerPoints
        '
        Me.lblCustomerPoints.AutoSize = True
        Me.lblCustomerPoints.DisableRightButtonSwap = False
        Me.lblCustomerPoints.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCustomerPoints.Location = New System.Drawing.Point(3, 0)
        Me.lblCustomerPoints.Name = "lblCustomerPoints"
        Me.lblCustomerPoints.SecondaryText = Nothing
        Me.lblCustomerPoints.Size = New System.Drawing.Size(111, 20)
        Me.lblCustomerPoints.TabIndex = 59
        Me.lblCustomerPoints.Text = "CustomerPoints"
        '
        'tlpPartyname
        '
        Me.tlpPartyname.ColumnCount = 1
        Me.tlpPartyname.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPartyname.Controls.Add(Me.txtpartyName, 0, 1)
        Me.tlpPartyname.Controls.Add(Me.LabelDCS19, 0, 0)
        Me.tlpPartyname.Location = New System.Drawing.Point(0, 153)
        Me.tlpPartyname.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpPartyname.Name = "tlpPartyname"
        Me.tlpPartyname.RowCount = 2
        Me.tlpPartyname.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPartyname.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPartyname.Size = New System.Drawing.Size(147, CSrate1)
        Me.tlpPartyname.TabIndex = 60
        Me.tlpPartyname.Visible = False
        '
        'txtpartyName
        '
        Me.txtpartyName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Character
        Me.txtpartyName.DecimalPlaces = 0
        Me.txtpartyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartyName.FocusBackColor = System.Drawing.Color.White
        Me.txtpartyName.FocusForeColor = System.Drawing.Color.Black
        Me.txtpartyName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic)
        Me.txtpartyName.ForeColor = System.Drawing.Color.Silver
        Me.txtpartyName.InlineText = "Enter Party Name"
        Me.txtpartyName.IsNegativeAllowed = False
        Me.txtpartyName.Location = New System.Drawing.Point(3, cCGST)
        Me.txtpartyName.MaxLength = 150
        Me.txtpartyName.MaxLines = 0R
        Me.txtpartyName.MaxValue = 0R
        Me.txtpartyName.MinValue = 0R
        Me.txtpartyName.MyFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpartyName.Name = "txtpartyName"
        Me.txtpartyName.ShowSearchButton = False
        Me.txtpartyName.Size = New System.Drawing.Size(141, cPrate)
        Me.txtpartyName.SuppressNavigation = False
        Me.txtpartyName.TabIndex = 62
        Me.txtpartyName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'LabelDCS19
        '
        Me.LabelDCS19.AutoSize = True
        Me.LabelDCS19.DisableRightButtonSwap = False
        Me.LabelDCS19.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS19.Name = "LabelDCS19"
        Me.LabelDCS19.SecondaryText = Nothing
        Me.LabelDCS19.Size = New System.Drawing.Size(96, 20)
        Me.LabelDCS19.TabIndex = 61
        Me.LabelDCS19.Text = "PartyNAme"
        '
        'flpBottom
        '
        Me.flpBottom.Controls.Add(Me.GrpLedger)
        Me.flpBottom.Controls.Add(Me.tlpNarration)
        Me.flpBottom.Controls.Add(Me.tlpDiscountPer)
        Me.flpBottom.Controls.Add(Me.tlpDiscAmt)
        Me.flpBottom.Controls.Add(Me.tlpRoundOff)
        Me.flpBottom.Controls.Add(Me.tlpOtherExpense)
        Me.flpBottom.Controls.Add(Me.tlpCashDiscount)
        Me.flpBottom.Controls.Add(Me.tlpGiftVoucher)
        Me.flpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBottom.Location = New System.Drawing.Point(0, 519)
        Me.flpBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.flpBottom.Name = "flpBottom"
        Me.flpBottom.Size = New System.Drawing.Size(780, CSrate2)
        Me.flpBottom.TabIndex = 98
        '
        'GrpLedger
        '
        Me.GrpLedger.Controls.Add(Me.CmbLedger)
        Me.GrpLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpLedger.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpLedger.Location = New System.Drawing.Point(3, 3)
        Me.GrpLedger.Name = "GrpLedger"
        Me.GrpLedger.Size = New System.Drawing.Size(209, CCategoryID)
        Me.GrpLedger.TabIndex = 19
        Me.GrpLedger.TabStop = False
        Me.GrpLedger.Text = "Ledger"
        Me.GrpLedger.Visible = False
        '
        'CmbLedger
        '
        Me.CmbLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLedger.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CmbLedger.FocusBackColor = System.Drawing.Color.White
        Me.CmbLedger.FocusForeColor = System.Drawing.Color.Black
        Me.CmbLedger.FormattingEnabled = True
        Me.CmbLedger.ItemHeight = 21
        Me.CmbLedger.Location = New System.Drawing.Point(3, cItemID)
        Me.CmbLedger.Margin = New System.Windows.Forms.Padding(0)
        Me.CmbLedger.Name = "CmbLedger"
        Me.CmbLedger.Size = New System.Drawing.Size(203, cNonTaxable)
        Me.CmbLedger.StrictItemSelect = True
        Me.CmbLedger.SuppressNavigation = False
        Me.CmbLedger.TabIndex = cCostRate
        Me.CmbLedger.Visible = False
        '
        'tlpNarration
        '
        Me.tlpNarration.ColumnCount = 1
        Me.tlpNarration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNarration.Controls.Add(Me.lblNarration, 0, 0)
        Me.tlpNarration.Controls.Add(Me.txtNarration, 0, 1)
        Me.tlpNarration.Location = New System.Drawing.Point(215, 0)
        Me.tlpNarration.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpNarration.Name = "tlpNarration"
        Me.tlpNarration.RowCount = 3
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.42553!))
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.57447!))
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tlpNarration.Size = New System.Drawing.Size(120, CSrate1)
        Me.tlpNarration.TabIndex = 0
        '
        'lblNarration
        '
        Me.lblNarration.AutoSize = True
        Me.lblNarration.DisableRightButtonSwap = False
        Me.lblNarration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNarration.Location = New System.Drawing.Point(3, 0)
        Me.lblNarration.Name = "lblNarration"
        Me.lblNarration.SecondaryText = Nothing
        Me.lblNarration.Size = New System.Drawing.Size(114, 16)
        Me.lblNarration.TabIndex = 0
        Me.lblNarration.Text = "Narration:"
        '
        'txtNarration
        '
        Me.txtNarration.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Character
        Me.txtNarration.DecimalPlaces = 0
        Me.txtNarration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNarration.FocusBackColor = System.Drawing.Color.White
        Me.txtNarration.FocusForeColor = System.Drawing.Color.Black
        Me.txtNarration.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtNarration.ForeColor = System.Drawing.Color.Silver
        Me.txtNarration.InlineText = "User Narration"
        Me.txtNarration.IsNegativeAllowed = False
        Me.txtNarration.Location = New System.Drawing.Point(3, 18)
        Me.txtNarration.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNarration.MaxLength = 500
        Me.txtNarration.MaxLines = 0R
        Me.txtNarration.MaxValue = 0R
        Me.txtNarration.MinValue = 0R
        Me.txtNarration.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.ShowSearchButton = False
        Me.txtNarration.Size = New System.Drawing.Size(114, cCCessPer)
        Me.txtNarration.SuppressNavigation = False
        Me.txtNarration.TabIndex = cCCompCessQty
        Me.txtNarration.Text = " "
        Me.txtNarration.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tlpDiscountPer
        '
        Me.tlpDiscountPer.ColumnCount = 1
        Me.tlpDiscountPer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDiscountPer.Controls.Add(Me.lblDiscountPer, 0, 0)
        Me.tlpDiscountPer.Controls.Add(Me.txtDiscper, 0, 1)
        Me.tlpDiscountPer.Location = New System.Drawing.Point(335, 0)
        Me.tlpDiscountPer.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpDiscountPer.Name = "tlpDiscountPer"
        Me.tlpDiscountPer.RowCount = 2
        Me.tlpDiscountPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.42553!))
        Me.tlpDiscountPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.57447!))
        Me.tlpDiscountPer.Size = New System.Drawing.Size(53, CSrate1)
        Me.tlpDiscountPer.TabIndex = 1
        '
        'lblDiscountPer
        '
        Me.lblDiscountPer.AutoSize = True
        Me.lblDiscountPer.DisableRightButtonSwap = False
        Me.lblDiscountPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDiscountPer.Location = New System.Drawing.Point(3, 0)
        Me.lblDiscountPer.Name = "lblDiscountPer"
        Me.lblDiscountPer.SecondaryText = Nothing
        Me.lblDiscountPer.Size = New System.Drawing.Size(CSrate1, 18)
        Me.lblDiscountPer.TabIndex = cFloodCessPer
        Me.lblDiscountPer.Text = "Disc %"
        '
        'txtDiscper
        '
        Me.txtDiscper.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NUMERIC
        Me.txtDiscper.DecimalPlaces = 4
        Me.txtDiscper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscper.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscper.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscper.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscper.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscper.InlineText = "Inv Disc Percentage"
        Me.txtDiscper.IsNegativeAllowed = False
        Me.txtDiscper.Location = New System.Drawing.Point(3, 20)
        Me.txtDiscper.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDiscper.MaxLength = 15
        Me.txtDiscper.MaxLines = 0R
        Me.txtDiscper.MaxValue = 100.0R
        Me.txtDiscper.MinValue = 0R
        Me.txtDiscper.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscper.Name = "txtDiscper"
        Me.txtDiscper.ShowSearchButton = False
        Me.txtDiscper.Size = New System.Drawing.Size(CSrate1, cCCessPer)
        Me.txtDiscper.SuppressNavigation = False
        Me.txtDiscper.TabIndex = cFloodCessAmt
        Me.txtDiscper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscper.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tlpDiscAmt
        '
        Me.tlpDiscAmt.ColumnCount = 1
        Me.tlpDiscAmt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDiscAmt.Controls.Add(Me.lblDiscountAmount, 0, 0)
        Me.tlpDiscAmt.Controls.Add(Me.txtDiscAmount, 0, 1)
        Me.tlpDiscAmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDiscAmt.Location = New System.Drawing.Point(388, 0)
        Me.tlpDiscAmt.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpDiscAmt.Name = "tlpDiscAmt"
        Me.tlpDiscAmt.RowCount = 2
        Me.tlpDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.42553!))
        Me.tlpDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.57447!))
        Me.tlpDiscAmt.Size = New System.Drawing.Size(100, CSrate1)
        Me.tlpDiscAmt.TabIndex = 2
        '
        'lblDiscountAmount
        '
        Me.lblDiscountAmount.AutoSize = True
        Me.lblDiscountAmount.DisableRightButtonSwap = False
        Me.lblDiscountAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDiscountAmount.Location = New System.Drawing.Point(3, 0)
        Me.lblDiscountAmount.Name = "lblDiscountAmount"
        Me.lblDiscountAmount.SecondaryText = Nothing
        Me.lblDiscountAmount.Size = New System.Drawing.Size(94, 18)
        Me.lblDiscountAmount.TabIndex = cStockMRP
        Me.lblDiscountAmount.Text = "Discount Amount"
        '
        'txtDiscAmount
        '
        Me.txtDiscAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NUMERIC
        Me.txtDiscAmount.DecimalPlaces = 4
        Me.txtDiscAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscAmount.InlineText = "InvDiscAmount"
        Me.txtDiscAmount.IsNegativeAllowed = False
        Me.txtDiscAmount.Location = New System.Drawing.Point(3, 20)
        Me.txtDiscAmount.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDiscAmount.MaxLength = 15
        Me.txtDiscAmount.MaxLines = 0R
        Me.txtDiscAmount.MaxValue = 0R
        Me.txtDiscAmount.MinValue = 0R
        Me.txtDiscAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscAmount.Name = "txtDiscAmount"
        Me.txtDiscAmount.ShowSearchButton = False
        Me.txtDiscAmount.Size = New System.Drawing.Size(94, cCCessPer)
        Me.txtDiscAmount.SuppressNavigation = False
        Me.txtDiscAmount.TabIndex = cAgentCommPer
        Me.txtDiscAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tlpRoundOff
        '
        Me.tlpRoundOff.ColumnCount = 1
        Me.tlpRoundOff.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRoundOff.Controls.Add(Me.lblRoundOff, 0, 0)
        Me.tlpRoundOff.Controls.Add(Me.txtRoundOff, 0, 1)
        Me.tlpRoundOff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRoundOff.Location = New System.Drawing.Point(488, 0)
        Me.tlpRoundOff.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRoundOff.Name = "tlpRoundOff"
        Me.tlpRoundOff.RowCount = 2
        Me.tlpRoundOff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.42553!))
        Me.tlpRoundOff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.57447!))
        Me.tlpRoundOff.Size = New System.Drawing.Size(76, CSrate1)
        Me.tlpRoundOff.TabIndex = 3
        '
        'lblRoundOff
        '
        Me.lblRoundOff.AutoSize = True
        Me.lblRoundOff.DisableRightButtonSwap = False
        Me.lblRoundOff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRoundOff.Location = New System.Drawing.Point(3, 0)
        Me.lblRoundOff.Name = "lblRoundOff"
        Me.lblRoundOff.SecondaryText = Nothing
        Me.lblRoundOff.Size = New System.Drawing.Size(70, 18)
        Me.lblRoundOff.TabIndex = cCoolie
        Me.lblRoundOff.Text = "RoundOff"
        '
        'txtRoundOff
        '
        Me.txtRoundOff.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NUMERIC
        Me.txtRoundOff.DecimalPlaces = 4
        Me.txtRoundOff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRoundOff.FocusBackColor = System.Drawing.Color.White
        Me.txtRoundOff.FocusForeColor = System.Drawing.Color.Black
        Me.txtRoundOff.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRoundOff.ForeColor = System.Drawing.Color.Silver
        Me.txtRoundOff.InlineText = "RoundOff"
        Me.txtRoundOff.IsNegativeAllowed = True
        Me.txtRoundOff.Location = New System.Drawing.Point(3, 20)
        Me.txtRoundOff.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRoundOff.MaxLength = 15
        Me.txtRoundOff.MaxLines = 0R
        Me.txtRoundOff.MaxValue = 0R
        Me.txtRoundOff.MinValue = 0R
        Me.txtRoundOff.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.ShowSearchButton = False
        Me.txtRoundOff.Size = New System.Drawing.Size(70, cCCessPer)
        Me.txtRoundOff.SuppressNavigation = False
        Me.txtRoundOff.TabIndex = cBlnOfferItem
        Me.txtRoundOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRoundOff.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tlpOtherExpense
        '
        Me.tlpOtherExpense.ColumnCount = 1
        Me.tlpOtherExpense.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpOtherExpense.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpOtherExpense.Controls.Add(Me.txtOtherExpense, 0, 1)
        Me.tlpOtherExpense.Controls.Add(Me.lblOtherexpense, 0, 0)
        Me.tlpOtherExpense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpOtherExpense.Location = New System.Drawing.Point(564, 0)
        Me.tlpOtherExpense.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpOtherExpense.Name = "tlpOtherExpense"
        Me.tlpOtherExpense.RowCount = 2
        Me.tlpOtherExpense.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.42553!))
    End Sub
End Class
