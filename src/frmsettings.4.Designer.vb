Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'tgsBarCode
        '
        Me.tgsBarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsBarCode.Location = New System.Drawing.Point(457, 40)
        Me.tgsBarCode.Name = "tgsBarCode"
        Me.tgsBarCode.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsBarCode.OffText = "Barcode Disabled"
        Me.tgsBarCode.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsBarCode.OnText = "Barcode Enabled"
        Me.tgsBarCode.Size = New System.Drawing.Size(553, 29)
        Me.tgsBarCode.TabIndex = 1
        '
        'lblBarcodeEnable
        '
        Me.lblBarcodeEnable.AutoSize = True
        Me.lblBarcodeEnable.DisableRightButtonSwap = False
        Me.lblBarcodeEnable.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblBarcodeEnable.Location = New System.Drawing.Point(457, 0)
        Me.lblBarcodeEnable.Name = "lblBarcodeEnable"
        Me.lblBarcodeEnable.SecondaryText = Nothing
        Me.lblBarcodeEnable.Size = New System.Drawing.Size(553, 37)
        Me.lblBarcodeEnable.TabIndex = 0
        Me.lblBarcodeEnable.Text = "Bar Code Enabled ( Enables Software to provide different rates for Items . Differ" &
    "ent Stock quantities)"
        '
        'lblVoucherType
        '
        Me.lblVoucherType.AutoSize = True
        Me.lblVoucherType.DisableRightButtonSwap = False
        Me.lblVoucherType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblVoucherType.Location = New System.Drawing.Point(3, 0)
        Me.lblVoucherType.Name = "lblVoucherType"
        Me.lblVoucherType.SecondaryText = Nothing
        Me.lblVoucherType.Size = New System.Drawing.Size(448, 37)
        Me.lblVoucherType.TabIndex = 3
        Me.lblVoucherType.Text = "Voucher type Settings ( you can enable or disable voucher types from here)"
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 2
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.CboEinvoiceType, 1, 5)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS43, 0, 5)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtMelvovanAuthorizationToken, 1, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblMelvoVanUserID, 0, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS6, 1, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS5, 0, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.tgsOrderprocessingMode, 0, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.QuotationProcessingMode, 1, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS19, 1, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtMelvoVanUserID, 0, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.chkBlockPreviousDateLogin, 0, 4)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(457, 271)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 6
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.52941!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.47059!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(553, 181)
        Me.TableLayoutPanelDCS4.TabIndex = 6
        '
        'CboEinvoiceType
        '
        Me.CboEinvoiceType.Dock = System.Windows.Forms.DockStyle.Top
        Me.CboEinvoiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEinvoiceType.FocusBackColor = System.Drawing.Color.White
        Me.CboEinvoiceType.FocusForeColor = System.Drawing.Color.Black
        Me.CboEinvoiceType.FormattingEnabled = True
        Me.CboEinvoiceType.Items.AddRange(New Object() {"NONE", "MANUAL", "AUTO"})
        Me.CboEinvoiceType.Location = New System.Drawing.Point(279, 151)
        Me.CboEinvoiceType.Name = "CboEinvoiceType"
        Me.CboEinvoiceType.Size = New System.Drawing.Size(271, 29)
        Me.CboEinvoiceType.StrictItemSelect = False
        Me.CboEinvoiceType.SuppressNavigation = False
        Me.CboEinvoiceType.TabIndex = 43
        '
        'LabelDCS43
        '
        Me.LabelDCS43.AutoSize = True
        Me.LabelDCS43.DisableRightButtonSwap = False
        Me.LabelDCS43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS43.Location = New System.Drawing.Point(3, 148)
        Me.LabelDCS43.Name = "LabelDCS43"
        Me.LabelDCS43.SecondaryText = Nothing
        Me.LabelDCS43.Size = New System.Drawing.Size(270, 33)
        Me.LabelDCS43.TabIndex = 42
        Me.LabelDCS43.Text = "E Invoice Upload Type"
        '
        'txtMelvovanAuthorizationToken
        '
        Me.txtMelvovanAuthorizationToken.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtMelvovanAuthorizationToken.DecimalPlaces = 0
        Me.txtMelvovanAuthorizationToken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMelvovanAuthorizationToken.FocusBackColor = System.Drawing.Color.White
        Me.txtMelvovanAuthorizationToken.FocusForeColor = System.Drawing.Color.Black
        Me.txtMelvovanAuthorizationToken.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMelvovanAuthorizationToken.ForeColor = System.Drawing.Color.Silver
        Me.txtMelvovanAuthorizationToken.InlineText = "MelvoVan Auth Token"
        Me.txtMelvovanAuthorizationToken.IsNegativeAllowed = False
        Me.txtMelvovanAuthorizationToken.Location = New System.Drawing.Point(279, 91)
        Me.txtMelvovanAuthorizationToken.MaxLength = 32274
        Me.txtMelvovanAuthorizationToken.MaxLines = 0R
        Me.txtMelvovanAuthorizationToken.MaxValue = 0R
        Me.txtMelvovanAuthorizationToken.MinValue = 0R
        Me.txtMelvovanAuthorizationToken.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMelvovanAuthorizationToken.Name = "txtMelvovanAuthorizationToken"
        Me.txtMelvovanAuthorizationToken.ShowSearchButton = False
        Me.txtMelvovanAuthorizationToken.Size = New System.Drawing.Size(271, 30)
        Me.txtMelvovanAuthorizationToken.SuppressNavigation = False
        Me.txtMelvovanAuthorizationToken.TabIndex = 10
        Me.txtMelvovanAuthorizationToken.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Text_
        '
        'lblMelvoVanUserID
        '
        Me.lblMelvoVanUserID.AutoSize = True
        Me.lblMelvoVanUserID.DisableRightButtonSwap = False
        Me.lblMelvoVanUserID.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMelvoVanUserID.Location = New System.Drawing.Point(3, 65)
        Me.lblMelvoVanUserID.Name = "lblMelvoVanUserID"
        Me.lblMelvoVanUserID.SecondaryText = Nothing
        Me.lblMelvoVanUserID.Size = New System.Drawing.Size(270, 23)
        Me.lblMelvoVanUserID.TabIndex = 4
        Me.lblMelvoVanUserID.Text = "MelvoVan User ID"
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS6.Location = New System.Drawing.Point(279, 7)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(271, 23)
        Me.LabelDCS6.TabIndex = 3
        Me.LabelDCS6.Text = "Quotation Processing Mode:"
        Me.LabelDCS6.Visible = False
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 7)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(270, 23)
        Me.LabelDCS5.TabIndex = 0
        Me.LabelDCS5.Text = "Order Processing Mode:"
        Me.LabelDCS5.Visible = False
        '
        'tgsOrderprocessingMode
        '
        Me.tgsOrderprocessingMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsOrderprocessingMode.Location = New System.Drawing.Point(3, 33)
        Me.tgsOrderprocessingMode.Name = "tgsOrderprocessingMode"
        Me.tgsOrderprocessingMode.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsOrderprocessingMode.OffText = "Single at a time"
        Me.tgsOrderprocessingMode.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsOrderprocessingMode.OnText = "Multiple"
        Me.tgsOrderprocessingMode.Size = New System.Drawing.Size(270, 24)
        Me.tgsOrderprocessingMode.TabIndex = 1
        Me.tgsOrderprocessingMode.Visible = False
        '
        'QuotationProcessingMode
        '
        Me.QuotationProcessingMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QuotationProcessingMode.Location = New System.Drawing.Point(279, 33)
        Me.QuotationProcessingMode.Name = "QuotationProcessingMode"
        Me.QuotationProcessingMode.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuotationProcessingMode.OffText = "Single at a time"
        Me.QuotationProcessingMode.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuotationProcessingMode.OnText = "Multiple"
        Me.QuotationProcessingMode.Size = New System.Drawing.Size(271, 24)
        Me.QuotationProcessingMode.TabIndex = 2
        Me.QuotationProcessingMode.Visible = False
        '
        'LabelDCS19
        '
        Me.LabelDCS19.AutoSize = True
        Me.LabelDCS19.DisableRightButtonSwap = False
        Me.LabelDCS19.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS19.Location = New System.Drawing.Point(279, 65)
        Me.LabelDCS19.Name = "LabelDCS19"
        Me.LabelDCS19.SecondaryText = Nothing
        Me.LabelDCS19.Size = New System.Drawing.Size(271, 23)
        Me.LabelDCS19.TabIndex = 9
        Me.LabelDCS19.Text = "MelvoVan Auth Token"
        '
        'txtMelvoVanUserID
        '
        Me.txtMelvoVanUserID.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtMelvoVanUserID.DecimalPlaces = 0
        Me.txtMelvoVanUserID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMelvoVanUserID.FocusBackColor = System.Drawing.Color.White
        Me.txtMelvoVanUserID.FocusForeColor = System.Drawing.Color.Black
        Me.txtMelvoVanUserID.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMelvoVanUserID.ForeColor = System.Drawing.Color.Silver
        Me.txtMelvoVanUserID.InlineText = "MelvoVan UserID"
        Me.txtMelvoVanUserID.IsNegativeAllowed = False
        Me.txtMelvoVanUserID.Location = New System.Drawing.Point(3, 91)
        Me.txtMelvoVanUserID.MaxLength = 50
        Me.txtMelvoVanUserID.MaxLines = 0R
        Me.txtMelvoVanUserID.MaxValue = 0R
        Me.txtMelvoVanUserID.MinValue = 0R
        Me.txtMelvoVanUserID.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMelvoVanUserID.Name = "txtMelvoVanUserID"
        Me.txtMelvoVanUserID.ShowSearchButton = False
        Me.txtMelvoVanUserID.Size = New System.Drawing.Size(270, 30)
        Me.txtMelvoVanUserID.SuppressNavigation = False
        Me.txtMelvoVanUserID.TabIndex = 8
        Me.txtMelvoVanUserID.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Text_
        '
        'chkBlockPreviousDateLogin
        '
        Me.chkBlockPreviousDateLogin.AutoSize = True
        Me.chkBlockPreviousDateLogin.Location = New System.Drawing.Point(3, 123)
        Me.chkBlockPreviousDateLogin.Name = "chkBlockPreviousDateLogin"
        Me.chkBlockPreviousDateLogin.Size = New System.Drawing.Size(223, 22)
        Me.chkBlockPreviousDateLogin.TabIndex = 11
        Me.chkBlockPreviousDateLogin.Text = "Block previous date login"
        Me.chkBlockPreviousDateLogin.UseVisualStyleBackColor = True
        '
        'tbAccounts
        '
        Me.tbAccounts.Controls.Add(Me.panelAccounts)
        Me.tbAccounts.Location = New System.Drawing.Point(4, 30)
        Me.tbAccounts.Name = "tbAccounts"
        Me.tbAccounts.Size = New System.Drawing.Size(1003, 461)
        Me.tbAccounts.TabIndex = 5
        Me.tbAccounts.Text = "Accounts"
        Me.tbAccounts.UseVisualStyleBackColor = True
        '
        'panelAccounts
        '
        Me.panelAccounts.ColumnCount = 2
        Me.panelAccounts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.80239!))
        Me.panelAccounts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.19761!))
        Me.panelAccounts.Controls.Add(Me.tgsVerticalStatements, 0, 3)
        Me.panelAccounts.Controls.Add(Me.lblCustomerAccountGroup, 1, 0)
        Me.panelAccounts.Controls.Add(Me.lblDayBookPrefix, 0, 0)
        Me.panelAccounts.Controls.Add(Me.tgsDayBookPrefix, 0, 1)
        Me.panelAccounts.Controls.Add(Me.lblVerticalstatements, 0, 2)
        Me.panelAccounts.Controls.Add(Me.lblSupplierAccountGroups, 1, 7)
        Me.panelAccounts.Controls.Add(Me.ToolStripContainer1, 0, 8)
        Me.panelAccounts.Controls.Add(Me.chkLCustomerAccGrps, 1, 1)
        Me.panelAccounts.Controls.Add(Me.chkLSupplierAccgrps, 1, 8)
        Me.panelAccounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelAccounts.Location = New System.Drawing.Point(0, 0)
        Me.panelAccounts.Name = "panelAccounts"
        Me.panelAccounts.RowCount = 9
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.790646!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.017817!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.681514!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.240535!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.16258!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.345212!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 44.098!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.panelAccounts.Size = New System.Drawing.Size(1003, 461)
        Me.panelAccounts.TabIndex = 0
        '
        'tgsVerticalStatements
        '
        Me.tgsVerticalStatements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsVerticalStatements.Location = New System.Drawing.Point(3, 81)
        Me.tgsVerticalStatements.Name = "tgsVerticalStatements"
        Me.tgsVerticalStatements.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsVerticalStatements.OffText = "Vertical Statements of Accounts Disabled"
        Me.tgsVerticalStatements.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsVerticalStatements.OnText = "Vertical Statements of Accounts Enabled"
        Me.tgsVerticalStatements.Size = New System.Drawing.Size(483, 25)
        Me.tgsVerticalStatements.TabIndex = 2
        '
        'lblCustomerAccountGroup
        '
        Me.lblCustomerAccountGroup.AutoSize = True
        Me.lblCustomerAccountGroup.DisableRightButtonSwap = False
        Me.lblCustomerAccountGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCustomerAccountGroup.Location = New System.Drawing.Point(492, 0)
        Me.lblCustomerAccountGroup.Name = "lblCustomerAccountGroup"
        Me.lblCustomerAccountGroup.SecondaryText = Nothing
        Me.lblCustomerAccountGroup.Size = New System.Drawing.Size(508, 22)
        Me.lblCustomerAccountGroup.TabIndex = 1
        Me.lblCustomerAccountGroup.Text = "Customer Account groups"
        '
        'lblDayBookPrefix
        '
        Me.lblDayBookPrefix.AutoSize = True
        Me.lblDayBookPrefix.DisableRightButtonSwap = False
        Me.lblDayBookPrefix.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDayBookPrefix.Location = New System.Drawing.Point(3, 0)
        Me.lblDayBookPrefix.Name = "lblDayBookPrefix"
        Me.lblDayBookPrefix.SecondaryText = Nothing
        Me.lblDayBookPrefix.Size = New System.Drawing.Size(483, 22)
        Me.lblDayBookPrefix.TabIndex = 2
        Me.lblDayBookPrefix.Text = "Day Book Prefix To && By or Dr CR "
        '
        'tgsDayBookPrefix
        '
        Me.tgsDayBookPrefix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsDayBookPrefix.Location = New System.Drawing.Point(3, 25)
        Me.tgsDayBookPrefix.Name = "tgsDayBookPrefix"
        Me.tgsDayBookPrefix.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsDayBookPrefix.OffText = "To & By Prefix In DayBook"
        Me.tgsDayBookPrefix.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsDayBookPrefix.OnText = "Dr Cr Prefix In DayBook"
        Me.tgsDayBookPrefix.Size = New System.Drawing.Size(483, 25)
        Me.tgsDayBookPrefix.TabIndex = 1
        '
        'lblVerticalstatements
        '
        Me.lblVerticalstatements.AutoSize = True
        Me.lblVerticalstatements.DisableRightButtonSwap = False
        Me.lblVerticalstatements.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblVerticalstatements.Location = New System.Drawing.Point(3, 55)
        Me.lblVerticalstatements.Name = "lblVerticalstatements"
        Me.lblVerticalstatements.SecondaryText = Nothing
        Me.lblVerticalstatements.Size = New System.Drawing.Size(483, 23)
        Me.lblVerticalstatements.TabIndex = 4
        Me.lblVerticalstatements.Text = "Vertical Statements of Accounts"
        '
        'lblSupplierAccountGroups
        '
        Me.lblSupplierAccountGroups.AutoSize = True
        Me.lblSupplierAccountGroups.DisableRightButtonSwap = False
        Me.lblSupplierAccountGroups.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSupplierAccountGroups.Location = New System.Drawing.Point(492, 266)
        Me.lblSupplierAccountGroups.Name = "lblSupplierAccountGroups"
        Me.lblSupplierAccountGroups.SecondaryText = Nothing
        Me.lblSupplierAccountGroups.Size = New System.Drawing.Size(508, 20)
        Me.lblSupplierAccountGroups.TabIndex = 7
        Me.lblSupplierAccountGroups.Text = "Supplier Account groups"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(8, 0)
        Me.ToolStripContainer1.Location = New System.Drawing.Point(3, 289)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(8, 8)
        Me.ToolStripContainer1.TabIndex = 9
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Padding = New System.Windows.Forms.Padding(0, 0, 25, 25)
        '
        'chkLCustomerAccGrps
        '
        Me.chkLCustomerAccGrps.CheckOnClick = True
        Me.chkLCustomerAccGrps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLCustomerAccGrps.FocusBackColor = System.Drawing.Color.White
        Me.chkLCustomerAccGrps.FocusForeColor = System.Drawing.Color.Black
        Me.chkLCustomerAccGrps.FormattingEnabled = True
        Me.chkLCustomerAccGrps.Location = New System.Drawing.Point(492, 25)
        Me.chkLCustomerAccGrps.Name = "chkLCustomerAccGrps"
        Me.panelAccounts.SetRowSpan(Me.chkLCustomerAccGrps, 6)
        Me.chkLCustomerAccGrps.Size = New System.Drawing.Size(508, 238)
        Me.chkLCustomerAccGrps.StrictItemSelect = False
        Me.chkLCustomerAccGrps.TabIndex = 10
        '
        'chkLSupplierAccgrps
        '
        Me.chkLSupplierAccgrps.CheckOnClick = True
        Me.chkLSupplierAccgrps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLSupplierAccgrps.FocusBackColor = System.Drawing.Color.White
        Me.chkLSupplierAccgrps.FocusForeColor = System.Drawing.Color.Black
        Me.chkLSupplierAccgrps.FormattingEnabled = True
        Me.chkLSupplierAccgrps.Location = New System.Drawing.Point(492, 289)
        Me.chkLSupplierAccgrps.Name = "chkLSupplierAccgrps"
        Me.chkLSupplierAccgrps.Size = New System.Drawing.Size(508, 169)
        Me.chkLSupplierAccgrps.StrictItemSelect = False
        Me.chkLSupplierAccgrps.TabIndex = 11
        '
        'tbReports
        '
        Me.tbReports.Controls.Add(Me.TableLayoutPanel14)
        Me.tbReports.Location = New System.Drawing.Point(4, 30)
        Me.tbReports.Name = "tbReports"
        Me.tbReports.Size = New System.Drawing.Size(1003, 461)
        Me.tbReports.TabIndex = 6
        Me.tbReports.Text = "Reports"
        Me.tbReports.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 1
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.cmbDefaultDatePeriodForSearch, 0, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.LabelDCS18, 0, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.cmbDefaultDatePeriodForReport, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.lblDefaultDatePeriodForReport, 0, 0)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 4
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(1003, 461)
        Me.TableLayoutPanel14.TabIndex = 5
        '
        'cmbDefaultDatePeriodForSearch
        '
        Me.cmbDefaultDatePeriodForSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefaultDatePeriodForSearch.FormattingEnabled = True
        Me.cmbDefaultDatePeriodForSearch.Items.AddRange(New Object() {"Current Date", "Current Month", "Current Financial Year", "Custom"})
        Me.cmbDefaultDatePeriodForSearch.Location = New System.Drawing.Point(3, 95)
        Me.cmbDefaultDatePeriodForSearch.Name = "cmbDefaultDatePeriodForSearch"
        Me.cmbDefaultDatePeriodForSearch.Size = New System.Drawing.Size(367, 29)
        Me.cmbDefaultDatePeriodForSearch.TabIndex = 6
        '
        'LabelDCS18
        '
        Me.LabelDCS18.AutoSize = True
        Me.LabelDCS18.DisableRightButtonSwap = False
        Me.LabelDCS18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS18.Location = New System.Drawing.Point(3, 69)
        Me.LabelDCS18.Name = "LabelDCS18"
        Me.LabelDCS18.SecondaryText = Nothing
        Me.LabelDCS18.Size = New System.Drawing.Size(997, 23)
        Me.LabelDCS18.TabIndex = 5
        Me.LabelDCS18.Text = "Default Date Period for edit window :"
        '
        'cmbDefaultDatePeriodForReport
        '
        Me.cmbDefaultDatePeriodForReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefaultDatePeriodForReport.FormattingEnabled = True
        Me.cmbDefaultDatePeriodForReport.Items.AddRange(New Object() {"Current Date", "Current Month", "Current Financial Year"})
        Me.cmbDefaultDatePeriodForReport.Location = New System.Drawing.Point(3, 34)
        Me.cmbDefaultDatePeriodForReport.Name = "cmbDefaultDatePeriodForReport"
        Me.cmbDefaultDatePeriodForReport.Size = New System.Drawing.Size(367, 29)
        Me.cmbDefaultDatePeriodForReport.TabIndex = 3
        '
        'lblDefaultDatePeriodForReport
        '
        Me.lblDefaultDatePeriodForReport.AutoSize = True
        Me.lblDefaultDatePeriodForReport.DisableRightButtonSwap = False
        Me.lblDefaultDatePeriodForReport.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDefaultDatePeriodForReport.Location = New System.Drawing.Point(3, 8)
        Me.lblDefaultDatePeriodForReport.Name = "lblDefaultDatePeriodForReport"
        Me.lblDefaultDatePeriodForReport.SecondaryText = Nothing
        Me.lblDefaultDatePeriodForReport.Size = New System.Drawing.Size(997, 23)
        Me.lblDefaultDatePeriodForReport.TabIndex = 4
        Me.lblDefaultDatePeriodForReport.Text = "Default Date Period for reports :"
        '
        'tbAesthetics
        '
        Me.tbAesthetics.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbAesthetics.Controls.Add(Me.TableLayoutPanel15)
        Me.tbAesthetics.Location = New System.Drawing.Point(4, 30)
        Me.tbAesthetics.Name = "tbAesthetics"
        Me.tbAesthetics.Size = New System.Drawing.Size(1003, 461)
        Me.tbAesthetics.TabIndex = 7
        Me.tbAesthetics.Text = "Aesthetics"
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 4
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.55068!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.1737!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.26167!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.01395!))
        Me.TableLayoutPanel15.Controls.Add(Me.lblFontName, 2, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.lblwindowBlackColor, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.lblFontSize, 2, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.txtFontSize, 2, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.txtFontName, 2, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.BtnFont, 3, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.lblWindowFontColor, 3, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.lblContrastBackColor, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.lblContrastFontColor, 2, 5)
        Me.TableLayoutPanel15.Controls.Add(Me.lblTitleBarColor, 0, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.lblFocusForeColor, 2, 4)
        Me.TableLayoutPanel15.Controls.Add(Me.lblfocusBackColor, 2, 6)
        Me.TableLayoutPanel15.Controls.Add(Me.lblButtonHover, 0, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.LinkLabel1, 1, 0)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 7
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.580567!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.29639!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 55.12305!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(1003, 461)
        Me.TableLayoutPanel15.TabIndex = 13
        '
        'lblFontName
        '
        Me.lblFontName.AutoSize = True
        Me.lblFontName.DisableRightButtonSwap = False
        Me.lblFontName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFontName.Location = New System.Drawing.Point(551, 27)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.SecondaryText = Nothing
        Me.lblFontName.Size = New System.Drawing.Size(227, 23)
        Me.lblFontName.TabIndex = 11
        Me.lblFontName.Text = " Font Name:"
        '
        'lblwindowBlackColor
        '
        Me.lblwindowBlackColor.AutoSize = True
        Me.lblwindowBlackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblwindowBlackColor.DisableRightButtonSwap = False
        Me.lblwindowBlackColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblwindowBlackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblwindowBlackColor.Location = New System.Drawing.Point(5, 5)
        Me.lblwindowBlackColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblwindowBlackColor.Name = "lblwindowBlackColor"
        Me.lblwindowBlackColor.SecondaryText = Nothing
        Me.lblwindowBlackColor.Size = New System.Drawing.Size(236, 40)
        Me.lblwindowBlackColor.TabIndex = 0
        Me.lblwindowBlackColor.Text = "Window Back Color:"
        Me.lblwindowBlackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFontSize
        '
        Me.lblFontSize.AutoSize = True
        Me.lblFontSize.DisableRightButtonSwap = False
        Me.lblFontSize.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFontSize.Location = New System.Drawing.Point(551, 127)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.SecondaryText = Nothing
        Me.lblFontSize.Size = New System.Drawing.Size(227, 23)
        Me.lblFontSize.TabIndex = 12
        Me.lblFontSize.Text = " Font Size:"
        '
        'txtFontSize
        '
        Me.txtFontSize.BackColor = System.Drawing.Color.White
        Me.txtFontSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFontSize.DisableRightButtonSwap = False
        Me.txtFontSize.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtFontSize.Location = New System.Drawing.Point(551, 150)
        Me.txtFontSize.Name = "txtFontSize"
        Me.txtFontSize.SecondaryText = Nothing
        Me.txtFontSize.Size = New System.Drawing.Size(227, 28)
        Me.txtFontSize.TabIndex = 8
        Me.txtFontSize.Text = "9.75"
        Me.txtFontSize.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtFontName
        '
        Me.txtFontName.BackColor = System.Drawing.Color.White
        Me.txtFontName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFontName.DisableRightButtonSwap = False
        Me.txtFontName.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtFontName.Location = New System.Drawing.Point(551, 50)
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.SecondaryText = Nothing
        Me.txtFontName.Size = New System.Drawing.Size(227, 28)
        Me.txtFontName.TabIndex = 7
        Me.txtFontName.Text = "Segoe UI"
        Me.txtFontName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BtnFont
        '
        Me.BtnFont.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFont.Location = New System.Drawing.Point(784, 53)
        Me.BtnFont.Name = "BtnFont"
        Me.BtnFont.Size = New System.Drawing.Size(216, 25)
        Me.BtnFont.TabIndex = 9
        Me.BtnFont.Text = "Select Font "
        Me.BtnFont.UseVisualStyleBackColor = True
        '
        'lblWindowFontColor
        '
        Me.lblWindowFontColor.AutoSize = True
        Me.lblWindowFontColor.DisableRightButtonSwap = False
        Me.lblWindowFontColor.Location = New System.Drawing.Point(784, 150)
        Me.lblWindowFontColor.Name = "lblWindowFontColor"
        Me.lblWindowFontColor.SecondaryText = Nothing
        Me.lblWindowFontColor.Size = New System.Drawing.Size(161, 23)
        Me.lblWindowFontColor.TabIndex = 4
        Me.lblWindowFontColor.Text = "Window Font Color:"
        Me.lblWindowFontColor.Visible = False
        '
        'lblContrastBackColor
        '
        Me.lblContrastBackColor.AutoSize = True
        Me.lblContrastBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblContrastBackColor.DisableRightButtonSwap = False
        Me.lblContrastBackColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblContrastBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblContrastBackColor.Location = New System.Drawing.Point(5, 55)
        Me.lblContrastBackColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblContrastBackColor.Name = "lblContrastBackColor"
        Me.lblContrastBackColor.SecondaryText = Nothing
        Me.lblContrastBackColor.Size = New System.Drawing.Size(236, 40)
        Me.lblContrastBackColor.TabIndex = 2
        Me.lblContrastBackColor.Text = "Contrast Back Color:"
        Me.lblContrastBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblContrastFontColor
        '
        Me.lblContrastFontColor.AutoSize = True
        Me.lblContrastFontColor.DisableRightButtonSwap = False
        Me.lblContrastFontColor.Location = New System.Drawing.Point(551, 219)
        Me.lblContrastFontColor.Name = "lblContrastFontColor"
        Me.lblContrastFontColor.SecondaryText = Nothing
        Me.lblContrastFontColor.Size = New System.Drawing.Size(164, 23)
        Me.lblContrastFontColor.TabIndex = 6
        Me.lblContrastFontColor.Text = "Contrast Font Color:"
        Me.lblContrastFontColor.Visible = False
        '
        'lblTitleBarColor
        '
        Me.lblTitleBarColor.AutoSize = True
        Me.lblTitleBarColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleBarColor.DisableRightButtonSwap = False
        Me.lblTitleBarColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitleBarColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitleBarColor.Location = New System.Drawing.Point(5, 105)
        Me.lblTitleBarColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblTitleBarColor.Name = "lblTitleBarColor"
        Me.lblTitleBarColor.SecondaryText = Nothing
        Me.lblTitleBarColor.Size = New System.Drawing.Size(236, 40)
        Me.lblTitleBarColor.TabIndex = 16
        Me.lblTitleBarColor.Text = "Title Bar Color"
        Me.lblTitleBarColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFocusForeColor
        '
        Me.lblFocusForeColor.AutoSize = True
        Me.lblFocusForeColor.DisableRightButtonSwap = False
        Me.lblFocusForeColor.Location = New System.Drawing.Point(551, 200)
        Me.lblFocusForeColor.Name = "lblFocusForeColor"
        Me.lblFocusForeColor.SecondaryText = Nothing
        Me.lblFocusForeColor.Size = New System.Drawing.Size(220, 19)
        Me.lblFocusForeColor.TabIndex = 15
        Me.lblFocusForeColor.Text = "Focus Fore Color  ( color of text box when it got focussed)"
        Me.lblFocusForeColor.Visible = False
        '
        'lblfocusBackColor
        '
        Me.lblfocusBackColor.AutoSize = True
        Me.lblfocusBackColor.DisableRightButtonSwap = False
        Me.lblfocusBackColor.Location = New System.Drawing.Point(551, 316)
        Me.lblfocusBackColor.Name = "lblfocusBackColor"
        Me.lblfocusBackColor.SecondaryText = Nothing
        Me.lblfocusBackColor.Size = New System.Drawing.Size(222, 69)
        Me.lblfocusBackColor.TabIndex = 13
        Me.lblfocusBackColor.Text = "Focus Back Color  ( color of text box when it got focussed)"
        Me.lblfocusBackColor.Visible = False
        '
        'lblButtonHover
        '
        Me.lblButtonHover.AutoSize = True
        Me.lblButtonHover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblButtonHover.DisableRightButtonSwap = False
        Me.lblButtonHover.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblButtonHover.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblButtonHover.Location = New System.Drawing.Point(5, 155)
        Me.lblButtonHover.Margin = New System.Windows.Forms.Padding(5)
        Me.lblButtonHover.Name = "lblButtonHover"
        Me.lblButtonHover.SecondaryText = Nothing
        Me.lblButtonHover.Size = New System.Drawing.Size(236, 40)
        Me.lblButtonHover.TabIndex = 17
        Me.lblButtonHover.Text = "Button Hover"
        Me.lblButtonHover.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(249, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(134, 23)
        Me.LinkLabel1.TabIndex = 18
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Restore Defaults"
        '
        'tbEMail
        '
        Me.tbEMail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbEMail.Controls.Add(Me.TableLayoutPanel12)
        Me.tbEMail.Location = New System.Drawing.Point(4, 30)
        Me.tbEMail.Name = "tbEMail"
        Me.tbEMail.Size = New System.Drawing.Size(1003, 461)
        Me.tbEMail.TabIndex = 8
        Me.tbEMail.Text = "Google Drive"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.lblEmailIDPWD, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.lblEmailID, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.lblPassword, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.txtEmailIDToSentMaills, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.txtPasswordofEmail, 0, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.lblSignature, 0, 5)
        Me.TableLayoutPanel12.Controls.Add(Me.lblBody, 0, 6)
        Me.TableLayoutPanel12.Controls.Add(Me.txtAPIClientID, 0, 7)
        Me.TableLayoutPanel12.Controls.Add(Me.LabelDCS2, 0, 8)
        Me.TableLayoutPanel12.Controls.Add(Me.txtSecretKey, 0, 9)
        Me.TableLayoutPanel12.Controls.Add(Me.linkYOutube, 0, 11)
        Me.TableLayoutPanel12.Controls.Add(Me.LabelDCS3, 0, 10)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 12
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(1003, 461)
        Me.TableLayoutPanel12.TabIndex = 0
        '
        'lblEmailIDPWD
        '
        Me.lblEmailIDPWD.AutoSize = True
        Me.lblEmailIDPWD.DisableRightButtonSwap = False
        Me.lblEmailIDPWD.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEmailIDPWD.Location = New System.Drawing.Point(3, 10)
        Me.lblEmailIDPWD.Name = "lblEmailIDPWD"
        Me.lblEmailIDPWD.SecondaryText = Nothing
        Me.lblEmailIDPWD.Size = New System.Drawing.Size(997, 23)
        Me.lblEmailIDPWD.TabIndex = 0
        Me.lblEmailIDPWD.Text = "The Email ID and password given here is used to send Mails from this software"
        Me.lblEmailIDPWD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEmailID
        '
        Me.lblEmailID.AutoSize = True
        Me.lblEmailID.DisableRightButtonSwap = False
        Me.lblEmailID.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblEmailID.Location = New System.Drawing.Point(3, 33)
        Me.lblEmailID.Name = "lblEmailID"
        Me.lblEmailID.SecondaryText = Nothing
        Me.lblEmailID.Size = New System.Drawing.Size(142, 33)
        Me.lblEmailID.TabIndex = 1
        Me.lblEmailID.Text = "EMail ID ( G Mail)"
        Me.lblEmailID.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.DisableRightButtonSwap = False
        Me.lblPassword.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblPassword.Location = New System.Drawing.Point(3, 99)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.SecondaryText = Nothing
        Me.lblPassword.Size = New System.Drawing.Size(151, 33)
    End Sub

End Class
