Partial Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'panelSettings
        '
        Me.panelSettings.Controls.Add(Me.DataGridView1, 0, 9)
        Me.panelSettings.Location = New System.Drawing.Point(50, 63)
        Me.panelSettings.Name = "panelSettings"
        Me.panelSettings.RowCount = 10
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.panelSettings.Size = New System.Drawing.Size(425, 468)
        Me.panelSettings.TabIndex = 13
        Me.panelSettings.Visible = False
        '
        'btnWhatsApp
        '
        Me.btnWhatsApp.BackColor = System.Drawing.Color.Transparent
        Me.btnWhatsApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWhatsApp.FlatAppearance.BorderSize = 0
        Me.btnWhatsApp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWhatsApp.Image = Global.InventoryBiz.My.Resources.Resources.whatsapp_NW
        Me.btnWhatsApp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWhatsApp.Location = New System.Drawing.Point(215, 282)
        Me.btnWhatsApp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnWhatsApp.Name = "btnWhatsApp"
        Me.btnWhatsApp.Size = New System.Drawing.Size(207, cAgentCommPer)
        Me.btnWhatsApp.TabIndex = 106
        Me.btnWhatsApp.TabStop = False
        Me.btnWhatsApp.Text = "Send Wahstaapp"
        Me.btnWhatsApp.UseVisualStyleBackColor = False
        '
        'btnSMS
        '
        Me.btnSMS.BackColor = System.Drawing.Color.Transparent
        Me.btnSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSMS.FlatAppearance.BorderSize = 0
        Me.btnSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS.Image = Global.InventoryBiz.My.Resources.Resources.sms_NW
        Me.btnSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMS.Location = New System.Drawing.Point(3, 282)
        Me.btnSMS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(206, cAgentCommPer)
        Me.btnSMS.TabIndex = 105
        Me.btnSMS.TabStop = False
        Me.btnSMS.Text = "Send SMS"
        Me.btnSMS.UseVisualStyleBackColor = False
        '
        'lblSettingsCaption
        '
        Me.lblSettingsCaption.AutoSize = True
        Me.panelSettings.SetColumnSpan(Me.lblSettingsCaption, 2)
        Me.lblSettingsCaption.DisableRightButtonSwap = False
        Me.lblSettingsCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSettingsCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettingsCaption.Location = New System.Drawing.Point(3, 0)
        Me.lblSettingsCaption.Name = "lblSettingsCaption"
        lblSettingsCaption.SecondaryText = Nothing
        Me.lblSettingsCaption.Size = New System.Drawing.Size(419, CCategoryID)
        Me.lblSettingsCaption.TabIndex = 1
        Me.lblSettingsCaption.Text = "Settings"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.panelSettings.SetColumnSpan(Me.DataGridView1, 2)
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 451)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(419, 14)
        Me.DataGridView1.TabIndex = 104
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        '
        'windowFrame
        '
        Me.windowFrame.ColumnCount = 3
        Me.windowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.windowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.windowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.windowFrame.Controls.Add(Me.mainPanel, 1, 1)
        Me.windowFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.windowFrame.Location = New System.Drawing.Point(0, 0)
        Me.windowFrame.Name = "windowFrame"
        Me.windowFrame.RowCount = 3
        Me.windowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.windowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.windowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.windowFrame.Size = New System.Drawing.Size(1028, 628)
        Me.windowFrame.TabIndex = 14
        '
        'frmTouchEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 628)
        Me.Controls.Add(Me.panelsearch)
        Me.Controls.Add(Me.panelSearchReturn)
        Me.Controls.Add(Me.panelSettings)
        Me.Controls.Add(Me.windowFrame)
        Me.Controls.Add(Me.batchDisplay)
        Me.Controls.Add(Me.panelAccounts)
        Me.Controls.Add(Me.panelHold)
        Me.Controls.Add(Me.panelPrintSettings)
        Me.Controls.Add(Me.panelpartyprofile)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTouchEntry"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "~"
        Me.mainPanel.ResumeLayout(False)
        Me.tlbgrid.ResumeLayout(False)
        Me.SubPanel.ResumeLayout(False)
        Me.SubPanel.PerformLayout()
        Me.flpBottom.ResumeLayout(False)
        Me.GrpLedger.ResumeLayout(False)
        Me.tlpNarration.ResumeLayout(False)
        Me.tlpNarration.PerformLayout()
        Me.tlpDiscPer.ResumeLayout(False)
        Me.tlpDiscPer.PerformLayout()
        Me.tlpDiscAmt.ResumeLayout(False)
        Me.tlpDiscAmt.PerformLayout()
        Me.tlpOtherExp.ResumeLayout(False)
        Me.tlpOtherExp.PerformLayout()
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        Me.tlpCAshDiscount.ResumeLayout(False)
        Me.tlpCAshDiscount.PerformLayout()
        Me.tlpRoundOff.ResumeLayout(False)
        Me.tlpRoundOff.PerformLayout()
        Me.tlpGiftVoucher.ResumeLayout(False)
        Me.tlpGiftVoucher.PerformLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpTopRight.ResumeLayout(False)
        Me.tlpTopRight.PerformLayout()
        Me.tlpMOP.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.flpMOP.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.tlpNumericPad.ResumeLayout(False)
        CType(Me.btnOSK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpButtons.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.tbpInvoice.ResumeLayout(False)
        Me.tbpInvoice.PerformLayout()
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.tbpcalculation.ResumeLayout(False)
        CType(Me.dgvCalculation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvItemMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.panelpartyprofile.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        Me.panelsearch.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.PerformLayout()
        CType(Me.dgvSubMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.batchDisplay.ResumeLayout(False)
        Me.batchDisplay.PerformLayout()
        CType(Me.DGVBatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelPrintSettings.ResumeLayout(False)
        Me.tlpPrint.ResumeLayout(False)
        Me.tlpPrint.PerformLayout()
        Me.panelHold.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.PerformLayout()
        Me.TableLayoutPanelDCS9.ResumeLayout(False)
        Me.TableLayoutPanelDCS9.PerformLayout()
        CType(Me.DGVBillSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelAccounts.ResumeLayout(False)
        CType(Me.dgvAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSearchReturn.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.panelSettings.ResumeLayout(False)
        Me.panelSettings.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.windowFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
