Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmtransaction))
        Me.btnVchtype.Image = CType(resources.GetObject("btnVchtype.Image"), System.Drawing.Image)
        Me.btnVchtype.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVchtype.Location = New System.Drawing.Point(3, CCategoryID)
        Me.btnVchtype.Name = "btnVchtype"
        Me.btnVchtype.Size = New System.Drawing.Size(345, cFloodCessPer)
        Me.btnVchtype.TabIndex = cCGST
        Me.btnVchtype.TabStop = False
        Me.btnVchtype.Text = "Voucher Type Settings"
        Me.btnVchtype.UseVisualStyleBackColor = False
        Me.LabelDCS26.AutoSize = True
        Me.LabelDCS26.DisableRightButtonSwap = False
        Me.LabelDCS26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS26.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS26.Name = "LabelDCS26"
        Me.LabelDCS26.SecondaryText = Nothing
        Me.LabelDCS26.Size = New System.Drawing.Size(166, cStrOfferDetails)
        Me.LabelDCS26.TabIndex = 0
        Me.LabelDCS26.Text = "Settings"
        Me.LabelDCS26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnpanelSettingcClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnpanelSettingcClose.FlatAppearance.BorderSize = 0
        Me.btnpanelSettingcClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnpanelSettingcClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnpanelSettingcClose.Location = New System.Drawing.Point(175, 3)
        Me.btnpanelSettingcClose.Name = "btnpanelSettingcClose"
        Me.btnpanelSettingcClose.Size = New System.Drawing.Size(173, cFloodCessPer)
        Me.btnpanelSettingcClose.TabIndex = 1
        Me.btnpanelSettingcClose.Text = "X"
        Me.btnpanelSettingcClose.UseVisualStyleBackColor = True
        '
        'btnGenEwayBill
        '
        Me.btnGenEwayBill.Location = New System.Drawing.Point(3, 687)
        Me.btnGenEwayBill.Name = "btnGenEwayBill"
        Me.btnGenEwayBill.Size = New System.Drawing.Size(150, cFloodCessPer)
        Me.btnGenEwayBill.TabIndex = cItemID
        Me.btnGenEwayBill.Text = "EwayBill"
        Me.btnGenEwayBill.UseVisualStyleBackColor = True
        '
        'lblMRPValue
        '
        Me.lblMRPValue.AutoSize = True
        Me.lblMRPValue.DisableRightButtonSwap = False
        Me.lblMRPValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMRPValue.Location = New System.Drawing.Point(3, 722)
        Me.lblMRPValue.Name = "lblMRPValue"
        Me.lblMRPValue.SecondaryText = Nothing
        Me.lblMRPValue.Size = New System.Drawing.Size(166, cStrOfferDetails)
        Me.lblMRPValue.TabIndex = CCategoryID
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(175, 763)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(146, cRateinclusive)
        Me.Button4.TabIndex = CMaxRate
        Me.Button4.Text = "E-Invoice"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btneinvoice
        '
        Me.btneinvoice.Location = New System.Drawing.Point(3, 763)
        Me.btneinvoice.Name = "btneinvoice"
        Me.btneinvoice.Size = New System.Drawing.Size(144, cRateinclusive)
        Me.btneinvoice.TabIndex = CMinRate
        Me.btneinvoice.Text = "E-Invoice Auto Upload"
        Me.btneinvoice.UseVisualStyleBackColor = True
        Me.btneinvoice.Visible = False
        '
        'ChkEnabledAutoUploadEinvoice
        '
        Me.ChkEnabledAutoUploadEinvoice.AutoSize = True
        Me.ChkEnabledAutoUploadEinvoice.Enabled = False
        Me.ChkEnabledAutoUploadEinvoice.Location = New System.Drawing.Point(175, 795)
        Me.ChkEnabledAutoUploadEinvoice.Name = "ChkEnabledAutoUploadEinvoice"
        Me.ChkEnabledAutoUploadEinvoice.Size = New System.Drawing.Size(173, 21)
        Me.ChkEnabledAutoUploadEinvoice.TabIndex = CSrate1
        Me.ChkEnabledAutoUploadEinvoice.Text = "AutoUpload Enabled"
        Me.ChkEnabledAutoUploadEinvoice.UseVisualStyleBackColor = True
        '
        'frmtransaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 603)
        Me.Controls.Add(Me.panelPrintSettings)
        Me.Controls.Add(Me.panelsearch)
        Me.Controls.Add(Me.batchDisplay)
        Me.Controls.Add(Me.PanelSettings)
        Me.Controls.Add(Me.Windowframe)
        Me.Controls.Add(Me.panelAccounts)
        Me.Controls.Add(Me.panelExtraCharges)
        Me.Controls.Add(Me.PanelExtraDetails)
        Me.Controls.Add(Me.panelProfit)
        Me.Controls.Add(Me.panelHold)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmtransaction"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "j"
        Me.tlpmaintable.ResumeLayout(False)
        Me.tlbgrid.ResumeLayout(False)
        CType(Me.dgvCalculation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpItemGRid.ResumeLayout(False)
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvItemMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpItem1.ResumeLayout(False)
        Me.flpItem1.PerformLayout()
        Me.tlpItemSearch.ResumeLayout(False)
        Me.tlpItemSearch.PerformLayout()
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.PerformLayout()
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.PerformLayout()
        Me.tlpItemrate.ResumeLayout(False)
        Me.tlpItemrate.PerformLayout()
        Me.tlpFRee.ResumeLayout(False)
        Me.tlpFRee.PerformLayout()
        Me.tlprateDiscPer.ResumeLayout(False)
        Me.tlprateDiscPer.PerformLayout()
        Me.tlpItemDiscPer.ResumeLayout(False)
        Me.tlpItemDiscPer.PerformLayout()
        Me.tlpItemDiscAmt.ResumeLayout(False)
        Me.tlpItemDiscAmt.PerformLayout()
        Me.tlpNetAmt.ResumeLayout(False)
        Me.tlpNetAmt.PerformLayout()
        Me.flpItem2.ResumeLayout(False)
        Me.tlpItemName.ResumeLayout(False)
        Me.tlpItemName.PerformLayout()
        Me.tlpTaxPer.ResumeLayout(False)
        Me.tlpTaxPer.PerformLayout()
        Me.tlpSerialNo.ResumeLayout(False)
        Me.tlpSerialNo.PerformLayout()
        Me.tlpTaxInclusive.ResumeLayout(False)
        Me.tlpBtnFill.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanelVSdate.ResumeLayout(False)
        Me.TableLayoutPanelVSdate.PerformLayout()
        Me.TableLayoutPanelBSVdate.ResumeLayout(False)
        Me.TableLayoutPanelBSVdate.PerformLayout()
        Me.tlpEInvoiceIRN.ResumeLayout(False)
        Me.tlpEInvoiceIRN.PerformLayout()
        Me.tlpPaymentMode.ResumeLayout(False)
        Me.tlpPaymentMode.PerformLayout()
        Me.tlpTaxMode.ResumeLayout(False)
        Me.tlpTaxMode.PerformLayout()
        Me.tlpPricelist.ResumeLayout(False)
        Me.tlpPricelist.PerformLayout()
        Me.tlpCostCentre.ResumeLayout(False)
        Me.tlpCostCentre.PerformLayout()
        Me.tlpAgent.ResumeLayout(False)
        Me.tlpAgent.PerformLayout()
        Me.tlpParty.ResumeLayout(False)
        Me.tlpParty.PerformLayout()
        Me.tlpMobileNo.ResumeLayout(False)
        Me.tlpMobileNo.PerformLayout()
        Me.tlptaxNo.ResumeLayout(False)
        Me.tlptaxNo.PerformLayout()
        Me.tlpBillTYpe.ResumeLayout(False)
        Me.tlpBillTYpe.PerformLayout()
        Me.tlpStaff.ResumeLayout(False)
        Me.tlpStaff.PerformLayout()
        Me.tlpEffectiveDate.ResumeLayout(False)
        Me.tlpEffectiveDate.PerformLayout()
        Me.tlpEffectiveDateBS.ResumeLayout(False)
        Me.tlpEffectiveDateBS.PerformLayout()
        Me.tlpRefNo.ResumeLayout(False)
        Me.tlpRefNo.PerformLayout()
        Me.tlpTime.ResumeLayout(False)
        Me.tlpTime.PerformLayout()
        Me.tlpStateCode.ResumeLayout(False)
        Me.tlpStateCode.PerformLayout()
        Me.tlpEmail.ResumeLayout(False)
        Me.tlpEmail.PerformLayout()
        Me.tlpDestCostCentre.ResumeLayout(False)
        Me.tlpDestCostCentre.PerformLayout()
        Me.tlpCustomerPoints.ResumeLayout(False)
        Me.tlpCustomerPoints.PerformLayout()
        Me.tlpPartyname.ResumeLayout(False)
        Me.tlpPartyname.PerformLayout()
        Me.flpBottom.ResumeLayout(False)
        Me.GrpLedger.ResumeLayout(False)
        Me.tlpNarration.ResumeLayout(False)
        Me.tlpNarration.PerformLayout()
        Me.tlpDiscountPer.ResumeLayout(False)
        Me.tlpDiscountPer.PerformLayout()
        Me.tlpDiscAmt.ResumeLayout(False)
        Me.tlpDiscAmt.PerformLayout()
        Me.tlpRoundOff.ResumeLayout(False)
        Me.tlpRoundOff.PerformLayout()
        Me.tlpOtherExpense.ResumeLayout(False)
        Me.tlpOtherExpense.PerformLayout()
        Me.tlpCashDiscount.ResumeLayout(False)
        Me.tlpCashDiscount.PerformLayout()
        Me.tlpGiftVoucher.ResumeLayout(False)
        Me.tlpGiftVoucher.PerformLayout()
        Me.tlpButtons.ResumeLayout(False)
        Me.panelsearch.ResumeLayout(False)
        Me.tlpitem.ResumeLayout(False)
        Me.tlpitem.PerformLayout()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpQOH.ResumeLayout(False)
        Me.tlpQOH.PerformLayout()
        Me.panelPrintSettings.ResumeLayout(False)
        Me.tlpPrint.ResumeLayout(False)
        Me.tlpPrint.PerformLayout()
        Me.batchDisplay.ResumeLayout(False)
        Me.batchDisplay.PerformLayout()
        CType(Me.DGVBatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelHold.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.PerformLayout()
        CType(Me.DGVBillSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        CType(Me.dgvAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelAccounts.ResumeLayout(False)
        Me.panelProfit.ResumeLayout(False)
        Me.TableLayoutPanelDCS9.ResumeLayout(False)
        Me.TableLayoutPanelDCS9.PerformLayout()
        Me.tabRates.ResumeLayout(False)
        Me.Profit.ResumeLayout(False)
        Me.tlpItemProfit.ResumeLayout(False)
        Me.tlpItemProfit.PerformLayout()
        Me.Rates.ResumeLayout(False)
        Me.tplRates.ResumeLayout(False)
        Me.tplRates.PerformLayout()
        CType(Me.dgvPreviousRates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BillProfit.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        CType(Me.dgvBillProfit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelExtraDetails.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.PerformLayout()
        Me.panelExtraCharges.ResumeLayout(False)
        Me.TableLayoutPanelDCS10.ResumeLayout(False)
        Me.TableLayoutPanelDCS10.PerformLayout()
        CType(Me.dgvExtraCharges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Windowframe.ResumeLayout(False)
        Me.panelFrame.ResumeLayout(False)
        Me.panelFrame.PerformLayout()
        Me.headingPanel.ResumeLayout(False)
        Me.PanelSettings.ResumeLayout(False)
        Me.PanelSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
