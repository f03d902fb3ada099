Partial Class frmVouchertype
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVouchertype))
        Me.lblPrefix.Location = New System.Drawing.Point(539, 138)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.SecondaryText = Nothing
        Me.lblPrefix.Size = New System.Drawing.Size(251, 22)
        Me.lblPrefix.TabIndex = 11
        Me.lblPrefix.Text = "Prefix"
        Me.TgsActive.Dock = System.Windows.Forms.DockStyle.Top
        Me.TgsActive.Location = New System.Drawing.Point(539, 199)
        Me.TgsActive.Name = "TgsActive"
        Me.TgsActive.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsActive.OffText = "Inactive"
        Me.TgsActive.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsActive.OnText = "Active"
        Me.TgsActive.Size = New System.Drawing.Size(251, 27)
        Me.TgsActive.TabIndex = 10
        Me.lstPrimaryCostCentre.CheckOnClick = True
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lstPrimaryCostCentre, 2)
        Me.lstPrimaryCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPrimaryCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.lstPrimaryCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.lstPrimaryCostCentre.FormattingEnabled = True
        Me.lstPrimaryCostCentre.Location = New System.Drawing.Point(3, 258)
        Me.lstPrimaryCostCentre.Name = "lstPrimaryCostCentre"
        Me.lstPrimaryCostCentre.Size = New System.Drawing.Size(530, 167)
        Me.lstPrimaryCostCentre.StrictItemSelect = False
        Me.lstPrimaryCostCentre.TabIndex = 11
        Me.lstSecondaryCostCentre.CheckOnClick = True
        Me.lstSecondaryCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSecondaryCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.lstSecondaryCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.lstSecondaryCostCentre.FormattingEnabled = True
        Me.lstSecondaryCostCentre.Location = New System.Drawing.Point(539, 258)
        Me.lstSecondaryCostCentre.Name = "lstSecondaryCostCentre"
        Me.lstSecondaryCostCentre.Size = New System.Drawing.Size(251, 167)
        Me.lstSecondaryCostCentre.StrictItemSelect = False
        Me.lstSecondaryCostCentre.TabIndex = 12
        Me.lstSecondaryCostCentre.Visible = False
        Me.lblPrimaryCostCentre.AutoSize = True
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblPrimaryCostCentre, 2)
        Me.lblPrimaryCostCentre.DisableRightButtonSwap = False
        Me.lblPrimaryCostCentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPrimaryCostCentre.Location = New System.Drawing.Point(3, 235)
        Me.lblPrimaryCostCentre.Name = "lblPrimaryCostCentre"
        Me.lblPrimaryCostCentre.SecondaryText = Nothing
        Me.lblPrimaryCostCentre.Size = New System.Drawing.Size(530, 20)
        Me.lblPrimaryCostCentre.TabIndex = 14
        Me.lblPrimaryCostCentre.Text = "Primary cost centre"
        Me.lblSecondaryCostCentre.AutoSize = True
        Me.lblSecondaryCostCentre.DisableRightButtonSwap = False
        Me.lblSecondaryCostCentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSecondaryCostCentre.Location = New System.Drawing.Point(539, 235)
        Me.lblSecondaryCostCentre.Name = "lblSecondaryCostCentre"
        Me.lblSecondaryCostCentre.SecondaryText = Nothing
        Me.lblSecondaryCostCentre.Size = New System.Drawing.Size(251, 20)
        Me.lblSecondaryCostCentre.TabIndex = 16
        Me.lblSecondaryCostCentre.Text = "Secondary cost centre"
        Me.lblSecondaryCostCentre.Visible = False
        Me.cboShortKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboShortKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShortKey.FocusBackColor = System.Drawing.Color.White
        Me.cboShortKey.FocusForeColor = System.Drawing.Color.Black
        Me.cboShortKey.FormattingEnabled = True
        Me.cboShortKey.Location = New System.Drawing.Point(300, 163)
        Me.cboShortKey.Name = "cboShortKey"
        Me.cboShortKey.Size = New System.Drawing.Size(233, 29)
        Me.cboShortKey.StrictItemSelect = False
        Me.cboShortKey.SuppressNavigation = False
        Me.cboShortKey.TabIndex = 7
        Me.lblShortCutKey.AutoSize = True
        Me.lblShortCutKey.DisableRightButtonSwap = False
        Me.lblShortCutKey.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblShortCutKey.Location = New System.Drawing.Point(300, 138)
        Me.lblShortCutKey.Name = "lblShortCutKey"
        Me.lblShortCutKey.SecondaryText = Nothing
        Me.lblShortCutKey.Size = New System.Drawing.Size(233, 22)
        Me.lblShortCutKey.TabIndex = 9
        Me.lblShortCutKey.Text = "Short Cut key"
        Me.btnInherit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInherit.Location = New System.Drawing.Point(300, 104)
        Me.btnInherit.Name = "btnInherit"
        Me.btnInherit.Size = New System.Drawing.Size(118, 25)
        Me.btnInherit.TabIndex = 4
        Me.btnInherit.TabStop = False
        Me.btnInherit.Text = "Inherit"
        Me.btnInherit.UseVisualStyleBackColor = True
        Me.txtEasyKey.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.numeric
        Me.txtEasyKey.DecimalPlaces = 0
        Me.txtEasyKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEasyKey.FocusBackColor = System.Drawing.Color.White
        Me.txtEasyKey.FocusForeColor = System.Drawing.Color.Black
        Me.txtEasyKey.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEasyKey.ForeColor = System.Drawing.Color.Silver
        Me.txtEasyKey.InlineText = "Enter Short Key"
        Me.txtEasyKey.IsNegativeAllowed = False
        Me.txtEasyKey.Location = New System.Drawing.Point(539, 104)
        Me.txtEasyKey.MaxLines = 0R
        Me.txtEasyKey.MaxValue = 0R
        Me.txtEasyKey.MinValue = 0R
        Me.txtEasyKey.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEasyKey.Name = "txtEasyKey"
        Me.txtEasyKey.ShowSearchButton = False
        Me.txtEasyKey.Size = New System.Drawing.Size(251, 30)
        Me.txtEasyKey.SuppressNavigation = False
        Me.txtEasyKey.TabIndex = 5
        Me.txtEasyKey.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.decimals_3digits
        Me.lblEasyKey.AutoSize = True
        Me.lblEasyKey.DisableRightButtonSwap = False
        Me.lblEasyKey.Location = New System.Drawing.Point(539, 83)
        Me.lblEasyKey.Name = "lblEasyKey"
        Me.lblEasyKey.SecondaryText = Nothing
        Me.lblEasyKey.Size = New System.Drawing.Size(73, 18)
        Me.lblEasyKey.TabIndex = 24
        Me.lblEasyKey.Text = "Easy key"
        Me.chkMobileVoucher.AutoSize = True
        Me.chkMobileVoucher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkMobileVoucher.Location = New System.Drawing.Point(3, 199)
        Me.chkMobileVoucher.Name = "chkMobileVoucher"
        Me.chkMobileVoucher.Size = New System.Drawing.Size(291, 33)
        Me.chkMobileVoucher.TabIndex = 27
        Me.chkMobileVoucher.Text = "Mobile Voucher"
        Me.chkMobileVoucher.UseVisualStyleBackColor = True
        Me.LabelDCS11.AutoSize = True
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.LabelDCS11, 2)
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS11.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(530, 31)
        Me.LabelDCS11.TabIndex = 28
        Me.LabelDCS11.Text = "General Settings of the Voucher"
        Me.chkTouchMode.AutoSize = True
        Me.chkTouchMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkTouchMode.Location = New System.Drawing.Point(300, 199)
        Me.chkTouchMode.Name = "chkTouchMode"
        Me.chkTouchMode.Size = New System.Drawing.Size(233, 33)
        Me.chkTouchMode.TabIndex = 29
        Me.chkTouchMode.Text = "Touch Mode"
        Me.chkTouchMode.UseVisualStyleBackColor = True
        Me.TabPage2.Controls.Add(Me.TableLayoutPanelDCS21)
        Me.TabPage2.Location = New System.Drawing.Point(4, 57)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(799, 434)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Window"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TableLayoutPanelDCS21.ColumnCount = 1
        Me.TableLayoutPanelDCS21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS21.Controls.Add(Me.txtProperty, 0, 1)
        Me.TableLayoutPanelDCS21.Controls.Add(Me.DvgGeneralSetting, 0, 2)
        Me.TableLayoutPanelDCS21.Controls.Add(Me.LabelDCS12, 0, 0)
        Me.TableLayoutPanelDCS21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS21.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS21.Name = "TableLayoutPanelDCS21"
        Me.TableLayoutPanelDCS21.RowCount = 3
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS21.Size = New System.Drawing.Size(793, 428)
        Me.TableLayoutPanelDCS21.TabIndex = 0
        Me.txtProperty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.numeric
        Me.txtProperty.DecimalPlaces = 0
        Me.txtProperty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProperty.FocusBackColor = System.Drawing.Color.White
        Me.txtProperty.FocusForeColor = System.Drawing.Color.Black
        Me.txtProperty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtProperty.ForeColor = System.Drawing.Color.Silver
        Me.txtProperty.InlineText = "Search general Settings"
        Me.txtProperty.IsNegativeAllowed = False
        Me.txtProperty.Location = New System.Drawing.Point(3, 33)
        Me.txtProperty.MaxLines = 0R
        Me.txtProperty.MaxValue = 0R
        Me.txtProperty.MinValue = 0R
        Me.txtProperty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProperty.Name = "txtProperty"
        Me.txtProperty.ShowSearchButton = True
        Me.txtProperty.Size = New System.Drawing.Size(787, 30)
        Me.txtProperty.SuppressNavigation = False
        Me.txtProperty.TabIndex = 18
        Me.txtProperty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.decimals_3digits
        Me.DvgGeneralSetting.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DvgGeneralSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DvgGeneralSetting.Location = New System.Drawing.Point(3, 62)
        Me.DvgGeneralSetting.Name = "DvgGeneralSetting"
        Me.DvgGeneralSetting.Size = New System.Drawing.Size(787, 363)
        Me.DvgGeneralSetting.TabIndex = 28
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 7)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(787, 23)
        Me.LabelDCS12.TabIndex = 29
        Me.LabelDCS12.Text = "Settings related how the voucher Behaves "
        Me.TabPage3.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 57)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(799, 434)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "DefaultMasters"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TableLayoutPanelDCS5.ColumnCount = 5
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.65819!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.3075!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.14393!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.12766!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.52315!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cmbtaxinclu, 2, 3)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS20, 2, 2)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblModeOfPayment, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.CboMOP, 0, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TgsBlnMOP, 1, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblTaxMode, 0, 3)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboTaxMode, 0, 4)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TgsBlnTax, 1, 4)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblAgent, 0, 5)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboAgent, 0, 6)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TgsBlnAgent, 1, 6)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblPriceList, 0, 7)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboPriceList, 0, 8)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TgsBlnPricelist, 1, 8)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblSalesMan, 0, 9)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboSalesMan, 0, 10)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TgsBlnSalesMan, 1, 10)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblPrintScheme, 0, 11)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboPrintScheme, 0, 12)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TgsBlnPrintScheme, 1, 12)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblPrintscheme2, 0, 13)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboPrintScheme2, 0, 14)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.tgsPrintScheme2, 1, 14)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnTErminalDevice, 4, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnWeighingMachine, 4, 6)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnPOleDisplay, 4, 10)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS5, 2, 11)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.txtPrintCopies, 2, 12)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS18, 0, 2)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboDefaultCardBank, 1, 2)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 15
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.856626!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.335989!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.150616!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(799, 434)
        Me.TableLayoutPanelDCS5.TabIndex = 0
        Me.cmbtaxinclu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbtaxinclu.FocusBackColor = System.Drawing.Color.White
        Me.cmbtaxinclu.FocusForeColor = System.Drawing.Color.Black
        Me.cmbtaxinclu.FormattingEnabled = True
        Me.cmbtaxinclu.Items.AddRange(New Object() {"Inclusive", "Exclusive"})
        Me.cmbtaxinclu.Location = New System.Drawing.Point(514, 91)
        Me.cmbtaxinclu.Name = "cmbtaxinclu"
        Me.cmbtaxinclu.Size = New System.Drawing.Size(115, 29)
        Me.cmbtaxinclu.StrictItemSelect = False
        Me.cmbtaxinclu.SuppressNavigation = False
        Me.cmbtaxinclu.TabIndex = 29
        Me.LabelDCS20.AutoSize = True
        Me.LabelDCS20.DisableRightButtonSwap = False
        Me.LabelDCS20.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS20.Location = New System.Drawing.Point(514, 65)
        Me.LabelDCS20.Name = "LabelDCS20"
        Me.LabelDCS20.SecondaryText = Nothing
        Me.LabelDCS20.Size = New System.Drawing.Size(115, 23)
        Me.LabelDCS20.TabIndex = 28
        Me.LabelDCS20.Text = "Tax incl/excl"
        Me.lblModeOfPayment.AutoSize = True
        Me.lblModeOfPayment.DisableRightButtonSwap = False
        Me.lblModeOfPayment.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblModeOfPayment.Location = New System.Drawing.Point(3, 6)
        Me.lblModeOfPayment.Name = "lblModeOfPayment"
        Me.lblModeOfPayment.SecondaryText = Nothing
        Me.lblModeOfPayment.Size = New System.Drawing.Size(319, 23)
        Me.lblModeOfPayment.TabIndex = 0
        Me.lblModeOfPayment.Text = "Mode of Payment (Default)"
        Me.CboMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CboMOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMOP.FocusBackColor = System.Drawing.Color.White
        Me.CboMOP.FocusForeColor = System.Drawing.Color.Black
        Me.CboMOP.FormattingEnabled = True
        Me.CboMOP.Location = New System.Drawing.Point(3, 32)
        Me.CboMOP.Name = "CboMOP"
        Me.CboMOP.Size = New System.Drawing.Size(319, 29)
        Me.CboMOP.StrictItemSelect = False
        Me.CboMOP.SuppressNavigation = False
        Me.CboMOP.TabIndex = 1
        Me.TgsBlnMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsBlnMOP.Location = New System.Drawing.Point(328, 32)
        Me.TgsBlnMOP.Name = "TgsBlnMOP"
        Me.TgsBlnMOP.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnMOP.OffText = "User Selectable"
        Me.TgsBlnMOP.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnMOP.OnText = "Locked With Default"
        Me.TgsBlnMOP.Size = New System.Drawing.Size(180, 25)
        Me.TgsBlnMOP.TabIndex = 2
        Me.lblTaxMode.AutoSize = True
        Me.lblTaxMode.DisableRightButtonSwap = False
        Me.lblTaxMode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTaxMode.Location = New System.Drawing.Point(3, 90)
        Me.lblTaxMode.Name = "lblTaxMode"
        Me.lblTaxMode.SecondaryText = Nothing
        Me.lblTaxMode.Size = New System.Drawing.Size(319, 23)
        Me.lblTaxMode.TabIndex = 3
        Me.lblTaxMode.Text = "Tax Mode (Default)"
        Me.cboTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTaxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxMode.FocusBackColor = System.Drawing.Color.White
        Me.cboTaxMode.FocusForeColor = System.Drawing.Color.Black
        Me.cboTaxMode.FormattingEnabled = True
        Me.cboTaxMode.Items.AddRange(New Object() {"<None>", "GST", "VAT"})
        Me.cboTaxMode.Location = New System.Drawing.Point(3, 116)
        Me.cboTaxMode.Name = "cboTaxMode"
        Me.cboTaxMode.Size = New System.Drawing.Size(319, 29)
        Me.cboTaxMode.StrictItemSelect = False
        Me.cboTaxMode.SuppressNavigation = False
        Me.cboTaxMode.TabIndex = 2
        Me.TgsBlnTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsBlnTax.Location = New System.Drawing.Point(328, 116)
        Me.TgsBlnTax.Name = "TgsBlnTax"
        Me.TgsBlnTax.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnTax.OffText = "User Selectable"
        Me.TgsBlnTax.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnTax.OnText = "Locked With Default"
        Me.TgsBlnTax.Size = New System.Drawing.Size(180, 23)
        Me.TgsBlnTax.TabIndex = 5
        Me.lblAgent.AutoSize = True
        Me.lblAgent.DisableRightButtonSwap = False
        Me.lblAgent.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAgent.Location = New System.Drawing.Point(3, 148)
        Me.lblAgent.Name = "lblAgent"
        Me.lblAgent.SecondaryText = Nothing
        Me.lblAgent.Size = New System.Drawing.Size(319, 23)
        Me.lblAgent.TabIndex = 6
        Me.lblAgent.Text = "Agent(Default)"
        Me.cboAgent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboAgent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgent.FocusBackColor = System.Drawing.Color.White
        Me.cboAgent.FocusForeColor = System.Drawing.Color.Black
        Me.cboAgent.FormattingEnabled = True
        Me.cboAgent.Location = New System.Drawing.Point(3, 174)
        Me.cboAgent.Name = "cboAgent"
        Me.cboAgent.Size = New System.Drawing.Size(319, 29)
        Me.cboAgent.StrictItemSelect = False
        Me.cboAgent.SuppressNavigation = False
        Me.cboAgent.TabIndex = 3
        Me.TgsBlnAgent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsBlnAgent.Location = New System.Drawing.Point(328, 174)
        Me.TgsBlnAgent.Name = "TgsBlnAgent"
        Me.TgsBlnAgent.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnAgent.OffText = "User Selectable"
        Me.TgsBlnAgent.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnAgent.OnText = "Locked With Default"
        Me.TgsBlnAgent.Size = New System.Drawing.Size(180, 23)
        Me.TgsBlnAgent.TabIndex = 8
        Me.lblPriceList.AutoSize = True
        Me.lblPriceList.DisableRightButtonSwap = False
        Me.lblPriceList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPriceList.Location = New System.Drawing.Point(3, 206)
        Me.lblPriceList.Name = "lblPriceList"
        Me.lblPriceList.SecondaryText = Nothing
        Me.lblPriceList.Size = New System.Drawing.Size(319, 23)
        Me.lblPriceList.TabIndex = 9
        Me.lblPriceList.Text = "Price List(Default)"
        Me.cboPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboPriceList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriceList.FocusBackColor = System.Drawing.Color.White
        Me.cboPriceList.FocusForeColor = System.Drawing.Color.Black
        Me.cboPriceList.FormattingEnabled = True
        Me.cboPriceList.Location = New System.Drawing.Point(3, 232)
        Me.cboPriceList.Name = "cboPriceList"
        Me.cboPriceList.Size = New System.Drawing.Size(319, 29)
        Me.cboPriceList.StrictItemSelect = False
        Me.cboPriceList.SuppressNavigation = False
        Me.cboPriceList.TabIndex = 4
        Me.TgsBlnPricelist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsBlnPricelist.Location = New System.Drawing.Point(328, 232)
        Me.TgsBlnPricelist.Name = "TgsBlnPricelist"
        Me.TgsBlnPricelist.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnPricelist.OffText = "User Selectable"
        Me.TgsBlnPricelist.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnPricelist.OnText = "Locked With Default"
        Me.TgsBlnPricelist.Size = New System.Drawing.Size(180, 23)
        Me.TgsBlnPricelist.TabIndex = 11
        Me.lblSalesMan.AutoSize = True
        Me.lblSalesMan.DisableRightButtonSwap = False
        Me.lblSalesMan.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSalesMan.Location = New System.Drawing.Point(3, 264)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.SecondaryText = Nothing
        Me.lblSalesMan.Size = New System.Drawing.Size(319, 23)
        Me.lblSalesMan.TabIndex = 12
        Me.lblSalesMan.Text = "Sales Man(Default)"
        Me.cboSalesMan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSalesMan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSalesMan.FocusBackColor = System.Drawing.Color.White
        Me.cboSalesMan.FocusForeColor = System.Drawing.Color.Black
        Me.cboSalesMan.FormattingEnabled = True
        Me.cboSalesMan.Location = New System.Drawing.Point(3, 290)
        Me.cboSalesMan.Name = "cboSalesMan"
        Me.cboSalesMan.Size = New System.Drawing.Size(319, 29)
        Me.cboSalesMan.StrictItemSelect = False
        Me.cboSalesMan.SuppressNavigation = False
        Me.cboSalesMan.TabIndex = 5
        Me.TgsBlnSalesMan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsBlnSalesMan.Location = New System.Drawing.Point(328, 290)
        Me.TgsBlnSalesMan.Name = "TgsBlnSalesMan"
        Me.TgsBlnSalesMan.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnSalesMan.OffText = "User Selectable"
        Me.TgsBlnSalesMan.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnSalesMan.OnText = "Locked With Default"
        Me.TgsBlnSalesMan.Size = New System.Drawing.Size(180, 23)
        Me.TgsBlnSalesMan.TabIndex = 14
        Me.lblPrintScheme.AutoSize = True
        Me.lblPrintScheme.DisableRightButtonSwap = False
        Me.lblPrintScheme.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPrintScheme.Location = New System.Drawing.Point(3, 322)
        Me.lblPrintScheme.Name = "lblPrintScheme"
        Me.lblPrintScheme.SecondaryText = Nothing
        Me.lblPrintScheme.Size = New System.Drawing.Size(319, 23)
        Me.lblPrintScheme.TabIndex = 15
        Me.lblPrintScheme.Text = "Print Scheme1 (Default)"
        Me.cboPrintScheme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboPrintScheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrintScheme.FocusBackColor = System.Drawing.Color.White
        Me.cboPrintScheme.FocusForeColor = System.Drawing.Color.Black
        Me.cboPrintScheme.FormattingEnabled = True
        Me.cboPrintScheme.Location = New System.Drawing.Point(3, 348)
        Me.cboPrintScheme.Name = "cboPrintScheme"
        Me.cboPrintScheme.Size = New System.Drawing.Size(319, 29)
        Me.cboPrintScheme.StrictItemSelect = False
        Me.cboPrintScheme.SuppressNavigation = False
        Me.cboPrintScheme.TabIndex = 6
        Me.TgsBlnPrintScheme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsBlnPrintScheme.Location = New System.Drawing.Point(328, 348)
        Me.TgsBlnPrintScheme.Name = "TgsBlnPrintScheme"
        Me.TgsBlnPrintScheme.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnPrintScheme.OffText = "User Selectable"
        Me.TgsBlnPrintScheme.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsBlnPrintScheme.OnText = "Locked With Default"
        Me.TgsBlnPrintScheme.Size = New System.Drawing.Size(180, 23)
        Me.TgsBlnPrintScheme.TabIndex = 17
        Me.lblPrintscheme2.AutoSize = True
        Me.lblPrintscheme2.DisableRightButtonSwap = False
        Me.lblPrintscheme2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPrintscheme2.Location = New System.Drawing.Point(3, 380)
        Me.lblPrintscheme2.Name = "lblPrintscheme2"
        Me.lblPrintscheme2.SecondaryText = Nothing
        Me.lblPrintscheme2.Size = New System.Drawing.Size(319, 23)
        Me.lblPrintscheme2.TabIndex = 18
        Me.lblPrintscheme2.Text = "Print Scheme 2 (Default)"
        Me.lblPrintscheme2.Visible = False
        Me.cboPrintScheme2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboPrintScheme2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrintScheme2.FocusBackColor = System.Drawing.Color.White
        Me.cboPrintScheme2.FocusForeColor = System.Drawing.Color.Black
        Me.cboPrintScheme2.FormattingEnabled = True
        Me.cboPrintScheme2.Location = New System.Drawing.Point(3, 406)
        Me.cboPrintScheme2.Name = "cboPrintScheme2"
        Me.cboPrintScheme2.Size = New System.Drawing.Size(319, 29)
        Me.cboPrintScheme2.StrictItemSelect = False
        Me.cboPrintScheme2.SuppressNavigation = False
        Me.cboPrintScheme2.TabIndex = 19
        Me.cboPrintScheme2.Visible = False
        Me.tgsPrintScheme2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsPrintScheme2.Location = New System.Drawing.Point(328, 406)
        Me.tgsPrintScheme2.Name = "tgsPrintScheme2"
        Me.tgsPrintScheme2.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsPrintScheme2.OffText = "User Selectable"
        Me.tgsPrintScheme2.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsPrintScheme2.OnText = "Locked With Default"
        Me.tgsPrintScheme2.Size = New System.Drawing.Size(180, 25)
        Me.tgsPrintScheme2.TabIndex = 20
        Me.tgsPrintScheme2.Visible = False
        Me.btnTErminalDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTErminalDevice.Image = CType(resources.GetObject("btnTErminalDevice.Image"), System.Drawing.Image)
        Me.btnTErminalDevice.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTErminalDevice.Location = New System.Drawing.Point(652, 32)
        Me.btnTErminalDevice.Name = "btnTErminalDevice"
        Me.TableLayoutPanelDCS5.SetRowSpan(Me.btnTErminalDevice, 5)
        Me.btnTErminalDevice.Size = New System.Drawing.Size(144, 136)
        Me.btnTErminalDevice.TabIndex = 21
        Me.btnTErminalDevice.Text = "Weighing Machine with Barcode"
        Me.btnTErminalDevice.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTErminalDevice.UseVisualStyleBackColor = True
        Me.btnWeighingMachine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWeighingMachine.Image = CType(resources.GetObject("btnWeighingMachine.Image"), System.Drawing.Image)
        Me.btnWeighingMachine.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWeighingMachine.Location = New System.Drawing.Point(652, 174)
        Me.btnWeighingMachine.Name = "btnWeighingMachine"
        Me.TableLayoutPanelDCS5.SetRowSpan(Me.btnWeighingMachine, 4)
        Me.btnWeighingMachine.Size = New System.Drawing.Size(144, 110)
        Me.btnWeighingMachine.TabIndex = 22
        Me.btnWeighingMachine.Text = "Weighing Machine"
        Me.btnWeighingMachine.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWeighingMachine.UseVisualStyleBackColor = True
        Me.btnPOleDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPOleDisplay.Image = CType(resources.GetObject("btnPOleDisplay.Image"), System.Drawing.Image)
        Me.btnPOleDisplay.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPOleDisplay.Location = New System.Drawing.Point(652, 290)
        Me.btnPOleDisplay.Name = "btnPOleDisplay"
        Me.TableLayoutPanelDCS5.SetRowSpan(Me.btnPOleDisplay, 4)
        Me.btnPOleDisplay.Size = New System.Drawing.Size(144, 110)
        Me.btnPOleDisplay.TabIndex = 23
        Me.btnPOleDisplay.Text = "Pole Display"
        Me.btnPOleDisplay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPOleDisplay.UseVisualStyleBackColor = True
        Me.LabelDCS5.AutoSize = True
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.LabelDCS5, 2)
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(514, 322)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(132, 23)
        Me.LabelDCS5.TabIndex = 24
        Me.LabelDCS5.Text = "Copies"
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.txtPrintCopies, 2)
        Me.txtPrintCopies.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.numeric
        Me.txtPrintCopies.DecimalPlaces = 0
        Me.txtPrintCopies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPrintCopies.FocusBackColor = System.Drawing.Color.White
        Me.txtPrintCopies.FocusForeColor = System.Drawing.Color.Black
        Me.txtPrintCopies.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPrintCopies.ForeColor = System.Drawing.Color.Silver
        Me.txtPrintCopies.InlineText = Nothing
        Me.txtPrintCopies.IsNegativeAllowed = False
        Me.txtPrintCopies.Location = New System.Drawing.Point(514, 348)
        Me.txtPrintCopies.MaxLines = 0R
        Me.txtPrintCopies.MaxValue = 0R
        Me.txtPrintCopies.MinValue = 0R
        Me.txtPrintCopies.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPrintCopies.Name = "txtPrintCopies"
        Me.txtPrintCopies.ShowSearchButton = False
        Me.txtPrintCopies.Size = New System.Drawing.Size(132, 30)
        Me.txtPrintCopies.SuppressNavigation = False
        Me.txtPrintCopies.TabIndex = 25
        Me.txtPrintCopies.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.decimals_3digits
        Me.LabelDCS18.AutoSize = True
        Me.LabelDCS18.DisableRightButtonSwap = False
        Me.LabelDCS18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS18.Location = New System.Drawing.Point(3, 65)
        Me.LabelDCS18.Name = "LabelDCS18"
        Me.LabelDCS18.SecondaryText = Nothing
        Me.LabelDCS18.Size = New System.Drawing.Size(319, 23)
        Me.LabelDCS18.TabIndex = 26
        Me.LabelDCS18.Text = "Default Card Ledger"
        Me.cboDefaultCardBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDefaultCardBank.FocusBackColor = System.Drawing.Color.White
        Me.cboDefaultCardBank.FocusForeColor = System.Drawing.Color.Black
        Me.cboDefaultCardBank.FormattingEnabled = True
        Me.cboDefaultCardBank.Location = New System.Drawing.Point(328, 63)
        Me.cboDefaultCardBank.Name = "cboDefaultCardBank"
        Me.cboDefaultCardBank.Size = New System.Drawing.Size(180, 29)
        Me.cboDefaultCardBank.StrictItemSelect = False
        Me.cboDefaultCardBank.SuppressNavigation = False
        Me.cboDefaultCardBank.TabIndex = 27
        Me.TabPage4.Controls.Add(Me.panelColorPicker)
        Me.TabPage4.Controls.Add(Me.DcsColurPanel)
        Me.TabPage4.Location = New System.Drawing.Point(4, 57)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(799, 434)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Grid Col Width"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.panelColorPicker.ColumnCount = 1
        Me.panelColorPicker.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelColorPicker.Controls.Add(Me.LabelDCS8, 0, 1)
        Me.panelColorPicker.Controls.Add(Me.CmbColor, 0, 2)
        Me.panelColorPicker.Controls.Add(Me.LabelDCS9, 0, 0)
        Me.panelColorPicker.Location = New System.Drawing.Point(454, 34)
        Me.panelColorPicker.Name = "panelColorPicker"
        Me.panelColorPicker.RowCount = 3
        Me.panelColorPicker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.panelColorPicker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.13514!))
        Me.panelColorPicker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 64.86486!))
        Me.panelColorPicker.Size = New System.Drawing.Size(249, 88)
        Me.panelColorPicker.TabIndex = 1
        Me.panelColorPicker.Visible = False
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 29)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(243, 20)
        Me.LabelDCS8.TabIndex = 85
        Me.LabelDCS8.Text = "Choose Custom Color"
        Me.CmbColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbColor.FormattingEnabled = True
        Me.CmbColor.Location = New System.Drawing.Point(3, 52)
        Me.CmbColor.Name = "CmbColor"
        Me.CmbColor.Size = New System.Drawing.Size(243, 29)
        Me.CmbColor.TabIndex = 84
        Me.CmbColor.Visible = False
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.BackColor = System.Drawing.Color.Black
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS9.ForeColor = System.Drawing.Color.White
        Me.LabelDCS9.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(243, 29)
        Me.LabelDCS9.TabIndex = 86
        Me.LabelDCS9.Text = "Select the Color"
        Me.DcsColurPanel.ColumnCount = 4
        Me.DcsColurPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.84994!))
        Me.DcsColurPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.82979!))
        Me.DcsColurPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.24823!))
        Me.DcsColurPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.69028!))
        Me.DcsColurPanel.Controls.Add(Me.LabelDCS7, 2, 0)
        Me.DcsColurPanel.Controls.Add(Me.lblColwidthIten, 0, 0)
        Me.DcsColurPanel.Controls.Add(Me.btnReset, 1, 0)
        Me.DcsColurPanel.Controls.Add(Me.PanelColorSetting, 2, 2)
        Me.DcsColurPanel.Controls.Add(Me.tgsEnableCustColor, 3, 0)
        Me.DcsColurPanel.Controls.Add(Me.LabelDCS10, 2, 1)
        Me.DcsColurPanel.Controls.Add(Me.DgvColWidth, 0, 1)
        Me.DcsColurPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DcsColurPanel.Location = New System.Drawing.Point(0, 0)
        Me.DcsColurPanel.Name = "DcsColurPanel"
        Me.DcsColurPanel.RowCount = 14
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.49733!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.406417!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
    End Sub

End Class
