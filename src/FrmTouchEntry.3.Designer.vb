Imports DCSCustomControls

Partial Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'two
        '
        Me.two.DisableRightButtonSwap = False
        Me.two.Dock = System.Windows.Forms.DockStyle.Fill
        Me.two.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.two.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.two.Location = New System.Drawing.Point(72, 0)
        Me.two.Name = "two"
        Me.two.SecondaryText = Nothing
        Me.two.Size = New System.Drawing.Size(63, cStrOfferDetails)
        Me.two.TabIndex = 16
        Me.two.Tag = "2"
        Me.two.Text = "2"
        Me.two.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'One
        '
        Me.One.BackColor = System.Drawing.Color.Transparent
        Me.One.DisableRightButtonSwap = False
        Me.One.Dock = System.Windows.Forms.DockStyle.Fill
        Me.One.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.One.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.One.Location = New System.Drawing.Point(3, 0)
        Me.One.Name = "One"
        Me.One.SecondaryText = Nothing
        Me.One.Size = New System.Drawing.Size(63, cStrOfferDetails)
        Me.One.TabIndex = 15
        Me.One.Tag = "1"
        Me.One.Text = "1"
        Me.One.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEnter
        '
        Me.btnEnter.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.tlpNumericPad.SetColumnSpan(Me.btnEnter, 2)
        Me.btnEnter.DisableRightButtonSwap = False
        Me.btnEnter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEnter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnter.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnter.Location = New System.Drawing.Point(142, 119)
        Me.btnEnter.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.SecondaryText = Nothing
        Me.btnEnter.Size = New System.Drawing.Size(133, cCoolie)
        Me.btnEnter.TabIndex = cItemID
        Me.btnEnter.Tag = "Enter"
        Me.btnEnter.Text = "Enter"
        Me.btnEnter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flpButtons
        '
        Me.tlpNumericPad.SetColumnSpan(Me.flpButtons, 4)
        Me.flpButtons.Controls.Add(Me.btnrate)
        Me.flpButtons.Controls.Add(Me.btnOffer)
        Me.flpButtons.Controls.Add(Me.btnDiscount)
        Me.flpButtons.Controls.Add(Me.btnParty)
        Me.flpButtons.Controls.Add(Me.btnMobile)
        Me.flpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpButtons.Location = New System.Drawing.Point(0, 160)
        Me.flpButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.flpButtons.Name = "flpButtons"
        Me.flpButtons.Size = New System.Drawing.Size(279, 48)
        Me.flpButtons.TabIndex = cGrossValueAfterRateDiscount
        '
        'btnrate
        '
        Me.btnrate.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnrate.FlatAppearance.BorderSize = 0
        Me.btnrate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnrate.Image = My.Resources.Resources.edit_rate21
        Me.btnrate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnrate.Location = New System.Drawing.Point(3, 3)
        Me.btnrate.Name = "btnrate"
        Me.btnrate.Size = New System.Drawing.Size(86, 45)
        Me.btnrate.TabIndex = 46
        Me.btnrate.Text = "Edit Rate"
        Me.btnrate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnrate.UseVisualStyleBackColor = True
        '
        'btnOffer
        '
        Me.btnOffer.FlatAppearance.BorderSize = 0
        Me.btnOffer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOffer.Image = My.Resources.Resources.offer21
        Me.btnOffer.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOffer.Location = New System.Drawing.Point(95, 3)
        Me.btnOffer.Name = "btnOffer"
        Me.btnOffer.Size = New System.Drawing.Size(86, 45)
        Me.btnOffer.TabIndex = 101
        Me.btnOffer.TabStop = False
        Me.btnOffer.Text = "Offer"
        Me.btnOffer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOffer.UseVisualStyleBackColor = True
        '
        'btnDiscount
        '
        Me.btnDiscount.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnDiscount.FlatAppearance.BorderSize = 0
        Me.btnDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDiscount.Image = My.Resources.Resources.Discount21
        Me.btnDiscount.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDiscount.Location = New System.Drawing.Point(187, 3)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.Size = New System.Drawing.Size(86, 45)
        Me.btnDiscount.TabIndex = 49
        Me.btnDiscount.Text = "Discount"
        Me.btnDiscount.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDiscount.UseVisualStyleBackColor = True
        '
        'btnParty
        '
        Me.btnParty.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnParty.FlatAppearance.BorderSize = 0
        Me.btnParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParty.Image = My.Resources.Resources.party21
        Me.btnParty.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParty.Location = New System.Drawing.Point(3, 54)
        Me.btnParty.Name = "btnParty"
        Me.btnParty.Size = New System.Drawing.Size(86, 45)
        Me.btnParty.TabIndex = 47
        Me.btnParty.Text = "Customer"
        Me.btnParty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnParty.UseVisualStyleBackColor = True
        '
        'btnMobile
        '
        Me.btnMobile.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnMobile.FlatAppearance.BorderSize = 0
        Me.btnMobile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMobile.Image = My.Resources.Resources.mobile_new
        Me.btnMobile.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMobile.Location = New System.Drawing.Point(95, 54)
        Me.btnMobile.Name = "btnMobile"
        Me.btnMobile.Size = New System.Drawing.Size(86, 45)
        Me.btnMobile.TabIndex = 48
        Me.btnMobile.Text = "Mobile"
        Me.btnMobile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMobile.UseVisualStyleBackColor = True
        '
        'BackSpace
        '
        Me.BackSpace.BackColor = System.Drawing.Color.Firebrick
        Me.BackSpace.DisableRightButtonSwap = False
        Me.BackSpace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BackSpace.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackSpace.Location = New System.Drawing.Point(73, 119)
        Me.BackSpace.Margin = New System.Windows.Forms.Padding(4)
        Me.BackSpace.Name = "BackSpace"
        Me.BackSpace.SecondaryText = Nothing
        Me.BackSpace.Size = New System.Drawing.Size(61, cCoolie)
        Me.BackSpace.TabIndex = cNetAmount
        Me.BackSpace.Tag = "Back"
        Me.BackSpace.Text = "Back"
        Me.BackSpace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.btnItemSearch, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnBatchCode, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtSearch, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelDCS9, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(279, 52)
        Me.TableLayoutPanel6.TabIndex = 1
        '
        'btnItemSearch
        '
        Me.btnItemSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnItemSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItemSearch.Image = My.Resources.Resources.search_NW
        Me.btnItemSearch.Location = New System.Drawing.Point(167, 5)
        Me.btnItemSearch.Margin = New System.Windows.Forms.Padding(5)
        Me.btnItemSearch.Name = "btnItemSearch"
        Me.TableLayoutPanel6.SetRowSpan(Me.btnItemSearch, 2)
        Me.btnItemSearch.Size = New System.Drawing.Size(50, CMinRate)
        Me.btnItemSearch.TabIndex = 14
        Me.btnItemSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnItemSearch.UseVisualStyleBackColor = True
        '
        'btnBatchCode
        '
        Me.btnBatchCode.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnBatchCode.AutoSize = True
        Me.btnBatchCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBatchCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatchCode.Image = My.Resources.Resources.barcode
        Me.btnBatchCode.Location = New System.Drawing.Point(227, 5)
        Me.btnBatchCode.Margin = New System.Windows.Forms.Padding(5)
        Me.btnBatchCode.Name = "btnBatchCode"
        Me.TableLayoutPanel6.SetRowSpan(Me.btnBatchCode, 2)
        Me.btnBatchCode.Size = New System.Drawing.Size(47, CMinRate)
        Me.btnBatchCode.TabIndex = 16
        Me.btnBatchCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBatchCode.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(3, cCGST)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(156, cFloodCessAmt)
        Me.txtSearch.TabIndex = 15
        '
        'LabelDCS9
        '
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS9.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(156, ctax)
        Me.LabelDCS9.TabIndex = 17
        Me.LabelDCS9.Text = "BatchCode"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.tbpInvoice)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Location = New System.Drawing.Point(0, 0)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(285, 266)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'tbpInvoice
        '
        Me.tbpInvoice.ColumnCount = 3
        Me.tbpInvoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tbpInvoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tbpInvoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tbpInvoice.Controls.Add(Me.lblPaymentMode, 0, 6)
        Me.tbpInvoice.Controls.Add(Me.cmbMOP, 1, 6)
        Me.tbpInvoice.Controls.Add(Me.btngrid, 0, 11)
        Me.tbpInvoice.Controls.Add(Me.btnFill, 0, 11)
        Me.tbpInvoice.Controls.Add(Me.txtItemName, 0, 10)
        Me.tbpInvoice.Controls.Add(Me.txtRate, 0, 10)
        Me.tbpInvoice.Controls.Add(Me.txtItemDiscPer, 0, 10)
        Me.tbpInvoice.Controls.Add(Me.TableLayoutPanelDCS6, 0, 9)
        Me.tbpInvoice.Controls.Add(Me.txtInwords, 2, 8)
        Me.tbpInvoice.Controls.Add(Me.txtNetAmount, 1, 8)
        Me.tbpInvoice.Controls.Add(Me.txtRefNo, 0, 1)
        Me.tbpInvoice.Controls.Add(Me.lblRefNo, 0, 0)
        Me.tbpInvoice.Controls.Add(Me.lblInvoiceTime, 1, 0)
        Me.tbpInvoice.Controls.Add(Me.dtpVchTime, 1, 1)
        Me.tbpInvoice.Controls.Add(Me.lblEffectiveDate, 2, 0)
        Me.tbpInvoice.Controls.Add(Me.DtpEffectiveDate, 2, 1)
        Me.tbpInvoice.Controls.Add(Me.cmbTaxMode, 0, 3)
        Me.tbpInvoice.Controls.Add(Me.lblBillType, 1, 2)
        Me.tbpInvoice.Controls.Add(Me.cmbBillType, 1, 3)
        Me.tbpInvoice.Controls.Add(Me.lblCostcentre, 2, 2)
        Me.tbpInvoice.Controls.Add(Me.cmbCostCentre, 2, 3)
        Me.tbpInvoice.Controls.Add(Me.lblAgent, 0, 4)
        Me.tbpInvoice.Controls.Add(Me.cmbagent, 0, 5)
        Me.tbpInvoice.Controls.Add(Me.lblTaxmode, 0, 2)
        Me.tbpInvoice.Controls.Add(Me.TXTqTY, 0, 8)
        Me.tbpInvoice.Controls.Add(Me.txtItemDiscAmount, 1, 5)
        Me.tbpInvoice.Controls.Add(Me.txttaxper, 2, 5)
        Me.tbpInvoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbpInvoice.Location = New System.Drawing.Point(3, 3)
        Me.tbpInvoice.Name = "tbpInvoice"
        Me.tbpInvoice.RowCount = 12
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.tbpInvoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbpInvoice.Size = New System.Drawing.Size(279, 260)
        Me.tbpInvoice.TabIndex = 4
        '
        'lblPaymentMode
        '
        Me.lblPaymentMode.AutoSize = True
        Me.lblPaymentMode.DisableRightButtonSwap = False
        Me.lblPaymentMode.Location = New System.Drawing.Point(3, 126)
        Me.lblPaymentMode.Name = "lblPaymentMode"
        Me.lblPaymentMode.SecondaryText = Nothing
        Me.lblPaymentMode.Size = New System.Drawing.Size(81, cIGST)
        Me.lblPaymentMode.TabIndex = cAPRate
        Me.lblPaymentMode.Text = "Payment Mode"
        '
        'cmbMOP
        '
        Me.cmbMOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMOP.FocusBackColor = System.Drawing.Color.White
        Me.cmbMOP.FocusForeColor = System.Drawing.Color.Black
        Me.cmbMOP.FormattingEnabled = True
        Me.cmbMOP.Items.AddRange(New Object() {"Cash", "Credit", "Mixed", "Counter", "Card"})
        Me.cmbMOP.Location = New System.Drawing.Point(95, 131)
        Me.cmbMOP.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmbMOP.Name = "cmbMOP"
        Me.cmbMOP.Size = New System.Drawing.Size(84, cGrossValueAfterRateDiscount)
        Me.cmbMOP.StrictItemSelect = False
        Me.cmbMOP.SuppressNavigation = False
        Me.cmbMOP.TabIndex = 15
        '
        'btngrid
        '
        Me.btngrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btngrid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngrid.Image = My.Resources.Resources.expand2020
        Me.btngrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btngrid.Location = New System.Drawing.Point(3, 223)
        Me.btngrid.Name = "btngrid"
        Me.btngrid.Size = New System.Drawing.Size(86, cFloodCessAmt)
        Me.btngrid.TabIndex = 98
        Me.btngrid.TabStop = False
        Me.btngrid.Text = "Expand"
        Me.btngrid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btngrid.UseVisualStyleBackColor = True
        '
        'btnFill
        '
        Me.btnFill.Image = My.Resources.Resources.add
        Me.btnFill.Location = New System.Drawing.Point(95, 223)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(cItemID, 19)
        Me.btnFill.TabIndex = 94
        Me.btnFill.UseVisualStyleBackColor = True
        Me.btnFill.Visible = False
        '
        'txtItemName
        '
        Me.txtItemName.AutoSize = True
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemName.DisableRightButtonSwap = False
        Me.txtItemName.Location = New System.Drawing.Point(95, 194)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.SecondaryText = Nothing
        Me.txtItemName.Size = New System.Drawing.Size(2, cNetAmount)
        Me.txtItemName.TabIndex = 93
        Me.txtItemName.Visible = False
        '
        'txtRate
        '
        Me.txtRate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericDataType
        Me.txtRate.DecimalPlaces = 4
        Me.txtRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRate.FocusBackColor = System.Drawing.Color.White
        Me.txtRate.FocusForeColor = System.Drawing.Color.Black
        Me.txtRate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRate.ForeColor = System.Drawing.Color.Silver
        Me.txtRate.InlineText = "Rate"
        Me.txtRate.IsNegativeAllowed = False
        Me.txtRate.Location = New System.Drawing.Point(3, 197)
        Me.txtRate.MaxLength = 15
        Me.txtRate.MaxLines = 0.0R
        Me.txtRate.MaxValue = 0.0R
        Me.txtRate.MinValue = 0.0R
        Me.txtRate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.ShowSearchButton = False
        Me.txtRate.Size = New System.Drawing.Size(86, cNonTaxable)
        Me.txtRate.SuppressNavigation = False
        Me.txtRate.TabIndex = 92
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txtRate.Visible = False
        '
        'txtItemDiscPer
        '
        Me.txtItemDiscPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericDataType
        Me.txtItemDiscPer.DecimalPlaces = 4
        Me.txtItemDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemDiscPer.FocusBackColor = System.Drawing.Color.White
        Me.txtItemDiscPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemDiscPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItemDiscPer.ForeColor = System.Drawing.Color.Silver
        Me.txtItemDiscPer.InlineText = "Discount %"
        Me.txtItemDiscPer.IsNegativeAllowed = False
        Me.txtItemDiscPer.Location = New System.Drawing.Point(188, 197)
        Me.txtItemDiscPer.MaxLength = 15
        Me.txtItemDiscPer.MaxLines = 0.0R
        Me.txtItemDiscPer.MaxValue = 0.0R
        Me.txtItemDiscPer.MinValue = 0.0R
        Me.txtItemDiscPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemDiscPer.Name = "txtItemDiscPer"
        Me.txtItemDiscPer.ShowSearchButton = False
        Me.txtItemDiscPer.Size = New System.Drawing.Size(88, cNonTaxable)
        Me.txtItemDiscPer.SuppressNavigation = False
        Me.txtItemDiscPer.TabIndex = 91
        Me.txtItemDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtItemDiscPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txtItemDiscPer.Visible = False
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 6
        Me.tbpInvoice.SetColumnSpan(Me.TableLayoutPanelDCS6, 3)
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnDelete, 5, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.txtRateDiscPer, 0, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.txtFree, 1, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.txtSerialNo, 2, 0)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 192)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 1
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(273, 1)
        Me.TableLayoutPanelDCS6.TabIndex = 89
        Me.TableLayoutPanelDCS6.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(228, 5)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(CMinRate, 1)
        Me.btnDelete.TabIndex = 72
        Me.btnDelete.Text = "Delete F7"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.btnDelete.Visible = False
        '
        'txtRateDiscPer
        '
        Me.txtRateDiscPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericDataType
        Me.txtRateDiscPer.DecimalPlaces = 0
        Me.txtRateDiscPer.FocusBackColor = System.Drawing.Color.White
        Me.txtRateDiscPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtRateDiscPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRateDiscPer.ForeColor = System.Drawing.Color.Silver
        Me.txtRateDiscPer.InlineText = "Rate Discount%"
        Me.txtRateDiscPer.IsNegativeAllowed = False
        Me.txtRateDiscPer.Location = New System.Drawing.Point(3, 3)
        Me.txtRateDiscPer.MaxLines = 0.0R
        Me.txtRateDiscPer.MaxValue = 0.0R
        Me.txtRateDiscPer.MinValue = 0.0R
        Me.txtRateDiscPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRateDiscPer.Name = "txtRateDiscPer"
        Me.txtRateDiscPer.ShowSearchButton = False
        Me.txtRateDiscPer.Size = New System.Drawing.Size(cBlnOfferItem, cNonTaxable)
        Me.txtRateDiscPer.SuppressNavigation = False
        Me.txtRateDiscPer.TabIndex = 67
        Me.txtRateDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRateDiscPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txtRateDiscPer.Visible = False
        '
        'txtFree
        '
        Me.txtFree.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericDataType
        Me.txtFree.DecimalPlaces = 0
        Me.txtFree.FocusBackColor = System.Drawing.Color.White
        Me.txtFree.FocusForeColor = System.Drawing.Color.Black
        Me.txtFree.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtFree.ForeColor = System.Drawing.Color.Silver
        Me.txtFree.InlineText = "Free Qty"
        Me.txtFree.IsNegativeAllowed = False
        Me.txtFree.Location = New System.Drawing.Point(48, 3)
        Me.txtFree.MaxLines = 0.0R
        Me.txtFree.MaxValue = 0.0R
        Me.txtFree.MinValue = 0.0R
        Me.txtFree.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFree.Name = "txtFree"
        Me.txtFree.ShowSearchButton = False
        Me.txtFree.Size = New System.Drawing.Size(cBlnOfferItem, cNonTaxable)
        Me.txtFree.SuppressNavigation = False
        Me.txtFree.TabIndex = 66
        Me.txtFree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFree.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txtFree.Visible = False
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtSerialNo.DecimalPlaces = 0
        Me.txtSerialNo.FocusBackColor = System.Drawing.Color.White
        Me.txtSerialNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerialNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerialNo.ForeColor = System.Drawing.Color.Silver
        Me.txtSerialNo.InlineText = "Serial Number"
        Me.txtSerialNo.IsNegativeAllowed = False
        Me.txtSerialNo.Location = New System.Drawing.Point(93, 3)
        Me.txtSerialNo.MaxLines = 0.0R
        Me.txtSerialNo.MaxValue = 0.0R
        Me.txtSerialNo.MinValue = 0.0R
        Me.txtSerialNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.ShowSearchButton = False
        Me.txtSerialNo.Size = New System.Drawing.Size(cBlnOfferItem, cNonTaxable)
        Me.txtSerialNo.SuppressNavigation = False
        Me.txtSerialNo.TabIndex = 69
        Me.txtSerialNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txtSerialNo.Visible = False
        '
        'txtInwords
        '
        Me.txtInwords.DisableRightButtonSwap = False
        Me.txtInwords.Location = New System.Drawing.Point(188, 168)
        Me.txtInwords.Name = "txtInwords"
        Me.txtInwords.SecondaryText = Nothing
        Me.txtInwords.Size = New System.Drawing.Size(CMaxRate, cIGST)
        Me.txtInwords.TabIndex = 76
        Me.txtInwords.Text = "Label3"
        Me.txtInwords.Visible = False
        '
        'txtNetAmount
        '
        Me.txtNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmount.DisableRightButtonSwap = False
        Me.txtNetAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNetAmount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtNetAmount.Location = New System.Drawing.Point(95, 168)
        Me.txtNetAmount.Name = "txtNetAmount"
        Me.txtNetAmount.SecondaryText = Nothing
        Me.txtNetAmount.Size = New System.Drawing.Size(87, cIGST)
        Me.txtNetAmount.TabIndex = 70
        Me.txtNetAmount.Text = "NetAmount"
        Me.txtNetAmount.Visible = False
        '
        'txtRefNo
        '
        Me.txtRefNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtRefNo.DecimalPlaces = 0
        Me.txtRefNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRefNo.FocusBackColor = System.Drawing.Color.White
        Me.txtRefNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtRefNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRefNo.ForeColor = System.Drawing.Color.Silver
        Me.txtRefNo.InlineText = Nothing
        Me.txtRefNo.IsNegativeAllowed = False
        Me.txtRefNo.Location = New System.Drawing.Point(3, cItemID)
        Me.txtRefNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.txtRefNo.MaxLength = 50
        Me.txtRefNo.MaxLines = 0.0R
        Me.txtRefNo.MaxValue = 0.0R
        Me.txtRefNo.MinValue = 0.0R
        Me.txtRefNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.ShowSearchButton = False
        Me.txtRefNo.Size = New System.Drawing.Size(86, cNonTaxable)
        Me.txtRefNo.SuppressNavigation = False
        Me.txtRefNo.TabIndex = cNonTaxable
        Me.txtRefNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txtRefNo.Visible = False
        '
        'lblRefNo
        '
        Me.lblRefNo.AutoSize = True
        Me.lblRefNo.DisableRightButtonSwap = False
        Me.lblRefNo.Location = New System.Drawing.Point(3, 0)
        Me.lblRefNo.Name = "lblRefNo"
        Me.lblRefNo.SecondaryText = Nothing
        Me.lblRefNo.Size = New System.Drawing.Size(85, cIGST)
        Me.lblRefNo.TabIndex = cCCessPer
        Me.lblRefNo.Text = "Reference No"
        Me.lblRefNo.Visible = False
        '
        'lblInvoiceTime
        '
        Me.lblInvoiceTime.AutoSize = True
        Me.lblInvoiceTime.DisableRightButtonSwap = False
        Me.lblInvoiceTime.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInvoiceTime.Location = New System.Drawing.Point(95, 0)
        Me.lblInvoiceTime.Name = "lblInvoiceTime"
        Me.lblInvoiceTime.SecondaryText = Nothing
        Me.lblInvoiceTime.Size = New System.Drawing.Size(87, cIGST)
        Me.lblInvoiceTime.TabIndex = cNetAmount
        Me.lblInvoiceTime.Text = "Invoice Time"
        '
        'dtpVchTime
        '
        Me.dtpVchTime.CustomFormat = "hh:mm:ss tt"
        Me.dtpVchTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchTime.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchTime.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchTime.Location = New System.Drawing.Point(95, cItemID)
        Me.dtpVchTime.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.dtpVchTime.Name = "dtpVchTime"
        Me.dtpVchTime.ShowUpDown = True
        Me.dtpVchTime.Size = New System.Drawing.Size(87, cGrossValueAfterRateDiscount)
        Me.dtpVchTime.TabIndex = 16
        Me.dtpVchTime.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchTime.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.AutoSize = True
        Me.lblEffectiveDate.DisableRightButtonSwap = False
        Me.lblEffectiveDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEffectiveDate.Location = New System.Drawing.Point(188, 0)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.SecondaryText = Nothing
        Me.lblEffectiveDate.Size = New System.Drawing.Size(88, cIGST)
        Me.lblEffectiveDate.TabIndex = 83
        Me.lblEffectiveDate.Text = "Effective date"
        '
        'DtpEffectiveDate
        '
        Me.DtpEffectiveDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DtpEffectiveDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpEffectiveDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpEffectiveDate.Location = New System.Drawing.Point(188, cNetAmount)
        Me.DtpEffectiveDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DtpEffectiveDate.Name = "DtpEffectiveDate"
        Me.DtpEffectiveDate.Size = New System.Drawing.Size(88, cGrossValueAfterRateDiscount)
        Me.DtpEffectiveDate.TabIndex = 84
        '
        'cmbTaxMode
        '
        Me.cmbTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTaxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxMode.FocusBackColor = System.Drawing.Color.White
        Me.cmbTaxMode.FocusForeColor = System.Drawing.Color.Black
        Me.cmbTaxMode.FormattingEnabled = True
        Me.cmbTaxMode.Items.AddRange(New Object() {"<None>", "GST", "VAT"})
        Me.cmbTaxMode.Location = New System.Drawing.Point(3, 68)
        Me.cmbTaxMode.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmbTaxMode.Name = "cmbTaxMode"
        Me.cmbTaxMode.Size = New System.Drawing.Size(86, cGrossValueAfterRateDiscount)
        Me.cmbTaxMode.StrictItemSelect = False
        Me.cmbTaxMode.SuppressNavigation = False
        Me.cmbTaxMode.TabIndex = 18
        '
        'lblBillType
        '
        Me.lblBillType.AutoSize = True
        Me.lblBillType.DisableRightButtonSwap = False
        Me.lblBillType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBillType.Location = New System.Drawing.Point(95, CMinRate)
        Me.lblBillType.Name = "lblBillType"
        Me.lblBillType.SecondaryText = Nothing
        Me.lblBillType.Size = New System.Drawing.Size(87, cIGST)
        Me.lblBillType.TabIndex = 74
        Me.lblBillType.Text = "Bill Type:"
        '
        'cmbBillType
        '
        Me.cmbBillType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBillType.FocusBackColor = System.Drawing.Color.White
        Me.cmbBillType.FocusForeColor = System.Drawing.Color.Black
        Me.cmbBillType.FormattingEnabled = True
        Me.cmbBillType.Items.AddRange(New Object() {"Regular Sales", "E-Commerce", "Export", "Deemed Export", "Special Ecnomic "})
        Me.cmbBillType.Location = New System.Drawing.Point(95, 67)
        Me.cmbBillType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbBillType.Name = "cmbBillType"
        Me.cmbBillType.Size = New System.Drawing.Size(87, cGrossValueAfterRateDiscount)
        Me.cmbBillType.StrictItemSelect = True
        Me.cmbBillType.SuppressNavigation = False
        Me.cmbBillType.TabIndex = 75
        '
        'lblCostcentre
        '
        Me.lblCostcentre.AutoSize = True
        Me.lblCostcentre.DisableRightButtonSwap = False
        Me.lblCostcentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostcentre.Location = New System.Drawing.Point(188, CMinRate)
        Me.lblCostcentre.Name = "lblCostcentre"
        Me.lblCostcentre.SecondaryText = Nothing
        Me.lblCostcentre.Size = New System.Drawing.Size(88, cIGST)
        Me.lblCostcentre.TabIndex = 81
        Me.lblCostcentre.Text = "Cost Centre"
        '
        'cmbCostCentre
        '
        Me.cmbCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cmbCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCostCentre.FormattingEnabled = True
        Me.cmbCostCentre.Location = New System.Drawing.Point(188, 68)
        Me.cmbCostCentre.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmbCostCentre.Name = "cmbCostCentre"
        Me.cmbCostCentre.Size = New System.Drawing.Size(88, cGrossValueAfterRateDiscount)
        Me.cmbCostCentre.StrictItemSelect = False
        Me.cmbCostCentre.SuppressNavigation = False
        Me.cmbCostCentre.TabIndex = 82
        '
        'lblAgent
        '
        Me.lblAgent.AutoSize = True
        Me.lblAgent.DisableRightButtonSwap = False
        Me.lblAgent.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAgent.Location = New System.Drawing.Point(3, 84)
        Me.lblAgent.Name = "lblAgent"
        Me.lblAgent.SecondaryText = Nothing
        Me.lblAgent.Size = New System.Drawing.Size(86, cIGST)
        Me.lblAgent.TabIndex = 79
        Me.lblAgent.Text = "Agent"
        '
        'cmbagent
        '
        Me.cmbagent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbagent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbagent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbagent.FocusBackColor = System.Drawing.Color.White
        Me.cmbagent.FocusForeColor = System.Drawing.Color.Black
        Me.cmbagent.FormattingEnabled = True
        Me.cmbagent.ItemHeight = cIGST
        Me.cmbagent.Location = New System.Drawing.Point(3, 109)
        Me.cmbagent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbagent.Name = "cmbagent"
        Me.cmbagent.Size = New System.Drawing.Size(86, cGrossValueAfterRateDiscount)
        Me.cmbagent.StrictItemSelect = True
        Me.cmbagent.SuppressNavigation = False
        Me.cmbagent.TabIndex = 80
        '
        'lblTaxmode
        '
        Me.lblTaxmode.AutoSize = True
        Me.lblTaxmode.DisableRightButtonSwap = False
        Me.lblTaxmode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTaxmode.Location = New System.Drawing.Point(3, CMinRate)
        Me.lblTaxmode.Name = "lblTaxmode"
        Me.lblTaxmode.SecondaryText = Nothing
        Me.lblTaxmode.Size = New System.Drawing.Size(86, cIGST)
        Me.lblTaxmode.TabIndex = cGrossValueAfterRateDiscount
        Me.lblTaxmode.Text = "TaxMode"
        '
        'TXTqTY
        '
        Me.TXTqTY.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.TXTqTY.DecimalPlaces = 0
        Me.TXTqTY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TXTqTY.FocusBackColor = System.Drawing.Color.White
        Me.TXTqTY.FocusForeColor = System.Drawing.Color.Black
        Me.TXTqTY.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TXTqTY.InlineText = Nothing
        Me.TXTqTY.IsNegativeAllowed = False
        Me.TXTqTY.Location = New System.Drawing.Point(3, 171)
        Me.TXTqTY.MaxLines = 0.0R
        Me.TXTqTY.MaxValue = 0.0R
        Me.TXTqTY.MinValue = 0.0R
        Me.TXTqTY.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TXTqTY.Name = "TXTqTY"
        Me.TXTqTY.ShowSearchButton = False
        Me.TXTqTY.Size = New System.Drawing.Size(86, cNonTaxable)
        Me.TXTqTY.SuppressNavigation = False
        Me.TXTqTY.TabIndex = 95
        Me.TXTqTY.Text = "1"
        Me.TXTqTY.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.TXTqTY.Visible = False
        '
        'txtItemDiscAmount
        '
        Me.txtItemDiscAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtItemDiscAmount.DecimalPlaces = 0
        Me.txtItemDiscAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemDiscAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtItemDiscAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemDiscAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItemDiscAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtItemDiscAmount.InlineText = Nothing
        Me.txtItemDiscAmount.IsNegativeAllowed = False
        Me.txtItemDiscAmount.Location = New System.Drawing.Point(95, 108)
        Me.txtItemDiscAmount.MaxLines = 0.0R
        Me.txtItemDiscAmount.MaxValue = 0.0R
        Me.txtItemDiscAmount.MinValue = 0.0R
        Me.txtItemDiscAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemDiscAmount.Name = "txtItemDiscAmount"
        Me.txtItemDiscAmount.ShowSearchButton = False
        Me.txtItemDiscAmount.Size = New System.Drawing.Size(87, cNonTaxable)
        Me.txtItemDiscAmount.SuppressNavigation = False
        Me.txtItemDiscAmount.TabIndex = 96
        Me.txtItemDiscAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txtItemDiscAmount.Visible = False
        '
        'txttaxper
        '
        Me.txttaxper.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txttaxper.DecimalPlaces = 0
        Me.txttaxper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txttaxper.FocusBackColor = System.Drawing.Color.White
        Me.txttaxper.FocusForeColor = System.Drawing.Color.Black
        Me.txttaxper.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txttaxper.ForeColor = System.Drawing.Color.Silver
        Me.txttaxper.InlineText = Nothing
        Me.txttaxper.IsNegativeAllowed = False
        Me.txttaxper.Location = New System.Drawing.Point(188, 108)
        Me.txttaxper.MaxLines = 0.0R
        Me.txttaxper.MaxValue = 0.0R
        Me.txttaxper.MinValue = 0.0R
        Me.txttaxper.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txttaxper.Name = "txttaxper"
        Me.txttaxper.ShowSearchButton = False
        Me.txttaxper.Size = New System.Drawing.Size(88, cNonTaxable)
        Me.txttaxper.SuppressNavigation = False
        Me.txttaxper.TabIndex = 97
        Me.txttaxper.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        Me.txttaxper.Visible = False
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(546, 335)
        Me.Label8.TabIndex = cCCompCessQty
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.tbpcalculation)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Location = New System.Drawing.Point(0, 0)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(285, 266)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'tbpcalculation
        '
        Me.tbpcalculation.ColumnCount = 2
        Me.tbpcalculation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 59.3674!))
        Me.tbpcalculation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.6326!))
        Me.tbpcalculation.Controls.Add(Me.dgvCalculation, 0, 0)
        Me.tbpcalculation.Controls.Add(Me.dgvItemMaster, 1, 0)
        Me.tbpcalculation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbpcalculation.Location = New System.Drawing.Point(3, 3)
        Me.tbpcalculation.Name = "tbpcalculation"
        Me.tbpcalculation.RowCount = 2
        Me.tbpcalculation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tbpcalculation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tbpcalculation.Size = New System.Drawing.Size(279, 260)
        Me.tbpcalculation.TabIndex = 0
        '
        'dgvCalculation
        '
        Me.dgvCalculation.AllowUserToAddRows = False
        Me.dgvCalculation.AllowUserToDeleteRows = False
        Me.dgvCalculation.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvCalculation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCalculation.ColumnHeadersVisible = False
        Me.dgvCalculation.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.value})
        Me.dgvCalculation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCalculation.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCalculation.EnableHeadersVisualStyles = False
        Me.dgvCalculation.Location = New System.Drawing.Point(3, 5)
        Me.dgvCalculation.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.dgvCalculation.MultiSelect = False
        Me.dgvCalculation.Name = "dgvCalculation"
        Me.dgvCalculation.ReadOnly = True
        Me.dgvCalculation.RowHeadersVisible = False
    End Sub

End Class
