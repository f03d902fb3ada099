Partial Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInwardtransaction))
        Me.cmbMOP.FormattingEnabled = True
        Me.cmbMOP.Items.AddRange(New Object() {"Cash", "Credit"})
        Me.cmbMOP.Location = New System.Drawing.Point(3, cSRate5Per)
        Me.cmbMOP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbMOP.Name = "cmbMOP"
        Me.cmbMOP.Size = New System.Drawing.Size(99, ctaxable)
        Me.cmbMOP.StrictItemSelect = False
        Me.cmbMOP.SuppressNavigation = False
        Me.cmbMOP.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.DisableRightButtonSwap = False
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.SecondaryText = Nothing
        Me.Label14.Size = New System.Drawing.Size(99, cSRate3Per)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Payment Mode"
        '
        'tlpRefNo
        '
        Me.tlpRefNo.ColumnCount = 1
        Me.tlpRefNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRefNo.Controls.Add(Me.LabelDCS5, 0, 0)
        Me.tlpRefNo.Controls.Add(Me.txtRefNo, 0, 1)
        Me.tlpRefNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRefNo.Location = New System.Drawing.Point(671, 3)
        Me.tlpRefNo.Name = "tlpRefNo"
        Me.tlpRefNo.RowCount = 2
        Me.tlpRefNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpRefNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpRefNo.Size = New System.Drawing.Size(97, 55)
        Me.tlpRefNo.TabIndex = 6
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
        Me.LabelDCS5.Size = New System.Drawing.Size(91, cSRate3Per)
        Me.LabelDCS5.TabIndex = 7
        Me.LabelDCS5.Text = "Reference No"
        '
        'txtRefNo
        '
        Me.txtRefNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtRefNo.DecimalPlaces = 0
        Me.txtRefNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRefNo.FocusBackColor = System.Drawing.Color.White
        Me.txtRefNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtRefNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRefNo.ForeColor = System.Drawing.Color.Silver
        Me.txtRefNo.InlineText = Nothing
        Me.txtRefNo.IsNegativeAllowed = False
        Me.txtRefNo.Location = New System.Drawing.Point(3, cSRate5Per)
        Me.txtRefNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRefNo.MaxLength = cStrOfferDetails
        Me.txtRefNo.MaxLines = 0R
        Me.txtRefNo.MaxValue = 0R
        Me.txtRefNo.MinValue = 0R
        Me.txtRefNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.ShowSearchButton = False
        Me.txtRefNo.Size = New System.Drawing.Size(91, ctaxPer)
        Me.txtRefNo.SuppressNavigation = False
        Me.txtRefNo.TabIndex = 4
        Me.txtRefNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Text
        '
        'tlpCostCentre
        '
        Me.tlpCostCentre.ColumnCount = 1
        Me.tlpCostCentre.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCostCentre.Controls.Add(Me.lblCostcentre, 0, 0)
        Me.tlpCostCentre.Controls.Add(Me.cmbCostCentre, 0, 1)
        Me.tlpCostCentre.Location = New System.Drawing.Point(774, 3)
        Me.tlpCostCentre.Name = "tlpCostCentre"
        Me.tlpCostCentre.RowCount = 2
        Me.tlpCostCentre.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpCostCentre.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpCostCentre.Size = New System.Drawing.Size(107, 55)
        Me.tlpCostCentre.TabIndex = 5
        '
        'lblCostcentre
        '
        Me.lblCostcentre.AutoSize = True
        Me.lblCostcentre.DisableRightButtonSwap = False
        Me.lblCostcentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostcentre.Location = New System.Drawing.Point(3, 0)
        Me.lblCostcentre.Name = "lblCostcentre"
        Me.lblCostcentre.SecondaryText = Nothing
        Me.lblCostcentre.Size = New System.Drawing.Size(101, cSRate3Per)
        Me.lblCostcentre.TabIndex = cSRate4
        Me.lblCostcentre.Text = "Cost Centre"
        '
        'cmbCostCentre
        '
        Me.cmbCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cmbCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCostCentre.FormattingEnabled = True
        Me.cmbCostCentre.Location = New System.Drawing.Point(3, cSRate5Per)
        Me.cmbCostCentre.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbCostCentre.Name = "cmbCostCentre"
        Me.cmbCostCentre.Size = New System.Drawing.Size(101, ctaxable)
        Me.cmbCostCentre.StrictItemSelect = False
        Me.cmbCostCentre.SuppressNavigation = False
        Me.cmbCostCentre.TabIndex = 5
        '
        'tlpEffectiveDate
        '
        Me.tlpEffectiveDate.ColumnCount = 1
        Me.tlpEffectiveDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEffectiveDate.Controls.Add(Me.DtpAccountsEffectiveDate, 0, 1)
        Me.tlpEffectiveDate.Controls.Add(Me.lblEffectivedate, 0, 0)
        Me.tlpEffectiveDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpEffectiveDate.Location = New System.Drawing.Point(887, 3)
        Me.tlpEffectiveDate.Name = "tlpEffectiveDate"
        Me.tlpEffectiveDate.RowCount = 2
        Me.tlpEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEffectiveDate.Size = New System.Drawing.Size(119, 55)
        Me.tlpEffectiveDate.TabIndex = 6
        Me.tlpEffectiveDate.TabStop = True
        '
        'DtpAccountsEffectiveDate
        '
        Me.DtpAccountsEffectiveDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DtpAccountsEffectiveDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpAccountsEffectiveDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpAccountsEffectiveDate.Location = New System.Drawing.Point(3, cSRate4)
        Me.DtpAccountsEffectiveDate.Name = "DtpAccountsEffectiveDate"
        Me.DtpAccountsEffectiveDate.Size = New System.Drawing.Size(113, ctaxable)
        Me.DtpAccountsEffectiveDate.TabIndex = 14
        '
        'lblEffectivedate
        '
        Me.lblEffectivedate.AutoSize = True
        Me.lblEffectivedate.DisableRightButtonSwap = False
        Me.lblEffectivedate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEffectivedate.Location = New System.Drawing.Point(3, 0)
        Me.lblEffectivedate.Name = "lblEffectivedate"
        Me.lblEffectivedate.SecondaryText = Nothing
        Me.lblEffectivedate.Size = New System.Drawing.Size(113, cSRate3Per)
        Me.lblEffectivedate.TabIndex = 13
        Me.lblEffectivedate.Text = "A/c Effective Date"
        '
        'tlpEffectiveDateBs
        '
        Me.tlpEffectiveDateBs.ColumnCount = 1
        Me.tlpEffectiveDateBs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEffectiveDateBs.Controls.Add(Me.LabelDCS41, 0, 0)
        Me.tlpEffectiveDateBs.Controls.Add(Me.DtpAccountsEffectiveDateBS, 0, 2)
        Me.tlpEffectiveDateBs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpEffectiveDateBs.Location = New System.Drawing.Point(3, 64)
        Me.tlpEffectiveDateBs.Name = "tlpEffectiveDateBs"
        Me.tlpEffectiveDateBs.RowCount = 3
        Me.tlpEffectiveDateBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.57357!))
        Me.tlpEffectiveDateBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.040069!))
        Me.tlpEffectiveDateBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.38636!))
        Me.tlpEffectiveDateBs.Size = New System.Drawing.Size(274, 55)
        Me.tlpEffectiveDateBs.TabIndex = 13
        '
        'LabelDCS41
        '
        Me.LabelDCS41.AutoSize = True
        Me.LabelDCS41.DisableRightButtonSwap = False
        Me.LabelDCS41.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS41.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS41.Name = "LabelDCS41"
        Me.LabelDCS41.SecondaryText = Nothing
        Me.LabelDCS41.Size = New System.Drawing.Size(268, cSRate3Per)
        Me.LabelDCS41.TabIndex = 10
        Me.LabelDCS41.Text = "A/c Effective  Date"
        '
        'DtpAccountsEffectiveDateBS
        '
        Me.DtpAccountsEffectiveDateBS.AutoSize = True
        Me.DtpAccountsEffectiveDateBS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DtpAccountsEffectiveDateBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpAccountsEffectiveDateBS.Location = New System.Drawing.Point(0, ctaxable)
        Me.DtpAccountsEffectiveDateBS.Margin = New System.Windows.Forms.Padding(0)
        Me.DtpAccountsEffectiveDateBS.MaximumSize = New System.Drawing.Size(265, cSRate5Per)
        Me.DtpAccountsEffectiveDateBS.MinimumSize = New System.Drawing.Size(265, cSRate5Per)
        Me.DtpAccountsEffectiveDateBS.Name = "DtpAccountsEffectiveDateBS"
        Me.DtpAccountsEffectiveDateBS.Size = New System.Drawing.Size(265, cSRate5Per)
        Me.DtpAccountsEffectiveDateBS.TabIndex = 11
        '
        'tlpStockEffectiveDate
        '
        Me.tlpStockEffectiveDate.ColumnCount = 1
        Me.tlpStockEffectiveDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpStockEffectiveDate.Controls.Add(Me.dtpStockEffectiveDate, 0, 1)
        Me.tlpStockEffectiveDate.Controls.Add(Me.lblStockEffectivedate, 0, 0)
        Me.tlpStockEffectiveDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpStockEffectiveDate.Location = New System.Drawing.Point(283, 64)
        Me.tlpStockEffectiveDate.Name = "tlpStockEffectiveDate"
        Me.tlpStockEffectiveDate.RowCount = 2
        Me.tlpStockEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpStockEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpStockEffectiveDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpStockEffectiveDate.Size = New System.Drawing.Size(129, 55)
        Me.tlpStockEffectiveDate.TabIndex = 7
        '
        'dtpStockEffectiveDate
        '
        Me.dtpStockEffectiveDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpStockEffectiveDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpStockEffectiveDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStockEffectiveDate.Location = New System.Drawing.Point(3, cSRate4)
        Me.dtpStockEffectiveDate.Name = "dtpStockEffectiveDate"
        Me.dtpStockEffectiveDate.Size = New System.Drawing.Size(123, ctaxable)
        Me.dtpStockEffectiveDate.TabIndex = 17
        '
        'lblStockEffectivedate
        '
        Me.lblStockEffectivedate.AutoSize = True
        Me.lblStockEffectivedate.DisableRightButtonSwap = False
        Me.lblStockEffectivedate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStockEffectivedate.Location = New System.Drawing.Point(3, 0)
        Me.lblStockEffectivedate.Name = "lblStockEffectivedate"
        Me.lblStockEffectivedate.SecondaryText = Nothing
        Me.lblStockEffectivedate.Size = New System.Drawing.Size(123, cSRate3Per)
        Me.lblStockEffectivedate.TabIndex = 16
        Me.lblStockEffectivedate.Text = "Stock Effective Date"
        '
        'tlpStockEffectiveDateBs
        '
        Me.tlpStockEffectiveDateBs.ColumnCount = 1
        Me.tlpStockEffectiveDateBs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpStockEffectiveDateBs.Controls.Add(Me.LabelDCS42, 0, 0)
        Me.tlpStockEffectiveDateBs.Controls.Add(Me.dtpStockEffectiveDateBS, 0, 2)
        Me.tlpStockEffectiveDateBs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpStockEffectiveDateBs.Location = New System.Drawing.Point(418, 64)
        Me.tlpStockEffectiveDateBs.Name = "tlpStockEffectiveDateBs"
        Me.tlpStockEffectiveDateBs.RowCount = 3
        Me.tlpStockEffectiveDateBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.19608!))
        Me.tlpStockEffectiveDateBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.960784!))
        Me.tlpStockEffectiveDateBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.84314!))
        Me.tlpStockEffectiveDateBs.Size = New System.Drawing.Size(277, 55)
        Me.tlpStockEffectiveDateBs.TabIndex = 14
        '
        'LabelDCS42
        '
        Me.LabelDCS42.AutoSize = True
        Me.LabelDCS42.DisableRightButtonSwap = False
        Me.LabelDCS42.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS42.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS42.Name = "LabelDCS42"
        Me.LabelDCS42.SecondaryText = Nothing
        Me.LabelDCS42.Size = New System.Drawing.Size(271, cSRate3Per)
        Me.LabelDCS42.TabIndex = 10
        Me.LabelDCS42.Text = "Stock Effective  Date"
        '
        'dtpStockEffectiveDateBS
        '
        Me.dtpStockEffectiveDateBS.AutoSize = True
        Me.dtpStockEffectiveDateBS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtpStockEffectiveDateBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStockEffectiveDateBS.Location = New System.Drawing.Point(0, ctaxable)
        Me.dtpStockEffectiveDateBS.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpStockEffectiveDateBS.MaximumSize = New System.Drawing.Size(265, cSRate5Per)
        Me.dtpStockEffectiveDateBS.MinimumSize = New System.Drawing.Size(265, cSRate5Per)
        Me.dtpStockEffectiveDateBS.Name = "dtpStockEffectiveDateBS"
        Me.dtpStockEffectiveDateBS.Size = New System.Drawing.Size(265, cSRate5Per)
        Me.dtpStockEffectiveDateBS.TabIndex = 11
        '
        'tlpTaxMode
        '
        Me.tlpTaxMode.ColumnCount = 1
        Me.tlpTaxMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxMode.Controls.Add(Me.lblTaxmode, 0, 0)
        Me.tlpTaxMode.Controls.Add(Me.cmbTaxMode, 0, 1)
        Me.tlpTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTaxMode.Location = New System.Drawing.Point(701, 64)
        Me.tlpTaxMode.Name = "tlpTaxMode"
        Me.tlpTaxMode.RowCount = 2
        Me.tlpTaxMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpTaxMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpTaxMode.Size = New System.Drawing.Size(87, 55)
        Me.tlpTaxMode.TabIndex = 8
        Me.tlpTaxMode.TabStop = True
        '
        'lblTaxmode
        '
        Me.lblTaxmode.AutoSize = True
        Me.lblTaxmode.DisableRightButtonSwap = False
        Me.lblTaxmode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTaxmode.Location = New System.Drawing.Point(3, 0)
        Me.lblTaxmode.Name = "lblTaxmode"
        Me.lblTaxmode.SecondaryText = Nothing
        Me.lblTaxmode.Size = New System.Drawing.Size(81, cSRate3Per)
        Me.lblTaxmode.TabIndex = cSRate3Per
        Me.lblTaxmode.Text = "TaxMode"
        '
        'cmbTaxMode
        '
        Me.cmbTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTaxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxMode.FocusBackColor = System.Drawing.Color.White
        Me.cmbTaxMode.FocusForeColor = System.Drawing.Color.Black
        Me.cmbTaxMode.FormattingEnabled = True
        Me.cmbTaxMode.Items.AddRange(New Object() {"<None>", "GST", "VAT"})
        Me.cmbTaxMode.Location = New System.Drawing.Point(3, cSRate5Per)
        Me.cmbTaxMode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbTaxMode.Name = "cmbTaxMode"
        Me.cmbTaxMode.Size = New System.Drawing.Size(81, ctaxable)
        Me.cmbTaxMode.StrictItemSelect = False
        Me.cmbTaxMode.SuppressNavigation = False
        Me.cmbTaxMode.TabIndex = 8
        '
        'tlpStaff
        '
        Me.tlpStaff.ColumnCount = 1
        Me.tlpStaff.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpStaff.Controls.Add(Me.Label13, 0, 0)
        Me.tlpStaff.Controls.Add(Me.cmbStaff, 0, 1)
        Me.tlpStaff.Location = New System.Drawing.Point(794, 64)
        Me.tlpStaff.Name = "tlpStaff"
        Me.tlpStaff.RowCount = 2
        Me.tlpStaff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpStaff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpStaff.Size = New System.Drawing.Size(120, 55)
        Me.tlpStaff.TabIndex = 9
        Me.tlpStaff.TabStop = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.DisableRightButtonSwap = False
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Location = New System.Drawing.Point(3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.SecondaryText = Nothing
        Me.Label13.Size = New System.Drawing.Size(114, cSRate3Per)
        Me.Label13.TabIndex = cMRP
        Me.Label13.Text = "Staff"
        '
        'cmbStaff
        '
        Me.cmbStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaff.FocusBackColor = System.Drawing.Color.White
        Me.cmbStaff.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStaff.FormattingEnabled = True
        Me.cmbStaff.Location = New System.Drawing.Point(3, cSRate5Per)
        Me.cmbStaff.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbStaff.Name = "cmbStaff"
        Me.cmbStaff.Size = New System.Drawing.Size(114, ctaxable)
        Me.cmbStaff.StrictItemSelect = False
        Me.cmbStaff.SuppressNavigation = False
        Me.cmbStaff.TabIndex = 9
        '
        'tlpParty
        '
        Me.tlpParty.ColumnCount = 4
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpParty.Controls.Add(Me.Label1, 0, 0)
        Me.tlpParty.Controls.Add(Me.btnExtra, 3, 1)
        Me.tlpParty.Controls.Add(Me.btnPartyEdit, 2, 1)
        Me.tlpParty.Controls.Add(Me.btnPartyNew, 1, 1)
        Me.tlpParty.Controls.Add(Me.txtpartySearch, 0, 1)
        Me.tlpParty.Controls.Add(Me.lblLedgerBalance, 1, 0)
        Me.tlpParty.Location = New System.Drawing.Point(3, 125)
        Me.tlpParty.Name = "tlpParty"
        Me.tlpParty.RowCount = 2
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpParty.Size = New System.Drawing.Size(251, 55)
        Me.tlpParty.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(166, cSRate3Per)
        Me.Label1.TabIndex = ctax
        Me.Label1.Text = "Vendor  [F12]"
        '
        'btnExtra
        '
        Me.btnExtra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExtra.FlatAppearance.BorderSize = 0
        Me.btnExtra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtra.Image = CType(resources.GetObject("btnExtra.Image"), System.Drawing.Image)
        Me.btnExtra.Location = New System.Drawing.Point(229, cSRate4)
        Me.btnExtra.Name = "btnExtra"
        Me.btnExtra.Size = New System.Drawing.Size(19, cSRate5)
        Me.btnExtra.TabIndex = 100
        Me.btnExtra.TabStop = False
        Me.btnExtra.UseVisualStyleBackColor = True
        '
        'btnPartyEdit
        '
        Me.btnPartyEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPartyEdit.FlatAppearance.BorderSize = 0
        Me.btnPartyEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPartyEdit.Image = CType(resources.GetObject("btnPartyEdit.Image"), System.Drawing.Image)
        Me.btnPartyEdit.Location = New System.Drawing.Point(202, cSRate4)
        Me.btnPartyEdit.Name = "btnPartyEdit"
        Me.btnPartyEdit.Size = New System.Drawing.Size(cSRate2, cSRate5)
        Me.btnPartyEdit.TabIndex = 61
        Me.btnPartyEdit.TabStop = False
        Me.btnPartyEdit.UseVisualStyleBackColor = True
        '
        'btnPartyNew
        '
        Me.btnPartyNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPartyNew.FlatAppearance.BorderSize = 0
        Me.btnPartyNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPartyNew.Image = CType(resources.GetObject("btnPartyNew.Image"), System.Drawing.Image)
        Me.btnPartyNew.Location = New System.Drawing.Point(175, cSRate4)
        Me.btnPartyNew.Name = "btnPartyNew"
        Me.btnPartyNew.Size = New System.Drawing.Size(cSRate2, cSRate5)
        Me.btnPartyNew.TabIndex = 60
        Me.btnPartyNew.TabStop = False
        Me.btnPartyNew.UseVisualStyleBackColor = True
        '
        'txtpartySearch
        '
        Me.txtpartySearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartySearch.Location = New System.Drawing.Point(3, cSRate4)
        Me.txtpartySearch.MaxLength = 120
        Me.txtpartySearch.Name = "txtpartySearch"
        Me.txtpartySearch.Size = New System.Drawing.Size(166, ctaxable)
        Me.txtpartySearch.TabIndex = 10
        '
        'lblLedgerBalance
        '
        Me.lblLedgerBalance.AutoSize = True
        Me.lblLedgerBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlpParty.SetColumnSpan(Me.lblLedgerBalance, 3)
        Me.lblLedgerBalance.DisableRightButtonSwap = False
        Me.lblLedgerBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLedgerBalance.Location = New System.Drawing.Point(175, 0)
        Me.lblLedgerBalance.Name = "lblLedgerBalance"
        Me.lblLedgerBalance.SecondaryText = Nothing
        Me.lblLedgerBalance.Size = New System.Drawing.Size(73, cSRate3Per)
        Me.lblLedgerBalance.TabIndex = cSGST
        Me.lblLedgerBalance.Text = "000"
        Me.lblLedgerBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpMobileNo
        '
        Me.tlpMobileNo.ColumnCount = 1
        Me.tlpMobileNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMobileNo.Controls.Add(Me.txtMobileNo, 0, 1)
        Me.tlpMobileNo.Controls.Add(Me.LabelDCS19, 0, 0)
        Me.tlpMobileNo.Location = New System.Drawing.Point(260, 125)
        Me.tlpMobileNo.Name = "tlpMobileNo"
        Me.tlpMobileNo.RowCount = 2
        Me.tlpMobileNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpMobileNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpMobileNo.Size = New System.Drawing.Size(104, 55)
        Me.tlpMobileNo.TabIndex = 8
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMobileNo.Location = New System.Drawing.Point(3, cSRate4)
        Me.txtMobileNo.MaxLength = 20
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(98, ctaxable)
        Me.txtMobileNo.TabIndex = 10
        Me.txtMobileNo.TabStop = False
        '
        'LabelDCS19
        '
        Me.LabelDCS19.AutoSize = True
        Me.LabelDCS19.DisableRightButtonSwap = False
        Me.LabelDCS19.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS19.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS19.Name = "LabelDCS19"
        Me.LabelDCS19.SecondaryText = Nothing
        Me.LabelDCS19.Size = New System.Drawing.Size(98, cSRate3Per)
        Me.LabelDCS19.TabIndex = cNetAmount
        Me.LabelDCS19.Text = "Mobile No"
        '
        'tlpTaxRegnNo
        '
        Me.tlpTaxRegnNo.ColumnCount = 1
        Me.tlpTaxRegnNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxRegnNo.Controls.Add(Me.txtGSTNo, 0, 1)
        Me.tlpTaxRegnNo.Controls.Add(Me.LabelDCS23, 0, 0)
        Me.tlpTaxRegnNo.Location = New System.Drawing.Point(370, 125)
        Me.tlpTaxRegnNo.Name = "tlpTaxRegnNo"
        Me.tlpTaxRegnNo.RowCount = 2
        Me.tlpTaxRegnNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpTaxRegnNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpTaxRegnNo.Size = New System.Drawing.Size(105, 55)
        Me.tlpTaxRegnNo.TabIndex = 0
        '
        'txtGSTNo
        '
        Me.txtGSTNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtGSTNo.DecimalPlaces = 0
        Me.txtGSTNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGSTNo.FocusBackColor = System.Drawing.Color.White
        Me.txtGSTNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtGSTNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtGSTNo.ForeColor = System.Drawing.Color.Silver
        Me.txtGSTNo.InlineText = "Enter VAT/GST/ TAX ID number here"
        Me.txtGSTNo.IsNegativeAllowed = False
        Me.txtGSTNo.Location = New System.Drawing.Point(3, cSRate5Per)
        Me.txtGSTNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGSTNo.MaxLength = ctaxPer
        Me.txtGSTNo.MaxLines = 0R
        Me.txtGSTNo.MaxValue = 0R
        Me.txtGSTNo.MinValue = 0R
        Me.txtGSTNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGSTNo.Name = "txtGSTNo"
        Me.txtGSTNo.ShowSearchButton = False
        Me.txtGSTNo.Size = New System.Drawing.Size(99, ctaxPer)
        Me.txtGSTNo.SuppressNavigation = False
        Me.txtGSTNo.TabIndex = 11
        Me.txtGSTNo.TabStop = False
        Me.txtGSTNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Text
        '
        'LabelDCS23
        '
        Me.LabelDCS23.AutoSize = True
        Me.LabelDCS23.DisableRightButtonSwap = False
        Me.LabelDCS23.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS23.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS23.Name = "LabelDCS23"
        Me.LabelDCS23.SecondaryText = Nothing
        Me.LabelDCS23.Size = New System.Drawing.Size(99, cSRate3Per)
        Me.LabelDCS23.TabIndex = cItemID
        Me.LabelDCS23.Text = "Tax Regn No"
        '
        'tlpStateCode
        '
        Me.tlpStateCode.ColumnCount = 1
        Me.tlpStateCode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpStateCode.Controls.Add(Me.LBLsTATE, 0, 0)
        Me.tlpStateCode.Controls.Add(Me.cmbStateCode, 0, 1)
        Me.tlpStateCode.Location = New System.Drawing.Point(481, 125)
        Me.tlpStateCode.Name = "tlpStateCode"
        Me.tlpStateCode.RowCount = 2
        Me.tlpStateCode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpStateCode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpStateCode.Size = New System.Drawing.Size(97, 55)
        Me.tlpStateCode.TabIndex = 12
        '
        'LBLsTATE
        '
        Me.LBLsTATE.AutoSize = True
        Me.LBLsTATE.DisableRightButtonSwap = False
        Me.LBLsTATE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LBLsTATE.Location = New System.Drawing.Point(3, 0)
        Me.LBLsTATE.Name = "LBLsTATE"
        Me.LBLsTATE.SecondaryText = Nothing
        Me.LBLsTATE.Size = New System.Drawing.Size(91, cSRate3Per)
        Me.LBLsTATE.TabIndex = cGrossValueAfterRateDiscount
        Me.LBLsTATE.Text = "State Code"
        '
        'cmbStateCode
        '
        Me.cmbStateCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStateCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStateCode.FocusBackColor = System.Drawing.Color.White
        Me.cmbStateCode.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStateCode.FormattingEnabled = True
        Me.cmbStateCode.Location = New System.Drawing.Point(3, cSRate4)
        Me.cmbStateCode.Name = "cmbStateCode"
        Me.cmbStateCode.Size = New System.Drawing.Size(91, ctaxable)
        Me.cmbStateCode.StrictItemSelect = False
        Me.cmbStateCode.SuppressNavigation = False
        Me.cmbStateCode.TabIndex = 12
        '
        'tlpBillType
        '
        Me.tlpBillType.ColumnCount = 1
        Me.tlpBillType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBillType.Controls.Add(Me.lblBillType, 0, 0)
        Me.tlpBillType.Controls.Add(Me.cmbBillType, 0, 1)
        Me.tlpBillType.Location = New System.Drawing.Point(584, 125)
        Me.tlpBillType.Name = "tlpBillType"
        Me.tlpBillType.RowCount = 2
        Me.tlpBillType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpBillType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpBillType.Size = New System.Drawing.Size(96, 55)
        Me.tlpBillType.TabIndex = 13
        Me.tlpBillType.TabStop = True
        '
        'lblBillType
        '
        Me.lblBillType.AutoSize = True
        Me.lblBillType.DisableRightButtonSwap = False
        Me.lblBillType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBillType.Location = New System.Drawing.Point(3, 0)
        Me.lblBillType.Name = "lblBillType"
        Me.lblBillType.SecondaryText = Nothing
        Me.lblBillType.Size = New System.Drawing.Size(90, cSRate3Per)
        Me.lblBillType.TabIndex = cFloodCessPer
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
        Me.cmbBillType.Location = New System.Drawing.Point(3, cSRate4)
        Me.cmbBillType.Name = "cmbBillType"
        Me.cmbBillType.Size = New System.Drawing.Size(90, ctaxable)
        Me.cmbBillType.StrictItemSelect = True
        Me.cmbBillType.SuppressNavigation = False
        Me.cmbBillType.TabIndex = 13
        '
        'chkInTransit
        '
        Me.chkInTransit.Location = New System.Drawing.Point(686, 125)
        Me.chkInTransit.Name = "chkInTransit"
        Me.chkInTransit.Size = New System.Drawing.Size(86, 52)
        Me.chkInTransit.TabIndex = cStockMRP
        Me.chkInTransit.TabStop = False
        Me.chkInTransit.Text = "Stock In Transit"
        Me.chkInTransit.UseVisualStyleBackColor = True
        '
        'chkApplyFloodCess
        '
        Me.chkApplyFloodCess.Location = New System.Drawing.Point(778, 125)
        Me.chkApplyFloodCess.Name = "chkApplyFloodCess"
        Me.chkApplyFloodCess.Size = New System.Drawing.Size(90, cAgentCommPer)
        Me.chkApplyFloodCess.TabIndex = 14
        Me.chkApplyFloodCess.Text = "Apply FloodCess"
        Me.chkApplyFloodCess.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(462, 4)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(ctax, cSRate3Per)
        Me.btnRefresh.TabIndex = cRateinclusive
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(425, 4)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(ctax, cSRate3Per)
        Me.btnDelete.TabIndex = cItemID
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(388, 4)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(ctax, cSRate3Per)
        Me.btnCancel.TabIndex = CcessAmt
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnConvert
        '
        Me.btnConvert.FlatAppearance.BorderSize = 0
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvert.Image = CType(resources.GetObject("btnConvert.Image"), System.Drawing.Image)
        Me.btnConvert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConvert.Location = New System.Drawing.Point(573, 3)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(ctax, cSRate3Per)
        Me.btnConvert.TabIndex = 96
        Me.btnConvert.TabStop = False
        Me.btnConvert.Text = "Convert"
        Me.btnConvert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.FlatAppearance.BorderSize = 0
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.Location = New System.Drawing.Point(536, 4)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(ctax, 20)
        Me.btnExcel.TabIndex = cAgentCommPer
        Me.btnExcel.TabStop = False
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btngrid
        '
        Me.btngrid.FlatAppearance.BorderSize = 0
        Me.btngrid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngrid.Image = CType(resources.GetObject("btngrid.Image"), System.Drawing.Image)
        Me.btngrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btngrid.Location = New System.Drawing.Point(499, 3)
        Me.btngrid.Name = "btngrid"
        Me.btngrid.Size = New System.Drawing.Size(ctax, cSRate3Per)
        Me.btngrid.TabIndex = 95
        Me.btngrid.TabStop = False
        Me.btngrid.Text = "Expand"
        Me.btngrid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btngrid.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(cCCompCessQty, 4)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(cCGST, cSRate2)
        Me.btnSearch.TabIndex = cFloodCessAmt
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(83, 4)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(cCGST, cSRate2)
        Me.btnNext.TabIndex = cFloodCessPer
        Me.btnNext.TabStop = False
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrevious.FlatAppearance.BorderSize = 0
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Image = CType(resources.GetObject("btnPrevious.Image"), System.Drawing.Image)
        Me.btnPrevious.Location = New System.Drawing.Point(3, 4)
        Me.btnPrevious.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(cCGST, cSRate2)
        Me.btnPrevious.TabIndex = cCCompCessQty
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnsettings
        '
        Me.btnsettings.FlatAppearance.BorderSize = 0
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = CType(resources.GetObject("btnsettings.Image"), System.Drawing.Image)
        Me.btnsettings.Location = New System.Drawing.Point(610, 4)
        Me.btnsettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(cCCessPer, 20)
        Me.btnsettings.TabIndex = cBlnOfferItem
        Me.btnsettings.TabStop = False
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'panelsearch
        '
        Me.panelsearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelsearch.Controls.Add(Me.tlpitem)
        Me.panelsearch.Location = New System.Drawing.Point(82, 278)
        Me.panelsearch.Name = "panelsearch"
        Me.panelsearch.Size = New System.Drawing.Size(888, 328)
        Me.panelsearch.TabIndex = 2
        Me.panelsearch.Visible = False
        '
        'tlpitem
        '
        Me.tlpitem.ColumnCount = 8
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.Controls.Add(Me.Label3, 0, 3)
        Me.tlpitem.Controls.Add(Me.btnBatchCreate, 6, 0)
        Me.tlpitem.Controls.Add(Me.btnItemEdit, 4, 0)
        Me.tlpitem.Controls.Add(Me.btnNew, 3, 0)
        Me.tlpitem.Controls.Add(Me.btnView, 5, 0)
        Me.tlpitem.Controls.Add(Me.cboSearchType, 0, 1)
        Me.tlpitem.Controls.Add(Me.BTNrEFRESHsUBWINDOW, 2, 0)
        Me.tlpitem.Controls.Add(Me.btnPrintbarCode, 7, 0)
        Me.tlpitem.Controls.Add(Me.lblVirtuaSearch, 0, 0)
        Me.tlpitem.Controls.Add(Me.dgvSubMenu, 0, 2)
        Me.tlpitem.Controls.Add(Me.tlpQOH, 1, 1)
        Me.tlpitem.Controls.Add(Me.lblSelected, 1, 0)
        Me.tlpitem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpitem.Location = New System.Drawing.Point(0, 0)
        Me.tlpitem.Name = "tlpitem"
        Me.tlpitem.RowCount = 4
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpitem.Size = New System.Drawing.Size(884, 324)
        Me.tlpitem.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tlpitem.SetColumnSpan(Me.Label3, 8)
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(878, 20)
        Me.Label3.TabIndex = 11
        '
    End Sub

End Class
