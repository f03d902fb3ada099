Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Me.LabelDCS45.TabIndex = 31
        Me.LabelDCS44.AutoSize = True
        Me.LabelDCS44.DisableRightButtonSwap = False
        Me.LabelDCS44.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS44.Location = New System.Drawing.Point(469, 405)
        Me.LabelDCS44.Name = "LabelDCS44"
        Me.LabelDCS44.SecondaryText = Nothing
        Me.LabelDCS44.Size = New System.Drawing.Size(524, 23)
        Me.LabelDCS44.TabIndex = 32
        Me.TextBoxDCS3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxDCS3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.TextBoxDCS3.DecimalPlaces = 0
        Me.TextBoxDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS3.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS3.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS3.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS3.InlineText = "Enter Postal Code "
        Me.TextBoxDCS3.IsNegativeAllowed = False
        Me.TextBoxDCS3.Location = New System.Drawing.Point(3, 431)
        Me.TextBoxDCS3.MaxLines = 0R
        Me.TextBoxDCS3.MaxValue = 0R
        Me.TextBoxDCS3.MinValue = 0R
        Me.TextBoxDCS3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS3.Name = "TextBoxDCS3"
        Me.TextBoxDCS3.ShowSearchButton = False
        Me.TextBoxDCS3.Size = New System.Drawing.Size(322, 30)
        Me.TextBoxDCS3.SuppressNavigation = False
        Me.TextBoxDCS3.TabIndex = 5
        Me.TextBoxDCS3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        Me.TextBoxDCS2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxDCS2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.TextBoxDCS2.DecimalPlaces = 0
        Me.TextBoxDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS2.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS2.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS2.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS2.InlineText = "Regional Language"
        Me.TextBoxDCS2.IsNegativeAllowed = False
        Me.TextBoxDCS2.Location = New System.Drawing.Point(331, 431)
        Me.TextBoxDCS2.MaxLength = 50
        Me.TextBoxDCS2.MaxLines = 0R
        Me.TextBoxDCS2.MaxValue = 0R
        Me.TextBoxDCS2.MinValue = 0R
        Me.TextBoxDCS2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS2.Name = "TextBoxDCS2"
        Me.TextBoxDCS2.ShowSearchButton = False
        Me.TextBoxDCS2.Size = New System.Drawing.Size(132, 30)
        Me.TextBoxDCS2.SuppressNavigation = False
        Me.TextBoxDCS2.TabIndex = 16
        Me.TextBoxDCS2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        Me.TextBoxDCS1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxDCS1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.TextBoxDCS1.DecimalPlaces = 0
        Me.TextBoxDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS1.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS1.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS1.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS1.InlineText = "Enter regional Language"
        Me.TextBoxDCS1.IsNegativeAllowed = False
        Me.TextBoxDCS1.Location = New System.Drawing.Point(469, 431)
        Me.TextBoxDCS1.MaxLength = 50
        Me.TextBoxDCS1.MaxLines = 0R
        Me.TextBoxDCS1.MaxValue = 0R
        Me.TextBoxDCS1.MinValue = 0R
        Me.TextBoxDCS1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS1.Name = "TextBoxDCS1"
        Me.TextBoxDCS1.ShowSearchButton = False
        Me.TextBoxDCS1.Size = New System.Drawing.Size(524, 30)
        Me.TextBoxDCS1.SuppressNavigation = False
        Me.TextBoxDCS1.TabIndex = 17
        Me.TextBoxDCS1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        Me.ComboBoxDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxDCS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDCS1.FocusBackColor = System.Drawing.Color.White
        Me.ComboBoxDCS1.FocusForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS1.FormattingEnabled = True
        Me.ComboBoxDCS1.Location = New System.Drawing.Point(331, 352)
        Me.ComboBoxDCS1.Name = "ComboBoxDCS1"
        Me.ComboBoxDCS1.Size = New System.Drawing.Size(132, 24)
        Me.ComboBoxDCS1.StrictItemSelect = False
        Me.ComboBoxDCS1.SuppressNavigation = False
        Me.ComboBoxDCS1.TabIndex = 34
        Me.LabelDCS33.AutoSize = True
        Me.LabelDCS33.DisableRightButtonSwap = False
        Me.LabelDCS33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS33.Location = New System.Drawing.Point(469, 248)
        Me.LabelDCS33.Name = "LabelDCS33"
        Me.LabelDCS33.SecondaryText = Nothing
        Me.LabelDCS33.Size = New System.Drawing.Size(524, 23)
        Me.LabelDCS33.TabIndex = 37
        Me.LabelDCS25.AutoSize = True
        Me.LabelDCS25.DisableRightButtonSwap = False
        Me.LabelDCS25.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS25.Location = New System.Drawing.Point(331, 172)
        Me.LabelDCS25.Name = "LabelDCS25"
        Me.LabelDCS25.SecondaryText = Nothing
        Me.LabelDCS25.Size = New System.Drawing.Size(132, 23)
        Me.LabelDCS25.TabIndex = 38
        '
        'frmsettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1371, 588)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.paOTP)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmsettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Application Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.dgvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettings.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.tbGeneral.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tbMasters.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.dgvPricelist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbLanguage.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.tbCurrency.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.tbTaxRate.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        CType(Me.dgvVouchertype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tplBatch.ResumeLayout(False)
        Me.tplBatch.PerformLayout()
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.PerformLayout()
        Me.tbAccounts.ResumeLayout(False)
        Me.panelAccounts.ResumeLayout(False)
        Me.panelAccounts.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.tbReports.ResumeLayout(False)
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.tbAesthetics.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.tbEMail.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.MobileApp.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.pbQrCodeImgRpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMobileApp.ResumeLayout(False)
        Me.tlpMobileApp.PerformLayout()
        Me.TableLayoutPanelDCS11.ResumeLayout(False)
        Me.TableLayoutPanelDCS11.PerformLayout()
        CType(Me.dgvDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.pbQrCodeImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.PerformLayout()
        Me.TableLayoutPanelDCS9.ResumeLayout(False)
        Me.TableLayoutPanelDCS9.PerformLayout()
        CType(Me.dgvDevicesApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.pbQrCodeImgGlobal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        Me.TableLayoutPanelDCS10.ResumeLayout(False)
        Me.TableLayoutPanelDCS10.PerformLayout()
        CType(Me.dgvDevicesGlApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS8.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.PerformLayout()
        Me.tbBackup.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.tbEinvoice.ResumeLayout(False)
        Me.TableLayoutPanelDCS12.ResumeLayout(False)
        Me.TableLayoutPanelDCS12.PerformLayout()
        Me.paOTP.ResumeLayout(False)
        Me.paOTP.PerformLayout()
        Me.ToolStripContainer2.ResumeLayout(False)
        Me.ToolStripContainer2.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
