Partial Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInwardtransaction))
        Me.tlpItemProfit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpItemProfit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpItemProfit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpItemProfit.Controls.Add(Me.txtItemCostValueWithTax, 0, 3)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS33, 0, 2)
        Me.tlpItemProfit.Controls.Add(Me.txtprofitPercentage, 3, 1)
        Me.tlpItemProfit.Controls.Add(Me.txtprofitAmount, 2, 1)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS12, 3, 0)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS11, 2, 0)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS10, 1, 0)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS4, 0, 0)
        Me.tlpItemProfit.Controls.Add(Me.txtItemCostValue, 0, 1)
        Me.tlpItemProfit.Controls.Add(Me.txtItemSaleValue, 1, 1)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS35, 1, 2)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS37, 2, 2)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS36, 3, 2)
        Me.tlpItemProfit.Controls.Add(Me.txtItemSaleValueWithTax, 1, 3)
        Me.tlpItemProfit.Controls.Add(Me.txtprofitAmountWithTax, 2, 3)
        Me.tlpItemProfit.Controls.Add(Me.txtprofitPercentageWithtax, 3, 3)
        Me.tlpItemProfit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpItemProfit.Location = New System.Drawing.Point(3, 3)
        Me.tlpItemProfit.Name = "tlpItemProfit"
        Me.tlpItemProfit.RowCount = 6
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemProfit.Size = New System.Drawing.Size(560, 153)
        Me.tlpItemProfit.TabIndex = 0
        '
        'txtItemCostValueWithTax
        '
        Me.txtItemCostValueWithTax.AutoSize = True
        Me.txtItemCostValueWithTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemCostValueWithTax.DisableRightButtonSwap = False
        Me.txtItemCostValueWithTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemCostValueWithTax.Location = New System.Drawing.Point(3, 90)
        Me.txtItemCostValueWithTax.Name = "txtItemCostValueWithTax"
        Me.txtItemCostValueWithTax.SecondaryText = Nothing
        Me.txtItemCostValueWithTax.Size = New System.Drawing.Size(134, 30)
        Me.txtItemCostValueWithTax.TabIndex = 9
        Me.txtItemCostValueWithTax.Text = "00"
        Me.txtItemCostValueWithTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS33
        '
        Me.LabelDCS33.AutoSize = True
        Me.LabelDCS33.DisableRightButtonSwap = False
        Me.LabelDCS33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS33.Location = New System.Drawing.Point(3, 60)
        Me.LabelDCS33.Name = "LabelDCS33"
        Me.LabelDCS33.SecondaryText = Nothing
        Me.LabelDCS33.Size = New System.Drawing.Size(134, 30)
        Me.LabelDCS33.TabIndex = 8
        Me.LabelDCS33.Text = "Purchase Rate (With  Tax)"
        '
        'txtprofitPercentage
        '
        Me.txtprofitPercentage.AutoSize = True
        Me.txtprofitPercentage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprofitPercentage.DisableRightButtonSwap = False
        Me.txtprofitPercentage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtprofitPercentage.Location = New System.Drawing.Point(423, 30)
        Me.txtprofitPercentage.Name = "txtprofitPercentage"
        Me.txtprofitPercentage.SecondaryText = Nothing
        Me.txtprofitPercentage.Size = New System.Drawing.Size(134, 30)
        Me.txtprofitPercentage.TabIndex = 7
        Me.txtprofitPercentage.Text = "00"
        Me.txtprofitPercentage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtprofitAmount
        '
        Me.txtprofitAmount.AutoSize = True
        Me.txtprofitAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprofitAmount.DisableRightButtonSwap = False
        Me.txtprofitAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtprofitAmount.Location = New System.Drawing.Point(283, 30)
        Me.txtprofitAmount.Name = "txtprofitAmount"
        Me.txtprofitAmount.SecondaryText = Nothing
        Me.txtprofitAmount.Size = New System.Drawing.Size(134, 30)
        Me.txtprofitAmount.TabIndex = 6
        Me.txtprofitAmount.Text = "00"
        Me.txtprofitAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS12.Location = New System.Drawing.Point(423, 0)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(134, 30)
        Me.LabelDCS12.TabIndex = 3
        Me.LabelDCS12.Text = "Profit Percentage"
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS11.Location = New System.Drawing.Point(283, 7)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(134, 23)
        Me.LabelDCS11.TabIndex = 2
        Me.LabelDCS11.Text = "Profit Amount"
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Location = New System.Drawing.Point(143, 0)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(134, 30)
        Me.LabelDCS10.TabIndex = 1
        Me.LabelDCS10.Text = "Sale Rate (Without  Tax)"
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(134, 30)
        Me.LabelDCS4.TabIndex = 0
        Me.LabelDCS4.Text = "Purchase Rate (Without  Tax)"
        '
        'txtItemCostValue
        '
        Me.txtItemCostValue.AutoSize = True
        Me.txtItemCostValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemCostValue.DisableRightButtonSwap = False
        Me.txtItemCostValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemCostValue.Location = New System.Drawing.Point(3, 30)
        Me.txtItemCostValue.Name = "txtItemCostValue"
        Me.txtItemCostValue.SecondaryText = Nothing
        Me.txtItemCostValue.Size = New System.Drawing.Size(134, 30)
        Me.txtItemCostValue.TabIndex = 4
        Me.txtItemCostValue.Text = "00"
        Me.txtItemCostValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtItemSaleValue
        '
        Me.txtItemSaleValue.AutoSize = True
        Me.txtItemSaleValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemSaleValue.DisableRightButtonSwap = False
        Me.txtItemSaleValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemSaleValue.Location = New System.Drawing.Point(143, 30)
        Me.txtItemSaleValue.Name = "txtItemSaleValue"
        Me.txtItemSaleValue.SecondaryText = Nothing
        Me.txtItemSaleValue.Size = New System.Drawing.Size(134, 30)
        Me.txtItemSaleValue.TabIndex = 5
        Me.txtItemSaleValue.Text = "00"
        Me.txtItemSaleValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS35
        '
        Me.LabelDCS35.AutoSize = True
        Me.LabelDCS35.DisableRightButtonSwap = False
        Me.LabelDCS35.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS35.Location = New System.Drawing.Point(143, 60)
        Me.LabelDCS35.Name = "LabelDCS35"
        Me.LabelDCS35.SecondaryText = Nothing
        Me.LabelDCS35.Size = New System.Drawing.Size(134, 30)
        Me.LabelDCS35.TabIndex = 14
        Me.LabelDCS35.Text = "Sale Rate (With  Tax)"
        '
        'LabelDCS37
        '
        Me.LabelDCS37.AutoSize = True
        Me.LabelDCS37.DisableRightButtonSwap = False
        Me.LabelDCS37.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS37.Location = New System.Drawing.Point(283, 67)
        Me.LabelDCS37.Name = "LabelDCS37"
        Me.LabelDCS37.SecondaryText = Nothing
        Me.LabelDCS37.Size = New System.Drawing.Size(134, 23)
        Me.LabelDCS37.TabIndex = 13
        Me.LabelDCS37.Text = "ProfitAmount"
        '
        'LabelDCS36
        '
        Me.LabelDCS36.AutoSize = True
        Me.LabelDCS36.DisableRightButtonSwap = False
        Me.LabelDCS36.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS36.Location = New System.Drawing.Point(423, 67)
        Me.LabelDCS36.Name = "LabelDCS36"
        Me.LabelDCS36.SecondaryText = Nothing
        Me.LabelDCS36.Size = New System.Drawing.Size(134, 23)
        Me.LabelDCS36.TabIndex = 12
        Me.LabelDCS36.Text = "Profit %"
        '
        'txtItemSaleValueWithTax
        '
        Me.txtItemSaleValueWithTax.AutoSize = True
        Me.txtItemSaleValueWithTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemSaleValueWithTax.DisableRightButtonSwap = False
        Me.txtItemSaleValueWithTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemSaleValueWithTax.Location = New System.Drawing.Point(143, 90)
        Me.txtItemSaleValueWithTax.Name = "txtItemSaleValueWithTax"
        Me.txtItemSaleValueWithTax.SecondaryText = Nothing
        Me.txtItemSaleValueWithTax.Size = New System.Drawing.Size(134, 30)
        Me.txtItemSaleValueWithTax.TabIndex = 15
        Me.txtItemSaleValueWithTax.Text = "00"
        Me.txtItemSaleValueWithTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtprofitAmountWithTax
        '
        Me.txtprofitAmountWithTax.AutoSize = True
        Me.txtprofitAmountWithTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprofitAmountWithTax.DisableRightButtonSwap = False
        Me.txtprofitAmountWithTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtprofitAmountWithTax.Location = New System.Drawing.Point(283, 90)
        Me.txtprofitAmountWithTax.Name = "txtprofitAmountWithTax"
        Me.txtprofitAmountWithTax.SecondaryText = Nothing
        Me.txtprofitAmountWithTax.Size = New System.Drawing.Size(134, 30)
        Me.txtprofitAmountWithTax.TabIndex = 18
        Me.txtprofitAmountWithTax.Text = "00"
        Me.txtprofitAmountWithTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtprofitPercentageWithtax
        '
        Me.txtprofitPercentageWithtax.AutoSize = True
        Me.txtprofitPercentageWithtax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprofitPercentageWithtax.DisableRightButtonSwap = False
        Me.txtprofitPercentageWithtax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtprofitPercentageWithtax.Location = New System.Drawing.Point(423, 90)
        Me.txtprofitPercentageWithtax.Name = "txtprofitPercentageWithtax"
        Me.txtprofitPercentageWithtax.SecondaryText = Nothing
        Me.txtprofitPercentageWithtax.Size = New System.Drawing.Size(134, 30)
        Me.txtprofitPercentageWithtax.TabIndex = 17
        Me.txtprofitPercentageWithtax.Text = "00"
        Me.txtprofitPercentageWithtax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rates
        '
        Me.Rates.Controls.Add(Me.tplRates)
        Me.Rates.Location = New System.Drawing.Point(4, 30)
        Me.Rates.Name = "Rates"
        Me.Rates.Padding = New System.Windows.Forms.Padding(3)
        Me.Rates.Size = New System.Drawing.Size(566, 159)
        Me.Rates.TabIndex = 1
        Me.Rates.Text = "Rate History [F11]"
        Me.Rates.UseVisualStyleBackColor = True
        '
        'tplRates
        '
        Me.tplRates.ColumnCount = 2
        Me.tplRates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tplRates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tplRates.Controls.Add(Me.dgvPreviousRates, 0, 1)
        Me.tplRates.Controls.Add(Me.LabelDCS18, 0, 0)
        Me.tplRates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tplRates.Location = New System.Drawing.Point(3, 3)
        Me.tplRates.Name = "tplRates"
        Me.tplRates.RowCount = 2
        Me.tplRates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.97917!))
        Me.tplRates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.02084!))
        Me.tplRates.Size = New System.Drawing.Size(560, 153)
        Me.tplRates.TabIndex = 0
        '
        'dgvPreviousRates
        '
        Me.dgvPreviousRates.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvPreviousRates.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvPreviousRates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tplRates.SetColumnSpan(Me.dgvPreviousRates, 2)
        Me.dgvPreviousRates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPreviousRates.Location = New System.Drawing.Point(3, 21)
        Me.dgvPreviousRates.Name = "dgvPreviousRates"
        Me.dgvPreviousRates.RowHeadersWidth = 15
        Me.dgvPreviousRates.Size = New System.Drawing.Size(554, 129)
        Me.dgvPreviousRates.TabIndex = 11
        '
        'LabelDCS18
        '
        Me.LabelDCS18.AutoSize = True
        Me.LabelDCS18.DisableRightButtonSwap = False
        Me.LabelDCS18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS18.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS18.Name = "LabelDCS18"
        Me.LabelDCS18.SecondaryText = Nothing
        Me.LabelDCS18.Size = New System.Drawing.Size(274, 18)
        Me.LabelDCS18.TabIndex = 10
        Me.LabelDCS18.Text = "Previous Item Rates"
        '
        'BillProfit
        '
        Me.BillProfit.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.BillProfit.Location = New System.Drawing.Point(4, 30)
        Me.BillProfit.Name = "BillProfit"
        Me.BillProfit.Size = New System.Drawing.Size(566, 159)
        Me.BillProfit.TabIndex = 2
        Me.BillProfit.Text = "Overall Bill Profit [F11]"
        Me.BillProfit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.dgvBillProfit, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS17, 0, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.87878!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(566, 159)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'dgvBillProfit
        '
        Me.dgvBillProfit.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvBillProfit.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvBillProfit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBillProfit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Particulats, Me.Values})
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.dgvBillProfit, 2)
        Me.dgvBillProfit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBillProfit.Location = New System.Drawing.Point(3, 22)
        Me.dgvBillProfit.Name = "dgvBillProfit"
        Me.dgvBillProfit.RowHeadersWidth = 15
        Me.dgvBillProfit.Size = New System.Drawing.Size(560, 134)
        Me.dgvBillProfit.TabIndex = 12
        '
        'Particulats
        '
        Me.Particulats.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Particulats.HeaderText = "Particulars"
        Me.Particulats.MinimumWidth = 6
        Me.Particulats.Name = "Particulats"
        Me.Particulats.ReadOnly = True
        '
        'Values
        '
        Me.Values.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Values.HeaderText = "Values"
        Me.Values.MinimumWidth = 6
        Me.Values.Name = "Values"
        Me.Values.ReadOnly = True
        '
        'LabelDCS17
        '
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS17.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(277, 19)
        Me.LabelDCS17.TabIndex = 13
        Me.LabelDCS17.Text = "Bill Profit"
        '
        'lblItemratesCaption
        '
        Me.lblItemratesCaption.AutoSize = True
        Me.lblItemratesCaption.BackColor = System.Drawing.Color.Black
        Me.lblItemratesCaption.DisableRightButtonSwap = False
        Me.lblItemratesCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemratesCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemratesCaption.ForeColor = System.Drawing.Color.White
        Me.lblItemratesCaption.Location = New System.Drawing.Point(3, 0)
        Me.lblItemratesCaption.Name = "lblItemratesCaption"
        Me.lblItemratesCaption.SecondaryText = Nothing
        Me.lblItemratesCaption.Size = New System.Drawing.Size(542, 26)
        Me.lblItemratesCaption.TabIndex = 1
        Me.lblItemratesCaption.Text = "Profit Menu "
        Me.lblItemratesCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCloseprofitPanel
        '
        Me.btnCloseprofitPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseprofitPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseprofitPanel.Location = New System.Drawing.Point(551, 3)
        Me.btnCloseprofitPanel.Name = "btnCloseprofitPanel"
        Me.btnCloseprofitPanel.Size = New System.Drawing.Size(20, 23)
        Me.btnCloseprofitPanel.TabIndex = 2
        Me.btnCloseprofitPanel.Text = "X"
        Me.btnCloseprofitPanel.UseVisualStyleBackColor = True
        '
        'PanelExtraDetails
        '
        Me.PanelExtraDetails.Controls.Add(Me.TableLayoutPanelDCS8)
        Me.PanelExtraDetails.Location = New System.Drawing.Point(150, 0)
        Me.PanelExtraDetails.Name = "PanelExtraDetails"
        Me.PanelExtraDetails.Size = New System.Drawing.Size(541, 304)
        Me.PanelExtraDetails.TabIndex = 10
        '
        'TableLayoutPanelDCS8
        '
        Me.TableLayoutPanelDCS8.ColumnCount = 2
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtDespatchDetail, 0, 2)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS13, 0, 1)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS14, 0, 3)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtDeliveryDetail, 0, 4)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS15, 0, 5)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtTermsofDelivery, 0, 6)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS16, 0, 0)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.btnCloseExtraBillDetails, 1, 7)
        Me.TableLayoutPanelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS8.Name = "TableLayoutPanelDCS8"
        Me.TableLayoutPanelDCS8.RowCount = 8
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.507042!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.507042!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.21212!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.54717!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.75472!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.633803!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.40845!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelDCS8.Size = New System.Drawing.Size(541, 304)
        Me.TableLayoutPanelDCS8.TabIndex = 0
        '
        'txtDespatchDetail
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtDespatchDetail, 2)
        Me.txtDespatchDetail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.STRING
        Me.txtDespatchDetail.DecimalPlaces = 0
        Me.txtDespatchDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDespatchDetail.FocusBackColor = System.Drawing.Color.White
        Me.txtDespatchDetail.FocusForeColor = System.Drawing.Color.Black
        Me.txtDespatchDetail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDespatchDetail.ForeColor = System.Drawing.Color.Silver
        Me.txtDespatchDetail.InlineText = Nothing
        Me.txtDespatchDetail.IsNegativeAllowed = False
        Me.txtDespatchDetail.Location = New System.Drawing.Point(3, 53)
        Me.txtDespatchDetail.MaxLines = 0R
        Me.txtDespatchDetail.MaxValue = 0R
        Me.txtDespatchDetail.MinValue = 0R
        Me.txtDespatchDetail.Multiline = True
        Me.txtDespatchDetail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDespatchDetail.Name = "txtDespatchDetail"
        Me.txtDespatchDetail.ShowSearchButton = False
        Me.txtDespatchDetail.Size = New System.Drawing.Size(535, 50)
        Me.txtDespatchDetail.SuppressNavigation = False
        Me.txtDespatchDetail.TabIndex = 1
        Me.txtDespatchDetail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TEXTFREEORMATTED
        '
        'LabelDCS13
        '
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS13.Location = New System.Drawing.Point(3, 34)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(264, 23)
        Me.LabelDCS13.TabIndex = 0
        Me.LabelDCS13.Text = "Despatch Detail"
        '
        'LabelDCS14
        '
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS14.Location = New System.Drawing.Point(3, 106)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(264, 20)
        Me.LabelDCS14.TabIndex = 0
        Me.LabelDCS14.Text = "Delivery Detail"
        '
        'txtDeliveryDetail
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtDeliveryDetail, 2)
        Me.txtDeliveryDetail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.STRING
        Me.txtDeliveryDetail.DecimalPlaces = 0
        Me.txtDeliveryDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDeliveryDetail.FocusBackColor = System.Drawing.Color.White
        Me.txtDeliveryDetail.FocusForeColor = System.Drawing.Color.Black
        Me.txtDeliveryDetail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDeliveryDetail.ForeColor = System.Drawing.Color.Silver
        Me.txtDeliveryDetail.InlineText = Nothing
        Me.txtDeliveryDetail.IsNegativeAllowed = False
        Me.txtDeliveryDetail.Location = New System.Drawing.Point(3, 129)
        Me.txtDeliveryDetail.MaxLines = 0R
        Me.txtDeliveryDetail.MaxValue = 0R
        Me.txtDeliveryDetail.MinValue = 0R
        Me.txtDeliveryDetail.Multiline = True
        Me.txtDeliveryDetail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeliveryDetail.Name = "txtDeliveryDetail"
        Me.txtDeliveryDetail.ShowSearchButton = False
        Me.txtDeliveryDetail.Size = New System.Drawing.Size(535, 45)
        Me.txtDeliveryDetail.SuppressNavigation = False
        Me.txtDeliveryDetail.TabIndex = 2
        Me.txtDeliveryDetail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TEXTFREEORMATTED
        '
        'LabelDCS15
        '
        Me.LabelDCS15.AutoSize = True
        Me.LabelDCS15.DisableRightButtonSwap = False
        Me.LabelDCS15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS15.Location = New System.Drawing.Point(3, 181)
        Me.LabelDCS15.Name = "LabelDCS15"
        Me.LabelDCS15.SecondaryText = Nothing
        Me.LabelDCS15.Size = New System.Drawing.Size(264, 14)
        Me.LabelDCS15.TabIndex = 3
        Me.LabelDCS15.Text = "Terms Of delivery"
        '
        'txtTermsofDelivery
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtTermsofDelivery, 2)
        Me.txtTermsofDelivery.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.STRING
        Me.txtTermsofDelivery.DecimalPlaces = 0
        Me.txtTermsofDelivery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTermsofDelivery.FocusBackColor = System.Drawing.Color.White
        Me.txtTermsofDelivery.FocusForeColor = System.Drawing.Color.Black
        Me.txtTermsofDelivery.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTermsofDelivery.ForeColor = System.Drawing.Color.Silver
        Me.txtTermsofDelivery.InlineText = Nothing
        Me.txtTermsofDelivery.IsNegativeAllowed = False
        Me.txtTermsofDelivery.Location = New System.Drawing.Point(3, 198)
        Me.txtTermsofDelivery.MaxLines = 0R
        Me.txtTermsofDelivery.MaxValue = 0R
        Me.txtTermsofDelivery.MinValue = 0R
        Me.txtTermsofDelivery.Multiline = True
        Me.txtTermsofDelivery.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTermsofDelivery.Name = "txtTermsofDelivery"
        Me.txtTermsofDelivery.ShowSearchButton = False
        Me.txtTermsofDelivery.Size = New System.Drawing.Size(535, 64)
        Me.txtTermsofDelivery.SuppressNavigation = False
        Me.txtTermsofDelivery.TabIndex = 4
        Me.txtTermsofDelivery.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TEXTFREEORMATTED
        '
        'LabelDCS16
        '
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.LabelDCS16, 2)
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS16.ForeColor = System.Drawing.Color.White
        Me.LabelDCS16.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(535, 31)
        Me.LabelDCS16.TabIndex = 5
        Me.LabelDCS16.Text = "Extra Bill Details"
        '
        'btnCloseExtraBillDetails
        '
        Me.btnCloseExtraBillDetails.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCloseExtraBillDetails.Location = New System.Drawing.Point(443, 268)
        Me.btnCloseExtraBillDetails.Name = "btnCloseExtraBillDetails"
        Me.btnCloseExtraBillDetails.Size = New System.Drawing.Size(95, 33)
        Me.btnCloseExtraBillDetails.TabIndex = 6
        Me.btnCloseExtraBillDetails.Text = "Close"
        Me.btnCloseExtraBillDetails.UseVisualStyleBackColor = True
        '
        'windowFrame
        '
        Me.windowFrame.ColumnCount = 3
        Me.windowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.windowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.windowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.windowFrame.Controls.Add(Me.panelFrame, 1, 0)
        Me.windowFrame.Controls.Add(Me.tlpmaintable, 1, 1)
        Me.windowFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.windowFrame.Location = New System.Drawing.Point(0, 0)
        Me.windowFrame.Name = "windowFrame"
        Me.windowFrame.RowCount = 3
        Me.windowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.windowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.windowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.windowFrame.Size = New System.Drawing.Size(1030, 603)
        Me.windowFrame.TabIndex = 11
        '
        'panelFrame
        '
        Me.panelFrame.ColumnCount = 6
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 217.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.Controls.Add(Me.headingPanel, 4, 0)
        Me.panelFrame.Controls.Add(Me.mecaption, 3, 0)
        Me.panelFrame.Controls.Add(Me.WindowClose, 5, 0)
        Me.panelFrame.Controls.Add(Me.btnSearch, 1, 0)
        Me.panelFrame.Controls.Add(Me.btnPrevious, 0, 0)
        Me.panelFrame.Controls.Add(Me.btnNext, 1, 0)
        Me.panelFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFrame.Location = New System.Drawing.Point(2, 0)
        Me.panelFrame.Margin = New System.Windows.Forms.Padding(0)
        Me.panelFrame.Name = "panelFrame"
        Me.panelFrame.RowCount = 1
        Me.panelFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.Size = New System.Drawing.Size(1026, 26)
        Me.panelFrame.TabIndex = 3
        '
        'headingPanel
        '
        Me.headingPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.headingPanel.Controls.Add(Me.btnsettings)
        Me.headingPanel.Controls.Add(Me.btnConvert)
        Me.headingPanel.Controls.Add(Me.btnExcel)
        Me.headingPanel.Controls.Add(Me.btngrid)
        Me.headingPanel.Controls.Add(Me.btnRefresh)
        Me.headingPanel.Controls.Add(Me.btnDelete)
        Me.headingPanel.Controls.Add(Me.btnCancel)
        Me.headingPanel.Controls.Add(Me.btnLandingCost)
        Me.headingPanel.Controls.Add(Me.btnPrintSettings)
        Me.headingPanel.Controls.Add(Me.btnJsonExport)
        Me.headingPanel.Controls.Add(Me.btnJsonImport)
        Me.headingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingPanel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.headingPanel.Location = New System.Drawing.Point(337, 0)
        Me.headingPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.headingPanel.Name = "headingPanel"
        Me.headingPanel.Size = New System.Drawing.Size(649, 26)
        Me.headingPanel.TabIndex = 0
        '
        'btnLandingCost
        '
        Me.btnLandingCost.FlatAppearance.BorderSize = 0
        Me.btnLandingCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLandingCost.Image = CType(resources.GetObject("btnLandingCost.Image"), System.Drawing.Image)
        Me.btnLandingCost.Location = New System.Drawing.Point(352, 2)
        Me.btnLandingCost.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnLandingCost.Name = "btnLandingCost"
        Me.btnLandingCost.Size = New System.Drawing.Size(30, 20)
        Me.btnLandingCost.TabIndex = 97
        Me.btnLandingCost.Text = "0.00"
        Me.btnLandingCost.UseVisualStyleBackColor = True
        '
        'btnPrintSettings
        '
        Me.btnPrintSettings.FlatAppearance.BorderSize = 0
        Me.btnPrintSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintSettings.Image = My.Resources.Resources.printer_NW
        Me.btnPrintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintSettings.Location = New System.Drawing.Point(315, 4)
        Me.btnPrintSettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrintSettings.Name = "btnPrintSettings"
        Me.btnPrintSettings.Size = New System.Drawing.Size(31, 22)
        Me.btnPrintSettings.TabIndex = 98
        Me.btnPrintSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintSettings.UseVisualStyleBackColor = True
        '
        'btnJsonExport
        '
        Me.btnJsonExport.FlatAppearance.BorderSize = 0
        Me.btnJsonExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJsonExport.Image = My.Resources.Resources.ExportWF
        Me.btnJsonExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJsonExport.Location = New System.Drawing.Point(228, 4)
        Me.btnJsonExport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnJsonExport.Name = "btnJsonExport"
        Me.btnJsonExport.Size = New System.Drawing.Size(81, 20)
        Me.btnJsonExport.TabIndex = 99
        Me.btnJsonExport.Text = "Export"
        Me.btnJsonExport.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnJsonExport.UseVisualStyleBackColor = True
        '
        'btnJsonImport
        '
        Me.btnJsonImport.FlatAppearance.BorderSize = 0
        Me.btnJsonImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJsonImport.Image = My.Resources.Resources.import1
        Me.btnJsonImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJsonImport.Location = New System.Drawing.Point(134, 4)
        Me.btnJsonImport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnJsonImport.Name = "btnJsonImport"
        Me.btnJsonImport.Size = New System.Drawing.Size(88, 20)
        Me.btnJsonImport.TabIndex = 100
        Me.btnJsonImport.Text = "Import"
        Me.btnJsonImport.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnJsonImport.UseVisualStyleBackColor = True
        '
        'mecaption
        '
        Me.mecaption.AutoSize = True
        Me.mecaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mecaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mecaption.Location = New System.Drawing.Point(123, 0)
        Me.mecaption.Name = "mecaption"
        Me.mecaption.Size = New System.Drawing.Size(211, 26)
        Me.mecaption.TabIndex = 1
        Me.mecaption.Text = "Caption"
        Me.mecaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WindowClose
        '
        Me.WindowClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowClose.FlatAppearance.BorderSize = 0
        Me.WindowClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.WindowClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WindowClose.Image = CType(resources.GetObject("WindowClose.Image"), System.Drawing.Image)
        Me.WindowClose.Location = New System.Drawing.Point(989, 3)
        Me.WindowClose.Name = "WindowClose"
        Me.WindowClose.Size = New System.Drawing.Size(34, 23)
        Me.WindowClose.TabIndex = 1
        Me.WindowClose.UseVisualStyleBackColor = True
        '
        'panelExtraCharges
        '
        Me.panelExtraCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelExtraCharges.Controls.Add(Me.TableLayoutPanelDCS4)
        Me.panelExtraCharges.Location = New System.Drawing.Point(194, 191)
        Me.panelExtraCharges.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelExtraCharges.Name = "panelExtraCharges"
        Me.panelExtraCharges.Size = New System.Drawing.Size(642, 221)
        Me.panelExtraCharges.TabIndex = 12
        Me.panelExtraCharges.Visible = False
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 5
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS29, 0, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS30, 1, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS31, 2, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS32, 3, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtCostAllocation, 3, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblEcCharges, 0, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.dgvExtraCharges, 0, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtECtaxable, 0, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtECtax, 1, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtECtotal, 2, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.Button1, 4, 2)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 5
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.43575!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 81.56425!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(640, 219)
        Me.TableLayoutPanelDCS4.TabIndex = 0
        '
        'LabelDCS29
        '
        Me.LabelDCS29.AutoSize = True
        Me.LabelDCS29.DisableRightButtonSwap = False
        Me.LabelDCS29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS29.Location = New System.Drawing.Point(3, 163)
        Me.LabelDCS29.Name = "LabelDCS29"
        Me.LabelDCS29.SecondaryText = Nothing
        Me.LabelDCS29.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS29.TabIndex = 0
        Me.LabelDCS29.Text = "TaxableAmount"
        '
        'LabelDCS30
        '
        Me.LabelDCS30.AutoSize = True
        Me.LabelDCS30.DisableRightButtonSwap = False
        Me.LabelDCS30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS30.Location = New System.Drawing.Point(131, 163)
        Me.LabelDCS30.Name = "LabelDCS30"
        Me.LabelDCS30.SecondaryText = Nothing
        Me.LabelDCS30.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS30.TabIndex = 1
        Me.LabelDCS30.Text = "TaxAmount"
        '
        'LabelDCS31
        '
        Me.LabelDCS31.AutoSize = True
        Me.LabelDCS31.DisableRightButtonSwap = False
        Me.LabelDCS31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS31.Location = New System.Drawing.Point(259, 163)
        Me.LabelDCS31.Name = "LabelDCS31"
        Me.LabelDCS31.SecondaryText = Nothing
        Me.LabelDCS31.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS31.TabIndex = 2
        Me.LabelDCS31.Text = "Total"
        '
        'LabelDCS32
        '
        Me.LabelDCS32.AutoSize = True
        Me.LabelDCS32.DisableRightButtonSwap = False
        Me.LabelDCS32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS32.Location = New System.Drawing.Point(387, 163)
        Me.LabelDCS32.Name = "LabelDCS32"
        Me.LabelDCS32.SecondaryText = Nothing
        Me.LabelDCS32.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS32.TabIndex = 3
        Me.LabelDCS32.Text = "Cost Allocation"
        '
        'txtCostAllocation
        '
        Me.txtCostAllocation.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.STRING
        Me.txtCostAllocation.DecimalPlaces = 0
        Me.txtCostAllocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCostAllocation.FocusBackColor = System.Drawing.Color.White
        Me.txtCostAllocation.FocusForeColor = System.Drawing.Color.Black
        Me.txtCostAllocation.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCostAllocation.ForeColor = System.Drawing.Color.Silver
        Me.txtCostAllocation.InlineText = Nothing
        Me.txtCostAllocation.IsNegativeAllowed = False
        Me.txtCostAllocation.Location = New System.Drawing.Point(387, 180)
        Me.txtCostAllocation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCostAllocation.MaxLines = 0R
        Me.txtCostAllocation.MaxValue = 0R
        Me.txtCostAllocation.MinValue = 0R
        Me.txtCostAllocation.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCostAllocation.Name = "txtCostAllocation"
        Me.txtCostAllocation.ShowSearchButton = False
        Me.txtCostAllocation.Size = New System.Drawing.Size(122, 30)
        Me.txtCostAllocation.SuppressNavigation = False
        Me.txtCostAllocation.TabIndex = 9
        '
    End Sub

End Class
