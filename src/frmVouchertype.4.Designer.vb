Partial Class frmVouchertype
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'TgsItemWisePercentageDiscount
        '
        Me.TgsItemWisePercentageDiscount.OnText = "Item wise percentage discount Enabled"
        Me.TgsItemWisePercentageDiscount.Size = New System.Drawing.Size(301, 41)
        Me.TgsItemWisePercentageDiscount.TabIndex = 4
        '
        'lblroundoff
        '
        Me.lblroundoff.AutoSize = True
        Me.lblroundoff.DisableRightButtonSwap = False
        Me.lblroundoff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblroundoff.Location = New System.Drawing.Point(3, 251)
        Me.lblroundoff.Name = "lblroundoff"
        Me.lblroundoff.SecondaryText = Nothing
        Me.lblroundoff.Size = New System.Drawing.Size(76, 29)
        Me.lblroundoff.TabIndex = 6
        Me.lblroundoff.Text = "Roundoff"
        '
        'lblItemClass
        '
        Me.lblItemClass.AutoSize = True
        Me.lblItemClass.DisableRightButtonSwap = False
        Me.lblItemClass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemClass.Location = New System.Drawing.Point(310, 0)
        Me.lblItemClass.Name = "lblItemClass"
        Me.lblItemClass.SecondaryText = Nothing
        Me.lblItemClass.Size = New System.Drawing.Size(153, 26)
        Me.lblItemClass.TabIndex = 7
        Me.lblItemClass.Text = "Item Class"
        Me.lblItemClass.Visible = False
        '
        'lblItemClass2
        '
        Me.lblItemClass2.AutoSize = True
        Me.lblItemClass2.DisableRightButtonSwap = False
        Me.lblItemClass2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemClass2.Location = New System.Drawing.Point(469, 0)
        Me.lblItemClass2.Name = "lblItemClass2"
        Me.lblItemClass2.SecondaryText = Nothing
        Me.lblItemClass2.Size = New System.Drawing.Size(237, 26)
        Me.lblItemClass2.TabIndex = 8
        Me.lblItemClass2.Text = "Item Class 2"
        Me.lblItemClass2.Visible = False
        '
        'cboRoundoff
        '
        Me.cboRoundoff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboRoundoff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRoundoff.FocusBackColor = System.Drawing.Color.White
        Me.cboRoundoff.FocusForeColor = System.Drawing.Color.Black
        Me.cboRoundoff.FormattingEnabled = True
        Me.cboRoundoff.Items.AddRange(New Object() {"None", "Normal", "Upward", "Downward", "Manual"})
        Me.cboRoundoff.Location = New System.Drawing.Point(3, 283)
        Me.cboRoundoff.Name = "cboRoundoff"
        Me.cboRoundoff.Size = New System.Drawing.Size(76, 29)
        Me.cboRoundoff.StrictItemSelect = False
        Me.cboRoundoff.SuppressNavigation = False
        Me.cboRoundoff.TabIndex = 9
        '
        'TGSBillWiseDiscount
        '
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.TGSBillWiseDiscount, 3)
        Me.TGSBillWiseDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TGSBillWiseDiscount.Location = New System.Drawing.Point(3, 29)
        Me.TGSBillWiseDiscount.Name = "TGSBillWiseDiscount"
        Me.TGSBillWiseDiscount.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGSBillWiseDiscount.OffText = "Bill wise discount Disabled"
        Me.TGSBillWiseDiscount.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGSBillWiseDiscount.OnText = "Bill wise discount Enabled"
        Me.TGSBillWiseDiscount.Size = New System.Drawing.Size(301, 29)
        Me.TGSBillWiseDiscount.TabIndex = 3
        '
        'optBillDiscPerWise
        '
        Me.optBillDiscPerWise.AutoSize = True
        Me.optBillDiscPerWise.Dock = System.Windows.Forms.DockStyle.Top
        Me.optBillDiscPerWise.Location = New System.Drawing.Point(3, 64)
        Me.optBillDiscPerWise.Name = "optBillDiscPerWise"
        Me.optBillDiscPerWise.Size = New System.Drawing.Size(76, 27)
        Me.optBillDiscPerWise.TabIndex = 15
        Me.optBillDiscPerWise.TabStop = True
        Me.optBillDiscPerWise.Text = "Percentage Wise Data entry"
        Me.optBillDiscPerWise.UseVisualStyleBackColor = True
        Me.optBillDiscPerWise.Visible = False
        '
        'optBillDiscAmtWise
        '
        Me.optBillDiscAmtWise.AutoSize = True
        Me.optBillDiscAmtWise.Dock = System.Windows.Forms.DockStyle.Top
        Me.optBillDiscAmtWise.Location = New System.Drawing.Point(85, 64)
        Me.optBillDiscAmtWise.Name = "optBillDiscAmtWise"
        Me.optBillDiscAmtWise.Size = New System.Drawing.Size(89, 27)
        Me.optBillDiscAmtWise.TabIndex = 16
        Me.optBillDiscAmtWise.TabStop = True
        Me.optBillDiscAmtWise.Text = "Amount Wise Data Entry"
        Me.optBillDiscAmtWise.UseVisualStyleBackColor = True
        Me.optBillDiscAmtWise.Visible = False
        '
        'TgsItemWiseAmountDiscount
        '
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.TgsItemWiseAmountDiscount, 3)
        Me.TgsItemWiseAmountDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsItemWiseAmountDiscount.Location = New System.Drawing.Point(3, 176)
        Me.TgsItemWiseAmountDiscount.Name = "TgsItemWiseAmountDiscount"
        Me.TgsItemWiseAmountDiscount.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsItemWiseAmountDiscount.OffText = "Item wise amount discount Disabled"
        Me.TgsItemWiseAmountDiscount.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsItemWiseAmountDiscount.OnText = "Item wise amount discount Enabled"
        Me.TgsItemWiseAmountDiscount.Size = New System.Drawing.Size(301, 33)
        Me.TgsItemWiseAmountDiscount.TabIndex = 5
        '
        'tgsRateDiscount
        '
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.tgsRateDiscount, 3)
        Me.tgsRateDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsRateDiscount.Location = New System.Drawing.Point(3, 215)
        Me.tgsRateDiscount.Name = "tgsRateDiscount"
        Me.tgsRateDiscount.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsRateDiscount.OffText = "Item wise RATE discount Disabled "
        Me.tgsRateDiscount.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsRateDiscount.OnText = "Item wise RATE discount Enabled "
        Me.tgsRateDiscount.Size = New System.Drawing.Size(301, 33)
        Me.tgsRateDiscount.TabIndex = 17
        '
        'lblNagativeBalance
        '
        Me.lblNagativeBalance.AutoSize = True
        Me.lblNagativeBalance.DisableRightButtonSwap = False
        Me.lblNagativeBalance.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNagativeBalance.Location = New System.Drawing.Point(180, 251)
        Me.lblNagativeBalance.Name = "lblNagativeBalance"
        Me.lblNagativeBalance.SecondaryText = Nothing
        Me.lblNagativeBalance.Size = New System.Drawing.Size(124, 29)
        Me.lblNagativeBalance.TabIndex = 13
        Me.lblNagativeBalance.Text = "Negative Balance"
        '
        'cboNegative
        '
        Me.cboNegative.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboNegative.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNegative.FocusBackColor = System.Drawing.Color.White
        Me.cboNegative.FocusForeColor = System.Drawing.Color.Black
        Me.cboNegative.FormattingEnabled = True
        Me.cboNegative.Location = New System.Drawing.Point(180, 283)
        Me.cboNegative.Name = "cboNegative"
        Me.cboNegative.Size = New System.Drawing.Size(124, 29)
        Me.cboNegative.StrictItemSelect = False
        Me.cboNegative.SuppressNavigation = False
        Me.cboNegative.TabIndex = 14
        '
        'txtRoundOffBlock
        '
        Me.txtRoundOffBlock.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericSign
        Me.txtRoundOffBlock.DecimalPlaces = 0
        Me.txtRoundOffBlock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRoundOffBlock.FocusBackColor = System.Drawing.Color.White
        Me.txtRoundOffBlock.FocusForeColor = System.Drawing.Color.Black
        Me.txtRoundOffBlock.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRoundOffBlock.ForeColor = System.Drawing.Color.Silver
        Me.txtRoundOffBlock.InlineText = "Enter Round Off Block"
        Me.txtRoundOffBlock.IsNegativeAllowed = False
        Me.txtRoundOffBlock.Location = New System.Drawing.Point(85, 283)
        Me.txtRoundOffBlock.MaxLines = 0.0R
        Me.txtRoundOffBlock.MaxValue = 0.0R
        Me.txtRoundOffBlock.MinValue = 0.0R
        Me.txtRoundOffBlock.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRoundOffBlock.Name = "txtRoundOffBlock"
        Me.txtRoundOffBlock.ShowSearchButton = False
        Me.txtRoundOffBlock.Size = New System.Drawing.Size(89, 30)
        Me.txtRoundOffBlock.SuppressNavigation = False
        Me.txtRoundOffBlock.TabIndex = 10
        Me.txtRoundOffBlock.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NonNegative
        '
        'LblItemDiscountFrom
        '
        Me.LblItemDiscountFrom.AutoSize = True
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.LblItemDiscountFrom, 2)
        Me.LblItemDiscountFrom.DisableRightButtonSwap = False
        Me.LblItemDiscountFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblItemDiscountFrom.Location = New System.Drawing.Point(3, 312)
        Me.LblItemDiscountFrom.Name = "LblItemDiscountFrom"
        Me.LblItemDiscountFrom.SecondaryText = Nothing
        Me.LblItemDiscountFrom.Size = New System.Drawing.Size(171, 18)
        Me.LblItemDiscountFrom.TabIndex = 20
        Me.LblItemDiscountFrom.Text = "Auto Fill Item Discount % From"
        Me.LblItemDiscountFrom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbItemDiscountFrom
        '
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.cmbItemDiscountFrom, 2)
        Me.cmbItemDiscountFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbItemDiscountFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemDiscountFrom.FocusBackColor = System.Drawing.Color.White
        Me.cmbItemDiscountFrom.FocusForeColor = System.Drawing.Color.Black
        Me.cmbItemDiscountFrom.FormattingEnabled = True
        Me.cmbItemDiscountFrom.Location = New System.Drawing.Point(3, 333)
        Me.cmbItemDiscountFrom.Name = "cmbItemDiscountFrom"
        Me.cmbItemDiscountFrom.Size = New System.Drawing.Size(171, 29)
        Me.cmbItemDiscountFrom.StrictItemSelect = False
        Me.cmbItemDiscountFrom.SuppressNavigation = False
        Me.cmbItemDiscountFrom.TabIndex = 21
        '
        'lblRoundofBlock
        '
        Me.lblRoundofBlock.AutoSize = True
        Me.lblRoundofBlock.DisableRightButtonSwap = False
        Me.lblRoundofBlock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRoundofBlock.Location = New System.Drawing.Point(85, 251)
        Me.lblRoundofBlock.Name = "lblRoundofBlock"
        Me.lblRoundofBlock.SecondaryText = Nothing
        Me.lblRoundofBlock.Size = New System.Drawing.Size(89, 29)
        Me.lblRoundofBlock.TabIndex = 22
        Me.lblRoundofBlock.Text = "Roundoff Block"
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.LabelDCS2, 2)
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 95)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(171, 31)
        Me.LabelDCS2.TabIndex = 23
        Me.LabelDCS2.Text = "Auto Fill Bill Discount From"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBillDiscAutoFill
        '
        Me.cboBillDiscAutoFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboBillDiscAutoFill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBillDiscAutoFill.FocusBackColor = System.Drawing.Color.White
        Me.cboBillDiscAutoFill.FocusForeColor = System.Drawing.Color.Black
        Me.cboBillDiscAutoFill.FormattingEnabled = True
        Me.cboBillDiscAutoFill.Items.AddRange(New Object() {"<None>", "<CustomerWise>", "<AgentWise>"})
        Me.cboBillDiscAutoFill.Location = New System.Drawing.Point(180, 98)
        Me.cboBillDiscAutoFill.Name = "cboBillDiscAutoFill"
        Me.cboBillDiscAutoFill.Size = New System.Drawing.Size(124, 29)
        Me.cboBillDiscAutoFill.StrictItemSelect = False
        Me.cboBillDiscAutoFill.SuppressNavigation = False
        Me.cboBillDiscAutoFill.TabIndex = 24
        '
        'LabelDCS19
        '
        Me.LabelDCS19.AutoSize = True
        Me.LabelDCS19.DisableRightButtonSwap = False
        Me.LabelDCS19.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS19.Location = New System.Drawing.Point(310, 257)
        Me.LabelDCS19.Name = "LabelDCS19"
        Me.LabelDCS19.SecondaryText = Nothing
        Me.LabelDCS19.Size = New System.Drawing.Size(153, 23)
        Me.LabelDCS19.TabIndex = 25
        Me.LabelDCS19.Text = "Bill On Loss"
        '
        'cboBillOnLoss
        '
        Me.cboBillOnLoss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboBillOnLoss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBillOnLoss.FocusBackColor = System.Drawing.Color.White
        Me.cboBillOnLoss.FocusForeColor = System.Drawing.Color.Black
        Me.cboBillOnLoss.FormattingEnabled = True
        Me.cboBillOnLoss.Location = New System.Drawing.Point(310, 283)
        Me.cboBillOnLoss.Name = "cboBillOnLoss"
        Me.cboBillOnLoss.Size = New System.Drawing.Size(153, 29)
        Me.cboBillOnLoss.StrictItemSelect = False
        Me.cboBillOnLoss.SuppressNavigation = False
        Me.cboBillOnLoss.TabIndex = 26
        '
        'DateFormatter
        '
        Me.DateFormatter.AutoSize = True
        Me.DateFormatter.Checked = True
        Me.DateFormatter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DateFormatter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateFormatter.Location = New System.Drawing.Point(469, 283)
        Me.DateFormatter.Name = "DateFormatter"
        Me.DateFormatter.Size = New System.Drawing.Size(237, 26)
        Me.DateFormatter.TabIndex = 29
        Me.DateFormatter.Text = "Edit Date"
        Me.DateFormatter.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TableLayoutPanelDCS13)
        Me.TabPage7.Location = New System.Drawing.Point(4, 57)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(799, 434)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Window Fields"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS13
        '
        Me.TableLayoutPanelDCS13.ColumnCount = 2
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS13.Controls.Add(Me.chkLstCalculation, 0, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.chkLstTochSettings, 1, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.lblTouchSettings, 1, 0)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.lblCalculationFileds, 0, 0)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.lblMMRPSubwindow, 1, 2)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.cmbMMRPSortOrder, 1, 3)
        Me.TableLayoutPanelDCS13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS13.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS13.Name = "TableLayoutPanelDCS13"
        Me.TableLayoutPanelDCS13.RowCount = 3
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 237.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 237.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 237.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 237.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 237.0!))
        Me.TableLayoutPanelDCS13.Size = New System.Drawing.Size(799, 434)
        Me.TableLayoutPanelDCS13.TabIndex = 0
        '
        'chkLstCalculation
        '
        Me.chkLstCalculation.CheckOnClick = True
        Me.chkLstCalculation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLstCalculation.FocusBackColor = System.Drawing.Color.White
        Me.chkLstCalculation.FocusForeColor = System.Drawing.Color.Black
        Me.chkLstCalculation.FormattingEnabled = True
        Me.chkLstCalculation.Location = New System.Drawing.Point(3, 23)
        Me.chkLstCalculation.Name = "chkLstCalculation"
        Me.TableLayoutPanelDCS13.SetRowSpan(Me.chkLstCalculation, 3)
        Me.chkLstCalculation.Size = New System.Drawing.Size(393, 408)
        Me.chkLstCalculation.StrictItemSelect = False
        Me.chkLstCalculation.TabIndex = 3
        '
        'chkLstTochSettings
        '
        Me.chkLstTochSettings.CheckOnClick = True
        Me.chkLstTochSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLstTochSettings.FocusBackColor = System.Drawing.Color.White
        Me.chkLstTochSettings.FocusForeColor = System.Drawing.Color.Black
        Me.chkLstTochSettings.FormattingEnabled = True
        Me.chkLstTochSettings.Location = New System.Drawing.Point(402, 23)
        Me.chkLstTochSettings.Name = "chkLstTochSettings"
        Me.chkLstTochSettings.Size = New System.Drawing.Size(394, 347)
        Me.chkLstTochSettings.StrictItemSelect = False
        Me.chkLstTochSettings.TabIndex = 2
        '
        'lblTouchSettings
        '
        Me.lblTouchSettings.AutoSize = True
        Me.lblTouchSettings.DisableRightButtonSwap = False
        Me.lblTouchSettings.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTouchSettings.Location = New System.Drawing.Point(402, 0)
        Me.lblTouchSettings.Name = "lblTouchSettings"
        Me.lblTouchSettings.SecondaryText = Nothing
        Me.lblTouchSettings.Size = New System.Drawing.Size(394, 20)
        Me.lblTouchSettings.TabIndex = 4
        Me.lblTouchSettings.Text = "Show/Hide  Touch Settings"
        '
        'lblCalculationFileds
        '
        Me.lblCalculationFileds.AutoSize = True
        Me.lblCalculationFileds.DisableRightButtonSwap = False
        Me.lblCalculationFileds.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCalculationFileds.Location = New System.Drawing.Point(3, 0)
        Me.lblCalculationFileds.Name = "lblCalculationFileds"
        Me.lblCalculationFileds.SecondaryText = Nothing
        Me.lblCalculationFileds.Size = New System.Drawing.Size(393, 20)
        Me.lblCalculationFileds.TabIndex = 5
        Me.lblCalculationFileds.Text = "Show/Hide Sales Calculation Fields"
        '
        'lblMMRPSubwindow
        '
        Me.lblMMRPSubwindow.AutoSize = True
        Me.lblMMRPSubwindow.DisableRightButtonSwap = False
        Me.lblMMRPSubwindow.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMMRPSubwindow.Location = New System.Drawing.Point(402, 378)
        Me.lblMMRPSubwindow.Name = "lblMMRPSubwindow"
        Me.lblMMRPSubwindow.SecondaryText = Nothing
        Me.lblMMRPSubwindow.Size = New System.Drawing.Size(394, 23)
        Me.lblMMRPSubwindow.TabIndex = 6
        Me.lblMMRPSubwindow.Text = "MMRP Subwindow Sort Order"
        '
        'cmbMMRPSortOrder
        '
        Me.cmbMMRPSortOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMMRPSortOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMMRPSortOrder.FocusBackColor = System.Drawing.Color.White
        Me.cmbMMRPSortOrder.FocusForeColor = System.Drawing.Color.Black
        Me.cmbMMRPSortOrder.FormattingEnabled = True
        Me.cmbMMRPSortOrder.Location = New System.Drawing.Point(402, 404)
        Me.cmbMMRPSortOrder.Name = "cmbMMRPSortOrder"
        Me.cmbMMRPSortOrder.Size = New System.Drawing.Size(394, 29)
        Me.cmbMMRPSortOrder.StrictItemSelect = False
        Me.cmbMMRPSortOrder.SuppressNavigation = False
        Me.cmbMMRPSortOrder.TabIndex = 7
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TableLayoutPanelDCS7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 57)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(799, 434)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Connected Voucher"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 2
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LstOrderVoucherType, 0, 9)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LstDeliveryNote, 0, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblDeliveryNoteVoucherTypes, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblOrderVoucherTypes, 0, 8)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblQuotationVoucherType, 1, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LstQuotationVoucherType, 1, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cboReturnVchtypeID, 1, 9)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS6, 1, 8)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 20
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(799, 434)
        Me.TableLayoutPanelDCS7.TabIndex = 0
        '
        'LstOrderVoucherType
        '
        Me.LstOrderVoucherType.CheckOnClick = True
        Me.LstOrderVoucherType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstOrderVoucherType.FocusBackColor = System.Drawing.Color.White
        Me.LstOrderVoucherType.FocusForeColor = System.Drawing.Color.Black
        Me.LstOrderVoucherType.FormattingEnabled = True
        Me.LstOrderVoucherType.Location = New System.Drawing.Point(3, 192)
        Me.LstOrderVoucherType.Name = "LstOrderVoucherType"
        Me.TableLayoutPanelDCS7.SetRowSpan(Me.LstOrderVoucherType, 6)
        Me.LstOrderVoucherType.Size = New System.Drawing.Size(393, 120)
        Me.LstOrderVoucherType.StrictItemSelect = False
        Me.LstOrderVoucherType.TabIndex = 26
        '
        'LstDeliveryNote
        '
        Me.LstDeliveryNote.CheckOnClick = True
        Me.LstDeliveryNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstDeliveryNote.FocusBackColor = System.Drawing.Color.White
        Me.LstDeliveryNote.FocusForeColor = System.Drawing.Color.Black
        Me.LstDeliveryNote.FormattingEnabled = True
        Me.LstDeliveryNote.Location = New System.Drawing.Point(3, 24)
        Me.LstDeliveryNote.Name = "LstDeliveryNote"
        Me.TableLayoutPanelDCS7.SetRowSpan(Me.LstDeliveryNote, 6)
        Me.LstDeliveryNote.Size = New System.Drawing.Size(393, 120)
        Me.LstDeliveryNote.StrictItemSelect = False
        Me.LstDeliveryNote.TabIndex = 24
        '
        'lblDeliveryNoteVoucherTypes
        '
        Me.lblDeliveryNoteVoucherTypes.AutoSize = True
        Me.lblDeliveryNoteVoucherTypes.DisableRightButtonSwap = False
        Me.lblDeliveryNoteVoucherTypes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDeliveryNoteVoucherTypes.Location = New System.Drawing.Point(3, 0)
        Me.lblDeliveryNoteVoucherTypes.Name = "lblDeliveryNoteVoucherTypes"
        Me.lblDeliveryNoteVoucherTypes.SecondaryText = Nothing
        Me.lblDeliveryNoteVoucherTypes.Size = New System.Drawing.Size(393, 21)
        Me.lblDeliveryNoteVoucherTypes.TabIndex = 23
        Me.lblDeliveryNoteVoucherTypes.Text = "Delivery Note Voucher Types:"
        '
        'lblOrderVoucherTypes
        '
        Me.lblOrderVoucherTypes.AutoSize = True
        Me.lblOrderVoucherTypes.DisableRightButtonSwap = False
        Me.lblOrderVoucherTypes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblOrderVoucherTypes.Location = New System.Drawing.Point(3, 168)
        Me.lblOrderVoucherTypes.Name = "lblOrderVoucherTypes"
        Me.lblOrderVoucherTypes.SecondaryText = Nothing
        Me.lblOrderVoucherTypes.Size = New System.Drawing.Size(393, 21)
        Me.lblOrderVoucherTypes.TabIndex = 25
        Me.lblOrderVoucherTypes.Text = "Order Voucher Types:"
        '
        'lblQuotationVoucherType
        '
        Me.lblQuotationVoucherType.AutoSize = True
        Me.lblQuotationVoucherType.DisableRightButtonSwap = False
        Me.lblQuotationVoucherType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQuotationVoucherType.Location = New System.Drawing.Point(402, 0)
        Me.lblQuotationVoucherType.Name = "lblQuotationVoucherType"
        Me.lblQuotationVoucherType.SecondaryText = Nothing
        Me.lblQuotationVoucherType.Size = New System.Drawing.Size(394, 21)
        Me.lblQuotationVoucherType.TabIndex = 30
        Me.lblQuotationVoucherType.Text = "Quotation Voucher Type"
        '
        'LstQuotationVoucherType
        '
        Me.LstQuotationVoucherType.CheckOnClick = True
        Me.LstQuotationVoucherType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstQuotationVoucherType.FocusBackColor = System.Drawing.Color.White
        Me.LstQuotationVoucherType.FocusForeColor = System.Drawing.Color.Black
        Me.LstQuotationVoucherType.FormattingEnabled = True
        Me.LstQuotationVoucherType.Location = New System.Drawing.Point(402, 24)
        Me.LstQuotationVoucherType.Name = "LstQuotationVoucherType"
        Me.TableLayoutPanelDCS7.SetRowSpan(Me.LstQuotationVoucherType, 6)
        Me.LstQuotationVoucherType.Size = New System.Drawing.Size(394, 120)
        Me.LstQuotationVoucherType.StrictItemSelect = False
        Me.LstQuotationVoucherType.TabIndex = 31
        '
        'cboReturnVchtypeID
        '
        Me.cboReturnVchtypeID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboReturnVchtypeID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnVchtypeID.FocusBackColor = System.Drawing.Color.White
        Me.cboReturnVchtypeID.FocusForeColor = System.Drawing.Color.Black
        Me.cboReturnVchtypeID.FormattingEnabled = True
        Me.cboReturnVchtypeID.Location = New System.Drawing.Point(402, 192)
        Me.cboReturnVchtypeID.Name = "cboReturnVchtypeID"
        Me.cboReturnVchtypeID.Size = New System.Drawing.Size(394, 29)
        Me.cboReturnVchtypeID.StrictItemSelect = False
        Me.cboReturnVchtypeID.SuppressNavigation = False
        Me.cboReturnVchtypeID.TabIndex = 33
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS6.Location = New System.Drawing.Point(402, 168)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(394, 21)
        Me.LabelDCS6.TabIndex = 32
        Me.LabelDCS6.Text = "Return Voucher ( To connect from Main Voucher)"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.TableLayoutPanelDCS3)
        Me.TabPage9.Location = New System.Drawing.Point(4, 57)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(799, 434)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Debit Credit accountgroup"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 2
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.trvAcGroupDebit, 0, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.trvAcGroupCredit, 1, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblAccountGroupDebit, 0, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblAccountGroupCredit, 1, 0)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 2
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.943152!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 94.05685!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(799, 434)
        Me.TableLayoutPanelDCS3.TabIndex = 0
        '
        'trvAcGroupDebit
        '
        Me.trvAcGroupDebit.CheckBoxes = True
        Me.trvAcGroupDebit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvAcGroupDebit.Location = New System.Drawing.Point(3, 28)
        Me.trvAcGroupDebit.Name = "trvAcGroupDebit"
        Me.trvAcGroupDebit.Size = New System.Drawing.Size(393, 403)
        Me.trvAcGroupDebit.TabIndex = 0
        '
        'trvAcGroupCredit
        '
        Me.trvAcGroupCredit.CheckBoxes = True
        Me.trvAcGroupCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvAcGroupCredit.Location = New System.Drawing.Point(402, 28)
        Me.trvAcGroupCredit.Name = "trvAcGroupCredit"
        Me.trvAcGroupCredit.Size = New System.Drawing.Size(394, 403)
        Me.trvAcGroupCredit.TabIndex = 1
        '
        'lblAccountGroupDebit
        '
        Me.lblAccountGroupDebit.AutoSize = True
        Me.lblAccountGroupDebit.DisableRightButtonSwap = False
        Me.lblAccountGroupDebit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAccountGroupDebit.Location = New System.Drawing.Point(3, 2)
        Me.lblAccountGroupDebit.Name = "lblAccountGroupDebit"
        Me.lblAccountGroupDebit.SecondaryText = Nothing
        Me.lblAccountGroupDebit.Size = New System.Drawing.Size(393, 23)
        Me.lblAccountGroupDebit.TabIndex = 2
        Me.lblAccountGroupDebit.Text = "Account Group Debit"
        '
        'lblAccountGroupCredit
        '
        Me.lblAccountGroupCredit.AutoSize = True
        Me.lblAccountGroupCredit.DisableRightButtonSwap = False
        Me.lblAccountGroupCredit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAccountGroupCredit.Location = New System.Drawing.Point(402, 2)
        Me.lblAccountGroupCredit.Name = "lblAccountGroupCredit"
        Me.lblAccountGroupCredit.SecondaryText = Nothing
        Me.lblAccountGroupCredit.Size = New System.Drawing.Size(394, 23)
        Me.lblAccountGroupCredit.TabIndex = 3
        Me.lblAccountGroupCredit.Text = "Account Group Credit"
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 57)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(799, 434)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Dummy"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.btnresetVchNo)
        Me.TabPage12.Controls.Add(Me.Button1)
        Me.TabPage12.Controls.Add(Me.txtStartingInvNo)
        Me.TabPage12.Controls.Add(Me.LabelDCS16)
        Me.TabPage12.Controls.Add(Me.LabelDCS15)
        Me.TabPage12.Controls.Add(Me.LabelDCS14)
        Me.TabPage12.Controls.Add(Me.dtpfrom)
        Me.TabPage12.Controls.Add(Me.dtpto)
        Me.TabPage12.Controls.Add(Me.LabelDCS17)
        Me.TabPage12.Location = New System.Drawing.Point(4, 57)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(799, 434)
        Me.TabPage12.TabIndex = 10
        Me.TabPage12.Text = "Reindex"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'btnresetVchNo
        '
        Me.btnresetVchNo.Location = New System.Drawing.Point(82, 253)
        Me.btnresetVchNo.Name = "btnresetVchNo"
        Me.btnresetVchNo.Size = New System.Drawing.Size(237, 31)
        Me.btnresetVchNo.TabIndex = 12
        Me.btnresetVchNo.Text = "Reset Voucher No"
        Me.btnresetVchNo.UseVisualStyleBackColor = True
        Me.btnresetVchNo.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(48, 164)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(238, 58)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Start Reindex"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtStartingInvNo
        '
        Me.txtStartingInvNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericSign
        Me.txtStartingInvNo.DecimalPlaces = 0
        Me.txtStartingInvNo.FocusBackColor = System.Drawing.Color.White
        Me.txtStartingInvNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtStartingInvNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.txtStartingInvNo.ForeColor = System.Drawing.Color.Silver
        Me.txtStartingInvNo.InlineText = Nothing
        Me.txtStartingInvNo.IsNegativeAllowed = False
        Me.txtStartingInvNo.Location = New System.Drawing.Point(48, 136)
        Me.txtStartingInvNo.MaxLines = 0.0R
        Me.txtStartingInvNo.MaxValue = 0.0R
        Me.txtStartingInvNo.MinValue = 0.0R
        Me.txtStartingInvNo.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartingInvNo.Name = "txtStartingInvNo"
        Me.txtStartingInvNo.ShowSearchButton = False
        Me.txtStartingInvNo.Size = New System.Drawing.Size(112, 23)
        Me.txtStartingInvNo.SuppressNavigation = False
        Me.txtStartingInvNo.TabIndex = 9
        Me.txtStartingInvNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NonNegative
        '
        'LabelDCS16
        '
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Location = New System.Drawing.Point(48, 114)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(97, 23)
        Me.LabelDCS16.TabIndex = 8
        Me.LabelDCS16.Text = "Starting No"
        '
        'LabelDCS15
        '
        Me.LabelDCS15.AutoSize = True
        Me.LabelDCS15.DisableRightButtonSwap = False
        Me.LabelDCS15.Location = New System.Drawing.Point(168, 46)
        Me.LabelDCS15.Name = "LabelDCS15"
        Me.LabelDCS15.SecondaryText = Nothing
        Me.LabelDCS15.Size = New System.Drawing.Size(61, 23)
        Me.LabelDCS15.TabIndex = 7
        Me.LabelDCS15.Text = "Todate"
        '
        'LabelDCS14
        '
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Location = New System.Drawing.Point(48, 46)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(85, 23)
        Me.LabelDCS14.TabIndex = 6
        Me.LabelDCS14.Text = "FromDate"
        '
        'dtpfrom
        '
        Me.dtpfrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfrom.Location = New System.Drawing.Point(48, 73)
        Me.dtpfrom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpfrom.Name = "dtpfrom"
        Me.dtpfrom.Size = New System.Drawing.Size(112, 29)
        Me.dtpfrom.TabIndex = 4
        '
        'dtpto
        '
        Me.dtpto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpto.Location = New System.Drawing.Point(176, 73)
        Me.dtpto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpto.Name = "dtpto"
        Me.dtpto.Size = New System.Drawing.Size(110, 29)
        Me.dtpto.TabIndex = 5
        '
        'LabelDCS17
        '
        Me.LabelDCS17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Location = New System.Drawing.Point(27, 6)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(283, 232)
        Me.LabelDCS17.TabIndex = 11
        Me.LabelDCS17.Text = "Reindexing Invoice Numbers"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage11.Location = New System.Drawing.Point(4, 57)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(799, 434)
        Me.TabPage11.TabIndex = 11
        Me.TabPage11.Text = "Second Screen"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.32041!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.67959!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS23, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS31, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS34, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCounterClosed, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCounterOpen, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCounterBilling, 0, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 12
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(793, 428)
        Me.TableLayoutPanel1.TabIndex = 89
        '
        'LabelDCS23
        '
        Me.LabelDCS23.AutoSize = True
        Me.LabelDCS23.DisableRightButtonSwap = False
        Me.LabelDCS23.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS23.Location = New System.Drawing.Point(3, 88)
        Me.LabelDCS23.Name = "LabelDCS23"
        Me.LabelDCS23.SecondaryText = Nothing
        Me.LabelDCS23.Size = New System.Drawing.Size(377, 23)
        Me.LabelDCS23.TabIndex = 63
        Me.LabelDCS23.Text = "Counter Open"
        '
        'LabelDCS31
        '
        Me.LabelDCS31.AutoSize = True
        Me.LabelDCS31.DisableRightButtonSwap = False
        Me.LabelDCS31.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS31.Location = New System.Drawing.Point(3, 162)
        Me.LabelDCS31.Name = "LabelDCS31"
        Me.LabelDCS31.SecondaryText = Nothing
        Me.LabelDCS31.Size = New System.Drawing.Size(377, 23)
        Me.LabelDCS31.TabIndex = 70
        Me.LabelDCS31.Text = "Counter Billing"
        '
        'LabelDCS34
        '
        Me.LabelDCS34.AutoSize = True
        Me.LabelDCS34.DisableRightButtonSwap = False
        Me.LabelDCS34.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS34.Location = New System.Drawing.Point(3, 14)
        Me.LabelDCS34.Name = "LabelDCS34"
        Me.LabelDCS34.SecondaryText = Nothing
        Me.LabelDCS34.Size = New System.Drawing.Size(377, 23)
        Me.LabelDCS34.TabIndex = 62
        Me.LabelDCS34.Text = "Counter Closed"
        Me.LabelDCS34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCounterClosed
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtCounterClosed, 2)
        Me.txtCounterClosed.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericSign
        Me.txtCounterClosed.DecimalPlaces = 0
        Me.txtCounterClosed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCounterClosed.FocusBackColor = System.Drawing.Color.White
        Me.txtCounterClosed.FocusForeColor = System.Drawing.Color.Black
        Me.txtCounterClosed.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txtCounterClosed.ForeColor = System.Drawing.Color.Silver
    End Sub


End Class
