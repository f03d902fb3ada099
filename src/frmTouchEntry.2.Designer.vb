Partial Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTouchEntry))
        Me.txtCashDiscount.FocusBackColor = System.Drawing.Color.White
        Me.txtCashDiscount.FocusForeColor = System.Drawing.Color.Black
        Me.txtCashDiscount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCashDiscount.ForeColor = System.Drawing.Color.Silver
        Me.txtCashDiscount.InlineText = "Cash Discount"
        Me.txtCashDiscount.IsNegativeAllowed = False
        Me.txtCashDiscount.Location = New System.Drawing.Point(3, cNetAmount)
        Me.txtCashDiscount.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.txtCashDiscount.MaxLength = 15
        Me.txtCashDiscount.MaxLines = 0R
        Me.txtCashDiscount.MaxValue = 0R
        Me.txtCashDiscount.MinValue = 0R
        Me.txtCashDiscount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCashDiscount.Name = "txtCashDiscount"
        Me.txtCashDiscount.ShowSearchButton = False
        Me.txtCashDiscount.Size = New System.Drawing.Size(97, cNonTaxable)
        Me.txtCashDiscount.SuppressNavigation = False
        Me.txtCashDiscount.TabIndex = 62
        Me.txtCashDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDiscount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimals
        '
        'tlpRoundOff
        '
        Me.tlpRoundOff.ColumnCount = 1
        Me.tlpRoundOff.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRoundOff.Controls.Add(Me.lblRoundOff, 0, 0)
        Me.tlpRoundOff.Controls.Add(Me.txtRoundOff, 0, 1)
        Me.tlpRoundOff.Location = New System.Drawing.Point(112, 61)
        Me.tlpRoundOff.Name = "tlpRoundOff"
        Me.tlpRoundOff.RowCount = 2
        Me.tlpRoundOff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRoundOff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRoundOff.Size = New System.Drawing.Size(77, 52)
        Me.tlpRoundOff.TabIndex = 5
        '
        'lblRoundOff
        '
        Me.lblRoundOff.AutoSize = True
        Me.lblRoundOff.DisableRightButtonSwap = False
        Me.lblRoundOff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRoundOff.Location = New System.Drawing.Point(3, 0)
        Me.lblRoundOff.Name = "lblRoundOff"
        Me.lblRoundOff.SecondaryText = Nothing
        Me.lblRoundOff.Size = New System.Drawing.Size(71, ctax)
        Me.lblRoundOff.TabIndex = 57
        Me.lblRoundOff.Text = "RoundOff"
        '
        'txtRoundOff
        '
        Me.txtRoundOff.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[Decimal]
        Me.txtRoundOff.DecimalPlaces = 4
        Me.txtRoundOff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRoundOff.FocusBackColor = System.Drawing.Color.White
        Me.txtRoundOff.FocusForeColor = System.Drawing.Color.Black
        Me.txtRoundOff.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRoundOff.ForeColor = System.Drawing.Color.Silver
        Me.txtRoundOff.InlineText = "RoundOff"
        Me.txtRoundOff.IsNegativeAllowed = True
        Me.txtRoundOff.Location = New System.Drawing.Point(3, cAPRate)
        Me.txtRoundOff.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRoundOff.MaxLength = 15
        Me.txtRoundOff.MaxLines = 0R
        Me.txtRoundOff.MaxValue = 0R
        Me.txtRoundOff.MinValue = 0R
        Me.txtRoundOff.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.ShowSearchButton = False
        Me.txtRoundOff.Size = New System.Drawing.Size(71, cNonTaxable)
        Me.txtRoundOff.SuppressNavigation = False
        Me.txtRoundOff.TabIndex = 58
        Me.txtRoundOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRoundOff.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimals
        '
        'tlpGiftVoucher
        '
        Me.tlpGiftVoucher.ColumnCount = 1
        Me.tlpGiftVoucher.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGiftVoucher.Controls.Add(Me.txtGiftVoucherNo, 0, 0)
        Me.tlpGiftVoucher.Controls.Add(Me.txtGvDiscount, 0, 1)
        Me.tlpGiftVoucher.Location = New System.Drawing.Point(195, 61)
        Me.tlpGiftVoucher.Name = "tlpGiftVoucher"
        Me.tlpGiftVoucher.RowCount = 2
        Me.tlpGiftVoucher.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpGiftVoucher.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.tlpGiftVoucher.Size = New System.Drawing.Size(85, 52)
        Me.tlpGiftVoucher.TabIndex = 6
        '
        'txtGiftVoucherNo
        '
        Me.txtGiftVoucherNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Int
        Me.txtGiftVoucherNo.DecimalPlaces = 0
        Me.txtGiftVoucherNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGiftVoucherNo.FocusBackColor = System.Drawing.Color.White
        Me.txtGiftVoucherNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtGiftVoucherNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtGiftVoucherNo.ForeColor = System.Drawing.Color.Silver
        Me.txtGiftVoucherNo.InlineText = "Gift Voucher No"
        Me.txtGiftVoucherNo.IsNegativeAllowed = False
        Me.txtGiftVoucherNo.Location = New System.Drawing.Point(3, 3)
        Me.txtGiftVoucherNo.MaxLines = 0R
        Me.txtGiftVoucherNo.MaxValue = 0R
        Me.txtGiftVoucherNo.MinValue = 0R
        Me.txtGiftVoucherNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGiftVoucherNo.Name = "txtGiftVoucherNo"
        Me.txtGiftVoucherNo.ShowSearchButton = False
        Me.txtGiftVoucherNo.Size = New System.Drawing.Size(79, cNonTaxable)
        Me.txtGiftVoucherNo.SuppressNavigation = False
        Me.txtGiftVoucherNo.TabIndex = 2
        Me.txtGiftVoucherNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimals
        '
        'txtGvDiscount
        '
        Me.txtGvDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtGvDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGvDiscount.DisableRightButtonSwap = False
        Me.txtGvDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGvDiscount.Location = New System.Drawing.Point(3, cPrate)
        Me.txtGvDiscount.Margin = New System.Windows.Forms.Padding(3)
        Me.txtGvDiscount.Name = "txtGvDiscount"
        Me.txtGvDiscount.SecondaryText = Nothing
        Me.txtGvDiscount.Size = New System.Drawing.Size(79, cIGST)
        Me.txtGvDiscount.TabIndex = 3
        Me.txtGvDiscount.Text = "0000"
        Me.txtGvDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlbgrid.SetColumnSpan(Me.dgvItem, 4)
        Me.dgvItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItem.Location = New System.Drawing.Point(3, 49)
        Me.dgvItem.Name = "dgvItem"
        Me.tlbgrid.SetRowSpan(Me.dgvItem, 2)
        Me.dgvItem.Size = New System.Drawing.Size(725, 486)
        Me.dgvItem.TabIndex = 83
        '
        'tlpTopRight
        '
        Me.tlpTopRight.BackColor = System.Drawing.Color.Transparent
        Me.tlpTopRight.ColumnCount = 4
        Me.tlpTopRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.52112!))
        Me.tlpTopRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.tlpTopRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.8169!))
        Me.tlpTopRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.66197!))
        Me.tlpTopRight.Controls.Add(Me.mecaption, 0, 2)
        Me.tlpTopRight.Controls.Add(Me.tlpMOP, 3, 0)
        Me.tlpTopRight.Controls.Add(Me.btnPrevious, 0, 0)
        Me.tlpTopRight.Controls.Add(Me.txtvchnoPrefix, 0, 1)
        Me.tlpTopRight.Controls.Add(Me.txtVchNo, 1, 1)
        Me.tlpTopRight.Controls.Add(Me.btnNext, 2, 0)
        Me.tlpTopRight.Controls.Add(Me.btnSearch, 1, 0)
        Me.tlpTopRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTopRight.Location = New System.Drawing.Point(740, 3)
        Me.tlpTopRight.Name = "tlpTopRight"
        Me.tlpTopRight.RowCount = 3
        Me.tlpTopRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpTopRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpTopRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpTopRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTopRight.Size = New System.Drawing.Size(285, 67)
        Me.tlpTopRight.TabIndex = 19
        '
        'mecaption
        '
        Me.mecaption.AutoSize = True
        Me.tlpTopRight.SetColumnSpan(Me.mecaption, 4)
        Me.mecaption.DisableRightButtonSwap = False
        Me.mecaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mecaption.Location = New System.Drawing.Point(3, 47)
        Me.mecaption.Name = "mecaption"
        Me.mecaption.SecondaryText = Nothing
        Me.mecaption.Size = New System.Drawing.Size(279, ctax)
        Me.mecaption.TabIndex = 83
        Me.mecaption.Text = "Sales"
        '
        'tlpMOP
        '
        Me.tlpMOP.ColumnCount = 2
        Me.tlpMOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMOP.Controls.Add(Me.WindowClose, 1, 0)
        Me.tlpMOP.Controls.Add(Me.dtpVchDate, 0, 1)
        Me.tlpMOP.Controls.Add(Me.Button1, 0, 0)
        Me.tlpMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMOP.Location = New System.Drawing.Point(177, 0)
        Me.tlpMOP.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMOP.Name = "tlpMOP"
        Me.tlpMOP.RowCount = 2
        Me.tlpTopRight.SetRowSpan(Me.tlpMOP, 2)
        Me.tlpMOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpMOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.tlpMOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMOP.Size = New System.Drawing.Size(108, 47)
        Me.tlpMOP.TabIndex = 0
        '
        'WindowClose
        '
        Me.WindowClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowClose.FlatAppearance.BorderSize = 0
        Me.WindowClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.WindowClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WindowClose.Image = CType(resources.GetObject("WindowClose.Image"), System.Drawing.Image)
        Me.WindowClose.Location = New System.Drawing.Point(54, 0)
        Me.WindowClose.Margin = New System.Windows.Forms.Padding(0)
        Me.WindowClose.Name = "WindowClose"
        Me.WindowClose.Size = New System.Drawing.Size(54, cSGST)
        Me.WindowClose.TabIndex = 47
        Me.WindowClose.UseVisualStyleBackColor = True
        '
        'dtpVchDate
        '
        Me.tlpMOP.SetColumnSpan(Me.dtpVchDate, 2)
        Me.dtpVchDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpVchDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchDate.Location = New System.Drawing.Point(0, cSGST)
        Me.dtpVchDate.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpVchDate.Name = "dtpVchDate"
        Me.dtpVchDate.Size = New System.Drawing.Size(108, cGrossValueAfterRateDiscount)
        Me.dtpVchDate.TabIndex = 14
        Me.dtpVchDate.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchDate.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.setting_NW
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, cSGST)
        Me.Button1.TabIndex = 46
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrevious.FlatAppearance.BorderSize = 0
        Me.btnPrevious.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Image = My.Resources.Resources.left_arrow_NW
        Me.btnPrevious.Location = New System.Drawing.Point(0, 0)
        Me.btnPrevious.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(69, cSGST)
        Me.btnPrevious.TabIndex = 44
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'txtvchnoPrefix
        '
        Me.txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Int
        Me.txtvchnoPrefix.DecimalPlaces = 0
        Me.txtvchnoPrefix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtvchnoPrefix.FocusBackColor = System.Drawing.Color.White
        Me.txtvchnoPrefix.FocusForeColor = System.Drawing.Color.Black
        Me.txtvchnoPrefix.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtvchnoPrefix.ForeColor = System.Drawing.Color.Silver
        Me.txtvchnoPrefix.InlineText = Nothing
        Me.txtvchnoPrefix.IsNegativeAllowed = False
        Me.txtvchnoPrefix.Location = New System.Drawing.Point(0, cSGST)
        Me.txtvchnoPrefix.Margin = New System.Windows.Forms.Padding(0)
        Me.txtvchnoPrefix.MaxLength = ctax
        Me.txtvchnoPrefix.MaxLines = 0R
        Me.txtvchnoPrefix.MaxValue = 0R
        Me.txtvchnoPrefix.MinValue = 0R
        Me.txtvchnoPrefix.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvchnoPrefix.Name = "txtvchnoPrefix"
        Me.txtvchnoPrefix.ShowSearchButton = False
        Me.txtvchnoPrefix.Size = New System.Drawing.Size(69, cNonTaxable)
        Me.txtvchnoPrefix.SuppressNavigation = False
        Me.txtvchnoPrefix.TabIndex = 12
        Me.txtvchnoPrefix.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimals
        '
        'txtVchNo
        '
        Me.tlpTopRight.SetColumnSpan(Me.txtVchNo, 2)
        Me.txtVchNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[Decimal]
        Me.txtVchNo.DecimalPlaces = 0
        Me.txtVchNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVchNo.FocusBackColor = System.Drawing.Color.White
        Me.txtVchNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtVchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVchNo.ForeColor = System.Drawing.Color.Silver
        Me.txtVchNo.InlineText = Nothing
        Me.txtVchNo.IsNegativeAllowed = False
        Me.txtVchNo.Location = New System.Drawing.Point(69, cSGST)
        Me.txtVchNo.Margin = New System.Windows.Forms.Padding(0)
        Me.txtVchNo.MaxLength = ctax
        Me.txtVchNo.MaxLines = 0R
        Me.txtVchNo.MaxValue = 0R
        Me.txtVchNo.MinValue = 0R
        Me.txtVchNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVchNo.Name = "txtVchNo"
        Me.txtVchNo.ShowSearchButton = False
        Me.txtVchNo.Size = New System.Drawing.Size(108, cNonTaxable)
        Me.txtVchNo.SuppressNavigation = False
        Me.txtVchNo.TabIndex = 13
        Me.txtVchNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimals
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = My.Resources.Resources.right_arrow_NW
        Me.btnNext.Location = New System.Drawing.Point(110, 0)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(67, cSGST)
        Me.btnNext.TabIndex = 45
        Me.btnNext.TabStop = False
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = My.Resources.Resources.search_NW
        Me.btnSearch.Location = New System.Drawing.Point(69, 0)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(COldItem, cSGST)
        Me.btnSearch.TabIndex = 51
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanelDCS1.ColumnCount = 3
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 740.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblQoh, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lbltax, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lbltaxable, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblGross, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblNet, 1, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblOffer, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblActiveSearh, 2, 3)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(737, 427)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 4
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(291, 121)
        Me.TableLayoutPanelDCS1.TabIndex = 64
        '
        'lblQoh
        '
        Me.lblQoh.AutoSize = True
        Me.lblQoh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQoh.Location = New System.Drawing.Point(177, cCCompCessQty)
        Me.lblQoh.Name = "lblQoh"
        Me.lblQoh.Size = New System.Drawing.Size(734, cItemID)
        Me.lblQoh.TabIndex = 80
        Me.lblQoh.Text = "QOH"
        Me.lblQoh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltax
        '
        Me.lbltax.AutoSize = True
        Me.lbltax.DisableRightButtonSwap = False
        Me.lbltax.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbltax.Location = New System.Drawing.Point(95, 64)
        Me.lbltax.Name = "lbltax"
        Me.lbltax.SecondaryText = Nothing
        Me.lbltax.Size = New System.Drawing.Size(73, cCGST)
        Me.lbltax.TabIndex = cCGST
        Me.lbltax.Text = "00"
        Me.lbltax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltaxable
        '
        Me.lbltaxable.AutoSize = True
        Me.lbltaxable.DisableRightButtonSwap = False
        Me.lbltaxable.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbltaxable.Location = New System.Drawing.Point(95, cStockMRP)
        Me.lbltaxable.Name = "lbltaxable"
        Me.lbltaxable.SecondaryText = Nothing
        Me.lbltaxable.Size = New System.Drawing.Size(73, cCGST)
        Me.lbltaxable.TabIndex = cSGST
        Me.lbltaxable.Text = "00"
        Me.lbltaxable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(cFloodCessAmt, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(52, cItemID)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Gross"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DisableRightButtonSwap = False
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(ctax, cCCompCessQty)
        Me.Label2.Name = "Label2"
        Me.Label2.SecondaryText = Nothing
        Me.Label2.Size = New System.Drawing.Size(66, cItemID)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Taxable"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.DisableRightButtonSwap = False
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(52, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.SecondaryText = Nothing
        Me.Label4.Size = New System.Drawing.Size(cFloodCessAmt, cItemID)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Tax"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.DisableRightButtonSwap = False
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.Location = New System.Drawing.Point(48, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.SecondaryText = Nothing
        Me.Label5.Size = New System.Drawing.Size(cBlnOfferItem, cPrate)
        Me.Label5.TabIndex = ctax
        Me.Label5.Text = "Net"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGross
        '
        Me.lblGross.AutoSize = True
        Me.lblGross.DisableRightButtonSwap = False
        Me.lblGross.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblGross.Location = New System.Drawing.Point(95, 6)
        Me.lblGross.Name = "lblGross"
        Me.lblGross.SecondaryText = Nothing
        Me.lblGross.Size = New System.Drawing.Size(73, cCGST)
        Me.lblGross.TabIndex = cIGST
        Me.lblGross.Text = "00"
        Me.lblGross.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNet
        '
        Me.lblNet.AutoSize = True
        Me.lblNet.DisableRightButtonSwap = False
        Me.lblNet.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNet.Location = New System.Drawing.Point(95, 95)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.SecondaryText = Nothing
        Me.lblNet.Size = New System.Drawing.Size(73, cCGST)
        Me.lblNet.TabIndex = cAPRate
        Me.lblNet.Text = "00"
        Me.lblNet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOffer
        '
        Me.lblOffer.AutoSize = True
        Me.lblOffer.DisableRightButtonSwap = False
        Me.lblOffer.Location = New System.Drawing.Point(177, 3)
        Me.lblOffer.Name = "lblOffer"
        Me.lblOffer.SecondaryText = Nothing
        Me.lblOffer.Size = New System.Drawing.Size(cSGST, cCGST)
        Me.lblOffer.TabIndex = 81
        Me.lblOffer.Text = "..."
        '
        'lblActiveSearh
        '
        Me.lblActiveSearh.AutoSize = True
        Me.lblActiveSearh.DisableRightButtonSwap = False
        Me.lblActiveSearh.Location = New System.Drawing.Point(174, 90)
        Me.lblActiveSearh.Margin = New System.Windows.Forms.Padding(0)
        Me.lblActiveSearh.Name = "lblActiveSearh"
        Me.lblActiveSearh.SecondaryText = Nothing
        Me.lblActiveSearh.Size = New System.Drawing.Size(93, cCGST)
        Me.lblActiveSearh.TabIndex = 82
        Me.lblActiveSearh.Text = "BatchCode"
        Me.lblActiveSearh.Visible = False
        '
        'flpMOP
        '
        Me.flpMOP.Controls.Add(Me.optCounter)
        Me.flpMOP.Controls.Add(Me.OptCredit)
        Me.flpMOP.Controls.Add(Me.optMixed)
        Me.flpMOP.Controls.Add(Me.optCard)
        Me.flpMOP.Controls.Add(Me.optCash)
        Me.flpMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpMOP.Location = New System.Drawing.Point(740, 348)
        Me.flpMOP.Name = "flpMOP"
        Me.flpMOP.Size = New System.Drawing.Size(285, 76)
        Me.flpMOP.TabIndex = 65
        '
        'optCounter
        '
        Me.optCounter.Appearance = System.Windows.Forms.Appearance.Button
        Me.optCounter.FlatAppearance.BorderColor = System.Drawing.Color.DeepSkyBlue
        Me.optCounter.FlatAppearance.BorderSize = 4
        Me.optCounter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCounter.Location = New System.Drawing.Point(0, 0)
        Me.optCounter.Margin = New System.Windows.Forms.Padding(0)
        Me.optCounter.Name = "optCounter"
        Me.optCounter.Size = New System.Drawing.Size(140, cStockMRP)
        Me.optCounter.TabIndex = 103
        Me.optCounter.Text = "Counter"
        Me.optCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optCounter.UseVisualStyleBackColor = True
        '
        'OptCredit
        '
        Me.OptCredit.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptCredit.FlatAppearance.BorderColor = System.Drawing.Color.DeepSkyBlue
        Me.OptCredit.FlatAppearance.BorderSize = 4
        Me.OptCredit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptCredit.Location = New System.Drawing.Point(140, 0)
        Me.OptCredit.Margin = New System.Windows.Forms.Padding(0)
        Me.OptCredit.Name = "OptCredit"
        Me.OptCredit.Size = New System.Drawing.Size(140, cStockMRP)
        Me.OptCredit.TabIndex = 1
        Me.OptCredit.Text = "Credit"
        Me.OptCredit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptCredit.UseVisualStyleBackColor = True
        '
        'optMixed
        '
        Me.optMixed.Appearance = System.Windows.Forms.Appearance.Button
        Me.optMixed.FlatAppearance.BorderColor = System.Drawing.Color.DeepSkyBlue
        Me.optMixed.FlatAppearance.BorderSize = 4
        Me.optMixed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optMixed.Location = New System.Drawing.Point(0, cStockMRP)
        Me.optMixed.Margin = New System.Windows.Forms.Padding(0)
        Me.optMixed.Name = "optMixed"
        Me.optMixed.Size = New System.Drawing.Size(94, cAgentCommPer)
        Me.optMixed.TabIndex = 2
        Me.optMixed.Text = "Mixed"
        Me.optMixed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optMixed.UseVisualStyleBackColor = True
        '
        'optCard
        '
        Me.optCard.Appearance = System.Windows.Forms.Appearance.Button
        Me.optCard.FlatAppearance.BorderColor = System.Drawing.Color.DeepSkyBlue
        Me.optCard.FlatAppearance.BorderSize = 4
        Me.optCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCard.Location = New System.Drawing.Point(94, cStockMRP)
        Me.optCard.Margin = New System.Windows.Forms.Padding(0)
        Me.optCard.Name = "optCard"
        Me.optCard.Size = New System.Drawing.Size(94, cAgentCommPer)
        Me.optCard.TabIndex = 4
        Me.optCard.Text = "Card"
        Me.optCard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optCard.UseVisualStyleBackColor = True
        '
        'optCash
        '
        Me.optCash.Appearance = System.Windows.Forms.Appearance.Button
        Me.optCash.Checked = True
        Me.optCash.FlatAppearance.BorderColor = System.Drawing.Color.DeepSkyBlue
        Me.optCash.FlatAppearance.BorderSize = 4
        Me.optCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCash.Location = New System.Drawing.Point(188, cStockMRP)
        Me.optCash.Margin = New System.Windows.Forms.Padding(0)
        Me.optCash.Name = "optCash"
        Me.optCash.Size = New System.Drawing.Size(94, cAgentCommPer)
        Me.optCash.TabIndex = 3
        Me.optCash.TabStop = True
        Me.optCash.Text = "Cash"
        Me.optCash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optCash.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HideTabs = True
        Me.TabControl1.Location = New System.Drawing.Point(740, 76)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(285, 266)
        Me.TabControl1.TabIndex = 84
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(285, 266)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.tlpNumericPad, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel6, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(279, 260)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'tlpNumericPad
        '
        Me.tlpNumericPad.ColumnCount = 4
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.Controls.Add(Me.dot, 3, 2)
        Me.tlpNumericPad.Controls.Add(Me.Clear, 2, 2)
        Me.tlpNumericPad.Controls.Add(Me.Zero, 1, 2)
        Me.tlpNumericPad.Controls.Add(Me.Nine, 0, 2)
        Me.tlpNumericPad.Controls.Add(Me.Eight, 3, 1)
        Me.tlpNumericPad.Controls.Add(Me.btnOSK, 0, 3)
        Me.tlpNumericPad.Controls.Add(Me.Seven, 2, 1)
        Me.tlpNumericPad.Controls.Add(Me.Six, 1, 1)
        Me.tlpNumericPad.Controls.Add(Me.Five, 0, 1)
        Me.tlpNumericPad.Controls.Add(Me.Four, 3, 0)
        Me.tlpNumericPad.Controls.Add(Me.Three, 2, 0)
        Me.tlpNumericPad.Controls.Add(Me.two, 1, 0)
        Me.tlpNumericPad.Controls.Add(Me.One, 0, 0)
        Me.tlpNumericPad.Controls.Add(Me.btnEnter, 2, 3)
        Me.tlpNumericPad.Controls.Add(Me.flpButtons, 0, 4)
        Me.tlpNumericPad.Controls.Add(Me.BackSpace, 1, 3)
        Me.tlpNumericPad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpNumericPad.Location = New System.Drawing.Point(0, 52)
        Me.tlpNumericPad.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpNumericPad.Name = "tlpNumericPad"
        Me.tlpNumericPad.RowCount = 5
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.75!))
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.26923!))
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.26923!))
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.63461!))
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.59615!))
        Me.tlpNumericPad.Size = New System.Drawing.Size(279, 208)
        Me.tlpNumericPad.TabIndex = 0
        '
        'dot
        '
        Me.dot.BackColor = System.Drawing.Color.Transparent
        Me.dot.DisableRightButtonSwap = False
        Me.dot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dot.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dot.Location = New System.Drawing.Point(210, 77)
        Me.dot.Name = "dot"
        Me.dot.SecondaryText = Nothing
        Me.dot.Size = New System.Drawing.Size(66, cBlnOfferItem)
        Me.dot.TabIndex = cPrate
        Me.dot.Tag = "."
        Me.dot.Text = "."
        Me.dot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Clear
        '
        Me.Clear.BackColor = System.Drawing.Color.Firebrick
        Me.Clear.DisableRightButtonSwap = False
        Me.Clear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Clear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Clear.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clear.Location = New System.Drawing.Point(142, 81)
        Me.Clear.Margin = New System.Windows.Forms.Padding(4)
        Me.Clear.Name = "Clear"
        Me.Clear.SecondaryText = Nothing
        Me.Clear.Size = New System.Drawing.Size(61, cNonTaxable)
        Me.Clear.TabIndex = cRateinclusive
        Me.Clear.Tag = "C"
        Me.Clear.Text = "Clear"
        Me.Clear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Zero
        '
        Me.Zero.BackColor = System.Drawing.Color.Transparent
        Me.Zero.DisableRightButtonSwap = False
        Me.Zero.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Zero.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zero.Location = New System.Drawing.Point(72, 77)
        Me.Zero.Name = "Zero"
        Me.Zero.SecondaryText = Nothing
        Me.Zero.Size = New System.Drawing.Size(63, cBlnOfferItem)
        Me.Zero.TabIndex = cAPRate
        Me.Zero.Tag = "0"
        Me.Zero.Text = "0"
        Me.Zero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Nine
        '
        Me.Nine.BackColor = System.Drawing.Color.Transparent
        Me.Nine.DisableRightButtonSwap = False
        Me.Nine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Nine.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nine.Location = New System.Drawing.Point(3, 77)
        Me.Nine.Name = "Nine"
        Me.Nine.SecondaryText = Nothing
        Me.Nine.Size = New System.Drawing.Size(63, cBlnOfferItem)
        Me.Nine.TabIndex = cCGST
        Me.Nine.Tag = "9"
        Me.Nine.Text = "9"
        Me.Nine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Eight
        '
        Me.Eight.BackColor = System.Drawing.Color.Transparent
        Me.Eight.DisableRightButtonSwap = False
        Me.Eight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Eight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Eight.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Eight.Location = New System.Drawing.Point(210, cStrOfferDetails)
        Me.Eight.Name = "Eight"
        Me.Eight.SecondaryText = Nothing
        Me.Eight.Size = New System.Drawing.Size(66, cBlnOfferItem)
        Me.Eight.TabIndex = cSGST
        Me.Eight.Tag = "8"
        Me.Eight.Text = "8"
        Me.Eight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOSK
        '
        Me.btnOSK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOSK.Image = My.Resources.Resources.OSK_margin
        Me.btnOSK.InitialImage = Nothing
        Me.btnOSK.Location = New System.Drawing.Point(3, 118)
        Me.btnOSK.Name = "btnOSK"
        Me.btnOSK.Size = New System.Drawing.Size(63, cStrOfferDetails)
        Me.btnOSK.TabIndex = cGrossValueAfterRateDiscount
        Me.btnOSK.TabStop = False
        '
        'Seven
        '
        Me.Seven.BackColor = System.Drawing.Color.Transparent
        Me.Seven.DisableRightButtonSwap = False
        Me.Seven.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Seven.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Seven.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seven.Location = New System.Drawing.Point(141, cStrOfferDetails)
        Me.Seven.Name = "Seven"
        Me.Seven.SecondaryText = Nothing
        Me.Seven.Size = New System.Drawing.Size(63, cBlnOfferItem)
        Me.Seven.TabIndex = cIGST
        Me.Seven.Tag = "7"
        Me.Seven.Text = "7"
        Me.Seven.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Six
        '
        Me.Six.BackColor = System.Drawing.Color.Transparent
        Me.Six.DisableRightButtonSwap = False
        Me.Six.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Six.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Six.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Six.Location = New System.Drawing.Point(72, cStrOfferDetails)
        Me.Six.Name = "Six"
        Me.Six.SecondaryText = Nothing
        Me.Six.Size = New System.Drawing.Size(63, cBlnOfferItem)
        Me.Six.TabIndex = ctax
        Me.Six.Tag = "6"
        Me.Six.Text = "6"
        Me.Six.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Five
        '
        Me.Five.BackColor = System.Drawing.Color.Transparent
        Me.Five.DisableRightButtonSwap = False
        Me.Five.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Five.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Five.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Five.Location = New System.Drawing.Point(3, cStrOfferDetails)
        Me.Five.Name = "Five"
        Me.Five.SecondaryText = Nothing
        Me.Five.Size = New System.Drawing.Size(63, cBlnOfferItem)
        Me.Five.TabIndex = 19
        Me.Five.Tag = "5"
        Me.Five.Text = "5"
        Me.Five.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Four
        '
        Me.Four.BackColor = System.Drawing.Color.Transparent
        Me.Four.DisableRightButtonSwap = False
        Me.Four.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Four.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Four.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Four.Location = New System.Drawing.Point(210, 0)
        Me.Four.Name = "Four"
        Me.Four.SecondaryText = Nothing
        Me.Four.Size = New System.Drawing.Size(66, cStrOfferDetails)
        Me.Four.TabIndex = 18
        Me.Four.Tag = "4"
        Me.Four.Text = "4"
        Me.Four.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Three
        '
        Me.Three.BackColor = System.Drawing.Color.Transparent
        Me.Three.DisableRightButtonSwap = False
        Me.Three.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Three.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Three.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Three.Location = New System.Drawing.Point(141, 0)
        Me.Three.Name = "Three"
        Me.Three.SecondaryText = Nothing
        Me.Three.Size = New System.Drawing.Size(63, cStrOfferDetails)
        Me.Three.TabIndex = 17
        Me.Three.Tag = "3"
        Me.Three.Text = "3"
        Me.Three.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'two
        '
        Me.two.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
