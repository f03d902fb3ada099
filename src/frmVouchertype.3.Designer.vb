Partial Class frmVouchertype
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVouchertype))
        Me.DcsColurPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.DcsColurPanel.Size = New System.Drawing.Size(799, 434)
        Me.DcsColurPanel.TabIndex = 0
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS7.Location = New System.Drawing.Point(393, 0)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(196, 50)
        Me.LabelDCS7.TabIndex = 89
        Me.LabelDCS7.Text = "Custom Color:"
        Me.LabelDCS7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblColwidthIten.AutoSize = True
        Me.lblColwidthIten.DisableRightButtonSwap = False
        Me.lblColwidthIten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblColwidthIten.Location = New System.Drawing.Point(3, 4)
        Me.lblColwidthIten.Name = "lblColwidthIten"
        Me.lblColwidthIten.SecondaryText = Nothing
        Me.lblColwidthIten.Size = New System.Drawing.Size(193, 46)
        Me.lblColwidthIten.TabIndex = 1
        Me.lblColwidthIten.Text = "Colum width of Item Grid:"
        Me.btnReset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.Location = New System.Drawing.Point(202, 3)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(185, 44)
        Me.btnReset.TabIndex = 60
        Me.btnReset.Text = "Reset Width"
        Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.UseVisualStyleBackColor = True
        Me.PanelColorSetting.ColumnCount = 2
        Me.DcsColurPanel.SetColumnSpan(Me.PanelColorSetting, 2)
        Me.PanelColorSetting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.32041!))
        Me.PanelColorSetting.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.67959!))
        Me.PanelColorSetting.Controls.Add(Me.lblContrastBackColor, 1, 11)
        Me.PanelColorSetting.Controls.Add(Me.lblselectedRowColor, 1, 1)
        Me.PanelColorSetting.Controls.Add(Me.lblselectedRow, 1, 0)
        Me.PanelColorSetting.Controls.Add(Me.LblShowHeaderGrid, 0, 3)
        Me.PanelColorSetting.Controls.Add(Me.LblShowGridColor, 0, 1)
        Me.PanelColorSetting.Controls.Add(Me.lblGridHeaderColor, 0, 2)
        Me.PanelColorSetting.Controls.Add(Me.LabelDCS4, 1, 10)
        Me.PanelColorSetting.Controls.Add(Me.lblFontColor, 1, 7)
        Me.PanelColorSetting.Controls.Add(Me.lblFondColour, 1, 6)
        Me.PanelColorSetting.Controls.Add(Me.LabelDCS3, 0, 10)
        Me.PanelColorSetting.Controls.Add(Me.lblGridCellColor, 0, 7)
        Me.PanelColorSetting.Controls.Add(Me.lblGridCellcolour, 0, 6)
        Me.PanelColorSetting.Controls.Add(Me.lblshowbackcolor, 0, 5)
        Me.PanelColorSetting.Controls.Add(Me.lblBackGroundColor, 0, 4)
        Me.PanelColorSetting.Controls.Add(Me.lblAlternateCellcolor, 1, 5)
        Me.PanelColorSetting.Controls.Add(Me.lblAlternatecolor, 1, 4)
        Me.PanelColorSetting.Controls.Add(Me.lblGridColor, 0, 0)
        Me.PanelColorSetting.Controls.Add(Me.lblHeaderFont, 1, 2)
        Me.PanelColorSetting.Controls.Add(Me.lblHeaderfontColor, 1, 3)
        Me.PanelColorSetting.Controls.Add(Me.lblGridWindowAreaCaption, 0, 9)
        Me.PanelColorSetting.Controls.Add(Me.lblWindowBackColor, 0, 11)
        Me.PanelColorSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelColorSetting.Location = New System.Drawing.Point(393, 63)
        Me.PanelColorSetting.Name = "PanelColorSetting"
        Me.PanelColorSetting.RowCount = 12
        Me.DcsColurPanel.SetRowSpan(Me.PanelColorSetting, 12)
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.PanelColorSetting.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.PanelColorSetting.Size = New System.Drawing.Size(403, 368)
        Me.PanelColorSetting.TabIndex = 88
        Me.PanelColorSetting.Visible = False
        Me.lblContrastBackColor.AutoSize = True
        Me.lblContrastBackColor.BackColor = System.Drawing.Color.Transparent
        Me.lblContrastBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblContrastBackColor.DisableRightButtonSwap = False
        Me.lblContrastBackColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblContrastBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblContrastBackColor.Location = New System.Drawing.Point(197, 339)
        Me.lblContrastBackColor.Name = "lblContrastBackColor"
        Me.lblContrastBackColor.SecondaryText = Nothing
        Me.lblContrastBackColor.Size = New System.Drawing.Size(203, 29)
        Me.lblContrastBackColor.TabIndex = 87
        Me.lblContrastBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblselectedRowColor.AutoSize = True
        Me.lblselectedRowColor.BackColor = System.Drawing.Color.Transparent
        Me.lblselectedRowColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblselectedRowColor.DisableRightButtonSwap = False
        Me.lblselectedRowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblselectedRowColor.Location = New System.Drawing.Point(197, 33)
        Me.lblselectedRowColor.Name = "lblselectedRowColor"
        Me.lblselectedRowColor.SecondaryText = Nothing
        Me.lblselectedRowColor.Size = New System.Drawing.Size(203, 33)
        Me.lblselectedRowColor.TabIndex = 77
        Me.lblselectedRowColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblselectedRow.AutoSize = True
        Me.lblselectedRow.DisableRightButtonSwap = False
        Me.lblselectedRow.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblselectedRow.Location = New System.Drawing.Point(197, 10)
        Me.lblselectedRow.Name = "lblselectedRow"
        Me.lblselectedRow.SecondaryText = Nothing
        Me.lblselectedRow.Size = New System.Drawing.Size(203, 23)
        Me.lblselectedRow.TabIndex = 76
        Me.lblselectedRow.Text = "Selected row color"
        Me.LblShowHeaderGrid.AutoSize = True
        Me.LblShowHeaderGrid.BackColor = System.Drawing.Color.Transparent
        Me.LblShowHeaderGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblShowHeaderGrid.DisableRightButtonSwap = False
        Me.LblShowHeaderGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblShowHeaderGrid.Location = New System.Drawing.Point(3, 99)
        Me.LblShowHeaderGrid.Name = "LblShowHeaderGrid"
        Me.LblShowHeaderGrid.SecondaryText = Nothing
        Me.LblShowHeaderGrid.Size = New System.Drawing.Size(188, 33)
        Me.LblShowHeaderGrid.TabIndex = 65
        Me.LblShowHeaderGrid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblShowGridColor.AutoSize = True
        Me.LblShowGridColor.BackColor = System.Drawing.Color.Transparent
        Me.LblShowGridColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblShowGridColor.DisableRightButtonSwap = False
        Me.LblShowGridColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblShowGridColor.Location = New System.Drawing.Point(3, 33)
        Me.LblShowGridColor.Name = "LblShowGridColor"
        Me.LblShowGridColor.SecondaryText = Nothing
        Me.LblShowGridColor.Size = New System.Drawing.Size(188, 33)
        Me.LblShowGridColor.TabIndex = 64
        Me.LblShowGridColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGridHeaderColor.AutoSize = True
        Me.lblGridHeaderColor.DisableRightButtonSwap = False
        Me.lblGridHeaderColor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblGridHeaderColor.Location = New System.Drawing.Point(3, 76)
        Me.lblGridHeaderColor.Name = "lblGridHeaderColor"
        Me.lblGridHeaderColor.SecondaryText = Nothing
        Me.lblGridHeaderColor.Size = New System.Drawing.Size(188, 23)
        Me.lblGridHeaderColor.TabIndex = 63
        Me.lblGridHeaderColor.Text = "Grid Header Color:"
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(197, 316)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(203, 23)
        Me.LabelDCS4.TabIndex = 85
        Me.LabelDCS4.Text = "Contrast Color for Panel"
        Me.lblFontColor.AutoSize = True
        Me.lblFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lblFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontColor.DisableRightButtonSwap = False
        Me.lblFontColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFontColor.Location = New System.Drawing.Point(197, 231)
        Me.lblFontColor.Name = "lblFontColor"
        Me.lblFontColor.SecondaryText = Nothing
        Me.lblFontColor.Size = New System.Drawing.Size(203, 33)
        Me.lblFontColor.TabIndex = 80
        Me.lblFontColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFondColour.AutoSize = True
        Me.lblFondColour.DisableRightButtonSwap = False
        Me.lblFondColour.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFondColour.Location = New System.Drawing.Point(197, 208)
        Me.lblFondColour.Name = "lblFondColour"
        Me.lblFondColour.SecondaryText = Nothing
        Me.lblFondColour.Size = New System.Drawing.Size(203, 23)
        Me.lblFondColour.TabIndex = 81
        Me.lblFondColour.Text = "Grid Font Color"
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 316)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(188, 23)
        Me.LabelDCS3.TabIndex = 84
        Me.LabelDCS3.Text = "Window Back Color"
        Me.lblGridCellColor.AutoSize = True
        Me.lblGridCellColor.BackColor = System.Drawing.Color.Transparent
        Me.lblGridCellColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGridCellColor.DisableRightButtonSwap = False
        Me.lblGridCellColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGridCellColor.Location = New System.Drawing.Point(3, 231)
        Me.lblGridCellColor.Name = "lblGridCellColor"
        Me.lblGridCellColor.SecondaryText = Nothing
        Me.lblGridCellColor.Size = New System.Drawing.Size(188, 33)
        Me.lblGridCellColor.TabIndex = 73
        Me.lblGridCellColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGridCellcolour.AutoSize = True
        Me.lblGridCellcolour.DisableRightButtonSwap = False
        Me.lblGridCellcolour.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblGridCellcolour.Location = New System.Drawing.Point(3, 208)
        Me.lblGridCellcolour.Name = "lblGridCellcolour"
        Me.lblGridCellcolour.SecondaryText = Nothing
        Me.lblGridCellcolour.Size = New System.Drawing.Size(188, 23)
        Me.lblGridCellcolour.TabIndex = 72
        Me.lblGridCellcolour.Text = "Grid Line Color"
        Me.lblshowbackcolor.AutoSize = True
        Me.lblshowbackcolor.BackColor = System.Drawing.Color.Transparent
        Me.lblshowbackcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblshowbackcolor.DisableRightButtonSwap = False
        Me.lblshowbackcolor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblshowbackcolor.Location = New System.Drawing.Point(3, 165)
        Me.lblshowbackcolor.Name = "lblshowbackcolor"
        Me.lblshowbackcolor.SecondaryText = Nothing
        Me.lblshowbackcolor.Size = New System.Drawing.Size(188, 33)
        Me.lblshowbackcolor.TabIndex = 71
        Me.lblshowbackcolor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBackGroundColor.AutoSize = True
        Me.lblBackGroundColor.DisableRightButtonSwap = False
        Me.lblBackGroundColor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBackGroundColor.Location = New System.Drawing.Point(3, 142)
        Me.lblBackGroundColor.Name = "lblBackGroundColor"
        Me.lblBackGroundColor.SecondaryText = Nothing
        Me.lblBackGroundColor.Size = New System.Drawing.Size(188, 23)
        Me.lblBackGroundColor.TabIndex = 70
        Me.lblBackGroundColor.Text = "Background Color"
        Me.lblAlternateCellcolor.AutoSize = True
        Me.lblAlternateCellcolor.BackColor = System.Drawing.Color.Transparent
        Me.lblAlternateCellcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlternateCellcolor.DisableRightButtonSwap = False
        Me.lblAlternateCellcolor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlternateCellcolor.Location = New System.Drawing.Point(197, 165)
        Me.lblAlternateCellcolor.Name = "lblAlternateCellcolor"
        Me.lblAlternateCellcolor.SecondaryText = Nothing
        Me.lblAlternateCellcolor.Size = New System.Drawing.Size(203, 33)
        Me.lblAlternateCellcolor.TabIndex = 75
        Me.lblAlternateCellcolor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAlternatecolor.AutoSize = True
        Me.lblAlternatecolor.DisableRightButtonSwap = False
        Me.lblAlternatecolor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAlternatecolor.Location = New System.Drawing.Point(197, 142)
        Me.lblAlternatecolor.Name = "lblAlternatecolor"
        Me.lblAlternatecolor.SecondaryText = Nothing
        Me.lblAlternatecolor.Size = New System.Drawing.Size(203, 23)
        Me.lblAlternatecolor.TabIndex = 74
        Me.lblAlternatecolor.Text = "Alternate Cell Color"
        Me.lblGridColor.AutoSize = True
        Me.lblGridColor.DisableRightButtonSwap = False
        Me.lblGridColor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblGridColor.Location = New System.Drawing.Point(3, 10)
        Me.lblGridColor.Name = "lblGridColor"
        Me.lblGridColor.SecondaryText = Nothing
        Me.lblGridColor.Size = New System.Drawing.Size(188, 23)
        Me.lblGridColor.TabIndex = 62
        Me.lblGridColor.Text = "Default Row Color:"
        Me.lblGridColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHeaderFont.AutoSize = True
        Me.lblHeaderFont.DisableRightButtonSwap = False
        Me.lblHeaderFont.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblHeaderFont.Location = New System.Drawing.Point(197, 76)
        Me.lblHeaderFont.Name = "lblHeaderFont"
        Me.lblHeaderFont.SecondaryText = Nothing
        Me.lblHeaderFont.Size = New System.Drawing.Size(203, 23)
        Me.lblHeaderFont.TabIndex = 78
        Me.lblHeaderFont.Text = "Header Font Color"
        Me.lblHeaderfontColor.AutoSize = True
        Me.lblHeaderfontColor.BackColor = System.Drawing.Color.Transparent
        Me.lblHeaderfontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeaderfontColor.DisableRightButtonSwap = False
        Me.lblHeaderfontColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeaderfontColor.Location = New System.Drawing.Point(197, 99)
        Me.lblHeaderfontColor.Name = "lblHeaderfontColor"
        Me.lblHeaderfontColor.SecondaryText = Nothing
        Me.lblHeaderfontColor.Size = New System.Drawing.Size(203, 33)
        Me.lblHeaderfontColor.TabIndex = 79
        Me.lblHeaderfontColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGridWindowAreaCaption.AutoSize = True
        Me.lblGridWindowAreaCaption.BackColor = System.Drawing.Color.Black
        Me.PanelColorSetting.SetColumnSpan(Me.lblGridWindowAreaCaption, 2)
        Me.lblGridWindowAreaCaption.DisableRightButtonSwap = False
        Me.lblGridWindowAreaCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGridWindowAreaCaption.ForeColor = System.Drawing.Color.White
        Me.lblGridWindowAreaCaption.Location = New System.Drawing.Point(3, 273)
        Me.lblGridWindowAreaCaption.Name = "lblGridWindowAreaCaption"
        Me.lblGridWindowAreaCaption.SecondaryText = Nothing
        Me.lblGridWindowAreaCaption.Size = New System.Drawing.Size(397, 33)
        Me.lblGridWindowAreaCaption.TabIndex = 88
        Me.lblGridWindowAreaCaption.Text = "Window Color Setting Section"
        Me.lblWindowBackColor.AutoSize = True
        Me.lblWindowBackColor.BackColor = System.Drawing.Color.Transparent
        Me.lblWindowBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWindowBackColor.DisableRightButtonSwap = False
        Me.lblWindowBackColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWindowBackColor.Location = New System.Drawing.Point(3, 339)
        Me.lblWindowBackColor.Name = "lblWindowBackColor"
        Me.lblWindowBackColor.SecondaryText = Nothing
        Me.lblWindowBackColor.Size = New System.Drawing.Size(188, 29)
        Me.lblWindowBackColor.TabIndex = 86
        Me.lblWindowBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tgsEnableCustColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsEnableCustColor.Location = New System.Drawing.Point(595, 3)
        Me.tgsEnableCustColor.Name = "tgsEnableCustColor"
        Me.tgsEnableCustColor.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsEnableCustColor.OffText = "Disable Custom Color"
        Me.tgsEnableCustColor.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsEnableCustColor.OnText = "Enable Custom Color"
        Me.tgsEnableCustColor.Size = New System.Drawing.Size(201, 44)
        Me.tgsEnableCustColor.TabIndex = 90
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.BackColor = System.Drawing.Color.Black
        Me.DcsColurPanel.SetColumnSpan(Me.LabelDCS10, 2)
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS10.ForeColor = System.Drawing.Color.White
        Me.LabelDCS10.Location = New System.Drawing.Point(393, 50)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(403, 10)
        Me.LabelDCS10.TabIndex = 91
        Me.LabelDCS10.Text = "Grid Color Setting Section"
        Me.DgvColWidth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvColWidth.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemFields, Me.myWidth})
        Me.DcsColurPanel.SetColumnSpan(Me.DgvColWidth, 2)
        Me.DgvColWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvColWidth.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DgvColWidth.Location = New System.Drawing.Point(3, 53)
        Me.DgvColWidth.Name = "DgvColWidth"
        Me.DcsColurPanel.SetRowSpan(Me.DgvColWidth, 13)
        Me.DgvColWidth.Size = New System.Drawing.Size(384, 378)
        Me.DgvColWidth.TabIndex = 92
        Me.ItemFields.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemFields.HeaderText = "ItemFields"
        Me.ItemFields.Name = "ItemFields"
        Me.ItemFields.ReadOnly = True
        Me.myWidth.HeaderText = "Width"
        Me.myWidth.Name = "myWidth"
        Me.TabPage5.Controls.Add(Me.TableLayoutPanelDCS12)
        Me.TabPage5.Location = New System.Drawing.Point(4, 57)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(799, 434)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Virtua Search"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TableLayoutPanelDCS12.ColumnCount = 3
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.81553!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.95167!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.2328!))
        Me.TableLayoutPanelDCS12.Controls.Add(Me.DGVConfig, 0, 2)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.lblItemSearch, 0, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.Label1, 2, 2)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.cbobehavourMode, 2, 3)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.cboDefaultCriteria, 2, 1)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.chkAdvanceSmart, 0, 8)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txtSmartSql, 1, 8)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.cboenterbehavour, 2, 5)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS1, 2, 4)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.lblCursorFocus, 2, 6)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.cboCursorFocus, 2, 7)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS13, 0, 1)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.chkHideZeroQtyFromVirtuaSearch, 2, 8)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.CHKMRPRATE, 2, 9)
        Me.TableLayoutPanelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS12.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS12.Name = "TableLayoutPanelDCS12"
        Me.TableLayoutPanelDCS12.RowCount = 10
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.297794!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.323232!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.86869!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.59559!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.297794!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.59559!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.297794!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.59446!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.87657!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanelDCS12.Size = New System.Drawing.Size(799, 434)
        Me.TableLayoutPanelDCS12.TabIndex = 0
        Me.DGVConfig.AllowDrop = True
        Me.DGVConfig.AllowUserToAddRows = False
        Me.DGVConfig.AllowUserToOrderColumns = True
        Me.DGVConfig.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DGVConfig.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVConfig.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column2})
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.DGVConfig, 2)
        Me.DGVConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVConfig.Location = New System.Drawing.Point(3, 59)
        Me.DGVConfig.Name = "DGVConfig"
        Me.TableLayoutPanelDCS12.SetRowSpan(Me.DGVConfig, 6)
        Me.DGVConfig.Size = New System.Drawing.Size(351, 259)
        Me.DGVConfig.TabIndex = 2
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "Criteria"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 200
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "Visibility"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        Me.lblItemSearch.AutoSize = True
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.lblItemSearch, 2)
        Me.lblItemSearch.DisableRightButtonSwap = False
        Me.lblItemSearch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblItemSearch.Location = New System.Drawing.Point(3, 5)
        Me.lblItemSearch.Name = "lblItemSearch"
        Me.lblItemSearch.SecondaryText = Nothing
        Me.lblItemSearch.Size = New System.Drawing.Size(351, 23)
        Me.lblItemSearch.TabIndex = 1
        Me.lblItemSearch.Text = "Item Search Configuration"
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(360, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(436, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Virtua Search behaviour Mode"
        Me.cbobehavourMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbobehavourMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobehavourMode.FocusBackColor = System.Drawing.Color.White
        Me.cbobehavourMode.FocusForeColor = System.Drawing.Color.Black
        Me.cbobehavourMode.FormattingEnabled = True
        Me.cbobehavourMode.Location = New System.Drawing.Point(360, 105)
        Me.cbobehavourMode.Name = "cbobehavourMode"
        Me.cbobehavourMode.Size = New System.Drawing.Size(436, 29)
        Me.cbobehavourMode.StrictItemSelect = False
        Me.cbobehavourMode.SuppressNavigation = False
        Me.cbobehavourMode.TabIndex = 6
        Me.Label2.AutoSize = True
        Me.Label2.DisableRightButtonSwap = False
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(360, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.SecondaryText = Nothing
        Me.Label2.Size = New System.Drawing.Size(436, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Default Search Criteria in virtua search"
        Me.cboDefaultCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDefaultCriteria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultCriteria.FocusBackColor = System.Drawing.Color.White
        Me.cboDefaultCriteria.FocusForeColor = System.Drawing.Color.Black
        Me.cboDefaultCriteria.FormattingEnabled = True
        Me.cboDefaultCriteria.Location = New System.Drawing.Point(360, 31)
        Me.cboDefaultCriteria.Name = "cboDefaultCriteria"
        Me.cboDefaultCriteria.Size = New System.Drawing.Size(436, 29)
        Me.cboDefaultCriteria.StrictItemSelect = False
        Me.cboDefaultCriteria.SuppressNavigation = False
        Me.cboDefaultCriteria.TabIndex = 4
        Me.chkAdvanceSmart.AutoSize = True
        Me.chkAdvanceSmart.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkAdvanceSmart.Location = New System.Drawing.Point(3, 324)
        Me.chkAdvanceSmart.Name = "chkAdvanceSmart"
        Me.chkAdvanceSmart.Size = New System.Drawing.Size(136, 27)
        Me.chkAdvanceSmart.TabIndex = 7
        Me.chkAdvanceSmart.Text = "Advanced"
        Me.chkAdvanceSmart.UseVisualStyleBackColor = True
        Me.txtSmartSql.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Character
        Me.txtSmartSql.DecimalPlaces = 0
        Me.txtSmartSql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSmartSql.Enabled = False
        Me.txtSmartSql.FocusBackColor = System.Drawing.Color.White
        Me.txtSmartSql.FocusForeColor = System.Drawing.Color.Black
        Me.txtSmartSql.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSmartSql.ForeColor = System.Drawing.Color.Silver
        Me.txtSmartSql.InlineText = Nothing
        Me.txtSmartSql.IsNegativeAllowed = False
        Me.txtSmartSql.Location = New System.Drawing.Point(145, 324)
        Me.txtSmartSql.MaxLines = 0.0R
        Me.txtSmartSql.MaxValue = 0.0R
        Me.txtSmartSql.MinValue = 0.0R
        Me.txtSmartSql.Multiline = True
        Me.txtSmartSql.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSmartSql.Name = "txtSmartSql"
        Me.txtSmartSql.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSmartSql.ShowSearchButton = False
        Me.txtSmartSql.Size = New System.Drawing.Size(209, 60)
        Me.txtSmartSql.SuppressNavigation = False
        Me.txtSmartSql.TabIndex = 8
        Me.txtSmartSql.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.cboenterbehavour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboenterbehavour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboenterbehavour.FocusBackColor = System.Drawing.Color.White
        Me.cboenterbehavour.FocusForeColor = System.Drawing.Color.Black
        Me.cboenterbehavour.FormattingEnabled = True
        Me.cboenterbehavour.Location = New System.Drawing.Point(360, 190)
        Me.cboenterbehavour.Name = "cboenterbehavour"
        Me.cboenterbehavour.Size = New System.Drawing.Size(436, 29)
        Me.cboenterbehavour.StrictItemSelect = False
        Me.cboenterbehavour.SuppressNavigation = False
        Me.cboenterbehavour.TabIndex = 9
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(360, 164)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(436, 23)
        Me.LabelDCS1.TabIndex = 10
        Me.LabelDCS1.Text = "Enter Key Behaviour Mode while entering item details)"
        Me.lblCursorFocus.AutoSize = True
        Me.lblCursorFocus.DisableRightButtonSwap = False
        Me.lblCursorFocus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCursorFocus.Location = New System.Drawing.Point(360, 249)
        Me.lblCursorFocus.Name = "lblCursorFocus"
        Me.lblCursorFocus.SecondaryText = Nothing
        Me.lblCursorFocus.Size = New System.Drawing.Size(436, 23)
        Me.lblCursorFocus.TabIndex = 11
        Me.lblCursorFocus.Text = "Enter Default Focus While Opening Transactions"
        Me.cboCursorFocus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCursorFocus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCursorFocus.FocusBackColor = System.Drawing.Color.White
        Me.cboCursorFocus.FocusForeColor = System.Drawing.Color.Black
        Me.cboCursorFocus.FormattingEnabled = True
        Me.cboCursorFocus.Location = New System.Drawing.Point(360, 275)
        Me.cboCursorFocus.Name = "cboCursorFocus"
        Me.cboCursorFocus.Size = New System.Drawing.Size(436, 29)
        Me.cboCursorFocus.StrictItemSelect = False
        Me.cboCursorFocus.SuppressNavigation = False
        Me.cboCursorFocus.TabIndex = 12
        Me.LabelDCS13.AutoSize = True
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.LabelDCS13, 2)
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS13.Location = New System.Drawing.Point(3, 28)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(351, 28)
        Me.LabelDCS13.TabIndex = 13
        Me.LabelDCS13.Text = "(Click and Drag rows to Re Order the position)"
        Me.chkHideZeroQtyFromVirtuaSearch.AutoSize = True
        Me.chkHideZeroQtyFromVirtuaSearch.Location = New System.Drawing.Point(360, 324)
        Me.chkHideZeroQtyFromVirtuaSearch.Name = "chkHideZeroQtyFromVirtuaSearch"
        Me.chkHideZeroQtyFromVirtuaSearch.Size = New System.Drawing.Size(436, 27)
        Me.chkHideZeroQtyFromVirtuaSearch.TabIndex = 14
        Me.chkHideZeroQtyFromVirtuaSearch.Text = "Hide Zero / Negative Qty From MMRP EXPIRY Subwindow"
        Me.chkHideZeroQtyFromVirtuaSearch.UseVisualStyleBackColor = True
        Me.CHKMRPRATE.AutoSize = True
        Me.CHKMRPRATE.Location = New System.Drawing.Point(360, 390)
        Me.CHKMRPRATE.Name = "CHKMRPRATE"
        Me.CHKMRPRATE.Size = New System.Drawing.Size(369, 27)
        Me.CHKMRPRATE.TabIndex = 15
        Me.CHKMRPRATE.Text = "Hide MRP Sale rate comparison notofication"
        Me.CHKMRPRATE.UseVisualStyleBackColor = True
        Me.TabPage6.Controls.Add(Me.TableLayoutPanelDCS4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 57)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(799, 434)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Discount Settings"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TableLayoutPanelDCS4.ColumnCount = 5
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.89243!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.8642!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.22222!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 242.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LstItemClass, 3, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LstItemClass2, 4, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.TgsItemWisePercentageDiscount, 0, 4)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblroundoff, 0, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblItemClass, 3, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblItemClass2, 4, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cboRoundoff, 0, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.TGSBillWiseDiscount, 0, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.optBillDiscPerWise, 0, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.optBillDiscAmtWise, 1, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.TgsItemWiseAmountDiscount, 0, 5)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.tgsRateDiscount, 0, 6)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblNagativeBalance, 2, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cboNegative, 2, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtRoundOffBlock, 1, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LblItemDiscountFrom, 0, 9)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cmbItemDiscountFrom, 0, 10)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblRoundofBlock, 1, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS2, 0, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cboBillDiscAutoFill, 2, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS19, 3, 7)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cboBillOnLoss, 3, 8)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.DateFormatter, 4, 8)
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 11
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.566294!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.36863!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.08839!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.70453!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.52426!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.48194!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.474768!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.422492!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.471125!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.48194!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(709, 374)
        Me.TableLayoutPanelDCS4.TabIndex = 0
        Me.LstItemClass.CheckOnClick = True
        Me.LstItemClass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstItemClass.FocusBackColor = System.Drawing.Color.White
        Me.LstItemClass.FocusForeColor = System.Drawing.Color.Black
        Me.LstItemClass.FormattingEnabled = True
        Me.LstItemClass.Items.AddRange(New Object() {"STOCK ITEM", "STOCK ITEM-II", "STOCK ITEM-III", "STOCK ITEM-IV", "NON-STOCK ITEM", "SERVICE-I", "SERVICE-II", "SERVICE-III", "SERVICE-IV", "RETURNABLE PACKING MATERIAL"})
        Me.LstItemClass.Location = New System.Drawing.Point(310, 29)
        Me.LstItemClass.Name = "LstItemClass"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.LstItemClass, 6)
        Me.LstItemClass.Size = New System.Drawing.Size(153, 219)
        Me.LstItemClass.StrictItemSelect = False
        Me.LstItemClass.TabIndex = 0
        Me.LstItemClass.Visible = False
        Me.LstItemClass2.CheckOnClick = True
        Me.LstItemClass2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstItemClass2.FocusBackColor = System.Drawing.Color.White
        Me.LstItemClass2.FocusForeColor = System.Drawing.Color.Black
        Me.LstItemClass2.FormattingEnabled = True
        Me.LstItemClass2.Location = New System.Drawing.Point(469, 29)
        Me.LstItemClass2.Name = "LstItemClass2"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.LstItemClass2, 6)
        Me.LstItemClass2.Size = New System.Drawing.Size(237, 219)
        Me.LstItemClass2.StrictItemSelect = False
        Me.LstItemClass2.TabIndex = 1
        Me.LstItemClass2.Visible = False
        Me.Label12.AutoSize = True
        Me.Label12.DisableRightButtonSwap = False
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.SecondaryText = Nothing
        Me.Label12.Size = New System.Drawing.Size(76, 26)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Discount Mode"
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.TgsItemWisePercentageDiscount, 3)
        Me.TgsItemWisePercentageDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsItemWisePercentageDiscount.Location = New System.Drawing.Point(3, 129)
        Me.TgsItemWisePercentageDiscount.Name = "TgsItemWisePercentageDiscount"
        Me.TgsItemWisePercentageDiscount.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsItemWisePercentageDiscount.OffText = "Item wise percentage discount Disabled"
        Me.TgsItemWisePercentageDiscount.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
