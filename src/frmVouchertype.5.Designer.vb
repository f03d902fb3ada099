Partial Class frmVouchertype
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVouchertype))
        Me.txtCounterClosed.InlineText = Nothing
        Me.txtCounterClosed.IsNegativeAllowed = False
        Me.txtCounterClosed.Location = New System.Drawing.Point(3, 40)
        Me.txtCounterClosed.MaxLines = 0R
        Me.txtCounterClosed.MaxValue = 0R
        Me.txtCounterClosed.MinValue = 0R
        Me.txtCounterClosed.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounterClosed.Name = "txtCounterClosed"
        Me.txtCounterClosed.ShowSearchButton = False
        Me.txtCounterClosed.Size = New System.Drawing.Size(787, 29)
        Me.txtCounterClosed.SuppressNavigation = False
        Me.txtCounterClosed.TabIndex = 71
        Me.txtCounterClosed.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'txtCounterOpen
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtCounterOpen, 2)
        Me.txtCounterOpen.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtCounterOpen.DecimalPlaces = 0
        Me.txtCounterOpen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCounterOpen.FocusBackColor = System.Drawing.Color.White
        Me.txtCounterOpen.FocusForeColor = System.Drawing.Color.Black
        Me.txtCounterOpen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txtCounterOpen.ForeColor = System.Drawing.Color.Silver
        Me.txtCounterOpen.InlineText = Nothing
        Me.txtCounterOpen.IsNegativeAllowed = False
        Me.txtCounterOpen.Location = New System.Drawing.Point(3, 114)
        Me.txtCounterOpen.MaxLines = 0R
        Me.txtCounterOpen.MaxValue = 0R
        Me.txtCounterOpen.MinValue = 0R
        Me.txtCounterOpen.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounterOpen.Name = "txtCounterOpen"
        Me.txtCounterOpen.ShowSearchButton = False
        Me.txtCounterOpen.Size = New System.Drawing.Size(787, 29)
        Me.txtCounterOpen.SuppressNavigation = False
        Me.txtCounterOpen.TabIndex = 72
        Me.txtCounterOpen.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'txtCounterBilling
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtCounterBilling, 2)
        Me.txtCounterBilling.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtCounterBilling.DecimalPlaces = 0
        Me.txtCounterBilling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCounterBilling.FocusBackColor = System.Drawing.Color.White
        Me.txtCounterBilling.FocusForeColor = System.Drawing.Color.Black
        Me.txtCounterBilling.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txtCounterBilling.ForeColor = System.Drawing.Color.Silver
        Me.txtCounterBilling.InlineText = Nothing
        Me.txtCounterBilling.IsNegativeAllowed = False
        Me.txtCounterBilling.Location = New System.Drawing.Point(3, 188)
        Me.txtCounterBilling.MaxLines = 0R
        Me.txtCounterBilling.MaxValue = 0R
        Me.txtCounterBilling.MinValue = 0R
        Me.txtCounterBilling.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounterBilling.Name = "txtCounterBilling"
        Me.txtCounterBilling.ShowSearchButton = False
        Me.txtCounterBilling.Size = New System.Drawing.Size(787, 29)
        Me.txtCounterBilling.SuppressNavigation = False
        Me.txtCounterBilling.TabIndex = 73
        Me.txtCounterBilling.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.btnSave)
        Me.FlowLayoutPanel2.Controls.Add(Me.BtnClose)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(219, 504)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(807, 52)
        Me.FlowLayoutPanel2.TabIndex = 62
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(121, 37)
        Me.btnSave.TabIndex = 59
        Me.btnSave.Text = "Save [F5]"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.FlatAppearance.BorderSize = 0
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.Location = New System.Drawing.Point(130, 3)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(102, 37)
        Me.BtnClose.TabIndex = 58
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "small right arrow.png")
        '
        'btngeneratecredential
        '
        Me.btngeneratecredential.Location = New System.Drawing.Point(478, 399)
        Me.btngeneratecredential.Name = "btngeneratecredential"
        Me.btngeneratecredential.Size = New System.Drawing.Size(228, 40)
        Me.btngeneratecredential.TabIndex = 83
        Me.btngeneratecredential.Text = "Renew Credentials"
        Me.btngeneratecredential.UseVisualStyleBackColor = True
        '
        'txtgspapppwd
        '
        Me.txtgspapppwd.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtgspapppwd.DecimalPlaces = 0
        Me.txtgspapppwd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtgspapppwd.FocusBackColor = System.Drawing.Color.White
        Me.txtgspapppwd.FocusForeColor = System.Drawing.Color.Black
        Me.txtgspapppwd.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txtgspapppwd.ForeColor = System.Drawing.Color.Silver
        Me.txtgspapppwd.InlineText = Nothing
        Me.txtgspapppwd.IsNegativeAllowed = False
        Me.txtgspapppwd.Location = New System.Drawing.Point(478, 363)
        Me.txtgspapppwd.MaxLines = 0R
        Me.txtgspapppwd.MaxValue = 0R
        Me.txtgspapppwd.MinValue = 0R
        Me.txtgspapppwd.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgspapppwd.Name = "txtgspapppwd"
        Me.txtgspapppwd.ShowSearchButton = False
        Me.txtgspapppwd.Size = New System.Drawing.Size(228, 29)
        Me.txtgspapppwd.SuppressNavigation = False
        Me.txtgspapppwd.TabIndex = 84
        Me.txtgspapppwd.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 360)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(469, 36)
        Me.Label4.TabIndex = 87
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 324)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(469, 36)
        Me.Label3.TabIndex = 86
        '
        'txtgspappid
        '
        Me.txtgspappid.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtgspappid.DecimalPlaces = 0
        Me.txtgspappid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtgspappid.FocusBackColor = System.Drawing.Color.White
        Me.txtgspappid.FocusForeColor = System.Drawing.Color.Black
        Me.txtgspappid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txtgspappid.ForeColor = System.Drawing.Color.Silver
        Me.txtgspappid.InlineText = Nothing
        Me.txtgspappid.IsNegativeAllowed = False
        Me.txtgspappid.Location = New System.Drawing.Point(478, 327)
        Me.txtgspappid.MaxLines = 0R
        Me.txtgspappid.MaxValue = 0R
        Me.txtgspappid.MinValue = 0R
        Me.txtgspappid.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgspappid.Name = "txtgspappid"
        Me.txtgspappid.ShowSearchButton = False
        Me.txtgspappid.Size = New System.Drawing.Size(228, 29)
        Me.txtgspappid.SuppressNavigation = False
        Me.txtgspappid.TabIndex = 85
        Me.txtgspappid.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'chkAutomaticUploadEnabled
        '
        Me.chkAutomaticUploadEnabled.AutoSize = True
        Me.chkAutomaticUploadEnabled.Location = New System.Drawing.Point(3, 291)
        Me.chkAutomaticUploadEnabled.Name = "chkAutomaticUploadEnabled"
        Me.chkAutomaticUploadEnabled.Size = New System.Drawing.Size(175, 21)
        Me.chkAutomaticUploadEnabled.TabIndex = 82
        Me.chkAutomaticUploadEnabled.Text = "Enable Automatic Upload"
        Me.chkAutomaticUploadEnabled.UseVisualStyleBackColor = True
        '
        'txteinvoicecredentials
        '
        Me.txteinvoicecredentials.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txteinvoicecredentials.DecimalPlaces = 0
        Me.txteinvoicecredentials.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txteinvoicecredentials.FocusBackColor = System.Drawing.Color.White
        Me.txteinvoicecredentials.FocusForeColor = System.Drawing.Color.Black
        Me.txteinvoicecredentials.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txteinvoicecredentials.ForeColor = System.Drawing.Color.Silver
        Me.txteinvoicecredentials.InlineText = Nothing
        Me.txteinvoicecredentials.IsNegativeAllowed = False
        Me.txteinvoicecredentials.Location = New System.Drawing.Point(3, 255)
        Me.txteinvoicecredentials.MaxLines = 0R
        Me.txteinvoicecredentials.MaxValue = 0R
        Me.txteinvoicecredentials.MinValue = 0R
        Me.txteinvoicecredentials.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txteinvoicecredentials.Name = "txteinvoicecredentials"
        Me.txteinvoicecredentials.ShowSearchButton = False
        Me.txteinvoicecredentials.Size = New System.Drawing.Size(469, 29)
        Me.txteinvoicecredentials.SuppressNavigation = False
        Me.txteinvoicecredentials.TabIndex = 81
        Me.txteinvoicecredentials.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'LabelDCS32
        '
        Me.LabelDCS32.AutoSize = True
        Me.LabelDCS32.DisableRightButtonSwap = False
        Me.LabelDCS32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS32.Location = New System.Drawing.Point(3, 216)
        Me.LabelDCS32.Name = "LabelDCS32"
        Me.LabelDCS32.SecondaryText = Nothing
        Me.LabelDCS32.Size = New System.Drawing.Size(469, 36)
        Me.LabelDCS32.TabIndex = 80
        '
        'txteinvoicepassword
        '
        Me.txteinvoicepassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txteinvoicepassword.DecimalPlaces = 0
        Me.txteinvoicepassword.FocusBackColor = System.Drawing.Color.White
        Me.txteinvoicepassword.FocusForeColor = System.Drawing.Color.Black
        Me.txteinvoicepassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txteinvoicepassword.ForeColor = System.Drawing.Color.Silver
        Me.txteinvoicepassword.InlineText = Nothing
        Me.txteinvoicepassword.IsNegativeAllowed = False
        Me.txteinvoicepassword.Location = New System.Drawing.Point(3, 183)
        Me.txteinvoicepassword.MaxLines = 0R
        Me.txteinvoicepassword.MaxValue = 0R
        Me.txteinvoicepassword.MinValue = 0R
        Me.txteinvoicepassword.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txteinvoicepassword.Name = "txteinvoicepassword"
        Me.txteinvoicepassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txteinvoicepassword.ShowSearchButton = False
        Me.txteinvoicepassword.Size = New System.Drawing.Size(468, 29)
        Me.txteinvoicepassword.SuppressNavigation = False
        Me.txteinvoicepassword.TabIndex = 79
        Me.txteinvoicepassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'LabelDCS30
        '
        Me.LabelDCS30.AutoSize = True
        Me.LabelDCS30.DisableRightButtonSwap = False
        Me.LabelDCS30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS30.Location = New System.Drawing.Point(3, 144)
        Me.LabelDCS30.Name = "LabelDCS30"
        Me.LabelDCS30.SecondaryText = Nothing
        Me.LabelDCS30.Size = New System.Drawing.Size(469, 36)
        Me.LabelDCS30.TabIndex = 78
        '
        'txteinvoiceusername
        '
        Me.txteinvoiceusername.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txteinvoiceusername.DecimalPlaces = 0
        Me.txteinvoiceusername.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txteinvoiceusername.FocusBackColor = System.Drawing.Color.White
        Me.txteinvoiceusername.FocusForeColor = System.Drawing.Color.Black
        Me.txteinvoiceusername.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txteinvoiceusername.ForeColor = System.Drawing.Color.Silver
        Me.txteinvoiceusername.InlineText = Nothing
        Me.txteinvoiceusername.IsNegativeAllowed = False
        Me.txteinvoiceusername.Location = New System.Drawing.Point(3, 111)
        Me.txteinvoiceusername.MaxLines = 0R
        Me.txteinvoiceusername.MaxValue = 0R
        Me.txteinvoiceusername.MinValue = 0R
        Me.txteinvoiceusername.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txteinvoiceusername.Name = "txteinvoiceusername"
        Me.txteinvoiceusername.ShowSearchButton = False
        Me.txteinvoiceusername.Size = New System.Drawing.Size(469, 29)
        Me.txteinvoiceusername.SuppressNavigation = False
        Me.txteinvoiceusername.TabIndex = 76
        Me.txteinvoiceusername.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'LabelDCS29
        '
        Me.LabelDCS29.AutoSize = True
        Me.LabelDCS29.DisableRightButtonSwap = False
        Me.LabelDCS29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS29.Location = New System.Drawing.Point(3, 72)
        Me.LabelDCS29.Name = "LabelDCS29"
        Me.LabelDCS29.SecondaryText = Nothing
        Me.LabelDCS29.Size = New System.Drawing.Size(469, 36)
        Me.LabelDCS29.TabIndex = 75
        '
        'txteinvoiceUrl
        '
        Me.txteinvoiceUrl.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txteinvoiceUrl.DecimalPlaces = 0
        Me.txteinvoiceUrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txteinvoiceUrl.FocusBackColor = System.Drawing.Color.White
        Me.txteinvoiceUrl.FocusForeColor = System.Drawing.Color.Black
        Me.txteinvoiceUrl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txteinvoiceUrl.ForeColor = System.Drawing.Color.Silver
        Me.txteinvoiceUrl.InlineText = Nothing
        Me.txteinvoiceUrl.IsNegativeAllowed = False
        Me.txteinvoiceUrl.Location = New System.Drawing.Point(3, 39)
        Me.txteinvoiceUrl.MaxLines = 0R
        Me.txteinvoiceUrl.MaxValue = 0R
        Me.txteinvoiceUrl.MinValue = 0R
        Me.txteinvoiceUrl.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txteinvoiceUrl.Name = "txteinvoiceUrl"
        Me.txteinvoiceUrl.ShowSearchButton = False
        Me.txteinvoiceUrl.Size = New System.Drawing.Size(469, 29)
        Me.txteinvoiceUrl.SuppressNavigation = False
        Me.txteinvoiceUrl.TabIndex = 77
        Me.txteinvoiceUrl.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Decimal2
        '
        'LabelDCS25
        '
        Me.LabelDCS25.AutoSize = True
        Me.LabelDCS25.DisableRightButtonSwap = False
        Me.LabelDCS25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS25.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS25.Name = "LabelDCS25"
        Me.LabelDCS25.SecondaryText = Nothing
        Me.LabelDCS25.Size = New System.Drawing.Size(469, 36)
        Me.LabelDCS25.TabIndex = 74
        '
        'frmVouchertype
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(1029, 559)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmVouchertype"
        Me.Text = "VoucherType"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.flpSettings.ResumeLayout(False)
        Me.tlpgenSettings.ResumeLayout(False)
        Me.tlpWindowSettings.ResumeLayout(False)
        Me.tlpDefaultSettings.ResumeLayout(False)
        Me.tlpGridColumnWidth.ResumeLayout(False)
        Me.tlpVirtuaSearch.ResumeLayout(False)
        Me.tlpDiscount.ResumeLayout(False)
        Me.tlpWindowFields.ResumeLayout(False)
        Me.tlpConnectedVouchers.ResumeLayout(False)
        Me.tlpAccountgroups.ResumeLayout(False)
        Me.tlpReindex.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.tabVchTYpe.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanelDCS21.ResumeLayout(False)
        Me.TableLayoutPanelDCS21.PerformLayout()
        CType(Me.DvgGeneralSetting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.panelColorPicker.ResumeLayout(False)
        Me.panelColorPicker.PerformLayout()
        Me.DcsColurPanel.ResumeLayout(False)
        Me.DcsColurPanel.PerformLayout()
        Me.PanelColorSetting.ResumeLayout(False)
        Me.PanelColorSetting.PerformLayout()
        CType(Me.DgvColWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanelDCS12.ResumeLayout(False)
        Me.TableLayoutPanelDCS12.PerformLayout()
        CType(Me.DGVConfig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TableLayoutPanelDCS13.ResumeLayout(False)
        Me.TableLayoutPanelDCS13.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
