Partial Class frmRepacking
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.txtSrate2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'lblSRate2
        '
        Me.lblSRate2.AutoSize = True
        Me.tlpSrate2.SetColumnSpan(Me.lblSRate2, 2)
        Me.lblSRate2.DisableRightButtonSwap = False
        Me.lblSRate2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate2.Location = New System.Drawing.Point(3, 0)
        Me.lblSRate2.Name = "lblSRate2"
        Me.lblSRate2.SecondaryText = Nothing
        Me.lblSRate2.Size = New System.Drawing.Size(151, 20)
        Me.lblSRate2.TabIndex = 2
        Me.lblSRate2.Text = "SRate2"
        Me.lblSRate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate2Per
        '
        Me.txtSrate2Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSrate2Per.DecimalPlaces = 5
        Me.txtSrate2Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate2Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate2Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate2Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate2Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate2Per.InlineText = "%"
        Me.txtSrate2Per.IsNegativeAllowed = False
        Me.txtSrate2Per.Location = New System.Drawing.Point(3, 23)
        Me.txtSrate2Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate2Per.MaxLength = 8
        Me.txtSrate2Per.MaxLines = 0.0R
        Me.txtSrate2Per.MaxValue = 900000.0R
        Me.txtSrate2Per.MinValue = 0.0R
        Me.txtSrate2Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate2Per.Name = "txtSrate2Per"
        Me.txtSrate2Per.ShowSearchButton = False
        Me.txtSrate2Per.Size = New System.Drawing.Size(49, cPrate)
        Me.txtSrate2Per.SuppressNavigation = False
        Me.txtSrate2Per.TabIndex = 11
        Me.txtSrate2Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        'tlpSrate3
        '
        Me.tlpSrate3.ColumnCount = 2
        Me.tlpSrate3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.tlpSrate3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate3.Controls.Add(Me.txtSrate3, 1, 1)
        Me.tlpSrate3.Controls.Add(Me.lblSRate3, 0, 0)
        Me.tlpSrate3.Controls.Add(Me.txtSrate3Per, 0, 1)
        Me.tlpSrate3.Location = New System.Drawing.Point(319, 1)
        Me.tlpSrate3.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate3.Name = "tlpSrate3"
        Me.tlpSrate3.RowCount = 2
        Me.tlpSrate3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate3.Size = New System.Drawing.Size(157, 50)
        Me.tlpSrate3.TabIndex = 18
        '
        'txtSrate3
        '
        Me.txtSrate3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSrate3.DecimalPlaces = 5
        Me.txtSrate3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate3.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate3.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate3.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate3.InlineText = "S Rate 1"
        Me.txtSrate3.IsNegativeAllowed = False
        Me.txtSrate3.Location = New System.Drawing.Point(52, 23)
        Me.txtSrate3.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate3.MaxLength = 8
        Me.txtSrate3.MaxLines = 0.0R
        Me.txtSrate3.MaxValue = 900000.0R
        Me.txtSrate3.MinValue = 0.0R
        Me.txtSrate3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate3.Name = "txtSrate3"
        Me.txtSrate3.ShowSearchButton = False
        Me.txtSrate3.Size = New System.Drawing.Size(102, cPrate)
        Me.txtSrate3.SuppressNavigation = False
        Me.txtSrate3.TabIndex = 14
        Me.txtSrate3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'lblSRate3
        '
        Me.lblSRate3.AutoSize = True
        Me.tlpSrate3.SetColumnSpan(Me.lblSRate3, 2)
        Me.lblSRate3.DisableRightButtonSwap = False
        Me.lblSRate3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate3.Location = New System.Drawing.Point(3, 0)
        Me.lblSRate3.Name = "lblSRate3"
        Me.lblSRate3.SecondaryText = Nothing
        Me.lblSRate3.Size = New System.Drawing.Size(151, 20)
        Me.lblSRate3.TabIndex = 4
        Me.lblSRate3.Text = "SRate3"
        Me.lblSRate3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate3Per
        '
        Me.txtSrate3Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSrate3Per.DecimalPlaces = 5
        Me.txtSrate3Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate3Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate3Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate3Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate3Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate3Per.InlineText = "%"
        Me.txtSrate3Per.IsNegativeAllowed = False
        Me.txtSrate3Per.Location = New System.Drawing.Point(3, 23)
        Me.txtSrate3Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate3Per.MaxLength = 8
        Me.txtSrate3Per.MaxLines = 0.0R
        Me.txtSrate3Per.MaxValue = 900000.0R
        Me.txtSrate3Per.MinValue = 0.0R
        Me.txtSrate3Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate3Per.Name = "txtSrate3Per"
        Me.txtSrate3Per.ShowSearchButton = False
        Me.txtSrate3Per.Size = New System.Drawing.Size(49, cPrate)
        Me.txtSrate3Per.SuppressNavigation = False
        Me.txtSrate3Per.TabIndex = 13
        Me.txtSrate3Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        'tlpSrate4
        '
        Me.tlpSrate4.ColumnCount = 2
        Me.tlpSrate4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.tlpSrate4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate4.Controls.Add(Me.txtSrate4, 1, 1)
        Me.tlpSrate4.Controls.Add(Me.lblSRate4, 0, 0)
        Me.tlpSrate4.Controls.Add(Me.txtSrate4Per, 0, 1)
        Me.tlpSrate4.Location = New System.Drawing.Point(478, 1)
        Me.tlpSrate4.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate4.Name = "tlpSrate4"
        Me.tlpSrate4.RowCount = 2
        Me.tlpSrate4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate4.Size = New System.Drawing.Size(157, 50)
        Me.tlpSrate4.TabIndex = 19
        '
        'txtSrate4
        '
        Me.txtSrate4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSrate4.DecimalPlaces = 5
        Me.txtSrate4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate4.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate4.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate4.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate4.InlineText = "S Rate 1"
        Me.txtSrate4.IsNegativeAllowed = False
        Me.txtSrate4.Location = New System.Drawing.Point(52, 23)
        Me.txtSrate4.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate4.MaxLength = 8
        Me.txtSrate4.MaxLines = 0.0R
        Me.txtSrate4.MaxValue = 900000.0R
        Me.txtSrate4.MinValue = 0.0R
        Me.txtSrate4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate4.Name = "txtSrate4"
        Me.txtSrate4.ShowSearchButton = False
        Me.txtSrate4.Size = New System.Drawing.Size(102, cPrate)
        Me.txtSrate4.SuppressNavigation = False
        Me.txtSrate4.TabIndex = 16
        Me.txtSrate4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'lblSRate4
        '
        Me.lblSRate4.AutoSize = True
        Me.tlpSrate4.SetColumnSpan(Me.lblSRate4, 2)
        Me.lblSRate4.DisableRightButtonSwap = False
        Me.lblSRate4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate4.Location = New System.Drawing.Point(3, 0)
        Me.lblSRate4.Name = "lblSRate4"
        Me.lblSRate4.SecondaryText = Nothing
        Me.lblSRate4.Size = New System.Drawing.Size(151, 20)
        Me.lblSRate4.TabIndex = 6
        Me.lblSRate4.Text = "SRate4"
        Me.lblSRate4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate4Per
        '
        Me.txtSrate4Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSrate4Per.DecimalPlaces = 5
        Me.txtSrate4Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate4Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate4Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate4Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate4Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate4Per.InlineText = "%"
        Me.txtSrate4Per.IsNegativeAllowed = False
        Me.txtSrate4Per.Location = New System.Drawing.Point(3, 23)
        Me.txtSrate4Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate4Per.MaxLength = 8
        Me.txtSrate4Per.MaxLines = 0.0R
        Me.txtSrate4Per.MaxValue = 900000.0R
        Me.txtSrate4Per.MinValue = 0.0R
        Me.txtSrate4Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate4Per.Name = "txtSrate4Per"
        Me.txtSrate4Per.ShowSearchButton = False
        Me.txtSrate4Per.Size = New System.Drawing.Size(49, cPrate)
        Me.txtSrate4Per.SuppressNavigation = False
        Me.txtSrate4Per.TabIndex = 15
        Me.txtSrate4Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        'tlpSrate5
        '
        Me.tlpSrate5.ColumnCount = 2
        Me.tlpSrate5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.tlpSrate5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate5.Controls.Add(Me.txtSrate5, 1, 1)
        Me.tlpSrate5.Controls.Add(Me.lblSRate5, 0, 0)
        Me.tlpSrate5.Controls.Add(Me.txtSrate5Per, 0, 1)
        Me.tlpSrate5.Location = New System.Drawing.Point(637, 1)
        Me.tlpSrate5.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate5.Name = "tlpSrate5"
        Me.tlpSrate5.RowCount = 2
        Me.tlpSrate5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate5.Size = New System.Drawing.Size(157, 50)
        Me.tlpSrate5.TabIndex = 20
        '
        'txtSrate5
        '
        Me.txtSrate5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSrate5.DecimalPlaces = 5
        Me.txtSrate5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate5.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate5.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate5.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate5.InlineText = "S Rate 1"
        Me.txtSrate5.IsNegativeAllowed = False
        Me.txtSrate5.Location = New System.Drawing.Point(52, 23)
        Me.txtSrate5.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate5.MaxLength = 8
        Me.txtSrate5.MaxLines = 0.0R
        Me.txtSrate5.MaxValue = 900000.0R
        Me.txtSrate5.MinValue = 0.0R
        Me.txtSrate5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate5.Name = "txtSrate5"
        Me.txtSrate5.ShowSearchButton = False
        Me.txtSrate5.Size = New System.Drawing.Size(102, cPrate)
        Me.txtSrate5.SuppressNavigation = False
        Me.txtSrate5.TabIndex = 18
        Me.txtSrate5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'lblSRate5
        '
        Me.lblSRate5.AutoSize = True
        Me.tlpSrate5.SetColumnSpan(Me.lblSRate5, 2)
        Me.lblSRate5.DisableRightButtonSwap = False
        Me.lblSRate5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate5.Location = New System.Drawing.Point(3, 0)
        Me.lblSRate5.Name = "lblSRate5"
        Me.lblSRate5.SecondaryText = Nothing
        Me.lblSRate5.Size = New System.Drawing.Size(151, 20)
        Me.lblSRate5.TabIndex = 8
        Me.lblSRate5.Text = "SRate5"
        Me.lblSRate5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate5Per
        '
        Me.txtSrate5Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSrate5Per.DecimalPlaces = 5
        Me.txtSrate5Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate5Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate5Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate5Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate5Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate5Per.InlineText = "%"
        Me.txtSrate5Per.IsNegativeAllowed = False
        Me.txtSrate5Per.Location = New System.Drawing.Point(3, 23)
        Me.txtSrate5Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate5Per.MaxLength = 8
        Me.txtSrate5Per.MaxLines = 0.0R
        Me.txtSrate5Per.MaxValue = 900000.0R
        Me.txtSrate5Per.MinValue = 0.0R
        Me.txtSrate5Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate5Per.Name = "txtSrate5Per"
        Me.txtSrate5Per.ShowSearchButton = False
        Me.txtSrate5Per.Size = New System.Drawing.Size(49, cPrate)
        Me.txtSrate5Per.SuppressNavigation = False
        Me.txtSrate5Per.TabIndex = 17
        Me.txtSrate5Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'btnFill
        '
        Me.btnFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFill.Image = My.Resources.Resources.add
        Me.btnFill.Location = New System.Drawing.Point(902, 23)
        Me.btnFill.Name = "btnFill"
        Me.tlbgrid.SetRowSpan(Me.btnFill, 3)
        Me.btnFill.Size = New System.Drawing.Size(63, 84)
        Me.btnFill.TabIndex = cNonTaxable
        Me.btnFill.UseVisualStyleBackColor = True
        '
        'txtMRP
        '
        Me.txtMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMRP.Location = New System.Drawing.Point(715, 23)
        Me.txtMRP.Name = "txtMRP"
        Me.txtMRP.Size = New System.Drawing.Size(93, 29)
        Me.txtMRP.TabIndex = 99
        '
        'tpgRawMaterials
        '
        Me.tpgRawMaterials.Controls.Add(Me.tlbRawMaterials)
        Me.tpgRawMaterials.Location = New System.Drawing.Point(4, 28)
        Me.tpgRawMaterials.Name = "tpgRawMaterials"
        Me.tpgRawMaterials.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgRawMaterials.Size = New System.Drawing.Size(975, 364)
        Me.tpgRawMaterials.TabIndex = 1
        Me.tpgRawMaterials.Text = "Raw Materials"
        Me.tpgRawMaterials.UseVisualStyleBackColor = True
        '
        'tlbRawMaterials
        '
        Me.tlbRawMaterials.ColumnCount = 9
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0!))
        Me.tlbRawMaterials.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.tlbRawMaterials.Controls.Add(Me.dgvItemRaw, 6, 2)
        Me.tlbRawMaterials.Controls.Add(Me.txtItemNameRaw, 0, 2)
        Me.tlbRawMaterials.Controls.Add(Me.btnFillRaw, 8, 1)
        Me.tlbRawMaterials.Controls.Add(Me.LabelDCS10, 6, 0)
        Me.tlbRawMaterials.Controls.Add(Me.txtSearchRaw, 0, 1)
        Me.tlbRawMaterials.Controls.Add(Me.dgvItemMasterRaw, 6, 3)
        Me.tlbRawMaterials.Controls.Add(Me.LabelDCS17, 0, 0)
        Me.tlbRawMaterials.Controls.Add(Me.txtNetAmountRaw, 6, 1)
        Me.tlbRawMaterials.Controls.Add(Me.txtRateRaw, 3, 1)
        Me.tlbRawMaterials.Controls.Add(Me.LabelDCS21, 3, 0)
        Me.tlbRawMaterials.Controls.Add(Me.txtQtyRaw, 2, 1)
        Me.tlbRawMaterials.Controls.Add(Me.LabelDCS22, 2, 0)
        Me.tlbRawMaterials.Controls.Add(Me.lblQOHRaw, 1, 1)
        Me.tlbRawMaterials.Controls.Add(Me.txtSerialNoRaw, 5, 1)
        Me.tlbRawMaterials.Controls.Add(Me.txtTaxPerRaw, 4, 1)
        Me.tlbRawMaterials.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlbRawMaterials.Location = New System.Drawing.Point(3, 3)
        Me.tlbRawMaterials.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlbRawMaterials.Name = "tlbRawMaterials"
        Me.tlbRawMaterials.RowCount = 4
        Me.tlbRawMaterials.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.961004!))
        Me.tlbRawMaterials.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.26834!))
        Me.tlbRawMaterials.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlbRawMaterials.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 86.77065!))
        Me.tlbRawMaterials.Size = New System.Drawing.Size(969, 358)
        Me.tlbRawMaterials.TabIndex = 73
        '
        'dgvItemRaw
        '
        Me.dgvItemRaw.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvItemRaw.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvItemRaw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlbRawMaterials.SetColumnSpan(Me.dgvItemRaw, 6)
        Me.dgvItemRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemRaw.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgvItemRaw.Location = New System.Drawing.Point(3, 50)
        Me.dgvItemRaw.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvItemRaw.Name = "dgvItemRaw"
        Me.dgvItemRaw.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgvItemRaw.ShowEditingIcon = False
        Me.dgvItemRaw.Size = New System.Drawing.Size(828, 304)
        Me.dgvItemRaw.TabIndex = 51
        Me.dgvItemRaw.TabStop = False
        '
        'txtItemNameRaw
        '
        Me.txtItemNameRaw.AutoSize = True
        Me.txtItemNameRaw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemNameRaw.DisableRightButtonSwap = False
        Me.txtItemNameRaw.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtItemNameRaw.Location = New System.Drawing.Point(3, 46)
        Me.txtItemNameRaw.Name = "txtItemNameRaw"
        Me.txtItemNameRaw.SecondaryText = Nothing
        Me.txtItemNameRaw.Size = New System.Drawing.Size(449, 1)
        Me.txtItemNameRaw.TabIndex = 20
        '
        'btnFillRaw
        '
        Me.btnFillRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFillRaw.Image = My.Resources.Resources.add
        Me.btnFillRaw.Location = New System.Drawing.Point(928, 20)
        Me.btnFillRaw.Name = "btnFillRaw"
        Me.tlbRawMaterials.SetRowSpan(Me.btnFillRaw, 2)
        Me.btnFillRaw.Size = New System.Drawing.Size(cCoolie, 23)
        Me.btnFillRaw.TabIndex = cNonTaxable
        Me.btnFillRaw.UseVisualStyleBackColor = True
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Location = New System.Drawing.Point(837, 0)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(85, 17)
        Me.LabelDCS10.TabIndex = 69
        Me.LabelDCS10.Text = "Net Amount"
        Me.LabelDCS10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtSearchRaw
        '
        Me.txtSearchRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchRaw.Location = New System.Drawing.Point(3, 20)
        Me.txtSearchRaw.Name = "txtSearchRaw"
        Me.txtSearchRaw.Size = New System.Drawing.Size(449, 29)
        Me.txtSearchRaw.TabIndex = 24
        '
        'dgvItemMasterRaw
        '
        Me.dgvItemMasterRaw.AllowUserToAddRows = False
        Me.dgvItemMasterRaw.AllowUserToDeleteRows = False
        Me.dgvItemMasterRaw.AllowUserToOrderColumns = True
        Me.dgvItemMasterRaw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlbRawMaterials.SetColumnSpan(Me.dgvItemMasterRaw, 3)
        Me.dgvItemMasterRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemMasterRaw.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvItemMasterRaw.Location = New System.Drawing.Point(837, 49)
        Me.dgvItemMasterRaw.Name = "dgvItemMasterRaw"
        Me.dgvItemMasterRaw.Size = New System.Drawing.Size(129, 306)
        Me.dgvItemMasterRaw.TabIndex = 93
        Me.dgvItemMasterRaw.TabStop = False
        '
        'LabelDCS17
        '
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS17.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(449, 17)
        Me.LabelDCS17.TabIndex = 23
        Me.LabelDCS17.Text = "Item Search [F9]"
        '
        'txtNetAmountRaw
        '
        Me.txtNetAmountRaw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmountRaw.DisableRightButtonSwap = False
        Me.txtNetAmountRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNetAmountRaw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtNetAmountRaw.Location = New System.Drawing.Point(837, 17)
        Me.txtNetAmountRaw.Name = "txtNetAmountRaw"
        Me.txtNetAmountRaw.SecondaryText = Nothing
        Me.txtNetAmountRaw.Size = New System.Drawing.Size(85, 29)
        Me.txtNetAmountRaw.TabIndex = cPrate
        Me.txtNetAmountRaw.Text = "NetAmount"
        '
        'txtRateRaw
        '
        Me.txtRateRaw.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtRateRaw.DecimalPlaces = 0
        Me.txtRateRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRateRaw.FocusBackColor = System.Drawing.Color.White
        Me.txtRateRaw.FocusForeColor = System.Drawing.Color.Black
        Me.txtRateRaw.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRateRaw.ForeColor = System.Drawing.Color.Silver
        Me.txtRateRaw.InlineText = Nothing
        Me.txtRateRaw.IsNegativeAllowed = False
        Me.txtRateRaw.Location = New System.Drawing.Point(589, 20)
        Me.txtRateRaw.MaxLines = 0.0R
        Me.txtRateRaw.MaxValue = 0.0R
        Me.txtRateRaw.MinValue = 0.0R
        Me.txtRateRaw.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRateRaw.Name = "txtRateRaw"
        Me.txtRateRaw.ShowSearchButton = False
        Me.txtRateRaw.Size = New System.Drawing.Size(74, cPrate)
        Me.txtRateRaw.SuppressNavigation = True
        Me.txtRateRaw.TabIndex = 28
        Me.txtRateRaw.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'LabelDCS21
        '
        Me.LabelDCS21.AutoSize = True
        Me.LabelDCS21.DisableRightButtonSwap = False
        Me.LabelDCS21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS21.Location = New System.Drawing.Point(589, 0)
        Me.LabelDCS21.Name = "LabelDCS21"
        Me.LabelDCS21.SecondaryText = Nothing
        Me.LabelDCS21.Size = New System.Drawing.Size(74, 17)
        Me.LabelDCS21.TabIndex = 51
        Me.LabelDCS21.Text = "Rate"
        Me.LabelDCS21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtQtyRaw
        '
        Me.txtQtyRaw.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SimpleNumeric
        Me.txtQtyRaw.DecimalPlaces = 3
        Me.txtQtyRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQtyRaw.FocusBackColor = System.Drawing.Color.White
        Me.txtQtyRaw.FocusForeColor = System.Drawing.Color.Black
        Me.txtQtyRaw.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQtyRaw.ForeColor = System.Drawing.Color.Silver
        Me.txtQtyRaw.InlineText = "Qty"
        Me.txtQtyRaw.IsNegativeAllowed = False
        Me.txtQtyRaw.Location = New System.Drawing.Point(509, 20)
        Me.txtQtyRaw.MaxLength = 15
        Me.txtQtyRaw.MaxLines = 0.0R
        Me.txtQtyRaw.MaxValue = 0.0R
        Me.txtQtyRaw.MinValue = 0.0R
        Me.txtQtyRaw.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQtyRaw.Name = "txtQtyRaw"
        Me.txtQtyRaw.ShowSearchButton = False
        Me.txtQtyRaw.Size = New System.Drawing.Size(74, cPrate)
        Me.txtQtyRaw.SuppressNavigation = False
        Me.txtQtyRaw.TabIndex = 26
        Me.txtQtyRaw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQtyRaw.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'LabelDCS22
        '
        Me.LabelDCS22.AutoSize = True
        Me.LabelDCS22.DisableRightButtonSwap = False
        Me.LabelDCS22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS22.Location = New System.Drawing.Point(509, 0)
        Me.LabelDCS22.Name = "LabelDCS22"
        Me.LabelDCS22.SecondaryText = Nothing
        Me.LabelDCS22.Size = New System.Drawing.Size(74, 17)
        Me.LabelDCS22.TabIndex = 25
        Me.LabelDCS22.Text = "Quantity"
        Me.LabelDCS22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblQOHRaw
        '
        Me.lblQOHRaw.AutoSize = True
        Me.lblQOHRaw.DisableRightButtonSwap = False
        Me.lblQOHRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQOHRaw.Location = New System.Drawing.Point(458, 17)
        Me.lblQOHRaw.Name = "lblQOHRaw"
        Me.lblQOHRaw.SecondaryText = Nothing
        Me.lblQOHRaw.Size = New System.Drawing.Size(45, 29)
        Me.lblQOHRaw.TabIndex = 96
        Me.lblQOHRaw.Text = "0"
        Me.lblQOHRaw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSerialNoRaw
        '
        Me.txtSerialNoRaw.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSerialNoRaw.DecimalPlaces = 3
        Me.txtSerialNoRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSerialNoRaw.FocusBackColor = System.Drawing.Color.White
        Me.txtSerialNoRaw.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerialNoRaw.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerialNoRaw.ForeColor = System.Drawing.Color.Silver
        Me.txtSerialNoRaw.InlineText = "Serial Number"
        Me.txtSerialNoRaw.IsNegativeAllowed = False
        Me.txtSerialNoRaw.Location = New System.Drawing.Point(755, 20)
        Me.txtSerialNoRaw.MaxLines = 0.0R
        Me.txtSerialNoRaw.MaxValue = 0.0R
        Me.txtSerialNoRaw.MinValue = 0.0R
        Me.txtSerialNoRaw.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerialNoRaw.Name = "txtSerialNoRaw"
        Me.txtSerialNoRaw.ShowSearchButton = False
        Me.txtSerialNoRaw.Size = New System.Drawing.Size(76, cPrate)
        Me.txtSerialNoRaw.SuppressNavigation = False
        Me.txtSerialNoRaw.TabIndex = cGrossValueAfterRateDiscount
        Me.txtSerialNoRaw.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'txtTaxPerRaw
        '
        Me.txtTaxPerRaw.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtTaxPerRaw.DecimalPlaces = 0
        Me.txtTaxPerRaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxPerRaw.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxPerRaw.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxPerRaw.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTaxPerRaw.ForeColor = System.Drawing.Color.Silver
        Me.txtTaxPerRaw.InlineText = "Tax Per"
        Me.txtTaxPerRaw.IsNegativeAllowed = False
        Me.txtTaxPerRaw.Location = New System.Drawing.Point(669, 20)
        Me.txtTaxPerRaw.MaxLines = 0.0R
        Me.txtTaxPerRaw.MaxValue = 0.0R
        Me.txtTaxPerRaw.MinValue = 0.0R
        Me.txtTaxPerRaw.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxPerRaw.Name = "txtTaxPerRaw"
        Me.txtTaxPerRaw.ShowSearchButton = False
        Me.txtTaxPerRaw.Size = New System.Drawing.Size(80, cPrate)
        Me.txtTaxPerRaw.SuppressNavigation = False
        Me.txtTaxPerRaw.TabIndex = cCrate
        Me.txtTaxPerRaw.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'tpgScrap
        '
        Me.tpgScrap.Controls.Add(Me.tlbScrap)
        Me.tpgScrap.Location = New System.Drawing.Point(4, 28)
        Me.tpgScrap.Name = "tpgScrap"
        Me.tpgScrap.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgScrap.Size = New System.Drawing.Size(975, 364)
        Me.tpgScrap.TabIndex = 2
        Me.tpgScrap.Text = "ByProduct / Scrap"
        Me.tpgScrap.UseVisualStyleBackColor = True
        '
        'tlbScrap
        '
        Me.tlbScrap.ColumnCount = 9
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0!))
        Me.tlbScrap.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.tlbScrap.Controls.Add(Me.dgvItemScrap, 6, 2)
        Me.tlbScrap.Controls.Add(Me.txtItemNameScrap, 0, 2)
        Me.tlbScrap.Controls.Add(Me.btnFillScrap, 8, 1)
        Me.tlbScrap.Controls.Add(Me.LabelDCS11, 6, 0)
        Me.tlbScrap.Controls.Add(Me.txtSearchScrap, 0, 1)
        Me.tlbScrap.Controls.Add(Me.dgvItemMasterScrap, 6, 3)
        Me.tlbScrap.Controls.Add(Me.LabelDCS12, 0, 0)
        Me.tlbScrap.Controls.Add(Me.txtNetAmountScrap, 6, 1)
        Me.tlbScrap.Controls.Add(Me.txtRateScrap, 3, 1)
        Me.tlbScrap.Controls.Add(Me.LabelDCS16, 3, 0)
        Me.tlbScrap.Controls.Add(Me.txtQtyScrap, 2, 1)
        Me.tlbScrap.Controls.Add(Me.LabelDCS18, 2, 0)
        Me.tlbScrap.Controls.Add(Me.lblQOHScrap, 1, 1)
        Me.tlbScrap.Controls.Add(Me.txtSerialNoScrap, 5, 1)
        Me.tlbScrap.Controls.Add(Me.txtTaxPerScrap, 4, 1)
        Me.tlbScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlbScrap.Location = New System.Drawing.Point(3, 3)
        Me.tlbScrap.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlbScrap.Name = "tlbScrap"
        Me.tlbScrap.RowCount = 4
        Me.tlbScrap.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.650377!))
        Me.tlbScrap.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.611111!))
        Me.tlbScrap.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlbScrap.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 85.83334!))
        Me.tlbScrap.Size = New System.Drawing.Size(969, 358)
        Me.tlbScrap.TabIndex = 74
        '
        'dgvItemScrap
        '
        Me.dgvItemScrap.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvItemScrap.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvItemScrap.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlbScrap.SetColumnSpan(Me.dgvItemScrap, 6)
        Me.dgvItemScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemScrap.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgvItemScrap.Location = New System.Drawing.Point(3, 54)
        Me.dgvItemScrap.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvItemScrap.Name = "dgvItemScrap"
        Me.dgvItemScrap.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgvItemScrap.ShowEditingIcon = False
        Me.dgvItemScrap.Size = New System.Drawing.Size(828, 300)
        Me.dgvItemScrap.TabIndex = 51
        Me.dgvItemScrap.TabStop = False
        '
        'txtItemNameScrap
        '
        Me.txtItemNameScrap.AutoSize = True
        Me.txtItemNameScrap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemNameScrap.DisableRightButtonSwap = False
        Me.txtItemNameScrap.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtItemNameScrap.Location = New System.Drawing.Point(3, 50)
        Me.txtItemNameScrap.Name = "txtItemNameScrap"
        Me.txtItemNameScrap.SecondaryText = Nothing
        Me.txtItemNameScrap.Size = New System.Drawing.Size(449, 1)
        Me.txtItemNameScrap.TabIndex = 20
        '
        'btnFillScrap
        '
        Me.btnFillScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFillScrap.Image = My.Resources.Resources.add
        Me.btnFillScrap.Location = New System.Drawing.Point(928, 23)
        Me.btnFillScrap.Name = "btnFillScrap"
        Me.tlbScrap.SetRowSpan(Me.btnFillScrap, 2)
        Me.btnFillScrap.Size = New System.Drawing.Size(cCoolie, 24)
        Me.btnFillScrap.TabIndex = cNonTaxable
        Me.btnFillScrap.UseVisualStyleBackColor = True
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS11.Location = New System.Drawing.Point(837, 0)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(85, 20)
        Me.LabelDCS11.TabIndex = 69
        Me.LabelDCS11.Text = "Net Amount"
        Me.LabelDCS11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtSearchScrap
        '
        Me.txtSearchScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchScrap.Location = New System.Drawing.Point(3, 23)
        Me.txtSearchScrap.Name = "txtSearchScrap"
        Me.txtSearchScrap.Size = New System.Drawing.Size(449, 29)
        Me.txtSearchScrap.TabIndex = 24
        '
        'dgvItemMasterScrap
        '
        Me.dgvItemMasterScrap.AllowUserToAddRows = False
        Me.dgvItemMasterScrap.AllowUserToDeleteRows = False
        Me.dgvItemMasterScrap.AllowUserToOrderColumns = True
        Me.dgvItemMasterScrap.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlbScrap.SetColumnSpan(Me.dgvItemMasterScrap, 3)
        Me.dgvItemMasterScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemMasterScrap.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvItemMasterScrap.Location = New System.Drawing.Point(837, 53)
        Me.dgvItemMasterScrap.Name = "dgvItemMasterScrap"
        Me.dgvItemMasterScrap.Size = New System.Drawing.Size(129, 302)
        Me.dgvItemMasterScrap.TabIndex = 93
        Me.dgvItemMasterScrap.TabStop = False
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(449, 20)
        Me.LabelDCS12.TabIndex = 23
        Me.LabelDCS12.Text = "Item Search [F9]"
        '
        'txtNetAmountScrap
        '
        Me.txtNetAmountScrap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmountScrap.DisableRightButtonSwap = False
        Me.txtNetAmountScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNetAmountScrap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtNetAmountScrap.Location = New System.Drawing.Point(837, 20)
        Me.txtNetAmountScrap.Name = "txtNetAmountScrap"
        Me.txtNetAmountScrap.SecondaryText = Nothing
        Me.txtNetAmountScrap.Size = New System.Drawing.Size(85, cPrate)
        Me.txtNetAmountScrap.TabIndex = cPrate
        Me.txtNetAmountScrap.Text = "NetAmount"
        '
        'txtRateScrap
        '
        Me.txtRateScrap.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtRateScrap.DecimalPlaces = 0
        Me.txtRateScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRateScrap.FocusBackColor = System.Drawing.Color.White
        Me.txtRateScrap.FocusForeColor = System.Drawing.Color.Black
        Me.txtRateScrap.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRateScrap.ForeColor = System.Drawing.Color.Silver
        Me.txtRateScrap.InlineText = Nothing
        Me.txtRateScrap.IsNegativeAllowed = False
        Me.txtRateScrap.Location = New System.Drawing.Point(589, 23)
        Me.txtRateScrap.MaxLines = 0.0R
        Me.txtRateScrap.MaxValue = 0.0R
        Me.txtRateScrap.MinValue = 0.0R
        Me.txtRateScrap.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRateScrap.Name = "txtRateScrap"
        Me.txtRateScrap.ShowSearchButton = False
        Me.txtRateScrap.Size = New System.Drawing.Size(74, cPrate)
        Me.txtRateScrap.SuppressNavigation = True
        Me.txtRateScrap.TabIndex = 28
        Me.txtRateScrap.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'LabelDCS16
        '
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS16.Location = New System.Drawing.Point(589, 0)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(74, 20)
        Me.LabelDCS16.TabIndex = 51
        Me.LabelDCS16.Text = "Rate"
        Me.LabelDCS16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtQtyScrap
        '
        Me.txtQtyScrap.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SimpleNumeric
        Me.txtQtyScrap.DecimalPlaces = 3
        Me.txtQtyScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQtyScrap.FocusBackColor = System.Drawing.Color.White
        Me.txtQtyScrap.FocusForeColor = System.Drawing.Color.Black
        Me.txtQtyScrap.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQtyScrap.ForeColor = System.Drawing.Color.Silver
        Me.txtQtyScrap.InlineText = "Qty"
        Me.txtQtyScrap.IsNegativeAllowed = False
        Me.txtQtyScrap.Location = New System.Drawing.Point(509, 23)
        Me.txtQtyScrap.MaxLength = 15
        Me.txtQtyScrap.MaxLines = 0.0R
        Me.txtQtyScrap.MaxValue = 0.0R
        Me.txtQtyScrap.MinValue = 0.0R
        Me.txtQtyScrap.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQtyScrap.Name = "txtQtyScrap"
        Me.txtQtyScrap.ShowSearchButton = False
        Me.txtQtyScrap.Size = New System.Drawing.Size(74, cPrate)
        Me.txtQtyScrap.SuppressNavigation = False
        Me.txtQtyScrap.TabIndex = 26
        Me.txtQtyScrap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQtyScrap.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Currency
        '
        'LabelDCS18
        '
        Me.LabelDCS18.AutoSize = True
        Me.LabelDCS18.DisableRightButtonSwap = False
        Me.LabelDCS18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS18.Location = New System.Drawing.Point(509, 0)
        Me.LabelDCS18.Name = "LabelDCS18"
        Me.LabelDCS18.SecondaryText = Nothing
        Me.LabelDCS18.Size = New System.Drawing.Size(74, 20)
        Me.LabelDCS18.TabIndex = 25
        Me.LabelDCS18.Text = "Quantity"
        Me.LabelDCS18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblQOHScrap
        '
        Me.lblQOHScrap.AutoSize = True
        Me.lblQOHScrap.DisableRightButtonSwap = False
        Me.lblQOHScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQOHScrap.Location = New System.Drawing.Point(458, 20)
        Me.lblQOHScrap.Name = "lblQOHScrap"
        Me.lblQOHScrap.SecondaryText = Nothing
        Me.lblQOHScrap.Size = New System.Drawing.Size(45, cPrate)
        Me.lblQOHScrap.TabIndex = 96
        Me.lblQOHScrap.Text = "0"
        Me.lblQOHScrap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSerialNoScrap
        '
        Me.txtSerialNoScrap.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSerialNoScrap.DecimalPlaces = 3
        Me.txtSerialNoScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSerialNoScrap.FocusBackColor = System.Drawing.Color.White
        Me.txtSerialNoScrap.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerialNoScrap.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerialNoScrap.ForeColor = System.Drawing.Color.Silver
        Me.txtSerialNoScrap.InlineText = "Serial Number"
        Me.txtSerialNoScrap.IsNegativeAllowed = False
        Me.txtSerialNoScrap.Location = New System.Drawing.Point(755, 23)
        Me.txtSerialNoScrap.MaxLines = 0.0R
        Me.txtSerialNoScrap.MaxValue = 0.0R
        Me.txtSerialNoScrap.MinValue = 0.0R
        Me.txtSerialNoScrap.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerialNoScrap.Name = "txtSerialNoScrap"
        Me.txtSerialNoScrap.ShowSearchButton = False
        Me.txtSerialNoScrap.Size = New System.Drawing.Size(76, cPrate)
    End Sub

End Class
