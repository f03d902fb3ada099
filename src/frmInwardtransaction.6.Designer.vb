Partial Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        txtCostAllocation.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.two
        lblEcCharges.AutoSize = True
        TableLayoutPanelDCS4.SetColumnSpan(lblEcCharges, 5)
        lblEcCharges.DisableRightButtonSwap = False
        lblEcCharges.Dock = DockStyle.Fill
        lblEcCharges.Location = New System.Drawing.Point(3, 0)
        lblEcCharges.Name = "lblEcCharges"
        lblEcCharges.SecondaryText = Nothing
        lblEcCharges.Size = New System.Drawing.Size(634, ctaxPer)
        lblEcCharges.TabIndex = 10
        lblEcCharges.Text = "Extra Charges"
        '
        'dgvExtraCharges
        '
        dgvExtraCharges.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        TableLayoutPanelDCS4.SetColumnSpan(dgvExtraCharges, 5)
        dgvExtraCharges.Dock = System.Windows.Forms.DockStyle.Fill
        dgvExtraCharges.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        dgvExtraCharges.Location = New System.Drawing.Point(3, cIGST)
        dgvExtraCharges.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        dgvExtraCharges.Name = "dgvExtraCharges"
        dgvExtraCharges.RowHeadersWidth = cBatchMode
        dgvExtraCharges.Size = New System.Drawing.Size(634, 129)
        dgvExtraCharges.TabIndex = 11
        '
        'txtECtaxable
        '
        txtECtaxable.AutoSize = True
        txtECtaxable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        txtECtaxable.DisableRightButtonSwap = False
        txtECtaxable.Dock = System.Windows.Forms.DockStyle.Fill
        txtECtaxable.Location = New System.Drawing.Point(3, 178)
        txtECtaxable.Name = "txtECtaxable"
        txtECtaxable.SecondaryText = Nothing
        txtECtaxable.Size = New System.Drawing.Size(122, cIGST)
        txtECtaxable.TabIndex = 12
        txtECtaxable.Text = "000"
        txtECtaxable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtECtax
        '
        txtECtax.AutoSize = True
        txtECtax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        txtECtax.DisableRightButtonSwap = False
        txtECtax.Dock = System.Windows.Forms.DockStyle.Fill
        txtECtax.Location = New System.Drawing.Point(131, 178)
        txtECtax.Name = "txtECtax"
        txtECtax.SecondaryText = Nothing
        txtECtax.Size = New System.Drawing.Size(122, cIGST)
        txtECtax.TabIndex = 13
        txtECtax.Text = "000"
        txtECtax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtECtotal
        '
        txtECtotal.AutoSize = True
        txtECtotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        txtECtotal.DisableRightButtonSwap = False
        txtECtotal.Dock = System.Windows.Forms.DockStyle.Fill
        txtECtotal.Location = New System.Drawing.Point(259, 178)
        txtECtotal.Name = "txtECtotal"
        txtECtotal.SecondaryText = Nothing
        txtECtotal.Size = New System.Drawing.Size(122, cIGST)
        txtECtotal.TabIndex = 14
        txtECtotal.Text = "000"
        txtECtotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Button1.Location = New System.Drawing.Point(515, 165)
        Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Button1.Name = "Button1"
        TableLayoutPanelDCS4.SetRowSpan(Button1, 2)
        Button1.Size = New System.Drawing.Size(122, cCCompCessQty)
        Button1.TabIndex = 15
        Button1.Text = "Apply"
        Button1.UseVisualStyleBackColor = True
        '
        'PanelRateCalc
        '
        PanelRateCalc.ColumnCount = 3
        PanelRateCalc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        PanelRateCalc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        PanelRateCalc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        PanelRateCalc.Controls.Add(LabelDCS34, 0, 1)
        PanelRateCalc.Controls.Add(LabelDCS38, 1, 1)
        PanelRateCalc.Controls.Add(txtPvalueOfbox, 0, 2)
        PanelRateCalc.Controls.Add(txtSaleableQty, 1, 2)
        PanelRateCalc.Controls.Add(txtMyRate, 2, 2)
        PanelRateCalc.Controls.Add(Label4, 0, 0)
        PanelRateCalc.Location = New System.Drawing.Point(13, 87)
        PanelRateCalc.Name = "PanelRateCalc"
        PanelRateCalc.RowCount = 3
        PanelRateCalc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        PanelRateCalc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        PanelRateCalc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        PanelRateCalc.Size = New System.Drawing.Size(345, 105)
        PanelRateCalc.TabIndex = 13
        '
        'LabelDCS34
        '
        LabelDCS34.AutoSize = True
        LabelDCS34.DisableRightButtonSwap = False
        LabelDCS34.Dock = System.Windows.Forms.DockStyle.Bottom
        LabelDCS34.Location = New System.Drawing.Point(3, cSRate4)
        LabelDCS34.Name = "LabelDCS34"
        LabelDCS34.SecondaryText = Nothing
        LabelDCS34.Size = New System.Drawing.Size(117, cStockMRP)
        LabelDCS34.TabIndex = 0
        LabelDCS34.Text = "Purchase Value of Box"
        '
        'LabelDCS38
        '
        LabelDCS38.AutoSize = True
        LabelDCS38.DisableRightButtonSwap = False
        LabelDCS38.Dock = System.Windows.Forms.DockStyle.Bottom
        LabelDCS38.Location = New System.Drawing.Point(126, cSRate4)
        LabelDCS38.Name = "LabelDCS38"
        LabelDCS38.SecondaryText = Nothing
        LabelDCS38.Size = New System.Drawing.Size(117, cStockMRP)
        LabelDCS38.TabIndex = 1
        LabelDCS38.Text = "Saleable Qty In Piece"
        '
        'txtPvalueOfbox
        '
        txtPvalueOfbox.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.INT
        txtPvalueOfbox.DecimalPlaces = 0
        txtPvalueOfbox.Dock = DockStyle.Fill
        txtPvalueOfbox.FocusBackColor = System.Drawing.Color.White
        txtPvalueOfbox.FocusForeColor = System.Drawing.Color.Black
        txtPvalueOfbox.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        txtPvalueOfbox.ForeColor = System.Drawing.Color.Silver
        txtPvalueOfbox.InlineText = Nothing
        txtPvalueOfbox.IsNegativeAllowed = False
        txtPvalueOfbox.Location = New System.Drawing.Point(3, 74)
        txtPvalueOfbox.MaxLines = 0R
        txtPvalueOfbox.MaxValue = 0R
        txtPvalueOfbox.MinValue = 0R
        txtPvalueOfbox.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        txtPvalueOfbox.Name = "txtPvalueOfbox"
        txtPvalueOfbox.ShowSearchButton = False
        txtPvalueOfbox.Size = New System.Drawing.Size(117, ctaxPer)
        txtPvalueOfbox.SuppressNavigation = False
        txtPvalueOfbox.TabIndex = 2
        txtPvalueOfbox.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.two
        '
        'txtSaleableQty
        '
        txtSaleableQty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.INT
        txtSaleableQty.DecimalPlaces = 0
        txtSaleableQty.Dock = DockStyle.Fill
        txtSaleableQty.FocusBackColor = System.Drawing.Color.White
        txtSaleableQty.FocusForeColor = System.Drawing.Color.Black
        txtSaleableQty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        txtSaleableQty.ForeColor = System.Drawing.Color.Silver
        txtSaleableQty.InlineText = Nothing
        txtSaleableQty.IsNegativeAllowed = False
        txtSaleableQty.Location = New System.Drawing.Point(126, 74)
        txtSaleableQty.MaxLines = 0R
        txtSaleableQty.MaxValue = 0R
        txtSaleableQty.MinValue = 0R
        txtSaleableQty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        txtSaleableQty.Name = "txtSaleableQty"
        txtSaleableQty.ShowSearchButton = False
        txtSaleableQty.Size = New System.Drawing.Size(117, ctaxPer)
        txtSaleableQty.SuppressNavigation = False
        txtSaleableQty.TabIndex = 2
        txtSaleableQty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.two
        '
        'txtMyRate
        '
        txtMyRate.AutoSize = True
        txtMyRate.DisableRightButtonSwap = False
        txtMyRate.Dock = System.Windows.Forms.DockStyle.Fill
        txtMyRate.Location = New System.Drawing.Point(249, 74)
        txtMyRate.Margin = New System.Windows.Forms.Padding(3)
        txtMyRate.Name = "txtMyRate"
        txtMyRate.SecondaryText = Nothing
        txtMyRate.Size = New System.Drawing.Size(93, cMRP)
        txtMyRate.TabIndex = 3
        txtMyRate.Text = "000"
        txtMyRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.SystemColors.ButtonShadow
        PanelRateCalc.SetColumnSpan(Label4, 3)
        Label4.Dock = DockStyle.Fill
        Label4.Location = New System.Drawing.Point(0, 3)
        Label4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(345, cSRate3Per)
        Label4.TabIndex = 4
        Label4.Text = "Piece Rate Calculator ( Press Enter/Esc key to close/ Accept this values)"
        '
        'frmInwardtransaction
        '
        Me.AutoScaleDimensions = New Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Drawing.Size(1030, 603)
        Me.Controls.Add(windowFrame)
        Me.Controls.Add(panelPrintSettings)
        Me.Controls.Add(panelAccounts)
        Me.Controls.Add(batchDisplay)
        Me.Controls.Add(PanelExtraDetails)
        Me.Controls.Add(panelExtraCharges)
        Me.Controls.Add(panelHold)
        Me.Controls.Add(panelProfit)
        Me.Controls.Add(PanelRateCalc)
        Me.Controls.Add(panelsearch)
        Me.Font = New Drawing.Font("Segoe UI", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        FormBorderStyle = FormBorderStyle.None
        KeyPreview = True
        Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmInwardtransaction"
        Text = "Purchase"
        tlpmaintable.ResumeLayout(False)
        tlpmaintable.PerformLayout()
        tlbgrid.ResumeLayout(False)
        tlpItemGRid.ResumeLayout(False)
        CType(dgvCalculation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DGVItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dgvItemMaster, System.ComponentModel.ISupportInitialize).EndInit()
        FlowLayoutPanel1.ResumeLayout(False)
        tlpDiscPer.ResumeLayout(False)
        tlpNarration.ResumeLayout(False)
        tlpNarration.PerformLayout()
        TableLayoutPanelDCS11.ResumeLayout(False)
        TableLayoutPanelDCS11.PerformLayout()
        tlpDiscAmount.ResumeLayout(False)
        tlpDiscAmount.PerformLayout()
        GrpLedger.ResumeLayout(False)
        GrpLedger.PerformLayout()
        tlpRoundOff.ResumeLayout(False)
        tlpRoundOff.PerformLayout()
        tlpOtherExpense.ResumeLayout(False)
        tlpOtherExpense.PerformLayout()
        tlpCashDiscount.ResumeLayout(False)
        tlpCashDiscount.PerformLayout()
        flpItem2.ResumeLayout(False)
        tlpItemSearch.ResumeLayout(False)
        tlpItemSearch.PerformLayout()
        TableLayoutPanelDCS5.ResumeLayout(False)
        TableLayoutPanelDCS5.PerformLayout()
        TableLayoutPanelDCS13.ResumeLayout(False)
        TableLayoutPanelDCS13.PerformLayout()
        tlpBatch.ResumeLayout(False)
        tlpBatch.PerformLayout()
        tlpExpiry.ResumeLayout(False)
        tlpExpiry.PerformLayout()
        tlpMRP.ResumeLayout(False)
        tlpMRP.PerformLayout()
        tlpPrate.ResumeLayout(False)
        tlpPrate.PerformLayout()
        tlpQty.ResumeLayout(False)
        tlpQty.PerformLayout()
        tlpFree.ResumeLayout(False)
        tlpFree.PerformLayout()
        tlpRateDisc.ResumeLayout(False)
        tlpRateDisc.PerformLayout()
        tlpItemDiscPer.ResumeLayout(False)
        tlpItemDiscPer.PerformLayout()
        tlpItemDiscAmt.ResumeLayout(False)
        tlpItemDiscAmt.PerformLayout()
        tlpSrate1.ResumeLayout(False)
        tlpSrate1.PerformLayout()
        tlpSrate2.ResumeLayout(False)
        tlpSrate2.PerformLayout()
        tlpSrate3.ResumeLayout(False)
        tlpSrate3.PerformLayout()
        tlpSrate4.ResumeLayout(False)
        tlpSrate4.PerformLayout()
        tlpSrate5.ResumeLayout(False)
        tlpSrate5.PerformLayout()
        tlpTaxPer.ResumeLayout(False)
        tlpTaxPer.PerformLayout()
        tlpTaxInclusive.ResumeLayout(False)
        tlpTaxInclusive.PerformLayout()
        TableLayoutPanelDCS21.ResumeLayout(False)
        TableLayoutPanelDCS30.ResumeLayout(False)
        TableLayoutPanelDCS30.PerformLayout()
        tlpBatchMode.ResumeLayout(False)
        tlpBatchMode.PerformLayout()
        tlpItemName.ResumeLayout(False)
        tlpItemName.PerformLayout()
        flpTopPanel.ResumeLayout(False)
        TableLayoutPanelDCS3.ResumeLayout(False)
        TableLayoutPanelDCS3.PerformLayout()
        tlpVchNoauto.ResumeLayout(False)
        tlpVchNoauto.PerformLayout()
        TableLayoutPanelDCS10Inv.ResumeLayout(False)
        TableLayoutPanelDCS10Inv.PerformLayout()
        TableLayoutPanelDCS12InvBs.ResumeLayout(False)
        TableLayoutPanelDCS12InvBs.PerformLayout()
        tlpMOP.ResumeLayout(False)
        tlpMOP.PerformLayout()
        tlpRefNo.ResumeLayout(False)
        tlpRefNo.PerformLayout()
        tlpCostCentre.ResumeLayout(False)
        tlpCostCentre.PerformLayout()
        tlpEffectiveDate.ResumeLayout(False)
        tlpEffectiveDate.PerformLayout()
        tlpEffectiveDateBs.ResumeLayout(False)
        tlpEffectiveDateBs.PerformLayout()
        tlpStockEffectiveDate.ResumeLayout(False)
        tlpStockEffectiveDate.PerformLayout()
        tlpStockEffectiveDateBs.ResumeLayout(False)
        tlpStockEffectiveDateBs.PerformLayout()
        tlpTaxMode.ResumeLayout(False)
        tlpTaxMode.PerformLayout()
        tlpStaff.ResumeLayout(False)
        tlpStaff.PerformLayout()
        tlpParty.ResumeLayout(False)
        tlpParty.PerformLayout()
        tlpMobileNo.ResumeLayout(False)
        tlpMobileNo.PerformLayout()
        tlpTaxRegnNo.ResumeLayout(False)
        tlpTaxRegnNo.PerformLayout()
        tlpStateCode.ResumeLayout(False)
        tlpStateCode.PerformLayout()
        tlpBillType.ResumeLayout(False)
        tlpBillType.PerformLayout()
        panelsearch.ResumeLayout(False)
        tlpitem.ResumeLayout(False)
        tlpitem.PerformLayout()
        CType(dgvSubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        tlpQOH.ResumeLayout(False)
        tlpQOH.PerformLayout()
        panelPrintSettings.ResumeLayout(False)
        tlpPrint.ResumeLayout(False)
        tlpPrint.PerformLayout()
        batchDisplay.ResumeLayout(False)
        batchDisplay.PerformLayout()
        CType(DGVBatch, System.ComponentModel.ISupportInitialize).EndInit()
        panelHold.ResumeLayout(False)
        TableLayoutPanelDCS1.ResumeLayout(False)
        TableLayoutPanelDCS1.PerformLayout()
        TableLayoutPanelDCS6.ResumeLayout(False)
        TableLayoutPanelDCS6.PerformLayout()
        CType(DGVBillSearch, System.ComponentModel.ISupportInitialize).EndInit()
        TableLayoutPanelDCS7.ResumeLayout(False)
        TableLayoutPanelDCS7.PerformLayout()
        CType(dgvAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        panelAccounts.ResumeLayout(False)
        panelProfit.ResumeLayout(False)
        TableLayoutPanelDCS9.ResumeLayout(False)
        TableLayoutPanelDCS9.PerformLayout()
        tabRates.ResumeLayout(False)
        Profit.ResumeLayout(False)
        tlpItemProfit.ResumeLayout(False)
        tlpItemProfit.PerformLayout()
        Rates.ResumeLayout(False)
        tplRates.ResumeLayout(False)
        tplRates.PerformLayout()
        CType(dgvPreviousRates, System.ComponentModel.ISupportInitialize).EndInit()
        BillProfit.ResumeLayout(False)
        TableLayoutPanelDCS2.ResumeLayout(False)
        TableLayoutPanelDCS2.PerformLayout()
        CType(dgvBillProfit, System.ComponentModel.ISupportInitialize).EndInit()
        PanelExtraDetails.ResumeLayout(False)
        TableLayoutPanelDCS8.ResumeLayout(False)
        TableLayoutPanelDCS8.PerformLayout()
        windowFrame.ResumeLayout(False)
        panelFrame.ResumeLayout(False)
        panelFrame.PerformLayout()
        headingPanel.ResumeLayout(False)
        panelExtraCharges.ResumeLayout(False)
        TableLayoutPanelDCS4.ResumeLayout(False)
        TableLayoutPanelDCS4.PerformLayout()
        CType(dgvExtraCharges, System.ComponentModel.ISupportInitialize).EndInit()
        PanelRateCalc.ResumeLayout(False)
        PanelRateCalc.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
